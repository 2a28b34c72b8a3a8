''' <summary>
''' A yes/no question dialog that shows a message under a category label and a matching picture. The
''' constructor only stores the message and category, Load copies them into the controls, and each
''' button closes the form with Yes or No as its DialogResult.
''' </summary>
Public Class FormPregunta

  Dim _mensaje As String
  Dim _tipo As String

  Public Sub New(ByVal mensaje As String, ByVal tipo As String)

    MyBase.New()

    ' Llamada necesaria para el Diseñador.
    InitializeComponent()

    ' Add any initialization after the InitializeComponent() call.
    _tipo = tipo
    _mensaje = mensaje

  End Sub

  ''' <summary>
  ''' Picks an image by exact, case-sensitive match on the category name. Any name not listed,
  ''' including Nothing, falls through to the sumos image.
  ''' </summary>
  Private Function ObtenerImagen(ByVal nombre As String) As Drawing.Image

    Select Case nombre
      Case "Recursos"
        Return My.Resources.recursos
      Case "Construir"
        Return My.Resources.construir
      Case "Ejercitos"
        Return My.Resources.ejercitos
      Case "Ninjutsu"
        Return My.Resources.ninjutsu
      Case "Politicas"
        Return My.Resources.politicas
      Case "Comercio"
        Return My.Resources.comercio
      Case "Samurais"
        Return My.Resources.samurais
      Case Else
        Return My.Resources.sumos
    End Select

  End Function

  Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
    Me.DialogResult = Windows.Forms.DialogResult.Yes
    Me.Close()
  End Sub

  Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
    Me.DialogResult = Windows.Forms.DialogResult.No
    Me.Close()
  End Sub

  ' Al cargar el formulario
  Private Sub FormPregunta_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ' Load runs after the constructor has set both fields.
    pbTipo.Image = ObtenerImagen(_tipo)
    lbTipo.Text = _tipo
    tbMensaje.Text = _mensaje
  End Sub

End Class
