''' <summary>
''' Records an interest refund against a member's loan. The user picks a loan type and enters a
''' member number, and the lookup button fills the name, member id and employee code from the member
''' record, then finds the matching loan and puts its id in txt_loan_id. Save reads those filled
''' fields, so the lookup must run first or the posting carries stale or empty member and loan
''' values. Saving builds two transaction rows and one detail row for the amount in txt_int and
''' passes the loan id and amount to InterestRefundSave.
''' </summary>
Public Class frm_int_refund
    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs)

    End Sub

    Private Sub txt_name_TextChanged(sender As Object, e As EventArgs) Handles txt_name.TextChanged

    End Sub

    Private Sub txt_name_GotFocus(sender As Object, e As EventArgs) Handles txt_name.GotFocus
        ' The placeholder is cleared and the colour reset only while the box still holds it
        ' exactly, so a typed name is left untouched.
        If txt_name.Text = "Search by name" Then
            txt_name.Text = ""
            txt_name.ForeColor = Color.Black
        Else

        End If

    End Sub

    Private Sub txt_mno_TextChanged(sender As Object, e As EventArgs) Handles txt_mno.TextChanged

    End Sub

    Private Sub txt_mno_Leave(sender As Object, e As EventArgs) Handles txt_mno.Leave

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Index 0 counts as no loan type chosen.
        If cmb_loan.SelectedIndex = 0 Then
            MsgBox("Select Loan type")
            Exit Sub
        ElseIf txt_mno.Text = "" Then
            MsgBox("Enter Member No.")
            Exit Sub
        End If
        fillForm()
    End Sub
    Private Sub fillForm()
        Dim dsmember As New class_entity
        If txt_mno.Text <> "" Then
            ' Val turns the text into a number before it joins the filter, so "12a" looks up 12
            ' and non-numeric text looks up 0.
            Dim dt As DataTable = dsmember.GetMembers(" and memb_no=" & Val(txt_mno.Text))
            If dt.Rows.Count > 0 Then
                txt_name.Text = dt(0)("ent_name")
                txt_ent_id.Text = dt(0)("memb_id")
                txt_emp_code.Text = dt(0)("emp_code")


            Else
                MsgBox("Invalid member number")
                txt_name.Text = ""
                txt_ent_id.Text = ""
                txt_mno.Text = ""
                txt_emp_code.Text = ""
                Exit Sub
            End If

            Dim dsloan As New class_loan
            Dim loan_no As Integer = 0
            ' A blank, non-numeric or non-positive loan number leaves loan_no at 0.
            If Val(txt_loan_no.Text) > 0 Then loan_no = Val(txt_loan_no.Text)

            Dim dt1 As DataTable = dsloan.GetMemberLoanSetup(Val(txt_emp_code.Text), cmb_loan.SelectedValue, loan_no)
            If dt1 Is Nothing OrElse dt1.Rows.Count = 0 Then
                ' A Nothing result exits without a message, and only an empty table shows one.
                If dt1 IsNot Nothing Then MsgBox("No Loan")
                ' The previous member's loan must not stay chosen.
                txt_loan_id.Text = ""
                Exit Sub
            Else
                txt_loan_id.Text = dt1(0)("loan_id")


            End If
        End If
    End Sub

    Private Sub frm_int_refund_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim ds As New class_entity

        CreateCombo(ds.GetLoansetup(""), cmb_loan, "acc_code", "loan_type", "0")
        CreateCombo(ds.GetBank(""), cmb_bank, "bnk_id", "bnk_name", "0")
        ' This dt1 is the date picker, not fillForm's DataTable; Save takes the transaction date
        ' from it.
        dt1.Format = DateTimePickerFormat.Custom
        dt1.CustomFormat = "dd-MM-yyyy"

    End Sub

    ''' <summary>
    ''' All three radio handlers test rad_bank, so the payment panel shows only when bank is chosen,
    ''' whichever button fired.
    ''' </summary>
    Private Sub rad_cash_CheckedChanged(sender As Object, e As EventArgs) Handles rad_cash.CheckedChanged
        If rad_bank.Checked Then
            pay_panel.Visible = True
            pay_panel.Enabled = True
        Else
            pay_panel.Visible = False
            pay_panel.Enabled = False
        End If

    End Sub

    Private Sub rad_bank_CheckedChanged(sender As Object, e As EventArgs) Handles rad_bank.CheckedChanged
        If rad_bank.Checked Then
            pay_panel.Visible = True
            pay_panel.Enabled = True
        Else
            pay_panel.Visible = False
            pay_panel.Enabled = False
        End If
    End Sub

    Private Sub rad_adj_CheckedChanged(sender As Object, e As EventArgs) Handles rad_adj.CheckedChanged
        If rad_bank.Checked Then
            pay_panel.Visible = True
            pay_panel.Enabled = True
        Else
            pay_panel.Visible = False
            pay_panel.Enabled = False
        End If

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Save()

    End Sub
    Private Sub Save()
        Dim ds As New class_trans
        ds.t_id = -1
        ds.t_date = dt1.Value
        ds.entity_id = txt_ent_id.Text
        ds.t_type = 52

        Dim acc_code As Integer = 0
        Dim ent_id As String = ""
        acc_code = cmb_loan.SelectedValue
        ent_id = txt_ent_id.Text

        ' The credit account is the loan type's account code plus 50000000, so code 1200 gives
        ' 50001200.
        Dim acc_code_cr As Double = Val(cmb_loan.SelectedValue) + 50000000
        Dim ent_id_cr As String = txt_ent_id.Text
        Dim loan_id As Double = Val(txt_loan_id.Text)

        ' The two rows differ only in account code, the fourth value (1 then 0) and the last (1
        ' then 2); both carry the same member, loan id and amount.
        ds.arrayTrans.Rows.Add(acc_code_cr, ent_id_cr, loan_id, 1, Val(txt_int.Text), 1)
        ds.arrayTrans.Rows.Add(acc_code, ent_id, loan_id, 0, Val(txt_int.Text), 2)


        ' The single detail row pairs the credit account and member with the loan account and
        ' member for the same amount.
        ds.arrayTransDetails.Rows.Add(acc_code_cr, ent_id_cr, acc_code, ent_id, loan_id, Val(txt_int.Text), 1)

        Dim res As Long = ds.InterestRefundSave(CInt(loan_id), Val(txt_int.Text))
        ' A result of 0 counts as failure, and any other value as success.
        If res = 0 Then
            MsgBox("Error")
            Exit Sub
        Else
            MsgBox("Success")
        End If
    End Sub
End Class
