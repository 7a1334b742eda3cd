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
        Watcher.Start()
        Try
            act()
        Finally
            Watcher.Dispose()
        End Try
        Return New List(Of String)(Messages)
    End Function

    Private Sub Watcher_Tick(sender As Object, e As EventArgs) Handles Watcher.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Name <> "MessageBoxForm" Then Continue For
            Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
            Messages.Add(f.GetType().GetField("msgbox_text", flags).GetValue(f))
            Dim buttons As Button() = f.GetType().GetField("buttons", flags).GetValue(f)
            Dim b = buttons.FirstOrDefault(Function(x) x IsNot Nothing AndAlso x.Text.Replace("&", "") = Answer)
            If b Is Nothing Then b = buttons.First(Function(x) x IsNot Nothing)
            b.PerformClick()
        Next
    End Sub

    ''' <summary>Logs in as the first user, as the login window does.</summary>
    Public Sub LogIn()
        If uid <> 0 Then Return
        Forms.loginform.Show()
        Forms.loginform.txt_usr.Text = "admin"
        Forms.loginform.txt_pass.Text = "admin"
        Forms.loginform.btn_login.PerformClick()
    End Sub

    ''' <summary>The first cell of a query's first row.</summary>
    Public Function Scalar(sql As String) As Object
        Return oDb.selectdata(sql)(0)(0)
    End Function
End Module
