''' <summary>
''' Records payment of a chit scheme's prize money to a drawn winner, and lists or deletes payments
''' already made. Loading fills the bank and scheme combos. Choosing a scheme in cmb_chit lists its
''' approved, unpaid winners, and choosing a winner copies that draw's figures into the text boxes.
''' Each of the four payment-mode radio buttons calls Payment_panel, which sets the payment account,
''' sub code and visible panels that Save later reads. After a save or a delete, the grid, the
''' scheme and winner combos and the inputs are rebuilt, so a paid winner leaves the unpaid lists.
''' </summary>
Public Class frm_gd_payment
    Private Sub Panel2_Paint(sender As Object, e As PaintEventArgs) Handles Panel2.Paint

    End Sub

    ''' <summary>
    ''' Sets the date format, combos and button styling, then shows the payment account balance for
    ''' whichever of bank or cash is checked at load; with neither checked, the balance label is
    ''' left unchanged.
    ''' </summary>
    Private Sub frm_gd_payment_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txt_dt.Format = DateTimePickerFormat.Custom
        txt_dt.CustomFormat = "dd-MM-yyyy"
        Dim cls_ent As New class_entity
        CreateCombo(cls_ent.GetLiveEntities(8), cmb_bank, "ent_id", "ent_name", "0")

        FillCmbChit()

        btn_save.FlatStyle = FlatStyle.Flat
        btn_save.ForeColor = Color.Black
        btn_save.FlatAppearance.BorderColor = Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(103, Byte), Integer))
        btn_save.FlatAppearance.MouseOverBackColor = Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(103, Byte), Integer))

        btn_close.FlatStyle = FlatStyle.Flat
        btn_close.ForeColor = Color.Black
        btn_close.FlatAppearance.BorderColor = Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(103, Byte), Integer))
        btn_close.FlatAppearance.MouseOverBackColor = Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(103, Byte), Integer))

        Dim cls_trans As New class_trans
        If rd_bank.Checked = True Then
            ' The balance is asked for up to the picker's date, formatted yyyy-MM-dd. The bank
            ' case passes the selected bank as sub account and the cash case passes "0".
            lbl_bal.Text = cls_trans.GetAccBalance_New(10002001, cmb_bank.SelectedValue, 0, Format(txt_dt.Value, "yyyy-MM-dd"), "cb")

        ElseIf rd_cash.Checked = True Then
            lbl_bal.Text = cls_trans.GetAccBalance_New(10001001, "0", 0, Format(txt_dt.Value, "yyyy-MM-dd"), "cb")
        End If
    End Sub
    ''' <summary>
    ''' Fills both scheme combos from one table, then fills the winner combo for whatever cmb_chit
    ''' holds right after filling.
    ''' </summary>
    Private Sub FillCmbChit()
        Dim cls_dm As New class_dm
        Dim dt As DataTable

        ' The extra SQL text is appended to the setup query. It keeps only schemes with a lot-draw
        ' row joined to a dm whose dm_status is 11.
        dt = cls_dm.GetChitSetup("and chit_id in(select chit_id from lot_draw_deatils cdm inner join dm
                    on dm.dm_id=cdm.dm_id where dm_status=11) ")
        CreateCombo(dt, cmb_chit, "chit_id", "chit_name", "0")

        ' cmb_chit2 shares the same table, so the payment grid can only show schemes that pass the
        ' same filter.
        CreateCombo(dt, cmb_chit2, "chit_id", "chit_name", "0")

        ' This winner list takes approved rows whether paid or not, unlike the scheme handler,
        ' which also needs paid_id=0. The chit id is joined into the SQL text as it stands.
        Dim dtWinner = cls_dm.GetLotDrawDetails(" and ld.chit_id=" & cmb_chit.SelectedValue & " and ld.approv_id <>0")
        CreateCombo(dtWinner, cmb_winner, "ent_id", "ent_name", "0")
    End Sub
    Private Sub Panel5_Paint(sender As Object, e As PaintEventArgs) Handles Panel5.Paint

    End Sub
    ''' <summary>
    ''' Chooses the visible panels and the account and sub code Save will post to. Cash and cheque
    ''' use 10001001 with sub code 0 and reset the bank; bank and UPI use 10002001 with the selected
    ''' bank as sub code.
    ''' </summary>
    Private Sub Payment_panel()
        If rd_cash.Checked = True Then
            pnl_cheque.Enabled = False
            pnl_cheque.Visible = False
            txt_pay_acc.Text = 10001001
            pnl_paybnk.Enabled = False
            pnl_paybnk.Visible = False
            txt_chqueno.Text = ""
            ' Resetting the bank combo raises cmb_bank_SelectedValueChanged, which only refreshes
            ' when the selected index is not 0.
            cmb_bank.SelectedValue = 0
            txt_sub_code.Text = 0
        ElseIf rd_bank.Checked = True Then
            pnl_cheque.Enabled = False
            pnl_cheque.Visible = False
            txt_pay_acc.Text = 10002001
            pnl_paybnk.Enabled = True
            pnl_paybnk.Visible = True
            txt_chqueno.Text = ""
            txt_sub_code.Text = cmb_bank.SelectedValue
            txt_ref_no.Visible = True

        ElseIf rd_upi.Checked = True Then
            pnl_cheque.Enabled = False
            pnl_cheque.Visible = False
            pnl_paybnk.Enabled = True
            pnl_paybnk.Visible = True
            txt_pay_acc.Text = 10002001
            txt_chqueno.Text = ""
            txt_sub_code.Text = cmb_bank.SelectedValue

        ElseIf rd_cheque.Checked = True Then
            pnl_cheque.Enabled = True
            pnl_cheque.Visible = True
            txt_pay_acc.Text = 10001001
            pnl_paybnk.Enabled = False
            pnl_paybnk.Visible = False
            txt_chqueno.Text = ""
            cmb_bank.SelectedValue = 0
            txt_sub_code.Text = 0
        End If
        ' A balance is shown only for bank and cash, so under UPI or cheque the label keeps its
        ' previous text.
        Dim cls_trans As New class_trans
        If rd_bank.Checked = True Then
            lbl_bal.Text = cls_trans.GetAccBalance_New(10002001, cmb_bank.SelectedValue, 0, Format(txt_dt.Value, "yyyy-MM-dd"), "cb")

        ElseIf rd_cash.Checked = True Then
            lbl_bal.Text = cls_trans.GetAccBalance_New(10001001, "0", 0, Format(txt_dt.Value, "yyyy-MM-dd"), "cb")
        End If
    End Sub
    Private Sub cmb_winner_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_winner.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Runs only for an item past index 0, so choosing the first entry leaves the fields as they
    ''' were.
    ''' </summary>
    Private Sub cmb_winner_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmb_winner.SelectedValueChanged
        If cmb_winner.SelectedIndex > 0 Then
            Dim cls_dm As New class_dm
            Dim chit_id = cmb_chit.SelectedValue
            Dim dt As DataTable
            ' Only approved, unpaid lot-draw rows are read. If none match, the fields are
            ' cleared.
            dt = cls_dm.GetLotDrawDetails(" and ld.ent_id='" & cmb_winner.SelectedValue & "' and ld.chit_id=" & chit_id & " and ld.approv_id <>0 and paid_id=0")
            If dt.Rows.Count > 0 Then
                txt_amnt.Text = dt(0)("prize_mny")
                txt_entname.Text = dt(0)("ent_name")
                txt_admin.Text = dt(0)("admin_charge")
                txt_deduct.Text = dt(0)("deduct_amnt")
                txt_chit_memb_id.Text = dt(0)("chit_memb_id")

                ' The three row values are added as they come from the row, e.g. prize 9000, admin
                ' 500 and deduction 500 give 10000, so the columns must hold numbers for this to
                ' be a sum.
                txt_sala.Text = dt(0)("prize_mny") + dt(0)("admin_charge") + dt(0)("deduct_amnt")
            Else
                txt_amnt.Text = ""
                txt_entname.Text = ""
                txt_admin.Text = ""
                txt_deduct.Text = ""
                txt_chit_memb_id.Text = ""
                txt_sala.Text = ""
            End If
        End If
    End Sub

    Private Sub cmb_chit_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_chit.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' For a scheme past index 0, its approved unpaid winners replace cmb_winner's items, and the
    ''' scheme's account code is taken from them.
    ''' </summary>
    Private Sub cmb_chit_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmb_chit.SelectedValueChanged
        If cmb_chit.SelectedIndex > 0 Then

            Dim cls_dm As New class_dm
            Dim dt As DataTable
            dt = cls_dm.GetLotDrawDetails(" and ld.chit_id=" & cmb_chit.SelectedValue & " and ld.approv_id >0 and
                    paid_id=0")
            ' The winners are listed afresh, so a scheme without one leaves no winner of the last.
            CreateCombo(dt, cmb_winner, "ent_id", "ent_name", "0")
            If dt.Rows.Count > 0 Then

                ' Only the first row's acc_code is used. Save posts the winner's line against this
                ' code.
                txt_acc_code.Text = dt(0)("acc_code")

            Else
                txt_acc_code.Text = ""
            End If


        End If
    End Sub

    ''' <summary>
    ''' CheckedChanged fires for both the button being checked and the one being cleared, so
    ''' Payment_panel runs twice per switch. Its result depends only on which button is checked.
    ''' </summary>
    Private Sub rd_cash_CheckedChanged(sender As Object, e As EventArgs) Handles rd_cash.CheckedChanged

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
    ''' Builds a transaction header, two lines and one detail row, then saves them as a GD payment
    ''' for the member id. Only the winner choice is checked before saving.
    ''' </summary>
    Private Sub Save()
        Dim err As String = ""
        ' "0" is the value Clear sets, so it stands for no winner chosen.
        If cmb_winner.SelectedValue = "0" Then
            err = "Please select the winner"
        End If
        If err <> "" Then
            MsgBox(err)
            Exit Sub
        End If
        Dim cls_trans As New class_trans
        cls_trans.t_type = 25
        ' The date is taken as the picker's text, which the load step formats as dd-MM-yyyy.
        cls_trans.t_date = txt_dt.Text
        cls_trans.t_status = 11
        cls_trans.entity_id = cmb_winner.SelectedValue
        cls_trans.Payee = txt_entname.Text
        cls_trans.description = "GD Payment"
        cls_trans.doc_type = "vr"
        ' Cash sets pay_ref to 0, while UPI sets no pay_ref at all.
        If rd_cash.Checked = True Then
            cls_trans.pay_mode = 1
            cls_trans.pay_ref = 0
        ElseIf rd_bank.Checked = True Then
            cls_trans.pay_mode = 2
            cls_trans.pay_ref = txt_ref_no.Text
            ' The sub code is read again from the bank combo, replacing whatever the text box
            ' held.
            txt_sub_code.Text = cmb_bank.SelectedValue
        ElseIf rd_cheque.Checked = True Then
            cls_trans.pay_mode = 3
            cls_trans.pay_ref = txt_chqueno.Text
        ElseIf rd_upi.Checked = True Then
            cls_trans.pay_mode = 4
            txt_sub_code.Text = cmb_bank.SelectedValue
        End If
        ' Val turns an empty member id into 0, as happens when no winner row matched.
        Dim memb_id As Double = Val(txt_chit_memb_id.Text)
        ' Both lines carry the same txt_amnt. The first is against the scheme account with winner
        ' and member id, the second against the payment account with the sub code, and they differ
        ' in the fourth and sixth columns (1,1 against 0,2).
        cls_trans.arrayTrans.Rows.Add(Val(txt_acc_code.Text), cmb_winner.SelectedValue, memb_id, 1, txt_amnt.Text, 1)
        cls_trans.arrayTrans.Rows.Add(Val(txt_pay_acc.Text), txt_sub_code.Text, 0, 0, txt_amnt.Text, 2)
        ' The detail row pairs both accounts and passes the amount through Val, whereas the two
        ' lines pass its text.
        cls_trans.arrayTransDetails.Rows.Add(Val(txt_acc_code.Text), cmb_winner.SelectedValue, Val(txt_pay_acc.Text), txt_sub_code.Text, memb_id, Val(txt_amnt.Text), 1)

        If cls_trans.SaveGDPayment(memb_id) = False Then
            MsgBox("Error")
        Else
            MsgBox("Success")
            ' Rebuilds the paid list, then the scheme and winner lists, then clears the inputs.
            FillGrid()
            FillCmbChit()
            Clear()
        End If
    End Sub

    Private Sub btn_save_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        Save()
    End Sub

    ''' <summary>
    ''' Lists paid lot draws for the scheme in cmb_chit2. At index 0 nothing runs, not even the
    ''' clearing, so earlier rows stay.
    ''' </summary>
    Private Sub FillGrid()
        If cmb_chit2.SelectedIndex > 0 Then

            Dim cls_GD As New class_dm()
            Dim dt As DataTable = cls_GD.GetLotDrawPaidDetails(" and ld.chit_id=" & cmb_chit2.SelectedValue & " and ld.paid_id <>0")
            grid_view.Rows.Clear()
            grid_view.RowTemplate.Height = 30
            For i = 0 To dt.Rows.Count - 1
                Dim ind As Integer = grid_view.Rows.Add()
                grid_view.Rows(ind).Cells("memb_no").Value = dt(i)("memb_no")
                grid_view.Rows(ind).Cells("ent_id").Value = dt(i)("ent_id")
                grid_view.Rows(ind).Cells("chit_memb").Value = dt(i)("ent_name")
                grid_view.Rows(ind).Cells("tid").Value = dt(i)("t_id")
                grid_view.Rows(ind).Cells("t_date").Value = dmY(dt(i)("t_date"))
                grid_view.Rows(ind).Cells("amnt").Value = dt(i)("prize_mny")
                ' This "X" is the value the cell-click handler tests to tell a delete cell.
                grid_view.Rows(ind).Cells("btn_delete").Value = "X"

            Next
        End If
    End Sub
    Private Sub cmb_chit2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_chit2.SelectedIndexChanged

    End Sub
    Private Sub cmb_chit2_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmb_chit2.SelectedValueChanged
        FillGrid()
    End Sub
    ''' <summary>
    ''' Acts on the current cell when its value is "X". After a Yes, it deletes by the row's
    ''' transaction id and the grid's scheme, then refreshes in the same order as Save.
    ''' </summary>
    Private Sub grid_view_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_view.CellContentClick
        If grid_view.CurrentCell.Value.ToString = "X" Then
            If MsgBox("Are you sure you want to delete this item?", vbYesNo) = vbNo Then
                Exit Sub
            End If
            Dim cls_trans As New class_trans
            ' The entity comes from the row's ent_id cell, which FillGrid fills.
            cls_trans.entity_id = grid_view.CurrentRow.Cells("ent_id").Value
            If cls_trans.DeleteGDPayment(Val(grid_view.CurrentRow.Cells("tid").Value), cmb_chit2.SelectedValue) = False Then
                MsgBox("Error in Deletion.")
                Exit Sub
            End If
            MsgBox("Deleted.")
            FillGrid()
            FillCmbChit()
            Clear()
        End If

    End Sub

    Private Sub grid_view_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_view.CellClick
    End Sub

    Private Sub txt_entid_TextChanged(sender As Object, e As EventArgs) Handles txt_entid.TextChanged

    End Sub

    ''' <summary>
    ''' Resets the inputs. The admin, deduction, total, member id and account code boxes are not
    ''' reset here.
    ''' </summary>
    Private Sub Clear()
        txt_entname.Text = ""
        cmb_winner.SelectedValue = "0"
        txt_chqueno.Text = ""
        txt_entid.Text = ""
        cmb_bank.SelectedValue = "0"
        txt_pay_acc.Text = ""
        txt_ref_no.Text = ""
        txt_sub_code.Text = ""
        txt_amnt.Text = ""
        ' The date is set before Payment_panel runs, so the balance it then shows is as of now.
        txt_dt.Value = Now
        ' The payment account of the mode still chosen is set again for the next save.
        Payment_panel()
    End Sub

    Private Sub cmb_bank_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_bank.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' For a bank past index 0, shows the balance for the checked mode and fills the reference box
    ''' from GetChequeNO for that bank. Index 0 leaves both unchanged.
    ''' </summary>
    Private Sub cmb_bank_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmb_bank.SelectedValueChanged
        Dim cls_trans As New class_trans
        If cmb_bank.SelectedIndex <> 0 Then
            If rd_bank.Checked = True Then
                lbl_bal.Text = cls_trans.GetAccBalance_New(10002001, cmb_bank.SelectedValue, 0, Format(txt_dt.Value, "yyyy-MM-dd"), "cb")

            ElseIf rd_cash.Checked = True Then
                lbl_bal.Text = cls_trans.GetAccBalance_New(10001001, "0", 0, Format(txt_dt.Value, "yyyy-MM-dd"), "cb")
            End If
            txt_ref_no.Text = cls_trans.GetChequeNO(cmb_bank.SelectedValue)
        End If

    End Sub
    ''' <summary>
    ''' Closing discards any unsaved entry.
    ''' </summary>
    Private Sub btn_close_Click(sender As Object, e As EventArgs) Handles btn_close.Click
        Me.Close()
    End Sub
End Class
