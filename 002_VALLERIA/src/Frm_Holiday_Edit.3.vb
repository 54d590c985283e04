Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.data
Imports System.Math
Imports Microsoft.VisualBasic
Partial Public Class Frm_Holiday_Edit
    Inherits System.Windows.Forms.Form

    Dim Pinyin_next_1_str As String
    Dim PinYin_Next As String
    Dim Dept_Name_Str As String

    ''' <summary>
    ''' Loads the entry named by Holiday_Id into the form. Any exception stops loading, leaving the
    ''' fields set so far in place.
    ''' </summary>
    Private Sub Report_Init()
        Dim info_Table() As Object
        Dim Right_Str, Name_Date_Str, Date_Txt As Object
        Dim Info_Str As String
        Dim Type_Text, Holiday_Name, Type_Value As Object
        Try
            Dim Left_Str As Object = ""
            Dim Mid_Str As Object = ""
            Right_Str = ""

            ' Close does not end this method, so Exit Sub is needed to skip loading a missing
            ' entry.
            If Not Db_Fun.In_Db(TableHoliday, KeyHoliday, Holiday_Id) Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                Close()
                Exit Sub
            End If

            Info_Str = Db_Fun.GetInfo(TableHoliday, KeyHoliday, FieldsHoliday, Holiday_Id)
            ' Fields are read by position from 1 to 15, and index 0 is unused. A shorter result
            ' raises an index error, which the Catch reports.
            info_Table = Split(Info_Str, "|")
            Holiday_Name = info_Table(1)
            Me.lp6Mp85Pp5J.Text = info_Table(2)
            Pinyin_next_1_str = info_Table(2)
            PinYin_Next = info_Table(1)
            Dept_Name_Str = info_Table(3)

            If InStr(Holiday_Name, "闰") > 0 Then
                Me.DJXM2itJxG6.Checked = True
            Else
                Me.DJXM2itJxG6.Checked = False
            End If

            If InStr(Holiday_Name, "星期") > 0 Then
                Left_Str = Strings.Left(Holiday_Name, InStr(Holiday_Name, "月"))
                Mid_Str = Mid(Holiday_Name, InStr(Holiday_Name, "月") + 1, InStr(Holiday_Name, "星") - InStr(Holiday_Name, "月") - 1)
                ' The right part is always the last three characters of the name.
                Right_Str = Strings.Right(Holiday_Name, 3)
                Date_Txt = Left_Str & Mid_Str & Right_Str
                Me.wp6MpgRW7A8.Text = "某月第n个星期几(公历)"
                Me.xFtMpeIfrfi.Value = Month(Today)
                Me.XgCMpcaLNdQ.Value = Microsoft.VisualBasic.DateAndTime.Day(Today)
                Me.yfBM2MCJJp5.Text = Left_Str
                Me.f2lM23Qfk0l.Text = Mid_Str
                Me.uCaMp0y60l1.Text = Right_Str
            Else
                Date_Txt = Db_Fun.Get_Standard_Holiday_Date_Txt(Holiday_Name, info_Table(3))
                Me.wp6MpgRW7A8.Text = info_Table(3)
                Name_Date_Str = Replace(Holiday_Name, "日", "")
                ' Month and day come from the text before and after the separator. Non-numeric
                ' parts make CDec throw.
                Me.xFtMpeIfrfi.Value = CDec(Strings.Left(Name_Date_Str, InStr(Name_Date_Str, "月") - 1))
                Me.XgCMpcaLNdQ.Value = CDec(Strings.Right(Name_Date_Str, Len(Name_Date_Str) - InStr(Name_Date_Str, "月")))
            End If
            Me.mSoMpRm06Df.Text = Date_Txt

            Type_Value = info_Table(4)
            If Type_Value = "" Then
                Type_Text = info_Table(4) & ""
            ElseIf Type_Value = "" Then
                Type_Text = info_Table(4) & ""
            Else
                Type_Text = info_Table(4) & ""
            End If
            Me.vCDMpnhvH0r.Text = Type_Text

            If IsNullOrEmpty_Value(info_Table(5)) Then
                Me.W8RM2BcbcbL.Value = Year(Today)
            Else
                Me.W8RM2BcbcbL.Value = info_Table(5)
            End If

            ' An invalid non-empty value still checks FsRMptNmUMN below, because that test checks
            ' only for emptiness, while this control shows today.
            If IsDate(info_Table(6)) Then
                Me.pdJMDQN5Nuj.Value = info_Table(6)
            Else
                Me.pdJMDQN5Nuj.Value = Today
            End If

            If IsNullOrEmpty_Value(info_Table(5)) Then
                Me.AMAMpoGDgId.Checked = False
            Else
                Me.AMAMpoGDgId.Checked = True
            End If

            If IsNullOrEmpty_Value(info_Table(6)) Then
                Me.FsRMptNmUMN.Checked = False
            Else
                Me.FsRMptNmUMN.Checked = True
            End If

            Me.NW2Mp21gEj4.Text = IIf(CBool(info_Table(7)), "重要", "一般")
            Me.kwhMj36VU87.Text = info_Table(8)
            Me.PUoMLVd2QUV.Text = info_Table(9)

            ' This is inverted: the box is checked whenever field 10 is not True.
            If info_Table(10) = True Then
                Me.J5xML2bH97p.Checked = False
            Else
                Me.J5xML2bH97p.Checked = True
            End If

            Me.xsAMLg1WA0Z.Text = info_Table(11)
            Me.SFuML8uWTJj.Text = info_Table(12)
            Me.pdcMLeELVtM.Text = info_Table(13)
            Me.tloMLI2VGtr.Text = info_Table(14)
            Me.gsaMDh91fQ7.Value = info_Table(15)
        Catch ex As Exception
            ' The form stays open after an error.
            MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "")
            Exit Sub
        End Try
    End Sub

End Class
