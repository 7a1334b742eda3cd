''' <summary>
''' The login window: a user of usertable, by name and password, opens the main window.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class loginform
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.lbl_1 = New System.Windows.Forms.Label()
        Me.txt_usr = New System.Windows.Forms.TextBox()
        Me.lbl_2 = New System.Windows.Forms.Label()
        Me.txt_pass = New System.Windows.Forms.TextBox()
        Me.btn_login = New System.Windows.Forms.Button()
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
        Me.txt_usr.TabIndex = 0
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
        Me.txt_pass.TabIndex = 1
        '
        'btn_login
        '
        Me.btn_login.Location = New System.Drawing.Point(12, 68)
        Me.btn_login.Name = "btn_login"
        Me.btn_login.Size = New System.Drawing.Size(90, 26)
        Me.btn_login.Text = "Login"
        Me.btn_login.TabIndex = 2
        Me.Controls.Add(Me.lbl_1)
        Me.Controls.Add(Me.txt_usr)
        Me.Controls.Add(Me.lbl_2)
        Me.Controls.Add(Me.txt_pass)
        Me.Controls.Add(Me.btn_login)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(360, 130)
        Me.AcceptButton = Me.btn_login
        Me.Name = "loginform"
        Me.Text = "Login"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents lbl_1 As System.Windows.Forms.Label
    Friend WithEvents txt_usr As System.Windows.Forms.TextBox
    Friend WithEvents lbl_2 As System.Windows.Forms.Label
    Friend WithEvents txt_pass As System.Windows.Forms.TextBox
    Friend WithEvents btn_login As System.Windows.Forms.Button

    Private Sub btn_login_Click(sender As Object, e As EventArgs) Handles btn_login.Click
        ' Either box being empty stops here, before any data access. Or evaluates both sides,
        ' which is harmless for two Text reads.
        If txt_usr.Text = "" Or txt_pass.Text = "" Then
            MsgBox("Enter the user name and the password.", MsgBoxStyle.OkOnly, title)
            Exit Sub
        End If
        Dim entty As New class_entity
        Dim usr As DataTable = entty.GetUser()
        If usr.Rows.Count = 0 Then
            MsgBox("Wrong user name or password.", MsgBoxStyle.OkOnly, title)
            Exit Sub
        End If
        ' Only the first row is read. uid and desig_id are shared state that must be set before
        ' the main window opens.
        uid = usr(0)("user_id")
        ' The designation, which picks the menus, is the user's employee record's.
        For Each r As DataRow In entty.GetEmployees().Rows
            ' If several employees match, the last one wins. With no match, desig_id keeps
            ' whatever value it already had.
            If r("emp_id") = usr(0)("entities_id") Then desig_id = r("desig_id")
        Next
        frm_main.Show()
        ' Hiding rather than closing keeps this form instance alive behind the main window.
        Me.Hide()
    End Sub
End Class
