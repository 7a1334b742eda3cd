''' <summary>
''' Builds one journal entry from debit and credit lines entered in a grid and saves it as a single
''' transaction. The load handler fills the account and payee combos, and the radio handlers refill
''' the payee list. The add button checks the input, appends a debit or credit row and refreshes the
''' totals. The class-level counters track how many rows of each side the grid holds: adding and
''' deleting keep them in step, and a successful save resets them. Saving reads the grid twice,
''' first to pair debits with credits and then to write one posting per row, and it commits or rolls
''' back the database transaction according to the save result.
''' </summary>
Public Class Ob_setup_others

    ''' <summary>
    ''' Number of debit rows now in the grid. Paired with cr_count, it enforces the rule that only
    ''' one side may have more than one row.
    ''' </summary>
    Dim dr_count = 0
    Dim cr_count = 0
    ''' <summary>
    ''' Both lookups pass an empty filter, so the payee combo starts with every entity until a
    ''' member/other radio changes.
    ''' </summary>
    Private Sub journal_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim oAcc As New class_accounts
        Dim oEnt As New class_entity
        Dim dt As DataTable
        Dim dt_ent As DataTable

        dt = oAcc.GetAccHeads("")
        dt_ent = oEnt.GetEntities("")

        CreateCombo(dt, cmb_acc, "acc_code", "acc_name", "0")
        CreateCombo(dt_ent, cmb_payee, "ent_id", "ent_name", "0")

        dt1.Format = DateTimePickerFormat.Custom
        ' Day-month-year, the same pattern that save_journal uses to compare the chosen date.
        dt1.CustomFormat = "dd-MM-yyyy"

    End Sub

    Private Sub rad_memb_CheckedChanged(sender As Object, e As EventArgs) Handles rad_memb.CheckedChanged
        CreateEntCombo()
    End Sub

    ''' <summary>
    ''' Picks members or non-members from rad_memb and rebuilds the payee combo. Switching radios
    ''' fires both handlers, so the list is rebuilt for each button whose Checked value changes.
    ''' </summary>
    Private Sub CreateEntCombo()
        Dim dt2 As New DataTable
        Dim oEnt As New class_entity
        If rad_memb.Checked = True Then
            dt2 = oEnt.GetEntities_Members("")
        Else
            dt2 = oEnt.GetEntities_NON_Members("")
        End If
        CreateCombo(dt2, cmb_payee, "ent_id", "ent_name", "0")
    End Sub

    Private Sub rad_oth_CheckedChanged(sender As Object, e As EventArgs) Handles rad_oth.CheckedChanged
        CreateEntCombo()
    End Sub

    Private Sub btn_add_Click(sender As Object, e As EventArgs) Handles btn_add.Click
        Dim ent_name As String
        Dim ent_id As String
        Dim sub_id As Integer

        ' Index 0 counts as no account chosen.
        If cmb_acc.SelectedIndex = 0 Then
            MsgBox("Select Account Code")
            Exit Sub
        End If
        ' IsNumeric rejects empty text, but zero and negative amounts pass.
        If Not IsNumeric(txt_amt.Text) Then
            MsgBox("Enter Amount")
            Exit Sub
        End If


        ent_name = ""
        ent_id = "0"
        sub_id = 0

        ' The payee is optional. Without one, the row keeps ent_id "0" and an empty name.
        If cmb_payee.SelectedIndex > 0 Then
            ent_name = cmb_payee.Text

            ent_id = cmb_payee.SelectedValue
        End If

        ' The typed sub id goes with the line; without one it stays 0.
        If txt_sub_id.Text <> "" Then
            ' Val reads only the leading digits, so "12ab" gives 12 and "ab" gives 0.
            sub_id = Val(txt_sub_id.Text)
        End If


        ' The row is added before its side is known. It is removed again below if neither Debit
        ' nor Credit is checked.
        Dim index = Me.grid_items.Rows.Add()

        ' The serial is the row count just after adding, so it is the row's 1-based position when
        ' added. Existing rows are not renumbered after a delete.
        grid_items.Rows(index).Cells("sl").Value = grid_items.Rows.Count
        grid_items.Rows(index).Cells("acc_code").Value = cmb_acc.SelectedValue
        grid_items.Rows(index).Cells("acc_name").Value = cmb_acc.Text
        grid_items.Rows(index).Cells("ent_id").Value = ent_id
        grid_items.Rows(index).Cells("ent_name").Value = ent_name
        grid_items.Rows(index).Cells("sub_id").Value = sub_id
        grid_items.Rows(index).Cells("del").Value = "X"

        Dim i = grid_items.Rows.Count
        If (i <> 0) Then
            If rad_credit.Checked = True Then
                grid_items.Rows(index).Cells("cr_amt").Value = txt_amt.Text
                ' Increment credit counter
                cr_count += 1

            ElseIf rad_debit.Checked = True Then
                grid_items.Rows(index).Cells("dr_amt").Value = txt_amt.Text
                ' Increment debit counter
                dr_count += 1
            Else
                MsgBox("Select Debit or Credit")
                grid_items.Rows.RemoveAt(index)
            End If
            ' The check rejects a row only when both sides would exceed one. For example, with two
            ' debits and one credit, adding a second credit makes cr_count 2 and dr_count 2, so
            ' that row is removed and its counter is taken back.
            If dr_count > 1 And cr_count > 1 Then
                MsgBox("If there are are more than one debit,there should be only one credit entry. And vice versa")

                ' An unset cell compares equal to "" in VB, so an empty debit cell marks the new
                ' row as a credit.
                If grid_items.Rows(index).Cells("dr_amt").Value = "" Then
                    cr_count -= 1
                Else
                    dr_count -= 1
                End If
                grid_items.Rows.RemoveAt(grid_items.Rows(index).Index)

            End If

            Getgridtotal()
        End If
    End Sub
    ''' <summary>
    ''' Unset cells compare equal to "" and are skipped. The other cells are converted from their
    ''' text to Double. For example, debits 100 and 50 with a credit of 150 give totals of 150 and
    ''' 150.
    ''' </summary>
    Private Sub Getgridtotal()
        If grid_items.Rows.Count <> 0 Then
            Dim dr_tot As Double = 0
            Dim cr_tot As Double = 0
            For i = 0 To grid_items.Rows.Count - 1
                If grid_items.Rows(i).Cells("dr_amt").Value <> "" Then
                    dr_tot = dr_tot + grid_items.Rows(i).Cells("dr_amt").Value
                End If
                If grid_items.Rows(i).Cells("cr_amt").Value <> "" Then
                    cr_tot = cr_tot + grid_items.Rows(i).Cells("cr_amt").Value
                End If
            Next

            txt_dr_tot.Text = dr_tot
            txt_cr_tot.Text = cr_tot


        End If
    End Sub

    Private Sub btn_save_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        save_journal()
    End Sub

    Private Sub save_journal()
        If grid_items.Rows.Count <> 0 Then
            Dim dr_id = 0
            Dim cr_id = 0
            Dim dr_ent = ""
            Dim cr_ent = ""


            Dim oTrans As New class_trans
            ' The transaction is opened before the entry is built, and both outcomes of TransSave
            ' below close it.
            oDb.transbegin()

            ' An entry dated on this one fixed day is saved as an opening balance with a fixed
            ' description, and the typed description is ignored.
            If Format(dt1.Value, "dd-MM-yyyy") = "01-04-2025" Then
                oTrans.t_type = ENUM_TRANSACTION.OPENING_BALANCE
                oTrans.description = "Opening Balnace"
            Else
                oTrans.t_type = ENUM_TRANSACTION.JOURNAL
                oTrans.description = txt_descri.Text
            End If
            oTrans.t_date = dt1.Value
            Dim c_dr = 0
            Dim c_cr = 0

            Dim sub_id_dr = 0
            Dim sub_id_cr = 0


            oTrans.t_id = -1
            Dim amt As Double


            ' Clearing both tables ensures that only this entry's rows are saved.
            oTrans.arrayTransDetails.Rows.Clear()
            oTrans.arrayTrans.Rows.Clear()

            ' The first pass counts rows on each side and keeps the account, entity and sub id of
            ' the last row per side. When a side has one row, these are its values and act as the
            ' counterpart during pairing. An empty amount cell is not greater than 0, so it is
            ' skipped.
            For i = 0 To grid_items.Rows.Count - 1
                If grid_items.Rows(i).Cells("dr_amt").Value > 0 Then
                    c_dr = c_dr + 1

                    dr_id = grid_items.Rows(i).Cells("acc_code").Value
                    dr_ent = grid_items.Rows(i).Cells("ent_id").Value
                    sub_id_dr = grid_items.Rows(i).Cells("sub_id").Value

                ElseIf grid_items.Rows(i).Cells("cr_amt").Value > 0 Then
                    c_cr = c_cr + 1

                    cr_id = grid_items.Rows(i).Cells("acc_code").Value
                    cr_ent = grid_items.Rows(i).Cells("ent_id").Value
                    sub_id_cr = grid_items.Rows(i).Cells("sub_id").Value
                End If
            Next

            amt = 0

            ' With one debit and one credit, a single detail line pairs them, using the debit
            ' amount.
            If c_dr = 1 And c_cr = 1 Then
                dr_id = 0
                dr_ent = ""

                sub_id_dr = 0
                For i = 0 To grid_items.Rows.Count - 1


                    If grid_items.Rows(i).Cells("dr_amt").Value > 0 Then
                        dr_id = grid_items.Rows(i).Cells("acc_code").Value
                        dr_ent = grid_items.Rows(i).Cells("ent_id").Value
                        sub_id_dr = grid_items.Rows(i).Cells("sub_id").Value

                        Dim sub_id As Integer = 0
                        ' The debit row's sub id wins when it is positive. Otherwise the credit's
                        ' sub id is used.
                        If sub_id_dr > 0 Then
                            sub_id = sub_id_dr
                        Else
                            sub_id = sub_id_cr
                        End If

                        amt = grid_items.Rows(i).Cells("dr_amt").Value
                        oTrans.arrayTransDetails.Rows.Add(dr_id, dr_ent, cr_id, cr_ent, sub_id, amt, i + 1)
                    End If


                Next

            ElseIf c_cr = 1 Then
                ' With one credit and several debits, each debit row becomes a detail line against
                ' the single credit. For example, debits of 60 and 40 against a credit of 100 give
                ' two details, 60 and 40.
                dr_id = 0
                dr_ent = ""
                sub_id_dr = 0
                For i = 0 To grid_items.Rows.Count - 1


                    If grid_items.Rows(i).Cells("dr_amt").Value > 0 Then
                        dr_id = grid_items.Rows(i).Cells("acc_code").Value
                        dr_ent = grid_items.Rows(i).Cells("ent_id").Value
                        sub_id_dr = grid_items.Rows(i).Cells("sub_id").Value

                        Dim sub_id As Integer = 0
                        If sub_id_dr > 0 Then
                            sub_id = sub_id_dr
                        Else
                            sub_id = sub_id_cr
                        End If

                        amt = grid_items.Rows(i).Cells("dr_amt").Value
                        oTrans.arrayTransDetails.Rows.Add(dr_id, dr_ent, cr_id, cr_ent, sub_id, amt, i + 1)
                    End If

                Next
            ElseIf c_dr = 1 Then
                ' With one debit and several credits, each credit row is paired against the single
                ' debit and keeps its own sub id. If neither side has exactly one row, no detail
                ' lines are written.
                cr_id = 0
                cr_ent = ""
                sub_id_cr = 0
                For i = 0 To grid_items.Rows.Count - 1


                    If grid_items.Rows(i).Cells("cr_amt").Value > 0 Then
                        cr_id = grid_items.Rows(i).Cells("acc_code").Value
                        cr_ent = grid_items.Rows(i).Cells("ent_id").Value
                        sub_id_cr = grid_items.Rows(i).Cells("sub_id").Value
                        amt = grid_items.Rows(i).Cells("cr_amt").Value
                        oTrans.arrayTransDetails.Rows.Add(dr_id, dr_ent, cr_id, cr_ent, sub_id_cr, amt, i + 1)
                    End If

                Next


            End If

            ' The second pass writes one posting per grid row: flag 1 for debit, 0 for credit, and
            ' the row's 1-based position last.
            For i = 0 To grid_items.Rows.Count - 1
                Dim sub_id = grid_items.Rows(i).Cells("sub_id").Value
                Dim acc_code = grid_items.Rows(i).Cells("acc_code").Value
                Dim ent_id = grid_items.Rows(i).Cells("ent_id").Value

                If grid_items.Rows(i).Cells("dr_amt").Value > 0 Then
                    amt = grid_items.Rows(i).Cells("dr_amt").Value
                    oTrans.arrayTrans.Rows.Add(acc_code, ent_id, sub_id, 1, amt, i + 1)

                ElseIf grid_items.Rows(i).Cells("cr_amt").Value > 0 Then
                    amt = grid_items.Rows(i).Cells("cr_amt").Value
                    oTrans.arrayTrans.Rows.Add(acc_code, ent_id, sub_id, 0, amt, i + 1)

                End If

            Next

            ' On failure the grid is left intact so the entry can be saved again. On success the
            ' grid, counters and inputs are cleared for the next entry.
            If oTrans.TransSave = False Then
                oDb.transrollback()
                MsgBox("Error")
                Exit Sub
            Else
                oDb.transcommit()

                MsgBox("Success")
                grid_items.Rows.Clear()
                ' The next entry starts its debit and credit counts afresh.
                dr_count = 0
                cr_count = 0

                txt_amt.Text = ""
                txt_cr_tot.Text = ""
                txt_descri.Text = ""
                txt_dr_tot.Text = ""
                txt_sub_id.Text = ""

            End If
        End If

    End Sub
    ''' <summary>
    ''' Saves each grid row as its own opening-balance transaction, balanced against the fixed
    ''' account code 40001003. All rows share one database transaction, so the first failure rolls
    ''' back every row saved so far.
    ''' </summary>
    Private Sub save()
        Dim amt As Object
        Dim sub_id As Object

        If grid_items.Rows.Count <> 0 Then

            Dim oTrans As New class_trans
            oDb.transbegin()
            oTrans.t_type = ENUM_TRANSACTION.OPENING_BALANCE
            oTrans.t_date = "2025-04-01"
            oTrans.description = "Openig balance"


            ' Both tables are cleared on each pass, so each TransSave call carries only the
            ' current row and its counter-posting.
            For i As Integer = 0 To grid_items.Rows.Count - 1
                oTrans.t_id = -1
                oTrans.arrayTransDetails.Rows.Clear()
                oTrans.arrayTrans.Rows.Clear()
                Dim acc_code = grid_items.Rows(i).Cells("acc_code").Value
                Dim ent_id = grid_items.Rows(i).Cells("ent_id").Value

                sub_id = grid_items.Rows(i).Cells("sub_id").Value
                ' Reads an "amt" column rather than the separate debit and credit columns that the
                ' add button fills.
                amt = grid_items.Rows(i).Cells("amt").Value

                ' The side is taken from the radio button for every row, not from the row's own
                ' amount.
                If rad_debit.Checked = True Then
                    oTrans.arrayTrans.Rows.Add(acc_code, ent_id, sub_id, 1, amt, 1)
                    oTrans.arrayTrans.Rows.Add(40001003, "0", "0", 0, amt, 2)
                    oTrans.arrayTransDetails.Rows.Add(acc_code, ent_id, 40001003, "0", sub_id, amt, 1)
                Else
                    oTrans.arrayTrans.Rows.Add(40001003, "0", "0", 1, amt, 1)
                    oTrans.arrayTrans.Rows.Add(acc_code, ent_id, sub_id, 0, amt, 2)

                    ' The detail line mirrors the postings: the fixed account is the debit side
                    ' here and the grid row is the credit side.
                    oTrans.arrayTransDetails.Rows.Add(40001003, "0", acc_code, ent_id, sub_id, amt, 1)
                End If

                If oTrans.TransSave = False Then
                    oDb.transrollback()
                    MsgBox("Error")
                    Exit Sub

                End If
            Next

            oDb.transcommit()

            MsgBox("Saved")

        End If


    End Sub
    Private Sub FillGrid()
        Dim oTrans As New class_trans
        Dim dt3 As DataTable
        dt3 = oTrans.GetTransDetails("")


    End Sub

    Private Sub grid_items_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_items.CellContentClick

    End Sub

    Private Sub grid_items_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_items.CellClick
        ' Only a click on a data row's del column removes anything. Header clicks have a row index
        ' of -1.
        If e.RowIndex >= 0 AndAlso e.ColumnIndex = grid_items.Columns("del").Index Then
            If (grid_items.Rows(e.RowIndex).Cells("del").Value) = "X" Then
                ' The removed row's side is counted out again, as for a rejected row.
                If grid_items.Rows(e.RowIndex).Cells("dr_amt").Value = "" Then cr_count -= 1 Else dr_count -= 1
                Me.grid_items.Rows.RemoveAt(e.RowIndex)

            End If
        End If
        ' Runs after every cell click, so the totals are refreshed even when nothing was removed.
        Getgridtotal()
    End Sub
End Class
