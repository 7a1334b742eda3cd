''' <summary>
''' Lets the user record opening stock for the account start date and shows the opening-stock
''' entries already recorded for that date. On load the group combo is bound, item suggestions are
''' built and the grid is filled. Choosing a group rebuilds the item name and id suggestions, and
''' pressing Enter in the item box looks up that item's unit and id. Any change to rate or qty
''' recomputes the amount. Save checks the inputs, posts the amount as a dated transaction and
''' reloads the grid, and clicking an "X" cell in the grid deletes that row's transaction.
''' </summary>
Public Class frm_Op_stocks1

    Private Sub Label5_Click(sender As Object, e As EventArgs)

    End Sub

    Sub Autofillitem(Optional con As String = "")

        ' Nothing happens at index 0, so the suggestions from the last chosen group stay in place
        ' until another group is picked.
        If cmb_group.SelectedIndex > 0 Then
            Dim dmobj As New class_dm
            ' The filter is passed as an SQL fragment that starts with " and", and the selected
            ' group id is inserted into it directly.
            Dim dt As DataTable = dmobj.GetStockItems(" and si.group_id=" & cmb_group.SelectedValue)
            ' Names and ids go into two separate collections in the same row order, but nothing
            ' ties a suggested name to its id; the Enter lookup in txt_item_KeyUp does that.
            Dim items As New AutoCompleteStringCollection()
            Dim item_ids As New AutoCompleteStringCollection()

            If dt.Rows.Count > 0 Then
                Dim i As Integer
                For i = 0 To dt.Rows.Count - 1
                    items.Add(dt(i).Item("item_name"))
                    item_ids.Add(dt(i).Item("item_id"))
                Next
            End If

            ' The sources are assigned even when the query returns no rows, so a group without
            ' items ends up with empty suggestions.
            txt_item.AutoCompleteCustomSource = items
            txt_item.AutoCompleteSource = AutoCompleteSource.CustomSource

            txt_item_id.AutoCompleteCustomSource = item_ids
            txt_item_id.AutoCompleteSource = AutoCompleteSource.CustomSource
        End If
    End Sub


    Private Sub Save(Optional tid As Long = -1)
        ' Every failed check adds one line, so all problems appear in a single message; for
        ' example, an empty item and an empty rate give two lines.
        Dim err As String = ""
        If cmb_group.SelectedValue = 0 Then
            err &= "Please select the group" + vbNewLine
        End If
        If txt_item.Text = "" Then
            err &= "Please enter the item." + vbNewLine
        End If
        If txt_uni.Text = "" Then
            err &= "Please enter the unit." + vbNewLine
        End If
        If txt_batch.Text = "" Then
            err &= "Please enter the batch" + vbNewLine
        End If
        If txt_rt.Text = "" Then
            err &= "Please enter the rate." + vbNewLine
        End If
        If txt_qty.Text = "" Then
            err &= "Please enter the qty." + vbNewLine
        End If

        If err <> "" Then
            MsgBox(err)
            Exit Sub
        Else
            Dim tobj As New class_trans
            tobj.t_type = 1000
            tobj.t_date = GetAccountStartDate()
            tobj.t_status = 11
            tobj.description = "Opening Stocks"
            tobj.doc_type = "vr"

            ' Both rows carry the same amount, and Val turns a non-numeric or empty amount into 0.
            ' The rows differ in their fourth value, and their last values run 1 then 2.
            tobj.arrayTrans.Rows.Add(70001001, 0, 0, 1, Val(txt_amnt.Text), 1)
            tobj.arrayTrans.Rows.Add(40001003, 0, 0, 0, Val(txt_amnt.Text), 2)

            ' The single detail row pairs the two account numbers used in the rows above, with the
            ' same amount.
            tobj.arrayTransDetails.Rows.Add(70001001, 0, 40001003, 0, 0, Val(txt_amnt.Text), 1)

            ' After a failure the inputs are kept so the user can try again. After a success the
            ' grid is rebuilt from the database.
            If tobj.SaveOpeningStockPurchase() = False Then
                MsgBox("Sorry,something wrong.")
                Exit Sub
            Else
                MsgBox("Success.")
                ListItems()
            End If
        End If
    End Sub

    Private Sub cmb_group_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_group.SelectedIndexChanged

    End Sub

    Private Sub frm_Op_stocks1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        txt_dt_opening.Text = GetAccountStartDate()

        txt_exp_dt.Format = DateTimePickerFormat.Custom
        ' The expiry picker shows dates as day-month-year, which matches the format of the grid's
        ' expiry column.
        txt_exp_dt.CustomFormat = "dd-MM-yyyy"
        Dim dmobj As New class_dm
        ' Binds the combo to the group id and name columns, passing "0" as the last argument; Save
        ' treats a SelectedValue of 0 as no group chosen.
        CreateCombo(dmobj.GetStockGroup(), cmb_group, "group_id", "group_name", "0")
        ' At load this fills suggestions only if the combo's index is already above 0 after
        ' binding.
        Autofillitem()
        ListItems()
    End Sub

    Private Sub cmb_group_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmb_group.SelectedValueChanged
        ' Going back to index 0 clears the item text before Autofillitem runs.
        If cmb_group.SelectedIndex = 0 Then
            txt_item.Text = ""
        End If
        Autofillitem()

    End Sub

    Private Sub txt_item_TextChanged(sender As Object, e As EventArgs) Handles txt_item.TextChanged

    End Sub

    Private Sub txt_item_KeyUp(sender As Object, e As KeyEventArgs) Handles txt_item.KeyUp

        ' Key 13 is Enter. The lookup runs only when the text is not empty.
        If e.KeyValue = 13 Then
            If txt_item.Text.Length > 0 Then
                Dim fobj As New class_dm
                Dim dt As DataTable
                ' Single quotes are doubled so a name such as Men's becomes Men''s in the query.
                ' Only the first matching row is used.
                dt = fobj.GetStockItems(" and item_name='" & txt_item.Text.Replace("'", "''") & "' ")
                If dt.Rows.Count > 0 Then
                    ' If the unit is null, focus does not move on to the batch box.
                    If Not IsDBNull(dt(0).Item("item_unit")) Then
                        txt_uni.Text = dt(0).Item("item_unit")
                        txt_item_id.Text = dt(0).Item("item_id")
                        txt_batch.Focus()
                    Else
                        txt_uni.Text = ""
                    End If
                    ' The id is set again from its own column, apart from the unit check above.
                    If Not IsDBNull(dt(0).Item("item_id")) Then
                        txt_item_id.Text = dt(0).Item("item_id")
                    Else
                        txt_item_id.Text = ""
                    End If
                Else
                    txt_uni.Text = ""
                    txt_item_id.Text = ""
                End If
            End If
        End If
        ' This runs on every key release, not just Enter, so emptying the item box also clears the
        ' unit and id.
        If txt_item.Text = "" Then
            txt_uni.Text = ""
            txt_item_id.Text = ""
        End If
    End Sub

    Private Sub btn_save_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        Save()
    End Sub

    Private Sub txt_amnt_TextChanged(sender As Object, e As EventArgs) Handles txt_amnt.TextChanged

    End Sub

    Private Sub GetAmnt()


        ' Val reads only the leading number, so rate "12.5" and qty "4" give 50, and text like
        ' "abc" counts as 0.
        Dim rate As Double = Val(txt_rt.Text)
        Dim qty As Double = Val(txt_qty.Text)

        txt_amnt.Text = rate * qty

    End Sub

    Private Sub txt_qty_TextChanged(sender As Object, e As EventArgs) Handles txt_qty.TextChanged
        ' Both TextChanged and KeyUp call GetAmnt, so it runs twice per keystroke with the same
        ' result.
        GetAmnt()
    End Sub

    ''' <summary>
    ''' The amount is recomputed on every change in qty or rate; txt_amnt is read-only, so Save posts
    ''' whatever was last computed here.
    ''' </summary>
    Private Sub txt_qty_KeyUp(sender As Object, e As KeyEventArgs) Handles txt_qty.KeyUp

        GetAmnt()

    End Sub

    Private Sub ListItems()

        Dim tobj As New class_trans
        ' Filters on the account start date as yyyy-MM-dd and on t_type 1000, the same type Save
        ' writes, so newly saved rows appear here.
        Dim dt As DataTable = tobj.GetOpeningStocks(" and t_date='" & Format(GetAccountStartDate(), "yyyy-MM-dd") & "' " & " and tm.t_type=" & 1000)

        ' The grid is cleared first, so repeated reloads after save or delete do not duplicate
        ' rows.
        grid_view.Rows.Clear()

        If dt.Rows.Count > 0 Then
            For i As Integer = 0 To dt.Rows.Count - 1
                Dim rowno As Integer = grid_view.Rows.Add
                grid_view.Rows(rowno).Cells("grid_item").Value = dt(i)("item_name")
                grid_view.Rows(rowno).Cells("grid_batch").Value = dt(i)("batch_no")
                grid_view.Rows(rowno).Cells("grid_qty").Value = dt(i)("qty")

                grid_view.Rows(rowno).Cells("grid_expdt").Value = Format(dt(i)("exp_dt"), "dd-MM-yyyy")
                grid_view.Rows(rowno).Cells("grid_rate").Value = dt(i)("rate")
                grid_view.Rows(rowno).Cells("grid_amnt").Value = dt(i)("amount")
                grid_view.Rows(rowno).Cells("grid_mrp").Value = dt(i)("mrp")
                ' This "X" text is what grid_view_CellClick checks before offering to delete.
                grid_view.Rows(rowno).Cells("btn_dlt").Value = "X"
                grid_view.Rows(rowno).Cells("grid_itemid").Value = dt(i)("item_id")

                ' The transaction id stored here is the key that the delete handler passes to
                ' DeleteTransData.
                grid_view.Rows(rowno).Cells("tid").Value = dt(i)("t_id")
            Next
        End If
    End Sub

    Private Sub Label12_Click(sender As Object, e As EventArgs) Handles Label12.Click

    End Sub

    Private Sub Label11_Click(sender As Object, e As EventArgs) Handles Label11.Click

    End Sub

    Private Sub txt_mrp_TextChanged(sender As Object, e As EventArgs) Handles txt_mrp.TextChanged

    End Sub

    Private Sub grid_view_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_view.CellContentClick

    End Sub

    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Panel1.Paint

    End Sub

    Private Sub grid_view_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_view.CellClick

        ' Only a click on a cell whose value is exactly "X" counts, and header clicks (row index
        ' -1) are ignored.
        If e.RowIndex >= 0 AndAlso grid_view.CurrentCell IsNot Nothing AndAlso "X".Equals(grid_view.CurrentCell.Value) Then

            ' With a Yes/No box, anything other than No means Yes, so only Yes goes on to delete.
            If MsgBox("Are you sure you want to delete this item?", MsgBoxStyle.YesNo) <> MsgBoxResult.No Then
                Dim tobj As New class_trans
                ' Val turns an empty or non-numeric tid cell into 0. After a successful delete the
                ' grid is reloaded.
                If tobj.DeleteTransData(Val(grid_view.CurrentRow.Cells("tid").Value)) = False Then
                    MsgBox("Error in Deletion....")
                    Exit Sub
                Else
                    MsgBox("Deleted...")
                    ListItems()
                End If
            End If
        End If

    End Sub

    Private Sub txt_rt_TextChanged(sender As Object, e As EventArgs) Handles txt_rt.TextChanged
        GetAmnt()
    End Sub

    Private Sub txt_rt_KeyUp(sender As Object, e As KeyEventArgs) Handles txt_rt.KeyUp
        GetAmnt()
    End Sub

    Private Sub txt_dt_opening_TextChanged(sender As Object, e As EventArgs) Handles txt_dt_opening.TextChanged

    End Sub

    Private Sub txt_item_Leave(sender As Object, e As EventArgs) Handles txt_item.Leave

    End Sub
End Class
