Partial Public Class Frm_Speech_Clock_OnTime

    ' 语音文件夹 (<程序目录>\Sound\)
    Private ReadOnly Property ConstP As String
        Get
            ' Read from shared runtime state on every access, so later changes to that path show
            ' here.
            Return SharedState.RuntimeState.SoundFolderPath
        End Get
    End Property

End Class
