<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_rd_repay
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
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txt_entid = New System.Windows.Forms.TextBox()
        Me.label_deposit = New System.Windows.Forms.Label()
        Me.cmb_rd = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_membno = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txt_ent_name = New System.Windows.Forms.TextBox()
        Me.txt_phone = New System.Windows.Forms.TextBox()
        Me.grid_view = New System.Windows.Forms.DataGridView()
        Me.rd_no = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rd_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.st_dt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.mt_dt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rd_amnt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.int_amnt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.mt_amnt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btn_slct = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2.SuspendLayout()
        CType(Me.grid_view, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.txt_entid)
        Me.Panel2.Controls.Add(Me.label_deposit)
        Me.Panel2.Controls.Add(Me.cmb_rd)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.txt_membno)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.txt_ent_name)
        Me.Panel2.Controls.Add(Me.txt_phone)
        Me.Panel2.Controls.Add(Me.grid_view)
        Me.Panel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.Location = New System.Drawing.Point(25, 106)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1313, 871)
        Me.Panel2.TabIndex = 236
        Me.Panel2.UseWaitCursor = True
        '
        'txt_entid
        '
        Me.txt_entid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_entid.Location = New System.Drawing.Point(550, 118)
        Me.txt_entid.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_entid.Name = "txt_entid"
        Me.txt_entid.Size = New System.Drawing.Size(114, 30)
        Me.txt_entid.TabIndex = 361
        Me.txt_entid.UseWaitCursor = True
        Me.txt_entid.Visible = False
        '
        'label_deposit
        '
        Me.label_deposit.AutoSize = True
        Me.label_deposit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label_deposit.ForeColor = System.Drawing.Color.Black
        Me.label_deposit.Location = New System.Drawing.Point(92, 129)
        Me.label_deposit.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label_deposit.Name = "label_deposit"
        Me.label_deposit.Size = New System.Drawing.Size(100, 22)
        Me.label_deposit.TabIndex = 360
        Me.label_deposit.Text = "Select RD"
        Me.label_deposit.UseWaitCursor = True
        '
        'cmb_rd
        '
        Me.cmb_rd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_rd.FormattingEnabled = True
        Me.cmb_rd.Location = New System.Drawing.Point(226, 119)
        Me.cmb_rd.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.cmb_rd.Name = "cmb_rd"
        Me.cmb_rd.Size = New System.Drawing.Size(194, 30)
        Me.cmb_rd.TabIndex = 4
        Me.cmb_rd.UseWaitCursor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(37, 51)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(155, 22)
        Me.Label2.TabIndex = 358
        Me.Label2.Text = "Member Number"
        Me.Label2.UseWaitCursor = True
        '
        'txt_membno
        '
        Me.txt_membno.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_membno.Location = New System.Drawing.Point(226, 41)
        Me.txt_membno.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_membno.Name = "txt_membno"
        Me.txt_membno.Size = New System.Drawing.Size(196, 30)
        Me.txt_membno.TabIndex = 1
        Me.txt_membno.UseWaitCursor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(904, 51)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(104, 22)
        Me.Label9.TabIndex = 357
        Me.Label9.Text = "Phone No."
        Me.Label9.UseWaitCursor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(469, 51)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(67, 22)
        Me.Label8.TabIndex = 356
        Me.Label8.Text = " Name"
        Me.Label8.UseWaitCursor = True
        '
        'txt_ent_name
        '
        Me.txt_ent_name.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ent_name.Location = New System.Drawing.Point(550, 40)
        Me.txt_ent_name.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_ent_name.Name = "txt_ent_name"
        Me.txt_ent_name.ReadOnly = True
        Me.txt_ent_name.Size = New System.Drawing.Size(298, 31)
        Me.txt_ent_name.TabIndex = 2
        Me.txt_ent_name.Text = " "
        Me.txt_ent_name.UseWaitCursor = True
        '
        'txt_phone
        '
        Me.txt_phone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_phone.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_phone.Location = New System.Drawing.Point(1018, 40)
        Me.txt_phone.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_phone.Name = "txt_phone"
        Me.txt_phone.ReadOnly = True
        Me.txt_phone.Size = New System.Drawing.Size(194, 31)
        Me.txt_phone.TabIndex = 3
        Me.txt_phone.Text = " "
        Me.txt_phone.UseWaitCursor = True
        '
        'grid_view
        '
        Me.grid_view.AllowUserToAddRows = False
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.grid_view.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.grid_view.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_view.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grid_view.ColumnHeadersHeight = 34
        Me.grid_view.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.rd_no, Me.rd_id, Me.st_dt, Me.mt_dt, Me.rd_amnt, Me.int_amnt, Me.mt_amnt, Me.btn_slct})
        Me.grid_view.Enabled = False
        Me.grid_view.Location = New System.Drawing.Point(40, 239)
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
        Me.grid_view.RowHeadersWidth = 51
        Me.grid_view.Size = New System.Drawing.Size(1172, 472)
        Me.grid_view.TabIndex = 5
        Me.grid_view.UseWaitCursor = True
        '
        'rd_no
        '
        Me.rd_no.HeaderText = "RD No."
        Me.rd_no.MinimumWidth = 6
        Me.rd_no.Name = "rd_no"
        Me.rd_no.ReadOnly = True
        Me.rd_no.Width = 120
        '
        'rd_id
        '
        Me.rd_id.HeaderText = "rdid"
        Me.rd_id.MinimumWidth = 6
        Me.rd_id.Name = "rd_id"
        Me.rd_id.Visible = False
        Me.rd_id.Width = 125
        '
        'st_dt
        '
        Me.st_dt.HeaderText = "Start Date"
        Me.st_dt.MinimumWidth = 6
        Me.st_dt.Name = "st_dt"
        Me.st_dt.ReadOnly = True
        Me.st_dt.Width = 120
        '
        'mt_dt
        '
        Me.mt_dt.HeaderText = "Maturity Date"
        Me.mt_dt.MinimumWidth = 6
        Me.mt_dt.Name = "mt_dt"
        Me.mt_dt.Visible = False
        Me.mt_dt.Width = 120
        '
        'rd_amnt
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.rd_amnt.DefaultCellStyle = DataGridViewCellStyle3
        Me.rd_amnt.HeaderText = "RD Installment"
        Me.rd_amnt.MinimumWidth = 6
        Me.rd_amnt.Name = "rd_amnt"
        Me.rd_amnt.Width = 125
        '
        'int_amnt
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.int_amnt.DefaultCellStyle = DataGridViewCellStyle4
        Me.int_amnt.HeaderText = "Interest"
        Me.int_amnt.MinimumWidth = 6
        Me.int_amnt.Name = "int_amnt"
        Me.int_amnt.Width = 125
        '
        'mt_amnt
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.mt_amnt.DefaultCellStyle = DataGridViewCellStyle5
        Me.mt_amnt.HeaderText = "Maturity Amount"
        Me.mt_amnt.MinimumWidth = 6
        Me.mt_amnt.Name = "mt_amnt"
        Me.mt_amnt.Width = 125
        '
        'btn_slct
        '
        Me.btn_slct.HeaderText = ""
        Me.btn_slct.MinimumWidth = 6
        Me.btn_slct.Name = "btn_slct"
        Me.btn_slct.Width = 70
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.GhostWhite
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(25, 20)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1313, 74)
        Me.Panel1.TabIndex = 235
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(124, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(611, 15)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(244, 37)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "RD Repayment"
        '
        'frm_rd_repay
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1711, 1050)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frm_rd_repay"
        Me.Text = "frm_rd_repay"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.grid_view, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel2 As Panel
    Friend WithEvents txt_entid As TextBox
    Friend WithEvents label_deposit As Label
    Friend WithEvents cmb_rd As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txt_membno As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents txt_ent_name As TextBox
    Friend WithEvents txt_phone As TextBox
    Friend WithEvents grid_view As DataGridView
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents rd_no As DataGridViewTextBoxColumn
    Friend WithEvents rd_id As DataGridViewTextBoxColumn
    Friend WithEvents st_dt As DataGridViewTextBoxColumn
    Friend WithEvents mt_dt As DataGridViewTextBoxColumn
    Friend WithEvents rd_amnt As DataGridViewTextBoxColumn
    Friend WithEvents int_amnt As DataGridViewTextBoxColumn
    Friend WithEvents mt_amnt As DataGridViewTextBoxColumn
    Friend WithEvents btn_slct As DataGridViewButtonColumn
End Class
