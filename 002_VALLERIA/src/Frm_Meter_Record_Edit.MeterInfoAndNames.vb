Imports System.Windows.Forms
Imports VALLERIA.NavigateAccessHelper
Imports JRO
Imports ADODB
Imports System.Math
Imports System.Management
Imports WMPLib
Imports VALLERIA.ShellAPIModule

Partial Public Class Frm_Meter_Record_Edit
    Inherits System.Windows.Forms.Form

    Dim meter_no As String
    Dim isAdd As Boolean

    ''' <summary>
    ''' Runs only in add mode. It looks up the meter typed in cboMeterNo, fills its name, owner,
    ''' member and location, and picks a price by meter type. It then runs two queries through the
    ''' shared Module1.rs, one for the last reading date and one for the record on that date, to
    ''' fill days, last reading, usage and amount. At the end it closes the recordset and
    ''' disconnects.
    ''' </summary>
    Private Sub LoadMeterInfo()
        Dim arr() As Object
        Dim strNo As Object
        Dim info As Object
        Dim price As Double
        Dim lastDate As Object
        Dim sql As Object
        Dim meterType As String
        Dim readDate As Date
        Dim amount As Object
        Dim reading As String
        Dim days As Object
        Dim lastReadDate As Object
        Dim lastReading As Object
        Dim usage As Object
        ' Set just before the first query, so the Catch closes the recordset and disconnects only
        ' once the database has actually been used.
        Dim queried As Boolean = False

        ' Starts at 0, so when no Select Case branch matches and no last record is found, txtPrice
        ' shows 0.
        price = 0
        ' Details are looked up only when adding a record. Otherwise the fields keep their current
        ' values.
        If Not isAdd Then
            Exit Sub
        End If
        strNo = cboMeterNo.Text
        With Me
            ' These are cleared first so an empty number or a failed lookup leaves no details from
            ' the previous meter.
            .txtMeterName.Text = ""
            .txtOwner.Text = ""
            .txtMember.Text = ""
            .txtLocation.Text = ""
        End With
        If PublicModule.IsNullOrEmptyValue(strNo) Then
            Exit Sub
        End If
        Try
            strNo = Strings.Left(CStr(strNo), InStr(CStr(strNo), "") - 1)
            info = Module1.infoQuery.GetInfo("", "", "", CStr(strNo))
            ' Fields 5 and 6 are read on every path, and fields 8, 9 and 13 to 16 are read on
            ' some. A shorter split raises an index error, which the Catch below reports.
            arr = Split(CStr(info), "")
            meterType = cboMeterType.Text
            With Me
                .txtMeterName.Text = arr(6)
                ' An empty third field selects owner and location from fields 3 and 4, otherwise
                ' from fields 8 and 9.
                If arr(2) = "" Then
                    .txtOwner.Text = arr(3)
                Else
                    .txtOwner.Text = arr(8)
                End If
                ' Field 5 is a key passed to the member lookup; the name it returns is shown, not
                ' the key itself.
                .txtMember.Text = Module1.memberInfo.Get_Member_Name(arr(5))
                If arr(2) = "" Then
                    .txtLocation.Text = arr(4)
                Else
                    .txtLocation.Text = arr(9)
                End If
                Select Case meterType
                    Case ""
                        price = arr(13)
                    Case ""
                        price = arr(14)
                    Case ""
                        price = arr(15)
                    Case ""
                        price = arr(16)
                End Select
            End With
            ' When meter_no already holds a value, the lookup stops here. Price, last date, days,
            ' last reading, usage and amount keep whatever they showed before, and the price read
            ' above is never written to txtPrice.
            If Not PublicModule.IsNullOrEmptyValue(meter_no) Then
                Exit Sub
            End If
            With Me
                .txtPrice.Text = ""
                .txtLastDate.Text = ""
                .txtDays.Text = ""
                .txtLastReading.Text = ""
                .txtUsage.Text = ""
                .txtAmount.Text = ""
            End With
            ' Single quotes are doubled so a meter type or number containing an apostrophe stays
            ' inside its SQL string literal.
            sql = "" & Replace(meterType, "'", "''") & "" & Replace(CStr(strNo), "'", "''") & ""
            queried = True
            ' Module1.rs forwards to a global recordset, so any other code holding that global
            ' sees it replaced here.
            Module1.rs = Module1.dbAccess.QueryExt(CStr(sql))
            ' ADO raises an error when a field is read with EOF set, so an empty result ends in
            ' the Catch rather than here.
            lastDate = Module1.rs.Fields("").Value
            ' Without a valid last date the reading fields stay blank, and only the price from the
            ' meter info reaches txtPrice.
            If Not IsDate(lastDate) Then
            Else
                sql = "" & Replace(meterType, "'", "''") & "" & PublicModule.FormatText(CStr(lastDate), "") & "" & Replace(CStr(strNo), "'", "''") & ""
                ' The first recordset is closed before the shared variable is pointed at the
                ' second query's result.
                Module1.rs.Close()
                Module1.rs = Module1.dbAccess.QueryExt(CStr(sql))
                With Module1.rs
                    If Not .EOF Then
                        ' A matching last record replaces the price taken from the meter info, so
                        ' txtPrice shows the price stored with that record.
                        price = .Fields("").Value
                        lastReadDate = .Fields("").Value
                        lastReading = .Fields("").Value
                        readDate = dtpReadDate.Value
                        reading = txtReading.Text
                        If IsDate(lastReadDate) Then
                            ' DateDiff by day counts calendar day boundaries, so the time of day
                            ' in either value does not matter.
                            days = DateDiff(DateInterval.Day, CDate(lastReadDate), readDate)
                            ' Multiplying by 1 makes the Object compare as a number. A reading
                            ' date before the last date shows a blank day count instead of a
                            ' negative one.
                            If days * 1 < 0 Then
                                days = ""
                            End If
                        Else
                            days = ""
                        End If
                        txtDays.Text = days
                        If IsNumeric(lastReading) And IsNumeric(reading) Then
                            ' Usage is this reading minus the last one. For example, 1250 - 1200 =
                            ' 50, and at a price of 0.35 the amount is 17.5, rounded to 4
                            ' decimals.
                            usage = reading - lastReading
                            amount = PublicModule.RoundNum(price * usage, 4)
                        Else
                            usage = ""
                            amount = ""
                        End If
                        txtLastDate.Text = PublicModule.FormatText(CStr(lastReadDate), "")
                        txtLastReading.Text = lastReading
                        txtUsage.Text = usage
                        txtAmount.Text = amount
                    End If
                End With
            End If
            txtPrice.Text = PublicModule.RoundNum(price, 4)
            ' Reached on both paths. When lastDate was not a date, this closes the first
            ' recordset, which is still open.
            Module1.rs.Close()
            Module1.rs = Nothing
            Module1.dbAccess.DbDisconnect()
        Catch ex As Exception
            If queried Then
                ' The state check is needed because the error may come after the close at the
                ' first query's end but before the second query opens a new recordset.
                If Module1.rs IsNot Nothing AndAlso Module1.rs.State = ObjectStateEnum.adStateOpen Then
                    Module1.rs.Close()
                End If
                Module1.rs = Nothing
                Module1.dbAccess.DbDisconnect()
            End If
            MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "")
        End Try
    End Sub

    ''' <summary>
    ''' Recomputes days, usage and amount from the text in the boxes. It runs on each change to the
    ''' reading, the reading date or the price, and from InitialNewRecord after a load.
    ''' </summary>
    Private Sub CalculateUsage()
        Dim strPrice As String = txtPrice.Text
        Dim strLastReading As String = txtLastReading.Text
        Dim strReading As String = txtReading.Text
        Dim strLastDate As String = txtLastDate.Text
        ' The picker's displayed text is used and parsed back with IsDate and CDate, so the parse
        ' follows the picker's current format.
        Dim strReadDate As String = dtpReadDate.Text
        Dim days As Double = 0
        Dim usage As Double = 0
        Dim amount As Double = 0
        Dim dLast As Date
        Dim dRead As Date
        Try
            ' Unlike LoadMeterInfo, a missing value gives 0 rather than a blank, and a negative
            ' day count is shown as is. For example, 10 Jan to 3 Jan gives -7.
            If IsDate(strLastDate) And IsDate(strReadDate) Then
                dLast = CDate(strLastDate)
                dRead = CDate(strReadDate)
                days = DateDiff(DateInterval.Day, dLast, dRead)
            End If
            If IsNumeric(strReading) And IsNumeric(strLastReading) Then
                ' For example, 1250 and 1200 give 50.
                usage = CDbl(strReading) - CDbl(strLastReading)
            End If
            ' A non-numeric price leaves the amount at 0.
            If IsNumeric(strPrice) Then
                ' With usage 50 and price 0.85 the amount is 42.5. A non-numeric reading leaves
                ' usage at 0, so the amount is 0 too.
                amount = PublicModule.RoundNum(CDbl(strPrice) * usage, 4)
            End If
            txtDays.Text = days
            txtUsage.Text = usage
            txtAmount.Text = amount
        Catch ex As Exception
            MsgBox("" & ex.Message, MsgBoxStyle.Exclamation, "")
        End Try
    End Sub

    Private Sub Frm_Meter_Record_Edit_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The close is written to the operation log under this form's module name.
        Module1.moduleForms.Insert(Module1.moduleForms.Get_module_name(Me.Name), "")
        UnregisterNavigateHotKey(Me)
    End Sub

    Private Sub btnClose_Click(sender As Object, e As System.EventArgs) Handles CmdClose.Click
        Close()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As System.EventArgs)
        SaveRecord()
    End Sub

    ''' <summary>
    ''' Shown fires after Load, once the form is visible; a focus request made before that would not
    ''' take effect.
    ''' </summary>
    Private Sub MoveFocusToReading(sender As Object, e As System.EventArgs) Handles Me.Shown
        txtReading.Focus()
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As System.EventArgs)
        ' The log entry is written before the delete, so it is recorded even if the delete then
        ' fails.
        Module1.moduleForms.Insert(Module1.moduleForms.Get_module_name(Me.Name), "")
        DeleteRecord()
    End Sub

    ' 打开窗体时按 MeterId 显示记录或清空以录入
    Private Sub Frm_Meter_Record_Edit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' LoadRecordForm chooses between edit and add mode by whether MeterId is blank.
        LoadRecordForm()
    End Sub

#Region "Names"
    ' The fields of this window (Frm_Meter_Record_Edit.vb) and the shared objects under the names
    ' its pieces use.
    Private ReadOnly Property dtpRecordDate As DateTimePicker
        Get
            ' dtpRecordDate and dtpReadDate both return dtpCurrentDate, so code using either name
            ' changes the same picker.
            Return dtpCurrentDate
        End Get
    End Property

    Private ReadOnly Property txtEndReading As TextBox
        Get
            ' txtEndReading and txtReading are the same box, txtCurrentRecord, whose TextChanged
            ' triggers CalculateUsage.
            Return txtCurrentRecord
        End Get
    End Property

    Private ReadOnly Property cmdSave As Button
        Get
            ' In add mode, LoadRecordForm makes this the AcceptButton, so Enter saves and then
            ' clears the form for the next reading.
            Return CmdSaveContinue
        End Get
    End Property

    Private ReadOnly Property cmdClear As Button
        Get
            Return CmdReset
        End Get
    End Property

    Private ReadOnly Property cmdUpdate As Button
        Get
            ' In edit mode, LoadRecordForm makes this the AcceptButton, so Enter saves and closes
            ' the window.
            Return CmdSaveClose
        End Get
    End Property

    Private ReadOnly Property txtUnitPrice As TextBox
        Get
            Return txtUnitFee
        End Get
    End Property

    Private ReadOnly Property txtStartReading As TextBox
        Get
            ' txtStartReading and txtLastReading both return txtPreviousRecord, so RecordEdit and
            ' LoadMeterInfo write the same box.
            Return txtPreviousRecord
        End Get
    End Property

    Private ReadOnly Property txtDays As TextBox
        Get
            ' RecordEdit, LoadMeterInfo and CalculateUsage all write this box, and the last one to
            ' run decides what is shown.
            Return txtDateGap
        End Get
    End Property

    Private ReadOnly Property txtUsage As TextBox
        Get
            Return txtRecordGap
        End Get
    End Property

    Private ReadOnly Property txtAmount As TextBox
        Get
            ' The amount box is txtFee, so the 0 to 10,000,000,000,000 range check on leaving
            ' txtFee applies to the amount.
            Return txtFee
        End Get
    End Property

    Private ReadOnly Property cboMeterType As ComboBox
        Get
            Return txtMeterType
        End Get
    End Property

    Private ReadOnly Property txtPrice As TextBox
        Get
            ' Same control as txtUnitPrice. Its TextChanged runs CalculateUsage, so each price
            ' written here recalculates the amount.
            Return txtUnitFee
        End Get
    End Property

    Private ReadOnly Property txtLastDate As TextBox
        Get
            Return txtPreviousDate
        End Get
    End Property

    Private ReadOnly Property txtLastReading As TextBox
        Get
            Return txtPreviousRecord
        End Get
    End Property

    Private ReadOnly Property dtpReadDate As DateTimePicker
        Get
            Return dtpCurrentDate
        End Get
    End Property

    Private ReadOnly Property txtReading As TextBox
        Get
            Return txtCurrentRecord
        End Get
    End Property

    ''' <summary>
    ''' These shared fields are set from global objects when the class is first used. All database
    ''' access in this form goes through them.
    ''' </summary>
    Private Class Module1
        Public Shared infoQuery As clsHouseInfo = HouseInfo
        Public Shared memberInfo As clsFamilyMember = FamilyMember
        Public Shared dbAccess As clsDatabaseLink = DatabaseLink
        Public Shared moduleForms As clsSystemLogRecord = SystemLogRecord

        ''' <summary>
        ''' No value is held here; both get and set pass through to the global recordset.
        ''' </summary>
        Public Shared Property rs As Object
            Get
                Return SharedState.GlobalDefinitions.Rs
            End Get
            Set(ByVal value As Object)
                SharedState.GlobalDefinitions.Rs = value
            End Set
        End Property
    End Class

    Private Class Common
        Public Class CommonFunctions
            Public Shared Function IsBlank(ByVal Value As Object) As Boolean
                Return IsEmptyValue(Value)
            End Function

            ''' <summary>
            ''' SqlName is first turned into SQL text by GetSqlText, and the filter and flags are
            ''' passed on unchanged.
            ''' </summary>
            Public Shared Sub FillComboBox(ByVal ctrl As Object, ByVal SqlName As String, ByVal h As Boolean, ByVal m As Boolean, ByVal Filter As String, ByVal AddBlank As Boolean)
                ModPublic.Fill_Control(ctrl, GetSqlText(SqlName), h, m, Filter, AddBlank)
            End Sub

            Public Shared Function FormatDateText(ByVal Value As Object, ByVal FormatText As String) As String
                Return FormatDate(Value, FormatText)
            End Function

            Public Shared Function RoundValue(ByVal Value As Object, ByVal Digits As Integer) As Double
                Return Public_Main.RoundValue(Value, Digits)
            End Function

            Public Shared Function GetVoucherPath(ByVal RelativePath As String) As Object
                Return SystemRoutines.AppRoutines.GetVoucherAbsolutePath(RelativePath)
            End Function
        End Class
    End Class

    ''' <summary>
    ''' Called after the fields are filled on load, so days, usage and amount match the loaded
    ''' values.
    ''' </summary>
    Private Sub InitialNewRecord()
        CalculateUsage()
    End Sub

    Private Function SaveRecord() As Boolean
        Return Save_Meter_Record()
    End Function

    Private Sub DeleteRecord()
        ' The row is chosen by suMeterId, the value last set through the MeterId property.
        MeterInfo.Delete(TableMeter, KeyMeter, suMeterId)
    End Sub

    Private Sub UnregisterNavigateHotKey(ByVal frm As Form)
    End Sub
#End Region

End Class
