Partial Public Class class_trans

    ''' <summary>
    ''' Returns receipt sale lines joined to their bill, receipt, stock item, entity, member, stock
    ''' transaction and transaction-detail rows, kept to t_status 11 and to items whose dm row has
    ''' dm_status 11. con is appended straight after that filter, so it must start with its own "
    ''' and" or order clause. A bill with several trans_details rows returns each sale line once per
    ''' detail row, each with that row's Amount as tot_amnt.
    ''' </summary>
    Function GetReceiptDetails(Optional con As String = "") As DataTable
        Dim sql As String
        sql = "		select td.Amount as tot_amnt,tm.t_id,receipt_no ,sale_dt ,t_date,sd.item_id ,sd.stock_id ,
    sd.rate ,sd.qty ,st.item_name ,pay_mod ,vm.emp_code,memb_no,ent_name,sd.ent_id,st.item_unit as unit,*  from t_master tm inner join sales_details sd 
    on tm.t_id =sd.bill_id  inner join receipts rp on rp.t_id =tm.t_id 
	inner join (select s.* from stock_items s inner join dm on dm.dm_id =s.dm_id where dm_status=11) st on st.item_id =sd.item_id inner join vw_entities ve 
    on ve.ent_id =sd.ent_id inner join vw_members  vm on vm.memb_id =ve.ent_id  inner join stock_trans_master sm on sm.stock_id =sd.stock_id 
				and sm.item_id =sd.item_id inner join trans_details td on td.t_id =tm.t_id 
     where t_status =11 " + con
        Return oDb.selectdata(sql)
    End Function
    ''' <summary>
    ''' Lists voucher lines of one transaction type between dt1 and dt2 inclusive, both sent as
    ''' yyyy-MM-dd, keeping only detail rows whose debit flag equals debit. The left join keeps
    ''' vouchers that have no invoice_master row, with those columns null, and condition is appended
    ''' as given.
    ''' </summary>
    Function GetVoucherDetails(ByVal dt1 As Date, ByVal dt2 As Date, ByVal ttype As Integer, ByVal debit As Integer, Optional condition As String = "") As DataTable
        Dim sql As String = "select * from t_master t inner join t_details  d on t.t_id=d.t_id inner join payment_trans p on p.t_id =t.t_id
            left join invoice_master i on i.t_id = t.t_id
            where t.t_status=11 and t_type=" & ttype & " and t_date between '" & Format(dt1, "yyyy-MM-dd") & "' and '" & Format(dt2, "yyyy-MM-dd") & "'
            and debit=" & debit & " " & condition
        Return oDb.selectdata(sql)
    End Function
    ''' <summary>
    ''' A cheque counts as not yet remitted when remitted_id is either null or 0, so rows in either
    ''' state are matched.
    ''' </summary>
    Function GetUnremittedCheques() As DataTable
        Dim sql As String
        sql = "select * from cheque_collections c inner join t_master t on t.t_id=c.t_id  where 
        t_status=11 and (remitted_id is null or remitted_id=0)"
        Return oDb.selectdata(sql)
    End Function
    ''' <summary>
    ''' select * returns a t_id from several joined tables, so rpt_id (the receipt's) and tid (the
    ''' transaction's) are aliased to tell them apart. The left joins keep the transaction's detail
    ''' lines when no receipt was encashed by it or no bank_fd row exists.
    ''' </summary>
    Function GetRemitTransaction(tid As Long, Optional condition As String = "") As DataTable
        Dim sql As String
        sql = "select *,r.t_id as rpt_id,t.t_id as tid from t_master t inner join t_details d on t.t_id=d.t_id left join entities e on e.ent_id=d.sub_code " &
            " left join receipts r on r.encashed_id=t.t_id " &
            " left join bank_fd b on b.t_id=t.t_id " &
            " where t.t_status=11 and t.t_id=" & tid & " " & condition
        Return oDb.selectdata(sql)
    End Function
    ''' <summary>
    ''' Runs TransSave between transbegin and transcommit, rolling back and returning False when it
    ''' fails.
    ''' </summary>
    Function SaveSBRemittance() As Boolean
        oDb.transbegin()
        If Not TransSave() Then
            oDb.transrollback()
            Return False
        Else
            oDb.transcommit()
            Return True
        End If
    End Function

    ''' <summary>
    ''' The largest fd_id plus one, or 1 when bank_fd is empty, because coalesce turns the null max
    ''' into 0.
    ''' </summary>
    Function GetNextFdId() As Integer
        Dim sql As String = "select coalesce(max(fd_id),0) +1 as fd_id from bank_fd"
        Return oDb.selectdata(sql)(0)("fd_id")
    End Function

    ''' <summary>
    ''' Saves the voucher through TransSave, then records the deposit in bank_fd under the t_id read
    ''' afterwards. months is stored as 0, and encashed_id and renewal_id start at 0;
    ''' DeleteFDWithdrawal and FDRenewalSave later set or reset them. Only the account number has
    ''' its quotes doubled before it goes into the SQL.
    ''' </summary>
    Function SaveBankFD(ByVal bankid, ByVal acno, ByVal amt, ByVal maturity, ByVal interest, fd_id) As Boolean
        oDb.transbegin()
        If Not TransSave() Then
            oDb.transrollback()
            Return False
        Else
            ' Below 1 asks for a new number; a caller passing 1 or more keeps it, as FDRenewalSave
            ' passes its own fd_id through.
            If fd_id < 1 Then
                fd_id = GetNextFdId()
            End If
            Dim sql As Object = "insert into bank_fd (t_id,bank_id,ac_no,amt,months,maturity,encashed_id,renewal_id,interest,fd_id) 
values(" & t_id & ",'" & bankid & "','" & Replace(CStr(acno), "'", "''") & "'," & amt & ",0,'" & Format(maturity, "yyyy-MM-dd") & "',0,0," & interest & "," & fd_id & ")"
            ' The insert must report at least one row; unlike the < 0 checks elsewhere, a result
            ' of 0 also rolls back.
            If oDb.execqry(sql) < 1 Then
                oDb.transrollback()
                Return False
            Else
                oDb.transcommit()
                Return True
            End If
        End If
    End Function
    ''' <summary>
    ''' Amount of the transaction's detail line on account 10001001, the value of a_code.cash, or 0
    ''' when it has none; with several such lines only the first row returned is used.
    ''' </summary>
    Function GetChequeAmount(tid As Long) As Double
        Dim sql As String
        sql = "select amount from t_details where t_id=" & tid & " and a_code='10001001'"
        Dim dt As DataTable = oDb.selectdata(sql)
        If dt.Rows.Count > 0 Then
            Return dt(0)("amount")
        Else
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Transactions with their detail lines and the entity named by sub_code, between dt and dt2
    ''' inclusive; ttype 0 means every type. dt and dt2 are inserted as written, so they must
    ''' already be in the database's date form, such as Ymd gives. condition follows with no space,
    ''' so it needs its own leading space.
    ''' </summary>
    Public Function GetBankRemittens(ByVal dt As String, ByVal dt2 As String,
                                     Optional ByVal ttype As Integer = 0, Optional ByVal condition As String = "") As DataTable
        Dim sql As String = ""
        If ttype = 0 Then
            sql = "select * from t_master t inner join t_details d on t.t_id=d.t_id inner join entities e on e.ent_id=d.sub_code  where t_status=11    and t_date between '" & dt & "' and '" & dt2 & "'" & condition
        Else
            sql = "select * from t_master t inner join t_details d on t.t_id=d.t_id inner join entities e on e.ent_id=d.sub_code  where t_status=11 and t_type=" & ttype & "   and t_date between '" & dt & "' and '" & dt2 & "'" & condition
        End If
        Return oDb.selectdata(sql)
    End Function
    ''' <summary>
    ''' Sets the remittance transaction to status 91, then resets encashed_id to 0 on every receipt
    ''' it had encashed. A remittance with no linked receipts updates nothing and still commits,
    ''' since only a negative result counts as failure.
    ''' </summary>
    Function DeleteRemittance(tid As Long) As Boolean
        oDb.transbegin()
        If Not UpadateTmasterStatus(tid, 91) Then
            oDb.transrollback()
            Return False
        Else
            Dim sql As String
            sql = "update receipts set encashed_id=0 where encashed_id=" & tid
            If oDb.execqry(sql) < 0 Then
                oDb.transrollback()
                Return False
            Else
                oDb.transcommit()
                Return True
            End If
        End If
    End Function

    ''' <summary>
    ''' TransSave and the cheque record share one outer transaction: a failure in either rolls back
    ''' and returns False. SaveChequeIssue is given the t_id read after TransSave.
    ''' </summary>
    Function SaveBankWithdrawal(ByVal cheque_no As String, bank_id As String) As Boolean
        oDb.transbegin()
        If Not TransSave() Then
            oDb.transrollback()
            Return False
        ElseIf Not SaveChequeIssue(t_id, cheque_no, bank_id) Then
            oDb.transrollback()
            Return False
        Else
            oDb.transcommit()
            Return True
        End If
    End Function
    ''' <summary>
    ''' Makes its own transbegin and commit calls, so when SaveBankWithdrawal calls it they run
    ''' inside that method's transaction; how the nested calls pair up rests on dbconnect. The
    ''' cheque number's quotes are doubled, while bank_id is inserted as given.
    ''' </summary>
    Public Function SaveChequeIssue(ByVal t_id As Long, ByVal cheque_no As String, ByVal bank_id As String) As Boolean
        oDb.transbegin()
        Dim sql As String
        sql = "insert into cheque_issue (t_id,bank_id,cheque_no) values (" & t_id & ",'" & bank_id & "','" & Replace(cheque_no, "'", "''") & "')"
        If oDb.execqry(sql) < 0 Then
            oDb.transrollback()
            Return False
        Else
            oDb.transcommit()
            Return True
        End If
    End Function

    ''' <summary>
    ''' Like GetBankRemittens but ordered by t_date; with a ttype it reads vw_trans and joins the
    ''' entity on cr_sub_code, and that branch has no t_status filter of its own.
    ''' </summary>
    Public Function GetBankRemitans(ByVal dt As String, ByVal dt2 As String,
                                     Optional ByVal ttype As Integer = 0, Optional ByVal condition As String = "") As DataTable
        Dim sql As String = ""
        If ttype = 0 Then
            sql = "select * from t_master t inner join t_details d on t.t_id=d.t_id inner join entities e on e.ent_id=d.sub_code  where t_status=11    and t_date between '" & dt & "' and '" & dt2 & "'" & condition & " order by t_date"
        Else
            sql = "select * from vw_trans d  inner join entities e on e.ent_id=cr_sub_code  
            where  t_type=" & ttype & "   and t_date between '" & dt & "' and '" & dt2 & "'" & condition & " order by t_date"
        End If
        Return oDb.selectdata(sql)
    End Function
    ''' <summary>
    ''' One more than the largest cheque_no among the bank's issued cheques dated on or after its
    ''' latest cheque date. If that date holds cheques 101 and 102, it returns 103; with no cheques
    ''' the subquery is null, no row passes and coalesce gives 1.
    ''' </summary>
    Function GetChequeNO(bank_id As String) As Integer
        Dim sql As String = "select coalesce(max(cheque_no),0)+1 as cheque_no from cheque_issue c inner join t_master t on t.t_id=c.t_id  where t_date>=(select max(t_date) from t_master inner join cheque_issue on t_master .t_id =cheque_issue .t_id where t_status=11  and bank_id= '" & bank_id & "' ) and t_status=11 and bank_id='" & bank_id & "'"
        Return oDb.selectdata(sql)(0)("cheque_no")
    End Function
    ''' <summary>
    ''' Undoes a bank FD withdrawal: status 91 on the withdrawal, on the transaction in renewal_id
    ''' and, when interest_id is not null, on that one too, then clears encashed_id and renewal_id
    ''' on the bank_fd row. Any failing step rolls everything back. The Integer-parameter
    ''' DeleteFDWithdrawal in the FD file is a separate overload, and an Integer argument selects
    ''' that one.
    ''' </summary>
    Function DeleteFDWithdrawal(tid As Long) As Boolean

        oDb.transbegin()
        If Not UpadateTmasterStatus(tid, 91) Then
            oDb.transrollback()
            Return False
        Else
            Dim sql As String
            sql = "select renewal_id,interest_id from bank_fd where encashed_id=" & tid
            Dim dt As DataTable = oDb.selectdata(sql)
            ' With no bank_fd row encashed by tid, only the withdrawal's own status changes, and
            ' the update below matches nothing and still commits.
            If dt.Rows.Count > 0 Then
                Dim t_id = dt(0)("renewal_id")
                If Not UpadateTmasterStatus(t_id, 91) Then
                    oDb.transrollback()
                    Return False
                ElseIf Not IsDBNull(dt(0)("interest_id")) Then
                    If Not UpadateTmasterStatus(dt(0)("interest_id"), 91) Then
                        oDb.transrollback()
                        Return False
                    End If
                End If
            End If
            sql = "update bank_fd set encashed_id=0,renewal_id=0 where encashed_id=" & tid
            If oDb.execqry(sql) < 0 Then
                oDb.transrollback()
                Return False
            Else
                oDb.transcommit()
                Return True
            End If
        End If

    End Function
    Function DeleteWithdrawal(tid As Long) As Boolean
        oDb.transbegin()
        If Not UpadateTmasterStatus(tid, 91) Then
            oDb.transrollback()
            Return False
        Else
            oDb.transcommit()
            Return True
        End If
    End Function
    ''' <summary>
    ''' Reverses a received FD's encashment found by dep_id. A missing row shows a message and
    ''' returns before any transaction opens. Otherwise, in one transaction, it clears the three
    ''' links on fd_receives, resets adjusted_id on fd_interest rows pointing at the
    ''' interest-adjustment transaction, and sets the encashment, adjustment and transfer
    ''' transactions to status 91.
    ''' </summary>
    Function DeleteDReceivedWithdrawal(dep_id) As Boolean
        Dim sql As Object
        sql = "select encash_id,interest_adjusted_id,interest_transfer_id from fd_receives where
dep_id=" & dep_id
        Dim dt As DataTable = oDb.selectdata(sql)
        If dt.Rows.Count = 0 Then
            MsgBox("Something wrond")
            Return False
        Else
            Dim fd_interest As Object = dt(0)("interest_adjusted_id")
            Dim encash_id = dt(0)("encash_id")
            Dim interest_transfer_id = dt(0)("interest_transfer_id")
            oDb.transbegin()
            ' Matches on encash_id rather than dep_id, so every fd_receives row encashed by the
            ' same transaction is cleared together.
            Dim cr As Object = "update fd_receives set encash_id=0,interest_adjusted_id=0,interest_transfer_id=0 where encash_id=" & encash_id
            If oDb.execqry(cr) < 0 Then
                oDb.transrollback()
                MsgBox("Something wrong")
                Return False
            Else
                Dim cr2 As Object = "update fd_interest set adjusted_id=0 where adjusted_id=" & fd_interest
                If oDb.execqry(cr2) < 0 Then
                    oDb.transrollback()
                    Return False
                Else
                    If Not UpadateTmasterStatus(encash_id, 91) Then
                        oDb.transrollback()
                        MsgBox("Something wrong")
                        Return False
                    ElseIf Not UpadateTmasterStatus(fd_interest, 91) Then
                        oDb.transrollback()
                        MsgBox("Something wrong")
                        Return False
                    ElseIf Not UpadateTmasterStatus(interest_transfer_id, 91) Then
                        oDb.transrollback()
                        MsgBox("Something wrong")
                        Return False
                    Else
                        oDb.transcommit()
                        Return True
                    End If
                End If
            End If

        End If
    End Function

    ''' <summary>
    ''' condition follows t_status=11 directly and needs its own leading " and".
    ''' </summary>
    Public Function GetFD(Optional ByVal condition As String = "") As DataTable
        Dim sql As String = "select * from bank_fd bf inner join t_master tm on tm.t_id =bf.t_id where t_status=11 " & condition
        Return oDb.selectdata(sql)
    End Function
    ''' <summary>
    ''' Only a deposit above 0 does anything: SaveBankFD saves the new deposit, then the old bank_fd
    ''' row (t_id equal to tid) gets renewal_id set to the new t_id. A deposit of 0 just commits.
    ''' SaveBankFD makes its own begin and commit calls inside this method's.
    ''' </summary>
    Function FDRenewalSave(tid As Long, bank_id As String, deposit As Double, ac_no As String, maturity As Date,
                           interest As Double, ByVal old_ac_no As String, fd_id As Integer) As Boolean
        oDb.transbegin()
        Dim org_id As Long = tid
        If deposit > 0 Then
            If Not SaveBankFD(bank_id, ac_no, deposit, maturity, interest, fd_id) Then
                oDb.transrollback()
                Return False
            End If
            Dim cr As String
            cr = "update bank_fd set renewal_id= " & t_id & " where t_id=" & org_id
            If oDb.execqry(cr) < 0 Then
                oDb.transrollback()
                Return False
            End If
        End If
        oDb.transcommit()
        Return True
    End Function

    ''' <summary>
    ''' Returns "yy-yy / n", the two-digit years of getfinyearstart and getfinyearend for dt, with n
    ''' the largest vr_no of that vr_yr among uid's transactions, or 0 when there is none.
    ''' </summary>
    Function GetLastUserVoucher(dt As String) As String
        Dim st As Date = getfinyearstart(dt)
        Dim en As Date = getfinyearend(dt)
        Dim vr_year As String = Format(st, "yy") & "-" & Format(en, "yy")
        Dim vr_no As Integer = 0
        Dim cr As String = "Select max(vr_no) as vr from payment_trans v inner join t_master t on t.t_id=v.t_id 
                where vr_yr='" & vr_year & "'  and u_id=" & uid
        Dim dt1 As DataTable = oDb.selectdata(cr)
        If Not IsDBNull(dt1(0)("vr")) Then
            vr_no = Trim(dt1(0)("vr"))
        Else
            vr_no = 0
        End If

        Return vr_year & " / " & vr_no
    End Function
    ''' <summary>
    ''' Finds a voucher by number and year together and leaves out rows with t_status 21; the
    ''' cheque_issue join is a left join, so vouchers without a cheque still return.
    ''' </summary>
    Function GetVoucherDetailsForEdit(vrno As Integer, vryr As String) As DataTable
        Dim sql As String = "select * from payment_trans v inner join t_master t on t.t_id=v.t_id inner join t_details d on d.t_id=t.t_id  inner join coa on coa.acc_code=d.a_code left join entities e on e.ent_id=d.sub_code  left join cheque_issue ci on ci.t_id=t.t_id  where vr_no=" & vrno & " and vr_yr='" & vryr & "'  and t_status<>21"
        Return oDb.selectdata(sql)
    End Function

    ''' <summary>
    ''' Returns the t_id read after TransSave, or 0 on failure, so callers test for 0 rather than
    ''' False.
    ''' </summary>
    Function SaveExpenses(ByVal ent_name As String, dt As Date) As Long
        oDb.transbegin()
        If Not TransSave() Then
            oDb.transrollback()
            Return 0
        Else
            Dim tid As Integer = t_id
            oDb.transcommit()
            Return tid
        End If
    End Function
    Function GetVrYear() As DataTable
        Dim sql As String
        sql = "select distinct vr_yr from payment_trans"
        Return oDb.selectdata(sql)
    End Function
    Function GetVoucherDetailswithtid(ByVal tid As Long) As DataTable
        Dim sql As String = "select * from payment_trans v inner join t_master t on t.t_id=v.t_id inner join t_details d on d.t_id=t.t_id  inner join coa on coa.acc_code=d.a_code left join entities e on e.ent_id=d.sub_code  where t.t_id=" & tid & " and t_status<>21"
        Return oDb.selectdata(sql)
    End Function
    ''' <summary>
    ''' Gives the transaction the status tstat in its own transaction; the caller chooses the code.
    ''' </summary>
    Function TransDelete(ByVal tid As Long, ByVal tstat As Integer) As Boolean
        oDb.transbegin()
        If UpadateTmasterStatus(tid, tstat) Then
            oDb.transcommit()
            Return True
        Else
            oDb.transrollback()
            Return False
        End If
    End Function
    ''' <summary>
    ''' Balance of an account, or of one sub_code under it when sub_acc is not "0". The opening is
    ''' the summed type-1000 amount on the latest type-1000 date on or before dt, falling back to
    ''' the financial-year start; movements of all other types from that date are then added as
    ''' debit minus credit.
    ''' </summary>
    Function GetAccBalance(acc_code As String, sub_acc As String, ByVal dt As String, Optional type As String = "ob") As Double
        Dim con1 As String = ""
        If sub_acc = "0" Then
            con1 = " and a_code=" & acc_code
        Else
            con1 = " and a_code=" & acc_code & " and sub_code='" & sub_acc & "'"
        End If
        Dim sql As String = "select max(t_date) as t_date from t_master tm inner join t_details td on td.t_id=tm.t_id where t_status=11 " &
            " and  t_date<='" & dt & "' and  t_type=1000" & con1
        Dim dt1 As DataTable = oDb.selectdata(sql)
        Dim dtm As String = ""
        If dt1.Rows.Count > 0 Then
            If Not IsDBNull(dt1(0)("t_date")) Then
                dtm = Format(dt1(0)("t_date"), "yyyy-MM-dd")
            Else
                dtm = Format(getfinyearstart(dt), "yyyy-MM-dd")
            End If
        Else
            dtm = Format(getfinyearstart(dt), "yyyy-MM-dd")
        End If
        sql = "select sum(amount) as amount from t_details t inner join t_master m on m.t_id=t.t_id  where t_date='" & dtm & "' and t_type=1000 and m.t_status=11 " & con1 & " group by a_code"
        Dim dt2 As DataTable = oDb.selectdata(sql)
        Dim bal1 As Double = 0, bal As Double = 0
        If dt2.Rows.Count > 0 Then
            bal1 = dt2(0)("amount")
        Else
            bal1 = 0
        End If
        Dim st As String = ""
        If type = "ob" Then
            ' "ob" stops the movements a day before dt, giving the balance at the start of dt; any
            ' other type includes dt itself.
            st = Format(DateAdd("d", -1, dt), "yyyy-MM-dd")
        Else
            st = dt
        End If
        sql = "select coalesce(sum(case when debit=1 then amount else 0 end ) - sum(case when debit=0 then amount else 0 end),0) as balance  from t_details t inner join t_master on t_master.t_id=t.t_id where t_status=11 " & con1 & " and  t_type<>1000 and t_date between '" & dtm & "' and '" & st & "'"
        Dim dt3 As DataTable = oDb.selectdata(sql)
        If dt3.Rows.Count > 0 Then
            bal = dt3(0)("balance")
        Else
            bal = 0
        End If
        ' With an opening of 500 and movements of 200 debit and 50 credit in the range, the result
        ' is 500 + 150 = 650.
        Return bal1 + bal
    End Function
End Class
