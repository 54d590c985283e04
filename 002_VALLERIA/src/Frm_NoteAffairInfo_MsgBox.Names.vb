''' <summary>
''' The font helpers the message window calls as YesNo.X.
''' </summary>
Class YesNo
    Public Shared Sub MagnifyFont(ByVal rtb As RichTextBox)
        Font_Magnify(rtb)
    End Sub

    Public Shared Sub ShrinkFont(ByVal rtb As RichTextBox)
        Font_Shrink(rtb)
    End Sub

    Public Shared Sub RecoveryFont(ByVal rtb As RichTextBox)
        Font_Recover(rtb)
    End Sub
End Class
