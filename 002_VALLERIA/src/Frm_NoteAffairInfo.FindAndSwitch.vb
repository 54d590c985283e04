' Partial form code for a note editor that runs find-and-replace over the rich text box, strips
' quote characters before saving, opens the shared find window, and moves between the record grid
' and the editor. textAllReplace walks the text with the findStartPos field as its cursor, and
' rtfFilterUnOkChar calls it twice. CheckNoteModified runs that filter first and then compares the
' result against loadedNoteInfo, so the cleaned text is what gets saved. ViewModifyRecord and
' SwitchRecord both do nothing while isDiagnoseShown is set, and both read the key from the first
' cell of the first selected grid row.
Partial Public Class Frm_NoteAffairInfo
    Inherits Form


#Region "定义局部变量"

    ''' <summary>
    ''' Search cursor for textAllReplace; it holds -1 once Find reports no further match, and it is
    ''' reset to 0 at the start of each call.
    ''' </summary>
    Private findStartPos As Integer '记录每次搜索的开始位置
#End Region

#Region "替换全部文本"
    Public Sub textAllReplace(txtFind As Object, txtReplace As Object)
        Dim rtb As rtbPrint.rtbPrintCtrl.rtbPrintCtrl
        Dim isFound As Boolean
        Dim lenStr As Integer = 0
        Dim lenFind As Integer
        Try
            '1、初始化
            findStartPos = 0
            lenFind = txtNoteInfo.TextLength
            rtb = txtNoteInfo
            '2、循环搜索
            isFound = Not findStartPos = -1
            ' Each pass resumes after the last replacement, because lenStr is the length of the
            ' inserted text. For example, with "a'b'c", "'" and "": the first match at 1 becomes
            ' "ab'c", and the next search starts at 1 and finds 2.
            While isFound
                '往后位移
                findStartPos += lenStr
                '查找开始
                findStartPos = rtb.Find(txtFind, findStartPos, RichTextBoxFinds.MatchCase)
                ' Find selects the match, so replacing SelectedText edits the document in place;
                ' the case-sensitive check skips the edit when nothing was matched.
                If rtb.SelectedText = txtFind Then
                    rtb.SelectedText = rtb.SelectedText.Replace(txtFind, txtReplace)
                    lenStr = Len(txtReplace)
                End If
                isFound = Not findStartPos = -1
            End While
            rtb = Nothing
        Catch ex As Exception
            MsgBox("替换时出现异常:" & ex.Message, MsgBoxStyle.Exclamation, "zhsdbnq131123")
        End Try
    End Sub
#End Region
#Region "过滤非法sql字符"


    ''' <summary>
    ''' 过滤不能使用的非法字符
    ''' </summary>
    Public Sub rtfFilterUnOkChar()
        ' Single quotes are removed, and double quotes become a typographic quote, before the text
        ' is stored.
        textAllReplace("'", "")
        textAllReplace("""", "’")
    End Sub

#End Region


#Region "显示查找替换窗体"

    Private Sub ShowFindReplaceForm(Optional ByVal isShowFindFrom As Boolean = False)
        Dim frmFind As Frm_NoteAffairFind
        Dim strFind As String
        Dim isOpenedFindFrom As Boolean = False '查找窗体是否已打开
        strFind = ""
        txtNoteInfo.Focus()
        '获取查找的内容
        strFind = txtNoteInfo.SelectedText
        frmFind = Frm_NoteAffairFind
        ' True shows the replace layout, and the default (False) shows the find-only layout.
        If isShowFindFrom Then
            frmFind.displayReplaceInterface()
        Else
            frmFind.displayFindInterface()
        End If

        isOpenedFindFrom = frmFind.isNoteAffairFindFormOpened
        ' If the window is already open, only its search box is refilled and the window is shown
        ' again; position and currFindStr are left as they are.
        If isOpenedFindFrom Then
            frmFind.txtFind.Text = strFind
            frmFind.Visible = True
            Return
        End If

        frmFind.currFindStr = strFind
        ' A saved position of (0,0) counts as never placed, so the window is centred instead.
        isOpenedFindFrom = (Not (frmNoteFindPos_left = 0 And frmNoteFindPos_top = 0))
        If isOpenedFindFrom Then
            frmFind.StartPosition = FormStartPosition.Manual
            frmFind.Left = frmNoteFindPos_left
            frmFind.Top = frmNoteFindPos_top
        Else
            frmFind.StartPosition = FormStartPosition.CenterScreen
        End If
        frmFind.Show()
        frmFind = Nothing

    End Sub


#End Region

#Region "查看修改记录"


    Private Sub ViewModifyRecord()
        Dim Pk As Object
        Dim dgv As DataGridView
        Try
            If isDiagnoseShown Then
                Exit Sub
            End If
            '获取dgv
            dgv = DataView
            If dgv.SelectedRows.Count < 1 Then
                MsgBox("请选择当前要查看的事项", MsgBoxStyle.Exclamation, "提示")
                Exit Sub
            End If
            ' The first cell of the selected row is used as the record key.
            Pk = dgv.SelectedRows(0).Cells(0).Value
            ShowModifyRecord(Pk)
            dgv = Nothing
        Catch ex As Exception

            MsgBox("显示查看记录时发生异常:" & ex.Message, MsgBoxStyle.Exclamation, "zhsdbnq131122")
        End Try

    End Sub

#End Region

#Region "切换记录"

    Private Sub SwitchRecord()
        Dim Pk As Object, dgv As DataGridView
        Dim rtb As rtbPrint.rtbPrintCtrl.rtbPrintCtrl
        Dim isEditMode As Boolean

        Try
            isEditMode = isDiagnoseShown
            If isEditMode Then
                Exit Sub
            End If
            dgv = DataView
            isEditMode = dgv.SelectedRows.Count < 1
            If isEditMode Then
                MsgBox("请先选择具体的事项！", MsgBoxStyle.Exclamation, "提示")
                Exit Sub
            End If
            Pk = dgv.SelectedRows(0).Cells(0).Value
            ' The editor opens only when the key parses as a date; other keys leave the view
            ' unchanged.
            isEditMode = IsDate(Pk)
            If isEditMode Then
                DateTimePicker1.Value = CDate(Pk)
                rtb = txtNoteInfo
                rtb.Visible = True
                DataView.Visible = False
                DateTimePicker1.Enabled = True
                CmdSave.Visible = True
                cmdNewNote.Visible = False
                rtb = Nothing
            End If
            dgv = Nothing
        Catch ex As Exception
            MsgBox("切换记录时发生异常:" & ex.Message, MsgBoxStyle.Exclamation, "zhsdbnq131121")

        End Try
    End Sub

#End Region


#Region "判断内容是否退出"

    Private Sub CheckNoteModified()
        Dim strText As String = ""
        Dim strRtf As String = ""
        Dim recDate As Object = Nothing
        Dim strDate As Object = Nothing
        Dim isChanged As Boolean
        Try
            rtfFilterUnOkChar()
            strText = txtNoteInfo.Text
            strRtf = txtNoteInfo.Rtf
            ' A prompt appears only when the loaded content is non-empty and differs from the
            ' current RTF after filtering.
            isChanged = (loadedNoteInfo <> strRtf) And Not AppModules.AppFunctions.IsEmptyOrDbNull(loadedNoteInfo)
            If Not isChanged Then
                Exit Sub
            End If
            recDate = loadedNoteDate
            strDate = Format(CDate(recDate), "yyyy-MM-dd HH:mm")
            isChanged = MsgBox(strDate & " 的记录内容已修改，是否保存？", MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation, "提示") = MsgBoxResult.Yes
            If isChanged Then
                ' On Yes the filtered RTF is saved under the loaded date and then written back,
                ' and on No the box is restored to the loaded content.
                Save_RTFInfo(recDate, Label2.Text, strText, strRtf, txtNoteInfo.BackColor, True)
                txtNoteInfo.Rtf = strRtf
            Else
                txtNoteInfo.Rtf = loadedNoteInfo
            End If
        Catch ex As Exception
            MsgBox("保存修改时发生异常:" & ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub

#End Region

End Class
