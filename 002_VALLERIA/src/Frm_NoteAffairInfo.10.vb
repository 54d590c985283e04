Partial Public Class Frm_NoteAffairInfo
    Inherits Form


#Region "定义局部变量"

    Private AabdT07Oka2 As Integer '记录每次搜索的开始位置
#End Region

#Region "替换全部文本"
    Public Sub textAllReplace(txtFind As Object, txtReplace As Object)
        Dim rtb As rtbPrint.rtbPrintCtrl.rtbPrintCtrl
        Dim isFound As Boolean
        Dim lenStr As Integer = 0
        Dim lenFind As Integer
        Try
            '1、初始化
            AabdT07Oka2 = 0
            lenFind = aygkG9w6nqs().TextLength
            rtb = aygkG9w6nqs()
            '2、循环搜索
            isFound = Not AabdT07Oka2 = -1
            While isFound
                '往后位移
                AabdT07Oka2 += lenStr
                '查找开始
                AabdT07Oka2 = rtb.Find(txtFind, AabdT07Oka2, RichTextBoxFinds.MatchCase)
                If rtb.SelectedText = txtFind Then
                    rtb.SelectedText = rtb.SelectedText.Replace(txtFind, txtReplace)
                    lenStr = Len(txtReplace)
                End If
                ' Find returns -1 when there is no further match, which ends the loop.
                isFound = Not AabdT07Oka2 = -1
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
        textAllReplace("'", "")
        textAllReplace("""", "’")
    End Sub

#End Region


#Region "显示查找替换窗体"

    Private Sub kjydGzf5nNg(Optional ByVal isShowFindFrom As Boolean = False)
        Dim frmFind As Frm_NoteAffairFind
        Dim strFind As String
        Dim isOpenedFindFrom As Boolean = False '查找窗体是否已打开
        strFind = ""
        aygkG9w6nqs().Focus()
        '获取查找的内容
        strFind = aygkG9w6nqs().SelectedText
        frmFind = Frm_NoteAffairFind
        If isShowFindFrom Then
            frmFind.displayReplaceInterface()
        Else
            frmFind.displayFindInterface()
        End If

        isOpenedFindFrom = frmFind.isNoteAffairFindFormOpened
        ' An open dialog only gets the new search text and is shown again, keeping its current
        ' position.
        If isOpenedFindFrom Then
            frmFind.FiVk9D4WkSi().Text = strFind
            frmFind.Visible = True
            Return
        End If

        frmFind.currFindStr = strFind
        ' A stored position of exactly (0,0) is treated as no saved position, so the dialog is
        ' centred instead.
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


    Private Sub sNcdcherlZb()
        Dim Pk As Object
        Dim dgv As DataGridView
        Try
            If hGUdT8cMehq Then
                Exit Sub
            End If
            '获取dgv
            dgv = tR2Mjd7AQvd()
            If dgv.SelectedRows.Count < 1 Then
                MsgBox("请选择当前要查看的事项", MsgBoxStyle.Exclamation, "提示")
                Exit Sub
            End If
            Pk = dgv.SelectedRows(0).Cells(0).Value
            zL2dGUaHOn8(Pk)
            dgv = Nothing
        Catch ex As Exception

            MsgBox("显示查看记录时发生异常:" & ex.Message, MsgBoxStyle.Exclamation, "zhsdbnq131122")
        End Try

    End Sub

#End Region

#Region "切换记录"

    Private Sub f7WdcdA5PPU()
        Dim Pk As Object, dgv As DataGridView
        Dim rtb As rtbPrint.rtbPrintCtrl.rtbPrintCtrl
        Dim isEditMode As Boolean

        Try
            isEditMode = hGUdT8cMehq
            If isEditMode Then
                Exit Sub
            End If
            dgv = tR2Mjd7AQvd()
            isEditMode = dgv.SelectedRows.Count < 1
            If isEditMode Then
                MsgBox("请先选择具体的事项！", MsgBoxStyle.Exclamation, "提示")
                Exit Sub
            End If
            Pk = dgv.SelectedRows(0).Cells(0).Value
            ' Only a date in the first cell switches the editor; any other value leaves the view
            ' unchanged without a message.
            isEditMode = IsDate(Pk)
            If isEditMode Then
                IThkrGZcDfu.Value = CDate(Pk)
                rtb = aygkG9w6nqs()
                rtb.Visible = True
                tR2Mjd7AQvd.Visible = False
                IThkrGZcDfu.Enabled = True
                DCAM8DdD2Te.Visible = True
                QMikrEfeEx0.Visible = False
                rtb = Nothing
            End If
            dgv = Nothing
        Catch ex As Exception
            MsgBox("切换记录时发生异常:" & ex.Message, MsgBoxStyle.Exclamation, "zhsdbnq131121")

        End Try
    End Sub

#End Region


#Region "判断内容是否退出"

    Private Sub yvjdcxweuyr()
        Dim strText As String = ""
        Dim strRtf As String = ""
        Dim recDate As Object = Nothing
        Dim strDate As Object = Nothing
        Dim isChanged As Boolean
        Try
            ' Filtering runs before Text and Rtf are read, so both the comparison and the saved
            ' content use the filtered note, and a quote removed by the filter alone counts as a
            ' change.
            rtfFilterUnOkChar()
            strText = aygkG9w6nqs().Text
            strRtf = aygkG9w6nqs().Rtf
            isChanged = (OSmdTuJhAXa <> strRtf) And Not ETSTJN66JF2kELy8Kc.UNpdn3jjtgQwQ1GIbO.KntxQzGMOsb(OSmdTuJhAXa)
            If Not isChanged Then
                Exit Sub
            End If
            recDate = s5HdTYjgxl5
            ' CDate throws if the stored record time is not a date, and the catch below reports it
            ' as a save failure.
            strDate = Format(CDate(recDate), "yyyy-MM-dd HH:mm")
            isChanged = MsgBox(strDate & " 的记录内容已修改，是否保存？", MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation, "提示") = MsgBoxResult.Yes
            If isChanged Then
                J1rdGbkarIw(recDate, mx7krBPK4Xr().Text, strText, strRtf, aygkG9w6nqs().BackColor, True)
                aygkG9w6nqs().Rtf = strRtf
            Else
                ' Declining restores the RTF captured when the record was loaded, which discards
                ' both the edits and the filtering.
                aygkG9w6nqs().Rtf = OSmdTuJhAXa
            End If
        Catch ex As Exception
            MsgBox("保存修改时发生异常:" & ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub

#End Region

End Class
