''' <summary>
''' Edits access rights for a user group (first tab) and a single user (second tab), each with its
''' own combo box and checkbox tree. cMakeNode builds both trees from sys_items, and each node's
''' Name is the item id. Picking a name runs Show_Data, which ticks the nodes that have rows in
''' M_Sys_User_Right for that value or for its group. Ticking a node passes the tick up to its
''' ancestors and down to its descendants, but only while check_enabled is True. The save buttons
''' send the tree to SaveRights, which adds and deletes right rows and then reloads both trees.
''' </summary>
Public Class Frm_User_Right_Setting
    ''' <summary>
    ''' Scratch text built by CollectNodeStates as "id|True," pairs; SaveRights empties it before
    ''' each collection.
    ''' </summary>
    Private node_states As Object
    ''' <summary>
    ''' Set True by SaveRecord/SaveRecord1 just before SaveRights runs, and set back to False if the
    ''' save throws; the save-and-close handlers read it to decide whether to close.
    ''' </summary>
    Private is_saved As Boolean
    ''' <summary>
    ''' Gate for the AfterCheck handlers. It starts False, so ticks do not spread until
    ''' CheckChildren or SetCheckedNodes has set it True.
    ''' </summary>
    Private check_enabled As Boolean

    ''' <summary>
    ''' Resets both combo texts and the button captions; the expand and select buttons use these
    ''' captions as their toggle state.
    ''' </summary>
    Public Sub initForm()
        Dim my_form_temp As Frm_User_Right_Setting
        my_form_temp = Me
        my_form_temp.txtUserName.Text = ""
        my_form_temp.txtUserGroup.Text = ""
        my_form_temp.CmdAllExpand.Text = "全展开"
        my_form_temp.CmdAllSelected.Text = "全选"
        my_form_temp.CmdAllExpand1.Text = "全展开"
        my_form_temp.CmdAllSelected1.Text = "全选"
        my_form_temp = Nothing
        ' Both trees are rebuilt from the database here, so a reopened form always shows the
        ' current item list.
        Auto_Expand(Me.TreeViewUserRight1)
        Auto_Expand(Me.TreeViewUserRight)

        Me.TabMain.SelectTab(0)
    End Sub

    ''' <summary>
    ''' Ticks the nodes of my_tree that the given user or group value has rights to, after clearing
    ''' all ticks.
    ''' </summary>
    Public Sub Show_Data(ByVal my_tree As Object, ByVal User_Id As Object)
        Dim myarray() As Object
        Dim item_id As Object
        Dim sqlStr As Object
        Dim user_info As String
        Dim group_name As Object

        ' An empty selection clears every tick and skips the database.
        If Module_Func.IsEmptyValue(User_Id) = True Then
            UncheckAll(my_tree)
            Exit Sub
        End If

        group_name = ""
        Try
            user_info = Module_Public.UserInfo.GetInfo(TableUser, KeyUser, FieldsUser, Module_Public.UserInfo.Get_User_Id(User_Id))
            If Not Module_Func.IsEmptyValue(user_info) Then
                ' The user info is a "|"-separated record, and element 5 is taken as the group
                ' name. When no info comes back, group_name stays "" and only the value's own rows
                ' match.
                myarray = Split(user_info, "|")
                group_name = myarray(5)
            End If

            ' Single quotes are doubled so the value stays one SQL literal; for example O'Neil
            ' becomes O''Neil.
            sqlStr = "select Item_Id from M_Sys_User_Right where User_Value='" & Replace(CStr(User_Id), "'", "''") & "' or User_Value='" & Replace(CStr(group_name), "'", "''") & "'"
            Module_Public.rs = Module_Public.DbConn.QueryExt(sqlStr)
            ' Ticks are cleared only after the query succeeds, so a failed query leaves the
            ' previous ticks on screen.
            UncheckAll(my_tree)

            Do While Not Module_Public.rs.EOF
                item_id = Module_Public.rs.Fields("Item_Id").Value
                ' SetCheckedNodes turns off check_enabled, so each stored item is ticked alone.
                ' Its parents and children are not changed, and the tree shows exactly the stored
                ' rows.
                SetCheckedNodes(my_tree, item_id)
                Module_Public.rs.MoveNext()
            Loop
            Module_Public.rs.Close()
            Module_Public.rs = Nothing
            Module_Public.DbConn.DbDisconnect()
        Catch ex As Exception
            MsgBox("更新用户权限数据时发生异常:" & ex.Message, MsgBoxStyle.Exclamation, "错误")
            ReleaseRecordset()
        End Try
    End Sub

    ''' <summary>
    ''' Shared cleanup for the error paths. It closes the recordset only if it is still open,
    ''' because ADO raises an error when Close is called on a closed recordset.
    ''' </summary>
    Private Sub ReleaseRecordset()
        If Module_Public.rs IsNot Nothing Then
            If Module_Public.rs.State <> ADODB.ObjectStateEnum.adStateClosed Then Module_Public.rs.Close()
            Module_Public.rs = Nothing
        End If
        Module_Public.DbConn.DbDisconnect()
    End Sub

    ''' <summary>
    ''' Rebuilds the tree and then collapses it, so it opens with only the top level showing.
    ''' </summary>
    Private Sub Auto_Expand(ByVal my_tree As TreeView)
        Try
            cMakeNode(my_tree)
            With my_tree
                .Font = New Font(Me.Font.FontFamily, 10)
                .CheckBoxes = True
                .LabelEdit = False
                .CollapseAll()
            End With
        Catch ex As Exception
            MsgBox("生成菜单时发生异常:" & ex.Message, MsgBoxStyle.Exclamation, "错误")
        End Try
    End Sub

    ''' <summary>
    ''' Builds the tree from sys_items rows whose item_parent_id is null; item_group holds the key
    ''' of the parent node.
    ''' </summary>
    Public Sub cMakeNode(ByVal oTree As TreeView)
        Dim oTreeNode As TreeNode
        Dim sKey As String
        Dim sText As String
        Dim sparent_id As String
        Dim sSQL As String

        oTreeNode = New TreeNode
        ' Run_State is marked busy only for the length of the query.
        Module_Public.Run_State = Module_Public.State_Busy
        sSQL = "select DISTINCT item_id,item_name,item_group from sys_items where item_parent_id is null order by item_group"
        Module_Public.rs = Module_Public.DbConn.QueryExt(sSQL)
        Module_Public.Run_State = Module_Public.State_Idle

        If Not Module_Public.rs.EOF And Not Module_Public.rs.BOF Then
            ' First pass: rows with no item_group become top-level nodes, keyed by item_id.
            sSQL = "item_group = Null"
            Module_Public.rs.Filter = sSQL
            With oTree
                .Nodes.Clear()
                Do While Not Module_Public.rs.EOF
                    sKey = Module_Public.rs.Fields("item_id").Value
                    sText = Module_Public.rs.Fields("item_name").Value
                    .Nodes.Add(sKey, sText)
                    Module_Public.rs.MoveNext()
                Loop

                ' Second pass: the filter is switched to rows that have a group. Clearing Sort
                ' keeps the query's item_group order.
                sSQL = "item_group <> Null"
                Module_Public.rs.Filter = sSQL
                Module_Public.rs.Sort = ""
                Do While Not Module_Public.rs.EOF
                    sparent_id = Module_Public.rs.Fields("item_group").Value
                    sKey = Module_Public.rs.Fields("item_id").Value
                    sText = Module_Public.rs.Fields("item_name").Value
                    ' The search covers every level by node Name. A row is attached only if its
                    ' parent node already exists at this moment; otherwise it is dropped.
                    oTreeNode = .Nodes.Find(sparent_id, True).FirstOrDefault()
                    If oTreeNode IsNot Nothing Then oTreeNode.Nodes.Add(sKey, sText)
                    Module_Public.rs.MoveNext()
                Loop
            End With
        End If
        Module_Public.rs.Close()
        Module_Public.rs = Nothing
        oTreeNode = Nothing
        Module_Public.DbConn.DbDisconnect()
    End Sub

    Private Sub InitCombo()
        Module_Func.FillCombo(Me.txtUserGroup, "User_Right", False, False, "", True)
        Module_Func.FillCombo(Me.txtUserName, "User_Right", False, False, "", True)
    End Sub

    ''' <summary>
    ''' Saves the group tab. The group name is both the validation target and the User_Value written
    ''' by SaveRights.
    ''' </summary>
    Private Sub SaveRecord()
        Dim tree_obj As Object
        Dim tempText As Object

        tree_obj = TreeViewUserRight
        tempText = txtUserGroup.Text
        If Module_Func.IsEmptyValue(tempText) = True Then
            MsgBox("请选择用户组", MsgBoxStyle.Exclamation, "温馨提示")
            txtUserGroup.Focus()
            txtUserGroup.DroppedDown = True
            Exit Sub
        End If

        ' Answering No returns with is_saved still False, so CmdSaveClose leaves the form open.
        If MsgBox("", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "") = MsgBoxResult.No Then
            Exit Sub
        End If

        is_saved = True
        SaveRights(tree_obj, tempText)
    End Sub

    ''' <summary>
    ''' Same flow as SaveRecord, but for the user tab, its tree and txtUserName.
    ''' </summary>
    Private Sub SaveRecord1()
        Dim tree_obj As Object
        Dim tempText As Object

        tree_obj = TreeViewUserRight1
        tempText = txtUserName.Text
        If Module_Func.IsEmptyValue(tempText) = True Then
            MsgBox("请选择用户", MsgBoxStyle.Exclamation, "温馨提示")
            txtUserName.Focus()
            txtUserName.DroppedDown = True
            Exit Sub
        End If

        If MsgBox("", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "") = MsgBoxResult.No Then
            Exit Sub
        End If

        is_saved = True
        SaveRights(tree_obj, tempText)
    End Sub

    Private Sub CmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    Private Sub CmdClose1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClose1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The combos are filled before initForm clears their text, so the lists are loaded but nothing
    ''' is selected yet.
    ''' </summary>
    Private Sub Frm_User_Right_Setting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Module_Public.OperateLog.Insert(Module_Public.OperateLog.Get_module_name(Me.Name), "")
        InitCombo()
        initForm()
    End Sub

    ''' <summary>
    ''' The caption is the state: while it shows the expand caption, a click expands all and
    ''' switches to the collapse caption, and the next click reverses this.
    ''' </summary>
    Private Sub CmdAllExpand_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdAllExpand.Click
        Dim loopinObject As Button

        loopinObject = CmdAllExpand
        If loopinObject.Text = "全展开" Then
            TreeViewUserRight.ExpandAll()
            loopinObject.Text = "折叠"
        Else
            TreeViewUserRight.CollapseAll()
            loopinObject.Text = "全展开"
        End If
        loopinObject = Nothing
    End Sub

    ''' <summary>
    ''' Same caption toggle as the expand button, but it ticks or unticks every node in the group
    ''' tree.
    ''' </summary>
    Private Sub CmdAllSelected_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdAllSelected.Click
        Dim loopinObject As Button

        loopinObject = CmdAllSelected
        If loopinObject.Text = "全选" Then
            CheckAll(TreeViewUserRight)
            loopinObject.Text = "部分选中"
        Else
            UncheckAll(TreeViewUserRight)
            loopinObject.Text = "全选"
        End If
        loopinObject = Nothing
    End Sub

    Private Sub CmdAllSelected1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdAllSelected1.Click
        Dim loopinObject As Button

        loopinObject = CmdAllSelected1
        If loopinObject.Text = "全选" Then
            CheckAll(TreeViewUserRight1)
            loopinObject.Text = "部分选中"
        Else
            UncheckAll(TreeViewUserRight1)
            loopinObject.Text = "全选"
        End If
        loopinObject = Nothing
    End Sub

    Private Sub CmdAllExpand1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdAllExpand1.Click
        Dim loopinObject As Button

        loopinObject = CmdAllExpand1
        If loopinObject.Text = "全展开" Then
            TreeViewUserRight1.ExpandAll()
            loopinObject.Text = "折叠"
        Else
            TreeViewUserRight1.CollapseAll()
            loopinObject.Text = "全展开"
        End If
        loopinObject = Nothing
    End Sub

    ''' <summary>
    ''' Closes only if the save went through. A failed check, a No answer or an exception leaves
    ''' is_saved False.
    ''' </summary>
    Private Sub CmdSaveClose1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSaveClose1.Click
        SaveRecord1()
        If is_saved Then
            is_saved = False
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' The flag is cleared so a finished save cannot make a later save-and-close close the form
    ''' after it failed.
    ''' </summary>
    Private Sub CmdSaveContinue1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSaveContinue1.Click
        SaveRecord1()
        is_saved = False
    End Sub

    Private Sub CmdSaveClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSaveClose.Click
        SaveRecord()
        If is_saved Then
            is_saved = False
            Me.Close()
        End If
    End Sub

    Private Sub CmdSaveContinue_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSaveContinue.Click
        SaveRecord()
        is_saved = False
    End Sub

    ''' <summary>
    ''' Changing the selection reloads the group tree for the new value.
    ''' </summary>
    Private Sub txtUserGroup_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUserGroup.SelectedValueChanged
        Show_Data(TreeViewUserRight, txtUserGroup.Text)
    End Sub

    ''' <summary>
    ''' Enter triggers the save-and-continue button of whichever tab is showing.
    ''' </summary>
    Private Sub TabMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabMain.SelectedIndexChanged
        If TabMain.SelectedIndex = 0 Then
            AcceptButton = CmdSaveContinue
        Else
            AcceptButton = CmdSaveContinue1
        End If
    End Sub

    Private Sub txtUserName_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUserName.SelectedValueChanged
        Show_Data(TreeViewUserRight1, txtUserName.Text)
    End Sub

    Private Sub Frm_User_Right_Setting_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Module_Public.OperateLog.Insert(Module_Public.OperateLog.Get_module_name(Me.Name), "")
        Module_Form.RemoveForm(Me)
    End Sub

    ''' <summary>
    ''' Runs for every Checked change, including the ones the code itself makes. The check_enabled
    ''' gate stops the cascade from running again on those.
    ''' </summary>
    Private Sub TreeViewUserRight_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeViewUserRight.AfterCheck
        Dim tempIsCheck As Boolean
        Dim NodeLocal As TreeNode

        If Not check_enabled Then Exit Sub
        NodeLocal = e.Node
        If NodeLocal Is Nothing Then Exit Sub
        tempIsCheck = NodeLocal.Checked
        SetNodeChecked(NodeLocal, tempIsCheck)
    End Sub

    Private Sub TreeViewUserRight1_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeViewUserRight1.AfterCheck
        Dim tempIsCheck As Boolean
        Dim NodeLocal As TreeNode

        If Not check_enabled Then Exit Sub
        NodeLocal = e.Node
        If NodeLocal Is Nothing Then Exit Sub
        tempIsCheck = NodeLocal.Checked
        SetNodeChecked(NodeLocal, tempIsCheck)
    End Sub

    ''' <summary>
    ''' Walks the tree depth-first in display order. Each node adds "Name|Checked,", for example a
    ''' ticked A01 with an unticked child A0101 gives "A01|True,A0101|False,".
    ''' </summary>
    Private Sub CollectNodeStates(ByVal tree_obj As Object)
        Dim node_text As Object
        Dim node_tree As TreeNode

        For Each node_tree In tree_obj.Nodes
            node_text = node_tree.Name & "|" & CStr(node_tree.Checked) & ","
            node_states = node_states & node_text
            CollectNodeStates(node_tree)
        Next
    End Sub

    ''' <summary>
    ''' Syncs M_Sys_User_Right with the tree for user_value. Ticked items with no row get one, and
    ''' unticked items lose only user_value's own row.
    ''' </summary>
    Private Sub SaveRights(ByVal tree_obj As Object, ByVal user_value As Object)
        Dim myarray() As Object
        Dim item_id As Object
        Dim is_checked As Boolean
        Dim sqlStr As Object
        Dim state_text As Object
        Dim group_name As Object
        Dim user_info As String
        Dim i As Integer

        If Module_Func.IsEmptyValue(user_value) Then Exit Sub

        group_name = ""
        Try
            ' The lookup is by User_Account, so group_name is found only when user_value is an
            ' account. Otherwise it stays "".
            user_info = Module_Public.UserInfo.GetInfo(TableUser, "User_Account", FieldsUser, user_value)
            If Not Module_Func.IsEmptyValue(user_info) Then
                myarray = Split(user_info, "|")
                group_name = myarray(5)
            End If

            sqlStr = "select * from M_Sys_User_Right"
            sqlStr = sqlStr & " where User_Value='" & Replace(CStr(user_value), "'", "''") & "' or User_Value='" & Replace(CStr(group_name), "'", "''") & "'"
            ' The recordset holds rows for both the value and its group. The Filter calls below
            ' narrow it in memory, and AddNew/Delete write through it.
            Module_Public.rs = Module_Public.DbConn.QueryExt(sqlStr)

            node_states = ""
            CollectNodeStates(tree_obj)
            ' Drops the trailing comma. With an empty tree the length becomes -1 and Left raises
            ' an error, which is handled by the Catch.
            state_text = Microsoft.VisualBasic.Left(node_states, Len(node_states) - 1)
            myarray = Split(state_text, ",")

            ' The array is zero-based, so index i-1 covers elements 0 to Length-1.
            For i = 1 To myarray.Length
                item_id = Microsoft.VisualBasic.Left(myarray(i - 1), InStr(myarray(i - 1), "|") - 1)
                ' The text after "|" ("True" or "False") is converted to Boolean; in "A01|True",
                ' InStr gives 4, so the item id is "A01" and the rest is "True".
                is_checked = Microsoft.VisualBasic.Right(myarray(i - 1), Len(myarray(i - 1)) - InStr(myarray(i - 1), "|"))
                If is_checked Then
                    ' The filter is on Item_Id alone, so an existing row for either the value or
                    ' its group counts. No row is added for the value if the group already grants
                    ' the item.
                    Module_Public.rs.Filter = "Item_Id='" & item_id & "'"
                    If Module_Public.rs.EOF Then
                        Module_Public.rs.AddNew()
                        Module_Public.rs.Fields("User_Value").Value = user_value
                        Module_Public.rs.Fields("Item_Id").Value = item_id
                        Module_Public.rs.Fields("Creator").Value = Module_Public.Login_User
                        Module_Public.rs.Fields("Create_Date").Value = Module_Func.FormatDateText(Now)
                        Module_Public.rs.Update()
                    End If
                Else
                    ' Deletion is limited to user_value's own row. A group row for the same item
                    ' stays, so Show_Data may show the item as ticked again after the save.
                    Module_Public.rs.Filter = "Item_Id='" & item_id & "' and User_Value='" & user_value & "'"
                    If Not Module_Public.rs.EOF Then
                        Module_Public.rs.Delete(ADODB.AffectEnum.adAffectCurrent)
                        Module_Public.rs.Update()
                    End If
                End If
            Next

            Module_Public.rs.Close()
            Module_Public.rs = Nothing
            Module_Public.DbConn.DbDisconnect()
            Module_Public.OperateLog.Insert("", "")
            MsgBox("", MsgBoxStyle.Exclamation, "")
            ' Both trees are reloaded, since a change saved for a group also changes what its
            ' users show.
            Show_Data(TreeViewUserRight, txtUserGroup.Text)
            Show_Data(TreeViewUserRight1, txtUserName.Text)
        Catch ex As Exception
            ' Clearing the flag keeps the save-and-close handlers from closing the form after a
            ' failed save.
            is_saved = False
            MsgBox("更新数据时发生异常:" & ex.Message, MsgBoxStyle.Exclamation, "错误")
            ReleaseRecordset()
        End Try
    End Sub

    ''' <summary>
    ''' Ticks the parent if any of its children is ticked and unticks it otherwise, then repeats for
    ''' the next level up to the root.
    ''' </summary>
    Private Sub CheckParent(ByVal node_obj As Object, ByVal is_check As Boolean)
        Dim parent_node As Object
        Dim node_tree As TreeNode

        parent_node = node_obj.Parent
        If parent_node Is Nothing Then Exit Sub

        ' Changes made to parents are not allowed to start AfterCheck again. On the early-exit
        ' path the flag stays False until CheckChildren sets it back.
        check_enabled = False
        For Each node_tree In parent_node.Nodes
            If node_tree.Checked Then
                parent_node.Checked = True
                CheckParent(parent_node, is_check)
                Exit Sub
            End If
        Next

        parent_node.Checked = False
        CheckParent(parent_node, is_check)
        check_enabled = True
    End Sub

    ''' <summary>
    ''' Sets is_check on every descendant. parent_obj can be a TreeView or a TreeNode, because both
    ''' have Nodes.
    ''' </summary>
    Private Sub CheckChildren(ByVal parent_obj As Object, ByVal is_check As Boolean)
        Dim node_tree As TreeNode

        check_enabled = False
        For Each node_tree In parent_obj.Nodes
            node_tree.Checked = is_check
            CheckChildren(node_tree, is_check)
            ' The recursive call set the flag True when it returned, so it is turned off again
            ' before the next sibling is changed.
            check_enabled = False
        Next
        check_enabled = True
    End Sub

    Private Sub CheckAll(ByVal my_tree As System.Windows.Forms.TreeView)
        CheckChildren(my_tree, True)
    End Sub

    Private Sub UncheckAll(ByVal my_tree As System.Windows.Forms.TreeView)
        CheckChildren(my_tree, False)
    End Sub

    Private Sub SetNodeChecked(ByVal node_tree As System.Windows.Forms.TreeNode, ByVal is_check As Boolean)
        CheckParent(node_tree, is_check)
        ' CheckChildren must run after CheckParent, because it is what sets check_enabled back to
        ' True once both directions are done.
        CheckChildren(node_tree, is_check)
    End Sub

    ''' <summary>
    ''' Ticks every node whose Name equals item_id, at any depth, with AfterCheck suppressed.
    ''' </summary>
    Private Sub SetCheckedNodes(ByVal tree_obj As Object, Optional ByVal item_id As String = "")
        Dim node_tree As TreeNode

        check_enabled = False
        If Module_Func.IsEmptyValue(item_id) = True Then Exit Sub

        ' Find matches by the node key, which cMakeNode set to item_id. Duplicate keys are all
        ' ticked, and an id with no node does nothing.
        For Each node_tree In tree_obj.Nodes.Find(item_id, True)
            node_tree.Checked = True
        Next
        check_enabled = True
    End Sub
End Class
