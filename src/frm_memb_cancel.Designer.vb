<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_memb_cancel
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
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.tot_int = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.curr_int = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.int_charged = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txt_rbs = New System.Windows.Forms.TextBox()
        Me.txt_entid = New System.Windows.Forms.TextBox()
        Me.txt_dt = New System.Windows.Forms.DateTimePicker()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btn_close = New System.Windows.Forms.Button()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.txt_share_value = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txt_no_shares = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txt_phn = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_emp_code = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_empname = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txt_memb_no = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txt_add3 = New System.Windows.Forms.TextBox()
        Me.txt_add2 = New System.Windows.Forms.TextBox()
        Me.txt_add1 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.grid_view = New System.Windows.Forms.DataGridView()
        Me.emp_code = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ent_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.emp_name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btn_delete = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.dmid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel5.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.grid_view, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.GhostWhite
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.Label40)
        Me.Panel5.Location = New System.Drawing.Point(36, 19)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1381, 74)
        Me.Panel5.TabIndex = 37
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(12, Byte), Integer))
        Me.Label40.Location = New System.Drawing.Point(425, 18)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(400, 37)
        Me.Label40.TabIndex = 0
        Me.Label40.Text = "Membership Cancellation"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.tot_int)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.curr_int)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.int_charged)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.txt_rbs)
        Me.Panel2.Controls.Add(Me.txt_entid)
        Me.Panel2.Controls.Add(Me.txt_dt)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.btn_close)
        Me.Panel2.Controls.Add(Me.btn_save)
        Me.Panel2.Controls.Add(Me.txt_share_value)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.txt_no_shares)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.txt_phn)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.txt_emp_code)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.txt_empname)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.txt_memb_no)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Location = New System.Drawing.Point(36, 102)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(574, 774)
        Me.Panel2.TabIndex = 38
        '
        'tot_int
        '
        Me.tot_int.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tot_int.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tot_int.Location = New System.Drawing.Point(238, 498)
        Me.tot_int.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.tot_int.Name = "tot_int"
        Me.tot_int.ReadOnly = True
        Me.tot_int.Size = New System.Drawing.Size(125, 30)
        Me.tot_int.TabIndex = 313
        Me.tot_int.Text = " "
        Me.tot_int.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label14.Location = New System.Drawing.Point(11, 500)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(200, 25)
        Me.Label14.TabIndex = 312
        Me.Label14.Text = "Total Interest at @7%"
        '
        'curr_int
        '
        Me.curr_int.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.curr_int.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.curr_int.Location = New System.Drawing.Point(238, 621)
        Me.curr_int.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.curr_int.Name = "curr_int"
        Me.curr_int.ReadOnly = True
        Me.curr_int.Size = New System.Drawing.Size(125, 30)
        Me.curr_int.TabIndex = 311
        Me.curr_int.Text = " "
        Me.curr_int.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label13.Location = New System.Drawing.Point(26, 621)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(189, 25)
        Me.Label13.TabIndex = 310
        Me.Label13.Text = "Current year Interest"
        '
        'int_charged
        '
        Me.int_charged.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.int_charged.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.int_charged.Location = New System.Drawing.Point(238, 538)
        Me.int_charged.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.int_charged.Name = "int_charged"
        Me.int_charged.ReadOnly = True
        Me.int_charged.Size = New System.Drawing.Size(125, 30)
        Me.int_charged.TabIndex = 309
        Me.int_charged.Text = " "
        Me.int_charged.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label12.Location = New System.Drawing.Point(57, 540)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(158, 25)
        Me.Label12.TabIndex = 308
        Me.Label12.Text = "Interest Provided"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label11.Location = New System.Drawing.Point(111, 456)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(104, 25)
        Me.Label11.TabIndex = 307
        Me.Label11.Text = "RBS value"
        '
        'txt_rbs
        '
        Me.txt_rbs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_rbs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_rbs.Location = New System.Drawing.Point(238, 454)
        Me.txt_rbs.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_rbs.Name = "txt_rbs"
        Me.txt_rbs.ReadOnly = True
        Me.txt_rbs.Size = New System.Drawing.Size(125, 30)
        Me.txt_rbs.TabIndex = 306
        Me.txt_rbs.Text = " "
        Me.txt_rbs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_entid
        '
        Me.txt_entid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_entid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_entid.Location = New System.Drawing.Point(411, 80)
        Me.txt_entid.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_entid.Name = "txt_entid"
        Me.txt_entid.Size = New System.Drawing.Size(95, 30)
        Me.txt_entid.TabIndex = 305
        Me.txt_entid.Text = " "
        Me.txt_entid.Visible = False
        '
        'txt_dt
        '
        Me.txt_dt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_dt.Location = New System.Drawing.Point(238, 14)
        Me.txt_dt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_dt.Name = "txt_dt"
        Me.txt_dt.Size = New System.Drawing.Size(170, 33)
        Me.txt_dt.TabIndex = 304
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label10.Location = New System.Drawing.Point(162, 25)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(53, 25)
        Me.Label10.TabIndex = 303
        Me.Label10.Text = "Date"
        '
        'btn_close
        '
        Me.btn_close.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(98, Byte), Integer))
        Me.btn_close.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_close.ForeColor = System.Drawing.Color.White
        Me.btn_close.Location = New System.Drawing.Point(261, 700)
        Me.btn_close.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.btn_close.Name = "btn_close"
        Me.btn_close.Size = New System.Drawing.Size(117, 51)
        Me.btn_close.TabIndex = 301
        Me.btn_close.Text = "Close"
        Me.btn_close.UseVisualStyleBackColor = False
        '
        'btn_save
        '
        Me.btn_save.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(98, Byte), Integer))
        Me.btn_save.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_save.ForeColor = System.Drawing.Color.White
        Me.btn_save.Location = New System.Drawing.Point(132, 700)
        Me.btn_save.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(117, 51)
        Me.btn_save.TabIndex = 302
        Me.btn_save.Text = "Save"
        Me.btn_save.UseVisualStyleBackColor = False
        '
        'txt_share_value
        '
        Me.txt_share_value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_share_value.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_share_value.Location = New System.Drawing.Point(238, 399)
        Me.txt_share_value.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_share_value.Name = "txt_share_value"
        Me.txt_share_value.ReadOnly = True
        Me.txt_share_value.Size = New System.Drawing.Size(125, 30)
        Me.txt_share_value.TabIndex = 9
        Me.txt_share_value.Text = " "
        Me.txt_share_value.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label5.Location = New System.Drawing.Point(98, 404)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(117, 25)
        Me.Label5.TabIndex = 294
        Me.Label5.Text = "Share value"
        '
        'txt_no_shares
        '
        Me.txt_no_shares.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_no_shares.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_no_shares.Location = New System.Drawing.Point(238, 339)
        Me.txt_no_shares.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_no_shares.Name = "txt_no_shares"
        Me.txt_no_shares.ReadOnly = True
        Me.txt_no_shares.Size = New System.Drawing.Size(125, 30)
        Me.txt_no_shares.TabIndex = 8
        Me.txt_no_shares.Text = " "
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label6.Location = New System.Drawing.Point(69, 344)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(146, 25)
        Me.Label6.TabIndex = 292
        Me.Label6.Text = "Holding Shares"
        '
        'txt_phn
        '
        Me.txt_phn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_phn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_phn.Location = New System.Drawing.Point(238, 282)
        Me.txt_phn.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_phn.Name = "txt_phn"
        Me.txt_phn.ReadOnly = True
        Me.txt_phn.Size = New System.Drawing.Size(309, 30)
        Me.txt_phn.TabIndex = 4
        Me.txt_phn.Text = " "
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label2.Location = New System.Drawing.Point(111, 292)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 25)
        Me.Label2.TabIndex = 288
        Me.Label2.Text = "Phone No."
        '
        'txt_emp_code
        '
        Me.txt_emp_code.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_emp_code.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_emp_code.Location = New System.Drawing.Point(238, 145)
        Me.txt_emp_code.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_emp_code.Name = "txt_emp_code"
        Me.txt_emp_code.Size = New System.Drawing.Size(125, 30)
        Me.txt_emp_code.TabIndex = 2
        Me.txt_emp_code.Text = " "
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label1.Location = New System.Drawing.Point(63, 149)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(152, 25)
        Me.Label1.TabIndex = 286
        Me.Label1.Text = "Employee Code"
        '
        'txt_empname
        '
        Me.txt_empname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_empname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_empname.Location = New System.Drawing.Point(238, 222)
        Me.txt_empname.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_empname.Name = "txt_empname"
        Me.txt_empname.ReadOnly = True
        Me.txt_empname.Size = New System.Drawing.Size(309, 30)
        Me.txt_empname.TabIndex = 3
        Me.txt_empname.Text = " "
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label9.Location = New System.Drawing.Point(59, 222)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(156, 25)
        Me.Label9.TabIndex = 284
        Me.Label9.Text = "Employee Name"
        '
        'txt_memb_no
        '
        Me.txt_memb_no.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_memb_no.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_memb_no.Location = New System.Drawing.Point(238, 80)
        Me.txt_memb_no.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_memb_no.Name = "txt_memb_no"
        Me.txt_memb_no.Size = New System.Drawing.Size(125, 30)
        Me.txt_memb_no.TabIndex = 1
        Me.txt_memb_no.Text = " "
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label4.Location = New System.Drawing.Point(96, 80)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(119, 25)
        Me.Label4.TabIndex = 282
        Me.Label4.Text = " Member No"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label8.Location = New System.Drawing.Point(173, 897)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(96, 25)
        Me.Label8.TabIndex = 300
        Me.Label8.Text = "Address3"
        Me.Label8.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label7.Location = New System.Drawing.Point(625, 897)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(96, 25)
        Me.Label7.TabIndex = 299
        Me.Label7.Text = "Address2"
        Me.Label7.Visible = False
        '
        'txt_add3
        '
        Me.txt_add3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_add3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_add3.Location = New System.Drawing.Point(301, 897)
        Me.txt_add3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_add3.Name = "txt_add3"
        Me.txt_add3.ReadOnly = True
        Me.txt_add3.Size = New System.Drawing.Size(309, 30)
        Me.txt_add3.TabIndex = 7
        Me.txt_add3.Text = " "
        Me.txt_add3.Visible = False
        '
        'txt_add2
        '
        Me.txt_add2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_add2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_add2.Location = New System.Drawing.Point(753, 897)
        Me.txt_add2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_add2.Name = "txt_add2"
        Me.txt_add2.ReadOnly = True
        Me.txt_add2.Size = New System.Drawing.Size(309, 30)
        Me.txt_add2.TabIndex = 6
        Me.txt_add2.Text = " "
        Me.txt_add2.Visible = False
        '
        'txt_add1
        '
        Me.txt_add1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_add1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_add1.Location = New System.Drawing.Point(1232, 895)
        Me.txt_add1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_add1.Name = "txt_add1"
        Me.txt_add1.ReadOnly = True
        Me.txt_add1.Size = New System.Drawing.Size(309, 30)
        Me.txt_add1.TabIndex = 5
        Me.txt_add1.Text = " "
        Me.txt_add1.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label3.Location = New System.Drawing.Point(1104, 899)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 25)
        Me.Label3.TabIndex = 290
        Me.Label3.Text = "Address1"
        Me.Label3.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.grid_view)
        Me.Panel1.Location = New System.Drawing.Point(620, 102)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(797, 736)
        Me.Panel1.TabIndex = 39
        '
        'grid_view
        '
        Me.grid_view.AllowUserToAddRows = False
        Me.grid_view.AllowUserToOrderColumns = True
        Me.grid_view.AllowUserToResizeRows = False
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.grid_view.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.grid_view.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.grid_view.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_view.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.grid_view.ColumnHeadersHeight = 30
        Me.grid_view.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.emp_code, Me.ent_id, Me.emp_name, Me.btn_delete, Me.dmid})
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.ActiveCaptionText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_view.DefaultCellStyle = DataGridViewCellStyle9
        Me.grid_view.EnableHeadersVisualStyles = False
        Me.grid_view.Location = New System.Drawing.Point(18, 25)
        Me.grid_view.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.grid_view.Name = "grid_view"
        Me.grid_view.ReadOnly = True
        Me.grid_view.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_view.RowHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.grid_view.RowHeadersWidth = 51
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.Color.Black
        Me.grid_view.RowsDefaultCellStyle = DataGridViewCellStyle11
        Me.grid_view.Size = New System.Drawing.Size(741, 679)
        Me.grid_view.TabIndex = 2
        '
        'emp_code
        '
        Me.emp_code.HeaderText = "Emp. code"
        Me.emp_code.MinimumWidth = 6
        Me.emp_code.Name = "emp_code"
        Me.emp_code.ReadOnly = True
        Me.emp_code.Width = 125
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
        Me.emp_name.Width = 200
        '
        'btn_delete
        '
        Me.btn_delete.HeaderText = ""
        Me.btn_delete.MinimumWidth = 6
        Me.btn_delete.Name = "btn_delete"
        Me.btn_delete.ReadOnly = True
        Me.btn_delete.Width = 70
        '
        'dmid
        '
        Me.dmid.HeaderText = ""
        Me.dmid.MinimumWidth = 6
        Me.dmid.Name = "dmid"
        Me.dmid.ReadOnly = True
        Me.dmid.Visible = False
        Me.dmid.Width = 125
        '
        'frm_memb_cancel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(1677, 959)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txt_add3)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txt_add1)
        Me.Controls.Add(Me.txt_add2)
        Me.Controls.Add(Me.Label7)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "frm_memb_cancel"
        Me.Text = "frm_memb_cancel"
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.grid_view, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Panel5 As Panel
    Friend WithEvents Label40 As Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents txt_empname As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents txt_memb_no As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents txt_emp_code As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents txt_phn As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txt_no_shares As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents txt_share_value As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents txt_add3 As TextBox
    Friend WithEvents txt_add2 As TextBox
    Friend WithEvents txt_add1 As TextBox
    Friend WithEvents btn_close As Button
    Friend WithEvents btn_save As Button
    Friend WithEvents Label10 As Label
    Friend WithEvents txt_dt As DateTimePicker
    Friend WithEvents txt_entid As TextBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents grid_view As DataGridView
    Friend WithEvents emp_code As DataGridViewTextBoxColumn
    Friend WithEvents ent_id As DataGridViewTextBoxColumn
    Friend WithEvents emp_name As DataGridViewTextBoxColumn
    Friend WithEvents btn_delete As DataGridViewButtonColumn
    Friend WithEvents dmid As DataGridViewTextBoxColumn
    Friend WithEvents txt_rbs As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents curr_int As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents int_charged As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents tot_int As TextBox
    Friend WithEvents Label14 As Label
End Class
