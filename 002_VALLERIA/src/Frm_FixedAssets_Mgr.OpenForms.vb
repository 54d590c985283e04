' Builds a WHERE clause from this form's search controls and opens the fixed-asset edit form to
' modify or add a record. Frm_Fixed_Selection reads each filter control and appends a bracketed
' condition plus " and " for each one that holds a usable value. It then trims the last connector
' and prefixes " where ", returning an empty string when no filter applies. ClearContentSelected
' resets the same controls, so a new filter needs a matching reset there. Both open methods set
' Frm_FixedAssets_Edit members before calling Show.
Imports ADODB   '引用 ActiveX Data Objects 2.8 Library
Partial Public Class Frm_FixedAssets_Mgr
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handed to the edit form as a string when a record is opened for modification.
    ''' </summary>
    Private DepriciateWay As Object

    '生成查询条件（where部分）
    Private Function Frm_Fixed_Selection() As String
        Dim sql As String, FromDate As String, EndDate As String
        Dim SearchKey As String, FixedNamePart As String, XingHaoPart As String, BoughtCodePart As String, BrandPart As String
        Dim DateSelected As Object, InoutTypeValue As Object, DepartmentValue As Object, ProviderPart As Object, SelectTypeText As Object
        Dim DateDistance As Integer      '相隔天数
        FromDate = CStr(dtpStartDate.Value)
        EndDate = CStr(dtpEndDate.Value)
        SearchKey = txtSearchKey.Text
        FixedNamePart = txtFixedName_Part.Text
        XingHaoPart = GetControlValue(txtXingHaoPart)
        BoughtCodePart = txtBoughtCodePart.Text
        BrandPart = GetControlValue(txtBrand_Part)
        DateSelected = cbDateInclude.Checked
        InoutTypeValue = GetControlValue(txtInoutType)
        DepartmentValue = GetControlValue(txtDepartmentName)
        ProviderPart = txtProvider_Part.Text
        SelectTypeText = cbxSelectType.Text
        sql = ""
        Frm_Fixed_Selection = ""
        '选择了具体时间段
        If CBool(DateSelected) Then
            ' DateDiff here gives start minus end in days, e.g. a start three days before the end
            ' gives -3, so the range is added only when the start is not after the end.
            DateDistance = DateDiff(DateInterval.Day, CDate(EndDate), CDate(FromDate))
            If DateDistance <= 0 Then
                sql = sql & "(Fixed_Acquire_Date between cDate('" & FormatDateString(FromDate, "yyyy-MM-dd") & "') and cDate('" & FormatDateString(EndDate, "yyyy-MM-dd") & "')) and "
            End If
        End If
        ' Only these three texts add a filter; any other non-empty text adds nothing.
        If Not IsNullOrEmptyValue(SelectTypeText) Then
            Select Case SelectTypeText
                Case "已打印"
                    sql &= "(printed=true) and "
                Case "未打印"
                    sql &= "(printed=false) and "
                Case "已报废"
                    sql &= "(removed=1) and "
            End Select
        End If
        ' Department and in/out type IDs are appended unquoted, so a non-numeric value is skipped
        ' rather than added.
        If IsNumeric(DepartmentValue) Then
            sql &= "(DepartmentID=" & DepartmentValue & ") and "
        End If
        If IsNumeric(InoutTypeValue) Then
            sql &= "(InoutTypeID=" & InoutTypeValue & ") and "
        End If
        If Not IsNullOrEmptyValue(SearchKey) Then
            ' Single quotes are doubled so the key stays inside the literal; the trailing % makes
            ' this a prefix match.
            sql = sql & "(Fixed_Id like '" & Replace(SearchKey, "'", "''") & "%') and "
        End If
        If Not IsNullOrEmptyValue(FixedNamePart) Then
            sql = sql & "(Fixed_Name like '" & Replace(FixedNamePart, "'", "''") & "%') and "
        End If
        If Not IsNullOrEmptyValue(XingHaoPart) Then
            sql &= BuildLikeCondition("Fixed_Type_Model", XingHaoPart) & " and "
        End If
        If Not IsNullOrEmptyValue(BoughtCodePart) Then
            sql = sql & "(BoughtCode like '" & Replace(BoughtCodePart, "'", "''") & "%') and "
        End If
        If Not IsNullOrEmptyValue(ProviderPart) Then
            sql &= "(Provider like '" & Replace(CStr(ProviderPart), "'", "''") & "%') and "
        End If
        If Not IsNullOrEmptyValue(BrandPart) Then
            sql &= BuildLikeCondition("Brand", BrandPart) & " and "
        End If
        If Not IsNullOrEmptyValue(sql) Then
            ' Each condition ends with " and ", which is five characters, so this removes only the
            ' final connector.
            sql = Strings.Left(sql, Len(sql) - 5)
            sql = " where " & sql
        End If
        Frm_Fixed_Selection = sql
    End Function
    '清除所有查询内容
    Sub ClearContentSelected()
        With Me
            ' Defaults to the last six months with the date filter unchecked, so the range is
            ' ignored until the box is ticked.
            .dtpStartDate.Value = DateAdd(DateInterval.Month, -6, Today())
            .dtpEndDate.Value = Today()
            .cbDateInclude.Checked = False
            .txtSearchKey.Text = ""
            .txtFixedName_Part.Text = ""
            .txtXingHaoPart.Text = ""
            .txtBoughtCodePart.Text = ""
            .lgSelectBy.Text = "（+附加查询语句）"
            .cbxSelectType.Text = ""
            .txtInoutType.Text = ""
            .txtProvider_Part.Text = ""
            .txtDepartmentName.Text = ""
            .txtBrand_Part.Text = ""
        End With
    End Sub
    ' <summary>
    '    打开编辑窗体查看修改选定记录
    ' </summary>
    ' <remarks></remarks>
    Sub Open_Modify_Form()
        Dim tmpDataGridView As DataGridView
        Dim rowSelectd As Boolean
        Try
            tmpDataGridView = Me.DataGridView1
            ' True when no row is selected, which triggers the hint message instead of opening the
            ' editor.
            rowSelectd = (tmpDataGridView.SelectedRows.Count < 1)
            If rowSelectd Then
                MsgBox("请点击某一行该行会反色 黑色再点击鼠标右键 选择 查看修改项!", MsgBoxStyle.Exclamation, "提示！")
            Else
                '设置选定项目全局变量
                Frm_FixedAssets_Edit.DepriciateWay = CStr(DepriciateWay)
                ' The record key is the first cell of the first selected row.
                Frm_FixedAssets_Edit.FixedId = CStr(tmpDataGridView.SelectedRows.Item(0).Cells(0).Value)
                Frm_FixedAssets_Edit.MyParentForm = Me
                Frm_FixedAssets_Edit.Show()
                tmpDataGridView = Nothing
            End If
        Catch ex As Exception
            MsgBox("无法查看选定记录！" + ex.Message, MsgBoxStyle.Exclamation, "提示！")
        End Try
    End Sub
    Sub Open_Add_Form(ByVal tmpParentForm As Form)
        Try
            ' Three checks run in order: system ready, registration, then user permission; the
            ' first failure shows its message and exits, and only a not-ready system also calls
            ' Init_System_State.
            Dim Inserting As Boolean = (Not Check_System_Ready())
            If Inserting Then
                MsgBox("系统尚未就绪，无法增加记录！", MsgBoxStyle.Exclamation, "提示！")
                Init_System_State()
                Exit Sub
            End If
            Inserting = Not Product_Is_Registration()
            If Inserting Then
                MsgBox("软件尚未注册，无法增加记录！", MsgBoxStyle.Exclamation, "提示！")
                Exit Sub
            End If
            Inserting = Not User_Cmd_Operation_Allowed(DataToolAdd_Add.Name, Me.Name)
            If Inserting Then
                MsgBox("对不起！您无增加、删除、修改此项信息的权限！", MsgBoxStyle.Exclamation, "提示！")
                Exit Sub
            End If
            DataViewTable()
            ' An empty FixedId is passed here, while the modify path passes the selected row's
            ' key.
            Frm_FixedAssets_Edit.FixedId = ""
            ' The parent is the form passed in, not necessarily this one.
            Frm_FixedAssets_Edit.MyParentForm = tmpParentForm
            Frm_FixedAssets_Edit.Show()
        Catch ex As Exception
            MsgBox("子窗体错误" + ex.Message, MsgBoxStyle.Exclamation, "提示！")
        End Try
    End Sub
End Class
