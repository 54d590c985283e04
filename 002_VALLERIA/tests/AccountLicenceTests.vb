Imports VALLERIA

' Accounts and rights (clsUserInfo) and the licence (clsProductRegInfo) on a database made from the
' schema, whose first user is admin / admin. No message box is expected on these paths.

<Collection("Database")>
Public Class UserInfoTests
    Inherits FreshDatabase

    ''' <summary>
    ''' Hashes the same way clsUserInfo stores passwords, so the results can be compared with the
    ''' column directly.
    ''' </summary>
    Private Shared Function Md5(ByVal text As String) As String
        Return SharedState.GlobalDefinitions.EncryptCodeFunc.md5(text, 32)
    End Function

    ' A second account saved the way Frm_User_Edit saves one, in group 家人.
    Private Shared Sub AddUser(ByVal account As String, ByVal pwd As String, ByVal enabled As Boolean)
        Dim users As clsUserInfo = SharedState.GlobalDefinitions.UserInfo
        Dim id As String = users.Get_New_Id()
        ' The values are pipe-separated in FieldsUser order; empty segments leave those fields
        ' blank, and enabled is written as its Boolean text.
        users.Save_Data("M_Sys_User", "User_Id", SharedState.GlobalDefinitions.FieldsUser, id & "|" & account & "|" & Md5(pwd) & "|||家人||" & enabled & "|admin|2024-01-01|admin|2024-01-01", id, "", "", False)
    End Sub

    <Fact>
    Public Sub AccountLogsInWithItsPasswordOnlyWhileEnabled()
        Dim users As New clsUserInfo
        ' Answering records every message box raised inside it. The assertion after it checks that
        ' none appeared.
        Answering(Sub()
                      Assert.True(users.CheckUserAccountDirected("admin", Md5("admin")))
                      Assert.False(users.CheckUserAccountDirected("admin", Md5("wrong")))
                      Assert.False(users.CheckUserAccountDirected("nobody", Md5("admin")))
                      AddUser("guest", "guest1", False)
                      ' The seeded admin holds id 1, so Get_New_Id hands out "2".
                      Assert.Equal("2", users.Get_User_Id("guest"))
                      ' The password is right but the account is disabled, so it fails. Setting
                      ' the flag directly in the next step makes the same call pass.
                      Assert.False(users.CheckUserAccountDirected("guest", Md5("guest1")))
                      Execute("update M_Sys_User set Enable_Flag = 1 where User_Account = 'guest'")
                      Assert.True(users.CheckUserAccountDirected("guest", Md5("guest1")))
                  End Sub)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub PasswordModifyReplacesTheOldPassword()
        Dim users As New clsUserInfo
        Answering(Sub()
                      users.Password_Modify("admin", "s3cret")
                      ' The old password no longer matches once the new hash is written.
                      Assert.False(users.Check_Pwd_Flag("admin", "admin"))
                      Assert.True(users.Check_Pwd_Flag("admin", "s3cret"))
                  End Sub)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub RightsComeFromTheAccountOrItsGroupAndAdminHoldsAll()
        Dim users As New clsUserInfo
        Answering(Sub()
                      AddUser("guest", "guest1", True)
                      ' Rights are checked against SharedState's LoginName, so the test switches
                      ' the logged-in user there.
                      SharedState.GlobalDefinitions.LoginName = "guest"
                      Assert.False(users.User_Operation_Allowed("Frm_Payout_Mgr"))
                      ' The first row grants the form to guest's group, and the second grants one
                      ' command to guest directly.
                      Execute("insert into M_Sys_User_Right (User_Value, Item_Id) values ('家人', 'Frm_Payout_Mgr')")
                      Execute("insert into M_Sys_User_Right (User_Value, Item_Id) values ('guest', 'Frm_Payout_Mgr.btn_Add')")
                      Assert.True(users.User_Operation_Allowed("Frm_Payout_Mgr"))
                      Assert.True(users.User_Cmd_Operation_Allowed("btn_Add", "Frm_Payout_Mgr"))
                      ' btn_Delete has no row of its own, and the form-level right does not cover
                      ' it.
                      Assert.False(users.User_Cmd_Operation_Allowed("btn_Delete", "Frm_Payout_Mgr"))
                      Assert.False(users.User_Operation_Allowed("Frm_Income_Mgr"))
                      SharedState.GlobalDefinitions.LoginName = "admin"
                      ' Admin holds the command without any row in M_Sys_User_Right.
                      Assert.True(users.User_Cmd_Operation_Allowed("btn_Delete", "Frm_Income_Mgr"))
                  End Sub)
        Assert.Empty(Messages)
    End Sub
End Class

<Collection("Database")>
Public Class ProductRegInfoTests
    Inherits FreshDatabase

    <Fact>
    Public Sub FreshInstallIsUnregisteredAndAStoredCodeDoesNotPass()
        Dim reg As New clsProductRegInfo
        Answering(Sub()
                      reg.Product_No_Generated()
                      Assert.False(reg.Product_Is_Registration())
                      Assert.False(reg.Is_Product_Trial_Flag)
                      reg.Input_Authorization_Info_Db("family", reg.Product_No, "ABCD-1234")
                      ' A stored authorization code alone does not register the product, although
                      ' it is kept and read back as auth_id.
                      Assert.False(reg.Product_Is_Registration())
                      Assert.Equal("ABCD-1234", reg.auth_id)
                  End Sub)
        Assert.Empty(Messages)
    End Sub

    ' 帮助 → 产品注册 through Frm_Main's handler: the window loads the stored register details. (Its
    ' check code, Load_Info, needs the hidden RSA keys and says so in a box of its own.)
    <Fact>
    Public Sub RegisterWindowLoadsItsDetailsFromTheMenuAndStaysUnregistered()
        Answering(Sub()
                      Using main As New Frm_Main()
                          ' Clicks the menu item, which runs Frm_Main's own handler; the default
                          ' register form must then be visible.
                          Click(main, "MenuResgister")
                      End Using
                      Assert.True(DefaultForm(Of Frm_ProductRegister)().Visible)
                      Assert.False(New clsProductRegInfo().Product_Is_Registration())
                  End Sub)
        ' Only the register-information box is ruled out here, because Load_Info may show boxes of
        ' its own.
        Assert.DoesNotContain(Messages, Function(m) m.StartsWith("软件注册信息"))
    End Sub
End Class
