<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_lot_winner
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txt_ent_id = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmb_year = New System.Windows.Forms.ComboBox()
        Me.txt_admin_amnt = New System.Windows.Forms.TextBox()
        Me.txt_dividend_amnt = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cmb_month = New System.Windows.Forms.ComboBox()
        Me.txt_lot_deduct = New System.Windows.Forms.TextBox()
        Me.txt_tot_deduction = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txt_prize_mny = New System.Windows.Forms.TextBox()
        Me.txt_admin_charge = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txt_empcode = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txt_memb_no = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmb_winner = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.btn_edit = New System.Windows.Forms.Button()
        Me.txt_chit_amnt = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmb_chit = New System.Windows.Forms.ComboBox()
        Me.dt = New System.Windows.Forms.Label()
        Me.txt_dt = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.grid_view = New System.Windows.Forms.DataGridView()
        Me.membno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.entid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.membname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.prize_amnt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btn_delete = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.dmid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmb_chit2 = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txt_chit_memb_id = New System.Windows.Forms.TextBox()
        Me.Panel2.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.grid_view, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.txt_chit_memb_id)
        Me.Panel2.Controls.Add(Me.txt_ent_id)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.cmb_year)
        Me.Panel2.Controls.Add(Me.txt_admin_amnt)
        Me.Panel2.Controls.Add(Me.txt_dividend_amnt)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.cmb_month)
        Me.Panel2.Controls.Add(Me.txt_lot_deduct)
        Me.Panel2.Controls.Add(Me.txt_tot_deduction)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.txt_prize_mny)
        Me.Panel2.Controls.Add(Me.txt_admin_charge)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.txt_empcode)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.txt_memb_no)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.cmb_winner)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.btn_save)
        Me.Panel2.Controls.Add(Me.btn_edit)
        Me.Panel2.Controls.Add(Me.txt_chit_amnt)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.cmb_chit)
        Me.Panel2.Controls.Add(Me.dt)
        Me.Panel2.Controls.Add(Me.txt_dt)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.Location = New System.Drawing.Point(54, 109)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(606, 804)
        Me.Panel2.TabIndex = 41
        '
        'txt_ent_id
        '
        Me.txt_ent_id.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ent_id.Location = New System.Drawing.Point(494, 457)
        Me.txt_ent_id.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_ent_id.Name = "txt_ent_id"
        Me.txt_ent_id.Size = New System.Drawing.Size(90, 30)
        Me.txt_ent_id.TabIndex = 290
        Me.txt_ent_id.Text = " "
        Me.txt_ent_id.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label12.Location = New System.Drawing.Point(270, 80)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(52, 22)
        Me.Label12.TabIndex = 289
        Me.Label12.Text = "Year"
        '
        'cmb_year
        '
        Me.cmb_year.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_year.FormattingEnabled = True
        Me.cmb_year.Items.AddRange(New Object() {"Select", "January", "February" & Global.Microsoft.VisualBasic.ChrW(9), "March" & Global.Microsoft.VisualBasic.ChrW(9), "April", "May", "June", "July", "August", "September", "October", "November", "December"})
        Me.cmb_year.Location = New System.Drawing.Point(274, 103)
        Me.cmb_year.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.cmb_year.Name = "cmb_year"
        Me.cmb_year.Size = New System.Drawing.Size(206, 33)
        Me.cmb_year.TabIndex = 288
        '
        'txt_admin_amnt
        '
        Me.txt_admin_amnt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_admin_amnt.Location = New System.Drawing.Point(274, 362)
        Me.txt_admin_amnt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_admin_amnt.Name = "txt_admin_amnt"
        Me.txt_admin_amnt.Size = New System.Drawing.Size(146, 30)
        Me.txt_admin_amnt.TabIndex = 287
        Me.txt_admin_amnt.Text = " "
        Me.txt_admin_amnt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_dividend_amnt
        '
        Me.txt_dividend_amnt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_dividend_amnt.Location = New System.Drawing.Point(274, 430)
        Me.txt_dividend_amnt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_dividend_amnt.Name = "txt_dividend_amnt"
        Me.txt_dividend_amnt.Size = New System.Drawing.Size(146, 30)
        Me.txt_dividend_amnt.TabIndex = 286
        Me.txt_dividend_amnt.Text = " "
        Me.txt_dividend_amnt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label11.Location = New System.Drawing.Point(46, 75)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(64, 22)
        Me.Label11.TabIndex = 285
        Me.Label11.Text = "Month"
        '
        'cmb_month
        '
        Me.cmb_month.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_month.FormattingEnabled = True
        Me.cmb_month.Items.AddRange(New Object() {"Select", "January", "February" & Global.Microsoft.VisualBasic.ChrW(9), "March" & Global.Microsoft.VisualBasic.ChrW(9), "April", "May", "June", "July", "August", "September", "October", "November", "December"})
        Me.cmb_month.Location = New System.Drawing.Point(51, 103)
        Me.cmb_month.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.cmb_month.Name = "cmb_month"
        Me.cmb_month.Size = New System.Drawing.Size(206, 33)
        Me.cmb_month.TabIndex = 284
        '
        'txt_lot_deduct
        '
        Me.txt_lot_deduct.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_lot_deduct.Location = New System.Drawing.Point(494, 402)
        Me.txt_lot_deduct.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_lot_deduct.Name = "txt_lot_deduct"
        Me.txt_lot_deduct.Size = New System.Drawing.Size(90, 30)
        Me.txt_lot_deduct.TabIndex = 283
        Me.txt_lot_deduct.Text = " "
        Me.txt_lot_deduct.Visible = False
        '
        'txt_tot_deduction
        '
        Me.txt_tot_deduction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_tot_deduction.Location = New System.Drawing.Point(274, 512)
        Me.txt_tot_deduction.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_tot_deduction.Name = "txt_tot_deduction"
        Me.txt_tot_deduction.ReadOnly = True
        Me.txt_tot_deduction.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_tot_deduction.Size = New System.Drawing.Size(146, 30)
        Me.txt_tot_deduction.TabIndex = 279
        Me.txt_tot_deduction.Text = " "
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label1.Location = New System.Drawing.Point(135, 438)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 22)
        Me.Label1.TabIndex = 282
        Me.Label1.Text = "Deduction"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label7.Location = New System.Drawing.Point(86, 517)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(149, 22)
        Me.Label7.TabIndex = 278
        Me.Label7.Text = "Total deduction"
        '
        'txt_prize_mny
        '
        Me.txt_prize_mny.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_prize_mny.Location = New System.Drawing.Point(274, 589)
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
        Me.txt_admin_charge.Location = New System.Drawing.Point(486, 350)
        Me.txt_admin_charge.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_admin_charge.Name = "txt_admin_charge"
        Me.txt_admin_charge.ReadOnly = True
        Me.txt_admin_charge.Size = New System.Drawing.Size(98, 30)
        Me.txt_admin_charge.TabIndex = 281
        Me.txt_admin_charge.Text = " "
        Me.txt_admin_charge.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label6.Location = New System.Drawing.Point(110, 594)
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
        Me.Label9.Location = New System.Drawing.Point(99, 371)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(136, 22)
        Me.Label9.TabIndex = 280
        Me.Label9.Text = "Admin Charge"
        '
        'txt_empcode
        '
        Me.txt_empcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_empcode.Location = New System.Drawing.Point(274, 300)
        Me.txt_empcode.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_empcode.Name = "txt_empcode"
        Me.txt_empcode.ReadOnly = True
        Me.txt_empcode.Size = New System.Drawing.Size(146, 30)
        Me.txt_empcode.TabIndex = 275
        Me.txt_empcode.Text = " "
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label5.Location = New System.Drawing.Point(85, 305)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(150, 22)
        Me.Label5.TabIndex = 274
        Me.Label5.Text = "Employee Code"
        '
        'txt_memb_no
        '
        Me.txt_memb_no.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_memb_no.Location = New System.Drawing.Point(274, 235)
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
        Me.Label4.Location = New System.Drawing.Point(118, 235)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(117, 22)
        Me.Label4.TabIndex = 272
        Me.Label4.Text = " Member No"
        '
        'cmb_winner
        '
        Me.cmb_winner.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_winner.FormattingEnabled = True
        Me.cmb_winner.Location = New System.Drawing.Point(274, 169)
        Me.cmb_winner.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.cmb_winner.Name = "cmb_winner"
        Me.cmb_winner.Size = New System.Drawing.Size(310, 33)
        Me.cmb_winner.TabIndex = 271
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label3.Location = New System.Drawing.Point(100, 169)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(135, 22)
        Me.Label3.TabIndex = 270
        Me.Label3.Text = "Select Winner"
        '
        'btn_save
        '
        Me.btn_save.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(98, Byte), Integer))
        Me.btn_save.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_save.ForeColor = System.Drawing.Color.White
        Me.btn_save.Location = New System.Drawing.Point(180, 722)
        Me.btn_save.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(117, 51)
        Me.btn_save.TabIndex = 264
        Me.btn_save.Text = "Save"
        Me.btn_save.UseVisualStyleBackColor = False
        '
        'btn_edit
        '
        Me.btn_edit.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(98, Byte), Integer))
        Me.btn_edit.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_edit.ForeColor = System.Drawing.Color.White
        Me.btn_edit.Location = New System.Drawing.Point(309, 722)
        Me.btn_edit.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.btn_edit.Name = "btn_edit"
        Me.btn_edit.Size = New System.Drawing.Size(117, 51)
        Me.btn_edit.TabIndex = 263
        Me.btn_edit.Text = "Close"
        Me.btn_edit.UseVisualStyleBackColor = False
        '
        'txt_chit_amnt
        '
        Me.txt_chit_amnt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_chit_amnt.Location = New System.Drawing.Point(333, 35)
        Me.txt_chit_amnt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_chit_amnt.Name = "txt_chit_amnt"
        Me.txt_chit_amnt.ReadOnly = True
        Me.txt_chit_amnt.Size = New System.Drawing.Size(148, 30)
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
        Me.dt.Location = New System.Drawing.Point(189, 666)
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
        Me.txt_dt.Location = New System.Drawing.Point(274, 660)
        Me.txt_dt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_dt.Name = "txt_dt"
        Me.txt_dt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_dt.Size = New System.Drawing.Size(145, 33)
        Me.txt_dt.TabIndex = 169
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label2.Location = New System.Drawing.Point(46, 8)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 22)
        Me.Label2.TabIndex = 170
        Me.Label2.Text = "GD Name"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.GhostWhite
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.Label40)
        Me.Panel5.Location = New System.Drawing.Point(52, 18)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1524, 74)
        Me.Panel5.TabIndex = 40
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(98, Byte), Integer))
        Me.Label40.Location = New System.Drawing.Point(558, 17)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(320, 37)
        Me.Label40.TabIndex = 0
        Me.Label40.Text = "GD PRIZE WINNER"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.grid_view)
        Me.Panel1.Controls.Add(Me.cmb_chit2)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(688, 109)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(888, 804)
        Me.Panel1.TabIndex = 42
        '
        'grid_view
        '
        Me.grid_view.AllowUserToAddRows = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.AliceBlue
        Me.grid_view.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grid_view.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_view.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grid_view.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_view.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.membno, Me.entid, Me.membname, Me.prize_amnt, Me.btn_delete, Me.dmid})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlDarkDark
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_view.DefaultCellStyle = DataGridViewCellStyle2
        Me.grid_view.EnableHeadersVisualStyles = False
        Me.grid_view.Location = New System.Drawing.Point(30, 80)
        Me.grid_view.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.grid_view.Name = "grid_view"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_view.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.grid_view.RowHeadersWidth = 62
        Me.grid_view.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grid_view.Size = New System.Drawing.Size(842, 669)
        Me.grid_view.TabIndex = 175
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
        Me.membname.HeaderText = "Lot Winner"
        Me.membname.MinimumWidth = 8
        Me.membname.Name = "membname"
        Me.membname.ReadOnly = True
        Me.membname.Width = 200
        '
        'prize_amnt
        '
        Me.prize_amnt.HeaderText = "Prize"
        Me.prize_amnt.MinimumWidth = 8
        Me.prize_amnt.Name = "prize_amnt"
        Me.prize_amnt.Width = 150
        '
        'btn_delete
        '
        Me.btn_delete.HeaderText = ""
        Me.btn_delete.MinimumWidth = 8
        Me.btn_delete.Name = "btn_delete"
        Me.btn_delete.Width = 50
        '
        'dmid
        '
        Me.dmid.HeaderText = "dmid"
        Me.dmid.MinimumWidth = 8
        Me.dmid.Name = "dmid"
        Me.dmid.Visible = False
        Me.dmid.Width = 150
        '
        'cmb_chit2
        '
        Me.cmb_chit2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_chit2.FormattingEnabled = True
        Me.cmb_chit2.Location = New System.Drawing.Point(166, 15)
        Me.cmb_chit2.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.cmb_chit2.Name = "cmb_chit2"
        Me.cmb_chit2.Size = New System.Drawing.Size(280, 33)
        Me.cmb_chit2.TabIndex = 172
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label10.Location = New System.Drawing.Point(52, 20)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(96, 22)
        Me.Label10.TabIndex = 170
        Me.Label10.Text = "GD Name"
        '
        'txt_chit_memb_id
        '
        Me.txt_chit_memb_id.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_chit_memb_id.Location = New System.Drawing.Point(486, 297)
        Me.txt_chit_memb_id.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_chit_memb_id.Name = "txt_chit_memb_id"
        Me.txt_chit_memb_id.ReadOnly = True
        Me.txt_chit_memb_id.Size = New System.Drawing.Size(98, 30)
        Me.txt_chit_memb_id.TabIndex = 291
        Me.txt_chit_memb_id.Text = " "
        Me.txt_chit_memb_id.Visible = False
        '
        'frm_lot_winner
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(1574, 1000)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "frm_lot_winner"
        Me.Text = "frm_lot_winner"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.grid_view, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel2 As Panel
    Friend WithEvents btn_save As Button
    Friend WithEvents btn_edit As Button
    Friend WithEvents txt_chit_amnt As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents cmb_chit As ComboBox
    Friend WithEvents dt As Label
    Friend WithEvents txt_dt As DateTimePicker
    Friend WithEvents Label2 As Label
    Friend WithEvents Panel5 As Panel
    Friend WithEvents Label40 As Label
    Friend WithEvents txt_memb_no As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents cmb_winner As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txt_empcode As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents txt_prize_mny As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents txt_tot_deduction As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents txt_lot_deduct As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents txt_admin_charge As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents grid_view As DataGridView
    Friend WithEvents cmb_chit2 As ComboBox
    Friend WithEvents Label10 As Label
    Friend WithEvents membno As DataGridViewTextBoxColumn
    Friend WithEvents entid As DataGridViewTextBoxColumn
    Friend WithEvents membname As DataGridViewTextBoxColumn
    Friend WithEvents prize_amnt As DataGridViewTextBoxColumn
    Friend WithEvents btn_delete As DataGridViewButtonColumn
    Friend WithEvents dmid As DataGridViewTextBoxColumn
    Friend WithEvents Label11 As Label
    Friend WithEvents cmb_month As ComboBox
    Friend WithEvents txt_admin_amnt As TextBox
    Friend WithEvents txt_dividend_amnt As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents cmb_year As ComboBox
    Friend WithEvents txt_ent_id As TextBox
    Friend WithEvents txt_chit_memb_id As TextBox
End Class
