' Handles the bank-withdrawal form's delete action, its switch between grid and text views, and
' its navigation buttons. DeleteRecord reads the first selected row of dgvBankWithdraw and asks
' the shared BankWithdrawInfo object whether the operation is allowed. It then asks the user to
' confirm, logs, deletes, reports success and reloads the grid through GetDataFromDb. MoveFirst
' selects row 0 and hands off to MoveToSelectedRow, which moves the current cell and then calls
' SetMoveButtons to set the first/previous/next/last buttons from the selected index.
Imports System.Data.OleDb
Imports System.Text
Imports ADODB
Imports System.Drawing.Printing

Partial Public Class Frm_Bank_Withdraw_Mgr
    Inherits Form

#Region "删除操作"

    ''' <summary>
    ''' 删除记录
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub DeleteRecord()

        ' The whole deletion sits in one Try, so a failure at any step shows one message with the
        ' exception text and skips every later step; for example, a failed Delete means no success
        ' message and no reload.
        Try
            Dim dg As DataGridView

            Dim c1 As Object
            Dim c2 As Object
            Dim c3 As Object
            Dim c4 As Object
            Dim c5 As Object
            Dim c6 As Object
            Dim c7 As Object

            Dim tstr As String

            Dim StrTemp2 As String
            Dim StrTemp3 As String
            Dim bFlag As Boolean

            Dim bank_withdraw_ins As clsBankWithdrawInfo

            dg = Me.dgvBankWithdraw

            ' Only the first selected row is used; with nothing selected a warning is shown and
            ' nothing else happens.
            bFlag = dg.SelectedRows.Count < 1
            If bFlag Then
                MsgBox(StringStore.StringTable.GetString(361780), MsgBoxStyle.Exclamation, StringStore.StringTable.GetString(361800))
                Return
            End If

            ' Values come from fixed column positions: column 0 is the record key used for logging
            ' and deleting, and columns 4, 11 and 17 feed the permission check. If the grid's
            ' columns are reordered, the wrong values are checked and shown. An empty key cell
            ' makes CStr throw, which ends in the catch.
            StrTemp2 = CStr(dg.SelectedRows(0).Cells(0).Value)
            c1 = dg.SelectedRows(0).Cells(1).Value
            c2 = dg.SelectedRows(0).Cells(3).Value
            c3 = dg.SelectedRows(0).Cells(4).Value
            c4 = dg.SelectedRows(0).Cells(9).Value
            c5 = dg.SelectedRows(0).Cells(16).Value
            ' The raw amount from column 16 is replaced by its formatted form, so the dialogs show
            ' only the formatted amount.
            c5 = CommonFunctions.Tools.FormatAmount(c5, 4)
            c6 = dg.SelectedRows(0).Cells(17).Value
            c7 = dg.SelectedRows(0).Cells(11).Value

            ' The permission check turns the column 4 and column 11 values into account ids and
            ' the column 17 value into a member id; when Operate_Allowed returns False this method
            ' shows no message of its own and simply returns.
            bank_withdraw_ins = AppGlobals.GlobalVars.BankWithdrawInfo

            '判断是否有后续操作权限
            bFlag = Not bank_withdraw_ins.Operate_Allowed(AppGlobals.GlobalVars.AccountInfo.Get_Account_Id(c3), AppGlobals.GlobalVars.AccountInfo.Get_Account_Id(c7), AppGlobals.GlobalVars.MemberInfo.Get_Member_Id(c6))
            If bFlag Then
                Return
            End If

            ' The confirmation text alternates string-table pieces with the row's values, in the
            ' same order the success message uses below.
            tstr = StringStore.StringTable.GetString(361816) & StrTemp2 & StringStore.StringTable.GetString(361844) & c1 & StringStore.StringTable.GetString(361862)
            tstr &= StringStore.StringTable.GetString(361868) & c2 & StringStore.StringTable.GetString(361884) & c3 & StringStore.StringTable.GetString(361902)
            tstr &= StringStore.StringTable.GetString(361908) & c4 & StringStore.StringTable.GetString(361920) & c5 & StringStore.StringTable.GetString(361934)
            tstr &= StringStore.StringTable.GetString(361940) & c6 & StringStore.StringTable.GetString(361956)
            tstr &= StringStore.StringTable.GetString(361972)

            ' Only an explicit No cancels the deletion; Yes goes on to log and delete.
            bFlag = MsgBox(tstr, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, StringStore.StringTable.GetString(362024)) = MsgBoxResult.No
            If (bFlag) Then
                Return
            End If

            ' The log entry is written before Delete runs, so it remains even if the delete then
            ' fails.
            CommonFunctions.Tools.WriteLog(StringStore.StringTable.GetString(362040), StringStore.StringTable.GetString(362084), StringStore.StringTable.GetString(362120), StrTemp2, 17)

            bank_withdraw_ins.Delete(StringStore.StringTable.GetString(362610), StringStore.StringTable.GetString(362654), StrTemp2)

            StrTemp3 = StringStore.StringTable.GetString(362690) & StrTemp2 & StringStore.StringTable.GetString(362702) & c1 & StringStore.StringTable.GetString(362720)
            StrTemp3 &= StringStore.StringTable.GetString(362726) & c2 & StringStore.StringTable.GetString(362742) & c3 & StringStore.StringTable.GetString(362760)
            StrTemp3 &= StringStore.StringTable.GetString(362766) & c4 & StringStore.StringTable.GetString(362778) & c5 & StringStore.StringTable.GetString(362792)
            StrTemp3 &= StringStore.StringTable.GetString(362798) & c6 & StringStore.StringTable.GetString(362814)

            MsgBox(StrTemp3, MsgBoxStyle.Exclamation, StringStore.StringTable.GetString(362836))

            ' Reloading from the database makes the grid reflect the deletion instead of still
            ' showing the removed row.
            Call GetDataFromDb()

            bank_withdraw_ins = Nothing
            dg = Nothing

        Catch ex As Exception
            MsgBox(StringStore.StringTable.GetString(362852) & ex.Message, MsgBoxStyle.Exclamation, StringStore.StringTable.GetString(362888))
        End Try

    End Sub

#End Region

#Region "显示控制"

    ''' <summary>
    ''' Goes through the global DbHelper, so the disconnect affects any other code that uses the
    ''' same helper.
    ''' </summary>
    Private Sub DbDisconnect()
        AppGlobals.GlobalVars.DbHelper.DbDisconnect()
    End Sub

    ''' <summary>
    ''' 显示列表
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub DataViewTable()

        Me.dgvBankWithdraw.Visible = True  '设定表格可见
        Me.rtbRichTextBox.Visible = False  '设定文本框不可见

        ' Text-mode buttons are usable only while the text view is shown; the navigation buttons
        ' are turned on here without checking the current selection.
        TextMode_Button1.Enabled = False
        TextMode_Button2.Enabled = False
        TextMode_Button3.Enabled = False

        Back_SearchButton.Enabled = True
        First_Button.Enabled = True
        Last_Button.Enabled = True
        After_SearchButton.Enabled = True

    End Sub

    ''' <summary>
    ''' 显示文本
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub DataViewText()

        Me.dgvBankWithdraw.Visible = False  '设定表格不可见
        Me.rtbRichTextBox.Visible = True    '设定文本框可见

        TextMode_Button1.Enabled = True
        TextMode_Button2.Enabled = True
        TextMode_Button3.Enabled = True

        Back_SearchButton.Enabled = False
        First_Button.Enabled = False
        Last_Button.Enabled = False
        After_SearchButton.Enabled = False

        Try
            ' The text is rebuilt from the grid on every switch, so it matches the rows currently
            ' loaded; if rendering fails, the view stays switched and only an error message is
            ' shown.
            AppGlobals.GlobalVars.TextViewer.GetDailyDisplayTextContent(Me.rtbRichTextBox, Me.dgvBankWithdraw, 1, -1) '处理文本数据
        Catch ex As Exception
            MsgBox(StringStore.StringTable.GetString(362904) & ex.Message, MsgBoxStyle.Exclamation, StringStore.StringTable.GetString(362940))
        End Try
    End Sub
#End Region

#Region "禁用/可用移动按钮"

    ''' <summary>
    ''' 禁用/可用移动按钮
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetMoveButtons()

        Dim dg As DataGridView
        dg = Me.dgvBankWithdraw
        Dim nIndex As Integer
        Dim bFlag As Boolean

        '根据行索引是否为0和最大行数来判断移动按钮是否能用
        bFlag = dg.SelectedRows.Count < 1
        ' With no selection the buttons keep whatever state they already had.
        If (bFlag) Then
            Return
        End If

        nIndex = dg.SelectedRows(0).Index
        ' Example with 5 rows: index 0 disables previous/first, index 4 disables next/last, and
        ' index 2 enables all four.
        bFlag = nIndex = 0
        If (bFlag = True) Then
            Back_SearchButton.Enabled = False '编辑向前按钮禁用
            First_Button.Enabled = False
            After_SearchButton.Enabled = True '编辑向后按钮可用
            Last_Button.Enabled = True
        Else
            bFlag = nIndex = dg.RowCount - 1
            If (bFlag = True) Then
                Back_SearchButton.Enabled = True  '编辑向前按钮可用
                First_Button.Enabled = True
                After_SearchButton.Enabled = False '编辑向后按钮禁用
                Last_Button.Enabled = False
            Else
                Back_SearchButton.Enabled = True  '编辑向前按钮可用
                First_Button.Enabled = True
                After_SearchButton.Enabled = True '编辑向后按钮可用
                Last_Button.Enabled = True
            End If
        End If

        dg = Nothing

    End Sub

#End Region

#Region "编辑-移动光标-上下"
    ''' <summary>
    ''' 上下键
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub MoveToSelectedRow()
        Dim nIndex As Integer

        Dim dg As DataGridView
        Dim bFlag As Boolean

        dg = Me.dgvBankWithdraw

        bFlag = dg.SelectedRows.Count < 1
        If bFlag Then
            Return
        End If

        nIndex = dg.SelectedRows(0).Index
        ' Setting CurrentCell to the row's first cell scrolls that row into view and makes it the
        ' grid's active row before the buttons are refreshed.
        dg.CurrentCell = dg.Rows(nIndex).Cells(0)

        Me.SetMoveButtons()
        dg = Nothing

    End Sub
#End Region

#Region "编辑-移动光标-首尾"

    Private Sub MoveFirst()
        Dim dg As DataGridView
        Dim bFlag As Boolean

        dg = Me.dgvBankWithdraw

        ' On an empty grid nothing is selected and the button states are left unchanged.
        bFlag = dg.RowCount > 0
        If bFlag Then
            ' MoveToSelectedRow works from SelectedRows(0), so row 0 has to be selected before the
            ' call.
            dg.Rows(0).Selected = True
            Me.MoveToSelectedRow()
        End If

        dg = Nothing

    End Sub

#End Region

End Class
