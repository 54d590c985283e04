''' <summary>
''' The names the pieces of Frm_Holiday_Edit use for its controls (declared in Frm_Holiday_Edit.vb)
''' and for the program's objects and routines; each hands on to the declared control or routine.
''' </summary>
Partial Public Class Frm_Holiday_Edit

#Region "Frm_Holiday_Edit.DefaultValues.vb"
    ''' <summary>
    ''' Each property here returns a designer control under the name the DefaultValues code uses, so
    ''' one control can have two names: nudMonth and NUD_Holiday_Month both give NumericUpDownMonth,
    ''' and a value set through one is read through the other.
    ''' </summary>
    Private ReadOnly Property nudMonth() As System.Windows.Forms.NumericUpDown
        Get
            Return NumericUpDownMonth
        End Get
    End Property
    Private ReadOnly Property nudDay() As System.Windows.Forms.NumericUpDown
        Get
            Return NumericUpDownDay
        End Get
    End Property
    Private ReadOnly Property txtHolName() As System.Windows.Forms.TextBox
        Get
            Return txtHolidayName
        End Get
    End Property
    Private ReadOnly Property cmbHolType() As System.Windows.Forms.ComboBox
        Get
            Return txtHolidayType
        End Get
    End Property
    Private ReadOnly Property cmbHolCategory() As System.Windows.Forms.ComboBox
        Get
            Return txtHolidayCategory
        End Get
    End Property
    ''' <summary>
    ''' cmbAdjust is the importance list: SetCMB fills it from HolidayImportanceList, and
    ''' Report_Init writes 重要 or 一般 into the same control as txtImportant.
    ''' </summary>
    Private ReadOnly Property cmbAdjust() As System.Windows.Forms.ComboBox
        Get
            Return txtImportant
        End Get
    End Property
    Private ReadOnly Property cmbWeekMonth() As System.Windows.Forms.ComboBox
        Get
            Return txtOtherMonth
        End Get
    End Property
    Private ReadOnly Property cmbWeekIndex() As System.Windows.Forms.ComboBox
        Get
            Return txtOtherNo
        End Get
    End Property
    Private ReadOnly Property cmbWeekDay() As System.Windows.Forms.ComboBox
        Get
            Return txtOtherWeekday
        End Get
    End Property
    Private ReadOnly Property dtpDate() As System.Windows.Forms.DateTimePicker
        Get
            Return dtpEndDate
        End Get
    End Property
    Private ReadOnly Property chkIncludeStartYear() As System.Windows.Forms.CheckBox
        Get
            Return cbIncludeSYear
        End Get
    End Property
    Private ReadOnly Property chkRunYue() As System.Windows.Forms.CheckBox
        Get
            Return cbRunMonth
        End Get
    End Property
#End Region

#Region "Frm_Holiday_Edit.DateAndMusic.vb"
    ''' <summary>
    ''' These are the names the DateAndMusic code uses. CMB_Calendar_Kind and cmbHolType are both
    ''' txtHolidayType, so the calendar kind tested there is the type chosen in the holiday-type
    ''' list.
    ''' </summary>
    Private ReadOnly Property TXT_Holiday_Name() As System.Windows.Forms.TextBox
        Get
            Return txtHolidayName
        End Get
    End Property
    Private ReadOnly Property NUD_Holiday_Month() As System.Windows.Forms.NumericUpDown
        Get
            Return NumericUpDownMonth
        End Get
    End Property
    Private ReadOnly Property NUD_Holiday_Date() As System.Windows.Forms.NumericUpDown
        Get
            Return NumericUpDownDay
        End Get
    End Property
    Private ReadOnly Property CMB_Calendar_Kind() As System.Windows.Forms.ComboBox
        Get
            Return txtHolidayType
        End Get
    End Property
    Private ReadOnly Property CMB_Week_Month() As System.Windows.Forms.ComboBox
        Get
            Return txtOtherMonth
        End Get
    End Property
    Private ReadOnly Property CMB_Week_Number() As System.Windows.Forms.ComboBox
        Get
            Return txtOtherNo
        End Get
    End Property
    Private ReadOnly Property CMB_Week_Day() As System.Windows.Forms.ComboBox
        Get
            Return txtOtherWeekday
        End Get
    End Property
    Private ReadOnly Property CHK_Leap_Month() As System.Windows.Forms.CheckBox
        Get
            Return cbRunMonth
        End Get
    End Property
    Private ReadOnly Property LBL_Standard_Date() As System.Windows.Forms.TextBox
        Get
            Return txtHolidayDate
        End Get
    End Property
    ''' <summary>
    ''' Music_Open_Dlg is the ofdBackup dialog; Choose_Music overwrites its Filter, FileName and
    ''' Title each time.
    ''' </summary>
    Private ReadOnly Property Music_Open_Dlg() As System.Windows.Forms.OpenFileDialog
        Get
            Return ofdBackup
        End Get
    End Property
#End Region

#Region "Frm_Holiday_Edit.EventHandlers.vb"
    Private ReadOnly Property txt_holiday_mp3() As System.Windows.Forms.TextBox
        Get
            Return txtBgSoundPath
        End Get
    End Property
    Private ReadOnly Property btn_play() As System.Windows.Forms.Button
        Get
            Return CmdListen1
        End Get
    End Property
    Private ReadOnly Property Dataedit_Instance_mp3_name() As System.Windows.Forms.TabControl
        Get
            Return TabMain
        End Get
    End Property
#End Region

    ''' <summary>
    ''' WMP_Player and Dataedit_Instance_mp3 are one player, BackgroundSound. A stop sent through
    ''' either name ends playback started through the other, and its PlayStateChange events reach
    ''' Dataedit_Instance_mp3_PlayStateChange.
    ''' </summary>
    Private ReadOnly Property WMP_Player() As AxWMPLib.AxWindowsMediaPlayer
        Get
            Return BackgroundSound
        End Get
    End Property
    Private ReadOnly Property Dataedit_Instance_mp3() As AxWMPLib.AxWindowsMediaPlayer
        Get
            Return BackgroundSound
        End Get
    End Property

    ''' <summary>
    ''' Db_Fun and Holiday_Helper are both the shared Holiday object; Report_Init and
    ''' Change_Control_visible call Get_Standard_Holiday_Date_Txt on it under the two names.
    ''' </summary>
    Private ReadOnly Property Db_Fun() As clsHoliday
        Get
            Return Holiday
        End Get
    End Property
    Private ReadOnly Property Holiday_Helper() As clsHoliday
        Get
            Return Holiday
        End Get
    End Property
    Private ReadOnly Property Operate_Log() As clsSystemLogRecord
        Get
            Return SystemLogRecord
        End Get
    End Property

    Private Class PubFunc
        ''' <summary>
        ''' HasValue is the negation of IsEmptyValue; Load_Holiday_Data and SetDefaultValue use it
        ''' on Holiday_Id to choose between edit mode and add mode.
        ''' </summary>
        Public Shared Function HasValue(ByVal Value As Object) As Boolean
            Return Not IsEmptyValue(Value)
        End Function
    End Class

    ''' <summary>
    ''' IsNullOrEmpty_Value is IsEmptyValue unchanged; Report_Init uses it to decide whether the
    ''' start-year and end-date boxes are checked.
    ''' </summary>
    Private Function IsNullOrEmpty_Value(ByVal Value As Object) As Boolean
        Return IsEmptyValue(Value)
    End Function

    ''' <summary>
    ''' Both save buttons rely on the Boolean from Save_Holiday: on False, neither refreshes the
    ''' parent nor closes.
    ''' </summary>
    Private Function Save_Data() As Boolean
        Return Save_Holiday()
    End Function

    Private Sub Load_Holiday_Kind()
        Call SetCMB()
    End Sub

    ''' <summary>
    ''' An existing holiday (Holiday_Id given) is read from the table; otherwise the form is set up
    ''' for a new one.
    ''' </summary>
    Private Sub Load_Holiday_Data()
        ' Frm_Holiday_Edit_Load calls this after Load_Holiday_Kind, so the lists already hold
        ' their items when Report_Init or SetDefaultValue sets their text.
        If PubFunc.HasValue(Holiday_Id) Then
            Call Report_Init()
        Else
            Call SetDefaultValue()
        End If
    End Sub

    Private Sub InitAddMode()
        Call ClearValue()
    End Sub

    Private Sub UpdateControlState()
        Call Set_Control_Enabled()
    End Sub

    Private Sub SetTabState()
        Call Set_Date_Maximum()
    End Sub

    Private Sub variate_Display_box()
        Call Change_Control_visible()
    End Sub

    ''' <summary>
    ''' A change to the sound path recomputes the standard date and the control visibility, the same
    ''' work as a date change.
    ''' </summary>
    Private Sub Mp3_Name_Display()
        Call variate_Display_box()
    End Sub

    ''' <summary>
    ''' A field was changed by the user (Is_Data_Changed is cleared after loading).
    ''' </summary>
    Private Sub DataGridViewError()
        ' The text, list, check and start-year handlers set the flag through here.
        Is_Data_Changed = True
    End Sub

    Private Sub Select_Mp3_File(ByVal Music_Textbox As TextBox)
        Call Choose_Music(Music_Textbox)
    End Sub

    ''' <summary>
    ''' URL and Play_Button stay Object, so Play_Music reaches the button's Text late bound.
    ''' </summary>
    Private Sub Play_Mp3(ByVal URL As Object, ByVal Play_Button As Object)
        Call Play_Music(URL, Play_Button)
    End Sub

    Private Sub Stop_Mp3()
        Call Stop_Play()
    End Sub

    ''' <summary>
    ''' Tabs receives Dataedit_Instance_mp3_name and TabIndex receives 0 from
    ''' Frm_dataGridView_DragDrop; inside this method TabIndex names the parameter, not the form's
    ''' property.
    ''' </summary>
    Private Sub Mp3Drag_DragDrop(ByVal e As DragEventArgs, ByVal Target As TextBox, ByVal Tabs As Object, ByVal TabIndex As Integer)
        SystemRoutines.AppRoutines.DropMediaFile(e, Target, Tabs, TabIndex)
    End Sub

    ''' <summary>
    ''' This is the parameterless overload; the Show_Help(sender, e) handler resolves its call to
    ''' this one, so it does not recurse.
    ''' </summary>
    Private Sub Show_Help()
        SystemRoutines.UpdateModule.ShowHelp()
    End Sub

End Class
