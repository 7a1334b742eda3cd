''' <summary>
''' The screen for the item search list that frm_bill_item opens.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class item_list
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.lbl_1 = New System.Windows.Forms.Label()
        Me.txt_itm_name = New System.Windows.Forms.TextBox()
        Me.grid_items = New System.Windows.Forms.DataGridView()
        Me.item_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.item_name = New System.Windows.Forms.DataGridViewTextBoxColumn()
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
        '
        'grid_items
        '
        Me.grid_items.Location = New System.Drawing.Point(12, 60)
        Me.grid_items.Name = "grid_items"
        Me.grid_items.Size = New System.Drawing.Size(620, 200)
        Me.grid_items.TabIndex = 1
        Me.grid_items.AllowUserToAddRows = False
        Me.grid_items.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.item_id, Me.item_name})
        '
        'item_id
        '
        Me.item_id.HeaderText = "Code"
        Me.item_id.Name = "item_id"
        '
        'item_name
        '
        Me.item_name.HeaderText = "Item"
        Me.item_name.Name = "item_name"
        Me.item_name.Width = 400
        Me.Controls.Add(Me.grid_items)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(660, 294)
        Me.Name = "item_list"
        Me.Text = "Items"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents lbl_1 As System.Windows.Forms.Label
    Friend WithEvents txt_itm_name As System.Windows.Forms.TextBox
    Friend WithEvents grid_items As System.Windows.Forms.DataGridView
    Friend WithEvents item_id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents item_name As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Lists the items whose names hold what frm_bill_item has typed (class_trans.GetItem), and
    ''' what is typed here, which narrows the list.
    ''' </summary>
    Private Sub txt_itm_name_TextChanged(sender As Object, e As EventArgs) Handles txt_itm_name.TextChanged
        ' Filled row by row, as the program's other lists are.
        grid_items.Rows.Clear()
        ' GetItem is called again on every keystroke, and the list is rebuilt from its result.
        For Each r As DataRow In New class_trans().GetItem().Rows
            ' The match is case-insensitive and may fall anywhere in the name: "bolt" matches "Hex
            ' Bolt 10mm". Empty text is found at index 0, so every item passes.
            If r("item_name").ToString().IndexOf(txt_itm_name.Text, StringComparison.OrdinalIgnoreCase) < 0 Then Continue For
            grid_items.Rows.Add(r("item_id"), r("item_name"))
        Next
    End Sub

    ''' <summary>Hands the picked item back to frm_bill_item and closes the list.</summary>
    Private Sub grid_items_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_items.CellDoubleClick
        ' A double-click on the column header gives a RowIndex of -1, and nothing is handed back.
        If e.RowIndex < 0 Then Exit Sub
        Dim r As DataGridViewRow = grid_items.Rows(e.RowIndex)
        Dim item_id = r.Cells("item_id").Value
        ' The name and code are written into frm_bill_item's default instance before this list
        ' closes.
        frm_bill_item.txt_itm_name.Text = r.Cells("item_name").Value
        frm_bill_item.txt_item_code.Text = item_id
        Me.Close()
    End Sub
End Class
