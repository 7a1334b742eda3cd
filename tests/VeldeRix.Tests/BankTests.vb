''' <summary>Banks and statutory payees, through their screens.</summary>
Public Class BankTests
    ''' <summary>Makes a bank account of the society; returns its id.</summary>
    Friend Shared Function NewBank(name As String) As String
        Ui.OpenMenu("Banks")
        Dim f = Forms.frm_bank
        f.txt_bnk_name.Text = name
        f.txt_acc_no.Text = "1234567"
        f.txt_ifsc.Text = "SBIN0001"
        Assert.Equal({"Success."}, Ui.Shown(Sub() f.btn_save.PerformClick()))
        Return Scalar("select bnk_id from bank b inner join dm on dm.dm_id=b.dm_id where dm_status=11 and bnk_name='" & name & "'")
    End Function

    <Fact>
    Public Sub StatutoryPayeesAreAddedWithTheirOffice()
        Ui.OpenMenu("Statutory payees")
        Dim f = Forms.statutary_payee
        f.txt_name.Text = "Income Tax"
        Assert.Equal({"Please enter Office." & vbNewLine}, Ui.Shown(Sub() f.btn_save.PerformClick()))
        f.txt_office.Text = "ITO Thrissur"
        Assert.Equal({"Success."}, Ui.Shown(Sub() f.btn_save.PerformClick()))
        Dim id As String = Scalar("select ent_id from entities e inner join dm on dm.dm_id=e.dm_id where dm_status=11 and ent_name='Income Tax'")
        Assert.StartsWith("G", id)
        Assert.Equal("ITO Thrissur", Scalar("select office_name from statutary_payee where ent_id='" & id & "'"))
        Assert.Equal(17, Scalar("select ent_type from entity_ent_type where ent_id='" & id & "'"))
    End Sub
    <Fact>
    Public Sub CashIsPaidIntoSavingsAndRecurringAccountsUnderTheirTypes()
        Dim bank = NewBank("Canara Chalakudy")
        For Each kind In {"savings", "recurring"}
            Ui.OpenMenu("Bank remittance")
            Dim f = Forms.frm_bank_remit
            f.cbbank.SelectedValue = bank
            f.tbamount.Text = "5000"
            f.tbdescri.Text = "Cash to " & kind
            f.rbcash.Checked = True
            If kind = "savings" Then f.rbsavings.Checked = True Else f.rbrec.Checked = True
            Assert.Equal("Success....", Ui.Shown(Sub() f.btsave.PerformClick()).Last())
        Next
        Assert.Equal(19, Scalar("select t_type from vw_trans where description='Cash to savings' and dr_code=10002001 and cr_code=10001001"))
        Assert.Equal(121, Scalar("select t_type from vw_trans where description='Cash to recurring' and dr_code=10002002 and dr_sub_code='" & bank & "'"))
    End Sub
    <Fact>
    Public Sub BankAccountsAreMadeAndListed()
        Ui.OpenMenu("Banks")
        Assert.Equal({"please enter bank name." & vbCrLf & "Please enter the account no." & vbCrLf & "Please enter the ifsc code." & vbCrLf},
                     Ui.Shown(Sub() Forms.frm_bank.btn_save.PerformClick()))
        Dim id = NewBank("State Bank Thrissur")
        Assert.StartsWith("B", id)
        Assert.Equal(8, Scalar("select ent_type from entity_ent_type where ent_id='" & id & "'"))
        Assert.Equal("1234567", Scalar("select acc_no from bank where bnk_id='" & id & "'"))
        ' an edit from the list keeps the bank's id
        Ui.OpenMenu("Banks")
        Dim f = Forms.frm_bank
        Dim row = f.grid_view.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("grid_dmid").Value IsNot Nothing AndAlso
            Scalar("select bnk_id from bank where dm_id=" & r.Cells("grid_dmid").Value) = id)
        f.grid_view.CurrentCell = row.Cells.Cast(Of DataGridViewCell).First(Function(c) "" & c.Value = "Select")
        Ui.Key(f, "grid_view_CellClick", f.grid_view, New DataGridViewCellEventArgs(f.grid_view.CurrentCell.ColumnIndex, row.Index))
        f.txt_acc_no.Text = "7654321"
        Assert.Equal({"Success."}, Ui.Shown(Sub() f.btn_edit.PerformClick()))
        Assert.Equal("7654321", Scalar("select acc_no from bank b inner join dm on dm.dm_id=b.dm_id where dm_status=11 and bnk_id='" & id & "'"))
    End Sub
End Class
