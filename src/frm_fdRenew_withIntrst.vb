''' <summary>
''' The screen for the FD renewal that class_trans.SaveFDINRenewal reads.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_fdRenew_withIntrst
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.lbl_1 = New System.Windows.Forms.Label()
        Me.txt_entid = New System.Windows.Forms.TextBox()
        Me.lbl_2 = New System.Windows.Forms.Label()
        Me.txt_dt = New System.Windows.Forms.DateTimePicker()
        Me.lbl_3 = New System.Windows.Forms.Label()
        Me.txt_amnt = New System.Windows.Forms.TextBox()
        Me.lbl_4 = New System.Windows.Forms.Label()
        Me.txt_tenure = New System.Windows.Forms.TextBox()
        Me.lbl_5 = New System.Windows.Forms.Label()
        Me.txt_intrst = New System.Windows.Forms.TextBox()
        Me.lbl_6 = New System.Windows.Forms.Label()
        Me.txt_dep_id = New System.Windows.Forms.TextBox()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lbl_1
        '
        Me.lbl_1.Location = New System.Drawing.Point(12, 15)
        Me.lbl_1.Name = "lbl_1"
        Me.lbl_1.Size = New System.Drawing.Size(130, 20)
        Me.lbl_1.Text = "Entid"
        '
        'txt_entid
        '
        Me.txt_entid.Location = New System.Drawing.Point(147, 12)
        Me.txt_entid.Name = "txt_entid"
        Me.txt_entid.Size = New System.Drawing.Size(180, 20)
        Me.txt_entid.TabIndex = 0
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
        Me.lbl_3.Text = "Amnt"
        '
        'txt_amnt
        '
        Me.txt_amnt.Location = New System.Drawing.Point(147, 68)
        Me.txt_amnt.Name = "txt_amnt"
        Me.txt_amnt.Size = New System.Drawing.Size(180, 20)
        Me.txt_amnt.TabIndex = 2
        '
        'lbl_4
        '
        Me.lbl_4.Location = New System.Drawing.Point(12, 99)
        Me.lbl_4.Name = "lbl_4"
        Me.lbl_4.Size = New System.Drawing.Size(130, 20)
        Me.lbl_4.Text = "Tenure"
        '
        'txt_tenure
        '
        Me.txt_tenure.Location = New System.Drawing.Point(147, 96)
        Me.txt_tenure.Name = "txt_tenure"
        Me.txt_tenure.Size = New System.Drawing.Size(180, 20)
        Me.txt_tenure.TabIndex = 3
        '
        'lbl_5
        '
        Me.lbl_5.Location = New System.Drawing.Point(12, 127)
        Me.lbl_5.Name = "lbl_5"
        Me.lbl_5.Size = New System.Drawing.Size(130, 20)
        Me.lbl_5.Text = "Intrst"
        '
        'txt_intrst
        '
        Me.txt_intrst.Location = New System.Drawing.Point(147, 124)
        Me.txt_intrst.Name = "txt_intrst"
        Me.txt_intrst.Size = New System.Drawing.Size(180, 20)
        Me.txt_intrst.TabIndex = 4
        Me.Controls.Add(Me.lbl_1)
        Me.Controls.Add(Me.txt_entid)
        Me.Controls.Add(Me.lbl_2)
        Me.Controls.Add(Me.txt_dt)
        Me.Controls.Add(Me.lbl_3)
        Me.Controls.Add(Me.txt_amnt)
        Me.Controls.Add(Me.lbl_4)
        Me.Controls.Add(Me.txt_tenure)
        Me.Controls.Add(Me.lbl_5)
        Me.Controls.Add(Me.txt_intrst)
        '
        'lbl_6
        '
        Me.lbl_6.Location = New System.Drawing.Point(12, 172)
        Me.lbl_6.Name = "lbl_6"
        Me.lbl_6.Size = New System.Drawing.Size(130, 20)
        Me.lbl_6.Text = "Old dep id"
        '
        'txt_dep_id
        '
        Me.txt_dep_id.Location = New System.Drawing.Point(147, 172)
        Me.txt_dep_id.Name = "txt_dep_id"
        Me.txt_dep_id.Size = New System.Drawing.Size(180, 20)
        Me.txt_dep_id.TabIndex = 5
        '
        'btn_save
        '
        Me.btn_save.Location = New System.Drawing.Point(147, 200)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(90, 25)
        Me.btn_save.TabIndex = 6
        Me.btn_save.Text = "Save"
        Me.Controls.Add(Me.lbl_6)
        Me.Controls.Add(Me.txt_dep_id)
        Me.Controls.Add(Me.btn_save)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(360, 256)
        Me.Name = "frm_fdRenew_withIntrst"
        Me.Text = "FD renewal with interest"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents lbl_1 As System.Windows.Forms.Label
    Friend WithEvents txt_entid As System.Windows.Forms.TextBox
    Friend WithEvents lbl_2 As System.Windows.Forms.Label
    Friend WithEvents txt_dt As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_3 As System.Windows.Forms.Label
    Friend WithEvents txt_amnt As System.Windows.Forms.TextBox
    Friend WithEvents lbl_4 As System.Windows.Forms.Label
    Friend WithEvents txt_tenure As System.Windows.Forms.TextBox
    Friend WithEvents lbl_5 As System.Windows.Forms.Label
    Friend WithEvents txt_intrst As System.Windows.Forms.TextBox
    Friend WithEvents lbl_6 As System.Windows.Forms.Label
    Friend WithEvents txt_dep_id As System.Windows.Forms.TextBox
    Friend WithEvents btn_save As System.Windows.Forms.Button

    ''' <summary>Renews the live FD txt_dep_id for txt_amnt (principal and interest): the old deposit and the interest (the difference) go into a new one.</summary>
    Private Sub btn_save_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        Dim fd As DataRow = Nothing
        ' Only FDs with encash_id and renewed_id both 0 are searched. The typed id is trimmed
        ' before matching, and the last matching row wins.
        For Each r As DataRow In New class_trans().GetFDreceivable(" and encash_id=0 and renewed_id=0 ").Rows
            If r("dep_id").ToString() = txt_dep_id.Text.Trim() Then fd = r
        Next
        ' OrElse stops at a missing FD before its amount is read. The renewed amount may equal the
        ' deposit but not fall below it, so the interest line below is never negative.
        If fd Is Nothing OrElse Val(txt_amnt.Text) < fd("amount") OrElse Val(txt_tenure.Text) = 0 Then
            MsgBox("Enter the deposit id of a live FD, the renewed amount (not less than the deposit) and the tenure.", MsgBoxStyle.OkOnly, title)
            Exit Sub
        End If
        ' The entity id box is overwritten from the FD row, so whatever was typed there is not
        ' used.
        txt_entid.Text = fd("ent_id")
        Dim tr As New class_trans With {.t_type = 45, .t_date = txt_dt.Value, .description = "FD renewal with interest", .doc_type = "vr",
            .pay_mode = 1, .entity_id = fd("ent_id"), .Payee = fd("ent_name")}
        ' The new deposit id is taken first because the new FD line, both detail rows and the save
        ' call all carry it.
        Dim dep_id = tr.CreateFDBorrowingsId()
        tr.arrayTrans.Rows.Add(41001001, fd("ent_id"), fd("dep_id"), 1, fd("amount"), 1)
        tr.arrayTrans.Rows.Add(a_code.FDInterest, fd("ent_id"), fd("dep_id"), 1, Val(txt_amnt.Text) - fd("amount"), 2)
        tr.arrayTrans.Rows.Add(41001001, fd("ent_id"), dep_id, 0, Val(txt_amnt.Text), 3)
        tr.arrayTransDetails.Rows.Add(41001001, fd("ent_id"), 41001001, fd("ent_id"), dep_id, fd("amount"), 1)
        tr.arrayTransDetails.Rows.Add(a_code.FDInterest, fd("ent_id"), 41001001, fd("ent_id"), dep_id, Val(txt_amnt.Text) - fd("amount"), 2)
        If tr.SaveFDINRenewal(dep_id, fd("fd_acc_no"), fd("dep_id")) Then
            MsgBox("Renewed.", MsgBoxStyle.OkOnly, title)
        Else
            MsgBox("Renewal failed.", MsgBoxStyle.OkOnly, title)
        End If
    End Sub
End Class
