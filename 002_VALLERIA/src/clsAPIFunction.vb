''' <summary>
''' Window helpers: topmost forms, forms the mouse clicks through (a layered window with
''' WS_EX_TRANSPARENT, set through the user32 calls of Win32Api), and the user's data folder.
''' </summary>
Public Class clsAPIFunction
    Private Const GWL_EXSTYLE As Integer = -20
    Private Const WS_EX_TRANSPARENT As Integer = &H20
    Private Const WS_EX_LAYERED As Integer = &H80000

    '窗体置顶
    Public Sub SetFormTopmost(ByVal frm As Form, ByVal isTopmost As Boolean)
        frm.TopMost = isTopmost
    End Sub

    '窗体鼠标穿透
    Public Sub setFormTransparent(ByVal frm As Form, ByVal isTransparent As Boolean)
        Dim exStyle As Integer = Win32Api.GetWindowLong(frm.Handle, GWL_EXSTYLE) Or WS_EX_LAYERED
        If isTransparent Then
            exStyle = exStyle Or WS_EX_TRANSPARENT
        Else
            exStyle = exStyle And Not WS_EX_TRANSPARENT
        End If
        Win32Api.SetWindowLong(frm.Handle, GWL_EXSTYLE, exStyle)
    End Sub

    '当前用户的应用程序数据目录
    Public Function GetSpecialPath() As String
        Return Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
    End Function
End Class
