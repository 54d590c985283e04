Partial Public Class Frm_ScreenPhotoShowBigImage

    ' The names this window uses for the log, the window helpers and the file test.

    Private ReadOnly Property myOperateLog As clsSystemLogRecord
        Get
            Return SystemLogRecord
        End Get
    End Property

    Private ReadOnly Property FromAlwaysTopMost As clsAPIFunction
        Get
            Return APIFunction
        End Get
    End Property

    Private Class myClientBaseClass
        Public Shared Function FileIsExist(ByVal FileName As String) As Boolean
            Return IO.File.Exists(FileName)
        End Function
    End Class

    '按下鼠标时记住光标在图片上的位置，拖动时图片随光标移动
    Private Sub pic_MouseDown(ByVal d As Object, ByVal e As MouseEventArgs)
        myCurrentPoint = New Point(-e.X, -e.Y)
    End Sub

End Class
