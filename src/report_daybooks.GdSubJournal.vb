' Prints one page of the GD day book for the GD chosen in cmb_gd onto the Graphics of a print-page
' event, resuming from the form-level rowCount and carrying running state (dt, acode, type, r_tot,
' p_tot, gr_tot, gp_tot, pageCount) between calls. Each call draws the page number, heading and
' the two-level Receipt/Payment column header, then walks rows of the out table up to lastRow,
' writing date, particulars and amounts and closing each day with Balance c/d and b/d lines. When
' more than 25 lines are used and rows remain, it records the page in Orpt1.Gd_print_array, sets
' HasMorePages and returns early without resetting state, so the next call continues the same
' balances. After the last row it records the final page, draws the footer and clears the shared
' totals and markers.
Partial Public Class report_daybooks
    Inherits System.Windows.Forms.Form


    Private Sub Print_GD_Sub_Journal(ByVal e As Object)
        Dim myFont As String = "AnjaliOldlipi"
        Dim ent As New class_entity
        ent.GetLiveEntities(2)
        Using g As Graphics = e.Graphics
            ' Page number goes at the top right, before the heading; pageCount is only advanced
            ' when a page break is taken.
            prnt.WriteString(g, 550, 20, 100, 30, myFont, 10, "r", "Center", pageCount, "black")
            Dim x, y, j As Integer
            ' Here x is the vertical position that grows down the page and y is the fixed left
            ' edge, as Drline(g, y, x, 1130, x) draws a horizontal rule at height x.
            x = 30
            y = 50
            j = 1
            'header

            prnt.Heading(g, 10, x, 700, 30, 15, "Black", "")
            x = x + 30
            prnt.WriteString(g, y + 620, x + 5, 450, 30, myFont, 12, "b", "left", " - GD Day Book   - " & cmb_gd.Text, "black")

            'Header End
            x = x + 30
            prnt.Drline(g, y, x, 1130, x)
            x = x + 10

            ' Vertical separators for the top header row, spanning 10 above to 50 below the
            ' current x so they meet the rule just drawn and the sub-header beneath.
            prnt.Drline(g, y, x - 10, y, x + 50)
            prnt.Drline(g, y + 100, x - 10, y + 100, x + 50)
            prnt.Drline(g, y + 450, x - 10, y + 450, x + 50)
            prnt.Drline(g, y + 750, x - 10, y + 750, x + 50)
            prnt.Drline(g, y + 1080, x - 10, y + 1080, x + 50)

            prnt.WriteString(g, y, x, 100, 30, myFont, 10, "b", "center", "Date", "black")
            prnt.WriteString(g, y + 100, x, 250, 30, myFont, 10, "b", "center", "Particulars", "black")
            ' Column from y+350 to y+450 has an empty heading; particulars text written at y+100
            ' with width 350 runs into it.
            prnt.WriteString(g, y + 350, x, 100, 30, myFont, 10, "b", "center", "", "black")
            prnt.WriteString(g, y + 450, x, 300, 30, myFont, 10, "b", "center", "Receipt", "black")
            prnt.WriteString(g, y + 750, x, 300, 30, myFont, 10, "b", "center", "Payment", "black")

            ' Second header row splits Receipt and Payment into Cash/Bank, Adjustments and Total,
            ' each 100 wide; the rule starts at y+450 so Date and Particulars stay one merged
            ' cell.
            x = x + 20
            prnt.Drline(g, y + 450, x, 1130, x)
            x = x + 10
            prnt.WriteString(g, y + 450, x, 100, 30, myFont, 10, "b", "center", "Cash/Bank", "black")
            prnt.WriteString(g, y + 550, x, 100, 30, myFont, 10, "b", "center", "Adjustments", "black")
            prnt.WriteString(g, y + 650, x, 100, 30, myFont, 10, "b", "center", "Total", "black")
            prnt.WriteString(g, y + 750, x, 100, 30, myFont, 10, "b", "center", "Cash/Bank", "black")
            prnt.WriteString(g, y + 850, x, 100, 30, myFont, 10, "b", "center", "Adjustments", "black")
            prnt.WriteString(g, y + 950, x, 100, 30, myFont, 10, "b", "center", "Total", "black")


            prnt.Drline(g, y, x - 10, y, x + 20)
            prnt.Drline(g, y + 100, x - 10, y + 100, x + 20)
            prnt.Drline(g, y + 450, x - 10, y + 450, x + 20)
            prnt.Drline(g, y + 550, x - 10, y + 550, x + 20)
            prnt.Drline(g, y + 650, x - 10, y + 650, x + 20)
            prnt.Drline(g, y + 750, x - 10, y + 750, x + 20)
            prnt.Drline(g, y + 850, x - 10, y + 850, x + 20)
            prnt.Drline(g, y + 950, x - 10, y + 950, x + 20)
            prnt.Drline(g, y + 1080, x - 10, y + 1080, x + 20)

            x = x + 20
            prnt.Drline(g, y, x, 1130, x)
            x = x + 10
            Dim part As String = ""
            ' Page-start snapshots: rc is the first row of this page, grt and gpt the running
            ' totals before any row here, and all three are saved in the page record if a break
            ' happens.
            Dim rc As Object = rowCount
            Dim grt As Double = gr_tot
            Dim gpt As Double = gp_tot
            ' rowCount persists across print events, so each page resumes at the row where the
            ' previous page stopped.
            For i As Object = rowCount To lastRow
                ' Rows whose t_type is 1000 are labelled as opening balance instead of by account
                ' name.
                If out.AsEnumerable().ElementAtOrDefault(CInt(i)).Item("t_type") = 1000 Then
                    part = "Opening balance"
                Else
                    part = out.AsEnumerable().ElementAtOrDefault(CInt(i)).Item("acc_name")
                End If
                ' Vertical column lines for this row reach 30 above x so they join the lines of
                ' the row before.
                prnt.Drline(g, y, x - 30, y, x + 20)
                prnt.Drline(g, y + 100, x - 30, y + 100, x + 20)
                prnt.Drline(g, y + 450, x - 30, y + 450, x + 20)
                prnt.Drline(g, y + 550, x - 30, y + 550, x + 20)
                prnt.Drline(g, y + 650, x - 30, y + 650, x + 20)
                prnt.Drline(g, y + 750, x - 30, y + 750, x + 20)
                prnt.Drline(g, y + 850, x - 30, y + 850, x + 20)
                prnt.Drline(g, y + 950, x - 30, y + 950, x + 20)
                prnt.Drline(g, y + 1080, x - 30, y + 1080, x + 20)



                ' The date is printed only when it differs from the previous row's date, kept in
                ' dt across rows and pages.
                If dt <> out.AsEnumerable().ElementAtOrDefault(CInt(i)).Item("t_date") Then
                    prnt.WriteString(g, y, x, 100, 30, myFont, 10, "b", "center", out.AsEnumerable().ElementAtOrDefault(CInt(i)).Item("t_date"), "black")
                End If

                Dim ent1 As New class_entity
                Dim ename As String = ""
                ' Particulars heading lines appear only when the account code changes; for a
                ' bank_id starting with "B" the entity name from GetEntName goes on an extra line
                ' above. Each printed line moves x down 20 and adds one to the line count j.
                If acode <> out.AsEnumerable().ElementAtOrDefault(CInt(i)).Item("a_code") Then
                    If Mid(out.AsEnumerable().ElementAtOrDefault(CInt(i)).Item("bank_id"), 1, 1) = "B" Then
                        ename = ent1.GetEntName(out.AsEnumerable().ElementAtOrDefault(CInt(i)).Item("bank_id"))
                        prnt.WriteString(g, y + 100, x, 350, 20, myFont, 10, "b", "left", ename, "black")
                        x = x + 20
                        j = j + 1
                    End If
                    prnt.WriteString(g, y + 100, x, 350, 20, myFont, 10, "b", "left", part, "black")
                    x = x + 20
                    j = j + 1
                End If

                type = out.AsEnumerable().ElementAtOrDefault(CInt(i)).Item("t_type")
                acode = out.AsEnumerable().ElementAtOrDefault(CInt(i)).Item("a_code")
                ' Member number and entity name are indented 20 past the particulars heading.
                prnt.WriteString(g, y + 120, x, 250, 30, myFont, 10, "b", "left", out.AsEnumerable().ElementAtOrDefault(CInt(i)).Item("chit_memb_no").ToString + "-" + out.AsEnumerable().ElementAtOrDefault(CInt(i)).Item("ent_name"), "black")
                Dim bal As Double
                ' A non-zero receipt puts the row on the receipt side; otherwise it is treated as
                ' a payment.
                If out.AsEnumerable().ElementAtOrDefault(CInt(i)).Item("receipt") Then
                    ' Opening-balance setup rows show only in the Total column; other rows show in
                    ' Cash/Bank when the account is cash or bank, otherwise in Adjustments, and in
                    ' Total in every case.
                    If type = ttype.Ob_setup Then
                        prnt.WriteString(g, y + 650, x, 100, 30, myFont, 10, "b", "right", out.AsEnumerable().ElementAtOrDefault(CInt(i)).Item("receipt"), "black")
                    Else
                        If out.AsEnumerable().ElementAtOrDefault(CInt(i)).Item("a_code") = a_code.cash Then
                            prnt.WriteString(g, y + 450, x, 100, 30, myFont, 10, "b", "right", out.AsEnumerable().ElementAtOrDefault(CInt(i)).Item("receipt"), "black")
                        ElseIf out.AsEnumerable().ElementAtOrDefault(CInt(i)).Item("a_code") = a_code.bank Then
                            prnt.WriteString(g, y + 450, x, 100, 30, myFont, 10, "b", "right", out.AsEnumerable().ElementAtOrDefault(CInt(i)).Item("receipt"), "black")
                        Else
                            prnt.WriteString(g, y + 550, x, 100, 30, myFont, 10, "b", "right", out.AsEnumerable().ElementAtOrDefault(CInt(i)).Item("receipt"), "black")
                        End If
                        prnt.WriteString(g, y + 650, x, 100, 30, myFont, 10, "b", "right", out.AsEnumerable().ElementAtOrDefault(CInt(i)).Item("receipt"), "black")
                    End If

                    ' r_tot sums receipts for the page records, while gr_tot is the receipt side
                    ' of the running balance, which the day close below nets against gp_tot.
                    r_tot = r_tot + out.AsEnumerable().ElementAtOrDefault(CInt(i)).Item("receipt")
                    gr_tot += out.AsEnumerable().ElementAtOrDefault(CInt(i)).Item("receipt")
                Else
                    If type = ttype.Ob_setup Then
                        prnt.WriteString(g, y + 950, x, 100, 30, myFont, 10, "b", "right", out.AsEnumerable().ElementAtOrDefault(CInt(i)).Item("payment"), "black")
                    Else
                        If out.AsEnumerable().ElementAtOrDefault(CInt(i)).Item("a_code") = a_code.bank Then
                            prnt.WriteString(g, y + 750, x, 100, 30, myFont, 10, "b", "right", out.AsEnumerable().ElementAtOrDefault(CInt(i)).Item("payment"), "black")
                        ElseIf out.AsEnumerable().ElementAtOrDefault(CInt(i)).Item("a_code") = a_code.cash Then
                            prnt.WriteString(g, y + 750, x, 100, 30, myFont, 10, "b", "right", out.AsEnumerable().ElementAtOrDefault(CInt(i)).Item("payment"), "black")
                        Else
                            prnt.WriteString(g, y + 850, x, 100, 30, myFont, 10, "b", "right", out.AsEnumerable().ElementAtOrDefault(CInt(i)).Item("payment"), "black")
                        End If
                        prnt.WriteString(g, y + 950, x, 100, 30, myFont, 10, "b", "right", out.AsEnumerable().ElementAtOrDefault(CInt(i)).Item("payment"), "black")
                    End If

                    p_tot = p_tot + out.AsEnumerable().ElementAtOrDefault(CInt(i)).Item("payment")
                    gp_tot += out.AsEnumerable().ElementAtOrDefault(CInt(i)).Item("payment")
                End If
                j = j + 1
                dt = out.AsEnumerable().ElementAtOrDefault(CInt(i)).Item("t_date")

                bal = 0
                ' A day is closed when the next row carries a different date; the last table row
                ' is handled by the ElseIf branch instead.
                If i < out.Rows.Count - 1 Then
                    If dt <> out.AsEnumerable().ElementAtOrDefault(CInt(i + 1)).Item("t_date") Then
                        ' Lines extend to x+80 to cover the balance c/d, totals and b/d lines that
                        ' follow.
                        prnt.Drline(g, y, x - 30, y, x + 80)
                        prnt.Drline(g, y + 100, x - 30, y + 100, x + 80)
                        prnt.Drline(g, y + 450, x - 30, y + 450, x + 80)
                        prnt.Drline(g, y + 550, x - 30, y + 550, x + 80)
                        prnt.Drline(g, y + 650, x - 30, y + 650, x + 80)
                        prnt.Drline(g, y + 750, x - 30, y + 750, x + 80)
                        prnt.Drline(g, y + 850, x - 30, y + 850, x + 80)
                        prnt.Drline(g, y + 950, x - 30, y + 950, x + 80)
                        prnt.Drline(g, y + 1080, x - 30, y + 1080, x + 80)
                        x = x + 30
                        prnt.WriteString(g, y + 100, x, 250, 30, myFont, 10, "b", "center", "Balance c / d", "black")
                        ' Example: gr_tot 500 and gp_tot 300 print c/d 200 under payment Total,
                        ' both totals read bal 500, then gr_tot becomes 200 and gp_tot 0, so b/d
                        ' prints 200 under receipt Total. The larger side is reduced to the
                        ' difference and the other zeroed.
                        If gr_tot > gp_tot Then
                            prnt.WriteString(g, y + 950, x, 100, 30, myFont, 10, "b", "right", FormatNumber(gr_tot - gp_tot), 2)
                            bal = gr_tot
                            gr_tot = gr_tot - gp_tot
                            gp_tot = 0
                        Else
                            bal = gp_tot
                            prnt.WriteString(g, y + 650, x, 100, 30, myFont, 10, "b", "right", FormatNumber(gp_tot - gr_tot), 2)
                            gp_tot = gp_tot - gr_tot
                            gr_tot = 0
                        End If
                        x = x + 20
                        ' Single rule above the day totals, then a double rule three units apart
                        ' below them.
                        prnt.Drline(g, y + 450, x, 1130, x)
                        x = x + 10
                        prnt.WriteString(g, y + 650, x, 100, 30, myFont, 10, "b", "right", FormatNumber(bal), 2)
                        prnt.WriteString(g, y + 950, x, 100, 30, myFont, 10, "b", "right", FormatNumber(bal), 2)
                        x = x + 20
                        prnt.Drline(g, y + 450, x, 1130, x)
                        x = x + 3
                        prnt.Drline(g, y + 450, x, 1130, x)
                        x = x + 10
                        prnt.WriteString(g, y + 100, x, 250, 30, myFont, 10, "b", "center", "Balance b / d", "black")
                        ' After the netting one side is zero, so the b/d figure lands in the Total
                        ' column of the side that was larger.
                        If gr_tot < gp_tot Then
                            prnt.WriteString(g, y + 950, x, 100, 30, myFont, 10, "b", "right", FormatNumber(gp_tot - gr_tot), 2)
                        Else
                            prnt.WriteString(g, y + 650, x, 100, 30, myFont, 10, "b", "right", FormatNumber(gr_tot - gp_tot), 2)
                        End If
                    End If


                ElseIf i = lastRow Then
                    prnt.Drline(g, y, x - 30, y, x + 80)
                    prnt.Drline(g, y + 100, x - 30, y + 100, x + 80)
                    prnt.Drline(g, y + 450, x - 30, y + 450, x + 80)
                    prnt.Drline(g, y + 550, x - 30, y + 550, x + 80)
                    prnt.Drline(g, y + 650, x - 30, y + 650, x + 80)
                    prnt.Drline(g, y + 750, x - 30, y + 750, x + 80)
                    prnt.Drline(g, y + 850, x - 30, y + 850, x + 80)
                    prnt.Drline(g, y + 950, x - 30, y + 950, x + 80)
                    prnt.Drline(g, y + 1080, x - 30, y + 1080, x + 80)

                    x = x + 30
                    prnt.WriteString(g, y + 100, x, 250, 30, myFont, 10, "b", "center", "Balance c / d", "black")
                    If gr_tot > gp_tot Then
                        prnt.WriteString(g, y + 950, x, 100, 30, myFont, 10, "b", "right", FormatNumber(gr_tot - gp_tot), 2)
                        bal = gr_tot
                    Else
                        bal = gp_tot
                        prnt.WriteString(g, y + 650, x, 100, 30, myFont, 10, "b", "right", FormatNumber(gp_tot - gr_tot), 2)
                    End If

                    x = x + 20

                    prnt.Drline(g, y + 450, x, 1130, x)
                    x = x + 10

                    prnt.WriteString(g, y + 650, x, 100, 30, myFont, 10, "b", "right", FormatNumber(bal), 2)
                    prnt.WriteString(g, y + 950, x, 100, 30, myFont, 10, "b", "right", FormatNumber(bal), 2)
                    x = x + 20
                    prnt.Drline(g, y + 450, x, 1130, x)
                    x = x + 3
                    ' The last double rule runs from the left edge, under the whole table, unlike
                    ' the daily rules from y+450.
                    prnt.Drline(g, y, x, 1130, x)
                    x = x + 10
                End If
                'gd------------------------------------------------
                x = x + 20
                ' Break only when rows remain, so a full last page still reaches the footer.
                ' rowCount moves to the next row for the following print event.
                If j > 25 AndAlso i < lastRow Then
                    e.HasMorePages = True
                    rowCount = i + 1
                    ' The page record stores the last date and type, page number, first and next
                    ' row, r_tot, the page-start receipt and payment running totals and p_tot.
                    Orpt1.Gd_print_array.Rows.Add(dt, type, pageCount, rc, rowCount, r_tot, grt, p_tot, gpt)
                    pageCount = pageCount + 1

                    j = 0
                    prnt.Drline(g, y, x, 1130, x)

                    ' Leaving here skips the footer and the reset below, so dt, acode and the
                    ' totals carry over to the next page.
                    Exit Sub
                End If
            Next

            ' Final page record takes lastRow + 1 as the next row and the current running totals
            ' rather than the page-start snapshots.
            Orpt1.Gd_print_array.Rows.Add(dt, type, pageCount, rc, lastRow + 1, r_tot, gr_tot, p_tot, gp_tot)
            x = x + 20

            prnt.Footer(g, y, x)
            ' Resetting the shared state lets a later print start from zero; dt is set to a fixed
            ' early date so the first row's date differs from it and is printed.
            p_tot = 0
            r_tot = 0
            gr_tot = 0
            gp_tot = 0
            dt = "2000-01-01"
            acode = 0
            j = 0
        End Using
    End Sub
End Class
