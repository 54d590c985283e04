' Applies gradient background images to the main window and its controls, opens the start-up child
' window chosen in the system options, and provides small helpers for showing a combo box's
' drop-down, confirming exit and centring a form. SetMainFormTheme maps a colour name to a
' resource key and hands the main form to SetControlsBackgroundTheme, which walks the control tree
' recursively. OpenDefaultWindow reads the options record, picks a form, checks the user's
' permission by form name and shows it as an MDI child of Frm_Main. GetScreenCenterPoint works on
' the primary screen's full bounds.
Imports VALLERIA
Imports SharedValues

Namespace Global.SystemRoutines
Partial Module AppRoutines

    Friend Sub SetMainFormTheme(ByVal ctrlObj As Object, ByVal ThemeObj As Object)

        Dim strTheme As String
        Dim strThemeName As String

        strThemeName = DirectCast(ThemeObj, String)

        ' Any name not listed, including Nothing, falls to the Else branch, so an unknown theme
        ' always yields the gray gradient rather than an error; a ThemeObj that is not a String
        ' throws InvalidCastException at the DirectCast above.
        Select Case strThemeName

            Case "Blue"
                strTheme = "BlueGradient"

            Case "Cyan"
                strTheme = "CyanGradient"

            Case "Fuchsia"
                strTheme = "FuchsiaGradient"

            Case "Gray"
                strTheme = "GrayGradient"

            Case "Green"
                strTheme = "GreenGradient"

            Case "Orange"
                strTheme = "OrangeGradient"

            Case "Red"
                strTheme = "RedGradient"

            Case "Teal"
                strTheme = "TealGradient"

            Case Else
                strTheme = "GrayGradient"

        End Select

        ' Only the main form is themed; any other control passed in is silently ignored, matched
        ' by Name rather than by reference.
        If CType(ctrlObj, System.Windows.Forms.Control).Name = Frm_Main.Name Then

            Frm_Main.BackgroundImage = CType(My.Resources.ResourceManager.GetObject(strTheme), System.Drawing.Image)
            Frm_Main.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch

            Frm_Main.JALTAZO_Tool.BackgroundImage = CType(My.Resources.ResourceManager.GetObject(strTheme), System.Drawing.Image)
            Frm_Main.JALTAZO_Tool.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch

            Frm_Main.JALTAZO_Menu.BackgroundImage = CType(My.Resources.ResourceManager.GetObject(strTheme), System.Drawing.Image)
            Frm_Main.JALTAZO_Menu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch

            ' Only Button controls are themed here; RadioButton and CheckBox derive from
            ' ButtonBase, not Button, so they are not touched by this pass.
            Call SetControlsBackgroundTheme(Frm_Main, "Button", strTheme)

        End If

    End Sub

    ''' <summary>
    ''' 设置背景主题
    ''' </summary>
    ''' <param name="frm">当前窗体</param>
    ''' <param name="strCtrlType">控件类型</param>
    ''' <param name="strTheme">主题类型</param>
    Friend Sub SetControlsBackgroundTheme(ByVal frm As Object, ByVal strCtrlType As Object, ByVal strTheme As Object)

        Dim strType As String
        strType = DirectCast(strCtrlType, String)

        ' An unrecognised control type string matches no case and the call does nothing.
        Select Case strType

            Case "Button"

                Dim btnObj As System.Windows.Forms.Button

                For Each ctrl As System.Windows.Forms.Control In CType(frm, System.Windows.Forms.Control).Controls

                    If TypeOf ctrl Is System.Windows.Forms.Button Then

                        btnObj = CType(ctrl, System.Windows.Forms.Button)
                        ' ResourceManager.GetObject returns Nothing for a missing key, which
                        ' clears the background instead of failing; the image is fetched again for
                        ' every matching control.
                        btnObj.BackgroundImage = CType(My.Resources.ResourceManager.GetObject(DirectCast(strTheme, String)), System.Drawing.Image)
                        btnObj.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch

                    End If

                    ' Recursion runs for any control with children, whether or not it matched, so
                    ' buttons nested in panels or group boxes at any depth are reached.
                    If ctrl.HasChildren Then
                        Call SetControlsBackgroundTheme(ctrl, strCtrlType, strTheme)
                    End If

                Next

            Case "Panel"

                Dim pnlObj As System.Windows.Forms.Panel

                For Each ctrlChild As System.Windows.Forms.Control In CType(frm, System.Windows.Forms.Control).Controls

                    If TypeOf ctrlChild Is System.Windows.Forms.Panel Then

                        pnlObj = CType(ctrlChild, System.Windows.Forms.Panel)
                        pnlObj.BackgroundImage = CType(My.Resources.ResourceManager.GetObject(DirectCast(strTheme, String)), System.Drawing.Image)
                        pnlObj.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch

                    End If

                    If ctrlChild.HasChildren Then
                        Call SetControlsBackgroundTheme(ctrlChild, strCtrlType, strTheme)
                    End If

                Next

            Case "RadioButton"

                Dim rdoObj As System.Windows.Forms.RadioButton

                For Each ctrlAnything As System.Windows.Forms.Control In CType(frm, System.Windows.Forms.Control).Controls

                    If TypeOf ctrlAnything Is System.Windows.Forms.RadioButton Then

                        rdoObj = CType(ctrlAnything, System.Windows.Forms.RadioButton)
                        rdoObj.BackgroundImage = CType(My.Resources.ResourceManager.GetObject(DirectCast(strTheme, String)), System.Drawing.Image)
                        rdoObj.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch

                    End If

                    If ctrlAnything.HasChildren Then
                        Call SetControlsBackgroundTheme(ctrlAnything, strCtrlType, strTheme)
                    End If

                Next

        End Select

    End Sub

#Region "Process"

    '<summary>
    '功能：按系统选项打开默认窗口
    '参数列表：
    '返回值：无
    '</summary>
    Public Sub OpenDefaultWindow()

        Dim AutoRunInfo() As Object
        Dim objFrm As Object
        Dim strSysOption As String
        Dim strDefaultWin As Object

        Try

            ' When this shared flag is set no window is opened at all.
            If SharedGlobals.HTSrvmtV9ys Then
                Exit Sub
            End If

            '支出管理
            objFrm = Frm_Payout_Mgr

            ' The returned record is split on "|" below, so field positions follow this list: Id
            ' is 0, Auto_Run 1, PlayBackgroundSoundOnStartup 2, Default_Win 3.
            strSysOption = GlobalDefinitions.SystemSetting.GetInfo("M_Sys_Option",
                                                   "Id",
                                                   "Id|Auto_Run|PlayBackgroundSoundOnStartup|Default_Win|Payout_Display_Period|Income_Display_Period|Bank_Display_Period|Data_Default_Display|Sel_Color|Curr_Input_Color|Table_Back_Color|Default_Save_Path|Backup_Period|LastUserMemerized|Save_Set_Date|Creator|Create_Date|Modifier|Modify_Date", 1)

            If IsEmptyValue(strSysOption) Then
                Exit Sub
            End If

            AutoRunInfo = Split(strSysOption, "|")

            ' A record with fewer than four fields throws IndexOutOfRangeException here, which the
            ' Catch turns into a message box.
            strDefaultWin = AutoRunInfo(3)

            Select Case strDefaultWin

                Case "家庭账务首页"

                    objFrm = Frm_Main_Home_Page

                Case "支出管理"

                    objFrm = Frm_Payout_Mgr

                Case "收入管理"

                    objFrm = Frm_Income_Mgr

                Case "银行存取管理"

                    objFrm = Frm_Bank_Withdraw_Mgr

            End Select

            ' Permission is checked by the chosen form's Name, so the check applies to whichever
            ' form the option selected.
            If Not GlobalDefinitions.UserInfo.User_Operation_Allowed(objFrm.Name) Then
                MsgBox("对不起，您没有该操作权限！", MsgBoxStyle.Exclamation, "持家系统提示")
                Exit Sub
            End If

            ' An already visible form is left as it is, so calling this twice does not re-parent
            ' or re-show it.
            If objFrm.Visible = False Then

                ' MdiParent must be set before Show so the form opens inside the main window
                ' rather than as a separate top-level window.
                objFrm.MdiParent = Frm_Main
                objFrm.Show()
                objFrm.WindowState = FormWindowState.Maximized

            End If

        Catch ex As Exception

            MsgBox("系统无法完成该操作，原因是：" + Chr(13) & Chr(10) & ex.Message, MsgBoxStyle.Exclamation, "持家系统提示")

        End Try

    End Sub

    ''' <summary>
    ''' 让该ComboBox显示下拉列表
    ''' </summary>
    ''' <param name="objCtrl">下拉框控件</param>
    ''' <remarks></remarks>
    Public Sub ShowComboDropDown(ByVal objCtrl As Object)

        ' CType throws InvalidCastException if the argument is not a ComboBox.
        Dim cboObj As ComboBox = CType(objCtrl, ComboBox)
        cboObj.DroppedDown = True

    End Sub

    '<summary>
    '功能：退出系统
    '参数列表：
    '返回值：无
    '</summary>
    Public Function ConfirmExitSystem() As Boolean

        Dim _blnExitYet As Boolean
        Dim _blnConfirmMsg As Boolean
        _blnExitYet = False

        ' Only an explicit Yes sets the result to True; No or closing the box leaves it False.
        _blnConfirmMsg = _
        MsgBox("您是否真的要退出系统吗？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "持家系统提示") = MsgBoxResult.Yes
        If _blnConfirmMsg Then
            _blnExitYet = True
        End If
        Return _blnExitYet

    End Function

    ''' <summary>
    ''' Returns the top-left point that centres a form on the primary screen, clamped to the origin
    ''' when it would be negative.
    ''' </summary>
    Friend Function GetScreenCenterPoint(ByVal sender As Object) As System.Drawing.Point

        Dim theMainPoint As System.Drawing.Point
        Dim intLeft As Integer
        Dim intTop As Integer
        Dim Area As System.Drawing.Rectangle
        Dim MainPoint As System.Drawing.Point

        Try

            ' In Normal state the form's own size is centred; for example a 1920x1080 screen and
            ' an 800x600 form give 960-400=560 and 540-300=240, so (560, 240).
            If CType(sender, System.Windows.Forms.Form).WindowState = FormWindowState.Normal Then

                Area = My.Computer.Screen.Bounds

                intLeft = CType(Math.Round(Area.Width / 2) - Math.Round(CType(sender, System.Windows.Forms.Form).Width / 2), Integer)

                Area = My.Computer.Screen.Bounds

                intTop = CType(Math.Round(Area.Height / 2) - Math.Round(CType(sender, System.Windows.Forms.Form).Height / 2), Integer)

                ' If either coordinate is negative, both are reset to zero, so a form wider than
                ' the screen also loses its vertical centring.
                If intLeft < 0 Or intTop < 0 Then

                    MainPoint = New System.Drawing.Point(0, 0)
                    theMainPoint = MainPoint

                Else

                    MainPoint = New System.Drawing.Point(intLeft, intTop)
                    theMainPoint = MainPoint

                End If

            Else

                Area = My.Computer.Screen.Bounds

                ' Minimised or maximised forms use a fixed 585x465 size; Math.Round rounds halves
                ' to even, so 292.5 becomes 292 and 232.5 becomes 232, giving (668, 308) on a
                ' 1920x1080 screen.
                intLeft = CType(Math.Round(Area.Width / 2) - Math.Round(585 / 2), Integer)

                Area = My.Computer.Screen.Bounds

                intTop = CType(Math.Round(Area.Height / 2) - Math.Round(465 / 2), Integer)

                If intLeft < 0 Or intTop < 0 Then

                    MainPoint = New System.Drawing.Point(0, 0)
                    theMainPoint = MainPoint

                Else

                    MainPoint = New System.Drawing.Point(intLeft, intTop)
                    theMainPoint = MainPoint

                End If

            End If

        Catch ex As OverflowException

            MainPoint = New System.Drawing.Point(0, 0)
            theMainPoint = MainPoint

        End Try

        Return theMainPoint

    End Function

#End Region

End Module
End Namespace
