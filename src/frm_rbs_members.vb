''' <summary>
''' Lists active members in a grid and lets the user add or remove each one through an action cell.
''' fillgrid rebuilds every row from class_entity.GetActiveMembers and labels the "sel" cell from
''' rbs_dmid and remove_id. Clicking a cell labelled "Add" or "Remove" sends the row's ids and that
''' label to UpdateRBSMembers. It shows an Error or Success message, then reloads the grid.
''' </summary>
Public Class frm_rbs_members

    Private Sub frm_rbs_members_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        fillgrid()
    End Sub
    Private Sub fillgrid()
        Dim obj As New class_entity

        Dim dt As DataTable

        dt = obj.GetActiveMembers("")

        ' Clearing first lets fillgrid be rerun after each update without duplicating rows.
        grid_rbs_members.Rows.Clear()

        Dim row_count As Integer
        row_count = dt.Rows.Count

        For i As Integer = 0 To row_count - 1
            Dim newIndex As Integer
            newIndex = grid_rbs_members.Rows.Add()

            ' The serial number is 1-based, so the first data row, i = 0, shows 1.
            grid_rbs_members.Rows(newIndex).Cells("sl_no").Value = i + 1
            grid_rbs_members.Rows(newIndex).Cells("ent_id").Value = dt(i).Item("memb_id")
            grid_rbs_members.Rows(newIndex).Cells("mem_no").Value = dt(i).Item("memb_no")
            grid_rbs_members.Rows(newIndex).Cells("emp_code").Value = dt(i).Item("emp_code")
            grid_rbs_members.Rows(newIndex).Cells("emp_name").Value = dt(i).Item("member_name")
            grid_rbs_members.Rows(newIndex).Cells("dm_id").Value = dt(i).Item("rbs_dmid")

            ' The DBNull test comes first so the numeric comparisons below only see non-null
            ' values. For example, rbs_dmid 5 with remove_id 0 gives "Remove", while remove_id 3
            ' gives "Removed".
            If IsDBNull(dt(i).Item("rbs_dmid")) = True Then
                grid_rbs_members.Rows(newIndex).Cells("sel").Value = "Add"

            ElseIf dt(i).Item("rbs_dmid") < 1 Then
                grid_rbs_members.Rows(newIndex).Cells("sel").Value = "Add"
            ElseIf dt(i).Item("remove_id") = 0 Then
                grid_rbs_members.Rows(newIndex).Cells("sel").Value = "Remove"
            ElseIf dt(i).Item("remove_id") > 0 Then

                ' The removed row's action cell is locked, and its red selection colour keeps it
                ' red while selected.
                grid_rbs_members.Rows(newIndex).Cells("sel").ReadOnly = True
                grid_rbs_members.Rows(newIndex).Cells("sel").Style.BackColor = Color.Red
                grid_rbs_members.Rows(newIndex).Cells("sel").Style.SelectionBackColor = Color.Red
                grid_rbs_members.Rows(newIndex).Cells("sel").Value = "Removed"

            Else
                grid_rbs_members.Rows(newIndex).Cells("sel").Value = "Add"
            End If

        Next

    End Sub


    Private Sub grid_rbs_members_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_rbs_members.CellContentClick

    End Sub

    Private Sub grid_rbs_members_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_rbs_members.CellClick
        ' Header clicks arrive with RowIndex -1 and are ignored.
        If e.RowIndex < 0 OrElse grid_rbs_members.CurrentCell Is Nothing Then Exit Sub
        If grid_rbs_members.CurrentCell.Value.ToString = "Add" Or grid_rbs_members.CurrentCell.Value.ToString = "Remove" Then
            Dim obj As New class_entity
            obj.dm_date = Now
            ' The old id is read from the dm_id column, which fillgrid filled from rbs_dmid.
            obj.dm_id = -1
            obj.old_dm_id = grid_rbs_members.CurrentRow.Cells("dm_id").Value
            Dim ent As Object = grid_rbs_members.CurrentRow.Cells("ent_id").Value
            Dim membid As Object = grid_rbs_members.CurrentRow.Cells("mem_no").Value
            If obj.UpdateRBSMembers(ent, grid_rbs_members.CurrentRow.Cells("sel").Value, membid) = False Then
                MsgBox("Error")
            Else
                MsgBox("Success")
            End If
            ' The grid reloads after success or failure, so the labels follow the stored data.
            fillgrid()
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)

    End Sub
End Class
