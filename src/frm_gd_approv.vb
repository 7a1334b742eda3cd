' Approves a pending lot draw for a chit and lists or deletes existing approvals. On load,
' cmb_chit is filled with chits that have unpaid, unapproved lots, and cmb_chit2 with chits that
' already have approvals. Picking a chit in cmb_chit runs FillCmbWinner, which copies the first
' pending lot into the text boxes. Save then reads those boxes back and posts them through
' class_trans.SaveGDApproval, so the boxes are the only state passed between the two steps and
' FillCmbWinner must run first. Picking in cmb_chit2 runs FillGrid, whose "X" cells let an
' approval be deleted.
Imports System.Data.OleDb

Public Class frm_gd_approv
    Private Sub Panel2_Paint(sender As Object, e As PaintEventArgs)

    End Sub

    Private Sub cmb_chit_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' The filters passed to class_dm are SQL fragments that begin with " and". The custom date
    ''' format set here is the text that Save later passes as t_date.
    ''' </summary>
    Private Sub frm_gd_approv_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txt_dt.Format = DateTimePickerFormat.Custom
        txt_dt.CustomFormat = "dd-MM-yyyy"

        Dim d As New class_dm()
        Dim chits As DataTable
        chits = d.GetApprovedGDLots(" and paid_id=0 and ld.approv_id=0")
        Dim chits2 As DataTable
        chits2 = d.GetApprovedGDLots(" and ld.approv_id>0")
        CreateCombo(chits, cmb_chit, "chit_id", "chit_name", "0")
        CreateCombo(chits2, cmb_chit2, "chit_id", "chit_name", "0")


        btn_save.FlatStyle = FlatStyle.Flat
        btn_save.ForeColor = Color.Black
        btn_save.FlatAppearance.BorderColor = Color.FromArgb(42, 65, 103)
        btn_save.FlatAppearance.MouseOverBackColor = Color.FromArgb(42, 65, 103)

        btn_close.FlatStyle = FlatStyle.Flat
        btn_close.ForeColor = Color.Black
        btn_close.FlatAppearance.BorderColor = Color.FromArgb(42, 65, 103)
        btn_close.FlatAppearance.MouseOverBackColor = Color.FromArgb(42, 65, 103)
    End Sub

    Private Sub Panel2_Paint_1(sender As Object, e As PaintEventArgs) Handles Panel2.Paint

    End Sub

    Private Sub cmb_winner_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub cmb_chit_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles cmb_chit.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' This fires on every value change, including while CreateCombo fills the combo.
    ''' FillCmbWinner's index-0 check keeps that from querying with no chit.
    ''' </summary>
    Private Sub cmb_chit_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmb_chit.SelectedValueChanged
        FillCmbWinner()
    End Sub

    ''' <summary>
    ''' Clearing first means a chit with no pending lot leaves blanks rather than the previous
    ''' chit's values. Only row 0 of the result is used, so if a chit has several unapproved lots,
    ''' the first one returned is approved first.
    ''' </summary>
    Private Sub FillCmbWinner()
        clear()
        If (cmb_chit.SelectedIndex <> 0) Then
            Dim d As New class_dm()

            Dim t As DataTable
            t = d.GetLotedGDs(" and ld.chit_id=" & cmb_chit.SelectedValue & " and ld.approv_id=0")

            If (t.Rows.Count = 0) Then
                MsgBox("No lot for approval")
                Exit Sub
            End If


            Me.txt_lot_dm_id.Text = t(0).Item("dm_id")
            Me.txt_month.Text = t(0).Item("lot_mnth").ToString & "/" & t(0).Item("lot_yr").ToString
            Me.txt_prize_mny.Text = t(0).Item("prize_mny")
            Me.txt_winner.Text = t(0).Item("ent_name")
            ' Save refuses to run while this combo text is empty, so this value is what lets an
            ' approval go through.
            Me.cmb_winner.Text = t(0).Item("memb_id")
            Me.txt_chit_amnt.Text = t(0).Item("total_amnt")
            Me.txt_emp_code.Text = t(0).Item("emp_code")
            Me.txt_memb_no.Text = t(0).Item("memb_no")
            Me.txt_admin_charge.Text = t(0).Item("admin_charge")
            Me.txt_lot_deduct.Text = t(0).Item("deduct_amnt")
            Me.txt_total_deduction.Text = t(0).Item("admin_charge") + t(0).Item("deduct_amnt")
            Me.txt_chit_member_no.Text = t(0).Item("chit_member_no")

            Me.txt_gd_acc.Text = t(0).Item("acc_code")
            ' Account codes are derived by fixed offsets from the chit's account, so an acc_code
            ' of 12000000 gives an income account of 42000000 and a dividend account of 4000000.
            Me.txt_incm_acc.Text = t(0).Item("acc_code") + 30000000
            Me.txt_divid_acc.Text = Me.txt_gd_acc.Text - 8000000
            Me.txt_entname.Text = t(0).Item("ent_name")
            Me.txt_chit_memb_id.Text = t(0).Item("chit_memb_id")

        End If
    End Sub
    ''' <summary>
    ''' Builds the deduction figures from the chit setup percentages instead of the stored lot row.
    ''' For example, total_amnt 100000, lot_deductn 5 and admin_charge 2 give admn_amnt 2000,
    ''' deduct_amnt 5000, prize money 93000 and total deduction 7000.
    ''' </summary>
    Private Sub FillForm()
        Dim d As New class_dm()
        Dim t As DataTable

        t = d.GetLotDrawDetails(" and ld.ent_id='" & Val(Me.cmb_winner.Text) & "'")
        If (t.Rows.Count > 0) Then
            Me.txt_memb_no.Text = t(0).Item("memb_no")
            Dim chit_def As DataTable
            chit_def = d.GetChitSetup(" and chit_id=" & Me.cmb_chit.SelectedValue)
            Dim lot_deduct As Object
            Dim admin_charge As Object, admin_amnt As Object, deduct_amnt As Object, Total_deduct As Object, prize_money As Double
            lot_deduct = chit_def(0).Item("lot_deductn")
            admin_charge = chit_def(0).Item("admin_charge")
            ' The box holds text such as "5 %". Val in Save reads only the leading number back, so
            ' the suffix does no harm.
            Me.txt_lot_deduct.Text = lot_deduct & " %"
            Me.txt_admn_amnt.Text = Val(chit_def(0).Item("total_amnt") * Val(admin_charge / 100))


            Me.txt_deduct_amnt.Text = Val(chit_def(0).Item("total_amnt") * Val(lot_deduct / 100))

            Me.txt_admin_charge.Text = admin_charge & " %"
            Total_deduct = lot_deduct + admin_charge
            prize_money = Val(chit_def(0).Item("total_amnt")) - Val(chit_def(0).Item("total_amnt") * Val(Total_deduct / 100))
            Me.txt_prize_mny.Text = prize_money
            Me.txt_total_deduction.Text = chit_def(0).Item("total_amnt") - Val(Me.txt_prize_mny.Text)
            Me.txt_gd_acc.Text = chit_def(0).Item("acc_code")
            Me.txt_incm_acc.Text = chit_def(0).Item("acc_code") + 30000000
            Me.txt_divid_acc.Text = Me.txt_gd_acc.Text - 8000000
            Me.txt_entname.Text = t(0).Item("ent_name")
            Me.txt_chit_memb_id.Text = t(0).Item("chit_memb_id")


        End If

    End Sub

    Private Sub cmb_winner_SelectedValueChanged(sender As Object, e As EventArgs)
    End Sub

    Private Sub btn_save_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        Save()
    End Sub

    Private Sub btn_edit_Click(sender As Object, e As EventArgs) Handles btn_close.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Validation collects every problem into one message before returning, so the user sees all
    ''' missing selections at once.
    ''' </summary>
    Private Sub Save()
        Dim msg As String = ""
        Dim errcode As Boolean
        ' The value "0" is treated as no chit selected, matching the "0" passed to CreateCombo.
        If (Me.cmb_chit.SelectedValue = "0") Then
            msg = "Please select the GD" & vbCrLf
        End If

        If (Me.cmb_winner.Text = "") Then
            msg = msg & "Please select the winner" & vbCrLf
        End If
        If (msg <> "") Then
            MsgBox(msg)
            Exit Sub
        End If

        Dim t As New class_trans()

        t.t_type = 24
        t.t_date = txt_dt.Text
        t.t_status = 11
        t.entity_id = Me.cmb_winner.Text
        t.Payee = Me.txt_entname.Text
        t.description = "Auction devidend and stablishment charges "
        ' Val turns empty or non-numeric box text into 0 rather than throwing, and the same holds
        ' for every Val argument below.
        t.emp_code = Val(Me.txt_emp_code.Text)
        Dim member_id As Double = Val(Me.txt_chit_memb_id.Text)
        Dim prize_mny As Double = Val(Me.txt_prize_mny.Text)
        Dim total_deduction As Double = Val(Me.txt_total_deduction.Text)


        ' The lot id and chit member id come from boxes that clear() does not reset, so they still
        ' hold the last loaded lot.
        errcode = t.SaveGDApproval(Me.cmb_chit.SelectedValue, Val(Me.txt_gd_acc.Text), Val(Me.txt_divid_acc.Text), Val(Me.txt_lot_deduct.Text), Val(Me.txt_chit_amnt.Text), Val(Me.txt_incm_acc.Text), Val(Me.txt_admin_charge.Text), Val(Me.txt_lot_dm_id.Text), member_id)
        If (errcode = False) Then
            MsgBox("Error")
            Exit Sub
        End If
        MsgBox("Success.")
        Dim d As New class_dm()
        Dim chits2 As DataTable
        ' The chit just approved now matches approv_id>0, so cmb_chit2 is rebuilt before the grid
        ' is refreshed.
        chits2 = d.GetApprovedGDLots(" and ld.approv_id>0")
        CreateCombo(chits2, cmb_chit2, "chit_id", "chit_name", "0")
        FillGrid()
        clear()


    End Sub

    Private Sub Panel3_Paint(sender As Object, e As PaintEventArgs) Handles Panel3.Paint

    End Sub


    Private Sub cmb_chit2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_chit2.SelectedIndexChanged

    End Sub
    Private Sub cmb_chit2_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmb_chit2.SelectedValueChanged
        FillGrid()
    End Sub
    ''' <summary>
    ''' The query filters on cmb_chit2's current value, and the grid is emptied whenever no real
    ''' chit (index 0) is selected.
    ''' </summary>
    Private Sub FillGrid(Optional ByVal chit_id As Integer = 0)
        If (cmb_chit2.SelectedIndex > 0) Then
            Dim d As New class_dm
            If (chit_id = 0) Then
                If (cmb_chit2.SelectedIndex = 0) Then Exit Sub
                chit_id = CInt(cmb_chit2.SelectedValue)

            End If
            Dim t As DataTable
            t = d.GetLotDrawDetails(" and ld.chit_id=" & cmb_chit2.SelectedValue & " and ld.approv_id <>0")

            Dim i As Integer
            grid_view.Rows.Clear()
            grid_view.RowTemplate.Height = 30

            For i = 0 To t.Rows.Count - 1
                Dim smsg As Integer
                smsg = grid_view.Rows.Add()
                ' Each row keeps ent_id and approv_id (in "tid") in cells, because the delete
                ' handler reads them back from the current row.
                grid_view.Rows(smsg).Cells("memb_no").Value = t(i).Item("memb_no")
                grid_view.Rows(smsg).Cells("ent_id").Value = t(i).Item("ent_id")
                grid_view.Rows(smsg).Cells("chit_memb").Value = t(i).Item("ent_name")
                grid_view.Rows(smsg).Cells("tid").Value = t(i).Item("approv_id")
                grid_view.Rows(smsg).Cells("btn_delete").Value = "X"

            Next i
        Else
            grid_view.Rows.Clear()
        End If

    End Sub

    ''' <summary>
    ''' A click counts as a delete request only when the clicked cell holds "X", the marker FillGrid
    ''' writes into the btn_delete column. The action goes ahead on any answer other than No.
    ''' </summary>
    Private Sub grid_view_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_view.CellContentClick
        Dim s As String
        s = grid_view.CurrentCell.Value.ToString
        If (s = "X") AndAlso (MsgBox("Are you sure you want to delete this item?", vbYesNo) <> vbNo) Then

            Dim t As New class_trans()
            t.entity_id = grid_view.CurrentRow.Cells("ent_id").Value
            ' The approval is removed by its approv_id together with the chit currently shown in
            ' cmb_chit2. On failure the grid is left unchanged.
            If (t.DeleteGDApprov(Val(grid_view.CurrentRow.Cells("tid").Value), cmb_chit2.SelectedValue) = False) Then
                MsgBox("Error in Deletion.")

                Exit Sub
            End If
            MsgBox("Deleted.")
            FillGrid(cmb_chit2.SelectedValue)

        End If
    End Sub
    ''' <summary>
    ''' Resets the lot fields shown to the user. The lot id, month, chit amount, chit member number
    ''' and chit member id boxes keep their old values.
    ''' </summary>
    Private Sub clear()
        Me.txt_memb_no.Text = ""
        Me.txt_lot_deduct.Text = ""
        Me.txt_admn_amnt.Text = ""
        Me.txt_deduct_amnt.Text = ""
        Me.txt_admin_charge.Text = ""
        Me.txt_prize_mny.Text = ""
        Me.txt_total_deduction.Text = ""
        Me.txt_gd_acc.Text = ""
        Me.txt_incm_acc.Text = ""
        Me.txt_divid_acc.Text = ""
        Me.txt_entname.Text = ""
        Me.cmb_winner.Text = ""
        Me.txt_winner.Text = ""
        Me.txt_emp_code.Text = ""
    End Sub

    Private Sub cmb_month_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub cmb_month_SelectedValueChanged(sender As Object, e As EventArgs)
        FillCmbWinner()

    End Sub

    Private Sub grid_view_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles grid_view.CellClick

    End Sub
End Class
