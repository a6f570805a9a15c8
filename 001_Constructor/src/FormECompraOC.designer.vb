Partial Class FormECompraOC
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ButtonEnviar = New System.Windows.Forms.Button()
        Me.ButtonAdjuntos = New System.Windows.Forms.Button()
        Me.ButtonNotas = New System.Windows.Forms.Button()
        Me.PanelRecursos = New System.Windows.Forms.Panel()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.ButtonDesdeNV = New System.Windows.Forms.Button()
        Me.btnDetalleMaq = New System.Windows.Forms.Button()
        Me.ButtonLlenarSCMult = New System.Windows.Forms.Button()
        Me.ButtonLlenarSRMult = New System.Windows.Forms.Button()
        Me.ButtonLlenarPptoMult = New System.Windows.Forms.Button()
        Me.ButtonRecBorrar = New System.Windows.Forms.Button()
        Me.ButtonRecEditar = New System.Windows.Forms.Button()
        Me.ButtonRecNueva = New System.Windows.Forms.Button()
        Me.PanelCabeza = New System.Windows.Forms.Panel()
        Me.PnDetalleRec = New System.Windows.Forms.Panel()
        Me.chkDetalleRecurso = New System.Windows.Forms.CheckBox()
        Me.PnCCostos = New System.Windows.Forms.Panel()
        Me.txtIdNV = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TxtDescripcionOC = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.ButtonAyudaNotaVenta = New System.Windows.Forms.Button()
        Me.TxtNumNV = New System.Windows.Forms.TextBox()
        Me.cboProveedor = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtCambioAMonedaEmp = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.ButtonAyudaSuc = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.ComboModoOC = New System.Windows.Forms.ComboBox()
        Me.TxtCambio = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.ButtonAyudaMoneda = New System.Windows.Forms.Button()
        Me.TxtMoneda = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.ButtonAyudaFormaPago = New System.Windows.Forms.Button()
        Me.TxtFormaPago = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TxtNombreSucursal = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ButtonAyudaPersona = New System.Windows.Forms.Button()
        Me.TxtAtencion = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaAtencion = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtIdAtencion = New System.Windows.Forms.TextBox()
        Me.TxtNombre = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtRut = New System.Windows.Forms.TextBox()
        Me.lblRut = New System.Windows.Forms.Label()
        Me.TxtIdPer = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TxtSolicita = New System.Windows.Forms.TextBox()
        Me.DTPFechaVence = New System.Windows.Forms.DateTimePicker()
        Me.DTPFEmision = New System.Windows.Forms.DateTimePicker()
        Me.TxtObra = New System.Windows.Forms.TextBox()
        Me.LabelObra = New System.Windows.Forms.Label()
        Me.TxtDescripcion = New System.Windows.Forms.TextBox()
        Me.TxtNroOCObra = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtIdOCabeza = New System.Windows.Forms.TextBox()
        Me.TxtSucursal = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TxtEstadoAprobado = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ButtonEstado = New System.Windows.Forms.Button()
        Me.ButtonAprobado = New System.Windows.Forms.Button()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.ComboTipoOC = New System.Windows.Forms.ComboBox()
        Me.TxtEstadoOC = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LblAccion = New System.Windows.Forms.Label()
        Me.ButtonEliminar = New System.Windows.Forms.Button()
        Me.ButtonImprimir = New System.Windows.Forms.Button()
        Me.ButtonNuevo = New System.Windows.Forms.Button()
        Me.ButtonEditar = New System.Windows.Forms.Button()
        Me.ButtonGrabar = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PanelTotales = New System.Windows.Forms.Panel()
        Me.TxtTituloIva = New System.Windows.Forms.TextBox()
        Me.TxtNotasOC = New System.Windows.Forms.RichTextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TxtIva = New System.Windows.Forms.TextBox()
        Me.TxtTotal = New System.Windows.Forms.TextBox()
        Me.TxtNeto = New System.Windows.Forms.TextBox()
        Me.TxtExento = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtSuma = New System.Windows.Forms.TextBox()
        Me.ButtonDuplicar = New System.Windows.Forms.Button()
        Me.ButtonRecTerminar = New System.Windows.Forms.Button()
        Me.ButtonTerminar = New System.Windows.Forms.Button()
        Me.ButtonRecRecibidos = New System.Windows.Forms.Button()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.ButtonCuadroComparativo = New System.Windows.Forms.Button()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ButtonCuadro = New System.Windows.Forms.Button()
        Me.btnverhisoco = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ButtonActCompra = New System.Windows.Forms.Button()
        Me.ButtonSCotización = New System.Windows.Forms.Button()
        Me.ButtonSRecursos = New System.Windows.Forms.Button()
        Me.DGVRecursos = New System.Windows.Forms.DataGridView()
        Me.IdODetalle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdRec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Unidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UniEmbalaje = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cantidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Precio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DescDet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SubTot = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ModoOC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EstadoLinea = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CantCompra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalCompra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NroSRObra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Notas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdNVDetalle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PanelEditarNro = New System.Windows.Forms.Panel()
        Me.btnNuevoDetalle = New System.Windows.Forms.Button()
        Me.btnGrabarDetalle = New System.Windows.Forms.Button()
        Me.btnEliminaDetalle = New System.Windows.Forms.Button()
        Me.ButtonRecuperar = New System.Windows.Forms.Button()
        Me.LabelRecursos = New System.Windows.Forms.Label()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txtHExtra = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TxtDiasParaMin = New System.Windows.Forms.TextBox()
        Me.TxtCantMin3T = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TxtCantMin2T = New System.Windows.Forms.TextBox()
        Me.TxtPUSinOperador = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TxtIdrec = New System.Windows.Forms.TextBox()
        Me.TxtIdODetalle = New System.Windows.Forms.TextBox()
        Me.ComboPeriodoFac = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.ComboCColacion = New System.Windows.Forms.ComboBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.ComboCAlojamiento = New System.Windows.Forms.ComboBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.ComboCMovilizacion = New System.Windows.Forms.ComboBox()
        Me.ComboCFlete = New System.Windows.Forms.ComboBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.ComboCCombustible = New System.Windows.Forms.ComboBox()
        Me.ComboTipoMinimo = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TxtCantMinimo = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.ButtonSalirNro = New System.Windows.Forms.Button()
        Me.ButtonGrabarNro = New System.Windows.Forms.Button()
        Me.LblConvMoneda = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PanelParidadDoc = New System.Windows.Forms.Panel()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TxtParidad = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.BotonAceptarParidadDoc = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.btnBuscarProveedorPriririx = New System.Windows.Forms.Button()
        Me.PanelRecursos.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.PanelCabeza.SuspendLayout()
        Me.PnDetalleRec.SuspendLayout()
        Me.PnCCostos.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.PanelTotales.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVRecursos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEditarNro.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelParidadDoc.SuspendLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonEnviar
        '
        Me.ButtonEnviar.Location = New System.Drawing.Point(991, 54)
        Me.ButtonEnviar.Name = "ButtonEnviar"
        Me.ButtonEnviar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEnviar.TabIndex = 15
        Me.ButtonEnviar.Text = "Enviar"
        Me.ButtonEnviar.UseVisualStyleBackColor = True
        '
        'ButtonAdjuntos
        '
        Me.ButtonAdjuntos.Location = New System.Drawing.Point(453, 55)
        Me.ButtonAdjuntos.Name = "ButtonAdjuntos"
        Me.ButtonAdjuntos.Size = New System.Drawing.Size(64, 20)
        Me.ButtonAdjuntos.TabIndex = 21
        Me.ButtonAdjuntos.Text = "Adjuntos"
        Me.ButtonAdjuntos.UseVisualStyleBackColor = True
        '
        'ButtonNotas
        '
        Me.ButtonNotas.Location = New System.Drawing.Point(359, 55)
        Me.ButtonNotas.Name = "ButtonNotas"
        Me.ButtonNotas.Size = New System.Drawing.Size(64, 19)
        Me.ButtonNotas.TabIndex = 20
        Me.ButtonNotas.Text = "Notas"
        Me.ButtonNotas.UseVisualStyleBackColor = True
        '
        'PanelRecursos
        '
        Me.PanelRecursos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelRecursos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelRecursos.Controls.Add(Me.FlowLayoutPanel1)
        Me.PanelRecursos.Controls.Add(Me.btnDetalleMaq)
        Me.PanelRecursos.Controls.Add(Me.ButtonLlenarSCMult)
        Me.PanelRecursos.Controls.Add(Me.ButtonLlenarSRMult)
        Me.PanelRecursos.Controls.Add(Me.ButtonLlenarPptoMult)
        Me.PanelRecursos.Controls.Add(Me.ButtonRecBorrar)
        Me.PanelRecursos.Controls.Add(Me.ButtonRecEditar)
        Me.PanelRecursos.Controls.Add(Me.ButtonRecNueva)
        Me.PanelRecursos.Location = New System.Drawing.Point(1148, 235)
        Me.PanelRecursos.Name = "PanelRecursos"
        Me.PanelRecursos.Size = New System.Drawing.Size(115, 195)
        Me.PanelRecursos.TabIndex = 119
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.ButtonDesdeNV)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(2, 163)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(106, 28)
        Me.FlowLayoutPanel1.TabIndex = 417
        '
        'ButtonDesdeNV
        '
        Me.ButtonDesdeNV.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonDesdeNV.Location = New System.Drawing.Point(3, 3)
        Me.ButtonDesdeNV.Name = "ButtonDesdeNV"
        Me.ButtonDesdeNV.Size = New System.Drawing.Size(100, 20)
        Me.ButtonDesdeNV.TabIndex = 416
        Me.ButtonDesdeNV.Text = "Desde NV."
        Me.ButtonDesdeNV.UseVisualStyleBackColor = True
        '
        'btnDetalleMaq
        '
        Me.btnDetalleMaq.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDetalleMaq.Location = New System.Drawing.Point(2, 141)
        Me.btnDetalleMaq.Name = "btnDetalleMaq"
        Me.btnDetalleMaq.Size = New System.Drawing.Size(101, 21)
        Me.btnDetalleMaq.TabIndex = 415
        Me.btnDetalleMaq.Text = "Detalle Maquinaria"
        Me.btnDetalleMaq.UseVisualStyleBackColor = True
        '
        'ButtonLlenarSCMult
        '
        Me.ButtonLlenarSCMult.Location = New System.Drawing.Point(2, 118)
        Me.ButtonLlenarSCMult.Name = "ButtonLlenarSCMult"
        Me.ButtonLlenarSCMult.Size = New System.Drawing.Size(101, 22)
        Me.ButtonLlenarSCMult.TabIndex = 16
        Me.ButtonLlenarSCMult.Text = "Selec.Mult.SC."
        Me.ButtonLlenarSCMult.UseVisualStyleBackColor = True
        '
        'ButtonLlenarSRMult
        '
        Me.ButtonLlenarSRMult.Location = New System.Drawing.Point(2, 93)
        Me.ButtonLlenarSRMult.Name = "ButtonLlenarSRMult"
        Me.ButtonLlenarSRMult.Size = New System.Drawing.Size(101, 23)
        Me.ButtonLlenarSRMult.TabIndex = 15
        Me.ButtonLlenarSRMult.Text = "Selec.Mult.SR."
        Me.ButtonLlenarSRMult.UseVisualStyleBackColor = True
        '
        'ButtonLlenarPptoMult
        '
        Me.ButtonLlenarPptoMult.Location = New System.Drawing.Point(2, 67)
        Me.ButtonLlenarPptoMult.Name = "ButtonLlenarPptoMult"
        Me.ButtonLlenarPptoMult.Size = New System.Drawing.Size(101, 23)
        Me.ButtonLlenarPptoMult.TabIndex = 14
        Me.ButtonLlenarPptoMult.Text = "Selec.Mult.Ppto."
        Me.ButtonLlenarPptoMult.UseVisualStyleBackColor = True
        '
        'ButtonRecBorrar
        '
        Me.ButtonRecBorrar.Location = New System.Drawing.Point(2, 45)
        Me.ButtonRecBorrar.Name = "ButtonRecBorrar"
        Me.ButtonRecBorrar.Size = New System.Drawing.Size(101, 20)
        Me.ButtonRecBorrar.TabIndex = 10
        Me.ButtonRecBorrar.Text = "Eliminar"
        Me.ButtonRecBorrar.UseVisualStyleBackColor = True
        '
        'ButtonRecEditar
        '
        Me.ButtonRecEditar.Location = New System.Drawing.Point(2, 24)
        Me.ButtonRecEditar.Name = "ButtonRecEditar"
        Me.ButtonRecEditar.Size = New System.Drawing.Size(101, 20)
        Me.ButtonRecEditar.TabIndex = 9
        Me.ButtonRecEditar.Text = "Editar"
        Me.ButtonRecEditar.UseVisualStyleBackColor = True
        '
        'ButtonRecNueva
        '
        Me.ButtonRecNueva.Location = New System.Drawing.Point(2, 3)
        Me.ButtonRecNueva.Name = "ButtonRecNueva"
        Me.ButtonRecNueva.Size = New System.Drawing.Size(101, 20)
        Me.ButtonRecNueva.TabIndex = 8
        Me.ButtonRecNueva.Text = "Nuevo"
        Me.ButtonRecNueva.UseVisualStyleBackColor = True
        '
        'PanelCabeza
        '
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza.Controls.Add(Me.PnDetalleRec)
        Me.PanelCabeza.Controls.Add(Me.PnCCostos)
        Me.PanelCabeza.Controls.Add(Me.cboProveedor)
        Me.PanelCabeza.Controls.Add(Me.Label6)
        Me.PanelCabeza.Controls.Add(Me.TxtCambioAMonedaEmp)
        Me.PanelCabeza.Controls.Add(Me.Label33)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaSuc)
        Me.PanelCabeza.Controls.Add(Me.Label18)
        Me.PanelCabeza.Controls.Add(Me.ComboModoOC)
        Me.PanelCabeza.Controls.Add(Me.TxtCambio)
        Me.PanelCabeza.Controls.Add(Me.Label23)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaMoneda)
        Me.PanelCabeza.Controls.Add(Me.TxtMoneda)
        Me.PanelCabeza.Controls.Add(Me.Label22)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaFormaPago)
        Me.PanelCabeza.Controls.Add(Me.TxtFormaPago)
        Me.PanelCabeza.Controls.Add(Me.Label21)
        Me.PanelCabeza.Controls.Add(Me.TxtNombreSucursal)
        Me.PanelCabeza.Controls.Add(Me.Label9)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaPersona)
        Me.PanelCabeza.Controls.Add(Me.TxtAtencion)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaAtencion)
        Me.PanelCabeza.Controls.Add(Me.Label8)
        Me.PanelCabeza.Controls.Add(Me.TxtIdAtencion)
        Me.PanelCabeza.Controls.Add(Me.TxtNombre)
        Me.PanelCabeza.Controls.Add(Me.Label7)
        Me.PanelCabeza.Controls.Add(Me.TxtRut)
        Me.PanelCabeza.Controls.Add(Me.lblRut)
        Me.PanelCabeza.Controls.Add(Me.TxtIdPer)
        Me.PanelCabeza.Controls.Add(Me.Label12)
        Me.PanelCabeza.Controls.Add(Me.TxtSolicita)
        Me.PanelCabeza.Controls.Add(Me.DTPFechaVence)
        Me.PanelCabeza.Controls.Add(Me.DTPFEmision)
        Me.PanelCabeza.Controls.Add(Me.TxtObra)
        Me.PanelCabeza.Controls.Add(Me.LabelObra)
        Me.PanelCabeza.Controls.Add(Me.TxtDescripcion)
        Me.PanelCabeza.Controls.Add(Me.TxtNroOCObra)
        Me.PanelCabeza.Controls.Add(Me.Label16)
        Me.PanelCabeza.Controls.Add(Me.Label15)
        Me.PanelCabeza.Controls.Add(Me.Label3)
        Me.PanelCabeza.Controls.Add(Me.Label2)
        Me.PanelCabeza.Controls.Add(Me.TxtIdOCabeza)
        Me.PanelCabeza.Controls.Add(Me.TxtSucursal)
        Me.PanelCabeza.Location = New System.Drawing.Point(3, 80)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(1130, 150)
        Me.PanelCabeza.TabIndex = 118
        '
        'PnDetalleRec
        '
        Me.PnDetalleRec.Controls.Add(Me.chkDetalleRecurso)
        Me.PnDetalleRec.Location = New System.Drawing.Point(824, 6)
        Me.PnDetalleRec.Margin = New System.Windows.Forms.Padding(0)
        Me.PnDetalleRec.Name = "PnDetalleRec"
        Me.PnDetalleRec.Size = New System.Drawing.Size(295, 25)
        Me.PnDetalleRec.TabIndex = 621
        '
        'chkDetalleRecurso
        '
        Me.chkDetalleRecurso.AutoSize = True
        Me.chkDetalleRecurso.Location = New System.Drawing.Point(7, 5)
        Me.chkDetalleRecurso.Name = "chkDetalleRecurso"
        Me.chkDetalleRecurso.Size = New System.Drawing.Size(147, 17)
        Me.chkDetalleRecurso.TabIndex = 621
        Me.chkDetalleRecurso.Text = "Detallar en cada Recurso"
        Me.chkDetalleRecurso.UseVisualStyleBackColor = True
        '
        'PnCCostos
        '
        Me.PnCCostos.Controls.Add(Me.txtIdNV)
        Me.PnCCostos.Controls.Add(Me.Label35)
        Me.PnCCostos.Controls.Add(Me.TxtDescripcionOC)
        Me.PnCCostos.Controls.Add(Me.Label34)
        Me.PnCCostos.Controls.Add(Me.ButtonAyudaNotaVenta)
        Me.PnCCostos.Controls.Add(Me.TxtNumNV)
        Me.PnCCostos.Location = New System.Drawing.Point(823, 36)
        Me.PnCCostos.Name = "PnCCostos"
        Me.PnCCostos.Size = New System.Drawing.Size(295, 62)
        Me.PnCCostos.TabIndex = 620
        '
        'txtIdNV
        '
        Me.txtIdNV.Location = New System.Drawing.Point(207, 9)
        Me.txtIdNV.MaxLength = 15
        Me.txtIdNV.Name = "txtIdNV"
        Me.txtIdNV.ReadOnly = True
        Me.txtIdNV.Size = New System.Drawing.Size(60, 20)
        Me.txtIdNV.TabIndex = 624
        Me.txtIdNV.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtIdNV.Visible = False
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(4, 36)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(63, 13)
        Me.Label35.TabIndex = 623
        Me.Label35.Text = "Descripción"
        '
        'TxtDescripcionOC
        '
        Me.TxtDescripcionOC.Location = New System.Drawing.Point(95, 33)
        Me.TxtDescripcionOC.MaxLength = 15
        Me.TxtDescripcionOC.Name = "TxtDescripcionOC"
        Me.TxtDescripcionOC.ReadOnly = True
        Me.TxtDescripcionOC.Size = New System.Drawing.Size(197, 20)
        Me.TxtDescripcionOC.TabIndex = 622
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(6, 12)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(84, 13)
        Me.Label34.TabIndex = 618
        Me.Label34.Text = "N° NV Asociada"
        '
        'ButtonAyudaNotaVenta
        '
        Me.ButtonAyudaNotaVenta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaNotaVenta.Location = New System.Drawing.Point(162, 11)
        Me.ButtonAyudaNotaVenta.Name = "ButtonAyudaNotaVenta"
        Me.ButtonAyudaNotaVenta.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaNotaVenta.TabIndex = 619
        Me.ButtonAyudaNotaVenta.Text = "?"
        Me.ButtonAyudaNotaVenta.UseVisualStyleBackColor = True
        '
        'TxtNumNV
        '
        Me.TxtNumNV.Location = New System.Drawing.Point(96, 11)
        Me.TxtNumNV.MaxLength = 15
        Me.TxtNumNV.Name = "TxtNumNV"
        Me.TxtNumNV.Size = New System.Drawing.Size(60, 20)
        Me.TxtNumNV.TabIndex = 617
        Me.TxtNumNV.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cboProveedor
        '
        Me.cboProveedor.FormattingEnabled = True
        Me.cboProveedor.Location = New System.Drawing.Point(934, 120)
        Me.cboProveedor.Name = "cboProveedor"
        Me.cboProveedor.Size = New System.Drawing.Size(66, 21)
        Me.cboProveedor.TabIndex = 616
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(916, 104)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(107, 13)
        Me.Label6.TabIndex = 615
        Me.Label6.Text = "Enviado a Proveedor"
        '
        'TxtCambioAMonedaEmp
        '
        Me.TxtCambioAMonedaEmp.Location = New System.Drawing.Point(816, 124)
        Me.TxtCambioAMonedaEmp.MaxLength = 15
        Me.TxtCambioAMonedaEmp.Name = "TxtCambioAMonedaEmp"
        Me.TxtCambioAMonedaEmp.Size = New System.Drawing.Size(93, 20)
        Me.TxtCambioAMonedaEmp.TabIndex = 187
        Me.TxtCambioAMonedaEmp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(746, 126)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(63, 13)
        Me.Label33.TabIndex = 614
        Me.Label33.Text = "CambioEmp"
        '
        'ButtonAyudaSuc
        '
        Me.ButtonAyudaSuc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaSuc.Location = New System.Drawing.Point(336, 123)
        Me.ButtonAyudaSuc.Name = "ButtonAyudaSuc"
        Me.ButtonAyudaSuc.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaSuc.TabIndex = 613
        Me.ButtonAyudaSuc.Text = "?"
        Me.ButtonAyudaSuc.UseVisualStyleBackColor = True
        Me.ButtonAyudaSuc.Visible = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(366, 18)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(34, 13)
        Me.Label18.TabIndex = 153
        Me.Label18.Text = "Modo"
        '
        'ComboModoOC
        '
        Me.ComboModoOC.FormattingEnabled = True
        Me.ComboModoOC.Location = New System.Drawing.Point(454, 15)
        Me.ComboModoOC.Name = "ComboModoOC"
        Me.ComboModoOC.Size = New System.Drawing.Size(189, 21)
        Me.ComboModoOC.TabIndex = 152
        '
        'TxtCambio
        '
        Me.TxtCambio.Location = New System.Drawing.Point(649, 123)
        Me.TxtCambio.MaxLength = 15
        Me.TxtCambio.Name = "TxtCambio"
        Me.TxtCambio.Size = New System.Drawing.Size(85, 20)
        Me.TxtCambio.TabIndex = 11
        Me.TxtCambio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(604, 124)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(42, 13)
        Me.Label23.TabIndex = 149
        Me.Label23.Text = "Cambio"
        '
        'ButtonAyudaMoneda
        '
        Me.ButtonAyudaMoneda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaMoneda.Location = New System.Drawing.Point(579, 121)
        Me.ButtonAyudaMoneda.Name = "ButtonAyudaMoneda"
        Me.ButtonAyudaMoneda.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaMoneda.TabIndex = 10
        Me.ButtonAyudaMoneda.Text = "?"
        Me.ButtonAyudaMoneda.UseVisualStyleBackColor = True
        '
        'TxtMoneda
        '
        Me.TxtMoneda.Location = New System.Drawing.Point(454, 122)
        Me.TxtMoneda.Name = "TxtMoneda"
        Me.TxtMoneda.ReadOnly = True
        Me.TxtMoneda.Size = New System.Drawing.Size(121, 20)
        Me.TxtMoneda.TabIndex = 146
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(366, 124)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(46, 13)
        Me.Label22.TabIndex = 145
        Me.Label22.Text = "Moneda"
        '
        'ButtonAyudaFormaPago
        '
        Me.ButtonAyudaFormaPago.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaFormaPago.Location = New System.Drawing.Point(820, 95)
        Me.ButtonAyudaFormaPago.Name = "ButtonAyudaFormaPago"
        Me.ButtonAyudaFormaPago.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaFormaPago.TabIndex = 9
        Me.ButtonAyudaFormaPago.Text = "?"
        Me.ButtonAyudaFormaPago.UseVisualStyleBackColor = True
        '
        'TxtFormaPago
        '
        Me.TxtFormaPago.Location = New System.Drawing.Point(454, 95)
        Me.TxtFormaPago.MaxLength = 40
        Me.TxtFormaPago.Name = "TxtFormaPago"
        Me.TxtFormaPago.ReadOnly = True
        Me.TxtFormaPago.Size = New System.Drawing.Size(364, 20)
        Me.TxtFormaPago.TabIndex = 143
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(366, 97)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(79, 13)
        Me.Label21.TabIndex = 142
        Me.Label21.Text = "Forma de Pago"
        '
        'TxtNombreSucursal
        '
        Me.TxtNombreSucursal.Location = New System.Drawing.Point(83, 123)
        Me.TxtNombreSucursal.MaxLength = 100
        Me.TxtNombreSucursal.Name = "TxtNombreSucursal"
        Me.TxtNombreSucursal.ReadOnly = True
        Me.TxtNombreSucursal.Size = New System.Drawing.Size(247, 20)
        Me.TxtNombreSucursal.TabIndex = 139
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(11, 125)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(48, 13)
        Me.Label9.TabIndex = 140
        Me.Label9.Text = "Sucursal"
        '
        'ButtonAyudaPersona
        '
        Me.ButtonAyudaPersona.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaPersona.Location = New System.Drawing.Point(336, 68)
        Me.ButtonAyudaPersona.Name = "ButtonAyudaPersona"
        Me.ButtonAyudaPersona.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaPersona.TabIndex = 5
        Me.ButtonAyudaPersona.Text = "?"
        Me.ButtonAyudaPersona.UseVisualStyleBackColor = True
        '
        'TxtAtencion
        '
        Me.TxtAtencion.Location = New System.Drawing.Point(83, 95)
        Me.TxtAtencion.Name = "TxtAtencion"
        Me.TxtAtencion.ReadOnly = True
        Me.TxtAtencion.Size = New System.Drawing.Size(247, 20)
        Me.TxtAtencion.TabIndex = 137
        '
        'ButtonAyudaAtencion
        '
        Me.ButtonAyudaAtencion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaAtencion.Location = New System.Drawing.Point(336, 96)
        Me.ButtonAyudaAtencion.Name = "ButtonAyudaAtencion"
        Me.ButtonAyudaAtencion.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaAtencion.TabIndex = 6
        Me.ButtonAyudaAtencion.Text = "?"
        Me.ButtonAyudaAtencion.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 98)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(49, 13)
        Me.Label8.TabIndex = 134
        Me.Label8.Text = "Atencion"
        '
        'TxtIdAtencion
        '
        Me.TxtIdAtencion.Location = New System.Drawing.Point(73, 95)
        Me.TxtIdAtencion.Name = "TxtIdAtencion"
        Me.TxtIdAtencion.ReadOnly = True
        Me.TxtIdAtencion.Size = New System.Drawing.Size(57, 20)
        Me.TxtIdAtencion.TabIndex = 135
        Me.TxtIdAtencion.Visible = False
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(454, 69)
        Me.TxtNombre.MaxLength = 100
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.ReadOnly = True
        Me.TxtNombre.Size = New System.Drawing.Size(212, 20)
        Me.TxtNombre.TabIndex = 132
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(366, 71)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(44, 13)
        Me.Label7.TabIndex = 133
        Me.Label7.Text = "Nombre"
        '
        'TxtRut
        '
        Me.TxtRut.Location = New System.Drawing.Point(83, 69)
        Me.TxtRut.MaxLength = 15
        Me.TxtRut.Name = "TxtRut"
        Me.TxtRut.Size = New System.Drawing.Size(247, 20)
        Me.TxtRut.TabIndex = 4
        '
        'lblRut
        '
        Me.lblRut.AutoSize = True
        Me.lblRut.Location = New System.Drawing.Point(12, 72)
        Me.lblRut.Name = "lblRut"
        Me.lblRut.Size = New System.Drawing.Size(34, 13)
        Me.lblRut.TabIndex = 130
        Me.lblRut.Text = "lblRut"
        '
        'TxtIdPer
        '
        Me.TxtIdPer.Location = New System.Drawing.Point(74, 69)
        Me.TxtIdPer.Name = "TxtIdPer"
        Me.TxtIdPer.ReadOnly = True
        Me.TxtIdPer.Size = New System.Drawing.Size(57, 20)
        Me.TxtIdPer.TabIndex = 131
        Me.TxtIdPer.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(11, 44)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(41, 13)
        Me.Label12.TabIndex = 49
        Me.Label12.Text = "Solicita"
        '
        'TxtSolicita
        '
        Me.TxtSolicita.Location = New System.Drawing.Point(85, 40)
        Me.TxtSolicita.Name = "TxtSolicita"
        Me.TxtSolicita.Size = New System.Drawing.Size(245, 20)
        Me.TxtSolicita.TabIndex = 3
        '
        'DTPFechaVence
        '
        Me.DTPFechaVence.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFechaVence.Location = New System.Drawing.Point(251, 11)
        Me.DTPFechaVence.Name = "DTPFechaVence"
        Me.DTPFechaVence.Size = New System.Drawing.Size(79, 20)
        Me.DTPFechaVence.TabIndex = 2
        '
        'DTPFEmision
        '
        Me.DTPFEmision.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFEmision.Location = New System.Drawing.Point(88, 11)
        Me.DTPFEmision.Name = "DTPFEmision"
        Me.DTPFEmision.Size = New System.Drawing.Size(91, 20)
        Me.DTPFEmision.TabIndex = 1
        '
        'TxtObra
        '
        Me.TxtObra.Location = New System.Drawing.Point(733, 15)
        Me.TxtObra.Name = "TxtObra"
        Me.TxtObra.ReadOnly = True
        Me.TxtObra.Size = New System.Drawing.Size(85, 20)
        Me.TxtObra.TabIndex = 50
        '
        'LabelObra
        '
        Me.LabelObra.AutoSize = True
        Me.LabelObra.Location = New System.Drawing.Point(668, 18)
        Me.LabelObra.Name = "LabelObra"
        Me.LabelObra.Size = New System.Drawing.Size(30, 13)
        Me.LabelObra.TabIndex = 49
        Me.LabelObra.Text = "Obra"
        '
        'TxtDescripcion
        '
        Me.TxtDescripcion.Location = New System.Drawing.Point(453, 40)
        Me.TxtDescripcion.MaxLength = 100
        Me.TxtDescripcion.Name = "TxtDescripcion"
        Me.TxtDescripcion.Size = New System.Drawing.Size(365, 20)
        Me.TxtDescripcion.TabIndex = 8
        '
        'TxtNroOCObra
        '
        Me.TxtNroOCObra.Enabled = False
        Me.TxtNroOCObra.Location = New System.Drawing.Point(733, 69)
        Me.TxtNroOCObra.MaxLength = 15
        Me.TxtNroOCObra.Name = "TxtNroOCObra"
        Me.TxtNroOCObra.Size = New System.Drawing.Size(85, 20)
        Me.TxtNroOCObra.TabIndex = 0
        Me.TxtNroOCObra.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(366, 43)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(63, 13)
        Me.Label16.TabIndex = 32
        Me.Label16.Text = "Descripcion"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(12, 17)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(52, 13)
        Me.Label15.TabIndex = 32
        Me.Label15.Text = "F.Emision"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(186, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 13)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "F.Vence"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(676, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "Numero"
        '
        'TxtIdOCabeza
        '
        Me.TxtIdOCabeza.Location = New System.Drawing.Point(724, 69)
        Me.TxtIdOCabeza.Name = "TxtIdOCabeza"
        Me.TxtIdOCabeza.ReadOnly = True
        Me.TxtIdOCabeza.Size = New System.Drawing.Size(57, 20)
        Me.TxtIdOCabeza.TabIndex = 125
        Me.TxtIdOCabeza.Visible = False
        '
        'TxtSucursal
        '
        Me.TxtSucursal.Location = New System.Drawing.Point(71, 122)
        Me.TxtSucursal.Name = "TxtSucursal"
        Me.TxtSucursal.ReadOnly = True
        Me.TxtSucursal.Size = New System.Drawing.Size(57, 20)
        Me.TxtSucursal.TabIndex = 141
        Me.TxtSucursal.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.TxtEstadoAprobado)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.ButtonEstado)
        Me.Panel1.Controls.Add(Me.ButtonAprobado)
        Me.Panel1.Controls.Add(Me.Label24)
        Me.Panel1.Controls.Add(Me.ComboTipoOC)
        Me.Panel1.Controls.Add(Me.TxtEstadoOC)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Location = New System.Drawing.Point(1129, 81)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(149, 149)
        Me.Panel1.TabIndex = 124
        '
        'TxtEstadoAprobado
        '
        Me.TxtEstadoAprobado.Location = New System.Drawing.Point(49, 65)
        Me.TxtEstadoAprobado.Name = "TxtEstadoAprobado"
        Me.TxtEstadoAprobado.ReadOnly = True
        Me.TxtEstadoAprobado.Size = New System.Drawing.Size(65, 20)
        Me.TxtEstadoAprobado.TabIndex = 132
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(-3, 70)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 13)
        Me.Label5.TabIndex = 131
        Me.Label5.Text = "Aprobado"
        '
        'ButtonEstado
        '
        Me.ButtonEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonEstado.Location = New System.Drawing.Point(116, 40)
        Me.ButtonEstado.Name = "ButtonEstado"
        Me.ButtonEstado.Size = New System.Drawing.Size(18, 19)
        Me.ButtonEstado.TabIndex = 134
        Me.ButtonEstado.Text = "?"
        Me.ButtonEstado.UseVisualStyleBackColor = True
        '
        'ButtonAprobado
        '
        Me.ButtonAprobado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAprobado.Location = New System.Drawing.Point(116, 65)
        Me.ButtonAprobado.Name = "ButtonAprobado"
        Me.ButtonAprobado.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAprobado.TabIndex = 133
        Me.ButtonAprobado.Text = "?"
        Me.ButtonAprobado.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(12, 109)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(46, 13)
        Me.Label24.TabIndex = 151
        Me.Label24.Text = "Tipo OC"
        Me.Label24.Visible = False
        '
        'ComboTipoOC
        '
        Me.ComboTipoOC.FormattingEnabled = True
        Me.ComboTipoOC.Location = New System.Drawing.Point(64, 101)
        Me.ComboTipoOC.Name = "ComboTipoOC"
        Me.ComboTipoOC.Size = New System.Drawing.Size(29, 21)
        Me.ComboTipoOC.TabIndex = 7
        Me.ComboTipoOC.Visible = False
        '
        'TxtEstadoOC
        '
        Me.TxtEstadoOC.Location = New System.Drawing.Point(49, 38)
        Me.TxtEstadoOC.Name = "TxtEstadoOC"
        Me.TxtEstadoOC.ReadOnly = True
        Me.TxtEstadoOC.Size = New System.Drawing.Size(65, 20)
        Me.TxtEstadoOC.TabIndex = 130
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 41)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 129
        Me.Label4.Text = "Estado"
        '
        'LblAccion
        '
        Me.LblAccion.AutoSize = True
        Me.LblAccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAccion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccion.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblAccion.Location = New System.Drawing.Point(24, 11)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Size = New System.Drawing.Size(48, 16)
        Me.LblAccion.TabIndex = 117
        Me.LblAccion.Text = "Accion"
        '
        'ButtonEliminar
        '
        Me.ButtonEliminar.Location = New System.Drawing.Point(103, 54)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEliminar.TabIndex = 18
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(173, 54)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(64, 20)
        Me.ButtonImprimir.TabIndex = 19
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(28, 54)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(64, 20)
        Me.ButtonNuevo.TabIndex = 17
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(864, 54)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEditar.TabIndex = 16
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Location = New System.Drawing.Point(1061, 54)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonGrabar.TabIndex = 14
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(845, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(237, 23)
        Me.Label1.TabIndex = 112
        Me.Label1.Text = "Orden de Compra Edición"
        '
        'PanelTotales
        '
        Me.PanelTotales.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PanelTotales.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelTotales.Controls.Add(Me.TxtTituloIva)
        Me.PanelTotales.Controls.Add(Me.TxtNotasOC)
        Me.PanelTotales.Controls.Add(Me.Label13)
        Me.PanelTotales.Controls.Add(Me.Label20)
        Me.PanelTotales.Controls.Add(Me.Label17)
        Me.PanelTotales.Controls.Add(Me.Label11)
        Me.PanelTotales.Controls.Add(Me.TxtIva)
        Me.PanelTotales.Controls.Add(Me.TxtTotal)
        Me.PanelTotales.Controls.Add(Me.TxtNeto)
        Me.PanelTotales.Controls.Add(Me.TxtExento)
        Me.PanelTotales.Controls.Add(Me.Label10)
        Me.PanelTotales.Controls.Add(Me.TxtSuma)
        Me.PanelTotales.Location = New System.Drawing.Point(5, 582)
        Me.PanelTotales.Name = "PanelTotales"
        Me.PanelTotales.Size = New System.Drawing.Size(1011, 55)
        Me.PanelTotales.TabIndex = 123
        '
        'TxtTituloIva
        '
        Me.TxtTituloIva.Location = New System.Drawing.Point(771, 5)
        Me.TxtTituloIva.MaxLength = 15
        Me.TxtTituloIva.Name = "TxtTituloIva"
        Me.TxtTituloIva.Size = New System.Drawing.Size(85, 20)
        Me.TxtTituloIva.TabIndex = 152
        '
        'TxtNotasOC
        '
        Me.TxtNotasOC.Location = New System.Drawing.Point(39, 8)
        Me.TxtNotasOC.Name = "TxtNotasOC"
        Me.TxtNotasOC.Size = New System.Drawing.Size(448, 44)
        Me.TxtNotasOC.TabIndex = 151
        Me.TxtNotasOC.Text = ""
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(3, 8)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(35, 13)
        Me.Label13.TabIndex = 150
        Me.Label13.Text = "Notas"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(861, 13)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(31, 13)
        Me.Label20.TabIndex = 42
        Me.Label20.Text = "Total"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(586, 12)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(30, 13)
        Me.Label17.TabIndex = 39
        Me.Label17.Text = "Neto"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(677, 12)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(40, 13)
        Me.Label11.TabIndex = 38
        Me.Label11.Text = "Exento"
        '
        'TxtIva
        '
        Me.TxtIva.Location = New System.Drawing.Point(771, 28)
        Me.TxtIva.MaxLength = 15
        Me.TxtIva.Name = "TxtIva"
        Me.TxtIva.Size = New System.Drawing.Size(85, 20)
        Me.TxtIva.TabIndex = 13
        Me.TxtIva.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtTotal
        '
        Me.TxtTotal.Location = New System.Drawing.Point(864, 28)
        Me.TxtTotal.MaxLength = 15
        Me.TxtTotal.Name = "TxtTotal"
        Me.TxtTotal.ReadOnly = True
        Me.TxtTotal.Size = New System.Drawing.Size(85, 20)
        Me.TxtTotal.TabIndex = 36
        Me.TxtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtNeto
        '
        Me.TxtNeto.Location = New System.Drawing.Point(589, 28)
        Me.TxtNeto.MaxLength = 15
        Me.TxtNeto.Name = "TxtNeto"
        Me.TxtNeto.Size = New System.Drawing.Size(85, 20)
        Me.TxtNeto.TabIndex = 34
        Me.TxtNeto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtExento
        '
        Me.TxtExento.Location = New System.Drawing.Point(680, 28)
        Me.TxtExento.MaxLength = 15
        Me.TxtExento.Name = "TxtExento"
        Me.TxtExento.Size = New System.Drawing.Size(85, 20)
        Me.TxtExento.TabIndex = 33
        Me.TxtExento.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(496, 13)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(34, 13)
        Me.Label10.TabIndex = 32
        Me.Label10.Text = "Suma"
        '
        'TxtSuma
        '
        Me.TxtSuma.Location = New System.Drawing.Point(498, 29)
        Me.TxtSuma.MaxLength = 15
        Me.TxtSuma.Name = "TxtSuma"
        Me.TxtSuma.ReadOnly = True
        Me.TxtSuma.Size = New System.Drawing.Size(85, 20)
        Me.TxtSuma.TabIndex = 1
        Me.TxtSuma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButtonDuplicar
        '
        Me.ButtonDuplicar.Location = New System.Drawing.Point(796, 54)
        Me.ButtonDuplicar.Name = "ButtonDuplicar"
        Me.ButtonDuplicar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonDuplicar.TabIndex = 125
        Me.ButtonDuplicar.Text = " Duplicar"
        Me.ButtonDuplicar.UseVisualStyleBackColor = True
        '
        'ButtonRecTerminar
        '
        Me.ButtonRecTerminar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonRecTerminar.Location = New System.Drawing.Point(1155, 559)
        Me.ButtonRecTerminar.Name = "ButtonRecTerminar"
        Me.ButtonRecTerminar.Size = New System.Drawing.Size(103, 21)
        Me.ButtonRecTerminar.TabIndex = 126
        Me.ButtonRecTerminar.Text = "Dar Terminada"
        Me.ButtonRecTerminar.UseVisualStyleBackColor = True
        '
        'ButtonTerminar
        '
        Me.ButtonTerminar.Location = New System.Drawing.Point(679, 54)
        Me.ButtonTerminar.Name = "ButtonTerminar"
        Me.ButtonTerminar.Size = New System.Drawing.Size(76, 20)
        Me.ButtonTerminar.TabIndex = 127
        Me.ButtonTerminar.Text = "Terminar"
        Me.ButtonTerminar.UseVisualStyleBackColor = True
        '
        'ButtonRecRecibidos
        '
        Me.ButtonRecRecibidos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonRecRecibidos.Location = New System.Drawing.Point(1155, 436)
        Me.ButtonRecRecibidos.Name = "ButtonRecRecibidos"
        Me.ButtonRecRecibidos.Size = New System.Drawing.Size(103, 21)
        Me.ButtonRecRecibidos.TabIndex = 128
        Me.ButtonRecRecibidos.Text = "Detalle Recibido"
        Me.ButtonRecRecibidos.UseVisualStyleBackColor = True
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(1105, 11)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 404
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'ButtonCuadroComparativo
        '
        Me.ButtonCuadroComparativo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonCuadroComparativo.Location = New System.Drawing.Point(1155, 460)
        Me.ButtonCuadroComparativo.Name = "ButtonCuadroComparativo"
        Me.ButtonCuadroComparativo.Size = New System.Drawing.Size(103, 21)
        Me.ButtonCuadroComparativo.TabIndex = 405
        Me.ButtonCuadroComparativo.Text = "Cuadro Compara."
        Me.ButtonCuadroComparativo.UseVisualStyleBackColor = True
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox4.Location = New System.Drawing.Point(0, 643)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1270, 28)
        Me.PictureBox4.TabIndex = 115
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(0, 51)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1276, 29)
        Me.PictureBox3.TabIndex = 114
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1270, 51)
        Me.PictureBox2.TabIndex = 113
        Me.PictureBox2.TabStop = False
        '
        'ButtonCuadro
        '
        Me.ButtonCuadro.Location = New System.Drawing.Point(565, 54)
        Me.ButtonCuadro.Name = "ButtonCuadro"
        Me.ButtonCuadro.Size = New System.Drawing.Size(86, 20)
        Me.ButtonCuadro.TabIndex = 406
        Me.ButtonCuadro.Text = "Compara Pto."
        Me.ButtonCuadro.UseVisualStyleBackColor = True
        '
        'btnverhisoco
        '
        Me.btnverhisoco.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnverhisoco.Location = New System.Drawing.Point(1154, 582)
        Me.btnverhisoco.Name = "btnverhisoco"
        Me.btnverhisoco.Size = New System.Drawing.Size(103, 21)
        Me.btnverhisoco.TabIndex = 407
        Me.btnverhisoco.Text = "Ver Historial"
        Me.btnverhisoco.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(243, 54)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(102, 20)
        Me.Button1.TabIndex = 408
        Me.Button1.Text = "Enviar Proveedor"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ButtonActCompra
        '
        Me.ButtonActCompra.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonActCompra.Location = New System.Drawing.Point(1154, 605)
        Me.ButtonActCompra.Name = "ButtonActCompra"
        Me.ButtonActCompra.Size = New System.Drawing.Size(103, 21)
        Me.ButtonActCompra.TabIndex = 409
        Me.ButtonActCompra.Text = "Act.Recibido"
        Me.ButtonActCompra.UseVisualStyleBackColor = True
        '
        'ButtonSCotización
        '
        Me.ButtonSCotización.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonSCotización.Location = New System.Drawing.Point(1154, 508)
        Me.ButtonSCotización.Name = "ButtonSCotización"
        Me.ButtonSCotización.Size = New System.Drawing.Size(103, 21)
        Me.ButtonSCotización.TabIndex = 410
        Me.ButtonSCotización.Text = "Ver S.Cotización"
        Me.ButtonSCotización.UseVisualStyleBackColor = True
        '
        'ButtonSRecursos
        '
        Me.ButtonSRecursos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonSRecursos.Location = New System.Drawing.Point(1155, 484)
        Me.ButtonSRecursos.Name = "ButtonSRecursos"
        Me.ButtonSRecursos.Size = New System.Drawing.Size(103, 21)
        Me.ButtonSRecursos.TabIndex = 411
        Me.ButtonSRecursos.Text = "Ver S.Recursos"
        Me.ButtonSRecursos.UseVisualStyleBackColor = True
        '
        'DGVRecursos
        '
        Me.DGVRecursos.AllowUserToAddRows = False
        Me.DGVRecursos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVRecursos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVRecursos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.DGVRecursos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVRecursos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdODetalle, Me.IdRec, Me.Nombre, Me.Unidad, Me.UniEmbalaje, Me.Cantidad, Me.Precio, Me.DescDet, Me.SubTot, Me.ModoOC, Me.EstadoLinea, Me.CantCompra, Me.TotalCompra, Me.NroSRObra, Me.Notas, Me.IdNVDetalle})
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVRecursos.DefaultCellStyle = DataGridViewCellStyle17
        Me.DGVRecursos.Location = New System.Drawing.Point(5, 234)
        Me.DGVRecursos.Name = "DGVRecursos"
        Me.DGVRecursos.ReadOnly = True
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVRecursos.RowHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.DGVRecursos.RowHeadersWidth = 11
        Me.DGVRecursos.Size = New System.Drawing.Size(1137, 301)
        Me.DGVRecursos.TabIndex = 13
        '
        'IdODetalle
        '
        Me.IdODetalle.DataPropertyName = "IdODetalle"
        Me.IdODetalle.HeaderText = "IdODetalle"
        Me.IdODetalle.Name = "IdODetalle"
        Me.IdODetalle.ReadOnly = True
        Me.IdODetalle.Visible = False
        '
        'IdRec
        '
        Me.IdRec.DataPropertyName = "IdRec"
        Me.IdRec.HeaderText = "Codigo"
        Me.IdRec.Name = "IdRec"
        Me.IdRec.ReadOnly = True
        Me.IdRec.Width = 65
        '
        'Nombre
        '
        Me.Nombre.DataPropertyName = "Nombre"
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.MinimumWidth = 300
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        Me.Nombre.Width = 300
        '
        'Unidad
        '
        Me.Unidad.DataPropertyName = "Unidad"
        Me.Unidad.HeaderText = "Unidad"
        Me.Unidad.Name = "Unidad"
        Me.Unidad.ReadOnly = True
        Me.Unidad.Width = 65
        '
        'UniEmbalaje
        '
        Me.UniEmbalaje.DataPropertyName = "UniEmbalaje"
        Me.UniEmbalaje.HeaderText = "U.Emb."
        Me.UniEmbalaje.Name = "UniEmbalaje"
        Me.UniEmbalaje.ReadOnly = True
        Me.UniEmbalaje.Width = 65
        '
        'Cantidad
        '
        Me.Cantidad.DataPropertyName = "Cantidad"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.Format = "N2"
        Me.Cantidad.DefaultCellStyle = DataGridViewCellStyle19
        Me.Cantidad.HeaderText = "Cantidad"
        Me.Cantidad.Name = "Cantidad"
        Me.Cantidad.ReadOnly = True
        Me.Cantidad.Width = 70
        '
        'Precio
        '
        Me.Precio.DataPropertyName = "Precio"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle20.Format = "N4"
        Me.Precio.DefaultCellStyle = DataGridViewCellStyle20
        Me.Precio.HeaderText = "Precio"
        Me.Precio.Name = "Precio"
        Me.Precio.ReadOnly = True
        Me.Precio.Width = 80
        '
        'DescDet
        '
        Me.DescDet.DataPropertyName = "DescDet"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle21.Format = "N2"
        Me.DescDet.DefaultCellStyle = DataGridViewCellStyle21
        Me.DescDet.HeaderText = "Desc.%"
        Me.DescDet.Name = "DescDet"
        Me.DescDet.ReadOnly = True
        Me.DescDet.Width = 50
        '
        'SubTot
        '
        Me.SubTot.DataPropertyName = "SubTot"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle22.Format = "N2"
        Me.SubTot.DefaultCellStyle = DataGridViewCellStyle22
        Me.SubTot.HeaderText = "SubTotal"
        Me.SubTot.Name = "SubTot"
        Me.SubTot.ReadOnly = True
        Me.SubTot.Width = 80
        '
        'ModoOC
        '
        Me.ModoOC.DataPropertyName = "ModoOC"
        Me.ModoOC.HeaderText = "Modo"
        Me.ModoOC.Name = "ModoOC"
        Me.ModoOC.ReadOnly = True
        Me.ModoOC.Visible = False
        Me.ModoOC.Width = 40
        '
        'EstadoLinea
        '
        Me.EstadoLinea.DataPropertyName = "EstadoLinea"
        Me.EstadoLinea.HeaderText = "Estado"
        Me.EstadoLinea.Name = "EstadoLinea"
        Me.EstadoLinea.ReadOnly = True
        Me.EstadoLinea.Width = 80
        '
        'CantCompra
        '
        Me.CantCompra.DataPropertyName = "CantCompra"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle23.Format = "N2"
        Me.CantCompra.DefaultCellStyle = DataGridViewCellStyle23
        Me.CantCompra.HeaderText = "Recibido"
        Me.CantCompra.Name = "CantCompra"
        Me.CantCompra.ReadOnly = True
        Me.CantCompra.Width = 70
        '
        'TotalCompra
        '
        Me.TotalCompra.DataPropertyName = "TotalCompra"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle24.Format = "N2"
        Me.TotalCompra.DefaultCellStyle = DataGridViewCellStyle24
        Me.TotalCompra.HeaderText = "Recibido $"
        Me.TotalCompra.Name = "TotalCompra"
        Me.TotalCompra.ReadOnly = True
        '
        'NroSRObra
        '
        Me.NroSRObra.DataPropertyName = "NroSRObra"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.NroSRObra.DefaultCellStyle = DataGridViewCellStyle25
        Me.NroSRObra.HeaderText = "NºS.Rec"
        Me.NroSRObra.Name = "NroSRObra"
        Me.NroSRObra.ReadOnly = True
        Me.NroSRObra.Width = 60
        '
        'Notas
        '
        Me.Notas.DataPropertyName = "Notas"
        Me.Notas.HeaderText = "Notas"
        Me.Notas.Name = "Notas"
        Me.Notas.ReadOnly = True
        Me.Notas.Width = 200
        '
        'IdNVDetalle
        '
        Me.IdNVDetalle.DataPropertyName = "IdNVDetalle"
        Me.IdNVDetalle.HeaderText = "IdNVDetalle"
        Me.IdNVDetalle.Name = "IdNVDetalle"
        Me.IdNVDetalle.ReadOnly = True
        Me.IdNVDetalle.Visible = False
        '
        'PanelEditarNro
        '
        Me.PanelEditarNro.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.PanelEditarNro.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelEditarNro.Controls.Add(Me.btnNuevoDetalle)
        Me.PanelEditarNro.Controls.Add(Me.btnGrabarDetalle)
        Me.PanelEditarNro.Controls.Add(Me.btnEliminaDetalle)
        Me.PanelEditarNro.Controls.Add(Me.ButtonRecuperar)
        Me.PanelEditarNro.Controls.Add(Me.LabelRecursos)
        Me.PanelEditarNro.Controls.Add(Me.DataGridView1)
        Me.PanelEditarNro.Controls.Add(Me.Panel2)
        Me.PanelEditarNro.Controls.Add(Me.ButtonSalirNro)
        Me.PanelEditarNro.Controls.Add(Me.ButtonGrabarNro)
        Me.PanelEditarNro.Controls.Add(Me.LblConvMoneda)
        Me.PanelEditarNro.Controls.Add(Me.PictureBox1)
        Me.PanelEditarNro.Controls.Add(Me.PictureBox5)
        Me.PanelEditarNro.Location = New System.Drawing.Point(163, 240)
        Me.PanelEditarNro.Name = "PanelEditarNro"
        Me.PanelEditarNro.Size = New System.Drawing.Size(831, 247)
        Me.PanelEditarNro.TabIndex = 413
        Me.PanelEditarNro.Visible = False
        '
        'btnNuevoDetalle
        '
        Me.btnNuevoDetalle.Location = New System.Drawing.Point(6, 214)
        Me.btnNuevoDetalle.Name = "btnNuevoDetalle"
        Me.btnNuevoDetalle.Size = New System.Drawing.Size(52, 20)
        Me.btnNuevoDetalle.TabIndex = 418
        Me.btnNuevoDetalle.Text = "Nuevo"
        Me.btnNuevoDetalle.UseVisualStyleBackColor = True
        '
        'btnGrabarDetalle
        '
        Me.btnGrabarDetalle.Location = New System.Drawing.Point(123, 214)
        Me.btnGrabarDetalle.Name = "btnGrabarDetalle"
        Me.btnGrabarDetalle.Size = New System.Drawing.Size(52, 20)
        Me.btnGrabarDetalle.TabIndex = 417
        Me.btnGrabarDetalle.Text = "Grabar"
        Me.btnGrabarDetalle.UseVisualStyleBackColor = True
        '
        'btnEliminaDetalle
        '
        Me.btnEliminaDetalle.Location = New System.Drawing.Point(65, 214)
        Me.btnEliminaDetalle.Name = "btnEliminaDetalle"
        Me.btnEliminaDetalle.Size = New System.Drawing.Size(52, 20)
        Me.btnEliminaDetalle.TabIndex = 416
        Me.btnEliminaDetalle.Text = "Eliminar"
        Me.btnEliminaDetalle.UseVisualStyleBackColor = True
        '
        'ButtonRecuperar
        '
        Me.ButtonRecuperar.Location = New System.Drawing.Point(198, 214)
        Me.ButtonRecuperar.Name = "ButtonRecuperar"
        Me.ButtonRecuperar.Size = New System.Drawing.Size(131, 20)
        Me.ButtonRecuperar.TabIndex = 415
        Me.ButtonRecuperar.Text = "Recuperar Lista Precios"
        Me.ButtonRecuperar.UseVisualStyleBackColor = True
        '
        'LabelRecursos
        '
        Me.LabelRecursos.AutoSize = True
        Me.LabelRecursos.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LabelRecursos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRecursos.ForeColor = System.Drawing.Color.White
        Me.LabelRecursos.Location = New System.Drawing.Point(65, 7)
        Me.LabelRecursos.Name = "LabelRecursos"
        Me.LabelRecursos.Size = New System.Drawing.Size(54, 13)
        Me.LabelRecursos.TabIndex = 414
        Me.LabelRecursos.Text = "Recurso"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle26.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle26.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle26.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle26
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle27.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle27.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle27.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle27.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle27
        Me.DataGridView1.Location = New System.Drawing.Point(3, 33)
        Me.DataGridView1.Name = "DataGridView1"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle28.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle28.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle28.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle28.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle28.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle28
        Me.DataGridView1.RowHeadersWidth = 11
        Me.DataGridView1.Size = New System.Drawing.Size(321, 171)
        Me.DataGridView1.TabIndex = 413
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.txtHExtra)
        Me.Panel2.Controls.Add(Me.Label30)
        Me.Panel2.Controls.Add(Me.TxtDiasParaMin)
        Me.Panel2.Controls.Add(Me.TxtCantMin3T)
        Me.Panel2.Controls.Add(Me.Label29)
        Me.Panel2.Controls.Add(Me.Label28)
        Me.Panel2.Controls.Add(Me.TxtCantMin2T)
        Me.Panel2.Controls.Add(Me.TxtPUSinOperador)
        Me.Panel2.Controls.Add(Me.Label27)
        Me.Panel2.Controls.Add(Me.Label26)
        Me.Panel2.Controls.Add(Me.TxtIdrec)
        Me.Panel2.Controls.Add(Me.TxtIdODetalle)
        Me.Panel2.Controls.Add(Me.ComboPeriodoFac)
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.ComboCColacion)
        Me.Panel2.Controls.Add(Me.Label50)
        Me.Panel2.Controls.Add(Me.ComboCAlojamiento)
        Me.Panel2.Controls.Add(Me.Label49)
        Me.Panel2.Controls.Add(Me.ComboCMovilizacion)
        Me.Panel2.Controls.Add(Me.ComboCFlete)
        Me.Panel2.Controls.Add(Me.Label48)
        Me.Panel2.Controls.Add(Me.ComboCCombustible)
        Me.Panel2.Controls.Add(Me.ComboTipoMinimo)
        Me.Panel2.Controls.Add(Me.Label25)
        Me.Panel2.Controls.Add(Me.TxtCantMinimo)
        Me.Panel2.Controls.Add(Me.Label44)
        Me.Panel2.Controls.Add(Me.Label46)
        Me.Panel2.Controls.Add(Me.Label47)
        Me.Panel2.Location = New System.Drawing.Point(330, 33)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(487, 173)
        Me.Panel2.TabIndex = 412
        '
        'txtHExtra
        '
        Me.txtHExtra.Location = New System.Drawing.Point(143, 146)
        Me.txtHExtra.MaxLength = 100
        Me.txtHExtra.Name = "txtHExtra"
        Me.txtHExtra.Size = New System.Drawing.Size(85, 20)
        Me.txtHExtra.TabIndex = 269
        Me.txtHExtra.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(3, 148)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(89, 13)
        Me.Label30.TabIndex = 268
        Me.Label30.Text = "Tarífa Hora Extra"
        '
        'TxtDiasParaMin
        '
        Me.TxtDiasParaMin.Location = New System.Drawing.Point(143, 97)
        Me.TxtDiasParaMin.MaxLength = 100
        Me.TxtDiasParaMin.Name = "TxtDiasParaMin"
        Me.TxtDiasParaMin.Size = New System.Drawing.Size(85, 20)
        Me.TxtDiasParaMin.TabIndex = 5
        Me.TxtDiasParaMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtCantMin3T
        '
        Me.TxtCantMin3T.Location = New System.Drawing.Point(143, 73)
        Me.TxtCantMin3T.MaxLength = 100
        Me.TxtCantMin3T.Name = "TxtCantMin3T"
        Me.TxtCantMin3T.Size = New System.Drawing.Size(85, 20)
        Me.TxtCantMin3T.TabIndex = 4
        Me.TxtCantMin3T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(3, 77)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(127, 13)
        Me.Label29.TabIndex = 267
        Me.Label29.Text = "Cant Mínimo Triple Turno"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(3, 53)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(129, 13)
        Me.Label28.TabIndex = 266
        Me.Label28.Text = "Cant Mínimo Doble Turno"
        '
        'TxtCantMin2T
        '
        Me.TxtCantMin2T.Location = New System.Drawing.Point(143, 50)
        Me.TxtCantMin2T.MaxLength = 100
        Me.TxtCantMin2T.Name = "TxtCantMin2T"
        Me.TxtCantMin2T.Size = New System.Drawing.Size(85, 20)
        Me.TxtCantMin2T.TabIndex = 3
        Me.TxtCantMin2T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtPUSinOperador
        '
        Me.TxtPUSinOperador.Location = New System.Drawing.Point(143, 122)
        Me.TxtPUSinOperador.MaxLength = 100
        Me.TxtPUSinOperador.Name = "TxtPUSinOperador"
        Me.TxtPUSinOperador.Size = New System.Drawing.Size(85, 20)
        Me.TxtPUSinOperador.TabIndex = 6
        Me.TxtPUSinOperador.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(3, 101)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(116, 13)
        Me.Label27.TabIndex = 263
        Me.Label27.Text = "Días Mes Para Mínimo"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(3, 126)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(99, 13)
        Me.Label26.TabIndex = 262
        Me.Label26.Text = "Tarífa sin Operador"
        '
        'TxtIdrec
        '
        Me.TxtIdrec.Enabled = False
        Me.TxtIdrec.Location = New System.Drawing.Point(295, 149)
        Me.TxtIdrec.MaxLength = 100
        Me.TxtIdrec.Name = "TxtIdrec"
        Me.TxtIdrec.ReadOnly = True
        Me.TxtIdrec.Size = New System.Drawing.Size(51, 20)
        Me.TxtIdrec.TabIndex = 261
        Me.TxtIdrec.Visible = False
        '
        'TxtIdODetalle
        '
        Me.TxtIdODetalle.Enabled = False
        Me.TxtIdODetalle.Location = New System.Drawing.Point(228, 151)
        Me.TxtIdODetalle.MaxLength = 100
        Me.TxtIdODetalle.Name = "TxtIdODetalle"
        Me.TxtIdODetalle.ReadOnly = True
        Me.TxtIdODetalle.Size = New System.Drawing.Size(51, 20)
        Me.TxtIdODetalle.TabIndex = 260
        Me.TxtIdODetalle.Visible = False
        '
        'ComboPeriodoFac
        '
        Me.ComboPeriodoFac.FormattingEnabled = True
        Me.ComboPeriodoFac.Location = New System.Drawing.Point(353, 3)
        Me.ComboPeriodoFac.Name = "ComboPeriodoFac"
        Me.ComboPeriodoFac.Size = New System.Drawing.Size(120, 21)
        Me.ComboPeriodoFac.TabIndex = 7
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(245, 8)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(102, 13)
        Me.Label19.TabIndex = 258
        Me.Label19.Text = "Periodo Facturación"
        '
        'ComboCColacion
        '
        Me.ComboCColacion.FormattingEnabled = True
        Me.ComboCColacion.Location = New System.Drawing.Point(353, 126)
        Me.ComboCColacion.Name = "ComboCColacion"
        Me.ComboCColacion.Size = New System.Drawing.Size(120, 21)
        Me.ComboCColacion.TabIndex = 12
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(245, 129)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(79, 13)
        Me.Label50.TabIndex = 256
        Me.Label50.Text = "Incl.Colaciones"
        '
        'ComboCAlojamiento
        '
        Me.ComboCAlojamiento.FormattingEnabled = True
        Me.ComboCAlojamiento.Location = New System.Drawing.Point(353, 75)
        Me.ComboCAlojamiento.Name = "ComboCAlojamiento"
        Me.ComboCAlojamiento.Size = New System.Drawing.Size(120, 21)
        Me.ComboCAlojamiento.TabIndex = 10
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(245, 80)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(84, 13)
        Me.Label49.TabIndex = 254
        Me.Label49.Text = "Incl. Alojamiento"
        '
        'ComboCMovilizacion
        '
        Me.ComboCMovilizacion.FormattingEnabled = True
        Me.ComboCMovilizacion.Location = New System.Drawing.Point(353, 101)
        Me.ComboCMovilizacion.Name = "ComboCMovilizacion"
        Me.ComboCMovilizacion.Size = New System.Drawing.Size(120, 21)
        Me.ComboCMovilizacion.TabIndex = 11
        '
        'ComboCFlete
        '
        Me.ComboCFlete.FormattingEnabled = True
        Me.ComboCFlete.Location = New System.Drawing.Point(353, 27)
        Me.ComboCFlete.Name = "ComboCFlete"
        Me.ComboCFlete.Size = New System.Drawing.Size(120, 21)
        Me.ComboCFlete.TabIndex = 8
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(245, 32)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(67, 13)
        Me.Label48.TabIndex = 251
        Me.Label48.Text = "Incluye Flete"
        '
        'ComboCCombustible
        '
        Me.ComboCCombustible.FormattingEnabled = True
        Me.ComboCCombustible.Location = New System.Drawing.Point(353, 51)
        Me.ComboCCombustible.Name = "ComboCCombustible"
        Me.ComboCCombustible.Size = New System.Drawing.Size(120, 21)
        Me.ComboCCombustible.TabIndex = 9
        '
        'ComboTipoMinimo
        '
        Me.ComboTipoMinimo.FormattingEnabled = True
        Me.ComboTipoMinimo.Location = New System.Drawing.Point(96, 3)
        Me.ComboTipoMinimo.Name = "ComboTipoMinimo"
        Me.ComboTipoMinimo.Size = New System.Drawing.Size(133, 21)
        Me.ComboTipoMinimo.TabIndex = 1
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(3, 31)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(67, 13)
        Me.Label25.TabIndex = 248
        Me.Label25.Text = "Cant Mínimo"
        '
        'TxtCantMinimo
        '
        Me.TxtCantMinimo.Location = New System.Drawing.Point(143, 27)
        Me.TxtCantMinimo.MaxLength = 100
        Me.TxtCantMinimo.Name = "TxtCantMinimo"
        Me.TxtCantMinimo.Size = New System.Drawing.Size(85, 20)
        Me.TxtCantMinimo.TabIndex = 2
        Me.TxtCantMinimo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(245, 55)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(101, 13)
        Me.Label44.TabIndex = 246
        Me.Label44.Text = "Incluye Combustible"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(3, 7)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(66, 13)
        Me.Label46.TabIndex = 245
        Me.Label46.Text = "Tipo Mínimo"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(245, 104)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(99, 13)
        Me.Label47.TabIndex = 244
        Me.Label47.Text = "Incl.Movil.Operador"
        '
        'ButtonSalirNro
        '
        Me.ButtonSalirNro.BackColor = System.Drawing.Color.Red
        Me.ButtonSalirNro.Location = New System.Drawing.Point(774, 3)
        Me.ButtonSalirNro.Name = "ButtonSalirNro"
        Me.ButtonSalirNro.Size = New System.Drawing.Size(31, 20)
        Me.ButtonSalirNro.TabIndex = 180
        Me.ButtonSalirNro.Text = "X"
        Me.ButtonSalirNro.UseVisualStyleBackColor = False
        '
        'ButtonGrabarNro
        '
        Me.ButtonGrabarNro.Location = New System.Drawing.Point(740, 214)
        Me.ButtonGrabarNro.Name = "ButtonGrabarNro"
        Me.ButtonGrabarNro.Size = New System.Drawing.Size(64, 20)
        Me.ButtonGrabarNro.TabIndex = 179
        Me.ButtonGrabarNro.Text = "Grabar"
        Me.ButtonGrabarNro.UseVisualStyleBackColor = True
        '
        'LblConvMoneda
        '
        Me.LblConvMoneda.AutoSize = True
        Me.LblConvMoneda.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblConvMoneda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblConvMoneda.ForeColor = System.Drawing.Color.White
        Me.LblConvMoneda.Location = New System.Drawing.Point(619, 5)
        Me.LblConvMoneda.Name = "LblConvMoneda"
        Me.LblConvMoneda.Size = New System.Drawing.Size(131, 13)
        Me.LblConvMoneda.TabIndex = 174
        Me.LblConvMoneda.Text = "Detalle de Maquinaria"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(-2, -2)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(840, 29)
        Me.PictureBox1.TabIndex = 181
        Me.PictureBox1.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox5.Location = New System.Drawing.Point(3, 210)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(826, 29)
        Me.PictureBox5.TabIndex = 182
        Me.PictureBox5.TabStop = False
        '
        'PanelParidadDoc
        '
        Me.PanelParidadDoc.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.PanelParidadDoc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelParidadDoc.Controls.Add(Me.PictureBox9)
        Me.PanelParidadDoc.Controls.Add(Me.Label32)
        Me.PanelParidadDoc.Controls.Add(Me.Label14)
        Me.PanelParidadDoc.Controls.Add(Me.TxtParidad)
        Me.PanelParidadDoc.Controls.Add(Me.Label31)
        Me.PanelParidadDoc.Controls.Add(Me.PictureBox10)
        Me.PanelParidadDoc.Controls.Add(Me.BotonAceptarParidadDoc)
        Me.PanelParidadDoc.Location = New System.Drawing.Point(699, 228)
        Me.PanelParidadDoc.Name = "PanelParidadDoc"
        Me.PanelParidadDoc.Size = New System.Drawing.Size(316, 182)
        Me.PanelParidadDoc.TabIndex = 418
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
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(19, 65)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(166, 13)
        Me.Label32.TabIndex = 186
        Me.Label32.Text = "a la fecha de la Orden de Compra"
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
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(18, 44)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(263, 13)
        Me.Label31.TabIndex = 184
        Me.Label31.Text = "Indique Tasas de Cambio de la Moneda Seleccionada"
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
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.Location = New System.Drawing.Point(1155, 533)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(103, 21)
        Me.Button2.TabIndex = 419
        Me.Button2.Text = "Ver Nota Venta"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'btnBuscarProveedorPriririx
        '
        Me.btnBuscarProveedorPriririx.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBuscarProveedorPriririx.Location = New System.Drawing.Point(1000, 541)
        Me.btnBuscarProveedorPriririx.Name = "btnBuscarProveedorPriririx"
        Me.btnBuscarProveedorPriririx.Size = New System.Drawing.Size(141, 35)
        Me.btnBuscarProveedorPriririx.TabIndex = 420
        Me.btnBuscarProveedorPriririx.Text = "Ver OC en Portal Proveedores"
        Me.btnBuscarProveedorPriririx.UseVisualStyleBackColor = True
        '
        'FormECompraOC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1270, 671)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnBuscarProveedorPriririx)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.PanelParidadDoc)
        Me.Controls.Add(Me.PanelEditarNro)
        Me.Controls.Add(Me.ButtonSRecursos)
        Me.Controls.Add(Me.ButtonSCotización)
        Me.Controls.Add(Me.ButtonActCompra)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnverhisoco)
        Me.Controls.Add(Me.ButtonCuadro)
        Me.Controls.Add(Me.ButtonCuadroComparativo)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.ButtonRecRecibidos)
        Me.Controls.Add(Me.ButtonTerminar)
        Me.Controls.Add(Me.ButtonRecTerminar)
        Me.Controls.Add(Me.ButtonDuplicar)
        Me.Controls.Add(Me.PanelTotales)
        Me.Controls.Add(Me.ButtonEnviar)
        Me.Controls.Add(Me.ButtonAdjuntos)
        Me.Controls.Add(Me.ButtonNotas)
        Me.Controls.Add(Me.PanelRecursos)
        Me.Controls.Add(Me.PanelCabeza)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.DGVRecursos)
        Me.Name = "FormECompraOC"
        Me.Text = "Orden de Compra"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PanelRecursos.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.PanelCabeza.ResumeLayout(False)
        Me.PanelCabeza.PerformLayout()
        Me.PnDetalleRec.ResumeLayout(False)
        Me.PnDetalleRec.PerformLayout()
        Me.PnCCostos.ResumeLayout(False)
        Me.PnCCostos.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PanelTotales.ResumeLayout(False)
        Me.PanelTotales.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVRecursos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEditarNro.ResumeLayout(False)
        Me.PanelEditarNro.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelParidadDoc.ResumeLayout(False)
        Me.PanelParidadDoc.PerformLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
