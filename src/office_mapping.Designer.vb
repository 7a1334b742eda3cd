<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class office_mapping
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
        Me.cmb_memb = New System.Windows.Forms.ComboBox()
        Me.cmb_office = New System.Windows.Forms.ComboBox()
        Me.grid_office = New System.Windows.Forms.DataGridView()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.sl = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dm_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ent_name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ent_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.memb_no = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.office_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.office_name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.del = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.grid_office, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmb_memb
        '
        Me.cmb_memb.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_memb.FormattingEnabled = True
        Me.cmb_memb.Location = New System.Drawing.Point(476, 114)
        Me.cmb_memb.Name = "cmb_memb"
        Me.cmb_memb.Size = New System.Drawing.Size(459, 37)
        Me.cmb_memb.TabIndex = 0
        '
        'cmb_office
        '
        Me.cmb_office.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_office.FormattingEnabled = True
        Me.cmb_office.Location = New System.Drawing.Point(138, 114)
        Me.cmb_office.Name = "cmb_office"
        Me.cmb_office.Size = New System.Drawing.Size(332, 37)
        Me.cmb_office.TabIndex = 1
        '
        'grid_office
        '
        Me.grid_office.AllowUserToAddRows = False
        Me.grid_office.BackgroundColor = System.Drawing.Color.White
        Me.grid_office.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_office.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.sl, Me.dm_id, Me.ent_name, Me.ent_id, Me.memb_no, Me.office_id, Me.office_name, Me.del})
        Me.grid_office.Location = New System.Drawing.Point(138, 172)
        Me.grid_office.Name = "grid_office"
        Me.grid_office.RowHeadersWidth = 62
        Me.grid_office.RowTemplate.Height = 28
        Me.grid_office.Size = New System.Drawing.Size(973, 652)
        Me.grid_office.TabIndex = 2
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(987, 109)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(124, 46)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "ADD"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'sl
        '
        Me.sl.HeaderText = "SL"
        Me.sl.MinimumWidth = 8
        Me.sl.Name = "sl"
        Me.sl.ReadOnly = True
        Me.sl.Width = 50
        '
        'dm_id
        '
        Me.dm_id.HeaderText = "dmid"
        Me.dm_id.MinimumWidth = 8
        Me.dm_id.Name = "dm_id"
        Me.dm_id.ReadOnly = True
        Me.dm_id.Visible = False
        Me.dm_id.Width = 150
        '
        'ent_name
        '
        Me.ent_name.HeaderText = "Name"
        Me.ent_name.MinimumWidth = 8
        Me.ent_name.Name = "ent_name"
        Me.ent_name.ReadOnly = True
        Me.ent_name.Width = 200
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
        'memb_no
        '
        Me.memb_no.HeaderText = "Mem No."
        Me.memb_no.MinimumWidth = 8
        Me.memb_no.Name = "memb_no"
        Me.memb_no.ReadOnly = True
        Me.memb_no.Width = 80
        '
        'office_id
        '
        Me.office_id.HeaderText = "office_id"
        Me.office_id.MinimumWidth = 8
        Me.office_id.Name = "office_id"
        Me.office_id.ReadOnly = True
        Me.office_id.Visible = False
        Me.office_id.Width = 150
        '
        'office_name
        '
        Me.office_name.HeaderText = "Office"
        Me.office_name.MinimumWidth = 8
        Me.office_name.Name = "office_name"
        Me.office_name.ReadOnly = True
        Me.office_name.Width = 150
        '
        'del
        '
        Me.del.HeaderText = ""
        Me.del.MinimumWidth = 8
        Me.del.Name = "del"
        Me.del.Width = 30
        '
        'office_mapping
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(1341, 901)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.grid_office)
        Me.Controls.Add(Me.cmb_office)
        Me.Controls.Add(Me.cmb_memb)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "office_mapping"
        Me.Text = "office_mapping"
        CType(Me.grid_office, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents cmb_memb As ComboBox
    Friend WithEvents cmb_office As ComboBox
    Friend WithEvents grid_office As DataGridView
    Friend WithEvents Button1 As Button
    Friend WithEvents sl As DataGridViewTextBoxColumn
    Friend WithEvents dm_id As DataGridViewTextBoxColumn
    Friend WithEvents ent_name As DataGridViewTextBoxColumn
    Friend WithEvents ent_id As DataGridViewTextBoxColumn
    Friend WithEvents memb_no As DataGridViewTextBoxColumn
    Friend WithEvents office_id As DataGridViewTextBoxColumn
    Friend WithEvents office_name As DataGridViewTextBoxColumn
    Friend WithEvents del As DataGridViewTextBoxColumn
End Class
