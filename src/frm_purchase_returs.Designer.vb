<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_purchase_returs
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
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
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cmb_bank = New System.Windows.Forms.ComboBox()
        Me.rd_bank = New System.Windows.Forms.RadioButton()
        Me.rd_cash = New System.Windows.Forms.RadioButton()
        Me.rad_credit = New System.Windows.Forms.RadioButton()
        Me.txt_pur_tid = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.dt1 = New System.Windows.Forms.DateTimePicker()
        Me.txt_tot = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.grid_view2 = New System.Windows.Forms.DataGridView()
        Me.sl_no = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.itm_name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.itm_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.stock_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.unit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.qty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.return_qty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.amount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dt = New System.Windows.Forms.Label()
        Me.grid_view = New System.Windows.Forms.DataGridView()
        Me.inv_no = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.inv_dt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.amnt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btn_slct = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.btn_show = New System.Windows.Forms.Button()
        Me.txt_dt2 = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmb_supplier = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txt_dt = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.grid_show = New System.Windows.Forms.DataGridView()
        Me.tid_1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dt_1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.name_1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.amt_1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.del = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.dt_from = New System.Windows.Forms.DateTimePicker()
        Me.dt_to = New System.Windows.Forms.DateTimePicker()
        Me.Panel2.SuspendLayout()
        CType(Me.grid_view2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grid_view, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.grid_show, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.cmb_bank)
        Me.Panel2.Controls.Add(Me.rd_bank)
        Me.Panel2.Controls.Add(Me.rd_cash)
        Me.Panel2.Controls.Add(Me.rad_credit)
        Me.Panel2.Controls.Add(Me.txt_pur_tid)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.dt1)
        Me.Panel2.Controls.Add(Me.txt_tot)
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.grid_view2)
        Me.Panel2.Controls.Add(Me.dt)
        Me.Panel2.Controls.Add(Me.grid_view)
        Me.Panel2.Controls.Add(Me.btn_show)
        Me.Panel2.Controls.Add(Me.txt_dt2)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.cmb_supplier)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.txt_dt)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Location = New System.Drawing.Point(30, 106)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1077, 888)
        Me.Panel2.TabIndex = 238
        '
        'cmb_bank
        '
        Me.cmb_bank.FormattingEnabled = True
        Me.cmb_bank.Location = New System.Drawing.Point(164, 720)
        Me.cmb_bank.Name = "cmb_bank"
        Me.cmb_bank.Size = New System.Drawing.Size(353, 28)
        Me.cmb_bank.TabIndex = 283
        '
        'rd_bank
        '
        Me.rd_bank.AutoSize = True
        Me.rd_bank.Location = New System.Drawing.Point(42, 808)
        Me.rd_bank.Name = "rd_bank"
        Me.rd_bank.Size = New System.Drawing.Size(71, 24)
        Me.rd_bank.TabIndex = 282
        Me.rd_bank.TabStop = True
        Me.rd_bank.Text = "Bank"
        Me.rd_bank.UseVisualStyleBackColor = True
        '
        'rd_cash
        '
        Me.rd_cash.AutoSize = True
        Me.rd_cash.Location = New System.Drawing.Point(42, 764)
        Me.rd_cash.Name = "rd_cash"
        Me.rd_cash.Size = New System.Drawing.Size(71, 24)
        Me.rd_cash.TabIndex = 281
        Me.rd_cash.TabStop = True
        Me.rd_cash.Text = "Cash"
        Me.rd_cash.UseVisualStyleBackColor = True
        '
        'rad_credit
        '
        Me.rad_credit.AutoSize = True
        Me.rad_credit.Location = New System.Drawing.Point(42, 720)
        Me.rad_credit.Name = "rad_credit"
        Me.rad_credit.Size = New System.Drawing.Size(76, 24)
        Me.rad_credit.TabIndex = 280
        Me.rad_credit.TabStop = True
        Me.rad_credit.Text = "Credit"
        Me.rad_credit.UseVisualStyleBackColor = True
        '
        'txt_pur_tid
        '
        Me.txt_pur_tid.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_pur_tid.Location = New System.Drawing.Point(481, 668)
        Me.txt_pur_tid.Name = "txt_pur_tid"
        Me.txt_pur_tid.Size = New System.Drawing.Size(174, 35)
        Me.txt_pur_tid.TabIndex = 279
        Me.txt_pur_tid.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_pur_tid.Visible = False
        Me.txt_pur_tid.WordWrap = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(38, 674)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(63, 29)
        Me.Label5.TabIndex = 278
        Me.Label5.Text = "Date"
        '
        'dt1
        '
        Me.dt1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dt1.Location = New System.Drawing.Point(110, 669)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(193, 35)
        Me.dt1.TabIndex = 277
        '
        'txt_tot
        '
        Me.txt_tot.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_tot.Location = New System.Drawing.Point(897, 668)
        Me.txt_tot.Name = "txt_tot"
        Me.txt_tot.Size = New System.Drawing.Size(174, 35)
        Me.txt_tot.TabIndex = 276
        Me.txt_tot.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_tot.WordWrap = False
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(908, 729)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(161, 42)
        Me.Button1.TabIndex = 275
        Me.Button1.Text = "SAVE"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(83, Byte), Integer), CType(CType(120, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(31, 72)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(180, 31)
        Me.Label3.TabIndex = 273
        Me.Label3.Text = "Invoice Details"
        '
        'grid_view2
        '
        Me.grid_view2.AllowUserToAddRows = False
        Me.grid_view2.AllowUserToResizeColumns = False
        Me.grid_view2.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_view2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grid_view2.BackgroundColor = System.Drawing.Color.White
        Me.grid_view2.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_view2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grid_view2.ColumnHeadersHeight = 37
        Me.grid_view2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.sl_no, Me.id, Me.itm_name, Me.itm_id, Me.stock_id, Me.unit, Me.rate, Me.qty, Me.return_qty, Me.amount})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.ActiveCaptionText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_view2.DefaultCellStyle = DataGridViewCellStyle3
        Me.grid_view2.EnableHeadersVisualStyles = False
        Me.grid_view2.GridColor = System.Drawing.SystemColors.ActiveCaption
        Me.grid_view2.Location = New System.Drawing.Point(36, 350)
        Me.grid_view2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.grid_view2.Name = "grid_view2"
        Me.grid_view2.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_view2.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.grid_view2.RowHeadersWidth = 51
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.grid_view2.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.grid_view2.Size = New System.Drawing.Size(1035, 304)
        Me.grid_view2.TabIndex = 271
        '
        'sl_no
        '
        Me.sl_no.HeaderText = "Sl_no"
        Me.sl_no.MinimumWidth = 6
        Me.sl_no.Name = "sl_no"
        Me.sl_no.ReadOnly = True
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
        Me.itm_name.ReadOnly = True
        Me.itm_name.Width = 200
        '
        'itm_id
        '
        Me.itm_id.HeaderText = "Column1"
        Me.itm_id.MinimumWidth = 6
        Me.itm_id.Name = "itm_id"
        Me.itm_id.ReadOnly = True
        Me.itm_id.Visible = False
        Me.itm_id.Width = 125
        '
        'stock_id
        '
        Me.stock_id.HeaderText = "stock_id"
        Me.stock_id.MinimumWidth = 6
        Me.stock_id.Name = "stock_id"
        Me.stock_id.ReadOnly = True
        Me.stock_id.Visible = False
        Me.stock_id.Width = 125
        '
        'unit
        '
        Me.unit.HeaderText = "Unit"
        Me.unit.MinimumWidth = 6
        Me.unit.Name = "unit"
        Me.unit.ReadOnly = True
        Me.unit.Visible = False
        Me.unit.Width = 80
        '
        'rate
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.rate.DefaultCellStyle = DataGridViewCellStyle6
        Me.rate.HeaderText = "Rate"
        Me.rate.MinimumWidth = 6
        Me.rate.Name = "rate"
        Me.rate.ReadOnly = True
        Me.rate.Width = 80
        '
        'qty
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.qty.DefaultCellStyle = DataGridViewCellStyle7
        Me.qty.HeaderText = "Qty"
        Me.qty.MinimumWidth = 8
        Me.qty.Name = "qty"
        Me.qty.ReadOnly = True
        Me.qty.Width = 80
        '
        'return_qty
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.return_qty.DefaultCellStyle = DataGridViewCellStyle8
        Me.return_qty.HeaderText = "Return Qty"
        Me.return_qty.MinimumWidth = 6
        Me.return_qty.Name = "return_qty"
        Me.return_qty.Width = 80
        '
        'amount
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.amount.DefaultCellStyle = DataGridViewCellStyle9
        Me.amount.HeaderText = "Amount"
        Me.amount.MinimumWidth = 6
        Me.amount.Name = "amount"
        Me.amount.ReadOnly = True
        Me.amount.Width = 150
        '
        'dt
        '
        Me.dt.AutoSize = True
        Me.dt.Font = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(83, Byte), Integer), CType(CType(120, Byte), Integer))
        Me.dt.Location = New System.Drawing.Point(31, 314)
        Me.dt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.dt.Name = "dt"
        Me.dt.Size = New System.Drawing.Size(203, 31)
        Me.dt.TabIndex = 272
        Me.dt.Text = "Purchased Items"
        '
        'grid_view
        '
        Me.grid_view.AllowUserToAddRows = False
        Me.grid_view.AllowUserToOrderColumns = True
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.MintCream
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.grid_view.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle10
        Me.grid_view.BackgroundColor = System.Drawing.Color.White
        Me.grid_view.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.CadetBlue
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_view.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.grid_view.ColumnHeadersHeight = 40
        Me.grid_view.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.inv_no, Me.inv_dt, Me.amnt, Me.tid, Me.btn_slct})
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_view.DefaultCellStyle = DataGridViewCellStyle12
        Me.grid_view.Location = New System.Drawing.Point(36, 111)
        Me.grid_view.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.grid_view.Name = "grid_view"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_view.RowHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.grid_view.RowHeadersWidth = 51
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.Color.Black
        Me.grid_view.RowsDefaultCellStyle = DataGridViewCellStyle14
        Me.grid_view.Size = New System.Drawing.Size(1035, 198)
        Me.grid_view.TabIndex = 270
        '
        'inv_no
        '
        Me.inv_no.FillWeight = 200.0!
        Me.inv_no.HeaderText = "Invoice No."
        Me.inv_no.MinimumWidth = 6
        Me.inv_no.Name = "inv_no"
        Me.inv_no.Width = 150
        '
        'inv_dt
        '
        Me.inv_dt.HeaderText = "Invoice date"
        Me.inv_dt.MinimumWidth = 6
        Me.inv_dt.Name = "inv_dt"
        Me.inv_dt.Width = 125
        '
        'amnt
        '
        Me.amnt.HeaderText = "Amount"
        Me.amnt.MinimumWidth = 6
        Me.amnt.Name = "amnt"
        Me.amnt.Width = 125
        '
        'tid
        '
        Me.tid.HeaderText = ""
        Me.tid.MinimumWidth = 6
        Me.tid.Name = "tid"
        Me.tid.Visible = False
        Me.tid.Width = 125
        '
        'btn_slct
        '
        Me.btn_slct.HeaderText = ""
        Me.btn_slct.MinimumWidth = 6
        Me.btn_slct.Name = "btn_slct"
        Me.btn_slct.Width = 80
        '
        'btn_show
        '
        Me.btn_show.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(98, Byte), Integer))
        Me.btn_show.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_show.ForeColor = System.Drawing.Color.White
        Me.btn_show.Location = New System.Drawing.Point(941, 23)
        Me.btn_show.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.btn_show.Name = "btn_show"
        Me.btn_show.Size = New System.Drawing.Size(128, 52)
        Me.btn_show.TabIndex = 269
        Me.btn_show.Text = "S&how"
        Me.btn_show.UseVisualStyleBackColor = False
        '
        'txt_dt2
        '
        Me.txt_dt2.CalendarForeColor = System.Drawing.SystemColors.ControlDark
        Me.txt_dt2.CalendarTitleForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.txt_dt2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_dt2.Location = New System.Drawing.Point(707, 37)
        Me.txt_dt2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_dt2.Name = "txt_dt2"
        Me.txt_dt2.Size = New System.Drawing.Size(224, 33)
        Me.txt_dt2.TabIndex = 236
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(702, 6)
        Me.Label2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(36, 25)
        Me.Label2.TabIndex = 237
        Me.Label2.Text = "To"
        '
        'cmb_supplier
        '
        Me.cmb_supplier.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_supplier.FormattingEnabled = True
        Me.cmb_supplier.Location = New System.Drawing.Point(37, 35)
        Me.cmb_supplier.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmb_supplier.Name = "cmb_supplier"
        Me.cmb_supplier.Size = New System.Drawing.Size(431, 30)
        Me.cmb_supplier.TabIndex = 234
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(32, 9)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(84, 22)
        Me.Label4.TabIndex = 235
        Me.Label4.Text = "Supplier"
        '
        'txt_dt
        '
        Me.txt_dt.CalendarForeColor = System.Drawing.SystemColors.ControlDark
        Me.txt_dt.CalendarTitleForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.txt_dt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_dt.Location = New System.Drawing.Point(475, 37)
        Me.txt_dt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_dt.Name = "txt_dt"
        Me.txt_dt.Size = New System.Drawing.Size(224, 33)
        Me.txt_dt.TabIndex = 200
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(470, 10)
        Me.Label8.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(57, 25)
        Me.Label8.TabIndex = 233
        Me.Label8.Text = "From"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.GhostWhite
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(30, 16)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1730, 80)
        Me.Panel1.TabIndex = 237
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(124, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(620, 19)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(305, 37)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Purchases Returns"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.grid_show)
        Me.Panel3.Controls.Add(Me.Button2)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.dt_from)
        Me.Panel3.Controls.Add(Me.dt_to)
        Me.Panel3.Location = New System.Drawing.Point(1109, 106)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(651, 888)
        Me.Panel3.TabIndex = 239
        '
        'grid_show
        '
        Me.grid_show.AllowUserToAddRows = False
        Me.grid_show.BackgroundColor = System.Drawing.Color.White
        Me.grid_show.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_show.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.tid_1, Me.dt_1, Me.name_1, Me.amt_1, Me.del})
        Me.grid_show.Location = New System.Drawing.Point(3, 111)
        Me.grid_show.Name = "grid_show"
        Me.grid_show.RowHeadersWidth = 62
        Me.grid_show.RowTemplate.Height = 28
        Me.grid_show.Size = New System.Drawing.Size(627, 772)
        Me.grid_show.TabIndex = 286
        '
        'tid_1
        '
        Me.tid_1.HeaderText = "tid"
        Me.tid_1.MinimumWidth = 8
        Me.tid_1.Name = "tid_1"
        Me.tid_1.ReadOnly = True
        Me.tid_1.Visible = False
        Me.tid_1.Width = 150
        '
        'dt_1
        '
        Me.dt_1.HeaderText = "Date"
        Me.dt_1.MinimumWidth = 8
        Me.dt_1.Name = "dt_1"
        Me.dt_1.ReadOnly = True
        Me.dt_1.Width = 80
        '
        'name_1
        '
        Me.name_1.HeaderText = "Name"
        Me.name_1.MinimumWidth = 8
        Me.name_1.Name = "name_1"
        Me.name_1.ReadOnly = True
        Me.name_1.Width = 150
        '
        'amt_1
        '
        Me.amt_1.HeaderText = "Amount"
        Me.amt_1.MinimumWidth = 8
        Me.amt_1.Name = "amt_1"
        Me.amt_1.ReadOnly = True
        Me.amt_1.Width = 70
        '
        'del
        '
        Me.del.HeaderText = ""
        Me.del.MinimumWidth = 8
        Me.del.Name = "del"
        Me.del.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.del.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.del.Width = 30
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(509, 24)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(121, 52)
        Me.Button2.TabIndex = 285
        Me.Button2.Text = "SHOW"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(238, 40)
        Me.Label7.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(36, 25)
        Me.Label7.TabIndex = 284
        Me.Label7.Text = "To"
        '
        'dt_from
        '
        Me.dt_from.CalendarForeColor = System.Drawing.SystemColors.ControlDark
        Me.dt_from.CalendarTitleForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.dt_from.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dt_from.Location = New System.Drawing.Point(19, 36)
        Me.dt_from.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.dt_from.Name = "dt_from"
        Me.dt_from.Size = New System.Drawing.Size(200, 33)
        Me.dt_from.TabIndex = 202
        '
        'dt_to
        '
        Me.dt_to.CalendarForeColor = System.Drawing.SystemColors.ControlDark
        Me.dt_to.CalendarTitleForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.dt_to.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dt_to.Location = New System.Drawing.Point(284, 38)
        Me.dt_to.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.dt_to.Name = "dt_to"
        Me.dt_to.Size = New System.Drawing.Size(198, 33)
        Me.dt_to.TabIndex = 201
        '
        'frm_purchase_returs
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1946, 1008)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frm_purchase_returs"
        Me.Text = "frm_purchase_returs"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.grid_view2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grid_view, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.grid_show, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel2 As Panel
    Friend WithEvents txt_dt As DateTimePicker
    Friend WithEvents Label8 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents txt_dt2 As DateTimePicker
    Friend WithEvents Label2 As Label
    Friend WithEvents cmb_supplier As ComboBox
    Friend WithEvents Label4 As Label
    Friend WithEvents btn_show As Button
    Friend WithEvents grid_view As DataGridView
    Friend WithEvents grid_view2 As DataGridView
    Friend WithEvents dt As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents inv_no As DataGridViewTextBoxColumn
    Friend WithEvents inv_dt As DataGridViewTextBoxColumn
    Friend WithEvents amnt As DataGridViewTextBoxColumn
    Friend WithEvents tid As DataGridViewTextBoxColumn
    Friend WithEvents btn_slct As DataGridViewButtonColumn
    Friend WithEvents Button1 As Button
    Friend WithEvents txt_tot As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents dt1 As DateTimePicker
    Friend WithEvents txt_pur_tid As TextBox
    Friend WithEvents rd_bank As RadioButton
    Friend WithEvents rd_cash As RadioButton
    Friend WithEvents rad_credit As RadioButton
    Friend WithEvents cmb_bank As ComboBox
    Friend WithEvents sl_no As DataGridViewTextBoxColumn
    Friend WithEvents id As DataGridViewTextBoxColumn
    Friend WithEvents itm_name As DataGridViewTextBoxColumn
    Friend WithEvents itm_id As DataGridViewTextBoxColumn
    Friend WithEvents stock_id As DataGridViewTextBoxColumn
    Friend WithEvents unit As DataGridViewTextBoxColumn
    Friend WithEvents rate As DataGridViewTextBoxColumn
    Friend WithEvents qty As DataGridViewTextBoxColumn
    Friend WithEvents return_qty As DataGridViewTextBoxColumn
    Friend WithEvents amount As DataGridViewTextBoxColumn
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Button2 As Button
    Friend WithEvents Label7 As Label
    Friend WithEvents dt_from As DateTimePicker
    Friend WithEvents dt_to As DateTimePicker
    Friend WithEvents grid_show As DataGridView
    Friend WithEvents tid_1 As DataGridViewTextBoxColumn
    Friend WithEvents dt_1 As DataGridViewTextBoxColumn
    Friend WithEvents name_1 As DataGridViewTextBoxColumn
    Friend WithEvents amt_1 As DataGridViewTextBoxColumn
    Friend WithEvents del As DataGridViewButtonColumn
End Class
