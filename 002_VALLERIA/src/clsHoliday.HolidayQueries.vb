' Builds year-stamped holiday labels, checks for holidays in the next few days, and parses
' delimited holiday strings into year counts and range checks. Get_Curr_Standard_Holi_Date wraps
' the Get_Standard_Holiday_Date_Txt lookup, and Have_Holiday_In_Three_Day scans the shared
' dbMod.hholidayArray table. The functions do not call each other and keep no state of their own.
' Input that fails their checks yields an empty string or False.
Option Strict Off
Option Explicit On

Partial Public Class clsHoliday
    Inherits clsDatabaseLink

    Public Function Get_Curr_Standard_Holi_Date(ByVal Date_Txt As Object, ByVal Holi_Type As Object, Optional ByVal isNextYear As Object = 0) As Object
        'return : holiday text with year
        Dim Holi_Date_Txt As Object, Holi_Date_Ret As Object
        Dim tmpResult As Boolean

        ' Stays empty when the lookup returns nothing, so callers get "" rather than a bare year.
        Holi_Date_Ret = ""
        Holi_Date_Txt = Get_Standard_Holiday_Date_Txt(Date_Txt, Holi_Type)
        tmpResult = isEmptyValue(Holi_Date_Txt)
        If Not tmpResult Then
            ' isNextYear 1 uses next year and -1 uses last year; any other value uses the current
            ' year.
            If isNextYear = 1 Then
                Holi_Date_Ret = CStr(Year(Today) + 1) & "년" & Holi_Date_Txt
            ElseIf isNextYear = -1 Then
                Holi_Date_Ret = CStr(Year(Today) - 1) & "년" & Holi_Date_Txt
            Else
                Holi_Date_Ret = Year(Today) & "년" & Holi_Date_Txt
            End If
        End If

        Get_Curr_Standard_Holi_Date = Holi_Date_Ret
    End Function

    Public Function Have_Holiday_In_Three_Day() As Boolean
        Dim dateResult As Boolean
        Dim eventArray As Object(,)
        Dim i As Integer
        Dim eventSDate As Object
        Dim DayDiffNumber As Long

        eventArray = dbMod.hholidayArray
        dateResult = False
        ' Column 2 of each row holds the holiday date; rows whose value is not a date are skipped.
        For i = 0 To UBound(eventArray, 1)
            eventSDate = eventArray(i, 2)
            If Not IsDate(eventSDate) Then Continue For
            DayDiffNumber = DateDiff(DateInterval.Day, Today, eventSDate)
            ' Differences of 0 to 2 days cover today and the next two days; the first match stops
            ' the scan.
            If DayDiffNumber * 1 >= 0 And DayDiffNumber * 1 <= 2 Then
                dateResult = True
                Exit For
            End If
        Next

        Have_Holiday_In_Three_Day = dateResult
    End Function

    Public Function getHowMuchHoliday(ByVal holDate As Object, ByVal holType As Object, ByVal sYear As Object) As Object
        Dim holArray() As String
        Dim tmpStr1 As String
        Dim hDate As Object
        Dim tmpVal As Object

        getHowMuchHoliday = ""
        If isEmptyValue(holDate) Or isEmptyValue(holType) Then Exit Function
        If Not IsNumeric(sYear) Then Exit Function

        ' A leading "-" negates the value after the first "/"; otherwise the part before the first
        ' "/" is used.
        hDate = 0
        holArray = Split(holDate, "/")
        tmpStr1 = Mid(holDate, 1, 1)
        If tmpStr1 = "-" Then
            hDate = CDbl(holArray(1)) * -1
        Else
            hDate = holArray(0)
        End If

        If hDate * 1 < sYear * 1 Then Exit Function

        ' Type "1" counts both end years: hDate 2026 and sYear 2024 give "3", while other types
        ' give "2".
        If holType = "1" Then
            tmpVal = "" & (hDate - sYear + 1) & ""
        ElseIf holType = "2" Then
            tmpVal = (hDate - sYear) & ""
        Else
            tmpVal = (hDate - sYear) & ""
        End If

        getHowMuchHoliday = tmpVal

    End Function

    Public Function isOutHolidayDate(ByVal holDate As Object, ByVal eDate As Object, ByVal sYear As Object) As Boolean
        Dim sdate As String
        Dim ret As Boolean, HolType As String, isOnly As String
        Dim dayDiff As Object
        Dim sDate2 As String
        Dim tmpVal As Object
        Dim iholArray() As String
        Dim jholArray() As String

        ret = False
        sDate2 = ""
        sdate = ""
        HolType = ""

        ' holDate is read as year,month,day; a leading "1" is stripped and then put back on the
        ' first field.
        isOnly = Left(holDate, 1)
        If isOnly = "1" Then
            sDate2 = Right(holDate, Len(holDate) - 1)
            jholArray = Split(sDate2, ",")
            sDate2 = isOnly & jholArray(0)
            sdate = jholArray(1)
            HolType = jholArray(2)
        Else
            iholArray = Split(holDate, ",")
            sDate2 = iholArray(0)
            sdate = iholArray(1)
            HolType = iholArray(2)
        End If

        ' A first field of 100 or less skips both checks, leaving the result False.
        If IsDate(eDate) And CDbl(sDate2) * 1 > 100 Then
            ' For example, "2024,3,1" with eDate 2024-02-28 gives dayDiff 2, so the holiday falls
            ' after eDate and the result is True.
            dayDiff = DateDiff(DateInterval.Day, eDate, DateSerial(CInt(sDate2), CInt(sdate), CInt(HolType)))
            If dayDiff * 1 > 0 Then
                ret = True
            End If
        End If

        ' A year before sYear also counts as out: 2024 against 2025 gives -1.
        If IsNumeric(sYear) And CDbl(sDate2) * 1 > 100 Then
            tmpVal = sDate2 - sYear
            If tmpVal * 1 < 0 Then
                ret = True
            End If
        End If

        isOutHolidayDate = ret

    End Function

End Class
