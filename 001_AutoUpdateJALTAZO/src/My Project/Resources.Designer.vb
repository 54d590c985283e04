' The project's own resources in their plainest working form: no art ships with the
' source, so each image is a blank placeholder made in code.
Namespace My.Resources
    Friend Module Resources
        Private Function Blank(ByVal width As Integer, ByVal height As Integer) As System.Drawing.Bitmap
            Return New System.Drawing.Bitmap(width, height)
        End Function

        Friend ReadOnly Property _error() As System.Drawing.Bitmap
            Get
                Return Blank(16, 16)
            End Get
        End Property

        Friend ReadOnly Property Link() As System.Drawing.Bitmap
            Get
                Return Blank(16, 16)
            End Get
        End Property

        Friend ReadOnly Property Ready() As System.Drawing.Bitmap
            Get
                Return Blank(16, 16)
            End Get
        End Property

        Friend ReadOnly Property Logo() As System.Drawing.Bitmap
            Get
                Return Blank(64, 64)
            End Get
        End Property

        Friend ReadOnly Property Back() As System.Drawing.Bitmap
            Get
                Return Blank(8, 8)
            End Get
        End Property
    End Module
End Namespace
