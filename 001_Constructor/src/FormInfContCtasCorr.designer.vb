<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormInfContCtasCorr
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PanelCabeza = New System.Windows.Forms.Panel()
        Me.DTPFechaFin = New System.Windows.Forms.DateTimePicker()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.DTPFechaInicio = New System.Windows.Forms.DateTimePicker()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TxtNombreCuenta2 = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaCuentaA2 = New System.Windows.Forms.Button()
        Me.ButtonAyudaCuenta2 = New System.Windows.Forms.Button()
        Me.TxtCuenta2 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TxtCorrelativo2 = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaCResultado = New System.Windows.Forms.Button()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TxtCResultado = New System.Windows.Forms.TextBox()
        Me.TxtMes = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaCuentaA = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ComboOrden = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ButtonAyudaClasificador = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtCorrelativo = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtClasificador = New System.Windows.Forms.TextBox()
        Me.TxtAno = New System.Windows.Forms.TextBox()
        Me.CheckBoxFolio = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtNombre = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboTipo = New System.Windows.Forms.ComboBox()
        Me.ButtonAyudaRut = New System.Windows.Forms.Button()
        Me.ButtonAyudaCuenta = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtRut = New System.Windows.Forms.TextBox()
        Me.TxtNombreCuenta = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtCuenta = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ButtonImprimir = New System.Windows.Forms.Button()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.PanelCabeza.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelCabeza
        '
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza.Controls.Add(Me.DTPFechaFin)
        Me.PanelCabeza.Controls.Add(Me.Label16)
        Me.PanelCabeza.Controls.Add(Me.DTPFechaInicio)
        Me.PanelCabeza.Controls.Add(Me.Label14)
        Me.PanelCabeza.Controls.Add(Me.TxtNombreCuenta2)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaCuentaA2)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaCuenta2)
        Me.PanelCabeza.Controls.Add(Me.TxtCuenta2)
        Me.PanelCabeza.Controls.Add(Me.Label15)
        Me.PanelCabeza.Controls.Add(Me.Label9)
        Me.PanelCabeza.Controls.Add(Me.Label13)
        Me.PanelCabeza.Controls.Add(Me.TxtCorrelativo2)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaCResultado)
        Me.PanelCabeza.Controls.Add(Me.Label21)
        Me.PanelCabeza.Controls.Add(Me.TxtCResultado)
        Me.PanelCabeza.Controls.Add(Me.TxtMes)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaCuentaA)
        Me.PanelCabeza.Controls.Add(Me.Label10)
        Me.PanelCabeza.Controls.Add(Me.ComboOrden)
        Me.PanelCabeza.Controls.Add(Me.Label8)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaClasificador)
        Me.PanelCabeza.Controls.Add(Me.Label6)
        Me.PanelCabeza.Controls.Add(Me.TxtCorrelativo)
        Me.PanelCabeza.Controls.Add(Me.Label7)
        Me.PanelCabeza.Controls.Add(Me.TxtClasificador)
        Me.PanelCabeza.Controls.Add(Me.TxtAno)
        Me.PanelCabeza.Controls.Add(Me.CheckBoxFolio)
        Me.PanelCabeza.Controls.Add(Me.Label5)
        Me.PanelCabeza.Controls.Add(Me.TxtNombre)
        Me.PanelCabeza.Controls.Add(Me.Label1)
        Me.PanelCabeza.Controls.Add(Me.ComboTipo)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaRut)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaCuenta)
        Me.PanelCabeza.Controls.Add(Me.Label11)
        Me.PanelCabeza.Controls.Add(Me.Label4)
        Me.PanelCabeza.Controls.Add(Me.TxtRut)
        Me.PanelCabeza.Controls.Add(Me.TxtNombreCuenta)
        Me.PanelCabeza.Controls.Add(Me.Label3)
        Me.PanelCabeza.Controls.Add(Me.TxtCuenta)
        Me.PanelCabeza.Controls.Add(Me.Label2)
        Me.PanelCabeza.Location = New System.Drawing.Point(3, 77)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(517, 293)
        Me.PanelCabeza.TabIndex = 231
        '
        'DTPFechaFin
        '
        Me.DTPFechaFin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFechaFin.Location = New System.Drawing.Point(425, 137)
        Me.DTPFechaFin.Name = "DTPFechaFin"
        Me.DTPFechaFin.Size = New System.Drawing.Size(85, 20)
        Me.DTPFechaFin.TabIndex = 353
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(354, 137)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(54, 13)
        Me.Label16.TabIndex = 354
        Me.Label16.Text = "Fecha Fin"
        '
        'DTPFechaInicio
        '
        Me.DTPFechaInicio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFechaInicio.Location = New System.Drawing.Point(425, 111)
        Me.DTPFechaInicio.Name = "DTPFechaInicio"
        Me.DTPFechaInicio.Size = New System.Drawing.Size(85, 20)
        Me.DTPFechaInicio.TabIndex = 351
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(354, 114)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(65, 13)
        Me.Label14.TabIndex = 352
        Me.Label14.Text = "Fecha Inicio"
        '
        'TxtNombreCuenta2
        '
        Me.TxtNombreCuenta2.Location = New System.Drawing.Point(338, 80)
        Me.TxtNombreCuenta2.MaxLength = 20
        Me.TxtNombreCuenta2.Name = "TxtNombreCuenta2"
        Me.TxtNombreCuenta2.ReadOnly = True
        Me.TxtNombreCuenta2.Size = New System.Drawing.Size(172, 20)
        Me.TxtNombreCuenta2.TabIndex = 350
        Me.TxtNombreCuenta2.TabStop = False
        '
        'ButtonAyudaCuentaA2
        '
        Me.ButtonAyudaCuentaA2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaCuentaA2.Location = New System.Drawing.Point(306, 80)
        Me.ButtonAyudaCuentaA2.Name = "ButtonAyudaCuentaA2"
        Me.ButtonAyudaCuentaA2.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaCuentaA2.TabIndex = 8
        Me.ButtonAyudaCuentaA2.Text = "?"
        Me.ButtonAyudaCuentaA2.UseVisualStyleBackColor = True
        '
        'ButtonAyudaCuenta2
        '
        Me.ButtonAyudaCuenta2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaCuenta2.Location = New System.Drawing.Point(287, 80)
        Me.ButtonAyudaCuenta2.Name = "ButtonAyudaCuenta2"
        Me.ButtonAyudaCuenta2.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaCuenta2.TabIndex = 7
        Me.ButtonAyudaCuenta2.Text = "?"
        Me.ButtonAyudaCuenta2.UseVisualStyleBackColor = True
        '
        'TxtCuenta2
        '
        Me.TxtCuenta2.Location = New System.Drawing.Point(197, 80)
        Me.TxtCuenta2.MaxLength = 10
        Me.TxtCuenta2.Name = "TxtCuenta2"
        Me.TxtCuenta2.Size = New System.Drawing.Size(87, 20)
        Me.TxtCuenta2.TabIndex = 6
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(157, 82)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(40, 13)
        Me.Label15.TabIndex = 343
        Me.Label15.Text = "Codigo"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 82)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(41, 13)
        Me.Label9.TabIndex = 342
        Me.Label9.Text = "Cuenta"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(59, 82)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(32, 13)
        Me.Label13.TabIndex = 341
        Me.Label13.Text = "Corre"
        '
        'TxtCorrelativo2
        '
        Me.TxtCorrelativo2.Location = New System.Drawing.Point(97, 80)
        Me.TxtCorrelativo2.MaxLength = 10
        Me.TxtCorrelativo2.Name = "TxtCorrelativo2"
        Me.TxtCorrelativo2.Size = New System.Drawing.Size(54, 20)
        Me.TxtCorrelativo2.TabIndex = 5
        '
        'ButtonAyudaCResultado
        '
        Me.ButtonAyudaCResultado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaCResultado.Location = New System.Drawing.Point(234, 270)
        Me.ButtonAyudaCResultado.Name = "ButtonAyudaCResultado"
        Me.ButtonAyudaCResultado.Size = New System.Drawing.Size(17, 19)
        Me.ButtonAyudaCResultado.TabIndex = 14
        Me.ButtonAyudaCResultado.Text = "?"
        Me.ButtonAyudaCResultado.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(12, 273)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(65, 13)
        Me.Label21.TabIndex = 339
        Me.Label21.Text = "C.Resultado"
        '
        'TxtCResultado
        '
        Me.TxtCResultado.Location = New System.Drawing.Point(125, 270)
        Me.TxtCResultado.MaxLength = 10
        Me.TxtCResultado.Name = "TxtCResultado"
        Me.TxtCResultado.ReadOnly = True
        Me.TxtCResultado.Size = New System.Drawing.Size(106, 20)
        Me.TxtCResultado.TabIndex = 338
        Me.TxtCResultado.TabStop = False
        '
        'TxtMes
        '
        Me.TxtMes.Location = New System.Drawing.Point(125, 218)
        Me.TxtMes.MaxLength = 50
        Me.TxtMes.Name = "TxtMes"
        Me.TxtMes.Size = New System.Drawing.Size(72, 20)
        Me.TxtMes.TabIndex = 12
        Me.TxtMes.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButtonAyudaCuentaA
        '
        Me.ButtonAyudaCuentaA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaCuentaA.Location = New System.Drawing.Point(306, 51)
        Me.ButtonAyudaCuentaA.Name = "ButtonAyudaCuentaA"
        Me.ButtonAyudaCuentaA.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaCuentaA.TabIndex = 4
        Me.ButtonAyudaCuentaA.Text = "?"
        Me.ButtonAyudaCuentaA.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(11, 247)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(91, 13)
        Me.Label10.TabIndex = 335
        Me.Label10.Text = "Orden del Informe"
        '
        'ComboOrden
        '
        Me.ComboOrden.FormattingEnabled = True
        Me.ComboOrden.Location = New System.Drawing.Point(125, 244)
        Me.ComboOrden.Name = "ComboOrden"
        Me.ComboOrden.Size = New System.Drawing.Size(105, 21)
        Me.ComboOrden.TabIndex = 13
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(11, 53)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(41, 13)
        Me.Label8.TabIndex = 333
        Me.Label8.Text = "Cuenta"
        '
        'ButtonAyudaClasificador
        '
        Me.ButtonAyudaClasificador.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaClasificador.Location = New System.Drawing.Point(165, 114)
        Me.ButtonAyudaClasificador.Name = "ButtonAyudaClasificador"
        Me.ButtonAyudaClasificador.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaClasificador.TabIndex = 4
        Me.ButtonAyudaClasificador.Text = "?"
        Me.ButtonAyudaClasificador.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(58, 53)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(32, 13)
        Me.Label6.TabIndex = 331
        Me.Label6.Text = "Corre"
        '
        'TxtCorrelativo
        '
        Me.TxtCorrelativo.Location = New System.Drawing.Point(96, 51)
        Me.TxtCorrelativo.MaxLength = 10
        Me.TxtCorrelativo.Name = "TxtCorrelativo"
        Me.TxtCorrelativo.Size = New System.Drawing.Size(54, 20)
        Me.TxtCorrelativo.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 117)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(61, 13)
        Me.Label7.TabIndex = 330
        Me.Label7.Text = "Clasificador"
        '
        'TxtClasificador
        '
        Me.TxtClasificador.Location = New System.Drawing.Point(97, 114)
        Me.TxtClasificador.MaxLength = 10
        Me.TxtClasificador.Name = "TxtClasificador"
        Me.TxtClasificador.ReadOnly = True
        Me.TxtClasificador.Size = New System.Drawing.Size(65, 20)
        Me.TxtClasificador.TabIndex = 329
        Me.TxtClasificador.TabStop = False
        '
        'TxtAno
        '
        Me.TxtAno.Location = New System.Drawing.Point(96, 16)
        Me.TxtAno.MaxLength = 50
        Me.TxtAno.Name = "TxtAno"
        Me.TxtAno.ReadOnly = True
        Me.TxtAno.Size = New System.Drawing.Size(72, 20)
        Me.TxtAno.TabIndex = 229
        Me.TxtAno.TabStop = False
        Me.TxtAno.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CheckBoxFolio
        '
        Me.CheckBoxFolio.AutoSize = True
        Me.CheckBoxFolio.Location = New System.Drawing.Point(357, 272)
        Me.CheckBoxFolio.Name = "CheckBoxFolio"
        Me.CheckBoxFolio.Size = New System.Drawing.Size(95, 17)
        Me.CheckBoxFolio.TabIndex = 15
        Me.CheckBoxFolio.Text = "Hojas Foliadas"
        Me.CheckBoxFolio.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 193)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(81, 13)
        Me.Label5.TabIndex = 226
        Me.Label5.Text = "Tipo de Informe"
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(247, 165)
        Me.TxtNombre.MaxLength = 20
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.ReadOnly = True
        Me.TxtNombre.Size = New System.Drawing.Size(263, 20)
        Me.TxtNombre.TabIndex = 224
        Me.TxtNombre.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(26, 13)
        Me.Label1.TabIndex = 222
        Me.Label1.Text = "Año"
        '
        'ComboTipo
        '
        Me.ComboTipo.FormattingEnabled = True
        Me.ComboTipo.Location = New System.Drawing.Point(125, 191)
        Me.ComboTipo.Name = "ComboTipo"
        Me.ComboTipo.Size = New System.Drawing.Size(105, 21)
        Me.ComboTipo.TabIndex = 11
        '
        'ButtonAyudaRut
        '
        Me.ButtonAyudaRut.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaRut.Location = New System.Drawing.Point(217, 165)
        Me.ButtonAyudaRut.Name = "ButtonAyudaRut"
        Me.ButtonAyudaRut.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaRut.TabIndex = 10
        Me.ButtonAyudaRut.Text = "?"
        Me.ButtonAyudaRut.UseVisualStyleBackColor = True
        '
        'ButtonAyudaCuenta
        '
        Me.ButtonAyudaCuenta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaCuenta.Location = New System.Drawing.Point(287, 51)
        Me.ButtonAyudaCuenta.Name = "ButtonAyudaCuenta"
        Me.ButtonAyudaCuenta.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaCuenta.TabIndex = 3
        Me.ButtonAyudaCuenta.Text = "?"
        Me.ButtonAyudaCuenta.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(12, 219)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(70, 13)
        Me.Label11.TabIndex = 206
        Me.Label11.Text = "Mes de Corte"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 168)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 13)
        Me.Label4.TabIndex = 198
        Me.Label4.Text = "Rut"
        '
        'TxtRut
        '
        Me.TxtRut.Location = New System.Drawing.Point(125, 165)
        Me.TxtRut.MaxLength = 50
        Me.TxtRut.Name = "TxtRut"
        Me.TxtRut.Size = New System.Drawing.Size(88, 20)
        Me.TxtRut.TabIndex = 9
        '
        'TxtNombreCuenta
        '
        Me.TxtNombreCuenta.Location = New System.Drawing.Point(338, 51)
        Me.TxtNombreCuenta.MaxLength = 20
        Me.TxtNombreCuenta.Name = "TxtNombreCuenta"
        Me.TxtNombreCuenta.ReadOnly = True
        Me.TxtNombreCuenta.Size = New System.Drawing.Size(172, 20)
        Me.TxtNombreCuenta.TabIndex = 2
        Me.TxtNombreCuenta.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(50, 168)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 13)
        Me.Label3.TabIndex = 195
        Me.Label3.Text = "Auxiliares"
        '
        'TxtCuenta
        '
        Me.TxtCuenta.Location = New System.Drawing.Point(197, 51)
        Me.TxtCuenta.MaxLength = 10
        Me.TxtCuenta.Name = "TxtCuenta"
        Me.TxtCuenta.Size = New System.Drawing.Size(87, 20)
        Me.TxtCuenta.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(156, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 13)
        Me.Label2.TabIndex = 191
        Me.Label2.Text = "Codigo"
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(456, 51)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(64, 20)
        Me.ButtonImprimir.TabIndex = 11
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(0, 45)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(534, 29)
        Me.PictureBox3.TabIndex = 230
        Me.PictureBox3.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(0, 376)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(534, 35)
        Me.PictureBox1.TabIndex = 229
        Me.PictureBox1.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label12.Location = New System.Drawing.Point(198, 9)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(276, 23)
        Me.Label12.TabIndex = 228
        Me.Label12.Text = "Informes - Analisis de Cuentas"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(534, 45)
        Me.PictureBox2.TabIndex = 227
        Me.PictureBox2.TabStop = False
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(495, 9)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 404
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'FormInfContCtasCorr
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(527, 414)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.PanelCabeza)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.PictureBox2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormInfContCtasCorr"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Informe de Analisis de Cuentas"
        Me.PanelCabeza.ResumeLayout(False)
        Me.PanelCabeza.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PanelCabeza As System.Windows.Forms.Panel
    Friend WithEvents ButtonAyudaCuenta As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtRut As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombreCuenta As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtCuenta As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ButtonImprimir As System.Windows.Forms.Button
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ComboTipo As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonAyudaRut As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxFolio As System.Windows.Forms.CheckBox
    Friend WithEvents TxtAno As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaClasificador As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtCorrelativo As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtClasificador As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ComboOrden As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonAyudaCuentaA As System.Windows.Forms.Button
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents TxtMes As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaCResultado As System.Windows.Forms.Button
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TxtCResultado As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TxtCorrelativo2 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TxtCuenta2 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaCuentaA2 As System.Windows.Forms.Button
    Friend WithEvents ButtonAyudaCuenta2 As System.Windows.Forms.Button
    Friend WithEvents TxtNombreCuenta2 As System.Windows.Forms.TextBox
    Friend WithEvents DTPFechaInicio As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents DTPFechaFin As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label16 As System.Windows.Forms.Label
End Class
