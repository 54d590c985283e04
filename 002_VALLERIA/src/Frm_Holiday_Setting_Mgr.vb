' Loads and edits holiday setting records for this form. OpenModify checks a lock key and the
' user's permission before calling DataViewTable and Open_Modify_Form. DataViewVisbleFalse clears
' the entry fields, hides the edit group, shows the grid, disables the save, modify and cancel
' tools, and then reloads through GetDataFromDb. GetDataFromDb builds SQL from the holiday table
' plus GetQueryCondition and copies each recordset value into the grid. Both its normal and error
' paths close the shared PubRs and disconnect PubDb.
Option Explicit On
Imports System.Drawing.Printing
Imports ADODB
Imports System.Windows.Forms

Partial Public Class Frm_Holiday_Setting_Mgr
    Inherits System.Windows.Forms.Form

#Region "打开修改窗体"
    Private Sub OpenModify()
        Try
            ' If the lock-key check fails, End stops the whole application after the message, so
            ' nothing after it runs.
            If Not chkAttribuleLockKey() Then
                MsgBox("权限检查码已被非法修改，请联系管理员！", MsgBoxStyle.Exclamation, "友情提示")
                End
                Exit Sub
            End If
            ' Permission is looked up by the current position's name together with this form's
            ' Name, so renaming the form changes which permission applies.
            If Not UserPermission.User_Cmd_Operation_Allowed(Me.GetCurrentPosition.Name, Me.Name) Then
                MsgBox("你没有打开权限，请联系管理员！", MsgBoxStyle.Exclamation, "友情提示")
                Exit Sub
            End If
            ' An exception from either call is caught below and shown as a message instead of
            ' propagating.
            Call DataViewTable()
            Call Open_Modify_Form()
        Catch ex As Exception
            MsgBox("打开修改窗体发生以下错误，错误信息：" & ex.Message, MsgBoxStyle.Exclamation, "友情提示")
        End Try
    End Sub
#End Region

#Region "初始化下拉框"
    ''' <summary>
    ''' Each assignment sits between BeginUpdate and EndUpdate, so every list repaints once after
    ''' its DataSource changes.
    ''' </summary>
    Private Sub InitComboBoxItems()
        Dim items1() As Object
        Dim items2() As Object

        With PubHolidayType_txt
            .BeginUpdate()
            items1 = Split("", "")
            .DataSource = items1
            .EndUpdate()
        End With
        With PubHolidayYear_txt
            .BeginUpdate()
            items2 = Split("", "")
            .DataSource = items2
            .EndUpdate()
        End With
        With PubHolidayName_Txt
            .BeginUpdate()
            items2 = Split("", "")
            .DataSource = items2
            .EndUpdate()
        End With
        With PubHolidayStandard_Cmb
            .BeginUpdate()
            items1 = Split("", "")
            .DataSource = items1
            .EndUpdate()
        End With
    End Sub
#End Region

#Region "查看"
    Private Sub DataViewVisbleFalse()
        With Me
            .PubHolidayId_Txt.Text = ""
            .PubHolidayYear_txt.Text = ""
            .PubHolidayStandard_Cmb.Text = ""
            ' Setting Value to 0 requires each counter's Minimum to be at most 0, or NumericUpDown
            ' throws ArgumentOutOfRangeException.
            .PubHolidayDays_Num.Value = 0
            .PubHolidayDays2_Num.Value = 0
            .PubHolidayName_Txt.Text = ""
            .PubHolidayType_txt.Text = ""
            .PubHolidayRemark_Txt.Text = ""
            .GroupBox2.Visible = False
            .ActiveObjectDataGridView.Visible = True
            Me.GroupBox1.Enabled = True
            Me.DataToolSave.Enabled = False
            Me.DataToolModify_Modify.Enabled = False
            Me.DataToolCancel.Enabled = False
        End With
        Call GetDataFromDb()
    End Sub
#End Region

#Region "读取数据"
    Public Sub GetDataFromDb()
        Dim sqlstr As String
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim debstr As Object

        Try
            sqlstr = "SELECT " & vbCrLf & _
                "MAIN.假日编号 AS 假日编号, " & vbCrLf & _
                "MAIN.假日类型 AS 假日类型, " & vbCrLf & _
                "MAIN.假日年份 AS 假日年份, " & vbCrLf & _
                "MAIN.假日名称 AS 假日名称, " & vbCrLf & _
                "MAIN.假日天数 AS 假日天数, " & vbCrLf & _
                "MAIN.标准假日 AS 标准假日, " & vbCrLf & _
                "MAIN.登记日期 AS 登记日期, " & vbCrLf & _
                "MAIN.经办人 AS 经办人, " & vbCrLf & _
                "MAIN.删除人 AS 删除人, " & vbCrLf & _
                "MAIN.删除时间 AS 删除时间, " & vbCrLf & _
                "MAIN.删除标记 AS 删除标记 " & vbCrLf & _
                "" & vbCrLf & _
                "FROM " & vbCrLf & _
                "公共假日类型维护 MAIN " & vbCrLf
            ' Whatever GetQueryCondition returns is appended after this clause, so it must be
            ' empty or start with a connector such as AND.
            sqlstr &= "WHERE 1=1 " & vbCrLf
            sqlstr &= GetQueryCondition()

            PubRs = PubDb.QueryExt(sqlstr)
            PubRs.Sort = ""

            ' The grid is sized from the recordset, so 3 records with the 11 selected fields give
            ' a 3 by 11 grid. This relies on QueryExt's cursor reporting a real RecordCount.
            ActiveObjectDataGridView.RowCount = PubRs.RecordCount
            ActiveObjectDataGridView.ColumnCount = PubRs.Fields.Count

            With ActiveObjectDataGridView
                For k = 0 To .ColumnCount - 1
                    ' Headers come from the aliases, so column indexes follow the SELECT order: 2
                    ' is 假日年份, 4 is 假日天数, 8 is 删除人, 10 is 删除标记.
                    .Columns(k).HeaderCell.Value = PubRs.Fields(k).Name
                Next

                For i = 0 To .RowCount - 1
                    For j = 0 To .ColumnCount - 1
                        debstr = PubRs.Fields(j).Value
                        If IsDBNull(debstr) Then
                            ' DBNull becomes an empty string, so no cell ever holds DBNull.
                            debstr = ""
                        End If
                        .Rows(i).Cells(j).Value = debstr
                    Next
                    ' The cursor advances once per grid row, in step with RecordCount.
                    PubRs.MoveNext()
                Next
            End With

            PubRs.Close()
            ' PubRs is cleared here, so a later failure skips the cleanup in Catch and does not
            ' disconnect twice.
            PubRs = Nothing
            PubDb.DbDisconnect()

            With DgvSetting
                .DataGridViewFormatSetting(ActiveObjectDataGridView, "", False, -1, "")
                .Set_Data_YesOrNo_Display(ActiveObjectDataGridView, 10, 10)
            End With

            ' Indexes 2 and 4 are the year and day-count columns from the SELECT order.
            HolidayHelper.GetHolidayDateView(ActiveObjectDataGridView, 2, 4)

            With ActiveObjectDataGridView
                .Columns(8).HeaderCell.Value = ""
                .Columns(8).Width = 80
                ' Freezing column 3 (假日名称) also freezes columns 0 to 2 during horizontal
                ' scrolling.
                .Columns(3).Frozen = True
            End With

            Call SetDataGridViewStyle()
        Catch ex As Exception
            If PubRs IsNot Nothing Then
                ' State is a bit-flag value, so openness is tested by masking with adStateOpen.
                If (PubRs.State And ObjectStateEnum.adStateOpen) <> 0 Then
                    PubRs.Close()
                End If
                PubRs = Nothing
                PubDb.DbDisconnect()
            End If
            MsgBox("查询数据库时发生错误，文件位置：公共假日类型维护01，错误信息：" & ex.Message, MsgBoxStyle.Exclamation, "友情提示")
            Exit Sub
        End Try
    End Sub
#End Region

End Class
