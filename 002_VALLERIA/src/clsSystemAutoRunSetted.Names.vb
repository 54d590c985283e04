''' <summary>
''' The names clsSystemAutoRunSetted uses for the program's folder and for the program's own
''' instance of this class.
''' </summary>
Partial Public Class clsSystemAutoRunSetted

    Private Class OpertionSystem
        Public Shared ReadOnly Property AutoRunApplicationCName As String
            Get
                Return Application.StartupPath
            End Get
        End Property

        Public Shared ReadOnly Property SystemAutoRunSetted As clsSystemAutoRunSetted
            Get
                Return SharedState.GlobalDefinitions.SystemAutoRunSetted
            End Get
        End Property
    End Class

End Class
