' Manages the bank-deposit grid's add and delete actions, its switch between table and text views,
' and navigation over the selected row. Adding a record passes login, registration and permission
' checks, then prepares the shared edit form as a blank record and shows it. Deleting reads the
' selected row of DataGridView1 by column position and checks permission and related data through
' gBankSaveInfo. It then asks for confirmation, deletes the related data and the row, and reloads
' with GetDataFromDb. The navigation helpers keep CurrentCell and the First/Prev/Next/Last buttons
' in step with the selected row.
Imports System.Reflection

Partial Public Class Frm_Bank_Save_Mgr
    Inherits System.Windows.Forms.Form

#Region "增加存款"
    ''' <summary>
    ''' The checks run in order: login, then registration, then permission, and the first that fails
    ''' shows a message and returns without opening anything. When isOpenedFromMe is True, this
    ''' manager switches itself to table view and flags the edit form as opened from it.
    ''' </summary>
    Public Sub Open_Add_Form(ByVal tmpParentForm As System.Windows.Forms.Form, Optional ByVal isOpenedFromMe As Boolean = True)
        Try
            Dim Tmp_Frm_C_T_J As Frm_Bank_Save_Edit
            Dim tmpResult As Boolean

            tmpResult = (LIB_User_Logged_In() = False)
            If tmpResult = True Then
                MsgBox("请先登录！", MsgBoxStyle.Exclamation, "操作失败")
                LIB_Show_Login_Form()
                Exit Sub
            End If

            tmpResult = (gRegInfo.Product_Is_Registration() = False)
            If tmpResult = True Then
                MsgBox("此版为试用版，不能再新增记录！", MsgBoxStyle.Exclamation, "操作失败")
                Exit Sub
            End If

            ' The permission key is this method's own name, found by reflection, so renaming
            ' Open_Add_Form changes what gUserMgr is asked about.
            tmpResult = (gUserMgr.User_Cmd_Operation_Allowed(MethodBase.GetCurrentMethod().Name, Me.Name) = False)
            If tmpResult = True Then
                MsgBox("您无权进行此项操作！", MsgBoxStyle.Exclamation, "操作失败")
                Exit Sub
            End If

            ' This is the form's default instance, so the values set below stay on the same
            ' instance that LIB_Show_Form receives.
            Tmp_Frm_C_T_J = Frm_Bank_Save_Edit

            Tmp_Frm_C_T_J.AccountId = "" '新增记录
            Tmp_Frm_C_T_J.MyParentForm = tmpParentForm

            tmpResult = isOpenedFromMe
            If tmpResult Then
                DataViewTable()
                Tmp_Frm_C_T_J.isOpenedFromMainMgr = True
            Else
                Tmp_Frm_C_T_J.isOpenedFromMainMgr = False
            End If

            ' This clears only the local reference, and the default instance keeps AccountId,
            ' MyParentForm and the flag.
            Tmp_Frm_C_T_J = Nothing
            LIB_Show_Form(Frm_Bank_Save_Edit)

        Catch ex As Exception
            MsgBox("打开新增窗体时发生错误:" + ex.Message, MsgBoxStyle.Exclamation, "操作失败")

        End Try
    End Sub
#End Region

#Region "删除记录"
    Public Sub DeleteRecord()
        Try
            Dim tmpResult As Boolean

            Dim tmp_Bank_Save_Id As String
            Dim tmp_Class_Name As String
            Dim tmp_Save_Date As String
            Dim tmp_Amount As Object
            Dim tmp_Time_Limit As Object
            Dim tmp_Remark As String

            Dim tmp_Info As Object
            Dim tmp_Info_Arr() As Object
            Dim tmp_Str() As String
            Dim tmp_Ask_Text As String
            Dim tmp_Done_Text As String

            Dim Cur_DataGridView As DataGridView
            Cur_DataGridView = DataGridView1

            Dim t_clsBankSaveInfo As clsBankSaveInfo

            tmpResult = (Cur_DataGridView.SelectedRows.Count < 1)
            If tmpResult Then
                MsgBox("请先选择要删除的记录！", MsgBoxStyle.Exclamation, "操作失败")
                Exit Sub
            End If

            ' The columns are read by fixed index (0, 2, 7, 14, 17, 26), so reordering the grid's
            ' columns changes which id is deleted and what the prompts show.
            tmp_Bank_Save_Id = Cur_DataGridView.SelectedRows(0).Cells(0).Value
            tmp_Class_Name = Cur_DataGridView.SelectedRows(0).Cells(2).Value
            tmp_Save_Date = Cur_DataGridView.SelectedRows(0).Cells(7).Value
            tmp_Amount = Cur_DataGridView.SelectedRows(0).Cells(14).Value
            ' The amount and the term are formatted through LIB_Format_Number with 4 before they
            ' go into the message text.
            tmp_Amount = LIB_Format_Number(tmp_Amount, 4)
            tmp_Time_Limit = Cur_DataGridView.SelectedRows(0).Cells(17).Value
            tmp_Time_Limit = LIB_Format_Number(tmp_Time_Limit, 4)
            tmp_Remark = Cur_DataGridView.SelectedRows(0).Cells(26).Value

            t_clsBankSaveInfo = gBankSaveInfo

            ' The record is split on "|" and only its fourth field (the card) goes to
            ' Operate_Allowed. An empty value is passed on unsplit.
            tmp_Info = t_clsBankSaveInfo.GetInfo(TableBankSave, KeyBankSave, FieldsBankSave, tmp_Bank_Save_Id)
            tmpResult = (LIB_Is_Empty(tmp_Info) = False)
            If tmpResult Then
                tmp_Info_Arr = Split(tmp_Info, "|")
                tmp_Info = tmp_Info_Arr(3)
            End If

            ' A refusal here, or related data found in the next check, ends the delete without any
            ' message from this method.
            tmpResult = (t_clsBankSaveInfo.Operate_Allowed(tmp_Info) = False)
            If tmpResult Then
                Exit Sub
            End If

            tmpResult = t_clsBankSaveInfo.Have_Data_In_Relate_Table(tmp_Bank_Save_Id)
            If tmpResult Then
                Exit Sub
            End If

            ' The prompt is built from five joined pieces plus appended lines. With id B001 and
            ' class 定期 it begins 确定要删除存款记录【B001】吗？ and then puts 存款类别：定期 on the next line.
            ReDim tmp_Str(4)
            tmp_Str(0) = "确定要删除存款记录【"
            tmp_Str(1) = tmp_Bank_Save_Id
            tmp_Str(2) = "】吗？" & vbCrLf & "存款类别："
            tmp_Str(3) = tmp_Class_Name
            tmp_Str(4) = vbCrLf

            tmp_Ask_Text = String.Concat(tmp_Str)
            tmp_Ask_Text &= "存入日期：" & tmp_Save_Date & vbCrLf & "金额：" & tmp_Amount & vbCrLf
            tmp_Ask_Text &= "期限：" & tmp_Time_Limit & vbCrLf
            tmp_Ask_Text &= "备注：" & tmp_Remark & vbCrLf
            tmp_Ask_Text &= vbCrLf & "此操作将不可恢复！"

            ' Only a No answer stops here, and Yes goes on to the deletion.
            tmpResult = (MsgBox(tmp_Ask_Text, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "请确认") = MsgBoxResult.No)
            If tmpResult Then
                Exit Sub
            End If

            ' The related data tied to the txtVouchersRelativePath field is removed before the
            ' main row, using the same table, key and id.
            LIB_Delete_Relate_Data(TableBankSave, KeyBankSave, "txtVouchersRelativePath", tmp_Bank_Save_Id, 25)
            t_clsBankSaveInfo.Delete(TableBankSave, KeyBankSave, tmp_Bank_Save_Id)

            ReDim tmp_Str(4)
            tmp_Str(0) = "已删除存款记录【"
            tmp_Str(1) = tmp_Bank_Save_Id
            tmp_Str(2) = "】" & vbCrLf & "存款类别："
            tmp_Str(3) = tmp_Class_Name
            tmp_Str(4) = vbCrLf

            tmp_Done_Text = String.Concat(tmp_Str)
            tmp_Done_Text &= "存入日期：" & tmp_Save_Date & vbCrLf & "金额：" & tmp_Amount & vbCrLf
            tmp_Done_Text &= "期限：" & tmp_Time_Limit & vbCrLf
            tmp_Done_Text &= "备注：" & tmp_Remark & vbCrLf

            MsgBox(tmp_Done_Text, MsgBoxStyle.Exclamation, "删除记录成功")
            ' Reloading from the database drops the deleted row from the grid.
            GetDataFromDb()

            t_clsBankSaveInfo = Nothing
            Cur_DataGridView = Nothing

        Catch ex As Exception
            MsgBox("删除数据时发生错误:" + ex.Message, MsgBoxStyle.Exclamation, "操作失败")

        End Try

    End Sub
#End Region

    Private Sub Close_My_Db()
        gDataBase.DbDisconnect()
    End Sub

#Region "数据展示方式相关的过程"
    ''' <summary>
    ''' Table view shows DataGridView1, disables the text-only buttons and enables navigation.
    ''' DataViewText sets the exact opposite.
    ''' </summary>
    Public Sub DataViewTable()
        DataGridView1.Visible = True
        DataGridView2.Visible = False

        Btn_Print_Text.Enabled = False
        Btn_Save_Text.Enabled = False
        Btn_Show_Table.Enabled = False

        Btn_First.Enabled = True
        Btn_Prev.Enabled = True
        Btn_Last.Enabled = True
        Btn_Next.Enabled = True
    End Sub

    Public Sub DataViewText()
        DataGridView1.Visible = False
        DataGridView2.Visible = True

        Btn_Print_Text.Enabled = True
        Btn_Save_Text.Enabled = True
        Btn_Show_Table.Enabled = True

        Btn_First.Enabled = False
        Btn_Prev.Enabled = False
        Btn_Last.Enabled = False
        Btn_Next.Enabled = False

        Try
            ' The text grid is filled from the rows of DataGridView1 with -1 as the last argument.
            ' If this fails, the buttons are already switched and only a message is shown.
            gTextDisplay.GetDailyDisplayTextContent(DataGridView2, DataGridView1, sheet_type.my_sheet_type_bank_save, -1)
        Catch ex As Exception
            MsgBox("数据显示时发生内部错误:" + ex.Message, MsgBoxStyle.Exclamation, "操作失败")

        End Try
    End Sub
#End Region

#Region "记录导航"
    ''' <summary>
    ''' A grid with no selected row leaves the buttons as they were. With five rows, index 4 enables
    ''' First and Prev but disables Next and Last, while index 2 enables all four.
    ''' </summary>
    Private Sub Update_Nav_Buttons()
        Dim Cur_DataGridView As DataGridView
        Dim tmpIndex As Integer
        Dim tmpResult As Boolean

        Cur_DataGridView = DataGridView1

        tmpResult = (Cur_DataGridView.SelectedRows.Count < 1)
        If tmpResult Then
            Exit Sub
        End If

        tmpIndex = Cur_DataGridView.SelectedRows(0).Index

        ' Index 0 is tested first, so a single-row grid gets the first-row state, with Next and
        ' Last enabled only when further rows exist.
        tmpResult = (tmpIndex = 0)
        If tmpResult Then
            Btn_First.Enabled = False
            Btn_Prev.Enabled = False
            Btn_Next.Enabled = (Cur_DataGridView.RowCount > 1)
            Btn_Last.Enabled = (Cur_DataGridView.RowCount > 1)
        Else
            tmpResult = (tmpIndex = Cur_DataGridView.RowCount - 1)
            If tmpResult Then
                Btn_First.Enabled = True
                Btn_Prev.Enabled = True
                Btn_Next.Enabled = False
                Btn_Last.Enabled = False
            Else
                Btn_First.Enabled = True
                Btn_Prev.Enabled = True
                Btn_Next.Enabled = True
                Btn_Last.Enabled = True
            End If
        End If

        Cur_DataGridView = Nothing
    End Sub

    Private Sub Sync_Current_Cell()
        Dim Cur_DataGridView As DataGridView
        Dim tmpIndex As Integer
        Dim tmpResult As Boolean

        Cur_DataGridView = DataGridView1

        tmpResult = (Cur_DataGridView.SelectedRows.Count < 1)
        If tmpResult Then
            Exit Sub
        End If

        tmpIndex = Cur_DataGridView.SelectedRows(0).Index
        ' CurrentCell is moved to the first cell of the selected row so the current position
        ' matches the selection, and then the buttons are recomputed from that row.
        Cur_DataGridView.CurrentCell = Cur_DataGridView.Rows(tmpIndex).Cells(0)
        Update_Nav_Buttons()

        Cur_DataGridView = Nothing
    End Sub

    ''' <summary>
    ''' On an empty grid nothing is selected, and the navigation buttons are left unchanged.
    ''' </summary>
    Private Sub Select_First_Row()
        Dim Cur_DataGridView As DataGridView
        Dim tmpResult As Boolean

        Cur_DataGridView = DataGridView1

        tmpResult = (Cur_DataGridView.RowCount > 0)
        If tmpResult Then
            Cur_DataGridView.Rows(0).Selected = True
            Sync_Current_Cell()
        End If

        Cur_DataGridView = Nothing
    End Sub
#End Region
End Class
