' Applies a named resource image to buttons, panels or radio buttons anywhere in a control tree.
' It loads three numeric card settings from SystemInfo into module-level values, using a fixed
' default when a value is missing or not numeric. It also decides whether to show
' Frm_Today_Holiday_Warning. That path first closes any open warning form, then needs a
' HolidayRecords row inside its warning window and a stored setting that is neither today's date
' nor a false flag.
Imports VALLERIA
Imports SharedState
Imports FormManagement


Namespace Global.AppModules
Partial Module AppFunctions

    ''' <summary>
    ''' Walks objForm.Controls depth-first and recurses into every control that has children, so
    ''' controls inside nested containers are reached. PropertyName picks the control type that gets
    ''' the resource image named by Value, stretched to fit. Any other PropertyName changes nothing.
    ''' </summary>
    Friend Sub SetComponentProperty(ByVal objForm, ByVal PropertyName, ByVal Value)
        Dim objObj As Control, objBtn As Button, objPnl As Panel, objRd As RadioButton
        Select Case PropertyName

            Case "ButtonBackgroundImage"
                ' The type check comes before the recursion, so a matching container such as a
                ' Panel gets the image itself and its children are still visited.
                For Each objObj In objForm.Controls
                    If TypeOf objObj Is Button Then
                        objBtn = objObj
                        objBtn.BackgroundImage = My.Resources.ResourceManager.GetObject(Value)
                        objBtn.BackgroundImageLayout = ImageLayout.Stretch
                    End If
                    If objObj.HasChildren = True Then
                        SetComponentProperty(objObj, PropertyName, Value)
                    End If
                Next

            Case "PanelBackgroundImage"
                For Each objObj In objForm.Controls
                    If TypeOf objObj Is Panel Then
                        objPnl = objObj
                        objPnl.BackgroundImage = My.Resources.ResourceManager.GetObject(Value)
                        objPnl.BackgroundImageLayout = ImageLayout.Stretch
                    End If
                    If objObj.HasChildren = True Then
                        SetComponentProperty(objObj, PropertyName, Value)
                    End If
                Next
            Case "RadioButtonBackgroundImage"
                For Each objObj In objForm.Controls
                    If TypeOf objObj Is RadioButton Then
                        objRd = objObj
                        objRd.BackgroundImage = My.Resources.ResourceManager.GetObject(Value)
                        objRd.BackgroundImageLayout = ImageLayout.Stretch
                    End If
                    If objObj.HasChildren = True Then
                        SetComponentProperty(objObj, PropertyName, Value)
                    End If
                Next

        End Select
    End Sub

    Public Sub Read_Card_Setting()
        Try
            Dim RecArr()
            Dim VALUES As String
            Dim objValue As Object
            Dim holiday_var As Object = "020"

            ' Only the second ";"-separated field of the returned string is used; "a;12" yields
            ' "12". A string with no ";" makes RecArr(1) throw, and control goes to the Catch.
            VALUES = SystemInfo.GetInfo("SECTION_CARD_SETTING", "CARD_VIEW_MEMBER_COUNT", "CARD_VIEW_MEMBER_TIME", holiday_var)
            If Not IsEmptyOrDbNull(VALUES) Then
                RecArr = Split(VALUES, ";")
                objValue = RecArr(1)
            Else
                objValue = 0.003
            End If
            ' A non-numeric field falls back to the same default as a missing setting.
            If Not IsNumeric(objValue) Then
                objValue = 0.003
            End If
            pf5xIYPBatH = objValue

            holiday_var = "0"
            VALUES = SystemInfo.GetInfo("SECTION_CARD_SETTING", "CARD_VIEW_MONEY_TIME", "CARD_VIEW_MONEY_MONEY", holiday_var)
            If Not IsEmptyOrDbNull(VALUES) Then
                RecArr = Split(VALUES, ";")
                objValue = RecArr(1)
            Else
                objValue = 0.0
            End If
            If Not IsNumeric(objValue) Then
                objValue = 0.0
            End If
            FeeRate = objValue

            holiday_var = "0"
            VALUES = SystemInfo.GetInfo("SECTION_CARD_SETTING", "CARD_MEMBER_REMAIN_COUNT", "CARD_MEMBER_REMAIN_MONEY", holiday_var)
            If Not IsEmptyOrDbNull(VALUES) Then
                RecArr = Split(VALUES, ";")
                objValue = RecArr(1)
            Else
                objValue = 5
            End If
            If Not IsNumeric(objValue) Then
                objValue = 5
            End If
            MDyx3qHkL2d = objValue

        Catch ex As Exception
            MsgBox("설정사항이 제대로 로딩되지 않았습니다." & ex.Message, MsgBoxStyle.Exclamation, "오류")
        End Try
    End Sub

    ''' <summary>
    ''' Treats column 2 of each HolidayRecords row as a date and column 11 as a number of warning
    ''' days. Returns True at the first row whose date lies from today up to that many days ahead,
    ''' inclusive. For example, with 3 warning days and a date two days away, intDays is 2, which
    ''' falls in 0..3, so the result is True. Past dates give a negative intDays and never match.
    ''' </summary>
    Private Function HasInTimesWHConSale() As Boolean
        Dim holiday_days(,) As Object
        Dim i As Integer
        Dim FL_MATCH As Boolean
        Dim intDays As Integer
        Dim intWarnDays As Integer
        Dim objDate As Object

        holiday_days = HolidayRecords

        FL_MATCH = False
        For i = 0 To UBound(holiday_days, 1)
            objDate = holiday_days(i, 2)
            intWarnDays = holiday_days(i, 11)
            intDays = DateDiff(DateInterval.Day, Today, CDate(objDate))
            If intDays <= intWarnDays And intDays >= 0 Then
                FL_MATCH = True
                Exit For
            End If
        Next
        HasInTimesWHConSale = FL_MATCH
    End Function

    Public Sub Read_Today_Holiday_Warning()
        Try
            Dim RecArr()
            Dim VALUES As String
            Dim intIn_Day As Object
            Dim holiday_var As Object
            ' Closing first means a run that decides not to warn leaves no warning form on screen.
            With Frm_Today_Holiday_Warning
                If .isCurrFormLoadAndOpened Then
                    .Close()
                End If
            End With

            If Not HasInTimesWHConSale() Then
                Exit Sub
            End If

            With SystemInfo
                ' The second field is read either as a date or as a true/false flag.
                VALUES = .GetInfo("SECTION_CARD_SETTING", "HOLIDAY", "WEEKDAY", "")
                If IsEmptyOrDbNull(VALUES) Then
                    Exit Sub
                End If
                RecArr = Split(VALUES, ";")
                holiday_var = RecArr(1)
                ' A date becomes the number of days from it to today. A result of 0 means the date
                ' is today, and the form is not shown. Yesterday's date gives 1, so the form
                ' appears.
                If IsDate(holiday_var) Then
                    intIn_Day = DateDiff(DateInterval.Day, CDate(holiday_var), Today)
                ElseIf holiday_var = True Then
                    intIn_Day = "TRUE"
                Else
                    intIn_Day = "FALSE"
                End If
                ' A non-date field shows the form only when it compares equal to True.
                If IsNumeric(intIn_Day) Then
                    If intIn_Day = 0 Then
                        Exit Sub
                    End If
                ElseIf intIn_Day = "FALSE" Then
                    Exit Sub
                End If
                ShowFormModalOrModeless(Frm_Today_Holiday_Warning, True)
            End With
        Catch ex As Exception
            MsgBox("휴일 안내를 확인하지 못했습니다." & ex.Message, MsgBoxStyle.Exclamation, "오류")
        End Try
    End Sub

End Module
End Namespace
