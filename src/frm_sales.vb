Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.ApplicationServices
Imports System.IO.StringReader
Imports System.Drawing.Drawing2D


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_sales
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label2 As Label
    Friend WithEvents txt_item_id As TextBox
    Friend WithEvents txt_avail_qty As TextBox
    Friend WithEvents btn_hide As Button
    Friend WithEvents lab_pending As Label
    Friend WithEvents Pnl_6 As Panel
    Friend WithEvents grid_view2 As DataGridView
    Friend WithEvents txt_entid As TextBox
    Friend WithEvents PrintDocument1 As Printing.PrintDocument
    Friend WithEvents PrintPreviewDialog1 As PrintPreviewDialog
    Friend WithEvents btn_search As Button
    Friend WithEvents txt_search_rpt As TextBox
    Friend WithEvents Label22 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents txt_tid As TextBox
    Friend WithEvents butn_delete As Button
    Friend WithEvents Panel7 As Panel
    Friend WithEvents txt_memb_code As TextBox
    Friend WithEvents Label24 As Label
    Friend WithEvents Panel8 As Panel
    Friend WithEvents txt_bill_id As TextBox
    Friend WithEvents emp_name As DataGridViewButtonColumn
    Friend WithEvents bill_id As DataGridViewTextBoxColumn
    Friend WithEvents emp_code As DataGridViewTextBoxColumn
    Friend WithEvents btn_delete As DataGridViewButtonColumn
    Friend WithEvents txt_recipt_no As TextBox
    Friend WithEvents btn_dupe As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents txt_stock_id As TextBox
    Friend WithEvents bt_edit As Button
    Friend WithEvents sl_no As DataGridViewTextBoxColumn
    Friend WithEvents id As DataGridViewTextBoxColumn
    Friend WithEvents itm_name As DataGridViewTextBoxColumn
    Friend WithEvents itm_id As DataGridViewTextBoxColumn
    Friend WithEvents stock_id As DataGridViewTextBoxColumn
    Friend WithEvents unit As DataGridViewTextBoxColumn
    Friend WithEvents batch_no As DataGridViewTextBoxColumn
    Friend WithEvents exp_dt As DataGridViewTextBoxColumn
    Friend WithEvents rate As DataGridViewTextBoxColumn
    Friend WithEvents qty As DataGridViewTextBoxColumn
    Friend WithEvents mrp As DataGridViewTextBoxColumn
    Friend WithEvents amnt As DataGridViewTextBoxColumn
    Friend WithEvents avail_qty As DataGridViewTextBoxColumn
    Friend WithEvents btn_dlt As DataGridViewButtonColumn
    Friend WithEvents chk As DataGridViewCheckBoxColumn

    Public [out] As DataTable
    Dim out1 As DataTable
    Dim prn As New Drawing.Printing.PrintDocument
    Dim psz As New Drawing.Printing.PaperSize
    Dim pnt As New Drawing.Printing.PrinterSettings
    Dim prnt As New printClass
    Dim tot As Double
    ''' <summary>
    ''' No type is given, so the type depends on Option Infer: Integer when it is on, Object when it
    ''' is off.
    ''' </summary>
    Dim counter = 0
    Dim newbutton As Integer = 1
    Dim newbutton1 As Integer = 1
    Public z As Integer

    ''' <summary>
    ''' InitializeComponent must run before anything else touches the controls. Until then every
    ''' WithEvents field is Nothing and no event handler is attached.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally guarantees that the base form is disposed even if disposing the
        ' component container throws. Without it, the window handle and base resources would be
        ' left undisposed.
        Try
            ' components stays Nothing when the designer added no container-owned components. When
            ' disposing is False, the call comes from finalization, and managed objects must not
            ' be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This always runs last, after the component container, so the form's own teardown
            ' happens once the components it holds have been released.
            MyBase.Dispose(disposing)
        End Try
    End Sub
    Private Sub frm_sales_Load(sender As Object, e As EventArgs) Handles Me.Load
        txt_dt.Format = DateTimePickerFormat.Custom
        txt_dt.CustomFormat = "dd-MM-yyyy"
        CreateCombo(New class_entity().GetBank(""), cmb_bank, "bnk_id", "bnk_name", "0")
        Clear()
        Payment_panel()
        fillGrid2()
    End Sub

    ''' <summary>Empties the item being entered and the payment fields; payment goes back to cash.</summary>
    Private Sub Clear()
        For Each t In {txt_itm_name, txt_item_id, txt_stock_id, txt_uni, txt_batch, txt_rt, txt_mrp, txt_avail_qty, txt_qty, txt_amnt, txt_recvd, txt_balnc, txt_chqueno}
            t.Text = ""
        Next
        rd_cash.Checked = True
    End Sub

    ''' <summary>
    ''' The account the sale debits: cash (also for a cheque, as the other receipts do), the bank
    ''' with its id for bank and UPI, or the member's sales receivable for credit.
    ''' </summary>
    Private Sub Payment_panel()
        pnl_paybnk.Visible = rd_bank.Checked Or rd_upi.Checked
        pnl_cheque.Visible = rd_cheque.Checked Or rd_bank.Checked Or rd_upi.Checked
        pnl_paybnk.Enabled = pnl_paybnk.Visible
        pnl_cheque.Enabled = pnl_cheque.Visible
        txt_pay_acc.Text = If(rad_credit.Checked, 21001000, If(pnl_paybnk.Visible, 10002001, 10001001))
    End Sub
    Private Sub rd_cash_CheckedChanged(sender As Object, e As EventArgs) Handles rd_cash.CheckedChanged, rd_bank.CheckedChanged, rd_cheque.CheckedChanged, rd_upi.CheckedChanged, rad_credit.CheckedChanged
        Payment_panel()
    End Sub

    ''' <summary>
    ''' Enter on an item name fills the item fields from its first lot in stock. The Enter that
    ''' adds a line on the quantity comes up here on the emptied name, and is let pass.
    ''' </summary>
    Private Sub txt_itm_name_KeyUp(sender As Object, e As KeyEventArgs) Handles txt_itm_name.KeyUp
        If e.KeyCode <> Keys.Enter Or txt_itm_name.Text = "" Then Exit Sub
        For Each r As DataRow In New class_trans().GetStockForSale().Rows
            If String.Compare(r("item_name"), txt_itm_name.Text, True) <> 0 Then Continue For
            txt_itm_name.Text = r("item_name")
            txt_item_id.Text = r("item_id")
            txt_stock_id.Text = r("stock_id")
            txt_uni.Text = "" & r("item_unit")
            txt_batch.Text = "" & r("batch_no")
            If Not IsDBNull(r("exp_dt")) Then txt_exp_dt.Value = r("exp_dt")
            txt_rt.Text = r("rate")
            txt_mrp.Text = "" & r("mrp")
            txt_avail_qty.Text = r("stock")
            txt_qty.Select()
            Exit Sub
        Next
        MsgBox("Not in stock.", MsgBoxStyle.OkOnly, title)
    End Sub
    ''' <summary>Enter on an employee code loads the member, as leaving the code does.</summary>
    Private Sub txt_emp_code_KeyUp(sender As Object, e As KeyEventArgs) Handles txt_emp_code.KeyUp
        If e.KeyCode = Keys.Enter Then txt_emp_code_Leave(sender, e)
    End Sub
    ''' <summary>Enter on a member's name finds the member by that name.</summary>
    Private Sub txt_emp_name_KeyUp(sender As Object, e As KeyEventArgs) Handles txt_emp_name.KeyUp
        If e.KeyCode <> Keys.Enter Then Exit Sub
        For Each r As DataRow In New class_entity().GetMembers().Rows
            If String.Compare(r("ent_name"), txt_emp_name.Text.Trim(), True) <> 0 Then Continue For
            txt_emp_code.Text = r("emp_code")
            txt_emp_code_Leave(sender, e)
            Exit Sub
        Next
        MsgBox("Invalid member name", MsgBoxStyle.OkOnly, title)
    End Sub
    Private Sub txt_rt_TextChanged(sender As Object, e As EventArgs) Handles txt_rt.TextChanged, txt_qty.KeyUp
        txt_amnt.Text = Val(txt_rt.Text) * Val(txt_qty.Text)
    End Sub
    Private Sub txt_recvd_TextChanged(sender As Object, e As EventArgs) Handles txt_recvd.TextChanged, txt_rpt_tot.TextChanged
        txt_balnc.Text = Val(txt_recvd.Text) - Val(txt_rpt_tot.Text)
    End Sub

    ''' <summary>Parks the typed item on the pending bill (stock goes out), then lists the bill.</summary>
    Private Sub TempSave()
        Dim bill = New class_trans With {.t_type = 18}.SaveTemporaryBill(Val(txt_bill_id.Text))
        If bill = 0 Then Exit Sub
        txt_bill_id.Text = bill
        ListItems()
        AmntTotal()
        Clear()
        fillGrid2()
    End Sub

    ''' <summary>
    ''' Lists the bill's items: while a saved receipt is edited, the typed item joins the grid;
    ''' otherwise the pending bill's rows are read back.
    ''' </summary>
    Private Sub ListItems()
        If txt_tid.Text <> "" Then
            Dim n = grid_view.Rows.Add()
            For Each c In {("itm_name", txt_itm_name), ("itm_id", txt_item_id), ("stock_id", txt_stock_id), ("unit", txt_uni), ("batch_no", txt_batch),
                           ("rate", txt_rt), ("qty", txt_qty), ("mrp", txt_mrp), ("amnt", txt_amnt)}
                grid_view.Rows(n).Cells(c.Item1).Value = c.Item2.Text
            Next
            grid_view.Rows(n).Cells("exp_dt").Value = Format(txt_exp_dt.Value, "dd-MM-yyyy")
            Exit Sub
        End If
        grid_view.Rows.Clear()
        ' Pending bills are numbered below 1000 until the sale is saved.
        For Each r As DataRow In New class_trans().GetTempBillItem(" where sd.bill_id<1000").Rows
            If r("bill_id") <> Val(txt_bill_id.Text) Then Continue For
            Dim n = grid_view.Rows.Add()
            grid_view.Rows(n).Cells("sl_no").Value = r("sl")
            grid_view.Rows(n).Cells("itm_name").Value = r("item_name")
            grid_view.Rows(n).Cells("itm_id").Value = r("item_id")
            grid_view.Rows(n).Cells("stock_id").Value = r("stock_id")
            grid_view.Rows(n).Cells("unit").Value = r("item_unit")
            grid_view.Rows(n).Cells("batch_no").Value = r("batch_no")
            grid_view.Rows(n).Cells("exp_dt").Value = Format(r("exp_dt"), "dd-MM-yyyy")
            grid_view.Rows(n).Cells("rate").Value = r("rate")
            grid_view.Rows(n).Cells("qty").Value = r("qty")
            grid_view.Rows(n).Cells("mrp").Value = r("mrp")
            grid_view.Rows(n).Cells("amnt").Value = r("amount")
            grid_view.Rows(n).Cells("btn_dlt").Value = "X"
        Next
    End Sub

    ''' <summary>The bill's total, less the items ticked for return.</summary>
    Private Sub AmntTotal()
        Dim sum As Double = 0
        For Each r As DataGridViewRow In grid_view.Rows
            If r.Cells("chk").Value IsNot Nothing AndAlso CBool(r.Cells("chk").Value) Then Continue For
            sum += Val(r.Cells("amnt").Value)
        Next
        txt_rpt_tot.Text = sum
    End Sub

    ''' <summary>Finds a saved receipt by its number, to edit, return or reprint it instead of saving a new one.</summary>
    Private Sub btn_search_Click(sender As Object, e As EventArgs) Handles btn_search.Click
        txt_tid.Text = ""
        FillRptDetails()
        Dim found = txt_tid.Text <> ""
        For Each b In {butn_delete, btn_edit, btn_clear}
            b.Visible = found
            b.Enabled = found
        Next
        For Each b In {btn_save, btn_hide}
            b.Visible = Not found
        Next
    End Sub

    ''' <summary>
    ''' On a saved receipt a ticked item is one being returned, so the total leaves it out; on a
    ''' pending bill "X" takes the item off the bill and back to stock.
    ''' </summary>
    Private Sub grid_view_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_view.CellClick
        If e.RowIndex < 0 Or e.ColumnIndex < 0 Then Exit Sub
        Dim r = grid_view.Rows(e.RowIndex)
        If grid_view.Columns(e.ColumnIndex).Name = "chk" Then
            grid_view.EndEdit()
            AmntTotal()
        ElseIf grid_view.Columns(e.ColumnIndex).Name = "btn_dlt" And txt_tid.Text = "" Then
            If New class_trans().DeleteSingleItem(Val(txt_bill_id.Text), r.Cells("stock_id").Value, r.Cells("itm_id").Value, r.Cells("qty").Value, r.Cells("sl_no").Value) Then
                ListItems()
                AmntTotal()
            End If
        End If
    End Sub

    ''' <summary>Reopens the pending bill clicked, with its member and items; "X" drops the bill and its items go back to stock.</summary>
    Private Sub grid_view2_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_view2.CellClick
        If e.RowIndex < 0 Or e.ColumnIndex < 0 Then Exit Sub
        Dim r = grid_view2.Rows(e.RowIndex)
        If grid_view2.Columns(e.ColumnIndex).Name = "btn_delete" Then
            If MsgBox("Delete this bill?", MsgBoxStyle.YesNo, title) = MsgBoxResult.Yes AndAlso New class_trans().DeleteTempBill(r.Cells("bill_id").Value) Then
                fillGrid2()
            End If
            Exit Sub
        End If
        txt_bill_id.Text = r.Cells("bill_id").Value
        txt_emp_code.Text = r.Cells("emp_code").Value
        txt_emp_code_Leave(txt_emp_code, EventArgs.Empty)
        ListItems()
        AmntTotal()
    End Sub

    ''' <summary>The pending bills, with their customer.</summary>
    Private Sub fillGrid2()
        grid_view2.Rows.Clear()
        For Each r As DataRow In New class_trans().GetDistinctTempBill().Rows
            grid_view2.Rows.Add(r("customer"), r("bill_id"), r("emp_code"), "X")
        Next
    End Sub

    ''' <summary>
    ''' Posts the bill (tid: the receipt it replaces, or 0): Dr the payment account, Cr sales for
    ''' the member, then prints the receipt and starts a new bill.
    ''' </summary>
    Private Sub Save(Optional tid As Long = 0)
        If Val(txt_bill_id.Text) = 0 Or txt_entid.Text = "" Then
            MsgBox("Nothing to save.", MsgBoxStyle.OkOnly, title)
            Exit Sub
        End If
        Dim obj As New class_trans With {.t_type = 18, .t_date = txt_dt.Value, .old_tid = tid, .description = "Sales", .doc_type = "rpt",
            .entity_id = txt_entid.Text, .Payee = txt_emp_name.Text, .pay_ref = txt_chqueno.Text}
        For Each r As DataGridViewRow In grid_view.Rows
            obj.arrayGoods.Rows.Add(r.Cells("itm_id").Value, r.Cells("stock_id").Value, 18, r.Cells("qty").Value)
        Next
        Dim DrAcc As String = "0"
        obj.pay_mode = If(rd_cash.Checked, 1, If(rd_bank.Checked, 2, If(rd_cheque.Checked, 3, If(rd_upi.Checked, 4, 5))))
        If rd_bank.Checked Or rd_upi.Checked Then DrAcc = cmb_bank.SelectedValue
        If rad_credit.Checked Then DrAcc = txt_entid.Text
        Dim tot = Val(txt_rpt_tot.Text)
        obj.arrayTrans.Rows.Add(Val(txt_pay_acc.Text), DrAcc, 0, 1, tot, 1)
        obj.arrayTrans.Rows.Add(50001001, txt_entid.Text, 0, 0, tot, 2)
        obj.arrayTransDetails.Rows.Add(Val(txt_pay_acc.Text), DrAcc, 50001001, txt_entid.Text, 0, tot, 1)
        Dim t_id = obj.SaleMainSave(Val(txt_bill_id.Text))
        If t_id = 0 Then
            MsgBox("Error", MsgBoxStyle.OkOnly, title)
            Exit Sub
        End If
        PrintReceipt(t_id, 0)
        Clear()
        For Each t In {txt_emp_code, txt_emp_name, txt_entid, txt_tid, txt_rpt_tot, txt_bill_id}
            t.Text = ""
        Next
        grid_view.Rows.Clear()
        fillGrid2()
    End Sub
    Private Sub btn_save_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        Save()
    End Sub
    Private Sub btn_close_Click(sender As Object, e As EventArgs) Handles btn_close.Click
        Me.Close()
    End Sub

    ''' <summary>Previews the receipt of transaction tid.</summary>
    Private Sub PrintReceipt(tid As Long, Optional dupl As Integer = 0)
        out = New class_trans().GetTransForReeiptPrinting(tid)
        If out.Rows.Count = 0 Then Exit Sub
        psz.Width = 800
        psz.Height = 400
        PrintDocument1.DefaultPageSettings.PaperSize = psz
        PrintPreviewDialog1.Document = PrintDocument1
        PrintPreviewDialog1.ShowDialog()
    End Sub
    ''' <summary>The receipt: heading, number, date and payee, its lines, and the total in words.</summary>
    Private Sub PrintDocument1_PrintPage(sender As Object, e As Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim g = e.Graphics
        Dim f As New Font("Arial", 9)
        prnt.Heading(g, 100, 10, 500, 40, 10, "Blue", "")
        g.DrawString("Receipt No: " & out(0)("receipt_no") & "     Date: " & Format(out(0)("t_date"), "dd-MM-yyyy"), f, Brushes.Black, 110, 60)
        g.DrawString("Name: " & out(0)("payee"), f, Brushes.Black, 110, 80)
        Dim y = 110, sum As Double = 0
        For i = 0 To out.Rows.Count - 1
            g.DrawString((i + 1) & "  " & out(i)("description"), f, Brushes.Black, 110, y)
            g.DrawString(FormatNumber(out(i)("amount"), 2), f, Brushes.Black, 560, y)
            sum += out(i)("amount")
            y += 20
        Next
        g.DrawString("Total  " & FormatNumber(sum, 2) & "  (" & AmountInWords(sum) & " only)", f, Brushes.Black, 110, y + 10)
    End Sub
End Class
