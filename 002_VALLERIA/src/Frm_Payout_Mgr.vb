' Handles modifying a payout record chosen in the payout grid and setting up the form's filters.
' Modify_Selected_Payout runs a chain of checks (session, permission, selected row, stored record,
' operation rule, closed period) and opens the modify form only if every check passes. initForm
' gets its default start date from GetTransferDate, which reads the system option record.
' Set_TextBox_Input and the session helpers are thin wrappers over shared routines.
Imports ADODB
Imports VALLERIA.CommFunc
Imports System.Windows.Forms
Imports VALLERIA.Db

Partial Public Class Frm_Payout_Mgr
    Inherits System.Windows.Forms.Form

#Region "Common"

    ''' <summary>
    ''' Any failed check shows a message and exits before Open_Modify_Form, and any exception is
    ''' reported instead of propagating.
    ''' </summary>
    Private Sub Modify_Selected_Payout()
        Dim sql As String, payDate As String, id As String, info As String
        Dim arr() As String
        Dim lastDate As Date
        Dim days As Integer
        Dim lastValue As Object
        Dim dgv As DataGridView
        Dim payout As clsPayoutInfo
        Dim cancel As Boolean

        Try
            If Not Is_Session_Valid() Then
                MsgBox("登录已失效,请重新登录!", MsgBoxStyle.Exclamation, "系统信息")
                End_Session()
                Exit Sub
            End If

            If Not UserInfo.User_Cmd_Operation_Allowed(tsbFile.Name, Me.Name) Then
                MsgBox("没有权限操作", MsgBoxStyle.Exclamation, "系统信息")
                Exit Sub
            End If

            dgv = dgvPayout
            If dgv.SelectedRows.Count < 1 Then
                MsgBox("请先选择要修改的支出记录!", MsgBoxStyle.Exclamation, "系统信息")
                Exit Sub
            End If
            ' The id and date are read from the first two cells of the first selected row, so the
            ' grid's column order must stay the same.
            id = CStr(dgv.SelectedRows(0).Cells(0).Value)
            payDate = CStr(dgv.SelectedRows(0).Cells(1).Value)
            dgv = Nothing

            If Is_Empty_Str(id) Then
                MsgBox("选定的记录没有编号!", MsgBoxStyle.Exclamation, "系统信息")
                Exit Sub
            End If

            If Not IsDate(payDate) Then
                MsgBox("选定的记录日期不正确!", MsgBoxStyle.Exclamation, "系统信息")
                Exit Sub
            End If

            payout = PayoutInfo
            If Not payout.In_Db(TablePayout, KeyPayout, id) Then
                MsgBox("要修改的支出记录已不存在!", MsgBoxStyle.Exclamation, "系统信息")
                Exit Sub
            End If

            ' The stored record is fetched as one pipe-delimited string, and its ninth field
            ' (index 8) is passed to Operate_Allowed.
            info = payout.GetInfo(TablePayout, KeyPayout, FieldsPayout, id)
            arr = Split(info, "|")
            If Not payout.Operate_Allowed(arr(8)) Then
                Exit Sub
            End If
            payout = Nothing

            ' The closed-period check runs only when option row 1 has a Save_Set_Date.
            sql = "select Save_Set_Date from M_Sys_Option where Id=1 and Save_Set_Date is not null"
            rs = DbConn.QueryExt(sql)
            If Not rs.EOF Then
                lastValue = rs.Fields(0).Value
                ' The cutoff is one month before the saved date. If the saved date is the 15th, a
                ' payout ten days before the 15th of the previous month gives days = 10 and
                ' triggers the prompt, while a payout on the cutoff itself gives 0 and passes.
                lastDate = DateAdd(DateInterval.Month, -1, CDate(lastValue))
                days = CInt(DateDiff(DateInterval.Day, CDate(payDate), lastDate))
                If days > 0 Then
                    cancel = MsgBox("这条支出记录在已结账的期间内,确定要修改吗?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "确认修改") = MsgBoxResult.No
                    If cancel Then
                        Exit Sub
                    End If
                End If
            End If

            DataViewTable()
            Open_Modify_Form()
        Catch ex As Exception
            MsgBox("修改支出记录时出错: " & ex.Message, MsgBoxStyle.Exclamation, "系统信息")
        End Try
    End Sub

    ''' <summary>
    ''' Returns today moved back by the number of months held in the fifth field (index 4) of option
    ''' record 1; a value of 3 gives the date three months ago.
    ''' </summary>
    Private Function GetTransferDate() As Date
        Dim arr() As Object
        Dim transferDate As Date
        Dim info As String

        info = DatabaseLink.GetInfo(TableOption, KeyOption, FieldsOption, CStr(1))
        arr = Split(info, "|")
        transferDate = DateAdd(DateInterval.Month, arr(4) * -1, Today)
        Return transferDate
    End Function

    ''' <summary>
    ''' Fills both combos with no items text, no blank entry and no preselection, and sets their
    ''' lists to read-only.
    ''' </summary>
    Private Sub Init_Input()
        Set_TextBox_Input(cboCurrency, "", False, False, "", True)
        Set_TextBox_Input(cboCustomType, "", False, False, "", True)
    End Sub

#Region "init"

    ''' <summary>
    ''' Every filter is reset before GetDataFromDb runs, so that call sees only the default values.
    ''' </summary>
    Public Sub initForm()

        With Me
            .dtpFrom.Value = GetTransferDate()
            .dtpTo.Value = Today()
            .chkToDate.Checked = True
            .txtItem.Text = ""
            .txtHidden.Text = ""
            .txtShift.Text = ""
            .cboCurrency.Text = ""
            .txtAmount.Text = ""
            .txtTypeFrom.Text = ""
            .chkNoOrderNo.Checked = False
            .cboCustomType.Text = ""
            .txtTypeTo.Text = ""
            .rtbDetail.Visible = False
            .dgvPayout.Visible = True
            ' Post, adjust and delete start disabled whenever the form is initialised.
            .tsbPost.Enabled = False
            .tsbAdjust.Enabled = False
            .tsbDelete.Enabled = False
        End With
        GetDataFromDb()
    End Sub

#End Region

#End Region

    Private Function Is_Session_Valid() As Boolean
        Return DB_Is_Ready()
    End Function

    Private Sub End_Session()
        Close_System()
    End Sub

    ''' <summary>
    ''' Passes all arguments unchanged to FillComboFromSql.
    ''' </summary>
    Private Sub Set_TextBox_Input(ByVal ctrl As Object, ByVal itemsText As String, ByVal addBlank As Boolean, ByVal selectFirst As Boolean, ByVal defaultText As String, ByVal readOnlyList As Boolean)
        SystemRoutines.AppRoutines.FillComboFromSql(ctrl, itemsText, addBlank, selectFirst, defaultText, readOnlyList)
    End Sub

End Class
