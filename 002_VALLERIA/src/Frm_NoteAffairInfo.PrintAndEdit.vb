' Adds printing, clipboard editing, record deletion and find/replace to the note-affair form, all
' acting on the rich-text control RtbPrintCtrl1. Both print handlers first check that a printer is
' installed and that PrintDocument1 has valid printer settings before opening a dialog. Deletion
' checks that the record is in M_NoteAffair and asks for confirmation. It then deletes the record,
' clears and rebuilds the form while keeping the search text, and refreshes the data and the
' title. textFind and textReplace share iLineFind as the start of the next case-sensitive search,
' so each call continues from the last match of either.
Imports rtbPrint.rtbPrintCtrl

Partial Public Class Frm_NoteAffairInfo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Start offset for the next search. It is set one past the last match start, becomes -1 after
    ''' a failed search, and is reset to 0 at the end of the text or when isStart is passed.
    ''' </summary>
    Private iLineFind As Integer
    ''' <summary>
    ''' True only while DeleteNoteAffair clears the UI and calls ReNewUID. It is set back to False
    ''' before the UI and data are reloaded.
    ''' </summary>
    Private isLoadCancel As Boolean

#Region "打印设置"

    ''' <summary>
    ''' 打印页面设置
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub but_Print_setup_Click() Handles mPageSet.Click, cmPageSet.Click
        Try

            '没有安装打印机
            If System.Drawing.Printing.PrinterSettings.InstalledPrinters.Count <= 0 Then
                ' With no printer installed there is nothing to set up, so the handler stops here.
                MsgBox("系统中没有装打印机，无法进行打印设置" + vbCrLf + "请检查是否安装了打印机", MsgBoxStyle.Exclamation, "提示")
                Exit Sub
            End If

            '安装,无默认打印机
            If Not PrintDocument1.PrinterSettings.IsValid Then
                ' Printers exist but the document's printer settings are not valid, so only a
                ' message is shown and the page setup dialog is skipped.
                MsgBox("系统没有默认打印机，无法进行打印设置" + vbCrLf + "请检查是否安装了打印机,或是否指定默认打印机", MsgBoxStyle.Exclamation, "提示")
            Else
                Dim ps As PageSetupDialog = PageSetupDialog1
                ps.ShowDialog()
                ps = Nothing
            End If
        Catch ex As Exception
            MsgBox("页面设置出错." + vbCrLf + ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub

    ''' <summary>
    ''' 打印
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub but_Print_Click()
        Try

            '没有安装打印机
            If System.Drawing.Printing.PrinterSettings.InstalledPrinters.Count <= 0 Then
                MsgBox("系统中没有装打印机，无法进行打印", MsgBoxStyle.Exclamation, "提示")
                Exit Sub
            End If

            '安装,无默认打印机
            If Not PrintDocument1.PrinterSettings.IsValid Then
                ' Here printing stops instead of going on to the print dialog.
                MsgBox("系统没有默认打印机，无法进行打印" + vbCrLf + "进入打印机对话框,选择所需打印机,然后打印", MsgBoxStyle.Exclamation, "提示")
                Exit Sub
            End If

            '选择打印机,然后打印
            Dim pd As PrintDialog = PrintDialog1
            ' The document prints only when the user confirms the dialog; Cancel leaves everything
            ' unchanged.
            If pd.ShowDialog = Windows.Forms.DialogResult.OK Then
                PrintDocument1.Print()
            End If
            pd = Nothing
        Catch ex As Exception
            MsgBox("打印出错." + vbCrLf + ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub

#End Region

#Region "复制和粘贴及快捷键操作"
    ''' <summary>
    ''' 复制
    ''' </summary>
    ''' <remarks>
    ''' CTRL+C</remarks>
    Private Sub Copy_Click() Handles cmCopy.Click
        ' The control is cast to TextBoxBase so the standard clipboard and selection methods act
        ' on its text.
        CType(RtbPrintCtrl1, TextBoxBase).Copy()
    End Sub

    ''' <summary>
    ''' 全选
    ''' </summary>
    ''' <remarks>
    ''' CTRL+A</remarks>
    Private Sub SelectAll_Click() Handles cmSelAll.Click
        CType(RtbPrintCtrl1, TextBoxBase).SelectAll()
    End Sub

    ''' <summary>
    ''' 全部清除
    ''' </summary>
    ''' <remarks>
    ''' DELETE</remarks>
    Private Sub SelectClear_Click() Handles cmClear.Click, CmdClear.Click
        ' Removes all text at once with no confirmation, unlike Paste.
        CType(RtbPrintCtrl1, TextBoxBase).Clear()
    End Sub


    ''' <summary>
    ''' 粘贴
    ''' </summary>
    ''' <remarks>
    ''' CTRL+V</remarks>
    Private Sub Paste_Click() Handles cmPaste.Click
        Try
            Dim isCancel As Boolean
            '如果已经选择文本
            If CType(RtbPrintCtrl1, RichTextBox).SelectionLength > 0 Then
                ' Pasting replaces the current selection, so the user is asked only when something
                ' is selected. Answering No leaves the text untouched.
                isCancel = MsgBox("确认以剪贴板中的文本替换所选文本?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "提示") = MsgBoxResult.No
                If isCancel = True Then Exit Sub

            End If
            '粘贴
            CType(RtbPrintCtrl1, TextBoxBase).Paste()
        Catch ex As Exception
            MsgBox("粘贴出错." + vbCrLf + ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub

    ''' <summary>
    ''' 剪切
    ''' </summary>
    ''' <remarks>
    ''' CTRL+X</remarks>
    Private Sub Cut_Click() Handles cmCut.Click
        CType(RtbPrintCtrl1, TextBoxBase).Cut()
    End Sub

#End Region

#Region "删除"
    ''' <summary>
    ''' 删除日志事项
    ''' </summary>
    ''' <param name="d">日志事项的UID</param>
    ''' <remarks></remarks>
    Private Sub DeleteNoteAffair(ByVal d As Object)

        Dim oldText As Object
        Dim n As clsNoteAffairInfo
        Dim isCancel As Boolean

        Try

            ' The find form is closed before the existence check, so it closes even when the
            ' deletion is later refused.
            Dim frm As Frm_NoteAffairFind = Frm_NoteAffairFind

            '查找窗体已打开,则关闭
            isCancel = frm.isNoteAffairFindFormOpened
            If isCancel Then
                frm.Close()
            End If
            frm = Nothing

            ' The shared gNoteAffairInfo object does both the existence check and the delete. Each
            ' is keyed on column naDate of table M_NoteAffair with the value d.
            n = gNoteAffairInfo

            '日志事项是否在数据库中
            isCancel = Not n.na_In_Db("M_NoteAffair", "naDate", d)
            If isCancel Then
                MsgBox("'" & d & "'不在数据库中,无法删除", MsgBoxStyle.Exclamation, "提示")
                Exit Sub
            End If

            '询问:是否删除
            isCancel = MsgBox("确定'删除'" & d & "吗?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "提示") = MsgBoxResult.No

            '撤消删除,退出
            If isCancel = True Then Exit Sub

            '删除
            n.na_Delete("M_NoteAffair", "naDate", d)
            n = Nothing

            '取消加载
            isLoadCancel = True

            MsgBox("'" & d & "'已删除", MsgBoxStyle.Exclamation, "提示")

            '清除UI,保留查找文本
            oldText = txtSearch.Text
            ' The search text is saved before ClearNoteInfoUI and written back afterwards, so the
            ' search box keeps its content.
            ClearNoteInfoUI()
            txtSearch.Text = oldText

            '未载入,则载入
            ReNewUID()

            ' The flag is lowered only after ReNewUID. The tab UI is then rebuilt, the data is
            ' read again from the database, and the title is formatted last.
            isLoadCancel = False

            'UI重新加载
            ReLoadNoteInfoTabItemUI()

            '重新初始化数据
            GetDataFromDb()

            '显示数据库行号在"日志事项"中
            FormatTitle()

        Catch ex As Exception
            MsgBox("删除数据出错." & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub
#End Region

#Region "查找和替换"
    ''' <summary>
    ''' 查找顺序下一个
    ''' </summary>
    ''' <param name="txtFind">查找值</param>
    ''' <param name="isStart">是否是从头开始找</param>
    ''' <remarks></remarks>
    Public Function textFind(ByVal txtFind As String, Optional ByVal isStart As Boolean = False) As Boolean
        ' Returns True when a case-sensitive match is found from iLineFind. For example, with text
        ' "abcabc" and "bc", the first call finds index 1 and leaves 2, and the second finds 4 and
        ' leaves 5. The third finds nothing, returns False and leaves -1, which the next call
        ' clamps to 0, so the search wraps.
        Try
            'false:未查找到
            'true:已查找到
            textFind = False

            Dim textLength As Integer = CType(RtbPrintCtrl1, RichTextBox).TextLength

            If isStart Then
                iLineFind = 0
            End If

            '如果以当前位置搜索，大于文本的最大长度,从文本开始处搜索
            If iLineFind >= textLength Then
                ' Reaching the end returns False without searching; the reset lets the next call
                ' start at the top. For empty text every call ends here.
                iLineFind = 0
                Exit Function
            End If

            '无效
            If iLineFind < 0 Then iLineFind = 0

            '-------------------------------------------
            '查找
            '-------------------------------------------
            Dim rtb As rtbPrintCtrl = RtbPrintCtrl1
            ' RichTextBox.Find selects the matched text and returns its start index, or -1 when
            ' there is no match.
            iLineFind = CType(rtb, RichTextBox).Find(txtFind, iLineFind, RichTextBoxFinds.MatchCase)

            '未查找到
            If iLineFind = -1 Then Exit Function

            '下次从下一个位置开始查找
            iLineFind += 1
            rtb = Nothing

            '如果查找到
            If iLineFind >= 0 Then
                textFind = True
            End If

        Catch ex As Exception
            MsgBox("查找发生错误" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try

    End Function

    '替换选定文本,然后查找下一个
    ''' <summary>
    ''' 替换所选的文本
    ''' </summary>
    ''' <param name="txtFind">替换的字符</param>
    ''' <remarks></remarks>
    Public Function textReplace(ByVal txtFind, ByVal txtReplace) As Boolean
        ' Returns True only when the current selection equalled txtFind and was replaced. It then
        ' searches for the next occurrence, so each call replaces the match that the previous
        ' search selected.
        Try

            '-------------------------------------------
            'false:未设置替换
            'true:已设置替换
            '-------------------------------------------
            textReplace = False

            '-------------------------------------------
            '准备查找是否有替换值,选定的起始位置
            '-------------------------------------------
            Dim iTextLength As Integer = CType(RtbPrintCtrl1, RichTextBox).TextLength

            '超出文本的最大长度,从文本开始处搜索
            If iLineFind >= iTextLength Then
                ' At or past the end nothing is replaced, and the next call starts from 0.
                iLineFind = 0
                Exit Function
            End If

            '无效,超出边界
            If iLineFind < 0 Then iLineFind = 0

            Dim rtb As rtbPrintCtrl = RtbPrintCtrl1

            If iLineFind >= 0 Then
                '-------------------------------------------
                '查找值已选定
                '-------------------------------------------
                Dim isFindTxtSelected As Boolean

                '通过比较所选文本是否与查找值相同,以确定是否是查找列
                isFindTxtSelected = CType(rtb, RichTextBox).SelectedText = txtFind

                '此值已选定,替换
                If isFindTxtSelected Then
                    ' The selection equals txtFind here, so the whole selection becomes
                    ' txtReplace.
                    CType(rtb, RichTextBox).SelectedText = CType(rtb, RichTextBox).SelectedText.Replace(txtFind, txtReplace)
                    ' The next search resumes from the selection start that the control reports
                    ' after the replacement.
                    iLineFind = CType(rtb, TextBoxBase).SelectionStart
                    textReplace = True
                End If
            End If

            '-------------------------------------------
            '查找下一个
            '-------------------------------------------
            iLineFind = rtb.Find(txtFind, iLineFind, RichTextBoxFinds.MatchCase)

            '未查找到
            If iLineFind = -1 Then Exit Function

            ' As in textFind, the next search starts one character past this match, which Find has
            ' left selected for the next replacement.
            iLineFind += 1
            rtb = Nothing

        Catch ex As Exception
            MsgBox("替换发生错误." & ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try

    End Function
#End Region


End Class 'Frm_NoteAffairInfo
