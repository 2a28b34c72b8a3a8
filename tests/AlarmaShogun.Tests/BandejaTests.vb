''' <summary>
''' Checks hiding in the tray on minimize, restoring from the tray menu, and centring Panel1 when
''' maximized.
''' </summary>
Public Class BandejaTests
    Inherits Ayuda

    <Fact>
    Public Sub Minimizar_EscondeEnLaBandejaYMostrarLaDevuelve()
        Guardar(Contenido, {"Comercio", "vender", 600, True})
        Arrancar()

        Forma.WindowState = FormWindowState.Minimized
        Esperar(Function() Not Forma.Visible)
        Assert.False(Forma.Visible Or Forma.ShowInTaskbar)

        Forma.NotifyIcon1.ContextMenu.MenuItems(0).PerformClick()
        Application.DoEvents()
        Assert.True(Forma.Visible And Forma.ShowInTaskbar)
        Assert.Equal(FormWindowState.Normal, Forma.WindowState)
        Assert.Equal(1, Forma.dgv.Rows.Count)

        ' Panel1 is taken as 488 pixels wide at a font width of 6, scaled by the current one; on a
        ' 1920 screen at that scale, (1920 - 488) \ 2 = 716, with 8 pixels of tolerance.
        Dim centrado As Integer = (Screen.PrimaryScreen.Bounds.Width - 488 * Forma.CurrentAutoScaleDimensions.Width / 6) \ 2
        Forma.WindowState = FormWindowState.Maximized
        Esperar(Function() Forma.Panel1.Left > centrado - 8, 3)
        Assert.InRange(Forma.Panel1.Left, centrado - 8, centrado + 8)
    End Sub
End Class
