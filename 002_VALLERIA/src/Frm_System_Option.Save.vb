' Saves the system option dialog: it reads the form's controls, checks the option and value fields
' and the picture folder, asks for confirmation, then writes the main settings as one delimited
' record through the shared system-setting object. After that it writes one operation-log entry
' per option and copies several values into GlobalVar before running the settings reload and
' refresh. A visible suspension window is then told to redisplay, auto-run is applied, and the
' form closes. Any exception is caught in one place and shown, leaving the form open.
Imports System.IO

Partial Public Class Frm_System_Option
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' All work sits in one Try block, so a failure partway through leaves the earlier steps done:
    ''' the setting record, log entries already saved and GlobalVar values already assigned.
    ''' </summary>
    Private Sub BtnSave_Click(sender As System.Object, e As System.EventArgs) Handles CmdConfirm.Click
        ' Declared outside the Try and starting empty, mainSet grows field by field into the
        ' single stored record.
        Dim mainSet As String = ""
        Try
            Dim option1, option2, option3, option4, option5, option6, option7, option8, option9 As String
            Dim mainText1, mainText2, mainText3, picturePath, pathHead As String
            Dim mainFlag1, autoRun, mainFlag2 As Boolean
            Dim number1, number2, number3 As Integer
            Dim color1, color2, color3 As System.Drawing.Color
            Dim value1, value2, setting1, setting2, setting3 As Object
            Dim settingFlag1, settingFlag2, checkState, checkState2, mainFlagObj As Object
            Dim logText, logItem As Object
            Dim sysSetting As clsSystemSetting
            Dim suspensionMain As Frm_Main_SuspensionWindow

            option1 = TxtOption1.Text
            option2 = TxtOption2.Text
            option3 = TxtOption3.Text
            option4 = TxtOption4.Text
            option5 = TxtOption5.Text
            option6 = TxtOption6.Text
            option7 = TxtOption7.Text
            option8 = TxtOption8.Text
            option9 = TxtOption9.Text
            mainFlag1 = ChkMainSet1.Checked
            autoRun = ChkAutoRun.Checked
            mainFlag2 = ChkMainSet2.Checked
            ' CInt runs on the raw text before any input check, so empty or non-numeric text
            ' throws here and is reported by the Catch block rather than by CheckInput. Decimal
            ' text is rounded to even, for example "2.5" becomes 2.
            number1 = CInt(TxtNumber1.Text)
            number2 = CInt(TxtNumber2.Text)
            number3 = CInt(TxtNumber3.Text)
            mainText1 = TxtMainSet1.Text
            mainText2 = TxtMainSet2.Text
            picturePath = TxtPicturePath.Text
            mainText3 = TxtMainSet3.Text
            color1 = LblColor1.BackColor
            color2 = LblColor2.BackColor
            color3 = LblColor3.BackColor
            ' Held as Object so they can be concatenated into log text and assigned to the
            ' GlobalVar option values unchanged.
            value1 = TxtValue1.Text
            value2 = TxtValue2.Text

            ' Checks run in this order and the first one that returns False ends the save before
            ' anything is written, so this order decides which field is reported first.
            If Not CheckInput(TxtValue1, StringTable.GetText(750070)) Then Exit Sub
            If Not CheckInput(TxtValue2, StringTable.GetText(750086)) Then Exit Sub
            If Not CheckInput(TxtOption1, StringTable.GetText(750102)) Then Exit Sub
            If Not CheckInput(TxtOption2, StringTable.GetText(750116)) Then Exit Sub
            If Not CheckInput(TxtOption3, StringTable.GetText(750128)) Then Exit Sub
            If Not CheckInput(TxtOption4, StringTable.GetText(750140)) Then Exit Sub
            If Not CheckInput(TxtOption5, StringTable.GetText(750152)) Then Exit Sub
            If Not CheckInput(TxtOption6, StringTable.GetText(750164)) Then Exit Sub
            If Not CheckInput(TxtOption7, StringTable.GetText(750176)) Then Exit Sub
            If Not CheckInput(TxtOption8, StringTable.GetText(750188)) Then Exit Sub
            If Not CheckInput(TxtOption9, StringTable.GetText(750200)) Then Exit Sub

            ' SelectTab(2) is zero-based and selects the third tab, so the user lands on the
            ' picture-path box that failed.
            If CommonFunc.IsInvalidPath(picturePath) Then
                MsgBox(StringTable.GetText(750212), MsgBoxStyle.Exclamation, StringTable.GetText(750250))
                TabOptions.SelectTab(2)
                TxtPicturePath.Focus()
                Exit Sub
            End If

            ' When the first character equals this StringTable text, the path is treated as
            ' relative to the application folder and AppPath is prefixed, so Directory.Exists
            ' below checks the real folder. Mid returns "" for an empty path, so no prefix is
            ' added then.
            If Mid(picturePath, 1, 1) = StringTable.GetText(750266) Then
                picturePath = GlobalVar.AppPath & picturePath
            End If

            If Not Directory.Exists(picturePath) Then
                MsgBox(StringTable.GetText(750272), MsgBoxStyle.Exclamation, StringTable.GetText(750308))
                TabOptions.SelectTab(2)
                TxtPicturePath.Focus()
                Exit Sub
            End If

            ' The question comes only after every check has passed. Answering No returns before
            ' any setting, log or global is touched.
            If MsgBox(StringTable.GetText(750324), MsgBoxStyle.YesNo Or MsgBoxStyle.Question, StringTable.GetText(750354)) = MsgBoxResult.No Then
                Exit Sub
            End If

            ' This reverses the prefixing above so the record stores a relative path. For example,
            ' if AppPath is 10 characters long, pathHead is characters 1 to 10 and the test reads
            ' character 11. When those match AppPath and character 11 is the marker text, Mid from
            ' position 11 keeps the marker and everything after it. A Length past the end just
            ' returns to the end of the string.
            pathHead = Mid(picturePath, 1, Len(GlobalVar.AppPath))
            If pathHead = GlobalVar.AppPath AndAlso Mid(picturePath, Len(GlobalVar.AppPath) + 1, 1) = StringTable.GetText(750266) Then
                picturePath = Mid(picturePath, Len(GlobalVar.AppPath) + 1, Len(picturePath))
            End If

            ' Only this reference is used for the delete and insert below, and it is cleared once
            ' logging is done.
            sysSetting = GlobalVar.SystemSetting

            ' Boxing the checkbox state lets the same value serve both the record below and the
            ' first log entry.
            mainFlagObj = mainFlag1
            ' The record starts with a literal 1, and each value is followed by a StringTable
            ' separator. These lines fix the field order, so inserting or moving one shifts every
            ' later field. Booleans concatenate as "True" or "False".
            mainSet = mainSet & 1 & StringTable.GetText(750370)
            mainSet = mainSet & autoRun & StringTable.GetText(750376)
            mainSet &= mainFlagObj & StringTable.GetText(750382)
            mainSet = mainSet & mainText1 & StringTable.GetText(750388)
            mainSet = mainSet & number1 & StringTable.GetText(750394)
            mainSet = mainSet & number2 & StringTable.GetText(750400)
            mainSet = mainSet & number3 & StringTable.GetText(750406)
            mainSet = mainSet & mainText2 & StringTable.GetText(750412)
            ' ToWin32 gives an Integer in 0x00BBGGRR order, so pure red (255, 0, 0) is written as
            ' 255 and pure blue as 16711680.
            mainSet = mainSet & System.Drawing.ColorTranslator.ToWin32(color1) & StringTable.GetText(750418)
            mainSet = mainSet & System.Drawing.ColorTranslator.ToWin32(color2) & StringTable.GetText(750424)
            mainSet = mainSet & System.Drawing.ColorTranslator.ToWin32(color3) & StringTable.GetText(750430)
            mainSet = mainSet & picturePath & StringTable.GetText(750436)
            mainSet = mainSet & mainText3 & StringTable.GetText(750442)
            mainSet = mainSet & mainFlag2 & StringTable.GetText(750448)
            ' The date plus two user/time pairs close the record. Both pairs take the current user
            ' and time at save, and the last field has no trailing separator.
            mainSet = mainSet & CommonFunc.FormatDate(CStr(Today), StringTable.GetText(750454)) & StringTable.GetText(750478)
            mainSet = mainSet & GlobalVar.CurrentUser & StringTable.GetText(750484)
            mainSet = mainSet & CommonFunc.FormatTime(Now) & StringTable.GetText(750490)
            mainSet = mainSet & GlobalVar.CurrentUser & StringTable.GetText(750496)
            mainSet &= CommonFunc.FormatTime(Now)

            ' The delete runs before the insert. If the insert throws, the delete has already
            ' happened and the Catch block reports the error.
            sysSetting.Delete_All(StringTable.GetText(750502))
            sysSetting.Insert(StringTable.GetText(750530), StringTable.GetText(750558), mainSet, StringTable.GetText(751134))

            ' Every log block follows one pattern: set logItem, build logText as item, text,
            ' value, text, and pass both to Save_Data together with fixed texts. Only the texts
            ' and the value change from block to block.
            logItem = StringTable.GetText(751160)
            logText = logItem & StringTable.GetText(751194)
            logText &= mainFlagObj & StringTable.GetText(751200)
            GlobalVar.OperationLog.Save_Data(StringTable.GetText(751206), StringTable.GetText(751230), StringTable.GetText(751254), logText, logItem, StringTable.GetText(751316), StringTable.GetText(751332))

            logItem = StringTable.GetText(751348)
            logText = logItem & StringTable.GetText(751398)
            logText &= value1 & StringTable.GetText(751404)
            GlobalVar.OperationLog.Save_Data(StringTable.GetText(751410), StringTable.GetText(751434), StringTable.GetText(751458), logText, logItem, StringTable.GetText(751520), StringTable.GetText(751536))
            ' The global is assigned only after its log entry is saved, so if Save_Data throws,
            ' the global keeps its old value.
            GlobalVar.OptionValue1 = value1

            logItem = StringTable.GetText(751552)
            logText = logItem & StringTable.GetText(751610)
            logText &= value2 & StringTable.GetText(751616)
            GlobalVar.OperationLog.Save_Data(StringTable.GetText(751622), StringTable.GetText(751646), StringTable.GetText(751670), logText, logItem, StringTable.GetText(751732), StringTable.GetText(751748))
            GlobalVar.OptionValue2 = value2

            ' The two setting texts are only logged here; neither is copied into a global.
            setting1 = TxtSetting1.Text
            logItem = StringTable.GetText(751764)
            logText = logItem & StringTable.GetText(751806)
            logText &= setting1 & StringTable.GetText(751812)
            GlobalVar.OperationLog.Save_Data(StringTable.GetText(751818), StringTable.GetText(751842), StringTable.GetText(751866), logText, logItem, StringTable.GetText(751928), StringTable.GetText(751944))

            setting2 = TxtSetting2.Text
            logItem = StringTable.GetText(751960)
            logText = logItem & StringTable.GetText(752010)
            logText &= setting2 & StringTable.GetText(752016)
            GlobalVar.OperationLog.Save_Data(StringTable.GetText(752022), StringTable.GetText(752046), StringTable.GetText(752070), logText, logItem, StringTable.GetText(752132), StringTable.GetText(752148))

            settingFlag1 = ChkSetting1.Checked
            logItem = StringTable.GetText(752164)
            logText = logItem & StringTable.GetText(752230)
            logText &= settingFlag1 & StringTable.GetText(752236)
            GlobalVar.OperationLog.Save_Data(StringTable.GetText(752242), StringTable.GetText(752266), StringTable.GetText(752290), logText, logItem, StringTable.GetText(752352), StringTable.GetText(752368))
            ' SettingFlag1 receives the boxed Boolean; the checkboxes that follow are only logged.
            GlobalVar.SettingFlag1 = settingFlag1

            settingFlag2 = ChkSetting2.Checked
            logItem = StringTable.GetText(752384)
            logText = logItem & StringTable.GetText(752432)
            logText &= settingFlag2 & StringTable.GetText(752438)
            GlobalVar.OperationLog.Save_Data(StringTable.GetText(752444), StringTable.GetText(752468), StringTable.GetText(752492), logText, logItem, StringTable.GetText(752554), StringTable.GetText(752570))

            ' One variable is reused for three checkboxes, and each value is logged before the
            ' next read overwrites it.
            checkState = ChkSetting3.Checked
            logItem = StringTable.GetText(752586)
            logText = logItem & StringTable.GetText(752628)
            logText &= checkState & StringTable.GetText(752634)
            GlobalVar.OperationLog.Save_Data(StringTable.GetText(752640), StringTable.GetText(752664), StringTable.GetText(752688), logText, logItem, StringTable.GetText(752750), StringTable.GetText(752766))

            checkState = ChkSetting4.Checked
            logItem = StringTable.GetText(752782)
            logText = logItem & StringTable.GetText(752826)
            logText &= checkState & StringTable.GetText(752832)
            GlobalVar.OperationLog.Save_Data(StringTable.GetText(752838), StringTable.GetText(752862), StringTable.GetText(752886), logText, logItem, StringTable.GetText(752948), StringTable.GetText(752964))

            checkState = ChkSetting5.Checked
            logItem = StringTable.GetText(752980)
            logText = logItem & StringTable.GetText(753026)
            logText &= checkState & StringTable.GetText(753032)
            GlobalVar.OperationLog.Save_Data(StringTable.GetText(753038), StringTable.GetText(753062), StringTable.GetText(753086), logText, logItem, StringTable.GetText(753148), StringTable.GetText(753164))

            setting3 = TxtSetting3.Text
            logItem = StringTable.GetText(753180)
            logText = logItem & StringTable.GetText(753236)
            logText &= setting3 & StringTable.GetText(753242)
            GlobalVar.OperationLog.Save_Data(StringTable.GetText(753248), StringTable.GetText(753272), StringTable.GetText(753296), logText, logItem, StringTable.GetText(753358), StringTable.GetText(753374))
            ' SettingText is assigned last of the globals set so far, so the reload and refresh
            ' below run after OptionValue1, OptionValue2, SettingFlag1 and SettingText hold the
            ' new values.
            GlobalVar.SettingText = setting3
            CommonFunc.ReloadSettings()
            InitModule.RefreshSettings()

            ' My.Forms returns the default instance and creates one if none exists, so the Visible
            ' test keeps a hidden window from being refreshed. Setting the local to Nothing
            ' afterwards clears only this reference, not the form.
            suspensionMain = My.Forms.Frm_Main_SuspensionWindow
            If suspensionMain.Visible Then
                suspensionMain.LunLiudisplayInfo()
            End If
            suspensionMain = Nothing

            ' This variable is reused the same way for the last two checkboxes.
            checkState2 = ChkSetting6.Checked
            logItem = StringTable.GetText(753390)
            logText = logItem & StringTable.GetText(753446)
            logText &= checkState2 & StringTable.GetText(753452)
            GlobalVar.OperationLog.Save_Data(StringTable.GetText(753458), StringTable.GetText(753482), StringTable.GetText(753506), logText, logItem, StringTable.GetText(753568), StringTable.GetText(753584))

            checkState2 = ChkSetting7.Checked
            logItem = StringTable.GetText(753600)
            logText = logItem & StringTable.GetText(753652)
            logText &= checkState2 & StringTable.GetText(753658)
            GlobalVar.OperationLog.Save_Data(StringTable.GetText(753664), StringTable.GetText(753688), StringTable.GetText(753712), logText, logItem, StringTable.GetText(753774), StringTable.GetText(753790))

            ' The nine options were checked by CheckInput earlier and are logged from the text
            ' captured at the top, not read again from the controls.
            logItem = StringTable.GetText(753806)
            logText = logItem & StringTable.GetText(753852)
            logText &= option1 & StringTable.GetText(753858)
            GlobalVar.OperationLog.Save_Data(StringTable.GetText(753864), StringTable.GetText(753888), StringTable.GetText(753912), logText, logItem, StringTable.GetText(753974), StringTable.GetText(753990))

            logItem = StringTable.GetText(754006)
            logText = logItem & StringTable.GetText(754044)
            logText &= option2 & StringTable.GetText(754050)
            GlobalVar.OperationLog.Save_Data(StringTable.GetText(754056), StringTable.GetText(754080), StringTable.GetText(754104), logText, logItem, StringTable.GetText(754166), StringTable.GetText(754182))

            logItem = StringTable.GetText(754198)
            logText = logItem & StringTable.GetText(754234)
            logText &= option3 & StringTable.GetText(754240)
            GlobalVar.OperationLog.Save_Data(StringTable.GetText(754246), StringTable.GetText(754270), StringTable.GetText(754294), logText, logItem, StringTable.GetText(754356), StringTable.GetText(754372))

            logItem = StringTable.GetText(754388)
            logText = logItem & StringTable.GetText(754424)
            logText &= option4 & StringTable.GetText(754430)
            GlobalVar.OperationLog.Save_Data(StringTable.GetText(754436), StringTable.GetText(754460), StringTable.GetText(754484), logText, logItem, StringTable.GetText(754546), StringTable.GetText(754562))

            logItem = StringTable.GetText(754578)
            logText = logItem & StringTable.GetText(754618)
            logText &= option5 & StringTable.GetText(754624)
            GlobalVar.OperationLog.Save_Data(StringTable.GetText(754630), StringTable.GetText(754654), StringTable.GetText(754678), logText, logItem, StringTable.GetText(754740), StringTable.GetText(754756))

            logItem = StringTable.GetText(754772)
            logText = logItem & StringTable.GetText(754810)
            logText &= option6 & StringTable.GetText(754816)
            GlobalVar.OperationLog.Save_Data(StringTable.GetText(754822), StringTable.GetText(754846), StringTable.GetText(754870), logText, logItem, StringTable.GetText(754932), StringTable.GetText(754948))

            logItem = StringTable.GetText(754964)
            logText = logItem & StringTable.GetText(755002)
            logText &= option7 & StringTable.GetText(755008)
            GlobalVar.OperationLog.Save_Data(StringTable.GetText(755014), StringTable.GetText(755038), StringTable.GetText(755062), logText, logItem, StringTable.GetText(755124), StringTable.GetText(755140))

            logItem = StringTable.GetText(755156)
            logText = logItem & StringTable.GetText(755198)
            logText &= option8 & StringTable.GetText(755204)
            GlobalVar.OperationLog.Save_Data(StringTable.GetText(755210), StringTable.GetText(755234), StringTable.GetText(755258), logText, logItem, StringTable.GetText(755320), StringTable.GetText(755336))

            logItem = StringTable.GetText(755352)
            logText = logItem & StringTable.GetText(755392)
            logText &= option9 & StringTable.GetText(755398)
            GlobalVar.OperationLog.Save_Data(StringTable.GetText(755404), StringTable.GetText(755428), StringTable.GetText(755452), logText, logItem, StringTable.GetText(755514), StringTable.GetText(755530))

            ' number1 is reused for the interval. Its earlier TxtNumber1 value is already inside
            ' mainSet, so overwriting it here does not change the stored record. CInt on the
            ' Decimal value rounds to even.
            number1 = CInt(NudInterval.Value)
            logItem = StringTable.GetText(755546)
            logText = logItem & StringTable.GetText(755608)
            logText &= number1 & StringTable.GetText(755614)
            GlobalVar.OperationLog.Save_Data(StringTable.GetText(755620), StringTable.GetText(755644), StringTable.GetText(755668), logText, logItem, StringTable.GetText(755730), StringTable.GetText(755746))
            ' The interval global is assigned after the reload and refresh above have run.
            GlobalVar.IntervalValue = number1

            sysSetting = Nothing
            ' Auto-run is applied last, after everything has been stored and logged. An exception
            ' here still goes to the Catch block, so no success message is shown.
            GlobalVar.AutoRunHelper.setApplicationIsAutoRun(autoRun)
            MsgBox(StringTable.GetText(755762), MsgBoxStyle.Exclamation, StringTable.GetText(755776))
            ' The form closes only on this path. Check failures, a No answer and exceptions all
            ' leave it open for correction.
            Me.Close()
        Catch ex As Exception
            ' The exception message is appended to a fixed text, and the handler catches every
            ' exception type, including the CInt failures above.
            MsgBox(StringTable.GetText(755792) & ex.Message, MsgBoxStyle.Exclamation, StringTable.GetText(755828))
        End Try

    End Sub

End Class
