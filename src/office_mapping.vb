' Links members to offices. On load it fills an office combo, a member combo and a grid of
' existing links, all from class_entity queries. Saving needs a real choice in both combos, stores
' the pair, then reloads the member combo and the grid. Clicking an "X" cell in the grid asks for
' confirmation, updates that row's dm_id status through class_dm, and reloads both lists.
Imports System.Windows.Forms.VisualStyles.VisualStyleElement

Public Class office_mapping
    Private Sub office_mapping_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim objclas As New class_entity
        CreateCombo(objclas.GetOffice, cmb_office, "office_id", "office_name", "0")
        CreateCombo(objclas.GetMemberForOfficeMapping(""), cmb_memb, "memb_id", "ent_name", "0")
        fillgrid()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' Index 0 counts as no choice, so the first entry of either combo can never be saved.
        If cmb_office.SelectedIndex = 0 Then
            MsgBox("Please select office")
            Exit Sub
        End If
        If cmb_memb.SelectedIndex = 0 Then
            MsgBox("please select member")
            Exit Sub
        End If

        ' Besides the two selected values, the save carries these preset fields: the current time,
        ' dm_id -1 and dm_type 48.
        Dim objclas As New class_entity With {.dt = Now, .dm_id = -1, .dm_date = Now, .dm_type = 48}
        Dim status = objclas.SaveMemberOffice(cmb_memb.SelectedValue, cmb_office.SelectedValue)
        If status = True Then
            MsgBox("Success")
        End If
        ' Runs whether or not the save succeeded; a failed save shows no message.
        CreateCombo(objclas.GetMemberForOfficeMapping(""), cmb_memb, "memb_id", "ent_name", "0")
        fillgrid()
    End Sub

    Private Sub fillgrid()
        Dim objclas As New class_entity
        Dim dt As DataTable = objclas.GetMemberOffice
        ' Clearing before the empty check means an empty result leaves the grid blank instead of
        ' showing stale rows.
        grid_office.Rows.Clear()
        If dt.Rows.Count = 0 Then
            Exit Sub
        End If
        For i = 0 To dt.Rows.Count - 1
            Dim num = grid_office.Rows.Add()
            ' The serial number is the 1-based position, so the third record shows 3; dm_id is
            ' stored per row for the delete handler.
            grid_office.Rows(num).Cells("sl").Value = i + 1
            grid_office.Rows(num).Cells("ent_name").Value = dt(i).Item("ent_name")
            grid_office.Rows(num).Cells("office_name").Value = dt(i).Item("office_name")
            grid_office.Rows(num).Cells("office_id").Value = dt(i).Item("office_id")
            grid_office.Rows(num).Cells("ent_id").Value = dt(i).Item("ent_id")
            grid_office.Rows(num).Cells("memb_no").Value = dt(i).Item("memb_no")
            grid_office.Rows(num).Cells("dm_id").Value = dt(i).Item("dm_id")
            grid_office.Rows(num).Cells("del").Value = "X"
        Next
    End Sub

    Private Sub grid_office_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_office.CellContentClick

    End Sub

    Private Sub grid_office_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_office.CellClick
        ' Only a cell whose value is the string "X", which fillgrid writes into the del column,
        ' starts a delete.
        If grid_office.CurrentCell Is Nothing OrElse Not "X".Equals(grid_office.CurrentCell.Value) Then
            Exit Sub
        End If
        Dim conf = MsgBox("Do ypu want to delete this item ? ", MsgBoxStyle.YesNo, title)
        If conf = vbNo Then
            Exit Sub
        End If
        Dim st_id = grid_office.CurrentRow.Cells("dm_id").Value
        Dim objclass As New class_dm
        ' The delete passes the row's dm_id and 91 to UpdateDmStatus.
        Dim st = objclass.UpdateDmStatus(st_id, 91)
        If st = False Then
            MsgBox("Error")
        Else
            MsgBox("Deleted")
        End If
        fillgrid()

        Dim objclas As New class_entity
        CreateCombo(objclas.GetMemberForOfficeMapping(""), cmb_memb, "memb_id", "ent_name", "0")
        fillgrid()

    End Sub
End Class
