''' <summary>
''' The screen for the bill payment that class_trans.SaveOtherPayments reads.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_other_payments
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.grid_view = New System.Windows.Forms.DataGridView()
        Me.SuspendLayout()
        '
        'grid_view
        '
        Me.grid_view.Location = New System.Drawing.Point(12, 12)
        Me.grid_view.Name = "grid_view"
        Me.grid_view.Size = New System.Drawing.Size(620, 260)
        Me.grid_view.AllowUserToAddRows = False
        Me.grid_view.TabIndex = 0
        Me.Controls.Add(Me.grid_view)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(660, 328)
        Me.Name = "frm_other_payments"
        Me.Text = "Other payments"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents grid_view As System.Windows.Forms.DataGridView
End Class
