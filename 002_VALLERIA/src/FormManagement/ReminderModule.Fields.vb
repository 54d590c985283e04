Namespace Global.FormManagement
    ''' <summary>
    ''' The texts and the height BuildTodayReminders builds for the date tip.
    ''' </summary>
    Partial Module ReminderModule
        Private SolarTermText As Object
        Private ReminderText As Object
        Private TipHeight As Integer
        Private LineHeight As Integer
    End Module
End Namespace
