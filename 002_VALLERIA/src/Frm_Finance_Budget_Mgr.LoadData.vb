Imports ADODB
Partial Public Class Frm_Finance_Budget_Mgr
    Inherits System.Windows.Forms.Form
#Region "重载函数*******************************************************************************************************************************"
#Region "数据库操作重载函数*******************************************************************************************************************************"
    ''' <summary>
    ''' Validates the filter inputs, runs one large query over open purchase order lines with their
    ''' receipts and invoices, fills DgvMain cell by cell, then formats the grid and updates the
    ''' record count label. Any validation failure shows a message and returns before the database
    ''' is touched, so the grid keeps its previous contents.
    ''' </summary>
    Public Sub GetDataFromDb()
        Dim txtWt As String, EndDate As Date
        Dim weight, stepNo, DbValue As Object
        Dim i, j, k As Integer
        Dim MyDataGridView As DataGridView
        Dim myMainTableSetting As clsDataGridViewSetting
        Dim MyDataGridView1 As DataGridView
        Dim blnFlag, BoolNo As Boolean
        Dim StartDate As Date
        Try
            ' The date range is read from the pickers even when chkDate is unchecked, so a
            ' reversed range blocks the query although GetWhereSql would not filter on dates.
            StartDate = Me.dtpDateFr.Value
            EndDate = Me.dtpDateTo.Value
            weight = Me.txtAmountFr.Text
            stepNo = Me.txtAmountTo.Text
            ' DateDiff(Day, EndDate, StartDate) is StartDate minus EndDate in days, so a positive
            ' value means the range is reversed. For example, a start on the 10th and an end on
            ' the 5th gives 5, which trips this check.
            blnFlag = DateDiff(DateInterval.Day, EndDate, StartDate) > 0
            If blnFlag Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                ' A reversed range is not corrected in place but reset to the default window of
                ' the last six months up to today, the same defaults ClearConditions sets, and the
                ' method returns without querying.
                Me.dtpDateFr.Value = DateAdd(DateInterval.Month, -6, Today)
                Me.dtpDateTo.Value = Today
                Exit Sub
            End If
            ' A blank lower amount is allowed and means no lower bound; only text that is present
            ' but not numeric is rejected, cleared and focused so the user can retype it.
            blnFlag = Not Dml.IsBlank(weight)
            If blnFlag Then
                BoolNo = Not IsNumeric(weight)
                If BoolNo Then
                    MsgBox("", MsgBoxStyle.Exclamation, "")
                    Me.txtAmountFr.Text = ""
                    Me.txtAmountFr.Focus()
                    Exit Sub
                End If
            End If
            ' Same rule for the upper amount. The two bounds are not compared with each other, so
            ' a lower bound above the upper bound passes and simply matches nothing.
            BoolNo = Not Dml.IsBlank(stepNo)
            If BoolNo Then
                blnFlag = Not IsNumeric(stepNo)
                If blnFlag Then
                    MsgBox("", MsgBoxStyle.Exclamation, "")
                    Me.txtAmountTo.Text = ""
                    Me.txtAmountTo.Focus()
                    Exit Sub
                End If
            End If
            ' t10 unions two branches over order lines whose ordered quantity SL still exceeds the
            ' received-in quantity sl_In. The first branch right joins the finance confirmation
            ' table, so every such line appears with confirmation fields when a matching cn_Order
            ' and cl_Order pair exists. The second branch keeps only lines with no confirmation
            ' record, found by a left join on the confirmed set and the t1.cn_Order Is Null test.
            ' t40 and t41 attach stock receipt details, and t42 attaches invoice totals. The text
            ' from GetWhereSql is appended directly after the last ON clause.
            txtWt = Dml.PrepareSql("(SELECT t10.cn_Order as 订货计划号,t10.cl_Order as 订货分录号," & _
                                                    "t10.SPBH as 商品编号,t10.SPMC as 商品名称," & _
                                                    "t10.JLDW as 基本单位," & _
                                                    "t10.dh_Order as 订单编号," & _
                                                    "t10.km_Zhai as 订货主摘要," & _
                                                    "t10.SL1 as 计划数量,t10.JE1 as 计划金额," & _
                                                    "t10.sl_arr as 已到数量,t10.je_arr as 已到金额," & _
                                                    "t10.sl_In as 已入库数量,t10.je_In as 已入库金额," & _
                                                    "t10.QrRy as 确认人员,t10.QrTime as 确认时间 ,t10.QrRemark as 确认说明," & _
                                                    "t40.rq_In as 日期,t40.No_In as 入库单号,t40.State as 入库单状态," & _
                                                    "t40.sl_tran as 实数,t41.je_tran as 实额," & _
                                                    "t42.dh_Invoice as 发票单号,t42.je_Invoice as 发票金额,t42.Handler as 报销手续办理人 " & _
                                    "from " & _
                                                    "(SELECT t1.cn_Order,t1.cl_Order,t1.SPBH,t1.SPMC,t1.JLDW,t1.SL1,t1.JE1," & _
                                                                    "t1.dh_order,t1.km_Zhai,t1.sl_arr,t1.je_arr,t1.sl_In,t1.je_In," & _
                                                                    "t0.QrRy,t0.QrTime,t0.QrRemark " & _
                                                    "From Main_Order_Finance_Qr as t0 " & _
                                                    "Right Join " & _
                                                                    "(Select tPurchase_Head.cn as cn_Order, tPurchase_List.cl as cl_Order, " & _
                                                                    "tPurchase_List.SPBH,view_GOOD_YSZK_JE.GoodsFullName as SPMC,view_GOOD_YSZK_JE.JLDW," & _
                                                                    "tPurchase_List.SL as SL1,tPurchase_List.JE as JE1," & _
                                                                    "tPurchase_Head.dh as dh_order,tPurchase_Head.km_Zhai," & _
                                                                    "tPurchase_List.slj as sl_arr,tPurchase_List.jej as je_arr," & _
                                                                    "tPurchase_List.sl_In,je_In " & _
                                                                    "From tPurchase_Head " & _
                                                                    "Inner Join " & _
                                                                                    "(tPurchase_List  " & _
                                                                                    "Inner Join view_GOOD_YSZK_JE " & _
                                                                                    "On view_GOOD_YSZK_JE.GoodsCode = tPurchase_List.SPBH) " & _
                                                                    "On tPurchase_List.cn = tPurchase_Head.cn " & _
                                                                    "Where tPurchase_List.SL>tPurchase_List.sl_In) as t1 " & _
                                                    "On  t0.cn_Order = t1.cn_Order  And t0.cl_Order =t1.cl_Order " & _
                                                    "Union All " & _
                                    "Select t0.cn_Order,t0.cl_Order,t0.SPBH,t0.SPMC,t0.JLDW,t0.SL1,t0.JE1," & _
                                                    "t0.dh_Order,t0.km_Zhai,t0.sl_arr,t0.je_arr,t0.sl_In,t0.je_In, " & _
                                                    "t1.QrRy,t1.QrTime,t1.QrRemark " & _
                                    "From  " & _
                                                    "(Select tPurchase_Head.cn as cn_Order,tPurchase_List.cl as cl_Order,tPurchase_List.SPBH," & _
                                                                    "view_GOOD_YSZK_JE.GoodsFullName As SPMC,view_GOOD_YSZK_JE.JLDW," & _
                                                                    "tPurchase_List.SL as SL1,tPurchase_List.JE as JE1," & _
                                                                    "tPurchase_Head.dh as dh_order,tPurchase_Head.km_Zhai," & _
                                                                    "tPurchase_List.slj as sl_arr,tPurchase_List.jej as je_arr," & _
                                                                    "tPurchase_List.sl_In,tPurchase_List.je_In " & _
                                                    "From tPurchase_Head " & _
                                                    "Inner Join " & _
                                                                    "(tPurchase_List " & _
                                                                    "Inner Join view_GOOD_YSZK_JE " & _
                                                                    "On view_GOOD_YSZK_JE.GoodsCode = tPurchase_List.SPBH) " & _
                                                    "On tPurchase_List.cn = tPurchase_Head.cn " & _
                                                    "Where tPurchase_List.SL>tPurchase_List.sl_In) as t0 " & _
                                    "Left Join " & _
                                                    "(SELECT t0.cn_Order,t0.cl_Order,t0.SPBH,t0.SPMC,t0.JLDW,t0.SL1,t0.JE1," & _
                                                                    "t0.dh_order,t0.km_Zhai,t0.sl_arr,t0.je_arr,t0.sl_In,t0.je_In," & _
                                                                    "t1.QrRy,t1.QrTime,t1.QrRemark " & _
                                                    "From  " & _
                                                                    "(Select tPurchase_Head.cn as cn_Order,tPurchase_List.cl as cl_Order,tPurchase_List.SPBH," & _
                                                                                    "view_GOOD_YSZK_JE.GoodsFullName As SPMC,view_GOOD_YSZK_JE.JLDW," & _
                                                                                    "tPurchase_List.SL as SL1,tPurchase_List.JE as JE1," & _
                                                                                    "tPurchase_Head.dh as dh_order,tPurchase_Head.km_Zhai," & _
                                                                                    "tPurchase_List.slj as sl_arr,tPurchase_List.jej as je_arr," & _
                                                                                    "tPurchase_List.sl_In,tPurchase_List.je_In " & _
                                                                    "From tPurchase_Head " & _
                                                                    "Inner Join " & _
                                                                                    "(tPurchase_List " & _
                                                                                    "Inner Join view_GOOD_YSZK_JE " & _
                                                                                    "On view_GOOD_YSZK_JE.GoodsCode = tPurchase_List.SPBH) " & _
                                                                    "On tPurchase_List.cn = tPurchase_Head.cn " & _
                                                                    "Where tPurchase_List.SL>tPurchase_List.sl_In) as t0 " & _
                                                    "Inner Join " & _
                                                                    "(Select t0.cn_Order,t0.cl_Order,t0.SPBH,t0.SPMC,t0.JLDW,t0.SL1,t0.JE1," & _
                                                                                    "t0.dh_order,t0.km_Zhai,t0.sl_arr,t0.je_arr,t0.sl_In,t0.je_In," & _
                                                                                    "t1.QrRy,t1.QrTime,t1.QrRemark " & _
                                                                    "From  Main_Order_Finance_Qr as t1 " & _
                                                                    "Inner Join " & _
                                                                                    "(Select tPurchase_Head.cn as cn_Order,tPurchase_List.cl as cl_Order,tPurchase_List.SPBH," & _
                                                                                                    "view_GOOD_YSZK_JE.GoodsFullName As SPMC,view_GOOD_YSZK_JE.JLDW," & _
                                                                                                    "tPurchase_List.SL as SL1,tPurchase_List.JE as JE1," & _
                                                                                                    "tPurchase_Head.dh as dh_order,tPurchase_Head.km_Zhai," & _
                                                                                                    "tPurchase_List.slj as sl_arr,tPurchase_List.jej as je_arr," & _
                                                                                                    "tPurchase_List.sl_In,tPurchase_List.je_In " & _
                                                                                    "From tPurchase_Head " & _
                                                                                    "Inner Join " & _
                                                                                                    "(tPurchase_List " & _
                                                                                                    "Inner Join view_GOOD_YSZK_JE " & _
                                                                                                    "On view_GOOD_YSZK_JE.GoodsCode = tPurchase_List.SPBH) " & _
                                                                                    "On tPurchase_List.cn = tPurchase_Head.cn " & _
                                                                                    "Where tPurchase_List.SL>tPurchase_List.sl_In) as t0 " & _
                                                                    "On t0.cn_Order = t1.cn_Order And t0.cl_Order = t1.cl_Order) as t1 " & _
                                                    "On t1.cn_Order = t0.cn_Order And t1.cl_Order = t0.cl_Order " & _
                                    "Where t1.cn_Order Is Null) as t10 " & _
                                    "Left Join " & _
                                                    "((Select view_YFPZ_DETAIL.cn_order,view_YFPZ_DETAIL.cl_Order," & _
                                                                    "(case When tStock_List.old_Goods_No Is Null " & _
                                                                          "Then tStock_Head.rq_In Else tStock_List_2.rq_In End) as rq_In, " & _
                                                                    "(case When tStock_List.old_Goods_No Is Null Then tStock_Head.No_In Else tStock_List_2.No_In End) as No_In, " & _
                                                                    "(case When tStock_List.old_Goods_No Is Null Then tStock_Head.State Else tStock_List_2.R_State End) as State , " & _
                                                                    "view_YFPZ_DETAIL.sl_tran,view_YFPZ_DETAIL.je_tran " & _
                                    "From  " & _
                                                                    "(Select tStock_Head.No_In,tStock_Head.rq_In,tStock_Head.State," & _
                                                                                    "tStock_List.Cl_Order,tStock_List.Cn_Order,tStock_List.Goods_No " & _
                                                                    "From tStock_Head " & _
                                                                    "Inner JOIN tStock_List On tStock_List.cn = tStock_Head.cn Where tStock_List.old_Goods_No Is Null) As tStock_List " & _
                                                    "Right JOIN " & _
                                                                    "(Select tStock_Head.No_In,tStock_Head.rq_In,(1- tStock_Head.State) as R_State,  " & _
                                                                                    "tStock_List.CL_CN,tStock_List.Goods_No  " & _
                                                                    "From tStock_Head  " & _
                                                                    "INNER JOIN tStock_List On tStock_List.CN = tStock_Head.CN Where tStock_List.Old_Goods_No Is Null) As tStock_List_2 " & _
                                                                    "On tStock_List.Goods_No = tStock_List_2.Goods_No  And tStock_List.Cl_Order = tStock_List_2.Cl_CN) As t40 " & _
                                    "ON t40.Cl_Order = t10.Cl_Order And t40.cn_Order= t10.cn_Order) " & _
                                    "Left Join " & _
                                                    "((Select view_YFPZ_DETAIL.cn_order,view_YFPZ_DETAIL.cl_Order,view_YFPZ_DETAIL.No_In,view_YFPZ_DETAIL.ky_bh," & _
                                                                    "view_YFPZ_DETAIL.sl_tran,view_YFPZ_DETAIL.je_tran " & _
                                    "From  " & _
                                                                    "(Select tStock_Head.No_In,tStock_Head.rq_In,tStock_Head.State," & _
                                                                                    "tStock_List.Cl_Order,tStock_List.Cn_Order,tStock_List.Goods_No " & _
                                                                    "From tStock_Head " & _
                                                                    "Inner JOIN tStock_List On tStock_List.cn = tStock_Head.cn Where tStock_List.old_Goods_No Is Null) As tStock_List " & _
                                                    "Right JOIN " & _
                                                                    "(Select tStock_Head.No_In,tStock_Head.rq_In,(1- tStock_Head.State) as R_State, " & _
                                                                                    "tStock_List.CL_CN,tStock_List.Goods_No " & _
                                                                    "From tStock_Head  " & _
                                                                    "INNER JOIN tStock_List On tStock_List.CN = tStock_Head.CN Where tStock_List.Old_Goods_No Is Null) As tStock_List_2 " & _
                                                                    "On tStock_List.Goods_No = tStock_List_2.Goods_No  And tStock_List.Cl_Order = tStock_List_2.Cl_CN) As t41 " & _
                                        "ON t41.Cl_Order = t10.Cl_Order And t41.cn_Order= t10.cn_Order) " & _
                                    "Left Join " & _
                                                    "(Select tFinance_Invoice_Head.dh_Invoice as dh_Invoice,tFinance_Invoice_Head.SDR as Handler," & _
                                                                    "left((tFinance_Invoice_List.cn_order)," & ParameterInformation.List_leng & ") as cn_order,tFinance_Invoice_List.cl_order," & _
                                                                    "sum(tFinance_Invoice_List.je_buy)as je_Invoice " & _
                                                    "From tFinance_Invoice_head " & _
                                                    "Inner Join tFinance_Invoice_List On  tFinance_Invoice_head.CN = tFinance_Invoice_List.CN  " & _
                                                                    "Where tFinance_Invoice_head.state=0 " & _
                                                                    "Group BY " & _
                                                                                    "(left((tFinance_Invoice_List.cn_order)," & ParameterInformation.List_leng & ")),tFinance_Invoice_List.cl_order,tFinance_Invoice_Head.dh_Invoice,tFinance_Invoice_Head.SDR) As t42 " & _
                                    "ON t10.cn_Order = t42.cn_Order AND t10.cl_Order = t42.cl_Order") + GetWhereSql()
            ' The recordset is kept on cpbDml and sorted by the 订单编号 field, so grid rows follow
            ' order number rather than the database's return order.
            cpbDml.Rs = cpbDml.Db.QueryExt(txtWt)
            cpbDml.Rs.Sort = "订单编号"
            MyDataGridView = DgvMain
            ' The grid is sized from the recordset's record and field counts before filling, so
            ' every Rows(j).Cells(k) indexed below already exists. The header text comes straight
            ' from the SQL column aliases.
            MyDataGridView.RowCount = cpbDml.Rs.RecordCount
            MyDataGridView.ColumnCount = cpbDml.Rs.Fields.Count
            For i = 0 To MyDataGridView.ColumnCount - 1
                MyDataGridView.Columns(i).HeaderCell.Value = cpbDml.Rs.Fields(i).Name
            Next
            ' The loop walks the recordset in step with the grid rows. MoveNext runs once per grid
            ' row, so row j always receives the fields of the j-th sorted record.
            For j = 0 To MyDataGridView.RowCount - 1
                For k = 0 To MyDataGridView.ColumnCount - 1
                    DbValue = cpbDml.Rs.Fields(k).Value
                    ' Blank database values, including nulls, are shown as empty text so the grid
                    ' never holds a database null object.
                    BoolNo = Dml.IsBlank(DbValue)
                    If BoolNo Then
                        DbValue = ""
                    End If
                    MyDataGridView.Rows(j).Cells(k).Value = DbValue
                Next
                cpbDml.Rs.MoveNext()
            Next
            ' The recordset is closed and the connection dropped as soon as the data has been
            ' copied. The formatting calls that follow work only on the grid.
            MyDataGridView = Nothing
            cpbDml.Rs.Close()
            cpbDml.Rs = Nothing
            cpbDml.Db.DbDisconnect()
            ' The column numbers passed to these formatting calls are positions in the SELECT list
            ' above: 4 is 基本单位, 6 is 订货主摘要, 7 is 计划数量, and 9 and 10 are 已到数量 and 已到金额. Reordering
            ' or inserting SELECT columns shifts which columns they touch.
            myMainTableSetting = cpbDml.DgvSetting
            myMainTableSetting.DataGridViewFormatSetting(DgvMain, "Finance_Budget_Order", False, -1, "Main")
            myMainTableSetting.DataGridViewColFormat(DgvMain, "", 4, -1)
            myMainTableSetting.DataGridViewColFormat(DgvMain, "", 6, 7)
            myMainTableSetting.Set_Number_Right_Display(DgvMain, 4, 4)
            myMainTableSetting.Set_Data_YesOrNo_Display(DgvMain, 9, 10)
            myMainTableSetting = Nothing
            MyDataGridView1 = DgvMain
            ' Freezing column 3 (商品名称) keeps it and the columns to its left, from the plan and
            ' line numbers through the product name, in view while the wide result scrolls
            ' horizontally.
            MyDataGridView1.Columns(3).Frozen = True
            MyDataGridView1 = Nothing
            SetDgvLayout()
            lblRecordCount.Text = CStr(GetRecordCount())
        Catch ex As Exception
            ' Every exception in the query, the grid fill or the formatting lands here and is
            ' reported with the connection-failure title, whatever actually failed.
            MsgBox("数据库连接失败！详细信息如下：" & ex.Message, MsgBoxStyle.Exclamation, "提示，连接数据库失败")
        End Try
    End Sub
    ''' <summary>
    ''' Builds the text appended to the main query from the filter controls. Each active filter adds
    ''' its fragment in a fixed order: dates, lower amount, upper amount, name, keyword, code,
    ''' remark. If anything was added, the last five characters are trimmed and a prefix is put in
    ''' front, so the result is either empty or one complete clause.
    ''' </summary>
    Private Function GetWhereSql() As String
        Dim strWt, bgnDate, endDate As String
        Dim txtFr, txtTo, tName, tOther, tKey, tCode, tRemark As String
        Dim BoolDate, B_Qr, B_Qr1 As Boolean
        Dim iDays As Integer
        Dim strWts() As String
        Dim blnFlag, BoolNo As Boolean
        ' The dates make a round trip from Date to String here and back through CDate below, so
        ' both conversions use the current culture's date format.
        bgnDate = CStr(dtpDateFr.Value)
        endDate = CStr(dtpDateTo.Value)
        txtFr = Dml.GetInputText(txtAmountFr)
        txtTo = Dml.GetInputText(txtAmountTo)
        tName = Dml.GetInputText(txtName)
        tOther = txtOther.Text
        ' Single quotes in the keyword and code are doubled because these values are concatenated
        ' directly into the SQL text as literals.
        tKey = Replace(txtKeyword.Text, "'", "''")
        tCode = Replace(txtCode.Text, "'", "''")
        tRemark = Dml.GetInputText(txtRemark)
        BoolDate = chkDate.Checked
        B_Qr = chkKeyword1.Checked
        B_Qr1 = chkKeyword2.Checked
        strWt = ""
        GetWhereSql = ""
        blnFlag = BoolDate
        If blnFlag Then
            ' iDays is the start date minus the end date in days, so the date fragment is added
            ' only when the start is on or before the end. For example, a start of the 1st and an
            ' end of the 3rd gives -2 and is applied, while the reverse gives 2 and is skipped.
            iDays = CInt(DateDiff(DateInterval.Day, CDate(endDate), CDate(bgnDate)))
            blnFlag = iDays * 1 <= 0
            If blnFlag Then
                ' The date fragment is assembled from six pieces: the text so far, then the
                ' formatted start date and the formatted end date, each surrounded by fixed
                ' literal pieces.
                ReDim strWts(5)
                strWts(0) = strWt
                strWts(1) = ""
                strWts(2) = Dml.FormatDateText(bgnDate, "")
                strWts(3) = ""
                strWts(4) = Dml.FormatDateText(endDate, "")
                strWts(5) = ""
                strWt = String.Concat(strWts)
            End If
        End If
        ' The amount bounds are applied only when IsNumeric accepts the text, so a blank box adds
        ' no amount condition.
        blnFlag = IsNumeric(txtFr)
        If blnFlag Then
            strWt = strWt + "" + txtFr + ""
        End If
        blnFlag = IsNumeric(txtTo)
        If blnFlag Then
            strWt = strWt + "" + txtTo + ""
        End If
        blnFlag = Not Dml.IsBlank(tName)
        If blnFlag Then
            strWt &= Dml.BuildLike("", tName) & ""
        End If
        blnFlag = Not Dml.IsBlank(tKey)
        ' The keyword produces one of three fragments. chkKeyword1 takes precedence when both
        ' boxes are checked, chkKeyword2 is used next, and the third fragment applies when neither
        ' is checked.
        If blnFlag Then
            BoolNo = B_Qr
            If BoolNo Then
                strWt = strWt + "" + tKey + ""
            Else
                BoolNo = B_Qr1
                If BoolNo Then
                    strWt = strWt + "" + tKey + ""
                Else
                    strWt = strWt + "" + tKey + ""
                End If
            End If
        End If
        BoolNo = Not Dml.IsBlank(tCode)
        If BoolNo Then
            strWt = strWt + "" + tCode + ""
        End If
        BoolNo = Not Dml.IsBlank(tRemark)
        If BoolNo Then
            strWt &= Dml.BuildLike("", tRemark) & ""
        End If
        ' The fixed five-character cut assumes every fragment ends with the same five-character
        ' joiner. Any new fragment must end the same way, or real condition text would be cut off.
        BoolNo = Not Dml.IsBlank(strWt)
        If BoolNo Then
            strWt = Strings.Left(strWt, Len(strWt) - 5)
            strWt = "" + strWt
        End If
        GetWhereSql = strWt
    End Function
#End Region
#End Region
#Region "普通函数|过程函数*******************************************************************************************************************************"
#Region "清空****************************************************************************************************************************"
    ''' <summary>
    ''' Restores the filter controls to their defaults: the last six months, no date filter and
    ''' empty text boxes. With chkDate unchecked, GetWhereSql adds no date condition even though the
    ''' pickers hold a range.
    ''' </summary>
    Private Sub ClearConditions()
        With Me
            .dtpDateFr.Value = DateAdd(DateInterval.Month, -6, Today)
            .dtpDateTo.Value = Today
            .chkDate.Checked = False
            .chkKeyword1.Checked = False
            .chkKeyword2.Checked = False
            .txtAmountFr.Text = ""
            .txtAmountTo.Text = ""
            .txtName.Text = ""
            .txtKeyword.Text = ""
            .txtOther.Text = ""
            .chkKeyword1.Checked = False
            .txtCode.Text = ""
            .txtRemark.Text = ""
        End With
    End Sub
#End Region
#End Region

End Class
