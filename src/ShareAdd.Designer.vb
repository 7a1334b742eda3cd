<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ShareAdd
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
        Me.txt_share_value = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.txt_share_held_value = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.dt_share = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txt_new_share = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txt_share_held = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txt_name = New System.Windows.Forms.TextBox()
        Me.btn_search = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txt_m_no = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.rad_cash = New System.Windows.Forms.RadioButton()
        Me.rad_bank = New System.Windows.Forms.RadioButton()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmb_bank = New System.Windows.Forms.ComboBox()
        Me.lbl_bank = New System.Windows.Forms.Label()
        Me.txt_memb_id = New System.Windows.Forms.TextBox()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'txt_share_value
        '
        Me.txt_share_value.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_share_value.Location = New System.Drawing.Point(567, 227)
        Me.txt_share_value.Name = "txt_share_value"
        Me.txt_share_value.ReadOnly = True
        Me.txt_share_value.Size = New System.Drawing.Size(168, 32)
        Me.txt_share_value.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Location = New System.Drawing.Point(67, 49)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(924, 61)
        Me.Panel1.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(335, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(196, 29)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Additional  Share"
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.txt_memb_id)
        Me.Panel3.Controls.Add(Me.lbl_bank)
        Me.Panel3.Controls.Add(Me.cmb_bank)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.rad_bank)
        Me.Panel3.Controls.Add(Me.rad_cash)
        Me.Panel3.Controls.Add(Me.txt_share_held_value)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.Button1)
        Me.Panel3.Controls.Add(Me.dt_share)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.txt_new_share)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.txt_share_held)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.txt_share_value)
        Me.Panel3.Controls.Add(Me.txt_name)
        Me.Panel3.Controls.Add(Me.btn_search)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.txt_m_no)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Location = New System.Drawing.Point(67, 115)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(924, 675)
        Me.Panel3.TabIndex = 3
        '
        'txt_share_held_value
        '
        Me.txt_share_held_value.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_share_held_value.Location = New System.Drawing.Point(567, 165)
        Me.txt_share_held_value.Name = "txt_share_held_value"
        Me.txt_share_held_value.ReadOnly = True
        Me.txt_share_held_value.Size = New System.Drawing.Size(168, 32)
        Me.txt_share_held_value.TabIndex = 16
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(516, 168)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 26)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Rs."
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(385, 578)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(123, 57)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "SAVE"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'dt_share
        '
        Me.dt_share.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dt_share.Location = New System.Drawing.Point(370, 291)
        Me.dt_share.Name = "dt_share"
        Me.dt_share.Size = New System.Drawing.Size(200, 32)
        Me.dt_share.TabIndex = 14
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(49, 297)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(58, 26)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "Date"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(518, 233)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(45, 26)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Rs."
        '
        'txt_new_share
        '
        Me.txt_new_share.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_new_share.Location = New System.Drawing.Point(370, 227)
        Me.txt_new_share.Name = "txt_new_share"
        Me.txt_new_share.Size = New System.Drawing.Size(100, 32)
        Me.txt_new_share.TabIndex = 11
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(49, 233)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(252, 26)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "No. of share now applied"
        '
        'txt_share_held
        '
        Me.txt_share_held.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_share_held.Location = New System.Drawing.Point(370, 165)
        Me.txt_share_held.Name = "txt_share_held"
        Me.txt_share_held.ReadOnly = True
        Me.txt_share_held.Size = New System.Drawing.Size(100, 32)
        Me.txt_share_held.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(49, 168)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(212, 26)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Shares Already Held"
        '
        'txt_name
        '
        Me.txt_name.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_name.Location = New System.Drawing.Point(370, 97)
        Me.txt_name.Name = "txt_name"
        Me.txt_name.Size = New System.Drawing.Size(365, 32)
        Me.txt_name.TabIndex = 7
        '
        'btn_search
        '
        Me.btn_search.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_search.Location = New System.Drawing.Point(514, 22)
        Me.btn_search.Name = "btn_search"
        Me.btn_search.Size = New System.Drawing.Size(123, 44)
        Me.btn_search.TabIndex = 6
        Me.btn_search.Text = "Search"
        Me.btn_search.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(49, 100)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 26)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Name"
        '
        'txt_m_no
        '
        Me.txt_m_no.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_m_no.Location = New System.Drawing.Point(370, 28)
        Me.txt_m_no.Name = "txt_m_no"
        Me.txt_m_no.Size = New System.Drawing.Size(100, 32)
        Me.txt_m_no.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(49, 31)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(176, 26)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Member Number"
        '
        'rad_cash
        '
        Me.rad_cash.AutoSize = True
        Me.rad_cash.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_cash.Location = New System.Drawing.Point(370, 367)
        Me.rad_cash.Name = "rad_cash"
        Me.rad_cash.Size = New System.Drawing.Size(88, 30)
        Me.rad_cash.TabIndex = 17
        Me.rad_cash.TabStop = True
        Me.rad_cash.Text = "Cash"
        Me.rad_cash.UseVisualStyleBackColor = True
        '
        'rad_bank
        '
        Me.rad_bank.AutoSize = True
        Me.rad_bank.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_bank.Location = New System.Drawing.Point(583, 367)
        Me.rad_bank.Name = "rad_bank"
        Me.rad_bank.Size = New System.Drawing.Size(87, 30)
        Me.rad_bank.TabIndex = 18
        Me.rad_bank.TabStop = True
        Me.rad_bank.Text = "Bank"
        Me.rad_bank.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(49, 369)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(160, 26)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "Payment mode"
        '
        'cmb_bank
        '
        Me.cmb_bank.Enabled = False
        Me.cmb_bank.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_bank.FormattingEnabled = True
        Me.cmb_bank.Location = New System.Drawing.Point(370, 451)
        Me.cmb_bank.Name = "cmb_bank"
        Me.cmb_bank.Size = New System.Drawing.Size(365, 34)
        Me.cmb_bank.TabIndex = 20
        Me.cmb_bank.Visible = False
        '
        'lbl_bank
        '
        Me.lbl_bank.AutoSize = True
        Me.lbl_bank.Enabled = False
        Me.lbl_bank.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_bank.Location = New System.Drawing.Point(49, 455)
        Me.lbl_bank.Name = "lbl_bank"
        Me.lbl_bank.Size = New System.Drawing.Size(127, 26)
        Me.lbl_bank.TabIndex = 21
        Me.lbl_bank.Text = "Bank Name"
        Me.lbl_bank.Visible = False
        '
        'txt_memb_id
        '
        Me.txt_memb_id.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_memb_id.Location = New System.Drawing.Point(715, 28)
        Me.txt_memb_id.Name = "txt_memb_id"
        Me.txt_memb_id.Size = New System.Drawing.Size(100, 32)
        Me.txt_memb_id.TabIndex = 22
        Me.txt_memb_id.Visible = False
        '
        'ShareAdd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(1657, 898)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "ShareAdd"
        Me.Text = "ShareAdd"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txt_share_value As TextBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label2 As Label
    Friend WithEvents Panel3 As Panel
    Friend WithEvents txt_m_no As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents txt_share_held As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents txt_name As TextBox
    Friend WithEvents btn_search As Button
    Friend WithEvents Label4 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents txt_new_share As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents dt_share As DateTimePicker
    Friend WithEvents Label8 As Label
    Friend WithEvents txt_share_held_value As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents lbl_bank As Label
    Friend WithEvents cmb_bank As ComboBox
    Friend WithEvents Label9 As Label
    Friend WithEvents rad_bank As RadioButton
    Friend WithEvents rad_cash As RadioButton
    Friend WithEvents txt_memb_id As TextBox
End Class
