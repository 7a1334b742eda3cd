Partial Public Class class_trans
    ''' <summary>
    ''' Finds a reference date for the entity's loan by trying three sources in turn and returning
    ''' the first that yields a value. The first is the member_dues due date that equals the
    ''' earliest unpaid (paid_id 0) salary_recovery due date for the entity. The second is the
    ''' latest upto_dt of status-11 repayments. The third is the latest loan_payment pay date for
    ''' the employee and loan. Quotes in ent_id are doubled so the value stays inside its SQL
    ''' literal.
    ''' </summary>
    Function GetDateFromInstalmentDue(ent_id As String, loan_id As Integer, emp_code As Integer) As Date
        Dim strsql As String
        strsql = "select md.due_date from member_dues md left join salary_recovery sr on sr.bill_id =md.bill_id 
                    where md.due_date= (select min(due_date) from salary_recovery 
        where paid_id=0 and ent_id='" & Replace(ent_id, "'", "''") & "') and md.ent_id ='" & Replace(ent_id, "'", "''") & "' and loan_id=" & loan_id
        Dim tble As DataTable
        tble = oDb.selectdata(strsql)
        ' All matching rows carry the same due date, so the first row is enough.
        If tble.Rows.Count > 0 Then Return tble(0)("due_date")
        strsql = "select max(upto_dt) as upto_dt from loan_repayments lr inner join t_master tm on tm.t_id=lr.t_id where loan_id=" & loan_id & "
            and t_status=11 and lr.ent_id='" & Replace(ent_id, "'", "''") & "'"
        tble = oDb.selectdata(strsql)
        ' MAX over no rows still returns one row holding NULL, so the row count alone cannot show
        ' whether repayments exist. The DBNull test is what sends control to the payment-date
        ' fallback.
        If tble.Rows.Count > 0 AndAlso Not IsDBNull(tble(0)("upto_dt")) Then
            Return tble(0)("upto_dt")
        Else
            Dim tble2 As DataTable
            ' The last resort is the most recent disbursement or top-up date recorded in
            ' loan_payment for this employee and loan.
            strsql = "select max(Pay_dt) as paid_date from loan_payment lp inner join t_master tm on tm.t_id=lp.t_id
                        where lp.emp_code=" & emp_code & " and loan_id= " & loan_id
            tble2 = oDb.selectdata(strsql)
            Return tble2(0)("paid_date")
        End If

    End Function

    ''' <summary>
    ''' Returns the employee's loan application rows whose dm row has dm_status 11, joined on
    ''' loan_id with two totals for the given loan. loan_amnt is the principal paid out across
    ''' status-11 loan_payment rows, meaning the disbursement plus any top-ups. paid_amount is the
    ''' principal recovered through status-11 repayments. The payment side is an inner join, so a
    ''' loan with no paid-out principal yields no row. The repayment side is a left join, and the
    ''' CASE turns a missing total into 0. Example: payments of 30000 and 20000 with repayments of
    ''' 12000 give loan_amnt 50000 and paid_amount 12000.
    ''' </summary>
    Function GetLoanBalancedetails(emp_code As Integer, loan_id As Integer) As DataTable

        Dim strsql As String
        strsql = "select t1.loan_id ,t1.emp_code ,acc_code,t1.loan_amount as loan_amnt ,case when t2.paid_amount is null then 0 else t2.paid_amount end
    as paid_amount, tt.* from (select la.* from loan_application la inner join dm on dm.dm_id =la.dm_id  where dm_status=11 and emp_code=" & emp_code & ")tt
    inner join
    (select emp_code,sum(principal) as loan_amount,loan_id from loan_payment lp inner join t_master tm on tm.t_id=lp.t_id 
    where t_status=11 and lp.emp_code =" & emp_code & " and loan_id=" & loan_id & " group by loan_id,emp_code)t1 on tt.loan_id =t1.loan_id
    left join
    (select sum(principal) as paid_amount,emp_code,loan_id from loan_repayments lr inner join t_master tm on tm.t_id=lr.t_id
    where t_status=11 and emp_code=" & emp_code & " and loan_id=" & loan_id & " group by loan_id,emp_code)t2 on t1.loan_id=t2.loan_id"

        Return oDb.selectdata(strsql)

    End Function

    ''' <summary>
    ''' Returns the loan's status-11 payment rows dated on its latest status-11 pay date. loan_emi
    ''' falls back to the application's EMI when the payment row carries none, which is the case for
    ''' rows inserted by SaveLoanDisbursement.
    ''' </summary>
    Function GetLoanPaidDetails(loan_id) As DataTable
        Dim strsql
        strsql = "select lp.t_id,emp_code ,pay_dt,interest,case when loan_emi is null then l_emi else loan_emi end as loan_emi from loan_payment lp 
inner join t_master tm on lp.t_id=tm.t_id inner join (select loan_id as l_id,loan_emi as l_emi from loan_application inner join
dm on dm.dm_id=loan_application.dm_id )t1 on t1.l_id=lp.loan_id where t_status =11 and Pay_dt =(select max(pay_dt)
from loan_payment inner join t_master on loan_payment .t_id=t_master .t_id where
t_status =11 and loan_id=" & loan_id & ") and loan_id=" & loan_id
        Return oDb.selectdata(strsql)
    End Function

    ''' <summary>
    ''' Works out the date up to which interest has been settled. It tries four status-11 sources in
    ''' order and returns the first non-null maximum: loan_interest.interest_upto, then
    ''' loan_repayments.upto_dt, then loan_payment.interest_upto, and finally loan_payment.pay_dt.
    ''' Each MAX query returns one row, so the DBNull test decides the fallback. Example: a loan
    ''' with no interest rows and no repayments, but a payment row carrying interest_upto, returns
    ''' that date.
    ''' </summary>
    Function GetInterestAdjustedUpto(loan_id) As Date
        Dim strsql
        strsql = "select max(interest_upto ) as upto_dt  from loan_interest   lp inner join t_master t on t.t_id=lp.t_id 
                where t_status=11 and loan_id=" & loan_id
        Dim tble As DataTable
        tble = oDb.selectdata(strsql)
        If tble.Rows.Count > 0 AndAlso Not IsDBNull(tble(0)("upto_dt")) Then
            Return tble(0)("upto_dt")
        Else
            strsql = "select max(upto_dt) as upto_dt  from loan_repayments  lp inner join t_master t on t.t_id=lp.t_id 
                where t_status=11 and loan_id=" & loan_id
            tble = oDb.selectdata(strsql)
            If tble.Rows.Count > 0 AndAlso Not IsDBNull(tble(0)("upto_dt")) Then
                Return tble(0)("upto_dt")
            Else
                strsql = "select max(interest_upto) as upto_dt  from loan_payment  lp inner join t_master t on t.t_id=lp.t_id 
                where t_status=11 and loan_id=" & loan_id
                tble = oDb.selectdata(strsql)
                If tble.Rows.Count > 0 AndAlso Not IsDBNull(tble(0)("upto_dt")) Then
                    Return tble(0)("upto_dt")
                Else
                    strsql = "select max(pay_dt) as pay_dt  from loan_payment  lp inner join t_master t on t.t_id=lp.t_id 
                where t_status=11 and loan_id=" & loan_id
                    Return oDb.selectdata(strsql)(0)("pay_dt")
                End If
            End If


        End If

    End Function

    ''' <summary>
    ''' Lists what is still owed on a loan, oldest first, from two sources merged with UNION ALL.
    ''' The first part nets each status-11 member_dues bill for the loan and account as debits minus
    ''' credits, keeping only bills with a positive remainder; these rows carry schedule_id 0. The
    ''' second part adds schedule instalments not yet billed or paid, with their principal as
    ''' amount_due and their own t_id as schedule_id. Example: a bill with debits of 1500 and 500
    ''' and a credit of 1200 shows amount_due 800, while a credit of 2000 drops it.
    ''' </summary>
    Function GetBillDue(loan_id As Integer, a_code As Integer, Optional include_recovery_initated As Boolean = False) As DataTable
        Dim add_cond As String = ""
        ' By default a bill is left out once salary_recovery holds a non-zero amount for it, while
        ' bills with no recovery row or an amount of 0 stay in. Passing True lists them
        ' regardless, with recovery_amt showing the amount.
        If Not include_recovery_initated Then
            add_cond = " And (sr.amount = 0 Or sr.amount Is null)"
        Else
            add_cond = ""
        End If


        Dim strsql As String
        strsql = "Select * from(Select 0 As schedule_id,md.ent_id,md.bill_id,md.acc_code,md.due_date,loan_no,loan_id,emp_code,sr.amount As recovery_amt, sum(Case When dr=1 Then md.amount Else 0 End)-sum(Case When dr=0 Then md.amount Else 0 End) As amount_due
from member_dues md inner join t_master tm on tm.t_id =md.t_id left join salary_recovery sr on sr.bill_id=md.bill_id 
where tm.t_status=11  and loan_id=" & loan_id & " and md.acc_code=" & a_code & " " & add_cond & "
group by md.acc_code,md.due_date,md.bill_id,md.ent_id,md.loan_id,loan_no,emp_code,sr.amount )t1 where amount_due >0
union all
select t_id as schedule_id,ent_id,bill_id,0 as acc_code,due_date,0 as loan_no,loan_id,0 as emp_code,NULL as recovery_amt,
principal as amount_due from loan_repayment_schedule ls
where loan_id=" & loan_id & " and (bill_id is null or bill_id=0) and (paid_id =0 or paid_id is null) order by due_date"

        Return oDb.selectdata(strsql)

    End Function
    ''' <summary>
    ''' Sets paid_id and paid_amount on the schedule rows selected by con. con is appended verbatim,
    ''' so it must hold the whole WHERE clause; with an empty con every schedule row is updated.
    ''' Only a negative execqry result counts as failure, so matching no rows still returns True.
    ''' </summary>
    Function UpdatePaymentSchedule(paid_id As Long, paid_amt As Double, con As String) As Boolean

        oDb.transbegin()
        Dim strsql As String
        strsql = "update loan_repayment_schedule set paid_id=" & paid_id & " 
, paid_amount=" & paid_amt & " " & con
        If oDb.execqry(strsql) < 0 Then

            oDb.transrollback()
            Return False
        End If

        oDb.transcommit()
        Return True

    End Function

    ''' <summary>
    ''' con is appended after the fixed conditions, so it must begin with AND. Only 'Active'
    ''' applications whose approval entry (approv_id) has t_status 11 are returned, together with
    ''' entity and membership columns from vw_entities.
    ''' </summary>
    Public Function GetLoanAmount(Optional con As String = "") As DataTable
        Dim strsql As String
        strsql = "select loan_amount as ln_amnt,loan_id,la.dm_id,acc_code,loan_no,loan_interest as interest,vw.ent_id,ent_name,emp_code,memb_no  from loan_application la inner join t_master tm on tm.t_id =la.approv_id inner join
                  vw_entities vw on vw.ent_id=la.ent_id  where t_status =11 and la.status ='Active' " & con
        Return oDb.selectdata(strsql)

    End Function

    ''' <summary>
    ''' Sums repaid principal over status-11 repayments narrowed by con, which must begin with AND.
    ''' The result is always one row, and paid_amnt is DBNull when nothing matches.
    ''' </summary>
    Public Function GetLoanPaidAmount(Optional con As String = "") As DataTable
        Dim strsql As String
        strsql = "select sum(principal) as paid_amnt from loan_repayments lr inner join 
            t_master tm on tm.t_id =lr.t_id where t_status=11 " & con
        Return oDb.selectdata(strsql)

    End Function
    ''' <summary>
    ''' Computes a loan's ledger balance from the trans_details rows whose sub_id is the loan id. It
    ''' takes the amounts debited to a_code minus the amounts credited to it, from status-11 entries
    ''' only. Example: 50000 debited at disbursement and 12000 credited by repayments give 38000.
    ''' </summary>
    Public Function GetLoanBalance(loan_id As Integer, a_code As Integer) As Double
        Dim strsql As String
        strsql = "select sum(case when dr_code=" & a_code & "  then amount else 0 end) -sum(case when 
cr_code=" & a_code & " then amount else 0 end) as balance from trans_details 
t inner join t_master m on t.t_id=m.t_id where t_status=11 and sub_id=" & loan_id
        Dim tble As DataTable
        tble = oDb.selectdata(strsql)
        Return tble(0)("balance")

    End Function


    ''' <summary>
    ''' Records a top-up of an existing loan as one transaction. TransSave creates the entry, and
    ''' its t_id then tags every row written here. The steps are: interest charged up to the day
    ''' before the top-up and billed as member dues, a new live loan_payment row, and a repayment
    ''' schedule rebuilt from the balance. Any failed step rolls back and returns 0; success returns
    ''' the new t_id. LoanTopupDelete undoes these steps, relying on the is_live numbering and the
    ''' cancelled-schedule copies made here.
    ''' </summary>
    Public Function LoanTopUpSave(acc_code As Integer, loan_dmid As Long, loanid As Integer, empcode As Integer, paydt As Date, amnt As Double, intrst As Double, ent_id As String _
                                  , ln_emi As Integer, insta_no As Integer, balance As Double, int_amnt As Double, loan_no As Integer, Optional old_dm_id As Long = -1) As Long
        oDb.transbegin()

        If TransSave() = False Then
            oDb.transrollback()
            Return 0
        End If
        Dim strsql As String

        Dim int_upto As Date
        ' Interest is settled up to the day before the top-up, so a top-up paid on the 15th
        ' charges interest through the 14th. The same date becomes interest_upto on both the
        ' loan_interest row and the new loan_payment row.
        int_upto = DateAdd(DateInterval.Day, -1, paydt)
        ' is_live 1 marks the current payment generation. Before the new row is inserted as 1, the
        ' existing live rows are moved to one more than the highest number used so far. After a
        ' first disbursement the maximum is 1, so they become 2; a second top-up then finds 2 and
        ' moves the live rows to 3. LoanTopupDelete later restores the highest-numbered
        ' generation.
        strsql = "select max(is_live)+1 as is_live from loan_payment where loan_id=" & loanid & " and emp_code=" & empcode
        Dim tble As DataTable
        tble = oDb.selectdata(strsql)
        Dim is_live
        is_live = tble(0)("is_live")


        Dim strsql2
        strsql2 = "update loan_payment set is_live= " & is_live & " where loan_id=" & loanid & " and emp_code=" & empcode & "
            and is_live=1"

        If oDb.execqry(strsql2) < 0 Then
            oDb.transrollback()
            Return 0
        End If

        ' The accrued interest int_amnt up to int_upto is recorded under this entry before the new
        ' payment row exists.
        strsql = "insert into loan_interest (t_id,loan_id,interest_upto,amount)
                values(" & t_id & "," & loanid & ",'" & Format(int_upto, "yyyy-MM-dd") & "',
                " & int_amnt & ")"
        If oDb.execqry(strsql) < 0 Then

            oDb.transrollback()
            Return 0
        End If

        ' save member dues
        Dim due_date As Date
        ' The same interest is posted to member_dues under this t_id, dated by FindDueDate for the
        ' top-up date. LoanTopupDelete removes it by that t_id.
        due_date = FindDueDate(paydt.Date)
        If SaveMemberDues(due_date, t_id, t_id, loanid, ent_id, empcode, loan_no, acc_code, int_amnt, 1, -1) = False Then
            oDb.transrollback()
            Return 0
        End If
        ' The new row carries the top-up principal, the rate, the new EMI and is_live 1, which
        ' makes it the row GetLoanrecover reads for this loan.
        strsql = "insert into loan_payment(t_id,loan_id,emp_code,pay_dt,principal,interest,interest_upto,loan_emi,is_live,loan_acc)values(" & t_id & "," & loanid & "," & empcode & ",'" & Format(paydt, "yyyy-MM-dd") & "','" & amnt & "','" & intrst & "','" & Format(int_upto, "yyyy-MM-dd") & "'," & ln_emi & ",1," & acc_code & ")"
        If oDb.execqry(strsql) < 0 Then

            oDb.transrollback()
            Return 0
        End If


        Dim strsql3 As String
        ' Unbilled instalments (bill_id 0 or null) are about to be replaced. Each one is first
        ' copied to loan_repayment_schedule_cancelled with cancelled_id set to this t_id, and
        ' LoanTopupDelete uses that tag to copy them back. The copying must finish before the
        ' delete below, or the rows are lost.
        strsql3 = "select *  from loan_repayment_schedule where loan_id=" & loanid & " and (bill_id=0 or bill_id is Null)"

        Dim tble3 As DataTable
        tble3 = oDb.selectdata(strsql3)
        If tble3.Rows.Count > 0 Then
            For i = 0 To tble3.Rows.Count - 1
                Dim strsql4
                strsql4 = "insert into loan_repayment_schedule_cancelled(t_id,loan_id,ent_id,due_date,principal,interest,paid_amount,loan_dmid,approve_id,
	paid_id,cancelled_id) select t_id,loan_id,ent_id,due_date,principal,interest,paid_amount,loan_dmid,approve_id,
	paid_id," & t_id & " from
    loan_repayment_schedule where t_id=" & tble3(i)("t_id")
                If oDb.execqry(strsql4) < 0 Then

                    oDb.transrollback()
                    Return 0
                End If
            Next

        End If

        Dim strsql5 As String
        ' Billed instalments are kept; only the unbilled rows just archived are removed.
        strsql5 = "delete  from loan_repayment_schedule where loan_id=" & loanid & " and (bill_id=0 or bill_id is Null)"
        If oDb.execqry(strsql5) < 0 Then

            oDb.transrollback()
            Return 0
        End If

        Dim strsql6 As String
        ' The rebuilt schedule starts one month after the latest billed status-11 instalment, so
        ' it continues from the last bill without overlapping it.
        strsql6 = "select max(due_date) as due_date from loan_repayment_schedule lr inner join
t_master tm on tm.t_id=lr.t_id where t_status=11 and loan_id=" & loanid & " and bill_id>0"

        Dim due_dt_next_month As Date
        Dim last_due = oDb.selectdata(strsql6)(0)("due_date")
        ' A loan with no billed instalment yet has its new schedule start from the top-up date.
        due_dt_next_month = If(IsDBNull(last_due), paydt, DateAdd(DateInterval.Month, 1, last_due))

        Dim ln As New class_loan
        ' The remaining balance is re-spread over the new EMI and instalment count from that start
        ' date. old_dm_id is passed through unchanged and is -1 by default.
        If ln.Loan_repayment_schedule(ent_id, loan_dmid, t_id, loanid, balance, ln_emi, insta_no, due_dt_next_month, intrst, old_dm_id) = False Then
            oDb.transrollback()
            Return 0
        End If

        oDb.transcommit()
        Return t_id
    End Function

    ''' <summary>
    ''' Reverses a top-up, identified by its entry id, in one transaction. It marks the t_master row
    ''' with status 91, deletes the top-up's payment row, makes the previous payment generation live
    ''' again and removes the top-up's interest and dues rows. It then restores the schedule rows
    ''' the top-up archived and removes schedule rows whose approve_id is the top-up's id. Any
    ''' failure rolls back and returns False.
    ''' </summary>
    Public Function LoanTopupDelete(tid As Long, loanid As Integer, empcode As Integer) As Boolean

        oDb.transbegin()

        If UpadateTmasterStatus(tid, 91) = False Then
            oDb.transrollback()
            Return False
        End If

        Dim strsql As String
        strsql = "Delete from loan_payment where t_id=" & tid
        If oDb.execqry(strsql) < 0 Then
            oDb.transrollback()
            Return False
        End If

        Dim strsql2 As String

        ' With the top-up's own row deleted, the status-11 payment row with the highest is_live is
        ' the generation the top-up moved out of live use. Setting it back to 1 makes it current
        ' again. Example: rows moved to 3 by the top-up return to 1.
        strsql2 = "select t_id from loan_payment where loan_id=" & loanid & " and emp_code=" & empcode & "
and is_live=(select max(is_live) from loan_payment where emp_code=" & empcode & ") and t_id in (select t_id from t_master where t_status=11)"
        Dim tble2 As DataTable
        tble2 = oDb.selectdata(strsql2)
        Dim strsql3
        strsql3 = "update loan_payment set is_live=1 where t_id=" & tble2(0)("t_id")
        If oDb.execqry(strsql3) < 0 Then
            oDb.transrollback()
            Return False
        End If

        Dim strsql7 As String
        strsql7 = "delete from loan_interest where t_id=" & tid
        If oDb.execqry(strsql7) < 0 Then
            oDb.transrollback()
            Return False
        End If


        Dim strsql71 As String
        strsql71 = "delete from member_dues where t_id=" & tid
        If oDb.execqry(strsql71) < 0 Then
            oDb.transrollback()
            Return False
        End If


        Dim strsql4 As String
        ' Each archived instalment is copied back with its original t_id and approve_id, so the
        ' restored rows keep the schedule identity they had before the top-up.
        strsql4 = "select *  from loan_repayment_schedule_cancelled where loan_id=" & loanid & " and cancelled_id=" & tid

        Dim tble4 As DataTable
        tble4 = oDb.selectdata(strsql4)
        If tble4.Rows.Count > 0 Then
            For i = 0 To tble4.Rows.Count - 1
                Dim strsql5
                strsql5 = "insert into loan_repayment_schedule(t_id,loan_id,ent_id,due_date,principal,interest,paid_amount,loan_dmid,approve_id,
	paid_id) select t_id,loan_id,ent_id,due_date,principal,interest,paid_amount,loan_dmid,approve_id,
	paid_id from loan_repayment_schedule_cancelled where t_id=" & tble4(i)("t_id")
                If oDb.execqry(strsql5) < 0 Then

                    oDb.transrollback()
                    Return False
                End If
            Next

        End If

        Dim strsql6 As String
        ' The archive copies are dropped only after every row has been restored.
        strsql6 = "delete  from loan_repayment_schedule_cancelled where loan_id=" & loanid & " and cancelled_id=" & tid
        If oDb.execqry(strsql6) < 0 Then

            oDb.transrollback()
            Return False
        End If
        Dim strsql41 As String
        ' Removes the schedule rows whose approve_id equals the deleted entry's id. The commit
        ' happens only if this last step succeeds.
        strsql41 = "delete from Loan_repayment_schedule where approve_id=" & tid
        If oDb.execqry(strsql41) < 0 Then

            oDb.transrollback()
            Return False
        Else
            oDb.transcommit()
            Return True
        End If


    End Function
    ''' <summary>
    ''' Saves a member due from the values typed into frm_other_duesOB. TransSave creates the entry,
    ''' then a single member_dues entry is posted on account code 21001000, with loan id 0 and a
    ''' fixed due date written into the call.
    ''' </summary>
    Function SaveOtherDuesOB() As Boolean
        oDb.transbegin()

        If TransSave() = False Then
            oDb.transrollback()
            Return False

        End If

        Dim ent_id, bill_amount, emp_code As String

        ent_id = frm_other_duesOB.txt_entid.Text
        bill_amount = frm_other_duesOB.txt_amnt.Text
        emp_code = frm_other_duesOB.txt_emp_code.Text


        If SaveMemberDues(New Date(2025, 3, 31), t_id, t_id, 0, ent_id, emp_code, 0, 21001000, bill_amount, 1, -1) = False Then
            oDb.transrollback()
            Return False
        Else
            oDb.transcommit()
            Return True
        End If

    End Function
    ''' <summary>
    ''' Returns active members listed in rbs_members with remove_id 0, joined with their entity
    ''' details.
    ''' </summary>
    Function GetMembersForRBSInstalment(dt As Date) As DataTable
        Dim last_dt As Date
        last_dt = GetLastDayoftheMonth(dt)
        Dim strsql As String
        strsql = "select * from vw_active_members inner join vw_entities ve
on ve.ent_id =vw_active_members.memb_id inner join rbs_members rb on rb.ent_id=ve.ent_id where remove_id=0"
        Return oDb.selectdata(strsql)
    End Function
    ''' <summary>
    ''' Returns members with status-11 dues on account 41001004 that fall due on the last day of
    ''' dt's month. Any date within a month therefore selects that month's dues.
    ''' </summary>
    Function GetRBSpaid(dt As Date) As DataTable
        Dim due_dt As Date
        due_dt = GetLastDayoftheMonth(dt)
        Dim strsql As String
        strsql = "select * from vw_members vm inner join (select md.* from member_dues md inner join t_master tm on tm.t_id=md.t_id
where t_status=11 and acc_code=" & 41001004 & ") t1 on t1.ent_id=vm.memb_id inner join vw_entities ve
on ve.ent_id =vm.memb_id where due_date='" & Format(due_dt, "yyyy-MM-dd") & "'"
        Return oDb.selectdata(strsql)
    End Function

    ''' <summary>
    ''' Cancels a bill by marking its entry with status 91 and deleting its member_dues rows with dr
    ''' 1. Unlike most deletes here, execqry must report at least one row, so a bill with no such
    ''' row rolls back and returns False.
    ''' </summary>
    Function DeleteRBSPaid(billid As Long) As Boolean
        oDb.transbegin()
        If UpadateTmasterStatus(billid, 91) = False Then
            oDb.transrollback()
            Return False
        End If
        Dim strsql As String
        strsql = "delete from member_dues where bill_id=" & billid & " and dr=1"
        If oDb.execqry(strsql) < 1 Then
            oDb.transrollback()
            Return False
        End If
        oDb.transcommit()
        Return True
    End Function
    ''' <summary>
    ''' Lists status-11 fixed deposits started on or before dt and not encashed (encash_id 0), with
    ''' ent_name and upto_dt. upto_dt is the latest status-11 interest paid_upto for the same entity
    ''' and deposit, and is null when no interest has been paid yet.
    ''' </summary>
    Public Function GetFDInterest(dt As Date, Optional con As String = "") As DataTable
        Dim strsql As String
        strsql = "select ent_name,t1.ent_id,t1.dep_id ,fd_acc_no,acc_no,amount,interest,tenure,encash_id,maturity_date,interest_adjusted_id,renewed_id,t_date,
t1.t_id, upto_dt from(select rr.* from fd_receives rr inner join t_master tm on tm.t_id =rr.t_id 
            where t_status=11 and start_date<='" & Format(dt, "yyyy-MM-dd") & "')t1  left join
         (select max(paid_upto ) as upto_dt,ent_id,dep_id from fd_interest ri inner join t_master t on t.t_id=ri.t_id where t_status=11 
         group by ent_id ,dep_id)t2 on t2.ent_id =t1.ent_id and t1.dep_id= t2.dep_id 
		 inner join vw_entities vw on vw.ent_id =t1.ent_id inner join t_master tm on tm.t_id=t1.t_id  where t_status=11 and encash_id=0 "
        Return oDb.selectdata(strsql)

    End Function

    ''' <summary>
    ''' Finds fixed deposits still to be charged interest up to dt: status-11 deposits entered on or
    ''' before dt that are neither encashed nor renewed. start_date is raised to the opening of dt's
    ''' financial year when earlier. paid_upto comes only from interest paid exactly up to dt and
    ''' otherwise falls back to the deposit's own start date. The outer filter paid_upto &lt; dt
    ''' then drops deposits already charged up to dt. Example: a deposit with such an interest row
    ''' is excluded, while one without appears with paid_upto equal to its start date.
    ''' </summary>
    Function GetFDDetailsForYEarEndINterestCharging(dt As Date, Optional con As String = "") As DataTable
        Dim m_dt As Date = dt
        Dim fy_opening As Date = GetFinancialYearOpening(dt)
        Dim strsql As String
        strsql = "select * from
(select t1.t_id, t1.ent_id,case when paid_upto is null then t1.start_date else paid_upto end as paid_upto,ent_name,t1.dep_id,t1.fd_acc_no,t1.acc_no,t1.amount,t1.interest,t1.tenure,
        case when t1.start_date<'" & Ymd(fy_opening) & "' then '" & Ymd(fy_opening) & "' else t1.start_date end as start_date
        from (select fd.* from fd_receives fd inner join t_master tm on tm.t_id=fd.t_id  where t_status=11 and 
        t_date<='" & Ymd(m_dt) & "')t1 left join
        (select fd1.* from fd_receives fd1 inner join t_master t on t.t_id=encash_id where 
        t_date <='" & Ymd(m_dt) & "')t2 on t1.t_id=t2.t_id 
        left join (select dep_id,max(paid_upto) as paid_upto from fd_interest fi inner join t_master tt on tt.t_id=fi.t_id 
        where t_status=11 and paid_upto='" & Ymd(m_dt) & "' group by dep_id )fdi
		on fdi.dep_id =t1.dep_id inner join  vw_entities vw on vw.ent_id =t1.ent_id where t1.encash_id=0 and t1.renewed_id=0)t4 where paid_upto<'" & Ymd(m_dt) & "' "
        Return oDb.selectdata(strsql)
    End Function
    ''' <summary>
    ''' Has the same shape as GetFDInterest but for recurring deposits, with due_date returned as
    ''' maturity_date. Encashed deposits are not filtered out here.
    ''' </summary>
    Public Function GetRDInterest(dt As Date, Optional con As String = "") As DataTable
        Dim strsql As String
        strsql = "Select ent_name, t1.ent_id, t1.dep_id , rd_acc_no, amount, interest, tenure, encash_id, due_date As maturity_date, interest_adjusted_id, t_date,
t1.t_id, upto_dt from(select rr.* from rd_receives rr inner join t_master tm on tm.t_id =rr.t_id 
            where t_status=11 and start_date<='" & Format(dt, "yyyy-MM-dd") & "')t1  left join
         (select max(paid_upto ) as upto_dt,ent_id,dep_id from rd_interest ri inner join t_master t on t.t_id=ri.t_id where t_status=11 
         group by ent_id ,dep_id)t2 on t2.ent_id =t1.ent_id and t1.dep_id= t2.dep_id 
		 inner join vw_entities vw on vw.ent_id =t1.ent_id inner join t_master tm on tm.t_id=t1.t_id  where t_status=11 "
        Return oDb.selectdata(strsql)

    End Function

End Class
