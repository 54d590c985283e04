' Turns start at user logon on or off for the running executable, using a value under the current
' user's Run registry key. Both methods derive the value name the same way, by removing
' OpertionSystem.AutoRunApplicationCName plus a backslash from the executable path. When turning
' it off, setApplicationIsAutoRun asks isApplicationAutoRun before deleting.
Imports Microsoft.Win32

Partial Public Class clsSystemAutoRunSetted

    Public Sub setApplicationIsAutoRun(ByVal AutoRun As Boolean)
        Try
            Dim AutoRunKpath As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Run\"
            Dim KeyName As String
            Dim FileName As String
            Dim KeyValue As String
            Dim TempOpertionKeyPath As String '必须是增加注册表的值
            Dim KeyLocal As Microsoft.Win32.RegistryKey
            Dim IsAutoRun As Boolean

            KeyLocal = Registry.CurrentUser.OpenSubKey(AutoRunKpath, True)  '使用注册表HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Run

            KeyValue = Application.ExecutablePath
            TempOpertionKeyPath = OpertionSystem.AutoRunApplicationCName & "\"

            ' With path "C:\X\app.exe" and prefix "C:\X", the name becomes "app.exe". If the
            ' prefix is absent, the full path is the name.
            FileName = Replace(KeyValue, TempOpertionKeyPath, "") '不带路径的文件名
            KeyName = FileName
            With KeyLocal
                IsAutoRun = AutoRun
                If IsAutoRun Then
                    ' The data is the full executable path, which Windows runs at logon.
                    .SetValue(KeyName, KeyValue)
                Else
                    '单纯的删除不是自动运行的项不会产生任何的作用
                    IsAutoRun = OpertionSystem.SystemAutoRunSetted.isApplicationAutoRun(KeyName)
                    ' Deletion happens only when the value exists. The False argument stops
                    ' DeleteValue from throwing if it is missing.
                    If IsAutoRun Then
                        .DeleteValue(KeyName, False)
                    End If
                End If
            End With
            KeyLocal.Close()
        Catch ex As Exception
            MsgBox("设置应用程序开机自动运行出现异常,原因：" & ex.Message, MsgBoxStyle.Exclamation, "异常")
        End Try
    End Sub

    '利用注册表检查应用程序是否设置为自动启动
    Public Function isApplicationAutoRun(Optional ByVal keyName As String = "") As Boolean
        Dim returnValue As Boolean = False
        Try
            Dim AutoRunKpath As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Run\"
            Dim RunKeyName As String
            Dim FileName As String
            Dim TargetPath As String
            Dim TempOpertionKeyPath As String
            Dim KeyLocal As Microsoft.Win32.RegistryKey
            Dim KeyValue As Object
            Dim IsAutoRunning As Boolean

            KeyLocal = Registry.CurrentUser.OpenSubKey(AutoRunKpath, True)  '使用注册表HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Run , true值表示需要此项的写权限
            RunKeyName = keyName
            TargetPath = Application.ExecutablePath
            TempOpertionKeyPath = OpertionSystem.AutoRunApplicationCName & "\"
            FileName = Replace(TargetPath, TempOpertionKeyPath, "") '不带路径的文件名
            ' An empty keyName falls back to the same derived name setApplicationIsAutoRun uses.
            IsAutoRunning = PublicFunction.isEmptyString(keyName)
            If IsAutoRunning Then
                RunKeyName = FileName
            End If
            With KeyLocal
                KeyValue = .GetValue(RunKeyName)
                IsAutoRunning = Not KeyValue Is Nothing
                If IsAutoRunning Then
                    returnValue = True
                End If
            End With
            KeyLocal.Close()
        Catch ex As Exception
            MsgBox("检查应用程序是否自动运行出现异常,原因：" & ex.Message, MsgBoxStyle.Exclamation, "异常")
        End Try
        ' Stays False when the value is absent or when any step, including opening the Run key,
        ' throws.
        Return returnValue
    End Function

End Class
