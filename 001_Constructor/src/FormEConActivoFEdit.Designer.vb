<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEConActivoFEdit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormEConActivoFEdit))
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.Label20 = New System.Windows.Forms.Label
        Me.TxtNroDoc = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtIdPer = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TxtRut = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtNombre = New System.Windows.Forms.TextBox
        Me.ButtonAyudaPersona = New System.Windows.Forms.Button
        Me.TxtTipoDoc = New System.Windows.Forms.TextBox
        Me.ButtonAyudaTipoDoc = New System.Windows.Forms.Button
        Me.DTPFechaDoc = New System.Windows.Forms.DateTimePicker
        Me.TxtRazonSocial = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.txtFactor = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtNumAct = New System.Windows.Forms.TextBox
        Me.txtCuenta = New System.Windows.Forms.TextBox
        Me.TxtIdAct = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtValorNetoContable = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtDeprecAcum = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtDeprecEjercicio = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtCmDeprecAcum = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtDepreciacionApert = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtVidaUtilConsumida = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtVidaUtilAsig = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtNuevoValor = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtOtroValor2 = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtOtroValor1 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtValorActual = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtCorectMone = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtFactorCM = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtAltas = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtValorInicial = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtDescripcion = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtCantidad = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-6, 1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(695, 45)
        Me.PictureBox2.TabIndex = 407
        Me.PictureBox2.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-6, 46)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(695, 29)
        Me.PictureBox3.TabIndex = 408
        Me.PictureBox3.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(-6, 431)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(695, 33)
        Me.PictureBox1.TabIndex = 406
        Me.PictureBox1.TabStop = False
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Image = CType(resources.GetObject("ButtonGrabar.Image"), System.Drawing.Image)
        Me.ButtonGrabar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar.Location = New System.Drawing.Point(583, 48)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(88, 26)
        Me.ButtonGrabar.TabIndex = 405
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(646, 12)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 410
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(19, 98)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(57, 13)
        Me.Label20.TabIndex = 274
        Me.Label20.Text = "Tipo Doct."
        '
        'TxtNroDoc
        '
        Me.TxtNroDoc.Location = New System.Drawing.Point(94, 123)
        Me.TxtNroDoc.MaxLength = 10
        Me.TxtNroDoc.Name = "TxtNroDoc"
        Me.TxtNroDoc.Size = New System.Drawing.Size(106, 20)
        Me.TxtNroDoc.TabIndex = 18
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(19, 126)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 13)
        Me.Label4.TabIndex = 306
        Me.Label4.Text = "Nro.Doct."
        '
        'TxtIdPer
        '
        Me.TxtIdPer.Location = New System.Drawing.Point(74, 13)
        Me.TxtIdPer.Name = "TxtIdPer"
        Me.TxtIdPer.ReadOnly = True
        Me.TxtIdPer.Size = New System.Drawing.Size(48, 20)
        Me.TxtIdPer.TabIndex = 311
        Me.TxtIdPer.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(19, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(24, 13)
        Me.Label6.TabIndex = 310
        Me.Label6.Text = "Rut"
        '
        'TxtRut
        '
        Me.TxtRut.Location = New System.Drawing.Point(92, 13)
        Me.TxtRut.MaxLength = 15
        Me.TxtRut.Name = "TxtRut"
        Me.TxtRut.Size = New System.Drawing.Size(106, 20)
        Me.TxtRut.TabIndex = 14
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(19, 42)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(44, 13)
        Me.Label7.TabIndex = 313
        Me.Label7.Text = "Nombre"
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(92, 39)
        Me.TxtNombre.MaxLength = 100
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.ReadOnly = True
        Me.TxtNombre.Size = New System.Drawing.Size(163, 20)
        Me.TxtNombre.TabIndex = 312
        '
        'ButtonAyudaPersona
        '
        Me.ButtonAyudaPersona.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaPersona.Location = New System.Drawing.Point(205, 13)
        Me.ButtonAyudaPersona.Name = "ButtonAyudaPersona"
        Me.ButtonAyudaPersona.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaPersona.TabIndex = 16
        Me.ButtonAyudaPersona.Text = "?"
        Me.ButtonAyudaPersona.UseVisualStyleBackColor = True
        '
        'TxtTipoDoc
        '
        Me.TxtTipoDoc.Location = New System.Drawing.Point(94, 95)
        Me.TxtTipoDoc.MaxLength = 10
        Me.TxtTipoDoc.Name = "TxtTipoDoc"
        Me.TxtTipoDoc.ReadOnly = True
        Me.TxtTipoDoc.Size = New System.Drawing.Size(138, 20)
        Me.TxtTipoDoc.TabIndex = 319
        '
        'ButtonAyudaTipoDoc
        '
        Me.ButtonAyudaTipoDoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaTipoDoc.Location = New System.Drawing.Point(238, 96)
        Me.ButtonAyudaTipoDoc.Name = "ButtonAyudaTipoDoc"
        Me.ButtonAyudaTipoDoc.Size = New System.Drawing.Size(17, 19)
        Me.ButtonAyudaTipoDoc.TabIndex = 22
        Me.ButtonAyudaTipoDoc.Text = "?"
        Me.ButtonAyudaTipoDoc.UseVisualStyleBackColor = True
        '
        'DTPFechaDoc
        '
        Me.DTPFechaDoc.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFechaDoc.Location = New System.Drawing.Point(94, 150)
        Me.DTPFechaDoc.Name = "DTPFechaDoc"
        Me.DTPFechaDoc.Size = New System.Drawing.Size(95, 20)
        Me.DTPFechaDoc.TabIndex = 24
        '
        'TxtRazonSocial
        '
        Me.TxtRazonSocial.Location = New System.Drawing.Point(94, 67)
        Me.TxtRazonSocial.MaxLength = 100
        Me.TxtRazonSocial.Name = "TxtRazonSocial"
        Me.TxtRazonSocial.ReadOnly = True
        Me.TxtRazonSocial.Size = New System.Drawing.Size(311, 20)
        Me.TxtRazonSocial.TabIndex = 332
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(19, 69)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(47, 13)
        Me.Label14.TabIndex = 333
        Me.Label14.Text = "R.Social"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.txtFactor)
        Me.Panel1.Controls.Add(Me.Label26)
        Me.Panel1.Controls.Add(Me.Label25)
        Me.Panel1.Controls.Add(Me.Label24)
        Me.Panel1.Controls.Add(Me.txtNumAct)
        Me.Panel1.Controls.Add(Me.txtCuenta)
        Me.Panel1.Controls.Add(Me.TxtIdAct)
        Me.Panel1.Controls.Add(Me.Label23)
        Me.Panel1.Controls.Add(Me.txtValorNetoContable)
        Me.Panel1.Controls.Add(Me.Label22)
        Me.Panel1.Controls.Add(Me.txtDeprecAcum)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.txtDeprecEjercicio)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.txtCmDeprecAcum)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.txtDepreciacionApert)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.txtVidaUtilConsumida)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.txtVidaUtilAsig)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.txtNuevoValor)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.txtOtroValor2)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.txtOtroValor1)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.txtValorActual)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.txtCorectMone)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.txtFactorCM)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.txtAltas)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.txtValorInicial)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.txtDescripcion)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.txtCantidad)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.TxtRazonSocial)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.DTPFechaDoc)
        Me.Panel1.Controls.Add(Me.ButtonAyudaTipoDoc)
        Me.Panel1.Controls.Add(Me.TxtTipoDoc)
        Me.Panel1.Controls.Add(Me.ButtonAyudaPersona)
        Me.Panel1.Controls.Add(Me.TxtNombre)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.TxtRut)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.TxtIdPer)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.TxtNroDoc)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Location = New System.Drawing.Point(3, 76)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(672, 347)
        Me.Panel1.TabIndex = 409
        '
        'txtFactor
        '
        Me.txtFactor.Location = New System.Drawing.Point(526, 112)
        Me.txtFactor.MaxLength = 10
        Me.txtFactor.Name = "txtFactor"
        Me.txtFactor.Size = New System.Drawing.Size(68, 20)
        Me.txtFactor.TabIndex = 374
        Me.txtFactor.Text = "0"
        Me.txtFactor.Visible = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(482, 115)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(37, 13)
        Me.Label26.TabIndex = 373
        Me.Label26.Text = "Factor"
        Me.Label26.Visible = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(442, 144)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(77, 13)
        Me.Label25.TabIndex = 372
        Me.Label25.Text = "Numero Activo"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(227, 146)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(41, 13)
        Me.Label24.TabIndex = 371
        Me.Label24.Text = "Cuenta"
        '
        'txtNumAct
        '
        Me.txtNumAct.Location = New System.Drawing.Point(526, 141)
        Me.txtNumAct.MaxLength = 10
        Me.txtNumAct.Name = "txtNumAct"
        Me.txtNumAct.Size = New System.Drawing.Size(135, 20)
        Me.txtNumAct.TabIndex = 370
        '
        'txtCuenta
        '
        Me.txtCuenta.Location = New System.Drawing.Point(299, 141)
        Me.txtCuenta.MaxLength = 10
        Me.txtCuenta.Name = "txtCuenta"
        Me.txtCuenta.Size = New System.Drawing.Size(127, 20)
        Me.txtCuenta.TabIndex = 369
        '
        'TxtIdAct
        '
        Me.TxtIdAct.Location = New System.Drawing.Point(628, 9)
        Me.TxtIdAct.MaxLength = 10
        Me.TxtIdAct.Name = "TxtIdAct"
        Me.TxtIdAct.Size = New System.Drawing.Size(33, 20)
        Me.TxtIdAct.TabIndex = 368
        Me.TxtIdAct.Visible = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(432, 316)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(102, 13)
        Me.Label23.TabIndex = 367
        Me.Label23.Text = "Valor Neto Contable"
        '
        'txtValorNetoContable
        '
        Me.txtValorNetoContable.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtValorNetoContable.Location = New System.Drawing.Point(555, 311)
        Me.txtValorNetoContable.MaxLength = 10
        Me.txtValorNetoContable.Name = "txtValorNetoContable"
        Me.txtValorNetoContable.ReadOnly = True
        Me.txtValorNetoContable.Size = New System.Drawing.Size(106, 20)
        Me.txtValorNetoContable.TabIndex = 366
        Me.txtValorNetoContable.Text = "0"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(432, 287)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(122, 13)
        Me.Label22.TabIndex = 365
        Me.Label22.Text = "Tot. Depreciacion Acum"
        '
        'txtDeprecAcum
        '
        Me.txtDeprecAcum.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDeprecAcum.Location = New System.Drawing.Point(555, 284)
        Me.txtDeprecAcum.MaxLength = 10
        Me.txtDeprecAcum.Name = "txtDeprecAcum"
        Me.txtDeprecAcum.ReadOnly = True
        Me.txtDeprecAcum.Size = New System.Drawing.Size(106, 20)
        Me.txtDeprecAcum.TabIndex = 364
        Me.txtDeprecAcum.Text = "0"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(432, 263)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(113, 13)
        Me.Label21.TabIndex = 363
        Me.Label21.Text = "Depreciacion Ejercicio"
        '
        'txtDeprecEjercicio
        '
        Me.txtDeprecEjercicio.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDeprecEjercicio.Location = New System.Drawing.Point(555, 259)
        Me.txtDeprecEjercicio.MaxLength = 10
        Me.txtDeprecEjercicio.Name = "txtDeprecEjercicio"
        Me.txtDeprecEjercicio.ReadOnly = True
        Me.txtDeprecEjercicio.Size = New System.Drawing.Size(106, 20)
        Me.txtDeprecEjercicio.TabIndex = 362
        Me.txtDeprecEjercicio.Text = "0"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(432, 237)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(116, 13)
        Me.Label19.TabIndex = 361
        Me.Label19.Text = "Cm Deprec Acumulada"
        '
        'txtCmDeprecAcum
        '
        Me.txtCmDeprecAcum.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCmDeprecAcum.Location = New System.Drawing.Point(555, 233)
        Me.txtCmDeprecAcum.MaxLength = 10
        Me.txtCmDeprecAcum.Name = "txtCmDeprecAcum"
        Me.txtCmDeprecAcum.ReadOnly = True
        Me.txtCmDeprecAcum.Size = New System.Drawing.Size(106, 20)
        Me.txtCmDeprecAcum.TabIndex = 360
        Me.txtCmDeprecAcum.Text = "0"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(432, 212)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(101, 13)
        Me.Label18.TabIndex = 359
        Me.Label18.Text = "Depreciacion Apert."
        '
        'txtDepreciacionApert
        '
        Me.txtDepreciacionApert.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDepreciacionApert.Location = New System.Drawing.Point(555, 207)
        Me.txtDepreciacionApert.MaxLength = 10
        Me.txtDepreciacionApert.Name = "txtDepreciacionApert"
        Me.txtDepreciacionApert.Size = New System.Drawing.Size(106, 20)
        Me.txtDepreciacionApert.TabIndex = 358
        Me.txtDepreciacionApert.Text = "0"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(223, 317)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(76, 13)
        Me.Label17.TabIndex = 357
        Me.Label17.Text = "Vida Util Cons."
        '
        'txtVidaUtilConsumida
        '
        Me.txtVidaUtilConsumida.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVidaUtilConsumida.Location = New System.Drawing.Point(299, 314)
        Me.txtVidaUtilConsumida.MaxLength = 10
        Me.txtVidaUtilConsumida.Name = "txtVidaUtilConsumida"
        Me.txtVidaUtilConsumida.Size = New System.Drawing.Size(106, 20)
        Me.txtVidaUtilConsumida.TabIndex = 356
        Me.txtVidaUtilConsumida.Text = "0"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(223, 291)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(72, 13)
        Me.Label16.TabIndex = 355
        Me.Label16.Text = "Vida Util Asig."
        '
        'txtVidaUtilAsig
        '
        Me.txtVidaUtilAsig.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVidaUtilAsig.Location = New System.Drawing.Point(299, 288)
        Me.txtVidaUtilAsig.MaxLength = 10
        Me.txtVidaUtilAsig.Name = "txtVidaUtilAsig"
        Me.txtVidaUtilAsig.Size = New System.Drawing.Size(106, 20)
        Me.txtVidaUtilAsig.TabIndex = 354
        Me.txtVidaUtilAsig.Text = "0"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(223, 262)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(66, 13)
        Me.Label15.TabIndex = 353
        Me.Label15.Text = "Nuevo Valor"
        '
        'txtNuevoValor
        '
        Me.txtNuevoValor.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNuevoValor.Location = New System.Drawing.Point(299, 259)
        Me.txtNuevoValor.MaxLength = 10
        Me.txtNuevoValor.Name = "txtNuevoValor"
        Me.txtNuevoValor.ReadOnly = True
        Me.txtNuevoValor.Size = New System.Drawing.Size(106, 20)
        Me.txtNuevoValor.TabIndex = 352
        Me.txtNuevoValor.Text = "0"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(223, 236)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(60, 13)
        Me.Label13.TabIndex = 351
        Me.Label13.Text = "Otro Valor2"
        Me.Label13.Visible = False
        '
        'txtOtroValor2
        '
        Me.txtOtroValor2.Location = New System.Drawing.Point(299, 233)
        Me.txtOtroValor2.MaxLength = 10
        Me.txtOtroValor2.Name = "txtOtroValor2"
        Me.txtOtroValor2.Size = New System.Drawing.Size(106, 20)
        Me.txtOtroValor2.TabIndex = 350
        Me.txtOtroValor2.Text = "0"
        Me.txtOtroValor2.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(223, 210)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(60, 13)
        Me.Label12.TabIndex = 349
        Me.Label12.Text = "Otro Valor1"
        Me.Label12.Visible = False
        '
        'txtOtroValor1
        '
        Me.txtOtroValor1.Location = New System.Drawing.Point(299, 207)
        Me.txtOtroValor1.MaxLength = 10
        Me.txtOtroValor1.Name = "txtOtroValor1"
        Me.txtOtroValor1.Size = New System.Drawing.Size(106, 20)
        Me.txtOtroValor1.TabIndex = 348
        Me.txtOtroValor1.Text = "0"
        Me.txtOtroValor1.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(19, 314)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(64, 13)
        Me.Label11.TabIndex = 347
        Me.Label11.Text = "Valor Actual"
        '
        'txtValorActual
        '
        Me.txtValorActual.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtValorActual.Location = New System.Drawing.Point(94, 311)
        Me.txtValorActual.MaxLength = 10
        Me.txtValorActual.Name = "txtValorActual"
        Me.txtValorActual.ReadOnly = True
        Me.txtValorActual.Size = New System.Drawing.Size(106, 20)
        Me.txtValorActual.TabIndex = 346
        Me.txtValorActual.Text = "0"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(19, 288)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(71, 13)
        Me.Label9.TabIndex = 345
        Me.Label9.Text = "Correct Mone"
        '
        'txtCorectMone
        '
        Me.txtCorectMone.Location = New System.Drawing.Point(94, 285)
        Me.txtCorectMone.MaxLength = 10
        Me.txtCorectMone.Name = "txtCorectMone"
        Me.txtCorectMone.Size = New System.Drawing.Size(106, 20)
        Me.txtCorectMone.TabIndex = 344
        Me.txtCorectMone.Text = "0"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(19, 262)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 13)
        Me.Label8.TabIndex = 343
        Me.Label8.Text = "FactorCM"
        '
        'txtFactorCM
        '
        Me.txtFactorCM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFactorCM.Location = New System.Drawing.Point(94, 259)
        Me.txtFactorCM.MaxLength = 10
        Me.txtFactorCM.Name = "txtFactorCM"
        Me.txtFactorCM.Size = New System.Drawing.Size(106, 20)
        Me.txtFactorCM.TabIndex = 342
        Me.txtFactorCM.Text = "0"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(19, 236)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(30, 13)
        Me.Label5.TabIndex = 341
        Me.Label5.Text = "Altas"
        '
        'txtAltas
        '
        Me.txtAltas.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAltas.Location = New System.Drawing.Point(94, 233)
        Me.txtAltas.MaxLength = 10
        Me.txtAltas.Name = "txtAltas"
        Me.txtAltas.Size = New System.Drawing.Size(106, 20)
        Me.txtAltas.TabIndex = 340
        Me.txtAltas.Text = "0"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(19, 210)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(61, 13)
        Me.Label3.TabIndex = 339
        Me.Label3.Text = "Valor Inicial"
        '
        'txtValorInicial
        '
        Me.txtValorInicial.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtValorInicial.Location = New System.Drawing.Point(94, 207)
        Me.txtValorInicial.MaxLength = 10
        Me.txtValorInicial.Name = "txtValorInicial"
        Me.txtValorInicial.Size = New System.Drawing.Size(106, 20)
        Me.txtValorInicial.TabIndex = 338
        Me.txtValorInicial.Text = "0"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(223, 177)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 13)
        Me.Label2.TabIndex = 337
        Me.Label2.Text = "Descripcion"
        '
        'txtDescripcion
        '
        Me.txtDescripcion.Location = New System.Drawing.Point(299, 167)
        Me.txtDescripcion.MaxLength = 100
        Me.txtDescripcion.Multiline = True
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.Size = New System.Drawing.Size(362, 35)
        Me.txtDescripcion.TabIndex = 336
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(19, 184)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 13)
        Me.Label1.TabIndex = 335
        Me.Label1.Text = "Cantidad"
        '
        'txtCantidad
        '
        Me.txtCantidad.Location = New System.Drawing.Point(94, 181)
        Me.txtCantidad.MaxLength = 10
        Me.txtCantidad.Name = "txtCantidad"
        Me.txtCantidad.Size = New System.Drawing.Size(106, 20)
        Me.txtCantidad.TabIndex = 334
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(19, 154)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(66, 13)
        Me.Label10.TabIndex = 323
        Me.Label10.Text = "Fecha Doct."
        '
        'FormEConActivoFEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(683, 466)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox3)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormEConActivoFEdit"
        Me.Text = "Activo Fijo"
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TxtNroDoc As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtIdPer As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtRut As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaPersona As System.Windows.Forms.Button
    Friend WithEvents TxtTipoDoc As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaTipoDoc As System.Windows.Forms.Button
    Friend WithEvents DTPFechaDoc As System.Windows.Forms.DateTimePicker
    Friend WithEvents TxtRazonSocial As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtValorNetoContable As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtDeprecAcum As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtDeprecEjercicio As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtCmDeprecAcum As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtDepreciacionApert As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtVidaUtilConsumida As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtVidaUtilAsig As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtNuevoValor As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtOtroValor2 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtOtroValor1 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtValorActual As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtCorectMone As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtFactorCM As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtAltas As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtValorInicial As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCantidad As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdAct As System.Windows.Forms.TextBox
    Friend WithEvents txtNumAct As System.Windows.Forms.TextBox
    Friend WithEvents txtCuenta As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtFactor As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
End Class
