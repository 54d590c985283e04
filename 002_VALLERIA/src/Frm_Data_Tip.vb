' Shows a plain-text summary of payout or income records dated from a chosen start date onward.
' The caller sets Open_Tip_Parent_From_Name before the form is shown. The Shown handler then logs
' the opening, fills the period list and calls fillData, and every later change to the period text
' calls fillData again. fillData turns the period label into a start date and the parent name into
' a choice of loader. The loader queries its table through the shared Db and Rs and writes the
' formatted rows into rtbDataView.
Imports ADODB

Public Class Frm_Data_Tip
    ''' <summary>
    ''' Chooses the loader in fillData; only the two names matched there load anything, and it is
    ''' reset to empty when the form starts closing.
    ''' </summary>
    Public Open_Tip_Parent_From_Name As String
    ''' <summary>
    ''' Logger that records the opening and closing of this form under its module name.
    ''' </summary>
    Private du_pmx As clsSystemLogRecord = SystemLogRecord

    Private Sub fillData()

        ' The start date defaults to today, which is also what any label not listed below yields.
        Dim ExportPublic As Object = Today
        ' This prefix is placed right before the date column in the loader's where clause; every
        ' case leaves it empty, so any non-empty value would need to end with its own connective.
        Dim whereClause As Object = ""
        Dim strInputPeriod As Object = txtInputPeriod.Text

        Select Case strInputPeriod
            Case "过去半年"
                ExportPublic = DateAdd(DateInterval.Month, -6, Today)
                whereClause = ""
            Case "上个季度"
                ExportPublic = DateAdd(DateInterval.Quarter, -1, Today)
                whereClause = ""
            Case "上个月"
                ExportPublic = DateAdd(DateInterval.Month, -1, Today)
                whereClause = ""
            ' Empty text looks back 15 days, a span the list itself does not offer.
            Case ""
                ExportPublic = DateAdd(DateInterval.Day, -15, Today)
                whereClause = ""
            Case "上周"
                ExportPublic = DateAdd(DateInterval.WeekOfYear, -1, Today)
                whereClause = ""
            Case "去年"
                ExportPublic = DateAdd(DateInterval.Year, -1, Today)
                whereClause = ""
            Case "过去3天"
                ExportPublic = DateAdd(DateInterval.Day, -3, Today)
                whereClause = ""
            Case "昨天"
                ExportPublic = DateAdd(DateInterval.Day, -1, Today)
                whereClause = ""
            Case "今天"
                ExportPublic = Today
                whereClause = ""
        End Select

        Dim strParentFormName As String

        Try

            strParentFormName = Open_Tip_Parent_From_Name

            ' A name matching neither case leaves the view unchanged.
            Select Case strParentFormName
                Case "Frm_Payout_Mgr"
                    Call Data_Zhishu_Genshui_Load(ExportPublic, whereClause)

                Case "Frm_Income_Mgr"
                    Call Data_Zhishu_Yingshui_Load(ExportPublic, whereClause)

            End Select

        Catch ex As Exception
            ' Errors raised inside either loader, such as a failed query, surface in this message.
            MsgBox("读取相关数据时出错：" & ex.Message, MsgBoxStyle.Exclamation, "数据还原")
        End Try

    End Sub

    ''' <summary>
    ''' Builds a query for payout rows dated on or after dateStart, sorted by date, and writes one
    ''' block per row: a date line, then project and total on one line, then a divider.
    ''' </summary>
    Private Sub Data_Zhishu_Genshui_Load(ByVal dateStart As Object, ByVal whereClause As Object)
        Dim strCondition, strResult, strBreak, strDivider, strSQL As Object

        ' A value that is not a date leaves the view as it was.
        If Is_Null_Or_Empty(dateStart) Or Not IsDate(dateStart) Then
            Exit Sub
        End If

        strBreak = vbCrLf
        strDivider = "------------------------------"
        strCondition = " where " & whereClause & "Payout_Date >= '" & Format_Value(CStr(dateStart), "yyyy-MM-dd") & "'"
        ' Total_Amt is the per-row product, e.g. Amt 3 and Amount 2.5 give 7.5.
        strSQL = "select Payout_Date, Project, Amt * Amount as Total_Amt"
        strSQL = strSQL & " from M_Payout"
        strSQL = strSQL & "" & strCondition
        strSQL = strSQL & " order by Payout_Date"
        ' Rs and Db are shared rather than local, so they are closed and disconnected at the end
        ' before another load reuses them.
        Rs = Db.QueryExt(CStr(strSQL))
        strResult = strBreak & "" & strBreak & strBreak & strDivider & strBreak
        Do While Not Rs.EOF
            strResult = strResult & "" & Rs.Fields("Payout_Date").Value & strBreak
            ' Project and total are joined with no separator between them.
            strResult = strResult & "" & Rs.Fields("Project").Value & "" & Rs.Fields("Total_Amt").Value & strBreak & strDivider & strBreak
            Rs.MoveNext()
        Loop
        rtbDataView.Text = CStr(strResult)
        Rs.Close()
        Rs = Nothing
        Db.DbDisconnect()
    End Sub

    ''' <summary>
    ''' Works the same as the payout loader, but reads M_Income and its Income_Date column.
    ''' </summary>
    Private Sub Data_Zhishu_Yingshui_Load(ByVal dateStart As Object, ByVal whereClause As Object)
        Dim strCondition, strResult, strBreak, strDivider, strSQL As Object

        If Is_Null_Or_Empty(dateStart) Or Not IsDate(dateStart) Then
            Exit Sub
        End If

        strBreak = vbCrLf
        strDivider = "------------------------------"
        strCondition = " where " & whereClause & "Income_Date >= '" & Format_Value(CStr(dateStart), "yyyy-MM-dd") & "'"
        strSQL = "select Income_Date, Project, Amt * Amount as Total_Amt"
        strSQL = strSQL & " from M_Income"
        strSQL = strSQL & "" & strCondition
        strSQL = strSQL & " order by Income_Date"
        Rs = Db.QueryExt(CStr(strSQL))
        strResult = strBreak & "" & strBreak & strBreak & strDivider & strBreak
        Do While Not Rs.EOF
            strResult = strResult & "" & Rs.Fields("Income_Date").Value & strBreak
            strResult = strResult & "" & Rs.Fields("Project").Value & "" & Rs.Fields("Total_Amt").Value & strBreak & strDivider & strBreak
            Rs.MoveNext()
        Loop
        rtbDataView.Text = CStr(strResult)
        Rs.Close()
        Rs = Nothing
        Db.DbDisconnect()
    End Sub

    ''' <summary>
    ''' Runs after FormClosing, so the parent name is already cleared when the close is logged and
    ''' the controls are disposed.
    ''' </summary>
    Private Sub Frm_Data_Tip_Closed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        du_pmx.Insert(du_pmx.Get_module_name(Me.Name), "关闭")
        Module_Controler.Dispose_Form_Controls(Me)

    End Sub

    Private Sub setFormLocation()

        With Me.txtInputPeriod
            .BeginUpdate()
            ' Setting the data source replaces any previous items, so repeated calls do not
            ' duplicate the list.
            .DataSource = Split("过去半年,上个季度,上个月,上周,去年,过去3天,昨天,今天", ",")
            .EndUpdate()
        End With

    End Sub

    ''' <summary>
    ''' Handles Shown; the list is filled before fillData runs so that the period text comes from
    ''' it.
    ''' </summary>
    Private Sub getSQL(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown

        du_pmx.Insert(du_pmx.Get_module_name(Me.Name), "打开")
        Call setFormLocation()
        Call fillData()

    End Sub

    Private Sub ClosedZhiShu_Genshui(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Clearing the name makes any later fillData call pick no loader.
        Open_Tip_Parent_From_Name = ""
    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click

        Me.Close()

    End Sub

    Private Sub CmdMagnify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdMagnify.Click
        ' The buttons and the context menu items below call the same font helpers on the view.
        Call Font_Magnify(rtbDataView)
    End Sub


    Private Sub CmdShrink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdShrink.Click
        Call Font_Shrink(rtbDataView)
    End Sub


    Private Sub CmdRecover_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdRecover.Click
        Call Font_Recover(rtbDataView)
    End Sub

    Private Sub ToolStripMenuCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuCopy.Click
        rtbDataView.Copy()
    End Sub

    Private Sub ToolStripMenuSelectAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuSelectAll.Click
        rtbDataView.SelectAll()
    End Sub

    Private Sub ToolStripMenuMagnify_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuMagnify.Click
        Module_Controler.Font_Magnify(rtbDataView)
    End Sub

    Private Sub ToolStripMenuShrink_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuShrink.Click
        Module_Controler.Font_Shrink(rtbDataView)
    End Sub

    Private Sub ToolStripMenuRecovery_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuRecovery.Click
        Module_Controler.Font_Recover(rtbDataView)
    End Sub

    ''' <summary>
    ''' Re-queries on every text change of the period box, including typed text that matches no
    ''' label.
    ''' </summary>
    Private Sub txtfillData(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInputPeriod.TextChanged
        Call fillData()
    End Sub

End Class
