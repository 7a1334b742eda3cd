''' <summary>
''' A form that records a top-up on an existing loan and lists or deletes earlier top-ups. Leaving
''' the member number or employee code box runs Fillform, which looks up the loan and fills the text
''' boxes with its balance, accrued interest, available amount and instalments due. Those boxes are
''' the only state the methods share, so the lookup must run before the save button. btn_save_Click
''' checks the entries, then Save posts a voucher and calls LoanTopUpSave. FillGrid lists top-ups
''' between the two range dates, and clicking a row's "X" cell deletes that top-up.
''' </summary>
Public Class frm_loan_topup
    Private Sub Label3_Click(sender As Object, e As EventArgs) Handles Label3.Click

    End Sub

    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Panel1.Paint

    End Sub
    Private Sub frm_loan_topup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim cls_ent As New class_entity
        '-------Load Loan Type Combo
        CreateCombo(cls_ent.GetLoansetup(""), cmb_loantype, "type_id", "loan_type", "0")
        ' txt_dt's value is the end date for interest in Fillform, and Save sends its text as the
        ' transaction date, so this format shapes the date that Save sends.
        txt_dt.Format = DateTimePickerFormat.Custom
        txt_dt.CustomFormat = "dd-MM-yyyy"
        ' These two pickers give the date range that FillGrid passes to GetLoanTopups.
        DatePickerFormat(dt_from)
        DatePickerFormat(dt_to)

    End Sub

    ''' <summary>
    ''' Runs each time the bank controls are shown, so the bank list is reloaded on every switch
    ''' away from cash.
    ''' </summary>
    Private Sub Fillbank()
        Dim cls_ent As New class_entity
        With cls_ent
            '------Fill Banks
            CreateCombo(.GetLiveEntities(8), cmb_bank, "ent_id", "ent_name", "0")
        End With
    End Sub

    ''' <summary>
    ''' A member number above zero takes precedence over the employee code. For example, member 123
    ''' with loan type 1 gives " and memb_no=123 and loan_type_id=1". If neither number is positive,
    ''' the form is left unchanged.
    ''' </summary>
    Private Sub Fillform()
        Dim cls_trans As New class_trans
        Dim condition As String = ""
        If Val(Trim(txt_membno.Text)) > 0 Then
            condition = " and memb_no=" & Val(Trim(txt_membno.Text)) & " and loan_type_id=" & cmb_loantype.SelectedValue
        ElseIf Val(Trim(txt_empcode.Text)) > 0 Then
            condition = " And emp_code = " & Val(Trim(txt_empcode.Text)) & " and loan_type_id=" & cmb_loantype.SelectedValue
        Else
            Exit Sub
        End If
        Dim dt As DataTable = cls_trans.GetLoanAmount(condition)
        ' When several rows match, only the first one is used.
        If dt.Rows.Count > 0 Then
            txt_entid.Text = dt(0)("ent_id")
            txt_acc_code.Text = dt(0)("acc_code")
            txt_empcode.Text = dt(0)("emp_code")
            txt_empname.Text = dt(0)("ent_name")
            txt_membno.Text = dt(0)("memb_no")
            txt_loan_code.Text = dt(0)("loan_no")
            txt_amnt.Text = dt(0)("ln_amnt")
            txt_loanid.Text = dt(0)("loan_id")
            txt_interest.Text = dt(0)("interest")
            txt_dmid.Text = dt(0)("dm_id")
            ' GetBalanceLoan reads txt_loanid and txt_acc_code, so it has to run after the
            ' assignments above.
            Dim bal As Double = GetBalanceLoan()
            Dim dtadjusted As Date
            dtadjusted = cls_trans.GetInterestAdjustedUpto(dt(0)("loan_id"))
            ' The outstanding balance is kept in txt_paid_amnt, and Save and GetEmi read it back
            ' as the current balance.
            txt_paid_amnt.Text = bal
            ' Interest covers the days from the interest-adjusted date up to txt_dt, at the loan's
            ' rate on the balance. It is held as a whole number. A negative result, for example
            ' when txt_dt is earlier than the adjusted date, is set to zero.
            Dim interst As Long = FindingInterest((DateDiff(DateInterval.Day, dtadjusted, txt_dt.Value)), dt(0)("interest"), bal)
            If interst < 0 Then
                interst = 0
            End If
            txt_int.Text = interst
            ' For example, an amount of 100000 with a balance of 40000 leaves 60000, which is the
            ' limit btn_save_Click checks.
            txt_availb_amnt.Text = Val(txt_amnt.Text) - bal
            ' Instalments that fell due but were not paid are subtracted from the new total in
            ' both Save and GetEmi.
            txt_inst_due.Text = cls_trans.GetLoanInstallmentDueButNotPaid(dt(0)("ent_id"), txt_loanid.Text)
        Else
            ' When no loan matches, every box is cleared, including the number just typed.
            MsgBox("invalid..!")
            Clear()
        End If
    End Sub

    Private Sub txt_empcode_TextChanged(sender As Object, e As EventArgs) Handles txt_empcode.TextChanged

    End Sub

    Private Sub txt_empcode_KeyUp(sender As Object, e As KeyEventArgs) Handles txt_empcode.KeyUp

    End Sub

    Private Sub txt_membno_TextChanged(sender As Object, e As EventArgs) Handles txt_membno.TextChanged

    End Sub

    Private Sub txt_membno_KeyUp(sender As Object, e As KeyEventArgs) Handles txt_membno.KeyUp

    End Sub

    Private Sub txt_empcode_Leave(sender As Object, e As EventArgs) Handles txt_empcode.Leave
        ' Fillform writes both the employee code and the member number. Leaving either box repeats
        ' the lookup, and the member number takes precedence.
        Fillform()
    End Sub

    Private Sub txt_membno_Leave(sender As Object, e As EventArgs) Handles txt_membno.Leave
        Fillform()
    End Sub

    Private Sub txt_amnt_TextChanged(sender As Object, e As EventArgs) Handles txt_amnt.TextChanged

    End Sub

    Private Sub txt_amnt_Leave(sender As Object, e As EventArgs) Handles txt_amnt.Leave

    End Sub

    Private Sub txt_balance_amnt_TextChanged(sender As Object, e As EventArgs) Handles txt_paid_amnt.TextChanged

    End Sub

    Private Function GetBalanceLoan() As Double
        Dim cls_trans As New class_trans
        Return cls_trans.GetLoanBalance(Val(txt_loanid.Text), Val(txt_acc_code.Text))
    End Function

    ''' <summary>
    ''' The payment mode is checked first, then the amount. For example, with 60000 available, a
    ''' request for 70000 is refused. The grid is reloaded after Save whether or not the save
    ''' succeeded.
    ''' </summary>
    Private Sub btn_save_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        If rd_cash.Checked = False And rd_bank.Checked = False Then
            MsgBox("Please select Bank or Cash")
            Exit Sub
        End If
        If Val(txt_availb_amnt.Text) < Val(txt_loan_required.Text) Then
            MsgBox("Required amount is more than available amount" & vbCrLf & "Close the existing loan to get a new loan")
            Exit Sub
        End If
        Save()
        FillGrid()
    End Sub

    Private Sub Save()
        Dim cls_trans As New class_trans
        ' The first ledger row takes the amount plus interest, and the other two take the amount
        ' and the interest separately. For example, 50000 with 300 interest gives 50300 against
        ' 50000 and 300, so both sides total the same.
        With cls_trans
            .t_type = 49
            .t_date = txt_dt.Text

            .t_status = 11
            .description = "Loan Topup"
            .doc_type = "vr"
            Dim credit_acc As Integer = 0, credit_entiry As String = ""
            Dim amnt As Double = Val(txt_loan_required.Text)
            ' For bank, the credit account is tied to the chosen bank's value. For cash, it is
            ' tied to 0. btn_save_Click ensures that one of the two buttons is checked.
            If rd_bank.Checked Then
                .pay_mode = 2
                .bank_id = cmb_bank.SelectedValue
                .pay_ref = txt_cheque_no.Text
                credit_acc = 10002001
                credit_entiry = cmb_bank.SelectedValue
            ElseIf rd_cash.Checked Then
                .pay_mode = 1
                credit_acc = 10001001
                credit_entiry = 0
            End If
            .arrayTrans.Rows.Add(Val(txt_acc_code.Text), txt_entid.Text, Val(txt_loanid.Text), 1, amnt + txt_int.Text, 1)
            .arrayTrans.Rows.Add(credit_acc, credit_entiry, 0, 0, amnt, 2)

            .arrayTrans.Rows.Add(Val(txt_acc_code.Text) + 50000000, txt_entid.Text, Val(txt_loanid.Text), 0, CDbl(txt_int.Text), 2)
            ' Each detail row pairs the loan account with one of the two accounts credited above.
            .arrayTransDetails.Rows.Add(Val(txt_acc_code.Text), txt_entid.Text, credit_acc, credit_entiry, Val(txt_loanid.Text), amnt, 1)

            .arrayTransDetails.Rows.Add(Val(txt_acc_code.Text), txt_entid.Text, Val(txt_acc_code.Text) + 50000000, txt_entid.Text, Val(txt_loanid.Text), CDbl(txt_int.Text), 1)

            Dim dm_id As Double = Val(txt_dmid.Text)
            Dim loanid As Double = Val(txt_loanid.Text)
            Dim emp_code As Double = Val(txt_empcode.Text)
            Dim interest As Double = Val(txt_interest.Text)
            Dim emp_id As String = txt_entid.Text
            Dim emi As Double = Val(txt_emi.Text)
            Dim instal As Double = Val(txt_intstal.Text)
            ' For example, a balance of 40000 plus 50000 required, less 2000 due, gives 88000.
            ' This is the same figure GetEmi divides by the number of instalments.
            Dim paidamnt As Double = (Val(txt_paid_amnt.Text) + Val(txt_loan_required.Text)) - Val(txt_inst_due.Text)
            ' Any return above zero counts as success, and the form is cleared only in that case.
            If .LoanTopUpSave(Val(txt_acc_code.Text), dm_id, loanid, emp_code, txt_dt.Text, amnt, interest,
                              emp_id, emi, instal, paidamnt, txt_int.Text, txt_loan_code.Text, -1) > 0 Then

                MsgBox("Succes")
                Clear()
            Else
                MsgBox("Error")
            End If
        End With
    End Sub


    ''' <summary>
    ''' Only text boxes are reset. The combos, radio buttons and date pickers keep their values.
    ''' </summary>
    Private Sub Clear()
        txt_dmid.Text = ""
        txt_acc_code.Text = ""
        txt_amnt.Text = ""
        txt_availb_amnt.Text = ""
        txt_cheque_no.Text = ""
        txt_emi.Text = ""
        txt_empcode.Text = ""
        txt_empname.Text = ""
        txt_entid.Text = ""
        txt_inst_due.Text = ""
        txt_interest.Text = ""
        txt_intstal.Text = ""
        txt_loanid.Text = ""
        txt_loan_code.Text = ""
        txt_loan_required.Text = ""
        txt_membno.Text = ""
        txt_paid_amnt.Text = ""
        txt_typeid.Text = ""
        txt_int.Text = ""
    End Sub

    Private Sub btn_close_Click(sender As Object, e As EventArgs) Handles btn_close.Click
        Me.Close()
    End Sub

    Private Sub rd_cash_CheckedChanged(sender As Object, e As EventArgs) Handles rd_cash.CheckedChanged
        ' Both radio handlers test rd_cash, so the bank controls are shown or hidden by the state
        ' of the cash button alone.
        If (rd_cash.Checked = True) Then
            cmb_bank.Visible = False
            lbl_cheque.Visible = False
            txt_cheque_no.Visible = False

        Else
            cmb_bank.Visible = True
            lbl_cheque.Visible = True
            txt_cheque_no.Visible = True
            Fillbank()
        End If
    End Sub

    Private Sub rd_bank_CheckedChanged(sender As Object, e As EventArgs) Handles rd_bank.CheckedChanged
        If (rd_cash.Checked = True) Then
            cmb_bank.Visible = False
            lbl_cheque.Visible = False
            txt_cheque_no.Visible = False
        Else
            cmb_bank.Visible = True
            lbl_cheque.Visible = True
            txt_cheque_no.Visible = True
            Fillbank()
        End If
    End Sub

    Private Sub txt_intstal_TextChanged(sender As Object, e As EventArgs) Handles txt_intstal.TextChanged

    End Sub

    ''' <summary>
    ''' A blank instalment count leaves the EMI unchanged. A non-numeric entry only shows a warning.
    ''' </summary>
    Private Sub txt_intstal_KeyUp(sender As Object, e As KeyEventArgs) Handles txt_intstal.KeyUp
        If txt_loan_required.Text = "" Then
            MsgBox("Enter Loan Amount")
            txt_intstal.Text = ""
            Exit Sub
        End If

        If IsNumeric(txt_intstal.Text) = False Then
            If txt_intstal.Text <> "" Then
                MsgBox("Please Enter Numeric value")
                Exit Sub
            End If
        Else
            txt_emi.Text = GetEmi()
        End If
    End Sub
    Private Function GetEmi() As Double
        ' Rounding up to whole units pushes a fractional instalment up. For
        ' example, 78000 over 7 is 11142.86, which becomes 11143.
        If Val(txt_intstal.Text) = 0 Then Return 0
        Return Math.Ceiling((Val(txt_loan_required.Text) + Val(txt_paid_amnt.Text) - Val(txt_inst_due.Text)) / Val(txt_intstal.Text))
    End Function


    Private Sub txt_loan_required_TextChanged(sender As Object, e As EventArgs) Handles txt_loan_required.TextChanged

    End Sub

    Private Sub txt_loan_required_KeyUp(sender As Object, e As KeyEventArgs) Handles txt_loan_required.KeyUp
        ' Any key in the required amount resets the instalments and EMI to 0, so an EMI worked out
        ' for an earlier amount is not saved. Setting the text here does not raise KeyUp, so the
        ' EMI is not recalculated.
        txt_intstal.Text = 0
        txt_emi.Text = 0

    End Sub

    Private Sub btn_edit_Click(sender As Object, e As EventArgs) Handles btn_edit.Click

    End Sub

    Private Sub cmb_loantype_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_loantype.SelectedIndexChanged

    End Sub

    Private Sub cmb_loantype_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmb_loantype.SelectedValueChanged

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        FillGrid()
    End Sub

    Private Sub FillGrid()
        Dim cls_trans As New class_trans
        ' Rows are cleared first so that reloading after a save or delete does not duplicate
        ' entries. An empty result leaves the grid empty.
        grid_loan.Rows.Clear()


        Dim dt As DataTable = cls_trans.GetLoanTopups(dt_from.Value, dt_to.Value)
        If dt.Rows.Count = 0 Then
            Exit Sub
        End If
        Dim lntype As String = ""
        For i As Integer = 0 To dt.Rows.Count - 1
            Dim row As Integer = grid_loan.Rows.Add()
            ' A loan_type_id of 1 is shown as "OL", and any other value is shown as "EL".
            If dt(i)("loan_type_id") = 1 Then
                lntype = "OL"
            Else
                lntype = "EL"
            End If

            grid_loan.Rows(row).Cells("ent_name").Value = dt(i)("ent_name")
            grid_loan.Rows(row).Cells("loan_type").Value = lntype
            grid_loan.Rows(row).Cells("amount").Value = dt(i)("amount")
            grid_loan.Rows(row).Cells("loan_no").Value = dt(i)("loan_no")
            grid_loan.Rows(row).Cells("t_id").Value = dt(i)("t_id")
            grid_loan.Rows(row).Cells("empcode").Value = dt(i)("emp_code")
            grid_loan.Rows(row).Cells("loan_id").Value = dt(i)("loan_id")

            ' CellClick looks for this "X" text to decide whether a click means delete.
            grid_loan.Rows(row).Cells("del").Value = "X"
        Next
    End Sub


    Private Sub grid_loan_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_loan.CellContentClick

    End Sub
    Private Sub grid_loan_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_loan.CellClick
        ' Acts on the clicked cell whenever its value is "X", and asks for confirmation first.
        If Convert.ToString(grid_loan.CurrentCell.Value) = "X" Then
            If MsgBox("Do yo want to delete this?", MsgBoxStyle.YesNo, title) = MsgBoxResult.No Then Exit Sub

            Dim cls_trans As New class_trans

            Dim tid = grid_loan.CurrentRow.Cells("t_id").Value
            ' The employee code cell is what is passed to LoanTopupDelete as its third argument.
            Dim entid = grid_loan.CurrentRow.Cells("empcode").Value
            Dim loanid = grid_loan.CurrentRow.Cells("loan_id").Value

            If Not cls_trans.LoanTopupDelete(tid, loanid, entid) Then
                MsgBox("Error")
            Else
                MsgBox("Deleted")
            End If
            ' The grid is reloaded whether or not the delete succeeded.
            FillGrid()
        End If
    End Sub

    Private Sub btn_delete_Click(sender As Object, e As EventArgs) Handles btn_delete.Click

    End Sub
End Class
