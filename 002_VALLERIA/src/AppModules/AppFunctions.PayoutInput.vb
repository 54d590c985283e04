' Prunes dated database rows and decides, from stored settings read through
' SharedState.GlobalDefinitions.SystemInfo, whether to open the home page, the payout input tip or
' the holiday warning. Each setting value is split on a separator and only its second piece is
' used, so a value without the separator raises an exception that the surrounding Catch reports in
' a message box. Active_Payout_Input reads its setting only when PayoutInfo reports no input
' today, and it then runs CalcMonthAttendance unless it exits early. Set_INI_Payout_Input_Click
' syncs the MenuAlarm check mark with its setting and calls Open_Payout_Home_Directily_for_input
' when that setting is true.
Imports VALLERIA
Imports System.Management
Imports System.Security.Cryptography

Namespace Global.AppModules
Partial Module AppFunctions



    ''' <summary>
    ''' Walks every row of the query result through the shared global Rs, reading the last eight
    ''' characters of field 1 as year, month and day, and deletes the row when that date is before
    ''' today. It disconnects DatabaseLink on both the success and the failure path.
    ''' </summary>
    Public Sub Update_Last_Insert_Pay_Date()
        Try

            Dim ssS As Object
            Dim sSqlStr As Object
            Dim nFieldValue As Object
            Dim nMDate As Object
            Dim nDays As Object
            Dim bIsDateValid As Boolean
            Dim rsRs As ADODB.Recordset

            ssS = StringLookup.HiddenStringTable.GetHiddenText(785862)
            ' The query text is three pieces joined together, with ssS in the middle.
            sSqlStr = StringLookup.HiddenStringTable.GetHiddenText(785906) & ssS & StringLookup.HiddenStringTable.GetHiddenText(786006)

            '打开数据库获取记录
            SharedState.GlobalDefinitions.Rs = SharedState.GlobalDefinitions.DatabaseLink.QueryExt(sSqlStr)
            ' MoveNext runs after any Delete, so the loop moves past a deleted row instead of
            ' reading it again.
            Do Until SharedState.GlobalDefinitions.Rs.EOF

                '循环扫描 记录 获取日期
                nFieldValue = SharedState.GlobalDefinitions.Rs.Fields(1).Value

                ' Taking 17 characters and then 8 from the right leaves the last eight characters.
                ' They are read as four year digits, two month digits and two day digits, and a
                ' value that does not fit this layout throws into the Catch.
                nMDate = Right(nFieldValue, 17)
                nMDate = Right(nMDate, 8)

                '调整 nMdate 为 一个日期
                nMDate = DateSerial(Left(nMDate, 4), Mid(nMDate, 5, 2), Right(nMDate, 2))

                '检测天数差
                nDays = DateDiff(DateInterval.Day, CDate(nMDate), Today)

                '检测天数是否 >0
                bIsDateValid = nDays * 1 > 0

                ' Example: a row dated 3 days before today gives nDays = 3 and is deleted. A row
                ' dated today gives 0 and a future date gives a negative count, so both rows are
                ' kept.
                If bIsDateValid Then
                    rsRs = SharedState.GlobalDefinitions.Rs
                    ' rsRs is the same recordset object as Rs, and adAffectCurrent removes only
                    ' the row under the cursor.
                    rsRs.Delete(ADODB.AffectEnum.adAffectCurrent)
                    rsRs = Nothing
                End If

                SharedState.GlobalDefinitions.Rs.MoveNext()
            Loop
            SharedState.GlobalDefinitions.Rs.Close()
            SharedState.GlobalDefinitions.Rs = Nothing

            ' This disconnect is reached only when no exception was thrown. The Catch below closes
            ' the recordset and disconnects otherwise.
            SharedState.GlobalDefinitions.DatabaseLink.DbDisconnect()

        Catch ex As Exception
            ' Closes the recordset only if it is still open, because the exception may come before
            ' or after the Close on the normal path.
            If SharedState.GlobalDefinitions.Rs IsNot Nothing Then
                If SharedState.GlobalDefinitions.Rs.State = ADODB.ObjectStateEnum.adStateOpen Then SharedState.GlobalDefinitions.Rs.Close()
                SharedState.GlobalDefinitions.Rs = Nothing
            End If
            SharedState.GlobalDefinitions.DatabaseLink.DbDisconnect()
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(786014) + ex.Message, MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(786050))
        End Try
    End Sub

    ''' <summary>
    ''' Opens Frm_Main_Home_Page as an MDI child unless the stored setting turns it off. An empty
    ''' setting counts as enabled. Otherwise the piece after the separator must convert to a Boolean
    ''' when compared with True: "False" keeps the page closed, and text that is not a Boolean
    ''' throws.
    ''' </summary>
    Public Sub Open_Payout_Home_Directily_for_input()
        Dim SplitSS() As Object
        Dim Enable_Payout_Input As String
        Dim Enable_Payout_Input_Is_Done As String
        Dim Enable_Payout_Value As Object

        Enable_Payout_Input_Is_Done = StringLookup.HiddenStringTable.GetHiddenText(786066)

        '查找INI 确定是否启用
        Enable_Payout_Input = SharedState.GlobalDefinitions.SystemInfo.GetInfo(StringLookup.HiddenStringTable.GetHiddenText(786122), StringLookup.HiddenStringTable.GetHiddenText(786146), StringLookup.HiddenStringTable.GetHiddenText(786170), Enable_Payout_Input_Is_Done)

        If Not IsEmptyOrDbNull(Enable_Payout_Input) Then
            '分割 设置值
            SplitSS = Split(Enable_Payout_Input, StringLookup.HiddenStringTable.GetHiddenText(786232), -1, CompareMethod.Binary)
            ' Needs at least one separator in the value, or index 1 is out of range. This Sub has
            ' no Try, so the exception goes to the caller.
            Enable_Payout_Value = SplitSS(1)
        Else
            Enable_Payout_Value = True
        End If

        '如果可以直接录入，则开启面板
        If Enable_Payout_Value = True Then
            Call FormManagement.FormRoutines.ShowFormAsMdiChild(My.Forms.Frm_Main_Home_Page)
        End If

    End Sub

    Public Sub Active_Payout_Input()
        Try
            Dim Date_String As String
            Dim Date_Value As Object
            Dim Payout_INI As VALLERIA.clsSystemInfo

            Dim MeObj As VALLERIA.clsPayoutInfo

            Dim DateDifference As Object '相差天数
            Dim SplitSS() As Object
            Dim bIsGoodDate As Boolean

            Dim Is_Payout_INI_Active As Boolean



            '获取出勤录入表 所有内容 数据类型为 Payoutinfo 类
            MeObj = SharedState.GlobalDefinitions.PayoutInfo

            '检测出勤录入表是否已经录入 true = 今日已经录入，取消下面操作
            Is_Payout_INI_Active = MeObj.Is_Payout_Input_Today()
            ' The tip logic runs only when no payout input is recorded for today.
            ' CalcMonthAttendance below runs in either case.
            If Not Is_Payout_INI_Active Then

                MeObj = Nothing

                'ini打开，查找激活出勤的信息
                Payout_INI = SharedState.GlobalDefinitions.SystemInfo
                Date_String = Payout_INI.GetInfo(StringLookup.HiddenStringTable.GetHiddenText(786238), StringLookup.HiddenStringTable.GetHiddenText(786262), StringLookup.HiddenStringTable.GetHiddenText(786286), StringLookup.HiddenStringTable.GetHiddenText(786348))

                ' An empty setting leaves the Sub at once, so CalcMonthAttendance is skipped as
                ' well.
                If IsEmptyOrDbNull(Date_String) Then Exit Sub

                '分割ini日期
                SplitSS = Split(Date_String, StringLookup.HiddenStringTable.GetHiddenText(786366), -1, CompareMethod.Binary)

                Date_Value = SplitSS(1)

                '检测是否有效
                bIsGoodDate = IsDate(Date_Value)
                ' The tip is skipped only when the stored date is exactly today (a day difference
                ' of 0). An unreadable date, or any other day, shows it.
                If bIsGoodDate Then
                    '检测与当前日期相差天数是否 = 0
                    DateDifference = DateDiff(DateInterval.Day, CDate(Date_Value), Today)
                    bIsGoodDate = DateDifference = 0
                End If

                If Not bIsGoodDate Then
                    '打开出勤录入提示界面
                    FormManagement.FormRoutines.ShowFormModalOrModeless(My.Forms.Frm_Payout_Input_Tip, False)
                    Payout_INI = Nothing
                End If
            End If

            '调用月出勤函数
            CalcMonthAttendance()

        Catch ex As Exception
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(786372) + ex.Message, MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(786408))

        End Try

    End Sub

    Public Sub Set_INI_Payout_Input_Click()
        Try

            Dim bIsPayoutInputIniON As Boolean
            Dim bIsClicked As Boolean

            Dim SplitSS() As Object
            Dim strSS As String
            Dim strDefault As String

            Dim MenuItemObj As System.Windows.Forms.ToolStripMenuItem
            Dim MenuItemEntered As System.Windows.Forms.ToolStripMenuItem


            Dim StringEntered As String
            '定位菜单
            MenuItemObj = My.Forms.Frm_Main.MenuAlarm
            MenuItemEntered = My.Forms.Frm_Main.MenuAlarm

            StringEntered = ""
            strDefault = StringLookup.HiddenStringTable.GetHiddenText(786424)

            '查找 活跃状态
            strSS = SharedState.GlobalDefinitions.SystemInfo.GetInfo(StringLookup.HiddenStringTable.GetHiddenText(786472), StringLookup.HiddenStringTable.GetHiddenText(786496), StringLookup.HiddenStringTable.GetHiddenText(786520), strDefault)

            ' An empty setting leaves StringEntered as "", which the second check below treats as
            ' off, so the item stays unchecked.
            bIsPayoutInputIniON = Not IsEmptyOrDbNull(strSS)
            If bIsPayoutInputIniON Then
                SplitSS = Split(strSS, StringLookup.HiddenStringTable.GetHiddenText(786582), -1, CompareMethod.Binary)
                StringEntered = SplitSS(1)
            End If

            '取消打勾
            MenuItemObj.CheckState = CheckState.Unchecked
            MenuItemEntered.CheckState = CheckState.Unchecked

            bIsPayoutInputIniON = Not IsEmptyOrDbNull(StringEntered)
            If bIsPayoutInputIniON Then
                ' CBool accepts Boolean text such as "True" or numeric text. Any other text throws
                ' and is reported by the Catch.
                bIsClicked = CBool(StringEntered)
                If bIsClicked Then
                    '菜单勾选
                    MenuItemObj.CheckState = CheckState.Checked
                    MenuItemEntered.CheckState = CheckState.Checked

                    AppModules.AppFunctions.Open_Payout_Home_Directily_for_input()
                End If
            End If

        Catch ex As Exception
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(786588) + ex.Message, MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(786624))
        End Try

    End Sub

    ''' <summary>
    ''' Shows the holiday warning when a holiday falls within three days, unless the stored setting
    ''' says it is already handled. An open copy of the form is closed first.
    ''' </summary>
    Public Sub Open_Payout_Input_Sys_Holiday()
        Try
            Dim Holiday_Form As VALLERIA.Frm_Holiday_Warning

            Dim bIsTime As Boolean
            Dim bIsDone As Boolean
            Dim strINI As String
            Dim nDays As Object
            Dim SplitSS() As Object

            Dim Sinfo As VALLERIA.clsSystemInfo
            Dim Date_Value As Object
            '实例
            Holiday_Form = My.Forms.Frm_Holiday_Warning

            '检测是否已经打开 ，已经打开 就关闭
            bIsTime = Holiday_Form.isCurrFormLoadAndOpened
            If bIsTime Then
                Holiday_Form.Close()
            End If
            Holiday_Form = Nothing

            '检测三天内是否有假期
            bIsTime = SharedState.GlobalDefinitions.Holiday.Have_Holiday_In_Three_Day()
            If bIsTime Then

                Sinfo = SharedState.GlobalDefinitions.SystemInfo
                strINI = Sinfo.GetInfo(StringLookup.HiddenStringTable.GetHiddenText(786640), StringLookup.HiddenStringTable.GetHiddenText(786664), StringLookup.HiddenStringTable.GetHiddenText(786688), StringLookup.HiddenStringTable.GetHiddenText(786750))

                ' An empty setting ends the routine without showing the warning.
                bIsTime = IsEmptyOrDbNull(strINI)
                If bIsTime Then Exit Sub

                SplitSS = Split(strINI, StringLookup.HiddenStringTable.GetHiddenText(786782), -1, CompareMethod.Binary)
                Date_Value = SplitSS(1)

                ' A stored date becomes a day count, and a count of 0 (the same day) ends the
                ' routine. A value that is not a date is mapped to one of two fixed texts,
                ' depending on whether it equals True.
                bIsTime = IsDate(Date_Value)
                If bIsTime Then
                    nDays = DateDiff(DateInterval.Day, CDate(Date_Value), Today)
                Else
                    bIsTime = Date_Value = True
                    If bIsTime Then
                        nDays = StringLookup.HiddenStringTable.GetHiddenText(786788)
                    Else
                        nDays = StringLookup.HiddenStringTable.GetHiddenText(786794)
                    End If
                End If

                ' A numeric result is tested against 0. Otherwise the text is compared with a
                ' third fixed text, and a match also ends the routine before the warning is shown.
                bIsTime = IsNumeric(nDays)
                If bIsTime Then
                    bIsDone = nDays = 0
                    If bIsDone Then Exit Sub
                Else
                    bIsDone = nDays = StringLookup.HiddenStringTable.GetHiddenText(786800)
                    If bIsDone Then Exit Sub
                End If

                Sinfo = Nothing

                '打开假期提示界面
                FormManagement.FormRoutines.ShowFormModalOrModeless(My.Forms.Frm_Holiday_Warning, True)

            End If

        Catch ex As Exception
            MsgBox(StringLookup.HiddenStringTable.GetHiddenText(786806) + ex.Message, MsgBoxStyle.Exclamation, StringLookup.HiddenStringTable.GetHiddenText(786842))
        End Try

    End Sub
End Module
End Namespace
