' Works the budget grid on this form: it opens the shared edit form for the selected or a new
' record, deletes the selected record after an owner check and a confirmation, and switches
' between a grid view and a text view. Open_Modify_Form and DeleteRecord both take the first
' selected row, with column 0 as the budget id, and DeleteRecord reloads the grid through
' GetDataFromDb after deleting. DataViewTable and DataViewText set the same controls to opposite
' states. Set_Navigate_Buttons and Select_Current_Row enable the first, previous, next and last
' buttons from the selected row's position.
Imports ADODB

Partial Public Class Frm_Finance_Budget_Mgr
    Inherits Form

    ''' <summary>
    ''' Hands the first selected row's id and this form, as parent, to the shared edit form before
    ''' showing it; with no selection it warns and stops.
    ''' </summary>
    Public Sub Open_Modify_Form()
        Try
            With DataGridView1
                If .SelectedRows.Count < 1 Then
                    MsgBox(You_havent_selected_any_record, MsgBoxStyle.Exclamation, Notice)
                    Exit Sub
                End If
                Frm_Finance_Budget_Edit.BudgetId = CStr(.SelectedRows(0).Cells(0).Value)
                Frm_Finance_Budget_Edit.MyParentForm = Me
                Frm_Finance_Budget_Edit.Show()
            End With
        Catch ex As Exception
            MsgBox(An_Error_Occured_Info & ex.Message, MsgBoxStyle.Exclamation, Notice)
        End Try
    End Sub

    ''' <summary>
    ''' The permission check uses the name of this form's own MyParentForm and this form's name,
    ''' while the edit form gets the passed-in form as its parent.
    ''' </summary>
    Public Sub Open_Add_Form(ByVal tmpParentForm As Form)
        Try
            With Me
                If Not User_Logged_In() Then
                    MsgBox(Not_Logged_In_Info, MsgBoxStyle.Exclamation, Notice)
                    Show_Login()
                    Exit Sub
                End If
                If Not GblTyHjk_UISYS.UI_Permission.User_Cmd_Operation_Allowed(Me.MyParentForm.Name, .Name) Then
                    MsgBox(You_havent_permission_to_operate, MsgBoxStyle.Exclamation, You_havent_permission)
                    Exit Sub
                End If
                ' Puts this form back into grid mode before the edit form opens.
                DataViewTable()
                Frm_Finance_Budget_Edit.BudgetId = ""
                Frm_Finance_Budget_Edit.MyParentForm = tmpParentForm
                Frm_Finance_Budget_Edit.Show()
            End With
        Catch ex As Exception
            MsgBox(An_Error_Occured_Info & ex.Message, MsgBoxStyle.Exclamation, Notice)
        End Try

    End Sub

    Public Sub DeleteRecord()
        Dim tmpArr() As Object
        Dim tmpItem, tmpNo, tmpName, tmpAmount, tmpSPID, tmpID, tmpOwner, tmpSQL, tmpResult
        Dim tmpInfo As clsBudgetInfo, tmpFlag As Boolean

        Try
            With DataGridView1
                If .SelectedRows.Count < 1 Then
                    MsgBox(You_havent_selected_any_record, MsgBoxStyle.Exclamation, Notice)
                    Exit Sub
                End If
                ' Reads the grid by fixed column index (0 id, 2 item, 3 number, 4 name, 6 amount,
                ' 8 SPID), so the grid's column order must match these indexes.
                tmpID = .SelectedRows(0).Cells(0).Value
                tmpItem = .SelectedRows(0).Cells(2).Value
                tmpNo = .SelectedRows(0).Cells(3).Value
                tmpName = .SelectedRows(0).Cells(4).Value
                tmpName = Cut_Text(tmpName, 4)
                tmpAmount = .SelectedRows(0).Cells(6).Value
                tmpSPID = .SelectedRows(0).Cells(8).Value
                tmpInfo = GblTyHjk_UISYS.BudgetInfo
                ' The owner is looked up from the budget table by id, not taken from the grid.
                ' When the value is non-empty it is split on Delimit1 and the third field (index
                ' 2) becomes the owner, so fields x, y and z give z.
                tmpOwner = tmpInfo.GetInfo(Budget_Table_Name, Budget_Id_Field, Budget_Owner_Field, CStr(tmpID))
                If Not Is_Empty_Value(tmpOwner) Then
                    tmpArr = Split(CStr(tmpOwner), Delimit1)
                    tmpOwner = tmpArr(2)
                End If
                ' The owner is checked against the member id derived from the row's SPID. A
                ' refusal exits with no message from this method.
                tmpFlag = Not tmpInfo.Operate_Allowed(tmpOwner, GblTyHjk_UISYS.User_Info.Get_Member_Id(tmpSPID))
                If tmpFlag Then Exit Sub

                tmpSQL = Ready_to_Delete & tmpID & Item_Label & tmpItem & Line_Break
                tmpSQL &= Project_No & tmpNo & Project_Name & tmpName & Amount_Label & tmpAmount & Line_Break
                tmpSQL &= DP_Member & tmpSPID & Line_Break
                tmpSQL &= Delete_Confirm
                ' The prompt lists the values read from the grid, and answering No leaves the
                ' record untouched.
                If MsgBox(tmpSQL, MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, Delete_Title) = MsgBoxResult.No Then Exit Sub
                tmpInfo.Delete(Budget_Table_Name, Budget_Id_Field, CStr(tmpID))

                ' The summary reuses the values captured before the delete, because the row is
                ' gone from the table by now.
                tmpResult = Deleted_Info & tmpID & Item_Label & tmpItem & Line_Break
                tmpResult &= Project_No & tmpNo & Project_Name & tmpName & Amount_Label & tmpAmount & Line_Break
                tmpResult &= DP_Member & tmpSPID & Line_Break
                MsgBox(tmpResult, MsgBoxStyle.Exclamation, Notice)

                ' Reloading the grid removes the deleted row from view.
                GetDataFromDb()
                tmpInfo = Nothing
            End With

        Catch ex As Exception
            ' Any exception in the lookup, the owner check or the delete is reported with the
            ' No_Delete_Allowed prefix.
            MsgBox(No_Delete_Allowed & ex.Message, MsgBoxStyle.Exclamation, Notice)
        End Try
    End Sub

    Private Sub Close_Db_Connection()
        GblTyHjk_UISYS.DbConnection.DbDisconnect()
    End Sub

    ''' <summary>
    ''' Grid mode shows the grid and enables the four navigation buttons, and disables search,
    ''' GroupBox1 and printing. DataViewText does the exact inverse.
    ''' </summary>
    Public Sub DataViewTable()
        With Me
            DataGridView1.Visible = True
            btnFlexScreen.Visible = False
            button_Search.Enabled = False
            GroupBox1.Enabled = False
            Button_Print.Enabled = False
            Button_First.Enabled = True
            Button_Previous.Enabled = True
            Button_Last.Enabled = True
            Button_Next.Enabled = True
        End With
    End Sub

    Public Sub DataViewText()
        With Me
            DataGridView1.Visible = False
            btnFlexScreen.Visible = True
            button_Search.Enabled = True
            GroupBox1.Enabled = True
            Button_Print.Enabled = True
            Button_First.Enabled = False
            Button_Previous.Enabled = False
            Button_Last.Enabled = False
            Button_Next.Enabled = False

            Try
                ' Builds the text view from the grid's contents. If that fails, the controls stay
                ' in text mode and only a message is shown.
                GblTyHjk_UISYS.TextDisplay.GetDailyDisplayTextContent(btnFlexScreen, DataGridView1, 1, -1)
            Catch ex As Exception
                MsgBox(A_NoDataOccured_Info & ex.Message, MsgBoxStyle.Exclamation, Notice)
                Exit Sub
            End Try

        End With
    End Sub

    ''' <summary>
    ''' Row index 0 disables first and previous, and the last index disables next and last; any
    ''' other row enables all four. With RowCount 5 and index 4, first and previous are on while
    ''' next and last are off. A single row takes the index-0 branch, so next and last stay enabled.
    ''' </summary>
    Private Sub Set_Navigate_Buttons()
        Dim tmpFlag As Boolean, tmpIndex As Integer
        With DataGridView1
            tmpFlag = .SelectedRows.Count < 1
            If tmpFlag Then Exit Sub
            tmpIndex = .SelectedRows(0).Index
            tmpFlag = tmpIndex = 0
            If tmpFlag Then
                Button_First.Enabled = False
                Button_Previous.Enabled = False
                Button_Next.Enabled = True
                Button_Last.Enabled = True
            Else
                tmpFlag = tmpIndex = .RowCount - 1
                If tmpFlag Then
                    Button_First.Enabled = True
                    Button_Previous.Enabled = True
                    Button_Next.Enabled = False
                    Button_Last.Enabled = False
                Else
                    Button_First.Enabled = True
                    Button_Previous.Enabled = True
                    Button_Next.Enabled = True
                    Button_Last.Enabled = True
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Moves the current cell to column 0 of the selected row and then refreshes the buttons. With
    ''' no selection, neither the current cell nor the buttons change.
    ''' </summary>
    Private Sub Select_Current_Row()
        Dim tmpFlag As Boolean, tmpIndex As Integer
        With DataGridView1
            tmpFlag = .SelectedRows.Count < 1
            If tmpFlag Then Exit Sub
            tmpIndex = .SelectedRows(0).Index
            .CurrentCell = .Rows(tmpIndex).Cells(0)
            Set_Navigate_Buttons()
        End With
    End Sub

End Class
