''' <summary>
''' Maintains employee records: a grid lists every employee, a clicked row loads into the form, and
''' the form's values are saved as a new record, saved over the loaded one, or deleted. The form
''' switches between two button sets. Save and Close are for adding. Edit, Delete and Clear appear
''' after a grid click. Clear, a successful edit and a successful delete return to the adding set.
''' The txt_dmid and txt_ent_id boxes carry the record's keys between the handlers. After each
''' successful change the inputs are emptied and the grid is rebuilt from the database.
''' </summary>
Public Class frm_employee
    ''' <summary>
    ''' Holds -1 until btn_edit_Click copies the loaded record's dm_id here; that value reaches Save
    ''' as the record to replace.
    ''' </summary>
    Dim old_dmid As Long = -1
    ''' <summary>
    ''' Entity key passed to SaveEmployee; it is refreshed from txt_ent_id just before each save, so
    ''' an empty box means no linked entity.
    ''' </summary>
    Dim ent_id As String = ""
    Private Sub frm_employee_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim entty As New class_entity

        ' Each combo's value member is the table id and its display member is the name; "0"
        ' matches the SelectedValue that the reset code writes back to clear a choice.
        CreateCombo(entty.GetDesignation, cmb_desig, "desig_id", "designation", "0")
        CreateCombo(entty.GetOffice, cmb_office, "office_id", "office_name", "0")

        Call FillGridview()

        ' The custom format shows the day and the month as two digits each, in day-month-year
        ' order.
        dt_memb.Format = DateTimePickerFormat.Custom
        dt_memb.CustomFormat = "dd-MM-yyyy"
    End Sub
    Private Sub fillform(ByVal dm_id As Long)
        Dim ent As New class_entity

        ' dm_id is a number, so it is appended to the filter as-is; the first returned row fills
        ' every field.
        Dim dtt As DataTable = ent.GetEmployees(" and em.dm_id=" & dm_id)
        txt_memb_code.Text = dtt(0).Item("memb_code")
        txt_emp_code.Text = dtt(0).Item("emp_code")
        txt_emp_name.Text = dtt(0).Item("ent_name")
        txt_emp_phn.Text = dtt(0).Item("mob")
        ' Concatenating with "" turns the database value into a string, matching the string values
        ' the combos are compared against, such as "0".
        cmb_desig.SelectedValue = "" & dtt(0).Item("desig_id") & ""
        cmb_office.SelectedValue = "" & dtt(0).Item("office_id") & ""
        txt_dmid.Text = dtt(0).Item("dm_id")
        ' The emp_id column fills txt_ent_id, so a later Save keeps the record tied to the same
        ' entity.
        txt_ent_id.Text = dtt(0).Item("emp_id")
        txt_resl_no.Text = dtt(0).Item("resl_no")
        dt_memb.Value = dtt(0).Item("dm_date")
    End Sub

    Private Sub cmb_dist_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_desig.SelectedIndexChanged

    End Sub

    Private Sub Panel2_Paint(sender As Object, e As PaintEventArgs) Handles Panel2.Paint

    End Sub

    Private Sub Label40_Click(sender As Object, e As EventArgs) Handles Label40.Click

    End Sub

    Private Sub txt_memb_id_TextChanged(sender As Object, e As EventArgs) Handles txt_memb_code.TextChanged

    End Sub

    Private Sub btn_save_memb_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        Call Save()
    End Sub
    ''' <summary>
    ''' With the default -1 a new record is written; btn_edit_Click passes the loaded dm_id so that
    ''' record is replaced.
    ''' </summary>
    Private Sub Save(Optional ByVal olddmid As Long = -1)

        Dim msg As String = ""


        ' Problems are gathered into one message, so a blank form reports the missing code,
        ' employee code, name and designation together.
        If txt_memb_code.Text = "" Then
            msg = "Please enter the member code" & vbNewLine
        End If
        If txt_emp_code.Text = "" Then
            msg = msg & "Please enter the employee code." & vbNewLine
        End If


        If txt_emp_name.Text = "" Then
            msg = msg & "Please enter the name." & vbNewLine
        End If
        ' An employee without a designation would be saved but never listed.
        If cmb_desig.SelectedIndex < 1 Then msg = msg & "Please select the designation." & vbNewLine

        If msg <> "" Then
            MsgBox(msg)
            Exit Sub
        End If
        Dim ent As New class_entity With {
            .entname = txt_emp_name.Text,
            .phnno = txt_emp_phn.Text,
            .membcode = Val(txt_memb_code.Text),
            .empcode = Val(txt_emp_code.Text),
            .desig = cmb_desig.SelectedValue,
            .officeid = cmb_office.SelectedValue,
            .old_dm_id = olddmid,
            .dm_date = dt_memb.Value,
            .entity_type_id = 1,
            .dm_type = 2
            }
        ent_id = txt_ent_id.Text
        ent.entid = ent_id
        Dim res As String = ent.SaveEmployee(txt_resl_no.Text, olddmid)
        ' SaveEmployee returns an empty string on success and an error text otherwise; on error
        ' the inputs stay as entered.
        If res <> "" Then
            MsgBox(res)
        Else
            MsgBox("Success")
            txt_memb_code.Text = ""
            txt_emp_code.Text = ""
            txt_emp_name.Text = ""
            txt_emp_phn.Text = ""
            ' Emptying txt_dmid here is the success signal that btn_edit_Click checks after
            ' calling Save.
            txt_dmid.Text = ""
            txt_ent_id.Text = ""
            dt_memb.Value = Now
            txt_resl_no.Text = ""
            cmb_desig.SelectedValue = "0"
            cmb_office.SelectedValue = "0"
            Call FillGridview()
        End If
    End Sub
    Private Sub FillGridview()
        Dim ent As New class_entity
        Dim dtt As DataTable = ent.GetEmployees("")
        ' Rows are cleared first, so each refresh rebuilds the list instead of appending to it.
        datagrid_emp.Rows.Clear()
        datagrid_emp.RowTemplate.Height = 30
        If dtt.Rows.Count > 0 Then
            For i As Integer = 0 To dtt.Rows.Count - 1
                Dim n As Integer
                n = datagrid_emp.Rows.Add()

                datagrid_emp.Rows(n).Cells("memb_code").Value = dtt(i).Item("memb_code")

                datagrid_emp.Rows(n).Cells("emp_code").Value = dtt(i).Item("emp_code")

                datagrid_emp.Rows(n).Cells("emp_name").Value = dtt(i).Item("ent_name")
                datagrid_emp.Rows(n).Cells("phn_no").Value = dtt(i).Item("mob")
                ' The literal "Select" is the marker that datagrid_emp_CellClick compares against
                ' to decide whether to load the row.
                datagrid_emp.Rows(n).Cells("btn_slct").Value = "Select"
                datagrid_emp.Rows(n).Cells("dm_id").Value = dtt(i).Item("dm_id")

            Next
        End If
    End Sub

    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Panel1.Paint

    End Sub

    Private Sub datagrid_emp_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles datagrid_emp.CellClick
        ' Every cell click switches to the edit button set, but the form is loaded only when the
        ' clicked cell holds "Select".
        btn_edit.Enabled = True
        btn_edit.Visible = True
        btn_delete.Enabled = True
        btn_delete.Visible = True
        btn_clear.Enabled = True
        btn_clear.Visible = True


        btn_save.Visible = False
        btn_save.Enabled = False
        btn_close.Visible = False
        btn_close.Enabled = False
        Dim dm_id As Integer = -1
        If datagrid_emp.CurrentCell.Value.ToString = "Select" Then

            ' The dm_id cell of the current row carries the record key into fillform.
            dm_id = datagrid_emp.CurrentRow.Cells("dm_id").Value
            Dim ent As New class_entity
            Call fillform(dm_id)
        End If
    End Sub

    Private Sub datagrid_emp_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles datagrid_emp.CellContentClick

    End Sub

    Private Sub btn_edit_Click(sender As Object, e As EventArgs) Handles btn_edit.Click
        ' Val of an empty box is 0, so with no record loaded the check below rejects the edit.
        old_dmid = CLng(Val(txt_dmid.Text))
        ent_id = txt_ent_id.Text
        If old_dmid < 1 Then
            MsgBox("You didn't select anyone for editing.")
            Exit Sub
        Else
            Call Save(old_dmid)
            ' Save empties txt_dmid only when it saved; a failed save keeps the form.
            If txt_dmid.Text <> "" Then Exit Sub
            ' Reached only after a successful save; this restores the adding button set.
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


            txt_memb_code.Text = ""
            txt_emp_code.Text = ""
            txt_emp_name.Text = ""
            txt_emp_phn.Text = ""
            txt_dmid.Text = ""
            txt_ent_id.Text = ""
            dt_memb.Value = Now
            txt_resl_no.Text = ""
            cmb_desig.SelectedValue = "0"
            cmb_office.SelectedValue = "0"
            Call FillGridview()

        End If
    End Sub

    Private Sub btn_clear_Click(sender As Object, e As EventArgs) Handles btn_clear.Click
        ' Returns the form to the adding state it has after loading, dropping any record that was
        ' loaded from the grid.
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


        txt_memb_code.Text = ""
        txt_emp_code.Text = ""
        txt_emp_name.Text = ""
        txt_emp_phn.Text = ""
        txt_dmid.Text = ""
        txt_ent_id.Text = ""
        dt_memb.Value = Now
        txt_resl_no.Text = ""
        cmb_desig.SelectedValue = "0"
        cmb_office.SelectedValue = "0"


        Call FillGridview()
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles txt_dmid.TextChanged

    End Sub

    Private Sub btn_close_Click(sender As Object, e As EventArgs) Handles btn_close.Click
        Me.Close()
    End Sub

    Private Sub btn_delete_Click(sender As Object, e As EventArgs) Handles btn_delete.Click
        ' An empty txt_dmid means no grid row has been loaded since the last reset.
        If txt_dmid.Text = "" Then
            MsgBox("You didn't select anyone for delete.")
            Exit Sub
        End If
        If MsgBox("Are you sure you want to delete this item?", vbYesNo) = vbNo Then Exit Sub
        Dim dm As New class_dm
        ' DeleteData receives the dm_id text and reports success as True; on False the form and
        ' the edit buttons stay as they are.
        If dm.DeleteData(txt_dmid.Text) = False Then
            MsgBox("Error in Deletion....")
        Else
            MsgBox("Success...")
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


            txt_memb_code.Text = ""
            txt_emp_code.Text = ""
            txt_emp_name.Text = ""
            txt_emp_phn.Text = ""
            txt_dmid.Text = ""
            txt_ent_id.Text = ""
            dt_memb.Value = Now
            txt_resl_no.Text = ""
            cmb_desig.SelectedValue = "0"
            cmb_office.SelectedValue = "0"
            Call FillGridview()
        End If
    End Sub

    Private Sub DateTimePicker1_ValueChanged(sender As Object, e As EventArgs) Handles dt_memb.ValueChanged

    End Sub

    Private Sub txt_ent_id_TextChanged(sender As Object, e As EventArgs) Handles txt_ent_id.TextChanged

    End Sub

    ''' <summary>
    ''' Looking up a member when focus leaves the code box pre-fills the other fields from that
    ''' member.
    ''' </summary>
    Private Sub txt_memb_code_Leave(sender As Object, e As EventArgs) Handles txt_memb_code.Leave
        Dim ent As class_entity
        ent = New class_entity
        ' Quotes are doubled for the SQL literal, so O'Neil becomes O''Neil. If no member matches,
        ' the fields are left as they are, but no earlier member's id stays.
        Dim mdt As DataTable = ent.GetMember(" and memb_no='" & Replace(txt_memb_code.Text, "'", "''") & "'")
        If mdt.Rows.Count = 0 Then txt_ent_id.Text = "" : Exit Sub
        txt_emp_code.Text = mdt(0).Item("emp_code")
        txt_emp_name.Text = mdt(0).Item("ent_name")
        txt_emp_phn.Text = mdt(0).Item("phn_no")
        ' memb_id replaces the entity key in txt_ent_id, so the next Save links the record to this
        ' member; this also happens while a record is being edited.
        txt_ent_id.Text = mdt(0).Item("memb_id")

    End Sub
End Class
