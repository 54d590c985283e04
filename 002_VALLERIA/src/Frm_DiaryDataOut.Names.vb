''' <summary>
''' What the export window calls when it closes.
''' </summary>
Partial Public Class Frm_DiaryDataOut

    Private Sub KeepSettings(ByVal frm As Object)
    End Sub

End Class
