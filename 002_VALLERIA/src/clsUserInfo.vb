''' <summary>
''' Accounts (table M_Sys_User, columns GlobalDefinitions.FieldsUser) and their rights (table
''' M_Sys_User_Right: one row per User_Value, a user account or group, and Item_Id, a form name or
''' form name "." command name). The account GlobalDefinitions.AdminAccount holds every right.
''' Passwords are stored as clsEncryptCodeFunc.md5(password, 32).
''' </summary>
Public Class clsUserInfo
    Inherits clsDatabaseLink

    '检查账号及密码(md5)是否正确且账号已启用
    Public Function CheckUserAccountDirected(ByVal User_Account As Object, ByVal Pwd_Md5 As Object) As Boolean
        Dim rsUser As ADODB.Recordset
        Dim EnableFlag As Object

        ' Stays False for an unknown account, a wrong hash, or an Enable_Flag that is NULL.
        CheckUserAccountDirected = False
        rsUser = QueryExt("select User_Password, Enable_Flag from M_Sys_User where User_Account='" & SqlValue(User_Account) & "'")
        If Not rsUser.EOF Then
            EnableFlag = rsUser.Fields("Enable_Flag").Value
            ' Both sides have "" appended so that a NULL stored password compares as text and does
            ' not throw.
            If (rsUser.Fields("User_Password").Value & "" = Pwd_Md5 & "") And Not IsDBNull(EnableFlag) Then
                CheckUserAccountDirected = CBool(EnableFlag)
            End If
        End If
        ' Each lookup in this class opens its own recordset and then closes it and disconnects
        ' before returning.
        rsUser.Close()
        rsUser = Nothing
        DbDisconnect()
    End Function

    '检查账号的密码是否正确
    Public Function Check_Pwd_Flag(ByVal User_Account As Object, ByVal Pwd As Object) As Boolean
        ' Pwd & "" turns Nothing into "", so Nothing and an empty password produce the same hash.
        Return CheckUserAccountDirected(User_Account, SharedState.EncryptCodeFunc.md5(Pwd & "", 32))
    End Function

    '修改密码
    Public Sub Password_Modify(ByVal User_Account As Object, ByVal Pwd As Object)
        SqlExt("update M_Sys_User set User_Password='" & SqlValue(SharedState.EncryptCodeFunc.md5(Pwd & "", 32)) & "' where User_Account='" & SqlValue(User_Account) & "'")
    End Sub

    '清空密码(之后以空密码登录)
    Public Sub Password_Clear(ByVal User_Account As Object)
        ' This stores md5("") rather than an empty column, so a later Check_Pwd_Flag with ""
        ' matches it.
        Password_Modify(User_Account, "")
    End Sub

    '当前登录用户是否可以打开指定窗体
    Public Function User_Operation_Allowed(ByVal Form_Name As String) As Boolean
        Return User_Right_Exists(SharedState.LoginName, Form_Name)
    End Function

    '当前登录用户是否可以执行指定窗体中的命令
    Public Function User_Cmd_Operation_Allowed(ByVal Cmd_Name As String, ByVal Form_Name As String) As Boolean
        ' Command rights are stored as "form.command", for example Frm_Payout_Mgr.btn_Add.
        Return User_Right_Exists(SharedState.LoginName, Form_Name & "." & Cmd_Name)
    End Function

    '密码正确，且是锁定系统的用户本人或有解锁权限的用户，才可解锁
    Public Function User_Unlock_System_Allowed(ByVal Form_Name As String, ByVal User_Account As Object, ByVal Pwd As Object) As Boolean
        If Not Check_Pwd_Flag(User_Account, Pwd) Then Return False
        ' Once the password is correct, the logged-in user passes with no lookup, and any other
        ' account needs a right on Form_Name.
        Return (User_Account & "" = SharedState.LoginName) OrElse User_Right_Exists(User_Account, Form_Name)
    End Function

    Public Function User_Acc_In_Db(ByVal User_Account As Object) As Boolean
        ' This is "" both when no row exists and when that row's User_Id is NULL.
        Return Get_User_Id(User_Account) <> ""
    End Function

    '账号已存在时提示并返回True
    Public Function Check_Record_Is_Overlap(ByVal User_Account As Object) As Boolean
        Check_Record_Is_Overlap = User_Acc_In_Db(User_Account)
        If Check_Record_Is_Overlap Then
            ' A caller that gets True has already shown the warning box.
            MsgBox("该用户账号已经存在！", MsgBoxStyle.Exclamation, "提示")
        End If
    End Function

    Public Function Get_User_Id(ByVal User_Account As Object) As String
        Return Get_User_Value("User_Id", "User_Account", User_Account) & ""
    End Function

    '通过用户ID取得用户账号
    Public Function Get_User_Name(ByVal User_Id As Object) As String
        Return Get_User_Value("User_Account", "User_Id", User_Id) & ""
    End Function

    '通过用户账号取得对应家庭成员的姓名
    Public Function Get_User_Name_From_Account(ByVal User_Account As Object) As Object
        ' An unknown account passes "" as the Member_Id.
        Return SharedState.FamilyMember.Get_Member_Name(Get_User_Value("Member_Id", "User_Account", User_Account) & "")
    End Function

    Public Function Get_New_Id() As String
        Dim rsUser As ADODB.Recordset
        Dim MaxId As Object

        rsUser = QueryExt("select max(User_Id) from M_Sys_User")
        MaxId = rsUser.Fields(0).Value
        ' max() on an empty table gives one NULL row, so the numbering starts at 1.
        If IsDBNull(MaxId) Then
            Get_New_Id = "1"
        Else
            ' CInt needs the stored maximum to be numeric: a maximum of "1" gives "2", and
            ' non-numeric text throws.
            Get_New_Id = CStr(CInt(MaxId) + 1)
        End If
        rsUser.Close()
        rsUser = Nothing
        DbDisconnect()
    End Function

    Private Function Get_User_Value(ByVal Tmp_Field_Name As String, ByVal Tmp_FieldId_Name As String, ByVal Tmp_Id As Object) As Object
        Dim rsUser As ADODB.Recordset

        ' This stays "" when no row matches. A matching row returns the raw field value, which may
        ' be DBNull, so callers append "".
        Get_User_Value = ""
        ' Only Tmp_Id is quoted. The two column names go in as written, and every caller here
        ' passes fixed names.
        rsUser = QueryExt("select " & Tmp_Field_Name & " from M_Sys_User where " & Tmp_FieldId_Name & "='" & SqlValue(Tmp_Id) & "'")
        If Not rsUser.EOF Then
            Get_User_Value = rsUser.Fields(0).Value
        End If
        rsUser.Close()
        rsUser = Nothing
        DbDisconnect()
    End Function

    '权限授予账号本身或账号所属的用户组
    Private Function User_Right_Exists(ByVal User_Account As Object, ByVal Item_Id As String) As Boolean
        Dim rsRight As ADODB.Recordset
        Dim SqlStr As String

        ' The admin account passes before any query runs, so it needs no rows in M_Sys_User_Right.
        If User_Account & "" = SharedState.AdminAccount Then Return True

        SqlStr = "select Item_Id from M_Sys_User_Right where Item_Id='" & SqlValue(Item_Id) & "'"
        SqlStr &= " and (User_Value='" & SqlValue(User_Account) & "'"
        ' A row matches if its User_Value is the account itself or that account's User_Group. For
        ' example, group 家人 granting Frm_Payout_Mgr gives every member of 家人 that form.
        SqlStr &= " or User_Value in (select User_Group from M_Sys_User where User_Account='" & SqlValue(User_Account) & "'))"
        rsRight = QueryExt(SqlStr)
        ' Any matching row grants the right. Item_Id must match exactly, so a form right does not
        ' grant that form's commands.
        User_Right_Exists = Not rsRight.EOF
        rsRight.Close()
        rsRight = Nothing
        DbDisconnect()
    End Function

    ''' <summary>
    ''' Doubles single quotes so the value stays inside its SQL text literal: O'Neil becomes O''Neil.
    ''' </summary>
    Private Function SqlValue(ByVal Value As Object) As String
        Return Replace(Value & "", "'", "''")
    End Function
End Class
