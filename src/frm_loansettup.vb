''' <summary>
''' A Windows form for creating, listing, editing and deleting loan setup records. The grid is
''' loaded through class_entity.GetLoansetup, and clicking a "Select" cell loads that record into
''' the fields through FillForm. Selecting a record also swaps the visible buttons from Save/Close
''' to Edit/Delete/Clear. Save validates the fields, fills a class_loan and calls LoanSetupSave,
''' passing dmid -1 for a new record or the selected id when editing. txt_dmid holds the selected
''' record's id and is the state shared by Edit, Delete and Save, which empties it only when the
''' save succeeds.
''' </summary>
Public Class frm_loansettup

    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Panel1.Paint

    End Sub

    ''' <summary>
    ''' Close is hidden and disabled while a record is selected, so this runs only in entry mode.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles btn_close.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Calls Save with the default dmid of -1, so this button always saves a new record.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        Save()
    End Sub

    ''' <summary>
    ''' Every failed check is collected before anything is shown, so one message box lists all
    ''' problems; for example, an empty loan type with code "AB" reports both.
    ''' </summary>
    Private Sub Save(Optional dmid As Long = -1)
        Dim errMsg As String = ""
        If txt_loan_type.Text = "" Then
            errMsg = "Please enter the loan type." + vbNewLine
        End If

        If txt_max_installment.Text = "" Then
            errMsg = errMsg + "Please enter the maximum noof installment." + vbNewLine
        End If

        If txt_rate_intrst.Text = "" Then
            errMsg = errMsg + "Please enter the Interst rate"
        End If
        If txt_emi_due_dt.Text = "" Then
            errMsg = errMsg + "Please enter the last date"
        End If
        ' Len counts characters, so "PL1" passes while "PL" or "PLAN" fails, and spaces count as
        ' characters.
        If Len(txt_loan_code.Text) <> 3 Then
            errMsg = errMsg + "Code must contain 3 letters"
        End If
        If (errMsg <> "") Then
            MsgBox(errMsg)
            Exit Sub
        End If
        ' dm_type and dm_status are fixed values for every record saved from this form.
        Dim cls As New class_loan
        cls.dm_date = txt_dt.Value
        cls.dm_type = 5
        cls.dm_status = 11
        cls.loanType = txt_loan_type.Text
        ' Both ids receive dmid, so a new record carries -1 in each and an edit carries the
        ' selected record's id.
        cls.dm_id = Val(dmid)
        cls.old_dm_id = Val(dmid)
        cls.loan_date = txt_dt.Value
        cls.loan_code = txt_loan_code.Text
        ' The form resets rad_salary after each save, clear and delete, so one recovery mode is
        ' normally checked here.
        If rad_salary.Checked = True Then
            cls.loanRecType = "Salary"
        End If
        If rad_cash.Checked = True Then
            cls.loanRecType = "Cash"
        End If
        If rad_both.Checked = True Then
            cls.loanRecType = "Both"
        End If
        ' Penalty interest is not validated, so it can reach class_loan as an empty string.
        cls.maxNoInstall = txt_max_installment.Text
        cls.intrstRate = txt_rate_intrst.Text
        cls.penaltyIntrst = txt_penalty_intrst.Text

        cls.dueDtEmi = txt_emi_due_dt.Text

        ' The grid is reloaded before the fields are cleared, and emptying txt_dmid is the signal
        ' btn_edit_Click uses to tell that the save worked; loan code and date keep their values.
        If cls.LoanSetupSave() Then
            MsgBox("Success.")
            FillGridview()
            txt_dmid.Text = ""
            txt_loan_type.Text = ""
            txt_max_installment.Text = ""
            txt_rate_intrst.Text = ""
            txt_penalty_intrst.Text = ""
            txt_emi_due_dt.Text = ""

            rad_salary.Checked = True
        Else
            MsgBox("Sorry..!Something wrong.")
        End If
    End Sub

    ''' <summary>
    ''' The picker shows dates as day-month-year, for example 05-03-2024.
    ''' </summary>
    Private Sub frm_loansettup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txt_dt.Format = DateTimePickerFormat.Custom
        txt_dt.CustomFormat = "dd-MM-yyyy"
        FillGridview()
    End Sub

    ''' <summary>
    ''' An empty filter returns every setup row, and the grid is cleared first, so repeated
    ''' refreshes never duplicate rows.
    ''' </summary>
    Private Sub FillGridview()

        Dim cls As New class_entity
        Dim dt As DataTable = cls.GetLoansetup("")
        datagrid_loan.Rows.Clear()
        If dt.Rows.Count > 0 Then
            For i As Integer = 0 To dt.Rows.Count - 1
                Dim n As Integer = datagrid_loan.Rows.Add()
                datagrid_loan.Rows(n).Cells("grid_loan_type").Value = dt(i)("loan_type")
                datagrid_loan.Rows(n).Cells("grid_rec_mode").Value = dt(i)("recov_mode")
                datagrid_loan.Rows(n).Cells("grid_max_repay").Value = dt(i)("max_no_install")
                datagrid_loan.Rows(n).Cells("grid_rate_intrst").Value = dt(i)("rate_intrest_annum")
                ' The literal "Select" is the marker that CellClick looks for, and grid_dmid
                ' carries the record id it reads.
                datagrid_loan.Rows(n).Cells("btn_slct").Value = "Select"
                datagrid_loan.Rows(n).Cells("grid_dmid").Value = dt(i)("dm_id")
            Next
        End If
    End Sub

    Private Sub datagrid_loan_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles datagrid_loan.CellContentClick

    End Sub

    ''' <summary>
    ''' Any cell click switches to edit mode, but only a "Select" cell loads a record; clicking a
    ''' loan type cell shows the edit buttons and leaves the fields unchanged.
    ''' </summary>
    Private Sub datagrid_loan_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles datagrid_loan.CellClick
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
        Dim dmid As Integer = -1

        ' Convert.ToString turns a null cell value into an empty string, so blank cells fall
        ' through without loading anything.
        If Convert.ToString(datagrid_loan.CurrentCell.Value) = "Select" Then
            dmid = datagrid_loan.CurrentRow.Cells("grid_dmid").Value
            Dim cls As New class_entity
            FillForm(dmid)
        End If
    End Sub

    ''' <summary>
    ''' The id is appended to GetLoansetup's filter after Val, so only a number goes into the
    ''' clause; with no matching row, the form returns to entry mode.
    ''' </summary>
    Private Sub FillForm(dmid As Long)
        Dim cls As New class_entity
        Dim dt As DataTable = cls.GetLoansetup(" and ls.dm_id=" & Val(dmid))
        If dt.Rows.Count = 0 Then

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
            Exit Sub

        End If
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
        ' Only loan_code and penalty_intrst are checked for DBNull, and the other columns are
        ' assigned directly from the first row.
        txt_loan_type.Text = dt(0)("loan_type")
        txt_max_installment.Text = dt(0)("max_no_install")
        txt_rate_intrst.Text = dt(0)("rate_intrest_annum")
        txt_emi_due_dt.Text = dt(0)("emi_due_date")
        txt_dt.Value = dt(0)("eff_date")
        txt_dmid.Text = dt(0)("dm_id")
        txt_typeid.Text = dt(0)("type_id")
        txt_acc_code.Text = dt(0)("acc_code")
        txt_share_ratio.Text = dt(0)("share_ratio")
        If Not IsDBNull(dt(0)("loan_code")) Then
            txt_loan_code.Text = dt(0)("loan_code")
        End If
        If Not IsDBNull(dt(0)("penalty_intrst")) Then
            txt_penalty_intrst.Text = dt(0)("penalty_intrst")
        End If
        ' These are the same three strings Save writes, and any other value leaves the radio
        ' buttons as they were.
        If dt(0)("recov_mode") = "Cash" Then
            rad_cash.Checked = True
        End If
        If dt(0)("recov_mode") = "Salary" Then
            rad_salary.Checked = True
        End If
        If dt(0)("recov_mode") = "Both" Then
            rad_both.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Returns the form to entry mode without saving, and loan code and date are left as they were.
    ''' </summary>
    Private Sub btn_clear_Click(sender As Object, e As EventArgs) Handles btn_clear.Click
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

        txt_dmid.Text = ""
        txt_loan_type.Text = ""
        txt_max_installment.Text = ""
        txt_rate_intrst.Text = ""
        txt_penalty_intrst.Text = ""
        txt_emi_due_dt.Text = ""

        rad_salary.Checked = True
    End Sub

    ''' <summary>
    ''' txt_dmid is filled only by FillForm, so an empty value means no record was loaded.
    ''' </summary>
    Private Sub btn_edit_Click(sender As Object, e As EventArgs) Handles btn_edit.Click
        If txt_dmid.Text = "" Then
            MsgBox("Didn't select anything.")
            Exit Sub
        End If

        ' Save empties txt_dmid only on success, so the reset below runs only after a successful save.
        Save(Val(txt_dmid.Text))
        If txt_dmid.Text <> "" Then
            Exit Sub
        End If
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
        txt_dmid.Text = ""
        txt_loan_type.Text = ""
        txt_max_installment.Text = ""
        txt_rate_intrst.Text = ""
        txt_penalty_intrst.Text = ""
        txt_emi_due_dt.Text = ""

        rad_salary.Checked = True

        ' Reloads the grid after the reset so it reflects the edited record.
        FillGridview()
    End Sub


    ''' <summary>
    ''' Deletes through class_dm using the id in txt_dmid, then resets the form and reloads the
    ''' grid; if deletion fails, the form keeps the selected record.
    ''' </summary>
    Private Sub btn_delete_Click(sender As Object, e As EventArgs) Handles btn_delete.Click
        Dim result As MsgBoxResult = MsgBox("Are you sure you want to delete this item?", vbYesNo)

        ' vbYesNo allows only Yes or No, so any answer other than No goes ahead with the delete.
        If result = MsgBoxResult.No Then
            Exit Sub
        End If
        Dim cls As New class_dm
        If cls.DeleteData(txt_dmid.Text) = False Then
            MsgBox("Error in deletion")
            Exit Sub
        End If
        MsgBox("Deleted.")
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
        txt_dmid.Text = ""
        txt_loan_type.Text = ""
        txt_max_installment.Text = ""
        txt_rate_intrst.Text = ""
        txt_penalty_intrst.Text = ""
        txt_emi_due_dt.Text = ""

        rad_salary.Checked = True

        FillGridview()

    End Sub

    Private Sub txt_max_installment_TextChanged(sender As Object, e As EventArgs) Handles txt_max_installment.TextChanged

    End Sub

    Private Sub txt_sale_prft_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub txt_sale_prft_LostFocus(sender As Object, e As EventArgs)

    End Sub

    Private Sub txt_sale_prft_GotFocus(sender As Object, e As EventArgs)

    End Sub

    Private Sub Label7_Click(sender As Object, e As EventArgs) Handles Label7.Click

    End Sub
End Class
