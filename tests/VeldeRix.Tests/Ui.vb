''' <summary>
''' What the tests share: the program's own default forms, a logged-in user, and message boxes
''' answered as a user would (their texts are kept in Messages).
''' </summary>
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
Friend Module Ui
    Public Messages As New List(Of String)
    ''' <summary>The text of the button that answers the next message boxes.</summary>
    Public Answer As String = "OK"
    Private WithEvents Watcher As Timer
    ''' <summary>The pages ("from-to", or "all") a preview prints through its print button, or "" to print none.</summary>
    Public PrintPages As String = ""
    Public Printed As Boolean
    Private PreviewTicks As Integer

    Public ReadOnly Property Forms As VeldeRix.My.MyProject.MyForms
        Get
            Return VeldeRix.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Runs act and returns the texts of the message boxes it showed.</summary>
    Public Function Shown(act As Action) As List(Of String)
        ' A timer ticks on the thread that made it, and each test may run on its own thread.
        Watcher = New Timer With {.Interval = 30}
        Messages.Clear()
        RemoveHandler Application.ThreadException, AddressOf Failed
        AddHandler Application.ThreadException, AddressOf Failed
        Watcher.Start()
        Try
            act()
        Finally
            Watcher.Dispose()
        End Try
        Return New List(Of String)(Messages)
    End Function

    ''' <summary>An exception that an event handler let out, as the program would show it.</summary>
    Private Sub Failed(sender As Object, e As Threading.ThreadExceptionEventArgs)
        Messages.Add(e.Exception.GetType().Name & ": " & e.Exception.Message)
    End Sub

    Private Sub Watcher_Tick(sender As Object, e As EventArgs) Handles Watcher.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            ' The print dialog prints the pages PrintPages asks for ("from-to" or "all").
            Dim pages = f.Controls.Cast(Of Control).SelectMany(Function(c) c.Controls.OfType(Of RadioButton)).FirstOrDefault(Function(x) x.Text = "Pa&ges")
            If pages IsNot Nothing AndAlso PrintPages = "all" Then
                pages.Parent.Controls.OfType(Of RadioButton).First(Function(x) x.Text = "&All").Checked = True
                f.Controls.OfType(Of Button).First(Function(x) x.Text = "OK").PerformClick()
                Continue For
            ElseIf pages IsNot Nothing Then
                pages.Checked = True
                Dim boxes = pages.Parent.Controls.OfType(Of TextBox).OrderBy(Function(x) x.Left).ToList()
                boxes(0).Text = PrintPages.Split("-")(0)
                boxes(1).Text = PrintPages.Split("-")(1)
                f.Controls.OfType(Of Button).First(Function(x) x.Text = "OK").PerformClick()
                Continue For
            End If
            ' A preview's own print button is pressed once, when PrintPages asks for pages.
            If TypeOf f Is PrintPreviewDialog AndAlso f.Visible AndAlso PrintPages <> "" AndAlso Not Printed Then
                Printed = True
                Dim bar = CType(f.Controls(0), ToolBar)
                ' Posted, so the dialog it opens is not inside this tick (the timer waits for it).
                f.BeginInvoke(Sub() bar.GetType().GetMethod("OnButtonClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(bar, {New ToolBarButtonClickEventArgs(bar.Buttons(0))}))
            End If
            ' A preview stays up a moment, so that its pages are drawn, then is closed.
            If TypeOf f Is PrintPreviewDialog AndAlso f.Visible Then
                PreviewTicks += 1
                If PreviewTicks < 15 Then Continue For
                PreviewTicks = 0
                Messages.Add("preview")
                f.Close()
            End If
            If f.GetType().Name <> "MessageBoxForm" Then Continue For
            Messages.Add(AnswerBox(f))
        Next
    End Sub

    ''' <summary>Answers Mono's message box f with the Answer button (else its first); returns its text.</summary>
    Public Function AnswerBox(f As Form) As String
        Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        Dim text As String = f.GetType().GetField("msgbox_text", flags).GetValue(f)
        Dim buttons As Button() = f.GetType().GetField("buttons", flags).GetValue(f)
        Dim b = buttons.FirstOrDefault(Function(x) x IsNot Nothing AndAlso x.Text.Replace("&", "") = Answer)
        If b Is Nothing Then b = buttons.First(Function(x) x IsNot Nothing)
        b.PerformClick()
        Return text
    End Function

    ''' <summary>Logs in as the first user, as the login window does.</summary>
    Public Sub LogIn()
        ' Default form instances belong to the thread that asks, and tests run on several threads.
        If Forms.frm_main.Visible Then Return
        Forms.loginform.Show()
        Forms.loginform.txt_usr.Text = "admin"
        Forms.loginform.txt_pass.Text = "admin"
        Forms.loginform.btn_login.PerformClick()
    End Sub

    ''' <summary>Logs in and opens a screen from the main window's menu by the item's text.</summary>
    Public Sub OpenMenu(item As String)
        LogIn()
        ' A user closes the screens that are open, so the new one loads afresh.
        For Each c In Forms.frm_main.MdiChildren
            c.Close()
        Next
        Dim items = From t In Forms.frm_main.MenuStrip1.Items.OfType(Of ToolStripMenuItem)()
                    From m In t.DropDownItems.OfType(Of ToolStripMenuItem)()
                    From s In m.DropDownItems.OfType(Of ToolStripMenuItem)() Where s.Text = item Select s
        items.Single().PerformClick()
    End Sub
    ''' <summary>Runs a screen's own key or focus handler, as the key or the focus change would.</summary>
    Public Sub Key(f As Form, handler As String, sender As Control, e As EventArgs)
        f.GetType().GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {sender, e})
    End Sub
    ''' <summary>Runs act with the thread's culture set to name, as on a machine of that culture.</summary>
    Public Sub InCulture(name As String, act As Action)
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo(name)
        Try
            act()
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub
    ''' <summary>The first cell of a query's first row.</summary>
    Public Function Scalar(sql As String) As Object
        Return oDb.selectdata(sql)(0)(0)
    End Function
End Module
