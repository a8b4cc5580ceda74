' Stand-in for the Windows Media Player ActiveX control, which needs COM and is not on this machine.
' It plays no sound and opens no connection: it keeps the URL, the volume and a play state, and
' writes one line to standard output at each change of play state.
Namespace AxWMPLib

    Public Class AxWindowsMediaPlayer
        Inherits Control
        Implements ComponentModel.ISupportInitialize

        Private urlValue As String

        Public Sub New()
            Ctlcontrols = New PlayerControls(Me)
        End Sub

        Public Property OcxState As AxHost.State
        Public ReadOnly Property settings As New PlayerSettings
        Public ReadOnly Property Ctlcontrols As PlayerControls
        ''' <summary>"stopped", "playing" or "paused".</summary>
        Public ReadOnly Property PlayState As String = "stopped"

        ''' <summary>Like the control it stands in for, a new URL starts playing.</summary>
        Public Property URL As String
            Get
                Return urlValue
            End Get
            Set(value As String)
                urlValue = value
                SetPlayState("playing")
            End Set
        End Property

        Friend Sub SetPlayState(state As String)
            If state = _PlayState Then Return
            _PlayState = state
            Console.WriteLine("player: {0} {1} volume {2}", state, urlValue, settings.volume)
        End Sub

        Public Sub BeginInit() Implements ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class PlayerSettings
        ''' <summary>0 to 100.</summary>
        Public Property volume As Integer
    End Class

    Public Class PlayerControls
        Private ReadOnly player As AxWindowsMediaPlayer

        Friend Sub New(player As AxWindowsMediaPlayer)
            Me.player = player
        End Sub

        Public Sub play()
            player.SetPlayState("playing")
        End Sub

        Public Sub pause()
            player.SetPlayState("paused")
        End Sub

        Public Sub [stop]()
            player.SetPlayState("stopped")
        End Sub
    End Class

End Namespace
