' Shared steps of the tests: a clean start, a contenido.xml of the test's own, the grid's own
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

    Shared Sub New()
        AddHandler Application.ThreadException, Sub(origen, e) Errores.Add(e.Exception)
    End Sub

    Protected Sub New()
        If File.Exists(Contenido) Then File.Delete(Contenido)
        AlarmaShogun.My.Settings.Reset()
        Console.SetOut(Salida)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Forma IsNot Nothing AndAlso Not Forma.IsDisposed Then Forma.Close() : Forma.Dispose()
        Dim vistos As New List(Of Exception)(Errores)
        Errores.Clear()
        Assert.Empty(vistos)
    End Sub

    ''' <summary>Writes contenido.xml with one alarm a row: theme, message, seconds from now, active.</summary>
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

    Protected Sub Esperar(ByVal hasta As Func(Of Boolean), Optional ByVal segundos As Integer = 10)
        Dim limite As DateTime = Now.AddSeconds(segundos)
        Do Until hasta() OrElse Now > limite
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>The next modal dialog gets its texts kept in Dialogos and the button named pulsado
    ''' pressed; for a file dialog the name is typed first.</summary>
    Protected Sub Responder(ByVal pulsado As String, Optional ByVal fichero As String = Nothing)
        Dim reloj As New Timer With {.Interval = 100}
        AddHandler reloj.Tick,
            Sub()
                For Each abierta As Form In Application.OpenForms
                    If abierta.Modal Then
                        reloj.Stop()
                        Dim textos As New List(Of String) From {abierta.Text}
                        Dim boton As Button = Nothing
                        Recorrer(abierta, textos, boton, pulsado, fichero)
                        Dialogos.Add(String.Join("|", textos))
                        boton.PerformClick()
                        Return
                    End If
                Next
            End Sub
        reloj.Start()
    End Sub

    Private Shared Sub Recorrer(ByVal padre As Control, ByVal textos As List(Of String), ByRef boton As Button, ByVal pulsado As String, ByVal fichero As String)
        For Each hijo As Control In padre.Controls
            If hijo.Visible AndAlso hijo.Text <> "" Then textos.Add(hijo.Text)
            If TypeOf hijo Is Button AndAlso hijo.Text.Replace("&", "") = pulsado Then boton = CType(hijo, Button)
            If fichero IsNot Nothing AndAlso hijo.Name = "fileNameComboBox" Then hijo.Text = fichero
            Recorrer(hijo, textos, boton, pulsado, fichero)
        Next
    End Sub

    Protected Shared Sub Lanzar(ByVal rejilla As DataGridView, ByVal evento As String, ByVal argumentos As EventArgs)
        GetType(DataGridView).GetMethod("On" & evento, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {argumentos.GetType()}, Nothing).Invoke(rejilla, {argumentos})
    End Sub

    Protected Shared Function Color0(ByVal imagen As Object) As Color
        Return CType(imagen, Bitmap).GetPixel(0, 0)
    End Function
End Class
