' Keeps a list of timed alarms in a tray-resident window and persists it as XML in the user's
' application data folder. Each alarm is a grid row holding a due time computed as now plus a
' countdown. After every change, ActivarAlarma runs SiguienteEvento to pick the earliest active
' row into proximoAviso, saves the grid and arms Timer1 for that moment. When Timer1 ticks,
' AlarmaRing shows the alarm panel and plays a sound, and ActivarAlarma then arms the next alarm.
' The saved file is deleted once read at startup, then rewritten on each change and on closing.
Imports System.IO

Public Class Form1
    ''' <summary>
    ''' Describes the alarm Timer1 will fire next; hora keeps the due-time cell's text so AlarmaRing
    ''' can find the row by comparing strings.
    ''' </summary>
    Public Structure Avisos
        Public tema As String
        Public mensaje As String
        Public imagen As Image
        Public hora As String
    End Structure
    ''' <summary>
    ''' Filled by SiguienteEvento; an empty tema means no active alarm is pending, and ActivarAlarma
    ''' then stops Timer1.
    ''' </summary>
    Private proximoAviso As Avisos
    Private ContextMenu1 As New ContextMenu
    ''' <summary>
    ''' Last selected index of cbPartida, read in cbPartida_Leave to know which of the two stored
    ''' game names the edited text replaces.
    ''' </summary>
    Private indiceCbPartida As Integer

    ''' <summary>
    ''' Saving here is what carries the list to the next start, because CargarDataGridView deletes
    ''' the file after reading it.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        gramola.Ctlcontrols.stop()
        gramola.Dispose()
        gramola = Nothing
        GuardarDatagridview(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\contenido.xml")
        ShowInTaskbar = False
        ' Mono otherwise takes the icon out of the tray in its finalizer, after the X connection has closed.
        NotifyIcon1.Visible = False
    End Sub

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Mono raises Load again each time ShowInTaskbar recreates the window; the form is set up once.
        If ContextMenu1.MenuItems.Count > 0 Then Exit Sub
        ' The default item restores the window; Salir closes the form, which runs
        ' Form1_FormClosing and saves the list.
        ContextMenu1.MenuItems.Add("&Mostrar", AddressOf Mostrar)
        ContextMenu1.MenuItems(0).DefaultItem = True
        ContextMenu1.MenuItems.Add("-")
        ContextMenu1.MenuItems.Add("&Salir", AddressOf Salir_Click)

        ' The alarm panel is placed and sized here over the list, replacing the designer values. They
        ' are scaled as the form's font scaled its controls from the designer's 6 x 13: at 7 x 14 the
        ' panel is 514 x 398.
        Dim escala As New SizeF(CurrentAutoScaleDimensions.Width / 6, CurrentAutoScaleDimensions.Height / 13)
        PanelAlarma.Location = New Point(31 * escala.Width, 34 * escala.Height)
        PanelAlarma.Size = New Size(441 * escala.Width, 370 * escala.Height)
        PanelAlarma.Visible = False

        ' Zero is the exact text btAlarmaON_Click compares against to reject an alarm with no time
        ' set.
        cbDias.Text = "0"
        cbHoras.Text = "00"
        cbMinutos.Text = "00"
        cbSegundos.Text = "00"
        cbTema.Text = "Comercio"

        ' Setting these raises their CheckedChanged handlers, which write the same values back to
        ' My.Settings.
        ckPregunta.Checked = My.Settings.preguntarAntes
        ckSonido.Checked = My.Settings.sonidoON

        Explorador.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments

        dgv.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        With dgvDescripcion
            .DefaultCellStyle.WrapMode = DataGridViewTriState.True
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        End With

        ' Loading comes before ActivarAlarma so the timer is armed for restored rows;
        ' ActivarAlarma also saves, recreating the file that loading deleted.
        CargarDataGridView(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\contenido.xml")
        ActivarAlarma()

        With NotifyIcon1
            .Icon = Me.Icon
            .ContextMenu = ContextMenu1
            .Text = Application.ProductName
            .Visible = True
        End With

        ' Loop mode keeps the alarm sound repeating until btAlarmaOFF_Click stops it.
        gramola.settings.setMode("loop", True)

        ckPartidas.Checked = My.Settings.Multijuego
        cbPartida.Enabled = My.Settings.Multijuego
        cbPartida.Items.Add(My.Settings.partida1)
        cbPartida.Items.Add(My.Settings.partida2)
        ' Selecting the first game raises SelectedIndexChanged, so indiceCbPartida starts at 0.
        cbPartida.SelectedIndex = 0
    End Sub

    Private Sub Form1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Minimizing hides both the window and its taskbar button, leaving only the tray icon;
        ' Restaurar undoes both.
        If WindowState = FormWindowState.Minimized Then
            Me.Visible = False
            ShowInTaskbar = False
        ElseIf WindowState = FormWindowState.Maximized Then
            ' Centres the controls, 488 pixels wide with the designer's 6-pixel-wide font and scaled
            ' with the form's. For example, a 700-pixel width gives (700 - 488) \ 2 = 106, and with a
            ' 7-pixel-wide font (700 - 569) \ 2 = 65.
            Panel1.Location = New Point((My.Computer.Screen.Bounds.Width - 488 * CurrentAutoScaleDimensions.Width / 6) \ 2, 4)
        ElseIf WindowState = FormWindowState.Normal Then
            ' Same centring as the maximized case, but measured on the form's own width.
            Panel1.Location = New Point((Me.Width - 488 * CurrentAutoScaleDimensions.Width / 6) \ 2, 4)
        End If
    End Sub

    Private Sub ckPregunta_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckPregunta.CheckedChanged
        My.Settings.preguntarAntes = ckPregunta.Checked
    End Sub

    Private Sub ckSonido_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckSonido.CheckedChanged
        My.Settings.sonidoON = ckSonido.Checked
    End Sub

    Private Sub btChangeSound_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btChangeSound.Click
        Explorador.InitialDirectory = My.Application.Info.DirectoryPath
        ' The stored path is checked again in AlarmaRing, which falls back to the default sound if
        ' the file has gone.
        If Explorador.ShowDialog() = Windows.Forms.DialogResult.OK Then My.Settings.archivoAudio = Explorador.FileName
    End Sub

    Private Sub ckSiempreVisible_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckSiempreVisible.CheckedChanged
        Me.TopMost = ckSiempreVisible.Checked
    End Sub

    ''' <summary>
    ''' The due time is now plus the four combo values; at 10:00 with days 1, hours "02", minutes
    ''' "30", seconds "00" it is 12:30 the next day. Any one non-zero combo is enough. Integer.Parse
    ''' raises an exception for non-numeric text typed into a combo.
    ''' </summary>
    Private Sub btAlarmaON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAlarmaON.Click
        Dim tiempo As DateTime
        Dim imagenTiempo As Image
        Dim imagenEstado As Image
        If cbDias.Text <> "0" Or cbHoras.Text <> "00" Or cbMinutos.Text <> "00" Or cbSegundos.Text <> "00" Then
            tiempo = Now
            tiempo = tiempo.AddDays(Integer.Parse(cbDias.Text))
            tiempo = tiempo.AddHours(Integer.Parse(cbHoras.Text))
            tiempo = tiempo.AddMinutes(Integer.Parse(cbMinutos.Text))
            tiempo = tiempo.AddSeconds(Integer.Parse(cbSegundos.Text))

            imagenTiempo = My.Resources.alarmclock_run
            ' The "on" Tag marks an active alarm; SiguienteEvento, GuardarDatagridview and
            ' dgv_CellContentClick read this Tag, and the stop image is never given it.
            imagenTiempo.Tag = "on"
            imagenEstado = ObtenerImagen(cbTema.Text)

            ' The "game: " prefix written here must match the one stripped in
            ' dgv_CellDoubleClick.
            If My.Settings.Multijuego Then tbMensaje.Text = cbPartida.Text & ": " + tbMensaje.Text

            ' Other methods read these cells by index: 0 topic image, 1 topic, 2 message, 3 due
            ' time, 4 clock image, 5 delete image.
            dgv.Rows.Add(imagenEstado, cbTema.Text, tbMensaje.Text, tiempo, imagenTiempo, My.Resources.delete2)
            tbMensaje.Text = ""
            cbDias.Text = "0"
            cbHoras.Text = "00"
            cbMinutos.Text = "00"
            cbSegundos.Text = "00"

            ' dgvHora holds DateTime values, so this sort is chronological.
            dgv.Sort(dgvHora, System.ComponentModel.ListSortDirection.Ascending)
            ActivarAlarma()
        Else
            MessageBox.Show("Revisa el tiempo, por favor", "Alarma incompleta", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        dgv.ClearSelection()
    End Sub

    ''' <summary>
    ''' The interval is the seconds to the due time, rounded, times 1000; due 90.4 s from now gives
    ''' 90000 ms. A time at or before now ends the application after the message, which is why
    ''' SiguienteEvento stops rows due within one second before choosing.
    ''' </summary>
    Private Sub Temporizador(ByVal tiempo As DateTime)
        Timer1.Stop()
        Dim ahora As DateTime = Now
        If ahora < tiempo Then
            Timer1.Interval = CInt(Math.Round(tiempo.Subtract(ahora).TotalSeconds)) * 1000
            Timer1.Start()
        Else
            MsgBox("Fallo al programar la alarma" & vbCrLf & "El programa debe ser reiniciado")
            End
        End If
    End Sub

    ''' <summary>
    ''' Each grid row becomes one table row of topic, message, due time and active state; images are
    ''' not stored and are rebuilt from topic and state on load. The schema is written with the data
    ''' so ReadXml restores the column types.
    ''' </summary>
    Private Sub GuardarDatagridview(ByVal fichero As String)
        Dim tabla As New DataTable
        tabla.Columns.Add("Tipo", Type.GetType("System.String"))
        tabla.Columns.Add("Mensaje", Type.GetType("System.String"))
        tabla.Columns.Add("Fecha", Type.GetType("System.DateTime"))
        tabla.Columns.Add("Estado", Type.GetType("System.Boolean"))

        For Each fila As DataGridViewRow In dgv.Rows
            Dim nuevaFila As DataRow = tabla.NewRow()
            nuevaFila(0) = fila.Cells(1).Value.ToString
            nuevaFila(1) = fila.Cells(2).Value.ToString
            nuevaFila(2) = DateTime.Parse(fila.Cells(3).Value.ToString)
            ' Only the "on" Tag gives True; stopped and past alarms are saved as False.
            If CType(fila.Cells(4).Value, Bitmap).Tag Is "on" Then nuevaFila(3) = True Else nuevaFila(3) = False
            tabla.Rows.Add(nuevaFila)
        Next
        ' WriteXml needs a table name to serialize a DataTable.
        tabla.TableName = "contenido"
        tabla.WriteXml(fichero, XmlWriteMode.WriteSchema)
    End Sub

    ''' <summary>
    ''' Rows are appended, not replacing the grid, so an import adds to the current alarms. A
    ''' missing file does nothing, and any exception while reading or adding is swallowed, keeping
    ''' the rows already added.
    ''' </summary>
    Private Sub CargarDataGridView(ByVal nombreFichero As String)
        Dim FI As New FileInfo(nombreFichero)
        If FI.Exists Then
            Try
                Dim tabla As New DataTable
                Dim ajustes As New System.Xml.XmlReaderSettings
                ' DTD processing is refused and no resolver is set, so reading cannot fetch
                ' external entities.
                ajustes.DtdProcessing = System.Xml.DtdProcessing.Prohibit
                ajustes.XmlResolver = Nothing
                Using lector As System.Xml.XmlReader = System.Xml.XmlReader.Create(FI.FullName, ajustes)
                    tabla.ReadXml(lector)
                End Using
                ' Only the program's own list is consumed; a file chosen for import is left where it is.
                If nombreFichero = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\contenido.xml" Then FI.Delete()
                For Each row As DataRow In tabla.Rows
                    ' State is compared as text: any value other than "False" restores a running
                    ' alarm tagged "on".
                    If row(3).ToString <> "False" Then
                        Dim imagenTiempo = My.Resources.alarmclock_run
                        imagenTiempo.Tag = "on"
                        dgv.Rows.Add(ObtenerImagen(row(0).ToString), row(0).ToString, row(1).ToString, DateTime.Parse(row(2).ToString), imagenTiempo, My.Resources.delete2)
                    Else
                        Dim imagenTiempo = My.Resources.alarmclock_stop
                        dgv.Rows.Add(ObtenerImagen(row(0).ToString), row(0).ToString, row(1).ToString, DateTime.Parse(row(2).ToString), imagenTiempo, My.Resources.delete2)
                    End If
                Next
                dgv.ClearSelection()
                dgv.Sort(dgvHora, System.ComponentModel.ListSortDirection.Ascending)
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Used both for new rows and for loaded ones, since the XML keeps only the topic text.
    ''' </summary>
    Private Function ObtenerImagen(ByVal nombre As String) As Image
        Select Case nombre
            ' Any other name, including "Sumos", gets the sumos image.
            Case "Recursos" : Return My.Resources.recursos
            Case "Construir" : Return My.Resources.construir
            Case "Ejercitos" : Return My.Resources.ejercitos
            Case "Ninjutsu" : Return My.Resources.ninjutsu
            Case "Politicas" : Return My.Resources.politicas
            Case "Comercio" : Return My.Resources.comercio
            Case "Samurais" : Return My.Resources.samurais
            Case Else : Return My.Resources.sumos
        End Select
    End Function

    ''' <summary>
    ''' Column 5 deletes the row, asking first through FormPregunta when ckPregunta is checked;
    ''' column 4 toggles between running and stopped. Both paths end in ActivarAlarma, which
    ''' recomputes the next alarm and saves.
    ''' </summary>
    Private Sub dgv_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentClick
        If e.RowIndex >= 0 And e.ColumnIndex = 5 Then
            Dim estado As New FormPregunta(dgv.Rows(e.RowIndex).Cells(2).Value.ToString, dgv.Rows(e.RowIndex).Cells(1).Value.ToString)
            ' Mono's grid scrolls its current cell into view when that cell's row is removed, which hides
            ' the first column: the clicked cell is let go first.
            dgv.CurrentCell = Nothing
            If ckPregunta.Checked Then
                If estado.ShowDialog = Windows.Forms.DialogResult.Yes Then
                    dgv.Rows.RemoveAt(e.RowIndex)
                    ActivarAlarma()
                End If
            Else
                dgv.Rows.RemoveAt(e.RowIndex)
                ActivarAlarma()
            End If
            ' The dialog is disposed in both branches, including when it was never shown.
            estado.Dispose()
        ElseIf e.RowIndex >= 0 And e.ColumnIndex = 4 Then
            With dgv.Rows(e.RowIndex)
                ' Turning on a row whose time has passed has no lasting effect: ActivarAlarma's
                ' SiguienteEvento sets any row due within a second back to the stop image.
                If CType(.Cells(e.ColumnIndex).Value, Image).Tag Is "on" Then
                    .Cells(e.ColumnIndex).Value = My.Resources.alarmclock_stop
                Else
                    Dim imagenTiempo = My.Resources.alarmclock_run
                    imagenTiempo.Tag = "on"
                    .Cells(e.ColumnIndex).Value = imagenTiempo
                End If
                ActivarAlarma()
            End With
        End If
    End Sub

    ' Mono's DataGridView never raises CellContentDoubleClick, so the cell's double-click starts the edit.
    Private Sub dgv_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellDoubleClick
        ' Only message and due-time cells start an edit, which loads the row into the input
        ' controls and removes it from the grid.
        If e.RowIndex >= 0 And e.ColumnIndex > 1 And e.ColumnIndex < 4 Then
            If MessageBox.Show("Editar", "Alarmas", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Dim tiempo As DateTime = DateTime.Parse(dgv.Rows(e.RowIndex).Cells(3).Value.ToString)
                Dim ahora As DateTime = Now
                If tiempo < ahora Then
                    MessageBox.Show("Asigne una hora mayor que la actual (" & Now.ToString & ")", "Alarmas", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    cbDias.Text = "0"
                    cbHoras.Text = "00"
                    cbMinutos.Text = "00"
                    cbSegundos.Text = "00"
                Else
                    Dim diferencia As TimeSpan = tiempo.Subtract(ahora)
                    ' The combos are set by index: days above 9 are capped at "9", hours and
                    ' minutes by value, seconds in tens, so 2 h 5 min 47 s left selects hours 2,
                    ' minutes 5, seconds index 4.
                    If diferencia.Days > 9 Then
                        cbDias.Text = "9"
                    Else
                        cbDias.SelectedIndex = diferencia.Days
                    End If
                    cbHoras.SelectedIndex = diferencia.Hours
                    cbMinutos.SelectedIndex = diferencia.Minutes
                    cbSegundos.SelectedIndex = diferencia.Seconds \ 10
                End If
                Dim mensaje As String = dgv.Rows(e.RowIndex).Cells(2).Value.ToString
                ' The game prefix is stripped and that game reselected; a message with neither
                ' prefix clears the game text. Replace removes each occurrence of the prefix in
                ' the message.
                If My.Settings.Multijuego Then
                    If mensaje.StartsWith(cbPartida.Items(0).ToString & ": ") Then
                        mensaje = mensaje.Replace(cbPartida.Items(0).ToString & ": ", "")
                        cbPartida.SelectedIndex = 0
                    ElseIf mensaje.StartsWith(cbPartida.Items(1).ToString & ": ") Then
                        mensaje = mensaje.Replace(cbPartida.Items(1).ToString & ": ", "")
                        cbPartida.SelectedIndex = 1
                    Else
                        cbPartida.Text = ""
                    End If
                End If
                tbMensaje.Text = mensaje

                ' FindStringExact gives -1 for a topic not in the list, which clears the
                ' selection.
                cbTema.SelectedIndex = cbTema.FindStringExact(dgv.Rows(e.RowIndex).Cells(1).Value.ToString)

                ' The row is removed, saved and the timer armed for the next alarm at once. The alarm
                ' exists again only if the user presses OK with the loaded fields.
                dgv.CurrentCell = Nothing ' Mono, as in dgv_CellContentClick
                dgv.Rows.RemoveAt(e.RowIndex)
                ActivarAlarma()
            End If
        End If
    End Sub

    Private Sub dgv_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgv.ColumnHeaderMouseClick
        ' Static keeps the direction between clicks, so the first click on column 0 sorts
        ' descending and each later click reverses it.
        Static direccion As System.ComponentModel.ListSortDirection = System.ComponentModel.ListSortDirection.Ascending
        If e.ColumnIndex = 0 Then
            If direccion = ComponentModel.ListSortDirection.Ascending Then
                direccion = ComponentModel.ListSortDirection.Descending
            Else
                direccion = ComponentModel.ListSortDirection.Ascending
            End If
            dgv.Sort(dgvTemaDescripcion, direccion)
        End If
    End Sub

    Private Sub dgv_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv.MouseHover
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub dgv_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Runs before ActivarAlarma in Timer1_Tick, so proximoAviso still describes the alarm that
    ''' fired. The message is found by matching each row's due-time text with hora; if several rows
    ''' share that time, the last match wins.
    ''' </summary>
    Public Sub AlarmaRing()
        Restaurar()
        PanelAlarma.Visible = True
        lbTipo.Text = proximoAviso.tema
        For Each fila As DataGridViewRow In dgv.Rows
            If fila.Cells(3).Value.ToString = proximoAviso.hora Then tbMensajeAlarma.Text = fila.Cells(2).Value.ToString
        Next
        PictureBox1.Image = proximoAviso.imagen

        gramola.Ctlcontrols.stop()
        Dim ArchivoPorDefecto As String = My.Application.Info.DirectoryPath & "\R2D2WST3.mp3"

        Dim FI As FileInfo
        ' The sound is the archivoAudio setting when it names an existing file, otherwise the
        ' default file in the application folder; with sound off the player is paused instead.
        If My.Settings.archivoAudio = "" Then
            FI = New FileInfo(ArchivoPorDefecto)
        Else
            FI = New FileInfo(My.Settings.archivoAudio)
            If Not FI.Exists Then
                FI = New FileInfo(ArchivoPorDefecto)
            End If
        End If

        If ckSonido.Checked Then
            gramola.URL = FI.FullName
            gramola.Ctlcontrols.play()
        Else
            gramola.Ctlcontrols.pause()
        End If

        ' The stop button gets focus so it can be pressed from the keyboard.
        btAlarmaOFF.Focus()
        FI = Nothing
    End Sub

    Private Sub btAlarmaOFF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAlarmaOFF.Click
        PanelAlarma.Visible = False
        gramola.Ctlcontrols.stop()
    End Sub

    ''' <summary>
    ''' Saving after SiguienteEvento means rows it has just marked as past are stored as stopped.
    ''' </summary>
    Private Sub ActivarAlarma()
        Dim tiempo As DateTime = SiguienteEvento()
        GuardarDatagridview(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\contenido.xml")
        If proximoAviso.tema <> "" Then
            Temporizador(tiempo)
        Else
            Timer1.Stop()
        End If
    End Sub

    ''' <summary>
    ''' The first pass gives every row due within one second of now the stop image and a pale
    ''' colour. The second pass keeps the earliest running row, starting from one year ahead; with
    ''' running rows at 10:05 and 10:10 and a stopped one at 10:02, it picks 10:05. A running alarm
    ''' more than a year away is never chosen, and when none qualifies the one-year value is
    ''' returned with an empty tema.
    ''' </summary>
    Private Function SiguienteEvento() As DateTime
        Dim Prox As DateTime = Now.AddYears(1)
        proximoAviso.tema = ""
        proximoAviso.mensaje = ""
        proximoAviso.imagen = Nothing

        For i As Integer = dgv.Rows.Count - 1 To 0 Step -1
            If DateTime.Parse(dgv.Rows(i).Cells(3).Value.ToString) <= Now.AddSeconds(1) Then
                dgv.Rows(i).Cells(4).Value = My.Resources.alarmclock_stop
                dgv.Rows(i).DefaultCellStyle.BackColor = Color.PaleGoldenrod
                dgv.Rows(i).DefaultCellStyle.SelectionBackColor = Color.PaleGoldenrod
            End If
        Next

        For i As Integer = 0 To dgv.Rows.Count - 1
            If Prox > DateTime.Parse(dgv.Rows(i).Cells(3).Value.ToString) Then
                With dgv.Rows(i)
                    If CType(.Cells(4).Value, Image).Tag Is "on" Then
                        Prox = DateTime.Parse(.Cells(3).Value.ToString)
                        proximoAviso.tema = .Cells(1).Value.ToString
                        proximoAviso.mensaje = .Cells(2).Value.ToString
                        proximoAviso.imagen = .Cells(0).Value
                        proximoAviso.hora = .Cells(3).Value.ToString
                    End If
                End With
            End If
        Next
        Return Prox
    End Function

    ''' <summary>
    ''' Reverses what Form1_Resize does on minimize: shows the window, restores its state and
    ''' taskbar button, then brings it forward.
    ''' </summary>
    Private Sub Restaurar()
        Me.Show()
        Me.WindowState = Windows.Forms.FormWindowState.Normal
        ShowInTaskbar = True
        Me.Activate()
    End Sub

    Private Sub Mostrar(ByVal sender As Object, ByVal e As EventArgs)
        Restaurar()
    End Sub

    ''' <summary>
    ''' Runs on a left-button click as well.
    ''' </summary>
    Private Sub NotifyIcon1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NotifyIcon1.Click
        ' Mono raises Click for the right-button release too, after the menu's Salir has closed the form.
        If NotifyIcon1.Visible Then Restaurar()
    End Sub

    Private Sub Salir_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Timer1 fires once per arming, since ActivarAlarma either re-arms it through Temporizador or
    ''' stops it. The one-second margin in SiguienteEvento marks the fired row stopped even if the
    ''' rounded interval made the tick up to half a second early.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        AlarmaRing()
        ActivarAlarma()
    End Sub

    ''' <summary>
    ''' Writes the same format as the automatic save to a chosen file; the application-data copy is
    ''' not touched.
    ''' </summary>
    Private Sub btExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExportar.Click
        Dim ventana As New SaveFileDialog
        ventana.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        ventana.Filter = "xml|*.xml"
        If ventana.ShowDialog() = Windows.Forms.DialogResult.OK Then
            GuardarDatagridview(ventana.FileName)
            MessageBox.Show("Guardado")
        End If
        ventana.Dispose()
        ventana = Nothing
    End Sub

    ''' <summary>
    ''' CargarDataGridView deletes only the application-data file, so the imported file stays;
    ''' ActivarAlarma then saves the merged list and re-arms the timer.
    ''' </summary>
    Private Sub btImportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImportar.Click
        Dim ventana As New OpenFileDialog
        ventana.Multiselect = False
        ventana.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        ventana.Filter = "xml|*.xml"
        If ventana.ShowDialog() = Windows.Forms.DialogResult.OK Then
            CargarDataGridView(ventana.FileName)
            ActivarAlarma()
        End If
        ventana.Dispose()
        ventana = Nothing
    End Sub

    ''' <summary>
    ''' The result fills hours, minutes and tens of seconds while days keep their current value. The
    ''' topic becomes index 2 unless already 2 or 3, an empty message gets a default, and
    ''' PerformClick adds the alarm through btAlarmaON_Click. TopMost is off while the dialog is
    ''' open and reset from ckSiempreVisible afterwards.
    ''' </summary>
    Private Sub btCalculadora_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCalculadora.Click
        Dim ventana As New FormCalculo(ckSiempreVisible.Checked)
        Me.TopMost = False
        If ventana.ShowDialog = Windows.Forms.DialogResult.OK Then
            cbHoras.SelectedIndex = ventana.horas
            cbMinutos.SelectedIndex = ventana.minutos
            cbSegundos.SelectedIndex = ventana.segundos \ 10
            If cbTema.SelectedIndex <> 2 And cbTema.SelectedIndex <> 3 Then cbTema.SelectedIndex = 2
            If tbMensaje.Text = "" Then tbMensaje.Text = "Enviar ejercito a defender"
            btAlarmaON.PerformClick()
        End If
        Me.TopMost = ckSiempreVisible.Checked
        ventana.Dispose()
        ventana = Nothing
    End Sub

    ''' <summary>
    ''' On leaving the combo after its text was edited, the text is compared with the stored name of
    ''' the selected slot. On confirmation the setting and list item are replaced; on refusal the
    ''' slot is reselected, restoring its name. Existing messages keep the old prefix, so
    ''' dgv_CellDoubleClick no longer matches them after a rename.
    ''' </summary>
    Private Sub cbPartida_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbPartida.Leave
        If indiceCbPartida = 1 Then
            If cbPartida.Text <> My.Settings.partida2 Then
                If CambiarNombrePartida(My.Settings.partida2, cbPartida.Text) Then
                    My.Settings.partida2 = cbPartida.Text
                    cbPartida.Items.RemoveAt(1)
                    cbPartida.Items.Insert(1, My.Settings.partida2)
                Else
                    cbPartida.SelectedIndex = indiceCbPartida
                End If
            End If
        Else
            If cbPartida.Text <> My.Settings.partida1 Then
                If CambiarNombrePartida(My.Settings.partida1, cbPartida.Text) Then
                    My.Settings.partida1 = cbPartida.Text
                    cbPartida.Items.RemoveAt(0)
                    cbPartida.Items.Insert(0, My.Settings.partida1)
                Else
                    cbPartida.SelectedIndex = indiceCbPartida
                End If
            End If
        End If
    End Sub

    Private Sub cbPartida_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbPartida.SelectedIndexChanged
        indiceCbPartida = cbPartida.SelectedIndex
    End Sub

    Private Function CambiarNombrePartida(ByVal nombreActual As String, ByVal nuevoNombre As String) As Boolean
        ' The second button is the default, so Enter declines the rename.
        Return MessageBox.Show("¿Desea cambiar el nombre " & nombreActual & "," & vbCrLf & "por el nombre " & nuevoNombre & "?", "Alarmas Shogun", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes
    End Function

    ''' <summary>
    ''' This setting also makes btAlarmaON_Click prefix new messages with the game name.
    ''' </summary>
    Private Sub ckPartidas_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckPartidas.CheckedChanged
        cbPartida.Enabled = ckPartidas.Checked
        My.Settings.Multijuego = ckPartidas.Checked
    End Sub

End Class
