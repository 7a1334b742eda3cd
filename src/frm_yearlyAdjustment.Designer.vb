<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_yearlyAdjustment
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
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lbl_head = New System.Windows.Forms.Label()
        Me.grid_item = New System.Windows.Forms.DataGridView()
        Me.txt_acc_code = New System.Windows.Forms.TextBox()
        Me.txt_acc_name = New System.Windows.Forms.TextBox()
        Me.cmb_dt = New System.Windows.Forms.ComboBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.cmb_acc = New System.Windows.Forms.ComboBox()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_tot = New System.Windows.Forms.TextBox()
        Me.tid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.sl = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ent_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ent_name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.sub_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.amount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel2.SuspendLayout()
        CType(Me.grid_item, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lbl_head)
        Me.Panel2.Location = New System.Drawing.Point(12, 12)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1107, 82)
        Me.Panel2.TabIndex = 6
        '
        'lbl_head
        '
        Me.lbl_head.AutoSize = True
        Me.lbl_head.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_head.Location = New System.Drawing.Point(336, 32)
        Me.lbl_head.Name = "lbl_head"
        Me.lbl_head.Size = New System.Drawing.Size(113, 26)
        Me.lbl_head.TabIndex = 1
        Me.lbl_head.Text = "HEADING"
        '
        'grid_item
        '
        Me.grid_item.AllowUserToAddRows = False
        Me.grid_item.BackgroundColor = System.Drawing.Color.White
        Me.grid_item.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_item.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.tid, Me.sl, Me.ent_id, Me.ent_name, Me.sub_id, Me.amount})
        Me.grid_item.Location = New System.Drawing.Point(3, 59)
        Me.grid_item.Name = "grid_item"
        Me.grid_item.RowHeadersWidth = 62
        Me.grid_item.Size = New System.Drawing.Size(1099, 680)
        Me.grid_item.TabIndex = 5
        '
        'txt_acc_code
        '
        Me.txt_acc_code.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_acc_code.Location = New System.Drawing.Point(701, 16)
        Me.txt_acc_code.Name = "txt_acc_code"
        Me.txt_acc_code.Size = New System.Drawing.Size(123, 30)
        Me.txt_acc_code.TabIndex = 8
        '
        'txt_acc_name
        '
        Me.txt_acc_name.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_acc_name.Location = New System.Drawing.Point(830, 16)
        Me.txt_acc_name.Name = "txt_acc_name"
        Me.txt_acc_name.Size = New System.Drawing.Size(266, 30)
        Me.txt_acc_name.TabIndex = 9
        '
        'cmb_dt
        '
        Me.cmb_dt.FormattingEnabled = True
        Me.cmb_dt.Location = New System.Drawing.Point(495, 17)
        Me.cmb_dt.Name = "cmb_dt"
        Me.cmb_dt.Size = New System.Drawing.Size(200, 28)
        Me.cmb_dt.TabIndex = 8
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.cmb_acc)
        Me.Panel5.Controls.Add(Me.btn_save)
        Me.Panel5.Controls.Add(Me.Label2)
        Me.Panel5.Controls.Add(Me.txt_tot)
        Me.Panel5.Controls.Add(Me.cmb_dt)
        Me.Panel5.Controls.Add(Me.txt_acc_name)
        Me.Panel5.Controls.Add(Me.txt_acc_code)
        Me.Panel5.Controls.Add(Me.grid_item)
        Me.Panel5.Location = New System.Drawing.Point(12, 100)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1107, 844)
        Me.Panel5.TabIndex = 8
        '
        'cmb_acc
        '
        Me.cmb_acc.FormattingEnabled = True
        Me.cmb_acc.Location = New System.Drawing.Point(3, 17)
        Me.cmb_acc.Name = "cmb_acc"
        Me.cmb_acc.Size = New System.Drawing.Size(423, 28)
        Me.cmb_acc.TabIndex = 13
        '
        'btn_save
        '
        Me.btn_save.Location = New System.Drawing.Point(297, 792)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(152, 47)
        Me.btn_save.TabIndex = 12
        Me.btn_save.Text = "SAVE"
        Me.btn_save.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(478, 754)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 26)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "TOTAL"
        '
        'txt_tot
        '
        Me.txt_tot.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_tot.Location = New System.Drawing.Point(577, 750)
        Me.txt_tot.Name = "txt_tot"
        Me.txt_tot.Size = New System.Drawing.Size(123, 30)
        Me.txt_tot.TabIndex = 10
        '
        'tid
        '
        Me.tid.HeaderText = "tid"
        Me.tid.MinimumWidth = 8
        Me.tid.Name = "tid"
        Me.tid.ReadOnly = True
        Me.tid.Visible = False
        Me.tid.Width = 150
        '
        'sl
        '
        Me.sl.HeaderText = "SL"
        Me.sl.MinimumWidth = 8
        Me.sl.Name = "sl"
        Me.sl.ReadOnly = True
        Me.sl.Width = 50
        '
        'ent_id
        '
        Me.ent_id.HeaderText = "ent_id"
        Me.ent_id.MinimumWidth = 8
        Me.ent_id.Name = "ent_id"
        Me.ent_id.ReadOnly = True
        Me.ent_id.Visible = False
        Me.ent_id.Width = 150
        '
        'ent_name
        '
        Me.ent_name.HeaderText = "Name"
        Me.ent_name.MinimumWidth = 8
        Me.ent_name.Name = "ent_name"
        Me.ent_name.ReadOnly = True
        Me.ent_name.Width = 200
        '
        'sub_id
        '
        Me.sub_id.HeaderText = "Loan_id"
        Me.sub_id.MinimumWidth = 8
        Me.sub_id.Name = "sub_id"
        Me.sub_id.ReadOnly = True
        Me.sub_id.Width = 50
        '
        'amount
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.amount.DefaultCellStyle = DataGridViewCellStyle1
        Me.amount.HeaderText = "Amount"
        Me.amount.MinimumWidth = 8
        Me.amount.Name = "amount"
        Me.amount.ReadOnly = True
        Me.amount.Width = 80
        '
        'frm_yearlyAdjustment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(1131, 980)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_yearlyAdjustment"
        Me.Text = "frm_yearlyAdjustment"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.grid_item, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel2 As Panel
    Friend WithEvents lbl_head As Label
    Friend WithEvents grid_item As DataGridView
    Friend WithEvents txt_acc_code As TextBox
    Friend WithEvents txt_acc_name As TextBox
    Friend WithEvents cmb_dt As ComboBox
    Friend WithEvents Panel5 As Panel
    Friend WithEvents btn_save As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents txt_tot As TextBox
    Friend WithEvents cmb_acc As ComboBox
    Friend WithEvents tid As DataGridViewTextBoxColumn
    Friend WithEvents sl As DataGridViewTextBoxColumn
    Friend WithEvents ent_id As DataGridViewTextBoxColumn
    Friend WithEvents ent_name As DataGridViewTextBoxColumn
    Friend WithEvents sub_id As DataGridViewTextBoxColumn
    Friend WithEvents amount As DataGridViewTextBoxColumn
End Class
