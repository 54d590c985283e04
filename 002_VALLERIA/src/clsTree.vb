' Builds a TreeView from item rows, records usage hits for an item code and each of its prefixes,
' and assembles display text from a code's prefixes. All database work goes through the shared
' globals gDb and gRs. Each public routine loads gRs through gDb.QueryExt, then closes gRs and
' calls gDb.DbDisconnect before it returns, so two calls must not be nested. Item codes are read
' by prefix: two characters first, then lengths 5, 7, 9 and so on. HitFreqStatistic and
' GetSubjectViewText both walk that same sequence.
Imports ADODB
Imports VALLERIA.JYHKS数据库
Imports VALLERIA.JYHKS基础函数
Imports VALLERIA.JYHKS常用

Public Class clsTree
    Private mTableName As String
    Private mColID As String
    Private mColName As String
    Private mColParentId As String
    Private mFilter As String
    Private mRecordset As ADODB.Recordset
    Private mNode As System.Windows.Forms.TreeNode
    Public strError As String

    Public Property TableName() As String
        Get
            Return mTableName
        End Get
        Set(ByVal value As String)
            mTableName = value
        End Set
    End Property

    Public Property ColID() As String
        Get
            Return mColID
        End Get
        Set(ByVal value As String)
            mColID = value
        End Set
    End Property

    Public Property ColName() As String
        Get
            Return mColName
        End Get
        Set(ByVal value As String)
            mColName = value
        End Set
    End Property

    Public Property ColParentId() As String
        Get
            Return mColParentId
        End Get
        Set(ByVal value As String)
            mColParentId = value
        End Set
    End Property

    ''' <summary>
    ''' Checks the four settings in a fixed order and stops at the first empty one, so strError only
    ''' describes that first gap. True means all four are set.
    ''' </summary>
    Public Function cTestTblInfo() As Boolean
        cTestTblInfo = False
        If IsEmptyValue(mTableName) Then
            strError = M.DecodeString(247536)
            Exit Function
        End If
        If IsEmptyValue(mColID) Then
            strError = M.DecodeString(247556)
            Exit Function
        End If
        If IsEmptyValue(mColName) Then
            strError = M.DecodeString(247584)
            Exit Function
        End If
        If IsEmptyValue(mColParentId) Then
            strError = M.DecodeString(247614)
            Exit Function
        End If
        cTestTblInfo = True
    End Function

    ''' <summary>
    ''' Fills oTree in two passes over one recordset, with a different Filter for each pass. Every
    ''' node is keyed by its ID, and the second pass finds the parent by that key.
    ''' </summary>
    Public Sub cMakeNode(ByVal oTree As System.Windows.Forms.TreeView, Optional ByVal ItemType As String = "")
        Dim ID As String
        Dim Name As String
        Dim FilterStr As String
        Dim ParentId As String
        Dim FindTreeNode As System.Windows.Forms.TreeNode
        Dim CurTreeView As System.Windows.Forms.TreeView
        FindTreeNode = New System.Windows.Forms.TreeNode
        FilterStr = ConvertSql(M.DecodeString(247646))
        gRs = gDb.QueryExt(FilterStr)
        ' The tree is cleared even when the query returns no rows, so an empty result leaves an
        ' empty tree.
        oTree.Nodes.Clear()
        If Not gRs.EOF And Not gRs.BOF Then
            ' When ItemType is given, it is placed into the filter text twice. When it is empty, a
            ' fixed filter is used instead.
            If Not IsEmptyValue(ItemType) Then
                FilterStr = M.DecodeString(247706) & ItemType & M.DecodeString(247742) & ItemType & M.DecodeString(247786)
            Else
                FilterStr = M.DecodeString(247834)
            End If
            gRs.Filter = FilterStr
            CurTreeView = oTree
            Do While Not gRs.EOF
                ID = gRs.Fields(M.DecodeString(247916)).Value
                Name = gRs.Fields(M.DecodeString(247934)).Value
                ' This first pass adds nodes only at the top level of the tree.
                CurTreeView.Nodes.Add(ID, Name)
                gRs.MoveNext()
            Loop
            If Not IsEmptyValue(ItemType) Then
                FilterStr = M.DecodeString(247956) & ItemType & M.DecodeString(248042) & ItemType & M.DecodeString(248086)
            Else
                FilterStr = M.DecodeString(248134)
            End If
            gRs.Filter = FilterStr
            Do While Not gRs.EOF
                ParentId = gRs.Fields(M.DecodeString(248218)).Value
                ID = gRs.Fields(M.DecodeString(248250)).Value
                Name = gRs.Fields(M.DecodeString(248268)).Value
                ' The search is recursive, so the parent may sit at any depth. It must already
                ' exist, either from the first pass or from an earlier row in this pass, so row
                ' order decides whether a child finds its parent.
                FindTreeNode = CurTreeView.Nodes.Find(ParentId, True).FirstOrDefault()
                FindTreeNode.Nodes.Add(ID, Name)
                gRs.MoveNext()
            Loop
            CurTreeView = Nothing
        End If
        gRs.Close()
        gRs = Nothing
        FindTreeNode = Nothing
        gDb.DbDisconnect()
    End Sub

    ''' <summary>
    ''' Counts a hit for the two-character prefix, then for every odd-length prefix from 5 up to the
    ''' full code. For example, "12345678" (length 8) counts "12", "12345" and "1234567". An ID
    ''' shorter than 5 only counts its first two characters.
    ''' </summary>
    Public Sub HitFreqStatistic(ByVal ItemId As String, ByVal txtFormName As String)
        Dim iLen As Integer
        Dim TmpId As String
        AddHitCount(Left(ItemId, 2), txtFormName)
        For iLen = 5 To Len(ItemId) Step 2
            TmpId = Left(ItemId, iLen)
            AddHitCount(TmpId, txtFormName)
        Next
    End Sub

    ''' <summary>
    ''' Appends a log row, then creates or increments the counter row for ItemId. The value logged
    ''' with the user comes from a lookup filtered on gUserID. If that lookup finds nothing, gUserID
    ''' itself is logged.
    ''' </summary>
    Private Sub AddHitCount(ByVal ItemId As String, ByVal txtFormName As String)
        Dim SqlStr As String
        Dim TmpSql As String
        Dim UserValue As Object
        UserValue = ""
        TmpSql = M.DecodeString(248290)
        SqlStr = ConvertSql(TmpSql)
        gRs = gDb.QueryExt(SqlStr)
        gRs.Filter = M.DecodeString(248356) & gUserID & M.DecodeString(248388)
        If Not gRs.EOF Then
            UserValue = gRs.Fields(M.DecodeString(248394)).Value
        End If
        If IsEmptyValue(UserValue) Then
            UserValue = gUserID
        End If
        SqlStr = M.DecodeString(248420)
        gRs = gDb.QueryExt(SqlStr)
        gRs.AddNew()
        gRs.Fields(M.DecodeString(248472)).Value = FormatDateValue(Now)
        gRs.Fields(M.DecodeString(248492)).Value = txtFormName
        gRs.Fields(M.DecodeString(248514)).Value = gUserID
        gRs.Fields(M.DecodeString(248542)).Value = UserValue
        gRs.Fields(M.DecodeString(248564)).Value = ItemId
        gRs.Update()
        SqlStr = M.DecodeString(248582)
        gRs = gDb.QueryExt(SqlStr)
        gRs.Filter = M.DecodeString(248644) & ItemId & M.DecodeString(248666)
        ' No counter row yet for this ItemId, so one is started at 1. Otherwise the existing count
        ' is raised by one.
        If gRs.EOF Then
            gRs.AddNew()
            gRs.Fields(M.DecodeString(248672)).Value = ItemId
            gRs.Fields(M.DecodeString(248690)).Value = 1
            gRs.Update()
        Else
            gRs.Fields(M.DecodeString(248720)).Value = gRs.Fields(M.DecodeString(248750)).Value + 1
            gRs.Update()
        End If
        gRs.Close()
        gRs = Nothing
        gDb.DbDisconnect()
    End Sub

    ''' <summary>
    ''' Joins one field from each returned row, in query order, with a separator. The rows come from
    ''' a query that lists TmpId's prefixes.
    ''' </summary>
    Public Function GetSubjectViewText(ByVal TmpId As String) As String
        Dim Len_TmpId As Integer
        Dim i As Integer
        Dim SqlStr As String
        Dim tmpStr As String
        SqlStr = ""
        tmpStr = ""
        If IsEmptyValue(TmpId) Then
            GetSubjectViewText = ""
            Exit Function
        End If
        SqlStr = M.DecodeString(248780) & SqlValue(TmpId) & M.DecodeString(248864)
        Len_TmpId = Len(TmpId)
        ' Setting i to 3 when i is 2 makes the next step 5, so the prefixes follow the same 2, 5,
        ' 7, 9 sequence used by HitFreqStatistic. For "1234567" this adds "12", "12345" and
        ' "1234567".
        For i = 2 To Len_TmpId Step 2
            SqlStr = SqlStr & M.DecodeString(248870) & SqlValue(Left(TmpId, i)) & M.DecodeString(248900)
            If i = 2 Then
                i = 3
            End If
        Next
        SqlStr = SqlStr & M.DecodeString(248906)
        gRs = gDb.QueryExt(SqlStr)
        ' The first row is read before any EOF check, so the query must return at least one row.
        tmpStr = gRs.Fields(M.DecodeString(248952)).Value
        gRs.MoveNext()
        Do While Not gRs.EOF
            tmpStr = tmpStr & M.DecodeString(248974) & gRs.Fields(M.DecodeString(248984)).Value
            gRs.MoveNext()
        Loop
        gRs.Close()
        gRs = Nothing
        gDb.DbDisconnect()
        GetSubjectViewText = tmpStr
    End Function

    ''' <summary>
    ''' Runs a single query for TmpId and returns one field from the first row. An empty TmpId
    ''' returns an empty string without querying.
    ''' </summary>
    Public Function GetSubjectViewText_S(ByVal TmpId As String) As String
        Dim Sql As String
        Dim tTmpstr As String
        Sql = ""
        tTmpstr = ""
        If IsEmptyValue(TmpId) Then
            GetSubjectViewText_S = ""
            Exit Function
        End If
        Sql = M.DecodeString(249006) & SqlValue(TmpId) & M.DecodeString(249534)
        gRs = gDb.QueryExt(Sql)
        tTmpstr = gRs.Fields(M.DecodeString(249540)).Value
        gRs.Close()
        gRs = Nothing
        gDb.DbDisconnect()
        GetSubjectViewText_S = tTmpstr
    End Function

    ''' <summary>
    ''' Doubles single quotes so the value can sit inside a quoted SQL literal; for example, a'b
    ''' becomes a''b.
    ''' </summary>
    Private Function SqlValue(ByVal Value As String) As String
        Return Replace(Value, "'", "''")
    End Function
End Class
