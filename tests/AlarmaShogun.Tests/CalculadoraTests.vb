''' <summary>
''' Checks the calculator dialog: from a travel time and an attack time, it creates a send-army
''' alarm, or it warns and creates none.
''' </summary>
Public Class CalculadoraTests
    Inherits Ayuda

    ''' <summary>
    ''' Sets the travel minutes and the attack hours and minutes by list index, before Hecho is
    ''' pressed.
    ''' </summary>
    Private Shared Function Tiempos(ByVal viaje As Integer, ByVal ataqueHoras As Integer, ByVal ataque As Integer) As Action(Of Form)
        Return Sub(dialogo)
                   Dim calculo = CType(dialogo, FormCalculo)
                   calculo.cbMinutos.SelectedIndex = viaje
                   calculo.cbHoras2.SelectedIndex = ataqueHoras
                   calculo.cbMinutos2.SelectedIndex = ataque
               End Sub
    End Function

    <Fact>
    Public Sub Hecho_CreaLaAlarmaDeEnvio()
        Arrancar()
        ' With travel 10 and attack 24 h 45 min, the alarm is expected at 24 h 35 min, the attack
        ' less the travel, within 5 s earlier to 1 s later.
        Responder("Hecho", Tiempos(10, 24, 45))

        Forma.btCalculadora.PerformClick()

        Dim fila = Forma.dgv.Rows(0)
        Assert.StartsWith("Calculadora|Hecho", Dialogos.Single())
        Assert.Equal({"Ejercitos", "Enviar ejercito a defender"}, {fila.Cells(1).Value, fila.Cells(2).Value})
        Assert.InRange(CDate(fila.Cells(3).Value), Now.AddMinutes(24 * 60 + 35).AddSeconds(-5), Now.AddMinutes(24 * 60 + 35).AddSeconds(1))
    End Sub

    <Fact>
    Public Sub Hecho_SinTiempoONingunaDiferencia_NoCreaAlarma()
        Arrancar()
        Forma.cbTema.Text = "Ninjutsu"
        ' Travel longer than the attack gives an Alarmas Shogun notice and the calculator opens
        ' again; equal times then give Alarma incompleta, and the theme stays as set.
        Responder("Hecho", Tiempos(30, 0, 20))
        Responder("OK")
        Responder("Hecho", Tiempos(20, 0, 20))
        Responder("OK")

        Forma.btCalculadora.PerformClick()

        Assert.Equal(4, Dialogos.Count)
        Assert.StartsWith("Alarmas Shogun", Dialogos(1))
        Assert.StartsWith("Alarma incompleta", Dialogos(3))
        Assert.Equal("Ninjutsu", Forma.cbTema.Text)
        Assert.Equal(0, Forma.dgv.Rows.Count)
    End Sub
End Class
