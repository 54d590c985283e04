' Turns the selected cell of a month calendar grid into a year-month-day string and passes it to
' another form. JYOpenDiary hands that date to the diary form, and JYShow opens the payout or
' income manager for that one day. Both routines first check the session and the user's permission
' for the target form. They then read the shown year and month from YYY and MMM and do nothing on
' an empty cell. Any exception is reported in a message box.
Imports System.Data.OleDb

Partial Public Class Frm_Calendar_Diary
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Year and month of the grid's displayed month, read by both routines as the base of every
    ''' computed date.
    ''' </summary>
    Private YYY As Object
    Private MMM As Object

    Private Sub JYOpenDiary() Handles cmDiaryInput.Click
        Try
            Dim JYNian, JYYue, JYRow, JYCol, JYBegin, JYRi, JYDate

            If Not Session_Valid() Then
                MsgBox("登录状态已失效，请重新登录。", MsgBoxStyle.Exclamation, "提示")
                Session_Relogin()
                Exit Sub
            End If

            If Not User_Operation_Allowed(Frm_DiaryInfo.Name) Then
                MsgBox("您没有使用此功能的权限。", MsgBoxStyle.Exclamation, "权限不足")
                Exit Sub
            End If

            JYNian = YYY
            JYYue = MMM
            JYRow = DataGridView1.CurrentCell.RowIndex
            JYCol = DataGridView1.CurrentCell.ColumnIndex
            If JYRow < 0 Or JYCol < 0 Then Exit Sub

            With DataGridView1
                If Value_IsEmpty(.Rows(JYRow).Cells(JYCol).Value) Then Exit Sub
            End With

            ' Adding 35, a multiple of 7, leaves the remainder unchanged but keeps it non-negative
            ' when taken from the gWeek result for the 1st of the month.
            JYBegin = (35 + gWeek(JYNian, JYYue, 1)) Mod 7
            ' Day number from grid position, e.g. JYBegin 3 and cell row 1, column 2 give
            ' 1*7-3+2+1 = 7.
            JYRi = Math.Abs(JYRow * 7 - JYBegin + JYCol + 1)
            ' October 1582 skipped the 5th to the 14th in the Gregorian changeover, so grid days
            ' after the 4th are moved up by ten.
            If JYNian = 1582 And JYYue = 10 And JYRi * 1 > 4 Then
                JYRi = JYRi + 10
            End If
            JYDate = JYNian & "-" & JYYue & "-" & JYRi

            With Frm_DiaryInfo
                .MyDiaryDate = JYDate
                ' MyDiaryDate is set before the form opens so the form has the date when it is
                ' shown.
                Form_Open(Frm_DiaryInfo)
            End With

        Catch ex As Exception
            MsgBox("菜单选项操作出现错误：" + ex.Message, MsgBoxStyle.Exclamation, "菜单命令错误")
        End Try
    End Sub

    Private Sub JYShow(ByVal JYCmd As String)
        Try
            Dim JYNian, JYYue, JYRow, JYCol, JYBegin, JYRi
            Dim JYDateStr As String, JYYear As Integer

            If Not Session_Valid() Then
                MsgBox("登录状态已失效，请重新登录。", MsgBoxStyle.Exclamation, "提示")
                Session_Relogin()
                Exit Sub
            End If

            ' "JYTZiLiao4" selects the payout form and any other command the income form, both for
            ' the permission check and in the Select Case below.
            If Not User_Operation_Allowed(If(JYCmd = "JYTZiLiao4", Frm_Payout_Mgr.Name, Frm_Income_Mgr.Name)) Then
                MsgBox("您没有使用此功能的权限。", MsgBoxStyle.Exclamation, "权限不足")
                Exit Sub
            End If

            JYNian = YYY
            JYYue = MMM
            JYRow = DataGridView1.CurrentCell.RowIndex
            JYCol = DataGridView1.CurrentCell.ColumnIndex
            If JYRow < 0 Or JYCol < 0 Then Exit Sub

            With DataGridView1
                If Value_IsEmpty(.Rows(JYRow).Cells(JYCol).Value) Then Exit Sub
            End With

            JYBegin = (35 + gWeek(JYNian, JYYue, 1)) Mod 7
            JYRi = Math.Abs(JYRow * 7 - JYBegin + JYCol + 1)
            If JYNian = 1582 And JYYue = 10 And JYRi * 1 > 4 Then
                JYRi = JYRi + 10
            End If
            JYDateStr = JYNian & "-" & JYYue & "-" & JYRi
            If Not IsDate(JYDateStr) Then Exit Sub

            JYYear = CInt(JYNian)
            ' Years outside 1753 to 9998 are ignored without a message.
            If JYYear < 1753 Or JYYear > 9998 Then Exit Sub

            Select Case JYCmd
                Case "JYTZiLiao4"
                    Form_Show(Frm_Payout_Mgr)
                    ' Start and end are the same day, so the manager shows a one-day period.
                    Frm_Payout_Mgr.Show_Period(CDate(JYDateStr), CDate(JYDateStr))
                Case Else
                    Form_Show(Frm_Income_Mgr)
                    Frm_Income_Mgr.Show_Period(CDate(JYDateStr), CDate(JYDateStr))
            End Select

        Catch ex As Exception
            MsgBox("处理进入数据出现错误：" + ex.Message, MsgBoxStyle.Exclamation, "进入数据错误")
        End Try

    End Sub

End Class
