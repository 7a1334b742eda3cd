<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_loansettup
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.dt = New System.Windows.Forms.Label()
        Me.txt_dt = New System.Windows.Forms.DateTimePicker()
        Me.txt_loan_type = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txt_loan_code = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txt_acc_code = New System.Windows.Forms.TextBox()
        Me.txt_typeid = New System.Windows.Forms.TextBox()
        Me.txt_share_ratio = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btn_clear = New System.Windows.Forms.Button()
        Me.btn_delete = New System.Windows.Forms.Button()
        Me.btn_edit = New System.Windows.Forms.Button()
        Me.txt_dmid = New System.Windows.Forms.TextBox()
        Me.btn_close = New System.Windows.Forms.Button()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.txt_emi_due_dt = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_rate_intrst = New System.Windows.Forms.TextBox()
        Me.txt_max_installment = New System.Windows.Forms.TextBox()
        Me.rad_both = New System.Windows.Forms.RadioButton()
        Me.rad_cash = New System.Windows.Forms.RadioButton()
        Me.rad_salary = New System.Windows.Forms.RadioButton()
        Me.txt_penalty_intrst = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.datagrid_loan = New System.Windows.Forms.DataGridView()
        Me.grid_loan_type = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grid_rec_mode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grid_max_repay = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grid_rate_intrst = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grid_dmid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btn_slct = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Panel5.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.datagrid_loan, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.GhostWhite
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.Label40)
        Me.Panel5.Location = New System.Drawing.Point(30, 12)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(988, 49)
        Me.Panel5.TabIndex = 34
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.Label40.Location = New System.Drawing.Point(438, 9)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(132, 25)
        Me.Label40.TabIndex = 0
        Me.Label40.Text = "Loan Setup"
        '
        'dt
        '
        Me.dt.AutoSize = True
        Me.dt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dt.Location = New System.Drawing.Point(18, 14)
        Me.dt.Name = "dt"
        Me.dt.Size = New System.Drawing.Size(37, 15)
        Me.dt.TabIndex = 73
        Me.dt.Text = "Date"
        '
        'txt_dt
        '
        Me.txt_dt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_dt.Location = New System.Drawing.Point(196, 11)
        Me.txt_dt.Name = "txt_dt"
        Me.txt_dt.Size = New System.Drawing.Size(163, 24)
        Me.txt_dt.TabIndex = 1
        '
        'txt_loan_type
        '
        Me.txt_loan_type.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_loan_type.Location = New System.Drawing.Point(169, 52)
        Me.txt_loan_type.Name = "txt_loan_type"
        Me.txt_loan_type.Size = New System.Drawing.Size(189, 22)
        Me.txt_loan_type.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(18, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, 15)
        Me.Label2.TabIndex = 27
        Me.Label2.Text = "Loan Type"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.txt_loan_code)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.txt_acc_code)
        Me.Panel1.Controls.Add(Me.txt_typeid)
        Me.Panel1.Controls.Add(Me.txt_share_ratio)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.btn_clear)
        Me.Panel1.Controls.Add(Me.btn_delete)
        Me.Panel1.Controls.Add(Me.btn_edit)
        Me.Panel1.Controls.Add(Me.txt_dmid)
        Me.Panel1.Controls.Add(Me.btn_close)
        Me.Panel1.Controls.Add(Me.btn_save)
        Me.Panel1.Controls.Add(Me.txt_emi_due_dt)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.txt_rate_intrst)
        Me.Panel1.Controls.Add(Me.txt_max_installment)
        Me.Panel1.Controls.Add(Me.rad_both)
        Me.Panel1.Controls.Add(Me.rad_cash)
        Me.Panel1.Controls.Add(Me.rad_salary)
        Me.Panel1.Controls.Add(Me.dt)
        Me.Panel1.Controls.Add(Me.txt_dt)
        Me.Panel1.Controls.Add(Me.txt_penalty_intrst)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.txt_loan_type)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(30, 76)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(400, 451)
        Me.Panel1.TabIndex = 35
        '
        'txt_loan_code
        '
        Me.txt_loan_code.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_loan_code.Location = New System.Drawing.Point(261, 129)
        Me.txt_loan_code.Name = "txt_loan_code"
        Me.txt_loan_code.Size = New System.Drawing.Size(98, 22)
        Me.txt_loan_code.TabIndex = 4
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(18, 129)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(76, 15)
        Me.Label8.TabIndex = 90
        Me.Label8.Text = "Loan Code"
        '
        'txt_acc_code
        '
        Me.txt_acc_code.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_acc_code.Location = New System.Drawing.Point(21, 418)
        Me.txt_acc_code.Name = "txt_acc_code"
        Me.txt_acc_code.Size = New System.Drawing.Size(66, 26)
        Me.txt_acc_code.TabIndex = 88
        Me.txt_acc_code.Visible = False
        '
        'txt_typeid
        '
        Me.txt_typeid.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_typeid.Location = New System.Drawing.Point(292, 424)
        Me.txt_typeid.Name = "txt_typeid"
        Me.txt_typeid.Size = New System.Drawing.Size(66, 26)
        Me.txt_typeid.TabIndex = 87
        Me.txt_typeid.Visible = False
        '
        'txt_share_ratio
        '
        Me.txt_share_ratio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_share_ratio.Location = New System.Drawing.Point(261, 330)
        Me.txt_share_ratio.Name = "txt_share_ratio"
        Me.txt_share_ratio.Size = New System.Drawing.Size(98, 22)
        Me.txt_share_ratio.TabIndex = 9
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(18, 330)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(185, 30)
        Me.Label7.TabIndex = 86
        Me.Label7.Text = "Maximum loan is how many" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " times of the share :"
        '
        'btn_clear
        '
        Me.btn_clear.Enabled = False
        Me.btn_clear.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_clear.Location = New System.Drawing.Point(241, 378)
        Me.btn_clear.Name = "btn_clear"
        Me.btn_clear.Size = New System.Drawing.Size(76, 34)
        Me.btn_clear.TabIndex = 14
        Me.btn_clear.Text = "Clear"
        Me.btn_clear.UseVisualStyleBackColor = True
        Me.btn_clear.Visible = False
        '
        'btn_delete
        '
        Me.btn_delete.Enabled = False
        Me.btn_delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_delete.Location = New System.Drawing.Point(154, 378)
        Me.btn_delete.Name = "btn_delete"
        Me.btn_delete.Size = New System.Drawing.Size(76, 34)
        Me.btn_delete.TabIndex = 13
        Me.btn_delete.Text = "Delete"
        Me.btn_delete.UseVisualStyleBackColor = True
        Me.btn_delete.Visible = False
        '
        'btn_edit
        '
        Me.btn_edit.Enabled = False
        Me.btn_edit.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_edit.Location = New System.Drawing.Point(65, 378)
        Me.btn_edit.Name = "btn_edit"
        Me.btn_edit.Size = New System.Drawing.Size(76, 34)
        Me.btn_edit.TabIndex = 12
        Me.btn_edit.Text = "Edit"
        Me.btn_edit.UseVisualStyleBackColor = True
        Me.btn_edit.Visible = False
        '
        'txt_dmid
        '
        Me.txt_dmid.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_dmid.Location = New System.Drawing.Point(329, 367)
        Me.txt_dmid.Name = "txt_dmid"
        Me.txt_dmid.Size = New System.Drawing.Size(66, 26)
        Me.txt_dmid.TabIndex = 84
        Me.txt_dmid.Visible = False
        '
        'btn_close
        '
        Me.btn_close.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_close.Location = New System.Drawing.Point(196, 367)
        Me.btn_close.Name = "btn_close"
        Me.btn_close.Size = New System.Drawing.Size(91, 36)
        Me.btn_close.TabIndex = 11
        Me.btn_close.Text = "Close"
        Me.btn_close.UseVisualStyleBackColor = True
        '
        'btn_save
        '
        Me.btn_save.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_save.Location = New System.Drawing.Point(96, 367)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(91, 36)
        Me.btn_save.TabIndex = 10
        Me.btn_save.Text = "Save"
        Me.btn_save.UseVisualStyleBackColor = True
        '
        'txt_emi_due_dt
        '
        Me.txt_emi_due_dt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_emi_due_dt.Location = New System.Drawing.Point(261, 297)
        Me.txt_emi_due_dt.Name = "txt_emi_due_dt"
        Me.txt_emi_due_dt.Size = New System.Drawing.Size(98, 22)
        Me.txt_emi_due_dt.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(18, 297)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(116, 15)
        Me.Label5.TabIndex = 80
        Me.Label5.Text = "Last date for EMI"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(18, 219)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(178, 15)
        Me.Label1.TabIndex = 79
        Me.Label1.Text = "Rate of interest per annum"
        '
        'txt_rate_intrst
        '
        Me.txt_rate_intrst.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_rate_intrst.Location = New System.Drawing.Point(261, 219)
        Me.txt_rate_intrst.Name = "txt_rate_intrst"
        Me.txt_rate_intrst.Size = New System.Drawing.Size(98, 22)
        Me.txt_rate_intrst.TabIndex = 6
        '
        'txt_max_installment
        '
        Me.txt_max_installment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_max_installment.Location = New System.Drawing.Point(261, 171)
        Me.txt_max_installment.Name = "txt_max_installment"
        Me.txt_max_installment.Size = New System.Drawing.Size(98, 22)
        Me.txt_max_installment.TabIndex = 5
        '
        'rad_both
        '
        Me.rad_both.AutoSize = True
        Me.rad_both.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_both.Location = New System.Drawing.Point(308, 91)
        Me.rad_both.Name = "rad_both"
        Me.rad_both.Size = New System.Drawing.Size(52, 20)
        Me.rad_both.TabIndex = 5
        Me.rad_both.TabStop = True
        Me.rad_both.Text = "Both"
        Me.rad_both.UseVisualStyleBackColor = True
        '
        'rad_cash
        '
        Me.rad_cash.AutoSize = True
        Me.rad_cash.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_cash.Location = New System.Drawing.Point(246, 91)
        Me.rad_cash.Name = "rad_cash"
        Me.rad_cash.Size = New System.Drawing.Size(56, 20)
        Me.rad_cash.TabIndex = 4
        Me.rad_cash.TabStop = True
        Me.rad_cash.Text = "Cash"
        Me.rad_cash.UseVisualStyleBackColor = True
        '
        'rad_salary
        '
        Me.rad_salary.AutoSize = True
        Me.rad_salary.Checked = True
        Me.rad_salary.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_salary.Location = New System.Drawing.Point(176, 91)
        Me.rad_salary.Name = "rad_salary"
        Me.rad_salary.Size = New System.Drawing.Size(64, 20)
        Me.rad_salary.TabIndex = 3
        Me.rad_salary.TabStop = True
        Me.rad_salary.Text = "Salary"
        Me.rad_salary.UseVisualStyleBackColor = True
        '
        'txt_penalty_intrst
        '
        Me.txt_penalty_intrst.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_penalty_intrst.Location = New System.Drawing.Point(261, 258)
        Me.txt_penalty_intrst.Name = "txt_penalty_intrst"
        Me.txt_penalty_intrst.Size = New System.Drawing.Size(98, 22)
        Me.txt_penalty_intrst.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(18, 258)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(140, 15)
        Me.Label6.TabIndex = 71
        Me.Label6.Text = "Penalty Interest Rate"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(18, 171)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(191, 30)
        Me.Label4.TabIndex = 31
        Me.Label4.Text = "Maximum No. of installment " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for repayment :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(18, 94)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(105, 15)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = "Recovery Mode"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.datagrid_loan)
        Me.Panel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.Location = New System.Drawing.Point(448, 76)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(570, 451)
        Me.Panel2.TabIndex = 36
        '
        'datagrid_loan
        '
        Me.datagrid_loan.AllowUserToAddRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.datagrid_loan.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.datagrid_loan.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.datagrid_loan.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.datagrid_loan.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.datagrid_loan.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.grid_loan_type, Me.grid_rec_mode, Me.grid_max_repay, Me.grid_rate_intrst, Me.grid_dmid, Me.btn_slct})
        Me.datagrid_loan.Location = New System.Drawing.Point(25, 14)
        Me.datagrid_loan.Name = "datagrid_loan"
        Me.datagrid_loan.RowHeadersWidth = 51
        Me.datagrid_loan.Size = New System.Drawing.Size(519, 412)
        Me.datagrid_loan.TabIndex = 0
        '
        'grid_loan_type
        '
        Me.grid_loan_type.HeaderText = "Loan Type"
        Me.grid_loan_type.MinimumWidth = 6
        Me.grid_loan_type.Name = "grid_loan_type"
        Me.grid_loan_type.Width = 160
        '
        'grid_rec_mode
        '
        Me.grid_rec_mode.HeaderText = "Recover mode"
        Me.grid_rec_mode.MinimumWidth = 6
        Me.grid_rec_mode.Name = "grid_rec_mode"
        Me.grid_rec_mode.Width = 70
        '
        'grid_max_repay
        '
        Me.grid_max_repay.HeaderText = "Repayment max."
        Me.grid_max_repay.MinimumWidth = 6
        Me.grid_max_repay.Name = "grid_max_repay"
        Me.grid_max_repay.Width = 70
        '
        'grid_rate_intrst
        '
        Me.grid_rate_intrst.HeaderText = "Rate of interest"
        Me.grid_rate_intrst.MinimumWidth = 6
        Me.grid_rate_intrst.Name = "grid_rate_intrst"
        Me.grid_rate_intrst.Width = 80
        '
        'grid_dmid
        '
        Me.grid_dmid.HeaderText = "Column1"
        Me.grid_dmid.MinimumWidth = 6
        Me.grid_dmid.Name = "grid_dmid"
        Me.grid_dmid.Visible = False
        Me.grid_dmid.Width = 60
        '
        'btn_slct
        '
        Me.btn_slct.HeaderText = ""
        Me.btn_slct.MinimumWidth = 6
        Me.btn_slct.Name = "btn_slct"
        Me.btn_slct.Width = 70
        '
        'frm_loansettup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(1078, 566)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_loansettup"
        Me.Text = "frm_loansettup"
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.datagrid_loan, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel5 As Panel
    Friend WithEvents Label40 As Label
    Friend WithEvents dt As Label
    Friend WithEvents txt_dt As DateTimePicker
    Friend WithEvents txt_loan_type As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents txt_penalty_intrst As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents rad_both As RadioButton
    Friend WithEvents rad_cash As RadioButton
    Friend WithEvents rad_salary As RadioButton
    Friend WithEvents txt_rate_intrst As TextBox
    Friend WithEvents txt_max_installment As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents txt_emi_due_dt As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents btn_save As Button
    Friend WithEvents btn_close As Button
    Friend WithEvents Panel2 As Panel
    Friend WithEvents datagrid_loan As DataGridView
    Friend WithEvents btn_clear As Button
    Friend WithEvents btn_delete As Button
    Friend WithEvents btn_edit As Button
    Friend WithEvents txt_dmid As TextBox
    Friend WithEvents grid_loan_type As DataGridViewTextBoxColumn
    Friend WithEvents grid_rec_mode As DataGridViewTextBoxColumn
    Friend WithEvents grid_max_repay As DataGridViewTextBoxColumn
    Friend WithEvents grid_rate_intrst As DataGridViewTextBoxColumn
    Friend WithEvents grid_dmid As DataGridViewTextBoxColumn
    Friend WithEvents btn_slct As DataGridViewButtonColumn
    Friend WithEvents txt_share_ratio As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents txt_typeid As TextBox
    Friend WithEvents txt_acc_code As TextBox
    Friend WithEvents txt_loan_code As TextBox
    Friend WithEvents Label8 As Label
End Class
