''' <summary>Banks and statutory payees, through their screens.</summary>
Public Class BankTests
    ''' <summary>Makes a bank account of the society; returns its id.</summary>
    Friend Shared Function NewBank(name As String) As String
        ' Goes through the Banks screen as a user would: the three fields its save requires are
        ' filled, and the save must show exactly one message. Account number and IFSC are the same
        ' for every bank made here, so only the name tells the banks apart.
        Ui.OpenMenu("Banks")
        Dim f = Forms.frm_bank
        f.txt_bnk_name.Text = name
        f.txt_acc_no.Text = "1234567"
        f.txt_ifsc.Text = "SBIN0001"
        Assert.Equal({"Success."}, Ui.Shown(Sub() f.btn_save.PerformClick()))
        ' The id is read back by name among rows whose dm record has status 11. The delete test
        ' expects the count under this same filter to drop to 0, so each caller passes a name that
        ' no other live bank has.
        Return Scalar("select bnk_id from bank b inner join dm on dm.dm_id=b.dm_id where dm_status=11 and bnk_name='" & name & "'")
    End Function

    <Fact>
    Public Sub StatutoryPayeesAreAddedWithTheirOffice()
        Ui.OpenMenu("Statutory payees")
        Dim f = Forms.statutary_payee
        f.txt_name.Text = "Income Tax"
        ' With only a name, the save must stop with the office prompt alone, trailing newline
        ' included.
        Assert.Equal({"Please enter Office." & vbNewLine}, Ui.Shown(Sub() f.btn_save.PerformClick()))
        f.txt_office.Text = "ITO Thrissur"
        Assert.Equal({"Success."}, Ui.Shown(Sub() f.btn_save.PerformClick()))
        Dim id As String = Scalar("select ent_id from entities e inner join dm on dm.dm_id=e.dm_id where dm_status=11 and ent_name='Income Tax'")
        Assert.StartsWith("G", id)
        Assert.Equal("ITO Thrissur", Scalar("select office_name from statutary_payee where ent_id='" & id & "'"))
        Assert.Equal(17, Scalar("select ent_type from entity_ent_type where ent_id='" & id & "'"))
        ' a payee with no entries is deleted from the list
        Dim row = f.grid_show.Rows.Cast(Of DataGridViewRow).Single(Function(x) x.Cells("ent_id").Value = id)
        ' The current cell is moved to the delete cell too, so the grid agrees with the click
        ' event handed to Ui.Key.
        f.grid_show.CurrentCell = row.Cells("del")
        ' Answer is Yes only around this delete and goes back to OK straight after, so later
        ' prompts get the usual reply.
        Ui.Answer = "Yes"
        Assert.Equal("Deleted", Ui.Shown(Sub() Ui.Key(f, "grid_show_CellClick", f.grid_show, New DataGridViewCellEventArgs(row.Cells("del").ColumnIndex, row.Index))).Last())
        Ui.Answer = "OK"
        Assert.DoesNotContain(f.grid_show.Rows.Cast(Of DataGridViewRow), Function(x) x.Cells("ent_id").Value = id)
    End Sub
    <Fact>
    Public Sub CashIsPaidIntoSavingsAndRecurringAccountsUnderTheirTypes()
        Dim bank = NewBank("Canara Chalakudy")
        For Each kind In {"savings", "recurring"}
            Ui.OpenMenu("Bank remittance")
            Dim f = Forms.frm_bank_remit
            f.cbbank.SelectedValue = bank
            f.tbamount.Text = "5000"
            f.tbdescri.Text = "Cash to " & kind
            f.rbcash.Checked = True
            If kind = "savings" Then f.rbsavings.Checked = True Else f.rbrec.Checked = True
            Assert.Equal("Success....", Ui.Shown(Sub() f.btsave.PerformClick()).Last())
        Next
        ' Each remittance is found by its description. The expected transaction type differs with
        ' the account type, and the recurring one is tied to the bank through its id as debit sub
        ' code.
        Assert.Equal(19, Scalar("select t_type from vw_trans where description='Cash to savings' and dr_code=10002001 and cr_code=10001001"))
        Assert.Equal(121, Scalar("select t_type from vw_trans where description='Cash to recurring' and dr_code=10002002 and dr_sub_code='" & bank & "'"))
        ' the recurring remittance is reloaded from the list as such, and deleted
        Dim g = Forms.frm_bank_remit
        ' Single fails if the recurring remittance is listed twice for this bank, or if the
        ' savings one is also shown as REC.
        Dim row = g.gvremit.Rows.Cast(Of DataGridViewRow).Single(Function(x) x.Cells("type").Value = "REC" And x.Cells("bank").Value = "Canara Chalakudy")
        g.gvremit.CurrentCell = row.Cells("amount")
        ' A click on the amount cell loads the remittance back into the form, which the next two
        ' asserts check before it is deleted.
        Ui.Key(g, "gvremit_CellClick", g.gvremit, New DataGridViewCellEventArgs(row.Cells("amount").ColumnIndex, row.Index))
        Assert.True(g.rbrec.Checked)
        Assert.Equal("Cash to recurring", g.tbdescri.Text)
        Assert.Equal({"Success...."}, Ui.Shown(Sub() g.btdelete.PerformClick()))
        Assert.Equal(0L, Scalar("select count(*) from vw_trans where description='Cash to recurring'"))
    End Sub
    <Fact>
    Public Sub BankAccountsAreMadeAndListed()
        Ui.OpenMenu("Banks")
        ' An empty save lists all three missing fields in one message, each ending in CRLF, with
        ' the text exactly as the screen writes it.
        Assert.Equal({"please enter bank name." & vbCrLf & "Please enter the account no." & vbCrLf & "Please enter the ifsc code." & vbCrLf},
                     Ui.Shown(Sub() Forms.frm_bank.btn_save.PerformClick()))
        Dim id = NewBank("State Bank Thrissur")
        Assert.StartsWith("B", id)
        Assert.Equal(8, Scalar("select ent_type from entity_ent_type where ent_id='" & id & "'"))
        Assert.Equal("1234567", Scalar("select acc_no from bank where bnk_id='" & id & "'"))
        ' an edit from the list keeps the bank's id
        Ui.OpenMenu("Banks")
        Dim f = Forms.frm_bank
        ' Each grid row's dm id is mapped to its bank id by a query, skipping rows without one, to
        ' find the bank made above.
        Dim row = f.grid_view.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("grid_dmid").Value IsNot Nothing AndAlso
            Scalar("select bnk_id from bank where dm_id=" & r.Cells("grid_dmid").Value) = id)
        ' The Select cell is found by its text. Joining with an empty string first turns every
        ' value, Nothing included, into a string.
        f.grid_view.CurrentCell = row.Cells.Cast(Of DataGridViewCell).First(Function(c) "" & c.Value = "Select")
        Ui.Key(f, "grid_view_CellClick", f.grid_view, New DataGridViewCellEventArgs(f.grid_view.CurrentCell.ColumnIndex, row.Index))
        f.txt_acc_no.Text = "7654321"
        ' The change is saved through the edit button. The assert after it reads through the
        ' status 11 filter, so the edited row must stay live.
        Assert.Equal({"Success."}, Ui.Shown(Sub() f.btn_edit.PerformClick()))
        Assert.Equal("7654321", Scalar("select acc_no from bank b inner join dm on dm.dm_id=b.dm_id where dm_status=11 and bnk_id='" & id & "'"))
        ' cash goes into each of two banks and is drawn back by cheque: each is listed once
        Dim id2 = NewBank("Canara Kodungallur")
        For Each b In {(id, "State Bank Thrissur", "100001"), (id2, "Canara Kodungallur", "200001")}
            Ui.OpenMenu("Bank remittance")
            Dim r = Forms.frm_bank_remit
            r.cbbank.SelectedValue = b.Item1
            r.tbamount.Text = "3000"
            r.tbdescri.Text = "Cash to " & b.Item2
            r.rbcash.Checked = True
            r.rbsavings.Checked = True
            Assert.Equal("Success....", Ui.Shown(Sub() r.btsave.PerformClick()).Last())
            Assert.Equal(1, r.gvremit.Rows.Cast(Of DataGridViewRow).Count(Function(x) x.Cells("bank").Value = b.Item2))
            Ui.OpenMenu("Bank withdrawal")
            Dim w = Forms.frm_bank_withdraw
            w.cmb_bank.SelectedValue = b.Item1
            w.txt_amnt.Text = "1000"
            w.txt_chq.Text = b.Item3
            Assert.Equal({"Saved."}, Ui.Shown(Sub() w.btn_save.PerformClick()))
            ' After one remittance and one withdrawal, two rows of the withdrawal grid carry the
            ' bank's id as sub code.
            Assert.Equal(2, w.grid_view.Rows.Cast(Of DataGridViewRow).Count(Function(x) x.Cells("sub_code").Value = b.Item1))
        Next
        ' the cheques issued book shows each cheque's number, and prints
        Dim cheques = New class_report().ChequeIssues(Now, Now)
        For Each b In {("State Bank Thrissur", "100001"), ("Canara Kodungallur", "200001")}
            Assert.Equal(b.Item2, cheques.Rows.Cast(Of DataRow).Single(Function(x) x("bank") = b.Item1)("cheque_no"))
        Next
        Ui.OpenMenu("Day books")
        Dim d = Forms.report_daybooks
        ' The cheque book is chosen and the dates are set before the cash button is pressed under
        ' PrintToPdf. The resulting PDF must declare this page size.
        d.btn_cheque.PerformClick()
        d.dt_from.Value = Now
        d.dt_to.Value = Now
        Assert.Contains("/MediaBox [0 0 841 594]", BookTests.PrintToPdf(Sub() d.btn_cash.PerformClick(), "1-1"))
        Ui.OpenMenu("Banks")
        f = Forms.frm_bank
        ' and deleted
        row = f.grid_view.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("grid_dmid").Value IsNot Nothing AndAlso
            Scalar("select bnk_id from bank where dm_id=" & r.Cells("grid_dmid").Value) = id)
        f.grid_view.CurrentCell = row.Cells.Cast(Of DataGridViewCell).First(Function(c) "" & c.Value = "Select")
        Ui.Key(f, "grid_view_CellClick", f.grid_view, New DataGridViewCellEventArgs(f.grid_view.CurrentCell.ColumnIndex, row.Index))
        ' Deleting asks for confirmation, answered Yes. The count after it uses the same status 11
        ' filter as NewBank.
        Ui.Answer = "Yes"
        Assert.Equal("Success...", Ui.Shown(Sub() f.btn_delete.PerformClick()).Last())
        Ui.Answer = "OK"
        Assert.Equal(0L, Scalar("select count(*) from bank b inner join dm on dm.dm_id=b.dm_id where dm_status=11 and bnk_id='" & id & "'"))
    End Sub
    <Fact>
    Public Sub AStatutoryBillFromAJournalIsPaid()
        Ui.OpenMenu("Statutory payees")
        Forms.statutary_payee.txt_name.Text = "Professional Tax"
        Forms.statutary_payee.txt_office.Text = "Corporation Office"
        Ui.Shown(Sub() Forms.statutary_payee.btn_save.PerformClick())
        Dim payee As String = Scalar("select ent_id from entities where ent_name='Professional Tax'")
        ' the bill: a journal crediting the payee, its line keeping the typed sub id
        Ui.OpenMenu("Journal and opening balances")
        Dim j = Forms.Ob_setup_others
        j.txt_descri.Text = "Professional tax due"
        ' Each line is added with btn_add before the next is typed: a 1,200 debit, then a 1,200
        ' credit to the payee's account carrying the payee and sub id 5.
        j.cmb_acc.SelectedValue = "80002001"
        j.txt_amt.Text = "1200"
        j.rad_debit.Checked = True
        j.btn_add.PerformClick()
        j.cmb_acc.SelectedValue = "44001001"
        j.cmb_payee.SelectedValue = payee
        j.txt_sub_id.Text = "5"
        j.rad_credit.Checked = True
        j.btn_add.PerformClick()
        Assert.Equal({"Success"}, Ui.Shown(Sub() j.btn_save.PerformClick()))
        Assert.Equal(5, Scalar("select sub_id from t_details where a_code=44001001 and sub_code='" & payee & "'"))
        Ui.OpenMenu("Statutory payments")
        Dim f = Forms.frm_statutary_payments
        Assert.Equal({"List the bills to pay first."}, Ui.Shown(Sub() f.btn_save.PerformClick()))
        f.txt_acc_code.Text = "44001001"
        ' Listing the account's bills fills the grid, and the payee's bill must offer its full
        ' 1,200 to pay.
        f.btn_list.PerformClick()
        Dim row = f.grid_bills.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells("cr_sub_code").Value = payee)
        Assert.Equal(1200D, CDec(row.Cells("paying").Value))
        ' only this payee's bill is paid now
        For Each other As DataGridViewRow In f.grid_bills.Rows
            ' Every other listed bill is set to pay 0, so the save pays this one alone.
            If other.Cells("cr_sub_code").Value <> payee Then other.Cells("paying").Value = 0
        Next
        Assert.Equal({"Paid."}, Ui.Shown(Sub() f.btn_save.PerformClick()))
        ' The payment is linked to the bill through the bill's credit line, picked by debit=0 and
        ' the payee's sub code.
        Assert.Equal(1200D, CDec(Scalar("select sum(sp.amount) from statutary_payments sp inner join t_details td on td.t_id=sp.bill_id where td.debit=0 and td.sub_code='" & payee & "'")))
        ' The posting must be type 71, debiting the payee's account under the payee's id and
        ' crediting 10001001.
        Assert.Equal(1200D, CDec(Scalar("select sum(amount) from vw_trans where t_type=71 and dr_code=44001001 and dr_sub_code='" & payee & "' and cr_code=10001001")))
        Assert.DoesNotContain(f.grid_bills.Rows.Cast(Of DataGridViewRow), Function(r) r.Cells("cr_sub_code").Value = payee)
        ' a payee with entries stays
        Ui.OpenMenu("Statutory payees")
        Dim p = Forms.statutary_payee
        Dim prow = p.grid_show.Rows.Cast(Of DataGridViewRow).Single(Function(x) x.Cells("ent_id").Value = payee)
        p.grid_show.CurrentCell = prow.Cells("del")
        ' Now that the payee has entries, its delete is refused with this single message.
        Assert.Equal({"Already in use cannot delete"}, Ui.Shown(Sub() Ui.Key(p, "grid_show_CellClick", p.grid_show, New DataGridViewCellEventArgs(prow.Cells("del").ColumnIndex, prow.Index))))
    End Sub
    <Fact>
    Public Sub CashIsDrawnFromABankAndABankFdRenewedWithItsInterest()
        Dim bank = NewBank("Dhanlaxmi Bank Thrissur")
        Ui.OpenMenu("Bank remittance")
        Dim r = Forms.frm_bank_remit
        r.cbbank.SelectedValue = bank
        ' A 100,000 fixed deposit numbered FD-9, with 7 in its interest field, is made from cash
        ' so that the withdrawal screen lists it among its FDs.
        r.tbamount.Text = "100000"
        r.tbdescri.Text = "FD in Federal Bank"
        r.rbcash.Checked = True
        r.rbfixed.Checked = True
        r.txt_ac.Text = "FD-9"
        r.txt_int.Text = "7"
        Assert.Equal("Success....", Ui.Shown(Sub() r.btsave.PerformClick()).Last())
        Ui.OpenMenu("Bank withdrawal")
        Dim f = Forms.frm_bank_withdraw
        Assert.Equal({"Choose a bank and enter the amount."}, Ui.Shown(Sub() f.btn_save.PerformClick()))
        f.cmb_bank.SelectedValue = bank
        f.txt_amnt.Text = "2500"
        f.txt_chq.Text = "101"
        Assert.Equal({"Saved."}, Ui.Shown(Sub() f.btn_save.PerformClick()))
        ' The withdrawal must post as type 123 with the bank as credit sub code, and cheque 101
        ' must be recorded against the bank.
        Assert.Equal(2500D, CDec(Scalar("select amount from vw_trans where t_type=123 and dr_code=10001001 and cr_sub_code='" & bank & "'")))
        Assert.Equal(1L, Scalar("select count(*) from cheque_issue where cheque_no=101 and bank_id='" & bank & "'"))
        ' the FD is renewed with 7,000 interest
        Dim fd = f.grid_fd.Rows.Cast(Of DataGridViewRow).Single(Function(x) x.Cells("ac_no").Value = "FD-9")
        ' Clicking the FD's row selects it. With 7,000 interest, the renewal form then shows
        ' 100,000 + 7,000 = 107,000.
        Ui.Key(f, "grid_fd_CellClick", f.grid_fd, New DataGridViewCellEventArgs(0, fd.Index))
        f.txt_int.Text = "7000"
        f.btn_renew_int.PerformClick()
        Dim n = Forms.frm_fd_renew
        Assert.Equal("107000", n.txt_amt.Text)
        Assert.Equal({"Success...."}, Ui.Shown(Sub() n.btn_save.PerformClick()))
        ' Ordered by fd_id, row 0 is the original deposit, which must carry both an encashment and
        ' a renewal id above 0, and row 1 is its renewal.
        Dim fds As DataTable = oDb.selectdata("select amt, encashed_id, renewal_id from bank_fd where bank_id=@p0 order by fd_id", bank)
        Assert.True(fds(0)("encashed_id") > 0 And fds(0)("renewal_id") > 0)
        Assert.Equal(107000D, CDec(fds(1)("amt")))
        Assert.Equal(7000D, CDec(Scalar("select sum(amount) from vw_trans where cr_code=60002003 and cr_sub_code='" & bank & "'")))
        ' the money passes through the FD's own bank, which ends where it was
        Assert.Equal(0D, CDec(Scalar("select coalesce(sum(amount),0) from vw_trans where t_type in (120,122) and (dr_code=10002001 or cr_code=10002001) and (dr_sub_code='0' or cr_sub_code='0')")))
        Assert.Equal({"Choose an FD."}, Ui.Shown(Sub() f.btn_renew.PerformClick()))
        ' the renewed FD is then withdrawn in cash with no more interest
        Dim renewed = f.grid_fd.Rows.Cast(Of DataGridViewRow).Single(Function(x) x.Cells("bank_id").Value = bank)
        Ui.Key(f, "grid_fd_CellClick", f.grid_fd, New DataGridViewCellEventArgs(0, renewed.Index))
        f.txt_int.Text = "0"
        f.btn_withdraw_fd.PerformClick()
        n = Forms.frm_fd_renew
        Assert.True(n.rd_cash.Checked)
        Assert.Equal({"Success...."}, Ui.Shown(Sub() n.btn_save.PerformClick()))
        ' The whole 107,000 comes back in cash as type 122, after which the bank has no FD left in
        ' the grid.
        Assert.Equal(107000D, CDec(Scalar("select sum(amount) from vw_trans where t_type=122 and dr_code=10001001 and cr_sub_code='" & bank & "'")))
        Assert.Equal(0, f.grid_fd.Rows.Cast(Of DataGridViewRow).Count(Function(x) x.Cells("bank_id").Value = bank))
    End Sub
    <Fact>
    Public Sub AReceiptIsDeletedWithItsReason()
        MemberTests.Apply("New member", "Rema T", 520)
        Dim tid = Scalar("select s.t_id from shares_applied s inner join memb_profile m on m.memb_id=s.member_id where emp_code=520")
        Ui.OpenMenu("Delete receipt")
        Dim f = Forms.frm_delete
        f.txt_tid.Text = tid
        Assert.Equal({"Enter the voucher number of a receipt and the reason."}, Ui.Shown(Sub() f.btn_delete.PerformClick()))
        f.txt_reason.Text = "Entered twice"
        Ui.Answer = "Yes"
        Assert.Equal("Deleted.", Ui.Shown(Sub() f.btn_delete.PerformClick()).Last())
        Ui.Answer = "OK"
        ' The receipt stays in t_master with status 91, and its reason is stored in altered_rpts
        ' with the voucher number as dm_id.
        Assert.Equal(91, Scalar("select t_status from t_master where t_id=" & tid))
        Assert.Equal("Entered twice", Scalar("select reason from altered_rpts where dm_id=" & tid))
    End Sub
    <Fact>
    Public Sub TheYearIsClosedWithItsLossOnTheNetLossAccount()
        Ui.OpenMenu("Journal and opening balances")
        Dim j = Forms.Ob_setup_others
        ' repairs paid in cash, the debit with a sub id of its own, and a discount received
        For Each entry In {(80002001, 10001001, "3", "900000"), (10001001, 61003001, "", "1000")}
            j.dt1.Value = #6/15/2025#
            j.txt_descri.Text = "Building repairs"
            For Each line In {(entry.Item1, entry.Item3, True), (entry.Item2, "", False)}
                j.cmb_acc.SelectedValue = CStr(line.Item1)
                j.txt_amt.Text = entry.Item4
                ' Only the first entry's debit line gets a sub id; every other line clears the
                ' field.
                j.txt_sub_id.Text = line.Item2
                If line.Item3 Then j.rad_debit.Checked = True Else j.rad_credit.Checked = True
                j.btn_add.PerformClick()
            Next
            ' Answer stays Yes until the closing is posted, so every prompt in between is
            ' confirmed.
            Ui.Answer = "Yes"
            Ui.Shown(Sub() j.btn_save.PerformClick())
        Next
        Assert.Equal(3, Scalar("select sub_id from trans_details where dr_code=80002001 and amount=900000"))
        Ui.OpenMenu("Closing")
        Dim f = Forms.frm_closing
        ' amounts shown for one year are not posted under another
        f.cmb_yr.SelectedValue = #3/31/2026#
        ' After Button1 for 2026, the year is switched to 2027, and Button2 must then post nothing
        ' and show no message.
        f.Button1.PerformClick()
        f.cmb_yr.SelectedValue = #3/31/2027#
        Assert.Empty(Ui.Shown(Sub() f.Button2.PerformClick()))
        Assert.Equal(0L, Scalar("select count(*) from p_and_l_account"))
        f.cmb_yr.SelectedValue = #3/31/2026#
        f.Button1.PerformClick()
        ' A loss shows as a negative total, so its negation must be above 0.
        Dim loss = -Val(f.txt_tot.Text)
        Assert.True(loss > 0)
        Assert.Equal("Success", Ui.Shown(Sub() f.Button2.PerformClick()).Last())
        Ui.Answer = "OK"
        Assert.Equal(#3/31/2026#, Scalar("select acc_closed_upto from system_dat"))
        Dim credit = Scalar("select credit_id from p_and_l_account where yr='2026-03-31'")
        ' The closing transaction, found by credit_id, must put the whole loss on 49001002 in both
        ' t_details and trans_details.
        Assert.Equal(loss, CDbl(Scalar("select amount from t_details where a_code=49001002 and t_id=" & credit)))
        Assert.Equal(loss, CDbl(Scalar("select amount from trans_details where dr_code=49001002 and t_id=" & credit)))
        ' the discount's line and the balancing line have serials of their own
        Assert.Equal(0L, Scalar("select count(*) - count(distinct sl) from t_details where t_id=" & credit))
    End Sub
End Class
