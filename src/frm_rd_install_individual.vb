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
        Me.btn_save = New System.Windows.Forms.Button()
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
        '
        'btn_save
        '
        Me.btn_save.Location = New System.Drawing.Point(147, 116)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(90, 25)
        Me.btn_save.TabIndex = 3
        Me.btn_save.Text = "Save"
        Me.Controls.Add(Me.btn_save)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(360, 172)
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
    Friend WithEvents btn_save As System.Windows.Forms.Button

    ''' <summary>Takes one RD instalment in cash for the deposit txt_depid: Dr cash, Cr the member's RD.</summary>
    Private Sub btn_save_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        Dim rd As DataRow = Nothing
        ' Loads every RD that has encash_id 0 and keeps the row whose dep_id matches the typed id.
        ' If several match, the last one wins.
        For Each r As DataRow In New class_trans().GetRDreceivable(" and f.encash_id=0").Rows
            If r("dep_id").ToString() = txt_depid.Text.Trim() Then rd = r
        Next
        ' Val turns a non-numeric amount into 0, so the amount check rejects it as well.
        If rd Is Nothing Or Val(txt_mnth_amnt.Text) <= 0 Then
            MsgBox("Enter the deposit id of a live RD and the amount.", MsgBoxStyle.OkOnly, title)
            Exit Sub
        End If
        ' The entity and payee come from the matched deposit row, not from anything the user
        ' typed.
        Dim tr As New class_trans With {.t_type = TRANSACTION_TYPE.RECEIPT_PAYMENT, .t_date = txt_dt.Value, .description = "RD instalment", .doc_type = "rpt",
            .pay_mode = 1, .entity_id = rd("ent_id"), .Payee = rd("ent_name")}
        ' The cash row (flag 1) and the RD row 41001002 (flag 0) carry the same amount, so the two
        ' entries balance.
        tr.arrayTrans.Rows.Add(10001001, 0, 0, 1, Val(txt_mnth_amnt.Text), 1)
        tr.arrayTrans.Rows.Add(41001002, rd("ent_id"), rd("dep_id"), 0, Val(txt_mnth_amnt.Text), 2)
        ' The detail row pairs cash with the member's RD account and deposit id.
        tr.arrayTransDetails.Rows.Add(10001001, 0, 41001002, rd("ent_id"), rd("dep_id"), Val(txt_mnth_amnt.Text), 1)
        If tr.SaveRDpaymentIndividual() Then
            MsgBox("Saved.", MsgBoxStyle.OkOnly, title)
        Else
            MsgBox("Save failed.", MsgBoxStyle.OkOnly, title)
        End If
    End Sub
End Class
