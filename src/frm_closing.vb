''' <summary>
''' Closes the profit and loss accounts for the financial year picked in cmb_yr. fillGrid loads each
''' account's debit or credit for that year into grid_items, adds a closing stock row and leaves the
''' net result in txt_tot, where a positive value is a profit and a negative one a loss. Button2
''' posts from the grid and txt_tot, so the grid must be filled first, and changing the year empties
''' it. Inside one database transaction it saves a debit-side and a credit-side transaction against
''' the profit and loss account, links their ids to the year and sets acc_closed_upto, rolling back
''' and stopping at the first failure.
''' </summary>
Public Class frm_closing
    Private Sub frm_closing_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        createFinYearCombo(cmb_yr, 1001, 2)
    End Sub
    Private Sub fillGrid()
        grid_items.Rows.Clear()
        Dim l_acc = New class_accounts
        ' The period runs from one day after the same date a year earlier up to the selected date.
        Dim v_as_fin_dat As Date = cmb_yr.SelectedValue
        Dim v_closed_upto = DateAdd(DateInterval.Year, -1, v_as_fin_dat)
        v_closed_upto = DateAdd(DateInterval.Day, 1, v_closed_upto)


        Dim sock_value = l_acc.GetStockValue(v_closed_upto)

        Dim l_data = l_acc.GetProfitAndLossItemsForClosingEntry(v_closed_upto, v_as_fin_dat)
        ' Stock is valued on the day after the year ends, which gives the closing stock.
        Dim stock_value = l_acc.GetStockValue(DateAdd(DateInterval.Day, 1, v_as_fin_dat))
        If l_data.Rows.Count <> 0 Then
            ' Debits subtract and credits add, so debit 500, credit 800 and stock 200 give 500, a
            ' profit.
            Dim v_total = CDbl(0)
            For index = 0 To l_data.Rows.Count - 1
                Dim row_id = grid_items.Rows.Add
                grid_items.Rows(row_id).Cells("acc_code").Value = l_data(index)("acc_code")
                grid_items.Rows(row_id).Cells("acc_name").Value = l_data(index)("acc_name")
                grid_items.Rows(row_id).Cells("debit").Value = l_data(index)("debit")
                grid_items.Rows(row_id).Cells("credit").Value = l_data(index)("credit")
                If l_data(index)("debit") > 0 Then
                    v_total += l_data(index)("debit") * -1
                End If
                If l_data(index)("credit") > 0 Then
                    v_total += l_data(index)("credit")
                End If
            Next
            Dim s_acc = Val(a_code.SockAccount)
            ' Closing stock goes in the credit column, so Button2 posts it with the other credits.
            grid_items.Rows.Add(Val(a_code.SockAccount), "Closing Stock", 0, stock_value)
            v_total += stock_value
            txt_tot.Text = v_total
        End If

    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        fillGrid()
    End Sub
    Private Sub cmb_yr_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_yr.SelectedIndexChanged
        ' Another year's amounts are not the ones shown, so SHOW must be pressed again.
        grid_items.Rows.Clear()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' An empty grid means nothing was shown for the current year, so nothing is posted.
        If grid_items.Rows.Count = 0 Then
            Exit Sub
        End If
        ' Every later failure calls transrollback, so neither transaction nor the closing marks
        ' stay half saved.
        oDb.transbegin()

        Dim l_trans = New class_trans
        Dim v_fin_date As Date = cmb_yr.SelectedValue

        Dim l_acc As a_code = a_code.PandL
        l_trans.t_date = v_fin_date
        l_trans.t_type = 10000
        l_trans.t_status = 11
        l_trans.t_id = -1

        Dim s_trans_total = CDbl(0)
        ' Numbering starts at 2 because serial 1 is the balancing profit and loss row added after
        ' the loop.
        Dim sr_no = 2
        For index = 0 To grid_items.Rows.Count - 1
            If grid_items.Rows(index).Cells("debit").Value > 0 Then
                Dim acc_code = grid_items.Rows(index).Cells("acc_code").Value
                Dim amount = grid_items.Rows(index).Cells("debit").Value

                l_trans.arrayTrans.Rows.Add(acc_code, "0", 0, 0, amount, sr_no)
                l_trans.arrayTransDetails.Rows.Add(l_acc, "0", acc_code, "0", 0, amount, sr_no)

                s_trans_total += amount
                sr_no += 1
            End If
        Next
        ' Only a profit is carried here beside the debits. A loss is carried in the credit
        ' transaction instead.
        If Val(txt_tot.Text) > 0 Then
            l_trans.arrayTrans.Rows.Add(a_code.NetProfit, "0", 0, 0, Val(txt_tot.Text), sr_no)
            l_trans.arrayTransDetails.Rows.Add(l_acc, "0", a_code.NetProfit, "0", 0, Val(txt_tot.Text),
                            sr_no)
            s_trans_total += Val(txt_tot.Text)
        End If

        ' The balancing row holds the sum of all debit amounts and the profit, with its fourth
        ' value set to 1 where the rows above use 0.
        l_trans.arrayTrans.Rows.Add(l_acc, "0", 0, 1, s_trans_total, 1)
        Dim v_save = l_trans.TransSave
        If Not v_save Then
            oDb.transrollback()

            MsgBox("Error 1")
            Exit Sub
        End If
        ' The first id is kept for p_and_l_account. Resetting t_id and clearing both tables makes
        ' the second save start from the same empty state as the first.
        Dim v_t_id1 = l_trans.t_id
        l_trans.t_id = -1

        sr_no = 2
        l_trans.arrayTrans.Rows.Clear()
        l_trans.arrayTransDetails.Rows.Clear()
        s_trans_total = 0
        For index = 0 To grid_items.Rows.Count - 1
            If grid_items.Rows(index).Cells("credit").Value > 0 Then
                Dim acc_code = grid_items.Rows(index).Cells("acc_code").Value
                Dim amount = grid_items.Rows(index).Cells("credit").Value

                ' The flags are the reverse of the first transaction: 1 on each credit row and 0
                ' on the balancing row.
                l_trans.arrayTrans.Rows.Add(acc_code, "0", 0, 1, amount, sr_no)
                l_trans.arrayTransDetails.Rows.Add(acc_code, "0", l_acc, "0", 0, amount, sr_no)

                s_trans_total += amount
                sr_no += 1
            End If
        Next
        ' The loss is negated so a positive amount is posted, so a total of -300 posts 300.
        If Val(txt_tot.Text) < 0 Then
            ' A loss goes to NetLoss in both ledgers (t_details had NetProfit).
            l_trans.arrayTrans.Rows.Add(a_code.NetLoss, "0", 0, 1, Val(txt_tot.Text) * -1, sr_no + 1)
            l_trans.arrayTransDetails.Rows.Add(a_code.NetLoss, "0", l_acc, "0", 0, Val(txt_tot.Text) * -1,
                            sr_no + 1)
            s_trans_total += (Val(txt_tot.Text) * -1)
        End If

        l_trans.arrayTrans.Rows.Add(l_acc, "0", 0, 0, s_trans_total, 1)
        v_save = l_trans.TransSave
        If Not v_save Then
            oDb.transrollback()

            MsgBox("Error 2")
            Exit Sub
        End If

        Dim v_t_id2 = l_trans.t_id
        ' The row ties the debit and credit transaction ids to the year that was closed.
        Dim v_closed_feb = "insert into p_and_l_account (yr,debit_id,credit_id) values('" & (Ymd(v_fin_date)) & "'," & vbCrLf & "        " & v_t_id1 & "," & v_t_id2 & ")"
        Dim v_exec = oDb.execqry(v_closed_feb)
        If v_exec < 1 Then
            oDb.transrollback()
            MsgBox("Error 3")
            Exit Sub
        End If

        ' acc_closed_upto is set to the selected year-end date only after both transactions and
        ' the link row have been saved.
        Dim close_year = "Update system_dat set acc_closed_upto='" & (Ymd(v_fin_date)) & "'"
        v_exec = oDb.execqry(close_year)
        If v_exec < 1 Then
            oDb.transrollback()
            MsgBox("Error 4")
            Exit Sub
        End If
        oDb.transcommit()
        MsgBox("Success")
    End Sub
End Class
