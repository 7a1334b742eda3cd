' Loads a saved sales receipt into the form, lets the user tick items to return, and then either
' cancels the sale or saves it again with the items that are left. It also handles member lookup
' and receipt reprinting for the sales screen. FillRptDetails fills the header fields, the payment
' mode and the grid from one query. butn_delete ticks every row and hands over to bt_edit_Click,
' which runs one database transaction: it returns ticked items to stock and deletes their lines,
' then cancels the whole sale or saves the kept items again with new postings. The fields txt_tid
' and txt_bill_id carry the loaded receipt between these handlers, and blanking them puts the form
' back into new-sale mode.
Partial Public Class frm_sales
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Finds the receipt by the number typed in txt_search_rpt, within the series of the chosen
    ''' payment mode. The header fields are read from the first returned row, and every row becomes
    ''' one grid line.
    ''' </summary>
    Private Sub FillRptDetails()

        Dim obj As New class_trans
        ' Val turns a blank or non-numeric receipt number into 0, so the query still runs and
        ' simply finds no rows.
        ' Credit sales are numbered in series A and the others in B, each from 1: the series is the
        ' one of the payment mode chosen, so that two receipts of one number do not mix.
        Dim dt As DataTable = obj.GetReceiptDetails(" and receipt_no=" & Val(txt_search_rpt.Text) & " and category='" & If(rad_credit.Checked, "A", "B") & "'")

        If dt.Rows.Count > 0 Then

            txt_emp_code.Text = dt(0)("emp_code")
            txt_emp_name.Text = dt(0)("ent_name")
            txt_entid.Text = dt(0)("ent_id")
            txt_tid.Text = dt(0)("t_id")
            txt_dt.Value = dt(0)("sale_dt")

            txt_tid.Text = dt(0)("t_id")
            txt_bill_id.Text = dt(0)("bill_id")
            ' The payment mode (1 cash, 2 bank, 3 cheque, 4 UPI, 5 credit), bank and reference it
            ' was saved with.
            Dim modes = {rd_cash, rd_bank, rd_cheque, rd_upi, rad_credit}
            ' pay_mod starts at 1 and the array at 0, so a stored 4 gives index 3, which is
            ' rd_upi.
            modes(dt(0)("pay_mod") - 1).Checked = True
            ' Only bank and UPI sales carry a bank account, so the combo is set just for those.
            If rd_bank.Checked Or rd_upi.Checked Then cmb_bank.SelectedValue = dt(0)("dr_sub_code")
            ' Joining with an empty string makes the reference text, so a null reference shows as
            ' a blank box.
            txt_chqueno.Text = "" & dt(0)("pay_ref")

            grid_view.Rows.Clear()

            ' In edit mode the delete column is hidden and the tick column is made editable, so
            ' the user marks items for return instead of removing rows.
            grid_view.Columns("btn_dlt").Visible = False
            grid_view.Columns("chk").Visible = True
            grid_view.Columns("chk").ReadOnly = False

            For K = 0 To dt.Rows.Count - 1

                Dim n = grid_view.Rows.Add()
                grid_view.Rows(n).Cells("itm_name").Value = dt(K)("item_name")
                grid_view.Rows(n).Cells("itm_id").Value = dt(K)("item_id")
                grid_view.Rows(n).Cells("unit").Value = dt(K)("unit")
                grid_view.Rows(n).Cells("rate").Value = dt(K)("rate")
                grid_view.Rows(n).Cells("stock_id").Value = dt(K)("stock_id")
                ' The serial number is kept so that bt_edit_Click can delete exactly this line of
                ' the receipt.
                grid_view.Rows(n).Cells("sl_no").Value = dt(K)("sl")
                grid_view.Rows(n).Cells("exp_dt").Value = Format(dt(K)("exp_dt"), "dd-MM-yyyy")
                grid_view.Rows(n).Cells("qty").Value = dt(K)("qty")
                grid_view.Rows(n).Cells("batch_no").Value = dt(K)("batch_no")
                grid_view.Rows(n).Cells("amnt").Value = dt(K)("amount")
                grid_view.Rows(n).Cells("mrp").Value = dt(K)("mrp")
                grid_view.Rows(n).Cells("id").Value = dt(K)("id")


                grid_view.Rows(n).Cells("btn_dlt").Value = "X"
            Next

            ' Runs once, after every line is in the grid.
            Call AmntTotal()

        Else

            ' When no row matches, the grid and fields are cleared so no earlier receipt stays on
            ' screen.
            MsgBox("Invalid receipt no")
            grid_view.Rows.Clear()
            Call Clear()

        End If

    End Sub

    Private Sub butn_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butn_delete.Click

        ' The whole receipt comes back as every item ticked for return: its stock returns, its
        ' lines go and the sale is cancelled.
        For Each r As DataGridViewRow In grid_view.Rows
            r.Cells("chk").Value = True
        Next
        ' With every row ticked, bt_edit_Click finds no kept item, so its all-deleted branch
        ' cancels the sale.
        Call bt_edit_Click(sender, e)

    End Sub

    Private Sub btn_edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_edit.Click
        ' Val turns a blank transaction id into 0.
        Call Save(Val(txt_tid.Text))
    End Sub

    Private Sub btn_clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_clear.Click
        Call Clear()
        txt_emp_code.Text = ""
        txt_emp_name.Text = ""
        txt_tid.Text = ""
        txt_rpt_tot.Text = ""
        txt_bill_id.Text = ""

        ' Hides the edit-mode buttons and shows the new-sale ones, the same set shown after a
        ' completed delete or edit.
        butn_delete.Visible = False
        btn_edit.Visible = False
        btn_clear.Visible = False
        btn_save.Visible = True
        btn_hide.Visible = True
        btn_close.Visible = True

    End Sub

    Private Sub txt_tid_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txt_search_rpt_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_search_rpt.KeyUp

        ' Allowed keys are the top-row digits 48–57, the keypad digits 96–105, Tab, Backspace,
        ' Delete, the Left and Right arrows and Enter. Any other key empties the box, because
        ' KeyUp fires after the character is already in it.
        If (e.KeyValue >= 48 And e.KeyValue <= 57) Or (e.KeyValue >= 96 And e.KeyValue <= 105) Or e.KeyValue = 9 Or e.KeyValue = 8 Or e.KeyValue = 46 Or e.KeyValue = 37 Or e.KeyValue = 39 Or e.KeyValue = 13 Then

        Else
            MsgBox("Numbers only")
            txt_search_rpt.Text = ""
        End If

    End Sub

    Private Sub txt_emp_code_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_emp_code.Leave
        Dim obj As New class_entity
        ' A blank employee code moves the cursor to the member number, so the member can be found
        ' that way instead.
        If txt_emp_code.Text = "" Then
            txt_memb_code.Select()
            Exit Sub
        End If

        ' Val turns a non-numeric code into 0.
        Dim dt As DataTable = obj.GetMembers(" and emp_code=" & Val(txt_emp_code.Text) & "")

        If dt.Rows.Count > 0 Then
            txt_emp_name.Text = dt(0)("ent_name")
            txt_entid.Text = dt(0)("memb_id")
            txt_memb_code.Text = dt(0)("memb_no")
            txt_itm_name.Select()
        Else
            ' When nothing is found, the name, id and member number are cleared without a message
            ' and the cursor stays here.
            txt_emp_name.Text = ""
            txt_entid.Text = ""
            txt_memb_code.Text = ""
            Exit Sub
        End If

        txt_itm_name.Select()

    End Sub

    Private Sub txt_memb_code_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Looks up the member number and fills or blanks the employee fields, with no message either
    ''' way.
    ''' </summary>
    Private Sub txt_memb_name_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        Dim obj As New class_entity
        Dim dt As DataTable = obj.GetMembers(" and memb_no=" & Val(txt_memb_code.Text) & "")

        If dt.Rows.Count > 0 Then
            txt_emp_name.Text = dt(0)("ent_name")
            txt_entid.Text = dt(0)("memb_id")
            txt_emp_code.Text = dt(0)("emp_code")
        Else

            txt_emp_name.Text = ""
            txt_entid.Text = ""
            txt_emp_code.Text = ""
        End If
    End Sub

    Private Sub txt_memb_code_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_memb_code.Leave
        Dim obj As New class_entity
        ' A blank member number leaves the other fields as they are.
        If txt_memb_code.Text <> "" Then
            Dim dt As DataTable = obj.GetMembers(" and memb_no=" & Val(txt_memb_code.Text) & "")

            If dt.Rows.Count > 0 Then
                txt_emp_name.Text = dt(0)("ent_name")
                txt_entid.Text = dt(0)("memb_id")
                txt_emp_code.Text = dt(0)("emp_code")
                txt_itm_name.Select()
            Else

                MsgBox("Invalid member number")
                txt_emp_name.Text = ""
                txt_entid.Text = ""
                txt_memb_code.Text = ""
                txt_emp_code.Text = ""
            End If

        End If
    End Sub

    Private Sub txt_qty_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_qty.TextChanged

    End Sub

    Private Sub txt_emp_code_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_emp_code.TextChanged

    End Sub

    Private Sub txt_itm_name_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_itm_name.TextChanged

    End Sub

    Private Sub txt_mrp_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_mrp.TextChanged

    End Sub

    Private Sub grid_view_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grid_view.CellContentClick

    End Sub

    Private Sub txt_recipt_no_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btn_dupe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_dupe.Click

        ' A reprint needs a loaded receipt. The bill id is then used to print, and the form is
        ' cleared for the next search.
        If txt_tid.Text = "" Then
            MsgBox("Please select a receipt and try")
            Exit Sub
        End If

        Call PrintReceipt(Val(txt_bill_id.Text), 0)
        Call Clear()

        txt_recipt_no.Text = ""
        txt_bill_id.Text = ""
        txt_tid.Text = ""
        txt_search_rpt.Text = ""
        grid_view.Rows.Clear()

    End Sub

    Private Sub bt_edit_Click(sender As Object, e As EventArgs) Handles bt_edit.Click

        ' Nothing can be returned unless a receipt has been loaded.
        If txt_bill_id.Text = "" Then
            MsgBox("Nothing to Delete")
            Exit Sub
        End If

        ' All stock and receipt changes below run inside this transaction. It is committed only
        ' when the cancellation or the new save succeeds.
        oDb.transbegin()

        Dim obj As New class_trans

        ' k counts the kept items and is the index of the next arrayGoods row, and l adds up their
        ' amounts.
        Dim k As Integer = 0
        Dim l As Double = 0

        ' Stays True only if no row is left unticked.
        Dim allDeleted As Boolean = True
        Dim rtnvalue As Boolean

        For i = 0 To grid_view.Rows.Count - 1

            ' A tick cell that was never touched holds Nothing, which VB compares equal to False,
            ' so that row counts as kept. Kept items are copied into arrayGoods to be saved again.
            If grid_view.Rows(i).Cells("chk").Value = False Then

                obj.arrayGoods.Rows.Add()
                obj.arrayGoods(k)("item_id") = grid_view.Rows(i).Cells("itm_id").Value
                obj.arrayGoods(k)("stock_id") = grid_view.Rows(i).Cells("stock_id").Value
                obj.arrayGoods(k)("qty") = grid_view.Rows(i).Cells("qty").Value

                k = k + 1
                allDeleted = False
                ' For example, amounts of 100, 50 and 30 with the middle one ticked give k = 2 and
                ' l = 130.
                l = l + grid_view.Rows(i).Cells("amnt").Value

            Else

                Dim slt_stock_id = grid_view.Rows(i).Cells("stock_id").Value
                Dim slt_itm = grid_view.Rows(i).Cells("itm_id").Value
                Dim new_qty = grid_view.Rows(i).Cells("qty").Value
                Dim slno = grid_view.Rows(i).Cells("sl_no").Value

                ' The sold quantity is passed negated, so 5 becomes -5, against the same stock
                ' batch it was taken from.
                rtnvalue = obj.UpdateStockOut(slt_stock_id, slt_itm, new_qty * -1)
                ' The returned item leaves the receipt's lines too.
                If rtnvalue Then rtnvalue = obj.DeleteFromSalesDetails(Val(txt_bill_id.Text), slt_itm, slno)

                ' If either step fails, every change made so far is rolled back, including the
                ' stock of rows handled earlier.
                If rtnvalue = False Then

                    oDb.transrollback()
                    MsgBox("Error")
                    Exit Sub

                End If

            End If

        Next

        Dim goods = obj.arrayGoods

        If allDeleted = True Then

            ' Every item came back, so the sale itself is cancelled.
            If Not obj.SalesDeletion(Val(txt_tid.Text)) Then
                oDb.transrollback()
                MsgBox("Error")
                Exit Sub
            End If
            oDb.transcommit()

            MsgBox("Deleted")
            ' After the commit the form returns to new-sale mode and fillGrid2 fills the grid
            ' again.
            Call Clear()

            txt_emp_code.Text = ""
            txt_emp_name.Text = ""
            txt_tid.Text = ""
            txt_rpt_tot.Text = ""
            txt_bill_id.Text = ""
            txt_stock_id.Text = ""

            grid_view.Rows.Clear()
            fillGrid2()

            butn_delete.Visible = False
            btn_edit.Visible = False
            btn_clear.Visible = False
            btn_save.Visible = True
            btn_hide.Visible = True
            btn_close.Visible = True

        Else

            ' The kept items are posted as a sale, linked to the old transaction through old_tid.
            obj.t_type = 18
            obj.t_date = txt_dt.Text
            obj.old_tid = Val(txt_tid.Text)
            obj.description = "Sales"
            obj.Payee = txt_emp_name.Text
            ' The total is what is kept, whatever the grid showed, for the postings and the dues.
            txt_rpt_tot.Text = l

            ' The debit sub-account depends on the mode: 0 for cash and cheque, the chosen bank
            ' for bank and UPI, and the member's entity for credit. The credit side is always the
            ' member.
            Dim DrAcc As String = "0"
            Dim CrAcc As String = "0"

            If rd_cash.Checked = True Then
                obj.pay_mode = 1
                DrAcc = 0
            ElseIf rd_bank.Checked = True Then
                obj.pay_mode = 2
                DrAcc = cmb_bank.SelectedValue
            ElseIf rd_cheque.Checked = True Then
                obj.pay_mode = 3
                DrAcc = 0
            ElseIf rd_upi.Checked = True Then
                ' UPI goes to the bank like a bank payment (it had no branch).
                obj.pay_mode = 4
                DrAcc = cmb_bank.SelectedValue
            ElseIf rad_credit.Checked = True Then
                obj.pay_mode = 5
                DrAcc = txt_entid.Text
            End If

            CrAcc = txt_entid.Text

            obj.doc_type = "rpt"
            obj.entity_id = txt_entid.Text

            obj.pay_ref = txt_chqueno.Text

            ' With the example total of 130, two posting rows of 130 are added: a debit on the pay
            ' account and a credit on the fixed code 50001001. A total of 0 adds no postings.
            If Val(txt_rpt_tot.Text) > 0 Then

                obj.arrayTrans.Rows.Add(Val(txt_pay_acc.Text), DrAcc, 0, 1, Val(txt_rpt_tot.Text), 1)
                obj.arrayTrans.Rows.Add(50001001, CrAcc, 0, 0, Val(txt_rpt_tot.Text), 2)

                ' The same debit and credit pair is also recorded as one detail row, with amount
                ' l, which equals the total here.
                obj.arrayTransDetails.Rows.Add(Val(txt_pay_acc.Text), DrAcc, 50001001, CrAcc, 0, l, 1)
            End If

            ' SaleMainSave receives the kept goods, the postings and the header values set on obj.
            ' A result of 0 is treated as failure, and any other value is the transaction id used
            ' for printing.
            Dim t_id = obj.SaleMainSave(Val(txt_bill_id.Text))

            If t_id = 0 Then
                MsgBox("Error")
                Exit Sub
            Else

                oDb.transcommit()

                ' A receipt is printed only when something is left to bill. When the kept items
                ' are worth 0, the user sees "Deleted" instead.
                If Val(txt_rpt_tot.Text) > 0 Then
                    Call PrintReceipt(t_id, 0)
                Else
                    MsgBox("Deleted")
                End If

                Call Clear()

                txt_emp_code.Text = ""
                txt_emp_name.Text = ""
                txt_tid.Text = ""
                txt_rpt_tot.Text = ""
                txt_bill_id.Text = ""
                txt_stock_id.Text = ""

                grid_view.Rows.Clear()
                fillGrid2()

                butn_delete.Visible = False
                btn_edit.Visible = False
                btn_clear.Visible = False
                btn_save.Visible = True
                btn_hide.Visible = True
                btn_close.Visible = True

                Call Clear()

                grid_view.Rows.Clear()

            End If

        End If

    End Sub

    Private Sub txt_qty_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_qty.KeyPress, txt_amnt.KeyPress

        ' Enter in the quantity or amount box adds the line. With a receipt loaded, it goes
        ' through ListItems and the totals are worked out again. Otherwise TempSave holds it for a
        ' new sale, and the cursor returns to the item name for the next item.
        If e.KeyChar = Chr(13) Then

            If txt_tid.Text <> "" Then
                Call ListItems()
                Call AmntTotal()
            Else
                Call TempSave()
            End If

            txt_itm_name.Select()

        End If

    End Sub

    Private Sub Button1_Click_2(sender As Object, e As EventArgs) Handles Button1.Click

        ' Clears the loaded receipt and the search box but leaves the employee fields as they
        ' were.
        Call Clear()
        txt_tid.Text = ""
        txt_bill_id.Text = ""
        txt_search_rpt.Text = ""
        grid_view.Rows.Clear()

    End Sub
End Class
