''' <summary>
''' The recordset clsFamilyMember reads its queries into.
''' </summary>
Partial Public Class clsFamilyMember

    Private obj_Recordset As ADODB.Recordset

End Class
