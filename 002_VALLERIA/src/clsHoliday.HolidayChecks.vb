' Holiday helpers on the database link: a uniqueness check that looks for a row matching three
' field values, a grid pass that rewrites a date column as standard holiday text, and a test of
' whether a date is today. The uniqueness check closes the recordset and disconnects itself.
Partial Public Class clsHoliday
    Inherits clsDatabaseLink

    Function Check_Holiday_Is_Unique(ByVal Tmp_Table_Name As String, ByVal Tmp_Field_Name As String, ByVal Tmp_Str As String, ByVal Tmp_Field_Name1 As String, ByVal Tmp_Str1 As String, ByVal Tmp_Field_Name2 As String, ByVal Tmp_Str2 As String, ByVal MsgInfo As String, ByVal Title As String) As Boolean

        Dim Tmp_SqlStr As Object

        ' An empty Tmp_Str skips the query and counts as unique.
        Check_Holiday_Is_Unique = True
        If Check_String_Is_Non(Tmp_Str) Then
            Exit Function
        End If
        ' Single quotes in the three values are doubled so they stay inside the SQL literals.
        Tmp_SqlStr = "Select * from " & Tmp_Table_Name & " where " & Tmp_Field_Name & "='" & Replace(Tmp_Str, "'", "''") & "' and " & Tmp_Field_Name1 & "='" & Replace(Tmp_Str1, "'", "''") & "' and " & Tmp_Field_Name2 & "='" & Replace(Tmp_Str2, "'", "''") & "'"
        rs = QueryExt(CStr(Tmp_SqlStr))
        ' Any matching row is a duplicate, so the message is shown and False returned.
        If rs.EOF = False Then
            MsgBox(MsgInfo, vbExclamation, Title)
            Check_Holiday_Is_Unique = False
        End If
        rs.Close()
        rs = Nothing
        Call DbDisconnect()
    End Function
    Public Sub GetHolidayDateView(ByVal DataGrid As Object, ByVal Col_Num As Integer, ByVal HolidayType_Col As Integer)
        Dim myBegin, myEnd As Object
        Dim k As Object
        With DataGrid
            For k = 0 To .Rows.Count - 1
                ' Each row's date cell is replaced in place with text built from its own value and
                ' that row's holiday-type cell.
                myBegin = .Item(Col_Num, k).value
                myEnd = .Item(HolidayType_Col, k).value
                .Item(Col_Num, k).Value = Get_Standard_Holiday_Date_Txt(myBegin, myEnd)
            Next
        End With
    End Sub
    Public Function Today_Is_Holiday(ByVal Same_Date As Object, ByVal Holi_Type As Object) As Boolean
        Today_Is_Holiday = False
        ' Holi_Type only has to be non-empty and plays no part in the date comparison.
        If Check_String_Is_Non(Same_Date) Or Check_String_Is_Non(Holi_Type) Then
            Exit Function
        End If
        If IsDate(Same_Date) = True Then
            Dim myDiff As Object
            ' A day difference of 0 means today, so a date one day before today gives 1 and
            ' returns False.
            myDiff = DateDiff(DateInterval.Day, Same_Date, Today)
            If myDiff = 0 Then
                Today_Is_Holiday = True
            End If
        End If
    End Function
End Class
