' Finds, for a calendar date, its day within the lunar month and a text for a new moon, quarter or
' full moon falling on that date, with times shifted eight hours and corrected by dT_T. rsys steps
' a lunation index in quarter-lunation increments across about a month around the date. On each
' whole step GetNewMoonJd dates that lunation's new moon to fix the lunar day. On quarter steps a
' short periodic series decides which phases lie within two days of the date, and GetMoonPhaseJd
' supplies their exact instants.
Partial Public Class clsHuangLi

    ''' <summary>
    ''' d counts lunations, so d*2π is a phase angle, and the returned century count times 36525
    ''' gives days from the J2000 epoch.
    ''' </summary>
    Private Function GetNewMoonJd(ByVal d)
        Dim result
        Dim jc As Double
        Dim secs As Double
        Dim angle As Double

        angle = d * Math.PI * 2
        jc = MoonPhaseApprox(angle) * 36525
        jc = jc - dT_T(jc) + 8 / 24
        ' Adding 0.5 turns the noon-based day count into seconds past midnight. For jc = 100.49,
        ' (100.99 mod 1)*86400 is about 85536, which is above 84600, so the exact series is used.
        ' A negative jc yields a negative remainder and also takes the exact path.
        secs = ((jc + 0.5) Mod 1) * 86400
        ' Within half an hour of midnight a small error in the approximate series could move the
        ' new moon to the neighbouring day.
        If secs < 1800 Or secs > 84600 Then
            jc = MoonPhaseExact(angle) * 36525 - dT_T(jc) + 8 / 24
        End If
        ' The extra 0.5 makes the integer part step at local midnight, which rsys relies on when
        ' it floors nmJd.
        result = jc + 2451545 + 0.5
        Return result
    End Function

    ''' <summary>
    ''' e is the phase in degrees (0, 90, 180 or 270 here), added to d as a fraction of a lunation.
    ''' This method always uses the exact series.
    ''' </summary>
    Private Function GetMoonPhaseJd(ByVal d, ByVal e)
        Dim jd As Double
        Dim result
        Dim t As Double

        t = MoonPhaseExact((d + e / 360) * 2 * Math.PI)
        jd = jd + (t * 36525 + 2451545 + 8 / 24 - dT_T(t * 36525) + 0.5)
        result = jd
        Return result
    End Function

    Public Function rsys(ByVal y, ByVal m, ByVal d)
        Dim result
        Dim info As String
        Dim eclipseType As String
        Dim jT As Double, kBase As Double, rad As Double
        Dim timeZone As Integer
        Dim phaseFrac As Double, coefM As Double, dayBase As Double
        Dim sunM0 As Double, moonM0 As Double, moonF0 As Double
        Dim jdDate As Double, jdStart As Double, jdEnd As Double
        Dim kStart As Double, kEnd As Double
        Dim lunarDay As Double
        Dim newMoonTime As Double, firstQuarterTime As Double, fullMoonTime As Double, lastQuarterTime As Double
        Dim firstQuarterDay As Double, fullMoonDay As Double, lastQuarterDay As Double
        Dim kk As Double, kInt As Double
        Dim sunM As Double, moonM As Double, moonF As Double
        Dim lunation As Double, lunation2000 As Double, adjust As Double
        Dim nmJd, dayOffset
        Dim corr As Double, approxJd As Double
        Dim fqJd, fmJd, lqJd
        Dim eclQ As Double, eclP As Double, gamma As Double, eclU As Double
        Dim dayIdx As Double

        InitConstants()
        jT = (y - 1899.5) / 100
        ' kBase is whole lunations from 1900 to the year. For y = 2024, 124*12.3685 = 1533.694
        ' gives 1533.
        kBase = Math.Floor((y - 1900) * 12.3685)
        rad = 57.29577951308232
        timeZone = 8
        phaseFrac = MoonArgument(kBase, jT, 0, 0.75933, 0.0002172, 1.55E-07) + 0.53058868 * kBase - 0.000837 * jT + timeZone / 24 + 0.5
        coefM = 0.1734 - 0.000393 * jT
        dayBase = 693595 + 29 * kBase
        ' Starting angles in radians for lunation kBase. The loop advances each linearly per
        ' lunation.
        sunM0 = MoonArgument(kBase, jT, 0.08084821133, 359.2242 / rad, 3.33E-05 / rad, 3.47E-06 / rad)
        moonM0 = MoonArgument(kBase, jT, 0.07171366128, 306.0253 / rad, -0.0107306 / rad, -1.236E-05 / rad)
        moonF0 = MoonArgument(kBase, jT, 0.08519585128, 21.2964 / rad, 0.0016528 / rad, 2.39E-06 / rad)
        jdDate = DateToJd(y, m, d)
        jdStart = jdDate - 1
        jdEnd = jdDate + 30
        ' Lunation indices whose new moons bracket the window from one day before the date to
        ' thirty days after it, rebased so that kk counts from kBase.
        kStart = Math.Floor((jdStart - 2451550.259) / 29.530588) + 1 - (kBase - 1236)
        kEnd = Math.Floor((jdEnd - 2451550.259) / 29.530588) + 1 - (kBase - 1236)
        eclipseType = ""
        ' -1 stays when no new moon lies 0 to 29 days before the date.
        lunarDay = -1
        newMoonTime = 0
        firstQuarterDay = 0
        firstQuarterTime = 0
        fullMoonDay = 0
        fullMoonTime = 0
        lastQuarterDay = 0
        lastQuarterTime = 0

        ' 0.25 is exact in binary and kStart is whole, so the equality tests on kk below are
        ' exact.
        For kk = kStart To kEnd Step 0.25
            sunM = sunM0 + 0.507984293 * kk
            moonM = moonM0 + 6.73377553 * kk
            moonF = moonF0 + 6.818486628 * kk

            If kk = Math.Floor(kk) Then
                lunation = kBase + Math.Floor(kk)
                lunation2000 = lunation - 1237
                adjust = 0
                ' For these two lunations the new-moon day moves one day later, and its time is
                ' shown as 0.0001 rather than computed.
                If lunation = 1951 Or lunation = 2444 Then
                    adjust = 1
                End If
                nmJd = GetNewMoonJd(lunation2000) + adjust
                ' Loop order is ascending, so the last match is the latest new moon on or before
                ' the date. A new moon floored to 2460400 and a date of 2460410 give lunarDay 11.
                dayOffset = jdDate - Math.Floor(nmJd)
                If kk = Math.Floor(kk) And dayOffset >= 0 And dayOffset <= 29 Then
                    kInt = Math.Floor(kk)
                    lunarDay = dayOffset + 1
                End If
            End If

            ' kInt is the lunation holding the date; only it and its three quarter steps are
            ' evaluated.
            If kk = kInt Or kk = kInt + 0.25 Or kk = kInt + 0.5 Or kk = kInt + 0.75 Then
                corr = phaseFrac + 1.53058868 * kk + coefM * Math.Sin(sunM) - 0.4068 * Math.Sin(moonM) + 0.0021 * Math.Sin(2 * sunM) + 0.0161 * Math.Sin(2 * moonM) + 0.0104 * Math.Sin(2 * moonF) - 0.0074 * Math.Sin(sunM - moonM) - 0.0051 * Math.Sin(sunM + moonM)
                approxJd = dayBase + 28 * kk + corr + 1721425

                If kk = kInt And lunarDay = 1 Then
                    If adjust = 0 Then
                        newMoonTime = JdToHour(GetMoonPhaseJd(lunation2000, 0))
                    Else
                        newMoonTime = 0.0001
                    End If
                End If

                If kk = kInt + 0.25 And Math.Abs(jdDate - Math.Floor(approxJd)) < 2 Then
                    fqJd = GetMoonPhaseJd(lunation2000, 90)
                    firstQuarterTime = JdToHour(fqJd)
                    ' jdDate - lunarDay + 1 equals the floored new-moon day, so this is the lunar
                    ' day of the quarter. A quarter seven days after new moon gives 8.
                    firstQuarterDay = Math.Floor(fqJd) - (jdDate - lunarDay + 1) + 1
                End If

                If kk = kInt + 0.5 And Math.Abs(jdDate - Math.Floor(approxJd)) < 2 Then
                    fmJd = GetMoonPhaseJd(lunation2000, 180)
                    fullMoonTime = JdToHour(fmJd)
                    fullMoonDay = Math.Floor(fmJd) - (jdDate - lunarDay + 1) + 1
                End If

                If kk = kInt + 0.75 And Math.Abs(jdDate - Math.Floor(approxJd)) < 2 Then
                    lqJd = GetMoonPhaseJd(lunation2000, 270)
                    lastQuarterTime = JdToHour(lqJd)
                    lastQuarterDay = Math.Floor(lqJd) - (jdDate - lunarDay + 1) + 1
                End If

                ' And binds tighter than Or, so this tests new-moon day at a whole step or
                ' full-moon day at a half step.
                If lunarDay = 1 And kk = kInt Or lunarDay = fullMoonDay And kk = kInt + 0.5 Then
                    If Math.Abs(Math.Sin(moonF)) <= 0.36 Then
                        eclQ = 5.19595 - 0.0048 * Math.Cos(sunM) + 0.002 * Math.Cos(2 * sunM) - 0.3283 * Math.Cos(moonM) - 0.006 * Math.Cos(sunM + moonM) + 0.0041 * Math.Cos(sunM - moonM)
                        eclP = 0.207 * Math.Sin(sunM) + 0.0024 * Math.Sin(2 * sunM) - 0.039 * Math.Sin(moonM) + 0.0115 * Math.Sin(2 * moonM) - 0.0073 * Math.Sin(sunM + moonM) - 0.0067 * Math.Sin(sunM - moonM) + 0.0117 * Math.Sin(2 * moonF)
                        gamma = Math.Abs(eclQ * Math.Sin(moonF) + eclP * Math.Cos(moonF))
                        eclU = 0.0059 + 0.0046 * Math.Cos(sunM) - 0.0182 * Math.Cos(moonM) + 0.0004 * Math.Cos(2 * moonM) - 0.0005 * Math.Cos(sunM + moonM)
                        If gamma - eclU <= 1.5572 Then
                            eclipseType = ""
                            ' Whole steps keep the outer assignment; other steps choose by gamma +
                            ' eclU.
                            If Not (kk = Math.Floor(kk)) Then
                                If gamma + eclU >= 1.0129 Then
                                    eclipseType = ""
                                Else
                                    eclipseType = ""
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        Next kk

        If y = 1924 And m = 3 And d = 5 Then
            eclipseType = ""
        End If

        info = ""
        dayIdx = Int(lunarDay)
        ' The new-moon branch wins over phase matches. A lunarDay of -1 matches no branch because
        ' unset phase days are 0.
        If dayIdx = 1 Or dayIdx = 101 Or dayIdx = 201 Then
            info = "" & FormatHour(newMoonTime) & "" & eclipseType
        ElseIf dayIdx = firstQuarterDay Then
            info = "" & FormatHour(firstQuarterTime)
        ElseIf dayIdx = fullMoonDay Then
            info = "" & FormatHour(fullMoonTime) & "" & eclipseType
        ElseIf dayIdx = lastQuarterDay Then
            info = "" & FormatHour(lastQuarterTime) & ""
        End If

        result = info
        Return result
    End Function

End Class
