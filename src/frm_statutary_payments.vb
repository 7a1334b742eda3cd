''' <summary>
''' The screen for the statutory bill payment that class_trans.SaveStatutaryPayment reads.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_statutary_payments
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.grid_bills = New System.Windows.Forms.DataGridView()
        Me.lbl_1 = New System.Windows.Forms.Label()
        Me.txt_acc_code = New System.Windows.Forms.TextBox()
        Me.btn_list = New System.Windows.Forms.Button()
        Me.txt_dt = New System.Windows.Forms.DateTimePicker()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'grid_bills
        '
        Me.grid_bills.Location = New System.Drawing.Point(12, 12)
        Me.grid_bills.Name = "grid_bills"
        Me.grid_bills.Size = New System.Drawing.Size(620, 260)
        Me.grid_bills.AllowUserToAddRows = False
        Me.grid_bills.TabIndex = 0
        Me.Controls.Add(Me.grid_bills)
        '
        'lbl_1
        '
        Me.lbl_1.Location = New System.Drawing.Point(12, 300)
        Me.lbl_1.Name = "lbl_1"
        Me.lbl_1.Size = New System.Drawing.Size(130, 20)
        Me.lbl_1.Text = "Account code"
        '
        'txt_acc_code
        '
        Me.txt_acc_code.Location = New System.Drawing.Point(147, 300)
        Me.txt_acc_code.Name = "txt_acc_code"
        Me.txt_acc_code.Size = New System.Drawing.Size(180, 20)
        Me.txt_acc_code.TabIndex = 1
        '
        'btn_list
        '
        Me.btn_list.Location = New System.Drawing.Point(147, 328)
        Me.btn_list.Name = "btn_list"
        Me.btn_list.Size = New System.Drawing.Size(90, 25)
        Me.btn_list.TabIndex = 2
        Me.btn_list.Text = "List"
        '
        'txt_dt
        '
        Me.txt_dt.Location = New System.Drawing.Point(147, 356)
        Me.txt_dt.Name = "txt_dt"
        Me.txt_dt.Size = New System.Drawing.Size(180, 20)
        Me.txt_dt.TabIndex = 3
        Me.txt_dt.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txt_dt.CustomFormat = "dd-MM-yyyy"
        '
        'btn_save
        '
        Me.btn_save.Location = New System.Drawing.Point(147, 384)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(90, 25)
        Me.btn_save.TabIndex = 4
        Me.btn_save.Text = "Pay"
        Me.Controls.Add(Me.lbl_1)
        Me.Controls.Add(Me.txt_acc_code)
        Me.Controls.Add(Me.btn_list)
        Me.Controls.Add(Me.txt_dt)
        Me.Controls.Add(Me.btn_save)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(660, 440)
        Me.Name = "frm_statutary_payments"
        Me.Text = "Statutory payments"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents grid_bills As System.Windows.Forms.DataGridView
    Friend WithEvents lbl_1 As System.Windows.Forms.Label
    Friend WithEvents txt_acc_code As System.Windows.Forms.TextBox
    Friend WithEvents btn_list As System.Windows.Forms.Button
    Friend WithEvents txt_dt As System.Windows.Forms.DateTimePicker
    Friend WithEvents btn_save As System.Windows.Forms.Button

    ''' <summary>Lists the unpaid bills credited to the account txt_acc_code, each to be paid in full (paying).</summary>
    Private Sub btn_list_Click(sender As Object, e As EventArgs) Handles btn_list.Click
        ' Val turns a blank or non-numeric account code into 0, and that 0 is what
        ' GetStatutaryBillDues receives.
        Dim dt As DataTable = New class_trans().GetStatutaryBillDues(Val(txt_acc_code.Text))
        ' The added "paying" column is the amount this screen will pay on each bill, and it stays
        ' editable in the grid before Pay is pressed.
        dt.Columns.Add("paying", GetType(Double))
        For Each r As DataRow In dt.Rows
            ' Each bill starts out set to its full remaining balance: an amount of 5000 with 2000
            ' already paid gives a paying value of 3000.
            r("paying") = r("amount") - r("paid_amount")
        Next
        grid_bills.DataSource = dt
    End Sub

    ''' <summary>Pays the listed bills in cash: Dr the account for each payee, Cr cash.</summary>
    Private Sub btn_save_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        Dim tr As New class_trans With {.t_type = 71, .t_date = txt_dt.Value, .description = "Statutory payment", .doc_type = "vr", .pay_mode = 1}
        Dim tot As Double = 0
        ' Only rows with a positive paying value are posted. Blank, zero or negative values are
        ' skipped, and Val reads a blank as 0.
        For Each r As DataGridViewRow In grid_bills.Rows
            If Val(r.Cells("paying").Value) > 0 Then
                ' Each payee row is numbered r.Index + 1. Skipping row 2 of three leaves rows 1
                ' and 3, so the numbers can have gaps.
                tr.arrayTrans.Rows.Add(r.Cells("cr_code").Value, r.Cells("cr_sub_code").Value, 0, 1, r.Cells("paying").Value, r.Index + 1)
                tr.arrayTransDetails.Rows.Add(r.Cells("cr_code").Value, r.Cells("cr_sub_code").Value, 10001001, 0, 0, r.Cells("paying").Value, r.Index + 1)
                tot += r.Cells("paying").Value
            End If
        Next
        ' The total is 0 when the grid is empty or no row has a positive paying value, so nothing
        ' is saved.
        If tot = 0 Then
            MsgBox("List the bills to pay first.", MsgBoxStyle.OkOnly, title)
            Exit Sub
        End If
        ' One credit row to account 10001001 carries the whole total, so it equals the sum of the
        ' payee rows: 3000 and 1500 give 4500. It is numbered Rows.Count + 1, which puts it after
        ' every payee row.
        tr.arrayTrans.Rows.Add(10001001, 0, 0, 0, tot, grid_bills.Rows.Count + 1)
        If tr.SaveStatutaryPayment() Then
            MsgBox("Paid.", MsgBoxStyle.OkOnly, title)
            ' Re-lists the dues for the same account code, so the grid shows the balances after
            ' this payment.
            btn_list.PerformClick()
        Else
            MsgBox("Payment failed.", MsgBoxStyle.OkOnly, title)
        End If
    End Sub
End Class
