''' <summary>
''' Lists each fixed deposit (FD), recurring deposit (RD) or RBS balance for a chosen year-end date,
''' with the interest accrued on it, and posts that interest as one database transaction. FillGrid
''' picks the query that matches the checked radio button and fills grid_view with rows from it. It
''' works out each row's interest from the start date and rate, then adds up txt_tot. Changing the
''' deposit type or the date rebuilds the grid. The Save button calls the matching Save routine,
''' which reads the grid's cells, so any interest amount edited by hand is the amount posted.
''' </summary>
Public Class frm_fd_interest
    Private Sub frm_fd_interest_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' FillGrid runs before the year combo is built, so it does nothing here unless a deposit
        ' type is already checked and a non-first date is selected.
        FillGrid()
        createFinYearCombo(txt_dt, 1001, 2)
    End Sub
    Private Sub FillGrid()

        If (rad_fd.Checked = True Or rad_rbs.Checked = True Or rad_rd.Checked = True) Then
            ' Index 0 of the date combo is never used for a calculation; leaving it selected keeps
            ' the previous grid.
            If txt_dt.SelectedIndex <> 0 Then
                If (rad_rd.Checked = True) Then
                    ' Only the RD branch sets this header, so it stays "RD Amount" after switching
                    ' to FD or RBS.
                    grid_view.Columns("amnt").HeaderText = "RD Amount"
                End If

                Dim dt_fd As New DataTable
                Dim ctrans As New class_trans
                ' RD adds a query condition restricting results to encash_id=0; FD passes an empty
                ' condition.
                If Me.rad_fd.Checked = True Then
                    dt_fd = ctrans.GetFDDetailsForYEarEndINterestCharging(txt_dt.SelectedValue, "")
                ElseIf Me.rad_rd.Checked = True Then
                    dt_fd = ctrans.GetRDdetilsForChargingYearEndInterest(txt_dt.SelectedValue, " and encash_id=0")
                ElseIf Me.rad_rbs.Checked = True Then
                    dt_fd = ctrans.GetRBSBalanceForInterest(txt_dt.SelectedValue)
                Else
                    MsgBox("Select Deposit Type")
                    Exit Sub
                End If
                ' Each call rebuilds the grid from scratch, and the total restarts at zero.
                grid_view.Rows.Clear()
                grid_view.RowTemplate.Height = 30
                Dim total_fd As Double = 0
                For i = 0 To dt_fd.Rows.Count - 1
                    Dim row_id As Integer = grid_view.Rows.Add
                    ' RBS rows leave fd_no empty because no account number column is read for
                    ' them.
                    If Me.rad_fd.Checked = True Then
                        grid_view.Rows(row_id).Cells("fd_no").Value = dt_fd(i)("fd_acc_no")
                    ElseIf Me.rad_rd.Checked = True Then
                        grid_view.Rows(row_id).Cells("fd_no").Value = dt_fd(i)("rd_acc_no")
                    End If

                    grid_view.Rows(row_id).Cells("depositor").Value = dt_fd(i)("ent_name")
                    grid_view.Rows(row_id).Cells("amnt").Value = dt_fd(i)("amount")
                    grid_view.Rows(row_id).Cells("ent_id").Value = dt_fd(i)("ent_id")
                    Dim dep_id As Integer = 0
                    ' A null deposit id becomes 0. SaveFD and SaveRD treat 0 as an error and roll
                    ' back the whole save, while SaveRBS never reads this cell.
                    If IsDBNull(dt_fd(i)("dep_id")) Then
                        dep_id = 0
                    Else
                        dep_id = dt_fd(i)("dep_id")
                    End If

                    grid_view.Rows(row_id).Cells("dep_id").Value = dep_id
                    grid_view.Rows(row_id).Cells("rate").Value = dt_fd(i)("interest")
                    grid_view.Rows(row_id).Cells("last_paid").Value = Format(dt_fd(i)("start_date"), "dd-MM-yyyy")
                    ' Interest runs from start_date to the selected date. For example, a start of
                    ' 2024-04-01 and a selected date of 2025-03-31 give 364 days.
                    Dim dt_to As Date = txt_dt.SelectedValue
                    Dim interest_days As Long
                    interest_days = DateDiff(DateInterval.Day, dt_fd(i)("start_date"), dt_to)

                    Dim int_amt As Integer = 0
                    ' On this date no interest is computed, so every row shows 0 and the total is
                    ' 0.
                    If Format(txt_dt.SelectedValue, "yyyy-MM-dd") <> "2025-04-01" Then
                        If rad_rd.Checked() Then
                            Dim interest_Month As Long
                            ' DateDiff by month counts month boundaries crossed, not whole months.
                            ' For example, 2024-04-20 to 2025-03-31 gives 11.
                            interest_Month = DateDiff(DateInterval.Month, dt_fd(i)("start_date"), dt_to)
                            int_amt = GetRDInterestOnly(Val(dt_fd(i)("amount")), dt_fd(i)("interest"), interest_Month)

                        Else
                            ' FD and RBS use the day count, whereas RD uses the month count.
                            int_amt = FindingInterest(interest_days, dt_fd(i)("interest"), dt_fd(i)("amount"))
                        End If

                    End If
                    grid_view.Rows(row_id).Cells("tid").Value = dt_fd(i)("t_id")
                    ' The same rounded value goes into the cell and the running total, so txt_tot
                    ' equals the sum of the cells.
                    grid_view.Rows(row_id).Cells("intrst_amnt").Value = Math.Round(int_amt)
                    total_fd = total_fd + Math.Round(int_amt)
                Next
                txt_tot.Text = total_fd
            End If
        End If
    End Sub
    Private Sub grid_view_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_view.CellContentClick

    End Sub
    Private Sub SaveRD()
        Dim old_tid As Integer = -1
        Dim trans_obj As New class_trans
        ' dt_month is the period date passed to the payable save. On the special date it is moved
        ' back one day, while t_date keeps the selected date.
        Dim dt_month As Date = txt_dt.SelectedValue
        If Format(txt_dt.SelectedValue, "yyy-MM-dd") = "2025-04-01" Then
            trans_obj.t_type = 1000
            dt_month = DateAdd(DateInterval.Day, -1, txt_dt.SelectedValue)
        Else
            trans_obj.t_type = 67
        End If

        trans_obj.t_date = txt_dt.SelectedValue
        trans_obj.old_tid = Val(old_tid)
        trans_obj.t_status = 11
        trans_obj.description = "RD Interest accrued but not due"
        ' All rows share one transaction, as for FD: a message or a row without a deposit id
        ' rolls back every row saved before it.
        oDb.transbegin()
        ' Each row with a positive deposit id adds two arrayTrans rows to the shared trans_obj.
        ' One uses the interest account with the entity, and the other uses the payable account
        ' with entity 0. It also adds one detail row linking both accounts, then saves the payable
        ' for that deposit.
        For i = 0 To grid_view.Rows.Count - 1
            trans_obj.entity_id = grid_view.Rows(i).Cells("ent_id").Value
            Dim amnt As Object = grid_view.Rows(i).Cells("intrst_amnt").Value
            Dim rd_id As Object = grid_view.Rows(i).Cells("dep_id").Value
            If (grid_view.Rows(i).Cells("dep_id").Value > 0) Then
                trans_obj.arrayTrans.Rows.Add(a_code.RDInterest, trans_obj.entity_id, rd_id, 1, amnt, 1)
                trans_obj.arrayTrans.Rows.Add(a_code.RDInteresPayable, 0, rd_id, 0, amnt, 2)
                trans_obj.arrayTransDetails.Rows.Add(a_code.RDInterest, trans_obj.entity_id, a_code.RDInteresPayable, trans_obj.entity_id, rd_id, amnt, 1)
                Dim msg As String = trans_obj.SaveRDinterestPayabl(rd_id, dt_month, amnt)
                ' Any non-empty message counts as a failure.
                If msg <> "" Then
                    oDb.transrollback()
                    MsgBox(msg)
                    Exit Sub
                End If
            Else
                oDb.transrollback()
                MsgBox("Something went wrong")
                Exit Sub
            End If
        Next
        ' The commit happens only after every grid row has been saved without a message.
        oDb.transcommit()
        MsgBox("Success.")
    End Sub
    Private Sub SaveRBS()
        Dim old_tid As Integer = -1
        Dim trans_obj As New class_trans
        Dim dt_month As Date = txt_dt.SelectedValue
        If Format(txt_dt.SelectedValue, "yyy-MM-dd") = "2025-04-01" Then
            trans_obj.t_type = 1000
            dt_month = DateAdd(DateInterval.Day, -1, txt_dt.SelectedValue)
        Else
            trans_obj.t_type = 67
        End If

        trans_obj.t_date = txt_dt.SelectedValue
        trans_obj.old_tid = Val(old_tid)
        trans_obj.t_status = 11
        trans_obj.description = "RBS Interest accrued but not due"
        ' Unlike FD and RD, a row never aborts for a missing id. Rows with zero or negative
        ' interest are skipped, and the deposit id passed is always 0.
        oDb.transbegin()
        For i = 0 To grid_view.Rows.Count - 1
            trans_obj.entity_id = grid_view.Rows(i).Cells("ent_id").Value
            Dim amnt As Object = grid_view.Rows(i).Cells("intrst_amnt").Value
            Dim deposit_id As Integer = 0
            ' amnt is an Object, so this comparison is late-bound and depends on the cell holding
            ' a numeric value.
            If amnt > 0 Then
                trans_obj.arrayTrans.Rows.Add(a_code.RBSInterest, trans_obj.entity_id, deposit_id, 1, amnt, 1)
                trans_obj.arrayTrans.Rows.Add(a_code.RBSInteresPayable, 0, deposit_id, 0, amnt, 2)
                trans_obj.arrayTransDetails.Rows.Add(a_code.RBSInterest, trans_obj.entity_id, a_code.RBSInteresPayable, trans_obj.entity_id, deposit_id, amnt, 1)
                Dim msg As String = trans_obj.SaveRBSinterestPayabl(deposit_id, dt_month, amnt)
                If msg <> "" Then
                    oDb.transrollback()
                    MsgBox(msg)
                    Exit Sub
                End If
            End If
        Next
        oDb.transcommit()
        MsgBox("Success.")
    End Sub
    Private Sub SaveFD()
        Dim old_tid As Integer = -1
        Dim trans_obj As New class_trans
        Dim dt_month As Date = txt_dt.SelectedValue
        If Format(txt_dt.SelectedValue, "yyy-MM-dd") = "2025-04-01" Then
            trans_obj.t_type = 1000
            dt_month = DateAdd(DateInterval.Day, -1, txt_dt.SelectedValue)
        Else
            ' FD uses this transaction type on ordinary dates, whereas RD and RBS both use 67.
            trans_obj.t_type = 66
        End If

        trans_obj.t_date = txt_dt.SelectedValue
        trans_obj.old_tid = Val(old_tid)
        trans_obj.t_status = 11
        trans_obj.description = "FD Interest accrued but not due"
        oDb.transbegin()
        For i = 0 To grid_view.Rows.Count - 1
            trans_obj.entity_id = grid_view.Rows(i).Cells("ent_id").Value
            Dim amnt As Object = grid_view.Rows(i).Cells("intrst_amnt").Value
            Dim fd_id As Object = grid_view.Rows(i).Cells("dep_id").Value
            ' A dep_id of 0, which FillGrid writes when the query returned null, lands in the Else
            ' branch and discards all rows saved before it.
            If grid_view.Rows(i).Cells("dep_id").Value > 0 Then
                trans_obj.arrayTrans.Rows.Add(a_code.FDInterest, trans_obj.entity_id, fd_id, 1, amnt, 1)
                trans_obj.arrayTrans.Rows.Add(a_code.FDInteresPayable, 0, fd_id, 0, amnt, 2)
                trans_obj.arrayTransDetails.Rows.Add(a_code.FDInterest, trans_obj.entity_id, a_code.FDInteresPayable, trans_obj.entity_id, fd_id, amnt, 1)
                Dim msg As String = trans_obj.SaveFDinterestPayabl(fd_id, dt_month, amnt)
                If msg <> "" Then
                    oDb.transrollback()
                    MsgBox(msg)
                    Exit Sub
                End If
            Else
                oDb.transrollback()
                MsgBox("Something went wrong")
                Exit Sub
            End If
        Next
        oDb.transcommit()
        MsgBox("Success.")
    End Sub
    Private Sub btn_close_Click(sender As Object, e As EventArgs) Handles btn_close.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' If no radio is checked, nothing is saved.
    ''' </summary>
    Private Sub btn_save_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        If rad_fd.Checked = True Then
            SaveFD()
        ElseIf rad_rd.Checked = True Then
            SaveRD()
        ElseIf rad_rbs.Checked = True Then
            SaveRBS()
        End If
    End Sub
    Private Sub dt_memb_ValueChanged(sender As Object, e As EventArgs)
        ' This uses the same deposit-type guard as FillGrid itself, which also checks the date
        ' selection.
        If (rad_fd.Checked = True Or rad_rbs.Checked = True Or rad_rd.Checked = True) Then
            FillGrid()
        End If
    End Sub

    Private Sub dt_Click(sender As Object, e As EventArgs) Handles dt.Click

    End Sub

    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Panel1.Paint

    End Sub

    ''' <summary>
    ''' Leaving a cell recomputes the total from the grid, so hand-edited interest amounts show up
    ''' in txt_tot. DBNull cells are written back as 0 before they are summed.
    ''' </summary>
    Private Sub grid_view_CellLeave(sender As Object, e As DataGridViewCellEventArgs) Handles grid_view.CellLeave
        If grid_view.Rows.Count = 0 Then
            Exit Sub
        End If
        Dim total_balance As Double = 0
        For i = 0 To grid_view.Rows.Count - 1
            If IsDBNull(grid_view.Rows(i).Cells("intrst_amnt").Value) Then
                grid_view.Rows(i).Cells("intrst_amnt").Value = 0
            End If
            total_balance = total_balance + grid_view.Rows(i).Cells("intrst_amnt").Value
        Next
        txt_tot.Text = total_balance
    End Sub
    ''' <summary>
    ''' CheckedChanged fires both when a radio becomes checked and when it becomes unchecked, so
    ''' switching type can rebuild the grid twice. Each rebuild uses whichever radio is checked at
    ''' that moment.
    ''' </summary>
    Private Sub rad_fd_CheckedChanged(sender As Object, e As EventArgs) Handles rad_fd.CheckedChanged
        FillGrid()
    End Sub

    Private Sub rad_rd_CheckedChanged(sender As Object, e As EventArgs) Handles rad_rd.CheckedChanged
        FillGrid()
    End Sub

    Private Sub rad_rbs_CheckedChanged(sender As Object, e As EventArgs) Handles rad_rbs.CheckedChanged
        FillGrid()
    End Sub

    Private Sub txt_dt_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txt_dt.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Each new year-end date rebuilds the grid and recalculates interest up to that date.
    ''' </summary>
    Private Sub txt_dt_SelectedValueChanged(sender As Object, e As EventArgs) Handles txt_dt.SelectedValueChanged
        FillGrid()
    End Sub
End Class
