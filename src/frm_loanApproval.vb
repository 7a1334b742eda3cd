''' <summary>
''' The screen for the loan approval that class_loan.LoanApproval reads.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_loanApproval
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.grid_view = New System.Windows.Forms.DataGridView()
        Me.lbl_1 = New System.Windows.Forms.Label()
        Me.txt_desc = New System.Windows.Forms.TextBox()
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
        Me.lbl_1.Text = "Desc"
        '
        'txt_desc
        '
        Me.txt_desc.Location = New System.Drawing.Point(147, 280)
        Me.txt_desc.Name = "txt_desc"
        Me.txt_desc.Size = New System.Drawing.Size(180, 20)
        Me.txt_desc.TabIndex = 1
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
        Me.Controls.Add(Me.txt_desc)
        Me.Controls.Add(Me.btn_save)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(660, 390)
        Me.Name = "frm_loanApproval"
        Me.Text = "Loan approval"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents grid_view As System.Windows.Forms.DataGridView
    Friend WithEvents lbl_1 As System.Windows.Forms.Label
    Friend WithEvents txt_desc As System.Windows.Forms.TextBox
    Friend WithEvents btn_save As System.Windows.Forms.Button

    Private Sub frm_loanApproval_Load(sender As Object, e As EventArgs) Handles Me.Load
        FillGrid()
    End Sub

    ''' <summary>The applications not yet approved.</summary>
    Private Sub FillGrid()
        ' Passes the condition text " and approv_id=0" so only unapproved applications are listed;
        ' the form load and each successful approval both refill the grid through here.
        grid_view.DataSource = New class_entity().GetLoanApplicationForGrid(" and approv_id=0")
    End Sub

    ''' <summary>Approves the chosen application with the resolution number in txt_desc.</summary>
    Private Sub btn_save_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        ' CurrentRow is Nothing when the grid has no rows; Or evaluates both tests, which does no
        ' harm here.
        If grid_view.CurrentRow Is Nothing Or txt_desc.Text = "" Then
            MsgBox("Choose an application and enter the resolution number.", MsgBoxStyle.OkOnly, title)
            Exit Sub
        End If
        Dim r = grid_view.CurrentRow
        ' The grid must have dm_id and loan_type_id columns; the call gets those two cells, the
        ' text "Approved" and the current year as a number.
        Dim res = New class_loan With {.dm_type = 7, .dm_date = Now}.LoanApproval(r.Cells("dm_id").Value, r.Cells("loan_type_id").Value, "Approved", Year(Now))
        ' Success only when the returned text is exactly "Approved"; any other text counts as
        ' failure and leaves txt_desc and the grid as they were.
        If res = "Approved" Then
            MsgBox("Approved.", MsgBoxStyle.OkOnly, title)
            txt_desc.Text = ""
            FillGrid()
        Else
            MsgBox("Approval failed.", MsgBoxStyle.OkOnly, title)
        End If
    End Sub

End Class
