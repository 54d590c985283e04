Imports System.Reflection

' The tests share one program (its forms, default instances and database file): they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Helpers the part tests share: a form's controls and routines by the names its code uses, the
' program's default form instances (My.Forms), and a fresh database for each test (FreshDatabase).
Friend Module TestForms
    Private Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic

    ' A control or field of a form, by the name its code uses.
    Public Function Ctl(ByVal frm As Object, ByVal name As String) As Object
        Dim p As PropertyInfo = frm.GetType().GetProperty(name, Flags)
        If p IsNot Nothing Then Return p.GetValue(frm, Nothing)
        Return frm.GetType().GetField(name, Flags).GetValue(frm)
    End Function

    Public Function TextOf(ByVal frm As Object, ByVal name As String) As String
        Return CType(Ctl(frm, name), Control).Text
    End Function

    Public Sub SetText(ByVal frm As Object, ByVal name As String, ByVal text As String)
        CType(Ctl(frm, name), Control).Text = text
    End Sub

    Public Sub Check(ByVal frm As Object, ByVal name As String)
        Dim c As Object = Ctl(frm, name)
        If TypeOf c Is RadioButton Then CType(c, RadioButton).Checked = True Else CType(c, CheckBox).Checked = True
    End Sub

    Public Sub Click(ByVal frm As Object, ByVal name As String)
        Dim c As Object = Ctl(frm, name)
        If TypeOf c Is ToolStripItem Then CType(c, ToolStripItem).PerformClick() Else CType(c, Button).PerformClick()
    End Sub

    ' A routine of the form (private ones included), by its name and number of arguments.
    Public Function Run(ByVal frm As Object, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Dim m As MethodInfo = frm.GetType().GetMethods(Flags).First(Function(x) x.Name = name AndAlso x.GetParameters().Length = args.Length)
        Return m.Invoke(frm, args)
    End Function

    Public Function Grid(ByVal frm As Object, ByVal name As String) As DataGridView
        Return CType(Ctl(frm, name), DataGridView)
    End Function

    Public Function Cell(ByVal frm As Object, ByVal grid As String, ByVal row As Integer, ByVal col As Integer) As Object
        Return CType(Ctl(frm, grid), DataGridView).Rows(row).Cells(col).Value
    End Function

    ' The grid as rows of cell texts, the header row first.
    Public Function Cells(ByVal frm As Object, ByVal name As String) As List(Of String())
        Dim g As DataGridView = Grid(frm, name)
        Dim rows As New List(Of String())
        rows.Add(g.Columns.Cast(Of DataGridViewColumn)().Select(Function(c) CStr(c.HeaderCell.Value & "")).ToArray())
        For Each r As DataGridViewRow In g.Rows
            rows.Add(r.Cells.Cast(Of DataGridViewCell)().Select(Function(c) CStr(c.Value & "")).ToArray())
        Next
        Return rows
    End Function

    ' The form's default instance (My.Forms), which the program's own code opens and calls.
    Public Function DefaultForm(Of T As Form)() As T
        Dim myProject As Type = GetType(VALLERIA.Frm_Main).Assembly.GetType("VALLERIA.My.MyProject")
        Dim forms As Object = myProject.GetProperty("Forms", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing, Nothing)
        Return CType(forms.GetType().GetProperty(GetType(T).Name).GetValue(forms, Nothing), T)
    End Function

    ' Lets the forms' timers run until the condition holds (at most seconds).
    Public Function WaitFor(ByVal condition As Func(Of Boolean), ByVal seconds As Integer) As Boolean
        Dim until As Date = Now.AddSeconds(seconds)
        Do While Not condition() AndAlso Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return condition()
    End Function
End Module

' The database the tests run on. Each test gets <test folder>\DB\HKSDB.jaltazo made
' afresh from the schema the build ships beside it (DB\HKSDB.sql), and the program's database path
' (clsDatabaseLink.MainDbPath, the file every link opens) is pointed at it, as the program points it
' at AppPath & DbFolder & DbName & DbExtension (under the test host, Application.StartupPath is the
' host's folder, not the test folder). Each data object of the program (GlobalDefinitions) keeps a
' connection of its own; all are closed first, so that each opens the fresh file. Message boxes the
' code shows are answered and recorded. After each test every window it left open is closed.
Public MustInherit Class FreshDatabase
    Implements IDisposable
    Protected Shared ReadOnly DbFolder As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "DB")
    Protected Shared ReadOnly DbFile As String = IO.Path.Combine(DbFolder, "HKSDB.jaltazo")

    Protected ReadOnly Messages As New List(Of String)
    ' Message boxes whose text holds one of these are answered No.
    Protected ReadOnly NoTo As New List(Of String)
    ' Actions for windows (by name) that the code shows modally, run once each while shown.
    Protected ReadOnly WhenShown As New Dictionary(Of String, Action(Of Form))

    Protected Sub New()
        For Each f As FieldInfo In GetType(SharedState.GlobalDefinitions).GetFields(BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic)
            Dim link As clsDatabaseLink = TryCast(f.GetValue(Nothing), clsDatabaseLink)
            If link IsNot Nothing Then link.DbApiDisconnect()
        Next
        If IO.File.Exists(DbFile) Then IO.File.Delete(DbFile)
        Dim sqlite As Assembly = Assembly.Load("Mono.Data.Sqlite, Version=4.0.0.0, Culture=neutral, PublicKeyToken=0738eb9f132ed756")
        Dim conn As Object = Activator.CreateInstance(sqlite.GetType("Mono.Data.Sqlite.SqliteConnection"), "Data Source=" & DbFile)
        conn.Open()
        Dim cmd As Object = conn.CreateCommand()
        cmd.CommandText = IO.File.ReadAllText(IO.Path.Combine(DbFolder, "HKSDB.sql"))
        cmd.ExecuteNonQuery()
        cmd.Dispose()
        conn.Close()
        conn.Dispose()
        clsDatabaseLink.MainDbPath = DbFile
        clsDatabaseLink.LuJingText = DbFile
    End Sub

    ' Runs the action; every message box it shows is recorded (its text) and answered with OK/Yes
    ' (No where NoTo says so), and the windows of WhenShown get their actions.
    Protected Sub Answering(ByVal action As Action)
        Answer(Messages, NoTo, WhenShown, action)
    End Sub

    Private Shared Sub Answer(ByVal messages As List(Of String), ByVal noTo As List(Of String), ByVal whenShown As Dictionary(Of String, Action(Of Form)), ByVal action As Action)
        Dim done As New HashSet(Of Form)
        Dim answer As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler answer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                        If f.GetType().Name = "MessageBoxForm" Then
                                            Dim field As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                                            Dim text As String = If(field Is Nothing, f.Text, CStr(field.GetValue(f)))
                                            messages.Add(text)
                                            Dim no As Boolean = noTo.Any(Function(q) text.Contains(q))
                                            Dim b As Button = f.Controls.OfType(Of Button)().FirstOrDefault(Function(x) If(no, x.DialogResult = DialogResult.No, x.DialogResult = DialogResult.OK OrElse x.DialogResult = DialogResult.Yes))
                                            If b IsNot Nothing Then b.PerformClick() Else f.Close()
                                        ElseIf whenShown.ContainsKey(f.Name) AndAlso f.Visible AndAlso Not done.Contains(f) Then
                                            done.Add(f)
                                            Dim act As Action(Of Form) = whenShown(f.Name)
                                            Dim shown As Form = f
                                            f.BeginInvoke(New MethodInvoker(Sub() act(shown)))
                                        End If
                                    Next
                                End Sub
        answer.Start()
        Try
            action()
        Finally
            answer.Stop()
            answer.Dispose()
        End Try
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Answering(Sub()
                      For Each f As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.GetType().Name <> "MessageBoxForm").ToList()
                          Try
                              f.Close()
                              f.Dispose()
                          Catch ex As Exception
                          End Try
                      Next
                  End Sub)
    End Sub

    ' One value of the first row a query returns, read through the program's database object; a
    ' query the program refuses (its message box) fails the test.
    Protected Shared Function Scalar(ByVal sql As String) As Object
        Dim link As clsDatabaseLink = SharedState.GlobalDefinitions.DatabaseLink
        Dim value As Object = Nothing
        Unattended(sql, Sub()
                            Dim rs As ADODB.Recordset = link.QueryExt(sql)
                            If Not rs.EOF Then value = rs.Fields(0).Value
                            rs.Close()
                            link.DbDisconnect()
                        End Sub)
        Return value
    End Function

    Protected Shared Sub Execute(ByVal sql As String)
        Unattended(sql, Sub() SharedState.GlobalDefinitions.DatabaseLink.SqlExt(sql))
    End Sub

    Private Shared Sub Unattended(ByVal sql As String, ByVal action As Action)
        Dim errors As New List(Of String)
        Answer(errors, New List(Of String), New Dictionary(Of String, Action(Of Form)), action)
        If errors.Count > 0 Then Throw New InvalidOperationException(sql & ": " & String.Join(" / ", errors))
    End Sub
End Class
