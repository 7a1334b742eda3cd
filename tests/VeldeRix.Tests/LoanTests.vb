''' <summary>Loans, through their screens.</summary>
Public Class LoanTests
    <Fact>
    Public Sub ALoanTypeKeepsItsFractionalRatesAndGetsItsAccounts()
        Ui.OpenMenu("Loan types")
        Dim f = Forms.frm_loansettup
        f.txt_loan_type.Text = "Festival loan"
        f.txt_max_installment.Text = "10"
        f.txt_rate_intrst.Text = "10.5"
        f.txt_emi_due_dt.Text = "10"
        f.txt_loan_code.Text = "FL"
        Assert.Equal({"Code must contain 3 letters"}, Ui.Shown(Sub() f.btn_save.PerformClick()))
        f.txt_loan_code.Text = "FSL"
        f.txt_penalty_intrst.Text = "2.5"
        f.rad_salary.Checked = True
        Assert.Equal({"Success."}, Ui.Shown(Sub() f.btn_save.PerformClick()))
        Dim ls As DataTable = oDb.selectdata("select rate_intrest_annum, penalty_intrst, acc_code from loan_setup ls inner join dm on dm.dm_id=ls.dm_id where dm_status=11 and loan_type='Festival loan'")
        Assert.Equal(10.5D, CDec(ls(0)("rate_intrest_annum")))
        Assert.Equal(2.5D, CDec(ls(0)("penalty_intrst")))
        Assert.Equal(1L, Scalar("select count(*) from coa where acc_code=" & ls(0)("acc_code")))
    End Sub
End Class
