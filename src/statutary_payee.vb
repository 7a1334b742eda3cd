''' <summary>
''' Records statutory payees and lists them in a grid. Save checks the name and office boxes, builds
''' a class_entity with entity type 17 and dm type 62, and saves it. FillGrid rebuilds the grid from
''' GetStatutaryPayee when the form loads and after every save or delete attempt. Clicking an "X"
''' cell deletes that row's record by setting its dm status to 91, unless CheckEntityIsLive reports
''' the entity in use.
''' </summary>
Public Class statutary_payee

    Private Sub btn_save_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        Save()
    End Sub

    ''' <summary>
    ''' The save button passes no argument, so dm_id and old_dm_id both get -1.
    ''' </summary>
    Private Sub Save(Optional dmid As Long = -1)
        Dim msg = ""
        If txt_name.Text = "" Then
            msg = "please enter  Name." & vbNewLine

        End If
        If txt_office.Text = "" Then
            msg = msg & "Please enter Office." & vbNewLine
        End If
        ' Both messages are collected first, so one box reports every empty field, and nothing is
        ' saved while either field is empty.
        If msg <> "" Then
            MsgBox(msg)
            Exit Sub
        End If


        Dim obj As New class_entity
        obj.entname = txt_name.Text
        obj.dt = dt1.Value
        obj.dm_id = Val(dmid)
        obj.old_dm_id = Val(dmid)
        obj.dm_date = dt1.Value
        obj.entity_type_id = 17
        obj.dm_type = 62

        If obj.SaveStatutaryPayee Then
            MsgBox("Success.")
            clear()

        Else
            MsgBox("Sorry.. something wrong.")

        End If

        ' The grid is refreshed whether or not the save succeeded.
        FillGrid()
    End Sub

    Private Sub clear()
        txt_office.Text = ""
        txt_name.Text = ""
        txt_dm_id.Text = ""
    End Sub

    Private Sub statutary_payee_Load(sender As Object, e As EventArgs) Handles Me.Load
        FillGrid()
    End Sub

    Private Sub FillGrid()
        Dim obj As New class_entity

        ' Rows are cleared before the empty check, so an empty result leaves an empty grid rather
        ' than old rows.
        grid_show.Rows.Clear()
        Dim dt As DataTable

        dt = obj.GetStatutaryPayee()
        If dt.Rows.Count = 0 Then Exit Sub
        For i = 0 To dt.Rows.Count - 1 Step 1
            Dim rowIndex As Integer = grid_show.Rows.Add

            grid_show.Rows(rowIndex).Cells("dm_id").Value = dt(i).Item("dm_id")
            grid_show.Rows(rowIndex).Cells("ent_name").Value = dt(i).Item("ent_name")
            grid_show.Rows(rowIndex).Cells("ent_id").Value = dt(i).Item("ent_id")
            grid_show.Rows(rowIndex).Cells("o_name").Value = dt(i).Item("office_name")
            ' grid_show_CellClick acts only on cells whose value equals "X", so this text marks
            ' the delete cell.
            grid_show.Rows(rowIndex).Cells("del").Value = "X"
        Next

    End Sub

    Private Sub grid_show_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_show.CellContentClick

    End Sub


    Private Sub grid_show_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_show.CellClick

        If grid_show.Rows.Count = 0 Then Exit Sub
        If Not "X".Equals(grid_show.CurrentCell.Value) Then Exit Sub
        Dim dmid = grid_show.CurrentRow.Cells("dm_id").Value
        Dim entid = grid_show.CurrentRow.Cells("ent_id").Value
        Dim entity As New class_entity
        If entity.CheckEntityIsLive(entid) Then
            MsgBox("Already in use cannot delete")
            Exit Sub
        End If
        If MsgBox("Are you sure to delete this", MsgBoxStyle.YesNo, Title:=title) = vbNo Then Exit Sub

        ' The record is deleted by setting its status to 91, and the grid is rebuilt whether or
        ' not the update succeeded.
        If entity.UpdateDmStatus(dmid, 91) Then
            MsgBox("Deleted")
        Else
            MsgBox("Error")
        End If
        FillGrid()

    End Sub
End Class
