' Prepares the holiday edit form's inputs. One routine binds the combo boxes to fixed
' pipe-delimited lists, and another blanks every input back to today's date. SetDefaultValue
' resets the shared adjustment fields. It then picks add mode or edit mode depending on whether
' Holiday_Id has a value, and in edit mode it loads the stored holiday values into the controls.
' Each path ends by refreshing control state, so enabled controls match the checkboxes just set.
Partial Public Class Frm_Holiday_Edit
    Inherits System.Windows.Forms.Form

#Region "定义变量"

    '调班 通用化调整节假日时使用的变量
    Private sKqlx As String
    Private MinMax_Str As String
    Private sTiaoBan As String
    '日期选择框用户选择变量初始值为0
    'combobox用户选择字符
    'nud用户选择变量

#End Region

#Region "自定义过程"

    ''' <summary>
    ''' Returns every input to a blank entry dated today, then refreshes enabled states so controls
    ''' tied to the now-unchecked boxes follow them.
    ''' </summary>
    Private Sub ClearValue()
        With Me
            .nudMonth.Value = Month(Today)
            .nudDay.Value = Microsoft.VisualBasic.DateAndTime.Day(Today)
            .txtRemark.Text = ""
            .txtHolName.Text = ""
            .cmbHolType.Text = ""
            .cmbHolCategory.Text = ""
            .cmbWeekMonth.Text = ""
            .cmbWeekIndex.Text = ""
            .cmbWeekDay.Text = ""
            .nudStartYear.Value = Year(Today)
            .dtpDate.Value = Today
            .chkIncludeStartYear.Checked = False
            .chkAdvance.Checked = False
            .chkRunYue.Checked = False
            .cmbAdjust.Text = ""
            .txtShift1.Text = ""
            .chkAdjust.Checked = False
            .txtShift2.Text = ""
            .txtShift3.Text = ""
            .txtShift4.Text = ""
            .txtShift5.Text = ""
            .txtShift6.Text = ""
        End With
        Call UpdateControlState()
    End Sub

    ''' <summary>
    ''' Each combo is bound to a string array split on "|". BeginUpdate/EndUpdate holds off
    ''' redrawing while the data source is replaced.
    ''' </summary>
    Private Sub SetCMB()
        Dim strArr() As String
        With cmbHolType
            .BeginUpdate()
            strArr = Split(HolidayTypeList, "|")
            .DataSource = strArr
            .EndUpdate()
        End With
        With cmbAdjust
            .BeginUpdate()
            strArr = Split(HolidayImportanceList, "|")
            .DataSource = strArr
            .EndUpdate()
        End With
        With cmbHolCategory
            .BeginUpdate()
            strArr = Split("法定节假日|个人纪念日", "|")
            .DataSource = strArr
            .EndUpdate()
        End With
        With cmbWeekMonth
            .BeginUpdate()
            strArr = Split("1月|2月|3月|4月|5月|6月|7月|8月|9月|10月|11月|12月", "|")
            .DataSource = strArr
            .EndUpdate()
        End With
        With cmbWeekIndex
            .BeginUpdate()
            strArr = Split("第1个|第2个|第3个|第4个|第5个", "|")
            .DataSource = strArr
            .EndUpdate()
        End With
        With cmbWeekDay
            .BeginUpdate()
            ' Day names run Sunday first, so index 0 is Sunday.
            strArr = Split("星期日|星期一|星期二|星期三|星期四|星期五|星期六", "|")
            .DataSource = strArr
            .EndUpdate()
        End With
    End Sub

    Private Sub SetDefaultValue()
        sKqlx = ""
        MinMax_Str = ""
        sTiaoBan = ""
        With Me
            ' The year range is widened before nudStartYear.Value is assigned below, because a
            ' NumericUpDown throws when given a value outside Minimum..Maximum.
            .nudStartYear.Maximum = 10000
            .nudStartYear.Minimum = -3999
        End With
        ' With no Holiday_Id the form is in add mode. Modify and Delete are disabled and Enter
        ' triggers Add.
        If Not PubFunc.HasValue(Holiday_Id) Then
            Me.Text = ""
            btnModify.Enabled = False
            btnDelete.Enabled = False
            Me.AcceptButton = btnAdd
            Call InitAddMode()
        Else
            With Me
                .Text = ""
                ' Edit mode copies the stored holiday's month, day, category, leap-month flag,
                ' type, name and start-year settings into the controls and blanks the rest.
                .nudMonth.Value = nupMonth
                .nudDay.Value = nupDay
                .cmbHolCategory.Text = strHolCategory
                .chkRunYue.Checked = isRunYue
                .cmbHolType.Text = strHolType
                .txtHolName.Text = strHolName
                .nudStartYear.Value = holStartYear
                .chkIncludeStartYear.Checked = isIncludeSYear
                .txtRemark.Text = ""
                .cmbWeekMonth.Text = ""
                .cmbWeekIndex.Text = ""
                .cmbWeekDay.Text = ""
                .chkAdvance.Checked = False
                .dtpDate.Value = Today
                .cmbAdjust.Text = ""
                .txtShift1.Text = ""
                .chkAdjust.Checked = False
                .txtShift2.Text = ""
                .txtShift3.Text = ""
                .txtShift4.Text = ""
                .btnModify.Enabled = True
                .btnDelete.Enabled = True
                .txtShift6.Text = ""
                ' Edit mode starts the advance-notice count at 3.
                .nudAdvanceDay.Value = 3
                .AcceptButton = .btnModify
            End With
        End If
        ' Runs after all values are set, so the tab and control states reflect the loaded
        ' checkboxes.
        tabMain.SelectTab(0)
        Call SetTabState()
        Call UpdateControlState()
    End Sub

#End Region

End Class
