''' <summary>
''' The main window: it hosts the screens, with menus from top_menu, main_menu and sub_menu1 that
''' the user's designation may use (user_menu). Each item opens its screen's default instance.
''' </summary>
Public Class frm_main
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Gets the Close screen item, which frm_main_Load always adds as the last entry on the menu
    ''' bar.
    ''' </summary>
    Friend WithEvents MenuStrip1 As New MenuStrip
    Friend WithEvents mnu_close As New ToolStripMenuItem("Close screen")

    ''' <summary>
    ''' The form is an MDI container, so OpenScreen can make each screen a child window inside it.
    ''' </summary>
    Public Sub New()
        IsMdiContainer = True
        Text = title
        Size = New Size(1300, 850)
        WindowState = FormWindowState.Maximized
        MainMenuStrip = MenuStrip1
        Controls.Add(MenuStrip1)
    End Sub

    Private Sub frm_main_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim odm As New class_dm
        For Each top As DataRow In odm.GetTopMenu().Rows
            Dim topItem As New ToolStripMenuItem(CStr(top("top_menu")))
            Dim mainItem As ToolStripMenuItem = Nothing
            ' The designation's rows are grouped by main_menu text. A new submenu starts whenever
            ' that text differs from the previous row's, so rows A, A, B, A give three submenus,
            ' two of them named A. Rows whose menu_id is null are skipped.
            For Each r As DataRow In odm.GetMenu(top("top_id"), desig_id).Rows
                If IsDBNull(r("menu_id")) Then Continue For
                If mainItem Is Nothing OrElse mainItem.Text <> r("main_menu") Then
                    mainItem = New ToolStripMenuItem(CStr(r("main_menu")))
                    topItem.DropDownItems.Add(mainItem)
                End If
                ' The Tag keeps the whole row, so OpenScreen can read form_name and t_type from
                ' it.
                Dim item As New ToolStripMenuItem(CStr(r("sub_menu"))) With {.Tag = r}
                AddHandler item.Click, AddressOf OpenScreen
                mainItem.DropDownItems.Add(item)
            Next
            ' A top menu with no permitted items is left off the menu bar.
            If topItem.DropDownItems.Count > 0 Then MenuStrip1.Items.Add(topItem)
        Next
        MenuStrip1.Items.Add(mnu_close)
    End Sub

    ''' <summary>Opens the row's screen in the mode (t_type) the row gives it.</summary>
    Private Sub OpenScreen(sender As Object, e As EventArgs)
        Dim r As DataRow = sender.Tag
        ' A row with t_type 0 leaves the shared t_type at whatever value an earlier item set.
        If r("t_type") <> 0 Then t_type = r("t_type")
        ' My.Forms returns the form's default instance by name, so the same window is reused, and
        ' Activate brings it to the front.
        Dim f As Form = CallByName(My.Forms, r("form_name"), CallType.Get)
        f.MdiParent = Me
        f.Show()
        f.Activate()
    End Sub

    Private Sub mnu_close_Click(sender As Object, e As EventArgs) Handles mnu_close.Click
        If ActiveMdiChild IsNot Nothing Then ActiveMdiChild.Close()
    End Sub

    Private Sub frm_main_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Closing the main window also closes the login form.
        loginform.Close()
    End Sub
End Class
