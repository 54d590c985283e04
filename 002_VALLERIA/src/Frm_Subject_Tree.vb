''' <summary>
''' 科目选择: the subjects of type strFilterItemType (all when empty) as a tree, shown under
''' IdTextControl. The chosen subject's code goes into IdTextControl and its name path (the names
''' from the subject type down, as TreeNode.FullPath joins them) into ValueTextControl.
''' </summary>
Public Class Frm_Subject_Tree
    Public InParentForm As Form
    ''' <summary>
    ''' Must be set before the form loads. Load reads its Height and screen position, and
    ''' Select_Subject writes the chosen code into it.
    ''' </summary>
    Public IdTextControl As Control
    Public ValueTextControl As Control
    ''' <summary>
    ''' Empty means no filter at all. Any other value keeps only rows whose Item_Type_Id equals it
    ''' exactly.
    ''' </summary>
    Public strFilterItemType As String = ""

    Private Sub Frm_Subject_Tree_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Places the window at the control's lower-left corner in screen coordinates. For a
            ' control 21 pixels high, the point is (0, 21) relative to the control. Any error here
            ' or in filling the tree ends in the message below.
            Me.Location = IdTextControl.PointToScreen(New Point(0, IdTextControl.Height))
            Call Fill_Subject_Tree()
        Catch ex As Exception
            MsgBox("加载科目时错误：" & ex.Message, MsgBoxStyle.Exclamation, "持家系统提示")
        End Try
    End Sub

    ' 科目树：M_Sys_Item 中的科目 (上级科目的编号在 Parent_Item_Id，较短的编号在前，所以上级先于下级)；
    ' strFilterItemType 不为空时只列该类型 (Item_Type_Id) 的科目。
    Private Sub Fill_Subject_Tree()
        Dim rs As ADODB.Recordset
        Dim parentId As String
        Dim parentNode As TreeNode
        ' Cleared first so a second load does not add every subject twice.
        TreeViewSubject.Nodes.Clear()
        rs = SharedState.GlobalDefinitions.DatabaseLink.QueryExt("select Item_Id, Item_Name, Parent_Item_Id, Item_Type_Id from M_Sys_Item order by length(Item_Id), Sort_Height, Item_Id")
        If strFilterItemType <> "" Then
            ' Doubling each quote keeps it inside the filter literal: A'B becomes 'A''B'.
            rs.Filter = "Item_Type_Id = '" & Replace(strFilterItemType, "'", "''") & "'"
        End If
        Do While Not rs.EOF
            ' Appending "" turns a database null into an empty string, so a subject with no parent
            ' becomes a root node.
            parentId = CStr(rs.Fields("Parent_Item_Id").Value & "")
            parentNode = Nothing
            ' Nodes.Find searches all levels by key. The key is Item_Id, as set by Nodes.Add
            ' below. A parent not yet added, or left out by the filter, is not found, so the child
            ' goes to the root.
            If parentId <> "" Then parentNode = TreeViewSubject.Nodes.Find(parentId, True).FirstOrDefault()
            If parentNode Is Nothing Then
                TreeViewSubject.Nodes.Add(CStr(rs.Fields("Item_Id").Value), CStr(rs.Fields("Item_Name").Value & ""))
            Else
                parentNode.Nodes.Add(CStr(rs.Fields("Item_Id").Value), CStr(rs.Fields("Item_Name").Value & ""))
            End If
            rs.MoveNext()
        Loop
        rs.Close()
        ' The recordset is closed before the link is disconnected.
        SharedState.GlobalDefinitions.DatabaseLink.DbDisconnect()
        TreeViewSubject.ExpandAll()
    End Sub

    Private Sub Select_Subject()
        Dim node As TreeNode = TreeViewSubject.SelectedNode
        If node Is Nothing Then
            MsgBox("请选择科目！", MsgBoxStyle.Exclamation, "持家系统提示")
            Exit Sub
        End If
        ' Name holds the Item_Id key given when the node was added.
        IdTextControl.Text = node.Name
        ' FullPath joins the node texts with the TreeView's PathSeparator, so a child B under A
        ' gives A\B with the default separator.
        ValueTextControl.Text = node.FullPath
        ' Closes only after both controls are filled. Cancel closes without touching them.
        Me.Close()
    End Sub

    Private Sub CmdConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdConfirm.Click
        Call Select_Subject()
    End Sub

    Private Sub TreeViewSubject_NodeMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeViewSubject.NodeMouseDoubleClick
        Call Select_Subject()
    End Sub

    Private Sub CmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancel.Click
        Me.Close()
    End Sub
End Class
