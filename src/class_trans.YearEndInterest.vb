Imports VeldeRix.Module1

Partial Public Class class_trans
    ''' <summary>
    ''' Lists RD deposits still owing interest at dt: received under status 11, started on or before
    ''' dt, due after dt and not encashed. A deposit whose rd_interest already reaches exactly dt is
    ''' dropped, so a second run for the same date skips it. start_date is raised to the financial
    ''' year opening, so a deposit opened in an earlier year shows the opening while one opened this
    ''' year keeps its own date.
    ''' </summary>
    Public Function GetRDdetilsForChargingYearEndInterest(dt As Date, Optional con As String = "") As DataTable
        Dim date1 As Date = dt
        Dim dated As Date
        ' The year opening only clamps start_date in the query; it never filters rows.
        dated = GetFinancialYearOpening(dt)
        ' The rdi join matches only rd_interest rows whose paid_upto equals dt. Any other deposit
        ' falls back to its raw start date, which is at most dt, so the outer paid_upto < dt keeps
        ' uncharged deposits and also drops those starting exactly on dt. The inner join to
        ' vw_entities leaves out deposits whose ent_id is not there.
        Dim str = "select * from(
        select t1.t_id,t1.t_date,t1.ent_id, case when paid_upto is null then t1.start_date else paid_upto end as paid_upto,
        t1.dep_id,t1.rd_acc_no ,t1.amount ,t1.interest ,t1.tenure ,t1.encash_id,
        t1.due_date , case when t1.start_date<='" & Ymd(dated) & "' then '" & Ymd(dated) & "' else
        t1.start_date end as start_date,ent_name from(select rd.* ,t_date from rd_receives rd inner join t_master t on t.t_id=rd.t_id 
        where t_status=11 and start_date<='" & Ymd(date1) & "' and due_date>'" & Ymd(date1) & "')t1
        left join (select rd1.* from rd_receives rd1 inner join t_master t1 on rd1.encash_id=t1.t_id 
        where t1.t_date<='" & Ymd(date1) & "')t2 on t1.t_id=t2.t_id left join (select dep_id,max(paid_upto) as
        paid_upto from rd_interest fi inner join t_master tt on tt.t_id=fi.t_id where t_status=11 and 
		paid_upto='" & Ymd(date1) & "' group by dep_id)rdi  on rdi.dep_id=t1.dep_id inner join vw_entities  vw on vw.ent_id =t1.ent_id
        where t1.encash_id=0 )t4 where paid_upto<'" & Ymd(date1) & "'"
        Return oDb.selectdata(str)
    End Function
    ''' <summary>
    ''' Saves the voucher built on this instance inside its own transaction and returns an empty
    ''' string, or the error text, which msg also keeps.
    ''' </summary>
    Public Function SaveFDinterest() As String
        oDb.transbegin()
        If TransSave() = False Then
            oDb.transrollback()
            msg = "Error in TranSave."
            Return msg
        End If

        msg = ""
        oDb.transcommit()
        Return msg

    End Function
    ''' <summary>
    ''' Posts the voucher, then records it in rd_interest for dep_id and the instance's entity_id,
    ''' paid up to upto_dt. Both writes share one transaction, so a failed insert also undoes the
    ''' voucher.
    ''' </summary>
    Public Function SaveRDinterestPayabl(dep_id As Integer, upto_dt As Date, amount As Double) As String
        oDb.transbegin()
        If TransSave() = False Then
            oDb.transrollback()
            msg = "Error in TranSave."
            Return msg
        End If
        msg = ""
        ' t_id is read after TransSave has run, and single quotes in entity_id are doubled before
        ' it is quoted into the SQL.
        Dim str = "insert into rd_interest (t_id,ent_id,dep_id,paid_upto,amount) values(" & t_id & ",'" & Replace(entity_id, "'", "''") & "'," & dep_id & ",
        '" & Format(upto_dt, "yyyy-MM-dd") & "'," & amount & ")"
        ' An insert that adds no row counts as failure here, unlike the update checks in this
        ' class that accept zero rows.
        If oDb.execqry(str) < 1 Then
            oDb.transrollback()
            msg = "Error."
            Return msg
        End If
        msg = ""
        oDb.transcommit()
        Return msg


    End Function
    ''' <summary>
    ''' Same flow as the RD version, but the row goes to rbs_interest keyed by the entity, with
    ''' interest_upto set to upto_dt and refund_approve_id and transfered_id starting at 0.
    ''' </summary>
    Public Function SaveRBSinterestPayabl(dep_id As Integer, upto_dt As Date, amount As Double) As String
        oDb.transbegin()
        If TransSave() = False Then
            oDb.transrollback()
            msg = "Error in TranSave."
            Return msg
        End If
        msg = ""
        Dim str = "insert into rbs_interest (t_id,ent_id,interest_upto,interest_amt,refund_approve_id,transfered_id) 
        values(" & t_id & ",'" & Replace(entity_id, "'", "''") & "',
        '" & Format(upto_dt, "yyyy-MM-dd") & "'," & amount & ",0,0)"
        If oDb.execqry(str) < 1 Then
            oDb.transrollback()
            msg = "Error."
            Return msg
        End If
        msg = ""
        oDb.transcommit()
        Return msg

    End Function
    Public Function SaveFDinterestPayabl(dep_id As Integer, upto_dt As Date, amount As Double) As String
        oDb.transbegin()
        If TransSave() = False Then
            oDb.transrollback()
            msg = "Error in TranSave."
            Return msg
        End If
        msg = ""
        Dim str = "insert into fd_interest (t_id,ent_id,dep_id,paid_upto,amount) values(" & t_id & ",'" & Replace(entity_id, "'", "''") & "'," & dep_id & ",
        '" & Format(upto_dt, "yyyy-MM-dd") & "'," & amount & ")"
        If oDb.execqry(str) < 1 Then
            oDb.transrollback()
            msg = "Error."
            Return msg
        End If
        msg = ""
        oDb.transcommit()
        Return msg

    End Function
    ''' <summary>
    ''' Posts a chit member's opening voucher and records the due through SaveMemberDues. When paid
    ''' is True, it also marks the member as encashed by that voucher. All steps share one
    ''' transaction.
    ''' </summary>
    Public Function SaveGD_OB(paid As Boolean, chit_id As Integer, chit_memb_id As Integer, ent_id As String, emp_code As Integer, due_amt As Double) As String
        oDb.transbegin()
        If TransSave() = False Then
            oDb.transrollback()
            msg = "Error in TranSave."
            Return msg
        End If
        ' Every call passes this same fixed date to SaveMemberDues, whatever the voucher's t_date
        ' is.
        Dim RefDt As Date = New Date(2025, 3, 31)
        If SaveMemberDues(RefDt, t_id, t_id, chit_id, ent_id, emp_code, chit_memb_id, 31000006, due_amt, 1, -1) = False Then
            oDb.transrollback()
            msg = "Error."
            Return msg
        End If
        If paid = True Then
            Dim str = "update chit_members set encashed_id= " & t_id & " where chit_memb_id=" & chit_memb_id & " and chit_id=" & chit_id
            Dim o = oDb.execqry(str)
            ' An update that matches no member still succeeds; only a negative result rolls back.
            If o < 0 Then
                oDb.transrollback()
                msg = "Error."
                Return msg
            End If

        End If
        ' Success leaves no message (it returned whatever an earlier failure had left in msg).
        msg = ""
        oDb.transcommit()
        Return msg
    End Function
    ''' <summary>
    ''' Total FD interest charged on dep_id across all entities, counting only status-11 masters;
    ''' rows of 120 and 80 give 200. SUM over no rows gives one NULL row, returned as 0.
    ''' </summary>
    Public Function GetFDinterestAlreadyCharged(dep_id As Integer) As Double
        Dim str = "select sum(amount) as interest from fd_interest  f inner join 
t_master t on t.t_id=f.t_id where t_status=11 and dep_id=" & dep_id
        Dim dt As DataTable = oDb.selectdata(str)
        If dt.Rows.Count = 0 Then
            Return 0
        Else
            If IsDBNull(dt(0)("interest")) Then
                Return 0
            Else
                Return dt(0)("interest")
            End If

        End If
    End Function
    Public Function FDinterestChargedupto(dep_id As Integer) As Date
        Dim str = "select max(paid_upto) as paid_upto from fd_interest fd inner join t_master t on fd.t_id=t.t_id
            where t_status=11 and dep_id=" & dep_id
        ' An aggregate without GROUP BY yields one row, so dt(0) always exists.
        Dim dt As DataTable = oDb.selectdata(str)
        ' No interest charged yet gives no date.
        If IsDBNull(dt(0)("paid_upto")) Then Return Nothing
        Return dt(0)("paid_upto")
    End Function
    ''' <summary>
    ''' Credits minus debits on 41001001 over lines whose sub_id is dep_id, on status-11 masters;
    ''' credits of 10000 and a debit of 4000 give 6000. With no lines the NULL sum becomes 0.
    ''' </summary>
    Public Function GetFDBalance(dep_id As Integer) As Double
        Dim str = "select sum(case when cr_code=41001001 then amount else 0 end)-sum(case when dr_code=41001001 then amount else 0 end) as balance
from  trans_details t inner join t_master m on m.t_id=t.t_id where t_status=11 and sub_id =" & dep_id
        Dim dt As DataTable = oDb.selectdata(str)
        If IsDBNull(dt(0)("balance")) Then Return 0
        Return dt(0)("balance")
    End Function
    ''' <summary>
    ''' Encashes an RD. It posts the withdrawal voucher, stamps it and tid on the deposit's
    ''' rd_receives rows, then sets status 91 on the deposit's later dues bills. Any failure undoes
    ''' the whole transaction and returns False; DeleteRDWithdrawal reverses each step.
    ''' </summary>
    Public Function RDWithdrawal(dep_id As Integer, tid As Long) As Boolean

        oDb.transbegin()
        If TransSave() = False Then
            oDb.transrollback()
            msg = "Error in TranSave."
            Return False
        End If
        ' Every rd_receives row of dep_id for the instance's entity is updated; matching none is
        ' not a failure.
        Dim str = "update rd_receives set encash_id=" & t_id & ",interest_adjusted_id=" & tid & " where dep_id=" & dep_id & " and ent_id='" & Replace(entity_id, "'", "''") & "'"
        If oDb.execqry(str) < 0 Then
            oDb.transrollback()
            Return False
        End If
        Dim dt As Date
        ' The cut-off is the last day of t_date's month. A withdrawal dated mid-month leaves
        ' earlier dues in that month alone and cancels bills due on the month end or later.
        dt = GetLastDayoftheMonth(t_date)
        Dim str1 = "update t_master set t_status=91 where t_id in(select bill_id from member_dues where loan_id=" & dep_id & " and ent_id='" & Replace(entity_id, "'", "''") & "' and 
        acc_code=" & 41001002 & " and due_date>='" & Format(dt, "yyyy-MM-dd") & "')"
        If oDb.execqry(str1) < 0 Then
            oDb.transrollback()
            Return False
        End If
        oDb.transcommit()
        Return True
    End Function
    ''' <summary>
    ''' Undoes RDWithdrawal for voucher tid. It sets status 91 on tid and on the interest adjustment
    ''' voucher, clears the links on rd_interest and rd_receives, and sets status 11 back on the
    ''' dep_id dues bills under a_code from the month end of t_date onward.
    ''' </summary>
    Public Function DeleteRDWithdrawal(tid As Long, dep_id As Integer, a_code As Integer, t_date As Date) As Boolean
        oDb.transbegin()
        Dim str = "select * from rd_receives where encash_id=" & tid
        Dim dt As DataTable = oDb.selectdata(str)
        ' This is read before the rd_receives update below clears encash_id, after which the
        ' lookup would find nothing. With no row encashed by tid, dt(0) throws.
        Dim interest_adjusted_id = dt(0)("interest_adjusted_id")
        If UpadateTmasterStatus(tid, 91) = False Then
            oDb.transrollback()
            Return False
        End If
        If UpadateTmasterStatus(interest_adjusted_id, 91) = False Then
            oDb.transrollback()
            Return False
        End If
        ' adjusted_id 0 is the value SaveFDinterest and SaveRDInterest insert, so these rows read
        ' as never adjusted again.
        Dim str2 = "update rd_interest set adjusted_id=0 where adjusted_id=" & interest_adjusted_id
        If oDb.execqry(str2) < 0 Then
            oDb.transrollback()
            Return False
        End If
        Dim str1 = "update rd_receives set encash_id=0,interest_adjusted_id=0 where encash_id=" & tid
        If oDb.execqry(str1) < 0 Then
            oDb.transrollback()
            Return False
        End If
        Dim dt1 As Date
        ' Uses the t_date parameter, which hides the instance field. To restore the same bills it
        ' must give the same month end that RDWithdrawal used.
        dt1 = GetLastDayoftheMonth(t_date)
        Dim str4 = "update t_master set t_status=11 where t_id in (select bill_id from member_dues where loan_id=" & dep_id & " and 
    acc_code=" & a_code & " and due_date>='" & Format(dt1, "yyyy-MM-dd") & "')"
        If oDb.execqry(str4) < 0 Then
            oDb.transrollback()
            Return False
        End If
        oDb.transcommit()
        Return True
    End Function
    ''' <summary>
    ''' Lines debiting 41001002 between dt1 and dt2, both ends included, joined to the member on
    ''' dr_sub_code. con is appended raw, so it must be empty or begin with " and".
    ''' </summary>
    Public Function GetRDWithdrawal(dt1 As Date, dt2 As Date, Optional con As String = "") As DataTable
        Dim str = "select * from trans_details  d inner join t_master t on t.t_id=d.t_id inner join vw_members ve on ve.memb_id =dr_sub_code 
        where 
        t_status=11 and dr_code=" & 41001002 & " and t_date between '" & Format(dt1, "yyyy-MM-dd") & "' 
and '" & Format(dt2, "yyyy-MM-dd") & "'" & con
        Dim dt As DataTable = oDb.selectdata(str)
        Return dt
    End Function
    ''' <summary>
    ''' Returns the t_id after TransSave, or 0 when TransSave fails, so 0 marks failure to the
    ''' caller.
    ''' </summary>
    Public Function SaveGDinstPayment() As Long
        oDb.transbegin()
        If TransSave() = False Then
            oDb.transrollback()
            Return 0
        End If
        Return t_id
    End Function
    ''' <summary>
    ''' Once the FD has matured by dt1, its own interest column is returned. Otherwise days is dt1
    ''' minus dt2, because DateDiff subtracts its second argument from its third. The live
    ''' fd_int_master band with min_days &lt;= days &lt;= max_days then gives the rate; for example,
    ''' 100 days falls in a 91-to-180 band.
    ''' </summary>
    Public Function GetFDInterestRate(dt1 As Date, dt2 As Date, dep_id As Integer, Optional age As Integer = 59) As Double
        Dim str = "select maturity_date,interest from fd_receives fr inner join t_master t on t.t_id=fr.t_id
where t_status=11 and dep_id= " & dep_id
        Dim dt As DataTable = oDb.selectdata(str)
        If dt(0)("maturity_date") <= Ymd(dt1) Then
            Return dt(0)("interest")
        End If
        Dim days As Long
        days = DateDiff("d", dt2, dt1)
        Dim str1 = "select int_rate,senior_int_rate from fd_int_master inner join dm on dm.dm_id= fd_int_master.dm_id
        where dm_status=11 and  min_days<=" & days & " and max_days>=" & days
        Dim dt1a As DataTable = oDb.selectdata(str1)
        ' Only an age above 60 takes senior_int_rate, so 60 and the default 59 get int_rate. If no
        ' band covers days, dt1a is empty and dt1a(0) throws.
        If age > 60 Then
            Return dt1a(0)("senior_int_rate")
        End If
        Return dt1a(0)("int_rate")
    End Function
    ''' <summary>
    ''' Like GetFDinterestAlreadyCharged, but limited to one entity, with quotes in entid doubled.
    ''' </summary>
    Public Function GetAlreadyAdjustedFDInteres(dep_id As Integer, entid As String) As Double
        Dim str = "select sum(amount) as int_amount from fd_interest f inner join t_master  
tm on tm.t_id =f.t_id where t_status =11 and ent_id='" & Replace(entid, "'", "''") & "' and dep_id=" & dep_id
        Dim dt As DataTable = oDb.selectdata(str)
        If dt.Rows.Count = 0 Then
            Return 0
        Else
            If IsDBNull(dt(0)("int_amount")) Then
                Return 0
            Else
                Return dt(0)("int_amount")
            End If

        End If
    End Function
    ''' <summary>
    ''' Posts an FD interest voucher and inserts an fd_interest row dated t_date. It then stamps the
    ''' new t_id as adjusted_id on the deposit's fd_interest rows and as interest_adjusted_id on its
    ''' fd_receives rows. Returns t_id, or 0 with everything undone.
    ''' </summary>
    Public Function SaveFDinterest(dep_id As Integer, ent_id As String, amt As Double) As Long
        oDb.transbegin()
        If TransSave() = False Then
            oDb.transrollback()
            Return 0
        End If
        Dim str = "insert into fd_interest(t_id,dep_id,paid_upto,ent_id,amount,adjusted_id) values
(" & t_id & "," & dep_id & ",'" & Format(t_date, "yyyy-MM-dd") & "','" & Replace(ent_id, "'", "''") & "'," & amt & ",0)"
        If oDb.execqry(str) < 0 Then
            oDb.transrollback()
            Return 0
        End If
        ' This runs after the insert, so the row just added is stamped along with every earlier
        ' one; zero matches do not fail.
        Dim str2 = "update fd_interest set adjusted_id=" & t_id & " where dep_id=" & dep_id & " and ent_id='" & Replace(ent_id, "'", "''") & "'"
        If oDb.execqry(str2) < 0 Then
            oDb.transrollback()
            Return 0
        End If
        Dim str1 = "update fd_receives set interest_adjusted_id=" & t_id & " where dep_id=" & dep_id & " and ent_id='" & Replace(ent_id, "'", "''") & "'"
        If oDb.execqry(str1) < 0 Then
            oDb.transrollback()
            Return 0
        End If
        oDb.transcommit()

        Return t_id
    End Function
    ''' <summary>
    ''' Records months of RD interest up to t_date with adjusted_id 0 and no ent_id, and returns
    ''' t_id, or 0 after a rollback.
    ''' </summary>
    Public Function SaveRDInterest(dep_id As Integer, ent_id As String, amt As Double, months As Integer) As Long
        oDb.transbegin()
        If TransSave() = False Then
            oDb.transrollback()
            Return 0
        End If
        Dim str = "insert into rd_interest (t_id,dep_id,paid_upto,amount,month_count,adjusted_id)
values(" & t_id & ", " & dep_id & ",'" & Format(t_date, "yyyy-MM-dd") & "'," & amt & "," & months & ",0)"
        If oDb.execqry(str) < 0 Then
            oDb.transrollback()
            Return 0
        End If
        oDb.transcommit()
        Return t_id

    End Function
    ''' <summary>
    ''' Type-49 vouchers crediting 10001001 or 10002001 between dt1 and dt2 inclusive. They are
    ''' joined to the entity on dr_sub_code and to the loan on sub_id, keeping loans whose dm has
    ''' status 11.
    ''' </summary>
    Public Function GetLoanTopups(dt1 As Date, dt2 As Date) As DataTable
        Dim str As String
        str = "select * from vw_trans vt inner join vw_entities ve on ve.ent_id =vt.dr_sub_code  
inner join loan_application la on la.loan_id =sub_id and la.dm_id in (select dm_id from dm where dm_status=11)
    where t_type=" & 49 & " and cr_code in(" & 10001001 & "," & 10002001 & ")
and t_date between '" & Format(dt1, "yyyy-MM-dd") & "' and '" & Format(dt2, "yyyy-MM-dd") & "'"
        Dim dt As DataTable
        dt = oDb.selectdata(str)
        Return dt
    End Function
    ''' <summary>
    ''' Each trans_details line of a type-51 voucher gives its own row, so a voucher with two lines
    ''' appears twice.
    ''' </summary>
    Function GetGDinstDirectpaid(dt1 As Date, dt2 As Date) As DataTable
        Dim str As String
        str = "select * from chit_installment_due cd inner join member_dues  md on cd.bill_id =md.bill_id inner join t_master tm on tm.t_id =md.t_id 
inner join trans_details td on td.t_id=tm.t_id   inner join (select c.* from chitt_setup  c inner join dm on dm.dm_id=c.dm_id where dm_status=11) cs
on cs.chit_id =cd.chit_id where t_status=11 and t_type =" & 51 & "
and t_date between '" & Ymd(dt1) & "' and '" & Ymd(dt2) & "'"
        Dim dt As DataTable = oDb.selectdata(str)
        Return dt

    End Function
    ''' <summary>
    ''' Sets status 91 on voucher tid and deletes its member_dues rows together; deleting none still
    ''' returns True.
    ''' </summary>
    Public Function RecoveryRefundDeletion(tid As Long) As Boolean
        oDb.transbegin()
        If UpadateTmasterStatus(tid, 91) = False Then
            oDb.transrollback()
            Return False
        End If
        Dim str = " delete from member_dues where t_id=" & tid
        If oDb.execqry(str) < 0 Then
            oDb.transrollback()
            Return False
        End If
        oDb.transcommit()
        Return True
    End Function
    ''' <summary>
    ''' Records the refund as a negative loan_interest row pointing at its own voucher: amt 500 is
    ''' stored as -500.
    ''' </summary>
    Public Function InterestRefundSave(loan_id As Integer, amt As Double) As Long
        oDb.transbegin()
        If TransSave() = False Then
            oDb.transrollback()
            Return 0
        End If
        ' interest_upto repeats the loan's latest one among status-11 rows, so the maximum does
        ' not move. A loan with no such row gets NULL.
        Dim str = "insert into loan_interest (t_id,loan_id,interest_upto,amount,paid_id) values(" & t_id & "," & loan_id & "
,(select max(interest_upto) from loan_interest l inner join t_master t on t.t_id=l.t_id where t_status=11 and
loan_id=" & loan_id & ")," & amt * -1 & "," & t_id & ")"
        If oDb.execqry(str) < 0 Then
            oDb.transrollback()
            Return 0
        End If
        oDb.transcommit()
        Return t_id

    End Function

    ''' <summary>
    ''' Returns the latest RBS interest_upto for the entity, or the fixed fallback when there is
    ''' none; either way the String is converted to Date on return.
    ''' </summary>
    Public Function GetInterestChargedUpto(ent_id) As Date
        Dim upto As String = "2025-04-01"
        Dim str = "select max(interest_upto) as upto from rbs_interest ri inner join 
        t_master t on t.t_id=ri.t_id where t_status=11 and ent_id='" & Replace(ent_id, "'", "''") & "'"

        Dim dt As DataTable = oDb.selectdata(str)
        If dt.Rows.Count > 0 Then
            If Not IsDBNull(dt(0)("upto")) Then
                upto = dt(0)("upto")
            End If
        End If
        Return upto
    End Function
    ''' <summary>
    ''' Credits minus debits on 42001004 from GetAccountStartDate to dt1 inclusive, over vw_trans
    ''' rows where ent_id is either sub code; credits of 1200 and debits of 200 give 1000.
    ''' </summary>
    Function rbsInterestCharged(ent_id As String, dt1 As Date) As Double
        Dim amount As Double = 0
        Dim frDt As Date = GetAccountStartDate
        Dim str = "select sum( case when cr_code=" & 42001004 & "then amount else 0 end)-
sum(case when dr_code=" & 42001004 & " then amount else 0 end) as interest from vw_trans
where (dr_sub_code='" & Replace(ent_id, "'", "''") & "' or cr_sub_code='" & Replace(ent_id, "'", "''") & "') and t_date between '" & Ymd(frDt) & "' and '" & Ymd(dt1) & "'"
        Dim dt As DataTable = oDb.selectdata(str)
        If dt.Rows.Count > 0 Then
            If Not IsDBNull(dt(0)("interest")) Then
                amount = dt(0)("interest")
            End If
        End If
        Return amount
    End Function
    ''' <summary>
    ''' Gives one row per trans_details line of each repayment. con is appended raw and must be
    ''' empty or begin with " and".
    ''' </summary>
    Function GetloanRepayments(con As String) As DataTable
        Dim str = "select * from trans_details td inner join t_master tm on td.t_id=tm.t_id 
        inner join loan_repayments  lr on lr.t_id=tm.t_id inner join vw_entities ve on ve.ent_id =cr_sub_code 
		where t_status=11 " & con
        Dim dt As DataTable = oDb.selectdata(str)
        Return dt
    End Function
    Function GetloanRepayments_new(con As String) As DataTable
        ' One row per voucher, date, sub_id and entity, summing the lines that debit 10002001 or
        ' 10001001; lines of 300 and 200 give 500. con sits before GROUP BY, so it can only filter
        ' lines.
        Dim str = "select t_date,tm.t_id,ent_id,sub_id,ent_name,sum(amount) as amount from trans_details td inner join t_master tm on td.t_id=tm.t_id 
         inner join vw_entities ve on ve.ent_id =cr_sub_code 
		where t_status=11   and dr_code in(10002001,10001001) " & con & "
		group by t_date,tm.t_id,sub_id,ent_name,ent_id"
        Dim dt As DataTable = oDb.selectdata(str)
        Return dt
    End Function
    ''' <summary>
    ''' Debits where ent_id is the debit sub code, minus credits where it is the credit sub code,
    ''' over all status-11 masters with no date bound; 5000 against 3000 gives 2000.
    ''' </summary>
    Function GetLoanAdjustmentDue(ent_id As String) As Double
        Dim str = "select sum(case when dr_code=11002001 and dr_sub_code='" & Replace(ent_id, "'", "''") & "' then amount else 0 end )-
                sum(case when cr_code=11002001 and cr_sub_code='" & Replace(ent_id, "'", "''") & "' then amount else 0 end) as balance
                from trans_details d inner join t_master 
                m on m.t_id=d.t_id where t_status=11"
        Dim dt As DataTable = oDb.selectdata(str)
        If dt.Rows.Count > 0 Then
            If Not IsDBNull(dt(0)("balance")) Then
                Return dt(0)("balance")
            Else
                Return 0
            End If
        End If
        Return 0
    End Function
    Public Function GetInvoice_details(Optional con As String = "") As DataTable
        Dim str = "select * from t_master tm inner join trans_details td on td.t_id =tm.t_id INNER JOIN invoice_master im on im.t_id=tm.t_id 
                   where t_status =11 and dr_code=70001001  and Amount >0 " & con
        Dim dt As DataTable = oDb.selectdata(str)
        Return dt
    End Function
    ''' <summary>
    ''' Posts a member's opening RBS deposit and records it, with its amount, in rbs. t_id holds the entry it
    ''' replaces, or -1.
    ''' </summary>
    Public Function SaveRBSsettup() As Boolean
        oDb.transbegin()
        ' The replaced entry's id is kept in old_tid before TransSave runs; the insert then reads
        ' t_id as TransSave leaves it.
        old_tid = t_id
        ' OrElse skips the insert when TransSave fails. Values go in order as @p0 to @p2, and the
        ' insert must add a row.
        If Not TransSave() OrElse oDb.execqry("insert into rbs(t_id,ent_id,amount) values(@p0,@p1,@p2)", t_id, entity_id, amount) < 1 Then
            oDb.transrollback()
            Return False
        End If
        oDb.transcommit()
        Return True
    End Function
    ''' <summary>
    ''' Posts a member's opening RBS interest payable, up to the posting date (the opening date that
    ''' RBS interest opening looks for), as the rbs_interest row the RBS screens read. t_id holds
    ''' the entry it replaces, or -1.
    ''' </summary>
    Public Function SaveRBSIntsettup() As Boolean
        oDb.transbegin()
        old_tid = t_id
        ' interest_upto takes t_date, and refund_approve_id and transfered_id start at 0, as in
        ' SaveRBSinterestPayabl.
        If Not TransSave() OrElse oDb.execqry("insert into rbs_interest(t_id,ent_id,interest_upto,interest_amt,refund_approve_id,transfered_id) values(@p0,@p1,@p2,@p3,0,0)",
                                              t_id, entity_id, t_date, amount) < 1 Then
            oDb.transrollback()
            Return False
        End If
        oDb.transcommit()
        Return True
    End Function
End Class
