' Loads one holiday record, chosen by Holiday_Id, into the edit form's controls. Report_Init
' checks that the record exists, fetches it as one pipe-delimited string and splits it into fields
' by position. It then fills the date controls in one of two ways, depending on whether the
' holiday name describes a weekday rule or a fixed month and day. Finally it sets the year,
' end-date, flag and audit controls, and keeps a few raw fields in class-level variables.
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.data
Imports System.Math
Imports Microsoft.VisualBasic
Partial Public Class Frm_Holiday_Edit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Filled from fields 2, 1 and 3 of the record while the form loads.
    ''' </summary>
    Dim Pinyin_next_1_str As String
    Dim PinYin_Next As String
    Dim Dept_Name_Str As String

    Private Sub Report_Init()
        Dim info_Table() As Object
        Dim Right_Str, Name_Date_Str, Date_Txt As Object
        Dim Info_Str As String
        Dim Type_Text, Holiday_Name, Type_Value As Object
        Try
            Dim Left_Str As Object = ""
            Dim Mid_Str As Object = ""
            Right_Str = ""

            ' If the record is missing, the form shows a message and closes before anything is
            ' read.
            If Not Db_Fun.In_Db(TableHoliday, KeyHoliday, Holiday_Id) Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                Close()
                Exit Sub
            End If

            Info_Str = Db_Fun.GetInfo(TableHoliday, KeyHoliday, FieldsHoliday, Holiday_Id)
            ' Fields are addressed by fixed index, and index 0 is never read, so the field order
            ' returned by GetInfo must not change.
            info_Table = Split(Info_Str, "|")
            Holiday_Name = info_Table(1)
            Me.txtHolidayName.Text = info_Table(2)
            Pinyin_next_1_str = info_Table(2)
            PinYin_Next = info_Table(1)
            Dept_Name_Str = info_Table(3)

            If InStr(Holiday_Name, "闰") > 0 Then
                Me.cbRunMonth.Checked = True
            Else
                Me.cbRunMonth.Checked = False
            End If

            If InStr(Holiday_Name, "星期") > 0 Then
                ' For example, "5月第2个星期日" splits into "5月" (up to and including 月), "第2个" (between
                ' 月 and 星) and "星期日" (the last three characters).
                Left_Str = Strings.Left(Holiday_Name, InStr(Holiday_Name, "月"))
                Mid_Str = Mid(Holiday_Name, InStr(Holiday_Name, "月") + 1, InStr(Holiday_Name, "星") - InStr(Holiday_Name, "月") - 1)
                Right_Str = Strings.Right(Holiday_Name, 3)
                Date_Txt = Left_Str & Mid_Str & Right_Str
                Me.txtHolidayType.Text = "某月第n个星期几(公历)"
                ' Weekday rules have no fixed day, so the numeric month and day controls just show
                ' today.
                Me.NumericUpDownMonth.Value = Month(Today)
                Me.NumericUpDownDay.Value = Microsoft.VisualBasic.DateAndTime.Day(Today)
                Me.txtOtherMonth.Text = Left_Str
                Me.txtOtherNo.Text = Mid_Str
                Me.txtOtherWeekday.Text = Right_Str
            Else
                Date_Txt = Db_Fun.Get_Standard_Holiday_Date_Txt(Holiday_Name, info_Table(3))
                Me.txtHolidayType.Text = info_Table(3)
                Name_Date_Str = Replace(Holiday_Name, "日", "")
                ' For example, "10月1日" becomes "10月1" once 日 is removed, which gives month 10 and
                ' day 1.
                Me.NumericUpDownMonth.Value = CDec(Strings.Left(Name_Date_Str, InStr(Name_Date_Str, "月") - 1))
                Me.NumericUpDownDay.Value = CDec(Strings.Right(Name_Date_Str, Len(Name_Date_Str) - InStr(Name_Date_Str, "月")))
            End If
            Me.txtHolidayDate.Text = Date_Txt

            Type_Value = info_Table(4)
            If Type_Value = "" Then
                Type_Text = info_Table(4) & ""
            ElseIf Type_Value = "" Then
                Type_Text = info_Table(4) & ""
            Else
                Type_Text = info_Table(4) & ""
            End If
            Me.txtHolidayCategory.Text = Type_Text

            If IsNullOrEmpty_Value(info_Table(5)) Then
                ' With no stored start year, the control falls back to the current year.
                Me.nudStartYear.Value = Year(Today)
            Else
                Me.nudStartYear.Value = info_Table(5)
            End If

            ' An invalid non-empty value still checks cbIncludeEDate below, because that test checks
            ' only for emptiness, while this control shows today.
            If IsDate(info_Table(6)) Then
                Me.dtpEndDate.Value = info_Table(6)
            Else
                Me.dtpEndDate.Value = Today
            End If

            ' Each include checkbox shows only whether its stored value is present.
            If IsNullOrEmpty_Value(info_Table(5)) Then
                Me.cbIncludeSYear.Checked = False
            Else
                Me.cbIncludeSYear.Checked = True
            End If

            If IsNullOrEmpty_Value(info_Table(6)) Then
                Me.cbIncludeEDate.Checked = False
            Else
                Me.cbIncludeEDate.Checked = True
            End If

            Me.txtImportant.Text = IIf(CBool(info_Table(7)), "重要", "一般")
            Me.txtBgSoundPath.Text = info_Table(8)
            Me.txtRemark.Text = info_Table(9)

            ' The stored flag is read inverted: a true value clears cbIsEnabled.
            If info_Table(10) = True Then
                Me.cbIsEnabled.Checked = False
            Else
                Me.cbIsEnabled.Checked = True
            End If

            Me.txtCreator.Text = info_Table(11)
            Me.txtCreateDate.Text = info_Table(12)
            Me.txtModifier.Text = info_Table(13)
            Me.txtModifyDate.Text = info_Table(14)
            Me.nudAdvanceDay.Value = info_Table(15)
        Catch ex As Exception
            MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "")
            Exit Sub
        End Try
    End Sub

End Class
