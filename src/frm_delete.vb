''' <summary>
''' The screen for the reason that class_trans.DeleteReceipts records.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_delete
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.lbl_1 = New System.Windows.Forms.Label()
        Me.txt_reason = New System.Windows.Forms.TextBox()
        Me.lbl_2 = New System.Windows.Forms.Label()
        Me.txt_tid = New System.Windows.Forms.TextBox()
        Me.btn_delete = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lbl_1
        '
        Me.lbl_1.Location = New System.Drawing.Point(12, 15)
        Me.lbl_1.Name = "lbl_1"
        Me.lbl_1.Size = New System.Drawing.Size(130, 20)
        Me.lbl_1.Text = "Reason"
        '
        'txt_reason
        '
        Me.txt_reason.Location = New System.Drawing.Point(147, 12)
        Me.txt_reason.Name = "txt_reason"
        Me.txt_reason.Size = New System.Drawing.Size(180, 20)
        Me.txt_reason.TabIndex = 0
        Me.Controls.Add(Me.lbl_1)
        Me.Controls.Add(Me.txt_reason)
        '
        'lbl_2
        '
        Me.lbl_2.Location = New System.Drawing.Point(12, 60)
        Me.lbl_2.Name = "lbl_2"
        Me.lbl_2.Size = New System.Drawing.Size(130, 20)
        Me.lbl_2.Text = "Voucher no"
        '
        'txt_tid
        '
        Me.txt_tid.Location = New System.Drawing.Point(147, 60)
        Me.txt_tid.Name = "txt_tid"
        Me.txt_tid.Size = New System.Drawing.Size(180, 20)
        Me.txt_tid.TabIndex = 1
        '
        'btn_delete
        '
        Me.btn_delete.Location = New System.Drawing.Point(147, 88)
        Me.btn_delete.Name = "btn_delete"
        Me.btn_delete.Size = New System.Drawing.Size(90, 25)
        Me.btn_delete.TabIndex = 2
        Me.btn_delete.Text = "Delete"
        Me.Controls.Add(Me.lbl_2)
        Me.Controls.Add(Me.txt_tid)
        Me.Controls.Add(Me.btn_delete)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(360, 144)
        Me.Name = "frm_delete"
        Me.Text = "Reason for deletion"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents lbl_1 As System.Windows.Forms.Label
    Friend WithEvents txt_reason As System.Windows.Forms.TextBox
    Friend WithEvents lbl_2 As System.Windows.Forms.Label
    Friend WithEvents txt_tid As System.Windows.Forms.TextBox
    Friend WithEvents btn_delete As System.Windows.Forms.Button

    ''' <summary>Cancels the receipt with the voucher number txt_tid, keeping the reason given.</summary>
    Private Sub btn_delete_Click(sender As Object, e As EventArgs) Handles btn_delete.Click
        ' Both tests run before either result is used. Val gives 0 for a non-numeric voucher
        ' number, and that 0 is then looked up as a t_id.
        If oDb.selectdata("select t_id from receipts where t_id=@p0", Val(txt_tid.Text)).Rows.Count = 0 Or txt_reason.Text.Trim() = "" Then
            MsgBox("Enter the voucher number of a receipt and the reason.", MsgBoxStyle.OkOnly, title)
            Exit Sub
        End If
        Dim tr As New class_trans
        If MsgBox("Delete receipt " & tr.GetReceipt(Val(txt_tid.Text)) & "?", MsgBoxStyle.YesNo, title) = MsgBoxResult.No Then Exit Sub
        ' The delete and the status change share one database transaction. AndAlso skips the
        ' status update once DeleteReceipts fails, and either failure rolls back both, so neither
        ' change is kept on its own.
        oDb.transbegin()
        If tr.DeleteReceipts(Val(txt_tid.Text)) AndAlso tr.UpadateTmasterStatus(Val(txt_tid.Text), 91) Then
            oDb.transcommit()
            MsgBox("Deleted.", MsgBoxStyle.OkOnly, title)
            txt_tid.Text = ""
            txt_reason.Text = ""
        Else
            oDb.transrollback()
            MsgBox("Delete failed.", MsgBoxStyle.OkOnly, title)
        End If
    End Sub
End Class
