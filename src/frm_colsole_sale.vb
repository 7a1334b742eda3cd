''' <summary>
''' The screen for the lump-sum sale that class_trans.SaveConsoleSale reads.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_colsole_sale
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.lbl_1 = New System.Windows.Forms.Label()
        Me.txt_amnt = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'lbl_1
        '
        Me.lbl_1.Location = New System.Drawing.Point(12, 15)
        Me.lbl_1.Name = "lbl_1"
        Me.lbl_1.Size = New System.Drawing.Size(130, 20)
        Me.lbl_1.Text = "Amnt"
        '
        'txt_amnt
        '
        Me.txt_amnt.Location = New System.Drawing.Point(147, 12)
        Me.txt_amnt.Name = "txt_amnt"
        Me.txt_amnt.Size = New System.Drawing.Size(180, 20)
        Me.txt_amnt.TabIndex = 0
        Me.Controls.Add(Me.lbl_1)
        Me.Controls.Add(Me.txt_amnt)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(360, 88)
        Me.Name = "frm_colsole_sale"
        Me.Text = "Consolidated sale"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents lbl_1 As System.Windows.Forms.Label
    Friend WithEvents txt_amnt As System.Windows.Forms.TextBox
End Class
