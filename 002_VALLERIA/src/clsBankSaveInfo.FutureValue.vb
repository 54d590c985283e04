Partial Public Class clsBankSaveInfo
    Inherits clsDatabaseLink

#Region "GET ACCOUNT INFO"
    ''' <summary>
    ''' GET ACCOUNT INFO
    ''' </summary>
    Public Function Get_Bank_Account_No_Info(ByVal Account_Id) As Object
        ' Returns the first nine fields of the matching account row joined by eight "|"
        ' separators. When the id is empty or no row matches, RecordData is returned unchanged.
        Dim Account_Info, RecordData
        RecordData = ""
        If IsEmptyValue(Account_Id) Then
            Return RecordData
        End If
        Account_Info = Get_Sql_Text("Bank_Account_No_Info")
        ' Single quotes in the id are doubled so the value stays inside the SQL string literal.
        Account_Info &= " where Account_Id='" & Replace(CStr(Account_Id), "'", "''") & "'"
        Rs = QueryExt(Account_Info)
        If Not Rs.EOF Then
        RecordData &= Rs.Fields(0).Value & "|"
        RecordData &= Rs.Fields(1).Value & "|"
        RecordData &= Rs.Fields(2).Value & "|"
        RecordData &= Rs.Fields(3).Value & "|"
        RecordData &= Rs.Fields(4).Value & "|"
        RecordData &= Rs.Fields(5).Value & "|"
        RecordData &= Rs.Fields(6).Value & "|"
        RecordData &= Rs.Fields(7).Value & "|"
        RecordData &= Rs.Fields(8).Value
        End If
        Rs.Close()
        Rs = Nothing
        Call DbDisconnect()
        Return RecordData
    End Function
#End Region

#Region "0"

#Region "NOMINAL CALCUATION"
    ''' <summary>
    ''' NOMINAL CALCUATION
    ''' </summary>
    Public Function nominal(ByVal effect_rate, ByVal npery) As Object
        ' Converts an effective annual rate into the nominal rate compounded npery times a year,
        ' npery*((1+r)^(1/npery)-1). For example, 0.1025 with npery 2 gives (1.05-1)*2 = 0.10.
        ' Non-numeric input, a rate of 0 or less, or npery below 1 returns 0.
        Dim RV, ly
        RV = 0
        If Not IsNumeric(effect_rate) Or Not IsNumeric(npery) Then
            Return RV
        End If
        If effect_rate * 1 <= 0 Or npery * 1 < 1 Then
            Return RV
        End If
        ly = 1 / npery
        RV = ((1 + effect_rate) ^ ly - 1) * npery
        Return RV
    End Function
#End Region

#Region "GET FV"
    ''' <summary>
    ''' GET FV
    ''' </summary>
    Public Function Get_FV(ByVal y_rate, ByVal Period, ByVal pv_amt, ByVal pmt_amt, ByVal SaveType) As Object
        ' Returns the maturity amount for a deposit type using simple interest on an annual rate,
        ' with Period in months. Invalid input returns 0, and so does a type not listed in the
        ' Select.
        Dim RV
        RV = 0
        If Not IsNumeric(y_rate) Or Not IsNumeric(Period) Then
            Return RV
        End If
        If Not IsNumeric(pv_amt) And Not IsNumeric(pmt_amt) Then
            Return RV
        End If
        If y_rate * 1 < 0 Then
            Return RV
        End If
        If Period * 1 <= 0 Then
            Return RV
        End If
        Select Case SaveType
            Case "活期"
                ' Converts months to days at 365/12 per month over a 360-day year. For example,
                ' 1000 at 0.0035 for 12 months gives about 1003.55.
                RV = pv_amt + pv_amt * y_rate * Period * 365 / 12 / 360
            Case "整存整取"
                ' Counts 30-day months over a 360-day year, which is Period/12 years of interest.
                RV = pv_amt + pv_amt * y_rate * Period * 30 / 360
            Case "零存整取"
                If Not IsNumeric(pmt_amt) Then
                    Return RV
                End If
                ' Principal pmt*Period plus interest on the average balance,
                ' pmt*rate*(1+Period)*Period/24. For example, 100 a month at 0.024 for 12 months
                ' gives 1200 + 15.6 = 1215.6.
                RV = pmt_amt * Period + pmt_amt * y_rate * (1 + Period) * Period / 12 / 2
            Case "整存零取"
                RV = pv_amt * y_rate * (1 + Period) / 12 / 2
                ' Multiplying by 1 makes the sum numeric even when the arguments arrive as text.
                RV = pv_amt * 1 + RV * 1
            Case "存本取息"
                ' Simple interest for Period/12 years on the principal.
                RV = pv_amt + pv_amt * y_rate * Period / 12
        End Select
        Return RV
    End Function
#End Region

#Region "GET Principal"
    ''' <summary>
    ''' GET Principal
    ''' </summary>
    Public Function Get_Principal(ByVal pv_amt, ByVal pmt_amt, ByVal Period) As Object
        ' A positive installment takes priority and gives pmt*Period, so 100 over 12 months gives
        ' 1200. Otherwise a positive lump sum is returned as is. Anything else returns 0.
        Dim RV
        RV = 0
        If Not IsNumeric(pv_amt) And Not IsNumeric(pmt_amt) Then
            Return RV
        End If
        If Not IsNumeric(Period) Then
            Return RV
        End If
        If Period * 1 <= 0 Then
            Return RV
        End If
        If IsNumeric(pmt_amt) AndAlso pmt_amt * 1 > 0 Then
            RV = pmt_amt * Period
        ElseIf IsNumeric(pv_amt) AndAlso pv_amt * 1 > 0 Then
            RV = pv_amt
        End If
        Return RV
    End Function
#End Region

#End Region

End Class
