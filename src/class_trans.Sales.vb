Partial Public Class class_trans


    ''' <summary>
    ''' Removes one account and sub-account from transaction t_id, then rebalances the transaction
    ''' through account 499001. All statements run between one transbegin and commit, so a failure
    ''' at any step rolls back every earlier delete, sets msg and returns False.
    ''' </summary>
    Public Function ObDelete(t_id As Long, acc_code As Integer, acc_sub_code As Integer, Optional fd_no As String = "") As Boolean
        oDb.transbegin()
        Dim sql As String

        ' Deletes every line of the transaction that carries this account code and sub-account.
        ' Lines of other accounts in the same transaction stay.
        sql = " delete from t_details where a_code=" & acc_code & " and sub_code=" & acc_sub_code & " and t_id= " & t_id & ""

        ' A negative result from execqry counts as failure, here and at every later step.
        If oDb.execqry(sql) < 0 Then
            msg = "Failure "
            oDb.transrollback()
            Return False
        Else

            ' For account 102002, the bank_fd rows of the same transaction whose bank_id equals
            ' the sub-account are also removed, so that record goes together with its ledger line.
            If acc_code = "102002" Then

                Dim sql4 As String
                sql4 = "delete from bank_fd where t_id=" & t_id & "  and bank_id='" & acc_sub_code & "'"

                If oDb.execqry(sql4) < 0 Then
                    msg = "Failure "
                    oDb.transrollback()
                    Return False
                End If
            End If
            Dim sql2, sql3 As String

            ' The old 499001 line is dropped before the balance is measured. Otherwise its amount
            ' would be counted in the very difference it is meant to offset.
            sql2 = " delete from t_details where t_id=" & t_id & " and a_code= 499001 "

            If oDb.execqry(sql2) < 0 Then
                msg = "Failure in t_details value"
                oDb.transrollback()
                Return False
            Else

                ' Takes the debit total minus the credit total of the lines that remain. Coalesce
                ' turns the empty case into 0, so a transaction with no lines left gets no 499001
                ' line.
                sql3 = " select coalesce(sum(case when debit=1 then amount else 0 end )-sum (case when debit=0 then amount else 0 end),0) as bal from t_details where t_id=" & t_id

                Dim day_bal As Object = oDb.selectdata(sql3).AsEnumerable.ElementAtOrDefault(0).Item("bal")
                Dim day_bal_dc As Integer = 0


                ' A positive balance means debits exceed credits, so the balancing line is a
                ' credit (debit=0). A negative balance gets a debit line with the amount made
                ' positive. Example: debits of 500 and credits of 300 give 200, which is written
                ' as a 200 credit, and both sides then total 500.
                If day_bal > 0 Then
                    day_bal_dc = 0
                ElseIf day_bal < 0 Then
                    day_bal_dc = 1
                    day_bal *= -1
                End If


                ' When the remaining lines already balance, no 499001 line is written.
                If day_bal <> 0 Then

                    Dim sql5 As Object

                    ' The new id is one above the current largest id in t_details.
                    sql5 = "insert into t_details(id,t_id,a_code,sub_code,debit,amount) values ((select max(id)+1 from t_details)," & t_id & ",  499001 , 0, " & day_bal_dc & "," & day_bal & " ) "

                    If oDb.execqry(sql5) < 0 Then
                        msg = "Failure in t_details value"
                        oDb.transrollback()
                        Return False
                    End If
                End If

                ' Commits only after the delete, the optional bank_fd delete and the rebalancing
                ' have all succeeded.
                oDb.transcommit()
                Return True
            End If
        End If
    End Function

    ''' <summary>
    ''' Replaces the lines of one account in transaction tid with the rows held in arrayTrans, then
    ''' rewrites the 499001 line so that debits and credits match. Any failed statement rolls back
    ''' and returns False.
    ''' </summary>
    Public Function UpdateOb(ByVal tid As Long) As Boolean
        oDb.transbegin()

        ' When tid is below 1, TransSave runs and the jump to label a meets the tid > 0 test,
        ' which is false. Only TransSave's work is committed and no lines are written.
        If tid < 1 Then
            If TransSave() = False Then
                oDb.transrollback()
                Return False
            Else
                GoTo a
            End If
        Else
a:
            'If master function call
            If tid > 0 Then
                Dim sql1, sql2 As Object
                ' The account to replace is taken from the first arrayTrans row. All rows are
                ' therefore expected to share that a_code, and at least one row must be present at
                ' this point.
                sql1 = "delete from t_details where t_id=" & tid & " and a_code='" & arrayTrans.AsEnumerable.ElementAtOrDefault(0).Item("a_code") & "'"

                If oDb.execqry(sql1) < 0 Then
                    oDb.transrollback()
                    Return False
                End If

                If arrayTrans.Rows.Count > 0 Then
                    For i As Integer = 0 To arrayTrans.Rows.Count - 1
                        ' Each arrayTrans row becomes one line, with its dr column supplying the
                        ' debit flag. Coalesce gives id 1 when t_details is empty.
                        sql2 = " insert into t_details (id,t_id,a_code,sub_code,debit,amount) values" & "((select coalesce(max(id)+1,1) from t_details)," & tid & ",'" & arrayTrans.AsEnumerable.ElementAtOrDefault(i).Item("a_code") & "','" & arrayTrans.AsEnumerable.ElementAtOrDefault(i).Item("sub_code") & "'," & arrayTrans.AsEnumerable.ElementAtOrDefault(i).Item("dr") & " ," & arrayTrans.AsEnumerable.ElementAtOrDefault(i).Item("amount") & ")"

                        If oDb.execqry(sql2) < 0 Then
                            msg = "Failure in t_details value"
                            oDb.transrollback()
                            Return False
                        End If
                    Next
                End If
                ' Sets the class field t_id to this transaction. The statements below use it, as
                ' does any later caller that reads t_id.
                t_id = tid

                Dim sql3 As String

                ' Removes the previous balancing line so that the sum below covers only the
                ' account lines.
                sql3 = "delete from t_details where t_id=" & t_id & " and a_code='499001'"

                If oDb.execqry(sql3) < 0 Then
                    oDb.transrollback()
                    Return False
                End If

                ' Takes the debit total minus the credit total over all lines of the transaction,
                ' including the ones just inserted.
                Dim qry As String = "select sum(case when debit=1 then amount else 0 end)- sum(case when debit=0 then amount else 0 end) as balance from t_details where t_id=" & t_id

                Dim dt As DataTable = oDb.selectdata(qry)


                If dt.Rows.Count = 0 Then
                    oDb.transrollback()
                    Return False
                End If

                Dim diff As Object = dt.AsEnumerable.ElementAtOrDefault(0).Item("balance")
                Dim diffdebit As Integer = 0

                ' A negative difference means credits exceed debits, so the balancing line is a
                ' debit for the absolute value; otherwise it is a credit. Example: debits of 200
                ' and credits of 350 give -150, which is written as a 150 debit.
                If diff < 0 Then
                    diffdebit = 1
                    diff = diff * -1
                End If

                Dim sql4 As Object


                ' Unlike ObDelete, this method writes a 499001 line with sub-account '0' even when
                ' the difference is zero.
                sql4 = " insert into t_details (id,t_id,a_code,sub_code,debit,amount) values" & "((select coalesce(max(id)+1,1) from t_details)," & t_id & ",'499001','0'," & diffdebit & "," & diff & ")"


                If oDb.execqry(sql4) < 0 Then
                    oDb.transrollback()
                    Return False
                End If

            End If

            oDb.transcommit()
            Return True

        End If

    End Function


    ''' <summary>
    ''' Returns the lines of transactions with t_status 11, each joined to its master row and, where
    ''' one exists, to the vw_entities row that matches its sub_code. con is appended right after
    ''' the status test, so it has to start with " and".
    ''' </summary>
    Public Function GetTransDetails(Optional con As String = "") As System.Data.DataTable
        Dim qry As String
        qry = "select * from t_details td inner join t_master tm on tm.t_id=td.t_id left join 
            vw_entities vw on vw.ent_id =td.sub_code where t_status=11" & con

        Return oDb.selectdata(qry)
    End Function

    ''' <summary>
    ''' Totals amounts per transaction, date, entity and debit side for transactions with status 11.
    ''' The inner join drops lines whose sub_code matches no entity. Because debit is grouped but
    ''' not selected, an entity with both debit and credit lines in one transaction yields two rows
    ''' that differ only in amount. con must begin with " and" because the group by follows it.
    ''' </summary>
    Public Function GetTransDetailsSummery(Optional con As String = "") As System.Data.DataTable
        Dim qry As String
        qry = "select sum(amount) as amount,ent_name,ent_id,tm.t_id,tm.t_date from t_details td inner join t_master tm on tm.t_id=td.t_id 
        inner join vw_entities vw on vw.ent_id =td.sub_code where t_status=11" & con & " group by t_date, ent_name,ent_id,debit,tm.t_id"

        Return oDb.selectdata(qry)
    End Function

    ''' <summary>
    ''' Returns the credit lines (debit=0) of transaction tid, with account details from coa and
    ''' data from receipts. A transaction without a receipts row returns no rows.
    ''' </summary>
    Public Function GetTransForReeiptPrinting(tid As Long) As System.Data.DataTable
        Dim qry As String
        qry = "select t.t_id,t_date,payee,description,acc_name,amount,a_code,category,receipt_no,pay_mod,pay_ref,sub_code 
            from t_master t inner join t_details d on t.t_id=d.t_id inner join receipts r on r.t_id =t.t_id inner join 
            coa on coa.acc_code =a_code where  t_status=11 and debit=0 and t.t_id= " & tid

        Return oDb.selectdata(qry)
    End Function

    ''' <summary>
    ''' Adds the item currently entered on frm_sales as one line of a temporary bill and returns the
    ''' bill number. It returns 0 after a rollback when a value fails validation or a statement
    ''' fails. The bill_id argument is replaced by the number in txt_bill_id. When oldtid is 0 or
    ''' more, no line is inserted and the bill_id argument comes back unchanged.
    ''' </summary>
    Public Function SaveTemporaryBill(bill_id As Integer, Optional oldtid As Long = -1) As Integer
        oDb.transbegin()
        If oldtid < 0 Then
            Dim emp_code = frm_sales.txt_emp_code.Text
            Dim emp_name = frm_sales.txt_emp_name.Text
            Dim ent_id = frm_sales.txt_entid.Text
            Dim dt = frm_sales.txt_dt.Value
            Dim item_id = frm_sales.txt_item_id.Text
            Dim itm_name = frm_sales.txt_itm_name.Text
            Dim stock_id As Double = Val(frm_sales.txt_stock_id.Text)
            Dim unit = frm_sales.txt_uni.Text
            Dim batch = frm_sales.txt_batch.Text
            Dim exp_dt = frm_sales.txt_exp_dt.Value
            Dim rate = frm_sales.txt_rt.Text
            Dim avail_qty = frm_sales.txt_avail_qty.Text
            Dim qty = frm_sales.txt_qty.Text
            Dim mrp = frm_sales.txt_mrp.Text
            Dim amnt = frm_sales.txt_amnt.Text

            Dim sql As String = ""

            bill_id = Val(frm_sales.txt_bill_id.Text)
            Dim sl As Integer = 0

            ' Bill number 0 starts a new temporary bill, numbered one above the highest existing
            ' number below 1000, with line number sl 1. For example, if temporary bills 3 and 7
            ' exist, the new bill is 8. An existing bill gets the next sl after its highest one.
            If bill_id = 0 Then
                Dim qry As String

                qry = "select coalesce(max(bill_id)+1,1) as bill_id from sales_details where  bill_id<1000"
                bill_id = oDb.selectdata(qry).AsEnumerable.ElementAtOrDefault(0).Item("bill_id")
                sl = 1
            Else
                Dim qry As String

                qry = " select coalesce(max(sl)+1,1) as sl from sales_details where bill_id=" & bill_id
                sl = oDb.selectdata(qry).AsEnumerable.ElementAtOrDefault(0).Item("sl")
            End If

            ' Each numeric field is checked through ToSqlNumber. A blank or non-numeric value
            ' gives Nothing, which stops the save with a rollback, a message and a return of 0.
            Dim emp_code_num As String = ToSqlNumber(emp_code)
            Dim item_id_num As String = ToSqlNumber(item_id)
            Dim rate_num As String = ToSqlNumber(rate)
            Dim qty_num As String = ToSqlNumber(qty)
            Dim amnt_num As String = ToSqlNumber(amnt)

            If emp_code_num Is Nothing OrElse item_id_num Is Nothing OrElse rate_num Is Nothing OrElse qty_num Is Nothing OrElse amnt_num Is Nothing Then
                oDb.transrollback()
                MsgBox("Error.")
                Return 0
            End If


            ' Text values have their single quotes doubled before being embedded, and the sale
            ' date is written as yyyy-MM-dd.
            sql = "insert into sales_details (emp_code,customer,item_id,stock_id,sale_dt,rate,
	                qty,amount,bill_id,ent_id,sl) values
                    (" & emp_code_num & ",'" & Replace(emp_name, "'", "''") & "'," & item_id_num & "," & stock_id & ",'" & Format(dt, "yyyy-MM-dd") & "',
                     " & rate_num & "," & qty_num & "," & amnt_num & "," & bill_id & ",'" & Replace(ent_id, "'", "''") & "'," & sl & ")"

            If oDb.execqry(sql) < 0 Then
                oDb.transrollback()
                MsgBox("Error.")
                Return 0
            Else

                ' When t_type is 18, the quantity is passed to UpdateStockOut. DeleteTempBill and
                ' DeleteSingleItem later pass the negated quantity to reverse this.
                If t_type = 18 Then
                    If UpdateStockOut(stock_id, item_id, qty) = False Then
                        oDb.transrollback()
                        Return 0
                    End If
                End If
            End If

        End If

        If old_tid > 0 Then
            For i As Integer = 0 To frm_sales.grid_view.Rows.Count - 1
                Dim emp_code = frm_sales.txt_emp_code.Text
                Dim emp_name = frm_sales.txt_emp_name.Text
                Dim ent_id = frm_sales.txt_entid.Text
                Dim dt = frm_sales.txt_dt.Value
                Dim item_id = frm_sales.grid_view.Rows(i).Cells("itm_id").Value
                Dim itm_name = frm_sales.grid_view.Rows(i).Cells("itm_name").Value
                Dim unit = frm_sales.grid_view.Rows(i).Cells("unit").Value
                Dim batch = frm_sales.grid_view.Rows(i).Cells("batch_no").Value
                Dim exp_dt As Date = frm_sales.grid_view.Rows(i).Cells("exp_dt").Value
                Dim rate = frm_sales.grid_view.Rows(i).Cells("rate").Value
                Dim qty = frm_sales.grid_view.Rows(i).Cells("qty").Value
                Dim mrp = frm_sales.grid_view.Rows(i).Cells("mrp").Value
                Dim amnt = frm_sales.grid_view.Rows(i).Cells("amnt").Value

            Next
        End If
        oDb.transcommit()
        Return bill_id
    End Function

    ''' <summary>
    ''' Deletes a single bill line identified by bill number, item and sl. Unlike DeleteSingleItem,
    ''' it does not touch stock and it applies to any bill number.
    ''' </summary>
    Public Function DeleteFromSalesDetails(tid As Long, item_id As Integer, sl As Integer) As Boolean

        oDb.transbegin()


        Dim qury As String
        qury = "Delete from sales_details where bill_id=" & tid & " and item_id=" & item_id & " and sl=" & sl

        If oDb.execqry(qury) < 0 Then
            MsgBox("Error.")
            oDb.transrollback()
            Return False
        End If
        oDb.transcommit()
        Return True


    End Function

    ''' <summary>
    ''' Records one returned item against transaction tid. The sales_details line carries the
    ''' negated quantity, while the stock line records the quantity as entered. Returns tid, or 0
    ''' after a rollback.
    ''' </summary>
    Public Function SaveReturnBill(tid As Long) As Integer
        oDb.transbegin()
        Dim emp_code = frm_sales.txt_emp_code.Text
        Dim emp_name = frm_sales.txt_emp_name.Text
        Dim ent_id = frm_sales.txt_entid.Text
        Dim dt = frm_sales.txt_dt.Value
        Dim item_id = frm_sales.txt_item_id.Text
        Dim itm_name = frm_sales.txt_itm_name.Text
        Dim stock_id As Double = Val(frm_sales.txt_stock_id.Text)
        Dim unit = frm_sales.txt_uni.Text
        Dim batch = frm_sales.txt_batch.Text
        Dim exp_dt = frm_sales.txt_exp_dt.Value
        Dim rate = frm_sales.txt_rt.Text
        Dim avail_qty = frm_sales.txt_avail_qty.Text
        ' Val reads the leading number of the text and gives 0 when there is none, which is why
        ' qty is left out of the ToSqlNumber check below. Example: returning 2 units stores -2 in
        ' sales_details and 2 in stock_trans_details.
        Dim qty As Double = Val(frm_sales.txt_qty.Text)
        Dim mrp = frm_sales.txt_mrp.Text
        Dim amnt = frm_sales.txt_amnt.Text

        Dim sql As String = ""

        Dim emp_code_num As String = ToSqlNumber(emp_code)
        Dim item_id_num As String = ToSqlNumber(item_id)
        Dim rate_num As String = ToSqlNumber(rate)
        Dim amnt_num As String = ToSqlNumber(amnt)

        If emp_code_num Is Nothing OrElse item_id_num Is Nothing OrElse rate_num Is Nothing OrElse amnt_num Is Nothing Then
            oDb.transrollback()
            MsgBox("Error.")
            Return 0
        End If

        ' Return lines are written without an sl value.
        sql = "insert into sales_details (emp_code,customer,item_id,stock_id,sale_dt,rate,
	                qty,amount,bill_id,ent_id) values
                    (" & emp_code_num & ",'" & Replace(emp_name, "'", "''") & "'," & item_id_num & "," & stock_id & ",'" & Format(dt, "yyyy-MM-dd") & "',
                     " & rate_num & "," & qty * -1D & "," & amnt_num & "," & tid & ",'" & Replace(ent_id, "'", "''") & "')"


        If oDb.execqry(sql) < 0 Then
            oDb.transrollback()
            MsgBox("Error.")
            Return 0
        Else
            ' The stock line goes under tid with the current t_type, and a failure there also
            ' undoes the sales_details insert.
            If StockTransDetailSave(stock_id, item_id, qty, tid) = False Then
                oDb.transrollback()
                Return 0
            Else
                oDb.transcommit()
                Return tid
            End If


        End If
    End Function
    ''' <summary>
    ''' Returns bill lines joined to their stock batch and item. Only batches whose own transaction
    ''' has t_status 11 are included, and only items whose dm record has dm_status 11. con follows
    ''' the last join condition, so it can extend that condition with " and ..." or add a " where
    ''' ..." clause. Results are ordered by sl.
    ''' </summary>
    Public Function GetTempBillItem(con As String) As System.Data.DataTable
        Dim qry As String
        qry = "select * from sales_details sd inner join (select s.* from stock_trans_master s inner join 
                    t_master t on s.t_id=t.t_id
                    where t_status=11) st on st.stock_id =sd.stock_id 
                and st.item_id =sd.item_id inner join (select ss.* from stock_items ss inner join dm on dm.dm_id =ss.dm_id 
				where dm_status=11) si on si.item_id =sd.item_id" & con & " order by sl"

        Return oDb.selectdata(qry)

    End Function

    ''' <summary>
    ''' Reverses the stock effect of every line of a bill by passing each negated quantity to
    ''' UpdateStockOut. For temporary bills (numbers below 1000), the lines and their
    ''' stock_trans_details rows are then deleted. For higher numbers, only the stock reversal is
    ''' applied.
    ''' </summary>
    Public Function DeleteTempBill(bill_id As Integer) As Boolean
        oDb.transbegin()
        Dim qry As String

        qry = "select * from sales_details where bill_id=" & bill_id
        Dim dt As DataTable = oDb.selectdata(qry)

        For i As Integer = 0 To dt.Rows.Count - 1
            If UpdateStockOut(dt.AsEnumerable.ElementAtOrDefault(i).Item("stock_id"), dt.AsEnumerable.ElementAtOrDefault(i).Item("item_id"), dt.AsEnumerable.ElementAtOrDefault(i).Item("qty") * -1) = False Then
                oDb.transrollback()
                Return False

            End If
        Next

        If bill_id < 1000 Then
            Dim qry1 As String

            qry1 = "delete from sales_details where bill_id=" & bill_id
            If oDb.execqry(qry1) < 0 Then
                oDb.transrollback()
                Return False
            End If

            Dim qry2 As String

            ' Stock lines of a temporary bill are keyed by the bill number in t_id, which is the
            ' same key that SaleMainSave later moves to the new transaction.
            qry2 = "delete from stock_trans_details where t_id=" & bill_id
            If oDb.execqry(qry2) < 0 Then
                oDb.transrollback()
                Return False
            End If
        End If

        oDb.transcommit()

        Return True
    End Function

    ''' <summary>
    ''' Removes one line. The stock effect is reversed first, and the sales_details row is deleted
    ''' only when the bill is temporary (below 1000). That row is identified by bill, stock batch,
    ''' item and sl.
    ''' </summary>
    Public Function DeleteSingleItem(bill_id As Long, stock_id As Integer, item_id As Integer, qty As Double, sl As Integer) As Boolean
        oDb.transbegin()
        If UpdateStockOut(stock_id, item_id, qty * -1D) = False Then
            oDb.transrollback()
            Return False

        End If

        If bill_id < 1000 Then
            Dim qry As String

            qry = "delete from sales_details where bill_id=" & bill_id & " and stock_id=" & stock_id & " and 
                        item_id=" & item_id & " and sl=" & sl
            If oDb.execqry(qry) < 0 Then
                oDb.transrollback()
                Return False
            End If
        End If

        oDb.transcommit()

        Return True
    End Function

    ''' <summary>
    ''' Normalises a value to an invariant-culture number string for embedding in SQL, or returns
    ''' Nothing when the value is not a number.
    ''' </summary>
    Private Shared Function ToSqlNumber(value As Object) As String
        Dim number As Decimal
        ' The value is turned into text with the invariant culture and parsed with
        ' NumberStyles.Float. This style accepts a sign, a decimal point, an exponent and
        ' surrounding spaces, but not thousands separators. Example: " 1.5e2 " returns "150",
        ' while "1,200" and an empty string return Nothing.
        If Decimal.TryParse(Convert.ToString(value, System.Globalization.CultureInfo.InvariantCulture), System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, number) Then
            Return number.ToString(System.Globalization.CultureInfo.InvariantCulture)
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Lists temporary bills (numbers below 1000), one row for each distinct combination of
    ''' customer, employee and bill number.
    ''' </summary>
    Public Function GetDistinctTempBill(Optional con As String = "") As System.Data.DataTable
        Dim qry As String

        qry = "select distinct customer,emp_code,bill_id from sales_details where bill_id<1000"
        Return oDb.selectdata(qry)
    End Function
    ''' <summary>
    ''' Turns a temporary bill into a saved sale. TransSave creates the transaction, stock lines are
    ''' recorded for the goods in arrayGoods, and a member due is added for pay mode 5. The bill's
    ''' sales_details and stock_trans_details rows are then moved from the temporary bill number to
    ''' the new t_id. Returns t_id, or 0 after a rollback.
    ''' </summary>
    Public Function SaleMainSave(bill_id As Integer) As Long
        oDb.transbegin()
        Dim cr_dt As Date = Now()
        ' From day 20 onward, the date moves one month ahead before GetLastDayoftheMonth is
        ' applied. last_dt becomes the due date of the member due below. Example: a sale on day 25
        ' uses the next month, and a sale on day 19 uses the current one.
        Dim mo As Integer = DatePart(DateInterval.Day, cr_dt)
        If mo > 19 Then
            cr_dt = DateAdd(DateInterval.Month, 1, cr_dt)

        End If
        Dim last_dt As Date = GetLastDayoftheMonth(cr_dt)

        If TransSave() = False Then
            oDb.transrollback()
            ' Return False converts to 0, the same failure value used by the other exits.
            Return False
        Else
            Dim emp_code = frm_sales.txt_emp_code.Text
            Dim ch_no = frm_sales.txt_chqueno.Text


            If old_tid > 0 Then
                Dim sql3 As String

                ' The receipt's stock lines are written afresh below from the items it keeps.
                If SaveTemporaryBill(old_tid, old_tid) = 0 OrElse Not DeleteFromStockTrans(old_tid) Then
                    oDb.transrollback()
                    Return 0

                End If

                ' member_dues rows carrying this bill number are removed before a new due can be
                ' written below.
                sql3 = "delete from member_dues where bill_id=" & bill_id

                If oDb.execqry(sql3) < 0 Then
                    oDb.transrollback()
                    Return 0
                End If

            End If


            ' Writes one stock line per arrayGoods row. Passing -1 makes StockTransDetailSave use
            ' the t_id just created.
            For i As Integer = 0 To arrayGoods.Rows.Count - 1
                If StockTransDetailSave(arrayGoods.AsEnumerable.ElementAtOrDefault(i).Item("stock_id"), arrayGoods.AsEnumerable.ElementAtOrDefault(i).Item("item_id"), arrayGoods.AsEnumerable.ElementAtOrDefault(i).Item("qty"), -1) = False Then
                    oDb.transrollback()
                    Return 0
                End If

            Next
            Dim tot_trans As Double = Val(frm_sales.txt_rpt_tot.Text)

            ' A member due is written only when the receipt total is positive and pay_mode is 5.
            ' It is a debit (dr 1) on account 21001000, with both tid and bill_id set to the new
            ' t_id.
            If tot_trans > 0 Then
                Dim receipt_no As String = GetReceipt(t_id)

                If pay_mode = 5 Then
                    If SaveMemberDues(last_dt, t_id, t_id, 0, entity_id, emp_code, receipt_no, 21001000, tot_trans, 1, -1) = False Then
                        oDb.transrollback()
                        MsgBox("Somthing went wrong......")
                        Return 0
                    End If
                End If


            End If


            Dim sql As String

            Dim sql1 As String


            ' Lines are moved only for this employee, so emp_code must be numeric. Otherwise the
            ' whole sale is rolled back.
            Dim emp_code_num As String = ToSqlNumber(emp_code)
            If emp_code_num Is Nothing Then
                oDb.transrollback()
                Return 0
            End If

            ' Re-keys the temporary bill's lines for this employee from the temporary number to
            ' the new t_id.
            sql = "update sales_details set bill_id=" & t_id & " where emp_code=" & emp_code_num & " and  bill_id=" & bill_id
            If oDb.execqry(sql) < 0 Then
                oDb.transrollback()
                Return 0

            End If


            ' Moves the stock lines stored under the temporary bill number to the new transaction
            ' in the same way.
            sql1 = "update stock_trans_details set t_id=" & t_id & " where t_id=" & bill_id

            If oDb.execqry(sql1) < 0 Then
                oDb.transrollback()
                Return 0
            Else
                oDb.transcommit()
                Return t_id

            End If

        End If
    End Function

    ''' <summary>
    ''' Deletes a sale by setting its t_master status to 91. The lookups in this class filter on
    ''' t_status 11, so the sale drops out of them while its rows remain.
    ''' </summary>
    Public Function SalesDeletion(ByVal tid As Long) As Boolean
        'SalesBillDeletion
        oDb.transbegin()

        If UpadateTmasterStatus(tid, 91) = False Then
            oDb.transrollback()
            Return False
        End If

        oDb.transcommit()
        Return True

    End Function

    ''' <summary>
    ''' Saves a sales return. TransSave creates the transaction and SaveReturnBill records the
    ''' returned item under it. For pay mode 5, a member due for the negated receipt total is added
    ''' as a credit (dr 0). Its due date is the end of the current month, without the day-20 shift
    ''' used for sales.
    ''' </summary>
    Public Function SaleReturnMainSave() As Long
        'save sales return
        oDb.transbegin()
        If TransSave() = False Then
            oDb.transrollback()
            Return False
        Else
            Dim emp_code = frm_sales.txt_emp_code.Text
            Dim ch_no = frm_sales.txt_chqueno.Text

            If SaveReturnBill(t_id) = 0 Then
                oDb.transrollback()
                Return 0
            Else
                Dim receipt_no As String = GetReceipt(t_id)
                Dim tot_trans As Double = Val(frm_sales.txt_rpt_tot.Text)
                Dim last_dt As Date = GetLastDayoftheMonth(Now())

                If pay_mode = 5 Then
                    If SaveMemberDues(last_dt, 0, 0, 0, entity_id, emp_code, receipt_no, 21001000, tot_trans * -1D, 0, -1) = False Then
                        oDb.transrollback()
                        MsgBox("Somthing went wrong......")
                        Return 0
                    End If
                End If

                oDb.transcommit()
                Return t_id
            End If
        End If

    End Function
End Class
