<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_membCancel_approv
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
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.grid_view = New System.Windows.Forms.DataGridView()
        Me.dt = New System.Windows.Forms.Label()
        Me.txt_dt = New System.Windows.Forms.DateTimePicker()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txt_res_no = New System.Windows.Forms.TextBox()
        Me.btn_close = New System.Windows.Forms.Button()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.emp_code = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.emp_name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.no_share = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.share_value = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rbs = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dmid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ent_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rbs_int = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.chk_bx = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Panel3.SuspendLayout()
        CType(Me.grid_view, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.SuspendLayout()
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
        Me.Panel3.Location = New System.Drawing.Point(60, 128)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1268, 667)
        Me.Panel3.TabIndex = 234
        '
        'grid_view
        '
        Me.grid_view.AllowUserToAddRows = False
        Me.grid_view.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_view.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grid_view.ColumnHeadersHeight = 37
        Me.grid_view.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.emp_code, Me.emp_name, Me.no_share, Me.share_value, Me.rbs, Me.dmid, Me.ent_id, Me.rbs_int, Me.chk_bx})
        Me.grid_view.GridColor = System.Drawing.SystemColors.ControlDarkDark
        Me.grid_view.Location = New System.Drawing.Point(40, 108)
        Me.grid_view.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.grid_view.Name = "grid_view"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_view.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grid_view.RowHeadersWidth = 62
        Me.grid_view.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grid_view.Size = New System.Drawing.Size(1196, 471)
        Me.grid_view.TabIndex = 240
        '
        'dt
        '
        Me.dt.AutoSize = True
        Me.dt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dt.Location = New System.Drawing.Point(36, 37)
        Me.dt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.dt.Name = "dt"
        Me.dt.Size = New System.Drawing.Size(63, 29)
        Me.dt.TabIndex = 239
        Me.dt.Text = "Date"
        '
        'txt_dt
        '
        Me.txt_dt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_dt.Location = New System.Drawing.Point(106, 31)
        Me.txt_dt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_dt.Name = "txt_dt"
        Me.txt_dt.Size = New System.Drawing.Size(199, 33)
        Me.txt_dt.TabIndex = 238
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(537, 42)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(221, 29)
        Me.Label15.TabIndex = 237
        Me.Label15.Text = "Resolution Number"
        '
        'txt_res_no
        '
        Me.txt_res_no.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_res_no.Location = New System.Drawing.Point(752, 37)
        Me.txt_res_no.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.txt_res_no.Name = "txt_res_no"
        Me.txt_res_no.Size = New System.Drawing.Size(234, 33)
        Me.txt_res_no.TabIndex = 236
        '
        'btn_close
        '
        Me.btn_close.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(104, Byte), Integer))
        Me.btn_close.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_close.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btn_close.Location = New System.Drawing.Point(542, 591)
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
        Me.btn_save.Location = New System.Drawing.Point(393, 591)
        Me.btn_save.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(136, 52)
        Me.btn_save.TabIndex = 143
        Me.btn_save.Text = "Save"
        Me.btn_save.UseVisualStyleBackColor = False
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.GhostWhite
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.Label40)
        Me.Panel5.Location = New System.Drawing.Point(60, 18)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1268, 87)
        Me.Panel5.TabIndex = 233
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(104, Byte), Integer))
        Me.Label40.Location = New System.Drawing.Point(244, 20)
        Me.Label40.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(545, 37)
        Me.Label40.TabIndex = 0
        Me.Label40.Text = "Membership Cancellation Approval"
        '
        'emp_code
        '
        Me.emp_code.HeaderText = "Emp. code"
        Me.emp_code.MinimumWidth = 8
        Me.emp_code.Name = "emp_code"
        Me.emp_code.ReadOnly = True
        Me.emp_code.Width = 80
        '
        'emp_name
        '
        Me.emp_name.HeaderText = "Employee"
        Me.emp_name.MinimumWidth = 8
        Me.emp_name.Name = "emp_name"
        Me.emp_name.ReadOnly = True
        Me.emp_name.Width = 150
        '
        'no_share
        '
        Me.no_share.HeaderText = "No. of shares"
        Me.no_share.MinimumWidth = 8
        Me.no_share.Name = "no_share"
        Me.no_share.ReadOnly = True
        '
        'share_value
        '
        Me.share_value.HeaderText = "Share value"
        Me.share_value.MinimumWidth = 8
        Me.share_value.Name = "share_value"
        Me.share_value.ReadOnly = True
        '
        'rbs
        '
        Me.rbs.HeaderText = "RBS"
        Me.rbs.MinimumWidth = 8
        Me.rbs.Name = "rbs"
        Me.rbs.ReadOnly = True
        '
        'dmid
        '
        Me.dmid.HeaderText = "dmid"
        Me.dmid.MinimumWidth = 8
        Me.dmid.Name = "dmid"
        Me.dmid.Visible = False
        Me.dmid.Width = 150
        '
        'ent_id
        '
        Me.ent_id.HeaderText = "entid"
        Me.ent_id.MinimumWidth = 8
        Me.ent_id.Name = "ent_id"
        Me.ent_id.Visible = False
        Me.ent_id.Width = 150
        '
        'rbs_int
        '
        Me.rbs_int.HeaderText = "RBS Int"
        Me.rbs_int.MinimumWidth = 8
        Me.rbs_int.Name = "rbs_int"
        Me.rbs_int.ReadOnly = True
        Me.rbs_int.Width = 150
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
        'frm_membCancel_approv
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(1584, 872)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "frm_membCancel_approv"
        Me.Text = "frm_membCancel_approv"
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.grid_view, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel3 As Panel
    Friend WithEvents grid_view As DataGridView
    Friend WithEvents dt As Label
    Friend WithEvents txt_dt As DateTimePicker
    Friend WithEvents Label15 As Label
    Friend WithEvents txt_res_no As TextBox
    Friend WithEvents btn_close As Button
    Friend WithEvents btn_save As Button
    Friend WithEvents Panel5 As Panel
    Friend WithEvents Label40 As Label
    Friend WithEvents emp_code As DataGridViewTextBoxColumn
    Friend WithEvents emp_name As DataGridViewTextBoxColumn
    Friend WithEvents no_share As DataGridViewTextBoxColumn
    Friend WithEvents share_value As DataGridViewTextBoxColumn
    Friend WithEvents rbs As DataGridViewTextBoxColumn
    Friend WithEvents dmid As DataGridViewTextBoxColumn
    Friend WithEvents ent_id As DataGridViewTextBoxColumn
    Friend WithEvents rbs_int As DataGridViewTextBoxColumn
    Friend WithEvents chk_bx As DataGridViewCheckBoxColumn
End Class
