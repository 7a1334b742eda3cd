''' <summary>
''' Drives a form where an item is chosen by numeric code or by name. The code box shows a gray
''' "Search" placeholder, which the load, focus and lost-focus handlers add and remove so that an
''' empty box and the placeholder stay in step. Each key release in the code box looks up the code
''' and copies the matching name into the name box. That change in turn pushes the name to item_list
''' and shows it.
''' </summary>
Public Class frm_bill_item
    Private Sub frm_bill_item_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The placeholder is set only when the box starts empty, the same rule the lost-focus
        ' handler applies.
        If txt_item_code.Text = "" Then
            txt_item_code.Text = "Search"
            txt_item_code.ForeColor = Color.Gray
        End If
        txt_exp_dt.Format = DateTimePickerFormat.Custom
        txt_exp_dt.CustomFormat = "dd-MM-yyyy"
    End Sub
    Private Sub Panel2_Paint(sender As Object, e As PaintEventArgs) Handles Panel2.Paint

    End Sub
    Private Sub txt_item_code_TextChanged(sender As Object, e As EventArgs) Handles txt_item_code.TextChanged

    End Sub
    Private Sub txt_discount_TextChanged(sender As Object, e As EventArgs) Handles txt_discount.TextChanged

    End Sub
    Private Sub btn_close_Click(sender As Object, e As EventArgs) Handles btn_close.Click
        Me.Close()
    End Sub
    Private Sub txt_item_code_GotFocus(sender As Object, e As EventArgs) Handles txt_item_code.GotFocus
        If txt_item_code.Text = "Search" Then
            txt_item_code.Text = ""
            txt_item_code.ForeColor = Color.Black
        End If
    End Sub
    Private Sub txt_item_code_LostFocus(sender As Object, e As EventArgs) Handles txt_item_code.LostFocus
        If txt_item_code.Text = "" Then
            txt_item_code.Text = "Search"
            txt_item_code.ForeColor = Color.Gray
        End If
    End Sub
    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Panel1.Paint
    End Sub
    Private Sub txt_item_code_KeyUp(sender As Object, e As KeyEventArgs) Handles txt_item_code.KeyUp
        If txt_item_code.TextLength > 0 Then
            Dim dm_purc As New class_dm
            ' Val reads the leading number of the text, so "12ab" queries item_id=12, and text
            ' with no leading digits queries item_id=0.
            Dim dm_tbl As DataTable = dm_purc.GetStockItems(" and item_id=" & Val(txt_item_code.Text))
            If dm_tbl.Rows.Count > 0 Then
                ' Setting the name here raises txt_itm_name's TextChanged, which also copies the
                ' name to item_list and shows it.
                txt_itm_name.Text = dm_tbl(0)("item_name")
            Else
                MsgBox("Invalid item code.")
            End If
        End If
    End Sub
    Private Sub fillitem()
        If txt_itm_name.TextLength > 1 Then
            Dim trans_purc As New class_trans
            ' Doubling single quotes keeps a name such as Baker's inside the SQL string literal,
            ' and the % on both sides matches the text anywhere in item_name.
            Dim tbl_purchase As DataTable = trans_purc.GetStockPurchase(" and (item_name LIKE '%" & txt_itm_name.Text.Replace("'", "''") & "%')")
            If tbl_purchase.Rows.Count >= 0 Then
                ' Only a single match fills both boxes; zero matches or several matches show
                ' item_list instead.
                If tbl_purchase.Rows.Count = 1 Then
                    txt_itm_name.Text = tbl_purchase(0)("item_name")
                    txt_item_code.Text = tbl_purchase(0)("item_id")
                Else
                    item_list.Show()
                End If
            End If
        End If
    End Sub
    Private Sub txt_itm_name_TextChanged(sender As Object, e As EventArgs) Handles txt_itm_name.TextChanged
        item_list.txt_itm_name.Text = txt_itm_name.Text
        ' A keystroke in the name box raises both this handler and the KeyUp handler, so item_list
        ' is updated and shown twice.
        item_list.Show()
    End Sub
    Private Sub txt_itm_name_KeyUp(sender As Object, e As KeyEventArgs) Handles txt_itm_name.KeyUp
        item_list.txt_itm_name.Text = txt_itm_name.Text
        item_list.Show()
    End Sub
    Private Sub txt_rt_TextChanged(sender As Object, e As EventArgs) Handles txt_rt.TextChanged

    End Sub
    Private Sub txt_rt_KeyUp(sender As Object, e As KeyEventArgs) Handles txt_rt.KeyUp

    End Sub
    Private Sub grid_view_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_view.CellContentClick

    End Sub
End Class
