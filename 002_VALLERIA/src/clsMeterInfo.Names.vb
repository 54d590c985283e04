''' <summary>
''' The names clsMeterInfo uses: its recordset and the objects it reaches by other names.
''' </summary>
Partial Public Class clsMeterInfo

    Private myrec As ADODB.Recordset

    Private ReadOnly Property diao_database As clsDatabaseLink
        Get
            Return Me
        End Get
    End Property

    Private ReadOnly Property diao_meter_info As clsMeterInfo
        Get
            Return Me
        End Get
    End Property

End Class
