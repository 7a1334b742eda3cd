''' <summary>
''' Maintains bank account records on one form: a grid lists the banks returned by
''' class_entity.GetBank, and clicking a row's Select cell loads that record into the text boxes.
''' clear() shows Save and Close for entering a new bank, while fillform shows Edit, Delete and
''' Clear for a loaded record. txt_dmid carries the loaded record's id, so Edit and Delete refuse to
''' act while it is empty. After a successful save, edit or delete, and after Clear, the grid is
''' rebuilt from the data source.
''' </summary>
Public Class frm_bank
    Private Sub bank_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Fills the grid once when the form opens, before any row can be selected.
        FillGridView()
    End Sub

    Private Sub btn_save_bnk_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub bnk_name_TextChanged(sender As Object, e As EventArgs) Handles txt_bnk_name.TextChanged

    End Sub

    Private Sub acc_name_TextChanged(sender As Object, e As EventArgs) Handles txt_acc_no.TextChanged

    End Sub

    Private Sub Panel3_Paint(sender As Object, e As PaintEventArgs)

    End Sub

    Private Sub Panel5_Paint(sender As Object, e As PaintEventArgs) Handles Panel5.Paint

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btn_close.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Called with no argument from the Save button and with the loaded id from Edit. Messages for
    ''' each empty required field are joined, so the user sees every gap in one box, and any message
    ''' stops the save before the entity is built.
    ''' </summary>
    Private Sub Save(Optional dmid As Long = -1)
        Dim error_msg As String = ""
        If txt_bnk_name.Text = "" Then
            error_msg = "please enter bank name." & vbCrLf

        End If

        If txt_acc_no.Text = "" Then
            error_msg = error_msg & "Please enter the account no." & vbCrLf
        End If
        If txt_ifsc.Text = "" Then
            error_msg = error_msg & "Please enter the ifsc code." & vbCrLf
        End If
        If error_msg <> "" Then
            MsgBox(error_msg)
            Exit Sub
        End If
        Dim class_entity As New class_entity
        class_entity.entname = txt_bnk_name.Text
        class_entity.dt = Now
        ' From the Save button, the default makes both ids -1.
        class_entity.dm_id = Val(dmid)
        class_entity.old_dm_id = Val(dmid)
        class_entity.dm_date = Now
        class_entity.entity_type_id = 8
        class_entity.dm_type = 8

        ' The form is reset only on success; on failure the entered text stays for correction.
        If class_entity.SaveBank() = False Then
            MsgBox("Sorry.. something wrong.")
        Else
            MsgBox("Success.")
            clear()
        End If
    End Sub
    Private Sub btn_save_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        Save()
        ' The grid is reloaded whether or not Save passed validation or succeeded.
        FillGridView()
    End Sub
    ''' <summary>
    ''' Returns the form to new-entry mode, the reverse of the button states set in fillform, and
    ''' empties txt_dmid so Edit and Delete see no selection.
    ''' </summary>
    Private Sub clear()
        btn_edit.Enabled = False
        btn_edit.Visible = False
        btn_delete.Enabled = False
        btn_delete.Visible = False
        btn_clear.Visible = False
        btn_clear.Enabled = False
        btn_save.Visible = True
        btn_save.Enabled = True
        btn_close.Visible = True
        btn_close.Enabled = True
        txt_bnk_name.Text = ""
        txt_acc_no.Text = ""
        txt_branch.Text = ""
        txt_ifsc.Text = ""
        txt_micr.Text = ""
        txt_dmid.Text = ""
    End Sub

    Private Sub FillGridView()
        Dim classentity As New class_entity
        Dim dt As DataTable
        ' An empty filter string adds no condition, so every bank row is listed.
        dt = classentity.GetBank("")
        grid_view.Rows.Clear()
        grid_view.RowTemplate.Height = 30
        Dim i As Integer

        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                Dim rowIndex As Integer = grid_view.Rows.Add()
                grid_view.Rows.Item(rowIndex).Cells("grid_name").Value = dt(i)("bnk_name")
                grid_view.Rows.Item(rowIndex).Cells("grid_acc").Value = dt(i)("acc_no")
                grid_view.Rows.Item(rowIndex).Cells("grid_dmid").Value = dt(i)("dm_id")
                ' grid_view_CellClick matches this text to recognise a selection click.
                grid_view.Rows.Item(rowIndex).Cells("btn_select").Value = "Select"
            Next
        End If
    End Sub
    Private Sub fillform(dmid As Long)
        Dim classentity As New class_entity
        Dim dt As DataTable
        ' The id is concatenated onto the query condition, and only row 0 is read, so the id must
        ' match an existing bank.
        dt = classentity.GetBank(" and bank.dm_id=" & dmid)
        If Not IsDBNull(dt(0)("bnk_branch")) Then
            txt_branch.Text = dt(0)("bnk_branch")
        End If
        ' Only branch, micr and ifsc are checked for DBNull before assignment.
        If Not IsDBNull(dt(0)("micr")) Then
            txt_micr.Text = dt(0)("micr")
        End If
        If Not IsDBNull(dt(0)("ifsc")) Then
            txt_ifsc.Text = dt(0)("ifsc")
        End If
        txt_acc_no.Text = dt(0)("acc_no")
        txt_bnk_name.Text = dt(0)("bnk_name")
        txt_dmid.Text = dt(0)("dm_id")

        ' Edit mode: Save and Close stay hidden until clear() runs.
        btn_edit.Enabled = True
        btn_edit.Visible = True
        btn_delete.Enabled = True
        btn_delete.Visible = True
        btn_clear.Visible = True
        btn_clear.Enabled = True
        btn_save.Visible = False
        btn_save.Enabled = False
        btn_close.Visible = False
        btn_close.Enabled = False
    End Sub
    Private Sub grid_view_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_view.CellContentClick
    End Sub

    Private Sub grid_view_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_view.CellClick
        Dim dmid As Integer = -1
        ' Any cell whose value reads "Select" counts, which is the button column filled by
        ' FillGridView.
        If grid_view.CurrentCell.Value.ToString() = "Select" Then
            dmid = grid_view.CurrentRow.Cells("grid_dmid").Value
            Dim ent As New class_entity
            fillform(dmid)
        End If
    End Sub

    Private Sub btn_edit_Click(sender As Object, e As EventArgs) Handles btn_edit.Click
        Dim dmid As String = txt_dmid.Text

        If txt_dmid.Text = "" Then
            MsgBox("you did'nt select anything.")
            Exit Sub
        Else
            ' Example: if Save succeeds it calls clear(), txt_dmid becomes empty and the check
            ' below runs clear() again; if validation or saving fails, txt_dmid keeps its id and
            ' the form stays in edit mode.
            Save(dmid)
            If txt_dmid.Text = "" Then
                clear()
            End If
            FillGridView()
        End If
    End Sub

    Private Sub btn_delete_Click(sender As Object, e As EventArgs) Handles btn_delete.Click
        If txt_dmid.Text = "" Then
            MsgBox("You didn't select anyone for delete.")
            Exit Sub
        End If

        ' Answering No leaves both the record and the form untouched.
        Dim dr As MsgBoxResult = MsgBox("Are you sure you want to delete this item?", MsgBoxStyle.YesNo)
        If dr = MsgBoxResult.No Then
            Exit Sub
        End If
        Dim class_dm = New class_dm
        ' The id goes to DeleteData as the text-box string.
        If class_dm.DeleteData(txt_dmid.Text) = False Then
            MsgBox("Error in Deletion..")
        Else
            MsgBox("Success...")
            clear()
            FillGridView()
        End If
    End Sub

    Private Sub btn_clear_Click(sender As Object, e As EventArgs) Handles btn_clear.Click
        ' Reloading after the reset keeps the grid in step with the data source.
        clear()
        FillGridView()
    End Sub

    Private Sub Label40_Click(sender As Object, e As EventArgs) Handles Label40.Click

    End Sub
End Class
