Partial Public Class clsConvertAndCalcDate
    Public Function GetTerms(ByVal CurUnYear As Integer, ByVal iTerm As Integer) As DateTime
        '    Purpose: get the solar terms date in any given year
        '    Parameter: CurUnYear: the given year, iTerm is the solar term number of the year.
        Dim TermsDates() As Integer, MyDate As DateTime, tDate As Double
        Dim vs As Boolean
        TermsDates = New Integer(0 To 23) {0, 21208, 42467, 63836, 85337, 107014, 128867, 150921, 173149,
            195551, 218072, 240693, 263343, 285989, 308563, 331033, 353350, 375494, 397447, 419210, 440795,
            462224, 483532, 504758}
        vs = iTerm > 24
        If vs Then
            ' MyDate is still unassigned here, so the result is the default DateTime.
            Return MyDate
        End If
        ' Dividing by 60000 turns the year length from milliseconds into about 525,949 minutes;
        ' table entries are minute offsets for terms 1 to 24.
        tDate = 3.15569259747E+10 * (CurUnYear - 1900) / 60000# + TermsDates(iTerm - 1)
        MyDate = DateAdd(DateInterval.Minute, tDate, CDate("1899-11-22"))
        Return MyDate
    End Function
End Class
