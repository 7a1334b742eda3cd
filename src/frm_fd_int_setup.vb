''' <summary>
''' The screen for the FD interest slabs that class_dm.SaveFDinterestSetup reads.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_fd_int_setup
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.lbl_1 = New System.Windows.Forms.Label()
        Me.eff_dt = New System.Windows.Forms.DateTimePicker()
        Me.lbl_2 = New System.Windows.Forms.Label()
        Me.txt_day_frm = New System.Windows.Forms.TextBox()
        Me.lbl_3 = New System.Windows.Forms.Label()
        Me.txt_day_to = New System.Windows.Forms.TextBox()
        Me.lbl_4 = New System.Windows.Forms.Label()
        Me.txt_int_rate = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'lbl_1
        '
        Me.lbl_1.Location = New System.Drawing.Point(12, 15)
        Me.lbl_1.Name = "lbl_1"
        Me.lbl_1.Size = New System.Drawing.Size(130, 20)
        Me.lbl_1.Text = "Eff dt"
        '
        'eff_dt
        '
        Me.eff_dt.Location = New System.Drawing.Point(147, 12)
        Me.eff_dt.Name = "eff_dt"
        Me.eff_dt.Size = New System.Drawing.Size(180, 20)
        Me.eff_dt.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.eff_dt.CustomFormat = "dd-MM-yyyy"
        Me.eff_dt.TabIndex = 0
        '
        'lbl_2
        '
        Me.lbl_2.Location = New System.Drawing.Point(12, 43)
        Me.lbl_2.Name = "lbl_2"
        Me.lbl_2.Size = New System.Drawing.Size(130, 20)
        Me.lbl_2.Text = "Day frm"
        '
        'txt_day_frm
        '
        Me.txt_day_frm.Location = New System.Drawing.Point(147, 40)
        Me.txt_day_frm.Name = "txt_day_frm"
        Me.txt_day_frm.Size = New System.Drawing.Size(180, 20)
        Me.txt_day_frm.TabIndex = 1
        '
        'lbl_3
        '
        Me.lbl_3.Location = New System.Drawing.Point(12, 71)
        Me.lbl_3.Name = "lbl_3"
        Me.lbl_3.Size = New System.Drawing.Size(130, 20)
        Me.lbl_3.Text = "Day to"
        '
        'txt_day_to
        '
        Me.txt_day_to.Location = New System.Drawing.Point(147, 68)
        Me.txt_day_to.Name = "txt_day_to"
        Me.txt_day_to.Size = New System.Drawing.Size(180, 20)
        Me.txt_day_to.TabIndex = 2
        '
        'lbl_4
        '
        Me.lbl_4.Location = New System.Drawing.Point(12, 99)
        Me.lbl_4.Name = "lbl_4"
        Me.lbl_4.Size = New System.Drawing.Size(130, 20)
        Me.lbl_4.Text = "Int rate"
        '
        'txt_int_rate
        '
        Me.txt_int_rate.Location = New System.Drawing.Point(147, 96)
        Me.txt_int_rate.Name = "txt_int_rate"
        Me.txt_int_rate.Size = New System.Drawing.Size(180, 20)
        Me.txt_int_rate.TabIndex = 3
        Me.Controls.Add(Me.lbl_1)
        Me.Controls.Add(Me.eff_dt)
        Me.Controls.Add(Me.lbl_2)
        Me.Controls.Add(Me.txt_day_frm)
        Me.Controls.Add(Me.lbl_3)
        Me.Controls.Add(Me.txt_day_to)
        Me.Controls.Add(Me.lbl_4)
        Me.Controls.Add(Me.txt_int_rate)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(360, 172)
        Me.Name = "frm_fd_int_setup"
        Me.Text = "FD interest setup"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents lbl_1 As System.Windows.Forms.Label
    Friend WithEvents eff_dt As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_2 As System.Windows.Forms.Label
    Friend WithEvents txt_day_frm As System.Windows.Forms.TextBox
    Friend WithEvents lbl_3 As System.Windows.Forms.Label
    Friend WithEvents txt_day_to As System.Windows.Forms.TextBox
    Friend WithEvents lbl_4 As System.Windows.Forms.Label
    Friend WithEvents txt_int_rate As System.Windows.Forms.TextBox
End Class
