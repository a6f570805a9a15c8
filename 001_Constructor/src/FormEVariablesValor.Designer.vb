<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEVariablesValor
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
        Me.components = New System.ComponentModel.Container
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtAno = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.ComboMes = New System.Windows.Forms.ComboBox
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.ButtonSeleccionar = New System.Windows.Forms.Button
        Me.ButtonExportar = New System.Windows.Forms.Button
        Me.ButtonBuscar = New System.Windows.Forms.Button
        Me.DGVBuscar = New System.Windows.Forms.DataGridView
        Me.TxtObra = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxtApellido1 = New System.Windows.Forms.TextBox
        Me.TxtApellido2 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.LabelSuma = New System.Windows.Forms.Label
        Me.TxtTotalColumna = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.ComboBoxNombreGrilla = New System.Windows.Forms.ComboBox
        Me.ButtonImportar = New System.Windows.Forms.Button
        Me.ofdArchivo = New System.Windows.Forms.OpenFileDialog
        Me.ComboBoxNomina = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.ComboBoxOrden = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.ButtonImportarTratos = New System.Windows.Forms.Button
        Me.ButtonCargarSueldoB = New System.Windows.Forms.Button
        Me.BtnDiasNoContra = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BtnBaseLicen = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.ButtonCargarPrestamos = New System.Windows.Forms.Button
        Me.BtnCalLicencia = New System.Windows.Forms.Button
        Me.ButtonNotas = New System.Windows.Forms.Button
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label12.Location = New System.Drawing.Point(789, 9)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(158, 23)
        Me.Label12.TabIndex = 567
        Me.Label12.Text = "Ingreso de Datos"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(365, 106)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(26, 13)
        Me.Label3.TabIndex = 559
        Me.Label3.Text = "Año"
        '
        'TxtAno
        '
        Me.TxtAno.Location = New System.Drawing.Point(404, 103)
        Me.TxtAno.Name = "TxtAno"
        Me.TxtAno.ReadOnly = True
        Me.TxtAno.Size = New System.Drawing.Size(66, 20)
        Me.TxtAno.TabIndex = 557
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(493, 105)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(27, 13)
        Me.Label29.TabIndex = 556
        Me.Label29.Text = "Mes"
        '
        'ComboMes
        '
        Me.ComboMes.FormattingEnabled = True
        Me.ComboMes.Location = New System.Drawing.Point(539, 101)
        Me.ComboMes.Name = "ComboMes"
        Me.ComboMes.Size = New System.Drawing.Size(66, 21)
        Me.ComboMes.TabIndex = 555
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(1002, 8)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 551
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'ButtonSeleccionar
        '
        Me.ButtonSeleccionar.Location = New System.Drawing.Point(892, 44)
        Me.ButtonSeleccionar.Name = "ButtonSeleccionar"
        Me.ButtonSeleccionar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonSeleccionar.TabIndex = 547
        Me.ButtonSeleccionar.Text = "Seleccionar"
        Me.ButtonSeleccionar.UseVisualStyleBackColor = True
        Me.ButtonSeleccionar.Visible = False
        '
        'ButtonExportar
        '
        Me.ButtonExportar.Location = New System.Drawing.Point(779, 44)
        Me.ButtonExportar.Name = "ButtonExportar"
        Me.ButtonExportar.Size = New System.Drawing.Size(107, 23)
        Me.ButtonExportar.TabIndex = 550
        Me.ButtonExportar.Text = "Exportar a Excel"
        Me.ButtonExportar.UseVisualStyleBackColor = True
        '
        'ButtonBuscar
        '
        Me.ButtonBuscar.Location = New System.Drawing.Point(987, 102)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonBuscar.TabIndex = 545
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        '
        'DGVBuscar
        '
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.AllowUserToOrderColumns = True
        Me.DGVBuscar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DGVBuscar.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DGVBuscar.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGVBuscar.Location = New System.Drawing.Point(4, 162)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGVBuscar.Size = New System.Drawing.Size(1094, 396)
        Me.DGVBuscar.TabIndex = 546
        '
        'TxtObra
        '
        Me.TxtObra.Location = New System.Drawing.Point(753, 105)
        Me.TxtObra.Name = "TxtObra"
        Me.TxtObra.ReadOnly = True
        Me.TxtObra.Size = New System.Drawing.Size(100, 20)
        Me.TxtObra.TabIndex = 568
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(648, 106)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 13)
        Me.Label1.TabIndex = 569
        Me.Label1.Text = "Centro de Resultado"
        '
        'TxtApellido1
        '
        Me.TxtApellido1.Location = New System.Drawing.Point(753, 130)
        Me.TxtApellido1.Name = "TxtApellido1"
        Me.TxtApellido1.Size = New System.Drawing.Size(100, 20)
        Me.TxtApellido1.TabIndex = 570
        '
        'TxtApellido2
        '
        Me.TxtApellido2.Location = New System.Drawing.Point(946, 130)
        Me.TxtApellido2.Name = "TxtApellido2"
        Me.TxtApellido2.Size = New System.Drawing.Size(152, 20)
        Me.TxtApellido2.TabIndex = 571
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(649, 133)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 13)
        Me.Label2.TabIndex = 572
        Me.Label2.Text = "Apellido Pat."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(871, 135)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(68, 13)
        Me.Label4.TabIndex = 573
        Me.Label4.Text = "Apellido Mat."
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1106, 41)
        Me.PictureBox2.TabIndex = 566
        Me.PictureBox2.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox4.Location = New System.Drawing.Point(0, 590)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1106, 14)
        Me.PictureBox4.TabIndex = 554
        Me.PictureBox4.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.Control
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(4, 93)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1234, 66)
        Me.PictureBox1.TabIndex = 552
        Me.PictureBox1.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(2, 37)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1777, 58)
        Me.PictureBox3.TabIndex = 553
        Me.PictureBox3.TabStop = False
        '
        'LabelSuma
        '
        Me.LabelSuma.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelSuma.AutoSize = True
        Me.LabelSuma.Location = New System.Drawing.Point(864, 567)
        Me.LabelSuma.Name = "LabelSuma"
        Me.LabelSuma.Size = New System.Drawing.Size(75, 13)
        Me.LabelSuma.TabIndex = 575
        Me.LabelSuma.Text = "Total Columna"
        '
        'TxtTotalColumna
        '
        Me.TxtTotalColumna.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtTotalColumna.Location = New System.Drawing.Point(946, 564)
        Me.TxtTotalColumna.Name = "TxtTotalColumna"
        Me.TxtTotalColumna.ReadOnly = True
        Me.TxtTotalColumna.Size = New System.Drawing.Size(100, 20)
        Me.TxtTotalColumna.TabIndex = 574
        Me.TxtTotalColumna.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 107)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(30, 13)
        Me.Label5.TabIndex = 577
        Me.Label5.Text = "Grilla"
        '
        'ComboBoxNombreGrilla
        '
        Me.ComboBoxNombreGrilla.Enabled = False
        Me.ComboBoxNombreGrilla.FormattingEnabled = True
        Me.ComboBoxNombreGrilla.Location = New System.Drawing.Point(61, 103)
        Me.ComboBoxNombreGrilla.Name = "ComboBoxNombreGrilla"
        Me.ComboBoxNombreGrilla.Size = New System.Drawing.Size(271, 21)
        Me.ComboBoxNombreGrilla.TabIndex = 578
        '
        'ButtonImportar
        '
        Me.ButtonImportar.Location = New System.Drawing.Point(649, 44)
        Me.ButtonImportar.Name = "ButtonImportar"
        Me.ButtonImportar.Size = New System.Drawing.Size(124, 23)
        Me.ButtonImportar.TabIndex = 579
        Me.ButtonImportar.Text = "Importar desde Excel"
        Me.ButtonImportar.UseVisualStyleBackColor = True
        '
        'ComboBoxNomina
        '
        Me.ComboBoxNomina.FormattingEnabled = True
        Me.ComboBoxNomina.Location = New System.Drawing.Point(61, 130)
        Me.ComboBoxNomina.Name = "ComboBoxNomina"
        Me.ComboBoxNomina.Size = New System.Drawing.Size(271, 21)
        Me.ComboBoxNomina.TabIndex = 581
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Location = New System.Drawing.Point(12, 135)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(43, 13)
        Me.Label11.TabIndex = 580
        Me.Label11.Text = "Nómina"
        '
        'ComboBoxOrden
        '
        Me.ComboBoxOrden.FormattingEnabled = True
        Me.ComboBoxOrden.Location = New System.Drawing.Point(496, 130)
        Me.ComboBoxOrden.Name = "ComboBoxOrden"
        Me.ComboBoxOrden.Size = New System.Drawing.Size(138, 21)
        Me.ComboBoxOrden.TabIndex = 583
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(365, 133)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(105, 13)
        Me.Label10.TabIndex = 582
        Me.Label10.Text = "Ordenar Pantalla Por"
        '
        'ButtonImportarTratos
        '
        Me.ButtonImportarTratos.Location = New System.Drawing.Point(18, 44)
        Me.ButtonImportarTratos.Name = "ButtonImportarTratos"
        Me.ButtonImportarTratos.Size = New System.Drawing.Size(100, 23)
        Me.ButtonImportarTratos.TabIndex = 584
        Me.ButtonImportarTratos.Text = "Importar Tratos"
        Me.ButtonImportarTratos.UseVisualStyleBackColor = True
        '
        'ButtonCargarSueldoB
        '
        Me.ButtonCargarSueldoB.Location = New System.Drawing.Point(153, 70)
        Me.ButtonCargarSueldoB.Name = "ButtonCargarSueldoB"
        Me.ButtonCargarSueldoB.Size = New System.Drawing.Size(118, 23)
        Me.ButtonCargarSueldoB.TabIndex = 585
        Me.ButtonCargarSueldoB.Text = "Cargar Sueldo Base"
        Me.ButtonCargarSueldoB.UseVisualStyleBackColor = True
        Me.ButtonCargarSueldoB.Visible = False
        '
        'BtnDiasNoContra
        '
        Me.BtnDiasNoContra.Location = New System.Drawing.Point(124, 44)
        Me.BtnDiasNoContra.Name = "BtnDiasNoContra"
        Me.BtnDiasNoContra.Size = New System.Drawing.Size(162, 23)
        Me.BtnDiasNoContra.TabIndex = 588
        Me.BtnDiasNoContra.Text = "Calcular Dias No Contratados"
        Me.BtnDiasNoContra.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.ShowAlways = True
        '
        'BtnBaseLicen
        '
        Me.BtnBaseLicen.Location = New System.Drawing.Point(292, 44)
        Me.BtnBaseLicen.Name = "BtnBaseLicen"
        Me.BtnBaseLicen.Size = New System.Drawing.Size(162, 23)
        Me.BtnBaseLicen.TabIndex = 589
        Me.BtnBaseLicen.Text = "Calcular Base Imp. Licencias"
        Me.BtnBaseLicen.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(460, 44)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(172, 23)
        Me.Button1.TabIndex = 590
        Me.Button1.Text = "Calcula Imponible desde Liquido"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ButtonCargarPrestamos
        '
        Me.ButtonCargarPrestamos.Location = New System.Drawing.Point(18, 70)
        Me.ButtonCargarPrestamos.Name = "ButtonCargarPrestamos"
        Me.ButtonCargarPrestamos.Size = New System.Drawing.Size(129, 23)
        Me.ButtonCargarPrestamos.TabIndex = 591
        Me.ButtonCargarPrestamos.Text = "Cargar Dev.Prestamos"
        Me.ButtonCargarPrestamos.UseVisualStyleBackColor = True
        '
        'BtnCalLicencia
        '
        Me.BtnCalLicencia.Enabled = False
        Me.BtnCalLicencia.Location = New System.Drawing.Point(332, 70)
        Me.BtnCalLicencia.Name = "BtnCalLicencia"
        Me.BtnCalLicencia.Size = New System.Drawing.Size(117, 23)
        Me.BtnCalLicencia.TabIndex = 592
        Me.BtnCalLicencia.Text = "Calcula Licencias"
        Me.BtnCalLicencia.UseVisualStyleBackColor = True
        '
        'ButtonNotas
        '
        Me.ButtonNotas.Location = New System.Drawing.Point(981, 44)
        Me.ButtonNotas.Name = "ButtonNotas"
        Me.ButtonNotas.Size = New System.Drawing.Size(79, 23)
        Me.ButtonNotas.TabIndex = 593
        Me.ButtonNotas.Text = "Notas"
        Me.ButtonNotas.UseVisualStyleBackColor = True
        '
        'FormEVariablesValor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1106, 604)
        Me.Controls.Add(Me.ButtonNotas)
        Me.Controls.Add(Me.BtnCalLicencia)
        Me.Controls.Add(Me.ButtonCargarPrestamos)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.BtnBaseLicen)
        Me.Controls.Add(Me.BtnDiasNoContra)
        Me.Controls.Add(Me.ButtonCargarSueldoB)
        Me.Controls.Add(Me.ButtonImportarTratos)
        Me.Controls.Add(Me.ComboBoxOrden)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.ComboBoxNomina)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.ButtonImportar)
        Me.Controls.Add(Me.ComboBoxNombreGrilla)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.LabelSuma)
        Me.Controls.Add(Me.TxtTotalColumna)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtApellido2)
        Me.Controls.Add(Me.TxtApellido1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtObra)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtAno)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.ComboMes)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.ButtonSeleccionar)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.ButtonExportar)
        Me.Controls.Add(Me.ButtonBuscar)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.PictureBox3)
        Me.Name = "FormEVariablesValor"
        Me.Text = "Ingreso de Datos"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtAno As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents ComboMes As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents ButtonSeleccionar As System.Windows.Forms.Button
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonExportar As System.Windows.Forms.Button
    Friend WithEvents ButtonBuscar As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtObra As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtApellido1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtApellido2 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LabelSuma As System.Windows.Forms.Label
    Friend WithEvents TxtTotalColumna As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxNombreGrilla As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonImportar As System.Windows.Forms.Button
    Friend WithEvents ofdArchivo As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ComboBoxNomina As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxOrden As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ButtonImportarTratos As System.Windows.Forms.Button
    Friend WithEvents ButtonCargarSueldoB As System.Windows.Forms.Button
    Friend WithEvents BtnDiasNoContra As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents BtnBaseLicen As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ButtonCargarPrestamos As System.Windows.Forms.Button
    Friend WithEvents BtnCalLicencia As System.Windows.Forms.Button
    Friend WithEvents ButtonNotas As System.Windows.Forms.Button
End Class
