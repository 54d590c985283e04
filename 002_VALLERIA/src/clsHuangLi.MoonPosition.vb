' Finds the moment at which the Moon's apparent longitude leads the Sun's by a given angle W, by
' refining a linear first guess with corrections computed from the Moon's and Sun's series. The
' precise solver tightens the series truncation at each step and divides by the actual speed
' difference. The fast solver uses one correction and short closed-form expressions.
' MoonSeriesCalc holds the shared arithmetic, drawing coefficients from MoonSeriesTables after
' InitArrays. A biorhythm sine over a day difference is also computed here.
Imports Microsoft.VisualBasic.CompilerServices

Partial Public Class clsHuangLi
    ''' <summary>
    ''' Scale between radians and arcseconds: the series sums in arcseconds and divides by it on
    ''' return.
    ''' </summary>
    Private ArcSecPerRadian As Object

    'Time at which the Moon-Sun longitude difference reaches W
    Private Function MoonSunAngleToTime(ByVal W)
        Dim t, v As Double
        ' Mean Moon-Sun rate, used until the true speed difference is known.
        v = 7771.37714500204
        t = (W + 1.08472) / v
        ' The first pass uses only 3 Moon and 3 Sun terms, since the guess is still rough.
        t += (W - MoonSunAngle(t, 3, 3)) / v
        v = MoonSpeed(t) - SunSpeed(t)
        ' The refinement divides by the current speed difference and raises the term counts each
        ' pass; -1 requests every Moon term.
        t += (W - MoonSunAngle(t, 20, 10)) / v
        t += (W - MoonSunAngle(t, -1, 60)) / v
        MoonSunAngleToTime = t
    End Function

    'Apparent longitude difference between Moon and Sun
    Private Function MoonSunAngle(ByVal T, ByVal moonTerms, ByVal sunTerms)
        ' Adding PI to the Sun side offsets the difference by half a turn.
        MoonSunAngle = MoonLon(T, moonTerms) + MoonLonAberration(T) - (EarthLon(T, sunTerms) + gxc_sunLon(T) + Math.PI)
    End Function

    'Moon's angular speed
    Private Function MoonSpeed(ByVal T)
        Dim v As Double
        v = 8399.71 - 914 * Math.Sin(0.7848 + 8328.691425 * T + 0.0001523 * T * T)
        v -= 179 * Math.Sin(2.543 + 15542.7543 * T) + 160 * Math.Sin(0.1874 + 7214.0629 * T) _
            + 62 * Math.Sin(3.14 + 16657.3828 * T) + 34 * Math.Sin(4.827 + 16866.9323 * T) _
            + 22 * Math.Sin(4.9 + 23871.4457 * T) + 12 * Math.Sin(2.59 + 14914.4523 * T) _
            + 7 * Math.Sin(0.23 + 6585.7609 * T) + 5 * Math.Sin(0.9 + 25195.624 * T) _
            + 5 * Math.Sin(2.32 - 7700.3895 * T) + 5 * Math.Sin(3.88 + 8956.9934 * T) _
            + 5 * Math.Sin(0.49 + 7771.3771 * T)
        MoonSpeed = v
    End Function

    'Aberration of the Moon's longitude
    Private Function MoonLonAberration(ByVal T)
        ' A constant, independent of T.
        MoonLonAberration = -0.0000034
    End Function

    'Moon's ecliptic longitude
    Private Function MoonLon(ByVal T, ByVal termCount)
        MoonLon = MoonSeriesCalc(0, T, termCount)
    End Function

    'Evaluates one of the Moon's series tables
    Private Function MoonSeriesCalc(ByVal xt, ByVal T, ByVal termCount)
        Dim sum As Double
        Dim series, i, j, count, table
        Dim t2, t3, t4, t5, tn, dt, lon As Double
        InitArrays()
        table = MoonSeriesTables(xt)
        lon = 0
        tn = 1
        t2 = T * T
        t3 = t2 * T
        t4 = t3 * T
        t5 = t4 * T
        dt = T - 10
        If xt = 0 Then
            ' Only table 0 gets the mean longitude: a radian polynomial converted to arcseconds,
            ' plus a term already in arcseconds.
            lon += (3.81034409 + 8399.684730072 * T - 0.00003319 * t2 + 0.0000000311 * t3 - 0.0000000002033 * t4) * ArcSecPerRadian
            lon += 5028.792262 * T + 1.1124406 * t2 + 0.00007699 * t3 - 0.000023479 * t4 - 0.0000000178 * t5
            ' Extra correction, applied only when T exceeds 10.
            If dt > 0 Then
                lon += -0.866 + 1.43 * dt + 0.054 * dt * dt
            End If
        End If
        ' Rescales the powers to match how the tables store their higher-order coefficients.
        t2 /= 10000
        t3 /= 100000000
        t4 /= 100000000
        ' Each term uses 6 table entries, so termCount 20 means 120 entries; a negative value
        ' takes all of table(0).
        termCount = termCount * 6
        If termCount < 0 Then termCount = UBound(table(0)) + 1
        For i = 0 To UBound(table)
            series = table(i)
            ' Each later series gets the same fraction of its own length: 120 of 600 entries in
            ' table(0) gives about 60 of a 300-entry series.
            count = NewLateBinding.LateGet(Nothing, GetType(Math), "", New Object() {termCount * (UBound(series) + 1) / (UBound(table(0)) + 1) + 0.5}, Nothing, Nothing, Nothing)
            ' Series after the first get one extra term, capped at the series length below.
            If i Then count = count + 6
            If count >= UBound(series) + 1 Then count = UBound(series) + 1
            sum = 0
            For j = 0 To count - 1 Step 6
                sum += series(j) * Math.Cos(series(j + 1) + T * series(j + 2) + t2 * series(j + 3) + t3 * series(j + 4) + t4 * series(j + 5))
            Next
            ' Series i is weighted by T to the power i.
            lon += sum * tn
            tn *= T
        Next
        ' Table 2 is returned unconverted.
        If xt <> 2 Then lon /= ArcSecPerRadian
        MoonSeriesCalc = lon
    End Function

    'Faster, less precise version of MoonSunAngleToTime
    Private Function MoonSunAngleToTimeFast(ByVal W)
        Dim angle As Double
        Dim t, t2, v As Double
        v = 7771.37714500204
        t = (W + 1.08472) / v
        t2 = t * t
        ' One correction with the leading periodic terms stands in for the first iteration.
        t -= (-0.00003309 * t2 + 0.10976 * Math.Cos(0.784758 + 8328.6914246 * t + 0.000152292 * t2) _
            + 0.02224 * Math.Cos(0.1874 + 7214.0628654 * t - 0.00021848 * t2) _
            - 0.03342 * Math.Cos(4.669257 + 628.307585 * t)) / v
        angle = MoonLon(t, 20) - (4.8950632 + 628.3319653318 * t + 0.000005297 * t * t _
            + 0.0334166 * Math.Cos(4.669257 + 628.307585 * t) + 0.0002061 * Math.Cos(2.67823 + 628.307585 * t) * t _
            + 0.000349 * Math.Cos(4.6261 + 1256.61517 * t) - 20.5 / ArcSecPerRadian)
        ' Truncated speed difference, used for a single final step.
        v = 7771.38 - 914 * Math.Sin(0.7848 + 8328.691425 * t + 0.0001523 * t * t) _
            - 179 * Math.Sin(2.543 + 15542.7543 * t) - 160 * Math.Sin(0.1874 + 7214.0629 * t)
        t += (W - angle) / v
        MoonSunAngleToTimeFast = t
    End Function

    'Biorhythm value between two dates; kind 1, 2 or 3 selects the cycle
    Private Function BiorhythmValue(ByVal year1, ByVal month1, ByVal day1, ByVal year2, ByVal month2, ByVal day2, ByVal kind)
        Dim cycles() As Integer = {33, 23, 28}
        Dim days As Object = WPwfv9cNOe(year1, month1, day1, 0, 0, 0, 8) - WPwfv9cNOe(year2, month2, day2, 0, 0, 0, 8)
        ' Kind selects the cycle, 1→33, 2→23, 3→28 days; a 46-day gap with kind 2 is two full
        ' cycles, giving sin(4π)=0.
        BiorhythmValue = Math.Sin(days * 2 * Math.PI / cycles(kind - 1))
    End Function
End Class
