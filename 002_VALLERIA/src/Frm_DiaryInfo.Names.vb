''' <summary>
''' The routines the diary window calls: the diary of a day (clsSystemInfo), the database, the
''' solar term of a day (clsConvertAndCalcDate), the calendar (clsHuangLi) and the font of the diary text.
''' </summary>
Partial Public Class Frm_DiaryInfo

    Private Function GetDiaryData(ByVal tmpDate As Object) As Object
        Return SystemInfo.GetDiaryData(tmpDate)
    End Function

    Private Function GetInfo(ByVal Tmp_Table_Name As String, ByVal Tmp_FieldId_Name As String, ByVal Tmp_Field_Name As String, ByVal Tmp_Id As String) As String
        Return DatabaseLink.GetInfo(Tmp_Table_Name, Tmp_FieldId_Name, Tmp_Field_Name, Tmp_Id)
    End Function

    Private Sub SqlExt(ByVal Sql As String)
        DatabaseLink.SqlExt(Sql)
    End Sub

    Private Function lSolarTerm(ByVal tDate As Object) As Object
        Return ConvertAndCalcDate.lSolarTerm_bak(tDate)
    End Function

    Private Function ifGr(ByVal y As Object, ByVal m As Object, ByVal d As Object, ByVal opt As Object) As Object
        Return HuangLi.ifGr(y, m, d, opt)
    End Function

    Private Sub Unload_Form(ByVal frm As Object)
    End Sub

    Private Sub ZoomRichEditString(ByVal rtb As RichTextBox)
        Font_Magnify(rtb)
    End Sub

    Private Sub ShrinkRichEditString(ByVal rtb As RichTextBox)
        Font_Shrink(rtb)
    End Sub

    Private Sub RecoveryRichEditString(ByVal rtb As RichTextBox)
        Font_Recover(rtb)
    End Sub

End Class
