<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.PanelAlarma = New System.Windows.Forms.Panel
        Me.tbMensajeAlarma = New System.Windows.Forms.TextBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lbTipo = New System.Windows.Forms.Label
        Me.btAlarmaOFF = New System.Windows.Forms.Button
        Me.cbTema = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.cbSegundos = New System.Windows.Forms.ComboBox
        Me.cbMinutos = New System.Windows.Forms.ComboBox
        Me.cbHoras = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.dgv = New System.Windows.Forms.DataGridView
        Me.dgvTema = New System.Windows.Forms.DataGridViewImageColumn
        Me.dgvTemaDescripcion = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgvDescripcion = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgvHora = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgvEstado = New System.Windows.Forms.DataGridViewImageColumn
        Me.dgvCancelar = New System.Windows.Forms.DataGridViewImageColumn
        Me.Label3 = New System.Windows.Forms.Label
        Me.tbMensaje = New System.Windows.Forms.TextBox
        Me.btAlarmaON = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ckPregunta = New System.Windows.Forms.CheckBox
        Me.btChangeSound = New System.Windows.Forms.Button
        Me.Explorador = New System.Windows.Forms.OpenFileDialog
        Me.Label7 = New System.Windows.Forms.Label
        Me.cbDias = New System.Windows.Forms.ComboBox
        Me.ckSiempreVisible = New System.Windows.Forms.CheckBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cbPartida = New System.Windows.Forms.ComboBox
        Me.btCalculadora = New System.Windows.Forms.Button
        Me.ckSonido = New System.Windows.Forms.CheckBox
        Me.btExportar = New System.Windows.Forms.Button
        Me.btImportar = New System.Windows.Forms.Button
        Me.ckPartidas = New System.Windows.Forms.CheckBox
        Me.gramola = New AxWMPLib.AxWindowsMediaPlayer
        Me.PanelAlarma.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.gramola, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelAlarma
        '
        Me.PanelAlarma.BackColor = System.Drawing.Color.Tomato
        Me.PanelAlarma.Controls.Add(Me.tbMensajeAlarma)
        Me.PanelAlarma.Controls.Add(Me.PictureBox2)
        Me.PanelAlarma.Controls.Add(Me.PictureBox1)
        Me.PanelAlarma.Controls.Add(Me.lbTipo)
        Me.PanelAlarma.Controls.Add(Me.btAlarmaOFF)
        Me.PanelAlarma.Location = New System.Drawing.Point(19, 15)
        Me.PanelAlarma.Name = "PanelAlarma"
        Me.PanelAlarma.Size = New System.Drawing.Size(50, 379)
        Me.PanelAlarma.TabIndex = 1
        '
        'tbMensajeAlarma
        '
        Me.tbMensajeAlarma.BackColor = System.Drawing.Color.Khaki
        Me.tbMensajeAlarma.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMensajeAlarma.Location = New System.Drawing.Point(8, 49)
        Me.tbMensajeAlarma.Multiline = True
        Me.tbMensajeAlarma.Name = "tbMensajeAlarma"
        Me.tbMensajeAlarma.ReadOnly = True
        Me.tbMensajeAlarma.Size = New System.Drawing.Size(424, 182)
        Me.tbMensajeAlarma.TabIndex = 0
        Me.tbMensajeAlarma.Text = "Texto de prueba"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = Global.AlarmaShogun.My.Resources.Resources.shogun
        Me.PictureBox2.Location = New System.Drawing.Point(8, 264)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(290, 106)
        Me.PictureBox2.TabIndex = 8
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(8, 16)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(18, 18)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 7
        Me.PictureBox1.TabStop = False
        '
        'lbTipo
        '
        Me.lbTipo.AutoSize = True
        Me.lbTipo.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTipo.Location = New System.Drawing.Point(32, 12)
        Me.lbTipo.Name = "lbTipo"
        Me.lbTipo.Size = New System.Drawing.Size(83, 25)
        Me.lbTipo.TabIndex = 6
        Me.lbTipo.Text = "Label1"
        '
        'btAlarmaOFF
        '
        Me.btAlarmaOFF.Location = New System.Drawing.Point(304, 314)
        Me.btAlarmaOFF.Name = "btAlarmaOFF"
        Me.btAlarmaOFF.Size = New System.Drawing.Size(128, 32)
        Me.btAlarmaOFF.TabIndex = 5
        Me.btAlarmaOFF.Text = "OK"
        Me.btAlarmaOFF.UseVisualStyleBackColor = True
        '
        'cbTema
        '
        Me.cbTema.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTema.FormattingEnabled = True
        Me.cbTema.Items.AddRange(New Object() {"Comercio", "Construir", "Ejercitos", "Ninjutsu", "Politicas", "Recursos", "Samurais", "Sumos"})
        Me.cbTema.Location = New System.Drawing.Point(47, 8)
        Me.cbTema.Name = "cbTema"
        Me.cbTema.Size = New System.Drawing.Size(116, 21)
        Me.cbTema.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Tema:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(422, 43)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(55, 13)
        Me.Label6.TabIndex = 22
        Me.Label6.Text = "Segundos"
        Me.Label6.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(334, 43)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(44, 13)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "Minutos"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(251, 43)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 13)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "Horas"
        '
        'cbSegundos
        '
        Me.cbSegundos.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbSegundos.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbSegundos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSegundos.FormattingEnabled = True
        Me.cbSegundos.Items.AddRange(New Object() {"00", "10", "20", "30", "40", "50"})
        Me.cbSegundos.Location = New System.Drawing.Point(380, 40)
        Me.cbSegundos.Name = "cbSegundos"
        Me.cbSegundos.Size = New System.Drawing.Size(42, 21)
        Me.cbSegundos.TabIndex = 4
        Me.cbSegundos.Visible = False
        '
        'cbMinutos
        '
        Me.cbMinutos.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbMinutos.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbMinutos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMinutos.FormattingEnabled = True
        Me.cbMinutos.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59"})
        Me.cbMinutos.Location = New System.Drawing.Point(292, 40)
        Me.cbMinutos.Name = "cbMinutos"
        Me.cbMinutos.Size = New System.Drawing.Size(42, 21)
        Me.cbMinutos.TabIndex = 3
        '
        'cbHoras
        '
        Me.cbHoras.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbHoras.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbHoras.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbHoras.FormattingEnabled = True
        Me.cbHoras.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24"})
        Me.cbHoras.Location = New System.Drawing.Point(209, 40)
        Me.cbHoras.Name = "cbHoras"
        Me.cbHoras.Size = New System.Drawing.Size(42, 21)
        Me.cbHoras.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(4, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 13)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Aviso dentro de:"
        '
        'dgv
        '
        Me.dgv.AllowUserToAddRows = False
        Me.dgv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgv.BackgroundColor = System.Drawing.Color.LightSteelBlue
        Me.dgv.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgvTema, Me.dgvTemaDescripcion, Me.dgvDescripcion, Me.dgvHora, Me.dgvEstado, Me.dgvCancelar})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgv.Location = New System.Drawing.Point(0, 211)
        Me.dgv.MinimumSize = New System.Drawing.Size(504, 228)
        Me.dgv.Name = "dgv"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgv.RowHeadersVisible = False
        Me.dgv.RowTemplate.Height = 32
        Me.dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv.Size = New System.Drawing.Size(504, 228)
        Me.dgv.TabIndex = 0
        '
        'dgvTema
        '
        Me.dgvTema.HeaderText = "Tema"
        Me.dgvTema.Name = "dgvTema"
        Me.dgvTema.ReadOnly = True
        Me.dgvTema.Width = 38
        '
        'dgvTemaDescripcion
        '
        Me.dgvTemaDescripcion.HeaderText = "temaDescripcion"
        Me.dgvTemaDescripcion.Name = "dgvTemaDescripcion"
        Me.dgvTemaDescripcion.Visible = False
        '
        'dgvDescripcion
        '
        Me.dgvDescripcion.HeaderText = "Descripcion"
        Me.dgvDescripcion.Name = "dgvDescripcion"
        Me.dgvDescripcion.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDescripcion.Width = 275
        '
        'dgvHora
        '
        Me.dgvHora.HeaderText = "Hora"
        Me.dgvHora.Name = "dgvHora"
        Me.dgvHora.ReadOnly = True
        Me.dgvHora.Width = 116
        '
        'dgvEstado
        '
        Me.dgvEstado.HeaderText = ""
        Me.dgvEstado.Name = "dgvEstado"
        Me.dgvEstado.ReadOnly = True
        Me.dgvEstado.Width = 28
        '
        'dgvCancelar
        '
        Me.dgvCancelar.HeaderText = ""
        Me.dgvCancelar.Name = "dgvCancelar"
        Me.dgvCancelar.ReadOnly = True
        Me.dgvCancelar.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvCancelar.Width = 28
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(4, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 13)
        Me.Label3.TabIndex = 25
        Me.Label3.Text = "Accion:"
        '
        'tbMensaje
        '
        Me.tbMensaje.Location = New System.Drawing.Point(47, 70)
        Me.tbMensaje.Multiline = True
        Me.tbMensaje.Name = "tbMensaje"
        Me.tbMensaje.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbMensaje.Size = New System.Drawing.Size(365, 73)
        Me.tbMensaje.TabIndex = 5
        '
        'btAlarmaON
        '
        Me.btAlarmaON.Image = Global.AlarmaShogun.My.Resources.Resources.alarmclockBig
        Me.btAlarmaON.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btAlarmaON.Location = New System.Drawing.Point(418, 70)
        Me.btAlarmaON.Name = "btAlarmaON"
        Me.btAlarmaON.Size = New System.Drawing.Size(64, 73)
        Me.btAlarmaON.TabIndex = 6
        Me.btAlarmaON.Text = "OK"
        Me.btAlarmaON.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btAlarmaON.UseVisualStyleBackColor = True
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Text = "NotifyIcon1"
        Me.NotifyIcon1.Visible = True
        '
        'ckPregunta
        '
        Me.ckPregunta.AutoSize = True
        Me.ckPregunta.Location = New System.Drawing.Point(7, 149)
        Me.ckPregunta.Name = "ckPregunta"
        Me.ckPregunta.Size = New System.Drawing.Size(154, 17)
        Me.ckPregunta.TabIndex = 28
        Me.ckPregunta.Text = "Preguntar antes de eliminar"
        Me.ckPregunta.UseVisualStyleBackColor = True
        '
        'btChangeSound
        '
        Me.btChangeSound.Location = New System.Drawing.Point(380, 6)
        Me.btChangeSound.Name = "btChangeSound"
        Me.btChangeSound.Size = New System.Drawing.Size(59, 42)
        Me.btChangeSound.TabIndex = 7
        Me.btChangeSound.Text = "Cambiar sonido"
        Me.btChangeSound.UseVisualStyleBackColor = True
        '
        'Explorador
        '
        Me.Explorador.FileName = "OpenFileDialog1"
        Me.Explorador.Filter = "Archivos de sonido|*.mp3;*.wma;*.wave;*.wav;*.ogg"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(136, 43)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(30, 13)
        Me.Label7.TabIndex = 31
        Me.Label7.Text = "Días"
        '
        'cbDias
        '
        Me.cbDias.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbDias.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbDias.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbDias.FormattingEnabled = True
        Me.cbDias.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.cbDias.Location = New System.Drawing.Point(94, 40)
        Me.cbDias.Name = "cbDias"
        Me.cbDias.Size = New System.Drawing.Size(42, 21)
        Me.cbDias.TabIndex = 1
        '
        'ckSiempreVisible
        '
        Me.ckSiempreVisible.AutoSize = True
        Me.ckSiempreVisible.Location = New System.Drawing.Point(380, 149)
        Me.ckSiempreVisible.Name = "ckSiempreVisible"
        Me.ckSiempreVisible.Size = New System.Drawing.Size(97, 17)
        Me.ckSiempreVisible.TabIndex = 32
        Me.ckSiempreVisible.Text = "Siempre Visible"
        Me.ckSiempreVisible.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cbPartida)
        Me.Panel1.Controls.Add(Me.btChangeSound)
        Me.Panel1.Controls.Add(Me.btCalculadora)
        Me.Panel1.Controls.Add(Me.ckSonido)
        Me.Panel1.Controls.Add(Me.btExportar)
        Me.Panel1.Controls.Add(Me.btImportar)
        Me.Panel1.Controls.Add(Me.tbMensaje)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.cbDias)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.ckSiempreVisible)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.cbTema)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.cbHoras)
        Me.Panel1.Controls.Add(Me.ckPregunta)
        Me.Panel1.Controls.Add(Me.btAlarmaON)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.cbSegundos)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.cbMinutos)
        Me.Panel1.Controls.Add(Me.ckPartidas)
        Me.Panel1.Location = New System.Drawing.Point(0, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(514, 201)
        Me.Panel1.TabIndex = 33
        '
        'cbPartida
        '
        Me.cbPartida.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbPartida.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbPartida.FormattingEnabled = True
        Me.cbPartida.Location = New System.Drawing.Point(233, 8)
        Me.cbPartida.Name = "cbPartida"
        Me.cbPartida.Size = New System.Drawing.Size(141, 21)
        Me.cbPartida.TabIndex = 36
        '
        'btCalculadora
        '
        Me.btCalculadora.Image = Global.AlarmaShogun.My.Resources.Resources.calculator
        Me.btCalculadora.Location = New System.Drawing.Point(445, 6)
        Me.btCalculadora.Name = "btCalculadora"
        Me.btCalculadora.Size = New System.Drawing.Size(37, 45)
        Me.btCalculadora.TabIndex = 34
        Me.btCalculadora.UseVisualStyleBackColor = True
        '
        'ckSonido
        '
        Me.ckSonido.AutoSize = True
        Me.ckSonido.Location = New System.Drawing.Point(209, 149)
        Me.ckSonido.Name = "ckSonido"
        Me.ckSonido.Size = New System.Drawing.Size(95, 17)
        Me.ckSonido.TabIndex = 33
        Me.ckSonido.Text = "Activar Sonido"
        Me.ckSonido.UseVisualStyleBackColor = True
        '
        'btExportar
        '
        Me.btExportar.Location = New System.Drawing.Point(323, 172)
        Me.btExportar.Name = "btExportar"
        Me.btExportar.Size = New System.Drawing.Size(159, 26)
        Me.btExportar.TabIndex = 9
        Me.btExportar.Text = "Exportar Alarmas"
        Me.btExportar.UseVisualStyleBackColor = True
        '
        'btImportar
        '
        Me.btImportar.Location = New System.Drawing.Point(7, 172)
        Me.btImportar.Name = "btImportar"
        Me.btImportar.Size = New System.Drawing.Size(159, 26)
        Me.btImportar.TabIndex = 8
        Me.btImportar.Text = "Importar Alarmas"
        Me.btImportar.UseVisualStyleBackColor = True
        '
        'ckPartidas
        '
        Me.ckPartidas.AutoSize = True
        Me.ckPartidas.Location = New System.Drawing.Point(170, 10)
        Me.ckPartidas.Name = "ckPartidas"
        Me.ckPartidas.Size = New System.Drawing.Size(67, 17)
        Me.ckPartidas.TabIndex = 37
        Me.ckPartidas.Text = "Partidas:"
        Me.ckPartidas.UseVisualStyleBackColor = True
        '
        'gramola
        '
        Me.gramola.Enabled = True
        Me.gramola.Location = New System.Drawing.Point(12, 400)
        Me.gramola.Name = "gramola"
        Me.gramola.OcxState = CType(resources.GetObject("gramola.OcxState"), System.Windows.Forms.AxHost.State)
        Me.gramola.Size = New System.Drawing.Size(24, 27)
        Me.gramola.TabIndex = 34
        Me.gramola.Visible = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(502, 439)
        Me.Controls.Add(Me.gramola)
        Me.Controls.Add(Me.PanelAlarma)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.dgv)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(510, 473)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Alarmas"
        Me.PanelAlarma.ResumeLayout(False)
        Me.PanelAlarma.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.gramola, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelAlarma As System.Windows.Forms.Panel
    Friend WithEvents tbMensajeAlarma As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lbTipo As System.Windows.Forms.Label
    Friend WithEvents btAlarmaOFF As System.Windows.Forms.Button
    Friend WithEvents cbTema As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cbSegundos As System.Windows.Forms.ComboBox
    Friend WithEvents cbMinutos As System.Windows.Forms.ComboBox
    Friend WithEvents cbHoras As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tbMensaje As System.Windows.Forms.TextBox
    Friend WithEvents btAlarmaON As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents ckPregunta As System.Windows.Forms.CheckBox
    Friend WithEvents btChangeSound As System.Windows.Forms.Button
    Friend WithEvents Explorador As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cbDias As System.Windows.Forms.ComboBox
    Friend WithEvents ckSiempreVisible As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btExportar As System.Windows.Forms.Button
    Friend WithEvents btImportar As System.Windows.Forms.Button
    Friend WithEvents ckSonido As System.Windows.Forms.CheckBox
    Friend WithEvents gramola As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents btCalculadora As System.Windows.Forms.Button
    Friend WithEvents cbPartida As System.Windows.Forms.ComboBox
    Friend WithEvents dgvTema As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents dgvTemaDescripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvDescripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvHora As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvEstado As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents dgvCancelar As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents ckPartidas As System.Windows.Forms.CheckBox

End Class
