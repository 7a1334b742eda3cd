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

    ''' <summary>The PDFs cups-pdf writes in ~/PDF.</summary>
    Private Shared Function Pdfs() As String()
        Dim dir = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        Return If(IO.Directory.Exists(dir), IO.Directory.GetFiles(dir, "*.pdf"), {})
    End Function
    ''' <summary>Prints the pages asked for from the open book's preview; returns the new PDF's text.</summary>
    Friend Shared Function PrintToPdf(act As Action, pages As String) As String
        Dim before = Pdfs()
        Ui.PrintPages = pages
        Ui.Printed = False
        Try
            Assert.Equal({"preview"}, Ui.Shown(act))
        Finally
            Ui.PrintPages = ""
        End Try
        Assert.True(Ui.Printed)
        For i = 1 To 100
            Dim made = Pdfs().Except(before).ToList()
            If made.Count = 1 AndAlso New IO.FileInfo(made(0)).Length > 0 Then
                Threading.Thread.Sleep(500)
                Return IO.File.ReadAllText(made(0), Text.Encoding.GetEncoding(28591))
            End If
            Threading.Thread.Sleep(200)
        Next
        Throw New Xunit.Sdk.XunitException("no PDF")
    End Function

    ''' <summary>How many pages of a PDF place their image upright (not turned by its matrix).</summary>
    Private Shared Function UprightImages(pdf As String) As Integer
        Dim latin = Text.Encoding.GetEncoding(28591)
        Dim found = 0
        For Each m As Text.RegularExpressions.Match In Text.RegularExpressions.Regex.Matches(pdf, "/FlateDecode[^>]*>>\s*stream\r?\n", Text.RegularExpressions.RegexOptions.Singleline)
            Dim bytes = latin.GetBytes(pdf.Substring(m.Index + m.Length, Math.Min(2000, pdf.Length - m.Index - m.Length)))
            Try
                Using z As New IO.Compression.DeflateStream(New IO.MemoryStream(bytes, 2, bytes.Length - 2), IO.Compression.CompressionMode.Decompress), r As New IO.StreamReader(z, latin)
                    If Text.RegularExpressions.Regex.IsMatch(r.ReadToEnd(), "q [\d.]+ 0 0 [\d.]+ [-\d. ]+ cm\s*/\w+ Do") Then found += 1
                End Using
            Catch ex As IO.InvalidDataException
            End Try
        Next
        Return found
    End Function

    <Fact>
    Public Sub ACashBookPrintsThePagesAskedForOnLandscapePages()
        ' cash drawn from a bank by cheque on two days, enough for two pages of the cash book
        Dim bank = BankTests.NewBank("Karur Vysya Bank")
        Ui.OpenMenu("Bank withdrawal")
        Dim w = Forms.frm_bank_withdraw
        Ui.Answer = "Yes"
        For i = 1 To 24
            w.txt_dt.Value = If(i <= 12, #4/10/2025#, #4/11/2025#)
            w.cmb_bank.SelectedValue = bank
            w.txt_amnt.Text = 100 + i
            w.txt_chq.Text = 700000 + i
            Assert.Equal("Saved.", Ui.Shown(Sub() w.btn_save.PerformClick()).Last())
        Next
        Ui.Answer = "OK"
        Ui.OpenMenu("Day books")
        Dim f = Forms.report_daybooks
        f.Button1.PerformClick()
        f.dt_from.Value = #4/10/2025#
        f.dt_to.Value = #4/11/2025#
        Dim sizes As New List(Of Drawing.Size)
        Dim size As Drawing.Printing.PrintPageEventHandler = Sub(s, e) If f.PrintDocument1.PrintController.IsPreview Then sizes.Add(e.PageBounds.Size)
        ' the ink in the last tenth of an inch of each page the preview drew, which Mono's preview
        ' keeps in the controller that its own wraps
        Dim bottoms As New List(Of Integer)
        Dim bottom As Drawing.Printing.PrintEventHandler =
            Sub(s, e)
                Dim c = f.PrintDocument1.PrintController
                If Not c.IsPreview Then Return
                Dim preview = c.GetType().GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Select(Function(x) x.GetValue(c)).OfType(Of Drawing.Printing.PreviewPrintController).First()
                For Each p In preview.GetPreviewPageInfo()
                    Dim b = CType(p.Image, Drawing.Bitmap)
                    bottoms.Add(Aggregate y In Enumerable.Range(b.Height * 99 \ 100, b.Height \ 100), x In Enumerable.Range(0, b.Width) Where b.GetPixel(x, y).GetBrightness() < 0.9 Into Count())
                Next
            End Sub
        AddHandler f.PrintDocument1.PrintPage, size
        AddHandler f.PrintDocument1.EndPrint, bottom
        Dim pdf = PrintToPdf(Sub() f.btn_cash.PerformClick(), "2-2")
        RemoveHandler f.PrintDocument1.PrintPage, size
        RemoveHandler f.PrintDocument1.EndPrint, bottom
        ' the preview drew landscape pages, at least two of them, and none runs off its bottom
        Assert.True(sizes.Count >= 2)
        Assert.All(sizes, Sub(s) Assert.True(s.Width > s.Height))
        Assert.Equal(sizes.Count, bottoms.Count)
        Assert.All(bottoms, Sub(n) Assert.Equal(0, n))
        ' the PDF holds the one page asked for, on a landscape A4 page
        Assert.Contains("/Count 1", pdf)
        Assert.Contains("/MediaBox [0 0 841 594]", pdf)
        ' the whole book and the whole day book: every page landscape, its image upright on it
        pdf = PrintToPdf(Sub() f.btn_cash.PerformClick(), "all")
        Assert.Contains("/Count 2", pdf)
        Assert.Equal(2, UprightImages(pdf))
        f.Button7.PerformClick()
        f.dt_from.Value = #4/10/2025#
        f.dt_to.Value = #4/11/2025#
        pdf = PrintToPdf(Sub() f.btn_cash.PerformClick(), "all")
        Assert.Contains("/Count 2", pdf)
        Assert.Equal(2, Text.RegularExpressions.Regex.Matches(pdf, "/MediaBox \[0 0 841 594\]").Count)
        Assert.Equal(2, UprightImages(pdf))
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
