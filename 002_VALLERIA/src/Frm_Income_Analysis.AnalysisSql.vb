' Builds a query string by putting the caller's SQL between 格式化 of an empty prefix and 格式化 of a
' filter condition chosen from the form's check boxes.
Partial Public Class Frm_Income_Analysis
    Inherits System.Windows.Forms.Form

    Private Function 分析(ByVal SQL As Object) As Object
        Dim strsql As String
        Dim stropr As String
        Dim strwh As Object

        strsql = ""
        stropr = ""

        ' Only the first checked box in this order sets the condition; if none is checked, stropr
        ' stays empty.
        If Me.优惠ck.Checked = True Then
            strsql = ""
            stropr = " and sfglyh='1'"
        ElseIf Me.未签约.Checked = True Then
            strsql = ""
            stropr = " and sfglyh='0'"
        ElseIf Me.非保密住院.Checked = True Then
            strsql = ""
            stropr = " and szs != '1'"
        ElseIf Me.保密住院.Checked = True Then
            strsql = ""
            stropr = " and szs = '1'"
        End If

        strwh = 格式化(strsql)
        strwh = strwh & SQL
        strwh = strwh & 格式化(stropr)
        Return strwh
    End Function
End Class
