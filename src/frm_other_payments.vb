''' <summary>
''' The screen for the bill payment that class_trans.SaveOtherPayments reads.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_other_payments
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.grid_view = New System.Windows.Forms.DataGridView()
        Me.lbl_1 = New System.Windows.Forms.Label()
        Me.cmb_payee = New System.Windows.Forms.ComboBox()
        Me.btn_list = New System.Windows.Forms.Button()
        Me.txt_dt = New System.Windows.Forms.DateTimePicker()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'grid_view
        '
        Me.grid_view.Location = New System.Drawing.Point(12, 12)
        Me.grid_view.Name = "grid_view"
        Me.grid_view.Size = New System.Drawing.Size(620, 260)
        Me.grid_view.AllowUserToAddRows = False
        Me.grid_view.TabIndex = 0
        Me.Controls.Add(Me.grid_view)
        '
        'lbl_1
        '
        Me.lbl_1.Location = New System.Drawing.Point(12, 300)
        Me.lbl_1.Name = "lbl_1"
        Me.lbl_1.Size = New System.Drawing.Size(130, 20)
        Me.lbl_1.Text = "Payee"
        '
        'cmb_payee
        '
        Me.cmb_payee.Location = New System.Drawing.Point(147, 300)
        Me.cmb_payee.Name = "cmb_payee"
        Me.cmb_payee.Size = New System.Drawing.Size(180, 20)
        Me.cmb_payee.TabIndex = 1
        Me.cmb_payee.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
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
        Me.Controls.Add(Me.cmb_payee)
        Me.Controls.Add(Me.btn_list)
        Me.Controls.Add(Me.txt_dt)
        Me.Controls.Add(Me.btn_save)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(660, 440)
        Me.Name = "frm_other_payments"
        Me.Text = "Other payments"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents grid_view As System.Windows.Forms.DataGridView
    Friend WithEvents lbl_1 As System.Windows.Forms.Label
    Friend WithEvents cmb_payee As System.Windows.Forms.ComboBox
    Friend WithEvents btn_list As System.Windows.Forms.Button
    Friend WithEvents txt_dt As System.Windows.Forms.DateTimePicker
    Friend WithEvents btn_save As System.Windows.Forms.Button

    ''' <summary>
    ''' The payee's sub_code becomes the SelectedValue, which is used as the bill filter and as
    ''' entity_id.
    ''' </summary>
    Private Sub frm_other_payments_Load(sender As Object, e As EventArgs) Handles Me.Load
        cmb_payee.DataSource = New class_trans().GetOtherPaymentPayee()
        cmb_payee.DisplayMember = "ent_name"
        cmb_payee.ValueMember = "sub_code"
    End Sub

    ''' <summary>Lists the payee's unpaid bills of every kind, each to be paid in full (now_paying).</summary>
    Private Sub btn_list_Click(sender As Object, e As EventArgs) Handles btn_list.Click
        Dim dt As New DataTable
        Dim tr As New class_trans
        ' Appending "" turns a missing selection into an empty string. Each bill type's details
        ' are merged into one table, which takes its schema from the first result.
        For Each r As DataRow In tr.GetBillTypesDue(cmb_payee.SelectedValue & "").Rows
            dt.Merge(tr.GetOtherPaymentsDetails(r("a_code"), cmb_payee.SelectedValue))
        Next
        ' With no bill types the table has no columns, so the grid is cleared instead.
        If dt.Columns.Count = 0 Then
            grid_view.DataSource = Nothing
            Exit Sub
        End If
        ' The expression column copies a_code as an Integer, which btn_save_Click reads per grid
        ' row.
        dt.Columns.Add("acc_code", GetType(Integer), "a_code")
        dt.Columns.Add("now_paying", GetType(Double))
        ' A purchase return (t_type 53) is owed back by the payee, so it counts against the bills.
        For Each r As DataRow In dt.Rows
            ' For example, a bill of 1000 with 400 paid gives 600, and a return of 200 with
            ' nothing paid gives -200.
            r("now_paying") = (r("bill_amount") - r("paid_amnt")) * If(r("t_type") = 53, -1, 1)
        Next
        grid_view.DataSource = dt
    End Sub

    ''' <summary>Pays the listed bills in cash, less the returns: Dr each account's net for the payee, Cr cash.</summary>
    Private Sub btn_save_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        Dim tr As New class_trans With {.t_type = 74, .t_date = txt_dt.Value, .description = "Other payment", .doc_type = "vr", .pay_mode = 1,
            .entity_id = cmb_payee.SelectedValue & "", .Payee = cmb_payee.Text}
        Dim tot As Double = 0
        Dim net As New Dictionary(Of Integer, Double)
        ' Amounts are summed per account, so a return cancels bills on the same account. The 600
        ' and -200 above net to 400.
        For Each r As DataGridViewRow In grid_view.Rows
            Dim acc As Integer = r.Cells("acc_code").Value
            net(acc) = If(net.ContainsKey(acc), net(acc), 0) + Val(r.Cells("now_paying").Value & "")
        Next
        For Each acc In net.Keys
            ' Accounts whose net is zero or negative are left out of both the entries and the
            ' total.
            If net(acc) > 0 Then
                tr.arrayTrans.Rows.Add(acc, tr.entity_id, 0, 1, net(acc), tr.arrayTrans.Rows.Count + 1)
                ' Each detail row pairs the account with cash 10001001 for the same amount.
                tr.arrayTransDetails.Rows.Add(acc, tr.entity_id, 10001001, 0, 0, net(acc), tr.arrayTransDetails.Rows.Count + 1)
                tot += net(acc)
            End If
        Next
        ' This stops the save when nothing was listed or when returns cancel every bill.
        If tot <= 0 Then
            MsgBox("List a payee's bills first.", MsgBoxStyle.OkOnly, title)
            Exit Sub
        End If
        ' The closing cash row carries the whole total with flag 0, while the account rows above
        ' carry 1.
        tr.arrayTrans.Rows.Add(10001001, 0, 0, 0, tot, grid_view.Rows.Count + 1)
        If tr.SaveOtherPayments() > 0 Then
            MsgBox("Paid.", MsgBoxStyle.OkOnly, title)
            ' Listing again after a successful payment reloads the grid with the new paid amounts.
            btn_list.PerformClick()
        Else
            MsgBox("Payment failed.", MsgBoxStyle.OkOnly, title)
        End If
    End Sub
End Class
