''' <summary>
''' The names Frm_SystemLog_Mgr.vb uses for the grid settings, the font of the text view and its
''' query.
''' </summary>
Partial Public Class Frm_SystemLog_Mgr

    Private EditState As Boolean

    Private ReadOnly Property GridHelper As clsDataGridViewSetting
        Get
            Return DataGridViewSetting
        End Get
    End Property

    Private Function ParseSql(ByVal Sql As String) As String
        Return Utility.CommonFunctions.ConvertText(Sql)
    End Function

    Private Sub ReleaseEditState()
        EditState = False
    End Sub

    Private Sub IncreaseCurrentFont(ByVal rtb As RichTextBox)
        Font_Magnify(rtb)
    End Sub

    Private Sub DecreaseCurrentFont(ByVal rtb As RichTextBox)
        Font_Shrink(rtb)
    End Sub

    Private Sub ReturnDefault(ByVal rtb As RichTextBox)
        Font_Recover(rtb)
    End Sub

End Class
