' Shared steps of the tests: a clean start, a contenido.xml of the test's own, the controls' own
' events, and modal dialogs answered by a Windows Forms timer as a user would.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public MustInherit Class Ayuda
    Implements IDisposable

    Protected ReadOnly Property Contenido As String = FileIO.SpecialDirectories.CurrentUserApplicationData & "\contenido.xml"
    Protected ReadOnly Salida As New StringWriter
    Protected ReadOnly Dialogos As New List(Of String)
    Protected Forma As Form1
    ' An exception in a handler reaches Application.ThreadException, not the test: each one fails it.
    Private Shared ReadOnly Errores As New List(Of Exception)
    Private ReadOnly Respuestas As New Queue(Of Tuple(Of String, Action(Of Form)))
    Private ReadOnly Ocupados As New List(Of Form)
    Private ReadOnly Relojes As New List(Of Timer)

    Shared Sub New()
        AddHandler Application.ThreadException, Sub(origen, e) Errores.Add(e.Exception)
    End Sub

    Protected Sub New()
        If File.Exists(Contenido) Then File.Delete(Contenido)
        ' The preferences start as on a first run: with no saved file of this test host.
        For Each preferencias In Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)).GetFiles("user.config", SearchOption.AllDirectories)
            If preferencias.FullName.Contains("AlarmaShogun.Tests") Then preferencias.Delete()
        Next
        AlarmaShogun.My.Settings.Reload()
        Console.SetOut(Salida)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Relojes.ForEach(Sub(reloj) reloj.Dispose())
        If Forma IsNot Nothing AndAlso Not Forma.IsDisposed Then Forma.Close() : Forma.Dispose()
        Dim vistos As New List(Of Exception)(Errores)
        Errores.Clear()
        Assert.Empty(vistos)
    End Sub

    ''' <summary>Writes an alarm file with one alarm a row: theme, message, seconds from now, active.</summary>
    Protected Sub Guardar(ByVal fichero As String, ByVal ParamArray filas As Object()())
        Dim tabla As New DataTable("contenido")
        tabla.Columns.Add("Tipo", GetType(String))
        tabla.Columns.Add("Mensaje", GetType(String))
        tabla.Columns.Add("Fecha", GetType(DateTime))
        tabla.Columns.Add("Estado", GetType(Boolean))
        Dim ahora As DateTime = DateTime.Parse(Now.ToString)
        For Each fila In filas
            tabla.Rows.Add(fila(0), fila(1), ahora.AddSeconds(CDbl(fila(2))), fila(3))
        Next
        tabla.WriteXml(fichero, XmlWriteMode.WriteSchema)
    End Sub

    Protected Function Arrancar() As Form1
        Forma = New Form1
        Forma.Show()
        Application.DoEvents()
        Return Forma
    End Function

    ''' <summary>Closes the program as on exit and starts it again.</summary>
    Protected Sub Reiniciar()
        Forma.Close()
        Forma.Dispose()
        Apagar()
        Arrancar()
    End Sub

    ''' <summary>The program's shutdown, whose handler saves the preferences; then they are read again.</summary>
    Protected Shared Sub Apagar()
        GetType(ApplicationServices.WindowsFormsApplicationBase).GetMethod("OnShutdown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(AlarmaShogun.My.Application, Nothing)
        AlarmaShogun.My.Settings.Reload()
    End Sub

    Protected Sub Esperar(ByVal hasta As Func(Of Boolean), Optional ByVal segundos As Integer = 10)
        Dim limite As DateTime = Now.AddSeconds(segundos)
        Do Until hasta() OrElse Now > limite
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>Answers the next modal dialog, after those already asked for: its texts go to
    ''' Dialogos, preparar (if any) fills it in, then the button named pulsado is pressed. Each
    ''' answer has a timer of its own, as one that waits in a nested dialog ticks no more.</summary>
    Protected Sub Responder(ByVal pulsado As String, Optional ByVal preparar As Action(Of Form) = Nothing)
        Respuestas.Enqueue(Tuple.Create(pulsado, preparar))
        Dim reloj As New Timer With {.Interval = 100}
        AddHandler reloj.Tick, AddressOf Contestar
        Relojes.Add(reloj)
        reloj.Start()
    End Sub

    Private Sub Contestar(ByVal origen As Object, ByVal e As EventArgs)
        Dim dialogo As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
        If Respuestas.Count = 0 OrElse dialogo Is Nothing OrElse Ocupados.Contains(dialogo) Then Return
        Dim respuesta = Respuestas.Dequeue()
        CType(origen, Timer).Stop()
        Dim textos As New List(Of String) From {dialogo.Text}
        Dim boton As Button = Nothing
        Recorrer(dialogo, textos, boton, respuesta.Item1)
        Dialogos.Add(String.Join("|", textos))
        If respuesta.Item2 IsNot Nothing Then respuesta.Item2.Invoke(dialogo)
        Ocupados.Add(dialogo)
        boton.PerformClick()
        Ocupados.Remove(dialogo)
    End Sub

    Private Shared Sub Recorrer(ByVal padre As Control, ByVal textos As List(Of String), ByRef boton As Button, ByVal pulsado As String)
        For Each hijo As Control In padre.Controls
            If hijo.Visible AndAlso hijo.Text <> "" Then textos.Add(hijo.Text)
            If TypeOf hijo Is Button AndAlso hijo.Text.Replace("&", "") = pulsado Then boton = CType(hijo, Button)
            Recorrer(hijo, textos, boton, pulsado)
        Next
    End Sub

    ''' <summary>For a file dialog: the file name typed into its name box.</summary>
    Protected Shared Function Escribir(ByVal fichero As String) As Action(Of Form)
        Return Sub(dialogo) Nombre(dialogo).Text = fichero
    End Function

    Private Shared Function Nombre(ByVal padre As Control) As ComboBox
        For Each hijo As Control In padre.Controls
            Dim caja = If(TryCast(hijo, ComboBox), Nombre(hijo))
            If caja IsNot Nothing AndAlso caja.DropDownStyle = ComboBoxStyle.DropDown Then Return caja
        Next
        Return Nothing
    End Function

    ''' <summary>Raises a control's or the tray icon's own event, as a click on it would.</summary>
    Protected Shared Sub Lanzar(ByVal control As ComponentModel.Component, ByVal evento As String, ByVal argumentos As EventArgs)
        control.GetType().GetMethod("On" & evento, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {argumentos.GetType()}, Nothing).Invoke(control, {argumentos})
    End Sub

    ''' <summary>The last line the media-player stand-in wrote.</summary>
    Protected Function UltimaLinea() As String
        Return Salida.ToString.Split({Environment.NewLine}, StringSplitOptions.RemoveEmptyEntries).Last()
    End Function

    Protected Shared Function Color0(ByVal imagen As Object) As Color
        Return CType(imagen, Bitmap).GetPixel(0, 0)
    End Function
End Class
