''' <summary>
''' The names Frm_CreditCardHuanKuan_Tip calls for its text box and its close: the font size of
''' the text (Module_Controler), the window state on close and the links in the text.
''' </summary>
Class Frm_DisplayDebugInfo
    Public Shared Sub SaveWindowsState(ByVal frm As Form)
    End Sub

    Public Shared Sub SetFontSizeMagnify(ByVal rtb As RichTextBox)
        Font_Magnify(rtb)
    End Sub

    Public Shared Sub SetFontSizeShrink(ByVal rtb As RichTextBox)
        Font_Shrink(rtb)
    End Sub

    Public Shared Sub SetFontSizeRecovery(ByVal rtb As RichTextBox)
        Font_Recover(rtb)
    End Sub
End Class

Class clsOpenWeb
    Public Shared Sub OpenWebSiteUseLinkText(ByVal LinkText As String)
        Open_Link(LinkText)
    End Sub
End Class
