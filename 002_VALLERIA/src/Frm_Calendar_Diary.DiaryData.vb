' Loads dated entries of type C or K from SPTV_Month between sYearD and eYearD into the DgvDiary
' grid, showing each date as year, month, day and weekday, and hands that grid to a progress-bar
' form for output. LoadDiaryData works through the shared ResultSet and DB connection and closes
' and disconnects both in its Finally block. DiaryDataOut calls it first, so the grid is refreshed
' before its rows are counted. ClearCell empties one DgvCalendar cell and passes it on to
' UpdateCellData, while SetMonthButtons disables month stepping at the edges of the year range.
Option Strict Off
Option Explicit On

Partial Public Class Frm_Calendar_Diary
    Inherits System.Windows.Forms.Form

    Private Sub LoadDiaryData()
        Dim Temp1 As Object, Temp2 As Object, strSQL As Object
        Dim Temp8() As String
        Dim Temp4 As Object, Temp3 As Object, RecordCount As Object, Temp5 As Object
        Dim RowNum As Integer
        Dim TempString As String
        Dim OutGrid As DataGridView
        Dim clGrid As clsDataGridViewSetting
        Dim Temp1No As Boolean
        Dim sJoin As String

        ' Weekday names from Monday to Sunday; the value from CalendarTool.gWeek indexes this
        ' array, so it must be 0 to 6, or the Catch below reports the error.
        Temp8 = New String() {"星期一", "星期二", "星期三", "星期四", "星期五", "星期六", "星期日"}

        Try
            sJoin = ""
            ' The bounds are compared as text, so sYearD and eYearD must use the same digit layout
            ' as M_Date_value for the range to hold.
            strSQL = "select  M_Date_value,M_Text from SPTV_Month where  ((((M_date_type)='C' Or (M_date_type)='K')))   and M_Date_value>='"
            strSQL &= sJoin & "" & sYearD
            strSQL &= sJoin & "' and M_Date_value<='" & eYearD & "'"

            ResultSet = DB.QueryExt(strSQL)
            ResultSet.Sort = "M_Date_value"
            RecordCount = ResultSet.RecordCount

            OutGrid = DgvDiary
            ' One grid row is made per record, and the loop advances ResultSet once per row,
            ' keeping both in step.
            OutGrid.RowCount = RecordCount
            OutGrid.ColumnCount = 2
            OutGrid.Columns(0).HeaderCell.Value = "時間"
            OutGrid.Columns(1).HeaderCell.Value = "內容"

            For RowNum = 0 To OutGrid.RowCount - 1
                Temp4 = ResultSet.Fields(0).Value
                Temp4 = Strings.Right(Temp4, Len(Temp4) - InStr(Temp4, "") - 1)
                ' The last four characters become a two-digit month and day and the rest the year;
                ' for example 20240315 gives 2024, 03 and 15.
                Temp3 = Strings.Left(Temp4, Len(Temp4) - 4)
                Temp2 = Mid(Temp4, Len(Temp4) - 3, 2)
                Temp1 = Strings.Right(Temp4, 2)
                TempString = ""

                Temp5 = CalendarTool.gWeek(Temp3, Temp2, Temp1)
                ' Years above zero are shown as they are; otherwise the value is shown as negated
                ' plus one, so 0 shows as 1 and -5 as 6.
                Temp1No = Temp3 * 1 > 0
                If Temp1No Then
                    TempString = "" & Temp3
                Else
                    TempString = "" & (Temp3 * -1 + 1)
                End If

                OutGrid.Rows(RowNum).Cells(0).Value = TempString & "" & Temp2 & "" & Temp1 & "" & Temp8(Temp5)

                Temp4 = ResultSet.Fields(1).Value
                ' A null text field is replaced with an empty string before it is put in the cell.
                Temp1No = IsNullValue(Temp4)
                If Temp1No Then
                    Temp4 = ""
                End If
                OutGrid.Rows(RowNum).Cells(1).Value = Temp4

                ResultSet.MoveNext()
            Next

            OutGrid.Columns(0).Frozen = True
            OutGrid.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
            OutGrid = Nothing

            clGrid = GridSetting
            clGrid.DataGridViewFormatSetting(DgvDiary, "", False, -1, "")
            clGrid = Nothing

        Catch ex As Exception
            MsgBox("計算資料時遇到了一個錯誤。" & ex.Message, vbExclamation, "提示")
        Finally
            ' This runs after success or failure, so the shared result set and connection are
            ' released on every path.
            If ResultSet IsNot Nothing Then
                ResultSet.Close()
                ResultSet = Nothing
            End If
            DB.DbDisconnect()
        End Try

    End Sub

    Private Sub ClearCell(ByVal sRow As Object, ByVal sCol As Object)

        Dim FgRownum As DataGridView
        Dim Flag As Boolean

        Try
            ' A negative row or column index, such as one from a header click, leaves the grid
            ' untouched.
            Flag = sRow < 0 Or sCol < 0

            If Flag Then
                Exit Sub
            End If

            FgRownum = DgvCalendar
            FgRownum.Rows(sRow).Cells(sCol).Value = ""

            ' UpdateCellData runs only when the cleared value does not test as null through
            ' IsNullValue.
            Flag = IsNullValue(FgRownum.Rows(sRow).Cells(sCol).Value)
            If Flag Then
                Exit Sub
            End If

            FgRownum = Nothing
            UpdateCellData(sRow, sCol)

        Catch ex As Exception
            MsgBox("設定資料行時遇到了一個問題。" & ex.Message, vbExclamation, "提示")
        End Try

    End Sub

    Private Sub SetMonthButtons()
        Dim sYear As Object
        Dim sMonth As Object
        Dim Enable As Boolean

        Try
            sYear = NudYear.Value
            sMonth = NudMonth.Value

            Enable = IsNullValue(sYear) Or IsNullValue(sMonth)
            If Enable Then
                Exit Sub
            End If

            ' Next is disabled only at December of year 10000 or later, and Previous only at
            ' January of year -3999 or earlier, so stepping cannot leave that range.
            Enable = sYear * 1 >= 10000 And sMonth * 1 = 12
            If Enable Then
                BtnNextMonth.Enabled = False
            Else
                BtnNextMonth.Enabled = True
            End If

            Enable = sYear * 1 <= -3999 And sMonth * 1 = 1
            If Enable Then
                BtnPreviousMonth.Enabled = False
            Else
                BtnPreviousMonth.Enabled = True
            End If

        Catch ex As Exception
            MsgBox("設定指定縱向排放的行時遇到了一個問題。" & ex.Message, vbExclamation, "提示")
        End Try

    End Sub

    Public Sub DiaryDataOut()
        Dim TextTempF As Frm_ProcessBar
        Dim MsgResPub As Boolean

        LoadDiaryData()

        ' The grid is reloaded first, so an empty result here means the query matched no dates.
        MsgResPub = DgvDiary.RowCount <= 0

        If MsgResPub Then
            MsgBox("請點擊《開始統計》后在查詢" & Chr(13) & _
                   "報表数据提交輸出！！", vbExclamation, _
                   "提示")
            Exit Sub
        End If

        MsgResPub = MsgBox("", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "") = MsgBoxResult.No
        If MsgResPub Then
            Exit Sub
        End If

        TextTempF = My.Forms.Frm_ProcessBar
        ' The output target and the filled diary grid are handed to the progress form before it is
        ' shown, which gives it the data it writes out.
        TextTempF.OutObj = OutputObject
        TextTempF.vsgrid = DgvDiary
        ShowChildForm(My.Forms.Frm_ProcessBar)
        TextTempF = Nothing

    End Sub

    Private Sub CloseToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Records the use of this module in the log before FlashControl runs.
        Call ModuleLog.Insert(ModuleLog.Get_module_name(Me.Name), "農夫日期")
        Call FlashControl()

    End Sub

End Class
