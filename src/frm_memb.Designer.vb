Partial Class frm_memb
    Inherits System.Windows.Forms.Form

    Friend WithEvents res_pin As TextBox
    Friend WithEvents txt_res_desm As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents cmb_dist As ComboBox
    Friend WithEvents check_same_add As CheckBox
    Friend WithEvents txt_res_amsom As TextBox
    Friend WithEvents om As Label
    Friend WithEvents txt_res_add3 As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents txt_rsd_add2 As TextBox
    Friend WithEvents Label21 As Label
    Friend WithEvents txt_per_add1 As TextBox
    Friend WithEvents Label23 As Label
    Friend WithEvents House As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents per_pin As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents cmb_per_dist As ComboBox
    Friend WithEvents Label14 As Label
    Friend WithEvents txt_prop_name As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents Label37 As Label
    Friend WithEvents txt_pro_desom As TextBox
    Friend WithEvents txt_resurvey_no As TextBox
    Friend WithEvents Label19 As Label
    Friend WithEvents txt_survy_no As TextBox
    Friend WithEvents Label20 As Label
    Friend WithEvents txt_est_price As TextBox
    Friend WithEvents txt_pro_area As TextBox
    Friend WithEvents Label32 As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents txt_pro_amsom As TextBox
    Friend WithEvents Label35 As Label
    Friend WithEvents btn_edit As Button
    Friend WithEvents btn_clear As Button
    Friend WithEvents btn_delete As Button
    Friend WithEvents txt_dmid As TextBox
    Friend WithEvents txt_entid As TextBox
    Friend WithEvents lab_memb_no As Label
    Friend WithEvents txt_membno As TextBox
    Friend WithEvents pnl_payment As Panel
    Friend WithEvents pnl_paybnk As Panel
    Friend WithEvents cmb_bank As ComboBox
    Friend WithEvents Label36 As Label
    Friend WithEvents pnl_cheque As Panel
    Friend WithEvents txt_chqueno As TextBox
    Friend WithEvents Label38 As Label
    Friend WithEvents txt_due As TextBox
    Friend WithEvents rd_bank As RadioButton
    Friend WithEvents rd_upi As RadioButton
    Friend WithEvents rd_cheque As RadioButton
    Friend WithEvents rd_cash As RadioButton
    Friend WithEvents Label43 As Label
    Friend WithEvents txt_appl_fee As TextBox
    Friend WithEvents Label44 As Label
    Friend WithEvents memb_head As Label
    Friend WithEvents txt_pay_acc As TextBox
    Friend WithEvents txt_tid As TextBox

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.memb_head = New System.Windows.Forms.Label()
        Me.lab_memb_no = New System.Windows.Forms.Label()
        Me.om = New System.Windows.Forms.Label()
        Me.txt_membno = New System.Windows.Forms.TextBox()
        Me.House = New System.Windows.Forms.Label()
        Me.txt_memb_name = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_fathr = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dt_dob = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.emp_code = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txt_mobno = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txt_office = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txt_occu = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txt_mnth_incm = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txt_apply_share = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txt_share_amnt = New System.Windows.Forms.TextBox()
        Me.Street = New System.Windows.Forms.Label()
        Me.txt_appl_fee = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txt_pay_acc = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txt_due = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txt_entid = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txt_dmid = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txt_tid = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txt_res_add1 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txt_rsd_add2 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txt_res_add3 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.res_pin = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txt_res_amsom = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txt_res_desm = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.cmb_state = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.cmb_dist = New System.Windows.Forms.ComboBox()
        Me.check_same_add = New System.Windows.Forms.CheckBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txt_per_add1 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txt_per_add2 = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txt_per_add3 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.per_pin = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.cmb_state2 = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.cmb_per_dist = New System.Windows.Forms.ComboBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.rad_oldmemb = New System.Windows.Forms.RadioButton()
        Me.rad_no_oldmemb = New System.Windows.Forms.RadioButton()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txt_old_memb = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txt_reason = New System.Windows.Forms.TextBox()
        Me.pnl_oldmember = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txt_nom_name = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txt_nom_relatn = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txt_nom_fathr = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txt_prop_name = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txt_pro_area = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txt_pro_amsom = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txt_pro_desom = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.txt_survy_no = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.txt_resurvey_no = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txt_est_price = New System.Windows.Forms.TextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.rad_othrsociety = New System.Windows.Forms.RadioButton()
        Me.rad_no_othrsociety = New System.Windows.Forms.RadioButton()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.txt_othrsociety = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.txt_othrsociety_share = New System.Windows.Forms.TextBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.pnl_othr_socity = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.rd_cash = New System.Windows.Forms.RadioButton()
        Me.rd_bank = New System.Windows.Forms.RadioButton()
        Me.rd_cheque = New System.Windows.Forms.RadioButton()
        Me.rd_upi = New System.Windows.Forms.RadioButton()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.cmb_bank = New System.Windows.Forms.ComboBox()
        Me.pnl_paybnk = New System.Windows.Forms.Panel()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.txt_chqueno = New System.Windows.Forms.TextBox()
        Me.pnl_cheque = New System.Windows.Forms.Panel()
        Me.pnl_payment = New System.Windows.Forms.Panel()
        Me.btn_save_memb = New System.Windows.Forms.Button()
        Me.btn_edit = New System.Windows.Forms.Button()
        Me.btn_delete = New System.Windows.Forms.Button()
        Me.btn_clear = New System.Windows.Forms.Button()
        Me.btn_print = New System.Windows.Forms.Button()
        Me.btn_close = New System.Windows.Forms.Button()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.SuspendLayout()
        '
        'memb_head
        '
        Me.memb_head.Location = New System.Drawing.Point(6, 6)
        Me.memb_head.Name = "memb_head"
        Me.memb_head.Size = New System.Drawing.Size(130, 20)
        Me.memb_head.Text = "Memb head"
        '
        'lab_memb_no
        '
        Me.lab_memb_no.Location = New System.Drawing.Point(6, 34)
        Me.lab_memb_no.Name = "lab_memb_no"
        Me.lab_memb_no.Size = New System.Drawing.Size(130, 20)
        Me.lab_memb_no.Text = "Lab memb no"
        '
        'om
        '
        Me.om.Location = New System.Drawing.Point(6, 65)
        Me.om.Name = "om"
        Me.om.Size = New System.Drawing.Size(130, 20)
        Me.om.Text = "Membno"
        '
        'txt_membno
        '
        Me.txt_membno.Location = New System.Drawing.Point(141, 62)
        Me.txt_membno.Name = "txt_membno"
        Me.txt_membno.Size = New System.Drawing.Size(180, 20)
        Me.txt_membno.TabIndex = 0
        '
        'House
        '
        Me.House.Location = New System.Drawing.Point(6, 93)
        Me.House.Name = "House"
        Me.House.Size = New System.Drawing.Size(130, 20)
        Me.House.Text = "Memb name"
        '
        'txt_memb_name
        '
        Me.txt_memb_name.Location = New System.Drawing.Point(141, 90)
        Me.txt_memb_name.Name = "txt_memb_name"
        Me.txt_memb_name.Size = New System.Drawing.Size(180, 20)
        Me.txt_memb_name.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 121)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(130, 20)
        Me.Label1.Text = "Fathr"
        '
        'txt_fathr
        '
        Me.txt_fathr.Location = New System.Drawing.Point(141, 118)
        Me.txt_fathr.Name = "txt_fathr"
        Me.txt_fathr.Size = New System.Drawing.Size(180, 20)
        Me.txt_fathr.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(6, 149)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(130, 20)
        Me.Label2.Text = "Dob"
        '
        'dt_dob
        '
        Me.dt_dob.Location = New System.Drawing.Point(141, 146)
        Me.dt_dob.Name = "dt_dob"
        Me.dt_dob.Size = New System.Drawing.Size(180, 20)
        Me.dt_dob.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt_dob.CustomFormat = "dd-MM-yyyy"
        Me.dt_dob.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(6, 177)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(130, 20)
        Me.Label3.Text = "Emp code"
        '
        'emp_code
        '
        Me.emp_code.Location = New System.Drawing.Point(141, 174)
        Me.emp_code.Name = "emp_code"
        Me.emp_code.Size = New System.Drawing.Size(180, 20)
        Me.emp_code.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(6, 205)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(130, 20)
        Me.Label4.Text = "Mobno"
        '
        'txt_mobno
        '
        Me.txt_mobno.Location = New System.Drawing.Point(141, 202)
        Me.txt_mobno.Name = "txt_mobno"
        Me.txt_mobno.Size = New System.Drawing.Size(180, 20)
        Me.txt_mobno.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(6, 233)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(130, 20)
        Me.Label5.Text = "Office"
        '
        'txt_office
        '
        Me.txt_office.Location = New System.Drawing.Point(141, 230)
        Me.txt_office.Name = "txt_office"
        Me.txt_office.Size = New System.Drawing.Size(180, 20)
        Me.txt_office.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(6, 261)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(130, 20)
        Me.Label6.Text = "Occu"
        '
        'txt_occu
        '
        Me.txt_occu.Location = New System.Drawing.Point(141, 258)
        Me.txt_occu.Name = "txt_occu"
        Me.txt_occu.Size = New System.Drawing.Size(180, 20)
        Me.txt_occu.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(6, 289)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(130, 20)
        Me.Label7.Text = "Mnth incm"
        '
        'txt_mnth_incm
        '
        Me.txt_mnth_incm.Location = New System.Drawing.Point(141, 286)
        Me.txt_mnth_incm.Name = "txt_mnth_incm"
        Me.txt_mnth_incm.Size = New System.Drawing.Size(180, 20)
        Me.txt_mnth_incm.TabIndex = 8
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(6, 317)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(130, 20)
        Me.Label8.Text = "Apply share"
        '
        'txt_apply_share
        '
        Me.txt_apply_share.Location = New System.Drawing.Point(141, 314)
        Me.txt_apply_share.Name = "txt_apply_share"
        Me.txt_apply_share.Size = New System.Drawing.Size(180, 20)
        Me.txt_apply_share.TabIndex = 9
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(6, 345)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(130, 20)
        Me.Label9.Text = "Share amnt"
        '
        'txt_share_amnt
        '
        Me.txt_share_amnt.Location = New System.Drawing.Point(141, 342)
        Me.txt_share_amnt.Name = "txt_share_amnt"
        Me.txt_share_amnt.Size = New System.Drawing.Size(180, 20)
        Me.txt_share_amnt.TabIndex = 10
        '
        'Street
        '
        Me.Street.Location = New System.Drawing.Point(6, 373)
        Me.Street.Name = "Street"
        Me.Street.Size = New System.Drawing.Size(130, 20)
        Me.Street.Text = "Appl fee"
        '
        'txt_appl_fee
        '
        Me.txt_appl_fee.Location = New System.Drawing.Point(141, 370)
        Me.txt_appl_fee.Name = "txt_appl_fee"
        Me.txt_appl_fee.Size = New System.Drawing.Size(180, 20)
        Me.txt_appl_fee.TabIndex = 11
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(6, 401)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(130, 20)
        Me.Label10.Text = "Pay acc"
        Me.Label10.Visible = False
        '
        'txt_pay_acc
        '
        Me.txt_pay_acc.Location = New System.Drawing.Point(141, 398)
        Me.txt_pay_acc.Name = "txt_pay_acc"
        Me.txt_pay_acc.Size = New System.Drawing.Size(180, 20)
        Me.txt_pay_acc.TabIndex = 12
        Me.txt_pay_acc.Visible = False
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(6, 429)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(130, 20)
        Me.Label11.Text = "Due"
        Me.Label11.Visible = False
        '
        'txt_due
        '
        Me.txt_due.Location = New System.Drawing.Point(141, 426)
        Me.txt_due.Name = "txt_due"
        Me.txt_due.Size = New System.Drawing.Size(180, 20)
        Me.txt_due.TabIndex = 13
        Me.txt_due.Visible = False
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(6, 457)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(130, 20)
        Me.Label12.Text = "Entid"
        Me.Label12.Visible = False
        '
        'txt_entid
        '
        Me.txt_entid.Location = New System.Drawing.Point(141, 454)
        Me.txt_entid.Name = "txt_entid"
        Me.txt_entid.Size = New System.Drawing.Size(180, 20)
        Me.txt_entid.TabIndex = 14
        Me.txt_entid.Visible = False
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(6, 485)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(130, 20)
        Me.Label13.Text = "Dmid"
        Me.Label13.Visible = False
        '
        'txt_dmid
        '
        Me.txt_dmid.Location = New System.Drawing.Point(141, 482)
        Me.txt_dmid.Name = "txt_dmid"
        Me.txt_dmid.Size = New System.Drawing.Size(180, 20)
        Me.txt_dmid.TabIndex = 15
        Me.txt_dmid.Visible = False
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(6, 513)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(130, 20)
        Me.Label14.Text = "Tid"
        Me.Label14.Visible = False
        '
        'txt_tid
        '
        Me.txt_tid.Location = New System.Drawing.Point(141, 510)
        Me.txt_tid.Name = "txt_tid"
        Me.txt_tid.Size = New System.Drawing.Size(180, 20)
        Me.txt_tid.TabIndex = 16
        Me.txt_tid.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(12, 40)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(340, 538)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.TabIndex = 17
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(6, 9)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(130, 20)
        Me.Label15.Text = "Res add1"
        '
        'txt_res_add1
        '
        Me.txt_res_add1.Location = New System.Drawing.Point(141, 6)
        Me.txt_res_add1.Name = "txt_res_add1"
        Me.txt_res_add1.Size = New System.Drawing.Size(180, 20)
        Me.txt_res_add1.TabIndex = 18
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(6, 37)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(130, 20)
        Me.Label16.Text = "Rsd add2"
        '
        'txt_rsd_add2
        '
        Me.txt_rsd_add2.Location = New System.Drawing.Point(141, 34)
        Me.txt_rsd_add2.Name = "txt_rsd_add2"
        Me.txt_rsd_add2.Size = New System.Drawing.Size(180, 20)
        Me.txt_rsd_add2.TabIndex = 19
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(6, 65)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(130, 20)
        Me.Label17.Text = "Res add3"
        '
        'txt_res_add3
        '
        Me.txt_res_add3.Location = New System.Drawing.Point(141, 62)
        Me.txt_res_add3.Name = "txt_res_add3"
        Me.txt_res_add3.Size = New System.Drawing.Size(180, 20)
        Me.txt_res_add3.TabIndex = 20
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(6, 93)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(130, 20)
        Me.Label18.Text = "Res pin"
        '
        'res_pin
        '
        Me.res_pin.Location = New System.Drawing.Point(141, 90)
        Me.res_pin.Name = "res_pin"
        Me.res_pin.Size = New System.Drawing.Size(180, 20)
        Me.res_pin.TabIndex = 21
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(6, 121)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(130, 20)
        Me.Label19.Text = "Res amsom"
        '
        'txt_res_amsom
        '
        Me.txt_res_amsom.Location = New System.Drawing.Point(141, 118)
        Me.txt_res_amsom.Name = "txt_res_amsom"
        Me.txt_res_amsom.Size = New System.Drawing.Size(180, 20)
        Me.txt_res_amsom.TabIndex = 22
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(6, 149)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(130, 20)
        Me.Label20.Text = "Res desm"
        '
        'txt_res_desm
        '
        Me.txt_res_desm.Location = New System.Drawing.Point(141, 146)
        Me.txt_res_desm.Name = "txt_res_desm"
        Me.txt_res_desm.Size = New System.Drawing.Size(180, 20)
        Me.txt_res_desm.TabIndex = 23
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(6, 177)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(130, 20)
        Me.Label21.Text = "State"
        '
        'cmb_state
        '
        Me.cmb_state.Location = New System.Drawing.Point(141, 174)
        Me.cmb_state.Name = "cmb_state"
        Me.cmb_state.Size = New System.Drawing.Size(180, 21)
        Me.cmb_state.TabIndex = 24
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(6, 205)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(130, 20)
        Me.Label22.Text = "Dist"
        '
        'cmb_dist
        '
        Me.cmb_dist.Location = New System.Drawing.Point(141, 202)
        Me.cmb_dist.Name = "cmb_dist"
        Me.cmb_dist.Size = New System.Drawing.Size(180, 21)
        Me.cmb_dist.TabIndex = 25
        '
        'check_same_add
        '
        Me.check_same_add.Location = New System.Drawing.Point(6, 230)
        Me.check_same_add.Name = "check_same_add"
        Me.check_same_add.Size = New System.Drawing.Size(180, 20)
        Me.check_same_add.Text = "Check same add"
        Me.check_same_add.TabIndex = 26
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(6, 261)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(130, 20)
        Me.Label23.Text = "Per add1"
        '
        'txt_per_add1
        '
        Me.txt_per_add1.Location = New System.Drawing.Point(141, 258)
        Me.txt_per_add1.Name = "txt_per_add1"
        Me.txt_per_add1.Size = New System.Drawing.Size(180, 20)
        Me.txt_per_add1.TabIndex = 27
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(6, 289)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(130, 20)
        Me.Label24.Text = "Per add2"
        '
        'txt_per_add2
        '
        Me.txt_per_add2.Location = New System.Drawing.Point(141, 286)
        Me.txt_per_add2.Name = "txt_per_add2"
        Me.txt_per_add2.Size = New System.Drawing.Size(180, 20)
        Me.txt_per_add2.TabIndex = 28
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(6, 317)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(130, 20)
        Me.Label25.Text = "Per add3"
        '
        'txt_per_add3
        '
        Me.txt_per_add3.Location = New System.Drawing.Point(141, 314)
        Me.txt_per_add3.Name = "txt_per_add3"
        Me.txt_per_add3.Size = New System.Drawing.Size(180, 20)
        Me.txt_per_add3.TabIndex = 29
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(6, 345)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(130, 20)
        Me.Label26.Text = "Per pin"
        '
        'per_pin
        '
        Me.per_pin.Location = New System.Drawing.Point(141, 342)
        Me.per_pin.Name = "per_pin"
        Me.per_pin.Size = New System.Drawing.Size(180, 20)
        Me.per_pin.TabIndex = 30
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(6, 373)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(130, 20)
        Me.Label27.Text = "State2"
        '
        'cmb_state2
        '
        Me.cmb_state2.Location = New System.Drawing.Point(141, 370)
        Me.cmb_state2.Name = "cmb_state2"
        Me.cmb_state2.Size = New System.Drawing.Size(180, 21)
        Me.cmb_state2.TabIndex = 31
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(6, 401)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(130, 20)
        Me.Label28.Text = "Per dist"
        '
        'cmb_per_dist
        '
        Me.cmb_per_dist.Location = New System.Drawing.Point(141, 398)
        Me.cmb_per_dist.Name = "cmb_per_dist"
        Me.cmb_per_dist.Size = New System.Drawing.Size(180, 21)
        Me.cmb_per_dist.TabIndex = 32
        '
        'Panel2
        '
        Me.Panel2.Location = New System.Drawing.Point(364, 40)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(340, 426)
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.TabIndex = 33
        '
        'rad_oldmemb
        '
        Me.rad_oldmemb.Location = New System.Drawing.Point(6, 6)
        Me.rad_oldmemb.Name = "rad_oldmemb"
        Me.rad_oldmemb.Size = New System.Drawing.Size(180, 20)
        Me.rad_oldmemb.Text = "Oldmemb"
        Me.rad_oldmemb.TabIndex = 34
        '
        'rad_no_oldmemb
        '
        Me.rad_no_oldmemb.Location = New System.Drawing.Point(6, 34)
        Me.rad_no_oldmemb.Name = "rad_no_oldmemb"
        Me.rad_no_oldmemb.Size = New System.Drawing.Size(180, 20)
        Me.rad_no_oldmemb.Text = "No oldmemb"
        Me.rad_no_oldmemb.TabIndex = 35
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(6, 9)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(130, 20)
        Me.Label29.Text = "Old memb"
        '
        'txt_old_memb
        '
        Me.txt_old_memb.Location = New System.Drawing.Point(141, 6)
        Me.txt_old_memb.Name = "txt_old_memb"
        Me.txt_old_memb.Size = New System.Drawing.Size(180, 20)
        Me.txt_old_memb.TabIndex = 36
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(6, 37)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(130, 20)
        Me.Label30.Text = "Reason"
        '
        'txt_reason
        '
        Me.txt_reason.Location = New System.Drawing.Point(141, 34)
        Me.txt_reason.Name = "txt_reason"
        Me.txt_reason.Size = New System.Drawing.Size(180, 20)
        Me.txt_reason.TabIndex = 37
        '
        'pnl_oldmember
        '
        Me.pnl_oldmember.Location = New System.Drawing.Point(6, 62)
        Me.pnl_oldmember.Name = "pnl_oldmember"
        Me.pnl_oldmember.Size = New System.Drawing.Size(340, 62)
        Me.pnl_oldmember.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_oldmember.TabIndex = 38
        '
        'Panel4
        '
        Me.Panel4.Location = New System.Drawing.Point(364, 472)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(340, 130)
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.TabIndex = 39
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(6, 9)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(130, 20)
        Me.Label31.Text = "Nom name"
        '
        'txt_nom_name
        '
        Me.txt_nom_name.Location = New System.Drawing.Point(141, 6)
        Me.txt_nom_name.Name = "txt_nom_name"
        Me.txt_nom_name.Size = New System.Drawing.Size(180, 20)
        Me.txt_nom_name.TabIndex = 40
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(6, 37)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(130, 20)
        Me.Label32.Text = "Nom relatn"
        '
        'txt_nom_relatn
        '
        Me.txt_nom_relatn.Location = New System.Drawing.Point(141, 34)
        Me.txt_nom_relatn.Name = "txt_nom_relatn"
        Me.txt_nom_relatn.Size = New System.Drawing.Size(180, 20)
        Me.txt_nom_relatn.TabIndex = 41
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(6, 65)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(130, 20)
        Me.Label33.Text = "Nom fathr"
        '
        'txt_nom_fathr
        '
        Me.txt_nom_fathr.Location = New System.Drawing.Point(141, 62)
        Me.txt_nom_fathr.Name = "txt_nom_fathr"
        Me.txt_nom_fathr.Size = New System.Drawing.Size(180, 20)
        Me.txt_nom_fathr.TabIndex = 42
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(6, 93)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(130, 20)
        Me.Label34.Text = "Prop name"
        '
        'txt_prop_name
        '
        Me.txt_prop_name.Location = New System.Drawing.Point(141, 90)
        Me.txt_prop_name.Name = "txt_prop_name"
        Me.txt_prop_name.Size = New System.Drawing.Size(180, 20)
        Me.txt_prop_name.TabIndex = 43
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(6, 121)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(130, 20)
        Me.Label35.Text = "Pro area"
        '
        'txt_pro_area
        '
        Me.txt_pro_area.Location = New System.Drawing.Point(141, 118)
        Me.txt_pro_area.Name = "txt_pro_area"
        Me.txt_pro_area.Size = New System.Drawing.Size(180, 20)
        Me.txt_pro_area.TabIndex = 44
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(6, 149)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(130, 20)
        Me.Label36.Text = "Pro amsom"
        '
        'txt_pro_amsom
        '
        Me.txt_pro_amsom.Location = New System.Drawing.Point(141, 146)
        Me.txt_pro_amsom.Name = "txt_pro_amsom"
        Me.txt_pro_amsom.Size = New System.Drawing.Size(180, 20)
        Me.txt_pro_amsom.TabIndex = 45
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(6, 177)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(130, 20)
        Me.Label37.Text = "Pro desom"
        '
        'txt_pro_desom
        '
        Me.txt_pro_desom.Location = New System.Drawing.Point(141, 174)
        Me.txt_pro_desom.Name = "txt_pro_desom"
        Me.txt_pro_desom.Size = New System.Drawing.Size(180, 20)
        Me.txt_pro_desom.TabIndex = 46
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(6, 205)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(130, 20)
        Me.Label38.Text = "Survy no"
        '
        'txt_survy_no
        '
        Me.txt_survy_no.Location = New System.Drawing.Point(141, 202)
        Me.txt_survy_no.Name = "txt_survy_no"
        Me.txt_survy_no.Size = New System.Drawing.Size(180, 20)
        Me.txt_survy_no.TabIndex = 47
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(6, 233)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(130, 20)
        Me.Label39.Text = "Resurvey no"
        '
        'txt_resurvey_no
        '
        Me.txt_resurvey_no.Location = New System.Drawing.Point(141, 230)
        Me.txt_resurvey_no.Name = "txt_resurvey_no"
        Me.txt_resurvey_no.Size = New System.Drawing.Size(180, 20)
        Me.txt_resurvey_no.TabIndex = 48
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(6, 261)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(130, 20)
        Me.Label40.Text = "Est price"
        '
        'txt_est_price
        '
        Me.txt_est_price.Location = New System.Drawing.Point(141, 258)
        Me.txt_est_price.Name = "txt_est_price"
        Me.txt_est_price.Size = New System.Drawing.Size(180, 20)
        Me.txt_est_price.TabIndex = 49
        '
        'Panel3
        '
        Me.Panel3.Location = New System.Drawing.Point(716, 40)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(340, 286)
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.TabIndex = 50
        '
        'rad_othrsociety
        '
        Me.rad_othrsociety.Location = New System.Drawing.Point(6, 6)
        Me.rad_othrsociety.Name = "rad_othrsociety"
        Me.rad_othrsociety.Size = New System.Drawing.Size(180, 20)
        Me.rad_othrsociety.Text = "Othrsociety"
        Me.rad_othrsociety.TabIndex = 51
        '
        'rad_no_othrsociety
        '
        Me.rad_no_othrsociety.Location = New System.Drawing.Point(6, 34)
        Me.rad_no_othrsociety.Name = "rad_no_othrsociety"
        Me.rad_no_othrsociety.Size = New System.Drawing.Size(180, 20)
        Me.rad_no_othrsociety.Text = "No othrsociety"
        Me.rad_no_othrsociety.TabIndex = 52
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(6, 9)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(130, 20)
        Me.Label41.Text = "Othrsociety"
        '
        'txt_othrsociety
        '
        Me.txt_othrsociety.Location = New System.Drawing.Point(141, 6)
        Me.txt_othrsociety.Name = "txt_othrsociety"
        Me.txt_othrsociety.Size = New System.Drawing.Size(180, 20)
        Me.txt_othrsociety.TabIndex = 53
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(6, 37)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(130, 20)
        Me.Label42.Text = "Othrsociety share"
        '
        'txt_othrsociety_share
        '
        Me.txt_othrsociety_share.Location = New System.Drawing.Point(141, 34)
        Me.txt_othrsociety_share.Name = "txt_othrsociety_share"
        Me.txt_othrsociety_share.Size = New System.Drawing.Size(180, 20)
        Me.txt_othrsociety_share.TabIndex = 54
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(6, 62)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(180, 20)
        Me.CheckBox2.Text = "Checkbox2"
        Me.CheckBox2.TabIndex = 55
        '
        'pnl_othr_socity
        '
        Me.pnl_othr_socity.Location = New System.Drawing.Point(6, 62)
        Me.pnl_othr_socity.Name = "pnl_othr_socity"
        Me.pnl_othr_socity.Size = New System.Drawing.Size(340, 90)
        Me.pnl_othr_socity.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_othr_socity.TabIndex = 56
        '
        'Panel5
        '
        Me.Panel5.Location = New System.Drawing.Point(716, 332)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(340, 158)
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.TabIndex = 57
        '
        'rd_cash
        '
        Me.rd_cash.Location = New System.Drawing.Point(6, 6)
        Me.rd_cash.Name = "rd_cash"
        Me.rd_cash.Size = New System.Drawing.Size(180, 20)
        Me.rd_cash.Text = "Cash"
        Me.rd_cash.TabIndex = 58
        '
        'rd_bank
        '
        Me.rd_bank.Location = New System.Drawing.Point(6, 34)
        Me.rd_bank.Name = "rd_bank"
        Me.rd_bank.Size = New System.Drawing.Size(180, 20)
        Me.rd_bank.Text = "Bank"
        Me.rd_bank.TabIndex = 59
        '
        'rd_cheque
        '
        Me.rd_cheque.Location = New System.Drawing.Point(6, 62)
        Me.rd_cheque.Name = "rd_cheque"
        Me.rd_cheque.Size = New System.Drawing.Size(180, 20)
        Me.rd_cheque.Text = "Cheque"
        Me.rd_cheque.TabIndex = 60
        '
        'rd_upi
        '
        Me.rd_upi.Location = New System.Drawing.Point(6, 90)
        Me.rd_upi.Name = "rd_upi"
        Me.rd_upi.Size = New System.Drawing.Size(180, 20)
        Me.rd_upi.Text = "Upi"
        Me.rd_upi.TabIndex = 61
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(6, 9)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(130, 20)
        Me.Label43.Text = "Bank"
        '
        'cmb_bank
        '
        Me.cmb_bank.Location = New System.Drawing.Point(141, 6)
        Me.cmb_bank.Name = "cmb_bank"
        Me.cmb_bank.Size = New System.Drawing.Size(180, 21)
        Me.cmb_bank.TabIndex = 62
        '
        'pnl_paybnk
        '
        Me.pnl_paybnk.Location = New System.Drawing.Point(6, 118)
        Me.pnl_paybnk.Name = "pnl_paybnk"
        Me.pnl_paybnk.Size = New System.Drawing.Size(340, 34)
        Me.pnl_paybnk.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_paybnk.TabIndex = 63
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(6, 9)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(130, 20)
        Me.Label44.Text = "Chqueno"
        '
        'txt_chqueno
        '
        Me.txt_chqueno.Location = New System.Drawing.Point(141, 6)
        Me.txt_chqueno.Name = "txt_chqueno"
        Me.txt_chqueno.Size = New System.Drawing.Size(180, 20)
        Me.txt_chqueno.TabIndex = 64
        '
        'pnl_cheque
        '
        Me.pnl_cheque.Location = New System.Drawing.Point(6, 158)
        Me.pnl_cheque.Name = "pnl_cheque"
        Me.pnl_cheque.Size = New System.Drawing.Size(340, 34)
        Me.pnl_cheque.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_cheque.TabIndex = 65
        '
        'pnl_payment
        '
        Me.pnl_payment.Location = New System.Drawing.Point(716, 496)
        Me.pnl_payment.Name = "pnl_payment"
        Me.pnl_payment.Size = New System.Drawing.Size(340, 198)
        Me.pnl_payment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_payment.TabIndex = 66
        '
        'btn_save_memb
        '
        Me.btn_save_memb.Location = New System.Drawing.Point(12, 712)
        Me.btn_save_memb.Name = "btn_save_memb"
        Me.btn_save_memb.Size = New System.Drawing.Size(90, 26)
        Me.btn_save_memb.Text = "Save"
        Me.btn_save_memb.TabIndex = 67
        '
        'btn_edit
        '
        Me.btn_edit.Location = New System.Drawing.Point(112, 712)
        Me.btn_edit.Name = "btn_edit"
        Me.btn_edit.Size = New System.Drawing.Size(90, 26)
        Me.btn_edit.Text = "Edit"
        Me.btn_edit.TabIndex = 68
        '
        'btn_delete
        '
        Me.btn_delete.Location = New System.Drawing.Point(212, 712)
        Me.btn_delete.Name = "btn_delete"
        Me.btn_delete.Size = New System.Drawing.Size(90, 26)
        Me.btn_delete.Text = "Delete"
        Me.btn_delete.TabIndex = 69
        '
        'btn_clear
        '
        Me.btn_clear.Location = New System.Drawing.Point(312, 712)
        Me.btn_clear.Name = "btn_clear"
        Me.btn_clear.Size = New System.Drawing.Size(90, 26)
        Me.btn_clear.Text = "Clear"
        Me.btn_clear.TabIndex = 70
        '
        'btn_print
        '
        Me.btn_print.Location = New System.Drawing.Point(412, 712)
        Me.btn_print.Name = "btn_print"
        Me.btn_print.Size = New System.Drawing.Size(90, 26)
        Me.btn_print.Text = "Print"
        Me.btn_print.TabIndex = 71
        '
        'btn_close
        '
        Me.btn_close.Location = New System.Drawing.Point(512, 712)
        Me.btn_close.Name = "btn_close"
        Me.btn_close.Size = New System.Drawing.Size(90, 26)
        Me.btn_close.Text = "Close"
        Me.btn_close.TabIndex = 72
        Me.Panel1.Controls.Add(Me.memb_head)
        Me.Panel1.Controls.Add(Me.lab_memb_no)
        Me.Panel1.Controls.Add(Me.om)
        Me.Panel1.Controls.Add(Me.txt_membno)
        Me.Panel1.Controls.Add(Me.House)
        Me.Panel1.Controls.Add(Me.txt_memb_name)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.txt_fathr)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.dt_dob)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.emp_code)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.txt_mobno)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.txt_office)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.txt_occu)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.txt_mnth_incm)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.txt_apply_share)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.txt_share_amnt)
        Me.Panel1.Controls.Add(Me.Street)
        Me.Panel1.Controls.Add(Me.txt_appl_fee)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.txt_pay_acc)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.txt_due)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.txt_entid)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.txt_dmid)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.txt_tid)
        Me.Controls.Add(Me.Panel1)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.txt_res_add1)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.txt_rsd_add2)
        Me.Panel2.Controls.Add(Me.Label17)
        Me.Panel2.Controls.Add(Me.txt_res_add3)
        Me.Panel2.Controls.Add(Me.Label18)
        Me.Panel2.Controls.Add(Me.res_pin)
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.txt_res_amsom)
        Me.Panel2.Controls.Add(Me.Label20)
        Me.Panel2.Controls.Add(Me.txt_res_desm)
        Me.Panel2.Controls.Add(Me.Label21)
        Me.Panel2.Controls.Add(Me.cmb_state)
        Me.Panel2.Controls.Add(Me.Label22)
        Me.Panel2.Controls.Add(Me.cmb_dist)
        Me.Panel2.Controls.Add(Me.check_same_add)
        Me.Panel2.Controls.Add(Me.Label23)
        Me.Panel2.Controls.Add(Me.txt_per_add1)
        Me.Panel2.Controls.Add(Me.Label24)
        Me.Panel2.Controls.Add(Me.txt_per_add2)
        Me.Panel2.Controls.Add(Me.Label25)
        Me.Panel2.Controls.Add(Me.txt_per_add3)
        Me.Panel2.Controls.Add(Me.Label26)
        Me.Panel2.Controls.Add(Me.per_pin)
        Me.Panel2.Controls.Add(Me.Label27)
        Me.Panel2.Controls.Add(Me.cmb_state2)
        Me.Panel2.Controls.Add(Me.Label28)
        Me.Panel2.Controls.Add(Me.cmb_per_dist)
        Me.Controls.Add(Me.Panel2)
        Me.Panel4.Controls.Add(Me.rad_oldmemb)
        Me.Panel4.Controls.Add(Me.rad_no_oldmemb)
        Me.pnl_oldmember.Controls.Add(Me.Label29)
        Me.pnl_oldmember.Controls.Add(Me.txt_old_memb)
        Me.pnl_oldmember.Controls.Add(Me.Label30)
        Me.pnl_oldmember.Controls.Add(Me.txt_reason)
        Me.Panel4.Controls.Add(Me.pnl_oldmember)
        Me.Controls.Add(Me.Panel4)
        Me.Panel3.Controls.Add(Me.Label31)
        Me.Panel3.Controls.Add(Me.txt_nom_name)
        Me.Panel3.Controls.Add(Me.Label32)
        Me.Panel3.Controls.Add(Me.txt_nom_relatn)
        Me.Panel3.Controls.Add(Me.Label33)
        Me.Panel3.Controls.Add(Me.txt_nom_fathr)
        Me.Panel3.Controls.Add(Me.Label34)
        Me.Panel3.Controls.Add(Me.txt_prop_name)
        Me.Panel3.Controls.Add(Me.Label35)
        Me.Panel3.Controls.Add(Me.txt_pro_area)
        Me.Panel3.Controls.Add(Me.Label36)
        Me.Panel3.Controls.Add(Me.txt_pro_amsom)
        Me.Panel3.Controls.Add(Me.Label37)
        Me.Panel3.Controls.Add(Me.txt_pro_desom)
        Me.Panel3.Controls.Add(Me.Label38)
        Me.Panel3.Controls.Add(Me.txt_survy_no)
        Me.Panel3.Controls.Add(Me.Label39)
        Me.Panel3.Controls.Add(Me.txt_resurvey_no)
        Me.Panel3.Controls.Add(Me.Label40)
        Me.Panel3.Controls.Add(Me.txt_est_price)
        Me.Controls.Add(Me.Panel3)
        Me.Panel5.Controls.Add(Me.rad_othrsociety)
        Me.Panel5.Controls.Add(Me.rad_no_othrsociety)
        Me.pnl_othr_socity.Controls.Add(Me.Label41)
        Me.pnl_othr_socity.Controls.Add(Me.txt_othrsociety)
        Me.pnl_othr_socity.Controls.Add(Me.Label42)
        Me.pnl_othr_socity.Controls.Add(Me.txt_othrsociety_share)
        Me.pnl_othr_socity.Controls.Add(Me.CheckBox2)
        Me.Panel5.Controls.Add(Me.pnl_othr_socity)
        Me.Controls.Add(Me.Panel5)
        Me.pnl_payment.Controls.Add(Me.rd_cash)
        Me.pnl_payment.Controls.Add(Me.rd_bank)
        Me.pnl_payment.Controls.Add(Me.rd_cheque)
        Me.pnl_payment.Controls.Add(Me.rd_upi)
        Me.pnl_paybnk.Controls.Add(Me.Label43)
        Me.pnl_paybnk.Controls.Add(Me.cmb_bank)
        Me.pnl_payment.Controls.Add(Me.pnl_paybnk)
        Me.pnl_cheque.Controls.Add(Me.Label44)
        Me.pnl_cheque.Controls.Add(Me.txt_chqueno)
        Me.pnl_payment.Controls.Add(Me.pnl_cheque)
        Me.Controls.Add(Me.pnl_payment)
        Me.Controls.Add(Me.btn_save_memb)
        Me.Controls.Add(Me.btn_edit)
        Me.Controls.Add(Me.btn_delete)
        Me.Controls.Add(Me.btn_clear)
        Me.Controls.Add(Me.btn_print)
        Me.Controls.Add(Me.btn_close)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1070, 752)
        Me.Name = "frm_memb"
        Me.Text = "Membership"
        Me.ResumeLayout(False)
        Me.PerformLayout()
        Me.memb_head.Text = "Membership application"
    End Sub

End Class
