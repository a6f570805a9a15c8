Partial Class FormEMaq
    Inherits System.Windows.Forms.Form

    'Creates the controls the other parts declare and lays them out.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.ButtonAdjuntos = New System.Windows.Forms.Button
        Me.ButtonNotas = New System.Windows.Forms.Button
        Me.LblAccion = New System.Windows.Forms.Label
        Me.ButtonEditar = New System.Windows.Forms.Button
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.PanelDetalle = New System.Windows.Forms.Panel
        Me.LabelObra = New System.Windows.Forms.Label
        Me.ComboEstadoMaq = New System.Windows.Forms.ComboBox
        Me.PanelCabeza = New System.Windows.Forms.Panel
        Me.ButtonImprimir = New System.Windows.Forms.Button
        Me.ButtonAprobado = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtEstadoAprobado = New Torverex_TextBox
        Me.ButtonEnviar = New System.Windows.Forms.Button
        Me.PanelBotonesGrilla = New System.Windows.Forms.Panel
        Me.ButtonTFBorrar = New System.Windows.Forms.Button
        Me.ButtonTFEditar = New System.Windows.Forms.Button
        Me.ButtonTFNueva = New System.Windows.Forms.Button
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.DGVTarifas = New System.Windows.Forms.DataGridView
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.TxtIdMaq = New Torverex_TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtNroMaq = New Torverex_TextBox
        Me.TxtObra = New Torverex_TextBox
        Me.TxtIdPer = New Torverex_TextBox
        Me.lblRut = New System.Windows.Forms.Label
        Me.TxtRut = New Torverex_TextBox
        Me.TxtTotalDispo = New Torverex_TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.TxtValorDispo = New Torverex_TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.TxtPunitProm = New Torverex_TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.PanelTotales = New System.Windows.Forms.Panel
        Me.TxtTodo = New Torverex_TextBox
        Me.ButtonTraeOC = New System.Windows.Forms.Button
        Me.TxtFactor = New Torverex_TextBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.PanelCapacidad = New System.Windows.Forms.TabPage
        Me.Label42 = New System.Windows.Forms.Label
        Me.TxtNotas = New Torverex_TextBox
        Me.ButtonAyudaOperador = New System.Windows.Forms.Button
        Me.txtOperador = New Torverex_TextBox
        Me.TxtCodOperador = New Torverex_TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.TxtNumGuia = New Torverex_TextBox
        Me.DTPFIngreso = New System.Windows.Forms.DateTimePicker
        Me.Label15 = New System.Windows.Forms.Label
        Me.ComboTipoMaq = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.TxtSigla = New Torverex_TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.TxtPatente = New Torverex_TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.TxtModelo = New Torverex_TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.TxtMarca = New Torverex_TextBox
        Me.txtNombre = New Torverex_TextBox
        Me.TxtIdrec = New Torverex_TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.TxtUnidad = New Torverex_TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.ComboPeriodoFac = New System.Windows.Forms.ComboBox
        Me.ComboCColacion = New System.Windows.Forms.ComboBox
        Me.ComboCAlojamiento = New System.Windows.Forms.ComboBox
        Me.ComboCMovilizacion = New System.Windows.Forms.ComboBox
        Me.ComboCFlete = New System.Windows.Forms.ComboBox
        Me.ComboCCombustible = New System.Windows.Forms.ComboBox
        Me.ComboTipoMinimo = New System.Windows.Forms.ComboBox
        Me.TxtCantMinimo = New Torverex_TextBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.TxtRendimiento = New Torverex_TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.TxtLitroActual = New Torverex_TextBox
        Me.TxtConsumo = New Torverex_TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.TxtLitrosInicial = New Torverex_TextBox
        Me.ComboCombustible = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtcantidadunidad = New Torverex_TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Txtlitrosfecha = New Torverex_TextBox
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.DTPFechaDevol = New System.Windows.Forms.DateTimePicker
        Me.TxtNotasDevol = New Torverex_TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.TxtNumGuiaDevol = New Torverex_TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.PanelCapa = New System.Windows.Forms.Panel
        Me.Label6 = New System.Windows.Forms.Label
        Me.TxtUniCapa = New Torverex_TextBox
        Me.TxtCapacidad = New Torverex_TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.TxtRazonSocial = New Torverex_TextBox
        Me.PanelEditarNro = New System.Windows.Forms.Panel
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.TxtDiasParaMin = New System.Windows.Forms.TextBox
        Me.TxtCantMin3T = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.TxtCantMin2T = New System.Windows.Forms.TextBox
        Me.TxtPUSinOperador = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.ButtonGrabarNro = New System.Windows.Forms.Button
        Me.txthextra = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.txtSaldoValor = New Torverex_TextBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.txtSaldoCantidad = New Torverex_TextBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.txtValConsumo = New Torverex_TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtCantConsumo = New Torverex_TextBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.IdMaqDet = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdMaq = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdODetalle = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NroOCObra = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Moneda = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.VigenciaDesde = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.VigenciaHasta = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PrecioOC = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CantidadOC = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SubTotOC = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CantConsumo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ValConsumo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SaldoCant = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SaldoValor = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EstadoVigente = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TipoMaq = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SuspendLayout()
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(737, 13)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 448
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        Me.ButtonAdjuntos.Location = New System.Drawing.Point(362, 55)
        Me.ButtonAdjuntos.Name = "ButtonAdjuntos"
        Me.ButtonAdjuntos.Size = New System.Drawing.Size(64, 20)
        Me.ButtonAdjuntos.TabIndex = 446
        Me.ButtonAdjuntos.Text = "Adjuntos"
        Me.ButtonAdjuntos.UseVisualStyleBackColor = True
        Me.ButtonNotas.Location = New System.Drawing.Point(288, 55)
        Me.ButtonNotas.Name = "ButtonNotas"
        Me.ButtonNotas.Size = New System.Drawing.Size(64, 19)
        Me.ButtonNotas.TabIndex = 445
        Me.ButtonNotas.Text = "Notas"
        Me.ButtonNotas.UseVisualStyleBackColor = True
        Me.LblAccion.AutoSize = True
        Me.LblAccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAccion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccion.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblAccion.Location = New System.Drawing.Point(22, 11)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Size = New System.Drawing.Size(48, 16)
        Me.LblAccion.TabIndex = 444
        Me.LblAccion.Text = "Accion"
        Me.ButtonEditar.Location = New System.Drawing.Point(579, 54)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEditar.TabIndex = 437
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        Me.ButtonGrabar.Location = New System.Drawing.Point(693, 54)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonGrabar.TabIndex = 436
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        Me.PanelDetalle.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelDetalle.Location = New System.Drawing.Point(6, 189)
        Me.PanelDetalle.Name = "PanelDetalle"
        Me.PanelDetalle.Size = New System.Drawing.Size(766, 74)
        Me.PanelDetalle.TabIndex = 452
        Me.LabelObra.AutoSize = True
        Me.LabelObra.Location = New System.Drawing.Point(592, 12)
        Me.LabelObra.Name = "LabelObra"
        Me.LabelObra.Size = New System.Drawing.Size(30, 13)
        Me.LabelObra.TabIndex = 49
        Me.LabelObra.Text = "Obra"
        Me.ComboEstadoMaq.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboEstadoMaq.Enabled = False
        Me.ComboEstadoMaq.FormattingEnabled = True
        Me.ComboEstadoMaq.Location = New System.Drawing.Point(467, 9)
        Me.ComboEstadoMaq.Name = "ComboEstadoMaq"
        Me.ComboEstadoMaq.Size = New System.Drawing.Size(108, 21)
        Me.ComboEstadoMaq.TabIndex = 149
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza.Controls.Add(Me.ComboEstadoMaq)
        Me.PanelCabeza.Controls.Add(Me.LabelObra)
        Me.PanelCabeza.Location = New System.Drawing.Point(6, 81)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(766, 78)
        Me.PanelCabeza.TabIndex = 450
        Me.Controls.Add(Me.PanelDetalle)
        Me.Controls.Add(Me.PanelCabeza)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.ButtonAdjuntos)
        Me.Controls.Add(Me.ButtonNotas)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.ButtonImprimir.Location = New System.Drawing.Point(173, 55)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(64, 20)
        Me.ButtonImprimir.TabIndex = 9
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        Me.ButtonImprimir.Visible = False
        Me.Controls.Add(Me.ButtonImprimir)
        Me.ButtonAprobado.Name = "ButtonAprobado"
        Me.ButtonAprobado.Text = "?"
        Me.ButtonAprobado.Location = New System.Drawing.Point(8, 430)
        Me.ButtonAprobado.Size = New System.Drawing.Size(100, 23)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Aprobado"
        Me.Label5.Location = New System.Drawing.Point(116, 430)
        Me.Label5.Size = New System.Drawing.Size(130, 20)
        Me.TxtEstadoAprobado.Name = "TxtEstadoAprobado"
        Me.TxtEstadoAprobado.Location = New System.Drawing.Point(254, 430)
        Me.TxtEstadoAprobado.Size = New System.Drawing.Size(130, 20)
        Me.ButtonEnviar.Name = "ButtonEnviar"
        Me.ButtonEnviar.Text = "Enviar"
        Me.ButtonEnviar.Location = New System.Drawing.Point(392, 430)
        Me.ButtonEnviar.Size = New System.Drawing.Size(100, 23)
        Me.PanelBotonesGrilla.Name = "PanelBotonesGrilla"
        Me.PanelBotonesGrilla.Location = New System.Drawing.Point(8, 460)
        Me.PanelBotonesGrilla.Size = New System.Drawing.Size(332, 40)
        Me.PanelBotonesGrilla.AutoScroll = True
        Me.ButtonTFBorrar.Name = "ButtonTFBorrar"
        Me.ButtonTFBorrar.Text = "Eliminar"
        Me.ButtonTFBorrar.Location = New System.Drawing.Point(8, 8)
        Me.ButtonTFBorrar.Size = New System.Drawing.Size(100, 23)
        Me.ButtonTFEditar.Name = "ButtonTFEditar"
        Me.ButtonTFEditar.Text = "Editar"
        Me.ButtonTFEditar.Location = New System.Drawing.Point(116, 8)
        Me.ButtonTFEditar.Size = New System.Drawing.Size(100, 23)
        Me.ButtonTFNueva.Name = "ButtonTFNueva"
        Me.ButtonTFNueva.Text = "Nuevo"
        Me.ButtonTFNueva.Location = New System.Drawing.Point(224, 8)
        Me.ButtonTFNueva.Size = New System.Drawing.Size(100, 23)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Location = New System.Drawing.Point(500, 430)
        Me.PictureBox4.Size = New System.Drawing.Size(24, 24)
        Me.DGVTarifas.Name = "DGVTarifas"
        Me.DGVTarifas.Location = New System.Drawing.Point(348, 460)
        Me.DGVTarifas.Size = New System.Drawing.Size(640, 180)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Maquinaria Edicion"
        Me.Label1.Location = New System.Drawing.Point(532, 430)
        Me.Label1.Size = New System.Drawing.Size(130, 20)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Location = New System.Drawing.Point(670, 430)
        Me.PictureBox3.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Location = New System.Drawing.Point(702, 430)
        Me.PictureBox2.Size = New System.Drawing.Size(24, 24)
        Me.TxtIdMaq.Name = "TxtIdMaq"
        Me.TxtIdMaq.Location = New System.Drawing.Point(8, 38)
        Me.TxtIdMaq.Size = New System.Drawing.Size(130, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Máquina"
        Me.Label2.Location = New System.Drawing.Point(146, 38)
        Me.Label2.Size = New System.Drawing.Size(130, 20)
        Me.TxtNroMaq.Name = "TxtNroMaq"
        Me.TxtNroMaq.Location = New System.Drawing.Point(284, 38)
        Me.TxtNroMaq.Size = New System.Drawing.Size(130, 20)
        Me.TxtObra.Name = "TxtObra"
        Me.TxtObra.Location = New System.Drawing.Point(422, 38)
        Me.TxtObra.Size = New System.Drawing.Size(130, 20)
        Me.TxtIdPer.Name = "TxtIdPer"
        Me.TxtIdPer.Location = New System.Drawing.Point(560, 38)
        Me.TxtIdPer.Size = New System.Drawing.Size(130, 20)
        Me.lblRut.Name = "lblRut"
        Me.lblRut.Text = "Prov.Rut"
        Me.lblRut.Location = New System.Drawing.Point(8, 64)
        Me.lblRut.Size = New System.Drawing.Size(130, 20)
        Me.TxtRut.Name = "TxtRut"
        Me.TxtRut.Location = New System.Drawing.Point(146, 64)
        Me.TxtRut.Size = New System.Drawing.Size(130, 20)
        Me.TxtTotalDispo.Name = "TxtTotalDispo"
        Me.TxtTotalDispo.Location = New System.Drawing.Point(8, 8)
        Me.TxtTotalDispo.Size = New System.Drawing.Size(130, 20)
        Me.Label16.Name = "Label16"
        Me.Label16.Text = "Valor Disponible"
        Me.Label16.Location = New System.Drawing.Point(146, 8)
        Me.Label16.Size = New System.Drawing.Size(130, 20)
        Me.TxtValorDispo.Name = "TxtValorDispo"
        Me.TxtValorDispo.Location = New System.Drawing.Point(284, 8)
        Me.TxtValorDispo.Size = New System.Drawing.Size(130, 20)
        Me.Label33.Name = "Label33"
        Me.Label33.Text = "P.Unit. Promedio"
        Me.Label33.Location = New System.Drawing.Point(422, 8)
        Me.Label33.Size = New System.Drawing.Size(130, 20)
        Me.TxtPunitProm.Name = "TxtPunitProm"
        Me.TxtPunitProm.Location = New System.Drawing.Point(560, 8)
        Me.TxtPunitProm.Size = New System.Drawing.Size(130, 20)
        Me.Label34.Name = "Label34"
        Me.Label34.Text = "Cant. Disponible"
        Me.Label34.Location = New System.Drawing.Point(8, 34)
        Me.Label34.Size = New System.Drawing.Size(130, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Totales Tarifas"
        Me.Label4.Location = New System.Drawing.Point(146, 34)
        Me.Label4.Size = New System.Drawing.Size(130, 20)
        Me.PanelTotales.Name = "PanelTotales"
        Me.PanelTotales.Location = New System.Drawing.Point(8, 646)
        Me.PanelTotales.Size = New System.Drawing.Size(392, 40)
        Me.PanelTotales.AutoScroll = True
        Me.TxtTodo.Name = "TxtTodo"
        Me.TxtTodo.Location = New System.Drawing.Point(8, 8)
        Me.TxtTodo.Size = New System.Drawing.Size(130, 20)
        Me.ButtonTraeOC.Name = "ButtonTraeOC"
        Me.ButtonTraeOC.Text = "Trae OC"
        Me.ButtonTraeOC.Location = New System.Drawing.Point(146, 8)
        Me.ButtonTraeOC.Size = New System.Drawing.Size(100, 23)
        Me.TxtFactor.Name = "TxtFactor"
        Me.TxtFactor.Location = New System.Drawing.Point(254, 8)
        Me.TxtFactor.Size = New System.Drawing.Size(130, 20)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Location = New System.Drawing.Point(8, 692)
        Me.TabControl1.Size = New System.Drawing.Size(986, 295)
        Me.PanelCapacidad.Name = "PanelCapacidad"
        Me.PanelCapacidad.Text = "Datos Maquina"
        Me.PanelCapacidad.AutoScroll = True
        Me.Label42.Name = "Label42"
        Me.Label42.Text = "Notas"
        Me.Label42.Location = New System.Drawing.Point(8, 8)
        Me.Label42.Size = New System.Drawing.Size(130, 20)
        Me.TxtNotas.Name = "TxtNotas"
        Me.TxtNotas.Location = New System.Drawing.Point(146, 8)
        Me.TxtNotas.Size = New System.Drawing.Size(130, 20)
        Me.ButtonAyudaOperador.Name = "ButtonAyudaOperador"
        Me.ButtonAyudaOperador.Text = "?"
        Me.ButtonAyudaOperador.Location = New System.Drawing.Point(284, 8)
        Me.ButtonAyudaOperador.Size = New System.Drawing.Size(100, 23)
        Me.txtOperador.Name = "txtOperador"
        Me.txtOperador.Location = New System.Drawing.Point(392, 8)
        Me.txtOperador.Size = New System.Drawing.Size(130, 20)
        Me.TxtCodOperador.Name = "TxtCodOperador"
        Me.TxtCodOperador.Location = New System.Drawing.Point(530, 8)
        Me.TxtCodOperador.Size = New System.Drawing.Size(130, 20)
        Me.Label24.Name = "Label24"
        Me.Label24.Text = "Operador"
        Me.Label24.Location = New System.Drawing.Point(668, 8)
        Me.Label24.Size = New System.Drawing.Size(130, 20)
        Me.Label32.Name = "Label32"
        Me.Label32.Text = "N° Guía"
        Me.Label32.Location = New System.Drawing.Point(806, 8)
        Me.Label32.Size = New System.Drawing.Size(130, 20)
        Me.TxtNumGuia.Name = "TxtNumGuia"
        Me.TxtNumGuia.Location = New System.Drawing.Point(8, 37)
        Me.TxtNumGuia.Size = New System.Drawing.Size(130, 20)
        Me.DTPFIngreso.Name = "DTPFIngreso"
        Me.DTPFIngreso.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFIngreso.Location = New System.Drawing.Point(146, 37)
        Me.DTPFIngreso.Size = New System.Drawing.Size(130, 20)
        Me.Label15.Name = "Label15"
        Me.Label15.Text = "Tipo Maquina"
        Me.Label15.Location = New System.Drawing.Point(284, 37)
        Me.Label15.Size = New System.Drawing.Size(130, 20)
        Me.ComboTipoMaq.Name = "ComboTipoMaq"
        Me.ComboTipoMaq.Location = New System.Drawing.Point(422, 37)
        Me.ComboTipoMaq.Size = New System.Drawing.Size(130, 21)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "Sigla"
        Me.Label11.Location = New System.Drawing.Point(560, 37)
        Me.Label11.Size = New System.Drawing.Size(130, 20)
        Me.TxtSigla.Name = "TxtSigla"
        Me.TxtSigla.Location = New System.Drawing.Point(698, 37)
        Me.TxtSigla.Size = New System.Drawing.Size(130, 20)
        Me.Label26.Name = "Label26"
        Me.Label26.Text = "Fecha Ingreso"
        Me.Label26.Location = New System.Drawing.Point(836, 37)
        Me.Label26.Size = New System.Drawing.Size(130, 20)
        Me.Label23.Name = "Label23"
        Me.Label23.Text = "Patente"
        Me.Label23.Location = New System.Drawing.Point(8, 64)
        Me.Label23.Size = New System.Drawing.Size(130, 20)
        Me.TxtPatente.Name = "TxtPatente"
        Me.TxtPatente.Location = New System.Drawing.Point(146, 64)
        Me.TxtPatente.Size = New System.Drawing.Size(130, 20)
        Me.Label22.Name = "Label22"
        Me.Label22.Text = "Modelo"
        Me.Label22.Location = New System.Drawing.Point(284, 64)
        Me.Label22.Size = New System.Drawing.Size(130, 20)
        Me.TxtModelo.Name = "TxtModelo"
        Me.TxtModelo.Location = New System.Drawing.Point(422, 64)
        Me.TxtModelo.Size = New System.Drawing.Size(130, 20)
        Me.Label21.Name = "Label21"
        Me.Label21.Text = "Marca"
        Me.Label21.Location = New System.Drawing.Point(560, 64)
        Me.Label21.Size = New System.Drawing.Size(130, 20)
        Me.TxtMarca.Name = "TxtMarca"
        Me.TxtMarca.Location = New System.Drawing.Point(698, 64)
        Me.TxtMarca.Size = New System.Drawing.Size(130, 20)
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Location = New System.Drawing.Point(836, 64)
        Me.txtNombre.Size = New System.Drawing.Size(130, 20)
        Me.TxtIdrec.Name = "TxtIdrec"
        Me.TxtIdrec.Location = New System.Drawing.Point(8, 90)
        Me.TxtIdrec.Size = New System.Drawing.Size(130, 20)
        Me.Label25.Name = "Label25"
        Me.Label25.Text = "Unidad"
        Me.Label25.Location = New System.Drawing.Point(146, 90)
        Me.Label25.Size = New System.Drawing.Size(130, 20)
        Me.TxtUnidad.Name = "TxtUnidad"
        Me.TxtUnidad.Location = New System.Drawing.Point(284, 90)
        Me.TxtUnidad.Size = New System.Drawing.Size(130, 20)
        Me.Label20.Name = "Label20"
        Me.Label20.Text = "Recurso"
        Me.Label20.Location = New System.Drawing.Point(422, 90)
        Me.Label20.Size = New System.Drawing.Size(130, 20)
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "Tarifas"
        Me.Label12.Location = New System.Drawing.Point(734, 430)
        Me.Label12.Size = New System.Drawing.Size(130, 20)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Text = "Condiciones"
        Me.TabPage2.AutoScroll = True
        Me.ComboPeriodoFac.Name = "ComboPeriodoFac"
        Me.ComboPeriodoFac.Location = New System.Drawing.Point(8, 8)
        Me.ComboPeriodoFac.Size = New System.Drawing.Size(130, 21)
        Me.ComboCColacion.Name = "ComboCColacion"
        Me.ComboCColacion.Location = New System.Drawing.Point(146, 8)
        Me.ComboCColacion.Size = New System.Drawing.Size(130, 21)
        Me.ComboCAlojamiento.Name = "ComboCAlojamiento"
        Me.ComboCAlojamiento.Location = New System.Drawing.Point(284, 8)
        Me.ComboCAlojamiento.Size = New System.Drawing.Size(130, 21)
        Me.ComboCMovilizacion.Name = "ComboCMovilizacion"
        Me.ComboCMovilizacion.Location = New System.Drawing.Point(422, 8)
        Me.ComboCMovilizacion.Size = New System.Drawing.Size(130, 21)
        Me.ComboCFlete.Name = "ComboCFlete"
        Me.ComboCFlete.Location = New System.Drawing.Point(560, 8)
        Me.ComboCFlete.Size = New System.Drawing.Size(130, 21)
        Me.ComboCCombustible.Name = "ComboCCombustible"
        Me.ComboCCombustible.Location = New System.Drawing.Point(698, 8)
        Me.ComboCCombustible.Size = New System.Drawing.Size(130, 21)
        Me.ComboTipoMinimo.Name = "ComboTipoMinimo"
        Me.ComboTipoMinimo.Location = New System.Drawing.Point(836, 8)
        Me.ComboTipoMinimo.Size = New System.Drawing.Size(130, 21)
        Me.TxtCantMinimo.Name = "TxtCantMinimo"
        Me.TxtCantMinimo.Location = New System.Drawing.Point(8, 35)
        Me.TxtCantMinimo.Size = New System.Drawing.Size(130, 20)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Text = "Combustible"
        Me.TabPage3.AutoScroll = True
        Me.TxtRendimiento.Name = "TxtRendimiento"
        Me.TxtRendimiento.Location = New System.Drawing.Point(8, 8)
        Me.TxtRendimiento.Size = New System.Drawing.Size(130, 20)
        Me.Label30.Name = "Label30"
        Me.Label30.Text = "Rendimiento"
        Me.Label30.Location = New System.Drawing.Point(146, 8)
        Me.Label30.Size = New System.Drawing.Size(130, 20)
        Me.Label31.Name = "Label31"
        Me.Label31.Text = "Litros Actual"
        Me.Label31.Location = New System.Drawing.Point(284, 8)
        Me.Label31.Size = New System.Drawing.Size(130, 20)
        Me.TxtLitroActual.Name = "TxtLitroActual"
        Me.TxtLitroActual.Location = New System.Drawing.Point(422, 8)
        Me.TxtLitroActual.Size = New System.Drawing.Size(130, 20)
        Me.TxtConsumo.Name = "TxtConsumo"
        Me.TxtConsumo.Location = New System.Drawing.Point(560, 8)
        Me.TxtConsumo.Size = New System.Drawing.Size(130, 20)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "Consumo Bodega"
        Me.Label9.Location = New System.Drawing.Point(698, 8)
        Me.Label9.Size = New System.Drawing.Size(130, 20)
        Me.Label27.Name = "Label27"
        Me.Label27.Text = "Litros Inicial"
        Me.Label27.Location = New System.Drawing.Point(836, 8)
        Me.Label27.Size = New System.Drawing.Size(130, 20)
        Me.TxtLitrosInicial.Name = "TxtLitrosInicial"
        Me.TxtLitrosInicial.Location = New System.Drawing.Point(8, 34)
        Me.TxtLitrosInicial.Size = New System.Drawing.Size(130, 20)
        Me.ComboCombustible.Name = "ComboCombustible"
        Me.ComboCombustible.Location = New System.Drawing.Point(146, 34)
        Me.ComboCombustible.Size = New System.Drawing.Size(130, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Combustible"
        Me.Label3.Location = New System.Drawing.Point(284, 34)
        Me.Label3.Size = New System.Drawing.Size(130, 20)
        Me.txtcantidadunidad.Name = "txtcantidadunidad"
        Me.txtcantidadunidad.Location = New System.Drawing.Point(422, 34)
        Me.txtcantidadunidad.Size = New System.Drawing.Size(130, 20)
        Me.Label29.Name = "Label29"
        Me.Label29.Text = "Cantidad"
        Me.Label29.Location = New System.Drawing.Point(560, 34)
        Me.Label29.Size = New System.Drawing.Size(130, 20)
        Me.Label28.Name = "Label28"
        Me.Label28.Text = "Litros Consumidos"
        Me.Label28.Location = New System.Drawing.Point(698, 34)
        Me.Label28.Size = New System.Drawing.Size(130, 20)
        Me.Txtlitrosfecha.Name = "Txtlitrosfecha"
        Me.Txtlitrosfecha.Location = New System.Drawing.Point(836, 34)
        Me.Txtlitrosfecha.Size = New System.Drawing.Size(130, 20)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Text = "Devolución"
        Me.TabPage4.AutoScroll = True
        Me.DTPFechaDevol.Name = "DTPFechaDevol"
        Me.DTPFechaDevol.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFechaDevol.Location = New System.Drawing.Point(8, 8)
        Me.DTPFechaDevol.Size = New System.Drawing.Size(130, 20)
        Me.TxtNotasDevol.Name = "TxtNotasDevol"
        Me.TxtNotasDevol.Location = New System.Drawing.Point(146, 8)
        Me.TxtNotasDevol.Size = New System.Drawing.Size(130, 20)
        Me.Label36.Name = "Label36"
        Me.Label36.Text = "N° Guía Devol."
        Me.Label36.Location = New System.Drawing.Point(284, 8)
        Me.Label36.Size = New System.Drawing.Size(130, 20)
        Me.TxtNumGuiaDevol.Name = "TxtNumGuiaDevol"
        Me.TxtNumGuiaDevol.Location = New System.Drawing.Point(422, 8)
        Me.TxtNumGuiaDevol.Size = New System.Drawing.Size(130, 20)
        Me.Label37.Name = "Label37"
        Me.Label37.Text = "Fecha Devolución"
        Me.Label37.Location = New System.Drawing.Point(560, 8)
        Me.Label37.Size = New System.Drawing.Size(130, 20)
        Me.Label40.Name = "Label40"
        Me.Label40.Text = "Notas Devol."
        Me.Label40.Location = New System.Drawing.Point(698, 8)
        Me.Label40.Size = New System.Drawing.Size(130, 20)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Location = New System.Drawing.Point(560, 90)
        Me.Panel1.Size = New System.Drawing.Size(100, 40)
        Me.Panel1.AutoScroll = True
        Me.PanelCapa.Name = "PanelCapa"
        Me.PanelCapa.Location = New System.Drawing.Point(146, 35)
        Me.PanelCapa.Size = New System.Drawing.Size(698, 40)
        Me.PanelCapa.AutoScroll = True
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Capacidad"
        Me.Label6.Location = New System.Drawing.Point(8, 8)
        Me.Label6.Size = New System.Drawing.Size(130, 20)
        Me.TxtUniCapa.Name = "TxtUniCapa"
        Me.TxtUniCapa.Location = New System.Drawing.Point(146, 8)
        Me.TxtUniCapa.Size = New System.Drawing.Size(130, 20)
        Me.TxtCapacidad.Name = "TxtCapacidad"
        Me.TxtCapacidad.Location = New System.Drawing.Point(284, 8)
        Me.TxtCapacidad.Size = New System.Drawing.Size(130, 20)
        Me.Label13.Name = "Label13"
        Me.Label13.Text = "Razón Social"
        Me.Label13.Location = New System.Drawing.Point(422, 8)
        Me.Label13.Size = New System.Drawing.Size(130, 20)
        Me.TxtRazonSocial.Name = "TxtRazonSocial"
        Me.TxtRazonSocial.Location = New System.Drawing.Point(560, 8)
        Me.TxtRazonSocial.Size = New System.Drawing.Size(130, 20)
        Me.PanelEditarNro.Name = "PanelEditarNro"
        Me.PanelEditarNro.Location = New System.Drawing.Point(8, 61)
        Me.PanelEditarNro.Size = New System.Drawing.Size(656, 196)
        Me.PanelEditarNro.AutoScroll = True
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Location = New System.Drawing.Point(8, 8)
        Me.DataGridView1.Size = New System.Drawing.Size(640, 180)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Location = New System.Drawing.Point(8, 34)
        Me.Panel2.Size = New System.Drawing.Size(944, 143)
        Me.Panel2.AutoScroll = True
        Me.TxtDiasParaMin.Name = "TxtDiasParaMin"
        Me.TxtDiasParaMin.Location = New System.Drawing.Point(8, 8)
        Me.TxtDiasParaMin.Size = New System.Drawing.Size(130, 20)
        Me.TxtCantMin3T.Name = "TxtCantMin3T"
        Me.TxtCantMin3T.Location = New System.Drawing.Point(146, 8)
        Me.TxtCantMin3T.Size = New System.Drawing.Size(130, 20)
        Me.Label17.Name = "Label17"
        Me.Label17.Text = "DiasParaMin:"
        Me.Label17.Location = New System.Drawing.Point(284, 8)
        Me.Label17.Size = New System.Drawing.Size(130, 20)
        Me.Label18.Name = "Label18"
        Me.Label18.Text = "Cant.Mínimo Triple Turno:"
        Me.Label18.Location = New System.Drawing.Point(422, 8)
        Me.Label18.Size = New System.Drawing.Size(130, 20)
        Me.TxtCantMin2T.Name = "TxtCantMin2T"
        Me.TxtCantMin2T.Location = New System.Drawing.Point(560, 8)
        Me.TxtCantMin2T.Size = New System.Drawing.Size(130, 20)
        Me.TxtPUSinOperador.Name = "TxtPUSinOperador"
        Me.TxtPUSinOperador.Location = New System.Drawing.Point(698, 8)
        Me.TxtPUSinOperador.Size = New System.Drawing.Size(130, 20)
        Me.Label19.Name = "Label19"
        Me.Label19.Text = "Cant.Mínimo Doble Turno:"
        Me.Label19.Location = New System.Drawing.Point(8, 34)
        Me.Label19.Size = New System.Drawing.Size(130, 20)
        Me.Label35.Name = "Label35"
        Me.Label35.Text = "PU Sin Operador:"
        Me.Label35.Location = New System.Drawing.Point(146, 34)
        Me.Label35.Size = New System.Drawing.Size(130, 20)
        Me.Label38.Name = "Label38"
        Me.Label38.Text = "Periodo Fac."
        Me.Label38.Location = New System.Drawing.Point(284, 34)
        Me.Label38.Size = New System.Drawing.Size(130, 20)
        Me.Label39.Name = "Label39"
        Me.Label39.Text = "Colación"
        Me.Label39.Location = New System.Drawing.Point(422, 34)
        Me.Label39.Size = New System.Drawing.Size(130, 20)
        Me.Label41.Name = "Label41"
        Me.Label41.Text = "Alojamiento"
        Me.Label41.Location = New System.Drawing.Point(560, 34)
        Me.Label41.Size = New System.Drawing.Size(130, 20)
        Me.Label43.Name = "Label43"
        Me.Label43.Text = "Movilización"
        Me.Label43.Location = New System.Drawing.Point(698, 34)
        Me.Label43.Size = New System.Drawing.Size(130, 20)
        Me.Label45.Name = "Label45"
        Me.Label45.Text = "Flete"
        Me.Label45.Location = New System.Drawing.Point(8, 60)
        Me.Label45.Size = New System.Drawing.Size(130, 20)
        Me.Label51.Name = "Label51"
        Me.Label51.Text = "Combustible"
        Me.Label51.Location = New System.Drawing.Point(146, 60)
        Me.Label51.Size = New System.Drawing.Size(130, 20)
        Me.Label52.Name = "Label52"
        Me.Label52.Text = "Tipo Mínimo"
        Me.Label52.Location = New System.Drawing.Point(284, 60)
        Me.Label52.Size = New System.Drawing.Size(130, 20)
        Me.Label53.Name = "Label53"
        Me.Label53.Text = "Cant Mínimo"
        Me.Label53.Location = New System.Drawing.Point(422, 60)
        Me.Label53.Size = New System.Drawing.Size(130, 20)
        Me.ButtonGrabarNro.Name = "ButtonGrabarNro"
        Me.ButtonGrabarNro.Text = "Grabar"
        Me.ButtonGrabarNro.Location = New System.Drawing.Point(560, 60)
        Me.ButtonGrabarNro.Size = New System.Drawing.Size(100, 23)
        Me.txthextra.Name = "txthextra"
        Me.txthextra.Location = New System.Drawing.Point(668, 60)
        Me.txthextra.Size = New System.Drawing.Size(130, 20)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "PU Hora Extra:"
        Me.Label7.Location = New System.Drawing.Point(806, 60)
        Me.Label7.Size = New System.Drawing.Size(130, 20)
        Me.Label47.Name = "Label47"
        Me.Label47.Text = "Saldo Valor"
        Me.Label47.Location = New System.Drawing.Point(8, 89)
        Me.Label47.Size = New System.Drawing.Size(130, 20)
        Me.txtSaldoValor.Name = "txtSaldoValor"
        Me.txtSaldoValor.Location = New System.Drawing.Point(146, 89)
        Me.txtSaldoValor.Size = New System.Drawing.Size(130, 20)
        Me.Label46.Name = "Label46"
        Me.Label46.Text = "Saldo Cantidad"
        Me.Label46.Location = New System.Drawing.Point(284, 89)
        Me.Label46.Size = New System.Drawing.Size(130, 20)
        Me.txtSaldoCantidad.Name = "txtSaldoCantidad"
        Me.txtSaldoCantidad.Location = New System.Drawing.Point(422, 89)
        Me.txtSaldoCantidad.Size = New System.Drawing.Size(130, 20)
        Me.Label44.Name = "Label44"
        Me.Label44.Text = "Valor Consumo"
        Me.Label44.Location = New System.Drawing.Point(560, 89)
        Me.Label44.Size = New System.Drawing.Size(130, 20)
        Me.txtValConsumo.Name = "txtValConsumo"
        Me.txtValConsumo.Location = New System.Drawing.Point(698, 89)
        Me.txtValConsumo.Size = New System.Drawing.Size(130, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Cant. Consumo"
        Me.Label8.Location = New System.Drawing.Point(8, 115)
        Me.Label8.Size = New System.Drawing.Size(130, 20)
        Me.txtCantConsumo.Name = "txtCantConsumo"
        Me.txtCantConsumo.Location = New System.Drawing.Point(146, 115)
        Me.txtCantConsumo.Size = New System.Drawing.Size(130, 20)
        Me.Label48.Name = "Label48"
        Me.Label48.Text = "Consumos"
        Me.Label48.Location = New System.Drawing.Point(284, 115)
        Me.Label48.Size = New System.Drawing.Size(130, 20)
        Me.IdMaqDet.Name = "IdMaqDet"
        Me.IdMaqDet.HeaderText = "IdMaqDet"
        Me.IdMaqDet.DataPropertyName = "IdMaqDet"
        Me.IdMaq.Name = "IdMaq"
        Me.IdMaq.HeaderText = "IdMaq"
        Me.IdMaq.DataPropertyName = "IdMaq"
        Me.IdODetalle.Name = "IdODetalle"
        Me.IdODetalle.HeaderText = "IdODetalle"
        Me.IdODetalle.DataPropertyName = "IdODetalle"
        Me.NroOCObra.Name = "NroOCObra"
        Me.NroOCObra.HeaderText = "NroOCObra"
        Me.NroOCObra.DataPropertyName = "NroOCObra"
        Me.Moneda.Name = "Moneda"
        Me.Moneda.HeaderText = "Moneda"
        Me.Moneda.DataPropertyName = "Moneda"
        Me.VigenciaDesde.Name = "VigenciaDesde"
        Me.VigenciaDesde.HeaderText = "VigenciaDesde"
        Me.VigenciaDesde.DataPropertyName = "VigenciaDesde"
        Me.VigenciaHasta.Name = "VigenciaHasta"
        Me.VigenciaHasta.HeaderText = "VigenciaHasta"
        Me.VigenciaHasta.DataPropertyName = "VigenciaHasta"
        Me.PrecioOC.Name = "PrecioOC"
        Me.PrecioOC.HeaderText = "PrecioOC"
        Me.PrecioOC.DataPropertyName = "PrecioOC"
        Me.CantidadOC.Name = "CantidadOC"
        Me.CantidadOC.HeaderText = "CantidadOC"
        Me.CantidadOC.DataPropertyName = "CantidadOC"
        Me.SubTotOC.Name = "SubTotOC"
        Me.SubTotOC.HeaderText = "SubTotOC"
        Me.SubTotOC.DataPropertyName = "SubTotOC"
        Me.CantConsumo.Name = "CantConsumo"
        Me.CantConsumo.HeaderText = "CantConsumo"
        Me.CantConsumo.DataPropertyName = "CantConsumo"
        Me.ValConsumo.Name = "ValConsumo"
        Me.ValConsumo.HeaderText = "ValConsumo"
        Me.ValConsumo.DataPropertyName = "ValConsumo"
        Me.SaldoCant.Name = "SaldoCant"
        Me.SaldoCant.HeaderText = "SaldoCant"
        Me.SaldoCant.DataPropertyName = "SaldoCant"
        Me.SaldoValor.Name = "SaldoValor"
        Me.SaldoValor.HeaderText = "SaldoValor"
        Me.SaldoValor.DataPropertyName = "SaldoValor"
        Me.EstadoVigente.Name = "EstadoVigente"
        Me.EstadoVigente.HeaderText = "EstadoVigente"
        Me.EstadoVigente.DataPropertyName = "EstadoVigente"
        Me.TipoMaq.Name = "TipoMaq"
        Me.TipoMaq.HeaderText = "TipoMaq"
        Me.TipoMaq.DataPropertyName = "TipoMaq"
        Me.Controls.Add(Me.ButtonAprobado)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TxtEstadoAprobado)
        Me.Controls.Add(Me.ButtonEnviar)
        Me.Controls.Add(Me.PanelBotonesGrilla)
        Me.PanelBotonesGrilla.Controls.Add(Me.ButtonTFBorrar)
        Me.PanelBotonesGrilla.Controls.Add(Me.ButtonTFEditar)
        Me.PanelBotonesGrilla.Controls.Add(Me.ButtonTFNueva)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.DGVTarifas)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.PanelCabeza.Controls.Add(Me.TxtIdMaq)
        Me.PanelCabeza.Controls.Add(Me.Label2)
        Me.PanelCabeza.Controls.Add(Me.TxtNroMaq)
        Me.PanelCabeza.Controls.Add(Me.TxtObra)
        Me.PanelCabeza.Controls.Add(Me.TxtIdPer)
        Me.PanelCabeza.Controls.Add(Me.lblRut)
        Me.PanelCabeza.Controls.Add(Me.TxtRut)
        Me.PanelDetalle.Controls.Add(Me.TxtTotalDispo)
        Me.PanelDetalle.Controls.Add(Me.Label16)
        Me.PanelDetalle.Controls.Add(Me.TxtValorDispo)
        Me.PanelDetalle.Controls.Add(Me.Label33)
        Me.PanelDetalle.Controls.Add(Me.TxtPunitProm)
        Me.PanelDetalle.Controls.Add(Me.Label34)
        Me.PanelDetalle.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.PanelTotales)
        Me.PanelTotales.Controls.Add(Me.TxtTodo)
        Me.PanelTotales.Controls.Add(Me.ButtonTraeOC)
        Me.PanelTotales.Controls.Add(Me.TxtFactor)
        Me.Controls.Add(Me.TabControl1)
        Me.TabControl1.Controls.Add(Me.PanelCapacidad)
        Me.PanelCapacidad.Controls.Add(Me.Label42)
        Me.PanelCapacidad.Controls.Add(Me.TxtNotas)
        Me.PanelCapacidad.Controls.Add(Me.ButtonAyudaOperador)
        Me.PanelCapacidad.Controls.Add(Me.txtOperador)
        Me.PanelCapacidad.Controls.Add(Me.TxtCodOperador)
        Me.PanelCapacidad.Controls.Add(Me.Label24)
        Me.PanelCapacidad.Controls.Add(Me.Label32)
        Me.PanelCapacidad.Controls.Add(Me.TxtNumGuia)
        Me.PanelCapacidad.Controls.Add(Me.DTPFIngreso)
        Me.PanelCapacidad.Controls.Add(Me.Label15)
        Me.PanelCapacidad.Controls.Add(Me.ComboTipoMaq)
        Me.PanelCapacidad.Controls.Add(Me.Label11)
        Me.PanelCapacidad.Controls.Add(Me.TxtSigla)
        Me.PanelCapacidad.Controls.Add(Me.Label26)
        Me.PanelCapacidad.Controls.Add(Me.Label23)
        Me.PanelCapacidad.Controls.Add(Me.TxtPatente)
        Me.PanelCapacidad.Controls.Add(Me.Label22)
        Me.PanelCapacidad.Controls.Add(Me.TxtModelo)
        Me.PanelCapacidad.Controls.Add(Me.Label21)
        Me.PanelCapacidad.Controls.Add(Me.TxtMarca)
        Me.PanelCapacidad.Controls.Add(Me.txtNombre)
        Me.PanelCapacidad.Controls.Add(Me.TxtIdrec)
        Me.PanelCapacidad.Controls.Add(Me.Label25)
        Me.PanelCapacidad.Controls.Add(Me.TxtUnidad)
        Me.PanelCapacidad.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label12)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabPage2.Controls.Add(Me.ComboPeriodoFac)
        Me.TabPage2.Controls.Add(Me.ComboCColacion)
        Me.TabPage2.Controls.Add(Me.ComboCAlojamiento)
        Me.TabPage2.Controls.Add(Me.ComboCMovilizacion)
        Me.TabPage2.Controls.Add(Me.ComboCFlete)
        Me.TabPage2.Controls.Add(Me.ComboCCombustible)
        Me.TabPage2.Controls.Add(Me.ComboTipoMinimo)
        Me.TabPage2.Controls.Add(Me.TxtCantMinimo)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabPage3.Controls.Add(Me.TxtRendimiento)
        Me.TabPage3.Controls.Add(Me.Label30)
        Me.TabPage3.Controls.Add(Me.Label31)
        Me.TabPage3.Controls.Add(Me.TxtLitroActual)
        Me.TabPage3.Controls.Add(Me.TxtConsumo)
        Me.TabPage3.Controls.Add(Me.Label9)
        Me.TabPage3.Controls.Add(Me.Label27)
        Me.TabPage3.Controls.Add(Me.TxtLitrosInicial)
        Me.TabPage3.Controls.Add(Me.ComboCombustible)
        Me.TabPage3.Controls.Add(Me.Label3)
        Me.TabPage3.Controls.Add(Me.txtcantidadunidad)
        Me.TabPage3.Controls.Add(Me.Label29)
        Me.TabPage3.Controls.Add(Me.Label28)
        Me.TabPage3.Controls.Add(Me.Txtlitrosfecha)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabPage4.Controls.Add(Me.DTPFechaDevol)
        Me.TabPage4.Controls.Add(Me.TxtNotasDevol)
        Me.TabPage4.Controls.Add(Me.Label36)
        Me.TabPage4.Controls.Add(Me.TxtNumGuiaDevol)
        Me.TabPage4.Controls.Add(Me.Label37)
        Me.TabPage4.Controls.Add(Me.Label40)
        Me.PanelCapacidad.Controls.Add(Me.Panel1)
        Me.TabPage2.Controls.Add(Me.PanelCapa)
        Me.PanelCapa.Controls.Add(Me.Label6)
        Me.PanelCapa.Controls.Add(Me.TxtUniCapa)
        Me.PanelCapa.Controls.Add(Me.TxtCapacidad)
        Me.PanelCapa.Controls.Add(Me.Label13)
        Me.PanelCapa.Controls.Add(Me.TxtRazonSocial)
        Me.TabPage3.Controls.Add(Me.PanelEditarNro)
        Me.PanelEditarNro.Controls.Add(Me.DataGridView1)
        Me.TabPage4.Controls.Add(Me.Panel2)
        Me.Panel2.Controls.Add(Me.TxtDiasParaMin)
        Me.Panel2.Controls.Add(Me.TxtCantMin3T)
        Me.Panel2.Controls.Add(Me.Label17)
        Me.Panel2.Controls.Add(Me.Label18)
        Me.Panel2.Controls.Add(Me.TxtCantMin2T)
        Me.Panel2.Controls.Add(Me.TxtPUSinOperador)
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.Label35)
        Me.Panel2.Controls.Add(Me.Label38)
        Me.Panel2.Controls.Add(Me.Label39)
        Me.Panel2.Controls.Add(Me.Label41)
        Me.Panel2.Controls.Add(Me.Label43)
        Me.Panel2.Controls.Add(Me.Label45)
        Me.Panel2.Controls.Add(Me.Label51)
        Me.Panel2.Controls.Add(Me.Label52)
        Me.Panel2.Controls.Add(Me.Label53)
        Me.Panel2.Controls.Add(Me.ButtonGrabarNro)
        Me.Panel2.Controls.Add(Me.txthextra)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.Label47)
        Me.Panel2.Controls.Add(Me.txtSaldoValor)
        Me.Panel2.Controls.Add(Me.Label46)
        Me.Panel2.Controls.Add(Me.txtSaldoCantidad)
        Me.Panel2.Controls.Add(Me.Label44)
        Me.Panel2.Controls.Add(Me.txtValConsumo)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.txtCantConsumo)
        Me.Panel2.Controls.Add(Me.Label48)
        Me.DGVTarifas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdMaqDet, Me.IdMaq, Me.IdODetalle, Me.NroOCObra, Me.TipoMaq, Me.EstadoVigente, Me.Moneda, Me.VigenciaDesde, Me.VigenciaHasta, Me.PrecioOC, Me.CantidadOC, Me.SubTotOC, Me.CantConsumo, Me.ValConsumo, Me.SaldoCant, Me.SaldoValor})
        Me.PanelCabeza.AutoScroll = True
        Me.PanelDetalle.AutoScroll = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1002, 720)
        Me.Name = "FormEMaq"
        Me.Text = "Maquinaria"
        Me.AutoScroll = True
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
