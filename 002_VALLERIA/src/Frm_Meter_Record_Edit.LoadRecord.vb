' Loads the meter record edit form in either edit or add mode, chosen by whether the meter id is
' blank. Setting MeterId stores the id both in the form and in CurrentMeterId, so it has to be set
' before LoadRecordForm runs. LoadRecordForm fills the combos, then does one of two things: it
' locks the key inputs and pulls the stored record through RecordEdit, or it clears every input
' for a new entry. Both paths then call InitialNewRecord and show the first tab. RecordEdit reads
' one pipe-delimited record and derives the day count, usage and amount from its fields.
Imports ADODB

Partial Public Class Frm_Meter_Record_Edit
    Inherits System.Windows.Forms.Form

    Private suMeterId As String

    ''' <summary>计量编号</summary>
    Public Property MeterId() As String
        Get
            Return suMeterId
        End Get
        Set(ByVal value As String)
            suMeterId = value
            ' Keeps CurrentMeterId in step with the private field, so code reading either sees the
            ' same id.
            CurrentMeterId = value
        End Set
    End Property

    ''' <summary>父窗体</summary>
    Public Property MyParentForm()
        Get
            Return My_Parent_Form
        End Get
        Set(ByVal value)
            My_Parent_Form = value
        End Set
    End Property

    ''' <summary>
    ''' Cleared at the start of LoadRecordForm and set again once the controls are filled, so it is
    ''' False only while the form is being populated.
    ''' </summary>
    Private bChanged As Boolean

    ' 初始化窗体
    Private Sub InitForm()
        With Me
            .dtpRecordDate.Value = Today
            .txtEndReading.Text = ""
            .cmbMeter.Text = ""
            .cmbRecordItem.Text = ""
            .txtRemark.Text = ""
            .txtUnit.Text = ""
            .txtResult.Text = ""
            .txtChecker.Text = ""
            .txtVerifier.Text = ""
            .txtNote.Text = ""
            .picVoucher.ImageLocation = ""
            ' Reset together with the picture, so the stored relative path and the shown image
            ' stay in step.
            voucherRelativePath = ""
            .cbVoucherContinueAdd.Checked = False
        End With
        InitialNewRecord()
    End Sub

#Region "更新计量记录项目combo"
    ' 更新计量记录项目combo 
    Private Sub Get_Meter_Record_Item_List()
        Dim sMeterRecordItems() As Object, sSql As String
        Dim myCombox As ComboBox

        sSql = ""
        ' Only a blank id (add mode) passes this text to FillComboBox; edit mode passes an empty
        ' string.
        If Common.CommonFunctions.IsBlank(suMeterId) Then
            sSql = "管理号码"
        End If

        myCombox = cmbRecordItem

        myCombox.BeginUpdate()

        ' The item list comes from splitting the text on "|", one combo entry per segment.
        sMeterRecordItems = Split("计量记录项目", "|")

        ' Assigned between BeginUpdate and EndUpdate, so the combo repaints once.
        myCombox.DataSource = sMeterRecordItems

        myCombox.EndUpdate()

        Common.CommonFunctions.FillComboBox(cmbMeter, "", True, False, sSql, True)
    End Sub
#End Region

    Public Sub UpdateComboItem()
        Dim sVoucherStoreType As String

        ' Uses the same blank-id test as Get_Meter_Record_Item_List: a non-blank id passes an
        ' empty argument, a blank one passes "VoucherStoreType".
        If Not Common.CommonFunctions.IsBlank(suMeterId) Then
            sVoucherStoreType = ""
        Else
            sVoucherStoreType = "VoucherStoreType"
        End If
        Common.CommonFunctions.FillComboBox(cmbMeter, "", True, False, sVoucherStoreType, True)
    End Sub

    Private Sub LoadRecordForm()
        bChanged = False
        Get_Meter_Record_Item_List()
        ' In edit mode the date, meter and item inputs are disabled, and Enter triggers cmdUpdate
        ' instead of cmdSave.
        If Not Common.CommonFunctions.IsBlank(suMeterId) Then   ' 修改
            With Me
                .Text = ".录入/编辑"
                .dtpRecordDate.Enabled = False
                .cmbMeter.Enabled = False
                .cmbRecordItem.Enabled = False
                .cbVoucherContinueAdd.Checked = False
                .cbVoucherContinueAdd.Visible = False
                .cmdDelete.Visible = True
                .pnlAddOptions.Visible = False
                .cmdSave.Enabled = False
                .cmdClear.Enabled = False
                .AcceptButton = .cmdUpdate
            End With
            RecordEdit()
        Else ' 录入
            With Me
                .Text = "信息录入"
                .dtpRecordDate.Value = Today
                .txtEndReading.Text = ""
                .cmbMeter.Text = ""
                .cmbRecordItem.Text = ""
                .txtRemark.Text = ""
                .txtUnit.Text = ""
                .txtResult.Text = ""
                .txtChecker.Text = ""
                .txtVerifier.Text = ""
                .dtpRecordDate.Enabled = True
                .cmbMeter.Enabled = True
                .cmbRecordItem.Enabled = True
                .txtNote.Text = ""
                .picVoucher.ImageLocation = ""
                voucherRelativePath = ""
                .cbVoucherContinueAdd.Checked = False
                .cbVoucherContinueAdd.Visible = True
                .cmdDelete.Visible = False
                .pnlAddOptions.Visible = True
                .cmdSave.Enabled = True
                .cmdClear.Enabled = True
                .AcceptButton = .cmdSave
            End With
        End If
        bChanged = True
        InitialNewRecord()
        tabMain.SelectTab(0)
    End Sub


    ''' <summary>
    ''' 编辑数据
    ''' </summary>
    Private Sub RecordEdit()
        Dim sValues() As Object, vRecordIndexs() As Object, sTmp As Object, sPathFile As String
        Dim sRecord As String, sIndexInfo As String, vRecordName As Object

        Try
            ' If no maintenance row exists for the id, the user is warned and the form closes
            ' without loading any fields.
            If Not DataAccess.DbModule.DbConn.In_Db("T_Main_Meter_Maintenance", "MeterId", suMeterId) Then
                MsgBox("", MsgBoxStyle.Exclamation, Application.ProductName)
                Close()
                Exit Sub
            End If

            sRecord = DataAccess.DbModule.DbConn.GetInfo("T_Main_Meter_Config", "Para", "keys", suMeterId)
            ' Fields are positional: 1 item, 2 start date, 3 record date, 4 unit price, 5 start
            ' reading, 6 end reading, 7 meter key, 8 to 12 remark, unit, result, checker and
            ' verifier, 13 voucher path. A record with fewer than 14 fields throws, and the Catch
            ' reports it.
            sValues = Split(sRecord, "|")
            sIndexInfo = DataAccess.DbModule.ConfigDbConn.GetInfo("systemparams", "Para1", "keys", CStr(sValues(7)))
            vRecordIndexs = Split(sIndexInfo, "|")
            ' The meter shown is the first three segments of the systemparams entry joined by "_",
            ' so "A|B|C" becomes "A_B_C".
            vRecordName = vRecordIndexs(0) & "_" & vRecordIndexs(1) & "_" & vRecordIndexs(2)

            With Me
                .cmbRecordItem.Text = CStr(sValues(1))
                .txtStartDate.Text = Common.CommonFunctions.FormatDateText(CStr(sValues(2)), "起始记录日期")
                .dtpRecordDate.Value = CDate(sValues(3))
                .txtUnitPrice.Text = CStr(Common.CommonFunctions.RoundValue(sValues(4), 4))
                .txtStartReading.Text = CStr(sValues(5))
                .txtEndReading.Text = CStr(sValues(6))
                .cmbMeter.Text = CStr(vRecordName)
                .txtRemark.Text = CStr(sValues(8))
                .txtUnit.Text = CStr(sValues(9))
                .txtResult.Text = CStr(sValues(10))
                .txtChecker.Text = CStr(sValues(11))
                .txtVerifier.Text = CStr(sValues(12))
                ' Counts days from the start date to the record date; a start ten days earlier
                ' gives 10.
                .txtDays.Text = CStr(DateDiff(DateInterval.Day, CDate(sValues(2)), CDate(sValues(3))))
                ' Late-bound subtraction converts the string fields to numbers. An end reading of
                ' 150 minus a start of 120 gives usage 30, and with a unit price of 0.5 the amount
                ' is 15.
                sTmp = sValues(6) - sValues(5)
                .txtUsage.Text = CStr(sTmp)
                .txtAmount.Text = CStr(Common.CommonFunctions.RoundValue(sValues(4) * sTmp, 4))
                .txtNote.Text = ""
                ' The relative path is kept in the field, while the picture box gets the full path
                ' from GetVoucherPath.
                voucherRelativePath = CStr(sValues(13))
                sPathFile = CStr(Common.CommonFunctions.GetVoucherPath(CStr(sValues(13))))
                .picVoucher.ImageLocation = sPathFile
            End With

        Catch ex As Exception
            ' Any failure in the lookups, the split or the conversions ends here, leaving the
            ' controls partly filled.
            MsgBox("信息记录-加载失败：" + ex.Message, MsgBoxStyle.Exclamation, Application.ProductName)
        End Try
    End Sub

End Class
