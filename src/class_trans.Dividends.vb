Imports System.Data.SqlClient
Partial Public Class class_trans

    ''' <summary>
    ''' Records one accrued interest entry for a bank FD. TransSave runs inside the transaction
    ''' first so that Me.t_id holds the new transaction id, which the insert then uses as its key.
    ''' Any failure rolls back both steps. int_adjusted_id starts at 0, and SaveFDinterest later
    ''' stamps it when the accrual is settled.
    ''' </summary>
    Public Function SaveBankFDReceivables(ByVal bank_id As String, ByVal fd_tid As Long, ByVal dt_upto As Date, ByVal amt As Double) As Boolean
        oDb.transbegin()
        Dim res As Boolean
        res = TransSave()
        If (res = False) Then
            oDb.transrollback()
            Return False
        End If

        ' The date goes in as a yyyy-MM-dd literal, and amt is concatenated using its default
        ' string conversion.
        Dim qry As String = "insert into bank_fd_int_receivables(t_id,fd_t_id,int_upto,interest,int_adjusted_id) values
        (" & Me.t_id & "," & fd_tid & ",'" & Format(dt_upto, "yyyy-MM-dd") & "'," & amt & ",0)"
        ' execqry returning fewer than one affected row counts as failure, so the header saved by
        ' TransSave is rolled back with it.
        If (oDb.execqry(qry) < 1) Then
            oDb.transrollback()
            Return False
        End If
        oDb.transcommit()
        Return True
    End Function

    ''' <summary>
    ''' Returns one row per member share for the dividend period, with member fields, start_date,
    ''' end_date, share count and share value. One specific start date takes a separate branch that
    ''' fixes the period, share count and share value and reads div from div_ob. Any other start
    ''' date derives the period from the share transaction and the cancellation record.
    ''' </summary>
    Public Function GetMember_details_for_Devidend(ByVal start_dt As Date, ByVal end_dt As Date) As DataTable
        Dim qry As String = ""
        If (Ymd(start_dt) = "2024-04-01") Then
            ' Every output column here is either a member field, a constant or div. So distinct
            ' collapses the repeated rows a member gets from several share rows into one.
            qry = "select distinct * from(select mp.memb_id,mp.emp_code,mp.memb_no,ve.ent_name,'2024-04-01' as start_date,
            1 as no_of_shares ,10000 as share_value,'2025-03-31' as end_date,div from memb_profile mp
        left join dm on dm.dm_id=mp.dm_id left join memb_share ms on ms.memb_id=mp.memb_id inner join
        t_master tm on tm.t_id=ms.t_id  inner join vw_entities ve on ve.ent_id=mp.memb_id left join dm dm1 on dm1.dm_id=cancel_id 
left join div_ob di on di.m_no=mp.memb_no
        where dm.dm_status=11 ) t1 order by memb_no "
        Else
            ' end_date is the cancellation document date, or end_dt when the member has none. The
            ' outer filter keeps shares overlapping the period: started on or before end_dt and
            ' ending after start_dt. For example, an uncancelled share bought before the period
            ' gets end_date = end_dt, which is later than start_dt, so it is kept. A share
            ' cancelled on or before start_dt is dropped.
            qry = "select * from(select mp.memb_id,mp.emp_code,mp.memb_no,ve.ent_name,tm.t_date as start_date ,ms.no_of_shares,
        ms.share_value,mp.cancel_id,case when dm1.dm_date is null then '" & Ymd(end_dt) & "' else dm1.dm_date end as end_date from memb_profile mp
        inner join dm on dm.dm_id=mp.dm_id inner join memb_share ms on ms.memb_id=mp.memb_id inner join
        t_master tm on tm.t_id=ms.t_id  inner join vw_entities ve on ve.ent_id=mp.memb_id left join dm dm1 on dm1.dm_id=cancel_id 
        where dm.dm_status=11 and tm.t_status=11 ) t1 where start_date<='" & Ymd(end_dt) & "' and end_date >'" & Ymd(start_dt) & "' order by memb_id "
        End If
        Return oDb.selectdata(qry)
    End Function

    ''' <summary>
    ''' Saves one dividend allocation for Me.entity_id, keyed by the transaction id from TransSave.
    ''' paid_id 0 marks it unpaid until SaveDividendPayment stamps it.
    ''' </summary>
    Public Function SaveDividendAllocation(ByVal yr As String, ByVal no_months As Integer, ByVal amt As Double) As Boolean
        oDb.transbegin()
        Dim res As Boolean
        res = TransSave()
        If (res = False) Then
            oDb.transrollback()
            Return False
        End If

        ' Single quotes in text values are doubled so they stay inside their SQL literals.
        Dim qry As String = "insert into dividend(t_id,memb_id,yr,no_months,amt,paid_id) values(" & Me.t_id & ",'" & Replace(Me.entity_id, "'", "''") & "','" & Replace(yr, "'", "''") & "',
        " & no_months & "," & amt & ",0)"
        If (oDb.execqry(qry) < 1) Then
            oDb.transrollback()
            Return False
        End If
        oDb.transcommit()
        Return True
    End Function

    ''' <summary>
    ''' Lists allocations whose yr equals the period string as saved by SaveDividendAllocation,
    ''' limited to transactions with t_status 11.
    ''' </summary>
    Public Function GetDividendAllocated(ByVal period As String) As DataTable
        Dim qry As String = "select * from dividend  d inner join t_master t on t.t_id=d.t_id inner join 
vw_entities ve on ve.ent_id=memb_id where t_status=11 and yr='" & Replace(period, "'", "''") & "'"
        Return oDb.selectdata(qry)
    End Function

    Public Function GetDividendForPayment(ByVal con As String) As DataTable
        ' con is appended verbatim after the where clause, so it must begin with and, or, or order
        ' by. An empty con returns every t_status 11 allocation, paid or not.
        Dim qry As String = "select * from dividend  d inner join t_master t on t.t_id=d.t_id inner join 
vw_members ve on ve.memb_id=d.memb_id where t_status=11  " + con
        Return oDb.selectdata(qry)
    End Function

    ''' <summary>
    ''' Marks every allocation listed in the payment form's grid as paid by the new transaction. The
    ''' grid is read straight from the default instance of frm_dividend_payment, so that form must
    ''' be loaded with its tid column filled before this runs. Each tid must match a dividend t_id.
    ''' One row that updates nothing rolls back the whole payment, header included.
    ''' </summary>
    Public Function SaveDividendPayment() As Boolean
        oDb.transbegin()
        Dim res As Boolean
        res = TransSave()
        If (res = False) Then
            oDb.transrollback()
            Return False
        End If

        Dim dg As DataGridView = My.Forms.frm_dividend_payment.grid_div
        Dim i As Integer
        For i = 0 To dg.Rows.Count - 1
            Dim tid As Object = dg.Rows(i).Cells("tid").Value
            Dim qry As Object = "update dividend set paid_id=" & Me.t_id & " where t_id=" & tid
            If (oDb.execqry(qry) < 1) Then
                oDb.transrollback()
                Return False
            End If

        Next
        oDb.transcommit()
        Return True
    End Function

    Public Function GetDividedndPaid(Optional ByVal condition As String = "") As DataTable
        ' Lists payment transactions of t_type 70, joining the entity on the debit sub-code.
        ' condition is appended verbatim, so a non-empty value must begin with and or order by.
        Dim qry As String = "select * from vw_trans vt   inner join vw_entities ve on ve.ent_id =vt.dr_sub_code  
        where t_type =70 " & condition
        Return oDb.selectdata(qry)
    End Function

    ''' <summary>
    ''' Reverses a dividend payment. First UpadateTmasterStatus sets the payment transaction to
    ''' status 91. Then every allocation carrying that paid_id is reset to 0, so it appears unpaid
    ''' again. If no allocation has that paid_id, zero rows change and both steps roll back.
    ''' </summary>
    Public Function DeleteDididendPaid(ByVal tid As Long) As Boolean
        oDb.transbegin()
        Dim res As Boolean
        res = UpadateTmasterStatus(tid, 91)
        If (res = False) Then
            oDb.transrollback()
            Return False
        End If
        Dim qry As String = "update dividend set paid_id=0 where paid_id=" & tid
        If (oDb.execqry(qry) < 1) Then
            oDb.transrollback()
            Return False
        End If
        oDb.transcommit()
        Return True
    End Function

    ''' <summary>
    ''' Saves a transfer transaction and writes its id into transfered_id of the rbs_interest row
    ''' whose t_id is tid. The whole save rolls back if no such row exists.
    ''' </summary>
    Public Function RBSInterestPayableOpenigAdjustment(ByVal tid As Long) As Boolean
        oDb.transbegin()
        Dim res As Boolean
        res = TransSave()
        If (res = False) Then
            oDb.transrollback()
            Return False
        End If
        Dim qry As String = "update rbs_interest set transfered_id=" & Me.t_id & " where t_id=" & tid
        If (oDb.execqry(qry) < 1) Then
            oDb.transrollback()
            Return False
        End If
        oDb.transcommit()
        Return True

    End Function

    Public Function GetRBSBalanceForInterest(ByVal dt As Date) As DataTable
        Dim yr_op As Date
        yr_op = GetFinancialYearOpening(dt)
        Dim qry As String
        ' Per member on account code 41001004, amount is total credits and paid is total debits,
        ' both taken from a fixed start date up to dt. Only members with amount greater than paid
        ' are kept. For example, credits of 5000 and debits of 2000 leave 3000, so the member is
        ' kept, but the amount returned is still 5000. start_date is the first credit between
        ' GetFinancialYearOpening(dt) and dt, and is null when there is none. interest, dep_id and
        ' t_id are constants.
        qry = "select cr_sub_code as ent_id,memb_no,memb_name as ent_name,start_date,amount,0 as dep_id,3.5 as interest,0 as t_id
            from(select t3.start_date, t1.cr_sub_code,t1.amount,case when t2.amount is null then 0 else t2.amount end as paid from
            (select cr_sub_code,sum(amount) as amount from vw_trans where cr_code=41001004 and t_date  
            between '2025-04-01' and '" & Ymd(dt) & "'  group by cr_sub_code ) t1
            left join
            (select dr_sub_code,sum(amount) as amount from vw_trans where dr_code=41001004 and t_date  
            between '2025-04-01' and '" & Ymd(dt) & "'  group by dr_sub_code )t2 on t1.cr_sub_code=t2.dr_sub_code 
            left join
             (select min(t_date) as start_date,cr_sub_code from vw_trans where 
            cr_code=41001004  and t_date between '" & Ymd(yr_op) & "' and '" & Ymd(dt) & "' group by cr_sub_code )t3
             on t1.cr_sub_code=t3.cr_sub_code)tt inner join vw_members vm on vm.memb_id=tt.cr_sub_code 
            where amount-paid>0"
        Return oDb.selectdata(qry)
    End Function

    ''' <summary>
    ''' Sums the accruals from SaveBankFDReceivables for one FD, counting only transactions with
    ''' t_status 11, whether or not SaveFDinterest has marked them adjusted. A sum over no rows
    ''' yields one null row, so both the empty and the null case return 0.
    ''' </summary>
    Public Function GetBankFDTotalInterestReceivable(ByVal bank_tid As Long) As Double
        Dim qry As String
        qry = "select sum(interest) as interest  from bank_fd_int_receivables  
            fi inner join t_master tm on tm.t_id=fi.t_id where t_status=11 and fd_t_id=" & bank_tid
        Dim ds As DataTable
        ds = oDb.selectdata(qry)
        If (ds.Rows.Count = 0) Then
            Return 0
        ElseIf (IsDBNull(ds(0).Item("interest"))) Then
            Return 0
        End If
        Return ds(0).Item("interest")
    End Function

    ''' <summary>
    ''' Books FD interest in one transaction. When prev_int is positive, every accrual row of the FD
    ''' is stamped with this transaction id, whatever its current int_adjusted_id. That update must
    ''' touch at least one row or the whole save rolls back. With prev_int 0 or less the accruals
    ''' are left untouched. Then bank_fd.interest_id is set, and it must hit the FD row.
    ''' </summary>
    Public Function SaveFDinterest(ByVal fd_tid As Long, Optional ByVal prev_int As Double = 0) As Boolean
        oDb.transbegin()

        Dim res As Boolean
        res = TransSave()
        If (res = False) Then
            oDb.transrollback()
            Return False
        End If
        If prev_int > 0 Then

            Dim qry01 As String = "update bank_fd_int_receivables set int_adjusted_id=" & Me.t_id & " where fd_t_id=" & fd_tid
            If (oDb.execqry(qry01) < 1) Then
                oDb.transrollback()
                Return False
            End If
        End If

        Dim qry As String = ""
        qry = "update bank_fd set interest_id=" & Me.t_id & " where t_id=" & fd_tid
        If (oDb.execqry(qry) < 1) Then
            oDb.transrollback()
            Return False
        End If
        oDb.transcommit()
        Return True
    End Function

    ''' <summary>
    ''' Records encashment by setting encashed_id on the FD row to the new transaction id. The save
    ''' rolls back if no FD has t_id fd_tid.
    ''' </summary>
    Public Function BankFDWithdrawal(ByVal fd_tid As Long) As Boolean
        oDb.transbegin()

        Dim res As Boolean
        res = TransSave()
        If (res = False) Then
            oDb.transrollback()
            Return False
        End If
        Dim qry As String = ""
        qry = "update bank_fd set encashed_id=" & Me.t_id & " where t_id=" & fd_tid
        If (oDb.execqry(qry) < 1) Then
            oDb.transrollback()
            Return False
        End If
        oDb.transcommit()
        Return True
    End Function
    ''' <summary>
    ''' Computes interest for a member. The start comes from the first non-status-91 rbs_members
    ''' row, raised to a fixed floor date if earlier. The end is the latest credit to account
    ''' 41001004, or a fixed date when there is none. The month count is DateDiff months minus one.
    ''' For example, a January start and a June end give 5, so mons is 4. That count goes to
    ''' GetRBSInterestOnly with the constants 500 and 7. A member with no rbs_members row returns 0.
    ''' </summary>
    Public Function GetRBSInterestofMember(ByVal memb_id As String) As Double
        Dim qry As String
        qry = "select * from rbs_members rb inner join dm vd on rb.dm_id=vd.dm_id where dm_status<>91 and rb.ent_id='" & Replace(memb_id, "'", "''") & "'"
        Dim ds As DataTable
        ds = oDb.selectdata(qry)
        If (ds.Rows.Count = 0) Then
            Return 0
        End If
        Dim dt_start As Date = ds(0).Item("start_date")
        ' Ymd gives yyyy-MM-dd strings, which compare in the same order as the dates they
        ' represent.
        If Ymd(dt_start) < "2014-07-01" Then
            dt_start = "2014-07-01"
        End If
        Dim dt_end As Date
        qry = "select max(t_date) as max_date from vw_trans where cr_code=41001004 and cr_sub_code='" & Replace(memb_id, "'", "''") & "'"
        ds = oDb.selectdata(qry)
        If (ds.Rows.Count = 0) Then
            dt_end = "2025-04-01"
        ElseIf IsDBNull(ds(0).Item("max_date")) Then
            dt_end = "2025-04-01"
        Else
            dt_end = ds(0).Item("max_date")
        End If
        'interest to be calculated for full month only
        Dim mons As Long = DateDiff(DateInterval.Month, dt_start, dt_end) - 1
        Return GetRBSInterestOnly(500, 7, mons)
    End Function
    ''' <summary>
    ''' Returns available stock per stock and item, with rate and expiry, as of dt. The latest
    ''' t_type 1000 entry on or before dt sets the window start, or a fixed date when there is none,
    ''' so earlier movements are ignored. Net quantity is inward types 1000, 14, 54 and 75 minus
    ''' outward types 18, 53, 72 and 73. For example, an opening of 100 plus 20 in and 30 out gives
    ''' 90. item picks the output columns.
    ''' </summary>
    Public Function GetExpiringGoods(ByVal dt As Date, Optional ByVal item As String = "*", Optional ByVal con As String = "") As DataTable
        Dim qry As String = ""
        'dt as on date

        'get last date of transaction
        qry = "select max(t_date) As t_date from stock_trans_details st inner join t_master t On t.t_id=st.t_id 
where t_status = 11 And st.t_type = 1000 And t_date <='" & Format(dt, "yyyy-MM-dd") & "'"
        Dim ds As DataTable
        ds = oDb.selectdata(qry)
        Dim strdate As Date
        If ds.Rows.Count > 0 AndAlso Not IsDBNull(ds(0).Item("t_date")) Then
            strdate = ds(0).Item("t_date")
        Else
            strdate = "2025-04-01"
        End If
        ' The left join starts from inward totals, so an item with only outward movement in the
        ' window does not appear. Rows whose net qty is 0 are dropped before grouping. Only items
        ' whose dm_status is 11 are kept. con follows the last join, so it can add a where or
        ' order by.
        qry = "select " & item & " from
                (select tt.stock_id,tt.item_id, sum(qty) as qty,rate,exp_dt  from
            (select t1.stock_id,t1.item_id,(qty_in-case when qty_out is null then 0 else qty_out end) as qty  
            from(select stock_id ,item_id,sum(qty) as qty_in from stock_trans_details sd inner join t_master vt on vt.t_id=sd.t_id
            where sd.t_type in(1000,14,54,
            75) and t_status =11 and t_date between '" & Ymd(strdate) & "' and '" & Ymd(dt) & "'
            group by stock_id ,item_id) t1
            left join
            (select stock_id ,item_id,sum(case when qty is null then 0 else qty end) as qty_out from stock_trans_details sd 
            inner join t_master vt on vt.t_id=sd.t_id
            where sd.t_type in(18,53,72,73) and t_status=11 and t_date between '" & Ymd(strdate) & "' and '" & Ymd(dt) & "'
            group by stock_id ,item_id) t2 on t1.stock_id=t2.stock_id and t1.item_id=t2.item_id)tt 
			inner join 
            stock_trans_master tm on tm.stock_id=tt.stock_id and tm.item_id=tt.item_id where qty<>0 
            group by tt.stock_id,tt.item_id,exp_dt,rate)tt1 
            inner join
            (select item_id,item_name,group_id  from stock_items si inner join dm on dm.dm_id=si.dm_id where dm_status=11)t3 
            on tt1.item_id=t3.item_id " & con & "  "
        ds = oDb.selectdata(qry)
        Return ds
    End Function

    ''' <summary>
    ''' Saves a stock adjustment. It inserts a detail row of the given type, then adds qty to
    ''' stock_out for types 72 and 73, or to stock_in for type 75. Any other type changes only the
    ''' details. GetExpiringGoods counts these same types as outward (72, 73) and inward (75).
    ''' </summary>
    Public Function SaveStockAdjustments(ByVal stock_id As Integer, ByVal item_id As Integer, ByVal qty As Integer, ByVal type As Integer) As Boolean
        oDb.transbegin()
        Dim res As Boolean
        res = TransSave()
        If (res = False) Then
            oDb.transrollback()
            Return False
        End If
        Dim qry As String = "insert into stock_trans_details (t_id,stock_id,item_id,t_type,qty) values
            (" & Me.t_id & "," & stock_id & "," & item_id & "," & type & "," & qty & ")"

        If (oDb.execqry(qry) < 1) Then
            oDb.transrollback()
            Return False
        End If

        If type = 73 Or type = 72 Then
            qry = "update stock_trans_master set stock_out=stock_out+" & qty & " where stock_id=" & stock_id & " 
        and item_id=" & item_id

            ' The master row for this stock and item must exist. Otherwise the detail insert is
            ' rolled back too.
            If (oDb.execqry(qry) < 1) Then
                oDb.transrollback()
                Return False
            End If

        ElseIf type = 75 Then
            qry = "update stock_trans_master set stock_in=stock_in+" & qty & " where stock_id=" & stock_id & " 
        and item_id=" & item_id
            If (oDb.execqry(qry) < 1) Then
                oDb.transrollback()
                Return False
            End If

        End If


        oDb.transcommit()
        Return True
    End Function

    ''' <summary>
    ''' Reverses SaveStockAdjustments by subtracting qty from the counter that type selects. It then
    ''' sets the transaction to status 91, which drops the detail row from queries filtering on
    ''' t_status 11. The caller must pass the same qty and type that were saved, because they are
    ''' not read back.
    ''' </summary>
    Public Function DeleteStockAdjustments(ByVal t_id As Long, ByVal stock_id As Integer, ByVal item_id As Integer, ByVal qty As Integer, ByVal type As Integer) As Boolean
        oDb.transbegin()
        Dim qry As String = ""
        If type = 73 Or type = 72 Then
            qry = "update stock_trans_master set stock_out=stock_out-" & qty & " where stock_id=" & stock_id & " 
        and item_id=" & item_id

            If (oDb.execqry(qry) < 1) Then
                oDb.transrollback()
                Return False
            End If

        ElseIf type = 75 Then
            qry = "update stock_trans_master set stock_in=stock_in-" & qty & " where stock_id=" & stock_id & " 
        and item_id=" & item_id
            If (oDb.execqry(qry) < 1) Then
                oDb.transrollback()
                Return False
            End If

        End If

        ' The status change shares the transaction with the counter update, so a failure in either
        ' leaves both unchanged.
        If Not (UpadateTmasterStatus(t_id, 91)) Then
            oDb.transrollback()
            Return False
        End If

        oDb.transcommit()
        Return True
    End Function

    Public Function GetAdjustedStock(ByVal dt As Date, ByVal dt2 As Date, ByVal type As Integer) As DataTable
        ' Lists adjustment detail rows of one type, such as 72, 73 or 75, whose transaction dates
        ' fall between dt and dt2, both ends inclusive.
        Dim qry As String = "select st.stock_id,st.item_id ,item_name ,st.qty ,st.t_id,st.t_type  from stock_trans_details st inner join
        stock_trans_master  sm on st.stock_id =sm.stock_id and st.item_id =sm.item_id inner join vw_t_master vt on st.t_id =vt.t_id 
inner join (select s.* from stock_items  s inner join vw_dm as dm on s.dm_id=dm.dm_id )si on st.item_id =si.item_id 
where st.t_type =" & type & " and t_date between '" & Ymd(dt) & "' and '" & Ymd(dt2) & "'"
        Return oDb.selectdata(qry)
    End Function

End Class
