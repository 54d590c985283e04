' This form edits one family member's details: it clears inputs, turns typed birth-date text into
' the birth-time picker, derives a BaZi string from that birth time, and checks the private-note
' password before saving. Typed date text flows through applyBirthDateText into dtpBirthTime and
' then into refreshBirthInfo. The lunar checkbox controls the leap-month checkbox through
' setLeapMonthState. The save buttons go through saveMemberData, and only a successful save lets
' save-and-close close the form. On close, the parent form is refreshed unless the form was opened
' from the main manager, then the close is logged and the form is deregistered.
Partial Public Class Frm_Family_Member_Edit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When True, a private note longer than 5000 characters is rejected in passwordInputIsOK. When
    ''' False, any length passes.
    ''' </summary>
    Private isLengthLimited As Boolean

    ''' <summary>
    ''' Resets the entry fields for the next member. The voucher name, picture and path survive only
    ''' while chkKeepVoucher is checked.
    ''' </summary>
    Private Sub clearInputs() Handles btnAction2.Click

        txtMemberName.Text = ""
        txtBirthDate.Text = ""
        txtPrivateNote.Text = ""
        txtPassword.Text = ""
        txtPasswordConfirm.Text = ""

        chkLunar.Checked = False
        chkLeapMonth.Checked = False

        ' Runs after chkLunar is unchecked, so the leap-month box ends up both unchecked and
        ' disabled.
        setLeapMonthState()

        If Not chkKeepVoucher.Checked Then
            txtVoucherName.Text = ""
            picVoucher.ImageLocation = ""
            voucherRelativePath = ""
        End If

    End Sub

    ''' <summary>
    ''' Returns False, with nothing changed, when the text is empty or not a valid date, and also
    ''' focuses the box when the text is invalid. On success it replaces the picker's date but keeps
    ''' its hour.
    ''' </summary>
    Private Function applyBirthDateText() As Boolean
        Dim isOK As Boolean
        Dim strDate As Object
        Dim birthHour As Object
        Dim newDate As Object

        isOK = False

        strDate = GetControlValue(txtBirthDate)
        If IsNullOrEmptyValue(strDate) Then Return isOK

        If Not IsValidDateText(strDate) Then
            txtBirthDate.Focus()
            Return isOK
        End If

        '保留原来的小时
        birthHour = dtpBirthTime.Value
        ' For example, with the picker at 14:30 and a date-only value for 1992-03-10, Hour gives
        ' 14 and DateAdd yields 1992-03-10 14:00. The minutes are not carried over.
        birthHour = Hour(birthHour)

        newDate = ToDateValue(strDate)
        If IsDate(newDate) Then
            dtpBirthTime.Value = DateAdd(DateInterval.Hour, birthHour, newDate)
        End If

        lblBirthDate.Text = FormatDateText(txtBirthDate.Text)

        refreshBirthInfo()

        isOK = True
        Return isOK
    End Function

    ''' <summary>
    ''' Takes the picker's birth time and converts it to Gregorian first when the lunar box is
    ''' checked. It then splits the comma-separated BaZi result into three groups of four parts. It
    ''' returns silently when the conversion or the calculation yields nothing usable.
    ''' </summary>
    Private Sub calculateBaZi()
        Dim isLunar As Object
        Dim isLeap As Object
        Dim baziParts() As Object
        Dim baziText As Object
        Dim birthDate As Object
        Dim strFirstPart, strSecondPart, strThirdPart, birthTime As Object

        Try
            birthDate = dtpBirthTime.Value
            isLunar = chkLunar.Checked
            isLeap = chkLeapMonth.Checked

            '农历转换为公历
            If isLunar = True Then
                ' The picker's year, month and day are read as a lunar date, and the leap-month
                ' flag decides which same-numbered month is meant.
                birthDate = calendarConverter.ConvertToGongli(Year(birthDate), Month(birthDate), DateAndTime.Day(birthDate), isLeap, calendarOption, True)
                If Not IsDate(birthDate) Then Exit Sub
            End If

            baziText = baziCalculator.getBirthdayBaZi(birthDate)
            If IsNullOrEmptyValue(baziText) Then Exit Sub

            ' At least 12 parts are expected. Fewer make the indexing below throw, which lands in
            ' the Catch and is shown as a message.
            baziParts = Split(CStr(baziText), ",")

            strFirstPart = baziParts(0) & " " & baziParts(1) & " " & baziParts(2) & " " & baziParts(3) & " "
            strSecondPart = baziParts(4) & " " & baziParts(5) & " " & baziParts(6) & " " & baziParts(7)
            strThirdPart = baziParts(8) & " " & baziParts(9) & " " & baziParts(10) & " " & baziParts(11)

            birthTime = dtpBirthTime.Value

        Catch ex As Exception
            MsgBox("计算八字时出错：" & ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try
    End Sub

    ''' <summary>
    ''' A leap month only means something for lunar dates, so a solar date must never carry a stale
    ''' leap flag into calculateBaZi.
    ''' </summary>
    Private Sub setLeapMonthState()
        Dim isLunar As Boolean

        isLunar = chkLunar.Checked

        If Not isLunar Then
            chkLeapMonth.Checked = False
            chkLeapMonth.Enabled = False
        Else
            chkLeapMonth.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Checks run in order, and the first failure shows a message, switches to tab index 3, resets
    ''' and focuses the offending box, and leaves the result False. An empty note needs no password
    ''' at all.
    ''' </summary>
    Private Function passwordInputIsOK() As Boolean
        Dim isOK As Boolean
        Dim noteLength As Integer
        Dim strPassword As Object
        Dim strConfirm As Object
        Dim strNote As Object

        Try
            isOK = False

            strNote = txtPrivateNote.Text
            strPassword = GetControlValue(txtPassword)
            strConfirm = GetControlValue(txtPasswordConfirm)

            '没有私密内容时不需要密码
            If IsNullOrEmptyValue(strNote) Then
                isOK = True
                Exit Try
            End If

            noteLength = Len(strNote)
            ' A note of 5001 characters fails here only while the limit is on, and one of 5000
            ' passes.
            If noteLength > 5000 And isLengthLimited Then
                MsgBox("私密内容太长，请删减。", MsgBoxStyle.Exclamation, "提示")
                tabMain.SelectTab(3)
                txtPrivateNote.Focus()
                Exit Try
            End If

            If IsNullOrEmptyValue(strPassword) Then
                MsgBox("请输入密码。", MsgBoxStyle.Exclamation, "提示")
                tabMain.SelectTab(3)
                txtPassword.Text = ""
                txtPassword.Focus()
                Exit Try
            End If

            ' "abc" fails this check, while "abcd" passes.
            If Len(strPassword) < 4 Then
                MsgBox("密码至少要4位。", MsgBoxStyle.Exclamation, "提示")
                tabMain.SelectTab(3)
                txtPassword.Text = ""
                txtPassword.Focus()
                Exit Try
            End If

            If IsNullOrEmptyValue(strConfirm) Then
                MsgBox("请再次输入密码。", MsgBoxStyle.Exclamation, "提示")
                tabMain.SelectTab(3)
                txtPasswordConfirm.Text = ""
                txtPasswordConfirm.Focus()
                Exit Try
            End If

            If strPassword <> strConfirm Then
                MsgBox("两次输入的密码不一致。", MsgBoxStyle.Exclamation, "提示")
                tabMain.SelectTab(3)
                ' Both boxes are cleared on a mismatch, so the user must retype the password and
                ' its confirmation.
                txtPassword.Text = ""
                txtPasswordConfirm.Text = ""
                txtPassword.Focus()
                Exit Try
            End If

            isOK = True

        Catch ex As Exception
            MsgBox("检查密码时出错：" & ex.Message, MsgBoxStyle.Exclamation, "提示")
        End Try

        Return isOK
    End Function

    Private Sub Frm_Family_Member_Edit_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        txtMemberName.Focus()
    End Sub

    Private Sub Frm_Family_Member_Edit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The open is logged before initializeForm runs, so it is recorded even if initialization
        ' fails.
        operationLog.Insert(operationLog.Get_module_name(Me.Name), "打开")
        initializeForm()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnAction3.Click
        Close()
    End Sub

    Private Sub Frm_Family_Member_Edit_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Dim parentForm As Object

        Try
            ' Only a form opened from elsewhere refreshes its parent. The flag is then set back to
            ' True so the refresh is not repeated.
            If Not isOpenedFromMainMgr Then
                parentForm = My_Parent_Form
                parentForm.fun_refresh_all()
                parentForm = Nothing
                isOpenedFromMainMgr = True
            End If

            operationLog.Insert(operationLog.Get_module_name(Me.Name), "关闭")

            RemoveOpenedForm(Me)

        Catch ex As Exception
            MsgBox("关闭窗口时出错：" & ex.Message, MsgBoxStyle.Exclamation, "提示")
            Return
        End Try
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' After a successful save the form stays open with the cursor in the name box, ready for
        ' the next member.
        If Not saveMemberData() Then Return

        txtMemberName.Focus()
    End Sub

    Private Sub btnVoucher_Click(sender As Object, e As EventArgs) Handles btnPhoto1.Click
        selectVoucherFile()
    End Sub

    Private Sub btnSaveClose_Click(sender As Object, e As EventArgs) Handles btnAction1.Click
        If Not saveMemberData() Then Return

        Close()
    End Sub

    Private Sub txtBirthDate_Leave(sender As Object, e As EventArgs)
        applyBirthDateText()
    End Sub

    Private Sub chkLunar_CheckedChanged(sender As Object, e As EventArgs) Handles chkOption1.CheckedChanged
        ' The leap-month state is updated before the birth information is recomputed, so the
        ' refresh sees the cleared leap flag.
        setLeapMonthState()
        refreshBirthInfo()
    End Sub

    Private Sub chkLeapMonth_CheckedChanged(sender As Object, e As EventArgs) Handles chkOption2.CheckedChanged
        refreshBirthInfo()
    End Sub

End Class
