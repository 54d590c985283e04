Option Explicit On

Partial Public Class Frm_Meter_Record_Mgr
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the filter text from the form's criteria controls, one fragment per criterion, and
    ''' returns it with a prefix attached; when no criterion applies it returns the blank result set
    ''' up at the start.
    ''' </summary>
    Private Function GetInitSql() As String
        Dim tmpFromDate As String
        Dim tmpToDate As String
        Dim tmpStartNo As String
        Dim tmpEndNo As String
        Dim tmpDateStart As String
        Dim tmpDateEnd As String
        Dim tmpBaseNo As String
        Dim tmpChecked As Object
        Dim tmpMeter As Object
        Dim tmpCustomerSN As Object
        Dim tmpDays As Integer
        Dim tmpStr As String
        Dim tmpSuffix As String
        Dim tmpSql As String

        tmpFromDate = CStr(udpFromDate_MDT.Value)
        tmpToDate = CStr(udpToDate_MDT.Value)
        tmpStartNo = GetControlValue(cbxSTART_NO)
        tmpEndNo = GetControlValue(cbxEND_NO)
        tmpDateStart = cbxDATE_START.Text
        tmpDateEnd = cbxDATE_END.Text
        tmpBaseNo = GetControlValue(cbxBaseNo_CMX)
        tmpChecked = chxIS_READ_COMPLETED_CHK.Checked
        tmpMeter = GetControlValue(cbxMeter_CMX)
        tmpCustomerSN = GetControlValue(cbxCustomerSN_CMX)
        tmpSql = ""
        GetInitSql = ""

        ' The date range only counts when the read-completed box is ticked, so ClearForm's
        ' unticked state leaves dates out of the filter.
        If CBool(tmpChecked) Then
            ' DateDiff gives FromDate minus ToDate in days, so a From date three days before To
            ' gives -3; zero or below means the range is in order, and a reversed range adds no
            ' date fragment.
            tmpDays = CInt(DateDiff(DateInterval.Day, CDate(tmpToDate), CDate(tmpFromDate)))
            If tmpDays * 1 <= 0 Then
                tmpSql = tmpSql & "" & FormatDate(tmpFromDate, "") & "" & FormatDate(tmpToDate, "") & ""
            End If
        End If

        ' Entries that are not numeric are skipped without any message, so typed text never
        ' reaches the filter.
        If IsNumeric(tmpStartNo) Then
            tmpSql = tmpSql & "" & tmpStartNo & ""
        End If
        If IsNumeric(tmpEndNo) Then
            tmpSql = tmpSql & "" & tmpEndNo & ""
        End If
        If Not IsEmptyValue(tmpDateStart) Then
            ' Single quotes are doubled so text typed into the combo stays inside its quoted value
            ' and cannot end the literal early.
            tmpSql = tmpSql & "" & Replace(tmpDateStart, "'", "''") & ""
        End If
        If Not IsEmptyValue(tmpDateEnd) Then
            tmpSql = tmpSql & "" & Replace(tmpDateEnd, "'", "''") & ""
        End If
        If Not IsEmptyValue(tmpMeter) Then
            tmpSql &= GetSqlValue("", CStr(tmpMeter)) & ""
        End If
        If Not IsEmptyValue(tmpCustomerSN) Then
            tmpSuffix = ""
            ' The trimmed and replaced copy is used only to pick the suffix; both fragments below
            ' still pass the raw control value to GetSqlValue.
            tmpStr = Trim(CStr(tmpCustomerSN))
            tmpStr = Replace(tmpStr, "", "")
            tmpStr = Replace(tmpStr, "", "")
            tmpStr = Replace(tmpStr, "", "")
            tmpStr = Replace(tmpStr, "", "")
            tmpStr = Replace(tmpStr, "", "")
            tmpStr = Replace(tmpStr, "", "")
            tmpStr = Replace(tmpStr, "", "")
            ' The suffix comes from an exact match, a two-character prefix test, or a
            ' case-insensitive nine-character prefix test on the normalized copy.
            If tmpStr.ToLower() = "" Or tmpStr = "" Or Microsoft.VisualBasic.Left(tmpStr, 2) = "" Or Microsoft.VisualBasic.Left(tmpStr, 9).ToLower() = "" Then
                tmpSuffix = ""
            End If
            tmpSql &= "" & GetSqlValue("", CStr(tmpCustomerSN)) & tmpSuffix
            tmpSql &= GetSqlValue("", CStr(tmpCustomerSN)) & ""
        End If
        If Not IsEmptyValue(tmpBaseNo) Then
            tmpSql &= GetSqlValue("", tmpBaseNo) & ""
        End If
        If Not IsEmptyValue(tmpSql) Then
            ' Drops the final five characters of the joined fragments before the prefix is added
            ' in front.
            tmpSql = Microsoft.VisualBasic.Left(tmpSql, Len(tmpSql) - 5)
            tmpSql = "" & tmpSql
        End If

        GetInitSql = tmpSql
    End Function

    Private Sub ClearForm()
        With Me
            ' Resets the range to the twelve months ending today and clears every other criterion,
            ' so GetInitSql then adds no fragment for them.
            .udpFromDate_MDT.Value = DateAdd(DateInterval.Month, -12, Today)
            .udpToDate_MDT.Value = Today
            .chxIS_READ_COMPLETED_CHK.Checked = False
            .cbxSTART_NO.Text = ""
            .cbxEND_NO.Text = ""
            .cbxDATE_START.Text = ""
            .cbxDATE_END.Text = ""
            .cbxMeter_CMX.Text = ""
            .cbxCustomerSN_CMX.Text = ""
            .cbxBaseNo_CMX.Text = ""
        End With
    End Sub

    Public Sub Open_Modify_Form()
        Dim tmpDataGridView As DataGridView
        Try
            tmpDataGridView = Me.Result_DGV
            ' Editing needs a selected row; without one the user is warned and no form opens.
            If tmpDataGridView.SelectedRows.Count < 1 Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                Exit Sub
            End If
            ' The first cell of the first selected row is passed as the key of the record to edit,
            ' and the parent is set before ShowForm so the edit form can refer back to this
            ' manager.
            Frm_Meter_Record_Edit.MeterId = CStr(tmpDataGridView.SelectedRows(0).Cells(0).Value)
            Frm_Meter_Record_Edit.MyParentForm = Me
            ShowForm(Frm_Meter_Record_Edit)
            tmpDataGridView = Nothing
        Catch ex As Exception
            MsgBox("错误: " & ex.Message, MsgBoxStyle.Exclamation, "")
        End Try
    End Sub

    Public Sub Open_Add_Form(ByVal tmpParentForm As System.Windows.Forms.Form)
        Dim tmpForm As Frm_Meter_Record_Edit
        Try
            ' A system that is not ready is reset and the add is abandoned before the permission
            ' check runs.
            If Not IsSystemReady() Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                ResetSystemState()
                Exit Sub
            End If
            ' Permission is looked up by the Add button's name together with this form's name.
            If Not Current_User.User_Cmd_Operation_Allowed(Add_BTN.Name, Me.Name) Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                Exit Sub
            End If
            ' tmpForm points at the same form instance that ShowForm receives, so clearing MeterId
            ' and setting the parent here apply to the shown form even after tmpForm is released.
            tmpForm = Frm_Meter_Record_Edit
            tmpForm.MeterId = ""
            tmpForm.MyParentForm = Me
            Call DataViewTable()
            tmpForm = Nothing
            ShowForm(Frm_Meter_Record_Edit)
        Catch ex As Exception
            MsgBox("错误: " & ex.Message, MsgBoxStyle.Exclamation, "")
        End Try
    End Sub

End Class
