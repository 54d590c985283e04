Imports System.Reflection

' The start as the program joins it: Frm_Main loads and shows the start window, the start-up worker
' brings the progress to 100, the login window refuses a wrong password and takes the first user of
' the schema, the main window comes back with its menus and the home page, a menu item opens its
' form, and Exit closes the main window after its confirmation. A timer stands in for the user at
' the login window and answers the message boxes (they are recorded).
Public Class MainWindowTests
    Private Const AdminAccount As String = "admin"
    Private Const AdminPassword As String = "admin"

    Private ReadOnly messages As New List(Of String)
    Private loginTries As Integer

    Private Shared Function Member(ByVal o As Object, ByVal name As String) As Object
        Dim flags As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic
        Dim p As PropertyInfo = o.GetType().GetProperty(name, flags)
        If p IsNot Nothing Then Return p.GetValue(o, Nothing)
        Return o.GetType().GetField(name, flags).GetValue(o)
    End Function

    Private Shared Sub CallHandler(ByVal o As Object, ByVal name As String)
        o.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(o, New Object() {o, EventArgs.Empty})
    End Sub

    Private Shared Function DefaultForm(ByVal name As String) As Form
        Dim myProject As Type = GetType(VALLERIA.Frm_Main).Assembly.GetType("VALLERIA.My.MyProject")
        Dim forms As Object = myProject.GetProperty("Forms", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing, Nothing)
        Return CType(forms.GetType().GetProperty(name).GetValue(forms, Nothing), Form)
    End Function

    ' 用户的操作：登录窗体先输入错误的密码，再输入正确的密码；消息框一律按“是”或“确定”
    Private Sub UserTick(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If f.GetType().Name = "MessageBoxForm" Then
                messages.Add(String.Join(" ", f.Controls.Cast(Of Control)().Select(Function(c) c.Text)))
                Dim answer As Button = f.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.DialogResult = DialogResult.Yes OrElse b.DialogResult = DialogResult.OK)
                If answer IsNot Nothing Then answer.PerformClick()
                Return
            End If
        Next
        Dim login As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Name = "Frm_Login" AndAlso f.Visible)
        If login Is Nothing Then Return
        loginTries += 1
        CType(Member(login, "txtUserName"), TextBox).Text = AdminAccount
        CType(Member(login, "txtPassword"), TextBox).Text = If(loginTries = 1, "wrong-" & AdminPassword, AdminPassword)
        CallHandler(login, "CmdConfirm_Click")
    End Sub

    Private Shared Function WaitFor(ByVal done As Func(Of Boolean), ByVal seconds As Integer) As Boolean
        Dim until As Date = Now.AddSeconds(seconds)
        Do Until done() OrElse Now > until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return done()
    End Function

    <Fact>
    Public Sub StartLogsInShowsMenusAndHomePageOpensAFormAndExits()
        Dim user As New Timer With {.Interval = 200}
        AddHandler user.Tick, AddressOf UserTick
        user.Start()
        Try
            Dim main As VALLERIA.Frm_Main = CType(DefaultForm("Frm_Main"), VALLERIA.Frm_Main)
            main.Show()

            Dim home As Form = Nothing
            Assert.True(WaitFor(Function()
                                    home = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Name = "Frm_Main_Home_Page")
                                    Return home IsNot Nothing AndAlso home.Visible
                                End Function, 120), "home page not shown; messages: " & String.Join(" / ", messages))

            ' 错误的密码被拒绝 (一个消息框)，正确的密码登录
            Assert.Equal(2, loginTries)
            Dim globals As Type = GetType(VALLERIA.Frm_Main).Assembly.GetType("cV0f4diHATHKN6iuuF.GlobalDefinitions")
            Assert.Equal(AdminAccount, globals.GetField("LoginName").GetValue(Nothing))
            Assert.True(main.Visible)
            Assert.Same(main, home.MdiParent)
            Assert.True(CType(Member(main, "JALTAZO_Menu"), MenuStrip).Items.Count >= 10)

            ' 菜单项打开其窗体：财务管理›支出管理
            CType(Member(main, "MenuPayout"), ToolStripMenuItem).PerformClick()
            Assert.True(WaitFor(Function() main.MdiChildren.Any(Function(f) f.Name = "Frm_Payout_Mgr" AndAlso f.Visible), 30), "payout manager not opened; messages: " & String.Join(" / ", messages))

            ' 退出：确认后关闭主窗体
            CallHandler(main, "Menu_Exit_Click")
            Assert.True(WaitFor(Function() main.IsDisposed OrElse Not main.Visible, 60))
        Finally
            user.Stop()
        End Try
    End Sub
End Class
