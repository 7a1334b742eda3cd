''' <summary>
''' The screen for the login window; class_entity.GetUser reads it.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class loginform
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.lbl_1 = New System.Windows.Forms.Label()
        Me.txt_usr = New System.Windows.Forms.TextBox()
        Me.lbl_2 = New System.Windows.Forms.Label()
        Me.txt_pass = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'lbl_1
        '
        Me.lbl_1.Location = New System.Drawing.Point(12, 15)
        Me.lbl_1.Name = "lbl_1"
        Me.lbl_1.Size = New System.Drawing.Size(130, 20)
        Me.lbl_1.Text = "Usr"
        '
        'txt_usr
        '
        Me.txt_usr.Location = New System.Drawing.Point(147, 12)
        Me.txt_usr.Name = "txt_usr"
        Me.txt_usr.Size = New System.Drawing.Size(180, 20)
        '
        'lbl_2
        '
        Me.lbl_2.Location = New System.Drawing.Point(12, 43)
        Me.lbl_2.Name = "lbl_2"
        Me.lbl_2.Size = New System.Drawing.Size(130, 20)
        Me.lbl_2.Text = "Pass"
        '
        'txt_pass
        '
        Me.txt_pass.Location = New System.Drawing.Point(147, 40)
        Me.txt_pass.Name = "txt_pass"
        Me.txt_pass.Size = New System.Drawing.Size(180, 20)
        Me.txt_pass.UseSystemPasswordChar = True
        Me.Controls.Add(Me.lbl_1)
        Me.Controls.Add(Me.txt_usr)
        Me.Controls.Add(Me.lbl_2)
        Me.Controls.Add(Me.txt_pass)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(360, 116)
        Me.Name = "loginform"
        Me.Text = "Login"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents lbl_1 As System.Windows.Forms.Label
    Friend WithEvents txt_usr As System.Windows.Forms.TextBox
    Friend WithEvents lbl_2 As System.Windows.Forms.Label
    Friend WithEvents txt_pass As System.Windows.Forms.TextBox
End Class
