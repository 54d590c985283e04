''' <summary>
''' Shows the product's registration state and lets the user register it with an authorization code.
''' When the form loads, Load_Product_Info fills the product number and either unlocks or locks the
''' inputs. Load_Reg_Info then reads four stored values into the m_ fields, and Load_Info puts a
''' generated dynamic code into a hidden text box. CmdRegister_Click and CmdSendInfo_Click validate
''' the m_ fields and the text boxes before they call myProductReg or myMail. Form_Closing writes
''' the m_ fields back to settings and disconnects myDb on every close, including closes started by
''' the register button and the Load check.
''' </summary>
Public Class Frm_ProductRegister
  ''' <summary>
  ''' Section name passed to every clsSystem.GetInfo and Save_Data call, so all four registration
  ''' values share one settings section.
  ''' </summary>
  Private Const Const_Setting_Section As String = "ProductReg_"
  ''' <summary>
  ''' User name used by both validation paths; it is filled from product info and then possibly
  ''' replaced by the stored value, and it is never read from a text box.
  ''' </summary>
  Private m_UserName As String
  Private m_Email As String
  Private m_Contact As String
  Private m_Remark As String

  ''' <summary>
  ''' Builds the dynamic code from a fixed label and today's date, then places it in a hidden,
  ''' read-only box that CmdRegister_Click requires to be non-empty.
  ''' </summary>
  Private Sub Load_Info()
    Try
      Dim Information As Object
      Dim Str_Date As Object
      Dim Str_Code As Object
      Information = "软件注册信息:"
      Str_Date = Today
      If Is_Null_Or_Empty(Information) = True Then
        Exit Sub
      End If
      Information = myEncrypt.Product_Reg_Encode(Information)
      Str_Date = Format(Str_Date, "000000")
      Str_Date = Replace(Str_Date, "", "")
      Str_Date = myEncrypt.Encode_RSA_K(Str_Date)
      ' The encoded label and the encoded date are joined before En_Mi, and the result is
      ' upper-cased.
      Str_Code = UCase(myEncrypt.En_Mi(Information & Str_Date))
      Me.txtVersionValidatedNo.Text = Str_Code
      Me.txtVersionValidatedNo.ReadOnly = True
      Me.txtVersionValidatedNo.Visible = False
    Catch ex As Exception
      MsgBox("主窗体加载出现异常! " & ex.Message, vbExclamation + vbOKOnly, "提示")
    End Try
  End Sub

  ''' <summary>
  ''' Clears the product, authorization and dynamic-code boxes, then loads the stored registration
  ''' for the current product number and decides whether registration input is allowed.
  ''' </summary>
  Private Sub Load_Product_Info()
    Try
      Dim clsProduct_Temp As clsProductRegInfo
      Dim clsProduct As clsProductRegInfo
      Dim Str_ProductNO As Object
      Dim Str_AuthId As Object
      Dim Str_UserName As Object

      With Me
        .txtAuthorizationNo.Text = ""
        .txtProductNo.Text = ""
        .txtVersionValidatedNo.Text = ""
      End With
      clsProduct_Temp = myProductReg
      Str_ProductNO = Product_Number
      ' GetInfo receives the encoded product number, and auth_id and User_Name are read from the
      ' same object right after it.
      clsProduct_Temp.GetInfo(myEncrypt.Product_Reg_Encode(Str_ProductNO))
      Str_AuthId = clsProduct_Temp.auth_id
      Str_UserName = clsProduct_Temp.User_Name
      clsProduct_Temp = Nothing
      Me.txtProductNo.Text = Str_ProductNO
      clsProduct = myProductReg
      ' Not yet allowed: the inputs and the register button are unlocked. Allowed: the stored
      ' authorization is shown, the inputs are locked, and email, contact and remark are reset.
      ' The send button is disabled and hidden in both branches.
      If Not clsProduct.Product_Use_Allowed(Str_ProductNO) Then
        Me.txtProductNo.Enabled = True
        Me.txtAuthorizationNo.Enabled = True
        Me.CmdRegister.Enabled = True
        Me.CmdSendInfo.Enabled = False
        Me.CmdSendInfo.Visible = False
      Else
        clsProduct = Nothing
        If Is_Null_Or_Empty(Str_UserName) Then
          m_UserName = ""
        Else
          m_UserName = Str_UserName
        End If
        m_Email = ""
        m_Contact = ""
        m_Remark = ""
        Me.txtAuthorizationNo.Text = Str_AuthId
        Me.txtProductNo.Enabled = False
        Me.txtAuthorizationNo.Enabled = False
        Me.CmdRegister.Enabled = False
        Me.CmdSendInfo.Enabled = False
        Me.CmdSendInfo.Visible = False
      End If
    Catch ex As Exception
      MsgBox("产品信息加载出现异常! " & ex.Message, vbExclamation + vbOKOnly, "提示")
    End Try
  End Sub

  ''' <summary>
  ''' Reads four settings entries into the m_ fields. An entry that is missing or empty leaves its
  ''' field unchanged, so values set by Load_Product_Info survive.
  ''' </summary>
  Private Sub Load_Reg_Info()
    Try
      Dim clsSystem As clsSystemInfo = mySystemInfo
      Dim arrTemp() As Object
      Dim Str_Temp As String
      Dim Str_Data_Type As Object

      Str_Data_Type = "文本"
      Str_Temp = clsSystem.GetInfo(MySettingName, Const_Setting_Section, "m_DeviceID", Str_Data_Type)
      If Not Is_Null_Or_Empty(Str_Temp) Then
        ' Save_Reg_Info stores each entry as type, separator, value, separator, so Split gives
        ' three parts and index 1 is the value; a stored "文本<sep>Tom<sep>" yields "Tom". An entry
        ' without a separator makes arrTemp(1) throw, and the Catch then skips the remaining
        ' entries.
        arrTemp = Split(Str_Temp, SplitOBj)
        Str_Temp = arrTemp(1)
        m_UserName = Str_Temp
      End If

      Str_Data_Type = "文本"
      Str_Temp = clsSystem.GetInfo(MySettingName, Const_Setting_Section, "m_ProductNO", Str_Data_Type)
      If Not Is_Null_Or_Empty(Str_Temp) Then
        arrTemp = Split(Str_Temp, SplitOBj)
        Str_Temp = arrTemp(1)
        m_Email = Str_Temp
      End If

      Str_Data_Type = "文本"
      Str_Temp = clsSystem.GetInfo(MySettingName, Const_Setting_Section, "m_AuthorizationNo", Str_Data_Type)
      If Not Is_Null_Or_Empty(Str_Temp) Then
        arrTemp = Split(Str_Temp, SplitOBj)
        Str_Temp = arrTemp(1)
        m_Contact = Str_Temp
      End If

      Str_Data_Type = "文本"
      Str_Temp = clsSystem.GetInfo(MySettingName, Const_Setting_Section, "m_Register", Str_Data_Type)
      If Not Is_Null_Or_Empty(Str_Temp) Then
        arrTemp = Split(Str_Temp, SplitOBj)
        Str_Temp = arrTemp(1)
        m_Remark = Str_Temp
      End If
      clsSystem = Nothing
    Catch ex As Exception
      MsgBox("软件注册信息加载出现异常! " & ex.Message, vbExclamation + vbOKOnly, "提示")
    End Try
  End Sub

  ''' <summary>
  ''' Writes the four m_ fields under the keys that Load_Reg_Info reads: user name under
  ''' "m_DeviceID", email under "m_ProductNO", contact under "m_AuthorizationNo" and remark under
  ''' "m_Register". Empty fields are saved too and overwrite earlier values.
  ''' </summary>
  Private Sub Save_Reg_Info()
    Dim Information As Object = ""
    Try
      Dim clsSystem As clsSystemInfo = mySystemInfo
      Dim Str_Value As Object
      Dim Str_Data_Type As Object

      Str_Data_Type = "文本"
      Str_Value = m_UserName
      ' The type text leads and a separator follows the value, matching the index-1 read in
      ' Load_Reg_Info; a value that itself contains SplitOBj would come back cut at its first
      ' separator.
      Information = Str_Data_Type & SplitOBj
      Information = Information & (Str_Value & SplitOBj)
      clsSystem.Save_Data(MySettingName, Const_Setting_Section, "m_DeviceID", Information, Str_Data_Type, "", MySettingName_Pwd)

      Str_Data_Type = "文本"
      Str_Value = m_Email
      Information = Str_Data_Type & SplitOBj
      Information = Information & (Str_Value & SplitOBj)
      clsSystem.Save_Data(MySettingName, Const_Setting_Section, "m_ProductNO", Information, Str_Data_Type, "", MySettingName_Pwd)

      Str_Data_Type = "文本"
      Str_Value = m_Contact
      Information = Str_Data_Type & SplitOBj
      Information = Information & (Str_Value & SplitOBj)
      clsSystem.Save_Data(MySettingName, Const_Setting_Section, "m_AuthorizationNo", Information, Str_Data_Type, "", MySettingName_Pwd)

      Str_Data_Type = "文本"
      Str_Value = m_Remark
      Information = Str_Data_Type & SplitOBj
      Information = Information & (Str_Value & SplitOBj)
      clsSystem.Save_Data(MySettingName, Const_Setting_Section, "m_Register", Information, Str_Data_Type, "", MySettingName_Pwd)
      clsSystem = Nothing
    Catch ex As Exception
      MsgBox("软件注册信息保存出现异常! " & ex.Message, vbExclamation + vbOKOnly, "提示")
    End Try
  End Sub

  ''' <summary>
  ''' Binds a 34-element string array (indices 0 through 33) as the combo's DataSource, inside
  ''' BeginUpdate/EndUpdate so the list repaints once.
  ''' </summary>
  Private Sub Grid_Search_Data_Fill(ByVal vCmbUnitName As ComboBox)
    Dim myCombo As ComboBox
    Try
      Dim arrUnit(33) As String
      arrUnit(0) = ""
      arrUnit(1) = ""
      arrUnit(2) = ""
      arrUnit(3) = ""
      arrUnit(4) = ""
      arrUnit(5) = ""
      arrUnit(6) = ""
      arrUnit(7) = ""
      arrUnit(8) = ""
      arrUnit(9) = ""
      arrUnit(10) = ""
      arrUnit(11) = ""
      arrUnit(12) = ""
      arrUnit(13) = ""
      arrUnit(14) = ""
      arrUnit(15) = ""
      arrUnit(16) = ""
      arrUnit(17) = ""
      arrUnit(18) = ""
      arrUnit(19) = ""
      arrUnit(20) = ""
      arrUnit(21) = ""
      arrUnit(22) = ""
      arrUnit(23) = ""
      arrUnit(24) = ""
      arrUnit(25) = ""
      arrUnit(26) = ""
      arrUnit(27) = ""
      arrUnit(28) = ""
      arrUnit(29) = ""
      arrUnit(30) = ""
      arrUnit(31) = ""
      arrUnit(32) = ""
      arrUnit(33) = ""
      myCombo = vCmbUnitName
      myCombo.BeginUpdate()
      myCombo.DataSource = arrUnit
      myCombo.EndUpdate()
      myCombo = Nothing
    Catch ex As Exception
      MsgBox("下拉列表绑定错误！" & ex.Message, vbExclamation + vbOKOnly, "提示")
    End Try
  End Sub

  ''' <summary>
  ''' Logs the module name and removes this form from the registry kept by Unregister_Form.
  ''' </summary>
  Private Sub Form_Closed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
    myLog.Insert(myLog.Get_module_name(Me.Name), "")
    Unregister_Form(Me)
  End Sub

  Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
    Me.Close()
  End Sub

  ''' <summary>
  ''' Runs the shared form-action check first, then validates in this order: user name present,
  ''' valid and at most 8 characters by Len (a 9-character name is rejected), email present and
  ''' valid, authorization code, dynamic code.
  ''' </summary>
  Private Sub CmdRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdRegister.Click
    Try
      Check_Form_Action(Me)
      If Is_Form_Action_Canceled(Me) Then
        Exit Sub
      End If
      Dim R_ProductNO As Object
      Dim R_AuthorizationNo As Object
      Dim R_UserName As Object
      Dim R_Email As Object
      Dim R_VersionValidatedNo As Object

      R_ProductNO = Me.txtProductNo.Text
      R_AuthorizationNo = Me.txtAuthorizationNo.Text
      R_UserName = m_UserName
      R_Email = m_Email
      R_VersionValidatedNo = Me.txtVersionValidatedNo.Text
      If Is_Null_Or_Empty(R_UserName) Then
        MsgBox("", vbExclamation + vbOKOnly, "提示")
        Exit Sub
      End If
      If Not Is_Valid_User_Name(R_UserName) Then
        MsgBox("", vbExclamation + vbOKOnly, "提示")
        Exit Sub
      End If
      If Len(R_UserName) > 8 Then
        MsgBox("", vbExclamation + vbOKOnly, "提示")
        Exit Sub
      End If
      If Is_Null_Or_Empty(R_Email) Then
        MsgBox("", vbExclamation + vbOKOnly, "提示")
        Exit Sub
      End If
      If Not myValidator.ValidateEmail(R_Email) Then
        MsgBox("", vbExclamation + vbOKOnly, "提示")
        Exit Sub
      End If
      If Is_Null_Or_Empty(R_AuthorizationNo) Then
        MsgBox("授权认证码不能为空！", vbExclamation + vbOKOnly, "提示")
        Me.txtAuthorizationNo.Focus()
        Exit Sub
      End If
      If Is_Null_Or_Empty(R_VersionValidatedNo) Then
        MsgBox("动态码不能为空！", vbExclamation + vbOKOnly, "提示")
        Me.txtVersionValidatedNo.Focus()
        Exit Sub
      End If
      ' Each registration step runs only if the one before it succeeds. A failed
      ' registration-number write closes the form with no message, a failed version check clears
      ' the dynamic code, and a failed use check clears the authorization code.
      If Not myProductReg.Write_Registration_Number(R_UserName, R_AuthorizationNo) Then
        Me.Close()
        Exit Sub
      End If
      If Not myProductReg.Check_Version_Validate(R_VersionValidatedNo) Then
        MsgBox("", vbExclamation + vbOKOnly, "提示")
        Me.txtVersionValidatedNo.Text = ""
        Me.txtVersionValidatedNo.Focus()
        Exit Sub
      End If
      If Not myProductReg.Reg_Product_Use_Allowed(R_UserName, R_ProductNO, R_AuthorizationNo) Then
        MsgBox("", vbExclamation + vbOKOnly, "提示")
        Me.txtAuthorizationNo.Text = ""
        Me.txtAuthorizationNo.Focus()
        Exit Sub
      End If
      ' Only after all checks pass is the authorization stored; status is then refreshed and the
      ' form closes, which also triggers Save_Reg_Info.
      myProductReg.Input_Authorization_Info_Db(R_UserName, R_ProductNO, R_AuthorizationNo)
      MsgBox("注册成功！", vbExclamation + vbOKOnly, "提示")
      Refresh_System_Status()
      Me.Close()
    Catch ex As Exception
      MsgBox("提交注册出现异常! " & ex.Message, vbExclamation + vbOKOnly, "提示")
    End Try
  End Sub

  ''' <summary>
  ''' Order matters here. Load_Product_Info clears the dynamic-code box, so Load_Info must run after
  ''' it, and Load_Reg_Info runs after Load_Product_Info so stored values can replace the ones it
  ''' set.
  ''' </summary>
  Private Sub Form_Load_Event(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    myLog.Insert(myLog.Get_module_name(Me.Name), "")
    Refresh_System_Status()
    Load_Product_Info()
    Load_Reg_Info()
    Load_Info()
  End Sub

  ''' <summary>
  ''' Saves the registration fields before the database connection is dropped.
  ''' </summary>
  Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
    Save_Reg_Info()
    myDb.DbDisconnect()
  End Sub

  ''' <summary>
  ''' Applies the same user-name and email checks as CmdRegister_Click, then mails a subject built
  ''' from the current time and a body made of user name, email, contact with remark, product number
  ''' and a date-based encoded code.
  ''' </summary>
  Private Sub CmdSendInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSendInfo.Click
    Try
      Check_Form_Action(Me)
      If Is_Form_Action_Canceled(Me) Then
        Exit Sub
      End If
      Dim Str_UserName As Object
      Dim Str_Email As Object
      Dim Str_Time As Object
      Dim Str_Subject As Object
      Dim Str_Code As Object
      Dim Str_Body As Object
      Dim Str_Split As Object
      Dim Str_NewLine As Object

      Str_UserName = m_UserName
      Str_Email = m_Email
      If Is_Null_Or_Empty(Str_UserName) Then
        MsgBox("", vbExclamation + vbOKOnly, "提示")
        Exit Sub
      End If
      If Not Is_Valid_User_Name(Str_UserName) Then
        MsgBox("", vbExclamation + vbOKOnly, "提示")
        Exit Sub
      End If
      If Len(Str_UserName) > 8 Then
        MsgBox("", vbExclamation + vbOKOnly, "提示")
        Exit Sub
      End If
      If Is_Null_Or_Empty(Str_Email) Then
        MsgBox("", vbExclamation + vbOKOnly, "提示")
        Exit Sub
      End If
      If Not myValidator.ValidateEmail(Str_Email) Then
        MsgBox("", vbExclamation + vbOKOnly, "提示")
        Exit Sub
      End If
      Str_Time = Format(Now, "")
      Str_Time = Replace(Str_Time, "", "")
      Str_Time = Replace(Str_Time, "", "")
      Str_Time = Replace(Str_Time, "", "")
      ' Val turns the reformatted timestamp into a number before it is appended to the subject.
      Str_Time = Val(Str_Time)
      Str_Subject = "" & Str_Time
      Str_Split = ""
      Str_NewLine = ""
      Str_Code = Today
      Str_Code = Format(Str_Code, "")
      Str_Code = Replace(Str_Code, "", "")
      ' Encodes the date the same way Load_Info does, but joins it with a different encoded label
      ' before En_Mi, and does not upper-case the result.
      Str_Code = myEncrypt.Encode_RSA_K(Str_Code)
      Str_Code = myEncrypt.En_Mi(myEncrypt.Product_Reg_Encode("") & Str_Code)
      Str_Body = "" & Str_UserName & Str_NewLine
      Str_Body = Str_Body & "" & Str_Email & Str_NewLine
      Str_Body = Str_Body & "" & m_Contact & Str_Split & m_Remark & Str_NewLine
      Str_Body = Str_Body & "" & Me.txtProductNo.Text & Str_NewLine
      Str_Body = Str_Body & "" & Str_Code & Str_NewLine
      myMail.Send_Reg_Info("", Str_Subject, Str_Body, Str_Email)
    Catch ex As Exception
      MsgBox("发送注册信息出现异常! " & ex.Message, vbExclamation + vbOKOnly, "提示")
    End Try
  End Sub

  ''' <summary>
  ''' A registered product without the trial flag closes this form at once; unregistered or trial
  ''' products keep it open with focus on the authorization box.
  ''' </summary>
  Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Dim blnResult As Boolean
    blnResult = myProductReg.Product_Is_Registration()
    If blnResult = True Then
      If Not myProductReg.Is_Product_Trial_Flag Then
        MsgBox("", vbExclamation + vbOKOnly, "提示")
        Me.Close()
        Exit Sub
      End If
    End If
    Me.txtAuthorizationNo.Focus()
  End Sub

  Private Sub cmdBuy_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuy_1.Click
    Open_Link("")
  End Sub

  Private Sub qq_Talk_01Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picQQTalk_01.Click
    Open_Link("")
  End Sub

  Private Sub qq_Talk_02Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picQQTalk_02.Click
    Open_Link("")
  End Sub

  Private Sub linkWebLinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkWeb.LinkClicked
    Open_Link("")
  End Sub

  ''' <summary>
  ''' Copies the product number to the clipboard as plain text so the user can paste it into another
  ''' program.
  ''' </summary>
  Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
    Try
      My.Computer.Clipboard.SetData(DataFormats.Text.ToString, txtProductNo.Text)
      MsgBox("已经复制文本到系统剪切板!请在需要发送的编辑区域选择粘贴命令！", vbExclamation + vbOKOnly, "提示")
    Catch ex As Exception
      MsgBox("复制文本出现异常! " & ex.Message, vbExclamation + vbOKOnly, "提示")
    End Try
  End Sub

  Private Sub linkTaobaoLinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkTaobao.LinkClicked
    Open_Link("")
  End Sub
End Class
