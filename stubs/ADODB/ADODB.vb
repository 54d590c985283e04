' Stand-in for Microsoft ActiveX Data Objects (ADODB) and Jet and Replication Objects (JRO), which this
' machine lacks: only the members that VALLERIA calls, with the work handed on to SQLite through
' Mono.Data.Sqlite.
'
' Connection.Open opens the file named by "data source=" in the Jet connection string as a SQLite
' database; the provider and the password are ignored. A Recordset reads all its rows when it opens
' and holds them client-side (Filter, Sort, Find and the moves work on them). AddNew, Update and Delete
' are written back, by rowid, to the table of a single-table SELECT; other recordsets are read-only.
' As in ADO with a client cursor and optimistic locking, edits of the current row are written by
' Update, UpdateBatch, AddNew, a move, Filter, Sort or Requery.
'
' Dates. A date is kept as text in one form that sorts in date order:
'   "yyyy-MM-dd HH:mm:ss", or "yyyy-MM-dd" when the time of day is midnight (so a date-only value
'   equals a Jet date literal of that day), or "HH:mm:ss" when there is no date part (VB's 0001-01-01).
' This form is written for #...# literals in SQL, for quoted SQL literals that are a whole date
' ('2024/1/5', '2024-01-05 08:00'), and for Date values and date strings given to Field.Value.
' Columns declared with DATE or TIME in their type (DATE, DATETIME, TIME) come back as Date, and so
' do untyped result columns (Max(d), a UNION) whose text has exactly the first two forms.
' Other declared types come back as: INTEGER/INT/LONG/COUNTER/BYTE -> Integer (Long when larger),
' REAL/DOUBLE/FLOAT/SINGLE -> Double, CURRENCY/MONEY/DECIMAL/NUMERIC -> Decimal,
' BIT/BOOLEAN/YESNO/LOGICAL -> Boolean (stored 1/0), CHAR/TEXT/MEMO -> String; Null -> DBNull.
'
' Jet SQL is rewritten only in the forms that VALLERIA's SQL uses: #date# literals, "..." string
' literals, * and ? wildcards in LIKE, DELETE * FROM / DELETE [t] FROM, SELECT TOP n, ISNULL(x),
' CDate(x) and MSysObjects. SQLite itself takes [names], True/False, IIf and the Jet DDL types.
Imports System.Collections.Generic
Imports System.Data
Imports System.Globalization
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace ADODB

    Public Enum CursorTypeEnum
        adOpenDynamic = 2
    End Enum

    Public Enum LockTypeEnum
        adLockOptimistic = 3
    End Enum

    Public Enum CursorLocationEnum
        adUseClient = 3
    End Enum

    Public Enum SearchDirectionEnum
        adSearchForward = 1
    End Enum

    Public Enum AffectEnum
        adAffectCurrent = 1
        adAffectAll = 3
    End Enum

    Public Enum ObjectStateEnum
        adStateClosed = 0
        adStateOpen = 1
    End Enum

    Public Class Connection
        Private _db As SqliteConnection
        Friend FilePath As String

        Public Sub Open(ByVal ConnectionString As String)
            If _db IsNot Nothing Then Throw New COMException(JetSql.MsgOpen)
            FilePath = JetSql.DataSourceOf(ConnectionString)
            _db = JetSql.OpenFile(FilePath)
        End Sub

        Public Sub Close()
            If _db Is Nothing Then Throw New COMException(JetSql.MsgClosed)
            _db.Dispose()
            _db = Nothing
        End Sub

        ''' <summary>The open SQLite connection, or Nothing when closed.</summary>
        Friend ReadOnly Property Db As SqliteConnection
            Get
                Return _db
            End Get
        End Property
    End Class

    Public Class Command
        Public Property ActiveConnection As Connection
        Public Property CommandText As String

        Public Sub Execute()
            ' ADO's Command.Execute is a function that returns a Recordset and can report
            ' RecordsAffected. Here it is a Sub that runs the rewritten text as a non-query and
            ' returns nothing, so no rows or affected count come back from a Command.
            If ActiveConnection Is Nothing OrElse ActiveConnection.Db Is Nothing Then Throw New COMException(JetSql.MsgClosed)
            Using cmd As SqliteCommand = ActiveConnection.Db.CreateCommand()
                cmd.CommandText = JetSql.Rewrite(CommandText)
                cmd.ExecuteNonQuery()
            End Using
        End Sub
    End Class

    ''' <summary>
    ''' In the ADODB interop assembly Recordset is an interface and RecordsetClass the class behind
    ''' every recordset, so a RecordsetClass variable takes what QueryExt returns. Here RecordsetClass
    ''' holds the members and Recordset derives from it, which keeps that assignment working.
    ''' </summary>
    Public Class RecordsetClass
        Public Property ActiveConnection As Connection
        ''' <summary>
        ''' CursorType, LockType and CursorLocation are only stored here and never read. Every
        ''' recordset loads all rows client-side and behaves the same whatever these say. In ADO
        ''' they decide the cursor kind and how edits are locked and sent.
        ''' </summary>
        Public Property CursorType As CursorTypeEnum
        Public Property LockType As LockTypeEnum
        Public Property CursorLocation As CursorLocationEnum

        Private Const RowIdName As String = "ADODB_ROWID"
        Private Shared ReadOnly SingleTable As New Regex(
            "^\s*SELECT\s+(?!DISTINCT\b)(?<list>.+?)\s+FROM\s+(?<table>\[[^\]]+\]|[^\s,;()\[\]]+)" &
            "(?<alias>\s+(?:AS\s+)?(?!(?:WHERE|ORDER|GROUP|LIMIT|INNER|LEFT|RIGHT|JOIN|UNION|HAVING)\b)[^\s,;()]+)?" &
            "(?<tail>\s*(?:(?:WHERE|ORDER\s+BY|LIMIT)\b.*)?)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
        Private Shared ReadOnly NotSingleRow As New Regex("\b(?:GROUP\s+BY|UNION|JOIN|HAVING)\b|\b(?:COUNT|SUM|MAX|MIN|AVG)\s*\(", RegexOptions.IgnoreCase)

        Private _open As Boolean
        Private _source As String
        Private _path As String
        Private _names As String() = New String() {}
        Private _kinds As ColKind() = New ColKind() {}
        Private _rows As New List(Of DataRowItem)
        Private _view As New List(Of DataRowItem)
        Private _pos As Integer
        Private _table As String
        Private _selectFrom As String
        Private _tableCols As Dictionary(Of String, KeyValuePair(Of String, ColKind))
        Private _filter As Object = ""
        Private _filterExpr As FilterExpr
        Private _sort As String = ""
        Private _edit As DataRowItem
        Private _fields As Fields

        Public Sub Open(ByVal Source As String, Optional ByVal ActiveConnection As Connection = Nothing,
                        Optional ByVal CursorType As Object = Nothing, Optional ByVal LockType As Object = Nothing)
            If _open Then Throw New COMException(JetSql.MsgOpen)
            If ActiveConnection IsNot Nothing Then Me.ActiveConnection = ActiveConnection
            If CursorType IsNot Nothing Then Me.CursorType = CType(CursorType, CursorTypeEnum)
            If LockType IsNot Nothing Then Me.LockType = CType(LockType, LockTypeEnum)
            If Me.ActiveConnection Is Nothing OrElse Me.ActiveConnection.Db Is Nothing Then Throw New COMException(JetSql.MsgClosed)
            _source = Source
            _path = Me.ActiveConnection.FilePath
            Load()
        End Sub

        Public Sub Close()
            CheckOpen()
            _open = False
            ' A pending edit is dropped here without being written. ADO instead raises an error
            ' when Close is called while an edit is in progress, until Update or CancelUpdate is
            ' called.
            _edit = Nothing
            _rows = New List(Of DataRowItem)
            _view = New List(Of DataRowItem)
        End Sub

        Public ReadOnly Property State As ObjectStateEnum
            Get
                Return If(_open, ObjectStateEnum.adStateOpen, ObjectStateEnum.adStateClosed)
            End Get
        End Property

        Public Sub Requery()
            CheckOpen()
            Flush()
            Load()
        End Sub

        ' Runs the source and reads every row. A statement that returns no columns leaves the
        ' recordset closed, as ADO does.
        Private Sub Load()
            Dim sql As String = JetSql.Rewrite(_source)
            Dim temp As Boolean
            Dim db As SqliteConnection = Conn(temp)
            Try
                _open = False
                _table = Nothing
                _tableCols = Nothing
                Dim m As Match = SingleTable.Match(sql)
                If m.Success AndAlso Not NotSingleRow.IsMatch(m.Groups("list").Value & " " & m.Groups("tail").Value) Then
                    Try
                        _selectFrom = "SELECT rowid AS [" & RowIdName & "], " & m.Groups("list").Value & " FROM " & m.Groups("table").Value & m.Groups("alias").Value
                        ReadRows(db, _selectFrom & m.Groups("tail").Value, True)
                        _table = m.Groups("table").Value.Trim("["c, "]"c)
                    Catch ex As SqliteException
                    End Try
                End If
                If _table Is Nothing Then ReadRows(db, sql, False)
            Finally
                If temp Then db.Dispose()
            End Try
            Rebuild()
            _pos = 0
        End Sub

        Private Sub ReadRows(ByVal db As SqliteConnection, ByVal sql As String, ByVal withRowId As Boolean)
            Using cmd As SqliteCommand = db.CreateCommand()
                cmd.CommandText = sql
                Using r As SqliteDataReader = cmd.ExecuteReader()
                    If r.FieldCount = 0 Then Return
                    Dim first As Integer = If(withRowId, 1, 0)
                    Dim n As Integer = r.FieldCount - first
                    Dim names(n - 1) As String
                    Dim kinds(n - 1) As ColKind
                    For i As Integer = 0 To n - 1
                        names(i) = r.GetName(i + first)
                        kinds(i) = JetSql.KindOf(r.GetDataTypeName(i + first))
                    Next
                    Dim rows As New List(Of DataRowItem)
                    While r.Read()
                        Dim row As New DataRowItem(n)
                        If withRowId AndAlso Not r.IsDBNull(0) Then row.RowId = r.GetInt64(0)
                        For i As Integer = 0 To n - 1
                            row.Values(i) = JetSql.ReadValue(r, i + first, kinds(i))
                        Next
                        rows.Add(row)
                    End While
                    _names = names
                    _kinds = kinds
                    _rows = rows
                    _fields = Nothing
                    _open = True
                End Using
            End Using
        End Sub

        ' The live connection, or a connection of its own to the same file once the live one is
        ' closed (the rows are client-side, so the recordset outlives it).
        Private Function Conn(ByRef temp As Boolean) As SqliteConnection
            temp = False
            If ActiveConnection IsNot Nothing AndAlso ActiveConnection.Db IsNot Nothing Then Return ActiveConnection.Db
            If _path Is Nothing Then Throw New COMException(JetSql.MsgClosed)
            temp = True
            Return JetSql.OpenFile(_path)
        End Function

        Private Sub CheckOpen()
            If Not _open Then Throw New COMException(JetSql.MsgClosed)
        End Sub

        Private Function Current() As DataRowItem
            CheckOpen()
            If _pos < 0 OrElse _pos >= _view.Count OrElse _view(_pos).Deleted Then Throw New COMException(JetSql.MsgNoCurrent)
            Return _view(_pos)
        End Function

        ' A deleted row stays current until the cursor moves; then it leaves the view.
        Private Sub DropDeleted()
            For i As Integer = _view.Count - 1 To 0 Step -1
                If _view(i).Deleted Then
                    _view.RemoveAt(i)
                    If i < _pos Then _pos -= 1
                End If
            Next
        End Sub

        Private Sub Rebuild()
            Dim list As New List(Of DataRowItem)
            For Each row As DataRowItem In _rows
                If _filterExpr Is Nothing OrElse _filterExpr.Eval(Me, row) Then list.Add(row)
            Next
            Dim keys As List(Of KeyValuePair(Of Integer, Boolean)) = SortKeys(_sort)
            If keys.Count > 0 Then
                Dim order As New List(Of Integer)
                For i As Integer = 0 To list.Count - 1
                    order.Add(i)
                Next
                order.Sort(Function(a As Integer, b As Integer)
                               For Each k As KeyValuePair(Of Integer, Boolean) In keys
                                   Dim c As Integer = JetSql.CompareValues(list(a).Values(k.Key), list(b).Values(k.Key), True)
                                   If c <> 0 Then Return If(k.Value, -c, c)
                               Next
                               Return a.CompareTo(b)
                           End Function)
                Dim sorted As New List(Of DataRowItem)
                For Each i As Integer In order
                    sorted.Add(list(i))
                Next
                list = sorted
            End If
            _view = list
        End Sub

        ' "col [ASC|DESC], ..." -> (field index, descending).
        Private Function SortKeys(ByVal text As String) As List(Of KeyValuePair(Of Integer, Boolean))
            Dim keys As New List(Of KeyValuePair(Of Integer, Boolean))
            text = Regex.Replace(If(text, ""), "^\s*ORDER\s+BY\s+", "", RegexOptions.IgnoreCase)
            For Each part As String In text.Split(","c)
                Dim m As Match = Regex.Match(part, "^\s*(\[[^\]]+\]|.+?)(?:\s+(ASC|DESC))?\s*$", RegexOptions.IgnoreCase)
                If part.Trim() = "" OrElse Not m.Success Then Continue For
                keys.Add(New KeyValuePair(Of Integer, Boolean)(FieldIndex(m.Groups(1).Value.Trim().Trim("["c, "]"c), True),
                                                               String.Equals(m.Groups(2).Value, "DESC", StringComparison.OrdinalIgnoreCase)))
            Next
            Return keys
        End Function

        Friend Function FieldIndex(ByVal name As String, ByVal mustExist As Boolean) As Integer
            For i As Integer = 0 To _names.Length - 1
                If String.Equals(_names(i), name, StringComparison.OrdinalIgnoreCase) Then Return i
            Next
            If mustExist Then Throw New COMException(JetSql.MsgNoItem)
            Return -1
        End Function

        Friend ReadOnly Property FieldCount As Integer
            Get
                Return _names.Length
            End Get
        End Property

        Friend Function FieldName(ByVal i As Integer) As String
            Return _names(i)
        End Function

        Friend Function GetValue(ByVal i As Integer) As Object
            Return Current().Values(i)
        End Function

        Friend Sub SetValue(ByVal i As Integer, ByVal value As Object)
            Dim row As DataRowItem = Current()
            row.Values(i) = JetSql.ToKind(value, WriteKind(i))
            row.Changed(i) = True
            _edit = row
        End Sub

        Private Function WriteKind(ByVal i As Integer) As ColKind
            If _table IsNot Nothing Then
                Dim col As KeyValuePair(Of String, ColKind) = Nothing
                If TableColumns().TryGetValue(_names(i), col) Then Return col.Value
            End If
            Return _kinds(i)
        End Function

        ' Column name -> (name as in the table, kind), from the table's declaration.
        Private Function TableColumns() As Dictionary(Of String, KeyValuePair(Of String, ColKind))
            If _tableCols Is Nothing Then
                Dim cols As New Dictionary(Of String, KeyValuePair(Of String, ColKind))(StringComparer.OrdinalIgnoreCase)
                Dim temp As Boolean
                Dim db As SqliteConnection = Conn(temp)
                Try
                    Using cmd As SqliteCommand = db.CreateCommand()
                        cmd.CommandText = "PRAGMA table_info([" & _table & "])"
                        Using r As SqliteDataReader = cmd.ExecuteReader()
                            While r.Read()
                                Dim name As String = Convert.ToString(r("name"))
                                cols(name) = New KeyValuePair(Of String, ColKind)(name, JetSql.KindOf(Convert.ToString(r("type"))))
                            End While
                        End Using
                    End Using
                Finally
                    If temp Then db.Dispose()
                End Try
                _tableCols = cols
            End If
            Return _tableCols
        End Function

        ' Writes the pending edit of the current row (INSERT for a row from AddNew, else UPDATE).
        Private Sub Flush()
            Dim row As DataRowItem = _edit
            If row Is Nothing Then Return
            If _table Is Nothing Then Throw New COMException(JetSql.MsgReadOnly)
            Dim cols As Dictionary(Of String, KeyValuePair(Of String, ColKind)) = TableColumns()
            Dim names As New List(Of String)
            Dim values As New List(Of Object)
            For i As Integer = 0 To _names.Length - 1
                If row.Changed(i) Then
                    Dim col As KeyValuePair(Of String, ColKind) = Nothing
                    If Not cols.TryGetValue(_names(i), col) Then Throw New COMException(JetSql.MsgReadOnly)
                    names.Add("[" & col.Key & "]")
                    values.Add(JetSql.ToDb(row.Values(i)))
                End If
            Next
            Dim temp As Boolean
            Dim db As SqliteConnection = Conn(temp)
            Try
                Using cmd As SqliteCommand = db.CreateCommand()
                    For i As Integer = 0 To values.Count - 1
                        cmd.Parameters.AddWithValue("@p" & i, values(i))
                    Next
                    If row.IsNew Then
                        If names.Count = 0 Then
                            cmd.CommandText = "INSERT INTO [" & _table & "] DEFAULT VALUES"
                        Else
                            Dim ps As New List(Of String)
                            For i As Integer = 0 To names.Count - 1
                                ps.Add("@p" & i)
                            Next
                            cmd.CommandText = "INSERT INTO [" & _table & "] (" & String.Join(", ", names) & ") VALUES (" & String.Join(", ", ps) & ")"
                        End If
                        cmd.ExecuteNonQuery()
                        cmd.Parameters.Clear()
                        cmd.CommandText = "SELECT last_insert_rowid()"
                        row.RowId = Convert.ToInt64(cmd.ExecuteScalar())
                        row.IsNew = False
                        ' Read the stored row back, so defaults and the new key show.
                        cmd.CommandText = _selectFrom & " WHERE rowid = " & row.RowId.ToString(CultureInfo.InvariantCulture)
                        Using r As SqliteDataReader = cmd.ExecuteReader()
                            If r.Read() AndAlso r.FieldCount = _names.Length + 1 Then
                                For i As Integer = 0 To _names.Length - 1
                                    row.Values(i) = JetSql.ReadValue(r, i + 1, _kinds(i))
                                Next
                            End If
                        End Using
                    ElseIf names.Count > 0 Then
                        Dim sets As New List(Of String)
                        For i As Integer = 0 To names.Count - 1
                            sets.Add(names(i) & " = @p" & i)
                        Next
                        cmd.CommandText = "UPDATE [" & _table & "] SET " & String.Join(", ", sets) & " WHERE rowid = " & row.RowId.ToString(CultureInfo.InvariantCulture)
                        cmd.ExecuteNonQuery()
                    End If
                End Using
            Finally
                If temp Then db.Dispose()
            End Try
            Array.Clear(row.Changed, 0, row.Changed.Length)
            _edit = Nothing
        End Sub

        Public Sub AddNew()
            CheckOpen()
            Flush()
            DropDeleted()
            Dim row As New DataRowItem(_names.Length)
            For i As Integer = 0 To _names.Length - 1
                row.Values(i) = DBNull.Value
            Next
            row.IsNew = True
            _rows.Add(row)
            _view.Add(row)
            _pos = _view.Count - 1
            _edit = row
        End Sub

        Public Sub Update()
            CheckOpen()
            Flush()
        End Sub

        ''' <summary>
        ''' The AffectRecords argument is ignored, and only the one pending edit is written. Edits
        ''' are already written on every move, Filter, Sort or Requery, so no batch of changed rows
        ''' builds up as it can in ADO's batch mode.
        ''' </summary>
        Public Sub UpdateBatch(Optional ByVal AffectRecords As AffectEnum = AffectEnum.adAffectAll)
            CheckOpen()
            Flush()
        End Sub

        ''' <summary>
        ''' AffectRecords is ignored, and only the current row is deleted. In ADO, adAffectGroup
        ''' deletes every row that passes the current Filter.
        ''' </summary>
        Public Sub Delete(Optional ByVal AffectRecords As AffectEnum = AffectEnum.adAffectCurrent)
            Dim row As DataRowItem = Current()
            If Not row.IsNew Then
                If _table Is Nothing Then Throw New COMException(JetSql.MsgReadOnly)
                Dim temp As Boolean
                Dim db As SqliteConnection = Conn(temp)
                Try
                    Using cmd As SqliteCommand = db.CreateCommand()
                        cmd.CommandText = "DELETE FROM [" & _table & "] WHERE rowid = " & row.RowId.ToString(CultureInfo.InvariantCulture)
                        cmd.ExecuteNonQuery()
                    End Using
                Finally
                    If temp Then db.Dispose()
                End Try
            End If
            If _edit Is row Then _edit = Nothing
            row.Deleted = True
            _rows.Remove(row)
        End Sub

        Public ReadOnly Property EOF As Boolean
            Get
                CheckOpen()
                Return _view.Count = 0 OrElse _pos >= _view.Count
            End Get
        End Property

        Public ReadOnly Property BOF As Boolean
            Get
                CheckOpen()
                Return _view.Count = 0 OrElse _pos < 0
            End Get
        End Property

        Public ReadOnly Property RecordCount As Integer
            Get
                CheckOpen()
                Dim n As Integer = 0
                For Each row As DataRowItem In _view
                    If Not row.Deleted Then n += 1
                Next
                Return n
            End Get
        End Property

        ''' <summary>1-based position; -1 when empty, -2 at BOF, -3 at EOF (ADO's PositionEnum).</summary>
        Public ReadOnly Property AbsolutePosition As Integer
            Get
                ' ADO also lets AbsolutePosition be set to move the cursor to a row. Here it is
                ' read-only, so moving by position has to go through Move with Start = 1.
                CheckOpen()
                If _view.Count = 0 Then Return -1
                If _pos < 0 Then Return -2
                If _pos >= _view.Count Then Return -3
                Return _pos + 1
            End Get
        End Property

        Public Sub MoveNext()
            CheckOpen()
            Flush()
            If _pos >= _view.Count Then Throw New COMException(JetSql.MsgNoCurrent)
            If _pos >= 0 AndAlso _view(_pos).Deleted Then
                _view.RemoveAt(_pos)
            Else
                _pos += 1
            End If
        End Sub

        Public Sub MoveFirst()
            CheckOpen()
            Flush()
            DropDeleted()
            If _view.Count = 0 Then Throw New COMException(JetSql.MsgNoCurrent)
            _pos = 0
        End Sub

        ''' <summary>Start: 0 the current row (default), 1 the first, 2 the last (ADO's BookmarkEnum).</summary>
        Public Sub Move(ByVal NumRecords As Integer, Optional ByVal Start As Object = Nothing)
            CheckOpen()
            Flush()
            Dim s As Integer = If(Start Is Nothing, 0, Convert.ToInt32(Start))
            If s = 0 AndAlso ((NumRecords > 0 AndAlso _pos >= _view.Count) OrElse (NumRecords < 0 AndAlso _pos < 0)) Then Throw New COMException(JetSql.MsgNoCurrent)
            DropDeleted()
            Dim p As Integer = If(s = 1, 0, If(s = 2, _view.Count - 1, _pos)) + NumRecords
            _pos = Math.Max(-1, Math.Min(_view.Count, p))
        End Sub

        ''' <summary>
        ''' Searches from Start (see Move; default the current row) after skipping SkipRecords rows;
        ''' lands on EOF (forward) or BOF (backward) when nothing matches.
        ''' </summary>
        Public Sub Find(ByVal Criteria As String, Optional ByVal SkipRecords As Integer = 0,
                        Optional ByVal SearchDirection As SearchDirectionEnum = SearchDirectionEnum.adSearchForward,
                        Optional ByVal Start As Object = Nothing)
            CheckOpen()
            Flush()
            DropDeleted()
            ' Criteria go through the full filter parser, so AND, OR and parentheses are accepted
            ' here. ADO's Find takes a single column comparison and raises an error for a compound
            ' criterion.
            Dim expr As FilterExpr = FilterParser.Parse(Criteria, Me)
            Dim s As Integer = If(Start Is Nothing, 0, Convert.ToInt32(Start))
            Dim dir As Integer = If(SearchDirection < 0, -1, 1)
            Dim p As Integer = If(s = 1, 0, If(s = 2, _view.Count - 1, _pos)) + SkipRecords * dir
            While p >= 0 AndAlso p < _view.Count
                If expr.Eval(Me, _view(p)) Then
                    _pos = p
                    Return
                End If
                p += dir
            End While
            _pos = If(dir > 0, _view.Count, -1)
        End Sub

        ''' <summary>An ADO filter string ("f = 'x' AND g > 5", LIKE with * or %); "" or 0 shows all rows.</summary>
        Public Property Filter As Object
            Get
                Return _filter
            End Get
            Set(ByVal value As Object)
                CheckOpen()
                Flush()
                ' A non-string value, including ADO's FilterGroupEnum constants such as
                ' adFilterPendingRecords, is treated as an empty filter and shows every row. An
                ' array of bookmarks behaves the same way. ADO would restrict the view to the
                ' pending, affected or bookmarked rows.
                Dim text As String = If(value Is Nothing OrElse TypeOf value Is String, CStr(value), "")
                _filterExpr = If(String.IsNullOrEmpty(If(text, "").Trim()), Nothing, FilterParser.Parse(text, Me))
                _filter = If(value, "")
                Rebuild()
                _pos = 0
            End Set
        End Property

        ''' <summary>"col [ASC|DESC], ..."; "" keeps the order of the query.</summary>
        Public Property Sort As String
            Get
                Return _sort
            End Get
            Set(ByVal value As String)
                CheckOpen()
                Flush()
                DropDeleted()
                SortKeys(value)
                _sort = If(value, "")
                Rebuild()
                _pos = 0
            End Set
        End Property

        Public ReadOnly Property Fields As Fields
            Get
                If _fields Is Nothing Then _fields = New Fields(Me)
                Return _fields
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal Index As Object) As Field
            Get
                Return Fields.Item(Index)
            End Get
        End Property

        ''' <summary>The rows in view as a DataTable, for DataGridView.DataSource.</summary>
        Public ReadOnly Property DataSource As Object
            Get
                ' ADO's DataSource is a property that is set to bind a data source object. Here it
                ' is read-only and builds a new DataTable on each read, with a numeric suffix
                ' added to repeated column names. Edits made in a bound grid therefore never reach
                ' the recordset or the database.
                CheckOpen()
                Dim t As New DataTable()
                For Each name As String In _names
                    Dim n As String = name
                    Dim k As Integer = 1
                    While t.Columns.Contains(n)
                        k += 1
                        n = name & k
                    End While
                    t.Columns.Add(n, GetType(Object))
                Next
                For Each row As DataRowItem In _view
                    If Not row.Deleted Then t.Rows.Add(CType(row.Values.Clone(), Object()))
                Next
                Return t
            End Get
        End Property
    End Class

    Public Class Recordset
        Inherits RecordsetClass
    End Class

    Public Class Fields
        Private ReadOnly _rs As RecordsetClass
        Private ReadOnly _items As New Dictionary(Of Integer, Field)

        Friend Sub New(ByVal rs As RecordsetClass)
            _rs = rs
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _rs.FieldCount
            End Get
        End Property

        ''' <summary>A name (any case) or a 0-based ordinal.</summary>
        Default Public ReadOnly Property Item(ByVal Index As Object) As Field
            Get
                Dim i As Integer
                If TypeOf Index Is String Then
                    i = _rs.FieldIndex(CStr(Index), True)
                Else
                    i = Convert.ToInt32(Index)
                    If i < 0 OrElse i >= _rs.FieldCount Then Throw New COMException(JetSql.MsgNoItem)
                End If
                If Not _items.ContainsKey(i) Then _items(i) = New Field(_rs, i)
                Return _items(i)
            End Get
        End Property
    End Class

    ''' <summary>A column of the recordset; Value follows the current row.</summary>
    Public Class Field
        Private ReadOnly _rs As RecordsetClass
        Private ReadOnly _i As Integer

        Friend Sub New(ByVal rs As RecordsetClass, ByVal i As Integer)
            _rs = rs
            _i = i
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return _rs.FieldName(_i)
            End Get
        End Property

        Public Property Value As Object
            Get
                Return _rs.GetValue(_i)
            End Get
            Set(ByVal value As Object)
                _rs.SetValue(_i, value)
            End Set
        End Property
    End Class

    Friend Enum ColKind
        Untyped
        Text
        Int
        Dbl
        Dec
        Bool
        Dte
    End Enum

    Friend Class DataRowItem
        Public Values As Object()
        Public Changed As Boolean()
        Public RowId As Long
        Public IsNew As Boolean
        Public Deleted As Boolean

        Public Sub New(ByVal n As Integer)
            ReDim Values(n - 1)
            ReDim Changed(n - 1)
        End Sub
    End Class

    ''' <summary>A parsed ADO filter or Find criterion.</summary>
    Friend MustInherit Class FilterExpr
        Public MustOverride Function Eval(ByVal rs As RecordsetClass, ByVal row As DataRowItem) As Boolean
    End Class

    Friend Class FilterAndOr
        Inherits FilterExpr
        Public Left, Right As FilterExpr
        Public IsOr As Boolean

        Public Overrides Function Eval(ByVal rs As RecordsetClass, ByVal row As DataRowItem) As Boolean
            If IsOr Then Return Left.Eval(rs, row) OrElse Right.Eval(rs, row)
            Return Left.Eval(rs, row) AndAlso Right.Eval(rs, row)
        End Function
    End Class

    Friend Class FilterCompare
        Inherits FilterExpr
        Public Index As Integer
        Public Op As String
        Public Value As Object

        Public Overrides Function Eval(ByVal rs As RecordsetClass, ByVal row As DataRowItem) As Boolean
            Dim v As Object = row.Values(Index)
            If Op = "LIKE" Then
                If v Is DBNull.Value OrElse Value Is DBNull.Value Then Return False
                Return JetSql.LikeRegex(Convert.ToString(Value, CultureInfo.InvariantCulture)).IsMatch(JetSql.TextOf(v))
            End If
            If Value Is DBNull.Value Then
                If Op = "=" Then Return v Is DBNull.Value
                If Op = "<>" Then Return v IsNot DBNull.Value
                Return False
            End If
            If v Is DBNull.Value Then Return False
            Dim c As Integer = JetSql.CompareValues(v, Value, False)
            Select Case Op
                Case "=" : Return c = 0
                Case "<>" : Return c <> 0
                Case "<" : Return c < 0
                Case ">" : Return c > 0
                Case "<=" : Return c <= 0
                Case Else : Return c >= 0
            End Select
        End Function
    End Class

    ''' <summary>field op value {AND|OR ...}, with parentheses; values 'text', #date#, numbers, Null.</summary>
    Friend Class FilterParser
        Private ReadOnly _tokens As New List(Of String)
        Private _i As Integer
        Private ReadOnly _rs As RecordsetClass
        Private Shared ReadOnly TokenRe As New Regex("\s*('(?:[^']|'')*'|#[^#]*#|\[[^\]]*\]|<=|>=|<>|[=<>()]|[^\s=<>()]+)", RegexOptions.Singleline)

        Private Sub New(ByVal text As String, ByVal rs As RecordsetClass)
            _rs = rs
            Dim p As Integer = 0
            While p < text.Length
                Dim m As Match = TokenRe.Match(text, p)
                If Not m.Success OrElse m.Index <> p Then Exit While
                If m.Groups(1).Value <> "" Then _tokens.Add(m.Groups(1).Value)
                p = m.Index + m.Length
                If m.Length = 0 Then Exit While
            End While
        End Sub

        Public Shared Function Parse(ByVal text As String, ByVal rs As RecordsetClass) As FilterExpr
            Dim p As New FilterParser(If(text, ""), rs)
            Dim e As FilterExpr = p.ParseOr()
            If p._i <> p._tokens.Count Then Throw New COMException(JetSql.MsgArgs)
            Return e
        End Function

        Private Function Peek() As String
            Return If(_i < _tokens.Count, _tokens(_i), "")
        End Function

        Private Function [Next]() As String
            If _i >= _tokens.Count Then Throw New COMException(JetSql.MsgArgs)
            _i += 1
            Return _tokens(_i - 1)
        End Function

        ''' <summary>
        ''' AND binds tighter than OR here, and any grouping in parentheses is accepted. ADO's
        ''' Filter gives AND and OR no precedence over each other. It also refuses an OR group
        ''' joined to another clause by AND, such as (a = 1 OR a = 2) AND b = 3, which runs here
        ''' without error.
        ''' </summary>
        Private Function ParseOr() As FilterExpr
            Dim e As FilterExpr = ParseAnd()
            While String.Equals(Peek(), "OR", StringComparison.OrdinalIgnoreCase)
                [Next]()
                e = New FilterAndOr With {.Left = e, .Right = ParseAnd(), .IsOr = True}
            End While
            Return e
        End Function

        Private Function ParseAnd() As FilterExpr
            Dim e As FilterExpr = ParseTerm()
            While String.Equals(Peek(), "AND", StringComparison.OrdinalIgnoreCase)
                [Next]()
                e = New FilterAndOr With {.Left = e, .Right = ParseTerm()}
            End While
            Return e
        End Function

        Private Function ParseTerm() As FilterExpr
            If Peek() = "(" Then
                [Next]()
                Dim e As FilterExpr = ParseOr()
                If [Next]() <> ")" Then Throw New COMException(JetSql.MsgArgs)
                Return e
            End If
            Dim name As String = [Next]().Trim("["c, "]"c)
            Dim op As String = [Next]().ToUpperInvariant()
            If op = "NOT" AndAlso String.Equals(Peek(), "LIKE", StringComparison.OrdinalIgnoreCase) Then Throw New COMException(JetSql.MsgArgs)
            If Array.IndexOf(New String() {"=", "<>", "<", ">", "<=", ">=", "LIKE"}, op) < 0 Then Throw New COMException(JetSql.MsgArgs)
            Return New FilterCompare With {.Index = _rs.FieldIndex(name, True), .Op = op, .Value = ValueOf([Next]())}
        End Function

        Private Shared Function ValueOf(ByVal t As String) As Object
            If t.Length >= 2 AndAlso t.StartsWith("'") AndAlso t.EndsWith("'") Then Return t.Substring(1, t.Length - 2).Replace("''", "'")
            If t.Length >= 2 AndAlso t.StartsWith("#") AndAlso t.EndsWith("#") Then
                Dim d As DateTime
                If JetSql.ParseJetDate(t.Substring(1, t.Length - 2), d) Then Return d
                Throw New COMException(JetSql.MsgArgs)
            End If
            If String.Equals(t, "NULL", StringComparison.OrdinalIgnoreCase) Then Return DBNull.Value
            Dim x As Double
            ' Only plain invariant numbers become numbers. A currency form such as $50.00, which
            ' ADO's Filter accepts as a number, is kept as text. It then compares as text against
            ' numeric columns when CompareValues cannot read it as a number.
            If Double.TryParse(t, NumberStyles.Float, CultureInfo.InvariantCulture, x) Then Return x
            Return t
        End Function
    End Class

    ''' <summary>Connection strings, Jet SQL and value conversions (see the top of this file).</summary>
    Friend Module JetSql
        ''' <summary>
        ''' These are ADO's own message texts, but each COMException here is built from the message
        ''' alone. Its error code is therefore the generic E_FAIL, not ADO's own number, such as
        ''' 3704 for an object that is closed. Code that tests the error number will not see ADO's
        ''' values.
        ''' </summary>
        Public Const MsgClosed As String = "Operation is not allowed when the object is closed."
        Public Const MsgOpen As String = "Operation is not allowed when the object is open."
        Public Const MsgNoCurrent As String = "Either BOF or EOF is True, or the current record has been deleted. Requested operation requires a current record."
        Public Const MsgNoItem As String = "Item cannot be found in the collection corresponding to the requested name or ordinal."
        Public Const MsgReadOnly As String = "Insufficient base table information for updating or refreshing."
        Public Const MsgArgs As String = "Arguments are of the wrong type, are out of acceptable range, or are in conflict with one another."
        Public Const MsgConvert As String = "Multiple-step operation generated errors. Check each status value."

        Private ReadOnly DataSourceRe As New Regex("data\s+source\s*=\s*(""[^""]*""|'[^']*'|[^;]*)", RegexOptions.IgnoreCase)
        Private ReadOnly JetOptionRe As New Regex("\s+Jet\s+OLEDB:.*$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)

        ''' <summary>The file named by "data source=" (to ";" or to a following " Jet OLEDB:" option).</summary>
        Public Function DataSourceOf(ByVal connStr As String) As String
            Dim m As Match = DataSourceRe.Match(If(connStr, ""))
            Dim path As String = If(m.Success, m.Groups(1).Value, "")
            path = JetOptionRe.Replace(path, "").Trim().Trim(""""c, "'"c)
            If System.IO.Path.DirectorySeparatorChar = "/"c Then path = path.Replace("\"c, "/"c)
            Return path
        End Function

        ''' <summary>Opens an existing SQLite file; a missing file is an error, as with Jet.</summary>
        Public Function OpenFile(ByVal path As String) As SqliteConnection
            Dim b As New SqliteConnectionStringBuilder()
            b.DataSource = path
            b.FailIfMissing = True
            Dim c As New SqliteConnection(b.ConnectionString)
            c.Open()
            Return c
        End Function

        ' ---- SQL ----

        Private ReadOnly DeleteFromRe As New Regex("^(\s*DELETE)\s+(?:\*|\x01\d+\x02(?:\.\*)?|[\w.]+(?:\.\*)?)\s+(FROM\b)", RegexOptions.IgnoreCase)
        Private ReadOnly TopRe As New Regex("^(\s*SELECT\s+(?:DISTINCT\s+)?)TOP\s+(\d+)\s+", RegexOptions.IgnoreCase)
        Private ReadOnly LikeRe As New Regex("\bLIKE\s*\x01(\d+)\x02", RegexOptions.IgnoreCase)
        Private ReadOnly IsNullRe As New Regex("\bISNULL\s*\(", RegexOptions.IgnoreCase)

        ''' <summary>Jet SQL to SQLite SQL (the forms listed at the top of this file).</summary>
        Public Function Rewrite(ByVal sql As String) As String
            If sql Is Nothing Then Return ""
            ' Literals are lifted out first, so the code rewrites below never touch their text.
            Dim lits As New List(Of String)
            Dim isText As New List(Of Boolean)
            Dim code As New StringBuilder()
            Dim i As Integer = 0
            While i < sql.Length
                Dim c As Char = sql(i)
                If c = "'"c OrElse c = """"c Then
                    Dim sb As New StringBuilder()
                    Dim j As Integer = i + 1
                    While j < sql.Length
                        If sql(j) = c Then
                            If j + 1 < sql.Length AndAlso sql(j + 1) = c Then
                                sb.Append(c)
                                j += 2
                                Continue While
                            End If
                            Exit While
                        End If
                        sb.Append(sql(j))
                        j += 1
                    End While
                    code.Append(ChrW(1) & lits.Count & ChrW(2))
                    lits.Add(sb.ToString())
                    isText.Add(True)
                    i = j + 1
                ElseIf c = "["c AndAlso sql.IndexOf("]"c, i) > 0 Then
                    Dim j As Integer = sql.IndexOf("]"c, i)
                    code.Append(ChrW(1) & lits.Count & ChrW(2))
                    lits.Add(sql.Substring(i, j - i + 1))
                    isText.Add(False)
                    i = j + 1
                ElseIf c = "#"c AndAlso sql.IndexOf("#"c, i + 1) > 0 Then
                    Dim j As Integer = sql.IndexOf("#"c, i + 1)
                    Dim d As DateTime
                    If ParseJetDate(sql.Substring(i + 1, j - i - 1), d) Then
                        code.Append(ChrW(1) & lits.Count & ChrW(2))
                        lits.Add(DateText(d))
                        isText.Add(True)
                        i = j + 1
                    Else
                        code.Append(c)
                        i += 1
                    End If
                Else
                    code.Append(c)
                    i += 1
                End If
            End While

            Dim s As String = code.ToString()
            s = DeleteFromRe.Replace(s, "$1 $2")
            Dim top As Match = TopRe.Match(s)
            If top.Success Then
                s = TopRe.Replace(s, "$1").TrimEnd()
                Dim semi As Boolean = s.EndsWith(";")
                If semi Then s = s.Substring(0, s.Length - 1)
                s &= " LIMIT " & top.Groups(2).Value & If(semi, ";", "")
            End If
            s = Regex.Replace(s, "\bMSysObjects\b", "sqlite_master", RegexOptions.IgnoreCase)
            s = Regex.Replace(s, "\bCDate\s*\(", "(", RegexOptions.IgnoreCase)
            ' ISNULL(x) -> ((x) IS NULL)
            Dim m As Match = IsNullRe.Match(s)
            While m.Success
                Dim depth As Integer = 1
                Dim k As Integer = m.Index + m.Length
                While k < s.Length AndAlso depth > 0
                    If s(k) = "("c Then depth += 1
                    If s(k) = ")"c Then depth -= 1
                    k += 1
                End While
                If depth <> 0 Then Exit While
                s = s.Substring(0, m.Index) & "((" & s.Substring(m.Index + m.Length, k - 1 - m.Index - m.Length) & ") IS NULL)" & s.Substring(k)
                m = IsNullRe.Match(s)
            End While
            Dim isLike As New HashSet(Of Integer)
            For Each lm As Match In LikeRe.Matches(s)
                isLike.Add(Integer.Parse(lm.Groups(1).Value, CultureInfo.InvariantCulture))
            Next

            Return Regex.Replace(s, "\x01(\d+)\x02",
                Function(pm As Match) As String
                    Dim n As Integer = Integer.Parse(pm.Groups(1).Value, CultureInfo.InvariantCulture)
                    If Not isText(n) Then Return lits(n)
                    Dim t As String = lits(n)
                    If isLike.Contains(n) Then
                        t = t.Replace("*"c, "%"c).Replace("?"c, "_"c)
                    Else
                        Dim d As DateTime
                        If IsDateText(t) AndAlso ParseDate(t, d) Then t = DateText(d)
                    End If
                    Return "'" & t.Replace("'", "''") & "'"
                End Function)
        End Function

        ' ---- dates ----

        Private ReadOnly YearFirstRe As New Regex("^(\d{4})[-/.](\d{1,2})[-/.](\d{1,2})(?:[ T]+(\d{1,2}):(\d{1,2})(?::(\d{1,2})(?:\.\d+)?)?(?:\s*([AaPp])[Mm])?)?$")
        Private ReadOnly OtherDateRe As New Regex("^\d{1,2}[-/.]\d{1,2}[-/.]\d{4}(?:\s+\d{1,2}:\d{1,2}(?::\d{1,2})?(?:\s*[AaPp][Mm])?)?$")
        Private ReadOnly TimeOnlyRe As New Regex("^(\d{1,2}):(\d{2})(?::(\d{2}))?$")
        Private ReadOnly CanonicalFormats As String() = {"yyyy-MM-dd", "yyyy-MM-dd HH:mm:ss"}

        ''' <summary>The stored form: yyyy-MM-dd[ HH:mm:ss], or HH:mm:ss for a time without date.</summary>
        Public Function DateText(ByVal d As DateTime) As String
            If d.Date = DateTime.MinValue.Date Then Return d.ToString("HH:mm:ss", CultureInfo.InvariantCulture)
            If d.TimeOfDay = TimeSpan.Zero Then Return d.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)
            Return d.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
        End Function

        ''' <summary>Text that is one whole date (year first, or day/month first with a 4-digit year).</summary>
        Public Function IsDateText(ByVal s As String) As Boolean
            s = s.Trim()
            Return YearFirstRe.IsMatch(s) OrElse OtherDateRe.IsMatch(s)
        End Function

        ''' <summary>A date or time in text: year-first forms and times directly, others in the current culture.</summary>
        Public Function ParseDate(ByVal s As String, ByRef d As DateTime) As Boolean
            s = s.Trim()
            If DateTime.TryParseExact(s, CanonicalFormats, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return True
            Dim m As Match = TimeOnlyRe.Match(s)
            If m.Success Then Return TryMake(1, 1, 1, m.Groups(1).Value, m.Groups(2).Value, m.Groups(3).Value, "", d)
            m = YearFirstRe.Match(s)
            If m.Success Then Return TryMake(CInt(m.Groups(1).Value), CInt(m.Groups(2).Value), CInt(m.Groups(3).Value),
                                             m.Groups(4).Value, m.Groups(5).Value, m.Groups(6).Value, m.Groups(7).Value, d)
            Return DateTime.TryParse(s, CultureInfo.CurrentCulture, DateTimeStyles.AllowWhiteSpaces, d) OrElse
                   DateTime.TryParse(s, CultureInfo.InvariantCulture, DateTimeStyles.AllowWhiteSpaces, d)
        End Function

        ''' <summary>A Jet #...# literal: year first, else month/day/year as Jet reads it, else the current culture.</summary>
        Public Function ParseJetDate(ByVal s As String, ByRef d As DateTime) As Boolean
            s = s.Trim()
            If s = "" Then Return False
            If YearFirstRe.IsMatch(s) OrElse TimeOnlyRe.IsMatch(s) Then Return ParseDate(s, d)
            If Not Regex.IsMatch(s, "^[\d/.: -]+(?:[AaPp][Mm])?$") Then Return False
            Return DateTime.TryParse(s, CultureInfo.InvariantCulture, DateTimeStyles.AllowWhiteSpaces, d) OrElse
                   DateTime.TryParse(s, CultureInfo.CurrentCulture, DateTimeStyles.AllowWhiteSpaces, d)
        End Function

        Private Function TryMake(ByVal y As Integer, ByVal mo As Integer, ByVal dd As Integer, ByVal h As String, ByVal mi As String, ByVal se As String, ByVal ampm As String, ByRef d As DateTime) As Boolean
            Dim hh As Integer = If(h = "", 0, CInt(h))
            If ampm <> "" Then
                If hh > 12 Then Return False
                hh = (hh Mod 12) + If(ampm.ToUpperInvariant() = "P", 12, 0)
            End If
            Dim mm As Integer = If(mi = "", 0, CInt(mi))
            Dim ss As Integer = If(se = "", 0, CInt(se))
            If mo < 1 OrElse mo > 12 OrElse dd < 1 OrElse dd > DateTime.DaysInMonth(Math.Max(1, Math.Min(9999, y)), mo) OrElse
               y < 1 OrElse y > 9999 OrElse hh > 23 OrElse mm > 59 OrElse ss > 59 Then Return False
            d = New DateTime(y, mo, dd, hh, mm, ss)
            Return True
        End Function

        ' ---- values ----

        ''' <summary>The kind of a declared column type (SQLite's decltype).</summary>
        Public Function KindOf(ByVal declType As String) As ColKind
            Dim t As String = If(declType, "").ToUpperInvariant()
            If t = "" Then Return ColKind.Untyped
            For Each w As String In {"CHAR", "TEXT", "CLOB", "MEMO", "NOTE", "STRING"}
                If t.Contains(w) Then Return ColKind.Text
            Next
            For Each w As String In {"BOOL", "BIT", "YESNO", "LOGICAL"}
                If t.Contains(w) Then Return ColKind.Bool
            Next
            If t.Contains("DATE") OrElse t.Contains("TIME") Then Return ColKind.Dte
            For Each w As String In {"INT", "COUNTER", "AUTOINC", "LONG", "BYTE", "IDENTITY"}
                If t.Contains(w) Then Return ColKind.Int
            Next
            For Each w As String In {"REAL", "FLOA", "DOUB", "SINGLE"}
                If t.Contains(w) Then Return ColKind.Dbl
            Next
            For Each w As String In {"DEC", "NUMERIC", "MONEY", "CURRENCY"}
                If t.Contains(w) Then Return ColKind.Dec
            Next
            Return ColKind.Untyped
        End Function

        ' Mono.Data.Sqlite converts by declared type (REAL becomes Single, bad text becomes 0); the
        ' typed getters only check the stored class, so the stored value is taken from them.
        Private Function Stored(ByVal r As SqliteDataReader, ByVal i As Integer, ByVal kind As ColKind) As Object
            If kind = ColKind.Untyped Then Return r.GetValue(i)
            Dim order As Integer()
            Select Case kind
                Case ColKind.Int, ColKind.Bool : order = {1, 2, 0}
                Case ColKind.Dbl, ColKind.Dec : order = {2, 0}
                Case Else : order = {0, 1, 2}
            End Select
            For Each g As Integer In order
                Try
                    Select Case g
                        Case 0 : Return r.GetString(i)
                        Case 1 : Return r.GetInt64(i)
                        Case Else : Return r.GetDouble(i)
                    End Select
                Catch ex As InvalidCastException
                Catch ex As FormatException
                End Try
            Next
            Return r.GetValue(i)
        End Function

        ''' <summary>A result value as ADO with Jet gives it (see the top of this file).</summary>
        Public Function ReadValue(ByVal r As SqliteDataReader, ByVal i As Integer, ByVal kind As ColKind) As Object
            If r.IsDBNull(i) Then Return If(kind = ColKind.Bool, CObj(False), DBNull.Value)
            Dim v As Object = Stored(r, i, kind)
            Dim s As String = TryCast(v, String)
            Dim d As DateTime
            Dim x As Double
            Select Case kind
                Case ColKind.Text
                    Return If(s, Convert.ToString(v, CultureInfo.InvariantCulture))
                Case ColKind.Int
                    If TypeOf v Is Long Then Return IntOf(CLng(v))
                    Dim l As Long
                    If s IsNot Nothing AndAlso Long.TryParse(s, NumberStyles.Integer, CultureInfo.InvariantCulture, l) Then Return IntOf(l)
                    Return v
                Case ColKind.Dbl
                    If s Is Nothing Then Return Convert.ToDouble(v, CultureInfo.InvariantCulture)
                    If Double.TryParse(s, NumberStyles.Float, CultureInfo.InvariantCulture, x) Then Return x
                    Return s
                Case ColKind.Dec
                    If s Is Nothing Then Return Convert.ToDecimal(v, CultureInfo.InvariantCulture)
                    Dim m As Decimal
                    If Decimal.TryParse(s, NumberStyles.Float, CultureInfo.InvariantCulture, m) Then Return m
                    Return s
                Case ColKind.Bool
                    If s Is Nothing Then Return Convert.ToDouble(v, CultureInfo.InvariantCulture) <> 0
                    Dim b As Boolean
                    If TryBool(s, b) Then Return b
                    Return s
                Case ColKind.Dte
                    If s IsNot Nothing AndAlso ParseDate(s, d) Then Return d
                    Return v
                Case Else
                    If TypeOf v Is Long Then Return IntOf(CLng(v))
                    If s IsNot Nothing AndAlso DateTime.TryParseExact(s, CanonicalFormats, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return d
                    Return v
            End Select
        End Function

        Private Function IntOf(ByVal l As Long) As Object
            If l >= Integer.MinValue AndAlso l <= Integer.MaxValue Then Return CInt(l)
            Return l
        End Function

        Private Function TryBool(ByVal s As String, ByRef b As Boolean) As Boolean
            Select Case s.Trim().ToUpperInvariant()
                Case "TRUE", "YES", "ON" : b = True
                Case "FALSE", "NO", "OFF" : b = False
                Case Else
                    Dim x As Double
                    If Not Double.TryParse(s, NumberStyles.Float, CultureInfo.InvariantCulture, x) Then Return False
                    b = x <> 0
            End Select
            Return True
        End Function

        Private Function TryNumber(ByVal v As Object, ByRef x As Double) As Boolean
            If TypeOf v Is Boolean Then
                x = If(CBool(v), -1, 0)
                Return True
            End If
            If TypeOf v Is String Then
                Dim s As String = CStr(v)
                Return Double.TryParse(s, NumberStyles.Float Or NumberStyles.AllowThousands, CultureInfo.CurrentCulture, x) OrElse
                       Double.TryParse(s, NumberStyles.Float, CultureInfo.InvariantCulture, x)
            End If
            If TypeOf v Is DateTime OrElse TypeOf v Is Byte() Then Return False
            Try
                x = Convert.ToDouble(v, CultureInfo.InvariantCulture)
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>A value given to Field.Value, converted to the column's kind as Jet would store it.</summary>
        Public Function ToKind(ByVal v As Object, ByVal kind As ColKind) As Object
            If v Is Nothing OrElse v Is DBNull.Value Then Return DBNull.Value
            Dim s As String = TryCast(v, String)
            Dim x As Double
            Dim d As DateTime
            Select Case kind
                Case ColKind.Text
                    If TypeOf v Is DateTime Then Return DateText(CDate(v))
                    If s IsNot Nothing AndAlso IsDateText(s) AndAlso ParseDate(s, d) Then Return DateText(d)
                    Return If(s, Convert.ToString(v, CultureInfo.InvariantCulture))
                Case ColKind.Int, ColKind.Dbl, ColKind.Dec
                    If s IsNot Nothing AndAlso s.Trim() = "" Then Return DBNull.Value
                    If Not TryNumber(v, x) Then Throw New COMException(MsgConvert)
                    If kind = ColKind.Int Then Return IntOf(CLng(Math.Round(x, MidpointRounding.ToEven)))
                    If kind = ColKind.Dec Then Return CDec(x)
                    Return x
                Case ColKind.Bool
                    If TypeOf v Is Boolean Then Return v
                    If s IsNot Nothing Then
                        Dim b As Boolean
                        If s.Trim() = "" Then Return DBNull.Value
                        If TryBool(s, b) Then Return b
                        Throw New COMException(MsgConvert)
                    End If
                    If Not TryNumber(v, x) Then Throw New COMException(MsgConvert)
                    Return x <> 0
                Case ColKind.Dte
                    If TypeOf v Is DateTime Then Return v
                    If s IsNot Nothing Then
                        If s.Trim() = "" Then Return DBNull.Value
                        If ParseDate(s, d) Then Return d
                        Throw New COMException(MsgConvert)
                    End If
                    If Not TryNumber(v, x) Then Throw New COMException(MsgConvert)
                    Return DateTime.FromOADate(x)
                Case Else
                    Return v
            End Select
        End Function

        ''' <summary>A row value as SQLite stores it (dates as text, booleans 1/0).</summary>
        Public Function ToDb(ByVal v As Object) As Object
            If v Is Nothing OrElse v Is DBNull.Value Then Return DBNull.Value
            If TypeOf v Is DateTime Then Return DateText(CDate(v))
            If TypeOf v Is Boolean Then Return If(CBool(v), 1L, 0L)
            If TypeOf v Is Decimal OrElse TypeOf v Is Single Then Return Convert.ToDouble(v, CultureInfo.InvariantCulture)
            If TypeOf v Is Integer OrElse TypeOf v Is Short OrElse TypeOf v Is Byte Then Return Convert.ToInt64(v, CultureInfo.InvariantCulture)
            If TypeOf v Is Long OrElse TypeOf v Is Double OrElse TypeOf v Is String OrElse TypeOf v Is Byte() Then Return v
            Return Convert.ToString(v, CultureInfo.InvariantCulture)
        End Function

        Public Function TextOf(ByVal v As Object) As String
            If TypeOf v Is DateTime Then Return DateText(CDate(v))
            Return Convert.ToString(v, CultureInfo.InvariantCulture)
        End Function

        ''' <summary>Orders two values for Sort (nulls first) and for Filter/Find comparisons.</summary>
        Public Function CompareValues(ByVal a As Object, ByVal b As Object, ByVal forSort As Boolean) As Integer
            Dim an As Boolean = a Is Nothing OrElse a Is DBNull.Value
            Dim bn As Boolean = b Is Nothing OrElse b Is DBNull.Value
            If an OrElse bn Then Return If(an, 0, 1) - If(bn, 0, 1)
            If TypeOf a Is Boolean OrElse TypeOf b Is Boolean Then
                Dim x, y As Boolean
                If ToBool(a, x) AndAlso ToBool(b, y) Then Return If(x, 1, 0).CompareTo(If(y, 1, 0))
            End If
            If TypeOf a Is DateTime OrElse TypeOf b Is DateTime Then
                Dim x, y As DateTime
                If ToDate(a, x) AndAlso ToDate(b, y) Then Return x.CompareTo(y)
            End If
            If Not TypeOf a Is String OrElse Not TypeOf b Is String Then
                Dim x, y As Double
                If TryNumber(a, x) AndAlso TryNumber(b, y) Then Return x.CompareTo(y)
            End If
            If forSort Then Return String.Compare(TextOf(a), TextOf(b), True, CultureInfo.CurrentCulture)
            Return String.Compare(TextOf(a), TextOf(b), StringComparison.OrdinalIgnoreCase)
        End Function

        Private Function ToBool(ByVal v As Object, ByRef b As Boolean) As Boolean
            If TypeOf v Is Boolean Then
                b = CBool(v)
                Return True
            End If
            Return TryBool(TextOf(v), b)
        End Function

        Private Function ToDate(ByVal v As Object, ByRef d As DateTime) As Boolean
            If TypeOf v Is DateTime Then
                d = CDate(v)
                Return True
            End If
            Return TypeOf v Is String AndAlso ParseDate(CStr(v), d)
        End Function

        ''' <summary>An ADO LIKE pattern (* or % for any text, _ or ? for one character), case-insensitive.</summary>
        Public Function LikeRegex(ByVal pattern As String) As Regex
            Dim sb As New StringBuilder("^")
            For Each c As Char In pattern
                Select Case c
                    Case "*"c, "%"c : sb.Append(".*")
                    Case "?"c, "_"c : sb.Append(".")
                    Case Else : sb.Append(Regex.Escape(c.ToString()))
                End Select
            Next
            Return New Regex(sb.Append("$").ToString(), RegexOptions.IgnoreCase Or RegexOptions.Singleline)
        End Function
    End Module
End Namespace

Namespace JRO
    Public Class JetEngine
        ''' <summary>Writes a compacted copy of the source file to the destination file (VACUUM INTO).</summary>
        Public Sub CompactDatabase(ByVal SourceConnection As String, ByVal Destconnection As String)
            ' Only the data source paths of the two connection strings are used. Provider,
            ' password, encryption and engine-type options are dropped, so the copy has no
            ' password and keeps the source's SQLite format. JRO would apply those options to the
            ' compacted file.
            Dim dest As String = ADODB.JetSql.DataSourceOf(Destconnection)
            Using db As SqliteConnection = ADODB.JetSql.OpenFile(ADODB.JetSql.DataSourceOf(SourceConnection))
                Using cmd As SqliteCommand = db.CreateCommand()
                    cmd.CommandText = "VACUUM INTO '" & dest.Replace("'", "''") & "'"
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        End Sub
    End Class
End Namespace
