''' <summary>
''' Exception subtype that adds no members, so only its parameterless constructor exists.
''' </summary>
Public Class privilegeexception
    Inherits Exception

End Class
