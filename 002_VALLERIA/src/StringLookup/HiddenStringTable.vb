Namespace Global.StringLookup

''' <summary>
''' 字符串表：按编号取隐藏的文本。The table itself is not part of the program, so every look-up
''' returns an empty string; nothing is decoded.
''' </summary>
Public Module HiddenStringTable

    Public Function GetHiddenText(ByVal id As Integer) As String
        Return ""
    End Function

End Module

End Namespace
