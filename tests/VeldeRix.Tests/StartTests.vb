''' <summary>The start: the login window, the main window and its menus.</summary>
Public Class StartTests
    <Fact>
    Public Sub LoginChecksItsFieldsAndTheUser()
        Dim login = Forms.loginform
        login.Show()
        login.txt_usr.Text = "admin"
        login.txt_pass.Text = ""
        ' The blank password is refused before the user is checked, and a wrong password keeps the
        ' login window open.
        Assert.Equal({"Enter the user name and the password."}, Ui.Shown(Sub() login.btn_login.PerformClick()))
        login.txt_pass.Text = "wrong"
        Assert.Equal({"Wrong user name or password."}, Ui.Shown(Sub() login.btn_login.PerformClick()))
        Assert.True(login.Visible)
    End Sub

    <Fact>
    Public Sub LoginOpensTheMainWindowWithTheDesignationsMenus()
        Ui.LogIn()
        ' Ui.LogIn leaves the logged-in user and designation in the globals uid and desig_id, and
        ' the top menus come in this order.
        Assert.Equal(10001, uid)
        Assert.Equal(1, desig_id)
        Dim main = Forms.frm_main
        Assert.True(main.Visible)
        Dim tops = main.MenuStrip1.Items.Cast(Of ToolStripItem).Select(Function(i) i.Text).ToList()
        Assert.Equal({"Masters", "Members", "Loans", "Deposits", "GD", "Stock", "Accounts", "Reports", "Close screen"}, tops)
    End Sub

    <Fact>
    Public Sub AnErrorInAHandlerIsShownAndTheProgramGoesOn()
        Dim seen As New List(Of String)
        ' the program runs from its start on a thread of its own; a timer there makes the login
        ' window's Paint throw once inside a save, as a save given a wrong number does, answers
        ' the message, then closes the window
        Dim program As New Threading.Thread(
            Sub()
                ' Main runs its own message loop on this STA thread; the timer ticks on that loop
                ' every 50 ms, including while a message box is open.
                Dim ticks = 0
                Dim timer As New Timer With {.Interval = 50}
                Dim wrong As PaintEventHandler = Sub(o, e)
                                                     ' The handler removes itself before throwing, so the
                                                     ' error fires once. It opens a transaction first,
                                                     ' like a save that fails midway.
                                                     RemoveHandler Forms.loginform.Paint, wrong
                                                     oDb.transbegin()
                                                     Throw New InvalidCastException("Conversion from string """" to type 'Double' is not valid.")
                                                 End Sub
                AddHandler timer.Tick,
                    Sub()
                        ticks += 1
                        ' An open message box is answered and its text recorded. The faulty Paint
                        ' is armed at tick 5. After tick 10, with no box open, the window is
                        ' closed, which ends Main and the thread.
                        Dim box = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
                        If box IsNot Nothing Then
                            seen.Add(Ui.AnswerBox(box))
                        ElseIf ticks = 5 Then
                            AddHandler Forms.loginform.Paint, wrong
                            Forms.loginform.Invalidate()
                        ElseIf ticks > 10 Then
                            seen.Add("still running")
                            timer.Stop()
                            Forms.loginform.Close()
                        End If
                    End Sub
                timer.Start()
                Module1.Main()
            End Sub)
        program.SetApartmentState(Threading.ApartmentState.STA)
        program.Start()
        ' The thread must finish within 30 seconds, having seen the error text once and then the
        ' program still running.
        Assert.True(program.Join(30000))
        Assert.Equal({"Conversion from string """" to type 'Double' is not valid.", "still running"}, seen)
        ' the half-done save was ended, so the next save reaches the database at once
        oDb.transbegin()
        oDb.execqry("insert into test (id, name) values ('start', 'saved')")
        oDb.transcommit()
        Assert.Equal(1, CInt(New dbconnect().selectdata("select count(*) from test where id='start'")(0)(0)))
    End Sub

    <Fact>
    Public Sub AMenuItemOpensItsScreenInItsMode()
        Ui.LogIn()
        Dim main = Forms.frm_main
        ' Items(1) is Members, second in the menu order checked above. This mode sets t_type to
        ' the share-capital purchase type and opens frm_memb inside the main window; mnu_close
        ' then hides it.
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
        ' Only third-level items, those under a top menu and then a group, are clicked. Each must
        ' open an MDI child and show no message, and all children are closed so the next item's
        ' check starts empty.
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
                ' A throwing item is recorded with the first line of its stack trace and the loop
                ' goes on, so one report lists every failing screen.
                failures.Add(s.Text & ": " & ex.GetType().Name & " " & ex.Message & " " & ex.StackTrace.Split(vbLf)(0))
            End Try
        Next
        Assert.True(failures.Count = 0, String.Join(vbLf, failures))
    End Sub
End Class
