''' <summary>
''' Records stock purchases from a supplier and lets saved purchases be edited. The user picks an
''' item by autocomplete and enters batch, expiry, quantity and cost; pressing Enter appends a line
''' to grid_view, whose amounts feed the total, discount and grand total boxes. Save turns the grid
''' and the chosen payment mode into a class_trans voucher of type 14, with three account rows, one
''' or two detail rows and one goods row per grid line, then refreshes grid_view1, the list of
''' type-14 vouchers between the two dates. Clicking Select there loads a voucher back through
''' filGridview_edit, and btn_edit saves it again under the id held in txt_tid.
''' </summary>
Public Class frm_item_puchase
    Private Sub frm_item_puchase_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim obj As New class_entity()
        ' The supplier, group and bank combos all start with "0" as the last argument; btn_clear
        ' later resets two of them to the same "0" value.
        CreateCombo(obj.GetSuppliers(""), cmb_supplier, "supplier_id", "ent_name", "0")
        Dim oby As New class_dm()
        CreateCombo(oby.GetStockGroup(), cmb_group, "group_id", "group_name", "0")
        Autofillitem()
        CreateCombo(obj.GetBank(""), cmb_bank, "bnk_id", "bnk_name", "0")
        dt_from.Format = DateTimePickerFormat.Custom
        dt_to.Format = DateTimePickerFormat.Custom
        dt_from.CustomFormat = dtFormat()
        dt_to.CustomFormat = dtFormat()
        ' Lists the saved purchases dated between dt_from and dt_to, so the grid on the right is
        ' filled from the first display.
        FillGridview()

    End Sub
    ''' <summary>
    ''' con is appended to the item query as it stands, so it must begin with " and ..." (as
    ''' cmb_group passes it). An empty string loads every item. Both collections are rebuilt from
    ''' scratch, so each call replaces the previous suggestions rather than adding to them.
    ''' </summary>
    Sub Autofillitem(Optional con As String = "")
        Dim obj As New class_dm()
        Dim dt As DataTable = obj.GetStockItems(con)
        Dim col As New AutoCompleteStringCollection()
        Dim col2 As New AutoCompleteStringCollection()
        If dt.Rows.Count > 0 Then
            For j = 0 To dt.Rows.Count - 1
                col.Add(dt(j)("item_name"))
                col2.Add(dt(j)("item_id"))
            Next
        End If
        txt_item.AutoCompleteCustomSource = col
        txt_item.AutoCompleteSource = AutoCompleteSource.CustomSource
        txt_item_id.AutoCompleteCustomSource = col2
        txt_item_id.AutoCompleteSource = AutoCompleteSource.CustomSource
    End Sub

    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Panel1.Paint

    End Sub

    Private Sub cmb_supplier_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_supplier.SelectedIndexChanged

    End Sub

    Private Sub cmb_supplier_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmb_supplier.SelectedValueChanged

    End Sub

    Private Sub btn_close_Click(sender As Object, e As EventArgs) Handles btn_close.Click
        Me.Close()

    End Sub

    Private Sub grid_view_CellContentClick(sender As Object, e As DataGridViewCellEventArgs)

    End Sub

    ''' <summary>
    ''' Only the delete column is filled with "X" by ListItems and filGridview_edit, so the text
    ''' test picks out that column; any answer other than No removes the row and the totals are
    ''' summed again.
    ''' </summary>
    Private Sub grid_view_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_view.CellClick
        If grid_view.Rows.Count > 0 Then
            If grid_view.CurrentCell.Value.ToString = "X" Then
                If MsgBox("Do you want to delete this item?", MsgBoxStyle.YesNo) <> MsgBoxResult.No Then
                    grid_view.Rows.RemoveAt(grid_view.CurrentRow.Index)
                    AmntTotal()
                End If
            End If
        End If
    End Sub

    Private Sub txt_item_TextChanged(sender As Object, e As EventArgs) Handles txt_item.TextChanged

    End Sub

    ''' <summary>
    ''' Enter looks up the typed name only when it has at least four characters. A match fills unit
    ''' and id and moves focus to the batch box; no match leaves the boxes as they were (the Leave
    ''' handler is the one that reports it).
    ''' </summary>
    Private Sub txt_item_KeyUp(sender As Object, e As KeyEventArgs) Handles txt_item.KeyUp
        If e.KeyValue = Keys.Enter Then
            If txt_item.Text.Length > 3 Then
                Dim obj As New class_dm()
                ' Single quotes are doubled so a name containing an apostrophe still forms a valid
                ' string literal in the filter.
                Dim dt As DataTable = obj.GetStockItems(" and item_name='" & txt_item.Text.Replace("'", "''") & "' ")
                If dt.Rows.Count > 0 Then
                    If Not IsDBNull(dt(0)("item_unit")) Then
                        txt_uni.Text = dt(0)("item_unit")
                        txt_item_id.Text = dt(0)("item_id")
                        txt_batch.Focus()
                    Else
                        txt_uni.Text = ""
                    End If
                    If Not IsDBNull(dt(0)("item_id")) Then
                        txt_item_id.Text = dt(0)("item_id")
                    Else
                        txt_item_id.Text = ""
                    End If
                End If
            End If
        End If
        ' Emptying the item box also empties unit and id, and ListItems will not add a line
        ' without an id.
        If txt_item.Text = "" Then
            txt_uni.Text = ""
            txt_item_id.Text = ""
        End If

    End Sub

    Private Sub grid_view_CellContentClick_1(sender As Object, e As DataGridViewCellEventArgs) Handles grid_view.CellContentClick

    End Sub

    Private Sub txt_rt_TextChanged(sender As Object, e As EventArgs) Handles txt_rt.TextChanged

    End Sub

    Private Sub btn_add_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub txt_amnt_TextChanged(sender As Object, e As EventArgs) Handles txt_amnt.TextChanged


    End Sub


    Private Sub txt_amnt_KeyUp(sender As Object, e As KeyEventArgs) Handles txt_amnt.KeyUp


    End Sub

    ''' <summary>
    ''' Asc of the typed character is 13 for Enter, the same number as Keys.Enter. The same Enter
    ''' handling is also wired to the MRP and quantity boxes.
    ''' </summary>
    Private Sub txt_amnt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_amnt.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            ListItems()
            AmntTotal()

        End If
    End Sub
    Private Sub cmb_group_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_group.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' An index above 0 narrows the item suggestions to the chosen group's items; index 0 leaves
    ''' the current suggestions in place. Either way, the item, id and unit boxes are emptied so a
    ''' line cannot mix an item from another group.
    ''' </summary>
    Private Sub cmb_group_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmb_group.SelectedValueChanged
        Dim obj As New class_dm()
        If cmb_group.SelectedIndex > 0 Then
            Autofillitem("  and si.group_id=" & Val(cmb_group.SelectedValue))
            txt_item.Text = ""
            txt_item_id.Text = ""
            txt_uni.Text = ""
        End If
        txt_item.Text = ""
        txt_item_id.Text = ""
        txt_uni.Text = ""
    End Sub

    Private Sub txt_batch_TextChanged(sender As Object, e As EventArgs) Handles txt_batch.TextChanged

    End Sub

    Private Sub txt_batch_KeyUp(sender As Object, e As KeyEventArgs) Handles txt_batch.KeyUp

    End Sub
    ''' <summary>
    ''' The rate is the cost divided by the quantity, and the amount is that rate times the
    ''' quantity. For example, cost 500 and quantity 4 give rate 125 and amount 500. Val of an empty
    ''' or zero quantity gives 0, and the Double division then yields infinity or NaN rather than
    ''' raising an error.
    ''' </summary>
    Private Sub GetAmnt()
        txt_rt.Text = Val(txt_cost.Text) / Val(txt_qty.Text)
        Dim _tot As Double = Val(txt_rt.Text)
        Dim _qty As Double = Val(txt_qty.Text)
        txt_amnt.Text = _tot * _qty
    End Sub
    Private Sub txt_qty_TextChanged(sender As Object, e As EventArgs) Handles txt_qty.TextChanged

    End Sub

    ''' <summary>
    ''' Every key released in the quantity box recomputes rate and amount, whereas the cost box does
    ''' so only when a quantity is present.
    ''' </summary>
    Private Sub txt_qty_KeyUp(sender As Object, e As KeyEventArgs) Handles txt_qty.KeyUp
        GetAmnt()


    End Sub

    Private Sub txt_discount_TextChanged(sender As Object, e As EventArgs) Handles txt_mrp.TextChanged

    End Sub

    ''' <summary>
    ''' Opens the stock item form with z set to 1, then moves it and sizes it to the primary
    ''' screen's working area.
    ''' </summary>
    Private Sub btn_add_Click_1(sender As Object, e As EventArgs) Handles btn_add.Click
        frm_stock_item.z = 1
        frm_stock_item.Show()
        frm_stock_item.Location = New Point(50, 30)
        frm_stock_item.Size = Screen.PrimaryScreen.WorkingArea.Size

    End Sub
    ''' <summary>
    ''' Sums the amount column of every grid line into txt_tot, then subtracts the discount for the
    ''' grand total. For example, lines of 500 and 300 with a discount of 50 give a total of 800 and
    ''' a grand total of 750. An empty discount counts as 0 through Val.
    ''' </summary>
    Private Sub AmntTotal()
        Dim _tot As Double = 0
        For j = 0 To grid_view.Rows.Count - 1
            _tot += grid_view.Rows(j).Cells("grid_amnt").Value
        Next
        txt_tot.Text = _tot
        txt_grand_tot.Text = _tot - Val(txt_discount.Text)
    End Sub
    Private Sub frm_item_puchase_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Dim obj As New class_dm()
        Dim dt As DataTable = obj.GetStockItems("")
        Dim col As New AutoCompleteStringCollection()
        If dt.Rows.Count > 0 Then
            For j = 0 To dt.Rows.Count - 1
                col.Add(dt(j)("item_name"))
            Next
        End If
    End Sub

    Private Sub txt_discount_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_mrp.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            ListItems()
            AmntTotal()

        End If
    End Sub
    ''' <summary>
    ''' A line is added only when an item id has been resolved, so Enter on an unknown or empty item
    ''' does nothing.
    ''' </summary>
    Private Sub ListItems()
        If txt_item_id.Text <> "" Then
            Dim d As Integer = grid_view.Rows.Add()
            grid_view.Rows(d).Cells("grid_item").Value = txt_item.Text
            grid_view.Rows(d).Cells("grid_unit").Value = txt_uni.Text
            grid_view.Rows(d).Cells("grid_batch").Value = txt_batch.Text
            grid_view.Rows(d).Cells("grid_qty").Value = txt_qty.Text
            ' The expiry date is stored as dd-MM-yyyy text, and Save passes that text on unchanged
            ' as exp_dt.
            grid_view.Rows(d).Cells("grid_expdt").Value = Format(txt_exp_dt.Value, "dd-MM-yyyy")
            grid_view.Rows(d).Cells("grid_rate").Value = txt_rt.Text
            grid_view.Rows(d).Cells("grid_amnt").Value = txt_amnt.Text
            grid_view.Rows(d).Cells("grid_mrp").Value = txt_mrp.Text
            grid_view.Rows(d).Cells("btn_dlt").Value = "X"
            grid_view.Rows(d).Cells("grid_itemid").Value = txt_item_id.Text
            AmntTotal()
            ' clear() also empties txt_tid, so the voucher id of a purchase being edited is kept
            ' aside and put back. Otherwise btn_edit would report that nothing was selected.
            Dim __tid As String = txt_tid.Text
            ' clear() empties txt_tot as well; the Enter handlers call AmntTotal again right after
            ' ListItems, which writes the total back.
            clear()
            txt_tid.Text = __tid
            txt_item.Focus()

        End If
    End Sub
    Private Sub txt_qty_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_qty.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            ListItems()
            AmntTotal()

        End If


    End Sub

    Private Sub txt_item_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_item.KeyPress

    End Sub
    ''' <summary>
    ''' Reloads suggestions for every item with no group filter, so a group chosen earlier stops
    ''' narrowing the list once the form regains focus.
    ''' </summary>
    Private Sub frm_item_puchase_GotFocus(sender As Object, e As EventArgs) Handles Me.GotFocus
        Autofillitem()

    End Sub
    ''' <summary>
    ''' Resets the entry fields for one line, and also txt_tot and txt_tid; the discount, grand
    ''' total, invoice and grid are left for the callers to reset.
    ''' </summary>
    Private Sub clear()
        txt_item.Text = ""
        txt_uni.Text = ""
        txt_batch.Text = ""
        txt_exp_dt.Value = Now()
        txt_rt.Text = ""
        txt_qty.Text = ""
        txt_mrp.Text = ""
        txt_amnt.Text = ""
        txt_item_id.Text = ""
        txt_tot.Text = ""
        txt_tid.Text = ""
    End Sub
    ''' <summary>
    ''' Cash and credit hide and disable the cheque and bank panels; every other choice shows them.
    ''' txt_pay_acc gets the same account code that Save uses for the mode, and txt_sub_code gets
    ''' the matching sub code: 0 for cash, the supplier for credit, the bank otherwise.
    ''' </summary>
    Private Sub Payment_panel()
        If rd_cash.Checked Then
            pnl_cheque.Enabled = False
            pnl_cheque.Visible = False
            txt_pay_acc.Text = 10001001
            pnl_paybnk.Enabled = False
            pnl_paybnk.Visible = False
            txt_chqueno.Text = ""
            ' Setting SelectedValue raises the bank combo's change handler, which also writes
            ' txt_sub_code; the next line then sets it explicitly.
            cmb_bank.SelectedValue = 0
            txt_sub_code.Text = 0
        ElseIf rad_credit.Checked Then
            pnl_cheque.Enabled = False
            pnl_cheque.Visible = False
            txt_pay_acc.Text = 44001001
            pnl_paybnk.Enabled = False
            pnl_paybnk.Visible = False
            txt_chqueno.Text = ""
            cmb_bank.SelectedValue = 0
            txt_sub_code.Text = cmb_supplier.SelectedValue
        Else
            pnl_cheque.Enabled = True
            pnl_cheque.Visible = True
            txt_pay_acc.Text = 10002001
            pnl_paybnk.Enabled = True
            pnl_paybnk.Visible = True

            txt_chqueno.Text = ""
            txt_sub_code.Text = Val(cmb_bank.SelectedValue)

        End If
    End Sub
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

    Private Sub Label40_Click(sender As Object, e As EventArgs) Handles Label40.Click

    End Sub
    ''' <summary>
    ''' tid stays -1 for a new purchase, while btn_edit passes the loaded voucher id. Save sends it
    ''' as both t_id and old_tid, and the call to SaveStockPurchase decides whether a new voucher or
    ''' an update is written.
    ''' </summary>
    Private Sub Save(Optional tid As Long = -1)
        Dim _Error As String = ""
        ' The invoice number is the only field checked before saving.
        If txt_invoice.Text = "" Then
            _Error = "please enter the invoice no." & vbCrLf
        End If
        If _Error <> "" Then
            MsgBox(_Error)
            Exit Sub
        End If
        Dim obj As New class_trans()
        obj.t_type = 14
        obj.t_date = pay_dt.Text
        obj.t_id = Val(tid)
        obj.old_tid = Val(tid)
        obj.t_status = 11
        obj.description = "Stock item purchasing"
        obj.doc_type = "vr"
        obj.Payee = cmb_supplier.Text
        Dim _a_code As Integer = 0
        Dim _sub_id As String = ""

        ' Each payment mode picks the account code and sub id for the payment-side row. Credit
        ' uses the supplier as the sub id, bank and UPI use the chosen bank, and cash uses 0.
        If rad_credit.Checked Then
            obj.pay_mode = 5
            _a_code = 44001001
            _sub_id = cmb_supplier.SelectedValue
        ElseIf rd_bank.Checked Then
            obj.pay_mode = 2
            obj.bank_id = cmb_bank.SelectedValue
            obj.pay_ref = txt_chqueno.Text
            _a_code = 10002001
            _sub_id = cmb_bank.SelectedValue
        ElseIf rd_cash.Checked Then
            obj.pay_mode = 1
            _a_code = 10001001
            _sub_id = 0
        ElseIf rd_cheque.Checked Then
            obj.pay_mode = 3
            obj.bank_id = cmb_bank.SelectedValue
            obj.pay_ref = txt_chqueno.Text
        ElseIf rd_upi.Checked Then
            obj.pay_mode = 4
            obj.bank_id = cmb_bank.SelectedValue
            obj.pay_ref = txt_chqueno.Text
            _a_code = 10002001
            _sub_id = cmb_bank.SelectedValue
        End If
        ' The three account rows are numbered 1 to 3 in their last column. The supplier row
        ' carries the gross total and the only 1 in the fourth column; filGridview_edit later
        ' filters on debit=1. With total 1000 and discount 50, the rows carry 1000, 950 and 50, so
        ' the payment and discount rows add up to the supplier row.
        obj.arrayTrans.Rows.Add(70001001, cmb_supplier.SelectedValue, 0, 1, Val(txt_tot.Text), 1)
        obj.arrayTrans.Rows.Add(_a_code, _sub_id, 0, 0, Val(txt_grand_tot.Text), 2)
        obj.arrayTrans.Rows.Add(61003001, cmb_supplier.SelectedValue, 0, 0, Val(txt_discount.Text), 3)

        ' Each detail row pairs the purchase code with the account on the other side. The discount
        ' row is written only when the discount is above zero, so its sequence number is 2 only in
        ' that case.
        obj.arrayTransDetails.Rows.Add(70001001, cmb_supplier.SelectedValue, _a_code, _sub_id, 0, Val(txt_grand_tot.Text), 1)
        If Val(txt_discount.Text) > 0 Then
            obj.arrayTransDetails.Rows.Add(70001001, cmb_supplier.SelectedValue, 61003001, cmb_supplier.SelectedValue, 0, Val(txt_discount.Text), 2)
        End If
        Dim _cheque_no As String = ""
        If txt_chqueno.Text <> "" Then
            _cheque_no = Val(txt_chqueno.Text)
        End If


        ' One goods row is added per grid line in the same order, so index k in arrayGoods matches
        ' grid row k.
        For k = 0 To grid_view.Rows.Count - 1
            obj.arrayGoods.Rows.Add()
            obj.arrayGoods(k).Item("item_id") = grid_view.Rows(k).Cells("grid_itemid").Value
            obj.arrayGoods(k).Item("unit") = grid_view.Rows(k).Cells("grid_unit").Value
            obj.arrayGoods(k).Item("rate") = Val(grid_view.Rows(k).Cells("grid_rate").Value)
            obj.arrayGoods(k).Item("batch_no") = grid_view.Rows(k).Cells("grid_batch").Value
            obj.arrayGoods(k).Item("exp_dt") = grid_view.Rows(k).Cells("grid_expdt").Value
            obj.arrayGoods(k).Item("qty") = grid_view.Rows(k).Cells("grid_qty").Value
            ' A blank MRP defaults to the rate plus 3 percent; for example, rate 200 gives 206.
            If grid_view.Rows(k).Cells("grid_mrp").Value.ToString = "" Then
                obj.arrayGoods(k).Item("mrp") = Val(grid_view.Rows(k).Cells("grid_rate").Value) * 103 / 100
            Else
                obj.arrayGoods(k).Item("mrp") = grid_view.Rows(k).Cells("grid_mrp").Value
            End If

            obj.arrayGoods(k).Item("amount") = grid_view.Rows(k).Cells("grid_amnt").Value
        Next

        If obj.SaveStockPurchase() = False Then
            MsgBox("Sorry,something wrong.")
        Else
            MsgBox("Success.")
            ' After a successful save the line grid is emptied and the purchase list reloaded; the
            ' entry fields for a single line are not cleared here.
            grid_view.Rows.Clear()
            Call FillGridview()
            txt_discount.Text = ""
            txt_grand_tot.Text = ""
            txt_tot.Text = ""
            txt_tid.Text = ""
            txt_invoice.Text = ""

        End If
    End Sub
    Private Sub btn_save_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        Save()
    End Sub

    Private Sub cmb_bank_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_bank.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' The sub code follows the chosen bank, and index 0 resets it to 0.
    ''' </summary>
    Private Sub cmb_bank_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmb_bank.SelectedValueChanged
        If cmb_bank.SelectedIndex > 0 Then
            txt_sub_code.Text = cmb_bank.SelectedValue
        Else
            txt_sub_code.Text = 0
        End If
    End Sub
    Private Sub FillGridview()
        Dim objtrns As New class_trans()
        ' Asks for vouchers of type 14, the type Save writes, dated between the two pickers.
        Dim dt As DataTable = objtrns.GetVoucherDetails(dt_from.Value, dt_to.Value, 14, 1, "")
        grid_view1.Rows.Clear()

        If dt.Rows.Count > 0 Then

            For j = 0 To dt.Rows.Count - 1

                Dim nn As Integer = grid_view1.Rows.Add()

                grid_view1.Rows(nn).Cells("grid_invoice").Value = dt(j)("invoice_no")
                grid_view1.Rows(nn).Cells("grid_suplier").Value = dt(j)("payee")
                grid_view1.Rows(nn).Cells("grid_tid").Value = dt(j)("t_id")
                ' The "Select" text is what grid_view1_CellClick checks for before loading a
                ' voucher.
                grid_view1.Rows(nn).Cells("btn_select").Value = "Select"
            Next
        End If
    End Sub

    Private Sub grid_view1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_view1.CellContentClick

    End Sub

    Private Sub Panel3_Paint(sender As Object, e As PaintEventArgs) Handles Panel3.Paint

    End Sub

    ''' <summary>
    ''' Any click switches the buttons into edit mode (edit and clear shown, save and close hidden),
    ''' but the voucher loads only when the clicked cell is the Select button.
    ''' </summary>
    Private Sub grid_view1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_view1.CellClick
        btn_edit.Enabled = True
        btn_edit.Visible = True
        btn_clear.Enabled = True
        btn_clear.Visible = True
        btn_save.Visible = False
        btn_save.Enabled = False
        btn_close.Visible = False
        btn_close.Enabled = False
        Dim _tid As Integer = -1
        If grid_view1.CurrentCell.Value.ToString = "Select" Then
            _tid = CInt(grid_view1.CurrentRow.Cells("grid_tid").Value)
            filGridview_edit(_tid)
        End If

    End Sub
    ''' <summary>
    ''' Rebuilds the entry screen from a saved voucher. Goods lines come from the stock purchase
    ''' query, totals from the transaction detail rows, and the payment mode from payment_trans; the
    ''' supplier and group come from the first goods row. Nothing is loaded when the voucher has no
    ''' goods rows.
    ''' </summary>
    Private Sub filGridview_edit(ByVal tid As Long)
        Dim obj As New class_trans()
        Dim dt As DataTable = obj.GetStockPurchase(" and debit=1 and tm.t_id=" & tid)
        grid_view.Rows.Clear()
        grid_view.RowTemplate.Height = 30
        If dt.Rows.Count > 0 Then
            For j = 0 To dt.Rows.Count - 1
                Dim nn As Integer = grid_view.Rows.Add()
                grid_view.Rows(nn).Cells("grid_item").Value = dt(j)("item_name")
                grid_view.Rows(nn).Cells("grid_unit").Value = dt(j)("item_unit")
                grid_view.Rows(nn).Cells("grid_batch").Value = dt(j)("batch_no")
                grid_view.Rows(nn).Cells("grid_qty").Value = dt(j)("qty")
                grid_view.Rows(nn).Cells("grid_expdt").Value = Format(dt(j)("exp_dt"), "dd-MM-yyyy")
                grid_view.Rows(nn).Cells("grid_rate").Value = dt(j)("rate")
                ' The amount is recomputed as quantity times rate instead of being read back; for
                ' example, 4 at 125 gives 500.
                grid_view.Rows(nn).Cells("grid_amnt").Value = dt(j)("qty") * dt(j)("rate")
                grid_view.Rows(nn).Cells("grid_mrp").Value = dt(j)("mrp")
                grid_view.Rows(nn).Cells("grid_itemid").Value = dt(j)("item_id")
                grid_view.Rows(nn).Cells("btn_dlt").Value = "X"

            Next

            Dim dt2 As DataTable = obj.GetTransDetails(" and td.t_id=" & tid)
            Dim total = ""
            Dim discount = ""
            Dim grand_tot = ""
            txt_discount.Text = ""
            For j = 0 To dt2.Rows.Count - 1
                ' Account rows are sorted by code, reversing the three rows Save writes. The
                ' purchase code fills the total and the discount code fills the discount. Any
                ' other code is treated as the payment side and fills the grand total, and a bank
                ' code there also reselects the bank.
                If dt2(j)("a_code") = 70001001 Then
                    grand_tot = dt2(j)("amount")
                    txt_tot.Text = grand_tot
                ElseIf dt2(j)("a_code") = 61003001 Then

                    discount = dt2(j)("amount")
                    txt_discount.Text = discount

                Else
                    total = dt2(j)("amount")
                    txt_grand_tot.Text = total
                    If dt2(j)("a_code") = 10002001 Then cmb_bank.SelectedValue = dt2(j)("sub_code")
                End If
            Next
            ' The payment mode the save wrote (1 cash, 2 bank, 3 cheque, 4 UPI, 5 credit), then its
            ' reference, which the mode's panel empties.
            For Each p As DataRow In oDb.selectdata("select pay_mode, pay_ref from payment_trans where t_id=@p0", tid).Rows
                Dim modes = {rd_cash, rd_bank, rd_cheque, rd_upi, rad_credit}
                ' pay_mode 1 to 5 indexes the array from 0. For example, a stored 5 checks
                ' rad_credit at index 4. Checking a radio raises its change handler, which resets
                ' the panels, the account box and the reference.
                modes(p("pay_mode") - 1).Checked = True
                txt_chqueno.Text = "" & p("pay_ref")
            Next
            txt_tid.Text = dt(0)("t_id")
            txt_invoice.Text = dt(0)("invoice_no")
            txt_invoce_dt.Value = dt(0)("invoice_dt")
            ' The stored supplier and group ids are set, then the combos are rebuilt with the same
            ' id passed as the last argument, where the load passes "0".
            cmb_supplier.SelectedValue = dt(0)("suppl_id")
            Dim obj2 As New class_entity()
            CreateCombo(obj2.GetSuppliers(""), cmb_supplier, "supplier_id", "ent_name", dt(0)("suppl_id"))
            cmb_group.SelectedValue = dt(0)("group_id")
            CreateCombo(obj2.GetStockGroup(), cmb_group, "group_id", "group_name", dt(0)("group_id"))

        End If
    End Sub

    ''' <summary>
    ''' Only a positive voucher id in txt_tid counts as a selection. The save reuses that id, the
    ''' purchase list is reloaded and the entry fields are cleared.
    ''' </summary>
    Private Sub btn_edit_Click(sender As Object, e As EventArgs) Handles btn_edit.Click
        Dim _tid As String = txt_tid.Text
        If Val(_tid) < 1 Then
            MsgBox("You didn't select anyone for editing.")
            Exit Sub
        End If
        Save(_tid)
        FillGridview()
        clear()

    End Sub

    ''' <summary>
    ''' Goes beyond clear() by also emptying the totals, the line grid and the invoice, and by
    ''' resetting the group and supplier combos to "0".
    ''' </summary>
    Private Sub btn_clear_Click(sender As Object, e As EventArgs) Handles btn_clear.Click
        clear()
        txt_discount.Text = ""
        txt_tid.Text = ""
        txt_tot.Text = ""
        txt_grand_tot.Text = ""
        grid_view.Rows.Clear()
        txt_invoice.Text = ""
        cmb_group.SelectedValue = "0"
        cmb_supplier.SelectedValue = "0"
    End Sub

    Private Sub Panel2_Paint(sender As Object, e As PaintEventArgs) Handles Panel2.Paint

    End Sub

    Private Sub txt_item_id_TextChanged(sender As Object, e As EventArgs) Handles txt_item_id.TextChanged

    End Sub

    Private Sub txt_discount_TextChanged_1(sender As Object, e As EventArgs) Handles txt_discount.TextChanged

    End Sub

    ''' <summary>
    ''' The grand total follows each key typed in the discount box.
    ''' </summary>
    Private Sub txt_discount_KeyUp(sender As Object, e As KeyEventArgs) Handles txt_discount.KeyUp
        AmntTotal()
    End Sub

    Private Sub txt_tot_TextChanged(sender As Object, e As EventArgs) Handles txt_tot.TextChanged

    End Sub

    ''' <summary>
    ''' Leaving the item box repeats the Enter lookup, but a name of four or more characters with no
    ''' match is reported, and the name, unit and id are emptied. Names shorter than four characters
    ''' are not looked up.
    ''' </summary>
    Private Sub txt_item_Leave(sender As Object, e As EventArgs) Handles txt_item.Leave
        If txt_item.Text.Length > 3 Then
            Dim obj As New class_dm()
            Dim dt As DataTable = obj.GetStockItems(" and item_name='" & txt_item.Text.Replace("'", "''") & "' ")
            If dt.Rows.Count > 0 Then
                If Not IsDBNull(dt(0)("item_unit")) Then
                    txt_uni.Text = dt(0)("item_unit")
                    txt_item_id.Text = dt(0)("item_id")
                    txt_batch.Focus()
                Else
                    txt_uni.Text = ""
                End If
                If Not IsDBNull(dt(0)("item_id")) Then
                    txt_item_id.Text = dt(0)("item_id")
                Else
                    txt_item_id.Text = ""
                End If
            Else
                MsgBox("No such item")
                txt_item.Text = ""

                txt_uni.Text = ""
                txt_item_id.Text = ""
                Exit Sub
            End If
        End If
        If txt_item.Text = "" Then
            txt_uni.Text = ""
            txt_item_id.Text = ""
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        FillGridview()
    End Sub

    Private Sub txt_cost_TextChanged(sender As Object, e As EventArgs) Handles txt_cost.TextChanged

    End Sub

    ''' <summary>
    ''' Without a quantity the rate and amount are left as they are, since GetAmnt divides by the
    ''' quantity.
    ''' </summary>
    Private Sub txt_cost_KeyUp(sender As Object, e As KeyEventArgs) Handles txt_cost.KeyUp
        If txt_qty.Text <> "" Then
            GetAmnt()

        End If
    End Sub

    ''' <summary>
    ''' Credit sets only the account box here; the panels and sub code are changed by Payment_panel.
    ''' </summary>
    Private Sub rad_credit_CheckedChanged(sender As Object, e As EventArgs) Handles rad_credit.CheckedChanged
        If rad_credit.Checked Then
            txt_pay_acc.Text = 44001001
        End If
    End Sub

    Private Sub Label11_Click(sender As Object, e As EventArgs) Handles Label11.Click

    End Sub
End Class
