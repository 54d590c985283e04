Partial Public Class Frm_ScreenFillPhotos

    ' The names this window uses for the program's objects and helpers.

    Private ReadOnly Property publicDBAccess As clsDatabaseLink
        Get
            ' Database access for this window goes through the program's shared DatabaseLink.
            Return DatabaseLink
        End Get
    End Property

    Private ReadOnly Property publicCString As clsFilePathMgr
        Get
            ' Paths come from the shared FilePathMgr object.
            Return FilePathMgr
        End Get
    End Property

    Private ReadOnly Property publicWinAPI As clsAPIFunction
        Get
            ' Windows API calls go through the shared APIFunction object.
            Return APIFunction
        End Get
    End Property

    Private ReadOnly Property moduleData As clsSystemLogRecord
        Get
            ' Operation log entries go to the shared SystemLogRecord.
            Return SystemLogRecord
        End Get
    End Property

    Private Class publicStr
        Public Shared Function IsEmptyStr(ByVal Value As Object) As Boolean
            ' Wraps IsEmptyValue, so this check and MyClass1.CheckNull in the album window give
            ' the same answer.
            Return IsEmptyValue(Value)
        End Function
    End Class

    Private Class publicMemory
        Public Shared Sub FlushMemory()
            ' Same shared memory release routine that the album window's ClearMemory calls.
            PublicModules.PublicFunctions.subReleseMemoryExt()
        End Sub
    End Class

    '按下鼠标时记住光标在照片上的位置，拖动时照片随光标移动
    Protected Sub movePanel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' The offset is stored negated; for example, a press at (40, 8) keeps (-40, -8).
        mouse_lastPoint = New Point(-e.X, -e.Y)
    End Sub

End Class
