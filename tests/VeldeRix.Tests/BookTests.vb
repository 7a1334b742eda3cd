''' <summary>The day books: each book's button, SHOW, and the preview its page routine draws.</summary>
Public Class BookTests
    ''' <summary>Runs act, which opens the print preview, and counts the pages the document draws for it.</summary>
    Private Shared Function PreviewPages(doc As System.Drawing.Printing.PrintDocument, act As Action) As Integer
        Dim pages = 0
        Dim counter As System.Drawing.Printing.PrintPageEventHandler = Sub(s, e) pages += 1
        AddHandler doc.PrintPage, counter
        Assert.Equal({"preview"}, Ui.Shown(act))
        RemoveHandler doc.PrintPage, counter
        Return pages
    End Function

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
        Assert.True(PreviewPages(f.PrintDocument1, Sub() f.btn_cash.PerformClick()) >= 1)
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
    <Fact>
    Public Sub TheOtherBooksAndTheStockRegisterPreview()
        StockTests.NewItem("Utensils", "Steel tumbler")
        StockTests.OpeningStock("Utensils", "Steel tumbler", 24, 55)
        Ui.OpenMenu("Day books")
        Dim f = Forms.report_daybooks
        For Each book In {f.btn_sales, f.btn_cheque, f.Button5, f.Button6}
            book.PerformClick()
            f.dt_from.Value = #4/1/2025#
            f.dt_to.Value = Now
            ' each book's query runs: its preview, or its word that the period is empty
            Assert.Contains(Ui.Shown(Sub() f.btn_cash.PerformClick()).Single(), {"preview", "No Data..."})
        Next
        f.Button4.PerformClick()
        f.cmb_pnl.SelectedIndex = f.cmb_pnl.FindStringExact("Steel tumbler")
        f.pnl_dt_from.Value = #4/1/2025#
        f.pnl_dt_to.Value = Now
        Assert.True(PreviewPages(f.PrintDocument1, Sub() f.btn_show.PerformClick()) >= 1)
    End Sub
End Class
