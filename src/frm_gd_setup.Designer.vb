<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_gd_setup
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
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.panel1 = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txt_lot_deductn = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txt_admin_charge = New System.Windows.Forms.TextBox()
        Me.txt_chitcode = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txt_mnth_amnt = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt_period = New System.Windows.Forms.TextBox()
        Me.txt_dmid = New System.Windows.Forms.TextBox()
        Me.btn_clear = New System.Windows.Forms.Button()
        Me.btn_delete = New System.Windows.Forms.Button()
        Me.btn_edit = New System.Windows.Forms.Button()
        Me.btn_close = New System.Windows.Forms.Button()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_tot_amnt = New System.Windows.Forms.TextBox()
        Me.txt_no_of_members = New System.Windows.Forms.TextBox()
        Me.dt = New System.Windows.Forms.Label()
        Me.txt_dt = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txt_chit_name = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.grid_view = New System.Windows.Forms.DataGridView()
        Me.chit_name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tot_amnt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.period = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dmid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btn_slct = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Panel5.SuspendLayout()
        Me.panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.grid_view, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.GhostWhite
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.Label40)
        Me.Panel5.Location = New System.Drawing.Point(12, 13)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(945, 49)
        Me.Panel5.TabIndex = 36
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.Label40.Location = New System.Drawing.Point(401, 12)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(113, 25)
        Me.Label40.TabIndex = 0
        Me.Label40.Text = "GD Setup"
        '
        'panel1
        '
        Me.panel1.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panel1.Controls.Add(Me.Label10)
        Me.panel1.Controls.Add(Me.Label9)
        Me.panel1.Controls.Add(Me.Label7)
        Me.panel1.Controls.Add(Me.txt_lot_deductn)
        Me.panel1.Controls.Add(Me.Label8)
        Me.panel1.Controls.Add(Me.txt_admin_charge)
        Me.panel1.Controls.Add(Me.txt_chitcode)
        Me.panel1.Controls.Add(Me.Label4)
        Me.panel1.Controls.Add(Me.Label5)
        Me.panel1.Controls.Add(Me.txt_mnth_amnt)
        Me.panel1.Controls.Add(Me.Label3)
        Me.panel1.Controls.Add(Me.txt_period)
        Me.panel1.Controls.Add(Me.txt_dmid)
        Me.panel1.Controls.Add(Me.btn_clear)
        Me.panel1.Controls.Add(Me.btn_delete)
        Me.panel1.Controls.Add(Me.btn_edit)
        Me.panel1.Controls.Add(Me.btn_close)
        Me.panel1.Controls.Add(Me.btn_save)
        Me.panel1.Controls.Add(Me.Label1)
        Me.panel1.Controls.Add(Me.txt_tot_amnt)
        Me.panel1.Controls.Add(Me.txt_no_of_members)
        Me.panel1.Controls.Add(Me.dt)
        Me.panel1.Controls.Add(Me.txt_dt)
        Me.panel1.Controls.Add(Me.Label6)
        Me.panel1.Controls.Add(Me.txt_chit_name)
        Me.panel1.Controls.Add(Me.Label2)
        Me.panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panel1.Location = New System.Drawing.Point(12, 76)
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(400, 466)
        Me.panel1.TabIndex = 37
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label10.Location = New System.Drawing.Point(243, 344)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(19, 15)
        Me.Label10.TabIndex = 102
        Me.Label10.Text = "%"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label9.Location = New System.Drawing.Point(242, 308)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(19, 15)
        Me.Label9.TabIndex = 101
        Me.Label9.Text = "%"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label7.Location = New System.Drawing.Point(42, 346)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(116, 15)
        Me.Label7.TabIndex = 100
        Me.Label7.Text = "Deduction on Lot"
        '
        'txt_lot_deductn
        '
        Me.txt_lot_deductn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_lot_deductn.Location = New System.Drawing.Point(195, 341)
        Me.txt_lot_deductn.Name = "txt_lot_deductn"
        Me.txt_lot_deductn.Size = New System.Drawing.Size(48, 22)
        Me.txt_lot_deductn.TabIndex = 98
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label8.Location = New System.Drawing.Point(42, 307)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(147, 15)
        Me.Label8.TabIndex = 99
        Me.Label8.Text = "Administrative Charge"
        '
        'txt_admin_charge
        '
        Me.txt_admin_charge.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_admin_charge.Location = New System.Drawing.Point(194, 302)
        Me.txt_admin_charge.Name = "txt_admin_charge"
        Me.txt_admin_charge.Size = New System.Drawing.Size(47, 22)
        Me.txt_admin_charge.TabIndex = 97
        '
        'txt_chitcode
        '
        Me.txt_chitcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_chitcode.Location = New System.Drawing.Point(195, 68)
        Me.txt_chitcode.Name = "txt_chitcode"
        Me.txt_chitcode.Size = New System.Drawing.Size(104, 22)
        Me.txt_chitcode.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label4.Location = New System.Drawing.Point(42, 73)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(69, 15)
        Me.Label4.TabIndex = 96
        Me.Label4.Text = "Chit Code"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label5.Location = New System.Drawing.Point(42, 268)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(109, 15)
        Me.Label5.TabIndex = 94
        Me.Label5.Text = "Monthly amount"
        '
        'txt_mnth_amnt
        '
        Me.txt_mnth_amnt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_mnth_amnt.Location = New System.Drawing.Point(195, 265)
        Me.txt_mnth_amnt.Name = "txt_mnth_amnt"
        Me.txt_mnth_amnt.ReadOnly = True
        Me.txt_mnth_amnt.Size = New System.Drawing.Size(104, 22)
        Me.txt_mnth_amnt.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label3.Location = New System.Drawing.Point(42, 190)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(94, 15)
        Me.Label3.TabIndex = 92
        Me.Label3.Text = "no. of months"
        '
        'txt_period
        '
        Me.txt_period.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_period.Location = New System.Drawing.Point(197, 183)
        Me.txt_period.Name = "txt_period"
        Me.txt_period.Size = New System.Drawing.Size(102, 22)
        Me.txt_period.TabIndex = 5
        '
        'txt_dmid
        '
        Me.txt_dmid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_dmid.Location = New System.Drawing.Point(289, 344)
        Me.txt_dmid.Name = "txt_dmid"
        Me.txt_dmid.Size = New System.Drawing.Size(92, 22)
        Me.txt_dmid.TabIndex = 90
        Me.txt_dmid.Visible = False
        '
        'btn_clear
        '
        Me.btn_clear.Enabled = False
        Me.btn_clear.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_clear.Location = New System.Drawing.Point(243, 408)
        Me.btn_clear.Name = "btn_clear"
        Me.btn_clear.Size = New System.Drawing.Size(76, 34)
        Me.btn_clear.TabIndex = 83
        Me.btn_clear.Text = "Clear"
        Me.btn_clear.UseVisualStyleBackColor = True
        Me.btn_clear.Visible = False
        '
        'btn_delete
        '
        Me.btn_delete.Enabled = False
        Me.btn_delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_delete.Location = New System.Drawing.Point(156, 408)
        Me.btn_delete.Name = "btn_delete"
        Me.btn_delete.Size = New System.Drawing.Size(76, 34)
        Me.btn_delete.TabIndex = 82
        Me.btn_delete.Text = "Delete"
        Me.btn_delete.UseVisualStyleBackColor = True
        Me.btn_delete.Visible = False
        '
        'btn_edit
        '
        Me.btn_edit.Enabled = False
        Me.btn_edit.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_edit.Location = New System.Drawing.Point(67, 408)
        Me.btn_edit.Name = "btn_edit"
        Me.btn_edit.Size = New System.Drawing.Size(76, 34)
        Me.btn_edit.TabIndex = 81
        Me.btn_edit.Text = "Edit"
        Me.btn_edit.UseVisualStyleBackColor = True
        Me.btn_edit.Visible = False
        '
        'btn_close
        '
        Me.btn_close.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_close.Location = New System.Drawing.Point(198, 397)
        Me.btn_close.Name = "btn_close"
        Me.btn_close.Size = New System.Drawing.Size(91, 36)
        Me.btn_close.TabIndex = 9
        Me.btn_close.Text = "Close"
        Me.btn_close.UseVisualStyleBackColor = True
        '
        'btn_save
        '
        Me.btn_save.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_save.Location = New System.Drawing.Point(98, 397)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(91, 36)
        Me.btn_save.TabIndex = 8
        Me.btn_save.Text = "Save"
        Me.btn_save.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label1.Location = New System.Drawing.Point(42, 229)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(113, 15)
        Me.Label1.TabIndex = 79
        Me.Label1.Text = " No. of members"
        '
        'txt_tot_amnt
        '
        Me.txt_tot_amnt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_tot_amnt.Location = New System.Drawing.Point(195, 146)
        Me.txt_tot_amnt.Name = "txt_tot_amnt"
        Me.txt_tot_amnt.Size = New System.Drawing.Size(104, 22)
        Me.txt_tot_amnt.TabIndex = 4
        '
        'txt_no_of_members
        '
        Me.txt_no_of_members.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_no_of_members.Location = New System.Drawing.Point(196, 223)
        Me.txt_no_of_members.Name = "txt_no_of_members"
        Me.txt_no_of_members.ReadOnly = True
        Me.txt_no_of_members.Size = New System.Drawing.Size(103, 22)
        Me.txt_no_of_members.TabIndex = 6
        '
        'dt
        '
        Me.dt.AutoSize = True
        Me.dt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dt.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.dt.Location = New System.Drawing.Point(42, 34)
        Me.dt.Name = "dt"
        Me.dt.Size = New System.Drawing.Size(37, 15)
        Me.dt.TabIndex = 73
        Me.dt.Text = "Date"
        '
        'txt_dt
        '
        Me.txt_dt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_dt.Location = New System.Drawing.Point(195, 27)
        Me.txt_dt.Name = "txt_dt"
        Me.txt_dt.Size = New System.Drawing.Size(104, 24)
        Me.txt_dt.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label6.Location = New System.Drawing.Point(42, 151)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(95, 15)
        Me.Label6.TabIndex = 71
        Me.Label6.Text = " Total amount"
        '
        'txt_chit_name
        '
        Me.txt_chit_name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_chit_name.Location = New System.Drawing.Point(195, 107)
        Me.txt_chit_name.Name = "txt_chit_name"
        Me.txt_chit_name.Size = New System.Drawing.Size(163, 22)
        Me.txt_chit_name.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label2.Location = New System.Drawing.Point(42, 112)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(74, 15)
        Me.Label2.TabIndex = 27
        Me.Label2.Text = "Chit Name"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.grid_view)
        Me.Panel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.Location = New System.Drawing.Point(437, 77)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(520, 466)
        Me.Panel2.TabIndex = 38
        '
        'grid_view
        '
        Me.grid_view.AllowUserToAddRows = False
        Me.grid_view.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_view.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.grid_view.ColumnHeadersHeight = 32
        Me.grid_view.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.chit_name, Me.tot_amnt, Me.period, Me.dmid, Me.btn_slct})
        Me.grid_view.Location = New System.Drawing.Point(14, 16)
        Me.grid_view.Name = "grid_view"
        Me.grid_view.ReadOnly = True
        Me.grid_view.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grid_view.Size = New System.Drawing.Size(484, 380)
        Me.grid_view.TabIndex = 1
        '
        'chit_name
        '
        Me.chit_name.HeaderText = "Chit Name"
        Me.chit_name.Name = "chit_name"
        Me.chit_name.ReadOnly = True
        Me.chit_name.Width = 160
        '
        'tot_amnt
        '
        Me.tot_amnt.HeaderText = "Total amount"
        Me.tot_amnt.Name = "tot_amnt"
        Me.tot_amnt.ReadOnly = True
        Me.tot_amnt.Width = 120
        '
        'period
        '
        Me.period.HeaderText = "Period"
        Me.period.Name = "period"
        Me.period.ReadOnly = True
        Me.period.Width = 90
        '
        'dmid
        '
        Me.dmid.HeaderText = "Column1"
        Me.dmid.Name = "dmid"
        Me.dmid.ReadOnly = True
        Me.dmid.Visible = False
        Me.dmid.Width = 60
        '
        'btn_slct
        '
        Me.btn_slct.HeaderText = ""
        Me.btn_slct.Name = "btn_slct"
        Me.btn_slct.ReadOnly = True
        Me.btn_slct.Width = 70
        '
        'frm_gd_setup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(1033, 578)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_gd_setup"
        Me.Text = "chitt_setup"
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.panel1.ResumeLayout(False)
        Me.panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.grid_view, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel5 As Panel
    Friend WithEvents Label40 As Label
    Friend WithEvents panel1 As Panel
    Friend WithEvents btn_clear As Button
    Friend WithEvents btn_delete As Button
    Friend WithEvents btn_edit As Button
    Friend WithEvents btn_close As Button
    Friend WithEvents btn_save As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents txt_tot_amnt As TextBox
    Friend WithEvents txt_no_of_members As TextBox
    Friend WithEvents dt As Label
    Friend WithEvents txt_dt As DateTimePicker
    Friend WithEvents Label6 As Label
    Friend WithEvents txt_chit_name As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents grid_view As DataGridView
    Friend WithEvents chit_name As DataGridViewTextBoxColumn
    Friend WithEvents tot_amnt As DataGridViewTextBoxColumn
    Friend WithEvents period As DataGridViewTextBoxColumn
    Friend WithEvents dmid As DataGridViewTextBoxColumn
    Friend WithEvents btn_slct As DataGridViewButtonColumn
    Friend WithEvents txt_dmid As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txt_period As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents txt_mnth_amnt As TextBox
    Friend WithEvents txt_chitcode As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents txt_lot_deductn As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents txt_admin_charge As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents Label9 As Label
End Class
