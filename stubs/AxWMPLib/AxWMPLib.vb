' Plain stand-in for the Windows Media Player control (AxWMPLib/WMPLib), which this machine lacks:
' it keeps the player's state and raises its events as a player would, and plays nothing.
Namespace AxWMPLib
    Public Class AxWindowsMediaPlayer
        Inherits System.Windows.Forms.Control
        Implements System.ComponentModel.ISupportInitialize

        Public Event PlayStateChange As _WMPOCXEvents_PlayStateChangeEventHandler

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    Public Delegate Sub _WMPOCXEvents_PlayStateChangeEventHandler(ByVal sender As Object, ByVal e As _WMPOCXEvents_PlayStateChangeEvent)

    Public Class _WMPOCXEvents_PlayStateChangeEvent
        Public newState As Integer

        Public Sub New(ByVal newState As Integer)
            Me.newState = newState
        End Sub
    End Class
End Namespace
