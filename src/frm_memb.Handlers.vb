' Handles the member-entry form's events: it checks the permanent PIN box for digits, resets the
' form, switches the payment panels, fills district lists from the chosen state, and prints a
' receipt. Each state combo refills its own district combo through FillDistricts, which filters
' one district table by the selected state. All four payment radio buttons lead to Payment_panel,
' which decides which panels show and which ledger account the receipt uses. Printing has two
' steps: PrintReceipt loads the transaction rows into the form-level field out and opens the
' preview, and the preview then raises PrintDocument1_PrintPage, which draws the receipt from out
' through the form-level prnt.
Imports System.Drawing.Printing
Partial Public Class frm_memb
    Inherits System.Windows.Forms.Form

    Private Sub per_pin_KeyUp(sender As Object, e As KeyEventArgs) Handles per_pin.KeyUp
        ' KeyValue 48–57 are the top-row digits and 96–105 the keypad digits; 9, 8, 46, 37 and 39
        ' are Tab, Backspace, Delete and the Left and Right arrows; 13, 16, 17, 35 and 36 are Enter,
        ' Shift, Ctrl, End and Home. Because this runs on KeyUp,
        ' the rejected character is already in the box, so the whole PIN is emptied rather than
        ' just that character.
        If ((e.KeyValue >= 48 And e.KeyValue <= 57) Or (e.KeyValue >= 96 And e.KeyValue <= 105) _
                Or (e.KeyValue = 9 Or e.KeyValue = 8 Or e.KeyValue = 46 Or e.KeyValue = 37 Or e.KeyValue = 39) _
                Or (e.KeyValue = 13 Or e.KeyValue = 16 Or e.KeyValue = 17 Or e.KeyValue = 35 Or e.KeyValue = 36)) = False Then
            MsgBox("Numbers only")
            per_pin.Text = ""
        End If
    End Sub

    Private Sub Label7_Click(sender As Object, e As EventArgs) Handles lab_memb_no.Click

    End Sub

    Private Sub dt_dob_ValueChanged(sender As Object, e As EventArgs) Handles dt_dob.ValueChanged

    End Sub
    ''' <summary>
    ''' Puts the form back into new-entry mode: it clears or zeroes every input, selects the default
    ''' radio buttons, hides and disables edit, delete and clear, and shows save and close.
    ''' </summary>
    Private Sub clean()
        cmb_state.SelectedValue = "0"
        cmb_state2.SelectedValue = "0"
        ' Value, not Text: Mono's DateTimePicker parses Text in its own display format only.
        dt_dob.Value = Now
        txt_res_add1.Text = ""
        txt_rsd_add2.Text = ""
        txt_res_add3.Text = ""
        res_pin.Text = ""
        cmb_dist.SelectedValue = "0"
        txt_per_add1.Text = ""
        txt_per_add2.Text = ""
        txt_per_add3.Text = ""
        per_pin.Text = ""
        cmb_per_dist.SelectedValue = "0"

        txt_res_amsom.Text = ""
        txt_res_desm.Text = ""
            txt_mobno.Text = ""
            txt_office.Text = ""
            txt_mnth_incm.Text = ""
            txt_occu.Text = ""
            txt_old_memb.Text = ""
            txt_nom_name.Text = ""
            txt_nom_relatn.Text = ""
            txt_nom_fathr.Text = ""
            txt_apply_share.Text = ""
            txt_share_amnt.Text = ""
            txt_appl_fee.Text = ""
            txt_prop_name.Text = ""
            txt_pro_area.Text = ""
            txt_pro_amsom.Text = ""
            txt_pro_desom.Text = ""
            txt_survy_no.Text = ""
            txt_resurvey_no.Text = ""
            ' Choosing the "no" radio buttons here resets the related yes/no questions without
            ' touching their dependent text boxes, which are cleared separately.
            rad_no_othrsociety.Checked = True
            txt_othrsociety.Text = ""
        txt_reason.Text = ""
        txt_est_price.Text = ""
            txt_memb_name.Text = ""
            txt_dmid.Text = ""
            txt_tid.Text = ""
            check_same_add.Checked = False
            txt_membno.Text = ""
            txt_fathr.Text = ""
            txt_membno.Text = ""
            rad_no_oldmemb.Checked = True
            txt_othrsociety_share.Text = ""
            txt_chqueno.Text = ""
            ' If cash was not already selected, this raises rd_cash.CheckedChanged, so
            ' Payment_panel hides the bank and cheque panels and sets the cash account.
            rd_cash.Checked = True
            ' Edit, delete and clear are both disabled and hidden, so none of them can act on a
            ' record that has just been cleared.
            btn_edit.Enabled = False
        btn_edit.Visible = False
        btn_delete.Enabled = False
        btn_delete.Visible = False
        btn_clear.Enabled = False
        btn_clear.Visible = False

        btn_save_memb.Visible = True
        btn_save_memb.Enabled = True
        btn_close.Visible = True
        btn_close.Enabled = True
    End Sub

    Private Sub Label41_Click(sender As Object, e As EventArgs) Handles Label41.Click

    End Sub

    Private Sub Label4_Click(sender As Object, e As EventArgs)

    End Sub
    Private Sub txt_res_add1_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub Label43_Click(sender As Object, e As EventArgs) Handles Label43.Click

    End Sub
    Private Sub Label40_Click(sender As Object, e As EventArgs) Handles memb_head.Click

    End Sub
    Private Sub rd_cash_CheckedChanged(sender As Object, e As EventArgs) Handles rd_cash.CheckedChanged
        ' Switching from one radio button to another raises CheckedChanged on both buttons, so
        ' Payment_panel runs twice. Both runs give the same result because it reads only the
        ' checked states.
        Payment_panel()
    End Sub

    Private Sub rd_cheque_CheckedChanged(sender As Object, e As EventArgs) Handles rd_cheque.CheckedChanged
        Payment_panel()
    End Sub

    Private Sub rd_bank_CheckedChanged(sender As Object, e As EventArgs) Handles rd_bank.CheckedChanged
        Payment_panel()
    End Sub

    Private Sub rd_upi_CheckedChanged(sender As Object, e As EventArgs) Handles rd_upi.CheckedChanged
        Payment_panel()
    End Sub
    ''' <summary>
    ''' Shows the bank list for bank and UPI, the reference field for all but cash, and sets the
    ''' account the receipt debits: 10001001 for cash and cheque, 10002001 with the bank for the rest.
    ''' </summary>
    Private Sub Payment_panel()
        pnl_paybnk.Visible = rd_bank.Checked Or rd_upi.Checked
        ' Enabled follows Visible, so the controls in a hidden panel cannot take focus or input.
        pnl_paybnk.Enabled = pnl_paybnk.Visible
        pnl_cheque.Visible = Not rd_cash.Checked
        pnl_cheque.Enabled = pnl_cheque.Visible
        ' With rd_upi checked, pnl_paybnk is visible and the account becomes 10002001. With
        ' rd_cheque checked, pnl_paybnk is hidden but pnl_cheque shows, and the account is
        ' 10001001.
        txt_pay_acc.Text = If(pnl_paybnk.Visible, 10002001, 10001001)
        ' The reference number and bank choice are cleared on every switch, so a value entered
        ' under one payment mode does not carry over to another.
        txt_chqueno.Text = ""
        cmb_bank.SelectedValue = "0"
    End Sub
    Private Sub FillDistrictCombo1()
        FillDistricts(cmb_state, cmb_dist)
    End Sub
    Private Sub FillDistrictCombo2()
        FillDistricts(cmb_state2, cmb_per_dist)
    End Sub
    ''' <summary>Lists in dist the districts of the state chosen in state.</summary>
    Private Sub FillDistricts(ByVal state As ComboBox, ByVal dist As ComboBox)
        ' Every call loads the whole district table and filters it in memory, so each state change
        ' fetches the table again.
        Dim all As DataTable = New class_entity().GetDistrict()
        ' Clone copies only the columns, which gives an empty table with the same schema to import
        ' the matching rows into.
        Dim dt As DataTable = all.Clone()
        For Each r As DataRow In all.Rows
            ' A row is kept when its state_name equals the state combo's SelectedValue. If no row
            ' matches, the district combo is rebuilt from an empty table.
            If r("state_name") = state.SelectedValue Then dt.ImportRow(r)
        Next
        CreateCombo(dt, dist, "dist_id", "dist_name", "0")
    End Sub
    Private Sub Panel6_Paint(sender As Object, e As PaintEventArgs) Handles pnl_payment.Paint

    End Sub

    Private Sub cmb_bank_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_bank.SelectedIndexChanged

    End Sub

    Private Sub cmb_bank_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmb_bank.SelectedValueChanged

    End Sub

    Private Sub txt_est_price_TextChanged(sender As Object, e As EventArgs) Handles txt_est_price.TextChanged

    End Sub

    Private Sub txt_est_price_KeyUp(sender As Object, e As KeyEventArgs) Handles txt_est_price.KeyUp

    End Sub

    Private Sub txt_othrsociety_share_TextChanged(sender As Object, e As EventArgs) Handles txt_othrsociety_share.TextChanged

    End Sub

    Private Sub txt_survy_no_TextChanged(sender As Object, e As EventArgs) Handles txt_survy_no.TextChanged

    End Sub

    Private Sub txt_pro_area_TextChanged(sender As Object, e As EventArgs) Handles txt_pro_area.TextChanged

    End Sub

    Private Sub txt_pro_amsom_TextChanged(sender As Object, e As EventArgs) Handles txt_pro_amsom.TextChanged

    End Sub

    Private Sub txt_prop_name_TextChanged(sender As Object, e As EventArgs) Handles txt_prop_name.TextChanged

    End Sub

    Private Sub txt_nom_fathr_TextChanged(sender As Object, e As EventArgs) Handles txt_nom_fathr.TextChanged

    End Sub

    Private Sub txt_nom_relatn_TextChanged(sender As Object, e As EventArgs) Handles txt_nom_relatn.TextChanged

    End Sub

    Private Sub txt_nom_name_TextChanged(sender As Object, e As EventArgs) Handles txt_nom_name.TextChanged

    End Sub

    Private Sub btn_close_Click_1(sender As Object, e As EventArgs) Handles btn_close.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Clears only the contact, address, income, nominee and share fields. The member name, member
    ''' number, state combos and payment inputs keep their values, which is how it differs from
    ''' clean.
    ''' </summary>
    Private Sub cleaninput()
        txt_mobno.Text = ""
        txt_res_add1.Text = ""
        txt_rsd_add2.Text = ""
        txt_res_add3.Text = ""
        res_pin.Text = ""

        cmb_dist.SelectedValue = ""
        txt_per_add1.Text = ""
        txt_per_add2.Text = ""
        txt_per_add3.Text = ""
        cmb_per_dist.SelectedValue = ""
        per_pin.Text = ""
        cmb_per_dist.SelectedValue = "0"
        txt_res_amsom.Text = ""
        txt_res_desm.Text = ""

        txt_office.Text = ""
        txt_mnth_incm.Text = ""

        txt_old_memb.Text = ""
        txt_reason.Text = ""
        txt_nom_name.Text = ""
        txt_nom_relatn.Text = ""
        txt_nom_fathr.Text = ""
        txt_apply_share.Text = ""
        txt_share_amnt.Text = ""

    End Sub

    Private Sub cmb_state_SelectedIndexChanged(sender As Object, e As EventArgs)
    End Sub

    Private Sub cmb_state_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmb_state.SelectedValueChanged
        ' Index 0 and -1 (no selection) skip the refill, so the district list keeps whatever it
        ' last held.
        If cmb_state.SelectedIndex > 0 Then
            FillDistrictCombo1()
        End If
    End Sub

    Private Sub cmb_state2_SelectedIndexChanged(sender As Object, e As EventArgs)
    End Sub

    Private Sub cmb_state2_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmb_state2.SelectedValueChanged
        ' Works like the residential pair above, but for the permanent-address state and district
        ' combos.
        If cmb_state2.SelectedIndex > 0 Then
            FillDistrictCombo2()
        End If
    End Sub

    Private Sub txt_pay_acc_TextChanged(sender As Object, e As EventArgs) Handles txt_pay_acc.TextChanged

    End Sub

    Private Sub PrintPreviewDialog1_Load(sender As Object, e As EventArgs)

    End Sub
    Private Sub PrintReceipt(tid As Long, Optional dupl As Integer = 0)


        Dim pdoc As New Printing.PrintDocument
        Dim prnt As New printClass

        Dim cls As New class_trans
        ' Attaching PrintDocument1 to the preview is what makes the preview raise
        ' PrintDocument1_PrintPage to render the page.
        PrintPreviewDialog1.Document = PrintDocument1

        ' PrintPage reads the first row of out for the header and all rows for the item table, so
        ' this must run before the preview is shown, and the query must return at least one row.
        out = cls.GetTransForReeiptPrinting(tid)

        With PrintDocument1
            ' PaperSize uses hundredths of an inch, so 800 by 400 is an 8 by 4 inch page.
            psz.Width = 800
            psz.Height = 400
            .DefaultPageSettings.PaperSize = psz
            .DefaultPageSettings.Margins.Top = 0

        End With

        ' Blocks until the preview window closes. Each page the preview needs is drawn at that
        ' point from the out loaded above.
        PrintPreviewDialog1.ShowDialog()

    End Sub
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        Using graphics = e.Graphics
            Dim pageFamily As String = "Arial"
            Dim StartX As Integer = 10
            Dim StartY As Integer = 100
            Dim bs As String = "regular"
            Dim h As String = "bold"
            ' StartX is the running row position and advances as rows are drawn, while StartY plus
            ' an offset picks the column. For example, the employee code is at +5 and the receipt
            ' number at +400 and +475 on the same row.
            prnt.Drline(graphics, StartY, StartX, StartY, StartX + 380)
            prnt.Drline(graphics, StartY, StartX, StartY + 550, StartX)
            prnt.Heading(graphics, StartY, StartX + 10, 500, 40, 10, "Blue", "")
            StartX = StartX + 10

            prnt.SubHeading(graphics, StartY + 50, StartX, 400, 40, 7, "", "Blue")
            StartX = StartX + 10
            prnt.WriteString(graphics, StartY + 250, StartX + 40, 80, 20, pageFamily, 8, h, "left", "Receipt", "black")

            Dim ct = New class_trans

            ' Single quotes in sub_code are doubled so they stay inside the SQL string literal of
            ' the memb_id filter.
            Dim mem = ct.GetMembno(" and memb_id='" & Replace(out(0)("sub_code").ToString(), "'", "''") & "' ")

            Dim style As FontStyle = FontStyle.Italic
            StartX = StartX + 55
            prnt.Drline(graphics, StartY, StartX, StartY + 550, StartX)
            StartX = StartX + 15
            prnt.WriteString(graphics, StartY + 5, StartX, 200, 20, pageFamily, 8, h, "left", "Employee Code     :  " & mem(0)("emp_code"), "black")
            prnt.WriteString(graphics, StartY + 400, StartX, 80, 20, pageFamily, 8, h, "left", "Receipt No:", "black")
            ' The receipt number is printed in red with an "A " prefix.
            prnt.WriteString(graphics, StartY + 475, StartX, 100, 20, pageFamily, 10, h, "left", "A " & out(0)("receipt_no"), "Red")
            StartX = StartX + 20
            prnt.WriteString(graphics, StartY + 5, StartX, 200, 20, pageFamily, 8, h, "left", "Member No.           :  " & mem(0)("memb_no"), "black")
            prnt.WriteString(graphics, StartY + 400, StartX, 200, 20, pageFamily, 8, h, "left", "Date          :  " & out(0)("t_date"), "black")
            StartX = StartX + 20
            prnt.WriteString(graphics, StartY + 5, StartX, 200, 20, pageFamily, 8, h, "left", "Name                     :  " & out(0)("payee"), "black")

            prnt.Drline(graphics, StartY, StartX + 15, StartY + 550, StartX + 15)


            StartX = StartX + 20

            prnt.Drline(graphics, StartY, StartX + 15, StartY + 550, StartX + 15)


            ''''''''''''''''''''table'''''''''''''
            prnt.WriteString(graphics, StartY + 5, StartX, 40, 20, pageFamily, 8, h, "center", "No.", "black")
            prnt.Drline(graphics, StartY + 42, StartX - 5, StartY + 42, StartX + 140)
            prnt.WriteString(graphics, StartY + 50, StartX, 300, 20, pageFamily, 8, h, "center", "Description", "black")
            prnt.Drline(graphics, StartY + 440, StartX - 5, StartY + 440, StartX + 140)
            prnt.WriteString(graphics, StartY + 441, StartX, 100, 20, pageFamily, 8, h, "center", "Amount", "black")

            Dim sum As Double
            ' One line is drawn per transaction row, numbered from 1, and each row's amount is
            ' added to sum. For example, rows of 150 and 50 give a sum of 200.
            For style = 0 To out.Rows.Count - 1 Step 1
                StartX = StartX + 20
                prnt.WriteString(graphics, StartY + 5, StartX, 40, 20, pageFamily, 8, bs, "left", style + 1, "black")
                prnt.WriteString(graphics, StartY + 44, StartX, 300, 20, pageFamily, 8, bs, "left", out(style)("description"), "black")
                prnt.WriteString(graphics, StartY + 340, StartX, 180, 20, pageFamily, 8, bs, "right", out(style)("amount"), "black")
                sum = sum + out(style)("amount")

            Next
            ' Skips a fixed 100 below the last item before drawing the closing rule, so the table
            ' keeps some blank space whatever the row count.
            StartX = StartX + 100
            prnt.Drline(graphics, StartY + 42, StartX, StartY + 550, StartX)

            prnt.WriteString(graphics, StartY + 390, 5 + StartX, 180, 20, pageFamily, 8, h, "left", "Total", "black")
            ' FormatNumber with 2 decimals shows a sum of 200 as "200.00".
            prnt.WriteString(graphics, StartY + 340, 5 + StartX, 180, 20, pageFamily, 8, h, "right", FormatNumber(sum, 2), "black")

            StartX = StartX + 20
            prnt.Drline(graphics, StartY, StartX, StartY + 550, StartX)
            StartX = StartX + 20
            prnt.WriteString(graphics, StartY + 42, StartX, 130, 20, pageFamily, 8, style, "left", "Received the sum of Rs.     ", "Navy")
            ' Here the raw sum is printed without formatting, so 200 appears as "200/-" while the
            ' total cell shows "200.00".
            prnt.WriteString(graphics, StartY + 167, StartX, 150, 20, pageFamily, 9, h, "left", sum & "/-", "Navy")

            ' The same sum is passed to AmountInWords and wrapped as "( ... only )".
            prnt.WriteString(graphics, StartY + 210, StartX, 250, 20, pageFamily, 7, h, "left", "(" & AmountInWords(sum, Nothing, Nothing) & " only )", "Navy")
            StartX = StartX + 20
            prnt.Drline(graphics, StartY, StartX, StartY + 550, StartX)

            StartX = StartX + 20

            prnt.WriteString(graphics, StartY + 20, StartX + 15, 250, 20, pageFamily, 8, "r", "left", "Seal", "black")
            prnt.WriteString(graphics, StartY + 470, StartX + 15, 250, 20, pageFamily, 8, "r", "left", "Treasurer", "black")


            StartX = StartX + 30
            prnt.Drline(graphics, StartY, StartX, StartY + 550, StartX)

            ' The closing border runs from the fixed start 10 to the final StartX, so its length
            ' grows with the number of item rows.
            prnt.Drline(graphics, StartY + 550, 10, StartY + 550, StartX)
            prnt.Footer(graphics, StartY + 5, StartX + 1)


        End Using

    End Sub

    Private Sub btn_print_Click(sender As Object, e As EventArgs) Handles btn_print.Click
        ' The receipt being edited (it printed the fixed tid 1000168).
        PrintReceipt(Val(txt_tid.Text), 0)
    End Sub

    Private Sub Panel5_Paint(sender As Object, e As PaintEventArgs) Handles Panel5.Paint

    End Sub
End Class
