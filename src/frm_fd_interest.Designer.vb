<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_fd_interest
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txt_dt = New System.Windows.Forms.ComboBox()
        Me.rad_rbs = New System.Windows.Forms.RadioButton()
        Me.rad_rd = New System.Windows.Forms.RadioButton()
        Me.rad_fd = New System.Windows.Forms.RadioButton()
        Me.txt_tot = New System.Windows.Forms.TextBox()
        Me.dt = New System.Windows.Forms.Label()
        Me.btn_close = New System.Windows.Forms.Button()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.grid_view = New System.Windows.Forms.DataGridView()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.fd_no = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ent_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dep_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.depositor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.last_paid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.amnt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.intrst_amnt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btn_delete = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Panel1.SuspendLayout()
        CType(Me.grid_view, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.txt_dt)
        Me.Panel1.Controls.Add(Me.rad_rbs)
        Me.Panel1.Controls.Add(Me.rad_rd)
        Me.Panel1.Controls.Add(Me.rad_fd)
        Me.Panel1.Controls.Add(Me.txt_tot)
        Me.Panel1.Controls.Add(Me.dt)
        Me.Panel1.Controls.Add(Me.btn_close)
        Me.Panel1.Controls.Add(Me.btn_save)
        Me.Panel1.Controls.Add(Me.grid_view)
        Me.Panel1.Location = New System.Drawing.Point(15, 98)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1314, 894)
        Me.Panel1.TabIndex = 49
        '
        'txt_dt
        '
        Me.txt_dt.FormattingEnabled = True
        Me.txt_dt.Location = New System.Drawing.Point(96, 25)
        Me.txt_dt.Name = "txt_dt"
        Me.txt_dt.Size = New System.Drawing.Size(172, 28)
        Me.txt_dt.TabIndex = 80
        '
        'rad_rbs
        '
        Me.rad_rbs.AutoSize = True
        Me.rad_rbs.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_rbs.Location = New System.Drawing.Point(810, 24)
        Me.rad_rbs.Name = "rad_rbs"
        Me.rad_rbs.Size = New System.Drawing.Size(146, 29)
        Me.rad_rbs.TabIndex = 79
        Me.rad_rbs.TabStop = True
        Me.rad_rbs.Text = "RBS Interest"
        Me.rad_rbs.UseVisualStyleBackColor = True
        '
        'rad_rd
        '
        Me.rad_rd.AutoSize = True
        Me.rad_rd.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_rd.Location = New System.Drawing.Point(620, 24)
        Me.rad_rd.Name = "rad_rd"
        Me.rad_rd.Size = New System.Drawing.Size(133, 29)
        Me.rad_rd.TabIndex = 78
        Me.rad_rd.TabStop = True
        Me.rad_rd.Text = "RD Interest"
        Me.rad_rd.UseVisualStyleBackColor = True
        '
        'rad_fd
        '
        Me.rad_fd.AutoSize = True
        Me.rad_fd.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_fd.Location = New System.Drawing.Point(430, 24)
        Me.rad_fd.Name = "rad_fd"
        Me.rad_fd.Size = New System.Drawing.Size(132, 29)
        Me.rad_fd.TabIndex = 77
        Me.rad_fd.TabStop = True
        Me.rad_fd.Text = "FD Interest"
        Me.rad_fd.UseVisualStyleBackColor = True
        '
        'txt_tot
        '
        Me.txt_tot.Location = New System.Drawing.Point(1067, 745)
        Me.txt_tot.Name = "txt_tot"
        Me.txt_tot.Size = New System.Drawing.Size(196, 26)
        Me.txt_tot.TabIndex = 76
        '
        'dt
        '
        Me.dt.AutoSize = True
        Me.dt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dt.Location = New System.Drawing.Point(37, 31)
        Me.dt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.dt.Name = "dt"
        Me.dt.Size = New System.Drawing.Size(52, 22)
        Me.dt.TabIndex = 75
        Me.dt.Text = "Date"
        '
        'btn_close
        '
        Me.btn_close.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(104, Byte), Integer))
        Me.btn_close.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_close.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btn_close.Location = New System.Drawing.Point(614, 792)
        Me.btn_close.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btn_close.Name = "btn_close"
        Me.btn_close.Size = New System.Drawing.Size(142, 55)
        Me.btn_close.TabIndex = 72
        Me.btn_close.Text = "Close"
        Me.btn_close.UseVisualStyleBackColor = False
        '
        'btn_save
        '
        Me.btn_save.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(104, Byte), Integer))
        Me.btn_save.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_save.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btn_save.Location = New System.Drawing.Point(464, 792)
        Me.btn_save.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(142, 55)
        Me.btn_save.TabIndex = 71
        Me.btn_save.Text = "Save"
        Me.btn_save.UseVisualStyleBackColor = False
        '
        'grid_view
        '
        Me.grid_view.AllowUserToAddRows = False
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.grid_view.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grid_view.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.ActiveCaption
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_view.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grid_view.ColumnHeadersHeight = 32
        Me.grid_view.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.fd_no, Me.ent_id, Me.dep_id, Me.depositor, Me.last_paid, Me.amnt, Me.rate, Me.intrst_amnt, Me.tid, Me.btn_delete})
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_view.DefaultCellStyle = DataGridViewCellStyle6
        Me.grid_view.Location = New System.Drawing.Point(28, 86)
        Me.grid_view.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.grid_view.Name = "grid_view"
        Me.grid_view.RightToLeft = System.Windows.Forms.RightToLeft.No
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_view.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.grid_view.RowHeadersWidth = 51
        Me.grid_view.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grid_view.Size = New System.Drawing.Size(1235, 651)
        Me.grid_view.TabIndex = 2
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.GhostWhite
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.Label40)
        Me.Panel5.Location = New System.Drawing.Point(15, 10)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1314, 77)
        Me.Panel5.TabIndex = 48
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.Label40.Location = New System.Drawing.Point(675, 15)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(185, 37)
        Me.Label40.TabIndex = 0
        Me.Label40.Text = "FD Interest"
        '
        'fd_no
        '
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Black
        Me.fd_no.DefaultCellStyle = DataGridViewCellStyle8
        Me.fd_no.HeaderText = "FD No."
        Me.fd_no.MinimumWidth = 6
        Me.fd_no.Name = "fd_no"
        Me.fd_no.Width = 125
        '
        'ent_id
        '
        Me.ent_id.HeaderText = "entid"
        Me.ent_id.MinimumWidth = 6
        Me.ent_id.Name = "ent_id"
        Me.ent_id.Visible = False
        Me.ent_id.Width = 125
        '
        'dep_id
        '
        Me.dep_id.HeaderText = "dep id"
        Me.dep_id.MinimumWidth = 6
        Me.dep_id.Name = "dep_id"
        Me.dep_id.Visible = False
        Me.dep_id.Width = 125
        '
        'depositor
        '
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        Me.depositor.DefaultCellStyle = DataGridViewCellStyle9
        Me.depositor.HeaderText = "Depositor"
        Me.depositor.MinimumWidth = 6
        Me.depositor.Name = "depositor"
        Me.depositor.Width = 200
        '
        'last_paid
        '
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        Me.last_paid.DefaultCellStyle = DataGridViewCellStyle2
        Me.last_paid.HeaderText = "Last Paid"
        Me.last_paid.MinimumWidth = 6
        Me.last_paid.Name = "last_paid"
        '
        'amnt
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Black
        Me.amnt.DefaultCellStyle = DataGridViewCellStyle10
        Me.amnt.HeaderText = "FD Amount"
        Me.amnt.MinimumWidth = 6
        Me.amnt.Name = "amnt"
        Me.amnt.Width = 80
        '
        'rate
        '
        Me.rate.HeaderText = "Int. Rate"
        Me.rate.MinimumWidth = 8
        Me.rate.Name = "rate"
        Me.rate.ReadOnly = True
        Me.rate.Width = 50
        '
        'intrst_amnt
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.intrst_amnt.DefaultCellStyle = DataGridViewCellStyle4
        Me.intrst_amnt.HeaderText = "Interest(Rs)"
        Me.intrst_amnt.MinimumWidth = 6
        Me.intrst_amnt.Name = "intrst_amnt"
        Me.intrst_amnt.Width = 80
        '
        'tid
        '
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.tid.DefaultCellStyle = DataGridViewCellStyle5
        Me.tid.HeaderText = "Column1"
        Me.tid.MinimumWidth = 6
        Me.tid.Name = "tid"
        Me.tid.Visible = False
        Me.tid.Width = 60
        '
        'btn_delete
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.Color.Black
        Me.btn_delete.DefaultCellStyle = DataGridViewCellStyle11
        Me.btn_delete.HeaderText = ""
        Me.btn_delete.MinimumWidth = 6
        Me.btn_delete.Name = "btn_delete"
        Me.btn_delete.Visible = False
        Me.btn_delete.Width = 50
        '
        'frm_fd_interest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1946, 1036)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frm_fd_interest"
        Me.Text = "frm_fd_interest"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.grid_view, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel5 As Panel
    Friend WithEvents Label40 As Label
    Friend WithEvents btn_close As Button
    Friend WithEvents btn_save As Button
    Friend WithEvents dt As Label
    Friend WithEvents grid_view As DataGridView
    Friend WithEvents txt_tot As TextBox
    Friend WithEvents rad_rbs As RadioButton
    Friend WithEvents rad_rd As RadioButton
    Friend WithEvents rad_fd As RadioButton
    Friend WithEvents txt_dt As ComboBox
    Friend WithEvents fd_no As DataGridViewTextBoxColumn
    Friend WithEvents ent_id As DataGridViewTextBoxColumn
    Friend WithEvents dep_id As DataGridViewTextBoxColumn
    Friend WithEvents depositor As DataGridViewTextBoxColumn
    Friend WithEvents last_paid As DataGridViewTextBoxColumn
    Friend WithEvents amnt As DataGridViewTextBoxColumn
    Friend WithEvents rate As DataGridViewTextBoxColumn
    Friend WithEvents intrst_amnt As DataGridViewTextBoxColumn
    Friend WithEvents tid As DataGridViewTextBoxColumn
    Friend WithEvents btn_delete As DataGridViewButtonColumn
End Class
