''' <summary>
''' The screen for the loan approval that class_loan.LoanApproval reads.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_loanApproval
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.lbl_1 = New System.Windows.Forms.Label()
        Me.txt_desc = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'lbl_1
        '
        Me.lbl_1.Location = New System.Drawing.Point(12, 15)
        Me.lbl_1.Name = "lbl_1"
        Me.lbl_1.Size = New System.Drawing.Size(130, 20)
        Me.lbl_1.Text = "Desc"
        '
        'txt_desc
        '
        Me.txt_desc.Location = New System.Drawing.Point(147, 12)
        Me.txt_desc.Name = "txt_desc"
        Me.txt_desc.Size = New System.Drawing.Size(180, 20)
        Me.txt_desc.TabIndex = 0
        Me.Controls.Add(Me.lbl_1)
        Me.Controls.Add(Me.txt_desc)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(360, 88)
        Me.Name = "frm_loanApproval"
        Me.Text = "Loan approval"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents lbl_1 As System.Windows.Forms.Label
    Friend WithEvents txt_desc As System.Windows.Forms.TextBox
End Class
