''' <summary>
''' The screen for the salary-recovery refund that class_trans.RecoveryRefundSave reads.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_recovery_refund
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.grid_rec = New System.Windows.Forms.DataGridView()
        Me.SuspendLayout()
        '
        'grid_rec
        '
        Me.grid_rec.Location = New System.Drawing.Point(12, 12)
        Me.grid_rec.Name = "grid_rec"
        Me.grid_rec.Size = New System.Drawing.Size(620, 260)
        Me.grid_rec.AllowUserToAddRows = False
        Me.grid_rec.TabIndex = 0
        Me.Controls.Add(Me.grid_rec)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(660, 328)
        Me.Name = "frm_recovery_refund"
        Me.Text = "Recovery refund"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents grid_rec As System.Windows.Forms.DataGridView
End Class
