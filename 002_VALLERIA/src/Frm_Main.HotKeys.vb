' Binds eleven system-wide key combinations to this main form and routes each one to an action.
' RegisterHotKey_Fun claims ids 1 to 11 on the form's window handle. WndProc receives WM_HOTKEY
' for those ids and dispatches on the id carried in WParam. UnregisterHotKey_Fun releases the same
' ids. The numeric ids are the only link between the three methods, so adding or renumbering a
' combination in one means matching it in the other two.
Imports System
Imports Microsoft.VisualBasic
Imports System.Environment
Imports ADODB
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Management
Imports Microsoft.Win32

Partial Public Class Frm_Main
    Inherits System.Windows.Forms.Form

#Region "定义全局热键"
    ''' <summary>
    ''' Windows posts this message to the registering window when one of its registered combinations
    ''' is pressed, with the registration id in WParam.
    ''' </summary>
    Private Const WM_HOTKEY As Integer = &H312 '定义热键消息值
    '注册热键
    Private Sub RegisterHotKey_Fun()
        ' Registrations are attempted in turn. A failure, such as a combination already held by
        ' another window or program, only shows a warning, so later registrations still run. An
        ' exception, by contrast, skips every registration after it.
        Dim hkF1Register As Boolean, hkF2Register As Boolean, hkF3Register As Boolean, hkF4Register As Boolean, hkF5Register As Boolean, hkF6Register As Boolean
        Dim hkF7Register As Boolean, hkF8Register As Boolean, hkF9Register As Boolean, hkF10Register As Boolean, hkF11Register As Boolean


        Try
            ' The modifier argument is a Win32 bit mask: 0 is the bare key, 2 is Control, and 3 is
            ' Alt (1) plus Control (2).
            hkF1Register = RegisterHotKey(Me.Handle, 1, 0, Keys.F6)
            If hkF1Register = False Then
                MsgBox("F6实时监测显示的热键设置不成功!", MsgBoxStyle.Exclamation, "警告")
            End If
            hkF2Register = RegisterHotKey(Me.Handle, 2, 0, Keys.F7)
            If hkF2Register = False Then
                MsgBox("F7工作日志的热键设置不成功!", MsgBoxStyle.Exclamation, "警告")
            End If
            hkF3Register = RegisterHotKey(Me.Handle, 3, 0, Keys.F8)
            If hkF3Register = False Then
                MsgBox("F8视频终端的热键设置不成功!", MsgBoxStyle.Exclamation, "警告")
            End If
            hkF4Register = RegisterHotKey(Me.Handle, 4, 0, Keys.F9)
            If hkF4Register = False Then
                MsgBox("F9系统设置的热键设置不成功!", MsgBoxStyle.Exclamation, "警告")
            End If
            hkF5Register = RegisterHotKey(Me.Handle, 5, 2, Keys.F11)
            If hkF5Register = False Then
                MsgBox("Ctrl+Z切换窗体(注销)的热键设置不成功!", MsgBoxStyle.Exclamation, "警告")
            End If
            hkF6Register = RegisterHotKey(Me.Handle, 6, 2, Keys.F2)
            If hkF6Register = False Then
                MsgBox("Ctrl+Q软件的热键设置不成功!", MsgBoxStyle.Exclamation, "警告")
            End If
            hkF7Register = RegisterHotKey(Me.Handle, 7, 2, Keys.F3)
            If hkF7Register = False Then
                MsgBox("Ctrl+E相册管理的热键设置不成功!", MsgBoxStyle.Exclamation, "警告")
            End If
            ' Worked example: modifier 3 with Escape gives Ctrl+Alt+Esc under id 8. Pressing it
            ' makes WndProc close the album, photo-fill and board-tree forms and then refresh the
            ' display.
            hkF8Register = RegisterHotKey(Me.Handle, 8, 3, Keys.Escape)
            If hkF8Register = False Then
                MsgBox("Ctrl+Alt+1校色工具的热键设置不成功!", MsgBoxStyle.Exclamation, "警告")
            End If
            hkF9Register = RegisterHotKey(Me.Handle, 9, 3, Keys.R)
            If hkF9Register = False Then
                MsgBox("Ctrl+Alt+Q磁盘整理的热键设置不成功!", MsgBoxStyle.Exclamation, "警告")
            End If

            hkF10Register = RegisterHotKey(Me.Handle, 10, 2, Keys.F5)
            If hkF10Register = False Then
                MsgBox("Ctrl+X空间设置的热键设置不成功!", MsgBoxStyle.Exclamation, "警告")
            End If
            ' F6 is also used by id 1, but adding Control makes this a distinct combination, so
            ' both can be registered.
            hkF11Register = RegisterHotKey(Me.Handle, 11, 2, Keys.F6)
            If hkF11Register = False Then
                MsgBox("Ctrl+W填充相册的热键设置不成功!", MsgBoxStyle.Exclamation, "警告")
            End If

        Catch ex As Exception
            MsgBox("热键设置出错: " + ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub

    ''' <summary>
    ''' Releases ids 1 to 11 on the same handle used for registration. The Boolean results are
    ''' stored but never checked, so an id that was never registered passes without notice.
    ''' </summary>
    Private Sub UnregisterHotKey_Fun()
        Dim hkF1Unregister As Boolean, hkF2Unregister As Boolean, hkF3Unregister As Boolean, hkF4Unregister As Boolean, hkF5Unregister As Boolean, hkF6Unregister As Boolean
        Dim hkF7Unregister As Boolean, hkF8Unregister As Boolean, hkF9Unregister As Boolean, hkF10Unregister As Boolean, hkF11Unregister As Boolean


        Try
            hkF1Unregister = UnregisterHotKey(Me.Handle, 1)
            hkF2Unregister = UnregisterHotKey(Me.Handle, 2)
            hkF3Unregister = UnregisterHotKey(Me.Handle, 3)
            hkF4Unregister = UnregisterHotKey(Me.Handle, 4)
            hkF5Unregister = UnregisterHotKey(Me.Handle, 5)
            hkF6Unregister = UnregisterHotKey(Me.Handle, 6)

            hkF7Unregister = UnregisterHotKey(Me.Handle, 7)
            hkF8Unregister = UnregisterHotKey(Me.Handle, 8)
            hkF9Unregister = UnregisterHotKey(Me.Handle, 9)
            hkF10Unregister = UnregisterHotKey(Me.Handle, 10)
            hkF11Unregister = UnregisterHotKey(Me.Handle, 11)


        Catch ex As Exception
            MsgBox("关闭热键出错: " + ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Runs for every message sent to the form. Hotkey ids are handled first, and then every
    ''' message, hotkey or not, is passed on to the base form processing.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        Dim MsgCount As IntPtr

        Dim defaultFrom As Frm_Speech_Clock_OnTime
        Dim defaultFromSetPictureManagement As Frm_ScreenAlbumManagement
        Dim defaultFromFillAlbumPhoto As Frm_ScreenFillPhotos
        Dim defaultFromSetFrame As Frm_ScreenPhotoBoardTree
        Dim defaultFromAlbumManagement As Frm_ScreenAlbumManagement
        Dim defaultFromFillPhotos As Frm_ScreenFillPhotos

        Try
            ' While this flag is set, every message returns here before reaching MyBase.WndProc,
            ' so the form does no default processing at all.
            If Me.DirectQuitApplication Then
                Exit Sub
            End If

            If m.Msg = WM_HOTKEY Then
                MsgCount = m.WParam

                ' IntPtr equality compares the wrapped value, so a WParam of 1 (the bare F6 key)
                ' selects this branch.
                If MsgCount = New IntPtr(1) Then
                    PlayBackgroundSound("", False, False)

                ElseIf MsgCount = New IntPtr(2) Then
                    PauseBackgroundSound()

                ElseIf MsgCount = New IntPtr(3) Then
                    StopBackgroundSound()

                ElseIf MsgCount = New IntPtr(4) Then
                    ' Naming the form class yields its Visual Basic default instance. The time is
                    ' stamped before either branch, so an already open form is reinitialised with
                    ' it and a closed one is shown with it.
                    defaultFrom = Frm_Speech_Clock_OnTime
                    defaultFrom.MyCurrTime = Now()
                    If defaultFrom.isFrmSpeechClockOpened Then
                        defaultFrom.initForm()
                    Else
                        defaultFrom.Show()
                    End If
                    defaultFrom = Nothing

                ElseIf MsgCount = New IntPtr(5) Then
                    OpenLockSystemForm()

                ElseIf MsgCount = New IntPtr(6) Then
                    openCalendarForm()

                ElseIf MsgCount = New IntPtr(7) Then
                    LockComputerAndShutScreen()

                ElseIf MsgCount = New IntPtr(8) Then
                    ' Reading a default instance creates it if none exists. A form that was never
                    ' shown therefore reports Visible as False and is left alone, so only forms on
                    ' screen are closed before the refresh.
                    defaultFromSetPictureManagement = Frm_ScreenAlbumManagement
                    If defaultFromSetPictureManagement.Visible Then
                        defaultFromSetPictureManagement.Close()
                    End If
                    defaultFromSetPictureManagement = Nothing

                    defaultFromFillAlbumPhoto = Frm_ScreenFillPhotos
                    If defaultFromFillAlbumPhoto.Visible Then
                        defaultFromFillAlbumPhoto.Close()
                    End If
                    defaultFromFillAlbumPhoto = Nothing

                    defaultFromSetFrame = Frm_ScreenPhotoBoardTree
                    If defaultFromSetFrame.Visible Then
                        defaultFromSetFrame.Close()
                    End If
                    defaultFromSetFrame = Nothing

                    RefreshScreenDisplay()

                ElseIf MsgCount = New IntPtr(9) Then
                    defaultFromAlbumManagement = Frm_ScreenAlbumManagement
                    If defaultFromAlbumManagement.Visible Then
                        ' Only visible forms have their hidden panels restored; forms that are not
                        ' on screen are skipped.
                        defaultFromAlbumManagement.restoreAllHidePanel()
                    End If
                    defaultFromAlbumManagement = Nothing

                    defaultFromFillPhotos = Frm_ScreenFillPhotos
                    If defaultFromFillPhotos.Visible Then
                        defaultFromFillPhotos.restoreAllHidePanel()
                    End If
                    defaultFromFillPhotos = Nothing

                ElseIf MsgCount = New IntPtr(10) Then
                    XiuMianComputer()

                ElseIf MsgCount = New IntPtr(11) Then
                    OpenYanShiShutdownForm()
                End If
            End If

            ' If any handler above throws, this line is skipped, and the message gets only the
            ' warning box below instead of base processing.
            MyBase.WndProc(m)

        Catch ex As Exception
            MsgBox("热键处理出错: " + ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try

    End Sub


End Class
