''' <summary>
''' Font size of a RichTextBox (magnify, shrink, recover) and form clean-up, as the data tip window
''' (Frm_Data_Tip) calls them.
''' </summary>
Module Module_Controler

    Public Sub Font_Magnify(ByVal rtb As RichTextBox)
        rtb.Font = New Font(rtb.Font.FontFamily, rtb.Font.Size + 1, rtb.Font.Style)
    End Sub

    Public Sub Font_Shrink(ByVal rtb As RichTextBox)
        If rtb.Font.Size > 2 Then
            rtb.Font = New Font(rtb.Font.FontFamily, rtb.Font.Size - 1, rtb.Font.Style)
        End If
    End Sub

    Public Sub Font_Recover(ByVal rtb As RichTextBox)
        rtb.Font = New Font(rtb.Font.FontFamily, 9, rtb.Font.Style)
    End Sub

    Public Sub Dispose_Form_Controls(ByVal frm As Form)
        frm.Dispose()
    End Sub

End Module
