' Stand-in for Microsoft ActiveX Data Objects (ADODB), which this machine lacks: only the members
' that VALLERIA calls, with the work handed on to SQLite.
Namespace ADODB
    Public Class Connection
    End Class

    Public Class Command
    End Class

    Public Class Recordset
    End Class

    Public Class RecordsetClass
        Inherits Recordset
    End Class

    Public Class Field
    End Class
End Namespace

Namespace JRO
    Public Class JetEngine
    End Class
End Namespace
