<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_gd_payment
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
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txt_acc_code = New System.Windows.Forms.TextBox()
        Me.txt_sala = New System.Windows.Forms.TextBox()
        Me.pnl_paybnk = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txt_ref_no = New System.Windows.Forms.TextBox()
        Me.cmb_bank = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txt_admin = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txt_deduct = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txt_entname = New System.Windows.Forms.TextBox()
        Me.txt_sub_code = New System.Windows.Forms.TextBox()
        Me.txt_pay_acc = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnl_cheque = New System.Windows.Forms.Panel()
        Me.txt_chqueno = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.rd_cash = New System.Windows.Forms.RadioButton()
        Me.rd_bank = New System.Windows.Forms.RadioButton()
        Me.rd_upi = New System.Windows.Forms.RadioButton()
        Me.rd_cheque = New System.Windows.Forms.RadioButton()
        Me.cmb_winner = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt_entid = New System.Windows.Forms.TextBox()
        Me.btn_close = New System.Windows.Forms.Button()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.txt_amnt = New System.Windows.Forms.TextBox()
        Me.label_phn = New System.Windows.Forms.Label()
        Me.cmb_chit = New System.Windows.Forms.ComboBox()
        Me.dt = New System.Windows.Forms.Label()
        Me.txt_dt = New System.Windows.Forms.DateTimePicker()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.grid_view = New System.Windows.Forms.DataGridView()
        Me.memb_no = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ent_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.chit_memb = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.t_date = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.amnt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btn_delete = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.cmb_chit2 = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_chit_memb_id = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lbl_bal = New System.Windows.Forms.Label()
        Me.Panel5.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pnl_paybnk.SuspendLayout()
        Me.pnl_cheque.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.grid_view, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.GhostWhite
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.Label40)
        Me.Panel5.Location = New System.Drawing.Point(18, 14)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1727, 74)
        Me.Panel5.TabIndex = 37
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.Label40.Location = New System.Drawing.Point(602, 18)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(209, 37)
        Me.Label40.TabIndex = 0
        Me.Label40.Text = "GD Payment"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lbl_bal)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.btn_close)
        Me.Panel2.Controls.Add(Me.btn_save)
        Me.Panel2.Controls.Add(Me.txt_acc_code)
        Me.Panel2.Controls.Add(Me.txt_sala)
        Me.Panel2.Controls.Add(Me.pnl_paybnk)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.txt_admin)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.txt_deduct)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.txt_entname)
        Me.Panel2.Controls.Add(Me.txt_sub_code)
        Me.Panel2.Controls.Add(Me.txt_pay_acc)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.pnl_cheque)
        Me.Panel2.Controls.Add(Me.rd_cash)
        Me.Panel2.Controls.Add(Me.rd_bank)
        Me.Panel2.Controls.Add(Me.rd_upi)
        Me.Panel2.Controls.Add(Me.rd_cheque)
        Me.Panel2.Controls.Add(Me.cmb_winner)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.txt_entid)
        Me.Panel2.Controls.Add(Me.txt_amnt)
        Me.Panel2.Controls.Add(Me.label_phn)
        Me.Panel2.Controls.Add(Me.cmb_chit)
        Me.Panel2.Controls.Add(Me.dt)
        Me.Panel2.Controls.Add(Me.txt_dt)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.Location = New System.Drawing.Point(18, 99)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(626, 752)
        Me.Panel2.TabIndex = 233
        '
        'txt_acc_code
        '
        Me.txt_acc_code.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_acc_code.Location = New System.Drawing.Point(470, 613)
        Me.txt_acc_code.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.txt_acc_code.Name = "txt_acc_code"
        Me.txt_acc_code.Size = New System.Drawing.Size(127, 28)
        Me.txt_acc_code.TabIndex = 308
        Me.txt_acc_code.Visible = False
        '
        'txt_sala
        '
        Me.txt_sala.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_sala.Location = New System.Drawing.Point(246, 193)
        Me.txt_sala.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_sala.Name = "txt_sala"
        Me.txt_sala.ReadOnly = True
        Me.txt_sala.Size = New System.Drawing.Size(202, 30)
        Me.txt_sala.TabIndex = 307
        Me.txt_sala.Text = " "
        '
        'pnl_paybnk
        '
        Me.pnl_paybnk.Controls.Add(Me.Label4)
        Me.pnl_paybnk.Controls.Add(Me.txt_ref_no)
        Me.pnl_paybnk.Controls.Add(Me.cmb_bank)
        Me.pnl_paybnk.Controls.Add(Me.Label19)
        Me.pnl_paybnk.Enabled = False
        Me.pnl_paybnk.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnl_paybnk.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.pnl_paybnk.Location = New System.Drawing.Point(65, 499)
        Me.pnl_paybnk.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.pnl_paybnk.Name = "pnl_paybnk"
        Me.pnl_paybnk.Size = New System.Drawing.Size(532, 89)
        Me.pnl_paybnk.TabIndex = 297
        Me.pnl_paybnk.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(-1, 54)
        Me.Label4.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(153, 22)
        Me.Label4.TabIndex = 303
        Me.Label4.Text = "Ref/Cheque No."
        '
        'txt_ref_no
        '
        Me.txt_ref_no.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_ref_no.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ref_no.Location = New System.Drawing.Point(162, 51)
        Me.txt_ref_no.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_ref_no.Name = "txt_ref_no"
        Me.txt_ref_no.Size = New System.Drawing.Size(175, 30)
        Me.txt_ref_no.TabIndex = 302
        Me.txt_ref_no.Text = " "
        Me.txt_ref_no.Visible = False
        '
        'cmb_bank
        '
        Me.cmb_bank.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_bank.FormattingEnabled = True
        Me.cmb_bank.Location = New System.Drawing.Point(159, 9)
        Me.cmb_bank.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.cmb_bank.Name = "cmb_bank"
        Me.cmb_bank.Size = New System.Drawing.Size(356, 30)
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
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(147, 197)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 22)
        Me.Label7.TabIndex = 306
        Me.Label7.Text = "SALA"
        '
        'txt_admin
        '
        Me.txt_admin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_admin.Location = New System.Drawing.Point(246, 247)
        Me.txt_admin.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_admin.Name = "txt_admin"
        Me.txt_admin.ReadOnly = True
        Me.txt_admin.Size = New System.Drawing.Size(202, 30)
        Me.txt_admin.TabIndex = 305
        Me.txt_admin.Text = " "
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(61, 251)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(146, 22)
        Me.Label6.TabIndex = 304
        Me.Label6.Text = "Admin Charges"
        '
        'txt_deduct
        '
        Me.txt_deduct.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_deduct.Location = New System.Drawing.Point(246, 301)
        Me.txt_deduct.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_deduct.Name = "txt_deduct"
        Me.txt_deduct.ReadOnly = True
        Me.txt_deduct.Size = New System.Drawing.Size(202, 30)
        Me.txt_deduct.TabIndex = 303
        Me.txt_deduct.Text = " "
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(107, 305)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 22)
        Me.Label5.TabIndex = 302
        Me.Label5.Text = "Deduction"
        '
        'txt_entname
        '
        Me.txt_entname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_entname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_entname.Location = New System.Drawing.Point(481, 305)
        Me.txt_entname.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_entname.Name = "txt_entname"
        Me.txt_entname.Size = New System.Drawing.Size(128, 30)
        Me.txt_entname.TabIndex = 301
        Me.txt_entname.Text = " "
        Me.txt_entname.Visible = False
        '
        'txt_sub_code
        '
        Me.txt_sub_code.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_sub_code.Location = New System.Drawing.Point(482, 193)
        Me.txt_sub_code.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.txt_sub_code.Name = "txt_sub_code"
        Me.txt_sub_code.Size = New System.Drawing.Size(127, 28)
        Me.txt_sub_code.TabIndex = 300
        Me.txt_sub_code.Visible = False
        '
        'txt_pay_acc
        '
        Me.txt_pay_acc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_pay_acc.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txt_pay_acc.Location = New System.Drawing.Point(482, 231)
        Me.txt_pay_acc.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.txt_pay_acc.Name = "txt_pay_acc"
        Me.txt_pay_acc.Size = New System.Drawing.Size(127, 28)
        Me.txt_pay_acc.TabIndex = 299
        Me.txt_pay_acc.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(64, 411)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(143, 25)
        Me.Label1.TabIndex = 298
        Me.Label1.Text = "Payment mode"
        '
        'pnl_cheque
        '
        Me.pnl_cheque.Controls.Add(Me.txt_chqueno)
        Me.pnl_cheque.Controls.Add(Me.Label20)
        Me.pnl_cheque.Enabled = False
        Me.pnl_cheque.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnl_cheque.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.pnl_cheque.Location = New System.Drawing.Point(433, 667)
        Me.pnl_cheque.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.pnl_cheque.Name = "pnl_cheque"
        Me.pnl_cheque.Size = New System.Drawing.Size(185, 59)
        Me.pnl_cheque.TabIndex = 296
        Me.pnl_cheque.Visible = False
        '
        'txt_chqueno
        '
        Me.txt_chqueno.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_chqueno.Location = New System.Drawing.Point(110, 10)
        Me.txt_chqueno.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.txt_chqueno.Name = "txt_chqueno"
        Me.txt_chqueno.Size = New System.Drawing.Size(140, 28)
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
        'rd_cash
        '
        Me.rd_cash.AutoSize = True
        Me.rd_cash.Checked = True
        Me.rd_cash.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rd_cash.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.rd_cash.Location = New System.Drawing.Point(87, 469)
        Me.rd_cash.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.rd_cash.Name = "rd_cash"
        Me.rd_cash.Size = New System.Drawing.Size(84, 29)
        Me.rd_cash.TabIndex = 294
        Me.rd_cash.TabStop = True
        Me.rd_cash.Text = "Cash"
        Me.rd_cash.UseVisualStyleBackColor = True
        '
        'rd_bank
        '
        Me.rd_bank.AutoSize = True
        Me.rd_bank.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rd_bank.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.rd_bank.Location = New System.Drawing.Point(343, 469)
        Me.rd_bank.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.rd_bank.Name = "rd_bank"
        Me.rd_bank.Size = New System.Drawing.Size(82, 29)
        Me.rd_bank.TabIndex = 293
        Me.rd_bank.Text = "Bank"
        Me.rd_bank.UseVisualStyleBackColor = True
        '
        'rd_upi
        '
        Me.rd_upi.AutoSize = True
        Me.rd_upi.Enabled = False
        Me.rd_upi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rd_upi.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.rd_upi.Location = New System.Drawing.Point(459, 469)
        Me.rd_upi.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.rd_upi.Name = "rd_upi"
        Me.rd_upi.Size = New System.Drawing.Size(69, 29)
        Me.rd_upi.TabIndex = 292
        Me.rd_upi.Text = "UPI"
        Me.rd_upi.UseVisualStyleBackColor = True
        Me.rd_upi.Visible = False
        '
        'rd_cheque
        '
        Me.rd_cheque.AutoSize = True
        Me.rd_cheque.Enabled = False
        Me.rd_cheque.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rd_cheque.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.rd_cheque.Location = New System.Drawing.Point(202, 469)
        Me.rd_cheque.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.rd_cheque.Name = "rd_cheque"
        Me.rd_cheque.Size = New System.Drawing.Size(107, 29)
        Me.rd_cheque.TabIndex = 291
        Me.rd_cheque.Text = "Cheque"
        Me.rd_cheque.UseVisualStyleBackColor = True
        Me.rd_cheque.Visible = False
        '
        'cmb_winner
        '
        Me.cmb_winner.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_winner.FormattingEnabled = True
        Me.cmb_winner.Location = New System.Drawing.Point(246, 138)
        Me.cmb_winner.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.cmb_winner.Name = "cmb_winner"
        Me.cmb_winner.Size = New System.Drawing.Size(344, 33)
        Me.cmb_winner.TabIndex = 290
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(72, 143)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(135, 22)
        Me.Label3.TabIndex = 289
        Me.Label3.Text = "Select Winner"
        '
        'txt_entid
        '
        Me.txt_entid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_entid.Location = New System.Drawing.Point(482, 269)
        Me.txt_entid.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_entid.Name = "txt_entid"
        Me.txt_entid.Size = New System.Drawing.Size(127, 30)
        Me.txt_entid.TabIndex = 282
        Me.txt_entid.Text = " "
        Me.txt_entid.Visible = False
        '
        'btn_close
        '
        Me.btn_close.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_close.Location = New System.Drawing.Point(303, 677)
        Me.btn_close.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btn_close.Name = "btn_close"
        Me.btn_close.Size = New System.Drawing.Size(126, 49)
        Me.btn_close.TabIndex = 171
        Me.btn_close.Text = "Close"
        Me.btn_close.UseVisualStyleBackColor = True
        '
        'btn_save
        '
        Me.btn_save.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_save.Location = New System.Drawing.Point(162, 677)
        Me.btn_save.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(126, 49)
        Me.btn_save.TabIndex = 170
        Me.btn_save.Text = "Save"
        Me.btn_save.UseVisualStyleBackColor = True
        '
        'txt_amnt
        '
        Me.txt_amnt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_amnt.Location = New System.Drawing.Point(246, 355)
        Me.txt_amnt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_amnt.Name = "txt_amnt"
        Me.txt_amnt.ReadOnly = True
        Me.txt_amnt.Size = New System.Drawing.Size(202, 30)
        Me.txt_amnt.TabIndex = 275
        Me.txt_amnt.Text = " "
        '
        'label_phn
        '
        Me.label_phn.AutoSize = True
        Me.label_phn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label_phn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.label_phn.Location = New System.Drawing.Point(88, 359)
        Me.label_phn.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label_phn.Name = "label_phn"
        Me.label_phn.Size = New System.Drawing.Size(119, 22)
        Me.label_phn.TabIndex = 274
        Me.label_phn.Text = "Prize Money"
        '
        'cmb_chit
        '
        Me.cmb_chit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_chit.FormattingEnabled = True
        Me.cmb_chit.Location = New System.Drawing.Point(246, 30)
        Me.cmb_chit.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.cmb_chit.Name = "cmb_chit"
        Me.cmb_chit.Size = New System.Drawing.Size(203, 33)
        Me.cmb_chit.TabIndex = 172
        '
        'dt
        '
        Me.dt.AutoSize = True
        Me.dt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dt.Location = New System.Drawing.Point(155, 89)
        Me.dt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.dt.Name = "dt"
        Me.dt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.dt.Size = New System.Drawing.Size(52, 22)
        Me.dt.TabIndex = 171
        Me.dt.Text = "Date"
        '
        'txt_dt
        '
        Me.txt_dt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_dt.Location = New System.Drawing.Point(246, 84)
        Me.txt_dt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_dt.Name = "txt_dt"
        Me.txt_dt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_dt.Size = New System.Drawing.Size(202, 33)
        Me.txt_dt.TabIndex = 169
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(111, 35)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(96, 22)
        Me.Label10.TabIndex = 170
        Me.Label10.Text = "GD Name"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.grid_view)
        Me.Panel3.Controls.Add(Me.cmb_chit2)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel3.Location = New System.Drawing.Point(672, 99)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1073, 752)
        Me.Panel3.TabIndex = 234
        '
        'grid_view
        '
        Me.grid_view.AllowUserToAddRows = False
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.grid_view.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle8
        Me.grid_view.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_view.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.grid_view.ColumnHeadersHeight = 32
        Me.grid_view.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.memb_no, Me.ent_id, Me.chit_memb, Me.tid, Me.t_date, Me.amnt, Me.btn_delete})
        Me.grid_view.Location = New System.Drawing.Point(18, 48)
        Me.grid_view.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.grid_view.Name = "grid_view"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_view.RowHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.grid_view.RowHeadersWidth = 51
        Me.grid_view.Size = New System.Drawing.Size(1026, 697)
        Me.grid_view.TabIndex = 292
        '
        'memb_no
        '
        Me.memb_no.HeaderText = "Member No."
        Me.memb_no.MinimumWidth = 6
        Me.memb_no.Name = "memb_no"
        Me.memb_no.ReadOnly = True
        Me.memb_no.Width = 90
        '
        'ent_id
        '
        Me.ent_id.HeaderText = "entid"
        Me.ent_id.MinimumWidth = 6
        Me.ent_id.Name = "ent_id"
        Me.ent_id.Visible = False
        Me.ent_id.Width = 125
        '
        'chit_memb
        '
        Me.chit_memb.HeaderText = "Chit Members"
        Me.chit_memb.MinimumWidth = 6
        Me.chit_memb.Name = "chit_memb"
        Me.chit_memb.ReadOnly = True
        Me.chit_memb.Width = 255
        '
        'tid
        '
        Me.tid.HeaderText = "tid"
        Me.tid.MinimumWidth = 6
        Me.tid.Name = "tid"
        Me.tid.Visible = False
        Me.tid.Width = 60
        '
        't_date
        '
        Me.t_date.HeaderText = "Date"
        Me.t_date.MinimumWidth = 8
        Me.t_date.Name = "t_date"
        Me.t_date.Width = 80
        '
        'amnt
        '
        Me.amnt.HeaderText = "Amount"
        Me.amnt.MinimumWidth = 8
        Me.amnt.Name = "amnt"
        Me.amnt.ReadOnly = True
        Me.amnt.Width = 80
        '
        'btn_delete
        '
        Me.btn_delete.HeaderText = ""
        Me.btn_delete.MinimumWidth = 6
        Me.btn_delete.Name = "btn_delete"
        Me.btn_delete.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.btn_delete.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.btn_delete.Width = 60
        '
        'cmb_chit2
        '
        Me.cmb_chit2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_chit2.FormattingEnabled = True
        Me.cmb_chit2.Location = New System.Drawing.Point(153, 13)
        Me.cmb_chit2.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.cmb_chit2.Name = "cmb_chit2"
        Me.cmb_chit2.Size = New System.Drawing.Size(270, 33)
        Me.cmb_chit2.TabIndex = 172
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label2.Location = New System.Drawing.Point(13, 18)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 22)
        Me.Label2.TabIndex = 170
        Me.Label2.Text = "GD Name"
        '
        'txt_chit_memb_id
        '
        Me.txt_chit_memb_id.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_chit_memb_id.Location = New System.Drawing.Point(481, 459)
        Me.txt_chit_memb_id.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_chit_memb_id.Name = "txt_chit_memb_id"
        Me.txt_chit_memb_id.ReadOnly = True
        Me.txt_chit_memb_id.Size = New System.Drawing.Size(135, 30)
        Me.txt_chit_memb_id.TabIndex = 309
        Me.txt_chit_memb_id.Text = " "
        Me.txt_chit_memb_id.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Red
        Me.Label8.Location = New System.Drawing.Point(107, 619)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(118, 22)
        Me.Label8.TabIndex = 309
        Me.Label8.Text = "Balance Rs."
        '
        'lbl_bal
        '
        Me.lbl_bal.AutoSize = True
        Me.lbl_bal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_bal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_bal.Location = New System.Drawing.Point(223, 619)
        Me.lbl_bal.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_bal.Name = "lbl_bal"
        Me.lbl_bal.Size = New System.Drawing.Size(17, 22)
        Me.lbl_bal.TabIndex = 310
        Me.lbl_bal.Text = "-"
        '
        'frm_gd_payment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(1758, 968)
        Me.Controls.Add(Me.txt_chit_memb_id)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "frm_gd_payment"
        Me.Text = "frm_gd_payment"
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.pnl_paybnk.ResumeLayout(False)
        Me.pnl_paybnk.PerformLayout()
        Me.pnl_cheque.ResumeLayout(False)
        Me.pnl_cheque.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.grid_view, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Panel5 As Panel
    Friend WithEvents Label40 As Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents txt_entid As TextBox
    Friend WithEvents btn_close As Button
    Friend WithEvents btn_save As Button
    Friend WithEvents txt_amnt As TextBox
    Friend WithEvents label_phn As Label
    Friend WithEvents cmb_chit As ComboBox
    Friend WithEvents dt As Label
    Friend WithEvents txt_dt As DateTimePicker
    Friend WithEvents Label10 As Label
    Friend WithEvents cmb_winner As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents pnl_paybnk As Panel
    Friend WithEvents cmb_bank As ComboBox
    Friend WithEvents Label19 As Label
    Friend WithEvents pnl_cheque As Panel
    Friend WithEvents txt_chqueno As TextBox
    Friend WithEvents Label20 As Label
    Friend WithEvents rd_cash As RadioButton
    Friend WithEvents rd_bank As RadioButton
    Friend WithEvents rd_upi As RadioButton
    Friend WithEvents rd_cheque As RadioButton
    Friend WithEvents Label1 As Label
    Friend WithEvents txt_sub_code As TextBox
    Friend WithEvents txt_pay_acc As TextBox
    Friend WithEvents txt_entname As TextBox
    Friend WithEvents Panel3 As Panel
    Friend WithEvents grid_view As DataGridView
    Friend WithEvents cmb_chit2 As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents txt_ref_no As TextBox
    Friend WithEvents txt_sala As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents txt_admin As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents txt_deduct As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents txt_acc_code As TextBox
    Friend WithEvents txt_chit_memb_id As TextBox
    Friend WithEvents memb_no As DataGridViewTextBoxColumn
    Friend WithEvents ent_id As DataGridViewTextBoxColumn
    Friend WithEvents chit_memb As DataGridViewTextBoxColumn
    Friend WithEvents tid As DataGridViewTextBoxColumn
    Friend WithEvents t_date As DataGridViewTextBoxColumn
    Friend WithEvents amnt As DataGridViewTextBoxColumn
    Friend WithEvents btn_delete As DataGridViewButtonColumn
    Friend WithEvents lbl_bal As Label
    Friend WithEvents Label8 As Label
End Class
