' Draws one page of a day-book report onto the print Graphics and is meant to be called once per
' page until it stops setting HasMorePages. Rows come from the class array out, starting at index
' rowCount and running to lastRow. Rows are grouped by the dr account code, and each group ends
' with a subtotal that is posted into the Receipt or Payment Cash and Adjustments columns. When
' the date changes between rows, a Balance c/d block, a totals line and a Balance b/d block carry
' the running cash (ct1/ct2) and adjustment (bt1/bt2) balances forward. Running totals, group keys
' and the resume index live in class fields, so they carry across pages and are cleared only after
' the last row has printed.
Imports VeldeRix.AccessConnection
Partial Public Class report_daybooks
    Inherits System.Windows.Forms.Form

    Private Sub Print_daybook_new(e As Object)
        ' The same font name is passed to every WriteString call on the page.
        Dim font As String = "AnjaliOldlipi"
        Dim ob As New class_entity()
        ob.GetLiveEntities(2)
        Using g As Graphics = e.Graphics
            ' The current pageCount is printed at the top right of every page, including
            ' continuation pages.
            prnt.WriteString(g, 550, 20, 100, 30, font, 10, "r", "Center", pageCount, "black")
            ' xPos is the left edge of the grid, and every column is an offset from it. With xPos
            ' = 50, the right edge xPos + 1080 lands at 1130, the absolute end point used by all
            ' full-width horizontal rules.
            Dim yPos As Integer = 30
            Dim xPos As Integer = 50
            Dim rowNumber As Integer = 1
            prnt.Heading(g, 10, yPos, 700, 30, 15)
            yPos = yPos + 30
            ' The title carries the selected date range from dt_from and dt_to, each formatted as
            ' dd-MM-yyyy.
            prnt.WriteString(g, xPos + 620, yPos + 5, 450, 30, font, 12, "b", "left", " - Day Book " + "  - " + (Format(dt_from.Value, "dd-MM-yyyy")) + " TO " + (Format(dt_to.Value, "dd-MM-yyyy")), "black")
            yPos = yPos + 30
            prnt.Drline(g, xPos, yPos, 1130, yPos)
            yPos = yPos + 10
            ' The column dividers sit at offsets 0, 100, 550, 600, 830 and 1080, giving Date 100
            ' wide, Particulars 450, Vr / Rpt 50, Receipt 230 and Payment 230. The header text
            ' boxes below use the same offsets and widths.
            prnt.Drline(g, xPos, yPos - 10, xPos, yPos + 50)
            prnt.Drline(g, xPos + 100, yPos - 10, xPos + 100, yPos + 50)

            prnt.Drline(g, xPos + 550, yPos - 10, xPos + 550, yPos + 50)
            prnt.Drline(g, xPos + 600, yPos - 10, xPos + 600, yPos + 50)

            prnt.Drline(g, xPos + 830, yPos - 10, xPos + 830, yPos + 50)

            prnt.Drline(g, xPos + 1080, yPos - 10, xPos + 1080, yPos + 50)

            prnt.WriteString(g, xPos, yPos, 100, 30, font, 10, "b", "center", "Date", "black")
            prnt.WriteString(g, xPos + 100, yPos, 450, 30, font, 10, "b", "center", "Particulars", "black")

            prnt.WriteString(g, xPos + 550, yPos, 50, 50, font, 10, "b", "center", "Vr / Rpt", "black")
            prnt.WriteString(g, xPos + 600, yPos, 230, 30, font, 10, "b", "center", "Receipt", "black")
            prnt.WriteString(g, xPos + 830, yPos, 230, 30, font, 10, "b", "center", "Payment", "black")

            ' This rule runs only across the Receipt and Payment columns, from 650 to 1130,
            ' separating them from their Cash and Adjustments sub-headings.
            yPos = yPos + 20
            prnt.Drline(g, xPos + 600, yPos, 1130, yPos)
            yPos = yPos + 10

            ' Receipt and Payment are each split in half, 115 wide: Cash first, then Adjustments.
            ' That gives four amount columns at offsets 600, 715, 830 and 945, which the subtotal
            ' and balance code below writes into.
            prnt.WriteString(g, xPos + 600, yPos, 115, 30, font, 10, "b", "center", "Cash", "black")
            prnt.WriteString(g, xPos + 715, yPos, 115, 30, font, 10, "b", "center", "Adjustments", "black")

            prnt.WriteString(g, xPos + 830, yPos, 115, 30, font, 10, "b", "center", "Cash", "black")
            prnt.WriteString(g, xPos + 945, yPos, 115, 30, font, 10, "b", "center", "Adjustments", "black")

            prnt.Drline(g, xPos + 715, yPos - 10, xPos + 715, yPos + 20)
            prnt.Drline(g, xPos + 945, yPos - 10, xPos + 945, yPos + 20)
            yPos = yPos + 20
            prnt.Drline(g, xPos, yPos, 1130, yPos)
            yPos = yPos + 20

            ' Printing resumes at rowCount, which the page-break code sets to the next unprinted
            ' index. If lastRow is below rowCount, no rows are drawn and only the closing rules
            ' and footer are printed.
            For i = rowCount To lastRow Step 1
                ' Index 0 is reached only on the first page, because rowCount starts at 0 and is
                ' advanced past 0 before any later page.
                If i = 0 Then
                    prnt.WriteString(g, xPos + 100, yPos, 450, 30, font, 10, "r", "left", "Balance b/f", "black")
                    ' The opening cash balance cashob is shown in the Receipt Cash column. Both
                    ' cashob and bankob are then added below to the running receipt totals ct1 and
                    ' bt1.
                    prnt.WriteString(g, xPos + 600, yPos, 115, 30, font, 10, "r", "right", FormatNumber(cashob, 2), "black")
                    verticalLines(g, xPos, yPos + 10)
                    yPos = yPos + 20




                    prnt.WriteString(g, xPos + 100, yPos, 350, 30, font, 10, "b", "left", out(i).Item("acc_name"), "black")
                    rowNumber = rowNumber + 1
                    ' dt1 is seeded with the first row's date so the date-change test further down
                    ' has something to compare against.
                    dt1 = out(0).Item("t_date")
                    ct1 += cashob
                    bt1 += bankob
                End If
                verticalLines(g, xPos, yPos + 10)
                ' The date is printed only on the first row of each transaction, and transid holds
                ' the t_id last seen. A transaction spread over several rows therefore shows its
                ' date once.
                If transid <> out(i).Item("t_id") Then
                    prnt.WriteString(g, xPos, yPos, 100, 30, font, 10, "r", "left", out(i).Item("t_date"), "black")

                    transid = out(i).Item("t_id")
                    ac_code = out(i).Item("dr")
                End If
                ' A change in the dr code starts a new account group. The account name is printed
                ' as a heading, and yPos moves down one line so the row's own detail prints
                ' beneath it.
                If checkCode <> out(i).Item("dr") Then
                    prnt.WriteString(g, xPos + 100, yPos, 350, 30, font, 10, "b", "left", out(i).Item("acc_name"), "black")
                    verticalLines(g, xPos, yPos - 10)
                    rowNumber = rowNumber + 1
                    yPos = yPos + 20
                    checkCode = out(i).Item("dr")
                End If
                ' The entity name is optional and is skipped when the column is DBNull.
                If IsDBNull(out(i).Item("ent_name")) = False Then
                    prnt.WriteString(g, xPos + 100, yPos, 350, 30, font, 10, "r", "left", out(i).Item("ent_name"), "black")
                End If
                ' All four amount kinds print in the same slot at offset 435, the right end of
                ' Particulars. Each amount is also added to two totals: the group subtotal, which
                ' is cleared when the group closes, and the running total for the day. Adjustment
                ' debits go to bt1, adjustment credits to bt2, cash receipts to ct1 and cash
                ' payments to ct2.
                If out(i).Item("dr_amount") > 0 Then
                    prnt.WriteString(g, xPos + 435, yPos, 115, 30, font, 10, "r", "right", FormatNumber(out(i).Item("dr_amount"), 2), "black")
                    bt1 += out(i).Item("dr_amount")
                    adj_sub_dr += out(i).Item("dr_amount")
                End If
                If out(i).Item("cr_amount") > 0 Then
                    prnt.WriteString(g, xPos + 435, yPos, 115, 30, font, 10, "r", "right", FormatNumber(out(i).Item("cr_amount"), 2), "black")
                    bt2 += out(i).Item("cr_amount")
                    adj_sub_cr += out(i).Item("cr_amount")
                End If
                If out(i).Item("Cashreceipt") > 0 Then
                    prnt.WriteString(g, xPos + 435, yPos, 115, 30, font, 10, "r", "right", FormatNumber(out(i).Item("Cashreceipt"), 2), "black")

                    cash_sub_dr += out(i).Item("Cashreceipt")
                    ct1 += out(i).Item("Cashreceipt")


                End If
                If out(i).Item("Cashpayment") > 0 Then
                    prnt.WriteString(g, xPos + 435, yPos, 115, 30, font, 10, "r", "right", FormatNumber(out(i).Item("Cashpayment"), 2), "black")
                    cash_sub_cr += out(i).Item("Cashpayment")
                    ct2 += out(i).Item("Cashpayment")
                End If
                rowNumber = rowNumber + 1


                ' The look-ahead below reads out(i + 1), so it is guarded to run only while a next
                ' row exists. The last row is closed by the i = lastRow blocks instead.
                If i < lastRow Then
                    ' When the next row belongs to another transaction, this row is the
                    ' transaction's last line, so the voucher or receipt number doc_no is printed
                    ' here in the Vr / Rpt column.
                    If transid <> out(i + 1).Item("t_id") Then
                        transid = out(i).Item("t_id")
                        ac_code = out(i).Item("a_code")

                        prnt.WriteString(g, xPos + 550, yPos, 50, 30, font, 10, "r", "center", out(i).Item("doc_no"), "black")

                    End If

                    cptot = 0

                    ' When the next row has a different dr code, the current group closes. Column
                    ' lines are drawn down through the subtotal area, and each non-zero subtotal
                    ' is written under the detail amounts and also posted into its column:
                    ' adjustment debit to Receipt Adjustments (715), adjustment credit to Payment
                    ' Adjustments (945), cash receipt to Receipt Cash (600), and cash payment to
                    ' Payment Cash (830).
                    If checkCode <> out(i + 1).Item("dr") Then
                        prnt.Drline(g, xPos, yPos - 10, xPos, yPos + 50)
                        prnt.Drline(g, xPos + 100, yPos - 10, xPos + 100, yPos + 50)
                        prnt.Drline(g, xPos + 550, yPos - 10, xPos + 550, yPos + 50)
                        prnt.Drline(g, xPos + 600, yPos - 10, xPos + 600, yPos + 50)
                        prnt.Drline(g, xPos + 715, yPos - 10, xPos + 715, yPos + 50)
                        prnt.Drline(g, xPos + 830, yPos - 10, xPos + 830, yPos + 50)
                        prnt.Drline(g, xPos + 945, yPos - 10, xPos + 945, yPos + 50)
                        prnt.Drline(g, xPos + 1080, yPos - 10, xPos + 1080, yPos + 50)
                        yPos = yPos + 15
                        ' The end point 600 is absolute while the start is xPos + 435. With xPos =
                        ' 50 the rule spans 485 to 600, exactly under the 115-wide amount slot at
                        ' offset 435.
                        prnt.Drline(g, xPos + 435, yPos, 600, yPos)
                        yPos = yPos + 5
                        If adj_sub_dr > 0 Then
                            prnt.WriteString(g, xPos + 435, yPos, 115, 30, font, 10, "r", "right", FormatNumber(adj_sub_dr, 2), "black")
                            prnt.WriteString(g, xPos + 715, yPos, 115, 30, font, 10, "r", "right", FormatNumber(adj_sub_dr, 2), "black")

                        End If
                        If adj_sub_cr > 0 Then
                            prnt.WriteString(g, xPos + 435, yPos, 115, 30, font, 10, "r", "right", FormatNumber(adj_sub_cr, 2), "black")
                            prnt.WriteString(g, xPos + 945, yPos, 115, 30, font, 10, "r", "right", FormatNumber(adj_sub_cr, 2), "black")

                        End If
                        If cash_sub_dr > 0 Then
                            prnt.WriteString(g, xPos + 435, yPos, 115, 30, font, 10, "r", "right", FormatNumber(cash_sub_dr, 2), "black")
                            prnt.WriteString(g, xPos + 600, yPos, 115, 30, font, 10, "r", "right", FormatNumber(cash_sub_dr, 2), "black")

                        End If
                        If cash_sub_cr > 0 Then
                            prnt.WriteString(g, xPos + 435, yPos, 115, 30, font, 10, "r", "right", FormatNumber(cash_sub_cr, 2), "black")
                            prnt.WriteString(g, xPos + 830, yPos, 115, 30, font, 10, "r", "right", FormatNumber(cash_sub_cr, 2), "black")

                        End If


                        yPos = yPos + 15
                        prnt.Drline(g, xPos + 435, yPos, 600, yPos)
                        yPos = yPos + 10
                        ' The subtotals are cleared here so the next group starts from zero. The
                        ' day totals ct1, ct2, bt1 and bt2 are left untouched.
                        adj_sub_dr = 0
                        adj_sub_cr = 0
                        cash_sub_dr = 0
                        cash_sub_cr = 0

                        rowNumber = rowNumber + 1
                    End If
                    bptot = 0
                    ' A change of date in the next row closes the day. Balance c/d shows receipts
                    ' minus payments on the Payment side: ct1 - ct2 for cash and bt1 - bt2 for
                    ' adjustments.
                    If dt1 <> out(i + 1).Item("t_date") Then
                        dt1 = out(i + 1).Item("t_date")

                        verticalLines(g, xPos, yPos - 20)

                        prnt.WriteString(g, xPos + 100, yPos, 350, 30, font, 10, "r", "right", "Balance c/d", "black")

                        prnt.WriteString(g, xPos + 830, yPos, 115, 30, font, 10, "r", "right", FormatNumber(ct1 - ct2, 2), "black")
                        prnt.WriteString(g, xPos + 945, yPos, 115, 30, font, 10, "r", "right", FormatNumber(bt1 - bt2, 2), "black")

                        yPos = yPos + 20
                        verticalLines(g, xPos, yPos + 20)
                        prnt.Drline(g, xPos + 600, yPos, 1130, yPos)
                        yPos = yPos + 10
                        ' The totals line shows ct1 and bt1 on both the Receipt and Payment sides,
                        ' because payments plus the balance carried down equal receipts. For
                        ' example, with opening cash 1000, receipts 500 and payments 300: ct1 =
                        ' 1500 and ct2 = 300, Balance c/d is 1200, both sides total 1500, and
                        ' Balance b/d is 1200.
                        prnt.WriteString(g, xPos + 600, yPos, 115, 30, font, 10, "r", "right", FormatNumber(ct1, -1), 2)
                        prnt.WriteString(g, xPos + 715, yPos, 115, 30, font, 10, "r", "right", FormatNumber(bt1, -1), 2)
                        prnt.WriteString(g, xPos + 830, yPos, 115, 30, font, 10, "r", "right", FormatNumber(ct1, -1), 2)
                        prnt.WriteString(g, xPos + 945, yPos, 115, 30, font, 10, "r", "right", FormatNumber(bt1, 2), "black")
                        verticalLines(g, xPos, yPos - 20)
                        yPos = yPos + 20
                        prnt.Drline(g, xPos + 600, yPos, 1130, yPos)
                        yPos = yPos + 10
                        prnt.WriteString(g, xPos + 100, yPos, 350, 30, font, 10, "r", "right", "Balance b/d", "black")
                        prnt.WriteString(g, xPos + 600, yPos, 115, 30, font, 10, "r", "right", FormatNumber(ct1 - ct2, 2), "black")
                        prnt.WriteString(g, xPos + 715, yPos, 115, 30, font, 10, "r", "right", FormatNumber(bt1 - bt2, 2), "black")
                        ' The carried balance becomes the new receipt total and the payment totals
                        ' restart at zero, so the next day opens from the Balance b/d figures.
                        ct1 = ct1 - ct2
                        bt1 = bt1 - bt2
                        ct2 = 0
                        bt2 = 0
                        verticalLines(g, xPos, yPos + 20)
                        ' A balance block takes roughly four lines of the page, so it counts four
                        ' toward the page limit.
                        rowNumber = rowNumber + 4
                    End If

                    bptot = 0
                    yPos = yPos + 15
                    If dt1 <> out(i + 1).Item("t_date") Then
                        dt1 = out(i + 1).Item("t_date")

                        verticalLines(g, xPos, yPos - 20)

                        prnt.WriteString(g, xPos + 100, yPos, 350, 30, font, 10, "r", "right", "Balance c/d", "black")

                        prnt.WriteString(g, xPos + 830, yPos, 115, 30, font, 10, "r", "right", FormatNumber(ct1 - ct2, 2), "black")
                        prnt.WriteString(g, xPos + 945, yPos, 115, 30, font, 10, "r", "right", FormatNumber(bt1 - bt2, 2), "black")

                        yPos = yPos + 20
                        verticalLines(g, xPos, yPos - 20)
                        prnt.Drline(g, xPos + 600, yPos, 1130, yPos)
                        yPos = yPos + 10
                        prnt.WriteString(g, xPos + 600, yPos, 115, 30, font, 10, "r", "right", FormatNumber(ct1, -1), 2)
                        prnt.WriteString(g, xPos + 715, yPos, 115, 30, font, 10, "r", "right", FormatNumber(bt1, -1), 2)
                        prnt.WriteString(g, xPos + 830, yPos, 115, 30, font, 10, "r", "right", FormatNumber(ct1, -1), 2)
                        prnt.WriteString(g, xPos + 945, yPos, 115, 30, font, 10, "r", "right", FormatNumber(bt1, 2), "black")
                        verticalLines(g, xPos, yPos - 20)
                        yPos = yPos + 20
                        prnt.Drline(g, xPos + 600, yPos, 1130, yPos)
                        yPos = yPos + 10
                        prnt.WriteString(g, xPos + 100, yPos, 350, 30, font, 10, "r", "right", "Balance b/d", "black")
                        prnt.WriteString(g, xPos + 600, yPos, 115, 30, font, 10, "r", "right", FormatNumber(ct1 - ct2, 2), "black")
                        prnt.WriteString(g, xPos + 715, yPos, 115, 30, font, 10, "r", "right", FormatNumber(bt1 - bt2, 2), "black")
                        ct1 = ct1 - ct2
                        bt1 = bt1 - bt2
                        ct2 = 0
                        bt2 = 0
                        verticalLines(g, xPos, yPos - 20)
                        rowNumber = rowNumber + 4
                    End If

                End If

                ' The last row has no next row to compare with, so its group subtotal is always
                ' closed here using the same layout as the look-ahead close above.
                If i = lastRow Then
                    prnt.Drline(g, xPos, yPos - 10, xPos, yPos + 50)
                    prnt.Drline(g, xPos + 100, yPos - 10, xPos + 100, yPos + 50)
                    prnt.Drline(g, xPos + 550, yPos - 10, xPos + 550, yPos + 50)
                    prnt.Drline(g, xPos + 600, yPos - 10, xPos + 600, yPos + 50)
                    prnt.Drline(g, xPos + 715, yPos - 10, xPos + 715, yPos + 50)
                    prnt.Drline(g, xPos + 830, yPos - 10, xPos + 830, yPos + 50)
                    prnt.Drline(g, xPos + 945, yPos - 10, xPos + 945, yPos + 50)
                    prnt.Drline(g, xPos + 1080, yPos - 10, xPos + 1080, yPos + 50)
                    yPos = yPos + 15
                    prnt.Drline(g, xPos + 435, yPos, 600, yPos)
                    yPos = yPos + 5
                    If adj_sub_dr > 0 Then
                        prnt.WriteString(g, xPos + 435, yPos, 115, 30, font, 10, "r", "right", FormatNumber(adj_sub_dr, 2), "black")
                        prnt.WriteString(g, xPos + 715, yPos, 115, 30, font, 10, "r", "right", FormatNumber(adj_sub_dr, 2), "black")

                    End If
                    If adj_sub_cr > 0 Then
                        prnt.WriteString(g, xPos + 435, yPos, 115, 30, font, 10, "r", "right", FormatNumber(adj_sub_cr, 2), "black")
                        prnt.WriteString(g, xPos + 945, yPos, 115, 30, font, 10, "r", "right", FormatNumber(adj_sub_cr, 2), "black")

                    End If
                    If cash_sub_dr > 0 Then
                        prnt.WriteString(g, xPos + 435, yPos, 115, 30, font, 10, "r", "right", FormatNumber(cash_sub_dr, 2), "black")
                        prnt.WriteString(g, xPos + 600, yPos, 115, 30, font, 10, "r", "right", FormatNumber(cash_sub_dr, 2), "black")


                    End If
                    If cash_sub_cr > 0 Then
                        prnt.WriteString(g, xPos + 435, yPos, 115, 30, font, 10, "r", "right", FormatNumber(cash_sub_cr, 2), "black")
                        prnt.WriteString(g, xPos + 830, yPos, 115, 30, font, 10, "r", "right", FormatNumber(cash_sub_cr, 2), "black")
                    End If

                    yPos = yPos + 15
                    prnt.Drline(g, xPos + 435, yPos, 600, yPos)
                    yPos = yPos + 10
                    adj_sub_dr = 0
                    adj_sub_cr = 0
                    cash_sub_dr = 0
                    cash_sub_cr = 0
                    rowNumber = rowNumber + 1


                End If


                ' After each row, the column lines and the two inner Cash/Adjustments dividers are
                ' extended down so the grid stays continuous through the variable-height rows.
                verticalLines(g, xPos, yPos - 30)
                prnt.Drline(g, xPos + 715, yPos - 10, xPos + 715, yPos + 20)
                prnt.Drline(g, xPos + 945, yPos - 10, xPos + 945, yPos + 20)

                yPos = yPos + 10
                ' The final row always ends the report with a closing Balance c/d and totals line,
                ' whatever the date of the row before it. No Balance b/d follows, because nothing
                ' comes after it.
                If i = lastRow Then

                    If checkCode <> out(i).Item("dr") Then
                        yPos = yPos + 5
                        rowNumber = rowNumber + 1
                        verticalLines(g, xPos, yPos + 40)

                    End If
                    prnt.Drline(g, xPos + 485, yPos, 600, yPos)
                    yPos = yPos - 20

                    ' The class fields crtot, brtot, cptot and bptot are folded into the day
                    ' totals before the last balance is computed.
                    ct1 += crtot
                    bt1 += brtot
                    ct2 += cptot
                    bt2 += bptot
                    yPos = yPos + 20

                    verticalLines(g, xPos, yPos - 20)
                    prnt.WriteString(g, xPos + 100, yPos, 350, 30, font, 10, "r", "right", "Balance c/d", "black")

                    prnt.WriteString(g, xPos + 830, yPos, 115, 30, font, 10, "r", "right", FormatNumber(ct1 - ct2, 2), "black")
                    prnt.WriteString(g, xPos + 945, yPos, 115, 30, font, 10, "r", "right", FormatNumber(bt1 - bt2, 2), "black")
                    yPos = yPos + 20
                    verticalLines(g, xPos, yPos - 20)
                    prnt.Drline(g, xPos + 600, yPos, 1130, yPos)
                    yPos = yPos + 10
                    prnt.WriteString(g, xPos + 600, yPos, 115, 30, font, 10, "r", "right", FormatNumber(ct1, -1), 2)
                    prnt.WriteString(g, xPos + 715, yPos, 115, 30, font, 10, "r", "right", FormatNumber(bt1, -1), 2)
                    prnt.WriteString(g, xPos + 830, yPos, 115, 30, font, 10, "r", "right", FormatNumber(ct1, -1), "black")
                    prnt.WriteString(g, xPos + 945, yPos, 115, 30, font, 10, "r", "right", FormatNumber(bt1, 2), "black")
                    verticalLines(g, xPos, yPos - 20)
                    yPos = yPos + 20
                    prnt.Drline(g, xPos + 600, yPos, 1130, yPos)
                    ' The running totals are cleared here, after the final balance has printed.
                    ct1 = 0
                    bt1 = 0
                    ct2 = 0
                    bt2 = 0
                    rowNumber = rowNumber + 4

                    verticalLines(g, xPos, yPos - 30)

                End If

                ' More than 20 counted lines ends the page, but only while rows remain, so the
                ' final row is never pushed alone onto a new page. rowCount is set to the next
                ' index so the next call resumes there. Returning early skips the reset at the
                ' end, which keeps the totals, group keys and dt1 intact for the continuation
                ' page.
                If rowNumber > 20 AndAlso i < lastRow Then
                    pageCount += 1
                    prnt.Drline(g, xPos, yPos + 15, 1130, yPos + 15)
                    rowCount = i + 1
                    e.HasMorePages = True
                    rowNumber = 0
                    Return
                End If
            Next
            ' The code below runs only once the last row has printed. It closes the grid with a
            ' rule across the amount columns and a full-width rule, then prints the footer.
            yPos = yPos + 20
            prnt.Drline(g, xPos + 600, yPos - 20, 1130, yPos - 20)
            prnt.Drline(g, xPos, yPos - 18, 1130, yPos - 18)
            yPos = yPos + 20
            prnt.Footer(g, xPos, yPos)
            ' The shared state is reset so a later print run starts again from row 0 on page 1
            ' with empty totals and no current account group.
            ct1 = 0
            ct2 = 0
            bt1 = 0
            bt2 = 0
            crtot = 0
            brtot = 0
            cptot = 0
            bptot = 0
            adj_sub_cr = 0
            adj_sub_dr = 0
            rowNumber = 0
            rowCount = 0
            lastRow = 0
            pageCount = 1
            checkCode = ""
        End Using
    End Sub

End Class
