' Computes the lunar day of month, and the length of that lunar month, for a Gregorian date, and
' looks up per-year leap-month data. CalcLunarDate scans new moons in a window around the date and
' returns the day and the month length packed into one number, which lunDate then unpacks. For
' years 1901 to 2100, lunDate takes the day from ChineseLunisolarCalendar instead. The leap
' helpers read LeapMonthTable or call leapMon year by year. Option Strict Off lets the Object
' parameters and table entries take part in arithmetic through late binding.
Option Strict Off
Option Explicit On

Partial Public Class clsHuangLi

    ''求每年农历的闰月
    Private LeapMonthTable() As Object
    ''' <summary>
    ''' Indexed by eraIdx 0 to 8 in CalcLunarDate, together with EraOffsetTable and EraStepTable;
    ''' any era match reads the same slot from all three.
    ''' </summary>
    Private EraBaseTable() As Object
    Private EraOffsetTable() As Object
    Private EraStepTable() As Object

    ''' <summary>
    ''' Returns resultDay + 100 * monthDays, so day 15 of a 30-day month gives 3015. When dayx is 5,
    ''' the month index is returned instead and the length is 0. If no new moon in the window
    ''' matches, the result stays at -1.
    ''' </summary>
    Private Function CalcLunarDate(ByVal y As Object, ByVal m As Object, ByVal d As Object, Optional ByVal dayx As Object = 1) As Object
        Dim sunAnomaly As Double, moonAnomaly As Double, latArg As Double, meanPhase As Double, sunCoef As Double, baseDay As Double, jd As Double, k As Double
        Dim resultDay As Integer
        Dim jdPrev As Double, kStart As Double, jdNext As Double, kEnd As Double, radDeg As Double, monthDays As Double, daysPart As Double, centuryT As Double, dayPart As Double
        Dim timeZone As Integer
        Dim sunArg As Double, moonArg As Double, latArgK As Double, corrB As Double, newMoon As Double, newMoonDay As Double
        Dim drift As Object
        Dim corrA As Double, monthIndex As Double, dayOffset As Double, eraBase As Double, eraIdx As Double, eraCount As Double, eraStep As Double
        Dim nextSunArg As Double, nextMoonArg As Double, nextLatArg As Double
        Dim nextCorrB As Object
        Dim nextNewMoon As Double, nextNewMoonDay As Double
        Dim nextDrift As Object, nextCorrA As Object
        Dim nextIndex As Double
        Dim nextStart As Object, thisStart As Object
        Dim tVal As Double, rVal As Double, wVal As Double, xVal As Double, lastK As Double

        kBaseInit:
        Dim kBase As Double
        ' Gives the whole-number month count for the year; for y = 2000 it is Floor(1236.85) =
        ' 1236, so the later offset kBase - 1236 is 0.
        kBase = Math.Floor((y - 1900) * 12.3685)
        timeZone = 8
        resultDay = -1
        jd = JulianDayNumber(y, m, d)
        jdPrev = jd - 1
        jdNext = jd + 30
        ' kStart and kEnd bracket the new moons from the day before the date to 30 days after it.
        ' They are made relative to kBase, so kBase + k is the absolute month index used below.
        kStart = Math.Floor((jdPrev - 2451550.259) / 29.530588) + 1 - (kBase - 1236)
        kEnd = Math.Floor((jdNext - 2451550.259) / 29.530588) + 1 - (kBase - 1236)
        radDeg = 57.29577951308232
        centuryT = (y - 1899.5) / 100
        ' timeZone / 24 adds 8 hours as a fraction of a day, so the new-moon day is counted in
        ' that zone rather than at zero offset.
        meanPhase = PeriodicTerm(kBase, centuryT, 0, 0.75933, 0.0002172, 0.000000155) + 0.53058868 * kBase - 0.000837 * centuryT + timeZone / 24 + 0.5
        sunCoef = 0.1734 - 0.000393 * centuryT
        baseDay = 693595 + 29 * kBase
        ' Dividing each degree coefficient by radDeg puts these three angles in radians, as
        ' Math.Sin needs.
        sunAnomaly = PeriodicTerm(kBase, centuryT, 0.08084821133, 359.2242 / radDeg, 0.0000333 / radDeg, 0.00000347 / radDeg)
        moonAnomaly = PeriodicTerm(kBase, centuryT, 0.07171366128, 306.0253 / radDeg, -0.0107306 / radDeg, -0.00001236 / radDeg)
        latArg = PeriodicTerm(kBase, centuryT, 0.08519585128, 21.2964 / radDeg, 0.0016528 / radDeg, 0.00000239 / radDeg)
        k = kStart
        monthDays = 0
        tVal = 0
        rVal = 0
        xVal = 0
        wVal = 0

        ' Each in-range k that matches overwrites resultDay and monthDays, so the last matching
        ' new moon before the date wins.
        For k = kStart To kEnd
            sunArg = sunAnomaly + 0.507984293 * k
            moonArg = moonAnomaly + 6.73377553 * k
            latArgK = latArg + 6.818486628 * k
            ' Adds sine corrections, built from this k's three angle arguments, to the linear mean
            ' term.
            newMoon = meanPhase + 1.53058868 * k + sunCoef * Math.Sin(sunArg) - 0.4068 * Math.Sin(moonArg) + 0.0021 * Math.Sin(2 * sunArg) + 0.0161 * Math.Sin(2 * moonArg) + 0.0104 * Math.Sin(2 * latArgK) - 0.0074 * Math.Sin(sunArg - moonArg) - 0.0051 * Math.Sin(sunArg + moonArg)

            ' Clears per-iteration values so an era branch never reads a previous k's numbers.
            dayOffset = 0
            monthIndex = 0
            eraIdx = 0
            newMoonDay = 0
            eraBase = 0
            eraStep = 0
            eraCount = 0
            corrA = 0
            corrB = 0
            lastK = 0

            monthIndex = kBase + Math.Floor(k)
            eraIdx = -1
            ' The thresholds rise, so the last test passed picks the era. Index -20000, for
            ' example, passes -20563 but not -17995 and gives era 4; from -15843 up, and below
            ' -34000, the index falls back to -1, the computed path.
            If monthIndex >= -34000 Then
                eraIdx = 0
            End If
            If monthIndex >= -28769 Then
                eraIdx = 1
            End If
            If monthIndex >= -24771 Then
                eraIdx = 2
            End If
            If monthIndex >= -22447 Then
                eraIdx = 3
            End If
            If monthIndex >= -20563 Then
                eraIdx = 4
            End If
            If monthIndex >= -17995 Then
                eraIdx = 5
            End If
            If monthIndex >= -17191 Then
                eraIdx = 6
            End If
            If monthIndex >= -16201 Then
                eraIdx = 7
            End If
            If monthIndex >= -16115 Then
                eraIdx = 8
            End If
            If monthIndex >= -15843 Then
                eraIdx = -1
            End If

            ' Drift is nonzero only in era 0's range and grows linearly with the year counted from
            ' -721.
            If monthIndex >= -34000 And monthIndex < -28769 Then
                drift = 0.00269249 * (y - (-721))
            Else
                drift = 0
            End If

            If eraIdx = -1 Then
                eraBase = 0
            Else
                eraBase = EraBaseTable(eraIdx)
            End If

            If eraIdx = -1 Then
                eraStep = 0
            Else
                eraStep = EraStepTable(eraIdx)
            End If

            If eraIdx = -1 Then
                eraCount = 0
            Else
                eraCount = monthIndex + EraOffsetTable(eraIdx)
            End If

            ' Era -1 uses the sine series plus fixed day offsets; every other era uses a purely
            ' linear base + step * count schedule.
            If eraIdx = -1 Then
                newMoonDay = baseDay + 28 * k + newMoon + 1721425.0
            Else
                newMoonDay = eraBase - drift + eraStep * eraCount + 0.5
            End If

            If eraIdx = -1 Then
                corrA = GetDayCorrectionA(kBase + Math.Floor(k) + 15819)
            Else
                corrA = 0
            End If

            If eraIdx = -1 Then
                corrB = GetDayCorrectionB(kBase + Math.Floor(k))
            Else
                corrB = 0
            End If

            ' The correction lookups apply only on the computed path, so an era date's start day
            ' is the plain floor of newMoonDay.
            If eraIdx = -1 Then
                dayOffset = jd - (Math.Floor(newMoonDay) + corrA + corrB)
            Else
                dayOffset = jd - Math.Floor(newMoonDay)
            End If

            ' A month matches when the date lies 0 to 29 days after its start day.
            If k = Math.Floor(k) And dayOffset >= 0 And dayOffset <= 29 Then
                If dayx = 5 Then
                    resultDay = CInt(monthIndex)
                    monthDays = 0
                Else
                    ' Repeats the same calculation for month k + 1, so the month length comes from
                    ' the difference between two start days. It keeps the current eraIdx even when
                    ' k + 1 crosses an era threshold.
                    nextIndex = kBase + Math.Floor(k + 1)
                    If nextIndex >= -34000 And nextIndex < -28769 Then
                        nextDrift = 0.00269249 * (y - (-721))
                    Else
                        nextDrift = 0
                    End If

                    nextSunArg = sunAnomaly + 0.507984293 * (k + 1)
                    nextMoonArg = moonAnomaly + 6.73377553 * (k + 1)
                    nextLatArg = latArg + 6.818486628 * (k + 1)
                    nextNewMoon = meanPhase + 1.53058868 * (k + 1) + sunCoef * Math.Sin(nextSunArg) - 0.4068 * Math.Sin(nextMoonArg) + 0.0021 * Math.Sin(2 * nextSunArg) + 0.0161 * Math.Sin(2 * nextMoonArg) + 0.0104 * Math.Sin(2 * nextLatArg) - 0.0074 * Math.Sin(nextSunArg - nextMoonArg) - 0.0051 * Math.Sin(nextSunArg + nextMoonArg)
                    nextNewMoonDay = 0

                    If eraIdx = -1 Then
                        nextNewMoonDay = baseDay + 28 * (k + 1) + nextNewMoon + 1721425.0
                    Else
                        nextNewMoonDay = eraBase - nextDrift + eraStep * (eraCount + 1) + 0.5
                    End If

                    If eraIdx = -1 Then
                        nextCorrA = GetDayCorrectionA(kBase + Math.Floor(k) + 15819 + 1)
                    Else
                        nextCorrA = 0
                    End If

                    If eraIdx = -1 Then
                        nextCorrB = GetDayCorrectionB(kBase + Math.Floor(k) + 1)
                    Else
                        nextCorrB = 0
                    End If

                    If eraIdx = -1 Then
                        nextStart = Math.Floor(nextNewMoonDay) + nextCorrA + nextCorrB
                    Else
                        nextStart = Math.Floor(nextNewMoonDay)
                    End If

                    If eraIdx = -1 Then
                        thisStart = Math.Floor(newMoonDay) + corrA + corrB
                    Else
                        thisStart = Math.Floor(newMoonDay)
                    End If

                    rVal = FracPart(newMoonDay)
                    lastK = k
                    ' dayOffset 0 is the first day of the lunar month, hence the + 1.
                    resultDay = CInt(dayOffset + 1)
                    monthDays = nextStart - thisStart
                    ' These two indices sit one below the era thresholds -24771 and -22447. There,
                    ' k + 1 belongs to the next era but was computed with this era's values, so
                    ' the length is fixed at 29 instead.
                    If monthIndex = -24772 Or monthIndex = -22448 Then
                        monthDays = 29
                    End If
                End If
            End If
        Next k

        dayPart = resultDay
        daysPart = monthDays
        ' Packs the month length into the hundreds so a single return value carries both numbers.
        CalcLunarDate = dayPart + daysPart * 100
    End Function

    Public Function CalcTotalLeapM(ByVal EndY As Long) As Object
        Dim total As Long
        Dim L As Long
        Dim is_biger As Boolean

        total = 0
        ' Years above 10001 give 0. Otherwise the count is the number of years from -4799 through
        ' EndY inclusive whose leapMon is not 0.
        is_biger = (EndY > 10001)
        If is_biger Then
            CalcTotalLeapM = total
        Else
            ' Makes one leapMon call per year, so cost grows with EndY; an EndY below -4799 runs
            ' no iterations and returns 0.
            For L = -4799 To EndY
                If leapMon(L) <> 0 Then
                    total = total + 1
                End If
            Next L
            CalcTotalLeapM = total
        End If
    End Function

    Public Function lunDate(ByVal y As Object, ByVal m As Object, ByVal d As Object) As Object
        Dim lDate As Object

        ' The new-moon correction tables are blank: for the dates it covers, the lunar day comes
        ' from ChineseLunisolarCalendar.
        Dim cal As New Globalization.ChineseLunisolarCalendar()
        ' Multiplying by 1 forces the Object year to a number before comparing; AndAlso builds the
        ' DateSerial check only for years in range.
        If y * 1 >= 1901 And y * 1 <= 2100 AndAlso DateSerial(y, m, d) >= cal.MinSupportedDateTime Then
            Return cal.GetDayOfMonth(DateSerial(y, m, d))
        End If
        ' With dayx 1, the packed result holds day + 100 * length.
        lDate = CalcLunarDate(y, m, d, 1)
        ' Keeps only the last two digits, so 3015 becomes day 15.
        lDate = lDate - Math.Floor(lDate / 100) * 100
        lunDate = lDate
    End Function

    Public Function leapNum(ByVal y As Long) As Object
        Dim T1 As Long
        Dim leap As Boolean

        T1 = 0
        ' Years outside -1187 to 2302 give 0 without touching the table.
        leap = (y <= 2302 And y >= -1187)
        If leap Then
            ' The offset puts year -1187 at index 0 and year 2302 at index 3489.
            T1 = LeapMonthTable(y + 1187)
        End If
        leapNum = T1
    End Function
End Class
