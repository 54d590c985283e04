''' <summary>
''' Forms deriving from this show without taking focus from the active window.
''' </summary>
Public Class clsFormWithoutActivation
    Protected Overrides ReadOnly Property ShowWithoutActivation() As Boolean
        Get
            Return True
        End Get
    End Property
End Class
