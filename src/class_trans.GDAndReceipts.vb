Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports System.Drawing.Printing
Partial Public Class class_trans

    ''' <summary>
    ''' Returns the balance of acc_code at dt. It starts from the net of type-1000 postings on
    ''' start_date, the latest type-1000 date on or before dt. It then adds the net of all other
    ''' postings from start_date up to the day before dt when type is "ob", or up to dt itself for
    ''' any other type. In every sum, debits to the account add and credits subtract.
    ''' </summary>
    Public Function GetAccBalance_New(acc_code As String, sub_acc As String, sub_id As Integer, dt As Date, Optional type As String = "ob") As Double

        ' con stays empty, so the search below filters only on status, date and type 1000.
        Dim con As String = ""
        Dim sql As String = ""
        Dim search As String = "Select max(t_date) As t_date from t_master tm inner join trans_details td On td.t_id= tm.t_id
            where t_status = 11 And t_date <='" & Format(dt, "yyyy-MM-dd") & "' and  t_type=1000" & con

        ' max() always yields one row, which holds null when no type-1000 posting exists on or
        ' before dt; that null is why the IsDBNull test follows.
        Dim ddp As DataTable = oDb.selectdata(search)
        Dim start_date As String = ""

        If ddp.Rows.Count > 0 Then
            If Not IsDBNull(ddp(0)("t_date")) Then
                start_date = Format(ddp(0)("t_date"), "yyyy-MM-dd")
            Else
                ' With no type-1000 posting on or before dt, the period starts at
                ' getfinyearstart(dt), and the opening sum on that date is usually zero.
                start_date = Format(getfinyearstart(dt), "yyyy-MM-dd")
            End If
        Else
            start_date = Format(getfinyearstart(dt), "yyyy-MM-dd")
        End If

        ' Doubling single quotes lets the codes sit inside the quoted SQL literals built below.
        sub_acc = Replace(sub_acc, "'", "''")
        acc_code = Replace(acc_code, "'", "''")

        ' sub_acc "0" means no sub-account filter and sub_id 0 means no sub_id filter, which gives
        ' four query variants.
        If sub_acc = "0" Then
            If sub_id = 0 Then
                sql = "Select  sum(case when dr_code='" & acc_code & "' then amount else 0 end) - 
            sum(case when cr_code='" & acc_code & "' then amount else 0 end )As ob
            From t_master t inner Join trans_details d on t.t_id=d.t_id Where t_status = 11 And t_type = 1000 and t_date='" & start_date & "'"
            Else
                sql = "Select  sum(case when dr_code='" & acc_code & "' and sub_id=" & sub_id & "  then amount else 0 end) - 
            sum(case when cr_code='" & acc_code & "' and sub_id=" & sub_id & "  then amount else 0 end )As ob
            From t_master t inner Join trans_details d on t.t_id=d.t_id Where t_status = 11 And t_type = 1000 and t_date='" & start_date & "'"
            End If

        Else
            If sub_id = 0 Then
                sql = "Select  sum(Case When dr_code='" & acc_code & "' and dr_sub_code= '" & sub_acc & " ' 
            Then amount Else 0 End) - sum(case when cr_code='" & acc_code & "' and cr_sub_code= '" & sub_acc & "' 
            then amount else 0 end )As ob
            From t_master t inner Join trans_details d on t.t_id=d.t_id Where t_status = 11 And t_type = 1000 and t_date='" & start_date & "'"
            Else
                sql = "Select  sum(Case When dr_code='" & acc_code & "' and dr_sub_code= '" & sub_acc & "' and sub_id=" & sub_id & "
            Then amount Else 0 End) - sum(case when cr_code='" & acc_code & "' and cr_sub_code= '" & sub_acc & "' and sub_id=" & sub_id & "
            then amount else 0 end )As ob
            From t_master t inner Join trans_details d on t.t_id=d.t_id Where t_status = 11 And t_type = 1000 and t_date='" & start_date & "'"
            End If

        End If

        ' A sum over no matching rows comes back as null, and it is treated as an opening amount
        ' of 0.
        Dim dp As DataTable = oDb.selectdata(sql)
        Dim OB As Double = 0
        If dp.Rows.Count > 0 Then
            If IsDBNull(dp(0)("ob")) Then
                OB = 0
            Else
                OB = dp(0)("ob")
            End If
        Else
            OB = 0
        End If

        Dim dat As String = ""

        ' For "ob" the range ends the day before dt, so the result is the balance at the start of
        ' dt; other types include postings dated dt.
        If type = "ob" Then
            dat = Format(DateAdd(DateInterval.Day, -1, dt), "yyyy-MM-dd")
        Else
            dat = Format(dt, "yyyy-MM-dd")
        End If

        ' When the type-1000 date is dt itself and type is "ob", the range from start_date to the
        ' day before is empty, so the second query is skipped and OB alone is returned.
        If start_date = dt And type = "ob" Then
            GetAccBalance_New = OB
        Else
            Dim query As String = ""
            If sub_acc = "0" Then

                ' The inline If adds the sub_id condition only when sub_id is nonzero, which
                ' matches the two branches used for the opening query.
                query = "Select  sum(case when dr_code='" & acc_code & "'" & If(sub_id = 0, "", " and sub_id=" & sub_id) & " then amount else 0 end) - 
            sum(case when cr_code='" & acc_code & "'" & If(sub_id = 0, "", " and sub_id=" & sub_id) & " then amount else 0 end )As balance
            From t_master t inner Join trans_details d on t.t_id=d.t_id Where t_status = 11 And t_type <> 1000 
            and t_date between '" & start_date & "' and '" & dat & "'"

            Else

                If sub_id = 0 Then
                    query = "Select  sum(Case When dr_code='" & acc_code & "' and dr_sub_code= '" & sub_acc & "' 
            Then amount Else 0 End) - sum(case when cr_code='" & acc_code & "' and cr_sub_code= '" & sub_acc & "' 
            then amount else 0 end )As balance
            From t_master t inner Join trans_details d on t.t_id=d.t_id Where t_status = 11 And t_type <> 1000 
            and t_date between '" & start_date & "' and '" & dat & "'"
                Else
                    query = "Select  sum(Case When dr_code='" & acc_code & "' and dr_sub_code= '" & sub_acc & "' and sub_id=" & sub_id & "
            Then amount Else 0 End) - sum(case when cr_code='" & acc_code & "' and cr_sub_code= '" & sub_acc & "' and sub_id=" & sub_id & "
            then amount else 0 end )As balance
            From t_master t inner Join trans_details d on t.t_id=d.t_id Where t_status = 11 And t_type <> 1000 
            and t_date between '" & start_date & "' and '" & dat & "'"
                End If

            End If

            Dim dp1 As DataTable = oDb.selectdata(query)
            Dim balance As Double = 0
            If dp1.Rows.Count > 0 Then
                If IsDBNull(dp1(0)("balance")) Then
                    balance = 0
                Else
                    balance = dp1(0)("balance")
                End If
            Else
                balance = 0
            End If

            ' Worked example: OB 500, other debits 300 and credits 200 in range give a balance of
            ' 100, so the function returns 600.
            GetAccBalance_New = OB + balance

        End If

    End Function

    ''' <summary>
    ''' cond is appended as raw SQL after the status filter, so callers must pass it starting with "
    ''' and ". The left join keeps receipts whose sub_code matches no entity, and rows come back
    ''' ordered by receipt_no.
    ''' </summary>
    Public Function GetOtherIncomeDetails(Optional cond As String = "") As DataTable
        Dim str As String = "select * from t_master tm inner join t_details td on tm.t_id=td.t_id  inner join receipts rn on rn.t_id=tm.t_id    inner join  coa on coa.acc_code=a_code left join entities et on et.ent_id=sub_code where t_type = " & transtype.OtherIncome & "  and t_status=11 " & cond & " order by receipt_no "

        GetOtherIncomeDetails = oDb.selectdata(str)
    End Function

    ''' <summary>
    ''' Finds the highest receipt_no in category cat among the current user's (uid) status-11
    ''' receipts. It returns "cat:N", for example "A:57", and coalesce makes N equal 0 when the user
    ''' has none.
    ''' </summary>
    Public Function GetLastReceipt(cat As String) As String
        Dim str As String = "select coalesce(max(receipt_no),0) as rpt  from receipts r inner join t_master t on r.t_id=t.t_id where t_status=11
                        and category='" + Replace(cat, "'", "''") & "' and u_id=" & uid
        Dim dp As DataTable = oDb.selectdata(str)
        If dp.Rows.Count = 0 Then
            GetLastReceipt = "0"
        Else
            GetLastReceipt = cat & ":" & dp(0)("rpt")
        End If
    End Function

    Public Function DeleteReceipts(dm_id As Long) As Boolean
        ' No receipt row is deleted here; dm_id is recorded in altered_rpts together with the
        ' reason typed in frm_delete, and the N prefix keeps that reason as Unicode text.
        Dim sql As String = "insert into altered_rpts values(" & dm_id & ",N'" & Replace(frm_delete.txt_reason.Text, "'", "''") & "')"
        oDb.transbegin()
        ' The check here is < 1, so an insert that affects no row also rolls back and returns
        ' False.
        If oDb.execqry(sql) < 1 Then
            oDb.transrollback()
            Return False
        End If

        oDb.transcommit()
        Return True

    End Function

    ''' <summary>
    ''' Returns "category receipt_no", for example "A 57". If no receipt exists for tid, the index
    ''' into row 0 throws.
    ''' </summary>
    Public Function GetReceipt(tid As Long) As String
        Dim sql As String = "select * from receipts where t_id=" & tid
        Dim dp As DataTable = oDb.selectdata(sql)
        Return (dp(0)("category") & " " & dp(0)("receipt_no"))
    End Function

    Public Function UpdateStockOut(stock_id As Integer, item_id As Integer, qty As Double) As Boolean
        oDb.transbegin()
        ' The update is relative, so repeated calls accumulate qty into stock_out and a negative
        ' qty lowers it.
        Dim sql As String = "update stock_trans_master set stock_out=(stock_out+ " & qty & ") where stock_id= " & stock_id _
            & " 
                    and item_id=" & item_id

        ' Only a negative result rolls back; matching zero rows still commits and returns True.
        If oDb.execqry(sql) < 0 Then
            oDb.transrollback()
            Return False
        Else
            oDb.transcommit()
            Return True
        End If

    End Function

    Public Function DeleteFromStockTrans(t_id As Long) As Boolean
        oDb.transbegin()
        Dim sql As String = "delete from stock_trans_details where t_id=" & t_id
        ' Deleting zero rows counts as success; only a negative result from execqry fails.
        If oDb.execqry(sql) < 0 Then
            oDb.transrollback()
            Return False
        Else
            oDb.transcommit()
            Return True
        End If

    End Function


    Public Function GetMemberDues(Optional con As String = "") As DataTable
        ' t_master is inner-joined on md.t_id and filtered on t_status, so only members with a due
        ' row tied to a status-11 transaction come back despite the left join. Each entity must
        ' also belong to a dm row with status 11.
        Dim memb As String = "select md.ent_id,md.t_id,mp.memb_id,ent_name ,memb_no,loan_id,amount  from memb_profile mp  left join  member_dues md 
      on mp.memb_id =md.ent_id  inner join(select e.* from entities e inner join dm on dm.dm_id=e.dm_id 
       where dm_status =11)t1 on t1.ent_id =mp.memb_id   inner join t_master t on t.t_id =md.t_id where t_status =11 " & con
        Return oDb.selectdata(memb)
    End Function


    ''' <summary>
    ''' Runs as one transaction. It posts the approval voucher that splits tot_dividend plus
    ''' admn_amt, links it to the lot draw, and then, for each active member of the chit chosen in
    ''' frm_gd_approv, posts a dividend voucher and an instalment due. It relies on shared class
    ''' state: t_id, arrayTrans, arrayTransDetails, entity_id and t_date.
    ''' </summary>
    Public Function SaveGDApproval(gd_id As Integer, gd_acc As Integer, div_acc As Integer, tot_dividend As Double, chit_amt As Double, admin_acc As Integer,
                                   admn_amt As Double, lot_dm_id As Long, chit_memb_id As Integer) As Boolean

        oDb.transbegin()
        Dim chit_id = frm_gd_approv.cmb_chit.SelectedValue
        Dim query As Object = "select * from chit_members c inner join dm on c.dm_id=dm.dm_id
                    inner join vw_members m on m.memb_id =c.memb_id where dm_status=11 and chit_id=" & chit_id
        Dim dp As DataTable = oDb.selectdata(query)

        ' nos1 counts active members of the chit, and every per-member share below divides by it.
        Dim nos1 As Integer = dp.Rows.Count
        ' Subtracting 0.06 before rounding stops shares ending in .5 from rounding up. Example:
        ' 302 over 4 members is 75.5, which gives 75.44 and rounds to 75, so div1 is 300; without
        ' the nudge it would round to 76 and div1 would be 304, above the total.
        Dim div As Double = Math.Round(tot_dividend / nos1 - 0.06, 0)
        Dim div1 = div * nos1

        Dim [rem] = tot_dividend - div1
        ' The rounding remainder goes to admin, so the credits div1 plus tot_admin_amt equal the
        ' debit of tot_dividend plus admn_amt. Example: 1000 over 3 gives div 333, div1 999 and a
        ' remainder of 1.
        Dim tot_admin_amt As Double = admn_amt + [rem]


        'save gd approval
        t_id = -1
        ' arrayTrans is shared class state, so it is cleared before use to keep rows from an
        ' earlier voucher out of this one.
        If arrayTrans.Rows.Count > 0 Then

            arrayTrans.Rows.Clear()

        End If

        ' Each row carries account, entity, chit member, DR or CR, amount, and a final number. The
        ' single debit equals the sum of the two credits.
        arrayTrans.Rows.Add(gd_acc, entity_id, chit_memb_id, transcat.DR, tot_dividend + admn_amt, 1)
        arrayTrans.Rows.Add(div_acc, entity_id, chit_memb_id, transcat.CR, div1, 2)
        arrayTrans.Rows.Add(admin_acc, entity_id, chit_memb_id, transcat.CR, tot_admin_amt, 1)

        ' The detail rows pair the debit account gd_acc with each credited account and its amount.
        arrayTransDetails.Rows.Add(gd_acc, entity_id, div_acc, entity_id, chit_memb_id, div1, 1)
        arrayTransDetails.Rows.Add(gd_acc, entity_id, admin_acc, entity_id, chit_memb_id, tot_admin_amt, 2)

        If Not TransSave() Then
            oDb.transrollback()
            Return False

        End If

        ' The t_id left by TransSave is kept as the approval id because the member loop below
        ' overwrites t_id.
        Dim appro_t_id As Integer = t_id
        ' Linking the lot draw to the approval lets DeleteGDApprov find this row through
        ' approv_id.
        Dim sql As Object = " update lot_draw_deatils set approv_id=" & appro_t_id & " where dm_id ='" & lot_dm_id & "' and 
             chit_id=" & chit_id & ""

        If oDb.execqry(sql) < 0 Then
            oDb.transrollback()
            Return False

        End If

        arrayTrans.Rows.Clear()

        'save chit installments
        Dim sql1 As Object = "select count(chit_memb_id)  as cnt from chit_members c  inner join dm on dm.dm_id=c.dm_id  
                    where dm_status=11 and chit_id=" & chit_id & " and  (lot_id =0  or lot_id is null)"

        ' Instalments are booked only when at least one active member has no lot (lot_id 0 or
        ' null). The loop then runs over every active member in dp, including members who already
        ' hold a lot.
        If oDb.selectdata(sql1)(0)("cnt") > 0 Then

            ' The same members_count value, taken from GetGDInstallment, is passed as the
            ' instalment number for every member.
            Dim members_count As Integer = GetGDInstallment(Val(gd_id))
            For k = 0 To dp.Rows.Count - 1

                ' main transaction
                t_id = -1

                If arrayTrans.Rows.Count > 0 Then

                    arrayTrans.Rows.Clear()

                End If

                'split amount being sent as installment to gd
                arrayTrans.Rows.Add(div_acc, dp(k)("memb_id"), dp(k)("chit_memb_id"), transcat.DR, div, 1)
                arrayTrans.Rows.Add(gd_acc, dp(k)("memb_id"), dp(k)("chit_memb_id"), transcat.CR, div, 2)

                'details of main trans
                arrayTransDetails.Rows.Add(div_acc, dp(k)("memb_id"), gd_acc, dp(k)("memb_id"), dp(k)("chit_memb_id"), div, 1)

                If Not TransSave() Then

                    oDb.transrollback()
                    Return False

                End If

                Dim mm = dp(k)("chit_memb_no")
                'divide remaining amount
                Dim admin_amt As Double = chit_amt / nos1 - div


                Dim main_t_id As Integer = t_id
                ' The due date is the last day of the month of the shared t_date, and main_t_id,
                ' the member's dividend voucher, becomes the bill of the due.
                If Not SaveGDInstallment(main_t_id, appro_t_id, GetLastDayoftheMonth(t_date), gd_id, dp(k)("chit_memb_no"), gd_acc, admin_amt, dp(k)("memb_id"), dp(k)("emp_code"), div, members_count, dp(k)("chit_memb_id")) Then
                    oDb.transrollback()
                    Return False
                End If
            Next
        End If

        ' The commit comes only after every member is booked, so any failure rolls back the
        ' approval voucher and the lot link as well.
        oDb.transcommit()
        Return True
    End Function

    ''' <summary>
    ''' Books one member's GD instalment of an approved draw: the member's due under the approval
    ''' voucher, billed by the dividend voucher main_t_id, and its chit_installment_due row, which
    ''' DeleteGDApprov undoes.
    ''' </summary>
    Public Function SaveGDInstallment(main_t_id As Long, appro_t_id As Long, due_date As Date, gd_id As Integer, chit_memb_no As String,
                                      gd_acc As Integer, amount As Double, memb_id As String, emp_code As Integer, dividend As Double,
                                      instalment_no As Integer, chit_memb_id As Integer) As Boolean
        ' Returning False without a rollback leaves rollback to the caller, which holds the open
        ' transaction.
        If Not SaveMemberDues(due_date, appro_t_id, main_t_id, gd_id, memb_id, emp_code, chit_memb_no, gd_acc, amount, 1) Then Return False
        ' The values bind to @p0 through @p7 in order, and the call succeeds only if a row is
        ' inserted.
        Return oDb.execqry("insert into chit_installment_due(bill_id,approval_id,chit_id,installment,chit_memb_id,memb_id,amount,dividend)
                            values(@p0,@p1,@p2,@p3,@p4,@p5,@p6,@p7)", main_t_id, appro_t_id, gd_id, instalment_no, chit_memb_id, memb_id, amount, dividend) > 0
    End Function

    ''' <summary>
    ''' Returns False or True without a declared type. The steps must run in this order: the paid
    ''' check, the approval voucher, the lot link, the dues, and then each bill voucher listed in
    ''' chit_installment_due before those rows are deleted.
    ''' </summary>
    Public Function DeleteGDApprov(tid As Long, chit_id As Integer)

        oDb.transbegin()

        Dim sql As String = "select * from lot_draw_deatils where approv_id=" & tid

        ' Expects a lot_draw_deatils row with this approv_id; once a payment has set paid_id, the
        ' approval cannot be deleted.
        If oDb.selectdata(sql)(0)("paid_id") > 0 Then

            oDb.transrollback()
            MsgBox("Prize money already paid. Cannot delete")
            Return False

        End If

        If Not DeleteTransData(tid) Then
            oDb.transrollback()
            Return False
        End If

        Dim lot_sql As String = "update lot_draw_deatils set approv_id=0 where approv_id=" & tid

        If oDb.execqry(lot_sql) < 0 Then

            oDb.transrollback()
            Return False

        End If

        ' Removes the dues stored under the approval id before the per-member bill vouchers are
        ' removed.
        Dim mdues As String = "delete from member_dues where t_id=" & tid

        If oDb.execqry(mdues) < 0 Then

            oDb.transrollback()
            Return False

        End If

        ' The bill ids must be read before the chit_installment_due rows are deleted, or the bill
        ' vouchers could no longer be found.
        Dim due_sql As String = "select bill_id from chit_installment_due where approval_id=" & tid

        Dim dues As DataTable = oDb.selectdata(due_sql)

        Dim i As Integer
        For i = 0 To dues.Rows.Count - 1

            If Not DeleteTransData(dues(i)("bill_id")) Then
                oDb.transrollback()
                Return False
            End If

        Next

        Dim db_sql As String = "delete from chit_installment_due where approval_id=" & tid

        If oDb.execqry(db_sql) < 0 Then

            oDb.transrollback()
            Return False

        End If

        oDb.transcommit()

        Return True

    End Function

    ''' <summary>
    ''' Posts the payment voucher from rows the caller prepared in the shared arrays. It then stamps
    ''' the new t_id as paid_id on the lot draw and as encashed_id on the chit member, both keyed by
    ''' entity_id, the chit chosen in frm_gd_payment and chit_memb_id.
    ''' </summary>
    Public Function SaveGDPayment(chit_memb_id As Integer) As Boolean

        oDb.transbegin()

        If Not TransSave() Then

            oDb.transrollback()
            Return False

        End If

        Dim chit_id = frm_gd_payment.cmb_chit.SelectedValue
        Dim lot_sql As Object = "update lot_draw_deatils set paid_id=" & t_id & " where ent_id ='" & Replace(entity_id, "'", "''") & "' and 
             chit_id=" & chit_id & " and chit_memb_id=" & chit_memb_id

        If oDb.execqry(lot_sql) < 0 Then

            oDb.transrollback()
            Return False

        End If

        Dim encash_sql As Object = "update chit_members set encashed_id=" & t_id & " where memb_id='" & Replace(entity_id, "'", "''") & "' and 
             chit_id = " & chit_id & " and chit_memb_id=" & chit_memb_id

        If oDb.execqry(encash_sql) < 0 Then

            oDb.transrollback()
            Return False

        End If

        oDb.transcommit()
        Return True

    End Function


    ''' <summary>
    ''' Undoes SaveGDPayment by deleting the voucher and then clearing paid_id for this entity and
    ''' chit and encashed_id wherever it equals tid.
    ''' </summary>
    Public Function DeleteGDPayment(tid As Long, chit_id As Integer)


        oDb.transbegin()

        If Not DeleteTransData(tid) Then

            oDb.transrollback()
            Return False

        End If

        Dim lot_sql As String = "update lot_draw_deatils set paid_id=0 where ent_id ='" & Replace(entity_id, "'", "''") & "' and 
             chit_id=" & chit_id & " and paid_id= " & tid

        ' OrElse skips the encashed_id update when the first update fails, and either failure
        ' rolls back.
        If oDb.execqry(lot_sql) < 0 OrElse oDb.execqry("update chit_members set encashed_id=0 where encashed_id=@p0", tid) < 0 Then

            oDb.transrollback()
            Return False

        End If

        oDb.transcommit()
        Return True

    End Function

    ''' <summary>
    ''' Returns an empty string on success and a message otherwise. Only one distribution is allowed
    ''' per chit, member, month and year, and this is checked before any voucher is posted.
    ''' </summary>
    Public Function SaveGDdistribution(divid_amnt As Double, mnth As Integer, yr As Integer, chit_id As Integer) As String

        oDb.transbegin()
        Dim result As String = ""

        Dim sql As String = "select * from dividend_distribute where  chit_id=" & chit_id & " and memb_id='" & Replace(entity_id, "'", "''") & "' and 
     divid_mnth=" & mnth & " and divid_yr=" & yr & ""

        If oDb.selectdata(sql).Rows.Count > 0 Then

            oDb.transrollback()
            result = "Already distributed."
            Return result

        End If

        If Not TransSave() Then

            oDb.transrollback()
            result = "Error in TranSave."
            Return result

        End If

        ' The row is keyed by the voucher's t_id, and GetDividDistribution only counts rows whose
        ' voucher has status 11.
        Dim sql_str As String = "insert into dividend_distribute(t_id,memb_id,divid_amnt,divid_mnth,divid_yr,chit_id)values(" & t_id & ",
             '" & Replace(entity_id, "'", "''") & "'," & divid_amnt & "," & mnth & "," & yr & "," & chit_id & ")"

        If oDb.execqry(sql_str) < 0 Then
            oDb.transrollback()
            result = "Error"
            Return result

        End If

        oDb.transcommit()
        Return result
    End Function


    Public Function GetDividDistribution(Optional con As String = "") As DataTable

        ' Groups by amount, so each row is one distinct amount with its total. Example: three
        ' payouts of 50 give the row 50, 150.
        Dim sql As String = "SELECT divid_amnt,SUM(divid_amnt) AS tot_amnt FROM dividend_distribute dd inner join t_master t on
 t.t_id=dd.t_id where t_status=11 " & con & "  group by divid_amnt "
        Return oDb.selectdata(sql)

    End Function

    ''' <summary>
    ''' Posts the caller's voucher, then stores the resolution and the voucher id on the member's
    ''' memb_cancell rows; matching zero rows still commits.
    ''' </summary>
    Public Function SaveMemberCancellationApproval(resl As String, ent_id As String) As Boolean

        oDb.transbegin()

        If Not TransSave() Then

            oDb.transrollback()
            Return False

        End If

        Dim sql As String = "update memb_cancell set approv_resl= '" & Replace(resl, "'", "''") & "',approve_id=" & t_id & " where memb_id= '" & Replace(ent_id, "'", "''") & "' "

        If oDb.execqry(sql) < 0 Then

            oDb.transrollback()
            Return False

        End If

        oDb.transcommit()
        Return True

    End Function

    Public Function SaveRBSCancellationApproval(resl As String, ent_id As String) As Boolean

        oDb.transbegin()

        If Not TransSave() Then

            oDb.transrollback()
            Return False

        End If

        ' The UPDATE ... FROM join sets refund_approve_id on every rbs_interest row of the entity
        ' whose own transaction has status 11.
        Dim sql As String = "update rbs_interest set refund_approve_id=" & t_id & " from rbs_interest inner join 
                t_master on t_master.t_id= rbs_interest.t_id where t_status=11 and ent_id= '" & Replace(ent_id, "'", "''") & "'"

        If oDb.execqry(sql) < 0 Then

            oDb.transrollback()
            Return False

        End If

        oDb.transcommit()
        Return True

    End Function


    Public Function GetOtherPaymentPayee() As DataTable
        ' A bill is a status-11 t_details row on an account whose first five characters are 44001
        ' or 42002. It is either a credit line, or a debit line when t_type is 53. A null
        ' repayment total counts as 0, and a payee is listed once if any bill still exceeds what
        ' was repaid.
        Dim sql As String = "select distinct sub_code ,ent_name  from (select t1.bill_id,a_code,sub_code,amount as bill_amount ,
            case when amnt is null then 0 else amnt end as paid_amnt from (select td.t_id as bill_id,a_code,
            sub_code,amount from t_details td inner join t_master tm on tm.t_id=td.t_id where t_status=11 and 
            ((substring(a_code,1,5) in(44001,42002) and debit=0 ) or(substring(a_code,1,5) in(44001,42002) and debit=1 and t_type=53))) t1 left join (select sum(amount)as amnt,bill_id from 
            repayment_trans rt inner join t_master tm on tm.t_id =rt.t_id where t_status=11group by bill_id)t2
            on t1.bill_id=t2.bill_id)t3 inner join vw_entities vw on vw.ent_id =t3.sub_code  where bill_amount > paid_amnt"
        Return oDb.selectdata(sql)
    End Function

    Public Function GetOtherPaymentPayeeNew() As DataTable
        ' Applies the same outstanding-bill rule over vw_trans, adds 41001, and takes cr_sub_code
        ' as the payee. The codes are converted to text before the first five characters are
        ' compared.
        Dim sql As String = "select distinct sub_code ,ent_name  from (select t1.bill_id,sub_code,amount as bill_amount ,
            case when amnt is null then 0 else amnt end as paid_amnt from (select td.t_id as bill_id, cr_sub_code as 
            sub_code,amount from vw_trans td where  
            (substring(convert(varchar(50),dr_code),1,5) in(44001,42002,41001) ) or (substring(convert(varchar(50), cr_code),1,5) in(44001,42002,41001) and t_type=53)) t1 left join (select sum(amount)as amnt,bill_id from 
            repayment_trans rt inner join t_master tm on tm.t_id =rt.t_id where t_status=11 group by bill_id)t2
            on t1.bill_id=t2.bill_id)t3 inner join vw_entities vw on vw.ent_id =t3.sub_code  where bill_amount > paid_amnt
"
        Return oDb.selectdata(sql)
    End Function

    Public Function GetOtherPaymentsDetails(a_code As Integer, entId As String, Optional con As String = "") As DataTable

        ' Lists each outstanding bill of one account and entity with its amount, description and
        ' repaid total; invoice_no shows '0' when there is no invoice, and rows come back ordered
        ' by t_type.
        Dim sql As String = "select * from (select  case when invoice_no is null then '0' else invoice_no end as invoice_no,
                    t_type,t1.bill_id,a_code,sub_code,amount as bill_amount,description,case when amnt is null 
                    then 0 else amnt end as paid_amnt from (select invoice_no,t_type,td.t_id as bill_id,a_code,sub_code,amount,description  from 
                    t_details td inner join t_master tm on tm.t_id=td.t_id  left join invoice_master im on im.t_id=tm.t_id
                    where t_status=11 and 
                   ( (a_code='" & a_code & "' and debit=0 and sub_code='" & Replace(entId, "'", "''") & "') or
                    (a_code='" & a_code & "' and debit=1 and t_type=53 and sub_code='" & Replace(entId, "'", "''") & "')))t1 left join 
                    (select sum(amount)as amnt,bill_id from repayment_trans rt inner join
                    t_master tm on tm.t_id =rt.t_id where t_status=11 group by bill_id)t2 
                    on t1.bill_id=t2.bill_id)t3 where bill_amount > paid_amnt order by t_type"

        Return oDb.selectdata(sql)
    End Function


End Class
