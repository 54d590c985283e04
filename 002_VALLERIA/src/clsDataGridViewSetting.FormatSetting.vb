' Formats a grid passed in late-bound, using colour options read from the M_Sys_Option entry with
' Id 1. Every row is numbered and coloured. Columns are then relabelled and resized from the
' M_Field_Info rows that match the module name, and header fonts, heights and alignment are set
' last. While rows are coloured, the main form's count control tracks progress, but only for grids
' with more than two rows. The field-info query points the shared Cur_Db_Path at the configuration
' database, restores it afterwards, and closes the shared EmptyTable recordset before returning.
Partial Public Class clsDataGridViewSetting
    Inherits clsDatabaseLink

    ''' <summary>
    ''' tmpRowHeadersWidth of -1 selects the default width of 85. tmpFontName applies only to column
    ''' headers and the top-left cell.
    ''' </summary>
    Public Sub DataGridViewFormatSetting(ByVal Data_Table_Obj As Object, ByVal Data_Module_Name As String, _
                                    Optional ByVal IsSubjectForm As Boolean = False, _
                                    Optional ByVal tmpRowHeadersWidth As Integer = -1, _
                                    Optional ByVal tmpFontName As String = "宋体")


        Dim Judge_Str() As Object = Nothing, Judge_Obj As Object = Nothing
        Dim Col_Width As Integer = Nothing, DateDiff_Int As Integer = Nothing, Col_Name As String = Nothing, I As Integer = Nothing
        Dim Date_Str As String = Nothing, Temp_Int As Integer = Nothing, Row_UBound As Integer = Nothing, Sql_Str As String = Nothing
        Dim Bg_Color As System.Drawing.Color = Nothing, Cell_Com As Object = Nothing
        Dim Get_Judge_Str As String = Nothing, Cell_Obj As Object = Nothing

        ' The indices used below assume values come back in this field order, so after splitting,
        ' 8 is Sel_Color, 9 is Curr_Input_Color and 10 is Table_Back_Color.
        Get_Judge_Str = IniFile.GetInfo("M_Sys_Option", "Id", "Id|Auto_Run|PlayBackgroundSoundOnStartup|Default_Win|Payout_Display_Period|Income_Display_Period|Bank_Display_Period|Data_Default_Display|Sel_Color|Curr_Input_Color|Table_Back_Color|Default_Save_Path|Backup_Period|LastUserMemerized|Save_Set_Date|Creator|Create_Date|Modifier|Modify_Date", CStr(1))

        Judge_Str = Split(Get_Judge_Str, "|")

        With Data_Table_Obj
            ' Colours are stored as Win32 colour values, hence FromWin32.
            .DefaultCellStyle.BackColor = System.Drawing.ColorTranslator.FromWin32(Judge_Str(8))
            .TopLeftHeaderCell.Value = ""
            .RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.EnableResizing
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing

            If tmpRowHeadersWidth = -1 Then
                .RowHeadersWidth = 85
            Else
                .RowHeadersWidth = tmpRowHeadersWidth
            End If

            Row_UBound = .RowCount - 1
            ' Row_UBound above 1 means at least three rows; a two-row grid gives 1 and hides the
            ' count control.
            If Row_UBound > 1 Then
                Frm_Main.ctlCount().Minimum = 1
                Frm_Main.ctlCount().Maximum = .RowCount
                Frm_Main.ctlCount().Visible = True
                Frm_Main.ctlCount().Value = 1
            Else
                Frm_Main.ctlCount().Visible = False
            End If

            '从1开始排列序号
            For I = 0 To .RowCount - 1
                .Rows(I).HeaderCell.Value = CStr(I + 1)
                ' Each row starts from Table_Back_Color; later checks may override it.
                Bg_Color = System.Drawing.ColorTranslator.FromWin32(Judge_Str(10))
                Date_Str = .Rows(I).Cells(1).Value

                If IsDate(Date_Str) Then
                    ' On subject forms, a five-character first cell starting with SR turns the row
                    ' orange and one starting with ZC turns it green-yellow, so "SR001" becomes
                    ' orange; other codes keep the table colour.
                    If IsSubjectForm Then
                        Cell_Obj = .Rows(I).Cells(0).Value
                        If Len(Cell_Obj) = 5 Then
                            Cell_Com = Left(Cell_Obj, 2)
                            Select Case Cell_Com
                                Case "SR"
                                    Bg_Color = System.Drawing.Color.Orange
                                Case "ZC"
                                    Bg_Color = System.Drawing.Color.GreenYellow
                            End Select
                        End If
                    End If
                    Date_Str = FormatDate_Str(Date_Str, "")
                    ' A day difference of 0 means the date is today, and Curr_Input_Color then
                    ' replaces any subject colour because it is applied last.
                    DateDiff_Int = DateDiff(DateInterval.Day, CDate(Date_Str), Today)
                    If DateDiff_Int = 0 Then
                        Bg_Color = System.Drawing.ColorTranslator.FromWin32(Judge_Str(9))
                    End If
                End If

                Judge_Obj = Bg_Color
                .Rows(I).DefaultCellStyle.BackColor = Judge_Obj

                If Row_UBound > 1 Then
                    Frm_Main.ctlCount().Value = I + 1
                End If
            Next I

            If Row_UBound > 1 Then
                Frm_Main.ctlCount().Visible = False
                Frm_Main.ctlCount().Value = 1
            End If

            ' The disconnect comes before Cur_Db_Path changes, so the query opens on the
            ' configuration database; the path is restored right after so later queries use the
            ' data database.
            DbDisconnect()

            Sql_Str = "select * from M_Field_Info"
            Cur_Db_Path = Cfg_Db_Path
            EmptyTable = DbAccess.QueryExt(Sql_Str)
            Cur_Db_Path = Data_Db_Path

            For Temp_Int = 0 To .ColumnCount - 1
                Col_Name = .Columns(Temp_Int).HeaderCell.Value
                ' The current header text is matched against Field_Name for this module. A match
                ' replaces the header with Sino_Name and sets the width, unless Col_Width is 0,
                ' which keeps the existing width.
                EmptyTable.Filter = "Field_Name='" & Col_Name & "' and Module_Name='" & Data_Module_Name & "'"
                If Not EmptyTable.EOF Then
                    .Columns(Temp_Int).HeaderCell.Value = EmptyTable.Fields("Sino_Name").Value
                    Col_Width = EmptyTable.Fields("Col_Width").Value
                    If Col_Width <> 0 Then
                        .Columns(Temp_Int).Width = Col_Width
                    End If
                End If
            Next Temp_Int

            EmptyTable.Close()
            EmptyTable = Nothing
            DbDisconnect()

            .BackgroundColor = System.Drawing.ColorTranslator.FromWin32(Judge_Str(10))
            .ColumnHeadersHeight = 25
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            ' Row headers are renumbered and every row is fixed at height 25. Row header fonts
            ' always use 新宋体, whatever tmpFontName says.
            For I = 0 To .RowCount - 1
                .Rows(I).HeaderCell.Value = (I + 1).ToString
                .Rows(I).Height = 25
                .Rows(I).HeaderCell.Style.Font = New Font("新宋体", 9, FontStyle.Regular)
            Next I

            .RowHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            For I = 0 To .ColumnCount - 1
                .Columns(I).HeaderCell.Style.Font = New Font(tmpFontName, 9, FontStyle.Bold)
            Next I

            .TopLeftHeaderCell.Style.Font = New Font(tmpFontName, 9, FontStyle.Bold)
        End With
    End Sub
End Class
