''' <summary>
''' Reads and writes rows through the database calls In_Db, GetInfo, Update and Insert; GetInfo
''' returns a row as a '|'-separated string whose first element is the wanted value. Save_Data
''' chooses between updating and inserting by first checking whether the id is already stored.
''' Always_Display_Welcome_Flag reads a boolean setting from Set_Info by its Set_Name. GetDiaryData
''' builds a compact year-month-day key and reads that day's text from User_Diary.
''' </summary>
Public Class clsSystemInfo
    Inherits clsDatabaseLink

    '保存数据
    Public Sub Save_Data(ByVal Tmp_Table_Name As String, ByVal Tmp_FieldId_Name As String, ByVal Tmp_Field_Name As String, ByVal Tmp_Field_Value As String, ByVal Tmp_Tmp_Id As String, ByVal MsgInfo As String, ByVal Title As String)
        ' The existence check on the id column decides the branch, so an id that is already stored
        ' is updated in place rather than added again.
        If In_Db(Tmp_Table_Name, Tmp_FieldId_Name, Tmp_Tmp_Id) = True Then
            Update(Tmp_Table_Name, Tmp_Field_Name, Tmp_Field_Value, Tmp_FieldId_Name, Tmp_Tmp_Id)
        Else
            Insert(Tmp_Table_Name, Tmp_Field_Name, Tmp_Field_Value, Tmp_FieldId_Name)
        End If
    End Sub
    '获取设置信息
    Public Function Always_Display_Welcome_Flag(ByVal Always_Display) As Boolean
        Dim Tmp_Flag As Boolean
        Dim l_Now_Info As Object, Tmp_Str_Array() As Object
        Dim Tmp_Now_Value As Object

        ' A null setting name cannot be looked up, so it yields False without querying the
        ' database.
        Tmp_Flag = SystemInfo.PublicFunction.IsNull(Always_Display)
        If Tmp_Flag = True Then
            Always_Display_Welcome_Flag = False
            Exit Function
        End If

        ' A setting with no row also counts as False, so the GetInfo call below only runs when a
        ' row exists.
        Tmp_Flag = In_Db("Set_Info", "Set_Name", Always_Display)
        If Tmp_Flag = False Then
            Always_Display_Welcome_Flag = False
            Exit Function
        End If

        ' Reads through the shared PublicData link rather than this instance's own GetInfo, taking
        ' Set_Value for the matching Set_Name.
        l_Now_Info = PublicData.PublicVariable.DatabaseLink.GetInfo("Set_Info", "Set_Name", "Set_Value", Always_Display)
        ' Element 0 of the '|'-separated row is the value; CBool accepts "True"/"False" or a
        ' number and throws on other text, which is not caught here.
        Tmp_Str_Array = Split(l_Now_Info, "|")
        Tmp_Now_Value = Tmp_Str_Array(0)
        Tmp_Flag = CBool(Tmp_Now_Value)
        If Tmp_Flag = True Then
            Always_Display_Welcome_Flag = True
        Else
            Always_Display_Welcome_Flag = False
        End If
    End Function
    '获取某一天的日程信息
    Public Function GetDiaryData(ByVal tmpDate)
        Dim tmp_Flag As Boolean
        Dim Tmp_Value As Object = ""
        Dim tmpDayArray() As String, tmpDateArray() As String
        Dim Tmp_Year As String, Tmp_Month As String, Tmp_Day As String, Tmp_First As String
        Dim Tmp_Month_Str As Object, Tmp_Day_Str As Object
        Dim Tmp_Record As Object
        Dim tmp_info As Object
        Dim tmp_Info_Array() As Object, tmpInfo As Object
        Try
            Tmp_Year = ""
            Tmp_Month = ""
            Tmp_Day = ""
            Tmp_First = Left(tmpDate, 1)
            tmp_Flag = Tmp_First = ""
            If tmp_Flag = True Then
                Tmp_Year = Right(tmpDate, Len(tmpDate) - 1)
                tmpDayArray = Split(Tmp_Year, "-")
                Tmp_Year = Tmp_First & tmpDayArray(0)
                Tmp_Month = tmpDayArray(1)
                Tmp_Day = tmpDayArray(2)
            Else
                ' Needs at least three '-'-separated parts; fewer raise an index error that the
                ' Catch below reports.
                tmpDateArray = Split(tmpDate, "-")
                Tmp_Year = tmpDateArray(0)
                Tmp_Month = tmpDateArray(1)
                Tmp_Day = tmpDateArray(2)
            End If

            ' Month and day are given a leading zero when their numeric value is below 10, so
            ' month "5" and day "7" become "05" and "07"; a non-numeric part makes CType throw.
            tmp_Flag = CType(Tmp_Month, Double) * 1 < 10
            If tmp_Flag = True Then
                Tmp_Month_Str = "0" & Tmp_Month
            Else
                Tmp_Month_Str = Tmp_Month
            End If

            tmp_Flag = CType(Tmp_Day, Double) * 1 < 10
            If tmp_Flag = True Then
                Tmp_Day_Str = "0" & Tmp_Day
            Else
                Tmp_Day_Str = Tmp_Day
            End If

            ' The parts are joined with no separator, so year Y with those values gives Y followed
            ' by "0507" as the Diary_Date searched for.
            Tmp_Record = "" & Tmp_Year & Tmp_Month_Str & Tmp_Day_Str

            tmp_info = GetInfo("User_Diary", "Diary_Date", "Diary_Info", Tmp_Record)
            tmp_Flag = Not SystemInfo.PublicFunction.IsNull(tmp_info)
            If tmp_Flag = True Then
                ' The diary text is element 0 of the '|'-separated row; no row gives "".
                tmp_Info_Array = Split(tmp_info, "|")
                tmpInfo = tmp_Info_Array(0)
            Else
                tmpInfo = ""
            End If

            Tmp_Value = tmpInfo
        Catch ex As Exception
            ' Any failure is shown to the user and not rethrown; Tmp_Value keeps its initial "",
            ' so the caller gets an empty string instead of an exception.
            MsgBox("异常错误：" & ex.Message, vbExclamation, "异常错误")
        End Try

        GetDiaryData = Tmp_Value
    End Function
End Class
