<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormCalculo
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormCalculo))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cbHoras = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cbSegundos = New System.Windows.Forms.ComboBox()
        Me.cbMinutos = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cbHoras2 = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cbSegundos2 = New System.Windows.Forms.ComboBox()
        Me.cbMinutos2 = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btAceptar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(21, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(335, 65)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(21, 118)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(229, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Tiempo que tarda el ejercito o el ninja en llegar:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(237, 146)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(55, 13)
        Me.Label6.TabIndex = 28
        Me.Label6.Text = "Segundos"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(149, 146)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(44, 13)
        Me.Label5.TabIndex = 27
        Me.Label5.Text = "Minutos"
        '
        'cbHoras
        '
        Me.cbHoras.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbHoras.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbHoras.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbHoras.FormattingEnabled = True
        Me.cbHoras.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24"})
        Me.cbHoras.Location = New System.Drawing.Point(24, 143)
        Me.cbHoras.Name = "cbHoras"
        Me.cbHoras.Size = New System.Drawing.Size(42, 21)
        Me.cbHoras.TabIndex = 23
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(66, 146)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 13)
        Me.Label4.TabIndex = 26
        Me.Label4.Text = "Horas"
        '
        'cbSegundos
        '
        Me.cbSegundos.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbSegundos.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbSegundos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSegundos.FormattingEnabled = True
        Me.cbSegundos.Items.AddRange(New Object() {"00", "10", "20", "30", "40", "50"})
        Me.cbSegundos.Location = New System.Drawing.Point(195, 143)
        Me.cbSegundos.Name = "cbSegundos"
        Me.cbSegundos.Size = New System.Drawing.Size(42, 21)
        Me.cbSegundos.TabIndex = 25
        '
        'cbMinutos
        '
        Me.cbMinutos.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbMinutos.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbMinutos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMinutos.FormattingEnabled = True
        Me.cbMinutos.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59"})
        Me.cbMinutos.Location = New System.Drawing.Point(107, 143)
        Me.cbMinutos.Name = "cbMinutos"
        Me.cbMinutos.Size = New System.Drawing.Size(42, 21)
        Me.cbMinutos.TabIndex = 24
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(237, 221)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 13)
        Me.Label3.TabIndex = 34
        Me.Label3.Text = "Segundos"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(149, 221)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(44, 13)
        Me.Label7.TabIndex = 33
        Me.Label7.Text = "Minutos"
        '
        'cbHoras2
        '
        Me.cbHoras2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbHoras2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbHoras2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbHoras2.FormattingEnabled = True
        Me.cbHoras2.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24"})
        Me.cbHoras2.Location = New System.Drawing.Point(24, 218)
        Me.cbHoras2.Name = "cbHoras2"
        Me.cbHoras2.Size = New System.Drawing.Size(42, 21)
        Me.cbHoras2.TabIndex = 29
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(66, 221)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(35, 13)
        Me.Label8.TabIndex = 32
        Me.Label8.Text = "Horas"
        '
        'cbSegundos2
        '
        Me.cbSegundos2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbSegundos2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbSegundos2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSegundos2.FormattingEnabled = True
        Me.cbSegundos2.Items.AddRange(New Object() {"00", "10", "20", "30", "40", "50"})
        Me.cbSegundos2.Location = New System.Drawing.Point(195, 218)
        Me.cbSegundos2.Name = "cbSegundos2"
        Me.cbSegundos2.Size = New System.Drawing.Size(42, 21)
        Me.cbSegundos2.TabIndex = 31
        '
        'cbMinutos2
        '
        Me.cbMinutos2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbMinutos2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbMinutos2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMinutos2.FormattingEnabled = True
        Me.cbMinutos2.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59"})
        Me.cbMinutos2.Location = New System.Drawing.Point(107, 218)
        Me.cbMinutos2.Name = "cbMinutos2"
        Me.cbMinutos2.Size = New System.Drawing.Size(42, 21)
        Me.cbMinutos2.TabIndex = 30
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(21, 193)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(108, 13)
        Me.Label9.TabIndex = 35
        Me.Label9.Text = "Para el ataque faltan:"
        '
        'btAceptar
        '
        Me.btAceptar.Location = New System.Drawing.Point(246, 262)
        Me.btAceptar.Name = "btAceptar"
        Me.btAceptar.Size = New System.Drawing.Size(110, 33)
        Me.btAceptar.TabIndex = 36
        Me.btAceptar.Text = "Hecho"
        Me.btAceptar.UseVisualStyleBackColor = True
        '
        'FormCalculo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(367, 313)
        Me.Controls.Add(Me.btAceptar)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cbHoras2)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cbSegundos2)
        Me.Controls.Add(Me.cbMinutos2)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cbHoras)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cbSegundos)
        Me.Controls.Add(Me.cbMinutos)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "FormCalculo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Calculadora"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cbHoras As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cbSegundos As System.Windows.Forms.ComboBox
    Friend WithEvents cbMinutos As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cbHoras2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cbSegundos2 As System.Windows.Forms.ComboBox
    Friend WithEvents cbMinutos2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btAceptar As System.Windows.Forms.Button
End Class
