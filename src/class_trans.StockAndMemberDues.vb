Partial Public Class class_trans
    ''' <summary>
    ''' Records an opening stock batch for the item entered on frm_Op_stocks1. TransSave creates the
    ''' transaction, and a new stock_trans_master batch is inserted with the quantity as stock_in. A
    ''' matching stock_trans_details line is then written with the current t_type.
    ''' </summary>
    Public Function SaveOpeningStockPurchase() As Boolean 'item opening purchase
        oDb.transbegin()
        If TransSave() = False Then
            oDb.transrollback()
            Return False
        End If
        ' The batch number is one above the current largest stock_id, or 1 when there are none.
        Dim q = "select coalesce(max(stock_id)+1,1)as st_id from stock_trans_master"
        Dim stid = oDb.selectdata(q)(0)("st_id")
        Dim btch_no = frm_Op_stocks1.txt_batch.Text
        Dim ite_id As Integer
        ' A non-integer item id stops the save with a rollback. mrp, rate and quantity go through
        ' Val, which yields 0 for non-numeric text instead of failing.
        If Not Integer.TryParse(frm_Op_stocks1.txt_item_id.Text, ite_id) Then
            oDb.transrollback()
            Return False
        End If
        Dim uni = frm_Op_stocks1.txt_uni.Text
        Dim expdt = frm_Op_stocks1.txt_exp_dt.Value
        Dim mrp = Val(frm_Op_stocks1.txt_mrp.Text)
        Dim rate = Val(frm_Op_stocks1.txt_rt.Text)
        Dim qty = Val(frm_Op_stocks1.txt_qty.Text)
        Dim sql = "insert into stock_trans_master(t_id,stock_id,batch_no,item_id,exp_dt,mrp,rate,stock_in,stock_out)values
                        (" & t_id & "," & stid & ",'" & Replace(btch_no, "'", "''") & "'," & ite_id & ",
                        '" & Format(expdt, "yyyy-MM-dd") & "'," & mrp & "," & rate & "," & qty & ",0)"
        If oDb.execqry(sql) < 0 Then
            oDb.transrollback()
            Return False
        End If
        Dim sqlq2 = "insert into stock_trans_details(t_id,stock_id,item_id,t_type,qty)
                    values(" & t_id & "," & stid & "," & ite_id & ",'" & t_type & "','" & qty & "')"
        If oDb.execqry(sqlq2) < 0 Then
            oDb.transrollback()
            Return False
        End If
        oDb.transcommit()
        Return True
    End Function
    ''' <summary>
    ''' Returns opening stock rows by joining each batch to its stock lines, its transaction, its
    ''' item and the debit lines of the transaction. A transaction with several debit lines repeats
    ''' each stock row. con follows "debit=1" and must start with " and".
    ''' </summary>
    Public Function GetOpeningStocks(Optional con As String = "") As DataTable
        Dim sql = "select * from stock_trans_master  sm inner join stock_trans_details sd on sd.stock_id =sm.stock_id inner join t_master tm on tm.t_id =sm.t_id inner join
                (select s.* from stock_items s inner join dm on s.dm_id=dm.dm_id where dm_status=11) si on si.item_id =sm.item_id inner join t_details td on td.t_id =tm.t_id where t_status=11 and debit=1" & con
        Return oDb.selectdata(sql)
    End Function
    ''' <summary>
    ''' Inserts one loan_repayments row inside its own begin and commit. Text values have their
    ''' quotes doubled, and upto_dt is written as yyyy-MM-dd.
    ''' </summary>
    Public Function SaveloanRepayement(t_id As Long, ent_id As String, loan_id As Integer, upto_dt As Date, principal As Double, interest As Double, emp_code As Integer) As Boolean
        oDb.transbegin()
        Dim sql = "insert into loan_repayments (t_id,ent_id,loan_id,upto_dt,principal,interest,emp_code) values 
         (" & t_id & ",'" & Replace(ent_id, "'", "''") & "','" & loan_id & "','" & Format(upto_dt, "yyyy-MM-dd") & "',
        " & principal & "," & interest & "," & emp_code & ")"
        If oDb.execqry(sql) < 0 Then
            oDb.transrollback()
            Return False
        End If
        oDb.transcommit()
        Return True
    End Function
    ''' <summary>
    ''' Inserts a member due and, for credit entries (dr 0), marks the salary_recovery rows of the
    ''' bill as paid by the transaction. The t_id and bill_id it uses are first derived from tid and
    ''' bill_id, as traced below.
    ''' </summary>
    Public Function SaveMemberDues(due_date As Date, tid As Long, bill_id As Long, loan_id As Integer, entid As String, emp_code As Integer, loan_no As String, acc_code As Integer, amount As Double, dr As Integer, Optional oldtid As Long = -1) As Boolean
        oDb.transbegin()
        ' When tid is below 0, a new transaction is created and a bill_id of -1 takes the t_id as
        ' it stands after TransSave, so both columns hold the same number.
        If tid < 0 Then
            If TransSave() = False Then
                oDb.transrollback()
                Return False
            End If
            If bill_id = -1 Then
                bill_id = t_id
            End If
        Else
            ' When tid is 0 or more, a bill_id of -1 still creates a new transaction to serve as
            ' the bill, and the class field t_id is then overwritten with tid. Example: tid 500
            ' and bill_id -1 give a bill_id equal to the t_id after TransSave, and leave t_id at
            ' 500 after the call.
            If bill_id = -1 Then
                If TransSave() = False Then
                    oDb.transrollback()
                    Return False
                End If
                bill_id = t_id
            End If
            t_id = tid
        End If
        Dim sql = "insert into member_dues(id,t_id,bill_id,loan_id,loan_no,due_date,acc_code,ent_id,emp_code,amount,dr) values
                     ((select coalesce(max(id)+1,1) from member_dues)," & t_id & "," & bill_id & "," & loan_id & ",'" & Replace(loan_no, "'", "''") & "','" & Format(due_date, "yyyy-MM-dd") & "'," & acc_code & ",'" & Replace(entid, "'", "''") & "'," & emp_code & ",
                     " & amount & "," & dr & ")"
        If oDb.execqry(sql) < 0 Then
            oDb.transrollback()
            Return False
        Else
            If dr = 0 Then
                ' For dr 0, the salary_recovery rows with this bill_id get paid_id set to the t_id
                ' derived above.
                Dim qry As String = "Update  salary_recovery set paid_id=" & t_id & " where bill_id=" & bill_id
                If oDb.execqry(qry) < 0 Then
                    oDb.transrollback()
                    Return False
                End If
            End If
            oDb.transcommit()
            Return True
        End If

    End Function
    ''' <summary>
    ''' Performs the same member_dues insert as SaveMemberDues, but writes tid and bill_id exactly
    ''' as given. There is no TransSave and no salary_recovery update, and the class field t_id is
    ''' left unchanged.
    ''' </summary>
    Public Function MemeberDuesSaveWithoutSalaryrecoveryUpdate(due_date As Date, tid As Long, bill_id As Long, loan_id As Integer, entid As String, emp_code As Integer, loan_no As String, acc_code As Integer, amount As Double, dr As Integer, Optional oldtid As Long = -1) As Boolean
        oDb.transbegin()
        Dim sql = "insert into member_dues(id,t_id,bill_id,loan_id,loan_no,due_date,acc_code,ent_id,emp_code,amount,dr) values
                     ((select coalesce(max(id)+1,1) from member_dues)," & tid & "," & bill_id & "," & loan_id & ",'" & Replace(loan_no, "'", "''") & "','" & Format(due_date, "yyyy-MM-dd") & "'," & acc_code & ",'" & Replace(entid, "'", "''") & "'," & emp_code & ",
                     " & amount & "," & dr & ")"
        If oDb.execqry(sql) < 0 Then
            oDb.transrollback()
            Return False
        Else

            oDb.transcommit()
            Return True
        End If

    End Function
    ''' <summary>
    ''' Sets a loan's status, using "Closed" when no status is given.
    ''' </summary>
    Public Function LoanClosure(loan_id As Integer, Optional status As String = "") As Boolean
        oDb.transbegin()
        If status = "" Then
            status = "Closed"
        End If
        Dim qry As String = "update loan_application set status='" & Replace(status, "'", "''") & "' where loan_id=" & loan_id
        If oDb.execqry(qry) < 0 Then
            oDb.transrollback()
            Return False
        End If
        oDb.transcommit()
        Return True
    End Function
    ''' <summary>
    ''' Saves a purchase. Supplier, invoice and cheque values from frm_item_puchase are stored in
    ''' class fields before TransSave runs. Each arrayGoods row then becomes its own stock batch
    ''' plus a stock line under t_id. An empty arrayGoods commits the transaction without any
    ''' batches.
    ''' </summary>
    Public Function SaveStockPurchase() As Boolean
        oDb.transbegin()
        cheque_no = Val(frm_item_puchase.txt_chqueno.Text)
        entity_id = frm_item_puchase.cmb_supplier.SelectedValue
        inv_no = frm_item_puchase.txt_invoice.Text
        inv_dt = frm_item_puchase.txt_invoce_dt.Text
        If TransSave() = False Then
            oDb.transrollback()
            Return False
        End If
        If arrayGoods.Rows.Count > 0 Then

            For i = 0 To arrayGoods.Rows.Count - 1
                Dim stid As Integer = 0
                ' The next stock_id is read inside the loop, after the previous row's insert in
                ' the same transaction, so consecutive rows get consecutive numbers. For example,
                ' if 40 is the largest id, three rows get 41, 42 and 43.
                Dim q = "select coalesce(max(stock_id)+1,1)as st_id from stock_trans_master"
                stid = oDb.selectdata(q)(0)("st_id")
                Dim sql = "insert into stock_trans_master(t_id,stock_id,batch_no,item_id,exp_dt,mrp,rate,stock_in,stock_out)values
                        (" & t_id & "," & stid & ",'" & Replace(arrayGoods(i)("batch_no").ToString(), "'", "''") & "'," & arrayGoods(i)("item_id") & ",
                        " & " '" & Format(arrayGoods(i)("exp_dt"), "yyyy-MM-dd") & "',
                 " & arrayGoods(i)("mrp") & "," & arrayGoods(i)("rate") & "," & arrayGoods(i)("qty") & ",0)"
                If oDb.execqry(sql) < 0 Then
                    oDb.transrollback()
                    Return False
                End If
                If StockTransDetailSave(stid, arrayGoods(i)("item_id"), arrayGoods(i)("qty")) = False Then
                    oDb.transrollback()
                    Return False
                End If
            Next
        End If
        oDb.transcommit()
        Return True
    End Function
    ''' <summary>
    ''' Writes one stock movement line with the current t_type. A tid below 0, which is the default,
    ''' means the class field t_id is used.
    ''' </summary>
    Public Function StockTransDetailSave(stock_id As Integer, item_id As Integer, qty As Double, Optional tid As Long = -1) As Boolean
        oDb.transbegin()
        If tid < 0 Then
            tid = t_id

        End If
        Dim sql = "insert into stock_trans_details(t_id,stock_id,item_id,t_type,qty)values
                (" & tid & "," & stock_id & ",'" & item_id & "'," & t_type & ",'" & qty & "')"
        If oDb.execqry(sql) < 0 Then
            oDb.transrollback()
            Return False

        End If
        oDb.transcommit()
        Return True
    End Function
    ''' <summary>
    ''' Returns purchase details per stock line, together with the invoice, supplier, item and the
    ''' transaction's debit lines. The cheque join is a left join, so purchases without a
    ''' cheque_collections row still appear. condition must start with " and".
    ''' </summary>
    Public Function GetStockPurchase(Optional condition As String = "") As DataTable
        Dim sql = "Select td.amount As tot_amnt,tm.t_id,sm.stock_id,sd.item_id,sd.t_type,exp_dt,batch_no,  sale_profit,qty ,rate,mrp,suppl_id,invoice_no,invoice_dt,cheque_no ,ent_name,group_id ,item_name,exp_dt,batch_no , item_unit,a_code,t_date from stock_trans_master sm inner join stock_trans_details sd On sd.t_id=sm.t_id and sm.stock_id=sd.stock_id and sm.item_id=sd.item_id inner join invoice_master id On id.t_id =sm.t_id left join cheque_collections  cc On cc.t_id =sm.t_id inner join (Select e.* from entities e inner join dm On dm.dm_id=e.dm_id where dm_status=11 )t1 On t1.ent_id =id.suppl_id  inner join (Select s.* from stock_items s inner join dm  On dm.dm_id =s.dm_id
                        where dm_status=11 )si
                      on si.item_id=sd.item_id inner join  t_details td on td.t_id=sm.t_id inner join t_master tm on tm.t_id=sm.t_id where t_status =11 and debit=1 " & condition
        Return oDb.selectdata(sql)
    End Function
    ''' <summary>
    ''' Lists batches that still have stock (stock_in above stock_out) from transactions and items
    ''' with status 11, with stock as the remaining quantity. condition is inserted before the order
    ''' by. Rows are grouped by item and sorted by stock_id, so an item's batches appear in the
    ''' order they were created.
    ''' </summary>
    Public Function GetStockForSale(Optional condition As String = "") As DataTable
        Dim sql = "select * , (stock_in-stock_out) as stock from stock_trans_master st inner join (select item_name,item_id,item_unit,sale_profit from stock_items  si inner join 
                    dm on si.dm_id=dm.dm_id where dm_status=11)t1 on t1.item_id=st.item_id inner join t_master tm 
                    on tm.t_id=st.t_id where t_status=11 and stock_in>stock_out" & condition & " order by st.item_id,stock_id"
        Return oDb.selectdata(sql)
    End Function
    ''' <summary>
    ''' Lists purchase invoices from transactions with status 11, together with the supplier's name.
    ''' </summary>
    Public Function GetStockPurchase1(Optional con As String = "") As DataTable
        Dim sql = "select invoice_no ,t.t_id,suppl_id ,ent_name from invoice_master id inner join (select e.* from  entities e inner join dm on dm.dm_id=e.dm_id where dm_status=11 )t1 on t1.ent_id =id .suppl_id inner join t_master t on t.t_id=id.t_id where t_status=11" & con
        Return oDb.selectdata(sql)
    End Function
    ''' <summary>
    ''' Creates a transaction through TransSave without adding any further rows, and returns its
    ''' t_id, or 0 on failure.
    ''' </summary>
    Public Function ExistingLoanTsave() As Long
        oDb.transbegin()
        If TransSave() = False Then
            oDb.transrollback()
            Return 0
        End If

        oDb.transcommit()
        Return t_id
    End Function
    Public Function GetExistingLoan(Optional con As String = "") As DataTable
        ' Joins each loan to the loan_payment row whose t_id equals paid_id, to its loan_setup
        ' row, to the borrower and to an optional guarantor. Loans without a matching loan_payment
        ' row are left out. con must start with " and".
        Dim sql = "select principal,pay_dt,la.memb_no,la.dm_id,ent_name,gurantor,guar_memb_no,t.t_id,t_date,type_id,la.dm_id,la.ent_id,lp.emp_code,lp.loan_id,loan_no,apply_dt, loan_amount ,la.acc_code ,loan_interest ,loan_desc,lp.loan_emi,loan_period,paid_id,insurance  from  loan_application la left join loan_guarantor lg on lg.loan_id =la.loan_id and lg.dm_id=la.dm_id inner join loan_payment lp  on lp.loan_id=la.loan_id and lp.t_id=la.paid_id inner join loan_setup ls on ls.acc_code =la.acc_code inner join (select   ent_id,ent_name from entities e inner join dm on dm.dm_id=e.dm_id where dm_status=11)t1 on  t1.ent_id =la.ent_id inner join t_master t on t.t_id =la.paid_id  inner join dm on dm.dm_id=la.dm_id  where dm_status=11 " & con
        Return oDb.selectdata(sql)
    End Function
    Public Function GetExistingLoanShort(Optional con As String = "") As DataTable
        ' Returns a shorter loan list with the newest loan_id first. con comes before the order by
        ' and must start with " and".
        Dim sql = "select principal,la.*,ent_name from loan_application la inner join (select e.* from entities e inner join dm on dm.dm_id=e.dm_id   where dm_status=11)t1 on t1.ent_id=la.ent_id inner join dm on dm.dm_id =la.dm_id  inner join loan_payment lp on lp.t_id=la.paid_id   where dm_status =11 " & con & " order by loan_id desc"
        Return oDb.selectdata(sql)
    End Function
    ''' <summary>
    ''' Opens no transaction of its own, so it runs inside the caller's, as it does in DeleteRd. It
    ''' marks the transaction with status 91.
    ''' </summary>
    Public Function DeleteTransData(tid) As Boolean
        If UpadateTmasterStatus(tid, 91) = False Then
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Reads the rd_receives row of the transaction before any transaction is opened. If there is
    ''' no row, it shows "No data" and returns False. Only the first row's dep_id and rd_acc_no are
    ''' used.
    ''' </summary>
    Public Function DeleteRd(tid) As Boolean
        Dim sql = "select * from rd_receives where t_id=" & tid
        Dim dt As DataTable = oDb.selectdata(sql)
        If dt.Rows.Count = 0 Then
            MsgBox("No data", MsgBoxStyle.OkOnly, title)
            Return False
        End If
        Dim rd_accno = dt(0)("rd_acc_no")
        Dim dep_id = dt(0)("dep_id")
        oDb.transbegin()
        ' member_dues rows are matched on loan_id equal to dep_id and loan_no equal to rd_acc_no.
        ' A failure here or in DeleteTransData undoes both steps.
        Dim qry = "delete from member_dues where loan_id=" & dep_id & " and loan_no='" & rd_accno & "'"

        If oDb.execqry(qry) < 0 Then
            oDb.transrollback()
            MsgBox("Error", MsgBoxStyle.OkOnly, title)
            Return False
        End If

        If DeleteTransData(tid) = False Then
            oDb.transrollback()
            MsgBox("Error", MsgBoxStyle.OkOnly, title)
            Return False
        End If
        oDb.transcommit()
        Return True
    End Function
    ''' <summary>
    ''' Approves a membership. TransSave creates the transaction, and a memb_share row is recorded.
    ''' The memb_profile row for dmid then gets a member number and the approving t_id. Finally, the
    ''' shares_applied row of the application is linked to the same t_id.
    ''' </summary>
    Public Function SaveMembershipApproval(dmid As Long, resl_no As String, no_of_share As Integer, amnt As Double, entid As String, appl_amnt As Double, appl_tid As Long) As Boolean
        oDb.transbegin()
        If TransSave() = False Then
            oDb.transrollback()
            Return False
        End If
        Dim qry1 = "insert into memb_share (t_id,memb_id,no_of_shares,share_value,approval_resl,appli_fee) values(" & t_id & ",'" & Replace(entid, "'", "''") & "', " & no_of_share & "," & amnt & ",'" & Replace(resl_no, "'", "''") & "'," & appl_amnt & ")"
        If oDb.execqry(qry1) < 0 Then
            oDb.transrollback()
            Return False
        End If
        ' The member number is one above the largest number below 9999, or 1 if there is none, so
        ' numbers of 9999 and above are ignored. Example: with 120 and 10000 in use, the next
        ' number is 121.
        Dim q = "select coalesce(max(memb_no)+1,1)as membno from memb_profile  where memb_no <9999"
        Dim membno = oDb.selectdata(q)(0)("membno")
        Dim sql As String = "update  memb_profile set memb_no=" & membno & ", approv_id=" & t_id & " " &
                                "where dm_id=" & dmid & " "
        If oDb.execqry(sql) < 0 Then
            oDb.transrollback()
            Return False
        End If
        Dim sql1 As String = "update shares_applied set approve_id=" & t_id & " where t_id=" & appl_tid
        If oDb.execqry(sql1) < 0 Then
            oDb.transrollback()
            Return False
        End If
        oDb.transcommit()
        Return True
    End Function
    Public Function GetItem(Optional con As String = "") As DataTable
        ' Matches stock items whose name contains the text typed in frm_bill_item.txt_itm_name.
        ' Quotes are doubled, but % and _ in the text still act as LIKE wildcards.
        Dim sql = "Select * from stock_items where (item_name LIKE '%" & Replace(frm_bill_item.txt_itm_name.Text, "'", "''") & "%')"
        Return oDb.selectdata(sql)
    End Function
    Public Function GetStock(itemid As Integer, stock_id As Integer) As Double
        ' Computes the stock of one batch over transactions with status 11. Lines of t_type 14 and
        ' 1000 add to it, while lines of t_type 18 and lines whose t_id is below 1000 subtract.
        ' Example: 50 under type 14, 5 under type 18 and 3 under another type with a t_id below
        ' 1000 give 42.
        Dim sql = "select ((sum(case when std.t_type=14 then qty else 0 end )+sum(case when std.t_type=1000 then qty  else 0 end)-sum(case when std.t_id<1000 then qty else 0 end ))-sum(case when std.t_type=18 then qty else 0 end ))as stock,stock_id from 
                    stock_trans_details std  inner join t_master t on t.t_id=std.t_id where t_status=11 and item_id=" & itemid & " and std.stock_id=" & stock_id & "
                    group by stock_id,item_id"
        Dim dt = oDb.selectdata(sql)
        ' No matching lines means the batch has no movements in transactions with status 11, and
        ' this is returned as 0.
        If dt.Rows.Count = 0 Then
            Return 0
        End If
        Return dt(0)("stock")

    End Function
    ''' <summary>
    ''' Returns the first day of the financial year that contains currdate, taking the month of
    ''' GetAccountStartDate as the start. Example: with start month 4, month 5 of year Y gives
    ''' 01/04/Y, and month 2 gives 01/04 of Y-1.
    ''' </summary>
    Public Function getfinyearstart(currdate As Date) As Date
        Dim myear As Integer = Format(currdate, "MM")
        Dim myear1 As Integer = Format(currdate, "yyyy")
        Dim startmonth As String = Format(GetAccountStartDate(), "MM")

        If myear >= startmonth Then
            Return "01/" & startmonth & "/" & myear1 & ""
        Else
            Return "01/" & startmonth & "/" & myear1 - 1 & ""
        End If

    End Function
    ''' <summary>
    ''' Returns the last day of that financial year, which is the day before the first of the start
    ''' month. Example: with start month 4 that day is 31/03, so month 5 of year Y gives 31/03 of
    ''' Y+1, and month 2 gives 31/03/Y.
    ''' </summary>
    Public Function getfinyearend(currdate As Date) As Date
        Dim startmonth As Integer = Format(currdate, "MM")
        Dim startmonth1 As Integer = Format(currdate, "yyyy")
        Dim acc_start As Date = GetAccountStartDate()
        Dim firstDayOfMonth As String = Format(acc_start, "MM")
        Dim startDate As Date = "01/" & Format(acc_start, "MM") & "/" & startmonth1
        Dim sdt As String = Format(DateAdd(DateInterval.Day, -1, startDate), "dd/MM")
        If startmonth >= firstDayOfMonth Then
            getfinyearend = sdt & "/" & startmonth1 + 1 & ""

        Else
            getfinyearend = sdt & "/" & startmonth1 & ""
        End If
        Return Format(getfinyearend, "dd/MM/yyyy")
    End Function
    Public Function SaveOB(tid As Long, acc_code As Integer, acc_sub_code As Integer, amt As Double, dr As Integer) As Boolean

        Return True
    End Function

End Class
