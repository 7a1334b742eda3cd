' Draws one page of a cash book for the dt_from to dt_to range onto a print page event. It walks
' the rows of out from rowCount to lastRow in order, grouping them by transaction id, account code
' and date. Running cash and bank totals, the current transaction, account and date, rowCount and
' pageCount live in form-level fields, so each call picks up where the last page stopped, and the
' print engine calls it again while HasMorePages is True. out, rowCount, lastRow, cashob and
' bankob must be set before printing starts. After the last row it lists savings bank balances and
' clears all the shared state, so the next print begins at row 0 on page 1.
Imports System.Data
Imports System.Drawing

Partial Public Class report_daybooks
    Inherits Form

    'cash blance variable

#Region "Cash_Book_new"
    ''' <summary>
    ''' e has no declared type and is used late-bound as the print page event arguments; its
    ''' Graphics and PageBounds are read and its HasMorePages is set.
    ''' </summary>
    Private Sub Print_casbook_new(ByVal e)
        Dim Font As String = "AnjaliOldlipi"
        Dim sb As New class_entity
        sb.GetLiveEntities(2)

        Using g As Graphics = CType(e.Graphics, Graphics)
            ' Prints the page number held in pageCount at the top, before anything else on the
            ' page.
            prnt.WriteString(g, 550, 20, 100, 30, Font, 10, "r", "Center", pageCount, "black")
            Dim rh As Integer = 30
            Dim lx As Integer = 50
            Dim count As Integer = 1
            'startttt
            prnt.Heading(g, 10, rh, 700, 30, 15, "Black", "")
            rh += 30
            ' The title carries the report range, formatted day-month-year from the two date
            ' pickers.
            prnt.WriteString(g, lx + 620, rh + 5, 450, 30, Font, 12, "b", "left", " - Cash Book   - " & Format(dt_from.Value, "dd-MM-yyyy") & " TO " & Format(dt_to.Value, "dd-MM-yyyy"), "black")

            rh += 30
            prnt.Drline(g, lx, rh, 1130, rh)
            rh += 10
            'print line
            prnt.Drline(g, lx, rh - 10, lx, rh + 50)
            ' Column rules: Date spans lx to lx+100, Particulars runs to lx+550, the voucher
            ' number to lx+600, Receipt to lx+830 and Payment to lx+1080, which is x 1130, the
            ' right edge used by every full-width rule.
            prnt.Drline(g, lx + 100, rh - 10, lx + 100, rh + 50)
            prnt.Drline(g, lx + 550, rh - 10, lx + 550, rh + 50)
            prnt.Drline(g, lx + 600, rh - 10, lx + 600, rh + 50)
            prnt.Drline(g, lx + 830, rh - 10, lx + 830, rh + 50)
            prnt.Drline(g, lx + 1080, rh - 10, lx + 1080, rh + 50)

            'main heading
            prnt.WriteString(g, lx, rh, 100, 30, Font, 10, "b", "center", "Date", "black")
            prnt.WriteString(g, lx + 100, rh, 450, 30, Font, 10, "b", "center", "Particulars", "black")
            prnt.WriteString(g, lx + 550, rh, 50, 50, Font, 10, "b", "center", "Vr / Rpt", "black")
            prnt.WriteString(g, lx + 600, rh, 230, 30, Font, 10, "b", "center", "Receipt", "black")
            prnt.WriteString(g, lx + 830, rh, 230, 30, Font, 10, "b", "center", "Payment", "black")

            rh += 20
            prnt.Drline(g, lx + 600, rh, 1130, rh)
            rh += 10
            ' Receipt and Payment each split into 115-wide Cash and Bank sub-columns, so cash
            ' receipts sit at lx+600, bank receipts at lx+715, cash payments at lx+830 and bank
            ' payments at lx+945; every amount below uses these x positions.
            prnt.WriteString(g, lx + 600, rh, 115, 30, Font, 10, "b", "center", "Cash", "black")
            prnt.WriteString(g, lx + 715, rh, 115, 30, Font, 10, "b", "center", "Bank", "black")
            prnt.WriteString(g, lx + 830, rh, 115, 30, Font, 10, "b", "center", "Cash", "black")
            prnt.WriteString(g, lx + 945, rh, 115, 30, Font, 10, "b", "center", "Bank", "black")
            prnt.Drline(g, lx + 715, rh - 10, lx + 715, rh + 20)
            prnt.Drline(g, lx + 945, rh - 10, lx + 945, rh + 20)

            rh += 20
            prnt.Drline(g, lx, rh, 1130, rh)

            Dim vno As String = ""
            rh += 20
            For l = rowCount To lastRow
                ' The voucher label prefers receipt_no, falls back to vr_no, and is empty when
                ' both are null.
                If Not IsDBNull(out(l).Item("receipt_no")) Then
                    vno = out(l).Item("receipt_no")
                ElseIf Not IsDBNull(out(l).Item("vr_no")) Then
                    vno = out(l).Item("vr_no")
                Else
                    vno = ""
                End If

                ' Row amounts add up per transaction. These four sums are printed and cleared only
                ' when the transaction ends, either when the next row has a different t_id or at
                ' lastRow. They live in fields, so a transaction split by a page break keeps its
                ' total.
                crtot += out(l).Item("Cashreceipt")
                brtot += out(l).Item("Bankreceipt")
                cptot += out(l).Item("Cashpayment")
                bptot += out(l).Item("Bankpayment")
                'print first balance b/d
                If l = 0 Then
                    prnt.WriteString(g, lx + 100, rh, 450, 30, Font, 10, "r", "left", "Balance b/f", "black")
                    prnt.WriteString(g, lx + 600, rh, 115, 30, Font, 10, "r", "right", FormatNumber(cashob, 2), "black")
                    prnt.WriteString(g, lx + 715, rh, 115, 30, Font, 10, "r", "right", FormatNumber(bankob, 2), "black")
                    verticalLines(g, lx, rh - 10)
                    rh += 20
                    prnt.WriteString(g, lx + 100, rh, 350, 30, Font, 10, "b", "left", out(l).Item("acc_name"), "black")

                    count += 1
                    ' dt1 starts at the first row's date for the day-change test, and ct1 and bt1
                    ' start from the opening balances, so each daily closing figure is opening
                    ' plus receipts minus payments.
                    dt1 = out(0).Item("t_date")
                    'PRINT CLOSE BALANCE OF NEXT DATE
                    ct1 += cashob
                    bt1 += bankob
                End If
                verticalLines(g, lx, rh - 10)
                ' The date and voucher number appear only on the first row of each transaction;
                ' the voucher number goes one line lower at rh+20, level with the first entry
                ' under the account name.
                If transid <> out(l).Item("t_id") Then
                    prnt.WriteString(g, lx, rh, 100, 30, Font, 10, "r", "left", out(l).Item("t_date"), "black")
                    transid = out(l).Item("t_id")
                    prnt.WriteString(g, lx + 550, rh + 20, 50, 30, Font, 10, "r", "center", vno, "black")
                End If

                ' The account name is printed once for a run of rows with the same a_code, and rh
                ' moves down a line so the entry name and amount sit beneath it.
                If acccode <> out(l).Item("a_code") Then
                    prnt.WriteString(g, lx + 100, rh, 350, 30, Font, 10, "b", "left", out(l).Item("acc_name"), "black")
                    verticalLines(g, lx, rh - 20)
                    count += 1

                    rh += 20
                    acccode = out(l).Item("a_code")
                End If
                If IsDBNull(out(l).Item("ent_name")) Then
                Else
                    prnt.WriteString(g, lx + 100, rh, 350, 30, Font, 10, "r", "left", out(l).Item("ent_name"), "black")
                End If
                ' Each row's own amount goes right-aligned at the end of the Particulars column,
                ' while the cash and bank sums appear once per transaction in the receipt and
                ' payment columns.
                prnt.WriteString(g, lx + 435, rh, 115, 30, Font, 10, "r", "right", out(l).Item("amount"), "black")

                ' The look-ahead to out(l + 1) is only done before lastRow; the final row's totals
                ' are handled in the l = lastRow block below.
                If l < lastRow Then
                    If acccode <> out(l + 1).Item("a_code") Then
                        rh += 5
                        count += 1
                        verticalLines(g, lx, rh - 20)
                    End If

                    ' When the next row starts a new transaction, its sums are folded into the
                    ' running totals: ct1 and bt1 hold receipts plus the opening balance, and ct2
                    ' and bt2 hold payments. Only sums above zero are printed and cleared.
                    If transid <> out(l + 1).Item("t_id") Then
                        ct1 += crtot
                        bt1 += brtot
                        ct2 += cptot
                        bt2 += bptot
                        verticalLines(g, lx, rh - 20)
                        If crtot > 0 Then
                            prnt.WriteString(g, lx + 600, rh, 115, 30, Font, 10, "r", "right", crtot, "black")
                            crtot = 0
                        End If
                        If brtot > 0 Then
                            prnt.WriteString(g, lx + 715, rh, 115, 30, Font, 10, "r", "right", brtot, "black")
                            brtot = 0
                        End If
                        If cptot > 0 Then
                            prnt.WriteString(g, lx + 830, rh, 115, 30, Font, 10, "r", "right", cptot, "black")
                            cptot = 0
                        End If
                        If bptot > 0 Then
                            prnt.WriteString(g, lx + 945, rh, 115, 30, Font, 10, "r", "right", bptot, "black")
                            bptot = 0
                        End If
                        rh += 15
                        ' A short rule under the transaction closes it off before the next one.
                        prnt.Drline(g, lx + 485, rh, 600, rh)
                    End If
                    'print close balance
                    If dt1 <> out(l + 1).Item("t_date") Then
                        dt1 = out(l + 1).Item("t_date")

                        verticalLines(g, lx, rh - 20)

                        prnt.WriteString(g, lx + 100, rh, 350, 30, Font, 10, "r", "right", "Balance c/d", "black")
                        prnt.WriteString(g, lx + 830, rh, 115, 30, Font, 10, "r", "right", (ct1 - ct2), "black")
                        prnt.WriteString(g, lx + 945, rh, 115, 30, Font, 10, "r", "right", (bt1 - bt2), "black")
                        rh += 20

                        verticalLines(g, lx, rh - 20)
                        prnt.Drline(g, lx + 600, rh, 1130, rh)
                        rh += 10
                        ' The totals print ct1 on both sides because receipts including the
                        ' opening balance equal payments plus the carried-down balance.
                        prnt.WriteString(g, lx + 600, rh, 115, 30, Font, 10, "r", "right", ct1, "black")
                        prnt.WriteString(g, lx + 715, rh, 115, 30, Font, 10, "r", "right", bt1, "black")
                        prnt.WriteString(g, lx + 830, rh, 115, 30, Font, 10, "r", "right", ct1, "black")
                        prnt.WriteString(g, lx + 945, rh, 115, 30, Font, 10, "r", "right", bt1, "black")
                        verticalLines(g, lx, rh - 20)
                        rh += 20

                        prnt.Drline(g, lx + 600, rh, 1130, rh)
                        rh += 10
                        prnt.WriteString(g, lx + 100, rh, 350, 30, Font, 10, "r", "right", "Balance b/d", "black")
                        prnt.WriteString(g, lx + 600, rh, 115, 30, Font, 10, "r", "right", ct1 - ct2, "black")
                        prnt.WriteString(g, lx + 715, rh, 115, 30, Font, 10, "r", "right", bt1 - bt2, "black")
                        'print close-balance
                        ct1 -= ct2
                        bt1 -= bt2
                        ct2 = 0
                        bt2 = 0


                        verticalLines(g, lx, rh - 20)
                        ' The four lines of the closing block count toward the page limit checked
                        ' below.
                        count += 4

                    End If

                End If
                verticalLines(g, lx, rh - 20)
                count += 1

                ' These rules are drawn on every row so the Cash and Bank sub-columns stay ruled
                ' even where no amount prints.
                prnt.Drline(g, lx + 715, rh - 10, lx + 715, rh + 20) 'cash line
                prnt.Drline(g, lx + 945, rh - 10, lx + 945, rh + 20) 'bank line
                rh += 20
                ' On the last row there is no next row to compare, so the pending transaction sums
                ' and the closing balance are printed here unconditionally. rh steps back 20 so
                ' the sums land on the last entry's line. No Balance b/d follows, since no later
                ' day is printed.
                If l = lastRow Then
                    If acccode <> out(l).Item("a_code") Then
                        rh += 5
                        count += 1
                        verticalLines(g, lx, rh + 40)
                    End If
                    prnt.Drline(g, lx + 485, rh, 600, rh)
                    rh -= 20
                    ct1 += crtot
                    bt1 += brtot
                    ct2 += cptot
                    bt2 += bptot
                    If crtot > 0 Then
                        prnt.WriteString(g, lx + 600, rh, 115, 30, Font, 10, "r", "right", crtot, "black")
                        crtot = 0
                    End If
                    If brtot > 0 Then
                        prnt.WriteString(g, lx + 715, rh, 115, 30, Font, 10, "r", "right", brtot, "black")
                        brtot = 0
                    End If
                    If cptot > 0 Then
                        prnt.WriteString(g, lx + 830, rh, 115, 30, Font, 10, "r", "right", cptot, "black")
                        cptot = 0
                    End If
                    If bptot > 0 Then
                        prnt.WriteString(g, lx + 945, rh, 115, 30, Font, 10, "r", "right", bptot, "black")
                        bptot = 0
                    End If
                    rh += 20

                    verticalLines(g, lx, rh - 20)
                    prnt.WriteString(g, lx + 100, rh, 350, 30, Font, 10, "r", "right", "Balance c/d", "black")
                    prnt.WriteString(g, lx + 830, rh, 115, 30, Font, 10, "r", "right", ct1 - ct2, "black")
                    prnt.WriteString(g, lx + 945, rh, 115, 30, Font, 10, "r", "right", bt1 - bt2, "black")
                    rh += 20

                    verticalLines(g, lx, rh - 20)
                    prnt.Drline(g, lx + 600, rh, 1130, rh)
                    rh += 10
                    prnt.WriteString(g, lx + 600, rh, 115, 30, Font, 10, "r", "right", ct1, "black")
                    prnt.WriteString(g, lx + 715, rh, 115, 30, Font, 10, "r", "right", bt1, "black")
                    prnt.WriteString(g, lx + 830, rh, 115, 30, Font, 10, "r", "right", ct1, "black")
                    prnt.WriteString(g, lx + 945, rh, 115, 30, Font, 10, "r", "right", bt1, "black")
                    verticalLines(g, lx, rh - 20)

                End If
                ' Page break after more than 26 counted lines, or where the next row with its
                ' closing lines (up to 130 high), or the savings bank section after the last row,
                ' could pass the page's bottom. The next row index goes into
                ' rowCount, and the method returns before the reset at the bottom. So ct1, bt1,
                ' ct2, bt2 and any partial transaction sums carry onto the next page. If the break
                ' falls on lastRow, the next page skips the loop and prints only the savings bank
                ' section.
                If count > 26 OrElse rh > e.PageBounds.Bottom - 150 Then
                    pageCount += 1
                    prnt.Drline(g, lx, rh, 1130, rh)
                    rowCount = l + 1
                    e.HasMorePages = True
                    count = 0
                    Return
                End If
            Next
            ' This point is reached only when the loop finishes on this page without a page break.
            rh += 20

            'print sbb bank
            prnt.Drline(g, lx + 600, rh, 1130, rh)
            verticalLines(g, lx, rh - 30)
            prnt.Drline(g, lx, rh, 1130, rh)
            rh += 20
            Dim t As New class_trans
            ' Each savings bank's balance is fetched as of dt_to and listed by name, with "No
            ' Name" when ent_name is null; the balances add up into bankclosebalance.
            Dim saving_bank As DataTable = t.GetSavingsBanks()
            Dim bankclosebalance As Double = 0
            If saving_bank.Rows.Count > 0 Then
                Dim name As String = ""
                For l = 0 To saving_bank.Rows.Count - 1

                    If IsDBNull(saving_bank(l).Item("ent_name")) Then
                        name = "No Name"
                    Else
                        name = saving_bank(l).Item("ent_name")
                    End If
                    '10002001'
                    Dim opnbalance As Double

                    opnbalance = t.GetAccBalance_New(10002001, saving_bank(l).Item("bank_id"), "0", dt_to.Value, "cl")

                    prnt.WriteString(g, lx + 300, rh, 600, 30, Font, 10, "r", "right", name, "black")
                    prnt.WriteString(g, lx + 900, rh, 150, 30, Font, 10, "r", "right", FormatNumber(opnbalance, 2), "black")
                    rh += 20

                    bankclosebalance += opnbalance
                Next
                ' The footer and the grand total are drawn only when there is at least one savings
                ' bank row.
                prnt.Footer(g, lx, rh - 20)
                prnt.Drline(g, lx + 950, rh, 1100, rh)
                rh += 10
                prnt.WriteString(g, lx + 900, rh, 150, 30, Font, 10, "r", "right", FormatNumber(bankclosebalance, 2), "black")
                rh += 20
            End If

            ' Reaching here means the report is complete, so every shared field returns to its
            ' start value. lastRow goes to 0 as well, so the caller must set it again before the
            ' next print.
            ct1 = 0
            ct2 = 0
            bt1 = 0
            bt2 = 0
            crtot = 0
            brtot = 0
            cptot = 0
            bptot = 0

            count = 0
            rowCount = 0
            lastRow = 0
            pageCount = 1
            transid = 0
            acccode = 0
        End Using
    End Sub

#End Region


End Class
