<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_fd_renew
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
        Me.lbl_bank = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_ac_no = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt_princi = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txt_int = New System.Windows.Forms.TextBox()
        Me.panel_existing = New System.Windows.Forms.Panel()
        Me.txt_fd_id = New System.Windows.Forms.TextBox()
        Me.txt_bank_id = New System.Windows.Forms.TextBox()
        Me.dt_withdraw = New System.Windows.Forms.DateTimePicker()
        Me.txt_mod = New System.Windows.Forms.TextBox()
        Me.panel_withdraw = New System.Windows.Forms.Panel()
        Me.cmb_bank = New System.Windows.Forms.ComboBox()
        Me.txt_tot = New System.Windows.Forms.TextBox()
        Me.lbl_amt = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.rd_bank = New System.Windows.Forms.RadioButton()
        Me.rd_cash = New System.Windows.Forms.RadioButton()
        Me.txt_tid = New System.Windows.Forms.TextBox()
        Me.panel_renew = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txt_int_rate = New System.Windows.Forms.TextBox()
        Me.dt_fd_renew = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txt_month = New System.Windows.Forms.TextBox()
        Me.txt_amt = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txt_fd_no = New System.Windows.Forms.TextBox()
        Me.lbl_fd_no = New System.Windows.Forms.Label()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.btn_close = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txt_int_charged = New System.Windows.Forms.TextBox()
        Me.panel_existing.SuspendLayout()
        Me.panel_withdraw.SuspendLayout()
        Me.panel_renew.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_bank
        '
        Me.lbl_bank.AutoSize = True
        Me.lbl_bank.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_bank.Location = New System.Drawing.Point(417, 77)
        Me.lbl_bank.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_bank.Name = "lbl_bank"
        Me.lbl_bank.Size = New System.Drawing.Size(67, 29)
        Me.lbl_bank.TabIndex = 1
        Me.lbl_bank.Text = "Bank"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(132, 77)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 29)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Bank"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(132, 122)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(138, 29)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "FD Number"
        '
        'txt_ac_no
        '
        Me.txt_ac_no.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ac_no.Location = New System.Drawing.Point(315, 106)
        Me.txt_ac_no.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_ac_no.Name = "txt_ac_no"
        Me.txt_ac_no.ReadOnly = True
        Me.txt_ac_no.Size = New System.Drawing.Size(356, 35)
        Me.txt_ac_no.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(132, 173)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(194, 29)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Principal Amount"
        '
        'txt_princi
        '
        Me.txt_princi.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_princi.Location = New System.Drawing.Point(422, 173)
        Me.txt_princi.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_princi.Name = "txt_princi"
        Me.txt_princi.ReadOnly = True
        Me.txt_princi.Size = New System.Drawing.Size(162, 35)
        Me.txt_princi.TabIndex = 6
        Me.txt_princi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(132, 231)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(179, 29)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Interest Amount"
        '
        'txt_int
        '
        Me.txt_int.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_int.Location = New System.Drawing.Point(422, 231)
        Me.txt_int.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_int.Name = "txt_int"
        Me.txt_int.ReadOnly = True
        Me.txt_int.Size = New System.Drawing.Size(162, 35)
        Me.txt_int.TabIndex = 8
        Me.txt_int.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'panel_existing
        '
        Me.panel_existing.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panel_existing.Controls.Add(Me.txt_int_charged)
        Me.panel_existing.Controls.Add(Me.Label9)
        Me.panel_existing.Controls.Add(Me.txt_fd_id)
        Me.panel_existing.Controls.Add(Me.txt_bank_id)
        Me.panel_existing.Controls.Add(Me.dt_withdraw)
        Me.panel_existing.Controls.Add(Me.txt_mod)
        Me.panel_existing.Controls.Add(Me.txt_ac_no)
        Me.panel_existing.Location = New System.Drawing.Point(106, 12)
        Me.panel_existing.Name = "panel_existing"
        Me.panel_existing.Size = New System.Drawing.Size(928, 270)
        Me.panel_existing.TabIndex = 11
        '
        'txt_fd_id
        '
        Me.txt_fd_id.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_fd_id.Location = New System.Drawing.Point(691, 103)
        Me.txt_fd_id.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_fd_id.Name = "txt_fd_id"
        Me.txt_fd_id.ReadOnly = True
        Me.txt_fd_id.Size = New System.Drawing.Size(162, 35)
        Me.txt_fd_id.TabIndex = 20
        Me.txt_fd_id.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_bank_id
        '
        Me.txt_bank_id.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_bank_id.Location = New System.Drawing.Point(691, 148)
        Me.txt_bank_id.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_bank_id.Name = "txt_bank_id"
        Me.txt_bank_id.ReadOnly = True
        Me.txt_bank_id.Size = New System.Drawing.Size(162, 35)
        Me.txt_bank_id.TabIndex = 19
        Me.txt_bank_id.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_bank_id.Visible = False
        '
        'dt_withdraw
        '
        Me.dt_withdraw.Location = New System.Drawing.Point(683, 39)
        Me.dt_withdraw.Name = "dt_withdraw"
        Me.dt_withdraw.Size = New System.Drawing.Size(150, 35)
        Me.dt_withdraw.TabIndex = 14
        '
        'txt_mod
        '
        Me.txt_mod.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_mod.Location = New System.Drawing.Point(494, 5)
        Me.txt_mod.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_mod.Name = "txt_mod"
        Me.txt_mod.ReadOnly = True
        Me.txt_mod.Size = New System.Drawing.Size(162, 35)
        Me.txt_mod.TabIndex = 9
        Me.txt_mod.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_mod.Visible = False
        '
        'panel_withdraw
        '
        Me.panel_withdraw.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panel_withdraw.Controls.Add(Me.cmb_bank)
        Me.panel_withdraw.Controls.Add(Me.txt_tot)
        Me.panel_withdraw.Controls.Add(Me.lbl_amt)
        Me.panel_withdraw.Controls.Add(Me.Label6)
        Me.panel_withdraw.Controls.Add(Me.rd_bank)
        Me.panel_withdraw.Controls.Add(Me.rd_cash)
        Me.panel_withdraw.Location = New System.Drawing.Point(106, 288)
        Me.panel_withdraw.Name = "panel_withdraw"
        Me.panel_withdraw.Size = New System.Drawing.Size(928, 82)
        Me.panel_withdraw.TabIndex = 12
        '
        'cmb_bank
        '
        Me.cmb_bank.FormattingEnabled = True
        Me.cmb_bank.Location = New System.Drawing.Point(205, 19)
        Me.cmb_bank.Name = "cmb_bank"
        Me.cmb_bank.Size = New System.Drawing.Size(353, 37)
        Me.cmb_bank.TabIndex = 15
        '
        'txt_tot
        '
        Me.txt_tot.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_tot.Location = New System.Drawing.Point(703, 19)
        Me.txt_tot.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_tot.Name = "txt_tot"
        Me.txt_tot.Size = New System.Drawing.Size(142, 35)
        Me.txt_tot.TabIndex = 12
        Me.txt_tot.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_amt
        '
        Me.lbl_amt.AutoSize = True
        Me.lbl_amt.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_amt.Location = New System.Drawing.Point(569, 19)
        Me.lbl_amt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_amt.Name = "lbl_amt"
        Me.lbl_amt.Size = New System.Drawing.Size(155, 29)
        Me.lbl_amt.TabIndex = 11
        Me.lbl_amt.Text = "Total Amount"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(25, 21)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(0, 29)
        Me.Label6.TabIndex = 10
        '
        'rd_bank
        '
        Me.rd_bank.AutoSize = True
        Me.rd_bank.Location = New System.Drawing.Point(131, 23)
        Me.rd_bank.Name = "rd_bank"
        Me.rd_bank.Size = New System.Drawing.Size(92, 33)
        Me.rd_bank.TabIndex = 1
        Me.rd_bank.TabStop = True
        Me.rd_bank.Text = "Bank"
        Me.rd_bank.UseVisualStyleBackColor = True
        '
        'rd_cash
        '
        Me.rd_cash.AutoSize = True
        Me.rd_cash.Location = New System.Drawing.Point(32, 22)
        Me.rd_cash.Name = "rd_cash"
        Me.rd_cash.Size = New System.Drawing.Size(93, 33)
        Me.rd_cash.TabIndex = 0
        Me.rd_cash.TabStop = True
        Me.rd_cash.Text = "Cash"
        Me.rd_cash.UseVisualStyleBackColor = True
        '
        'txt_tid
        '
        Me.txt_tid.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_tid.Location = New System.Drawing.Point(448, 657)
        Me.txt_tid.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_tid.Name = "txt_tid"
        Me.txt_tid.Size = New System.Drawing.Size(162, 35)
        Me.txt_tid.TabIndex = 13
        Me.txt_tid.Visible = False
        '
        'panel_renew
        '
        Me.panel_renew.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panel_renew.Controls.Add(Me.Label7)
        Me.panel_renew.Controls.Add(Me.txt_int_rate)
        Me.panel_renew.Controls.Add(Me.dt_fd_renew)
        Me.panel_renew.Controls.Add(Me.Label8)
        Me.panel_renew.Controls.Add(Me.txt_month)
        Me.panel_renew.Controls.Add(Me.txt_amt)
        Me.panel_renew.Controls.Add(Me.Label5)
        Me.panel_renew.Controls.Add(Me.txt_fd_no)
        Me.panel_renew.Controls.Add(Me.lbl_fd_no)
        Me.panel_renew.Location = New System.Drawing.Point(106, 376)
        Me.panel_renew.Name = "panel_renew"
        Me.panel_renew.Size = New System.Drawing.Size(928, 214)
        Me.panel_renew.TabIndex = 18
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(27, 111)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(148, 29)
        Me.Label7.TabIndex = 26
        Me.Label7.Text = "Interest Rate"
        '
        'txt_int_rate
        '
        Me.txt_int_rate.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_int_rate.Location = New System.Drawing.Point(306, 111)
        Me.txt_int_rate.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_int_rate.Name = "txt_int_rate"
        Me.txt_int_rate.Size = New System.Drawing.Size(97, 35)
        Me.txt_int_rate.TabIndex = 25
        Me.txt_int_rate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'dt_fd_renew
        '
        Me.dt_fd_renew.Location = New System.Drawing.Point(306, 166)
        Me.dt_fd_renew.Name = "dt_fd_renew"
        Me.dt_fd_renew.Size = New System.Drawing.Size(162, 35)
        Me.dt_fd_renew.TabIndex = 24
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(29, 166)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(96, 29)
        Me.Label8.TabIndex = 23
        Me.Label8.Text = "Maturity"
        '
        'txt_month
        '
        Me.txt_month.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_month.Location = New System.Drawing.Point(691, 95)
        Me.txt_month.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_month.Name = "txt_month"
        Me.txt_month.Size = New System.Drawing.Size(97, 35)
        Me.txt_month.TabIndex = 22
        Me.txt_month.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_month.Visible = False
        '
        'txt_amt
        '
        Me.txt_amt.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_amt.Location = New System.Drawing.Point(306, 63)
        Me.txt_amt.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_amt.Name = "txt_amt"
        Me.txt_amt.ReadOnly = True
        Me.txt_amt.Size = New System.Drawing.Size(162, 35)
        Me.txt_amt.TabIndex = 21
        Me.txt_amt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(23, 68)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(94, 29)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "Amount"
        '
        'txt_fd_no
        '
        Me.txt_fd_no.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_fd_no.Location = New System.Drawing.Point(306, 14)
        Me.txt_fd_no.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_fd_no.Name = "txt_fd_no"
        Me.txt_fd_no.Size = New System.Drawing.Size(298, 35)
        Me.txt_fd_no.TabIndex = 19
        '
        'lbl_fd_no
        '
        Me.lbl_fd_no.AutoSize = True
        Me.lbl_fd_no.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_fd_no.Location = New System.Drawing.Point(23, 14)
        Me.lbl_fd_no.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_fd_no.Name = "lbl_fd_no"
        Me.lbl_fd_no.Size = New System.Drawing.Size(89, 29)
        Me.lbl_fd_no.TabIndex = 18
        Me.lbl_fd_no.Text = "FD No."
        '
        'btn_save
        '
        Me.btn_save.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_save.Location = New System.Drawing.Point(296, 607)
        Me.btn_save.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(165, 41)
        Me.btn_save.TabIndex = 20
        Me.btn_save.Text = "SAVE"
        Me.btn_save.UseVisualStyleBackColor = True
        '
        'btn_close
        '
        Me.btn_close.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_close.Location = New System.Drawing.Point(511, 607)
        Me.btn_close.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btn_close.Name = "btn_close"
        Me.btn_close.Size = New System.Drawing.Size(165, 41)
        Me.btn_close.TabIndex = 21
        Me.btn_close.Text = "CLOSE"
        Me.btn_close.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(489, 218)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(248, 29)
        Me.Label9.TabIndex = 21
        Me.Label9.Text = "Int. Already accounted"
        '
        'txt_int_charged
        '
        Me.txt_int_charged.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_int_charged.Location = New System.Drawing.Point(745, 212)
        Me.txt_int_charged.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txt_int_charged.Name = "txt_int_charged"
        Me.txt_int_charged.ReadOnly = True
        Me.txt_int_charged.Size = New System.Drawing.Size(162, 35)
        Me.txt_int_charged.TabIndex = 27
        Me.txt_int_charged.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'frm_fd_renew
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(14.0!, 29.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(1099, 967)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_close)
        Me.Controls.Add(Me.panel_renew)
        Me.Controls.Add(Me.btn_save)
        Me.Controls.Add(Me.txt_tid)
        Me.Controls.Add(Me.panel_withdraw)
        Me.Controls.Add(Me.txt_int)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txt_princi)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbl_bank)
        Me.Controls.Add(Me.panel_existing)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "frm_fd_renew"
        Me.Text = "FD RENEWAL"
        Me.panel_existing.ResumeLayout(False)
        Me.panel_existing.PerformLayout()
        Me.panel_withdraw.ResumeLayout(False)
        Me.panel_withdraw.PerformLayout()
        Me.panel_renew.ResumeLayout(False)
        Me.panel_renew.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lbl_bank As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents txt_ac_no As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txt_princi As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents txt_int As TextBox
    Friend WithEvents panel_existing As Panel
    Friend WithEvents panel_withdraw As Panel
    Friend WithEvents txt_tot As TextBox
    Friend WithEvents lbl_amt As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents rd_bank As RadioButton
    Friend WithEvents rd_cash As RadioButton
    Friend WithEvents txt_tid As TextBox
    Friend WithEvents cmb_bank As ComboBox
    Friend WithEvents txt_mod As TextBox
    Friend WithEvents dt_withdraw As DateTimePicker
    Friend WithEvents panel_renew As Panel
    Friend WithEvents Label8 As Label
    Friend WithEvents txt_month As TextBox
    Friend WithEvents txt_amt As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents txt_fd_no As TextBox
    Friend WithEvents lbl_fd_no As Label
    Friend WithEvents txt_bank_id As TextBox
    Friend WithEvents btn_save As Button
    Friend WithEvents btn_close As Button
    Friend WithEvents dt_fd_renew As DateTimePicker
    Friend WithEvents txt_fd_id As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents txt_int_rate As TextBox
    Friend WithEvents txt_int_charged As TextBox
    Friend WithEvents Label9 As Label
End Class
