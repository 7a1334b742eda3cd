''' <summary>Stock masters through their screens.</summary>
Public Class StockTests
    ''' <summary>Makes a stock group and an item in it; returns the item's id.</summary>
    Friend Shared Function NewItem(group As String, item As String) As Integer
        ' OpenMenu logs in if needed and closes any open screens first, so the group screen starts
        ' empty.
        Ui.OpenMenu("Stock groups")
        Forms.frm_stock_group.txt_group.Text = group
        ' The group save's message is not checked, so a group that already exists does not stop
        ' the item from being added to it; the second NewItem call in
        ' GroupsItemsAndSuppliersAreMade depends on this.
        Ui.Shown(Sub() Forms.frm_stock_group.btn_save.PerformClick())
        Ui.OpenMenu("Stock items")
        Dim f = Forms.frm_stock_item
        ' FindStringExact ignores case but must match the whole text. It returns -1 when the group
        ' is missing, which leaves no group chosen, so the save would show the "Choose the group"
        ' message and the assert below would fail.
        f.cmb_grp.SelectedIndex = f.cmb_grp.FindStringExact(group)
        f.txt_item.Text = item
        f.txt_unit.Text = "Nos"
        ' The unit and sale profit are fixed values, so every item made here gets the same ones.
        f.txt_sale_prft.Text = "5"
        ' Comparing the whole list means the save must show exactly one box, "Saved."; an extra
        ' box or an escaped exception (which Ui records as "Type: message") fails the assert.
        Assert.Equal({"Saved."}, Ui.Shown(Sub() f.btn_save.PerformClick()))
        ' The name is put into the SQL text and Scalar returns the first row, so item names must
        ' be unique across a test. The Object result converts implicitly to Integer.
        Return Scalar("select item_id from stock_items where item_name='" & item & "'")
    End Function

    ''' <summary>Makes a supplier on its screen; returns its id.</summary>
    Friend Shared Function NewSupplier(name As String) As String
        Ui.OpenMenu("Suppliers")
        Forms.frm_supplier.txt_name.Text = name
        ' The supplier save's message is ignored; the id is looked up afterwards by name.
        Ui.Shown(Sub() Forms.frm_supplier.btn_save.PerformClick())
        ' Supplier rows hold no name of their own, so the name is matched through entities. The id
        ' is returned as text because callers use it as a combo SelectedValue and as a quoted sub
        ' code in queries.
        Return Scalar("select supplier_id from suppliers s inner join entities e on e.ent_id=s.supplier_id where ent_name='" & name & "'")
    End Function

    ''' <summary>Enters an item's opening stock on its screen.</summary>
    Friend Shared Sub OpeningStock(group As String, item As String, qty As Integer, rate As Double)
        Ui.OpenMenu("Opening stock")
        Dim f = Forms.frm_Op_stocks1
        f.cmb_group.SelectedIndex = f.cmb_group.FindStringExact(group)
        f.txt_item.Text = item
        ' Ui.Key calls the screen's private KeyUp handler with an Enter key, as pressing Enter in
        ' the item box would. It runs before the batch and prices are filled.
        Ui.Key(f, "txt_item_KeyUp", f.txt_item, New KeyEventArgs(Keys.Enter))
        f.txt_batch.Text = "B1"
        ' Assigning Double values to Text converts them in the current culture's number format.
        f.txt_rt.Text = rate
        ' MRP is set 20% above the rate; for example, a rate of 20 gives 24.
        f.txt_mrp.Text = rate * 1.2
        f.txt_qty.Text = qty
        ' The KeyUp handler runs as if a digit key had been pressed after the quantity. With 12 at
        ' 30 the listed amount becomes 360, as AnOpeningStockLineIsListedAndDeleted checks.
        Ui.Key(f, "txt_qty_KeyUp", f.txt_qty, New KeyEventArgs(Keys.D0))
        ' Only the last box is checked, because the save may show others first. Last throws if no
        ' box appeared at all.
        Assert.Equal("Success.", Ui.Shown(Sub() f.btn_save.PerformClick()).Last())
    End Sub

    ''' <summary>
    ''' Two bank-paid lump-sum vouchers are entered one after the other on the same screen. Deleting
    ''' the second must leave only the first in the ledger.
    ''' </summary>
    <Fact>
    Public Sub LumpSumPurchasesArePaidFromTheChosenBankTwiceInARow()
        ' The supplier is made here directly rather than through NewSupplier, because its id is
        ' never needed.
        Ui.OpenMenu("Suppliers")
        Forms.frm_supplier.txt_name.Text = "Thrissur Stores"
        Ui.Shown(Sub() Forms.frm_supplier.btn_save.PerformClick())
        Dim bank = BankTests.NewBank("Federal Bank Irinjalakuda")
        Ui.OpenMenu("Purchase voucher")
        Dim f = Forms.frm_itm_purchase
        ' Bank mode is set once, before the loop, so the second voucher relies on it staying
        ' checked after the first save.
        f.rd_bank.Checked = True
        ' the second voucher is entered on the same screen after the first one's save
        For Each amount In {"1200", "800"}
            ' Supplier, bank, amount and description are set again on each pass instead of being
            ' trusted to survive the save.
            f.cmb_supplier.SelectedIndex = f.cmb_supplier.FindStringExact("Thrissur Stores")
            f.cmb_bank.SelectedValue = bank
            f.txt_amnt.Text = amount
            f.txt_desc.Text = "Stationery bulk"
            ' The save's confirmation is answered "Yes". Answer goes back to "OK" right after, so
            ' later boxes anywhere get the default.
            Ui.Answer = "Yes"
            Assert.Equal("Success.", Ui.Shown(Sub() f.btn_save.PerformClick()).Last())
            Ui.Answer = "OK"
        Next
        ' Both vouchers debit 70001001 and credit 10002001 under this bank: 1200 + 800 = 2000. The
        ' sum comes back as Object, hence CDec.
        Assert.Equal(2000D, CDec(Scalar("select sum(amount) from vw_trans where dr_code=70001001 and cr_code=10002001 and cr_sub_code='" & bank & "'")))
        ' the second voucher is listed and deleted
        f.btn_slct.PerformClick()
        ' "And" checks both cells on every row. Single throws unless exactly one listed voucher is
        ' 800 for this supplier.
        Dim row = f.grid_view.Rows.Cast(Of DataGridViewRow).Single(Function(x) CDec(x.Cells("grid_amnt").Value) = 800 And x.Cells("grid_name").Value = "Thrissur Stores")
        ' The current cell and the event arguments both point at the delete button, so the handler
        ' sees that cell whichever one it reads.
        f.grid_view.CurrentCell = row.Cells("btn_delete")
        Ui.Answer = "Yes"
        ' The expected text "Deleted.." has two dots and must match exactly.
        Assert.Equal("Deleted..", Ui.Shown(Sub() Ui.Key(f, "grid_view_CellClick", f.grid_view, New DataGridViewCellEventArgs(row.Cells("btn_delete").ColumnIndex, row.Index))).Last())
        Ui.Answer = "OK"
        ' Once the 800 voucher is deleted, 2000 − 800 = 1200 is left.
        Assert.Equal(1200D, CDec(Scalar("select sum(amount) from vw_trans where dr_code=70001001 and cr_code=10002001 and cr_sub_code='" & bank & "'")))
    End Sub
    ''' <summary>
    ''' A credit sale of three notebooks must take stock out, book the member's due, and then be
    ''' offered for return on the sales-returns screen.
    ''' </summary>
    <Fact>
    Public Sub ASaleOnCreditTakesStockAndBooksTheMembersDue()
        StockTests.NewItem("Stationery", "Notebook")
        ' Fifty notebooks are stocked at a rate of 20; the bill below expects 3 × 20.
        OpeningStock("Stationery", "Notebook", 50, 20)
        ' The member gets employee code 801 and member number 81, the two keys used further down.
        MemberTests.Apply("Member before the system", "Indira K", 801, "81")
        Ui.OpenMenu("Sales")
        Dim f = Forms.frm_sales
        f.txt_emp_code.Text = "801"
        ' The Leave handler is run as a focus change would run it; it fills the member's name from
        ' the employee code.
        Ui.Key(f, "txt_emp_code_Leave", f.txt_emp_code, EventArgs.Empty)
        Assert.Equal("Indira K", f.txt_emp_name.Text)
        ' The item is typed in lower case, so the Enter lookup must ignore case.
        f.txt_itm_name.Text = "notebook"
        Ui.Key(f, "txt_itm_name_KeyUp", f.txt_itm_name, New KeyEventArgs(Keys.Enter))
        ' Only the part before the decimal point is compared, so "50" and "50.00" both pass.
        Assert.Equal("50", f.txt_avail_qty.Text.Split("."c)(0))
        f.txt_qty.Text = "3"
        ' A TextChanged handler is run with the quantity box as sender and key arguments.
        ' Reflection accepts this because the handler's parameter is EventArgs.
        Ui.Key(f, "txt_rt_TextChanged", f.txt_qty, New KeyEventArgs(Keys.D3))
        ' Chr(13) is Enter. Pressing it in the quantity box adds the line to the bill grid.
        Ui.Key(f, "txt_qty_KeyPress", f.txt_qty, New KeyPressEventArgs(Chr(13)))
        Assert.Equal(1, f.grid_view.Rows.Count)
        ' The total is 3 × 20 = 60, the opening rate.
        Assert.Equal("60", f.txt_rpt_tot.Text)
        f.rad_credit.Checked = True
        ' A credit save shows no message box, only a print preview. Ui records the preview as
        ' "preview" after it closes it.
        Assert.Equal({"preview"}, Ui.Shown(Sub() f.btn_save.PerformClick()))
        Dim id As String = Scalar("select memb_id from memb_profile where emp_code=801")
        ' The sale writes exactly the 3 units out against the item.
        Assert.Equal(3D, CDec(Scalar("select stock_out from stock_trans_master sm inner join stock_items si on si.item_id=sm.item_id where item_name='Notebook'")))
        ' The credit sale leaves a due of 60 on account 21001000 for this member.
        Assert.Equal(60D, CDec(Scalar("select amount from member_dues where acc_code=21001000 and ent_id='" & id & "'")))
        Assert.Equal(60D, CDec(Scalar("select sum(amount) from vw_trans where cr_code=50001001 and cr_sub_code='" & id & "'")))
        ' Scalar's count(*) comes back as Long, so the expected value is 0L.
        Assert.Equal(0L, Scalar("select count(*) from sales_details where bill_id<100"))
        ' the member's receipts of the month are found and a receipt's items ticked for return
        Ui.OpenMenu("Sales returns")
        Dim r = Forms.frm_sales_returns
        r.txt_memb_code.Text = "81"
        ' Both missing fields are reported in one box, joined by CrLf.
        Assert.Equal({"Please select year" & vbCrLf & "Please select month"}, Ui.Shown(Sub() r.Button2.PerformClick()))
        ' The current year and month are chosen because the sale was just saved under today's
        ' date.
        r.cmb_year.SelectedValue = CStr(Now.Year)
        r.cmb_month.SelectedValue = CStr(Now.Month)
        r.Button2.PerformClick()
        Assert.Equal("Indira K", r.lbl_name.Text)
        ' The receipt's "sel" cell is made current before its click handler runs, so the popup
        ' opens on that receipt.
        r.grid_details.CurrentCell = r.grid_details.Rows(0).Cells("sel")
        Ui.Key(r, "grid_details_CellClick", r.grid_details, New DataGridViewCellEventArgs(r.grid_details.CurrentCell.ColumnIndex, 0))
        Dim p = Forms.frm_sales_return_popup
        Assert.Equal("Notebook", p.grid_sold_items.Rows(0).Cells("item_name").Value)
        p.grid_sold_items.CurrentCell = p.grid_sold_items.Rows(0).Cells("sel")
        ' Ticking the only sold line brings the popup's total to the whole 60.
        Ui.Key(p, "grid_sold_items_CellClick", p.grid_sold_items, New DataGridViewCellEventArgs(0, 0))
        Assert.Equal("60", p.txt_tot.Text)
        ' with no rows, a click on a header changes nothing
        p.grid_sold_items.Rows.Clear()
        ' Row index -1 is the header row, so the handler is given a click that is not on any line.
        Ui.Key(p, "grid_sold_items_CellClick", p.grid_sold_items, New DataGridViewCellEventArgs(0, -1))
        Assert.Equal("60", p.txt_tot.Text)
    End Sub
    ''' <summary>
    ''' A credit purchase is saved, reopened and edited, partly returned, paid, and then the return
    ''' is deleted; stock and the supplier's ledger are checked at each step.
    ''' </summary>
    <Fact>
    Public Sub ACreditPurchaseBringsStockInAndOwesTheSupplier()
        StockTests.NewItem("Oils", "Coconut oil")
        Dim supplier = NewSupplier("Malabar Oils")
        Ui.OpenMenu("Stock purchase")
        Dim f = Forms.frm_item_puchase
        ' Each validation message ends with a line break, so even a single one carries a trailing
        ' CrLf.
        Assert.Equal({"please enter the invoice no." & vbCrLf}, Ui.Shown(Sub() f.btn_save.PerformClick()))
        f.cmb_supplier.SelectedValue = supplier
        f.txt_invoice.Text = "INV-77"
        f.txt_item.Text = "Coconut oil"
        Ui.Key(f, "txt_item_KeyUp", f.txt_item, New KeyEventArgs(Keys.Enter))
        f.txt_batch.Text = "C1"
        f.txt_qty.Text = "10"
        f.txt_rt.Text = "150"
        ' The amount is typed in as 10 × 150 rather than left for the screen to work out.
        f.txt_amnt.Text = "1500"
        f.txt_mrp.Text = "180"
        Ui.Key(f, "txt_amnt_KeyPress", f.txt_amnt, New KeyPressEventArgs(Chr(13)))
        Assert.Equal(1, f.grid_view.Rows.Count)
        f.rad_credit.Checked = True
        Ui.Answer = "Yes"
        ' With "Yes" answering the confirmation, the save's messages are not checked here; the
        ' queries below verify the result.
        Ui.Shown(Sub() f.btn_save.PerformClick())
        Ui.Answer = "OK"
        Assert.Equal(10D, CDec(Scalar("select sum(stock_in) from stock_trans_master sm inner join stock_items si on si.item_id=sm.item_id where item_name='Coconut oil'")))
        ' The purchase debits 70001001 and credits the supplier under 44001001 for 1500.
        Assert.Equal(1500D, CDec(Scalar("select sum(amount) from vw_trans where dr_code=70001001 and cr_code=44001001 and cr_sub_code='" & supplier & "'")))
        ' reopened from the list it is still on credit, and an edit keeps the supplier's credit
        Ui.OpenMenu("Stock purchase")
        ' OpenMenu closed the earlier screen. Asking My.Forms again gives the new default
        ' instance; the old reference would point at the closed form.
        f = Forms.frm_item_puchase
        ' Cash and a discount are set before the bill is picked, so the asserts below show that
        ' picking the bill resets them.
        f.rd_cash.Checked = True
        f.txt_discount.Text = "50"
        ' Button1 lists saved purchases; the bill is then found by its invoice number.
        f.Button1.PerformClick()
        Dim bill = f.grid_view1.Rows.Cast(Of DataGridViewRow).Single(Function(x) x.Cells("grid_invoice").Value = "INV-77")
        f.grid_view1.CurrentCell = bill.Cells("btn_select")
        Ui.Key(f, "grid_view1_CellClick", f.grid_view1, New DataGridViewCellEventArgs(bill.Cells("btn_select").ColumnIndex, bill.Index))
        Assert.True(f.rad_credit.Checked)
        Assert.Equal("", f.txt_discount.Text)
        Ui.Answer = "Yes"
        Assert.Equal("Success.", Ui.Shown(Sub() f.btn_edit.PerformClick()).Last())
        Ui.Answer = "OK"
        ' The edit must replace the credit entry, not add to it, so the total is still 1500.
        Assert.Equal(1500D, CDec(Scalar("select sum(amount) from vw_trans where dr_code=70001001 and cr_code=44001001 and cr_sub_code='" & supplier & "'")))
        ' four bottles go back on credit
        Dim r = EnterReturn(supplier, "4")
        ' Four bottles at 150 make 600.
        Assert.Equal("600", r.txt_tot.Text)
        ' The expected text keeps the screen's own spelling and must match exactly.
        Assert.Equal({"Please select payament mode"}, Ui.Shown(Sub() r.Button1.PerformClick()))
        r.rad_credit.Checked = True
        Ui.Answer = "Yes"
        Assert.Equal("Success.", Ui.Shown(Sub() r.Button1.PerformClick()).Last())
        Ui.Answer = "OK"
        ' Stock counts only transactions with t_status 11: 10 in − 4 returned = 6.
        Assert.Equal(6D, Stock("Coconut oil"))
        ' The return, t_type 53, debits the supplier under 44001001 for 600.
        Assert.Equal(600D, CDec(Scalar("select sum(amount) from vw_trans where t_type=53 and dr_code=44001001 and dr_sub_code='" & supplier & "'")))
        ' the supplier's bill, less the return, is then paid in cash
        Ui.OpenMenu("Other payments")
        Dim p = Forms.frm_other_payments
        ' Saving before any bills are listed is refused.
        Assert.Equal({"List a payee's bills first."}, Ui.Shown(Sub() p.btn_save.PerformClick()))
        p.cmb_payee.SelectedValue = supplier
        p.btn_list.PerformClick()
        ' The listed amounts now being paid add up to 1500 − 600 = 900.
        Assert.Equal(900D, p.grid_view.Rows.Cast(Of DataGridViewRow).Sum(Function(x) CDec(x.Cells("now_paying").Value)))
        Assert.Equal({"Paid."}, Ui.Shown(Sub() p.btn_save.PerformClick()))
        ' The 900 is paid from 10001001, debiting the supplier.
        Assert.Equal(900D, CDec(Scalar("select sum(amount) from vw_trans where dr_code=44001001 and dr_sub_code='" & supplier & "' and cr_code=10001001")))
        Assert.Equal(2100D, CDec(Scalar("select sum(rt.amount) from repayment_trans rt inner join t_details td on td.t_id=rt.bill_id where td.a_code=44001001 and td.sub_code='" & supplier & "'")))
        ' the return is listed and deleted: the bottles count again
        Assert.Equal("Deleted", DeleteReturn("Malabar Oils"))
        Assert.Equal(0L, Scalar("select count(*) from vw_trans where t_type=53 and dr_sub_code='" & supplier & "'"))
        ' With the return gone, all 10 bottles count again.
        Assert.Equal(10D, Stock("Coconut oil"))
        Assert.Equal(0, p.grid_view.Rows.Count)
    End Sub

    ''' <summary>
    ''' A consolidated sale is booked as a due from the member's salary, due at the end of the
    ''' sale's month.
    ''' </summary>
    <Fact>
    Public Sub AConsolidatedSaleIsRecoveredFromTheMonthsSalary()
        MemberTests.Apply("Member before the system", "Girija N", 802, "82")
        Dim id As String = Scalar("select memb_id from memb_profile where emp_code=802")
        Ui.OpenMenu("Consolidated sale")
        Dim f = Forms.frm_colsole_sale
        f.txt_emp_code.Text = "802"
        ' Only the employee code is filled, so the save is refused for the missing amount.
        Assert.Equal({"Enter a member's employee code and the amount."}, Ui.Shown(Sub() f.btn_save.PerformClick()))
        f.txt_amnt.Text = "845.50"
        ' A VB date literal is always read month first, whatever the culture.
        f.txt_dt.Value = #12/10/2026#
        Ui.Answer = "Yes"
        Assert.Equal("Saved.", Ui.Shown(Sub() f.btn_save.PerformClick()).Last())
        Ui.Answer = "OK"
        Assert.Equal(845.5D, CDec(Scalar("select amount from consol_sales where ent_id='" & id & "'")))
        ' Unlike Scalar, the whole table is read so that several columns of its first row can be
        ' checked.
        Dim d As DataTable = oDb.selectdata("select due_date, amount, emp_code from member_dues where acc_code=21001000 and ent_id=@p0", id)
        ' The due date expected is the last day of the month the sale is dated in.
        Assert.Equal(#12/31/2026#, d(0)("due_date"))
        Assert.Equal(845.5D, CDec(d(0)("amount")))
        ' The sale debits the member's due account 21001000 and credits 50001001 for the same
        ' 845.50.
        Assert.Equal(845.5D, CDec(Scalar("select sum(amount) from vw_trans where dr_code=21001000 and cr_code=50001001 and dr_sub_code='" & id & "'")))
    End Sub

    ''' <summary>
    ''' Groups, items and suppliers are made and their duplicate and missing-field checks tried,
    ''' then a billing item is picked from the item search list.
    ''' </summary>
    <Fact>
    Public Sub GroupsItemsAndSuppliersAreMade()
        Dim id = NewItem("Grocery", "Rice 5kg")
        ' A second item goes into the same group; the group's repeat save inside NewItem is not
        ' treated as a failure.
        NewItem("Grocery", "Rice bran oil")
        Assert.Equal("Grocery", Scalar("select group_name from stock_items si inner join stock_group sg on sg.group_id=si.group_id where item_id=" & id))
        Ui.OpenMenu("Stock groups")
        ' Typed in lower case, the group is still reported as a duplicate, so the check ignores
        ' case.
        Forms.frm_stock_group.txt_group.Text = "grocery"
        Assert.Equal({"Already in the list"}, Ui.Shown(Sub() Forms.frm_stock_group.btn_save.PerformClick()))
        Ui.OpenMenu("Stock items")
        ' A name with no group chosen is refused.
        Forms.frm_stock_item.txt_item.Text = "No group"
        Assert.Equal({"Choose the group and enter the item name."}, Ui.Shown(Sub() Forms.frm_stock_item.btn_save.PerformClick()))
        Ui.OpenMenu("Suppliers")
        Dim s = Forms.frm_supplier
        s.txt_name.Text = "Kerala Traders"
        s.txt_gst.Text = "32ABCDE"
        Assert.Equal({"Saved."}, Ui.Shown(Sub() s.btn_save.PerformClick()))
        Assert.Equal("32ABCDE", Scalar("select gst_no from suppliers s inner join entities e on e.ent_id=s.supplier_id where ent_name='Kerala Traders'"))
        ' the next supplier starts from empty boxes
        Assert.Equal({"", "", "", "", ""}, {s.txt_name.Text, s.txt_add.Text, s.txt_gst.Text, s.txt_pan.Text, s.txt_email.Text})
        s.txt_name.Text = "Kerala Traders"
        ' The supplier duplicate check has its own wording: "Already exist.".
        Assert.Equal({"Already exist."}, Ui.Shown(Sub() s.btn_save.PerformClick()))
        ' a billing item is looked up by part of its name, typed a key at a time: the list opens
        ' on the first key and narrows, and the item is picked from it
        Ui.OpenMenu("Billing items")
        ' Setting Text raises TextChanged for real, so each step runs the screen's handler without
        ' Ui.Key.
        For Each typed In {"r", "ri"}
            Forms.frm_bill_item.txt_itm_name.Text = typed
        Next
        Dim l = Forms.item_list
        Assert.True(l.Visible)
        ' Exactly two items must match "ri"; the two rice items made above do.
        Assert.Equal(2, l.grid_items.Rows.Count)
        ' and narrows as one types in its own box
        l.txt_itm_name.Text = "rice 5"
        Dim row = l.grid_items.Rows.Cast(Of DataGridViewRow).Single()
        ' A double-click on that row picks the item into the billing screen.
        Ui.Key(l, "grid_items_CellDoubleClick", l.grid_items, New DataGridViewCellEventArgs(0, row.Index))
        Assert.Equal(CStr(id), Forms.frm_bill_item.txt_item_code.Text)
        Assert.Equal("Rice 5kg", Forms.frm_bill_item.txt_itm_name.Text)
    End Sub
    ''' <summary>Adds qty of item to the bill on the sales screen.</summary>
    Private Shared Sub AddToBill(f As frm_sales, item As String, qty As String)
        f.txt_itm_name.Text = item
        Ui.Key(f, "txt_itm_name_KeyUp", f.txt_itm_name, New KeyEventArgs(Keys.Enter))
        f.txt_qty.Text = qty
        ' The handler is run with a digit key whatever quantity was typed, as after a keystroke.
        Ui.Key(f, "txt_rt_TextChanged", f.txt_qty, New KeyEventArgs(Keys.D0))
        ' Enter in the quantity box adds the line and empties the item name, which the next step
        ' depends on.
        Ui.Key(f, "txt_qty_KeyPress", f.txt_qty, New KeyPressEventArgs(Chr(13)))
        ' the Enter comes up on the emptied item name, and is let pass
        Assert.Empty(Ui.Shown(Sub() Ui.Key(f, "txt_itm_name_KeyUp", f.txt_itm_name, New KeyEventArgs(Keys.Enter))))
    End Sub
    ''' <summary>Opens Purchase returns on the supplier's first purchase and enters qty to return.</summary>
    Private Shared Function EnterReturn(supplier As String, qty As String) As frm_purchase_returs
        Ui.OpenMenu("Purchase returns")
        Dim r = Forms.frm_purchase_returs
        r.cmb_supplier.SelectedValue = supplier
        ' The date is set a day before now before the supplier's purchases are shown.
        r.txt_dt.Value = Now.AddDays(-1)
        r.btn_show.PerformClick()
        ' Row 0 is taken, so the supplier's first listed purchase is the one returned.
        r.grid_view.CurrentCell = r.grid_view.Rows(0).Cells("btn_slct")
        Ui.Key(r, "grid_view_CellClick", r.grid_view, New DataGridViewCellEventArgs(r.grid_view.CurrentCell.ColumnIndex, 0))
        r.grid_view2.CurrentCell = r.grid_view2.Rows(0).Cells("return_qty")
        r.grid_view2.Rows(0).Cells("return_qty").Value = qty
        ' The quantity goes into the cell first, then the CellLeave handler runs, as leaving the
        ' cell would, so the screen takes up the value.
        Ui.Key(r, "grid_view2_CellLeave", r.grid_view2, New DataGridViewCellEventArgs(r.grid_view2.CurrentCell.ColumnIndex, 0))
        ' The screen is returned so the caller can choose the payment mode and save.
        Return r
    End Function
    ''' <summary>Deletes the supplier's return from the list on Purchase returns; the last message.</summary>
    Private Shared Function DeleteReturn(supplier As String) As String
        Ui.OpenMenu("Purchase returns")
        Dim r = Forms.frm_purchase_returs
        ' Button2 lists the saved returns; the supplier's is picked by the name in "name_1".
        r.Button2.PerformClick()
        Dim ret = r.grid_show.Rows.Cast(Of DataGridViewRow).Single(Function(x) x.Cells("name_1").Value = supplier)
        r.grid_show.CurrentCell = ret.Cells("del")
        Ui.Answer = "Yes"
        ' The result is assigned to the function's name, so the Answer reset on the next line
        ' still runs before returning.
        DeleteReturn = Ui.Shown(Sub() Ui.Key(r, "grid_show_CellClick", r.grid_show, New DataGridViewCellEventArgs(ret.Cells("del").ColumnIndex, ret.Index))).Last()
        Ui.Answer = "OK"
    End Function
    Private Shared Function Stock(item As String) As Decimal
        ' Only transactions with t_status 11 count. For example, 10 in and 4 out gives 6. With no
        ' rows the sum is null, and CDec fails on it.
        Return CDec(Scalar("select sum(stock_in)-sum(stock_out) from stock_trans_master sm inner join stock_items si on si.item_id=sm.item_id inner join t_master t on t.t_id=sm.t_id where t_status=11 and item_name='" & item & "'"))
    End Function
    ''' <summary>
    ''' Two members' sales, one on credit and one by bank, are saved, found again by receipt number,
    ''' partly returned and then deleted, with stock and ledgers checked throughout.
    ''' </summary>
    <Fact>
    Public Sub ASavedReceiptTakesBackSomeItemsAndThenAll()
        ' Each item opens with 20 units: pens at 10, erasers at 5, rulers at 8.
        For Each it In {("Ink pen", 10), ("Eraser", 5), ("Ruler", 8)}
            NewItem("Writing", it.Item1)
            OpeningStock("Writing", it.Item1, 20, it.Item2)
        Next
        Dim bank = BankTests.NewBank("South Indian Bank Irinjalakuda")
        MemberTests.Apply("Member before the system", "Ajith C", 803, "83")
        MemberTests.Apply("Member before the system", "Beena D", 804, "84")
        Dim id As String = Scalar("select memb_id from memb_profile where emp_code=803")
        Dim id2 As String = Scalar("select memb_id from memb_profile where emp_code=804")
        Ui.OpenMenu("Sales")
        Dim f = Forms.frm_sales
        ' the member is found by member number, by Enter on the employee code or on the name
        f.txt_memb_code.Text = "9083"
        ' A member number that matches no member is reported on leaving the box.
        Assert.Equal({"Invalid member number"}, Ui.Shown(Sub() Ui.Key(f, "txt_memb_code_Leave", f.txt_memb_code, EventArgs.Empty)))
        f.txt_memb_code.Text = "83"
        Ui.Key(f, "txt_memb_code_Leave", f.txt_memb_code, EventArgs.Empty)
        Assert.Equal("803", f.txt_emp_code.Text)
        ' The name is typed in lower case, and Enter on it must still find member 804.
        f.txt_emp_name.Text = "beena d"
        Ui.Key(f, "txt_emp_name_KeyUp", f.txt_emp_name, New KeyEventArgs(Keys.Enter))
        Assert.Equal("804", f.txt_emp_code.Text)
        f.txt_emp_code.Text = "803"
        Ui.Key(f, "txt_emp_code_KeyUp", f.txt_emp_code, New KeyEventArgs(Keys.Enter))
        Assert.Equal("Ajith C", f.txt_emp_name.Text)
        AddToBill(f, "ink pen", "2")
        AddToBill(f, "eraser", "4")
        ' The bill now holds 2 × 10 + 4 × 5 + 1 × 8 = 48, before the ruler is dropped.
        AddToBill(f, "ruler", "1")
        ' the ruler comes off the pending bill and goes back to stock
        Dim ruler = f.grid_view.Rows.Cast(Of DataGridViewRow).Single(Function(x) x.Cells("itm_name").Value = "Ruler")
        ' The delete column's index comes from the grid's columns, not from a row's cell.
        Ui.Key(f, "grid_view_CellClick", f.grid_view, New DataGridViewCellEventArgs(f.grid_view.Columns("btn_dlt").Index, ruler.Index))
        Assert.Equal(2, f.grid_view.Rows.Count)
        ' After the ruler line is dropped, all 20 rulers are counted in stock.
        Assert.Equal(20D, Stock("Ruler"))
        ' the bill is parked, reopened from the pending list and saved on credit
        f.txt_bill_id.Text = ""
        ' Clearing the bill id and grid puts the screen back to a fresh bill, so the bill can only
        ' come back from the pending list.
        f.grid_view.Rows.Clear()
        Dim pending = f.grid_view2.Rows.Cast(Of DataGridViewRow).Single(Function(x) x.Cells("emp_code").Value = 803)
        Ui.Key(f, "grid_view2_CellClick", f.grid_view2, New DataGridViewCellEventArgs(0, pending.Index))
        Assert.Equal("Ajith C", f.txt_emp_name.Text)
        ' The reopened bill is pens 20 + erasers 20 = 40.
        Assert.Equal("40", f.txt_rpt_tot.Text)
        f.rad_credit.Checked = True
        Assert.Equal({"preview"}, Ui.Shown(Sub() f.btn_save.PerformClick()))
        ' the second member's sale is paid by bank, naming the bank and the reference
        f.txt_emp_code.Text = "804"
        Ui.Key(f, "txt_emp_code_KeyUp", f.txt_emp_code, New KeyEventArgs(Keys.Enter))
        ' Ruler 3 × 8 + pen 1 × 10 = 34, the amount checked below.
        AddToBill(f, "ruler", "3")
        AddToBill(f, "ink pen", "1")
        f.rd_bank.Checked = True
        ' "And" evaluates both panels; both must be enabled once bank is chosen.
        Assert.True(f.pnl_paybnk.Enabled And f.pnl_cheque.Enabled)
        f.cmb_bank.SelectedValue = bank
        f.txt_chqueno.Text = "5566"
        Assert.Equal({"preview"}, Ui.Shown(Sub() f.btn_save.PerformClick()))
        ' Sale receipts are t_type 18. This one debits bank account 10002001 for the chosen bank
        ' and credits member 804.
        Assert.Equal(34D, CDec(Scalar("select sum(amount) from vw_trans where t_type=18 and dr_code=10002001 and dr_sub_code='" & bank & "' and cr_sub_code='" & id2 & "'")))
        ' a receipt is searched for by its number, in the series of the payment mode chosen
        Dim find = Sub(number As Object, credit As Boolean)
                       ' The payment mode is set before the search, because receipts are numbered
                       ' within each mode's series.
                       If credit Then f.rad_credit.Checked = True Else f.rd_cash.Checked = True
                       f.txt_search_rpt.Text = number
                       f.btn_search.PerformClick()
                   End Sub
        ' {0} takes the column to read and {1} the member id; only active sale receipts are
        ' matched.
        Dim sale = "select {0} from receipts r inner join t_master t on t.t_id=r.t_id inner join t_details d on d.t_id=t.t_id where t_status=11 and t_type=18 and d.sub_code='{1}'"
        ' the credit receipt is found by its number and printed again, then the erasers are returned
        Dim no = Scalar(String.Format(sale, "receipt_no", id))
        ' on a month-first machine too it comes back with its own date
        Ui.InCulture("en-US", Sub() find(no, True))
        Assert.Equal(CDate(Scalar(String.Format(sale, "t_date", id))), f.txt_dt.Value.Date)
        ' btn_dupe prints the receipt again, showing only a preview.
        Assert.Equal({"preview"}, Ui.Shown(Sub() f.btn_dupe.PerformClick()))
        ' The receipt is found again in the thread's own culture before it is edited.
        find(no, True)
        Assert.True(f.butn_delete.Visible And f.btn_edit.Enabled)
        Assert.True(f.rad_credit.Checked)
        f.grid_view.Rows.Cast(Of DataGridViewRow).Single(Function(x) x.Cells("itm_name").Value = "Eraser").Cells("chk").Value = True
        ' The return edit is bt_edit, a different button from btn_edit.
        Assert.Equal({"preview"}, Ui.Shown(Sub() f.bt_edit.PerformClick()))
        Assert.Equal(20D, Stock("Eraser"))
        Dim tid = Scalar(String.Format(sale, "t.t_id", id))
        ' Only the pens remain on the credit receipt: 2 × 10 = 20.
        Assert.Equal(20D, CDec(Scalar("select sum(amount) from t_details where debit=1 and t_id=" & tid)))
        Assert.Equal(20D, CDec(Scalar("select sum(amount) from vw_trans where t_id=" & tid & " and dr_code=21001000 and cr_sub_code='" & id & "'")))
        Assert.Equal(20D, CDec(Scalar("select sum(amount) from member_dues m inner join t_master t on t.t_id=m.t_id where t_status=11 and acc_code=21001000 and ent_id='" & id & "'")))
        ' The edit keeps the receipt's category, number and payee.
        Assert.Equal({"A", no.ToString(), "Ajith C"}, {Scalar("select category from receipts where t_id=" & tid), Scalar("select receipt_no from receipts where t_id=" & tid).ToString(), Scalar("select payee from receipts where t_id=" & tid)})
        Assert.Equal(1L, Scalar("select count(*) from sales_details where ent_id='" & id & "'"))
        ' No eraser line is left in the receipt's stock details.
        Assert.Equal(0L, Scalar("select count(*) from stock_trans_details sd inner join stock_items si on si.item_id=sd.item_id where item_name='Eraser' and sd.t_id=" & tid))
        ' the bank receipt is found with its bank, edited, then returned whole
        Dim no2 = Scalar(String.Format(sale, "receipt_no", id2))
        ' The bank receipt is found through the non-credit series, then comes up with bank mode
        ' set.
        find(no2, False)
        Assert.True(f.rd_bank.Checked)
        Assert.Equal(bank, f.cmb_bank.SelectedValue)
        Assert.Equal({"preview"}, Ui.Shown(Sub() f.btn_edit.PerformClick()))
        Assert.Equal(34D, CDec(Scalar("select sum(amount) from vw_trans where t_type=18 and dr_code=10002001 and dr_sub_code='" & bank & "' and cr_sub_code='" & id2 & "'")))
        ' An unchanged edit still takes the 3 rulers: 20 − 3 = 17.
        Assert.Equal(17D, Stock("Ruler"))
        ' its ink pen is returned: the receipt keeps its bank reference
        find(no2, False)
        f.grid_view.Rows.Cast(Of DataGridViewRow).Single(Function(x) x.Cells("itm_name").Value = "Ink pen").Cells("chk").Value = True
        Assert.Equal({"preview"}, Ui.Shown(Sub() f.bt_edit.PerformClick()))
        ' After the pen comes off, the receipt keeps its cheque reference.
        Assert.Equal("5566", Scalar("select pay_ref from receipts where t_id=" & Scalar(String.Format(sale, "t.t_id", id2))))
        find(no2, False)
        Assert.Equal({"Deleted"}, Ui.Shown(Sub() f.butn_delete.PerformClick()))
        ' Deleting the receipt returns the remaining 3 rulers: back to 20.
        Assert.Equal(20D, Stock("Ruler"))
        Assert.Equal(0L, Scalar("select count(*) from vw_trans where t_type=18 and cr_sub_code='" & id2 & "'"))
        Assert.Equal(0L, Scalar("select count(*) from sales_details where ent_id='" & id2 & "'"))
        ' The delete leaves the screen with no bill id.
        Assert.Equal("", f.txt_bill_id.Text)
        ' the rest of the credit receipt comes back too
        find(no, True)
        Assert.Equal({"Deleted"}, Ui.Shown(Sub() f.butn_delete.PerformClick()))
        ' Deleting the credit receipt returns the last 2 pens, making 20.
        Assert.Equal(20D, Stock("Ink pen"))
        Assert.Equal(0L, Scalar("select count(*) from vw_trans where t_type=18 and cr_sub_code='" & id & "'"))
    End Sub
    ''' <summary>
    ''' A cash purchase of 5 is saved, reopened, its line replaced by 8 and edited; then a credit
    ''' return of 2 makes the supplier a payee only until that return is deleted.
    ''' </summary>
    <Fact>
    Public Sub ACashPurchaseIsReopenedAndItsQuantityCorrected()
        NewItem("Provisions", "Sugar 1kg")
        Dim supplier = NewSupplier("Kochi Sugars")
        Ui.OpenMenu("Stock purchase")
        Dim f = Forms.frm_item_puchase
        f.cmb_supplier.SelectedValue = supplier
        f.txt_invoice.Text = "INV-88"
        For Each qty In {"5", "8"}
            f.txt_item.Text = "Sugar 1kg"
            Ui.Key(f, "txt_item_KeyUp", f.txt_item, New KeyEventArgs(Keys.Enter))
            f.txt_batch.Text = "S1"
            f.txt_qty.Text = qty
            f.txt_rt.Text = "40"
            ' Amount = quantity × 40: 200 on the first pass, 320 on the second.
            f.txt_amnt.Text = CStr(Val(qty) * 40)
            f.txt_mrp.Text = "45"
            Ui.Key(f, "txt_amnt_KeyPress", f.txt_amnt, New KeyPressEventArgs(Chr(13)))
            f.rd_cash.Checked = True
            Ui.Answer = "Yes"
            If qty = "5" Then
                ' On the first pass the save's messages are ignored, and the purchase is reopened
                ' straight away.
                Ui.Shown(Sub() f.btn_save.PerformClick())
                ' the purchase is listed and reopened; its line is dropped for the corrected one
                f.Button1.PerformClick()
                Dim row = f.grid_view1.Rows.Cast(Of DataGridViewRow).Single(Function(x) x.Cells("grid_invoice").Value = "INV-88")
                f.grid_view1.CurrentCell = row.Cells("btn_select")
                Ui.Key(f, "grid_view1_CellClick", f.grid_view1, New DataGridViewCellEventArgs(row.Cells("btn_select").ColumnIndex, row.Index))
                ' The reopened purchase totals 5 × 40 = 200.
                Assert.Equal(200D, CDec(f.txt_tot.Text))
                f.grid_view.CurrentCell = f.grid_view.Rows(0).Cells("btn_dlt")
                ' Answer is still "Yes" here, so the delete's confirmation is accepted.
                Ui.Shown(Sub() Ui.Key(f, "grid_view_CellClick", f.grid_view, New DataGridViewCellEventArgs(f.grid_view.CurrentCell.ColumnIndex, 0)))
                Assert.Equal(0, f.grid_view.Rows.Count)
            Else
                ' On the second pass the reopened purchase holds only the new line of 8, and is
                ' saved by edit.
                Assert.Equal("Success.", Ui.Shown(Sub() f.btn_edit.PerformClick()).Last())
            End If
            Ui.Answer = "OK"
        Next
        ' Only the corrected purchase, 8 × 40 = 320, is paid in cash.
        Assert.Equal(320D, CDec(Scalar("select sum(amount) from vw_trans where dr_code=70001001 and dr_sub_code='" & supplier & "' and cr_code=10001001")))
        ' Only the 8 of the edited purchase remain; the dropped 5 are gone.
        Assert.Equal(8D, CDec(Scalar("select sum(qty) from stock_trans_details sd inner join t_master t on t.t_id=sd.t_id inner join stock_items si on si.item_id=sd.item_id where t_status=11 and item_name='Sugar 1kg'")))
        ' two bags go back on credit: the supplier owes and is a payee until the return is deleted
        Dim r = EnterReturn(supplier, "2")
        r.rad_credit.Checked = True
        Ui.Answer = "Yes"
        Assert.Equal("Success.", Ui.Shown(Sub() r.Button1.PerformClick()).Last())
        Ui.Answer = "OK"
        ' Other payments is opened again on each call, so the payee list is reloaded; it gives the
        ' sub codes of its combo's rows.
        Dim payees = Function()
                         Ui.OpenMenu("Other payments")
                         Return CType(Forms.frm_other_payments.cmb_payee.DataSource, System.Data.DataTable).Rows.Cast(Of DataRow)().Select(Function(x) CStr(x("sub_code"))).ToList()
                     End Function
        Assert.Contains(supplier, payees())
        Assert.Equal("Deleted", DeleteReturn("Kochi Sugars"))
        ' Once the return is deleted, the supplier is no longer a payee.
        Assert.DoesNotContain(supplier, payees())
    End Sub
    ''' <summary>
    ''' An opening stock line is listed with its amount and then deleted from the opening stock
    ''' screen.
    ''' </summary>
    <Fact>
    Public Sub AnOpeningStockLineIsListedAndDeleted()
        NewItem("Toys", "Ball")
        OpeningStock("Toys", "Ball", 12, 30)
        Assert.Equal(12D, Stock("Ball"))
        ' No other screen was opened after OpeningStock, so the opening stock screen is still the
        ' one open.
        Dim f = Forms.frm_Op_stocks1
        Dim row = f.grid_view.Rows.Cast(Of DataGridViewRow).Single(Function(x) x.Cells("grid_item").Value = "Ball")
        ' The listed amount is 12 × 30 = 360.
        Assert.Equal(360D, CDec(row.Cells("grid_amnt").Value))
        f.grid_view.CurrentCell = row.Cells("btn_dlt")
        Ui.Answer = "Yes"
        ' The expected text "Deleted..." has three dots and must match exactly.
        Assert.Equal("Deleted...", Ui.Shown(Sub() Ui.Key(f, "grid_view_CellClick", f.grid_view, New DataGridViewCellEventArgs(row.Cells("btn_dlt").ColumnIndex, row.Index))).Last())
        Ui.Answer = "OK"
        ' No active stock detail is left for the item after the delete.
        Assert.Equal(0L, Scalar("select count(*) from stock_trans_details sd inner join t_master t on t.t_id=sd.t_id inner join stock_items si on si.item_id=sd.item_id where t_status=11 and item_name='Ball'"))
        Assert.DoesNotContain(f.grid_view.Rows.Cast(Of DataGridViewRow), Function(x) x.Cells("grid_item").Value = "Ball")
    End Sub
End Class
