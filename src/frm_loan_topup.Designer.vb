<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_loan_topup
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.txt_loan_code = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txt_acc_code = New System.Windows.Forms.TextBox()
        Me.txt_typeid = New System.Windows.Forms.TextBox()
        Me.btn_clear = New System.Windows.Forms.Button()
        Me.btn_delete = New System.Windows.Forms.Button()
        Me.btn_edit = New System.Windows.Forms.Button()
        Me.txt_dmid = New System.Windows.Forms.TextBox()
        Me.grid_loan = New System.Windows.Forms.DataGridView()
        Me.loan_type = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.empcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ent_name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.loan_no = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Amount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.t_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.loan_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.del = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.btn_close = New System.Windows.Forms.Button()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.dt_from = New System.Windows.Forms.DateTimePicker()
        Me.dt_to = New System.Windows.Forms.DateTimePicker()
        Me.txt_paid_amnt = New System.Windows.Forms.TextBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.dt = New System.Windows.Forms.Label()
        Me.txt_dt = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txt_int = New System.Windows.Forms.TextBox()
        Me.txt_interest = New System.Windows.Forms.TextBox()
        Me.txt_entid = New System.Windows.Forms.TextBox()
        Me.txt_inst_due = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txt_emi = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txt_intstal = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txt_cheque_no = New System.Windows.Forms.TextBox()
        Me.lbl_cheque = New System.Windows.Forms.Label()
        Me.cmb_bank = New System.Windows.Forms.ComboBox()
        Me.rd_bank = New System.Windows.Forms.RadioButton()
        Me.rd_cash = New System.Windows.Forms.RadioButton()
        Me.txt_loan_required = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txt_loanid = New System.Windows.Forms.TextBox()
        Me.txt_availb_amnt = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txt_empname = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_amnt = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txt_membno = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txt_empcode = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmb_loantype = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        CType(Me.grid_loan, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txt_loan_code
        '
        Me.txt_loan_code.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_loan_code.Location = New System.Drawing.Point(290, 268)
        Me.txt_loan_code.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_loan_code.Name = "txt_loan_code"
        Me.txt_loan_code.ReadOnly = True
        Me.txt_loan_code.Size = New System.Drawing.Size(177, 30)
        Me.txt_loan_code.TabIndex = 4
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(151, 267)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(107, 22)
        Me.Label8.TabIndex = 90
        Me.Label8.Text = "Loan Code"
        '
        'txt_acc_code
        '
        Me.txt_acc_code.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_acc_code.Location = New System.Drawing.Point(50, 647)
        Me.txt_acc_code.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_acc_code.Name = "txt_acc_code"
        Me.txt_acc_code.Size = New System.Drawing.Size(97, 35)
        Me.txt_acc_code.TabIndex = 88
        Me.txt_acc_code.Visible = False
        '
        'txt_typeid
        '
        Me.txt_typeid.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_typeid.Location = New System.Drawing.Point(316, 647)
        Me.txt_typeid.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_typeid.Name = "txt_typeid"
        Me.txt_typeid.Size = New System.Drawing.Size(97, 35)
        Me.txt_typeid.TabIndex = 87
        Me.txt_typeid.Visible = False
        '
        'btn_clear
        '
        Me.btn_clear.Enabled = False
        Me.btn_clear.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_clear.Location = New System.Drawing.Point(345, 789)
        Me.btn_clear.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btn_clear.Name = "btn_clear"
        Me.btn_clear.Size = New System.Drawing.Size(114, 52)
        Me.btn_clear.TabIndex = 14
        Me.btn_clear.Text = "Clear"
        Me.btn_clear.UseVisualStyleBackColor = True
        Me.btn_clear.Visible = False
        '
        'btn_delete
        '
        Me.btn_delete.Enabled = False
        Me.btn_delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_delete.Location = New System.Drawing.Point(215, 789)
        Me.btn_delete.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btn_delete.Name = "btn_delete"
        Me.btn_delete.Size = New System.Drawing.Size(114, 52)
        Me.btn_delete.TabIndex = 13
        Me.btn_delete.Text = "Delete"
        Me.btn_delete.UseVisualStyleBackColor = True
        Me.btn_delete.Visible = False
        '
        'btn_edit
        '
        Me.btn_edit.Enabled = False
        Me.btn_edit.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_edit.Location = New System.Drawing.Point(82, 789)
        Me.btn_edit.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btn_edit.Name = "btn_edit"
        Me.btn_edit.Size = New System.Drawing.Size(114, 52)
        Me.btn_edit.TabIndex = 12
        Me.btn_edit.Text = "Edit"
        Me.btn_edit.UseVisualStyleBackColor = True
        Me.btn_edit.Visible = False
        '
        'txt_dmid
        '
        Me.txt_dmid.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_dmid.Location = New System.Drawing.Point(439, 626)
        Me.txt_dmid.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_dmid.Name = "txt_dmid"
        Me.txt_dmid.Size = New System.Drawing.Size(97, 35)
        Me.txt_dmid.TabIndex = 84
        Me.txt_dmid.Visible = False
        '
        'grid_loan
        '
        Me.grid_loan.AllowUserToAddRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.grid_loan.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grid_loan.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_loan.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grid_loan.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_loan.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.loan_type, Me.empcode, Me.ent_name, Me.loan_no, Me.Amount, Me.t_id, Me.loan_id, Me.del})
        Me.grid_loan.Location = New System.Drawing.Point(22, 77)
        Me.grid_loan.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.grid_loan.Name = "grid_loan"
        Me.grid_loan.RowHeadersWidth = 51
        Me.grid_loan.Size = New System.Drawing.Size(874, 683)
        Me.grid_loan.TabIndex = 0
        '
        'loan_type
        '
        Me.loan_type.HeaderText = "Type"
        Me.loan_type.MinimumWidth = 6
        Me.loan_type.Name = "loan_type"
        Me.loan_type.Width = 50
        '
        'empcode
        '
        Me.empcode.HeaderText = "Emp Code"
        Me.empcode.MinimumWidth = 8
        Me.empcode.Name = "empcode"
        Me.empcode.ReadOnly = True
        Me.empcode.Width = 80
        '
        'ent_name
        '
        Me.ent_name.HeaderText = "Name"
        Me.ent_name.MinimumWidth = 6
        Me.ent_name.Name = "ent_name"
        Me.ent_name.Width = 200
        '
        'loan_no
        '
        Me.loan_no.HeaderText = "Loan No."
        Me.loan_no.MinimumWidth = 6
        Me.loan_no.Name = "loan_no"
        Me.loan_no.Width = 70
        '
        'Amount
        '
        Me.Amount.HeaderText = "amount"
        Me.Amount.MinimumWidth = 6
        Me.Amount.Name = "Amount"
        Me.Amount.Width = 80
        '
        't_id
        '
        Me.t_id.HeaderText = "t_id"
        Me.t_id.MinimumWidth = 6
        Me.t_id.Name = "t_id"
        Me.t_id.Visible = False
        Me.t_id.Width = 60
        '
        'loan_id
        '
        Me.loan_id.HeaderText = "loan_id"
        Me.loan_id.MinimumWidth = 8
        Me.loan_id.Name = "loan_id"
        Me.loan_id.ReadOnly = True
        Me.loan_id.Visible = False
        Me.loan_id.Width = 150
        '
        'del
        '
        Me.del.HeaderText = ""
        Me.del.MinimumWidth = 6
        Me.del.Name = "del"
        Me.del.Width = 40
        '
        'btn_close
        '
        Me.btn_close.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_close.Location = New System.Drawing.Point(278, 773)
        Me.btn_close.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btn_close.Name = "btn_close"
        Me.btn_close.Size = New System.Drawing.Size(136, 55)
        Me.btn_close.TabIndex = 11
        Me.btn_close.Text = "Close"
        Me.btn_close.UseVisualStyleBackColor = True
        '
        'btn_save
        '
        Me.btn_save.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_save.Location = New System.Drawing.Point(128, 773)
        Me.btn_save.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(136, 55)
        Me.btn_save.TabIndex = 10
        Me.btn_save.Text = "Save"
        Me.btn_save.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.dt_from)
        Me.Panel2.Controls.Add(Me.dt_to)
        Me.Panel2.Controls.Add(Me.grid_loan)
        Me.Panel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.Location = New System.Drawing.Point(744, 125)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(902, 859)
        Me.Panel2.TabIndex = 39
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(627, 15)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(114, 52)
        Me.Button1.TabIndex = 302
        Me.Button1.Text = "SHOW"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(271, 27)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(50, 29)
        Me.Label14.TabIndex = 301
        Me.Label14.Text = "TO"
        '
        'dt_from
        '
        Me.dt_from.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dt_from.Location = New System.Drawing.Point(22, 23)
        Me.dt_from.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.dt_from.Name = "dt_from"
        Me.dt_from.Size = New System.Drawing.Size(204, 33)
        Me.dt_from.TabIndex = 3
        '
        'dt_to
        '
        Me.dt_to.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dt_to.Location = New System.Drawing.Point(377, 23)
        Me.dt_to.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.dt_to.Name = "dt_to"
        Me.dt_to.Size = New System.Drawing.Size(204, 33)
        Me.dt_to.TabIndex = 2
        '
        'txt_paid_amnt
        '
        Me.txt_paid_amnt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_paid_amnt.Location = New System.Drawing.Point(290, 362)
        Me.txt_paid_amnt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_paid_amnt.Name = "txt_paid_amnt"
        Me.txt_paid_amnt.ReadOnly = True
        Me.txt_paid_amnt.Size = New System.Drawing.Size(177, 30)
        Me.txt_paid_amnt.TabIndex = 5
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.GhostWhite
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.Label40)
        Me.Panel5.Location = New System.Drawing.Point(33, 40)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1613, 74)
        Me.Panel5.TabIndex = 37
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.Label40.Location = New System.Drawing.Point(669, 14)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(200, 37)
        Me.Label40.TabIndex = 0
        Me.Label40.Text = "Loan Topup"
        '
        'dt
        '
        Me.dt.AutoSize = True
        Me.dt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dt.Location = New System.Drawing.Point(206, 32)
        Me.dt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.dt.Name = "dt"
        Me.dt.Size = New System.Drawing.Size(52, 22)
        Me.dt.TabIndex = 73
        Me.dt.Text = "Date"
        '
        'txt_dt
        '
        Me.txt_dt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_dt.Location = New System.Drawing.Point(290, 27)
        Me.txt_dt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_dt.Name = "txt_dt"
        Me.txt_dt.Size = New System.Drawing.Size(204, 33)
        Me.txt_dt.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(103, 361)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(155, 22)
        Me.Label4.TabIndex = 31
        Me.Label4.Text = "Balance Amount"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.txt_int)
        Me.Panel1.Controls.Add(Me.txt_interest)
        Me.Panel1.Controls.Add(Me.txt_entid)
        Me.Panel1.Controls.Add(Me.txt_inst_due)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.txt_emi)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.txt_intstal)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.txt_cheque_no)
        Me.Panel1.Controls.Add(Me.lbl_cheque)
        Me.Panel1.Controls.Add(Me.cmb_bank)
        Me.Panel1.Controls.Add(Me.rd_bank)
        Me.Panel1.Controls.Add(Me.rd_cash)
        Me.Panel1.Controls.Add(Me.txt_loan_required)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.txt_loanid)
        Me.Panel1.Controls.Add(Me.txt_availb_amnt)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.txt_empname)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.txt_amnt)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.txt_membno)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.txt_empcode)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.cmb_loantype)
        Me.Panel1.Controls.Add(Me.txt_loan_code)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.txt_acc_code)
        Me.Panel1.Controls.Add(Me.txt_typeid)
        Me.Panel1.Controls.Add(Me.btn_clear)
        Me.Panel1.Controls.Add(Me.btn_delete)
        Me.Panel1.Controls.Add(Me.btn_edit)
        Me.Panel1.Controls.Add(Me.txt_dmid)
        Me.Panel1.Controls.Add(Me.btn_close)
        Me.Panel1.Controls.Add(Me.btn_save)
        Me.Panel1.Controls.Add(Me.txt_paid_amnt)
        Me.Panel1.Controls.Add(Me.dt)
        Me.Panel1.Controls.Add(Me.txt_dt)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(33, 125)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(684, 859)
        Me.Panel1.TabIndex = 38
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(98, 413)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(153, 22)
        Me.Label13.TabIndex = 300
        Me.Label13.Text = "Interst Uptodate"
        '
        'txt_int
        '
        Me.txt_int.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_int.Location = New System.Drawing.Point(293, 413)
        Me.txt_int.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_int.Name = "txt_int"
        Me.txt_int.ReadOnly = True
        Me.txt_int.Size = New System.Drawing.Size(93, 30)
        Me.txt_int.TabIndex = 299
        '
        'txt_interest
        '
        Me.txt_interest.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_interest.Location = New System.Drawing.Point(532, 446)
        Me.txt_interest.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_interest.Name = "txt_interest"
        Me.txt_interest.Size = New System.Drawing.Size(97, 35)
        Me.txt_interest.TabIndex = 298
        Me.txt_interest.Visible = False
        '
        'txt_entid
        '
        Me.txt_entid.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_entid.Location = New System.Drawing.Point(532, 493)
        Me.txt_entid.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_entid.Name = "txt_entid"
        Me.txt_entid.Size = New System.Drawing.Size(97, 35)
        Me.txt_entid.TabIndex = 297
        Me.txt_entid.Visible = False
        '
        'txt_inst_due
        '
        Me.txt_inst_due.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_inst_due.Location = New System.Drawing.Point(290, 631)
        Me.txt_inst_due.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_inst_due.Name = "txt_inst_due"
        Me.txt_inst_due.ReadOnly = True
        Me.txt_inst_due.Size = New System.Drawing.Size(177, 30)
        Me.txt_inst_due.TabIndex = 295
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(11, 626)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(247, 22)
        Me.Label12.TabIndex = 296
        Me.Label12.Text = "Instament due but not paid"
        '
        'txt_emi
        '
        Me.txt_emi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_emi.Location = New System.Drawing.Point(290, 587)
        Me.txt_emi.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_emi.Name = "txt_emi"
        Me.txt_emi.ReadOnly = True
        Me.txt_emi.Size = New System.Drawing.Size(177, 30)
        Me.txt_emi.TabIndex = 293
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(89, 589)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(169, 22)
        Me.Label11.TabIndex = 294
        Me.Label11.Text = "Instament Amount"
        '
        'txt_intstal
        '
        Me.txt_intstal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_intstal.Location = New System.Drawing.Point(290, 547)
        Me.txt_intstal.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_intstal.Name = "txt_intstal"
        Me.txt_intstal.Size = New System.Drawing.Size(177, 30)
        Me.txt_intstal.TabIndex = 291
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(110, 548)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(148, 22)
        Me.Label10.TabIndex = 292
        Me.Label10.Text = "No. Instalments"
        '
        'txt_cheque_no
        '
        Me.txt_cheque_no.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_cheque_no.Location = New System.Drawing.Point(532, 684)
        Me.txt_cheque_no.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_cheque_no.Name = "txt_cheque_no"
        Me.txt_cheque_no.Size = New System.Drawing.Size(136, 30)
        Me.txt_cheque_no.TabIndex = 290
        Me.txt_cheque_no.Visible = False
        '
        'lbl_cheque
        '
        Me.lbl_cheque.AutoSize = True
        Me.lbl_cheque.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_cheque.Location = New System.Drawing.Point(528, 657)
        Me.lbl_cheque.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_cheque.Name = "lbl_cheque"
        Me.lbl_cheque.Size = New System.Drawing.Size(116, 22)
        Me.lbl_cheque.TabIndex = 289
        Me.lbl_cheque.Text = "Cheque No."
        Me.lbl_cheque.Visible = False
        '
        'cmb_bank
        '
        Me.cmb_bank.FormattingEnabled = True
        Me.cmb_bank.Location = New System.Drawing.Point(192, 684)
        Me.cmb_bank.Name = "cmb_bank"
        Me.cmb_bank.Size = New System.Drawing.Size(324, 33)
        Me.cmb_bank.TabIndex = 288
        Me.cmb_bank.Visible = False
        '
        'rd_bank
        '
        Me.rd_bank.AutoSize = True
        Me.rd_bank.Location = New System.Drawing.Point(102, 684)
        Me.rd_bank.Name = "rd_bank"
        Me.rd_bank.Size = New System.Drawing.Size(82, 29)
        Me.rd_bank.TabIndex = 287
        Me.rd_bank.TabStop = True
        Me.rd_bank.Text = "Bank"
        Me.rd_bank.UseVisualStyleBackColor = True
        '
        'rd_cash
        '
        Me.rd_cash.AutoSize = True
        Me.rd_cash.Location = New System.Drawing.Point(21, 684)
        Me.rd_cash.Name = "rd_cash"
        Me.rd_cash.Size = New System.Drawing.Size(84, 29)
        Me.rd_cash.TabIndex = 286
        Me.rd_cash.TabStop = True
        Me.rd_cash.Text = "Cash"
        Me.rd_cash.UseVisualStyleBackColor = True
        '
        'txt_loan_required
        '
        Me.txt_loan_required.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_loan_required.Location = New System.Drawing.Point(290, 507)
        Me.txt_loan_required.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_loan_required.Name = "txt_loan_required"
        Me.txt_loan_required.Size = New System.Drawing.Size(177, 30)
        Me.txt_loan_required.TabIndex = 284
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(117, 506)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(141, 22)
        Me.Label6.TabIndex = 285
        Me.Label6.Text = "Loan Required"
        '
        'txt_loanid
        '
        Me.txt_loanid.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_loanid.Location = New System.Drawing.Point(532, 539)
        Me.txt_loanid.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_loanid.Name = "txt_loanid"
        Me.txt_loanid.Size = New System.Drawing.Size(97, 35)
        Me.txt_loanid.TabIndex = 283
        Me.txt_loanid.Visible = False
        '
        'txt_availb_amnt
        '
        Me.txt_availb_amnt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_availb_amnt.Location = New System.Drawing.Point(290, 460)
        Me.txt_availb_amnt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_availb_amnt.Name = "txt_availb_amnt"
        Me.txt_availb_amnt.ReadOnly = True
        Me.txt_availb_amnt.Size = New System.Drawing.Size(177, 30)
        Me.txt_availb_amnt.TabIndex = 281
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(116, 459)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(142, 22)
        Me.Label5.TabIndex = 282
        Me.Label5.Text = "Loan Available"
        '
        'txt_empname
        '
        Me.txt_empname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_empname.Location = New System.Drawing.Point(290, 221)
        Me.txt_empname.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_empname.Name = "txt_empname"
        Me.txt_empname.Size = New System.Drawing.Size(339, 30)
        Me.txt_empname.TabIndex = 279
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(197, 220)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 22)
        Me.Label1.TabIndex = 280
        Me.Label1.Text = "Name"
        '
        'txt_amnt
        '
        Me.txt_amnt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_amnt.Location = New System.Drawing.Point(290, 315)
        Me.txt_amnt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_amnt.Name = "txt_amnt"
        Me.txt_amnt.ReadOnly = True
        Me.txt_amnt.Size = New System.Drawing.Size(177, 30)
        Me.txt_amnt.TabIndex = 277
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(131, 314)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(127, 22)
        Me.Label9.TabIndex = 278
        Me.Label9.Text = "Loan Amount"
        '
        'txt_membno
        '
        Me.txt_membno.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_membno.Location = New System.Drawing.Point(290, 174)
        Me.txt_membno.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_membno.Name = "txt_membno"
        Me.txt_membno.Size = New System.Drawing.Size(177, 30)
        Me.txt_membno.TabIndex = 275
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(141, 173)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(117, 22)
        Me.Label7.TabIndex = 276
        Me.Label7.Text = "Member No."
        '
        'txt_empcode
        '
        Me.txt_empcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_empcode.Location = New System.Drawing.Point(290, 127)
        Me.txt_empcode.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_empcode.Name = "txt_empcode"
        Me.txt_empcode.Size = New System.Drawing.Size(177, 30)
        Me.txt_empcode.TabIndex = 273
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(108, 126)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(150, 22)
        Me.Label3.TabIndex = 274
        Me.Label3.Text = "Employee Code"
        '
        'cmb_loantype
        '
        Me.cmb_loantype.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_loantype.FormattingEnabled = True
        Me.cmb_loantype.Location = New System.Drawing.Point(290, 77)
        Me.cmb_loantype.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.cmb_loantype.Name = "cmb_loantype"
        Me.cmb_loantype.Size = New System.Drawing.Size(339, 33)
        Me.cmb_loantype.TabIndex = 272
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(153, 79)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(105, 22)
        Me.Label2.TabIndex = 27
        Me.Label2.Text = "Loan Type"
        '
        'frm_loan_topup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1699, 1048)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frm_loan_topup"
        Me.Text = " "
        CType(Me.grid_loan, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txt_loan_code As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents txt_acc_code As TextBox
    Friend WithEvents txt_typeid As TextBox
    Friend WithEvents btn_clear As Button
    Friend WithEvents btn_delete As Button
    Friend WithEvents btn_edit As Button
    Friend WithEvents txt_dmid As TextBox
    Friend WithEvents grid_loan As DataGridView
    Friend WithEvents btn_close As Button
    Friend WithEvents btn_save As Button
    Friend WithEvents Panel2 As Panel
    Friend WithEvents txt_paid_amnt As TextBox
    Friend WithEvents Panel5 As Panel
    Friend WithEvents Label40 As Label
    Friend WithEvents dt As Label
    Friend WithEvents txt_dt As DateTimePicker
    Friend WithEvents Label4 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label2 As Label
    Friend WithEvents cmb_loantype As ComboBox
    Friend WithEvents txt_empcode As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txt_membno As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents txt_amnt As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents txt_empname As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents txt_availb_amnt As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents txt_loanid As TextBox
    Friend WithEvents txt_loan_required As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents rd_bank As RadioButton
    Friend WithEvents rd_cash As RadioButton
    Friend WithEvents cmb_bank As ComboBox
    Friend WithEvents lbl_cheque As Label
    Friend WithEvents txt_cheque_no As TextBox
    Friend WithEvents txt_emi As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents txt_intstal As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents txt_inst_due As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents txt_entid As TextBox
    Friend WithEvents txt_interest As TextBox
    Friend WithEvents txt_int As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents Label14 As Label
    Friend WithEvents dt_from As DateTimePicker
    Friend WithEvents dt_to As DateTimePicker
    Friend WithEvents loan_type As DataGridViewTextBoxColumn
    Friend WithEvents empcode As DataGridViewTextBoxColumn
    Friend WithEvents ent_name As DataGridViewTextBoxColumn
    Friend WithEvents loan_no As DataGridViewTextBoxColumn
    Friend WithEvents Amount As DataGridViewTextBoxColumn
    Friend WithEvents t_id As DataGridViewTextBoxColumn
    Friend WithEvents loan_id As DataGridViewTextBoxColumn
    Friend WithEvents del As DataGridViewButtonColumn
End Class
