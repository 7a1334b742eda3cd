''' <summary>
''' Shows memberships awaiting approval in a grid and records an approval for each ticked row. Load
''' fills the grid from class_entity and sets the date format. The save button needs a resolution
''' number, then calls save. save builds one class_trans and, for each checked row, adds ledger rows
''' and calls SaveMembershipApproval. After a successful save the inputs reset and the grid is
''' reloaded from the same query.
''' </summary>
Public Class frm_memb_approval
    Private Sub frm_memb_approval_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FillGrid()
        ' The custom format matters beyond display, because save passes txt_dt.Text, the formatted
        ' string, as t_date rather than the Value date.
        txt_dt.Format = DateTimePickerFormat.Custom
        txt_dt.CustomFormat = "dd-MM-yyyy"
        btn_save.FlatStyle = FlatStyle.Flat
    End Sub
    Private Sub FillGrid()
        Dim clE As New class_entity
        Dim dt0 As DataTable = clE.GetMemmbershipForApproval("")
        Dim i As Integer
        ' Clearing first keeps a reload after saving from appending duplicate rows.
        grid_view.Rows.Clear()
        grid_view.RowTemplate.Height = 30
        Dim index As Integer
        If dt0.Rows.Count > 0 Then
            For i = 0 To dt0.Rows.Count - 1
                index = grid_view.Rows.Add()
                ' Grid cell names differ from the query columns (t_id to tid, ent_name to
                ' emp_name, share_amnt to share_value), and save reads the grid names.
                grid_view.Rows(index).Cells("dm_id").Value = dt0(i)("dm_id")
                grid_view.Rows(index).Cells("tid").Value = dt0(i)("t_id")
                grid_view.Rows(index).Cells("emp_code").Value = dt0(i)("emp_code")
                grid_view.Rows(index).Cells("emp_name").Value = dt0(i)("ent_name")
                grid_view.Rows(index).Cells("no_share").Value = dt0(i)("no_of_share")
                grid_view.Rows(index).Cells("share_value").Value = dt0(i)("share_amnt")
                grid_view.Rows(index).Cells("ent_id").Value = dt0(i)("ent_id")
                grid_view.Rows(index).Cells("appl_fee").Value = dt0(i)("appl_fee")

            Next
        End If

    End Sub
    Private Function save() As Boolean
        Dim errStr As String = ""


        ' save repeats the caller's resolution-number check, so it also stops when called without
        ' it.
        If txt_res_no.Text = "" Then
            errStr = "Please enter the resolution Number"
        End If
        If errStr <> "" Then
            MsgBox(errStr)
            Return False
        Else
            ' One transaction object serves every checked row, and Payee and t_id are set again
            ' for each row before its save.
            Dim clT As New class_trans
            clT.t_type = 17

            clT.t_date = txt_dt.Text
            clT.t_status = 11
            clT.description = "Membership approval"
            Dim isSelected As Boolean = False
            ' This first pass only detects whether any box is ticked. With none ticked, nothing is
            ' saved and False is returned.
            For i = 0 To grid_view.Rows.Count - 1
                ' An untouched checkbox cell holds Nothing, which does not compare equal to True,
                ' so it counts as unticked.
                If grid_view.Rows(i).Cells("chk_bx").Value = True Then
                    isSelected = True
                    Exit For
                End If
            Next
            If isSelected = False Then
                MsgBox("Didn't select anything")
                Return False
            End If
            For i = 0 To grid_view.Rows.Count - 1
                If grid_view.Rows(i).Cells("chk_bx").Value = True Then


                    Dim ent_id = grid_view.Rows(i).Cells("ent_id").Value
                    Dim share_amnt = grid_view.Rows(i).Cells("share_value").Value
                    Dim no_share = grid_view.Rows(i).Cells("no_share").Value
                    Dim appl_fee = grid_view.Rows(i).Cells("appl_fee").Value
                    Dim dm_id = grid_view.Rows(i).Cells("dm_id").Value
                    Dim name = grid_view.Rows(i).Cells("emp_name").Value
                    Dim appf = grid_view.Rows(i).Cells("appl_fee").Value
                    Dim tid = grid_view.Rows(i).Cells("tid").Value
                    clT.Payee = name
                    ' The paired rows carry the same share amount against the two account codes
                    ' and differ in the fourth field (1 then 0) and the last field (1 then 2). The
                    ' detail row links both codes for this entity.
                    clT.arrayTrans.Rows.Add(40001001, ent_id, 0, 1, share_amnt, 1)
                    clT.arrayTrans.Rows.Add(40001002, ent_id, 0, 0, share_amnt, 2)
                    clT.arrayTransDetails.Rows.Add(40001001, ent_id, 40001002, ent_id, 0, share_amnt, 1)
                    clT.t_id = -1
                    ' The first failing row returns False at once, and any later checked rows are
                    ' not attempted.
                    If clT.SaveMembershipApproval(dm_id, txt_res_no.Text, no_share, share_amnt, ent_id, appf, tid) = False Then
                        MsgBox("Error.")
                        Return False
                    End If

                End If
            Next
            Return True

        End If

    End Function

    Private Sub grid_view_CellContentClick(sender As Object, e As DataGridViewCellEventArgs)

    End Sub

    Private Sub grid_view_CellClick(sender As Object, e As DataGridViewCellEventArgs)
        Dim i = grid_view.CurrentRow.Cells("chk_bx").Value
        If grid_view.CurrentRow.Cells("chk_bx").Value = True Then
            grid_view.CurrentRow.Cells("chk_bx").Selected = False
        Else
            grid_view.CurrentRow.Cells("chk_bx").Selected = True
        End If
    End Sub

    Private Sub Panel3_Paint(sender As Object, e As PaintEventArgs) Handles Panel3.Paint

    End Sub

    Private Sub btn_save_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        Dim errStr As String = ""


        If txt_res_no.Text = "" Then
            errStr = "Please enter the resolution Number"
        End If
        If errStr <> "" Then
            MsgBox(errStr)

        Else
            ' Only on success is the form reset: the resolution number is cleared, the date goes
            ' to now and the grid is refilled.
            If save() Then
                MsgBox("Success.")
                txt_res_no.Text = ""
                txt_dt.Value = Now
                FillGrid()
            End If
        End If
    End Sub

    Private Sub vw_2_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_view.CellContentClick

    End Sub

    Private Sub btn_close_Click(sender As Object, e As EventArgs) Handles btn_close.Click
        Me.Close()
    End Sub
End Class
