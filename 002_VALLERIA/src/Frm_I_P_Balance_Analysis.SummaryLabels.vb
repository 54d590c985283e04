' Turns the form's period choice and its year, quarter and month text boxes into display strings
' held in form-level arrays. Build_Summary_Lines reads the analysis radio buttons and the three
' text boxes. It appends a looked-up label before each numeric part, in year, quarter, month
' order, and then either prefixes both lines or clears them together. Build_Period_Labels takes
' two caller values and, by the same radio buttons, places them between looked-up text pieces in
' the year, quarter, month or day label array. Both methods write indices 1 and 2 of arrays that
' neither of them allocates, so those arrays must be sized before either is called.
Partial Public Class Frm_I_P_Balance_Analysis
    Inherits Form

    ''' <summary>
    ''' Written only by the year branch of Build_Period_Labels, at indices 1 and 2, from looked-up
    ''' text alone.
    ''' </summary>
    Private Year_Labels() As Object
    ''' <summary>
    ''' Written at indices 1 and 2 by the quarter branch of Build_Period_Labels; index 1 wraps the
    ''' first argument and index 2 the second.
    ''' </summary>
    Private Quarter_Labels() As Object
    ''' <summary>
    ''' Same shape as Quarter_Labels, written by the month branch.
    ''' </summary>
    Private Month_Labels() As Object
    ''' <summary>
    ''' Same shape as Quarter_Labels, written by the day branch.
    ''' </summary>
    Private Day_Labels() As Object
    ''' <summary>
    ''' Build_Summary_Lines resets indices 1 and 2 at its start, so each call builds both lines from
    ''' scratch.
    ''' </summary>
    Private Summary_Lines() As Object

    ''' <summary>
    ''' Builds the two summary lines in Summary_Lines(1) and (2). The first ticked box among
    ''' rbBalanceQuarterAnalysis, rbBalanceMonthAnalysis and rbBalanceDayAnalysis picks the branch. Summary_Lines must already hold an
    ''' array with index 2 or the first write throws; index 0 is not used.
    ''' </summary>
    Private Sub Build_Summary_Lines()
        ' The three holders take txtYear, txtQuarter and txtMonth as Fir, Thr and Sed, so the Sed
        ' and Thr names do not follow the text box order; keep this mapping when editing the
        ' branches below.
        Dim Str_Temp_Fir As Object
        Dim Str_Temp_Sed As Object
        Dim Str_Temp_Thr As Object
        Dim Bln_Judge_Fir_Boo As Boolean
        'Bln_Judge_Fir_Boo 数值转化判断
        Dim Bln_Judge_Tha_Boo As Boolean
        'Bln_Judge_Tha_Boo 数值转化判断

        Dim Bln_Pot_Fir_Boo As Boolean
        Dim Bln_Pot_Sed_Boo As Boolean
        Dim Bln_Pot_Thr_Boo As Boolean
        Dim Bln_Pot_Fou_Boo As Boolean


        Bln_Pot_Fir_Boo = rbBalanceYearAnalysis.Checked

        Bln_Pot_Sed_Boo = rbBalanceQuarterAnalysis.Checked

        Bln_Pot_Thr_Boo = rbBalanceMonthAnalysis.Checked

        Bln_Pot_Fou_Boo = rbBalanceDayAnalysis.Checked

        ' Clearing first matters because the quarter and month parts below are added with &=.
        ' Without it, a branch whose year test fails would append to the text left by the previous
        ' call.
        Summary_Lines(1) = ""

        Summary_Lines(2) = ""

        With Me

            Str_Temp_Fir = .txtYear.Text

            Str_Temp_Thr = .txtQuarter.Text

            Str_Temp_Sed = .txtMonth.Text

        End With

        ' The quarter branch writes only the txtYear part and ignores txtQuarter and txtMonth even
        ' when they are numeric. If txtYear is not numeric, both lines stay empty and are cleared
        ' below.
        Bln_Judge_Fir_Boo = rbBalanceQuarterAnalysis.Checked

        If Bln_Judge_Fir_Boo Then

            Bln_Judge_Tha_Boo = IsNumeric(Str_Temp_Fir)

            If Bln_Judge_Tha_Boo Then

                Summary_Lines(1) = StringLookup.HiddenStringTable.GetHiddenText(504322) & Str_Temp_Fir

                Summary_Lines(2) = StringLookup.HiddenStringTable.GetHiddenText(504362) & Str_Temp_Fir

            End If

        Else

            Bln_Judge_Tha_Boo = rbBalanceMonthAnalysis.Checked

            If Bln_Judge_Tha_Boo Then

                Bln_Judge_Fir_Boo = IsNumeric(Str_Temp_Fir)

                If Bln_Judge_Fir_Boo Then

                    Summary_Lines(1) = StringLookup.HiddenStringTable.GetHiddenText(504402) & Str_Temp_Fir

                    Summary_Lines(2) = StringLookup.HiddenStringTable.GetHiddenText(504442) & Str_Temp_Fir

                End If

                ' This test and the next can never both be true. The txtQuarter part gets one
                ' label when it follows the first field and another when it stands alone. If it is
                ' not numeric, nothing is added.
                Bln_Judge_Tha_Boo = IsNumeric(Str_Temp_Fir) And IsNumeric(Str_Temp_Thr)

                If Bln_Judge_Tha_Boo Then

                    Summary_Lines(1) &= StringLookup.HiddenStringTable.GetHiddenText(504482) & Str_Temp_Thr

                    Summary_Lines(2) &= StringLookup.HiddenStringTable.GetHiddenText(504548) & Str_Temp_Thr

                End If

                ' Not binds tighter than And, so this reads (year not numeric) and (quarter
                ' numeric). VB's And and Or evaluate both sides here, which only repeats the
                ' IsNumeric calls.
                Bln_Judge_Tha_Boo = Not IsNumeric(Str_Temp_Fir) And IsNumeric(Str_Temp_Thr)

                If Bln_Judge_Tha_Boo Then

                    Summary_Lines(1) &= StringLookup.HiddenStringTable.GetHiddenText(504614) & Str_Temp_Thr

                    Summary_Lines(2) &= StringLookup.HiddenStringTable.GetHiddenText(504670) & Str_Temp_Thr

                End If

            Else

                ' The day branch repeats the month branch's year and quarter steps with its own
                ' labels, then adds a txtMonth part.
                Bln_Judge_Tha_Boo = rbBalanceDayAnalysis.Checked

                If Bln_Judge_Tha_Boo Then

                    Bln_Judge_Fir_Boo = IsNumeric(Str_Temp_Fir)

                    If Bln_Judge_Fir_Boo Then

                        Summary_Lines(1) = StringLookup.HiddenStringTable.GetHiddenText(504726) & Str_Temp_Fir

                        Summary_Lines(2) = StringLookup.HiddenStringTable.GetHiddenText(504766) & Str_Temp_Fir

                    End If

                    Bln_Judge_Tha_Boo = IsNumeric(Str_Temp_Fir) And IsNumeric(Str_Temp_Thr)

                    If Bln_Judge_Tha_Boo Then

                        Summary_Lines(1) &= StringLookup.HiddenStringTable.GetHiddenText(504806) & Str_Temp_Thr

                        Summary_Lines(2) &= StringLookup.HiddenStringTable.GetHiddenText(504872) & Str_Temp_Thr

                    End If

                    Bln_Judge_Tha_Boo = Not IsNumeric(Str_Temp_Fir) And IsNumeric(Str_Temp_Thr)

                    If Bln_Judge_Tha_Boo Then

                        Summary_Lines(1) &= StringLookup.HiddenStringTable.GetHiddenText(504938) & Str_Temp_Thr

                        Summary_Lines(2) &= StringLookup.HiddenStringTable.GetHiddenText(504994) & Str_Temp_Thr

                    End If

                    ' Parts always go in the order txtYear, txtQuarter, txtMonth. This
                    ' pair of tests picks the txtMonth label by whether an earlier part was
                    ' written.
                    Bln_Judge_Tha_Boo = (IsNumeric(Str_Temp_Fir) Or IsNumeric(Str_Temp_Thr)) And IsNumeric(Str_Temp_Sed)

                    ' Example: txtYear "a", txtQuarter "3", txtMonth "8". The year part and the
                    ' joined quarter part are skipped, the standalone quarter label plus "3" is
                    ' appended, then this test is true and the 505050 label plus "8" follows,
                    ' while the standalone month test is false.
                    If Bln_Judge_Tha_Boo Then

                        Summary_Lines(1) &= StringLookup.HiddenStringTable.GetHiddenText(505050) & Str_Temp_Sed

                        Summary_Lines(2) &= StringLookup.HiddenStringTable.GetHiddenText(505102) & Str_Temp_Sed

                    End If

                    Bln_Judge_Tha_Boo = Not IsNumeric(Str_Temp_Fir) And Not IsNumeric(Str_Temp_Thr) And IsNumeric(Str_Temp_Sed)

                    If Bln_Judge_Tha_Boo Then

                        Summary_Lines(1) &= StringLookup.HiddenStringTable.GetHiddenText(505154) & Str_Temp_Sed

                        Summary_Lines(2) &= StringLookup.HiddenStringTable.GetHiddenText(505196) & Str_Temp_Sed

                    End If

                End If

            End If

        End If


        ' If IsEmptyOrDbNull is true for either line, both are cleared together, so the two lines are
        ' always both empty or both prefixed.
        Bln_Judge_Tha_Boo = AppModules.AppFunctions.IsEmptyOrDbNull(Summary_Lines(1)) Or AppModules.AppFunctions.IsEmptyOrDbNull(Summary_Lines(2))

        ' When none of the quarter, month or day boxes is ticked, both lines are still as reset at
        ' the start and reach this test unchanged.
        If Bln_Judge_Tha_Boo Then

            Summary_Lines(1) = ""

            Summary_Lines(2) = ""

        Else

            ' The prefix is added only after every part has been appended, so it sits ahead of
            ' whichever part came first.
            Summary_Lines(1) = StringLookup.HiddenStringTable.GetHiddenText(505238) & Summary_Lines(1)

            Summary_Lines(2) = StringLookup.HiddenStringTable.GetHiddenText(505256) & Summary_Lines(2)

        End If

    End Sub

    ''' <summary>
    ''' Writes two display values into one array, picked by the first ticked box of rbBalanceYearAnalysis,
    ''' rbBalanceQuarterAnalysis, rbBalanceMonthAnalysis, rbBalanceDayAnalysis. The other arrays keep their earlier contents, and the
    ''' chosen array must allow index 2.
    ''' </summary>
    Private Sub Build_Period_Labels(ByVal Obj_Value_Fir As Object, ByVal Obj_Value_Sed As Object)
        ' Str_Temp_Thi and Str_Temp_Fou hold the text placed before and after the value. Each
        ' passes through Public_Main.GetSqlStr before joining, while the argument itself is joined
        ' as given.
        Dim Str_Temp_Fir As Object
        Dim Str_Temp_Sed As Object
        Dim Bln_Judge_Boo As Boolean
        Dim Str_Temp_Fou As Object
        Dim Str_Temp_Thi As Object


        Bln_Judge_Boo = rbBalanceYearAnalysis.Checked

        ' The year branch ignores both arguments and builds each label from a looked-up string
        ' passed through Public_Main.GetSqlStr.
        If Bln_Judge_Boo Then

            Str_Temp_Sed = StringLookup.HiddenStringTable.GetHiddenText(505274)

            Year_Labels(1) = Public_Main.GetSqlStr(CStr(Str_Temp_Sed))

            Str_Temp_Sed = StringLookup.HiddenStringTable.GetHiddenText(505352)

            Year_Labels(2) = Public_Main.GetSqlStr(CStr(Str_Temp_Sed))

        Else

            ' Only the first ticked box, in year, quarter, month, day order, is handled; if none
            ' is ticked, nothing is written.
            Bln_Judge_Boo = rbBalanceQuarterAnalysis.Checked

            If Bln_Judge_Boo Then

                Str_Temp_Thi = StringLookup.HiddenStringTable.GetHiddenText(505430)

                Str_Temp_Fou = StringLookup.HiddenStringTable.GetHiddenText(505528)

                Str_Temp_Fir = Public_Main.GetSqlStr(CStr(Str_Temp_Thi))

                ' In every branch that uses them, Obj_Value_Fir lands in index 1 and Obj_Value_Sed
                ' in index 2. Under VB's &, a Nothing argument adds no text.
                Str_Temp_Fir &= Obj_Value_Fir

                Str_Temp_Fir &= Public_Main.GetSqlStr(CStr(Str_Temp_Fou))

                Quarter_Labels(1) = Str_Temp_Fir

                Str_Temp_Thi = StringLookup.HiddenStringTable.GetHiddenText(505626)

                Str_Temp_Fou = StringLookup.HiddenStringTable.GetHiddenText(505724)

                Str_Temp_Fir = Public_Main.GetSqlStr(CStr(Str_Temp_Thi))

                Str_Temp_Fir &= Obj_Value_Sed

                Str_Temp_Fir &= Public_Main.GetSqlStr(CStr(Str_Temp_Fou))

                Quarter_Labels(2) = Str_Temp_Fir

            Else

                Bln_Judge_Boo = rbBalanceMonthAnalysis.Checked

                If Bln_Judge_Boo Then

                    Str_Temp_Thi = StringLookup.HiddenStringTable.GetHiddenText(505822)

                    Str_Temp_Fou = StringLookup.HiddenStringTable.GetHiddenText(505916)

                    Str_Temp_Fir = Public_Main.GetSqlStr(CStr(Str_Temp_Thi))

                    Str_Temp_Fir &= Obj_Value_Fir

                    Str_Temp_Fir &= Public_Main.GetSqlStr(CStr(Str_Temp_Fou))

                    Month_Labels(1) = Str_Temp_Fir

                    Str_Temp_Thi = StringLookup.HiddenStringTable.GetHiddenText(506010)

                    Str_Temp_Fou = StringLookup.HiddenStringTable.GetHiddenText(506104)

                    Str_Temp_Fir = Public_Main.GetSqlStr(CStr(Str_Temp_Thi))

                    Str_Temp_Fir &= Obj_Value_Sed

                    Str_Temp_Fir &= Public_Main.GetSqlStr(CStr(Str_Temp_Fou))

                    Month_Labels(2) = Str_Temp_Fir

                Else

                    ' Same three-piece pattern as the quarter branch, using the day-specific text
                    ' pieces.
                    Bln_Judge_Boo = rbBalanceDayAnalysis.Checked

                    If Bln_Judge_Boo Then

                        Str_Temp_Thi = StringLookup.HiddenStringTable.GetHiddenText(506198)

                        Str_Temp_Fou = StringLookup.HiddenStringTable.GetHiddenText(506288)

                        Str_Temp_Fir = Public_Main.GetSqlStr(CStr(Str_Temp_Thi))

                        Str_Temp_Fir &= Obj_Value_Fir

                        Str_Temp_Fir &= Public_Main.GetSqlStr(CStr(Str_Temp_Fou))

                        Day_Labels(1) = Str_Temp_Fir

                        Str_Temp_Thi = StringLookup.HiddenStringTable.GetHiddenText(506378)

                        Str_Temp_Fou = StringLookup.HiddenStringTable.GetHiddenText(506468)

                        Str_Temp_Fir = Public_Main.GetSqlStr(CStr(Str_Temp_Thi))

                        Str_Temp_Fir &= Obj_Value_Sed

                        Str_Temp_Fir &= Public_Main.GetSqlStr(CStr(Str_Temp_Fou))

                        Day_Labels(2) = Str_Temp_Fir

                    End If

                End If

            End If

        End If

    End Sub


End Class
