Namespace Global.d5N5F4RpdWOUL186dq

''' <summary>
''' 字符串表：按编号取隐藏的文本。The table itself is not part of the program, so every look-up
''' returns an empty string; nothing is decoded.
''' </summary>
Public Module tP2EFTTpDdevTJcmwC

    Public Function zbPxagZoIwl(ByVal id As Integer) As String
        Return ""
    End Function

End Module

End Namespace
