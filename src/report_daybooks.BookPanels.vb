' Switches the form between day-book selection panels, showing one at a fixed spot after hiding
' the rest, and prepares a landscape A4 print preview of received FD data.
Imports VeldeRix.Module1
Imports System.Drawing.Printing
Partial Public Class report_daybooks
    Inherits System.Windows.Forms.Form


    Private Sub Button1_Click(sender As Object, e As EventArgs)
        Report = "FDAccepted"
        Dim cls As New class_report
        out = cls.GetFDReceived("")
        ' The row counter and totals restart at zero so each preview begins at the first row with
        ' empty sums.
        rowCount = 0
        d = "2000-01-01"

        Dim pd As New Drawing.Printing.PrintDocument
        Dim pSize As New PaperSize
        ct1 = FormatNumber(0, 2)
        ct2 = FormatNumber(0, 2)
        bt1 = FormatNumber(0, 2)
        bt2 = FormatNumber(0, 2)
        PrintDocument1.DefaultPageSettings.PaperSize = prnt.PapperSizeSetting(PrintDocument1, "A4")
        PrintPreviewDialog1.Document = PrintDocument1
        With PrintDocument1
            .DefaultPageSettings.Margins.Top = 0
            .DefaultPageSettings.Landscape = True
        End With
        pageCount = 1
        ' Holds the index of the final row, so an empty table gives -1.
        lastRow = out.Rows.Count - 1
        PrintPreviewDialog1.ShowDialog()
    End Sub
    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        ' Hiding every panel first leaves only the one shown next visible.
        panelClose()
        Report = "Cashbook"
        lbldb.Text = "CASH BOOK"
        panelShow(cash_book_panel)
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        panelClose()
        panelShow(gd_panle)
        Dim pms As New class_dm
        Dim dt As DataTable = pms.GetChitSetup("")
        lbldb.Text = "GD BOOK"
        CreateCombo(dt, cmb_gd, "acc_code", "chit_name", "0")
    End Sub


    Private Sub panelShow(panl As Panel)
        panl.Visible = True
        ' Every panel is placed at the same point, so they share one slot on the form.
        panl.Location = New Point(643, 140)
    End Sub

    Private Sub panelClose()
        cash_book_panel.Visible = False
        gd_panle.Visible = False
        cmb_dt_panel.Visible = False

    End Sub
End Class
