' Fills and resets the filter controls of a bank withdrawal form and builds a summary line of
' record count and total amount. GetUseDept loads the combo boxes from pipe-separated lists.
' FormInit sets the date range, clears the filters, hides the detail panel, disables save, edit
' and delete, and then runs GetDataFromDb. GetSearchCondition reads a comma-separated pair from
' DataGridSet for DataPageSet and formats it with the labels.
Imports ADODB
Imports ShareClass
Imports EFTEXTCLS
Imports System.Data.SqlClient
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Drawing.Printing

Partial Public Class Frm_Bank_Withdraw_Mgr
    Inherits System.Windows.Forms.Form

    Private Function GetLastMonthInfo() As Date
        Dim s As String = SysIni.GetInfo(TableOption, KeyOption, FieldsOption, 1)
        Dim a() As Object = Split(s, "|")
        ' The seventh pipe-separated field is a month count subtracted from today, so a value of 3
        ' gives the date three months back; a setting with fewer than seven fields raises an index
        ' error.
        Dim NowDate = DateAdd(DateInterval.Month, a(6) * (-1), Today)

        Return NowDate

    End Function

    Private Sub GetUseDept()
        Dim arrList() As Object
        Dim arrList2() As Object
        With cboType
            .BeginUpdate()
            arrList = Split(OperateTypeListWithBlank, "|")
            .DataSource = arrList
            .EndUpdate()
        End With
        With cboState
            .BeginUpdate()
            arrList2 = Split(UseTypeListWithBlank, "|")
            .DataSource = arrList2
            .EndUpdate()
        End With
        With cboMode
            .BeginUpdate()
            arrList = Split("", "")
            .DataSource = arrList
            .EndUpdate()
        End With
        FillComboBox(cboDept, "FamilyMemberCode")
    End Sub

    '设置日期
    Private Sub FormInit()
        With Me
            .dtpStart.Value = GetLastMonthInfo()
            .dtpEnd.Value = Today
            .chkDate.Checked = True
            .txtBillNo.Text = ""
            .txtProvider.Text = ""
            .cboType.Text = ""
            .txtAccount.Text = ""
            .cboDept.Text = ""
            .cboState.Text = ""
            .txtOperator.Text = ""
            .cboMode.Text = ""
            .tstbSB.Text = ""
            .pnlDetail.Visible = False
            .DataPageSet.Visible = True
            .DataToolAdd_Save.Enabled = False
            .DataToolAdd_Edit.Enabled = False
            .DataToolAdd_Delete.Enabled = False
        End With
        ' Runs after the reset so the first load uses the default date range and empty filters.
        GetDataFromDb()
    End Sub

    '查询
    Private Function GetSearchCondition() As Object
        Dim strPart1 As Object = "，"
        Dim strTail As Object = " 元"
        Dim strHead As Object = "共有记录: "
        Dim strPart2 As Object = "合计金额(元): "
        Dim objGrid As Object = DataPageSet
        Dim retInfo As Object
        Dim arrInfo() As Object
        Dim fieldName As Object
        Dim fieldValue As Object
        With DataGridSet
            retInfo = .Get_return_info(objGrid, 16)
            If IsNullValue(retInfo) Then
                ' Turning null into an empty string lets Split run, leaving fieldName empty.
                retInfo = ""
            End If
            arrInfo = Split(retInfo, ",")
            fieldName = arrInfo(0)
            ' With no comma in the info, the amount is empty instead of raising an index error.
            fieldValue = If(UBound(arrInfo) >= 1, arrInfo(1), "")
        End With
        ' For info "12,3500" this yields 共有记录: 12，合计金额(元): then GetSqlValue of "3500" and " 元".
        Dim outLimit As Object = strHead & fieldName & strPart1 & strPart2 & GetSqlValue(fieldValue, 4) & strTail

        Return outLimit
    End Function

End Class
