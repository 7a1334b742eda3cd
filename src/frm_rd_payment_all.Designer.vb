<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_rd_payment_all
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
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.grid_view = New System.Windows.Forms.DataGridView()
        Me.entid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.depid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.emp_code = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.depositor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rd_amount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rd_no = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.last_paid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.upto_dt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.due_mnth = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.due_amount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grid_chk = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Panel5.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.grid_view, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.GhostWhite
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.Label40)
        Me.Panel5.Location = New System.Drawing.Point(13, 13)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1580, 62)
        Me.Panel5.TabIndex = 47
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.Label40.Location = New System.Drawing.Point(646, 12)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(202, 31)
        Me.Label40.TabIndex = 0
        Me.Label40.Text = " RD Collection"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.grid_view)
        Me.Panel1.Location = New System.Drawing.Point(13, 109)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1580, 619)
        Me.Panel1.TabIndex = 49
        '
        'grid_view
        '
        Me.grid_view.AllowUserToAddRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.grid_view.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grid_view.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.grid_view.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.CadetBlue
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_view.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grid_view.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_view.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.entid, Me.depid, Me.emp_code, Me.depositor, Me.rd_amount, Me.rd_no, Me.last_paid, Me.upto_dt, Me.due_mnth, Me.due_amount, Me.tid, Me.grid_chk})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_view.DefaultCellStyle = DataGridViewCellStyle3
        Me.grid_view.Location = New System.Drawing.Point(31, 27)
        Me.grid_view.Margin = New System.Windows.Forms.Padding(4)
        Me.grid_view.Name = "grid_view"
        Me.grid_view.RowHeadersWidth = 51
        Me.grid_view.Size = New System.Drawing.Size(1512, 551)
        Me.grid_view.TabIndex = 49
        '
        'entid
        '
        Me.entid.HeaderText = "ent id"
        Me.entid.MinimumWidth = 6
        Me.entid.Name = "entid"
        Me.entid.ReadOnly = True
        Me.entid.Visible = False
        Me.entid.Width = 125
        '
        'depid
        '
        Me.depid.HeaderText = "dep id"
        Me.depid.MinimumWidth = 6
        Me.depid.Name = "depid"
        Me.depid.Visible = False
        Me.depid.Width = 125
        '
        'emp_code
        '
        Me.emp_code.FillWeight = 200.0!
        Me.emp_code.HeaderText = "Employee code"
        Me.emp_code.MinimumWidth = 6
        Me.emp_code.Name = "emp_code"
        Me.emp_code.ReadOnly = True
        Me.emp_code.Width = 125
        '
        'depositor
        '
        Me.depositor.HeaderText = "Depositor"
        Me.depositor.MinimumWidth = 6
        Me.depositor.Name = "depositor"
        Me.depositor.ReadOnly = True
        Me.depositor.Width = 200
        '
        'rd_amount
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.rd_amount.DefaultCellStyle = DataGridViewCellStyle4
        Me.rd_amount.HeaderText = "RD Amount"
        Me.rd_amount.MinimumWidth = 6
        Me.rd_amount.Name = "rd_amount"
        Me.rd_amount.Width = 125
        '
        'rd_no
        '
        Me.rd_no.HeaderText = "RD Acc No."
        Me.rd_no.MinimumWidth = 6
        Me.rd_no.Name = "rd_no"
        Me.rd_no.ReadOnly = True
        Me.rd_no.Width = 125
        '
        'last_paid
        '
        Me.last_paid.HeaderText = "Last_paid"
        Me.last_paid.MinimumWidth = 6
        Me.last_paid.Name = "last_paid"
        Me.last_paid.ReadOnly = True
        Me.last_paid.Width = 125
        '
        'upto_dt
        '
        Me.upto_dt.HeaderText = "Upto Date"
        Me.upto_dt.MinimumWidth = 6
        Me.upto_dt.Name = "upto_dt"
        Me.upto_dt.Width = 125
        '
        'due_mnth
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomRight
        Me.due_mnth.DefaultCellStyle = DataGridViewCellStyle5
        Me.due_mnth.HeaderText = "Months"
        Me.due_mnth.MinimumWidth = 6
        Me.due_mnth.Name = "due_mnth"
        Me.due_mnth.ReadOnly = True
        Me.due_mnth.Width = 50
        '
        'due_amount
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.due_amount.DefaultCellStyle = DataGridViewCellStyle6
        Me.due_amount.HeaderText = "Due Amount "
        Me.due_amount.MinimumWidth = 6
        Me.due_amount.Name = "due_amount"
        Me.due_amount.ReadOnly = True
        Me.due_amount.Width = 125
        '
        'tid
        '
        Me.tid.HeaderText = "Column1"
        Me.tid.MinimumWidth = 6
        Me.tid.Name = "tid"
        Me.tid.Visible = False
        Me.tid.Width = 125
        '
        'grid_chk
        '
        Me.grid_chk.HeaderText = "Select"
        Me.grid_chk.MinimumWidth = 6
        Me.grid_chk.Name = "grid_chk"
        Me.grid_chk.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_chk.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.grid_chk.Width = 70
        '
        'frm_rd_payment_all
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1766, 841)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_rd_payment_all"
        Me.Text = "frm_rd_payment_all"
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.grid_view, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel5 As Panel
    Friend WithEvents Label40 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents grid_view As DataGridView
    Friend WithEvents entid As DataGridViewTextBoxColumn
    Friend WithEvents depid As DataGridViewTextBoxColumn
    Friend WithEvents emp_code As DataGridViewTextBoxColumn
    Friend WithEvents depositor As DataGridViewTextBoxColumn
    Friend WithEvents rd_amount As DataGridViewTextBoxColumn
    Friend WithEvents rd_no As DataGridViewTextBoxColumn
    Friend WithEvents last_paid As DataGridViewTextBoxColumn
    Friend WithEvents upto_dt As DataGridViewTextBoxColumn
    Friend WithEvents due_mnth As DataGridViewTextBoxColumn
    Friend WithEvents due_amount As DataGridViewTextBoxColumn
    Friend WithEvents tid As DataGridViewTextBoxColumn
    Friend WithEvents grid_chk As DataGridViewCheckBoxColumn
End Class
