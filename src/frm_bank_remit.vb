''' <summary>
''' Records bank remittances, which move money into a savings/current, fixed deposit or recurring
''' account held at a bank entity, paid by cash or by cheque. On load it fills the bank list with
''' live entities of kind "8", and fillGrid lists remittances of types 19, 120 and 121 between the
''' dtdepfrom and dtdepoto dates. Saving builds one class_trans with an account row, a credit row
''' and a detail row, then calls SaveSBRemittance or SaveBankFD. Clicking a grid row loads that
''' transaction back into the controls and puts its id in tbtid. While tbtid is filled, btsave
''' refuses to save and btdelete acts on that id, until clear empties it.
''' </summary>
Public Class frm_bank_remit
    Inherits System.Windows.Forms.Form

    Private Sub Bank_remit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim fd As New class_entity
        Dim fns As New class_trans


        ' btsave_Click treats a selected bank value of "0" as no bank chosen, so that value is
        ' passed here as the combo's blank choice.
        Module1.CreateCombo(fd.GetLiveEntities(CStr(8)), cbbank, "ent_id", "ent_name", "0")
        dtremit.CustomFormat = "dd-MM-yyyy"
        dt_maturity.Format = DateTimePickerFormat.Custom
        dt_maturity.CustomFormat = "dd-MM-yyyy"
        fillGrid()
    End Sub

    Private Sub Label3_Click(sender As Object, e As EventArgs) Handles Label3.Click

    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles tbamount.TextChanged

    End Sub

    ''' <summary>
    ''' The cheque list is refetched each time this button becomes checked, so new bank entities
    ''' show up without reopening the form.
    ''' </summary>
    Private Sub rbcheque_CheckedChanged(sender As Object, e As EventArgs) Handles rbcheque.CheckedChanged
        If rbcheque.Checked Then
            lbcheque.Visible = True
            cbcheque.Visible = True
            tbamount.ReadOnly = False
            fillCheque()
        Else
            lbcheque.Visible = False
            cbcheque.Visible = False
            tbamount.ReadOnly = False
        End If
    End Sub

    ''' <summary>
    ''' Switching payment mode fires this handler and the rbcheque handler, one for the button
    ''' turning off and one for the button turning on.
    ''' </summary>
    Private Sub rbcash_CheckedChanged(sender As Object, e As EventArgs) Handles rbcash.CheckedChanged
        If rbcash.Checked Then
            lbcheque.Visible = False
            cbcheque.Visible = False
            tbamount.ReadOnly = False
        Else
            lbcheque.Visible = True
            cbcheque.Visible = True
            tbamount.ReadOnly = True
        End If
    End Sub

    ''' <summary>
    ''' A filled tbtid means a grid row is loaded, and refusing here keeps that transaction from
    ''' being saved again as a new one. Every missing field is added to err, so one message lists
    ''' them all; interest is required only for a fixed deposit.
    ''' </summary>
    Private Sub btsave_Click(sender As Object, e As EventArgs) Handles btsave.Click
        If tbtid.Text <> "" Then
            MsgBox("Please Click Clear Button ans proceed")
            Exit Sub
        End If
        Dim err As String = ""
        If tbamount.Text = "" Then
            err = "Please Enter Amount"
        End If
        If tbdescri.Text = "" Then
            err = err & vbCrLf & "Enter Description..."
        End If
        If cbbank.SelectedValue = "0" Then
            err = err & vbCrLf & "Select Bank..."
        End If
        If rbfixed.Checked Then
            If txt_int.Text = "" Then
                err = err & vbCrLf & "Enter Interest..."
            End If
        End If
        If err <> "" Then
            MsgBox(err)
            Exit Sub
        Else
            Save()
            clear()
            fillGrid()
            Me.Refresh()
        End If
    End Sub
    ''' <summary>
    ''' Save writes the account row with fourth value 1 and the credit row with 0, which
    ''' gvremit_CellClick reads back through its debit=1 filter. For example, a savings remittance
    ''' of 5000 in cash at bank B gives {"10002001", B, 0, 1, 5000, 1}, {10001001, "0", 0, 0, 5000,
    ''' 2}, detail {10002001, B, 10001001, "0", 0, 5000, 1} and t_type 19.
    ''' </summary>
    Private Sub Save()
        Dim fy As New class_trans
        fy.t_date = dtremit.Value
        fy.created_at = Now()
        fy.description = tbdescri.Text
        Dim accttype As String = ""
        If tbtid.Text <> "" Then
            fy.old_tid = Val(tbtid.Text)
        End If
        Dim acct As String = ""
        Dim acctype As Integer = 0
        Dim bankac As String = ""
        ' If no account button is checked, accttype stays empty and neither save method runs. The
        ' credit and detail rows are still added to fy in that case.
        If rbsavings.Checked = True Then
            accttype = "s"
            fy.arrayTrans.Rows.Add(New Object() {"10002001", cbbank.SelectedValue, 0, 1, Val(tbamount.Text), 1})
            fy.t_type = 19
            acctype = 10002001
            bankac = cbbank.SelectedValue
        ElseIf rbfixed.Checked = True Then
            fy.arrayTrans.Rows.Add(New Object() {"10002003", cbbank.SelectedValue, 0, 1, Val(tbamount.Text), 1})
            fy.t_type = 120
            accttype = "f"
            acct = txt_ac.Text
            acctype = 10002003
            bankac = cbbank.SelectedValue

        ElseIf rbrec.Checked = True Then
            acct = txt_ac.Text
            fy.t_type = 121
            fy.arrayTrans.Rows.Add(New Object() {"10002002", cbbank.SelectedValue, 0, 1, Val(tbamount.Text), 1})
            accttype = "r"
            acctype = 10002002
            bankac = cbbank.SelectedValue
        End If

        Dim creditAc As Integer = 0
        ' On one fixed remittance date the credit goes to 40001003 and t_type becomes 1000,
        ' replacing the account's type. fillGrid lists only types 19, 120 and 121, so such entries
        ' do not appear in the grid.
        If Format(dtremit.Value, "yyyy-MM-dd") = "2025-04-01" Then
            creditAc = 40001003
            fy.t_type = 1000
        Else
            ' The type chosen by the account stays (19 savings, 120 fixed, 121 recurring).
            creditAc = 10001001
        End If
        Dim chk_as As String = "0"
        ' A cheque replaces the credit account with 10002001 on every date, including the fixed
        ' one above. It also stores the cheque's value in the detail row instead of "0".
        If rbcheque.Checked = True Then
            chk_as = cbcheque.SelectedValue.ToString
            creditAc = 10002001
        End If
        fy.arrayTrans.Rows.Add(New Object() {creditAc, "0", 0, 0, Val(tbamount.Text), 2})
        fy.arrayTransDetails.Rows.Add(New Object() {acctype, bankac, creditAc, chk_as, 0, Val(tbamount.Text), 1})

        ' A recurring-deposit remittance is saved as the savings one is (it had no save).
        If accttype = "s" Or accttype = "r" Then
            If fy.SaveSBRemittance() = True Then
                MsgBox("Success....")
            Else
                MsgBox("Error.....")
            End If
        ElseIf accttype = "f" Then
            ' The fixed deposit goes through its own save with the account number, amount,
            ' maturity date and interest. The rows built above are still added to fy first.
            If fy.SaveBankFD(cbbank.SelectedValue, acct, Val(tbamount.Text), dt_maturity.Value, Val(txt_int.Text), -1) = True Then
                MsgBox("Success....")
            Else
                MsgBox("Error.....")
            End If
        End If
        fillGrid()


    End Sub

    Private Sub cbcheque_Click(sender As Object, e As EventArgs) Handles cbcheque.Click
        fillCheque()
    End Sub

    Private Sub cbcheque_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbcheque.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Cheques are listed from the same kind "8" entity query as the banks, keyed by ent_id.
    ''' </summary>
    Private Sub fillCheque()

        Dim fd As New class_entity
        Module1.CreateCombo(fd.GetLiveEntities(CStr(8)), cbcheque, "ent_id", "ent_name", "0")


    End Sub
    ''' <summary>
    ''' Emptying tbtid is what lets btsave save again. Setting rbcash runs its handler, which hides
    ''' the cheque controls. The account type, bank and account fields keep their values.
    ''' </summary>
    Sub clear()
        tbamount.Text = ""
        tbdescri.Text = ""
        tbtid.Text = ""
        rbcash.Checked = True
        fillCheque()

    End Sub

    Private Sub cbcheque_SelectedValueChanged(sender As Object, e As EventArgs) Handles cbcheque.SelectedValueChanged

    End Sub
    ''' <summary>
    ''' The date range comes from dtdepfrom and dtdepoto, not from dtremit. The t_type filter is
    ''' passed as an SQL fragment that begins with "and". Each a_code is mapped to the label that
    ''' Save's account codes imply.
    ''' </summary>
    Private Sub fillGrid()

        Dim fn As New class_trans
        gvremit.Rows.Clear()
        Dim dt As DataTable = fn.GetBankRemittens(Format(dtdepfrom.Value, "yyyy-MM-dd"), Format(dtdepoto.Value, "yyyy-MM-dd"), 0, " 
            and t_type in(" & CStr(19) & "," & CStr(120) & "," & CStr(121) & ")")
        Dim t As String = ""
        gvremit.RowTemplate.Height = 30
        For i As Integer = 0 To dt.Rows.Count - 1
            Dim row As Integer = gvremit.Rows.Add()
            gvremit.Rows(row).Cells("sl").Value = (i + 1)
            gvremit.Rows(row).Cells("amount").Value = dt(i)("amount")
            If dt(i)("a_code") = "10002001" Then
                t = "SB / CA"
            ElseIf dt(i)("a_code") = "10002003" Then
                t = "FD"
            ElseIf dt(i)("a_code") = "10002002" Then
                t = "REC"
            End If
            gvremit.Rows(row).Cells("type").Value = t
            gvremit.Rows(row).Cells("bank").Value = dt(i)("ent_name")
            gvremit.Rows(row).Cells("tid").Value = dt(i)("t_id")
        Next
    End Sub

    ''' <summary>
    ''' Any change to dtremit, including the one gvremit_CellClick makes, reloads the grid for the
    ''' dtdepfrom to dtdepoto range.
    ''' </summary>
    Private Sub dtremit_ValueChanged(sender As Object, e As EventArgs) Handles dtremit.ValueChanged
        fillGrid()
    End Sub

    ''' <summary>
    ''' Only the debit=1 rows of the clicked transaction are read. The bank combo is rebound to a
    ''' one-entry list keyed by sub_code, so its SelectedValue is still the bank id that the save
    ''' and the "0" check use.
    ''' </summary>
    Private Sub gvremit_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles gvremit.CellClick


        Dim fn As New class_trans
        Dim dt As DataTable = fn.GetRemitTransaction(gvremit.CurrentRow.Cells("tid").Value, " and debit=1")
        For i As Integer = 0 To dt.Rows.Count - 1
            ' A cheque's receipt keeps its mode as pay_mod.
            If Not IsDBNull(dt(i)("pay_mod")) Then

                If dt(0)("pay_mod") = Module1.paymode.Cheque Then
                    rbcheque.Checked = True
                Else
                    rbcash.Checked = True
                End If

            End If
            If dt(i)("debit") = 1 Then
                Dim oAdded As New Dictionary(Of String, String)
                oAdded.Add(dt(i)("sub_code"), dt(i)("ent_name"))
                Dim oObjects = New BindingSource(oAdded, Nothing)
                cbbank.DataSource = oObjects
                cbbank.DisplayMember = "Value"
                cbbank.ValueMember = "Key"
                ' The account is read back by the codes the save writes (savings, bank FD, recurring).
                If dt(0)("a_code") = "10002001" Then
                    rbsavings.Checked = True
                ElseIf dt(0)("a_code") = "10002003" Then
                    rbfixed.Checked = True
                ElseIf dt(0)("a_code") = "10002002" Then
                    rbrec.Checked = True
                End If
            ElseIf Not IsDBNull(dt(i)("pay_mod")) AndAlso dt(i)("pay_mod") = Module1.paymode.Cheque Then
                Dim oAdded As New Dictionary(Of String, String)
                oAdded.Add(dt(i)("rpt_id"), dt(i)("pay_ref"))
                Dim oObjects = New BindingSource(oAdded, Nothing)
                cbcheque.DataSource = oObjects
                cbcheque.DisplayMember = "Value"
                cbcheque.ValueMember = "Key"


            End If
        Next
        ' The text boxes come from the first returned row, so at least one row must come back.
        ' Setting tbtid marks the form as showing a saved transaction. Setting dtremit fires
        ' dtremit_ValueChanged, which rebuilds the grid.
        tbamount.Text = dt(0)("amount")
        tbdescri.Text = dt(0)("description")
        tbtid.Text = dt(0)("tid")
        dtremit.Value = dt(0)("t_date")
        ' Only rows that carry an ac_no fill the account number and tenure. Any other row leaves
        ' the values from an earlier click in place.
        If Not IsDBNull(dt(0)("ac_no")) Then
            txt_ac.Text = dt(0)("ac_no")
            txt_tenure.Text = dt(0)("months")

        End If


    End Sub

    Private Sub gvremit_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles gvremit.CellContentClick

    End Sub

    Private Sub cbbank_Click(sender As Object, e As EventArgs) Handles cbbank.Click

    End Sub

    Private Sub cbbank_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbbank.SelectedIndexChanged

    End Sub


    ''' <summary>
    ''' The delete acts on the transaction last loaded from the grid. Afterwards the form is cleared
    ''' so the deleted id cannot be acted on again.
    ''' </summary>
    Private Sub btdelete_Click(sender As Object, e As EventArgs) Handles btdelete.Click
        If tbtid.Text = "" Then
            MsgBox("Select a transaction and try again....")
            Exit Sub
        End If
        Dim df As New class_trans
        If df.DeleteRemittance(Val(tbtid.Text)) = False Then
            MsgBox("Error.....")
        Else
            MsgBox("Success....")
        End If
        clear()
        fillGrid()
        Me.Refresh()
    End Sub

    Private Sub btclear_Click(sender As Object, e As EventArgs) Handles btclear.Click
        clear()
        fillGrid()
    End Sub

    Private Sub btnshow_Click(sender As Object, e As EventArgs) Handles btnshow.Click
        fillGrid()
    End Sub

    Private Sub rbfixed_CheckedChanged(sender As Object, e As EventArgs) Handles rbfixed.CheckedChanged
        visiblility()
    End Sub

    ''' <summary>
    ''' Fixed shows the account, maturity and interest fields but hides the tenure box. Recurring
    ''' shows the tenure box and interest but hides maturity. Savings hides all of them. The three
    ''' account buttons each call this, and it ends matching whichever button is checked.
    ''' </summary>
    Private Sub visiblility()
        If rbfixed.Checked = True Then
            lbl_ac.Visible = True
            lbl_tenure.Visible = True
            txt_ac.Visible = True
            txt_tenure.Visible = False
            dt_maturity.Visible = True
            txt_int.Visible = True
            lbl_int.Visible = True
        ElseIf rbsavings.Checked = True Then
            lbl_ac.Visible = False
            lbl_tenure.Visible = False
            txt_ac.Visible = False
            txt_tenure.Visible = False
            dt_maturity.Visible = False
            txt_int.Visible = False
            lbl_int.Visible = False
        ElseIf rbrec.Checked = True Then
            lbl_ac.Visible = True
            lbl_tenure.Visible = True
            txt_ac.Visible = True
            txt_tenure.Visible = True
            dt_maturity.Visible = False
            txt_int.Visible = True
            lbl_int.Visible = True

        End If

    End Sub

    Private Sub rbsavings_CheckedChanged(sender As Object, e As EventArgs) Handles rbsavings.CheckedChanged
        visiblility()
    End Sub

    Private Sub rbrec_CheckedChanged(sender As Object, e As EventArgs) Handles rbrec.CheckedChanged
        visiblility()
    End Sub


    Private Sub Panel3_Paint(sender As Object, e As PaintEventArgs) Handles Panel3.Paint

    End Sub

    Private Sub Panel5_Paint(sender As Object, e As PaintEventArgs) Handles Panel5.Paint

    End Sub

    Private Sub frm_bank_remit_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated

    End Sub
End Class
