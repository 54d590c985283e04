' Partial form code for a floating window that tucks itself behind the left or right screen edge
' when auto-hide is on, and slides back out when the mouse reaches it. The auto-hide flag,
' bAutoHide, is read from and written to the M_Sys_Info store as a pipe-joined record under the
' key cmHideMoveOnScreenEdge. IsMousePositionOnForm compares the mouse with the window bounds,
' calls MoveForm, and shows or hides the info popup. bIsLeaveEdge, shared by both methods, records
' whether the window is currently tucked away. On closing, the position is clamped and saved, and
' the menu handlers forward to Frm_Main.
Partial Public Class Frm_Main_SuspensionWindow
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' bAutoHide gates MoveForm entirely. bIsLeaveEdge is True while the window sits at an edge
    ''' with only a thin strip visible. bIsMoving, while True, stops IsMousePositionOnForm from
    ''' showing the popup.
    ''' </summary>
    Private bAutoHide, bIsLeaveEdge, bIsMoving As Boolean

#Region " - 自动隐藏设置"

    '读取自动隐藏设置并更新菜单勾选状态
    Private Sub LoadAutoHideSetting(ByVal menuItem As ToolStripMenuItem)
        Dim arrInfo() As Object
        Dim bValue As Boolean
        Dim sKey, sInfo As String
        Try
            ' Resets the tucked state so the next MoveForm treats the current position as fully
            ' visible.
            bIsLeaveEdge = False
            ' Auto-hide defaults to on when no record is stored.
            bValue = True
            sKey = "cmHideMoveOnScreenEdge"
            ' The record comes back as pipe-joined columns in the order
            ' Field_Name|Filed_Value|Remark, so index 1 is the value. For example,
            ' "cmHideMoveOnScreenEdge|False|" gives "False", and CBool turns it into False.
            ' Non-boolean text makes CBool throw, which skips the assignment below and leaves
            ' bAutoHide unchanged.
            sInfo = g_oData.GetInfo("M_Sys_Info", "Field_Name", "Field_Name|Filed_Value|Remark", sKey)

            If Not IsEmptyValue(sInfo) Then
                arrInfo = Split(sInfo, "|")
                bValue = CBool(arrInfo(1))
            End If

            bAutoHide = bValue

            With menuItem
                If bAutoHide Then
                    .CheckState = CheckState.Checked
                Else
                    .CheckState = CheckState.Unchecked
                End If
            End With

        Catch ex As Exception
            MsgBox("" & ex.Message, vbExclamation, "")
        End Try

    End Sub

    '保存自动隐藏设置
    Private Sub SaveAutoHideSetting(ByVal menuItem As ToolStripMenuItem)
        Dim sValue As String
        Dim sKey As String
        Try
            sKey = "cmHideMoveOnScreenEdge"
            ' Builds "cmHideMoveOnScreenEdge|True||" (or False) in the same column order that
            ' LoadAutoHideSetting splits. CStr produces text that CBool reads back, and callers
            ' must set bAutoHide before calling.
            sValue = sKey & "|"
            sValue = sValue & CStr(bAutoHide) & "||"

            g_oData.Save_Data("M_Sys_Info", "Field_Name", "Field_Name|Filed_Value|Remark", sValue, sKey, "", "", False)

        Catch ex As Exception
            MsgBox("" & ex.Message, vbExclamation, "")
            Exit Sub
        End Try

    End Sub

#End Region

#Region " - 移动窗体"

    ''' <summary>
    ''' Only acts when bAutoHide is set, and it only moves the window horizontally. Each For loop
    ''' stops at the last step that does not pass nEnd, so the final assignment lands exactly on
    ''' nEnd. For example, with a working width of 1920 and a form width of 200, Left -5 counts as
    ''' at the left edge and slides to -190, leaving 10 px visible. Left 1750 reaches 1950 ≥ 1920
    ''' and slides to 1910. A tucked window at -190 slides back to 0, and one at 1910 slides back to
    ''' 1720. A window away from both edges is not moved.
    ''' </summary>
    Private Sub MoveForm()
        Try
            If Not bAutoHide Then
                Exit Sub
            End If

            ' Edges are taken as x = 0 and the working-area width; the working area's own Left
            ' offset is not used.
            Dim rect As Rectangle = My.Computer.Screen.WorkingArea
            Dim nScreenWidth As Integer = rect.Width

            With Me
                Dim nEdge As Integer = 10
                Dim nStep As Integer = 10

                If bIsLeaveEdge Then
                    '悬浮窗已隐藏在边缘，移出边缘
                    If .Left < 0 Then
                        bIsLeaveEdge = False
                        Dim nStart As Integer = .Left
                        Dim nEnd As Integer = 0
                        For i As Integer = nStart To nEnd Step nStep
                            .Left = i
                        Next
                        .Left = nEnd
                        Exit Sub

                    ElseIf .Left + .Width > nScreenWidth Then
                        bIsLeaveEdge = False
                        Dim nStart As Integer = .Left
                        Dim nEnd As Integer = nScreenWidth - .Width
                        For i As Integer = nStart To nEnd Step -nStep
                            .Left = i
                        Next
                        .Left = nEnd
                        Exit Sub

                    End If

                Else
                    '悬浮窗贴近边缘时，隐藏到边缘
                    Dim bAtLeft As Boolean = .Left <= 0
                    Dim bAtRight As Boolean = .Left + .Width >= nScreenWidth

                    If bAtLeft Then
                        bIsLeaveEdge = True
                        Dim nStart As Integer = .Left
                        Dim nEnd As Integer = .Width * -1 + nEdge
                        For i As Integer = nStart To nEnd Step -nStep
                            .Left = i
                        Next
                        .Left = nEnd
                        Exit Sub

                    ElseIf bAtRight Then
                        bIsLeaveEdge = True
                        Dim nStart As Integer = .Left
                        Dim nEnd As Integer = nScreenWidth - nEdge
                        For i As Integer = nStart To nEnd Step nStep
                            .Left = i
                        Next
                        .Left = nEnd
                        Exit Sub

                    End If

                End If
            End With

        Catch ex As Exception
            MsgBox("移动悬浮窗时发生异常：" & ex.Message, vbExclamation, "移动窗体")
            Exit Sub
        End Try

    End Sub
#End Region

#Region " - IsMousePositionOnForm"
    '判断鼠标是否在窗体上
    Private Sub IsMousePositionOnForm()
        Dim nMouseX, nMouseY As Integer
        Dim ClientLeft, ClientTop, ClientRight, ClientBottom As Integer
        Dim bIsOnForm As Boolean
        Try

            ' While the add-schedule form is open or this window is hidden, the window stays put
            ' and only the popup is hidden.
            If GetAddScheduleForm().Visible Or Not Me.Visible Then
                HideDispInfo()
                Exit Sub

            End If

            '获取鼠标位置
            nMouseX = MousePosition.X
            nMouseY = MousePosition.Y

            ClientLeft = Me.Left   '客户区域左边X坐标
            ClientRight = ClientLeft + Me.Width
            ClientTop = Me.Top
            ClientBottom = ClientTop + Me.Height

            '判断鼠标是否在悬浮窗上
            bIsOnForm = ((nMouseX >= ClientLeft) And (nMouseX <= ClientRight) And (nMouseY >= ClientTop) And (nMouseY <= ClientBottom))

            ' With the mouse off and the window untucked, MoveForm tucks it only if it already
            ' touches an edge. With the mouse on a tucked window, MoveForm slides it out and
            ' Delay(1000) runs before the popup check.
            If Not bIsOnForm And Not bIsLeaveEdge Then
                MoveForm()

            ElseIf bIsOnForm And bIsLeaveEdge Then
                '如果鼠标移动到悬浮窗上
                MoveForm()
                Delay(1000)

            End If

            ' The popup is initialised and shown only if it is not already visible, so repeated
            ' calls do not re-run initForm.
            If bIsOnForm And Not bIsMoving And Not GetAddScheduleForm().Visible Then
                With Frm_Main_SuspensionWindow_DispInfo
                    If Not .Visible Then
                        .initForm()
                        .Show()
                    End If
                End With

            Else
                HideDispInfo()

            End If

        Catch ex As Exception
            MsgBox("判断鼠标是否在悬浮窗上时发生异常：" & ex.Message, vbExclamation, "判断鼠标是否在悬浮窗上")
        End Try

    End Sub
#End Region

#Region " - 计算窗体四边到边的距离"

    ''' <summary>
    ''' Runs on FormClosing. It caps X at the working width minus 10 and Y at the working height
    ''' minus the form height before saving. For example, with a 1920x1040 area and a form 100 px
    ''' tall, Y 1000 is saved as 940. Only upper bounds are applied, so a negative X from a left
    ''' tuck is saved unchanged.
    ''' </summary>
    Private Sub WindowsDistance() Handles MyBase.FormClosing
        Dim nTR, nTB, nTL, nTT As Integer

        Try
            Dim rect As Rectangle = My.Computer.Screen.WorkingArea

            nTR = rect.Width - 10

            rect = My.Computer.Screen.WorkingArea

            nTB = rect.Height - Me.Height

            nTL = Me.Location.X

            nTT = Me.Location.Y

            If nTL > nTR Then
                nTL = nTR
            End If

            If nTT > nTB Then
                nTT = nTB
            End If

            SaveWindowLocation(Me, nTL, nTT)

        Catch ex As Exception
            MsgBox("计算窗体四边与屏幕的距离时发生异常：" & ex.Message, vbExclamation, "窗体与屏幕的距离")
        End Try


    End Sub

#End Region

#Region " - 工具菜单事件"
    ''' <summary>
    ''' These tool handlers carry no Handles clause, so they run only when attached with AddHandler.
    ''' </summary>
    Private Sub SystemTool1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SystemTool1()
    End Sub

    Private Sub SystemTool2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SystemTool2()
    End Sub

    Private Sub SystemTool3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SystemTool3()
    End Sub

    Private Sub SystemTool4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SystemTool4()
    End Sub

    Private Sub SystemTool5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SystemTool5()
    End Sub

    Private Sub SystemTool6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SystemTool6()
    End Sub

    Private Sub SystemTool7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SystemTool7()
    End Sub

    Private Sub SystemTool8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SystemTool8()
    End Sub
#End Region

#Region " - 右键菜单事件"
    ''' <summary>
    ''' Each context-menu handler forwards straight to the matching method on Frm_Main's default
    ''' instance, with no local state or checks.
    ''' </summary>
    Private Sub CurrTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmTimeSpeech.Click
        Frm_Main.CurrTimeSpeech()

    End Sub

    Private Sub AllWinMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmAllWindowsMin.Click
        Frm_Main.AllWindowsMinComputer()

    End Sub

    Private Sub OpenRes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmOpenResources.Click

        Frm_Main.OpenResourcesMinComputer()

    End Sub

    '关闭屏幕
    Private Sub ShutScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmShutScreen.Click
        Frm_Main.ShutScreenComputer()

    End Sub

    Private Sub LockCompute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmLock.Click
        Frm_Main.LockComputer()

    End Sub

    Private Sub LockAndShut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmLockScreen.Click
        Frm_Main.LockComputerAndShutScreen()
    End Sub

    Private Sub WantClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmYanShiShutdown.Click
        Frm_Main.OpenYanShiShutdownForm()

    End Sub

    Private Sub LogOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmLogoff.Click
        Frm_Main.LogoffComputer()
    End Sub

    Private Sub Hibernate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmSuspend.Click

        Frm_Main.SuspendComputer()

    End Sub

    Private Sub Sleep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmXiuMian.Click

        Frm_Main.XiuMianComputer()

    End Sub

    Private Sub Reboot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmRestartComputer.Click
        Frm_Main.RestartComputer()

    End Sub

    ''' <summary>
    ''' Like the logoff, restart and suspend handlers, this handler asks for no confirmation itself;
    ''' whatever Frm_Main.ShutdownComputer does runs on the click.
    ''' </summary>
    Private Sub Power_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmShutdown.Click

        Frm_Main.ShutdownComputer()

    End Sub

#End Region

End Class
