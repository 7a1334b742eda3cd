''' <summary>Members and shares, through the screens as a user works them.</summary>
Public Class MemberTests
    ''' <summary>Fills frm_memb with a new applicant and saves, as the menu's mode sets it.</summary>
    Friend Shared Function Apply(mode As String, name As String, empCode As Integer, Optional membNo As String = "") As List(Of String)
        ' The menu text chosen here sets the screen's mode. In "New member" mode the save records
        ' a pending application with a receipt preview. In "Member before the system" mode it also
        ' takes the member number from membNo and approves at once. The father, address, four
        ' shares, a fee of 10 and cash payment are filled so the save goes through. The returned
        ' list holds every message shown during the save, in order.
        Ui.OpenMenu(mode)
        Dim f = Forms.frm_memb
        f.txt_memb_name.Text = name
        f.txt_fathr.Text = "Father of " & name
        f.emp_code.Text = empCode
        f.txt_membno.Text = membNo
        f.txt_res_add1.Text = "House 1"
        f.txt_apply_share.Text = "4"
        f.txt_appl_fee.Text = "10"
        f.rd_cash.Checked = True
        Return Ui.Shown(Sub() f.btn_save_memb.PerformClick())
    End Function

    ''' <summary>Approves the applicant id on the approval screen with resolution res.</summary>
    Friend Shared Function Approve(id As String, res As String) As List(Of String)
        Ui.OpenMenu("Membership approval")
        Dim f = Forms.frm_memb_approval
        f.txt_res_no.Text = res
        ' Single throws unless exactly one grid row carries this id, so the applicant must still
        ' be pending and listed once; ticking chk_bx is what marks the row for the save.
        Dim row = f.grid_view.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells("ent_id").Value = id)
        row.Cells("chk_bx").Value = True
        Return Ui.Shown(Sub() f.btn_save.PerformClick())
    End Function
    ''' <summary>Loads the member by employee code on the mode's screen, changes the office and saves the edit.</summary>
    Friend Shared Function Edit(mode As String, empCode As Integer) As List(Of String)
        Ui.OpenMenu(mode)
        Dim f = Forms.frm_memb
        f.emp_code.Text = empCode
        ' Enter in the employee-code box runs the KeyUp handler that loads the stored member into
        ' the form, so the edit below changes that member instead of adding one.
        Ui.Key(f, "emp_code_KeyUp", f.emp_code, New KeyEventArgs(Keys.Enter))
        f.txt_office.Text = "Collectorate"
        Return Ui.Shown(Sub() f.btn_edit.PerformClick())
    End Function
    ''' <summary>
    ''' Four shares are valued at 200 in all, so with the fee of 10 the cash debit on account
    ''' 10001001 is 200 + 10 = 210. approve_id stays 0 until the approval screen acts on the
    ''' application.
    ''' </summary>
    <Fact>
    Public Sub ApplyingForMembershipSavesTheMemberAndItsReceipt()
        Assert.Equal({"Saved.", "preview"}, Apply("New member", "Anitha K", 501))
        Dim m As DataTable = oDb.selectdata("select memb_id, memb_father, res_add1 from memb_profile where emp_code=501")
        Dim id As String = m(0)("memb_id")
        Assert.Equal("Father of Anitha K", m(0)("memb_father"))
        Assert.Equal(1L, Scalar("select count(*) from entities where ent_id='" & id & "' and ent_name='Anitha K'"))
        Dim sa As DataTable = oDb.selectdata("select shares, share_value, application_fee, approve_id, t_type from shares_applied s inner join t_master t on t.t_id=s.t_id where member_id='" & id & "'")
        Assert.Equal(4, sa(0)("shares"))
        Assert.Equal(200D, CDec(sa(0)("share_value")))
        Assert.Equal(0, sa(0)("approve_id"))
        Assert.Equal(16, sa(0)("t_type"))
        ' cash is debited with share and fee, share application and fee credited
        Dim tid = Scalar("select t_id from shares_applied where member_id='" & id & "'")
        Assert.Equal(210D, CDec(Scalar("select sum(amount) from t_details where debit=1 and a_code=10001001 and t_id=" & tid)))
        Assert.Equal(1L, Scalar("select count(*) from receipts where t_id=" & tid))
    End Sub

    <Fact>
    Public Sub MembershipChecksItsFields()
        ' The blank name is refused before anything is written, so no row exists for 502
        ' afterwards; the PIN box clears itself when a key leaves a non-digit in it.
        Assert.Equal({"Enter the name, the employee code and the shares applied."}, Apply("New member", "", 502))
        Forms.frm_memb.res_pin.Text = "68a"
        Assert.Equal({"Numbers only"}, Ui.Shown(Sub() Ui.Key(Forms.frm_memb, "res_pin_KeyUp", Forms.frm_memb.res_pin, New KeyEventArgs(Keys.A))))
        Assert.Equal("", Forms.frm_memb.res_pin.Text)
        Assert.Equal(0L, Scalar("select count(*) from memb_profile where emp_code=502"))
        Apply("New member", "Babu P", 503)
        ' A second applicant with employee code 503 is refused, so an employee code can belong to
        ' one member only; the two messages come in this order.
        Assert.Equal({"Already Exist.", "Save failed."}, Apply("New member", "Babu Q", 503))
        ' the refusal leaves no transaction open: a later refused save takes back only its own work
        Apply("New member", "Babu R", 511)
        ' Saving the same group name twice makes the second save refuse. If the earlier member
        ' refusal had left its transaction open, this refusal would also undo member 511, and the
        ' count below would be 0.
        Ui.OpenMenu("Stock groups")
        For i = 1 To 2
            Forms.frm_stock_group.txt_group.Text = "Uniforms"
            Ui.Shown(Sub() Forms.frm_stock_group.btn_save.PerformClick())
        Next
        Assert.Equal(1L, Scalar("select count(*) from memb_profile where emp_code=511"))
    End Sub

    ''' <summary>
    ''' With a member number given, the save shows no receipt preview and keeps the number as typed.
    ''' It approves at once: approv_id points to a t_master row of type 1000, and memb_share already
    ''' holds the 200 for four shares.
    ''' </summary>
    <Fact>
    Public Sub AMemberFromBeforeTheSystemIsApprovedWithOpeningShares()
        Assert.Equal({"Saved."}, Apply("Member before the system", "Chandran M", 504, "17"))
        Dim m As DataTable = oDb.selectdata("select memb_id, memb_no, approv_id from memb_profile where emp_code=504")
        Assert.Equal(17, m(0)("memb_no"))
        Assert.True(m(0)("approv_id") > 0)
        Assert.Equal(1000, Scalar("select t_type from t_master where t_id=" & m(0)("approv_id")))
        Assert.Equal(200D, CDec(Scalar("select share_value from memb_share where memb_id='" & m(0)("memb_id") & "'")))
    End Sub

    ''' <summary>
    ''' Approval refuses a blank resolution first and an empty selection second. Once approved, the
    ''' member gets a number from 1 to 9998 and the resolution is stored with the shares. The
    ''' approval transaction is of type 17, and no share application with approve_id 0 is left for
    ''' her.
    ''' </summary>
    <Fact>
    Public Sub ApprovingTickedApplicantsGivesMemberNumbersAndShares()
        Apply("New member", "Deepa R", 505)
        Dim id As String = Scalar("select memb_id from memb_profile where emp_code=505")
        Ui.OpenMenu("Membership approval")
        Dim f = Forms.frm_memb_approval
        Assert.Equal({"Please enter the resolution Number"}, Ui.Shown(Sub() f.btn_save.PerformClick()))
        f.txt_res_no.Text = "R-12"
        Assert.Equal({"Didn't select anything"}, Ui.Shown(Sub() f.btn_save.PerformClick()))
        Assert.Equal({"Success."}, Approve(id, "R-12"))
        Dim m As DataTable = oDb.selectdata("select memb_no, approv_id from memb_profile where memb_id='" & id & "'")
        Assert.True(m(0)("memb_no") > 0 AndAlso m(0)("memb_no") < 9999)
        Assert.Equal("R-12", Scalar("select approval_resl from memb_share where memb_id='" & id & "'"))
        Assert.Equal(17, Scalar("select t_type from t_master where t_id=" & m(0)("approv_id")))
        Assert.Equal(0L, Scalar("select count(*) from shares_applied where approve_id=0 and member_id='" & id & "'"))
        ' an edit keeps her approval with her number: she stays active and is not offered again
        Assert.Equal({"Saved.", "preview"}, Edit("New member", 505))
        Assert.Equal(1L, Scalar("select count(*) from vw_active_members where memb_no=" & m(0)("memb_no") & " and memb_id='" & id & "'"))
        Ui.OpenMenu("Membership approval")
        Assert.DoesNotContain(Forms.frm_memb_approval.grid_view.Rows.Cast(Of DataGridViewRow), Function(r) r.Cells("ent_id").Value = id)
    End Sub
    <Fact>
    Public Sub AMemberBuysMoreSharesForCash()
        ' Member 41 starts with the four opening shares worth 200, so 50 each. The search refuses
        ' text that is not a number, and for a found member it fills the name and holding without
        ' a message.
        Apply("Member before the system", "Eapen J", 506, "41")
        Ui.OpenMenu("Additional shares")
        Dim f = Forms.ShareAdd
        f.txt_m_no.Text = "x"
        Assert.Equal({"Enter valid member number"}, Ui.Shown(Sub() f.btn_search.PerformClick()))
        f.txt_m_no.Text = "41"
        Assert.Empty(Ui.Shown(Sub() f.btn_search.PerformClick()))
        Assert.Equal("Eapen J", f.txt_name.Text)
        Assert.Equal("4", f.txt_share_held.Text)
        f.txt_new_share.Text = "0"
        Assert.Equal({"Enter valid number in share applied column"}, Ui.Shown(Sub() f.Button1.PerformClick()))
        ' 2.5 shares end as two more, so the totals checked below become 4 + 2 = 6 shares and 6 ×
        ' 50 = 300.
        f.txt_new_share.Text = "2.5"
        f.rad_cash.Checked = True
        Assert.Empty(Ui.Shown(Sub() f.Button1.PerformClick()))
        Dim id = f.txt_memb_id.Text
        Dim s As DataTable = oDb.selectdata("select sum(no_of_shares) as n, sum(share_value) as v from memb_share where memb_id='" & id & "'")
        Assert.Equal(6L, s(0)("n"))
        Assert.Equal(300D, CDec(s(0)("v")))
    End Sub

    <Fact>
    Public Sub AMemberIsCancelledAndTheCancellationApproved()
        Apply("Member before the system", "Jayan T", 507, "57")
        ' an edit replaces the opening entry; only the live entry's shares count
        Assert.Equal({"Saved."}, Edit("Member before the system", 507))
        Ui.OpenMenu("Cancellation request")
        Dim f = Forms.frm_memb_cancel
        ' With no member number the save stops at this message, which ends in a line break.
        Assert.Equal({"Please enter the employee code" & vbCrLf}, Ui.Shown(Sub() f.btn_save.PerformClick()))
        f.txt_memb_no.Text = "57"
        Ui.Key(f, "txt_memb_no_Leave", f.txt_memb_no, EventArgs.Empty)
        Assert.Equal("Jayan T", f.txt_empname.Text)
        ' After the edit only one entry is counted, so the value is 200 for four shares, not 400
        ' for the opening entry and its replacement together.
        Assert.Equal(200D, CDec(f.txt_share_value.Text))
        Assert.Equal({"Success."}, Ui.Shown(Sub() f.btn_save.PerformClick()))
        Dim id As String = Scalar("select memb_id from memb_profile where emp_code=507")
        ' A saved request waits with approv_resl '0' until the approval screen writes its
        ' resolution number there.
        Assert.Equal("0", Scalar("select approv_resl from memb_cancell where memb_id='" & id & "'"))
        Ui.OpenMenu("Cancellation approval")
        Dim a = Forms.frm_membCancel_approv
        a.txt_res_no.Text = "C-5"
        a.grid_view.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells("ent_id").Value = id).Cells("chk_bx").Value = True
        ' The approval asks a yes/no question first; Ui.Answer supplies the reply and is set back
        ' to OK so later message boxes are answered as before.
        Ui.Answer = "Yes"
        Assert.Equal("Cancellation approved.", Ui.Shown(Sub() a.btn_save.PerformClick()).Last())
        Ui.Answer = "OK"
        Assert.Equal("C-5", Scalar("select approv_resl from memb_cancell where memb_id='" & id & "'"))
        ' the share capital goes to the refund payable
        Assert.Equal(200D, CDec(Scalar("select sum(amount) from vw_trans where dr_code=40001002 and dr_sub_code='" & id & "' and cr_code=43001002")))
        ' Closing the approval screen leaves it hidden.
        a.btn_close.PerformClick()
        Assert.False(a.Visible)
    End Sub

    <Fact>
    Public Sub EmployeesAreSavedWithTheirDesignationAndResolution()
        ' an employee is a member first
        Apply("Member before the system", "Kavya L", 9001, "91")
        Ui.OpenMenu("Employees")
        Dim f = Forms.frm_employee
        ' a code that matches nobody keeps no earlier member's id
        For Each code In {"91", "99"}
            f.txt_memb_code.Text = code
            Ui.Key(f, "txt_memb_code_Leave", f.txt_memb_code, EventArgs.Empty)
        Next
        Assert.Equal("", f.txt_ent_id.Text)
        f.txt_memb_code.Text = "91"
        Ui.Key(f, "txt_memb_code_Leave", f.txt_memb_code, EventArgs.Empty)
        f.txt_emp_code.Text = "9001"
        f.txt_emp_name.Text = "Kavya L"
        ' The save names a missing designation before anything else. Office and resolution are set
        ' before the second try, and the saved employee appears in datagrid_emp at once.
        Assert.Equal({"Please select the designation." & vbNewLine}, Ui.Shown(Sub() f.btn_save.PerformClick()))
        f.cmb_desig.SelectedValue = "3"
        f.cmb_office.SelectedValue = "1"
        f.txt_resl_no.Text = "E-9"
        Assert.Equal({"Success"}, Ui.Shown(Sub() f.btn_save.PerformClick()))
        Assert.Equal("E-9", Scalar("select resl_no from employees where emp_code=9001"))
        Assert.Contains(f.datagrid_emp.Rows.Cast(Of DataGridViewRow), Function(r) r.Cells("emp_name").Value = "Kavya L")
    End Sub

    <Fact>
    Public Sub AMemberIsMappedToAnOfficeAndLeavesTheList()
        Apply("Member before the system", "Suma G", 508, "58")
        Edit("Member before the system", 508)
        Dim id As String = Scalar("select memb_id from memb_profile where emp_code=508")
        ' The member's own office text is made different from office 1's name so the grid check
        ' below can tell which source the list shows.
        oDb.execqry("update memb_profile set office_name='Treasury' where memb_id=@p0", id)
        Ui.OpenMenu("Office mapping")
        Dim f = Forms.office_mapping
        ' Without an office the save refuses. Once mapped, the member's live member_office row
        ' points to office 1 and the member leaves the choice list, so FindStringExact returns -1.
        Assert.Equal({"Please select office"}, Ui.Shown(Sub() f.Button1.PerformClick()))
        f.cmb_office.SelectedValue = "1"
        f.cmb_memb.SelectedValue = id
        Assert.Equal({"Success"}, Ui.Shown(Sub() f.Button1.PerformClick()))
        Assert.Equal(1, Scalar("select office_id from member_office mo inner join dm on dm.dm_id=mo.dm_id where dm_status=11 and ent_id='" & id & "'"))
        ' the list shows the office mapped to, not the member's own office text
        Dim row = f.grid_office.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells("ent_id").Value = id)
        Assert.Equal(Scalar("select office_name from offices where office_id=1"), row.Cells("office_name").Value)
        Assert.Equal(-1, f.cmb_memb.FindStringExact("Suma G"))
    End Sub

    <Fact>
    Public Sub AnApplicationIsLoadedByEmployeeCodeEditedAndDeleted()
        ' an application paid by bank, with every detail
        Dim bank = BankTests.NewBank("Federal Bank Aluva")
        Ui.OpenMenu("New member")
        Dim f = Forms.frm_memb
        f.txt_memb_name.Text = "Tomy A"
        f.emp_code.Text = "509"
        f.txt_apply_share.Text = "4"
        f.txt_appl_fee.Text = "10"
        ' Every optional part is filled, including nominee, property and a share in another
        ' society, so the checks after the edit can show each one carried over.
        f.cmb_state.SelectedValue = "Tamil Nadu"
        f.cmb_dist.SelectedValue = "16"
        f.txt_nom_name.Text = "Mary A"
        f.txt_prop_name.Text = "Plot 7"
        f.rad_othrsociety.Checked = True
        f.txt_othrsociety.Text = "Aluva SCB"
        f.txt_othrsociety_share.Text = "3"
        f.rd_bank.Checked = True
        f.cmb_bank.SelectedValue = bank
        f.txt_chqueno.Text = "77077"
        Assert.Equal({"Saved.", "preview"}, Ui.Shown(Sub() f.btn_save_memb.PerformClick()))
        Dim id As String = Scalar("select memb_id from memb_profile where emp_code=509")
        ' loaded by Enter and edited, it keeps every field and stays a bank receipt
        f.emp_code.Text = "509"
        Ui.Key(f, "emp_code_KeyUp", f.emp_code, New KeyEventArgs(Keys.Enter))
        Assert.Equal("Tomy A", f.txt_memb_name.Text)
        f.txt_fathr.Text = "Antony"
        Assert.Equal({"Saved.", "preview"}, Ui.Shown(Sub() f.btn_edit.PerformClick()))
        Assert.Equal(1L, Scalar("select count(*) from vw_members where memb_id='" & id & "'"))
        ' The template reads the member's record whose dm row has status 11; {0} takes the column
        ' list, so one query checks several fields and later the count after deletion.
        Dim live = "select {0} from memb_profile mp inner join dm on dm.dm_id=mp.dm_id where dm_status=11 and emp_code=509"
        Assert.Equal("Antony", Scalar(String.Format(live, "memb_father")))
        Assert.Equal(id, Scalar(String.Format(live, "memb_id")))
        Assert.Equal(16, Scalar(String.Format(live, "res_distid")))
        ' Nominee, property and other-society rows are found by the live record's dm_id, so each
        ' must follow the member into the edited record.
        Dim dm = Scalar(String.Format(live, "mp.dm_id"))
        Assert.Equal("Mary A", Scalar("select nom_name from memb_nominee where dm_id=" & dm))
        Assert.Equal("Plot 7", Scalar("select property_name from memb_property where dm_id=" & dm))
        Assert.Equal("Aluva SCB", Scalar("select name_of_society from other_society_share where dm_id=" & dm))
        ' one live receipt for the member, by bank
        Dim tid = Scalar("select s.t_id from shares_applied s inner join t_master t on t.t_id=s.t_id where t_status=11 and member_id='" & id & "'")
        Assert.Equal("77077", Scalar("select pay_ref from receipts where t_id=" & tid))
        Assert.Equal(bank, Scalar("select sub_code from t_details where debit=1 and t_id=" & tid))
        ' loaded again and cleared, a new cash application leaves that receipt alone
        Ui.Key(f, "emp_code_KeyUp", f.emp_code, New KeyEventArgs(Keys.Enter))
        ' Clearing after a load must forget the loaded member, so the save for 519 makes a new
        ' application and receipt. The receipt of 509 is left alone and stays at status 11.
        f.btn_clear.PerformClick()
        f.txt_memb_name.Text = "Jose K"
        f.emp_code.Text = "519"
        f.txt_apply_share.Text = "2"
        f.txt_appl_fee.Text = "10"
        Assert.Equal({"Saved.", "preview"}, Ui.Shown(Sub() f.btn_save_memb.PerformClick()))
        Assert.Equal(11, Scalar("select t_status from t_master where t_id=" & tid))
        ' deleted after a question, it takes its receipt with it
        f.emp_code.Text = "509"
        Ui.Key(f, "emp_code_KeyUp", f.emp_code, New KeyEventArgs(Keys.Enter))
        ' The delete asks first; with Yes it leaves no live record for 509 and moves the receipt's
        ' transaction from status 11 to 91.
        Ui.Answer = "Yes"
        Assert.Equal({"Are you sure you want to delete this item?", "Deleted."}, Ui.Shown(Sub() f.btn_delete.PerformClick()))
        Ui.Answer = "OK"
        Assert.Equal(0L, Scalar(String.Format(live, "count(*)")))
        Assert.Equal(91, Scalar("select t_status from t_master where t_id=" & tid))
        ' a member from before the system, loaded on this screen, is edited too
        Apply("Member before the system", "Ravi P", 531, "531")
        Ui.OpenMenu("New member")
        f = Forms.frm_memb
        f.emp_code.Text = "531"
        Ui.Key(f, "emp_code_KeyUp", f.emp_code, New KeyEventArgs(Keys.Enter))
        f.txt_office.Text = "Collectorate"
        Assert.Equal("Saved.", Ui.Shown(Sub() f.btn_edit.PerformClick()).First())
        ' live.Replace swaps the employee code in the template so the same query reads member
        ' 531's live office.
        Assert.Equal("Collectorate", Scalar(String.Format(live.Replace("509", "531"), "office_name")))
    End Sub

    <Fact>
    Public Sub APendingCancellationAndAnOfficeMappingAreRemovedFromTheirLists()
        Apply("Member before the system", "Usha D", 510, "60")
        Dim id As String = Scalar("select memb_id from memb_profile where emp_code=510")
        Ui.OpenMenu("Cancellation request")
        Dim f = Forms.frm_memb_cancel
        f.txt_memb_no.Text = "60"
        Ui.Key(f, "txt_memb_no_Leave", f.txt_memb_no, EventArgs.Empty)
        Ui.Shown(Sub() f.btn_save.PerformClick())
        Dim row = f.grid_view.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells("ent_id").Value = id)
        ' The current cell is moved to the delete button, as a real click would do, before the
        ' CellClick handler is raised with that cell's column and row.
        f.grid_view.CurrentCell = row.Cells("btn_delete")
        Ui.Answer = "Yes"
        ' The handler asks for confirmation and its last message is Deleted.; afterwards the
        ' request has no dm row at status 11.
        Assert.Equal("Deleted.", Ui.Shown(Sub() Ui.Key(f, "grid_view_CellClick", f.grid_view, New DataGridViewCellEventArgs(row.Cells("btn_delete").ColumnIndex, row.Index))).Last())
        Assert.Equal(0L, Scalar("select count(*) from memb_cancell mc inner join dm on dm.dm_id=mc.dm_id where dm_status=11 and memb_id='" & id & "'"))
        Ui.OpenMenu("Office mapping")
        Dim o = Forms.office_mapping
        o.cmb_office.SelectedValue = "1"
        o.cmb_memb.SelectedValue = id
        Ui.Shown(Sub() o.Button1.PerformClick())
        Dim orow = o.grid_office.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells("ent_id").Value = id)
        o.grid_office.CurrentCell = orow.Cells("del")
        ' Ui.Answer is still Yes from the cancellation delete, so this confirmation is accepted
        ' too; this screen's message has no full stop.
        Assert.Equal("Deleted", Ui.Shown(Sub() Ui.Key(o, "grid_office_CellClick", o.grid_office, New DataGridViewCellEventArgs(orow.Cells("del").ColumnIndex, orow.Index))).Last())
        Ui.Answer = "OK"
        Assert.Equal(0L, Scalar("select count(*) from member_office mo inner join dm on dm.dm_id=mo.dm_id where dm_status=11 and ent_id='" & id & "'"))
    End Sub

    <Fact>
    Public Sub DistrictsFollowTheStateAndTheAddressCopies()
        Ui.OpenMenu("New member")
        Dim f = Forms.frm_memb
        f.cmb_state.SelectedValue = "Tamil Nadu"
        ' Choosing a state refills the district list from it. Ticking the same-address box copies
        ' the residence address and state to the permanent fields.
        Assert.Equal(6, f.cmb_dist.Items.Count)
        f.txt_res_add1.Text = "Street 9"
        f.check_same_add.Checked = True
        Assert.Equal("Street 9", f.txt_per_add1.Text)
        Assert.Equal("Tamil Nadu", f.cmb_state2.SelectedValue)
    End Sub
End Class
