''' <summary>
''' Windows form for cancelling a society membership: it looks up one member by member number or
''' employee code, shows their details with the 41001004 account balance and interest figures, and
''' saves a cancellation through class_entity, while a grid lists cancellations whose approv_resl is
''' '0' and lets each be deleted. Leaving either code box runs Fillform, which fills txt_entid,
''' curr_int and int_charged; Save reads those boxes, so a lookup must have succeeded first. After a
''' save or delete, Clear and FillGrid reset the inputs and reload the pending list.
''' </summary>
Public Class frm_memb_cancel
    Private Sub Panel2_Paint(sender As Object, e As PaintEventArgs) Handles Panel2.Paint

    End Sub

    Private Sub txt_emp_code_TextChanged(sender As Object, e As EventArgs) Handles txt_emp_code.TextChanged

    End Sub
    ''' <summary>
    ''' Member number wins over employee code when both are filled. Val yields 0 for non-numeric
    ''' text such as "abc", so that input falls through to the next check, or exits without touching
    ''' the form.
    ''' </summary>
    Private Sub Fillform()

        Dim obj As New class_entity
        Dim qry1 As String = ""
        If Val(Trim(txt_memb_no.Text)) > 0 Then
            qry1 = " and memb_no=" & Val(Trim(txt_memb_no.Text))

        ElseIf Val(Trim(txt_emp_code.Text)) > 0 Then
            qry1 = " And emp_code = " & Val(Trim(txt_emp_code.Text))

        Else

            Exit Sub
        End If
        Dim oacc As New class_accounts
        Dim otr As New class_trans
        Dim tb As DataTable = obj.GetMember(qry1)
        If tb.Rows.Count > 0 Then
            ' A non-null cancel_id above zero marks the member as already cancelled, so the form
            ' is cleared instead of being filled.
            If Not IsDBNull(tb(0)("cancel_id")) Then
                If tb(0)("cancel_id") > 0 Then
                    MsgBox("Already Cancelled", 0, title)
                    Clear()
                    Exit Sub

                End If
            End If
            txt_phn.Text = tb(0)("mob")
            txt_empname.Text = tb(0)("ent_name")
            txt_memb_no.Text = tb(0)("memb_no")
            txt_no_shares.Text = tb(0)("shares")
            txt_emp_code.Text = tb(0)("emp_code")
            txt_share_value.Text = tb(0)("share_value")
            txt_add1.Text = tb(0)("res_add1")
            txt_entid.Text = tb(0)("memb_id")
            ' Only the second and third address lines are checked for DBNull; when null, their
            ' boxes keep whatever text they had.
            If Not IsDBNull(tb(0)("res_add2")) Then
                txt_add2.Text = tb(0)("res_add2")
            End If
            If Not IsDBNull(tb(0)("res_add3")) Then
                txt_add3.Text = tb(0)("res_add3")
            End If

            ' The balance is taken as of the picker date and negated for display, so a balance of
            ' -500 shows as 500.
            txt_rbs.Text = oacc.GetAccBalance_New(41001004, tb(0)("memb_id"), 0, txt_dt.Value, "cl") * -1

            int_charged.Text = otr.rbsInterestCharged(tb(0)("memb_id"), txt_dt.Value)

            Dim interest_total_member As Double = otr.GetRBSInterestofMember(txt_entid.Text)

            tot_int.Text = interest_total_member
            ' Uncharged interest is the member's total less what was already charged, e.g. 1200
            ' total and 800 charged gives 400.
            curr_int.Text = interest_total_member - Val(int_charged.Text)

        Else

            ' No member matched the filter, so the form is reset and the pending grid reloaded.
            MsgBox("invalid..!", 0)
            Clear()
            FillGrid()
        End If
    End Sub

    Private Sub Clear()

        txt_phn.Text = ""
        txt_empname.Text = ""
        txt_memb_no.Text = ""
        txt_no_shares.Text = ""
        txt_emp_code.Text = ""
        txt_share_value.Text = ""
        txt_add1.Text = ""
        txt_add2.Text = ""
        txt_entid.Text = ""
        txt_add3.Text = ""
        curr_int.Text = ""
        tot_int.Text = ""
        int_charged.Text = ""
        txt_rbs.Text = ""

    End Sub

    Private Sub txt_emp_code_KeyUp(sender As Object, e As KeyEventArgs) Handles txt_emp_code.KeyUp
        ' Emptying the box wipes the shown details so that Save cannot use a previous member's id
        ' and interest.
        If txt_emp_code.Text = "" Then
            Clear()
        End If
    End Sub

    Private Sub txt_memb_no_TextChanged(sender As Object, e As EventArgs) Handles txt_memb_no.TextChanged

    End Sub


    Private Sub txt_memb_no_KeyUp(sender As Object, e As KeyEventArgs) Handles txt_memb_no.KeyUp
        If txt_memb_no.Text = "" Then
            Clear()
        End If
    End Sub

    Private Sub frm_memb_cancel_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' txt_dt.Value is the date used for the balance, the interest lookup and the saved
        ' dm_date.
        txt_dt.Format = DateTimePickerFormat.Custom
        txt_dt.CustomFormat = "dd-MM-yyyy"
        ' The designer leaves " " in the fields, which would pass the empty-field checks.
        Clear()
        FillGrid()

    End Sub

    Private Sub Label40_Click(sender As Object, e As EventArgs) Handles Label40.Click

    End Sub

    ''' <summary>
    ''' Each check overwrites ermessage rather than appending, so when both boxes are empty only the
    ''' employee-code message is shown.
    ''' </summary>
    Private Sub Save()
        Dim ermessage As String
        ermessage = ""
        If txt_memb_no.Text = "" Then
            ermessage = "Please enter the member no" & vbCrLf
        End If
        If txt_emp_code.Text = "" Then
            ermessage = "Please enter the employee code" & vbCrLf
        End If
        If ermessage <> "" Then
            MsgBox(ermessage)
            Exit Sub
        End If
        Dim oent As New class_entity
        oent.dm_date = txt_dt.Value

        oent.dm_type = 27

        oent.dm_status = 11
        oent.entid = txt_entid.Text

        ' Val turns an empty interest box into 0. A non-empty return string is treated as the
        ' failure message and stops the save.
        ermessage = oent.SaveMembercancellation(Val(curr_int.Text), Val(int_charged.Text))
        If ermessage <> "" Then
            MsgBox(ermessage)
            Exit Sub
        End If
        MsgBox("Success.")
        Clear()
        FillGrid()
    End Sub

    Private Sub btn_save_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        Save()

    End Sub

    Private Sub FillGrid()


        Dim obj As New class_entity
        Dim tdy As DataTable = obj.GetCancelledMember(" and approv_resl='0' ")
        ' Existing rows are removed first so that repeated calls do not duplicate entries.
        grid_view.Rows.Clear()
        grid_view.RowTemplate.Height = 30
        For j As Integer = 0 To tdy.Rows.Count - 1 Step 1
            Dim row As Integer
            row = grid_view.Rows.Add

            grid_view.Rows(row).Cells("dmid").Value = tdy(j)("dm_id")
            grid_view.Rows(row).Cells("emp_code").Value = tdy(j)("emp_code")
            grid_view.Rows(row).Cells("ent_id").Value = tdy(j)("memb_id")
            grid_view.Rows(row).Cells("emp_name").Value = tdy(j)("ent_name")
            ' The "X" text is what grid_view_CellClick looks for to start a delete.
            grid_view.Rows(row).Cells("btn_delete").Value = "X"

        Next

    End Sub

    Private Sub grid_view_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_view.CellContentClick

    End Sub

    Private Sub grid_view_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_view.CellClick
        ' Deletion is keyed on dm_id from the clicked row, and the grid is reloaded only when
        ' DeleteMemberCanceling returns True.
        If grid_view.CurrentCell IsNot Nothing AndAlso "X".Equals(grid_view.CurrentCell.Value) Then
            Dim istr As MsgBoxResult
            istr = MsgBox("Are you sure you want to delete this item?", MsgBoxStyle.YesNo)
            If istr = MsgBoxResult.No Then

            Else
                Dim eobj As New class_entity

                eobj.entid = grid_view.CurrentRow.Cells("ent_id").Value
                If eobj.DeleteMemberCanceling(Val(grid_view.CurrentRow.Cells("dmid").Value)) = False Then

                    MsgBox("Error in Deletion.")
                Else
                    MsgBox("Deleted.")
                    FillGrid()

                End If

            End If

        End If
    End Sub

    Private Sub txt_memb_no_Leave(sender As Object, e As EventArgs) Handles txt_memb_no.Leave
        Fillform()
    End Sub

    Private Sub txt_emp_code_Leave(sender As Object, e As EventArgs) Handles txt_emp_code.Leave
        ' Only this box insists that one of the two codes is present; leaving the member-number
        ' box calls Fillform directly, which exits quietly when both are empty.
        If Trim(txt_emp_code.Text) = "" AndAlso Trim(txt_memb_no.Text) = "" Then
            MsgBox("Please enter the employee code or member no")
            txt_memb_no.Focus()
            Exit Sub
        End If
        Fillform()
    End Sub

    Private Sub btn_close_Click(sender As Object, e As EventArgs) Handles btn_close.Click
        Me.Close()
    End Sub
End Class
