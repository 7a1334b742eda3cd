''' <summary>The rules the global module's functions carry.</summary>
Public Class ModuleTests
    <Fact>
    Public Sub MonthEndsAndDueDates()
        ' A leap February ends on the 29th, and a date already on the last day maps to itself. A
        ' due date stays at the month end on the 19th and moves to the next month end on the 20th.
        Assert.Equal(#2/29/2024#, GetLastDayoftheMonth(#2/10/2024#))
        Assert.Equal(#4/30/2025#, GetLastDayoftheMonth(#4/30/2025#))
        Assert.Equal(#4/30/2025#, FindDueDate(#4/19/2025#))
        Assert.Equal(#5/31/2025#, FindDueDate(#4/20/2025#))
    End Sub

    <Fact>
    Public Sub FinancialYearFollowsTheAccountStart()
        ' The financial year opens on the 1 April account start, so 31 March 2026 still belongs to
        ' the year from 1 April 2025, while 1 April 2026 opens a new one.
        Assert.Equal(#4/1/2025#, GetAccountStartDate())
        Assert.Equal(#4/1/2025#, GetFinancialYearOpening(#3/31/2026#))
        Assert.Equal(#4/1/2026#, GetFinancialYearOpening(#4/1/2026#))
        Assert.Equal("25-26", GetFinyr(#2/1/2026#))
        Assert.Equal("2025-04-01", Ymd(#4/1/2025#))
    End Sub

    <Fact>
    Public Sub InterestIsSimpleByDaysAndRecurringByMonths()
        ' Interest by days follows these worked numbers: 365 × 10 × 1000 / 36500 = 100 and 73 × 5
        ' × 5000 / 36500 = 50. A negative month count gives no interest.
        Assert.Equal(100.0, FindingInterest(365, 10, 1000), 6)
        Assert.Equal(50.0, FindingInterest(73, 5, 5000), 6)
        ' 500 a month for 12 months at 7%: 500 * 78 * 7 / 1200
        Assert.Equal(227.5, GetRDInterestOnly(500, 7, 12), 6)
        Assert.Equal(0.0, GetRBSInterestOnly(500, 7, -2), 6)
    End Sub

    <Fact>
    Public Sub AmountInWordsUsesLakhsAndPaise()
        ' Amounts group by lakh and crore: 1203011 is 12,03,011, read as twelve lakh, three
        ' thousand, eleven. Paise follow the rupees after "and".
        Assert.Equal("Rupees One Thousand Two Hundred Fifty and Fifty Paise", AmountInWords(1250.5, Nothing, Nothing))
        Assert.Equal("Rupees Twelve Lakh Three Thousand Eleven", AmountInWords(1203011))
        Assert.Equal("Rupees Two Crore", AmountInWords(20000000))
    End Sub

    <Fact>
    Public Sub CreateComboHeadsWithZeroAndSelectsTheGivenValue()
        Dim dt As New DataTable
        dt.Columns.Add("id", GetType(Integer))
        dt.Columns.Add("name", GetType(String))
        dt.Rows.Add(7, "seven")
        dt.Rows.Add(9, "nine")
        Dim a As New ComboBox, b As New ComboBox
        Dim f As New Form
        f.Controls.Add(a) : f.Controls.Add(b)
        CreateCombo(dt, a, "id", "name", "0")
        CreateCombo(dt, b, "id", "name", 9)
        ' A leading 0 row is selected when "0" is asked. The integer 9 still selects the text "9",
        ' and the caller's table keeps its two rows. Setting "7" lands on index 1 behind the head
        ' row, while the other combo stays put.
        Assert.Equal(0, a.SelectedIndex)
        Assert.Equal("0", CStr(a.SelectedValue))
        Assert.Equal("9", b.SelectedValue)
        Assert.Equal(2, dt.Rows.Count)
        ' values are text, as the screens that select a stored id by its text expect
        b.SelectedValue = "7"
        Assert.Equal(1, b.SelectedIndex)
        Assert.Equal(0, a.SelectedIndex)
    End Sub

    <Fact>
    Public Sub SelectdataRowsAreIndexedByNumber()
        Dim dt As DataTable = oDb.selectdata("select acc_code, acc_name from coa where acc_code=10001001")
        ' Rows are reached by index, and columns by name or by position.
        Assert.Equal(10001001, dt(0)("acc_code"))
        Assert.Equal("Cash", dt(0)(1))
    End Sub
End Class
