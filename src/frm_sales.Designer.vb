Partial Class frm_sales
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_sales))
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txt_memb_code = New System.Windows.Forms.TextBox()
        Me.txt_emp_code = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txt_recipt_no = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txt_entid = New System.Windows.Forms.TextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.txt_avail_qty = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_itm_name = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txt_amnt = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txt_mrp = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txt_qty = New System.Windows.Forms.TextBox()
        Me.txt_rt = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txt_exp_dt = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txt_batch = New System.Windows.Forms.TextBox()
        Me.txt_uni = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txt_item_id = New System.Windows.Forms.TextBox()
        Me.txt_dt = New System.Windows.Forms.DateTimePicker()
        Me.txt_emp_name = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.bt_edit = New System.Windows.Forms.Button()
        Me.btn_dupe = New System.Windows.Forms.Button()
        Me.txt_bill_id = New System.Windows.Forms.TextBox()
        Me.txt_stock_id = New System.Windows.Forms.TextBox()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.btn_search = New System.Windows.Forms.Button()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txt_search_rpt = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.butn_delete = New System.Windows.Forms.Button()
        Me.txt_tid = New System.Windows.Forms.TextBox()
        Me.btn_hide = New System.Windows.Forms.Button()
        Me.btn_clear = New System.Windows.Forms.Button()
        Me.txt_sub_code = New System.Windows.Forms.TextBox()
        Me.btn_edit = New System.Windows.Forms.Button()
        Me.pnl_paybnk = New System.Windows.Forms.Panel()
        Me.cmb_bank = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.btn_close = New System.Windows.Forms.Button()
        Me.pnl_cheque = New System.Windows.Forms.Panel()
        Me.txt_chqueno = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.txt_pay_acc = New System.Windows.Forms.TextBox()
        Me.rad_credit = New System.Windows.Forms.RadioButton()
        Me.rd_cash = New System.Windows.Forms.RadioButton()
        Me.rd_bank = New System.Windows.Forms.RadioButton()
        Me.rd_upi = New System.Windows.Forms.RadioButton()
        Me.rd_cheque = New System.Windows.Forms.RadioButton()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txt_balnc = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txt_recvd = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txt_rpt_tot = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.grid_view = New System.Windows.Forms.DataGridView()
        Me.dt = New System.Windows.Forms.Label()
        Me.lab_pending = New System.Windows.Forms.Label()
        Me.Pnl_6 = New System.Windows.Forms.Panel()
        Me.grid_view2 = New System.Windows.Forms.DataGridView()
        Me.emp_name = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.bill_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.emp_code = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btn_delete = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.sl_no = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.itm_name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.itm_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.stock_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.unit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.batch_no = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.exp_dt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.qty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.mrp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.amnt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.avail_qty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btn_dlt = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.chk = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Panel5.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.pnl_paybnk.SuspendLayout()
        Me.pnl_cheque.SuspendLayout()
        CType(Me.grid_view, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pnl_6.SuspendLayout()
        CType(Me.grid_view2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.GhostWhite
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.Label40)
        Me.Panel5.Location = New System.Drawing.Point(-135, -121)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1920, 87)
        Me.Panel5.TabIndex = 228
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.CadetBlue
        Me.Label40.Location = New System.Drawing.Point(774, 21)
        Me.Label40.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(358, 37)
        Me.Label40.TabIndex = 0
        Me.Label40.Text = "Stock Item Purchasing"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.GhostWhite
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(44, 19)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1466, 74)
        Me.Panel1.TabIndex = 229
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(124, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(688, 14)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 37)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Sale"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.txt_memb_code)
        Me.Panel2.Controls.Add(Me.txt_emp_code)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.txt_recipt_no)
        Me.Panel2.Controls.Add(Me.Label24)
        Me.Panel2.Controls.Add(Me.txt_entid)
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Controls.Add(Me.txt_item_id)
        Me.Panel2.Controls.Add(Me.txt_dt)
        Me.Panel2.Controls.Add(Me.txt_emp_name)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Location = New System.Drawing.Point(44, 100)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1466, 200)
        Me.Panel2.TabIndex = 230
        '
        'txt_memb_code
        '
        Me.txt_memb_code.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txt_memb_code.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_memb_code.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txt_memb_code.Location = New System.Drawing.Point(12, 36)
        Me.txt_memb_code.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.txt_memb_code.Name = "txt_memb_code"
        Me.txt_memb_code.ShortcutsEnabled = False
        Me.txt_memb_code.Size = New System.Drawing.Size(163, 30)
        Me.txt_memb_code.TabIndex = 2
        '
        'txt_emp_code
        '
        Me.txt_emp_code.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txt_emp_code.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_emp_code.ForeColor = System.Drawing.Color.BlanchedAlmond
        Me.txt_emp_code.Location = New System.Drawing.Point(190, 36)
        Me.txt_emp_code.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.txt_emp_code.Name = "txt_emp_code"
        Me.txt_emp_code.ShortcutsEnabled = False
        Me.txt_emp_code.Size = New System.Drawing.Size(163, 30)
        Me.txt_emp_code.TabIndex = 1
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(189, 13)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(158, 25)
        Me.Label14.TabIndex = 224
        Me.Label14.Text = "Employee Code:"
        '
        'txt_recipt_no
        '
        Me.txt_recipt_no.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txt_recipt_no.BackColor = System.Drawing.SystemColors.Control
        Me.txt_recipt_no.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_recipt_no.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_recipt_no.ForeColor = System.Drawing.Color.Navy
        Me.txt_recipt_no.Location = New System.Drawing.Point(981, 35)
        Me.txt_recipt_no.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.txt_recipt_no.Name = "txt_recipt_no"
        Me.txt_recipt_no.ReadOnly = True
        Me.txt_recipt_no.ShortcutsEnabled = False
        Me.txt_recipt_no.Size = New System.Drawing.Size(138, 33)
        Me.txt_recipt_no.TabIndex = 630
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(11, 11)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(125, 25)
        Me.Label24.TabIndex = 239
        Me.Label24.Text = "Member No :"
        '
        'txt_entid
        '
        Me.txt_entid.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txt_entid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_entid.ForeColor = System.Drawing.Color.Black
        Me.txt_entid.Location = New System.Drawing.Point(702, 36)
        Me.txt_entid.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.txt_entid.Name = "txt_entid"
        Me.txt_entid.ReadOnly = True
        Me.txt_entid.ShortcutsEnabled = False
        Me.txt_entid.Size = New System.Drawing.Size(91, 30)
        Me.txt_entid.TabIndex = 235
        Me.txt_entid.Visible = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.txt_avail_qty)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.txt_itm_name)
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Controls.Add(Me.txt_amnt)
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Controls.Add(Me.txt_mrp)
        Me.Panel3.Controls.Add(Me.Label10)
        Me.Panel3.Controls.Add(Me.txt_qty)
        Me.Panel3.Controls.Add(Me.txt_rt)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.txt_exp_dt)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.txt_batch)
        Me.Panel3.Controls.Add(Me.txt_uni)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel3.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Panel3.Location = New System.Drawing.Point(-1, 82)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1466, 114)
        Me.Panel3.TabIndex = 232
        '
        'txt_avail_qty
        '
        Me.txt_avail_qty.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txt_avail_qty.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_avail_qty.ForeColor = System.Drawing.Color.Black
        Me.txt_avail_qty.Location = New System.Drawing.Point(892, 55)
        Me.txt_avail_qty.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.txt_avail_qty.Name = "txt_avail_qty"
        Me.txt_avail_qty.ReadOnly = True
        Me.txt_avail_qty.ShortcutsEnabled = False
        Me.txt_avail_qty.Size = New System.Drawing.Size(129, 30)
        Me.txt_avail_qty.TabIndex = 235
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(894, 20)
        Me.Label2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(125, 28)
        Me.Label2.TabIndex = 235
        Me.Label2.Text = "Available Qty"
        Me.Label2.UseCompatibleTextRendering = True
        '
        'txt_itm_name
        '
        Me.txt_itm_name.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txt_itm_name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_itm_name.ForeColor = System.Drawing.Color.Black
        Me.txt_itm_name.Location = New System.Drawing.Point(15, 55)
        Me.txt_itm_name.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.txt_itm_name.Name = "txt_itm_name"
        Me.txt_itm_name.ShortcutsEnabled = False
        Me.txt_itm_name.Size = New System.Drawing.Size(278, 30)
        Me.txt_itm_name.TabIndex = 300
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(1314, 26)
        Me.Label12.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(80, 25)
        Me.Label12.TabIndex = 222
        Me.Label12.Text = "Amount"
        '
        'txt_amnt
        '
        Me.txt_amnt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txt_amnt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_amnt.ForeColor = System.Drawing.Color.Black
        Me.txt_amnt.Location = New System.Drawing.Point(1311, 55)
        Me.txt_amnt.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.txt_amnt.Name = "txt_amnt"
        Me.txt_amnt.ReadOnly = True
        Me.txt_amnt.ShortcutsEnabled = False
        Me.txt_amnt.Size = New System.Drawing.Size(139, 30)
        Me.txt_amnt.TabIndex = 12
        Me.txt_amnt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(1174, 26)
        Me.Label11.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(55, 25)
        Me.Label11.TabIndex = 220
        Me.Label11.Text = "MRP"
        '
        'txt_mrp
        '
        Me.txt_mrp.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txt_mrp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_mrp.ForeColor = System.Drawing.Color.Black
        Me.txt_mrp.Location = New System.Drawing.Point(1173, 55)
        Me.txt_mrp.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.txt_mrp.Name = "txt_mrp"
        Me.txt_mrp.ReadOnly = True
        Me.txt_mrp.ShortcutsEnabled = False
        Me.txt_mrp.Size = New System.Drawing.Size(124, 30)
        Me.txt_mrp.TabIndex = 219
        Me.txt_mrp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(1038, 26)
        Me.Label10.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(43, 25)
        Me.Label10.TabIndex = 218
        Me.Label10.Text = "Qty"
        '
        'txt_qty
        '
        Me.txt_qty.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txt_qty.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_qty.ForeColor = System.Drawing.Color.Black
        Me.txt_qty.Location = New System.Drawing.Point(1035, 55)
        Me.txt_qty.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.txt_qty.Name = "txt_qty"
        Me.txt_qty.ShortcutsEnabled = False
        Me.txt_qty.Size = New System.Drawing.Size(124, 30)
        Me.txt_qty.TabIndex = 301
        '
        'txt_rt
        '
        Me.txt_rt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txt_rt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_rt.ForeColor = System.Drawing.Color.Black
        Me.txt_rt.Location = New System.Drawing.Point(775, 55)
        Me.txt_rt.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.txt_rt.Name = "txt_rt"
        Me.txt_rt.ReadOnly = True
        Me.txt_rt.ShortcutsEnabled = False
        Me.txt_rt.Size = New System.Drawing.Size(109, 30)
        Me.txt_rt.TabIndex = 603
        Me.txt_rt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(775, 26)
        Me.Label9.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(57, 25)
        Me.Label9.TabIndex = 216
        Me.Label9.Text = " Rate"
        '
        'txt_exp_dt
        '
        Me.txt_exp_dt.CalendarForeColor = System.Drawing.SystemColors.ControlDark
        Me.txt_exp_dt.CalendarTitleForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.txt_exp_dt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_exp_dt.Location = New System.Drawing.Point(579, 55)
        Me.txt_exp_dt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_exp_dt.Name = "txt_exp_dt"
        Me.txt_exp_dt.Size = New System.Drawing.Size(184, 30)
        Me.txt_exp_dt.TabIndex = 602
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(579, 26)
        Me.Label3.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(112, 25)
        Me.Label3.TabIndex = 214
        Me.Label3.Text = "Expiry Date"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(449, 26)
        Me.Label7.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(97, 25)
        Me.Label7.TabIndex = 212
        Me.Label7.Text = "Batch No."
        '
        'txt_batch
        '
        Me.txt_batch.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txt_batch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_batch.ForeColor = System.Drawing.Color.Black
        Me.txt_batch.Location = New System.Drawing.Point(446, 55)
        Me.txt_batch.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.txt_batch.Name = "txt_batch"
        Me.txt_batch.ReadOnly = True
        Me.txt_batch.ShortcutsEnabled = False
        Me.txt_batch.Size = New System.Drawing.Size(121, 30)
        Me.txt_batch.TabIndex = 601
        '
        'txt_uni
        '
        Me.txt_uni.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txt_uni.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_uni.ForeColor = System.Drawing.Color.Black
        Me.txt_uni.Location = New System.Drawing.Point(303, 55)
        Me.txt_uni.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.txt_uni.Name = "txt_uni"
        Me.txt_uni.ReadOnly = True
        Me.txt_uni.ShortcutsEnabled = False
        Me.txt_uni.Size = New System.Drawing.Size(129, 30)
        Me.txt_uni.TabIndex = 600
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(307, 26)
        Me.Label4.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(46, 25)
        Me.Label4.TabIndex = 206
        Me.Label4.Text = "Unit"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(18, 21)
        Me.Label13.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(46, 28)
        Me.Label13.TabIndex = 208
        Me.Label13.Text = "Item"
        Me.Label13.UseCompatibleTextRendering = True
        '
        'txt_item_id
        '
        Me.txt_item_id.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txt_item_id.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_item_id.ForeColor = System.Drawing.Color.Black
        Me.txt_item_id.Location = New System.Drawing.Point(808, 36)
        Me.txt_item_id.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.txt_item_id.Name = "txt_item_id"
        Me.txt_item_id.ReadOnly = True
        Me.txt_item_id.ShortcutsEnabled = False
        Me.txt_item_id.Size = New System.Drawing.Size(129, 30)
        Me.txt_item_id.TabIndex = 234
        Me.txt_item_id.Visible = False
        '
        'txt_dt
        '
        Me.txt_dt.CalendarForeColor = System.Drawing.SystemColors.ControlDark
        Me.txt_dt.CalendarTitleForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.txt_dt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_dt.Location = New System.Drawing.Point(1218, 35)
        Me.txt_dt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_dt.Name = "txt_dt"
        Me.txt_dt.Size = New System.Drawing.Size(224, 33)
        Me.txt_dt.TabIndex = 200
        '
        'txt_emp_name
        '
        Me.txt_emp_name.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txt_emp_name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_emp_name.ForeColor = System.Drawing.Color.Black
        Me.txt_emp_name.Location = New System.Drawing.Point(382, 36)
        Me.txt_emp_name.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.txt_emp_name.Name = "txt_emp_name"
        Me.txt_emp_name.ReadOnly = True
        Me.txt_emp_name.ShortcutsEnabled = False
        Me.txt_emp_name.Size = New System.Drawing.Size(257, 30)
        Me.txt_emp_name.TabIndex = 227
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(1215, 1)
        Me.Label8.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 25)
        Me.Label8.TabIndex = 233
        Me.Label8.Text = "Date"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(377, 11)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(154, 25)
        Me.Label6.TabIndex = 226
        Me.Label6.Text = "Customer Name"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(976, 5)
        Me.Label5.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(119, 25)
        Me.Label5.TabIndex = 206
        Me.Label5.Text = "Last Receipt"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.Button1)
        Me.Panel4.Controls.Add(Me.bt_edit)
        Me.Panel4.Controls.Add(Me.btn_dupe)
        Me.Panel4.Controls.Add(Me.txt_bill_id)
        Me.Panel4.Controls.Add(Me.txt_stock_id)
        Me.Panel4.Controls.Add(Me.Panel7)
        Me.Panel4.Controls.Add(Me.butn_delete)
        Me.Panel4.Controls.Add(Me.txt_tid)
        Me.Panel4.Controls.Add(Me.btn_hide)
        Me.Panel4.Controls.Add(Me.btn_clear)
        Me.Panel4.Controls.Add(Me.txt_sub_code)
        Me.Panel4.Controls.Add(Me.btn_edit)
        Me.Panel4.Controls.Add(Me.pnl_paybnk)
        Me.Panel4.Controls.Add(Me.btn_close)
        Me.Panel4.Controls.Add(Me.pnl_cheque)
        Me.Panel4.Controls.Add(Me.btn_save)
        Me.Panel4.Controls.Add(Me.txt_pay_acc)
        Me.Panel4.Controls.Add(Me.rad_credit)
        Me.Panel4.Controls.Add(Me.rd_cash)
        Me.Panel4.Controls.Add(Me.rd_bank)
        Me.Panel4.Controls.Add(Me.rd_upi)
        Me.Panel4.Controls.Add(Me.rd_cheque)
        Me.Panel4.Controls.Add(Me.Label18)
        Me.Panel4.Controls.Add(Me.txt_balnc)
        Me.Panel4.Controls.Add(Me.Label16)
        Me.Panel4.Controls.Add(Me.txt_recvd)
        Me.Panel4.Controls.Add(Me.Label17)
        Me.Panel4.Controls.Add(Me.txt_rpt_tot)
        Me.Panel4.Controls.Add(Me.Label15)
        Me.Panel4.Controls.Add(Me.grid_view)
        Me.Panel4.Controls.Add(Me.dt)
        Me.Panel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel4.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Panel4.Location = New System.Drawing.Point(44, 304)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1466, 761)
        Me.Panel4.TabIndex = 234
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(98, Byte), Integer))
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(1091, 568)
        Me.Button1.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(154, 52)
        Me.Button1.TabIndex = 268
        Me.Button1.Text = "C&lear"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'bt_edit
        '
        Me.bt_edit.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(98, Byte), Integer))
        Me.bt_edit.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_edit.ForeColor = System.Drawing.Color.White
        Me.bt_edit.Location = New System.Drawing.Point(750, 568)
        Me.bt_edit.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.bt_edit.Name = "bt_edit"
        Me.bt_edit.Size = New System.Drawing.Size(177, 52)
        Me.bt_edit.TabIndex = 267
        Me.bt_edit.Text = "Edit/Delete"
        Me.bt_edit.UseVisualStyleBackColor = False
        '
        'btn_dupe
        '
        Me.btn_dupe.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(98, Byte), Integer))
        Me.btn_dupe.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_dupe.ForeColor = System.Drawing.Color.White
        Me.btn_dupe.Location = New System.Drawing.Point(927, 568)
        Me.btn_dupe.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.btn_dupe.Name = "btn_dupe"
        Me.btn_dupe.Size = New System.Drawing.Size(154, 52)
        Me.btn_dupe.TabIndex = 266
        Me.btn_dupe.Text = "&Duplicate"
        Me.btn_dupe.UseVisualStyleBackColor = False
        '
        'txt_bill_id
        '
        Me.txt_bill_id.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txt_bill_id.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_bill_id.ForeColor = System.Drawing.Color.Black
        Me.txt_bill_id.Location = New System.Drawing.Point(864, 414)
        Me.txt_bill_id.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.txt_bill_id.Name = "txt_bill_id"
        Me.txt_bill_id.ReadOnly = True
        Me.txt_bill_id.ShortcutsEnabled = False
        Me.txt_bill_id.Size = New System.Drawing.Size(129, 30)
        Me.txt_bill_id.TabIndex = 265
        Me.txt_bill_id.Visible = False
        '
        'txt_stock_id
        '
        Me.txt_stock_id.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txt_stock_id.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_stock_id.ForeColor = System.Drawing.Color.Black
        Me.txt_stock_id.Location = New System.Drawing.Point(864, 371)
        Me.txt_stock_id.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.txt_stock_id.Name = "txt_stock_id"
        Me.txt_stock_id.ReadOnly = True
        Me.txt_stock_id.ShortcutsEnabled = False
        Me.txt_stock_id.Size = New System.Drawing.Size(129, 30)
        Me.txt_stock_id.TabIndex = 264
        Me.txt_stock_id.Visible = False
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.btn_search)
        Me.Panel7.Controls.Add(Me.Label22)
        Me.Panel7.Controls.Add(Me.txt_search_rpt)
        Me.Panel7.Controls.Add(Me.Label23)
        Me.Panel7.Location = New System.Drawing.Point(32, 519)
        Me.Panel7.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(345, 108)
        Me.Panel7.TabIndex = 263
        '
        'btn_search
        '
        Me.btn_search.BackColor = System.Drawing.Color.FromArgb(CType(CType(39, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(151, Byte), Integer))
        Me.btn_search.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_search.ForeColor = System.Drawing.Color.White
        Me.btn_search.Location = New System.Drawing.Point(207, 38)
        Me.btn_search.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.btn_search.Name = "btn_search"
        Me.btn_search.Size = New System.Drawing.Size(96, 46)
        Me.btn_search.TabIndex = 257
        Me.btn_search.Text = "Search"
        Me.btn_search.UseVisualStyleBackColor = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Label22.Location = New System.Drawing.Point(27, 11)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(124, 25)
        Me.Label22.TabIndex = 259
        Me.Label22.Text = "Receipt No:"
        '
        'txt_search_rpt
        '
        Me.txt_search_rpt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txt_search_rpt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_search_rpt.ForeColor = System.Drawing.Color.BlanchedAlmond
        Me.txt_search_rpt.Location = New System.Drawing.Point(63, 45)
        Me.txt_search_rpt.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.txt_search_rpt.Name = "txt_search_rpt"
        Me.txt_search_rpt.ShortcutsEnabled = False
        Me.txt_search_rpt.Size = New System.Drawing.Size(95, 33)
        Me.txt_search_rpt.TabIndex = 258
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(33, 48)
        Me.Label23.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(29, 29)
        Me.Label23.TabIndex = 260
        Me.Label23.Text = "A"
        '
        'butn_delete
        '
        Me.butn_delete.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(98, Byte), Integer))
        Me.butn_delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butn_delete.ForeColor = System.Drawing.Color.White
        Me.butn_delete.Location = New System.Drawing.Point(498, 644)
        Me.butn_delete.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.butn_delete.Name = "butn_delete"
        Me.butn_delete.Size = New System.Drawing.Size(186, 51)
        Me.butn_delete.TabIndex = 262
        Me.butn_delete.Text = "&Return"
        Me.butn_delete.UseVisualStyleBackColor = False
        Me.butn_delete.Visible = False
        '
        'txt_tid
        '
        Me.txt_tid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_tid.Location = New System.Drawing.Point(72, 654)
        Me.txt_tid.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.txt_tid.Name = "txt_tid"
        Me.txt_tid.Size = New System.Drawing.Size(206, 28)
        Me.txt_tid.TabIndex = 261
        Me.txt_tid.Visible = False
        '
        'btn_hide
        '
        Me.btn_hide.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(98, Byte), Integer))
        Me.btn_hide.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_hide.ForeColor = System.Drawing.Color.White
        Me.btn_hide.Location = New System.Drawing.Point(584, 568)
        Me.btn_hide.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.btn_hide.Name = "btn_hide"
        Me.btn_hide.Size = New System.Drawing.Size(154, 52)
        Me.btn_hide.TabIndex = 256
        Me.btn_hide.Text = "&Next"
        Me.btn_hide.UseVisualStyleBackColor = False
        '
        'btn_clear
        '
        Me.btn_clear.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(98, Byte), Integer))
        Me.btn_clear.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_clear.ForeColor = System.Drawing.Color.White
        Me.btn_clear.Location = New System.Drawing.Point(827, 641)
        Me.btn_clear.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.btn_clear.Name = "btn_clear"
        Me.btn_clear.Size = New System.Drawing.Size(154, 51)
        Me.btn_clear.TabIndex = 238
        Me.btn_clear.Text = "&Reset"
        Me.btn_clear.UseVisualStyleBackColor = False
        Me.btn_clear.Visible = False
        '
        'txt_sub_code
        '
        Me.txt_sub_code.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_sub_code.Location = New System.Drawing.Point(405, 501)
        Me.txt_sub_code.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.txt_sub_code.Name = "txt_sub_code"
        Me.txt_sub_code.Size = New System.Drawing.Size(206, 28)
        Me.txt_sub_code.TabIndex = 255
        Me.txt_sub_code.Visible = False
        '
        'btn_edit
        '
        Me.btn_edit.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(98, Byte), Integer))
        Me.btn_edit.Enabled = False
        Me.btn_edit.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_edit.ForeColor = System.Drawing.Color.White
        Me.btn_edit.Location = New System.Drawing.Point(696, 644)
        Me.btn_edit.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.btn_edit.Name = "btn_edit"
        Me.btn_edit.Size = New System.Drawing.Size(117, 51)
        Me.btn_edit.TabIndex = 237
        Me.btn_edit.Text = "&Edit"
        Me.btn_edit.UseVisualStyleBackColor = False
        Me.btn_edit.Visible = False
        '
        'pnl_paybnk
        '
        Me.pnl_paybnk.Controls.Add(Me.cmb_bank)
        Me.pnl_paybnk.Controls.Add(Me.Label19)
        Me.pnl_paybnk.Enabled = False
        Me.pnl_paybnk.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnl_paybnk.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pnl_paybnk.Location = New System.Drawing.Point(512, 440)
        Me.pnl_paybnk.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.pnl_paybnk.Name = "pnl_paybnk"
        Me.pnl_paybnk.Size = New System.Drawing.Size(302, 52)
        Me.pnl_paybnk.TabIndex = 253
        Me.pnl_paybnk.Visible = False
        '
        'cmb_bank
        '
        Me.cmb_bank.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_bank.FormattingEnabled = True
        Me.cmb_bank.Location = New System.Drawing.Point(76, 9)
        Me.cmb_bank.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.cmb_bank.Name = "cmb_bank"
        Me.cmb_bank.Size = New System.Drawing.Size(205, 30)
        Me.cmb_bank.TabIndex = 160
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(6, 14)
        Me.Label19.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(55, 22)
        Me.Label19.TabIndex = 159
        Me.Label19.Text = "Bank"
        '
        'btn_close
        '
        Me.btn_close.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(98, Byte), Integer))
        Me.btn_close.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_close.ForeColor = System.Drawing.Color.White
        Me.btn_close.Location = New System.Drawing.Point(1259, 568)
        Me.btn_close.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.btn_close.Name = "btn_close"
        Me.btn_close.Size = New System.Drawing.Size(154, 52)
        Me.btn_close.TabIndex = 236
        Me.btn_close.Text = "&Close"
        Me.btn_close.UseVisualStyleBackColor = False
        '
        'pnl_cheque
        '
        Me.pnl_cheque.Controls.Add(Me.txt_chqueno)
        Me.pnl_cheque.Controls.Add(Me.Label20)
        Me.pnl_cheque.Enabled = False
        Me.pnl_cheque.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnl_cheque.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pnl_cheque.Location = New System.Drawing.Point(152, 440)
        Me.pnl_cheque.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.pnl_cheque.Name = "pnl_cheque"
        Me.pnl_cheque.Size = New System.Drawing.Size(348, 52)
        Me.pnl_cheque.TabIndex = 252
        Me.pnl_cheque.Visible = False
        '
        'txt_chqueno
        '
        Me.txt_chqueno.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_chqueno.Location = New System.Drawing.Point(130, 9)
        Me.txt_chqueno.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.txt_chqueno.Name = "txt_chqueno"
        Me.txt_chqueno.Size = New System.Drawing.Size(192, 28)
        Me.txt_chqueno.TabIndex = 160
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(6, 12)
        Me.Label20.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(116, 22)
        Me.Label20.TabIndex = 159
        Me.Label20.Text = "Cheque No."
        '
        'btn_save
        '
        Me.btn_save.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(98, Byte), Integer))
        Me.btn_save.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_save.ForeColor = System.Drawing.Color.White
        Me.btn_save.Location = New System.Drawing.Point(419, 568)
        Me.btn_save.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(154, 52)
        Me.btn_save.TabIndex = 235
        Me.btn_save.Text = "&Save"
        Me.btn_save.UseVisualStyleBackColor = False
        '
        'txt_pay_acc
        '
        Me.txt_pay_acc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_pay_acc.Location = New System.Drawing.Point(626, 501)
        Me.txt_pay_acc.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.txt_pay_acc.Name = "txt_pay_acc"
        Me.txt_pay_acc.Size = New System.Drawing.Size(206, 28)
        Me.txt_pay_acc.TabIndex = 254
        Me.txt_pay_acc.Visible = False
        '
        'rad_credit
        '
        Me.rad_credit.AutoSize = True
        Me.rad_credit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_credit.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.rad_credit.Location = New System.Drawing.Point(738, 400)
        Me.rad_credit.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.rad_credit.Name = "rad_credit"
        Me.rad_credit.Size = New System.Drawing.Size(83, 26)
        Me.rad_credit.TabIndex = 250
        Me.rad_credit.Text = "Credit"
        Me.rad_credit.UseVisualStyleBackColor = True
        '
        'rd_cash
        '
        Me.rd_cash.AutoSize = True
        Me.rd_cash.Checked = True
        Me.rd_cash.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rd_cash.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.rd_cash.Location = New System.Drawing.Point(264, 400)
        Me.rd_cash.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.rd_cash.Name = "rd_cash"
        Me.rd_cash.Size = New System.Drawing.Size(77, 26)
        Me.rd_cash.TabIndex = 249
        Me.rd_cash.TabStop = True
        Me.rd_cash.Text = "Cash"
        Me.rd_cash.UseVisualStyleBackColor = True
        '
        'rd_bank
        '
        Me.rd_bank.AutoSize = True
        Me.rd_bank.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rd_bank.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.rd_bank.Location = New System.Drawing.Point(521, 400)
        Me.rd_bank.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.rd_bank.Name = "rd_bank"
        Me.rd_bank.Size = New System.Drawing.Size(76, 26)
        Me.rd_bank.TabIndex = 248
        Me.rd_bank.Text = "Bank"
        Me.rd_bank.UseVisualStyleBackColor = True
        '
        'rd_upi
        '
        Me.rd_upi.AutoSize = True
        Me.rd_upi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rd_upi.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.rd_upi.Location = New System.Drawing.Point(636, 400)
        Me.rd_upi.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.rd_upi.Name = "rd_upi"
        Me.rd_upi.Size = New System.Drawing.Size(64, 26)
        Me.rd_upi.TabIndex = 247
        Me.rd_upi.Text = "UPI"
        Me.rd_upi.UseVisualStyleBackColor = True
        '
        'rd_cheque
        '
        Me.rd_cheque.AutoSize = True
        Me.rd_cheque.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rd_cheque.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.rd_cheque.Location = New System.Drawing.Point(379, 400)
        Me.rd_cheque.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.rd_cheque.Name = "rd_cheque"
        Me.rd_cheque.Size = New System.Drawing.Size(98, 26)
        Me.rd_cheque.TabIndex = 246
        Me.rd_cheque.Text = "Cheque"
        Me.rd_cheque.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label18.Location = New System.Drawing.Point(60, 399)
        Me.Label18.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(146, 28)
        Me.Label18.TabIndex = 245
        Me.Label18.Text = "Payment Mode"
        Me.Label18.UseCompatibleTextRendering = True
        '
        'txt_balnc
        '
        Me.txt_balnc.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txt_balnc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_balnc.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.txt_balnc.Location = New System.Drawing.Point(1242, 452)
        Me.txt_balnc.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.txt_balnc.Name = "txt_balnc"
        Me.txt_balnc.ReadOnly = True
        Me.txt_balnc.ShortcutsEnabled = False
        Me.txt_balnc.Size = New System.Drawing.Size(201, 30)
        Me.txt_balnc.TabIndex = 242
        Me.txt_balnc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label16.Location = New System.Drawing.Point(1140, 458)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(83, 25)
        Me.Label16.TabIndex = 244
        Me.Label16.Text = "Balance"
        '
        'txt_recvd
        '
        Me.txt_recvd.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txt_recvd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_recvd.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.txt_recvd.Location = New System.Drawing.Point(1242, 409)
        Me.txt_recvd.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.txt_recvd.Name = "txt_recvd"
        Me.txt_recvd.ShortcutsEnabled = False
        Me.txt_recvd.Size = New System.Drawing.Size(201, 30)
        Me.txt_recvd.TabIndex = 241
        Me.txt_recvd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label17.Location = New System.Drawing.Point(1126, 409)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(93, 25)
        Me.Label17.TabIndex = 243
        Me.Label17.Text = "Received"
        '
        'txt_rpt_tot
        '
        Me.txt_rpt_tot.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txt_rpt_tot.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_rpt_tot.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.txt_rpt_tot.Location = New System.Drawing.Point(1242, 366)
        Me.txt_rpt_tot.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.txt_rpt_tot.Name = "txt_rpt_tot"
        Me.txt_rpt_tot.ReadOnly = True
        Me.txt_rpt_tot.ShortcutsEnabled = False
        Me.txt_rpt_tot.Size = New System.Drawing.Size(201, 30)
        Me.txt_rpt_tot.TabIndex = 237
        Me.txt_rpt_tot.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label15.Location = New System.Drawing.Point(1094, 371)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(126, 25)
        Me.Label15.TabIndex = 238
        Me.Label15.Text = "Receipt Total"
        '
        'grid_view
        '
        Me.grid_view.AllowUserToAddRows = False
        Me.grid_view.AllowUserToResizeColumns = False
        Me.grid_view.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_view.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grid_view.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.grid_view.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_view.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grid_view.ColumnHeadersHeight = 37
        Me.grid_view.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.sl_no, Me.id, Me.itm_name, Me.itm_id, Me.stock_id, Me.unit, Me.batch_no, Me.exp_dt, Me.rate, Me.qty, Me.mrp, Me.amnt, Me.avail_qty, Me.btn_dlt, Me.chk})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.ActiveCaptionText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_view.DefaultCellStyle = DataGridViewCellStyle3
        Me.grid_view.EnableHeadersVisualStyles = False
        Me.grid_view.GridColor = System.Drawing.SystemColors.ActiveCaption
        Me.grid_view.Location = New System.Drawing.Point(10, 35)
        Me.grid_view.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.grid_view.Name = "grid_view"
        Me.grid_view.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_view.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.grid_view.RowHeadersWidth = 51
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.grid_view.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.grid_view.Size = New System.Drawing.Size(1434, 325)
        Me.grid_view.TabIndex = 4
        '
        'dt
        '
        Me.dt.AutoSize = True
        Me.dt.Font = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(83, Byte), Integer), CType(CType(120, Byte), Integer))
        Me.dt.Location = New System.Drawing.Point(576, -5)
        Me.dt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.dt.Name = "dt"
        Me.dt.Size = New System.Drawing.Size(208, 31)
        Me.dt.TabIndex = 233
        Me.dt.Text = "Billing Item/s List"
        '
        'lab_pending
        '
        Me.lab_pending.AutoSize = True
        Me.lab_pending.Font = New System.Drawing.Font("Microsoft Tai Le", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_pending.ForeColor = System.Drawing.Color.FromArgb(CType(CType(10, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(120, Byte), Integer))
        Me.lab_pending.Location = New System.Drawing.Point(1642, 41)
        Me.lab_pending.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lab_pending.Name = "lab_pending"
        Me.lab_pending.Size = New System.Drawing.Size(163, 31)
        Me.lab_pending.TabIndex = 30
        Me.lab_pending.Text = "Pending Bills"
        Me.lab_pending.Visible = False
        '
        'Pnl_6
        '
        Me.Pnl_6.Controls.Add(Me.grid_view2)
        Me.Pnl_6.Location = New System.Drawing.Point(1513, 95)
        Me.Pnl_6.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Pnl_6.Name = "Pnl_6"
        Me.Pnl_6.Size = New System.Drawing.Size(433, 970)
        Me.Pnl_6.TabIndex = 236
        '
        'grid_view2
        '
        Me.grid_view2.AllowUserToAddRows = False
        Me.grid_view2.AllowUserToOrderColumns = True
        Me.grid_view2.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.grid_view2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_view2.ColumnHeadersVisible = False
        Me.grid_view2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.emp_name, Me.bill_id, Me.emp_code, Me.btn_delete})
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(98, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_view2.DefaultCellStyle = DataGridViewCellStyle6
        Me.grid_view2.GridColor = System.Drawing.Color.GhostWhite
        Me.grid_view2.Location = New System.Drawing.Point(9, 5)
        Me.grid_view2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.grid_view2.Name = "grid_view2"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(98, Byte), Integer))
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_view2.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.grid_view2.RowHeadersWidth = 51
        Me.grid_view2.Size = New System.Drawing.Size(420, 960)
        Me.grid_view2.TabIndex = 0
        '
        'emp_name
        '
        Me.emp_name.HeaderText = "Pending Bills"
        Me.emp_name.MinimumWidth = 6
        Me.emp_name.Name = "emp_name"
        Me.emp_name.Width = 160
        '
        'bill_id
        '
        Me.bill_id.HeaderText = "bill_id"
        Me.bill_id.MinimumWidth = 6
        Me.bill_id.Name = "bill_id"
        Me.bill_id.ReadOnly = True
        Me.bill_id.Visible = False
        Me.bill_id.Width = 125
        '
        'emp_code
        '
        Me.emp_code.HeaderText = "code"
        Me.emp_code.MinimumWidth = 6
        Me.emp_code.Name = "emp_code"
        Me.emp_code.Visible = False
        Me.emp_code.Width = 125
        '
        'btn_delete
        '
        Me.btn_delete.HeaderText = ""
        Me.btn_delete.MinimumWidth = 6
        Me.btn_delete.Name = "btn_delete"
        Me.btn_delete.Width = 50
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'Panel8
        '
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Location = New System.Drawing.Point(1515, 19)
        Me.Panel8.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(426, 74)
        Me.Panel8.TabIndex = 237
        '
        'sl_no
        '
        Me.sl_no.HeaderText = "Sl_no"
        Me.sl_no.MinimumWidth = 6
        Me.sl_no.Name = "sl_no"
        Me.sl_no.Width = 50
        '
        'id
        '
        Me.id.HeaderText = "id"
        Me.id.MinimumWidth = 8
        Me.id.Name = "id"
        Me.id.ReadOnly = True
        Me.id.Visible = False
        Me.id.Width = 150
        '
        'itm_name
        '
        Me.itm_name.HeaderText = "Item"
        Me.itm_name.MinimumWidth = 6
        Me.itm_name.Name = "itm_name"
        Me.itm_name.Width = 200
        '
        'itm_id
        '
        Me.itm_id.HeaderText = "Column1"
        Me.itm_id.MinimumWidth = 6
        Me.itm_id.Name = "itm_id"
        Me.itm_id.Visible = False
        Me.itm_id.Width = 125
        '
        'stock_id
        '
        Me.stock_id.HeaderText = "stock_id"
        Me.stock_id.MinimumWidth = 6
        Me.stock_id.Name = "stock_id"
        Me.stock_id.Visible = False
        Me.stock_id.Width = 125
        '
        'unit
        '
        Me.unit.HeaderText = "Unit"
        Me.unit.MinimumWidth = 6
        Me.unit.Name = "unit"
        Me.unit.Visible = False
        Me.unit.Width = 80
        '
        'batch_no
        '
        Me.batch_no.HeaderText = "Batch No."
        Me.batch_no.MinimumWidth = 6
        Me.batch_no.Name = "batch_no"
        Me.batch_no.Width = 80
        '
        'exp_dt
        '
        Me.exp_dt.HeaderText = "Exp. Date"
        Me.exp_dt.MinimumWidth = 6
        Me.exp_dt.Name = "exp_dt"
        Me.exp_dt.Width = 125
        '
        'rate
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.rate.DefaultCellStyle = DataGridViewCellStyle8
        Me.rate.HeaderText = "Rate"
        Me.rate.MinimumWidth = 6
        Me.rate.Name = "rate"
        Me.rate.Width = 80
        '
        'qty
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.qty.DefaultCellStyle = DataGridViewCellStyle9
        Me.qty.HeaderText = "Qty"
        Me.qty.MinimumWidth = 8
        Me.qty.Name = "qty"
        Me.qty.Width = 80
        '
        'mrp
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.mrp.DefaultCellStyle = DataGridViewCellStyle10
        Me.mrp.HeaderText = "MRP"
        Me.mrp.MinimumWidth = 6
        Me.mrp.Name = "mrp"
        Me.mrp.Width = 80
        '
        'amnt
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.amnt.DefaultCellStyle = DataGridViewCellStyle11
        Me.amnt.HeaderText = "Amount"
        Me.amnt.MinimumWidth = 6
        Me.amnt.Name = "amnt"
        Me.amnt.Width = 125
        '
        'avail_qty
        '
        Me.avail_qty.HeaderText = "Column1"
        Me.avail_qty.MinimumWidth = 6
        Me.avail_qty.Name = "avail_qty"
        Me.avail_qty.Visible = False
        Me.avail_qty.Width = 125
        '
        'btn_dlt
        '
        Me.btn_dlt.HeaderText = ""
        Me.btn_dlt.MinimumWidth = 6
        Me.btn_dlt.Name = "btn_dlt"
        Me.btn_dlt.Width = 40
        '
        'chk
        '
        Me.chk.HeaderText = ""
        Me.chk.MinimumWidth = 8
        Me.chk.Name = "chk"
        Me.chk.Visible = False
        Me.chk.Width = 30
        '
        'frm_sales
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(1946, 1212)
        Me.Controls.Add(Me.Pnl_6)
        Me.Controls.Add(Me.lab_pending)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel8)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "frm_sales"
        Me.Text = "frm_sales"
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.pnl_paybnk.ResumeLayout(False)
        Me.pnl_paybnk.PerformLayout()
        Me.pnl_cheque.ResumeLayout(False)
        Me.pnl_cheque.PerformLayout()
        CType(Me.grid_view, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pnl_6.ResumeLayout(False)
        CType(Me.grid_view2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
