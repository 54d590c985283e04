' Handles the loading and closing of a note-processing form and lets the user list the documents
' of a chosen folder as a fixed-width text table. On load it sets up the window and scrolling,
' then runs InitFormState. On close it logs the event and calls RefreshMainData when the shared
' gblnDataChanged flag is set. Small handlers pass clicks and checkbox changes on to helpers such
' as SaveAsTemplate, SetDirectDeal, SetSaveToIDM and RefreshLockState.
Partial Public Class Frm_NoteAffairInfo
    Inherits System.Windows.Forms.Form

    Private Sub ShowFolderFileList()
        Dim sSep As String
        Dim sNewLine As String
        Dim intLen As Integer
        Dim sText As String
        Dim intColumnBody As Integer
        Dim intColumnTitle As Integer
        Dim sFirstMark As String
        Dim sCell As String
        Dim intCount As Integer
        Dim ArrStrToolTips As Object
        Dim tmpPath As String
        Dim sLastChar As String
        Dim i As Integer
        Try
            Dim wDoc As String = ""
            Dim FdlgSaveFile As FolderBrowserDialog = FolderBrowserDialog1
            If FdlgSaveFile.ShowDialog() = Windows.Forms.DialogResult.OK Then
                tmpPath = FdlgSaveFile.SelectedPath
                ' A trailing backslash is added when missing, so wDoc always ends in a separator
                ' before it goes to FolderIsLocked and getStrFileList.
                sLastChar = Strings.Right(tmpPath, 1)
                If sLastChar <> "\" Then
                    tmpPath += "\"
                End If
                wDoc = tmpPath
            Else
                Return
            End If
            FdlgSaveFile = Nothing
            If FolderIsLocked(wDoc) Then
                Return
            End If
            If MsgBox("确定要列出所选文件夹中的文档记录吗？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "提示") = MsgBoxResult.No Then
                Return
            End If
            ResetFileReport()
            ArrStrToolTips = gobjFile.getStrFileList(wDoc)
            If Not IsArray(ArrStrToolTips) Then
                MsgBox("读取文档记录失败！", MsgBoxStyle.Exclamation, "提示")
                Return
            End If
            ' Index 0 alone counts as nothing to export, since at least two rows are needed. This
            ' guarantee also makes ArrStrToolTips(1) in the heading below valid.
            If UBound(ArrStrToolTips, 1) <= 0 Then
                MsgBox("无文档记录需要导出...", MsgBoxStyle.Exclamation, "提示")
                Return
            End If
            sNewLine = vbCrLf
            sSep = "|"
            intCount = UBound(ArrStrToolTips, 1)
            sText = ""
            sCell = ""
            intLen = 0
            '定义打印内容的列宽度
            intColumnBody = 15
            sFirstMark = ""
            ' The heading takes field 7 of row 1, not row 0, because row 0 is the row later
            ' flagged with "*".
            sText &= "【" & ArrStrToolTips(1)(7) & "】文档记录列表" & sNewLine & sNewLine
            For i = 0 To intCount
                sCell = ArrStrToolTips(i)(0)
                intLen = Len(sCell)
                ' The first column gets half the body width, Int(15 / 2) = 7. A 3-character value
                ' is padded with 4 spaces plus 3 more, giving 10 characters. A 10-character value
                ' is cut to 7 and given "...", which also gives 10 characters. Both branches
                ' therefore produce width + 3 characters.
                intColumnTitle = Int(intColumnBody / 2)
                If intLen > intColumnTitle Then
                    sCell = Mid(sCell, 1, intColumnTitle) & "..."
                Else
                    sCell = sCell & StrDup(intColumnTitle - intLen, " ") & StrDup(3, " ")
                End If
                sText = sText & sSep & sCell
                ' Only fields 0, 2, 3, 5 and 7 of each row are printed. Each of fields 2 to 7 is
                ' cut or padded to 15 + 3 = 18 characters, and 6 extra spaces follow the cell.
                sCell = ArrStrToolTips(i)(2)
                intLen = Len(sCell)
                If intLen > intColumnBody Then
                    sCell = Mid(sCell, 1, intColumnBody) & "..."
                Else
                    sCell = sCell & StrDup(intColumnBody - intLen, " ") & StrDup(3, " ")
                End If
                sText = sText & sSep & sCell & StrDup(6, " ")
                sCell = ArrStrToolTips(i)(3)
                intLen = Len(sCell)
                If intLen > intColumnBody Then
                    sCell = Mid(sCell, 1, intColumnBody) & "..."
                Else
                    sCell = sCell & StrDup(intColumnBody - intLen, " ") & StrDup(3, " ")
                End If
                ' Only the first row gets a "*" just before the separator of its third column.
                If i = 0 Then
                    sFirstMark = "*"
                Else
                    sFirstMark = ""
                End If
                sText = sText & sFirstMark & sSep & sCell & StrDup(6, " ")
                sCell = ArrStrToolTips(i)(5)
                intLen = Len(sCell)
                If intLen > intColumnBody Then
                    sCell = Mid(sCell, 1, intColumnBody) & "..."
                Else
                    sCell = sCell & StrDup(intColumnBody - intLen, " ") & Space(3)
                End If
                sText = sText & sSep & sCell & StrDup(6, " ")
                sCell = ArrStrToolTips(i)(7)
                intLen = Len(sCell)
                If intLen > intColumnBody Then
                    sCell = Mid(sCell, 1, intColumnBody) & "..."
                Else
                    sCell = sCell & StrDup(intColumnBody - intLen, " ") & Space(3)
                End If
                sText = sText & sSep & sCell & StrDup(6, " ") & sNewLine
            Next
            ' The whole table is built in memory and assigned once. Any exception along the way
            ' goes to the catch, and the text box is left as it was.
            rtbFileList.Text = sText
        Catch ex As Exception
            MsgBox("在数据导出时出现错误。" & ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub

    Private Sub Frm_NoteAffairInfo_Load(ByVal d As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' The icon is copied from Frm_Main, and the form load is logged under this form's
            ' module name before InitFormState runs.
            Me.Icon = Frm_Main.Icon
            gobjCls.Insert(gobjCls.Get_module_name(Me.Name), "开始加载文件内容处理窗体")
            InitFormState()
            ' Scrolling is turned on for the form and for both panels of all four split
            ' containers, so content that is cut off stays reachable when the window is small.
            AutoScroll = True
            With SplitContainer1
                .Panel1.AutoScroll = True
                .Panel2.AutoScroll = True
            End With
            With SplitContainer2
                .Panel1.AutoScroll = True
                .Panel2.AutoScroll = True
            End With
            With SplitContainer3
                .Panel1.AutoScroll = True
                .Panel2.AutoScroll = True
            End With
            With SplitContainer4
                .Panel1.AutoScroll = True
                .Panel2.AutoScroll = True
            End With
        Catch ee As Exception
            MsgBox("窗体加载出错-" & ee.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Close()
    End Sub

    Private Sub Frm_NoteAffairInfo_FormClosed(ByVal d As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        gobjCls.Insert(gobjCls.Get_module_name(Me.Name), "开始关闭文件内容处理窗体")
        ' The main data is reloaded only when the shared gblnDataChanged flag is set, so closing
        ' without changes skips that work.
        If gblnDataChanged Then
            RefreshMainData()
        End If
    End Sub

    ''' <summary>
    ''' This routine has no Handles clause, so it runs only where it is wired up in code. The same
    ''' holds for the three routines after it.
    ''' </summary>
    Private Sub btnRefreshData_Click(ByVal d As Object, ByVal e As System.EventArgs)
        ucComboBox1.Focus()
    End Sub

    Private Sub btnSaveAsTemplate_Click(ByVal d As Object, ByVal e As System.EventArgs)
        SaveAsTemplate()
    End Sub

    Private Sub ucCkDirectDeal_CheckedChanged(ByVal d As Object, ByVal e As System.EventArgs)
        SetDirectDeal()
    End Sub

    Private Sub ucCkSaveToIDM_CheckedChanged(ByVal d As Object, ByVal e As System.EventArgs)
        SetSaveToIDM()
    End Sub

    Private Sub tsbLockNo_Click(ByVal d As Object, ByVal e As System.EventArgs)
        ' The tooltip text serves as the lock state. Each click flips the text and the check mark
        ' together, and RefreshLockState then applies the new state.
        If tsbLockNo.ToolTipText = "未锁定" Then
            tsbLockNo.CheckState = CheckState.Checked
            tsbLockNo.ToolTipText = "已锁定"
        Else
            tsbLockNo.CheckState = CheckState.Unchecked
            tsbLockNo.ToolTipText = "未锁定"
        End If
        RefreshLockState()
    End Sub
End Class
