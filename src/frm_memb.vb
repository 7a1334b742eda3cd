' A Windows Forms screen that enters and maintains a member's application. On load it fills the
' state, district and bank lists. Save collects every field into one class_entity and calls
' SaveMember, and in receipt/payment mode it then prints a receipt for the returned id. Pressing
' Enter in the employee-code box finds that member and fills the form from the member row and its
' linked share, nominee, property, other-society and receipt rows, then switches the buttons to
' edit/delete mode. The hidden txt_dmid and txt_tid boxes carry the loaded record's ids to the
' later save and delete.
Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_memb
    Inherits System.Windows.Forms.Form

    Dim out, rs As DataTable

    Dim prn As New PrintDocument
    Dim psz As New PaperSize
    Dim pnt As New PrinterSettings
    Dim prnt As New printClass
    Dim tot As Double

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btn_close As System.Windows.Forms.Button
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt_res_add1 As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmb_state As System.Windows.Forms.ComboBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents cmb_state2 As System.Windows.Forms.ComboBox
    Friend WithEvents btn_print As System.Windows.Forms.Button
    Private Sub frm_memb_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Both state combos get their own GetState table. The bank combo stores bnk_id as its
        ' value and shows bnk_name. The two conditional panels start hidden until their Yes radios
        ' are checked.
        Dim ent As New class_entity
        CreateCombo(ent.GetState(), cmb_state, "state_name", "state_name", "0")
        CreateCombo(ent.GetState(), cmb_state2, "state_name", "state_name", "0")
        CreateCombo(ent.GetBank(""), cmb_bank, "bnk_id", "bnk_name", "0")
        FillDistrictCombo1()
        FillDistrictCombo2()
        pnl_othr_socity.Visible = False
        pnl_oldmember.Visible = False
        clean()
    End Sub

    ''' <summary>
    ''' Saves the application with its share and fee receipt, or, in the pre-system mode, the
    ''' member with the opening share capital.
    ''' </summary>
    Private Sub btn_save_memb_Click(sender As Object, e As EventArgs) Handles btn_save_memb.Click
        SaveApplication()
    End Sub
    Private Sub SaveApplication()
        ' Val turns blank or non-numeric text into 0, so an employee code of "abc" is rejected
        ' like an empty one. Zero shares are refused only in receipt/payment mode.
        If txt_memb_name.Text = "" Or Val(emp_code.Text) = 0 Or (t_type = TRANSACTION_TYPE.RECEIPT_PAYMENT And Val(txt_apply_share.Text) = 0) Then
            MsgBox("Enter the name, the employee code and the shares applied.", MsgBoxStyle.OkOnly, title)
            Exit Sub
        End If
        ' old_dm_id is 0 for a fresh entry and the loaded dm_id after an Enter lookup, so one
        ' builder serves both new saves and edits. The radio choices are stored as the strings
        ' "Yes" and "No".
        Dim m As New class_entity With {.dm_type = 1, .dm_date = Now, .old_dm_id = Val(txt_dmid.Text), .entity_type_id = 2,
            .entname = txt_memb_name.Text, .membFather = txt_fathr.Text, .dob = dt_dob.Value, .empcode = Val(emp_code.Text), .membcode = Val(txt_membno.Text),
            .add_1 = txt_res_add1.Text, .add_2 = txt_rsd_add2.Text, .add_3 = txt_res_add3.Text, .pincode = Val(res_pin.Text), .distid = Val(cmb_dist.SelectedValue),
            .am_som = txt_res_amsom.Text, .de_som = txt_res_desm.Text, .peradd_1 = txt_per_add1.Text, .peradd_2 = txt_per_add2.Text, .peradd_3 = txt_per_add3.Text,
            .perPin = Val(per_pin.Text), .perDistId = Val(cmb_per_dist.SelectedValue), .phnno = txt_mobno.Text, .officename = txt_office.Text,
            .occupatn = txt_occu.Text, .income = Val(txt_mnth_incm.Text), .befMemb = If(rad_oldmemb.Checked, "Yes", "No"), .befMembNo = Val(txt_old_memb.Text),
            .befCancelReason = txt_reason.Text, .nomName = txt_nom_name.Text, .nomRelatn = txt_nom_relatn.Text, .nomFather = txt_nom_fathr.Text,
            .applyShare = Val(txt_apply_share.Text), .shareAmnt = Val(txt_share_amnt.Text), .applFee = Val(txt_appl_fee.Text),
            .proprtyName = txt_prop_name.Text, .proArea = txt_pro_area.Text, .pro_amsom = txt_pro_amsom.Text, .pro_desom = txt_pro_desom.Text,
            .proSurvey = txt_survy_no.Text, .Resurveyno = txt_resurvey_no.Text, .approxValue = Val(txt_est_price.Text),
            .othrSoc_memb = If(rad_othrsociety.Checked, "Yes", "No"), .othrsocName = txt_othrsociety.Text, .othrSocshare = Val(txt_othrsociety_share.Text)}
        ' SaveMember's return value is used as the transaction id, and 0 is treated as failure, so
        ' neither the receipt nor the reset happens.
        Dim tid = m.SaveMember()
        If tid = 0 Then
            MsgBox("Save failed.", MsgBoxStyle.OkOnly, title)
            Exit Sub
        End If
        MsgBox("Saved.", MsgBoxStyle.OkOnly, title)
        ' The receipt is printed for the id just returned, before clean resets the form.
        If t_type = TRANSACTION_TYPE.RECEIPT_PAYMENT Then PrintReceipt(tid)
        clean()
    End Sub

    Private Sub btn_clear_Click(sender As Object, e As EventArgs) Handles btn_clear.Click
        clean()
    End Sub

    ''' <summary>Saves the shown member again in place of its earlier record (txt_dmid).</summary>
    Private Sub btn_edit_Click(sender As Object, e As EventArgs) Handles btn_edit.Click
        SaveApplication()
    End Sub

    ''' <summary>Deletes the loaded application with its receipt, as the other screens delete an entry.</summary>
    Private Sub btn_delete_Click(sender As Object, e As EventArgs) Handles btn_delete.Click
        ' A txt_dmid below 1 means no record is loaded, and OrElse shows the confirmation only
        ' when one is.
        If Val(txt_dmid.Text) < 1 OrElse MsgBox("Are you sure you want to delete this item?", MsgBoxStyle.YesNo) = vbNo Then Exit Sub
        ' Both changes share one database transaction. AndAlso skips DeleteTransData if the status
        ' update fails, and either failure rolls back both.
        oDb.transbegin()
        If New class_entity().UpdateDmStatus(Val(txt_dmid.Text), 91) AndAlso New class_trans().DeleteTransData(Val(txt_tid.Text)) Then
            oDb.transcommit()
            MsgBox("Deleted.")
            clean()
        Else
            oDb.transrollback()
            MsgBox("Error in deletion")
        End If
    End Sub

    Private Sub check_same_add_CheckedChanged(sender As Object, e As EventArgs) Handles check_same_add.CheckedChanged
        ' Copying happens only when the box becomes checked, and unchecking leaves the permanent
        ' fields as they are. State is assigned before district, the same order the Enter lookup
        ' uses.
        If Not check_same_add.Checked Then Exit Sub
        txt_per_add1.Text = txt_res_add1.Text
        txt_per_add2.Text = txt_rsd_add2.Text
        txt_per_add3.Text = txt_res_add3.Text
        per_pin.Text = res_pin.Text
        cmb_state2.SelectedValue = cmb_state.SelectedValue
        cmb_per_dist.SelectedValue = cmb_dist.SelectedValue
    End Sub

    ''' <summary>
    ''' One handler serves both radios, so whichever one changes, the panel ends up visible exactly
    ''' when the Yes radio is checked.
    ''' </summary>
    Private Sub rad_othrsociety_CheckedChanged(sender As Object, e As EventArgs) Handles rad_othrsociety.CheckedChanged, rad_no_othrsociety.CheckedChanged
        pnl_othr_socity.Visible = rad_othrsociety.Checked
    End Sub

    Private Sub rad_oldmemb_CheckedChanged(sender As Object, e As EventArgs) Handles rad_oldmemb.CheckedChanged, rad_no_oldmemb.CheckedChanged
        pnl_oldmember.Visible = rad_oldmemb.Checked
    End Sub

    ''' <summary>Each share costs 50 rupees, as on the additional-share screen.</summary>
    Private Sub txt_apply_share_TextChanged(sender As Object, e As EventArgs) Handles txt_apply_share.TextChanged
        ' Val maps non-digits to 0, so "3" gives 150 and "x" gives 0.
        txt_share_amnt.Text = Val(txt_apply_share.Text) * 50
    End Sub
    ''' <summary>Enter on an employee code loads that member's application for an edit or a delete.</summary>
    Private Sub emp_code_KeyUp(sender As Object, e As KeyEventArgs) Handles emp_code.KeyUp
        If e.KeyCode <> Keys.Enter Then Exit Sub
        ' Every member is fetched and scanned in order. The first row whose emp_code matches the
        ' trimmed input is loaded, and Exit Sub then ends the search; if none matches, the loop
        ' falls through to the message.
        For Each r As DataRow In New class_entity().GetMembers().Rows
            If r("emp_code").ToString() <> emp_code.Text.Trim() Then Continue For
            ' Setting txt_dmid here is what makes a later edit or delete act on this record.
            txt_dmid.Text = r("dm_id")
            ' Concatenating with "" turns a DBNull column into an empty string instead of raising
            ' an error.
            txt_membno.Text = "" & r("memb_no")
            txt_memb_name.Text = r("ent_name")
            ' A null birth date leaves the picker at whatever value it already held.
            If Not IsDBNull(r("dob")) Then dt_dob.Value = r("dob")
            txt_mnth_incm.Text = "" & r("month_income")
            ' Each tuple pairs a text box with the column that fills it, so one line copies all of
            ' them.
            For Each f In {(txt_fathr, "memb_father"), (txt_res_add1, "res_add1"), (txt_rsd_add2, "res_add2"), (txt_res_add3, "res_add3"), (res_pin, "res_pin"),
                           (txt_res_amsom, "amsom"), (txt_res_desm, "desom"), (txt_per_add1, "per_add1"), (txt_per_add2, "per_add2"), (txt_per_add3, "per_add3"),
                           (per_pin, "per_pin"), (txt_mobno, "phn_no"), (txt_office, "office_name"), (txt_occu, "designation")}
                f.Item1.Text = "" & r(f.Item2)
            Next
            ' The receipt it came with, which an edit replaces, and the shares applied on it.
            For Each s As DataRow In oDb.selectdata("select l.share_tid, s.shares, s.application_fee from memb_share_link l inner join shares_applied s on s.t_id=l.share_tid where l.memb_dmid=@p0", r("dm_id")).Rows
                txt_tid.Text = s("share_tid")
                txt_apply_share.Text = s("shares")
                txt_appl_fee.Text = s("application_fee")
            Next
            ' The rest the save wrote: the districts under their states, the old membership, the
            ' nominee, the property, the other society, and the receipt's payment (1 cash, 2 bank,
            ' 3 cheque, 4 UPI) with its bank and reference, set after the mode that empties them.
            For Each d In {(cmb_state, cmb_dist, r("res_distid")), (cmb_state2, cmb_per_dist, r("per_distid"))}
                ' The district row supplies its state_name, so the state is selected first and the
                ' district id after it. A null id becomes 0 through Val.
                For Each s As DataRow In New class_entity().GetDistrict(" where dist_id=" & Val("" & d.Item3)).Rows
                    d.Item1.SelectedValue = s("state_name")
                    d.Item2.SelectedValue = "" & d.Item3
                Next
            Next
            ' The Yes radio is set only for an old number above zero; otherwise the radios stay as
            ' they were.
            If Val("" & r("old_memb_no")) > 0 Then rad_oldmemb.Checked = True
            txt_old_memb.Text = "" & r("old_memb_no")
            txt_reason.Text = "" & r("can_reason")
            For Each n As DataRow In oDb.selectdata("select * from memb_nominee where dm_id=@p0", r("dm_id")).Rows
                txt_nom_name.Text = "" & n("nom_name") : txt_nom_relatn.Text = "" & n("nom_relation") : txt_nom_fathr.Text = "" & n("nom_father")
            Next
            For Each p As DataRow In oDb.selectdata("select * from memb_property where dm_id=@p0", r("dm_id")).Rows
                For Each f In {(txt_prop_name, "property_name"), (txt_pro_area, "area"), (txt_pro_amsom, "pro_amsom"), (txt_pro_desom, "pro_desom"),
                               (txt_survy_no, "survey_no"), (txt_resurvey_no, "resurvey_no"), (txt_est_price, "approx_value")}
                    f.Item1.Text = "" & p(f.Item2)
                Next
            Next
            ' Checking the Yes radio fires its CheckedChanged handler, which shows the
            ' other-society panel.
            For Each o As DataRow In oDb.selectdata("select * from other_society_share where dm_id=@p0", r("dm_id")).Rows
                rad_othrsociety.Checked = True
                txt_othrsociety.Text = "" & o("name_of_society") : txt_othrsociety_share.Text = "" & o("no_of_othr_shares")
            Next
            ' Both @p0 markers take the loaded txt_tid, and the bank is read as the sub_code of
            ' that transaction's debit line in t_details.
            For Each p As DataRow In oDb.selectdata("select pay_mod, pay_ref, (select sub_code from t_details where t_id=@p0 and debit=1) as bank from receipts where t_id=@p0", Val(txt_tid.Text)).Rows
                Dim modes = {rd_cash, rd_bank, rd_cheque, rd_upi}
                ' The stored mode is one-based while the array is zero-based; for example, pay_mod
                ' 3 selects modes(2).
                modes(p("pay_mod") - 1).Checked = True
                cmb_bank.SelectedValue = "" & p("bank")
                txt_chqueno.Text = "" & p("pay_ref")
            Next
            ' Hiding the Save button leaves Edit as the way to save the loaded record, and Edit
            ' runs the same SaveApplication with old_dm_id set.
            btn_edit.Visible = True : btn_edit.Enabled = True
            btn_delete.Visible = True : btn_delete.Enabled = True
            btn_clear.Visible = True : btn_clear.Enabled = True
            btn_save_memb.Visible = False
            Exit Sub
        Next
        MsgBox("No member with that employee code.", MsgBoxStyle.OkOnly, title)
    End Sub
    ''' <summary>Digits only in the residential PIN and the shares applied, as per_pin_KeyUp checks the other PIN.</summary>
    Private Sub res_pin_KeyUp(sender As Object, e As KeyEventArgs) Handles res_pin.KeyUp, txt_apply_share.KeyUp
        ' The accepted codes are top-row digits 48–57, keypad digits 96–105, Tab 9, Backspace 8,
        ' Delete 46, and the Left and Right arrows 37 and 39.
        If ((e.KeyValue >= 48 And e.KeyValue <= 57) Or (e.KeyValue >= 96 And e.KeyValue <= 105) _
                Or (e.KeyValue = 9 Or e.KeyValue = 8 Or e.KeyValue = 46 Or e.KeyValue = 37 Or e.KeyValue = 39)) = False Then
            MsgBox("Numbers only")
            ' Text is reached late-bound through the sender, so whichever of the two handled boxes
            ' raised the key loses all of its text, not just the last character.
            sender.Text = ""
        End If
    End Sub
End Class
