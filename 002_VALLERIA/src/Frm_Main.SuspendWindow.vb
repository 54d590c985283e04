' Keeps the MDI main form, the floating suspend window and their menu check marks in step with
' shared flags in GlobalModule. LoadSuspendSettings reads the show flag, the top-most flag and the
' opacity from XML setting files. setHideSuspendSelected can flip the show flag, then writes it
' back in the same pipe-separated form that LoadSuspendSettings parses. displaySuspendForm and
' chuanTouFunc treat menu check states as the record of whether the window is open and whether
' mouse click-through is on, toggling them on each call. ShowPrintPreview checks the printers
' before previewing the active MDI child.
Imports System.Drawing.Printing

Partial Public Class Frm_Main     'MDI 主框体
    Inherits Form

    Private Sub LoadSuspendSettings()

        ' Each stored setting is a pipe-separated string whose second field (index 1) holds the
        ' value. A missing setting falls back to a default: True for both flags and 1 for the
        ' opacity.
        Dim arrInfo() As Object
        Dim dblInfo As Double
        Dim strInfo As String
        Dim flgInfo As Boolean

        Try
            Dim flgShow As Boolean = True
            Dim csDefine As String = "SuspendWindowSetting"

            '「ForOperator」セクションの読み込み
            strInfo = AppCommon.GlobalModule.CommonFunction.GetInfo("Setfile/Set_Main.xml", "ForOperator", "isSuspend", csDefine)
            ' An empty result means no saved value, so the default branch below is taken.
            flgInfo = Not AppUtility.UtilModule.IsEmptyString(strInfo)

            If flgInfo Then
                arrInfo = Split(strInfo, "|")
                ' For example, "SuspendWindowSetting|False|" splits into "SuspendWindowSetting",
                ' "False" and "", so flgShow becomes False. Text that CBool cannot convert throws
                ' and lands in the Catch below.
                flgShow = CBool(arrInfo(1))
            Else
                flgShow = True
            End If
            ' This shared flag is what setHideSuspendSelected later flips and saves.
            AppCommon.GlobalModule.IsSuspendWindowShow = flgShow

            flgInfo = flgShow
            If flgInfo Then
                ' The same flag drives three menu items, one of them on the suspension window
                ' form, so all three start out with matching check marks.
                Me.mnuSuspendWindow.CheckState = CheckState.Checked
                Me.mnuSuspendSetting.CheckState = CheckState.Checked
                My.Forms.Frm_Main_SuspensionWindow.mnuSuspendWindow.CheckState = CheckState.Checked
            Else
                Me.mnuSuspendWindow.CheckState = CheckState.Unchecked
                Me.mnuSuspendSetting.CheckState = CheckState.Unchecked
                My.Forms.Frm_Main_SuspensionWindow.mnuSuspendWindow.CheckState = CheckState.Unchecked
            End If

            csDefine = "SuspendWindowSetting"
            ' The isKaihatsu key from the same section sets the top-most flag rather than
            ' visibility, and it also defaults to True.
            strInfo = AppCommon.GlobalModule.CommonFunction.GetInfo("Setfile/Set_Main.xml", "ForOperator", "isKaihatsu", csDefine)
            flgInfo = Not AppUtility.UtilModule.IsEmptyString(strInfo)

            If flgInfo Then
                arrInfo = Split(strInfo, "|")
                flgShow = CBool(arrInfo(1))
            Else
                flgShow = True
            End If
            AppCommon.GlobalModule.IsSuspendTopMost = flgShow

            csDefine = "OtherSetting"
            ' Opacity comes from a different file and section. A default of 1 means fully opaque.
            strInfo = AppCommon.GlobalModule.CommonFunction.GetInfo("Setfile/Set_Sonota.xml", "OtherInformation", "CursorDisplay", csDefine)
            flgInfo = Not AppUtility.UtilModule.IsEmptyString(strInfo)

            If flgInfo Then
                arrInfo = Split(strInfo, "|")
                dblInfo = CDbl(arrInfo(1))
            Else
                dblInfo = 1
            End If
            AppCommon.GlobalModule.SuspendOpacity = dblInfo

        Catch ex As Exception
            ' An exception stops the remaining reads, but globals already assigned above keep
            ' their new values.
            MsgBox("LoadSuspendSettings " & ex.Message, MsgBoxStyle.Exclamation, "しまった関数で例外が発生しました！")
            Exit Sub
        End Try

    End Sub


    '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    '// 　サスペンドフォーム制御
    Public Sub setHideSuspendSelected(Optional ByVal isClick As Boolean = False)

        Dim strOnOff As String
        Dim csDefine As String
        Dim menuitemInSet As ToolStripMenuItem    '設定エリアのメニューボタン
        Dim menuitemInSuspend As ToolStripMenuItem
        Dim flgClick As Boolean
        Dim flgShow As Boolean

        Try
            Dim menuitemOnScreen As ToolStripMenuItem = Me.mnuSuspendWindow 'スクリーン上の浮動工具メニューボタン
            menuitemInSet = Me.mnuSuspendSetting
            menuitemInSuspend = My.Forms.Frm_Main_SuspensionWindow.mnuSuspendWindow

            ' Only a click flips the shared flag. A call with isClick False just re-syncs the
            ' three menus to the current flag and saves it again.
            flgClick = isClick
            If flgClick Then
                flgShow = AppCommon.GlobalModule.IsSuspendWindowShow
                If flgShow Then
                    AppCommon.GlobalModule.IsSuspendWindowShow = False
                Else
                    AppCommon.GlobalModule.IsSuspendWindowShow = True
                End If
            End If

            flgShow = AppCommon.GlobalModule.IsSuspendWindowShow

            'メニューボタンのチェック設定
            If flgShow Then
                menuitemOnScreen.CheckState = CheckState.Checked
                menuitemInSet.CheckState = CheckState.Checked
                menuitemInSuspend.CheckState = CheckState.Checked
            Else
                menuitemOnScreen.CheckState = CheckState.Unchecked
                menuitemInSet.CheckState = CheckState.Unchecked
                menuitemInSuspend.CheckState = CheckState.Unchecked
            End If

            csDefine = "SuspendWindowSetting"
            ' This builds "SuspendWindowSetting|True|" or "SuspendWindowSetting|False|", so
            ' LoadSuspendSettings reads the flag back from index 1.
            strOnOff = csDefine & "|"
            strOnOff = strOnOff & CStr(AppCommon.GlobalModule.IsSuspendWindowShow) & "|"

            ' The save runs on every call, clicked or not.
            Call AppCommon.GlobalModule.CommonFunction.Save_Data("Setfile/Set_Main.xml", "ForOperator", "isSuspend", strOnOff, csDefine, "サスペンドウインドウ表示設定", "OnOffLastChg", False)

        Catch ex As Exception
            MsgBox("setHideSuspendSelected " & ex.Message, MsgBoxStyle.Exclamation, "しまった関数で例外が発生しました！")
            Exit Sub
        End Try
    End Sub


    Public Sub displaySuspendForm(Optional ByVal isCloseForm As Boolean = False)

        Dim menuitemOnMini As ToolStripMenuItem
        Dim frm As Frm_Main_SuspensionWindow
        Dim flgShow As Boolean

        ' With no development tool path set, the user is sent to the setup screen and the method
        ' returns before any menu state changes.
        flgShow = AppUtility.UtilModule.IsEmptyString(AppCommon.GlobalModule.DevelopmentToolPath)

        If flgShow = True Then
            MsgBox("サスペンドウィンドウを呼び出している間でも、MDIのボタンから直接にクリックしては開発ソフトを呼び出せます", MsgBoxStyle.Exclamation, "メインフォーム：開発呼出")
            AppUtility.UtilModule.ShowSetupScreen()
            Return
        End If

        Try

            Dim menuitemOnScreen As ToolStripMenuItem = Me.MenuDisplaySuspend 'スクリーン上の浮動工具メニューボタン
            menuitemOnMini = Me.cmSuspendDisplay

            ' With isCloseForm True, both check marks are cleared and the window itself is left
            ' untouched.
            flgShow = isCloseForm
            If flgShow Then
                menuitemOnScreen.CheckState = CheckState.Unchecked
                menuitemOnMini.CheckState = CheckState.Unchecked
                Exit Sub
            End If

            ' サスペンドウィンドウの表示状態
            flgShow = _
                (menuitemOnScreen.CheckState = CheckState.Checked Or _
                 menuitemOnMini.CheckState = CheckState.Checked)

            ' If either item is checked, the window counts as shown and this call hides it.
            ' Otherwise it shows it, so successive calls alternate.
            If flgShow Then
                menuitemOnScreen.CheckState = CheckState.Unchecked
                menuitemOnMini.CheckState = CheckState.Unchecked

                frm = My.Forms.Frm_Main_SuspensionWindow
                flgShow = frm.Visible
                '表示中である場合、フォームを消す
                If flgShow Then
                    frm.IsCloseThisForm = True
                    frm.Close()
                End If
                'サスペンドウィンドウの参照を取消
                frm = Nothing
            Else
                'メニューボタンのチェック設定
                menuitemOnScreen.CheckState = CheckState.Checked                       'スクリーン上に
                menuitemOnMini.CheckState = CheckState.Checked                         'ミニフォーム
                ' Showing the window is left to SuspendModule. This method only sets the check
                ' marks first.
                AppSuspend.SuspendModule.ShowSuspendWindow()
            End If

        Catch ex As Exception
            MsgBox("displaySuspendForm " & ex.Message, MsgBoxStyle.Exclamation, "しまった関数で例外が発生しました！")
        End Try

    End Sub


    '串刺しの制御

    Public Sub chuanTouFunc(Optional ByVal isCloseForm As Boolean = False)

        Dim menuitemAreaSet As ToolStripMenuItem
        Dim flgChuanTou As Boolean

        Try
            Dim menuitemOnScreen As ToolStripMenuItem = Me.cmMouseChuanTou 'スクリーン上の浮動工具メニューボタン
            menuitemAreaSet = My.Forms.Frm_Main_SuspensionWindow.mnuChuanTou

            ' Not binds tighter than Or, so this is (window hidden) Or isCloseForm. In either case
            ' both marks are cleared and WindowHelper is not called.
            flgChuanTou = Not My.Forms.Frm_Main_SuspensionWindow.Visible Or isCloseForm

            If flgChuanTou Then
                menuitemOnScreen.CheckState = CheckState.Unchecked
                menuitemAreaSet.CheckState = CheckState.Unchecked
                Exit Sub
            End If

            ' The state counts as off when either item is unchecked. For example, screen item
            ' checked and window item unchecked gives True, so both become checked and
            ' click-through is set. Only both checked turns it off.
            flgChuanTou = (menuitemOnScreen.CheckState = CheckState.Unchecked) Or _
                          (menuitemAreaSet.CheckState = CheckState.Unchecked)  'チェック状態

            If flgChuanTou Then
                menuitemOnScreen.CheckState = CheckState.Checked
                menuitemAreaSet.CheckState = CheckState.Checked
                AppCommon.GlobalModule.WindowHelper.setMouseChuanTou(My.Forms.Frm_Main_SuspensionWindow)  '串刺し
            Else
                menuitemOnScreen.CheckState = CheckState.Unchecked
                menuitemAreaSet.CheckState = CheckState.Unchecked
                AppCommon.GlobalModule.WindowHelper.CancelMouseChuanTou(My.Forms.Frm_Main_SuspensionWindow) '串刺し
            End If

        Catch ex As Exception
            MsgBox("chuanTouFunc " & ex.Message, MsgBoxStyle.Exclamation, "しまった関数で例外が発生しました！")
        End Try
    End Sub


    '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    '// 　プリントプレビュー
    Private Sub ShowPrintPreview()

        Dim printerView As PrintPreviewDialog = Nothing  'プリント

        Try
            ' With no printers installed, the method returns before any print document is
            ' prepared.
            Dim BrorTero As Boolean = PrinterSettings.InstalledPrinters.Count <= 0 'プリンタのインストス
            If BrorTero Then
                MsgBox("あなたのコンピュータには、プリンタがインストールされてません", MsgBoxStyle.Exclamation, "開発のプリント出力")
                Return
            End If

            ' This validates the printer selected in the form's print document, not only that some
            ' printer exists.
            BrorTero = Not Me.myPrintDoc.PrinterSettings.IsValid
            If BrorTero Then
                MsgBox("適当なプリンタを選択してください", MsgBoxStyle.Exclamation, "選択してないプリンタ")
                Return
            End If

            'プリント出力対象のフォームを設定
            Call SetPrintDocument(Me.ActiveMdiChild)

            ' The preview dialog is a form field reused on every call. Clearing the local variable
            ' afterwards does not dispose it.
            printerView = Me.myPrintPreDlg
            printerView.Icon = Me.Icon
            printerView.ShowDialog()
            printerView = Nothing

        Catch ex As Exception
            MsgBox("ShowPrintPreview " & ex.Message, MsgBoxStyle.Exclamation, "しまった関数で例外が発生しました！")
        End Try
    End Sub


End Class
