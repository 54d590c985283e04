Imports System.Reflection
Imports cV0f4diHATHKN6iuuF.GlobalDefinitions
Imports VALLERIA

' Part "users and rights, password, lock, backup, options, log, family members, welcome, register,
' feedback mail": one test per job through the forms' own handlers, on a database made from the
' schema (FreshDatabase). Message boxes are answered (Yes/OK, or No where a test says so) and their
' texts recorded; a window the code opens modally is driven by the action given for it.
' The schema rows and views these jobs read are asked for in lead/schema-requests.md (issue 17):
' tblUser, UserSet, Family_Member as a view, the M_Sql_Table rows "Select * From Tbdata " and
' User_Group, ProductReg_Setting and the sys_items rows of the rights tree.

' The database and the answers to the message boxes, as FreshDatabase gives them, with "No" for the
' questions a test names and actions for the windows the code opens modally.
Public MustInherit Class SystemPartTest
    Inherits FreshDatabase

    Private Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic

    ' A control or field of a form, by the name its code uses.
    Protected Shared Function Part(ByVal frm As Object, ByVal name As String) As Object
        Dim p As PropertyInfo = frm.GetType().GetProperty(name, Flags)
        If p IsNot Nothing Then Return p.GetValue(frm, Nothing)
        Return frm.GetType().GetField(name, Flags).GetValue(frm)
    End Function

    Protected Shared Sub TypeIn(ByVal frm As Object, ByVal name As String, ByVal text As String)
        CType(Part(frm, name), Control).Text = text
    End Sub

    Protected Shared Sub Press(ByVal frm As Object, ByVal name As String)
        Dim c As Object = Part(frm, name)
        If TypeOf c Is ToolStripItem Then CType(c, ToolStripItem).PerformClick() Else CType(c, Button).PerformClick()
    End Sub

    Protected ReadOnly NoTo As New List(Of String)
    Protected ReadOnly WhenShown As New Dictionary(Of String, Action(Of Form))

    Protected Sub New()
        MyBase.New()
        LoginName = AdminAccount
        AppPath = IO.Path.GetDirectoryName(DbFolder)
    End Sub

    Protected Sub Driving(ByVal action As Action)
        Dim done As New HashSet(Of Form)
        Dim answer As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler answer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                        If f.GetType().Name = "MessageBoxForm" Then
                                            Dim field As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                                            Dim text As String = If(field Is Nothing, f.Text, CStr(field.GetValue(f)))
                                            Messages.Add(text)
                                            Dim no As Boolean = NoTo.Any(Function(q) text.Contains(q))
                                            Dim b As Button = f.Controls.OfType(Of Button)().FirstOrDefault(Function(x) If(no, x.DialogResult = DialogResult.No, x.DialogResult = DialogResult.OK OrElse x.DialogResult = DialogResult.Yes))
                                            If b IsNot Nothing Then b.PerformClick() Else f.Close()
                                        ElseIf WhenShown.ContainsKey(f.Name) AndAlso f.Visible AndAlso Not done.Contains(f) Then
                                            done.Add(f)
                                            Dim act As Action(Of Form) = WhenShown(f.Name)
                                            Dim shown As Form = f
                                            f.BeginInvoke(New MethodInvoker(Sub() act(shown)))
                                        End If
                                    Next
                                End Sub
        answer.Start()
        Try
            action()
        Finally
            answer.Stop()
            answer.Dispose()
        End Try
    End Sub
End Class

<Collection("Database")>
Public Class UserPartTests
    Inherits SystemPartTest

    Private Sub AddMembers()
        Execute("insert into M_Sys_Family (Member_Id, Member_Name, Member_Relation, Sex_Name, Birthday_Date, Enable_Flag) values ('1', '爸爸', '本人', '男', '1980-05-01', 1)")
        Execute("insert into M_Sys_Family (Member_Id, Member_Name, Member_Relation, Sex_Name, Birthday_Date, Enable_Flag) values ('2', '妈妈', '配偶', '女', '1982-08-15', 1)")
    End Sub

    Private Shared Sub FillUser(ByVal f As Form, ByVal account As String, ByVal member As String)
        TypeIn(f, "txtUserAccount", account)
        TypeIn(f, "txtUserName", member)
        TypeIn(f, "txtPwd", "1234")
        TypeIn(f, "txtConfirmPwd", "1234")
        TypeIn(f, "txtUserGroup", "parents")
    End Sub

    Private Shared Sub SelectRow(ByVal frm As Form, ByVal account As String)
        Dim grid As DataGridView = Part(frm, "DataView")
        For Each row As DataGridViewRow In grid.Rows
            row.Selected = (CStr(row.Cells(1).Value) = account)
        Next
    End Sub

    <Fact>
    Public Sub AddsModifiesAndDeletesUsersAndRefusesAnEmptyAccount()
        AddMembers()
        Dim mgr As New Frm_User_Mgr()
        WhenShown("Frm_User_Edit") = Sub(f)
                                         Press(f, "CmdSaveContinue")
                                         FillUser(f, "baba", "爸爸")
                                         Press(f, "CmdSaveContinue")
                                         FillUser(f, "mama", "妈妈")
                                         Press(f, "CmdSaveClose")
                                     End Sub
        Driving(Sub()
                    mgr.Show()
                    Press(mgr, "DataToolAdd_Add")
                End Sub)
        Assert.Contains("请输入用户账号!", Messages)
        Dim grid As DataGridView = Part(mgr, "DataView")
        Assert.Equal(3, grid.RowCount)
        Assert.Equal("parents", Scalar("select User_Group from M_Sys_User where User_Account='mama'"))
        Assert.Equal("2", Scalar("select Member_Id from M_Sys_User where User_Account='mama'"))
        Assert.True(UserInfo.Check_Pwd_Flag("baba", "1234"))

        WhenShown("Frm_User_Edit") = Sub(f)
                                         Assert.Equal("baba", CType(Part(f, "txtUserAccount"), Control).Text)
                                         TypeIn(f, "txtRemark", "家里的爸爸")
                                         Press(f, "CmdSaveClose")
                                     End Sub
        Driving(Sub()
                    SelectRow(mgr, "baba")
                    Press(mgr, "DataToolMidify")
                End Sub)
        Assert.Equal("家里的爸爸", Scalar("select Remark from M_Sys_User where User_Account='baba'"))

        Driving(Sub()
                    SelectRow(mgr, "mama")
                    Press(mgr, "DataToolDelete")
                End Sub)
        Assert.Equal(0, CInt(Scalar("select count(*) from M_Sys_User where User_Account='mama'")))
        Assert.Equal(2, grid.RowCount)
        mgr.Close()
    End Sub
End Class

<Collection("Database")>
Public Class UserRightPartTests
    Inherits SystemPartTest

    <Fact>
    Public Sub GrantsARightThatThenAllowsOrRefusesTheUsersCommands()
        Execute("insert into M_Sys_User (User_Id, User_Account, User_Password, Member_Id, User_Type, User_Group, Remark, Enable_Flag) values (2, 'baba', '" & EncryptCodeFunc.md5("1234", 32) & "', '', '', 'parents', '', 1)")
        Dim frm As New Frm_User_Right_Setting()
        Driving(Sub()
                    frm.Show()
                    CType(Part(frm, "TabMain"), TabControl).SelectTab(1)
                    TypeIn(frm, "txtUserName", "baba")
                    Dim tree As TreeView = Part(frm, "TreeViewUserRight1")
                    Dim command As TreeNode = tree.Nodes.Find("Frm_User_Mgr.DataToolAdd_Add", True)(0)
                    Assert.Equal("Frm_User_Mgr", command.Parent.Name)
                    command.Checked = True
                    Press(frm, "CmdSaveContinue1")
                End Sub)
        frm.Close()
        Assert.Equal(1, CInt(Scalar("select count(*) from M_Sys_User_Right where User_Value='baba' and Item_Id='Frm_User_Mgr.DataToolAdd_Add'")))

        LoginName = "baba"
        Assert.True(UserInfo.User_Cmd_Operation_Allowed("DataToolAdd_Add", "Frm_User_Mgr"))
        Dim mgr As New Frm_User_Mgr()
        Dim opened As Boolean
        WhenShown("Frm_User_Edit") = Sub(f)
                                         opened = True
                                         Press(f, "CmdClose")
                                     End Sub
        Driving(Sub()
                    mgr.Show()
                    Press(mgr, "DataToolMidify")
                    Press(mgr, "DataToolAdd_Add")
                End Sub)
        mgr.Close()
        Assert.Contains("您没有执行此操作的权限。", Messages)
        Assert.True(opened)
    End Sub
End Class

<Collection("Database")>
Public Class PasswordAndLockPartTests
    Inherits SystemPartTest

    <Fact>
    Public Sub ChangesThePasswordAfterCheckingTheOldOne()
        Dim frm As New Frm_Password_Change()
        Driving(Sub()
                    frm.Show()
                    Assert.Equal("admin", CType(Part(frm, "txtUserName"), Control).Text)
                    TypeIn(frm, "txtOldPassword", "wrong")
                    TypeIn(frm, "txtNewPassword", "abcd")
                    TypeIn(frm, "txtConfirmPassword", "abcd")
                    Press(frm, "CmdConfirm")
                    TypeIn(frm, "txtOldPassword", "admin")
                    TypeIn(frm, "txtNewPassword", "abcd")
                    TypeIn(frm, "txtConfirmPassword", "abcd")
                    Press(frm, "CmdConfirm")
                End Sub)
        Assert.Contains("输入的原密码错误，请检查。", Messages)
        Assert.True(UserInfo.Check_Pwd_Flag("admin", "abcd"))
        Assert.False(UserInfo.Check_Pwd_Flag("admin", "admin"))
    End Sub

    ' Unlocking as the locked user ends in showing the main window (Frm_Main), which this test
    ' host does not start; the other user's unlock stops before it, at My_Encode.
    <Fact>
    Public Sub RefusesAWrongPasswordAndLetsOnlyARightedUserUnlock()
        Execute("insert into M_Sys_User (User_Id, User_Account, User_Password, Member_Id, User_Type, User_Group, Remark, Enable_Flag) values (2, 'mama', '" & EncryptCodeFunc.md5("1234", 32) & "', '', '', '', '', 1)")
        LoginName = "mama"
        Dim frm As New Frm_Lock_System()
        Driving(Sub()
                    frm.Show()
                    Assert.Equal("mama", CType(Part(frm, "txtUserName"), Control).Text)
                    TypeIn(frm, "txtPassword", "wrong")
                    Press(frm, "CmdConfirm")
                    Threading.Thread.Sleep(600)
                    TypeIn(frm, "txtUserName", "admin")
                    TypeIn(frm, "txtPassword", "admin")
                    Press(frm, "CmdConfirm")
                End Sub)
        Assert.Contains("不能解锁系统，原因：密码错误或无权解锁用户【mama】锁定的系统.", Messages)
        Assert.Contains("确定要以用户【admin】的身份解锁系统吗？", Messages)
        Assert.True(CBool(Part(frm, "SystemLocked")))
        ' clsEncryptCodeFunc.My_Encode cannot run (its key constants are encoded), so the other
        ' user's unlock ends in the code's own error message, the window still locked.
        Assert.Contains(Messages, Function(m) m.StartsWith("解锁系统时错误："))
        frm.IsCloseThisForm = True
        frm.Close()
    End Sub
End Class

<Collection("Database")>
Public Class BackupPartTests
    Inherits SystemPartTest

    <Fact>
    Public Sub BacksUpRestoresAndCompactsTheDatabase()
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "vall17_backup_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Dim frm As New Frm_Backup()
        Driving(Sub()
                    frm.Show()
                    TypeIn(frm, "txtFolderPath", "")
                    Press(frm, "CmdConfirmBackup")
                    TypeIn(frm, "txtFolderPath", folder)
                    Press(frm, "CmdConfirmBackup")
                End Sub)
        Assert.Contains("请先选择备份目录", Messages)
        Dim copies() As String = IO.Directory.GetFiles(folder, "HKSDB_*.jaltazo")
        Assert.Equal(1, copies.Length)
        Assert.Equal(New IO.FileInfo(DbFile).Length, New IO.FileInfo(copies(0)).Length)

        NoTo.Add("是否立即退出软件")
        Dim frm2 As New Frm_Backup()
        Driving(Sub()
                    frm2.Show()
                    CType(Part(frm2, "TabControlBackupRecovery"), TabControl).SelectTab(1)
                    TypeIn(frm2, "txtFilePath", copies(0))
                    CType(Part(frm2, "cbIamConfirm"), CheckBox).Checked = True
                    Press(frm2, "CmdConfirmRecovery")
                End Sub)
        Assert.True(IO.File.Exists(IO.Path.Combine(DbFolder, "HKSDB_recovery.jaltazo")))

        NoTo.Add("是否删除压缩前的副本")
        Dim frm3 As New Frm_Backup()
        Driving(Sub()
                    frm3.Show()
                    TypeIn(frm3, "txtFolderPath", folder)
                    Press(frm3, "btnCompactDB")
                End Sub)
        Assert.Equal(2, IO.Directory.GetFiles(folder).Length)
        Assert.True(IO.File.Exists(DbFile))
        IO.Directory.Delete(folder, True)
    End Sub
End Class

<Collection("Database")>
Public Class OptionsLogWelcomePartTests
    Inherits SystemPartTest

    <Fact>
    Public Sub ShowsTheStoredOptions()
        Dim frm As New Frm_System_Option()
        Driving(Sub() frm.Show())
        Assert.Equal("家庭账务首页", CType(Part(frm, "txtDefaultOpenWindow"), Control).Text)
        Assert.Equal(3D, CType(Part(frm, "NumericUpDownPayout"), NumericUpDown).Value)
        Assert.True(CType(Part(frm, "cbPlayBackgroundSoundOnStartup"), CheckBox).Checked)
        Assert.Equal("\DB\", CType(Part(frm, "txtBackupPath"), Control).Text)
        Assert.Equal("0.0135", CType(Part(frm, "txtCurrRateThreeMon"), Control).Text)
        ' Saving names its tables, fields and separators by hidden strings (StringTable.GetText), so
        ' it fails in the code's own way and the stored options stay as they were.
        Driving(Sub()
                    CType(Part(frm, "NumericUpDownPayout"), NumericUpDown).Value = 6
                    TypeIn(frm, "txtBackupPath", DbFolder)
                    Press(frm, "CmdConfirm")
                End Sub)
        Assert.Equal(1, CInt(Scalar("select count(*) from M_Sys_Option")))
        Assert.Equal(3, CInt(Scalar("select Payout_Display_Period from M_Sys_Option where Id=1")))
        frm.Close()
    End Sub

    <Fact>
    Public Sub ListsTheOperationLog()
        SystemLogRecord.Insert("用户管理", "打开")
        SystemLogRecord.Insert("家庭成员设置", "删除记录")
        Dim frm As New Frm_SystemLog_Mgr()
        Driving(Sub() frm.Show())
        Dim grid As DataGridView = Part(frm, "DataView")
        Assert.Equal(CInt(Scalar("select count(*) from SystemLog")), grid.RowCount)
        Assert.True(grid.Rows.Cast(Of DataGridViewRow)().Any(Function(r) CStr(r.Cells(3).Value) = "删除记录"))
        frm.Close()
    End Sub

    <Fact>
    Public Sub KeepsTheWelcomeFlag()
        Dim frm As New Frm_Welcome()
        Driving(Sub()
                    frm.Show()
                    CType(Part(frm, "cbAlwaysDisplay"), CheckBox).Checked = True
                    frm.Close()
                End Sub)
        Assert.Equal("True", Scalar("select Set_Value from Set_Info where Set_Name='Always_Display'"))
        Dim frm2 As New Frm_Welcome()
        Driving(Sub()
                    frm2.Show()
                    Assert.True(CType(Part(frm2, "cbAlwaysDisplay"), CheckBox).Checked)
                    CType(Part(frm2, "cbAlwaysDisplay"), CheckBox).Checked = False
                    frm2.Close()
                End Sub)
        Assert.Equal("False", Scalar("select Set_Value from Set_Info where Set_Name='Always_Display'"))
    End Sub
End Class

<Collection("Database")>
Public Class RegisterPartTests
    Inherits SystemPartTest

    <Fact>
    Public Sub ShowsTheProductNumberAndRefusesAWrongCode()
        Execute("update ProductReg_Setting set m_DeviceID='文本,family,', m_ProductNO='文本,family@example.com,' where ProductReg_='文本'")
        Dim frm As New Frm_ProductRegister()
        Driving(Sub()
                    frm.Show()
                    Assert.Equal(ProductRegInfo.Product_No, CType(Part(frm, "txtProductNo"), Control).Text)
                    TypeIn(frm, "txtAuthorizationNo", "")
                    Press(frm, "CmdRegister")
                    TypeIn(frm, "txtAuthorizationNo", "ABCD-1234")
                    Press(frm, "CmdRegister")
                End Sub)
        ' The check code (Load_Info) goes through clsEncryptCodeFunc.My_Encode, which cannot run:
        ' the load reports it and a code then is refused as missing the check code.
        Assert.Contains(Messages, Function(m) m.StartsWith("主窗体加载出现异常!"))
        Assert.Contains("授权认证码不能为空！", Messages)
        Assert.Contains("动态码不能为空！", Messages)
        Assert.DoesNotContain("注册成功！", Messages)
        Assert.False(ProductRegInfo.Product_Is_Registration())
        frm.Close()
    End Sub
End Class

<Collection("Database")>
Public Class FamilyMemberPartTests
    Inherits SystemPartTest

    Private Sub AddMembers()
        Execute("insert into M_Sys_Family (Member_Id, Member_Name, Member_Relation, Sex_Name, Birthday_Date, Centifate_No, Remark, Enable_Flag) values ('1', '爸爸', '本人', '男', '1980-05-01', '', '', 1)")
        Execute("insert into M_Sys_Family (Member_Id, Member_Name, Member_Relation, Sex_Name, Birthday_Date, Centifate_No, Remark, Enable_Flag) values ('2', '妈妈', '配偶', '女', '1982-08-15', '', '', 1)")
    End Sub

    <Fact>
    Public Sub ListsShowsAndDeletesMembersAndKeepsAddingBehindTheLicence()
        AddMembers()
        Dim mgr As New Frm_Family_Member_Mgr()
        Dim shownName As String = Nothing
        WhenShown("Frm_Family_Member_Edit") = Sub(f)
                                                  shownName = CType(Part(f, "txtName"), Control).Text
                                                  TypeIn(f, "txtRemark", "改过")
                                                  Press(f, "btnOK")
                                                  Press(f, "btnAction3")
                                              End Sub
        Driving(Sub()
                    mgr.Show()
                    Press(mgr, "DataToolAdd_Add")
                    CType(Part(mgr, "DataView"), DataGridView).Rows(1).Selected = True
                    Press(mgr, "DataToolMidify")
                End Sub)
        Dim grid As DataGridView = Part(mgr, "DataView")
        Assert.Equal(2, grid.RowCount)
        Assert.Equal("妈妈", CStr(grid.Rows(1).Cells(1).Value))
        Assert.Contains("软件尚未注册，不能添加新用户。", Messages)
        Assert.True("妈妈" = shownName, String.Join(" / ", Messages))
        ' The save names its table, fields and separators by hidden strings (Str_…), so it fails.
        Assert.Contains(Messages, Function(m) m.StartsWith("调整页面到第一个标签页的过程中，出错："))
        Assert.Equal("", Scalar("select Remark from M_Sys_Family where Member_Id='2'"))

        Driving(Sub()
                    grid.Rows(1).Selected = True
                    Press(mgr, "DataToolDelete")
                End Sub)
        Assert.Equal(1, CInt(Scalar("select count(*) from M_Sys_Family")))
        Assert.Equal(1, grid.RowCount)
        mgr.Close()
    End Sub
End Class

<Collection("Database")>
Public Class FeedbackMailPartTests
    Inherits SystemPartTest

    ' A mail sink on this machine: answers SMTP and keeps what it is sent.
    Private Shared Function StartSink(ByVal listener As Net.Sockets.TcpListener, ByVal received As Text.StringBuilder) As Threading.Thread
        Dim t As New Threading.Thread(Sub()
                                          Try
                                              Using client As Net.Sockets.TcpClient = listener.AcceptTcpClient()
                                                  Dim s As Net.Sockets.NetworkStream = client.GetStream()
                                                  Dim r As New IO.StreamReader(s)
                                                  Dim w As New IO.StreamWriter(s) With {.AutoFlush = True, .NewLine = vbCrLf}
                                                  w.WriteLine("220 sink")
                                                  Dim inData As Boolean
                                                  Do
                                                      Dim line As String = r.ReadLine()
                                                      If line Is Nothing Then Exit Do
                                                      If inData Then
                                                          If line = "." Then inData = False : w.WriteLine("250 ok") Else received.AppendLine(line)
                                                      ElseIf line.StartsWith("DATA") Then
                                                          inData = True : w.WriteLine("354 go")
                                                      ElseIf line.StartsWith("QUIT") Then
                                                          w.WriteLine("221 bye") : Exit Do
                                                      Else
                                                          w.WriteLine("250 ok")
                                                      End If
                                                  Loop
                                              End Using
                                          Catch ex As Exception
                                          End Try
                                      End Sub)
        t.IsBackground = True
        t.Start()
        Return t
    End Function

    <Fact>
    Public Sub SendsTheMessageToTheMailServerOfTheSettingAndRefusesAnEmptyAddress()
        Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        listener.Start()
        Dim port As Integer = CType(listener.LocalEndpoint, Net.IPEndPoint).Port
        Execute("delete from M_Sys_Info where Field_Name in ('SMTPMailServer', 'SMTPServerPort')")
        Execute("insert into M_Sys_Info (Field_Name, Filed_Value, Remark) values ('SMTPMailServer', '127.0.0.1', '')")
        Execute("insert into M_Sys_Info (Field_Name, Filed_Value, Remark) values ('SMTPServerPort', '" & port & "', '')")
        Dim received As New Text.StringBuilder()
        Dim sink As Threading.Thread = StartSink(listener, received)
        Dim frm As New Frm_Send_Email()
        Driving(Sub()
                    frm.Show()
                    TypeIn(frm, "txtSendName", "family@example.com")
                    TypeIn(frm, "txtPwd", "secret")
                    TypeIn(frm, "txtSubject", "意见")
                    TypeIn(frm, "txtBody", "home page")
                    Press(frm, "CmdSend")
                    TypeIn(frm, "txtReceiveName", "feedback@example.com")
                    Press(frm, "CmdSend")
                End Sub)
        sink.Join(5000)
        listener.Stop()
        Assert.Contains("收件人不能为空！", Messages)
        Assert.Contains("邮件发送成功！", Messages)
        Assert.Contains("To: feedback@example.com", received.ToString())
    End Sub
End Class
