''' <summary>
''' The screen for the salary-recovery refund that class_trans.RecoveryRefundSave reads.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_recovery_refund
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.grid_rec = New System.Windows.Forms.DataGridView()
        Me.lbl_1 = New System.Windows.Forms.Label()
        Me.cmb_head = New System.Windows.Forms.ComboBox()
        Me.lbl_2 = New System.Windows.Forms.Label()
        Me.txt_due = New System.Windows.Forms.DateTimePicker()
        Me.btn_list = New System.Windows.Forms.Button()
        Me.txt_dt = New System.Windows.Forms.DateTimePicker()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'grid_rec
        '
        Me.grid_rec.Location = New System.Drawing.Point(12, 12)
        Me.grid_rec.Name = "grid_rec"
        Me.grid_rec.Size = New System.Drawing.Size(620, 260)
        Me.grid_rec.AllowUserToAddRows = False
        Me.grid_rec.TabIndex = 0
        Me.Controls.Add(Me.grid_rec)
        '
        'lbl_1
        '
        Me.lbl_1.Location = New System.Drawing.Point(12, 300)
        Me.lbl_1.Name = "lbl_1"
        Me.lbl_1.Size = New System.Drawing.Size(130, 20)
        Me.lbl_1.Text = "Head"
        '
        'cmb_head
        '
        Me.cmb_head.Location = New System.Drawing.Point(147, 300)
        Me.cmb_head.Name = "cmb_head"
        Me.cmb_head.Size = New System.Drawing.Size(180, 20)
        Me.cmb_head.TabIndex = 1
        Me.cmb_head.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'lbl_2
        '
        Me.lbl_2.Location = New System.Drawing.Point(12, 328)
        Me.lbl_2.Name = "lbl_2"
        Me.lbl_2.Size = New System.Drawing.Size(130, 20)
        Me.lbl_2.Text = "Due date"
        '
        'txt_due
        '
        Me.txt_due.Location = New System.Drawing.Point(147, 328)
        Me.txt_due.Name = "txt_due"
        Me.txt_due.Size = New System.Drawing.Size(180, 20)
        Me.txt_due.TabIndex = 2
        Me.txt_due.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txt_due.CustomFormat = "dd-MM-yyyy"
        '
        'btn_list
        '
        Me.btn_list.Location = New System.Drawing.Point(147, 356)
        Me.btn_list.Name = "btn_list"
        Me.btn_list.Size = New System.Drawing.Size(90, 25)
        Me.btn_list.TabIndex = 3
        Me.btn_list.Text = "List"
        '
        'txt_dt
        '
        Me.txt_dt.Location = New System.Drawing.Point(147, 384)
        Me.txt_dt.Name = "txt_dt"
        Me.txt_dt.Size = New System.Drawing.Size(180, 20)
        Me.txt_dt.TabIndex = 4
        Me.txt_dt.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txt_dt.CustomFormat = "dd-MM-yyyy"
        '
        'btn_save
        '
        Me.btn_save.Location = New System.Drawing.Point(147, 412)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(90, 25)
        Me.btn_save.TabIndex = 5
        Me.btn_save.Text = "Refund"
        Me.Controls.Add(Me.lbl_1)
        Me.Controls.Add(Me.cmb_head)
        Me.Controls.Add(Me.lbl_2)
        Me.Controls.Add(Me.txt_due)
        Me.Controls.Add(Me.btn_list)
        Me.Controls.Add(Me.txt_dt)
        Me.Controls.Add(Me.btn_save)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(660, 468)
        Me.Name = "frm_recovery_refund"
        Me.Text = "Recovery refund"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents grid_rec As System.Windows.Forms.DataGridView
    Friend WithEvents lbl_1 As System.Windows.Forms.Label
    ''' <summary>
    ''' Bound in Load: acc_name is shown, and acc_code is the SelectedValue used as the debited
    ''' head.
    ''' </summary>
    Friend WithEvents cmb_head As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_2 As System.Windows.Forms.Label
    Friend WithEvents txt_due As System.Windows.Forms.DateTimePicker
    Friend WithEvents btn_list As System.Windows.Forms.Button
    Friend WithEvents txt_dt As System.Windows.Forms.DateTimePicker
    Friend WithEvents btn_save As System.Windows.Forms.Button

    Private Sub frm_recovery_refund_Load(sender As Object, e As EventArgs) Handles Me.Load
        cmb_head.DataSource = New class_trans().GetOverRecoveryHeads()
        cmb_head.DisplayMember = "acc_name"
        cmb_head.ValueMember = "acc_code"
    End Sub

    ''' <summary>Lists the members recovered beyond their dues under the head for the due date, each to be refunded in full.</summary>
    Private Sub btn_list_Click(sender As Object, e As EventArgs) Handles btn_list.Click
        ' Appending "" turns a missing SelectedValue into text, so Val yields 0 rather than
        ' failing.
        Dim dt As DataTable = New class_trans().getOverRecoveryForRefund(Val(cmb_head.SelectedValue & ""), txt_due.Value)
        ' An expression column copying memb_id as text; the save loop takes each posting's entity
        ' from it.
        dt.Columns.Add("ent_id", GetType(String), "memb_id")
        dt.Columns.Add("refund", GetType(Double))
        For Each r As DataRow In dt.Rows
            ' The refund is the negated amount, e.g. an amount of -250 gives a refund of 250; a
            ' zero or positive amount gives a refund that the save skips.
            r("refund") = -r("amount")
        Next
        grid_rec.DataSource = dt
    End Sub

    ''' <summary>Pays the refunds in cash: Dr the head for each member, Cr cash.</summary>
    Private Sub btn_save_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        Dim tr As New class_trans With {.t_type = 64, .t_date = txt_dt.Value, .description = "Recovery refund", .doc_type = "vr", .pay_mode = 1}
        Dim tot As Double = 0
        For Each r As DataGridViewRow In grid_rec.Rows
            ' Appending "" makes an empty cell read as 0, so only positive refunds are posted, and
            ' a refund edited in the grid is posted as edited.
            If Val(r.Cells("refund").Value & "") > 0 Then
                ' This is a debit row (flag 1, as in the sales postings) on the head for this
                ' member, numbered by its grid position.
                tr.arrayTrans.Rows.Add(cmb_head.SelectedValue, r.Cells("ent_id").Value, 0, 1, r.Cells("refund").Value, r.Index + 1)
                tr.arrayTransDetails.Rows.Add(cmb_head.SelectedValue, r.Cells("ent_id").Value, 10001001, 0, 0, r.Cells("refund").Value, r.Index + 1)
                tot += r.Cells("refund").Value
            End If
        Next
        If tot = 0 Then
            MsgBox("List the refunds first.", MsgBoxStyle.OkOnly, title)
            Exit Sub
        End If
        ' One credit row to 10001001 for the sum balances the debits, e.g. refunds of 250 and 100
        ' give 350; its number follows every grid row even when some were skipped.
        tr.arrayTrans.Rows.Add(10001001, 0, 0, 0, tot, grid_rec.Rows.Count + 1)
        If tr.RecoveryRefundSave(txt_due.Value, cmb_head.SelectedValue) Then
            MsgBox("Refunded.", MsgBoxStyle.OkOnly, title)
            ' Relisting reloads the grid for the same head and due date.
            btn_list.PerformClick()
        Else
            MsgBox("Refund failed.", MsgBoxStyle.OkOnly, title)
        End If
    End Sub
End Class
