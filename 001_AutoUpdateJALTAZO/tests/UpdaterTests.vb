Imports System.Reflection

Public Class UpdaterTests
    Private Shared Function CallPrivate(ByVal target As Object, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Return target.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, args)
    End Function

    <Fact>
    Public Sub DemiCodeReadsTheServerAddressOfServerUrlXml()
        ' ServerUrl.xml ships beside the program; both spellings (serverUrl: the updater, serverurl:
        ' VALLERIA) name the local update server of stubs/update-server and no other address.
        Using form As New Frm_AutoUpdate
            Dim serverUrlXml As New XmlFiles(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ServerUrl.xml"))
            Assert.Equal("http://127.0.0.1:8000/", CallPrivate(form, "demiCode", serverUrlXml.GetNodeValue("//serverUrl")))
            Assert.Equal("http://127.0.0.1:8000/", CallPrivate(form, "demiCode", serverUrlXml.GetNodeValue("//serverurl")))
            Assert.Equal("", CallPrivate(form, "demiCode", ""))
        End Using
    End Sub

    Private Shared Function UpdateList(ByVal form As Frm_AutoUpdate) As System.Data.DataSet
        Return CType(GetType(Frm_AutoUpdate).GetField("UPdateDataSet", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(form), System.Data.DataSet)
    End Function

    ' A target's version (AutoUpdateJALTAZO.exe of this build: FileVersion 1.0.0.0) against the server's:
    ' only a newer one stays in the list. Targets are read under Application.StartupPath, which under
    ' the test host is the host's own folder, so the target climbs from there to the one beside the tests.
    <Theory>
    <InlineData("1.0.0.1", True)>
    <InlineData("1.0.0.0", False)>
    <InlineData("0.9.10.0", False)>
    Public Sub OnlyANewerVersionIsKeptForUpdate(ByVal serverVersion As String, ByVal needsUpdate As Boolean)
        Using form As New Frm_AutoUpdate
            Dim table As System.Data.DataTable = UpdateList(form).Tables.Add("File")
            For Each column As String In {"target", "version", "lastModifyDate", "fileName", "fileLength", "startupApp"}
                table.Columns.Add(column)
            Next
            Dim target As String = New Uri(Application.StartupPath & "/").MakeRelativeUri(New Uri(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "AutoUpdateJALTAZO.exe"))).ToString
            table.Rows.Add(target, serverVersion, "2024-01-01T00:00:00", "AutoUpdateJALTAZO.exe", "1024", "VALLERIA.exe")

            Assert.Equal(needsUpdate, CBool(CallPrivate(form, "isChkUpdateMethod")))
            Assert.Equal(If(needsUpdate, 1, 0), table.Rows.Count)
        End Using
    End Sub

    ' Downloads UpdateList.xml from stubs/update-server, served on 127.0.0.1 by python3 -m http.server
    ' on a free port, the way the updater does before it compares versions; with the server stopped
    ' the same call fails with the updater's failure text.
    <Fact>
    Public Sub DownloadsTheUpdateListFromTheLocalServer()
        Dim listener As New System.Net.Sockets.TcpListener(System.Net.IPAddress.Loopback, 0)
        listener.Start()
        Dim port As Integer = CType(listener.LocalEndpoint, System.Net.IPEndPoint).Port
        listener.Stop()

        Dim serverFolder As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "update-server")
        Dim server As Process = Process.Start(New ProcessStartInfo("python3", "-m http.server " & port & " --bind 127.0.0.1 --directory """ & serverFolder & """") With {.UseShellExecute = False})
        Dim tempFolder As String = IO.Path.Combine(IO.Path.GetTempPath(), "updater-test-" & port)
        Try
            Using form As New Frm_AutoUpdate
                Dim url As String = "http://127.0.0.1:" & port & "/"
                Dim started As Date = Now
                Do Until CallPrivate(form, "isConnectServer", tempFolder, "UpdateList.xml", url)
                    Assert.True(Now < started.AddSeconds(20), "the update server did not start")
                    Threading.Thread.Sleep(200)
                Loop
                Assert.True(CBool(CallPrivate(form, "isGetNewVersion", tempFolder, "UpdateList.xml")))
                Assert.Equal("VALLERIA.exe", UpdateList(form).Tables("File").Rows(0).Item("target"))

                server.Kill()
                server.WaitForExit()
                Assert.False(CBool(CallPrivate(form, "isConnectServer", tempFolder, "UpdateList.xml", url)))
                Assert.Equal("检查可更新版本失败...", form.Controls.Find("LblStatus", True)(0).Text)
            End Using
        Finally
            If Not server.HasExited Then server.Kill()
            If IO.Directory.Exists(tempFolder) Then IO.Directory.Delete(tempFolder, True)
        End Try
    End Sub
End Class
