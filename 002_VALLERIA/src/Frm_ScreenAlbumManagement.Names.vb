Partial Public Class Frm_ScreenAlbumManagement

    ' The names this window uses for the program's objects and helpers.

    Private Class MyClass1
        Public Shared Function CheckNull(ByVal Value As Object) As Boolean
            ' True when IsEmptyValue finds no usable value.
            Return IsEmptyValue(Value)
        End Function
    End Class

    Private ReadOnly Property tiqu_mod As clsFilePathMgr
        Get
            Return FilePathMgr
        End Get
    End Property

    Private ReadOnly Property Form1 As clsAPIFunction
        Get
            Return APIFunction
        End Get
    End Property

    Private Sub ClearMemory()
        ' Goes through the shared PublicModules routine rather than anything held by this window.
        PublicModules.PublicFunctions.subReleseMemoryExt()
    End Sub

    '按下鼠标时记住光标在照片上的位置，拖动时照片随光标移动
    Private Sub photo_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        ' The offset is stored negated; for example, a press at (30, 12) on the photo keeps (-30,
        ' -12).
        mouseOffset = New Point(-e.X, -e.Y)
    End Sub

End Class
