<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_gd_approv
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txt_lot_dm_id = New System.Windows.Forms.TextBox()
        Me.txt_chit_member_no = New System.Windows.Forms.TextBox()
        Me.txt_emp_code = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txt_winner = New System.Windows.Forms.TextBox()
        Me.cmb_winner = New System.Windows.Forms.TextBox()
        Me.txt_month = New System.Windows.Forms.TextBox()
        Me.txt_deduct_amnt = New System.Windows.Forms.TextBox()
        Me.txt_admn_amnt = New System.Windows.Forms.TextBox()
        Me.txt_entname = New System.Windows.Forms.TextBox()
        Me.txt_divid_acc = New System.Windows.Forms.TextBox()
        Me.txt_incm_acc = New System.Windows.Forms.TextBox()
        Me.txt_gd_acc = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txt_lot_deduct = New System.Windows.Forms.TextBox()
        Me.txt_total_deduction = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txt_prize_mny = New System.Windows.Forms.TextBox()
        Me.txt_admin_charge = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txt_memb_no = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.btn_close = New System.Windows.Forms.Button()
        Me.txt_chit_amnt = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmb_chit = New System.Windows.Forms.ComboBox()
        Me.dt = New System.Windows.Forms.Label()
        Me.txt_dt = New System.Windows.Forms.DateTimePicker()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.grid_view = New System.Windows.Forms.DataGridView()
        Me.memb_no = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ent_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.chit_memb = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btn_delete = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.cmb_chit2 = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txt_chit_memb_id = New System.Windows.Forms.TextBox()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.grid_view, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(124, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(562, 15)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(270, 37)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "GD Lot Approval"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.GhostWhite
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(18, 12)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1463, 74)
        Me.Panel1.TabIndex = 230
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.txt_chit_memb_id)
        Me.Panel2.Controls.Add(Me.txt_lot_dm_id)
        Me.Panel2.Controls.Add(Me.txt_chit_member_no)
        Me.Panel2.Controls.Add(Me.txt_emp_code)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.txt_winner)
        Me.Panel2.Controls.Add(Me.cmb_winner)
        Me.Panel2.Controls.Add(Me.txt_month)
        Me.Panel2.Controls.Add(Me.txt_deduct_amnt)
        Me.Panel2.Controls.Add(Me.txt_admn_amnt)
        Me.Panel2.Controls.Add(Me.txt_entname)
        Me.Panel2.Controls.Add(Me.txt_divid_acc)
        Me.Panel2.Controls.Add(Me.txt_incm_acc)
        Me.Panel2.Controls.Add(Me.txt_gd_acc)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.txt_lot_deduct)
        Me.Panel2.Controls.Add(Me.txt_total_deduction)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.txt_prize_mny)
        Me.Panel2.Controls.Add(Me.txt_admin_charge)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.txt_memb_no)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.btn_save)
        Me.Panel2.Controls.Add(Me.btn_close)
        Me.Panel2.Controls.Add(Me.txt_chit_amnt)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.cmb_chit)
        Me.Panel2.Controls.Add(Me.dt)
        Me.Panel2.Controls.Add(Me.txt_dt)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.Location = New System.Drawing.Point(18, 106)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(600, 765)
        Me.Panel2.TabIndex = 231
        '
        'txt_lot_dm_id
        '
        Me.txt_lot_dm_id.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_lot_dm_id.Location = New System.Drawing.Point(432, 302)
        Me.txt_lot_dm_id.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_lot_dm_id.Name = "txt_lot_dm_id"
        Me.txt_lot_dm_id.ReadOnly = True
        Me.txt_lot_dm_id.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_lot_dm_id.Size = New System.Drawing.Size(146, 30)
        Me.txt_lot_dm_id.TabIndex = 298
        Me.txt_lot_dm_id.Text = " "
        Me.txt_lot_dm_id.Visible = False
        '
        'txt_chit_member_no
        '
        Me.txt_chit_member_no.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_chit_member_no.Location = New System.Drawing.Point(432, 598)
        Me.txt_chit_member_no.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_chit_member_no.Name = "txt_chit_member_no"
        Me.txt_chit_member_no.ReadOnly = True
        Me.txt_chit_member_no.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_chit_member_no.Size = New System.Drawing.Size(146, 30)
        Me.txt_chit_member_no.TabIndex = 297
        Me.txt_chit_member_no.Text = " "
        Me.txt_chit_member_no.Visible = False
        '
        'txt_emp_code
        '
        Me.txt_emp_code.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_emp_code.Location = New System.Drawing.Point(274, 295)
        Me.txt_emp_code.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_emp_code.Name = "txt_emp_code"
        Me.txt_emp_code.ReadOnly = True
        Me.txt_emp_code.Size = New System.Drawing.Size(146, 30)
        Me.txt_emp_code.TabIndex = 296
        Me.txt_emp_code.Text = " "
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label5.Location = New System.Drawing.Point(50, 302)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(150, 22)
        Me.Label5.TabIndex = 295
        Me.Label5.Text = "Employee Code"
        '
        'txt_winner
        '
        Me.txt_winner.Location = New System.Drawing.Point(274, 162)
        Me.txt_winner.Name = "txt_winner"
        Me.txt_winner.Size = New System.Drawing.Size(302, 30)
        Me.txt_winner.TabIndex = 294
        '
        'cmb_winner
        '
        Me.cmb_winner.Location = New System.Drawing.Point(449, 101)
        Me.cmb_winner.Name = "cmb_winner"
        Me.cmb_winner.Size = New System.Drawing.Size(129, 30)
        Me.cmb_winner.TabIndex = 293
        '
        'txt_month
        '
        Me.txt_month.Location = New System.Drawing.Point(274, 105)
        Me.txt_month.Name = "txt_month"
        Me.txt_month.Size = New System.Drawing.Size(159, 30)
        Me.txt_month.TabIndex = 292
        '
        'txt_deduct_amnt
        '
        Me.txt_deduct_amnt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_deduct_amnt.Location = New System.Drawing.Point(432, 558)
        Me.txt_deduct_amnt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_deduct_amnt.Name = "txt_deduct_amnt"
        Me.txt_deduct_amnt.ReadOnly = True
        Me.txt_deduct_amnt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_deduct_amnt.Size = New System.Drawing.Size(146, 30)
        Me.txt_deduct_amnt.TabIndex = 291
        Me.txt_deduct_amnt.Text = " "
        Me.txt_deduct_amnt.Visible = False
        '
        'txt_admn_amnt
        '
        Me.txt_admn_amnt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_admn_amnt.Location = New System.Drawing.Point(432, 514)
        Me.txt_admn_amnt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_admn_amnt.Name = "txt_admn_amnt"
        Me.txt_admn_amnt.ReadOnly = True
        Me.txt_admn_amnt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_admn_amnt.Size = New System.Drawing.Size(146, 30)
        Me.txt_admn_amnt.TabIndex = 290
        Me.txt_admn_amnt.Text = " "
        Me.txt_admn_amnt.Visible = False
        '
        'txt_entname
        '
        Me.txt_entname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_entname.Location = New System.Drawing.Point(430, 635)
        Me.txt_entname.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_entname.Name = "txt_entname"
        Me.txt_entname.ReadOnly = True
        Me.txt_entname.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_entname.Size = New System.Drawing.Size(146, 30)
        Me.txt_entname.TabIndex = 289
        Me.txt_entname.Text = " "
        Me.txt_entname.Visible = False
        '
        'txt_divid_acc
        '
        Me.txt_divid_acc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_divid_acc.Location = New System.Drawing.Point(432, 456)
        Me.txt_divid_acc.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_divid_acc.Name = "txt_divid_acc"
        Me.txt_divid_acc.ReadOnly = True
        Me.txt_divid_acc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_divid_acc.Size = New System.Drawing.Size(146, 30)
        Me.txt_divid_acc.TabIndex = 288
        Me.txt_divid_acc.Text = " "
        Me.txt_divid_acc.Visible = False
        '
        'txt_incm_acc
        '
        Me.txt_incm_acc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_incm_acc.Location = New System.Drawing.Point(432, 400)
        Me.txt_incm_acc.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_incm_acc.Name = "txt_incm_acc"
        Me.txt_incm_acc.ReadOnly = True
        Me.txt_incm_acc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_incm_acc.Size = New System.Drawing.Size(146, 30)
        Me.txt_incm_acc.TabIndex = 287
        Me.txt_incm_acc.Text = " "
        Me.txt_incm_acc.Visible = False
        '
        'txt_gd_acc
        '
        Me.txt_gd_acc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_gd_acc.Location = New System.Drawing.Point(432, 356)
        Me.txt_gd_acc.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_gd_acc.Name = "txt_gd_acc"
        Me.txt_gd_acc.ReadOnly = True
        Me.txt_gd_acc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_gd_acc.Size = New System.Drawing.Size(146, 30)
        Me.txt_gd_acc.TabIndex = 286
        Me.txt_gd_acc.Text = " "
        Me.txt_gd_acc.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label11.Location = New System.Drawing.Point(136, 109)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(64, 22)
        Me.Label11.TabIndex = 285
        Me.Label11.Text = "Month"
        '
        'txt_lot_deduct
        '
        Me.txt_lot_deduct.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_lot_deduct.Location = New System.Drawing.Point(274, 413)
        Me.txt_lot_deduct.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_lot_deduct.Name = "txt_lot_deduct"
        Me.txt_lot_deduct.ReadOnly = True
        Me.txt_lot_deduct.Size = New System.Drawing.Size(146, 30)
        Me.txt_lot_deduct.TabIndex = 283
        Me.txt_lot_deduct.Text = " "
        Me.txt_lot_deduct.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_total_deduction
        '
        Me.txt_total_deduction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_total_deduction.Location = New System.Drawing.Point(274, 472)
        Me.txt_total_deduction.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_total_deduction.Name = "txt_total_deduction"
        Me.txt_total_deduction.ReadOnly = True
        Me.txt_total_deduction.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_total_deduction.Size = New System.Drawing.Size(146, 30)
        Me.txt_total_deduction.TabIndex = 279
        Me.txt_total_deduction.Text = " "
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label2.Location = New System.Drawing.Point(100, 418)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 22)
        Me.Label2.TabIndex = 282
        Me.Label2.Text = "Deduction"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label7.Location = New System.Drawing.Point(51, 476)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(149, 22)
        Me.Label7.TabIndex = 278
        Me.Label7.Text = "Total deduction"
        '
        'txt_prize_mny
        '
        Me.txt_prize_mny.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_prize_mny.Location = New System.Drawing.Point(274, 531)
        Me.txt_prize_mny.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_prize_mny.Name = "txt_prize_mny"
        Me.txt_prize_mny.ReadOnly = True
        Me.txt_prize_mny.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_prize_mny.Size = New System.Drawing.Size(146, 30)
        Me.txt_prize_mny.TabIndex = 277
        Me.txt_prize_mny.Text = " "
        '
        'txt_admin_charge
        '
        Me.txt_admin_charge.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_admin_charge.Location = New System.Drawing.Point(274, 354)
        Me.txt_admin_charge.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_admin_charge.Name = "txt_admin_charge"
        Me.txt_admin_charge.ReadOnly = True
        Me.txt_admin_charge.Size = New System.Drawing.Size(146, 30)
        Me.txt_admin_charge.TabIndex = 281
        Me.txt_admin_charge.Text = " "
        Me.txt_admin_charge.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label6.Location = New System.Drawing.Point(75, 534)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(125, 22)
        Me.Label6.TabIndex = 276
        Me.Label6.Text = "Prize Money "
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label9.Location = New System.Drawing.Point(64, 360)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(136, 22)
        Me.Label9.TabIndex = 280
        Me.Label9.Text = "Admin Charge"
        '
        'txt_memb_no
        '
        Me.txt_memb_no.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_memb_no.Location = New System.Drawing.Point(274, 236)
        Me.txt_memb_no.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_memb_no.Name = "txt_memb_no"
        Me.txt_memb_no.ReadOnly = True
        Me.txt_memb_no.Size = New System.Drawing.Size(146, 30)
        Me.txt_memb_no.TabIndex = 273
        Me.txt_memb_no.Text = " "
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label4.Location = New System.Drawing.Point(83, 244)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(117, 22)
        Me.Label4.TabIndex = 272
        Me.Label4.Text = " Member No"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label3.Location = New System.Drawing.Point(127, 162)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 22)
        Me.Label3.TabIndex = 270
        Me.Label3.Text = "Winner"
        '
        'btn_save
        '
        Me.btn_save.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(98, Byte), Integer))
        Me.btn_save.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_save.ForeColor = System.Drawing.Color.White
        Me.btn_save.Location = New System.Drawing.Point(177, 674)
        Me.btn_save.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(117, 51)
        Me.btn_save.TabIndex = 264
        Me.btn_save.Text = "Save"
        Me.btn_save.UseVisualStyleBackColor = False
        '
        'btn_close
        '
        Me.btn_close.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(98, Byte), Integer))
        Me.btn_close.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_close.ForeColor = System.Drawing.Color.White
        Me.btn_close.Location = New System.Drawing.Point(306, 674)
        Me.btn_close.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.btn_close.Name = "btn_close"
        Me.btn_close.Size = New System.Drawing.Size(117, 51)
        Me.btn_close.TabIndex = 263
        Me.btn_close.Text = "Close"
        Me.btn_close.UseVisualStyleBackColor = False
        '
        'txt_chit_amnt
        '
        Me.txt_chit_amnt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_chit_amnt.Location = New System.Drawing.Point(333, 38)
        Me.txt_chit_amnt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_chit_amnt.Name = "txt_chit_amnt"
        Me.txt_chit_amnt.ReadOnly = True
        Me.txt_chit_amnt.Size = New System.Drawing.Size(199, 30)
        Me.txt_chit_amnt.TabIndex = 173
        Me.txt_chit_amnt.Text = " "
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label8.Location = New System.Drawing.Point(339, 11)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(112, 22)
        Me.Label8.TabIndex = 174
        Me.Label8.Text = "GD Amount"
        '
        'cmb_chit
        '
        Me.cmb_chit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_chit.FormattingEnabled = True
        Me.cmb_chit.Location = New System.Drawing.Point(51, 35)
        Me.cmb_chit.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.cmb_chit.Name = "cmb_chit"
        Me.cmb_chit.Size = New System.Drawing.Size(270, 33)
        Me.cmb_chit.TabIndex = 172
        '
        'dt
        '
        Me.dt.AutoSize = True
        Me.dt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dt.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.dt.Location = New System.Drawing.Point(148, 592)
        Me.dt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.dt.Name = "dt"
        Me.dt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.dt.Size = New System.Drawing.Size(52, 22)
        Me.dt.TabIndex = 171
        Me.dt.Text = "Date"
        '
        'txt_dt
        '
        Me.txt_dt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_dt.Location = New System.Drawing.Point(274, 590)
        Me.txt_dt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_dt.Name = "txt_dt"
        Me.txt_dt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_dt.Size = New System.Drawing.Size(145, 33)
        Me.txt_dt.TabIndex = 169
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label10.Location = New System.Drawing.Point(46, 8)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(96, 22)
        Me.Label10.TabIndex = 170
        Me.Label10.Text = "GD Name"
        '
        'grid_view
        '
        Me.grid_view.AllowUserToAddRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.grid_view.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grid_view.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_view.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grid_view.ColumnHeadersHeight = 32
        Me.grid_view.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.memb_no, Me.ent_id, Me.chit_memb, Me.tid, Me.btn_delete})
        Me.grid_view.Location = New System.Drawing.Point(18, 105)
        Me.grid_view.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.grid_view.Name = "grid_view"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_view.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.grid_view.RowHeadersWidth = 62
        Me.grid_view.Size = New System.Drawing.Size(817, 643)
        Me.grid_view.TabIndex = 292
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
        'tid
        '
        Me.tid.HeaderText = "Column1"
        Me.tid.MinimumWidth = 8
        Me.tid.Name = "tid"
        Me.tid.Visible = False
        Me.tid.Width = 60
        '
        'btn_delete
        '
        Me.btn_delete.HeaderText = ""
        Me.btn_delete.MinimumWidth = 8
        Me.btn_delete.Name = "btn_delete"
        Me.btn_delete.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.btn_delete.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.btn_delete.Width = 60
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.grid_view)
        Me.Panel3.Controls.Add(Me.cmb_chit2)
        Me.Panel3.Controls.Add(Me.Label20)
        Me.Panel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel3.Location = New System.Drawing.Point(628, 106)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(853, 765)
        Me.Panel3.TabIndex = 232
        '
        'cmb_chit2
        '
        Me.cmb_chit2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_chit2.FormattingEnabled = True
        Me.cmb_chit2.Location = New System.Drawing.Point(51, 35)
        Me.cmb_chit2.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.cmb_chit2.Name = "cmb_chit2"
        Me.cmb_chit2.Size = New System.Drawing.Size(270, 33)
        Me.cmb_chit2.TabIndex = 172
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label20.Location = New System.Drawing.Point(46, 8)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(96, 22)
        Me.Label20.TabIndex = 170
        Me.Label20.Text = "GD Name"
        '
        'txt_chit_memb_id
        '
        Me.txt_chit_memb_id.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_chit_memb_id.Location = New System.Drawing.Point(432, 236)
        Me.txt_chit_memb_id.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_chit_memb_id.Name = "txt_chit_memb_id"
        Me.txt_chit_memb_id.ReadOnly = True
        Me.txt_chit_memb_id.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_chit_memb_id.Size = New System.Drawing.Size(146, 30)
        Me.txt_chit_memb_id.TabIndex = 299
        Me.txt_chit_memb_id.Text = " "
        Me.txt_chit_memb_id.Visible = False
        '
        'frm_gd_approv
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(1544, 991)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "frm_gd_approv"
        Me.Text = "frm_gd_approv"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.grid_view, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Label11 As Label
    Friend WithEvents txt_lot_deduct As TextBox
    Friend WithEvents txt_total_deduction As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents txt_prize_mny As TextBox
    Friend WithEvents txt_admin_charge As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents txt_memb_no As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents btn_save As Button
    Friend WithEvents btn_close As Button
    Friend WithEvents txt_chit_amnt As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents cmb_chit As ComboBox
    Friend WithEvents dt As Label
    Friend WithEvents txt_dt As DateTimePicker
    Friend WithEvents Label10 As Label
    Friend WithEvents txt_divid_acc As TextBox
    Friend WithEvents txt_incm_acc As TextBox
    Friend WithEvents txt_gd_acc As TextBox
    Friend WithEvents txt_entname As TextBox
    Friend WithEvents txt_deduct_amnt As TextBox
    Friend WithEvents txt_admn_amnt As TextBox
    Friend WithEvents grid_view As DataGridView
    Friend WithEvents Panel3 As Panel
    Friend WithEvents cmb_chit2 As ComboBox
    Friend WithEvents Label20 As Label
    Friend WithEvents memb_no As DataGridViewTextBoxColumn
    Friend WithEvents ent_id As DataGridViewTextBoxColumn
    Friend WithEvents chit_memb As DataGridViewTextBoxColumn
    Friend WithEvents tid As DataGridViewTextBoxColumn
    Friend WithEvents btn_delete As DataGridViewButtonColumn
    Friend WithEvents cmb_winner As TextBox
    Friend WithEvents txt_month As TextBox
    Friend WithEvents txt_winner As TextBox
    Friend WithEvents txt_emp_code As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents txt_chit_member_no As TextBox
    Friend WithEvents txt_lot_dm_id As TextBox
    Friend WithEvents txt_chit_memb_id As TextBox
End Class
