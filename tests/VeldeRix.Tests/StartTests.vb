''' <summary>The start: the login window, the main window and its menus.</summary>
Public Class StartTests
    <Fact>
    Public Sub LoginChecksItsFieldsAndTheUser()
        Dim login = Forms.loginform
        login.Show()
        login.txt_usr.Text = "admin"
        login.txt_pass.Text = ""
        Assert.Equal({"Enter the user name and the password."}, Ui.Shown(Sub() login.btn_login.PerformClick()))
        login.txt_pass.Text = "wrong"
        Assert.Equal({"Wrong user name or password."}, Ui.Shown(Sub() login.btn_login.PerformClick()))
        Assert.True(login.Visible)
    End Sub

    <Fact>
    Public Sub LoginOpensTheMainWindowWithTheDesignationsMenus()
        Ui.LogIn()
        Assert.Equal(10001, uid)
        Assert.Equal(1, desig_id)
        Dim main = Forms.frm_main
        Assert.True(main.Visible)
        Dim tops = main.MenuStrip1.Items.Cast(Of ToolStripItem).Select(Function(i) i.Text).ToList()
        Assert.Equal({"Masters", "Members", "Loans", "Deposits", "GD", "Stock", "Accounts", "Reports", "Close screen"}, tops)
    End Sub

    <Fact>
    Public Sub AMenuItemOpensItsScreenInItsMode()
        Ui.LogIn()
        Dim main = Forms.frm_main
        Dim members = CType(main.MenuStrip1.Items(1), ToolStripMenuItem)
        Dim membership = members.DropDownItems.Cast(Of ToolStripMenuItem).Single(Function(i) i.Text = "Membership")
        membership.DropDownItems.Cast(Of ToolStripMenuItem).Single(Function(i) i.Text = "Member before the system").PerformClick()
        Assert.Equal(TRANSACTION_TYPE.SHARE_CAPITAL_PURCHASE, t_type)
        Assert.Same(main, Forms.frm_memb.MdiParent)
        Assert.True(Forms.frm_memb.Visible)
        main.mnu_close.PerformClick()
        Assert.False(Forms.frm_memb.Visible)
    End Sub
End Class

Public Class AllScreensTests
    <Fact>
    Public Sub EveryMenuItemOpensItsScreenWithoutAnError()
        Ui.LogIn()
        Dim main = Forms.frm_main
        Dim failures As New List(Of String)
        Dim items = From t In main.MenuStrip1.Items.OfType(Of ToolStripMenuItem)()
                    From m In t.DropDownItems.OfType(Of ToolStripMenuItem)()
                    From s In m.DropDownItems.OfType(Of ToolStripMenuItem)() Select s
        For Each s In items.ToList()
            Try
                Dim shown = Ui.Shown(Sub() s.PerformClick())
                If main.ActiveMdiChild Is Nothing Then failures.Add(s.Text & ": nothing opened")
                If shown.Count > 0 Then failures.Add(s.Text & ": " & String.Join(" / ", shown))
                For Each c In main.MdiChildren : c.Close() : Next
            Catch ex As Exception
                failures.Add(s.Text & ": " & ex.GetType().Name & " " & ex.Message & " " & ex.StackTrace.Split(vbLf)(0))
            End Try
        Next
        Assert.True(failures.Count = 0, String.Join(vbLf, failures))
    End Sub
End Class
