''' <summary>
''' The product's registration state. A registration is kept in M_Sys_Info under the encoded
''' product number (Filed_Value = user name, Remark = authorization code). The scheme that proves an
''' authorization code valid for a product number is not part of this source, so no code is accepted
''' and the product stays unregistered. The code names no trial length, so there is no trial period.
''' </summary>
Public Class clsProductRegInfo
    Inherits clsDatabaseLink

    Public Product_No As String = ""   '产品序列号(本机机器码)
    Public User_Name As String = ""    '注册用户名
    Public auth_id As String = ""      '授权认证码

    Public ReadOnly Property Is_Product_Trial_Flag() As Boolean
        Get
            Return False
        End Get
    End Property

    Public ReadOnly Property Product_Trial_SurplusNum_Day() As Integer
        Get
            Return 0
        End Get
    End Property

    Public ReadOnly Property Product_Trial_Surplus_Day() As String
        Get
            Return CStr(Product_Trial_SurplusNum_Day)
        End Get
    End Property

    '生成产品序列号
    Public Sub Product_No_Generated()
        Product_No = SharedState.SystemHardwareInfo.GetComputerMachineNo()
    End Sub

    '首次登录时设定试用期：没有试用期可设，返回False
    Public Function Set_Trial_Period_On_First_Login() As Boolean
        Return False
    End Function

    Public Function Product_Is_Registration() As Boolean
        Return Product_Use_Allowed(Product_No)
    End Function

    '读取指定产品序列号(已编码)的注册信息
    Public Overloads Sub GetInfo(ByVal Encoded_Product_No As Object)
        Dim strInfo As String
        Dim arrInfo() As String

        User_Name = ""
        auth_id = ""
        strInfo = MyBase.GetInfo("M_Sys_Info", "Field_Name", "Field_Name|Filed_Value|Remark", Encoded_Product_No & "")
        If strInfo <> "" Then
            arrInfo = Split(strInfo, "|")
            User_Name = arrInfo(1)
            auth_id = arrInfo(2)
        End If
    End Sub

    Public Function Product_Use_Allowed(ByVal Product_No_Value As Object) As Boolean
        GetInfo(SharedState.EncryptCodeFunc.Product_Reg_Encode(Product_No_Value & ""))
        Return Reg_Product_Use_Allowed(User_Name, Product_No_Value, auth_id)
    End Function

    Public Function Write_Registration_Number(ByVal Reg_User_Name As Object, ByVal Reg_Auth_Id As Object) As Boolean
        User_Name = Reg_User_Name & ""
        auth_id = Reg_Auth_Id & ""
        Return True
    End Function

    '校验动态码：校验方法不在本程序中，不接受任何动态码
    Public Function Check_Version_Validate(ByVal Version_Validated_No As Object) As Boolean
        Return False
    End Function

    '校验授权认证码：校验方法不在本程序中，不接受任何认证码
    Public Function Reg_Product_Use_Allowed(ByVal Reg_User_Name As Object, ByVal Product_No_Value As Object, ByVal Reg_Auth_Id As Object) As Boolean
        Return False
    End Function

    Public Sub Input_Authorization_Info_Db(ByVal Reg_User_Name As Object, ByVal Product_No_Value As Object, ByVal Reg_Auth_Id As Object)
        Dim strKey As String
        strKey = SharedState.EncryptCodeFunc.Product_Reg_Encode(Product_No_Value & "")
        Save_Data("M_Sys_Info", "Field_Name", "Field_Name|Filed_Value|Remark", strKey & "|" & Reg_User_Name & "|" & Reg_Auth_Id, strKey, "", "", False)
    End Sub
End Class
