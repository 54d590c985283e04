' Drives the calendar diary window from its buttons, year and month selectors, grid cells and form
' lifecycle events. The month buttons read the year and month from the selectors, step the month
' across year boundaries and write both values back with FlagControl cleared. They then refresh
' the window through Show_Data and Update_Diary_View, the same pair the selector change handlers
' call. Adding an entry first requires an empty diary date and then a permission check. On close,
' the form records its module name and hands itself to the control arrangement routine.
Partial Public Class Frm_Calendar_Diary
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cleared while the code assigns the selector values itself and set back to True once both are
    ''' written.
    ''' </summary>
    Private FlagControl As Boolean

    Private Sub CmdPrevMonth_Click(sender As System.Object, e As System.EventArgs) Handles cmdPrevMonth.Click
        Dim Cal_Month, Cal_Year As Object

        Cal_Year = Cal_Year_Cbo.Value
        Cal_Month = Cal_Month_Cbo.Value

        ' Update_Diary_View runs once before the month changes and again after Show_Data has
        ' loaded the new month.
        Update_Diary_View()

        ' January rolls back to December of the previous year, so 2024/1 becomes 2023/12. At year
        ' -3999, January stays unchanged.
        If Cal_Month = 1 Then
            ' Multiplying by 1 makes the Object value compare as a number.
            If Cal_Year * 1 > -3999 Then
                Cal_Year = Cal_Year - 1
                Cal_Month = 12
            End If
        Else
            Cal_Month = Cal_Month - 1
        End If

        FlagControl = False

        ' The year is written before the month, so between these two lines the selectors hold the
        ' new year with the old month.
        Cal_Year_Cbo.Value = Cal_Year
        Cal_Month_Cbo.Value = Cal_Month

        FlagControl = True

        Show_Data()

        Update_Diary_View()
    End Sub

    Private Sub CmdNextMonth_Click(sender As System.Object, e As System.EventArgs) Handles cmdNextMonth.Click
        Dim Cal_Month, Cal_Year As Object

        Cal_Year = Cal_Year_Cbo.Value
        Cal_Month = Cal_Month_Cbo.Value

        Update_Diary_View()

        ' December rolls forward to January of the next year, so 2024/12 becomes 2025/1. From year
        ' 10000 on, December stays unchanged.
        If Cal_Month = 12 Then
            If Cal_Year * 1 < 10000 Then
                Cal_Year = Cal_Year + 1
                Cal_Month = 1
            End If
        Else
            Cal_Month = Cal_Month + 1
        End If

        FlagControl = False

        Cal_Year_Cbo.Value = Cal_Year
        Cal_Month_Cbo.Value = Cal_Month

        FlagControl = True

        Show_Data()

        Update_Diary_View()
    End Sub

    Private Sub cmd_close_Click(sender As System.Object, e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    Private Sub Frm_Calendar_Diary_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        ' Stores an empty string under the module name derived from this form's name.
        FormVariableDs.DbDatasetsd.Stj_Form_name.Insert(FormVariableDs.DbDatasetsd.Stj_Form_name.Get_module_name(Me.Name), "")
        FormControlDs.FormControlOperation.Arrage_Control_Form_Ref(Me)

    End Sub

    Private Sub Frm_Calendar_Diary_Load(sender As System.Object, e As System.EventArgs)

        FlagControl = False

        Cal_Year_Cbo.Value = Year(Today)

        Cal_Month_Cbo.Value = Month(Today)

        FlagControl = True

        Show_Data()

        Update_Diary_View()

    End Sub

    Private Sub dgvList_CellEnter(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataView.CellEnter
        Show_Diary_Status()
    End Sub

    Private Sub dgvList_CellLeave(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataView.CellLeave
        ' Show_Diary_Status runs when a cell is entered, and the tooltip is cleared when the cell
        ' is left.
        dgvList.Rows(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = ""
    End Sub

    Private Sub dgvList_CellValueChanged(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataView.CellValueChanged
        dgvList_Cell_Value_Changed(e.RowIndex, e.ColumnIndex)
    End Sub

    Private Sub Frm_Calendar_Diary_Leave(sender As Object, e As System.EventArgs) Handles Me.Leave
        Show_Diary_Status()
    End Sub

    Private Sub Cmd_ADD_Data_Click(sender As System.Object, e As System.EventArgs) Handles CmdDiaryOutput.Click

        ' A date that already has data is refused, and the existing diary is shown in its place.
        If Not DiaryDataDs.UserData_WORLD.Diary_Date_Is_Empty() Then
            MsgBox("此日期已有資料,請使用修改或查詢...", MsgBoxStyle.Exclamation, "輸入錯誤訊息..")
            DiaryDataDs.UserData_WORLD.Show_Existing_Diary()
            Exit Sub
        End If

        ' The permission is checked against the add button's name together with this form's name.
        If Not FormVariableDs.DbDatasetsd.User_Pass_NBW.User_Cmd_Operation_Allowed(Cmd_ADD_Data.Name, Me.Name) Then
            MsgBox("請先在使用者管理中設定新增權限...", MsgBoxStyle.Exclamation, "錯誤訊息..")
            Exit Sub
        End If

        FormControlDs.FormControlOperation.Show_Form_Dialog(My.Forms.Frm_DiaryDataOut)

    End Sub

    Private Sub dtpDiaDate_ValueChanged(sender As Object, e As EventArgs)
        Update_Diary_View()
        Show_Data()
    End Sub

    Private Sub Cal_Month_Cbo_ValueChanged(sender As Object, e As EventArgs) Handles nudSelectMonth.ValueChanged
        Update_Diary_View()
        Show_Data()
    End Sub

    Private Sub Cal_Year_Cbo_ValueChanged(sender As Object, e As EventArgs) Handles nudSelectYear.ValueChanged
        Update_Diary_View()
        Show_Data()
    End Sub

    Private Sub Frm_Calendar_Diary_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' An unregistered product closes the form before the year selector gets focus.
        If Not FormVariableDs.DbDatasetsd.Product_Register.Product_Is_Registration() Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            Me.Close()
        Else
            Cal_Year_Cbo.Focus()
        End If
    End Sub

    Private Sub Cmd_Back_Today_Click(sender As System.Object, e As System.EventArgs) Handles cmdCurrMonth.Click
        Run_Diary_Command("")
    End Sub

    Private Sub Cmd_Diary_Help_Click(sender As System.Object, e As System.EventArgs)
        Run_Diary_Command("")
    End Sub
End Class
