' Stand-in for the Windows Media Player ActiveX control (the AxWMPLib and WMPLib interop
' assemblies), which needs COM. It plays no sound: it reads each file's tags and length with
' TagLibSharp and raises the play states that the forms handle, as the control does.

Namespace WMPLib

    Public Enum WMPPlayState
        wmppsStopped = 1
        wmppsPlaying = 3
        wmppsTransitioning = 9
    End Enum

    ''' <summary>
    ''' The current media. Its tags and length come from the file; a file that TagLibSharp can't
    ''' read makes each of these calls throw.
    ''' </summary>
    Public Class WMPMedia

        Private archivo As TagLib.File

        Friend Sub New(ByVal url As String)
            sourceURL = url
        End Sub

        Public ReadOnly Property sourceURL As String

        Public ReadOnly Property duration As Double
            Get
                Return Leer().Properties.Duration.TotalSeconds
            End Get
        End Property

        Public Function getItemInfobyType(ByVal bstrType As String, ByVal bstrLanguage As String, ByVal lIndex As Integer) As String
            Select Case bstrType
                Case "title"
                    Return Leer().Tag.Title
                Case "author"
                    Return Leer().Tag.JoinedPerformers
                Case "album"
                    Return Leer().Tag.Album
            End Select
            Return ""
        End Function

        Private Function Leer() As TagLib.File
            If archivo Is Nothing Then archivo = TagLib.File.Create(sourceURL)
            Return archivo
        End Function

    End Class

    Public Class WMPControls

        Private ReadOnly player As AxWMPLib.AxWindowsMediaPlayer

        Friend Sub New(ByVal player As AxWMPLib.AxWindowsMediaPlayer)
            Me.player = player
        End Sub

        Public Sub play()
            player.Reproducir()
        End Sub

        Public Sub [stop]()
            player.Detener()
        End Sub

    End Class

End Namespace

Namespace AxWMPLib

    Public Class _WMPOCXEvents_PlayStateChangeEvent

        Public newState As Integer

        Public Sub New(ByVal newState As Integer)
            Me.newState = newState
        End Sub

    End Class

    Public Class AxWindowsMediaPlayer
        Inherits Control
        Implements ISupportInitialize

        Public Event PlayStateChange(ByVal sender As Object, ByVal e As _WMPOCXEvents_PlayStateChangeEvent)

        Private strUrl As String = ""
        Private estado As Integer
        ' Ticks once the current track's length has passed.
        Private WithEvents tmFin As New Timer

        Public Sub New()
            Ctlcontrols = New WMPLib.WMPControls(Me)
        End Sub

        Public Property OcxState As AxHost.State

        Public ReadOnly Property Ctlcontrols As WMPLib.WMPControls

        Public ReadOnly Property currentMedia As WMPLib.WMPMedia

        ''' <summary>
        ''' A file that exists becomes the current media and starts at once, raising Transitioning
        ''' and then Playing before the assignment returns. Anything else leaves no media.
        ''' </summary>
        Public Property URL As String
            Get
                Return strUrl
            End Get
            Set(ByVal value As String)
                tmFin.Stop()
                estado = 0
                strUrl = value
                _currentMedia = Nothing
                If IO.File.Exists(value) Then
                    _currentMedia = New WMPLib.WMPMedia(value)
                    Cambiar(WMPLib.WMPPlayState.wmppsTransitioning)
                    Reproducir()
                End If
            End Set
        End Property

        Friend Sub Reproducir()
            If currentMedia Is Nothing OrElse estado = WMPLib.WMPPlayState.wmppsPlaying Then Return
            Try
                tmFin.Interval = Math.Max(1, CInt(currentMedia.duration * 1000))
                tmFin.Start()
            Catch ex As Exception
                ' No length can be read, so the track never ends by itself.
            End Try
            Cambiar(WMPLib.WMPPlayState.wmppsPlaying)
        End Sub

        Friend Sub Detener()
            If estado <> WMPLib.WMPPlayState.wmppsPlaying Then Return
            tmFin.Stop()
            Cambiar(WMPLib.WMPPlayState.wmppsStopped)
        End Sub

        Private Sub tmFin_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmFin.Tick
            tmFin.Stop()
            Dim media As WMPLib.WMPMedia = currentMedia
            Cambiar(WMPLib.WMPPlayState.wmppsTransitioning)
            ' A handler that set a new URL has started the next track already.
            If currentMedia Is media Then Cambiar(WMPLib.WMPPlayState.wmppsStopped)
        End Sub

        Private Sub Cambiar(ByVal nuevo As WMPLib.WMPPlayState)
            estado = nuevo
            RaiseEvent PlayStateChange(Me, New _WMPOCXEvents_PlayStateChangeEvent(nuevo))
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then tmFin.Dispose()
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace
