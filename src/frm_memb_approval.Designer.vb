<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_memb_approval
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.grid_view = New System.Windows.Forms.DataGridView()
        Me.dt = New System.Windows.Forms.Label()
        Me.txt_dt = New System.Windows.Forms.DateTimePicker()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txt_res_no = New System.Windows.Forms.TextBox()
        Me.btn_close = New System.Windows.Forms.Button()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.emp_code = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.emp_name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.no_share = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.share_value = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.appl_fee = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dm_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ent_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.chk_bx = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Panel5.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.grid_view, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.GhostWhite
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.Label40)
        Me.Panel5.Location = New System.Drawing.Point(50, 25)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1181, 87)
        Me.Panel5.TabIndex = 36
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(104, Byte), Integer))
        Me.Label40.Location = New System.Drawing.Point(386, 20)
        Me.Label40.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(347, 37)
        Me.Label40.TabIndex = 0
        Me.Label40.Text = "Membership Approval"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.grid_view)
        Me.Panel3.Controls.Add(Me.dt)
        Me.Panel3.Controls.Add(Me.txt_dt)
        Me.Panel3.Controls.Add(Me.Label15)
        Me.Panel3.Controls.Add(Me.txt_res_no)
        Me.Panel3.Controls.Add(Me.btn_close)
        Me.Panel3.Controls.Add(Me.btn_save)
        Me.Panel3.Location = New System.Drawing.Point(50, 122)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1181, 739)
        Me.Panel3.TabIndex = 232
        '
        'grid_view
        '
        Me.grid_view.AllowUserToAddRows = False
        Me.grid_view.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_view.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.grid_view.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_view.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.emp_code, Me.tid, Me.emp_name, Me.no_share, Me.share_value, Me.appl_fee, Me.dm_id, Me.ent_id, Me.chk_bx})
        Me.grid_view.GridColor = System.Drawing.SystemColors.ControlDarkDark
        Me.grid_view.Location = New System.Drawing.Point(40, 111)
        Me.grid_view.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.grid_view.Name = "grid_view"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_view.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.grid_view.RowHeadersWidth = 62
        Me.grid_view.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grid_view.Size = New System.Drawing.Size(1092, 471)
        Me.grid_view.TabIndex = 240
        '
        'dt
        '
        Me.dt.AutoSize = True
        Me.dt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dt.Location = New System.Drawing.Point(36, 43)
        Me.dt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.dt.Name = "dt"
        Me.dt.Size = New System.Drawing.Size(52, 22)
        Me.dt.TabIndex = 239
        Me.dt.Text = "Date"
        '
        'txt_dt
        '
        Me.txt_dt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_dt.Location = New System.Drawing.Point(106, 37)
        Me.txt_dt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_dt.Name = "txt_dt"
        Me.txt_dt.Size = New System.Drawing.Size(194, 30)
        Me.txt_dt.TabIndex = 238
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(544, 43)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(180, 22)
        Me.Label15.TabIndex = 237
        Me.Label15.Text = "Resolution Number"
        '
        'txt_res_no
        '
        Me.txt_res_no.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_res_no.Location = New System.Drawing.Point(756, 38)
        Me.txt_res_no.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.txt_res_no.Name = "txt_res_no"
        Me.txt_res_no.Size = New System.Drawing.Size(337, 28)
        Me.txt_res_no.TabIndex = 236
        '
        'btn_close
        '
        Me.btn_close.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(104, Byte), Integer))
        Me.btn_close.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_close.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btn_close.Location = New System.Drawing.Point(572, 626)
        Me.btn_close.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.btn_close.Name = "btn_close"
        Me.btn_close.Size = New System.Drawing.Size(136, 52)
        Me.btn_close.TabIndex = 144
        Me.btn_close.Text = "Close"
        Me.btn_close.UseVisualStyleBackColor = False
        '
        'btn_save
        '
        Me.btn_save.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(104, Byte), Integer))
        Me.btn_save.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_save.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btn_save.Location = New System.Drawing.Point(423, 626)
        Me.btn_save.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(136, 52)
        Me.btn_save.TabIndex = 143
        Me.btn_save.Text = "Save"
        Me.btn_save.UseVisualStyleBackColor = False
        '
        'emp_code
        '
        Me.emp_code.HeaderText = "Emp_code"
        Me.emp_code.MinimumWidth = 8
        Me.emp_code.Name = "emp_code"
        Me.emp_code.ReadOnly = True
        Me.emp_code.Width = 80
        '
        'tid
        '
        Me.tid.HeaderText = "tid"
        Me.tid.MinimumWidth = 8
        Me.tid.Name = "tid"
        Me.tid.Visible = False
        Me.tid.Width = 150
        '
        'emp_name
        '
        Me.emp_name.HeaderText = "Employee"
        Me.emp_name.MinimumWidth = 8
        Me.emp_name.Name = "emp_name"
        Me.emp_name.Width = 120
        '
        'no_share
        '
        Me.no_share.HeaderText = "Number of shares"
        Me.no_share.MinimumWidth = 8
        Me.no_share.Name = "no_share"
        Me.no_share.ReadOnly = True
        Me.no_share.Width = 150
        '
        'share_value
        '
        Me.share_value.HeaderText = "Share value"
        Me.share_value.MinimumWidth = 8
        Me.share_value.Name = "share_value"
        Me.share_value.ReadOnly = True
        Me.share_value.Width = 150
        '
        'appl_fee
        '
        Me.appl_fee.HeaderText = "Application fee"
        Me.appl_fee.MinimumWidth = 8
        Me.appl_fee.Name = "appl_fee"
        Me.appl_fee.Width = 150
        '
        'dm_id
        '
        Me.dm_id.HeaderText = "dmid"
        Me.dm_id.MinimumWidth = 8
        Me.dm_id.Name = "dm_id"
        Me.dm_id.Visible = False
        Me.dm_id.Width = 150
        '
        'ent_id
        '
        Me.ent_id.HeaderText = "entid"
        Me.ent_id.MinimumWidth = 8
        Me.ent_id.Name = "ent_id"
        Me.ent_id.Visible = False
        Me.ent_id.Width = 150
        '
        'chk_bx
        '
        Me.chk_bx.HeaderText = "select"
        Me.chk_bx.MinimumWidth = 8
        Me.chk_bx.Name = "chk_bx"
        Me.chk_bx.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.chk_bx.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.chk_bx.Width = 80
        '
        'frm_memb_approval
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(1734, 925)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "frm_memb_approval"
        Me.Text = "frm_memb_approval"
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.grid_view, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel5 As Panel
    Friend WithEvents Label40 As Label
    Friend WithEvents Panel3 As Panel
    Friend WithEvents btn_close As Button
    Friend WithEvents btn_save As Button
    Friend WithEvents txt_res_no As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents dt As Label
    Friend WithEvents txt_dt As DateTimePicker
    Friend WithEvents grid_view As DataGridView
    Friend WithEvents emp_code As DataGridViewTextBoxColumn
    Friend WithEvents tid As DataGridViewTextBoxColumn
    Friend WithEvents emp_name As DataGridViewTextBoxColumn
    Friend WithEvents no_share As DataGridViewTextBoxColumn
    Friend WithEvents share_value As DataGridViewTextBoxColumn
    Friend WithEvents appl_fee As DataGridViewTextBoxColumn
    Friend WithEvents dm_id As DataGridViewTextBoxColumn
    Friend WithEvents ent_id As DataGridViewTextBoxColumn
    Friend WithEvents chk_bx As DataGridViewCheckBoxColumn
End Class
