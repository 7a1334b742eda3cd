''' <summary>
''' The screen for the reason that class_trans.DeleteReceipts records.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_delete
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.lbl_1 = New System.Windows.Forms.Label()
        Me.txt_reason = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'lbl_1
        '
        Me.lbl_1.Location = New System.Drawing.Point(12, 15)
        Me.lbl_1.Name = "lbl_1"
        Me.lbl_1.Size = New System.Drawing.Size(130, 20)
        Me.lbl_1.Text = "Reason"
        '
        'txt_reason
        '
        Me.txt_reason.Location = New System.Drawing.Point(147, 12)
        Me.txt_reason.Name = "txt_reason"
        Me.txt_reason.Size = New System.Drawing.Size(180, 20)
        Me.txt_reason.TabIndex = 0
        Me.Controls.Add(Me.lbl_1)
        Me.Controls.Add(Me.txt_reason)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(360, 88)
        Me.Name = "frm_delete"
        Me.Text = "Reason for deletion"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents lbl_1 As System.Windows.Forms.Label
    Friend WithEvents txt_reason As System.Windows.Forms.TextBox
End Class
