<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class statutary_payee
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
        Me.dt1 = New System.Windows.Forms.DateTimePicker()
        Me.txt_dm_id = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.grid_show = New System.Windows.Forms.DataGridView()
        Me.dm_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ent_name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.o_name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.del = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.txt_office = New System.Windows.Forms.TextBox()
        Me.txt_name = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ent_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1.SuspendLayout()
        CType(Me.grid_show, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'dt1
        '
        Me.dt1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dt1.Location = New System.Drawing.Point(155, 29)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(200, 35)
        Me.dt1.TabIndex = 0
        '
        'txt_dm_id
        '
        Me.txt_dm_id.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_dm_id.Location = New System.Drawing.Point(397, 287)
        Me.txt_dm_id.Name = "txt_dm_id"
        Me.txt_dm_id.Size = New System.Drawing.Size(100, 35)
        Me.txt_dm_id.TabIndex = 2
        Me.txt_dm_id.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.grid_show)
        Me.Panel1.Location = New System.Drawing.Point(675, 105)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(721, 582)
        Me.Panel1.TabIndex = 3
        '
        'grid_show
        '
        Me.grid_show.AllowUserToAddRows = False
        Me.grid_show.BackgroundColor = System.Drawing.Color.White
        Me.grid_show.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_show.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dm_id, Me.ent_name, Me.o_name, Me.del, Me.ent_id})
        Me.grid_show.Location = New System.Drawing.Point(3, 6)
        Me.grid_show.Name = "grid_show"
        Me.grid_show.RowHeadersWidth = 62
        Me.grid_show.RowTemplate.Height = 28
        Me.grid_show.Size = New System.Drawing.Size(713, 574)
        Me.grid_show.TabIndex = 0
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
        'ent_name
        '
        Me.ent_name.HeaderText = "Name"
        Me.ent_name.MinimumWidth = 8
        Me.ent_name.Name = "ent_name"
        Me.ent_name.ReadOnly = True
        Me.ent_name.Width = 200
        '
        'o_name
        '
        Me.o_name.HeaderText = "Office"
        Me.o_name.MinimumWidth = 8
        Me.o_name.Name = "o_name"
        Me.o_name.ReadOnly = True
        Me.o_name.Width = 150
        '
        'del
        '
        Me.del.HeaderText = ""
        Me.del.MinimumWidth = 8
        Me.del.Name = "del"
        Me.del.ReadOnly = True
        Me.del.Width = 50
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.btn_save)
        Me.Panel2.Controls.Add(Me.txt_office)
        Me.Panel2.Controls.Add(Me.txt_dm_id)
        Me.Panel2.Controls.Add(Me.txt_name)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.dt1)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Location = New System.Drawing.Point(54, 105)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(615, 582)
        Me.Panel2.TabIndex = 4
        '
        'btn_save
        '
        Me.btn_save.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_save.Location = New System.Drawing.Point(155, 394)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(138, 62)
        Me.btn_save.TabIndex = 7
        Me.btn_save.Text = "SAVE"
        Me.btn_save.UseVisualStyleBackColor = True
        '
        'txt_office
        '
        Me.txt_office.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_office.Location = New System.Drawing.Point(155, 204)
        Me.txt_office.Name = "txt_office"
        Me.txt_office.Size = New System.Drawing.Size(440, 35)
        Me.txt_office.TabIndex = 6
        '
        'txt_name
        '
        Me.txt_name.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_name.Location = New System.Drawing.Point(155, 116)
        Me.txt_name.Name = "txt_name"
        Me.txt_name.Size = New System.Drawing.Size(440, 35)
        Me.txt_name.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(23, 210)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(76, 29)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Office"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(23, 116)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(78, 29)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Name"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(23, 29)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 29)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Date"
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
        'statutary_payee
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(1438, 889)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "statutary_payee"
        Me.Text = "statutary_payee"
        Me.Panel1.ResumeLayout(False)
        CType(Me.grid_show, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents dt1 As DateTimePicker
    Friend WithEvents txt_dm_id As TextBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents txt_office As TextBox
    Friend WithEvents txt_name As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents btn_save As Button
    Friend WithEvents grid_show As DataGridView
    Friend WithEvents dm_id As DataGridViewTextBoxColumn
    Friend WithEvents ent_name As DataGridViewTextBoxColumn
    Friend WithEvents o_name As DataGridViewTextBoxColumn
    Friend WithEvents del As DataGridViewButtonColumn
    Friend WithEvents ent_id As DataGridViewTextBoxColumn
End Class
