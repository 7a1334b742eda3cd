''' <summary>
''' Looks up a member by number, shows their name and current share totals, prices the requested new
''' shares at 50 each, and records the purchase as a cash or bank receipt. A successful search must
''' come first, because it fills txt_memb_id; the save button refuses to run while that box is
''' empty, and save uses it as the member's ledger. The two radio handlers keep cash and bank
''' exclusive and show the bank picker only for bank. Save fills the transaction's row tables before
''' calling SaveAddidtionalShares.
''' </summary>
Public Class ShareAdd
    Private Sub btn_search_Click(sender As Object, e As EventArgs) Handles btn_search.Click
        If IsNumeric(txt_m_no.Text) = False Then
            MsgBox("Enter valid member number")
            Exit Sub
        End If

        Dim member As New class_entity
        ' IsNumeric has already passed, so Val yields the typed number for the filter string.
        Dim dtmember As DataTable = member.GetActiveMembers(" where memb_no =" & Val(txt_m_no.Text))
        If dtmember.Rows.Count = 0 Then
            MsgBox("Not a valid member number")
            Exit Sub
        End If
        ' A matching row whose memb_id is DBNull counts as no member.
        If IsDBNull(dtmember(0)("memb_id")) Then
            MsgBox("Not a valid member number")
            Exit Sub
        End If

        txt_name.Text = dtmember(0)("member_name")
        Dim trans As New class_trans
        Dim dtTrans As DataTable = trans.GetMemberShareValue(dtmember(0)("memb_id"))

        ' A member with no share rows gets empty sums (DBNull), which & turns into "".
        txt_share_held.Text = "" & dtTrans(0)("tot_share")
        txt_share_held_value.Text = "" & dtTrans(0)("share_value")
        ' The id stored here is what the save button checks for and what save posts the share
        ' credit against.
        txt_memb_id.Text = dtmember(0)("memb_id")
    End Sub


    Private Sub ShareAdd_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        dt_share.Format = DateTimePickerFormat.Custom
        dt_share.CustomFormat = "dd-MM-yyyy"
        CreateBankcombo()
        ' Checking cash runs the cash branch of the radio handlers, which hides the bank label and
        ' combo until bank is chosen.
        rad_cash.Checked = True
    End Sub

    Private Sub txt_new_share_TextChanged(sender As Object, e As EventArgs) Handles txt_new_share.TextChanged
        ' Each share costs 50 rupees, so 3 shares give 150; text Val cannot read counts as 0.
        ' The value of the whole shares that the save records (CInt), so 2.5 counts as 2.
        txt_share_value.Text = CInt(Val(txt_new_share.Text)) * 50
    End Sub

    ''' <summary>
    ''' Both handlers branch on rad_bank, so they reach the same state whichever button fired.
    ''' </summary>
    Private Sub rad_cash_CheckedChanged(sender As Object, e As EventArgs) Handles rad_cash.CheckedChanged

        If rad_bank.Checked = True Then

            rad_cash.Checked = False
            lbl_bank.Visible = True
            lbl_bank.Enabled = True
            cmb_bank.Visible = True
            cmb_bank.Enabled = True
        Else
            rad_bank.Checked = False
            rad_cash.Checked = True
            lbl_bank.Visible = False
            lbl_bank.Enabled = False
            cmb_bank.Visible = False
            cmb_bank.Enabled = False
        End If
    End Sub

    Private Sub rad_bank_CheckedChanged(sender As Object, e As EventArgs) Handles rad_bank.CheckedChanged

        If rad_bank.Checked = True Then
            rad_cash.Checked = False
            lbl_bank.Visible = True
            lbl_bank.Enabled = True
            cmb_bank.Visible = True
            cmb_bank.Enabled = True
        Else
            rad_bank.Checked = False
            rad_cash.Checked = True
            lbl_bank.Visible = False
            lbl_bank.Enabled = False
            cmb_bank.Visible = False
            cmb_bank.Enabled = False
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Text that is not numeric, or a count of zero or less, clears both share boxes so no
        ' stale value stays shown.
        If IsNumeric(txt_new_share.Text) = False OrElse Val(txt_new_share.Text) <= 0 Then
            MsgBox("Enter valid number in share applied column")
            txt_new_share.Text = ""
            txt_share_value.Text = ""
            Exit Sub
        End If

        If txt_memb_id.Text = "" Then
            MsgBox("No member selected")
            Exit Sub
        End If

        save()

    End Sub
    Private Sub save()
        Dim trans As New class_trans
        trans.t_type = 59
        trans.t_date = dt_share.Value
        trans.created_at = Now
        trans.description = "Additional share"
        trans.doc_type = "rpt"
        trans.Payee = txt_name.Text
        Dim grp_id As Integer = 0
        Dim ledger As String = "0"

        Dim grp_id2 As Integer = 0
        Dim ledger2 As String = "0"

        ' The radio handlers force cash on whenever bank is off, so one of these branches sets the
        ' account and pay mode.
        If rad_cash.Checked = True Then
            grp_id = 10001001
            ledger = "0"
            trans.pay_mode = 1

        ElseIf rad_bank.Checked = True Then
            grp_id = 10002001
            ledger = cmb_bank.SelectedValue
            trans.pay_mode = 2

        End If
        grp_id2 = 40001002
        ledger2 = txt_memb_id.Text
        ' Both rows carry the same amount: the cash or bank account (fourth value 1) and the
        ' member's share group with the member id as ledger (fourth value 0). For example, 3
        ' shares put 150 on each row.
        trans.arrayTrans.Rows.Add(grp_id, ledger, 0, 1, Val(txt_share_value.Text), 1)
        trans.arrayTrans.Rows.Add(grp_id2, ledger2, 0, 0, Val(txt_share_value.Text), 2)

        ' A single detail row pairs the cash or bank account with the member's account for the
        ' same amount.
        trans.arrayTransDetails.Rows.Add(grp_id, ledger, grp_id2, ledger2, 0, Val(txt_share_value.Text), 1)

        ' A returned id of 0 is the only result reported; success shows no message.
        Dim tid As Int64 = trans.SaveAddidtionalShares(txt_memb_id.Text, CInt(Val(txt_new_share.Text)), Val(txt_share_value.Text))
        If tid = 0 Then
            MsgBox("Something went wrong")
        End If

    End Sub

    Private Sub CreateBankcombo(Optional bankid As String = "")
        Dim bank As New class_entity
        ' The combo lists bank names and returns bnk_id as SelectedValue, which save uses as the
        ' bank ledger.
        Module1.CreateCombo(bank.GetBank(""), cmb_bank, "bnk_id", "bnk_name", "0")
    End Sub
End Class
