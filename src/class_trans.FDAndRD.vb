Partial Public Class class_trans
    ''' <summary>
    ''' Saves the voucher, then one repayment_trans row for each grid row of frm_other_payments with
    ''' a non-empty, non-zero now_paying; a negative entry is stored as its positive size. sl counts
    ''' only inserted rows: entries 300, 0 and -50 give sl 1 for 300 and sl 2 for 50. Returns the
    ''' new t_id, or 0 after any rollback.
    ''' </summary>
    Public Function SaveOtherPayments() As Long
        Call oDb.transbegin()

        If TransSave() = False Then
            Call oDb.transrollback()
            Return 0
        End If

        Dim sl = 0
        For r = 0 To frm_other_payments.grid_view.Rows.Count - 1
            Dim bill_id = frm_other_payments.grid_view.Rows(r).Cells("bill_id").Value
            Dim amnt_paying = frm_other_payments.grid_view.Rows(r).Cells("now_paying").Value
            If amnt_paying.ToString <> "" Then
                If amnt_paying > 0 Then
                    sl += 1
                    Dim qry = "insert into repayment_trans(t_id,bill_id,amount,sl)values(" & t_id & "," & bill_id & "," & amnt_paying & "," & sl & ")"
                    If oDb.execqry(qry) < 0 Then
                        Call oDb.transrollback()
                        Return 0
                    End If
                End If
                If amnt_paying < 0 Then
                    sl += 1
                    Dim qry = "insert into repayment_trans(t_id,bill_id,amount,sl)values(" & t_id & "," & bill_id & "," & amnt_paying * -1 & "," & sl & ")"
                    If oDb.execqry(qry) < 0 Then
                        Call oDb.transrollback()
                        Return 0
                    End If
                End If
            End If
            ' Runs for every row whose acc_code is the cheque-cancellation code, even when nothing
            ' is paid on it, marking the cancelled cheque whose t_id is held in bill_id as
            ' reissued by this transaction.
            If frm_other_payments.grid_view.Rows(r).Cells("acc_code").Value = a_code.Cheque_cancellation Then
                Dim qq = "update cheques_cancelled set re_issued_id=" & t_id & " where t_id=" & bill_id
                If oDb.execqry(qq) < 0 Then
                    Call oDb.transrollback()
                    Return 0
                End If
            End If
        Next
        Call oDb.transcommit()
        Return t_id
    End Function
    ''' <summary>
    ''' Saves the voucher, a consol_sales row under the next sale_id and a member due for entity_id,
    ''' all in one transaction; any failure rolls all three back.
    ''' </summary>
    Public Function SaveConsoleSale() As Boolean
        Call oDb.transbegin()
        If TransSave() = False Then
            Call oDb.transrollback()
            Return False
        End If
        ' max(sale_id)+1 is null on an empty table, so coalesce starts the numbering at 1.
        Dim que = "Select coalesce(max(sale_id)+1,1) As sale_id from consol_sales"
        Dim saleid = oDb.selectdata(que)(0)("sale_id")
        Dim amnt = frm_colsole_sale.txt_amnt.Text
        Dim qry = "insert into consol_sales(sale_id,t_id,ent_id,amount) values (" & saleid & "," & t_id & ",'" & SqlText(entity_id) & "','" & SqlText(amnt) & "')"
        If oDb.execqry(qry) < 0 Then
            Call oDb.transrollback()
            Return False
        End If

        ' The due falls on the last day of t_date's month; the formatted string is converted back
        ' to a date for GetLastDayoftheMonth.
        If SaveMemberDues(GetLastDayoftheMonth(Format(t_date, "yyyy-MM-dd")), t_id, t_id, 0, entity_id, emp_code, 0, 21001000, amnt, 1, -1) = False Then
            Call oDb.transrollback()
            Return False
        End If

        Call oDb.transcommit()

        Return True
    End Function
    ''' <summary>
    ''' con follows t_status=11 with no space, so it must bring its own leading space and " and".
    ''' </summary>
    Public Function GetConsolidateSale(Optional ByVal con As String = "") As DataTable
        Dim que = "select * from consol_sales c inner join t_master tm on tm.t_id=c.t_id  inner join vw_entities e on e.ent_id =c.ent_id
                 inner join memb_profile mp on mp.memb_id=c.ent_id where t_status=11" & con
        Return oDb.selectdata(que)
    End Function
    ''' <summary>
    ''' Only TransSave, wrapped in begin and commit with a rollback on failure.
    ''' </summary>
    Public Function SavePurchasedStocks() As Boolean
        Call oDb.transbegin()
        If TransSave() = False Then
            Call oDb.transrollback()
            Return False
        End If
        Call oDb.transcommit()
        Return True
    End Function
    ''' <summary>
    ''' Vouchers of t_type 31, debit lines only, each with its payment_trans row; con follows
    ''' debit=1 and needs a leading space.
    ''' </summary>
    Public Function GetPurchasedStocks(Optional ByVal con As String = "") As DataTable
        Dim qry = "select * from t_master  tm inner join t_details td on td.t_id=tm.t_id
                inner join payment_trans pt on pt.t_id=tm.t_id  where t_status=11 and t_type=31 and debit=1" & con
        Return oDb.selectdata(qry)
    End Function

    ''' <summary>
    ''' Saves the voucher, then one fd_receives row and a starting fd_interest row, all in one
    ''' transaction. An empty fd_acc_no gets the next number, while acc_no is always the next one.
    ''' Maturity is the start date plus tenure months, so tenure "12" from the 15th of a month gives
    ''' the 15th a year later; Val reads a non-numeric tenure as 0.
    ''' </summary>
    Public Function SaveFD(ByVal Dep_id As Integer, Optional ByVal fd_acc_no As String = "") As Boolean
        Call oDb.transbegin()

        If TransSave() = False Then
            Call oDb.transrollback()
            Return False
        End If
        If fd_acc_no = "" Then
            Dim q1 = "select coalesce(max(fd_acc_no)+1,1) as fd_acc_no from fd_receives"
            fd_acc_no = oDb.selectdata(q1)(0)("fd_acc_no")
        End If
        Dim que = "select coalesce(max(acc_no)+1,1) as acc_no from fd_receives"
        Dim accno = oDb.selectdata(que)(0)("acc_no")
        Dim tenure = frm_fd_creation.txt_tenure.Text
        Dim amnt = frm_fd_creation.txt_amnt.Text
        Dim intrst = frm_fd_creation.txt_intrst.Text
        Dim entid = frm_fd_creation.txt_entid.Text
        Dim dt As Date = frm_fd_creation.txt_dt.Value
        Dim maturity_date As Date = DateAdd(DateInterval.Month, Val(tenure), dt)
        ' Amount and interest go into the SQL unquoted, so they are checked first; a failure also
        ' rolls back the voucher already saved by TransSave.
        If Not IsNumericText(amnt) OrElse Not IsNumericText(intrst) Then
            Call oDb.transrollback()
            Return False
        End If
        que = "insert into fd_receives(t_id,ent_id,dep_id,fd_acc_no,acc_no,amount,interest,tenure,encash_id,maturity_date,start_date)values(" & t_id & ",'" & SqlText(entity_id) & "'," & Dep_id & ",
              '" & SqlText(fd_acc_no) & "'," & accno & ",
            " & amnt & "," & intrst & ",'" & SqlText(tenure) & "',0,'" & Format(maturity_date, "yyyy-MM-dd") & "','" & Format(dt, "yyyy-MM-dd") & "')"
        If oDb.execqry(que) < 0 Then
            Call oDb.transrollback()
            Return False
        End If

        ' Gives the new deposit an fd_interest row dated at its start with amount 0, so it has a
        ' paid_upto from its first day.
        Dim que1 = "insert into fd_interest(t_id,dep_id,paid_upto,ent_id,amount) values
                (" & t_id & "," & Dep_id & ",'" & Format(dt, "yyyy-MM-dd") & "',
                '" & SqlText(entid) & "',0)"
        If oDb.execqry(que1) < 0 Then
            Call oDb.transrollback()
            Return False
        End If

        Call oDb.transcommit()
        Return True
    End Function

    ''' <summary>
    ''' Repeats SaveFD's steps with values from frm_fdRenew_withIntrst, then links the old deposit
    ''' to the new transaction.
    ''' </summary>
    Public Function SaveFDINRenewal(ByVal Dep_id As Integer, ByVal fd_acc_no As String, ByVal old_dep_id As Integer) As Boolean
        Call oDb.transbegin()

        If TransSave() = False Then
            Call oDb.transrollback()
            Return False
        End If
        If fd_acc_no = "" Then
            Dim q1 = "select coalesce(max(fd_acc_no)+1,1) as fd_acc_no from fd_receives"
            fd_acc_no = oDb.selectdata(q1)(0)("fd_acc_no")
        End If
        Dim que = "select coalesce(max(acc_no)+1,1) as acc_no from fd_receives"
        Dim accno = oDb.selectdata(que)(0)("acc_no")
        Dim tenure = frm_fdRenew_withIntrst.txt_tenure.Text
        Dim amnt = frm_fdRenew_withIntrst.txt_amnt.Text
        Dim intrst = frm_fdRenew_withIntrst.txt_intrst.Text
        Dim entid = frm_fdRenew_withIntrst.txt_entid.Text
        Dim dt As Date = frm_fdRenew_withIntrst.txt_dt.Value
        Dim maturity_date As Date = DateAdd(DateInterval.Month, Val(tenure), dt)

        If Not IsNumericText(amnt) OrElse Not IsNumericText(intrst) Then
            Call oDb.transrollback()
            Return False
        End If
        que = "insert into fd_receives(t_id,ent_id,dep_id,fd_acc_no,acc_no,amount,interest,tenure,encash_id,maturity_date,start_date)values(" & t_id & ",'" & SqlText(entity_id) & "'," & Dep_id & ",
              '" & SqlText(fd_acc_no) & "'," & accno & ",
            " & amnt & "," & intrst & ",'" & SqlText(tenure) & "',0,'" & Format(maturity_date, "yyyy-MM-dd") & "','" & Format(dt, "yyyy-MM-dd") & "')"
        If oDb.execqry(que) < 0 Then
            Call oDb.transrollback()
            Return False
        End If

        Dim que1 = "insert into fd_interest(t_id,dep_id,paid_upto,ent_id,amount) values
                (" & t_id & "," & Dep_id & ",'" & Format(dt, "yyyy-MM-dd") & "',
                '" & SqlText(entid) & "',0)"
        If oDb.execqry(que1) < 0 Then
            Call oDb.transrollback()
            Return False
        End If

        ' Only an old row whose renewed_id is still 0 is linked, so a deposit already renewed
        ' keeps its first link; matching no row is not treated as failure.
        Dim que2 = "update fd_receives set renewed_id=" & t_id & " where dep_id=" & old_dep_id & " and ent_id='" & SqlText(entid) & "'and renewed_id=0"

        If oDb.execqry(que2) < 0 Then
            Call oDb.transrollback()
            Return False
        End If
        Call oDb.transcommit()

        Return True
    End Function
    ''' <summary>
    ''' Largest dep_id plus one, or 1 when fd_receives is empty.
    ''' </summary>
    Public Function CreateFDBorrowingsId() As Integer
        Dim qry = "select coalesce(max(dep_id)+1,1) as depost_id from fd_receives"
        Return oDb.selectdata(qry)(0)("depost_id")
    End Function
    ''' <summary>
    ''' Deposits with their entity, member and transaction date, kept to t_status 11 and ordered by
    ''' fd_acc_no; con goes before the order clause.
    ''' </summary>
    Public Function GetFDreceivable(Optional ByVal con As String = "") As DataTable
        Dim qry = "select f.*,vw.*,mp.emp_code,t.t_date,memb_no,start_date from fd_receives f inner join t_master t on t.t_id=f.t_id inner join 
                   vw_entities vw on vw.ent_id =f.ent_id inner join memb_profile mp on mp.memb_id =f.ent_id where t_status =11" & con & " order by fd_acc_no"
        Return oDb.selectdata(qry)
    End Function
    ''' <summary>
    ''' FD encashments between the two dates inclusive: vw_trans rows joined to the deposits whose
    ''' encash_id they are, restricted to the Inetrest_on_FD type.
    ''' </summary>
    Public Function GetFDWithdrawals(ByVal dt_from As Date, ByVal dt_to As Date, Optional ByVal condition As String = "") As DataTable
        Dim qry = "select t_date,vt.t_id,encash_id,vt.Amount,fd_acc_no ,memb_no,fr.dep_id,fr.ent_id ,ent_name
            from vw_trans vt inner join fd_receives  fr on vt.t_id=fr.encash_id inner join vw_members vm on vm.memb_id =fr.ent_id
inner join vw_entities ve on ve.ent_id=fr.ent_id
             where t_date between '" & Ymd(dt_from) & "' and '" & Ymd(dt_to) & "' and t_type=" & Module1.t_type.Inetrest_on_FD & " " & condition
        Return oDb.selectdata(qry)
    End Function
    ''' <summary>
    ''' Records the transfer transaction on the deposit; the update must touch at least one row, so
    ''' an unmatched dep_id and ent_id pair rolls back the saved voucher as well.
    ''' </summary>
    Public Function SaveFDInterestTransferToFD(ByVal dep_id As Integer, ByVal ent_id As String) As Boolean
        Call oDb.transbegin()
        If TransSave() = False Then
            Call oDb.transrollback()
            Return False
        End If

        Dim qry = "update fd_receives set interest_transfer_id=" & t_id & " where dep_id=" & dep_id & " and ent_id='" & SqlText(ent_id) & "'"

        If oDb.execqry(qry) < 1 Then
            Call oDb.transrollback()
            Return False
        End If


        Call oDb.transcommit()

        Return True
    End Function
    ''' <summary>
    ''' A dep_id of 0 is read from frm_fd_withdrawal's text box. The row must also have ent_id equal
    ''' to the class's entity_id, and matching no row still commits.
    ''' </summary>
    Public Function SaveFDwithdrawal(ByVal dt As Date, Optional ByVal dep_id As Integer = 0) As Boolean
        Call oDb.transbegin()
        If TransSave() = False Then
            Call oDb.transrollback()
            Return False
        End If
        If dep_id = 0 Then
            dep_id = frm_fd_withdrawal.txt_dep_id.Text
        End If

        Dim qry = "update fd_receives set encash_id=" & t_id & " where dep_id=" & dep_id & " and ent_id='" & SqlText(entity_id) & "' "

        If oDb.execqry(qry) < 0 Then
            Call oDb.transrollback()
            Return False
        End If

        Call oDb.transcommit()
        Return True
    End Function
    ''' <summary>
    ''' Clears encash_id on the current entity_id's deposit only; no transaction's status is changed
    ''' here.
    ''' </summary>
    Public Function DeleteFDWithdrawal(ByVal dep_id As Integer)
        Call oDb.transbegin()
        Dim qry = "update fd_receives set encash_id=0 where ent_id ='" & SqlText(entity_id) & "' and  dep_id=" & dep_id & ""
        If oDb.execqry(qry) < 0 Then
            Call oDb.transrollback()
            Return False
        End If
        Call oDb.transcommit()
        Return True
    End Function
    ''' <summary>
    ''' Largest rd_receives dep_id plus one, or 1 when the table is empty.
    ''' </summary>
    Public Function GetRDDepId() As Integer
        Dim qry = "select coalesce(max(dep_id)+1,1) as depost_id from rd_receives"
        Return oDb.selectdata(qry)(0)("depost_id")
    End Function
    ''' <summary>
    ''' Saves the voucher, the rd_receives row and one monthly member due per month still to be
    ''' collected, all in one transaction. An rdno below 1 asks for the next rd_acc_no.
    ''' </summary>
    Public Function SaveRDreceivables(ByVal Dep_id As Integer, ByVal rdno As Integer) As Boolean
        Call oDb.transbegin()
        If TransSave() = False Then
            Call oDb.transrollback()
            Return False
        End If
        Dim rd_acc_no As Integer = rdno
        If rdno < 1 Then
            Dim q1 = "select coalesce(max(rd_acc_no)+1,1) as rd_acc_no from rd_receives"
            rd_acc_no = oDb.selectdata(q1)(0)("rd_acc_no")
        End If

        Dim months As Double = Val(frm_rd_receivable.txt_mnths.Text)
        Dim mnth_amnt As String = frm_rd_receivable.txt_mnth_amnt.Text
        Dim col_insta As String = frm_rd_receivable.txt_col_insta.Text
        Dim intrst As String = frm_rd_receivable.txt_intrst.Text
        Dim start_at As Date = frm_rd_receivable.txt_dt.Value
        Dim empcode As Double = Val(frm_rd_receivable.txt_emp_code.Text)
        ' A date after the 20th counts from the next month: opened on the 25th, start_at becomes
        ' the next month's end and start_date the first of the month after; opened on the 20th, it
        ' stays in its own month.
        If DatePart(DateInterval.Day, start_at) > 20 Then
            start_at = DateAdd(DateInterval.Month, 1, start_at)
        End If
        start_at = GetLastDayoftheMonth(start_at)

        Dim start_date As Date = DateAdd(DateInterval.Day, 1, start_at)
        ' due_date lies months after start_date: 12 months from the first of a month gives the
        ' same first a year later.
        Dim final_end_date As Date = DateAdd(DateInterval.Month, months, start_date)

        If Not IsNumericText(mnth_amnt) OrElse Not IsNumericText(intrst) Then
            Call oDb.transrollback()
            Return False
        End If
        Dim qry = "insert into rd_receives(t_id,ent_id,dep_id,rd_acc_no,amount,interest,tenure,encash_id,start_date,due_date)values(" & t_id & ",'" & SqlText(entity_id) & "'," & Dep_id & ",'" & rd_acc_no & "',
            " & mnth_amnt & "," & intrst & ",'" & months & "',0,'" & Format(start_date, "yyyy-MM-dd") & "','" & Format(final_end_date, "yyyy-MM-dd") & "')"
        If oDb.execqry(qry) < 0 Then
            Call oDb.transrollback()
            Return False
        Else
            ' Instalments already collected shorten the schedule and restart it at the fixed
            ' cutoff month end: 12 months with 3 collected leave 9 dues.
            If col_insta <> "" Then
                If col_insta > 0 Then
                    months -= col_insta
                    start_at = New Date(2025, 3, 31)
                End If
            End If
            Dim paidupto As Date = start_at
            ' Only month ends on or after the cutoff get a due, so a schedule starting before it
            ' skips its earlier months while still counting them.
            For t = 0 To months - 1
                If paidupto >= New Date(2025, 3, 31) Then
                    If Not SaveMemberDues(paidupto, t_id, -1, Dep_id, entity_id, empcode, rd_acc_no, 41001002, mnth_amnt, 1, -1) Then
                        Call oDb.transrollback()
                        MsgBox("Error", vbOKOnly, title)
                        Return False
                    End If

                End If
                ' Adding a month and then taking the month end keeps paidupto on month ends: from
                ' 30 April, 30 May becomes 31 May.
                paidupto = GetLastDayoftheMonth(DateAdd(DateInterval.Month, 1, paidupto))
            Next
            Call oDb.transcommit()
            Return True
        End If
    End Function
    ''' <summary>
    ''' The left join returns each deposit once per rd_interest row, with that row's paid_upto and
    ''' amount as last_amnt, or once with nulls when it has none.
    ''' </summary>
    Public Function GetRDreceivable(Optional ByVal con As String = "") As DataTable
        Dim qry = "select f.*,vw.*,mp.emp_code,t.t_date,memb_no,ri.paid_upto,ri.amount as last_amnt from rd_receives f inner join t_master t on t.t_id=f.t_id inner join 
                   vw_entities vw on vw.ent_id =f.ent_id inner join memb_profile mp on mp.memb_id =f.ent_id left join rd_interest ri on ri.dep_id=f.dep_id
                    where t_status =11" & con
        Return oDb.selectdata(qry)
    End Function
    ''' <summary>
    ''' Employee code and member number of members whose dm row has dm_status 11; con needs a
    ''' leading space.
    ''' </summary>
    Public Function GetMembno(Optional ByVal con As String = "") As DataTable
        Dim qry = "select emp_code,memb_no from memb_profile mp inner join dm on dm.dm_id=mp.dm_id where dm_status=11" & con
        Return oDb.selectdata(qry)
    End Function
    ''' <summary>
    ''' Saves the voucher and one rd_interest instalment for the deposit in txt_depid, which is
    ''' checked as numeric with the amount before either goes unquoted into the SQL.
    ''' </summary>
    Public Function SaveRDpaymentIndividual() As Boolean
        Call oDb.transbegin()
        If TransSave() = False Then
            Call oDb.transrollback()
            Return False
        End If
        Dim dt As Date = frm_rd_install_individual.txt_dt.Value
        Dim amnt As String = frm_rd_install_individual.txt_mnth_amnt.Text
        Dim depid As String = frm_rd_install_individual.txt_depid.Text

        If Not IsNumericText(depid) OrElse Not IsNumericText(amnt) Then
            Call oDb.transrollback()
            Return False
        End If
        Dim qry = "insert into rd_interest(t_id,ent_id,dep_id,paid_upto,amount)values(" & t_id & ",'" & SqlText(entity_id) & "'," & depid & ",'" & Format(dt, "yyyy-MM-dd") & "',
            " & amnt & ")"
        If oDb.execqry(qry) < 0 Then
            Call oDb.transrollback()
            Return False
        End If

        Call oDb.transcommit()
        Return True
    End Function
    ''' <summary>
    ''' Instalments joined to their deposit and entity, kept to t_status 11; con is appended after
    ''' that filter.
    ''' </summary>
    Public Function GetRDPayment(Optional ByVal con As String = "") As DataTable
        Dim qry = "select * from rd_interest inner join t_master t on t.t_id =rd_interest .t_id   inner join 
                rd_receives rr on rr.dep_id =rd_interest .dep_id  inner join vw_entities vw on vw.ent_id =rd_interest .ent_id 
                where t_status=11 " & con
        Return oDb.selectdata(qry)
    End Function
    ''' <summary>
    ''' last_paid and amount are separate maxima, so amount is the largest instalment, not
    ''' necessarily the one paid last.
    ''' </summary>
    Public Function GetlastPaidRD(Optional ByVal con As String = "") As DataTable
        Dim que = "select max(paid_upto) as last_paid,max(amount) as amount from rd_interest inner join t_master t on t.t_id=rd_interest.t_id where t_status= 11 " & con
        Return oDb.selectdata(que)
    End Function
    Public Function GetRDcollectionAll(Optional ByVal co As String = "") As DataTable
        ' t1's last instalment (not the year-end interest, types 67 and 1000) is returned as the paid_upto its screen reads.
        Dim que = "select f.*,vw.*,mp.emp_code,t.t_date,memb_no,ri.amount as last_amnt,t1.last_paid as paid_upto from rd_receives f inner join t_master t on t.t_id=f.t_id inner join 
             vw_entities vw on vw.ent_id =f.ent_id inner join memb_profile mp on mp.memb_id =f.ent_id left join (select  sum( amount) as amount,dep_id from rd_interest r inner join 
			 t_master t on t.t_id=r.t_id where t_status=11 group by dep_id) ri on ri.dep_id=f.dep_id
              left join (select max(paid_upto) as last_paid,ent_id ,dep_id from rd_interest inner join t_master t on
            t.t_id=rd_interest.t_id where t_status=11 and t_type not in (67,1000) group by ent_id,dep_id )t1 on t1.ent_id=f.ent_id and f.dep_id=t1.dep_id where t.t_status =11" & co
        Return oDb.selectdata(que)
    End Function
    ''' <summary>
    ''' Largest instalment of the chit plus one, or 1 when it has none.
    ''' </summary>
    Public Function GetGDInstallment(ByVal chit_id) As Integer
        Dim qry = "select coalesce(max(installment)+1,1) as inst from chit_installment_due where chit_id=" & chit_id
        Return oDb.selectdata(qry)(0)("inst")

    End Function

    ''' <summary>
    ''' Every chit_members row with this dm_id gets the approving t_id; matching none still commits.
    ''' </summary>
    Public Function GDAdmissionApproval(ByVal dmid As Long) As Boolean
        Call oDb.transbegin()
        If TransSave() = False Then
            Call oDb.transrollback()
            Return False
        End If
        Dim qry = "update chit_members set approve_id=" & t_id & " where dm_id=" & dmid
        If oDb.execqry(qry) < 0 Then
            Call oDb.transrollback()
            Return False
        End If
        Call oDb.transcommit()
        Return True
    End Function

    ''' <summary>
    ''' Doubles single quotes so the value can sit inside a quoted SQL literal; Nothing gives an
    ''' empty literal.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Accepts surrounding spaces, a leading sign and a decimal point in invariant culture: "-12.5"
    ''' passes, while "1,000", "1e3" and an empty string fail.
    ''' </summary>
    Private Shared Function IsNumericText(ByVal value As String) As Boolean
        Dim d As Decimal
        Return Decimal.TryParse(value, System.Globalization.NumberStyles.AllowLeadingWhite Or System.Globalization.NumberStyles.AllowTrailingWhite Or System.Globalization.NumberStyles.AllowLeadingSign Or System.Globalization.NumberStyles.AllowDecimalPoint, System.Globalization.CultureInfo.InvariantCulture, d)
    End Function

End Class
