' Click handlers on the report form choose a report. Most of them set the shared Report name and
' the lbldb caption and show cash_book_panel, while the sub-journal and stock-register buttons
' fetch rows into out and open the print preview. Before previewing, these handlers reset the
' paging state (rowCount, pageCount, lastRow) that the page-printing code reads.
' Print_Stock_consol draws one page of the consolidated stock table from out, starting at
' rowCount. When a page fills, it saves the next row index and sets HasMorePages to request
' another page, and it adds to Grand_tot across pages for the closing total.
Imports System.Drawing.Printing
Partial Public Class report_daybooks
    Inherits System.Windows.Forms.Form

#Region "DAY BOOK"
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Report = "GD_sub_journal"
        ' Both print buffers are cleared so rows from an earlier run do not appear in this report.
        Orpt1.Gd_print_array.Rows.Clear()
        out1.Rows.Clear()

        Dim rpt As New class_report
        cashob = FormatNumber(cashob, 2)
        bankob = FormatNumber(bankob, 2)
        ' The sub-journal rows are fetched for the group chosen in cmb_gd.
        out = rpt.GDSubJournal(cmb_gd.SelectedValue)
        rowCount = 0
        d = "2000-01-01"
        Dim pd As New Drawing.Printing.PrintDocument
        Dim pp As New PaperSize
        ' The running totals ct1, ct2, bt1 and bt2 start at a formatted zero ("0.00") before any
        ' page is printed.
        ct1 = FormatNumber(0, 2)
        ct2 = FormatNumber(0, 2)
        bt1 = FormatNumber(0, 2)
        bt2 = FormatNumber(0, 2)
        ' This report prints on A4 in landscape with no top margin.
        PrintDocument1.DefaultPageSettings.PaperSize = prnt.PapperSizeSetting(PrintDocument1, "A4")
        PrintPreviewDialog1.Document = PrintDocument1
        With PrintDocument1
            .DefaultPageSettings.Margins.Top = 0
            .DefaultPageSettings.Landscape = True
        End With
        pageCount = 1
        ' lastRow is the index of the final row; 25 rows give 24, and an empty table gives -1, so
        ' a row loop from 0 finds nothing to print.
        lastRow = out.Rows.Count - 1
        ' The preview renders its pages from PrintDocument1 using the paging state set above.
        PrintPreviewDialog1.ShowDialog()

    End Sub
#End Region
#Region "    SALES BOOK"
    Private Sub btn_sales_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_sales.Click

        panelClose()
        Report = "Salesbook"
        lbldb.Text = "SALES BOOK"
        panelShow(cash_book_panel)
    End Sub
#End Region
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        panelClose()
        Report = "StockReg"
        lbldb.Text = "STOCK REGISTER"
        Dim rpt As New class_report
        ' The stock register also fills cmb_pnl with items (value item_id, text item_name) and
        ' shows the date-range panel as well.
        CreateCombo(rpt.GetStockItemsForRprt(), cmb_pnl, "item_id", "item_name", "0")
        panelShow(cash_book_panel)
        panelShow(cmb_dt_panel)
    End Sub
    Private Sub btn_show_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_show.Click

        ' Only StockReg loads data here; any other Report value opens the preview with whatever
        ' out and the paging fields already hold.
        If Report = "StockReg" Then
            Dim rpt As New class_report
            ' The opening stock of the chosen item as of the from-date is kept in oBalancce.
            oBalancce = rpt.GetOpeingStock(cmb_pnl.SelectedValue, pnl_dt_from.Value)

            ' Both dates are passed as yyyy-MM-dd text.
            out = rpt.RptwiseStockTrans(cmb_pnl.SelectedValue, Format(pnl_dt_from.Value, "yyyy-MM-dd"), Format(pnl_dt_to.Value, "yyyy-MM-dd"))

            rowCount = 0
            d = "2000-01-01"
            Dim pd As New Drawing.Printing.PrintDocument
            Dim pp As New PaperSize
            PrintDocument1.DefaultPageSettings.PaperSize = prnt.PapperSizeSetting(PrintDocument1, "A4")
            PrintPreviewDialog1.Document = PrintDocument1
            With PrintDocument1
                .DefaultPageSettings.Margins.Top = 0
                ' The stock register prints in portrait, unlike the landscape sub-journal.
                .DefaultPageSettings.Landscape = False
            End With
            pageCount = 1
            lastRow = out.Rows.Count - 1
        End If
        PrintPreviewDialog1.ShowDialog()
    End Sub
#Region "    CHEQUES ISSUE"
    Private Sub btn_cheque_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cheque.Click
        panelClose()
        Report = "ChequesIssue"
        lbldb.Text = "Cheques Issue"
        panelShow(cash_book_panel)
    End Sub
#End Region
#Region "   GENERAL JOURNAL"
    '*******************GENERAL JOURNAL(Manual Voucher)*********************
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        panelClose()
        Report = "GeneralJournal"
        lbldb.Text = "GENERAL JOURNAL"
        panelShow(cash_book_panel)
    End Sub
#End Region
#Region "    PERCHASE BOOK"
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        panelClose()
        Report = "Purchasebook"
        lbldb.Text = "PURCHASES BOOK"
        panelShow(cash_book_panel)
    End Sub
#End Region
#Region "DAY BOOK"
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click

        panelClose()
        Report = "Daybook"
        lbldb.Text = "DAY BOOK"
        panelShow(cash_book_panel)
    End Sub
#End Region
#Region "STOCK_CONSOLIDATED"
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        panelClose()
        Report = "Stock_consol"
        lbldb.Text = "Consolidated Stock Register"
        panelShow(cash_book_panel)
    End Sub
    ''' <summary>
    ''' e has no declared type, so e.Graphics and e.HasMorePages are resolved at run time; the
    ''' caller must pass an object that has both, such as page-print event arguments.
    ''' </summary>
    Private Sub Print_Stock_consol(ByVal e)
        Dim fontName As String = "AnjaliOldlipi"
        Dim cls As New class_entity

        Using g As Graphics = e.Graphics
            ' The page number is printed at the top right of every page.
            prnt.WriteString(g, 550, 20, 100, 30, fontName, 10, "r", "Center", pageCount, "black")
            Dim vpos As Integer = 30
            Dim hpos As Integer = 50
            Dim i As Integer = 1

            prnt.Heading(g, 10, vpos, 1050, 30, 15, "Black", "")
            vpos = vpos + 30
            ' The title takes its date range from dt_from and dt_to, not from the panel date
            ' pickers.
            prnt.WriteString(g, hpos + 10, vpos + 5, 700, 30, fontName, 12, "b", "center", " Consolidated- Stock Register-" + cmb_pnl.Text + "   - " + Microsoft.VisualBasic.Format(dt_from.Value, "dd-MM-yyyy") + " TO " + Microsoft.VisualBasic.Format(dt_to.Value, "dd-MM-yyyy"), "black")

            vpos = vpos + 30
            prnt.Drline(g, hpos, vpos, 1120, vpos)
            vpos = vpos + 10

            ' These vertical lines form the column grid, offset from hpos: SL 0-50, Item 50-350,
            ' Rate 350-400, then 70-wide quantity columns up to 820, Def/Exp 820-900, Balance
            ' 900-970 and Value 970-1070.
            prnt.Drline(g, hpos, vpos - 10, hpos, vpos + 50)
            prnt.Drline(g, hpos + 50, vpos - 10, hpos + 50, vpos + 50)
            prnt.Drline(g, hpos + 350, vpos - 10, hpos + 350, vpos + 50)

            prnt.Drline(g, hpos + 400, vpos - 10, hpos + 400, vpos + 50)
            prnt.Drline(g, hpos + 470, vpos - 10, hpos + 470, vpos + 50)
            prnt.Drline(g, hpos + 540, vpos - 10, hpos + 540, vpos + 50)
            prnt.Drline(g, hpos + 610, vpos - 10, hpos + 610, vpos + 50)
            prnt.Drline(g, hpos + 680, vpos - 10, hpos + 680, vpos + 50)
            prnt.Drline(g, hpos + 750, vpos - 10, hpos + 750, vpos + 50)
            prnt.Drline(g, hpos + 820, vpos - 10, hpos + 820, vpos + 50)

            prnt.Drline(g, hpos + 900, vpos - 10, hpos + 900, vpos + 50)
            prnt.Drline(g, hpos + 970, vpos - 10, hpos + 970, vpos + 50)
            prnt.Drline(g, hpos + 1070, vpos - 10, hpos + 1070, vpos + 50)

            prnt.WriteString(g, hpos, vpos, 50, 30, fontName, 10, "b", "center", "SL", "black")
            prnt.WriteString(g, hpos + 50, vpos, 300, 50, fontName, 10, "b", "center", "Item", "black")

            prnt.WriteString(g, hpos + 350, vpos, 50, 50, fontName, 10, "b", "center", "Rate", "black")
            prnt.WriteString(g, hpos + 400, vpos, 70, 30, fontName, 10, "b", "center", "Opening", "black")

            prnt.WriteString(g, hpos + 470, vpos, 70, 50, fontName, 10, "b", "center", "Purchase", "black")

            prnt.WriteString(g, hpos + 540, vpos, 70, 30, fontName, 10, "b", "center", "P Return", "black")

            prnt.WriteString(g, hpos + 610, vpos, 70, 30, fontName, 10, "b", "center", "Sales", "black")
            prnt.WriteString(g, hpos + 680, vpos, 70, 30, fontName, 10, "b", "center", "S Return", "black")

            prnt.WriteString(g, hpos + 750, vpos, 70, 30, fontName, 10, "b", "center", "Excess", "black")
            prnt.WriteString(g, hpos + 820, vpos, 70, 30, fontName, 10, "b", "center", "Def:/ Exp:", "black")

            prnt.WriteString(g, hpos + 900, vpos, 70, 30, fontName, 10, "b", "center", "Balance", "black")
            prnt.WriteString(g, hpos + 970, vpos, 70, 30, fontName, 10, "b", "center", "Value", "black")


            vpos = vpos + 20
            ' Each page resumes at rowCount, so the pages together cover rows 0 to lastRow once
            ' each.
            For item = rowCount To lastRow


                prnt.Drline(g, hpos, vpos - 10, hpos, vpos + 20)
                prnt.Drline(g, hpos + 50, vpos - 10, hpos + 50, vpos + 20)
                prnt.Drline(g, hpos + 350, vpos - 20, hpos + 350, vpos + 20)
                prnt.Drline(g, hpos + 400, vpos - 20, hpos + 400, vpos + 20)

                prnt.Drline(g, hpos + 470, vpos - 20, hpos + 470, vpos + 20)
                prnt.Drline(g, hpos + 540, vpos - 20, hpos + 540, vpos + 20)
                prnt.Drline(g, hpos + 610, vpos - 20, hpos + 610, vpos + 20)
                prnt.Drline(g, hpos + 680, vpos - 20, hpos + 680, vpos + 20)

                prnt.Drline(g, hpos + 750, vpos - 20, hpos + 750, vpos + 20)
                prnt.Drline(g, hpos + 820, vpos - 20, hpos + 820, vpos + 20)
                prnt.Drline(g, hpos + 900, vpos - 20, hpos + 900, vpos + 20)

                prnt.Drline(g, hpos + 970, vpos - 20, hpos + 970, vpos + 20)
                prnt.Drline(g, hpos + 1070, vpos - 20, hpos + 1070, vpos + 20)
                prnt.WriteString(g, hpos, vpos, 50, 30, fontName, 8, "r", "left", item + 1, "black")
                prnt.WriteString(g, hpos + 50, vpos, 300, 30, fontName, 8, "r", "left", out(item)("item_name"), "black")

                prnt.WriteString(g, hpos + 350, vpos, 50, 30, fontName, 8, "r", "right", out(item)("rate"), "black")

                ' A zero quantity is left blank rather than printed as 0.
                If out(item)("opening") <> 0 Then prnt.WriteString(g, hpos + 400, vpos, 70, 30, fontName, 8, "r", "right", out(item)("opening"), "black")
                If out(item)("purchase") <> 0 Then prnt.WriteString(g, hpos + 470, vpos, 70, 30, fontName, 8, "r", "right", out(item)("purchase"), "black")
                If out(item)("p_return") <> 0 Then prnt.WriteString(g, hpos + 540, vpos, 70, 50, fontName, 8, "r", "right", out(item)("p_return"), "black")

                If out(item)("sales") <> 0 Then prnt.WriteString(g, hpos + 610, vpos, 70, 30, fontName, 8, "r", "right", out(item)("sales"), "black")
                If out(item)("s_return") <> 0 Then
                    prnt.WriteString(g, hpos + 680, vpos, 70, 30, fontName, 8, "r", "right", out(item)("s_return"), "black")
                End If
                If out(item)("excess") <> 0 Then prnt.WriteString(g, hpos + 750, vpos, 70, 50, fontName, 8, "r", "right", out(item)("excess"), "black")

                ' Deficit and expired are shown together as one sum in the Def/Exp column.
                If out(item)("deficit") <> 0 Or out(item)("expired") <> 0 Then prnt.WriteString(g, hpos + 820, vpos, 70, 30, fontName, 8, "r", "right", out(item)("deficit") + out(item)("expired"), "black")

                ' The balance is inflows minus outflows. For example, opening 10, purchase 5,
                ' s_return 1 and excess 0, less sales 6, p_return 0, deficit 1 and expired 0,
                ' gives 9; at a rate of 2.50 the value is 22.50.
                Dim d = (out(item)("opening") + out(item)("purchase") + out(item)("s_return") + out(item)("excess")) - (out(item)("sales") + out(item)("p_return") + out(item)("deficit") + out(item)("expired"))
                prnt.WriteString(g, hpos + 900, vpos, 70, 30, fontName, 8, "r", "right", d, "black")
                prnt.WriteString(g, hpos + 970, vpos, 100, 30, fontName, 8, "r", "right", FormatNumber((d * out(item)("rate")), 2), "black")
                prnt.Drline(g, hpos, vpos - 5, 1120, vpos - 5)
                vpos = vpos + 20
                i = i + 1

                ' Grand_tot keeps growing across pages and is cleared only after the final total
                ' is printed.
                Grand_tot += d * out(item)("rate")

                ' i is set back to 1 on every call and rises once per row, so each page holds 30
                ' rows: after the 30th row i reaches 31.
                If i > 30 Then
                    e.HasMorePages = True
                    i = 0
                    ' For example, the first page prints rows 0-29 and sets rowCount to 30 for the
                    ' next page. If exactly 30 rows remain, the next page prints only the header
                    ' and the total.
                    rowCount = item + 1
                    ' The next page prints the next number.
                    pageCount += 1
                    ' A closing rule is drawn under the last row before this page ends.
                    prnt.Drline(g, hpos, vpos, 1120, vpos)
                    Exit Sub
                End If
            Next
            ' The TOTAL line is reached only on the page where the loop runs to lastRow without
            ' breaking.
            prnt.Drline(g, hpos, vpos, 1120, vpos)
            vpos = vpos + 20
            prnt.WriteString(g, hpos + 400, vpos, 70, 30, fontName, 10, "r", "right", "TOTAL", "black")
            prnt.WriteString(g, hpos + 970, vpos, 100, 30, fontName, 8, "r", "right", FormatNumber(Grand_tot, 2), "black")
            vpos = vpos + 20
            prnt.Drline(g, hpos, vpos, 1120, vpos)
            Grand_tot = 0
        End Using
    End Sub
#End Region
End Class
