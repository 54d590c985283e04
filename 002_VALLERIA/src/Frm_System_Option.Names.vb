''' <summary>
''' The controls of this window under the names its code pieces use (the layout is in
''' Frm_System_Option.Designer.vb), and the helpers the pieces call: reading the stored options
''' into the window, the sound preview, the file choice and the checks.
''' </summary>
Partial Public Class Frm_System_Option

#Region "Frm_System_Option.Save.vb (the options record, the rates and the other settings)"
    ''' <summary>
    ''' Every property in this region returns a designer control under another name. Some controls
    ''' have two names: txtColor1 is also Lbl_Backcolor_color, txtBackupPath is also Txt_FilePath,
    ''' and txt_ListeningPath is also Video_TextBox_test. A change made through one name shows
    ''' through the other.
    ''' </summary>
    Private ReadOnly Property TabOptions As TabControl
        Get
            Return TabMain
        End Get
    End Property
    Private ReadOnly Property ChkAutoRun As CheckBox
        Get
            Return cbAutoRun
        End Get
    End Property
    Private ReadOnly Property ChkMainSet1 As CheckBox
        Get
            Return cbPlayBackgroundSoundOnStartup
        End Get
    End Property
    Private ReadOnly Property TxtMainSet1 As ComboBox
        Get
            Return txtDefaultOpenWindow
        End Get
    End Property
    Private ReadOnly Property TxtNumber1 As NumericUpDown
        Get
            Return NumericUpDownPayout
        End Get
    End Property
    Private ReadOnly Property TxtNumber2 As NumericUpDown
        Get
            Return NumericUpDownIncome
        End Get
    End Property
    Private ReadOnly Property TxtNumber3 As NumericUpDown
        Get
            Return NumericUpDownWithdraw
        End Get
    End Property
    Private ReadOnly Property TxtMainSet2 As ComboBox
        Get
            Return txtDataDefaultDisplayWay
        End Get
    End Property
    ''' <summary>
    ''' The three colour properties return text boxes whose BackColor holds the chosen colour, as
    ''' Init_Setting_Values sets it.
    ''' </summary>
    Private ReadOnly Property LblColor1 As TextBox
        Get
            Return txtColor1
        End Get
    End Property
    Private ReadOnly Property LblColor2 As TextBox
        Get
            Return txtColor2
        End Get
    End Property
    Private ReadOnly Property LblColor3 As TextBox
        Get
            Return txtColor3
        End Get
    End Property
    Private ReadOnly Property TxtPicturePath As TextBox
        Get
            Return txtBackupPath
        End Get
    End Property
    Private ReadOnly Property TxtMainSet3 As NumericUpDown
        Get
            Return NumericUpDownDataAutoBackupPeriod
        End Get
    End Property
    Private ReadOnly Property ChkMainSet2 As CheckBox
        Get
            Return cbRememberUserOnLastLogin
        End Get
    End Property
    Private ReadOnly Property TxtValue1 As TextBox
        Get
            Return txtCurrentLiveRate
        End Get
    End Property
    Private ReadOnly Property TxtValue2 As TextBox
        Get
            Return txtInterestTaxRate
        End Get
    End Property
    Private ReadOnly Property TxtOption1 As TextBox
        Get
            Return txtCurrRateThreeMon
        End Get
    End Property
    Private ReadOnly Property TxtOption2 As TextBox
        Get
            Return txtCurrRateHalf
        End Get
    End Property
    Private ReadOnly Property TxtOption3 As TextBox
        Get
            Return txtCurrRateOne
        End Get
    End Property
    Private ReadOnly Property TxtOption4 As TextBox
        Get
            Return txtCurrRateTwo
        End Get
    End Property
    Private ReadOnly Property TxtOption5 As TextBox
        Get
            Return txtCurrRateThree
        End Get
    End Property
    Private ReadOnly Property TxtOption6 As TextBox
        Get
            Return txtCurrRateFive
        End Get
    End Property
    Private ReadOnly Property TxtOption7 As TextBox
        Get
            Return txtCurrRateOne1
        End Get
    End Property
    Private ReadOnly Property TxtOption8 As TextBox
        Get
            Return txtCurrRateThree1
        End Get
    End Property
    Private ReadOnly Property TxtOption9 As TextBox
        Get
            Return txtCurrRateFive1
        End Get
    End Property
    Private ReadOnly Property TxtSetting1 As TextBox
        Get
            Return txt_ListeningPath
        End Get
    End Property
    Private ReadOnly Property TxtSetting2 As TextBox
        Get
            Return txt_FileName_1
        End Get
    End Property
    Private ReadOnly Property TxtSetting3 As ComboBox
        Get
            Return txtGanZiCalc
        End Get
    End Property
    Private ReadOnly Property ChkSetting1 As CheckBox
        Get
            Return cbDisplayHomePageOnStartUp
        End Get
    End Property
    Private ReadOnly Property ChkSetting2 As CheckBox
        Get
            Return cbApplicationMinimizeHideNotify
        End Get
    End Property
    Private ReadOnly Property ChkSetting3 As CheckBox
        Get
            Return cbDisplaySuspendWindow
        End Get
    End Property
    Private ReadOnly Property ChkSetting4 As CheckBox
        Get
            Return cbAutoBackupOnExitSystem
        End Get
    End Property
    ''' <summary>
    ''' These three map the time-speech choices to radio buttons.
    ''' </summary>
    Private ReadOnly Property ChkSetting5 As RadioButton
        Get
            Return cbIntHourTimeSpeech
        End Get
    End Property
    Private ReadOnly Property ChkSetting6 As RadioButton
        Get
            Return cbHalfHourTimeSpeech
        End Get
    End Property
    Private ReadOnly Property ChkSetting7 As RadioButton
        Get
            Return cbTenMinuteTimeSpeech
        End Get
    End Property
    Private ReadOnly Property NudInterval As NumericUpDown
        Get
            Return nudComputerLeisureTimeAllowed
        End Get
    End Property

    ''' <summary>
    ''' All checking is done by Text_Setting_Listen. The result is returned unchanged.
    ''' </summary>
    Private Function CheckInput(ByVal target As TextBox, ByVal e As String) As Boolean
        Return Text_Setting_Listen(target, e)
    End Function

    Private Class CommonFunc
        ' A path that is empty or holds characters no path may hold.
        Public Shared Function IsInvalidPath(ByVal Path_Text As String) As Boolean
            ' OrElse runs the character scan only when IsEmptyValue returns False.
            ' GetInvalidPathChars includes '|', so "C:\a|b" counts as invalid, but '*' and '?' are
            ' not in it, so a wildcard path passes.
            Return IsEmptyValue(Path_Text) OrElse Path_Text.IndexOfAny(IO.Path.GetInvalidPathChars()) >= 0
        End Function

        Public Shared Function FormatDate(ByVal Value As Object, ByVal FormatText As String) As String
            Return Public_Main.FormatDate(Value, FormatText)
        End Function

        Public Shared Function FormatTime(ByVal Value As Object) As String
            Return Format_Date_Time(Value)
        End Function

        ''' <summary>
        ''' ReloadSettings, InitModule.RefreshSettings and NewXiteDll.RefreshSystemSetting all make
        ''' the same ModPublic.LoadSystemSetting call.
        ''' </summary>
        Public Shared Sub ReloadSettings()
            ModPublic.LoadSystemSetting()
        End Sub
    End Class

    Private Class InitModule
        Public Shared Sub RefreshSettings()
            ModPublic.LoadSystemSetting()
        End Sub
    End Class
#End Region

#Region "Frm_System_Option.VideoAndColor.vb (colours, folder, player, load and close)"
    Private ReadOnly Property ColorDialog1 As ColorDialog
        Get
            Return ColorDialogSystemSetting
        End Get
    End Property
    Private ReadOnly Property Lbl_Backcolor_color As TextBox
        Get
            Return txtColor1
        End Get
    End Property
    Private ReadOnly Property Lbl_All_Backcolor_color As TextBox
        Get
            Return txtColor2
        End Get
    End Property
    Private ReadOnly Property Lbl_Report_Backcolor_color As TextBox
        Get
            Return txtColor3
        End Get
    End Property
    Private ReadOnly Property FolderBrowserDialog1 As FolderBrowserDialog
        Get
            Return FolderBrowserDialogSystemSetting
        End Get
    End Property
    Private ReadOnly Property Txt_FilePath As TextBox
        Get
            Return txtBackupPath
        End Get
    End Property
    Private ReadOnly Property AxWindowsMediaPlayer_main_frm As AxWMPLib.AxWindowsMediaPlayer
        Get
            Return AxWindowsMediaPlayer1
        End Get
    End Property
    Private ReadOnly Property Video_TextBox_test As TextBox
        Get
            Return txt_ListeningPath
        End Get
    End Property
    Private ReadOnly Property Video_Drop_Area As TextBox
        Get
            Return txt_FileName_1
        End Get
    End Property

    Private Class ob_Access
        Public Shared ReadOnly Property Module_Call As clsSystemLogRecord
            Get
                ' Returns SystemLogRecord as it is at each read.
                Return SystemLogRecord
            End Get
        End Property
    End Class

    Private Sub Frm_System_Option_Child_Call(ByVal frm As Form)
        FormHelper.ReleaseForm(frm)
    End Sub

    ''' <summary>
    ''' The bounds are passed through as Double, and the range rule is whatever CheckNumberRange
    ''' applies.
    ''' </summary>
    Private Function CheckNumerial_Int(ByVal target As TextBox, ByVal MinValue As Double, ByVal MaxValue As Double) As Boolean
        Return CheckNumberRange(target, MinValue, MaxValue)
    End Function

    ' The stored options shown in the window, after the lists of its drop-downs: the options
    ' record (M_Sys_Option, in the order BtnSave_Click writes it), the rates and spare time the
    ' program holds, the calculation of the stems and branches, and the deposit rates (tbSysSet
    ' BankRate01 to BankRate09).
    Private Sub Init_Setting_Values()
        Dim Option_Info() As String
        Dim Rate_Boxes() As TextBox = {txtCurrRateThreeMon, txtCurrRateHalf, txtCurrRateOne, txtCurrRateTwo, txtCurrRateThree, txtCurrRateFive, txtCurrRateOne1, txtCurrRateThree1, txtCurrRateFive1}
        Dim i As Integer

        ' The drop-down lists are filled before their Text is set below, so the stored text can
        ' match an entry.
        LoadComboBoxItems()
        ' Field 0 of the split record is skipped, and fields 1 to 13 are read. Fewer than 14 parts
        ' skips the whole block and leaves those controls as they were.
        Option_Info = Split(DatabaseLink.GetInfo(TableOption, KeyOption, FieldsOption, CStr(OptionRowId)), "|")
        If Option_Info.Length > 13 Then
            ' Only the exact text "True" checks the box. "true" or "1" leaves it unchecked.
            cbAutoRun.Checked = (Option_Info(1) = "True")
            cbPlayBackgroundSoundOnStartup.Checked = (Option_Info(2) = "True")
            txtDefaultOpenWindow.Text = Option_Info(3)
            ' Val reads the leading number, so "12abc" gives 12 and "" gives 0.
            ' NumericUpDown.Value throws if the number is outside the control's Minimum and
            ' Maximum.
            NumericUpDownPayout.Value = Val(Option_Info(4))
            NumericUpDownIncome.Value = Val(Option_Info(5))
            NumericUpDownWithdraw.Value = Val(Option_Info(6))
            txtDataDefaultDisplayWay.Text = Option_Info(7)
            ' FromWin32 reads the integer with red in the low byte, so 255 gives pure red.
            txtColor1.BackColor = ColorTranslator.FromWin32(Val(Option_Info(8)))
            txtColor2.BackColor = ColorTranslator.FromWin32(Val(Option_Info(9)))
            txtColor3.BackColor = ColorTranslator.FromWin32(Val(Option_Info(10)))
            txtBackupPath.Text = Option_Info(11)
            NumericUpDownDataAutoBackupPeriod.Value = Val(Option_Info(12))
            cbRememberUserOnLastLogin.Checked = (Option_Info(13) = "True")
        End If
        ' The rate, tax and idle-time values below are read only after this reload.
        ModPublic.LoadSystemSetting()
        txtCurrentLiveRate.Text = CStr(SystemRoutines.AppRoutines.currentBankSavingRate)
        txtInterestTaxRate.Text = CStr(SystemRoutines.AppRoutines.currentBankTaxRate)
        nudComputerLeisureTimeAllowed.Value = SystemRoutines.AppRoutines.nudAllowedComputerLeisureTimes
        txtGanZiCalc.Text = GlobalVar.SettingText
        ' i from 0 to 8 builds the keys BankRate01 to BankRate09 with Format(i + 1, "00"). i = 0
        ' fills txtCurrRateThreeMon from BankRate01, and i = 8 fills txtCurrRateFive1 from
        ' BankRate09. Every "|" in the returned text is removed.
        For i = 0 To Rate_Boxes.Length - 1
            Rate_Boxes(i).Text = Replace(DatabaseLink.GetInfo("tbSysSet", "SetName", "SetValue", "BankRate" & Format(i + 1, "00")), "|", "")
        Next
    End Sub

    ' The two sound previews start idle (the marks Frm_System_Option.DataButtons.vb reads).
    Private Sub Init_Setting_Controls()
        ' These exact strings are the idle markers that the preview buttons compare against. A
        ' different text here would make the first click stop instead of play.
        lblAllTime.Text = "00:00:00"
        lblRatio.Text = "速度:1"
    End Sub
#End Region

#Region "Frm_System_Option.DataButtons.vb (choosing and hearing the sound files)"
    ''' <summary>
    ''' Both arguments are passed on as Object.
    ''' </summary>
    Private Sub Ctl_Play(ByVal File_Path As Object, ByVal State_Label As Object)
        Video_Play_File(File_Path, State_Label)
    End Sub

    Private Sub Ctl_Stop()
        VideoStop()
    End Sub

    Private Sub SelectFilePath(ByVal target As TextBox)
        FileStand(target)
    End Sub

    Private Class NewXiteDll
        ' Chooses a file into the box, as the browse buttons do.
        Public Shared Sub ReserveAccess(ByVal target As TextBox, ByVal h As Integer, ByVal m As Integer)
            ' Works only when the box sits on a Frm_System_Option. On another form the cast
            ' throws, and with no form at all the call fails on Nothing.
            CType(target.FindForm(), Frm_System_Option).SelectFilePath(target)
        End Sub

        Public Shared Sub RefreshSystemSetting()
            ModPublic.LoadSystemSetting()
        End Sub

        ' The path of the file dropped on the box.
        Public Shared Sub DoDragDrop(ByVal e As DragEventArgs, ByVal target As TextBox, ByVal other As Object, ByVal index As Integer)
            ' GetData gives Nothing when no file list is present, and the check below then leaves
            ' the box unchanged. When several files are dropped, only the first path is used.
            Dim File_Names() As String = CType(e.Data.GetData(DataFormats.FileDrop), String())
            If File_Names IsNot Nothing AndAlso File_Names.Length > 0 Then target.Text = File_Names(0)
        End Sub
    End Class
#End Region

End Class
