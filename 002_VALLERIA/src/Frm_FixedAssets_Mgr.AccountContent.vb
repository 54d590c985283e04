' Builds one semicolon-separated text from four fields read from DataView, each split on a hyphen,
' with the value parts rounded to four places and "$$" at the end.
Imports Microsoft.VisualBasic.CallType
Imports System.Data.OleDb

Partial Public Class Frm_FixedAssets_Mgr
    Inherits Form

    ''' <summary>
    ''' 获取帐目内容
    ''' </summary>
    Private Function GetAccountContent() As Object '帐目内容
        Dim sSep As Object = ";"
        Dim sEnd As Object = "$$"
        Dim sTitle As Object = "X/Y:"
        Dim sLabel1 As Object = "XX:"
        Dim sLabel2 As Object = "YY:"
        Dim sLabel3 As Object = "ZZ:"
        Dim sLabel4 As Object = "WW:"
        Dim oTable As Object = DataView
        Dim DgvTmp As New clsDataGridViewSetting

        ' Field 11 gives both the key (text before the hyphen) and the first value. For example,
        ' "A-1.5" gives key "A" and value "1.5".
        Dim sTmp As Object = DgvTmp.Get_return_info(oTable, 11)
        If IsDBNull(sTmp) Then
            ' Putting "-" in place of a null lets Split still return two elements, so index 1
            ' exists and gives an empty string.
            sTmp = "-"
        End If
        Dim sParts() As String = Split(CStr(sTmp), "-")
        Dim sKey As Object = sParts(0)
        Dim sVal1 As Object = sParts(1)

        sTmp = DgvTmp.Get_return_info(oTable, 13)
        If IsDBNull(sTmp) Then
            sTmp = "-"
        End If
        sParts = Split(CStr(sTmp), "-")
        ' Fields 13 to 15 use only the part after the hyphen.
        Dim sVal2 As Object = sParts(1)

        sTmp = DgvTmp.Get_return_info(oTable, 14)
        If IsDBNull(sTmp) Then
            sTmp = "-"
        End If
        sParts = Split(CStr(sTmp), "-")
        Dim sVal3 As Object = sParts(1)

        sTmp = DgvTmp.Get_return_info(oTable, 15)
        If IsDBNull(sTmp) Then
            sTmp = "-"
        End If
        sParts = Split(CStr(sTmp), "-")
        Dim sVal4 As Object = sParts(1)

        DgvTmp = Nothing

        Dim sRet As Object = sTitle & sKey & sSep
        sRet = sRet & sLabel1 & RoundValue(sVal1, 4) & sSep
        sRet = sRet & sLabel2 & RoundValue(sVal2, 4) & sSep
        sRet = sRet & sLabel3 & RoundValue(sVal3, 4) & sSep
        ' The last pair has no trailing separator, so "$$" follows the fourth value directly.
        sRet = sRet & sLabel4 & RoundValue(sVal4, 4)
        sRet = sRet & sEnd
        Return sRet

    End Function

End Class
