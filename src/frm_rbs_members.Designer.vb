<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_rbs_members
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.grid_rbs_members = New System.Windows.Forms.DataGridView()
        Me.sl_no = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dm_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.mem_no = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ent_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.emp_code = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.emp_name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.sel = New System.Windows.Forms.DataGridViewButtonColumn()
        CType(Me.grid_rbs_members, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(518, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(303, 32)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "RBS MEMBER SETUP"
        '
        'grid_rbs_members
        '
        Me.grid_rbs_members.AllowUserToAddRows = False
        Me.grid_rbs_members.BackgroundColor = System.Drawing.Color.White
        Me.grid_rbs_members.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_rbs_members.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.sl_no, Me.dm_id, Me.mem_no, Me.ent_id, Me.emp_code, Me.emp_name, Me.sel})
        Me.grid_rbs_members.Location = New System.Drawing.Point(152, 134)
        Me.grid_rbs_members.Name = "grid_rbs_members"
        Me.grid_rbs_members.RowHeadersWidth = 62
        Me.grid_rbs_members.RowTemplate.Height = 28
        Me.grid_rbs_members.Size = New System.Drawing.Size(1042, 659)
        Me.grid_rbs_members.TabIndex = 1
        '
        'sl_no
        '
        Me.sl_no.HeaderText = "Sl"
        Me.sl_no.MinimumWidth = 8
        Me.sl_no.Name = "sl_no"
        Me.sl_no.ReadOnly = True
        Me.sl_no.Width = 50
        '
        'dm_id
        '
        Me.dm_id.HeaderText = "dm_id"
        Me.dm_id.MinimumWidth = 8
        Me.dm_id.Name = "dm_id"
        Me.dm_id.ReadOnly = True
        Me.dm_id.Visible = False
        Me.dm_id.Width = 150
        '
        'mem_no
        '
        Me.mem_no.HeaderText = "M No."
        Me.mem_no.MinimumWidth = 8
        Me.mem_no.Name = "mem_no"
        Me.mem_no.ReadOnly = True
        Me.mem_no.Width = 80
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
        'emp_code
        '
        Me.emp_code.HeaderText = "E No."
        Me.emp_code.MinimumWidth = 8
        Me.emp_code.Name = "emp_code"
        Me.emp_code.ReadOnly = True
        Me.emp_code.Width = 80
        '
        'emp_name
        '
        Me.emp_name.HeaderText = "Name"
        Me.emp_name.MinimumWidth = 8
        Me.emp_name.Name = "emp_name"
        Me.emp_name.ReadOnly = True
        Me.emp_name.Width = 250
        '
        'sel
        '
        Me.sel.HeaderText = ""
        Me.sel.MinimumWidth = 8
        Me.sel.Name = "sel"
        Me.sel.ReadOnly = True
        Me.sel.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.sel.Width = 150
        '
        'frm_rbs_members
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(1614, 891)
        Me.Controls.Add(Me.grid_rbs_members)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_rbs_members"
        Me.Text = "frm_rbs_members"
        CType(Me.grid_rbs_members, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents grid_rbs_members As DataGridView
    Friend WithEvents sl_no As DataGridViewTextBoxColumn
    Friend WithEvents dm_id As DataGridViewTextBoxColumn
    Friend WithEvents mem_no As DataGridViewTextBoxColumn
    Friend WithEvents ent_id As DataGridViewTextBoxColumn
    Friend WithEvents emp_code As DataGridViewTextBoxColumn
    Friend WithEvents emp_name As DataGridViewTextBoxColumn
    Friend WithEvents sel As DataGridViewButtonColumn
End Class
