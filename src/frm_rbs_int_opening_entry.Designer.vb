<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_rbs_int_opening_entry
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
        Me.cmb_yr = New System.Windows.Forms.ComboBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_tot = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.grid_rbs = New System.Windows.Forms.DataGridView()
        Me.t_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.memb_no = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ent_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ent_name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.amt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.grid_rbs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmb_yr
        '
        Me.cmb_yr.FormattingEnabled = True
        Me.cmb_yr.Location = New System.Drawing.Point(28, 15)
        Me.cmb_yr.Name = "cmb_yr"
        Me.cmb_yr.Size = New System.Drawing.Size(161, 28)
        Me.cmb_yr.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Location = New System.Drawing.Point(12, 23)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(833, 90)
        Me.Panel1.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(220, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(358, 29)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "RBS INTEREST ADJUSTMENT"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.txt_tot)
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Controls.Add(Me.grid_rbs)
        Me.Panel2.Controls.Add(Me.cmb_yr)
        Me.Panel2.Location = New System.Drawing.Point(12, 119)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(830, 838)
        Me.Panel2.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(447, 695)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(92, 29)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "TOTAL"
        '
        'txt_tot
        '
        Me.txt_tot.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_tot.Location = New System.Drawing.Point(561, 692)
        Me.txt_tot.Name = "txt_tot"
        Me.txt_tot.ReadOnly = True
        Me.txt_tot.Size = New System.Drawing.Size(158, 35)
        Me.txt_tot.TabIndex = 3
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(463, 15)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(162, 38)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "SHOW"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'grid_rbs
        '
        Me.grid_rbs.AllowUserToAddRows = False
        Me.grid_rbs.BackgroundColor = System.Drawing.Color.White
        Me.grid_rbs.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_rbs.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.t_id, Me.memb_no, Me.ent_id, Me.ent_name, Me.amt})
        Me.grid_rbs.Location = New System.Drawing.Point(3, 64)
        Me.grid_rbs.Name = "grid_rbs"
        Me.grid_rbs.RowHeadersWidth = 62
        Me.grid_rbs.RowTemplate.Height = 28
        Me.grid_rbs.Size = New System.Drawing.Size(716, 622)
        Me.grid_rbs.TabIndex = 1
        '
        't_id
        '
        Me.t_id.HeaderText = "t_id"
        Me.t_id.MinimumWidth = 8
        Me.t_id.Name = "t_id"
        Me.t_id.ReadOnly = True
        Me.t_id.Visible = False
        Me.t_id.Width = 150
        '
        'memb_no
        '
        Me.memb_no.HeaderText = "M. No"
        Me.memb_no.MinimumWidth = 8
        Me.memb_no.Name = "memb_no"
        Me.memb_no.ReadOnly = True
        Me.memb_no.Width = 50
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
        Me.ent_name.Width = 150
        '
        'amt
        '
        Me.amt.HeaderText = "Interest"
        Me.amt.MinimumWidth = 8
        Me.amt.Name = "amt"
        Me.amt.ReadOnly = True
        Me.amt.Width = 80
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(347, 765)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(162, 38)
        Me.Button2.TabIndex = 4
        Me.Button2.Text = "SUBMIT"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'frm_rbs_int_opening_entry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(1454, 1042)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_rbs_int_opening_entry"
        Me.Text = "frm_rbs_int_opening_entry"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.grid_rbs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents cmb_yr As ComboBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents grid_rbs As DataGridView
    Friend WithEvents t_id As DataGridViewTextBoxColumn
    Friend WithEvents memb_no As DataGridViewTextBoxColumn
    Friend WithEvents ent_id As DataGridViewTextBoxColumn
    Friend WithEvents ent_name As DataGridViewTextBoxColumn
    Friend WithEvents amt As DataGridViewTextBoxColumn
    Friend WithEvents Button1 As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents txt_tot As TextBox
    Friend WithEvents Button2 As Button
End Class
