Imports System.Reflection

' The database the data-class tests run on. Each test gets <test folder>\DB\HKSDB.jaltazo made
' afresh from the schema the build ships beside it (DB\HKSDB.sql), and the program's database path
' (clsDatabaseLink.MainDbPath, the file every link opens) is pointed at it, as the program points it
' at AppPath & DbFolder & DbName & DbExtension (under the test host, Application.StartupPath is the
' host's folder, not the test folder). Each data object of the program (GlobalDefinitions) keeps a
' connection of its own; all are closed first, so that each opens the fresh file. Message boxes the
' code shows are answered and recorded.
Public MustInherit Class FreshDatabase
    Protected Shared ReadOnly DbFolder As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "DB")
    Protected Shared ReadOnly DbFile As String = IO.Path.Combine(DbFolder, "HKSDB.jaltazo")

    Protected ReadOnly Messages As New List(Of String)

    Protected Sub New()
        For Each f As FieldInfo In GetType(cV0f4diHATHKN6iuuF.GlobalDefinitions).GetFields(BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic)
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

    ' Runs the action; every message box it shows is recorded (its text) and answered with OK/Yes.
    Protected Sub Answering(ByVal action As Action)
        Dim answer As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler answer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                        If f.GetType().Name = "MessageBoxForm" Then
                                            Dim text As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                                            Messages.Add(If(text Is Nothing, f.Text, CStr(text.GetValue(f))))
                                            Dim ok As Button = f.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.DialogResult = DialogResult.OK OrElse b.DialogResult = DialogResult.Yes)
                                            If ok IsNot Nothing Then ok.PerformClick() Else f.Close()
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

    ' One value of the first row a query returns, read through the program's database object.
    Protected Shared Function Scalar(ByVal sql As String) As Object
        Dim link As clsDatabaseLink = cV0f4diHATHKN6iuuF.GlobalDefinitions.DatabaseLink
        Dim rs As ADODB.Recordset = link.QueryExt(sql)
        Dim value As Object = Nothing
        If Not rs.EOF Then value = rs.Fields(0).Value
        rs.Close()
        link.DbDisconnect()
        Return value
    End Function

    Protected Shared Sub Execute(ByVal sql As String)
        Dim link As clsDatabaseLink = cV0f4diHATHKN6iuuF.GlobalDefinitions.DatabaseLink
        link.SqlExt(sql)
    End Sub
End Class
