Partial Public Class Frm_ScreenPhotoBoardTreeDisplayBigPhoto

    ' The names this window uses for the window helpers and for dragging it with the mouse.

    Private ReadOnly Property Moving As clsAPIFunction
        Get
            Return APIFunction
        End Get
    End Property

    '按住鼠标左键拖动窗体
    Private Class FormDrag
        Private Shared startX As Integer
        Private Shared startY As Integer

        ''' <summary>
        ''' Call on mouse down with the cursor's position inside the form. The start point is
        ''' shared, so one drag at a time.
        ''' </summary>
        Public Shared Sub moveBig_all_point_start(ByVal x As Integer, ByVal y As Integer)
            startX = x
            startY = y
        End Sub

        ''' <summary>
        ''' Pressed at (10,10) and moved to (15,12), the form shifts by 5 and 2. The cursor then
        ''' keeps its place inside the form, so the start point needs no update.
        ''' </summary>
        Public Shared Sub moveBig_all_point_move(ByVal frm As Form, ByVal button As MouseButtons, ByVal x As Integer, ByVal y As Integer, ByVal moveX As Boolean, ByVal moveY As Boolean)
            If button <> MouseButtons.Left Then Exit Sub
            If moveX Then frm.Left = frm.Left + x - startX
            If moveY Then frm.Top = frm.Top + y - startY
        End Sub
    End Class

End Class
