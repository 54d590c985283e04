''' <summary>
''' The names clsSystemSetting uses.
''' </summary>
Partial Public Class clsSystemSetting

    Private ReadOnly Property gDb As clsSystemSetting
        Get
            Return Me
        End Get
    End Property

    ' The settings that RecoveryDefaultData also keeps in memory.
    Private Shared gDefaultFeeRate As Double
    Private Shared gInitialAmount As Double
    Private Shared gEnabledFlag As Boolean
    Private Shared gDefaultText As String
    Private Shared gDefaultCount As Integer

    Private ReadOnly Property gVersionText As String
        Get
            Return SharedState.GlobalDefinitions.VersionInfo
        End Get
    End Property

    ''' <summary>
    ''' Switches the program's start with Windows.
    ''' </summary>
    Private ReadOnly Property gSystem As clsSystemAutoRunSetted
        Get
            Return SharedState.GlobalDefinitions.SystemAutoRunSetted
        End Get
    End Property

    Private Function ToTimeText(ByVal Value As Object) As String
        Return Format_Date_Time(Value)
    End Function

End Class
