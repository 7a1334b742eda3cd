''' <summary>
''' The program's global names: the one shared connection, the logged-in user, the codes and the
''' date, interest and combo helpers that the forms and classes call unqualified.
''' </summary>
Public Module Module1
    Public oDb As New dbconnect
    Public uid As Integer
    Public desig_id As Integer
    Public msg As String = ""
    Public title As String = "VeldeRix"
    Public Const DEFAULT_ENTID As Integer = 0
    ''' <summary>The screen mode a menu row sets before it opens its screen.</summary>
    Public t_type As TRANSACTION_TYPE

    ''' <summary>The program's start: the login window, which opens the main window.</summary>
    Public Sub Main()
        Application.EnableVisualStyles()
        ' An error in a handler ends a save it left half done and shows its message, and the
        ' program goes on, as on Windows.
        AddHandler Application.ThreadException, Sub(s, e)
                                                    oDb.transrollback()
                                                    MsgBox(e.Exception.Message, MsgBoxStyle.Critical, title)
                                                End Sub
        Application.Run(loginform)
    End Sub

    Public Enum a_code
        cash = 10001001
        bank = 10002001
        bank_fd = 10002003
        Bank_FD_Interest_receivables = 22003003
        Bank_FD_Interest = 60002003
        RBSDeposit = 41001004
        RBSInteresPayable = 42001004
        RBSInterest = 80001004
        FDInteresPayable = 42001001
        FDInterest = 80001001
        RDInteresPayable = 42001002
        RDInterest = 80001002
        RBSRefund = 43001004
        MembershipRefund = 43001002
        PurchaseReturn = 50001002
        SockAccount = 70001000
        PandL = 49002001
        NetProfit = 49001001
        NetLoss = 49001002
        Cheque_cancellation = 44002001
    End Enum
    Public Enum ENUM_TRANSACTION
        JOURNAL = 20
        OPENING_BALANCE = 1000
    End Enum
    Public Enum TRANSACTION_TYPE
        RECEIPT_PAYMENT = 16
        MEMBER_CANCEL = 27
        Inetrest_on_FD = 46
        SHARE_CAPITAL_PURCHASE = 59
        OPENING_BALANCE = 1000
        YEAR_CLOSING = 1001
        YEAR_OPENING = 1002
    End Enum
    Public Enum SIDE
        DR = 1
        CR = 2
    End Enum
    Public Enum PAYMENT_MODE
        CASH = 1
        BANK = 2
        CHEQUE = 3
        UPI = 4
        CREDIT = 5
    End Enum
    Public Enum paymode
        Cash = 1
        Bank = 2
        Cheque = 3
        Upi = 4
        Credit = 5
    End Enum
    Public Enum EnumDrCr
        Credit = 0
        Debit = 1
    End Enum
    Public Enum transcat
        CR = 0
        DR = 1
    End Enum
    Public Enum EnumAcView
        cash = 10001001
        Bank = 10002001
    End Enum
    Public Enum EnumEntType
        employee = 1
        bank = 8
        statutary_payee = 17
    End Enum
    Public Enum EnumTTypes
        BankFDCreation = 120
        BankFDWithdrawal = 122
    End Enum
    Public Enum transtype
        OtherIncome = 30
    End Enum
    Public Enum ttype
        Ob_setup = 1000
    End Enum

    ''' <summary>A one-way transform of a user name or password, as usertable stores them.</summary>
    Public Function MdKey(ByVal s As String) As String
        Using md5 = System.Security.Cryptography.MD5.Create()
            Dim h = md5.ComputeHash(System.Text.Encoding.UTF8.GetBytes(s))
            Return BitConverter.ToString(h).Replace("-", "")
        End Using
    End Function

    Public Function Ymd(ByVal d As Date) As String
        Return d.ToString("yyyy-MM-dd", Globalization.CultureInfo.InvariantCulture)
    End Function
    Public Function dmY(ByVal d As Object) As String
        Return CDate(d).ToString("dd-MM-yyyy", Globalization.CultureInfo.InvariantCulture)
    End Function
    Public Function dtFormat() As String
        Return "dd-MM-yyyy"
    End Function
    Public Sub DatePickerFormat(ByVal p As DateTimePicker)
        p.Format = DateTimePickerFormat.Custom
        p.CustomFormat = dtFormat()
    End Sub

    ''' <summary>The column rules of one printed row of the cash book and the day book.</summary>
    Public Sub verticalLines(ByVal g As Graphics, ByVal x As Integer, ByVal y As Integer)
        For Each c In {0, 100, 550, 600, 830, 1080}
            g.DrawLine(Pens.Black, x + c, y - 10, x + c, y + 20)
        Next
    End Sub

    Public Function Months() As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("id", GetType(Integer))
        dt.Columns.Add("month", GetType(String))
        For i = 1 To 12
            dt.Rows.Add(i, MonthName(i))
        Next
        Return dt
    End Function
    ''' <summary>One row a year, id and yr both the year; 0, 0 gives the account start year to now.</summary>
    Public Function GetYear(ByVal fromYear As Integer, ByVal toYear As Integer) As DataTable
        If fromYear = 0 Then fromYear = GetAccountStartDate().Year
        If toYear = 0 Then toYear = Now.Year
        Dim dt As New DataTable
        dt.Columns.Add("id", GetType(Integer))
        dt.Columns.Add("yr", GetType(String))
        For y = fromYear To toYear
            dt.Rows.Add(y, CStr(y))
        Next
        Return dt
    End Function

    ''' <summary>
    ''' Binds the combo to a copy of tbl headed by a "0" placeholder (index 0 means nothing chosen),
    ''' then selects the item whose value is selected, or the placeholder.
    ''' </summary>
    Public Sub CreateCombo(ByVal tbl As DataTable, ByVal cmb As ComboBox, ByVal valueMember As String, ByVal displayMember As String, ByVal selected As Object)
        Dim dt As New DataTable
        ' The text has its own column, so that the placeholder's value stays 0 when both are one.
        Dim text = displayMember & "_text"
        ' Values are kept as text, which the callers match against (frm_employee, frm_existing_loan);
        ' the finance-year dates stay in their Object column.
        dt.Columns.Add(valueMember, If(tbl.Columns(valueMember).DataType Is GetType(Object), GetType(Object), GetType(String)))
        dt.Columns.Add(text, GetType(String))
        dt.Rows.Add(dt.NewRow())
        dt(0)(valueMember) = 0
        dt(0)(text) = "--Select--"
        For Each r As DataRow In tbl.Rows
            Dim n = dt.NewRow()
            n(valueMember) = r(valueMember)
            n(text) = r(displayMember)
            dt.Rows.Add(n)
        Next
        cmb.DataSource = Nothing
        cmb.DisplayMember = text
        cmb.ValueMember = valueMember
        cmb.DataSource = dt
        cmb.SelectedIndex = 0
        If Not IsDBNull(selected) AndAlso selected IsNot Nothing Then
            For i = 0 To dt.Rows.Count - 1
                If CStr(dt(i)(valueMember)) = CStr(selected) Then cmb.SelectedIndex = i : Exit For
            Next
        End If
    End Sub
    ''' <summary>
    ''' Financial years as dates: for 1001 (closing) the account start and each year end, for 1002
    ''' (opening) each year start, up to the current year.
    ''' </summary>
    Public Sub createFinYearCombo(ByVal cmb As ComboBox, ByVal tType As Integer, ByVal mode As Integer)
        Dim dt As New DataTable
        dt.Columns.Add("id", GetType(Object))
        dt.Columns.Add("yr", GetType(String))
        Dim st = GetAccountStartDate()
        If tType = 1001 Then dt.Rows.Add(st, Format(st, "dd-MM-yyyy"))
        Dim d = st
        Do While d <= Now
            Dim v = If(tType = 1001, d.AddYears(1).AddDays(-1), d)
            dt.Rows.Add(v, Format(v, "dd-MM-yyyy"))
            d = d.AddYears(1)
        Loop
        CreateCombo(dt, cmb, "id", "yr", "0")
    End Sub
    Public Sub createMonthCombo(ByVal cmb As ComboBox, ByVal selected As Object)
        CreateCombo(Months(), cmb, "id", "month", selected)
    End Sub

    Public Function GetAccountStartDate() As Date
        Return CDate(oDb.selectdata("select acc_start_month from system_dat")(0)(0)).Date
    End Function
    Public Function GetLastDayoftheMonth(ByVal d As Date) As Date
        Return New Date(d.Year, d.Month, 1).AddMonths(1).AddDays(-1)
    End Function
    Public Function GetFinancialYearOpening(ByVal d As Date) As Date
        Dim m = GetAccountStartDate().Month
        Return New Date(If(d.Month >= m, d.Year, d.Year - 1), m, 1)
    End Function
    Public Function GetAccountingYearOpening(ByVal d As Date) As Date
        Dim st = GetAccountStartDate()
        Dim op = GetFinancialYearOpening(d)
        Return If(op < st, st, op)
    End Function
    Public Function GetFinyr(ByVal d As Date) As String
        Dim op = GetFinancialYearOpening(d)
        Return Format(op, "yy") & "-" & Format(op.AddYears(1), "yy")
    End Function
    ''' <summary>Dues fall on a month end: after the 19th, the next month's.</summary>
    Public Function FindDueDate(ByVal d As Date) As Date
        Return GetLastDayoftheMonth(If(d.Day > 19, d.AddMonths(1), d))
    End Function
    ''' <summary>Simple interest on principal at ratePct a year for days.</summary>
    Public Function FindingInterest(ByVal days As Double, ByVal ratePct As Double, ByVal principal As Double) As Double
        Return principal * ratePct / 100 * days / 365
    End Function
    ''' <summary>Interest of a recurring deposit of instalment a month over months.</summary>
    Public Function GetRDInterestOnly(ByVal instalment As Double, ByVal ratePct As Double, ByVal months As Double) As Double
        If months <= 0 Then Return 0
        Return instalment * months * (months + 1) / 2 * ratePct / 1200
    End Function
    Public Function GetRBSInterestOnly(ByVal instalment As Double, ByVal ratePct As Double, ByVal months As Double) As Double
        Return GetRDInterestOnly(instalment, ratePct, months)
    End Function

    ''' <summary>The amount in rupees and paise, in words, in lakhs and crores.</summary>
    Public Function AmountInWords(ByVal amount As Double, Optional ByVal p2 As Object = Nothing, Optional ByVal p3 As Object = Nothing) As String
        Dim rupees = CLng(Math.Floor(amount))
        Dim paise = CInt(Math.Round((amount - rupees) * 100))
        Dim s = "Rupees " & NumberInWords(rupees)
        If paise > 0 Then s &= " and " & NumberInWords(paise) & " Paise"
        Return s
    End Function
    Private Function NumberInWords(ByVal n As Long) As String
        Dim ones() = {"Zero", "One", "Two", "Three", "Four", "Five", "Six", "Seven", "Eight", "Nine", "Ten",
            "Eleven", "Twelve", "Thirteen", "Fourteen", "Fifteen", "Sixteen", "Seventeen", "Eighteen", "Nineteen"}
        Dim tens() = {"", "", "Twenty", "Thirty", "Forty", "Fifty", "Sixty", "Seventy", "Eighty", "Ninety"}
        If n < 20 Then Return ones(n)
        If n < 100 Then Return tens(n \ 10) & If(n Mod 10 > 0, " " & ones(n Mod 10), "")
        For Each u In {New With {.v = 10000000L, .w = "Crore"}, New With {.v = 100000L, .w = "Lakh"},
                       New With {.v = 1000L, .w = "Thousand"}, New With {.v = 100L, .w = "Hundred"}}
            If n >= u.v Then Return NumberInWords(n \ u.v) & " " & u.w & If(n Mod u.v > 0, " " & NumberInWords(n Mod u.v), "")
        Next
        Return ""
    End Function
End Module

''' <summary>A DataTable whose rows are read as dt(i), as the program indexes every table.</summary>
Public Class DataTable
    Inherits System.Data.DataTable
    Default Public ReadOnly Property Item(ByVal index As Integer) As DataRow
        Get
            Return Rows(index)
        End Get
    End Property
End Class
