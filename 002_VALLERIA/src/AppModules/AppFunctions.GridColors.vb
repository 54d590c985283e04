' Colors the first cell of every row in a DataGridView from two sources: a query whose
' first-column values are loaded into an array, and a pipe-delimited settings string holding Win32
' color values. A row whose first cell matches a query value gets one color. Otherwise its color
' depends on whether its second cell holds today's date. The query result passes through the
' shared GlobalDefinitions.Rs, which is closed and reset before the grid is touched.
Imports VALLERIA
Imports SharedState

Namespace Global.AppModules
Partial Module AppFunctions
    Public Sub ColorGridRows(grid As Object, sql As Object, Optional colorByPrefix As Boolean = False)
        Dim arrDate As String()
        Dim aryDate As Object()
        Dim bEof As Boolean
        Dim t As Integer
        Dim sColor As Color, Color1 As Color
        Dim sDate As String
        Dim i As Integer, RowIndex As Integer
        Dim tmpDate As String
        Dim idx As Integer
        Dim sText As String
        Dim tmpDateDiff As Long
        Dim sCell As String
        Dim n As Integer
        Dim v As String
        Try
            v = DirectCast(sql, String)
            GlobalDefinitions.Rs = GlobalDefinitions.DatabaseLink.QueryExt(v)
            bEof = GlobalDefinitions.Rs.EOF
            t = GlobalDefinitions.Rs.RecordCount
            n = GlobalDefinitions.Rs.Fields.Count
            ' Sizes the array from RecordCount. For example, 3 records give slots 0 to 2, and 0
            ' records give an empty array, so the loop below is skipped.
            ReDim aryDate(t - 1)
            For i = 1 To aryDate.Length
                With GlobalDefinitions.Rs
                    aryDate(i - 1) = .Fields(0).Value
                    .MoveNext()
                End With
            Next
            ' Only the first field of each record is kept, so the recordset and connection can be
            ' released before the grid is painted.
            GlobalDefinitions.Rs.Close()
            GlobalDefinitions.Rs = Nothing
            GlobalDefinitions.DatabaseLink.DbDisconnect()

            sDate = GlobalDefinitions.SystemSetting.GetInfo(GlobalDefinitions.TableOption, GlobalDefinitions.KeyOption, GlobalDefinitions.FieldsOption, CStr(GlobalDefinitions.OptionRowId))
            ' The split needs at least eleven fields because index 10 is read. With fewer, an
            ' exception is raised and handled by the Catch below.
            arrDate = Split(sDate, "|")
            sColor = ColorTranslator.FromWin32(CInt(arrDate(10)))
            Color1 = ColorTranslator.FromWin32(CInt(arrDate(8)))

            With DirectCast(grid, DataGridView)
                For RowIndex = 0 To .RowCount - 1
                    sText = CStr(.Rows(RowIndex).Cells(0).Value)
                    idx = -1
                    ' An empty result skips the lookup, leaving idx at -1 so that the date-based
                    ' color is used.
                    If Not bEof Then
                        idx = Array.IndexOf(aryDate, sText)
                    End If
                    ' Reset on each row so a color chosen for an earlier row never carries over.
                    sColor = ColorTranslator.FromWin32(CInt(arrDate(10)))
                    tmpDate = CStr(.Rows(RowIndex).Cells(1).Value)
                    If IsDate(tmpDate) Then
                        If colorByPrefix Then
                            sCell = CStr(.Rows(RowIndex).Cells(0).Value)
                            If Len(sCell) = 5 Then
                                sText = Left(sCell, 2)
                                Select Case sText
                                    Case ""
                                        sColor = Color.Orange
                                    Case ""
                                        sColor = Color.GreenYellow
                                End Select
                            End If
                        End If
                        tmpDate = FormatDateByPattern(tmpDate, "")
                        ' A difference of zero means the second cell holds today's date, which
                        ' selects the color at index 9.
                        tmpDateDiff = DateDiff(DateInterval.Day, CDate(tmpDate), Today)
                        If tmpDateDiff = 0 Then
                            sColor = ColorTranslator.FromWin32(CInt(arrDate(9)))
                        End If
                    End If
                    ' A match in the query results outranks any date or prefix color.
                    If idx > -1 Then
                        .Rows(RowIndex).Cells(0).Style.BackColor = Color1
                    Else
                        .Rows(RowIndex).Cells(0).Style.BackColor = sColor
                    End If
                Next
            End With
        Catch ex As Exception
            ' Any failure ends the loop, and rows already colored keep their new colors.
            MsgBox("更新颜色时发生错误" + ex.Message, MsgBoxStyle.Exclamation, "系统提示")
        End Try
    End Sub
End Module
End Namespace
