''' <summary>
''' The screen for the withdrawal from the society's banks and bank FDs; frm_fd_renew clears and refills it.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_bank_withdraw
    Inherits System.Windows.Forms.Form
    ''' <summary>Lists the society's live bank FDs.</summary>
    Public Sub FillFD()
        ' The condition is appended to GetFD's query, so it starts with " and"; encashed_id 0
        ' leaves out FDs already encashed.
        grid_fd.DataSource = New class_trans().GetFD(" and encashed_id=0")
    End Sub
    ''' <summary>Lists this year's bank postings.</summary>
    Public Sub fillGrid()
        ' Runs from the financial year opening of today through today, both passed as Ymd strings.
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
        Me.txt_bank_id = New System.Windows.Forms.TextBox()
        Me.txt_int_rate = New System.Windows.Forms.TextBox()
        Me.btn_withdraw_fd = New System.Windows.Forms.Button()
        Me.btn_renew_int = New System.Windows.Forms.Button()
        Me.btn_renew = New System.Windows.Forms.Button()
        Me.lbl_7 = New System.Windows.Forms.Label()
        Me.cmb_bank = New System.Windows.Forms.ComboBox()
        Me.lbl_8 = New System.Windows.Forms.Label()
        Me.txt_amnt = New System.Windows.Forms.TextBox()
        Me.lbl_9 = New System.Windows.Forms.Label()
        Me.txt_chq = New System.Windows.Forms.TextBox()
        Me.txt_dt = New System.Windows.Forms.DateTimePicker()
        Me.btn_save = New System.Windows.Forms.Button()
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
        '
        'txt_bank_id
        '
        Me.txt_bank_id.Location = New System.Drawing.Point(350, 96)
        Me.txt_bank_id.Name = "txt_bank_id"
        Me.txt_bank_id.Visible = False
        Me.txt_bank_id.Size = New System.Drawing.Size(180, 20)
        Me.txt_bank_id.TabIndex = 8
        '
        'txt_int_rate
        '
        Me.txt_int_rate.Location = New System.Drawing.Point(350, 124)
        Me.txt_int_rate.Name = "txt_int_rate"
        Me.txt_int_rate.Visible = False
        Me.txt_int_rate.Size = New System.Drawing.Size(180, 20)
        Me.txt_int_rate.TabIndex = 9
        '
        'btn_withdraw_fd
        '
        Me.btn_withdraw_fd.Location = New System.Drawing.Point(350, 12)
        Me.btn_withdraw_fd.Name = "btn_withdraw_fd"
        Me.btn_withdraw_fd.Size = New System.Drawing.Size(150, 25)
        Me.btn_withdraw_fd.TabIndex = 10
        Me.btn_withdraw_fd.Text = "Withdraw FD"
        Me.btn_withdraw_fd.Tag = "withdrawal"
        '
        'btn_renew_int
        '
        Me.btn_renew_int.Location = New System.Drawing.Point(350, 40)
        Me.btn_renew_int.Name = "btn_renew_int"
        Me.btn_renew_int.Size = New System.Drawing.Size(150, 25)
        Me.btn_renew_int.TabIndex = 11
        Me.btn_renew_int.Text = "Renew with interest"
        Me.btn_renew_int.Tag = "renew_with_interest"
        '
        'btn_renew
        '
        Me.btn_renew.Location = New System.Drawing.Point(350, 68)
        Me.btn_renew.Name = "btn_renew"
        Me.btn_renew.Size = New System.Drawing.Size(150, 25)
        Me.btn_renew.TabIndex = 12
        Me.btn_renew.Text = "Renew without interest"
        Me.btn_renew.Tag = "renew_without_interest"
        '
        'lbl_7
        '
        Me.lbl_7.Location = New System.Drawing.Point(520, 15)
        Me.lbl_7.Name = "lbl_7"
        Me.lbl_7.Size = New System.Drawing.Size(75, 20)
        Me.lbl_7.Text = "Bank"
        '
        'cmb_bank
        '
        Me.cmb_bank.Location = New System.Drawing.Point(600, 12)
        Me.cmb_bank.Name = "cmb_bank"
        Me.cmb_bank.Size = New System.Drawing.Size(180, 20)
        Me.cmb_bank.TabIndex = 13
        Me.cmb_bank.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'lbl_8
        '
        Me.lbl_8.Location = New System.Drawing.Point(520, 43)
        Me.lbl_8.Name = "lbl_8"
        Me.lbl_8.Size = New System.Drawing.Size(75, 20)
        Me.lbl_8.Text = "Amount"
        '
        'txt_amnt
        '
        Me.txt_amnt.Location = New System.Drawing.Point(600, 40)
        Me.txt_amnt.Name = "txt_amnt"
        Me.txt_amnt.Size = New System.Drawing.Size(180, 20)
        Me.txt_amnt.TabIndex = 14
        '
        'lbl_9
        '
        Me.lbl_9.Location = New System.Drawing.Point(520, 71)
        Me.lbl_9.Name = "lbl_9"
        Me.lbl_9.Size = New System.Drawing.Size(75, 20)
        Me.lbl_9.Text = "Cheque no"
        '
        'txt_chq
        '
        Me.txt_chq.Location = New System.Drawing.Point(600, 68)
        Me.txt_chq.Name = "txt_chq"
        Me.txt_chq.Size = New System.Drawing.Size(180, 20)
        Me.txt_chq.TabIndex = 15
        '
        'txt_dt
        '
        Me.txt_dt.Location = New System.Drawing.Point(600, 96)
        Me.txt_dt.Name = "txt_dt"
        Me.txt_dt.Size = New System.Drawing.Size(180, 20)
        Me.txt_dt.TabIndex = 16
        Me.txt_dt.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txt_dt.CustomFormat = "dd-MM-yyyy"
        '
        'btn_save
        '
        Me.btn_save.Location = New System.Drawing.Point(600, 124)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(90, 25)
        Me.btn_save.TabIndex = 17
        Me.btn_save.Text = "Withdraw"
        Me.Controls.Add(Me.txt_bank_id)
        Me.Controls.Add(Me.txt_int_rate)
        Me.Controls.Add(Me.btn_withdraw_fd)
        Me.Controls.Add(Me.btn_renew_int)
        Me.Controls.Add(Me.btn_renew)
        Me.Controls.Add(Me.lbl_7)
        Me.Controls.Add(Me.cmb_bank)
        Me.Controls.Add(Me.lbl_8)
        Me.Controls.Add(Me.txt_amnt)
        Me.Controls.Add(Me.lbl_9)
        Me.Controls.Add(Me.txt_chq)
        Me.Controls.Add(Me.txt_dt)
        Me.Controls.Add(Me.btn_save)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(800, 720)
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
    Friend WithEvents txt_bank_id As System.Windows.Forms.TextBox
    Friend WithEvents txt_int_rate As System.Windows.Forms.TextBox
    Friend WithEvents btn_withdraw_fd As System.Windows.Forms.Button
    Friend WithEvents btn_renew_int As System.Windows.Forms.Button
    Friend WithEvents btn_renew As System.Windows.Forms.Button
    Friend WithEvents lbl_7 As System.Windows.Forms.Label
    Friend WithEvents cmb_bank As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_8 As System.Windows.Forms.Label
    Friend WithEvents txt_amnt As System.Windows.Forms.TextBox
    Friend WithEvents lbl_9 As System.Windows.Forms.Label
    Friend WithEvents txt_chq As System.Windows.Forms.TextBox
    Friend WithEvents txt_dt As System.Windows.Forms.DateTimePicker
    Friend WithEvents btn_save As System.Windows.Forms.Button

    Private Sub frm_bank_withdraw_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Banks fill cmb_bank by ent_id and ent_name. btn_save accepts only an index of 1 or more,
        ' so the first entry never counts as a choice.
        CreateCombo(New class_entity().GetLiveEntities(EnumEntType.bank), cmb_bank, "ent_id", "ent_name", "0")
        FillFD()
        fillGrid()
    End Sub

    ''' <summary>Takes the clicked FD into the fields.</summary>
    Private Sub grid_fd_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_fd.CellClick
        ' Header clicks report RowIndex -1.
        If e.RowIndex < 0 Then Exit Sub
        Dim r As DataGridViewRow = grid_fd.Rows(e.RowIndex)
        ' Relies on GetFD returning columns named t_id, fd_id, ac_no, amt, bank_id and interest.
        ' The hidden bank id and rate boxes only carry values on to frm_fd_renew.
        tbtid.Text = r.Cells("t_id").Value
        txt_fd_id.Text = r.Cells("fd_id").Value
        txt_fd_no.Text = r.Cells("ac_no").Value
        txt_principal.Text = r.Cells("amt").Value
        txt_bank_id.Text = r.Cells("bank_id").Value
        txt_int_rate.Text = r.Cells("interest").Value
    End Sub

    ''' <summary>Opens frm_fd_renew on the chosen FD in the mode of the button (withdrawal, renew_with_interest, renew_without_interest).</summary>
    Private Sub btn_fd_Click(sender As Object, e As EventArgs) Handles btn_withdraw_fd.Click, btn_renew_int.Click, btn_renew.Click
        ' tbtid stays empty until an FD row is clicked.
        If tbtid.Text = "" Then
            MsgBox("Choose an FD.", MsgBoxStyle.OkOnly, title)
            Exit Sub
        End If
        ' The Tag set in InitializeComponent tells frm_fd_renew which mode to run; the default
        ' form instance is filled and shown.
        frm_fd_renew.txt_mod.Text = sender.Tag
        frm_fd_renew.txt_tid.Text = tbtid.Text
        frm_fd_renew.txt_fd_id.Text = txt_fd_id.Text
        frm_fd_renew.txt_ac_no.Text = txt_fd_no.Text
        frm_fd_renew.txt_princi.Text = txt_principal.Text
        frm_fd_renew.txt_int.Text = txt_int.Text
        frm_fd_renew.txt_bank_id.Text = txt_bank_id.Text
        frm_fd_renew.txt_int_rate.Text = txt_int_rate.Text
        frm_fd_renew.Show()
    End Sub

    ''' <summary>Draws txt_amnt from the chosen bank into cash by the cheque txt_chq.</summary>
    Private Sub btn_save_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        ' Val turns non-numeric text into 0, so that text is rejected along with negative amounts;
        ' Or evaluates both tests.
        If cmb_bank.SelectedIndex < 1 Or Val(txt_amnt.Text) <= 0 Then
            MsgBox("Choose a bank and enter the amount.", MsgBoxStyle.OkOnly, title)
            Exit Sub
        End If
        ' 123 follows the bank types 120-122 (FD, RD, FD withdrawal).
        Dim tr As New class_trans With {.t_type = 123, .t_date = txt_dt.Value, .description = "Bank withdrawal", .doc_type = "vr", .pay_mode = 2, .pay_ref = txt_chq.Text,
            .bank_id = cmb_bank.SelectedValue}
        ' The same amount goes on both rows: 10001001 with sub code 0, and 10002001 with the
        ' chosen bank as sub code.
        tr.arrayTrans.Rows.Add(10001001, 0, 0, 1, Val(txt_amnt.Text), 1)
        tr.arrayTrans.Rows.Add(10002001, cmb_bank.SelectedValue, 0, 0, Val(txt_amnt.Text), 2)
        ' The single detail line pairs 10001001 with 10002001 and the bank for the full amount.
        tr.arrayTransDetails.Rows.Add(10001001, 0, 10002001, cmb_bank.SelectedValue, 0, Val(txt_amnt.Text), 1)
        ' TransSave runs here without an oDb transaction around it, unlike the class_trans save
        ' methods. On success only the postings grid is refreshed, not the FD list.
        If tr.TransSave() Then
            MsgBox("Saved.", MsgBoxStyle.OkOnly, title)
            txt_amnt.Text = ""
            fillGrid()
        Else
            MsgBox("Save failed.", MsgBoxStyle.OkOnly, title)
        End If
    End Sub
End Class
