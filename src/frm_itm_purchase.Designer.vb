<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_itm_purchase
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
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_desc = New System.Windows.Forms.RichTextBox()
        Me.txt_sub_code = New System.Windows.Forms.TextBox()
        Me.cmb_supplier = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.pnl_paybnk = New System.Windows.Forms.Panel()
        Me.cmb_bank = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txt_pay_acc = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnl_cheque = New System.Windows.Forms.Panel()
        Me.txt_chqueno = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.btn_close = New System.Windows.Forms.Button()
        Me.rad_credit = New System.Windows.Forms.RadioButton()
        Me.rd_cheque = New System.Windows.Forms.RadioButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.rd_cash = New System.Windows.Forms.RadioButton()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.rd_upi = New System.Windows.Forms.RadioButton()
        Me.txt_amnt = New System.Windows.Forms.TextBox()
        Me.rd_bank = New System.Windows.Forms.RadioButton()
        Me.dt = New System.Windows.Forms.Label()
        Me.txt_dt = New System.Windows.Forms.DateTimePicker()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txt_dt2 = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt_dt1 = New System.Windows.Forms.DateTimePicker()
        Me.btn_slct = New System.Windows.Forms.Button()
        Me.grid_view = New System.Windows.Forms.DataGridView()
        Me.grid_name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grid_amnt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btn_delete = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.grid_tid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel5.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pnl_paybnk.SuspendLayout()
        Me.pnl_cheque.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.grid_view, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.GhostWhite
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.Label40)
        Me.Panel5.Location = New System.Drawing.Point(43, 21)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1293, 62)
        Me.Panel5.TabIndex = 40
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(104, Byte), Integer))
        Me.Label40.Location = New System.Drawing.Point(484, 11)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(235, 31)
        Me.Label40.TabIndex = 0
        Me.Label40.Text = "Purchased Stock"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.txt_desc)
        Me.Panel2.Controls.Add(Me.txt_sub_code)
        Me.Panel2.Controls.Add(Me.cmb_supplier)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.pnl_paybnk)
        Me.Panel2.Controls.Add(Me.txt_pay_acc)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.pnl_cheque)
        Me.Panel2.Controls.Add(Me.btn_close)
        Me.Panel2.Controls.Add(Me.rad_credit)
        Me.Panel2.Controls.Add(Me.rd_cheque)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.rd_cash)
        Me.Panel2.Controls.Add(Me.btn_save)
        Me.Panel2.Controls.Add(Me.rd_upi)
        Me.Panel2.Controls.Add(Me.txt_amnt)
        Me.Panel2.Controls.Add(Me.rd_bank)
        Me.Panel2.Controls.Add(Me.dt)
        Me.Panel2.Controls.Add(Me.txt_dt)
        Me.Panel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.Location = New System.Drawing.Point(43, 89)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(534, 505)
        Me.Panel2.TabIndex = 233
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label2.Location = New System.Drawing.Point(93, 35)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(69, 18)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Supplier"
        '
        'txt_desc
        '
        Me.txt_desc.Location = New System.Drawing.Point(195, 187)
        Me.txt_desc.Name = "txt_desc"
        Me.txt_desc.Size = New System.Drawing.Size(182, 45)
        Me.txt_desc.TabIndex = 4
        Me.txt_desc.Text = ""
        '
        'txt_sub_code
        '
        Me.txt_sub_code.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_sub_code.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txt_sub_code.Location = New System.Drawing.Point(18, 406)
        Me.txt_sub_code.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.txt_sub_code.Name = "txt_sub_code"
        Me.txt_sub_code.Size = New System.Drawing.Size(94, 24)
        Me.txt_sub_code.TabIndex = 329
        Me.txt_sub_code.Text = " "
        Me.txt_sub_code.Visible = False
        '
        'cmb_supplier
        '
        Me.cmb_supplier.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_supplier.FormattingEnabled = True
        Me.cmb_supplier.Location = New System.Drawing.Point(195, 32)
        Me.cmb_supplier.Name = "cmb_supplier"
        Me.cmb_supplier.Size = New System.Drawing.Size(221, 28)
        Me.cmb_supplier.TabIndex = 290
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(68, 215)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Size = New System.Drawing.Size(94, 18)
        Me.Label6.TabIndex = 330
        Me.Label6.Text = "Description"
        '
        'pnl_paybnk
        '
        Me.pnl_paybnk.Controls.Add(Me.cmb_bank)
        Me.pnl_paybnk.Controls.Add(Me.Label19)
        Me.pnl_paybnk.Enabled = False
        Me.pnl_paybnk.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnl_paybnk.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.pnl_paybnk.Location = New System.Drawing.Point(250, 347)
        Me.pnl_paybnk.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.pnl_paybnk.Name = "pnl_paybnk"
        Me.pnl_paybnk.Size = New System.Drawing.Size(268, 42)
        Me.pnl_paybnk.TabIndex = 327
        Me.pnl_paybnk.Visible = False
        '
        'cmb_bank
        '
        Me.cmb_bank.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_bank.FormattingEnabled = True
        Me.cmb_bank.Location = New System.Drawing.Point(69, 8)
        Me.cmb_bank.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.cmb_bank.Name = "cmb_bank"
        Me.cmb_bank.Size = New System.Drawing.Size(183, 26)
        Me.cmb_bank.TabIndex = 160
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(5, 11)
        Me.Label19.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(46, 18)
        Me.Label19.TabIndex = 159
        Me.Label19.Text = "Bank"
        '
        'txt_pay_acc
        '
        Me.txt_pay_acc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_pay_acc.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txt_pay_acc.Location = New System.Drawing.Point(18, 438)
        Me.txt_pay_acc.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.txt_pay_acc.Name = "txt_pay_acc"
        Me.txt_pay_acc.Size = New System.Drawing.Size(94, 24)
        Me.txt_pay_acc.TabIndex = 328
        Me.txt_pay_acc.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label1.Location = New System.Drawing.Point(97, 144)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 18)
        Me.Label1.TabIndex = 289
        Me.Label1.Text = "Amount"
        '
        'pnl_cheque
        '
        Me.pnl_cheque.Controls.Add(Me.txt_chqueno)
        Me.pnl_cheque.Controls.Add(Me.Label20)
        Me.pnl_cheque.Enabled = False
        Me.pnl_cheque.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnl_cheque.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.pnl_cheque.Location = New System.Drawing.Point(18, 347)
        Me.pnl_cheque.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.pnl_cheque.Name = "pnl_cheque"
        Me.pnl_cheque.Size = New System.Drawing.Size(222, 42)
        Me.pnl_cheque.TabIndex = 326
        Me.pnl_cheque.Visible = False
        '
        'txt_chqueno
        '
        Me.txt_chqueno.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_chqueno.Location = New System.Drawing.Point(107, 8)
        Me.txt_chqueno.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.txt_chqueno.Name = "txt_chqueno"
        Me.txt_chqueno.Size = New System.Drawing.Size(111, 24)
        Me.txt_chqueno.TabIndex = 160
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(5, 10)
        Me.Label20.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(97, 18)
        Me.Label20.TabIndex = 159
        Me.Label20.Text = "Cheque No."
        '
        'btn_close
        '
        Me.btn_close.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(104, Byte), Integer))
        Me.btn_close.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_close.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btn_close.Location = New System.Drawing.Point(265, 427)
        Me.btn_close.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_close.Name = "btn_close"
        Me.btn_close.Size = New System.Drawing.Size(112, 43)
        Me.btn_close.TabIndex = 4
        Me.btn_close.Text = "Close"
        Me.btn_close.UseVisualStyleBackColor = False
        '
        'rad_credit
        '
        Me.rad_credit.AutoSize = True
        Me.rad_credit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_credit.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.rad_credit.Location = New System.Drawing.Point(439, 311)
        Me.rad_credit.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.rad_credit.Name = "rad_credit"
        Me.rad_credit.Size = New System.Drawing.Size(68, 22)
        Me.rad_credit.TabIndex = 9
        Me.rad_credit.Text = "Credit"
        Me.rad_credit.UseVisualStyleBackColor = True
        '
        'rd_cheque
        '
        Me.rd_cheque.AutoSize = True
        Me.rd_cheque.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rd_cheque.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.rd_cheque.Location = New System.Drawing.Point(120, 311)
        Me.rd_cheque.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.rd_cheque.Name = "rd_cheque"
        Me.rd_cheque.Size = New System.Drawing.Size(80, 22)
        Me.rd_cheque.TabIndex = 6
        Me.rd_cheque.Text = "Cheque"
        Me.rd_cheque.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(191, 265)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(115, 20)
        Me.Label5.TabIndex = 320
        Me.Label5.Text = "Paymentmode"
        '
        'rd_cash
        '
        Me.rd_cash.AutoSize = True
        Me.rd_cash.Checked = True
        Me.rd_cash.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rd_cash.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.rd_cash.Location = New System.Drawing.Point(18, 311)
        Me.rd_cash.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.rd_cash.Name = "rd_cash"
        Me.rd_cash.Size = New System.Drawing.Size(64, 22)
        Me.rd_cash.TabIndex = 5
        Me.rd_cash.TabStop = True
        Me.rd_cash.Text = "Cash"
        Me.rd_cash.UseVisualStyleBackColor = True
        '
        'btn_save
        '
        Me.btn_save.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(104, Byte), Integer))
        Me.btn_save.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_save.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btn_save.Location = New System.Drawing.Point(129, 427)
        Me.btn_save.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(112, 43)
        Me.btn_save.TabIndex = 3
        Me.btn_save.Text = "Save"
        Me.btn_save.UseVisualStyleBackColor = False
        '
        'rd_upi
        '
        Me.rd_upi.AutoSize = True
        Me.rd_upi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rd_upi.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.rd_upi.Location = New System.Drawing.Point(348, 311)
        Me.rd_upi.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.rd_upi.Name = "rd_upi"
        Me.rd_upi.Size = New System.Drawing.Size(53, 22)
        Me.rd_upi.TabIndex = 8
        Me.rd_upi.Text = "UPI"
        Me.rd_upi.UseVisualStyleBackColor = True
        '
        'txt_amnt
        '
        Me.txt_amnt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_amnt.Location = New System.Drawing.Point(195, 137)
        Me.txt_amnt.Margin = New System.Windows.Forms.Padding(4)
        Me.txt_amnt.Name = "txt_amnt"
        Me.txt_amnt.Size = New System.Drawing.Size(182, 26)
        Me.txt_amnt.TabIndex = 3
        Me.txt_amnt.Text = " "
        '
        'rd_bank
        '
        Me.rd_bank.AutoSize = True
        Me.rd_bank.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rd_bank.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.rd_bank.Location = New System.Drawing.Point(246, 311)
        Me.rd_bank.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.rd_bank.Name = "rd_bank"
        Me.rd_bank.Size = New System.Drawing.Size(63, 22)
        Me.rd_bank.TabIndex = 7
        Me.rd_bank.Text = "Bank"
        Me.rd_bank.UseVisualStyleBackColor = True
        '
        'dt
        '
        Me.dt.AutoSize = True
        Me.dt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dt.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.dt.Location = New System.Drawing.Point(119, 86)
        Me.dt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.dt.Name = "dt"
        Me.dt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.dt.Size = New System.Drawing.Size(43, 18)
        Me.dt.TabIndex = 2
        Me.dt.Text = "Date"
        '
        'txt_dt
        '
        Me.txt_dt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_dt.Location = New System.Drawing.Point(195, 84)
        Me.txt_dt.Margin = New System.Windows.Forms.Padding(4)
        Me.txt_dt.Name = "txt_dt"
        Me.txt_dt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_dt.Size = New System.Drawing.Size(182, 29)
        Me.txt_dt.TabIndex = 169
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.txt_dt2)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.txt_dt1)
        Me.Panel1.Controls.Add(Me.btn_slct)
        Me.Panel1.Controls.Add(Me.grid_view)
        Me.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(601, 89)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(735, 505)
        Me.Panel1.TabIndex = 234
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(283, 31)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label11.Size = New System.Drawing.Size(28, 18)
        Me.Label11.TabIndex = 180
        Me.Label11.Text = "To"
        '
        'txt_dt2
        '
        Me.txt_dt2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_dt2.Location = New System.Drawing.Point(319, 28)
        Me.txt_dt2.Margin = New System.Windows.Forms.Padding(4)
        Me.txt_dt2.Name = "txt_dt2"
        Me.txt_dt2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_dt2.Size = New System.Drawing.Size(151, 29)
        Me.txt_dt2.TabIndex = 179
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(22, 32)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(83, 18)
        Me.Label3.TabIndex = 178
        Me.Label3.Text = "Date from"
        '
        'txt_dt1
        '
        Me.txt_dt1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_dt1.Location = New System.Drawing.Point(115, 28)
        Me.txt_dt1.Margin = New System.Windows.Forms.Padding(4)
        Me.txt_dt1.Name = "txt_dt1"
        Me.txt_dt1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_dt1.Size = New System.Drawing.Size(150, 29)
        Me.txt_dt1.TabIndex = 177
        '
        'btn_slct
        '
        Me.btn_slct.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(104, Byte), Integer))
        Me.btn_slct.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_slct.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btn_slct.Location = New System.Drawing.Point(492, 25)
        Me.btn_slct.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_slct.Name = "btn_slct"
        Me.btn_slct.Size = New System.Drawing.Size(93, 38)
        Me.btn_slct.TabIndex = 176
        Me.btn_slct.Text = "Search"
        Me.btn_slct.UseVisualStyleBackColor = False
        '
        'grid_view
        '
        Me.grid_view.AllowUserToAddRows = False
        Me.grid_view.AllowUserToOrderColumns = True
        Me.grid_view.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grid_view.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grid_view.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.grid_view.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_view.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grid_view.ColumnHeadersHeight = 30
        Me.grid_view.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.grid_name, Me.grid_amnt, Me.btn_delete, Me.grid_tid})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.ActiveCaptionText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_view.DefaultCellStyle = DataGridViewCellStyle3
        Me.grid_view.EnableHeadersVisualStyles = False
        Me.grid_view.Location = New System.Drawing.Point(22, 84)
        Me.grid_view.Margin = New System.Windows.Forms.Padding(4)
        Me.grid_view.Name = "grid_view"
        Me.grid_view.ReadOnly = True
        Me.grid_view.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_view.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.grid_view.RowHeadersWidth = 51
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.grid_view.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.grid_view.Size = New System.Drawing.Size(675, 405)
        Me.grid_view.TabIndex = 2
        '
        'grid_name
        '
        Me.grid_name.HeaderText = "Supplier"
        Me.grid_name.MinimumWidth = 6
        Me.grid_name.Name = "grid_name"
        Me.grid_name.ReadOnly = True
        Me.grid_name.Width = 200
        '
        'grid_amnt
        '
        Me.grid_amnt.HeaderText = "Amount"
        Me.grid_amnt.MinimumWidth = 6
        Me.grid_amnt.Name = "grid_amnt"
        Me.grid_amnt.ReadOnly = True
        Me.grid_amnt.Width = 125
        '
        'btn_delete
        '
        Me.btn_delete.HeaderText = ""
        Me.btn_delete.MinimumWidth = 6
        Me.btn_delete.Name = "btn_delete"
        Me.btn_delete.ReadOnly = True
        Me.btn_delete.Width = 70
        '
        'grid_tid
        '
        Me.grid_tid.HeaderText = ""
        Me.grid_tid.MinimumWidth = 6
        Me.grid_tid.Name = "grid_tid"
        Me.grid_tid.ReadOnly = True
        Me.grid_tid.Visible = False
        Me.grid_tid.Width = 125
        '
        'frm_itm_purchase
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1532, 787)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel5)
        Me.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_itm_purchase"
        Me.Text = "frm_itm_purchase"
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.pnl_paybnk.ResumeLayout(False)
        Me.pnl_paybnk.PerformLayout()
        Me.pnl_cheque.ResumeLayout(False)
        Me.pnl_cheque.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.grid_view, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel5 As Panel
    Friend WithEvents Label40 As Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents btn_close As Button
    Friend WithEvents btn_save As Button
    Friend WithEvents txt_amnt As TextBox
    Friend WithEvents dt As Label
    Friend WithEvents txt_dt As DateTimePicker
    Friend WithEvents cmb_supplier As ComboBox
    Friend WithEvents txt_desc As RichTextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents rad_credit As RadioButton
    Friend WithEvents rd_cheque As RadioButton
    Friend WithEvents Label5 As Label
    Friend WithEvents rd_cash As RadioButton
    Friend WithEvents rd_upi As RadioButton
    Friend WithEvents rd_bank As RadioButton
    Friend WithEvents txt_sub_code As TextBox
    Friend WithEvents pnl_paybnk As Panel
    Friend WithEvents cmb_bank As ComboBox
    Friend WithEvents Label19 As Label
    Friend WithEvents pnl_cheque As Panel
    Friend WithEvents txt_chqueno As TextBox
    Friend WithEvents Label20 As Label
    Friend WithEvents txt_pay_acc As TextBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents grid_view As DataGridView
    Friend WithEvents btn_slct As Button
    Friend WithEvents grid_name As DataGridViewTextBoxColumn
    Friend WithEvents grid_amnt As DataGridViewTextBoxColumn
    Friend WithEvents btn_delete As DataGridViewButtonColumn
    Friend WithEvents grid_tid As DataGridViewTextBoxColumn
    Friend WithEvents Label2 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents txt_dt2 As DateTimePicker
    Friend WithEvents Label3 As Label
    Friend WithEvents txt_dt1 As DateTimePicker
End Class
