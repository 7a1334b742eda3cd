''' <summary>
''' The screen for the item search list that frm_bill_item opens.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class item_list
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.lbl_1 = New System.Windows.Forms.Label()
        Me.txt_itm_name = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'lbl_1
        '
        Me.lbl_1.Location = New System.Drawing.Point(12, 15)
        Me.lbl_1.Name = "lbl_1"
        Me.lbl_1.Size = New System.Drawing.Size(130, 20)
        Me.lbl_1.Text = "Itm name"
        '
        'txt_itm_name
        '
        Me.txt_itm_name.Location = New System.Drawing.Point(147, 12)
        Me.txt_itm_name.Name = "txt_itm_name"
        Me.txt_itm_name.Size = New System.Drawing.Size(180, 20)
        Me.txt_itm_name.TabIndex = 0
        Me.Controls.Add(Me.lbl_1)
        Me.Controls.Add(Me.txt_itm_name)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(360, 88)
        Me.Name = "item_list"
        Me.Text = "Items"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents lbl_1 As System.Windows.Forms.Label
    Friend WithEvents txt_itm_name As System.Windows.Forms.TextBox
End Class
