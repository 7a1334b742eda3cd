Public Class class_accounts
    Inherits class_trans
    ''' <summary>
    ''' Returns each coa row with parent_code below 51, left-joined to two kinds of amounts for its
    ''' account: the closing_balances amount stored for dt, split by sign into a debit or credit
    ''' column, and the summed posted t_details movements from the day after dt to the date
    ''' getfinyearend returns for that day. For example, a stored closing amount of -300 comes out
    ''' as debit 0 and credit 300.
    ''' </summary>
    Public Function GetClosingBalancesForCbsetup(dt As Date) As DataTable
        Dim obj_trans As New class_trans
        Dim d1 As String
        ' Movements start on the day after dt so that a posting dated dt is not counted on top of
        ' the closing balance stored for dt.
        d1 = Format(DateAdd(DateInterval.Day, 1, dt), "yyyy-MM-dd")

        Dim d2 As String = Format(obj_trans.getfinyearend(d1), "yyyy-MM-dd")
        Dim sql As String
        ' The UNION ALL can give an account one row from closing_balances and another from
        ' t_details, so one account may appear twice; coalesce turns the missing debit or credit
        ' of an unmatched coa row into 0, and the name gets "-entity" only when sub_code matches
        ' an entity.
        sql = "select parent_code,main_code,acc_code,sub_code,main_name+'-'+ acc_name + coalesce(+'-'+ ent_name,'') as ac_name,coalesce(debit,0) as debit ,coalesce(credit,0) as credit from coa left join " & _
        " ( select acc_code as a_code,sub_code,(case when amount>0 then amount else 0 end) as debit,(case when amount<0 then -amount else 0 end) as credit from " & _
        " closing_balances  cb inner join t_master tm on tm.t_id=cb.t_id where t_status=11  and closing_date='" & Format(dt, "yyyy-MM-dd") & " ' " & _
        " Union all   select a_code,sub_code,  sum(case when debit=1 then amount else 0 end ) as debit,sum(case when debit=0 then amount else 0 end) as credit from t_details td " & _
        " inner join t_master tm on tm.t_id=td.t_id where t_status=11   and tm.t_date between'" & d1 & "' and '" & d2 & "' " & _
        " group by a_code,sub_code) t1 on t1.a_code=coa.acc_code left join entities et on et.ent_id=t1.sub_code where(parent_code < 51)"

        Return oDb.selectdata(sql)

    End Function
    ''' <summary>
    ''' Returns the latest closing_date in closing_balances; when that table has no rows, max gives
    ''' NULL and coalesce falls back to the day before the date that lies one year before
    ''' getfinyearstart(Now).
    ''' </summary>
    Public Function GetLastClosingBalanceSet() As Date
        Dim obj_trans As New class_trans
        Dim dt As Date
        ' The fallback goes back one year from the current financial-year start and then one more
        ' day, so it lands on the last day of the year before the previous one.
        dt = DateAdd(DateInterval.Year, -1, obj_trans.getfinyearstart(Now))
        dt = DateAdd(DateInterval.Day, -1, dt)
        Dim sql As String
        sql = "select coalesce(max(closing_date),'" & Format(dt, "yyyy-MM-dd") & "') as closing_date from closing_balances"
        ' An aggregate with no GROUP BY returns exactly one row even on an empty table, so reading
        ' row 0 does not fail.
        Return CDate(oDb.selectdata(sql)(0)("closing_date"))
    End Function
    ''' <summary>
    ''' The condition sits between FROM and ORDER BY, so it must be empty or a whole WHERE clause;
    ''' in SQL Server's + concatenation a NULL acc_name makes the joined name NULL, and coalesce
    ''' then falls back to main_name alone.
    ''' </summary>
    Public Function GetAccHeads(Optional condition As String = "") As DataTable
        Dim sql As String
        sql = "select acc_code,coalesce(main_name+' - ' + acc_name,main_name) as acc_name from coa " & condition & " order by main_code,acc_code"
        Return oDb.selectdata(sql)
    End Function
    ''' <summary>
    ''' Lists main heads as they appear on coa rows, one row per distinct code and name pair.
    ''' </summary>
    Public Function GetAccMainHeads(Optional condition As String = "") As DataTable
        Dim sql As String
        sql = "select distinct main_code,main_name as acc_name from coa " & condition
        Return oDb.selectdata(sql)
    End Function
    ''' <summary>
    ''' Same as GetAccMainHeads but reads the coa_main table.
    ''' </summary>
    Public Function GetAccMain(Optional condition As String = "") As DataTable
        Dim sql As String
        sql = "select distinct main_code,main_name as acc_name from coa_main " & condition
        Return oDb.selectdata(sql)
    End Function
    Public Function GetSubCodes(Optional condition As String = "") As DataTable
        Dim sql As String
        sql = "select id,sub_acc_name,unit from sub_acc " & condition
        Return oDb.selectdata(sql)
    End Function
    ''' <summary>
    ''' The condition is appended straight after "coa" with no space, so it must be empty or begin
    ''' with a space.
    ''' </summary>
    Public Function GetAccNames(Optional condition As String = "") As DataTable
        Dim sql As String
        sql = "select acc_code,coalesce(acc_name,main_name) as acc_name from coa" & condition
        Return oDb.selectdata(sql)
    End Function
    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a '...' SQL literal; for example it's
    ''' becomes it''s, and Nothing becomes an empty string.
    ''' </summary>
    Private Shared Function SqlText(value As String) As String
        Return If(value, "").Replace("'", "''")
    End Function

    ''' <summary>
    ''' Adds a new main head under parent_code 11 unless one with the same name already exists,
    ''' showing a message box and returning False on a duplicate or a failed insert.
    ''' </summary>
    Public Function SaveMainHeads(ac_name As String) As Boolean
        ' The transaction is opened before the duplicate check, so the duplicate branch must roll
        ' it back before returning.
        oDb.transbegin()
        Dim sql As String
        sql = "select * from coa_main where main_name='" & SqlText(ac_name) & "' "
        Dim dt As DataTable = oDb.selectdata(sql)
        If dt.Rows.Count > 0 Then
            oDb.transrollback()
            MsgBox("Already in the list")
            Return False
        End If
        ' The new main_code is computed inside the insert as the largest main_code under parent 11
        ' plus one; for example, if the largest is 1105 the new head gets 1106. The N prefix marks
        ' the name as a Unicode literal.
        sql = "insert into coa_main (parent_code,main_code,main_name) values(11,(select max(main_code)+1 from coa_main where parent_code=11),N'" & SqlText(ac_name) & "')"
        ' Only a negative result from execqry counts as failure here; any other result commits.
        If oDb.execqry(sql) < 0 Then
            oDb.transrollback()
            MsgBox("Error")
            Return False
        Else
            oDb.transcommit()
            Return True
        End If
    End Function
    ''' <summary>
    ''' Renames a main head on every coa row with that main_code and then in coa_main, both inside
    ''' one transaction, so a failure in the second update also rolls back the first.
    ''' </summary>
    Public Function UpdateMainHead(ac_code As Integer, ac_name As String) As Boolean
        oDb.transbegin()
        Dim sql As String
        sql = "update coa set main_name=N'" & SqlText(ac_name) & "' where main_code=" & ac_code

        ' An update that matches no rows does not give a negative result, so renaming an unknown
        ' code still commits and returns True.
        If oDb.execqry(sql) < 0 Then
            oDb.transrollback()
            MsgBox("Error")
            Return False
        End If
        sql = "update coa_main set main_name=N'" & SqlText(ac_name) & "' where main_code=" & ac_code
        If oDb.execqry(sql) < 0 Then
            oDb.transrollback()
            MsgBox("Error")
            Return False
        Else
            oDb.transcommit()
            Return True
        End If
    End Function
    ''' <summary>
    ''' Returns every coa row filed under the given main head code.
    ''' </summary>
    Public Function GetAssetNames(acode As Integer) As DataTable
        Dim sql As String
        sql = "select * from coa where main_code=" & acode
        Return oDb.selectdata(sql)
    End Function
    ''' <summary>
    ''' The condition is required here and follows the table name, so it must be empty or a whole
    ''' WHERE clause.
    ''' </summary>
    Public Function GetAssets(condition As String) As DataTable
        Dim sql As String
        sql = "select * from assets " & condition
        Return oDb.selectdata(sql)
    End Function
    ''' <summary>
    ''' Adds an asset name under a main code and returns True both when it inserts and when the same
    ''' name already exists under that code, so callers cannot tell the two cases apart.
    ''' </summary>
    Public Function SaveAssetCodes(ac As Integer, asset As String, unit As String) As Boolean
        Dim sql As String

        ' The duplicate check runs before the transaction opens, so nothing needs rolling back
        ' when a match is found.
        sql = "select * from assets where asset_name='" & SqlText(asset) & "' and main_code=" & ac

        Dim dt As DataTable = oDb.selectdata(sql)
        If dt.Rows.Count > 0 Then
            Return True
        End If
        oDb.transbegin()
        ' The new id is the current largest id plus one, or 1 when assets is empty; for example,
        ' ids 1 to 7 give 8.
        sql = "insert into assets(id,main_code,asset_name,unit) values ((select coalesce(max(id)+1,1)from assets) ," & ac & ",N'" & SqlText(asset) & "','" & SqlText(unit) & "')"
        If oDb.execqry(sql) < 0 Then
            oDb.transrollback()
            Return False
        Else
            oDb.transcommit()
            Return True
        End If
    End Function
    ''' <summary>
    ''' Changes the name and unit of one asset by id in a transaction, returning False without a
    ''' message when execqry reports a negative result.
    ''' </summary>
    Public Function UpdateAssetName(id As Integer, asset As String, unit As String) As Boolean
        oDb.transbegin()
        Dim sql As String
        sql = "update assets set asset_name=N'" & SqlText(asset) & "',unit='" & SqlText(unit) & "' where id=" & id
        If oDb.execqry(sql) < 0 Then
            oDb.transrollback()
            Return False
        Else
            oDb.transcommit()
            Return True
        End If
    End Function
    ''' <summary>
    ''' Returns one row per coa account with parent_code below 51, joined to debit-minus-credit
    ''' balances per transaction, account and sub_code, where the date range is picked by comparing
    ''' the latest type-1000 posting on or before dt with GetAccountingYearOpening(dt).
    ''' </summary>
    Public Function GetOpeningBalances(ByVal dt As Date, Optional ByVal condition As String = "", Optional ByVal condition2 As String = "") As DataTable
        Dim accounts_ob_date As Date

        accounts_ob_date = GetAccountingYearOpening(dt)

        Dim ob_date As Date
        Dim dt2 As Date
        Dim sql As String
        ' Takes the most recent posted type-1000 transaction on or before dt, with ties on date
        ' broken by the highest t_id.
        sql = "select top 1 t_date as obdate,t_id from t_master where t_type=1000 and t_status=11  and t_date<='" & Format(dt, "yyyy-MM-dd") & "' order by t_date desc, t_id desc"
        Dim d As DataTable = oDb.selectdata(sql)

        Dim t_id As Integer
        If d.Rows.Count > 0 Then
            If Not IsDBNull(d(0)("obdate")) Then
                ob_date = CDate(d(0)("obdate"))
                t_id = CInt(d(0)("t_id"))
            Else
                ' When the found row has a NULL date, the start is read from system_dat's
                ' acc_start_month instead.
                sql = "select acc_start_month as obdate from system_dat"
                ob_date = CDate(Format(oDb.selectdata(sql)(0)("obdate"), "yyyy-MM-dd"))
            End If
        Else
            ' With no type-1000 posting at all, the start is the GetAccountingYearOpening date,
            ' which makes the equality branch below apply.
            ob_date = accounts_ob_date
        End If
        ' Formatting to yyyy-MM-dd and parsing back drops any time of day, so the comparisons
        ' below are by calendar day.
        accounts_ob_date = CDate(Format(accounts_ob_date, "yyyy-MM-dd"))
        ' Same day: only the type-1000 rows of that day are summed. Earlier start: every posting
        ' from that start to the day before the year opening is summed. A later start adds no date
        ' filter, so every posted row is summed.
        If ob_date = accounts_ob_date Then
            condition = condition & " and t_date='" & Format(ob_date, "yyyy-MM-dd") & "' and t_type=1000"
        ElseIf ob_date < CDate(Format(accounts_ob_date, "yyyy-MM-dd")) Then
            dt2 = DateAdd(DateInterval.Day, -1, accounts_ob_date)
            condition = condition & " and t_date between '" & Format(ob_date, "yyyy-MM-dd") & "' and '" & Format(dt2, "yyyy-MM-dd") & "'"
        End If

        Dim sql1 As String = ""

        ' condition goes into the inner WHERE after the status test and condition2 after the
        ' parent_code test, so both must start with "and". The obdate column takes
        ' accounts_ob_date in the current culture's date format, not yyyy-MM-dd. For example,
        ' debits of 500 and credits of 200 on one transaction and account give a balance of 300.
        sql1 = "select '" & accounts_ob_date & "' as obdate, t_id,parent_code,main_code,main_name,acc_code,  sub_code,coalesce(ent_name,'') as ent_name,acc_name,a_code,coalesce(balance,0) as balance,is_subacc from coa " & _
        " left join (select tm.t_id,a_code,sub_code,sum(case when debit=1 then amount else 0 end) - sum(case when debit=0 then amount else 0 end) as  balance  from t_details td inner join t_master tm on td.t_id=tm.t_id " & _
        " where t_status=11   " & condition & " group by tm.t_id, a_code,sub_code)t1 on  coa.acc_code =t1.a_code  left join entities e on e.ent_id=sub_code  where coa.parent_code<51  " & condition2 & " order by parent_code"

        Return oDb.selectdata(sql1)
    End Function
    ''' <summary>
    ''' Returns the whole chart of accounts, ordered by parent_code and then acc_code.
    ''' </summary>
    Public Function GetCOAforOBsetup() As DataTable
        Dim sql As String
        sql = "select * from coa order by parent_code,acc_code"
        Return oDb.selectdata(sql)
    End Function
    ''' <summary>
    ''' Returns entities joined to their entity-type rows, so an entity with several types appears
    ''' once per type; condition follows the join.
    ''' </summary>
    Public Function GetSubAcc(Optional condition As String = "") As DataTable
        Dim sql As String
        sql = "select * from entities e inner join entity_ent_type et on et.ent_id =e.ent_id " & condition
        Return oDb.selectdata(sql)
    End Function

    ''' <summary>
    ''' Lists each account used on either side of a posted trans_details line from a fixed start
    ''' date up to dt, with the coa name and is_subacc flag, and blanks main_name for the 'General
    ''' Expenses' and 'Other Income' heads.
    ''' </summary>
    Public Function GetActiveAccountsForLedger(dt As Date, Optional condition As String = "") As DataTable
        Dim sql As String
        ' The inner UNION ALL may repeat a code that was used on both the debit and the credit
        ' side; the outer distinct reduces it to one row per account.
        sql = "select distinct a_code,case when (main_name='General Expenses' or main_name ='Other Income') then 
                Null else main_name end as main_name,acc_name,is_subacc as has_subcode from
                (select distinct dr_code as a_code from trans_details tr inner join t_master tm on tr.t_id=tm.t_id where 
                t_status=11 and t_date between '2025-04-01' and '" & Format(dt, "yyyy-MM-dd") & "'
                union all
                select distinct cr_code as a_code from trans_details tr inner join t_master tm on tr.t_id=tm.t_id where 
                t_status=11 and t_date between '2025-04-01' and '" & Format(dt, "yyyy-MM-dd") & "') t1
                inner join coa on coa.acc_code =t1.a_code"
        Return oDb.selectdata(sql)
    End Function


    ''' <summary>
    ''' Returns posted non-type-1000 transactions between dt1 and dt2, one row per transaction,
    ''' account, sub_code and descriptive columns, with debit and credit totals and a payee taken
    ''' from payment_trans first and from receipts otherwise.
    ''' </summary>
    Public Function GetTransactions(ByVal dt1 As Date, dt2 As Date, Optional acc_code As String = "", Optional sub_code As String = "", Optional condition As String = "") As DataTable
        Dim criteria As String = ""
        ' acc_code and sub_code are optional filters; each one adds an "and" clause only when it
        ' is non-empty.
        If acc_code <> "" Then
            criteria = " and a_code ='" & acc_code & "'"
        End If
        If sub_code <> "" Then
            criteria = criteria & " and sub_code='" & sub_code & "'"
        End If

        Dim sql As String = ""

        ' Grouping by t_id and account merges the lines of one transaction; for example, two debit
        ' lines of 100 and 50 to the same account and sub_code give one row with debit 150. Rows
        ' are ordered by date and then receipt number.
        sql = "select d.t_id,t_date,a_code,sub_code,acc_name,category as r_type,ve.ent_name, invoice_no,receipt_no as rpt_no,vr_no as voucher_no,
case when v.payee is not null then v.payee when r.payee is not null then r.payee end as payee_name,description, 
sum(case when debit=1 then amount else 0 end )as debit ,  sum(case when debit=0 then amount else 0 end) as 
credit from t_master t inner join t_details d on t.t_id=d.t_id  left join receipts r on r.t_id=t.t_id left join 
payment_trans v on v.t_id=t.t_id  left join invoice_master pm on pm.t_id=t.t_id 
 left join vw_entities ve on ve.ent_id =sub_code inner join coa on coa.acc_code=a_code
where t_status=11  and t_type<>1000 " & criteria & " " & condition & " and t_date between '" & Format(dt1, "yyyy-MM-dd") & "' and '" & Format(dt2, "yyyy-MM-dd") & "' group by t_date,d.t_id,
category ,receipt_no,a_code,sub_code, 
vr_no,invoice_no,r.payee,v.payee ,ve.ent_name,acc_name,description  order by t_date,receipt_no"
        Return oDb.selectdata(sql)
    End Function
    ''' <summary>
    ''' Builds ledger rows for acc_code by pairing, inside each transaction, its credit lines with
    ''' debit lines of other accounts, and its debit lines with credit lines of other accounts;
    ''' a_code is the counter account. The function has no declared type, so it returns Object.
    ''' </summary>
    Public Function GetTransactionForLedger(ByVal dt1 As Date, dt2 As Date, acc_code As Integer, Optional sub_code As String = "", Optional condition As String = "")
        Dim criteria As String = ""
        If acc_code > 0 Then
            criteria = "  a_code ='" & acc_code & "'"
        End If
        ' The sub_code filter is added to condition, which goes after the date range in the outer
        ' WHERE.
        If sub_code <> "" Then
            condition = condition & " and sub_code='" & sub_code & "'"
        End If

        Dim sql As String = ""

        ' In the first half the amount, sub_code and debit flag come from acc_code's own credit
        ' line; in the second half sub_code and debit come from acc_code's debit line and the
        ' amount from the counter line.
        sql = "select * from(select t2.t_id,t2.a_code,t1.sub_code,t1.amount,t1.debit from(select * from t_details where debit=0 and a_code=" & acc_code & ") t1 inner join 
(select * from t_details where debit=1 and a_code<>" & acc_code & ") t2 on t1.t_id =t2.t_id  
union all
select t3.t_id,t4.a_code,t3.sub_code,t4.amount,t3.debit from(select * from t_details where debit=1 and a_code=" & acc_code & ") t3
inner join (select * from t_details where debit=0 and a_code<>" & acc_code & ") t4 on t3.t_id =t4.t_id )tt 
inner join t_master t on t.t_id=tt.t_id  inner join coa on coa.acc_code=tt.a_code left join vw_entities  ve  on tt.sub_code =ve.ent_id 
left join invoice_master iv on iv.t_id =tt.t_id left join payment_trans pt on pt.t_id =tt.t_id 
 left join receipts rt on rt.t_id=tt.t_id
where t_status=11 
 and t_type<>1000 and t_date
               between '" & Format(dt1, "yyyy-MM-dd") & "' and '" & Format(dt2, "yyyy-MM-dd") & "' " & condition & " order by t_date"

        Return oDb.selectdata(sql)
    End Function
    ''' <summary>
    ''' Reads trans_details, where each line carries both a debit and a credit account, and turns
    ''' every posted non-type-1000 line touching acc_code between dt1 and dt2 into a ledger row
    ''' whose a_code is the other side.
    ''' </summary>
    Public Function GetTransactionForLedger_New(ByVal dt1 As Date, dt2 As Date, acc_code As Integer, sub_id As Integer, Optional sub_code As String = "", Optional condition As String = "")
        Dim sql As String = ""
        Dim sid As String = ""
        ' A sub_id of 0 means no sub_id filter, and the sid clause is used only in the sub_code
        ' branch below.
        If sub_id = 0 Then
            sid = ""
        Else
            sid = "and sub_id=" & sub_id
        End If
        If sub_code <> "" Then
            ' With a sub_code, rows are kept only when acc_code's own side carries that sub_code,
            ' and the entity name comes from the other side's sub-code (sub_code1), shown as '-'
            ' when none matches. For example, a line with dr_code 101, cr_code 202 and amount 50
            ' read for ledger 101 gives a_code 202, debit 50, credit 0.
            sql = " Select  t1.* ,acc_name,receipt_no,vr_no,invoice_no,case when ent_name is null then '-' else ent_name end as 
            ent_name from (Select t_date,Case When dr_code=" & acc_code & " Then cr_code Else dr_code End As a_code,
            Case When dr_code=" & acc_code & " Then amount Else 0 End As debit,
            Case when cr_code=" & acc_code & " then amount else 0 end as credit, case when dr_code=" & acc_code & " then dr_sub_code 
            else cr_sub_code  end as sub_code,case when dr_code=" & acc_code & " then cr_sub_code 
            else dr_sub_code  end as sub_code1,sub_id,t.t_id From trans_details d inner Join t_master t  on t.t_id=d.t_id 
            Where t_status = 11 And (dr_code = " & acc_code & " Or cr_code = " & acc_code & ") And t_type <> 1000 and 
            t_date between ' " & Format(dt1, "yyyy-MM-dd") & "' and ' " & Format(dt2, "yyyy-MM-dd") & "')t1 left join
            vw_entities e On e.ent_id= t1.sub_code1 inner join coa on coa.acc_code=a_code left join payment_trans  pt on pt.t_id =t1.t_id  left join 
            receipts rp on rp.t_id=t1.t_id left join invoice_master im on im.t_id=t1.t_id
            where sub_code='" & sub_code & " ' " & sid & " order by t_date"
        Else
            ' Without a sub_code, sub_code holds the other side's sub-code, the entity name is
            ' joined on it, and sub_id is not filtered.
            sql = " Select  t1.* ,receipt_no,acc_name,vr_no,invoice_no,ent_name from (Select t_date, Case When dr_code=" & acc_code & " Then cr_code Else dr_code End As a_code,
            Case When dr_code=" & acc_code & " Then amount Else 0 End As debit,
            Case when cr_code=" & acc_code & " then amount else 0 end as credit, case when dr_code=" & acc_code & " then cr_sub_code 
            else dr_sub_code  end as sub_code,sub_id,t.t_id From trans_details d inner Join t_master t  on t.t_id=d.t_id 
            Where t_status = 11 And (dr_code = " & acc_code & " Or cr_code = " & acc_code & ") And t_type <> 1000 and 
            t_date between ' " & Format(dt1, "yyyy-MM-dd") & "' and ' " & Format(dt2, "yyyy-MM-dd") & "')t1 left join
            vw_entities e On e.ent_id= t1.sub_code inner join coa on coa.acc_code=a_code left join payment_trans  pt on pt.t_id =t1.t_id  
            left join receipts rp on rp.t_id=t1.t_id left join invoice_master im on im.t_id=t1.t_id order by t_date"

        End If

        Return oDb.selectdata(sql)
    End Function

    ''' <summary>
    ''' For posted transactions that debit 101001 or 102001 within the range, sums credit minus
    ''' debit for each other account and sub_code and keeps only positive totals, with the entity
    ''' name when its dm row has status 11. For example, a transaction debiting 101001 by 500 and
    ''' crediting account X by 500 gives X a receipt of 500.
    ''' </summary>
    Public Function GetReceipts(ByVal dt1 As Date, dt2 As Date) As DataTable
        Dim sql As String = "select * from(select sum(case when debit=0 then amount else 0 end) - sum(case when debit=1 then amount else 0 end ) as receipt, d.a_code ,d.sub_code from t_master m inner join t_details d on m.t_id=d.t_id where m.t_status=11  " & _
    " AND d.t_id in(select t_id from t_details where a_code in(101001,102001) and debit=1 and t_date  between '" & Format(dt1, "yyyy-MM-dd") & "' and '" & Format(dt2, "yyyy-MM-dd") & "') and t_type not in(1000) and a_code not in(101001,102001) " & _
    " group by d.a_code,d.sub_code )t1  inner join coa on coa.acc_code=t1.a_code left join (select e.ent_id,ent_name from entities e " & _
    " inner join dm d on d.dm_id=e.dm_id where dm_status=11 ) t2 on t2.ent_id=t1.sub_code where receipt>0"
        Return oDb.selectdata(sql)
    End Function
    ''' <summary>
    ''' Mirror of GetReceipts: takes transactions that credit 101001 or 102001 and sums debit minus
    ''' credit on the other accounts, keeping only positive payments.
    ''' </summary>
    Public Function GetPayments(ByVal dt1 As Date, dt2 As Date) As DataTable
        Dim sql As String = "select * from(select sum(case when debit=1 then amount else 0 end) - sum(case when debit=0 then amount else 0 end ) as payment, d.a_code ,d.sub_code from t_master m inner join t_details d on m.t_id=d.t_id where m.t_status=11  " & _
        " AND d.t_id in(select t_id from t_details where a_code in(101001,102001) and debit=0 and t_date  between '" & Format(dt1, "yyyy-MM-dd") & "' and '" & Format(dt2, "yyyy-MM-dd") & "') and t_type not in(1000) and a_code not in(101001,102001) " & _
    " group by d.a_code,d.sub_code )t1  inner join  coa  on coa.acc_code=t1.a_code left join (select e.ent_id,ent_name from entities e " & _
    " inner join dm d on d.dm_id=e.dm_id where dm_status=11 ) t2 on t2.ent_id=t1.sub_code where payment>0"
        Return oDb.selectdata(sql)
    End Function

    ''' <summary>
    ''' Lists the sub_code, account and entity combinations used on posted t_details lines, limited
    ''' by the inner join to entities whose dm row has status 11; condition must start with "and".
    ''' </summary>
    Public Function GetActiveSubCodes(condition As String) As DataTable
        Dim sql As String = "select distinct(sub_code) as sub_code,a_code,ent_name from t_details td inner join t_master tm on tm.t_id=td.t_id inner join (select et.ent_id,ent_name from  entities et inner join  dm on dm.dm_id=et.dm_id where dm_status=11 ) t1 on t1.ent_id=sub_code where t_status=11  " & condition
        Return oDb.selectdata(sql)
    End Function
    Public Function GetActiveSubCodes_New(a_code As Integer, condition As String) As DataTable
        Dim sql As String = ""
        ' For these two account codes sub_id is reported as 0, so distinct returns one row per
        ' sub_code; for other accounts each sub_id gets its own row.
        If a_code = "10002001" Or a_code = "10001001" Then
            ' The sub_code comes from whichever side of the line matches a_code, the debit side
            ' being checked first.
            sql = "select distinct " & a_code & " as a_code,sub_code,0 as sub_id,ent_name from(select case when dr_code=" & a_code & " then dr_sub_code else cr_sub_code end as sub_code,sub_id
from trans_details d inner join t_master t on t.t_id=d.t_id where (dr_code=" & a_code & " or cr_code=" & a_code & ") and t_status=11) t1 
inner join vw_entities ve on ve.ent_id =sub_code"
        Else
            sql = "select distinct " & a_code & " as a_code,sub_code,sub_id,ent_name from(select case when dr_code=" & a_code & " then dr_sub_code else cr_sub_code end as sub_code,sub_id
from trans_details d inner join t_master t on t.t_id=d.t_id where (dr_code=" & a_code & " or cr_code=" & a_code & ") and t_status=11) t1 
inner join vw_entities ve on ve.ent_id =sub_code"
        End If
        Return oDb.selectdata(sql)
    End Function
    ''' <summary>
    ''' Returns every row of work_type.
    ''' </summary>
    Public Function GetWorkTypes() As DataTable
        Dim sql As String = "select * from work_type"
        Return oDb.selectdata(sql)
    End Function

    ''' <summary>
    ''' Trial balance of debit minus credit per account: accounts with parent_code below 51 are
    ''' summed from GetOBDate(dt1) to dt2, and those above 50 only from dt1 to dt2. For example,
    ''' with an opening date before dt1, a parent-20 account includes postings before dt1 while a
    ''' parent-60 account does not.
    ''' </summary>
    Public Function GetTB(ByVal dt1 As Date, dt2 As Date) As DataTable
        Dim obdate As Date = GetOBDate(dt1)
        ' The two halves select disjoint parent_code ranges, so UNION's duplicate removal does not
        ' merge rows from different halves.
        Dim sql As String = "select * from(select a_code, main_name,acc_name ,sum(case when debit=1 then amount else 0 end) - sum(case when debit=0 then amount else 0 end)  as balance from t_master t inner join t_details d on t.t_id=d.t_id inner join  coa on coa.acc_code =a_code  where t_status=11 " & _
         " and t_date between '" & Format(obdate, "yyyy-MM-dd") & "' and '" & Format(dt2, "yyyy-MM-dd") & "' and parent_code<51 " & _
         " group by  a_code,main_name,acc_name  " & _
         " union " & _
         " select a_code, main_name,acc_name ,sum(case when debit=1 then amount else 0 end) - sum(case when debit=0 then amount else 0 end) as balance  from t_master t inner join t_details d on t.t_id=d.t_id inner join  coa on coa.acc_code =a_code  where t_status=11 " & _
         " and t_date between '" & Format(dt1, "yyyy-MM-dd") & "' and '" & Format(dt2, "yyyy-MM-dd") & "' and parent_code>50 " & _
         " group by  a_code,main_name,acc_name ) t1 order by a_code, main_name,acc_name"

        Return oDb.selectdata(sql)

    End Function
    ''' <summary>
    ''' Sums posted lines of accounts with parent_code above 50 and cmt_id 'C1'. Grouping also by
    ''' the debit flag gives each account up to two rows: one holding the debit total in expense and
    ''' one holding the credit total in Income, the other column being 0.
    ''' </summary>
    Public Function IncomeAndExpense(ByVal dt1 As Date, dt2 As Date) As DataTable
        Dim sql As String = "select a_code, main_name,acc_name ,sum(case when debit=1 then amount else 0 end) expense,sum(case when debit=0 then amount else 0 end) as Income  from t_master t inner join t_details d on t.t_id=d.t_id inner join  coa on coa.acc_code =a_code  where t_status=11 " & _
         " and t_date between '" & Format(dt1, "yyyy-MM-dd") & "' and ' " & Format(dt2, "yyyy-MM-dd") & " ' and parent_code>50  and cmt_id ='C1'" & _
         " group by  a_code,main_name,debit,acc_name " & _
         "  order by debit,a_code"
        Return oDb.selectdata(sql)
    End Function
    ''' <summary>
    ''' Returns the date of the latest posted type-1000 transaction with detail lines on or before
    ''' dt, or getfinyearstart(dt) when there is none; many report methods use it as the start of
    ''' their balance window.
    ''' </summary>
    Public Function GetOBDate(dt As Date) As Date
        Dim obdate As Date
        Dim sql As String

        sql = "select max(t_date) as t_date from t_master tm inner join t_details td on td.t_id=tm.t_id where t_status=11 
and  t_date<='" & Format(dt, "yyyy-MM-dd") & "' and  t_type=1000"
        Dim obd As DataTable = oDb.selectdata(sql)
        Dim str As String = ""
        If obd.Rows.Count > 0 Then
            ' max over no matching rows gives one row holding NULL, so the NULL test is what picks
            ' the getfinyearstart fallback.
            If Not IsDBNull(obd(0)("t_date")) Then
                str = Format(obd(0)("t_date"), "yyyy-MM-dd")
            Else
                str = Format(getfinyearstart(dt), "yyyy-MM-dd")
            End If
        Else
            str = Format(getfinyearstart(dt), "yyyy-MM-dd")
        End If
        ' The yyyy-MM-dd round trip leaves the result with no time of day, so callers can compare
        ' it to a plain date.
        obdate = CDate(str)
        Return obdate
    End Function
    ''' <summary>
    ''' Returns the surplus at dt: on the opening date itself, the amount of the type-1000 line on
    ''' account 499001; on any other date, debit minus credit of all parent_code-below-51 accounts
    ''' except 499001 from the opening date to the day before dt.
    ''' </summary>
    Public Function GetOpeningSurplus(ByVal dt As Date) As Double

        Dim obdate As Date = GetOBDate(dt)
        Dim sql As String
        If obdate = dt Then
            sql = "select amount from t_master t inner join t_details d on t.t_id=d.t_id where a_code=499001 and t_type=1000 and  t_date='" & Format(dt, "yyyy-MM-dd") & "' and t_status=11"
            Dim obr As DataTable = oDb.selectdata(sql)
            If obr.Rows.Count = 0 Then
                Return 0
            End If
            ' Only the first matching line is read, and its amount is returned as stored,
            ' whichever side it was posted on.
            Return CDbl(obr(0)("amount"))
        Else
            Dim dt2 As Date = DateAdd(DateInterval.Day, -1, dt)
            ' For example, with the opening date ten days before dt and those accounts having
            ' debits of 1000 and credits of 400 in between, the result is 600; a NULL sum over no
            ' rows returns 0.
            sql = "select sum(case when debit=1 then amount else 0 end) - sum(case when debit=0 then amount else 0 end)  as balance from t_master t inner join t_details d on t.t_id=d.t_id inner join  coa on coa.acc_code =a_code  where t_status=11 " & _
                " and t_date between '" & Format(obdate, "yyyy-MM-dd") & "' and '" & Format(dt2, "yyyy-MM-dd") & "' and a_code<>499001 and parent_code<51 "
            Dim obd As DataTable = oDb.selectdata(sql)
            If IsDBNull(obd(0)("balance")) Then
                Return 0
            Else
                Return CDbl(obd(0)("balance"))

            End If
        End If
    End Function


    ''' <summary>
    ''' Returns credit minus debit for posted lines of accounts with parent_code above 50 and cmt_id
    ''' 'C1' between dt1 and dt2; for example, credits of 900 and debits of 700 give 200, and a NULL
    ''' sum gives 0.
    ''' </summary>
    Public Function GetCurrentSurplus(ByVal dt1 As Date, dt2 As Date) As Double
        Dim sql As String = "select sum(case when debit=0 then amount else 0 end)-sum(case when debit=1 then amount else 0 end) as balance  from t_master t inner join t_details d on t.t_id=d.t_id inner join  coa on coa.acc_code =a_code  where t_status=11 " & _
         " and t_date between '" & Format(dt1, "yyyy-MM-dd") & "' and ' " & Format(dt2, "yyyy-MM-dd") & " ' and parent_code>50  and cmt_id ='C1'"
        Dim ds As DataTable = oDb.selectdata(sql)
        If IsDBNull(ds(0)("balance")) Then
            Return 0
        Else
            Return CDbl(ds(0)("balance"))
        End If
    End Function
    ''' <summary>
    ''' Balance sheet amounts per account: debit minus credit for parent_code below 51 from
    ''' GetOBDate(dt1) to dt2, leaving out account 499001.
    ''' </summary>
    Public Function GetBanceSheetDetails(ByVal dt1 As Date, dt2 As Date) As DataTable
        Dim obdate As Date = GetOBDate(dt1)

        Dim sql As String = "select a_code, main_name,acc_name ,sum(case when debit=1 then amount else 0 end) - sum(case when debit=0 then amount else 0 end)  as balance from t_master t inner join t_details d on t.t_id=d.t_id inner join  coa on coa.acc_code =a_code  where t_status=11 " & _
       " and t_date between '" & Format(obdate, "yyyy-MM-dd") & "' and '" & Format(dt2, "yyyy-MM-dd") & "' and parent_code<51 and   a_code<>499001 " & _
        " group by  a_code,main_name,acc_name  "
        Return oDb.selectdata(sql)

    End Function
    ''' <summary>
    ''' Lists posted credit lines on account 102001 with a positive cheque number, with the bank
    ''' name from entities whose dm row has status 11; condition must start with "and" and goes
    ''' before the ordering by bank and cheque number.
    ''' </summary>
    Public Function GetChequeIssued(ByVal condition As String) As DataTable
        Dim sql As String
        sql = "select t_type,c.bank_id,bank_name,cheque_no,payee_name,t_date,description,amount from cheque_issued c  " &
            "inner join t_master t on t.t_id =c.t_id inner join t_details d on d.t_id =c.t_id  " &
            "inner join (select entities.ent_id,ent_name as bank_name  from entities inner join dm on dm.dm_id=entities .dm_id   " &
            "where dm_status =11)e on e.ent_id =bank_id left join voucher_details v on v.t_id =c.t_id  " &
            " where t_status=11 and d.a_code =102001 and debit=0 and cheque_no>0 " & condition & " order by c.bank_id ,cheque_no"

        Return oDb.selectdata(sql)
    End Function
    ''' <summary>
    ''' condition and sql are Object, and &amp; turns them into text before the query runs against
    ''' main_coa.
    ''' </summary>
    Public Function GetMainHeads(Optional ByVal condition As Object = "") As DataTable
        Dim sql As Object
        sql = "Select distinct main_code,main_name from main_coa " & condition
        Return oDb.selectdata(sql)
    End Function
    ''' <summary>
    ''' Returns coa rows of one main head, comparing main_code as a quoted text value.
    ''' </summary>
    Public Function GetAcc_Codes(ByVal maincode As String) As DataTable
        Dim sql As String
        sql = "select * from coa where main_code='" & SqlText(maincode) & "'"
        Return oDb.selectdata(sql)
    End Function

    ''' <summary>
    ''' Adds an account under main head m_code with the next free three-digit suffix, returning
    ''' "Already Recorded", "Error" or "Added" and storing the same text in the inherited msg field.
    ''' </summary>
    Public Function SaveAcc(ByVal m_code As String, ByVal m_name As String, ByVal a_name As String) As String

        Dim sql As String
        sql = "select acc_name from  coa where main_code='" & SqlText(m_code) & "' and acc_name='" & SqlText(a_name) & "'"
        Dim dt As DataTable = oDb.selectdata(sql)
        If dt.Rows.Count > 0 Then
            msg = "Already Recorded"
            sql = ""
            Return msg
        End If
        oDb.transbegin()

        ' The largest existing acc_code under m_code is cast to bigint so it is compared as a
        ' number, and coalesce gives 0 when the head has no accounts yet.
        sql = "select coalesce(max(CAST(acc_code  as bigint)),0) as maxcode from coa where main_code ='" & SqlText(m_code) & "'"
        dt = oDb.selectdata(sql)
        Dim code As String = ""
        If dt(0)("maxcode") = 0 Then
            code = "001"
        Else
            ' The suffix is read from the sixth character onward, which assumes a five-character
            ' m_code; for example, a largest code of 10002007 gives "007", which becomes 8.
            code = CInt(Mid(dt(0)("maxcode"), 6, 10)) + 1
        End If

        ' Pads the suffix back to three digits and prefixes m_code; for example, 8 becomes
        ' 10002008 and 124 becomes 10002124.
        If Len(code) = 1 Then
            code = m_code & "00" & code
        ElseIf Len(code) = 2 Then
            code = m_code & "0" & code
        Else
            code = m_code & code
        End If
        ' The parent code is the first two characters of m_code, so m_code 10002 gives parent 10.
        Dim pcode As String = Mid(m_code, 1, 2)

        ' New accounts are inserted with status 1 and is_subacc 0.
        sql = " insert into coa (parent_code,main_code,main_name,acc_code,acc_name,status,is_subacc) values('" & SqlText(pcode) & "','" & SqlText(m_code) & "',N'" & SqlText(m_name) & "','" & SqlText(code) & "',N'" & SqlText(a_name) & "',1,0)"
        If oDb.execqry(sql) < 0 Then
            oDb.transrollback()
            msg = "Error"
            Return msg
        Else
            oDb.transcommit()
            msg = "Added"
            Return msg
        End If

    End Function
    ''' <summary>
    ''' Renames one account by code in a transaction; only a negative execqry result counts as
    ''' failure, so an unknown code still reports "Edited".
    ''' </summary>
    Public Function updateAcc(ByVal ac_code As String, ByVal ac_name As String) As String

        Dim sql As String
        sql = "update coa set acc_name= N'" & SqlText(ac_name) & "' where acc_code='" & SqlText(ac_code) & "'"

        oDb.transbegin()
        If oDb.execqry(sql) < 0 Then
            oDb.transrollback()
            msg = "Error "
            Return msg
        Else
            oDb.transcommit()
            msg = "Edited"
            Return msg
        End If
    End Function
    ''' <summary>
    ''' Deletes an account unless any t_details line joined to t_master uses it, whatever that
    ''' transaction's t_status; on refusal it returns the message without opening a transaction.
    ''' </summary>
    Public Function deleteAcc(ac_code As String) As String
        Dim sql As String
        sql = "select * from t_details t inner join t_master m on m.t_id=t.t_id where t.a_code='" & SqlText(ac_code) & "'"
        Dim dt As DataTable = oDb.selectdata(sql)
        If dt.Rows.Count > 0 Then
            msg = "Account code already used. Cannot delete"
            Return msg
        End If
        sql = "delete from coa  where acc_code='" & SqlText(ac_code) & "'"
        oDb.transbegin()

        If oDb.execqry(sql) < 0 Then
            oDb.transrollback()
            msg = "Error "
            Return msg
        Else
            oDb.transcommit()
            msg = "Deleted"
            Return msg
        End If
    End Function
    ''' <summary>
    ''' maincode is placed unquoted inside IN (...), so the caller passes a comma-separated list
    ''' such as "10,11".
    ''' </summary>
    Public Function GetMainAccCodes(ByVal maincode As String) As DataTable
        Dim sql As String
        sql = "Select distinct main_code,main_name from coa where parent_code in (" & maincode & ")"
        Return oDb.selectdata(sql)
    End Function

    ''' <summary>
    ''' Matches accounts whose code, read as text, begins with maincode; for example, "10002"
    ''' matches 10002001.
    ''' </summary>
    Public Function GetAccCodes(ByVal maincode As String) As DataTable
        Dim sql As String
        sql = "select * from coa where  substring(cast(acc_code as varchar),1,5) ='" & SqlText(maincode) & "'"

        Return oDb.selectdata(sql)
    End Function

    ''' <summary>
    ''' Values stock at dt: the quantity times rate of the type-1000 stock entry on the latest
    ''' relevant opening date, plus the value of stock movements from that date up to the day before
    ''' dt.
    ''' </summary>
    Public Function GetStockValue(dt As Date) As Double

        Dim closing_value As Double = 0
        Dim ob_vouchers As DataTable
        Dim fn_date As New DateTime
        Dim sql As String
        ' The opening date is the latest vw_trans date debiting 70001000 with t_type 1000 or 1002;
        ' without one, GetAccountStartDate is used.
        sql = "Select max(t_date) as ob_date from vw_trans where dr_code=70001000 and 
t_type in(1000,1002)"
        ob_vouchers = oDb.selectdata(sql)
        fn_date = GetAccountStartDate()
        If ob_vouchers.Rows.Count > 0 Then
            If Not IsDBNull(ob_vouchers(0)("ob_date")) Then
                fn_date = CDate(ob_vouchers(0)("ob_date"))
            End If
        End If
        sql = ""
        ob_vouchers.Rows.Clear()
        ' Sums quantity times rate for each stock and item on posted type-1000 stock entries of
        ' that date, taking the rate from stock_trans_master rows of the same date.
        sql = "select sum(rate) as ob_stock from(select t1.stock_id ,t1.item_id ,t1.qty,(t1.qty *rate) as rate 
    from(select  stock_id,item_id,sum(qty) as qty from stock_trans_details sd inner join t_master vt on sd.t_id=vt.t_id   
where vt.t_type in(1000)and t_status=11 and t_date=' " & Format(fn_date, "yyyy-MM-dd") & "' group by stock_id,item_id)t1 
inner join (select sm.* from t_master vt1 inner join stock_trans_master sm
on sm.t_id=vt1.t_id where vt1.t_type in(1000) and t_status=11 and t_date=' " & Format(fn_date, "yyyy-MM-dd") & "')t2 on 
t1.stock_id =t2.stock_id  and t1.item_id =t2.item_id) t3 "
        ob_vouchers = oDb.selectdata(sql)
        ' An empty result and a NULL sum both leave the opening value at 0.
        If ob_vouchers.Rows.Count = 0 Then
            closing_value = 0
        Else
            If IsDBNull(ob_vouchers(0)("ob_stock")) Then
                closing_value = 0
            Else
                closing_value = CDbl(ob_vouchers(0)("ob_stock"))
            End If
        End If

        sql = ""
        ob_vouchers.Rows.Clear()
        ' Movements stop at the day before dt, so postings dated dt are not in the value.
        Dim dt2 As Date = DateAdd(DateInterval.Day, -1, dt)

        ' Quantities count as positive for stock t_types 14, 54 and 75 and as negative for other
        ' types, and are valued at the stock_trans_master rate. For example, opening stock of 10
        ' units at 5 gives 50; a net movement of +4 at 5 adds 20, giving 70.
        sql = "select sum(amt) as curr_trans_amt from(select stock_id,item_id,sum(qty) as qty, sum(amt) as amt 
from(select t2.stock_id ,t2.item_id ,t2.qty ,
rate,qty*rate as amt from(select stock_id,item_id,sum(qty) as qty from(select stock_id,item_id,vt.t_type, 
case when (st.t_type=14 or st.t_type=54 or st.t_type= 75)  
then qty else (qty*-1) end as qty from t_master vt inner join 
stock_trans_details st on st.t_id=vt.t_id where vt.t_type not in(1000,1002) and t_status=11 and t_date 
between '" & Format(fn_date, "yyyy-MM-dd") & "' and ' " & Format(dt2, "yyyy-MM-dd") & "')t1 
group by stock_id,item_id)t2 
inner join (select sm.*,t_date from t_master  vt1 inner join 
stock_trans_master  sm on sm.t_id=vt1.t_id where t_status=11 and vt1.t_date 
between '" & Format(fn_date, "yyyy-MM-dd") & "' and ' " & Format(dt2, "yyyy-MM-dd") & "' ) t3 
on t2.stock_id =t3.stock_id  and t2.item_id =t3.item_id  )t4  
group by stock_id,item_id)t5"
        ob_vouchers = oDb.selectdata(sql)
        If ob_vouchers.Rows.Count > 0 Then
            If Not IsDBNull(ob_vouchers(0)("curr_trans_amt")) Then
                ' The movement total is added only when the sum is not NULL.
                closing_value += ob_vouchers(0)("curr_trans_amt")
            End If
        End If
        Return closing_value
    End Function
    ''' <summary>
    ''' Total of vw_trans amounts debiting 70001001 between dt1 and dt2, of any t_type, with 0 for
    ''' no rows or a NULL sum.
    ''' </summary>
    Public Function GetPurchasesForPandL(dt1 As Date, dt2 As Date) As Double
        Dim sql As String
        sql = "select sum(amount) as purchases from vw_trans  where dr_code=70001001 and
t_date between '" & Format(dt1, "yyyy-MM-dd") & "' and '" & Format(dt2, "yyyy-MM-dd") & "'"
        Dim ds As DataTable = oDb.selectdata(sql)
        If ds.Rows.Count = 0 Then
            Return 0
        ElseIf IsDBNull(ds(0)("purchases")) Then
            Return 0
        Else
            Return CDbl(ds(0)("purchases"))
        End If

    End Function
    ''' <summary>
    ''' Total of vw_trans amounts crediting 50001002 between the dates, with 0 when there are none.
    ''' </summary>
    Public Function GetPurchasesReturnsForPandL(dt1 As Date, dt2 As Date) As Double
        Dim sql As String
        sql = "select sum(amount) as purchasesreturns from vw_trans  where cr_code=50001002 and
t_date between '" & Format(dt1, "yyyy-MM-dd") & "' and '" & Format(dt2, "yyyy-MM-dd") & "'"
        Dim ds As DataTable = oDb.selectdata(sql)
        If ds.Rows.Count = 0 Then
            Return 0
        ElseIf IsDBNull(ds(0)("purchasesreturns")) Then
            Return 0
        Else
            Return CDbl(ds(0)("purchasesreturns"))
        End If
    End Function
    ''' <summary>
    ''' Like GetPurchasesForPandL, but type-1000 transactions are left out.
    ''' </summary>
    Public Function GetPurchasesForPL(dt1 As Date, dt2 As Date) As Double
        Dim sql As String

        sql = "select sum(amount) as purchases from vw_trans where dr_code=70001001 and t_type<>1000 and 
t_date between '" & Format(dt1, "yyyy-MM-dd") & "' and '" & Format(dt2, "yyyy-MM-dd") & "' "
        Dim ds As DataTable = oDb.selectdata(sql)
        Dim purchases As Double = 0
        If ds.Rows.Count > 0 Then
            If Not IsDBNull(ds(0)("purchases")) Then
                purchases = CDbl(ds(0)("purchases"))
            Else
                purchases = 0
            End If
        Else
            purchases = 0
        End If
        Return purchases
    End Function
    ''' <summary>
    ''' Same account and dates as GetPurchasesReturnsForPandL, with the same 0 fallback.
    ''' </summary>
    Public Function GetPurchasesReturnsForPL(dt1 As Date, dt2 As Date) As Double
        Dim sql As String

        sql = "select sum(amount) as purchases_returns from vw_trans where cr_code=50001002 and 
t_date between '" & Format(dt1, "yyyy-MM-dd") & "' and '" & Format(dt2, "yyyy-MM-dd") & "' "
        Dim ds As DataTable = oDb.selectdata(sql)
        Dim purchases_r As Double = 0
        If ds.Rows.Count > 0 Then
            If Not IsDBNull(ds(0)("purchases_returns")) Then
                purchases_r = CDbl(ds(0)("purchases_returns"))
            Else
                purchases_r = 0
            End If
        Else
            purchases_r = 0
        End If
        Return purchases_r
    End Function
    ''' <summary>
    ''' Total of vw_trans amounts crediting 50001001 between the dates; the column is read under the
    ''' name the query gives it, purchases_returns.
    ''' </summary>
    Public Function GetSalesForPL(dt1 As Date, dt2 As Date) As Double
        Dim sql As String

        sql = "select sum(amount) as purchases_returns from vw_trans where cr_code=50001001 and 
t_date between '" & Format(dt1, "yyyy-MM-dd") & "' and '" & Format(dt2, "yyyy-MM-dd") & "' "
        Dim ds As DataTable = oDb.selectdata(sql)
        Dim sales As Double = 0
        If ds.Rows.Count > 0 Then
            If Not IsDBNull(ds(0)("purchases_returns")) Then
                sales = CDbl(ds(0)("purchases_returns"))
            Else
                sales = 0
            End If
        Else
            sales = 0
        End If
        Return sales
    End Function
    ''' <summary>
    ''' Total of vw_trans amounts crediting 70001002 between the dates, read from a column named
    ''' purchases_returns.
    ''' </summary>
    Public Function GetSalesReturnsForPL(dt1 As Date, dt2 As Date) As Double
        Dim sql As String

        sql = "select sum(amount) as purchases_returns from vw_trans where cr_code=70001002 and 
t_date between '" & Format(dt1, "yyyy-MM-dd") & "' and '" & Format(dt2, "yyyy-MM-dd") & "' "
        Dim ds As DataTable = oDb.selectdata(sql)
        Dim sales_r As Double = 0
        If ds.Rows.Count > 0 Then
            If Not IsDBNull(ds(0)("purchases_returns")) Then
                sales_r = CDbl(ds(0)("purchases_returns"))
            Else
                sales_r = 0
            End If
        Else
            sales_r = 0
        End If
        Return sales_r
    End Function
    ''' <summary>
    ''' Per account with code above 50000000, sums vw_trans debits as positive and credits as
    ''' negative between the dates, leaving out t_type 10000 and the seven listed codes, then puts
    ''' the net into debit or credit. For example, debits of 800 and credits of 1000 give -200,
    ''' shown as debit 0 and credit 200.
    ''' </summary>
    Public Function GetProfitAndLossItems(dt1 As Date, dt2 As Date) As DataTable
        Dim sql As String
        sql = "select acc_code,main_name,acc_name, case when amount>0 then amount else 0 end as debit,
    case when amount<0 then (amount*-1) else 0 end as credit from(SELECT acc_code, main_name, acc_name, 
    SUM(Amount) AS amount
    FROM   (SELECT dbo.vw_trans.t_date, dbo.vw_trans.t_id, dbo.coa.acc_code, dbo.coa.main_name, dbo.coa.acc_name, dbo.vw_trans.Amount
             FROM    dbo.vw_trans INNER JOIN
                           dbo.coa ON dbo.coa.acc_code = dbo.vw_trans.dr_code
             WHERE  (dbo.vw_trans.dr_code NOT IN (10001001,10002001,70001001,
             50001002,50001001,70001002,70001000)  and t_date
             between '" & Format(dt1, "yyyy-MM-dd") & "' and '" & Format(dt2, "yyyy-MM-dd") & "' and t_type<>10000 )
    UNION ALL
             SELECT dbo.vw_trans.t_date, dbo.vw_trans.t_id, dbo.coa.acc_code, dbo.coa.main_name, dbo.coa.acc_name, 
             vw_trans.Amount * - 1 AS amount
             FROM   dbo.vw_trans INNER JOIN coa ON coa.acc_code = vw_trans.cr_code
             WHERE (vw_trans.cr_code NOT IN (10001001,10002001,70001001,
             50001002,50001001,70001002,70001000) and t_date 
             between'" & Format(dt1, "yyyy-MM-dd") & "' and '" & Format(dt2, "yyyy-MM-dd") & "' and t_type<>10000)) AS t1
     WHERE (acc_code > 50000000) GROUP BY acc_code, main_name, acc_name)t2 order by acc_code"
        Return oDb.selectdata(sql)
    End Function
    ''' <summary>
    ''' Same as GetProfitAndLossItems except that only 10001001 and 10002001 are excluded, so the
    ''' other five codes that method leaves out are included here.
    ''' </summary>
    Public Function GetProfitAndLossItemsForClosingEntry(dt1 As Date, dt2 As Date) As DataTable
        Dim sql As String
        sql = "select acc_code,main_name,acc_name, case when amount>0 then amount else 0 end as debit,
    case when amount<0 then (amount*-1) else 0 end as credit from(SELECT acc_code, main_name, acc_name, 
    SUM(Amount) AS amount
    FROM   (SELECT dbo.vw_trans.t_date, dbo.vw_trans.t_id, dbo.coa.acc_code, dbo.coa.main_name, dbo.coa.acc_name, dbo.vw_trans.Amount
             FROM    dbo.vw_trans INNER JOIN
                           dbo.coa ON dbo.coa.acc_code = dbo.vw_trans.dr_code
             WHERE  (dbo.vw_trans.dr_code NOT IN (10001001,10002001)  and t_date
             between '" & Format(dt1, "yyyy-MM-dd") & "' and '" & Format(dt2, "yyyy-MM-dd") & "' and 
t_type not in(10000 ))
    UNION ALL
             SELECT dbo.vw_trans.t_date, dbo.vw_trans.t_id, dbo.coa.acc_code, dbo.coa.main_name, dbo.coa.acc_name, 
             vw_trans.Amount * - 1 AS amount
             FROM   dbo.vw_trans INNER JOIN coa ON coa.acc_code = vw_trans.cr_code
             WHERE (vw_trans.cr_code NOT IN (10001001,10002001) and t_date 
             between'" & Format(dt1, "yyyy-MM-dd") & "' and '" & Format(dt2, "yyyy-MM-dd") & "' and t_type not in(10000 ))) AS t1
     WHERE (acc_code > 50000000) GROUP BY acc_code, main_name, acc_name)t2 order by acc_code"
        Return oDb.selectdata(sql)
    End Function
    ''' <summary>
    ''' Trial balance from vw_trans: codes below 50000000 are summed from GetOBDate(dt1) to dt2,
    ''' while higher codes give their own totals only for dt1 to dt2, and their totals from the
    ''' opening date to the day before dt1 are folded into one row under 40001003.
    ''' </summary>
    Public Function TB(ByVal dt1 As Date, ByVal dt2 As Date) As DataTable
        Dim ob_date As Date = DateAdd(DateInterval.Day, -1, dt1)
        Dim obdate As Date = GetOBDate(dt1)

        Dim sql As String
        ' For example, an income account credited 300 before dt1 and 100 within the range adds
        ' -300 to 40001003 and shows -100 itself. When dt1 is the opening date the folded range is
        ' empty, its sums are NULL and add nothing, and rows totalling 0 are dropped.
        sql = "select a_code,main_name,acc_name,amount from(select a_code,sum(amount) as amount from(select dr_code as a_code ,sum(amount) as amount from vw_trans
                    where t_date between '" & Format(obdate, "yyyy-MM-dd") & "' and '" & Format(dt2, "yyyy-MM-dd") & "' and dr_code<50000000 " & _
                      " group by dr_code
                    union all
                    select cr_code as a_code ,sum(amount*-1) as amount from vw_trans
                    where t_date between '" & Format(obdate, "yyyy-MM-dd") & "' and '" & Format(dt2, "yyyy-MM-dd") & "' and cr_code<50000000 " & _
                      " group by cr_code
                    union all
                    select 40001003 as a_code ,sum(amount) as amount from vw_trans
                    where t_date between '" & Format(obdate, "yyyy-MM-dd") & "' and '" & Format(ob_date, "yyyy-MM-dd") & "' and dr_code>=50000000 
                    union all
                    select 40001003 as a_code ,sum(amount*-1) as amount from vw_trans
                    where t_date between '" & Format(obdate, "yyyy-MM-dd") & "' and '" & Format(ob_date, "yyyy-MM-dd") & "' and cr_code>=50000000 
                    union all
                    select dr_code as a_code ,sum(amount) as amount from vw_trans
                    where t_date between '" & Format(dt1, "yyyy-MM-dd") & "' and '" & Format(dt2, "yyyy-MM-dd") & "' and dr_code>=50000000 group by dr_code
                    union all
                    select cr_code as a_code ,sum(amount*-1) as amount from vw_trans
                    where t_date between '" & Format(dt1, "yyyy-MM-dd") & "' and '" & Format(dt2, "yyyy-MM-dd") & "' and cr_code>=50000000 group by cr_code)t 
                    group by a_code)tt left join coa on coa.acc_code =a_code
                    where amount<>0 order by a_code"
        Return oDb.selectdata(sql)
    End Function
    ''' <summary>
    ''' Returns year_end_adjustments rows for one account whose opening entry is not yet recorded
    ''' (ob_id 0) and whose closing transaction is dated on the day before yr, or on yr itself when
    ''' yr equals the fixed start date.
    ''' </summary>
    Public Function GetDataForOpeningEntry(yr As Date, acc As Integer) As DataTable
        Dim eff_date As Date = Now

        If Format(yr, "yyyy-MM-dd") = "2025-04-01" Then
            eff_date = yr
        Else
            eff_date = DateAdd(DateInterval.Day, -1, yr)
        End If
        Dim sql As String
        ' ob_id stays 0 from SaveClosingEntryForLoanInterest until SaveOpeningEntryForOL writes
        ' the new transaction id, so each adjustment shows up here only once.
        sql = "select * from year_end_adjustments ya inner join t_master t on t.t_id=ya.cl_id inner join vw_entities ve on
                       ve.ent_id=sub_code where 
                    ob_id=0 and t_date='" & Format(eff_date, "yyyy-MM-dd") & "' and acc_code=" & acc

        Return oDb.selectdata(sql)
    End Function
    ''' <summary>
    ''' Saves a transaction through the inherited TransSave and links it to every adjustment with
    ''' cl_id cl_tid by writing the inherited t_id into ob_id, all in one transaction.
    ''' </summary>
    Public Function SaveOpeningEntryForOL(ByVal cl_tid As Int64) As Boolean
        oDb.transbegin()
        ' TransSave runs after transbegin, so its work is undone together with the update if
        ' either fails.
        If Not TransSave() Then
            oDb.transrollback()
            Return False
        End If
        Dim sql As String
        sql = "update year_end_adjustments set ob_id=" & t_id & " where cl_id=" & cl_tid

        ' This check needs at least one updated row, so a cl_tid with no adjustments also rolls
        ' back the saved transaction and returns False.
        If oDb.execqry(sql) < 1 Then
            oDb.transrollback()
            Return False
        Else
            oDb.transcommit()
            Return True
        End If

    End Function

    ''' <summary>
    ''' Saves a closing transaction through TransSave and records an adjustment row tying its t_id
    ''' to the account, sub_code and loan with ob_id 0, rolling back both unless exactly the insert
    ''' reports at least one row.
    ''' </summary>
    Public Function SaveClosingEntryForLoanInterest(ByVal acc_code As Integer, sub_code As String, loan_id As Integer, amt As Double) As Boolean
        oDb.transbegin()
        If Not TransSave() Then
            oDb.transrollback()
            Return False
        End If
        Dim sql As String
        sql = "insert into year_end_adjustments(cl_id,acc_code,sub_code,sub_id,ob_id,amount) values
                (" & t_id & "," & acc_code & ",'" & sub_code & "'," & loan_id & ",0," & amt & ")"

        If oDb.execqry(sql) < 1 Then
            oDb.transrollback()
            Return False
        Else
            oDb.transcommit()
            Return True
        End If

    End Function
    ''' <summary>
    ''' Lists interest postings crediting interest_code whose bill still has a positive member_dues
    ''' balance for loan_code due on dt, with dr=1 lines added and others subtracted; for example,
    ''' 1000 charged and 400 settled keeps the bill with 600.
    ''' </summary>
    Public Function GetUnpaidLoanInterest(dt As Date, loan_code As Integer, interest_code As Integer) As DataTable
        Dim sql As String
        sql = "select ent_id,ent_name,bill_id,t.Amount ,loan_id  from (select * from vw_trans where cr_code =" & interest_code & ")t inner join
(select bill_id,loan_id,  sum(case when dr=1 then amount else (amount*-1) end ) as amount from member_dues
 inner join  t_master tt on tt.t_id=member_dues .t_id 
where acc_code =" & loan_code & " and due_date='" & Format(dt, "yyyy-MM-dd") & "'  and t_date<='" & Ymd(dt) & "'
and loan_id not in(select sub_id from year_end_adjustments y inner join t_master t on t.t_id =y.cl_id  where  t_status=11 and
t_date='" & Format(dt, "yyyy-MM-dd") & "')
group by bill_id,loan_id)t1 on t1.bill_id =t.t_id inner join vw_entities ve on ve.ent_id=dr_sub_code where t1.amount >0"

        Return oDb.selectdata(sql)
    End Function


    ''' <summary>
    ''' Balance sheet for codes below 50000000 with two columns: last_yr_amt is the type-1000 entry
    ''' on the opening date plus other postings from last_ob_dt to the day before d1, and
    ''' curr_yr_amt is the same entry plus postings from d1 to d2.
    ''' </summary>
    Public Function BalanceSheetItems(d1 As Date, d2 As Date, Optional con As String = "") As DataTable
        Dim ob_dt As Date = GetOBDate(d1)
        Dim last_ob_dt As Date = ob_dt
        Dim to_dt As Date = DateAdd(DateInterval.Day, -1, d1)

        ' When d1 is itself the opening date, last_ob_dt moves to the day before, so the earlier
        ' range becomes that single day instead of a range ending before it starts.
        If ob_dt = d1 Then
            last_ob_dt = DateAdd(DateInterval.Day, -1, ob_dt)
        End If
        Dim sql As String
        ' The full joins keep accounts that have an amount in only one column, and the WHERE drops
        ' coa rows with neither; con goes after the code test and must start with "and".
        sql = "select * from coa full join
(select a_code,sum(amount) as last_yr_amt from
(select t_date,dr_code as a_code, amount from vw_trans where dr_code<50000000 and t_type=1000 and t_date = '" & Ymd(ob_dt) & "' 
union all
select t_date,cr_code as a_code, amount*-1 as amount from vw_trans  where cr_code<50000000 and t_type=1000 and t_date = '" & Ymd(ob_dt) & "'
union all
select t_date,dr_code as a_code, amount from vw_trans where dr_code<50000000 and t_type<>1000 and t_date between '" & Ymd(last_ob_dt) & "'  and '" & Ymd(to_dt) & "'
union all
select t_date,cr_code as a_code, amount*-1 as amount from vw_trans  where cr_code<50000000 and t_type<>1000 and t_date  between '" & Ymd(last_ob_dt) & "'  and '" & Ymd(to_dt) & "')t1
group  by a_code)tt1  on coa .acc_code =tt1 .a_code 
full join
(select a_code,sum(amount) as curr_yr_amt from
(select t_date,dr_code as a_code, amount from vw_trans where dr_code<50000000 and t_type=1000 and t_date = '" & Ymd(ob_dt) & "'  
union all
select t_date,cr_code as a_code, amount*-1 as amount from vw_trans  where cr_code<50000000 and t_type=1000 and t_date = '" & Ymd(ob_dt) & "' 
union all
select t_date,dr_code as a_code, amount from vw_trans where dr_code<50000000 and t_type<>1000 and t_date between '" & Ymd(d1) & "'  and '" & Ymd(d2) & "'
union all
select t_date,cr_code as a_code, amount*-1 as amount from vw_trans  where cr_code<50000000 and t_type<>1000 and t_date  between '" & Ymd(d1) & "'  and '" & Ymd(d2) & "')t1
group  by a_code)tt2 on coa .acc_code =tt2.a_code where  (last_yr_amt is not null or curr_yr_amt is not null) and coa.acc_code<50000000 " & con & _
    " order by sl,main_code,acc_code"

        Return oDb.selectdata(sql)

    End Function
    ''' <summary>
    ''' Extends BalanceSheetItems: amounts default to 0, dr is 0 for codes above 40000000 and 1
    ''' otherwise, accounts 10005001 and 10002001 are left out, and account 10002001 is added back
    ''' as one row per sub_code with the entity name.
    ''' </summary>
    Public Function BalanceSheetItems_New(d1 As Date, d2 As Date, Optional con As String = "") As DataTable
        Dim ob_dt As Date = GetOBDate(d1)
        Dim last_ob_dt As Date = ob_dt
        Dim to_dt As Date = DateAdd(DateInterval.Day, -1, d1)

        If ob_dt = d1 Then
            last_ob_dt = DateAdd(DateInterval.Day, -1, ob_dt)
        End If
        Dim sql As String

        ' UNION removes duplicate rows between the two parts, and the final order puts rows with
        ' dr 0 before dr 1, then by sl.
        sql = "select * from(select parent_code,main_code,main_name,acc_name,coa.acc_code ,status,acc_code as a_code,
case when last_yr_amt is null then 0 else last_yr_amt  end as last_yr_amt,case when curr_yr_amt is null then 0 else curr_yr_amt end as curr_yr_amt,sl,case  when acc_code>40000000 then  0 else 1 end as dr  from coa full join
(select a_code,sum(amount) as last_yr_amt from
(select t_date,dr_code as a_code, amount from vw_trans where dr_code<50000000 and   t_type=1000 and t_date = '" & Ymd(ob_dt) & "' 
union all
select t_date,cr_code as a_code, amount*-1 as amount from vw_trans  where cr_code<50000000 and t_type=1000 and t_date = '" & Ymd(ob_dt) & "'
union all
select t_date,dr_code as a_code, amount from vw_trans where dr_code<50000000 and t_type<>1000 and t_date between '" & Ymd(last_ob_dt) & "'  and '" & Ymd(to_dt) & "'
union all
select t_date,cr_code as a_code, amount*-1 as amount from vw_trans  where cr_code<50000000 and t_type<>1000 and t_date  between '" & Ymd(last_ob_dt) & "'  and '" & Ymd(to_dt) & "')t1
group  by a_code)tt1  on coa .acc_code =tt1 .a_code 
full join
(select a_code,sum(amount) as curr_yr_amt from
(select t_date,dr_code as a_code, amount from vw_trans where dr_code<50000000 and t_type=1000 and t_date = '" & Ymd(ob_dt) & "'  
union all
select t_date,cr_code as a_code, amount*-1 as amount from vw_trans  where cr_code<50000000 and t_type=1000 and t_date = '" & Ymd(ob_dt) & "' 
union all
select t_date,dr_code as a_code, amount from vw_trans where dr_code<50000000 and t_type<>1000 and t_date between '" & Ymd(d1) & "'  and '" & Ymd(d2) & "'
union all
select t_date,cr_code as a_code, amount*-1 as amount from vw_trans  where cr_code<50000000 and t_type<>1000 and t_date  between '" & Ymd(d1) & "'  and '" & Ymd(d2) & "')t1
group  by a_code)tt2 on coa .acc_code =tt2.a_code where  (last_yr_amt is not null or curr_yr_amt is not null) and coa.acc_code<50000000)ttt 
where acc_code not in(10005001,10002001) 
union
(select 10 as parent_code,10002 as main_code,case when curr_yr_amt<0 then 'Overdraft' else 'Bank' end as main_name,ent_name as acc_name,10002001 as acc_code,1 as status,10002001 as a_code,last_yr_amt,curr_yr_amt,
102 as sl,case when curr_yr_amt>0 then 1 else 0 end as dr  from(
select case when tt1.sub_code is null then tt.sub_code else tt1.sub_code end as sub_code,last_yr_amt,curr_yr_amt from (
select sub_code,sum(amount) as last_yr_amt from
(select dr_sub_code as sub_code, amount from vw_trans where dr_code=10002001 and   t_type=1000 and t_date = '" & Ymd(ob_dt) & "' 
union all
select cr_sub_code, amount*-1 as amount from vw_trans  where cr_code=10002001 and t_type=1000 and t_date = '" & Ymd(ob_dt) & "'
union all
select dr_sub_code as sub_code, amount from vw_trans where dr_code=10002001 and t_type<>1000 and t_date between '" & Ymd(last_ob_dt) & "'  and '" & Ymd(to_dt) & "'
union all
select cr_sub_code as sub_code, amount*-1 as amount from vw_trans  where cr_code=10002001 and t_type<>1000 and t_date  between '" & Ymd(last_ob_dt) & "'  and '" & Ymd(to_dt) & "')t1
group by sub_code)tt
full join
(select sub_code,sum(amount) as curr_yr_amt from
(select dr_sub_code as sub_code, amount from vw_trans where dr_code=10002001 and t_type=1000 and t_date = '" & Ymd(ob_dt) & "'  
union all
select cr_sub_code as sub_code, amount*-1 as amount from vw_trans  where cr_code=10002001 and t_type=1000 and t_date = '" & Ymd(ob_dt) & "' 
union all
select dr_sub_code as sub_code,amount  from vw_trans where dr_code=10002001 and t_type<>1000 and t_date between '" & Ymd(last_ob_dt) & "'  and '" & Ymd(d2) & "'
union all
select cr_sub_code as sub_code, amount*-1  as amount from vw_trans  where cr_code=10002001 and t_type<>1000 and t_date  between '" & Ymd(last_ob_dt) & "'  and '" & Ymd(d2) & "')t1
group by sub_code) tt1 on tt.sub_code=tt1.sub_code)tt2 inner join vw_entities ve on ve.ent_id=tt2.sub_code  )

order by dr,sl,main_code ,acc_code"

        Return oDb.selectdata(sql)

    End Function
    ''' <summary>
    ''' Returns only the per-sub_code rows for account 10002001 that BalanceSheetItems_New adds,
    ''' with the same columns and the same 'Bank' or 'Overdraft' naming, but with sl 0.
    ''' </summary>
    Public Function GetBankBalancesForBS(d1 As Date, d2 As Date, Optional con As String = "") As DataTable
        Dim ob_dt As Date = GetOBDate(d1)
        Dim last_ob_dt As Date = ob_dt
        Dim to_dt As Date = DateAdd(DateInterval.Day, -1, d1)

        If ob_dt = d1 Then
            last_ob_dt = DateAdd(DateInterval.Day, -1, ob_dt)
        End If
        Dim sql As String
        sql = "select 10 as parent_code,10002 as main_code,case when curr_yr_amt<0 then 'Overdraft' else 'Bank' end as main_name,ent_name as acc_name,10002001 as acc_code,1 as status,10002001 as a_code,last_yr_amt,curr_yr_amt,
0 as sl,case when curr_yr_amt>0 then 1 else 0 end as dr  from(
select case when tt1.sub_code is null then tt.sub_code else tt1.sub_code end as sub_code,last_yr_amt,curr_yr_amt from (
select sub_code,sum(amount) as last_yr_amt from
(select dr_sub_code as sub_code, amount from vw_trans where dr_code=10002001 and   t_type=1000 and t_date = '" & Ymd(ob_dt) & "' 
union all
select cr_sub_code, amount*-1 as amount from vw_trans  where cr_code=10002001 and t_type=1000 and t_date = '" & Ymd(ob_dt) & "'
union all
select dr_sub_code as sub_code, amount from vw_trans where dr_code=10002001 and t_type<>1000 and t_date between '" & Ymd(last_ob_dt) & "'  and '" & Ymd(to_dt) & "'
union all
select cr_sub_code as sub_code, amount*-1 as amount from vw_trans  where cr_code=10002001 and t_type<>1000 and t_date  between '" & Ymd(last_ob_dt) & "'  and '" & Ymd(to_dt) & "')t1
group by sub_code)tt
full join
(select sub_code,sum(amount) as curr_yr_amt from
(select dr_sub_code as sub_code, amount from vw_trans where dr_code=10002001 and t_type=1000 and t_date = '" & Ymd(ob_dt) & "'  
union all
select cr_sub_code as sub_code, amount*-1 as amount from vw_trans  where cr_code=10002001 and t_type=1000 and t_date = '" & Ymd(ob_dt) & "' 
union all
select dr_sub_code as sub_code,amount  from vw_trans where dr_code=10002001 and t_type<>1000 and t_date between '" & Ymd(last_ob_dt) & "'  and '" & Ymd(d2) & "'
union all
select cr_sub_code as sub_code, amount*-1  as amount from vw_trans  where cr_code=10002001 and t_type<>1000 and t_date  between '" & Ymd(last_ob_dt) & "'  and '" & Ymd(d2) & "')t1
group by sub_code) tt1 on tt.sub_code=tt1.sub_code)tt2 inner join vw_entities ve on ve.ent_id=tt2.sub_code  "
        Return oDb.selectdata(sql)
    End Function
    ''' <summary>
    ''' For accounts whose code starts with 29001 (dr = 1) or 43001 (otherwise), returns o_bl as
    ''' debit minus credit of type-1000 entries on a fixed start date plus other postings from that
    ''' date to the day before dt1, and curr_bl as all postings between dt1 and dt2.
    ''' </summary>
    Public Function GetBalanceAsPerAudit(dr As Integer, dt1 As Date, dt2 As Date) As DataTable
        Dim [sub] As String = ""

        If dr = 1 Then
            [sub] = "29001"
        Else
            [sub] = "43001"
        End If
        Dim ob_dt As Date = DateAdd(DateInterval.Day, -1, dt1)
        Dim sql As String
        ' Each debit total is full-joined to its credit total, and the code is taken from
        ' whichever side exists; for example, an opening debit of 500 and a later credit of 100
        ' before dt1 give o_bl 400.
        sql = "select coa.acc_code,acc_name,o_bl,curr_bl from(
        select case when a_code_1 is null then a_code_2 else a_code_1 end as a_code,bl+ case when bl_2 is null then 0 else bl_2 end as o_bl  
        from
        (select case when dr_code is null then cr_code else dr_code end as a_code_1,(case when dr_bl is null then 0 
        else dr_bl end)-(case when cr_bl is null then 0 else cr_bl end) as bl
        from(select dr_code, sum(amount) as dr_bl from  vw_trans where t_type=1000 and t_date='2025-04-01' 
        and SUBSTRING (cast(dr_code as varchar(50)),1,5)='" & [sub] & "' 
        group by dr_code )t1
full Join
        (select cr_code, sum(amount) as cr_bl from  vw_trans where t_type=1000 and t_date='2025-04-01' and 
        SUBSTRING (cast(cr_code as varchar(50)),1,5)='" & [sub] & "' 
        group by cr_code )t2 on t1.dr_code=t2.cr_code)tt1
full join
        (select case when dr_code is null then cr_code else dr_code end as a_code_2,
        (case when dr_bl is null then 0 else dr_bl end)-(case when cr_bl is null then 0 else cr_bl end) as bl_2
        from(select dr_code, sum(amount) as dr_bl from  vw_trans where t_type<>1000 and t_date between '2025-04-01' and '" & Ymd(ob_dt) & "' 
        and SUBSTRING (cast(dr_code as varchar(50)),1,5)='" & [sub] & "' 
        group by dr_code )t1
full Join
        (select cr_code, sum(amount) as cr_bl from  vw_trans where t_type<>1000 and t_date between '2025-04-01' and '" & Ymd(ob_dt) & "' and 
        SUBSTRING (cast(cr_code as varchar(50)),1,5)='" & [sub] & "' 
        group by cr_code )t2 on t1.dr_code=t2.cr_code)tt2 on tt1.a_code_1 =tt2.a_code_2 )ttt1
full join
        (select case when dr_code is null then cr_code else dr_code end as a_code_2,
        (case when dr_bl is null then 0 else dr_bl end)-(case when cr_bl is null then 0 else cr_bl end) as curr_bl
        from(select dr_code, sum(amount) as dr_bl from  vw_trans where  t_date between '" & Ymd(dt1) & "' and '" & Ymd(dt2) & "' and 
        SUBSTRING (cast(dr_code as varchar(50)),1,5)='" & [sub] & "' group by dr_code )t1
full Join
        (select cr_code, sum(amount) as cr_bl from  vw_trans where  t_date between '" & Ymd(dt1) & "' and '" & Ymd(dt2) & "' and 
        SUBSTRING (cast(cr_code as varchar(50)),1,5)='" & [sub] & "' 
        group by cr_code )t2 on t1.dr_code=t2.cr_code)ttt2 on ttt1.a_code=ttt2.a_code_2 
inner join 
        coa on (case when a_code is null then a_code_2  else a_code end)=coa.acc_code "

        Return oDb.selectdata(sql)
    End Function
    ''' <summary>
    ''' Lists posted fixed deposits with their bank entity, except those already linked to a posted
    ''' interest receivable dated dt; condition is appended last and must start with "and".
    ''' </summary>
    Public Function GetBankFDBalanceForInterest(dt As Date, Optional condition As String = "") As DataTable
        Dim sql As String
        sql = "select * from bank_fd  f inner join t_master t on t.t_id=f.t_id inner join vw_entities ve on ve.ent_id=bank_id
         where t_status=11 and f.t_id not in(select fd_t_id from bank_fd_int_receivables fr inner join t_master tm on tm.t_id=fr.t_id
        where t_status=11 and t_date='" & Format(dt, "yyyy-MM-dd") & "')" & condition
        Return oDb.selectdata(sql)
    End Function
    ''' <summary>
    ''' Returns vw_trans postings dated dt that are interest receivables, with the debit side's
    ''' entity and the deposit they belong to; con must start with "and".
    ''' </summary>
    Public Function GetBankFDINterestAccrued(dt As Date, Optional con As String = "") As DataTable
        Dim sql As String
        sql = "select * from vw_trans  vt inner join bank_fd_int_receivables fr on fr.t_id=vt.t_id inner join vw_entities ve
     on ve.ent_id=dr_sub_code inner join bank_fd bf on bf.t_id =fr.fd_t_id 
    where t_date='" & Format(dt, "yyyy-MM-dd") & "'" & con
        Return oDb.selectdata(sql)
    End Function
    ''' <summary>
    ''' Profit for the range: vw_trans credits minus debits on accounts above 50000000, leaving out
    ''' types 10000 and 1000 and accounts 10001001 and 10002001, plus the stock value from
    ''' GetStockValue.
    ''' </summary>
    Public Function GetProfit(dt1 As Date, dt2 As Date) As Double
        Dim sql As String = " Select  SUM(amount) As amount
    FROM(SELECT dbo.vw_trans.t_date, dbo.vw_trans.t_id, dbo.coa.acc_code, dbo.coa.main_name, dbo.coa.acc_name,
    dbo.vw_trans.Amount*(-1) as amount
             From dbo.vw_trans INNER Join
                           dbo.coa ON dbo.coa.acc_code = dbo.vw_trans.dr_code
             Where (dbo.vw_trans.dr_code Not IN (10001001,10002001)  And t_date
             between '" & Ymd(dt1) & "' and '" & Ymd(dt2) & "' and  t_type not in(10000,1000))
            UNION ALL
             Select  dbo.vw_trans.t_date, dbo.vw_trans.t_id, dbo.coa.acc_code, dbo.coa.main_name, dbo.coa.acc_name, 
             vw_trans.Amount  AS amount
             From dbo.vw_trans INNER Join coa On coa.acc_code = vw_trans.cr_code
             Where (vw_trans.cr_code Not IN (10001001,10002001) And t_date 
             between '" & Ymd(dt1) & "' and '" & Ymd(dt2) & "' and t_type not in(10000,1000))) AS t1
                WHERE(acc_code > 50000000)"
        ' A NULL sum, when nothing matches, is treated as 0.
        Dim curr_profit As Object = oDb.selectdata(sql)(0)("amount")
        If IsDBNull(curr_profit) Then curr_profit = 0.0
        Dim pobj As New class_accounts
        ' GetStockValue stops at the day before its argument, so passing dt2 plus one day takes in
        ' postings dated dt2. For example, a net credit of 800 and stock of 1500 return 2300.
        Dim stock_value As Double = pobj.GetStockValue(DateAdd(DateInterval.Day, 1, dt2))

        Return curr_profit + stock_value

    End Function
    ''' <summary>
    ''' Lists rbs_interest totals per rbs_interest t_id and member, for rows with interest_upto on
    ''' the day before dt (or on dt itself when dt is the fixed start date), not yet transferred
    ''' (transfered_id 0 or NULL) and whose t_id belongs to a posted transaction.
    ''' </summary>
    Public Function GetRBSInterestPayableForOpeningEntry(dt As Date) As DataTable
        Dim chk_dt As Object
        If Ymd(dt) = "2025-04-01" Then
            chk_dt = dt
        Else
            chk_dt = DateAdd(DateInterval.Day, -1, dt)
        End If
        Dim sql As String
        ' Rows are grouped by transaction and member and ordered by member number.
        sql = "select rb.t_id, sum(interest_amt) as amt ,rb.ent_id,memb_name,memb_no  from rbs_interest rb inner join vw_members vm 
        on vm.memb_id=rb.ent_id where interest_upto='" & Ymd(CDate(chk_dt)) & "' and (transfered_id=0  or transfered_id is null) and rb.t_id in (select t_id from t_master where t_status=11) group by rb.t_id, rb.ent_id,memb_name,memb_no
            order by memb_no"
        Return oDb.selectdata(sql)
    End Function

End Class
