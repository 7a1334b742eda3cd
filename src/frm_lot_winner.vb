''' <summary>
''' Records lot-draw winners for a chit group, and lists or removes earlier draws. On load, two chit
''' combos, a month combo and a year combo are filled. Picking a chit in the first combo loads its
''' total amount and a winner list. Picking a winner fills the member details and computes dividend,
''' admin charge and prize from the chit's percentages. Saving goes through class_dm and reloads the
''' winner list, while the second chit combo drives a grid of saved draws whose "X" cells delete an
''' entry.
''' </summary>
Public Class frm_lot_winner
    Private Sub frm_lot_winner_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim xDm As New class_dm

        Dim dt As DataTable
        ' An empty filter fetches all chit setups, and this single table is then bound to both
        ' chit combos.
        dt = xDm.GetChitSetup("")

        CreateCombo(dt, cmb_chit, "chit_id", "chit_name", "0")
        ' Shows the draw date as day-month-year, for example 05-03-2024.
        txt_dt.Format = DateTimePickerFormat.Custom
        txt_dt.CustomFormat = "dd-MM-yyyy"

        CreateCombo(dt, cmb_chit2, "chit_id", "chit_name", "0")
        CreateCombo(Months(), cmb_month, "id", "month", "0")
        CreateCombo(GetYear(0, 0), cmb_year, "id", "yr", "0")

    End Sub

    Private Sub cmb_winner_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_winner.SelectedIndexChanged

    End Sub

    Private Sub cmb_winner_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmb_winner.SelectedValueChanged
        ' Index 0 is treated as the placeholder entry, so only a real winner choice goes on. A
        ' winner picked without a chit is pushed back to the "0" value.
        If cmb_winner.SelectedIndex > 0 Then
            If cmb_chit.SelectedIndex = 0 Then
                MsgBox("please select the GD.")
                cmb_winner.SelectedValue = "0"
                Return


            End If
            FillForm()
        End If
    End Sub

    Private Sub FillForm()

        Dim xDM As New class_dm

        Dim dt As DataTable


        ' The winner's member number goes into two filter fragments, one per member-number column.
        ' Single quotes are doubled so the value stays inside the SQL string literal.
        dt = xDM.GetChitDrawMembers(cmb_chit.SelectedValue, " and cd.chit_member_no='" & Replace(CStr(cmb_winner.SelectedValue), "'", "''") & "'", " and cd.chit_memb_no='" & Replace(CStr(cmb_winner.SelectedValue), "'", "''") & "'")
        ' With no matching member row, every field keeps whatever it showed before.
        If dt.Rows.Count > 0 Then
            txt_memb_no.Text = dt(0)("memb_no")
            txt_empcode.Text = dt(0)("emp_code")
            txt_ent_id.Text = dt(0)("ent_id")


            Dim dtMulti As DataTable
            ' The chit setup is read again here to get the percentages used below.
            dtMulti = xDM.GetChitSetup(" and chit_id=" & Val(cmb_chit.SelectedValue))
            Dim lot_deduct As Object
            Dim admin_charge As Object

            lot_deduct = dtMulti(0)("lot_deductn")
            admin_charge = dtMulti(0)("admin_charge")
            ' Both amounts are percentages of total_amnt. For a 100000 chit with lot_deductn 5 and
            ' admin_charge 2, this gives a dividend of 5000 and an admin amount of 2000.
            txt_dividend_amnt.Text = Math.Round(Math.Round((dtMulti(0)("total_amnt") * (lot_deduct / 100)), 0), 0)
            txt_admin_amnt.Text = Math.Round((dtMulti(0)("total_amnt") * (admin_charge / 100)), 0)
            txt_lot_deduct.Text = Math.Round(lot_deduct, 0)
            txt_admin_charge.Text = Math.Round(admin_charge, 0)

            Dim AddTotal As Object
            Dim subTotal As Double
            AddTotal = lot_deduct + admin_charge
            ' The prize is the total minus both percentages combined. In the example, AddTotal is
            ' 7, so the prize is 100000 - 7000 = 93000.
            subTotal = Val(dtMulti(0)("total_amnt")) - Val((dtMulti(0)("total_amnt") * Val(((AddTotal) / 100))))
            txt_prize_mny.Text = subTotal

            ' The deduction is taken back from the prize text, giving 7000 in the example.
            txt_tot_deduction.Text = dtMulti(0)("total_amnt") - Val(txt_prize_mny.Text)

            txt_chit_memb_id.Text = dt(0)("chit_memb_id")
        End If

    End Sub

    Private Sub cmb_chit_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_chit.SelectedIndexChanged

    End Sub

    Private Sub cmb_chit_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmb_chit.SelectedValueChanged

        comboWinner()
    End Sub
    Private Sub comboWinner()

        ' Index 0 is the placeholder, so nothing is loaded until a real chit is chosen.
        If cmb_chit.SelectedIndex > 0 Then
            Dim xDm As New class_dm
            Dim dt As DataTable
            dt = xDm.GetChitSetup(" and chit_id=" & Val(cmb_chit.SelectedValue))
            If dt.Rows.Count > 0 Then
                txt_chit_amnt.Text = dt(0)("total_amnt")
            Else
                MsgBox("There is no  winner in this GD.")
            End If
            ' The winner combo is rebuilt from draw members limited by " and lot_id<1", using
            ' chit_memb_no as the value and ent_name as the text.
            CreateCombo(xDm.GetChitDrawMembers(cmb_chit.SelectedValue, "", " and lot_id<1"), cmb_winner, "chit_memb_no", "ent_name", "0")
        End If
    End Sub
    Private Sub Save()
        Dim msg As String
        msg = ""

        ' Missing selections are gathered into one message, so the user sees every problem at
        ' once.
        If cmb_chit.SelectedValue = "0" Then
            msg = "Please select the GD" & vbNewLine
        End If

        If cmb_winner.SelectedValue = "0" Then
            msg &= "Please select the winner" & vbNewLine
        End If

        If msg <> "" Then
            MsgBox(msg)
            Return
        End If

        Dim xdm As New class_dm
        xdm.dm_date = txt_dt.Value
        ' dm_type and dm_status are fixed codes that are passed straight to class_dm.
        xdm.dm_type = 20
        xdm.dm_status = 11

        Dim result As Boolean
        result = xdm.SaveLotDrawDetails()
        If Not result Then
            MsgBox("Error")
            Return
        End If
        MsgBox("Success")
        ' Reloading the winner list makes it reflect the saved draw.
        comboWinner()


    End Sub
    Private Sub butn_delete_Click(sender As Object, e As EventArgs) Handles btn_save.Click

        Save()
        ' Clear runs even when Save stops on validation or on an error.
        Clear()
    End Sub

    Private Sub FillGrid()
        Dim xd As New class_dm
        Dim dt As DataTable
        dt = xd.GetLotDrawDetails(" and ld.chit_id=" & Val(cmb_chit2.SelectedValue))
        ' The grid is emptied first, so each reload shows only the chosen chit's draws.
        grid_view.Rows.Clear()

        For i = 0 To dt.Rows.Count - 1
            Dim indx As Integer
            indx = grid_view.Rows.Add()
            grid_view.Rows.Item(indx).Cells("membno").Value = dt(i)("chit_member_no")
            grid_view.Rows.Item(indx).Cells("entid").Value = dt(i)("ent_id")
            grid_view.Rows.Item(indx).Cells("membname").Value = dt(i)("ent_name")

            grid_view.Rows.Item(indx).Cells("dmid").Value = dt(i)("dm_id")

            grid_view.Rows.Item(indx).Cells("prize_amnt").Value = dt(i)("prize_mny")

            ' The "X" text marks the delete cell that grid_view_CellClick looks for.
            grid_view.Rows.Item(indx).Cells("btn_delete").Value = "X"


        Next
    End Sub
    Private Sub grid_view_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_view.CellContentClick

    End Sub

    Private Sub cmb_chit2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_chit2.SelectedIndexChanged

    End Sub

    Private Sub cmb_chit2_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmb_chit2.SelectedValueChanged
        If cmb_chit2.SelectedIndex > 0 Then
            FillGrid()
        End If
    End Sub

    Private Sub grid_view_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_view.CellClick
        ' Header clicks (index -1) and any cell not holding "X" are ignored.
        If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 AndAlso "X".Equals(grid_view.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) Then
            If MsgBox("Are you sure you want to delete this item?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Return
            End If
            Dim xdm As New class_dm
            ' The draw id, entity id, chit and member number are read from the current row and
            ' passed to DeleteLotEntry.
            If Not xdm.DeleteLotEntry(Val(grid_view.CurrentRow.Cells("dmid").Value), grid_view.CurrentRow.Cells("entid").Value, cmb_chit2.SelectedValue, Val(grid_view.CurrentRow.Cells("membno").Value)) Then
                MsgBox("Error in Deletion....")
                Return
            End If
            MsgBox("Deleted...")
            FillGrid()
            ' Both views are refreshed, so the grid and the winner combo match the stored state.
            comboWinner()
        End If
    End Sub
    Private Sub Clear()

        txt_empcode.Text = ""
        txt_memb_no.Text = ""
        txt_lot_deduct.Text = ""
        txt_prize_mny.Text = ""
        txt_admin_charge.Text = ""
        txt_tot_deduction.Text = ""
        ' Resetting the winner to "0" selects the placeholder again.
        cmb_winner.SelectedValue = "0"
    End Sub
    Private Sub btn_edit_Click(sender As Object, e As EventArgs) Handles btn_edit.Click
        Me.Close()
    End Sub

    Private Sub Panel2_Paint(sender As Object, e As PaintEventArgs) Handles Panel2.Paint

    End Sub

    Private Sub cmb_year_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_year.SelectedIndexChanged

    End Sub

    Private Sub cmb_year_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmb_year.SelectedValueChanged

    End Sub

    Private Sub txt_divident_amnt_TextChanged(sender As Object, e As EventArgs) Handles txt_dividend_amnt.TextChanged

    End Sub

    Private Sub txt_divident_amnt_KeyUp(sender As Object, e As KeyEventArgs) Handles txt_dividend_amnt.KeyUp
        refillAmt()
    End Sub
    Private Sub refillAmt()
        ' Hand edits to the dividend or admin amount are recomputed here. For example, 2000 + 4500
        ' gives a deduction of 6500, and a 100000 chit then leaves a prize of 93500.
        txt_tot_deduction.Text = Val(txt_admin_amnt.Text) + Val(txt_dividend_amnt.Text)
        txt_prize_mny.Text = Val(txt_chit_amnt.Text) - Val(txt_tot_deduction.Text)
    End Sub

    Private Sub txt_admin_amnt_TextChanged(sender As Object, e As EventArgs) Handles txt_admin_amnt.TextChanged

    End Sub

    Private Sub txt_admin_amnt_KeyUp(sender As Object, e As KeyEventArgs) Handles txt_admin_amnt.KeyUp
        refillAmt()
    End Sub
End Class
