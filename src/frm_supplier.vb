''' <summary>
''' The screen for the supplier master that class_entity.SaveSpplier reads.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_supplier
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.lbl_1 = New System.Windows.Forms.Label()
        Me.txt_name = New System.Windows.Forms.TextBox()
        Me.lbl_2 = New System.Windows.Forms.Label()
        Me.txt_add = New System.Windows.Forms.TextBox()
        Me.lbl_3 = New System.Windows.Forms.Label()
        Me.txt_gst = New System.Windows.Forms.TextBox()
        Me.lbl_4 = New System.Windows.Forms.Label()
        Me.txt_pan = New System.Windows.Forms.TextBox()
        Me.lbl_5 = New System.Windows.Forms.Label()
        Me.txt_email = New System.Windows.Forms.TextBox()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lbl_1
        '
        Me.lbl_1.Location = New System.Drawing.Point(12, 15)
        Me.lbl_1.Name = "lbl_1"
        Me.lbl_1.Size = New System.Drawing.Size(130, 20)
        Me.lbl_1.Text = "Name"
        '
        'txt_name
        '
        Me.txt_name.Location = New System.Drawing.Point(147, 12)
        Me.txt_name.Name = "txt_name"
        Me.txt_name.Size = New System.Drawing.Size(180, 20)
        Me.txt_name.TabIndex = 0
        '
        'lbl_2
        '
        Me.lbl_2.Location = New System.Drawing.Point(12, 43)
        Me.lbl_2.Name = "lbl_2"
        Me.lbl_2.Size = New System.Drawing.Size(130, 20)
        Me.lbl_2.Text = "Add"
        '
        'txt_add
        '
        Me.txt_add.Location = New System.Drawing.Point(147, 40)
        Me.txt_add.Name = "txt_add"
        Me.txt_add.Size = New System.Drawing.Size(180, 20)
        Me.txt_add.TabIndex = 1
        '
        'lbl_3
        '
        Me.lbl_3.Location = New System.Drawing.Point(12, 71)
        Me.lbl_3.Name = "lbl_3"
        Me.lbl_3.Size = New System.Drawing.Size(130, 20)
        Me.lbl_3.Text = "Gst"
        '
        'txt_gst
        '
        Me.txt_gst.Location = New System.Drawing.Point(147, 68)
        Me.txt_gst.Name = "txt_gst"
        Me.txt_gst.Size = New System.Drawing.Size(180, 20)
        Me.txt_gst.TabIndex = 2
        '
        'lbl_4
        '
        Me.lbl_4.Location = New System.Drawing.Point(12, 99)
        Me.lbl_4.Name = "lbl_4"
        Me.lbl_4.Size = New System.Drawing.Size(130, 20)
        Me.lbl_4.Text = "Pan"
        '
        'txt_pan
        '
        Me.txt_pan.Location = New System.Drawing.Point(147, 96)
        Me.txt_pan.Name = "txt_pan"
        Me.txt_pan.Size = New System.Drawing.Size(180, 20)
        Me.txt_pan.TabIndex = 3
        '
        'lbl_5
        '
        Me.lbl_5.Location = New System.Drawing.Point(12, 127)
        Me.lbl_5.Name = "lbl_5"
        Me.lbl_5.Size = New System.Drawing.Size(130, 20)
        Me.lbl_5.Text = "Email"
        '
        'txt_email
        '
        Me.txt_email.Location = New System.Drawing.Point(147, 124)
        Me.txt_email.Name = "txt_email"
        Me.txt_email.Size = New System.Drawing.Size(180, 20)
        Me.txt_email.TabIndex = 4
        '
        'btn_save
        '
        Me.btn_save.Location = New System.Drawing.Point(12, 152)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(90, 26)
        Me.btn_save.Text = "Save"
        Me.btn_save.TabIndex = 5
        Me.Controls.Add(Me.lbl_1)
        Me.Controls.Add(Me.txt_name)
        Me.Controls.Add(Me.lbl_2)
        Me.Controls.Add(Me.txt_add)
        Me.Controls.Add(Me.lbl_3)
        Me.Controls.Add(Me.txt_gst)
        Me.Controls.Add(Me.lbl_4)
        Me.Controls.Add(Me.txt_pan)
        Me.Controls.Add(Me.lbl_5)
        Me.Controls.Add(Me.txt_email)
        Me.Controls.Add(Me.btn_save)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(360, 234)
        Me.Name = "frm_supplier"
        Me.Text = "Supplier"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents lbl_1 As System.Windows.Forms.Label
    Friend WithEvents txt_name As System.Windows.Forms.TextBox
    Friend WithEvents lbl_2 As System.Windows.Forms.Label
    Friend WithEvents txt_add As System.Windows.Forms.TextBox
    Friend WithEvents lbl_3 As System.Windows.Forms.Label
    Friend WithEvents txt_gst As System.Windows.Forms.TextBox
    Friend WithEvents lbl_4 As System.Windows.Forms.Label
    Friend WithEvents txt_pan As System.Windows.Forms.TextBox
    Friend WithEvents lbl_5 As System.Windows.Forms.Label
    Friend WithEvents txt_email As System.Windows.Forms.TextBox
    Friend WithEvents btn_save As System.Windows.Forms.Button

    Private Sub btn_save_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        If txt_name.Text = "" Then
            MsgBox("Enter the supplier's name.", MsgBoxStyle.OkOnly, title)
            Exit Sub
        End If
        ' The name is the only field passed in the initializer, and dm_type and entity_type_id are
        ' both 18. An empty result means the save succeeded.
        Dim msg = New class_entity With {.dm_type = 18, .dm_date = Now, .entity_type_id = 18, .entname = txt_name.Text}.SaveSpplier()
        MsgBox(If(msg = "", "Saved.", msg), MsgBoxStyle.OkOnly, title)
        ' In a single-line If, every colon-separated statement after Then belongs to the If, so
        ' all five boxes are cleared only on success.
        If msg = "" Then txt_name.Text = "" : txt_add.Text = "" : txt_gst.Text = "" : txt_pan.Text = "" : txt_email.Text = ""
    End Sub
End Class
