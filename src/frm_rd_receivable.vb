''' <summary>
''' The screen for the RD opening that class_trans.SaveRDreceivables reads.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_rd_receivable
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.lbl_1 = New System.Windows.Forms.Label()
        Me.txt_emp_code = New System.Windows.Forms.TextBox()
        Me.lbl_2 = New System.Windows.Forms.Label()
        Me.txt_dt = New System.Windows.Forms.DateTimePicker()
        Me.lbl_3 = New System.Windows.Forms.Label()
        Me.txt_mnth_amnt = New System.Windows.Forms.TextBox()
        Me.lbl_4 = New System.Windows.Forms.Label()
        Me.txt_mnths = New System.Windows.Forms.TextBox()
        Me.lbl_5 = New System.Windows.Forms.Label()
        Me.txt_intrst = New System.Windows.Forms.TextBox()
        Me.lbl_6 = New System.Windows.Forms.Label()
        Me.txt_col_insta = New System.Windows.Forms.TextBox()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lbl_1
        '
        Me.lbl_1.Location = New System.Drawing.Point(12, 15)
        Me.lbl_1.Name = "lbl_1"
        Me.lbl_1.Size = New System.Drawing.Size(130, 20)
        Me.lbl_1.Text = "Emp code"
        '
        'txt_emp_code
        '
        Me.txt_emp_code.Location = New System.Drawing.Point(147, 12)
        Me.txt_emp_code.Name = "txt_emp_code"
        Me.txt_emp_code.Size = New System.Drawing.Size(180, 20)
        Me.txt_emp_code.TabIndex = 0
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
        '
        'lbl_4
        '
        Me.lbl_4.Location = New System.Drawing.Point(12, 99)
        Me.lbl_4.Name = "lbl_4"
        Me.lbl_4.Size = New System.Drawing.Size(130, 20)
        Me.lbl_4.Text = "Mnths"
        '
        'txt_mnths
        '
        Me.txt_mnths.Location = New System.Drawing.Point(147, 96)
        Me.txt_mnths.Name = "txt_mnths"
        Me.txt_mnths.Size = New System.Drawing.Size(180, 20)
        Me.txt_mnths.TabIndex = 3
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
        '
        'lbl_6
        '
        Me.lbl_6.Location = New System.Drawing.Point(12, 155)
        Me.lbl_6.Name = "lbl_6"
        Me.lbl_6.Size = New System.Drawing.Size(130, 20)
        Me.lbl_6.Text = "Col insta"
        '
        'txt_col_insta
        '
        Me.txt_col_insta.Location = New System.Drawing.Point(147, 152)
        Me.txt_col_insta.Name = "txt_col_insta"
        Me.txt_col_insta.Size = New System.Drawing.Size(180, 20)
        Me.txt_col_insta.TabIndex = 5
        '
        'btn_save
        '
        Me.btn_save.Location = New System.Drawing.Point(12, 180)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(90, 26)
        Me.btn_save.Text = "Save"
        Me.btn_save.TabIndex = 6
        Me.Controls.Add(Me.lbl_1)
        Me.Controls.Add(Me.txt_emp_code)
        Me.Controls.Add(Me.lbl_2)
        Me.Controls.Add(Me.txt_dt)
        Me.Controls.Add(Me.lbl_3)
        Me.Controls.Add(Me.txt_mnth_amnt)
        Me.Controls.Add(Me.lbl_4)
        Me.Controls.Add(Me.txt_mnths)
        Me.Controls.Add(Me.lbl_5)
        Me.Controls.Add(Me.txt_intrst)
        Me.Controls.Add(Me.lbl_6)
        Me.Controls.Add(Me.txt_col_insta)
        Me.Controls.Add(Me.btn_save)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(360, 262)
        Me.Name = "frm_rd_receivable"
        Me.Text = "RD opening"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    ''' <summary>
    ''' The txt_ prefix holds for a DateTimePicker too: txt_dt is a picker showing dd-MM-yyyy, and
    ''' its Value becomes the transaction date.
    ''' </summary>
    Friend WithEvents lbl_1 As System.Windows.Forms.Label
    Friend WithEvents txt_emp_code As System.Windows.Forms.TextBox
    Friend WithEvents lbl_2 As System.Windows.Forms.Label
    Friend WithEvents txt_dt As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_3 As System.Windows.Forms.Label
    Friend WithEvents txt_mnth_amnt As System.Windows.Forms.TextBox
    Friend WithEvents lbl_4 As System.Windows.Forms.Label
    Friend WithEvents txt_mnths As System.Windows.Forms.TextBox
    Friend WithEvents lbl_5 As System.Windows.Forms.Label
    Friend WithEvents txt_intrst As System.Windows.Forms.TextBox
    Friend WithEvents lbl_6 As System.Windows.Forms.Label
    Friend WithEvents txt_col_insta As System.Windows.Forms.TextBox
    Friend WithEvents btn_save As System.Windows.Forms.Button

    ''' <summary>Opens an RD for the member with the employee code: its account and monthly dues.</summary>
    Private Sub btn_save_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        Dim memb As DataRow = Nothing
        ' Every active member is scanned and the typed code is trimmed before comparing; with
        ' duplicate codes the last matching row wins because memb is overwritten.
        For Each r As DataRow In New class_entity().GetActiveMembers().Rows
            If r("emp_code").ToString() = txt_emp_code.Text.Trim() Then memb = r
        Next
        ' Val reads a blank or non-numeric amount or month count as 0, so these fail the check
        ' just as an unknown employee code does.
        If memb Is Nothing Or Val(txt_mnth_amnt.Text) = 0 Or Val(txt_mnths.Text) = 0 Then
            MsgBox("Enter a member's employee code, the monthly amount and the months.", MsgBoxStyle.OkOnly, title)
            Exit Sub
        End If
        ' Type 43 marks the RD opening; the matched member's memb_id and member_name become the
        ' entity and payee.
        Dim tr As New class_trans With {.t_type = 43, .t_date = txt_dt.Value, .description = "RD opening", .entity_id = memb("memb_id"), .Payee = memb("member_name")}
        ' The Boolean result alone picks the message; no field on the form is cleared after either
        ' outcome.
        If tr.SaveRDreceivables(tr.GetRDDepId(), 0) Then
            MsgBox("Saved.", MsgBoxStyle.OkOnly, title)
        Else
            MsgBox("Save failed.", MsgBoxStyle.OkOnly, title)
        End If
    End Sub

End Class
