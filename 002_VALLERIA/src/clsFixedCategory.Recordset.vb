''' <summary>
''' The recordset clsFixedCategory reads its queries into.
''' </summary>
Partial Public Class clsFixedCategory

    Private ADORecordset As ADODB.Recordset

End Class
