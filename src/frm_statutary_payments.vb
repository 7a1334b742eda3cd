''' <summary>
''' The screen for the statutory bill payment that class_trans.SaveStatutaryPayment reads.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_statutary_payments
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.grid_bills = New System.Windows.Forms.DataGridView()
        Me.SuspendLayout()
        '
        'grid_bills
        '
        Me.grid_bills.Location = New System.Drawing.Point(12, 12)
        Me.grid_bills.Name = "grid_bills"
        Me.grid_bills.Size = New System.Drawing.Size(620, 260)
        Me.grid_bills.AllowUserToAddRows = False
        Me.grid_bills.TabIndex = 0
        Me.Controls.Add(Me.grid_bills)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(660, 328)
        Me.Name = "frm_statutary_payments"
        Me.Text = "Statutory payments"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents grid_bills As System.Windows.Forms.DataGridView
End Class
