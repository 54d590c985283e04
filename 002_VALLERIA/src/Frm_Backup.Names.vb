''' <summary>
''' The names Frm_Backup.vb uses for the program's folder, its database object, the log and the
''' stored options.
''' </summary>
Partial Public Class Frm_Backup

    Private ReadOnly Property AccessDiskPath As String
        Get
            Return AppPath
        End Get
    End Property

    Private ReadOnly Property myDbApi As clsDatabaseLink
        Get
            Return DatabaseLink
        End Get
    End Property

    Private ReadOnly Property mySysConfig As clsSystemLogRecord
        Get
            Return SystemLogRecord
        End Get
    End Property

    Private Sub mybase_Frm_Closed(ByVal frm As Form)
        FormHelper.ReleaseForm(frm)
    End Sub

    ' The options record (M_Sys_Option, row Id) with its fields joined by ","; field 11 is
    ' Default_Save_Path, the backup folder.
    Private Class myIniFile
        Public Shared Function GetInfo(ByVal File_Name As String, ByVal Section As String, ByVal Key As String, ByVal Id As String) As String
            Return Replace(DatabaseLink.GetInfo(TableOption, KeyOption, FieldsOption, Id), "|", ",")
        End Function
    End Class

End Class
