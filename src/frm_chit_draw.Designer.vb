<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_chit_draw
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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.panel1 = New System.Windows.Forms.Panel()
        Me.btn_close = New System.Windows.Forms.Button()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.grid_view = New System.Windows.Forms.DataGridView()
        Me.txt_chit_amnt = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmb_chit = New System.Windows.Forms.ComboBox()
        Me.dt = New System.Windows.Forms.Label()
        Me.txt_dt = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.grid_view2 = New System.Windows.Forms.DataGridView()
        Me.membno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.entid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.membname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dm_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btn_delete = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.cmb_chit2 = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.chk_bx = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.memb_no = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ent_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.chit_memb = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dmid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.chit_member_no = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel5.SuspendLayout()
        Me.panel1.SuspendLayout()
        CType(Me.grid_view, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.grid_view2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.Label40.Location = New System.Drawing.Point(548, 18)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(338, 37)
        Me.Label40.TabIndex = 0
        Me.Label40.Text = "MEMBERS FOR LOT"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.GhostWhite
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.Label40)
        Me.Panel5.Location = New System.Drawing.Point(38, 18)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1462, 74)
        Me.Panel5.TabIndex = 37
        '
        'panel1
        '
        Me.panel1.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panel1.Controls.Add(Me.btn_close)
        Me.panel1.Controls.Add(Me.btn_save)
        Me.panel1.Controls.Add(Me.grid_view)
        Me.panel1.Controls.Add(Me.txt_chit_amnt)
        Me.panel1.Controls.Add(Me.Label8)
        Me.panel1.Controls.Add(Me.cmb_chit)
        Me.panel1.Controls.Add(Me.dt)
        Me.panel1.Controls.Add(Me.txt_dt)
        Me.panel1.Controls.Add(Me.Label2)
        Me.panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panel1.Location = New System.Drawing.Point(38, 131)
        Me.panel1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(712, 807)
        Me.panel1.TabIndex = 40
        '
        'btn_close
        '
        Me.btn_close.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_close.Location = New System.Drawing.Point(333, 734)
        Me.btn_close.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btn_close.Name = "btn_close"
        Me.btn_close.Size = New System.Drawing.Size(126, 49)
        Me.btn_close.TabIndex = 171
        Me.btn_close.Text = "Close"
        Me.btn_close.UseVisualStyleBackColor = True
        '
        'btn_save
        '
        Me.btn_save.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_save.Location = New System.Drawing.Point(180, 734)
        Me.btn_save.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(126, 49)
        Me.btn_save.TabIndex = 170
        Me.btn_save.Text = "Save"
        Me.btn_save.UseVisualStyleBackColor = True
        '
        'grid_view
        '
        Me.grid_view.AllowUserToAddRows = False
        Me.grid_view.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_view.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grid_view.ColumnHeadersHeight = 32
        Me.grid_view.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.chk_bx, Me.memb_no, Me.ent_id, Me.chit_memb, Me.dmid, Me.chit_member_no})
        Me.grid_view.Location = New System.Drawing.Point(9, 125)
        Me.grid_view.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.grid_view.Name = "grid_view"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_view.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grid_view.RowHeadersWidth = 62
        Me.grid_view.Size = New System.Drawing.Size(681, 591)
        Me.grid_view.TabIndex = 169
        '
        'txt_chit_amnt
        '
        Me.txt_chit_amnt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_chit_amnt.Location = New System.Drawing.Point(542, 57)
        Me.txt_chit_amnt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_chit_amnt.Name = "txt_chit_amnt"
        Me.txt_chit_amnt.ReadOnly = True
        Me.txt_chit_amnt.Size = New System.Drawing.Size(146, 30)
        Me.txt_chit_amnt.TabIndex = 166
        Me.txt_chit_amnt.Text = " "
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label8.Location = New System.Drawing.Point(544, 29)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(119, 22)
        Me.Label8.TabIndex = 168
        Me.Label8.Text = "Chit Amount"
        '
        'cmb_chit
        '
        Me.cmb_chit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_chit.FormattingEnabled = True
        Me.cmb_chit.Location = New System.Drawing.Point(225, 54)
        Me.cmb_chit.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.cmb_chit.Name = "cmb_chit"
        Me.cmb_chit.Size = New System.Drawing.Size(304, 33)
        Me.cmb_chit.TabIndex = 161
        '
        'dt
        '
        Me.dt.AutoSize = True
        Me.dt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dt.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.dt.Location = New System.Drawing.Point(33, 26)
        Me.dt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.dt.Name = "dt"
        Me.dt.Size = New System.Drawing.Size(52, 22)
        Me.dt.TabIndex = 73
        Me.dt.Text = "Date"
        '
        'txt_dt
        '
        Me.txt_dt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_dt.Location = New System.Drawing.Point(38, 54)
        Me.txt_dt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_dt.Name = "txt_dt"
        Me.txt_dt.Size = New System.Drawing.Size(175, 33)
        Me.txt_dt.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label2.Location = New System.Drawing.Point(231, 26)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(103, 22)
        Me.Label2.TabIndex = 27
        Me.Label2.Text = "Chit Name"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.grid_view2)
        Me.Panel2.Controls.Add(Me.cmb_chit2)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.Location = New System.Drawing.Point(788, 131)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(712, 807)
        Me.Panel2.TabIndex = 172
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft YaHei", 11.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label1.Location = New System.Drawing.Point(208, 8)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(290, 30)
        Me.Label1.TabIndex = 170
        Me.Label1.Text = "Current Members for Lot"
        '
        'grid_view2
        '
        Me.grid_view2.AllowUserToAddRows = False
        Me.grid_view2.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_view2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.grid_view2.ColumnHeadersHeight = 32
        Me.grid_view2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.membno, Me.entid, Me.membname, Me.dm_id, Me.btn_delete})
        Me.grid_view2.Location = New System.Drawing.Point(28, 125)
        Me.grid_view2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.grid_view2.Name = "grid_view2"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_view2.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.grid_view2.RowHeadersWidth = 62
        Me.grid_view2.Size = New System.Drawing.Size(652, 591)
        Me.grid_view2.TabIndex = 169
        '
        'membno
        '
        Me.membno.HeaderText = "Member No."
        Me.membno.MinimumWidth = 8
        Me.membno.Name = "membno"
        Me.membno.ReadOnly = True
        Me.membno.Width = 90
        '
        'entid
        '
        Me.entid.HeaderText = "entid"
        Me.entid.MinimumWidth = 8
        Me.entid.Name = "entid"
        Me.entid.Visible = False
        Me.entid.Width = 150
        '
        'membname
        '
        Me.membname.HeaderText = "Chit Members"
        Me.membname.MinimumWidth = 8
        Me.membname.Name = "membname"
        Me.membname.ReadOnly = True
        Me.membname.Width = 240
        '
        'dm_id
        '
        Me.dm_id.HeaderText = "dmid"
        Me.dm_id.MinimumWidth = 8
        Me.dm_id.Name = "dm_id"
        Me.dm_id.Visible = False
        Me.dm_id.Width = 60
        '
        'btn_delete
        '
        Me.btn_delete.HeaderText = ""
        Me.btn_delete.MinimumWidth = 8
        Me.btn_delete.Name = "btn_delete"
        Me.btn_delete.Width = 60
        '
        'cmb_chit2
        '
        Me.cmb_chit2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_chit2.FormattingEnabled = True
        Me.cmb_chit2.Location = New System.Drawing.Point(170, 62)
        Me.cmb_chit2.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.cmb_chit2.Name = "cmb_chit2"
        Me.cmb_chit2.Size = New System.Drawing.Size(304, 33)
        Me.cmb_chit2.TabIndex = 161
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label4.Location = New System.Drawing.Point(42, 69)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(103, 22)
        Me.Label4.TabIndex = 27
        Me.Label4.Text = "Chit Name"
        '
        'chk_bx
        '
        Me.chk_bx.HeaderText = ""
        Me.chk_bx.MinimumWidth = 8
        Me.chk_bx.Name = "chk_bx"
        Me.chk_bx.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.chk_bx.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.chk_bx.Width = 60
        '
        'memb_no
        '
        Me.memb_no.HeaderText = "Member No."
        Me.memb_no.MinimumWidth = 8
        Me.memb_no.Name = "memb_no"
        Me.memb_no.ReadOnly = True
        Me.memb_no.Width = 90
        '
        'ent_id
        '
        Me.ent_id.HeaderText = "entid"
        Me.ent_id.MinimumWidth = 8
        Me.ent_id.Name = "ent_id"
        Me.ent_id.Visible = False
        Me.ent_id.Width = 150
        '
        'chit_memb
        '
        Me.chit_memb.HeaderText = "Chit Members"
        Me.chit_memb.MinimumWidth = 8
        Me.chit_memb.Name = "chit_memb"
        Me.chit_memb.ReadOnly = True
        Me.chit_memb.Width = 255
        '
        'dmid
        '
        Me.dmid.HeaderText = "Column1"
        Me.dmid.MinimumWidth = 8
        Me.dmid.Name = "dmid"
        Me.dmid.Visible = False
        Me.dmid.Width = 60
        '
        'chit_member_no
        '
        Me.chit_member_no.HeaderText = "chit_member_no"
        Me.chit_member_no.MinimumWidth = 8
        Me.chit_member_no.Name = "chit_member_no"
        Me.chit_member_no.ReadOnly = True
        Me.chit_member_no.Visible = False
        Me.chit_member_no.Width = 150
        '
        'frm_chit_draw
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(1600, 1011)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.panel1)
        Me.Controls.Add(Me.Panel5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "frm_chit_draw"
        Me.Text = "chit_draw"
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.panel1.ResumeLayout(False)
        Me.panel1.PerformLayout()
        CType(Me.grid_view, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.grid_view2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label40 As Label
    Friend WithEvents Panel5 As Panel
    Friend WithEvents panel1 As Panel
    Friend WithEvents txt_chit_amnt As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents cmb_chit As ComboBox
    Friend WithEvents dt As Label
    Friend WithEvents txt_dt As DateTimePicker
    Friend WithEvents Label2 As Label
    Friend WithEvents grid_view As DataGridView
    Friend WithEvents btn_close As Button
    Friend WithEvents btn_save As Button
    Friend WithEvents Panel2 As Panel
    Friend WithEvents grid_view2 As DataGridView
    Friend WithEvents cmb_chit2 As ComboBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents membno As DataGridViewTextBoxColumn
    Friend WithEvents entid As DataGridViewTextBoxColumn
    Friend WithEvents membname As DataGridViewTextBoxColumn
    Friend WithEvents dm_id As DataGridViewTextBoxColumn
    Friend WithEvents btn_delete As DataGridViewButtonColumn
    Friend WithEvents chk_bx As DataGridViewCheckBoxColumn
    Friend WithEvents memb_no As DataGridViewTextBoxColumn
    Friend WithEvents ent_id As DataGridViewTextBoxColumn
    Friend WithEvents chit_memb As DataGridViewTextBoxColumn
    Friend WithEvents dmid As DataGridViewTextBoxColumn
    Friend WithEvents chit_member_no As DataGridViewTextBoxColumn
End Class
