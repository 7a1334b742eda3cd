''' <summary>
''' On load, fills a grid with collection rows whose encash_id is 0. For each row it counts the
''' months between the last paid date and today and works out the amount due. When paid_upto is
''' null, the t_date value stands in for the last paid date. The click and paint handlers have empty
''' bodies.
''' </summary>
Public Class frm_rd_payment_all
    Private Sub Label40_Click(sender As Object, e As EventArgs) Handles Label40.Click

    End Sub

    Private Sub frm_rd_payment_all_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FillGrid()
    End Sub

    Private Sub FillGrid()
        Dim obj As New class_trans
        Dim rt As DataTable
        rt = obj.GetRDcollectionAll(" and encash_id=0")

        ' Clearing first means a second call to FillGrid replaces the rows rather than adding them
        ' again.
        grid_view.Rows.Clear()
        grid_view.RowTemplate.Height = 34
        
        For i = 0 To rt.Rows.Count - 1
            Dim index As Integer = grid_view.Rows.Add()
            grid_view.Rows(index).Cells("rd_no").Value = rt(i)("rd_acc_no")
            grid_view.Rows(index).Cells("depositor").Value = rt(i)("ent_name")
            grid_view.Rows(index).Cells("rd_amount").Value = rt(i)("amount")
            grid_view.Rows(index).Cells("emp_code").Value = rt(i)("emp_code")
            grid_view.Rows(index).Cells("emp_code").Value = rt(i)("emp_code")
            grid_view.Rows(index).Cells("depid").Value = rt(i)("dep_id")
            grid_view.Rows(index).Cells("upto_dt").Value = Format(Now, "dd-MM-yyyy")


            If IsDBNull(rt(i)("paid_upto")) Then
                grid_view.Rows(index).Cells("last_paid").Value = Format(rt(i)("t_date"), "dd-MM-yyyy")
            Else
                grid_view.Rows(index).Cells("last_paid").Value = Format(rt(i)("paid_upto"), "dd-MM-yyyy")
            End If

            Dim startDate = grid_view.Rows(index).Cells("last_paid").Value
            Dim endDate = grid_view.Rows(index).Cells("upto_dt").Value
            ' Both dates were stored as dd-MM-yyyy text, so ParseExact must use that same pattern.
            ' DateDiff by month counts calendar month boundaries crossed and ignores days, so the
            ' last day of one month to the first of the next gives 1.
            grid_view.Rows(index).Cells("due_mnth").Value = DateDiff(DateInterval.Month, Date.ParseExact(CStr(startDate), "dd-MM-yyyy", System.Globalization.CultureInfo.InvariantCulture), Date.ParseExact(CStr(endDate), "dd-MM-yyyy", System.Globalization.CultureInfo.InvariantCulture))

            ' Zero months due still charges one installment. Otherwise the installment is
            ' multiplied by the months, so 500 × 3 gives 1500.
            If grid_view.Rows(index).Cells("due_mnth").Value <> 0 Then
                grid_view.Rows(index).Cells("due_amount").Value = Val(rt(i)("amount")) * Val(grid_view.Rows(index).Cells("due_mnth").Value)
            Else
                grid_view.Rows(index).Cells("due_amount").Value = grid_view.Rows(index).Cells("rd_amount").Value
            End If
        Next

    End Sub

    Private Sub grid_view_CellContentClick(sender As Object, e As DataGridViewCellEventArgs)

    End Sub

    Private Sub Panel5_Paint(sender As Object, e As PaintEventArgs) Handles Panel5.Paint

    End Sub
End Class
