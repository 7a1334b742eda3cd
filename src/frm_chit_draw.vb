''' <summary>
''' Lets the user pick a chit, list its members, record a lot draw and remove entries already
''' recorded for a draw. Both combos are filled from the same chit table when the form loads.
''' Choosing a chit in cmb_chit fills grid_view with members and the chit amount, and choosing one
''' in cmb_chit2 fills grid_view2 with rows already recorded for the draw. Saving sets a date, type
''' and status on a class_dm object and calls SaveDrawMembers. Clicking an "X" cell deletes that row
''' by its dm_id. Saving and deleting both reload the two grids.
''' </summary>
Public Class frm_chit_draw
    Private Sub chit_draw_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        btn_save.FlatStyle = FlatStyle.Flat
        btn_save.ForeColor = Color.Black
        btn_save.FlatAppearance.BorderColor = Color.FromArgb(42, 65, 103)
        btn_save.FlatAppearance.MouseOverBackColor = Color.FromArgb(42, 65, 103)
        btn_close.FlatStyle = FlatStyle.Flat
        btn_close.ForeColor = Color.Black
        btn_close.FlatAppearance.BorderColor = Color.FromArgb(42, 65, 103)
        btn_close.FlatAppearance.MouseOverBackColor = Color.FromArgb(42, 65, 103)

        Dim objMemb As New class_dm
        ' One chit table feeds both combos, with chit_id as the value and chit_name as the text.
        ' The handlers below ignore index 0, so the first item never triggers a grid fill.
        Dim dt As DataTable = objMemb.GetChitSetup("")

        Call CreateCombo(dt, cmb_chit, "chit_id", "chit_name", "0")
        Call CreateCombo(dt, cmb_chit2, "chit_id", "chit_name", "0")

        '   set formateof DateTimePicker
        txt_dt.Format = DateTimePickerFormat.Custom
        txt_dt.CustomFormat = "dd-MM-yyyy"
    End Sub

    Private Sub FillGrid()


        ' With index 0 nothing runs, and the grid keeps whatever rows it already had.
        If cmb_chit.SelectedIndex > 0 Then
            Dim objMemb As New class_dm
            Dim dt As DataTable = objMemb.GetChitMembersForDraw(cmb_chit.SelectedValue)
            ' Cleared also when no rows come back, so a member cannot be listed and saved twice.
            grid_view.Rows.Clear()
            If dt.Rows.Count > 0 Then
                ' The chit amount is read from the first returned row only.
                txt_chit_amnt.Text = dt(0)("total_amnt")

                grid_view.RowTemplate.Height = 30
                For i As Integer = 0 To dt.Rows.Count - 1
                    ' Rows.Add returns the new row's index, which is then used to fill that row's
                    ' cells.
                    Dim n As Integer = grid_view.Rows.Add
                    grid_view.Rows(n).Cells("chit_memb").Value = dt(i)("ent_name")
                    ' The grid column names differ from the data columns, so the ent_id cell holds
                    ' memb_id.
                    grid_view.Rows(n).Cells("ent_id").Value = dt(i)("memb_id")
                    grid_view.Rows(n).Cells("memb_no").Value = dt(i)("memb_no")
                    grid_view.Rows(n).Cells("chit_member_no").Value = dt(i)("chit_memb_no")
                Next
            Else
                txt_chit_amnt.Text = ""
            End If
        End If


    End Sub

    Private Sub cmb_chit_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_chit.SelectedIndexChanged

    End Sub

    Private Sub cmb_chit_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmb_chit.SelectedValueChanged
        If cmb_chit.SelectedIndex > 0 Then
            Call FillGrid()
        End If
    End Sub

    Private Sub Save()
        '   First validations
        Dim errmsg As String = ""

        ' Errors are gathered in errmsg and shown together. The only check is that a chit other
        ' than the "0" value is selected.
        If cmb_chit.SelectedValue = "0" Then
            errmsg = "Please select the Chit." & vbCrLf
        End If

        If errmsg <> "" Then
            MsgBox(errmsg)
            Exit Sub
        End If

        Dim objchit As New class_dm
        With objchit
            .dm_date = txt_dt.Value
            .dm_type = 22
            .dm_status = 11   ' dm_status :- 11 for Lot Draw

        End With

        Dim errMessage As String = objchit.SaveDrawMembers()
        ' Only the exact return "Error" counts as a failure, and any other string is reported as
        ' success.
        If errMessage = "Error" Then
            MsgBox("Error")
            Exit Sub
        End If
        '   Successfully saved
        MsgBox("Success.")
        ' Each grid reloads only if its own combo has a chit past index 0 selected.
        Call FillGrid()
        Call FillGrid2()
    End Sub
     
    Private Sub btn_save_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        Call Save()
    End Sub

    Private Sub FillGrid2()
        If cmb_chit2.SelectedIndex > 0 Then
            Dim objMemb As New class_dm
            ' The chit id is passed as the first argument and also inside a filter fragment. For
            ' example, id 7 gives " and chit_id= '7'". CInt throws if the value isn't numeric.
            Dim dt As DataTable = objMemb.GetChitDrawMembersApplied(cmb_chit2.SelectedValue, " and chit_id= '" & CInt(cmb_chit2.SelectedValue) & "'", "")

            If dt.Rows.Count > 0 Then

                grid_view2.Rows.Clear()
                grid_view2.RowTemplate.Height = 30
                For i As Integer = 0 To dt.Rows.Count - 1
                    Dim n As Integer = grid_view2.Rows.Add
                    grid_view2.Rows(n).Cells("entid").Value = dt(i)("ent_id")
                    grid_view2.Rows(n).Cells("membname").Value = dt(i)("ent_name")
                    grid_view2.Rows(n).Cells("dm_id").Value = dt(i)("dm_id")
                    grid_view2.Rows(n).Cells("membno").Value = dt(i)("memb_no")
                    ' This "X" text is what the CellClick handler checks to recognise a delete
                    ' click.
                    grid_view2.Rows(n).Cells("btn_delete").Value = "X"
                Next
            Else
                grid_view2.Rows.Clear()
                ' The message shows whenever the chosen chit has no rows, including after deleting
                ' its last row.
                MsgBox("No member has been added for chit draw.")
            End If
        End If
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_chit2.SelectedIndexChanged

    End Sub

    Private Sub cmb_chit2_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmb_chit2.SelectedValueChanged
        If cmb_chit2.SelectedIndex > 0 Then
            Call FillGrid2()
        End If
    End Sub

    Private Sub grid_view2_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_view2.CellContentClick

    End Sub

    Private Sub grid_view2_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_view2.CellClick
        ' Header clicks give a RowIndex of -1 and are skipped. Only a clicked cell holding "X"
        ' starts a deletion.
        If e.RowIndex >= 0 AndAlso grid_view2.CurrentCell.Value.ToString = "X" Then
            Dim ans As MsgBoxResult
            ans = MsgBox("Are you sure you want to delete this item?", MsgBoxStyle.YesNo)

            If ans <> MsgBoxResult.No Then
                Dim objmemb As New class_dm
                ' Val turns the dm_id cell into a number. If DeleteData returns False, the grids
                ' are not refreshed.
                If objmemb.DeleteData(Val(grid_view2.CurrentRow.Cells("dm_id").Value)) = False Then
                    MsgBox("Error in Deletion..!")
                    Exit Sub
                End If
                MsgBox("Deleted...")
                Call FillGrid()
                Call FillGrid2()
            End If
        End If
    End Sub

    Private Sub btn_close_Click(sender As Object, e As EventArgs) Handles btn_close.Click
        Me.Close()
    End Sub
End Class
