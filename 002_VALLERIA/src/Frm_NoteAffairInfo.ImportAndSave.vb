Partial Public Class Frm_NoteAffairInfo
    Inherits Form
    ''' <summary>
    ''' ImportData returns at once while this is False.
    ''' </summary>
    Private fLoad As Boolean
    ''' <summary>
    ''' Set to True around the save call and form reset in Save_RTFInfo, and back to False before
    ''' the list is rebound and reloaded.
    ''' </summary>
    Private m_isSaving As Boolean

    ''' <summary>
    ''' 导入数据到数据库
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ImportData()
        Dim strSql As String
        Dim strInsert As String
        Dim iRowUpper As Integer
        Dim strTime As String
        Dim _phuron As Object
        Dim checkValue As Object
        Dim strNow As String
        Dim i As Integer
        Dim dateValue As Object
        Try
            If Not fLoad Then
                Exit Sub
            End If
            ' An empty patient grid ends the import before the confirmation prompt or any database
            ' call.
            With dgvPatientList
                If .RowCount <= 0 Then
                    MsgBox("", MsgBoxStyle.Exclamation, "")
                    Exit Sub
                End If
            End With
            If MsgBox("", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "") = MsgBoxResult.No Then
                Exit Sub
            End If
            strSql = ""
            ClsGlobal.DbApi.SqlExt(strSql)
            strInsert = ""
            With dgvPatientList
                strTime = ""
                Dim arrStr() As String = Split(strTime, " = '", , CompareMethod.Binary)
                iRowUpper = .RowCount - 1
                ' The bar runs from 1 to RowCount; for example, 10 rows give 1 to 10. Each
                ' inserted row sets it to iRecord + 1, so the last row reaches Maximum. Rows that
                ' fail CheckRecord do not move it.
                Frm_Main.ProgressBar1.Minimum = 1
                Frm_Main.ProgressBar1.Maximum = iRowUpper + 1
                Frm_Main.ProgressBar1.Visible = True
                Frm_Main.ProgressBar1.Value = 1
                For iRecord As Integer = 0 To iRowUpper
                    ' Each row is screened on cell 8, while cell 2 is the value shown in the
                    ' per-row message.
                    checkValue = .Rows(iRecord).Cells(8).Value
                    _phuron = .Rows(iRecord).Cells(2).Value
                    If Not CheckRecord(checkValue) Then
                        MsgBox("成功导入序列号为" & ChrW(&H201C) & _phuron & ChrW(&H201D) & "的记录信息！", MsgBoxStyle.Exclamation, "导入结果")
                    Else
                        strSql = strInsert & .Rows(iRecord).HeaderCell.Value & ""
                        ' Cell i - 1 is read for i from 1 to ColumnCount - 2, so cells 0 to
                        ' ColumnCount - 3 are used. With 10 columns that is cells 0 to 7, and the
                        ' last two columns are never included.
                        For i = 1 To .ColumnCount - 2
                            dateValue = .Rows(iRecord).Cells(i - 1).Value
                            ' Date-like values pass through ClsCommon.FormatText; anything else is
                            ' concatenated as it is.
                            If IsDate(dateValue) Then
                                strSql &= "" & ClsCommon.FormatText(CStr(dateValue), "") & ""
                            Else
                                strSql &= "" & dateValue & ""
                            End If
                        Next i
                        ' The current user name and a second-precision timestamp follow the cell
                        ' values in each row's statement.
                        strSql &= "" & ClsGlobal.strCurrentUserName & ""
                        strNow = Format(Now, "yyyy-MM-dd HH:mm:ss")
                        strSql &= strNow & ""
                        ClsGlobal.DbApi.SqlExt(strSql)
                        Frm_Main.ProgressBar1.Value = iRecord + 1
                    End If
                Next iRecord
            End With
            ' The success path and the Catch both hide the bar and disconnect, so neither leaves
            ' the progress bar visible.
            Frm_Main.ProgressBar1.Visible = False
            Frm_Main.ProgressBar1.Value = 1
            ClsGlobal.DbApi.DbApiDisconnect()
            MsgBox("", MsgBoxStyle.Exclamation, "")
        Catch ex As Exception
            Frm_Main.ProgressBar1.Visible = False
            ClsGlobal.DbApi.DbApiDisconnect()
            MsgBox("导入数据出错，原因：" & ex.Message, MsgBoxStyle.Exclamation, "导入数据出错")
        End Try
    End Sub

#Region "保存人体信息"

    ''' <summary>
    ''' 保存人体信息
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Save_RTFInfo(ByVal h_Date As Object, ByVal h_Title As Object, ByVal h_Info As Object, ByVal h_RecoderInfo As Object, ByVal h_BackColor As Object, Optional ByVal _true As Object = False)
        Try
            ' An open find window is closed before the save starts.
            With Frm_NoteAffairFind
                If .isNoteAffairFindFormOpened Then
                    .Close()
                End If
            End With
            Dim strDate As Object = h_Date
            Dim strRecoder As Object = h_RecoderInfo
            Dim strInfo As Object = h_Info
            strInfo = Trim(CStr(strInfo))
            ' CType throws if h_BackColor is not a Color, and the Catch then reports the error.
            Dim iBackColor As Object = ColorTranslator.ToWin32(CType(h_BackColor, Color))
            ' Content that is empty after Trim stops the save and puts focus back in rtbInfo.
            If ClsCommon.IsNullOrEmptyValue(strInfo) Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                rtbInfo.Focus()
                Exit Sub
            End If

            ' Ten pipe-separated values match the ten field names given to Save_Data, in order.
            ' The recorder text goes to naContent and the info to naTxtContent, IsTip is False,
            ' and Remark is the empty value between the double pipes.
            Dim strSql As Object = ClsCommon.FormatText(CStr(strDate), "")
            strSql &= "|" & strRecoder
            strSql &= "|" & strInfo
            strSql &= "|" & iBackColor
            strSql &= "|" & False
            strSql &= "||"
            strSql &= ClsGlobal.strCurrentUserName & "|"
            strSql &= ClsCommon.GetDateTimeString(Now) & "|"
            strSql &= ClsGlobal.strCurrentUserName & "|"
            strSql &= ClsCommon.GetDateTimeString(Now)
            Dim time As Object = ""

            ' With the default False the user must confirm; passing True saves without asking.
            If _true = False Then
                If MsgBox("", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "") = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If

            m_isSaving = True
            ' The record is keyed on naDate, using the same formatted date as the first value.
            Call ClsGlobal.Business.Save_Data("M_NoteAffair", "naDate", "naDate|naContent|naTxtContent|naBackColor|IsTip|Remark|Creator|Create_Date|Modifier|Modify_Date", CStr(strSql), ClsCommon.FormatText(CStr(strDate), ""), CStr(time), "")
            Dim strTitle As Object = h_Title
            ' The form is cleared before the title is restored, so the title survives the clear.
            ' The list and data reload run only after the flag is lowered.
            ClearNoteInfo()
            txtTitle.Text = CStr(strTitle)
            SetButtonState()
            m_isSaving = False
            BindNoteList()
            GetDataFromDb()
        Catch ex As Exception
            MsgBox("保存人体信息出错，原因：" & ex.Message, MsgBoxStyle.Exclamation, "保存人体信息出错")
        End Try
    End Sub

#End Region

    Private Sub Save_Record() Handles cmSaveAs.Click
        Dim result As Boolean
        Dim filename As String = ""
        Dim pgTime As Date
        Try
            pgTime = DateTimePicker1.Value
            ' The default name is "Ward" followed by the picker's date in year_month_day form with
            ' underscores.
            filename = "Ward" & Format(pgTime, "yyyy_MM_dd")
            With SaveFileDialog1
                .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
                .Filter = "富文本文件(*.rtf)|*.rtf"
                .FilterIndex = 1
                .RestoreDirectory = True
                .FileName = filename
                result = .ShowDialog() = Windows.Forms.DialogResult.OK
                ' The rich text is written only when the dialog returns OK; cancelling leaves
                ' everything unchanged.
                If result Then
                    rtbInfo.SaveFile(SaveFileDialog1.FileName, RichTextBoxStreamType.RichText)
                    MsgBox("" & .FileName & "", MsgBoxStyle.Exclamation, "")
                End If
            End With
        Catch ex As Exception
            MsgBox("导入数据出错，原因：" & ex.Message, MsgBoxStyle.Exclamation, "导入数据出错")
        End Try
    End Sub
End Class
