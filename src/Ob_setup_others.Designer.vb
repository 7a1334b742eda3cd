<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ob_setup_others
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lbl_descri = New System.Windows.Forms.Label()
        Me.txt_descri = New System.Windows.Forms.TextBox()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.rad_credit = New System.Windows.Forms.RadioButton()
        Me.rad_debit = New System.Windows.Forms.RadioButton()
        Me.btn_add = New System.Windows.Forms.Button()
        Me.txt_dr_tot = New System.Windows.Forms.TextBox()
        Me.lbl_cr = New System.Windows.Forms.Label()
        Me.grid_items = New System.Windows.Forms.DataGridView()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txt_amt = New System.Windows.Forms.TextBox()
        Me.rad_oth = New System.Windows.Forms.RadioButton()
        Me.rad_memb = New System.Windows.Forms.RadioButton()
        Me.txt_sub_id = New System.Windows.Forms.TextBox()
        Me.Label = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmb_payee = New System.Windows.Forms.ComboBox()
        Me.cmb_acc = New System.Windows.Forms.ComboBox()
        Me.dt1 = New System.Windows.Forms.DateTimePicker()
        Me.txt_cr_tot = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.sl = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.acc_code = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.acc_name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.sub_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ent_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ent_name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.descri = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dr_amt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cr_amt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.del = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.grid_items, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(50, 50)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1461, 83)
        Me.Panel1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(353, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(92, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Journal"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.txt_cr_tot)
        Me.Panel2.Controls.Add(Me.dt1)
        Me.Panel2.Controls.Add(Me.lbl_descri)
        Me.Panel2.Controls.Add(Me.txt_descri)
        Me.Panel2.Controls.Add(Me.btn_save)
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Controls.Add(Me.txt_dr_tot)
        Me.Panel2.Controls.Add(Me.lbl_cr)
        Me.Panel2.Controls.Add(Me.grid_items)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.txt_amt)
        Me.Panel2.Controls.Add(Me.rad_oth)
        Me.Panel2.Controls.Add(Me.rad_memb)
        Me.Panel2.Controls.Add(Me.txt_sub_id)
        Me.Panel2.Controls.Add(Me.Label)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.cmb_payee)
        Me.Panel2.Controls.Add(Me.cmb_acc)
        Me.Panel2.Location = New System.Drawing.Point(50, 139)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1461, 826)
        Me.Panel2.TabIndex = 1
        '
        'lbl_descri
        '
        Me.lbl_descri.AutoSize = True
        Me.lbl_descri.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_descri.Location = New System.Drawing.Point(3, 77)
        Me.lbl_descri.Name = "lbl_descri"
        Me.lbl_descri.Size = New System.Drawing.Size(135, 29)
        Me.lbl_descri.TabIndex = 17
        Me.lbl_descri.Text = "Description"
        '
        'txt_descri
        '
        Me.txt_descri.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_descri.Location = New System.Drawing.Point(8, 111)
        Me.txt_descri.Name = "txt_descri"
        Me.txt_descri.Size = New System.Drawing.Size(870, 32)
        Me.txt_descri.TabIndex = 16
        '
        'btn_save
        '
        Me.btn_save.Location = New System.Drawing.Point(484, 742)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(241, 58)
        Me.btn_save.TabIndex = 15
        Me.btn_save.Text = "SAVE"
        Me.btn_save.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.rad_credit)
        Me.Panel3.Controls.Add(Me.rad_debit)
        Me.Panel3.Controls.Add(Me.btn_add)
        Me.Panel3.Location = New System.Drawing.Point(1144, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(305, 134)
        Me.Panel3.TabIndex = 14
        '
        'rad_credit
        '
        Me.rad_credit.AutoSize = True
        Me.rad_credit.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_credit.Location = New System.Drawing.Point(25, 85)
        Me.rad_credit.Name = "rad_credit"
        Me.rad_credit.Size = New System.Drawing.Size(110, 29)
        Me.rad_credit.TabIndex = 12
        Me.rad_credit.TabStop = True
        Me.rad_credit.Text = "CREDIT"
        Me.rad_credit.UseVisualStyleBackColor = True
        '
        'rad_debit
        '
        Me.rad_debit.AutoSize = True
        Me.rad_debit.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_debit.Location = New System.Drawing.Point(25, 17)
        Me.rad_debit.Name = "rad_debit"
        Me.rad_debit.Size = New System.Drawing.Size(95, 29)
        Me.rad_debit.TabIndex = 11
        Me.rad_debit.TabStop = True
        Me.rad_debit.Text = "DEBIT"
        Me.rad_debit.UseVisualStyleBackColor = True
        '
        'btn_add
        '
        Me.btn_add.Location = New System.Drawing.Point(141, 17)
        Me.btn_add.Name = "btn_add"
        Me.btn_add.Size = New System.Drawing.Size(147, 97)
        Me.btn_add.TabIndex = 10
        Me.btn_add.Text = "ADD"
        Me.btn_add.UseVisualStyleBackColor = True
        '
        'txt_dr_tot
        '
        Me.txt_dr_tot.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_dr_tot.Location = New System.Drawing.Point(1046, 679)
        Me.txt_dr_tot.Name = "txt_dr_tot"
        Me.txt_dr_tot.Size = New System.Drawing.Size(137, 32)
        Me.txt_dr_tot.TabIndex = 13
        '
        'lbl_cr
        '
        Me.lbl_cr.AutoSize = True
        Me.lbl_cr.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_cr.Location = New System.Drawing.Point(795, 679)
        Me.lbl_cr.Name = "lbl_cr"
        Me.lbl_cr.Size = New System.Drawing.Size(92, 29)
        Me.lbl_cr.TabIndex = 12
        Me.lbl_cr.Text = "TOTAL"
        '
        'grid_items
        '
        Me.grid_items.AllowUserToAddRows = False
        Me.grid_items.BackgroundColor = System.Drawing.Color.White
        Me.grid_items.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_items.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.sl, Me.acc_code, Me.acc_name, Me.sub_id, Me.ent_id, Me.ent_name, Me.descri, Me.dr_amt, Me.cr_amt, Me.del})
        Me.grid_items.Location = New System.Drawing.Point(3, 156)
        Me.grid_items.Name = "grid_items"
        Me.grid_items.RowHeadersWidth = 62
        Me.grid_items.RowTemplate.Height = 28
        Me.grid_items.Size = New System.Drawing.Size(1453, 517)
        Me.grid_items.TabIndex = 11
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(1017, 74)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(94, 29)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Amount"
        '
        'txt_amt
        '
        Me.txt_amt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_amt.Location = New System.Drawing.Point(1018, 111)
        Me.txt_amt.Name = "txt_amt"
        Me.txt_amt.Size = New System.Drawing.Size(120, 32)
        Me.txt_amt.TabIndex = 8
        '
        'rad_oth
        '
        Me.rad_oth.AutoSize = True
        Me.rad_oth.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_oth.Location = New System.Drawing.Point(937, 7)
        Me.rad_oth.Name = "rad_oth"
        Me.rad_oth.Size = New System.Drawing.Size(96, 29)
        Me.rad_oth.TabIndex = 7
        Me.rad_oth.TabStop = True
        Me.rad_oth.Text = "Others"
        Me.rad_oth.UseVisualStyleBackColor = True
        '
        'rad_memb
        '
        Me.rad_memb.AutoSize = True
        Me.rad_memb.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_memb.Location = New System.Drawing.Point(812, 7)
        Me.rad_memb.Name = "rad_memb"
        Me.rad_memb.Size = New System.Drawing.Size(119, 29)
        Me.rad_memb.TabIndex = 6
        Me.rad_memb.TabStop = True
        Me.rad_memb.Text = "Members"
        Me.rad_memb.UseVisualStyleBackColor = True
        '
        'txt_sub_id
        '
        Me.txt_sub_id.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_sub_id.Location = New System.Drawing.Point(888, 111)
        Me.txt_sub_id.Name = "txt_sub_id"
        Me.txt_sub_id.Size = New System.Drawing.Size(120, 32)
        Me.txt_sub_id.TabIndex = 5
        '
        'Label
        '
        Me.Label.AutoSize = True
        Me.Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label.Location = New System.Drawing.Point(883, 78)
        Me.Label.Name = "Label"
        Me.Label.Size = New System.Drawing.Size(82, 29)
        Me.Label.TabIndex = 4
        Me.Label.Text = "Sub id"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(269, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(128, 29)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Acc Heads"
        '
        'cmb_payee
        '
        Me.cmb_payee.FormattingEnabled = True
        Me.cmb_payee.Location = New System.Drawing.Point(736, 42)
        Me.cmb_payee.Name = "cmb_payee"
        Me.cmb_payee.Size = New System.Drawing.Size(398, 28)
        Me.cmb_payee.TabIndex = 1
        '
        'cmb_acc
        '
        Me.cmb_acc.FormattingEnabled = True
        Me.cmb_acc.Location = New System.Drawing.Point(271, 42)
        Me.cmb_acc.Name = "cmb_acc"
        Me.cmb_acc.Size = New System.Drawing.Size(453, 28)
        Me.cmb_acc.TabIndex = 0
        '
        'dt1
        '
        Me.dt1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dt1.Location = New System.Drawing.Point(11, 35)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(200, 32)
        Me.dt1.TabIndex = 1
        '
        'txt_cr_tot
        '
        Me.txt_cr_tot.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_cr_tot.Location = New System.Drawing.Point(1312, 679)
        Me.txt_cr_tot.Name = "txt_cr_tot"
        Me.txt_cr_tot.Size = New System.Drawing.Size(137, 32)
        Me.txt_cr_tot.TabIndex = 18
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(941, 682)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(84, 29)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "DEBIT"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(1200, 682)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(102, 29)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "CREDIT"
        '
        'sl
        '
        Me.sl.HeaderText = "SL"
        Me.sl.MinimumWidth = 8
        Me.sl.Name = "sl"
        Me.sl.ReadOnly = True
        Me.sl.Width = 30
        '
        'acc_code
        '
        Me.acc_code.HeaderText = "Acc Code"
        Me.acc_code.MinimumWidth = 8
        Me.acc_code.Name = "acc_code"
        Me.acc_code.ReadOnly = True
        Me.acc_code.Width = 80
        '
        'acc_name
        '
        Me.acc_name.HeaderText = "Acc Name"
        Me.acc_name.MinimumWidth = 8
        Me.acc_name.Name = "acc_name"
        Me.acc_name.ReadOnly = True
        Me.acc_name.Width = 150
        '
        'sub_id
        '
        Me.sub_id.HeaderText = "Sub Id"
        Me.sub_id.MinimumWidth = 8
        Me.sub_id.Name = "sub_id"
        Me.sub_id.ReadOnly = True
        Me.sub_id.Width = 50
        '
        'ent_id
        '
        Me.ent_id.HeaderText = "Ent Id"
        Me.ent_id.MinimumWidth = 8
        Me.ent_id.Name = "ent_id"
        Me.ent_id.ReadOnly = True
        Me.ent_id.Width = 50
        '
        'ent_name
        '
        Me.ent_name.HeaderText = "Name"
        Me.ent_name.MinimumWidth = 8
        Me.ent_name.Name = "ent_name"
        Me.ent_name.ReadOnly = True
        Me.ent_name.Width = 150
        '
        'descri
        '
        Me.descri.HeaderText = "Description"
        Me.descri.MinimumWidth = 8
        Me.descri.Name = "descri"
        Me.descri.ReadOnly = True
        Me.descri.Width = 150
        '
        'dr_amt
        '
        Me.dr_amt.HeaderText = "Debit"
        Me.dr_amt.MinimumWidth = 8
        Me.dr_amt.Name = "dr_amt"
        Me.dr_amt.ReadOnly = True
        Me.dr_amt.Width = 80
        '
        'cr_amt
        '
        Me.cr_amt.HeaderText = "Credit"
        Me.cr_amt.MinimumWidth = 8
        Me.cr_amt.Name = "cr_amt"
        Me.cr_amt.Width = 80
        '
        'del
        '
        Me.del.HeaderText = ""
        Me.del.MinimumWidth = 8
        Me.del.Name = "del"
        Me.del.Width = 30
        '
        'Ob_setup_others
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(1572, 1025)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Ob_setup_others"
        Me.Text = "journal"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.grid_items, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents cmb_acc As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txt_sub_id As TextBox
    Friend WithEvents Label As Label
    Friend WithEvents rad_oth As RadioButton
    Friend WithEvents rad_memb As RadioButton
    Friend WithEvents txt_amt As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents grid_items As DataGridView
    Friend WithEvents btn_add As Button
    Friend WithEvents txt_dr_tot As TextBox
    Friend WithEvents lbl_cr As Label
    Friend WithEvents Panel3 As Panel
    Friend WithEvents rad_credit As RadioButton
    Friend WithEvents rad_debit As RadioButton
    Friend WithEvents btn_save As Button
    Friend WithEvents lbl_descri As Label
    Friend WithEvents txt_descri As TextBox
    Friend WithEvents cmb_payee As ComboBox
    Friend WithEvents dt1 As DateTimePicker
    Friend WithEvents txt_cr_tot As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents sl As DataGridViewTextBoxColumn
    Friend WithEvents acc_code As DataGridViewTextBoxColumn
    Friend WithEvents acc_name As DataGridViewTextBoxColumn
    Friend WithEvents sub_id As DataGridViewTextBoxColumn
    Friend WithEvents ent_id As DataGridViewTextBoxColumn
    Friend WithEvents ent_name As DataGridViewTextBoxColumn
    Friend WithEvents descri As DataGridViewTextBoxColumn
    Friend WithEvents dr_amt As DataGridViewTextBoxColumn
    Friend WithEvents cr_amt As DataGridViewTextBoxColumn
    Friend WithEvents del As DataGridViewTextBoxColumn
End Class
