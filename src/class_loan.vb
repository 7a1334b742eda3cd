''' <summary>
''' Manages loans from setup to repayment: loan types with their ledger accounts, member
''' applications and approval, recording loans that already exist, and building repayment schedules,
''' plus the lookup queries behind those screens. The write methods share one pattern: open a
''' transaction on oDb, call DmSave first so the inherited dm_id is set, and treat old_dm_id below 1
''' as a new record and above 1 as an edit. Field values are read straight from the open forms.
''' Every failed step rolls back and returns False, "0" or 0. SaveExistingLoan runs a whole chain:
''' opening-balance transaction, application row, guarantors, first payment row, then
''' Loan_repayment_schedule.
''' </summary>
Public Class class_loan
    Inherits class_dm

    ''' <summary>
    ''' Runs as one transaction: DmSave, then for a new type the next type_id and fresh accounts,
    ''' then one loan_setup row. When editing, the type id and account code already shown on the
    ''' form are kept.
    ''' </summary>
    Public Function LoanSetupSave() As Boolean
        oDb.transbegin()
        Dim a As String
        If DmSave() = False Then
            oDb.transrollback()
            Return 0
        End If
        ' Val gives 0 for empty or non-numeric text. These form values only matter when editing,
        ' because a new setup overwrites both below.
        Dim atdid As Double = Val(frm_loansettup.txt_typeid.Text)
        Dim acc_code As Double = Val(frm_loansettup.txt_acc_code.Text)
        If old_dm_id < 1 Then
            ' coalesce starts numbering at 1 on an empty table; otherwise a max type_id of 4 gives
            ' 5.
            Dim a1 As String = "select coalesce(max(type_id)+1,1) as typeid from loan_setup"
            atdid = oDb.selectdata(a1)(0)("typeid")
            ' The code AddLoanCoa returns becomes the setup's acc_code, the key the other queries
            ' join on. A 0 means one of its three account creations failed.
            acc_code = AddLoanCoa(loanType)
            If acc_code = 0 Then
                oDb.transrollback()
                Return False
            End If
        End If
        ' The date is formatted as yyyy-MM-dd so the database reads it the same whatever the
        ' machine's culture. Text values are wrapped in quotes and numbers are concatenated as
        ' they are.
        a = "insert into loan_setup (dm_id,type_id,eff_date,loan_type,recov_mode,max_no_install," &
            "rate_intrest_annum,  penalty_intrst,emi_due_date,acc_code,share_ratio,loan_code)" &
            "values(" & dm_id & "," & atdid & "," &
            "
            '" & Format(loan_date, "yyyy-MM-dd") &
            "','" & loanType & "', '" & loan_rec_mode & "'," &
            maxNoInstall & "," & intrstRate & "," & penaltyIntrst & "," & emi_due_dt & ", " &
             acc_code & "," & Val(frm_loansettup.txt_share_ratio.Text) & ",'" & loan_code & "')"
        ' Any negative result from execqry counts as failure, here and in every write below.
        If oDb.execqry(a) < 0 Then
            oDb.transrollback()
            Return False
        End If

        oDb.transcommit()
        Return True

    End Function
    ''' <summary>
    ''' The condition is appended right after the dm_status filter, so it must begin with a
    ''' connector, as in " and ls.type_id=3".
    ''' </summary>
    Public Function GetLoansetup(Optional condition As String = "") As DataTable
        Dim a As String
        a = "Select * from loan_setup ls inner join dm On dm.dm_id =ls.dm_id where dm_status=11" & condition

        Return oDb.selectdata(a)

    End Function
    ''' <summary>
    ''' Joins the setup for acc_code to the employee's Active applications and their payments. It
    ''' keeps only the rows at the latest pay_dt among payments whose t_master row has t_status 11.
    ''' A positive loan_no narrows the result to that one loan.
    ''' </summary>
    Public Function GetMemberLoanSetup(emp_code As Integer, acc_code As Integer, Optional loan_no As Integer = 0) As DataTable
        Dim a As String
        Dim loan_id As Integer = 0
        If loan_no > 0 Then

            a = "select * from loan_application la inner join dm on dm.dm_id=la.dm_id where dm_status=11 and loan_no=" & loan_no
            Dim sql As DataTable = oDb.selectdata(a)
            ' An unknown loan number, or one with a null loan_id, shows a message and returns
            ' Nothing instead of a table, so callers must check for Nothing.
            If sql.Rows.Count > 0 AndAlso Not IsDBNull(sql(0)("loan_id")) Then
                loan_id = sql(0)("loan_id")
            Else
                MsgBox("Loan number error")
                Return Nothing
            End If
        End If
        a = ""
        ' loan_id is still 0 only when no loan_no was given, so this is the query for the whole
        ' account.
        If loan_id = 0 Then
            a = "Select * from loan_setup ls inner join dm On dm.dm_id =ls.dm_id inner join 
            (select la.*,lp.pay_dt from loan_application la inner join dm on dm.dm_id=la.dm_id
inner join loan_payment lp on lp.loan_id=la.loan_id 
                where dm.dm_status = 11 And la.status ='Active' and la.emp_code =" & emp_code & ") t1 on t1.acc_code =ls.acc_code 
                where dm_status=11 And ls.acc_code=" & acc_code & " and Pay_dt =(select max(pay_dt) from loan_payment l inner join  t_master t on t.t_id=l.t_id
				where t_status=11 and l.emp_code=" & emp_code & " and l.loan_acc=" & acc_code & ")"
        Else
            ' Adds loan_id to the max(pay_dt) subquery and loan_no to the outer filter. This way
            ' two loans of one employee on the same account do not share a latest date.
            a = "Select * from loan_setup ls inner join dm On dm.dm_id =ls.dm_id inner join 
            (select la.*,lp.pay_dt from loan_application la inner join dm on dm.dm_id=la.dm_id
inner join loan_payment lp on lp.loan_id=la.loan_id 
                where dm.dm_status = 11 And la.status ='Active' and la.emp_code =" & emp_code &
                ") t1 on t1.acc_code =ls.acc_code 
                where dm_status=11 And ls.acc_code=" & acc_code & " and Pay_dt =(select max(pay_dt) from loan_payment l inner join  t_master t on t.t_id=l.t_id
				where t_status=11 and l.emp_code=" & emp_code & " and l.loan_acc=" & acc_code & " and loan_id=" & loan_id & ") 
            and loan_no=" & loan_no
        End If
        Return oDb.selectdata(a)

    End Function
    ''' <summary>
    ''' Same result as the loan-specific branch of GetMemberLoanSetup, but the caller passes loan_id
    ''' directly instead of having it looked up from a loan number.
    ''' </summary>
    Public Function GetMemberLoanSetup_New(emp_code As Integer, acc_code As Integer, loan_id As Integer, Optional loan_no As Integer = 0) As DataTable
        Dim a As String

        a = "Select * from loan_setup ls inner join dm On dm.dm_id =ls.dm_id inner join 
            (select la.*,lp.pay_dt from loan_application la inner join dm on dm.dm_id=la.dm_id
inner join loan_payment lp on lp.loan_id=la.loan_id 
                where dm.dm_status = 11 And la.status ='Active' and la.emp_code =" & emp_code &
                            ") t1 on t1.acc_code =ls.acc_code 
                where dm_status=11 And ls.acc_code=" & acc_code & " and Pay_dt =(select max(pay_dt) from loan_payment l inner join 
                t_master t on t.t_id=l.t_id
				where t_status=11 and l.emp_code=" & emp_code & " and l.loan_acc=" & acc_code & " and loan_id=" & loan_id & ") "

        Return oDb.selectdata(a)

    End Function
    ''' <summary>
    ''' Creates three accounts named after the loan type, each under its own parent and main
    ''' heading. Only the first account's code is returned; 0 means any of the three failed, and
    ''' LoanSetupSave then rolls back.
    ''' </summary>
    Public Function AddLoanCoa(coa_name As String) As Long
        Dim c As New class_coa
        c.parent_code = 11
        c.main_code = 11001
        c.main_name = "Loans"
        c.acc_name = "Loans - " & coa_name
        ' The same class_coa object is reused; each group of property sets replaces the previous
        ' one before the next AddCoa call.
        Dim acc_code As Long = c.AddCoa(1, 0, 1)
        If acc_code = 0 Then
            Return 0
        End If

        c.parent_code = 61
        c.main_code = 61001
        c.main_name = "Loan Interest"
        c.acc_name = "Loans Interest " & coa_name
        Dim ans As Long = c.AddCoa(1, 0, 1)
        If ans = 0 Then
            Return ans
        End If

        c.parent_code = 21
        c.main_code = 21001
        c.main_name = "Interest Receivable"
        c.acc_name = "Interest Receivable " & coa_name
        ans = c.AddCoa(1, 0, 1)
        If ans = 0 Then
            Return ans
        End If
        ' The interest and receivable codes are not returned; callers only get the loans account.
        Return acc_code
    End Function

    ''' <summary>
    ''' These properties only wrap the private fields declared below. Some have different names
    ''' (dueDtEmi stores emi_due_dt, loanRecType stores loan_rec_mode), and LoanSetupSave reads the
    ''' fields directly.
    ''' </summary>
    Public Property loan_code As String
        Get
            Return loan_code_1
        End Get
        Set(value As String)
            loan_code_1 = value
        End Set
    End Property
    Public Property ent_id As String
        Get
            Return ent_id_1
        End Get
        Set(value As String)
            ent_id_1 = value
        End Set
    End Property
    Public Property emp_code As Integer
        Get
            Return emp_code_1
        End Get
        Set(value As Integer)
            emp_code_1 = value
        End Set
    End Property
    Public Property loan_date As Date
        Get
            Return loan_date_1
        End Get
        Set(value As Date)
            loan_date_1 = value
        End Set
    End Property
    Public Property intrstRate As Double
        Get
            Return intrst_rate
        End Get
        Set(value As Double)
            intrst_rate = value
        End Set
    End Property
    Public Property penaltyIntrst As Double
        Get
            Return penalty_intrst
        End Get
        Set(value As Double)
            penalty_intrst = value
        End Set
    End Property
    Public Property dueDtEmi As Integer
        Get
            Return emi_due_dt
        End Get
        Set(value As Integer)
            emi_due_dt = value
        End Set
    End Property
    Public Property loanRecType As String
        Get
            Return loan_rec_mode
        End Get
        Set(value As String)
            loan_rec_mode = value
        End Set
    End Property
    Public Property maxNoInstall As Integer
        Get
            Return max_no_install
        End Get
        Set(value As Integer)
            max_no_install = value
        End Set
    End Property
    Public Property loanType As String
        Get
            Return loan_type
        End Get
        Set(value As String)
            loan_type = value
        End Set
    End Property
    Dim loan_type As String
    Dim loan_rec_mode As String
    Dim max_no_install As String
    Dim intrst_rate As Double
    Dim penalty_intrst As Double
    Dim emi_due_dt As Integer
    Dim loan_date_1 As Date
    Dim emp_code_1 As Integer
    Dim ent_id_1 As String
    Dim loan_code_1 As String
    ''' <summary>
    ''' The condition is appended right after the table name, so it has to start with " where".
    ''' </summary>
    Function GetMonths(Optional condition As String = "") As DataTable
        Dim a As String
        a = "select * from cal_month" & condition
        Return oDb.selectdata(a)
    End Function

    ''' <summary>
    ''' Adds up loan_amount over the employee's applications that the given member guarantees. The
    ''' dm join here goes through the guarantor's dm_id.
    ''' </summary>
    Function GetTotLoanamount(emp_code, guar_no) As Double
        Dim a = "select sum(loan_amount) as tot_amnt from loan_application la inner join loan_guarantor lg on lg.loan_id=la.loan_id inner join dm on dm.dm_id=lg.dm_id where  dm_status=11 and la .emp_code = " & emp_code & "   " &
"and  lg.guar_memb_no = " & guar_no & " "
        Dim tab As DataTable = oDb.selectdata(a)
        ' Because the total is held in an Integer, a sum of 1500.75 is returned as 1501.
        Dim tot_amnt As Integer = 0
        ' A SUM over no matching rows still yields one row with a null value, so the IsDBNull
        ' branch is the usual empty case.
        If tab.Rows.Count > 0 Then
            If Not IsDBNull(tab(0)("tot_amnt")) Then
                tot_amnt = tab(0)("tot_amnt")
            Else
                tot_amnt = 0
            End If
        Else
            tot_amnt = 0
        End If
        Return tot_amnt
    End Function
    ''' <summary>
    ''' con goes between the dm_status filter and the ORDER BY, so it must begin with " and". Rows
    ''' come back in cal_month id order.
    ''' </summary>
    Function GetBorrowrSalary(Optional con As String = "") As DataTable
        Dim a As String
        a = "select * from loan_salary_details lsd inner join cal_month cm on cm.id =lsd.month  inner join dm on dm.dm_id=lsd.dm_id where dm_status=11 " & con & " order by id "
        Return oDb.selectdata(a)

    End Function
    ''' <summary>
    ''' Returns "0" when the type has no setup row with dm_status 11. Otherwise it returns one more
    ''' than the highest loan_no of that type, starting at 1. The max is taken across applications
    ''' of every dm_status.
    ''' </summary>
    Function CreateNewLoanNo(loan_type_id As Integer, yr As String) As String
        Dim a As String
        a = "select * from loan_setup l inner join dm on dm.dm_id=l.dm_id where dm_status =11 and type_id=" & loan_type_id
        If oDb.selectdata(a).Rows.Count = 0 Then
            Return "0"
        End If
        a = "select coalesce(max(loan_no)+1,1) as loan_no from loan_application 
                 inner join dm on dm.dm_id=loan_application.dm_id 
                where  loan_type_id =" & loan_type_id
        Return oDb.selectdata(a)(0)("loan_no")
    End Function
    Function SaveLoanApplication(ent_id, emp_code, dt) As Boolean
        oDb.transbegin()
        Dim a As String
        If DmSave() = False Then
            oDb.transrollback()
            Return 0
        End If
        Dim loan_id As String = ""
        If old_dm_id > 1 Then
            Dim sqla As String = "select loan_id from loan_application where dm_id=" & old_dm_id
            Dim tb As DataTable = oDb.selectdata(sqla)
            If tb.Rows.Count > 0 Then
                loan_id = tb(0)("loan_id")
            End If
        End If
        If old_dm_id < 1 Then
            ' New applications are numbered from 1001 upward. This keeps them apart from loans
            ' recorded by SaveExistingLoan, which are numbered below 1000. A max of 1004 gives
            ' 1005; with none yet the first is 1001.
            Dim a1 As String = "select coalesce (max(loan_id)+1,1001) as loanid from loan_application where loan_id >1000"
            loan_id = oDb.selectdata(a1)(0)("loanid")
        End If

        Dim appli_amount As String = frm_loanapplication.txt_apply_amnt.Text
        Dim loan_type = frm_loanapplication.cmb_loantype.SelectedValue
        Dim description = frm_loanapplication.txt_desc.Text
        Dim period = frm_loanapplication.txt_loan_period.Text
        Dim intrst = frm_loanapplication.txt_interst.Text
        Dim emi = frm_loanapplication.txt_emi.Text
        Dim month1 = frm_loanapplication.cmb_month1.SelectedValue
        Dim month2 = frm_loanapplication.cmb_month2.SelectedValue
        Dim month3 = frm_loanapplication.cmb_month3.SelectedValue
        Dim sal1 = frm_loanapplication.txt_sal1.Text
        Dim sal2 = frm_loanapplication.txt_sal2.Text
        Dim sal3 = frm_loanapplication.txt_sal3.Text
        Dim guarntr1 = frm_loanapplication.txt_guarantor1.Text
        Dim guarntr2 = frm_loanapplication.txt_guarantor2.Text
        Dim guar_no1 = frm_loanapplication.txt_guar_no1.Text
        Dim guar_no2 = frm_loanapplication.txt_guar_no2.Text
        Dim memb_code = frm_loanapplication.txt_memb_code.Text
        Dim acc_code = frm_loanapplication.txt_acc_code.Text

        ' The application is stored with loan_no 0; LoanApproval writes the real number later.
        Dim loan_no As Integer = 0
        a = "insert into loan_application(dm_id,ent_id,emp_code,memb_no,loan_type_id,loan_no,loan_id,apply_dt," &
                    "loan_amount,acc_code, loan_interest,loan_desc,loan_emi,loan_period)values(" &
                   "@p0,@p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9,@p10,@p11,@p12,@p13)"
        ' The arguments fill @p0 to @p13 in order, so they must follow the column list exactly.
        If oDb.execqry(a, dm_id, ent_id, emp_code, memb_code, loan_type, loan_no, loan_id, Format(dt, "yyyy-MM-dd"), appli_amount, acc_code,
                       intrst, description, emi, period) < 0 Then
            oDb.transrollback()
            Return 0
        End If
        Dim sqlscheduule As String
        ' sl_no 1, 2 and 3 link each salary to its matching month selection on the form.
        sqlscheduule = "insert into loan_salary_details(dm_id,loan_id,sl_no,month,salary)values(@p0,@p1,1,@p2,@p3)"
        If oDb.execqry(sqlscheduule, dm_id, loan_id, month1, sal1) < 0 Then
            oDb.transrollback()
            Return 0
        End If

        sqlscheduule = "insert into loan_salary_details(dm_id,loan_id,sl_no,month,salary)values(@p0,@p1,2,@p2,@p3)"
        If oDb.execqry(sqlscheduule, dm_id, loan_id, month2, sal2) < 0 Then
            oDb.transrollback()
            Return 0
        End If

        sqlscheduule = "insert into loan_salary_details(dm_id,loan_id,sl_no,month,salary)values(@p0,@p1,3,@p2,@p3)"
        If oDb.execqry(sqlscheduule, dm_id, loan_id, month3, sal3) < 0 Then
            oDb.transrollback()
            Return 0
        End If

        ' A guarantor row is written only when a name is filled in. The sl_no follows the slot, so
        ' a second guarantor entered alone is still number 2.
        If guarntr1 <> "" Then
            sqlscheduule = "insert into loan_guarantor(dm_id,loan_id,sl_No,gurantor,guar_memb_no)values(@p0,@p1,1,@p2,@p3)"
            If oDb.execqry(sqlscheduule, dm_id, loan_id, guarntr1, guar_no1) < 0 Then
                oDb.transrollback()
                Return 0
            End If
        End If
        If guarntr2 <> "" Then
            sqlscheduule = "insert into loan_guarantor(dm_id,loan_id,sl_No,gurantor,guar_memb_no)values(@p0,@p1,2,@p2,@p3)"
            If oDb.execqry(sqlscheduule, dm_id, loan_id, guarntr2, guar_no2) < 0 Then
                oDb.transrollback()
                Return 0
            End If
        End If

        oDb.transcommit()
        Return True
    End Function

    ''' <summary>
    ''' Guarantors and salary details are left-joined, so one application can come back as several
    ''' rows, up to 2 × 3 = 6. con is appended at the end and must begin with " and".
    ''' </summary>
    Function GetLoanApplication(Optional con As String = "") As DataTable
        Dim a As String
        a = "select * from loan_application la left join loan_guarantor lg on lg.dm_id =la.dm_id " &
            "left join loan_salary_details lsd on lsd.loan_id =la.loan_id inner join loan_setup ls on ls.acc_code =la.acc_code " &
            "inner join (select e.* from entities e inner join dm on dm.dm_id=e.dm_id where dm_status =11)t1 on t1.ent_id=la.ent_id " &
            "inner join  memb_profile mp on mp.emp_code =la.emp_code inner join dm on dm.dm_id=la.dm_id where dm_status=11" & con
        Dim tb As DataTable = oDb.selectdata(a)
        Return tb

    End Function

    ''' <summary>
    ''' DmSave creates the approval's own dm record, and its dm_id is stored as approv_id on the
    ''' application found by dmid. On success it returns Action. On failure Return 0 turns into the
    ''' string "0".
    ''' </summary>
    Function LoanApproval(dmid, loan_type_id, Action, yr) As String
        oDb.transbegin()
        Dim a As String
        If DmSave() = False Then
            oDb.transrollback()
            Return 0
        End If
        ' When the type has no setup row, CreateNewLoanNo gives "0", and that value is written as
        ' loan_no.
        Dim loan_no As String = CreateNewLoanNo(loan_type_id, yr)
        a = "update  loan_application set loan_no='" & loan_no & "',approv_id =" & dm_id & ",action='" & Action & "', " &
            " status='Payment Pending',resolution_no=@p0 where dm_id= " & dmid
        If oDb.execqry(a, frm_loanApproval.txt_desc.Text) < 0 Then
            oDb.transrollback()
            Return 0
        End If
        oDb.transcommit()
        Return Action

    End Function

    ''' <summary>
    ''' Records a loan that began before it was entered here. In one transaction it checks for
    ''' duplicates, calls DmSave, picks a loan_id, posts the opening balance, inserts the
    ''' application as Paid and Active, adds guarantors and a first payment row, then builds the
    ''' repayment schedule.
    ''' </summary>
    Function SaveExistingLoan() As Boolean
        oDb.transbegin()

        Dim description As String = ""
        Dim loan_id As String = ""

        Dim amount As String = frm_existing_loan.txt_loan_amnt.Text
        Dim period As String = frm_existing_loan.txt_period.Text
        Dim intrst As String = frm_existing_loan.txt_intrst_rt.Text
        Dim emi As String = frm_existing_loan.txt_emi.Text
        Dim guarntr1 As String = frm_existing_loan.txt_guar1.Text
        Dim guarntr2 As String = frm_existing_loan.txt_guartr2.Text
        Dim guar_no1 As String = frm_existing_loan.txt_guarno_1.Text
        Dim guar_no2 As String = frm_existing_loan.txt_guar_no2.Text
        Dim memb_no As String = frm_existing_loan.txt_mem_no.Text
        Dim loan_no As String = frm_existing_loan.txt_loan_no.Text
        Dim dt As Date = frm_existing_loan.txt_dt.Value
        Dim acc_code As String = frm_existing_loan.txt_acc_code.Text
        Dim balance As String = frm_existing_loan.txt_balance.Text
        Dim insurance As String = frm_existing_loan.txt_insurance.Text
        Me.ent_id = frm_existing_loan.txt_entid.Text

        ' The duplicate check runs only for new records; an edit would otherwise find its own
        ' Active row.
        If old_dm_id < 1 Then
            ' emp_code here is the class property the caller sets, not a value read from the form.
            Dim aa1 As String = "select * from loan_application where emp_code='" & emp_code & "' and acc_code=" & acc_code & " and status='Active' "
            ' One active loan is already one too many (it let a second through with > 1).
            If oDb.selectdata(aa1).Rows.Count > 0 Then
                MsgBox("This employee is already having a loan. 
 To get additional loan please top up the same loan or close the existing loan")
                oDb.transrollback()
                Return False

            End If
        End If
        If DmSave() = False Then
            oDb.transrollback()
            Return 0
        End If

        If old_dm_id > 1 Then
            Dim sqla As String = "select loan_id from loan_application where dm_id=" & old_dm_id
            Dim tb As DataTable = oDb.selectdata(sqla)
            If tb.Rows.Count > 0 Then
                loan_id = tb(0)("loan_id")
            End If
        End If
        If old_dm_id < 1 Then
            ' Existing loans are numbered from 1 and stay below 1000. A max of 37 gives 38.
            Dim a1 As String = "select coalesce (max(loan_id)+1,1) as loanid from loan_application where loan_id<1000"
            loan_id = oDb.selectdata(a1)(0)("loanid")
        End If

        Dim tr As New class_trans
        tr.t_type = 1000
        tr.t_date = New Date(2025, 4, 1)
        tr.t_status = 11
        ' When the form shows a transaction id, it goes into old_tid; otherwise old_tid is -1.
        If frm_existing_loan.txt_tid.Text <> "" Then
            tr.old_tid = Val(frm_existing_loan.txt_tid.Text)
        Else
            tr.old_tid = -1
        End If
        tr.description = "Loan opening balance"
        tr.Payee = frm_existing_loan.txt_borrowr.Text

        tr.arrayTrans.Rows.Add(Val(acc_code), ent_id, loan_id, 1, Val(balance), 1)
        tr.arrayTrans.Rows.Add(40001003, 0, 0, 0, Val(balance), 2)
        tr.arrayTransDetails.Rows.Add(Val(acc_code), (ent_id), 40001003, 0, loan_id, Val(balance), 1)
        ' ExistingLoanTsave returns the transaction id, and 0 counts as failure. That id becomes
        ' approv_id and paid_id, the payment row's t_id, and the schedule's approve_id.
        Dim t1_id As Long = tr.ExistingLoanTsave()
        If t1_id = 0 Then
            oDb.transrollback()
            Return False
        End If

        Dim loan As String
        loan = "insert into loan_application(dm_id,ent_id,emp_code,loan_type_id,memb_no,loan_no,loan_id,apply_dt," &
            "loan_amount,acc_code, loan_interest,loan_desc,loan_emi,loan_period,approv_id,paid_id,action,status,insurance)" &
            "values(@p0,@p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9,@p10,@p11,@p12,@p13,@p14,@p15,'Paid','Active',@p16)"
        ' loan_type is the private field behind loanType, so the caller must set it before saving.
        If oDb.execqry(loan, dm_id, ent_id, emp_code, loan_type, memb_no, loan_no, loan_id, Format(dt, "yyyy-MM-dd"),
                       amount, acc_code, intrst, description, emi, period, t1_id, t1_id, insurance) < 0 Then
            oDb.transrollback()
            Return 0
        End If

        If guarntr1 <> "" Then
            Dim sqlscheduule As String = "insert into loan_guarantor(dm_id,loan_id,sl_No,gurantor,guar_memb_no)values(@p0,@p1,1,@p2,@p3)"
            If oDb.execqry(sqlscheduule, dm_id, loan_id, guarntr1, guar_no1) < 0 Then
                oDb.transrollback()
                Return 0
            End If
        End If

        If guarntr2 <> "" Then
            Dim sqlscheduule2 As String = "insert into loan_guarantor(dm_id,loan_id,sl_No,gurantor,guar_memb_no)values(@p0,@p1,2,@p2,@p3)"
            If oDb.execqry(sqlscheduule2, dm_id, loan_id, guarntr2, guar_no2) < 0 Then
                oDb.transrollback()
                Return 0
            End If
        End If

        ' The payment date defaults to a fixed cutoff, and the schedule starts from the fixed date
        ' after it. A loan dated after the cutoff uses its own date for the payment. When loanType
        ' is 2, the schedule also starts from a later fixed date.
        Dim frmdt As Date = New Date(2025, 2, 28)
        Dim todt As Date = New Date(2025, 3, 1)
        If dt > New Date(2025, 2, 28) Then
            frmdt = dt
            If loanType = 2 Then
                todt = New Date(2025, 4, 1)
            End If
        End If

        ' The payment row names the loan's account (loan_acc), by which the interest refund finds the loan.
        Dim sqlscheduule3 As String = "insert into loan_payment(t_id,loan_id,emp_code,pay_dt,principal,interest,loan_emi,loan_acc)" &
            "values(" & t1_id & ",'" & loan_id & "'," & emp_code & ",'" & Format(frmdt, "yyyy-MM-dd") & "','" & balance & "','" & intrst & "'," & emi & "," & Val(acc_code) & ")"
        If oDb.execqry(sqlscheduule3) < 0 Then
            oDb.transrollback()
            Return 0
        End If

        ' todt becomes the schedule's start date, and passing 0 instalments lets the schedule work
        ' out the count from balance and emi.
        If Not Loan_repayment_schedule(Me.ent_id, dm_id, t1_id, loan_id, balance, emi, 0, todt, intrst, old_dm_id, Val(frm_existing_loan.txt_tid.Text)) Then
            oDb.transrollback()
            Return 0
        End If

        oDb.transcommit()

        Return True

    End Function

    ''' <summary>
    ''' Writes one class_trans entry and one loan_repayment_schedule row for each instalment. Each
    ''' row's principal is emi, except the last, which takes whatever is left. Interest comes from
    ''' FindingInterest using the days in the period and the balance still owed.
    ''' </summary>
    Function Loan_repayment_schedule(ent_id As String, loan_dmid As Long, approve_id As Long,
                                     loan_id As Integer, amnt As Double, emi As Double,
                                     instalment As Integer, dt As Date, int_rate As Double,
                                     Optional old_dm_id As Long = -1, Optional old_tid As Long = -1) As Boolean

        ' A zero or negative amount fails before any transaction starts; SaveExistingLoan then
        ' rolls back the whole loan.
        If amnt <= 0 Then
            MsgBox("No dues")
            Return False
        End If
        oDb.transbegin()
        Dim tr As New class_trans
        tr.t_type = 39

        ' The schedule is dated by the loan's own date (it read frm_loan_topup.txt_dt).
        tr.t_date = dt
        tr.t_status = 11
        ' The entry replaced is the caller's (an existing loan's edit), not whatever frm_existing_loan last held.
        tr.old_tid = old_tid
        tr.description = "Loan repayment schedule creation"
        tr.Payee = frm_existing_loan.txt_borrowr.Text

        If instalment = 0 Then
            ' For example, 10000 / 3000 = 3.33 rounds up to 4 instalments: 3000, 3000, 3000 and
            ' 1000. An emi of 0 makes the quotient infinite, and storing it in the Integer throws
            ' OverflowException.
            instalment = Math.Ceiling(amnt / emi)
        End If

        Dim frmdt As Date
        ' A start date after the 19th moves the first due date into the next month. A date on the
        ' 19th or earlier keeps it in the same month.
        If CInt(Format(dt, "dd")) > 19 Then
            frmdt = DateAdd(DateInterval.Month, 1, dt)
        Else
            frmdt = GetLastDayoftheMonth(dt)
        End If
        ' Deleting the rows saved under the old dm id first means an edit replaces the schedule
        ' rather than adding a second one.
        If old_dm_id > 0 Then
            Dim sqlscheduule As String = "delete from loan_repayment_schedule where loan_dmid=" & old_dm_id
            If oDb.execqry(sqlscheduule) < 0 Then
                oDb.transrollback()
                MsgBox("Something went wrong")
                Return False
            End If
        End If

        For i = 0 To instalment - 1
            ' The due date is taken from GetLastDayoftheMonth after shifting frmdt by i months, so
            ' each row is based on the first due date, not on the previous row.
            Dim trans_date As Date = GetLastDayoftheMonth(DateAdd(DateInterval.Month, i, frmdt))
            ' t_id is reset before each TransSave, and the id TransSave leaves in t_id is read
            ' back as this row's trans_id.
            tr.t_id = -1
            Dim trans_id As Long = 0
            Dim emi_dues As Double = 0
            ' The last instalment takes the remainder: with 1000 left and an emi of 3000, the
            ' principal is 1000.
            If amnt <= emi Then
                emi_dues = amnt
            Else
                emi_dues = emi
            End If
            ' Once the balance is used up, later iterations write nothing. This matters when the
            ' caller passes more instalments than needed.
            If emi_dues > 0 Then

                If Not tr.TransSave Then
                    oDb.transrollback()
                    MsgBox("Something went wrong")
                    Return False
                End If
                trans_id = tr.t_id

                Dim days As Integer
                Dim int_amnt As Double = 0
                ' The first period counts days from the loan date to the first due date. Later
                ' periods count the days since the same day a month earlier, for example 30 or 31.
                If i = 0 Then
                    days = DateDiff(DateInterval.Day, dt, trans_date)
                Else
                    Dim lastmonth As Date = DateAdd(DateInterval.Month, -1, trans_date)
                    days = DateDiff(DateInterval.Day, lastmonth, trans_date)
                End If

                ' Interest is worked out on the balance before this instalment's principal is
                ' taken off.
                int_amnt = FindingInterest(days, int_rate, amnt)
                Dim sqlscheduule3 As String = " insert into loan_repayment_schedule (t_id,loan_dmid,approve_id,
                  loan_id,ent_id,due_date,principal,interest,paid_amount) values
                    (" & trans_id & "," & loan_dmid & "," & approve_id & "," & loan_id & ",
                      '" & ent_id & "','" & Format(trans_date, "yyyy-MM-dd") & "'," & emi_dues & "," & int_amnt & ",0)"
                If oDb.execqry(sqlscheduule3) < 0 Then
                    oDb.transrollback()
                    MsgBox("Something went wrong")
                    Return False
                End If
            End If
            ' Subtracting after the row gives balances of 10000, 7000, 4000 and 1000 across the
            ' example's four rows.
            amnt -= emi
        Next
        oDb.transcommit()

        Return True

    End Function

    ''' <summary>
    ''' Returns the member's Active applications of one loan type whose dm_status is 11. An empty
    ''' table means no such loan.
    ''' </summary>
    Function GetActiveLoan(memb_no As Integer, loan_type As Integer) As DataTable
        Dim sql As String
        sql = "select * from loan_application la inner join dm on dm.dm_id=la.dm_id where 
            dm_status=11 and la.status ='Active' and memb_no=" & memb_no & "  and loan_type_id=" & loan_type

        Return oDb.selectdata(sql)

    End Function

    ''' <summary>
    ''' Months from dt until 60 years after the entity's dob, minus 3. With 62 months left by
    ''' DATEDIFF's count of month boundaries, the result is 59. An unknown ent_id returns no row, so
    ''' indexing row 0 throws.
    ''' </summary>
    Function GetMaxLoanPeriod(entid As String, dt As Date) As Integer
        Dim sql As String
        sql = "select DATEDIFF (MONTH,'" & Format(dt, "yyyy-MM-dd") & "',(DATEADD (YEAR ,60,dob)))-3 as months from 
                vw_entities  where ent_id='" & entid & "'"
        Return oDb.selectdata(sql)(0)("months")
    End Function
End Class
