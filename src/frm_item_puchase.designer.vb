<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_item_puchase
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txt_grand_tot = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txt_discount = New System.Windows.Forms.TextBox()
        Me.txt_sub_code = New System.Windows.Forms.TextBox()
        Me.rad_credit = New System.Windows.Forms.RadioButton()
        Me.pnl_paybnk = New System.Windows.Forms.Panel()
        Me.cmb_bank = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.btn_clear = New System.Windows.Forms.Button()
        Me.pay_dt = New System.Windows.Forms.DateTimePicker()
        Me.pnl_cheque = New System.Windows.Forms.Panel()
        Me.txt_chqueno = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.rd_cash = New System.Windows.Forms.RadioButton()
        Me.btn_edit = New System.Windows.Forms.Button()
        Me.txt_pay_acc = New System.Windows.Forms.TextBox()
        Me.btn_close = New System.Windows.Forms.Button()
        Me.rd_bank = New System.Windows.Forms.RadioButton()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.rd_upi = New System.Windows.Forms.RadioButton()
        Me.rd_cheque = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txt_tot = New System.Windows.Forms.TextBox()
        Me.grid_view = New System.Windows.Forms.DataGridView()
        Me.grid_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grid_itemid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grid_dmid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grid_unit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grid_batch = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grid_expdt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grid_rate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grid_qty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grid_mrp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grid_amnt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btn_dlt = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.txt_tid = New System.Windows.Forms.TextBox()
        Me.txt_item_id = New System.Windows.Forms.TextBox()
        Me.cmb_group = New System.Windows.Forms.ComboBox()
        Me.txt_item = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmb_supplier = New System.Windows.Forms.ComboBox()
        Me.txt_inv_dt = New System.Windows.Forms.Label()
        Me.txt_invoce_dt = New System.Windows.Forms.DateTimePicker()
        Me.txt_invoice = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txt_cost = New System.Windows.Forms.TextBox()
        Me.btn_add = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txt_amnt = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txt_mrp = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txt_qty = New System.Windows.Forms.TextBox()
        Me.txt_rt = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txt_exp_dt = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txt_batch = New System.Windows.Forms.TextBox()
        Me.txt_uni = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.grid_view1 = New System.Windows.Forms.DataGridView()
        Me.btn_select = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.grid_suplier = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grid_tid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grid_invoice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dt_from = New System.Windows.Forms.DateTimePicker()
        Me.dt_to = New System.Windows.Forms.DateTimePicker()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel5.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnl_paybnk.SuspendLayout()
        Me.pnl_cheque.SuspendLayout()
        CType(Me.grid_view, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.grid_view1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(104, Byte), Integer))
        Me.Label40.Location = New System.Drawing.Point(516, 14)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(265, 37)
        Me.Label40.TabIndex = 0
        Me.Label40.Text = "Stock  Purchase"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.GhostWhite
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.Label40)
        Me.Panel5.Location = New System.Drawing.Point(6, 14)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1439, 57)
        Me.Panel5.TabIndex = 39
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.txt_tid)
        Me.Panel1.Controls.Add(Me.txt_grand_tot)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.txt_discount)
        Me.Panel1.Controls.Add(Me.txt_sub_code)
        Me.Panel1.Controls.Add(Me.rad_credit)
        Me.Panel1.Controls.Add(Me.pnl_paybnk)
        Me.Panel1.Controls.Add(Me.btn_clear)
        Me.Panel1.Controls.Add(Me.pay_dt)
        Me.Panel1.Controls.Add(Me.pnl_cheque)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.rd_cash)
        Me.Panel1.Controls.Add(Me.btn_edit)
        Me.Panel1.Controls.Add(Me.txt_pay_acc)
        Me.Panel1.Controls.Add(Me.btn_close)
        Me.Panel1.Controls.Add(Me.rd_bank)
        Me.Panel1.Controls.Add(Me.btn_save)
        Me.Panel1.Controls.Add(Me.rd_upi)
        Me.Panel1.Controls.Add(Me.rd_cheque)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.txt_tot)
        Me.Panel1.Controls.Add(Me.grid_view)
        Me.Panel1.Location = New System.Drawing.Point(6, 198)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(987, 434)
        Me.Panel1.TabIndex = 40
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(814, 270)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(56, 22)
        Me.Label20.TabIndex = 240
        Me.Label20.Text = "Total"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(772, 343)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(98, 22)
        Me.Label17.TabIndex = 239
        Me.Label17.Text = "Net Value"
        '
        'txt_grand_tot
        '
        Me.txt_grand_tot.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txt_grand_tot.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_grand_tot.ForeColor = System.Drawing.Color.Black
        Me.txt_grand_tot.Location = New System.Drawing.Point(889, 338)
        Me.txt_grand_tot.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txt_grand_tot.Name = "txt_grand_tot"
        Me.txt_grand_tot.ShortcutsEnabled = False
        Me.txt_grand_tot.Size = New System.Drawing.Size(89, 30)
        Me.txt_grand_tot.TabIndex = 238
        Me.txt_grand_tot.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(782, 307)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(88, 22)
        Me.Label16.TabIndex = 237
        Me.Label16.Text = "Discount"
        '
        'txt_discount
        '
        Me.txt_discount.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txt_discount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_discount.ForeColor = System.Drawing.Color.Black
        Me.txt_discount.Location = New System.Drawing.Point(889, 301)
        Me.txt_discount.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txt_discount.Name = "txt_discount"
        Me.txt_discount.ShortcutsEnabled = False
        Me.txt_discount.Size = New System.Drawing.Size(89, 30)
        Me.txt_discount.TabIndex = 236
        Me.txt_discount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_sub_code
        '
        Me.txt_sub_code.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_sub_code.Location = New System.Drawing.Point(625, 329)
        Me.txt_sub_code.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txt_sub_code.Name = "txt_sub_code"
        Me.txt_sub_code.Size = New System.Drawing.Size(139, 28)
        Me.txt_sub_code.TabIndex = 235
        Me.txt_sub_code.Visible = False
        '
        'rad_credit
        '
        Me.rad_credit.AutoSize = True
        Me.rad_credit.Checked = True
        Me.rad_credit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_credit.Location = New System.Drawing.Point(465, 305)
        Me.rad_credit.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.rad_credit.Name = "rad_credit"
        Me.rad_credit.Size = New System.Drawing.Size(89, 26)
        Me.rad_credit.TabIndex = 234
        Me.rad_credit.TabStop = True
        Me.rad_credit.Text = "Credit"
        Me.rad_credit.UseVisualStyleBackColor = True
        '
        'pnl_paybnk
        '
        Me.pnl_paybnk.Controls.Add(Me.cmb_bank)
        Me.pnl_paybnk.Controls.Add(Me.Label13)
        Me.pnl_paybnk.Enabled = False
        Me.pnl_paybnk.Location = New System.Drawing.Point(35, 329)
        Me.pnl_paybnk.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pnl_paybnk.Name = "pnl_paybnk"
        Me.pnl_paybnk.Size = New System.Drawing.Size(422, 34)
        Me.pnl_paybnk.TabIndex = 229
        Me.pnl_paybnk.Visible = False
        '
        'cmb_bank
        '
        Me.cmb_bank.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_bank.FormattingEnabled = True
        Me.cmb_bank.Location = New System.Drawing.Point(63, 1)
        Me.cmb_bank.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cmb_bank.Name = "cmb_bank"
        Me.cmb_bank.Size = New System.Drawing.Size(338, 30)
        Me.cmb_bank.TabIndex = 160
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(4, 9)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(55, 22)
        Me.Label13.TabIndex = 159
        Me.Label13.Text = "Bank"
        '
        'btn_clear
        '
        Me.btn_clear.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(104, Byte), Integer))
        Me.btn_clear.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_clear.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btn_clear.Location = New System.Drawing.Point(653, 396)
        Me.btn_clear.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btn_clear.Name = "btn_clear"
        Me.btn_clear.Size = New System.Drawing.Size(92, 33)
        Me.btn_clear.TabIndex = 204
        Me.btn_clear.Text = "Clear"
        Me.btn_clear.UseVisualStyleBackColor = False
        Me.btn_clear.Visible = False
        '
        'pay_dt
        '
        Me.pay_dt.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pay_dt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pay_dt.Location = New System.Drawing.Point(171, 264)
        Me.pay_dt.Name = "pay_dt"
        Me.pay_dt.Size = New System.Drawing.Size(133, 28)
        Me.pay_dt.TabIndex = 232
        '
        'pnl_cheque
        '
        Me.pnl_cheque.Controls.Add(Me.txt_chqueno)
        Me.pnl_cheque.Controls.Add(Me.Label14)
        Me.pnl_cheque.Enabled = False
        Me.pnl_cheque.Location = New System.Drawing.Point(35, 369)
        Me.pnl_cheque.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pnl_cheque.Name = "pnl_cheque"
        Me.pnl_cheque.Size = New System.Drawing.Size(391, 34)
        Me.pnl_cheque.TabIndex = 228
        Me.pnl_cheque.Visible = False
        '
        'txt_chqueno
        '
        Me.txt_chqueno.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_chqueno.Location = New System.Drawing.Point(203, 6)
        Me.txt_chqueno.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txt_chqueno.Name = "txt_chqueno"
        Me.txt_chqueno.Size = New System.Drawing.Size(181, 28)
        Me.txt_chqueno.TabIndex = 160
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(4, 8)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(159, 22)
        Me.Label14.TabIndex = 159
        Me.Label14.Text = "Cheque /Ref No."
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(18, 268)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(135, 22)
        Me.Label15.TabIndex = 233
        Me.Label15.Text = "Payment Date"
        '
        'rd_cash
        '
        Me.rd_cash.AutoSize = True
        Me.rd_cash.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rd_cash.Location = New System.Drawing.Point(150, 305)
        Me.rd_cash.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.rd_cash.Name = "rd_cash"
        Me.rd_cash.Size = New System.Drawing.Size(81, 26)
        Me.rd_cash.TabIndex = 231
        Me.rd_cash.Text = "Cash"
        Me.rd_cash.UseVisualStyleBackColor = True
        '
        'btn_edit
        '
        Me.btn_edit.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(104, Byte), Integer))
        Me.btn_edit.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_edit.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btn_edit.Location = New System.Drawing.Point(542, 396)
        Me.btn_edit.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btn_edit.Name = "btn_edit"
        Me.btn_edit.Size = New System.Drawing.Size(92, 33)
        Me.btn_edit.TabIndex = 202
        Me.btn_edit.Text = "Edit"
        Me.btn_edit.UseVisualStyleBackColor = False
        Me.btn_edit.Visible = False
        '
        'txt_pay_acc
        '
        Me.txt_pay_acc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_pay_acc.Location = New System.Drawing.Point(586, 270)
        Me.txt_pay_acc.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txt_pay_acc.Name = "txt_pay_acc"
        Me.txt_pay_acc.Size = New System.Drawing.Size(139, 28)
        Me.txt_pay_acc.TabIndex = 230
        Me.txt_pay_acc.Visible = False
        '
        'btn_close
        '
        Me.btn_close.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(104, Byte), Integer))
        Me.btn_close.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_close.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btn_close.Location = New System.Drawing.Point(653, 366)
        Me.btn_close.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btn_close.Name = "btn_close"
        Me.btn_close.Size = New System.Drawing.Size(92, 34)
        Me.btn_close.TabIndex = 144
        Me.btn_close.Text = "Close"
        Me.btn_close.UseVisualStyleBackColor = False
        '
        'rd_bank
        '
        Me.rd_bank.AutoSize = True
        Me.rd_bank.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rd_bank.Location = New System.Drawing.Point(260, 305)
        Me.rd_bank.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.rd_bank.Name = "rd_bank"
        Me.rd_bank.Size = New System.Drawing.Size(80, 26)
        Me.rd_bank.TabIndex = 227
        Me.rd_bank.Text = "Bank"
        Me.rd_bank.UseVisualStyleBackColor = True
        '
        'btn_save
        '
        Me.btn_save.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(104, Byte), Integer))
        Me.btn_save.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_save.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btn_save.Location = New System.Drawing.Point(542, 366)
        Me.btn_save.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(92, 34)
        Me.btn_save.TabIndex = 143
        Me.btn_save.Text = "Save"
        Me.btn_save.UseVisualStyleBackColor = False
        '
        'rd_upi
        '
        Me.rd_upi.AutoSize = True
        Me.rd_upi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rd_upi.Location = New System.Drawing.Point(369, 305)
        Me.rd_upi.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.rd_upi.Name = "rd_upi"
        Me.rd_upi.Size = New System.Drawing.Size(67, 26)
        Me.rd_upi.TabIndex = 226
        Me.rd_upi.Text = "UPI"
        Me.rd_upi.UseVisualStyleBackColor = True
        '
        'rd_cheque
        '
        Me.rd_cheque.AutoSize = True
        Me.rd_cheque.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rd_cheque.Location = New System.Drawing.Point(339, 268)
        Me.rd_cheque.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.rd_cheque.Name = "rd_cheque"
        Me.rd_cheque.Size = New System.Drawing.Size(104, 26)
        Me.rd_cheque.TabIndex = 225
        Me.rd_cheque.Text = "Cheque"
        Me.rd_cheque.UseVisualStyleBackColor = True
        Me.rd_cheque.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(19, 305)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(135, 26)
        Me.Label6.TabIndex = 223
        Me.Label6.Text = "Payment Mode"
        Me.Label6.UseCompatibleTextRendering = True
        '
        'txt_tot
        '
        Me.txt_tot.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txt_tot.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_tot.ForeColor = System.Drawing.Color.Black
        Me.txt_tot.Location = New System.Drawing.Point(887, 268)
        Me.txt_tot.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txt_tot.Name = "txt_tot"
        Me.txt_tot.ReadOnly = True
        Me.txt_tot.ShortcutsEnabled = False
        Me.txt_tot.Size = New System.Drawing.Size(91, 30)
        Me.txt_tot.TabIndex = 222
        Me.txt_tot.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'grid_view
        '
        Me.grid_view.AllowUserToAddRows = False
        Me.grid_view.AllowUserToResizeColumns = False
        Me.grid_view.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_view.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grid_view.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.grid_view.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_view.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grid_view.ColumnHeadersHeight = 37
        Me.grid_view.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.grid_item, Me.grid_itemid, Me.grid_dmid, Me.grid_unit, Me.grid_batch, Me.grid_expdt, Me.grid_rate, Me.grid_qty, Me.grid_mrp, Me.grid_amnt, Me.btn_dlt})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.ActiveCaptionText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_view.DefaultCellStyle = DataGridViewCellStyle3
        Me.grid_view.EnableHeadersVisualStyles = False
        Me.grid_view.Location = New System.Drawing.Point(21, 16)
        Me.grid_view.Name = "grid_view"
        Me.grid_view.ReadOnly = True
        Me.grid_view.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.grid_view.Size = New System.Drawing.Size(961, 242)
        Me.grid_view.TabIndex = 3
        '
        'grid_item
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.grid_item.DefaultCellStyle = DataGridViewCellStyle6
        Me.grid_item.HeaderText = "Stock Item"
        Me.grid_item.MinimumWidth = 6
        Me.grid_item.Name = "grid_item"
        Me.grid_item.ReadOnly = True
        Me.grid_item.Width = 150
        '
        'grid_itemid
        '
        Me.grid_itemid.HeaderText = "Column1"
        Me.grid_itemid.MinimumWidth = 6
        Me.grid_itemid.Name = "grid_itemid"
        Me.grid_itemid.ReadOnly = True
        Me.grid_itemid.Visible = False
        Me.grid_itemid.Width = 125
        '
        'grid_dmid
        '
        Me.grid_dmid.HeaderText = ""
        Me.grid_dmid.MinimumWidth = 6
        Me.grid_dmid.Name = "grid_dmid"
        Me.grid_dmid.ReadOnly = True
        Me.grid_dmid.Visible = False
        Me.grid_dmid.Width = 125
        '
        'grid_unit
        '
        Me.grid_unit.HeaderText = "Unit"
        Me.grid_unit.MinimumWidth = 6
        Me.grid_unit.Name = "grid_unit"
        Me.grid_unit.ReadOnly = True
        Me.grid_unit.Width = 80
        '
        'grid_batch
        '
        Me.grid_batch.HeaderText = "Batch No."
        Me.grid_batch.MinimumWidth = 6
        Me.grid_batch.Name = "grid_batch"
        Me.grid_batch.ReadOnly = True
        Me.grid_batch.Width = 125
        '
        'grid_expdt
        '
        Me.grid_expdt.HeaderText = "Exp. Date"
        Me.grid_expdt.MinimumWidth = 6
        Me.grid_expdt.Name = "grid_expdt"
        Me.grid_expdt.ReadOnly = True
        Me.grid_expdt.Width = 125
        '
        'grid_rate
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.grid_rate.DefaultCellStyle = DataGridViewCellStyle7
        Me.grid_rate.HeaderText = "Rate"
        Me.grid_rate.MinimumWidth = 6
        Me.grid_rate.Name = "grid_rate"
        Me.grid_rate.ReadOnly = True
        Me.grid_rate.Width = 80
        '
        'grid_qty
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.grid_qty.DefaultCellStyle = DataGridViewCellStyle8
        Me.grid_qty.HeaderText = "Qty"
        Me.grid_qty.MinimumWidth = 12
        Me.grid_qty.Name = "grid_qty"
        Me.grid_qty.ReadOnly = True
        Me.grid_qty.Width = 80
        '
        'grid_mrp
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.grid_mrp.DefaultCellStyle = DataGridViewCellStyle9
        Me.grid_mrp.HeaderText = "MRP"
        Me.grid_mrp.MinimumWidth = 6
        Me.grid_mrp.Name = "grid_mrp"
        Me.grid_mrp.ReadOnly = True
        Me.grid_mrp.Width = 80
        '
        'grid_amnt
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.grid_amnt.DefaultCellStyle = DataGridViewCellStyle10
        Me.grid_amnt.HeaderText = "Amount"
        Me.grid_amnt.MinimumWidth = 6
        Me.grid_amnt.Name = "grid_amnt"
        Me.grid_amnt.ReadOnly = True
        Me.grid_amnt.Width = 125
        '
        'btn_dlt
        '
        Me.btn_dlt.HeaderText = ""
        Me.btn_dlt.MinimumWidth = 6
        Me.btn_dlt.Name = "btn_dlt"
        Me.btn_dlt.ReadOnly = True
        Me.btn_dlt.Width = 40
        '
        'txt_tid
        '
        Me.txt_tid.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txt_tid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_tid.ForeColor = System.Drawing.Color.Black
        Me.txt_tid.Location = New System.Drawing.Point(625, 302)
        Me.txt_tid.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txt_tid.Name = "txt_tid"
        Me.txt_tid.ShortcutsEnabled = False
        Me.txt_tid.Size = New System.Drawing.Size(85, 28)
        Me.txt_tid.TabIndex = 227
        Me.txt_tid.Visible = False
        '
        'txt_item_id
        '
        Me.txt_item_id.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txt_item_id.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_item_id.ForeColor = System.Drawing.Color.Black
        Me.txt_item_id.Location = New System.Drawing.Point(85, 44)
        Me.txt_item_id.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txt_item_id.Name = "txt_item_id"
        Me.txt_item_id.ShortcutsEnabled = False
        Me.txt_item_id.Size = New System.Drawing.Size(85, 28)
        Me.txt_item_id.TabIndex = 224
        Me.txt_item_id.Visible = False
        '
        'cmb_group
        '
        Me.cmb_group.AllowDrop = True
        Me.cmb_group.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmb_group.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cmb_group.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_group.FormattingEnabled = True
        Me.cmb_group.Location = New System.Drawing.Point(8, 71)
        Me.cmb_group.Name = "cmb_group"
        Me.cmb_group.Size = New System.Drawing.Size(168, 30)
        Me.cmb_group.TabIndex = 4
        '
        'txt_item
        '
        Me.txt_item.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txt_item.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_item.ForeColor = System.Drawing.Color.Black
        Me.txt_item.Location = New System.Drawing.Point(181, 73)
        Me.txt_item.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txt_item.Name = "txt_item"
        Me.txt_item.ShortcutsEnabled = False
        Me.txt_item.Size = New System.Drawing.Size(201, 28)
        Me.txt_item.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(393, 55)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 22)
        Me.Label2.TabIndex = 206
        Me.Label2.Text = "Unit"
        '
        'cmb_supplier
        '
        Me.cmb_supplier.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_supplier.FormattingEnabled = True
        Me.cmb_supplier.Location = New System.Drawing.Point(85, 13)
        Me.cmb_supplier.Name = "cmb_supplier"
        Me.cmb_supplier.Size = New System.Drawing.Size(198, 30)
        Me.cmb_supplier.TabIndex = 1
        '
        'txt_inv_dt
        '
        Me.txt_inv_dt.AutoSize = True
        Me.txt_inv_dt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_inv_dt.Location = New System.Drawing.Point(288, 16)
        Me.txt_inv_dt.Name = "txt_inv_dt"
        Me.txt_inv_dt.Size = New System.Drawing.Size(121, 22)
        Me.txt_inv_dt.TabIndex = 201
        Me.txt_inv_dt.Text = "Invoice Date"
        '
        'txt_invoce_dt
        '
        Me.txt_invoce_dt.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.txt_invoce_dt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_invoce_dt.Location = New System.Drawing.Point(385, 13)
        Me.txt_invoce_dt.Name = "txt_invoce_dt"
        Me.txt_invoce_dt.Size = New System.Drawing.Size(139, 28)
        Me.txt_invoce_dt.TabIndex = 2
        '
        'txt_invoice
        '
        Me.txt_invoice.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txt_invoice.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_invoice.ForeColor = System.Drawing.Color.Black
        Me.txt_invoice.Location = New System.Drawing.Point(642, 10)
        Me.txt_invoice.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txt_invoice.Name = "txt_invoice"
        Me.txt_invoice.ShortcutsEnabled = False
        Me.txt_invoice.Size = New System.Drawing.Size(151, 28)
        Me.txt_invoice.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(17, 16)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(84, 22)
        Me.Label4.TabIndex = 64
        Me.Label4.Text = "Supplier"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(186, 52)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 26)
        Me.Label3.TabIndex = 208
        Me.Label3.Text = "Item"
        Me.Label3.UseCompatibleTextRendering = True
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.txt_cost)
        Me.Panel2.Controls.Add(Me.btn_add)
        Me.Panel2.Controls.Add(Me.txt_invoce_dt)
        Me.Panel2.Controls.Add(Me.txt_item_id)
        Me.Panel2.Controls.Add(Me.txt_inv_dt)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.cmb_group)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.txt_amnt)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.txt_mrp)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.txt_qty)
        Me.Panel2.Controls.Add(Me.txt_rt)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.txt_exp_dt)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.txt_batch)
        Me.Panel2.Controls.Add(Me.txt_uni)
        Me.Panel2.Controls.Add(Me.txt_item)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.cmb_supplier)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.txt_invoice)
        Me.Panel2.Location = New System.Drawing.Point(6, 77)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(987, 106)
        Me.Panel2.TabIndex = 41
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(842, 53)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(52, 22)
        Me.Label19.TabIndex = 229
        Me.Label19.Text = "Rate"
        '
        'txt_cost
        '
        Me.txt_cost.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txt_cost.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_cost.ForeColor = System.Drawing.Color.Black
        Me.txt_cost.Location = New System.Drawing.Point(665, 72)
        Me.txt_cost.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txt_cost.Name = "txt_cost"
        Me.txt_cost.ShortcutsEnabled = False
        Me.txt_cost.Size = New System.Drawing.Size(60, 28)
        Me.txt_cost.TabIndex = 9
        Me.txt_cost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btn_add
        '
        Me.btn_add.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_add.Location = New System.Drawing.Point(854, 4)
        Me.btn_add.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btn_add.Name = "btn_add"
        Me.btn_add.Size = New System.Drawing.Size(121, 33)
        Me.btn_add.TabIndex = 88
        Me.btn_add.Text = "Add New Item"
        Me.btn_add.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 52)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(98, 26)
        Me.Label1.TabIndex = 223
        Me.Label1.Text = "Item group"
        Me.Label1.UseCompatibleTextRendering = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(892, 55)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(77, 22)
        Me.Label12.TabIndex = 222
        Me.Label12.Text = "Amount"
        '
        'txt_amnt
        '
        Me.txt_amnt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txt_amnt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_amnt.ForeColor = System.Drawing.Color.Black
        Me.txt_amnt.Location = New System.Drawing.Point(902, 72)
        Me.txt_amnt.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txt_amnt.Name = "txt_amnt"
        Me.txt_amnt.ReadOnly = True
        Me.txt_amnt.ShortcutsEnabled = False
        Me.txt_amnt.Size = New System.Drawing.Size(75, 28)
        Me.txt_amnt.TabIndex = 56
        Me.txt_amnt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(782, 54)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(52, 22)
        Me.Label11.TabIndex = 220
        Me.Label11.Text = "MRP"
        '
        'txt_mrp
        '
        Me.txt_mrp.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txt_mrp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_mrp.ForeColor = System.Drawing.Color.Black
        Me.txt_mrp.Location = New System.Drawing.Point(782, 71)
        Me.txt_mrp.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txt_mrp.Name = "txt_mrp"
        Me.txt_mrp.ShortcutsEnabled = False
        Me.txt_mrp.Size = New System.Drawing.Size(57, 28)
        Me.txt_mrp.TabIndex = 11
        Me.txt_mrp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(730, 55)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(41, 22)
        Me.Label10.TabIndex = 218
        Me.Label10.Text = "Qty"
        '
        'txt_qty
        '
        Me.txt_qty.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txt_qty.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_qty.ForeColor = System.Drawing.Color.Black
        Me.txt_qty.Location = New System.Drawing.Point(733, 72)
        Me.txt_qty.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txt_qty.Name = "txt_qty"
        Me.txt_qty.ShortcutsEnabled = False
        Me.txt_qty.Size = New System.Drawing.Size(41, 28)
        Me.txt_qty.TabIndex = 10
        '
        'txt_rt
        '
        Me.txt_rt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txt_rt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_rt.ForeColor = System.Drawing.Color.Black
        Me.txt_rt.Location = New System.Drawing.Point(843, 71)
        Me.txt_rt.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txt_rt.Name = "txt_rt"
        Me.txt_rt.ShortcutsEnabled = False
        Me.txt_rt.Size = New System.Drawing.Size(52, 28)
        Me.txt_rt.TabIndex = 12
        Me.txt_rt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(657, 54)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(75, 22)
        Me.Label9.TabIndex = 216
        Me.Label9.Text = " PPrice"
        '
        'txt_exp_dt
        '
        Me.txt_exp_dt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_exp_dt.Location = New System.Drawing.Point(529, 72)
        Me.txt_exp_dt.Name = "txt_exp_dt"
        Me.txt_exp_dt.Size = New System.Drawing.Size(128, 28)
        Me.txt_exp_dt.TabIndex = 8
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(538, 54)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(114, 22)
        Me.Label8.TabIndex = 214
        Me.Label8.Text = "Expiry Date"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(454, 55)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(98, 22)
        Me.Label7.TabIndex = 212
        Me.Label7.Text = "Batch No."
        '
        'txt_batch
        '
        Me.txt_batch.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txt_batch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_batch.ForeColor = System.Drawing.Color.Black
        Me.txt_batch.Location = New System.Drawing.Point(453, 73)
        Me.txt_batch.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txt_batch.Name = "txt_batch"
        Me.txt_batch.ShortcutsEnabled = False
        Me.txt_batch.Size = New System.Drawing.Size(61, 28)
        Me.txt_batch.TabIndex = 7
        '
        'txt_uni
        '
        Me.txt_uni.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txt_uni.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_uni.ForeColor = System.Drawing.Color.Black
        Me.txt_uni.Location = New System.Drawing.Point(390, 73)
        Me.txt_uni.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txt_uni.Name = "txt_uni"
        Me.txt_uni.ShortcutsEnabled = False
        Me.txt_uni.Size = New System.Drawing.Size(53, 28)
        Me.txt_uni.TabIndex = 6
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(531, 13)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(148, 22)
        Me.Label5.TabIndex = 206
        Me.Label5.Text = "Invoice Number"
        '
        'grid_view1
        '
        Me.grid_view1.AllowUserToAddRows = False
        Me.grid_view1.AllowUserToResizeColumns = False
        Me.grid_view1.AllowUserToResizeRows = False
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_view1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.grid_view1.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.grid_view1.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_view1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.grid_view1.ColumnHeadersHeight = 37
        Me.grid_view1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.grid_invoice, Me.grid_tid, Me.grid_suplier, Me.btn_select})
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.ActiveCaptionText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_view1.DefaultCellStyle = DataGridViewCellStyle13
        Me.grid_view1.EnableHeadersVisualStyles = False
        Me.grid_view1.Location = New System.Drawing.Point(1000, 198)
        Me.grid_view1.Name = "grid_view1"
        Me.grid_view1.ReadOnly = True
        Me.grid_view1.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_view1.RowHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.grid_view1.RowHeadersWidth = 51
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.Color.Black
        Me.grid_view1.RowsDefaultCellStyle = DataGridViewCellStyle15
        Me.grid_view1.Size = New System.Drawing.Size(445, 475)
        Me.grid_view1.TabIndex = 225
        '
        'btn_select
        '
        Me.btn_select.HeaderText = ""
        Me.btn_select.MinimumWidth = 6
        Me.btn_select.Name = "btn_select"
        Me.btn_select.ReadOnly = True
        Me.btn_select.Width = 70
        '
        'grid_suplier
        '
        Me.grid_suplier.HeaderText = "Supplier"
        Me.grid_suplier.MinimumWidth = 6
        Me.grid_suplier.Name = "grid_suplier"
        Me.grid_suplier.ReadOnly = True
        Me.grid_suplier.Width = 125
        '
        'grid_tid
        '
        Me.grid_tid.HeaderText = "Column1"
        Me.grid_tid.MinimumWidth = 6
        Me.grid_tid.Name = "grid_tid"
        Me.grid_tid.ReadOnly = True
        Me.grid_tid.Visible = False
        Me.grid_tid.Width = 125
        '
        'grid_invoice
        '
        Me.grid_invoice.HeaderText = "Invoice"
        Me.grid_invoice.MinimumWidth = 6
        Me.grid_invoice.Name = "grid_invoice"
        Me.grid_invoice.ReadOnly = True
        Me.grid_invoice.Width = 80
        '
        'dt_from
        '
        Me.dt_from.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.dt_from.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dt_from.Location = New System.Drawing.Point(8, 16)
        Me.dt_from.Name = "dt_from"
        Me.dt_from.Size = New System.Drawing.Size(107, 28)
        Me.dt_from.TabIndex = 228
        '
        'dt_to
        '
        Me.dt_to.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.dt_to.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dt_to.Location = New System.Drawing.Point(158, 16)
        Me.dt_to.Name = "dt_to"
        Me.dt_to.Size = New System.Drawing.Size(108, 28)
        Me.dt_to.TabIndex = 229
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(122, 21)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(38, 22)
        Me.Label18.TabIndex = 228
        Me.Label18.Text = "TO"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(104, Byte), Integer))
        Me.Button1.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Button1.Location = New System.Drawing.Point(8, 55)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(70, 29)
        Me.Button1.TabIndex = 230
        Me.Button1.Text = "SHOW"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Button1)
        Me.Panel3.Controls.Add(Me.Label18)
        Me.Panel3.Controls.Add(Me.dt_to)
        Me.Panel3.Controls.Add(Me.dt_from)
        Me.Panel3.Location = New System.Drawing.Point(1000, 77)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(445, 106)
        Me.Panel3.TabIndex = 226
        '
        'frm_item_puchase
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 22.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(1544, 685)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.grid_view1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "frm_item_puchase"
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnl_paybnk.ResumeLayout(False)
        Me.pnl_paybnk.PerformLayout()
        Me.pnl_cheque.ResumeLayout(False)
        Me.pnl_cheque.PerformLayout()
        CType(Me.grid_view, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.grid_view1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label40 As Label
    Friend WithEvents Panel5 As Panel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents btn_clear As Button
    Friend WithEvents btn_edit As Button
    Friend WithEvents txt_inv_dt As Label
    Friend WithEvents txt_invoce_dt As DateTimePicker
    Friend WithEvents txt_invoice As TextBox
    Friend WithEvents btn_close As Button
    Friend WithEvents btn_save As Button
    Friend WithEvents Label4 As Label
    Friend WithEvents cmb_supplier As ComboBox
    Friend WithEvents txt_item As TextBox
    Friend WithEvents cmb_group As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Label8 As Label
    Friend WithEvents txt_rt As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents txt_batch As TextBox
    Friend WithEvents txt_uni As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents txt_mrp As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents txt_qty As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents txt_exp_dt As DateTimePicker
    Friend WithEvents Label12 As Label
    Friend WithEvents txt_amnt As TextBox
    Friend WithEvents grid_view As DataGridView
    Friend WithEvents Label1 As Label
    Friend WithEvents txt_tot As TextBox
    Friend WithEvents btn_add As Button
    Friend WithEvents Label6 As Label
    Friend WithEvents pnl_paybnk As Panel
    Friend WithEvents cmb_bank As ComboBox
    Friend WithEvents Label13 As Label
    Friend WithEvents pnl_cheque As Panel
    Friend WithEvents txt_chqueno As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents rd_bank As RadioButton
    Friend WithEvents rd_upi As RadioButton
    Friend WithEvents rd_cheque As RadioButton
    Friend WithEvents txt_pay_acc As TextBox
    Friend WithEvents rd_cash As RadioButton
    Friend WithEvents pay_dt As DateTimePicker
    Friend WithEvents Label15 As Label
    Friend WithEvents rad_credit As RadioButton
    Friend WithEvents txt_sub_code As TextBox
    Friend WithEvents txt_item_id As TextBox
    Friend WithEvents txt_tid As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents txt_discount As TextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents txt_grand_tot As TextBox
    Friend WithEvents grid_item As DataGridViewTextBoxColumn
    Friend WithEvents grid_itemid As DataGridViewTextBoxColumn
    Friend WithEvents grid_dmid As DataGridViewTextBoxColumn
    Friend WithEvents grid_unit As DataGridViewTextBoxColumn
    Friend WithEvents grid_batch As DataGridViewTextBoxColumn
    Friend WithEvents grid_expdt As DataGridViewTextBoxColumn
    Friend WithEvents grid_rate As DataGridViewTextBoxColumn
    Friend WithEvents grid_qty As DataGridViewTextBoxColumn
    Friend WithEvents grid_mrp As DataGridViewTextBoxColumn
    Friend WithEvents grid_amnt As DataGridViewTextBoxColumn
    Friend WithEvents btn_dlt As DataGridViewButtonColumn
    Friend WithEvents txt_cost As TextBox
    Friend WithEvents Label19 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents grid_view1 As DataGridView
    Friend WithEvents grid_invoice As DataGridViewTextBoxColumn
    Friend WithEvents grid_tid As DataGridViewTextBoxColumn
    Friend WithEvents grid_suplier As DataGridViewTextBoxColumn
    Friend WithEvents btn_select As DataGridViewButtonColumn
    Friend WithEvents dt_from As DateTimePicker
    Friend WithEvents dt_to As DateTimePicker
    Friend WithEvents Label18 As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents Panel3 As Panel
End Class
