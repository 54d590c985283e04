''' <summary>
''' The controls of the diary calendar under the names its designer (Frm_Calendar_Diary.Designer.vb)
''' and its pieces use, the calendar of the selected month (Show_Data), and the routines and objects
''' the pieces call.
''' </summary>
Partial Public Class Frm_Calendar_Diary

#Region "控件名"
    ''' <summary>
    ''' txt_Year and the other read-write aliases in this region only pass through to the designer
    ''' fields. A get returns the designer's control, and a set replaces the field itself, so
    ''' assigning through an alias swaps the control every other name for that field sees. The alias
    ''' names do not always match their targets: btn_Month is cmdPrevMonth, btn_Refresh is the
    ''' next-month button cmdNextMonth, and btn_Preview is CmdClose.
    ''' </summary>
    Private Property txt_Year As NumericUpDown
        Get
            Return nudSelectYear
        End Get
        Set(ByVal value As NumericUpDown)
            nudSelectYear = value
        End Set
    End Property

    Private Property txt_Month As NumericUpDown
        Get
            Return nudSelectMonth
        End Get
        Set(ByVal value As NumericUpDown)
            nudSelectMonth = value
        End Set
    End Property

    Private Property lab_Year As Label
        Get
            Return lbCurrMonth
        End Get
        Set(ByVal value As Label)
            lbCurrMonth = value
        End Set
    End Property

    Private Property lab_Tip As Label
        Get
            Return lbTime
        End Get
        Set(ByVal value As Label)
            lbTime = value
        End Set
    End Property

    Private Property btn_Month As Button
        Get
            Return cmdPrevMonth
        End Get
        Set(ByVal value As Button)
            cmdPrevMonth = value
        End Set
    End Property

    Private Property btn_Refresh As Button
        Get
            Return cmdNextMonth
        End Get
        Set(ByVal value As Button)
            cmdNextMonth = value
        End Set
    End Property

    Private Property btn_Search As Button
        Get
            Return CmdQuery
        End Get
        Set(ByVal value As Button)
            CmdQuery = value
        End Set
    End Property

    Private Property btn_Print As Button
        Get
            Return cmdCurrMonth
        End Get
        Set(ByVal value As Button)
            cmdCurrMonth = value
        End Set
    End Property

    Private Property btn_Preview As Button
        Get
            Return CmdClose
        End Get
        Set(ByVal value As Button)
            CmdClose = value
        End Set
    End Property

    Private Property btn_Export As Button
        Get
            Return CmdDiaryOutput
        End Get
        Set(ByVal value As Button)
            CmdDiaryOutput = value
        End Set
    End Property

    Private Property dgv_Calendar As DataGridView
        Get
            Return DataView
        End Get
        Set(ByVal value As DataGridView)
            DataView = value
        End Set
    End Property

    Private Property dgv_List As DataGridView
        Get
            Return DataView_Diary
        End Get
        Set(ByVal value As DataGridView)
            DataView_Diary = value
        End Set
    End Property

    Private Property cm_DgvMenu As ContextMenuStrip
        Get
            Return DataContextMenu
        End Get
        Set(ByVal value As ContextMenuStrip)
            DataContextMenu = value
        End Set
    End Property

    Private Property MenuItem2 As ToolStripMenuItem
        Get
            Return cmDiaryInput
        End Get
        Set(ByVal value As ToolStripMenuItem)
            cmDiaryInput = value
        End Set
    End Property

    Private Property MenuItem1 As ToolStripMenuItem
        Get
            Return cmOpenCurrDayPayout
        End Get
        Set(ByVal value As ToolStripMenuItem)
            cmOpenCurrDayPayout = value
        End Set
    End Property

    Private Property MenuItem4 As ToolStripMenuItem
        Get
            Return cmOpenCurrDayIncome
        End Get
        Set(ByVal value As ToolStripMenuItem)
            cmOpenCurrDayIncome = value
        End Set
    End Property

    Private Property FolderBrowserDialog1 As FolderBrowserDialog
        Get
            Return Out_Dg
        End Get
        Set(ByVal value As FolderBrowserDialog)
            Out_Dg = value
        End Set
    End Property

    Private Property Col_Colum As DataGridViewTextBoxColumn
        Get
            Return ItemIdDataGridViewTextBoxColumn
        End Get
        Set(ByVal value As DataGridViewTextBoxColumn)
            ItemIdDataGridViewTextBoxColumn = value
        End Set
    End Property

    Private Property Col_Content As DataGridViewTextBoxColumn
        Get
            Return ItemNameDataGridViewTextBoxColumn
        End Get
        Set(ByVal value As DataGridViewTextBoxColumn)
            ItemNameDataGridViewTextBoxColumn = value
        End Set
    End Property

    Private Property Col_State As DataGridViewTextBoxColumn
        Get
            Return ParentItemIdDataGridViewTextBoxColumn
        End Get
        Set(ByVal value As DataGridViewTextBoxColumn)
            ParentItemIdDataGridViewTextBoxColumn = value
        End Set
    End Property

    Private Property Col_Date As DataGridViewTextBoxColumn
        Get
            Return ItemRemarkDataGridViewTextBoxColumn
        End Get
        Set(ByVal value As DataGridViewTextBoxColumn)
            ItemRemarkDataGridViewTextBoxColumn = value
        End Set
    End Property

    Private Property Col_Time As DataGridViewTextBoxColumn
        Get
            Return ItemTypeIdDataGridViewTextBoxColumn
        End Get
        Set(ByVal value As DataGridViewTextBoxColumn)
            ItemTypeIdDataGridViewTextBoxColumn = value
        End Set
    End Property

    Private Property Column1 As DataGridViewTextBoxColumn
        Get
            Return MaxValueDataGridViewTextBoxColumn
        End Get
        Set(ByVal value As DataGridViewTextBoxColumn)
            MaxValueDataGridViewTextBoxColumn = value
        End Set
    End Property

    Private Property Column2 As DataGridViewTextBoxColumn
        Get
            Return SortHeightDataGridViewTextBoxColumn
        End Get
        Set(ByVal value As DataGridViewTextBoxColumn)
            SortHeightDataGridViewTextBoxColumn = value
        End Set
    End Property

    Private Property Column3 As DataGridViewTextBoxColumn
        Get
            Return WarnedFlagDataGridViewTextBoxColumn
        End Get
        Set(ByVal value As DataGridViewTextBoxColumn)
            WarnedFlagDataGridViewTextBoxColumn = value
        End Set
    End Property

    Private Property Column4 As DataGridViewTextBoxColumn
        Get
            Return EnableFlagDataGridViewTextBoxColumn
        End Get
        Set(ByVal value As DataGridViewTextBoxColumn)
            EnableFlagDataGridViewTextBoxColumn = value
        End Set
    End Property

    Private Property Column5 As DataGridViewTextBoxColumn
        Get
            Return CreatorDataGridViewTextBoxColumn
        End Get
        Set(ByVal value As DataGridViewTextBoxColumn)
            CreatorDataGridViewTextBoxColumn = value
        End Set
    End Property

    Private Property Column6 As DataGridViewTextBoxColumn
        Get
            Return CreateDateDataGridViewTextBoxColumn
        End Get
        Set(ByVal value As DataGridViewTextBoxColumn)
            CreateDateDataGridViewTextBoxColumn = value
        End Set
    End Property

    Private Property Column7 As DataGridViewTextBoxColumn
        Get
            Return ModifierDataGridViewTextBoxColumn
        End Get
        Set(ByVal value As DataGridViewTextBoxColumn)
            ModifierDataGridViewTextBoxColumn = value
        End Set
    End Property

    Private Property Column8 As DataGridViewTextBoxColumn
        Get
            Return ModifyDateDataGridViewTextBoxColumn
        End Get
        Set(ByVal value As DataGridViewTextBoxColumn)
            ModifyDateDataGridViewTextBoxColumn = value
        End Set
    End Property

    ''' <summary>
    ''' DataGridView1, DgvCalendar, dgvList and GetCalendarGrid all return the same calendar grid,
    ''' DataView. So the tooltip clearing in dgvList_CellLeave and the clearing in ClearCell act on
    ''' the calendar cells that Show_Data draws.
    ''' </summary>
    Private ReadOnly Property DataGridView1 As DataGridView
        Get
            Return DataView
        End Get
    End Property

    Private ReadOnly Property DgvCalendar As DataGridView
        Get
            Return DataView
        End Get
    End Property

    Private ReadOnly Property dgvList As DataGridView
        Get
            Return DataView
        End Get
    End Property

    ''' <summary>
    ''' DgvDiary is the separate list grid, DataView_Diary, which LoadDiaryData fills and
    ''' DiaryDataOut hands to the progress form. The Load routine hides it.
    ''' </summary>
    Private ReadOnly Property DgvDiary As DataGridView
        Get
            Return DataView_Diary
        End Get
    End Property

    ''' <summary>
    ''' NudYear and Cal_Year_Cbo are one control, as are NudMonth and Cal_Month_Cbo. Setting Value
    ''' through either name raises that NumericUpDown's ValueChanged when the value changes, and its
    ''' handler calls Show_Data.
    ''' </summary>
    Private ReadOnly Property NudYear As NumericUpDown
        Get
            Return nudSelectYear
        End Get
    End Property

    Private ReadOnly Property Cal_Year_Cbo As NumericUpDown
        Get
            Return nudSelectYear
        End Get
    End Property

    Private ReadOnly Property NudMonth As NumericUpDown
        Get
            Return nudSelectMonth
        End Get
    End Property

    Private ReadOnly Property Cal_Month_Cbo As NumericUpDown
        Get
            Return nudSelectMonth
        End Get
    End Property

    Private ReadOnly Property BtnPreviousMonth As Button
        Get
            Return cmdPrevMonth
        End Get
    End Property

    Private ReadOnly Property BtnNextMonth As Button
        Get
            Return cmdNextMonth
        End Get
    End Property

    ''' <summary>
    ''' Cmd_ADD_Data is CmdDiaryOutput, so the permission check in Cmd_ADD_Data_Click receives the
    ''' name "CmdDiaryOutput".
    ''' </summary>
    Private ReadOnly Property Cmd_ADD_Data As Button
        Get
            Return CmdDiaryOutput
        End Get
    End Property

    ''' <summary>
    ''' OutputObject is the folder dialog that DiaryDataOut passes to the progress form as OutObj.
    ''' </summary>
    Private ReadOnly Property OutputObject As FolderBrowserDialog
        Get
            Return Out_Dg
        End Get
    End Property

#End Region
#Region "数据与对象"
    Private ReadOnly Property objNongLi As clsHuangLi
        Get
            Return HuangLi
        End Get
    End Property

    ''' <summary>
    ''' objNongLi and CalendarTool are both HuangLi, so the weekday lookup in LoadDiaryData and the
    ''' calendar drawn here use one object.
    ''' </summary>
    Private ReadOnly Property CalendarTool As clsHuangLi
        Get
            Return HuangLi
        End Get
    End Property

    Private ReadOnly Property objHoliday As clsHoliday
        Get
            Return Holiday
        End Get
    End Property

    Private ReadOnly Property objDb As clsDatabaseLink
        Get
            Return DatabaseLink
        End Get
    End Property

    Private ReadOnly Property GridSetting As clsDataGridViewSetting
        Get
            Return DataGridViewSetting
        End Get
    End Property

    Private ReadOnly Property ModuleLog As clsSystemLogRecord
        Get
            Return SystemLogRecord
        End Get
    End Property

    ''' <summary>
    ''' NongLiOption reads SharedState.RuntimeState.GanZhiCalcMethod on each access, so a change
    ''' there is seen without reloading the form.
    ''' </summary>
    Private ReadOnly Property NongLiOption As Object
        Get
            Return SharedState.RuntimeState.GanZhiCalcMethod
        End Get
    End Property

    ''' <summary>
    ''' ResultSet wraps Rs. LoadDiaryData stores the query result here, and its Finally block closes
    ''' it and sets it to Nothing through this setter, so Rs is Nothing after each load.
    ''' </summary>
    Private Property ResultSet As Object
        Get
            Return Rs
        End Get
        Set(ByVal value As Object)
            Rs = value
        End Set
    End Property

    ''' <summary>
    ''' SelYear and SelMonth return the spin boxes' current values on every read, boxed as Object.
    ''' </summary>
    Private ReadOnly Property SelYear As Object
        Get
            Return nudSelectYear.Value
        End Get
    End Property

    Private ReadOnly Property SelMonth As Object
        Get
            Return nudSelectMonth.Value
        End Get
    End Property

    Private Function GetCalendarGrid() As DataGridView
        Return DataView
    End Function
#End Region

#Region "日历"
    ' 显示选定年月的日历：每格是当天的日期，有日记的日子在日期下显示日记
    Public Sub Show_Data()
        Dim y, m, firstCol, days, dayNum, info As Object
        Dim r, c As Integer
        Try
            ' The shown year and month are copied into YYY and MMM on every redraw, before any
            ' grid work, so they are set even if drawing later fails.
            y = nudSelectYear.Value
            m = nudSelectMonth.Value
            YYY = y
            MMM = m
            ' Adding 35, a multiple of 7, leaves the remainder unchanged and keeps the sum from
            ' going negative before Mod. If gWeek returns 3, then 38 Mod 7 = 3, and day 1 lands in
            ' column 3.
            firstCol = (35 + gWeek(y, m, 1)) Mod 7
            ' The day count is the gap between the day numbers D0 gives for the first of the next
            ' month and the first of this month. For December the month passed is 13.
            days = HuangLi.D0(y, m + 1, 1) - HuangLi.D0(y, m, 1)
            With DataView
                .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
                .ColumnCount = 7
                ' Six rows of seven always hold a month: the last day sits at cell index firstCol
                ' + days - 1, at most 6 + 31 - 1 = 36, below 42.
                .RowCount = 6
                For c = 0 To 6
                    ' Mid is 1-based, so column c takes character c + 1 of the header string, and
                    ' column 0 gets its first character.
                    .Columns(c).HeaderText = Mid("日一二三四五六", c + 1, 1)
                Next
                For r = 0 To 5
                    ' Integer division splits the client height below the headers equally over the
                    ' six rows; any leftover pixels stay unused.
                    .Rows(r).Height = (.ClientSize.Height - .ColumnHeadersHeight) \ 6
                    For c = 0 To 6
                        ' Cells are numbered row by row and shifted back by firstCol. With
                        ' firstCol 3, row 0 column 3 gives 0 - 3 + 3 + 1 = 1, and row 0 column 0
                        ' gives -2, which stays blank.
                        dayNum = r * 7 - firstCol + c + 1
                        ' Each cell is cleared first, so numbers and text from the previously
                        ' shown month do not remain in cells outside 1 to days.
                        .Rows(r).Cells(c).Value = ""
                        If dayNum >= 1 And dayNum <= days Then
                            ' In October 1582, cells after the 4th are renumbered by +10, so cell
                            ' 5 shows 15. This matches the Gregorian change, where 4 October was
                            ' followed by 15 October. The diary lookup below uses the shifted day.
                            If y = 1582 And m = 10 And dayNum > 4 Then dayNum = dayNum + 10
                            ' The lookup key is the year followed by a two-digit month and day, so
                            ' 2024, 3 and 15 give "20240315".
                            info = DatabaseLink.GetInfo("User_Diary", "Diary_Date", "Diary_Info", y & Format(m, "00") & Format(dayNum, "00"))
                            ' Non-empty diary text is put on a new line and loses its last
                            ' character, so "ABC" is shown as a line break followed by "AB".
                            If Not IsEmptyValue(info) Then info = vbCrLf & Strings.Left(info, Len(info) - 1)
                            ' When there is no diary entry, info adds nothing after the day
                            ' number.
                            .Rows(r).Cells(c).Value = dayNum & info
                        End If
                    Next
                Next
            End With
        Catch ex As Exception
            ' An error stops drawing where it happened, so cells already filled keep their new
            ' values and the rest keep what they held before.
            MsgBox("显示日历时出错：" & ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub

    Private Sub Update_Diary_View()
    End Sub

    Private Sub Show_Diary_Status()
    End Sub

    Private Sub dgvList_Cell_Value_Changed(ByVal RowIndex As Integer, ByVal ColumnIndex As Integer)
    End Sub

    Private Sub UpdateCellData(ByVal sRow As Object, ByVal sCol As Object)
    End Sub

    Private Function DateToStr(ByVal Value As Object, ByVal FormatText As String) As String
        Return FormatDate(Value, FormatText)
    End Function

    Private Function DateTag(ByVal DateText As Object) As String
        Return ""
    End Function

    ' 回到今天所在的月份
    Private Sub Run_Diary_Command(ByVal Command As String)
        ' The Command argument is not used. Both the back-to-today button and the help button
        ' rerun the Load routine, which resets the year range and title, sets the year and month
        ' to today, hides the diary list and redraws. Because setting the spin boxes raises
        ' ValueChanged, Show_Data can run more than once.
        Frm_Calendar_Diary_Load()
    End Sub

    Private Sub FlashControl()
    End Sub
#End Region

#Region "右键菜单：当日的支出、收入"
    ''' <summary>
    ''' Both context-menu items open through JYShow and differ only in the argument they pass.
    ''' </summary>
    Private Sub cmOpenCurrDayPayout_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmOpenCurrDayPayout.Click
        JYShow("JYTZiLiao4")
    End Sub

    Private Sub cmOpenCurrDayIncome_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmOpenCurrDayIncome.Click
        JYShow("")
    End Sub
#End Region

#Region "窗体与登录"
    ''' <summary>
    ''' Session_Valid, Value_IsEmpty, Form_Open and Form_Show each forward to a single shared
    ''' routine and return its result unchanged.
    ''' </summary>
    Private Function Session_Valid() As Boolean
        Return IsUserLoggedIn()
    End Function

    ''' <summary>
    ''' Session_Relogin only shows the login form; it does not wait for or check the result.
    ''' </summary>
    Private Sub Session_Relogin()
        AppModules.AppFunctions.ShowLoginForm()
    End Sub

    Private Function Value_IsEmpty(ByVal Value As Object) As Boolean
        Return IsEmptyValue(Value)
    End Function

    Private Sub Form_Open(ByVal frm As Object)
        ShowForm(frm)
    End Sub

    Private Sub Form_Show(ByVal frm As Object)
        ShowMdiChild(frm)
    End Sub
#End Region

End Class

''' <summary>
''' The objects the diary calendar reaches as DiaryDataDs.X, FormVariableDs.X and FormControlDs.X.
''' </summary>
Class DiaryDataDs
    Class UserData_WORLD
        ''' <summary>
        ''' This returns True on every call, so Cmd_ADD_Data_Click always passes the date check and
        ''' goes on to the permission check.
        ''' </summary>
        Public Shared Function Diary_Date_Is_Empty() As Boolean
            Return True
        End Function

        Public Shared Sub Show_Existing_Diary()
        End Sub
    End Class
End Class

Class FormVariableDs
    Class DbDatasetsd
        ''' <summary>
        ''' Stj_Form_name is SystemLogRecord, the same object as the form's ModuleLog. The
        ''' FormClosed record and the close-button record therefore go to one log object.
        ''' </summary>
        Public Shared ReadOnly Property Stj_Form_name As clsSystemLogRecord
            Get
                Return SystemLogRecord
            End Get
        End Property

        ''' <summary>
        ''' User_Pass_NBW is UserInfo, whose User_Cmd_Operation_Allowed decides whether the entry
        ''' dialog opens.
        ''' </summary>
        Public Shared ReadOnly Property User_Pass_NBW As clsUserInfo
            Get
                Return UserInfo
            End Get
        End Property

        ''' <summary>
        ''' Product_Register is ProductRegInfo. The Shown handler checks it and closes the form when
        ''' registration fails.
        ''' </summary>
        Public Shared ReadOnly Property Product_Register As clsProductRegInfo
            Get
                Return ProductRegInfo
            End Get
        End Property
    End Class
End Class

Class FormControlDs
    Class FormControlOperation
        Public Shared Sub Arrage_Control_Form_Ref(ByVal frm As Object)
        End Sub

        Public Shared Sub Show_Form_Dialog(ByVal frm As Object)
            ' Show_Form_Dialog calls the same ShowForm as Form_Open, so the entry form opens the
            ' same way either way.
            ShowForm(frm)
        End Sub
    End Class
End Class
