Partial Public Class class_trans

    ''' <summary>
    ''' Saves a stock return as one database transaction. TransSave runs first, and then each row of
    ''' arrayGoods is written as a stock detail with a -1 sign. Any failure rolls back everything
    ''' saved so far, including the header written by TransSave.
    ''' </summary>
    Function SaveStockReturns(pur_tid) As Boolean
        oDb.transbegin()
        ' The supplier is the returns screen's own (it read the purchase screen's).
        entity_id = frm_purchase_returs.cmb_supplier.SelectedValue
        Dim i As Integer
        If TransSave() = False Then
            oDb.transrollback()
            Return False
        Else
            If arrayGoods.Rows.Count > 0 Then
                For i = 0 To arrayGoods.Rows.Count - 1
                    ' Every goods row gets a detail line, whatever t_type is. The last argument -1
                    ' gives the line its sign.
                    If StockTransDetailSave(arrayGoods(i)("stock_id"), arrayGoods(i)("item_id"), arrayGoods(i)("qty"), -1) = False Then
                        oDb.transrollback()
                        Return False
                    Else
                        ' Stock-out is updated only when t_type is 53. For any other type, only
                        ' the detail rows are written.
                        If t_type = 53 Then
                            If UpdateStockOut(arrayGoods(i)("stock_id"), arrayGoods(i)("item_id"), arrayGoods(i)("qty")) = False Then
                                oDb.transrollback()
                                Return False
                            End If
                        End If
                    End If
                Next
            End If
            oDb.transcommit()
            Return True

        End If

    End Function
    ''' <summary>
    ''' Reverses a saved return inside one transaction. It sets the header to status 91, undoes the
    ''' stock-out for each detail row, and then deletes the stock rows. If the transaction has no
    ''' detail rows, it rolls back and returns False, so the status change is not kept either.
    ''' </summary>
    Function DeletePurchaseReturs(tid As Long) As Boolean
        oDb.transbegin()

        If UpadateTmasterStatus(tid, 91) = False Then
            oDb.transrollback()
            Return False
        Else
            Dim sql As String = "select * from stock_trans_details where t_id=" & tid
            Dim dt As DataTable = oDb.selectdata(sql)
            If dt.Rows.Count = 0 Then
                oDb.transrollback()
                Return False

            Else
                For i = 0 To dt.Rows.Count - 1
                    ' The quantity is passed with its sign flipped, so a detail qty of 5 is sent
                    ' as -5. This is the opposite sign to what SaveStockReturns passes for the
                    ' same row.
                    If UpdateStockOut(dt(i)("stock_id"), dt(i)("item_id"), dt(i)("qty") * -1) = False Then
                        oDb.transrollback()
                        Return False
                    End If
                Next
                ' The stock rows are deleted only after every UpdateStockOut call has succeeded.
                ' The loop above reads them, so they must still exist until then.
                If DeleteFromStockTrans(tid) = False Then
                    oDb.transrollback()
                    Return False
                Else
                    oDb.transcommit()
                    Return True
                End If
            End If

        End If

    End Function
    ''' <summary>
    ''' Saves a round-off voucher through TransSave. It then links that voucher to a payment by
    ''' inserting into round_off_trans, using the class field t_id as it stands after TransSave.
    ''' </summary>
    Function SaveRoundoffDifference(pay_id As Long, acode As Integer, amt As Double) As Boolean

        oDb.transbegin()

        If TransSave() = False Then
            oDb.transrollback()
            Return False
        Else
            Dim sql As String = "insert into round_off_trans (t_id,payment_id,acc_code,amt) 
        values(" & t_id & "," & pay_id & "," & acode & "," & amt & ")"
            ' Only a negative execqry result counts as failure here. A result of zero still
            ' commits.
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
    ''' Returns the distinct account heads (a_code and acc_name) that still have an unpaid bill for
    ''' one entity. A bill's paid amount is the sum of its repayments under status 11 headers, and a
    ''' bill with no repayments counts as 0 paid. For example, a bill of 1000 with 400 repaid is
    ''' listed; one with 1000 repaid is not.
    ''' </summary>
    Function GetBillTypesDue(entId As String) As DataTable
        ' substring(a_code,1,5) compares the first five characters of the code. For example, a
        ' code 44001003 matches the 44001 group. Credit lines qualify for any type, and debit
        ' lines qualify only under t_type 53.
        Dim sql As String = "select distinct a_code,acc_name from( select t1.bill_id,a_code,sub_code,amount as bill_amount ,
            case when amnt is null then 0 else amnt end as paid_amnt,acc_name from (select td.t_id as bill_id,a_code,
            sub_code,amount from t_details td inner join t_master tm on tm.t_id=td.t_id where t_status=11 and 
            ((substring(a_code,1,5) in(44001,42002) and debit=0 ) or(substring(a_code,1,5) in(44001,42002) and debit=1 and t_type=53))) t1 left join 
			(select sum(amount)as amnt,bill_id from 
            repayment_trans rt inner join t_master tm on tm.t_id =rt.t_id where t_status=11group by bill_id)t2
            on t1.bill_id=t2.bill_id inner join coa on coa.acc_code =a_code where sub_code='" & Replace(entId, "'", "''") & "' )tt
            where bill_amount >paid_amnt "
        Return oDb.selectdata(sql)
    End Function
    ''' <summary>
    ''' Does the same job as GetBillTypesDue, but reads trans_details with separate cr_code and
    ''' dr_code columns. Credit codes also accept the 41002 group. The numeric codes are converted
    ''' to varchar before their first five characters are compared.
    ''' </summary>
    Function GetBillTypesDueNew(entId As String) As DataTable
        ' Replace doubles each single quote in entId, so the value stays inside the quoted SQL
        ' literal.
        Dim sql As String = "
			select distinct cr_code as a_code,acc_name from( select t1.bill_id,cr_code,cr_sub_code,amount as bill_amount ,
            case when amnt is null then 0 else amnt end as paid_amnt,acc_name from (select td.t_id as bill_id,cr_code,
            cr_sub_code,amount from trans_details td inner join t_master tm on tm.t_id=td.t_id where t_status=11 and 
            ((substring(convert(varchar(50),cr_code),1,5) in(44001,42002,41002)) or(substring(convert(varchar(50),dr_code),1,5) in(44001,42002) and  t_type=53))) t1 left join 
			(select sum(amount)as amnt,bill_id from 
            repayment_trans rt inner join t_master tm on tm.t_id =rt.t_id where t_status=11group by bill_id)t2
            on t1.bill_id=t2.bill_id inner join coa on coa.acc_code =cr_code where cr_sub_code='" & Replace(entId, "'", "''") & "' )tt
            where bill_amount >paid_amnt  "
        Return oDb.selectdata(sql)
    End Function
    ''' <summary>
    ''' Totals t_type 29 payments per transaction, date, entity name and debit head within a date
    ''' range. Only debit codes in the three listed five-digit groups are included, and rows are
    ''' ordered by date.
    ''' </summary>
    Function GetBillPaymentDetails(dt1 As Date, dt2 As Date) As DataTable
        Dim sql As String = "select sum(amount) as amount,dr_code,ent_name,vw_trans.t_id,t_date from vw_trans inner join 
                    vw_entities ve on ve.ent_id =dr_sub_code where   substring(cast (dr_code as varchar),1,5)in(44001,42002,41002)  and t_type=" & 29 & "
                    and t_date between '" & Format(dt1, "yyyy-MM-dd") & "' and '" & Format(dt2, "yyyy-MM-dd") & "'
                    group by t_date,t_id,ent_name,dr_code order by t_date"
        Return oDb.selectdata(sql)
    End Function
    ''' <summary>
    ''' Sets a bill payment to status 91. If round_off_trans links a round-off voucher to this
    ''' payment, that voucher is set to status 91 too, in the same transaction.
    ''' </summary>
    Function DeleteBillPayment(tid As Long) As Boolean
        oDb.transbegin()
        If UpadateTmasterStatus(tid, 91) = False Then
            oDb.transrollback()
            Return False
        Else
            Dim sql As String = "select t_id from round_off_trans where payment_id=" & tid
            Dim dt As DataTable = oDb.selectdata(sql)
            ' Having no round-off row, or a null t_id, is not an error. Only the first linked row
            ' is handled.
            If dt.Rows.Count > 0 Then
                If IsDBNull(dt(0)("t_id")) = False Then
                    If UpadateTmasterStatus(dt(0)("t_id"), 91) = False Then
                        oDb.transrollback()
                        Return False
                    End If
                End If
            End If
            oDb.transcommit()
            Return True

        End If

    End Function
    ''' <summary>
    ''' Lists t_type 53 transactions between two dates, inclusive. Each one is joined to the entity
    ''' named by its credit sub code.
    ''' </summary>
    Function GetPurchaseReturns(dt1 As Date, dt2 As Date) As DataTable
        Dim sql As String = "select * from vw_trans   vt inner join vw_entities ve on vt.cr_sub_code =ve.ent_id  
        where t_type=" & 53 & " and t_date 
        between '" & Format(dt1, "yyyy-MM-dd") & "' and '" & Format(dt2, "yyyy-MM-dd") & "'"
        Return oDb.selectdata(sql)
    End Function
    ''' <summary>
    ''' Collects every sub code that appears on either side of accounts 10002001 or 10002002. The
    ''' left join keeps a sub code even when it has no entity row; its ent_name is then null.
    ''' </summary>
    Function GetSavingsBanks() As DataTable
        Dim sql As String = "select distinct bank_id,ent_name from(select distinct dr_sub_code as bank_id from 
        vw_trans  where dr_code in (10002001,10002002) 
        union
        select distinct cr_sub_code as bank_id from vw_trans  where cr_code in (10002001,10002002) ) t1 
        left join vw_entities ve on ve.ent_id =t1.bank_id "
        Return oDb.selectdata(sql)

    End Function
    ''' <summary>
    ''' Finds t_type 18 receipts for one member number within a given month. The range runs from the
    ''' first day, built from y and m, to the last day that GetLastDayoftheMonth returns for that
    ''' same first day.
    ''' </summary>
    Function GetSalesForReturns(m As Integer, y As Integer, memb_code As Integer) As DataTable
        Dim dt1 As String = y & "-" & m & "-" & "01"
        Dim dt2 As Date = GetLastDayoftheMonth(y & "-" & m & "-" & "01")
        Dim sql As String = "select t.t_id,t_date,receipt_no ,Amount, dr_sub_code,memb_no,ent_name   from receipts r 
            inner join vw_trans  t on t.t_id=r.t_id inner join vw_members vm on 
            vm.memb_id=dr_sub_code inner join vw_entities ve on ve.ent_id =dr_sub_code  where t_type=18 and
            memb_no=" & memb_code & " and t_date between ' " & dt1 & "' and '" & Format(dt2, "yyyy-MM-dd") & "'"
        Return oDb.selectdata(sql)
    End Function
    ''' <summary>
    ''' Returns the item lines of one sales bill. Items are kept only when their dm record has
    ''' dm_status 11, so lines for other items drop out of the inner join.
    ''' </summary>
    Function SalesDetailsForReturn(tid As Long) As DataTable
        Dim sql As String = "select vt.t_id,vt.Amount ,st.rate ,st.qty ,st.stock_id ,st.item_id,st.amount as item_amount ,item_name from vw_trans  vt inner join sales_details  
st on st.bill_id=vt.t_id inner join (select s.* from stock_items s inner join dm on dm.dm_id=s.dm_id where dm_status=11) si on si.item_id =st.item_id   where vt.t_type=18 and vt.t_id=" & tid
        Return oDb.selectdata(sql)
    End Function
    ''' <summary>
    ''' Gives the next FD account number as the highest number among status 11 headers plus one. For
    ''' example, if the highest is 120 this returns 121, and with no rows coalesce makes it 1.
    ''' </summary>
    Function GetNextFDNo() As Integer
        Dim sql As String = "select coalesce(max(fd_acc_no)+1,1) as fd_no from fd_receives  f inner join t_master t on t.t_id=f.t_id where t_status =11"
        Return oDb.selectdata(sql)(0)("fd_no")

    End Function
    ''' <summary>
    ''' Sums the shares and share value for one member. Only status 11 headers count, and only rows
    ''' whose cancel_resl is null or empty.
    ''' </summary>
    Function GetMemberShareValue(memb_id As String) As DataTable
        Dim sql As String = "select  sum(no_of_shares) as tot_share,sum(share_value) as share_value from memb_share ms inner join t_master tm on tm.t_id=ms.t_id where t_status=11
and (ms.cancel_resl is null or cancel_resl='') and memb_id='" & Replace(memb_id, "'", "''") & " '"
        Return oDb.selectdata(sql)
    End Function
    ''' <summary>
    ''' Saves a voucher through TransSave and then a memb_share row under the same t_id. It returns
    ''' that t_id on success, or 0 on any failure, so callers test the result for zero rather than
    ''' False.
    ''' </summary>
    Function SaveAddidtionalShares(entid As String, Share_no As Integer, shareamnt As Double) As Long
        oDb.transbegin()
        If TransSave() = False Then
            oDb.transrollback()
            Return 0
        Else
            Dim sql As String = "insert into memb_share (t_id, memb_id, no_of_shares, share_value)values(" & t_id & ",'" & Replace(entid, "'", "''") & "', " & Share_no & "," & shareamnt & ")"
            If oDb.execqry(sql) < 0 Then
                oDb.transrollback()
                Return 0
            Else
                oDb.transcommit()
                Return t_id

            End If
        End If
    End Function
    ''' <summary>
    ''' Lists payment vouchers credited to account 10002001. When no entity matches dr_sub_code,
    ''' payee falls back to the voucher's own payee text. cancelled_id is the t_id of a status 11
    ''' cancellation, or 0 if there is none.
    ''' </summary>
    Function ChequeIssued(Optional condition As String = "") As DataTable
        ' condition is appended verbatim after the where clause, so it must begin with its own AND
        ' or ORDER BY.
        Dim sql As String = "select vt.t_id,t_date,t_type,description,dr_code,amount,ent_id,case when ent_name is null then payee else ent_name 
end as payee,vr_no ,vr_yr,pay_ref ,acc_name,cr_sub_code as bank_id,case when cc.t_id is null then 0 else cc.t_id end as cancelled_id
from vw_trans  vt inner join payment_trans pt on pt.t_id=vt.t_id  left join vw_entities ve on ve.ent_id=dr_sub_code  
left join (select c.* from cheques_cancelled c inner join t_master t on t.t_id=c.t_id where t_status=11)cc on cc.issued_id=vt.t_id
inner join coa on coa.acc_code =dr_code 
where cr_code=10002001 " & condition
        Return oDb.selectdata(sql)
    End Function
    ''' <summary>
    ''' Records a cheque cancellation as its own voucher. TransSave runs first, and its t_id is then
    ''' linked to the issuing voucher, with re_issued_id starting at 0.
    ''' </summary>
    Function ChequeCancellSave(issue_tid As Long, reason As String) As Boolean

        oDb.transbegin()
        If TransSave() = False Then
            oDb.transrollback()
            Return False
        Else
            Dim sql As String = "insert into cheques_cancelled (t_id,issued_id,reason,re_issued_id) 
            values(" & t_id & "," & issue_tid & ",'" & Replace(reason, "'", "''") & "',0)"
            ' Unlike SaveRoundoffDifference, this insert must affect at least one row, or the
            ' whole transaction is rolled back.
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
    ''' The date range filters the cancellation voucher (vt), while the cr_code test applies to the
    ''' original issue (vr). condition is appended after the date range.
    ''' </summary>
    Function GetCancelledCheque(dt_from As Date, dt_to As Date, Optional condition As String = "") As DataTable
        Dim sql As String = "select cc.*,vt.description,vt.amount,ent_name from cheques_cancelled cc inner join vw_trans vt on vt.t_id=cc.t_id 
inner join vw_trans vr on vr.t_id=cc.issued_id inner join vw_entities ve on ve.ent_id= vt.cr_sub_code where vr.cr_code=" & 10002001 & "and vt.t_date 
between '" & Format(dt_from, "yyyy-MM-dd") & "' and '" & Format(dt_to, "yyyy-MM-dd") & "'" & condition
        Return oDb.selectdata(sql)
    End Function
    ''' <summary>
    ''' Reads the credit-side (debit=0) lines of one status 11 receipt, ordered by receipt number.
    ''' An empty payee falls back to the entity name found from sub_code.
    ''' </summary>
    Function DataForReceipt(tid As Long) As DataTable
        Dim sql As String = "select t_date,main_code,main_name,acc_code,acc_name,ent_id,case when payee ='' then ent_name else 
                payee end as payee,amount,pay_mod,pay_ref,receipt_no,description
                from t_master tm inner join t_details td on tm.t_id=td.t_id 
             inner join receipts rn on rn.t_id=tm.t_id    inner join 
             coa on coa.acc_code=a_code left join entities et on et.ent_id=sub_code where 
t_status=11 and tm.t_id=" & tid & " and debit=0 order by receipt_no"
        Return oDb.selectdata(sql)
    End Function
    ''' <summary>
    ''' Computes each loan's balance as debits minus credits on accounts whose code starts with
    ''' 11001. For example, 10000 debited and 4000 credited gives 6000. Only loans with a dm_status
    ''' 11 application and a balance above 0 are kept, and con is appended after that filter.
    ''' </summary>
    Function GetLoanBalances(Optional con As String = "") As DataTable

        Dim sql As String = "select *,CONCAT (acc_name,' - ',loan_no ) as loan,CONCAT(acc_code,'-',loan_id) as loan_ac_id
from(select la.memb_no ,la.emp_code ,
ent_name,a_code as acc_code,sub_code as ent_id,sub_id as loan_id,acc_name,loan_no, sum(amount) as balance from
(select sum(case when substring( cast(dr_code as varchar(20)),1,5)='11001' then amount else 0 end) as amount,dr_code as a_code,
dr_sub_code as sub_code,sub_id  from vw_trans  
 where  substring( cast(dr_code as varchar(20)),1,5)='11001'  and t_date>='2025-04-01'  group by dr_code,dr_sub_code,sub_id
 union all
 select sum(case when substring( cast(cr_code as varchar(20)),1,5)='11001' then amount else 0 end)*-1 as amount,cr_code as a_code,
 cr_sub_code as sub_code,sub_id  from vw_trans  
 where  substring( cast(cr_code as varchar(20)),1,5)='11001'  and t_date>='2025-04-01' group by cr_code,cr_sub_code,sub_id) t1  inner join coa on coa.acc_code =t1.a_code 
 inner join( select l.* from loan_application l inner join dm on dm.dm_id=l.dm_id where dm_status=11)la on la.acc_code=t1.a_code  and la.ent_id =t1.sub_code
 and t1.sub_id =la.loan_id inner join vw_entities ve on ve.ent_id =t1.sub_code 
 group by emp_code ,memb_no ,ent_name, la.loan_no, a_code,acc_name,sub_code,sub_id)t2 where balance>0 " & con
        Return oDb.selectdata(sql)
    End Function
    ''' <summary>
    ''' Uses the same balance arithmetic as GetLoanBalances. Here, though, applications must also
    ''' have status 'Active', and no balance filter is applied, so zero or negative balances are
    ''' returned as well.
    ''' </summary>
    Function GetUnclosedLoans(Optional con As String = "") As DataTable

        Dim sql As String = "select *,CONCAT (acc_name,' - ',loan_no ) as loan,CONCAT(acc_code,'-',loan_id) as loan_ac_id
from(select la.memb_no ,la.emp_code ,
ent_name,a_code as acc_code,sub_code as ent_id,sub_id as loan_id,acc_name,loan_no, sum(amount) as balance from
(select sum(case when substring( cast(dr_code as varchar(20)),1,5)='11001' then amount else 0 end) as amount,dr_code as a_code,
dr_sub_code as sub_code,sub_id  from vw_trans  
 where  substring( cast(dr_code as varchar(20)),1,5)='11001'  and t_date>='2025-04-01'  group by dr_code,dr_sub_code,sub_id
 union all
 select sum(case when substring( cast(cr_code as varchar(20)),1,5)='11001' then amount else 0 end)*-1 as amount,cr_code as a_code,
 cr_sub_code as sub_code,sub_id  from vw_trans  
 where  substring( cast(cr_code as varchar(20)),1,5)='11001'  and t_date>='2025-04-01' group by cr_code,cr_sub_code,sub_id) t1  inner join coa on coa.acc_code =t1.a_code 
 inner join( select l.* from loan_application l inner join dm on dm.dm_id=l.dm_id where dm_status=11  and l.status='Active')la on la.acc_code=t1.a_code  and la.ent_id =t1.sub_code
 and t1.sub_id =la.loan_id inner join vw_entities ve on ve.ent_id =t1.sub_code 
 group by emp_code ,memb_no ,ent_name, la.loan_no, a_code,acc_name,sub_code,sub_id)t2  " & con

        Return oDb.selectdata(sql)

    End Function
    ''' <summary>
    ''' con is appended right after the joins, so it must supply its own WHERE clause if it filters.
    ''' </summary>
    Function GetFDTrans(Optional con As String = "") As DataTable
        Dim sql As String = "select bf.*,amount,ent_name from vw_trans vt inner join vw_entities ve on vt.dr_sub_code=ve.ent_id inner join bank_fd bf on 
vt.t_id=bf.t_id " & con
        Return oDb.selectdata(sql)
    End Function
    ''' <summary>
    ''' Lists bills credited to one account code whose amount minus the status 11 statutory payments
    ''' is still above 0. For example, a bill of 500 with 200 paid is returned with paid_amount 200.
    ''' </summary>
    Function GetStatutaryBillDues(acc_code As Integer) As DataTable
        Dim sql As String = "select * from(select t1.t_id as bill_id,t_date,cr_code,cr_sub_code,sub_id,amount,case when paid_amount is null then 0 else paid_amount end as paid_amount,ent_name
from (select * from vw_trans  vt where cr_code=" & acc_code & " and amount>0)t1 left join 
(select sum(amount) as paid_amount ,bill_id from statutary_payments sp inner join t_master t on t.t_id=sp.t_id where t_status=11
group by bill_id) t2 on t2.bill_id=t1.t_id inner join vw_entities ve on ve.ent_id=cr_sub_code)t3 where (Amount -paid_amount) >0"
        Return oDb.selectdata(sql)
    End Function
    ''' <summary>
    ''' Saves a statutory payment voucher through TransSave. It then inserts one statutory_payments
    ''' row under that t_id for each grid row whose paying value is above 0.
    ''' </summary>
    Function SaveStatutaryPayment() As Boolean
        oDb.transbegin()
        If TransSave() = False Then
            oDb.transrollback()
            Return False
        Else
            Dim gr As New DataGridView
            gr = frm_statutary_payments.grid_bills
            Dim sql
            ' An empty grid is only detected after TransSave has run. The rollback here discards
            ' that voucher.
            If gr.Rows.Count = 0 Then
                MsgBox("No bills for saving")
                oDb.transrollback()
                Return False
            End If
            For i = 0 To gr.Rows.Count - 1
                ' Rows with a paying value of 0 or less are skipped, so they create no payment
                ' row.
                If (gr.Rows(i).Cells("paying").Value) > 0 Then
                    sql = "insert into statutary_payments(t_id,bill_id,amount) values(" & t_id & "," & gr.Rows(i).Cells("bill_id").Value & ",
" & gr.Rows(i).Cells("paying").Value & ")"
                    If oDb.execqry(sql) < 1 Then
                        MsgBox("Somthing went wrong")
                        oDb.transrollback()
                        Return False
                    End If
                End If
            Next
            oDb.transcommit()
            Return True
        End If
    End Function
    ''' <summary>
    ''' Nets each bill's member dues for one due date and account, adding dr=1 lines and subtracting
    ''' the rest. Only negative totals are kept. For example, 500 debited and 650 credited gives
    ''' -150, and the row is listed.
    ''' </summary>
    Function getOverRecoveryForRefund(acc_code As Integer, due_date As Date, Optional condition As String = "") As DataTable
        Dim sql As String = "select t1.*,member_name,vm.memb_id  from (select sum(case when dr=1 then amount else (amount*-1) end) as amount,bill_id,acc_code,loan_id,loan_no,emp_code from member_dues
inner join t_master t on t.t_id=member_dues.t_id
where t_status=11 and due_date='" & Format(due_date, "yyyy-MM-dd") & "' and acc_code=" & acc_code & " group by bill_id,acc_code,loan_id,loan_no,emp_code)t1 
inner join vw_active_members vm on vm.emp_code=t1.emp_code where amount<0" & condition
        Return oDb.selectdata(sql)

    End Function
    ''' <summary>
    ''' Uses the same netting as getOverRecoveryForRefund, but is fixed to account 31000007 across
    ''' all due dates. It returns the head's code and name only if some active member has a negative
    ''' total.
    ''' </summary>
    Function GetOverRecoveryHeads() As DataTable

        Dim sql As String = "select distinct t1.acc_code,acc_name from (select sum(case when dr=1 then amount else (amount*-1) end) as amount,bill_id,acc_code,loan_id,loan_no,emp_code from member_dues
inner join t_master t on t.t_id=member_dues.t_id
where t_status=11 and acc_code=31000007 group by bill_id,acc_code,loan_id,loan_no,emp_code)t1 
inner join vw_active_members vm on vm.emp_code=t1.emp_code inner join coa on coa.acc_code=t1.acc_code  where amount<0"
        Return oDb.selectdata(sql)

    End Function

    ''' <summary>
    ''' Saves one refund voucher and then writes a member due line for each grid row with a positive
    ''' refund, all under the voucher's t_id. If any row fails, the whole transaction is rolled
    ''' back.
    ''' </summary>
    Function RecoveryRefundSave(duedate As Date, a_code As Integer) As Boolean

        oDb.transbegin()
        If TransSave() = False Then
            oDb.transrollback()
            Return False
        Else
            Dim gr As DataGridView = frm_recovery_refund.grid_rec
            Dim i As Integer
            For i = 0 To gr.Rows.Count - 1
                ' The DBNull test must come first, because a null cell cannot be compared with 0
                ' on the next line.
                If Not IsDBNull(gr.Rows(i).Cells("refund").Value) Then
                    If gr.Rows(i).Cells("refund").Value > 0 Then
                        Dim bill_id = gr.Rows(i).Cells("bill_id").Value
                        Dim loan_id = gr.Rows(i).Cells("loan_id").Value
                        Dim ent_id = gr.Rows(i).Cells("ent_id").Value
                        Dim emp_code = gr.Rows(i).Cells("emp_code").Value
                        Dim loan_no = gr.Rows(i).Cells("loan_no").Value
                        Dim amnt = gr.Rows(i).Cells("refund").Value
                        ' Each row's own member (ent_id), not the voucher's entity_id.
                        If MemeberDuesSaveWithoutSalaryrecoveryUpdate(duedate, t_id, bill_id, loan_id, ent_id, emp_code, loan_no, a_code, amnt, 1, -1) = False Then
                            oDb.transrollback()
                            Return False
                        End If
                    End If
                End If

            Next
            oDb.transcommit()
            Return True
        End If

    End Function
    ''' <summary>
    ''' Totals t_type 64 amounts per voucher, date and debit head, and adds the head's name.
    ''' condition is placed before the group by, so it must begin with AND.
    ''' </summary>
    Function GetSalaryRecoveryRefund(dt1 As Date, dt2 As Date, Optional condition As String = "") As DataTable
        Dim sql As String = "select t1.*,acc_name from (select sum(amount) as amount,dr_code,t_date,t_id from vw_trans 
                where t_type=" & 64 & " and t_date between '" & Format(dt1, "yyyy-MM-dd") & "' and
                '" & Format(dt2, "yyyy-MM-dd") & "'" & condition & " group by t_id,dr_code,t_date) t1 inner join coa on coa.acc_code=dr_code"
        Return oDb.selectdata(sql)
    End Function
    ''' <summary>
    ''' Lists t_type 45 encashment vouchers in a date range, joined to fd_receives through
    ''' encash_id. Each row carries the origin, closing, renewal, interest-adjustment and
    ''' interest-transfer ids that DeleteFDBorrowingRenew takes.
    ''' </summary>
    Function GetFDBorrowingsRenewed(dt1 As Date, dt2 As Date) As DataTable
        Dim sql As String = "select f.t_id as origin_tid,encash_id as closed_tid,renewed_id , f.amount as fd_amount,interest_adjusted_id,
                vt1.amount as renewed_amount,f.fd_acc_no ,f.ent_id,ent_name,interest_transfer_id
                from vw_trans vt1 inner join fd_receives f on f.encash_id=vt1.t_id inner join vw_entities ve on ve.ent_id=f.ent_id 
                where t_type= " & 45 & " and t_date between '" & Format(dt1, "yyyy-MM-dd") & "' 
                and '" & Format(dt2, "yyyy-MM-dd") & "'"
        Return oDb.selectdata(sql)
    End Function
    ''' <summary>
    ''' Sets the four linked vouchers to status 91, one at a time. It then clears their ids in the
    ''' fd_receives row for tid, all in one transaction. If any step fails, the earlier status
    ''' changes are rolled back.
    ''' </summary>
    Function DeleteFDBorrowingRenew(tid As Long, int_id As Long, cl_id As Long, re_id As Long, int_transfer_id As Long) As Boolean
        oDb.transbegin()
        If UpadateTmasterStatus(int_id, 91) = False Then
            oDb.transrollback()
            Return False
        End If
        If UpadateTmasterStatus(cl_id, 91) = False Then
            oDb.transrollback()
            Return False
        End If
        If UpadateTmasterStatus(re_id, 91) = False Then
            oDb.transrollback()
            Return False
        End If
        If UpadateTmasterStatus(int_transfer_id, 91) = False Then
            oDb.transrollback()
            Return False
        End If
        ' The reset must match at least one fd_receives row. If no row has t_id equal to tid,
        ' everything is rolled back.
        Dim sql As String = "Update fd_receives set interest_adjusted_id=0,encash_id=0,renewed_id=0,interest_transfer_id=0 where t_id=" & tid
        If oDb.execqry(sql) < 1 Then
            oDb.transrollback()
            Return False
        Else
            oDb.transcommit()
            Return True
        End If
    End Function
    ''' <summary>
    ''' Returns one day's transactions whose debit code (dr=1) or credit code (any other dr) starts
    ''' with the two characters in parent_code. For example, code 10002001 matches parent_code '10'.
    ''' The join to coa always uses cr_code.
    ''' </summary>
    Function GetAuditTrans(parent_code As String, dr As Integer, dt As Date) As DataTable
        Dim cond As String = ""
        If dr = 1 Then
            cond = "dr_code"
        Else
            cond = "cr_code"
        End If
        Dim sql As String = "select * from vw_trans  inner join coa on coa.acc_code =cr_code left join vw_entities ve on ve.ent_id =cr_sub_code 
where SUBSTRING (cast(" & cond & " AS VARCHAR(10)),1,2)='" & Replace(parent_code, "'", "''") & "' and t_date='" & Format(dt, "yyyy-MM-dd") & "'"
        Return oDb.selectdata(sql)
    End Function
End Class
