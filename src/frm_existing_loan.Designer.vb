<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_existing_loan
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
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txt_insurance = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txt_mem_no = New System.Windows.Forms.TextBox()
        Me.btn_close = New System.Windows.Forms.Button()
        Me.btn_clear = New System.Windows.Forms.Button()
        Me.txt_dmid = New System.Windows.Forms.TextBox()
        Me.btn_edit = New System.Windows.Forms.Button()
        Me.txt_tid = New System.Windows.Forms.TextBox()
        Me.btn_delete = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txt_loan_no = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txt_period = New System.Windows.Forms.TextBox()
        Me.txt_acc_code = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.cmb_loantype = New System.Windows.Forms.ComboBox()
        Me.txt_entid = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txt_guar_no2 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txt_guarno_1 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txt_guartr2 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txt_guar1 = New System.Windows.Forms.TextBox()
        Me.grid_view = New System.Windows.Forms.DataGridView()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.dt = New System.Windows.Forms.Label()
        Me.txt_dt = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txt_emi = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt_balance = New System.Windows.Forms.TextBox()
        Me.txt_intrst_rt = New System.Windows.Forms.TextBox()
        Me.txt_loan_amnt = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_borrowr = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_empcode = New System.Windows.Forms.TextBox()
        Me.emp_code = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.memb_no = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dmid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.borrower = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ln_amnt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.balance = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.interest = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.emi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btn_select = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Panel5.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.grid_view, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.Label40.Location = New System.Drawing.Point(597, 17)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(336, 37)
        Me.Label40.TabIndex = 0
        Me.Label40.Text = "Existing Loan Details"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.GhostWhite
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.Label40)
        Me.Panel5.Location = New System.Drawing.Point(18, 14)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1579, 74)
        Me.Panel5.TabIndex = 36
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.txt_insurance)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.txt_mem_no)
        Me.Panel2.Controls.Add(Me.btn_close)
        Me.Panel2.Controls.Add(Me.btn_clear)
        Me.Panel2.Controls.Add(Me.txt_dmid)
        Me.Panel2.Controls.Add(Me.btn_edit)
        Me.Panel2.Controls.Add(Me.txt_tid)
        Me.Panel2.Controls.Add(Me.btn_delete)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.txt_loan_no)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.txt_period)
        Me.Panel2.Controls.Add(Me.txt_acc_code)
        Me.Panel2.Controls.Add(Me.Label26)
        Me.Panel2.Controls.Add(Me.cmb_loantype)
        Me.Panel2.Controls.Add(Me.txt_entid)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.txt_guar_no2)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.txt_guarno_1)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.txt_guartr2)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.txt_guar1)
        Me.Panel2.Controls.Add(Me.grid_view)
        Me.Panel2.Controls.Add(Me.btn_save)
        Me.Panel2.Controls.Add(Me.dt)
        Me.Panel2.Controls.Add(Me.txt_dt)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.txt_emi)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.txt_balance)
        Me.Panel2.Controls.Add(Me.txt_intrst_rt)
        Me.Panel2.Controls.Add(Me.txt_loan_amnt)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.txt_borrowr)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.txt_empcode)
        Me.Panel2.Location = New System.Drawing.Point(18, 98)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1579, 817)
        Me.Panel2.TabIndex = 37
        '
        'txt_insurance
        '
        Me.txt_insurance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_insurance.Location = New System.Drawing.Point(1456, 108)
        Me.txt_insurance.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_insurance.Name = "txt_insurance"
        Me.txt_insurance.Size = New System.Drawing.Size(92, 30)
        Me.txt_insurance.TabIndex = 9
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(1452, 81)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(97, 22)
        Me.Label14.TabIndex = 193
        Me.Label14.Text = "Insurance"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(7, 69)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(88, 22)
        Me.Label13.TabIndex = 192
        Me.Label13.Text = "Mem No."
        '
        'txt_mem_no
        '
        Me.txt_mem_no.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_mem_no.Location = New System.Drawing.Point(11, 106)
        Me.txt_mem_no.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_mem_no.Name = "txt_mem_no"
        Me.txt_mem_no.Size = New System.Drawing.Size(122, 30)
        Me.txt_mem_no.TabIndex = 191
        '
        'btn_close
        '
        Me.btn_close.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_close.Location = New System.Drawing.Point(1434, 174)
        Me.btn_close.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btn_close.Name = "btn_close"
        Me.btn_close.Size = New System.Drawing.Size(124, 43)
        Me.btn_close.TabIndex = 190
        Me.btn_close.Text = "Close"
        Me.btn_close.UseVisualStyleBackColor = True
        '
        'btn_clear
        '
        Me.btn_clear.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_clear.Location = New System.Drawing.Point(1456, 175)
        Me.btn_clear.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btn_clear.Name = "btn_clear"
        Me.btn_clear.Size = New System.Drawing.Size(106, 42)
        Me.btn_clear.TabIndex = 187
        Me.btn_clear.Text = "Clear"
        Me.btn_clear.UseVisualStyleBackColor = True
        Me.btn_clear.Visible = False
        '
        'txt_dmid
        '
        Me.txt_dmid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_dmid.Location = New System.Drawing.Point(1066, 22)
        Me.txt_dmid.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_dmid.Name = "txt_dmid"
        Me.txt_dmid.Size = New System.Drawing.Size(150, 30)
        Me.txt_dmid.TabIndex = 186
        Me.txt_dmid.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_dmid.Visible = False
        '
        'btn_edit
        '
        Me.btn_edit.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_edit.Location = New System.Drawing.Point(1220, 174)
        Me.btn_edit.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btn_edit.Name = "btn_edit"
        Me.btn_edit.Size = New System.Drawing.Size(110, 43)
        Me.btn_edit.TabIndex = 189
        Me.btn_edit.Text = "Edit"
        Me.btn_edit.UseVisualStyleBackColor = True
        Me.btn_edit.Visible = False
        '
        'txt_tid
        '
        Me.txt_tid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_tid.Location = New System.Drawing.Point(900, 22)
        Me.txt_tid.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_tid.Name = "txt_tid"
        Me.txt_tid.Size = New System.Drawing.Size(150, 30)
        Me.txt_tid.TabIndex = 185
        Me.txt_tid.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_tid.Visible = False
        '
        'btn_delete
        '
        Me.btn_delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_delete.Location = New System.Drawing.Point(1338, 173)
        Me.btn_delete.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btn_delete.Name = "btn_delete"
        Me.btn_delete.Size = New System.Drawing.Size(110, 43)
        Me.btn_delete.TabIndex = 188
        Me.btn_delete.Text = "Delete"
        Me.btn_delete.UseVisualStyleBackColor = True
        Me.btn_delete.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(624, 80)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(85, 22)
        Me.Label12.TabIndex = 184
        Me.Label12.Text = "Loan No"
        '
        'txt_loan_no
        '
        Me.txt_loan_no.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_loan_no.Location = New System.Drawing.Point(620, 108)
        Me.txt_loan_no.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_loan_no.Name = "txt_loan_no"
        Me.txt_loan_no.Size = New System.Drawing.Size(110, 30)
        Me.txt_loan_no.TabIndex = 3
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(1297, 78)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(118, 22)
        Me.Label11.TabIndex = 182
        Me.Label11.Text = "Loan Period"
        '
        'txt_period
        '
        Me.txt_period.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_period.Location = New System.Drawing.Point(1307, 106)
        Me.txt_period.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_period.Name = "txt_period"
        Me.txt_period.Size = New System.Drawing.Size(110, 30)
        Me.txt_period.TabIndex = 8
        '
        'txt_acc_code
        '
        Me.txt_acc_code.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_acc_code.Location = New System.Drawing.Point(550, 22)
        Me.txt_acc_code.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_acc_code.Name = "txt_acc_code"
        Me.txt_acc_code.Size = New System.Drawing.Size(150, 30)
        Me.txt_acc_code.TabIndex = 180
        Me.txt_acc_code.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_acc_code.Visible = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(22, 22)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(105, 22)
        Me.Label26.TabIndex = 179
        Me.Label26.Text = "Loan Type"
        '
        'cmb_loantype
        '
        Me.cmb_loantype.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_loantype.FormattingEnabled = True
        Me.cmb_loantype.Location = New System.Drawing.Point(140, 17)
        Me.cmb_loantype.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmb_loantype.Name = "cmb_loantype"
        Me.cmb_loantype.Size = New System.Drawing.Size(352, 33)
        Me.cmb_loantype.TabIndex = 178
        '
        'txt_entid
        '
        Me.txt_entid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_entid.Location = New System.Drawing.Point(740, 22)
        Me.txt_entid.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_entid.Name = "txt_entid"
        Me.txt_entid.Size = New System.Drawing.Size(150, 30)
        Me.txt_entid.TabIndex = 177
        Me.txt_entid.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_entid.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(620, 154)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(137, 22)
        Me.Label10.TabIndex = 176
        Me.Label10.Text = "Guarantor No."
        '
        'txt_guar_no2
        '
        Me.txt_guar_no2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_guar_no2.Location = New System.Drawing.Point(620, 182)
        Me.txt_guar_no2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_guar_no2.Name = "txt_guar_no2"
        Me.txt_guar_no2.Size = New System.Drawing.Size(154, 30)
        Me.txt_guar_no2.TabIndex = 13
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(239, 153)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(137, 22)
        Me.Label9.TabIndex = 174
        Me.Label9.Text = "Guarantor No."
        '
        'txt_guarno_1
        '
        Me.txt_guarno_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_guarno_1.Location = New System.Drawing.Point(239, 181)
        Me.txt_guarno_1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_guarno_1.Name = "txt_guarno_1"
        Me.txt_guarno_1.Size = New System.Drawing.Size(154, 30)
        Me.txt_guarno_1.TabIndex = 11
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(780, 153)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(117, 22)
        Me.Label8.TabIndex = 172
        Me.Label8.Text = "Guarantor 2"
        '
        'txt_guartr2
        '
        Me.txt_guartr2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_guartr2.Location = New System.Drawing.Point(782, 181)
        Me.txt_guartr2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_guartr2.Name = "txt_guartr2"
        Me.txt_guartr2.Size = New System.Drawing.Size(211, 30)
        Me.txt_guartr2.TabIndex = 14
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(411, 152)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(117, 22)
        Me.Label7.TabIndex = 170
        Me.Label7.Text = "Guarantor 1"
        '
        'txt_guar1
        '
        Me.txt_guar1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_guar1.Location = New System.Drawing.Point(401, 180)
        Me.txt_guar1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_guar1.Name = "txt_guar1"
        Me.txt_guar1.Size = New System.Drawing.Size(211, 30)
        Me.txt_guar1.TabIndex = 12
        '
        'grid_view
        '
        Me.grid_view.AllowUserToAddRows = False
        Me.grid_view.AllowUserToResizeColumns = False
        Me.grid_view.AllowUserToResizeRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_view.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.grid_view.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.grid_view.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_view.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grid_view.ColumnHeadersHeight = 37
        Me.grid_view.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.emp_code, Me.memb_no, Me.dmid, Me.tid, Me.borrower, Me.ln_amnt, Me.balance, Me.interest, Me.emi, Me.btn_select})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.ActiveCaptionText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_view.DefaultCellStyle = DataGridViewCellStyle3
        Me.grid_view.EnableHeadersVisualStyles = False
        Me.grid_view.Location = New System.Drawing.Point(21, 271)
        Me.grid_view.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.grid_view.Name = "grid_view"
        Me.grid_view.ReadOnly = True
        Me.grid_view.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_view.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.grid_view.RowHeadersWidth = 51
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        Me.grid_view.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.grid_view.Size = New System.Drawing.Size(1552, 454)
        Me.grid_view.TabIndex = 168
        '
        'btn_save
        '
        Me.btn_save.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_save.Location = New System.Drawing.Point(1300, 174)
        Me.btn_save.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(124, 43)
        Me.btn_save.TabIndex = 14
        Me.btn_save.Text = "Save"
        Me.btn_save.UseVisualStyleBackColor = True
        '
        'dt
        '
        Me.dt.AutoSize = True
        Me.dt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dt.Location = New System.Drawing.Point(20, 151)
        Me.dt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.dt.Name = "dt"
        Me.dt.Size = New System.Drawing.Size(137, 22)
        Me.dt.TabIndex = 166
        Me.dt.Text = "Balance as on"
        '
        'txt_dt
        '
        Me.txt_dt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_dt.Location = New System.Drawing.Point(20, 180)
        Me.txt_dt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_dt.Name = "txt_dt"
        Me.txt_dt.Size = New System.Drawing.Size(211, 30)
        Me.txt_dt.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(1114, 80)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(43, 22)
        Me.Label6.TabIndex = 162
        Me.Label6.Text = "EMI"
        '
        'txt_emi
        '
        Me.txt_emi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_emi.Location = New System.Drawing.Point(1118, 108)
        Me.txt_emi.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_emi.Name = "txt_emi"
        Me.txt_emi.Size = New System.Drawing.Size(169, 30)
        Me.txt_emi.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(1030, 80)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, 22)
        Me.Label5.TabIndex = 160
        Me.Label5.Text = "Interest"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(883, 80)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(82, 22)
        Me.Label4.TabIndex = 159
        Me.Label4.Text = "Balance"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(743, 80)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(127, 22)
        Me.Label3.TabIndex = 158
        Me.Label3.Text = "Loan Amount"
        '
        'txt_balance
        '
        Me.txt_balance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_balance.Location = New System.Drawing.Point(887, 108)
        Me.txt_balance.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_balance.Name = "txt_balance"
        Me.txt_balance.Size = New System.Drawing.Size(133, 30)
        Me.txt_balance.TabIndex = 5
        '
        'txt_intrst_rt
        '
        Me.txt_intrst_rt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_intrst_rt.Location = New System.Drawing.Point(1033, 108)
        Me.txt_intrst_rt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_intrst_rt.Name = "txt_intrst_rt"
        Me.txt_intrst_rt.Size = New System.Drawing.Size(74, 30)
        Me.txt_intrst_rt.TabIndex = 6
        '
        'txt_loan_amnt
        '
        Me.txt_loan_amnt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_loan_amnt.Location = New System.Drawing.Point(743, 108)
        Me.txt_loan_amnt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_loan_amnt.Name = "txt_loan_amnt"
        Me.txt_loan_amnt.Size = New System.Drawing.Size(132, 30)
        Me.txt_loan_amnt.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(319, 80)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(91, 22)
        Me.Label2.TabIndex = 153
        Me.Label2.Text = "Borrower"
        '
        'txt_borrowr
        '
        Me.txt_borrowr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_borrowr.Location = New System.Drawing.Point(313, 108)
        Me.txt_borrowr.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_borrowr.Name = "txt_borrowr"
        Me.txt_borrowr.Size = New System.Drawing.Size(296, 30)
        Me.txt_borrowr.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(135, 78)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 22)
        Me.Label1.TabIndex = 151
        Me.Label1.Text = "Employee Code"
        '
        'txt_empcode
        '
        Me.txt_empcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_empcode.Location = New System.Drawing.Point(140, 106)
        Me.txt_empcode.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_empcode.Name = "txt_empcode"
        Me.txt_empcode.Size = New System.Drawing.Size(154, 30)
        Me.txt_empcode.TabIndex = 1
        '
        'emp_code
        '
        Me.emp_code.HeaderText = "Employee Code"
        Me.emp_code.MinimumWidth = 6
        Me.emp_code.Name = "emp_code"
        Me.emp_code.ReadOnly = True
        Me.emp_code.Width = 70
        '
        'memb_no
        '
        Me.memb_no.HeaderText = "M No."
        Me.memb_no.MinimumWidth = 8
        Me.memb_no.Name = "memb_no"
        Me.memb_no.ReadOnly = True
        Me.memb_no.Width = 70
        '
        'dmid
        '
        Me.dmid.HeaderText = "dmid"
        Me.dmid.MinimumWidth = 6
        Me.dmid.Name = "dmid"
        Me.dmid.ReadOnly = True
        Me.dmid.Visible = False
        Me.dmid.Width = 125
        '
        'tid
        '
        Me.tid.HeaderText = "tid"
        Me.tid.MinimumWidth = 6
        Me.tid.Name = "tid"
        Me.tid.ReadOnly = True
        Me.tid.Visible = False
        Me.tid.Width = 125
        '
        'borrower
        '
        Me.borrower.HeaderText = "Borrower"
        Me.borrower.MinimumWidth = 6
        Me.borrower.Name = "borrower"
        Me.borrower.ReadOnly = True
        Me.borrower.Width = 250
        '
        'ln_amnt
        '
        Me.ln_amnt.HeaderText = "Loan Amount"
        Me.ln_amnt.MinimumWidth = 6
        Me.ln_amnt.Name = "ln_amnt"
        Me.ln_amnt.ReadOnly = True
        Me.ln_amnt.Width = 110
        '
        'balance
        '
        Me.balance.HeaderText = "Balance"
        Me.balance.MinimumWidth = 6
        Me.balance.Name = "balance"
        Me.balance.ReadOnly = True
        Me.balance.Width = 110
        '
        'interest
        '
        Me.interest.HeaderText = "Interest"
        Me.interest.MinimumWidth = 6
        Me.interest.Name = "interest"
        Me.interest.ReadOnly = True
        Me.interest.Width = 125
        '
        'emi
        '
        Me.emi.HeaderText = "EMI"
        Me.emi.MinimumWidth = 6
        Me.emi.Name = "emi"
        Me.emi.ReadOnly = True
        Me.emi.Width = 110
        '
        'btn_select
        '
        Me.btn_select.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_select.HeaderText = ""
        Me.btn_select.MinimumWidth = 6
        Me.btn_select.Name = "btn_select"
        Me.btn_select.ReadOnly = True
        Me.btn_select.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.btn_select.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.btn_select.Width = 80
        '
        'frm_existing_loan
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(1647, 975)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "frm_existing_loan"
        Me.Text = "frm_existing_loan"
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.grid_view, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label40 As Label
    Friend WithEvents Panel5 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents txt_empcode As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txt_borrowr As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents txt_balance As TextBox
    Friend WithEvents txt_intrst_rt As TextBox
    Friend WithEvents txt_loan_amnt As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents txt_emi As TextBox
    Friend WithEvents dt As Label
    Friend WithEvents txt_dt As DateTimePicker
    Friend WithEvents btn_save As Button
    Friend WithEvents grid_view As DataGridView
    Friend WithEvents Label7 As Label
    Friend WithEvents txt_guar1 As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents txt_guarno_1 As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents txt_guartr2 As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents txt_guar_no2 As TextBox
    Friend WithEvents txt_entid As TextBox
    Friend WithEvents Label26 As Label
    Friend WithEvents cmb_loantype As ComboBox
    Friend WithEvents txt_acc_code As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents txt_period As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents txt_loan_no As TextBox
    Friend WithEvents txt_tid As TextBox
    Friend WithEvents txt_dmid As TextBox
    Friend WithEvents btn_close As Button
    Friend WithEvents btn_edit As Button
    Friend WithEvents btn_delete As Button
    Friend WithEvents btn_clear As Button
    Friend WithEvents Label13 As Label
    Friend WithEvents txt_mem_no As TextBox
    Friend WithEvents txt_insurance As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents emp_code As DataGridViewTextBoxColumn
    Friend WithEvents memb_no As DataGridViewTextBoxColumn
    Friend WithEvents dmid As DataGridViewTextBoxColumn
    Friend WithEvents tid As DataGridViewTextBoxColumn
    Friend WithEvents borrower As DataGridViewTextBoxColumn
    Friend WithEvents ln_amnt As DataGridViewTextBoxColumn
    Friend WithEvents balance As DataGridViewTextBoxColumn
    Friend WithEvents interest As DataGridViewTextBoxColumn
    Friend WithEvents emi As DataGridViewTextBoxColumn
    Friend WithEvents btn_select As DataGridViewButtonColumn
End Class
