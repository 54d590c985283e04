' Converts Gregorian dates into traditional Chinese calendar labels: the zodiac animal, the solar
' term falling on a date, the stem-branch name of a year, and an era name. Two routes find solar
' terms. One reads a per-term data file line by line according to the year. The other adds minute
' offsets to a fixed starting moment. The lunar helpers depend on the class arrays (lunarInfoData,
' lunarInfo, BitIsOn, mDayOfMonth) being sized and, where read, filled before they are called. The
' stem, branch and animal arrays are only indexed here, never filled.
Imports System
Imports System.IO


Partial Public Class clsConvertAndCalcDate
    '节气
    Dim solarTerm() As Object = {"小寒", "大寒", "立春", "雨水", "惊蛰", "春分", "清明", "谷雨", "立夏", "小满", "芒种", "夏至",
        "小暑", "大暑", "立秋", "处暑", "白露", "秋分", "寒露", "霜降", "立冬", "小雪", "大雪", "冬至"}
    ''' <summary>
    ''' Paired by index with solarTerm. Entry i is the minute offset of term i within a year,
    ''' measured from the starting moment used in lSolarTerm_bak.
    ''' </summary>
    Dim SolarTermsDate() As Object = {0, 21208, 42467, 63836, 85337, 107014, 128867, 150921, 173149,
        195551, 218072, 240693, 263343, 285989, 308563, 331033, 353350, 375494, 397447, 419210, 440795,
        462224, 483532, 504758}
    '生肖
    Dim Shengxiao() As Object
    '天干
    Dim Tiangan() As Object
    '地支
    Dim Dizhi() As Object
    '数据变量
    Dim mDayOfMonth() As Object, lunarInfoData() As Object
    '数据常量
    Dim lunarInfo(), BitIsOn() As Long

    '*************************************************************************
    '功能:获取生肖
    '入口:日期 myDate == Date
    '出口:生肖 == String
    '*************************************************************************
    Public Function Get_Sheng_Xiao(ByVal myDate)
        '以1900年1月1日为基点，按十二生肖查询。
        Dim X As Object
        Dim T_Sheng_Xiao As Object
        Dim Myerr As Boolean
        Dim ModuLus As Integer

        Get_Sheng_Xiao = ""
        T_Sheng_Xiao = ""
        ' A value that is not a date leaves the result as an empty string.
        Myerr = Not IsDate(myDate)   '非 DATE 类型拦截

        If Not Myerr Then      'Date类型拦截－－－－－－－－－－－－－－－－－－－－－－
            X = Common.PublicModule.dateCalc.copyDatedif(DateSerial(1900, 1, 1), CDate(myDate), "")
            ' For example, a difference of 12 gives a remainder of 0, which selects 猪. A negative
            ' difference gives a negative remainder, which matches no case and returns an empty
            ' string.
            ModuLus = X Mod 12
            Select Case ModuLus
                Case 0
                    T_Sheng_Xiao = "猪"
                Case 1
                    T_Sheng_Xiao = "鼠"
                Case 2
                    T_Sheng_Xiao = "牛"
                Case 3
                    T_Sheng_Xiao = "虎"
                Case 4
                    T_Sheng_Xiao = "兔"
                Case 5
                    T_Sheng_Xiao = "龙"
                Case 6
                    T_Sheng_Xiao = "蛇"
                Case 7
                    T_Sheng_Xiao = "马"
                Case 8
                    T_Sheng_Xiao = "羊"
                Case 9
                    T_Sheng_Xiao = "猴"
                Case 10
                    T_Sheng_Xiao = "鸡"
                Case 11
                    T_Sheng_Xiao = "狗"
            End Select
            Get_Sheng_Xiao = T_Sheng_Xiao
        End If '------------------------------------------------------------------------
    End Function

    '节气读取----------------------------
    '*************************************************************************
    '功能:读取节气数据文件，返回当日节气及时间
    '入口:日期 myDate
    '出口:中文节气 mSolarTerm
    Public Function lSolarTerm_File_bak(ByVal myDate) As String '（入口My当日－－出口My当日节气）
        Dim mSolarTerm As String = ""
        Dim PathTxtfile As String
        Dim myMoOE As Long
        Dim myDOE, myYear, mFile, ju, d, D1, s As Object
        Dim sa() As Object
        Dim sr As StreamReader
        Dim error_Boolean As Boolean
        Dim ifFile As Boolean

        Try
            error_Boolean = Not IsDate(myDate)
            If error_Boolean Then
                Return mSolarTerm
            End If

            '当前月份
            myMoOE = Month(CDate(myDate))
            myYear = Year(CDate(myDate))
            myDOE = DateAndTime.Day(CDate(myDate))

            ' Years above 5000 return an empty string before any file is touched.
            If myYear > 5000 Then
                Return mSolarTerm
            End If

            PathTxtfile = Common.PublicModule.xiangdui & "资料\SolerTermsData.txt"
            '按月份与日期(15日为界)选定节气数据文件
            If myMoOE = 1 Then
                If myDOE < 15 Then
                    mFile = CStr(22) & ""
                Else
                    mFile = CStr(23) & ""
                End If
            Else
                If myDOE < 15 Then
                    mFile = Format((myMoOE - 2) * 2, "") & ""
                Else
                    mFile = Format((myMoOE - 2) * 2 + 1, "") & ""
                End If
            End If
            PathTxtfile = PathTxtfile & mFile

            ifFile = Not File.Exists(PathTxtfile)
            If ifFile Then
                MsgBox("计算错误", MsgBoxStyle.Exclamation, "")
                Return mSolarTerm
            End If

            sr = File.OpenText(PathTxtfile) '----------path為txt檔路徑
            s = sr.ReadToEnd '节气日期文本数据
            sr.Close()
            sa = Split(s, Environment.NewLine)
            D1 = sa(myYear) '按年份取数据行

            ' Seconds are folded into minutes and rounded. The time is shown as hour:minute
            ' without zero padding, for example 7:5.
            Dim tRound As DateTime = TimeSerial(Hour(D1), CInt(Math.Round(Minute(D1) + Second(D1) / 60, 0)), 0)
            d = Hour(tRound) & ":" & Minute(tRound) '秒小于60 四舍五入
            D1 = DateSerial(Year(D1), Month(D1), DateAndTime.Day(D1))

            '节气序号
            ju = CDbl(Left(mFile, 2)) * 1 + 2
            If ju = 24 Then
                ju = 0
            End If
            If ju = 25 Then
                ju = 1
            End If

            ' A name and time are returned only when the stored date is the same day as the input.
            ' Otherwise the result stays empty.
            If DateDiff(DateInterval.Day, D1, myDate) = 0 Then
                mSolarTerm = solarTerm(ju) & "" & d & ""
            End If
        Catch ex As Exception
            ' Any exception is shown in a message box and the function returns an empty string.
            MsgBox("Error: " & ex.Message, MsgBoxStyle.Exclamation, "节气计算")
        End Try

        Return mSolarTerm
    End Function 'myDate

    '按公式计算当日节气
    Public Function lSolarTerm_bak(ByVal myDate) As String '（入口My当日－－出口My当日节气）
        Dim myUtc As DateTime
        Dim I As Long
        Dim d As DateTime
        Dim k As Double
        Dim rslt As String
        Dim newYear As Long
        Dim error_Boolean As Boolean

        '1900年1月6日为小寒，这是己知的算法起算日
        myUtc = #1/6/1900 2:05:00 AM#

        '当前年份
        newYear = Year(CDate(myDate))

        rslt = ""

        For I = 1 To 24
            ' The whole-year step is 525948.76 minutes times the years since 1900, plus this
            ' term's offset. The sum is added to the 1900 starting moment and then cut to a date.
            k = 525948.76 * (newYear - 1900) + SolarTermsDate(I - 1)
            d = DateAdd(DateInterval.Minute, k, myUtc)
            d = DateSerial(Year(d), Month(d), DateAndTime.Day(d))
            '当日与节气日比较
            error_Boolean = Math.Abs(DateDiff(DateInterval.Day, d, CDate(myDate))) = 0
            If error_Boolean Then
                '赋值节气
                rslt = CStr(solarTerm(I - 1))
                ' The first term whose date matches wins, and the remaining terms are skipped.
                Exit For
            End If
        Next
        lSolarTerm_bak = rslt
    End Function


    '方法:将数字变成 干支
    Public Function GanZhi(ByVal num As Long) As String
        Dim mGanzhi As String
        Dim ju As Long
        ' The 60-year cycle is counted from 1864. With num = 1864, ju is 0 and the result is
        ' Tiangan(0) & Dizhi(0). With num = 1865, ju is 1 and both arrays are read at index 1.
        ju = (num - 1864) Mod 60

        mGanzhi = Tiangan(ju Mod 10) & Dizhi(ju Mod 12)
        GanZhi = mGanzhi
    End Function

    '获取生肖
    Public Function YearAttribute(ByVal Y As Long) As String
        ' Year 1900 maps to index 0, and each later year moves one place through the 12 entries.
        YearAttribute = Shengxiao(((Y - 1900) Mod 12))
    End Function

    '计算每月的天数 闰年2月29天
    Private Function PrevDays(ByVal ad As Long, ByVal MonthDay As Long) As Long
        Dim mDays As Long
        Dim keyADTest4 As Boolean 'ad能被4整除
        Dim keyMonthDay2 As Boolean '月份值确定2月
        ' Only divisibility by 4 decides February: 2024 gives 29 days and 2023 gives 28. Every
        ' other month reads its length from mDayOfMonth at month-1.
        keyADTest4 = (ad Mod 4 = 0)
        Select Case keyADTest4
            Case True
                keyMonthDay2 = (MonthDay = 2)
                Select Case keyMonthDay2
                    Case True
                        mDays = 29 '2月29天
                    Case Else
                        mDays = CType(mDayOfMonth(MonthDay - 1), Long)
                End Select
            Case Else
                keyMonthDay2 = (MonthDay = 2)
                Select Case keyMonthDay2
                    Case True
                        mDays = 28  '2月28天
                    Case Else
                        mDays = CType(mDayOfMonth(MonthDay - 1), Long)
                End Select
        End Select

        Return mDays
    End Function

    '计算农历某月的天数（大月30天，小月29天）
    Private Function YearOfDays(ad As Long, y As Long) As Long
        Dim i As Integer
        Dim leap As Boolean

        ' The 150 table entries are copied again on every call. This means ad must lie between
        ' 1900 and 2049 to index lunarInfo.
        For i = 0 To 149
            lunarInfo(i) = CLng(lunarInfoData(i))
        Next

        ' Month y is tested at bit 16-y of the masked entry. For example, y = 1 tests bit 15. A
        ' set bit means 30 days and a clear bit means 29.
        leap = IsBitOn(lunarInfo(ad - 1900) And &H1000FFFF, 16 - y)
        If leap Then
            YearOfDays = 30
        Else
            YearOfDays = 29
        End If
    End Function


    '判断 y 的第 m 位是否为 1
    Private Function IsBitOn(ByVal y As Long, ByVal m As Long) As Boolean
        Dim i As Integer
        Dim Keys1, Keys2 As Boolean

        ' The mask table is rebuilt on every call. Bit 31 is written as &H80000000 rather than
        ' 2^31.
        For i = 0 To 30
            BitIsOn(i) = 2 ^ i
        Next
        BitIsOn(31) = &H80000000

        ' A bit position outside 0 to 31 returns False instead of indexing past the table.
        Keys2 = (m < 0 Or m > 31)
        If Keys2 Then
            IsBitOn = False
        Else
            Keys1 = (y And BitIsOn(m)) <> 0
            If Keys1 Then
                IsBitOn = True
            Else
                IsBitOn = False
            End If
        End If
    End Function

    '计算年号
    Public Function CalculateEra(ByVal Y As Long) As String
        Dim key1 As Boolean
        Dim Era As String
        Dim Dynasty As Object
        Dynasty = Common.PublicModule.dateCalc.nianHao(Y)
        ' An empty result from nianHao becomes an empty string, so the caller always receives a
        ' String.
        key1 = Tools.Utility.IsEmptyValue(Dynasty)
        If key1 Then
            Dynasty = ""
        End If
        Era = CStr(Dynasty)
        Return Era
    End Function


End Class  '终结类
