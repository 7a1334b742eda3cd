''' <summary>
''' The screen for the FD interest slabs that class_dm.SaveFDinterestSetup reads.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_fd_int_setup
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.lbl_1 = New System.Windows.Forms.Label()
        Me.eff_dt = New System.Windows.Forms.DateTimePicker()
        Me.lbl_2 = New System.Windows.Forms.Label()
        Me.txt_day_frm = New System.Windows.Forms.TextBox()
        Me.lbl_3 = New System.Windows.Forms.Label()
        Me.txt_day_to = New System.Windows.Forms.TextBox()
        Me.lbl_4 = New System.Windows.Forms.Label()
        Me.txt_int_rate = New System.Windows.Forms.TextBox()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.grid_view = New System.Windows.Forms.DataGridView()
        Me.SuspendLayout()
        '
        'lbl_1
        '
        Me.lbl_1.Location = New System.Drawing.Point(12, 15)
        Me.lbl_1.Name = "lbl_1"
        Me.lbl_1.Size = New System.Drawing.Size(130, 20)
        Me.lbl_1.Text = "Eff dt"
        '
        'eff_dt
        '
        Me.eff_dt.Location = New System.Drawing.Point(147, 12)
        Me.eff_dt.Name = "eff_dt"
        Me.eff_dt.Size = New System.Drawing.Size(180, 20)
        Me.eff_dt.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.eff_dt.CustomFormat = "dd-MM-yyyy"
        Me.eff_dt.TabIndex = 0
        '
        'lbl_2
        '
        Me.lbl_2.Location = New System.Drawing.Point(12, 43)
        Me.lbl_2.Name = "lbl_2"
        Me.lbl_2.Size = New System.Drawing.Size(130, 20)
        Me.lbl_2.Text = "Day frm"
        '
        'txt_day_frm
        '
        Me.txt_day_frm.Location = New System.Drawing.Point(147, 40)
        Me.txt_day_frm.Name = "txt_day_frm"
        Me.txt_day_frm.Size = New System.Drawing.Size(180, 20)
        Me.txt_day_frm.TabIndex = 1
        '
        'lbl_3
        '
        Me.lbl_3.Location = New System.Drawing.Point(12, 71)
        Me.lbl_3.Name = "lbl_3"
        Me.lbl_3.Size = New System.Drawing.Size(130, 20)
        Me.lbl_3.Text = "Day to"
        '
        'txt_day_to
        '
        Me.txt_day_to.Location = New System.Drawing.Point(147, 68)
        Me.txt_day_to.Name = "txt_day_to"
        Me.txt_day_to.Size = New System.Drawing.Size(180, 20)
        Me.txt_day_to.TabIndex = 2
        '
        'lbl_4
        '
        Me.lbl_4.Location = New System.Drawing.Point(12, 99)
        Me.lbl_4.Name = "lbl_4"
        Me.lbl_4.Size = New System.Drawing.Size(130, 20)
        Me.lbl_4.Text = "Int rate"
        '
        'txt_int_rate
        '
        Me.txt_int_rate.Location = New System.Drawing.Point(147, 96)
        Me.txt_int_rate.Name = "txt_int_rate"
        Me.txt_int_rate.Size = New System.Drawing.Size(180, 20)
        Me.txt_int_rate.TabIndex = 3
        '
        'btn_save
        '
        Me.btn_save.Location = New System.Drawing.Point(12, 124)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(90, 26)
        Me.btn_save.Text = "Save"
        Me.btn_save.TabIndex = 4
        '
        'grid_view
        '
        Me.grid_view.Location = New System.Drawing.Point(12, 158)
        Me.grid_view.Name = "grid_view"
        Me.grid_view.Size = New System.Drawing.Size(620, 260)
        Me.grid_view.AllowUserToAddRows = False
        Me.grid_view.TabIndex = 5
        Me.Controls.Add(Me.lbl_1)
        Me.Controls.Add(Me.eff_dt)
        Me.Controls.Add(Me.lbl_2)
        Me.Controls.Add(Me.txt_day_frm)
        Me.Controls.Add(Me.lbl_3)
        Me.Controls.Add(Me.txt_day_to)
        Me.Controls.Add(Me.lbl_4)
        Me.Controls.Add(Me.txt_int_rate)
        Me.Controls.Add(Me.btn_save)
        Me.Controls.Add(Me.grid_view)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(660, 474)
        Me.Name = "frm_fd_int_setup"
        Me.Text = "FD interest setup"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    ''' <summary>
    ''' WithEvents lets the Handles clauses below attach this form's Load and btn_save Click events
    ''' to their handlers.
    ''' </summary>
    Friend WithEvents lbl_1 As System.Windows.Forms.Label
    Friend WithEvents eff_dt As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_2 As System.Windows.Forms.Label
    Friend WithEvents txt_day_frm As System.Windows.Forms.TextBox
    Friend WithEvents lbl_3 As System.Windows.Forms.Label
    Friend WithEvents txt_day_to As System.Windows.Forms.TextBox
    Friend WithEvents lbl_4 As System.Windows.Forms.Label
    Friend WithEvents txt_int_rate As System.Windows.Forms.TextBox
    Friend WithEvents btn_save As System.Windows.Forms.Button
    Friend WithEvents grid_view As System.Windows.Forms.DataGridView

    Private Sub frm_fd_int_setup_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Binds the grid straight to the table GetFdInterestMaster returns; the Save handler
        ' repeats this same call to refresh the grid after a successful save.
        grid_view.DataSource = New class_dm().GetFdInterestMaster()
    End Sub

    ''' <summary>Saves a slab: days from, days to and the rate (seniors get half a percent more).</summary>
    Private Sub btn_save_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        ' Val reads the leading number and gives 0 for empty or non-numeric text, so "" or "abc"
        ' are rejected while "12abc" passes as 12; the days-from box is not checked, so it may
        ' stay empty.
        If Val(txt_day_to.Text) = 0 Or Val(txt_int_rate.Text) = 0 Then
            MsgBox("Enter the days and the rate.", MsgBoxStyle.OkOnly, title)
            Exit Sub
        End If
        ' Only dm_type 40 and dm_date are set on the new class_dm before the call; a return of 0
        ' is treated as failure and any other value as success.
        If New class_dm With {.dm_type = 40, .dm_date = Now}.SaveFDinterestSetup() = 0 Then
            MsgBox("Save failed.", MsgBoxStyle.OkOnly, title)
            Exit Sub
        End If
        MsgBox("Saved.", MsgBoxStyle.OkOnly, title)
        grid_view.DataSource = New class_dm().GetFdInterestMaster()
    End Sub

End Class
