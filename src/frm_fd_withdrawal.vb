''' <summary>
''' The screen for the member FD encashment that class_trans.SaveFDwithdrawal reads.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_fd_withdrawal
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.grid_view = New System.Windows.Forms.DataGridView()
        Me.lbl_1 = New System.Windows.Forms.Label()
        Me.txt_dep_id = New System.Windows.Forms.TextBox()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'grid_view
        '
        Me.grid_view.Location = New System.Drawing.Point(12, 12)
        Me.grid_view.Name = "grid_view"
        Me.grid_view.Size = New System.Drawing.Size(620, 260)
        Me.grid_view.AllowUserToAddRows = False
        Me.grid_view.TabIndex = 0
        '
        'lbl_1
        '
        Me.lbl_1.Location = New System.Drawing.Point(12, 283)
        Me.lbl_1.Name = "lbl_1"
        Me.lbl_1.Size = New System.Drawing.Size(130, 20)
        Me.lbl_1.Text = "Dep id"
        '
        'txt_dep_id
        '
        Me.txt_dep_id.Location = New System.Drawing.Point(147, 280)
        Me.txt_dep_id.Name = "txt_dep_id"
        Me.txt_dep_id.Size = New System.Drawing.Size(180, 20)
        Me.txt_dep_id.TabIndex = 1
        '
        'btn_save
        '
        Me.btn_save.Location = New System.Drawing.Point(12, 308)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(90, 26)
        Me.btn_save.Text = "Save"
        Me.btn_save.TabIndex = 2
        Me.Controls.Add(Me.grid_view)
        Me.Controls.Add(Me.lbl_1)
        Me.Controls.Add(Me.txt_dep_id)
        Me.Controls.Add(Me.btn_save)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(660, 390)
        Me.Name = "frm_fd_withdrawal"
        Me.Text = "FD withdrawal"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents grid_view As System.Windows.Forms.DataGridView
    Friend WithEvents lbl_1 As System.Windows.Forms.Label
    Friend WithEvents txt_dep_id As System.Windows.Forms.TextBox
    Friend WithEvents btn_save As System.Windows.Forms.Button

    Private Sub frm_fd_withdrawal_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Lists only rows that meet the condition text with encash_id and renewed_id both 0; the
        ' lookup and the refresh use the same text, so all three see one set of deposits.
        grid_view.DataSource = New class_trans().GetFDreceivable(" and encash_id=0 and renewed_id=0 ")
    End Sub

    ''' <summary>Pays the deposit (txt_dep_id) back in cash: Dr the member's FD, Cr cash.</summary>
    Private Sub btn_save_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        Dim fd As DataRow = Nothing
        ' Reloads the rows instead of reading the grid, and compares dep_id as text with the
        ' trimmed entry; the loop never stops early, so if two rows share a dep_id the last one is
        ' used.
        For Each r As DataRow In New class_trans().GetFDreceivable(" and encash_id=0 and renewed_id=0 ").Rows
            If r("dep_id").ToString() = txt_dep_id.Text.Trim() Then fd = r
        Next
        ' Reached for an empty entry or for an id that is not among the rows matched by the
        ' condition.
        If fd Is Nothing Then
            MsgBox("Enter the deposit id of a live FD.", MsgBoxStyle.OkOnly, title)
            Exit Sub
        End If
        Dim tr As New class_trans With {.t_type = TRANSACTION_TYPE.Inetrest_on_FD, .t_date = Now, .description = "FD withdrawal", .doc_type = "vr",
            .pay_mode = 1, .entity_id = fd("ent_id"), .Payee = fd("ent_name")}
        ' Both lines carry the same fd amount, so they balance: account 41001001 with the member
        ' and deposit ids, marked 1, and 10001001 with zero ids, marked 2.
        tr.arrayTrans.Rows.Add(41001001, fd("ent_id"), fd("dep_id"), 1, fd("amount"), 1)
        tr.arrayTrans.Rows.Add(10001001, 0, 0, 0, fd("amount"), 2)
        tr.arrayTransDetails.Rows.Add(41001001, fd("ent_id"), 10001001, 0, fd("dep_id"), fd("amount"), 1)
        If tr.SaveFDwithdrawal(Now) Then
            MsgBox("Paid.", MsgBoxStyle.OkOnly, title)
            grid_view.DataSource = New class_trans().GetFDreceivable(" and encash_id=0 and renewed_id=0 ")
        Else
            MsgBox("Payment failed.", MsgBoxStyle.OkOnly, title)
        End If
    End Sub

End Class
