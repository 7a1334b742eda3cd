''' <summary>
''' The screen for the loan payment that class_trans.SaveLoanDisbursement reads.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class loan_disburse
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.grid_view = New System.Windows.Forms.DataGridView()
        Me.lbl_1 = New System.Windows.Forms.Label()
        Me.txt_tid = New System.Windows.Forms.TextBox()
        Me.lbl_2 = New System.Windows.Forms.Label()
        Me.txt_loanid = New System.Windows.Forms.TextBox()
        Me.lbl_3 = New System.Windows.Forms.Label()
        Me.txt_entid = New System.Windows.Forms.TextBox()
        Me.lbl_4 = New System.Windows.Forms.Label()
        Me.txt_name = New System.Windows.Forms.TextBox()
        Me.lbl_5 = New System.Windows.Forms.Label()
        Me.txt_empcode = New System.Windows.Forms.TextBox()
        Me.lbl_6 = New System.Windows.Forms.Label()
        Me.txt_paydt = New System.Windows.Forms.DateTimePicker()
        Me.lbl_7 = New System.Windows.Forms.Label()
        Me.txt_amnt = New System.Windows.Forms.TextBox()
        Me.lbl_8 = New System.Windows.Forms.Label()
        Me.txt_intrst = New System.Windows.Forms.TextBox()
        Me.lbl_9 = New System.Windows.Forms.Label()
        Me.txt_emi = New System.Windows.Forms.TextBox()
        Me.lbl_10 = New System.Windows.Forms.Label()
        Me.txt_bankid = New System.Windows.Forms.TextBox()
        Me.lbl_11 = New System.Windows.Forms.Label()
        Me.txt_checkno = New System.Windows.Forms.TextBox()
        Me.lbl_12 = New System.Windows.Forms.Label()
        Me.txt_finyr = New System.Windows.Forms.TextBox()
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
        '
        'lbl_1
        '
        Me.lbl_1.Location = New System.Drawing.Point(12, 283)
        Me.lbl_1.Name = "lbl_1"
        Me.lbl_1.Size = New System.Drawing.Size(130, 20)
        Me.lbl_1.Text = "Tid"
        '
        'txt_tid
        '
        Me.txt_tid.Location = New System.Drawing.Point(147, 280)
        Me.txt_tid.Name = "txt_tid"
        Me.txt_tid.Size = New System.Drawing.Size(180, 20)
        Me.txt_tid.TabIndex = 1
        '
        'lbl_2
        '
        Me.lbl_2.Location = New System.Drawing.Point(12, 311)
        Me.lbl_2.Name = "lbl_2"
        Me.lbl_2.Size = New System.Drawing.Size(130, 20)
        Me.lbl_2.Text = "Loanid"
        '
        'txt_loanid
        '
        Me.txt_loanid.Location = New System.Drawing.Point(147, 308)
        Me.txt_loanid.Name = "txt_loanid"
        Me.txt_loanid.Size = New System.Drawing.Size(180, 20)
        Me.txt_loanid.TabIndex = 2
        '
        'lbl_3
        '
        Me.lbl_3.Location = New System.Drawing.Point(12, 339)
        Me.lbl_3.Name = "lbl_3"
        Me.lbl_3.Size = New System.Drawing.Size(130, 20)
        Me.lbl_3.Text = "Entid"
        '
        'txt_entid
        '
        Me.txt_entid.Location = New System.Drawing.Point(147, 336)
        Me.txt_entid.Name = "txt_entid"
        Me.txt_entid.Size = New System.Drawing.Size(180, 20)
        Me.txt_entid.TabIndex = 3
        '
        'lbl_4
        '
        Me.lbl_4.Location = New System.Drawing.Point(12, 367)
        Me.lbl_4.Name = "lbl_4"
        Me.lbl_4.Size = New System.Drawing.Size(130, 20)
        Me.lbl_4.Text = "Name"
        '
        'txt_name
        '
        Me.txt_name.Location = New System.Drawing.Point(147, 364)
        Me.txt_name.Name = "txt_name"
        Me.txt_name.Size = New System.Drawing.Size(180, 20)
        Me.txt_name.TabIndex = 4
        '
        'lbl_5
        '
        Me.lbl_5.Location = New System.Drawing.Point(12, 395)
        Me.lbl_5.Name = "lbl_5"
        Me.lbl_5.Size = New System.Drawing.Size(130, 20)
        Me.lbl_5.Text = "Empcode"
        '
        'txt_empcode
        '
        Me.txt_empcode.Location = New System.Drawing.Point(147, 392)
        Me.txt_empcode.Name = "txt_empcode"
        Me.txt_empcode.Size = New System.Drawing.Size(180, 20)
        Me.txt_empcode.TabIndex = 5
        '
        'lbl_6
        '
        Me.lbl_6.Location = New System.Drawing.Point(12, 423)
        Me.lbl_6.Name = "lbl_6"
        Me.lbl_6.Size = New System.Drawing.Size(130, 20)
        Me.lbl_6.Text = "Paydt"
        '
        'txt_paydt
        '
        Me.txt_paydt.Location = New System.Drawing.Point(147, 420)
        Me.txt_paydt.Name = "txt_paydt"
        Me.txt_paydt.Size = New System.Drawing.Size(180, 20)
        Me.txt_paydt.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txt_paydt.CustomFormat = "dd-MM-yyyy"
        Me.txt_paydt.TabIndex = 6
        '
        'lbl_7
        '
        Me.lbl_7.Location = New System.Drawing.Point(12, 451)
        Me.lbl_7.Name = "lbl_7"
        Me.lbl_7.Size = New System.Drawing.Size(130, 20)
        Me.lbl_7.Text = "Amnt"
        '
        'txt_amnt
        '
        Me.txt_amnt.Location = New System.Drawing.Point(147, 448)
        Me.txt_amnt.Name = "txt_amnt"
        Me.txt_amnt.Size = New System.Drawing.Size(180, 20)
        Me.txt_amnt.TabIndex = 7
        '
        'lbl_8
        '
        Me.lbl_8.Location = New System.Drawing.Point(12, 479)
        Me.lbl_8.Name = "lbl_8"
        Me.lbl_8.Size = New System.Drawing.Size(130, 20)
        Me.lbl_8.Text = "Intrst"
        '
        'txt_intrst
        '
        Me.txt_intrst.Location = New System.Drawing.Point(147, 476)
        Me.txt_intrst.Name = "txt_intrst"
        Me.txt_intrst.Size = New System.Drawing.Size(180, 20)
        Me.txt_intrst.TabIndex = 8
        '
        'lbl_9
        '
        Me.lbl_9.Location = New System.Drawing.Point(12, 507)
        Me.lbl_9.Name = "lbl_9"
        Me.lbl_9.Size = New System.Drawing.Size(130, 20)
        Me.lbl_9.Text = "Emi"
        '
        'txt_emi
        '
        Me.txt_emi.Location = New System.Drawing.Point(147, 504)
        Me.txt_emi.Name = "txt_emi"
        Me.txt_emi.Size = New System.Drawing.Size(180, 20)
        Me.txt_emi.TabIndex = 9
        '
        'lbl_10
        '
        Me.lbl_10.Location = New System.Drawing.Point(12, 535)
        Me.lbl_10.Name = "lbl_10"
        Me.lbl_10.Size = New System.Drawing.Size(130, 20)
        Me.lbl_10.Text = "Bankid"
        '
        'txt_bankid
        '
        Me.txt_bankid.Location = New System.Drawing.Point(147, 532)
        Me.txt_bankid.Name = "txt_bankid"
        Me.txt_bankid.Size = New System.Drawing.Size(180, 20)
        Me.txt_bankid.TabIndex = 10
        '
        'lbl_11
        '
        Me.lbl_11.Location = New System.Drawing.Point(12, 563)
        Me.lbl_11.Name = "lbl_11"
        Me.lbl_11.Size = New System.Drawing.Size(130, 20)
        Me.lbl_11.Text = "Checkno"
        '
        'txt_checkno
        '
        Me.txt_checkno.Location = New System.Drawing.Point(147, 560)
        Me.txt_checkno.Name = "txt_checkno"
        Me.txt_checkno.Size = New System.Drawing.Size(180, 20)
        Me.txt_checkno.TabIndex = 11
        '
        'lbl_12
        '
        Me.lbl_12.Location = New System.Drawing.Point(12, 591)
        Me.lbl_12.Name = "lbl_12"
        Me.lbl_12.Size = New System.Drawing.Size(130, 20)
        Me.lbl_12.Text = "Finyr"
        '
        'txt_finyr
        '
        Me.txt_finyr.Location = New System.Drawing.Point(147, 588)
        Me.txt_finyr.Name = "txt_finyr"
        Me.txt_finyr.Size = New System.Drawing.Size(180, 20)
        Me.txt_finyr.TabIndex = 12
        '
        'btn_save
        '
        Me.btn_save.Location = New System.Drawing.Point(12, 616)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(90, 26)
        Me.btn_save.Text = "Save"
        Me.btn_save.TabIndex = 13
        Me.Controls.Add(Me.grid_view)
        Me.Controls.Add(Me.lbl_1)
        Me.Controls.Add(Me.txt_tid)
        Me.Controls.Add(Me.lbl_2)
        Me.Controls.Add(Me.txt_loanid)
        Me.Controls.Add(Me.lbl_3)
        Me.Controls.Add(Me.txt_entid)
        Me.Controls.Add(Me.lbl_4)
        Me.Controls.Add(Me.txt_name)
        Me.Controls.Add(Me.lbl_5)
        Me.Controls.Add(Me.txt_empcode)
        Me.Controls.Add(Me.lbl_6)
        Me.Controls.Add(Me.txt_paydt)
        Me.Controls.Add(Me.lbl_7)
        Me.Controls.Add(Me.txt_amnt)
        Me.Controls.Add(Me.lbl_8)
        Me.Controls.Add(Me.txt_intrst)
        Me.Controls.Add(Me.lbl_9)
        Me.Controls.Add(Me.txt_emi)
        Me.Controls.Add(Me.lbl_10)
        Me.Controls.Add(Me.txt_bankid)
        Me.Controls.Add(Me.lbl_11)
        Me.Controls.Add(Me.txt_checkno)
        Me.Controls.Add(Me.lbl_12)
        Me.Controls.Add(Me.txt_finyr)
        Me.Controls.Add(Me.btn_save)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(660, 698)
        Me.Name = "loan_disburse"
        Me.Text = "Loan disbursement"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents grid_view As System.Windows.Forms.DataGridView
    Friend WithEvents lbl_1 As System.Windows.Forms.Label
    Friend WithEvents txt_tid As System.Windows.Forms.TextBox
    Friend WithEvents lbl_2 As System.Windows.Forms.Label
    Friend WithEvents txt_loanid As System.Windows.Forms.TextBox
    Friend WithEvents lbl_3 As System.Windows.Forms.Label
    Friend WithEvents txt_entid As System.Windows.Forms.TextBox
    Friend WithEvents lbl_4 As System.Windows.Forms.Label
    Friend WithEvents txt_name As System.Windows.Forms.TextBox
    Friend WithEvents lbl_5 As System.Windows.Forms.Label
    Friend WithEvents txt_empcode As System.Windows.Forms.TextBox
    Friend WithEvents lbl_6 As System.Windows.Forms.Label
    Friend WithEvents txt_paydt As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_7 As System.Windows.Forms.Label
    Friend WithEvents txt_amnt As System.Windows.Forms.TextBox
    Friend WithEvents lbl_8 As System.Windows.Forms.Label
    Friend WithEvents txt_intrst As System.Windows.Forms.TextBox
    Friend WithEvents lbl_9 As System.Windows.Forms.Label
    Friend WithEvents txt_emi As System.Windows.Forms.TextBox
    Friend WithEvents lbl_10 As System.Windows.Forms.Label
    Friend WithEvents txt_bankid As System.Windows.Forms.TextBox
    Friend WithEvents lbl_11 As System.Windows.Forms.Label
    Friend WithEvents txt_checkno As System.Windows.Forms.TextBox
    Friend WithEvents lbl_12 As System.Windows.Forms.Label
    Friend WithEvents txt_finyr As System.Windows.Forms.TextBox
    Friend WithEvents btn_save As System.Windows.Forms.Button

    Private Sub loan_disburse_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The grid is filled once when the form opens, and again after each successful payment.
        FillGrid()
    End Sub

    ''' <summary>The approved loans not yet paid.</summary>
    Private Sub FillGrid()
        ' The returned table must hold the dm_id, loan_id, ent_id, ent_name, emp_code,
        ' loan_amount, loan_interest, loan_emi and acc_code columns that the cell click reads.
        grid_view.DataSource = New class_trans().GetLoanApprovalForPayment()
    End Sub

    ''' <summary>The chosen loan fills the payment fields.</summary>
    Private Sub grid_view_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_view.CellClick
        ' A click on the column header gives a RowIndex of -1, which is ignored.
        If e.RowIndex < 0 Then Exit Sub
        Dim r = grid_view.Rows(e.RowIndex)
        txt_tid.Text = r.Cells("dm_id").Value
        txt_loanid.Text = r.Cells("loan_id").Value
        txt_entid.Text = r.Cells("ent_id").Value
        txt_name.Text = r.Cells("ent_name").Value
        txt_empcode.Text = r.Cells("emp_code").Value
        txt_amnt.Text = r.Cells("loan_amount").Value
        txt_intrst.Text = r.Cells("loan_interest").Value
        txt_emi.Text = r.Cells("loan_emi").Value
        ' The financial year is worked out from the pay date at the moment of the click. Changing
        ' the date afterwards does not update it.
        txt_finyr.Text = GetFinyr(txt_paydt.Value)
        acc_code = r.Cells("acc_code").Value
    End Sub
    ''' <summary>
    ''' This holds the account of the last loan clicked. It is 0 until a row is chosen, and the save
    ''' uses it both for the debit row and when calling SaveLoanDisbursement.
    ''' </summary>
    Private acc_code As Integer

    ''' <summary>Pays the loan out in cash (Dr the loan, Cr cash) and builds its repayment schedule.</summary>
    Private Sub btn_save_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        ' Val reads blank or non-numeric text as 0, so a missing selection, amount or EMI blocks
        ' the save.
        If Val(txt_tid.Text) = 0 Or Val(txt_amnt.Text) = 0 Or Val(txt_emi.Text) = 0 Then
            MsgBox("Choose an approved loan with its amount and EMI.", MsgBoxStyle.OkOnly, title)
            Exit Sub
        End If
        Dim tr As New class_trans With {.t_type = 10, .t_date = txt_paydt.Value, .description = "Loan disbursement", .doc_type = "vr",
            .Payee = txt_name.Text, .pay_mode = 1, .entity_id = txt_entid.Text}
        ' The debit row goes to the loan's account, with the entity and loan id, as row 1.
        tr.arrayTrans.Rows.Add(acc_code, txt_entid.Text, Val(txt_loanid.Text), 1, Val(txt_amnt.Text), 1)
        ' The cash account 10001001 is credited the same amount as row 2, so both sides balance: a
        ' loan of 50000 gives a debit of 50000 and a credit of 50000.
        tr.arrayTrans.Rows.Add(10001001, 0, 0, 0, Val(txt_amnt.Text), 2)
        ' The detail row links the loan account to the cash account for this loan id and amount.
        tr.arrayTransDetails.Rows.Add(acc_code, txt_entid.Text, 10001001, 0, Val(txt_loanid.Text), Val(txt_amnt.Text), 1)
        ' The approval's dm_id and the loan account are passed alongside the built rows.
        If tr.SaveLoanDisbursement(Val(txt_tid.Text), acc_code) Then
            MsgBox("Paid.", MsgBoxStyle.OkOnly, title)
            ' Clearing the id makes the check at the top refuse a second save of the same loan
            ' until another row is clicked.
            txt_tid.Text = ""
            FillGrid()
        Else
            MsgBox("Payment failed.", MsgBoxStyle.OkOnly, title)
        End If
    End Sub

End Class
