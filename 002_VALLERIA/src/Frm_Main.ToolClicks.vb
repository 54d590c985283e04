' Wires the main form's menu and context-menu clicks to helper routines for power and session
' actions, the floating window, screen-capture tools, reminders and printing or saving an image of
' the window. The feature menus for child forms check login first and then a per-form permission,
' and one of them also checks registration; each shows a message and returns at the first check
' that fails. m_WindowImage is shared state: the save handler checks it after calling
' CaptureWindowImage and writes it to a chosen file, and the PrintPage handler draws it.
' Balloon-tip clicks and the NeedShowRemind flag lead the user to reminder information.
Imports VALLERIA.Common
Imports VALLERIA.Communication
Imports VALLERIA.FuncHelper
Imports ADODB
Imports System.Media
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Drawing.Printing
Imports System.Management
Imports System.Net.NetworkInformation
Imports System.Runtime.InteropServices
Imports VALLERIA.FormHelper


Partial Public Class Frm_Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Window bitmap that the save and print paths both read; when it is Nothing, saving stops
    ''' before the file dialog opens and printing draws nothing.
    ''' </summary>
    Private m_WindowImage As Bitmap
    ''' <summary>
    ''' Text that ShowTip_Click passes to ShowTipText for display in txtStatus.
    ''' </summary>
    Private m_TipText As String

    ''' <summary>
    ''' This has no Handles clause, so it runs only if it is attached with AddHandler.
    ''' </summary>
    Private Sub QuickTool_Click(sender As Object, e As EventArgs)
        Mdl_FormHelper.OpenQuickTool()
    End Sub

    Private Sub AllWindowsMin_Click(sender As Object, e As EventArgs) Handles cmAllWindowsMin.Click
        AllWindowsMinComputer()
    End Sub

    Private Sub OpenResourcesMin_Click(sender As Object, e As EventArgs) Handles cmOpenResources.Click
        OpenResourcesMinComputer()
    End Sub

    Private Sub ShutScreen_Click(sender As Object, e As EventArgs) Handles cmShutScreen.Click
        ShutScreenComputer()
    End Sub

    Private Sub LockComputer_Click(sender As Object, e As EventArgs) Handles cmLock.Click
        LockComputer()
    End Sub

    Private Sub LockComputerAndShutScreen_Click(sender As Object, e As EventArgs) Handles cmLockScreen.Click
        LockComputerAndShutScreen()
    End Sub

    Private Sub YanShiShutdown_Click(sender As Object, e As EventArgs) Handles cmYanShiShutdown.Click
        OpenYanShiShutdownForm()
    End Sub

    Private Sub LogoffComputer_Click(sender As Object, e As EventArgs) Handles cmLogoff.Click
        LogoffComputer()
    End Sub

    Private Sub SuspendComputer_Click(sender As Object, e As EventArgs) Handles cmSuspend.Click
        SuspendComputer()
    End Sub

    Private Sub XiuMianComputer_Click(sender As Object, e As EventArgs) Handles cmXiuMian.Click
        XiuMianComputer()
    End Sub

    Private Sub RestartComputer_Click(sender As Object, e As EventArgs) Handles cmRestartComputer.Click
        RestartComputer()
    End Sub

    Private Sub ShutdownComputer_Click(sender As Object, e As EventArgs) Handles cmShutdown.Click
        ShutdownComputer()
    End Sub

    Private Sub RestartComputerForced_Click(sender As Object, e As EventArgs) Handles cmRestartComputerForced.Click
        RestartComputerForcedComputer()
    End Sub

    Private Sub ShutdownEnforced_Click(sender As Object, e As EventArgs) Handles cmEnforceShutdown.Click
        ShutdownEnforcedComputer()
    End Sub

    ''' <summary>
    ''' This is not bound by Handles, so it must be attached with AddHandler; CommonTool2_Click
    ''' opens the same tool, which lets two controls share one action.
    ''' </summary>
    Private Sub CommonTool_Click(sender As Object, e As EventArgs)
        Mdl_FormHelper.OpenCommonTool()
    End Sub

    Private Sub CommonTool2_Click(sender As Object, e As EventArgs)
        Mdl_FormHelper.OpenCommonTool()
    End Sub

    ''' <summary>
    ''' The login check comes first because the permission check reads CurUser. A user who is not
    ''' logged in is sent to the login dialog and the form is not opened.
    ''' </summary>
    Private Sub CreditCardUseInfo_Click(sender As Object, e As EventArgs) Handles MenuBankCreditCardUseInfo.Click
        If Not Mdl_Common.CheckUserLogin() Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            Mdl_Common.ShowUserLogin()
            Exit Sub
        End If
        ' The permission is looked up by the form's Name property, so renaming the form changes
        ' which permission entry controls access.
        If Not Mdl_GlobalVar.CurUser.User_Operation_Allowed(My.Forms.Frm_Bank_CreditCardUseInfo.Name) Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If
        Mdl_FormHelper.ShowChildForm(My.Forms.Frm_Bank_CreditCardUseInfo)
    End Sub

    ''' <summary>
    ''' The menu item and the context-menu item both pass False, so they behave the same way.
    ''' </summary>
    Private Sub DisplaySuspendForm_Click(sender As Object, e As EventArgs) Handles MenuDisplaySuspend.Click
        displaySuspendForm(False)
    End Sub

    Private Sub DisplaySuspendForm2_Click(sender As Object, e As EventArgs) Handles cmSuspendDisplay.Click
        displaySuspendForm(False)
    End Sub

    ''' <summary>
    ''' Both the menu and the context-menu entry pass True.
    ''' </summary>
    Private Sub HideSuspend_Click(sender As Object, e As EventArgs) Handles menuHideSuspendInQuanP.Click
        setHideSuspendSelected(True)
    End Sub

    Private Sub HideSuspend2_Click(sender As Object, e As EventArgs) Handles cmHideSuspendInQuanP.Click
        setHideSuspendSelected(True)
    End Sub

    Private Sub ChuanTou_Click(sender As Object, e As EventArgs) Handles cmMouseChuanTou.Click
        chuanTouFunc(False)
    End Sub

    Private Sub SaveInterestCalc_Click(sender As Object, e As EventArgs) Handles MenuSaveInterestCalc.Click
        If Not Mdl_Common.CheckUserLogin() Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            Mdl_Common.ShowUserLogin()
            Exit Sub
        End If
        ' Registration is checked after login and before permission, so an unregistered product
        ' stops here and the per-form permission is never consulted.
        If Not Mdl_GlobalVar.SoftReg.Product_Is_Registration() Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If
        If Not Mdl_GlobalVar.CurUser.User_Operation_Allowed(My.Forms.Frm_Bank_Save_Interest_Calc.Name) Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If
        Mdl_FormHelper.ShowChildForm(My.Forms.Frm_Bank_Save_Interest_Calc)
    End Sub

    Private Sub PrintWindow_Click(sender As Object, e As EventArgs) Handles MenuPrintDo.Click
        PrintWindowImage()
    End Sub

    Private Sub PrintPreview_Click(sender As Object, e As EventArgs) Handles MenuPrintView.Click
        PreviewWindowImage()
    End Sub

    Private Sub PageSetup_Click(sender As Object, e As EventArgs) Handles MenuPageSet.Click
        SetupWindowPrintPage()
    End Sub

    ''' <summary>
    ''' Draws the stored bitmap at the page origin with no explicit scaling, so a bitmap larger than
    ''' the printable area is cut off. HasMorePages is never set, so each job prints a single page.
    ''' Errors are shown in a message box and are not passed back into the print loop.
    ''' </summary>
    Private Sub PrintDocument_Window_PrintPage(sender As Object, e As PrintPageEventArgs) Handles myPrintDoc.PrintPage
        Try
            ' If no image has been captured, the page is left blank instead of raising an error.
            If m_WindowImage Is Nothing Then
                Exit Sub
            End If
            e.Graphics.DrawImage(m_WindowImage, 0, 0)
        Catch ex As Exception
            MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "")
        End Try
    End Sub

    ''' <summary>
    ''' This runs at the start of every print job, so each job gets this document name no matter
    ''' what was set before.
    ''' </summary>
    Private Sub PrintDocument_Window_BeginPrint(sender As Object, e As PrintEventArgs) Handles myPrintDoc.BeginPrint
        myPrintDoc.DocumentName = ""
    End Sub

    Private Sub ShouZhiPlanMgr_Click(sender As Object, e As EventArgs) Handles MenuShouZhiPlan.Click
        If Not Mdl_Common.CheckUserLogin() Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            Mdl_Common.ShowUserLogin()
            Exit Sub
        End If
        If Not Mdl_GlobalVar.CurUser.User_Operation_Allowed(My.Forms.Frm_ShouZhiPlan_Mgr.Name) Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If
        Mdl_FormHelper.ShowChildForm(My.Forms.Frm_ShouZhiPlan_Mgr)
    End Sub

    Private Sub SaveWindowImage_Click(sender As Object, e As EventArgs) Handles menuSaveBitmap.Click
        Try
            ' The form is captured again on every save, so the file shows the window as it is at
            ' the moment of the click.
            CaptureWindowImage(Me)
            If m_WindowImage Is Nothing Then
                Exit Sub
            End If
            ' The form's own dialog component is reused, so its filename, title and filter are
            ' reset each time before it is shown.
            Dim sfd As SaveFileDialog = myImgSaveFileDialog
            sfd.FileName = ""
            sfd.Title = ""
            sfd.Filter = ""
            If sfd.ShowDialog() = DialogResult.OK Then
                ' A locked target file is skipped without any message, and nothing is written.
                If Not Mdl_Common.IsFileLocked(sfd.FileName) Then
                    Dim strFileName As String = sfd.FileName.ToString()
                    Dim strExt As String = strFileName.Substring(strFileName.LastIndexOf(""))
                    ' Jpeg is the default, and it is used when the extension matches none of the
                    ' cases below.
                    Dim imgFormat As System.Drawing.Imaging.ImageFormat = System.Drawing.Imaging.ImageFormat.Jpeg
                    strExt = strFileName.Substring(strFileName.LastIndexOf(""))
                    Select Case strExt
                        Case ""
                            imgFormat = System.Drawing.Imaging.ImageFormat.Png
                        Case ""
                            imgFormat = System.Drawing.Imaging.ImageFormat.Jpeg
                        Case ""
                            imgFormat = System.Drawing.Imaging.ImageFormat.Gif
                        Case ""
                            imgFormat = System.Drawing.Imaging.ImageFormat.Bmp
                    End Select
                    ' The encoder comes from imgFormat and not from the file name, so the
                    ' extension match above decides the file's real format.
                    m_WindowImage.Save(strFileName, imgFormat)
                    MsgBox("", MsgBoxStyle.Exclamation, "")
                End If
            End If
            ' This only clears the local reference. The dialog is still owned by the form and is
            ' not disposed here.
            sfd = Nothing
        Catch ex As Exception
            MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "")
        End Try
    End Sub

    Private Sub ScreenPhoto_Click(sender As Object, e As EventArgs) Handles MenuOpenFullScreenPhoto.Click
        openScreenPhoto()
    End Sub

    Private Sub ScreenPhoto2_Click(sender As Object, e As EventArgs) Handles cmOpenScreenPhotoShow.Click
        openScreenPhoto()
    End Sub

    Private Sub ScreenAlbum_Click(sender As Object, e As EventArgs) Handles MenuScreenAlbum.Click
        openScreenAlbum()
    End Sub

    Private Sub ScreenAlbum2_Click(sender As Object, e As EventArgs) Handles cmScreenAlbum.Click
        openScreenAlbum()
    End Sub

    ''' <summary>
    ''' One handler covers both the menu item and the context-menu item through two Handles targets.
    ''' </summary>
    Private Sub ScreenAllRose_Click(sender As Object, e As EventArgs) Handles MenuOpenScreenAllRose.Click, cmOpenScreenAllRose.Click
        OpenScreenAllRose()
    End Sub

    Private Sub ScreenPhotoBoard_Click(sender As Object, e As EventArgs) Handles MenuOpenScreenPhotoBoard.Click
        openScreenPhotoBoard()
    End Sub

    Private Sub ScreenPhotoBoard2_Click(sender As Object, e As EventArgs) Handles cmOpenScreenPhotoBoard.Click
        openScreenPhotoBoard()
    End Sub

    ''' <summary>
    ''' This is not bound by Handles. The True argument is passed straight through to ShowTipText.
    ''' </summary>
    Private Sub ShowTip_Click(sender As Object, e As EventArgs)
        ShowTipText(txtStatus, m_TipText, True)
    End Sub

    ''' <summary>
    ''' Compares the start of the balloon text, cut to the prefix's length with Mid, against the
    ''' prefix. Only a match opens the reminder form, so balloons with other text do nothing when
    ''' clicked.
    ''' </summary>
    Private Sub NotifyIcon_Main_BalloonTipClicked(sender As Object, e As EventArgs) Handles JALTAZO_Notify.BalloonTipClicked
        Try
            Dim strTipText As String = JALTAZO_Notify.BalloonTipText
            Dim strPrefix As String = ""
            Dim prefixLen As Integer = Len(strPrefix)
            strTipText = Mid(strTipText, 1, prefixLen)
            If strTipText = strPrefix Then
                Mdl_Common.ShowRemindForm()
            End If
        Catch ex As Exception
            MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "")
        End Try
    End Sub

    ''' <summary>
    ''' This is not bound by Handles. The popup appears once for each time NeedShowRemind is set.
    ''' The flag is cleared only after ShowPopupMessage returns, so if the popup throws, the flag
    ''' stays set and the next call tries again.
    ''' </summary>
    Private Sub ShowRemindMessage(sender As Object, e As EventArgs)
        Try
            If Mdl_GlobalVar.NeedShowRemind Then
                Dim strMsg As String = "" & Environment.NewLine
                strMsg &= ""
                Mdl_FormHelper.ShowPopupMessage(JALTAZO_Status, txtStatus, strMsg, True)
                Mdl_GlobalVar.NeedShowRemind = False
            End If
        Catch ex As Exception
            MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "")
        End Try
    End Sub

    ''' <summary>
    ''' Matches the layout of the Win32 LASTINPUTINFO structure, with two fields marshaled as
    ''' unsigned 32-bit values. For GetLastInputInfo, cbSize must hold the structure size (8 bytes)
    ''' before the call, and dwTime receives the tick count of the last input.
    ''' </summary>
    Public Structure LASTINPUTINFO
        <MarshalAs(UnmanagedType.U4)> Public cbSize As Integer
        <MarshalAs(UnmanagedType.U4)> Public dwTime As Integer
    End Structure

End Class
