<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_int_refund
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.pay_panel = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_ref = New System.Windows.Forms.TextBox()
        Me.cmb_bank = New System.Windows.Forms.ComboBox()
        Me.rad_adj = New System.Windows.Forms.RadioButton()
        Me.rad_bank = New System.Windows.Forms.RadioButton()
        Me.rad_cash = New System.Windows.Forms.RadioButton()
        Me.txt_int = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.dt1 = New System.Windows.Forms.DateTimePicker()
        Me.txt_emp_code = New System.Windows.Forms.TextBox()
        Me.txt_loan_id = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txt_ent_id = New System.Windows.Forms.TextBox()
        Me.txt_name = New System.Windows.Forms.TextBox()
        Me.lbl_name = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.txt_mno = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmb_loan = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_loan_no = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.pay_panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.txt_loan_no)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.pay_panel)
        Me.Panel1.Controls.Add(Me.rad_adj)
        Me.Panel1.Controls.Add(Me.rad_bank)
        Me.Panel1.Controls.Add(Me.rad_cash)
        Me.Panel1.Controls.Add(Me.txt_int)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.dt1)
        Me.Panel1.Controls.Add(Me.txt_emp_code)
        Me.Panel1.Controls.Add(Me.txt_loan_id)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.txt_ent_id)
        Me.Panel1.Controls.Add(Me.txt_name)
        Me.Panel1.Controls.Add(Me.lbl_name)
        Me.Panel1.Controls.Add(Me.txt_mno)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.cmb_loan)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Location = New System.Drawing.Point(64, 99)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(740, 642)
        Me.Panel1.TabIndex = 2
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(300, 552)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(136, 38)
        Me.Button2.TabIndex = 23
        Me.Button2.Text = "SAVE"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'pay_panel
        '
        Me.pay_panel.Controls.Add(Me.Label4)
        Me.pay_panel.Controls.Add(Me.Label1)
        Me.pay_panel.Controls.Add(Me.txt_ref)
        Me.pay_panel.Controls.Add(Me.cmb_bank)
        Me.pay_panel.Enabled = False
        Me.pay_panel.Location = New System.Drawing.Point(249, 386)
        Me.pay_panel.Name = "pay_panel"
        Me.pay_panel.Size = New System.Drawing.Size(435, 147)
        Me.pay_panel.TabIndex = 22
        Me.pay_panel.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(47, 69)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(93, 20)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "Cheque No."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(47, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 20)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "Bank"
        '
        'txt_ref
        '
        Me.txt_ref.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ref.Location = New System.Drawing.Point(162, 61)
        Me.txt_ref.Name = "txt_ref"
        Me.txt_ref.Size = New System.Drawing.Size(261, 32)
        Me.txt_ref.TabIndex = 21
        '
        'cmb_bank
        '
        Me.cmb_bank.FormattingEnabled = True
        Me.cmb_bank.Location = New System.Drawing.Point(162, 16)
        Me.cmb_bank.Name = "cmb_bank"
        Me.cmb_bank.Size = New System.Drawing.Size(261, 28)
        Me.cmb_bank.TabIndex = 20
        '
        'rad_adj
        '
        Me.rad_adj.AutoSize = True
        Me.rad_adj.Location = New System.Drawing.Point(102, 480)
        Me.rad_adj.Name = "rad_adj"
        Me.rad_adj.Size = New System.Drawing.Size(141, 24)
        Me.rad_adj.TabIndex = 19
        Me.rad_adj.TabStop = True
        Me.rad_adj.Text = "ADJUSTMENT"
        Me.rad_adj.UseVisualStyleBackColor = True
        Me.rad_adj.Visible = False
        '
        'rad_bank
        '
        Me.rad_bank.AutoSize = True
        Me.rad_bank.Location = New System.Drawing.Point(102, 430)
        Me.rad_bank.Name = "rad_bank"
        Me.rad_bank.Size = New System.Drawing.Size(77, 24)
        Me.rad_bank.TabIndex = 18
        Me.rad_bank.TabStop = True
        Me.rad_bank.Text = "BANK"
        Me.rad_bank.UseVisualStyleBackColor = True
        Me.rad_bank.Visible = False
        '
        'rad_cash
        '
        Me.rad_cash.AutoSize = True
        Me.rad_cash.Location = New System.Drawing.Point(102, 386)
        Me.rad_cash.Name = "rad_cash"
        Me.rad_cash.Size = New System.Drawing.Size(79, 24)
        Me.rad_cash.TabIndex = 17
        Me.rad_cash.TabStop = True
        Me.rad_cash.Text = "CASH"
        Me.rad_cash.UseVisualStyleBackColor = True
        Me.rad_cash.Visible = False
        '
        'txt_int
        '
        Me.txt_int.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_int.Location = New System.Drawing.Point(213, 330)
        Me.txt_int.Name = "txt_int"
        Me.txt_int.Size = New System.Drawing.Size(100, 32)
        Me.txt_int.TabIndex = 16
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(12, 335)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(175, 29)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Excess Interest"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(12, 50)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(63, 29)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Date"
        '
        'dt1
        '
        Me.dt1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dt1.Location = New System.Drawing.Point(213, 44)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(200, 35)
        Me.dt1.TabIndex = 13
        '
        'txt_emp_code
        '
        Me.txt_emp_code.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_emp_code.Location = New System.Drawing.Point(584, 161)
        Me.txt_emp_code.Name = "txt_emp_code"
        Me.txt_emp_code.Size = New System.Drawing.Size(100, 32)
        Me.txt_emp_code.TabIndex = 12
        '
        'txt_loan_id
        '
        Me.txt_loan_id.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_loan_id.Location = New System.Drawing.Point(614, 44)
        Me.txt_loan_id.Name = "txt_loan_id"
        Me.txt_loan_id.Size = New System.Drawing.Size(100, 32)
        Me.txt_loan_id.TabIndex = 11
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(406, 161)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(134, 29)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Emp. Code"
        '
        'txt_ent_id
        '
        Me.txt_ent_id.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ent_id.Location = New System.Drawing.Point(499, 44)
        Me.txt_ent_id.Name = "txt_ent_id"
        Me.txt_ent_id.Size = New System.Drawing.Size(100, 32)
        Me.txt_ent_id.TabIndex = 9
        '
        'txt_name
        '
        Me.txt_name.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_name.Location = New System.Drawing.Point(213, 274)
        Me.txt_name.Name = "txt_name"
        Me.txt_name.Size = New System.Drawing.Size(471, 32)
        Me.txt_name.TabIndex = 8
        '
        'lbl_name
        '
        Me.lbl_name.AutoSize = True
        Me.lbl_name.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_name.Location = New System.Drawing.Point(12, 278)
        Me.lbl_name.Name = "lbl_name"
        Me.lbl_name.Size = New System.Drawing.Size(78, 29)
        Me.lbl_name.TabIndex = 7
        Me.lbl_name.Text = "Name"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(548, 215)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(136, 38)
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "Proceed"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'txt_mno
        '
        Me.txt_mno.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_mno.Location = New System.Drawing.Point(213, 162)
        Me.txt_mno.Name = "txt_mno"
        Me.txt_mno.Size = New System.Drawing.Size(100, 32)
        Me.txt_mno.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 164)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(117, 29)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Mem. No."
        '
        'cmb_loan
        '
        Me.cmb_loan.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_loan.FormattingEnabled = True
        Me.cmb_loan.Location = New System.Drawing.Point(213, 101)
        Me.cmb_loan.Name = "cmb_loan"
        Me.cmb_loan.Size = New System.Drawing.Size(319, 37)
        Me.cmb_loan.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 107)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 29)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Loan"
        '
        'txt_loan_no
        '
        Me.txt_loan_no.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_loan_no.Location = New System.Drawing.Point(213, 215)
        Me.txt_loan_no.Name = "txt_loan_no"
        Me.txt_loan_no.Size = New System.Drawing.Size(100, 32)
        Me.txt_loan_no.TabIndex = 25
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(12, 217)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(116, 29)
        Me.Label8.TabIndex = 24
        Me.Label8.Text = "Loan. No."
        '
        'frm_int_refund
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(1741, 804)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_int_refund"
        Me.Text = "frm_journal"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pay_panel.ResumeLayout(False)
        Me.pay_panel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents Button1 As Button
    Friend WithEvents txt_mno As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents cmb_loan As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txt_name As TextBox
    Friend WithEvents lbl_name As Label
    Friend WithEvents txt_ent_id As TextBox
    Friend WithEvents txt_emp_code As TextBox
    Friend WithEvents txt_loan_id As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents dt1 As DateTimePicker
    Friend WithEvents txt_int As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents rad_adj As RadioButton
    Friend WithEvents rad_bank As RadioButton
    Friend WithEvents rad_cash As RadioButton
    Friend WithEvents pay_panel As Panel
    Friend WithEvents txt_ref As TextBox
    Friend WithEvents cmb_bank As ComboBox
    Friend WithEvents Button2 As Button
    Friend WithEvents Label4 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents txt_loan_no As TextBox
    Friend WithEvents Label8 As Label
End Class
