' Stand-in for the Windows Media Player control (AxWMPLib, WMPLib), a player that is not rebuilt
' here: it plays nothing aloud. Its position is a clock that runs while playing and can be set.
Imports System.ComponentModel

Namespace Global.WMPLib

    Public Enum WMPPlayState
        wmppsUndefined = 0
        wmppsStopped = 1
        wmppsPaused = 2
        wmppsPlaying = 3
    End Enum

    Public Interface IWMPPlaylistArray
    End Interface

    Public Interface IWMPPlaylist
    End Interface

    Public Interface IWMPMedia
    End Interface

    Public Class Settings
        Public Property autoStart As Boolean = True
        Public Property volume As Integer = 50
    End Class

    Public Class Controls
        Private ReadOnly clock As New Stopwatch
        Private startAt As Double
        Friend state As WMPPlayState = WMPPlayState.wmppsUndefined

        Public Property currentPosition As Double
            Get
                ' The position keeps growing for as long as the clock runs, while the real player
                ' stops at the end of its media, which this stub never loads.
                Return startAt + clock.Elapsed.TotalSeconds
            End Get
            Set(ByVal value As Double)
                startAt = value
                If clock.IsRunning Then clock.Restart() Else clock.Reset()
            End Set
        End Property

        Public Sub play()
            clock.Start()
            state = WMPPlayState.wmppsPlaying
        End Sub

        Public Sub pause()
            clock.Stop()
            state = WMPPlayState.wmppsPaused
        End Sub

        Public Sub [stop]()
            clock.Reset()
            startAt = 0
            state = WMPPlayState.wmppsStopped
        End Sub
    End Class

End Namespace

Namespace Global.AxWMPLib

    Public Class AxWindowsMediaPlayer
        Inherits Control
        Implements ISupportInitialize

        Private mediaUrl As String = ""
        Public ReadOnly Property settings As New WMPLib.Settings
        Public ReadOnly Property Ctlcontrols As New WMPLib.Controls
        Public Property OcxState As AxHost.State

        Public Property URL As String
            Get
                Return mediaUrl
            End Get
            Set(ByVal value As String)
                mediaUrl = value
                Ctlcontrols.stop()
                If settings.autoStart Then Ctlcontrols.play()
            End Set
        End Property

        Public ReadOnly Property playState As WMPLib.WMPPlayState
            Get
                Return Ctlcontrols.state
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
