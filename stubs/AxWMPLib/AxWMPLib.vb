' Plain stand-in for the Windows Media Player control (AxWMPLib/WMPLib), which this machine lacks:
' it keeps the player's state and raises its events as a player would, and plays nothing.
' play() of a URL goes to Playing; half a second later the media ends (MediaEnded, then Stopped
' unless a handler started something else); stop() goes to Stopped, pause() to Paused, close() to
' Undefined. PlayStateChange is raised on each change of state. Only the members VALLERIA calls.
Namespace AxWMPLib
    Public Class AxWindowsMediaPlayer
        Inherits System.Windows.Forms.Control
        Implements System.ComponentModel.ISupportInitialize

        Public Event PlayStateChange As _WMPOCXEvents_PlayStateChangeEventHandler

        Private _url As String = ""
        Private _state As WMPLib.WMPPlayState = WMPLib.WMPPlayState.wmppsUndefined
        Private WithEvents _endTimer As New System.Windows.Forms.Timer With {.Interval = 500}

        Public Sub New()
            Ctlcontrols = New WMPLib.IWMPControls(Me)
            settings = New WMPLib.IWMPSettings()
        End Sub

        Public ReadOnly Property Ctlcontrols As WMPLib.IWMPControls
        Public ReadOnly Property settings As WMPLib.IWMPSettings

        ''' <summary>The designer's saved state of the control; the resources hold none, so Nothing is taken.</summary>
        Public Property OcxState As System.Windows.Forms.AxHost.State

        Public ReadOnly Property playState As WMPLib.WMPPlayState
            Get
                Return _state
            End Get
        End Property

        ''' <summary>The media to play. Setting it starts playing, as the player does by default (autoStart).</summary>
        Public Property URL As String
            Get
                Return _url
            End Get
            Set(value As String)
                _endTimer.Stop()
                _url = If(value, "")
                If _url = "" Then
                    SetState(WMPLib.WMPPlayState.wmppsUndefined)
                Else
                    SetState(WMPLib.WMPPlayState.wmppsTransitioning)
                    Ctlcontrols.play()
                End If
            End Set
        End Property

        Public Sub close()
            _endTimer.Stop()
            _url = ""
            SetState(WMPLib.WMPPlayState.wmppsUndefined)
        End Sub

        Friend Sub DoPlay()
            If _url = "" OrElse _state = WMPLib.WMPPlayState.wmppsPlaying Then Return
            SetState(WMPLib.WMPPlayState.wmppsPlaying)
            If _state = WMPLib.WMPPlayState.wmppsPlaying Then _endTimer.Start()
        End Sub

        Friend Sub DoStop()
            _endTimer.Stop()
            If _state <> WMPLib.WMPPlayState.wmppsUndefined Then SetState(WMPLib.WMPPlayState.wmppsStopped)
        End Sub

        Friend Sub DoPause()
            If _state <> WMPLib.WMPPlayState.wmppsPlaying Then Return
            _endTimer.Stop()
            SetState(WMPLib.WMPPlayState.wmppsPaused)
        End Sub

        Private Sub MediaEnds(sender As Object, e As EventArgs) Handles _endTimer.Tick
            _endTimer.Stop()
            SetState(WMPLib.WMPPlayState.wmppsMediaEnded)
            If _state = WMPLib.WMPPlayState.wmppsMediaEnded Then SetState(WMPLib.WMPPlayState.wmppsStopped)
        End Sub

        Private Sub SetState(state As WMPLib.WMPPlayState)
            If state = _state OrElse IsDisposed Then Return
            _state = state
            RaiseEvent PlayStateChange(Me, New _WMPOCXEvents_PlayStateChangeEvent(state))
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then _endTimer.Dispose()
            MyBase.Dispose(disposing)
        End Sub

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

Namespace WMPLib
    Public Enum WMPPlayState
        wmppsUndefined = 0
        wmppsStopped = 1
        wmppsPaused = 2
        wmppsPlaying = 3
        wmppsScanForward = 4
        wmppsScanReverse = 5
        wmppsBuffering = 6
        wmppsWaiting = 7
        wmppsMediaEnded = 8
        wmppsTransitioning = 9
        wmppsReady = 10
        wmppsReconnecting = 11
        wmppsLast = 12
    End Enum

    ''' <summary>The player's Ctlcontrols.</summary>
    Public Class IWMPControls
        Private ReadOnly _player As AxWMPLib.AxWindowsMediaPlayer

        Friend Sub New(player As AxWMPLib.AxWindowsMediaPlayer)
            _player = player
        End Sub

        Public Sub play()
            _player.DoPlay()
        End Sub

        Public Sub [stop]()
            _player.DoStop()
        End Sub

        Public Sub pause()
            _player.DoPause()
        End Sub
    End Class

    ''' <summary>The player's settings.</summary>
    Public Class IWMPSettings
        Public Property volume As Integer = 50
    End Class
End Namespace
