''' <summary>
''' Manages chit setup records on a single form. The grid lists existing records, and clicking a
''' row's Select cell loads that record into the text boxes. The Save, Edit and Delete buttons pass
''' the work to class_dm and then reload the grid. The same controls serve two modes: Clear sets
''' new-entry mode (Save and Close shown), and FillForm sets edit mode (Edit, Delete and Clear
''' shown) and fills txt_dmid, which Edit and Delete read as the record id. Key-up handlers on the
''' total, monthly, members and period boxes recompute the monthly amount.
''' </summary>
Public Class frm_gd_setup
    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs) Handles panel1.Paint

    End Sub

    Private Sub chitt_setup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The custom format only changes how the date is shown; Value still holds a full DateTime,
        ' and Save copies it into dm_date.
        txt_dt.Format = DateTimePickerFormat.Custom
        txt_dt.CustomFormat = "dd-MM-yyyy"
        FillGrid()

        ' All five buttons get the same flat style: black text, with RGB 42,65,103 as both the
        ' border colour and the hover background.
        btn_save.FlatStyle = FlatStyle.Flat
        btn_save.ForeColor = Color.Black
        btn_save.FlatAppearance.BorderColor = Color.FromArgb(42, 65, 103)
        btn_save.FlatAppearance.MouseOverBackColor = Color.FromArgb(42, 65, 103)
        btn_edit.FlatStyle = FlatStyle.Flat
        btn_edit.ForeColor = Color.Black
        btn_edit.FlatAppearance.BorderColor = Color.FromArgb(42, 65, 103)
        btn_edit.FlatAppearance.MouseOverBackColor = Color.FromArgb(42, 65, 103)
        btn_delete.FlatStyle = FlatStyle.Flat
        btn_delete.ForeColor = Color.Black
        btn_delete.FlatAppearance.BorderColor = Color.FromArgb(42, 65, 103)
        btn_delete.FlatAppearance.MouseOverBackColor = Color.FromArgb(42, 65, 103)
        btn_clear.FlatStyle = FlatStyle.Flat
        btn_clear.ForeColor = Color.Black
        btn_clear.FlatAppearance.BorderColor = Color.FromArgb(42, 65, 103)
        btn_clear.FlatAppearance.MouseOverBackColor = Color.FromArgb(42, 65, 103)
        btn_close.FlatStyle = FlatStyle.Flat
        btn_close.ForeColor = Color.Black
        btn_close.FlatAppearance.BorderColor = Color.FromArgb(42, 65, 103)
        btn_close.FlatAppearance.MouseOverBackColor = Color.FromArgb(42, 65, 103)
    End Sub

    Private Sub grid_view_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_view.CellContentClick

    End Sub

    Private Sub btn_save_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        Save()
    End Sub
    ''' <summary>
    ''' Save serves both new entries and edits. From the Save button, dmid keeps its default of -1.
    ''' From Edit, it carries the loaded record's id. Either way it reaches old_dm_id through Val.
    ''' </summary>
    Private Sub Save(Optional dmid As Long = -1)
        ' Each check below replaces s instead of appending to it. When several boxes are empty,
        ' the message names only the last one checked; for example, an empty name and an empty
        ' period report only the period.
        Dim s As String = ""

        If txt_chit_name.Text = "" Then
            s = "Please enter the chit name." & vbNewLine
        End If

        If txt_tot_amnt.Text = "" Then
            s = "Please enter the chit amount." & vbNewLine
        End If

        If txt_mnth_amnt.Text = "" Then
            s = "Please enter the monthly chit amount" & vbNewLine
        End If
        If txt_no_of_members.Text = "" Then
            s = "Please enter the no.of members" & vbNewLine
        End If

        If txt_period.Text = "" Then
            s = "Please enter the period" & vbNewLine
        End If
        If s <> "" Then
            MsgBox(s)

            Exit Sub
        End If

        Dim dm As New class_dm
        dm.dm_date = txt_dt.Value
        dm.dm_type = 20
        dm.dm_status = 11
        dm.old_dm_id = Val(dmid)

        ' A return of zero from SaveChitSetup counts as failure and leaves the form unchanged. Any
        ' other value resets the form to new-entry mode and reloads the grid.
        If dm.SaveChitSetup() = 0 Then
            MsgBox("Error")
            Exit Sub
        Else
            MsgBox("Success.")
            Clear()
            FillGrid()
        End If
    End Sub
    ''' <summary>
    ''' The grid is rebuilt from scratch each time. Clearing the rows first stops repeated calls
    ''' after save, edit or delete from adding duplicate entries.
    ''' </summary>
    Private Sub FillGrid()

        Dim dm As New class_dm
        ' FillForm calls the same query with a dm_id condition appended, so the grid and the form
        ' read the same column names.
        Dim dt As DataTable = dm.GetChitSetup("")
        grid_view.Rows.Clear()
        grid_view.RowTemplate.Height = 30
        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1

                Dim n As Integer = grid_view.Rows.Add()

                grid_view.Rows(n).Cells("chit_name").Value = dt(i)("chit_name")
                grid_view.Rows(n).Cells("tot_amnt").Value = dt(i)("total_amnt")
                grid_view.Rows(n).Cells("period").Value = dt(i)("period")

                ' The dmid cell holds the record id for CellClick. The "Select" text in btn_slct
                ' is what CellClick matches to recognise a click on the select cell.
                grid_view.Rows(n).Cells("dmid").Value = dt(i)("dm_id")
                grid_view.Rows(n).Cells("btn_slct").Value = "Select"

            Next

        End If
    End Sub

    Private Sub btn_close_Click(sender As Object, e As EventArgs) Handles btn_close.Click
        Me.Close()

    End Sub

    Private Sub grid_view_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_view.CellClick
        Dim dmid As Integer = -1
        ' Any cell whose text is exactly Select counts as the select cell. The id is then read
        ' from the dmid cell of the same row.
        If grid_view.CurrentCell IsNot Nothing AndAlso grid_view.CurrentCell.Value.ToString = "Select" Then
            dmid = CType(grid_view.CurrentRow.Cells("dmid").Value, Integer)
            FillForm(dmid)
        End If
    End Sub
    ''' <summary>
    ''' Loads the first row of the filtered query, so the id must match an existing record. The id
    ''' written to txt_dmid is the one Edit and Delete read later.
    ''' </summary>
    Private Sub FillForm(dmid As Long)
        Dim dm As New class_dm
        Dim dt As DataTable = dm.GetChitSetup(" and cs.dm_id=" & dmid)
        txt_dt.Value = dt(0)("dm_date")
        txt_chit_name.Text = dt(0)("chit_name")
        txt_tot_amnt.Text = dt(0)("total_amnt")
        txt_mnth_amnt.Text = dt(0)("monthly_amnt")
        txt_no_of_members.Text = dt(0)("no_of_members")
        txt_period.Text = dt(0)("period")
        txt_dmid.Text = dt(0)("dm_id")
        txt_admin_charge.Text = dt(0)("admin_charge")
        txt_lot_deductn.Text = dt(0)("lot_deductn")
        txt_chitcode.Text = dt(0)("chit_code")

        ' Switches to edit mode: Edit, Delete and Clear appear while Save and Close are hidden,
        ' the exact reverse of Clear.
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

    Private Sub btn_edit_Click(sender As Object, e As EventArgs) Handles btn_edit.Click
        ' The id text converts implicitly to Save's Long parameter, so Save sends the loaded
        ' record's id as old_dm_id instead of -1.
        Dim dmid As String = txt_dmid.Text
        Save(dmid)
        ' Save clears the id only when it succeeds; otherwise the loaded record stays on the form.
        If txt_dmid.Text = "" Then
            Clear()
            FillGrid()
        End If
    End Sub

    Private Sub btn_clear_Click(sender As Object, e As EventArgs) Handles btn_clear.Click
        Clear()
    End Sub
    ''' <summary>
    ''' Returns the form to new-entry mode: every input is reset and the date is set to now.
    ''' Blanking txt_dmid is what Edit checks afterwards and what makes Delete refuse to run.
    ''' </summary>
    Private Sub Clear()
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
        txt_dt.Value = Now()
        txt_chit_name.Text = ""
        txt_tot_amnt.Text = ""
        txt_mnth_amnt.Text = ""
        txt_no_of_members.Text = ""
        txt_period.Text = ""
        txt_dmid.Text = ""
        txt_chitcode.Text = ""
        txt_admin_charge.Text = ""
        txt_lot_deductn.Text = ""
    End Sub

    Private Sub btn_delete_Click(sender As Object, e As EventArgs) Handles btn_delete.Click
        ' Only FillForm fills txt_dmid, so a record must first be picked from the grid.
        If txt_dmid.Text = "" Then
            MsgBox("You didn't select anyone for delete.")
            Exit Sub
        End If

        If (MsgBox("Are you sure you want to delete this item?", vbYesNo) = vbNo) Then
            Exit Sub
        End If

        Dim d As New class_dm
        ' DeleteData returns a Boolean. On False, the selected record stays loaded so the user can
        ' try again.
        If d.DeleteData(txt_dmid.Text) = False Then
            MsgBox("Error in Deletion....")
            Exit Sub
        Else
            MsgBox("Deleted.")
            Clear()
            FillGrid()
        End If
    End Sub

    Private Sub txt_mnth_amnt_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub Label5_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub txt_mnth_amnt_TextChanged_1(sender As Object, e As EventArgs) Handles txt_mnth_amnt.TextChanged

    End Sub

    Private Sub txt_mnth_amnt_KeyUp(sender As Object, e As KeyEventArgs) Handles txt_mnth_amnt.KeyUp
        ' Whenever period is above zero, the recalculation overwrites the value just typed into
        ' the monthly box.
        GetMonthlyAmnt()
    End Sub

    Private Sub txt_no_of_members_TextChanged(sender As Object, e As EventArgs) Handles txt_no_of_members.TextChanged

    End Sub

    Private Sub txt_no_of_members_KeyUp(sender As Object, e As KeyEventArgs) Handles txt_no_of_members.KeyUp
        GetMonthlyAmnt()
    End Sub

    ''' <summary>
    ''' Divides total by members and rounds to a whole number; for example, 100000 and 20 members
    ''' gives 5000. Math.Round uses banker's rounding by default, so 2.5 becomes 2. Period only
    ''' decides whether the calculation runs. If members is blank or zero, Val returns 0, and Double
    ''' division produces infinity instead of raising an exception.
    ''' </summary>
    Private Sub GetMonthlyAmnt()
        If Val(txt_period.Text) > 0 Then
            Dim m As Double = Val(txt_tot_amnt.Text) / Val(txt_no_of_members.Text)

            txt_mnth_amnt.Text = Math.Round(m, 0)

        End If
    End Sub

    Private Sub txt_tot_amnt_TextChanged(sender As Object, e As EventArgs) Handles txt_tot_amnt.TextChanged

    End Sub

    Private Sub txt_tot_amnt_KeyUp(sender As Object, e As KeyEventArgs) Handles txt_tot_amnt.KeyUp
        GetMonthlyAmnt()

    End Sub

    Private Sub txt_period_TextChanged(sender As Object, e As EventArgs) Handles txt_period.TextChanged

    End Sub

    Private Sub txt_period_KeyUp(sender As Object, e As KeyEventArgs) Handles txt_period.KeyUp
        ' Members always mirror the period. Typing a period of 20 with a total of 100000 sets
        ' members to 20 and the monthly amount to 5000.
        txt_no_of_members.Text = txt_period.Text
        GetMonthlyAmnt()
    End Sub
End Class
