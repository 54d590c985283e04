' Builds the holiday tables that the rest of the program reads through mdlPublic.aryAllHoliday and
' mdlPublic.aryStdHoliday. Enabled rows of M_Sys_Holiday are copied into a 12-column grid. Each
' row is then resolved to a concrete date for the current year, and also for the previous or next
' year when its month is late or early in the year. Occurrences that isOutHolidayDate does not
' reject are appended to twelve parallel '@'-separated strings. System holidays for today and the
' next ten days, from mdlPublic.objSysHoliday, are collected into a second set of twelve strings
' with the same layout. Both sets are joined into '#'-separated text and parsed by
' getCurrYearHoliday, and the main form's progress bar is advanced unless mdlPublic.bNoProgress is
' set.
Imports ADODB

Partial Public Class clsHoliday
    Inherits clsDatabaseLink


    '得到本年的所有法定节日
    Public Sub getThisYearHoliday()
        Dim CurDate As Date
        Dim r As Integer    '记录达到的行数
        Dim c As Integer    '字段达到的列数
        Dim k As Integer
        Dim s
        ' Grid with one row per enabled holiday and 12 columns. Columns 1 and 4 to 11 receive
        ' query fields 0 to 8 (Holiday_Date_Txt, then Holiday_Name through AdvanceDayForHoliday).
        ' Column 0 is filled later from Get_Curr_Holi_Date, and columns 2 and 3 stay empty in the
        ' grid.
        Dim aryHoli(,) As Object
        Dim tx
        Dim strAll As String
        Dim strStd As String
        ' Twelve parallel '@'-terminated strings for the table rows. The n-th item of every slot
        ' describes the same occurrence, so every append below must touch all twelve slots or
        ' none.
        Dim aryTempDate() As Object
        ' Same twelve-slot layout as aryTempDate, filled only with system holidays found in the
        ' eleven days starting today.
        Dim aryTempMuchYearDate() As Object
        Dim strMonth As String
        Dim outHole As Boolean
        Dim Indate
        Dim std_time() As String
        Dim hold As Object
        Dim p1 As String
        Dim p2 As String
        Dim p3 As String
        Dim p11 As String
        Dim p4 As String
        Dim p5 As String
        Dim p6 As String
        Dim p7 As String
        Dim p8 As String
        Dim p9 As String
        Dim p10 As String
        Dim p0 As String
        Dim LastYear As Integer
        Dim NextYear As Integer
        Dim strDay As String
        Dim Tempdate As Date '临时日期
        Dim H_name
        Dim myYear_x() As String
        Dim H_name0 As String
        Dim H_std0
        Dim H_date0 As Date
        Dim H_parts1() As String
        Dim H_name1 As String
        Dim H_title1 As String
        Dim H_curr1
        Dim H_std1
        Dim H_date1 As Date
        Dim H_name2 As String
        Dim H_std2
        Dim H_date2 As Date
        Dim H_name3 As String
        Dim H_std3
        Dim H_date3 As Date
        Dim lastA
        Dim lastB
        Dim progress As System.Windows.Forms.ToolStripProgressBar
        Dim tempStr As String
        Dim colCount
        Dim j As Integer
        Dim yy As String
        Dim Temp_Num As String
        Dim I As Integer

        c = 1
        k = 1
        tempStr = ""
        yy = ""
        Temp_Num = ""
        j = 0
        CurDate = Today

        ' The range is 1 to 14. Each row loop adds at most 3 steps (at r = 0, 30 and 60), and 1
        ' and then 2 more steps are added later. The value therefore reaches at most 10 before the
        ' final assignment sets it to 14.
        If Not mdlPublic.bNoProgress Then
            Frm_Main.getProgressBar().Minimum = 1
            Frm_Main.getProgressBar().Maximum = 14
            Frm_Main.getProgressBar().Visible = True
            Frm_Main.getProgressBar().Value = 1
        End If

        tx = "select * from "
        ' The inner query fixes the field order that the copy loop depends on. std_holi_date
        ' serves only as the sort key, because the copy stops after field 8.
        tx = tx & "(select Holiday_Date_Txt, Holiday_Name, Holiday_Type, Holiday_Category, Start_Year, Holiday_End_Date, Important_Flag, Pesonality_Music_Path, AdvanceDayForHoliday, Holiday_Date_Txt as std_holi_date from M_Sys_Holiday where Enable_Flag = True)"
        tx = tx & " order by std_holi_date "
        ' The result set lives in the shared mdlPublic.rs and is read forward with MoveNext, one
        ' record per grid row.
        mdlPublic.rs = mdlPublic.objDatabase.QueryExt(tx)

        colCount = mdlPublic.rs.Fields.Count
        ' s is the last row index, and it both sizes the grid and bounds both row loops. If
        ' RecordCount is 0, s is -1 and neither row loop runs.
        s = mdlPublic.rs.RecordCount - 1
        ReDim aryHoli(s, 11)

        For r = 0 To s        '行
            c = 1
            k = 1
            ' c walks grid columns 1 to 12 (index c - 1) while k walks the fields. Columns 0, 2
            ' and 3 are skipped without advancing k, so field 0 lands in column 1, field 1 in
            ' column 4, and field 8 in column 11.
            Do While c <= 12
                Select Case c - 1
                    Case 0
                        c = c + 1
                    Case 2
                        c = c + 1
                    Case 3
                        c = c + 1
                    Case Else
                        aryHoli(r, c - 1) = mdlPublic.rs.Fields(k - 1).Value
                        c = c + 1
                        k = k + 1
                End Select
            Loop
            mdlPublic.rs.MoveNext()

            ' The bar advances only at r = 0, 30 and 60, so this loop adds at most three steps no
            ' matter how many rows there are.
            If r <= 60 And r Mod 30 = 0 Then
                If Not mdlPublic.bNoProgress Then
                    progress = Frm_Main.getProgressBar()
                    progress.Value = progress.Value + 1
                End If
            End If
        Next '相当于所有行

        ' Slots start as Nothing, and the &= concatenations below treat them as empty strings on
        ' the first append.
        ReDim aryTempDate(11)
        For r = 0 To s
            ' The p values are cleared for each row. They are appended only when Indate is a date,
            ' so values from an earlier row cannot be appended to this one.
            p1 = ""
            p4 = ""
            p5 = ""
            p6 = ""
            p7 = ""
            p8 = ""
            p9 = ""
            p10 = ""
            p0 = ""
            p2 = ""
            p3 = ""
            p11 = ""

            '先制作本年的法定节日
            Indate = Corr_Date_For_Holiday(aryHoli(r, 1), Year(CurDate), aryHoli(r, 5))
            If IsDate(Indate) Then
                ' Offset 0 selects the current year, and the later blocks pass -1 and 1 to the
                ' same two helpers. Column 0 is overwritten here and read again by the month tests
                ' below.
                hold = Get_Curr_Standard_Holi_Date(aryHoli(r, 1), aryHoli(r, 5), 0)
                aryHoli(r, 0) = Get_Curr_Holi_Date(aryHoli(r, 1), 0)
                p1 = hold & "@"
                p4 = aryHoli(r, 4) & "@"
                p5 = aryHoli(r, 5) & "@"
                p6 = aryHoli(r, 6) & "@"
                p7 = aryHoli(r, 7) & "@"
                p8 = aryHoli(r, 8) & "@"
                p9 = aryHoli(r, 9) & "@"
                p10 = aryHoli(r, 10) & "@"
                p0 = aryHoli(r, 0) & "@"
                p2 = Indate & "@"
                p3 = cls_Date.CStr_2(Indate) & "@"
                p11 = aryHoli(r, 11) & "@"
            End If
            ' isOutHolidayDate receives the date plus Holiday_End_Date (column 8) and Start_Year
            ' (column 7). AndAlso prevents the call when Indate is not a date, and a True result
            ' drops the occurrence.
            outHole = IsDate(Indate) AndAlso isOutHolidayDate(Indate, aryHoli(r, 8), aryHoli(r, 7))
            If Not outHole And IsDate(Indate) Then
                aryTempDate(1) &= p1
                aryTempDate(4) &= p4
                aryTempDate(5) &= p5
                aryTempDate(6) &= p6
                aryTempDate(7) &= p7
                aryTempDate(8) &= p8
                aryTempDate(9) &= p9
                aryTempDate(10) &= p10
                aryTempDate(0) &= p0
                aryTempDate(2) &= p2
                aryTempDate(3) &= p3
                aryTempDate(11) &= p11
            End If

            '上一年的节日
            std_time = Split(aryHoli(r, 0), "/")
            strMonth = If(UBound(std_time) >= 1, std_time(1), "")
            If strMonth <> "" AndAlso strMonth * 1 >= 10 Then
                LastYear = Year(CurDate) - 1
                Indate = Corr_Date_For_Holiday(aryHoli(r, 1), LastYear, aryHoli(r, 5))
                If IsDate(Indate) Then
                    hold = Get_Curr_Standard_Holi_Date(aryHoli(r, 1), aryHoli(r, 5), -1)
                    ' This overwrites column 0 with the previous-year value. When this block runs,
                    ' the next-year test below reads its month from that value.
                    aryHoli(r, 0) = Get_Curr_Holi_Date(aryHoli(r, 1), -1)
                    p1 = hold & "@"
                    p4 = aryHoli(r, 4) & "@"
                    p5 = aryHoli(r, 5) & "@"
                    p6 = aryHoli(r, 6) & "@"
                    p7 = aryHoli(r, 7) & "@"
                    p8 = aryHoli(r, 8) & "@"
                    p9 = aryHoli(r, 9) & "@"
                    p10 = aryHoli(r, 10) & "@"
                    p0 = aryHoli(r, 0) & "@"
                    p2 = Indate & "@"
                    p3 = cls_Date.CStr_2(Indate) & "@"
                    p11 = aryHoli(r, 11) & "@"
                End If
                outHole = IsDate(Indate) AndAlso isOutHolidayDate(Indate, aryHoli(r, 8), aryHoli(r, 7))
                If Not outHole And IsDate(Indate) Then
                    aryTempDate(1) &= p1
                    aryTempDate(4) &= p4
                    aryTempDate(5) &= p5
                    aryTempDate(6) &= p6
                    aryTempDate(7) &= p7
                    aryTempDate(8) &= p8
                    aryTempDate(9) &= p9
                    aryTempDate(10) &= p10
                    aryTempDate(0) &= p0
                    aryTempDate(2) &= p2
                    aryTempDate(3) &= p3
                    aryTempDate(11) &= p11
                End If
            End If

            '下一年的节日
            std_time = Split(aryHoli(r, 0), "/")
            strMonth = If(UBound(std_time) >= 1, std_time(1), "")
            ' Months 1 to 3 also add an occurrence resolved against the following year. For
            ' example, month 2 in year Y is resolved again for Y + 1, and
            ' Get_Curr_Standard_Holi_Date and Get_Curr_Holi_Date receive offset 1.
            If strMonth <> "" AndAlso strMonth * 1 <= 3 Then
                NextYear = Year(CurDate) + 1
                Indate = Corr_Date_For_Holiday(aryHoli(r, 1), NextYear, aryHoli(r, 5))
                If IsDate(Indate) Then
                    hold = Get_Curr_Standard_Holi_Date(aryHoli(r, 1), aryHoli(r, 5), 1)
                    aryHoli(r, 0) = Get_Curr_Holi_Date(aryHoli(r, 1), 1)
                    p1 = hold & "@"
                    p4 = aryHoli(r, 4) & "@"
                    p5 = aryHoli(r, 5) & "@"
                    p6 = aryHoli(r, 6) & "@"
                    p7 = aryHoli(r, 7) & "@"
                    p8 = aryHoli(r, 8) & "@"
                    p9 = aryHoli(r, 9) & "@"
                    p10 = aryHoli(r, 10) & "@"
                    p0 = aryHoli(r, 0) & "@"
                    p2 = Indate & "@"
                    p3 = cls_Date.CStr_2(Indate) & "@"
                    p11 = aryHoli(r, 11) & "@"
                End If
                outHole = IsDate(Indate) AndAlso isOutHolidayDate(Indate, aryHoli(r, 8), aryHoli(r, 7))
                If Not outHole And IsDate(Indate) Then
                    aryTempDate(1) &= p1
                    aryTempDate(4) &= p4
                    aryTempDate(5) &= p5
                    aryTempDate(6) &= p6
                    aryTempDate(7) &= p7
                    aryTempDate(8) &= p8
                    aryTempDate(9) &= p9
                    aryTempDate(10) &= p10
                    aryTempDate(0) &= p0
                    aryTempDate(2) &= p2
                    aryTempDate(3) &= p3
                    aryTempDate(11) &= p11
                End If
            End If

            ' Uses the same r = 0, 30 and 60 stepping as the copy loop.
            If r <= 60 And r Mod 30 = 0 Then
                If Not mdlPublic.bNoProgress Then
                    progress = Frm_Main.getProgressBar()
                    progress.Value = progress.Value + 1
                End If
            End If
        Next

        If Not mdlPublic.bNoProgress Then
            progress = Frm_Main.getProgressBar()
            progress.Value = progress.Value + 1
        End If

        '系统节日
        ReDim aryTempMuchYearDate(11)
        I = 0
        ' Scans 11 days, from today through today plus 10, and asks the system-holiday source
        ' about each day using its FormatDate text.
        For r = 0 To 10
            Tempdate = DateAdd(DateInterval.Day, r, CurDate)
            strDay = cls_Date.FormatDate(CStr(Tempdate), "")
            H_name = mdlPublic.objSysHoliday.getSysHoliday(strDay)
            ' A non-empty answer is split on spaces, and parts 0 to 3 are read directly, so such
            ' an answer must have at least four parts. Each non-empty part adds one occurrence
            ' dated on that same day.
            If H_name <> "" Then
                myYear_x = Split(H_name, " ")

                If Not cls_Date.IsEmptyStr(myYear_x(0)) Then
                    ' Parts 0, 2 and 3 build a lookup key from the day (month 5, day 1 gives
                    ' '5月1') and pass an empty type to the standard-date helper. The part text
                    ' itself is stored as the name in slot 4.
                    H_name0 = Month(Tempdate) & "月" & DateAndTime.Day(Tempdate)
                    H_std0 = mdlPublic.objHoliday.Get_Curr_Standard_Holi_Date(H_name0, "", 0)
                    H_date0 = Tempdate
                    H_name0 = mdlPublic.objHoliday.Get_Curr_Holi_Date(H_name0, 0)
                    If IsDate(H_date0) Then
                        aryTempMuchYearDate(0) &= H_name0 & "@"
                        aryTempMuchYearDate(1) &= H_std0 & "@"
                        aryTempMuchYearDate(2) &= H_date0 & "@"
                        aryTempMuchYearDate(4) &= myYear_x(0) & "@"
                        aryTempMuchYearDate(5) &= "@"
                        aryTempMuchYearDate(6) &= "@"
                        aryTempMuchYearDate(7) &= "@"
                        aryTempMuchYearDate(8) &= "@"
                        aryTempMuchYearDate(9) &= "@"
                        ' Slots 5 to 9 stay empty and slots 10 and 11 get False and 0, which keeps
                        ' all twelve slots aligned with the table-based entries.
                        aryTempMuchYearDate(10) &= False & "@"
                        aryTempMuchYearDate(3) &= cls_Date.CStr_2(H_date0) & "@"
                        aryTempMuchYearDate(11) &= 0 & "@"
                    End If
                End If

                If Not cls_Date.IsEmptyStr(myYear_x(1)) Then
                    ' Part 1 is split again. Its element 1 is the key passed to both date helpers,
                    ' and its element 0 is stored as the name in slot 4.
                    H_parts1 = Split(myYear_x(1), "")
                    H_name1 = H_parts1(1)
                    H_title1 = H_parts1(0)
                    H_curr1 = mdlPublic.objHoliday.Get_Curr_Holi_Date(H_name1, 0)
                    H_date1 = Tempdate
                    H_std1 = mdlPublic.objHoliday.Get_Curr_Standard_Holi_Date(H_name1, "", 0)
                    If IsDate(H_date1) Then
                        aryTempMuchYearDate(0) &= H_curr1 & "@"
                        aryTempMuchYearDate(1) &= H_std1 & "@"
                        aryTempMuchYearDate(2) &= H_date1 & "@"
                        aryTempMuchYearDate(4) &= H_title1 & "@"
                        aryTempMuchYearDate(5) &= "@"
                        aryTempMuchYearDate(6) &= "@"
                        aryTempMuchYearDate(7) &= "@"
                        aryTempMuchYearDate(8) &= "@"
                        aryTempMuchYearDate(9) &= "@"
                        aryTempMuchYearDate(10) &= False & "@"
                        aryTempMuchYearDate(3) &= cls_Date.CStr_2(H_date1) & "@"
                        aryTempMuchYearDate(11) &= 0 & "@"
                    End If
                End If

                If Not cls_Date.IsEmptyStr(myYear_x(2)) Then
                    H_name2 = Month(Tempdate) & "月" & DateAndTime.Day(Tempdate)
                    H_std2 = mdlPublic.objHoliday.Get_Curr_Standard_Holi_Date(H_name2, "", 0)
                    H_date2 = Tempdate
                    H_name2 = mdlPublic.objHoliday.Get_Curr_Holi_Date(H_name2, 0)
                    If IsDate(H_date2) Then
                        aryTempMuchYearDate(0) &= H_name2 & "@"
                        aryTempMuchYearDate(1) &= H_std2 & "@"
                        aryTempMuchYearDate(2) &= H_date2 & "@"
                        aryTempMuchYearDate(4) &= myYear_x(2) & "@"
                        aryTempMuchYearDate(5) &= "@"
                        aryTempMuchYearDate(6) &= "@"
                        aryTempMuchYearDate(7) &= "@"
                        aryTempMuchYearDate(8) &= "@"
                        aryTempMuchYearDate(9) &= "@"
                        aryTempMuchYearDate(10) &= False & "@"
                        aryTempMuchYearDate(3) &= cls_Date.CStr_2(H_date2) & "@"
                        aryTempMuchYearDate(11) &= 0 & "@"
                    End If
                End If

                If Not cls_Date.IsEmptyStr(myYear_x(3)) Then
                    H_name3 = Month(Tempdate) & "月" & DateAndTime.Day(Tempdate)
                    H_std3 = mdlPublic.objHoliday.Get_Curr_Standard_Holi_Date(H_name3, "", 0)
                    H_date3 = Tempdate
                    H_name3 = mdlPublic.objHoliday.Get_Curr_Holi_Date(H_name3, 0)
                    If IsDate(H_date3) Then
                        aryTempMuchYearDate(0) &= H_name3 & "@"
                        aryTempMuchYearDate(1) &= H_std3 & "@"
                        aryTempMuchYearDate(2) &= H_date3 & "@"
                        aryTempMuchYearDate(4) &= myYear_x(3) & "@"
                        aryTempMuchYearDate(5) &= "@"
                        aryTempMuchYearDate(6) &= "@"
                        aryTempMuchYearDate(7) &= "@"
                        aryTempMuchYearDate(8) &= "@"
                        aryTempMuchYearDate(9) &= "@"
                        aryTempMuchYearDate(10) &= False & "@"
                        aryTempMuchYearDate(3) &= cls_Date.CStr_2(H_date3) & "@"
                        aryTempMuchYearDate(11) &= 0 & "@"
                    End If
                End If
            End If
        Next

        ' Adds two steps for the system-holiday scan.
        If Not mdlPublic.bNoProgress Then
            progress = Frm_Main.getProgressBar()
            progress.Value = progress.Value + 2
        End If

        '去掉末尾的分隔符
        For r = 0 To 11
            lastA = aryTempDate(r)
            lastB = aryTempMuchYearDate(r)
            lastA = Right(aryTempDate(r), 1)
            lastB = Right(aryTempMuchYearDate(r), 1)
            If lastA = "@" Then
                aryTempDate(r) = Mid(aryTempDate(r), 1, Len(aryTempDate(r)) - 1)
            End If
            If lastB = "@" Then
                aryTempMuchYearDate(r) = Mid(aryTempMuchYearDate(r), 1, Len(aryTempMuchYearDate(r)) - 1)
            End If
        Next

        strAll = ""
        strStd = ""
        ' Each of the 12 groups holds the table items, then '@', then the system items, then '#'.
        ' For example, table names A and B with system name C give 'A@B@C#' in the name group.
        ' With no system entries the group is 'A@B@#', which ends in an empty item.
        strAll = aryTempDate(0) & "@" & aryTempMuchYearDate(0) & "#"
        strAll &= aryTempDate(1) & "@" & aryTempMuchYearDate(1) & "#"
        strAll &= aryTempDate(2) & "@" & aryTempMuchYearDate(2) & "#"
        strAll &= aryTempDate(3) & "@" & aryTempMuchYearDate(3) & "#"
        strAll &= aryTempDate(4) & "@" & aryTempMuchYearDate(4) & "#"
        strAll &= aryTempDate(5) & "@" & aryTempMuchYearDate(5) & "#"
        strAll &= aryTempDate(6) & "@" & aryTempMuchYearDate(6) & "#"
        strAll &= aryTempDate(7) & "@" & aryTempMuchYearDate(7) & "#"
        strAll &= aryTempDate(8) & "@" & aryTempMuchYearDate(8) & "#"
        strAll &= aryTempDate(9) & "@" & aryTempMuchYearDate(9) & "#"
        strAll &= aryTempDate(10) & "@" & aryTempMuchYearDate(10) & "#"
        strAll &= aryTempDate(11) & "@" & aryTempMuchYearDate(11) & "#"

        ' strStd holds only the table-based occurrences, in the same 12-group '#' layout, so
        ' aryStdHoliday leaves out the system holidays.
        strStd = aryTempDate(0) & "#"
        strStd &= aryTempDate(1) & "#"
        strStd &= aryTempDate(2) & "#"
        strStd &= aryTempDate(3) & "#"
        strStd &= aryTempDate(4) & "#"
        strStd &= aryTempDate(5) & "#"
        strStd &= aryTempDate(6) & "#"
        strStd &= aryTempDate(7) & "#"
        strStd &= aryTempDate(8) & "#"
        strStd &= aryTempDate(9) & "#"
        strStd &= aryTempDate(10) & "#"
        strStd &= aryTempDate(11) & "#"

        ' Both globals are replaced on every call. The group order is: current holiday text,
        ' standard date, resolved date, CStr_2 date, name, Holiday_Type, Holiday_Category,
        ' Start_Year, Holiday_End_Date, Important_Flag, Pesonality_Music_Path,
        ' AdvanceDayForHoliday.
        mdlPublic.aryAllHoliday = getCurrYearHoliday(strAll)
        mdlPublic.aryStdHoliday = getCurrYearHoliday(strStd)

        ' Sets the bar to its maximum, then hides it and resets it to 1 for the next run.
        If Not mdlPublic.bNoProgress Then
            Frm_Main.getProgressBar().Value = 14
            Frm_Main.getProgressBar().Visible = False
            Frm_Main.getProgressBar().Value = 1
        End If

    End Sub
End Class
