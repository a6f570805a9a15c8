Partial Class FormERemListadoPago
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.PanelCabeza = New System.Windows.Forms.Panel()
        Me.ListBoxNominaGenerar = New System.Windows.Forms.ListBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ButtonBuscar = New System.Windows.Forms.Button()
        Me.cboVirtual = New System.Windows.Forms.ComboBox()
        Me.lblVirtual = New System.Windows.Forms.Label()
        Me.cboValeVista = New System.Windows.Forms.ComboBox()
        Me.lblValeVista = New System.Windows.Forms.Label()
        Me.cboMedioPago = New System.Windows.Forms.ComboBox()
        Me.lblMedioPago = New System.Windows.Forms.Label()
        Me.lblendoso = New System.Windows.Forms.Label()
        Me.CboTipoEndoso = New System.Windows.Forms.ComboBox()
        Me.ChkFiniquitados = New System.Windows.Forms.CheckBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ComboBoxNomina = New System.Windows.Forms.ComboBox()
        Me.txtDescrip = New System.Windows.Forms.TextBox()
        Me.txtidNomina = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtCodConvenio = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ComboTipoNomina = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtCtaCargo = New System.Windows.Forms.TextBox()
        Me.ComboFormatoBanco = New System.Windows.Forms.ComboBox()
        Me.DTPFechaPago = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ComboBanco = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboCResultado = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TxtNombre = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaCodVar = New System.Windows.Forms.Button()
        Me.TxtCodVar = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Txtano = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.ComboMes = New System.Windows.Forms.ComboBox()
        Me.ComboFormapagorem = New System.Windows.Forms.ComboBox()
        Me.ButtonExportar = New System.Windows.Forms.Button()
        Me.ComboTipoX = New System.Windows.Forms.ComboBox()
        Me.ButtonImprimir = New System.Windows.Forms.Button()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Exportador = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter(Me.components)
        Me.SaveFile = New System.Windows.Forms.SaveFileDialog()
        Me.Grilla = New Constructor.Grilla()
        Me.PanelCabeza.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grilla, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(1179, 11)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 442
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'PanelCabeza
        '
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza.Controls.Add(Me.ListBoxNominaGenerar)
        Me.PanelCabeza.Controls.Add(Me.Button1)
        Me.PanelCabeza.Controls.Add(Me.ButtonBuscar)
        Me.PanelCabeza.Controls.Add(Me.cboVirtual)
        Me.PanelCabeza.Controls.Add(Me.lblVirtual)
        Me.PanelCabeza.Controls.Add(Me.cboValeVista)
        Me.PanelCabeza.Controls.Add(Me.lblValeVista)
        Me.PanelCabeza.Controls.Add(Me.cboMedioPago)
        Me.PanelCabeza.Controls.Add(Me.lblMedioPago)
        Me.PanelCabeza.Controls.Add(Me.lblendoso)
        Me.PanelCabeza.Controls.Add(Me.CboTipoEndoso)
        Me.PanelCabeza.Controls.Add(Me.ChkFiniquitados)
        Me.PanelCabeza.Controls.Add(Me.Label14)
        Me.PanelCabeza.Controls.Add(Me.ComboBoxNomina)
        Me.PanelCabeza.Controls.Add(Me.txtDescrip)
        Me.PanelCabeza.Controls.Add(Me.txtidNomina)
        Me.PanelCabeza.Controls.Add(Me.Label8)
        Me.PanelCabeza.Controls.Add(Me.txtCodConvenio)
        Me.PanelCabeza.Controls.Add(Me.Label25)
        Me.PanelCabeza.Controls.Add(Me.Label7)
        Me.PanelCabeza.Controls.Add(Me.Label4)
        Me.PanelCabeza.Controls.Add(Me.Label6)
        Me.PanelCabeza.Controls.Add(Me.ComboTipoNomina)
        Me.PanelCabeza.Controls.Add(Me.Label5)
        Me.PanelCabeza.Controls.Add(Me.txtCtaCargo)
        Me.PanelCabeza.Controls.Add(Me.ComboFormatoBanco)
        Me.PanelCabeza.Controls.Add(Me.DTPFechaPago)
        Me.PanelCabeza.Controls.Add(Me.Label3)
        Me.PanelCabeza.Controls.Add(Me.ComboBanco)
        Me.PanelCabeza.Controls.Add(Me.Label2)
        Me.PanelCabeza.Controls.Add(Me.ComboCResultado)
        Me.PanelCabeza.Controls.Add(Me.Label22)
        Me.PanelCabeza.Controls.Add(Me.TxtNombre)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaCodVar)
        Me.PanelCabeza.Controls.Add(Me.TxtCodVar)
        Me.PanelCabeza.Controls.Add(Me.Label1)
        Me.PanelCabeza.Controls.Add(Me.Txtano)
        Me.PanelCabeza.Controls.Add(Me.Label19)
        Me.PanelCabeza.Controls.Add(Me.Label29)
        Me.PanelCabeza.Controls.Add(Me.ComboMes)
        Me.PanelCabeza.Controls.Add(Me.ComboFormapagorem)
        Me.PanelCabeza.Location = New System.Drawing.Point(-2, 79)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(1242, 273)
        Me.PanelCabeza.TabIndex = 447
        '
        'ListBoxNominaGenerar
        '
        Me.ListBoxNominaGenerar.FormattingEnabled = True
        Me.ListBoxNominaGenerar.Location = New System.Drawing.Point(114, 156)
        Me.ListBoxNominaGenerar.Name = "ListBoxNominaGenerar"
        Me.ListBoxNominaGenerar.Size = New System.Drawing.Size(316, 108)
        Me.ListBoxNominaGenerar.Sorted = True
        Me.ListBoxNominaGenerar.TabIndex = 567
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Location = New System.Drawing.Point(443, 217)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(108, 23)
        Me.Button1.TabIndex = 548
        Me.Button1.Text = "Crear Archivo CSV"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ButtonBuscar
        '
        Me.ButtonBuscar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonBuscar.Location = New System.Drawing.Point(443, 178)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(106, 25)
        Me.ButtonBuscar.TabIndex = 9
        Me.ButtonBuscar.Text = "Ver en Pantalla"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        '
        'cboVirtual
        '
        Me.cboVirtual.FormattingEnabled = True
        Me.cboVirtual.Location = New System.Drawing.Point(1117, 207)
        Me.cboVirtual.Name = "cboVirtual"
        Me.cboVirtual.Size = New System.Drawing.Size(109, 21)
        Me.cboVirtual.TabIndex = 566
        '
        'lblVirtual
        '
        Me.lblVirtual.AutoSize = True
        Me.lblVirtual.Location = New System.Drawing.Point(1051, 211)
        Me.lblVirtual.Name = "lblVirtual"
        Me.lblVirtual.Size = New System.Drawing.Size(60, 13)
        Me.lblVirtual.TabIndex = 565
        Me.lblVirtual.Text = "Vale Virtual"
        '
        'cboValeVista
        '
        Me.cboValeVista.FormattingEnabled = True
        Me.cboValeVista.Location = New System.Drawing.Point(1117, 178)
        Me.cboValeVista.Name = "cboValeVista"
        Me.cboValeVista.Size = New System.Drawing.Size(109, 21)
        Me.cboValeVista.TabIndex = 564
        '
        'lblValeVista
        '
        Me.lblValeVista.AutoSize = True
        Me.lblValeVista.Location = New System.Drawing.Point(1051, 186)
        Me.lblValeVista.Name = "lblValeVista"
        Me.lblValeVista.Size = New System.Drawing.Size(54, 13)
        Me.lblValeVista.TabIndex = 563
        Me.lblValeVista.Text = "Vale Vista"
        '
        'cboMedioPago
        '
        Me.cboMedioPago.FormattingEnabled = True
        Me.cboMedioPago.Location = New System.Drawing.Point(931, 205)
        Me.cboMedioPago.Name = "cboMedioPago"
        Me.cboMedioPago.Size = New System.Drawing.Size(109, 21)
        Me.cboMedioPago.TabIndex = 562
        '
        'lblMedioPago
        '
        Me.lblMedioPago.AutoSize = True
        Me.lblMedioPago.Location = New System.Drawing.Point(846, 208)
        Me.lblMedioPago.Name = "lblMedioPago"
        Me.lblMedioPago.Size = New System.Drawing.Size(79, 13)
        Me.lblMedioPago.TabIndex = 561
        Me.lblMedioPago.Text = "Medio de Pago"
        '
        'lblendoso
        '
        Me.lblendoso.AutoSize = True
        Me.lblendoso.Location = New System.Drawing.Point(656, 209)
        Me.lblendoso.Name = "lblendoso"
        Me.lblendoso.Size = New System.Drawing.Size(67, 13)
        Me.lblendoso.TabIndex = 560
        Me.lblendoso.Text = "Tipo Endoso"
        '
        'CboTipoEndoso
        '
        Me.CboTipoEndoso.FormattingEnabled = True
        Me.CboTipoEndoso.Location = New System.Drawing.Point(729, 204)
        Me.CboTipoEndoso.Name = "CboTipoEndoso"
        Me.CboTipoEndoso.Size = New System.Drawing.Size(110, 21)
        Me.CboTipoEndoso.TabIndex = 559
        '
        'ChkFiniquitados
        '
        Me.ChkFiniquitados.AutoSize = True
        Me.ChkFiniquitados.Checked = True
        Me.ChkFiniquitados.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkFiniquitados.Location = New System.Drawing.Point(436, 70)
        Me.ChkFiniquitados.Name = "ChkFiniquitados"
        Me.ChkFiniquitados.Size = New System.Drawing.Size(113, 17)
        Me.ChkFiniquitados.TabIndex = 558
        Me.ChkFiniquitados.Text = "Incluir Finiquitados"
        Me.ChkFiniquitados.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(8, 128)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(57, 15)
        Me.Label14.TabIndex = 557
        Me.Label14.Text = "Nomina"
        '
        'ComboBoxNomina
        '
        Me.ComboBoxNomina.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxNomina.FormattingEnabled = True
        Me.ComboBoxNomina.Location = New System.Drawing.Point(114, 125)
        Me.ComboBoxNomina.Name = "ComboBoxNomina"
        Me.ComboBoxNomina.Size = New System.Drawing.Size(265, 21)
        Me.ComboBoxNomina.TabIndex = 556
        '
        'txtDescrip
        '
        Me.txtDescrip.Location = New System.Drawing.Point(684, 156)
        Me.txtDescrip.MaxLength = 100
        Me.txtDescrip.Name = "txtDescrip"
        Me.txtDescrip.Size = New System.Drawing.Size(300, 20)
        Me.txtDescrip.TabIndex = 555
        '
        'txtidNomina
        '
        Me.txtidNomina.Location = New System.Drawing.Point(938, 180)
        Me.txtidNomina.MaxLength = 100
        Me.txtidNomina.Name = "txtidNomina"
        Me.txtidNomina.Size = New System.Drawing.Size(102, 20)
        Me.txtidNomina.TabIndex = 554
        Me.txtidNomina.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(842, 183)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(83, 13)
        Me.Label8.TabIndex = 552
        Me.Label8.Text = "Numero Nomina"
        '
        'txtCodConvenio
        '
        Me.txtCodConvenio.Location = New System.Drawing.Point(751, 180)
        Me.txtCodConvenio.MaxLength = 100
        Me.txtCodConvenio.Name = "txtCodConvenio"
        Me.txtCodConvenio.Size = New System.Drawing.Size(85, 20)
        Me.txtCodConvenio.TabIndex = 550
        Me.txtCodConvenio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(656, 184)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(88, 13)
        Me.Label25.TabIndex = 551
        Me.Label25.Text = "Codigo Convenio"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(612, 161)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(63, 13)
        Me.Label7.TabIndex = 549
        Me.Label7.Text = "Descripcion"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(1039, 159)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 13)
        Me.Label4.TabIndex = 548
        Me.Label4.Text = "Cuenta Cargo"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(373, 17)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(67, 13)
        Me.Label6.TabIndex = 547
        Me.Label6.Text = "Tipo Nómina"
        '
        'ComboTipoNomina
        '
        Me.ComboTipoNomina.FormattingEnabled = True
        Me.ComboTipoNomina.Location = New System.Drawing.Point(446, 13)
        Me.ComboTipoNomina.Name = "ComboTipoNomina"
        Me.ComboTipoNomina.Size = New System.Drawing.Size(103, 21)
        Me.ComboTipoNomina.TabIndex = 2
        Me.ComboTipoNomina.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 158)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(93, 26)
        Me.Label5.TabIndex = 545
        Me.Label5.Text = "Nomina a Generar" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Formato Banco)"
        '
        'txtCtaCargo
        '
        Me.txtCtaCargo.Location = New System.Drawing.Point(1117, 154)
        Me.txtCtaCargo.MaxLength = 100
        Me.txtCtaCargo.Name = "txtCtaCargo"
        Me.txtCtaCargo.Size = New System.Drawing.Size(109, 20)
        Me.txtCtaCargo.TabIndex = 2
        '
        'ComboFormatoBanco
        '
        Me.ComboFormatoBanco.FormattingEnabled = True
        Me.ComboFormatoBanco.Location = New System.Drawing.Point(385, 125)
        Me.ComboFormatoBanco.Name = "ComboFormatoBanco"
        Me.ComboFormatoBanco.Size = New System.Drawing.Size(234, 21)
        Me.ComboFormatoBanco.TabIndex = 3
        '
        'DTPFechaPago
        '
        Me.DTPFechaPago.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFechaPago.Location = New System.Drawing.Point(114, 97)
        Me.DTPFechaPago.Name = "DTPFechaPago"
        Me.DTPFechaPago.Size = New System.Drawing.Size(106, 20)
        Me.DTPFechaPago.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 100)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 13)
        Me.Label3.TabIndex = 540
        Me.Label3.Text = "Fecha de Pago"
        '
        'ComboBanco
        '
        Me.ComboBanco.FormattingEnabled = True
        Me.ComboBanco.Location = New System.Drawing.Point(351, 96)
        Me.ComboBanco.Name = "ComboBanco"
        Me.ComboBanco.Size = New System.Drawing.Size(198, 21)
        Me.ComboBanco.Sorted = True
        Me.ComboBanco.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 13)
        Me.Label2.TabIndex = 538
        Me.Label2.Text = "Centro de Resultado"
        '
        'ComboCResultado
        '
        Me.ComboCResultado.FormattingEnabled = True
        Me.ComboCResultado.Location = New System.Drawing.Point(114, 68)
        Me.ComboCResultado.Name = "ComboCResultado"
        Me.ComboCResultado.Size = New System.Drawing.Size(213, 21)
        Me.ComboCResultado.TabIndex = 7
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(228, 100)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(64, 13)
        Me.Label22.TabIndex = 534
        Me.Label22.Text = "Forma Pago"
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(231, 38)
        Me.TxtNombre.Multiline = True
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.ReadOnly = True
        Me.TxtNombre.Size = New System.Drawing.Size(281, 20)
        Me.TxtNombre.TabIndex = 532
        '
        'ButtonAyudaCodVar
        '
        Me.ButtonAyudaCodVar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaCodVar.Location = New System.Drawing.Point(207, 40)
        Me.ButtonAyudaCodVar.Name = "ButtonAyudaCodVar"
        Me.ButtonAyudaCodVar.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaCodVar.TabIndex = 5
        Me.ButtonAyudaCodVar.Text = "?"
        Me.ButtonAyudaCodVar.UseVisualStyleBackColor = True
        '
        'TxtCodVar
        '
        Me.TxtCodVar.Location = New System.Drawing.Point(114, 40)
        Me.TxtCodVar.Multiline = True
        Me.TxtCodVar.Name = "TxtCodVar"
        Me.TxtCodVar.ReadOnly = True
        Me.TxtCodVar.Size = New System.Drawing.Size(84, 20)
        Me.TxtCodVar.TabIndex = 528
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(85, 13)
        Me.Label1.TabIndex = 529
        Me.Label1.Text = "Variable a Pagar"
        '
        'Txtano
        '
        Me.Txtano.Location = New System.Drawing.Point(270, 12)
        Me.Txtano.MaxLength = 10
        Me.Txtano.Multiline = True
        Me.Txtano.Name = "Txtano"
        Me.Txtano.ReadOnly = True
        Me.Txtano.Size = New System.Drawing.Size(87, 20)
        Me.Txtano.TabIndex = 400
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(228, 16)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(26, 13)
        Me.Label19.TabIndex = 525
        Me.Label19.Text = "Año"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(8, 16)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(84, 13)
        Me.Label29.TabIndex = 524
        Me.Label29.Text = "Mes de Proceso"
        '
        'ComboMes
        '
        Me.ComboMes.Enabled = False
        Me.ComboMes.FormattingEnabled = True
        Me.ComboMes.Location = New System.Drawing.Point(114, 11)
        Me.ComboMes.Name = "ComboMes"
        Me.ComboMes.Size = New System.Drawing.Size(87, 21)
        Me.ComboMes.TabIndex = 1
        '
        'ComboFormapagorem
        '
        Me.ComboFormapagorem.FormattingEnabled = True
        Me.ComboFormapagorem.Location = New System.Drawing.Point(347, 96)
        Me.ComboFormapagorem.Name = "ComboFormapagorem"
        Me.ComboFormapagorem.Size = New System.Drawing.Size(198, 21)
        Me.ComboFormapagorem.TabIndex = 533
        '
        'ButtonExportar
        '
        Me.ButtonExportar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonExportar.Location = New System.Drawing.Point(1059, 51)
        Me.ButtonExportar.Name = "ButtonExportar"
        Me.ButtonExportar.Size = New System.Drawing.Size(170, 25)
        Me.ButtonExportar.TabIndex = 10
        Me.ButtonExportar.Text = "Exportar Excel  Datos Pantalla"
        Me.ButtonExportar.UseVisualStyleBackColor = True
        '
        'ComboTipoX
        '
        Me.ComboTipoX.FormattingEnabled = True
        Me.ComboTipoX.Location = New System.Drawing.Point(524, 51)
        Me.ComboTipoX.Name = "ComboTipoX"
        Me.ComboTipoX.Size = New System.Drawing.Size(10, 21)
        Me.ComboTipoX.TabIndex = 8
        Me.ComboTipoX.Visible = False
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonImprimir.Location = New System.Drawing.Point(705, 52)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(108, 23)
        Me.ButtonImprimir.TabIndex = 440
        Me.ButtonImprimir.Text = "Imprimir "
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-1, 44)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1716, 37)
        Me.PictureBox3.TabIndex = 446
        Me.PictureBox3.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox1.Location = New System.Drawing.Point(0, 599)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1252, 20)
        Me.PictureBox1.TabIndex = 445
        Me.PictureBox1.TabStop = False
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label12.Location = New System.Drawing.Point(920, 9)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(227, 23)
        Me.Label12.TabIndex = 444
        Me.Label12.Text = "Imprimir Detalle de Pago"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1252, 45)
        Me.PictureBox2.TabIndex = 443
        Me.PictureBox2.TabStop = False
        '
        'SaveFile
        '
        Me.SaveFile.Filter = "Archivos Excel |*.xls"
        '
        'Grilla
        '
        Me.Grilla.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.SystemColors.Window
        Appearance1.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.Grilla.DisplayLayout.Appearance = Appearance1
        Me.Grilla.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.Grilla.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Grilla.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance7.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance7.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance7.BorderColor = System.Drawing.SystemColors.Window
        Me.Grilla.DisplayLayout.GroupByBox.Appearance = Appearance7
        Appearance10.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Grilla.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance10
        Me.Grilla.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Grilla.DisplayLayout.GroupByBox.Prompt = "Arrastre una columna hacia acá para agrupar con respecto a esa columna..."
        Appearance11.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance11.BackColor2 = System.Drawing.SystemColors.Control
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance11.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Grilla.DisplayLayout.GroupByBox.PromptAppearance = Appearance11
        Me.Grilla.DisplayLayout.MaxColScrollRegions = 1
        Me.Grilla.DisplayLayout.MaxRowScrollRegions = 1
        Appearance8.BackColor = System.Drawing.SystemColors.Window
        Appearance8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Grilla.DisplayLayout.Override.ActiveCellAppearance = Appearance8
        Appearance17.BackColor = System.Drawing.SystemColors.Highlight
        Appearance17.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Grilla.DisplayLayout.Override.ActiveRowAppearance = Appearance17
        Me.Grilla.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.Free
        Me.Grilla.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
        Me.Grilla.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.Grilla.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance14.BackColor = System.Drawing.SystemColors.Window
        Me.Grilla.DisplayLayout.Override.CardAreaAppearance = Appearance14
        Appearance15.BorderColor = System.Drawing.Color.Silver
        Appearance15.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.Grilla.DisplayLayout.Override.CellAppearance = Appearance15
        Me.Grilla.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.Grilla.DisplayLayout.Override.CellPadding = 0
        Appearance16.BackColor = System.Drawing.SystemColors.Control
        Appearance16.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance16.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance16.BorderColor = System.Drawing.SystemColors.Window
        Me.Grilla.DisplayLayout.Override.GroupByRowAppearance = Appearance16
        Appearance13.TextHAlignAsString = "Left"
        Me.Grilla.DisplayLayout.Override.HeaderAppearance = Appearance13
        Me.Grilla.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.Grilla.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance18.BackColor = System.Drawing.SystemColors.Window
        Appearance18.BorderColor = System.Drawing.Color.Silver
        Me.Grilla.DisplayLayout.Override.RowAppearance = Appearance18
        Me.Grilla.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance19.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Grilla.DisplayLayout.Override.TemplateAddRowAppearance = Appearance19
        Me.Grilla.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.Grilla.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.Grilla.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.Grilla.Location = New System.Drawing.Point(3, 358)
        Me.Grilla.Name = "Grilla"
        Me.Grilla.Size = New System.Drawing.Size(1239, 249)
        Me.Grilla.TabIndex = 612
        Me.Grilla.Text = "Grilla1"
        '
        'FormERemListadoPago
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1252, 619)
        Me.Controls.Add(Me.ButtonExportar)
        Me.Controls.Add(Me.Grilla)
        Me.Controls.Add(Me.ComboTipoX)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.PanelCabeza)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.PictureBox2)
        Me.Name = "FormERemListadoPago"
        Me.Text = "Imprimir Detalle de pagos"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PanelCabeza.ResumeLayout(False)
        Me.PanelCabeza.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grilla, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
