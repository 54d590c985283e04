' Computes the value of a savings deposit from an annual rate, a start date, a principal and an
' installment amount, using one of five formulas chosen by SaveType. Get_Current_FV counts elapsed
' time up to today or the term end, whichever comes first; Get_Custom_Date_FV counts it up to a
' given date. Both turn days into months by dividing by 30 and rounding. Get_Current_Principal
' gives the matching amount paid in, and Get_Interest subtracts that from a value. Inputs that
' fail validation yield 0.
Option Strict Off
Option Explicit On
Imports ADODB
Partial Public Class clsBankSaveInfo
    Inherits clsDatabaseLink

    Public Function Get_Current_FV(ByVal y_rate, ByVal Start_Date, ByVal Period, ByVal pv_amt, ByVal pmt_amt, ByVal SaveType) As Object
        Dim a As Object
        Dim temp_date As Date
        Dim days As Integer
        Dim days_past_end As Integer
        Dim months As Integer
        Dim i As Integer
        a = 0
        ' Returns 0 here only when both amounts are non-numeric; one numeric amount is enough to
        ' continue.
        If Not IsNumeric(pv_amt) And Not IsNumeric(pmt_amt) Then Return a
        If IsNumeric(y_rate) = False Then Return a
        If IsNumeric(Period) = False Then Return a
        If y_rate * 1 < 0 Then Return a
        ' temp_date is the term end. A start of Jan 1 with Period 3 gives Apr 1. Once today passes
        ' Apr 1, days stop growing at the Jan 1 to Apr 1 span.
        temp_date = DateAdd(DateInterval.Month, Period, Start_Date)
        days_past_end = DateDiff(DateInterval.Day, temp_date, Today)
        If days_past_end * 1 > 0 Then
            days = DateDiff(DateInterval.Day, Start_Date, temp_date)
        Else
            days = DateDiff(DateInterval.Day, Start_Date, Today)
        End If
        ' A start date after today gives negative days, which returns 0.
        If days < 0 Then Return a
        ' Math.Round rounds halves to even. 95 days gives 3 months, 45 days gives 2, and 75 days
        ' also gives 2.
        months = Math.Round(days / 30, 0)
        Select Case SaveType
            Case COMPOUND_DAILY
                ' With pv 1000, rate 0.12 and 3 months: 1000*0.12*3*365/12/360 is about 30.42, so
                ' a is about 1030.42.
                a = pv_amt + ((((pv_amt * y_rate) * months) * 365) / 12) / 360
            Case COMPOUND_SIMPLE
                a = pv_amt + (((pv_amt * y_rate) * months) * 30) / 360
            Case clsBankSaveInfo.PERIOD
                If IsNumeric(pmt_amt) Then
                    ' i is the whole number of installments held in pv_amt. With pv 600 and pmt
                    ' 100, i is 6 and a = 600 + 100*0.12*7*6/24 = 621.
                    i = Int(pv_amt / pmt_amt)
                    a = (pmt_amt * i) + ((((pmt_amt * y_rate) * (1 + i)) * i) / 12) / 2
                End If
            Case COMPOUND_MONTHLY
                If months = 0 Then
                    a = 0
                Else
                    ' Interest is pv*rate*(months+1)/24. Zero months gives no interest, so a is
                    ' just pv.
                    a = (((pv_amt * y_rate) * (1 + months)) / 12) / 2
                End If
                a = (pv_amt * 1) + (a * 1)
            Case INTEREST_SIMPLE
                a = pv_amt + (((pv_amt * y_rate) * months) / 12)
        End Select
        Return a
    End Function

    Public Function Get_Custom_Date_FV(ByVal y_rate, ByVal Start_Date, ByVal Custom_Date, ByVal pv_amt, ByVal pmt_amt, ByVal SaveType) As Object
        Dim a As Object
        Dim custom_date_days As Integer
        Dim custom_date_period As Integer
        Dim i As Integer
        a = 0
        If Not IsNumeric(pv_amt) And Not IsNumeric(pmt_amt) Then Return a
        If IsNumeric(y_rate) = False Then Return a
        If y_rate * 1 < 0 Then Return a
        ' Unlike Get_Current_FV, this does not cap the span at the term end. It counts straight to
        ' Custom_Date, and a date before the start gives 0.
        custom_date_days = DateDiff(DateInterval.Day, Start_Date, Custom_Date)
        If custom_date_days < 0 Then Return a
        custom_date_period = Math.Round(custom_date_days / 30, 0)
        Select Case SaveType
            Case COMPOUND_DAILY
                a = pv_amt + ((((pv_amt * y_rate) * custom_date_period) * 365) / 12) / 360
            Case COMPOUND_SIMPLE
                a = pv_amt + (((pv_amt * y_rate) * custom_date_period) * 30) / 360
            Case PERIOD
                If IsNumeric(pmt_amt) Then
                    i = Int(pv_amt / pmt_amt)
                    a = (pmt_amt * i) + ((((pmt_amt * y_rate) * (1 + i)) * i) / 12) / 2
                End If
            Case COMPOUND_MONTHLY
                If custom_date_period = 0 Then
                    a = 0
                Else
                    a = (((pv_amt * y_rate) * (1 + custom_date_period)) / 12) / 2
                End If
                a = (pv_amt * 1) + (a * 1)
            Case INTEREST_SIMPLE
                a = pv_amt + (((pv_amt * y_rate) * custom_date_period) / 12)
        End Select
        Return a
    End Function


    Public Function Get_Current_Principal(ByVal Start_Date, ByVal Period, ByVal pv_amt, ByVal pmt_amt) As Object
        Dim a As Object
        Dim temp_date As Date
        Dim days As Integer
        Dim days_past_end As Integer
        a = 0
        If Not IsNumeric(pv_amt) And Not IsNumeric(pmt_amt) Then Return a
        ' A positive pv_amt is the principal as it stands. Otherwise principal is built from
        ' installments over the capped elapsed days.
        If IsNumeric(pv_amt) Then
            If pv_amt > 0 Then
                a = pv_amt
                Return a
            End If
        End If
        If IsDate(Start_Date) = False Then Return a
        If IsNumeric(Period) = False Then Return a
        temp_date = DateAdd(DateInterval.Month, Period, Start_Date)
        days_past_end = DateDiff(DateInterval.Day, temp_date, Today)
        If days_past_end > 0 Then
            days = DateDiff(DateInterval.Day, Start_Date, temp_date)
        Else
            days = DateDiff(DateInterval.Day, Start_Date, Today)
        End If
        If IsNumeric(pmt_amt) Then
            If pmt_amt * 1 > 0 Then
                ' pmt_amt is scaled by 12/365 per day, so pmt 100 over 365 days gives 1200.
                a = ((pmt_amt * 12) / 365) * days
            End If
        End If
        Return a
    End Function

    Public Function Get_Interest(ByVal B_FV, ByVal B_Principal) As Object
        Dim a As Object
        Dim valid As Boolean
        ' B_FV and B_Principal are meant to come from the FV and principal functions above. If
        ' either is non-numeric, the result is 0.
        valid = IsNumeric(B_FV) And IsNumeric(B_Principal)
        If valid Then
            a = B_FV - B_Principal
        Else
            a = 0
        End If
        Get_Interest = a
    End Function
End Class
