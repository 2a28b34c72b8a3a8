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

    ' The control's Ctlcontrols and settings objects: here the player itself serves as both.
    Public ReadOnly Property Ctlcontrols As AxWindowsMediaPlayer
        Get
            Return Me
        End Get
    End Property

    Public ReadOnly Property settings As AxWindowsMediaPlayer
        Get
            Return Me
        End Get
    End Property

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub

    Public Sub play()
        Cambiar("playing")
    End Sub

    Public Sub pause()
        Cambiar("paused")
    End Sub

    Public Sub [stop]()
        Cambiar("stopped")
    End Sub

    ' Only "loop" is kept; other modes are ignored.
    Public Sub setMode(ByVal modo As String, ByVal valor As Boolean)
        If modo = "loop" Then _loop = valor
    End Sub

    Private Sub Cambiar(ByVal estado As String)
        _estado = estado
        Console.WriteLine("gramola: " & _estado & If(_loop, " (loop) ", " ") & URL)
    End Sub
End Class
