Partial Public Class Frm_Number_Keyboard

    ' The names this window uses for rounding and for releasing it once closed.

    Private Function Round_Number(ByVal Value As Object, ByVal Digits As Integer) As Double
        Return RoundNumber(Value, Digits)
    End Function

    Private Sub ReComponent(ByVal frm As Form)
        FormManagement.FormRoutines.ReleaseMemoryOnFormClose(frm)
    End Sub

End Class
