''' <summary>
''' Dialog that reads a start time and an end time from six combo boxes, subtracts start from end,
''' and exposes the difference through the horas, minutos and segundos properties. A caller shows it
''' modally and reads those properties only after getting DialogResult.OK. If the end comes before
''' the start, it shows a message, stays open and sets nothing.
''' </summary>
Public Class FormCalculo

    Public ReadOnly Property horas As Integer
        Get
            Return _horas
        End Get
    End Property

    Public ReadOnly Property minutos As Integer
        Get
            Return _minutos
        End Get
    End Property

    Public ReadOnly Property segundos As Integer
        Get
            Return _segundos
        End Get
    End Property

    Sub New(ByVal topMost As Boolean)
        InitializeComponent()
        Me.TopMost = topMost
    End Sub

    Private Sub btAceptar_Click(sender As Object, e As EventArgs) Handles btAceptar.Click
        Dim tiempoFin As TimeSpan = New TimeSpan(Integer.Parse(cbHoras2.Text), Integer.Parse(cbMinutos2.Text), Integer.Parse(cbSegundos2.Text))
        Dim tiempoInicio As TimeSpan = New TimeSpan(Integer.Parse(cbHoras.Text), Integer.Parse(cbMinutos.Text), Integer.Parse(cbSegundos.Text))
        Dim tiempoRestante As TimeSpan = tiempoFin.Subtract(tiempoInicio)
        ' A negative span carries its sign on each component, e.g. end 09:59:30 minus start
        ' 10:00:00 gives Seconds -30.
        If (tiempoRestante.Hours < 0) Or (tiempoRestante.Minutes < 0) Or (tiempoRestante.Seconds < 0) Then
            MessageBox.Show("No llegas a tiempo, revisa los tiempos", "Alarmas Shogun", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            ' The boxes go up to 24 hours, so a whole day counts as 24 of them.
            _horas = tiempoRestante.Days * 24 + tiempoRestante.Hours
            _minutos = tiempoRestante.Minutes
            _segundos = tiempoRestante.Seconds
            ' OK tells the caller the three fields now hold the span.
            DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub FormCalculo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Each box starts on its first entry so Parse always finds text.
        cbHoras.SelectedIndex = 0
        cbMinutos.SelectedIndex = 0
        cbSegundos.SelectedIndex = 0
        cbHoras2.SelectedIndex = 0
        cbMinutos2.SelectedIndex = 0
        cbSegundos2.SelectedIndex = 0
    End Sub

    Dim _horas As Integer
    Dim _minutos As Integer
    Dim _segundos As Integer
End Class
