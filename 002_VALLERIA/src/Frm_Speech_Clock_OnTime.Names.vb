Partial Public Class Frm_Speech_Clock_OnTime

    ' 语音文件夹 (<程序目录>\Sound\)
    Private ReadOnly Property ConstP As String
        Get
            Return cV0f4diHATHKN6iuuF.IvMVFjmINM6r8NkuBh.NPYx36mBp3W
        End Get
    End Property

End Class
