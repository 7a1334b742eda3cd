''' <summary>
''' The screen for the loan application entry that class_loan.SaveLoanApplication reads.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_loanapplication
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.lbl_1 = New System.Windows.Forms.Label()
        Me.cmb_loantype = New System.Windows.Forms.ComboBox()
        Me.lbl_2 = New System.Windows.Forms.Label()
        Me.txt_memb_code = New System.Windows.Forms.TextBox()
        Me.lbl_3 = New System.Windows.Forms.Label()
        Me.txt_acc_code = New System.Windows.Forms.TextBox()
        Me.lbl_4 = New System.Windows.Forms.Label()
        Me.txt_apply_amnt = New System.Windows.Forms.TextBox()
        Me.lbl_5 = New System.Windows.Forms.Label()
        Me.txt_loan_period = New System.Windows.Forms.TextBox()
        Me.lbl_6 = New System.Windows.Forms.Label()
        Me.txt_interst = New System.Windows.Forms.TextBox()
        Me.lbl_7 = New System.Windows.Forms.Label()
        Me.txt_emi = New System.Windows.Forms.TextBox()
        Me.lbl_8 = New System.Windows.Forms.Label()
        Me.txt_desc = New System.Windows.Forms.TextBox()
        Me.lbl_9 = New System.Windows.Forms.Label()
        Me.cmb_month1 = New System.Windows.Forms.ComboBox()
        Me.lbl_10 = New System.Windows.Forms.Label()
        Me.txt_sal1 = New System.Windows.Forms.TextBox()
        Me.lbl_11 = New System.Windows.Forms.Label()
        Me.cmb_month2 = New System.Windows.Forms.ComboBox()
        Me.lbl_12 = New System.Windows.Forms.Label()
        Me.txt_sal2 = New System.Windows.Forms.TextBox()
        Me.lbl_13 = New System.Windows.Forms.Label()
        Me.cmb_month3 = New System.Windows.Forms.ComboBox()
        Me.lbl_14 = New System.Windows.Forms.Label()
        Me.txt_sal3 = New System.Windows.Forms.TextBox()
        Me.lbl_15 = New System.Windows.Forms.Label()
        Me.txt_guarantor1 = New System.Windows.Forms.TextBox()
        Me.lbl_16 = New System.Windows.Forms.Label()
        Me.txt_guar_no1 = New System.Windows.Forms.TextBox()
        Me.lbl_17 = New System.Windows.Forms.Label()
        Me.txt_guarantor2 = New System.Windows.Forms.TextBox()
        Me.lbl_18 = New System.Windows.Forms.Label()
        Me.txt_guar_no2 = New System.Windows.Forms.TextBox()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lbl_1
        '
        Me.lbl_1.Location = New System.Drawing.Point(12, 15)
        Me.lbl_1.Name = "lbl_1"
        Me.lbl_1.Size = New System.Drawing.Size(130, 20)
        Me.lbl_1.Text = "Loantype"
        '
        'cmb_loantype
        '
        Me.cmb_loantype.Location = New System.Drawing.Point(147, 12)
        Me.cmb_loantype.Name = "cmb_loantype"
        Me.cmb_loantype.Size = New System.Drawing.Size(180, 21)
        Me.cmb_loantype.TabIndex = 0
        '
        'lbl_2
        '
        Me.lbl_2.Location = New System.Drawing.Point(12, 43)
        Me.lbl_2.Name = "lbl_2"
        Me.lbl_2.Size = New System.Drawing.Size(130, 20)
        Me.lbl_2.Text = "Memb code"
        '
        'txt_memb_code
        '
        Me.txt_memb_code.Location = New System.Drawing.Point(147, 40)
        Me.txt_memb_code.Name = "txt_memb_code"
        Me.txt_memb_code.Size = New System.Drawing.Size(180, 20)
        Me.txt_memb_code.TabIndex = 1
        '
        'lbl_3
        '
        Me.lbl_3.Location = New System.Drawing.Point(12, 71)
        Me.lbl_3.Name = "lbl_3"
        Me.lbl_3.Size = New System.Drawing.Size(130, 20)
        Me.lbl_3.Text = "Acc code"
        '
        'txt_acc_code
        '
        Me.txt_acc_code.Location = New System.Drawing.Point(147, 68)
        Me.txt_acc_code.Name = "txt_acc_code"
        Me.txt_acc_code.Size = New System.Drawing.Size(180, 20)
        Me.txt_acc_code.TabIndex = 2
        '
        'lbl_4
        '
        Me.lbl_4.Location = New System.Drawing.Point(12, 99)
        Me.lbl_4.Name = "lbl_4"
        Me.lbl_4.Size = New System.Drawing.Size(130, 20)
        Me.lbl_4.Text = "Apply amnt"
        '
        'txt_apply_amnt
        '
        Me.txt_apply_amnt.Location = New System.Drawing.Point(147, 96)
        Me.txt_apply_amnt.Name = "txt_apply_amnt"
        Me.txt_apply_amnt.Size = New System.Drawing.Size(180, 20)
        Me.txt_apply_amnt.TabIndex = 3
        '
        'lbl_5
        '
        Me.lbl_5.Location = New System.Drawing.Point(12, 127)
        Me.lbl_5.Name = "lbl_5"
        Me.lbl_5.Size = New System.Drawing.Size(130, 20)
        Me.lbl_5.Text = "Loan period"
        '
        'txt_loan_period
        '
        Me.txt_loan_period.Location = New System.Drawing.Point(147, 124)
        Me.txt_loan_period.Name = "txt_loan_period"
        Me.txt_loan_period.Size = New System.Drawing.Size(180, 20)
        Me.txt_loan_period.TabIndex = 4
        '
        'lbl_6
        '
        Me.lbl_6.Location = New System.Drawing.Point(12, 155)
        Me.lbl_6.Name = "lbl_6"
        Me.lbl_6.Size = New System.Drawing.Size(130, 20)
        Me.lbl_6.Text = "Interst"
        '
        'txt_interst
        '
        Me.txt_interst.Location = New System.Drawing.Point(147, 152)
        Me.txt_interst.Name = "txt_interst"
        Me.txt_interst.Size = New System.Drawing.Size(180, 20)
        Me.txt_interst.TabIndex = 5
        '
        'lbl_7
        '
        Me.lbl_7.Location = New System.Drawing.Point(12, 183)
        Me.lbl_7.Name = "lbl_7"
        Me.lbl_7.Size = New System.Drawing.Size(130, 20)
        Me.lbl_7.Text = "Emi"
        '
        'txt_emi
        '
        Me.txt_emi.Location = New System.Drawing.Point(147, 180)
        Me.txt_emi.Name = "txt_emi"
        Me.txt_emi.Size = New System.Drawing.Size(180, 20)
        Me.txt_emi.TabIndex = 6
        '
        'lbl_8
        '
        Me.lbl_8.Location = New System.Drawing.Point(12, 211)
        Me.lbl_8.Name = "lbl_8"
        Me.lbl_8.Size = New System.Drawing.Size(130, 20)
        Me.lbl_8.Text = "Desc"
        '
        'txt_desc
        '
        Me.txt_desc.Location = New System.Drawing.Point(147, 208)
        Me.txt_desc.Name = "txt_desc"
        Me.txt_desc.Size = New System.Drawing.Size(180, 20)
        Me.txt_desc.TabIndex = 7
        '
        'lbl_9
        '
        Me.lbl_9.Location = New System.Drawing.Point(12, 239)
        Me.lbl_9.Name = "lbl_9"
        Me.lbl_9.Size = New System.Drawing.Size(130, 20)
        Me.lbl_9.Text = "Month1"
        '
        'cmb_month1
        '
        Me.cmb_month1.Location = New System.Drawing.Point(147, 236)
        Me.cmb_month1.Name = "cmb_month1"
        Me.cmb_month1.Size = New System.Drawing.Size(180, 21)
        Me.cmb_month1.TabIndex = 8
        '
        'lbl_10
        '
        Me.lbl_10.Location = New System.Drawing.Point(12, 267)
        Me.lbl_10.Name = "lbl_10"
        Me.lbl_10.Size = New System.Drawing.Size(130, 20)
        Me.lbl_10.Text = "Sal1"
        '
        'txt_sal1
        '
        Me.txt_sal1.Location = New System.Drawing.Point(147, 264)
        Me.txt_sal1.Name = "txt_sal1"
        Me.txt_sal1.Size = New System.Drawing.Size(180, 20)
        Me.txt_sal1.TabIndex = 9
        '
        'lbl_11
        '
        Me.lbl_11.Location = New System.Drawing.Point(12, 295)
        Me.lbl_11.Name = "lbl_11"
        Me.lbl_11.Size = New System.Drawing.Size(130, 20)
        Me.lbl_11.Text = "Month2"
        '
        'cmb_month2
        '
        Me.cmb_month2.Location = New System.Drawing.Point(147, 292)
        Me.cmb_month2.Name = "cmb_month2"
        Me.cmb_month2.Size = New System.Drawing.Size(180, 21)
        Me.cmb_month2.TabIndex = 10
        '
        'lbl_12
        '
        Me.lbl_12.Location = New System.Drawing.Point(12, 323)
        Me.lbl_12.Name = "lbl_12"
        Me.lbl_12.Size = New System.Drawing.Size(130, 20)
        Me.lbl_12.Text = "Sal2"
        '
        'txt_sal2
        '
        Me.txt_sal2.Location = New System.Drawing.Point(147, 320)
        Me.txt_sal2.Name = "txt_sal2"
        Me.txt_sal2.Size = New System.Drawing.Size(180, 20)
        Me.txt_sal2.TabIndex = 11
        '
        'lbl_13
        '
        Me.lbl_13.Location = New System.Drawing.Point(12, 351)
        Me.lbl_13.Name = "lbl_13"
        Me.lbl_13.Size = New System.Drawing.Size(130, 20)
        Me.lbl_13.Text = "Month3"
        '
        'cmb_month3
        '
        Me.cmb_month3.Location = New System.Drawing.Point(147, 348)
        Me.cmb_month3.Name = "cmb_month3"
        Me.cmb_month3.Size = New System.Drawing.Size(180, 21)
        Me.cmb_month3.TabIndex = 12
        '
        'lbl_14
        '
        Me.lbl_14.Location = New System.Drawing.Point(12, 379)
        Me.lbl_14.Name = "lbl_14"
        Me.lbl_14.Size = New System.Drawing.Size(130, 20)
        Me.lbl_14.Text = "Sal3"
        '
        'txt_sal3
        '
        Me.txt_sal3.Location = New System.Drawing.Point(147, 376)
        Me.txt_sal3.Name = "txt_sal3"
        Me.txt_sal3.Size = New System.Drawing.Size(180, 20)
        Me.txt_sal3.TabIndex = 13
        '
        'lbl_15
        '
        Me.lbl_15.Location = New System.Drawing.Point(12, 407)
        Me.lbl_15.Name = "lbl_15"
        Me.lbl_15.Size = New System.Drawing.Size(130, 20)
        Me.lbl_15.Text = "Guarantor1"
        '
        'txt_guarantor1
        '
        Me.txt_guarantor1.Location = New System.Drawing.Point(147, 404)
        Me.txt_guarantor1.Name = "txt_guarantor1"
        Me.txt_guarantor1.Size = New System.Drawing.Size(180, 20)
        Me.txt_guarantor1.TabIndex = 14
        '
        'lbl_16
        '
        Me.lbl_16.Location = New System.Drawing.Point(12, 435)
        Me.lbl_16.Name = "lbl_16"
        Me.lbl_16.Size = New System.Drawing.Size(130, 20)
        Me.lbl_16.Text = "Guar no1"
        '
        'txt_guar_no1
        '
        Me.txt_guar_no1.Location = New System.Drawing.Point(147, 432)
        Me.txt_guar_no1.Name = "txt_guar_no1"
        Me.txt_guar_no1.Size = New System.Drawing.Size(180, 20)
        Me.txt_guar_no1.TabIndex = 15
        '
        'lbl_17
        '
        Me.lbl_17.Location = New System.Drawing.Point(12, 463)
        Me.lbl_17.Name = "lbl_17"
        Me.lbl_17.Size = New System.Drawing.Size(130, 20)
        Me.lbl_17.Text = "Guarantor2"
        '
        'txt_guarantor2
        '
        Me.txt_guarantor2.Location = New System.Drawing.Point(147, 460)
        Me.txt_guarantor2.Name = "txt_guarantor2"
        Me.txt_guarantor2.Size = New System.Drawing.Size(180, 20)
        Me.txt_guarantor2.TabIndex = 16
        '
        'lbl_18
        '
        Me.lbl_18.Location = New System.Drawing.Point(12, 491)
        Me.lbl_18.Name = "lbl_18"
        Me.lbl_18.Size = New System.Drawing.Size(130, 20)
        Me.lbl_18.Text = "Guar no2"
        '
        'txt_guar_no2
        '
        Me.txt_guar_no2.Location = New System.Drawing.Point(147, 488)
        Me.txt_guar_no2.Name = "txt_guar_no2"
        Me.txt_guar_no2.Size = New System.Drawing.Size(180, 20)
        Me.txt_guar_no2.TabIndex = 17
        '
        'btn_save
        '
        Me.btn_save.Location = New System.Drawing.Point(12, 516)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(90, 26)
        Me.btn_save.Text = "Save"
        Me.btn_save.TabIndex = 18
        Me.Controls.Add(Me.lbl_1)
        Me.Controls.Add(Me.cmb_loantype)
        Me.Controls.Add(Me.lbl_2)
        Me.Controls.Add(Me.txt_memb_code)
        Me.Controls.Add(Me.lbl_3)
        Me.Controls.Add(Me.txt_acc_code)
        Me.Controls.Add(Me.lbl_4)
        Me.Controls.Add(Me.txt_apply_amnt)
        Me.Controls.Add(Me.lbl_5)
        Me.Controls.Add(Me.txt_loan_period)
        Me.Controls.Add(Me.lbl_6)
        Me.Controls.Add(Me.txt_interst)
        Me.Controls.Add(Me.lbl_7)
        Me.Controls.Add(Me.txt_emi)
        Me.Controls.Add(Me.lbl_8)
        Me.Controls.Add(Me.txt_desc)
        Me.Controls.Add(Me.lbl_9)
        Me.Controls.Add(Me.cmb_month1)
        Me.Controls.Add(Me.lbl_10)
        Me.Controls.Add(Me.txt_sal1)
        Me.Controls.Add(Me.lbl_11)
        Me.Controls.Add(Me.cmb_month2)
        Me.Controls.Add(Me.lbl_12)
        Me.Controls.Add(Me.txt_sal2)
        Me.Controls.Add(Me.lbl_13)
        Me.Controls.Add(Me.cmb_month3)
        Me.Controls.Add(Me.lbl_14)
        Me.Controls.Add(Me.txt_sal3)
        Me.Controls.Add(Me.lbl_15)
        Me.Controls.Add(Me.txt_guarantor1)
        Me.Controls.Add(Me.lbl_16)
        Me.Controls.Add(Me.txt_guar_no1)
        Me.Controls.Add(Me.lbl_17)
        Me.Controls.Add(Me.txt_guarantor2)
        Me.Controls.Add(Me.lbl_18)
        Me.Controls.Add(Me.txt_guar_no2)
        Me.Controls.Add(Me.btn_save)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(360, 598)
        Me.Name = "frm_loanapplication"
        Me.Text = "Loan application"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    ''' <summary>
    ''' WithEvents lets the Handles clauses below attach cmb_loantype and btn_save events to their
    ''' handlers.
    ''' </summary>
    Friend WithEvents lbl_1 As System.Windows.Forms.Label
    Friend WithEvents cmb_loantype As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_2 As System.Windows.Forms.Label
    Friend WithEvents txt_memb_code As System.Windows.Forms.TextBox
    Friend WithEvents lbl_3 As System.Windows.Forms.Label
    Friend WithEvents txt_acc_code As System.Windows.Forms.TextBox
    Friend WithEvents lbl_4 As System.Windows.Forms.Label
    Friend WithEvents txt_apply_amnt As System.Windows.Forms.TextBox
    Friend WithEvents lbl_5 As System.Windows.Forms.Label
    Friend WithEvents txt_loan_period As System.Windows.Forms.TextBox
    Friend WithEvents lbl_6 As System.Windows.Forms.Label
    Friend WithEvents txt_interst As System.Windows.Forms.TextBox
    Friend WithEvents lbl_7 As System.Windows.Forms.Label
    Friend WithEvents txt_emi As System.Windows.Forms.TextBox
    Friend WithEvents lbl_8 As System.Windows.Forms.Label
    Friend WithEvents txt_desc As System.Windows.Forms.TextBox
    Friend WithEvents lbl_9 As System.Windows.Forms.Label
    Friend WithEvents cmb_month1 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_10 As System.Windows.Forms.Label
    Friend WithEvents txt_sal1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_11 As System.Windows.Forms.Label
    Friend WithEvents cmb_month2 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_12 As System.Windows.Forms.Label
    Friend WithEvents txt_sal2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_13 As System.Windows.Forms.Label
    Friend WithEvents cmb_month3 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_14 As System.Windows.Forms.Label
    Friend WithEvents txt_sal3 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_15 As System.Windows.Forms.Label
    Friend WithEvents txt_guarantor1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_16 As System.Windows.Forms.Label
    Friend WithEvents txt_guar_no1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_17 As System.Windows.Forms.Label
    Friend WithEvents txt_guarantor2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_18 As System.Windows.Forms.Label
    Friend WithEvents txt_guar_no2 As System.Windows.Forms.TextBox
    Friend WithEvents btn_save As System.Windows.Forms.Button

    Private Sub frm_loanapplication_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim cl As New class_loan
        ' One class_loan fills all four combos; GetLoansetup gets an empty condition, and each of
        ' the three month combos is filled by its own GetMonths call.
        CreateCombo(cl.GetLoansetup(""), cmb_loantype, "type_id", "loan_type", "0")
        For Each c In {cmb_month1, cmb_month2, cmb_month3}
            CreateCombo(cl.GetMonths(), c, "id", "month", "0")
        Next
    End Sub

    ''' <summary>The loan type gives the loan's account and its rate.</summary>
    Private Sub cmb_loantype_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmb_loantype.SelectedValueChanged
        ' Re-reads the whole loan setup on every change and matches type_id as text against the
        ' selected value; with no match the two boxes keep whatever they held before.
        For Each r As DataRow In New class_loan().GetLoansetup("").Rows
            If r("type_id").ToString() = CStr(cmb_loantype.SelectedValue) Then
                ' txt_acc_code and txt_interst are filled only here; no other code on this form
                ' sets them.
                txt_acc_code.Text = r("acc_code")
                txt_interst.Text = r("rate_intrest_annum")
            End If
        Next
    End Sub

    ''' <summary>Saves the application of the member whose number is given.</summary>
    Private Sub btn_save_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        Dim memb As DataRow = Nothing
        ' Searches only GetActiveMembers, so an inactive member's number is not found; the trimmed
        ' entry is compared as text, and if two rows share a memb_no the last one wins.
        For Each r As DataRow In New class_entity().GetActiveMembers().Rows
            If r("memb_no").ToString() = txt_memb_code.Text.Trim() Then memb = r
        Next
        ' Val stops at the first character it cannot read, so "5,000" gives 5 and passes, while ""
        ' or "abc" give 0 and fail; index 0 of the loan type combo counts as no choice.
        If memb Is Nothing Or cmb_loantype.SelectedIndex < 1 Or Val(txt_apply_amnt.Text) = 0 Then
            MsgBox("Enter a member number, the loan type and the amount.", MsgBoxStyle.OkOnly, title)
            Exit Sub
        End If
        ' Only dm_type 6 and dm_date are set on the class_loan before the save.
        Dim cl As New class_loan With {.dm_type = 6, .dm_date = Now}
        ' The call gets the matched member's memb_id and emp_code plus the current time; a true
        ' result is reported as saved and anything else as a failure.
        If cl.SaveLoanApplication(memb("memb_id"), memb("emp_code"), Now) Then
            MsgBox("Saved.", MsgBoxStyle.OkOnly, title)
        Else
            MsgBox("Save failed.", MsgBoxStyle.OkOnly, title)
        End If
    End Sub

End Class
