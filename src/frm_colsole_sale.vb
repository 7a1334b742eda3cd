''' <summary>
''' The screen for the lump-sum sale that class_trans.SaveConsoleSale reads.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_colsole_sale
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.lbl_1 = New System.Windows.Forms.Label()
        Me.txt_amnt = New System.Windows.Forms.TextBox()
        Me.lbl_2 = New System.Windows.Forms.Label()
        Me.txt_emp_code = New System.Windows.Forms.TextBox()
        Me.txt_dt = New System.Windows.Forms.DateTimePicker()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lbl_1
        '
        Me.lbl_1.Location = New System.Drawing.Point(12, 15)
        Me.lbl_1.Name = "lbl_1"
        Me.lbl_1.Size = New System.Drawing.Size(130, 20)
        Me.lbl_1.Text = "Amnt"
        '
        'txt_amnt
        '
        Me.txt_amnt.Location = New System.Drawing.Point(147, 12)
        Me.txt_amnt.Name = "txt_amnt"
        Me.txt_amnt.Size = New System.Drawing.Size(180, 20)
        Me.txt_amnt.TabIndex = 0
        '
        'lbl_2
        '
        Me.lbl_2.Location = New System.Drawing.Point(12, 41)
        Me.lbl_2.Name = "lbl_2"
        Me.lbl_2.Size = New System.Drawing.Size(130, 20)
        Me.lbl_2.Text = "Emp code"
        '
        'txt_emp_code
        '
        Me.txt_emp_code.Location = New System.Drawing.Point(147, 38)
        Me.txt_emp_code.Name = "txt_emp_code"
        Me.txt_emp_code.Size = New System.Drawing.Size(180, 20)
        Me.txt_emp_code.TabIndex = 1
        '
        'txt_dt
        '
        Me.txt_dt.Location = New System.Drawing.Point(147, 64)
        Me.txt_dt.Name = "txt_dt"
        Me.txt_dt.Size = New System.Drawing.Size(180, 20)
        Me.txt_dt.TabIndex = 2
        '
        'btn_save
        '
        Me.btn_save.Location = New System.Drawing.Point(147, 90)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(90, 25)
        Me.btn_save.TabIndex = 3
        Me.btn_save.Text = "Save"
        Me.Controls.Add(Me.lbl_2)
        Me.Controls.Add(Me.txt_emp_code)
        Me.Controls.Add(Me.txt_dt)
        Me.Controls.Add(Me.btn_save)
        Me.Controls.Add(Me.lbl_1)
        Me.Controls.Add(Me.txt_amnt)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(360, 128)
        Me.Name = "frm_colsole_sale"
        Me.Text = "Consolidated sale"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents lbl_1 As System.Windows.Forms.Label
    Friend WithEvents txt_amnt As System.Windows.Forms.TextBox
    Friend WithEvents lbl_2 As System.Windows.Forms.Label
    Friend WithEvents txt_emp_code As System.Windows.Forms.TextBox
    Friend WithEvents txt_dt As System.Windows.Forms.DateTimePicker
    Friend WithEvents btn_save As System.Windows.Forms.Button

    ''' <summary>Sells for txt_amnt to the member with the employee code, recovered from the month's salary.</summary>
    Private Sub btn_save_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        Dim memb As DataRow = Nothing
        ' Only active members are searched. The typed code is trimmed, but the stored emp_code is
        ' compared as it is, and if several rows share the code, the last one wins.
        For Each r As DataRow In New class_entity().GetActiveMembers().Rows
            If r("emp_code").ToString() = txt_emp_code.Text.Trim() Then memb = r
        Next
        ' Val turns text with no leading number into 0, so a blank or non-numeric amount fails the
        ' <= 0 test, as zero and negatives do.
        If memb Is Nothing Or Val(txt_amnt.Text) <= 0 Then
            MsgBox("Enter a member's employee code and the amount.", MsgBoxStyle.OkOnly, title)
            Exit Sub
        End If
        Dim tr As New class_trans With {.t_type = 18, .t_date = txt_dt.Value, .description = "Consolidated sale", .doc_type = "rpt", .pay_mode = 5,
            .entity_id = memb("memb_id"), .emp_code = memb("emp_code"), .Payee = memb("member_name")}
        tr.arrayTrans.Rows.Add(21001000, memb("memb_id"), 0, 1, Val(txt_amnt.Text), 1)
        tr.arrayTrans.Rows.Add(50001001, memb("memb_id"), 0, 0, Val(txt_amnt.Text), 2)
        tr.arrayTransDetails.Rows.Add(21001000, memb("memb_id"), 50001001, memb("memb_id"), 0, Val(txt_amnt.Text), 1)
        If tr.SaveConsoleSale() Then
            MsgBox("Saved.", MsgBoxStyle.OkOnly, title)
            ' Only the amount is cleared, so the code and date stay for the next entry.
            txt_amnt.Text = ""
        Else
            MsgBox("Save failed.", MsgBoxStyle.OkOnly, title)
        End If
    End Sub
End Class
