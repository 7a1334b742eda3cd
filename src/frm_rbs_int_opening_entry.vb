''' <summary>
''' Lists interest-payable amounts for the chosen financial year in grid_rbs and totals them, then
''' posts one transfer per row from RBSInteresPayable to RBSDeposit. Button1 fills the grid and
''' Button2 posts from it, so posting works only on rows already loaded. All postings share one oDb
''' transaction, and one failed adjustment rolls back the whole batch.
''' </summary>
Public Class frm_rbs_int_opening_entry
    Private Sub frm_rbs_int_opening_entry_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        createFinYearCombo(cmb_yr, 1002, 1)

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        FillGrid()
    End Sub

    Private Sub FillGrid()
        grid_rbs.Rows.Clear()

        ' Index 0 stops here, so choosing it leaves the grid empty.
        If cmb_yr.SelectedIndex = 0 Then
            Exit Sub
        End If

        Dim cls_ac As New class_accounts
        Dim tbl As DataTable = cls_ac.GetRBSInterestPayableForOpeningEntry(cmb_yr.SelectedValue)
        If tbl.Rows.Count = 0 Then
            Exit Sub
        End If
        Dim tot As Double = 0
        For i As Integer = 0 To tbl.Rows.Count - 1
            Dim rowIndex As Integer = grid_rbs.Rows.Add()
            grid_rbs.Rows(rowIndex).Cells("t_id").Value = tbl(i)("t_id")
            grid_rbs.Rows(rowIndex).Cells("ent_id").Value = tbl(i)("ent_id")
            grid_rbs.Rows(rowIndex).Cells("memb_no").Value = tbl(i)("memb_no")
            grid_rbs.Rows(rowIndex).Cells("ent_name").Value = tbl(i)("memb_name")
            grid_rbs.Rows(rowIndex).Cells("amt").Value = tbl(i)("amt")

            ' The running total adds each amt: rows of 120.5 and 79.5 show 200 in txt_tot.
            tot += tbl(i)("amt")
        Next

        txt_tot.Text = tot

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim cls_tr As New class_trans
        cls_tr.t_type = 1002
        ' The year combo's SelectedValue serves as the transaction date.
        cls_tr.t_date = cmb_yr.SelectedValue
        cls_tr.description = "RBS Interest due in the previous year transfred to RBS account"

        If grid_rbs.Rows.Count = 0 Then
            Exit Sub
        End If
        oDb.transbegin()
        For i As Integer = 0 To grid_rbs.Rows.Count - 1
            ' One cls_tr is reused for every row, so t_id and both tables are reset to keep
            ' earlier rows' entries out of this posting.
            cls_tr.t_id = -1
            cls_tr.arrayTrans.Rows.Clear()
            cls_tr.arrayTransDetails.Rows.Clear()

            Dim table_t_id As Object = grid_rbs.Rows(i).Cells("t_id").Value
            Dim amt As Object = grid_rbs.Rows(i).Cells("amt").Value
            Dim ent_id As Object = grid_rbs.Rows(i).Cells("ent_id").Value


            cls_tr.arrayTrans.Rows.Add(New Object() {a_code.RBSInteresPayable, ent_id, 0, 1, amt, 1})
            cls_tr.arrayTrans.Rows.Add(New Object() {a_code.RBSDeposit, ent_id, 0, 0, amt, 2})
            cls_tr.arrayTransDetails.Rows.Add(New Object() {a_code.RBSInteresPayable, ent_id, a_code.RBSDeposit, ent_id, 0, amt, 1})

            ' Rows with zero or negative amt are skipped but do not stop the commit.
            If amt > 0 Then
                If Not cls_tr.RBSInterestPayableOpenigAdjustment(table_t_id) Then
                    oDb.transrollback()
                    MsgBox("Error")
                    Exit Sub
                End If
            End If

        Next

        oDb.transcommit()
        MsgBox("Success")
        ' Reloading shows what the query returns after posting.
        FillGrid()

    End Sub
End Class
