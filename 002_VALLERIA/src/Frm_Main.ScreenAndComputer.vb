' Opens the main form's rose-record and photo-board windows behind a chain of guards, and passes
' desktop, monitor, lock, logoff and sleep requests to a WindowsController. The two window openers
' share the isOpenScreenAllRoseForm flag. Both call CloseScreenAllRoseFrom first, which closes
' every open form whose name contains "Frm_ScreenAllRose" and then clears the flag. The guards run
' in a fixed order: lock screen visible, restricted run state, product registration (photo board
' only), then user rights. A failing guard returns before any window is shown; every guard except
' the silent lock-screen check shows a message first. Every method catches its own exceptions and
' reports them in a message box.
Imports VALLERIA.Common
Imports VALLERIA.Globals
Imports VALLERIA.Tools

Partial Public Class Frm_Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Leftover rose-record windows are closed before the guards run, so they are gone even when a
    ''' later check refuses. On success only the flower-number selection form is shown, and Show is
    ''' skipped if that form is already visible.
    ''' </summary>
    Public Sub OpenScreenAllRose()
        Try
            If isOpenScreenAllRoseForm = True Then
                CloseScreenAllRoseFrom()
            End If

            '如果是锁屏状态，则不显示窗体
            If Frm_Lock_System.Visible = True Then
                Return
            End If

            ' Handle_Restricted runs only after the message is dismissed, because MsgBox blocks
            ' until then.
            If AppControl.Is_Restricted(GlobalVariables.runState) Then
                MsgBox("当前状态下不能使用该功能！", MsgBoxStyle.Exclamation, "操作提示信息")
                AppControl.Handle_Restricted()
                Return
            End If

            ' Rights are looked up by the Name of the Frm_Calendar_Convert default instance; a
            ' False result stops here.
            If GlobalVariables.userRights.User_Operation_Allowed(My.Forms.Frm_Calendar_Convert.Name) = False Then
                '该用户没有赋予此权限
                MsgBox("该用户没有赋予此权限", MsgBoxStyle.Exclamation, "操作提示信息")
                Return
            End If

            Dim FormScreenRoseFlowerNumSelected As Frm_ScreenRoseFlowerNumSelected = My.Forms.Frm_ScreenRoseFlowerNumSelected
            If FormScreenRoseFlowerNumSelected.Visible = False Then
                FormScreenRoseFlowerNumSelected.Show()
            End If
            ' Clearing the local variable drops only this reference; the My.Forms default instance
            ' stays alive and shown.
            FormScreenRoseFlowerNumSelected = Nothing

        Catch ex As Exception

            MsgBox("打开窗体出现异常，" + ex.Message, 48, "异常提示")
        End Try
    End Sub

    '关闭所有玫瑰花记录的窗体
    Private Sub CloseScreenAllRoseFrom()
        Try
            ' When the flag is not set, nothing is closed, even if matching forms are open.
            If isOpenScreenAllRoseForm = False Then Return

            Dim formname As String = ""
            Dim iWantCloseformScreenAllRoseName As String = ""
            ' Names are collected first and forms are closed afterwards, because closing a form
            ' while enumerating OpenForms would change the collection mid-loop.
            For Each s As Form In My.Application.OpenForms '1 枚举集合的所有元素,
                formname = formname & s.Name & ","
            Next
            ' Removes the trailing comma; e.g. "Frm_Main,Frm_ScreenAllRose1," becomes
            ' "Frm_Main,Frm_ScreenAllRose1", which splits into two names.
            formname = Microsoft.VisualBasic.Left(formname, Len(formname) - 1)
            Dim subGoupFormName As String() = Split(formname, ",")
            ' Walks the name list from last to first. OpenForms(name) returns the first open form
            ' with that name, so two forms that share a name are both closed, one per pass.
            For i As Integer = subGoupFormName.Length To 1 Step -1
                iWantCloseformScreenAllRoseName = subGoupFormName(i - 1)
                ' This is a substring match, so a name such as "Frm_ScreenAllRose2" also matches.
                If InStr(iWantCloseformScreenAllRoseName, "Frm_ScreenAllRose") > 0 Then
                    My.Application.OpenForms(iWantCloseformScreenAllRoseName).Close()
                End If

            Next
            ' The flag is cleared only after the loop; an exception while closing skips both this
            ' step and the focus reset.
            isOpenScreenAllRoseForm = False
            FormTools.SetFocusForm()
        Catch ex As Exception
            MsgBox("关闭窗体出现异常，" + ex.Message, 48, "异常提示")
        End Try


    End Sub

    ''' <summary>
    ''' Unlike OpenScreenAllRose, this closes the album-management, fill-photos and rose windows
    ''' before any restriction, registration or rights check, so a refused request still leaves them
    ''' closed.
    ''' </summary>
    Public Sub openScreenPhotoBoard()
        Try
            If Frm_Lock_System.Visible Then
                '如果处于锁屏状态，则返回
                Return

            End If


            '显示所有的关于相册管理的窗体

            Dim formScreenAlbumManagement As Frm_ScreenAlbumManagement = My.Forms.Frm_ScreenAlbumManagement
            If formScreenAlbumManagement.Visible Then
                formScreenAlbumManagement.Close()
            End If
            formScreenAlbumManagement = Nothing

            Dim formScreenFillPhotos As Frm_ScreenFillPhotos = My.Forms.Frm_ScreenFillPhotos
            If formScreenFillPhotos.Visible Then
                '关闭添加照片窗体

                formScreenFillPhotos.Close()
            End If
            formScreenFillPhotos = Nothing

            CloseScreenAllRoseFrom()

            If AppControl.Is_Restricted(GlobalVariables.runState) Then
                MsgBox("当前状态下不能使用该功能！", MsgBoxStyle.Exclamation, "操作提示信息")
                AppControl.Handle_Restricted()
                Return
            End If

            ' An unregistered product shows the registration form and returns, so neither the
            ' rights check nor the tree window is reached.
            If GlobalVariables.registration.Product_Is_Registration() = False Then
                MsgBox("该功能为收费模块，请购买激活后使用，谢谢！", MsgBoxStyle.Exclamation, "操作提示信息")
                FormTools.ShowForm(My.Forms.Frm_ProductRegister)

                Return
            End If
            If GlobalVariables.userRights.User_Operation_Allowed(My.Forms.Frm_Calendar_Convert.Name) = False Then
                '该用户没有赋予此权限
                MsgBox("该用户没有赋予此权限", MsgBoxStyle.Exclamation, "操作提示信息")
                Return
            End If

            Dim formScreenPhotoBoardTree As Frm_ScreenPhotoBoardTree = My.Forms.Frm_ScreenPhotoBoardTree
            If formScreenPhotoBoardTree.Visible = False Then
                formScreenPhotoBoardTree.Show()
            End If
            formScreenPhotoBoardTree = Nothing
        Catch ex As Exception
            MsgBox("打开窗体出现异常，" + ex.Message, 48, "异常提示")
        End Try

    End Sub

    '设置ToolTip方法
    Private Sub SetToolTipForButton(c As Control, str As String, boolIsSetTip As Boolean)
        Try
            ' The ToolTip comes from SheZhiToolTip. Passing False sets empty text, which clears
            ' any earlier tip for the control.
            Dim toolTip As ToolTip = SheZhiToolTip()
            If boolIsSetTip = True Then
                toolTip.SetToolTip(c, str)
            Else
                toolTip.SetToolTip(c, "")
            End If
            toolTip.Active = True
            toolTip = Nothing
        Catch ex As Exception
            MsgBox("方法出错,错误信息:" & ex.Message, 48, "异常提示")
        End Try
    End Sub

#Region "电脑的控制"
    '****************************************************************************************
    '***********************************电脑的控制*******************************************
    '****************************************************************************************
    ''' <summary>
    ''' 电脑关闭所有的窗体，显示桌面
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub AllWindowsMinComputer()
        Try
            Dim WindowsController As New WindowsController()
            WindowsController.DisplayDesktop()
        Catch ex As Exception
            MsgBox("异常！异常消息为：" & ex.Message, 48, "异常提示")
        End Try

    End Sub

    ''' <summary>
    ''' 打开资源浏览器
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub OpenResourcesMinComputer()
        Try
            Dim WindowsController As New WindowsController()
            WindowsController.OpenResourceBrowser()
        Catch ex As Exception
            MsgBox("异常！异常消息为：" & ex.Message, 48, "异常提示")
        End Try
    End Sub

    ''' <summary>
    ''' 关闭显示器
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ShutScreenComputer()
        Try
            Dim WindowsController As New WindowsController()
            WindowsController.MonitorOff(Me)
        Catch ex As Exception
            MsgBox("异常！异常消息为：" & ex.Message, 48, "异常提示")
        End Try
    End Sub

    ''' <summary>
    ''' 锁定电脑
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub LockComputer()
        Try
            Dim WindowsController As New WindowsController()
            WindowsController.computerLock()
        Catch ex As Exception
            MsgBox("异常！异常消息为：" & ex.Message, 48, "异常提示")
        End Try
    End Sub

    ''' <summary>
    ''' 锁定电脑并关闭显示器
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub LockComputerAndShutScreen()
        Try
            Dim WindowsController As New WindowsController()
            WindowsController.computerLock()
            ' The monitor is switched off only after computerLock returns and the
            ' FormTools.Delay(2000) pause has passed.
            FormTools.Delay(2000)
            WindowsController.MonitorOff(Me)
        Catch ex As Exception
            MsgBox("异常！异常消息为：" & ex.Message, 48, "异常提示")
        End Try
    End Sub

    ''' <summary>
    ''' 打开延时关机窗体
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub OpenYanShiShutdownForm()
        Try
            Dim formYanShiShutdownTip As Frm_YanShiShutdownTip = My.Forms.Frm_YanShiShutdownTip
            ' While the shutdown countdown tip is visible, the setup window is not opened again.
            If formYanShiShutdownTip.Visible Then
                Return
            End If
            formYanShiShutdownTip = Nothing
            Dim formYanShiShutdown As Frm_YanShiShutdown = My.Forms.Frm_YanShiShutdown
            If formYanShiShutdown.Visible = False Then
                formYanShiShutdown.Show()
            End If
            formYanShiShutdown = Nothing
        Catch ex As Exception
            MsgBox("异常！异常消息为：" & ex.Message, 48, "异常提示")
        End Try

    End Sub

    ''' <summary>
    ''' 登出电脑
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub LogoffComputer()
        Try
            ' 4 selects Yes/No buttons and 16 and 32 add icon flags; only No cancels, so a Yes
            ' answer continues.
            If MsgBox("您确定要登出电脑么？", 4 + 16 + 32, "询问信息") = vbNo Then
                Return
            End If
            Dim WindowsController As New WindowsController()
            ' The application's forms are closed before the logoff call is made.
            AppControl.CloseAllForm()
            WindowsController.LogOff()
        Catch ex As Exception
            MsgBox("异常！异常消息为：" & ex.Message, 48, "异常提示")
        End Try
    End Sub

    ''' <summary>
    ''' 电脑休眠
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SuspendComputer()
        Try
            ' Uses the same Yes/No confirmation as logoff, but no forms are closed before
            ' suspending.
            If MsgBox("您确定要电脑休眠么？", 4 + 16 + 32, "询问信息") = vbNo Then
                Return
            End If
            Dim WindowsController As New WindowsController()
            WindowsController.Suspend()
        Catch ex As Exception
            MsgBox("异常！异常消息为：" & ex.Message, 48, "异常提示")
        End Try
    End Sub

#End Region

End Class
