Partial Class FormEMaqConsumo
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormEMaqConsumo))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtPUnitariosIni = New System.Windows.Forms.TextBox()
        Me.TxtCambioAMonedaEmp = New System.Windows.Forms.TextBox()
        Me.txtPUnitarios = New System.Windows.Forms.TextBox()
        Me.TxtPUHE = New System.Windows.Forms.TextBox()
        Me.TxtPUSinOp = New System.Windows.Forms.TextBox()
        Me.TxtNotas = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ComboTipo = New System.Windows.Forms.ComboBox()
        Me.PanelTolva = New System.Windows.Forms.Panel()
        Me.ButtonAudaTrayecto = New System.Windows.Forms.Button()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TxtUniCapacidad = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtIdMaqTray = New System.Windows.Forms.TextBox()
        Me.TxtDesdeHasta = New System.Windows.Forms.TextBox()
        Me.txtTarifaTrayecto = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDistancia = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtCapacidad = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TxtidConsumoDet = New System.Windows.Forms.TextBox()
        Me.TxtCantidad = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TxtUnidad = New System.Windows.Forms.TextBox()
        Me.TxtTotal = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtNBitacora = New System.Windows.Forms.TextBox()
        Me.DTPFecha = New System.Windows.Forms.DateTimePicker()
        Me.ComboDia = New System.Windows.Forms.ComboBox()
        Me.PanelHorometro = New System.Windows.Forms.Panel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtcantMinimo = New System.Windows.Forms.TextBox()
        Me.txtTipoMinimo = New System.Windows.Forms.TextBox()
        Me.TxtCodOperador = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaOperador = New System.Windows.Forms.Button()
        Me.txtOperador = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtMinimo = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TxtHorasTrabajadas = New System.Windows.Forms.TextBox()
        Me.TxtNSale = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TxtNEntra = New System.Windows.Forms.TextBox()
        Me.PanelParidadDoc = New System.Windows.Forms.Panel()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TxtParidad = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.BotonAceptarParidadDoc = New System.Windows.Forms.Button()
        Me.txtTotal2 = New System.Windows.Forms.TextBox()
        Me.txtIdMaq = New System.Windows.Forms.TextBox()
        Me.txtIdMLiq = New System.Windows.Forms.TextBox()
        Me.TxtCant3 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtTodo = New System.Windows.Forms.TextBox()
        Me.TxtIdMConsumoCab = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.PanelAreaPartida = New System.Windows.Forms.Panel()
        Me.ButtonNuevaLinea = New System.Windows.Forms.Button()
        Me.LabelDescuadrado = New System.Windows.Forms.Label()
        Me.ButtonEditarLinea = New System.Windows.Forms.Button()
        Me.ButtonEliminarLinea = New System.Windows.Forms.Button()
        Me.txtSumaTotal = New System.Windows.Forms.TextBox()
        Me.txtSumaCant = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.DGVBuscar = New System.Windows.Forms.DataGridView()
        Me.ButtonNuevo = New System.Windows.Forms.Button()
        Me.ButtonEditar = New System.Windows.Forms.Button()
        Me.ButtonEliminar = New System.Windows.Forms.Button()
        Me.ButtonGrabar = New System.Windows.Forms.Button()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ComboTipoMaquina = New System.Windows.Forms.ComboBox()
        Me.ButtonImprimir = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TxtCambio = New System.Windows.Forms.TextBox()
        Me.TxtMoneda = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.IdMConsumoDet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdMConsumoCab = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodigoArea = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreArea = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Partida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombrePartida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.idnotaVenta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NroOCObra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdDet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cantidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CantFact = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1.SuspendLayout()
        Me.PanelTolva.SuspendLayout()
        Me.PanelHorometro.SuspendLayout()
        Me.PanelParidadDoc.SuspendLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelAreaPartida.SuspendLayout()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(734, 14)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 418
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.txtPUnitariosIni)
        Me.Panel1.Controls.Add(Me.TxtCambioAMonedaEmp)
        Me.Panel1.Controls.Add(Me.txtPUnitarios)
        Me.Panel1.Controls.Add(Me.TxtPUHE)
        Me.Panel1.Controls.Add(Me.TxtPUSinOp)
        Me.Panel1.Controls.Add(Me.TxtNotas)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.ComboTipo)
        Me.Panel1.Controls.Add(Me.PanelTolva)
        Me.Panel1.Controls.Add(Me.Label33)
        Me.Panel1.Controls.Add(Me.TxtidConsumoDet)
        Me.Panel1.Controls.Add(Me.TxtCantidad)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.TxtUnidad)
        Me.Panel1.Controls.Add(Me.TxtTotal)
        Me.Panel1.Controls.Add(Me.Label39)
        Me.Panel1.Controls.Add(Me.Label40)
        Me.Panel1.Controls.Add(Me.Label38)
        Me.Panel1.Controls.Add(Me.Label30)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.TxtNBitacora)
        Me.Panel1.Controls.Add(Me.DTPFecha)
        Me.Panel1.Controls.Add(Me.ComboDia)
        Me.Panel1.Controls.Add(Me.PanelHorometro)
        Me.Panel1.Location = New System.Drawing.Point(8, 138)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(777, 244)
        Me.Panel1.TabIndex = 410
        '
        'txtPUnitariosIni
        '
        Me.txtPUnitariosIni.Location = New System.Drawing.Point(643, 5)
        Me.txtPUnitariosIni.MaxLength = 15
        Me.txtPUnitariosIni.Name = "txtPUnitariosIni"
        Me.txtPUnitariosIni.ReadOnly = True
        Me.txtPUnitariosIni.Size = New System.Drawing.Size(112, 20)
        Me.txtPUnitariosIni.TabIndex = 417
        Me.txtPUnitariosIni.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPUnitariosIni.Visible = False
        '
        'TxtCambioAMonedaEmp
        '
        Me.TxtCambioAMonedaEmp.Location = New System.Drawing.Point(551, 210)
        Me.TxtCambioAMonedaEmp.MaxLength = 15
        Me.TxtCambioAMonedaEmp.Name = "TxtCambioAMonedaEmp"
        Me.TxtCambioAMonedaEmp.Size = New System.Drawing.Size(93, 20)
        Me.TxtCambioAMonedaEmp.TabIndex = 420
        Me.TxtCambioAMonedaEmp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtCambioAMonedaEmp.Visible = False
        '
        'txtPUnitarios
        '
        Me.txtPUnitarios.Location = New System.Drawing.Point(75, 159)
        Me.txtPUnitarios.Name = "txtPUnitarios"
        Me.txtPUnitarios.ReadOnly = True
        Me.txtPUnitarios.Size = New System.Drawing.Size(113, 20)
        Me.txtPUnitarios.TabIndex = 416
        Me.txtPUnitarios.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtPUHE
        '
        Me.TxtPUHE.Location = New System.Drawing.Point(643, 54)
        Me.TxtPUHE.MaxLength = 15
        Me.TxtPUHE.Name = "TxtPUHE"
        Me.TxtPUHE.ReadOnly = True
        Me.TxtPUHE.Size = New System.Drawing.Size(112, 20)
        Me.TxtPUHE.TabIndex = 415
        Me.TxtPUHE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtPUHE.Visible = False
        '
        'TxtPUSinOp
        '
        Me.TxtPUSinOp.Location = New System.Drawing.Point(643, 30)
        Me.TxtPUSinOp.MaxLength = 15
        Me.TxtPUSinOp.Name = "TxtPUSinOp"
        Me.TxtPUSinOp.ReadOnly = True
        Me.TxtPUSinOp.Size = New System.Drawing.Size(112, 20)
        Me.TxtPUSinOp.TabIndex = 414
        Me.TxtPUSinOp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtPUSinOp.Visible = False
        '
        'TxtNotas
        '
        Me.TxtNotas.Location = New System.Drawing.Point(75, 210)
        Me.TxtNotas.MaxLength = 200
        Me.TxtNotas.Name = "TxtNotas"
        Me.TxtNotas.Size = New System.Drawing.Size(360, 20)
        Me.TxtNotas.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(9, 213)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 13)
        Me.Label6.TabIndex = 413
        Me.Label6.Text = "Notas"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(9, 65)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(28, 13)
        Me.Label4.TabIndex = 411
        Me.Label4.Text = "Tipo"
        '
        'ComboTipo
        '
        Me.ComboTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboTipo.FormattingEnabled = True
        Me.ComboTipo.Location = New System.Drawing.Point(76, 60)
        Me.ComboTipo.Name = "ComboTipo"
        Me.ComboTipo.Size = New System.Drawing.Size(112, 21)
        Me.ComboTipo.TabIndex = 3
        '
        'PanelTolva
        '
        Me.PanelTolva.Controls.Add(Me.ButtonAudaTrayecto)
        Me.PanelTolva.Controls.Add(Me.Label34)
        Me.PanelTolva.Controls.Add(Me.TxtUniCapacidad)
        Me.PanelTolva.Controls.Add(Me.Label2)
        Me.PanelTolva.Controls.Add(Me.txtIdMaqTray)
        Me.PanelTolva.Controls.Add(Me.TxtDesdeHasta)
        Me.PanelTolva.Controls.Add(Me.txtTarifaTrayecto)
        Me.PanelTolva.Controls.Add(Me.Label37)
        Me.PanelTolva.Controls.Add(Me.Label3)
        Me.PanelTolva.Controls.Add(Me.txtDistancia)
        Me.PanelTolva.Controls.Add(Me.Label5)
        Me.PanelTolva.Controls.Add(Me.txtCapacidad)
        Me.PanelTolva.Location = New System.Drawing.Point(237, 5)
        Me.PanelTolva.Name = "PanelTolva"
        Me.PanelTolva.Size = New System.Drawing.Size(370, 79)
        Me.PanelTolva.TabIndex = 8
        '
        'ButtonAudaTrayecto
        '
        Me.ButtonAudaTrayecto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAudaTrayecto.Location = New System.Drawing.Point(342, 9)
        Me.ButtonAudaTrayecto.Name = "ButtonAudaTrayecto"
        Me.ButtonAudaTrayecto.Size = New System.Drawing.Size(17, 19)
        Me.ButtonAudaTrayecto.TabIndex = 30
        Me.ButtonAudaTrayecto.Text = "?"
        Me.ButtonAudaTrayecto.UseVisualStyleBackColor = True
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(4, 9)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(49, 13)
        Me.Label34.TabIndex = 306
        Me.Label34.Text = "Trayecto"
        '
        'TxtUniCapacidad
        '
        Me.TxtUniCapacidad.Location = New System.Drawing.Point(68, 54)
        Me.TxtUniCapacidad.MaxLength = 15
        Me.TxtUniCapacidad.Name = "TxtUniCapacidad"
        Me.TxtUniCapacidad.ReadOnly = True
        Me.TxtUniCapacidad.Size = New System.Drawing.Size(85, 20)
        Me.TxtUniCapacidad.TabIndex = 30
        Me.TxtUniCapacidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(4, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 13)
        Me.Label2.TabIndex = 323
        Me.Label2.Text = "Unid/Capa"
        '
        'txtIdMaqTray
        '
        Me.txtIdMaqTray.Location = New System.Drawing.Point(68, 7)
        Me.txtIdMaqTray.MaxLength = 15
        Me.txtIdMaqTray.Name = "txtIdMaqTray"
        Me.txtIdMaqTray.ReadOnly = True
        Me.txtIdMaqTray.Size = New System.Drawing.Size(48, 20)
        Me.txtIdMaqTray.TabIndex = 305
        Me.txtIdMaqTray.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtDesdeHasta
        '
        Me.TxtDesdeHasta.Location = New System.Drawing.Point(121, 7)
        Me.TxtDesdeHasta.MaxLength = 20
        Me.TxtDesdeHasta.Name = "TxtDesdeHasta"
        Me.TxtDesdeHasta.ReadOnly = True
        Me.TxtDesdeHasta.Size = New System.Drawing.Size(216, 20)
        Me.TxtDesdeHasta.TabIndex = 308
        '
        'txtTarifaTrayecto
        '
        Me.txtTarifaTrayecto.Location = New System.Drawing.Point(247, 53)
        Me.txtTarifaTrayecto.MaxLength = 15
        Me.txtTarifaTrayecto.Name = "txtTarifaTrayecto"
        Me.txtTarifaTrayecto.ReadOnly = True
        Me.txtTarifaTrayecto.Size = New System.Drawing.Size(88, 20)
        Me.txtTarifaTrayecto.TabIndex = 32
        Me.txtTarifaTrayecto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(158, 56)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(79, 13)
        Me.Label37.TabIndex = 315
        Me.Label37.Text = "Tarifa Trayecto"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(4, 33)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 13)
        Me.Label3.TabIndex = 311
        Me.Label3.Text = "Distancia"
        '
        'txtDistancia
        '
        Me.txtDistancia.Location = New System.Drawing.Point(68, 31)
        Me.txtDistancia.MaxLength = 15
        Me.txtDistancia.Name = "txtDistancia"
        Me.txtDistancia.Size = New System.Drawing.Size(85, 20)
        Me.txtDistancia.TabIndex = 9
        Me.txtDistancia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(157, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(58, 13)
        Me.Label5.TabIndex = 313
        Me.Label5.Text = "Capacidad"
        '
        'txtCapacidad
        '
        Me.txtCapacidad.Location = New System.Drawing.Point(247, 29)
        Me.txtCapacidad.MaxLength = 15
        Me.txtCapacidad.Name = "txtCapacidad"
        Me.txtCapacidad.ReadOnly = True
        Me.txtCapacidad.Size = New System.Drawing.Size(89, 20)
        Me.txtCapacidad.TabIndex = 28
        Me.txtCapacidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(9, 138)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(49, 13)
        Me.Label33.TabIndex = 308
        Me.Label33.Text = "Cantidad"
        '
        'TxtidConsumoDet
        '
        Me.TxtidConsumoDet.Location = New System.Drawing.Point(596, 351)
        Me.TxtidConsumoDet.MaxLength = 10
        Me.TxtidConsumoDet.Name = "TxtidConsumoDet"
        Me.TxtidConsumoDet.ReadOnly = True
        Me.TxtidConsumoDet.Size = New System.Drawing.Size(106, 20)
        Me.TxtidConsumoDet.TabIndex = 408
        Me.TxtidConsumoDet.Visible = False
        '
        'TxtCantidad
        '
        Me.TxtCantidad.Location = New System.Drawing.Point(75, 133)
        Me.TxtCantidad.MaxLength = 15
        Me.TxtCantidad.Name = "TxtCantidad"
        Me.TxtCantidad.Size = New System.Drawing.Size(113, 20)
        Me.TxtCantidad.TabIndex = 5
        Me.TxtCantidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(9, 113)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(29, 13)
        Me.Label21.TabIndex = 337
        Me.Label21.Text = "Unid"
        '
        'TxtUnidad
        '
        Me.TxtUnidad.Location = New System.Drawing.Point(76, 109)
        Me.TxtUnidad.MaxLength = 15
        Me.TxtUnidad.Name = "TxtUnidad"
        Me.TxtUnidad.ReadOnly = True
        Me.TxtUnidad.Size = New System.Drawing.Size(112, 20)
        Me.TxtUnidad.TabIndex = 336
        Me.TxtUnidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtTotal
        '
        Me.TxtTotal.Location = New System.Drawing.Point(75, 184)
        Me.TxtTotal.MaxLength = 15
        Me.TxtTotal.Name = "TxtTotal"
        Me.TxtTotal.Size = New System.Drawing.Size(113, 20)
        Me.TxtTotal.TabIndex = 6
        Me.TxtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(9, 187)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(31, 13)
        Me.Label39.TabIndex = 319
        Me.Label39.Text = "Total"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(3, 351)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(35, 13)
        Me.Label40.TabIndex = 321
        Me.Label40.Text = "Notas"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(9, 161)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(62, 13)
        Me.Label38.TabIndex = 317
        Me.Label38.Text = "Precio Unit."
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(9, 90)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(61, 13)
        Me.Label30.TabIndex = 295
        Me.Label30.Text = "N° Bitacora"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(9, 41)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(23, 13)
        Me.Label17.TabIndex = 294
        Me.Label17.Text = "Dia"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(9, 15)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(37, 13)
        Me.Label10.TabIndex = 293
        Me.Label10.Text = "Fecha"
        '
        'TxtNBitacora
        '
        Me.TxtNBitacora.Location = New System.Drawing.Point(76, 85)
        Me.TxtNBitacora.MaxLength = 15
        Me.TxtNBitacora.Name = "TxtNBitacora"
        Me.TxtNBitacora.Size = New System.Drawing.Size(112, 20)
        Me.TxtNBitacora.TabIndex = 4
        Me.TxtNBitacora.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DTPFecha
        '
        Me.DTPFecha.CustomFormat = """dd/mm/yyyy"""
        Me.DTPFecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFecha.Location = New System.Drawing.Point(76, 13)
        Me.DTPFecha.Name = "DTPFecha"
        Me.DTPFecha.Size = New System.Drawing.Size(112, 20)
        Me.DTPFecha.TabIndex = 1
        '
        'ComboDia
        '
        Me.ComboDia.FormattingEnabled = True
        Me.ComboDia.Location = New System.Drawing.Point(76, 36)
        Me.ComboDia.Name = "ComboDia"
        Me.ComboDia.Size = New System.Drawing.Size(112, 21)
        Me.ComboDia.TabIndex = 2
        '
        'PanelHorometro
        '
        Me.PanelHorometro.Controls.Add(Me.Label16)
        Me.PanelHorometro.Controls.Add(Me.Label8)
        Me.PanelHorometro.Controls.Add(Me.txtcantMinimo)
        Me.PanelHorometro.Controls.Add(Me.txtTipoMinimo)
        Me.PanelHorometro.Controls.Add(Me.TxtCodOperador)
        Me.PanelHorometro.Controls.Add(Me.ButtonAyudaOperador)
        Me.PanelHorometro.Controls.Add(Me.txtOperador)
        Me.PanelHorometro.Controls.Add(Me.Label1)
        Me.PanelHorometro.Controls.Add(Me.Label19)
        Me.PanelHorometro.Controls.Add(Me.txtMinimo)
        Me.PanelHorometro.Controls.Add(Me.Label7)
        Me.PanelHorometro.Controls.Add(Me.Label32)
        Me.PanelHorometro.Controls.Add(Me.TxtHorasTrabajadas)
        Me.PanelHorometro.Controls.Add(Me.TxtNSale)
        Me.PanelHorometro.Controls.Add(Me.Label31)
        Me.PanelHorometro.Controls.Add(Me.TxtNEntra)
        Me.PanelHorometro.Location = New System.Drawing.Point(237, 90)
        Me.PanelHorometro.Name = "PanelHorometro"
        Me.PanelHorometro.Size = New System.Drawing.Size(405, 110)
        Me.PanelHorometro.TabIndex = 10
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(235, 84)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(67, 13)
        Me.Label16.TabIndex = 346
        Me.Label16.Text = "Cant Mínimo"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(3, 86)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(66, 13)
        Me.Label8.TabIndex = 344
        Me.Label8.Text = "Tipo Mínimo"
        '
        'txtcantMinimo
        '
        Me.txtcantMinimo.Location = New System.Drawing.Point(308, 79)
        Me.txtcantMinimo.MaxLength = 15
        Me.txtcantMinimo.Name = "txtcantMinimo"
        Me.txtcantMinimo.ReadOnly = True
        Me.txtcantMinimo.Size = New System.Drawing.Size(55, 20)
        Me.txtcantMinimo.TabIndex = 345
        Me.txtcantMinimo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTipoMinimo
        '
        Me.txtTipoMinimo.Location = New System.Drawing.Point(105, 81)
        Me.txtTipoMinimo.MaxLength = 20
        Me.txtTipoMinimo.Name = "txtTipoMinimo"
        Me.txtTipoMinimo.ReadOnly = True
        Me.txtTipoMinimo.Size = New System.Drawing.Size(128, 20)
        Me.txtTipoMinimo.TabIndex = 343
        '
        'TxtCodOperador
        '
        Me.TxtCodOperador.Location = New System.Drawing.Point(126, 54)
        Me.TxtCodOperador.MaxLength = 20
        Me.TxtCodOperador.Name = "TxtCodOperador"
        Me.TxtCodOperador.ReadOnly = True
        Me.TxtCodOperador.Size = New System.Drawing.Size(38, 20)
        Me.TxtCodOperador.TabIndex = 342
        Me.TxtCodOperador.Visible = False
        '
        'ButtonAyudaOperador
        '
        Me.ButtonAyudaOperador.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaOperador.Location = New System.Drawing.Point(368, 53)
        Me.ButtonAyudaOperador.Name = "ButtonAyudaOperador"
        Me.ButtonAyudaOperador.Size = New System.Drawing.Size(17, 19)
        Me.ButtonAyudaOperador.TabIndex = 20
        Me.ButtonAyudaOperador.Text = "?"
        Me.ButtonAyudaOperador.UseVisualStyleBackColor = True
        '
        'txtOperador
        '
        Me.txtOperador.Location = New System.Drawing.Point(105, 54)
        Me.txtOperador.MaxLength = 20
        Me.txtOperador.Name = "txtOperador"
        Me.txtOperador.ReadOnly = True
        Me.txtOperador.Size = New System.Drawing.Size(260, 20)
        Me.txtOperador.TabIndex = 340
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 59)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 13)
        Me.Label1.TabIndex = 341
        Me.Label1.Text = "Operador"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(182, 32)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(87, 13)
        Me.Label19.TabIndex = 310
        Me.Label19.Text = "Cantidad Mínimo"
        '
        'txtMinimo
        '
        Me.txtMinimo.Location = New System.Drawing.Point(295, 29)
        Me.txtMinimo.MaxLength = 15
        Me.txtMinimo.Name = "txtMinimo"
        Me.txtMinimo.Size = New System.Drawing.Size(68, 20)
        Me.txtMinimo.TabIndex = 13
        Me.txtMinimo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(3, 33)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(87, 13)
        Me.Label7.TabIndex = 308
        Me.Label7.Text = "Horas trabajadas"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(182, 8)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(88, 13)
        Me.Label32.TabIndex = 307
        Me.Label32.Text = "Horómetro Salida"
        '
        'TxtHorasTrabajadas
        '
        Me.TxtHorasTrabajadas.Location = New System.Drawing.Point(105, 30)
        Me.TxtHorasTrabajadas.MaxLength = 15
        Me.TxtHorasTrabajadas.Name = "TxtHorasTrabajadas"
        Me.TxtHorasTrabajadas.ReadOnly = True
        Me.TxtHorasTrabajadas.Size = New System.Drawing.Size(71, 20)
        Me.TxtHorasTrabajadas.TabIndex = 34
        Me.TxtHorasTrabajadas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtNSale
        '
        Me.TxtNSale.Location = New System.Drawing.Point(295, 5)
        Me.TxtNSale.MaxLength = 15
        Me.TxtNSale.Name = "TxtNSale"
        Me.TxtNSale.Size = New System.Drawing.Size(68, 20)
        Me.TxtNSale.TabIndex = 12
        Me.TxtNSale.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(2, 8)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(96, 13)
        Me.Label31.TabIndex = 305
        Me.Label31.Text = "Horómetro Entrada"
        '
        'TxtNEntra
        '
        Me.TxtNEntra.Location = New System.Drawing.Point(105, 5)
        Me.TxtNEntra.MaxLength = 15
        Me.TxtNEntra.Name = "TxtNEntra"
        Me.TxtNEntra.Size = New System.Drawing.Size(71, 20)
        Me.TxtNEntra.TabIndex = 11
        Me.TxtNEntra.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PanelParidadDoc
        '
        Me.PanelParidadDoc.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.PanelParidadDoc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelParidadDoc.Controls.Add(Me.PictureBox9)
        Me.PanelParidadDoc.Controls.Add(Me.Label13)
        Me.PanelParidadDoc.Controls.Add(Me.Label14)
        Me.PanelParidadDoc.Controls.Add(Me.TxtParidad)
        Me.PanelParidadDoc.Controls.Add(Me.Label15)
        Me.PanelParidadDoc.Controls.Add(Me.PictureBox10)
        Me.PanelParidadDoc.Controls.Add(Me.BotonAceptarParidadDoc)
        Me.PanelParidadDoc.Location = New System.Drawing.Point(32, 131)
        Me.PanelParidadDoc.Name = "PanelParidadDoc"
        Me.PanelParidadDoc.Size = New System.Drawing.Size(316, 182)
        Me.PanelParidadDoc.TabIndex = 419
        Me.PanelParidadDoc.Visible = False
        '
        'PictureBox9
        '
        Me.PictureBox9.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox9.Location = New System.Drawing.Point(-2, -2)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(421, 29)
        Me.PictureBox9.TabIndex = 181
        Me.PictureBox9.TabStop = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(19, 65)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(148, 13)
        Me.Label13.TabIndex = 186
        Me.Label13.Text = "a la fecha de este documento"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(39, 107)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(68, 13)
        Me.Label14.TabIndex = 185
        Me.Label14.Text = "Ingrese valor"
        '
        'TxtParidad
        '
        Me.TxtParidad.Location = New System.Drawing.Point(112, 106)
        Me.TxtParidad.MaxLength = 15
        Me.TxtParidad.Name = "TxtParidad"
        Me.TxtParidad.Size = New System.Drawing.Size(93, 20)
        Me.TxtParidad.TabIndex = 183
        Me.TxtParidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(18, 44)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(263, 13)
        Me.Label15.TabIndex = 184
        Me.Label15.Text = "Indique Tasas de Cambio de la Moneda Seleccionada"
        '
        'PictureBox10
        '
        Me.PictureBox10.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox10.Location = New System.Drawing.Point(-2, 151)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(421, 29)
        Me.PictureBox10.TabIndex = 182
        Me.PictureBox10.TabStop = False
        '
        'BotonAceptarParidadDoc
        '
        Me.BotonAceptarParidadDoc.Location = New System.Drawing.Point(234, 127)
        Me.BotonAceptarParidadDoc.Name = "BotonAceptarParidadDoc"
        Me.BotonAceptarParidadDoc.Size = New System.Drawing.Size(64, 20)
        Me.BotonAceptarParidadDoc.TabIndex = 179
        Me.BotonAceptarParidadDoc.Text = "Aceptar"
        Me.BotonAceptarParidadDoc.UseVisualStyleBackColor = True
        '
        'txtTotal2
        '
        Me.txtTotal2.Location = New System.Drawing.Point(477, 55)
        Me.txtTotal2.MaxLength = 15
        Me.txtTotal2.Name = "txtTotal2"
        Me.txtTotal2.ReadOnly = True
        Me.txtTotal2.Size = New System.Drawing.Size(106, 20)
        Me.txtTotal2.TabIndex = 36
        Me.txtTotal2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotal2.Visible = False
        '
        'txtIdMaq
        '
        Me.txtIdMaq.Location = New System.Drawing.Point(476, 55)
        Me.txtIdMaq.Name = "txtIdMaq"
        Me.txtIdMaq.Size = New System.Drawing.Size(53, 20)
        Me.txtIdMaq.TabIndex = 256
        Me.txtIdMaq.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtIdMaq.Visible = False
        '
        'txtIdMLiq
        '
        Me.txtIdMLiq.Location = New System.Drawing.Point(476, 55)
        Me.txtIdMLiq.MaxLength = 15
        Me.txtIdMLiq.Name = "txtIdMLiq"
        Me.txtIdMLiq.Size = New System.Drawing.Size(106, 20)
        Me.txtIdMLiq.TabIndex = 330
        Me.txtIdMLiq.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtIdMLiq.Visible = False
        '
        'TxtCant3
        '
        Me.TxtCant3.Location = New System.Drawing.Point(428, 54)
        Me.TxtCant3.MaxLength = 15
        Me.TxtCant3.Name = "TxtCant3"
        Me.TxtCant3.ReadOnly = True
        Me.TxtCant3.Size = New System.Drawing.Size(88, 20)
        Me.TxtCant3.TabIndex = 12
        Me.TxtCant3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtCant3.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(15, 92)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(48, 13)
        Me.Label9.TabIndex = 329
        Me.Label9.Text = "Maquina"
        '
        'txtTodo
        '
        Me.txtTodo.Location = New System.Drawing.Point(91, 89)
        Me.txtTodo.MaxLength = 20
        Me.txtTodo.Name = "txtTodo"
        Me.txtTodo.ReadOnly = True
        Me.txtTodo.Size = New System.Drawing.Size(704, 20)
        Me.txtTodo.TabIndex = 328
        '
        'TxtIdMConsumoCab
        '
        Me.TxtIdMConsumoCab.Location = New System.Drawing.Point(308, 54)
        Me.TxtIdMConsumoCab.Name = "TxtIdMConsumoCab"
        Me.TxtIdMConsumoCab.Size = New System.Drawing.Size(53, 20)
        Me.TxtIdMConsumoCab.TabIndex = 236
        Me.TxtIdMConsumoCab.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdMConsumoCab.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label12.Location = New System.Drawing.Point(447, 14)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(269, 23)
        Me.Label12.TabIndex = 408
        Me.Label12.Text = "Consumo Maquinaria Edición"
        '
        'PanelAreaPartida
        '
        Me.PanelAreaPartida.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelAreaPartida.Controls.Add(Me.ButtonNuevaLinea)
        Me.PanelAreaPartida.Controls.Add(Me.LabelDescuadrado)
        Me.PanelAreaPartida.Controls.Add(Me.ButtonEditarLinea)
        Me.PanelAreaPartida.Controls.Add(Me.ButtonEliminarLinea)
        Me.PanelAreaPartida.Controls.Add(Me.txtSumaTotal)
        Me.PanelAreaPartida.Controls.Add(Me.txtSumaCant)
        Me.PanelAreaPartida.Controls.Add(Me.Label11)
        Me.PanelAreaPartida.Controls.Add(Me.DGVBuscar)
        Me.PanelAreaPartida.Location = New System.Drawing.Point(8, 388)
        Me.PanelAreaPartida.Name = "PanelAreaPartida"
        Me.PanelAreaPartida.Size = New System.Drawing.Size(780, 194)
        Me.PanelAreaPartida.TabIndex = 419
        '
        'ButtonNuevaLinea
        '
        Me.ButtonNuevaLinea.Location = New System.Drawing.Point(703, 25)
        Me.ButtonNuevaLinea.Name = "ButtonNuevaLinea"
        Me.ButtonNuevaLinea.Size = New System.Drawing.Size(64, 20)
        Me.ButtonNuevaLinea.TabIndex = 424
        Me.ButtonNuevaLinea.Text = "Nuevo"
        Me.ButtonNuevaLinea.UseVisualStyleBackColor = True
        '
        'LabelDescuadrado
        '
        Me.LabelDescuadrado.AutoSize = True
        Me.LabelDescuadrado.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDescuadrado.ForeColor = System.Drawing.Color.Red
        Me.LabelDescuadrado.Location = New System.Drawing.Point(164, 159)
        Me.LabelDescuadrado.Name = "LabelDescuadrado"
        Me.LabelDescuadrado.Size = New System.Drawing.Size(177, 20)
        Me.LabelDescuadrado.TabIndex = 324
        Me.LabelDescuadrado.Text = "Consumo Descuadrado"
        '
        'ButtonEditarLinea
        '
        Me.ButtonEditarLinea.Location = New System.Drawing.Point(703, 51)
        Me.ButtonEditarLinea.Name = "ButtonEditarLinea"
        Me.ButtonEditarLinea.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEditarLinea.TabIndex = 423
        Me.ButtonEditarLinea.Text = "Editar"
        Me.ButtonEditarLinea.UseVisualStyleBackColor = True
        '
        'ButtonEliminarLinea
        '
        Me.ButtonEliminarLinea.Location = New System.Drawing.Point(702, 77)
        Me.ButtonEliminarLinea.Name = "ButtonEliminarLinea"
        Me.ButtonEliminarLinea.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEliminarLinea.TabIndex = 407
        Me.ButtonEliminarLinea.Text = "Eliminar"
        Me.ButtonEliminarLinea.UseVisualStyleBackColor = True
        '
        'txtSumaTotal
        '
        Me.txtSumaTotal.Location = New System.Drawing.Point(600, 161)
        Me.txtSumaTotal.MaxLength = 15
        Me.txtSumaTotal.Name = "txtSumaTotal"
        Me.txtSumaTotal.ReadOnly = True
        Me.txtSumaTotal.Size = New System.Drawing.Size(87, 20)
        Me.txtSumaTotal.TabIndex = 331
        Me.txtSumaTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSumaCant
        '
        Me.txtSumaCant.Location = New System.Drawing.Point(511, 161)
        Me.txtSumaCant.MaxLength = 15
        Me.txtSumaCant.Name = "txtSumaCant"
        Me.txtSumaCant.ReadOnly = True
        Me.txtSumaCant.Size = New System.Drawing.Size(83, 20)
        Me.txtSumaCant.TabIndex = 330
        Me.txtSumaCant.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(456, 161)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(42, 13)
        Me.Label11.TabIndex = 332
        Me.Label11.Text = "Totales"
        '
        'DGVBuscar
        '
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdMConsumoDet, Me.IdMConsumoCab, Me.CodigoArea, Me.NombreArea, Me.Partida, Me.NombrePartida, Me.idnotaVenta, Me.NroOCObra, Me.Descripcion, Me.IdDet, Me.Cantidad, Me.CantFact})
        Me.DGVBuscar.Location = New System.Drawing.Point(5, 9)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.RowHeadersWidth = 12
        Me.DGVBuscar.Size = New System.Drawing.Size(691, 146)
        Me.DGVBuscar.TabIndex = 328
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(25, 53)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(80, 20)
        Me.ButtonNuevo.TabIndex = 420
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(610, 53)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEditar.TabIndex = 421
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'ButtonEliminar
        '
        Me.ButtonEliminar.Location = New System.Drawing.Point(111, 54)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(88, 20)
        Me.ButtonEliminar.TabIndex = 422
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Image = CType(resources.GetObject("ButtonGrabar.Image"), System.Drawing.Image)
        Me.ButtonGrabar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar.Location = New System.Drawing.Point(697, 51)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(88, 26)
        Me.ButtonGrabar.TabIndex = 38
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-6, 48)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(840, 36)
        Me.PictureBox3.TabIndex = 409
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-6, 3)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(840, 45)
        Me.PictureBox2.TabIndex = 407
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(-6, 601)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(918, 26)
        Me.PictureBox1.TabIndex = 406
        Me.PictureBox1.TabStop = False
        '
        'ComboTipoMaquina
        '
        Me.ComboTipoMaquina.Enabled = False
        Me.ComboTipoMaquina.FormattingEnabled = True
        Me.ComboTipoMaquina.Location = New System.Drawing.Point(91, 113)
        Me.ComboTipoMaquina.Name = "ComboTipoMaquina"
        Me.ComboTipoMaquina.Size = New System.Drawing.Size(247, 21)
        Me.ComboTipoMaquina.TabIndex = 10
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(232, 54)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(88, 20)
        Me.ButtonImprimir.TabIndex = 423
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(350, 53)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(112, 20)
        Me.Button1.TabIndex = 424
        Me.Button1.Text = "Distribuir Consumo"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TxtCambio
        '
        Me.TxtCambio.Location = New System.Drawing.Point(536, 113)
        Me.TxtCambio.MaxLength = 15
        Me.TxtCambio.Name = "TxtCambio"
        Me.TxtCambio.Size = New System.Drawing.Size(104, 20)
        Me.TxtCambio.TabIndex = 418
        Me.TxtCambio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtCambio.Visible = False
        '
        'TxtMoneda
        '
        Me.TxtMoneda.Location = New System.Drawing.Point(398, 114)
        Me.TxtMoneda.Name = "TxtMoneda"
        Me.TxtMoneda.ReadOnly = True
        Me.TxtMoneda.Size = New System.Drawing.Size(88, 20)
        Me.TxtMoneda.TabIndex = 419
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(15, 116)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(72, 13)
        Me.Label20.TabIndex = 272
        Me.Label20.Text = "Tipo Maquina"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(351, 116)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(46, 13)
        Me.Label18.TabIndex = 425
        Me.Label18.Text = "Moneda"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(489, 116)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(42, 13)
        Me.Label22.TabIndex = 426
        Me.Label22.Text = "Cambio"
        Me.Label22.Visible = False
        '
        'IdMConsumoDet
        '
        Me.IdMConsumoDet.DataPropertyName = "IdMConsumoDet"
        Me.IdMConsumoDet.HeaderText = "IdMConsumoDet"
        Me.IdMConsumoDet.Name = "IdMConsumoDet"
        Me.IdMConsumoDet.Visible = False
        '
        'IdMConsumoCab
        '
        Me.IdMConsumoCab.DataPropertyName = "IdMConsumoCab"
        Me.IdMConsumoCab.HeaderText = "IdMConsumoCab"
        Me.IdMConsumoCab.Name = "IdMConsumoCab"
        Me.IdMConsumoCab.Visible = False
        '
        'CodigoArea
        '
        Me.CodigoArea.DataPropertyName = "CodigoArea"
        Me.CodigoArea.HeaderText = "CodigoArea"
        Me.CodigoArea.Name = "CodigoArea"
        '
        'NombreArea
        '
        Me.NombreArea.DataPropertyName = "NombreArea"
        Me.NombreArea.HeaderText = "Area"
        Me.NombreArea.Name = "NombreArea"
        '
        'Partida
        '
        Me.Partida.DataPropertyName = "Partida"
        Me.Partida.HeaderText = "CodPart."
        Me.Partida.Name = "Partida"
        Me.Partida.Visible = False
        '
        'NombrePartida
        '
        Me.NombrePartida.DataPropertyName = "NombrePartida"
        Me.NombrePartida.HeaderText = "NombrePartida"
        Me.NombrePartida.Name = "NombrePartida"
        '
        'idnotaVenta
        '
        Me.idnotaVenta.DataPropertyName = "IdNVenta"
        Me.idnotaVenta.HeaderText = "IdNV"
        Me.idnotaVenta.Name = "idnotaVenta"
        Me.idnotaVenta.Visible = False
        '
        'NroOCObra
        '
        Me.NroOCObra.DataPropertyName = "nroNotaVenta"
        Me.NroOCObra.HeaderText = "Nro NV"
        Me.NroOCObra.Name = "NroOCObra"
        '
        'Descripcion
        '
        Me.Descripcion.DataPropertyName = "DescNotaVenta"
        Me.Descripcion.FillWeight = 200.0!
        Me.Descripcion.HeaderText = "Descripción NV"
        Me.Descripcion.Name = "Descripcion"
        '
        'IdDet
        '
        Me.IdDet.DataPropertyName = "IdDet"
        Me.IdDet.HeaderText = "IdDet"
        Me.IdDet.Name = "IdDet"
        Me.IdDet.Visible = False
        '
        'Cantidad
        '
        Me.Cantidad.DataPropertyName = "Cantidad"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "N2"
        Me.Cantidad.DefaultCellStyle = DataGridViewCellStyle1
        Me.Cantidad.HeaderText = "Cantidad"
        Me.Cantidad.Name = "Cantidad"
        '
        'CantFact
        '
        Me.CantFact.DataPropertyName = "TotalArea"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N2"
        Me.CantFact.DefaultCellStyle = DataGridViewCellStyle2
        Me.CantFact.HeaderText = "Total"
        Me.CantFact.Name = "CantFact"
        '
        'FormEMaqConsumo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(804, 593)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.PanelParidadDoc)
        Me.Controls.Add(Me.TxtCambio)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TxtMoneda)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.TxtCant3)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.txtTotal2)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.PanelAreaPartida)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtIdMLiq)
        Me.Controls.Add(Me.txtIdMaq)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.ComboTipoMaquina)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TxtIdMConsumoCab)
        Me.Controls.Add(Me.txtTodo)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.PictureBox1)
        Me.Name = "FormEMaqConsumo"
        Me.Text = "Consumo Maquinaria"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PanelTolva.ResumeLayout(False)
        Me.PanelTolva.PerformLayout()
        Me.PanelHorometro.ResumeLayout(False)
        Me.PanelHorometro.PerformLayout()
        Me.PanelParidadDoc.ResumeLayout(False)
        Me.PanelParidadDoc.PerformLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelAreaPartida.ResumeLayout(False)
        Me.PanelAreaPartida.PerformLayout()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
