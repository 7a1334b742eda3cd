''' <summary>
''' The screen for the member FD encashment that class_trans.SaveFDwithdrawal reads.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_fd_withdrawal
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.lbl_1 = New System.Windows.Forms.Label()
        Me.txt_dep_id = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'lbl_1
        '
        Me.lbl_1.Location = New System.Drawing.Point(12, 15)
        Me.lbl_1.Name = "lbl_1"
        Me.lbl_1.Size = New System.Drawing.Size(130, 20)
        Me.lbl_1.Text = "Dep id"
        '
        'txt_dep_id
        '
        Me.txt_dep_id.Location = New System.Drawing.Point(147, 12)
        Me.txt_dep_id.Name = "txt_dep_id"
        Me.txt_dep_id.Size = New System.Drawing.Size(180, 20)
        Me.txt_dep_id.TabIndex = 0
        Me.Controls.Add(Me.lbl_1)
        Me.Controls.Add(Me.txt_dep_id)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(360, 88)
        Me.Name = "frm_fd_withdrawal"
        Me.Text = "FD withdrawal"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents lbl_1 As System.Windows.Forms.Label
    Friend WithEvents txt_dep_id As System.Windows.Forms.TextBox
End Class
