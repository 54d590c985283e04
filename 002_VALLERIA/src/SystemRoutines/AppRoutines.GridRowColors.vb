' Colours the first cell of each DataGridView row from a key list and the system options. A SQL
' query supplies keys from its first column, and rows whose first cell matches one of them get the
' configured selection colour. Other rows get the table background colour. With bCheckType set,
' five-character codes starting SR or ZC override it with orange or green-yellow. A row dated
' today in its second cell gets the current-input colour instead. Colours are read as Win32 values
' from the M_Sys_Option record with Id 1, and any exception is shown in a message box rather than
' raised.
Imports VALLERIA
Imports SharedValues

Namespace Global.SystemRoutines
Partial Module AppRoutines
    ''' <summary>
    ''' RQField is converted to a string and run as SQL; dgv must be a DataGridView, otherwise the
    ''' cast fails and the message box appears.
    ''' </summary>
    Public Sub SetGridRowColors(ByVal dgv As Object, ByVal RQField As Object, Optional ByVal bCheckType As Boolean = False)
        Try
            Dim sSQL As String = CStr(RQField)
            gRecordSet = JPerConn.QueryExt(sSQL)
            Dim FieldsCount As Integer, RecordCount As Integer, mbEOF As Boolean
            Dim LCount As Long, I As Integer, NumberCount As Integer
            Dim dgv_Info As DataGridView
            Dim J As Integer, sDate As String, sKey As String, sCode As String
            Dim MyField() As String, MyFields() As Object, NowColor As System.Drawing.Color, SelColor As System.Drawing.Color
            Dim sRecord As String
            mbEOF = gRecordSet.EOF
            RecordCount = gRecordSet.RecordCount
            FieldsCount = gRecordSet.Fields.Count
            ' With a RecordCount of 3, indexes 0 to 2 are filled, each pass copying field 0 of the
            ' current record before advancing.
            ReDim MyFields(RecordCount - 1)
            For I = 1 To MyFields.Length
                With gRecordSet
                    MyFields(I - 1) = .Fields(0).Value
                    .MoveNext()
                End With
            Next
            gRecordSet.Close()
            gRecordSet = Nothing
            JPerConn.DbDisconnect()

            ' The order of this pipe-separated list fixes the indexes used below: 8 is Sel_Color,
            ' 9 Curr_Input_Color, 10 Table_Back_Color.
            sRecord = DbHelper.GetInfo("M_Sys_Option", "Id", "Id|Auto_Run|PlayBackgroundSoundOnStartup|Default_Win|Payout_Display_Period|Income_Display_Period|Bank_Display_Period|Data_Default_Display|Sel_Color|Curr_Input_Color|Table_Back_Color|Default_Save_Path|Backup_Period|LastUserMemerized|Save_Set_Date|Creator|Create_Date|Modifier|Modify_Date", 1)
            MyField = Split(sRecord, "|")
            NowColor = System.Drawing.ColorTranslator.FromWin32(CInt(MyField(10)))
            SelColor = System.Drawing.ColorTranslator.FromWin32(CInt(MyField(8)))
            dgv_Info = CType(dgv, DataGridView)
            For J = 0 To dgv_Info.RowCount - 1
                sKey = CStr(dgv_Info.Rows(J).Cells(0).Value)
                NumberCount = -1
                ' If the query returned no rows, NumberCount stays -1 and the selection colour is
                ' never applied.
                If Not mbEOF Then
                    NumberCount = System.Array.IndexOf(MyFields, sKey)
                End If
                ' Resetting here for every row keeps an SR or ZC colour from carrying over to the
                ' next row.
                NowColor = System.Drawing.ColorTranslator.FromWin32(CInt(MyField(10)))
                sDate = CStr(dgv_Info.Rows(J).Cells(1).Value)
                If IsDate(sDate) Then
                    If bCheckType Then
                        sCode = CStr(dgv_Info.Rows(J).Cells(0).Value)
                        If Len(sCode) = 5 Then
                            sKey = Left(sCode, 2)
                            Select Case sKey
                                Case "SR"
                                    NowColor = System.Drawing.Color.Orange
                                Case "ZC"
                                    NowColor = System.Drawing.Color.GreenYellow
                            End Select
                        End If
                    End If
                    sDate = FormatDateString(sDate, "yyyy-MM-dd")
                    ' A date equal to today gives 0 days, so the current-input colour replaces
                    ' even an SR or ZC colour.
                    LCount = DateDiff(DateInterval.Day, CDate(sDate), Today)
                    If LCount = 0 Then
                        NowColor = System.Drawing.ColorTranslator.FromWin32(CInt(MyField(9)))
                    End If
                End If
                ' A key match takes precedence over every other colour chosen above.
                If NumberCount > -1 Then
                    dgv_Info.Rows(J).Cells(0).Style.BackColor = SelColor
                Else
                    dgv_Info.Rows(J).Cells(0).Style.BackColor = NowColor
                End If
            Next
            dgv_Info = Nothing
        Catch ex As Exception
            MsgBox("系统无法完成该操作，原因是：" & ControlChars.CrLf & ex.Message, MsgBoxStyle.Exclamation, "持家系统提示")
        End Try
    End Sub
End Module
End Namespace
