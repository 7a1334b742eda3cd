Public Class class_report
    ''' <summary>
    ''' The class only creates the four tables and gives them columns in New. It never adds rows to
    ''' them, so callers fill and read them through the matching public properties.
    ''' </summary>
    Private pgn_arr1 As New DataTable
    Private CollLdgrArr1 As New DataTable
    Private print_page_aaray1 As New DataTable
    Private Gd_print_array1 As New DataTable
    ''' <summary>
    ''' Each getter returns the stored table object itself, so a caller's edits through the getter
    ''' are seen by every later reader of this instance. A setter replaces the whole table, and the
    ''' columns added in New go with it unless the new table brings its own.
    ''' </summary>
    Public Property Gd_print_array() As DataTable
        Get
            Return Gd_print_array1
        End Get
        Set(ByVal value As DataTable)
            Gd_print_array1 = value
        End Set
    End Property
    Public Property print_page_array() As DataTable
        Get
            Return print_page_aaray1
        End Get
        Set(ByVal value As DataTable)
            print_page_aaray1 = value
        End Set
    End Property
    Public Property pgn_arr() As DataTable
        Get
            Return pgn_arr1
        End Get
        Set(ByVal value As DataTable)
            pgn_arr1 = value
        End Set
    End Property
    Public Property CollLdgrArr() As DataTable
        Get
            Return CollLdgrArr1
        End Get
        Set(ByVal value As DataTable)
            CollLdgrArr1 = value
        End Set
    End Property
    ''' <summary>
    ''' Runs once per instance and only builds schemas, before any caller reads the tables. Column
    ''' names and types set here are what code using these tables must match, including after a
    ''' table is swapped through a setter.
    ''' </summary>
    Sub New()
        ' pgn_arr holds one row per pgno and rno pair, with a date and two pairs of Double columns
        ' (ct1/ct2 and bt1/bt2). Its integer key columns match those of CollLdgrArr below.
        Me.pgn_arr.Columns.Add("pgno", GetType(Integer))
        Me.pgn_arr.Columns.Add("rno", GetType(Integer))
        Me.pgn_arr.Columns.Add("dt", GetType(Date))
        Me.pgn_arr.Columns.Add("ct1", GetType(Double))
        Me.pgn_arr.Columns.Add("ct2", GetType(Double))
        Me.pgn_arr.Columns.Add("bt1", GetType(Double))
        Me.pgn_arr.Columns.Add("bt2", GetType(Double))

        Me.CollLdgrArr.Columns.Add("pgno", GetType(Integer))
        Me.CollLdgrArr.Columns.Add("rno", GetType(Integer))
        Me.CollLdgrArr.Columns.Add("dtot", GetType(Double))
        Me.CollLdgrArr.Columns.Add("crtot", GetType(Double))

        ' print_page_array describes each pgno as a span of rows (row_start, row_end, row_count)
        ' with one Double total per page.
        Me.print_page_array.Columns.Add("pgno", GetType(Integer))
        Me.print_page_array.Columns.Add("row_start", GetType(Integer))
        Me.print_page_array.Columns.Add("row_end", GetType(Integer))
        Me.print_page_array.Columns.Add("row_count", GetType(Integer))
        Me.print_page_array.Columns.Add("tot", GetType(Double))

        ' Gd_print_array carries a date, an integer type and a page number, then a row span and
        ' two value pairs where each t column sits beside a matching Gt column.
        Me.Gd_print_array.Columns.Add("dt", GetType(Date))
        Me.Gd_print_array.Columns.Add("type", GetType(Integer))
        Me.Gd_print_array.Columns.Add("pageno", GetType(Integer))
        Me.Gd_print_array.Columns.Add("row_start", GetType(Integer))
        Me.Gd_print_array.Columns.Add("row_end", GetType(Integer))
        Me.Gd_print_array.Columns.Add("t1", GetType(Double))
        Me.Gd_print_array.Columns.Add("Gt1", GetType(Double))
        Me.Gd_print_array.Columns.Add("t2", GetType(Double))
        Me.Gd_print_array.Columns.Add("Gt2", GetType(Double))
    End Sub

    ''' <summary>
    ''' Both bounds are formatted as yyyy-MM-dd and put into a BETWEEN, so the range is inclusive at
    ''' each end. Every branch first picks lines of transactions with t_status 11 and t_type other
    ''' than 1000 that post to 10001001 or 10002001, and tags them 'Cash' or 'Bank' in mode. Each
    ''' then joins back to lines of the same t_id. payment is a joined line's amount when its debit
    ''' is 1, and receipt is the amount when it is 0.
    ''' </summary>
    Public Function CashBookReport(ByVal dt1 As Date, ByVal dt2 As Date) As DataTable
        ' The first branch pairs each cash or bank line with every other line whose code is
        ' neither. One cash line against counter lines of 300 and 200 therefore gives two rows.
        ' The second branch pairs a cash or bank line with debit 0 against a cash or bank line
        ' with debit 1 in the same transaction, and the third does the reverse. A transfer between
        ' the two codes so shows from both sides. doc prefers vr_no and falls back to receipt_no,
        ' and the final order by sorts the whole union.
        Dim str1 As String = "select t_date,t1.t_id, mode,sub_code,ent_name,ent_id,a_code,acc_name,case when debit=1 then 
                    amount else 0 end as payment,
                    case when debit=0 then amount else 0 end as receipt, case when vr_no is null then receipt_no else vr_no 
                    end as doc from (select t_date,t.t_id ,case when a_code=10001001 then 'Cash'  
                    when a_code=10002001 then 'Bank' else '' end as mode  from t_master t inner join t_details d on t.t_id=d.t_id 
                    where t_status=11 and a_code in (10001001,10002001) and t_type<>1000 and t_date 
                    between '" & Format(dt1, "yyyy-MM-dd") & "' and '" & Format(dt2, "yyyy-MM-dd") & "') t1 inner join 
                    t_details d1 on 
                    d1.t_id=t1.t_id and a_code not in (10001001,10002001) inner join coa on coa.acc_code =a_code left join 
                    ( select e.* from entities e inner join dm on dm.dm_id=e.dm_id 
                    where dm_status =11) t2 on sub_code =t2.ent_id left join receipts r on r.t_id =t1.t_id left join 
                    payment_trans p on p.t_id =t1.t_id 
                    union all
                    select t_date,t1.t_id, mode,sub_code,ent_name,ent_id,a_code,acc_name,case when debit=1 then 
                    amount else 0 end as payment,
                    case when debit=0 then amount else 0 end as receipt, case when vr_no is null then receipt_no else vr_no 
                    end as doc from (select t_date,t.t_id ,case when a_code=10001001 then 'Cash'  
                    when a_code=10002001 then 'Bank' else '' end as mode  from t_master t inner join t_details d on t.t_id=d.t_id 
                    where t_status=11 and a_code in (10001001,10002001) and t_type<>1000 and t_date 
                    between '" & Format(dt1, "yyyy-MM-dd") & "' and '" & Format(dt2, "yyyy-MM-dd") & "' and debit=0) t1 inner join 
                    t_details d1 on 
                    d1.t_id=t1.t_id and a_code in (10001001,10002001) inner join coa on coa.acc_code =a_code left join 
                    ( select e.* from entities e inner join dm on dm.dm_id=e.dm_id 
                    where dm_status =11 ) t2 on sub_code =t2.ent_id left join receipts r on r.t_id =t1.t_id left join 
                    payment_trans p on p.t_id =t1.t_id  where debit=1 
					union all
					select t_date,t1.t_id, mode,sub_code,ent_name,ent_id,a_code,acc_name,case when debit=1 then 
                    amount else 0 end as payment,
                    case when debit=0 then amount else 0 end as receipt, case when vr_no is null then receipt_no else vr_no 
                    end as doc from (select t_date,t.t_id ,case when a_code=10001001 then 'Cash'  
                    when a_code=10002001 then 'Bank' else '' end as mode  from t_master t inner join t_details d on t.t_id=d.t_id 
                    where t_status=11 and a_code in (10001001,10002001) and t_type<>1000 and t_date 
                    between '" & Format(dt1, "yyyy-MM-dd") & "' and '" & Format(dt2, "yyyy-MM-dd") & "' and debit=1) t1 inner join 
                    t_details d1 on 
                    d1.t_id=t1.t_id and a_code in (10001001,10002001) inner join coa on coa.acc_code =a_code left join 
                    ( select e.* from entities e inner join dm on dm.dm_id=e.dm_id 
                    where dm_status =11 ) t2 on sub_code =t2.ent_id left join receipts r on r.t_id =t1.t_id left join 
                    payment_trans p on p.t_id =t1.t_id  where debit=0 order by t_date,t1.t_id"
        Return oDb.selectdata(str1)
    End Function

    ''' <summary>
    ''' Lists one row per member with summed no_of_shares and share_value. Only share rows whose
    ''' t_id appears in vw_trans are counted, and only members with dm_status 11 and a cancel_id
    ''' that is NULL or 0 are kept. The inner join on shares drops members with no share rows. The
    ''' address joins the three res_add lines, the district name with '(Dist)' and the state name,
    ''' separated by commas.
    ''' </summary>
    Public Function GetMemberReportData() As DataTable
        Dim str1 As String = "select memb_id,memb_no ,emp_code ,ent_name,(res_add1+','+ res_add2+ ','+ res_add3 +','+dist_name+'(Dist)' + ',' + state_name) as address ,
                     num_share,share_value from(select mp.memb_id,mp.memb_no ,mp.emp_code ,ve.ent_name,dist_name ,state_name, 
                     res_add1,res_add2,res_add3,per_distid ,sum(ms.no_of_shares) as num_share,sum(share_value) as share_value
                     from memb_profile mp inner join dm on mp.dm_id=dm.dm_id inner join (select m.* from memb_share m inner join vw_trans vt on vt.t_id=m.t_id) ms on ms.memb_id=mp.memb_id
                    left join states s on s.dist_id=mp .per_distid inner join vw_entities ve on ve.ent_id=mp.memb_id  where dm_status=11 and 
                    (cancel_id is null or cancel_id=0) group by mp.memb_id,mp.memb_no ,mp.emp_code ,ve.ent_name,res_add1,res_add2,
                    res_add3,per_distid,dist_name,state_name )t1 "
        Return oDb.selectdata(str1)
    End Function
    ''' <summary>
    ''' m and y are joined into the text "01-m-y" and read by CDate, so which forms work depends on
    ''' how CDate parses that text. The last day of that month is the cut-off.
    ''' </summary>
    Public Function GetMemberDues(m As String, y As String) As DataTable
        Dim due_date As Date = GetLastDayoftheMonth(CDate("01-" & m & "-" & y))
        ' For each member, dues are the dr 1 amounts minus the dr 0 amounts on member_dues rows
        ' with t_status 11 and due_date up to the cut-off. Charges of 500 against 200 settled give
        ' 300. Equal totals give 0, which dues>0 drops, and so is any negative balance.
        Dim str1 As String = "select * from(select m.ent_id,emp_code,ent_name,
                    sum(case when dr=1 then amount else 0 end)- sum(case when dr=0 then amount else 0 end) as 
                    dues from member_dues m inner join t_master t on m.t_id=t.t_id 
                    inner join vw_entities ve on ve.ent_id =m.ent_id 
                    where t_status =11  and due_date <='" & Format(due_date, "yyyy-MM-dd") & "'
                        group by  m.ent_id,emp_code,ent_name) t1 where dues>0"
        Return oDb.selectdata(str1)
    End Function

    ''' <summary>
    ''' condition is pasted in right after the due_date test and before GROUP BY, so it must be
    ''' empty or start with its own " and ...". A bare expression would break the SQL text.
    ''' </summary>
    Public Function GetMemberDuesForSchedule(m As String, y As String, Optional condition As String = "") As DataTable
        Dim dt1 As Date = CDate("01-" & m & "-" & y)
        ' Format returns text such as "03" for the month. Assigning it to an Integer converts it,
        ' so mth and yr become plain numbers compared with month_id and year_id.
        Dim mth As Integer = Format(dt1, "MM")
        Dim yr As Integer = Format(dt1, "yyyy")
        Dim due_date As Date = GetLastDayoftheMonth(dt1)
        ' Rows are grouped by t_date as well as member and office. A member with recoveries posted
        ' under two t_date values therefore gets two rows, each with its own summed dues. Output
        ' is sorted by office_id and then name.
        Dim str1 As String = "select sum(amount) as dues,sr.ent_id,vm.emp_code ,ent_name,office_id,office_name,t_date  from salary_recovery sr  inner join t_master t on t.t_id=sr.t_id inner join vw_entities ve
						on ve.ent_id =sr.ent_id inner join vw_members vm on vm.memb_id =ve.ent_id  where t_status=11 and month_id=" & mth & " and 
                        year_id=" & yr & " and due_date <='" & Format(due_date, "yyyy-MM-dd") & "' " & condition & "
						group by t_date,office_id,office_name, sr.ent_id,vm.emp_code ,ent_name  order by office_id,ent_name"
        Return oDb.selectdata(str1)
    End Function
    ''' <summary>
    ''' The filter, the condition slot and the grouping are the same as in GetMemberDuesForSchedule,
    ''' so both return the same dues per row. This one returns only emp_code, name, dues and
    ''' office_name, in that column order. A change to the filter in one method has to be made in
    ''' both, or the two outputs stop matching.
    ''' </summary>
    Public Function GetMemberDuesForScheduleExcel(m As String, y As String, Optional condition As String = "") As DataTable
        Dim dt1 As Date = CDate("01-" & m & "-" & y)
        Dim mth As Integer = Format(dt1, "MM")
        Dim yr As Integer = Format(dt1, "yyyy")
        Dim due_date As Date = GetLastDayoftheMonth(dt1)
        Dim str1 As String = "select vm.emp_code,ent_name , sum(amount) as dues,office_name  from salary_recovery sr  inner join t_master t on t.t_id=sr.t_id inner join vw_entities ve
						on ve.ent_id =sr.ent_id inner join vw_members vm on vm.memb_id =ve.ent_id  where t_status=11 and month_id=" & mth & " and 
                        year_id=" & yr & " and due_date <='" & Format(due_date, "yyyy-MM-dd") & "' " & condition & "
						group by t_date,office_id,office_name, sr.ent_id,vm.emp_code ,ent_name  order by office_id,ent_name"
        Return oDb.selectdata(str1)
    End Function

    ''' <summary>
    ''' The month_id, year_id and due_date cut-off all come from ld. con is inserted before " and
    ''' dr=1", so it must be empty or begin with " and". Only debit member_dues rows linked through
    ''' bill_id are summed, per member, account and loan_id. A member with two loans on one account
    ''' therefore gets one row per loan.
    ''' </summary>
    Public Function MemberDuesDetails(ld As Date, Optional con As String = "") As DataTable
        Dim str1 As String = "select sr.ent_id,vm.emp_code,ent_name,main_code,sr.acc_code,acc_name,sum(md.amount) as dues,loan_id  from salary_recovery sr  
                inner  join member_dues md on md.bill_id =sr.bill_id  inner join
                t_master t on t.t_id=sr.t_id inner join vw_entities ve
						on ve.ent_id =sr.ent_id inner join vw_members vm on vm.memb_id =ve.ent_id  inner join 
                    coa on coa.acc_code=md.acc_code where 
						t_status=11 and month_id=" & CInt(Format(ld, "MM")) & " and 
                        year_id=" & CInt(Format(ld, "yyyy")) & " and sr.due_date <='" & Format(ld, "yyyy-MM-dd") & "' " & con & " and dr=1
						group by sr.ent_id,vm.emp_code ,ent_name ,main_code,sr.acc_code,acc_name,loan_id"
        Return oDb.selectdata(str1)
    End Function

    ''' <summary>
    ''' Lists every FD receipt on a t_status 11 transaction, with holder name, member number and
    ''' employee code. The rows are ordered by account number. condition goes between the status
    ''' test and ORDER BY, so it must start with " and".
    ''' </summary>
    Public Function GetFDReceived(Optional condition As String = "") As DataTable
        Dim str1 As String = "select f.t_id,f.dep_id ,fd_acc_no as ac_no,amount,tenure ,start_date ,maturity_date ,ent_name,f.ent_id ,memb_no ,emp_code
from  fd_receives f inner join t_master m on f.t_id=m.t_id inner join vw_entities ve on ve.ent_id = f.ent_id 
inner join vw_members vm on vm.memb_id=f.ent_id
                 where t_status=11  " & condition & " order by fd_acc_no"
        Return oDb.selectdata(str1)
    End Function

    ''' <summary>
    ''' Same shape as GetFDReceived for RD receipts, with rd_acc_no as ac_no and due_date as
    ''' maturity_date. condition is the last text in the query and nothing follows it.
    ''' </summary>
    Public Function GetRDReceived(Optional condition As String = "") As DataTable
        Dim str1 As String = "select f.t_id,f.dep_id ,rd_acc_no as ac_no,amount,tenure ,start_date ,due_date as maturity_date ,ent_name,f.ent_id ,memb_no ,emp_code
from  rd_receives f inner join t_master m on f.t_id=m.t_id inner join vw_entities ve on ve.ent_id = f.ent_id 
inner join vw_members vm on vm.memb_id=f.ent_id
                 where t_status=11  " & condition
        Return oDb.selectdata(str1)
    End Function

    ''' <summary>
    ''' Works out outstanding principal per loan as of dt1. Disbursed principal comes from
    ''' loan_payment rows with t_status 11 dated up to dt1. Repaid principal comes from all
    ''' loan_repayments with t_status 11, whatever their date.
    ''' </summary>
    Public Function GetActiveLoanees(dt1 As Date, Optional con As String = "") As DataTable
        ' A loan with no repayments has paid_amt NULL, and the CASE then treats it as 0. So 10000
        ' disbursed with nothing repaid gives 10000, and 10000 with 4000 repaid gives 6000. con is
        ' added inside the inner query after the dm_date test, so it must start with " and". The
        ' outer filter keeps only loans with a positive balance.
        Dim str1 As String = "select * from(select la.loan_amount ,la.loan_id ,la.emp_code, la.loan_type_id,
la.ent_id ,ent_name,la.memb_no,case when paid_amt is null then(principal-0) else (principal-paid_amt) end as balance 
from loan_application la inner join 
dm on dm.dm_id=la.dm_id inner join (select sum(principal) as principal,loan_id from loan_payment lp inner join
t_master tm on tm.t_id=lp.t_id where t_status=11 and t_date<='" & Format(dt1, "yyyy-MM-dd") & "' group by loan_id)t1 on t1.loan_id =la.loan_id inner join vw_entities ve on ve.ent_id =la.ent_id  left join
(select sum(principal) as paid_amt ,loan_id from loan_repayments lr inner join t_master t on t.t_id=lr.t_id 
where t_status=11 group  by loan_id  ) t2 on t1.loan_id=t2.loan_id 
where dm_status=11 and dm_date<='" & Format(dt1, "yyyy-MM-dd") & "'" & con & ")t3 where balance>0"
        Return oDb.selectdata(str1)
    End Function
    ''' <summary>
    ''' Returns the schedule rows of one loan type whose due_date equals due_date exactly, not a
    ''' range. Each row is linked to its bill through t_master on bill_id, and only loans with
    ''' dm_status 11 are included.
    ''' </summary>
    Public Function GetLoanInterestCharged(loan_type_id As Integer, due_date As Date) As DataTable
        Dim str1 As String = "select vm.emp_code ,loan_emi,tm.t_id,lr.ent_id,ent_name,interest,loan_no ,lr.loan_id ,t1.loan_type_id   
from loan_repayment_schedule lr inner join t_master tm on tm.t_id=lr.bill_id 
inner join vw_members  vm on vm.memb_id  =lr.ent_id inner join vw_entities ve on ve.ent_id =lr.ent_id inner join (select la.* from loan_application la 
inner join dm on dm.dm_id=la.dm_id where dm_status =11)t1 on t1.loan_id =lr.loan_id  where loan_type_id =" & loan_type_id & " and t_status=11 and lr.due_date ='" & Format(due_date, "yyyy-MM-dd") & "'"
        Return oDb.selectdata(str1)
    End Function
    ''' <summary>
    ''' a_code is put into the SQL as a number several times. For every line of a t_status 11
    ''' transaction where it is the debit or the credit code, the row takes the other side's account
    ''' as a_code. When a_code is on the debit side the amount goes to payment and the sub codes are
    ''' read from that side, and bank_id comes from the opposite side. There is no date filter, so
    ''' the whole history is returned, sorted by date, t_type descending and then payment.
    ''' </summary>
    Public Function GDSubJournal(a_code As Integer) As DataTable
        Dim str1 As String = "select t1.*,acc_name,chit_memb_no,ent_name,memb_no   from(select t_date,td.t_id,t_type,amount,
case when dr_code=" & a_code & " then cr_code else dr_code end as a_code,case when dr_code=" & a_code & " then 
amount else 0 end as payment ,case when cr_code=" & a_code & " then amount else 0 end as receipt, case 
when dr_code=" & a_code & " then dr_sub_code else cr_sub_code end as sub_code,sub_id ,case when dr_code=" & a_code & " then cr_sub_code 
else dr_sub_code end as bank_id from trans_details td 
inner join t_master tm on tm.t_id=td.t_id where t_status=11 and (dr_code=" & a_code & " or cr_code =" & a_code & "))t1
inner join coa on coa.acc_code =t1.a_code inner join (select c.* from chit_members c inner join dm on 
dm.dm_id =c.dm_id where dm_status=11) cm on t1.sub_id =cm.chit_memb_id inner join vw_entities ve on 
ve.ent_id =sub_code inner join vw_members vm on vm.memb_id =ve.ent_id order by t_date,t_type desc ,payment"
        Return oDb.selectdata(str1)
    End Function
    ''' <summary>
    ''' Returns sales lines between dt1 and dt2 inclusive, matched to transactions that debit
    ''' 21001000 and to stock items with dm_status 11. The inner join to receipts drops any sale
    ''' with no receipts row. SELECT * returns every column of all joined tables.
    ''' </summary>
    Public Function SalesJournal(ByVal dt1 As Date, ByVal dt2 As Date) As DataTable
        Dim str1 As String = "select * from sales_details sd inner join trans_details td on sd.bill_id =td.t_id inner join t_master tm on tm.t_id=td.t_id 
                inner join (select s.* from stock_items s inner join dm on dm.dm_id=s.dm_id where dm_status=11)si on si.item_id =sd.item_id 
                inner join receipts rt on rt.t_id=tm.t_id where t_status=11 and t_date between '" & Format(dt1, "yyyy-MM-dd") & "' and
                '" & Format(dt2, "yyyy-MM-dd") & "' and dr_code=21001000 order by t_date,receipt_no,tm.t_id"
        Return oDb.selectdata(str1)
    End Function
    ''' <summary>
    ''' Gives one row per transaction line touching 10001001 or 10002001 in the range, excluding
    ''' t_type 1000. Amounts go into four columns by which of the two codes sits on which side. A
    ''' line debiting 10001001 and crediting 10002001 for 500 shows Cashreceipt 500 and Bankpayment
    ''' 500.
    ''' </summary>
    Public Function cashBookReportNew(ByVal dt1 As Date, ByVal dt2 As Date) As DataTable
        ' a_code and sub_code come from the side that is neither code. When both sides are such
        ' codes, the CASE falls to the credit side, and sub_code_1 keeps whichever sub code is not
        ' '0'. The first entity lookup uses sub_code_1 when sub_code is '0'. For the name, a
        ' non-empty payee from payment_trans comes first, then the first entity's name, then the
        ' second entity's.
        Dim str1 As String = "select t_date,t1.t_id,sub_id,amount,Cashreceipt ,Bankreceipt ,Cashpayment ,Bankpayment ,
a_code ,sub_code ,case when ve.ent_name is null then pt.payee
when (pt.payee is null or pt.payee ='') then  ve1.ent_name else pt.payee end as ent_name ,receipt_no ,vr_no ,acc_name
from (select t_date,td.t_id,sub_id,amount,
sum (case when dr_code = 10001001  then amount else 0 end) as Cashreceipt,
 sum (case when dr_code = 10002001  then amount else 0 end) as Bankreceipt,
 sum (case when cr_code = 10001001  then amount else 0 end) as Cashpayment,
 sum (case when cr_code = 10002001  then amount else 0 end) as Bankpayment,
  case when dr_code not in(10001001, 10002001) then dr_code else cr_code  end as a_code,
 case when dr_code not in(10001001, 10002001) then dr_sub_code else cr_sub_code  end as sub_code,
case when (dr_code in(10001001, 10002001) and cr_code in(10001001, 10002001)) then 
 (case when dr_sub_code='0' then cr_sub_code else dr_sub_code end)else '' end as sub_code_1
from trans_details td inner join t_master tm on td.t_id=tm.t_id  where t_status=11 and (dr_code in (10001001, 10002001) or cr_code in (10001001, 10002001))
and t_type <>1000 and t_date between ' " & Format(dt1, "yyyy-MM-dd") & "' and '" & Format(dt2, "yyyy-MM-dd") & "'
group by t_date,td.t_id,dr_code,cr_code,dr_sub_code,cr_sub_code,sub_id,amount)t1 left join
vw_entities ve on (case when t1.sub_code ='0' then t1.sub_code_1 else t1.sub_code end) = ve.ent_id left join receipts rpt on rpt.t_id =t1.t_id left join payment_trans pt on pt.t_id=t1.t_id
left join vw_entities ve1 on sub_code =ve1.ent_id 
inner join coa on coa.acc_code =a_code 
order by t_date,receipt_no ,vr_no ,t_id, a_code"
        Return oDb.selectdata(str1)
    End Function
    ''' <summary>
    ''' Lists each stock item with dm_status 11 that has at least one stock_trans_master row on a
    ''' t_status 11 transaction. DISTINCT leaves one row per item, ordered by name.
    ''' </summary>
    Public Function GetStockItemsForRprt() As DataTable
        Dim str1 As String = "select distinct st.item_id,item_name  from stock_items  si inner join stock_trans_master st on st.item_id =si.item_id  
		inner join t_master tm on tm.t_id =st.t_id inner join dm on dm.dm_id=si.dm_id where t_status=11 and dm.dm_status=11 order by si.item_name"
        Return oDb.selectdata(str1)
    End Function
    ''' <summary>
    ''' Returns the quantity of item_id held at the start of dt1. It takes the most recent t_type
    ''' 1000 stock entry as its base and rolls purchases and sales forward from that day.
    ''' </summary>
    Public Function GetOpeingStock(item_id As Integer, dt1 As Date) As Double
        Dim op_qty As Double
        ' Looks for the latest t_type 1000 date for the item with no upper bound on date. If there
        ' is none, or MAX returns NULL, the base date falls back to GetAccountStartDate.
        Dim str1 = "select max(t_date) as op_dt from t_master t inner join stock_trans_master st on st.t_id=t.t_id 
                where t_type =1000 and t_status=11 and item_id=" & item_id
        Dim dt As DataTable = oDb.selectdata(str1)
        Dim op_dt As Date
        If dt.Rows.Count > 0 Then
            If Not IsDBNull(dt(0)("op_dt")) Then
                op_dt = dt(0)("op_dt")
            Else
                op_dt = GetAccountStartDate()
            End If
        Else
            op_dt = GetAccountStartDate()
        End If
        ' The opening quantity is the sum of t_type 1000 detail quantities on exactly the base
        ' date. It stays 0 when there are no rows or the sum is NULL.
        Dim str2 As String = "select sum(qty) as qty from stock_trans_details st inner join t_master tm on st.t_id=tm.t_id
 where t_status=11 and st.t_type=" & 1000 & " and item_id=" & item_id & " 
 and t_date='" & Format(op_dt, "yyyy-MM-dd") & "'"
        Dim dtOpening As DataTable = oDb.selectdata(str2)
        Dim openingQty As Double = 0.0
        If dtOpening.Rows.Count > 0 Then
            If Not IsDBNull(dtOpening(0)("qty")) Then
                openingQty = dtOpening(0)("qty")
            Else
                openingQty = 0.0
            End If
        Else
            openingQty = 0.0
        End If

        ' When the base date is dt1 itself, the opening figure is the answer. Otherwise the net of
        ' t_type 14 minus t_type 18 from the base date to the day before dt1 is added. An opening
        ' of 100, then 40 of type 14 and 25 of type 18, gives 115. If the base date is after dt1,
        ' the BETWEEN range is empty, its sum is NULL and nothing is added.
        If op_dt = dt1 Then
            op_qty = openingQty
        Else
            Dim pre_dt As Date = DateAdd(DateInterval.Day, -1, dt1)
            Dim str3 As String = "select sum(case when st.t_type=14 then qty else 0 end)- 
sum(case when st.t_type=18 then qty else 0 end) as qty from stock_trans_details st inner join t_master tm on st.t_id=tm.t_id
 where t_status=11 and st.t_type<>" & 1000 & " and item_id=" & item_id & "
and t_date between '" & Format(op_dt, "yyyy-MM-dd") & "' and '" & Format(pre_dt, "yyyy-MM-dd") & "'"
            Dim dt2 As DataTable = oDb.selectdata(str3)
            If dt2.Rows.Count > 0 Then
                If Not IsDBNull(dt2(0)("qty")) Then
                    openingQty += dt2(0)("qty")
                End If
            End If
            op_qty = openingQty
        End If

        Return op_qty
    End Function
    ''' <summary>
    ''' Gives one row per transaction for item_id between dt1 and dt2, with t_type 14 quantities
    ''' under purchase and t_type 18 under sales. Other types appear as rows with zeros in both.
    ''' t_type 1000 rows are left out, as GetOpeingStock counts them separately. The document number
    ''' is the receipt number cast to text, or invoice_no when there is no receipt.
    ''' </summary>
    Public Function RptwiseStockTrans(item_id As Integer, dt1 As Date, dt2 As Date) As DataTable
        Dim str1 As String = "	select t_date,st.t_id,sum(case when st.t_type =14 then qty else 0 end ) as purchase,
        sum(case when st.t_type =18 then qty else 0 end ) as sales,case when convert(varchar(50), rt.receipt_no) is not null then 
		convert(varchar(50), rt.receipt_no) else invoice_no end as receipt_no, 
		item_id,st.t_type from stock_trans_details  st inner join t_master tm on tm.t_id=st.t_id  
        left join receipts rt on rt.t_id =st.t_id left join invoice_master iv on iv.t_id=st.t_id 
		where t_status=11 and item_id=" & item_id & " and st.t_type <>1000 and t_date 
        between '" & Ymd(dt1) & "' and '" & Format(dt2, "yyyy-MM-dd") & "'
		group by t_date,st.t_id,receipt_no,invoice_no ,item_id ,st.t_type order by t_date,st.t_type"
        Return oDb.selectdata(str1)
    End Function

    ''' <summary>
    ''' Lists payments with pay_mode 2 or 3 that credit 10002001 within the inclusive range. The
    ''' bank name comes from the credit sub code and the payee from the debit sub code, falling back
    ''' to payment_trans.payee. Rows are sorted by bank, date and pay_ref.
    ''' </summary>
    Public Function ChequeIssues(dt1 As Date, dt2 As Date) As DataTable
        Dim str1 As String = "	select t_date,vr_no,vr_yr,ve2.ent_name as bank,case when ve1.ent_name is null then pt.payee else ve1.ent_name end as payee,pay_ref as cheque_no,amount,description
	from payment_trans pt inner join t_master tm on tm.t_id=pt.t_id inner join trans_details td on td.t_id=pt.t_id 
	left join vw_entities ve1 on ve1.ent_id =dr_sub_code left join vw_entities ve2 on ve2.ent_id =cr_sub_code 
	where pay_mode in(2,3) and t_status=11 and cr_code=" & 10002001 & " and t_date between
    '" & Ymd(dt1) & "' and '" & Ymd(dt2) & "' order by ve2.ent_name,t_date,pay_ref "
        Return oDb.selectdata(str1)
    End Function

    Public Function RDmaturitycount() As Integer
        ' The cut-off is five days after the current moment, formatted to a date. It covers all of
        ' that fifth day and every earlier one, so deposits already overdue but not encashed
        ' (encash_id 0) are counted too.
        Dim tdt As Date = DateAdd(DateInterval.Day, 5, Now)
        Dim str1 As String = "select count(dep_id) as count from rd_receives  rd inner join t_master tm on 
        tm.t_id=rd.t_id where t_status=11 and rd.due_date <='" & Format(tdt, "yyyy-MM-dd") & "' and encash_id=0"
        Dim dt As DataTable = oDb.selectdata(str1)
        If dt.Rows.Count = 0 Then
            Return 0
        ElseIf IsDBNull(dt) Then
            Return 0
        Else
            Return dt(0)("count")
        End If
    End Function
    ''' <summary>
    ''' Same count as RDmaturitycount, but for fd_receives, tested on maturity_date against the same
    ''' five-day cut-off.
    ''' </summary>
    Public Function FDmaturitycount() As Integer
        Dim tdt As Date = DateAdd(DateInterval.Day, 5, Now)
        Dim str1 As String = "select count(dep_id) as count from fd_receives  rd inner join t_master tm on 
        tm.t_id=rd.t_id where t_status=11 and rd.maturity_date <='" & Format(tdt, "yyyy-MM-dd") & "' and encash_id=0"
        Dim dt As DataTable = oDb.selectdata(str1)
        If dt.Rows.Count = 0 Then
            Return 0
        ElseIf IsDBNull(dt) Then
            Return 0
        Else
            Return dt(0)("count")
        End If
    End Function
    ''' <summary>
    ''' Returns the deposit rows behind RDmaturitycount, using the same cut-off and encash_id 0
    ''' test, ordered by due_date. Unlike the count, it also inner joins entities and members, so a
    ''' deposit without those rows is counted there but not listed here.
    ''' </summary>
    Public Function RDmatured() As DataTable
        Dim tdt As Date = DateAdd(DateInterval.Day, 5, Now)
        Dim str1 As String = "select * from rd_receives  rd inner join t_master tm on 
        tm.t_id=rd.t_id inner join vw_entities ve on ve.ent_id = rd.ent_id 
inner join vw_members vm on vm.memb_id =ve.ent_id 
where t_status=11 and rd.due_date <='" & Format(tdt, "yyyy-MM-dd") & "' and encash_id=0 order by due_date"
        Dim dt As DataTable = oDb.selectdata(str1)
        Return dt
    End Function
    ''' <summary>
    ''' The FD list uses a left join to vw_members, so deposits whose holder has no member row still
    ''' appear, with NULL member columns.
    ''' </summary>
    Public Function FDmatured() As DataTable
        Dim tdt As Date = DateAdd(DateInterval.Day, 5, Now)
        Dim str1 As String = "select * from fd_receives  rd inner join t_master tm on 
        tm.t_id=rd.t_id inner join vw_entities ve on ve.ent_id = rd.ent_id 
left join vw_members vm on vm.memb_id =ve.ent_id 
where t_status=11 and rd.maturity_date <='" & Format(tdt, "yyyy-MM-dd") & "' and encash_id=0 order by maturity_date"
        Dim dt As DataTable = oDb.selectdata(str1)
        Return dt
    End Function

    ''' <summary>
    ''' Current stock per active item over all dates is t_type 1000 plus 14 minus 18, and no other
    ''' t_type is counted. An opening of 50, purchases of 20 and sales of 30 give 40.
    ''' </summary>
    Public Function ItemStock() As DataTable
        Dim str1 = "select item_name,sum(case when sd.t_type in(1000,14) then qty else 0 end)-sum(case when sd.t_type=18 then qty else 0 end) as stock,
sd.item_id from stock_trans_details sd inner join t_master tm on sd.t_id =tm.t_id  
 inner join (select s.* from stock_items s inner join dm on dm.dm_id =s.dm_id where dm_status=11) si  on si.item_id=sd.item_id
where t_status=11 group by sd.item_id ,item_name order by item_name"
        Return oDb.selectdata(str1)
    End Function

    ''' <summary>
    ''' Picks the offices of members with unpaid (paid_id 0) salary recoveries due exactly on dt,
    ''' each backed by a debit member_dues row of the same due date. A member with no active office
    ''' row is grouped under office_id 999 named 'Un defined'. An office id with no active offices
    ''' row keeps its id but gets that same name.
    ''' </summary>
    Public Function GetRecoveryOffices(dt As Date) As DataTable
        Dim str1 As String = "select case when mo.office_id is null then 999 else mo.office_id end as office_id,case when office_name is null then 'Un defined' else office_name end as office_name
from salary_recovery r  inner join t_master t
            on t.t_id=r.t_id 
inner join (select m.* from member_dues m
					inner join t_master t on t.t_id =m.t_id where t_status=11 and dr=1 and 
                    due_date ='" & Format(dt, "yyyy-MM-dd") & "')md on md.bill_id =r.bill_id 
left join (select m.* from member_office m inner join dm on dm.dm_id=m.dm_id where dm_status =11) mo on
			mo.ent_id=r.ent_id   left join (select o.* from offices o inner join dm on dm.dm_id=o.dm_id where dm_status=11) oo on oo.office_id=mo.office_id 
			where t_status=11 and r.due_date= '" & Format(dt, "yyyy-MM-dd") & "' and paid_id=0   group by mo.office_id ,office_name"
        Return oDb.selectdata(str1)
    End Function

    ''' <summary>
    ''' Returns lines where neither side is 10001001 or 10002001, and t_type is not 1000 or 18,
    ''' within the range. All name lookups are left joins, so a missing account or entity gives a
    ''' NULL name instead of dropping the line.
    ''' </summary>
    Public Function GetGeneralJournal(dt1 As Date, dt2 As Date) As DataTable
        Dim str1 As String = "select t_date,td.t_id,dr_code,coa.acc_name as dr_name,ve.ent_name as dr_sub_name,coa1.acc_name as cr_name,ve1.ent_name as cr_sub_name,amount,description,t_type
from trans_details td inner join t_master tm on td.t_id=tm.t_id  
left join coa on coa.acc_code =dr_code left join coa coa1 on coa1.acc_code =cr_code  left join vw_entities ve on ve.ent_id=dr_sub_code 
left join vw_entities ve1 on ve1.ent_id =cr_sub_code 
where t_status=11 and 
dr_code not in(10001001,10002001) and cr_code not in(10001001,10002001) and t_type not in(1000,18) 
and t_date between '" & Format(dt1, "yyyy-MM-dd") & "' and '" & Format(dt2, "yyyy-MM-dd") & "'
order by t_date,td.t_id,sub_id "
        Return oDb.selectdata(str1)
    End Function

    ''' <summary>
    ''' Takes stock_trans_master entries on transactions that credit 44001001 within the range, with
    ''' the supplier named from the credit sub code. The inner join to vw_entities drops entries
    ''' with no matching supplier. Invoice number and date come from a left join and may be NULL.
    ''' </summary>
    Public Function PurchaseDayBook(dt1 As Date, dt2 As Date) As DataTable
        Dim str1 As String = "select tm.t_id,t_date,st.stock_id ,st.item_id ,item_name ,batch_no ,exp_dt ,rate ,mrp,stock_in , amount,ent_name,invoice_dt ,invoice_no  from stock_trans_master st inner join trans_details td on td.t_id=st.t_id  inner join t_master tm on tm.t_id=st.t_id 
 inner join vw_entities ve on ve.ent_id=cr_sub_code inner join (select s.item_id ,s.item_name  
from stock_items s inner join 
dm on dm.dm_id=s.dm_id where dm_status =11) si on si.item_id =st.item_id left join invoice_master im on im.t_id =st.t_id
where t_status =11
and cr_code=" & 44001001 & " and t_date between ' " & Format(dt1, "yyyy-MM-dd") & "' and ' " & Format(dt2, "yyyy-MM-dd") & "'
order by t_date,st.t_id"
        Return oDb.selectdata(str1)
    End Function

    ''' <summary>
    ''' risk_fund is the amount of the vw_trans line crediting 41003001 on the same transaction as
    ''' the loan payment, or 0 when there is none. The loan_type argument filters loan_acc. Members
    ''' are found through emp_code, and rows are sorted by loan type, date and payee.
    ''' </summary>
    Public Function GetLoanDisbursedDetails(dt1 As Date, dt2 As Date, loan_type As Integer) As DataTable
        Dim str1 As String = "select t_date,la.loan_id,Pay_dt ,loan_type_id,vm.memb_no,lp.emp_code,ve.ent_name as payee,Apply_dt,case when 
td.amount is null then 0 else td.Amount end as risk_fund,
principal,pay_mode,pay_ref,loan_no  from loan_payment lp inner join t_master t on t.t_id=lp.t_id inner join payment_trans pt on pt.t_id =t.t_id 
inner join(select l.loan_id,loan_type_id,loan_no,Apply_dt  from loan_application l inner join dm on dm.dm_id=l.dm_id where dm_status=11)la on la.loan_id=lp.loan_id 
inner join vw_members vm on vm.emp_code =lp.emp_code inner join vw_entities ve on ve.ent_id =memb_id
left join (select Amount,t_id from vw_trans  v where cr_code=41003001) td on td.t_id=lp.t_id
where t_status=11 and t_date between '" & Format(dt1, "yyyy-MM-dd") & "' and '" & Format(dt2, "yyyy-MM-dd") & "' 
and loan_acc=" & loan_type & " order by loan_type_id,t_date,payee"
        Return oDb.selectdata(str1)
    End Function

    Public Function GetReceiptsAndPayments(dt1 As Date, dt2 As Date) As DataTable
        Dim str1 As String = "select cr_code as acc_code,acc_name,sum(amount) from vw_trans inner join coa on coa.acc_code =vw_trans .cr_code 
where dr_code in(10001001,10002001,10002002) and  t_type not in(1000) and 
cr_code not in(10001001,10002001,10002002) and t_date between '" & Format(dt1, "yyyy-MM-dd") & "' and 
'" & Format(dt2, "yyyy-MM-dd") & "' group by cr_code,acc_name  order by acc_code "
        ' str1 is replaced here, and only this text is run. Receipts are credits to other accounts
        ' on lines that debit one of the three listed codes, marked dr 0. Payments are debits to
        ' other accounts on lines that credit them, marked dr 1. Lines with both sides among the
        ' three codes, or with t_type 1000, are left out. Sorting by dr puts every receipt row
        ' before the payment rows.
        str1 = "select * from(select cr_code as acc_code,main_name,acc_name,sum(amount) as amount,0 as dr from vw_trans inner join coa on coa.acc_code =vw_trans .cr_code 
where dr_code in(10001001,10002001,10002002) and  t_type not in(1000) and 
cr_code not in(10001001,10002001,10002002) and t_date between '" & Format(dt1, "yyyy-MM-dd") & "' and 
'" & Format(dt2, "yyyy-MM-dd") & "' group by cr_code,main_name,acc_name
union all
select dr_code as acc_code,main_name,acc_name,sum(amount) as amount, 1 as dr from vw_trans inner join coa on coa.acc_code =vw_trans .dr_code 
where cr_code in(10001001,10002001,10002002) and  t_type not in(1000) and 
dr_code not in(10001001,10002001,10002002) and t_date between '" & Format(dt1, "yyyy-MM-dd") & "' and 
'" & Format(dt2, "yyyy-MM-dd") & "' group by dr_code,main_name,acc_name)t1 order by dr,acc_code"
        Return oDb.selectdata(str1)
    End Function

    ''' <summary>
    ''' Merges two sources per transaction and account. Cash lines give Cashreceipt or Cashpayment
    ''' against the counter account. Transactions that do not touch 10001001 give one row per side.
    ''' The date range is applied only after the union, to the combined rows.
    ''' </summary>
    Public Function GetDaybookForAudit(dt1 As Date, dt2 As Date) As DataTable
        ' In the second source, debit-side rows are tagged dr 1 and land in cr_amount, while
        ' credit-side rows are tagged 0 and land in dr_amount. UNION ALL takes its column names
        ' from the first branch, so voucher_no comes out as vr_no. The computed dr text joins
        ' a_code with three flags: 200 in dr_amount and no cash gives "a_code-1-4-6". doc_no
        ' prefers receipt_no, then vr_no, then ''.
        Dim str1 As String = "select * ,concat(a_code,'-',(case when dr_amount>0 then 1 else 0 end),'-',(case when Cashreceipt>0 then 3 else 4 end),'-',
(case when Cashpayment>0 then 5 else 6 end)) as dr from(select t_date,t_id,a_code,sum(dr_amount) as dr_amount ,sum(cr_amount) as cr_amount ,sum(Cashreceipt) as Cashreceipt,sum(Cashpayment) as Cashpayment,
ent_name,acc_name,case when receipt_no is null then (case when vr_no is null then '' else vr_no end) else receipt_no end as doc_no from (select * from (select t_date,t.t_id,sub_id,amount,Cashreceipt ,Cashpayment ,0 as dr_amount,0 as cr_amount,
a_code ,sub_code ,case when ve.ent_name is null then pt.payee
when (pt.payee is null or pt.payee ='') then  ve1.ent_name else pt.payee end as ent_name ,receipt_no ,vr_no ,acc_name
from (select t_date,td.t_id,sub_id,amount,
sum (case when dr_code = 10001001  then amount else 0 end) as Cashreceipt,
 sum (case when cr_code = 10001001  then amount else 0 end) as Cashpayment,
  case when dr_code <>10001001 then dr_code else cr_code  end as a_code,
 case when dr_code <> 10001001 then dr_sub_code else cr_sub_code  end as sub_code,
case when (dr_code =10001001 and cr_code =10001001) then 
 (case when dr_sub_code='0' then cr_sub_code else dr_sub_code end)else '' end as sub_code_1
from trans_details td inner join t_master tm on td.t_id=tm.t_id  where t_status=11 and (dr_code =10001001 or cr_code = 10001001)
and t_type <>1000 
group by t_date,td.t_id,dr_code,cr_code,dr_sub_code,cr_sub_code,sub_id,amount)t left join
vw_entities ve on (case when t.sub_code ='0' then t.sub_code_1 else t.sub_code end) = ve.ent_id left join receipts rpt on rpt.t_id =t.t_id 
left join payment_trans pt on pt.t_id=t.t_id
left join vw_entities ve1 on sub_code =ve1.ent_id 
inner join coa on coa.acc_code =a_code
union all
select t_date,t2.t_id,sub_id,amount,0 as Cashreceipt,0 as Cashpayment,
case when dr=0 then amount else 0 end as dr_amount,case when dr=1 then amount else 0 end as cr_amount,
acc_code as a_code,'0' as sub_code,ent_name, receipt_no,vr_no as voucher_no,
acc_name from(select 1 as dr, t_date,t_id,dr_code as acc_code,coa.acc_name  as acc_name,ve.ent_name  as ent_name, sub_id,amount  from vw_trans vt left join vw_entities 
ve on vt.dr_sub_code =ve.ent_id    inner join coa on dr_code =coa.acc_code 
and t_type<>1000 and (dr_code<>10001001 and cr_code<>10001001)
Union All
select 0 as dr, t_date,t_id,cr_code as acc_code,coa.acc_name  as acc_name,ve.ent_name  as ent_name, sub_id,amount  from vw_trans vt left join vw_entities 
ve on vt.cr_sub_code =ve.ent_id    inner join coa on cr_code =coa.acc_code 
and t_type<>1000  and (dr_code<>10001001 and cr_code<>10001001))t2 left join receipts r on r.t_id =t2.t_id left join payment_trans p on p.t_id =t2.t_id 
)t1   where t_date between '" & Format(dt1, "yyyy-MM-dd") & "' and '" & Format(dt2, "yyyy-MM-dd") & "')tt2
group by t_date,t_id,a_code,acc_name,ent_name,receipt_no ,vr_no)tt3
order by t_date,a_code,Cashreceipt,Cashpayment,t_id, dr desc"
        Return oDb.selectdata(str1)
    End Function
    ''' <summary>
    ''' loan_code is the principal account. Its interest account is loan_code + 50000000, worked out
    ''' in VB and put into the SQL as a number, so a loan_code of 30001001 uses 80001001.
    ''' </summary>
    Public Function GetActiveLoans(dt1 As Date, loan_code As Integer) As DataTable
        ' Per loan, disbursed is the sum of debits to loan_code up to dt1 and returned is the sum
        ' of credits, with NULL read as 0. 10000 paid and 2500 returned give a balance of 7500.
        ' Only loans with status 'Active' whose paid_id transaction has t_status 11 count.
        ' Interest is the interest account's credits minus its debits over all dates, excluding
        ' t_type 1000. int_date is the latest interest_upto.
        Dim str1 As String = "select * ,loan_paid-loan_return as balance, interest_upto  as int_date,loan_no,
case when interest is null then 0 else interest end as intcharged
from(select t1.sub_id ,loan_paid, case when loan_return is null then 0 else loan_return end as loan_return,emp_code,memb_no ,apply_dt ,
loan_amount ,loan_interest ,loan_emi ,loan_period,ent_id ,loan_no
from(select sub_id,sum(amount) as loan_paid from vw_trans where dr_code = " & loan_code & "  and t_date <=
'" & Format(dt1, "yyyy-MM-dd") & "' group by sub_id)t1
left join
(select sub_id,sum(amount) as loan_return from vw_trans where cr_code =" & loan_code & "  and t_date<= 
'" & Format(dt1, "yyyy-MM-dd") & "' group by sub_id)t2 on  t1.sub_id =t2.sub_id inner join (select la.* from loan_application la inner join t_master t on t.t_id =la.paid_id where t_status=11 and status ='Active') t3
on t1.sub_id  =t3.loan_id )t4 inner join vw_entities  ve on ve.ent_id =t4.ent_id 
left join (select loan_id, max(interest_upto) as interest_upto from loan_payment 
inner join t_master t on t.t_id=loan_payment.t_id
where t_status=11
group by loan_id) t5 on t5.loan_id =t4.sub_id 
left join (select sub_id, sum(case when cr_code=" & loan_code + 50000000 & " then amount else(case when dr_code=" & loan_code + 50000000 & " then (amount*-1) else 0 end) end) as interest from 
vw_trans where (cr_code=" & loan_code + 50000000 & " or dr_code=" & loan_code + 50000000 & ") and t_type<>1000 group by sub_id)t6 on t6.sub_id =t4.sub_id 
where (loan_paid-loan_return)>0"
        Return oDb.selectdata(str1)
    End Function

    ''' <summary>
    ''' Both halves net each account as debits positive and credits negative, then split the net. A
    ''' negative net goes into dr_amount as a positive figure, and a positive net goes into
    ''' cr_amount. Debits of 700 against credits of 1000 give -300, so dr_amount is 300 and
    ''' cr_amount is 0.
    ''' </summary>
    Public Function GetReceiptAndDisbursementForAudit(dt1 As Date, dt2 As Date) As DataTable
        ' The first half nets 10002001 per bank sub code and names each bank from vw_entities. The
        ' second nets every account. Its branches below and from 50000000 up are merged again by
        ' the outer GROUP BY. Leaving out 10001001 and 10002001 stops the bank from appearing
        ' twice.
        Dim str1 As String = "select * from((select main_code,main_name,a_code,sub_code,ent_name as acc_name,debit as dr_amount,credit as cr_amount from(select a_code,sub_code,sum(case when amount<0 then amount*-1 else 0 end) as debit,sum(case when amount>0 then 
amount else 0 end) as credit  from(
                    select dr_code as a_code ,dr_sub_code as sub_code,sum(amount) as amount from vw_trans
                    where t_date between '" & Format(dt1, "yyyy-MM-dd") & "' and '" & Format(dt2, "yyyy-MM-dd") & "'  and dr_code=10002001 and t_type not in(1000,10001,10000) group by dr_code,dr_sub_code
                    union all
                    select cr_code as a_code ,cr_sub_code as sub_code,sum(amount*-1) as amount from vw_trans
                    where t_date between '" & Format(dt1, "yyyy-MM-dd") & "' and '" & Format(dt2, "yyyy-MM-dd") & "'  and cr_code=10002001 and t_type not in(1000,10001,10000) group by cr_code,cr_sub_code)t 
                    group by a_code,sub_code)td1 inner join vw_entities ve on ve.ent_id=sub_code left join coa on coa.acc_code=td1.a_code )
union all
(select main_code,main_name,a_code,'0' as sub_code,acc_name,debit as dr_amount,credit as cr_amount from(select a_code,sum(case when amount<0 then amount*-1 else 0 end) as debit,sum(case when amount>0 then 
            amount else 0 end) as credit  from(select dr_code as a_code ,sum(amount) as amount from vw_trans
            where t_date between '" & Format(dt1, "yyyy-MM-dd") & "' and '" & Format(dt2, "yyyy-MM-dd") & "' 
            and dr_code<50000000 and t_type not in(1000,10000,10001)  group by dr_code
        union all
            select cr_code as a_code ,sum(amount*-1) as amount from vw_trans
            where t_date between '" & Format(dt1, "yyyy-MM-dd") & "' and '" & Format(dt2, "yyyy-MM-dd") & "' 
            and cr_code<50000000 and t_type not in(1000,10000,10001) group by cr_code
        union all
            select dr_code as a_code ,sum(amount) as amount from vw_trans
            where t_date between '" & Format(dt1, "yyyy-MM-dd") & "' and '" & Format(dt2, "yyyy-MM-dd") & "' 
            and dr_code>=50000000 and t_type not in(1000,10000,10001) group by dr_code
        union all
            select cr_code as a_code ,sum(amount*-1) as amount from vw_trans
            where t_date between '" & Format(dt1, "yyyy-MM-dd") & "' and '" & Format(dt2, "yyyy-MM-dd") & "' 
            and cr_code>=50000000 and t_type not in(1000,10000,10001) group by cr_code)t 
            group by a_code)td1 left join coa on coa.acc_code=td1.a_code where a_code not in(10001001,10002001)))ttt order by a_code"
        Return oDb.selectdata(str1)
    End Function
    ''' <summary>
    ''' Balances run from GetAccountStartDate to dt2. Principal on loan_code and interest on
    ''' interest_code are each netted per sub code and sub_id as debits minus credits.
    ''' </summary>
    Public Function GetLoanAndInterestDue(dt2 As Date, loan_code As Integer, interest_code As Integer) As DataTable
        Dim sdt As Date = GetAccountStartDate()
        ' The two sides are full joined, but loan and entity are joined on tt1's keys. A sub_id
        ' that has only interest rows therefore drops out. A row stays when either principal or
        ' interest is positive, and rows are ordered by member number.
        Dim str1 As String = "select loan_no,loan_id,amount as balance,memb_no,interest as interest_due,ent_name 
from(select a_code,sub_code,sub_id,sum(amount) as amount from
(select cr_code as a_code,cr_sub_code as sub_code,sub_id,amount*-1 as amount from vw_trans 
where cr_code=" & loan_code & " and t_date between '" & Ymd(sdt) & "' and '" & Ymd(dt2) & "'
union all
select dr_code as a_code,dr_sub_code as sub_code,sub_id,amount as amount from vw_trans where dr_code=" & loan_code & " and t_date
between '" & Ymd(sdt) & "' and '" & Ymd(dt2) & "') t1  group by a_code,sub_code,sub_id)tt1
full join
(select a_code,sub_id,sub_code,sum(interest) as interest from
(select cr_code as a_code,cr_sub_code as sub_code,sub_id,amount*-1 as interest from vw_trans where 
cr_code=" & interest_code & " and t_date between '" & Ymd(sdt) & "' and '" & Ymd(dt2) & "'
union all
select dr_code as a_code,dr_sub_code as sub_code,sub_id,amount as interest from vw_trans where 
dr_code=" & interest_code & " and t_date between '" & Ymd(sdt) & "' and '" & Ymd(dt2) & "') t2 
 group by a_code,sub_code,sub_id)tt2
on tt1.sub_code=tt2.sub_code and tt1.sub_id=tt2.sub_id inner join loan_application la on la.loan_id=tt1.sub_id inner join 
vw_entities ve on ve.ent_id=tt1.sub_code where  (amount>0 or interest>0) order by memb_no"
        Return oDb.selectdata(str1)
    End Function
    ''' <summary>
    ''' The base date is the latest t_type 1000 date on or before dt, or GetAccountStartDate when
    ''' there is none.
    ''' </summary>
    Public Function GetDetaildStockBalance(dt As Date) As DataTable
        Dim str1 As String = ""
        str1 = "select max(t_date) as t_date from stock_trans_details st inner join t_master t on t.t_id=st.t_id 
where t_status=11 and st.t_type=" & 1000 & " and t_date<='" & Format(dt, "yyyy-MM-dd") & "'"
        Dim dt1 As DataTable = oDb.selectdata(str1)
        Dim op_dt As Date
        If dt1.Rows.Count > 0 AndAlso Not IsDBNull(dt1(0)("t_date")) Then
            op_dt = dt1(0)("t_date")
        Else
            op_dt = GetAccountStartDate()
        End If
        ' When dt is the base date, the query lists the opening lots with value = quantity × rate.
        ' Otherwise it lists each lot's net quantity without a value column. The two branches
        ' return different columns, so callers have to handle both shapes.
        If Ymd(op_dt) = Ymd(dt) Then
            str1 = "select * from(
            select t1.stock_id ,t1.item_id ,qty_in as qty,exp_dt ,rate,qty_in*rate as value from
            (select stock_id ,item_id,sum(qty) as qty_in from stock_trans_details sd inner join t_master vt on vt.t_id=sd.t_id
            where sd.t_type in(" & 1000 & ") and t_status =11 and t_date = '" & Ymd(op_dt) & "' 
            group by stock_id ,item_id)t1 inner join 
            (select sm.* from stock_trans_master sm inner join vw_t_master vm on vm.t_id=sm.t_id) t2 
            on t1.stock_id=t2.stock_id and t1.item_id =t2.item_id )t5 
            left join (select si.* from stock_items si inner join vw_dm on vw_dm.dm_id=si.dm_id)t6 on t6.item_id =t5.item_id "
        Else
            ' Per stock_id and item, types 1000, 14, 54 and 75 count in and 18, 53, 72 and 73
            ' count out, from the base date to dt. In 50 and out 20 leaves 30. Lots with no
            ' outgoing rows use 0, lots netting to zero are dropped, and the rest are sorted by
            ' group and item.
            str1 = "select * from
                (select tt.stock_id,tt.item_id, sum(qty) as qty,rate from
            (select t1.stock_id,t1.item_id,(qty_in-case when qty_out is null then 0 else qty_out end) as qty  
            from(select stock_id ,item_id,sum(qty) as qty_in from stock_trans_details sd inner join t_master vt on vt.t_id=sd.t_id
            where sd.t_type in(" & 1000 & "," & 14 & "," & 54 & ",
            " & 75 & ") and t_status =11 and t_date between '" & Ymd(op_dt) & "' and '" & Ymd(dt) & "' 
            group by stock_id ,item_id) t1
            left join
            (select stock_id ,item_id,sum(case when qty is null then 0 else qty end) as qty_out from stock_trans_details sd 
            inner join t_master vt on vt.t_id=sd.t_id
            where sd.t_type in(" & 18 & "," & 53 & "," & 72 & "," & 73 & ") and t_status=11 and t_date between '" & Ymd(op_dt) & "' and '" & Ymd(dt) & "'
            group by stock_id ,item_id) t2 on t1.stock_id=t2.stock_id and t1.item_id=t2.item_id)tt inner join 
            stock_trans_master tm on tm.stock_id=tt.stock_id and tm.item_id=tt.item_id where qty<>0 
            group by tt.stock_id,tt.item_id,rate)tt1 
            inner join
            (select item_id,item_name,group_id  from stock_items si inner join dm on dm.dm_id=si.dm_id where dm_status=11)t3 
            on tt1.item_id=t3.item_id order by group_id,tt1.item_id "
        End If
        dt1 = oDb.selectdata(str1)
        Return dt1
    End Function

    ''' <summary>
    ''' Gives one row per lot in stock_trans_master with a valid t_master row, even lots with no
    ''' movement, since every figure comes from a left join and NULL is shown as 0.
    ''' </summary>
    Public Function GetConsolidatedStockTrans(dt1 As Date, dt2 As Date) As DataTable
        Dim op_dt As Date
        op_dt = GetAccountStartDate()
        ' Opening is the signed sum of all in and out types before dt1, plus any t_type 1000 entry
        ' on dt1 itself. Purchases of 100 and sales of 30 before dt1 give an opening of 70. The
        ' other seven columns each sum a single t_type within dt1 to dt2 inclusive.
        Dim str1 As String = ""

        ' The query is built for any From date; before it, the opening is the stock carried in.
        str1 = "select group_id,t.stock_id ,t.item_id ,item_name,t.rate ,case when opening is null then 0 else opening end as opening,
case when purchase is null then 0 else purchase end as purchase,
case when s_return is null then 0 else s_return end  as s_return,
case when excess is null then 0 else excess end as excess,
case when sales is null then 0 else sales end as sales,
case when p_return is null then 0 else p_return end as p_return,
case when deficit is null then 0 else deficit end as deficit,
case when expired is null then 0 else expired end as expired
from
(select sm.* from  stock_trans_master sm inner join vw_t_master vt on sm.t_id=vt.t_id )t
inner join (select item_id,item_name,group_id   from stock_items s inner join vw_dm on s.dm_id=vw_dm .dm_id )dm
on t.item_id =dm.item_id 
left join
(select stock_id,item_id,sum(case when st.t_type in (18,53,72,73) then -qty else qty end) as opening from stock_trans_details st inner join vw_t_master vt on st.t_id=vt.t_id  
where (st.t_type=" & 1000 & " and t_date='" & Ymd(dt1) & "') or (st.t_type in (1000,14,54,75,18,53,72,73) and t_date<'" & Ymd(dt1) & "') group by stock_id,item_id)t1
on t.stock_id=t1.stock_id and t.item_id =t1.item_id 
left join
(select stock_id,item_id,sum(qty) as purchase from stock_trans_details st inner join vw_t_master vt on st.t_id=vt.t_id  
where st.t_type=" & 14 & " and t_date between '" & Ymd(dt1) & "' and '" & Ymd(dt2) & "' group by stock_id,item_id)t2
on t.stock_id=t2.stock_id and t.item_id =t2.item_id 
left join
(select stock_id,item_id,sum(qty) as s_return from stock_trans_details st inner join vw_t_master vt on st.t_id=vt.t_id  
where st.t_type= " & 54 & "  and t_date between '" & Ymd(dt1) & "' and '" & Ymd(dt2) & "' group by stock_id,item_id)t3
on t.stock_id=t3.stock_id and t.item_id =t3.item_id 
left join
(select stock_id,item_id,sum(qty) as excess from stock_trans_details st inner join vw_t_master vt on st.t_id=vt.t_id  
where st.t_type=" & 75 & " and t_date between '" & Ymd(dt1) & "' and '" & Ymd(dt2) & "' group by stock_id,item_id)t4
on t.stock_id=t4.stock_id and t.item_id=t4.item_id 
left join
(select stock_id,item_id,sum(qty) as sales from stock_trans_details st inner join vw_t_master vt on st.t_id=vt.t_id  
where st.t_type=" & 18 & " and t_date between '" & Ymd(dt1) & "' and '" & Ymd(dt2) & "' group by stock_id,item_id)t5
on t.stock_id =t5.stock_id and t.item_id =t5.item_id 
left join
(select stock_id,item_id,sum(qty) as p_return from stock_trans_details st inner join vw_t_master vt on st.t_id=vt.t_id  
where st.t_type=" & 53 & " and t_date between '" & Ymd(dt1) & "' and '" & Ymd(dt2) & "' group by stock_id,item_id)t6
on t.stock_id =t6.stock_id and t.item_id =t6.item_id 
left join
(select stock_id,item_id,sum(qty) as deficit from stock_trans_details st inner join vw_t_master vt on st.t_id=vt.t_id  
where st.t_type=" & 72 & " and t_date between '" & Ymd(dt1) & "' and '" & Ymd(dt2) & "' group by stock_id,item_id)t7
on t.stock_id =t7.stock_id  and t.item_id =t7.item_id 
left join
(select stock_id,item_id,sum(qty) as expired from stock_trans_details st inner join vw_t_master vt on st.t_id=vt.t_id  
where st.t_type=" & 73 & " and t_date between '" & Ymd(dt1) & "' and '" & Ymd(dt2) & "' group by stock_id,item_id)t8
on t.stock_id =t8.stock_id  and t.item_id =t8.item_id 
order by group_id ,item_id"
        Return oDb.selectdata(str1)
    End Function
    Public Function GetLiveShareHolders(dt1 As Date, Optional con As String = "") As DataTable
        Dim sdt As Date = GetAccountStartDate()
        ' Each member's share value is credits to 40001002 minus debits, from the account start
        ' date to dt1, and only positive totals are kept. con goes between share_value>0 and ORDER
        ' BY, so it must start with " and".
        Dim str1 As String = "select memb_id,sub_code,vm.memb_name as ent_name,share_value,vm.memb_no from(select sub_code,sum(amount) as share_value from
(select dr_sub_code as sub_code,amount*-1 as amount from vw_trans where dr_code=40001002 and t_date between '" & Ymd(sdt) & "' and '" & Ymd(dt1) & "'
union all
select cr_sub_code as sub_code,amount as amount from vw_trans where cr_code=40001002 and t_date between '" & Ymd(sdt) & "' and '" & Ymd(dt1) & "') t1 group by sub_code)t2 
 inner join vw_members vm on vm.ent_id=sub_code
where share_value>0 " & con & " order by memb_no"
        Return oDb.selectdata(str1)
    End Function
    Public Function GetRBSBalance(dt1 As Date) As DataTable
        Dim sdt As Date = GetAccountStartDate()
        ' Balance is credits minus debits on 41001004 per member and sub_id, and interest_due nets
        ' 42001004 the same way. Because of the full join, a balance row with no interest rows has
        ' a NULL interest_due. The tt1.amount>0 filter keeps only positive balances.
        Dim str1 As String = "select amount as balance,interest as interest_due,tt1.sub_code,memb_name,memb_no
from(select a_code,sub_code,sub_id,sum(amount) as amount from
(select cr_code as a_code,cr_sub_code as sub_code,sub_id,amount as amount from vw_trans 
where cr_code=41001004 and t_date between '" & Ymd(sdt) & "' and '" & Ymd(dt1) & "'
union all
select dr_code as a_code,dr_sub_code as sub_code,sub_id,amount*-1 as amount from vw_trans where dr_code=41001004 and t_date
between '" & Ymd(sdt) & "' and '" & Ymd(dt1) & "') t1  group by a_code,sub_code,sub_id)tt1
full join
(select a_code,sub_id,sub_code,sum(interest) as interest from
(select cr_code as a_code,cr_sub_code as sub_code,sub_id,amount as interest from vw_trans where 
cr_code=42001004 and t_date between '" & Ymd(sdt) & "' and '" & Ymd(dt1) & "'
union all
select dr_code as a_code,dr_sub_code as sub_code,sub_id,amount*-1 as interest from vw_trans where 
dr_code=42001004 and t_date between '" & Ymd(sdt) & "' and '" & Ymd(dt1) & "') t2 
 group by a_code,sub_code,sub_id)tt2
on tt1.sub_code=tt2.sub_code and tt1.sub_id=tt2.sub_id inner join vw_members ve on tt1.sub_code=memb_id where tt1.amount>0"
        Return oDb.selectdata(str1)
    End Function
    Public Function GetFDReceievedBalance(dt1 As Date) As DataTable
        Dim sdt As Date = GetAccountStartDate()
        ' Principal is the credit total to 41001001 per member and deposit. interest_due is the
        ' credit total to 42001001. The filter on t2.amt2 being NULL keeps only deposits with no
        ' debit to the principal account in the range, so paid is always 0 in the output. Rows
        ' link to fd_receives through ent_id and dep_id.
        Dim str1 As String = "select t5.fd_acc_no , memb_no,memb_name,t1.cr_sub_code,t1.amt1 as principal,case 
when t2.amt2 is null then 0 else t2.amt2 end as paid,
case when t3.amt1 is null then 0 else t3.amt1 end as interest_due from
(select cr_sub_code,sub_id,sum(amount) as amt1 from vw_trans  where cr_code=41001001 and t_date between '" & Ymd(sdt) & "' and '" & Ymd(dt1) & "'
group by cr_sub_code,sub_id)t1
left join
(select dr_sub_code,sub_id,sum(amount) as amt2 from vw_trans  where dr_code=41001001 and t_date between '" & Ymd(sdt) & "' and '" & Ymd(dt1) & "'
group by dr_sub_code,sub_id)t2
on t1.cr_sub_code=t2.dr_sub_code  and t1.sub_id=t2.sub_id 
left join
(select cr_sub_code,sub_id,sum(amount) as amt1 from vw_trans  where cr_code=42001001 and t_date between '" & Ymd(sdt) & "' and '" & Ymd(dt1) & "'
group by cr_sub_code,sub_id)t3
on t1.cr_sub_code=t3.cr_sub_code  and t1.sub_id=t3.sub_id
left join
(select dr_sub_code,sub_id,sum(amount) as amt2 from vw_trans  where dr_code=42001001 and t_date between '" & Ymd(sdt) & "' and '" & Ymd(dt1) & "'
group by dr_sub_code,sub_id)t4
on t1.cr_sub_code=t4.dr_sub_code and t1.sub_id=t4.sub_id 
 inner join vw_members on vw_members .memb_id =t1.cr_sub_code inner join(select fr.* from fd_receives fr 
inner join vw_t_master  vt on vt.t_id=fr.t_id )t5
 on t1.cr_sub_code =t5.ent_id and t1.sub_id=t5.dep_id where t2.amt2 is null  order by memb_no "
        Return oDb.selectdata(str1)
    End Function

    ''' <summary>
    ''' Same shape as GetFDReceievedBalance, using 41001002 and 42001002 and rd_receives for the
    ''' account number, with dep_id matched to sub_id.
    ''' </summary>
    Public Function GetRDBalance(dt1 As Date) As DataTable
        Dim sdt As Date = GetAccountStartDate()
        Dim str1 As String = "select t5.rd_acc_no , memb_no,memb_name,t1.cr_sub_code,t1.amt1 as principal,
case when t2.amt2 is null then 0 else t2.amt2 end as paid,
case when t3.amt1 is null then 0 else t3.amt1 end as interest_due from
(select cr_sub_code,sub_id,sum(amount) as amt1 from vw_trans  where cr_code=41001002 and t_date between '" & Ymd(sdt) & "' and '" & Ymd(dt1) & "' 
group by cr_sub_code,sub_id)t1
left join
(select dr_sub_code,sub_id,sum(amount) as amt2 from vw_trans  where dr_code=41001002 and t_date between '" & Ymd(sdt) & "' and '" & Ymd(dt1) & "'
group by dr_sub_code,sub_id)t2
on t1.cr_sub_code=t2.dr_sub_code  and t1.sub_id=t2.sub_id 
left join
(select cr_sub_code,sub_id,sum(amount) as amt1 from vw_trans  where cr_code=42001002 and t_date between '" & Ymd(sdt) & "' and '" & Ymd(dt1) & "'
group by cr_sub_code,sub_id)t3
on t1.cr_sub_code=t3.cr_sub_code  and t1.sub_id=t3.sub_id
left join
(select dr_sub_code,sub_id,sum(amount) as amt2 from vw_trans  where dr_code=42001002 and t_date between '" & Ymd(sdt) & "' and '" & Ymd(dt1) & "'
group by dr_sub_code,sub_id)t4
on t1.cr_sub_code=t4.dr_sub_code and t1.sub_id=t4.sub_id 
 inner join vw_members on vw_members .memb_id =t1.cr_sub_code inner join(select fr.* from rd_receives fr inner join vw_t_master  vt on vt.t_id=fr.t_id )t5
 on t1.cr_sub_code =t5.ent_id and t1.sub_id=t5.dep_id where t2.amt2 is null  order by memb_no "
        Return oDb.selectdata(str1)
    End Function
    Public Function GetBankFDBalance(dt1 As Date) As DataTable
        Dim sdt As Date = GetAccountStartDate()
        ' Mirrors the deposit balances from the bank side. Principal is debits to 10002003 and
        ' interest_due is debits to 22003003. The row links to bank_fd through bank_id and fd_id.
        ' Only FDs with no credit to 10002003 in the range are kept.
        Dim str1 As String = "select t5.ac_no  , ent_id,ent_name,t1.dr_sub_code,t1.amt1 as principal,
case when t2.amt2 is null then 0 else t2.amt2 end as paid,
case when t3.amt1 is null then 0 else t3.amt1 end as interest_due from
(select dr_sub_code,sub_id,sum(amount) as amt1 from vw_trans  where dr_code=10002003 and t_date between '" & Ymd(sdt) & "' and '" & Ymd(dt1) & "' 
group by dr_sub_code,sub_id)t1
left join
(select cr_sub_code,sub_id,sum(amount) as amt2 from vw_trans  where cr_code=10002003 and t_date between '" & Ymd(sdt) & "' and '" & Ymd(dt1) & "'
group by cr_sub_code,sub_id)t2
on t1.dr_sub_code=t2.cr_sub_code  and t1.sub_id=t2.sub_id 
left join
(select dr_sub_code,sub_id,sum(amount) as amt1 from vw_trans  where dr_code=22003003 and t_date between '" & Ymd(sdt) & "' and '" & Ymd(dt1) & "'
group by dr_sub_code,sub_id)t3
on t1.dr_sub_code=t3.dr_sub_code  and t1.sub_id=t3.sub_id
left join
(select cr_sub_code,sub_id,sum(amount) as amt2 from vw_trans  where cr_code=22003003 and t_date between '" & Ymd(sdt) & "' and '" & Ymd(dt1) & "'
group by cr_sub_code,sub_id)t4
on t1.dr_sub_code=t4.cr_sub_code and t1.sub_id=t4.sub_id 
 inner join vw_entities  on vw_entities  .ent_id  =t1.dr_sub_code inner join(select fr.* from bank_fd  fr inner join vw_t_master  vt on vt.t_id=fr.t_id )t5
 on t1.dr_sub_code =t5.bank_id  and t1.sub_id=t5.fd_id  where t2.amt2 is null"
        Return oDb.selectdata(str1)
    End Function
    ''' <summary>
    ''' Per member, the receivable is debits to 21001000 minus credits from the account start date
    ''' to dt1. Only positive balances are returned.
    ''' </summary>
    Public Function SalesReceivablesDetails(dt1 As Date) As DataTable
        Dim sdt As Date = GetAccountStartDate()
        Dim str1 As String = "select sub_code,memb_no,memb_name,amount from
(select a_code,sub_code,sub_id,sum(amount) as amount from
(select cr_code as a_code,cr_sub_code as sub_code,sub_id,amount*-1 as amount from vw_trans 
where cr_code=21001000 and t_date between '" & Ymd(sdt) & "' and '" & Ymd(dt1) & "'
union all
select dr_code as a_code,dr_sub_code as sub_code,sub_id,amount as amount from vw_trans where dr_code=21001000 and t_date
between '" & Ymd(sdt) & "' and '" & Ymd(dt1) & "') t1  group by a_code,sub_code,sub_id)t1 inner join vw_members vm on vm.memb_id=sub_code
where amount>0"
        Return oDb.selectdata(str1)
    End Function
    ''' <summary>
    ''' The function is declared without As, so callers get an Object that holds the DataTable.
    ''' bank_a_code is a_code + 30000000, so an a_code of 20001001 reads commissions from 50001001.
    ''' </summary>
    Public Function GDAbstract(dt As Date, a_code As Integer)
        Dim bank_a_code As Integer = a_code + 30000000
        ' Up to dt, receipt per member and sub_id is credits to a_code from cash or bank codes,
        ' minus debits to a_code with t_type 64. The UNION keeps the name receipt. Payment is
        ' debits to a_code against cash or bank with t_type other than 64, and commission is
        ' credits to bank_a_code. Members are joined on tt1, so pairs with only payment or
        ' commission rows drop out.
        Dim str1 As String = "select tt1.sub_code,tt1.sub_id,receipt,memb_no,memb_name, case when payment is null then 0 else payment end as payment, case when commission is null then 0 else commission end as commission from(
select  sub_code,sub_id,sum(receipt) as receipt from
(select cr_sub_code as sub_code,sub_id,sum(amount) as receipt from vw_trans  where cr_code=" & a_code & " and dr_code in(10001001,10002001) and t_date<='" & Ymd(dt) & "' group by cr_sub_code,sub_id
union all
select dr_sub_code as sub_code,sub_id,sum(amount*-1) as payment from vw_trans  where dr_code=" & a_code & "  and t_type=64 and t_date<='" & Ymd(dt) & "' group by dr_sub_code,sub_id)t1
group by sub_code,sub_id)tt1
full join
(select dr_sub_code as sub_code,sub_id,sum(amount) as payment from vw_trans  where dr_code=" & a_code & " and cr_code in(10001001,10002001) and t_type<>64 and t_date<='" & Ymd(dt) & "' group by dr_sub_code,sub_id)tt2
on tt1.sub_id=tt2.sub_id and tt1.sub_code=tt2.sub_code
full join
(select cr_sub_code as sub_code,sub_id,sum(amount) as commission from vw_trans  where cr_code=" & bank_a_code & "  and t_type<>64 and t_date<='" & Ymd(dt) & "' group by cr_sub_code,sub_id)tt3
on tt1.sub_code=tt3.sub_code and tt1.sub_id=tt3.sub_id inner join vw_members vm on vm.memb_id =tt1.sub_code"
        Return oDb.selectdata(str1)
    End Function

End Class
