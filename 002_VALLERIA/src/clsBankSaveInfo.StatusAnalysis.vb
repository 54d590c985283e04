Option Strict Off
Option Explicit On

Imports ADODB

Partial Public Class clsBankSaveInfo
    Inherits clsDatabaseLink
    ''' <summary>
    ''' Ratio of interest to amount, so 30 on 1000 gives 0.03. Non-numeric input or a zero amount
    ''' returns 0.
    ''' </summary>
    Function Get_Profit_Rate(ByVal B_Interest, ByVal B_Amt)
        Get_Profit_Rate = 0

        If (Not IsNumeric(B_Interest)) Or (Not IsNumeric(B_Amt)) Then
            Exit Function
        End If

        If B_Amt * 1 <> 0 Then
            Get_Profit_Rate = B_Interest / B_Amt
        End If
    End Function

    ''' <summary>
    ''' Turns the days from today to End_Date into text. One fixed text is used for a past date,
    ''' another for today, and otherwise the day count is wrapped between fixed strings. A non-date
    ''' returns Tmp_Value as initialised.
    ''' </summary>
    Function Get_Count_Down(ByVal End_Date) As Object
        Dim Day_Gap As Integer
        Dim Tmp_Value As String
        Dim Check_Date As Boolean

        Tmp_Value = ""

        Check_Date = Not IsDate(End_Date)

        If Check_Date Then
            Get_Count_Down = Tmp_Value

            Exit Function
        End If

        ' Positive when End_Date is after today, so a date three days ahead gives 3.
        Day_Gap = DateDiff(Microsoft.VisualBasic.DateInterval.Day, Today, CDate(End_Date))

        If Day_Gap < 0 Then
            Tmp_Value = "ŇŃ¶îĆÚ"
        ElseIf Day_Gap = 0 Then
            Tmp_Value = "ÓŢ"
        Else
            Tmp_Value = "A" & Day_Gap & "of"
        End If

        Get_Count_Down = Tmp_Value
    End Function

    ''' <summary>
    ''' Opens the rows whose id column equals Tmp_Id and writes UpdateFieldValue into one field of
    ''' the first row through the recordset. When nothing matches, no change is made. The recordset
    ''' QueryExt returns must be updatable.
    ''' </summary>
    Public Sub Update_Custom(ByVal Tmp_Table_Name As String, ByVal Tmp_FieldId_Name As String, ByVal Tmp_Id As String, ByVal UpdateFieldName As String, ByVal UpdateFieldValue As String)
        Dim Tmp_Sql As String
        Dim Query_Strings() As String
        Dim EofStatus As Boolean

        ReDim Query_Strings(6)

        Query_Strings(0) = "Select *  From "
        Query_Strings(1) = Tmp_Table_Name
        Query_Strings(2) = " Where "
        Query_Strings(3) = Tmp_FieldId_Name
        Query_Strings(4) = "='"
        ' Quotes in the id are doubled so it stays one string literal. Table and column names are
        ' inserted exactly as given.
        Query_Strings(5) = Replace(Tmp_Id, "'", "''")
        Query_Strings(6) = "'"

        Tmp_Sql = String.Concat(Query_Strings)

        adoPrimaryRS = QueryExt(Tmp_Sql)

        EofStatus = adoPrimaryRS.EOF

        If EofStatus Then
            adoPrimaryRS.Close()
            adoPrimaryRS = Nothing
            Call DbDisconnect()
            Exit Sub
        End If

        adoPrimaryRS.Fields(UpdateFieldName).Value = UpdateFieldValue

        adoPrimaryRS.Update()

        ' Close primary recordset
        adoPrimaryRS.Close()

        ' Clean up
        adoPrimaryRS = Nothing

        Call DbDisconnect()
    End Sub

    ''' <summary>
    ''' Builds a summary string starting "||;CV:". For each distinct sub_mu among the open records,
    ''' two per-group sums are listed as "ClinicName: value" separated by commas, and the second
    ''' list follows "('||)FV:".
    ''' </summary>
    Function Get_Analysis_On_Status()
        Dim Tmp_Sql As Object
        Dim Search_Temp_Array() As Object, Analysis_Value_Array() As Object
        Dim Record_Count As Object, i As Object, k As Object
        Dim Tmp_return_value As Object, Tmp_return_value_date As Object
        Dim Point_Value_Value As Object, Point_Search_Value As Object, Result_Id As Object
        Dim Split_Mark As Object, Quote_Mark As Object, Head_Mark As Object, Title_Value As Object
        Dim Name_Value As Object, Unit_Value As Object, Result_Value As Object

        Tmp_return_value = ""

        Tmp_return_value_date = ""

        Quote_Mark = "'"
        Split_Mark = ","
        Head_Mark = "||"
        Title_Value = "(" & Quote_Mark & Head_Mark & ")"
        Name_Value = "CV:"
        Unit_Value = "FV:"

        ' Create primary recordset
        Tmp_Sql = "Select Distinct t.sub_mu, t.ClinicName From ic_clinic_table  t,ic_pregnant_record m where t.ClinicSech=m.clinic_code and m.Out_Date is null and m.District_Code=0 "

        adoPrimaryRS = QueryExt(Tmp_Sql)

        If adoPrimaryRS.EOF Then
            Get_Analysis_On_Status = ""
            adoPrimaryRS.Close()
            adoPrimaryRS = Nothing
            Call DbDisconnect()
            Exit Function
        End If

        ' RecordCount sizes both arrays and drives both loops, so it must match the rows actually
        ' read. ReDim takes an upper bound, leaving one spare slot.
        Record_Count = adoPrimaryRS.RecordCount

        ReDim Analysis_Value_Array(Record_Count)
        ReDim Search_Temp_Array(Record_Count)

        For i = 1 To Record_Count
            Search_Temp_Array(i - 1) = adoPrimaryRS.Fields("sub_mu").Value
            Analysis_Value_Array(i - 1) = adoPrimaryRS.Fields("ClinicName").Value & ": "

            ' Move on to next record
            adoPrimaryRS.MoveNext()
        Next

        ' The first recordset is closed before adoPrimaryRS is reused for the detail query.
        adoPrimaryRS.Close()

        Tmp_Sql = "Select *  From ic_clinic_table  t,ic_pregnant_record m where t.ClinicSech=m.clinic_code and m.Out_Date is null and m.District_Code=0"

        adoPrimaryRS = QueryExt(Tmp_Sql)

        For k = 1 To Record_Count
            Point_Value_Value = 0
            Point_Search_Value = 0

            ' Filter limits the detail recordset to one sub_mu group at a time. Setting it again
            ' replaces the previous filter and positions on the first matching row.
            adoPrimaryRS.Filter = "sub_mu=" & Search_Temp_Array(k - 1) & ""

            Do While Not adoPrimaryRS.EOF
                ' Get current result
                Result_Id = Get_Current_FV( _
                adoPrimaryRS.Fields("PressureL").Value, _
                adoPrimaryRS.Fields("PressureH").Value, _
                adoPrimaryRS.Fields("BloodSugar_Zao").Value, _
                adoPrimaryRS.Fields("BloodSugar_Wu").Value, _
                adoPrimaryRS.Fields("BloodSugar_Wan").Value, _
                Search_Temp_Array(k - 1))

                ' Empty results are skipped, so a row without a value adds nothing to its group's
                ' sum.
                If Not Is_Empty_Value(Result_Id) Then
                    Point_Value_Value = Point_Value_Value * 1 + Result_Id * 1
                End If

                Result_Id = Get_FV( _
                adoPrimaryRS.Fields("PressureL").Value, _
                adoPrimaryRS.Fields("BloodSugar_Zao").Value, _
                adoPrimaryRS.Fields("BloodSugar_Wu").Value, _
                adoPrimaryRS.Fields("BloodSugar_Wan").Value, _
                Search_Temp_Array(k - 1))

                If Not Is_Empty_Value(Result_Id) Then
                    Point_Search_Value = Point_Search_Value * 1 + Result_Id * 1
                End If

                ' Move on to next record
                adoPrimaryRS.MoveNext()
            Loop

            ' Rounding happens only after the whole group has been summed.
            Point_Value_Value = Round_Value(Point_Value_Value, 4)
            Point_Search_Value = Round_Value(Point_Search_Value, 4)

            Tmp_return_value = Tmp_return_value & Analysis_Value_Array(k - 1) & Point_Value_Value & Split_Mark
            Tmp_return_value_date = Tmp_return_value_date & Analysis_Value_Array(k - 1) & Point_Search_Value & Split_Mark
        Next

        ' Drops the trailing comma. At least one group exists here because the no-row case
        ' returned earlier.
        Tmp_return_value = Left(Tmp_return_value, Len(Tmp_return_value) - 1)
        Tmp_return_value_date = Left(Tmp_return_value_date, Len(Tmp_return_value_date) - 1)

        ' For example, one group "A" with sums 1.5 and 2 gives "||;CV:A: 1.5('||)FV:A: 2)".
        Result_Value = Head_Mark & ";" & Name_Value & Tmp_return_value & Title_Value & Unit_Value & Tmp_return_value_date & ")"

        Get_Analysis_On_Status = Result_Value

        ' Close primary recordset
        adoPrimaryRS.Close()

        ' Clean up
        adoPrimaryRS = Nothing
        Call DbDisconnect()
    End Function
End Class
