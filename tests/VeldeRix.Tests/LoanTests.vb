''' <summary>Loans, through their screens.</summary>
Public Class LoanTests
    ''' <summary>Makes a loan type on its screen, with a penalty of 1% and the EMI due on the 10th.</summary>
    Private Shared Sub NewLoanType(name As String, code As String, months As String, rate As String)
        ' The penalty is fixed at 1 and the due day at 10. The save's messages are not checked, so
        ' a failed save would show only in later steps.
        Ui.OpenMenu("Loan types")
        Dim s = Forms.frm_loansettup
        s.txt_loan_type.Text = name
        s.txt_max_installment.Text = months
        s.txt_rate_intrst.Text = rate
        s.txt_penalty_intrst.Text = "1"
        s.txt_emi_due_dt.Text = "10"
        s.txt_loan_code.Text = code
        Ui.Shown(Sub() s.btn_save.PerformClick())
    End Sub
    <Fact>
    Public Sub AnExistingLoansGuarantorMayNotBeTheBorrower()
        Ui.OpenMenu("Existing loan")
        Dim f = Forms.frm_existing_loan
        ' a click on a header of the empty list loads nothing
        Ui.Key(f, "grid_view_CellClick", f.grid_view, New DataGridViewCellEventArgs(0, -1))
        ' The guarantor number 131 is the same as the member number typed just before.
        f.txt_empcode.Text = "1401"
        f.txt_mem_no.Text = "131"
        f.txt_guarno_1.Text = "131"
        Assert.Equal({"Borrower and guarentor is same"}, Ui.Shown(Sub() Ui.Key(f, "txt_guarno_1_Leave", f.txt_guarno_1, EventArgs.Empty)))
        ' After the message the guarantor box is emptied.
        Assert.Equal("", f.txt_guarno_1.Text)
        f.txt_guar_no2.Text = "131"
        ' The second guarantor box runs the same check on leaving.
        Assert.Equal({"Borrower and guarentor is same"}, Ui.Shown(Sub() Ui.Key(f, "txt_guar_no2_Leave", f.txt_guar_no2, EventArgs.Empty)))
    End Sub
    <Fact>
    Public Sub ALoanIsAppliedForApprovedAndPaidOutWithItsSchedule()
        NewLoanType("Housing loan", "HSL", "60", "9")
        MemberTests.Apply("Member before the system", "Latha M", 1101, "111")
        Ui.OpenMenu("Loan application")
        Dim f = Forms.frm_loanapplication
        ' With member 999, no loan type and no amount, the save must stop with this single
        ' message.
        f.txt_memb_code.Text = "999"
        Assert.Equal({"Enter a member number, the loan type and the amount."}, Ui.Shown(Sub() f.btn_save.PerformClick()))
        f.txt_memb_code.Text = "111"
        f.cmb_loantype.SelectedIndex = f.cmb_loantype.FindStringExact("Housing loan")
        ' Only the part before the point is compared, so a rate filled as 9 or as 9.00 both pass.
        Assert.Equal("9", f.txt_interst.Text.Split("."c)(0))
        f.txt_apply_amnt.Text = "10000"
        f.txt_loan_period.Text = "5"
        ' 2000 a month over 5 months is the 10000 applied for.
        f.txt_emi.Text = "2000"
        f.txt_desc.Text = "Daughter's house repair"
        f.txt_guarantor1.Text = "Ravi K"
        f.txt_guar_no1.Text = "162"
        ' SelectedIndex 1 picks the second item in each of the three month combos. With the three
        ' salaries, this gives the three loan_salary_details rows checked below.
        For Each c In {f.cmb_month1, f.cmb_month2, f.cmb_month3}
            c.SelectedIndex = 1
        Next
        For Each t In {f.txt_sal1, f.txt_sal2, f.txt_sal3}
            t.Text = "30000"
        Next
        Assert.Equal({"Saved."}, Ui.Shown(Sub() f.btn_save.PerformClick()))
        Dim id As String = Scalar("select memb_id from memb_profile where emp_code=1101")
        Assert.Equal(3L, Scalar("select count(*) from loan_salary_details sd inner join loan_application la on la.loan_id=sd.loan_id where la.ent_id='" & id & "'"))
        ' The description is stored exactly as typed, apostrophe included.
        Assert.Equal("Daughter's house repair", Scalar("select loan_desc from loan_application where ent_id='" & id & "'"))
        ' only the one guarantor named
        Assert.Equal(1L, Scalar("select count(*) from loan_guarantor lg inner join loan_application la on la.dm_id=lg.dm_id where la.ent_id='" & id & "'"))
        Ui.OpenMenu("Loan approval")
        Dim a = Forms.frm_loanApproval
        ' The member's row is found by ent_id and made current through its name cell before the
        ' approval is saved.
        Dim row = a.grid_view.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells("ent_id").Value = id)
        a.grid_view.CurrentCell = row.Cells("ent_name")
        a.txt_desc.Text = "Board's L-7"
        Assert.Equal({"Approved."}, Ui.Shown(Sub() a.btn_save.PerformClick()))
        Dim la As DataTable = oDb.selectdata("select loan_no, resolution_no, status from loan_application where ent_id='" & id & "'")
        ' This first approved loan of the type must get loan_no 1. The resolution text is kept
        ' with its apostrophe, and the status becomes "Payment Pending".
        Assert.Equal(1, la(0)("loan_no"))
        Assert.Equal("Board's L-7", la(0)("resolution_no"))
        Assert.Equal("Payment Pending", la(0)("status"))
        Ui.OpenMenu("Loan disbursement")
        Dim d = Forms.loan_disburse
        ' Saving before any loan is chosen must give only this message.
        Assert.Equal({"Choose an approved loan with its amount and EMI."}, Ui.Shown(Sub() d.btn_save.PerformClick()))
        Dim pr = d.grid_view.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells("ent_id").Value = id)
        ' A click on column 0 of the member's row loads the approved loan into the form.
        Ui.Key(d, "grid_view_CellClick", d.grid_view, New DataGridViewCellEventArgs(0, pr.Index))
        d.txt_paydt.Value = Now.Date
        Ui.Answer = "Yes"
        ' After the Yes the last message must be "Paid.". The status then becomes "Active", and
        ' loan_payment holds the full 10000 as principal.
        Assert.Equal("Paid.", Ui.Shown(Sub() d.btn_save.PerformClick()).Last())
        Ui.Answer = "OK"
        Assert.Equal("Active", Scalar("select status from loan_application where ent_id='" & id & "'"))
        Assert.Equal(10000D, CDec(Scalar("select principal from loan_payment lp inner join loan_application la on la.loan_id=lp.loan_id where la.ent_id='" & id & "'")))
        ' 10000 at 2000 a month: five instalments, each due at a month end
        Dim sch As DataTable = oDb.selectdata("select count(*) as n, sum(principal) as p from loan_repayment_schedule where ent_id='" & id & "'")
        ' 10000 / 2000 = 5 rows, and their principal must add up to the full 10000.
        Assert.Equal(5L, sch(0)("n"))
        Assert.Equal(10000D, CDec(sch(0)("p")))
    End Sub
    <Fact>
    Public Sub ALoanTypeKeepsItsFractionalRatesAndGetsItsAccounts()
        Ui.OpenMenu("Loan types")
        Dim f = Forms.frm_loansettup
        f.txt_loan_type.Text = "Festival loan"
        f.txt_max_installment.Text = "10"
        f.txt_rate_intrst.Text = "10.5"
        f.txt_emi_due_dt.Text = "10"
        f.txt_loan_code.Text = "FL"
        ' The two-letter code FL is refused with this one message, even though the penalty box is
        ' still empty at that point.
        Assert.Equal({"Code must contain 3 letters"}, Ui.Shown(Sub() f.btn_save.PerformClick()))
        f.txt_loan_code.Text = "FSL"
        f.txt_penalty_intrst.Text = "2.5"
        ' The salary option is chosen before the second save.
        f.rad_salary.Checked = True
        Assert.Equal({"Success."}, Ui.Shown(Sub() f.btn_save.PerformClick()))
        Dim ls As DataTable = oDb.selectdata("select rate_intrest_annum, penalty_intrst, acc_code from loan_setup ls inner join dm on dm.dm_id=ls.dm_id where dm_status=11 and loan_type='Festival loan'")
        ' The rate of 10.5 and the penalty of 2.5 come back whole, so fractions are kept.
        Assert.Equal(10.5D, CDec(ls(0)("rate_intrest_annum")))
        Assert.Equal(2.5D, CDec(ls(0)("penalty_intrst")))
        ' The acc_code stored on the type must have exactly one coa row.
        Assert.Equal(1L, Scalar("select count(*) from coa where acc_code=" & ls(0)("acc_code")))
        ' the type is chosen in the list and deleted
        Dim row = f.datagrid_loan.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells.Cast(Of DataGridViewCell).Any(Function(c) "" & c.Value = "Festival loan"))
        ' The Select cell is found by its text rather than by a column name.
        f.datagrid_loan.CurrentCell = row.Cells.Cast(Of DataGridViewCell).First(Function(c) "" & c.Value = "Select")
        Ui.Key(f, "datagrid_loan_CellClick", f.datagrid_loan, New DataGridViewCellEventArgs(f.datagrid_loan.CurrentCell.ColumnIndex, row.Index))
        Ui.Answer = "Yes"
        Assert.Equal("Deleted.", Ui.Shown(Sub() f.btn_delete.PerformClick()).Last())
        Ui.Answer = "OK"
        ' Only setup rows with a dm row of status 11 are counted, so the deleted type must drop
        ' out of them.
        Assert.Equal(0L, Scalar("select count(*) from loan_setup ls inner join dm on dm.dm_id=ls.dm_id where dm_status=11 and loan_type='Festival loan'"))
    End Sub
    <Fact>
    Public Sub SalaryRecoveredBeyondTheDuesIsRefundedToEachMember()
        Dim ids As New List(Of String)
        ' Each tuple holds the employee code, the text passed as the member's last argument, and
        ' the excess recovered from that member.
        For Each m In {(1501, "151", 300), (1502, "152", 120)}
            MemberTests.Apply("Member before the system", "Refund " & m.Item1, m.Item1, m.Item2)
            Dim id As String = Scalar("select memb_id from memb_profile where emp_code=" & m.Item1)
            ids.Add(id)
            ' a GD due of 1,000 for November, and 1,000 plus the excess recovered from the salary
            For Each d In {(1, 1000), (0, 1000 + m.Item3)}
                ' Each dues row gets a new t_master row whose t_id is one above the highest, or 1
                ' when the table is empty. The same value serves as both t_id and id in
                ' member_dues.
                Dim t = Scalar("select coalesce(max(t_id),0)+1 from t_master")
                oDb.execqry("insert into t_master (t_id,t_type,t_date,t_status,description,u_id) values (@p0,64,'2026-11-30',11,'salary',10001)", t)
                ' Per member: one row with dr 1 for 1000, and one with dr 0 for 1000 plus the
                ' excess (1300 for the first member, 1120 for the second).
                oDb.execqry("insert into member_dues (id,t_id,bill_id,loan_id,loan_no,due_date,acc_code,ent_id,emp_code,amount,dr) values (@p0,@p0,7,0,'0','2026-11-30',31000007,@p1,@p2,@p3,@p4)",
                            t, id, m.Item1, d.Item2, d.Item1)
            Next
        Next
        Ui.OpenMenu("Recovery refund")
        Dim f = Forms.frm_recovery_refund
        ' Saving before anything is listed must give only this message.
        Assert.Equal({"List the refunds first."}, Ui.Shown(Sub() f.btn_save.PerformClick()))
        f.cmb_head.SelectedValue = 31000007
        f.txt_due.Value = #11/30/2026#
        f.btn_list.PerformClick()
        ' Listing by account 31000007 and the due date gives one row per member.
        Assert.Equal(2, f.grid_rec.Rows.Count)
        Assert.Equal({"Refunded."}, Ui.Shown(Sub() f.btn_save.PerformClick()))
        ' each member's dues are squared with the own refund, and the cash paid to each
        For Each x In {(ids(0), 300D), (ids(1), 120D)}
            ' Counting dr 1 as plus and the rest as minus, the first member starts at 1000 - 1300
            ' = -300. The refund must add a net 300 on the debit side to reach 0; for the second
            ' member it is 1000 - 1120 + 120 = 0.
            Assert.Equal(0D, CDec(Scalar("select sum(case when dr=1 then amount else -amount end) from member_dues where ent_id='" & x.Item1 & "'")))
            ' The type 64 lines debiting 31000007 for each member must add up to exactly that
            ' member's excess.
            Assert.Equal(x.Item2, CDec(Scalar("select sum(amount) from vw_trans where t_type=64 and dr_code=31000007 and dr_sub_code='" & x.Item1 & "'")))
        Next
        ' After the refund the list is empty.
        Assert.Equal(0, f.grid_rec.Rows.Count)
    End Sub
    <Fact>
    Public Sub AnExistingLoanIsEnteredWithItsScheduleAndToppedUp()
        ' The borrower and the second borrower come first, then two members whose numbers, 163 and
        ' 164, serve as guarantors.
        NewLoanType("Marriage loan", "MRL", "24", "12")
        MemberTests.Apply("Member before the system", "Jaya P", 1601, "161")
        MemberTests.Apply("Member before the system", "Ravi K", 1602, "162")
        MemberTests.Apply("Member before the system", "D'Souza A", 1603, "163")
        MemberTests.Apply("Member before the system", "Guar B", 1604, "164")
        Dim id As String = Scalar("select memb_id from memb_profile where emp_code=1601")
        Dim id2 As String = Scalar("select memb_id from memb_profile where emp_code=1602")
        Ui.OpenMenu("Existing loan")
        Dim f = Forms.frm_existing_loan
        f.cmb_loantype.SelectedIndex = f.cmb_loantype.FindStringExact("Marriage loan")
        f.txt_empcode.Text = "1601"
        ' Leaving the employee code box loads the borrower's name.
        Ui.Key(f, "txt_empcode_Leave", f.txt_empcode, EventArgs.Empty)
        Assert.Equal("Jaya P", f.txt_borrowr.Text)
        ' With only the type and borrower given, the save lists four missing fields in one
        ' message. Each field ends with a newline, the last one included.
        Assert.Equal({"Please enter the interest rate" & vbNewLine & "Please enter the balance amount" & vbNewLine & "Please enter the loan amount" & vbNewLine & "Please enter the emi" & vbNewLine},
                     Ui.Shown(Sub() f.btn_save.PerformClick()))
        ' The lambda enters a whole loan under the given loan number and amount. The balance is
        ' fixed at 40000, the rate at 12.5, the EMI at 5000 and the period at 12, with guarantors
        ' 163 and 164; the save is confirmed with Yes.
        Dim enter = Sub(no As String, amount As String)
                        f.txt_loan_no.Text = no
                        f.txt_loan_amnt.Text = amount
                        ' The KeyUp after the amount makes the form fill txt_insurance, which
                        ' reads 420 for 60000 below.
                        Ui.Key(f, "txt_loan_amnt_KeyUp", f.txt_loan_amnt, New KeyEventArgs(Keys.D0))
                        f.txt_balance.Text = "40000"
                        ' a rate with a decimal point, and Home in the box, keep what is typed
                        f.txt_intrst_rt.Text = "12.5"
                        Assert.Empty(Ui.Shown(Sub() Ui.Key(f, "txt_intrst_rt_KeyUp", f.txt_intrst_rt, New KeyEventArgs(Keys.OemPeriod))))
                        Assert.Empty(Ui.Shown(Sub() Ui.Key(f, "txt_intrst_rt_KeyUp", f.txt_intrst_rt, New KeyEventArgs(Keys.Home))))
                        f.txt_emi.Text = "5000"
                        f.txt_period.Text = "12"
                        f.txt_dt.Value = #1/10/2025#
                        f.txt_guarno_1.Text = "163"
                        ' Each guarantor box's Leave runs the check against the borrower, which
                        ' passes because neither 163 nor 164 is the borrower.
                        Ui.Key(f, "txt_guarno_1_Leave", f.txt_guarno_1, EventArgs.Empty)
                        f.txt_guar_no2.Text = "164"
                        Ui.Key(f, "txt_guar_no2_Leave", f.txt_guar_no2, EventArgs.Empty)
                        Ui.Answer = "Yes"
                        Assert.Equal("Success..", Ui.Shown(Sub() f.btn_save.PerformClick()).Last())
                        Ui.Answer = "OK"
                    End Sub
        enter("7", "60000")
        Assert.Equal("420", f.txt_insurance.Text)
        Dim acc = Scalar("select acc_code from loan_application where ent_id='" & id & "'")
        ' opening is a format string with {0} for the member id. It sums vw_trans lines that debit
        ' the loan's account for that member and credit 40001003. Coalesce gives 0 when there are
        ' none, which the final delete check relies on.
        Dim opening = "select coalesce(sum(amount),0) from vw_trans where dr_code=" & acc & " and dr_sub_code='{0}' and cr_code=40001003"
        Assert.Equal(40000D, CDec(Scalar(String.Format(opening, id))))
        Assert.Equal(12.5D, CDec(Scalar("select loan_interest from loan_application where ent_id='" & id & "'")))
        ' eight instalments of 5,000 on the balance
        Assert.Equal(8L, Scalar("select count(*) from loan_repayment_schedule where ent_id='" & id & "'"))
        ' 40000 / 5000 = 8 rows. They add up to the 40000 balance, not to the 60000 loan amount.
        Assert.Equal(40000D, CDec(Scalar("select sum(principal) from loan_repayment_schedule where ent_id='" & id & "'")))
        ' the loan is chosen on its screen, the screen cleared, and a second member's loan entered: the first stays
        Dim pick = Sub(name As String)
                       ' Single requires the borrower's loan to be listed exactly once. The click
                       ' on its select cell loads that loan into the form.
                       Dim row = f.grid_view.Rows.Cast(Of DataGridViewRow).Single(Function(x) x.Cells("borrower").Value = name)
                       f.grid_view.CurrentCell = row.Cells("btn_select")
                       Ui.Key(f, "grid_view_CellClick", f.grid_view, New DataGridViewCellEventArgs(row.Cells("btn_select").ColumnIndex, row.Index))
                   End Sub
        pick("Jaya P")
        ' The form is cleared between the two loans, so the second save must leave the first
        ' loan's opening entry untouched, as both checks of 40000 show.
        f.btn_clear.PerformClick()
        f.txt_empcode.Text = "1602"
        Ui.Key(f, "txt_empcode_Leave", f.txt_empcode, EventArgs.Empty)
        enter("8", "60000")
        Assert.Equal(40000D, CDec(Scalar(String.Format(opening, id))))
        Assert.Equal(40000D, CDec(Scalar(String.Format(opening, id2))))
        ' its EMI corrected: the schedule follows, its last instalment taking what remains, and it
        ' comes back with its own two guarantors
        pick("Jaya P")
        ' On 40000 at 12000 a month, three instalments make 36000 and a fourth takes the remaining
        ' 4000. That gives the four rows, still adding up to 40000.
        f.txt_emi.Text = "12000"
        Ui.Answer = "Yes"
        Assert.Equal("Success..", Ui.Shown(Sub() f.btn_edit.PerformClick()).Last())
        Ui.Answer = "OK"
        Assert.Equal(4L, Scalar("select count(*) from loan_repayment_schedule where ent_id='" & id & "'"))
        Assert.Equal(40000D, CDec(Scalar("select sum(principal) from loan_repayment_schedule where ent_id='" & id & "'")))
        Assert.Equal(40000D, CDec(Scalar(String.Format(opening, id))))
        pick("Jaya P")
        ' Reloading the loan shows both guarantor numbers and the first guarantor's name kept with
        ' it.
        Assert.Equal({"163", "164", "D'Souza A"}, {f.txt_guarno_1.Text, f.txt_guar_no2.Text, f.txt_guar1.Text})
        ' the top-up finds the loan, adds 10,000 over ten instalments and rebuilds the schedule
        Dim giveTopUp = Sub(emp As String)
                        Ui.OpenMenu("Loan top-up")
                        Dim u = Forms.frm_loan_topup
                        u.cmb_loantype.SelectedIndex = u.cmb_loantype.FindStringExact("Marriage loan")
                        u.txt_empcode.Text = emp
                        Ui.Key(u, "txt_empcode_Leave", u.txt_empcode, EventArgs.Empty)
                        ' Both loans were entered with the same figures, so these two values hold
                        ' for either borrower.
                        Assert.Equal("40000", u.txt_paid_amnt.Text)
                        Assert.Equal("20000", u.txt_availb_amnt.Text)
                        u.txt_loan_required.Text = "10000"
                        ' an instalment that divides evenly is not rounded up
                        u.txt_intstal.Text = "16"
                        Ui.Key(u, "txt_intstal_KeyUp", u.txt_intstal, New KeyEventArgs(Keys.D6))
                        ' The EMI is worked on the balance plus the new amount: (40000 + 10000) /
                        ' 16 = 3125 exactly, and over 10 instalments it is 5000.
                        Assert.Equal("3125", u.txt_emi.Text)
                        u.txt_intstal.Text = "10"
                        Ui.Key(u, "txt_intstal_KeyUp", u.txt_intstal, New KeyEventArgs(Keys.D0))
                        Assert.Equal("5000", u.txt_emi.Text)
                        u.rd_cash.Checked = True
                        Ui.Answer = "Yes"
                        Assert.Equal("Succes", Ui.Shown(Sub() u.btn_save.PerformClick()).Last())
                        Ui.Answer = "OK"
                    End Sub
        giveTopUp("1601")
        ' The top-up's 10000 posts as type 49, debiting the loan account and crediting 10001001.
        ' The schedule then adds up to 50000.
        Assert.Equal(10000D, CDec(Scalar("select sum(amount) from vw_trans where t_type=49 and dr_code=" & acc & " and cr_code=10001001")))
        Assert.Equal(50000D, CDec(Scalar("select sum(principal) from loan_repayment_schedule where ent_id='" & id & "'")))
        ' the existing loan's opening entry stays live
        Assert.Equal(40000D, CDec(Scalar(String.Format(opening, id))))
        ' the top-up is listed once and deleted: the earlier schedule and the current payment row come back
        Dim t = Forms.frm_loan_topup
        ' Listing from the day before includes today's top-up, and Single requires it exactly
        ' once.
        t.dt_from.Value = Now.AddDays(-1)
        t.Button1.PerformClick()
        Dim topup = t.grid_loan.Rows.Cast(Of DataGridViewRow).Single(Function(x) x.Cells("ent_name").Value = "Jaya P")
        t.grid_loan.CurrentCell = topup.Cells("del")
        Ui.Answer = "Yes"
        Assert.Equal("Deleted", Ui.Shown(Sub() Ui.Key(t, "grid_loan_CellClick", t.grid_loan, New DataGridViewCellEventArgs(topup.Cells("del").ColumnIndex, topup.Index))).Last())
        Ui.Answer = "OK"
        ' After the delete no type 49 line remains for the member, and the schedule is back to
        ' 40000.
        Assert.Equal(0L, Scalar("select count(*) from vw_trans where t_type=49 and dr_sub_code='" & id & "'"))
        Assert.Equal(40000D, CDec(Scalar("select sum(principal) from loan_repayment_schedule where ent_id='" & id & "'")))
        Dim loan = Scalar("select loan_id from loan_application where ent_id='" & id & "'")
        ' The loan_payment row with is_live 1 must have a t_master status of 11 again.
        Assert.Equal(11, Scalar("select t_status from loan_payment lp inner join t_master t on t.t_id=lp.t_id where is_live=1 and loan_id=" & loan))
        ' then both loans take a top-up
        giveTopUp("1602")
        ' Giving the first borrower's top-up again passes the 40000 and 20000 checks inside
        ' giveTopUp, so the delete restored those figures.
        giveTopUp("1601")
        ' excess interest of 150 is credited back to the loan
        Ui.OpenMenu("Interest refund")
        Dim r = Forms.frm_int_refund
        r.cmb_loan.SelectedIndex = r.cmb_loan.FindStringExact("Marriage loan")
        ' The search first needs a member number, then refuses loan number 99.
        Assert.Equal({"Enter Member No."}, Ui.Shown(Sub() r.Button1.PerformClick()))
        r.txt_mno.Text = "161"
        r.txt_loan_no.Text = "99"
        Assert.Equal({"Loan number error"}, Ui.Shown(Sub() r.Button1.PerformClick()))
        r.txt_loan_no.Text = ""
        ' With the loan number blank, the search raises no message and finds the member's loan of
        ' the chosen type, filling its loan_id.
        Assert.Empty(Ui.Shown(Sub() r.Button1.PerformClick()))
        Assert.Equal(loan.ToString(), r.txt_loan_id.Text)
        r.txt_int.Text = "150"
        Ui.Answer = "Yes"
        Ui.Shown(Sub() r.Button2.PerformClick())
        Ui.Answer = "OK"
        ' The 150 posts as type 52, debiting the interest account (loan account plus 50000000) and
        ' crediting the loan account for the member.
        Assert.Equal(150D, CDec(Scalar("select sum(amount) from vw_trans where t_type=52 and dr_code=" & acc + 50000000 & " and cr_code=" & acc & " and cr_sub_code='" & id & "'")))
        ' the second loan, listed afresh, is deleted with its opening entry
        Ui.OpenMenu("Existing loan")
        f = Forms.frm_existing_loan
        f.cmb_loantype.SelectedIndex = f.cmb_loantype.FindStringExact("Marriage loan")
        ' The second borrower's loan is picked from a fresh list after the menu is reopened.
        pick("Ravi K")
        Ui.Answer = "Yes"
        Assert.Equal("Success...", Ui.Shown(Sub() f.btn_delete.PerformClick()).Last())
        Ui.Answer = "OK"
        ' After the delete, coalesce makes the second borrower's opening sum 0.
        Assert.Equal(0D, CDec(Scalar(String.Format(opening, id2))))
    End Sub
    <Fact>
    Public Sub UncollectedLoanInterestIsClosedAtYearEndAndReversedInTheNext()
        ' a loan type made on screen, whose three accounts share their last digits
        NewLoanType("Festival advance", "FES", "10", "9")
        ' loan holds the type's loan account code. The interest account must be 50000000 above it
        ' and the receivable 10000000 above it.
        Dim loan As Integer = Scalar("select acc_code from coa where acc_name='Loans - Festival advance'")
        Assert.Equal(loan + 50000000, CInt(Scalar("select acc_code from coa where acc_name='Loans Interest Festival advance'")))
        Assert.Equal(loan + 10000000, CInt(Scalar("select acc_code from coa where acc_name='Interest Receivable Festival advance'")))
        ' interest of 250.50 and 100 billed to two members on 31 March and not recovered
        Dim ids As New List(Of String)
        For Each m In {(1701, "Bindu S", 250.5), (1702, "Sajan K", 100.0)}
            ' The last argument is the employee code less 1530, giving "171" and "172".
            MemberTests.Apply("Member before the system", m.Item2, m.Item1, CStr(m.Item1 - 1530))
            Dim id As String = Scalar("select memb_id from memb_profile where emp_code=" & m.Item1)
            ids.Add(id)
            Dim bill As New class_trans With {.t_type = 10, .t_date = #3/31/2026#, .description = "Loan interest"}
            ' Each bill has one row on the loan account and one on its interest account, both for
            ' the member's amount. The detail row pairs those two accounts.
            bill.arrayTrans.Rows.Add(loan, id, 9, 1, m.Item3, 1)
            bill.arrayTrans.Rows.Add(loan + 50000000, id, 9, 0, m.Item3, 2)
            bill.arrayTransDetails.Rows.Add(loan, id, loan + 50000000, id, 9, m.Item3, 1)
            Ui.Answer = "Yes"
            Ui.Shown(Sub() bill.TransSave())
            ' SaveMemberDues must return True for each bill.
            Assert.True(bill.SaveMemberDues(#3/31/2026#, bill.t_id, bill.t_id, 9, id, m.Item1, "9", loan, m.Item3, 1))
        Next
        Ui.OpenMenu("Loan interest closing")
        Dim f = Forms.frm_yearlyAdjustment
        f.cmb_dt.SelectedValue = #3/31/2026#
        f.cmb_acc.SelectedValue = CStr(loan + 50000000)
        Assert.Equal(2, f.grid_item.Rows.Count)
        ' The total is 250.5 + 100 = 350.5, shown without trailing zeros.
        Assert.Equal("350.5", f.txt_tot.Text)
        Assert.Equal("Success", Ui.Shown(Sub() f.btn_save.PerformClick()).Last())
        ' the closing moves it from the type's loan account to its receivable
        For Each id In ids
            ' Each member must get exactly one type 1001 line, debiting the receivable and
            ' crediting the loan account.
            Assert.Equal(1L, Scalar("select count(*) from vw_trans where t_type=1001 and dr_code=" & loan + 10000000 & " and cr_code=" & loan & " and dr_sub_code='" & id & "'"))
        Next
        ' the next year's opening entry moves it back to the loan
        Ui.OpenMenu("Loan interest opening")
        Dim o = Forms.frm_yearlyAdjustment
        o.cmb_dt.SelectedValue = #4/1/2026#
        o.cmb_acc.SelectedValue = CStr(loan + 10000000)
        ' The opening screen, keyed on the receivable account, lists both members again.
        Assert.Equal(2, o.grid_item.Rows.Count)
        Assert.Equal("Success", Ui.Shown(Sub() o.btn_save.PerformClick()).Last())
        Ui.Answer = "OK"
        ' After the opening, the first member's year_end_adjustments row carries an ob_id above
        ' zero.
        Assert.True(Scalar("select ob_id from year_end_adjustments where sub_code='" & ids(0) & "'") > 0)
        ' The type 1002 lines debit the loan account and credit the receivable, adding up to the
        ' full 350.5.
        Assert.Equal(350.5D, CDec(Scalar("select sum(amount) from vw_trans where t_type=1002 and dr_code=" & loan & " and cr_code=" & loan + 10000000)))
    End Sub
End Class
