<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEObras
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormEObras))
        Me.LblAccion = New System.Windows.Forms.Label
        Me.PanelCabeza = New System.Windows.Forms.Panel
        Me.ComboControlNotaVenta = New System.Windows.Forms.ComboBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.TxtRegion = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.TxtContador = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.ComboUnidadEPago = New System.Windows.Forms.ComboBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.ComboUnidadTrato = New System.Windows.Forms.ComboBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.ButtonAyudaCuentaA = New System.Windows.Forms.Button
        Me.ButtonAyudaCuenta = New System.Windows.Forms.Button
        Me.ButtonAyudaCResultados = New System.Windows.Forms.Button
        Me.TxtCuenta = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.TxtCResultado = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.ButtonAyudaPptoTrabajo = New System.Windows.Forms.Button
        Me.ButtonAyudaPpto = New System.Windows.Forms.Button
        Me.ComboActivo = New System.Windows.Forms.ComboBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.TxtEMail = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.TxtComuna = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.TxtFax = New System.Windows.Forms.TextBox
        Me.TxtFonos = New System.Windows.Forms.TextBox
        Me.ButtonAyudaCiudad = New System.Windows.Forms.Button
        Me.TxtProvincia = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TxtNombrePpto = New System.Windows.Forms.TextBox
        Me.TxtNombrePptoTrabajo = New System.Windows.Forms.TextBox
        Me.TxtDespacho = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.TxtDireccion = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtNroPptoTrabajo = New System.Windows.Forms.TextBox
        Me.TxtIdPptoTrabajo = New System.Windows.Forms.TextBox
        Me.TxtNombreObra = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtNroPpto = New System.Windows.Forms.TextBox
        Me.TxtIdPpto = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxtObra = New System.Windows.Forms.TextBox
        Me.LabelObra = New System.Windows.Forms.Label
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.ButtonEliminar = New System.Windows.Forms.Button
        Me.ButtonNuevo = New System.Windows.Forms.Button
        Me.ButtonEditar = New System.Windows.Forms.Button
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.ButtonPieFirmantes = New System.Windows.Forms.Button
        Me.ButtonAprobadores = New System.Windows.Forms.Button
        Me.PanelBodegas = New System.Windows.Forms.Panel
        Me.ButtonBodegaBorrar = New System.Windows.Forms.Button
        Me.ButtonBodegaEditar = New System.Windows.Forms.Button
        Me.ButtonBodegaNueva = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.DGVBodegas = New System.Windows.Forms.DataGridView
        Me.Bodega = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Activa = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.ButtonUbicaciones = New System.Windows.Forms.Button
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.ButtonLlss = New System.Windows.Forms.Button
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.ButtonNotificacion = New System.Windows.Forms.Button
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.BtnNotificacionesOC = New System.Windows.Forms.Button
        Me.PanelCabeza.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelBodegas.SuspendLayout()
        CType(Me.DGVBodegas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.SuspendLayout()
        '
        'LblAccion
        '
        Me.LblAccion.AutoSize = True
        Me.LblAccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAccion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccion.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblAccion.Location = New System.Drawing.Point(29, 9)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Size = New System.Drawing.Size(48, 16)
        Me.LblAccion.TabIndex = 233
        Me.LblAccion.Text = "Accion"
        '
        'PanelCabeza
        '
        Me.PanelCabeza.Controls.Add(Me.ComboControlNotaVenta)
        Me.PanelCabeza.Controls.Add(Me.Label27)
        Me.PanelCabeza.Controls.Add(Me.TxtRegion)
        Me.PanelCabeza.Controls.Add(Me.Label26)
        Me.PanelCabeza.Controls.Add(Me.TxtContador)
        Me.PanelCabeza.Controls.Add(Me.Label24)
        Me.PanelCabeza.Controls.Add(Me.ComboUnidadEPago)
        Me.PanelCabeza.Controls.Add(Me.Label22)
        Me.PanelCabeza.Controls.Add(Me.ComboUnidadTrato)
        Me.PanelCabeza.Controls.Add(Me.Label21)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaCuentaA)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaCuenta)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaCResultados)
        Me.PanelCabeza.Controls.Add(Me.TxtCuenta)
        Me.PanelCabeza.Controls.Add(Me.Label15)
        Me.PanelCabeza.Controls.Add(Me.TxtCResultado)
        Me.PanelCabeza.Controls.Add(Me.Label14)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaPptoTrabajo)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaPpto)
        Me.PanelCabeza.Controls.Add(Me.ComboActivo)
        Me.PanelCabeza.Controls.Add(Me.Label18)
        Me.PanelCabeza.Controls.Add(Me.TxtEMail)
        Me.PanelCabeza.Controls.Add(Me.Label20)
        Me.PanelCabeza.Controls.Add(Me.Label17)
        Me.PanelCabeza.Controls.Add(Me.TxtComuna)
        Me.PanelCabeza.Controls.Add(Me.Label16)
        Me.PanelCabeza.Controls.Add(Me.TxtFax)
        Me.PanelCabeza.Controls.Add(Me.TxtFonos)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaCiudad)
        Me.PanelCabeza.Controls.Add(Me.TxtProvincia)
        Me.PanelCabeza.Controls.Add(Me.Label10)
        Me.PanelCabeza.Controls.Add(Me.TxtNombrePpto)
        Me.PanelCabeza.Controls.Add(Me.TxtNombrePptoTrabajo)
        Me.PanelCabeza.Controls.Add(Me.TxtDespacho)
        Me.PanelCabeza.Controls.Add(Me.Label5)
        Me.PanelCabeza.Controls.Add(Me.Label9)
        Me.PanelCabeza.Controls.Add(Me.Label8)
        Me.PanelCabeza.Controls.Add(Me.TxtDireccion)
        Me.PanelCabeza.Controls.Add(Me.Label4)
        Me.PanelCabeza.Controls.Add(Me.TxtNroPptoTrabajo)
        Me.PanelCabeza.Controls.Add(Me.TxtIdPptoTrabajo)
        Me.PanelCabeza.Controls.Add(Me.TxtNombreObra)
        Me.PanelCabeza.Controls.Add(Me.Label3)
        Me.PanelCabeza.Controls.Add(Me.TxtNroPpto)
        Me.PanelCabeza.Controls.Add(Me.TxtIdPpto)
        Me.PanelCabeza.Controls.Add(Me.Label6)
        Me.PanelCabeza.Controls.Add(Me.Label1)
        Me.PanelCabeza.Controls.Add(Me.TxtObra)
        Me.PanelCabeza.Controls.Add(Me.LabelObra)
        Me.PanelCabeza.Location = New System.Drawing.Point(3, 77)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(738, 343)
        Me.PanelCabeza.TabIndex = 232
        '
        'ComboControlNotaVenta
        '
        Me.ComboControlNotaVenta.FormattingEnabled = True
        Me.ComboControlNotaVenta.Location = New System.Drawing.Point(271, 316)
        Me.ComboControlNotaVenta.Name = "ComboControlNotaVenta"
        Me.ComboControlNotaVenta.Size = New System.Drawing.Size(61, 21)
        Me.ComboControlNotaVenta.TabIndex = 411
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(26, 319)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(170, 13)
        Me.Label27.TabIndex = 410
        Me.Label27.Text = "Control Costos por Notas de Venta"
        '
        'TxtRegion
        '
        Me.TxtRegion.Location = New System.Drawing.Point(117, 63)
        Me.TxtRegion.MaxLength = 20
        Me.TxtRegion.Name = "TxtRegion"
        Me.TxtRegion.ReadOnly = True
        Me.TxtRegion.Size = New System.Drawing.Size(117, 20)
        Me.TxtRegion.TabIndex = 408
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(26, 67)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(41, 13)
        Me.Label26.TabIndex = 409
        Me.Label26.Text = "Región"
        '
        'TxtContador
        '
        Me.TxtContador.Enabled = False
        Me.TxtContador.Location = New System.Drawing.Point(493, 287)
        Me.TxtContador.MaxLength = 20
        Me.TxtContador.Name = "TxtContador"
        Me.TxtContador.Size = New System.Drawing.Size(102, 20)
        Me.TxtContador.TabIndex = 16
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(485, 268)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(111, 13)
        Me.Label24.TabIndex = 228
        Me.Label24.Text = "NºInicial de O.Compra"
        '
        'ComboUnidadEPago
        '
        Me.ComboUnidadEPago.FormattingEnabled = True
        Me.ComboUnidadEPago.Location = New System.Drawing.Point(271, 287)
        Me.ComboUnidadEPago.Name = "ComboUnidadEPago"
        Me.ComboUnidadEPago.Size = New System.Drawing.Size(201, 21)
        Me.ComboUnidadEPago.TabIndex = 15
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(26, 290)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(200, 13)
        Me.Label22.TabIndex = 227
        Me.Label22.Text = "Unidad a usar en la definicion de E.Pago"
        '
        'ComboUnidadTrato
        '
        Me.ComboUnidadTrato.FormattingEnabled = True
        Me.ComboUnidadTrato.Location = New System.Drawing.Point(271, 260)
        Me.ComboUnidadTrato.Name = "ComboUnidadTrato"
        Me.ComboUnidadTrato.Size = New System.Drawing.Size(201, 21)
        Me.ComboUnidadTrato.TabIndex = 14
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(26, 263)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(195, 13)
        Me.Label21.TabIndex = 225
        Me.Label21.Text = "Unidad a usar en la definicion de Tratos"
        '
        'ButtonAyudaCuentaA
        '
        Me.ButtonAyudaCuentaA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaCuentaA.Location = New System.Drawing.Point(471, 168)
        Me.ButtonAyudaCuentaA.Name = "ButtonAyudaCuentaA"
        Me.ButtonAyudaCuentaA.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaCuentaA.TabIndex = 11
        Me.ButtonAyudaCuentaA.Text = "?"
        Me.ButtonAyudaCuentaA.UseVisualStyleBackColor = True
        '
        'ButtonAyudaCuenta
        '
        Me.ButtonAyudaCuenta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaCuenta.Location = New System.Drawing.Point(454, 168)
        Me.ButtonAyudaCuenta.Name = "ButtonAyudaCuenta"
        Me.ButtonAyudaCuenta.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaCuenta.TabIndex = 10
        Me.ButtonAyudaCuenta.Text = "?"
        Me.ButtonAyudaCuenta.UseVisualStyleBackColor = True
        '
        'ButtonAyudaCResultados
        '
        Me.ButtonAyudaCResultados.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaCResultados.Location = New System.Drawing.Point(237, 168)
        Me.ButtonAyudaCResultados.Name = "ButtonAyudaCResultados"
        Me.ButtonAyudaCResultados.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaCResultados.TabIndex = 9
        Me.ButtonAyudaCResultados.Text = "?"
        Me.ButtonAyudaCResultados.UseVisualStyleBackColor = True
        '
        'TxtCuenta
        '
        Me.TxtCuenta.Location = New System.Drawing.Point(342, 168)
        Me.TxtCuenta.MaxLength = 20
        Me.TxtCuenta.Name = "TxtCuenta"
        Me.TxtCuenta.ReadOnly = True
        Me.TxtCuenta.Size = New System.Drawing.Size(109, 20)
        Me.TxtCuenta.TabIndex = 13
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(268, 171)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(68, 13)
        Me.Label15.TabIndex = 223
        Me.Label15.Text = "Cta.Contable"
        '
        'TxtCResultado
        '
        Me.TxtCResultado.Location = New System.Drawing.Point(117, 168)
        Me.TxtCResultado.MaxLength = 20
        Me.TxtCResultado.Name = "TxtCResultado"
        Me.TxtCResultado.ReadOnly = True
        Me.TxtCResultado.Size = New System.Drawing.Size(114, 20)
        Me.TxtCResultado.TabIndex = 90
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(26, 168)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(70, 13)
        Me.Label14.TabIndex = 221
        Me.Label14.Text = "C.Resultados"
        '
        'ButtonAyudaPptoTrabajo
        '
        Me.ButtonAyudaPptoTrabajo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaPptoTrabajo.Location = New System.Drawing.Point(184, 233)
        Me.ButtonAyudaPptoTrabajo.Name = "ButtonAyudaPptoTrabajo"
        Me.ButtonAyudaPptoTrabajo.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaPptoTrabajo.TabIndex = 13
        Me.ButtonAyudaPptoTrabajo.Text = "?"
        Me.ButtonAyudaPptoTrabajo.UseVisualStyleBackColor = True
        '
        'ButtonAyudaPpto
        '
        Me.ButtonAyudaPpto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaPpto.Location = New System.Drawing.Point(184, 207)
        Me.ButtonAyudaPpto.Name = "ButtonAyudaPpto"
        Me.ButtonAyudaPpto.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaPpto.TabIndex = 12
        Me.ButtonAyudaPpto.Text = "?"
        Me.ButtonAyudaPpto.UseVisualStyleBackColor = True
        '
        'ComboActivo
        '
        Me.ComboActivo.FormattingEnabled = True
        Me.ComboActivo.Location = New System.Drawing.Point(538, 10)
        Me.ComboActivo.Name = "ComboActivo"
        Me.ComboActivo.Size = New System.Drawing.Size(61, 21)
        Me.ComboActivo.TabIndex = 2
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(290, 92)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(24, 13)
        Me.Label18.TabIndex = 216
        Me.Label18.Text = "Fax"
        '
        'TxtEMail
        '
        Me.TxtEMail.Location = New System.Drawing.Point(116, 114)
        Me.TxtEMail.MaxLength = 50
        Me.TxtEMail.Name = "TxtEMail"
        Me.TxtEMail.Size = New System.Drawing.Size(356, 20)
        Me.TxtEMail.TabIndex = 7
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(26, 118)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(36, 13)
        Me.Label20.TabIndex = 218
        Me.Label20.Text = "E-Mail"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(26, 89)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(54, 13)
        Me.Label17.TabIndex = 217
        Me.Label17.Text = "Telefonos"
        '
        'TxtComuna
        '
        Me.TxtComuna.Location = New System.Drawing.Point(538, 63)
        Me.TxtComuna.MaxLength = 20
        Me.TxtComuna.Name = "TxtComuna"
        Me.TxtComuna.ReadOnly = True
        Me.TxtComuna.Size = New System.Drawing.Size(127, 20)
        Me.TxtComuna.TabIndex = 6
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(485, 67)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(46, 13)
        Me.Label16.TabIndex = 212
        Me.Label16.Text = "Comuna"
        '
        'TxtFax
        '
        Me.TxtFax.Location = New System.Drawing.Point(342, 89)
        Me.TxtFax.MaxLength = 20
        Me.TxtFax.Name = "TxtFax"
        Me.TxtFax.Size = New System.Drawing.Size(130, 20)
        Me.TxtFax.TabIndex = 6
        '
        'TxtFonos
        '
        Me.TxtFonos.Location = New System.Drawing.Point(116, 88)
        Me.TxtFonos.MaxLength = 30
        Me.TxtFonos.Name = "TxtFonos"
        Me.TxtFonos.Size = New System.Drawing.Size(168, 20)
        Me.TxtFonos.TabIndex = 5
        '
        'ButtonAyudaCiudad
        '
        Me.ButtonAyudaCiudad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaCiudad.Location = New System.Drawing.Point(238, 63)
        Me.ButtonAyudaCiudad.Name = "ButtonAyudaCiudad"
        Me.ButtonAyudaCiudad.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaCiudad.TabIndex = 4
        Me.ButtonAyudaCiudad.Text = "?"
        Me.ButtonAyudaCiudad.UseVisualStyleBackColor = True
        '
        'TxtProvincia
        '
        Me.TxtProvincia.Location = New System.Drawing.Point(343, 62)
        Me.TxtProvincia.MaxLength = 20
        Me.TxtProvincia.Name = "TxtProvincia"
        Me.TxtProvincia.ReadOnly = True
        Me.TxtProvincia.Size = New System.Drawing.Size(129, 20)
        Me.TxtProvincia.TabIndex = 4
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(272, 66)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(51, 13)
        Me.Label10.TabIndex = 203
        Me.Label10.Text = "Provincia"
        '
        'TxtNombrePpto
        '
        Me.TxtNombrePpto.Location = New System.Drawing.Point(210, 207)
        Me.TxtNombrePpto.MaxLength = 50
        Me.TxtNombrePpto.Name = "TxtNombrePpto"
        Me.TxtNombrePpto.ReadOnly = True
        Me.TxtNombrePpto.Size = New System.Drawing.Size(262, 20)
        Me.TxtNombrePpto.TabIndex = 33
        '
        'TxtNombrePptoTrabajo
        '
        Me.TxtNombrePptoTrabajo.Location = New System.Drawing.Point(210, 233)
        Me.TxtNombrePptoTrabajo.MaxLength = 50
        Me.TxtNombrePptoTrabajo.Name = "TxtNombrePptoTrabajo"
        Me.TxtNombrePptoTrabajo.ReadOnly = True
        Me.TxtNombrePptoTrabajo.Size = New System.Drawing.Size(262, 20)
        Me.TxtNombrePptoTrabajo.TabIndex = 34
        '
        'TxtDespacho
        '
        Me.TxtDespacho.Location = New System.Drawing.Point(116, 140)
        Me.TxtDespacho.MaxLength = 50
        Me.TxtDespacho.Name = "TxtDespacho"
        Me.TxtDespacho.Size = New System.Drawing.Size(356, 20)
        Me.TxtDespacho.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(485, 15)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(37, 13)
        Me.Label5.TabIndex = 201
        Me.Label5.Text = "Activo"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(26, 144)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(56, 13)
        Me.Label9.TabIndex = 201
        Me.Label9.Text = "Despacho"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(26, 40)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(52, 13)
        Me.Label8.TabIndex = 200
        Me.Label8.Text = "Direccion"
        '
        'TxtDireccion
        '
        Me.TxtDireccion.Location = New System.Drawing.Point(117, 37)
        Me.TxtDireccion.MaxLength = 50
        Me.TxtDireccion.Name = "TxtDireccion"
        Me.TxtDireccion.Size = New System.Drawing.Size(355, 20)
        Me.TxtDireccion.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(26, 236)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(43, 13)
        Me.Label4.TabIndex = 198
        Me.Label4.Text = "Trabajo"
        '
        'TxtNroPptoTrabajo
        '
        Me.TxtNroPptoTrabajo.Location = New System.Drawing.Point(117, 233)
        Me.TxtNroPptoTrabajo.MaxLength = 50
        Me.TxtNroPptoTrabajo.Name = "TxtNroPptoTrabajo"
        Me.TxtNroPptoTrabajo.ReadOnly = True
        Me.TxtNroPptoTrabajo.Size = New System.Drawing.Size(62, 20)
        Me.TxtNroPptoTrabajo.TabIndex = 32
        Me.TxtNroPptoTrabajo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtIdPptoTrabajo
        '
        Me.TxtIdPptoTrabajo.Enabled = False
        Me.TxtIdPptoTrabajo.Location = New System.Drawing.Point(89, 233)
        Me.TxtIdPptoTrabajo.MaxLength = 50
        Me.TxtIdPptoTrabajo.Name = "TxtIdPptoTrabajo"
        Me.TxtIdPptoTrabajo.Size = New System.Drawing.Size(28, 20)
        Me.TxtIdPptoTrabajo.TabIndex = 30
        Me.TxtIdPptoTrabajo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdPptoTrabajo.Visible = False
        '
        'TxtNombreObra
        '
        Me.TxtNombreObra.Location = New System.Drawing.Point(276, 11)
        Me.TxtNombreObra.MaxLength = 200
        Me.TxtNombreObra.Name = "TxtNombreObra"
        Me.TxtNombreObra.Size = New System.Drawing.Size(196, 20)
        Me.TxtNombreObra.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(226, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 195
        Me.Label3.Text = "Nombre"
        '
        'TxtNroPpto
        '
        Me.TxtNroPpto.Location = New System.Drawing.Point(117, 207)
        Me.TxtNroPpto.MaxLength = 10
        Me.TxtNroPpto.Multiline = True
        Me.TxtNroPpto.Name = "TxtNroPpto"
        Me.TxtNroPpto.ReadOnly = True
        Me.TxtNroPpto.Size = New System.Drawing.Size(61, 20)
        Me.TxtNroPpto.TabIndex = 31
        Me.TxtNroPpto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtIdPpto
        '
        Me.TxtIdPpto.Enabled = False
        Me.TxtIdPpto.Location = New System.Drawing.Point(89, 207)
        Me.TxtIdPpto.MaxLength = 10
        Me.TxtIdPpto.Multiline = True
        Me.TxtIdPpto.Name = "TxtIdPpto"
        Me.TxtIdPpto.Size = New System.Drawing.Size(27, 20)
        Me.TxtIdPpto.TabIndex = 29
        Me.TxtIdPpto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdPpto.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(26, 191)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(71, 13)
        Me.Label6.TabIndex = 193
        Me.Label6.Text = "Presupuestos"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(26, 208)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 13)
        Me.Label1.TabIndex = 193
        Me.Label1.Text = "Original"
        '
        'TxtObra
        '
        Me.TxtObra.Location = New System.Drawing.Point(118, 11)
        Me.TxtObra.MaxLength = 10
        Me.TxtObra.Name = "TxtObra"
        Me.TxtObra.Size = New System.Drawing.Size(87, 20)
        Me.TxtObra.TabIndex = 0
        '
        'LabelObra
        '
        Me.LabelObra.AutoSize = True
        Me.LabelObra.Location = New System.Drawing.Point(26, 15)
        Me.LabelObra.Name = "LabelObra"
        Me.LabelObra.Size = New System.Drawing.Size(30, 13)
        Me.LabelObra.TabIndex = 191
        Me.LabelObra.Text = "Obra"
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Image = CType(resources.GetObject("ButtonGrabar.Image"), System.Drawing.Image)
        Me.ButtonGrabar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar.Location = New System.Drawing.Point(655, 47)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(86, 26)
        Me.ButtonGrabar.TabIndex = 16
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'ButtonEliminar
        '
        Me.ButtonEliminar.Location = New System.Drawing.Point(73, 51)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEliminar.TabIndex = 18
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(3, 51)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(64, 20)
        Me.ButtonNuevo.TabIndex = 17
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(585, 51)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEditar.TabIndex = 20
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(0, 45)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(754, 29)
        Me.PictureBox3.TabIndex = 231
        Me.PictureBox3.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(-3, 607)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(754, 25)
        Me.PictureBox1.TabIndex = 230
        Me.PictureBox1.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label12.Location = New System.Drawing.Point(435, 9)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(134, 23)
        Me.Label12.TabIndex = 229
        Me.Label12.Text = "Obras Edicion"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(754, 45)
        Me.PictureBox2.TabIndex = 228
        Me.PictureBox2.TabStop = False
        '
        'ButtonPieFirmantes
        '
        Me.ButtonPieFirmantes.Location = New System.Drawing.Point(24, 37)
        Me.ButtonPieFirmantes.Name = "ButtonPieFirmantes"
        Me.ButtonPieFirmantes.Size = New System.Drawing.Size(64, 20)
        Me.ButtonPieFirmantes.TabIndex = 22
        Me.ButtonPieFirmantes.Text = "Ingresar"
        Me.ButtonPieFirmantes.UseVisualStyleBackColor = True
        '
        'ButtonAprobadores
        '
        Me.ButtonAprobadores.Location = New System.Drawing.Point(21, 38)
        Me.ButtonAprobadores.Name = "ButtonAprobadores"
        Me.ButtonAprobadores.Size = New System.Drawing.Size(64, 20)
        Me.ButtonAprobadores.TabIndex = 21
        Me.ButtonAprobadores.Text = "Ingresar"
        Me.ButtonAprobadores.UseVisualStyleBackColor = True
        '
        'PanelBodegas
        '
        Me.PanelBodegas.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelBodegas.Controls.Add(Me.ButtonBodegaBorrar)
        Me.PanelBodegas.Controls.Add(Me.ButtonBodegaEditar)
        Me.PanelBodegas.Controls.Add(Me.ButtonBodegaNueva)
        Me.PanelBodegas.Location = New System.Drawing.Point(630, 441)
        Me.PanelBodegas.Name = "PanelBodegas"
        Me.PanelBodegas.Size = New System.Drawing.Size(108, 94)
        Me.PanelBodegas.TabIndex = 238
        '
        'ButtonBodegaBorrar
        '
        Me.ButtonBodegaBorrar.Location = New System.Drawing.Point(21, 62)
        Me.ButtonBodegaBorrar.Name = "ButtonBodegaBorrar"
        Me.ButtonBodegaBorrar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonBodegaBorrar.TabIndex = 26
        Me.ButtonBodegaBorrar.Text = "Eliminar"
        Me.ButtonBodegaBorrar.UseVisualStyleBackColor = True
        '
        'ButtonBodegaEditar
        '
        Me.ButtonBodegaEditar.Location = New System.Drawing.Point(21, 36)
        Me.ButtonBodegaEditar.Name = "ButtonBodegaEditar"
        Me.ButtonBodegaEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonBodegaEditar.TabIndex = 25
        Me.ButtonBodegaEditar.Text = "Editar"
        Me.ButtonBodegaEditar.UseVisualStyleBackColor = True
        '
        'ButtonBodegaNueva
        '
        Me.ButtonBodegaNueva.Location = New System.Drawing.Point(21, 10)
        Me.ButtonBodegaNueva.Name = "ButtonBodegaNueva"
        Me.ButtonBodegaNueva.Size = New System.Drawing.Size(64, 20)
        Me.ButtonBodegaNueva.TabIndex = 24
        Me.ButtonBodegaNueva.Text = "Nuevo"
        Me.ButtonBodegaNueva.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(11, 423)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(66, 13)
        Me.Label13.TabIndex = 237
        Me.Label13.Text = "BODEGAS"
        '
        'DGVBodegas
        '
        Me.DGVBodegas.AllowUserToAddRows = False
        Me.DGVBodegas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBodegas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Bodega, Me.Activa})
        Me.DGVBodegas.Location = New System.Drawing.Point(7, 439)
        Me.DGVBodegas.Name = "DGVBodegas"
        Me.DGVBodegas.ReadOnly = True
        Me.DGVBodegas.Size = New System.Drawing.Size(617, 94)
        Me.DGVBodegas.TabIndex = 27
        '
        'Bodega
        '
        Me.Bodega.DataPropertyName = "Bodega"
        Me.Bodega.HeaderText = "Bodega"
        Me.Bodega.Name = "Bodega"
        Me.Bodega.ReadOnly = True
        Me.Bodega.Width = 320
        '
        'Activa
        '
        Me.Activa.DataPropertyName = "Activa"
        Me.Activa.HeaderText = "Activa"
        Me.Activa.Name = "Activa"
        Me.Activa.ReadOnly = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(4, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 13)
        Me.Label7.TabIndex = 239
        Me.Label7.Text = "APROBADORES"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(6, 16)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(102, 13)
        Me.Label11.TabIndex = 240
        Me.Label11.Text = "PIE FIRMANTES"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.ControlDark
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.ButtonAprobadores)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 541)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(108, 62)
        Me.GroupBox1.TabIndex = 241
        Me.GroupBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.ButtonPieFirmantes)
        Me.GroupBox2.Location = New System.Drawing.Point(385, 541)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(114, 62)
        Me.GroupBox2.TabIndex = 242
        Me.GroupBox2.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.ButtonUbicaciones)
        Me.GroupBox3.Location = New System.Drawing.Point(509, 541)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(105, 62)
        Me.GroupBox3.TabIndex = 243
        Me.GroupBox3.TabStop = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(8, 16)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(90, 13)
        Me.Label19.TabIndex = 240
        Me.Label19.Text = "UBICACIONES"
        '
        'ButtonUbicaciones
        '
        Me.ButtonUbicaciones.Location = New System.Drawing.Point(22, 37)
        Me.ButtonUbicaciones.Name = "ButtonUbicaciones"
        Me.ButtonUbicaciones.Size = New System.Drawing.Size(64, 20)
        Me.ButtonUbicaciones.TabIndex = 23
        Me.ButtonUbicaciones.Text = "Ingresar"
        Me.ButtonUbicaciones.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.GroupBox4.Controls.Add(Me.Label23)
        Me.GroupBox4.Controls.Add(Me.ButtonLlss)
        Me.GroupBox4.Location = New System.Drawing.Point(623, 541)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(118, 62)
        Me.GroupBox4.TabIndex = 244
        Me.GroupBox4.TabStop = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(5, 16)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(110, 13)
        Me.Label23.TabIndex = 240
        Me.Label23.Text = "LEYES SOCIALES"
        '
        'ButtonLlss
        '
        Me.ButtonLlss.Location = New System.Drawing.Point(27, 36)
        Me.ButtonLlss.Name = "ButtonLlss"
        Me.ButtonLlss.Size = New System.Drawing.Size(64, 20)
        Me.ButtonLlss.TabIndex = 23
        Me.ButtonLlss.Text = "Ingresar"
        Me.ButtonLlss.UseVisualStyleBackColor = True
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(582, 9)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 404
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.SystemColors.ControlDark
        Me.GroupBox5.Controls.Add(Me.Label25)
        Me.GroupBox5.Controls.Add(Me.ButtonNotificacion)
        Me.GroupBox5.Location = New System.Drawing.Point(121, 541)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(116, 62)
        Me.GroupBox5.TabIndex = 405
        Me.GroupBox5.TabStop = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(3, 16)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(110, 13)
        Me.Label25.TabIndex = 239
        Me.Label25.Text = "NOTIFICACIONES"
        '
        'ButtonNotificacion
        '
        Me.ButtonNotificacion.Location = New System.Drawing.Point(25, 38)
        Me.ButtonNotificacion.Name = "ButtonNotificacion"
        Me.ButtonNotificacion.Size = New System.Drawing.Size(64, 20)
        Me.ButtonNotificacion.TabIndex = 21
        Me.ButtonNotificacion.Text = "Ingresar"
        Me.ButtonNotificacion.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.SystemColors.ControlDark
        Me.GroupBox6.Controls.Add(Me.Label2)
        Me.GroupBox6.Controls.Add(Me.BtnNotificacionesOC)
        Me.GroupBox6.Location = New System.Drawing.Point(243, 541)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(136, 62)
        Me.GroupBox6.TabIndex = 406
        Me.GroupBox6.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(131, 13)
        Me.Label2.TabIndex = 239
        Me.Label2.Text = "NOTIFICACIONES OC"
        '
        'BtnNotificacionesOC
        '
        Me.BtnNotificacionesOC.Location = New System.Drawing.Point(40, 38)
        Me.BtnNotificacionesOC.Name = "BtnNotificacionesOC"
        Me.BtnNotificacionesOC.Size = New System.Drawing.Size(64, 20)
        Me.BtnNotificacionesOC.TabIndex = 21
        Me.BtnNotificacionesOC.Text = "Ingresar"
        Me.BtnNotificacionesOC.UseVisualStyleBackColor = True
        '
        'FormEObras
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(754, 630)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.PanelBodegas)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.DGVBodegas)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.PanelCabeza)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.PictureBox2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormEObras"
        Me.Text = "Obras"
        Me.PanelCabeza.ResumeLayout(False)
        Me.PanelCabeza.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelBodegas.ResumeLayout(False)
        CType(Me.DGVBodegas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblAccion As System.Windows.Forms.Label
    Friend WithEvents PanelCabeza As System.Windows.Forms.Panel
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TxtEMail As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TxtComuna As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TxtFax As System.Windows.Forms.TextBox
    Friend WithEvents TxtFonos As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaCiudad As System.Windows.Forms.Button
    Friend WithEvents TxtProvincia As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtDespacho As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtDireccion As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtIdPptoTrabajo As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombreObra As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtIdPpto As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtObra As System.Windows.Forms.TextBox
    Friend WithEvents LabelObra As System.Windows.Forms.Label
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents ButtonEliminar As System.Windows.Forms.Button
    Friend WithEvents ButtonNuevo As System.Windows.Forms.Button
    Friend WithEvents ButtonEditar As System.Windows.Forms.Button
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ComboActivo As System.Windows.Forms.ComboBox
    Friend WithEvents TxtNombrePpto As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombrePptoTrabajo As System.Windows.Forms.TextBox
    Friend WithEvents TxtNroPptoTrabajo As System.Windows.Forms.TextBox
    Friend WithEvents TxtNroPpto As System.Windows.Forms.TextBox
    Friend WithEvents ButtonPieFirmantes As System.Windows.Forms.Button
    Friend WithEvents ButtonAprobadores As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents PanelBodegas As System.Windows.Forms.Panel
    Friend WithEvents ButtonBodegaBorrar As System.Windows.Forms.Button
    Friend WithEvents ButtonBodegaEditar As System.Windows.Forms.Button
    Friend WithEvents ButtonBodegaNueva As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents DGVBodegas As System.Windows.Forms.DataGridView
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonAyudaPptoTrabajo As System.Windows.Forms.Button
    Friend WithEvents ButtonAyudaPpto As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyudaCuenta As System.Windows.Forms.Button
    Friend WithEvents ButtonAyudaCResultados As System.Windows.Forms.Button
    Friend WithEvents TxtCuenta As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TxtCResultado As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ButtonUbicaciones As System.Windows.Forms.Button
    Friend WithEvents ButtonAyudaCuentaA As System.Windows.Forms.Button
    Friend WithEvents ComboUnidadTrato As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents ComboUnidadEPago As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents ButtonLlss As System.Windows.Forms.Button
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents TxtContador As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents ButtonNotificacion As System.Windows.Forms.Button
    Friend WithEvents TxtRegion As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BtnNotificacionesOC As System.Windows.Forms.Button
    Friend WithEvents ComboControlNotaVenta As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Bodega As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Activa As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
