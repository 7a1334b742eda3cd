''' <summary>GD (group deposit) schemes, through their screens.</summary>
Public Class GdTests
    ''' <summary>Makes a GD scheme on its screen.</summary>
    Friend Shared Sub NewScheme(name As String)
        ' Every scheme made here gets the same fixed figures and differs only in its name. The
        ' code box takes the first four characters of the name, so "Vishu 2027" gives "Vish", and
        ' two names that share their first four characters get the same code.
        Ui.OpenMenu("GD schemes")
        Dim f = Forms.frm_gd_setup
        f.txt_chit_name.Text = name
        f.txt_chitcode.Text = Left(name, 4)
        ' The figures agree with one another: a monthly 5000 over a period of 20 comes to the
        ' 100000 total, with 20 members.
        f.txt_tot_amnt.Text = "100000"
        f.txt_mnth_amnt.Text = "5000"
        f.txt_no_of_members.Text = "20"
        f.txt_period.Text = "20"
        f.txt_admin_charge.Text = "2"
        f.txt_lot_deductn.Text = "5"
        ' The save must produce exactly one message, "Success." with its full stop, and nothing
        ' else.
        Assert.Equal({"Success."}, Ui.Shown(Sub() f.btn_save.PerformClick()))
    End Sub

    ''' <summary>Admits a new pre-system member to the scheme; returns the member's id.</summary>
    Friend Shared Function Admit(scheme As String, name As String, empCode As Integer) As String
        ' The member is made through the member screen first, with the employee code passed again
        ' as text for the last argument. The id is then read back from memb_profile by employee
        ' code, so every caller here uses an employee code of its own (1301, 1302, 1311 and so
        ' on).
        MemberTests.Apply("Member before the system", name, empCode, CStr(empCode))
        Dim id As String = Scalar("select memb_id from memb_profile where emp_code=" & empCode)
        Ui.OpenMenu("GD admission")
        Dim a = Forms.frm_gd_admission
        ' FindStringExact returns -1 when the scheme is not in the list, and SelectedIndex -1
        ' leaves the combo with nothing chosen.
        a.cmb_chit.SelectedIndex = a.cmb_chit.FindStringExact(scheme)
        a.txt_entid.Text = id
        Assert.Equal({"Success"}, Ui.Shown(Sub() a.btn_save.PerformClick()))
        ' The returned id is the memb_id from memb_profile. Callers match it against ent_id in
        ' chit_draw_members and lot_draw_deatils, and against memb_id in chit_members.
        Return id
    End Function

    <Fact>
    Public Sub TickedMembersJoinTheDrawOnce()
        NewScheme("Vishu 2027")
        Dim p = Admit("Vishu 2027", "Prakash K", 1301)
        Dim r2 = Admit("Vishu 2027", "Rani K", 1302)
        Ui.OpenMenu("Draw members")
        Dim f = Forms.frm_chit_draw
        f.cmb_chit.SelectedIndex = f.cmb_chit.FindStringExact("Vishu 2027")
        ' Only the two members just admitted may be offered for the draw of a fresh scheme.
        Assert.Equal(2, f.grid_view.Rows.Count)
        ' Both rows are ticked so that one save puts both members into the draw.
        For Each row As DataGridViewRow In f.grid_view.Rows
            row.Cells("chk_bx").Value = True
        Next
        Assert.Equal({"Success."}, Ui.Shown(Sub() f.btn_save.PerformClick()))
        ' the list now leaves out the members who joined the draw, so nobody can be saved twice
        f.cmb_chit.SelectedIndex = 0
        ' The combo is moved to index 0 first because setting SelectedIndex to the value it
        ' already holds raises no SelectedIndexChanged, and the list would not be refilled.
        f.cmb_chit.SelectedIndex = f.cmb_chit.FindStringExact("Vishu 2027")
        Assert.Equal(0, f.grid_view.Rows.Count)
        ' Saving the now empty list must still report "Success.", and the two counts below show
        ' that no second row was written for either member.
        Assert.Equal({"Success."}, Ui.Shown(Sub() f.btn_save.PerformClick()))
        Assert.Equal(1L, Scalar("select count(*) from chit_draw_members where ent_id='" & p & "'"))
        Assert.Equal(1L, Scalar("select count(*) from chit_draw_members where ent_id='" & r2 & "'"))
        ' a draw member removed from the list can be ticked again
        f.cmb_chit2.SelectedIndex = f.cmb_chit2.FindStringExact("Vishu 2027")
        ' cmb_chit2 and grid_view2 list the members already in the draw. The first row whose
        ' delete cell shows X is the one removed.
        Dim drawn = f.grid_view2.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("btn_delete").Value = "X")
        f.grid_view2.CurrentCell = drawn.Cells("btn_delete")
        Ui.Answer = "Yes"
        ' The last message, after the Yes, must read "Deleted..." with three dots, not the
        ' "Deleted." of the scheme screen.
        Assert.Equal("Deleted...", Ui.Shown(Sub() Ui.Key(f, "grid_view2_CellClick", f.grid_view2, New DataGridViewCellEventArgs(drawn.Cells("btn_delete").ColumnIndex, drawn.Index))).Last())
        Ui.Answer = "OK"
        ' With no reselection, the main list at once shows the removed member again, so that
        ' member could be ticked and saved anew.
        Assert.Equal(1, f.grid_view.Rows.Count)
    End Sub
    <Fact>
    Public Sub ASchemeIsMadeEditedWithoutNewAccountsAndAMemberAdmitted()
        NewScheme("Onam 2026")
        Dim f = Forms.frm_gd_setup
        ' The coa count is taken before the edit so the edit can be shown to add no accounts.
        Dim accounts = Scalar("select count(*) from coa")
        ' the scheme's Select in the list fills the form for an edit
        Dim row = f.grid_view.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells("chit_name").Value = "Onam 2026")
        f.grid_view.CurrentCell = row.Cells("btn_slct")
        Ui.Key(f, "grid_view_CellClick", f.grid_view, New DataGridViewCellEventArgs(row.Cells("btn_slct").ColumnIndex, row.Index))
        ' 600 and 1000 replace the charges of 2 and 5 given at creation. Only the admin charge is
        ' read back.
        f.txt_admin_charge.Text = "600"
        f.txt_lot_deductn.Text = "1000"
        Assert.Equal({"Success."}, Ui.Shown(Sub() f.btn_edit.PerformClick()))
        Assert.Equal(accounts, Scalar("select count(*) from coa"))
        ' Only setup rows whose dm row has status 11 are read. CDec turns the stored value into
        ' Decimal so it compares with 600D.
        Assert.Equal(600D, CDec(Scalar("select admin_charge from chitt_setup cs inner join dm on dm.dm_id=cs.dm_id where dm_status=11 and chit_name='Onam 2026'")))
        ' The admission is done step by step here instead of through Admit. It is checked through
        ' chit_members, where exactly one row for the member must exist.
        MemberTests.Apply("Member before the system", "Nisha R", 1201, "121")
        Dim id As String = Scalar("select memb_id from memb_profile where emp_code=1201")
        Ui.OpenMenu("GD admission")
        Dim a = Forms.frm_gd_admission
        a.cmb_chit.SelectedIndex = a.cmb_chit.FindStringExact("Onam 2026")
        a.txt_entid.Text = id
        Assert.Equal({"Success"}, Ui.Shown(Sub() a.btn_save.PerformClick()))
        Assert.Equal(1L, Scalar("select count(*) from chit_members where memb_id='" & id & "'"))
        ' a scheme is deleted from the list
        NewScheme("Xmas 2026")
        Ui.OpenMenu("GD schemes")
        f = Forms.frm_gd_setup
        row = f.grid_view.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells("chit_name").Value = "Xmas 2026")
        f.grid_view.CurrentCell = row.Cells("btn_slct")
        Ui.Key(f, "grid_view_CellClick", f.grid_view, New DataGridViewCellEventArgs(row.Cells("btn_slct").ColumnIndex, row.Index))
        Ui.Answer = "Yes"
        ' The delete is confirmed with Yes, and its last message must be "Deleted." with one dot.
        Assert.Equal("Deleted.", Ui.Shown(Sub() f.btn_delete.PerformClick()).Last())
        Ui.Answer = "OK"
        ' The check counts only rows joined to a dm row of status 11, so the deleted scheme must
        ' drop out of that set.
        Assert.Equal(0L, Scalar("select count(*) from chitt_setup cs inner join dm on dm.dm_id=cs.dm_id where dm_status=11 and chit_name='Xmas 2026'"))
    End Sub
    <Fact>
    Public Sub ADrawWinnerIsRecordedApprovedAndPaid()
        NewScheme("Pooja 2027")
        Dim w = Admit("Pooja 2027", "Sobha R", 1311)
        Admit("Pooja 2027", "Vinod R", 1312)
        Ui.OpenMenu("Draw members")
        Dim d = Forms.frm_chit_draw
        d.cmb_chit.SelectedIndex = d.cmb_chit.FindStringExact("Pooja 2027")
        For Each row As DataGridViewRow In d.grid_view.Rows
            row.Cells("chk_bx").Value = True
        Next
        ' Both members join the draw as in the first test. The messages of this save are not
        ' checked.
        Ui.Shown(Sub() d.btn_save.PerformClick())
        ' the winner is picked from the draw members, with the scheme's deductions
        Ui.OpenMenu("Lot winner")
        Dim l = Forms.frm_lot_winner
        l.cmb_chit.SelectedIndex = l.cmb_chit.FindStringExact("Pooja 2027")
        ' The winner combo holds three items for the two draw members. After the save it holds two
        ' (checked below), so a saved winner leaves the list.
        Assert.Equal(3, l.cmb_winner.Items.Count)
        ' Items are matched by their start: the member's chit_member_no followed by " - ".
        ' FindString compares from the start of each item's text.
        l.cmb_winner.SelectedIndex = l.cmb_winner.FindString(Scalar("select chit_member_no from chit_draw_members where ent_id='" & w & "'") & " - ")
        Assert.Equal(w, l.txt_ent_id.Text)
        ' Choosing the winner fills both the entry id box and the chit member id box. The latter
        ' must equal the member's chit_memb_id in chit_members.
        Assert.Equal(Scalar("select chit_memb_id from chit_members where memb_id='" & w & "'").ToString(), l.txt_chit_memb_id.Text)
        l.cmb_month.SelectedValue = "12"
        l.cmb_year.SelectedIndex = 1
        ' Only the first message is checked, and it must be "Success".
        Assert.Equal("Success", Ui.Shown(Sub() l.btn_save.PerformClick()).First())
        Assert.Equal(2, l.cmb_winner.Items.Count)
        ' lot holds the winner's prize money and chit member id. The prize later serves as the
        ' payment amount and as the expected fall in the cash balance.
        Dim lot As DataTable = oDb.selectdata("select prize_mny, chit_memb_id from lot_draw_deatils where ent_id=@p0", w)
        ' A chit_memb_id above zero shows that the winner row is tied to a chit_members row.
        Assert.True(lot(0)("chit_memb_id") > 0)
        ' the scheme renamed is offered for approval once, under its new name
        Ui.OpenMenu("GD schemes")
        Dim s = Forms.frm_gd_setup
        Dim scheme = s.grid_view.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells("chit_name").Value = "Pooja 2027")
        s.grid_view.CurrentCell = scheme.Cells("btn_slct")
        Ui.Key(s, "grid_view_CellClick", s.grid_view, New DataGridViewCellEventArgs(scheme.Cells("btn_slct").ColumnIndex, scheme.Index))
        ' The scheme is renamed through an edit of its setup row, so that approval can be shown to
        ' offer it only under the new name.
        s.txt_chit_name.Text = "Pooja 2027 B"
        Assert.Equal({"Success."}, Ui.Shown(Sub() s.btn_edit.PerformClick()))
        Ui.OpenMenu("GD approval")
        Dim a = Forms.frm_gd_approv
        ' The combo's texts are filtered to those starting with "Pooja". Exactly one must remain,
        ' so the old name is gone and the new one is not listed twice.
        Assert.Equal({"Pooja 2027 B"}, a.cmb_chit.Items.Cast(Of Object).Select(Function(i) a.cmb_chit.GetItemText(i)).Where(Function(n) n.StartsWith("Pooja")))
        a.cmb_chit.SelectedIndex = a.cmb_chit.FindStringExact("Pooja 2027 B")
        ' Choosing the renamed scheme puts the winner's entry id in the winner combo's text.
        Assert.Equal(w, a.cmb_winner.Text)
        Ui.Answer = "Yes"
        Assert.Equal("Success.", Ui.Shown(Sub() a.btn_save.PerformClick()).Last())
        ' An approv_id above zero links the winner row to its approval. The same value is used
        ' next as the t_id of the voucher lines.
        Assert.True(Scalar("select approv_id from lot_draw_deatils where ent_id='" & w & "'") > 0)
        ' its voucher posts to the scheme's own income and dividend accounts
        Dim posted = oDb.selectdata("select c.acc_name from t_details d left join coa c on c.acc_code=d.a_code where d.t_id=@p0", Scalar("select approv_id from lot_draw_deatils where ent_id='" & w & "'"))
        Dim names = posted.Rows.Cast(Of DataRow).Select(Function(r) r(0)).ToList()
        Assert.DoesNotContain(DBNull.Value, names)
        ' The account names still carry the first name, "Pooja 2027", after the rename, so the
        ' scheme's accounts are not renamed with it.
        Assert.Contains("Income from GD Pooja 2027", names)
        Assert.Contains("Dividend on GD Pooja 2027", names)
        ' payment in cash, twice in a row would need the cash account again
        Ui.OpenMenu("GD payment")
        Dim p = Forms.frm_gd_payment
        p.cmb_chit.SelectedIndex = p.cmb_chit.FindStringExact("Pooja 2027 B")
        p.cmb_winner.SelectedValue = w
        ' paid on the opening day, the cash balance of that day counts it
        Dim cash = Function()
                       ' The date is reset on each read so both reads cover the same day as the
                       ' payment.
                       p.txt_dt.Value = #4/1/2025#
                       ' Switching to bank and back to cash turns rd_cash's Checked from False to
                       ' True, which raises CheckedChanged. Setting it while it is already checked
                       ' would raise nothing, and lbl_bal would not be refilled.
                       p.rd_bank.Checked = True
                       p.rd_cash.Checked = True
                       ' Val takes the leading number of the label's text as a Double.
                       Return Val(p.lbl_bal.Text)
                   End Function
        Dim before = cash()
        p.txt_amnt.Text = lot(0)("prize_mny").ToString()
        Assert.Equal("Success", Ui.Shown(Sub() p.btn_save.PerformClick()).Last())
        Ui.Answer = "OK"
        ' The second read must equal the first minus the prize. For example, 50000 before and a
        ' prize of 45000 must leave 5000.
        Assert.Equal(before - CDbl(lot(0)("prize_mny")), cash())
        ' The type 25 lines with the member as debit sub code and 10001001 as credit must add up
        ' to the prize. txt_pay_acc then shows that same code.
        Assert.Equal(CDec(lot(0)("prize_mny")), CDec(Scalar("select sum(amount) from vw_trans where t_type=25 and dr_sub_code='" & w & "' and cr_code=10001001")))
        Assert.Equal("10001001", p.txt_pay_acc.Text)
        ' then undone in turn: the payment reversed, the approval cancelled, the winner deleted
        Ui.Answer = "Yes"
        p.cmb_chit2.SelectedIndex = p.cmb_chit2.FindStringExact("Pooja 2027 B")
        p.grid_view.CurrentCell = p.grid_view.Rows(0).Cells("btn_delete")
        ' Deleting the first payment row removes every type 25 line for the member and sets
        ' encashed_id in chit_members back to 0.
        Assert.Equal("Deleted.", Ui.Shown(Sub() Ui.Key(p, "grid_view_CellContentClick", p.grid_view, New DataGridViewCellEventArgs(p.grid_view.CurrentCell.ColumnIndex, 0))).Last())
        Assert.Equal(0L, Scalar("select count(*) from vw_trans where t_type=25 and dr_sub_code='" & w & "'"))
        Assert.Equal(0, Scalar("select encashed_id from chit_members where memb_id='" & w & "'"))
        p.btn_close.PerformClick()
        ' The close button must hide the form.
        Assert.False(p.Visible)
        Ui.OpenMenu("GD approval")
        a = Forms.frm_gd_approv
        a.cmb_chit2.SelectedIndex = a.cmb_chit2.FindStringExact("Pooja 2027 B")
        a.grid_view.CurrentCell = a.grid_view.Rows(0).Cells("btn_delete")
        ' The approval is deleted next. The live winner row's approv_id goes back to 0, so the
        ' winner itself can be deleted after it.
        Assert.Equal("Deleted.", Ui.Shown(Sub() Ui.Key(a, "grid_view_CellContentClick", a.grid_view, New DataGridViewCellEventArgs(a.grid_view.CurrentCell.ColumnIndex, 0))).Last())
        Assert.Equal(0, Scalar("select approv_id from lot_draw_deatils ld inner join dm on dm.dm_id=ld.dm_id where dm_status=11 and ent_id='" & w & "'"))
        Ui.OpenMenu("Lot winner")
        l = Forms.frm_lot_winner
        l.cmb_chit2.SelectedIndex = l.cmb_chit2.FindStringExact("Pooja 2027 B")
        l.grid_view.CurrentCell = l.grid_view.Rows(0).Cells("btn_delete")
        ' The steps are undone in the reverse of the order they were made: payment, then approval,
        ' then winner.
        Assert.Equal("Deleted...", Ui.Shown(Sub() Ui.Key(l, "grid_view_CellClick", l.grid_view, New DataGridViewCellEventArgs(l.grid_view.CurrentCell.ColumnIndex, 0))).Last())
        Ui.Answer = "OK"
        Assert.Equal(0L, Scalar("select count(*) from lot_draw_deatils ld inner join dm on dm.dm_id=ld.dm_id where dm_status=11 and ent_id='" & w & "'"))
    End Sub
    <Fact>
    Public Sub TheOldSchemesOpeningBalancesAreEntered()
        ' the screen keeps the opening balances of scheme 3, so there are three schemes
        For Each k In {1, 2, 3}
            ' The count is run again on each pass, so schemes are made only until a row with
            ' chit_id 3 exists. At most three are made, and none if such a row is already there.
            If CLng(Scalar("select count(*) from chitt_setup where chit_id=3")) = 0 Then NewScheme("GDO" & k & " 2025")
        Next
        ' The name is read for chit_id 3, so the member joins whichever scheme holds that id.
        Dim scheme As String = Scalar("select chit_name from chitt_setup cs inner join dm on dm.dm_id=cs.dm_id where dm_status=11 and chit_id=3")
        Dim id = Admit(scheme, "Gracy M", 1321)
        Ui.OpenMenu("GD opening")
        Dim f = Forms.frm_Op_gd
        ' Single requires the new member to appear exactly once in the opening list.
        Dim row = f.grid_view.Rows.Cast(Of DataGridViewRow).Single(Function(x) x.Cells("ent_id").Value = id)
        f.txt_due.Text = "5000"
        ' Every row's received cell is blanked first so that only this member's 20000 goes into
        ' the save.
        For Each r As DataGridViewRow In f.grid_view.Rows
            r.Cells("amnt_receiv").Value = ""
        Next
        row.Cells("amnt_receiv").Value = "20000"
        row.Cells("amnt_paid").Value = "0"
        Ui.Answer = "Yes"
        ' This screen's success message is lower case.
        Assert.Equal("success", Ui.Shown(Sub() f.btn_save.PerformClick()).Last())
        Ui.Answer = "OK"
        ' The 20000 received must post as type 1000, crediting 31000006 with the member as sub
        ' code. The 5000 typed as the due must land in member_dues for that account.
        Assert.Equal(20000D, CDec(Scalar("select sum(amount) from vw_trans where t_type=1000 and cr_code=31000006 and cr_sub_code='" & id & "'")))
        Assert.Equal(5000D, CDec(Scalar("select amount from member_dues where acc_code=31000006 and ent_id='" & id & "'")))
    End Sub
End Class
