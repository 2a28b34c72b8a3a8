''' <summary>
''' Checks what the form shows right after start: the alarms loaded from contenido.xml in order, the
''' tray icon and its menu, and controls that fit inside their containers.
''' </summary>
Public Class ArranqueTests
    Inherits Ayuda

    <Fact>
    Public Sub Arranque_CargaLasAlarmasOrdenadasConSuEstado()
        Guardar(Contenido, {"Sumos", "tarde", 7200, True}, {"Comercio", "parada", 3600, False}, {"Construir", "pronto", 600, True})

        Arrancar()

        Dim filas = Forma.dgv.Rows
        Assert.Equal(3, filas.Count)
        ' Rows are ordered by due time (600, 3600, then 7200 seconds), whatever their order or
        ' state in the file.
        Assert.Equal({"pronto", "parada", "tarde"}, {filas(0).Cells(2).Value, filas(1).Cells(2).Value, filas(2).Cells(2).Value})
        Assert.Equal("on", CType(filas(0).Cells(4).Value, Image).Tag)
        Assert.Null(CType(filas(1).Cells(4).Value, Image).Tag)
        Assert.Equal(Color0(AlarmaShogun.My.Resources.construir), Color0(filas(0).Cells(0).Value))
        Assert.True(Forma.Timer1.Enabled)
        Assert.True(Forma.NotifyIcon1.Visible)
        Assert.Equal({"&Mostrar", "-", "&Salir"}, Forma.NotifyIcon1.ContextMenu.MenuItems.Cast(Of MenuItem).Select(Function(m) m.Text).ToArray())
    End Sub

    <Fact>
    Public Sub Arranque_MuestraEnterosLosBotonesYElPanelDeAlarma()
        Arrancar()

        For Each boton As Control In {Forma.btCalculadora, Forma.btAlarmaON}
            Dim enLaForma As Rectangle = boton.Bounds
            ' Bounds are relative to Panel1, so they are moved by its location before being
            ' compared with the form's client area.
            enLaForma.Offset(Forma.Panel1.Location)
            Assert.True(Forma.ClientRectangle.Contains(enLaForma), boton.Name)
        Next
        For Each hijo As Control In {Forma.btAlarmaOFF, Forma.tbMensajeAlarma}
            Assert.True(Forma.PanelAlarma.ClientRectangle.Contains(hijo.Bounds), hijo.Name)
        Next
    End Sub
End Class
