Namespace Global.TGRcbZquyJfdy8RCT1
    ''' <summary>
    ''' The program's forms, reached under a name of their own: dn7OPxnGc is My.Forms.
    ''' </summary>
    Friend Class L7O9dr6GnrdQWSDehg
        Friend Shared ReadOnly Property dn7OPxnGc As Global.VALLERIA.My.MyProject.MyForms
            Get
                Return Global.VALLERIA.My.MyProject.Forms
            End Get
        End Property
    End Class
End Namespace
