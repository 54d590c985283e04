' The other names under which the code looks up its hidden strings by number. Each hands on to
' the one string table, StringLookup.HiddenStringTable.GetHiddenText.

Class StringTable
    ''' <summary>
    ''' The id is passed on unchanged and not range-checked here, so GetHiddenText alone decides
    ''' what any id gives.
    ''' </summary>
    Public Shared Function GetText(ByVal id As Integer) As String
        Return StringLookup.HiddenStringTable.GetHiddenText(id)
    End Function

    ''' <summary>
    ''' This is the same look-up as GetText under another name, so both give the same text for one
    ''' id.
    ''' </summary>
    Public Shared Function GetString(ByVal id As Integer) As String
        Return StringLookup.HiddenStringTable.GetHiddenText(id)
    End Function
End Class

Class StringDecoder
    ''' <summary>
    ''' One shared instance serves callers that use instance syntax, and ReadOnly stops the
    ''' reference being replaced.
    ''' </summary>
    Public Shared ReadOnly Instance As New StringDecoder

    Public Shared Function Decode(ByVal id As Integer) As String
        Return StringLookup.HiddenStringTable.GetHiddenText(id)
    End Function

    ''' <summary>
    ''' The instance form of Decode uses no object state, so every instance gives the same result.
    ''' </summary>
    Public Function GetString(ByVal id As Integer) As String
        Return StringLookup.HiddenStringTable.GetHiddenText(id)
    End Function
End Class

Class TextResources
    Public Shared Function GetText(ByVal id As Integer) As String
        Return StringLookup.HiddenStringTable.GetHiddenText(id)
    End Function

    ''' <summary>
    ''' Callers reach this nested type as TextResources.StringTable, which keeps it apart from the
    ''' top-level StringTable and TextData.StringTable.
    ''' </summary>
    Public Class StringTable
        Public Shared Function GetText(ByVal id As Integer) As String
            Return StringLookup.HiddenStringTable.GetHiddenText(id)
        End Function
    End Class

    Public Class TextTable
        Public Shared Function GetText(ByVal id As Integer) As String
            Return StringLookup.HiddenStringTable.GetHiddenText(id)
        End Function
    End Class
End Class

Class StrRes
    Public Shared Function Get_String(ByVal id As Integer) As String
        Return StringLookup.HiddenStringTable.GetHiddenText(id)
    End Function

    Public Class StrTable
        Public Shared Function GetStr(ByVal id As Integer) As String
            Return StringLookup.HiddenStringTable.GetHiddenText(id)
        End Function
    End Class
End Class

Namespace TextData
    ''' <summary>
    ''' The TextData namespace keeps these names from clashing with the like-named top-level and
    ''' nested classes.
    ''' </summary>
    Class TextTable
        Public Shared Function GetText(ByVal id As Integer) As String
            Return StringLookup.HiddenStringTable.GetHiddenText(id)
        End Function
    End Class

    Class TextStore
        Public Shared Function GetText(ByVal id As Integer) As String
            Return StringLookup.HiddenStringTable.GetHiddenText(id)
        End Function
    End Class

    Class StringTable
        Public Shared Function GetString(ByVal id As Integer) As String
            Return StringLookup.HiddenStringTable.GetHiddenText(id)
        End Function
    End Class
End Namespace
