' Looks up meter ids and neighbouring readings in the meter_info and meter_data tables through the
' inherited database link, and builds a table of meters with computed columns. Most methods build
' a query, load it into the shared myrec recordset, and move its cursor with Find and MoveNext to
' pick a value. They then close myrec and call DbDisconnect, so myrec holds one result at a time
' and calls on one instance must not overlap. getOilTableArray instead queries through
' diao_database and returns a header array plus a grid. Empty house or type arguments make the
' four neighbour lookups return an empty string before any query runs.
Partial Public Class clsMeterInfo
    Inherits clsDatabaseLink

    '得到新的能源表计ID
    Public Function Get_New_Id() As String
        Dim str_sql As String
        Dim new_id As String
        Dim i As Integer
        str_sql = ""
        ' The next id is the largest stored meter_id plus one behind an M prefix, so a maximum of
        ' 41 gives M42; an empty table or a null maximum starts at M1.
        str_sql = str_sql & "select max(meter_id) from meter_info"
        myrec = QueryExt(str_sql)
        If myrec.EOF OrElse IsDBNull(myrec.Fields(0).Value) Then
            i = 1
        Else
            i = myrec.Fields(0).Value + 1
        End If
        new_id = "M" & CStr(i)
        myrec.Close()
        myrec = Nothing
        DbDisconnect()
        Return new_id
    End Function

    '转义SQL字符串中的单引号
    Private Function SqlText(ByVal value As Object) As String
        ' Appending an empty string turns the value into a string, and doubling each single quote
        ' keeps it inside the quoted SQL literal, so it's becomes it''s.
        Return Replace(value & "", "'", "''")
    End Function

    '得到某个表计上次的抄表日期
    Public Function Get_Previous_Date(ByVal house_no, ByVal Meter_Type, ByVal Meter_No)
        Dim str_id
        Dim str_sql

        ' Without a house or meter type no query runs and no recordset is opened, so there is
        ' nothing to close.
        If IsEmptyValue(house_no) Or IsEmptyValue(Meter_Type) Then
            Get_Previous_Date = ""
            Exit Function
        End If

        ' Rows are grouped by meter_no and, within each meter, newest first, so a meter's readings
        ' sit next to each other.
        str_sql = "select * from meter_data where house_no='" & SqlText(house_no) & "' and meter_type='" & SqlText(Meter_Type)
        str_sql = str_sql & "' order by meter_no,read_date desc "

        myrec = QueryExt(str_sql)
        If myrec.EOF Or myrec.BOF Then
            Get_Previous_Date = ""
        Else
            ' With no meter number the first row is used, which is the newest reading of the
            ' lowest meter_no.
            If IsEmptyValue(Meter_No) Then
                myrec.MoveFirst()
                str_id = myrec.Fields("read_date").Value
            Else
                myrec.Find("meter_no='" & Meter_No & "'", 0, ADODB.SearchDirectionEnum.adSearchForward, 1)
                ' Find starts at the first row, then the cursor steps one row further. The result
                ' is the reading after the match in the sort, which has the same or an earlier
                ' date. If the match is the last row, the match itself is returned. With no match,
                ' an empty string is returned.
                If Not myrec.EOF AndAlso Not myrec.AbsolutePosition = myrec.RecordCount Then
                    myrec.MoveNext()
                End If
                str_id = If(myrec.EOF, "", myrec.Fields("read_date").Value)
            End If
            Get_Previous_Date = str_id
        End If
        ' The close and disconnect run on every path that queried, including an empty result,
        ' which leaves the shared recordset free for the next call.
        myrec.Close()
        myrec = Nothing
        DbDisconnect()
    End Function

    '得到某个表计的上一条记录
    Public Function Get_Previous_Record(ByVal house_no, ByVal Meter_Type, ByVal Meter_No)
        Dim str_id
        Dim str_sql

        If IsEmptyValue(house_no) Or IsEmptyValue(Meter_Type) Then
            Get_Previous_Record = ""
            Exit Function
        End If

        ' These rows are ordered only by date, newest first, so after a match the next row with
        ' the same meter_no is searched for. With no match, an empty string is returned.
        str_sql = "select * from meter_data where house_no='" & SqlText(house_no) & "' and meter_type='" & SqlText(Meter_Type)
        str_sql = str_sql & "' order by read_date desc"

        myrec = QueryExt(str_sql)
        If myrec.EOF Or myrec.BOF Then
            Get_Previous_Record = ""
        Else
            ' Without a meter number this returns the id of the newest reading for the house and
            ' type, whatever its meter.
            If IsEmptyValue(Meter_No) Then
                myrec.MoveFirst()
                str_id = myrec.Fields("meter_data_id").Value
            Else
                myrec.Find("meter_no='" & Meter_No & "'", 0, ADODB.SearchDirectionEnum.adSearchForward, 1)
                ' The id of the first match, the newest reading of this meter, is kept as the
                ' result in case no older reading of it follows.
                str_id = If(myrec.EOF, "", myrec.Fields("meter_data_id").Value)
                If Not myrec.EOF AndAlso Not myrec.AbsolutePosition = myrec.RecordCount Then
                    ' Skipping one row moves past the current match, so the search finds the next
                    ' older row of the same meter; for rows newest first with meters A, B, A, a
                    ' search for A returns the third row's id. With no further match EOF is
                    ' reached and the first match's id stays.
                    myrec.Find("meter_no='" & Meter_No & "'", 1, ADODB.SearchDirectionEnum.adSearchForward)
                    If Not myrec.EOF Then
                        str_id = myrec.Fields("meter_data_id").Value
                    End If
                End If
            End If
            Get_Previous_Record = str_id
        End If
        myrec.Close()
        myrec = Nothing
        DbDisconnect()
    End Function

    '表是否可编辑
    Public Function Operate_Allowed(ByVal id) As Boolean
        Dim op_checked As Boolean
        Operate_Allowed = True
        ' An empty id is allowed without a lookup; otherwise the is_viewed flag of that meter_info
        ' row decides, and a false flag shows a modal warning before returning False.
        If IsEmptyValue(id) Then
            Exit Function
        End If
        op_checked = GetFieldBoolean("meter_info", "is_viewed", "meter_id", id)
        If Not op_checked Then
            MsgBox("不能选择两条或者两条以上的记录！", MsgBoxStyle.Exclamation, "提示")
            Operate_Allowed = False
        End If
    End Function

    '得到某抄表区域的表计飞台帐表
    Public Function getOilTableArray(ByVal FilterSql As String)

        Dim tmp_colCount As Integer
        Dim tmpArray As Object()
        Dim tmp_str1 As String
        Dim tmp_str2 As String
        Dim tmp_arr As Object() 'SplitAreaString
        Dim i As Integer
        Dim row As Integer
        Dim tmp As Integer
        Dim obj_meter_info As clsMeterInfo

        Dim j As Integer = 1
        Dim k As Integer = 1
        Dim retArray(1) As Object

        ' FilterSql is appended unchanged right after the select text, so it carries its own
        ' leading keywords and spacing.
        tmp_str1 = GetSelectSql("meter_info") & FilterSql
        myrec = diao_database.QueryExt(tmp_str1)

        '对id进行排序
        myrec.Sort = "meter_id desc"

        '得到行列的个数
        tmp_colCount = myrec.Fields.Count
        '得到行的个数
        tmp = myrec.RecordCount - 1
        '初始化需要返回的数组
        Dim theArray(tmp, 14) As Object
        ' Both arrays have 15 columns: 12 come from the first 12 recordset fields, and zero-based
        ' columns 8, 12 and 13 are filled by calculation, so the query must return at least 12
        ' fields.
        ReDim tmpArray(14)

        obj_meter_info = diao_meter_info

        ' Header names follow the same mapping as the data: positions 9, 13 and 14 get fixed
        ' captions, and k advances only on the others, so field names shift past the computed
        ' slots.
        While j <= 15
            Select Case j
                Case 9
                    tmpArray(j - 1) = "表号"
                    j = j + 1
                Case 13
                    tmpArray(j - 1) = "所用时间"
                    j = j + 1
                Case 14
                    tmpArray(j - 1) = "备用区分"
                    j = j + 1
                Case Else
                    tmpArray(j - 1) = myrec.Fields(k - 1).Name
                    j = j + 1
                    k = k + 1
            End Select
        End While

        For i = 0 To tmp
            j = 1
            k = 1
            theArray(i, 0) = myrec.Fields(0).Value
            ' Fields 0 to 7 fill columns 0 to 7, fields 8 to 10 fill columns 9 to 11 and field 11
            ' fills column 14; the computed columns stay empty here.
            While j <= 15
                Select Case j
                    Case 9
                        j = j + 1
                    Case 13
                        j = j + 1
                    Case 14
                        j = j + 1
                    Case Else
                        '取
                        theArray(i, j - 1) = myrec.Fields(k - 1).Value
                        j = j + 1
                        k = k + 1
                End Select
            End While
            ' Rows are read in the meter_id descending order set by Sort, one per array row.
            myrec.MoveNext()
        Next

        '遍历数组，对于时间进行处理
        For row = 0 To tmp
            j = 1
            ' The meter id in column 0 is used to read that meter's remark through obj_meter_info.
            tmp_str2 = obj_meter_info.GetInfo("meter_info", "meter_id", "remark", CStr(theArray(row, 0)))
            tmp_arr = Split(tmp_str2, ",")
            While j <= 15
                Select Case j
                    Case 9
                        ' Column 8 is the whole days from column 6 to column 7, for example 1 when
                        ' column 7 is one day later, and negative if it is earlier; it stays empty
                        ' unless both are dates.
                        If IsDate(theArray(row, 6)) And IsDate(theArray(row, 7)) Then
                            theArray(row, j - 1) = DateDiff(DateInterval.Day, CDate(theArray(row, 6)), CDate(theArray(row, 7)))
                        End If
                        j = j + 1
                    Case 13
                        ' Column 12 is column 11 minus column 10, for example 170 - 120 = 50, and
                        ' stays empty unless both are numeric.
                        If IsNumeric(theArray(row, 10)) And IsNumeric(theArray(row, 11)) Then
                            '算
                            theArray(row, j - 1) = theArray(row, 11) - theArray(row, 10)
                        End If
                        j = j + 1
                    Case 14
                        ' Consumption is column 9 times the difference in column 12, for example
                        ' 10 * 50 = 500. It stays empty when column 9 is null.
                        If Not IsDBNull(theArray(row, 9)) Then
                            theArray(row, j - 1) = theArray(row, 9) * theArray(row, 12)
                        End If
                        j = j + 1
                    Case Else
                        j = j + 1
                End Select
            End While
        Next

        obj_meter_info = Nothing
        retArray(0) = tmpArray
        retArray(1) = theArray
        ' The result is a two-element array: the 15 header names first, then the rows-by-15 grid.
        getOilTableArray = retArray
    End Function

    '得到下一个同类型表计的抄表日期
    Public Function Get_Next_Date(ByVal house_no, ByVal Meter_Type, ByVal Meter_No)
        Dim str_id
        Dim str_sql

        If IsEmptyValue(house_no) Or IsEmptyValue(Meter_Type) Then
            Get_Next_Date = ""
            Exit Function
        End If

        str_sql = "select * from meter_data where house_no='" & SqlText(house_no) & "' and meter_type='" & SqlText(Meter_Type)
        ' Unlike the previous-date query, rows are ordered only by date, newest first, across all
        ' meters of this type.
        str_sql = str_sql & "' order by read_date desc"

        myrec = QueryExt(str_sql)
        If myrec.EOF Or myrec.BOF Then
            Get_Next_Date = ""
        ElseIf IsEmptyValue(Meter_No) Then
            Get_Next_Date = ""
        Else
            myrec.Find("meter_no='" & Meter_No & "'", 0, ADODB.SearchDirectionEnum.adSearchForward, 1)
            ' If the match is the last row there is no following reading, so an empty string is
            ' returned instead of the match, as it is with no match.
            If Not myrec.EOF AndAlso Not myrec.AbsolutePosition = myrec.RecordCount Then
                myrec.MoveNext()
                ' The row after the match is the next older reading for this house and type, which
                ' may belong to a different meter.
                str_id = myrec.Fields("read_date").Value
            Else
                str_id = ""
            End If
            Get_Next_Date = str_id
        End If
        myrec.Close()
        myrec = Nothing
        DbDisconnect()
    End Function

    '得到下一个同类型的表记录
    Public Function Get_Next_Record(ByVal house_no, ByVal Meter_Type, ByVal Meter_No)
        Dim str_id
        Dim str_sql

        If IsEmptyValue(house_no) Or IsEmptyValue(Meter_Type) Then
            Get_Next_Record = ""
            Exit Function
        End If

        str_sql = "select * from meter_data where house_no='" & SqlText(house_no) & "' and meter_type='" & SqlText(Meter_Type)
        str_sql = str_sql & "' order by read_date desc"

        myrec = QueryExt(str_sql)
        If myrec.EOF Or myrec.BOF Then
            Get_Next_Record = ""
        ElseIf IsEmptyValue(Meter_No) Then
            Get_Next_Record = ""
        Else
            myrec.Find("meter_no='" & Meter_No & "'", 0, ADODB.SearchDirectionEnum.adSearchForward, 1)
            ' Comparing AbsolutePosition with RecordCount detects a match on the final row, where
            ' MoveNext would reach EOF and reading a field there would fail.
            If Not myrec.EOF AndAlso Not myrec.AbsolutePosition = myrec.RecordCount Then
                myrec.MoveNext()
                ' As in Get_Next_Date, the id returned is that of the adjacent older row for any
                ' meter, not only the same meter.
                str_id = myrec.Fields("meter_data_id").Value
            Else
                str_id = ""
            End If
            Get_Next_Record = str_id
        End If
        myrec.Close()
        myrec = Nothing
        DbDisconnect()
    End Function

End Class
