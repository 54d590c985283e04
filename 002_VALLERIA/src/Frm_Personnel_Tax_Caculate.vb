Partial Public Class Frm_Personnel_Tax_Caculate
    Inherits System.Windows.Forms.Form

    '加载人员列表
    Private Sub Load_Personnel_List()
        ' Fills the personnel combo box from the doctor table through the shared dropdown helper;
        ' init calls this before setting the combo text, so the prompt text set afterwards is what
        ' shows first.
        Dep_Doc_DropdownList(cboPersonnel, "doctor", True, True, "", True)
    End Sub

    '函数入口
    Public Sub init()
        Load_Personnel_List()

        '数据初始化
        With Me
            ' Fields are reset to blanks, a zero insurance amount and a 3500 threshold before
            ' Calculate_Tax runs, so the first calculation works from these defaults.
            .cboPersonnel.Text = "请选择人员"
            .txtIncome.Text = ""
            .txtInsuranceAmt.Text = CStr(Format_Num(0, 4))
            .txtThreshold.Text = CStr(Format_Num(3500, 4))
            .txtTaxableIncome.Text = ""
            .txtTaxRate.Text = ""
            .txtQuickDeduction.Text = ""
            .txtTaxAmount.Text = ""
            .txtIncomeAfterTax.Text = ""
            .lblTip.Text = "请输入始发金额"
            ' Calculate_Tax runs on the reset values, and only after that does Load_Data fill the
            ' grid.
            Calculate_Tax()
        End With
        '加载数据
        Load_Data()
    End Sub


    ''' <summary>
    ''' Returns a*b - c clamped at zero: a=10000, b=0.2, c=555 gives 1445, while a=1000, b=0.03,
    ''' c=105 gives -75 and so 0. A non-numeric argument or a null combo text returns 0 without
    ''' computing; an exception shows a message box and also returns 0.
    ''' </summary>
    Private Function calculate(ByVal a, ByVal b, ByVal c)
        Dim retValue As Object = 0
        Try
            Dim price As Object = Me.cboPersonnel.Text
            Dim result As Object = 0

            If IsNull(price) Or Not IsNumeric(a) Or Not IsNumeric(b) Or Not IsNumeric(c) Then
                Return retValue
            End If
            result = (a * b - c)
            If result * 1 < 0 Then
                result = 0
            End If
            retValue = result
        Catch ex As Exception
            MsgBox("计算出现异常：" & ex.Message, MsgBoxStyle.Exclamation, "系统提示")
        End Try
        Return retValue
    End Function


    ''' <summary>
    ''' Loads every available doctor row, ordered by Dej, plus the name of the doctor row whose id
    ''' equals Dej as a sixth column, into grd_datas.
    ''' </summary>
    Private Sub Load_Data()
        Dim sql As Object '声名 SQL 语句
        Dim tmp As Object
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim rsOpen As Boolean = False
        Try
            Db_State = Db_State_Busy
            sql = " Select  ID,Caption,name,IDCard,Dej,(select d2.name from doctor d2 where d2.id=doctor.Dej) as dep " & _
                " from doctor  where doctor.available=True order by Dej "
            Pub_Rs = SqlDb.QueryExt(sql) '建立连接记录集 
            Db_State = Db_State_Idle
            ' Marks the recordset and connection as open, so the Finally block closes them only
            ' when an exception leaves them open.
            rsOpen = True

            ' Header indexes 0 to 5 below rely on the query's six columns in select order, so
            ' changing the column list means changing these settings too.
            grd_datas.RowCount = Pub_Rs.RecordCount
            grd_datas.ColumnCount = Pub_Rs.Fields.Count

            With grd_datas '表格 控件名称
                .Columns.Item(0).HeaderCell.Value = "序"
                .Columns.Item(1).HeaderCell.Value = "姓名"
                .Columns.Item(2).HeaderCell.Value = "编号"
                .Columns.Item(3).HeaderCell.Value = "身份证号"
                .Columns.Item(4).HeaderCell.Value = "科室"
                .Columns.Item(5).HeaderCell.Value = "所属科室"
                .ColumnHeadersHeight = 25
                .RowHeadersWidth = 5 '调整行头宽度
                .Columns.Item(1).Width = 230
                .Columns.Item(3).Width = 100
                .Columns.Item(4).Width = 120
                .Columns.Item(5).Width = 300
                .Columns.Item(0).Visible = False
                .Columns.Item(2).Visible = False

                ' Each grid row copies the current record field by field, turning nulls into empty
                ' strings, then advances the recordset; RowCount equals RecordCount, so each
                ' record is read once.
                For i = 0 To .RowCount - 1
                    For j = 0 To .ColumnCount - 1
                        tmp = Pub_Rs.Fields(j).Value
                        If IsNull(tmp) Then
                            tmp = ""
                        End If
                        .Rows(i).Cells(j).Value = tmp
                    Next

                    Pub_Rs.MoveNext()
                Next

                .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter '居中

                For k = 0 To .ColumnCount - 1
                    .Columns(k).HeaderCell.Style.Font = New System.Drawing.Font("宋体", 9, FontStyle.Bold)
                    .Columns(k).SortMode = DataGridViewColumnSortMode.NotSortable
                Next
            End With
            Pub_Rs.Close() '关闭连接
            Pub_Rs = Nothing
            SqlDb.DbDisconnect()
            ' Cleared after the normal close so the Finally block does not close and disconnect a
            ' second time.
            rsOpen = False

            Set_Grid_Row(grd_datas, 0)
            Call Data_Table_Set_Format()                   '设定表格格式(大)
        Catch ex As Exception
            MsgBox("加载数据出现异常：" & ex.Message, MsgBoxStyle.Exclamation, "系统提示")
            Exit Sub
        Finally
            If rsOpen Then
                If Pub_Rs IsNot Nothing Then
                    Pub_Rs.Close()
                    Pub_Rs = Nothing
                End If
                SqlDb.DbDisconnect()
            End If
        End Try
    End Sub
End Class
