''' <summary>
''' Records loans that already exist. The user picks a loan type, enters a borrower and the loan
''' figures, and saves through class_loan, while a grid lists the chosen type's existing loans.
''' Choosing a type looks up its account code into txt_acc_code, and FillGrid filters by that code,
''' so nothing is listed until a type is chosen. Clicking a row's Select cell loads that record
''' through FillForm, which stores its ids in txt_dmid and txt_tid for edit and delete, and switches
''' the buttons to edit mode until Clear switches them back. Leave and KeyUp handlers look up
''' borrowers and guarantors by member number, restrict numeric boxes to digit keys, and derive
''' insurance and period.
''' </summary>
Public Class frm_existing_loan
    Private Sub Panel2_Paint(sender As Object, e As PaintEventArgs) Handles Panel2.Paint

    End Sub
    ''' <summary>
    ''' Adds one message per empty required box and shows them all at once; nothing is saved while
    ''' any remains. dmid is -1 from the save button and the loaded record's id from edit, and it
    ''' goes into both dm_id and old_dm_id. On success the grid is reloaded and Clear empties
    ''' txt_dmid, which is how btn_edit_Click tells that the save went through.
    ''' </summary>
    Private Sub Save(Optional dmid As Long = -1)
        Dim err_msg As String = ""
        If txt_empcode.Text = "" Then
            err_msg = "Please enter the employee code" & vbNewLine
        End If
        If (txt_borrowr.Text = "") Then
            err_msg = err_msg & "Please enter the name of borrower" & vbNewLine
        End If
        If (txt_intrst_rt.Text = "") Then
            err_msg = err_msg & "Please enter the interest rate" & vbNewLine
        End If
        If (txt_balance.Text = "") Then
            err_msg = err_msg & "Please enter the balance amount" & vbNewLine
        End If
        If (txt_loan_amnt.Text = "") Then
            err_msg = err_msg & "Please enter the loan amount" & vbNewLine
        End If
        If (txt_emi.Text = "") Then
            err_msg = err_msg & "Please enter the emi" & vbNewLine

        End If

        If (err_msg <> "") Then
            MsgBox(err_msg)
            Exit Sub
        End If
        Dim le As New class_loan
        le.emp_code = txt_empcode.Text
        le.dm_id = Val(dmid)
        le.old_dm_id = Val(dmid)
        le.dm_date = txt_dt.Value
        le.loanType = cmb_loantype.SelectedValue
        ' dm_type is fixed at 15 for every record saved from this form.
        le.dm_type = 15

        ' ent_id is only filled in by FillEmployee, txt_mem_no_Leave or FillForm; typing a name
        ' into the borrower box does not set it.
        le.ent_id = txt_entid.Text
        If Not le.SaveExistingLoan() Then
            MsgBox("Error...")
            Exit Sub
        End If

        MsgBox("Success..")
        FillGrid()
        Clear()
    End Sub
    ''' <summary>
    ''' Puts the form back into new-entry mode, the reverse of grid_view_CellClick: save and close
    ''' are shown, edit, delete and clear are hidden, the entry boxes are emptied and the date goes
    ''' to now. The loan type, txt_acc_code, txt_mem_no and txt_insurance keep their values, so the
    ''' grid still matches the chosen type.
    ''' </summary>
    Private Sub Clear()
        btn_edit.Enabled = False
        btn_edit.Visible = False
        btn_delete.Enabled = False
        btn_delete.Visible = False
        btn_clear.Enabled = False
        btn_clear.Visible = False
        btn_save.Visible = True
        btn_save.Enabled = True
        btn_close.Visible = True
        btn_close.Enabled = True
        btn_edit.Enabled = False
        btn_edit.Visible = False
        btn_delete.Enabled = False
        btn_delete.Visible = False
        btn_clear.Enabled = False
        btn_clear.Visible = False
        btn_save.Visible = True
        btn_save.Enabled = True
        btn_close.Visible = True
        btn_close.Enabled = True
        txt_empcode.Text = ""
        txt_borrowr.Text = ""
        txt_entid.Text = ""
        txt_loan_amnt.Text = ""
        txt_balance.Text = ""
        txt_dt.Value = Now
        txt_emi.Text = ""
        txt_loan_no.Text = ""

        txt_guar1.Text = ""
        txt_guarno_1.Text = ""
        txt_guartr2.Text = ""
        txt_guar_no2.Text = ""
        txt_period.Text = ""
        txt_intrst_rt.Text = ""
        ' The selected entry's ids go too, or the next save replaces that entry.
        txt_tid.Text = ""
        txt_dmid.Text = ""
    End Sub
    ''' <summary>
    ''' Looks the member up by the numeric value of the employee code and, on a match, copies code,
    ''' name, entity id and member number into the form; with no match every box keeps what it had.
    ''' Val turns an empty box or the Search text into 0.
    ''' </summary>
    Private Sub FillEmployee()
        Dim tb As New DataTable
        Dim ce As New class_entity
        tb = ce.GetMember(" and emp_code=" & Val(txt_empcode.Text))
        If tb.Rows.Count > 0 Then
            txt_empcode.Text = tb(0)("emp_code")
            txt_borrowr.Text = tb(0)("ent_name")
            txt_entid.Text = tb(0)("ent_id")
            txt_mem_no.Text = tb(0)("memb_no")
        End If
    End Sub

    Private Sub txt_empcode_TextChanged(sender As Object, e As EventArgs) Handles txt_empcode.TextChanged

    End Sub

    Private Sub txt_empcode_KeyUp(sender As Object, e As KeyEventArgs) Handles txt_empcode.KeyUp

    End Sub

    ''' <summary>
    ''' The gray Search text is removed by the focus handlers. The combo is filled before FillGrid,
    ''' but FillGrid returns at once while index 0 is selected, so the grid starts empty. The date
    ''' picker starts on a fixed value and shows day-month-year.
    ''' </summary>
    Private Sub frm_existing_loan_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If txt_empcode.Text = "" Then
            txt_empcode.Text = "Search"
            txt_empcode.ForeColor = Color.Gray
        End If
        Dim ce As New class_entity
        CreateCombo(ce.GetLoansetup(""), cmb_loantype, "type_id", "loan_type", "0")
        txt_dt.Format = DateTimePickerFormat.Custom
        txt_dt.CustomFormat = "dd-MM-yyyy"
        txt_dt.Value = New Date(2025, 2, 28)
        FillGrid()

        btn_save.FlatStyle = FlatStyle.Flat
        btn_save.ForeColor = Color.Black
        btn_save.FlatAppearance.BorderColor = Color.FromArgb(42, 65, 103)
        btn_save.FlatAppearance.MouseOverBackColor = Color.FromArgb(42, 65, 103)

        btn_edit.FlatStyle = FlatStyle.Flat
        btn_edit.ForeColor = Color.Black
        btn_edit.FlatAppearance.BorderColor = Color.FromArgb(42, 65, 103)
        btn_edit.FlatAppearance.MouseOverBackColor = Color.FromArgb(42, 65, 103)

        btn_delete.FlatStyle = FlatStyle.Flat
        btn_delete.ForeColor = Color.Black
        btn_delete.FlatAppearance.BorderColor = Color.FromArgb(42, 65, 103)
        btn_delete.FlatAppearance.MouseOverBackColor = Color.FromArgb(42, 65, 103)

        btn_clear.FlatStyle = FlatStyle.Flat
        btn_clear.ForeColor = Color.Black
        btn_clear.FlatAppearance.BorderColor = Color.FromArgb(42, 65, 103)
        btn_clear.FlatAppearance.MouseOverBackColor = Color.FromArgb(42, 65, 103)

        btn_close.FlatStyle = FlatStyle.Flat
        btn_close.ForeColor = Color.Black
        btn_close.FlatAppearance.BorderColor = Color.FromArgb(42, 65, 103)
        btn_close.FlatAppearance.MouseOverBackColor = Color.FromArgb(42, 65, 103)
        cmb_loantype.Select()
    End Sub

    Private Sub txt_empcode_GotFocus(sender As Object, e As EventArgs) Handles txt_empcode.GotFocus
        ' Only the untouched Search text is removed, so a typed code is kept.
        If (txt_empcode.Text = "Search") Then
            txt_empcode.Text = ""
            txt_empcode.ForeColor = Color.Black
        End If
    End Sub

    Private Sub txt_empcode_LostFocus(sender As Object, e As EventArgs) Handles txt_empcode.LostFocus
        ' This also only removes the Search text; nothing puts it back when the box is left empty.
        If (txt_empcode.Text = "Search") Then
            txt_empcode.Text = ""
            txt_empcode.ForeColor = Color.Black
        End If
    End Sub

    Private Sub cmb_loantype_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_loantype.SelectedIndexChanged

    End Sub

    Private Sub cmb_loantype_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmb_loantype.SelectedValueChanged
        ' Index 0 counts as no type chosen and is ignored. Setting SelectedValue in code, as
        ' FillForm does, also runs this handler.
        If cmb_loantype.SelectedIndex = 0 Then
            Exit Sub
        End If
        If cmb_loantype.SelectedIndex > 0 Then
            Dim ce As New class_entity
            Dim v As Object = cmb_loantype.SelectedValue
            ' The first setup row is read directly, so every listed type needs a setup row. The
            ' account code must be in txt_acc_code before FillGrid runs, because the grid is
            ' filtered by it.
            Dim tb As DataTable = ce.GetLoansetup(" and type_id= " & v)
            txt_acc_code.Text = tb(0)("acc_code")
            FillGrid()
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        ' -1 marks a new record rather than an edit of a loaded one.
        Save(-1)
    End Sub

    Private Sub txt_loan_amnt_TextChanged(sender As Object, e As EventArgs) Handles txt_loan_amnt.TextChanged

    End Sub

    Private Sub txt_balance_TextChanged(sender As Object, e As EventArgs) Handles txt_balance.TextChanged

    End Sub

    Private Sub txt_period_TextChanged(sender As Object, e As EventArgs) Handles txt_period.TextChanged

    End Sub

    Private Sub txt_guar1_TextChanged(sender As Object, e As EventArgs) Handles txt_guar1.TextChanged

    End Sub

    Private Sub txt_period_KeyUp(sender As Object, e As KeyEventArgs) Handles txt_period.KeyUp
        ' KeyUp runs after the character is already in the box. Keys 48–57 are the top-row digits,
        ' 96–105 the numpad digits, 8 Backspace, 46 Delete, 16 Shift, 35–40 End, Home and the
        ' arrows, plus Tab. Any other key, including the decimal point, empties the whole field.
        ' The other numeric boxes repeat this same test; the interest rate also takes the decimal
        ' point (110 and 190).
        If Not (e.KeyValue >= 48 And e.KeyValue <= 57 _
            Or e.KeyValue >= 96 And e.KeyValue <= 105 _
            Or e.KeyValue = 8 Or e.KeyValue = 46 _
            Or e.KeyValue = 16 Or e.KeyValue >= 35 And e.KeyValue <= 40 _
            Or e.KeyData = System.Windows.Forms.Keys.Tab) Then
            MsgBox("Enter Number")
            txt_period.Text = ""
        End If
    End Sub

    Private Sub txt_loan_amnt_KeyUp(sender As Object, e As KeyEventArgs) Handles txt_loan_amnt.KeyUp
        If Not (e.KeyValue >= 48 And e.KeyValue <= 57 _
            Or e.KeyValue >= 96 And e.KeyValue <= 105 _
            Or e.KeyValue = 8 Or e.KeyValue = 46 _
            Or e.KeyValue = 16 Or e.KeyValue >= 35 And e.KeyValue <= 40 _
            Or e.KeyData = System.Windows.Forms.Keys.Tab) Then
            MsgBox("Then Numbers only")
            txt_loan_amnt.Text = ""
        End If
        ' The insurance follows the loan amount (GetLoanInsurance had no caller).
        txt_insurance.Text = GetLoanInsurance(Val(txt_loan_amnt.Text))
    End Sub
    ''' <summary>
    ''' Insurance is 0.7 percent of the amount plus 0.5, rounded to a whole number and then held
    ''' between 100 and 2000. For 20100: 140.7 + 0.5 = 141.2, which rounds to 141. For 5000 the
    ''' result is about 36 and is raised to 100; for 500000 it is about 3500 and is cut to 2000.
    ''' </summary>
    Private Function GetLoanInsurance(amt As Double) As Double
        Dim val As Double
        val = Math.Round((amt * 0.7 / 100 + 0.5), 0)
        If val < 100 Then
            val = 100
        ElseIf val > 2000 Then
            val = 2000
        End If

        Return val
    End Function
    Private Sub txt_balance_KeyUp(sender As Object, e As KeyEventArgs) Handles txt_balance.KeyUp
        If Not (e.KeyValue >= 48 And e.KeyValue <= 57 _
            Or e.KeyValue >= 96 And e.KeyValue <= 105 _
            Or e.KeyValue = 8 Or e.KeyValue = 46 _
            Or e.KeyValue = 16 Or e.KeyValue >= 35 And e.KeyValue <= 40 _
            Or e.KeyData = System.Windows.Forms.Keys.Tab) Then
            MsgBox("Then Numbers only")
            txt_balance.Text = ""
        End If
    End Sub

    Private Sub txt_intrst_rt_TextChanged(sender As Object, e As EventArgs) Handles txt_intrst_rt.TextChanged

    End Sub

    Private Sub txt_intrst_rt_Layout(sender As Object, e As LayoutEventArgs) Handles txt_intrst_rt.Layout

    End Sub

    Private Sub txt_intrst_rt_KeyUp(sender As Object, e As KeyEventArgs) Handles txt_intrst_rt.KeyUp
        If Not (e.KeyValue >= 48 And e.KeyValue <= 57 _
            Or e.KeyValue >= 96 And e.KeyValue <= 105 _
            Or e.KeyValue = 8 Or e.KeyValue = 46 _
            Or e.KeyValue = 16 Or e.KeyValue >= 35 And e.KeyValue <= 40 Or e.KeyValue = 110 Or e.KeyValue = 190 _
            Or e.KeyData = System.Windows.Forms.Keys.Tab) Then
            MsgBox("Then Numbers only")
            txt_intrst_rt.Text = ""
        End If
    End Sub

    Private Sub txt_emi_TextChanged(sender As Object, e As EventArgs) Handles txt_emi.TextChanged

    End Sub

    Private Sub txt_emi_KeyUp(sender As Object, e As KeyEventArgs) Handles txt_emi.KeyUp
        If Not (e.KeyValue >= 48 And e.KeyValue <= 57 _
            Or e.KeyValue >= 96 And e.KeyValue <= 105 _
            Or e.KeyValue = 8 Or e.KeyValue = 46 _
            Or e.KeyValue = 16 Or e.KeyValue >= 35 And e.KeyValue <= 40 _
            Or e.KeyData = System.Windows.Forms.Keys.Tab) Then
            MsgBox("Then Numbers only")
            txt_emi.Text = ""
        End If
    End Sub

    Private Sub txt_guarno_1_TextChanged(sender As Object, e As EventArgs) Handles txt_guarno_1.TextChanged

    End Sub

    Private Sub txt_guarno_1_KeyUp(sender As Object, e As KeyEventArgs) Handles txt_guarno_1.KeyUp
        If Not (e.KeyValue >= 48 And e.KeyValue <= 57 _
            Or e.KeyValue >= 96 And e.KeyValue <= 105 _
            Or e.KeyValue = 8 Or e.KeyValue = 46 _
            Or e.KeyValue = 16 Or e.KeyValue >= 35 And e.KeyValue <= 40 _
            Or e.KeyData = System.Windows.Forms.Keys.Tab) Then
            MsgBox("Then Numbers only")
            txt_guarno_1.Text = ""
        End If
    End Sub

    Private Sub txt_guar_no2_TextChanged(sender As Object, e As EventArgs) Handles txt_guar_no2.TextChanged

    End Sub

    Private Sub txt_guar_no2_KeyUp(sender As Object, e As KeyEventArgs) Handles txt_guar_no2.KeyUp
        If Not (e.KeyValue >= 48 And e.KeyValue <= 57 _
            Or e.KeyValue >= 96 And e.KeyValue <= 105 _
            Or e.KeyValue = 8 Or e.KeyValue = 46 _
            Or e.KeyValue = 16 Or e.KeyValue >= 35 And e.KeyValue <= 40 _
            Or e.KeyData = System.Windows.Forms.Keys.Tab) Then
            MsgBox("Then Numbers only")
            txt_guar_no2.Text = ""
        End If

    End Sub
    ''' <summary>
    ''' Rebuilds the grid from nothing: old rows are cleared, then one row is added per record for
    ''' the chosen account code with loan_id below 1000. Nothing loads while the combo is on index
    ''' 0. The dmid cell keeps each record's dm_id for grid_view_CellClick, and the btn_select
    ''' cell's text Select is how a click on it is recognised.
    ''' </summary>
    Private Sub FillGrid()
        If (cmb_loantype.SelectedIndex = 0) Then
            Exit Sub

        End If

        Dim ctrans As New class_trans
        ' Val turns an empty txt_acc_code into 0, and the query then uses 0 as the account code.
        Dim tb As DataTable = ctrans.GetExistingLoanShort(" and la.loan_id < 1000 and acc_code=" & Val(txt_acc_code.Text))
        Dim i As Int32, rowindex As Int32
        grid_view.Rows.Clear()
        grid_view.RowTemplate.Height = 30


        If tb.Rows.Count > 0 Then
            For i = 0 To tb.Rows.Count - 1
                rowindex = grid_view.Rows.Add()
                grid_view.Rows(rowindex).Cells("emp_code").Value = tb(i)("emp_code")
                grid_view.Rows(rowindex).Cells("memb_no").Value = tb(i)("memb_no")
                grid_view.Rows(rowindex).Cells("borrower").Value = tb(i)("ent_name")
                grid_view.Rows(rowindex).Cells("ln_amnt").Value = tb(i)("loan_amount")
                grid_view.Rows(rowindex).Cells("interest").Value = tb(i)("loan_interest")
                grid_view.Rows(rowindex).Cells("emi").Value = tb(i)("loan_emi")
                grid_view.Rows(rowindex).Cells("balance").Value = tb(i)("principal")
                grid_view.Rows(rowindex).Cells("dmid").Value = tb(i)("dm_id")
                grid_view.Rows(rowindex).Cells("btn_select").Value = "Select"
            Next
        End If
    End Sub

    ''' <summary>
    ''' Loads one record by dm_id. The first row gives the loan fields and the first guarantor, and
    ''' a second row, if present, gives the second guarantor; a null guarantor on the first row
    ''' leaves both guarantor boxes untouched.
    ''' </summary>
    Private Sub FillForm(dmid As Long)
        Dim ctrans As New class_trans
        Dim tb As DataTable = ctrans.GetExistingLoan(" and la.loan_id < 1000 and la.dm_id=" & dmid)
        If tb.Rows.Count > 0 Then
            txt_empcode.Text = tb(0)("emp_code")
            txt_mem_no.Text = tb(0)("memb_no")
            txt_borrowr.Text = tb(0)("ent_name")
            txt_loan_no.Text = tb(0)("loan_no")
            txt_loan_amnt.Text = tb(0)("loan_amount")
            txt_balance.Text = tb(0)("principal")
            txt_intrst_rt.Text = tb(0)("loan_interest")
            txt_emi.Text = tb(0)("loan_emi")
            txt_dt.Value = tb(0)("pay_dt")
            txt_insurance.Text = tb(0)("insurance")
            txt_period.Text = tb(0)("loan_period")
            If Not IsDBNull(tb(0)("gurantor")) Then
                txt_guar1.Text = tb(0)("gurantor")
                txt_guarno_1.Text = tb(0)("guar_memb_no")
                ' A loan with one guarantor has no second row.
                If tb.Rows.Count > 1 Then txt_guartr2.Text = tb(1)("gurantor") : txt_guar_no2.Text = tb(1)("guar_memb_no")
            End If

            txt_acc_code.Text = tb(0)("acc_code")
            txt_entid.Text = tb(0)("ent_id")
            txt_tid.Text = tb(0)("t_id")
            ' txt_dmid and txt_tid keep the ids that edit and delete use afterwards.
            txt_dmid.Text = dmid
            ' When the type differs, setting SelectedValue runs cmb_loantype_SelectedValueChanged,
            ' which rereads the account code from the loan setup and reloads the grid, so
            ' txt_acc_code ends up holding the setup's code.
            cmb_loantype.SelectedValue = tb(0)("type_id").ToString
            txt_borrowr.ReadOnly = True
            txt_empcode.ReadOnly = True
        End If


    End Sub
    Private Sub grid_view_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_view.CellContentClick

    End Sub

    ''' <summary>
    ''' Any click in the grid, on any cell, switches the buttons to edit mode. The record is loaded
    ''' only when the clicked cell's text is Select, so a click elsewhere hides save but leaves the
    ''' form as it was.
    ''' </summary>
    Private Sub grid_view_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_view.CellClick
        btn_edit.Enabled = True
        btn_edit.Visible = True
        btn_delete.Enabled = True
        btn_delete.Visible = True
        btn_clear.Enabled = True
        btn_clear.Visible = True
        btn_save.Visible = False
        btn_save.Enabled = False
        btn_close.Visible = False
        btn_close.Enabled = False

        Dim requestid As Int32 = -1
        If grid_view.CurrentCell IsNot Nothing AndAlso grid_view.CurrentCell.Value.ToString = "Select" Then
            requestid = grid_view.CurrentRow.Cells("dmid").Value
            FillForm(requestid)
        End If
    End Sub
    Private Sub btn_edit_Click(sender As Object, e As EventArgs) Handles btn_edit.Click
        Dim ids As String = txt_dmid.Text
        ' Clear leaves the id box empty, and Val gives 0 for that, so this catches the case where
        ' no record is loaded. The string id is converted to Long for Save.
        If Val(ids) < 1 Then
            MsgBox("You didn't select anyone for editing.")
        Else
            Save(ids)
            ' Save clears the id only when it succeeds; otherwise the loaded record stays on the form.
            If txt_dmid.Text = "" Then
                Clear()
                FillGrid()
            End If
        End If

    End Sub

    Private Sub btn_delete_Click(sender As Object, e As EventArgs) Handles btn_delete.Click
        If txt_dmid.Text = "" Then
            MsgBox("You didn't select anyone for delete.")
            Exit Sub
        End If
        If MsgBox("Are you sure you want to delete this item?", MsgBoxStyle.YesNo) = vbNo Then
            Exit Sub
        End If
        ' The dm record is deleted first by txt_dmid, and the transaction is deleted by txt_tid
        ' only if that worked, so when the second step fails the first has already happened. The
        ' form is cleared and the grid reloaded only when both succeed.
        Dim cd As New class_dm
        Dim ct As New class_trans
        If cd.DeleteData(txt_dmid.Text) Then
            If ct.DeleteTransData(txt_tid.Text) Then


                MsgBox("Success...")
                Clear()
                FillGrid()
            Else
                MsgBox("Error in deletion")
            End If
        Else
            MsgBox("Error in Deletion....")
        End If

    End Sub

    Private Sub btn_clear_Click(sender As Object, e As EventArgs) Handles btn_clear.Click
        Clear()
    End Sub

    Private Sub btn_close_Click(sender As Object, e As EventArgs) Handles btn_close.Click
        Me.Close()
    End Sub

    Private Sub txt_empcode_Leave(sender As Object, e As EventArgs) Handles txt_empcode.Leave
        ' Leaving the code fills in the borrower (nothing called FillEmployee).
        FillEmployee()
    End Sub

    Private Sub txt_loan_no_TextChanged(sender As Object, e As EventArgs) Handles txt_loan_no.TextChanged

    End Sub

    Private Sub txt_guarno_1_Leave(sender As Object, e As EventArgs) Handles txt_guarno_1.Leave
        Dim ce As New class_entity
        Dim tb As DataTable
        ' When the loan type's value is 2 nothing is checked.
        If cmb_loantype.SelectedValue = 2 Then

        Else
            ' The guarantor's member number is compared with the borrower's (it was the employee code).
            If (txt_mem_no.Text = txt_guarno_1.Text) Then
                MsgBox("Borrower and guarentor is same")
                txt_guarno_1.Text = ""
                Exit Sub
            End If
            ' An unknown number empties the box; a known one fills in the guarantor's name.
            tb = ce.GetMember(" and memb_no=" & Val(txt_guarno_1.Text))
            If tb.Rows.Count = 0 Then
                MsgBox("Not a valid employee Code")
                txt_guarno_1.Text = ""
                Exit Sub
            End If
            txt_guar1.Text = tb(0)("ent_name")

        End If

    End Sub

    ''' <summary>
    ''' These are the same checks as for the first guarantor, but they run for every loan type.
    ''' </summary>
    Private Sub txt_guar_no2_Leave(sender As Object, e As EventArgs) Handles txt_guar_no2.Leave
        Dim ce As New class_entity
        Dim tb As DataTable

        If (txt_mem_no.Text = txt_guar_no2.Text) Then
            MsgBox("Borrower and guarentor is same")
            txt_guar_no2.Text = ""
            Exit Sub
        End If
        tb = ce.GetMember(" and memb_no=" & Val(txt_guar_no2.Text))
        If tb.Rows.Count = 0 Then
            MsgBox("Not a valid employee Code")
            txt_guar_no2.Text = ""
            Exit Sub
        End If
        txt_guartr2.Text = tb(0)("ent_name")


    End Sub

    Private Sub txt_loan_amnt_Leave(sender As Object, e As EventArgs) Handles txt_loan_amnt.Leave
        ' The insurance is computed again on leaving, so an amount that arrived without a key
        ' release still gets its insurance.
        txt_insurance.Text = GetLoanInsurance(Val(txt_loan_amnt.Text))

    End Sub

    Private Sub txt_emi_Leave(sender As Object, e As EventArgs) Handles txt_emi.Leave
        ' Period is the loan amount divided by the EMI: 120000 / 5000 gives 24. The division is on
        ' Doubles, so an EMI of 0 or an empty box puts infinity or NaN in the text rather than
        ' raising an error, and uneven amounts give a fraction.
        txt_period.Text = Val(txt_loan_amnt.Text) / Val(txt_emi.Text)
    End Sub

    Private Sub txt_mem_no_TextChanged(sender As Object, e As EventArgs) Handles txt_mem_no.TextChanged

    End Sub

    Private Sub txt_mem_no_Leave(sender As Object, e As EventArgs) Handles txt_mem_no.Leave
        Dim ce As New class_entity
        Dim tb As New DataTable
        ' An empty box skips the lookup and leaves the new empty table. Leaving the member number
        ' blank therefore shows the not-valid message, empties the employee code and moves focus
        ' to it.
        If txt_mem_no.Text <> "" Then

            tb = ce.GetMember(" and memb_no=" & Val(txt_mem_no.Text))
        End If
        ' A match fills the same four boxes that FillEmployee does.
        If tb.Rows.Count > 0 Then
            txt_empcode.Text = tb(0)("emp_code")
            txt_borrowr.Text = tb(0)("ent_name")
            txt_entid.Text = tb(0)("ent_id")
            txt_mem_no.Text = tb(0)("memb_no")
        Else
            MsgBox("This employee code is not valid..")
            txt_empcode.Text = ""
            txt_empcode.Select()
        End If
    End Sub


End Class
