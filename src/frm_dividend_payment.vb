''' <summary>
''' The screen for the dividend payment that class_trans.SaveDividendPayment reads.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_dividend_payment
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.grid_div = New System.Windows.Forms.DataGridView()
        Me.SuspendLayout()
        '
        'grid_div
        '
        Me.grid_div.Location = New System.Drawing.Point(12, 12)
        Me.grid_div.Name = "grid_div"
        Me.grid_div.Size = New System.Drawing.Size(620, 260)
        Me.grid_div.AllowUserToAddRows = False
        Me.grid_div.TabIndex = 0
        Me.Controls.Add(Me.grid_div)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(660, 328)
        Me.Name = "frm_dividend_payment"
        Me.Text = "Dividend payment"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents grid_div As System.Windows.Forms.DataGridView
End Class
