''' <summary>
''' The coder clsmyClsSystemHardwareInfo passes the machine values through (clsEncryptCodeFunc).
''' </summary>
Partial Public Class clsmyClsSystemHardwareInfo

    Private ReadOnly Property EncSt As clsEncryptCodeFunc
        Get
            Return EncryptCodeFunc
        End Get
    End Property

End Class
