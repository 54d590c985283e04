Imports VALLERIA
Namespace Global.FolderTools

''' <summary>
''' Sets the hidden attribute on a folder.
''' </summary>
Module FolderRoutines
    ' 隐藏文件夹
    Public Sub QU1rvaFIgTL(ByVal folder As Object)
        Dim info As New IO.DirectoryInfo(CStr(folder))
        If info.Exists Then info.Attributes = info.Attributes Or IO.FileAttributes.Hidden
    End Sub
End Module

End Namespace
