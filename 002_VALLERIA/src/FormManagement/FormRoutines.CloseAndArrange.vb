' Closes, resizes and arranges the application's open forms while leaving the main forms, the
' screen forms and any form whose name contains SSP in place. Most routines first copy the names
' in My.Application.OpenForms into an ampersand-joined string, split it back into an array and
' walk that array from the end, so the live collection is not enumerated while forms close or
' change state. ExitForm holds the shared skip rules used by the maximize, minimize and restore
' routines. Each public routine catches its own errors and shows them in a warning box instead of
' passing them on.
Imports VALLERIA
Namespace Global.FormManagement
Partial Module FormRoutines
    ''' <summary>
    ''' 关闭视图树窗体和大屏设置窗体
    ''' </summary>
    ''' <param name="CloseScreenInterface">决定是否关闭大屏窗体</param>
    ''' <remarks></remarks>
    Public Sub CloseSonForm(Optional ByVal CloseScreenInterface As Boolean = False)
        Dim strSonFormName As String = "", SonForm As Form
        Dim TempFormName As String = ""
        Try
            ' Reading the My.Forms default instance creates the tree form if none exists, so the
            ' Visible test decides whether a tree form that is actually shown gets closed.
            Dim S_frmScreenPhotoBoardTree As Frm_ScreenPhotoBoardTree = My.Forms.Frm_ScreenPhotoBoardTree
            If S_frmScreenPhotoBoardTree.Visible = True Then
                S_frmScreenPhotoBoardTree.Close() '关闭视图树窗体
            End If
            S_frmScreenPhotoBoardTree = Nothing
            ' Cleared while child forms are closing and set back when the loop finishes or fails.
            IsFormCanUpdateGridView = False
            ' Names are copied out because closing a form removes it from OpenForms. For example,
            ' Frm_Main, Frm_A and Frm_SSP1 become "Frm_Main&Frm_A&Frm_SSP1&", the trailing
            ' ampersand is trimmed, and the split yields three names.
            For Each frm As Form In My.Application.OpenForms
                strSonFormName = strSonFormName & frm.Name & "&"
            Next
            strSonFormName = Left(strSonFormName, Len(strSonFormName) - 1)
            Dim tempsonformvalue() = Split(strSonFormName, "&")
            Dim i As Integer
            ' The loop walks from last to first: Frm_SSP1 is skipped because InStr finds SSP,
            ' Frm_A is closed, and Frm_Main is kept. InStr returns 0 when SSP is absent, so SSPOS
            ' <= 0 marks an ordinary child form.
            For i = tempsonformvalue.Length To 1 Step -1
                TempFormName = tempsonformvalue(i - 1)
                Dim SSPOS As Integer = InStr(TempFormName, "SSP")
                If ((TempFormName <> "Frm_zdyMain") And (TempFormName <> "Frm_Main") And (TempFormName <> "Frm_UnderTake_Main") And (TempFormName <> "Frm_Summit_Main") And (SSPOS <= 0)) Then
                    SonForm = My.Application.OpenForms.Item(TempFormName)
                    If SonForm.Visible = True Then SonForm.Close()
                    SonForm = Nothing
                End If
                ' Frm_UnderTake_Main and Frm_Summit_Main are closed only when the caller passes
                ' True. Before closing Frm_UnderTake_Main, the code also sets IsCloseThisForm on
                ' the suspension window.
                If ((TempFormName = "Frm_UnderTake_Main" Or TempFormName = "Frm_Summit_Main") And CloseScreenInterface = True) Then
                    '关闭屏幕窗体
                    If TempFormName = "Frm_UnderTake_Main" Then My.Forms.Frm_Main_SuspensionWindow.IsCloseThisForm = True '关闭屏幕窗体
                    SonForm = My.Application.OpenForms.Item(TempFormName)
                    If SonForm.Visible = True Then SonForm.Close()
                    SonForm = Nothing
                End If
            Next
            ' The flag is restored here and in the Catch block, so a failure part-way through does
            ' not leave grid updates switched off.
            IsFormCanUpdateGridView = True
        Catch ex As Exception
            IsFormCanUpdateGridView = True
            MsgBox("关闭视图树窗体和大屏设置窗体出错：" & ex.Message, MsgBoxStyle.Exclamation, "警告提示")
        End Try
    End Sub

    ''' <summary>
    ''' 关闭 MDI 形式窗口
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub CloseMDIForm()
        Try
            Dim startpostion As Integer
            Dim SonForm As Form
            ' Only the active MDI child of Frm_Main is considered. When no child is active, the
            ' routine returns without doing anything.
            If My.Forms.Frm_Main.ActiveMdiChild Is Nothing Then Exit Sub '没有子窗体激活
            SonForm = My.Forms.Frm_Main.ActiveMdiChild
            startpostion = InStr(SonForm.Name, "SSP") '屏幕布局时不自动关闭窗体
            ' A visible search form is closed and the routine returns. A hidden one falls through
            ' to the general test, where its Visible check prevents any close.
            If SonForm.Name = "Frm_Business_Search" Then
                If SonForm.Visible = True Then
                    SonForm.Close() '关闭窗体
                    Exit Sub
                End If
            End If
            ' The print form, both screen forms and SSP layout forms stay open.
            If (SonForm.Name <> "Frm_EventPhoto_Print") And (SonForm.Name <> "Frm_UnderTake_Main") And (SonForm.Name <> "Frm_Summit_Main") And (startpostion <= 0) Then
                If SonForm.Visible = True Then SonForm.Close() '关闭窗体
            End If
            SonForm = Nothing
        Catch ex As Exception
            MsgBox("关闭MDI形式窗口出错：" & ex.Message, MsgBoxStyle.Exclamation, "警告提示")
        End Try
    End Sub

    ''' <summary>
    ''' 判断窗体是否无需调整显示状态
    ''' </summary>
    ''' <param name="sForm">声明一个窗体</param>
    ''' <returns>是否跳过该窗体</returns>
    ''' <remarks></remarks>
    Private Function ExitForm(ByVal sForm As Object) As Boolean
        Try
            Dim splitFormNameArr() As String = Split("Frm_ScreenPhotoBoardTree&Frm_zdyMain&Frm_Main&Frm_UnderTake_Main&Frm_Summit_Main", "&")
            Dim forNext, listCount As Integer
            ' True is set before the cast, so an argument that makes DirectCast throw returns True
            ' after the message, and the caller leaves that form alone.
            ExitForm = True
            Dim sForms As Form = DirectCast(sForm, Form)
            ' Modal dialogs, SSP layout forms and the names in the list are all reported as
            ' skipped; only forms that pass these checks return False.
            If sForms.Modal Then Exit Function
            If InStr(sForms.Name, "SSP") > 0 Then Exit Function
            listCount = splitFormNameArr.Length
            For forNext = 1 To listCount
                If splitFormNameArr(forNext - 1) = sForms.Name Then
                    Exit Function
                End If
            Next forNext
            sForms = Nothing
            ExitForm = False
        Catch ex As Exception
            MsgBox("查询窗体是否存在出错：" & ex.Message, MsgBoxStyle.Exclamation, "警告提示")
        End Try
    End Function

    ''' <summary>
    ''' 最大化窗体
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub MaxAllForm(Optional ByVal defaultValue As Boolean = False)
        Try
            Dim TempFormNameMacked As String = "", strTempFormName As String = ""
            Dim TempFormNameSplit() As String
            Dim TempFormLen, i As Integer
            Dim frm As Form
            ' The loop fills the name snapshot that the backward walk below uses, and each form
            ' that ExitForm does not exclude is then maximized.
            For Each frm In My.Application.OpenForms
                TempFormNameMacked = TempFormNameMacked & frm.Name & "&"
            Next
            TempFormNameMacked = Left(TempFormNameMacked, Len(TempFormNameMacked) - 1)
            TempFormNameSplit = Split(TempFormNameMacked, "&")
            TempFormLen = TempFormNameSplit.Length
            For i = TempFormLen To 1 Step -1
                strTempFormName = TempFormNameSplit(i - 1)
                Dim frme As Form = My.Application.OpenForms.Item(strTempFormName)
                If Not ExitForm(frme) Then
                    frme.WindowState = FormWindowState.Maximized
                End If
            Next
        Catch ex As Exception
            MsgBox("最大化所有窗体出错:" & ex.Message, MsgBoxStyle.Exclamation, "警告提示")
        End Try
    End Sub

    ''' <summary>
    ''' 关闭MDI形式的搜索窗体
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub CloseBusinessSearchMDI()
        Try
            Dim TempFormNameMacked As String = "", strTempFormName As String = ""
            Dim TempFormNameSplit() As String
            Dim TempFormLen, i As Integer
            Dim S_frmNoteAffairFind As Frm_NoteAffairFind
            For Each frm As Form In My.Application.OpenForms
                TempFormNameMacked = TempFormNameMacked & frm.Name & "&"
            Next
            TempFormNameMacked = Left(TempFormNameMacked, Len(TempFormNameMacked) - 1)
            TempFormNameSplit = Split(TempFormNameMacked, "&")
            TempFormLen = TempFormNameSplit.Length
            For i = TempFormLen To 1 Step -1
                strTempFormName = TempFormNameSplit(i - 1)
                ' The default instance is fetched on every pass. When its name matches and its
                ' isNoteAffairFindFormOpened flag is True, the open form with that name is closed;
                ' otherwise the current form is minimized unless ExitForm excludes it.
                S_frmNoteAffairFind = My.Forms.Frm_NoteAffairFind
                If (S_frmNoteAffairFind.Name = strTempFormName) And (S_frmNoteAffairFind.isNoteAffairFindFormOpened = True) Then '关闭视频管理中搜索窗体
                    My.Application.OpenForms.Item(strTempFormName).Close()
                Else
                    S_frmNoteAffairFind = Nothing
                    Dim frme As Form = My.Application.OpenForms.Item(strTempFormName)
                    If Not ExitForm(frme) Then
                        My.Application.OpenForms.Item(strTempFormName).WindowState = FormWindowState.Minimized
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox("关闭MDI形式的搜索窗体出错：" & ex.Message, MsgBoxStyle.Exclamation, "警告提示")
        End Try
    End Sub

    ''' <summary>
    ''' 恢复
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ReturnMinForm()
        Try
            Dim TempFormNameMacked As String = "", strTempFormName As String = ""
            Dim TempFormNameSplit() As String
            Dim TempFormLen, i As Integer
            For Each frm As Form In My.Application.OpenForms
                TempFormNameMacked = TempFormNameMacked & frm.Name & "&"
            Next
            TempFormNameMacked = Left(TempFormNameMacked, Len(TempFormNameMacked) - 1)
            TempFormNameSplit = Split(TempFormNameMacked, "&")
            TempFormLen = TempFormNameSplit.Length
            For i = TempFormLen To 1 Step -1
                strTempFormName = TempFormNameSplit(i - 1)
                Dim frme As Form = My.Application.OpenForms.Item(strTempFormName)
                ' Each form that ExitForm does not exclude is set back to Normal, undoing the
                ' state left by MaxAllForm or by the minimizing in CloseBusinessSearchMDI.
                If Not ExitForm(frme) Then
                    My.Application.OpenForms.Item(strTempFormName).WindowState = FormWindowState.Normal
                End If
            Next
        Catch ex As Exception
            MsgBox("刷新状态条显示状态：" & ex.Message, MsgBoxStyle.Exclamation, "警告提示")
        End Try
    End Sub

    ''' <summary>
    ''' 水平平铺
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub TileHorizontalMixSetToForms()
        Try
            ' LayoutMdi arranges only the MDI children of Frm_Main; the vertical and cascade
            ' routines differ only in the MdiLayout value they pass.
            My.Forms.Frm_Main.LayoutMdi(MdiLayout.TileHorizontal)
        Catch ex As Exception
            MsgBox("设置各窗体为水平平铺出错：" & ex.Message, MsgBoxStyle.Exclamation, "警告提示")
        End Try
    End Sub

    ''' <summary>
    ''' 垂直平铺
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub TileVerticalMixSetToForms()
        Try
            My.Forms.Frm_Main.LayoutMdi(MdiLayout.TileVertical)
        Catch ex As Exception
            MsgBox("设置各窗体为垂直平铺错误：" & ex.Message, MsgBoxStyle.Exclamation, "警告提示")
        End Try
    End Sub

    ''' <summary>
    ''' 层叠
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub CascadeSetMixToForms()
        Try
            My.Forms.Frm_Main.LayoutMdi(MdiLayout.Cascade)
        Catch ex As Exception
            MsgBox("设置各窗体为层叠显示模式错误：" & ex.Message, MsgBoxStyle.Exclamation, "警告提示")
        End Try
    End Sub

    ''' <summary>
    ''' 属性窗体
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub DeviceProperty()
        ' Passing False keeps both screen forms open while other child forms are closed, before
        ' the property call on the Frm_Subject default instance.
        CloseSonForm(False) '关闭视图树和大屏设置窗体
        FrmDeviceProperty(My.Forms.Frm_Subject) '窗体属性
    End Sub

End Module
End Namespace
