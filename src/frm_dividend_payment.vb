''' <summary>
''' The screen for the dividend payment that class_trans.SaveDividendPayment reads.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_dividend_payment
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.grid_div = New System.Windows.Forms.DataGridView()
        Me.tid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txt_dt = New System.Windows.Forms.DateTimePicker()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'grid_div
        '
        Me.grid_div.Location = New System.Drawing.Point(12, 12)
        Me.grid_div.Name = "grid_div"
        Me.grid_div.Size = New System.Drawing.Size(620, 260)
        Me.grid_div.AllowUserToAddRows = False
        Me.grid_div.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.tid})
        '
        'tid
        '
        Me.tid.DataPropertyName = "t_id"
        Me.tid.HeaderText = "Allotment"
        Me.tid.Name = "tid"
        Me.grid_div.TabIndex = 0
        Me.Controls.Add(Me.grid_div)
        '
        'txt_dt
        '
        Me.txt_dt.Location = New System.Drawing.Point(147, 300)
        Me.txt_dt.Name = "txt_dt"
        Me.txt_dt.Size = New System.Drawing.Size(180, 20)
        Me.txt_dt.TabIndex = 1
        Me.txt_dt.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txt_dt.CustomFormat = "dd-MM-yyyy"
        '
        'btn_save
        '
        Me.btn_save.Location = New System.Drawing.Point(147, 328)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(90, 25)
        Me.btn_save.TabIndex = 2
        Me.btn_save.Text = "Save"
        Me.Controls.Add(Me.txt_dt)
        Me.Controls.Add(Me.btn_save)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(660, 384)
        Me.Name = "frm_dividend_payment"
        Me.Text = "Dividend payment"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents grid_div As System.Windows.Forms.DataGridView
    Friend WithEvents tid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txt_dt As System.Windows.Forms.DateTimePicker
    Friend WithEvents btn_save As System.Windows.Forms.Button

    Private Sub frm_dividend_payment_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The filter is appended to the query's conditions, so only rows with paid_id 0 are
        ' listed. The memb_id and amt cells read on save come from the bound data, not from the
        ' designer's tid column.
        grid_div.DataSource = New class_trans().GetDividendForPayment(" and paid_id=0")
    End Sub

    ''' <summary>Pays every listed dividend in cash: Dr each member's dividend payable, Cr cash.</summary>
    Private Sub btn_save_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        ' With AllowUserToAddRows off, Rows.Count equals the number of listed dividends, with no
        ' blank entry row counted.
        If grid_div.Rows.Count = 0 Then
            MsgBox("No dividend is due.", MsgBoxStyle.OkOnly, title)
            Exit Sub
        End If
        Dim tr As New class_trans With {.t_type = 70, .t_date = txt_dt.Value, .description = "Dividend payment", .doc_type = "vr", .pay_mode = 1}
        Dim tot As Double = 0
        For Each r As DataGridViewRow In grid_div.Rows
            tr.arrayTrans.Rows.Add(43001005, r.Cells("memb_id").Value, 0, 1, r.Cells("amt").Value, r.Index + 1)
            tr.arrayTransDetails.Rows.Add(43001005, r.Cells("memb_id").Value, 10001001, 0, 0, r.Cells("amt").Value, r.Index + 1)
            tot += r.Cells("amt").Value
        Next
        tr.arrayTrans.Rows.Add(10001001, 0, 0, 0, tot, grid_div.Rows.Count + 1)
        If tr.SaveDividendPayment() Then
            MsgBox("Paid.", MsgBoxStyle.OkOnly, title)
            ' Rebinding reruns the query, so the grid shows what is listed as unpaid after the
            ' save.
            grid_div.DataSource = New class_trans().GetDividendForPayment(" and paid_id=0")
        Else
            MsgBox("Payment failed.", MsgBoxStyle.OkOnly, title)
        End If
    End Sub
End Class
