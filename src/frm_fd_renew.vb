''' <summary>
''' Withdraws or renews a bank fixed deposit whose details are read from text boxes filled before
''' the form loads, with txt_mod choosing among the modes withdrawal, renew_without_interest and
''' renew_with_interest. The Load handler lays out the panels and prefills amounts for the chosen
''' mode. The save button validates, then calls SaveWithdrwals, which posts up to three ledger steps
''' inside one database transaction: accounting for the interest, paying out the old deposit, and
''' opening a new deposit. A failing step rolls the whole transaction back. After a successful save,
''' the calling frm_bank_withdraw form is cleared and refilled, and this form closes.
''' </summary>
Public Class frm_fd_renew
    Private Sub btn_close_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub fd_renew_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Location = New Point(10, 10)
        dt_withdraw.Format = DateTimePickerFormat.Custom
        dt_withdraw.CustomFormat = "dd-MM-yyyy"
        dt_fd_renew.Format = DateTimePickerFormat.Custom
        dt_fd_renew.CustomFormat = "dd-MM-yyyy"
        If txt_mod.Text = "withdrawal" Then
            panel_withdraw.Visible = True
            panel_withdraw.Enabled = True
            panel_renew.Enabled = False
            panel_renew.Visible = False
            rd_cash.Checked = True
            lbl_amt.Text = "Total Amount"
        ElseIf txt_mod.Text = "renew_without_interest" Then
            panel_withdraw.Visible = True
            panel_withdraw.Enabled = True
            panel_renew.Enabled = True
            panel_renew.Visible = True
            rd_cash.Checked = True
            lbl_amt.Text = "Interest Amount"
        Else
            ' Any other mode, including renew_with_interest, shows only the renew panel and moves
            ' it into the withdraw panel's place so no gap is left.
            panel_withdraw.Visible = False
            panel_withdraw.Enabled = False
            panel_renew.Enabled = True
            panel_renew.Visible = True
            panel_renew.Location = New Point(panel_withdraw.Location.X, panel_withdraw.Location.Y)
        End If
        If txt_mod.Text = "renew_with_interest" Then
            txt_fd_no.Text = txt_ac_no.Text
            ' Renewing with interest carries principal plus interest into the new deposit; for
            ' example, 10000 and 500 give 10500.
            txt_amt.Text = Val(txt_princi.Text + Val(txt_int.Text))
        ElseIf txt_mod.Text = "renew_without_interest" Then
            txt_fd_no.Text = txt_ac_no.Text
            ' Without interest, only the principal is renewed and the interest is shown separately
            ' in txt_tot.
            txt_amt.Text = Val(txt_princi.Text)
            txt_tot.Text = Val(txt_int.Text)
        End If
        Dim oEntity As New class_entity
        Dim oTrans As New class_trans

        ' txt_int_charged receives the interest already booked as receivable for this deposit,
        ' which SaveWithdrwals uses to split the interest entry.
        txt_int_charged.Text = oTrans.GetBankFDTotalInterestReceivable(CLng(txt_tid.Text))
        ' The FD's own bank is chosen, as the renew-with-interest mode hides the combo.
        CreateCombo(oEntity.GetLiveEntities(EnumEntType.bank), cmb_bank, "ent_id", "ent_name", txt_bank_id.Text)
    End Sub

    Private Sub rd_bank_CheckedChanged(sender As Object, e As EventArgs) Handles rd_bank.CheckedChanged
        ' The test is on rd_cash rather than the sender, so this handler and
        ' rd_cash_CheckedChanged agree whichever radio fires: the bank combo is shown only when
        ' cash is not chosen.
        If rd_cash.Checked Then
            cmb_bank.Visible = False
            cmb_bank.Enabled = False
        Else
            cmb_bank.Visible = True
            cmb_bank.Enabled = True
        End If
    End Sub
    Private Sub Display()
        If txt_mod.Text = "withdraw" Then
            panel_withdraw.Enabled = True
            panel_withdraw.Visible = True
        End If
    End Sub

    Private Sub dt_withdraw_ValueChanged(sender As Object, e As EventArgs)

    End Sub


    Private Sub btn_save_Click(sender As Object, e As EventArgs)
    End Sub
    ''' <summary>
    ''' A database transaction is begun here, and every failure path rolls it back, shows an error
    ''' and returns False; only the end commits, so no partial posting is kept.
    ''' </summary>
    Private Function SaveWithdrwals() As Boolean
        Dim oTrans As New class_trans
        oTrans.bank_id = txt_bank_id.Text
        oTrans.t_date = dt_withdraw.Value
        oTrans.t_type = EnumTTypes.BankFDWithdrawal
        Dim dbtacview As Integer = 0
        Dim dbtAcId As String = ""

        Dim imAcId As String
        imAcId = txt_bank_id.Text
        Dim dbIntChargedtobank As Double
        Dim dbFdId As Double
        ' dbForInt is the interest already accrued as receivable, and dbRemainingInt is the part
        ' of the interest now paid that was not accrued; it is negative when less was paid than
        ' accrued.
        Dim dbForInt As Double = Val(txt_int_charged.Text)
        Dim dbRemainingInt As Double = Val(txt_int.Text) - dbForInt
        dbFdId = Val(txt_fd_id.Text)
        dbIntChargedtobank = Val(txt_int.Text)
        Dim dbPrincipal As Double = Val(txt_princi.Text)

        oDb.transbegin()

        oTrans.description = "Interest accounted on withdrawal"
        Dim lgTransId As Double = Val(txt_tid.Text)
        ' The interest entry balances either way: paying 500 with 300 accrued debits the FD 500
        ' and credits 200 to FD interest and 300 to receivables, while paying 200 with 300 accrued
        ' debits the FD 200 and FD interest 100 against 300 credited to receivables.
        If dbIntChargedtobank > 0 Then
            oTrans.arrayTrans.Rows.Add(a_code.bank_fd, imAcId, dbFdId, EnumDrCr.Debit, dbIntChargedtobank, 1)

            If dbRemainingInt > 0 Then
                oTrans.arrayTrans.Rows.Add(a_code.Bank_FD_Interest, imAcId, dbFdId, EnumDrCr.Credit, dbRemainingInt, 2)
            End If
            If dbForInt > 0 Then
                oTrans.arrayTrans.Rows.Add(a_code.Bank_FD_Interest_receivables, imAcId, dbFdId, EnumDrCr.Credit, dbForInt, 3)
            End If
            ' Less interest than was accounted: the excess is taken back from FD interest.
            If dbRemainingInt < 0 Then
                oTrans.arrayTrans.Rows.Add(a_code.Bank_FD_Interest, imAcId, dbFdId, EnumDrCr.Debit, -dbRemainingInt, 4)
            End If


            If dbRemainingInt > 0 Then
                oTrans.arrayTransDetails.Rows.Add(a_code.bank_fd, imAcId, a_code.Bank_FD_Interest, imAcId, dbFdId, dbRemainingInt, 1)
            End If
            If dbForInt > 0 Then
                ' The detail amount is capped at the interest paid, so in the case of 200 paid and
                ' 300 accrued this detail shows 200, and the other 100 is linked to FD interest by
                ' the third detail.
                oTrans.arrayTransDetails.Rows.Add(a_code.bank_fd, imAcId, a_code.Bank_FD_Interest_receivables, imAcId, dbFdId, Math.Min(dbForInt, dbIntChargedtobank), 2)
            End If
            If dbRemainingInt < 0 Then
                oTrans.arrayTransDetails.Rows.Add(a_code.Bank_FD_Interest, imAcId, a_code.Bank_FD_Interest_receivables, imAcId, dbFdId, -dbRemainingInt, 3)
            End If
            If oTrans.SaveFDinterest(lgTransId, dbForInt) = False Then
                oDb.transrollback()
                MsgBox("Error")
                Return False
            End If
        End If

        ' The same oTrans object carries the next posting, so its rows are cleared and t_id is set
        ' back to -1 to keep the interest rows out of the withdrawal.
        oTrans.arrayTrans.Rows.Clear()

        oTrans.arrayTransDetails.Rows.Clear()
        oTrans.t_id = -1
        oTrans.description = "FD withdrawal"
        Dim oActype As a_code = a_code.bank_fd
        oTrans.t_type = EnumTTypes.BankFDWithdrawal
        ' Only a plain withdrawal may pay out to cash, with account id "0"; renewals always pay to
        ' the bank selected in cmb_bank.
        If txt_mod.Text = "withdrawal" Then
            If rd_bank.Checked Then
                dbtacview = EnumAcView.Bank
                dbtAcId = cmb_bank.SelectedValue
            Else
                dbtacview = EnumAcView.cash
                dbtAcId = 0
            End If
        Else
            dbtacview = EnumAcView.Bank
            dbtAcId = cmb_bank.SelectedValue
        End If
        ' The old deposit is closed for principal plus the interest paid; for example, 10000 and
        ' 500 move 10500 to the cash or bank account.
        oTrans.arrayTrans.Rows.Add(dbtacview, dbtAcId, 0, EnumDrCr.Debit, dbPrincipal + dbIntChargedtobank, 1)
        oTrans.arrayTrans.Rows.Add(oActype, imAcId, 0, EnumDrCr.Credit, dbPrincipal + dbIntChargedtobank, 2)

        oTrans.arrayTransDetails.Rows.Add(dbtacview, dbtAcId, oActype, imAcId, dbFdId, dbPrincipal + dbIntChargedtobank, 1)


        If oTrans.BankFDWithdrawal(lgTransId) = False Then
            oDb.transrollback()
            MsgBox("Error")
            Return False
        End If
        oTrans.arrayTrans.Rows.Clear()
        oTrans.arrayTransDetails.Rows.Clear()
        oTrans.t_id = -1
        oActype = Nothing
        Dim strDesc As String = ""
        oTrans.t_type = EnumTTypes.BankFDCreation
        ' Renewal modes open a new deposit under the next FD id, funded from the bank in cmb_bank;
        ' in withdrawal mode no rows are added here.
        Dim imNewFdId As Integer = oTrans.GetNextFdId
        If txt_mod.Text = "renew_without_interest" Then
            oActype = a_code.bank
            strDesc = cmb_bank.SelectedValue
            oTrans.description = "FD Renewal without interest"
            oTrans.arrayTrans.Rows.Add(a_code.bank_fd, imAcId, imNewFdId, EnumDrCr.Debit, dbPrincipal, 1)
            oTrans.arrayTrans.Rows.Add(oActype, strDesc, 0, EnumDrCr.Credit, dbPrincipal, 1)
            oTrans.arrayTransDetails.Rows.Add(a_code.bank_fd, imAcId, oActype, strDesc, imNewFdId, dbPrincipal, 1)

        ElseIf txt_mod.Text = "renew_with_interest" Then
            oActype = a_code.bank
            strDesc = cmb_bank.SelectedValue
            oTrans.description = "FD Renewal with interest"
            oTrans.arrayTrans.Rows.Add(a_code.bank_fd, imAcId, imNewFdId, EnumDrCr.Debit, dbPrincipal + dbIntChargedtobank, 1)
            oTrans.arrayTrans.Rows.Add(oActype, strDesc, 0, EnumDrCr.Credit, dbPrincipal + dbIntChargedtobank, 1)
            oTrans.arrayTransDetails.Rows.Add(a_code.bank_fd, imAcId, oActype, strDesc, imNewFdId, dbPrincipal + dbIntChargedtobank, 1)
        End If
        ' A withdrawal, or a renewal whose amount is zero or not numeric, skips FDRenewalSave and
        ' commits straight after the withdrawal posting.
        Dim dbAmount As Double = 0
        If txt_mod.Text = "withdrawal" Then
            dbAmount = 0
        Else
            dbAmount = Val(txt_amt.Text)
        End If
        If dbAmount > 0 Then
            If oTrans.FDRenewalSave(Val(txt_tid.Text), txt_bank_id.Text, dbAmount, txt_fd_no.Text, dt_fd_renew.Value, txt_int_rate.Text, txt_ac_no.Text, imNewFdId) = False Then
                oDb.transrollback()
                MsgBox("Error....")
                Return False
            End If
        End If
        oDb.transcommit()
        MsgBox("Success....")
        Return True
    End Function

    Private Sub rd_cash_CheckedChanged(sender As Object, e As EventArgs) Handles rd_cash.CheckedChanged
        If rd_cash.Checked Then
            cmb_bank.Visible = False
            cmb_bank.Enabled = False
        Else
            cmb_bank.Visible = True
            cmb_bank.Enabled = True
        End If
    End Sub

    Private Sub btn_save_Click_1(sender As Object, e As EventArgs) Handles btn_save.Click
        Dim strError As String = ""
        ' Errors are gathered into one string and shown together before any save is tried; only
        ' the renewal modes require an FD number.
        If txt_mod.Text <> "withdrawal" Then
            If txt_fd_no.Text = "" Then
                strError = strError & "ഡെപ്പോസിറ്റ്‌ നമ്പർ ഇല്ല" & vbCrLf
            End If
        End If

        If strError <> "" Then
            MsgBox(strError)
            Exit Sub
        End If

        ' After saving, the calling withdrawal form is cleared and its lists are refilled before
        ' this form closes.
        ' A failed save leaves the calling form as it was.
        If Not SaveWithdrwals() Then Exit Sub
        ' The calling form is reached through its default instance, and its deposit fields are
        ' blanked so that the deposit just closed is no longer shown as selected.
        frm_bank_withdraw.txt_fd_no.Text = ""
        frm_bank_withdraw.txt_int.Text = ""
        frm_bank_withdraw.txt_principal.Text = ""
        frm_bank_withdraw.tbtid.Text = ""
        frm_bank_withdraw.txt_tot.Text = ""
        frm_bank_withdraw.txt_fd_id.Text = ""
        frm_bank_withdraw.fillGrid()
        frm_bank_withdraw.FillFD()
        Me.Close()
    End Sub

    Private Sub btn_close_Click_1(sender As Object, e As EventArgs) Handles btn_close.Click
        Me.Close()
    End Sub
End Class
