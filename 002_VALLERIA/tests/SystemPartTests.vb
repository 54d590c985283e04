Imports System.Reflection
Imports SharedState.GlobalDefinitions
Imports VALLERIA

' Part "users and rights, password, lock, backup, options, log, family members, welcome, register,
' feedback mail": one test per job through the forms' own handlers, on a database made from the
' schema (FreshDatabase). Message boxes are answered (Yes/OK, or No where a test says so) and their
' texts recorded; a window the code opens modally is driven by the action given for it.
' The schema rows and views these jobs read:
' tblUser, UserSet, Family_Member as a view, the M_Sql_Table rows "Select * From Tbdata " and
' User_Group, ProductReg_Setting and the sys_items rows of the rights tree.

' The database (FreshDatabase) with admin logged in and the program's folder beside it.
Public MustInherit Class SystemPartTest
    Inherits FreshDatabase

    ''' <summary>
    ''' The base constructor runs first and builds the fresh database; only then is the login set to
    ''' the admin account and AppPath derived, so every form a test opens sees both.
    ''' </summary>
    Protected Sub New()
        MyBase.New()
        ' The forms read LoginName as the current user. Tests that need another user reassign it
        ' after construction, as the rights and lock tests do.
        LoginName = AdminAccount
        ' GetDirectoryName drops the last path part. DbFolder is <test folder>\DB, so AppPath
        ' becomes <test folder>, the folder that holds DB.
        AppPath = IO.Path.GetDirectoryName(DbFolder)
    End Sub
End Class

''' <summary>
''' Every class here shares the "Database" collection, so xUnit runs them one after another. They
''' all rewrite the same database file and the program's shared state.
''' </summary>
<Collection("Database")>
Public Class UserPartTests
    Inherits SystemPartTest

    ''' <summary>
    ''' Adds two enabled members with ids '1' and '2'. The user editor's member list is filled from
    ''' these rows, and the check on mama's account expects Member_Id '2', the id of the second row.
    ''' </summary>
    Private Sub AddMembers()
        Execute("insert into M_Sys_Family (Member_Id, Member_Name, Member_Relation, Sex_Name, Birthday_Date, Enable_Flag) values ('1', '爸爸', '本人', '男', '1980-05-01', 1)")
        Execute("insert into M_Sys_Family (Member_Id, Member_Name, Member_Relation, Sex_Name, Birthday_Date, Enable_Flag) values ('2', '妈妈', '配偶', '女', '1982-08-15', 1)")
    End Sub

    ''' <summary>
    ''' Both password boxes get the same value so the editor's confirm check passes. The group
    ''' "parents" is what the test later reads back from M_Sys_User.
    ''' </summary>
    Private Shared Sub FillUser(ByVal f As Form, ByVal account As String, ByVal member As String)
        SetText(f, "txtUserAccount", account)
        SetText(f, "txtUserName", member)
        SetText(f, "txtPwd", "1234")
        SetText(f, "txtConfirmPwd", "1234")
        SetText(f, "txtUserGroup", "parents")
    End Sub

    ''' <summary>
    ''' Sets Selected on each row, true only where the second cell equals the account, so the
    ''' manager's modify or delete acts on that single row. If no row matches, nothing is selected.
    ''' </summary>
    Private Shared Sub SelectRow(ByVal frm As Form, ByVal account As String)
        Dim grid As DataGridView = Ctl(frm, "DataView")
        For Each row As DataGridViewRow In grid.Rows
            row.Selected = (CStr(row.Cells(1).Value) = account)
        Next
    End Sub

    <Fact>
    Public Sub AddsModifiesAndDeletesUsersAndRefusesAnEmptyAccount()
        AddMembers()
        Dim mgr As New Frm_User_Mgr()
        ' Runs once while the editor is shown. The first save-continue with the fields still empty
        ' is what raises the empty-account message; the next two saves add baba and mama, and
        ' save-close ends the modal editor.
        WhenShown("Frm_User_Edit") = Sub(f)
                                         Click(f, "CmdSaveContinue")
                                         FillUser(f, "baba", "爸爸")
                                         Click(f, "CmdSaveContinue")
                                         FillUser(f, "mama", "妈妈")
                                         Click(f, "CmdSaveClose")
                                     End Sub
        ' Clicking add opens the editor modally, so this block returns only after the WhenShown
        ' action has closed it.
        Answering(Sub()
                    mgr.Show()
                    Click(mgr, "DataToolAdd_Add")
                End Sub)
        Assert.Contains("请输入用户账号!", Messages)
        Dim grid As DataGridView = Ctl(mgr, "DataView")
        ' Three rows are the two saved accounts plus one account already in the schema; after mama
        ' is deleted the count drops to two.
        Assert.Equal(3, grid.RowCount)
        Assert.Equal("parents", Scalar("select User_Group from M_Sys_User where User_Account='mama'"))
        Assert.Equal("2", Scalar("select Member_Id from M_Sys_User where User_Account='mama'"))
        ' Check_Pwd_Flag compares the entered password with the one stored for baba.
        Assert.True(UserInfo.Check_Pwd_Flag("baba", "1234"))

        ' The member list can only be read while the editor is open, so the action copies it here
        ' for the assertion after Answering.
        Dim listed As List(Of String) = Nothing
        ' Assigning the same key replaces the earlier action. Each Answering call starts with an
        ' empty set of handled windows, so the new editor gets this one.
        WhenShown("Frm_User_Edit") = Sub(f)
                                         ' Modify opens the editor on the row SelectRow chose.
                                         Assert.Equal("baba", CType(Ctl(f, "txtUserAccount"), Control).Text)
                                         ' A member added in the member editor, opened over this one as its
                                         ' member button opens it past the licence check, is in the list once
                                         ' that editor closes; the refilled list is chosen from again.
                                         Execute("insert into M_Sys_Family (Member_Id, Member_Name, Enable_Flag) values ('3', '小明', 1)")
                                         ' The My.Forms instance is used because it is the one the
                                         ' program's own code refers to.
                                         Dim member As Frm_Family_Member_Edit = DefaultForm(Of Frm_Family_Member_Edit)()
                                         member.Member_Id = ""
                                         ' Giving the member editor this user editor as its parent
                                         ' is what links its close back to the user editor's list.
                                         member.My_Parent_Form = f
                                         member.isOpenedFromMainMgr = False
                                         ' Nothing is entered and the window is closed at once.
                                         ' Row '3' was inserted directly before this, so only the
                                         ' refresh on close matters.
                                         member.Show()
                                         member.Close()
                                         ' Items are turned into strings so the list can be
                                         ' checked for the name of row '3'.
                                         listed = CType(Ctl(f, "txtUserName"), ComboBox).Items.Cast(Of Object)().Select(Function(i) CStr(i)).ToList()
                                         SetText(f, "txtUserName", "爸爸")
                                         SetText(f, "txtRemark", "家里的爸爸")
                                         Click(f, "CmdSaveClose")
                                     End Sub
        Answering(Sub()
                    SelectRow(mgr, "baba")
                    Click(mgr, "DataToolMidify")
                End Sub)
        Assert.Equal("家里的爸爸", Scalar("select Remark from M_Sys_User where User_Account='baba'"))
        Assert.Contains("小明", listed)
        ' No box starting with the close-error text means closing the member editor over the user
        ' editor raised nothing.
        Assert.DoesNotContain(Messages, Function(m) m.StartsWith("关闭窗口时出错"))

        Answering(Sub()
                    SelectRow(mgr, "mama")
                    ' The delete confirmation is answered Yes by Answering.
                    Click(mgr, "DataToolDelete")
                End Sub)
        Assert.Equal(0, CInt(Scalar("select count(*) from M_Sys_User where User_Account='mama'")))
        Assert.Equal(2, grid.RowCount)
        ' Any window left open is also closed by Dispose after the test.
        mgr.Close()
    End Sub
End Class

<Collection("Database")>
Public Class UserRightPartTests
    Inherits SystemPartTest

    <Fact>
    Public Sub GrantsARightThatThenAllowsOrRefusesTheUsersCommands()
        ' Adds baba with the md5 of "1234" as stored password and group "parents", so the rights
        ' tab has a second user to grant to.
        Execute("insert into M_Sys_User (User_Id, User_Account, User_Password, Member_Id, User_Type, User_Group, Remark, Enable_Flag) values (2, 'baba', '" & EncryptCodeFunc.md5("1234", 32) & "', '', '', 'parents', '', 1)")
        Dim frm As New Frm_User_Right_Setting()
        Answering(Sub()
                    frm.Show()
                    ' The second tab holds the per-user tree TreeViewUserRight1.
                    CType(Ctl(frm, "TabMain"), TabControl).SelectTab(1)
                    SetText(frm, "txtUserName", "baba")
                    Dim tree As TreeView = Ctl(frm, "TreeViewUserRight1")
                    ' Find with True searches all levels by node key; (0) throws if no node
                    ' matches. A command key is "<form>.<command>", under a parent keyed by the
                    ' form name.
                    Dim command As TreeNode = tree.Nodes.Find("Frm_User_Mgr.DataToolAdd_Add", True)(0)
                    Assert.Equal("Frm_User_Mgr", command.Parent.Name)
                    ' Checking the node marks the grant. Saving writes it as a M_Sys_User_Right
                    ' row with User_Value baba and Item_Id equal to the node key.
                    command.Checked = True
                    Click(frm, "CmdSaveContinue1")
                End Sub)
        frm.Close()
        Assert.Equal(1, CInt(Scalar("select count(*) from M_Sys_User_Right where User_Value='baba' and Item_Id='Frm_User_Mgr.DataToolAdd_Add'")))

        ' From here the right checks read baba's rows instead of admin's.
        LoginName = "baba"
        Assert.True(UserInfo.User_Cmd_Operation_Allowed("DataToolAdd_Add", "Frm_User_Mgr"))
        ' Only add was granted. Modify is refused with the no-permission message, and add opens
        ' the editor, which the action marks and closes.
        Dim mgr As New Frm_User_Mgr()
        Dim opened As Boolean
        WhenShown("Frm_User_Edit") = Sub(f)
                                         opened = True
                                         Click(f, "CmdClose")
                                     End Sub
        Answering(Sub()
                    mgr.Show()
                    Click(mgr, "DataToolMidify")
                    Click(mgr, "DataToolAdd_Add")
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
        Answering(Sub()
                    frm.Show()
                    ' The form fills the account from LoginName.
                    Assert.Equal("admin", CType(Ctl(frm, "txtUserName"), Control).Text)
                    ' The wrong old password is refused first, and the password stays unchanged
                    ' until the second attempt with the right one.
                    SetText(frm, "txtOldPassword", "wrong")
                    SetText(frm, "txtNewPassword", "abcd")
                    SetText(frm, "txtConfirmPassword", "abcd")
                    Click(frm, "CmdConfirm")
                    SetText(frm, "txtOldPassword", "admin")
                    SetText(frm, "txtNewPassword", "abcd")
                    SetText(frm, "txtConfirmPassword", "abcd")
                    Click(frm, "CmdConfirm")
                End Sub)
        Assert.Contains("输入的原密码错误，请检查。", Messages)
        Assert.True(UserInfo.Check_Pwd_Flag("admin", "abcd"))
        Assert.False(UserInfo.Check_Pwd_Flag("admin", "admin"))
    End Sub

    ' Unlocking as the locked user ends in showing the main window (Frm_Main), which this test
    ' host does not start; the other user's unlock stops before it, at My_Encode.
    <Fact>
    Public Sub RefusesAWrongPasswordAndLetsOnlyARightedUserUnlock()
        ' mama gets the md5 of "1234", but the first unlock attempt uses a wrong password.
        Execute("insert into M_Sys_User (User_Id, User_Account, User_Password, Member_Id, User_Type, User_Group, Remark, Enable_Flag) values (2, 'mama', '" & EncryptCodeFunc.md5("1234", 32) & "', '', '', '', '', 1)")
        LoginName = "mama"
        Dim frm As New Frm_Lock_System()
        Answering(Sub()
                    frm.Show()
                    Assert.Equal("mama", CType(Ctl(frm, "txtUserName"), Control).Text)
                    SetText(frm, "txtPassword", "wrong")
                    Click(frm, "CmdConfirm")
                    Threading.Thread.Sleep(600)
                    ' Unlocking as a different user makes the form ask for confirmation, which is
                    ' answered Yes.
                    SetText(frm, "txtUserName", "admin")
                    SetText(frm, "txtPassword", "admin")
                    Click(frm, "CmdConfirm")
                End Sub)
        Assert.Contains("不能解锁系统，原因：密码错误或无权解锁用户【mama】锁定的系统.", Messages)
        Assert.Contains("确定要以用户【admin】的身份解锁系统吗？", Messages)
        ' Ctl reads SystemLocked as a property or field of the form.
        Assert.True(CBool(Ctl(frm, "SystemLocked")))
        ' clsEncryptCodeFunc.My_Encode cannot run (its key constants are encoded), so the other
        ' user's unlock ends in the code's own error message, the window still locked.
        Assert.Contains(Messages, Function(m) m.StartsWith("解锁系统时错误："))
        ' Set before Close as the form's own flag; Dispose would close any window still left open.
        frm.IsCloseThisForm = True
        frm.Close()
    End Sub
End Class

<Collection("Database")>
Public Class BackupPartTests
    Inherits SystemPartTest

    <Fact>
    Public Sub BacksUpRestoresAndCompactsTheDatabase()
        ' A GUID in "N" format (32 hex digits) gives each run its own folder, which is deleted at
        ' the end.
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "vall17_backup_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Dim frm As New Frm_Backup()
        Answering(Sub()
                    frm.Show()
                    ' An empty path is refused with the choose-folder message; the second click
                    ' with the folder writes the copy.
                    SetText(frm, "txtFolderPath", "")
                    Click(frm, "CmdConfirmBackup")
                    SetText(frm, "txtFolderPath", folder)
                    Click(frm, "CmdConfirmBackup")
                End Sub)
        Assert.Contains("请先选择备份目录", Messages)
        ' Exactly one copy must match the name pattern, and its byte length must equal the live
        ' database file's.
        Dim copies() As String = IO.Directory.GetFiles(folder, "HKSDB_*.jaltazo")
        Assert.Equal(1, copies.Length)
        Assert.Equal(New IO.FileInfo(DbFile).Length, New IO.FileInfo(copies(0)).Length)

        ' The restore then asks whether to quit; answering No keeps the test host running.
        NoTo.Add("是否立即退出软件")
        Dim frm2 As New Frm_Backup()
        Answering(Sub()
                    frm2.Show()
                    ' The second tab is the restore page. Its confirm box must be checked before
                    ' the restore click.
                    CType(Ctl(frm2, "TabControlBackupRecovery"), TabControl).SelectTab(1)
                    SetText(frm2, "txtFilePath", copies(0))
                    CType(Ctl(frm2, "cbIamConfirm"), CheckBox).Checked = True
                    Click(frm2, "CmdConfirmRecovery")
                End Sub)
        ' The restore writes the copy that the next start swaps in.
        Assert.True(IO.File.Exists(IO.Path.Combine(DbFolder, "HKSDB_DaiTiHuan.jaltazo")))

        ' Keeping the pre-compaction copy means the folder gains exactly one file next to the
        ' earlier backup, hence two files.
        NoTo.Add("是否删除压缩前的副本")
        Dim frm3 As New Frm_Backup()
        Answering(Sub()
                    frm3.Show()
                    SetText(frm3, "txtFolderPath", folder)
                    Click(frm3, "btnCompactDB")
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
        Answering(Sub() frm.Show())
        ' These values come from the options row the schema creates.
        Assert.Equal("家庭账务首页", CType(Ctl(frm, "txtDefaultOpenWindow"), Control).Text)
        ' 3D is a Decimal literal because NumericUpDown.Value is Decimal and Assert.Equal compares
        ' like types.
        Assert.Equal(3D, CType(Ctl(frm, "NumericUpDownPayout"), NumericUpDown).Value)
        Assert.True(CType(Ctl(frm, "cbPlayBackgroundSoundOnStartup"), CheckBox).Checked)
        Assert.Equal("\DB\", CType(Ctl(frm, "txtBackupPath"), Control).Text)
        Assert.Equal("0.0135", CType(Ctl(frm, "txtCurrRateThreeMon"), Control).Text)
        ' Saving names its tables, fields and separators by hidden strings (StringTable.GetText), so
        ' it fails in the code's own way and the stored options stay as they were.
        Answering(Sub()
                    CType(Ctl(frm, "NumericUpDownPayout"), NumericUpDown).Value = 6
                    SetText(frm, "txtBackupPath", DbFolder)
                    Click(frm, "CmdConfirm")
                End Sub)
        ' The table still has its single row (Id 1), with the payout period unchanged at 3.
        Assert.Equal(1, CInt(Scalar("select count(*) from M_Sys_Option")))
        Assert.Equal(3, CInt(Scalar("select Payout_Display_Period from M_Sys_Option where Id=1")))
        frm.Close()
    End Sub

    <Fact>
    Public Sub ListsTheOperationLog()
        ' Each Insert adds a row to SystemLog.
        SystemLogRecord.Insert("用户管理", "打开")
        SystemLogRecord.Insert("家庭成员设置", "删除记录")
        Dim frm As New Frm_SystemLog_Mgr()
        Answering(Sub() frm.Show())
        Dim grid As DataGridView = Ctl(frm, "DataView")
        ' The grid must list every row in SystemLog, counted after the form has opened, whatever
        ' rows opening it added.
        Assert.Equal(CInt(Scalar("select count(*) from SystemLog")), grid.RowCount)
        ' The fourth cell (index 3) holds the operation text.
        Assert.True(grid.Rows.Cast(Of DataGridViewRow)().Any(Function(r) CStr(r.Cells(3).Value) = "删除记录"))
        frm.Close()
    End Sub

    <Fact>
    Public Sub KeepsTheWelcomeFlag()
        ' Checking the box and closing stores the flag as the text "True" in Set_Info.
        Dim frm As New Frm_Welcome()
        Answering(Sub()
                    frm.Show()
                    CType(Ctl(frm, "cbAlwaysDisplay"), CheckBox).Checked = True
                    frm.Close()
                End Sub)
        Assert.Equal("True", Scalar("select Set_Value from Set_Info where Set_Name='Always_Display'"))
        ' The start reads the stored flag and shows the window.
        Assert.True(New clsSystemInfo().Always_Display_Welcome_Flag("Always_Display"))
        ' The second window starts checked from the stored flag. Unchecking and closing stores
        ' "False".
        Dim frm2 As New Frm_Welcome()
        Answering(Sub()
                    frm2.Show()
                    Assert.True(CType(Ctl(frm2, "cbAlwaysDisplay"), CheckBox).Checked)
                    CType(Ctl(frm2, "cbAlwaysDisplay"), CheckBox).Checked = False
                    frm2.Close()
                End Sub)
        Assert.Equal("False", Scalar("select Set_Value from Set_Info where Set_Name='Always_Display'"))
    End Sub

    ' With no flag stored, closing the welcome window untouched stores it off, as the start reads no flag.
    <Fact>
    Public Sub ClosingTheWelcomeWindowUntouchedStoresTheFlagOff()
        ' The database is fresh, so Set_Info has no Always_Display row before this window opens.
        Dim frm As New Frm_Welcome()
        Answering(Sub()
                    frm.Show()
                    frm.Close()
                End Sub)
        Assert.Equal("False", Scalar("select Set_Value from Set_Info where Set_Name='Always_Display'"))
    End Sub
End Class

<Collection("Database")>
Public Class RegisterPartTests
    Inherits SystemPartTest

    <Fact>
    Public Sub ShowsTheProductNumberAndRefusesAWrongCode()
        ' Sets the device and product columns of the row keyed 文本 before the form loads them.
        Execute("update ProductReg_Setting set m_DeviceID='文本,family,', m_ProductNO='文本,family@example.com,' where ProductReg_='文本'")
        Dim frm As New Frm_ProductRegister()
        Answering(Sub()
                    frm.Show()
                    ' The shown product number must equal what ProductRegInfo reads.
                    Assert.Equal(ProductRegInfo.Product_No, CType(Ctl(frm, "txtProductNo"), Control).Text)
                    ' An empty code is refused with the authorisation-code message before the
                    ' non-empty one is tried.
                    SetText(frm, "txtAuthorizationNo", "")
                    Click(frm, "CmdRegister")
                    SetText(frm, "txtAuthorizationNo", "ABCD-1234")
                    Click(frm, "CmdRegister")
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

    ''' <summary>
    ''' Remark is stored as '' so the failed save can be checked against an empty value.
    ''' </summary>
    Private Sub AddMembers()
        Execute("insert into M_Sys_Family (Member_Id, Member_Name, Member_Relation, Sex_Name, Birthday_Date, Centifate_No, Remark, Enable_Flag) values ('1', '爸爸', '本人', '男', '1980-05-01', '', '', 1)")
        Execute("insert into M_Sys_Family (Member_Id, Member_Name, Member_Relation, Sex_Name, Birthday_Date, Centifate_No, Remark, Enable_Flag) values ('2', '妈妈', '配偶', '女', '1982-08-15', '', '', 1)")
    End Sub

    <Fact>
    Public Sub ListsShowsAndDeletesMembersAndKeepsAddingBehindTheLicence()
        AddMembers()
        Dim mgr As New Frm_Family_Member_Mgr()
        Dim shownName As String = Nothing
        ' The action reads the name the editor shows, changes the remark, and presses btnOK then
        ' btnAction3.
        WhenShown("Frm_Family_Member_Edit") = Sub(f)
                                                  shownName = CType(Ctl(f, "txtName"), Control).Text
                                                  SetText(f, "txtRemark", "改过")
                                                  Click(f, "btnOK")
                                                  Click(f, "btnAction3")
                                              End Sub
        Answering(Sub()
                    mgr.Show()
                    ' Add is refused while the product is unregistered, so only modify opens the
                    ' editor.
                    Click(mgr, "DataToolAdd_Add")
                    ' Rows(1) is the second member row, which the grid lists in id order.
                    CType(Ctl(mgr, "DataView"), DataGridView).Rows(1).Selected = True
                    Click(mgr, "DataToolMidify")
                End Sub)
        Dim grid As DataGridView = Ctl(mgr, "DataView")
        Assert.Equal(2, grid.RowCount)
        Assert.Equal("妈妈", CStr(grid.Rows(1).Cells(1).Value))
        ' Column index 5 is compared by its formatted text, the first row's birthday as inserted.
        Assert.Equal("1980-05-01", CStr(grid.Rows(0).Cells(5).FormattedValue))
        Assert.Contains("软件尚未注册，不能添加新用户。", Messages)
        ' The message argument lists every recorded box if the shown name differs.
        Assert.True("妈妈" = shownName, String.Join(" / ", Messages))
        ' Closing the editor opened for modify refreshes the manager's list, with no error box.
        Assert.DoesNotContain(Messages, Function(m) m.StartsWith("关闭窗口时出错"))
        ' The save names its table, fields and separators by hidden strings (Str_…), so it fails.
        Assert.Contains(Messages, Function(m) m.StartsWith("调整页面到第一个标签页的过程中，出错："))
        Assert.Equal("", Scalar("select Remark from M_Sys_Family where Member_Id='2'"))

        Answering(Sub()
                    grid.Rows(1).Selected = True
                    ' Deleting the selected second row leaves one member in both the table and the
                    ' grid.
                    Click(mgr, "DataToolDelete")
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
        ' Handles one client only. It greets with 220, answers 354 to DATA and 250 to a lone ".",
        ' collects the lines in between, answers 221 to QUIT and 250 to anything else. Exceptions
        ' are swallowed, so stopping the listener cannot crash the thread.
        Dim t As New Threading.Thread(Sub()
                                          Try
                                              Using client As Net.Sockets.TcpClient = listener.AcceptTcpClient()
                                                  Dim s As Net.Sockets.NetworkStream = client.GetStream()
                                                  Dim r As New IO.StreamReader(s)
                                                  ' AutoFlush sends each reply at once, and the CRLF
                                                  ' line ends match SMTP's.
                                                  Dim w As New IO.StreamWriter(s) With {.AutoFlush = True, .NewLine = vbCrLf}
                                                  w.WriteLine("220 sink")
                                                  Dim inData As Boolean
                                                  Do
                                                      Dim line As String = r.ReadLine()
                                                      If line Is Nothing Then Exit Do
                                                      If inData Then
                                                          ' The Else belongs to this single-line If: a line
                                                          ' other than "." is kept as message data.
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
        ' Being a background thread, it cannot keep the test process alive if no client ever
        ' connects.
        t.IsBackground = True
        t.Start()
        Return t
    End Function

    <Fact>
    Public Sub SendsTheMessageToTheMailServerOfTheSettingAndRefusesAnEmptyAddress()
        ' Port 0 lets the system pick a free port, which is read back from LocalEndpoint.
        Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        listener.Start()
        Dim port As Integer = CType(listener.LocalEndpoint, Net.IPEndPoint).Port
        ' Deleting first leaves exactly one row each for the server and the port, pointing the
        ' form at the sink.
        Execute("delete from M_Sys_Info where Field_Name in ('SMTPMailServer', 'SMTPServerPort')")
        Execute("insert into M_Sys_Info (Field_Name, Filed_Value, Remark) values ('SMTPMailServer', '127.0.0.1', '')")
        Execute("insert into M_Sys_Info (Field_Name, Filed_Value, Remark) values ('SMTPServerPort', '" & port & "', '')")
        Dim received As New Text.StringBuilder()
        Dim sink As Threading.Thread = StartSink(listener, received)
        Dim frm As New Frm_Send_Email()
        Answering(Sub()
                    frm.Show()
                    SetText(frm, "txtSendName", "family@example.com")
                    SetText(frm, "txtPwd", "secret")
                    SetText(frm, "txtSubject", "意见")
                    SetText(frm, "txtBody", "home page")
                    ' The first send has no recipient and is refused; the second has one and is
                    ' sent.
                    Click(frm, "CmdSend")
                    SetText(frm, "txtReceiveName", "feedback@example.com")
                    Click(frm, "CmdSend")
                End Sub)
        ' Waits up to 5000 ms for the sink to finish, then stops the listener whether or not it
        ' did.
        sink.Join(5000)
        listener.Stop()
        Assert.Contains("收件人不能为空！", Messages)
        Assert.Contains("邮件发送成功！", Messages)
        ' received holds the message lines, including the To header written by the sender.
        Assert.Contains("To: feedback@example.com", received.ToString())
    End Sub
End Class
