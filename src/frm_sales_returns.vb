''' <summary>
''' Lets a user look up one member's sales for a chosen month and year and open a return popup for
''' one of them. Load fills the month combo and a year combo covering last year and this year. The
''' button checks the inputs, then loads matching sales from class_trans.GetSalesForReturns into the
''' grid. Clicking a row's "Select" cell copies that row's transaction id into
''' frm_sales_return_popup and shows it.
''' </summary>
Public Class frm_sales_returns
    Private Sub frm_sales_returns_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        createMonthCombo(cmb_month, "0")
        Dim years As DataTable = GetYear(Year(Now) - 1, Year(Now))
        CreateCombo(years, cmb_year, "yr", "id", "0")
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim msg As String = ""
        If Not IsNumeric(txt_memb_code.Text) Then
            msg = msg + "Please enter numeric value as member code only" + vbCrLf
        End If
        ' Index 0 counts as no choice for both combos.
        If cmb_year.SelectedIndex = 0 Then
            msg = msg + "Please select year" + vbCrLf
        End If
        If cmb_month.SelectedIndex = 0 Then
            msg = msg + "Please select month"
        End If

        ' All messages are collected first, so the user sees every problem in one box.
        If Not msg = "" Then
            MsgBox(msg, , title)
            Exit Sub
        End If
        FillGridDetails()

    End Sub

    Private Sub FillGridDetails()
        grid_details.Rows.Clear()
        Dim trans As New class_trans
        Dim dt As DataTable = trans.GetSalesForReturns(CInt(cmb_month.SelectedValue), CInt(cmb_year.SelectedValue), Val(txt_memb_code.Text))
        If dt.Rows.Count = 0 Then
            MsgBox("No Data")
            Exit Sub
        End If
        ' A null receipt_no in the first row is treated the same as an empty result.
        If IsDBNull(dt(0)("receipt_no")) Then
            MsgBox("No Data")
            Exit Sub
        End If
        ' The name label is taken from the first row only.
        lbl_name.Text = dt(0)("ent_name")
        For i = 0 To dt.Rows.Count - 1
            Dim index As Integer = grid_details.Rows.Add
            grid_details.Rows(index).Cells("tid").Value = dt(i)("t_id")
            grid_details.Rows(index).Cells("rpt_no").Value = dt(i)("receipt_no")
            grid_details.Rows(index).Cells("dt").Value = Format(dt(i)("t_date"), "dd-MM-yyyy")
            grid_details.Rows(index).Cells("amt").Value = dt(i)("Amount")
            grid_details.Rows(index).Cells("sel").Value = "Select"
        Next
    End Sub

    Private Sub grid_details_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_details.CellContentClick

    End Sub

    Private Sub grid_details_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_details.CellClick
        If grid_details.Rows.Count = 0 OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
        ' Only the cell holding "Select" text, the sel column, opens the popup. Clicks on any
        ' other cell do nothing.
        If grid_details.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString <> "Select" Then Exit Sub
        ' The popup's txt_tid is set before Show, so the popup already has the id when it appears.
        frm_sales_return_popup.txt_tid.Text = grid_details.Rows(e.RowIndex).Cells("tid").Value
        frm_sales_return_popup.Show()

    End Sub
End Class
