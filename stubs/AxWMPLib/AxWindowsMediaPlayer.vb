' Stand-in for the Windows Media Player ActiveX control (AxWMPLib.AxWindowsMediaPlayer).
' There is no COM on this machine, so it plays nothing: it keeps the URL and the play state,
' and writes one line to standard output on play, pause and stop naming the state and the URL.
Imports System.ComponentModel
Imports System.Windows.Forms

Public Class AxWindowsMediaPlayer
    Inherits Control
    Implements ISupportInitialize

    Private _estado As String = "stopped"
    Private _loop As Boolean

    Public Property OcxState As AxHost.State
    Public Property URL As String = ""
    Public ReadOnly Property Ctlcontrols As New Controles(Me)
    Public ReadOnly Property settings As New Ajustes(Me)

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub

    Private Sub Cambiar(ByVal estado As String)
        _estado = estado
        Console.WriteLine("gramola: " & _estado & If(_loop, " (loop) ", " ") & URL)
    End Sub

    Public Class Controles
        Private ReadOnly _reproductor As AxWindowsMediaPlayer

        Friend Sub New(ByVal reproductor As AxWindowsMediaPlayer)
            _reproductor = reproductor
        End Sub

        Public Sub play()
            _reproductor.Cambiar("playing")
        End Sub

        Public Sub pause()
            _reproductor.Cambiar("paused")
        End Sub

        Public Sub [stop]()
            _reproductor.Cambiar("stopped")
        End Sub
    End Class

    Public Class Ajustes
        Private ReadOnly _reproductor As AxWindowsMediaPlayer

        Friend Sub New(ByVal reproductor As AxWindowsMediaPlayer)
            _reproductor = reproductor
        End Sub

        ' Only "loop" is kept; other modes are ignored.
        Public Sub setMode(ByVal modo As String, ByVal valor As Boolean)
            If modo = "loop" Then _reproductor._loop = valor
        End Sub
    End Class
End Class
