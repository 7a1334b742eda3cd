''' <summary>The day books: each book's button, SHOW, and the preview its page routine draws.</summary>
Public Class BookTests
    <Fact>
    Public Sub CashBookAndDayBookPreviewTheirPages()
        MemberTests.Apply("New member", "Gopi N", 701)
        Ui.OpenMenu("Day books")
        Dim f = Forms.report_daybooks
        For Each book In {f.Button1, f.Button7}
            book.PerformClick()
            f.dt_from.Value = #4/1/2025#
            f.dt_to.Value = Now
            Assert.Equal({"preview"}, Ui.Shown(Sub() f.btn_cash.PerformClick()))
        Next
    End Sub

    <Fact>
    Public Sub ABookWithoutItsOwnPageRoutinePrintsItsRows()
        ' an approval is a journal entry: share application to share capital
        Assert.Equal({"Saved.", "preview"}, MemberTests.Apply("New member", "Hari V", 702))
        MemberTests.Approve(Scalar("select memb_id from memb_profile where emp_code=702"), "R-70")
        Ui.OpenMenu("Day books")
        Dim f = Forms.report_daybooks
        f.Button6.PerformClick()
        f.dt_from.Value = #4/1/2025#
        f.dt_to.Value = Now
        Dim pages = 0
        Dim counter As System.Drawing.Printing.PrintPageEventHandler = Sub(s, e) pages += 1
        AddHandler f.PrintDocument1.PrintPage, counter
        Assert.Equal({"preview"}, Ui.Shown(Sub() f.btn_cash.PerformClick()))
        RemoveHandler f.PrintDocument1.PrintPage, counter
        Assert.True(pages >= 1)
    End Sub

    <Fact>
    Public Sub TheConsolidatedStockFromALaterDateCarriesTheOpeningIn()
        StockTests.NewItem("Soaps", "Bath soap")
        StockTests.OpeningStock("Soaps", "Bath soap", 40, 25)
        Ui.OpenMenu("Day books")
        Dim f = Forms.report_daybooks
        f.Button8.PerformClick()
        f.dt_from.Value = #5/1/2025#
        f.dt_to.Value = Now
        Assert.Equal({"preview"}, Ui.Shown(Sub() f.btn_cash.PerformClick()))
        Dim row = New class_report().GetConsolidatedStockTrans(#5/1/2025#, Now).Rows.Cast(Of DataRow).Single(Function(r) r("item_name") = "Bath soap")
        Assert.Equal(40D, CDec(row("opening")))
    End Sub
End Class
