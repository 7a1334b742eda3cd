' Looks up a member by number and shows that member's cmb_rd accounts. Leaving txt_membno runs
' Fillform1, which queries class_trans.GetRDcollectionAll filtered by memb_no, reloads cmb_rd and
' fills the name, id and phone boxes. Choosing a combo entry runs fillGrid, which repeats the
' query narrowed by dep_id and lists the rows in grid_view. Both filters are built from Val of the
' inputs, so non-numeric text becomes 0.
Imports System.Data.SqlClient

Public Class frm_rd_repay
    Private Sub frm_rd_repay_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The gray "Search" placeholder is real text, but Val of it is 0, so leaving the box
        ' unchanged looks nobody up.
        If txt_membno.Text = "" Then
            txt_membno.Text = "Search"
            txt_membno.ForeColor = Color.Gray
        End If

    End Sub
    Private Sub Fillform1()
        ' Val reads only leading digits, so "12ab" looks up member 12, while zero or "Search"
        ' skips the lookup and leaves every field unchanged.
        If Val(txt_membno.Text) > 0 Then
            Dim member1 As New class_trans
            Dim dt1 As DataTable = member1.GetRDcollectionAll(" and memb_no= " & Val(txt_membno.Text) & " ")


            ' The combo is reloaded from this lookup, so an unknown number does not keep the previous member's accounts.
            CreateCombo(dt1, cmb_rd, "dep_id", "rd_acc_no", "0")
            If dt1.Rows.Count > 0 Then
                ' The name, id and phone come from the first returned row only.
                txt_entid.Text = dt1(0)("ent_id")
                txt_ent_name.Text = dt1(0)("ent_name")
                txt_phone.Text = dt1(0)("mob")

            Else
                MsgBox("Invalid member No.")
                txt_ent_name.Text = ""
                txt_entid.Text = ""
                ' With the number box cleared, the next Leave finds Val 0 and does nothing.
                txt_membno.Text = ""
                txt_phone.Text = ""
                grid_view.Rows.Clear()
            End If

        End If
    End Sub
    Private Sub txt_membno_LostFocus(sender As Object, e As EventArgs) Handles txt_membno.LostFocus

    End Sub
    Private Sub txt_membno_TextChanged(sender As Object, e As EventArgs) Handles txt_membno.TextChanged

    End Sub
    Private Sub txt_membno_Leave(sender As Object, e As EventArgs) Handles txt_membno.Leave
        Fillform1()
    End Sub

    Private Sub fillGrid()
        ' Only an empty box stops the query; the "Search" placeholder passes and queries memb_no
        ' 0.
        If txt_membno.Text <> "" Then
            Dim objclas As New class_trans
            Dim dt As DataTable = objclas.GetRDcollectionAll(" and f.dep_id= " & Val(cmb_rd.SelectedValue) & " and memb_no= " & Val(txt_membno.Text) & " ")


            ' Clearing first makes each selection replace the list rather than append to it.
            grid_view.Rows.Clear()
            grid_view.RowTemplate.Height = 32
            If dt.Rows.Count > 0 Then
                Dim lastcolindex As Integer = dt.Rows.Count - 1
                For i = 0 To lastcolindex
                    Dim n As Integer = grid_view.Rows.Add()
                    grid_view.Rows(n).Cells("rd_no").Value = dt(i)("rd_acc_no")
                    grid_view.Rows(n).Cells("rd_id").Value = dt(i)("dep_id")
                    grid_view.Rows(n).Cells("rd_amnt").Value = dt(i)("amount")

                    ' t_date is shown as day-month-year, for example 05-03-2021.
                    grid_view.Rows(n).Cells("st_dt").Value = Format(dt(i)("t_date"), "dd-MM-yyyy")
                    grid_view.Rows(n).Cells("btn_slct").Value = "Select"
                Next
            End If
        End If
    End Sub


    Private Sub cmb_rd_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_rd.SelectedIndexChanged

    End Sub

    Private Sub cmb_rd_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmb_rd.SelectedValueChanged
        If cmb_rd.SelectedIndex = 0 Then Exit Sub
        fillGrid()
    End Sub

    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click

    End Sub

    Private Sub txt_ent_name_TextChanged(sender As Object, e As EventArgs) Handles txt_ent_name.TextChanged

    End Sub

    Private Sub txt_phone_TextChanged(sender As Object, e As EventArgs) Handles txt_phone.TextChanged

    End Sub
End Class
