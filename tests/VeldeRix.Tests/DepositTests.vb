''' <summary>Deposits: the RBS opening entries, through their screen.</summary>
Public Class DepositTests
    ''' <summary>
    ''' Enters a balanced journal on its screen, with an invalid line, a deleted line and a
    ''' re-entered line, and checks that one journal posting holds the exact paise. The two debits
    ''' of 200.50 and 50.25 add up to the 250.75 credit, so the voucher balances.
    ''' </summary>
    <Fact>
    Public Sub AJournalPostsAsAJournalAndKeepsItsPaise()
        Ui.OpenMenu("Journal and opening balances")
        Dim f = Forms.Ob_setup_others
        f.dt1.Value = #6/15/2026#
        f.txt_descri.Text = "Expense adjusted"
        ' Enters one line the way a user would: choose the account by its code as a string, type
        ' the amount, pick debit or credit, then press Add.
        Dim add = Sub(acc As Integer, amt As String, debit As Boolean)
                      f.cmb_acc.SelectedValue = CStr(acc)
                      f.txt_amt.Text = amt
                      If debit Then f.rad_debit.Checked = True Else f.rad_credit.Checked = True
                      f.btn_add.PerformClick()
                  End Sub
        ' two debits and a credit; the credit is taken off with X and entered again
        add(80002001, "200.50", True)
        add(80002001, "50.25", True)
        add(10001001, "250.75", False)
        ' The debit total is 200.50 + 50.25 = 250.75, summed without rounding.
        Assert.Equal("250.75", f.txt_dr_tot.Text)
        ' Row index 2 is the third line, the credit added last. The grid's CellClick handler is
        ' called through Ui.Key on the "del" column, which removes that line.
        Ui.Key(f, "grid_items_CellClick", f.grid_items, New DataGridViewCellEventArgs(f.grid_items.Columns("del").Index, 2))
        ' An empty list means re-adding the same credit raised no message.
        Assert.Empty(Ui.Shown(Sub() add(10001001, "250.75", False)))
        ' A non-numeric amount shows "Enter Amount", and the next check shows it added no row.
        Assert.Equal({"Enter Amount"}, Ui.Shown(Sub() add(10001001, "abc", False)))
        ' Three rows are the two debits and the re-entered credit.
        Assert.Equal(3, f.grid_items.Rows.Count)
        ' Ui.Answer = "Yes" accepts the save confirmation. It is set back to "OK" afterwards so
        ' later dialogs are not answered Yes.
        Ui.Answer = "Yes"
        Ui.Shown(Sub() f.btn_save.PerformClick())
        Ui.Answer = "OK"
        ' Grouping by t_type shows which type the voucher was posted as. Its summed amount of
        ' 250.75 keeps the .75 paise.
        Dim t As DataTable = oDb.selectdata("select t_type, sum(amount) as amount from vw_trans where description='Expense adjusted' group by t_type")
        Assert.Equal(ENUM_TRANSACTION.JOURNAL, CType(t(0)("t_type"), ENUM_TRANSACTION))
        Assert.Equal(250.75D, CDec(t(0)("amount")))
    End Sub
    ''' <summary>
    ''' Opens an RD for a member, checks its dates and its schedule of dues, takes one cash
    ''' instalment, then finds the account by member number.
    ''' </summary>
    <Fact>
    Public Sub AnRdIsOpenedWithItsMonthlyDues()
        MemberTests.Apply("Member before the system", "Omana V", 603, "63")
        Dim id As String = Scalar("select memb_id from memb_profile where emp_code=603")
        Ui.OpenMenu("RD opening")
        Dim f = Forms.frm_rd_receivable
        ' Saving an empty form shows the validation message and nothing else.
        Assert.Equal({"Enter a member's employee code, the monthly amount and the months."}, Ui.Shown(Sub() f.btn_save.PerformClick()))
        f.txt_emp_code.Text = "603"
        f.txt_dt.Value = #11/10/2026#
        f.txt_mnth_amnt.Text = "500"
        f.txt_mnths.Text = "12"
        f.txt_intrst.Text = "6.5"
        Ui.Answer = "Yes"
        Assert.Equal("Saved.", Ui.Shown(Sub() f.btn_save.PerformClick()).Last())
        Ui.Answer = "OK"
        Dim rd As DataTable = oDb.selectdata("select start_date, due_date, amount from rd_receives where ent_id='" & id & "'")
        ' An RD opened on 10 November 2026 starts on 1 December 2026. Its due date is twelve
        ' months later, 1 December 2027.
        Assert.Equal(#12/1/2026#, rd(0)("start_date"))
        Assert.Equal(#12/1/2027#, rd(0)("due_date"))
        ' twelve monthly dues of 500 on the member's RD account, the first at November's end
        Dim d As DataTable = oDb.selectdata("select count(*) as n, sum(amount) as s, min(due_date) as f from member_dues where acc_code=41001002 and ent_id='" & id & "'")
        ' The schedule has 12 dues of 500 each, so 12 × 500 = 6000, and the first falls on 30
        ' November 2026.
        Assert.Equal(12L, d(0)("n"))
        Assert.Equal(6000D, CDec(d(0)("s")))
        Assert.Equal(#11/30/2026#, d(0)("f"))
        ' the account is listed among the instalments due
        Assert.Empty(Ui.Shown(Sub() Ui.OpenMenu("RD instalments due")))
        Assert.Contains(Forms.frm_rd_payment_all.grid_view.Rows.Cast(Of DataGridViewRow), Function(r) r.Cells("depositor").Value = "Omana V")
        ' an instalment is taken in cash on the member's RD
        Ui.OpenMenu("RD instalment")
        Dim p = Forms.frm_rd_install_individual
        p.txt_depid.Text = Scalar("select dep_id from rd_receives where ent_id='" & id & "'")
        ' A deposit id without an amount is rejected with the prompt for both.
        Assert.Equal({"Enter the deposit id of a live RD and the amount."}, Ui.Shown(Sub() p.btn_save.PerformClick()))
        p.txt_mnth_amnt.Text = "500"
        p.txt_dt.Value = #11/30/2026#
        Ui.Answer = "Yes"
        Assert.Equal("Saved.", Ui.Shown(Sub() p.btn_save.PerformClick()).Last())
        Ui.Answer = "OK"
        ' Paying the instalment dated 30 November 2026 moves paid_upto to that date.
        Assert.Equal(#11/30/2026#, Scalar("select paid_upto from rd_interest where ent_id='" & id & "'"))
        ' The instalment debits cash (10001001) and credits the RD account (41001002) under the
        ' member's id, for 500.
        Assert.Equal(500D, CDec(Scalar("select sum(amount) from vw_trans where dr_code=10001001 and cr_code=41001002 and cr_sub_code='" & id & "'")))
        ' the member's RD accounts are found by member number
        Ui.OpenMenu("RD accounts")
        Dim a = Forms.frm_rd_repay
        a.txt_membno.Text = "63"
        ' Ui.Key is given the form's txt_membno_Leave handler, so the lookup that leaving the box
        ' triggers runs here and fills in the member's name.
        Ui.Key(a, "txt_membno_Leave", a.txt_membno, EventArgs.Empty)
        Assert.Equal("Omana V", a.txt_ent_name.Text)
        ' Index 1 chooses the second entry in the RD list. The grid then shows that deposit's
        ' monthly amount.
        a.cmb_rd.SelectedIndex = 1
        Assert.Equal(500D, CDec(a.grid_view.Rows(0).Cells("rd_amnt").Value))
    End Sub
    ''' <summary>
    ''' Sets an FD interest slab under a comma-decimal culture. It then opens, renews and withdraws
    ''' a member's FD, checking the postings and the year-end interest list at each step.
    ''' </summary>
    <Fact>
    Public Sub AnFdSlabIsSetAndAMembersFdOpenedAndWithdrawn()
        Ui.OpenMenu("FD interest slabs")
        Dim s = Forms.frm_fd_int_setup
        s.txt_day_frm.Text = "1"
        s.txt_day_to.Text = "365"
        s.txt_int_rate.Text = "7.25"
        ' on a machine whose decimal separator is a comma too
        Ui.InCulture("de-DE", Sub() Assert.Equal({"Saved."}, Ui.Shown(Sub() s.btn_save.PerformClick())))
        ' The senior rate is stored as 7.75, which is 0.5 above the 7.25 entered. Under de-DE a
        ' culture-dependent parse of "7.25" would not give 7.25, so this shows the rate was read
        ' as seven and a quarter.
        Assert.Equal(7.75D, CDec(Scalar("select senior_int_rate from fd_int_master where max_days=365")))
        MemberTests.Apply("Member before the system", "Mini P", 602, "62")
        Dim id As String = Scalar("select memb_id from memb_profile where emp_code=602")
        Ui.OpenMenu("FD opening")
        Dim f = Forms.frm_fd_creation
        ' An empty save is refused with the prompt for id, amount and tenure.
        Assert.Equal({"Enter the member's id, the amount and the tenure."}, Ui.Shown(Sub() f.btn_save.PerformClick()))
        f.txt_entid.Text = id
        f.txt_amnt.Text = "25000"
        f.txt_tenure.Text = "12"
        f.txt_intrst.Text = "7.25"
        Assert.Equal({"Saved."}, Ui.Shown(Sub() f.btn_save.PerformClick()))
        Dim fd As DataTable = oDb.selectdata("select amount, tenure, maturity_date, start_date from fd_receives where ent_id='" & id & "'")
        Assert.Equal(25000D, CDec(fd(0)("amount")))
        ' A tenure of 12 is taken as months, so the maturity date is the start date plus twelve
        ' months.
        Assert.Equal(CDate(fd(0)("start_date")).AddMonths(12), fd(0)("maturity_date"))
        ' The deposit is credited to 41001001 under the member's id, for 25,000.
        Assert.Equal(25000D, CDec(Scalar("select sum(amount) from vw_trans where cr_code=41001001 and cr_sub_code='" & id & "'")))
        ' it is renewed with 1,800 interest into a new deposit of the same FD number
        Ui.OpenMenu("FD renewal with interest")
        Dim n = Forms.frm_fdRenew_withIntrst
        n.txt_dep_id.Text = Scalar("select dep_id from fd_receives where ent_id='" & id & "'")
        n.txt_amnt.Text = "24000"
        n.txt_tenure.Text = "12"
        n.txt_intrst.Text = "7.25"
        ' 24,000 is less than the 25,000 deposit, so the renewal is refused.
        Assert.Equal({"Enter the deposit id of a live FD, the renewed amount (not less than the deposit) and the tenure."}, Ui.Shown(Sub() n.btn_save.PerformClick()))
        ' 26,800 is the 25,000 deposit plus 1,800 interest.
        n.txt_amnt.Text = "26800"
        Assert.Equal({"Renewed."}, Ui.Shown(Sub() n.btn_save.PerformClick()))
        Dim fds As DataTable = oDb.selectdata("select amount, renewed_id, fd_acc_no from fd_receives where ent_id='" & id & "' order by dep_id")
        ' Ordered by dep_id, row 0 is the original FD, now marked renewed. Row 1 is the renewal,
        ' which carries the same FD account number.
        Assert.True(fds(0)("renewed_id") > 0)
        Assert.Equal(26800D, CDec(fds(1)("amount")))
        Assert.Equal(fds(0)("fd_acc_no"), fds(1)("fd_acc_no"))
        ' The 1,800 interest is debited to 80001001 against the member.
        Assert.Equal(1800D, CDec(Scalar("select sum(amount) from vw_trans where dr_code=80001001 and cr_sub_code='" & id & "'")))
        ' Both credits stay on 41001001: 26,800 + 25,000 = 51,800.
        Assert.Equal(26800D + 25000D, CDec(Scalar("select sum(amount) from vw_trans where cr_code=41001001 and cr_sub_code='" & id & "'")))
        ' at the year end only the renewal is charged interest, not the FD it renewed
        Ui.OpenMenu("Deposit interest")
        Dim y = Forms.frm_fd_interest
        y.txt_dt.SelectedValue = #3/31/2027#
        y.rad_fd.Checked = True
        ' Only one grid row belongs to the member: the renewal.
        Assert.Equal(1, y.grid_view.Rows.Cast(Of DataGridViewRow).Count(Function(x) x.Cells("ent_id").Value = id))
        ' the renewed FD is then paid back, and listed among the withdrawals
        Dim dep = Scalar("select max(dep_id) from fd_receives where ent_id='" & id & "'")
        Ui.OpenMenu("FD withdrawal")
        Dim w = Forms.frm_fd_withdrawal
        ' 999 is used as a deposit id that is not a live FD, so the save is refused.
        w.txt_dep_id.Text = "999"
        Assert.Equal({"Enter the deposit id of a live FD."}, Ui.Shown(Sub() w.btn_save.PerformClick()))
        w.txt_dep_id.Text = dep
        Assert.Equal({"Paid."}, Ui.Shown(Sub() w.btn_save.PerformClick()))
        ' After the payment, the FD row has an encashment id.
        Assert.True(Scalar("select encash_id from fd_receives where dep_id=" & dep) > 0)
        ' The extra SQL condition limits the withdrawal report to this member. The one-day window
        ' on each side of now catches today's payment.
        Assert.Equal(1, New class_trans().GetFDWithdrawals(Now.AddDays(-1), Now.AddDays(1), " and fr.ent_id='" & id & "'").Rows.Count)
    End Sub
    ''' <summary>
    ''' Allocates a dividend through class_trans directly, then pays it from the payment screen and
    ''' checks that nothing is left due.
    ''' </summary>
    <Fact>
    Public Sub AllottedDividendsArePaidInCash()
        MemberTests.Apply("Member before the system", "Sali K", 604, "64")
        Dim id As String = Scalar("select memb_id from memb_profile where emp_code=604")
        ' Type 69 is the allocation. The two transaction rows and one detail row carry the same
        ' 350.5 between 49002001 and the member's 43001005.
        Dim a As New class_trans With {.t_type = 69, .t_date = Now, .description = "Dividend", .entity_id = id}
        a.arrayTrans.Rows.Add(49002001, 0, 0, 1, 350.5, 1)
        a.arrayTrans.Rows.Add(43001005, id, 0, 0, 350.5, 2)
        a.arrayTransDetails.Rows.Add(49002001, 0, 43001005, id, 0, 350.5, 1)
        ' SaveDividendAllocation returns True when the allocation for "2025-26" is stored.
        Assert.True(a.SaveDividendAllocation("2025-26", 12, 350.5))
        Ui.OpenMenu("Dividend payment")
        Dim f = Forms.frm_dividend_payment
        Assert.Contains(f.grid_div.Rows.Cast(Of DataGridViewRow), Function(r) r.Cells("memb_id").Value = id)
        Assert.Equal({"Paid."}, Ui.Shown(Sub() f.btn_save.PerformClick()))
        Assert.True(Scalar("select paid_id from dividend where memb_id='" & id & "'") > 0)
        ' The payment posts type 70, debiting the member's 43001005 with the full 350.5.
        Assert.Equal(350.5D, CDec(Scalar("select sum(amount) from vw_trans where t_type=70 and dr_code=43001005 and dr_sub_code='" & id & "'")))
        ' After payment the grid is empty, and a second save reports that no dividend is due.
        Assert.Equal(0, f.grid_div.Rows.Count)
        Assert.Equal({"No dividend is due."}, Ui.Shown(Sub() f.btn_save.PerformClick()))
    End Sub
    ''' <summary>
    ''' Saves a member's RBS opening twice, 1,500 then 1,800, each with interest of a tenth of the
    ''' amount. It then checks that only the second save stays live before moving the interest into
    ''' the deposit.
    ''' </summary>
    <Fact>
    Public Sub RbsOpeningDepositAndInterestArePostedAndReplacedOnResave()
        MemberTests.Apply("Member before the system", "Fathima S", 601, "61")
        Dim id As String = Scalar("select memb_id from memb_profile where emp_code=601")
        For Each amt In {1500, 1800}
            Ui.OpenMenu("RBS opening balances")
            Dim f = Forms.frm_rbs_settup
            Dim row = f.grid_view.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells("ent_id").Value = id)
            row.Cells("amnt").Value = amt
            row.Cells("rbs_int").Value = amt / 10
            ' each save first asks whether to post on the back date 01-04-2025
            Ui.Answer = "Yes"
            ' Button3 and then Button1 are each pressed and must end with "Success."; any
            ' back-date question before them is answered Yes.
            Assert.Equal("Success.", Ui.Shown(Sub() f.Button3.PerformClick()).Last())
            Assert.Equal("Success.", Ui.Shown(Sub() f.Button1.PerformClick()).Last())
            Ui.Answer = "OK"
            ' The screen is closed so the next pass opens it again through the menu.
            f.Close()
        Next
        ' only the last entries stay live, on the RBS deposit and the interest payable
        Assert.Equal(1800D, CDec(Scalar("select sum(amount) from vw_trans where cr_code=41001004 and cr_sub_code='" & id & "'")))
        Assert.Equal(180D, CDec(Scalar("select sum(amount) from vw_trans where cr_code=42001004 and cr_sub_code='" & id & "'")))
        Assert.Equal(180D, CDec(Scalar("select interest_amt from rbs_interest ri inner join t_master t on t.t_id=ri.t_id where t_status=11 and ent_id='" & id & "'")))
        ' the interest is offered at the opening of the year 01-04-2025 and moved into the deposit
        Ui.OpenMenu("RBS interest opening")
        Dim o = Forms.frm_rbs_int_opening_entry
        ' The year is chosen by its displayed text.
        o.cmb_yr.SelectedIndex = o.cmb_yr.FindStringExact("01-04-2025")
        o.Button1.PerformClick()
        Dim offered = o.grid_rbs.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells("ent_id").Value = id)
        Assert.Equal(180D, CDec(offered.Cells("amt").Value))
        Ui.Answer = "Yes"
        ' This screen reports "Success" without a full stop.
        Assert.Equal("Success", Ui.Shown(Sub() o.Button2.PerformClick()).Last())
        Ui.Answer = "OK"
        ' Type 1002 moves the 180 from interest payable (42001004) into the RBS deposit (41001004)
        ' for the member.
        Assert.Equal(180D, CDec(Scalar("select sum(amount) from vw_trans where t_type=1002 and dr_code=42001004 and cr_code=41001004 and cr_sub_code='" & id & "'")))
    End Sub
    ''' <summary>
    ''' Opens a 24-month RD of 1,000 at 8%, posts the year-end interest shown for it, and checks
    ''' that the interest does not count as instalments.
    ''' </summary>
    <Fact>
    Public Sub TheYearsRdInterestIsPostedForEachDeposit()
        MemberTests.Apply("Member before the system", "Sumi G", 605, "65")
        Dim id As String = Scalar("select memb_id from memb_profile where emp_code=605")
        Ui.OpenMenu("RD opening")
        Dim r = Forms.frm_rd_receivable
        r.txt_emp_code.Text = "605"
        r.txt_dt.Value = #11/10/2026#
        r.txt_mnth_amnt.Text = "1000"
        r.txt_mnths.Text = "24"
        r.txt_intrst.Text = "8"
        Ui.Answer = "Yes"
        Ui.Shown(Sub() r.btn_save.PerformClick())
        Ui.Answer = "OK"
        Ui.OpenMenu("Deposit interest")
        Dim f = Forms.frm_fd_interest
        f.txt_dt.SelectedValue = #3/31/2027#
        f.rad_rd.Checked = True
        Dim row = f.grid_view.Rows.Cast(Of DataGridViewRow).Single(Function(x) x.Cells("ent_id").Value = id)
        ' The interest is read from the grid, so the posting can be compared with exactly what was
        ' shown.
        Dim amt = CDec(row.Cells("intrst_amnt").Value)
        Assert.True(amt > 0)
        Assert.Equal("Success.", Ui.Shown(Sub() f.btn_save.PerformClick()).Last())
        ' Type 67 debits 80001002 under the member's id with the amount shown.
        Assert.Equal(amt, CDec(Scalar("select sum(amount) from vw_trans where t_type=67 and dr_code=80001002 and dr_sub_code='" & id & "'")))
        Assert.Equal(#3/31/2027#, Scalar("select max(paid_upto) from rd_interest where ent_id='" & id & "'"))
        ' the interest is no instalment: the instalments due still count from the opening
        Ui.OpenMenu("RD instalments due")
        Dim due = Forms.frm_rd_payment_all.grid_view.Rows.Cast(Of DataGridViewRow).Single(Function(x) x.Cells("depositor").Value = "Sumi G")
        ' The due count is the month difference from the opening date to now. For example, a run
        ' in January 2027 expects 2, whatever paid_upto the interest set.
        Assert.Equal(DateDiff(DateInterval.Month, #11/10/2026#, Now), CLng(due.Cells("due_mnth").Value))
    End Sub
    ''' <summary>
    ''' Adds and removes a member from RBS through the grid's button cell. It then gives the member
    ''' an RBS opening and carries that year's interest into the deposit the next year.
    ''' </summary>
    <Fact>
    Public Sub RbsMembersJoinAndLeaveAndTheirInterestMovesIntoTheDeposit()
        MemberTests.Apply("Member before the system", "Nisha A", 606, "66")
        Dim id As String = Scalar("select memb_id from memb_profile where emp_code=606")
        Ui.OpenMenu("RBS members")
        Dim m = Forms.frm_rbs_members
        For Each action In {"Add", "Remove"}
            Dim row = m.grid_rbs_members.Rows.Cast(Of DataGridViewRow).Single(Function(x) x.Cells("ent_id").Value = id)
            ' Before each click the cell shows the action the click will take: "Add" first, then
            ' "Remove".
            Assert.Equal(action, row.Cells("sel").Value)
            m.grid_rbs_members.CurrentCell = row.Cells("sel")
            Assert.Equal({"Success"}, Ui.Shown(Sub() Ui.Key(m, "grid_rbs_members_CellClick", m.grid_rbs_members, New DataGridViewCellEventArgs(row.Cells("sel").ColumnIndex, row.Index))))
        Next
        Assert.Equal("Removed", m.grid_rbs_members.Rows.Cast(Of DataGridViewRow).Single(Function(x) x.Cells("ent_id").Value = id).Cells("sel").Value)
        Assert.True(Scalar("select remove_id from rbs_members where ent_id='" & id & "'") > 0)
        ' an opening RBS deposit earns the year's interest, which the next year moves into the deposit
        Ui.OpenMenu("RBS opening balances")
        Dim s = Forms.frm_rbs_settup
        ' No answer is reset between here and the transfer below, so every confirmation along the
        ' way is answered Yes.
        s.grid_view.Rows.Cast(Of DataGridViewRow).Single(Function(x) x.Cells("ent_id").Value = id).Cells("amnt").Value = 12000
        Ui.Answer = "Yes"
        Ui.Shown(Sub() s.Button3.PerformClick())
        Ui.OpenMenu("Deposit interest")
        Dim f = Forms.frm_fd_interest
        ' Interest is worked to 31 March 2026 and transferred from the year opening on 1 April
        ' 2026.
        f.txt_dt.SelectedValue = #3/31/2026#
        f.rad_rbs.Checked = True
        Dim amt = CDec(f.grid_view.Rows.Cast(Of DataGridViewRow).Single(Function(x) x.Cells("ent_id").Value = id).Cells("intrst_amnt").Value)
        Assert.True(amt > 0)
        Assert.Equal("Success.", Ui.Shown(Sub() f.btn_save.PerformClick()).Last())
        Ui.OpenMenu("RBS interest opening")
        Dim o = Forms.frm_rbs_int_opening_entry
        o.cmb_yr.SelectedValue = #4/1/2026#
        o.Button1.PerformClick()
        Assert.Equal(amt, CDec(o.grid_rbs.Rows.Cast(Of DataGridViewRow).Single(Function(x) x.Cells("ent_id").Value = id).Cells("amt").Value))
        Assert.Equal("Success", Ui.Shown(Sub() o.Button2.PerformClick()).Last())
        Ui.Answer = "OK"
        ' Once transferred, the 31 March 2026 interest row carries a transfer id.
        Assert.True(Scalar("select transfered_id from rbs_interest where interest_upto='2026-03-31' and ent_id='" & id & "'") > 0)
        Assert.Equal(amt, CDec(Scalar("select sum(amount) from vw_trans where t_type=1002 and dr_code=42001004 and cr_code=41001004 and cr_sub_code='" & id & "'")))
    End Sub
    ''' <summary>
    ''' Enters, lists and deletes a member's opening sales due, checking that its posting comes and
    ''' goes with it.
    ''' </summary>
    <Fact>
    Public Sub AMembersOpeningSalesDueIsEnteredListedAndDeleted()
        MemberTests.Apply("Member before the system", "Lissy J", 607, "67")
        Dim id As String = Scalar("select memb_id from memb_profile where emp_code=607")
        Ui.OpenMenu("Other dues opening")
        Dim f = Forms.frm_other_duesOB
        f.txt_emp_code.Text = "607"
        ' Calling the Leave handler after typing the employee code fills in member number 67.
        Ui.Key(f, "txt_emp_code_Leave", f.txt_emp_code, EventArgs.Empty)
        Assert.Equal("67", f.txt_memb_no.Text)
        Assert.Equal({"Please enter the amount."}, Ui.Shown(Sub() f.btn_save.PerformClick()))
        ' The amount is typed with a thousands separator and is stored as 1,780.25.
        f.txt_amnt.Text = "1,780.25"
        Ui.Answer = "Yes"
        Assert.Equal("Success.", Ui.Shown(Sub() f.btn_save.PerformClick()).Last())
        ' The due is posted as type 1000, debiting 21001000 under the member's id.
        Assert.Equal(1780.25D, CDec(Scalar("select sum(amount) from vw_trans where t_type=1000 and dr_code=21001000 and dr_sub_code='" & id & "'")))
        Assert.Equal(#3/31/2025#, Scalar("select due_date from member_dues where ent_id='" & id & "'"))
        Dim row = f.grid_view.Rows.Cast(Of DataGridViewRow).Single(Function(x) x.Cells("memb_no").Value = 67)
        f.grid_view.CurrentCell = row.Cells("btn_delete")
        ' Ui.Answer is still "Yes", so the delete is confirmed. The posting and the grid row are
        ' both gone afterwards.
        Assert.Equal("Deleted..", Ui.Shown(Sub() Ui.Key(f, "grid_view_CellClick", f.grid_view, New DataGridViewCellEventArgs(row.Cells("btn_delete").ColumnIndex, row.Index))).Last())
        Ui.Answer = "OK"
        Assert.Equal(0L, Scalar("select count(*) from vw_trans where dr_code=21001000 and dr_sub_code='" & id & "'"))
        Assert.DoesNotContain(f.grid_view.Rows.Cast(Of DataGridViewRow), Function(x) x.Cells("memb_no").Value = 67)
    End Sub
End Class
