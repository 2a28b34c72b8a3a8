''' <summary>
''' Checks that the preference check boxes and the game names act on the form and, through Reiniciar
''' or Apagar, persist to the next start.
''' </summary>
Public Class PreferenciasTests
    Inherits Ayuda

    <Fact>
    Public Sub Sonido_DesactivadoSeRecuerdaAlVolverAArrancar()
        Arrancar()

        Forma.ckSonido.Checked = False
        ' Reiniciar runs the shutdown that saves the settings, then opens a fresh form.
        Reiniciar()

        Assert.False(Forma.ckSonido.Checked)
    End Sub

    <Fact>
    Public Sub Preguntar_DesactivadoSeRecuerdaYBorraSinPreguntar()
        Guardar(Contenido, {"Comercio", "vender", 600, True})
        Arrancar()

        Forma.ckPregunta.Checked = False
        Reiniciar()
        ' Column 5 is the delete icon; with asking off, it deletes without any dialog.
        Lanzar(Forma.dgv, "CellContentClick", New DataGridViewCellEventArgs(5, 0))

        Assert.False(Forma.ckPregunta.Checked)
        Assert.Equal(0, Forma.dgv.Rows.Count)
        Assert.Empty(Dialogos)
    End Sub

    <Fact>
    Public Sub SiempreVisible_PoneLaVentanaEncima()
        Arrancar()

        Forma.ckSiempreVisible.Checked = True

        Assert.True(Forma.TopMost)
    End Sub

    <Fact>
    Public Sub Partidas_PonenElNombreDelanteYSeRenombranParaSiempre()
        Arrancar()
        Forma.ckPartidas.Checked = True
        ' Index 1 is Partida 2, which prefixes the message.
        Forma.cbPartida.SelectedIndex = 1
        Forma.cbMinutos.SelectedIndex = 30
        Forma.tbMensaje.Text = "Atacar"
        Forma.btAlarmaON.PerformClick()
        Assert.Equal("Partida 2: Atacar", Forma.dgv.Rows(0).Cells(2).Value)
        Forma.cbPartida.SelectedIndex = 0
        ' Renaming the selected game on leaving the box asks for confirmation, answered Yes, and
        ' the new name survives the restart.
        Forma.cbPartida.Text = "Norte"
        Responder("Yes")

        Lanzar(Forma.cbPartida, "Leave", EventArgs.Empty)
        Reiniciar()

        Assert.StartsWith("Alarmas Shogun", Dialogos.Single())
        Assert.True(Forma.ckPartidas.Checked And Forma.cbPartida.Enabled)
        Assert.Equal({"Norte", "Partida 2"}, Forma.cbPartida.Items.Cast(Of String).ToArray())
    End Sub

    <Fact>
    Public Sub Salir_ParaElSonidoGuardaLasAlarmasYLasPreferenciasYQuitaElIcono()
        Guardar(Contenido, {"Sumos", "luchar", 600, True})
        Arrancar()
        Forma.ckPregunta.Checked = False
        ' Item 2 is &Salir, after &Mostrar and the separator.
        Dim salir As MenuItem = Forma.NotifyIcon1.ContextMenu.MenuItems(2)

        salir.PerformClick()
        ' Mono raises the tray icon's Click for the right-button release after its menu has run.
        Lanzar(Forma.NotifyIcon1, "Click", EventArgs.Empty)

        Assert.False(Forma.Visible Or Forma.NotifyIcon1.Visible)
        ' Exiting stops the player, and that stop is the first line written.
        Assert.StartsWith("gramola: stopped", Salida.ToString)
        Assert.Contains("luchar", File.ReadAllText(Contenido))
        ' Runs the shutdown so the saved preferences can be read back.
        Apagar()
        Assert.False(AlarmaShogun.My.Settings.preguntarAntes)
    End Sub
End Class
