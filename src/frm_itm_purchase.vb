''' <summary>
''' Records a supplier purchase as a two-row transaction and lists saved purchases for a date range,
''' each with a delete marker. Payment_panel is the shared hub: every payment-mode radio and the
''' bank combo call it to show or hide the cheque and bank panels and to fill txt_pay_acc and
''' txt_sub_code. Save reads those two boxes as the paying side of the entry. After a successful
''' save or delete the grid is reloaded through Fillgridview, and Save also resets the inputs
''' through Clear.
''' </summary>
Public Class frm_itm_purchase
    Private Sub Panel5_Paint(sender As Object, e As PaintEventArgs) Handles Panel5.Paint

    End Sub

    Private Sub frm_itm_purchase_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Supp As New class_entity
        ' Both combos are built with "0" as the last argument, and Save and Clear treat a selected
        ' value of "0" as nothing chosen.
        CreateCombo(Supp.GetSuppliers(""), cmb_supplier, "supplier_id", "ent_name", "0")
        CreateCombo(Supp.GetBank(""), cmb_bank, "bnk_id", "bnk_name", "0")

        ' These pickers display day-month-year, but Fillgridview formats the range pickers itself
        ' as yyyy-MM-dd, so the display format does not affect filtering.
        txt_dt.Format = DateTimePickerFormat.Custom
        txt_dt.CustomFormat = "dd-MM-yyyy"
        Me.txt_dt1.Format = DateTimePickerFormat.Custom
        Me.txt_dt1.CustomFormat = "dd-MM-yyyy"
        Me.txt_dt2.Format = DateTimePickerFormat.Custom
        Me.txt_dt2.CustomFormat = "dd-MM-yyyy"
        ' The first listing uses the range pickers' initial values.
        Fillgridview()
    End Sub
    ''' <summary>
    ''' Branches are tested in order: cash, then credit, then cheque; bank, UPI or no mode at all
    ''' fall to Else, which shows the bank panel but hides the cheque panel.
    ''' </summary>
    Private Sub Payment_panel()
        If rd_cash.Checked = True Then
            pnl_cheque.Enabled = False
            pnl_cheque.Visible = False
            txt_pay_acc.Text = 10001001
            pnl_paybnk.Enabled = False
            pnl_paybnk.Visible = False
            txt_chqueno.Text = ""
            cmb_bank.SelectedValue = 0
            txt_sub_code.Text = 0
        ElseIf rad_credit.Checked = True Then
            pnl_cheque.Enabled = False
            pnl_cheque.Visible = False
            txt_pay_acc.Text = 44001001
            pnl_paybnk.Enabled = False
            pnl_paybnk.Visible = False
            txt_chqueno.Text = ""
            cmb_bank.SelectedValue = 0
            ' For credit, the sub code is the supplier, so the paying row is tied to that supplier
            ' rather than to a bank.
            txt_sub_code.Text = cmb_supplier.SelectedValue
        ElseIf rd_cheque.Checked = True Then
            pnl_cheque.Enabled = True
            pnl_cheque.Visible = True
            txt_pay_acc.Text = 10002001
            pnl_paybnk.Enabled = True
            pnl_paybnk.Visible = True
            txt_sub_code.Text = cmb_bank.SelectedValue
        Else
            pnl_cheque.Enabled = False
            pnl_cheque.Visible = False
            txt_pay_acc.Text = 10002001
            pnl_paybnk.Enabled = True
            pnl_paybnk.Visible = True
            txt_chqueno.Text = ""
            txt_sub_code.Text = cmb_bank.SelectedValue
        End If
    End Sub

    ''' <summary>
    ''' CheckedChanged fires for the radio losing its check and for the one gaining it, so
    ''' Payment_panel runs twice per switch; it reads only current state, so the later call settles
    ''' the result.
    ''' </summary>
    Private Sub rd_cash_CheckedChanged(sender As Object, e As EventArgs) Handles rd_cash.CheckedChanged
        Payment_panel()
    End Sub

    Private Sub rd_cheque_CheckedChanged(sender As Object, e As EventArgs) Handles rd_cheque.CheckedChanged
        Payment_panel()
    End Sub

    Private Sub rd_bank_CheckedChanged(sender As Object, e As EventArgs) Handles rd_bank.CheckedChanged
        Payment_panel()
    End Sub

    Private Sub rd_upi_CheckedChanged(sender As Object, e As EventArgs) Handles rd_upi.CheckedChanged
        Payment_panel()
    End Sub

    Private Sub rad_credit_CheckedChanged(sender As Object, e As EventArgs) Handles rad_credit.CheckedChanged
        Payment_panel()
    End Sub

    Private Sub txt_desc_TextChanged(sender As Object, e As EventArgs) Handles txt_desc.TextChanged

    End Sub

    Private Sub btn_save_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        Save()
    End Sub
    Private Sub Save()
        Dim msg As String = ""
        ' "0" is the no-selection value from the combo setup in Load.
        If cmb_supplier.SelectedValue = "0" Then
            msg = "please select the supplier" & vbCrLf
        End If
        If Trim(txt_amnt.Text) = "" Then
            msg &= "Please enter the amount."
        End If
        If msg <> "" Then
            MsgBox(msg)
            Exit Sub
        End If
        Dim t As New class_trans
        t.t_type = 31
        t.t_date = txt_dt.Value
        t.t_status = 11
        t.description = txt_desc.Text
        t.doc_type = "vr"
        t.Payee = cmb_supplier.Text
        ' If no mode radio is checked, pay_mode, bank_id and pay_ref keep whatever class_trans
        ' gives them by default.
        If rad_credit.Checked Then
            t.pay_mode = 5
        ElseIf rd_bank.Checked Then
            t.pay_mode = 2
            t.bank_id = cmb_bank.SelectedValue
            t.pay_ref = txt_chqueno.Text
        ElseIf rd_cash.Checked Then
            t.pay_mode = 1
        ElseIf rd_cheque.Checked Then
            t.pay_mode = 3
            t.bank_id = cmb_bank.SelectedValue
            t.pay_ref = txt_chqueno.Text
        ElseIf rd_upi.Checked Then
            t.pay_mode = 4
            t.bank_id = cmb_bank.SelectedValue
            t.pay_ref = txt_chqueno.Text
        End If
        ' For a cash purchase of 500 the two rows are (70001001, supplier, 0, 1, 500, 1) and
        ' (10001001, 0, 0, 0, 500, 2): the same amount, with the fourth and last values telling
        ' the rows apart.
        t.arrayTrans.Rows.Add(70001001, cmb_supplier.SelectedValue, 0, 1, txt_amnt.Text, 1)
        t.arrayTrans.Rows.Add(Val(txt_pay_acc.Text), txt_sub_code.Text, 0, 0, txt_amnt.Text, 2)
        ' One detail row pairs both sides, in the same account and sub-code order as the two rows
        ' above.
        t.arrayTransDetails.Rows.Add(70001001, cmb_supplier.SelectedValue, Val(txt_pay_acc.Text), txt_sub_code.Text, 0, txt_amnt.Text, 1)

        ' On failure the form keeps its input so the entry can be retried.
        If t.SavePurchasedStocks = False Then
            MsgBox("Error")
            Exit Sub
        End If
        MsgBox("Success.")
        Clear()
        Fillgridview()
    End Sub
    Private Sub Clear()
        cmb_supplier.SelectedValue = "0"
        txt_amnt.Text = ""
        txt_desc.Text = ""
        txt_chqueno.Text = ""
        txt_pay_acc.Text = ""
        txt_sub_code.Text = ""
        cmb_bank.SelectedValue = "0"
        ' The payment account goes back to the mode still chosen (it stayed empty, so the next
        ' save in that mode failed).
        Payment_panel()
    End Sub

    ''' <summary>The bank's id ("B1") is the sub code of a bank payment, whenever the bank is chosen.</summary>
    Private Sub cmb_bank_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmb_bank.SelectedValueChanged
        ' Re-running the whole panel logic keeps the sub code in step with the chosen bank in the
        ' cheque, bank and UPI modes.
        Payment_panel()
    End Sub
    Private Sub Fillgridview()
        Dim trans As New class_trans
        Dim dt As DataTable
        ' BETWEEN includes both end dates, and formatting drops the pickers' time of day.
        dt = trans.GetPurchasedStocks(" and t_date between '" & Format(Me.txt_dt1.Value, "yyyy-MM-dd") & "' and '" & Format(Me.txt_dt2.Value, "yyyy-MM-dd") & "' ")
        ' Clearing first stops repeated reloads from stacking duplicate rows.
        grid_view.Rows.Clear()
        grid_view.RowTemplate.Height = 30
        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                Dim count As Integer = grid_view.Rows.Add()
                grid_view.Rows(count).Cells("grid_name").Value = dt(i)("payee")
                grid_view.Rows(count).Cells("grid_amnt").Value = dt(i)("amount")
                ' This "X" is the value grid_view_CellClick looks for to offer deletion.
                grid_view.Rows(count).Cells("btn_delete").Value = "X"
                grid_view.Rows(count).Cells("grid_tid").Value = dt(i)("t_id")
            Next
        End If
    End Sub

    Private Sub grid_view_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_view.CellContentClick

    End Sub

    Private Sub btn_slct_Click(sender As Object, e As EventArgs) Handles btn_slct.Click
        Fillgridview()
    End Sub

    Private Sub grid_view_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_view.CellClick
        ' Negative indices come from header clicks and are ignored; a cell holding exactly "X"
        ' starts the delete.
        If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 AndAlso "X".Equals(grid_view.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) Then
            Dim r As MsgBoxResult
            r = MsgBox("Are you sure you want to delete this item?", MsgBoxStyle.YesNo)
            If r = MsgBoxResult.No Then Exit Sub
            Dim t As New class_trans
            ' The transaction id comes from the grid_tid cell of the current row and goes through
            ' Val before the delete call.
            If t.DeleteTransData(Val(grid_view.CurrentRow.Cells("grid_tid").Value)) = False Then
                MsgBox("Error in Deletion....")
                Exit Sub
            End If
            MsgBox("Deleted..")
            Fillgridview()
        End If
    End Sub

    Private Sub txt_dt1_ValueChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub btn_close_Click(sender As Object, e As EventArgs) Handles btn_close.Click
        Me.Close()
    End Sub

    Private Sub dt_Click(sender As Object, e As EventArgs) Handles dt.Click

    End Sub

    Private Sub DateTimePicker1_ValueChanged(sender As Object, e As EventArgs) Handles txt_dt1.ValueChanged

    End Sub
End Class
