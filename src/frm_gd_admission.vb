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
        Me.btn_save = New System.Windows.Forms.Button()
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
        '
        'btn_save
        '
        Me.btn_save.Location = New System.Drawing.Point(12, 96)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(90, 26)
        Me.btn_save.Text = "Save"
        Me.btn_save.TabIndex = 3
        Me.Controls.Add(Me.lbl_1)
        Me.Controls.Add(Me.cmb_chit)
        Me.Controls.Add(Me.lbl_2)
        Me.Controls.Add(Me.txt_entid)
        Me.Controls.Add(Me.lbl_3)
        Me.Controls.Add(Me.txt_memb_no)
        Me.Controls.Add(Me.btn_save)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(360, 178)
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
    Friend WithEvents btn_save As System.Windows.Forms.Button

    Private Sub frm_gd_admission_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Fills cmb_chit from the table GetChitSetup returns, using its chit_id and chit_name
        ' columns.
        CreateCombo(New class_dm().GetChitSetup(), cmb_chit, "chit_id", "chit_name", "0")
    End Sub

    ''' <summary>Admits the member (txt_entid) to the chosen scheme.</summary>
    Private Sub btn_save_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        ' SelectedIndex < 1 rejects both no selection (-1) and the first item (0); the member id
        ' is only tested for being empty, so spaces pass, and txt_memb_no is not tested at all.
        If cmb_chit.SelectedIndex < 1 Or txt_entid.Text = "" Then
            MsgBox("Choose the scheme and enter the member's id.", MsgBoxStyle.OkOnly, title)
            Exit Sub
        End If
        Dim res = New class_dm With {.dm_type = 21, .dm_date = Now}.SaveChitMember()
        ' A result of exactly "False" shows the failure text; any other returned string is shown
        ' to the user as it stands.
        MsgBox(If(res = "False", "Save failed.", res), MsgBoxStyle.OkOnly, title)
    End Sub

End Class
