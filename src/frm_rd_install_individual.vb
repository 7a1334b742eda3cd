''' <summary>
''' The screen for the RD instalment that class_trans.SaveRDpaymentIndividual reads.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_rd_install_individual
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.lbl_1 = New System.Windows.Forms.Label()
        Me.txt_depid = New System.Windows.Forms.TextBox()
        Me.lbl_2 = New System.Windows.Forms.Label()
        Me.txt_dt = New System.Windows.Forms.DateTimePicker()
        Me.lbl_3 = New System.Windows.Forms.Label()
        Me.txt_mnth_amnt = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'lbl_1
        '
        Me.lbl_1.Location = New System.Drawing.Point(12, 15)
        Me.lbl_1.Name = "lbl_1"
        Me.lbl_1.Size = New System.Drawing.Size(130, 20)
        Me.lbl_1.Text = "Depid"
        '
        'txt_depid
        '
        Me.txt_depid.Location = New System.Drawing.Point(147, 12)
        Me.txt_depid.Name = "txt_depid"
        Me.txt_depid.Size = New System.Drawing.Size(180, 20)
        Me.txt_depid.TabIndex = 0
        '
        'lbl_2
        '
        Me.lbl_2.Location = New System.Drawing.Point(12, 43)
        Me.lbl_2.Name = "lbl_2"
        Me.lbl_2.Size = New System.Drawing.Size(130, 20)
        Me.lbl_2.Text = "Dt"
        '
        'txt_dt
        '
        Me.txt_dt.Location = New System.Drawing.Point(147, 40)
        Me.txt_dt.Name = "txt_dt"
        Me.txt_dt.Size = New System.Drawing.Size(180, 20)
        Me.txt_dt.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txt_dt.CustomFormat = "dd-MM-yyyy"
        Me.txt_dt.TabIndex = 1
        '
        'lbl_3
        '
        Me.lbl_3.Location = New System.Drawing.Point(12, 71)
        Me.lbl_3.Name = "lbl_3"
        Me.lbl_3.Size = New System.Drawing.Size(130, 20)
        Me.lbl_3.Text = "Mnth amnt"
        '
        'txt_mnth_amnt
        '
        Me.txt_mnth_amnt.Location = New System.Drawing.Point(147, 68)
        Me.txt_mnth_amnt.Name = "txt_mnth_amnt"
        Me.txt_mnth_amnt.Size = New System.Drawing.Size(180, 20)
        Me.txt_mnth_amnt.TabIndex = 2
        Me.Controls.Add(Me.lbl_1)
        Me.Controls.Add(Me.txt_depid)
        Me.Controls.Add(Me.lbl_2)
        Me.Controls.Add(Me.txt_dt)
        Me.Controls.Add(Me.lbl_3)
        Me.Controls.Add(Me.txt_mnth_amnt)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(360, 144)
        Me.Name = "frm_rd_install_individual"
        Me.Text = "RD instalment"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents lbl_1 As System.Windows.Forms.Label
    Friend WithEvents txt_depid As System.Windows.Forms.TextBox
    Friend WithEvents lbl_2 As System.Windows.Forms.Label
    Friend WithEvents txt_dt As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_3 As System.Windows.Forms.Label
    Friend WithEvents txt_mnth_amnt As System.Windows.Forms.TextBox
End Class
