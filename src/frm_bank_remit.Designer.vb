<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_bank_remit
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
        Me.rbsavings = New System.Windows.Forms.RadioButton()
        Me.rbfixed = New System.Windows.Forms.RadioButton()
        Me.rbrec = New System.Windows.Forms.RadioButton()
        Me.cbbank = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.dtremit = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.rbcheque = New System.Windows.Forms.RadioButton()
        Me.rbcash = New System.Windows.Forms.RadioButton()
        Me.tbamount = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tbdescri = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.gvremit = New System.Windows.Forms.DataGridView()
        Me.sl = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.amount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.type = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.bank = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cbcheque = New System.Windows.Forms.ComboBox()
        Me.lbcheque = New System.Windows.Forms.Label()
        Me.btsave = New System.Windows.Forms.Button()
        Me.tbtid = New System.Windows.Forms.TextBox()
        Me.btdelete = New System.Windows.Forms.Button()
        Me.btclear = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.txt_int = New System.Windows.Forms.TextBox()
        Me.lbl_int = New System.Windows.Forms.Label()
        Me.dt_maturity = New System.Windows.Forms.DateTimePicker()
        Me.lbl_tenure = New System.Windows.Forms.Label()
        Me.txt_tenure = New System.Windows.Forms.TextBox()
        Me.lbl_ac = New System.Windows.Forms.Label()
        Me.txt_ac = New System.Windows.Forms.TextBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.btnshow = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.dtdepoto = New System.Windows.Forms.DateTimePicker()
        Me.dtdepfrom = New System.Windows.Forms.DateTimePicker()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel1.SuspendLayout()
        CType(Me.gvremit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'rbsavings
        '
        Me.rbsavings.AutoSize = True
        Me.rbsavings.Checked = True
        Me.rbsavings.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbsavings.Location = New System.Drawing.Point(24, 18)
        Me.rbsavings.Name = "rbsavings"
        Me.rbsavings.Size = New System.Drawing.Size(208, 30)
        Me.rbsavings.TabIndex = 0
        Me.rbsavings.TabStop = True
        Me.rbsavings.Text = "Current/Savings"
        Me.rbsavings.UseVisualStyleBackColor = True
        '
        'rbfixed
        '
        Me.rbfixed.AutoSize = True
        Me.rbfixed.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbfixed.Location = New System.Drawing.Point(268, 18)
        Me.rbfixed.Name = "rbfixed"
        Me.rbfixed.Size = New System.Drawing.Size(95, 30)
        Me.rbfixed.TabIndex = 1
        Me.rbfixed.Text = "Fixed"
        Me.rbfixed.UseVisualStyleBackColor = True
        '
        'rbrec
        '
        Me.rbrec.AutoSize = True
        Me.rbrec.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbrec.Location = New System.Drawing.Point(406, 18)
        Me.rbrec.Name = "rbrec"
        Me.rbrec.Size = New System.Drawing.Size(140, 30)
        Me.rbrec.TabIndex = 2
        Me.rbrec.Text = "Recurring"
        Me.rbrec.UseVisualStyleBackColor = True
        Me.rbrec.Visible = False
        '
        'cbbank
        '
        Me.cbbank.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbbank.FormattingEnabled = True
        Me.cbbank.Location = New System.Drawing.Point(114, 12)
        Me.cbbank.Name = "cbbank"
        Me.cbbank.Size = New System.Drawing.Size(352, 34)
        Me.cbbank.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(20, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 29)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Bank"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.dtremit)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.cbbank)
        Me.Panel1.Location = New System.Drawing.Point(14, 126)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(658, 82)
        Me.Panel1.TabIndex = 5
        '
        'dtremit
        '
        Me.dtremit.CustomFormat = "dd-MM-yyyy"
        Me.dtremit.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtremit.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtremit.Location = New System.Drawing.Point(474, 15)
        Me.dtremit.Name = "dtremit"
        Me.dtremit.Size = New System.Drawing.Size(169, 32)
        Me.dtremit.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(528, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(281, 38)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Bank Remittance"
        '
        'rbcheque
        '
        Me.rbcheque.AutoSize = True
        Me.rbcheque.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbcheque.Location = New System.Drawing.Point(160, 314)
        Me.rbcheque.Name = "rbcheque"
        Me.rbcheque.Size = New System.Drawing.Size(91, 30)
        Me.rbcheque.TabIndex = 7
        Me.rbcheque.Text = "Bank"
        Me.rbcheque.UseVisualStyleBackColor = True
        '
        'rbcash
        '
        Me.rbcash.AutoSize = True
        Me.rbcash.Checked = True
        Me.rbcash.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbcash.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbcash.Location = New System.Drawing.Point(30, 314)
        Me.rbcash.Name = "rbcash"
        Me.rbcash.Size = New System.Drawing.Size(92, 30)
        Me.rbcash.TabIndex = 8
        Me.rbcash.TabStop = True
        Me.rbcash.Text = "Cash"
        Me.rbcash.UseVisualStyleBackColor = True
        '
        'tbamount
        '
        Me.tbamount.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbamount.Location = New System.Drawing.Point(462, 172)
        Me.tbamount.Name = "tbamount"
        Me.tbamount.Size = New System.Drawing.Size(181, 32)
        Me.tbamount.TabIndex = 9
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(353, 178)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(94, 26)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Amount"
        '
        'tbdescri
        '
        Me.tbdescri.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbdescri.Location = New System.Drawing.Point(15, 360)
        Me.tbdescri.Multiline = True
        Me.tbdescri.Name = "tbdescri"
        Me.tbdescri.Size = New System.Drawing.Size(487, 124)
        Me.tbdescri.TabIndex = 11
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(26, 597)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(132, 26)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Description"
        '
        'gvremit
        '
        Me.gvremit.AllowUserToAddRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.gvremit.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.gvremit.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.gvremit.ColumnHeadersHeight = 32
        Me.gvremit.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.sl, Me.tid, Me.amount, Me.type, Me.bank})
        Me.gvremit.Location = New System.Drawing.Point(676, 118)
        Me.gvremit.Name = "gvremit"
        Me.gvremit.RowHeadersWidth = 51
        Me.gvremit.RowTemplate.Height = 24
        Me.gvremit.Size = New System.Drawing.Size(660, 675)
        Me.gvremit.TabIndex = 13
        '
        'sl
        '
        Me.sl.HeaderText = "Sl"
        Me.sl.MinimumWidth = 6
        Me.sl.Name = "sl"
        Me.sl.ReadOnly = True
        Me.sl.Width = 30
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
        'amount
        '
        Me.amount.HeaderText = "Amount"
        Me.amount.MinimumWidth = 6
        Me.amount.Name = "amount"
        Me.amount.ReadOnly = True
        Me.amount.Width = 125
        '
        'type
        '
        Me.type.HeaderText = "Type"
        Me.type.MinimumWidth = 6
        Me.type.Name = "type"
        Me.type.ReadOnly = True
        Me.type.Width = 125
        '
        'bank
        '
        Me.bank.HeaderText = "Bank"
        Me.bank.MinimumWidth = 6
        Me.bank.Name = "bank"
        Me.bank.ReadOnly = True
        Me.bank.Width = 125
        '
        'cbcheque
        '
        Me.cbcheque.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbcheque.FormattingEnabled = True
        Me.cbcheque.Location = New System.Drawing.Point(316, 31)
        Me.cbcheque.Name = "cbcheque"
        Me.cbcheque.Size = New System.Drawing.Size(280, 34)
        Me.cbcheque.TabIndex = 14
        Me.cbcheque.Visible = False
        '
        'lbcheque
        '
        Me.lbcheque.AutoSize = True
        Me.lbcheque.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbcheque.Location = New System.Drawing.Point(291, 32)
        Me.lbcheque.Name = "lbcheque"
        Me.lbcheque.Size = New System.Drawing.Size(19, 26)
        Me.lbcheque.TabIndex = 15
        Me.lbcheque.Text = "."
        Me.lbcheque.Visible = False
        '
        'btsave
        '
        Me.btsave.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(104, Byte), Integer))
        Me.btsave.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btsave.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btsave.Location = New System.Drawing.Point(98, 514)
        Me.btsave.Name = "btsave"
        Me.btsave.Size = New System.Drawing.Size(132, 57)
        Me.btsave.TabIndex = 16
        Me.btsave.Text = "SAVE"
        Me.btsave.UseVisualStyleBackColor = False
        '
        'tbtid
        '
        Me.tbtid.Location = New System.Drawing.Point(196, 597)
        Me.tbtid.Name = "tbtid"
        Me.tbtid.Size = New System.Drawing.Size(112, 26)
        Me.tbtid.TabIndex = 17
        Me.tbtid.Visible = False
        '
        'btdelete
        '
        Me.btdelete.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(104, Byte), Integer))
        Me.btdelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btdelete.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btdelete.Location = New System.Drawing.Point(260, 514)
        Me.btdelete.Name = "btdelete"
        Me.btdelete.Size = New System.Drawing.Size(138, 57)
        Me.btdelete.TabIndex = 18
        Me.btdelete.Text = "DELETE"
        Me.btdelete.UseVisualStyleBackColor = False
        '
        'btclear
        '
        Me.btclear.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(104, Byte), Integer))
        Me.btclear.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btclear.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btclear.Location = New System.Drawing.Point(418, 514)
        Me.btclear.Name = "btclear"
        Me.btclear.Size = New System.Drawing.Size(140, 57)
        Me.btclear.TabIndex = 19
        Me.btclear.Text = "CLEAR"
        Me.btclear.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.rbrec)
        Me.Panel2.Controls.Add(Me.rbsavings)
        Me.Panel2.Controls.Add(Me.rbfixed)
        Me.Panel2.Location = New System.Drawing.Point(14, 211)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(653, 70)
        Me.Panel2.TabIndex = 20
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.txt_int)
        Me.Panel3.Controls.Add(Me.lbl_int)
        Me.Panel3.Controls.Add(Me.dt_maturity)
        Me.Panel3.Controls.Add(Me.lbl_tenure)
        Me.Panel3.Controls.Add(Me.txt_tenure)
        Me.Panel3.Controls.Add(Me.lbl_ac)
        Me.Panel3.Controls.Add(Me.txt_ac)
        Me.Panel3.Controls.Add(Me.tbdescri)
        Me.Panel3.Controls.Add(Me.btsave)
        Me.Panel3.Controls.Add(Me.btclear)
        Me.Panel3.Controls.Add(Me.btdelete)
        Me.Panel3.Controls.Add(Me.lbcheque)
        Me.Panel3.Controls.Add(Me.cbcheque)
        Me.Panel3.Controls.Add(Me.tbamount)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Location = New System.Drawing.Point(14, 280)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(658, 622)
        Me.Panel3.TabIndex = 21
        '
        'txt_int
        '
        Me.txt_int.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_int.Location = New System.Drawing.Point(561, 114)
        Me.txt_int.Name = "txt_int"
        Me.txt_int.Size = New System.Drawing.Size(82, 32)
        Me.txt_int.TabIndex = 25
        '
        'lbl_int
        '
        Me.lbl_int.AutoSize = True
        Me.lbl_int.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_int.Location = New System.Drawing.Point(372, 120)
        Me.lbl_int.Name = "lbl_int"
        Me.lbl_int.Size = New System.Drawing.Size(129, 26)
        Me.lbl_int.TabIndex = 26
        Me.lbl_int.Text = "Interest(%)"
        '
        'dt_maturity
        '
        Me.dt_maturity.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dt_maturity.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dt_maturity.Location = New System.Drawing.Point(155, 172)
        Me.dt_maturity.Name = "dt_maturity"
        Me.dt_maturity.Size = New System.Drawing.Size(180, 35)
        Me.dt_maturity.TabIndex = 24
        '
        'lbl_tenure
        '
        Me.lbl_tenure.AutoSize = True
        Me.lbl_tenure.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_tenure.Location = New System.Drawing.Point(25, 178)
        Me.lbl_tenure.Name = "lbl_tenure"
        Me.lbl_tenure.Size = New System.Drawing.Size(104, 26)
        Me.lbl_tenure.TabIndex = 23
        Me.lbl_tenure.Text = "Maturity "
        Me.lbl_tenure.Visible = False
        '
        'txt_tenure
        '
        Me.txt_tenure.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_tenure.Location = New System.Drawing.Point(539, 71)
        Me.txt_tenure.Name = "txt_tenure"
        Me.txt_tenure.Size = New System.Drawing.Size(104, 32)
        Me.txt_tenure.TabIndex = 22
        Me.txt_tenure.Visible = False
        '
        'lbl_ac
        '
        Me.lbl_ac.AutoSize = True
        Me.lbl_ac.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ac.Location = New System.Drawing.Point(20, 120)
        Me.lbl_ac.Name = "lbl_ac"
        Me.lbl_ac.Size = New System.Drawing.Size(96, 26)
        Me.lbl_ac.TabIndex = 21
        Me.lbl_ac.Text = "A/C No."
        Me.lbl_ac.Visible = False
        '
        'txt_ac
        '
        Me.txt_ac.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ac.Location = New System.Drawing.Point(114, 114)
        Me.txt_ac.Name = "txt_ac"
        Me.txt_ac.Size = New System.Drawing.Size(226, 32)
        Me.txt_ac.TabIndex = 20
        Me.txt_ac.Visible = False
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.btnshow)
        Me.Panel4.Controls.Add(Me.Label5)
        Me.Panel4.Controls.Add(Me.dtdepoto)
        Me.Panel4.Controls.Add(Me.dtdepfrom)
        Me.Panel4.Location = New System.Drawing.Point(676, 17)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(659, 82)
        Me.Panel4.TabIndex = 22
        '
        'btnshow
        '
        Me.btnshow.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnshow.Location = New System.Drawing.Point(440, 11)
        Me.btnshow.Name = "btnshow"
        Me.btnshow.Size = New System.Drawing.Size(116, 54)
        Me.btnshow.TabIndex = 9
        Me.btnshow.Text = "SHOW"
        Me.btnshow.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(192, 23)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 29)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "TO"
        '
        'dtdepoto
        '
        Me.dtdepoto.CustomFormat = "dd-MM-yyyy"
        Me.dtdepoto.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtdepoto.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtdepoto.Location = New System.Drawing.Point(256, 18)
        Me.dtdepoto.Name = "dtdepoto"
        Me.dtdepoto.Size = New System.Drawing.Size(169, 35)
        Me.dtdepoto.TabIndex = 7
        '
        'dtdepfrom
        '
        Me.dtdepfrom.CustomFormat = "dd-MM-yyyy"
        Me.dtdepfrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtdepfrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtdepfrom.Location = New System.Drawing.Point(16, 18)
        Me.dtdepfrom.Name = "dtdepfrom"
        Me.dtdepfrom.Size = New System.Drawing.Size(169, 35)
        Me.dtdepfrom.TabIndex = 6
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.Label2)
        Me.Panel5.Location = New System.Drawing.Point(14, 9)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1364, 100)
        Me.Panel5.TabIndex = 23
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.Panel4)
        Me.Panel6.Controls.Add(Me.gvremit)
        Me.Panel6.Location = New System.Drawing.Point(14, 108)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1364, 807)
        Me.Panel6.TabIndex = 20
        '
        'frm_bank_remit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(1410, 946)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.tbtid)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.rbcash)
        Me.Controls.Add(Me.rbcheque)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel6)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_bank_remit"
        Me.Text = "Bank_remit"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.gvremit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents rbsavings As RadioButton
    Friend WithEvents rbfixed As RadioButton
    Friend WithEvents rbrec As RadioButton
    Friend WithEvents cbbank As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents dtremit As DateTimePicker
    Friend WithEvents Label2 As Label
    Friend WithEvents rbcheque As RadioButton
    Friend WithEvents rbcash As RadioButton
    Friend WithEvents tbamount As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents tbdescri As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents gvremit As DataGridView
    Friend WithEvents cbcheque As ComboBox
    Friend WithEvents lbcheque As Label
    Friend WithEvents btsave As Button
    Friend WithEvents tbtid As TextBox
    Friend WithEvents sl As DataGridViewTextBoxColumn
    Friend WithEvents tid As DataGridViewTextBoxColumn
    Friend WithEvents amount As DataGridViewTextBoxColumn
    Friend WithEvents type As DataGridViewTextBoxColumn
    Friend WithEvents bank As DataGridViewTextBoxColumn
    Friend WithEvents btdelete As Button
    Friend WithEvents btclear As Button
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Panel4 As Panel
    Friend WithEvents btnshow As Button
    Friend WithEvents Label5 As Label
    Friend WithEvents dtdepoto As DateTimePicker
    Friend WithEvents dtdepfrom As DateTimePicker
    Friend WithEvents Panel5 As Panel
    Friend WithEvents Panel6 As Panel
    Friend WithEvents lbl_tenure As Label
    Friend WithEvents txt_tenure As TextBox
    Friend WithEvents lbl_ac As Label
    Friend WithEvents txt_ac As TextBox
    Friend WithEvents dt_maturity As DateTimePicker
    Friend WithEvents txt_int As TextBox
    Friend WithEvents lbl_int As Label
End Class
