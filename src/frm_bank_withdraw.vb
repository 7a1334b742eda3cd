''' <summary>
''' The screen for the withdrawal from the society's banks and bank FDs; frm_fd_renew clears and refills it.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_bank_withdraw
    Inherits System.Windows.Forms.Form
    ''' <summary>Lists the society's live bank FDs.</summary>
    Public Sub FillFD()
        grid_fd.DataSource = New class_trans().GetFD()
    End Sub
    ''' <summary>Lists this year's bank postings.</summary>
    Public Sub fillGrid()
        grid_view.DataSource = New class_trans().GetBankRemitans(Ymd(GetFinancialYearOpening(Now)), Ymd(Now))
    End Sub

    Private Sub InitializeComponent()
        Me.lbl_1 = New System.Windows.Forms.Label()
        Me.tbtid = New System.Windows.Forms.TextBox()
        Me.lbl_2 = New System.Windows.Forms.Label()
        Me.txt_fd_id = New System.Windows.Forms.TextBox()
        Me.lbl_3 = New System.Windows.Forms.Label()
        Me.txt_fd_no = New System.Windows.Forms.TextBox()
        Me.lbl_4 = New System.Windows.Forms.Label()
        Me.txt_principal = New System.Windows.Forms.TextBox()
        Me.lbl_5 = New System.Windows.Forms.Label()
        Me.txt_int = New System.Windows.Forms.TextBox()
        Me.lbl_6 = New System.Windows.Forms.Label()
        Me.txt_tot = New System.Windows.Forms.TextBox()
        Me.grid_fd = New System.Windows.Forms.DataGridView()
        Me.grid_view = New System.Windows.Forms.DataGridView()
        Me.SuspendLayout()
        '
        'lbl_1
        '
        Me.lbl_1.Location = New System.Drawing.Point(12, 15)
        Me.lbl_1.Name = "lbl_1"
        Me.lbl_1.Size = New System.Drawing.Size(130, 20)
        Me.lbl_1.Text = "Tid"
        '
        'tbtid
        '
        Me.tbtid.Location = New System.Drawing.Point(147, 12)
        Me.tbtid.Name = "tbtid"
        Me.tbtid.Size = New System.Drawing.Size(180, 20)
        Me.tbtid.TabIndex = 0
        '
        'lbl_2
        '
        Me.lbl_2.Location = New System.Drawing.Point(12, 43)
        Me.lbl_2.Name = "lbl_2"
        Me.lbl_2.Size = New System.Drawing.Size(130, 20)
        Me.lbl_2.Text = "Fd id"
        '
        'txt_fd_id
        '
        Me.txt_fd_id.Location = New System.Drawing.Point(147, 40)
        Me.txt_fd_id.Name = "txt_fd_id"
        Me.txt_fd_id.Size = New System.Drawing.Size(180, 20)
        Me.txt_fd_id.TabIndex = 1
        '
        'lbl_3
        '
        Me.lbl_3.Location = New System.Drawing.Point(12, 71)
        Me.lbl_3.Name = "lbl_3"
        Me.lbl_3.Size = New System.Drawing.Size(130, 20)
        Me.lbl_3.Text = "Fd no"
        '
        'txt_fd_no
        '
        Me.txt_fd_no.Location = New System.Drawing.Point(147, 68)
        Me.txt_fd_no.Name = "txt_fd_no"
        Me.txt_fd_no.Size = New System.Drawing.Size(180, 20)
        Me.txt_fd_no.TabIndex = 2
        '
        'lbl_4
        '
        Me.lbl_4.Location = New System.Drawing.Point(12, 99)
        Me.lbl_4.Name = "lbl_4"
        Me.lbl_4.Size = New System.Drawing.Size(130, 20)
        Me.lbl_4.Text = "Principal"
        '
        'txt_principal
        '
        Me.txt_principal.Location = New System.Drawing.Point(147, 96)
        Me.txt_principal.Name = "txt_principal"
        Me.txt_principal.Size = New System.Drawing.Size(180, 20)
        Me.txt_principal.TabIndex = 3
        '
        'lbl_5
        '
        Me.lbl_5.Location = New System.Drawing.Point(12, 127)
        Me.lbl_5.Name = "lbl_5"
        Me.lbl_5.Size = New System.Drawing.Size(130, 20)
        Me.lbl_5.Text = "Int"
        '
        'txt_int
        '
        Me.txt_int.Location = New System.Drawing.Point(147, 124)
        Me.txt_int.Name = "txt_int"
        Me.txt_int.Size = New System.Drawing.Size(180, 20)
        Me.txt_int.TabIndex = 4
        '
        'lbl_6
        '
        Me.lbl_6.Location = New System.Drawing.Point(12, 155)
        Me.lbl_6.Name = "lbl_6"
        Me.lbl_6.Size = New System.Drawing.Size(130, 20)
        Me.lbl_6.Text = "Tot"
        '
        'txt_tot
        '
        Me.txt_tot.Location = New System.Drawing.Point(147, 152)
        Me.txt_tot.Name = "txt_tot"
        Me.txt_tot.Size = New System.Drawing.Size(180, 20)
        Me.txt_tot.TabIndex = 5
        '
        'grid_fd
        '
        Me.grid_fd.Location = New System.Drawing.Point(12, 180)
        Me.grid_fd.Name = "grid_fd"
        Me.grid_fd.Size = New System.Drawing.Size(620, 260)
        Me.grid_fd.AllowUserToAddRows = False
        Me.grid_fd.TabIndex = 6
        '
        'grid_view
        '
        Me.grid_view.Location = New System.Drawing.Point(12, 448)
        Me.grid_view.Name = "grid_view"
        Me.grid_view.Size = New System.Drawing.Size(620, 260)
        Me.grid_view.AllowUserToAddRows = False
        Me.grid_view.TabIndex = 7
        Me.Controls.Add(Me.lbl_1)
        Me.Controls.Add(Me.tbtid)
        Me.Controls.Add(Me.lbl_2)
        Me.Controls.Add(Me.txt_fd_id)
        Me.Controls.Add(Me.lbl_3)
        Me.Controls.Add(Me.txt_fd_no)
        Me.Controls.Add(Me.lbl_4)
        Me.Controls.Add(Me.txt_principal)
        Me.Controls.Add(Me.lbl_5)
        Me.Controls.Add(Me.txt_int)
        Me.Controls.Add(Me.lbl_6)
        Me.Controls.Add(Me.txt_tot)
        Me.Controls.Add(Me.grid_fd)
        Me.Controls.Add(Me.grid_view)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(660, 764)
        Me.Name = "frm_bank_withdraw"
        Me.Text = "Bank withdrawal"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents lbl_1 As System.Windows.Forms.Label
    Friend WithEvents tbtid As System.Windows.Forms.TextBox
    Friend WithEvents lbl_2 As System.Windows.Forms.Label
    Friend WithEvents txt_fd_id As System.Windows.Forms.TextBox
    Friend WithEvents lbl_3 As System.Windows.Forms.Label
    Friend WithEvents txt_fd_no As System.Windows.Forms.TextBox
    Friend WithEvents lbl_4 As System.Windows.Forms.Label
    Friend WithEvents txt_principal As System.Windows.Forms.TextBox
    Friend WithEvents lbl_5 As System.Windows.Forms.Label
    Friend WithEvents txt_int As System.Windows.Forms.TextBox
    Friend WithEvents lbl_6 As System.Windows.Forms.Label
    Friend WithEvents txt_tot As System.Windows.Forms.TextBox
    Friend WithEvents grid_fd As System.Windows.Forms.DataGridView
    Friend WithEvents grid_view As System.Windows.Forms.DataGridView
End Class
