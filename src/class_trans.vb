' Holds one accounting transaction in memory and writes it to the database inside one database
' transaction. Callers set the header properties (t_type, t_date, description, payment fields, and
' old_tid for an edit), fill the DataTables whose columns the constructor defines, then call
' TransSave. TransSave gets a new id from GetNextTid and inserts the t_master row. It then writes
' the arrayTrans lines to t_details and the paired arrayTransDetails lines to trans_details.
' Voucher or receipt, invoice and cheque rows follow, depending on doc_type and pay_mode, and
' debits must equal credits before it commits. The checkDate field carries the last saved date
' between calls on the same instance.
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports VB = Microsoft.VisualBasic
Partial Public Class class_trans
#Region "defining the properties"

    Private t_id_1 As Integer
    Private t_type_1 As Integer
    Private t_date_1 As Date

    Private created_date_1 As Date
    Private usr_id_1 As Integer
    ''' <summary>
    ''' When positive, TransSave treats the save as an edit of that earlier transaction: it marks it
    ''' with status 21, links it to the new id and reuses its voucher year and number.
    ''' </summary>
    Private old_tid_1 As Long
    ''' <summary>
    ''' TransSave acts on 3 and 2 when writing cheque rows; the value is also written into
    ''' payment_trans as a quoted string.
    ''' </summary>
    Private pay_mode_1 As Integer
    ''' <summary>
    ''' For a cheque voucher this must hold the cheque number as digits, because TransSave parses it
    ''' with Long.TryParse.
    ''' </summary>
    Private pay_ref_1 As String
    ''' <summary>
    ''' Backing store for arrayGoods; the similarly named arrayGoods_1 below is a separate field.
    ''' </summary>
    Private arryGoods_1 As New DataTable
    Private t_status_1 As Integer
    Private bank_int_1 As Double
    ''' <summary>
    ''' Backing table for arrayTrans; each positive row becomes one t_details line in TransSave.
    ''' </summary>
    Private arryTrans_1 As New DataTable
    Private description1 As String
    ''' <summary>
    ''' Read only when pay_mode is 3 and doc_type is not "vr"; a positive value is written to
    ''' cheque_collections.
    ''' </summary>
    Private cheque_no_1 As Long
    Private bank_id_1 As String
    Private arrayGoods_1 As New DataTable
    ''' <summary>
    ''' "vr" sends the save through payment_trans and invoice_master, "rpt" through CreateReceipt;
    ''' any other value writes neither.
    ''' </summary>
    Private doc_type_1 As String
    Private inv_no_1 As String
    Private inv_dt_1 As Date
    Private act_ion As String
    Private payee_1 As String
    Private entity_id_1 As String
    Private payee_name_1 As String

    Private emp_code_1 As Integer
    Private acc_code1 As Integer
    Private amount_1 As Double

    Public Property amount As Double
        Get
            Return amount_1
        End Get
        Set(value As Double)
            amount_1 = value
        End Set
    End Property

    Public Property acc_code As Integer
        Get
            Return acc_code1
        End Get
        Set(value As Integer)
            acc_code1 = value
        End Set
    End Property

    Public Property payee_name As String
        Get
            Return payee_name_1
        End Get
        Set(value As String)
            payee_name_1 = value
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
    ''' <summary>
    ''' Each row becomes an invoice_details line keyed by the new t_id.
    ''' </summary>
    Private arrayItems_1 As New DataTable
    Public Property arrayItems() As DataTable
        Get
            Return arrayItems_1
        End Get
        Set(ByVal value As DataTable)
            arrayItems_1 = value
        End Set
    End Property

    Public Property entity_id As String
        Get
            Return entity_id_1
        End Get
        Set(value As String)
            entity_id_1 = value
        End Set
    End Property

    Public Property inv_no As String
        Get
            Return inv_no_1
        End Get
        Set(value As String)
            inv_no_1 = value
        End Set
    End Property

    ''' <summary>
    ''' Declared without a type, so the property is Object; the value is converted to Date when
    ''' stored in inv_dt_1, and a value that can't convert throws there.
    ''' </summary>
    Public Property inv_dt
        Get
            Return inv_dt_1
        End Get
        Set(value)
            inv_dt_1 = value
        End Set
    End Property

    Public Property Payee As String
        Get
            Return payee_1
        End Get
        Set(value As String)
            payee_1 = value
        End Set
    End Property

    Public Property doc_type() As String
        Get
            Return doc_type_1
        End Get
        Set(ByVal value As String)
            doc_type_1 = value
        End Set
    End Property

    Public Property action() As String
        Get
            Return act_ion
        End Get
        Set(ByVal value As String)
            act_ion = value
        End Set
    End Property

    Public Property bank_int As Double
        Get
            Return bank_int_1
        End Get
        Set(value As Double)
            bank_int_1 = value
        End Set
    End Property


    Public Property pay_mode() As Integer
        Get
            Return pay_mode_1
        End Get
        Set(ByVal value As Integer)
            pay_mode_1 = value
        End Set
    End Property

    Public Property cheque_no() As Long
        Get
            Return cheque_no_1
        End Get
        Set(ByVal value As Long)
            cheque_no_1 = value
        End Set
    End Property

    Public Property bank_id As String
        Get
            Return bank_id_1
        End Get
        Set(value As String)
            bank_id_1 = value
        End Set
    End Property

    Public Property t_status As Integer
        Get
            Return t_status_1
        End Get
        Set(value As Integer)
            t_status_1 = value
        End Set
    End Property

    Public Property pay_ref As String
        Get
            Return pay_ref_1
        End Get
        Set(value As String)
            pay_ref_1 = value
        End Set
    End Property

    Public Property old_tid() As Long
        Get
            Return old_tid_1
        End Get
        Set(ByVal value As Long)
            old_tid_1 = value
        End Set
    End Property

    Public Property description() As String
        Get
            Return description1
        End Get
        Set(ByVal value As String)
            description1 = value
        End Set
    End Property

    Public Property t_id() As Integer
        Get
            Return t_id_1
        End Get
        Set(ByVal value As Integer)
            t_id_1 = value
        End Set
    End Property

    Public Property t_type() As Integer
        Get
            Return t_type_1
        End Get
        Set(ByVal value As Integer)
            t_type_1 = value
        End Set
    End Property

    Public Property t_date() As Date
        Get
            Return t_date_1
        End Get
        Set(ByVal value As Date)
            t_date_1 = value
        End Set
    End Property
    Public Property created_at() As Date
        Get
            Return created_date_1
        End Get
        Set(ByVal value As Date)
            created_date_1 = value
        End Set
    End Property

    Public Property arrayTrans() As DataTable
        Get
            Return arryTrans_1
        End Get
        Set(ByVal value As DataTable)
            arryTrans_1 = value
        End Set
    End Property

    Public Property arrayTransDetails() As DataTable
        Get
            Return arrayTransDetails_1
        End Get
        Set(ByVal value As DataTable)
            arrayTransDetails_1 = value
        End Set
    End Property
    Public Property arrayGoods() As DataTable
        Get
            Return arryGoods_1
        End Get
        Set(ByVal value As DataTable)
            arryGoods_1 = value
        End Set
    End Property
    ''' <summary>
    ''' Declared after its property but still created by the field initializer before the
    ''' constructor body runs, so arrayTransDetails is not Nothing when the constructor adds
    ''' columns.
    ''' </summary>
    Private arrayTransDetails_1 As New DataTable
    ''' <summary>
    ''' Starts at the moment the instance is created and is moved to each saved t_date; TransSave
    ''' prompts only for dates earlier than this.
    ''' </summary>
    Private checkDate As Date = Now
#End Region

#Region "Defining sub new"
    ''' <summary>
    ''' TransSave reads arrayTrans, arrayTransDetails and arrayItems by these column names, so a
    ''' table assigned later through a property setter needs the same names or the row reads fail.
    ''' </summary>
    Public Sub New()
        arrayTrans.Columns.Add("a_code", GetType(Long))
        arrayTrans.Columns.Add("sub_code", GetType(String))
        arrayTrans.Columns.Add("sub_id", GetType(Integer))
        ' Written to t_details.debit; the balance check sums rows with 1 as debits and 0 as
        ' credits, so any other value counts on neither side.
        arrayTrans.Columns.Add("dr", GetType(Integer))
        arrayTrans.Columns.Add("amount", GetType(Double))
        arrayTrans.Columns.Add("sl", GetType(Integer))

        arrayGoods.Columns.Add("item_id", GetType(Integer))
        arrayGoods.Columns.Add("stock_id", GetType(Integer))
        arrayGoods.Columns.Add("t_type", GetType(Integer))
        arrayGoods.Columns.Add("qty", GetType(Double))
        arrayGoods.Columns.Add("acc_code", GetType(Integer))
        arrayGoods.Columns.Add("batch_no", GetType(String))
        arrayGoods.Columns.Add("unit", GetType(String))
        arrayGoods.Columns.Add("rate", GetType(Double))
        arrayGoods.Columns.Add("exp_dt", GetType(Date))
        arrayGoods.Columns.Add("mrp", GetType(Double))
        arrayGoods.Columns.Add("amount", GetType(Double))
        arrayGoods.Columns.Add("invoice", GetType(String))
        arrayGoods.Columns.Add("invoice_dt", GetType(Date))

        arrayItems.Columns.Add("sl_no", GetType(Integer))
        arrayItems.Columns.Add("item", GetType(String))
        arrayItems.Columns.Add("amount", GetType(Double))

        ' Each row pairs one debit account with one credit account; TransSave also scans these
        ' codes for the cash or bank account.
        arrayTransDetails.Columns.Add("dr_code", GetType(Integer))
        arrayTransDetails.Columns.Add("dr_sub_code", GetType(String))
        arrayTransDetails.Columns.Add("cr_code", GetType(Integer))
        arrayTransDetails.Columns.Add("cr_sub_code", GetType(String))
        arrayTransDetails.Columns.Add("sub_id", GetType(Integer))
        arrayTransDetails.Columns.Add("amount", GetType(Double))
        arrayTransDetails.Columns.Add("sl", GetType(Integer))
    End Sub

#End Region
#Region " Get Next Trans ID"
    ''' <summary>
    ''' Two numbering schemes: t_type 1000 uses a low range, all others prefix a running counter
    ''' with the user id; TransSave calls this after opening its transaction.
    ''' </summary>
    Public Function GetNextTid() As Integer
        ' this function will give next trans id 

        Dim strqry As String
        Dim tab As DataTable
        Dim last_trans_id As Integer
        Dim id As Integer

        If t_type = 1000 Then  'for is for previous data transitions
            ' Legacy ids stay below 10000: with no such rows coalesce yields 1001, otherwise the
            ' largest plus one, e.g. 4520 gives 4521.
            strqry = "select coalesce(max(t_id)+1,1001) as t_id from t_master where   t_id<10000"
            id = oDb.selectdata(strqry)(0)("t_id")
        Else

            ' Finds the highest id whose first five characters equal uid, which is where this
            ' user's counter continues.
            strqry = "select max(t_id) from t_master where substring((cast(t_id as varchar(100))),1,5)=" & uid & ""
            tab = oDb.selectdata(strqry)

            If IsDBNull(tab(0)(0)) = True Then
                ' No id yet for this user, so the counter starts at 1 and the first id is uid
                ' followed by 1, e.g. 100011.
                last_trans_id = 0
            Else
                ' Drops the five-character prefix to get the counter, e.g. 100019 with prefix
                ' 10001 gives 9.
                last_trans_id = Mid(tab(0)(0), 6)
            End If
            tab.Dispose()
            last_trans_id = last_trans_id + 1
            ' Concatenates rather than adds and converts the text to Integer: counter 9 becomes 10
            ' and the id becomes 1000110, which is numerically above 100019, so the next max still
            ' finds it.
            id = uid & last_trans_id
        End If
        Return id
    End Function
#End Region

    ''' <summary>
    ''' Returns True only after commit; a declined date prompt or a failed step returns False, with
    ''' the database changes rolled back once the transaction has begun.
    ''' </summary>
    Public Function TransSave() As Boolean
        ' Formatting to yyyy-MM-dd and assigning back to Date drops the time of day, so only
        ' calendar dates are compared.
        Dim dtdtformat As Date = VB.Format(t_date, "yyyy-MM-dd")
        Dim nowDt As Date = VB.Format(checkDate, "yyyy-MM-dd")
        Dim qry As String
        ' The prompt comes before the database transaction opens, so declining returns with
        ' nothing to roll back.
        If dtdtformat < nowDt Then
            If MsgBox("You are trying to enter a transaction with a date " & VB.Format(t_date, "dd-MM-yyyy") & vbNewLine & " " & vbNewLine & "            Do you want to continue", MsgBoxStyle.YesNo, title) = MsgBoxResult.No Then
                Return False
            End If
        End If
        ' Set before the save succeeds: once a user accepts a back date, later saves on this
        ' instance with that date are not prompted, e.g. accept yesterday once and a second entry
        ' for yesterday goes straight through.
        checkDate = t_date
        oDb.transbegin()
        ' Called after transbegin so the max(t_id) read and the t_master insert run in the same
        ' transaction.
        t_id = GetNextTid()
        ' For an edit the earlier transaction gets status 21 and is then linked to the new id;
        ' either call returning False undoes the whole save.
        If old_tid > 0 Then
            If UpadateTmasterStatus(old_tid, 21) = True Then
                If UpdatTransEditRef(old_tid, t_id) = False Then
                    oDb.transrollback()
                    Return False
                End If
            Else
                oDb.transrollback()
                Return False
            End If
        End If
        'Entering data in master
        qry = "insert into t_master (t_id,t_type,t_date,t_status,description,u_id) values
            (" & t_id & "," & t_type & ",'" & VB.Format(t_date, "yyyy-MM-dd") & "',11,N'" & Replace(description, "'", "''") & "'," & uid & ")"
        ' execqry results below zero are treated as failure; zero or more counts as success.
        If oDb.execqry(qry) < 0 Then
            msg = "Failure in t_master value"
            oDb.transrollback()
            Return False
        End If
        'Entering in t_details
        If arrayTrans.Rows.Count > 0 Then
            For r As Integer = 0 To arrayTrans.Rows.Count - 1
                ' Rows with a zero or negative amount are left out of t_details and so out of the
                ' balance check.
                If arrayTrans(r)("amount") > 0 Then
                    ' Account codes shorter than six characters abort the save, e.g. 12345 fails
                    ' and 123456 passes.
                    If Len(CStr(arrayTrans(r)("a_code"))) < 6 Then
                        oDb.transrollback()
                        MsgBox("Account code error")
                        Return False
                    End If

                    ' The row id is computed inside the insert as the current max plus one, or 1
                    ' for an empty table.
                    qry = " insert into t_details (id,t_id,a_code,sub_code,sub_id,debit,amount,sl) " _
                            & " values((select coalesce(max(id)+1,1) from t_details)," & t_id & "," & arrayTrans(r)("a_code") & ", " & " '" & arrayTrans(r)("sub_code").ToString.Replace("'", "''") & "'," _
                            & arrayTrans(r)("sub_id") & "," & arrayTrans(r)("dr") & " ," _
                            & arrayTrans(r)("amount") & "," & " " & arrayTrans(r)("sl") & ")"
                    If oDb.execqry(qry) < 0 Then
                        msg = "Failure in t_details value"
                        oDb.transrollback()
                        Return False
                    End If
                End If
            Next
            ' neftTrans records a cash or bank debit and ifNeft a cash or bank credit among
            ' positive arrayTransDetails rows; below, they decide whether a receipt or voucher
            ' number is generated.
            Dim neftTrans, ifNeft As Boolean
            neftTrans = False
            ifNeft = False
            '------entering trans_details from arraytransdetails--------
            If arrayTransDetails.Rows.Count > 0 Then
                For r As Integer = 0 To arrayTransDetails.Rows.Count - 1
                    If arrayTransDetails(r)("amount") > 0 Then
                        If arrayTransDetails(r)("dr_code") = a_code.cash Or arrayTransDetails(r)("dr_code") = a_code.bank Then
                            neftTrans = True
                        End If
                        If arrayTransDetails(r)("cr_code") = a_code.cash Or arrayTransDetails(r)("cr_code") = a_code.bank Then
                            ifNeft = True
                        End If

                        qry = "insert into trans_details (id,t_id,dr_code,dr_sub_code,cr_code,
                        cr_sub_code,sub_id,amount,sl) values((select coalesce(max(id)+1,1) from trans_details),
                        " & t_id & "," & arrayTransDetails(r)("dr_code") & ", '" _
                        & arrayTransDetails(r)("dr_sub_code").ToString.Replace("'", "''") & "',
                        " & arrayTransDetails(r)("cr_code") & ",'" _
                        & arrayTransDetails(r)("cr_sub_code").ToString.Replace("'", "''") & "'," & arrayTransDetails(r)("sub_id") & ",
                        " & arrayTransDetails(r)("amount") & "," & arrayTransDetails(r)("sl") & ")"

                        If oDb.execqry(qry) < 0 Then
                            msg = "Failure in t_details value"
                            oDb.transrollback()
                            Return False
                        End If
                    End If
                Next
            Else
                ' arrayTransDetails must have rows whenever arrayTrans does, otherwise the save is
                ' abandoned.
                oDb.transrollback()
                MsgBox("Something went wrong")
                Return False
            End If
            'entering data in payment trans or receipt trans
            Dim rptTid As String = ""
            Dim vrYr As String = ""
            Dim vrNo As Integer = 0

            ' Legacy transactions (t_type 1000) get no voucher or receipt.
            If t_type <> 1000 Then
                If doc_type = "vr" Then
                    ' An edit keeps the earlier voucher's year and number, read from the first
                    ' payment_trans row of old_tid.
                    If old_tid > 0 Then
                        Dim oldVrNo_ As String
                        oldVrNo_ = "select * from payment_trans where t_id=" & old_tid
                        Dim oldVrTab As DataTable
                        oldVrTab = oDb.selectdata(oldVrNo_)
                        vrYr = oldVrTab(0)("vr_yr")
                        vrNo = oldVrTab(0)("vr_no")
                    Else
                        ' New vouchers take the financial year of t_date, but a number is
                        ' generated only when cash or bank is credited; otherwise vr_no stays 0.
                        vrYr = GetFinyr(t_date)
                        If ifNeft = True Then
                            vrNo = CreateVoucher(vrYr)
                        End If
                    End If
                    qry = "insert into payment_trans(t_id,vr_no,vr_yr,payee,pay_mode,pay_ref)values(" & t_id & "," & vrNo & ", '" & vrYr & "','" & Replace(Payee, "'", "''") & "','" & pay_mode & "','" & Replace(pay_ref, "'", "''") & "' )"
                    If oDb.execqry(qry) < 0 Then
                        oDb.transrollback()
                        Return False
                    End If
                    ' Nothing compares equal to an empty string in Visual Basic, so an unset
                    ' inv_no also jumps to skip; this bypasses only invoice_master, and
                    ' invoice_details rows are still written.
                    If inv_no = "" Then
                        GoTo skip
                    End If
                    qry = "insert into invoice_master(t_id,suppl_id,invoice_no,invoice_dt) values(" & t_id & ",
                     '" & Replace(entity_id, "'", "''") & "','" & Replace(inv_no, "'", "''") & "','" & VB.Format(inv_dt, "yyyy-MM-dd") & "')"
                    If oDb.execqry(qry) < 0 Then
                        oDb.transrollback()
                        Return False
                    End If
                ElseIf doc_type = "rpt" Then
                    ' Code A needs t_type 18 with no cash or bank debit; every other combination
                    ' gets B, e.g. t_type 18 with a cash debit gives B.
                    If t_type = 18 And neftTrans = False Then
                        rptTid = "A"
                    Else
                        rptTid = "B"
                    End If
                    If neftTrans = True Then
                        ' With a cash or bank debit, CreateReceipt must return a non-zero value
                        ' for either code or the save is rolled back.
                        If CDbl(CStr(CreateReceipt(rptTid))) <> 0 Then
                        Else
                            oDb.transrollback()
                            Return False
                        End If
                    Else
                        'for interest receipt neftTrans =false
                        If rptTid = "A" Then
                            ' Without a cash or bank debit only code A creates a receipt; code B
                            ' then writes none, e.g. t_type 5 with no cash or bank debit saves
                            ' without a receipt.
                            If CDbl(CStr(CreateReceipt(rptTid))) = 0 Then
                                oDb.transrollback()
                                Return False
                            End If
                        End If
                    End If
                End If
            End If
skip:
            ' Invoice lines are written for any doc_type, including rpt and legacy transactions.
            If arrayItems.Rows.Count > 0 Then
                For r As Integer = 0 To arrayItems.Rows.Count - 1
                    qry = "Insert into invoice_details(t_id,sl_no,item,amount) values (" & t_id & ",
                        " & arrayItems(r)("sl_no") & ",'" & arrayItems(r)("item").ToString.Replace("'", "''") & "'," & arrayItems(r)("amount") & ")"

                    If Not (oDb.execqry(qry) >= 0) Then
                        oDb.transrollback()
                        Return False
                    End If
                Next
            End If

            If arrayTransDetails.Rows.Count > 0 Then
                ' Only the first row's amount gates the check, so a first row of zero skips
                ' balancing.
                If arrayTransDetails(0)("amount") > 0 Then
                    Dim cr_dr As String
                    Dim chkcash As DataTable
                    ' Reads back the t_details rows inserted above in this transaction as debits
                    ' minus credits, e.g. debits 500 and credits 450 give 50 and the save is
                    ' rolled back.
                    cr_dr = "select sum(case when debit=1 then amount else 0 end )-sum (case when debit=0 then amount else 0 end) as diff from t_details where t_id=" & t_id

                    chkcash = oDb.selectdata(cr_dr)
                    ' A null sum means no t_details row was written, as when every arrayTrans
                    ' amount was zero or less.
                    If IsDBNull(chkcash(0)("diff")) Then
                        oDb.transrollback()
                        MsgBox("Nothing to save")
                        Return False
                    End If
                    If chkcash(0)("diff") <> 0 Then
                        oDb.transrollback()
                        MsgBox("Debit And Credit Not equal")
                        Return False
                    End If
                End If
            End If

            ' For pay_mode 3 a voucher's pay_ref becomes the issued cheque number, and a
            ' non-numeric one such as CHQ12 aborts; other documents record cheque_no in
            ' cheque_collections only when it is positive.
            If pay_mode = 3 Then
                If doc_type = "vr" Then
                    Dim issueChequeNo As Long
                    If Not Long.TryParse(pay_ref, issueChequeNo) Then
                        oDb.transrollback()
                        Return False
                    End If
                    qry = "insert into cheque_issue(t_id,bank_id,cheque_no) values(" & t_id & ",'" & Replace(bank_id, "'", "''") & "', 
                                " & issueChequeNo & ")"

                    If Not (oDb.execqry(qry) >= 0) Then
                        oDb.transrollback()
                        Return False
                    End If
                ElseIf cheque_no > 0 Then

                    qry = "insert into cheque_collections(t_id,cheque_no)values(" & t_id & "," & cheque_no & ")"

                    If Not (oDb.execqry(qry) >= 0) Then
                        oDb.transrollback()
                        Return False
                    End If
                End If
            ElseIf pay_mode = 2 Then
                Dim refChequeNo As Long
                ' For pay_mode 2, cheque_issue is written only for a voucher whose pay_ref parses
                ' as a number; otherwise nothing is added and the save continues.
                If doc_type = "vr" And Long.TryParse(pay_ref, refChequeNo) Then
                    qry = "insert into cheque_issue(t_id,bank_id,cheque_no) values(" & t_id & ",'" & Replace(bank_id, "'", "''") & "', 
                                " & refChequeNo & ")"

                    If oDb.execqry(qry) < 0 Then
                        oDb.transrollback()
                        Return False
                    End If
                End If
            End If
        End If
        ' Only the two line tables are emptied, and only here, so their rows remain after a failed
        ' save; arrayItems and arrayGoods keep their rows even after success.
        arrayTrans.Rows.Clear()
        arrayTransDetails.Rows.Clear()
        oDb.transcommit()
        Return True
    End Function

End Class
