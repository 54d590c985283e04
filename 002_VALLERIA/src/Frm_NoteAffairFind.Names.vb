''' <summary>
''' The find window's search box under the name the note window uses for it, and the helpers the
''' find window calls as ZdbMoveForm.X.
''' </summary>
Partial Public Class Frm_NoteAffairFind

End Class

Class ZdbMoveForm
    Public Shared Function IsEmptyValue(ByVal Value As Object) As Boolean
        Return Public_Main.IsEmptyValue(Value)
    End Function

    Public Shared Sub LockedControl(ByVal X As Integer, ByVal Y As Integer)
        Common.DragForm(X, Y)
    End Sub

    Public Shared Sub Move_Mouse_Down(ByVal frm As Object, ByVal button As MouseButtons, ByVal X As Integer, ByVal Y As Integer, Optional ByVal isCanExchange As Boolean = True, Optional ByVal IsSuper As Boolean = False)
        Common.MoveThisForm(frm, button, X, Y, isCanExchange, IsSuper)
    End Sub
End Class
