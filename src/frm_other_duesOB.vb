''' <summary>
''' Records opening-balance dues for members and lists the ones already stored. Loading fills the
''' grid with dues for account code 21001000 and sets the date picker to 1 April 2025 in dd-MM-yyyy
''' form. Leaving the member-number or employee-code box looks up the member and fills the name,
''' phone and entity-id boxes, and Save needs that entity id. Save posts one transaction, and the
''' save button then reloads the grid. Clicking an "X" cell deletes that row's transaction by its id
''' after confirmation and reloads the grid.
''' </summary>
Public Class frm_other_duesOB
    Private Sub frm_other_duesOB_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FillGrid()
        txt_dt.Format = DateTimePickerFormat.Custom
        txt_dt.CustomFormat = "dd-MM-yyyy"
        txt_dt.Value = New Date(2025, 4, 1)
    End Sub
    Private Sub FillGrid()
        Dim obj As New class_trans
        ' The condition text is appended to the query in GetMemberDues, and each returned row
        ' becomes one grid row.
        Dim dt As DataTable = obj.GetMemberDues(" and acc_code=" & 21001000)
        ' Clearing first keeps reloads after a save or delete from duplicating rows.
        grid_view.Rows.Clear()
        grid_view.RowTemplate.Height = 30
        If dt.Rows.Count > 0 Then
            For index = 0 To dt.Rows.Count - 1
                Dim n As Integer = grid_view.Rows.Add()

                grid_view.Rows(n).Cells("emp_name").Value = dt(index)("ent_name")
                grid_view.Rows(n).Cells("memb_no").Value = dt(index)("memb_no")
                grid_view.Rows(n).Cells("amnt").Value = dt(index)("amount")
                grid_view.Rows(n).Cells("tid").Value = dt(index)("t_id")
                ' CellClick checks for this "X" text to recognise a delete request.
                grid_view.Rows(n).Cells("btn_delete").Value = "X"
            Next
        End If
    End Sub
    Private Sub Fillform()

        Dim obj As New class_entity
        Dim cond As String = ""
        ' Member number wins over employee code. For example, "17" in the member box and "5" in
        ' the code box gives the filter memb_no=17. If neither box has a value above zero, nothing
        ' changes.
        If Val(Trim(txt_memb_no.Text)) > 0 Then
            cond = " and memb_no=" & Val(Trim(txt_memb_no.Text))
        ElseIf Val(Trim(txt_emp_code.Text)) > 0 Then
            cond = " And emp_code = " & Val(Trim(txt_emp_code.Text))
        Else
            Exit Sub
        End If
        Dim dt As DataTable = obj.GetMember(cond)
        If dt.Rows.Count > 0 Then
            ' Only the first match is used, and both search boxes are overwritten with its values
            ' so they agree.
            txt_emp_code.Text = dt(0)("emp_code")
            txt_empname.Text = dt(0)("ent_name")
            txt_memb_no.Text = dt(0)("memb_no")
            txt_phn.Text = dt(0)("mob")
            txt_entid.Text = dt(0)("ent_id")
        Else
            ' Clearing the entity id makes Save reject the entry until a lookup succeeds.
            txt_empname.Text = ""
            txt_phn.Text = ""
            txt_entid.Text = ""
            MsgBox("invalid..!")
        End If
    End Sub



    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Panel1.Paint

    End Sub

    Private Sub txt_memb_no_TextChanged(sender As Object, e As EventArgs) Handles txt_memb_no.TextChanged

    End Sub

    Private Sub txt_emp_code_TextChanged(sender As Object, e As EventArgs) Handles txt_emp_code.TextChanged

    End Sub

    Private Sub txt_memb_no_KeyUp(sender As Object, e As KeyEventArgs) Handles txt_memb_no.KeyUp

    End Sub

    Private Sub txt_emp_code_KeyUp(sender As Object, e As KeyEventArgs) Handles txt_emp_code.KeyUp

    End Sub

    Private Sub txt_memb_no_Leave(sender As Object, e As EventArgs) Handles txt_memb_no.Leave
        Fillform()
    End Sub

    Private Sub txt_emp_code_Leave(sender As Object, e As EventArgs) Handles txt_emp_code.Leave
        Fillform()
    End Sub

    Private Sub Save()

        Dim msg As String = ""
        Dim amnt As Double
        ' Only Fillform fills this box, so Save needs a successful member lookup first.
        If Trim(txt_entid.Text) = "" Then
            msg = "invalid"
        End If

        ' The amount is read as a number in the current culture. Blank or non-numeric text is
        ' rejected here.
        If Not Double.TryParse(Trim(txt_amnt.Text), amnt) Then
            msg = "Please enter the amount."
        End If

        ' If both checks fail, only the amount message shows, because it was assigned last.
        If msg <> "" Then
            MsgBox(msg)
            Exit Sub
        End If


        Dim obj As New class_trans
        obj.t_type = 1000
        obj.t_date = txt_dt.Value
        obj.t_status = 11
        obj.description = "Receivables-Sales OB"
        obj.doc_type = "vr"

        ' Both rows carry the same amount. The first row uses account 40001003 with a zero entity,
        ' and the second uses the dues account 21001000 with the member's entity id.
        obj.arrayTrans.Rows.Add(40001003, 0, 0, 0, amnt, 1)
        obj.arrayTrans.Rows.Add(21001000, txt_entid.Text, 0, 1, amnt, 2)

        ' The detail row ties the dues account and entity id to 40001003 for the same amount.
        obj.arrayTransDetails.Rows.Add(21001000, txt_entid.Text, 40001003, 0, 0, amnt, 1)

        If obj.SaveOtherDuesOB = False Then
            MsgBox("Error")
            Exit Sub
        Else
            MsgBox("Success.")
        End If
    End Sub

    Private Sub btn_save_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        ' FillGrid runs whether or not Save succeeded, so the grid shows stored dues after every
        ' click.
        Save()
        FillGrid()
    End Sub

    Private Sub grid_view_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_view.CellContentClick

    End Sub

    Private Sub grid_view_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_view.CellClick
        ' This guard is needed because ToString below would fail with no current cell or an empty
        ' value.
        If grid_view.CurrentCell Is Nothing OrElse grid_view.CurrentCell.Value Is Nothing Then
            Exit Sub
        End If
        If grid_view.CurrentCell.Value.ToString = "X" Then
            Dim ans As Integer = MsgBox("Are you sure you want to delete this item?", MsgBoxStyle.YesNo)
            ' Any answer other than No, including closing the box, goes on with the delete.
            If ans <> vbNo Then
                Dim obj As New class_trans
                ' The tid cell holds the t_id that FillGrid loaded for this row.
                If obj.DeleteTransData(Val(grid_view.CurrentRow.Cells("tid").Value)) = False Then
                    MsgBox("Error in Deletion....")
                    Exit Sub
                Else
                    MsgBox("Deleted..")
                    FillGrid()
                End If
            Else
                Exit Sub
            End If
        End If

    End Sub

    Private Sub btn_close_Click(sender As Object, e As EventArgs) Handles btn_close.Click
        Me.Close()
    End Sub

    Private Sub txt_dt_ValueChanged(sender As Object, e As EventArgs) Handles txt_dt.ValueChanged

    End Sub
End Class
