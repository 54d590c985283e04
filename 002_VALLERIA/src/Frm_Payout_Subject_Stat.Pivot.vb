''' <summary>
''' The amount columns of the subject and use statistics (Frm_Payout_Subject_Stat,
''' Frm_Payout_UseType_Stat, Frm_Income_Subject_Stat): one column per row of ListSql, whose first
''' field is the key and whose last field names the column. SQLite has no TRANSFORM ... PIVOT, so
''' the columns are named in the SELECT: ", Sum(CASE WHEN <Match with the key> THEN <Value> END)
''' AS [name]" for each row.
''' </summary>
Public Class StatPivot

    Public Shared Function Columns(ByVal ListSql As String, ByVal Match As String, ByVal Value As String) As String
        Dim ListRs As ADODB.Recordset
        Dim Text As String = ""
        ListRs = DatabaseLink.QueryExt(ListSql)
        Do While Not ListRs.EOF
            Text &= ", Sum(CASE WHEN " & String.Format(Match, Replace(CStr(ListRs.Fields(0).Value), "'", "''")) & " THEN " & Value & " END) AS [" & ListRs.Fields(ListRs.Fields.Count - 1).Value & "]"
            ListRs.MoveNext()
        Loop
        ListRs.Close()
        Return Text
    End Function

End Class
