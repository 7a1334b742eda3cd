Partial Public Class class_trans
    ''' <summary>
    ''' Assigns a receipt number to the current entry (t_id) and stores it with the payee and
    ''' payment details, in its own transaction. When the entry replaces an earlier one (old_tid
    ''' &gt; 0), that entry's receipt number is reused, so an edited entry keeps its number.
    ''' Otherwise the next number within the category is taken. Returns the number, or 0 when the
    ''' insert fails.
    ''' </summary>
    Public Function CreateReceipt(ByVal cat As String) As Integer
        Dim rpt_no As Integer = 0
        Dim qry As String
        oDb.transbegin()
        If old_tid > 0 Then
            qry = "select * from receipts where t_id=" & old_tid
            ' An entry with no receipt (an opening balance) is replaced under a new number.
            For Each r As DataRow In oDb.selectdata(qry).Rows
                rpt_no = r("receipt_no")
            Next
        End If
        If rpt_no = 0 Then
            ' Numbering is per category: the highest existing number plus one, or 1 when the
            ' category has none yet, because COALESCE turns the NULL maximum into 1. Example: a
            ' highest number of 57 gives 58.
            qry = "select coalesce (max(receipt_no)+1,1) as rpt_no from receipts where category='" & Replace(cat, "'", "''") & "'"
            rpt_no = oDb.selectdata(qry)(0)("rpt_no")
        End If
        ' The shared Payee field falls back to payee_name when it is empty, and it keeps that
        ' value afterwards.
        If Payee = "" Then
            Payee = payee_name
        End If
        qry = "insert into receipts(t_id,category,receipt_no,payee,pay_mod,pay_ref)values
                (" & t_id & ",'" & Replace(cat, "'", "''") & "','" & rpt_no & "','" & Replace(Payee, "'", "''") & "','" & Replace(pay_mode, "'", "''") & "','" & Replace(pay_ref, "'", "''") & "')"
        If oDb.execqry(qry) < 0 Then
            oDb.transrollback()
            Return Nothing
        End If
        oDb.transcommit()
        Return rpt_no
    End Function
    ''' <summary>
    ''' Returns the next voucher number for the voucher year, or 1 for a year with no vouchers. It
    ''' only computes the number; nothing is inserted here.
    ''' </summary>
    Public Function CreateVoucher(ByVal vr_yr As String) As Integer
        Dim qry As String = "select coalesce(max(vr_no)+1,1) as voucher_no from payment_trans  where vr_yr='" & Replace(vr_yr, "'", "''") & "'"
        Return (oDb.selectdata(qry)(0)("voucher_no"))
    End Function
    ''' <summary>
    ''' Changes an entry's t_status and logs the change to t_master_update_log in the same
    ''' transaction. The log row holds the current uid, the new status as the action and the local
    ''' time on a 12-hour clock with AM/PM. The delete methods here call it with 91 before removing
    ''' related rows.
    ''' </summary>
    Public Function UpadateTmasterStatus(ByVal tid As Long, ByVal tstat As Integer) As Boolean
        oDb.transbegin()
        Dim qry As String = "update t_master set t_status=" & tstat & " where t_id=" & tid
        If oDb.execqry(qry) < 0 Then
            oDb.transrollback()
            Return False
        Else
            qry = "insert into t_master_update_log (t_id,uid,action,log_time) values(" & tid & "," & uid & "," & tstat & ",'" & Format(Now, "yyyy-MM-dd h:mm:ss tt") & "')"
            If oDb.execqry(qry) < 0 Then
                oDb.transrollback()
                Return False
            End If
            oDb.transcommit()
            Return True
        End If

    End Function
    ''' <summary>
    ''' Records that entry newtid replaces entry oldtid. Success only requires that the insert does
    ''' not report failure.
    ''' </summary>
    Public Function UpdatTransEditRef(ByVal oldtid As Long, ByVal newtid As Long) As Boolean
        oDb.transbegin()
        Dim qry As String = "insert into trans_edit_ref (old_tid,new_tid) values (" & oldtid & "," & newtid & ")"
        If oDb.execqry(qry) < 0 Then
            oDb.transrollback()
            Return False
        End If
        oDb.transcommit()
        Return True

    End Function
    ''' <summary>
    ''' Saves a share transaction: TransSave creates the entry, then t_type selects what else is
    ''' written. Type 16 stores the cheque number when one was entered, plus a shares_applied row
    ''' with approve_id 0. Type 1000 writes shares_applied with approve_id set to its own t_id, plus
    ''' a memb_share row. Any other t_type stores only the entry. Returns t_id, or 0 on failure.
    ''' </summary>
    Public Function ShareCapitalSave(ByVal entid As String, ByVal Share_no As Short, ByVal shareAmnt As Double, ByVal appli_amt As Double) As Long

        oDb.transbegin()
        If TransSave() = False Then
            oDb.transrollback()
            Return Nothing
        Else
            If t_type = 16 Then
                Dim chq As String = frm_memb.txt_chqueno.Text
                If chq IsNot "" Then
                    Dim sql As String = "insert into cheque_collections(t_id,cheque_no)values(" & t_id & ",'" & Replace(chq, "'", "''") & "')"
                    If oDb.execqry(sql) < 0 Then
                        oDb.transrollback()
                        Return Nothing
                    End If
                End If
                Dim sql1 As String = "insert into shares_applied (t_id,member_id,shares,share_value,application_fee,approve_id) values  (" & t_id & ",'" & Replace(entid, "'", "''") & "'," & Share_no & "," & shareAmnt & "," & appli_amt & ",0)"
                If oDb.execqry(sql1) < 0 Then
                    oDb.transrollback()
                    Return Nothing
                End If
            ElseIf t_type = 1000 Then
                ' For membership number 9999 the share count and both amounts are forced to zero
                ' before either row is written.
                If frm_memb.txt_membno.Text = "9999" Then
                    Share_no = 0
                    shareAmnt = 0
                    appli_amt = 0
                End If
                Dim sql1 As String = "insert into shares_applied (t_id,member_id,shares,share_value,application_fee,approve_id) values  (" & t_id & ",'" & Replace(entid, "'", "''") & "'," & Share_no & "," & shareAmnt & "," & appli_amt & "," & t_id & ")"
                If oDb.execqry(sql1) < 0 Then
                    oDb.transrollback()
                    Return Nothing
                End If
                Dim qry4 As String = "insert into memb_share (t_id, memb_id, no_of_shares, share_value)values(" & t_id & ",'" & Replace(entid, "'", "''") & "', " & Share_no & "," & shareAmnt & ")"
                If oDb.execqry(qry4) < 0 Then
                    oDb.transrollback()
                    Return Nothing
                End If
            End If
        End If
        oDb.transcommit()
        Return t_id
    End Function
    ''' <summary>
    ''' Undoes a loan approval. It marks the approval entry with status 91 and clears approv_id and
    ''' action on every application that entry approved. Matching no application still counts as
    ''' success.
    ''' </summary>
    Public Function DeleteLoanApproval(ByVal tid) As Boolean
        oDb.transbegin()
        If UpadateTmasterStatus(tid, 91) Then
            If (oDb.execqry("update loan_application set approv_id=" & 0 & ",action='' where approv_id=" & tid)) < 0 Then
                oDb.transrollback()
                Return False
            Else
                oDb.transcommit()
                Return True
            End If
        Else
            oDb.transrollback()
            Return False
        End If

    End Function
    ''' <summary>
    ''' Returns applications whose action is 'Approved' and whose approval dm row has dm_status 11.
    ''' Each carries ent_id and ent_name of an applicant whose own dm row has dm_status 11. con is
    ''' appended and must start with AND.
    ''' </summary>
    Public Function GetLoanApprovalForPayment(Optional ByVal con As String = "") As DataTable
        Dim qry As String = "select * from loan_application la inner join (select e.ent_id ,e.ent_name from entities e inner join dm on dm.dm_id=e.dm_id  where dm_status=11)t1 on t1.ent_id=la.ent_id   
        inner join dm  on dm.dm_id=la.approv_id where dm_status=11 and action='Approved' " & con
        Return (oDb.selectdata(qry))

    End Function
    ''' <summary>
    ''' Disburses an approved loan from the values on loan_disburse. It creates the entry, inserts
    ''' the first loan_payment row as live generation 1 and marks the application paid and Active.
    ''' It then builds the repayment schedule from the disbursed amount, starting at the payment
    ''' date. Every failure rolls back and returns False.
    ''' </summary>
    Public Function SaveLoanDisbursement(ByVal loan_dmid As Long, ByVal loan_acc As Integer) As Boolean
        oDb.transbegin()
        If TransSave() = False Then
            oDb.transrollback()
            Return False
        End If
        Dim loan_id As String = loan_disburse.txt_loanid.Text
        Dim paydt As Date = loan_disburse.txt_paydt.Value
        Dim amnt As String = loan_disburse.txt_amnt.Text
        Dim int As String = loan_disburse.txt_intrst.Text
        Dim entid As String = loan_disburse.txt_entid.Text
        Dim bankid As String = loan_disburse.txt_bankid.Text
        Dim chequeno As String = loan_disburse.txt_checkno.Text
        Dim finyr As String = loan_disburse.txt_finyr.Text
        Dim empname As String = loan_disburse.txt_name.Text
        Dim empcode As String = loan_disburse.txt_empcode.Text
        Dim tids As String = loan_disburse.txt_tid.Text
        Dim emi As String = loan_disburse.txt_emi.Text
        Dim loanIdNo As Long
        Dim empCodeNo As Long
        Dim dmIdNo As Long
        ' Loan id, employee code and application dm id must parse as whole numbers before any SQL
        ' is built from them; otherwise the transaction is abandoned.
        If Not Long.TryParse(loan_id, loanIdNo) OrElse Not Long.TryParse(empcode, empCodeNo) OrElse Not Long.TryParse(tids, dmIdNo) Then
            oDb.transrollback()
            Return False
        End If
        Dim qry As String = "insert into loan_payment(t_id,loan_id,emp_code,pay_dt,principal,interest,is_live,loan_acc)values(" & t_id & "," & loanIdNo & "," & empCodeNo & ",'" & Format(paydt, "yyyy-MM-dd") & "','" & Replace(amnt, "'", "''") & "','" & Replace(int, "'", "''") & "',1," & loan_acc & ")"
        If (oDb.execqry(qry)) < 0 Then
            oDb.transrollback()
            Return False
        Else
            ' The application is found by dm_id, which is read from txt_tid, not by loan id.
            Dim qry1 As String = "update loan_application set paid_id=" & t_id & ",status='Active',action='Paid' where dm_id=" & dmIdNo
            If (oDb.execqry(qry1)) < 0 Then
                oDb.transrollback()
                Return False
            Else
                Dim obj As New class_loan
                ' The schedule call passes 0 as the instalment count and -1 as old_dm_id.
                ' LoanTopUpSave later calls the same routine with the remaining balance.
                If obj.Loan_repayment_schedule(entid, loan_dmid, t_id, loan_id, amnt, emi, 0, paydt, int, -1) = False Then
                    oDb.transrollback()
                    Return False
                End If
                oDb.transcommit()
                Return True
            End If
        End If

    End Function
    ''' <summary>
    ''' Returns one more than the highest cheque number on status-11 entries matching con, or an
    ''' empty string when none exist, leaving the first number to the caller.
    ''' </summary>
    Public Function GetCheque_no(Optional ByVal con As String = "") As String
        Dim qry As String = " SELECT MAX(cheque_no)+1 as cheque_n FROM cheque_issue inner join t_master t on t.t_id =cheque_issue .t_id where t_status=11 " & con
        Dim dt As DataTable = (oDb.selectdata(qry))
        If IsDBNull(dt(0)("cheque_n")) = False Then
            Return dt(0)("cheque_n")
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Adds up the principal of the entity's status-11 instalments for the loan that are billed
    ''' (bill_id &gt; 0) but not paid (paid_id 0 or null). Returns 0 when there are none.
    ''' </summary>
    Public Function GetLoanInstallmentDueButNotPaid(ByVal ent_id As String, ByVal loan_id As Integer) As Double
        Dim qry As String = "select sum(principal) as principal from loan_repayment_schedule lr  inner join t_master tm on tm.t_id=lr.t_id where t_status=11 and 
bill_id>0 and (paid_id=0 or paid_id is null) and ent_id='" & Replace(ent_id, "'", "''") & "' and loan_id=" & loan_id
        Dim dt As DataTable = (oDb.selectdata(qry))
        If IsDBNull(dt(0)("principal")) = False Then
            Return dt(0)("principal")
        Else
            Return 0
        End If

    End Function
    ''' <summary>
    ''' Lists status-11 disbursements with their voucher numbers. payee falls back to the member
    ''' name only when payee is an empty string, and the left join keeps payments whose employee
    ''' code matches no active member.
    ''' </summary>
    Public Function GetLoandispurse(Optional ByVal con As String = "") As DataTable
        Dim qry As String = "select case when payee = '' then member_name else payee end as payee,vr_no ,pt.t_id,lr.emp_code,Pay_dt,principal from payment_trans pt inner join   loan_payment lr on lr.t_id =pt.t_id inner join t_master t on t.t_id =pt.t_id 
       left join vw_active_members vm on vm.emp_code =lr.emp_code
       where t_status=11" & con
        Return (oDb.selectdata(qry))

    End Function
    ''' <summary>
    ''' Undoes a disbursement. It marks the entry with status 91 and sets the applications it paid
    ''' back to action 'Approved' with paid_id 0, so GetLoanApprovalForPayment lists them again.
    ''' </summary>
    Public Function Deletedisburse(ByVal tid) As Boolean
        oDb.transbegin()
        If UpadateTmasterStatus(tid, 91) Then
            If (oDb.execqry("update loan_application set paid_id=" & 0 & " ,action='Approved',status='Payament pending' where paid_id=" & tid)) < 0 Then
                oDb.transrollback()
                Return False
            Else
                oDb.transcommit()
                Return True
            End If
        Else
            oDb.transrollback()
            Return False
        End If

    End Function
    ''' <summary>
    ''' Builds the list of active loans on account acc_code to bill for due date dt1. A loan is
    ''' listed only if it has a live (is_live 1) status-11 payment row and a positive trans_details
    ''' balance on acc_code. It also needs no status-11 member_dues row on that account dated dt1,
    ''' and at least one schedule row due on or before dt1 (the t3 inner join). instal_tid is the
    ''' t_id of the schedule row due on dt1, or 0 when there is none. SaveLoanInterestDue updates
    ''' that row when instal_tid is positive and inserts a new one when it is 0.
    ''' </summary>
    Public Function GetLoanrecover(ByVal acc_code As Integer, ByVal dt1 As Date, Optional ByVal con As String = "") As DataTable
        Dim qry As String = "select case when t2.t_id is null then 0 else t2.t_id end as instal_tid,t1.loan_id,t1.ent_id as sub_code,t1.loan_no,(loan_balance) as balance,
        ent_name,loan_interest,t1.acc_code as a_code,t1.dm_id as loan_apply_id,t1.emp_code,loan_emi,
        case when (interest_upto is null or interest_upto<'2025-03-01') then upto_dt else interest_upto end as interest_upto,
        paid_amount ,loan_amount as loan_amnt,case when upto_dt is null then Pay_dt else upto_dt end as upto_dt,t3.paid_amount,t2.due_date ,t2.paid_id 
         from(
        select la.dm_id,la.emp_code,la.memb_no ,la.loan_no,la.acc_code,la.loan_type_id ,la.loan_interest ,
        case when lp.loan_emi is null then la.loan_emi 
        else lp.loan_emi end as loan_emi ,loan_amount,
        la.loan_id ,ent_id ,Case  When interest_upto Is null Then pay_dt Else interest_upto End As interest_upto,pay_dt from 
        loan_application  la inner join dm on dm.dm_id =la.dm_id   inner join 
        (select l.* from loan_payment l where is_live=1) lp on lp.loan_id =la.loan_id inner join t_master t
        on t.t_id=lp.t_id where t.t_status =11 and dm_status  =11 and acc_code=" & acc_code & " and la.status ='Active')t1
        inner join
        (select sub_id, sum(case when dr_code=" & acc_code & " then amount else 0 end)- sum(case when cr_code=" & acc_code & " then 
        amount else 0 end) as loan_balance from 
        trans_details td inner join t_master tm on tm.t_id=td.t_id where t_status=11 
        and (dr_code=" & acc_code & " or cr_code=" & acc_code & ") group by sub_id) lp1 on lp1.sub_id =t1.loan_id
        left join
        (select m.* from member_dues  m  inner join t_master t on t.t_id=m.t_id where t_status =11 and due_date ='" & Ymd(dt1) & "'  
        and acc_code=" & acc_code & ") ms on t1.loan_id =ms.loan_id 
        left join
        (select lr.t_id ,principal ,due_date,loan_id,paid_id   from loan_repayment_schedule lr inner join t_master tm on tm.t_id=lr.approve_id  
        where tm.t_status=11  and  due_date ='" & Ymd(dt1) & "') t2 on  
        t1.loan_id =t2.loan_id inner join
        (select  loan_id,sum(paid_amount) as paid_amount from loan_repayment_schedule  where due_date <='" & Ymd(dt1) & "' group by loan_id) t3 
        on t3.loan_id =t1.loan_id
        left join (select max(upto_dt) as upto_dt,ent_id from loan_repayments 
                            inner join t_master t on t.t_id=loan_repayments.t_id where t_status=11 
                            group by ent_id)lr on lr.ent_id=t1.ent_id
        inner join vw_entities  ve on ve.ent_id =t1.ent_id 
        where loan_balance >0 and ms.amount is null and ((bill_id is  null or bill_id=0) and (paid_id =0 or paid_id is null))"

        ' loan_emi comes from the live payment row, with the application's EMI as fallback.
        ' interest_upto switches to the latest repayment upto_dt when the loan's own value is
        ' missing or earlier than a cut-off date written into the query.
        Return (oDb.selectdata(qry))

    End Function
    ''' <summary>
    ''' Bills one instalment for a loan on due_date inside a transaction. A negative tid creates a
    ''' new entry through TransSave; otherwise the given tid is reused as t_id. For t_type 10,
    ''' interest is recorded too: interest_upto on every payment row of the loan moves to due_date,
    ''' and loanInterestSave adds the loan_interest row. The EMI is then posted to member_dues and a
    ''' schedule row is linked to this bill. Returns t_id, or 0 on failure.
    ''' </summary>
    Public Function SaveLoanInterestDue(ByVal due_date As Date, ByVal loan_id As Integer, ByVal instal_tid As Long, ByVal entid As String, ByVal emp_ccode As Integer, ByVal loan_no As Integer, ByVal acc_code As Integer, ByVal emi As Double, ByVal interest As Double, Optional ByVal tid As Long = -1) As Long
        oDb.transbegin()
        If tid < 0 Then
            If (TransSave()) = False Then
                oDb.transrollback()
                Return Nothing
            End If
        Else
            t_id = tid
        End If
        If t_type = 10 Then
            Dim qry1 As String = "update  loan_payment set interest_upto='" & Format(due_date, "yyyy-MM-dd") & "' where loan_id=" & loan_id
            If (oDb.execqry(qry1)) < 0 Then
                oDb.transrollback()
                Return Nothing
            End If
            If loanInterestSave(t_id, loan_id, Ymd(due_date), interest) = False Then
                oDb.transrollback()
                Return Nothing
            End If
        End If
        If SaveMemberDues(due_date, t_id, t_id, loan_id, entid, emp_ccode, loan_no, acc_code, emi, 1, -1) = False Then
            oDb.transrollback()
            Return Nothing
        End If
        Dim qry9 As String = ""
        ' An existing schedule row just gets bill_id and interest set. Without one, a new row is
        ' inserted for due_date with principal equal to the EMI, billed and unpaid from the start.
        ' Its loan_dmid and approve_id are copied from the first schedule row found for this loan
        ' and entity.
        If instal_tid > 0 Then
            qry9 = "update loan_repayment_schedule set bill_id=" & t_id & ",interest=" & interest & " where t_id= " & instal_tid
        Else
            Dim qry10 As String = " select * from loan_repayment_schedule where loan_id=" & loan_id & " and ent_id='" & Replace(entid, "'", "''") & "'"
            Dim dt As DataTable = (oDb.selectdata(qry10))
            Dim loan_dmid = dt(0)("loan_dmid")
            Dim appr_id = dt(0)("approve_id")
            qry9 = "insert into loan_repayment_schedule (t_id,loan_dmid,approve_id,loan_id,ent_id,due_date,principal,
        interest,paid_amount, bill_id,paid_id) values(" & t_id & "," & loan_dmid & "," & appr_id & "," & loan_id & ",'" & Replace(entid, "'", "''") & "',
        '" & Ymd(due_date) & "'," & emi & "," & interest & ",0," & t_id & ",0)"
        End If
        If (oDb.execqry(qry9)) < 0 Then
            oDb.transrollback()
            Return Nothing
        End If
        oDb.transcommit()
        Return t_id
    End Function
    ''' <summary>
    ''' Adds a loan_interest row only when intUpto is later than the loan's latest status-11
    ''' interest_upto, so charging the same period twice is skipped. With no interest yet, intpDate
    ''' keeps the default Date value and the first charge always goes in. A skipped insert still
    ''' returns True.
    ''' </summary>
    Public Function loanInterestSave(ByVal tid As Long, ByVal loan_id As Integer, ByVal intUpto As Date, ByVal intAmount As Double) As Boolean
        Dim qry5 As String = "select max(interest_upto) as interest_upto from loan_interest l inner join t_master t on l.t_id=t.t_id where t_status=11
and loan_id=" & loan_id
        Dim dt2 As DataTable = (oDb.selectdata(qry5))
        Dim intpDate As Date
        If dt2.Rows.Count > 0 Then
            If IsDBNull(dt2(0)("interest_upto")) = False Then
                intpDate = dt2(0)("interest_upto")
            End If
        End If
        If Ymd(intUpto) > intpDate Then
            oDb.transbegin()
            Dim qry As String = "insert into loan_interest (t_id,loan_id,interest_upto,amount)
                values(" & tid & "," & loan_id & ",'" & Format(intUpto, "yyyy-MM-dd") & "',
                " & intAmount & ")"
            If oDb.execqry(qry) < 0 Then
                oDb.transrollback()
                Return False
            End If
            oDb.transcommit()
        End If
        Return True
    End Function
    ''' <summary>
    ''' Reverses an interest charge in one transaction. It marks the entry with status 91, deletes
    ''' its loan_interest rows and resets interest_upto on the loan's payment rows. It then deletes
    ''' its member_dues rows with dr 1 and unlinks the schedule rows it billed. Any failure rolls
    ''' back and returns False.
    ''' </summary>
    Public Function DeleteLoanInterestCharged(ByVal tid As Long, ByVal loan_id As Integer) As Boolean
        oDb.transbegin()
        If UpadateTmasterStatus(tid, 91) = False Then
            oDb.transrollback()
            Return False
        End If
        Dim qry As String = "delete from loan_interest where t_id=" & tid
        If oDb.execqry(qry) < 0 Then
            oDb.transrollback()
            Return False
        End If
        ' interest_upto on the payment rows is rewound to the latest remaining loan_interest date,
        ' or to the latest pay date when no interest row is left.
        Dim qry1 As String = "select max(interest_upto) as interest_upto from loan_interest where loan_id=" & loan_id
        Dim dt As DataTable = (oDb.selectdata(qry1))
        If dt.Rows.Count > 0 Then
            If IsDBNull(dt(0)("interest_upto")) = False Then
                Dim intpUpto As Date = dt(0)("interest_upto")
                Dim qry2 As String = "update  loan_payment set interest_upto='" & Format(intpUpto, "yyyy-MM-dd") & "' where loan_id=" & loan_id
                If oDb.execqry(qry2) < 0 Then
                    oDb.transrollback()
                    Return False
                End If
            Else
                Dim qry3 As String = "select max(Pay_dt) as paydate from loan_payment where loan_id=" & loan_id
                Dim dt1 As DataTable = (oDb.selectdata(qry3))

                Dim payDate = dt1(0)("paydate")
                Dim qry2 As String = "update  loan_payment set interest_upto=' " & Format(payDate, "yyyy-MM-dd") & "' where loan_id=" & loan_id
                If oDb.execqry(qry2) < 0 Then
                    oDb.transrollback()
                    Return False
                End If
            End If
        End If
        Dim qry4 As String = "delete from member_dues where bill_id=" & tid & " and dr=1"
        If oDb.execqry(qry4) < 0 Then
            oDb.transrollback()
            Return False
        End If
        ' Billed rows go back to bill_id 0 and interest 0, so GetBillDue lists them again as
        ' unbilled instalments.
        Dim qry5 As String = "update loan_repayment_schedule set bill_id=0,interest=0 where bill_id= " & tid
        If oDb.execqry(qry5) < 0 Then
            oDb.transrollback()
            Return False
        End If
        oDb.transcommit()
        Return True

    End Function
End Class
