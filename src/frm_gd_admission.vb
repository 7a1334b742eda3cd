''' <summary>
''' The screen for the GD membership that class_dm.SaveChitMember reads.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_gd_admission
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.lbl_1 = New System.Windows.Forms.Label()
        Me.cmb_chit = New System.Windows.Forms.ComboBox()
        Me.lbl_2 = New System.Windows.Forms.Label()
        Me.txt_entid = New System.Windows.Forms.TextBox()
        Me.lbl_3 = New System.Windows.Forms.Label()
        Me.txt_memb_no = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'lbl_1
        '
        Me.lbl_1.Location = New System.Drawing.Point(12, 15)
        Me.lbl_1.Name = "lbl_1"
        Me.lbl_1.Size = New System.Drawing.Size(130, 20)
        Me.lbl_1.Text = "Chit"
        '
        'cmb_chit
        '
        Me.cmb_chit.Location = New System.Drawing.Point(147, 12)
        Me.cmb_chit.Name = "cmb_chit"
        Me.cmb_chit.Size = New System.Drawing.Size(180, 21)
        Me.cmb_chit.TabIndex = 0
        '
        'lbl_2
        '
        Me.lbl_2.Location = New System.Drawing.Point(12, 43)
        Me.lbl_2.Name = "lbl_2"
        Me.lbl_2.Size = New System.Drawing.Size(130, 20)
        Me.lbl_2.Text = "Entid"
        '
        'txt_entid
        '
        Me.txt_entid.Location = New System.Drawing.Point(147, 40)
        Me.txt_entid.Name = "txt_entid"
        Me.txt_entid.Size = New System.Drawing.Size(180, 20)
        Me.txt_entid.TabIndex = 1
        '
        'lbl_3
        '
        Me.lbl_3.Location = New System.Drawing.Point(12, 71)
        Me.lbl_3.Name = "lbl_3"
        Me.lbl_3.Size = New System.Drawing.Size(130, 20)
        Me.lbl_3.Text = "Memb no"
        '
        'txt_memb_no
        '
        Me.txt_memb_no.Location = New System.Drawing.Point(147, 68)
        Me.txt_memb_no.Name = "txt_memb_no"
        Me.txt_memb_no.Size = New System.Drawing.Size(180, 20)
        Me.txt_memb_no.TabIndex = 2
        Me.Controls.Add(Me.lbl_1)
        Me.Controls.Add(Me.cmb_chit)
        Me.Controls.Add(Me.lbl_2)
        Me.Controls.Add(Me.txt_entid)
        Me.Controls.Add(Me.lbl_3)
        Me.Controls.Add(Me.txt_memb_no)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(360, 144)
        Me.Name = "frm_gd_admission"
        Me.Text = "GD admission"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents lbl_1 As System.Windows.Forms.Label
    Friend WithEvents cmb_chit As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_2 As System.Windows.Forms.Label
    Friend WithEvents txt_entid As System.Windows.Forms.TextBox
    Friend WithEvents lbl_3 As System.Windows.Forms.Label
    Friend WithEvents txt_memb_no As System.Windows.Forms.TextBox
End Class
