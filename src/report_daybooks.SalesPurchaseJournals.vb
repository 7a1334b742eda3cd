' Prints two paged day-book reports, sales and purchases, for the dates picked in dt_from and
' dt_to, drawing each one as a ruled table through prnt's text and line calls. Each print method
' draws one page per call: the page number, heading and column titles, then rows of out from
' rowCount to lastRow. The date and party columns are printed only on the first row of each
' transaction, which is tracked in transid, and a rule closes each transaction. After 23 rows a
' method stores the next start row and its totals, sets HasMorepages and returns, so the next call
' carries on from there. On the last row it prints the grand total and footer, then clears the
' shared counters.
Partial Public Class report_daybooks
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' e is late-bound; the method uses its Graphics and HasMorepages members as a print-page
    ''' argument. The page resumes at rowCount, and ct1, ct2 and transid carry over from the
    ''' previous page.
    ''' </summary>
    Private Sub Print_sales_Journal(ByVal e)
        Dim FheaderFontName As String = "AnjaliOldlipi"
        Dim o As New class_entity

        Using oGraphics As System.Drawing.Graphics = e.Graphics()
            ' The page number goes in a fixed box near the top centre before anything else is laid
            ' out.
            prnt.WriteString(oGraphics, 550, 20, 100, 30, FheaderFontName, 10, "r", "Center", pageCount, "black")
            ' currenty is the running vertical cursor; each block below advances it by a fixed
            ' step instead of measuring text.
            Dim currenty As Integer = 30
            Dim newx As Integer = 50
            Dim rowcnt As Integer = 1
            prnt.Heading(oGraphics, 10, currenty, 700, 30, 15, "Black", "")
            currenty = currenty + 30
            ' The title shows the selected range, for example 01-04-2023 TO 30-04-2023.
            prnt.WriteString(oGraphics, newx + 10, currenty + 5, 700, 30, FheaderFontName, 12, "b", "center", " - Sales Book   - " + Format(dt_from.Value, "dd-MM-yyyy") + " TO " + Format(dt_to.Value, "dd-MM-yyyy"), "black")
            currenty = currenty + 30
            prnt.Drline(oGraphics, newx, currenty, 1150, currenty)
            currenty = currenty + 10
            ' The column separators start 10 above the cursor so they meet the rule just drawn,
            ' and reach 50 below it. Their x offsets (0, 100, 150, 450, 750, 800, 900, 1000, 1100)
            ' must match the titles below and verticallines_2.
            prnt.Drline(oGraphics, newx, currenty - 10, newx, currenty + 50)
            prnt.Drline(oGraphics, newx + 100, currenty - 10, newx + 100, currenty + 50)
            prnt.Drline(oGraphics, newx + 150, currenty - 10, newx + 150, currenty + 50)
            prnt.Drline(oGraphics, newx + 450, currenty - 10, newx + 450, currenty + 50)
            prnt.Drline(oGraphics, newx + 750, currenty - 10, newx + 750, currenty + 50)
            prnt.Drline(oGraphics, newx + 800, currenty - 10, newx + 800, currenty + 50)
            prnt.Drline(oGraphics, newx + 900, currenty - 10, newx + 900, currenty + 50)
            prnt.Drline(oGraphics, newx + 1000, currenty - 10, newx + 1000, currenty + 50)
            prnt.Drline(oGraphics, newx + 1100, currenty - 10, newx + 1100, currenty + 50)
            prnt.WriteString(oGraphics, newx, currenty, 100, 30, FheaderFontName, 10, "b", "center", "Date", "black")
            prnt.WriteString(oGraphics, newx + 100, currenty, 50, 50, FheaderFontName, 10, "b", "center", "Rpt", "black")
            prnt.WriteString(oGraphics, newx + 150, currenty, 300, 30, FheaderFontName, 10, "b", "center", "Name", "black")
            prnt.WriteString(oGraphics, newx + 450, currenty, 300, 50, FheaderFontName, 10, "b", "center", "Item", "black")
            prnt.WriteString(oGraphics, newx + 750, currenty, 50, 30, FheaderFontName, 10, "b", "center", "Qty", "black")
            prnt.WriteString(oGraphics, newx + 800, currenty, 100, 30, FheaderFontName, 10, "b", "center", "Rate", "black")
            prnt.WriteString(oGraphics, newx + 900, currenty, 100, 30, FheaderFontName, 10, "b", "center", "Amount", "black")
            prnt.WriteString(oGraphics, newx + 1000, currenty, 100, 30, FheaderFontName, 10, "b", "center", "Total", "black")
            currenty = currenty + 20
            currenty = currenty + 20
            prnt.Drline(oGraphics, newx, currenty, 1150, currenty)
            currenty = currenty + 20
            ' The loop starts at rowCount rather than 0, so a continued page picks up at the first
            ' row the previous page did not print.
            For i = rowCount To lastRow Step 1
                ' Draws this row's separators 10 above the text, so they join the rule that closed
                ' the previous row.
                verticallines_2(oGraphics, newx, currenty - 10)
                ' A new t_id marks the first item of a transaction, so date, receipt number and
                ' customer are printed once per transaction.
                If transid <> out(i)("t_id") Then
                    prnt.WriteString(oGraphics, newx, currenty, 100, 30, FheaderFontName, 8, "r", "left", out(i)("t_date"), "black")
                    prnt.WriteString(oGraphics, newx + 100, currenty, 50, 30, FheaderFontName, 8, "r", "left", out(i)("receipt_no"), "black")
                    prnt.WriteString(oGraphics, newx + 150, currenty, 300, 30, FheaderFontName, 8, "r", "left", out(i)("customer"), "black")
                    transid = out(i)("t_id")
                End If
                prnt.WriteString(oGraphics, newx + 450, currenty, 300, 50, FheaderFontName, 8, "r", "left", out(i)("item_name"), "black")
                prnt.WriteString(oGraphics, newx + 750, currenty, 50, 30, FheaderFontName, 8, "r", "center", out(i)("qty"), "black")
                prnt.WriteString(oGraphics, newx + 800, currenty, 100, 30, FheaderFontName, 8, "r", "center", out(i)("rate"), "black")
                prnt.WriteString(oGraphics, newx + 900, currenty, 100, 30, FheaderFontName, 8, "r", "right", out(i)("amount"), "black")
                ' ct1 sums the amounts of the current transaction and ct2 sums the whole report.
                ' For example, items of 100 and 50 in one transaction leave ct1 = 150 and add 150
                ' to ct2.
                ct1 += out(i)("amount") : ct2 += out(i)("amount")

                ' The row ahead is checked only when one exists; the i = lastRow case is handled
                ' separately below.
                If i < lastRow Then
                    ' If the next row starts another transaction, this row closes the current one.
                    ' The transaction sum goes in the Total column, a full-width rule is drawn and
                    ' ct1 is reset. Otherwise a shorter rule from the Item column to the Amount
                    ' column separates items of the same transaction.
                    If transid <> out(i + 1)("t_id") Then
                        prnt.WriteString(oGraphics, newx + 1000, currenty, 100, 30, FheaderFontName, 8, "r", "right", ct1, "black")
                        currenty = currenty + 5
                        prnt.Drline(oGraphics, newx, currenty + 10, newx + 1100, currenty + 10)
                        ct1 = 0
                    Else
                        currenty = currenty + 5
                        prnt.Drline(oGraphics, newx + 450, currenty + 10, newx + 1000, currenty + 10)
                    End If
                    transid = out(i)("t_id")
                End If
                ' On the final row the last transaction's sum is printed, followed by a TOTAL line
                ' with the grand total ct2.
                If i = lastRow Then
                    prnt.WriteString(oGraphics, newx + 1000, currenty, 100, 30, FheaderFontName, 8, "r", "right", ct1, "black")
                    currenty = currenty + 5
                    prnt.Drline(oGraphics, newx, currenty + 10, newx + 1100, currenty + 10)
                    currenty = currenty + 20
                    prnt.WriteString(oGraphics, newx + 450, currenty, 300, 50, FheaderFontName, 10, "b", "left", "TOTAL", "black")
                    prnt.WriteString(oGraphics, newx + 1000, currenty, 100, 30, FheaderFontName, 10, "b", "right", ct2, "black")
                    ct1 = 0
                    transid = out(i)("t_id")
                End If
                ' Each row takes 25 units in all: 5 before its closing rule and 20 here.
                currenty = currenty + 20

                rowcnt = rowcnt + 1
                ' rowcnt starts at 1 on every call, so this fires after the 23rd row drawn on the
                ' page.
                If rowcnt > 23 Then
                    e.HasMorepages = True
                    prnt.Drline(oGraphics, newx, currenty - 10, newx + 1100, currenty - 10)
                    ' The next call resumes from this point. For example, a page that started at
                    ' row 0 and broke after i = 22 sets rowCount to 23.
                    rowCount = i + 1
                    ' Records the page number, the resume row and the current totals in
                    ' Orpt1.pgn_arr before the page counter moves on.
                    Orpt1.pgn_arr.Rows.Add(pageCount, rowCount, d, ct1, ct2, bt1, bt2)
                    pageCount += 1
                    rowcnt = 0
                    Exit Sub
                End If
            Next
            ' Only reached once all rows up to lastRow are printed. The outer borders are extended
            ' down to the final rule.
            Endline1(oGraphics, newx, currenty - 20)
            prnt.Drline(oGraphics, newx, currenty, 1150, currenty)
            currenty = currenty + 10
            prnt.Footer(oGraphics, newx, currenty)
            ' Clears every shared total, cursor and page counter, so a later print job starts from
            ' the first row with zero totals.
            ct1 = 0 : ct2 = 0 : bt1 = 0 : bt2 = 0
            crtot = 0 : brtot = 0
            cptot = 0 : bptot = 0
            rowcnt = 0 : rowCount = 0 : lastRow = 0
            pageCount = 0
        End Using
    End Sub


    ''' <summary>
    ''' Works the same way as the sales journal, but with purchase columns (invoice, invoice date,
    ''' supplier, batch). Only one Amount column is printed, with no separate per-transaction Total.
    ''' </summary>
    Private Sub Print_purchase_Journal(ByVal e)
        Dim FheaderFontName As String = "AnjaliOldlipi"
        Dim o As New class_entity

        Using oGraphics As System.Drawing.Graphics = e.Graphics()
            prnt.WriteString(oGraphics, 550, 20, 100, 30, FheaderFontName, 10, "r", "Center", pageCount, "black")
            Dim currenty As Integer = 30
            Dim newx As Integer = 50
            Dim rowcnt As Integer = 1
            prnt.Heading(oGraphics, 10, currenty, 700, 30, 15, "Black", "")
            currenty = currenty + 30
            prnt.WriteString(oGraphics, newx + 10, currenty + 5, 700, 30, FheaderFontName, 12, "b", "center", " - Purchase Book   - " + Format(dt_from.Value, "dd-MM-yyyy") + " TO " + Format(dt_to.Value, "dd-MM-yyyy"), "black")
            currenty = currenty + 30
            prnt.Drline(oGraphics, newx, currenty, 1150, currenty)
            currenty = currenty + 10
            ' The header separators reach 40 below the cursor. Their offsets (0, 100, 180, 260,
            ' 490, 590, 890, 940, 1000, 1100) match the titles and the per-row separators inside
            ' the loop.
            prnt.Drline(oGraphics, newx, currenty - 10, newx, currenty + 40)
            prnt.Drline(oGraphics, newx + 100, currenty - 10, newx + 100, currenty + 40)
            prnt.Drline(oGraphics, newx + 180, currenty - 10, newx + 180, currenty + 40)
            prnt.Drline(oGraphics, newx + 260, currenty - 10, newx + 260, currenty + 40)
            prnt.Drline(oGraphics, newx + 490, currenty - 10, newx + 490, currenty + 40)
            prnt.Drline(oGraphics, newx + 590, currenty - 10, newx + 590, currenty + 40)
            prnt.Drline(oGraphics, newx + 890, currenty - 10, newx + 890, currenty + 40)
            prnt.Drline(oGraphics, newx + 940, currenty - 10, newx + 940, currenty + 40)
            prnt.Drline(oGraphics, newx + 1000, currenty - 10, newx + 1000, currenty + 40)
            prnt.Drline(oGraphics, newx + 1100, currenty - 10, newx + 1100, currenty + 40)
            prnt.WriteString(oGraphics, newx, currenty, 100, 30, FheaderFontName, 10, "b", "center", "Date", "black")
            prnt.WriteString(oGraphics, newx + 100, currenty, 80, 50, FheaderFontName, 10, "b", "center", "Invoice", "black")
            prnt.WriteString(oGraphics, newx + 180, currenty, 80, 30, FheaderFontName, 10, "b", "center", "In Date", "black")
            prnt.WriteString(oGraphics, newx + 260, currenty, 230, 50, FheaderFontName, 10, "b", "center", "Supplier", "black")
            prnt.WriteString(oGraphics, newx + 490, currenty, 100, 30, FheaderFontName, 10, "b", "center", "Batch", "black")
            prnt.WriteString(oGraphics, newx + 590, currenty, 300, 50, FheaderFontName, 10, "b", "center", "Item", "black")
            prnt.WriteString(oGraphics, newx + 890, currenty, 50, 30, FheaderFontName, 10, "b", "center", "Qty", "black")
            prnt.WriteString(oGraphics, newx + 940, currenty, 60, 30, FheaderFontName, 10, "b", "center", "Rate", "black")
            prnt.WriteString(oGraphics, newx + 1000, currenty, 100, 30, FheaderFontName, 10, "b", "center", "Amount", "black")
            currenty = currenty + 20
            currenty = currenty + 20
            prnt.Drline(oGraphics, newx, currenty, 1150, currenty)
            currenty = currenty + 20
            ' The loop resumes at rowCount the same way as the sales journal.
            For i = rowCount To lastRow Step 1
                ' Each row's separators run from 20 above to 15 below the cursor, joining the
                ' previous row's closing rule.
                prnt.Drline(oGraphics, newx, currenty - 20, newx, currenty + 15)
                prnt.Drline(oGraphics, newx + 100, currenty - 20, newx + 100, currenty + 15)
                prnt.Drline(oGraphics, newx + 180, currenty - 20, newx + 180, currenty + 15)
                prnt.Drline(oGraphics, newx + 260, currenty - 20, newx + 260, currenty + 15)
                prnt.Drline(oGraphics, newx + 490, currenty - 20, newx + 490, currenty + 15)
                prnt.Drline(oGraphics, newx + 590, currenty - 20, newx + 590, currenty + 15)
                prnt.Drline(oGraphics, newx + 890, currenty - 20, newx + 890, currenty + 15)
                prnt.Drline(oGraphics, newx + 940, currenty - 20, newx + 940, currenty + 15)
                prnt.Drline(oGraphics, newx + 1000, currenty - 20, newx + 1000, currenty + 15)
                prnt.Drline(oGraphics, newx + 1100, currenty - 20, newx + 1100, currenty + 15)

                ' The date, invoice number, invoice date and supplier are printed only on a
                ' transaction's first row.
                If transid <> out(i)("t_id") Then
                    prnt.WriteString(oGraphics, newx, currenty, 100, 30, FheaderFontName, 10, "r", "center", out(i)("t_date"), "black")
                    prnt.WriteString(oGraphics, newx + 100, currenty, 180, 50, FheaderFontName, 10, "r", "left", out(i)("invoice_no"), "black")
                    prnt.WriteString(oGraphics, newx + 180, currenty, 80, 30, FheaderFontName, 10, "r", "left", out(i)("invoice_dt"), "black")
                    prnt.WriteString(oGraphics, newx + 260, currenty, 230, 50, FheaderFontName, 10, "r", "left", out(i)("ent_name"), "black")
                    transid = out(i)("t_id")
                End If
                prnt.WriteString(oGraphics, newx + 490, currenty, 100, 30, FheaderFontName, 10, "r", "left", out(i)("batch_no"), "black")
                prnt.WriteString(oGraphics, newx + 590, currenty, 300, 50, FheaderFontName, 10, "r", "left", out(i)("item_name"), "black")
                ' Quantity is shown with no decimal places.
                prnt.WriteString(oGraphics, newx + 890, currenty, 50, 30, FheaderFontName, 10, "r", "center", FormatNumber(out(i)("stock_in"), 0), "black")
                prnt.WriteString(oGraphics, newx + 940, currenty, 60, 30, FheaderFontName, 10, "r", "right", out(i)("rate"), "black")

                ' Unlike the sales journal, an amount is printed and added to ct1 only on a
                ' transaction's last row. For example, three rows sharing one t_id contribute just
                ' the third row's amount.
                If i < lastRow Then
                    If transid <> out(i + 1)("t_id") Then
                        prnt.WriteString(oGraphics, newx + 1000, currenty, 100, 30, FheaderFontName, 10, "r", "right", out(i)("amount"), "black")
                        ct1 += out(i)("amount")
                        currenty = currenty + 5
                        prnt.Drline(oGraphics, newx, currenty + 10, newx + 1100, currenty + 10)
                    Else
                        currenty = currenty + 5
                        ' The shorter rule runs from the Batch column to the Amount column,
                        ' between items of the same transaction.
                        prnt.Drline(oGraphics, newx + 490, currenty + 10, newx + 1000, currenty + 10)
                    End If
                    transid = out(i)("t_id")
                End If

                ' The final row prints its amount, then the TOTAL line using ct1, which has
                ' gathered every closing amount in the report.
                If i = lastRow Then
                    prnt.WriteString(oGraphics, newx + 1000, currenty, 100, 30, FheaderFontName, 10, "r", "right", out(i)("amount"), "black")
                    ct1 += out(i)("amount")
                    currenty = currenty + 5
                    prnt.Drline(oGraphics, newx, currenty + 10, newx + 1100, currenty + 10)
                    currenty = currenty + 20
                    prnt.WriteString(oGraphics, newx + 450, currenty, 300, 50, FheaderFontName, 10, "b", "left", "TOTAL", "black")
                    prnt.WriteString(oGraphics, newx + 1000, currenty, 100, 30, FheaderFontName, 10, "b", "right", ct1, "black")
                    ct1 = 0
                    transid = out(i)("t_id")
                End If
                currenty = currenty + 20

                rowcnt = rowcnt + 1
                ' Page breaking matches the sales journal: 23 rows per call, and the next call
                ' resumes from rowCount.
                If rowcnt > 23 Then
                    e.HasMorepages = True
                    prnt.Drline(oGraphics, newx, currenty - 10, newx + 1100, currenty - 10)
                    rowCount = i + 1
                    Orpt1.pgn_arr.Rows.Add(pageCount, rowCount, d, ct1, ct2, bt1, bt2)
                    pageCount += 1
                    rowcnt = 0
                    Exit Sub
                End If
            Next
            Endline1(oGraphics, newx, currenty - 20)
            prnt.Drline(oGraphics, newx, currenty, 1150, currenty)
            currenty = currenty + 10
            prnt.Footer(oGraphics, newx, currenty)
            ' Clears the shared state so the next job starts fresh.
            ct1 = 0 : ct2 = 0 : bt1 = 0 : bt2 = 0
            crtot = 0 : brtot = 0
            cptot = 0 : bptot = 0
            rowcnt = 0 : rowCount = 0 : lastRow = 0
            pageCount = 0
        End Using
    End Sub


    ''' <summary>
    ''' Draws one sales row's column separators from y-10 to y+20, at the same offsets as the sales
    ''' header. Callers pass currenty-10, so the lines span from 20 above the text to 10 below it.
    ''' </summary>
    Private Sub verticallines_2(ByVal oGraphics As System.Drawing.Graphics, ByVal x As Integer, ByVal y As Integer)
        prnt.Drline(oGraphics, x, y - 10, x, y + 20)
        prnt.Drline(oGraphics, x + 100, y - 10, x + 100, y + 20)
        prnt.Drline(oGraphics, x + 150, y - 10, x + 150, y + 20)
        prnt.Drline(oGraphics, x + 450, y - 10, x + 450, y + 20)
        prnt.Drline(oGraphics, x + 750, y - 10, x + 750, y + 20)
        prnt.Drline(oGraphics, x + 800, y - 10, x + 800, y + 20)
        prnt.Drline(oGraphics, x + 900, y - 10, x + 900, y + 20)
        prnt.Drline(oGraphics, x + 1000, y - 10, x + 1000, y + 20)
        prnt.Drline(oGraphics, x + 1100, y - 10, x + 1100, y + 20)
    End Sub

    ''' <summary>
    ''' Draws only the left and right borders of the table at x and x+1100, for the space between
    ''' the last row and the closing rule.
    ''' </summary>
    Private Sub Endline1(ByVal oGraphics As System.Drawing.Graphics, ByVal x As Integer, ByVal y As Integer)
        prnt.Drline(oGraphics, x, y - 10, x, y + 20)
        prnt.Drline(oGraphics, x + 1100, y - 10, x + 1100, y + 20)
    End Sub
End Class
