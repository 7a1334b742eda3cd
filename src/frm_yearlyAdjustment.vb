''' <summary>
''' Lists loan interest amounts for a chosen financial year and account, then posts them as ledger
''' entries in one of two modes set by t_type. In mode 1001 it collects unpaid interest and posts a
''' closing entry; in mode 1002 it collects the amounts for the opening entry and posts their
''' reversal. Load fills the year and account combos. Picking an account copies its code into
''' txt_acc_code, which both fill methods and both save methods read to derive their accounts. The
''' grid is the only hand-off from listing to saving, and each save runs all rows in one transaction
''' that the first failing row rolls back.
''' </summary>
Public Class frm_yearlyAdjustment
    Dim acc_code As Integer
    Dim dt As DateTime
    Dim [type] As String


    Private Sub frm_yearlyAdjustment_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        Call createFinYearCombo(cmb_dt, t_type, 2)

        Call CreateAccCombo()

    End Sub
    ''' <summary>
    ''' Picks the code passed to GetAccCodes from the mode: 61001 for 1001, 21001 for 1002, and 0
    ''' for any other t_type. These match the prefixes cmb_acc_SelectedValueChanged dispatches on.
    ''' </summary>
    Private Sub CreateAccCombo()
        Dim oDo As New class_accounts
        Dim accno As Integer = 0

        If t_type = 1001 Then
            accno = 61001

        ElseIf t_type = 1002 Then
            accno = 21001

        End If

        Call CreateCombo(oDo.GetAccCodes(accno), cmb_acc, "acc_code", "acc_name", "0")

    End Sub
    Private Sub FillGridForLoanInterest()
        Dim odo As New class_accounts
        ' Index 0 of the year combo counts as no year chosen, so the grid keeps whatever rows it
        ' already had.
        If cmb_dt.SelectedIndex = 0 Then
            Exit Sub
        End If
        grid_item.Rows.Clear()

        Dim dt As Object = cmb_dt.SelectedValue


        ' Derives a second account code by subtracting 50000000, so 61001005 gives 11001005.
        ' SaveCLEntry uses the same offset for its debit account.
        Dim amt As Double = Val(txt_acc_code.Text) - 50000000
        Dim dt_table As DataTable = odo.GetUnpaidLoanInterest(dt, amt, CInt(txt_acc_code.Text))
        Dim tot As Double = 0


        ' Each row stores bill_id as tid and loan_id as sub_id, and the amounts are summed into
        ' txt_tot. An empty result leaves an empty grid and a total of 0.
        For i = 0 To dt_table.Rows.Count - 1
            Dim k As Integer = grid_item.Rows.Add
            grid_item.Rows(k).Cells("sl").Value = (i + 1)
            grid_item.Rows(k).Cells("tid").Value = dt_table(i).Item("bill_id")
            grid_item.Rows(k).Cells("ent_id").Value = dt_table(i).Item("ent_id")
            grid_item.Rows(k).Cells("ent_name").Value = dt_table(i).Item("ent_name")
            grid_item.Rows(k).Cells("sub_id").Value = dt_table(i).Item("loan_id")
            grid_item.Rows(k).Cells("amount").Value = dt_table(i).Item("amount")
            tot += dt_table(i).Item("amount")

        Next
        txt_tot.Text = tot
    End Sub

    Private Sub FillGridForLoanInterestReceivables()
        Dim oDo As New class_accounts
        If cmb_dt.SelectedIndex = 0 Then
            Exit Sub
        End If
        grid_item.Rows.Clear()

        Dim dt As Object = cmb_dt.SelectedValue
        Dim dt_table As DataTable

        dt_table = oDo.GetDataForOpeningEntry(dt, CInt(txt_acc_code.Text))
        Dim tot As Double = 0
        ' Unlike the interest listing, this one fills no serial number column. Here tid holds
        ' cl_id, which SaveOBEntry passes to SaveOpeningEntryForOL.
        For i = 0 To dt_table.Rows.Count - 1
            Dim k As Integer = grid_item.Rows.Add
            grid_item.Rows(k).Cells("tid").Value = dt_table(i).Item("cl_id")
            grid_item.Rows(k).Cells("ent_id").Value = dt_table(i).Item("sub_code")
            grid_item.Rows(k).Cells("ent_name").Value = dt_table(i).Item("ent_name")
            grid_item.Rows(k).Cells("sub_id").Value = dt_table(i).Item("sub_id")
            grid_item.Rows(k).Cells("amount").Value = dt_table(i).Item("amount")
            tot += dt_table(i).Item("amount")

        Next
        txt_tot.Text = tot
    End Sub

    Private Sub cmb_dt_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_dt.SelectedIndexChanged
        ' Refilling needs both an account and a year. Here the fill method is chosen by t_type,
        ' whereas cmb_acc_SelectedValueChanged chooses it by the account code.
        If cmb_acc.SelectedIndex = 0 Then
            Exit Sub
        End If
        If t_type = 1002 Then

            Call FillGridForLoanInterestReceivables()
        ElseIf t_type = 1001 Then
            Call FillGridForLoanInterest()

        End If
    End Sub

    Private Sub btn_save_Click(sender As Object, e As EventArgs) Handles btn_save.Click

        If grid_item.Rows.Count = 0 Then
            Exit Sub

        End If

        ' Any t_type other than 1001 or 1002 saves nothing.
        If t_type = 1001 Then
            Call SaveCLEntry()

        ElseIf t_type = 1002 Then
            Call SaveOBEntry()
        End If
    End Sub
    Private Sub SaveCLEntry()
        Dim oDo As New class_accounts

        oDo.t_date = cmb_dt.SelectedValue
        ' The closing entry is a year closing (1001); 1002 marks the opening reversal.
        oDo.t_type = 1001
        oDb.transbegin()

        oDo.description = "Closing balance of un collected loan interest"

        ' For account 61001005 the debit is 11001005 and the credit is 21001005.
        Dim dr_acc As Double = Val(txt_acc_code.Text) - 50000000
        Dim cr_acc As Double = Val(txt_acc_code.Text) - 40000000
        For i = 0 To grid_item.Rows.Count - 1
            oDo.t_id = -1
            Dim m_id As Object = grid_item.Rows(i).Cells("ent_id").Value
            Dim sub_id As Object = grid_item.Rows(i).Cells("sub_id").Value
            Dim amount As Object = grid_item.Rows(i).Cells("amount").Value
            Dim tid As Object = grid_item.Rows(i).Cells("tid").Value

            ' Each row adds two trans lines of the same amount, credit before debit, plus one
            ' detail row linking both accounts for the member, and is saved before the next row.
            oDo.arrayTrans.Rows.Add(cr_acc, m_id, sub_id, 1, amount, 1)

            oDo.arrayTrans.Rows.Add(dr_acc, m_id, sub_id, 0, amount, 2)

            oDo.arrayTransDetails.Rows.Add(cr_acc, m_id, dr_acc, m_id, sub_id, amount, 1)

            If Not oDo.SaveClosingEntryForLoanInterest(cr_acc, m_id, sub_id, amount) Then
                ' The first failing row rolls back every row saved so far and leaves the grid
                ' filled, so the save can be retried.
                oDb.transrollback()

                MsgBox("Somthing went wrong")
                Exit Sub
            End If


        Next
        oDb.transcommit()
        MsgBox("Success")

        ' Clearing the grid after commit makes a second click exit early instead of posting the
        ' same rows again.
        grid_item.Rows.Clear()
    End Sub
    Private Sub SaveOBEntry()
        Dim oDo As New class_accounts

        oDo.t_date = cmb_dt.SelectedValue
        oDo.t_type = 1002
        oDb.transbegin()

        oDo.description = "Closing balance of un collected loan interest reversed"

        ' The sides swap against SaveCLEntry: for 21001005 the debit is 21001005 and the credit is
        ' 11001005, the pair the closing entry posted the other way round.
        Dim dr_acc As Double = Val(txt_acc_code.Text)
        Dim cr_acc As Double = dr_acc - 10000000
        For i = 0 To grid_item.Rows.Count - 1
            oDo.t_id = -1
            Dim m_id As Object = grid_item.Rows(i).Cells("ent_id").Value
            Dim sub_id As Object = grid_item.Rows(i).Cells("sub_id").Value
            Dim amount As Object = grid_item.Rows(i).Cells("amount").Value
            Dim tid As Object = grid_item.Rows(i).Cells("tid").Value

            oDo.arrayTrans.Rows.Add(cr_acc, m_id, sub_id, 1, amount, 1)

            oDo.arrayTrans.Rows.Add(dr_acc, m_id, sub_id, 0, amount, 2)

            oDo.arrayTransDetails.Rows.Add(cr_acc, m_id, dr_acc, m_id, sub_id, amount, 1)

            ' Unlike the closing save, this call is keyed only by the row's tid, the cl_id from
            ' the receivables listing.
            If Not oDo.SaveOpeningEntryForOL(CLng(tid)) Then
                oDb.transrollback()

                MsgBox("Somthing went wrong")
                Exit Sub
            End If


        Next
        oDb.transcommit()
        MsgBox("Success")

        grid_item.Rows.Clear()
    End Sub

    Private Sub cmb_acc_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_acc.SelectedIndexChanged

    End Sub

    Private Sub cmb_acc_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmb_acc.SelectedValueChanged
        If cmb_acc.SelectedIndex = 0 Then
            Exit Sub
        End If
        ' The code must be in txt_acc_code before the dispatch, because both fill methods read it.
        ' For 21001005, 21001005 \ 1000 gives 21001.
        txt_acc_code.Text = cmb_acc.SelectedValue

        ' Each loan type's receivable (21001...) uses the receivables listing and its interest
        ' (61001...) the interest listing. Any other code leaves the grid unchanged.
        If txt_acc_code.Text \ 1000 = 21001 Then

            Call FillGridForLoanInterestReceivables()

        ElseIf txt_acc_code.Text \ 1000 = 61001 Then
            Call FillGridForLoanInterest()

        End If
    End Sub
End Class
