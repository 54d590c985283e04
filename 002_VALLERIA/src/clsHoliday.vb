''' <summary>
''' Reads holiday rows from the holiday_m table and rewrites holiday date text into a standard form.
''' It uses the shared rs_a recordset along with QueryExt and DbDisconnect, none of which are
''' declared here. Get_New_Id and Get_Holiday_Name each run one query and read rs_a, so the two must
''' not overlap on the same instance. Get_Standard_Holiday_Date_Txt does no database work.
''' </summary>
Public Class clsHoliday
    Inherits clsDatabaseLink

    '**********************************************************************
    '* Procedure Description :  Get_New_Id
    '**********************************************************************
    Public Function Get_New_Id() As String
        Dim New_Id As String
        Dim tmp_id As Integer
        Dim sql As String
        Dim No_Data As Boolean

        sql = "select max(Holiday_Id) "
        sql = sql & "from holiday_m"
        rs_a = QueryExt(sql)
        ' A table with no rows, or a max that is NULL, both count as empty, so the first id
        ' becomes 1.
        No_Data = rs_a.EOF OrElse IsDBNull(rs_a.Fields(0).Value)

        If No_Data = True Then
            tmp_id = 1
        Else
            ' The stored maximum plus one. For example, a maximum of 7 gives 8, which becomes
            ' "H8".
            tmp_id = rs_a.Fields(0).Value + 1
        End If
        New_Id = "H" & tmp_id

        ' The recordset is closed and the connection dropped before returning, so each call opens
        ' its own connection.
        rs_a.Close()
        rs_a = Nothing
        DbDisconnect()
        Return New_Id
    End Function

    '**********************************************************************
    '* Procedure Description :  Get_Holiday_Name
    '**********************************************************************
    Public Function Get_Holiday_Name(ByVal Holiday_Id As Object) As Object
        Dim Holiday_Name As Object
        Dim sql As Object
        Dim Has_Data As Boolean

        Holiday_Name = ""
        ' Is_Null_Or_Blank returning True means there is no id to look up, and the method returns
        ' the empty string without querying.
        Has_Data = Is_Null_Or_Blank(Holiday_Id)
        If Has_Data = True Then Return Holiday_Name

        ' Single quotes in the id are doubled so the value stays inside the SQL string literal.
        sql = "select Holiday_Name from holiday_m where Holiday_Id = '" & Replace(CStr(Holiday_Id), "'", "''") & "' "
        rs_a = QueryExt(sql)
        ' When no row matches, the default "" is returned. Otherwise the first row's name is
        ' returned.
        Has_Data = Not rs_a.EOF And Not rs_a.BOF

        If Has_Data = True Then
            Holiday_Name = rs_a.Fields("Holiday_Name").Value
        End If
        Return Holiday_Name
    End Function

    '********************************************************************
    '* Procedure Description :  Get_Standard_Holiday_Date_Txt
    '********************************************************************
    Public Function Get_Standard_Holiday_Date_Txt(ByVal Date_Txt As String, ByVal Holi_Type As String) As Object
        Dim Week() As Object
        Dim Month_No, Day_No As Object
        Dim Holiday_Week() As Object
        Dim Day_Txt As Object
        Dim Month_Txt As Object
        Dim Work_Txt As Object
        Dim Is_Match As Boolean
        Dim Is_Int As Boolean

        ReDim Week(30)
        ReDim Holiday_Week(12)
        Month_Txt = ""
        Day_Txt = ""

        ' This table starts at 月 and repeats the seven weekday characters, so index n gives the
        ' character for that position. For example, 1 gives 火, 2 gives 水 and 7 gives 月.
        Week(0) = "月"
        Week(1) = "火"
        Week(2) = "水"
        Week(3) = "木"
        Week(4) = "金"
        Week(5) = "土"
        Week(6) = "日"
        Week(7) = "月"
        Week(8) = "火"
        Week(9) = "水"
        Week(10) = "木"
        Week(11) = "金"
        Week(12) = "土"
        Week(13) = "日"
        Week(14) = "月"
        Week(15) = "火"
        Week(16) = "水"
        Week(17) = "木"
        Week(18) = "金"
        Week(19) = "土"
        Week(20) = "日"
        Week(21) = "月"
        Week(22) = "火"
        Week(23) = "水"
        Week(24) = "木"
        Week(25) = "金"
        Week(26) = "土"
        Week(27) = "日"
        Week(28) = "月"
        Week(29) = "火"
        Week(30) = "水"

        ' The table maps 1 to 12 to their own digit strings, and index 0 is blank.
        Holiday_Week(0) = ""
        Holiday_Week(1) = "1"
        Holiday_Week(2) = "2"
        Holiday_Week(3) = "3"
        Holiday_Week(4) = "4"
        Holiday_Week(5) = "5"
        Holiday_Week(6) = "6"
        Holiday_Week(7) = "7"
        Holiday_Week(8) = "8"
        Holiday_Week(9) = "9"
        Holiday_Week(10) = "10"
        Holiday_Week(11) = "11"
        Holiday_Week(12) = "12"

        Get_Standard_Holiday_Date_Txt = ""

        Is_Match = Is_Null_Or_Blank(Date_Txt)
        If Is_Match = True Then Exit Function

        ' Text that already contains 週 is treated as standard and returned unchanged.
        Is_Match = InStr(Date_Txt, "週") > 0
        If Is_Match = True Then
            Get_Standard_Holiday_Date_Txt = Date_Txt
            Exit Function
        End If

        ' Every 日 is removed so the day part can be split off at 月. Date_Txt must contain 月,
        ' because otherwise Left is given a length of -1.
        Work_Txt = Replace(Date_Txt, "日", "", 1)
        Month_No = Left(Work_Txt, InStr(Work_Txt, "月") - 1)
        Day_No = Right(Work_Txt, Len(Work_Txt) - InStr(Work_Txt, "月"))

        ' A day-type holiday keeps a plain date. For example, "3月2日" comes back as "3月2日".
        Is_Match = Holi_Type = gc_Holiday_Type_Day
        If Is_Match = True Then
            Get_Standard_Holiday_Date_Txt = Month_No & "月" & Day_No & "日"
            Exit Function
        End If

        ' Month_No must be a numeric whole number in the range 1 to 12. Anything else leaves
        ' Month_Txt blank.
        Is_Match = Month_No = Int(Month_No)
        If Is_Match = True Then
            'Check 1-12 month
            Is_Int = (Month_No * 1 >= 1) And (Month_No * 1 <= 12)
            If Is_Int = True Then
                Month_Txt = Holiday_Week(Month_No)
            End If
        End If

        ' A day of 31 or more leaves Day_Txt blank, and then the result stays "".
        Is_Int = Day_No = Int(Day_No)
        If Is_Int = True Then
            'Check 1-30 day
            Is_Match = (Day_No * 1 >= 1) And (Day_No * 1 <= 30)
            If Is_Match = True Then
                Day_Txt = Week(Day_No)
            End If
        End If

        Is_Int = Not Is_Null_Or_Blank(Month_Txt) And Not Is_Null_Or_Blank(Day_Txt)
        If Is_Int = True Then
            ' Both parts must be filled. For example, "3月2日" gives "3月水", and the same text
            ' containing 年 gives "第3週水".
            Is_Match = InStr(Date_Txt, "年") > 0
            If Is_Match = True Then
                Get_Standard_Holiday_Date_Txt = "第" & Month_Txt & "週" & Day_Txt
            Else
                Get_Standard_Holiday_Date_Txt = Month_Txt & "月" & Day_Txt
            End If
        End If
    End Function
End Class
