''' <summary>
''' Checks carrying alarms through an exported XML file, loading a saved row that has no state, and
''' keeping a chosen sound file across a restart.
''' </summary>
Public Class ArchivosTests
    Inherits Ayuda

    <Fact>
    Public Sub ExportarEImportar_LlevaLasAlarmasConSuEstado()
        Dim fichero As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString & ".xml")
        Guardar(Contenido, {"Construir", "muralla", 600, True}, {"Samurais", "entrenar", 1200, False})
        Arrancar()
        ' The save dialog gets the temp path typed into its name box; an OK notice follows.
        Responder("Save", Escribir(fichero))
        Responder("OK")

        Forma.btExportar.PerformClick()

        Assert.Equal(2, Dialogos.Count)
        Forma.Close()
        ' Removing contenido.xml makes the imported file the only source of the alarms.
        File.Delete(Contenido)
        Arrancar()
        Responder("Open", Escribir(fichero))

        Forma.btImportar.PerformClick()

        Dim filas = Forma.dgv.Rows
        Assert.Equal({"muralla", "entrenar"}, {filas(0).Cells(2).Value, filas(1).Cells(2).Value})
        Assert.Equal("on", CType(filas(0).Cells(4).Value, Image).Tag)
        Assert.Null(CType(filas(1).Cells(4).Value, Image).Tag)
        ' Import keeps each alarm's state, arms the timer and writes the alarms into
        ' contenido.xml.
        Assert.True(Forma.Timer1.Enabled)
        Assert.Contains("entrenar", File.ReadAllText(Contenido))
        Assert.True(File.Exists(fichero))
    End Sub

    <Fact>
    Public Sub Cargar_FilaSinEstado_QuedaActiva()
        ' A null Estado is expected to load as active.
        Guardar(Contenido, {"Comercio", "sin estado", 600, DBNull.Value})

        Arrancar()

        Assert.Equal("on", CType(Forma.dgv.Rows(0).Cells(4).Value, Image).Tag)
        Assert.True(Forma.Timer1.Enabled)
    End Sub

    <Fact>
    Public Sub CambiarSonido_GuardaElFicheroElegido()
        Dim sonido As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString & ".mp3")
        ' A real one-byte file for the open dialog to choose.
        File.WriteAllBytes(sonido, {0})
        Arrancar()
        Responder("Open", Escribir(sonido))

        Forma.btChangeSound.PerformClick()
        Reiniciar()

        Assert.Equal(sonido, AlarmaShogun.My.Settings.archivoAudio)
    End Sub
End Class
