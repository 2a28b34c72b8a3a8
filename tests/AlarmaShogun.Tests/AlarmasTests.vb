Public Class AlarmasTests
    Inherits Ayuda

    <Fact>
    Public Sub Crear_AnadeFilaOrdenadaGuardadaYArmada()
        ' An alarm an hour away already exists, so the new five-minute one must land above it in
        ' row 0.
        Guardar(Contenido, {"Sumos", "despues", 3600, True})
        Arrancar()
        Forma.cbTema.Text = "Recursos"
        ' The assertions below expect index 5 to give an alarm 300 seconds ahead and an interval
        ' of at most 300000 ms.
        Forma.cbMinutos.SelectedIndex = 5
        Forma.tbMensaje.Text = "Recoger arroz"

        Forma.btAlarmaON.PerformClick()

        Dim fila = Forma.dgv.Rows(0)
        Assert.Equal({"Recursos", "Recoger arroz"}, {fila.Cells(1).Value, fila.Cells(2).Value})
        ' Now is read after the click, so the due time may trail it by the seconds the test took;
        ' 295 leaves that slack and 301 allows one second over.
        Assert.InRange(CDate(fila.Cells(3).Value), Now.AddSeconds(295), Now.AddSeconds(301))
        ' Images are told apart by the colour of their top-left pixel.
        Assert.Equal(Color0(AlarmaShogun.My.Resources.recursos), Color0(fila.Cells(0).Value))
        Assert.Equal("on", CType(fila.Cells(4).Value, Image).Tag)
        Assert.Equal(Color0(AlarmaShogun.My.Resources.delete2), Color0(fila.Cells(5).Value))
        Assert.Equal("despues", Forma.dgv.Rows(1).Cells(2).Value)
        ' Timer1 is expected to count down to the new alarm, the earlier of the two.
        Assert.InRange(Forma.Timer1.Interval, 299000, 300000)
        ' After a successful add, the message box is emptied and the minutes go back to "00".
        Assert.Equal({"", "00"}, {Forma.tbMensaje.Text, Forma.cbMinutos.Text})
        Assert.Contains("Recoger arroz", File.ReadAllText(Contenido))
    End Sub

    <Fact>
    Public Sub Crear_SinTiempo_AvisaYNoAnade()
        Arrancar()
        ' This answer is queued before the click, since PerformClick does not return until the
        ' warning box is closed.
        Responder("OK")

        Forma.btAlarmaON.PerformClick()

        Assert.StartsWith("Alarma incompleta", Dialogos.Single())
        Assert.Equal(0, Forma.dgv.Rows.Count)
    End Sub

    <Fact>
    Public Sub Sonar_MuestraElPanelYTocaElSonidoPorDefecto()
        ' The first alarm falls due 3 seconds after start and the second is off, so once the first
        ' rings no active alarm remains.
        Guardar(Contenido, {"Ninjutsu", "Infiltrar", 3, True}, {"Sumos", "luego", 3600, False})
        Arrancar()

        ' Polls for up to Esperar's default 10 seconds while pumping messages, so Timer1 can tick.
        Esperar(Function() Forma.PanelAlarma.Visible)

        Assert.Equal({"Ninjutsu", "Infiltrar"}, {Forma.lbTipo.Text, Forma.tbMensajeAlarma.Text})
        Assert.Equal(Color0(AlarmaShogun.My.Resources.ninjutsu), Color0(Forma.PictureBox1.Image))
        Assert.EndsWith("gramola: playing (loop) " & Path.Combine(AlarmaShogun.My.Application.Info.DirectoryPath, "R2D2WST3.mp3") & Environment.NewLine, Salida.ToString)
        ' The alarm that rang is switched off and highlighted, and the timer stops because nothing
        ' active is left.
        Assert.Null(CType(Forma.dgv.Rows(0).Cells(4).Value, Image).Tag)
        Assert.Equal(Color.PaleGoldenrod, Forma.dgv.Rows(0).DefaultCellStyle.BackColor)
        Assert.False(Forma.Timer1.Enabled)

        Forma.btAlarmaOFF.PerformClick()

        Assert.False(Forma.PanelAlarma.Visible)
        Assert.StartsWith("gramola: stopped", UltimaLinea())
    End Sub

    <Fact>
    Public Sub Sonar_ConSonidoPerdidoTocaElDefectoYSinSonidoPausa()
        ' A sound file that does not exist must fall back to the default sound.
        AlarmaShogun.My.Settings.archivoAudio = "/no/existe.mp3"
        Guardar(Contenido, {"Comercio", "primera", 3, True}, {"Samurais", "segunda", 5, True})
        Arrancar()

        Esperar(Function() Forma.PanelAlarma.Visible)
        Assert.EndsWith("R2D2WST3.mp3" & Environment.NewLine, Salida.ToString)
        Forma.btAlarmaOFF.PerformClick()
        ' With sound off, the second alarm, due 5 s after start, pauses the player instead of
        ' playing.
        Forma.ckSonido.Checked = False
        Esperar(Function() Forma.PanelAlarma.Visible)

        Assert.Equal("segunda", Forma.tbMensajeAlarma.Text)
        Assert.StartsWith("gramola: paused", UltimaLinea())
    End Sub

    <Fact>
    Public Sub Reloj_ApagaYEnciendeLaAlarma()
        Guardar(Contenido, {"Comercio", "vender", 3600, True})
        Arrancar()

        ' Column 4 is the state icon: the first click turns the alarm off, stops the timer and
        ' saves Estado as false; the second click turns it back on.
        Lanzar(Forma.dgv, "CellContentClick", New DataGridViewCellEventArgs(4, 0))

        Assert.Null(CType(Forma.dgv.Rows(0).Cells(4).Value, Image).Tag)
        Assert.False(Forma.Timer1.Enabled)
        Assert.Contains("<Estado>false</Estado>", File.ReadAllText(Contenido))

        Lanzar(Forma.dgv, "CellContentClick", New DataGridViewCellEventArgs(4, 0))

        Assert.Equal("on", CType(Forma.dgv.Rows(0).Cells(4).Value, Image).Tag)
        Assert.True(Forma.Timer1.Enabled)
    End Sub

    <Fact>
    Public Sub Eliminar_PreguntaYBorraConSi()
        Guardar(Contenido, {"Politicas", "pactar", 600, True}, {"Sumos", "luchar", 1200, True})
        Arrancar()
        ' The confirmation's buttons are Si and No; its title, texts and buttons are recorded
        ' joined by "|".
        Responder("Si")

        Lanzar(Forma.dgv, "CellContentClick", New DataGridViewCellEventArgs(5, 0))

        Assert.Equal("Va a eliminar la siguiente alarma|pactar|Politicas|¿Eliminar?|Si|No", Dialogos.Single())
        Assert.Equal("luchar", Forma.dgv.Rows.Cast(Of DataGridViewRow).Single().Cells(2).Value)
        ' The file is rewritten without the deleted alarm.
        Assert.DoesNotContain("pactar", File.ReadAllText(Contenido))
    End Sub

    <Fact>
    Public Sub Eliminar_RespondidoNo_NoBorra()
        Guardar(Contenido, {"Politicas", "pactar", 600, True})
        Arrancar()
        Responder("No")

        Lanzar(Forma.dgv, "CellContentClick", New DataGridViewCellEventArgs(5, 0))

        Assert.Single(Dialogos)
        Assert.Equal(1, Forma.dgv.Rows.Count)
    End Sub

    <Fact>
    Public Sub Editar_RellenaLosCamposYQuitaLaFila()
        AlarmaShogun.My.Settings.Multijuego = True
        ' The alarm is due 12 days, 3 h, 25 min and 45 s after start, with a known game name as
        ' the message prefix; the fields are expected back as 9 days, 03, 25 and 40.
        Guardar(Contenido, {"Politicas", "Partida 2: Negociar", 12 * 86400 + 3 * 3600 + 25 * 60 + 45, True})
        Arrancar()
        ' Editing asks for confirmation first.
        Responder("Yes")

        Lanzar(Forma.dgv, "CellDoubleClick", New DataGridViewCellEventArgs(2, 0))

        Assert.Equal({"9", "03", "25", "40"}, {Forma.cbDias.Text, Forma.cbHoras.Text, Forma.cbMinutos.Text, Forma.cbSegundos.Text})
        ' With Multijuego on, the "Partida 2: " prefix goes to cbPartida and the rest goes to the
        ' message.
        Assert.Equal({"Negociar", "Politicas", "Partida 2"}, {Forma.tbMensaje.Text, Forma.cbTema.Text, Forma.cbPartida.Text})
        ' The edited alarm leaves both the grid and the file, and with no alarm left the timer
        ' stops.
        Assert.Equal(0, Forma.dgv.Rows.Count)
        Assert.DoesNotContain("Negociar", File.ReadAllText(Contenido))
        Assert.False(Forma.Timer1.Enabled)
    End Sub

    <Fact>
    Public Sub Editar_PasadaYSinPartidaConocida_TiempoACeroYMensajeEntero()
        AlarmaShogun.My.Settings.Multijuego = True
        ' This alarm was already due a minute ago, and its prefix is not a known game.
        Guardar(Contenido, {"Sumos", "Otra: Luchar", -60, True})
        Arrancar()
        ' Non-zero fields before the edit show that the edit resets them to zero.
        Forma.cbHoras.SelectedIndex = 5
        Forma.cbMinutos.SelectedIndex = 5
        Responder("Yes")
        Responder("OK")

        Lanzar(Forma.dgv, "CellDoubleClick", New DataGridViewCellEventArgs(3, 0))

        ' One dialog is the Yes to the edit; the other is a second dialog, answered OK.
        Assert.Equal(2, Dialogos.Count)
        Assert.Equal({"0", "00", "00"}, {Forma.cbDias.Text, Forma.cbHoras.Text, Forma.cbMinutos.Text})
        ' An unknown prefix stays part of the message, and no game is chosen.
        Assert.Equal({"Otra: Luchar", ""}, {Forma.tbMensaje.Text, Forma.cbPartida.Text})
    End Sub

    <Fact>
    Public Sub EliminarYEditar_DejanVerLaColumnaDelTema()
        Guardar(Contenido, {"Politicas", "pactar", 600, True}, {"Sumos", "luchar", 1200, True}, {"Comercio", "vender", 1800, True})
        Arrancar()
        ' Deleting without a question keeps dialogs out of the sequence.
        Forma.ckPregunta.Checked = False
        ' The mouse press makes the cell current, as a user's click does before the cell's events.
        Dim pulsar = Sub(columna As Integer)
                         Dim celda = Forma.dgv.GetCellDisplayRectangle(columna, 0, False)
                         Lanzar(Forma.dgv, "MouseDown", New MouseEventArgs(MouseButtons.Left, 1, celda.X + 4, celda.Y + 4, 0))
                     End Sub

        ' Row 0 is deleted, then the new row 0 is edited and added back, leaving two of three
        ' rows; each time the grid must stay scrolled to its left edge, where the theme column is.
        pulsar(5)
        Lanzar(Forma.dgv, "CellContentClick", New DataGridViewCellEventArgs(5, 0))
        Assert.Equal(0, Forma.dgv.HorizontalScrollingOffset)

        pulsar(3)
        Responder("Yes")
        Lanzar(Forma.dgv, "CellDoubleClick", New DataGridViewCellEventArgs(3, 0))
        Forma.btAlarmaON.PerformClick()

        Assert.Equal(2, Forma.dgv.Rows.Count)
        Assert.Equal(0, Forma.dgv.HorizontalScrollingOffset)
    End Sub

    <Fact>
    Public Sub Cabecera_OrdenaPorTemaYCadaClicGiraElOrden()
        Guardar(Contenido, {"Comercio", "a", 600, True}, {"Sumos", "b", 1200, True}, {"Ninjutsu", "c", 1800, True})
        Arrancar()
        ' Row index -1 is the header of column 0.
        Dim cabecera As New DataGridViewCellMouseEventArgs(0, -1, 0, 0, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Dim temas = Function() Forma.dgv.Rows.Cast(Of DataGridViewRow).Select(Function(f) f.Cells(1).Value).ToArray()

        ' The first click sorts themes in descending order and the next click in ascending order.
        Lanzar(Forma.dgv, "ColumnHeaderMouseClick", cabecera)
        Assert.Equal({"Sumos", "Ninjutsu", "Comercio"}, temas())

        Lanzar(Forma.dgv, "ColumnHeaderMouseClick", cabecera)
        Assert.Equal({"Comercio", "Ninjutsu", "Sumos"}, temas())
    End Sub
End Class
