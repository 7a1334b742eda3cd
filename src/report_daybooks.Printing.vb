Partial Public Class report_daybooks
    Inherits System.Windows.Forms.Form

    Private Sub btn_cash_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_cash.Click
        ' Each branch loads the book's rows into out. It then resets the paging state (rowCount,
        ' pageCount, lastRow) and the totals, so a second preview does not carry on from the last
        ' one.
        If Report = "Cashbook" Then
            Dim obj As New class_report
            Dim ObjTrans As New class_trans

            cashob = ObjTrans.GetAccBalance_New(10001001, "0", "0", dt_from.Value, "ob")
            ' FormatNumber returns a string, which is converted back into the Double. This rounds
            ' the balance to two decimals, so 1234.567 becomes 1234.57.
            cashob = FormatNumber(cashob, 2)
            bankob = ObjTrans.GetAccBalance_New(10002001, "0", "0", dt_from.Value, "ob")
            bankob = FormatNumber(bankob, 2)

            out = obj.cashBookReportNew(dt_from.Value, dt_to.Value)
            rowCount = 0
            d = #01/01/2000#

            Dim pd As New Printing.PrintDocument
            Dim PaperSize As New Printing.PaperSize
            ct1 = FormatNumber(0, 2)
            ct2 = FormatNumber(0, 2)
            bt1 = FormatNumber(0, 2)
            bt2 = FormatNumber(0, 2)

            PrintDocument1.DefaultPageSettings.PaperSize = prnt.PapperSizeSetting(PrintDocument1, "A4")
            PrintPreviewDialog1.Document = PrintDocument1
            With PrintDocument1
                .DefaultPageSettings.Margins.Top = 0
                .DefaultPageSettings.Landscape = True
            End With
            pageCount = 1
            ' If the query returns no rows, lastRow is -1. This branch has no empty-table check,
            ' so the preview still opens.
            lastRow = out.Rows.Count - 1
        ElseIf Report = "Daybook" Then
            Dim obj As New class_report
            Dim ObjTrans As New class_trans
            cashob = ObjTrans.GetAccBalance_New(10001001, "0", "0", dt_from.Value, "ob")
            cashob = FormatNumber(cashob, 2)
            bankob = 0
            out = obj.GetDaybookForAudit(dt_from.Value, dt_to.Value)
            rowCount = 0
            d = #01/01/2000#

            Dim pd As New Printing.PrintDocument
            Dim PaperSize As New Printing.PaperSize
            ct1 = FormatNumber(0, 2)
            ct2 = FormatNumber(0, 2)
            bt1 = FormatNumber(0, 2)
            bt2 = FormatNumber(0, 2)

            PrintDocument1.DefaultPageSettings.PaperSize = prnt.PapperSizeSetting(PrintDocument1, "A4")
            PrintPreviewDialog1.Document = PrintDocument1
            With PrintDocument1
                .DefaultPageSettings.Margins.Top = 0
                .DefaultPageSettings.Landscape = True
            End With
            pageCount = 1
            lastRow = out.Rows.Count - 1
        ElseIf Report = "Salesbook" Then
            Dim obj As New class_report
            out = obj.SalesJournal(Format(dt_from.Value, "yyyy-MM-dd"), Format(dt_to.Value, "yyyy-MM-dd"))
            ' An empty result stops here, before the preview opens.
            If out.Rows.Count = 0 Then
                MsgBox("No Data...")
                Exit Sub
            End If
            rowCount = 0
            d = #01/01/2000#

            Dim pd As New Printing.PrintDocument
            Dim PaperSize As New Printing.PaperSize
            PrintDocument1.DefaultPageSettings.PaperSize = prnt.PapperSizeSetting(PrintDocument1, "A4")
            PrintPreviewDialog1.Document = PrintDocument1
            With PrintDocument1
                .DefaultPageSettings.Margins.Top = 0
                .DefaultPageSettings.Landscape = True
            End With
            pageCount = 1
            lastRow = out.Rows.Count - 1
        ElseIf Report = "ChequesIssue" Then
            Dim obj As New class_report
            ' bankob is only rounded here, not fetched. It keeps the value from the last Cashbook
            ' or Daybook run, or 0 if neither has run yet.
            bankob = FormatNumber(bankob, 2)
            out = obj.ChequeIssues(Format(dt_from.Value, "yyyy-MM-dd"), Format(dt_to.Value, "yyyy-MM-dd"))
            If out.Rows.Count = 0 Then
                MsgBox("No Data...")
                Exit Sub
            End If
            rowCount = 0
            d = #01/01/2000#

            Dim pd As New Printing.PrintDocument
            Dim PaperSize As New Printing.PaperSize

            PrintDocument1.DefaultPageSettings.PaperSize = prnt.PapperSizeSetting(PrintDocument1, "A4")
            PrintPreviewDialog1.Document = PrintDocument1
            With PrintDocument1
                .DefaultPageSettings.Margins.Top = 0
                .DefaultPageSettings.Landscape = True
            End With
            pageCount = 1
            lastRow = out.Rows.Count - 1
        ElseIf Report = "GeneralJournal" Then
            Dim ObjRpt As New class_report
            out = ObjRpt.GetGeneralJournal(Format(dt_from.Value, "yyyy-MM-dd"), Format(dt_to.Value, "yyyy-MM-dd"))
            If out.Rows.Count = 0 Then
                MsgBox("No Data...")
                Exit Sub
            End If
            rowCount = 0
            d = #01/01/2000#

            Dim pd As New Printing.PrintDocument
            Dim PaperSize As New Printing.PaperSize
            PrintDocument1.DefaultPageSettings.PaperSize = prnt.PapperSizeSetting(PrintDocument1, "A4")
            PrintPreviewDialog1.Document = PrintDocument1
            With PrintDocument1
                .DefaultPageSettings.Margins.Top = 0
                ' The general journal is the only book printed in portrait. All the others are
                ' landscape.
                .DefaultPageSettings.Landscape = False
            End With
            pageCount = 1
            lastRow = out.Rows.Count - 1

        ElseIf Report = "Purchasebook" Then
            Dim ObjRpt As New class_report
            out = ObjRpt.PurchaseDayBook(Format(dt_from.Value, "yyyy-MM-dd"), Format(dt_to.Value, "yyyy-MM-dd"))
            If out.Rows.Count = 0 Then
                MsgBox("No Data...")
                Exit Sub
            End If
            rowCount = 0
            d = #01/01/2000#

            Dim pd As New Printing.PrintDocument
            Dim PaperSize As New Printing.PaperSize
            PrintDocument1.DefaultPageSettings.PaperSize = prnt.PapperSizeSetting(PrintDocument1, "A4")
            PrintPreviewDialog1.Document = PrintDocument1
            With PrintDocument1
                .DefaultPageSettings.Margins.Top = 0
                .DefaultPageSettings.Landscape = True
            End With
            pageCount = 1
            lastRow = out.Rows.Count - 1
        ElseIf Report = "Stock_consol" Then
            Dim obj As New class_report
            Dim ObjTrans As New class_trans



            out = obj.GetConsolidatedStockTrans(dt_from.Value, dt_to.Value)
            rowCount = 0
            d = #01/01/2000#

            Dim pd As New Printing.PrintDocument
            Dim PaperSize As New Printing.PaperSize
            ct1 = FormatNumber(0, 2)
            ct2 = FormatNumber(0, 2)
            bt1 = FormatNumber(0, 2)
            bt2 = FormatNumber(0, 2)

            PrintDocument1.DefaultPageSettings.PaperSize = prnt.PapperSizeSetting(PrintDocument1, "A4")
            PrintPreviewDialog1.Document = PrintDocument1
            With PrintDocument1
                .DefaultPageSettings.Margins.Top = 0
                .DefaultPageSettings.Landscape = True
            End With
            pageCount = 1
            lastRow = out.Rows.Count - 1
        End If

        ' This runs even when Report matches no branch. In that case no state is reset and the
        ' preview shows whatever PrintDocument1 was last set up for.
        ' Mono draws a landscape page on its paper as it stands, not turned, and its printer turns
        ' every page after the first once more, so there the paper itself is turned.
        Dim page = PrintDocument1.DefaultPageSettings
        If page.Landscape AndAlso System.Type.GetType("Mono.Runtime") IsNot Nothing Then
            page.PaperSize = New Printing.PaperSize(page.PaperSize.PaperName, page.PaperSize.Height, page.PaperSize.Width)
            page.Landscape = False
        End If
        PrintPreviewDialog1.ShowDialog()
    End Sub

    Private Sub report_daybooks_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim newb As New ToolStripButton
        ' Replaces the preview's stock print button with one that runs PrintPreview_PrintClick, so
        ' printing goes through a page-range dialog instead of printing straight away. It assumes
        ' Controls(1) is the preview's ToolStrip and that item 0 and image 0 are its print button.
        ' Mono's preview has a ToolBar first instead, whose print button (tag 0) only writes "do
        ' print here": its tag is taken off, so that the button runs PrintPreview_PrintClick.
        If TypeOf PrintPreviewDialog1.Controls(0) Is ToolBar Then
            Dim bar = CType(PrintPreviewDialog1.Controls(0), ToolBar)
            bar.Buttons(0).Tag = Nothing
            AddHandler bar.ButtonClick, Sub(s, ev) If ev.Button Is bar.Buttons(0) Then PrintPreview_PrintClick(s, ev)
        End If
        If TypeOf PrintPreviewDialog1.Controls(1) Is ToolStrip Then
        newb.Image = CType(PrintPreviewDialog1.Controls(1), ToolStrip).ImageList.Images(0)
        newb.ToolTipText = "Print"
        newb.DisplayStyle = ToolStripItemDisplayStyle.Image
        AddHandler newb.Click, AddressOf PrintPreview_PrintClick

        CType(PrintPreviewDialog1.Controls(1), ToolStrip).Items.RemoveAt(0)
        CType(PrintPreviewDialog1.Controls(1), ToolStrip).Items.Insert(0, newb)
        End If
        PrintPreviewDialog1.Document = PrintDocument1
        ' With this False, drawing coordinates start at the printable area's top-left corner, not
        ' at the margins.
        PrintDocument1.OriginAtMargins = False
        dt_from.Format = DateTimePickerFormat.Custom
        dt_to.Format = DateTimePickerFormat.Custom
        dt_from.CustomFormat = "dd-MM-yyyy"
        dt_to.CustomFormat = "dd-MM-yyyy"
        pnl_dt_from.Format = DateTimePickerFormat.Custom
        pnl_dt_to.Format = DateTimePickerFormat.Custom
        pnl_dt_from.CustomFormat = "dd-MM-yyyy"
        pnl_dt_to.CustomFormat = "dd-MM-yyyy"

    End Sub

    Private Sub PrintPreview_PrintClick(ByVal sender As Object, ByVal e As EventArgs)

        ' GeneralJournal and Purchasebook have no branch here, so the print button does nothing
        ' for them.
        If Report = "Cashbook" Then
            CashPrint()
        ElseIf Report = "GD_sub_journal" Then
            GDPrint()
        ElseIf Report = "Salesbook" Then
            SalesPrint()
        ElseIf Report = "StockReg" Then
            StockPrint()
        ElseIf Report = "ChequesIssue" Then
            ChequeIssuePrint()
        ElseIf Report = "Daybook" Then
            DBPrint()
        ElseIf Report = "Stock_consol" Then
            ConsolidatedStockPrint()
        End If

    End Sub

    ''' <summary>
    ''' Draws one page of the chosen book. Each page routine keeps its place and totals in fields
    ''' and asks for the next page through e.HasMorePages.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' A page range (toPage > 0) prints pages fromPage to toPage. The others are drawn on a
        ' scratch page, so that the running totals and the book's end come out as in the whole book.
        Do While toPage > 0 AndAlso pageNo + 1 < fromPage AndAlso ScratchPage(e)
        Loop
        If PrintDocument1.PrintController.IsPreview Then
            pageNo += 1
            DrawPage(e)
        Else
            ' The page routines dispose the Graphics they draw on, which Mono's printer keeps for
            ' every page, so a printed page is drawn on a bitmap first.
            Dim more As Boolean
            Using b = PageImage(e, more)
                e.Graphics.DrawImage(b, 0, 0, b.Width \ 2, b.Height \ 2)
            End Using
            e.HasMorePages = more
        End If
        If toPage > 0 AndAlso pageNo >= toPage AndAlso e.HasMorePages Then
            Do While ScratchPage(e)
            Loop
            e.HasMorePages = False
        End If
    End Sub
    ''' <summary>Draws the book's next page on a bitmap that is not printed; False after its last page.</summary>
    Private Function ScratchPage(ByVal e As Printing.PrintPageEventArgs) As Boolean
        Dim more As Boolean
        PageImage(e, more).Dispose()
        Return more
    End Function
    ''' <summary>
    ''' The book's next page on a bitmap of twice the page's size in 1/100 inch; more tells if
    ''' another page follows.
    ''' </summary>
    Private Function PageImage(ByVal e As Printing.PrintPageEventArgs, ByRef more As Boolean) As Bitmap
        pageNo += 1
        Dim page = e.PageBounds
        Dim b As New Bitmap(page.Width * 2, page.Height * 2)
        Dim g = Graphics.FromImage(b)
        g.ScaleTransform(2, 2)
        Dim s As New Printing.PrintPageEventArgs(g, e.MarginBounds, page, e.PageSettings)
        DrawPage(s)
        g.Dispose()
        more = s.HasMorePages
        Return b
    End Function
    Private Sub DrawPage(ByVal e As Printing.PrintPageEventArgs)
        Select Case Report
            Case "Cashbook" : Print_casbook_new(e)
            Case "Daybook" : Print_daybook_new(e)
            Case "Salesbook" : Print_sales_Journal(e)
            Case "Purchasebook" : Print_purchase_Journal(e)
            Case "Stock_consol" : Print_Stock_consol(e)
            Case "GD_sub_journal" : Print_GD_Sub_Journal(e)
            Case Else : PrintRows(e)
        End Select
    End Sub

    ''' <summary>
    ''' The plainest page, for the books with no page routine of their own (cheques issued, general
    ''' journal, stock register): the book's name and page, the column names, then the rows from
    ''' rowCount to lastRow.
    ''' </summary>
    Private Sub PrintRows(ByVal e As Printing.PrintPageEventArgs)
        Dim g = e.Graphics
        Dim f As New Font("Arial", 8)
        Dim y = 40
        g.DrawString(lbldb.Text & "   Page " & pageCount, New Font("Arial", 10, FontStyle.Bold), Brushes.Black, 40, y)
        y += 30
        Dim w = (e.PageBounds.Width - 80) \ Math.Max(1, out.Columns.Count)
        For c = 0 To out.Columns.Count - 1
            g.DrawString(out.Columns(c).ColumnName, f, Brushes.Black, 40 + c * w, y)
        Next
        y += 20
        Do While rowCount <= lastRow AndAlso y < e.PageBounds.Height - 40
            For c = 0 To out.Columns.Count - 1
                g.DrawString(out(rowCount)(c).ToString(), f, Brushes.Black, 40 + c * w, y)
            Next
            y += 18
            rowCount += 1
        Loop
        e.HasMorePages = rowCount <= lastRow
        If e.HasMorePages Then pageCount += 1 Else rowCount = 0 : pageCount = 1
    End Sub

    ''' <summary>
    ''' Prints the book as the preview shows it, or the pages asked for. These books keep no page
    ''' map for ChequeIssuePrint's page range, so printing starts again at the first row and
    ''' PrintDocument1_PrintPage leaves out the pages outside the range.
    ''' </summary>
    Private Sub PrintWholeBook()
        PrintDialog1.Document = PrintDocument1
        PrintDialog1.AllowSomePages = True
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            rowCount = 0
            pageCount = 1
            lastRow = out.Rows.Count - 1
            pageNo = 0
            fromPage = PrintDialog1.PrinterSettings.FromPage
            toPage = If(PrintDialog1.PrinterSettings.PrintRange = Printing.PrintRange.SomePages, PrintDialog1.PrinterSettings.ToPage, 0)
            noprint = True
            PrintToPrinter()
            noprint = False
            toPage = 0
        End If
    End Sub
    ''' <summary>
    ''' Prints PrintDocument1 on the printer. Mono's preview leaves its own controller on the
    ''' document (and puts it back while the print dialog is open), with which Print would only
    ''' preview again.
    ''' </summary>
    Private Sub PrintToPrinter()
        Dim preview = PrintDocument1.PrintController
        PrintDocument1.PrintController = New Printing.StandardPrintController
        PrintDocument1.Print()
        PrintDocument1.PrintController = preview
    End Sub
    Private Sub CashPrint()
        PrintWholeBook()
    End Sub
    Private Sub DBPrint()
        PrintWholeBook()
    End Sub
    Private Sub SalesPrint()
        PrintWholeBook()
    End Sub
    Private Sub StockPrint()
        PrintWholeBook()
    End Sub
    Private Sub ConsolidatedStockPrint()
        PrintWholeBook()
    End Sub
    ''' <summary>The GD journal keeps the page map (Gd_print_array) that ChequeIssuePrint reads.</summary>
    Private Sub GDPrint()
        ChequeIssuePrint()
    End Sub

    ''' <summary>
    ''' noprint is True only while Print() runs. It is False whenever the preview renders pages.
    ''' </summary>
    Private Sub ChequeIssuePrint()
        Try
            Dim ObjTrans As New class_trans
            PrintDialog1.Document = PrintDocument1
            PrintDialog1.AllowSomePages = True

            If PrintDialog1.ShowDialog() = DialogResult.OK Then
                ' Gd_print_array is read as a table of pageno and row_end values. It is used to
                ' turn the chosen page range back into rows.
                out1 = Orpt1.Gd_print_array
                For k As Integer = 0 To out1.Rows.Count - 1
                    ' A page number with no matching pageno row leaves pageCount and lastRow at
                    ' their earlier values.
                    If out1(k).Item("pageno") = PrintDialog1.PrinterSettings.FromPage Then
                        pageCount = PrintDialog1.PrinterSettings.FromPage
                    End If
                    If out1(k).Item("pageno") = PrintDialog1.PrinterSettings.ToPage Then
                        ' If the last chosen page has row_end 75, printing stops after row index
                        ' 74.
                        lastRow = out1(k).Item("row_end") - 1
                    End If
                Next

                ' FromPage and ToPage are 0 when the user prints all pages. In that case printing
                ' starts at row 0 and runs to the last row of out.
                If PrintDialog1.PrinterSettings.FromPage = 0 Then
                    rowCount = 0
                End If

                If PrintDialog1.PrinterSettings.ToPage = 0 Then
                    lastRow = out.Rows.Count - 1
                End If

                noprint = True
                PrintDialog1.Document = PrintDocument1
                PrintToPrinter()
                noprint = False
            End If

        Catch ex As Exception
            noprint = False
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
