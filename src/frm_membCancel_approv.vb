''' <summary>
''' Lists cancelled memberships still awaiting approval (approv_resl '0') with each member's share
''' value, RBS balance and RBS interest, and posts refunds for the rows the user ticks under one
''' resolution number. Load sets the date format and calls FillGrid. The save button runs save,
''' which posts two transactions per ticked row inside one database transaction and, on success,
''' clears the resolution number and reloads the grid. The amounts that save posts are read back
''' from the grid cells FillGrid filled, so the column names in both methods must match.
''' </summary>
Public Class frm_membCancel_approv
    Private Sub Panel3_Paint(sender As Object, e As PaintEventArgs) Handles Panel3.Paint

    End Sub

    Private Sub frm_membCancel_approv_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' txt_dt.Text is later copied into t_date, so this day-month-year format is the form the
        ' transaction date takes.
        txt_dt.Format = DateTimePickerFormat.Custom
        txt_dt.CustomFormat = "dd-MM-yyyy"
        FillGrid()
    End Sub

    Private Sub FillGrid()
        Dim oEntity As New class_entity
        Dim dt As DataTable
        dt = oEntity.GetCancelledMembForApproval(" and approv_resl='0' ")
        ' Cleared first so that reloading after an approval does not append duplicate rows.
        grid_view.Rows.Clear()
        grid_view.RowTemplate.Height = 30
        Dim oAccounts As New class_accounts
        Dim oTrans As New class_trans

        If dt.Rows.Count > 0 Then
            Dim rwIndex As Integer
            For k = 0 To dt.Rows.Count - 1
                rwIndex = grid_view.Rows.Add()
                grid_view.Rows(rwIndex).Cells("dmid").Value = dt(k)("dm_id")
                grid_view.Rows(rwIndex).Cells("emp_code").Value = dt(k)("emp_code")
                grid_view.Rows(rwIndex).Cells("emp_name").Value = dt(k)("ent_name")
                grid_view.Rows(rwIndex).Cells("no_share").Value = dt(k)("num_share")
                grid_view.Rows(rwIndex).Cells("share_value").Value = dt(k)("share_value")
                grid_view.Rows(rwIndex).Cells("ent_id").Value = dt(k)("ent_id")
                ' Balance of account 41001004 for this member as at the cancellation date, with
                ' its sign flipped: a returned -500 shows as 500.
                grid_view.Rows(rwIndex).Cells("rbs").Value = (oAccounts.GetAccBalance_New(41001004, dt(k)("ent_id"), 0, dt(k)("dm_date"), "ob") * -1)
                ' Interest is worked out up to the date picked in txt_dt, so changing the date
                ' later does not update this column until FillGrid runs again.
                grid_view.Rows(rwIndex).Cells("rbs_int").Value = oTrans.rbsInterestCharged(dt(k)("ent_id"), txt_dt.Value)
            Next
        End If
    End Sub

    Private Function save() As Boolean
        Dim merror As String = ""
        If txt_res_no.Text = "" Then
            merror = "Please enter the resolution Number"
        End If

        If merror <> "" Then
            MsgBox(merror)
            Return False

        End If

        Dim oTrans As New class_trans()
        oTrans.t_type = 28
        oTrans.t_date = txt_dt.Text
        oTrans.t_status = 11
        oTrans.description = "Membership Cancellation Approval"

        ' At least one row must be ticked before the database transaction is opened.
        Dim chk_bx As Boolean = False
        For k = 0 To grid_view.Rows.Count - 1
            If grid_view.Rows(k).Cells("chk_bx").Value = True Then
                chk_bx = True
                Exit For
            End If
        Next
        If chk_bx = False Then
            MsgBox("Didn't select anything")
            Return False
        End If
        ' Every ticked row is posted inside this single transaction, so any failure rolls back all
        ' rows posted so far, not just the current one.
        oDb.transbegin()
        For k = 0 To grid_view.Rows.Count - 1
            If grid_view.Rows(k).Cells("chk_bx").Value = True Then
                Dim ent_id = grid_view.Rows(k).Cells("ent_id").Value
                Dim name = grid_view.Rows(k).Cells("emp_name").Value
                Dim share_val = grid_view.Rows(k).Cells("share_value").Value
                Dim RBSA = grid_view.Rows(k).Cells("rbs").Value
                Dim RBSInt = grid_view.Rows(k).Cells("rbs_int").Value
                oTrans.description = "Membership Cancellation Approval"
                oTrans.arrayTrans.Rows.Clear()
                oTrans.arrayTransDetails.Rows.Clear()
                ' Moves the share value between 40001002 and MembershipRefund for this member; the
                ' detail row pairs the same two accounts.
                oTrans.arrayTrans.Rows.Add(40001002, ent_id, 0, 1, share_val, 1)
                oTrans.arrayTrans.Rows.Add(a_code.MembershipRefund, ent_id, 0, 0, share_val, 2)
                oTrans.arrayTransDetails.Rows.Add(40001002, ent_id, a_code.MembershipRefund, ent_id, 0, share_val, 1)
                ' oTrans is reused for every row and both postings, so t_id is reset before each
                ' save.
                oTrans.t_id = -1
                If Not oTrans.SaveMemberCancellationApproval(txt_res_no.Text, ent_id) Then
                    oDb.transrollback()
                    MsgBox("Error.")
                    Return False
                End If
                oTrans.t_id = -1
                oTrans.description = "RBS refund"
                oTrans.arrayTrans.Rows.Clear()
                oTrans.arrayTransDetails.Rows.Clear()
                oTrans.arrayTrans.Rows.Add(a_code.RBSDeposit, ent_id, 0, 1, RBSA, 1)
                oTrans.arrayTrans.Rows.Add(42001004, ent_id, 0, 1, RBSInt, 1)
                ' The refund line is the sum of the two lines above, keeping the posting balanced:
                ' a deposit of 1000 plus 50 interest gives a refund of 1050.
                oTrans.arrayTrans.Rows.Add(a_code.RBSRefund, ent_id, 0, 0, RBSA + RBSInt, 2)
                oTrans.arrayTransDetails.Rows.Add(a_code.RBSDeposit, ent_id, a_code.RBSRefund, ent_id, 0, RBSA, 1)
                oTrans.arrayTransDetails.Rows.Add(42001004, ent_id, a_code.RBSRefund, ent_id, 0, RBSInt, 1)
                If Not oTrans.SaveRBSCancellationApproval(txt_res_no.Text, ent_id) Then
                    oDb.transrollback()
                    MsgBox("Error.")
                    Return False
                End If
            End If
        Next
        ' Commit is reached only after every ticked row has been posted.
        oDb.transcommit()

        Return True

    End Function


    Private Sub btn_save_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        If save() Then
            MsgBox("Cancellation approved.")
            txt_res_no.Text = ""
            ' Reloads the grid so that it shows the current pending list after the approval.
            FillGrid()
        End If
    End Sub
    Private Sub btn_close_Click(sender As Object, e As EventArgs) Handles btn_close.Click
        Me.Close()
    End Sub
End Class
