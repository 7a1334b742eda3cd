<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_other_duesOB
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_amnt = New System.Windows.Forms.TextBox()
        Me.txt_entid = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt_dt = New System.Windows.Forms.DateTimePicker()
        Me.txt_phn = New System.Windows.Forms.TextBox()
        Me.txt_emp_code = New System.Windows.Forms.TextBox()
        Me.txt_empname = New System.Windows.Forms.TextBox()
        Me.txt_memb_no = New System.Windows.Forms.TextBox()
        Me.btn_close = New System.Windows.Forms.Button()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.grid_view = New System.Windows.Forms.DataGridView()
        Me.memb_no = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ent_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.emp_name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.amnt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btn_delete = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.tid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.grid_view, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.txt_amnt)
        Me.Panel1.Controls.Add(Me.txt_entid)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.txt_dt)
        Me.Panel1.Controls.Add(Me.txt_phn)
        Me.Panel1.Controls.Add(Me.txt_emp_code)
        Me.Panel1.Controls.Add(Me.txt_empname)
        Me.Panel1.Controls.Add(Me.txt_memb_no)
        Me.Panel1.Controls.Add(Me.btn_close)
        Me.Panel1.Controls.Add(Me.btn_save)
        Me.Panel1.Location = New System.Drawing.Point(15, 112)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(613, 827)
        Me.Panel1.TabIndex = 51
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label2.Location = New System.Drawing.Point(116, 401)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(77, 22)
        Me.Label2.TabIndex = 324
        Me.Label2.Text = "Amount"
        '
        'txt_amnt
        '
        Me.txt_amnt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_amnt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_amnt.Location = New System.Drawing.Point(234, 401)
        Me.txt_amnt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_amnt.Name = "txt_amnt"
        Me.txt_amnt.Size = New System.Drawing.Size(171, 30)
        Me.txt_amnt.TabIndex = 323
        Me.txt_amnt.Text = " "
        '
        'txt_entid
        '
        Me.txt_entid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_entid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_entid.Location = New System.Drawing.Point(423, 459)
        Me.txt_entid.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_entid.Name = "txt_entid"
        Me.txt_entid.Size = New System.Drawing.Size(125, 30)
        Me.txt_entid.TabIndex = 322
        Me.txt_entid.Text = " "
        Me.txt_entid.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label1.Location = New System.Drawing.Point(90, 339)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(104, 22)
        Me.Label1.TabIndex = 321
        Me.Label1.Text = "Phone No."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label10.Location = New System.Drawing.Point(73, 216)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label10.Size = New System.Drawing.Size(123, 22)
        Me.Label10.TabIndex = 320
        Me.Label10.Text = " Member No."
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label8.Location = New System.Drawing.Point(40, 149)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label8.Size = New System.Drawing.Size(156, 22)
        Me.Label8.TabIndex = 319
        Me.Label8.Text = " Employee Code"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label7.Location = New System.Drawing.Point(36, 276)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label7.Size = New System.Drawing.Size(160, 22)
        Me.Label7.TabIndex = 318
        Me.Label7.Text = " Employee Name"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label3.Location = New System.Drawing.Point(141, 89)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(52, 22)
        Me.Label3.TabIndex = 315
        Me.Label3.Text = "Date"
        '
        'txt_dt
        '
        Me.txt_dt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_dt.Location = New System.Drawing.Point(234, 79)
        Me.txt_dt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_dt.Name = "txt_dt"
        Me.txt_dt.Size = New System.Drawing.Size(170, 33)
        Me.txt_dt.TabIndex = 314
        '
        'txt_phn
        '
        Me.txt_phn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_phn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_phn.Location = New System.Drawing.Point(234, 338)
        Me.txt_phn.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_phn.Name = "txt_phn"
        Me.txt_phn.ReadOnly = True
        Me.txt_phn.Size = New System.Drawing.Size(309, 30)
        Me.txt_phn.TabIndex = 308
        Me.txt_phn.Text = " "
        '
        'txt_emp_code
        '
        Me.txt_emp_code.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_emp_code.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_emp_code.Location = New System.Drawing.Point(234, 145)
        Me.txt_emp_code.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_emp_code.Name = "txt_emp_code"
        Me.txt_emp_code.Size = New System.Drawing.Size(125, 30)
        Me.txt_emp_code.TabIndex = 306
        Me.txt_emp_code.Text = " "
        '
        'txt_empname
        '
        Me.txt_empname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_empname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_empname.Location = New System.Drawing.Point(234, 274)
        Me.txt_empname.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_empname.Name = "txt_empname"
        Me.txt_empname.ReadOnly = True
        Me.txt_empname.Size = New System.Drawing.Size(309, 30)
        Me.txt_empname.TabIndex = 307
        Me.txt_empname.Text = " "
        '
        'txt_memb_no
        '
        Me.txt_memb_no.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_memb_no.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_memb_no.Location = New System.Drawing.Point(237, 211)
        Me.txt_memb_no.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_memb_no.Name = "txt_memb_no"
        Me.txt_memb_no.Size = New System.Drawing.Size(125, 30)
        Me.txt_memb_no.TabIndex = 305
        Me.txt_memb_no.Text = " "
        '
        'btn_close
        '
        Me.btn_close.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(104, Byte), Integer))
        Me.btn_close.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_close.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btn_close.Location = New System.Drawing.Point(307, 551)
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
        Me.btn_save.Location = New System.Drawing.Point(117, 551)
        Me.btn_save.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(142, 55)
        Me.btn_save.TabIndex = 71
        Me.btn_save.Text = "Save"
        Me.btn_save.UseVisualStyleBackColor = False
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.GhostWhite
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.Label40)
        Me.Panel5.Location = New System.Drawing.Point(15, 25)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1638, 77)
        Me.Panel5.TabIndex = 50
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.Label40.Location = New System.Drawing.Point(692, 16)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(258, 37)
        Me.Label40.TabIndex = 0
        Me.Label40.Text = " Other Dues OB"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.grid_view)
        Me.Panel2.Location = New System.Drawing.Point(637, 112)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1016, 827)
        Me.Panel2.TabIndex = 52
        '
        'grid_view
        '
        Me.grid_view.AllowUserToAddRows = False
        Me.grid_view.AllowUserToOrderColumns = True
        Me.grid_view.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.grid_view.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grid_view.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.grid_view.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_view.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grid_view.ColumnHeadersHeight = 30
        Me.grid_view.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.memb_no, Me.ent_id, Me.emp_name, Me.amnt, Me.btn_delete, Me.tid})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.ActiveCaptionText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_view.DefaultCellStyle = DataGridViewCellStyle3
        Me.grid_view.EnableHeadersVisualStyles = False
        Me.grid_view.Location = New System.Drawing.Point(34, 19)
        Me.grid_view.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.grid_view.Name = "grid_view"
        Me.grid_view.ReadOnly = True
        Me.grid_view.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_view.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.grid_view.RowHeadersWidth = 51
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.grid_view.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.grid_view.Size = New System.Drawing.Size(930, 754)
        Me.grid_view.TabIndex = 2
        '
        'memb_no
        '
        Me.memb_no.HeaderText = "Member No."
        Me.memb_no.MinimumWidth = 6
        Me.memb_no.Name = "memb_no"
        Me.memb_no.ReadOnly = True
        Me.memb_no.Width = 125
        '
        'ent_id
        '
        Me.ent_id.HeaderText = "entid"
        Me.ent_id.MinimumWidth = 6
        Me.ent_id.Name = "ent_id"
        Me.ent_id.ReadOnly = True
        Me.ent_id.Visible = False
        Me.ent_id.Width = 125
        '
        'emp_name
        '
        Me.emp_name.HeaderText = "Employee"
        Me.emp_name.MinimumWidth = 6
        Me.emp_name.Name = "emp_name"
        Me.emp_name.ReadOnly = True
        Me.emp_name.Width = 250
        '
        'amnt
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.amnt.DefaultCellStyle = DataGridViewCellStyle6
        Me.amnt.HeaderText = "Amount"
        Me.amnt.MinimumWidth = 6
        Me.amnt.Name = "amnt"
        Me.amnt.ReadOnly = True
        Me.amnt.Width = 125
        '
        'btn_delete
        '
        Me.btn_delete.HeaderText = ""
        Me.btn_delete.MinimumWidth = 6
        Me.btn_delete.Name = "btn_delete"
        Me.btn_delete.ReadOnly = True
        Me.btn_delete.Width = 50
        '
        'tid
        '
        Me.tid.HeaderText = ""
        Me.tid.MinimumWidth = 6
        Me.tid.Name = "tid"
        Me.tid.ReadOnly = True
        Me.tid.Visible = False
        Me.tid.Width = 125
        '
        'frm_other_duesOB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1946, 1034)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frm_other_duesOB"
        Me.Text = "frm_other_duesOB"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.grid_view, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents btn_close As Button
    Friend WithEvents btn_save As Button
    Friend WithEvents Panel5 As Panel
    Friend WithEvents Label40 As Label
    Friend WithEvents txt_dt As DateTimePicker
    Friend WithEvents txt_phn As TextBox
    Friend WithEvents txt_emp_code As TextBox
    Friend WithEvents txt_empname As TextBox
    Friend WithEvents txt_memb_no As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents grid_view As DataGridView
    Friend WithEvents txt_entid As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txt_amnt As TextBox
    Friend WithEvents memb_no As DataGridViewTextBoxColumn
    Friend WithEvents ent_id As DataGridViewTextBoxColumn
    Friend WithEvents emp_name As DataGridViewTextBoxColumn
    Friend WithEvents amnt As DataGridViewTextBoxColumn
    Friend WithEvents btn_delete As DataGridViewButtonColumn
    Friend WithEvents tid As DataGridViewTextBoxColumn
End Class
