' Part of the main form that answers tray-icon clicks, runs the two-stage shutdown and opens
' secondary windows from menu and context-menu items. FormClosing may cancel the close, either for
' an unfinished calendar detail task or for a declined confirmation; otherwise it closes the photo
' screens, sets the quit flags and switches the background sound. FormClosed then saves settings,
' releases memory, disconnects the database, disposes the tray icon and closes every form.
' DirectQuitApplication makes FormClosing return at once and makes FormClosed skip only the
' settings save and memory release. Dialog openers reuse default form instances and return early
' when that form is already visible, so only one copy shows.
Imports Microsoft
Imports System.Management
Imports System.Drawing.Text
Imports System.Drawing.Printing
Imports ADODB
Imports System.Security.Cryptography
Imports System.Media
Imports System.Windows.Forms.DataVisualization.Charting
Imports Microsoft.Win32
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging


Partial Public Class Frm_Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reset to False by the tray click handler before the lock form opens.
    ''' </summary>
    Private ecnd9i1fcaX As Boolean

    ''' <summary>
    ''' Typed Object, so it holds the boxed Date from the last tray click that got past the early
    ''' return.
    ''' </summary>
    Private notifyClickTime As Object

    Private Sub NotifyIconMain_MouseClick(ByVal d As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles JALTAZO_Notify.MouseClick
        Dim FrmNotifyDateTip As Frm_Notify_Date_Tip
        Try
            Dim IsMainHomePageShowingFlag As Boolean
            ' The click is ignored while the startup background is visible or startup progress
            ' reads exactly 100; Or evaluates both operands.
            IsMainHomePageShowingFlag = (Frm_MainStartupBackground.Visible Or PublicModule.Vars.StartupProgressValue = 100)
            If IsMainHomePageShowingFlag = True Then
                Return
            End If
            ecnd9i1fcaX = False
            notifyClickTime = Now
            Dim IsNoteDateNotifyTipShowingFlag As Boolean
            ' Frm_Notify_Date_Tip is the default instance, so this closes the same tip window
            ' shown elsewhere in the application.
            FrmNotifyDateTip = Frm_Notify_Date_Tip
            IsNoteDateNotifyTipShowingFlag = FrmNotifyDateTip.Visible
            If IsNoteDateNotifyTipShowingFlag = True Then
                FrmNotifyDateTip.Close()
            End If
            FrmNotifyDateTip = Nothing
            ' The current active state is copied into LastActiveState before the lock form opens,
            ' so the value from before locking stays available.
            PublicModule.Vars.LastActiveState = PublicModule.Vars.CurrentActiveState
            OpenLockSystemForm()
        Catch ex As Exception
            ' Failures are reported in a message box instead of propagating out of the event
            ' handler.
            MsgBox("托盘鼠标单击操作失败，原因为：" & ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub


    ''' <summary>
    ''' Runs only after FormClosing has let the close proceed.
    ''' </summary>
    Private Sub Frm_Main_FormClosed(ByVal d As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Try
            ' On a direct quit, settings saving and memory release are skipped, but the database
            ' disconnect, tray disposal and form closing below still run.
            If DirectQuitApplication = False Then
                PublicModule.Vars.ConfigSettings.Insert("", "")

                FunctionModule.Funcs.SaveUserSettings()

                MakeFreeObjectResourceGetBackMemeoy()
            End If


            PublicModule.Vars.DbApi.DbApiDisconnect()


            ' Disposing the tray icon removes it from the notification area at once instead of
            ' leaving a stale icon behind.
            MainNotifyIcon().Dispose()


            ' Any exception in these steps skips the remaining ones without notice, because the
            ' Catch is empty.
            FormModule.FormOperator.CloseAllForms()
        Catch ex As Exception

        End Try
    End Sub


    ''' <remarks>responded when quit application, do some clean work.</remarks>
    Private Sub Frm_Main_FormClosing(ByVal d As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim Frm_Calendar_MoreDetail As Frm_Calendar_More_Detail
        Dim Frm_ScreenFillPhotosInfo As Frm_ScreenFillPhotos
        Dim Frm_ScreenAlbumManagementInfo As Frm_ScreenAlbumManagement
        Dim Frm_ScreenPhotoBoardTreeInfo As Frm_ScreenPhotoBoardTree
        Dim IsFrmScreenFillPhotosShowing As Boolean
        Dim IsFrmScreenAlbumsManagementShowing As Boolean
        Dim IsFrmScreenPhotoBoardTreeShowing As Boolean
        Dim IsFormShowing As Boolean
        Dim IsBackOperation As Boolean
        Dim ViewingViedoPlaySound As String
        Try
            ' A direct quit bypasses every check and all cleanup in this handler.
            If DirectQuitApplication = True Then
                Return
            End If

            Frm_Calendar_MoreDetail = Frm_Calendar_More_Detail

            IsFormShowing = Frm_Calendar_MoreDetail.Visible
            If IsFormShowing = True Then
                ' A back operation counts as running when the detail form holds a non-empty
                ' completion percent and has not been told to close.
                IsBackOperation = (FunctionModule.Funcs.IsEmptyString(Frm_Calendar_MoreDetail.strCompletePercent) = False) And (Frm_Calendar_MoreDetail.isCloseCurrForm = False)
                If IsBackOperation = True Then
                    ' InStr returns a 1-based position, or 0 when the text is absent. "45%" gives
                    ' 0, so the close is cancelled; "100%" gives 1, so the close goes ahead.
                    IsFormShowing = (InStr(Frm_Calendar_MoreDetail.strCompletePercent, "100") <= 0)
                    If IsFormShowing = True Then
                        MsgBox("", MsgBoxStyle.Exclamation, "")
                        e.Cancel = True
                        Return
                    End If
                End If
            End If
            Frm_Calendar_MoreDetail = Nothing

            ' The quit confirmation is skipped when IsQuitApplicationNoQuestion is set; a refusal
            ' cancels the close.
            If IsQuitApplicationNoQuestion = False Then
                If FunctionModule.Funcs.ConfirmQuitApplication() = False Then
                    e.Cancel = True
                    Return
                End If
            End If

            ' Reset once the quit is accepted, so the flag covers a single close only.
            IsQuitApplicationNoQuestion = False

            ' Each photo screen is closed only if it is visible. The local copy of the default
            ' instance is then dropped.
            Frm_ScreenFillPhotosInfo = Frm_ScreenFillPhotos
            IsFrmScreenFillPhotosShowing = Frm_ScreenFillPhotosInfo.Visible

            If IsFrmScreenFillPhotosShowing = True Then
                Frm_ScreenFillPhotosInfo.Close()
            End If
            Frm_ScreenFillPhotosInfo = Nothing

            Frm_ScreenAlbumManagementInfo = Frm_ScreenAlbumManagement
            IsFrmScreenAlbumsManagementShowing = Frm_ScreenAlbumManagementInfo.Visible

            If (IsFrmScreenAlbumsManagementShowing = True) Then
                Frm_ScreenAlbumManagementInfo.Close()
            End If
            Frm_ScreenAlbumManagementInfo = Nothing

            Frm_ScreenPhotoBoardTreeInfo = Frm_ScreenPhotoBoardTree
            IsFrmScreenPhotoBoardTreeShowing = Frm_ScreenPhotoBoardTreeInfo.Visible

            If (IsFrmScreenPhotoBoardTreeShowing = True) Then
                Frm_ScreenPhotoBoardTreeInfo.Close()
            End If
            Frm_ScreenPhotoBoardTreeInfo = Nothing

            ' The quitting flag is set before BeforeQuitApplication runs.
            PublicModule.Vars.IsApplicationQuitting = True

            FunctionModule.Funcs.BeforeQuitApplication()

            'don't show this message
            Frm_Lock_System.IsCloseThisFormInQuitApp = True
            Frm_Login.IsCloseThisFormInQuitApp = True

            ' FormOperator is switched into its quit state before the sound change.
            FormModule.FormOperator.SetQuitState(True)

            PublicModule.Vars.IsBackgroundSoundPlaying = False
            'stop background sound.
            StopBackgroundSound()

            ' After the current background sound is stopped, PhotoBoard.mp3 from the sound folder
            ' starts in its place.
            ViewingViedoPlaySound = PublicModule.Vars.SoundFilePath & "\PhotoBoard.mp3"

            PlayBackgroundSound(ViewingViedoPlaySound, True, True)
        Catch ex As Exception

        End Try
    End Sub


    Private Sub AccountSearch_Click(ByVal d As Object, ByVal e As System.EventArgs)
        FunctionModule.Funcs.OpenAccountSearch()
    End Sub

    Private Sub AccountRetrieve_Click(ByVal d As Object, ByVal e As System.EventArgs)
        FunctionModule.Funcs.OpenAccountRetrieve()
    End Sub

    ''' <summary>
    ''' Does nothing while the lock form is visible; otherwise it opens through the form-level
    ''' OpenLockAccountSearch.
    ''' </summary>
    Private Sub LockAccountSearch_Click(ByVal d As Object, ByVal e As System.EventArgs)
        Dim IsFormLockSystemShowing As Boolean
        IsFormLockSystemShowing = Frm_Lock_System.Visible
        If IsFormLockSystemShowing = True Then
            Return
        End If
        OpenLockAccountSearch()
    End Sub


    ''' <remarks>respond when select the menu 'Registration'.
    ''' form 'Frm_ProductRegister' don't allow multiple copies.
    ''' </remarks>
    Private Sub ProductRegister_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles MenuResgister.Click, cmResgister.Click
        Dim FrmRegInfo As Frm_ProductRegister
        Dim IsRegisteredProduct As Boolean
        Dim IsFrm_ProductRegisterOped As Boolean

        ' IsRegisteredProduct first holds the lock form's visibility and is reused below for the
        ' registration state.
        IsRegisteredProduct = Frm_Lock_System.Visible
        If IsRegisteredProduct = True Then
            Exit Sub
        End If

        IsRegisteredProduct = PublicModule.Vars.ProductInfo.Product_Is_Registration()
        If IsRegisteredProduct = True Then
            ' A registered, non-trial product gets a message and no form. Registered trial users
            ' can still open the form.
            IsFrm_ProductRegisterOped = (PublicModule.Vars.ProductInfo.Is_Product_Trial_Flag = False)
            If IsFrm_ProductRegisterOped = True Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                Exit Sub
            End If
        End If

        FrmRegInfo = Frm_ProductRegister

        IsFrm_ProductRegisterOped = FrmRegInfo.Visible
        If IsFrm_ProductRegisterOped = True Then
            Exit Sub
        End If

        FrmRegInfo.StartPosition = FormStartPosition.CenterScreen

        FrmRegInfo.ShowInTaskbar = True

        ' When the main form is visible, it is activated and the register form is shown modally.
        ' When it is hidden, for example to the tray, the register form opens modelessly instead.
        IsFrm_ProductRegisterOped = Me.Visible
        If IsFrm_ProductRegisterOped = True Then
            Activate()
            FrmRegInfo.ShowDialog()
        Else
            FrmRegInfo.Show()
        End If

        FrmRegInfo = Nothing
    End Sub

    ''' <summary>
    ''' The menu item and the context-menu item (next handler) both go through openCalendarForm.
    ''' </summary>
    Private Sub Calendar_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles MenuCalendarConvert.Click
        openCalendarForm()
    End Sub

    Private Sub Frm_Main_PragramOperation(ByVal d As Object, ByVal e As System.EventArgs) Handles cmCalendarConvert.Click
        openCalendarForm()
    End Sub

    Private Sub HomePage_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles MenuHomePage.Click, ToolHomePage.Click
        ' Activation is checked before user rights, so an unregistered user sees the register
        ' prompt rather than a rights message.
        If FunctionModule.Funcs.IsProductActivated() = False Then
            MsgBox("系统产品未注册，账户未激活，不能进行记事操作！", MsgBoxStyle.Exclamation, "提示")
            FunctionModule.Funcs.ShowRegisterPrompt()
            Return
        End If

        ' Rights are looked up by the child form's Name.
        If (PublicModule.Vars.UserRights.User_Operation_Allowed(Frm_Main_Home_Page.Name) = False) Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            Return
        End If

        ' PrepareShowChildForm runs before the home page is shown as a child form.
        FunctionModule.Funcs.PrepareShowChildForm()
        FormModule.FormOperator.ShowChildForm(Frm_Main_Home_Page)
    End Sub

    Private Sub About_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles MenuAboutUs.Click, cmAboutUs.Click
        Dim Frm_About_Info As Frm_About
        Dim IsAboutWindowOped As Boolean
        Dim IsFormLockSystemOpened As Boolean

        ' Same guard-and-show pattern as ProductRegister_Click: nothing happens while locked or
        ' when About is already visible.
        IsFormLockSystemOpened = Frm_Lock_System.Visible
        If IsFormLockSystemOpened = True Then
            Exit Sub
        End If

        Frm_About_Info = Frm_About

        IsAboutWindowOped = Frm_About_Info.Visible
        If IsAboutWindowOped = True Then
            Exit Sub
        End If

        Frm_About_Info.StartPosition = FormStartPosition.CenterScreen

        Frm_About_Info.ShowInTaskbar = True

        ' Modal over a visible main form, modeless when the main form is hidden.
        If Me.Visible = True Then
            Activate()
            Frm_About_Info.ShowDialog()
        Else
            Frm_About_Info.Show()
        End If

        Frm_About_Info = Nothing
    End Sub

    Private Sub NoteAffairInfo_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles MenuMyNoteBook.Click
        ' Same activation-then-rights gate as HomePage_Click, applied to the notebook form.
        If FunctionModule.Funcs.IsProductActivated() = False Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            FunctionModule.Funcs.ShowRegisterPrompt()
            Return
        End If

        If (PublicModule.Vars.UserRights.User_Operation_Allowed(Frm_NoteAffairInfo.Name) = False) Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            Return
        End If

        FunctionModule.Funcs.PrepareShowChildForm()

        FormModule.FormOperator.ShowChildForm(Frm_NoteAffairInfo)
    End Sub

    Private Sub NoteAffairFind_Click(ByVal d As Object, ByVal e As System.EventArgs)
        Dim FrmNoteFind As Frm_NoteAffairFind
        Dim NoteFormIsOped As Boolean
        FrmNoteFind = Frm_NoteAffairFind
        ' Holds only when the find form reports itself open and does not have focus.
        NoteFormIsOped = (FrmNoteFind.isNoteAffairFindFormOpened) And (Not FrmNoteFind.Focused)

        If (NoteFormIsOped = True) Then
            ' Focus moves back to the note text box; the find form itself is left open.
            Frm_NoteAffairInfo.txtNoteInfo.Focus()
        End If
        FrmNoteFind = Nothing
    End Sub

    ''' <summary>
    ''' These three handlers forward straight to FormOperator without lock or activation checks.
    ''' </summary>
    Private Sub ScrollingSubtitles_Click(ByVal d As Object, ByVal e As System.EventArgs)
        FormModule.FormOperator.OpenScrollingSubtitles()
    End Sub
    Private Sub EnterPasswordWordRole_Click(ByVal d As Object, ByVal e As System.EventArgs)
        FormModule.FormOperator.OpenEnterPasswordWordRole()
    End Sub
    Private Sub EnterPasswordSymbolRole_Click(ByVal d As Object, ByVal e As System.EventArgs)
        FormModule.FormOperator.OpenEnterPasswordSymbolRole()
    End Sub

End Class
