''' <summary>
''' Popup that loads the items of one sale, looked up by the number in txt_tid, into grid_sold_items
''' and keeps txt_tot at the sum of the marked rows' amounts. Load fills the grid once; each cell
''' click flips the current row's "sel" value between 1 and 0, then fillTotal recomputes the total
''' from all rows.
''' </summary>
Public Class frm_sales_return_popup
    Private Sub frm_sales_return_popup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        fillgrid()
        If grid_sold_items.CurrentRow IsNot Nothing Then
            ' Only the current row gets 0 here; other rows keep an empty sel, which compares
            ' unequal to 1, so they count as unmarked.
            grid_sold_items.CurrentRow.Cells("sel").Value = 0
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub fillgrid()
        Dim cls_tr As New class_trans
        ' Val gives 0 for empty or non-numeric text, so the lookup then runs for id 0.
        Dim dt As DataTable = cls_tr.SalesDetailsForReturn(Val(txt_tid.Text))
        If dt.Rows.Count = 0 Then
            MsgBox("No data")
        Else
            ' Rows are appended to whatever the grid already holds.
            For i As Integer = 0 To dt.Rows.Count - 1
                Dim rwIndex As Integer = grid_sold_items.Rows.Add()
                grid_sold_items.Rows(rwIndex).Cells("tid").Value = dt(i)("t_id")
                grid_sold_items.Rows(rwIndex).Cells("item_name").Value = dt(i)("item_name")
                grid_sold_items.Rows(rwIndex).Cells("stock_id").Value = dt(i)("stock_id")
                grid_sold_items.Rows(rwIndex).Cells("item_id").Value = dt(i)("item_id")
                grid_sold_items.Rows(rwIndex).Cells("rate").Value = dt(i)("rate")
                grid_sold_items.Rows(rwIndex).Cells("amt").Value = dt(i)("item_amount")
                grid_sold_items.Rows(rwIndex).Cells("qty").Value = dt(i)("qty")
            Next
        End If
    End Sub

    Private Sub grid_sold_items_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_sold_items.CellContentClick
    End Sub

    Private Sub grid_sold_items_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_sold_items.CellClick
        ' A click toggles the row (both branches cleared it) and the total follows. With no rows
        ' there is no current row.
        If grid_sold_items.CurrentRow Is Nothing Then Exit Sub
        If (grid_sold_items.CurrentRow.Cells("sel").Value = 1) Then
            grid_sold_items.CurrentRow.Cells("sel").Value = 0
        Else
            grid_sold_items.CurrentRow.Cells("sel").Value = 1
        End If
        fillTotal()
    End Sub

    Private Sub fillTotal()
        Dim t As Double = 0
        For i As Integer = 0 To grid_sold_items.Rows.Count - 1
            If (grid_sold_items.Rows(i).Cells("sel").Value = 1) Then
                ' Example: marked rows with amt 120 and 30.5 give t = 150.5.
                t += grid_sold_items.Rows(i).Cells("amt").Value
            End If
        Next
        txt_tot.Text = t
    End Sub
End Class
