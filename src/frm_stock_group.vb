''' <summary>
''' The screen for the stock group master that class_dm.SaveStockgroup reads.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_stock_group
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.lbl_1 = New System.Windows.Forms.Label()
        Me.txt_group = New System.Windows.Forms.TextBox()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lbl_1
        '
        Me.lbl_1.Location = New System.Drawing.Point(12, 15)
        Me.lbl_1.Name = "lbl_1"
        Me.lbl_1.Size = New System.Drawing.Size(130, 20)
        Me.lbl_1.Text = "Group"
        '
        'txt_group
        '
        Me.txt_group.Location = New System.Drawing.Point(147, 12)
        Me.txt_group.Name = "txt_group"
        Me.txt_group.Size = New System.Drawing.Size(180, 20)
        Me.txt_group.TabIndex = 0
        '
        'btn_save
        '
        Me.btn_save.Location = New System.Drawing.Point(12, 40)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(90, 26)
        Me.btn_save.Text = "Save"
        Me.btn_save.TabIndex = 1
        Me.Controls.Add(Me.lbl_1)
        Me.Controls.Add(Me.txt_group)
        Me.Controls.Add(Me.btn_save)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(360, 122)
        Me.Name = "frm_stock_group"
        Me.Text = "Stock group"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents lbl_1 As System.Windows.Forms.Label
    Friend WithEvents txt_group As System.Windows.Forms.TextBox
    Friend WithEvents btn_save As System.Windows.Forms.Button

    Private Sub btn_save_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        If txt_group.Text = "" Then
            MsgBox("Enter the group name.", MsgBoxStyle.OkOnly, title)
            Exit Sub
        End If
        ' SaveStockgroup returns an empty string on success, and otherwise a message that is shown
        ' unchanged.
        Dim msg = New class_dm With {.dm_type = 30, .dm_date = Now}.SaveStockgroup()
        MsgBox(If(msg = "", "Saved.", msg), MsgBoxStyle.OkOnly, title)
        ' The name is cleared only on success, so a rejected name stays in the box to be corrected
        ' and saved again.
        If msg = "" Then txt_group.Text = ""
    End Sub
End Class
