' Handles the main form's menu commands: page setup and printing, an idle-lock timer, a feedback
' message, a keep-on-top toggle and two launchers for the screen photo and album windows. Both
' print commands run the same checks first, for installed printers and for docToPrint's printer
' settings, and hand the active MDI child to setCurrFrm_Print before opening a dialog. Timer1_Tick
' keeps lastUseTime current and locks the system once the idle time passes LockTimeOut minutes.
' Each launcher closes the other screen windows, calls prepareScreenOpen, then passes a limit
' check and a permission check before showing its window.
Imports System.Drawing.Printing

Partial Public Class Frm_Main
    Inherits System.Windows.Forms.Form

    '【各菜单事件】-------------------------------------------------------------------------------------------------------------------------------------------------------   
#Region "打印相关"
    '打印---------------------------------------------------------
    Private Sub 页面设置_ToolStripMenuItem_Click()
        Try
            '先看下是否有打印机
            Dim havePrinter As Boolean = (PrinterSettings.InstalledPrinters.Count <= 0)

            Dim ps As PageSetupDialog

            ' havePrinter holds True when the installed-printer count is zero, so this first
            ' branch is the no-printer case.
            If havePrinter Then
                MsgBox("不存在可用的打印机，无法设置打印页面！", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "提示")
            Else
                ' With printers installed, the printer named in docToPrint's settings can still be
                ' invalid, for example after being removed; the Return then skips setCurrFrm_Print
                ' and the dialog.
                If Not Me.docToPrint.PrinterSettings.IsValid Then
                    MsgBox("当前打印机不可用，无法设置打印页面！", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "提示")
                    Return
                End If

                ' ActiveMdiChild is Nothing when no child window is open, and that value is passed
                ' on as is.
                setCurrFrm_Print(Me.ActiveMdiChild)

                ps = Me.myPageSetupDlg

                ps.ShowDialog()

                ps = Nothing
            End If

        Catch ex As Exception
            MsgBox("打印页面设置出错！原因：" + ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "出错")
        End Try
    End Sub

    Private Sub 打印_ToolStripMenuItem_Click()
        Try
            '先看下是否有打印机
            Dim havePrinter As Boolean = (PrinterSettings.InstalledPrinters.Count <= 0)

            Dim pdg As PrintDialog

            If havePrinter Then
                MsgBox("不存在可用的打印机，无法打印！", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "提示")
            Else
                If Not Me.docToPrint.PrinterSettings.IsValid Then
                    MsgBox("当前打印机不可用，无法打印！", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "提示")
                    Return
                End If

                setCurrFrm_Print(Me.ActiveMdiChild)

                pdg = Me.myPrintDlg

                ' The document is printed only when the dialog closes with OK; Cancel leaves
                ' nothing printed.
                If pdg.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Me.docToPrint.Print()
                End If

                pdg = Nothing
            End If

        Catch ex As Exception
            MsgBox("打印出错！原因：" + ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "出错")
        End Try
    End Sub
#End Region
#Region "页面切换相关"
    ''' <summary>
    ''' Timer1_Tick resets this value and compares it with Now in whole seconds to decide when to
    ''' lock.
    ''' </summary>
    Private lastUseTime As DateTime '记录最后一次鼠标/键盘的使用时间

    Private Sub Timer1_Tick()
        Try
            Dim liInfo As LASTINPUTINFO = New LASTINPUTINFO()
            Dim bIsFro As Boolean = GlobalUnit.isAppForegroundWindow()
            Dim bIsLock As Boolean = Frm_Lock_System.Visible

            ''锁屏设置的时间
            Dim timeLockSetSecond As Int32 = LockTimeOut * 60

            ''计算当前的距离上次事件了多久
            Dim nowSecond As Int32 = DateDiff(DateInterval.Second, lastUseTime, Now)

            'dwTime为系统检测到鼠标键盘最后一次操作的时间(开机后按毫秒计算)
            ' Environment.TickCount为开机到目前为止的毫秒数
            ' Environment.TickCount - liInfo.dwTime 求出的是由上次鼠标键盘操作到目前的时间间隔(以毫秒为单位)
            Dim tcms As Int32 = 0
            Dim bRet As Boolean
            ' GetLastInputInfo requires cbSize to be set to the marshalled size of the structure
            ' before the call.
            liInfo.cbSize = System.Runtime.InteropServices.Marshal.SizeOf(liInfo)
            liInfo.dwTime = 0
            bRet = GetLastInputInfo(liInfo)
            ' If the call fails, tcms stays 0, which counts as input just now.
            If bRet Then
                ' Both values count milliseconds since startup, so the difference is the idle
                ' time; for example, TickCount 500000 and dwTime 499950 give 50 ms.
                tcms = Environment.TickCount - liInfo.dwTime '获取闲置时间
            End If

            ' The count restarts when there was input in the last 100 ms while the app is in the
            ' foreground, when the main form is hidden, or when the lock form is already showing.
            ' Input inside another application therefore does not restart it.
            If (tcms < 100 And bIsFro) Or (Me.Visible = False) Or bIsLock = True Then
                lastUseTime = Now
            End If

            ' Example: LockTimeOut 5 gives 300 seconds, so the lock fires on the first tick at
            ' which 301 or more seconds have passed since lastUseTime.
            If bIsLock = False And Me.Visible = True And nowSecond > timeLockSetSecond Then
                Dim frmChild As Form

                ' Each open form shown modally is hidden and closed before DateTime_Lock_system
                ' runs.
                For Each frmChild In My.Application.OpenForms
                    If frmChild.Modal Then
                        frmChild.Visible = False
                        frmChild.Close()
                    End If
                Next

                ' Without this reset, nowSecond would stay above the limit and the next tick would
                ' lock again.
                lastUseTime = Now  ''防止一直不断的锁屏
                DateTime_Lock_system()
            End If

        Catch ex As Exception
            MsgBox("检测是否锁屏出错！原因：" + ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "出错")
        End Try
    End Sub

    '反馈意见---------------------------------------------------------
    Private Sub 反馈意见_ToolStripMenuItem_Click() Handles MenuContactUs.Click, cmContactUs.Click
        Try
            Dim shuoming As String
            shuoming = "矩远卡速维护版专用版说明："
            ' Replace puts four spaces after each CRLF, and the next line indents the first line;
            ' this text has no line breaks, so only the leading indent takes effect.
            shuoming = Replace(shuoming, vbCrLf, vbCrLf & "    ")
            shuoming = "    " & shuoming

            ContactUnit.Contact_Me("相关提示", "相关提示内容为：" & vbCrLf & "" & shuoming & "", "")
        Catch ex As Exception
            MsgBox("进行联系出错！原因：" + ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "出错")
        End Try
    End Sub

    '置顶---------------------------------------------------------   
    Private Sub 窗体置顶_ToolStripMenuItem_Click() Handles MenuKeepOnTop.Click
        ' TopMost flips on each click, and the menu item's check mark is set to match the new
        ' state.
        If Me.TopMost Then
            Me.TopMost = False
            Me.WindowsMaxTopToolStripContent_ToolStripMenuItem.CheckState = CheckState.Unchecked
        Else
            Me.TopMost = True
            Me.WindowsMaxTopToolStripContent_ToolStripMenuItem.CheckState = CheckState.Checked
        End If
    End Sub

    '进入图片管理窗口
    Public Sub openScreenPhoto()
        Try
            Dim bLockScreen As Boolean
            bLockScreen = Frm_Lock_System.Visible

            Dim frmSPB As Frm_ScreenPhotoBoardTree
            Dim frmSAM As Frm_ScreenAlbumManagement
            Dim frmSPY As Frm_ScreenFillPhotos

            ' Select Case True runs the first case that is True, so a visible lock form makes the
            ' method return without closing or opening anything.
            Select Case True

                Case bLockScreen
                    Return

                Case Else
                    ' The form class name refers to its default instance, so Visible and Close act
                    ' on that one shared window.
                    frmSAM = Frm_ScreenAlbumManagement
                    If frmSAM.Visible Then
                        frmSAM.Close()
                    End If
                    frmSAM = Nothing

                    frmSPB = Frm_ScreenPhotoBoardTree
                    If frmSPB.Visible Then
                        frmSPB.Close()
                    End If
                    frmSPB = Nothing

                    ' Order matters: the other windows are closed and prepareScreenOpen runs
                    ' before the limit check, so a failed check still leaves those windows closed.
                    prepareScreenOpen()

                    If ScreenCheck.IsLimited(ScreenModuleKey) Then
                        MsgBox("当前无法使用该功能！", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "提示")
                        ScreenCheck.HandleLimited()
                        Return
                    End If

                    ' Permission is checked against the name of Frm_Calendar_Convert, the same
                    ' name openScreenAlbum checks.
                    If Not AuthenticationImplements.User_Operation_Allowed(Frm_Calendar_Convert.Name) Then
                        MsgBox("当前系统设置不允许使用该窗体！", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "提示")
                        Return
                    End If

                    frmSPY = Frm_ScreenFillPhotos
                    ' If the window is already open, it is left as it is and not shown again.
                    If Not frmSPY.Visible Then
                        frmSPY.Show()
                    End If
                    frmSPY = Nothing
            End Select

        Catch ex As Exception
            MsgBox("打开矩远卡速相册管理器出错！原因：" + ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "出错")
        End Try
    End Sub

    '进入相册管理窗口
    Public Sub openScreenAlbum()
        Try
            Dim bLockScreen As Boolean
            bLockScreen = Frm_Lock_System.Visible

            Dim frmSPB As Frm_ScreenPhotoBoardTree
            Dim frmSAM As Frm_ScreenAlbumManagement
            Dim frmSPY As Frm_ScreenFillPhotos

            Select Case True
                Case bLockScreen
                    Return

                Case Else
                    ' openScreenAlbum mirrors openScreenPhoto with the roles swapped: it closes
                    ' the photo tree and fill-photo windows and opens album management.
                    frmSPB = Frm_ScreenPhotoBoardTree
                    If frmSPB.Visible Then
                        frmSPB.Close()
                    End If
                    frmSPB = Nothing

                    frmSPY = Frm_ScreenFillPhotos
                    If frmSPY.Visible Then
                        frmSPY.Close()
                    End If
                    frmSPY = Nothing

                    prepareScreenOpen()

                    If ScreenCheck.IsLimited(ScreenModuleKey) Then
                        MsgBox("当前无法使用该功能！", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "提示")
                        ScreenCheck.HandleLimited()
                        Return
                    End If

                    If Not AuthenticationImplements.User_Operation_Allowed(Frm_Calendar_Convert.Name) Then
                        MsgBox("当前系统设置不允许使用该窗体！", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "提示")
                        Return
                    End If

                    frmSAM = Frm_ScreenAlbumManagement
                    If Not frmSAM.Visible Then
                        frmSAM.Show()
                    End If
                    frmSAM = Nothing
            End Select
        Catch ex As Exception
            MsgBox("打开相册管理器窗口出错！原因：" + ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "出错")
        End Try
    End Sub
#End Region

End Class
