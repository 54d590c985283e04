' Helpers for the main MDI window: opening the start child form chosen in the user's ini settings
' after a permission check, dropping open a combo box, asking a yes/no question, computing a
' centred screen position for a form, and applying and saving a resource background image on the
' main form and its panels.
Imports VALLERIA

Namespace Global.AppModules
Partial Module ModPublic

    Public Sub ShowStartForm()
        Dim FormTmp As Object
        Try
            ' The whole routine is skipped while GblBlnRunCkRgt is set.
            If GblBlnRunCkRgt Then Exit Sub

            ' Frm_Payout_Mgr is the fallback when the fourth field matches no case.
            FormTmp = Frm_Payout_Mgr
            ' The setting is comma-separated, and its fourth field (index 3) selects the form. A
            ' value with fewer than four fields throws, and the Catch below reports it.
            Dim Info As String = Ini.GetInfo("User", "CurForm", "Frm_Main_Index", 1)
            If IsEmptyInfo(Info) Then Exit Sub

            Dim Words() = Split(Info, ",")
            Select Case Words(3)
                Case ""
                    FormTmp = Frm_Main_Home_Page
                Case ""
                    FormTmp = Frm_Payout_Mgr
                Case ""
                    FormTmp = Frm_Income_Mgr
                Case ""
                    FormTmp = Frm_Bank_Withdraw_Mgr
            End Select

            ' Permission is checked by the chosen form's Name before it is shown.
            If Not CLS_UserPermission.User_Operation_Allowed(FormTmp.Name) Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                Exit Sub
            End If

            ' An already visible form is left alone. MdiParent must be set before Show so the form
            ' opens as a child of Frm_Main.
            If FormTmp.Visible = False Then
                FormTmp.MdiParent = Frm_Main
                FormTmp.Show()
                FormTmp.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox("初始化主界面错误!" & ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub

    Public Sub DropDownCombo(combo As Object)
        ' Any argument that is not a ComboBox throws InvalidCastException.
        CType(combo, ComboBox).DroppedDown = True
    End Sub

    Public Function AskConfirm() As Boolean
        If MsgBox("", vbQuestion + vbYesNo, "") = vbYes Then
            Return True
        Else
            Return False
        End If
    End Function

    Friend Function GetCenterLocation(aFrm As Object) As System.Drawing.Point
        Dim iLeft As Integer, iTop As Integer
        Dim Screen_Bounds As System.Drawing.Rectangle
        Try
            ' Normal windows are centred by their own size. Math.Round uses banker's rounding, so
            ' a 585-wide form gives Round(292.5) = 292.
            If CType(aFrm, Form).WindowState = FormWindowState.Normal Then
                Screen_Bounds = My.Computer.Screen.Bounds
                iLeft = Math.Round(Screen_Bounds.Width / 2) - Math.Round(CType(aFrm, Control).Width / 2)
                Screen_Bounds = My.Computer.Screen.Bounds
                iTop = Math.Round(Screen_Bounds.Height / 2) - Math.Round(CType(aFrm, Control).Height / 2)
                ' If either axis goes negative, both coordinates fall back to the origin.
                If (iLeft < 0) Or (iTop < 0) Then
                    Return New System.Drawing.Point(0, 0)
                Else
                    Return New System.Drawing.Point(iLeft, iTop)
                End If
            Else
                Screen_Bounds = My.Computer.Screen.Bounds
                ' Maximised or minimised forms use a fixed 585×465 box. On a 1920×1080 screen this
                ' gives 960−292 = 668 and 540−232 = 308.
                iLeft = Math.Round(Screen_Bounds.Width / 2) - Math.Round(585 / 2)
                Screen_Bounds = My.Computer.Screen.Bounds
                iTop = Math.Round(Screen_Bounds.Height / 2) - Math.Round(465 / 2)
                If (iLeft < 0) Or (iTop < 0) Then
                    Return New System.Drawing.Point(0, 0)
                Else
                    Return New System.Drawing.Point(iLeft, iTop)
                End If
            End If
        Catch ex As OverflowException
            Return New Point(0, 0)
        End Try
    End Function

    Friend Sub SetMainBackground(aFrm As Object, EventArgs As Object)
        Dim FormName As String, sKey As String
        ' The second argument must already be a String, or DirectCast throws.
        sKey = DirectCast(EventArgs, String)

        ' Maps the key to a resource name. Case Else supplies the default.
        Select Case sKey
            Case ""
                FormName = ""
            Case ""
                FormName = ""
            Case ""
                FormName = ""
            Case ""
                FormName = ""
            Case ""
                FormName = ""
            Case ""
                FormName = ""
            Case ""
                FormName = ""
            Case ""
                FormName = ""
            Case Else
                FormName = ""
        End Select

        ' Only Frm_Main, matched by Name, is restyled. The same resource image is stretched over
        ' the form and both panels, then persisted.
        If CType(aFrm, Control).Name = Frm_Main.Name Then
            Frm_Main.BackgroundImage = My.Resources.ResourceManager.GetObject(FormName)
            Frm_Main.BackgroundImageLayout = ImageLayout.Stretch
            Frm_Main.Pnl_Main.BackgroundImage = My.Resources.ResourceManager.GetObject(FormName)
            Frm_Main.Pnl_Main.BackgroundImageLayout = ImageLayout.Stretch
            Frm_Main.Pnl_Top.BackgroundImage = My.Resources.ResourceManager.GetObject(FormName)
            Frm_Main.Pnl_Top.BackgroundImageLayout = ImageLayout.Stretch
            SaveBackgroundSetting(Frm_Main, "", FormName)
        End If
    End Sub
End Module
End Namespace
