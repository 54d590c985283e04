' Runs a timed backup of the application database file into a configured folder, checks that
' folder for the user, and shuts down at exit. AutoBackupDb and CheckBackupPath read the same
' field of the system settings record and resolve it against the application path in the same way.
' AutoBackupDb first prunes older matching backups, then disconnects the database and copies the
' file. ExitSystem runs ClearUp before disconnecting.
Imports VALLERIA
Imports SharedState

Namespace Global.AppModules
Partial Friend Module CITSModule

    Public Sub AutoBackupDb()
        Dim RecAry() As Object
        Dim Rec As String = ""
        Dim Cur_Date_Str, DbExt, DbName, BakFile, BakName, StrPath, SrcFile, DbFile, DbDir
        Dim DefVal As String = ""
        Dim Cur_Date As Date
        Dim Str_Msg As String = ""
        Dim Str_Title As String = My.Forms.Frm_Main.Text
        Dim StrTemp As String
        Dim FileAry As Object
        Dim Str As String
        Dim i As Integer
        Dim strarr() As String
        Dim CurVal(,) As Object
        Dim CurRow As Integer
        Dim ValBuf() As String
        Dim FileNo As Integer
        Try
            ' A local flag that is present and reads as False turns auto backup off. A missing or
            ' empty flag leaves it on.
            Dim ck_Info As String = Declares.LocalIni.GetInfo("", "", "", DefVal)
            If Not IsEmptyValue(ck_Info) Then
                RecAry = Split(ck_Info, "")
                Rec = RecAry(1)
            End If
            If Not IsEmptyValue(Rec) Then
                If Not CBool(Rec) Then
                    Exit Sub
                End If
            End If
            ck_Info = Declares.SysIni.GetInfo("", "", "", 1)
            If IsEmptyValue(ck_Info) Then
                Exit Sub
            End If
            RecAry = Split(ck_Info, "")
            ' Field 11 of the settings record holds the backup folder. An empty field means no
            ' backup is made.
            StrPath = RecAry(11)
            If IsEmptyValue(StrPath) Then
                Exit Sub
            End If
            ' The title bar shows status text while the backup runs and is reset at the end. The
            ' catch branch does not reset it.
            My.Forms.Frm_Main.Text = Str_Title & Str_Msg
            Cur_Date = Now
            ' Date parts are written without zero padding, so minute 7 appears as "7" and not
            ' "07". Only one backup name can exist per minute.
            Cur_Date_Str = Year(Cur_Date) & "年"
            Cur_Date_Str &= Month(Cur_Date) & "月"
            Cur_Date_Str &= DateAndTime.Day(Cur_Date) & "日"
            Cur_Date_Str &= Hour(Cur_Date) & "时"
            Cur_Date_Str &= Minute(Cur_Date)
            DbName = ""
            DbExt = ""
            DbFile = DbName & DbExt
            DbDir = Declares.AppPath & ""
            SrcFile = DbDir & DbFile
            BakName = DbName & "" & "" & Cur_Date_Str & DbExt
            If Mid(StrPath, 1, 1) = "" Then
                StrPath = Declares.AppPath & StrPath
            End If
            If IO.Directory.Exists(StrPath) Then
                StrTemp = Right(StrPath, 1)
                If Not StrTemp = "\" Then
                    StrPath = StrPath & "\"
                End If
                BakFile = StrPath & BakName
                FileAry = Declares.FileOper.getStrFileList(StrPath)
                If IsArray(FileAry) Then
                    ' Pruning starts only when the folder listing's upper bound exceeds 10. The
                    ' loop starts at index 1, so entry 0 is never considered.
                    If UBound(FileAry) > 10 Then
                        Str = ""
                        For i = 1 To UBound(FileAry)
                            If InStr(FileAry(i)(2), "") > 0 Then
                                ' Each matching entry becomes one line of three tab-separated
                                ' fields, taken from list columns 2, 5 and 8. Lines end with
                                ' Chr(13), and the last one is trimmed below.
                                Str &= FileAry(i)(2) & Chr(9)
                                Str &= FileAry(i)(5) & Chr(9)
                                Str &= FileAry(i)(8) & Chr(13)
                            End If
                        Next
                        If Not IsEmptyValue(Str) Then
                            Str = Mid(Str, 1, Len(Str) - 1)
                            strarr = Split(Str, Chr(13))
                            If UBound(strarr) > 10 Then
                                ReDim CurVal(UBound(strarr), 2)
                                For CurRow = 0 To UBound(strarr)
                                    ValBuf = Split(strarr(CurRow), Chr(9))
                                    CurVal(CurRow, 0) = ValBuf(0)
                                    ' A date that does not parse leaves column 1 as Nothing for
                                    ' that row before the sort.
                                    If IsDate(ValBuf(1)) Then
                                        CurVal(CurRow, 1) = CDate(ValBuf(1))
                                    End If
                                    CurVal(CurRow, 2) = ValBuf(2)
                                Next
                                SortArrayByCol(CurVal, 1)
                                '删除多余的备份文件
                                For FileNo = 0 To UBound(CurVal, 1) - 9
                                    If IO.File.Exists(CurVal(FileNo, 2)) Then
                                        IO.File.Delete(CurVal(FileNo, 2))
                                    End If
                                Next
                            End If
                        End If
                    End If
                End If
                ' An existing backup with the same minute stamp is never overwritten, so a second
                ' run within that minute copies nothing.
                If IO.File.Exists(SrcFile) AndAlso Not IO.File.Exists(BakFile) Then
                    If Not IO.Directory.Exists(StrPath) Then
                        IO.Directory.CreateDirectory(StrPath)
                    End If
                    '断开数据库连接后备份
                    Declares.dataMain.DbApiDisconnect()
                    ' The connection stays closed after the copy. It is not reopened here.
                    IO.File.Copy(SrcFile, BakFile, True)
                End If
            End If
            Str_Msg = ""
            My.Forms.Frm_Main.Text = Str_Title & Str_Msg
        Catch ex As Exception
            ' Errors are only shown to the user and are not rethrown, so callers see the call as
            ' finished.
            MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "")
        End Try
    End Sub

    ''' <summary>
    ''' Checks the backup folder with the same field and relative-path rule as AutoBackupDb. It
    ''' warns the user but never creates the folder.
    ''' </summary>
    Public Sub CheckBackupPath()
        Dim RecAry() As Object
        Dim StrPath As String
        Dim ck_Info As String
        Try
            ck_Info = Declares.SysIni.GetInfo("", "", "", 1)
            If IsEmptyValue(ck_Info) Then
                Exit Sub
            End If
            RecAry = Split(ck_Info, "")
            StrPath = RecAry(11)
            If IsEmptyValue(StrPath) Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                Exit Sub
            End If
            If Mid(StrPath, 1, 1) = "" Then
                StrPath = Declares.AppPath & StrPath
            End If
            If Not IO.Directory.Exists(StrPath) Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
            End If
        Catch ex As Exception
            MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "")
        End Try
    End Sub

    Public Sub ExitSystem()
        ' ClearUp runs while the database connection is still open, and the disconnect comes after
        ' it.
        ClearUp()
        '断开数据库连接
        Declares.dataMain.DbApiDisconnect()
    End Sub
End Module
End Namespace
