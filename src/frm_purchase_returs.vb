''' <summary>
''' Lets the user return goods from an earlier supplier purchase and review or delete recorded
''' returns. GetInvoice lists the chosen supplier's invoices in grid_view. A "Select" click loads
''' that purchase's stock lines into grid_view2 and keeps its id in txt_pur_tid. Cell edits in
''' grid_view2 recompute each line amount and the total in txt_tot, and Button1 builds the
''' accounting and goods rows from them and saves against txt_pur_tid. grid_show lists saved returns
''' for the dt_from..dt_to range and is refreshed on load, on Button2, and after every save or
''' delete.
''' </summary>
Public Class frm_purchase_returs
    Private Sub txt_memb_code_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub frm_purchase_returs_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txt_dt.Format = DateTimePickerFormat.Custom
        txt_dt.CustomFormat = "dd-MM-yyyy"
        txt_dt2.Format = DateTimePickerFormat.Custom
        txt_dt2.CustomFormat = "dd-MM-yyyy"
        dt1.Format = DateTimePickerFormat.Custom
        dt1.CustomFormat = "dd-MM-yyyy"
        Dim tr As New class_entity
        ' The trailing "0" passed here matches the value GetInvoice treats as "no supplier
        ' chosen". The bank list is loaded now but stays hidden until bank payment is picked.
        CreateCombo(tr.GetSuppliers(""), cmb_supplier,
                   "supplier_id", "ent_name", "0")

        CreateCombo(tr.GetBank(""), cmb_bank,
                  "bnk_id", "bnk_name", "0")

        cmb_bank.Visible = False
        cmb_bank.Enabled = False

        dt1.Format = DateTimePickerFormat.Custom
        dt1.CustomFormat = "dd-MM-yyyy"
        dt_from.Format = DateTimePickerFormat.Custom
        dt_from.CustomFormat = "dd-MM-yyyy"
        dt_to.Format = DateTimePickerFormat.Custom
        dt_to.CustomFormat = "dd-MM-yyyy"

        fillGridShow()


    End Sub

    Private Sub txt_stock_id_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub btn_show_Click(sender As Object, e As EventArgs) Handles btn_show.Click
        GetInvoice()
    End Sub

    ''' <summary>
    ''' Builds a SQL filter fragment that begins with " and", so the callee can append it to its own
    ''' WHERE clause. Dates are sent as yyyy-MM-dd whatever the picker's display format is. Any
    ''' quote in the supplier value is doubled, so A'B goes out as A''B.
    ''' </summary>
    Private Sub GetInvoice()
        Dim err As String = ""
        If cmb_supplier.SelectedValue = "0" Then
            err = "Please select the supplier" & vbNewLine
        End If


        If err <> "" Then
            MsgBox(err)
            Exit Sub
        End If

        Dim tr As New class_trans
        Dim dt As DataTable = tr.GetInvoice_details(
                   " and invoice_dt  between '" & Format(txt_dt.Value, "yyyy-MM-dd") & "' and'" & Format(txt_dt2.Value, "yyyy-MM-dd") & "'
                and dr_sub_code= '" & Convert.ToString(cmb_supplier.SelectedValue).Replace("'", "''") & "' ")
        If dt.Rows.Count = 0 Then
            MsgBox("There is no invoice in this date limit.")
            Exit Sub
        End If

        ' The old list is cleared only after a non-empty result, so a search with no hits leaves
        ' the previous invoices on screen.
        grid_view.Rows.Clear()

        For rw As Integer = 0 To dt.Rows.Count - 1
            Dim sl_no As Integer = grid_view.Rows.Add()
            grid_view.Rows(sl_no).Cells("inv_no").Value = dt(rw)("invoice_no")
            grid_view.Rows(sl_no).Cells("inv_dt").Value = Format(dt(rw)("invoice_dt"), "dd-MM-yyyy")
            grid_view.Rows(sl_no).Cells("amnt").Value = dt(rw)("amount")
            grid_view.Rows(sl_no).Cells("tid").Value = dt(rw)("t_id")
            ' grid_view_CellClick recognises this exact text "Select" as the click that opens the
            ' invoice.
            grid_view.Rows(sl_no).Cells("btn_slct").Value = "Select"
        Next

    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_view2.CellContentClick

    End Sub

    Private Sub grid_view_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_view.CellContentClick

    End Sub

    ''' <summary>
    ''' A click opens a purchase only when the clicked cell's text is "Select". The purchase
    ''' transaction id comes from the hidden tid column filled by GetInvoice.
    ''' </summary>
    Private Sub grid_view_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_view.CellClick

        Dim tid As Integer = -1
        If grid_view.CurrentCell.Value.ToString = "Select" Then
            tid = grid_view.CurrentRow.Cells("tid").Value
            PurchasedDetails(tid)



            If grid_view.CurrentCell.Value.ToString = "Select" Then
                tid = grid_view.CurrentRow.Cells("tid").Value

            End If

        End If
    End Sub

    ''' <summary>
    ''' Fills grid_view2 with the lines of purchase tid, filtered to rows with debit=1. The id is
    ''' kept in txt_pur_tid because Button1 later passes that text to SaveStockReturns, so an
    ''' invoice must be selected before saving. Rows are rebuilt from scratch, so return_qty starts
    ''' empty on every line. sl_no is numbered from 1.
    ''' </summary>
    Private Sub PurchasedDetails(tid As Long)

        Dim tr As New class_trans
        txt_pur_tid.Text = tid
        Dim dt As DataTable = tr.GetStockPurchase(" and debit=1 and tm.t_id=" & tid)
        grid_view2.Rows.Clear()
        grid_view2.RowTemplate.Height = 30
        If dt.Rows.Count > 0 Then
            For rm As Integer = 0 To dt.Rows.Count - 1
                Dim sn As Integer = grid_view2.Rows.Add()

                grid_view2.Rows(sn).Cells("sl_no").Value = rm + 1
                grid_view2.Rows(sn).Cells("itm_name").Value = dt(rm)("item_name")
                grid_view2.Rows(sn).Cells("unit").Value = dt(rm)("item_unit")
                grid_view2.Rows(sn).Cells("rate").Value = dt(rm)("rate")
                grid_view2.Rows(sn).Cells("qty").Value = dt(rm)("qty")
                grid_view2.Rows(sn).Cells("itm_id").Value = dt(rm)("item_id")
                ' itm_id and stock_id are kept in hidden cells so Button1 can copy them into the
                ' goods rows.
                grid_view2.Rows(sn).Cells("stock_id").Value = dt(rm)("stock_id")
                If grid_view2.Rows(sn).Cells("return_qty").Value > dt(rm)("qty") Then

                End If
            Next
        End If
    End Sub

    Private Sub Label8_Click(sender As Object, e As EventArgs) Handles Label8.Click

    End Sub

    ''' <summary>
    ''' Rejects a return quantity larger than the purchased qty by clearing the cell. Otherwise it
    ''' sets amount to return_qty times rate, for example 3 × 40 gives 120. The same check runs from
    ''' TextChanged, CellLeave and CellEnter, so the amount follows edits however focus moves.
    ''' </summary>
    Private Sub grid_view2_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_view2.CellClick

        If Not IsDBNull(grid_view2.CurrentRow.Cells("return_qty").Value) Then
            If grid_view2.CurrentRow.Cells("return_qty").Value > grid_view2.CurrentRow.Cells("qty").Value Then
                MsgBox("Please add valid qty.")
                grid_view2.CurrentRow.Cells("return_qty").Value = Nothing
                Exit Sub
            End If
            If grid_view2.CurrentRow.Cells("return_qty").Value <> "" Then


                Dim tot = grid_view2.CurrentRow.Cells("return_qty").Value * grid_view2.CurrentRow.Cells("rate").Value
                grid_view2.CurrentRow.Cells("amount").Value = tot
            End If



        End If
    End Sub

    Private Sub grid_view2_TextChanged(sender As Object, e As EventArgs) Handles grid_view2.TextChanged

        If Not IsDBNull(grid_view2.CurrentRow.Cells("return_qty").Value) Then
            If grid_view2.CurrentRow.Cells("return_qty").Value > grid_view2.CurrentRow.Cells("qty").Value Then
                MsgBox("Please add valid qty.")
                grid_view2.CurrentRow.Cells("return_qty").Value = Nothing
                Exit Sub
            End If
            If grid_view2.CurrentRow.Cells("return_qty").Value <> "" Then


                Dim tot = grid_view2.CurrentRow.Cells("return_qty").Value * grid_view2.CurrentRow.Cells("rate").Value
                grid_view2.CurrentRow.Cells("amount").Value = tot
            End If



        End If
    End Sub

    Private Sub grid_view2_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles grid_view2.CellPainting

    End Sub

    ''' <summary>
    ''' Beyond the per-row check, this rebuilds txt_tot by summing amount only on rows whose
    ''' Val(return_qty) is above 0. Rows with amounts 120 and 80 and a third row left blank give a
    ''' total of 200.
    ''' </summary>
    Private Sub grid_view2_CellLeave(sender As Object, e As DataGridViewCellEventArgs) Handles grid_view2.CellLeave
        If Not IsDBNull(grid_view2.CurrentRow.Cells("return_qty").Value) Then
            If grid_view2.CurrentRow.Cells("return_qty").Value > grid_view2.CurrentRow.Cells("qty").Value Then
                MsgBox("Please add valid qty.")
                grid_view2.CurrentRow.Cells("return_qty").Value = Nothing
                Exit Sub
            End If
            If grid_view2.CurrentRow.Cells("return_qty").Value <> "" Then


                Dim tot = grid_view2.CurrentRow.Cells("return_qty").Value * grid_view2.CurrentRow.Cells("rate").Value
                grid_view2.CurrentRow.Cells("amount").Value = tot
            End If



        End If
        Dim t_tot As Double = 0
        For rw As Integer = 0 To grid_view2.Rows.Count - 1
            If Val(grid_view2.Rows(rw).Cells("return_qty").Value) > 0 Then
                t_tot = t_tot + Val(grid_view2.Rows(rw).Cells("amount").Value)
            End If
        Next
        txt_tot.Text = t_tot
    End Sub

    ''' <summary>
    ''' Repeats the CellLeave logic on entry, so the total also reflects a cell committed without
    ''' leaving the row.
    ''' </summary>
    Private Sub grid_view2_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles grid_view2.CellEnter
        If Not IsDBNull(grid_view2.CurrentRow.Cells("return_qty").Value) Then
            If grid_view2.CurrentRow.Cells("return_qty").Value > grid_view2.CurrentRow.Cells("qty").Value Then
                MsgBox("Please add valid qty.")
                grid_view2.CurrentRow.Cells("return_qty").Value = Nothing
                Exit Sub
            End If
            If grid_view2.CurrentRow.Cells("return_qty").Value <> "" Then


                Dim tot = grid_view2.CurrentRow.Cells("return_qty").Value * grid_view2.CurrentRow.Cells("rate").Value
                grid_view2.CurrentRow.Cells("amount").Value = tot
            End If



        End If
        Dim t_tot As Double = 0
        For rw As Integer = 0 To grid_view2.Rows.Count - 1
            If Val(grid_view2.Rows(rw).Cells("return_qty").Value) > 0 Then
                t_tot = t_tot + Val(grid_view2.Rows(rw).Cells("amount").Value)
            End If
        Next
        txt_tot.Text = t_tot
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles txt_tot.TextChanged

    End Sub

    ''' <summary>
    ''' Saves the return as one transaction. One payment mode is required. The payment account and
    ''' its sub code depend on the mode: credit uses the supplier, bank uses the selected bank and
    ''' also sets bank_id, and cash uses sub code 0. The type, status and pay_mode numbers are
    ''' passed through unchanged.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Dim err As String = ""
        If rad_credit.Checked = False And rd_bank.Checked = False And rd_cash.Checked = False Then
            err = "Please select payament mode"
        End If
        If err <> "" Then
            MsgBox(err, , title)
            Exit Sub
        End If

        Dim tr As New class_trans
        tr.t_type = 53
        tr.t_date = dt1.Value
        tr.t_status = 11
        tr.description = "Purchase Returns"
        tr.doc_type = "rpt"
        tr.Payee = cmb_supplier.Text

        Dim acode_cr As a_code = a_code.PurchaseReturn
        Dim subcode_cr = cmb_supplier.SelectedValue
        Dim br_cr As Integer = 0
        Dim sub_cr As String = ""

        If rad_credit.Checked = True Then
            tr.pay_mode = 5
            br_cr = 44001001
            sub_cr = cmb_supplier.SelectedValue
        ElseIf rd_bank.Checked = True Then
            tr.pay_mode = 2
            tr.bank_id = cmb_bank.SelectedValue
            br_cr = 10002001
            sub_cr = cmb_bank.SelectedValue
        ElseIf rd_cash.Checked = True Then
            tr.pay_mode = 1
            br_cr = 10001001
            sub_cr = 0
        End If

        ' Two rows carry the same total from txt_tot: first the payment-side account with sub_cr,
        ' then the purchase-return account with the supplier. They differ in the fourth value (1,
        ' then 0) and are numbered 1 and 2. Val turns an empty total into 0.
        tr.arrayTrans.Rows.Add(br_cr, sub_cr, 0, 1, Val(txt_tot.Text), 1)
        tr.arrayTrans.Rows.Add(acode_cr, subcode_cr, 0, 0, Val(txt_tot.Text), 2)

        ' A single detail row links both sides: the payment account and sub code, then the return
        ' account and supplier, with the total and sequence 1.
        tr.arrayTransDetails.Rows.Add(br_cr, sub_cr, acode_cr, subcode_cr, 0, Val(txt_tot.Text), 1)
        ' chk indexes arrayGoods separately from the grid row, because only lines with a positive
        ' return_qty are added. If grid rows 0 and 2 are returned, they become goods rows 0 and 1.
        Dim chk As Integer = 0
        For rw As Integer = 0 To grid_view2.Rows.Count - 1
            If grid_view2.Rows(rw).Cells("return_qty").Value > 0 Then
                tr.arrayGoods.Rows.Add()
                tr.arrayGoods(chk)("item_id") = grid_view2.Rows(rw).Cells("itm_id").Value
                tr.arrayGoods(chk)("rate") = Val(grid_view2.Rows(rw).Cells("rate").Value)
                tr.arrayGoods(chk)("stock_id") = grid_view2.Rows(rw).Cells("stock_id").Value
                tr.arrayGoods(chk)("qty") = grid_view2.Rows(rw).Cells("return_qty").Value

                chk = chk + 1
            End If
        Next
        ' The purchase id is taken from txt_pur_tid, set by PurchasedDetails. On success only the
        ' invoice list is cleared, and the saved-returns grid is reloaded either way.
        If tr.SaveStockReturns(txt_pur_tid.Text) = False Then
            MsgBox("Sorry,something wrong.")
        Else
            MsgBox("Success.")
            grid_view.Rows.Clear()

        End If
        fillGridShow()
    End Sub

    ''' <summary>
    ''' Shows and enables the bank combo only while bank mode is checked.
    ''' </summary>
    Private Sub rd_bank_CheckedChanged(sender As Object, e As EventArgs) Handles rd_bank.CheckedChanged
        If rd_bank.Checked = True Then
            cmb_bank.Visible = True
            cmb_bank.Enabled = True
        Else
            cmb_bank.Visible = False
            cmb_bank.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Decides from rd_bank, not rd_cash. Since the radios share one group, choosing cash unchecks
    ''' bank and so hides the combo.
    ''' </summary>
    Private Sub rd_cash_CheckedChanged(sender As Object, e As EventArgs) Handles rd_cash.CheckedChanged
        If rd_bank.Checked = True Then
            cmb_bank.Visible = True
            cmb_bank.Enabled = True
        Else
            cmb_bank.Visible = False
            cmb_bank.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Same rule as the other mode handlers: the combo is shown only while rd_bank is checked.
    ''' </summary>
    Private Sub rad_credit_CheckedChanged(sender As Object, e As EventArgs) Handles rad_credit.CheckedChanged
        If rd_bank.Checked = True Then
            cmb_bank.Visible = True
            cmb_bank.Enabled = True
        Else
            cmb_bank.Visible = False
            cmb_bank.Enabled = False
        End If
    End Sub

    Private Sub Label3_Click(sender As Object, e As EventArgs) Handles Label3.Click

    End Sub

    ''' <summary>
    ''' Reloads the list of saved returns between dt_from and dt_to. The grid is cleared first, so
    ''' an empty result leaves it blank. The del column holds "X", which grid_show_CellClick uses as
    ''' its delete trigger.
    ''' </summary>
    Private Sub fillGridShow()
        grid_show.Rows.Clear()

        Dim tr As New class_trans
        Dim dt As DataTable = tr.GetPurchaseReturns(dt_from.Value, dt_to.Value)
        If dt.Rows.Count = 0 Then
            Exit Sub
        End If
        For rm As Integer = 0 To dt.Rows.Count - 1
            Dim sn As Integer = grid_show.Rows.Add()
            grid_show.Rows(sn).Cells("tid_1").Value = dt(rm)("t_id")
            grid_show.Rows(sn).Cells("dt_1").Value = dt(rm)("t_date")
            grid_show.Rows(sn).Cells("name_1").Value = dt(rm)("ent_name")
            grid_show.Rows(sn).Cells("amt_1").Value = dt(rm)("amount")
            grid_show.Rows(sn).Cells("del").Value = "X"
        Next
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        fillGridShow()
    End Sub

    Private Sub grid_show_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_show.CellContentClick

    End Sub

    ''' <summary>
    ''' Only a click on a cell holding exactly "X" deletes anything. Calling "X".Equals on the cell
    ''' value simply returns False for an empty cell instead of failing on Nothing. After a Yes
    ''' confirmation the row's tid_1 id is passed to DeletePurchaseReturs, and the list is reloaded
    ''' whether or not the delete succeeded.
    ''' </summary>
    Private Sub grid_show_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_show.CellClick

        If Not "X".Equals(grid_show.CurrentCell.Value) Then
            Exit Sub
        End If
        If MsgBox("Do you want to delete this transaction?", MsgBoxStyle.YesNo, title) = MsgBoxResult.No Then
            Exit Sub
        End If
        Dim tr As New class_trans
        If tr.DeletePurchaseReturs(grid_show.CurrentRow.Cells("tid_1").Value) = False Then
            MsgBox("Something went wrong")
        Else
            MsgBox("Deleted")
        End If
        fillGridShow()
    End Sub
End Class
