Partial Class FormVIProyectoE
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ComponentResourceManager As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormVIProyectoE))
        Me.Label1 = New System.Windows.Forms.Label
        Me.DGVParametros = New System.Windows.Forms.DataGridView
        Me.IdContDet = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdDesde = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdTipoDesde = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Id = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Valor = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TipoDato = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Largo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Obligatorio = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.estado = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Uso = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Cliente = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Empresa = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Titulo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label13 = New System.Windows.Forms.Label
        Me.ButtonEditar = New System.Windows.Forms.Button
        Me.ButtonNuevo = New System.Windows.Forms.Button
        Me.ButtonEliminar = New System.Windows.Forms.Button
        Me.LblAccion = New System.Windows.Forms.Label
        Me.PanelDireccion = New System.Windows.Forms.Panel
        Me.ButtonActualizar = New System.Windows.Forms.Button
        Me.ButtonElim = New System.Windows.Forms.Button
        Me.ButtonEdit = New System.Windows.Forms.Button
        Me.ButtonConBorrar = New System.Windows.Forms.Button
        Me.ButtonConEditar = New System.Windows.Forms.Button
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.PanelCabeza = New System.Windows.Forms.Panel
        Me.txtOtrosCostos = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.ComboImpCot = New System.Windows.Forms.ComboBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.ComboEditable = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.btnAplicaDcto = New System.Windows.Forms.Button
        Me.TxtIdCab = New System.Windows.Forms.TextBox
        Me.txtListaPrecioActiva = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.txtpordesc = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.cboGlosaPie = New System.Windows.Forms.ComboBox
        Me.txtMontoPie = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.cboGlosaReserva = New System.Windows.Forms.ComboBox
        Me.txtMontoReserva = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.chkterraza = New System.Windows.Forms.CheckBox
        Me.btn_tipofi = New System.Windows.Forms.Button
        Me.ComboTipoProyecto = New System.Windows.Forms.ComboBox
        Me.TxtIdDocumento = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtDescripcion = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.ComboVigente = New System.Windows.Forms.ComboBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.TxtNombreProyecto = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.TxtCodProyecto = New System.Windows.Forms.TextBox
        Me.ButtonAyudaMoneda = New System.Windows.Forms.Button
        Me.TxtMoneda2 = New System.Windows.Forms.TextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.ButtonAyudaCResultados = New System.Windows.Forms.Button
        Me.TxtCResultado = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.TxtEMail = New System.Windows.Forms.TextBox
        Me.TxtComuna = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.TxtFonos = New System.Windows.Forms.TextBox
        Me.ButtonAyudaCiudad = New System.Windows.Forms.Button
        Me.TxtCiudad = New System.Windows.Forms.TextBox
        Me.TxtDireccion = New System.Windows.Forms.TextBox
        Me.ButtonAprobado = New System.Windows.Forms.Button
        Me.ButtonEstado = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtEstadoAprobado = New System.Windows.Forms.TextBox
        Me.TxtEstado = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.ButtonAdjuntos = New System.Windows.Forms.Button
        Me.ButtonNotas = New System.Windows.Forms.Button
        Me.ComboOrden = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.ButtonEnviar = New System.Windows.Forms.Button
        Me.ButtonImprimir = New System.Windows.Forms.Button
        Me.PanelUbic = New System.Windows.Forms.Panel
        Me.Label14 = New System.Windows.Forms.Label
        Me.ButtonBuscar = New System.Windows.Forms.Button
        Me.txtNombreProd = New System.Windows.Forms.TextBox
        Me.ListBClaseN1 = New System.Windows.Forms.ListBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.TxtIdRec = New System.Windows.Forms.TextBox
        Me.txtFechaEntrega = New System.Windows.Forms.DateTimePicker
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.PanelTextoExtra = New System.Windows.Forms.Panel
        Me.TxtTexto4 = New System.Windows.Forms.TextBox
        Me.TxtTexto3 = New System.Windows.Forms.TextBox
        Me.TxtTexto2 = New System.Windows.Forms.TextBox
        Me.TxtTexto1 = New System.Windows.Forms.TextBox
        Me.LblTexto4 = New System.Windows.Forms.Label
        Me.LblTexto3 = New System.Windows.Forms.Label
        Me.LblTexto2 = New System.Windows.Forms.Label
        Me.LblTexto1 = New System.Windows.Forms.Label
        Me.TxtDescuento = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.TxtDirAsignada = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.TxtNroRol = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.CboBloqueo = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtConstruido = New System.Windows.Forms.TextBox
        Me.txtTerreno = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Cod_ProyGrilla = New System.Windows.Forms.Label
        Me.CodIdProyDet = New System.Windows.Forms.Label
        Me.btnNuevoProyDet = New System.Windows.Forms.Button
        Me.txtUbicacion = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtPrecio = New System.Windows.Forms.TextBox
        Me.TxtUnidad = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtNombre = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Grabar_Producto = New System.Windows.Forms.Button
        Me.LstCamposExtras = New System.Windows.Forms.ListBox
        Me.TxtIdProyDetalle = New System.Windows.Forms.TextBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.cmbListaPrecios = New System.Windows.Forms.ComboBox
        Me.ButtonExportarDetalleProyecto = New System.Windows.Forms.Button
        Me.Label33 = New System.Windows.Forms.Label
        Me.ButtonAplicarLista = New System.Windows.Forms.Button
        Me.DGVContactos = New System.Windows.Forms.DataGridView
        Me.IdProyDet = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdProy = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CodProd = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NombreProd = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UniProd = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Terreno = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Construido = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Precio = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Descuento = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Ubicacion = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Bloqueado = New System.Windows.Forms.DataGridViewLinkColumn
        Me.Cotizado = New System.Windows.Forms.DataGridViewLinkColumn
        Me.Reserva = New System.Windows.Forms.DataGridViewLinkColumn
        Me.Promesa = New System.Windows.Forms.DataGridViewLinkColumn
        Me.Escritura = New System.Windows.Forms.DataGridViewLinkColumn
        Me.IdReserva = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdPromesa = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdEscritura = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.idrec = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Rol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Direccion = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CampoTexto1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NombreNivel1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NombreNivel2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NombreNivel3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NombreNivel4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CampoTexto2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CampoTexto3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CampoTexto4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FechaEntrega = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ButtonImportaDetalleProyecto = New System.Windows.Forms.Button
        Me.Grilla1 = New Constructor.Grilla
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.ButtonConsultaListaPrecios = New System.Windows.Forms.Button
        Me.cmbListaPreciosActual = New System.Windows.Forms.ComboBox
        Me.ButtonEliminarListaPrecio = New System.Windows.Forms.Button
        Me.ButtonExportarListaPrecio = New System.Windows.Forms.Button
        Me.DGVDetalle = New System.Windows.Forms.DataGridView
        Me.IdCab = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdDet = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdProyDet1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PrecioLista = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DescuentoLista = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label32 = New System.Windows.Forms.Label
        Me.ButtonImportaListaPrecios = New System.Windows.Forms.Button
        Me.Grilla = New Constructor.Grilla
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Label11 = New System.Windows.Forms.Label
        Me.TxtCantidad = New System.Windows.Forms.TextBox
        Me.txtTotal = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.TxtNotas = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.ButtonAprobadores = New System.Windows.Forms.Button
        Me.ButtonParametrosAdic = New System.Windows.Forms.Button
        Me.Exportador = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter(Me.components)
        Me.SaveFile = New System.Windows.Forms.SaveFileDialog
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.btaprobadores = New System.Windows.Forms.PictureBox
        CType(Me.DGVParametros, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelDireccion.SuspendLayout()
        Me.PanelCabeza.SuspendLayout()
        Me.PanelUbic.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.PanelTextoExtra.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.DGVContactos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grilla1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.DGVDetalle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grilla, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btaprobadores, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(944, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(195, 23)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Proyecto Inmobiliario"
        Me.Label1.Visible = False
        '
        'DGVParametros
        '
        Me.DGVParametros.AllowUserToAddRows = False
        Me.DGVParametros.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVParametros.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVParametros.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGVParametros.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVParametros.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdContDet, Me.IdDesde, Me.IdTipoDesde, Me.Id, Me.Nombre, Me.Valor, Me.TipoDato, Me.Largo, Me.Obligatorio, Me.estado, Me.Uso, Me.Cliente, Me.Empresa, Me.Titulo})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVParametros.DefaultCellStyle = DataGridViewCellStyle2
        Me.DGVParametros.Location = New System.Drawing.Point(8, 17)
        Me.DGVParametros.Name = "DGVParametros"
        Me.DGVParametros.ReadOnly = True
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVParametros.RowHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.DGVParametros.RowHeadersWidth = 10
        Me.DGVParametros.Size = New System.Drawing.Size(935, 100)
        Me.DGVParametros.TabIndex = 35
        '
        'IdContDet
        '
        Me.IdContDet.DataPropertyName = "IdContDet"
        Me.IdContDet.HeaderText = "IdContDet"
        Me.IdContDet.Name = "IdContDet"
        Me.IdContDet.ReadOnly = True
        Me.IdContDet.Visible = False
        '
        'IdDesde
        '
        Me.IdDesde.DataPropertyName = "IdDesde"
        Me.IdDesde.HeaderText = "IdDesde"
        Me.IdDesde.Name = "IdDesde"
        Me.IdDesde.ReadOnly = True
        Me.IdDesde.Visible = False
        '
        'IdTipoDesde
        '
        Me.IdTipoDesde.DataPropertyName = "IdTipoDesde"
        Me.IdTipoDesde.HeaderText = "IdTipoDesde"
        Me.IdTipoDesde.Name = "IdTipoDesde"
        Me.IdTipoDesde.ReadOnly = True
        Me.IdTipoDesde.Visible = False
        '
        'Id
        '
        Me.Id.DataPropertyName = "Id"
        Me.Id.HeaderText = "Id"
        Me.Id.Name = "Id"
        Me.Id.ReadOnly = True
        Me.Id.Visible = False
        '
        'Nombre
        '
        Me.Nombre.DataPropertyName = "Nombre"
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        Me.Nombre.Width = 240
        '
        'Valor
        '
        Me.Valor.DataPropertyName = "Valor"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.Format = "N2"
        Me.Valor.DefaultCellStyle = DataGridViewCellStyle20
        Me.Valor.HeaderText = "Valor"
        Me.Valor.Name = "Valor"
        Me.Valor.ReadOnly = True
        Me.Valor.Width = 500
        '
        'TipoDato
        '
        Me.TipoDato.DataPropertyName = "TipoDato"
        Me.TipoDato.HeaderText = "TipoDato"
        Me.TipoDato.Name = "TipoDato"
        Me.TipoDato.ReadOnly = True
        Me.TipoDato.Visible = False
        '
        'Largo
        '
        Me.Largo.DataPropertyName = "Largo"
        Me.Largo.HeaderText = "Largo"
        Me.Largo.Name = "Largo"
        Me.Largo.ReadOnly = True
        Me.Largo.Visible = False
        '
        'Obligatorio
        '
        Me.Obligatorio.DataPropertyName = "Obligatorio"
        Me.Obligatorio.HeaderText = "Obligatorio"
        Me.Obligatorio.Name = "Obligatorio"
        Me.Obligatorio.ReadOnly = True
        Me.Obligatorio.Visible = False
        '
        'estado
        '
        Me.estado.DataPropertyName = "estado"
        Me.estado.HeaderText = "estado"
        Me.estado.Name = "estado"
        Me.estado.ReadOnly = True
        Me.estado.Visible = False
        '
        'Uso
        '
        Me.Uso.DataPropertyName = "Uso"
        Me.Uso.HeaderText = "Uso"
        Me.Uso.Name = "Uso"
        Me.Uso.ReadOnly = True
        Me.Uso.Visible = False
        '
        'Cliente
        '
        Me.Cliente.DataPropertyName = "Cliente"
        Me.Cliente.HeaderText = "Cliente"
        Me.Cliente.Name = "Cliente"
        Me.Cliente.ReadOnly = True
        Me.Cliente.Visible = False
        '
        'Empresa
        '
        Me.Empresa.DataPropertyName = "Empresa"
        Me.Empresa.HeaderText = "Empresa"
        Me.Empresa.Name = "Empresa"
        Me.Empresa.ReadOnly = True
        Me.Empresa.Visible = False
        '
        'Titulo
        '
        Me.Titulo.DataPropertyName = "Titulo"
        Me.Titulo.HeaderText = "Titulo"
        Me.Titulo.Name = "Titulo"
        Me.Titulo.ReadOnly = True
        Me.Titulo.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(5, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(170, 13)
        Me.Label13.TabIndex = 37
        Me.Label13.Text = "Carácterirsticas del Proyecto"
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(859, 12)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(69, 20)
        Me.ButtonEditar.TabIndex = 25
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(13, 12)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(64, 20)
        Me.ButtonNuevo.TabIndex = 40
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonEliminar
        '
        Me.ButtonEliminar.Location = New System.Drawing.Point(79, 12)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEliminar.TabIndex = 41
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        '
        'LblAccion
        '
        Me.LblAccion.AutoSize = True
        Me.LblAccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAccion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccion.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblAccion.Location = New System.Drawing.Point(854, 19)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Size = New System.Drawing.Size(48, 16)
        Me.LblAccion.TabIndex = 42
        Me.LblAccion.Text = "Accion"
        Me.LblAccion.Visible = False
        '
        'PanelDireccion
        '
        Me.PanelDireccion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelDireccion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelDireccion.Controls.Add(Me.ButtonActualizar)
        Me.PanelDireccion.Controls.Add(Me.ButtonElim)
        Me.PanelDireccion.Controls.Add(Me.ButtonEdit)
        Me.PanelDireccion.Location = New System.Drawing.Point(949, 17)
        Me.PanelDireccion.Name = "PanelDireccion"
        Me.PanelDireccion.Size = New System.Drawing.Size(90, 100)
        Me.PanelDireccion.TabIndex = 47
        '
        'ButtonActualizar
        '
        Me.ButtonActualizar.Location = New System.Drawing.Point(9, 61)
        Me.ButtonActualizar.Name = "ButtonActualizar"
        Me.ButtonActualizar.Size = New System.Drawing.Size(66, 23)
        Me.ButtonActualizar.TabIndex = 38
        Me.ButtonActualizar.TabStop = False
        Me.ButtonActualizar.Text = "Actualizar"
        Me.ButtonActualizar.UseVisualStyleBackColor = True
        '
        'ButtonElim
        '
        Me.ButtonElim.Location = New System.Drawing.Point(9, 32)
        Me.ButtonElim.Name = "ButtonElim"
        Me.ButtonElim.Size = New System.Drawing.Size(66, 23)
        Me.ButtonElim.TabIndex = 37
        Me.ButtonElim.Text = "Limpiar"
        Me.ButtonElim.UseVisualStyleBackColor = True
        '
        'ButtonEdit
        '
        Me.ButtonEdit.Location = New System.Drawing.Point(9, 3)
        Me.ButtonEdit.Name = "ButtonEdit"
        Me.ButtonEdit.Size = New System.Drawing.Size(66, 23)
        Me.ButtonEdit.TabIndex = 36
        Me.ButtonEdit.Text = "Editar"
        Me.ButtonEdit.UseVisualStyleBackColor = True
        '
        'ButtonConBorrar
        '
        Me.ButtonConBorrar.Location = New System.Drawing.Point(200, 3)
        Me.ButtonConBorrar.Name = "ButtonConBorrar"
        Me.ButtonConBorrar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonConBorrar.TabIndex = 28
        Me.ButtonConBorrar.Text = "Eliminar"
        Me.ButtonConBorrar.UseVisualStyleBackColor = True
        '
        'ButtonConEditar
        '
        Me.ButtonConEditar.Location = New System.Drawing.Point(131, 3)
        Me.ButtonConEditar.Name = "ButtonConEditar"
        Me.ButtonConEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonConEditar.TabIndex = 27
        Me.ButtonConEditar.Text = "Editar"
        Me.ButtonConEditar.UseVisualStyleBackColor = True
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(1167, 12)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 404
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'PanelCabeza
        '
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza.Controls.Add(Me.txtOtrosCostos)
        Me.PanelCabeza.Controls.Add(Me.Label34)
        Me.PanelCabeza.Controls.Add(Me.ComboImpCot)
        Me.PanelCabeza.Controls.Add(Me.Label27)
        Me.PanelCabeza.Controls.Add(Me.ComboEditable)
        Me.PanelCabeza.Controls.Add(Me.Label12)
        Me.PanelCabeza.Controls.Add(Me.btnAplicaDcto)
        Me.PanelCabeza.Controls.Add(Me.TxtIdCab)
        Me.PanelCabeza.Controls.Add(Me.txtListaPrecioActiva)
        Me.PanelCabeza.Controls.Add(Me.Label28)
        Me.PanelCabeza.Controls.Add(Me.txtpordesc)
        Me.PanelCabeza.Controls.Add(Me.Label22)
        Me.PanelCabeza.Controls.Add(Me.cboGlosaPie)
        Me.PanelCabeza.Controls.Add(Me.txtMontoPie)
        Me.PanelCabeza.Controls.Add(Me.Label21)
        Me.PanelCabeza.Controls.Add(Me.cboGlosaReserva)
        Me.PanelCabeza.Controls.Add(Me.txtMontoReserva)
        Me.PanelCabeza.Controls.Add(Me.Label20)
        Me.PanelCabeza.Controls.Add(Me.chkterraza)
        Me.PanelCabeza.Controls.Add(Me.btn_tipofi)
        Me.PanelCabeza.Controls.Add(Me.ComboTipoProyecto)
        Me.PanelCabeza.Controls.Add(Me.TxtIdDocumento)
        Me.PanelCabeza.Controls.Add(Me.Label16)
        Me.PanelCabeza.Controls.Add(Me.txtDescripcion)
        Me.PanelCabeza.Controls.Add(Me.Label2)
        Me.PanelCabeza.Controls.Add(Me.ComboVigente)
        Me.PanelCabeza.Controls.Add(Me.Label48)
        Me.PanelCabeza.Controls.Add(Me.Label38)
        Me.PanelCabeza.Controls.Add(Me.TxtNombreProyecto)
        Me.PanelCabeza.Controls.Add(Me.Label39)
        Me.PanelCabeza.Controls.Add(Me.TxtCodProyecto)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaMoneda)
        Me.PanelCabeza.Controls.Add(Me.TxtMoneda2)
        Me.PanelCabeza.Controls.Add(Me.Label43)
        Me.PanelCabeza.Controls.Add(Me.Label17)
        Me.PanelCabeza.Controls.Add(Me.Label44)
        Me.PanelCabeza.Controls.Add(Me.Label45)
        Me.PanelCabeza.Controls.Add(Me.Label47)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaCResultados)
        Me.PanelCabeza.Controls.Add(Me.TxtCResultado)
        Me.PanelCabeza.Controls.Add(Me.Label29)
        Me.PanelCabeza.Controls.Add(Me.TxtEMail)
        Me.PanelCabeza.Controls.Add(Me.TxtComuna)
        Me.PanelCabeza.Controls.Add(Me.Label37)
        Me.PanelCabeza.Controls.Add(Me.TxtFonos)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaCiudad)
        Me.PanelCabeza.Controls.Add(Me.TxtCiudad)
        Me.PanelCabeza.Controls.Add(Me.TxtDireccion)
        Me.PanelCabeza.Location = New System.Drawing.Point(7, 48)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(1148, 145)
        Me.PanelCabeza.TabIndex = 407
        '
        'txtOtrosCostos
        '
        Me.txtOtrosCostos.Location = New System.Drawing.Point(691, 86)
        Me.txtOtrosCostos.Name = "txtOtrosCostos"
        Me.txtOtrosCostos.Size = New System.Drawing.Size(141, 20)
        Me.txtOtrosCostos.TabIndex = 624
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(592, 88)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(67, 13)
        Me.Label34.TabIndex = 623
        Me.Label34.Text = "Otros Costos"
        '
        'ComboImpCot
        '
        Me.ComboImpCot.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboImpCot.FormattingEnabled = True
        Me.ComboImpCot.Location = New System.Drawing.Point(925, 86)
        Me.ComboImpCot.Name = "ComboImpCot"
        Me.ComboImpCot.Size = New System.Drawing.Size(216, 21)
        Me.ComboImpCot.TabIndex = 622
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(835, 88)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(79, 13)
        Me.Label27.TabIndex = 621
        Me.Label27.Text = "Imp. Cotizacion"
        '
        'ComboEditable
        '
        Me.ComboEditable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboEditable.FormattingEnabled = True
        Me.ComboEditable.Location = New System.Drawing.Point(691, 7)
        Me.ComboEditable.Name = "ComboEditable"
        Me.ComboEditable.Size = New System.Drawing.Size(141, 21)
        Me.ComboEditable.TabIndex = 620
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(592, 10)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(78, 13)
        Me.Label12.TabIndex = 619
        Me.Label12.Text = "Precio Editable"
        '
        'btnAplicaDcto
        '
        Me.btnAplicaDcto.Location = New System.Drawing.Point(980, 31)
        Me.btnAplicaDcto.Name = "btnAplicaDcto"
        Me.btnAplicaDcto.Size = New System.Drawing.Size(50, 23)
        Me.btnAplicaDcto.TabIndex = 618
        Me.btnAplicaDcto.Text = "Aplicar"
        Me.btnAplicaDcto.UseVisualStyleBackColor = True
        '
        'TxtIdCab
        '
        Me.TxtIdCab.Location = New System.Drawing.Point(568, 85)
        Me.TxtIdCab.Name = "TxtIdCab"
        Me.TxtIdCab.Size = New System.Drawing.Size(16, 20)
        Me.TxtIdCab.TabIndex = 617
        Me.TxtIdCab.Visible = False
        '
        'txtListaPrecioActiva
        '
        Me.txtListaPrecioActiva.Enabled = False
        Me.txtListaPrecioActiva.Location = New System.Drawing.Point(691, 114)
        Me.txtListaPrecioActiva.MaxLength = 50
        Me.txtListaPrecioActiva.Name = "txtListaPrecioActiva"
        Me.txtListaPrecioActiva.Size = New System.Drawing.Size(218, 20)
        Me.txtListaPrecioActiva.TabIndex = 616
        '
        'Label28
        '
        Me.Label28.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(592, 117)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(100, 13)
        Me.Label28.TabIndex = 594
        Me.Label28.Text = "Lista Precios Activa"
        '
        'txtpordesc
        '
        Me.txtpordesc.Location = New System.Drawing.Point(925, 33)
        Me.txtpordesc.MaxLength = 2
        Me.txtpordesc.Name = "txtpordesc"
        Me.txtpordesc.Size = New System.Drawing.Size(47, 20)
        Me.txtpordesc.TabIndex = 615
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(833, 35)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(76, 13)
        Me.Label22.TabIndex = 614
        Me.Label22.Text = "Descuento (%)"
        '
        'cboGlosaPie
        '
        Me.cboGlosaPie.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGlosaPie.FormattingEnabled = True
        Me.cboGlosaPie.Location = New System.Drawing.Point(980, 59)
        Me.cboGlosaPie.Name = "cboGlosaPie"
        Me.cboGlosaPie.Size = New System.Drawing.Size(161, 21)
        Me.cboGlosaPie.TabIndex = 19
        '
        'txtMontoPie
        '
        Me.txtMontoPie.Location = New System.Drawing.Point(925, 58)
        Me.txtMontoPie.Name = "txtMontoPie"
        Me.txtMontoPie.Size = New System.Drawing.Size(47, 20)
        Me.txtMontoPie.TabIndex = 18
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(835, 61)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(22, 13)
        Me.Label21.TabIndex = 613
        Me.Label21.Text = "Pie"
        '
        'cboGlosaReserva
        '
        Me.cboGlosaReserva.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGlosaReserva.FormattingEnabled = True
        Me.cboGlosaReserva.Location = New System.Drawing.Point(740, 56)
        Me.cboGlosaReserva.Name = "cboGlosaReserva"
        Me.cboGlosaReserva.Size = New System.Drawing.Size(92, 21)
        Me.cboGlosaReserva.TabIndex = 17
        '
        'txtMontoReserva
        '
        Me.txtMontoReserva.Location = New System.Drawing.Point(691, 57)
        Me.txtMontoReserva.Name = "txtMontoReserva"
        Me.txtMontoReserva.Size = New System.Drawing.Size(43, 20)
        Me.txtMontoReserva.TabIndex = 16
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(592, 61)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(47, 13)
        Me.Label20.TabIndex = 610
        Me.Label20.Text = "Reserva"
        '
        'chkterraza
        '
        Me.chkterraza.AutoSize = True
        Me.chkterraza.Location = New System.Drawing.Point(991, 8)
        Me.chkterraza.Name = "chkterraza"
        Me.chkterraza.Size = New System.Drawing.Size(62, 17)
        Me.chkterraza.TabIndex = 21
        Me.chkterraza.Text = "Terraza"
        Me.chkterraza.UseVisualStyleBackColor = True
        '
        'btn_tipofi
        '
        Me.btn_tipofi.Location = New System.Drawing.Point(925, 114)
        Me.btn_tipofi.Name = "btn_tipofi"
        Me.btn_tipofi.Size = New System.Drawing.Size(141, 20)
        Me.btn_tipofi.TabIndex = 22
        Me.btn_tipofi.Text = "Tipos de Financiamiento"
        Me.btn_tipofi.UseVisualStyleBackColor = True
        '
        'ComboTipoProyecto
        '
        Me.ComboTipoProyecto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboTipoProyecto.FormattingEnabled = True
        Me.ComboTipoProyecto.Location = New System.Drawing.Point(77, 85)
        Me.ComboTipoProyecto.Name = "ComboTipoProyecto"
        Me.ComboTipoProyecto.Size = New System.Drawing.Size(246, 21)
        Me.ComboTipoProyecto.TabIndex = 5
        '
        'TxtIdDocumento
        '
        Me.TxtIdDocumento.Enabled = False
        Me.TxtIdDocumento.Location = New System.Drawing.Point(163, 7)
        Me.TxtIdDocumento.MaxLength = 20
        Me.TxtIdDocumento.Name = "TxtIdDocumento"
        Me.TxtIdDocumento.Size = New System.Drawing.Size(64, 20)
        Me.TxtIdDocumento.TabIndex = 2
        Me.TxtIdDocumento.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(2, 89)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(73, 13)
        Me.Label16.TabIndex = 417
        Me.Label16.Text = "Tipo Proyecto"
        '
        'txtDescripcion
        '
        Me.txtDescripcion.Location = New System.Drawing.Point(76, 57)
        Me.txtDescripcion.MaxLength = 50
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.Size = New System.Drawing.Size(247, 20)
        Me.txtDescripcion.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 61)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 13)
        Me.Label2.TabIndex = 416
        Me.Label2.Text = "Descripcion"
        '
        'ComboVigente
        '
        Me.ComboVigente.FormattingEnabled = True
        Me.ComboVigente.Location = New System.Drawing.Point(925, 6)
        Me.ComboVigente.Name = "ComboVigente"
        Me.ComboVigente.Size = New System.Drawing.Size(47, 21)
        Me.ComboVigente.TabIndex = 20
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(4, 11)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(71, 13)
        Me.Label48.TabIndex = 414
        Me.Label48.Text = "Cod.Proyecto"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(833, 11)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(43, 13)
        Me.Label38.TabIndex = 250
        Me.Label38.Text = "Vigente"
        '
        'TxtNombreProyecto
        '
        Me.TxtNombreProyecto.Location = New System.Drawing.Point(77, 31)
        Me.TxtNombreProyecto.MaxLength = 30
        Me.TxtNombreProyecto.Name = "TxtNombreProyecto"
        Me.TxtNombreProyecto.Size = New System.Drawing.Size(246, 20)
        Me.TxtNombreProyecto.TabIndex = 3
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(3, 35)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(44, 13)
        Me.Label39.TabIndex = 413
        Me.Label39.Text = "Nombre"
        '
        'TxtCodProyecto
        '
        Me.TxtCodProyecto.Location = New System.Drawing.Point(77, 7)
        Me.TxtCodProyecto.MaxLength = 10
        Me.TxtCodProyecto.Name = "TxtCodProyecto"
        Me.TxtCodProyecto.Size = New System.Drawing.Size(80, 20)
        Me.TxtCodProyecto.TabIndex = 1
        '
        'ButtonAyudaMoneda
        '
        Me.ButtonAyudaMoneda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaMoneda.Location = New System.Drawing.Point(803, 33)
        Me.ButtonAyudaMoneda.Name = "ButtonAyudaMoneda"
        Me.ButtonAyudaMoneda.Size = New System.Drawing.Size(29, 19)
        Me.ButtonAyudaMoneda.TabIndex = 15
        Me.ButtonAyudaMoneda.Text = "?"
        Me.ButtonAyudaMoneda.UseVisualStyleBackColor = True
        '
        'TxtMoneda2
        '
        Me.TxtMoneda2.Location = New System.Drawing.Point(691, 32)
        Me.TxtMoneda2.Name = "TxtMoneda2"
        Me.TxtMoneda2.ReadOnly = True
        Me.TxtMoneda2.Size = New System.Drawing.Size(106, 20)
        Me.TxtMoneda2.TabIndex = 14
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(324, 117)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(36, 13)
        Me.Label43.TabIndex = 249
        Me.Label43.Text = "E-Mail"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(592, 35)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(91, 13)
        Me.Label17.TabIndex = 408
        Me.Label17.Text = "Moneda Proyecto"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(324, 89)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(54, 13)
        Me.Label44.TabIndex = 248
        Me.Label44.Text = "Telefonos"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(324, 10)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(40, 13)
        Me.Label45.TabIndex = 247
        Me.Label45.Text = "Ciudad"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(4, 117)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(52, 13)
        Me.Label47.TabIndex = 245
        Me.Label47.Text = "Dirección"
        '
        'ButtonAyudaCResultados
        '
        Me.ButtonAyudaCResultados.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaCResultados.Location = New System.Drawing.Point(565, 59)
        Me.ButtonAyudaCResultados.Name = "ButtonAyudaCResultados"
        Me.ButtonAyudaCResultados.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaCResultados.TabIndex = 11
        Me.ButtonAyudaCResultados.Text = "?"
        Me.ButtonAyudaCResultados.UseVisualStyleBackColor = True
        '
        'TxtCResultado
        '
        Me.TxtCResultado.Location = New System.Drawing.Point(396, 58)
        Me.TxtCResultado.MaxLength = 20
        Me.TxtCResultado.Name = "TxtCResultado"
        Me.TxtCResultado.ReadOnly = True
        Me.TxtCResultado.Size = New System.Drawing.Size(163, 20)
        Me.TxtCResultado.TabIndex = 10
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(324, 63)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(70, 13)
        Me.Label29.TabIndex = 242
        Me.Label29.Text = "C.Resultados"
        '
        'TxtEMail
        '
        Me.TxtEMail.Location = New System.Drawing.Point(396, 115)
        Me.TxtEMail.MaxLength = 50
        Me.TxtEMail.Name = "TxtEMail"
        Me.TxtEMail.Size = New System.Drawing.Size(163, 20)
        Me.TxtEMail.TabIndex = 13
        Me.TxtEMail.Tag = "9"
        '
        'TxtComuna
        '
        Me.TxtComuna.Location = New System.Drawing.Point(396, 32)
        Me.TxtComuna.MaxLength = 20
        Me.TxtComuna.Name = "TxtComuna"
        Me.TxtComuna.ReadOnly = True
        Me.TxtComuna.Size = New System.Drawing.Size(190, 20)
        Me.TxtComuna.TabIndex = 9
        Me.TxtComuna.Tag = "7"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(324, 36)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(46, 13)
        Me.Label37.TabIndex = 240
        Me.Label37.Text = "Comuna"
        '
        'TxtFonos
        '
        Me.TxtFonos.Location = New System.Drawing.Point(396, 83)
        Me.TxtFonos.MaxLength = 30
        Me.TxtFonos.Name = "TxtFonos"
        Me.TxtFonos.Size = New System.Drawing.Size(163, 20)
        Me.TxtFonos.TabIndex = 12
        Me.TxtFonos.Tag = "8"
        '
        'ButtonAyudaCiudad
        '
        Me.ButtonAyudaCiudad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaCiudad.Location = New System.Drawing.Point(568, 7)
        Me.ButtonAyudaCiudad.Name = "ButtonAyudaCiudad"
        Me.ButtonAyudaCiudad.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaCiudad.TabIndex = 8
        Me.ButtonAyudaCiudad.Text = "?"
        Me.ButtonAyudaCiudad.UseVisualStyleBackColor = True
        '
        'TxtCiudad
        '
        Me.TxtCiudad.Location = New System.Drawing.Point(396, 7)
        Me.TxtCiudad.MaxLength = 20
        Me.TxtCiudad.Name = "TxtCiudad"
        Me.TxtCiudad.ReadOnly = True
        Me.TxtCiudad.Size = New System.Drawing.Size(160, 20)
        Me.TxtCiudad.TabIndex = 7
        '
        'TxtDireccion
        '
        Me.TxtDireccion.Location = New System.Drawing.Point(76, 115)
        Me.TxtDireccion.MaxLength = 50
        Me.TxtDireccion.Name = "TxtDireccion"
        Me.TxtDireccion.Size = New System.Drawing.Size(246, 20)
        Me.TxtDireccion.TabIndex = 6
        '
        'ButtonAprobado
        '
        Me.ButtonAprobado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAprobado.Location = New System.Drawing.Point(153, 10)
        Me.ButtonAprobado.Name = "ButtonAprobado"
        Me.ButtonAprobado.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAprobado.TabIndex = 20
        Me.ButtonAprobado.Text = "?"
        Me.ButtonAprobado.UseVisualStyleBackColor = True
        '
        'ButtonEstado
        '
        Me.ButtonEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonEstado.Location = New System.Drawing.Point(154, 34)
        Me.ButtonEstado.Name = "ButtonEstado"
        Me.ButtonEstado.Size = New System.Drawing.Size(18, 19)
        Me.ButtonEstado.TabIndex = 18
        Me.ButtonEstado.Text = "?"
        Me.ButtonEstado.UseVisualStyleBackColor = True
        Me.ButtonEstado.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 13)
        Me.Label3.TabIndex = 131
        Me.Label3.Text = "Aprobado"
        '
        'TxtEstadoAprobado
        '
        Me.TxtEstadoAprobado.Location = New System.Drawing.Point(62, 10)
        Me.TxtEstadoAprobado.Name = "TxtEstadoAprobado"
        Me.TxtEstadoAprobado.ReadOnly = True
        Me.TxtEstadoAprobado.Size = New System.Drawing.Size(85, 20)
        Me.TxtEstadoAprobado.TabIndex = 19
        '
        'TxtEstado
        '
        Me.TxtEstado.Location = New System.Drawing.Point(62, 34)
        Me.TxtEstado.Name = "TxtEstado"
        Me.TxtEstado.ReadOnly = True
        Me.TxtEstado.Size = New System.Drawing.Size(85, 20)
        Me.TxtEstado.TabIndex = 17
        Me.TxtEstado.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(7, 39)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 129
        Me.Label4.Text = "Estado"
        Me.Label4.Visible = False
        '
        'ButtonAdjuntos
        '
        Me.ButtonAdjuntos.Location = New System.Drawing.Point(293, 12)
        Me.ButtonAdjuntos.Name = "ButtonAdjuntos"
        Me.ButtonAdjuntos.Size = New System.Drawing.Size(64, 20)
        Me.ButtonAdjuntos.TabIndex = 44
        Me.ButtonAdjuntos.Text = "Adjuntos"
        Me.ButtonAdjuntos.UseVisualStyleBackColor = True
        '
        'ButtonNotas
        '
        Me.ButtonNotas.Location = New System.Drawing.Point(223, 13)
        Me.ButtonNotas.Name = "ButtonNotas"
        Me.ButtonNotas.Size = New System.Drawing.Size(64, 19)
        Me.ButtonNotas.TabIndex = 43
        Me.ButtonNotas.Text = "Notas"
        Me.ButtonNotas.UseVisualStyleBackColor = True
        '
        'ComboOrden
        '
        Me.ComboOrden.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.ComboOrden.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboOrden.FormattingEnabled = True
        Me.ComboOrden.Location = New System.Drawing.Point(48, 4)
        Me.ComboOrden.Name = "ComboOrden"
        Me.ComboOrden.Size = New System.Drawing.Size(121, 21)
        Me.ComboOrden.TabIndex = 436
        '
        'Label15
        '
        Me.Label15.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(6, 8)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(36, 13)
        Me.Label15.TabIndex = 437
        Me.Label15.Text = "Orden"
        '
        'ButtonEnviar
        '
        Me.ButtonEnviar.Location = New System.Drawing.Point(934, 12)
        Me.ButtonEnviar.Name = "ButtonEnviar"
        Me.ButtonEnviar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEnviar.TabIndex = 444
        Me.ButtonEnviar.Text = "Enviar"
        Me.ButtonEnviar.UseVisualStyleBackColor = True
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(149, 12)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(64, 20)
        Me.ButtonImprimir.TabIndex = 42
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        Me.ButtonImprimir.Visible = False
        '
        'PanelUbic
        '
        Me.PanelUbic.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelUbic.Controls.Add(Me.Label14)
        Me.PanelUbic.Controls.Add(Me.ButtonBuscar)
        Me.PanelUbic.Controls.Add(Me.txtNombreProd)
        Me.PanelUbic.Controls.Add(Me.ListBClaseN1)
        Me.PanelUbic.Controls.Add(Me.Panel2)
        Me.PanelUbic.Location = New System.Drawing.Point(7, 199)
        Me.PanelUbic.Name = "PanelUbic"
        Me.PanelUbic.Size = New System.Drawing.Size(298, 456)
        Me.PanelUbic.TabIndex = 589
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(2, -2)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(64, 13)
        Me.Label14.TabIndex = 590
        Me.Label14.Text = "Productos"
        '
        'ButtonBuscar
        '
        Me.ButtonBuscar.Location = New System.Drawing.Point(202, 11)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(69, 20)
        Me.ButtonBuscar.TabIndex = 23
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        '
        'txtNombreProd
        '
        Me.txtNombreProd.Location = New System.Drawing.Point(7, 11)
        Me.txtNombreProd.Name = "txtNombreProd"
        Me.txtNombreProd.Size = New System.Drawing.Size(182, 20)
        Me.txtNombreProd.TabIndex = 22
        '
        'ListBClaseN1
        '
        Me.ListBClaseN1.FormattingEnabled = True
        Me.ListBClaseN1.Location = New System.Drawing.Point(7, 37)
        Me.ListBClaseN1.Name = "ListBClaseN1"
        Me.ListBClaseN1.Size = New System.Drawing.Size(272, 108)
        Me.ListBClaseN1.TabIndex = 24
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.TxtIdRec)
        Me.Panel2.Controls.Add(Me.txtFechaEntrega)
        Me.Panel2.Controls.Add(Me.Label31)
        Me.Panel2.Controls.Add(Me.Label30)
        Me.Panel2.Controls.Add(Me.PanelTextoExtra)
        Me.Panel2.Controls.Add(Me.TxtDescuento)
        Me.Panel2.Controls.Add(Me.Label26)
        Me.Panel2.Controls.Add(Me.TxtDirAsignada)
        Me.Panel2.Controls.Add(Me.Label25)
        Me.Panel2.Controls.Add(Me.TxtNroRol)
        Me.Panel2.Controls.Add(Me.Label24)
        Me.Panel2.Controls.Add(Me.CboBloqueo)
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.txtConstruido)
        Me.Panel2.Controls.Add(Me.txtTerreno)
        Me.Panel2.Controls.Add(Me.Label18)
        Me.Panel2.Controls.Add(Me.Cod_ProyGrilla)
        Me.Panel2.Controls.Add(Me.CodIdProyDet)
        Me.Panel2.Controls.Add(Me.btnNuevoProyDet)
        Me.Panel2.Controls.Add(Me.txtUbicacion)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.txtPrecio)
        Me.Panel2.Controls.Add(Me.TxtUnidad)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.TxtNombre)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.ButtonConBorrar)
        Me.Panel2.Controls.Add(Me.Grabar_Producto)
        Me.Panel2.Controls.Add(Me.ButtonConEditar)
        Me.Panel2.Controls.Add(Me.LstCamposExtras)
        Me.Panel2.Controls.Add(Me.TxtIdProyDetalle)
        Me.Panel2.Location = New System.Drawing.Point(7, 147)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(284, 355)
        Me.Panel2.TabIndex = 591
        '
        'TxtIdRec
        '
        Me.TxtIdRec.Location = New System.Drawing.Point(87, 36)
        Me.TxtIdRec.MaxLength = 10
        Me.TxtIdRec.Name = "TxtIdRec"
        Me.TxtIdRec.ReadOnly = True
        Me.TxtIdRec.Size = New System.Drawing.Size(66, 20)
        Me.TxtIdRec.TabIndex = 29
        '
        'txtFechaEntrega
        '
        Me.txtFechaEntrega.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtFechaEntrega.Location = New System.Drawing.Point(196, 169)
        Me.txtFechaEntrega.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.txtFechaEntrega.Name = "txtFechaEntrega"
        Me.txtFechaEntrega.Size = New System.Drawing.Size(80, 20)
        Me.txtFechaEntrega.TabIndex = 44
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(130, 173)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(65, 13)
        Me.Label31.TabIndex = 631
        Me.Label31.Text = "Fec.Entrega"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(161, 80)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(38, 13)
        Me.Label30.TabIndex = 629
        Me.Label30.Text = "Dscto."
        '
        'PanelTextoExtra
        '
        Me.PanelTextoExtra.Controls.Add(Me.TxtTexto4)
        Me.PanelTextoExtra.Controls.Add(Me.TxtTexto3)
        Me.PanelTextoExtra.Controls.Add(Me.TxtTexto2)
        Me.PanelTextoExtra.Controls.Add(Me.TxtTexto1)
        Me.PanelTextoExtra.Controls.Add(Me.LblTexto4)
        Me.PanelTextoExtra.Controls.Add(Me.LblTexto3)
        Me.PanelTextoExtra.Controls.Add(Me.LblTexto2)
        Me.PanelTextoExtra.Controls.Add(Me.LblTexto1)
        Me.PanelTextoExtra.Location = New System.Drawing.Point(3, 191)
        Me.PanelTextoExtra.Name = "PanelTextoExtra"
        Me.PanelTextoExtra.Size = New System.Drawing.Size(276, 94)
        Me.PanelTextoExtra.TabIndex = 627
        '
        'TxtTexto4
        '
        Me.TxtTexto4.Location = New System.Drawing.Point(84, 68)
        Me.TxtTexto4.MaxLength = 20
        Me.TxtTexto4.Name = "TxtTexto4"
        Me.TxtTexto4.Size = New System.Drawing.Size(187, 20)
        Me.TxtTexto4.TabIndex = 48
        '
        'TxtTexto3
        '
        Me.TxtTexto3.Location = New System.Drawing.Point(84, 46)
        Me.TxtTexto3.MaxLength = 20
        Me.TxtTexto3.Name = "TxtTexto3"
        Me.TxtTexto3.Size = New System.Drawing.Size(187, 20)
        Me.TxtTexto3.TabIndex = 47
        '
        'TxtTexto2
        '
        Me.TxtTexto2.Location = New System.Drawing.Point(84, 25)
        Me.TxtTexto2.MaxLength = 20
        Me.TxtTexto2.Name = "TxtTexto2"
        Me.TxtTexto2.Size = New System.Drawing.Size(187, 20)
        Me.TxtTexto2.TabIndex = 46
        '
        'TxtTexto1
        '
        Me.TxtTexto1.Location = New System.Drawing.Point(84, 4)
        Me.TxtTexto1.MaxLength = 20
        Me.TxtTexto1.Name = "TxtTexto1"
        Me.TxtTexto1.Size = New System.Drawing.Size(187, 20)
        Me.TxtTexto1.TabIndex = 45
        '
        'LblTexto4
        '
        Me.LblTexto4.AutoSize = True
        Me.LblTexto4.Location = New System.Drawing.Point(2, 72)
        Me.LblTexto4.Name = "LblTexto4"
        Me.LblTexto4.Size = New System.Drawing.Size(54, 13)
        Me.LblTexto4.TabIndex = 626
        Me.LblTexto4.Text = "LblTexto4"
        '
        'LblTexto3
        '
        Me.LblTexto3.AutoSize = True
        Me.LblTexto3.Location = New System.Drawing.Point(2, 50)
        Me.LblTexto3.Name = "LblTexto3"
        Me.LblTexto3.Size = New System.Drawing.Size(54, 13)
        Me.LblTexto3.TabIndex = 625
        Me.LblTexto3.Text = "LblTexto3"
        '
        'LblTexto2
        '
        Me.LblTexto2.AutoSize = True
        Me.LblTexto2.Location = New System.Drawing.Point(2, 29)
        Me.LblTexto2.Name = "LblTexto2"
        Me.LblTexto2.Size = New System.Drawing.Size(54, 13)
        Me.LblTexto2.TabIndex = 624
        Me.LblTexto2.Text = "LblTexto2"
        '
        'LblTexto1
        '
        Me.LblTexto1.AutoSize = True
        Me.LblTexto1.Location = New System.Drawing.Point(2, 8)
        Me.LblTexto1.Name = "LblTexto1"
        Me.LblTexto1.Size = New System.Drawing.Size(54, 13)
        Me.LblTexto1.TabIndex = 623
        Me.LblTexto1.Text = "LblTexto1"
        '
        'TxtDescuento
        '
        Me.TxtDescuento.Location = New System.Drawing.Point(209, 78)
        Me.TxtDescuento.Name = "TxtDescuento"
        Me.TxtDescuento.Size = New System.Drawing.Size(66, 20)
        Me.TxtDescuento.TabIndex = 34
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(5, 145)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(52, 13)
        Me.Label26.TabIndex = 626
        Me.Label26.Text = "Direccion"
        '
        'TxtDirAsignada
        '
        Me.TxtDirAsignada.Location = New System.Drawing.Point(87, 143)
        Me.TxtDirAsignada.MaxLength = 200
        Me.TxtDirAsignada.Name = "TxtDirAsignada"
        Me.TxtDirAsignada.Size = New System.Drawing.Size(189, 20)
        Me.TxtDirAsignada.TabIndex = 39
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(5, 122)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(23, 13)
        Me.Label25.TabIndex = 624
        Me.Label25.Text = "Rol"
        '
        'TxtNroRol
        '
        Me.TxtNroRol.Location = New System.Drawing.Point(87, 120)
        Me.TxtNroRol.MaxLength = 20
        Me.TxtNroRol.Name = "TxtNroRol"
        Me.TxtNroRol.Size = New System.Drawing.Size(66, 20)
        Me.TxtNroRol.TabIndex = 38
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(5, 173)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(58, 13)
        Me.Label24.TabIndex = 622
        Me.Label24.Text = "Bloqueada"
        '
        'CboBloqueo
        '
        Me.CboBloqueo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboBloqueo.FormattingEnabled = True
        Me.CboBloqueo.Location = New System.Drawing.Point(87, 168)
        Me.CboBloqueo.Name = "CboBloqueo"
        Me.CboBloqueo.Size = New System.Drawing.Size(41, 21)
        Me.CboBloqueo.TabIndex = 40
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(152, 123)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(57, 13)
        Me.Label19.TabIndex = 620
        Me.Label19.Text = "Construido"
        '
        'txtConstruido
        '
        Me.txtConstruido.Location = New System.Drawing.Point(209, 120)
        Me.txtConstruido.MaxLength = 20
        Me.txtConstruido.Name = "txtConstruido"
        Me.txtConstruido.Size = New System.Drawing.Size(66, 20)
        Me.txtConstruido.TabIndex = 37
        '
        'txtTerreno
        '
        Me.txtTerreno.Location = New System.Drawing.Point(209, 99)
        Me.txtTerreno.MaxLength = 20
        Me.txtTerreno.Name = "txtTerreno"
        Me.txtTerreno.Size = New System.Drawing.Size(66, 20)
        Me.txtTerreno.TabIndex = 36
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(161, 101)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(43, 13)
        Me.Label18.TabIndex = 617
        Me.Label18.Text = "Terraza"
        '
        'Cod_ProyGrilla
        '
        Me.Cod_ProyGrilla.AutoSize = True
        Me.Cod_ProyGrilla.Location = New System.Drawing.Point(154, 26)
        Me.Cod_ProyGrilla.Name = "Cod_ProyGrilla"
        Me.Cod_ProyGrilla.Size = New System.Drawing.Size(76, 13)
        Me.Cod_ProyGrilla.TabIndex = 616
        Me.Cod_ProyGrilla.Text = "Cod_ProyGrilla"
        Me.Cod_ProyGrilla.Visible = False
        '
        'CodIdProyDet
        '
        Me.CodIdProyDet.AutoSize = True
        Me.CodIdProyDet.Location = New System.Drawing.Point(52, 26)
        Me.CodIdProyDet.Name = "CodIdProyDet"
        Me.CodIdProyDet.Size = New System.Drawing.Size(84, 13)
        Me.CodIdProyDet.TabIndex = 615
        Me.CodIdProyDet.Text = "Codigo_ProyDet"
        Me.CodIdProyDet.Visible = False
        '
        'btnNuevoProyDet
        '
        Me.btnNuevoProyDet.Location = New System.Drawing.Point(3, 3)
        Me.btnNuevoProyDet.Name = "btnNuevoProyDet"
        Me.btnNuevoProyDet.Size = New System.Drawing.Size(64, 20)
        Me.btnNuevoProyDet.TabIndex = 25
        Me.btnNuevoProyDet.Text = "Nuevo"
        Me.btnNuevoProyDet.UseVisualStyleBackColor = True
        '
        'txtUbicacion
        '
        Me.txtUbicacion.Location = New System.Drawing.Point(87, 99)
        Me.txtUbicacion.Name = "txtUbicacion"
        Me.txtUbicacion.Size = New System.Drawing.Size(66, 20)
        Me.txtUbicacion.TabIndex = 35
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(4, 101)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(55, 13)
        Me.Label6.TabIndex = 612
        Me.Label6.Text = "Ubicación"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(4, 80)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(37, 13)
        Me.Label5.TabIndex = 610
        Me.Label5.Text = "Precio"
        '
        'txtPrecio
        '
        Me.txtPrecio.Location = New System.Drawing.Point(87, 78)
        Me.txtPrecio.Name = "txtPrecio"
        Me.txtPrecio.Size = New System.Drawing.Size(66, 20)
        Me.txtPrecio.TabIndex = 33
        '
        'TxtUnidad
        '
        Me.TxtUnidad.Location = New System.Drawing.Point(200, 34)
        Me.TxtUnidad.MaxLength = 10
        Me.TxtUnidad.Name = "TxtUnidad"
        Me.TxtUnidad.ReadOnly = True
        Me.TxtUnidad.Size = New System.Drawing.Size(65, 20)
        Me.TxtUnidad.TabIndex = 31
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(146, 36)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(41, 13)
        Me.Label7.TabIndex = 608
        Me.Label7.Text = "Unidad"
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(87, 56)
        Me.TxtNombre.MaxLength = 30
        Me.TxtNombre.Multiline = True
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.ReadOnly = True
        Me.TxtNombre.Size = New System.Drawing.Size(189, 20)
        Me.TxtNombre.TabIndex = 32
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(4, 58)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(44, 13)
        Me.Label8.TabIndex = 606
        Me.Label8.Text = "Nombre"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(4, 36)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(40, 13)
        Me.Label9.TabIndex = 605
        Me.Label9.Text = "Codigo"
        '
        'Grabar_Producto
        '
        Me.Grabar_Producto.Location = New System.Drawing.Point(70, 3)
        Me.Grabar_Producto.Name = "Grabar_Producto"
        Me.Grabar_Producto.Size = New System.Drawing.Size(58, 20)
        Me.Grabar_Producto.TabIndex = 26
        Me.Grabar_Producto.Text = "Grabar"
        Me.Grabar_Producto.UseVisualStyleBackColor = True
        '
        'LstCamposExtras
        '
        Me.LstCamposExtras.FormattingEnabled = True
        Me.LstCamposExtras.Location = New System.Drawing.Point(4, 3)
        Me.LstCamposExtras.Name = "LstCamposExtras"
        Me.LstCamposExtras.Size = New System.Drawing.Size(57, 95)
        Me.LstCamposExtras.TabIndex = 630
        Me.LstCamposExtras.Visible = False
        '
        'TxtIdProyDetalle
        '
        Me.TxtIdProyDetalle.Location = New System.Drawing.Point(77, 36)
        Me.TxtIdProyDetalle.MaxLength = 10
        Me.TxtIdProyDetalle.Name = "TxtIdProyDetalle"
        Me.TxtIdProyDetalle.ReadOnly = True
        Me.TxtIdProyDetalle.Size = New System.Drawing.Size(58, 20)
        Me.TxtIdProyDetalle.TabIndex = 30
        Me.TxtIdProyDetalle.Visible = False
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.TabControl1)
        Me.Panel3.Controls.Add(Me.Panel5)
        Me.Panel3.Controls.Add(Me.PanelDireccion)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Controls.Add(Me.DGVParametros)
        Me.Panel3.Location = New System.Drawing.Point(311, 199)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1046, 560)
        Me.Panel3.TabIndex = 605
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(8, 123)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1028, 391)
        Me.TabControl1.TabIndex = 594
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.cmbListaPrecios)
        Me.TabPage1.Controls.Add(Me.ButtonExportarDetalleProyecto)
        Me.TabPage1.Controls.Add(Me.Label33)
        Me.TabPage1.Controls.Add(Me.ButtonAplicarLista)
        Me.TabPage1.Controls.Add(Me.DGVContactos)
        Me.TabPage1.Controls.Add(Me.ButtonImportaDetalleProyecto)
        Me.TabPage1.Controls.Add(Me.Grilla1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1020, 365)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Detalle de Proyecto"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'cmbListaPrecios
        '
        Me.cmbListaPrecios.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbListaPrecios.FormattingEnabled = True
        Me.cmbListaPrecios.Location = New System.Drawing.Point(298, 5)
        Me.cmbListaPrecios.Name = "cmbListaPrecios"
        Me.cmbListaPrecios.Size = New System.Drawing.Size(250, 21)
        Me.cmbListaPrecios.TabIndex = 621
        '
        'ButtonExportarDetalleProyecto
        '
        Me.ButtonExportarDetalleProyecto.Location = New System.Drawing.Point(749, 5)
        Me.ButtonExportarDetalleProyecto.Name = "ButtonExportarDetalleProyecto"
        Me.ButtonExportarDetalleProyecto.Size = New System.Drawing.Size(79, 20)
        Me.ButtonExportarDetalleProyecto.TabIndex = 620
        Me.ButtonExportarDetalleProyecto.Text = "Exportar"
        Me.ButtonExportarDetalleProyecto.UseVisualStyleBackColor = True
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(197, 9)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(101, 13)
        Me.Label33.TabIndex = 618
        Me.Label33.Text = "Ver Lista de Precios"
        '
        'ButtonAplicarLista
        '
        Me.ButtonAplicarLista.Location = New System.Drawing.Point(560, 5)
        Me.ButtonAplicarLista.Name = "ButtonAplicarLista"
        Me.ButtonAplicarLista.Size = New System.Drawing.Size(180, 20)
        Me.ButtonAplicarLista.TabIndex = 594
        Me.ButtonAplicarLista.Text = "Aplicar Lista de Precios"
        Me.ButtonAplicarLista.UseVisualStyleBackColor = True
        '
        'DGVContactos
        '
        Me.DGVContactos.AllowUserToAddRows = False
        Me.DGVContactos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVContactos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVContactos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGVContactos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVContactos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdProyDet, Me.IdProy, Me.CodProd, Me.NombreProd, Me.UniProd, Me.Terreno, Me.Construido, Me.Precio, Me.Descuento, Me.Ubicacion, Me.Bloqueado, Me.Cotizado, Me.Reserva, Me.Promesa, Me.Escritura, Me.IdReserva, Me.IdPromesa, Me.IdEscritura, Me.idrec, Me.Rol, Me.Direccion, Me.CampoTexto1, Me.NombreNivel1, Me.NombreNivel2, Me.NombreNivel3, Me.NombreNivel4, Me.CampoTexto2, Me.CampoTexto3, Me.CampoTexto4, Me.FechaEntrega})
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVContactos.DefaultCellStyle = DataGridViewCellStyle4
        Me.DGVContactos.Location = New System.Drawing.Point(3, 32)
        Me.DGVContactos.Name = "DGVContactos"
        Me.DGVContactos.ReadOnly = True
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVContactos.RowHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.DGVContactos.RowHeadersWidth = 10
        Me.DGVContactos.Size = New System.Drawing.Size(1015, 252)
        Me.DGVContactos.TabIndex = 40
        '
        'IdProyDet
        '
        Me.IdProyDet.DataPropertyName = "IdProyDet"
        Me.IdProyDet.HeaderText = "Cod ProyDet"
        Me.IdProyDet.Name = "IdProyDet"
        Me.IdProyDet.ReadOnly = True
        Me.IdProyDet.Visible = False
        Me.IdProyDet.Width = 60
        '
        'IdProy
        '
        Me.IdProy.DataPropertyName = "IdProy"
        Me.IdProy.FillWeight = 300.0!
        Me.IdProy.HeaderText = "Id Proyecto"
        Me.IdProy.Name = "IdProy"
        Me.IdProy.ReadOnly = True
        Me.IdProy.Visible = False
        Me.IdProy.Width = 300
        '
        'CodProd
        '
        Me.CodProd.DataPropertyName = "CodProd"
        Me.CodProd.FillWeight = 65.0!
        Me.CodProd.HeaderText = "Codigo"
        Me.CodProd.Name = "CodProd"
        Me.CodProd.ReadOnly = True
        Me.CodProd.Width = 50
        '
        'NombreProd
        '
        Me.NombreProd.DataPropertyName = "NombreProd"
        Me.NombreProd.FillWeight = 65.0!
        Me.NombreProd.HeaderText = "Nombre Producto"
        Me.NombreProd.Name = "NombreProd"
        Me.NombreProd.ReadOnly = True
        Me.NombreProd.Width = 200
        '
        'UniProd
        '
        Me.UniProd.DataPropertyName = "UniProd"
        Me.UniProd.HeaderText = "Unidad"
        Me.UniProd.Name = "UniProd"
        Me.UniProd.ReadOnly = True
        Me.UniProd.Width = 95
        '
        'Terreno
        '
        Me.Terreno.DataPropertyName = "MtTerreno"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Terreno.DefaultCellStyle = DataGridViewCellStyle5
        Me.Terreno.HeaderText = "Mt.Terreno"
        Me.Terreno.Name = "Terreno"
        Me.Terreno.ReadOnly = True
        Me.Terreno.Width = 80
        '
        'Construido
        '
        Me.Construido.DataPropertyName = "MtConstruido"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Construido.DefaultCellStyle = DataGridViewCellStyle6
        Me.Construido.HeaderText = "Mt. Construido"
        Me.Construido.Name = "Construido"
        Me.Construido.ReadOnly = True
        Me.Construido.Width = 98
        '
        'Precio
        '
        Me.Precio.DataPropertyName = "Precio"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "n2"
        Me.Precio.DefaultCellStyle = DataGridViewCellStyle7
        Me.Precio.HeaderText = "Precio"
        Me.Precio.Name = "Precio"
        Me.Precio.ReadOnly = True
        '
        'Descuento
        '
        Me.Descuento.DataPropertyName = "Descuento"
        Me.Descuento.HeaderText = "Descuento"
        Me.Descuento.Name = "Descuento"
        Me.Descuento.ReadOnly = True
        Me.Descuento.Width = 60
        '
        'Ubicacion
        '
        Me.Ubicacion.DataPropertyName = "Ubicacion"
        Me.Ubicacion.HeaderText = "Ubicacion"
        Me.Ubicacion.Name = "Ubicacion"
        Me.Ubicacion.ReadOnly = True
        Me.Ubicacion.Width = 85
        '
        'Bloqueado
        '
        Me.Bloqueado.DataPropertyName = "Bloqueado"
        Me.Bloqueado.FillWeight = 60.0!
        Me.Bloqueado.HeaderText = "Bloqueado"
        Me.Bloqueado.Name = "Bloqueado"
        Me.Bloqueado.ReadOnly = True
        Me.Bloqueado.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Bloqueado.Width = 60
        '
        'Cotizado
        '
        Me.Cotizado.DataPropertyName = "CantCotiza"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cotizado.DefaultCellStyle = DataGridViewCellStyle8
        Me.Cotizado.FillWeight = 80.0!
        Me.Cotizado.HeaderText = "Cotizado"
        Me.Cotizado.Name = "Cotizado"
        Me.Cotizado.ReadOnly = True
        Me.Cotizado.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Cotizado.Width = 55
        '
        'Reserva
        '
        Me.Reserva.DataPropertyName = "ReservaSN"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Reserva.DefaultCellStyle = DataGridViewCellStyle9
        Me.Reserva.FillWeight = 80.0!
        Me.Reserva.HeaderText = "Reserva"
        Me.Reserva.Name = "Reserva"
        Me.Reserva.ReadOnly = True
        Me.Reserva.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Reserva.Width = 55
        '
        'Promesa
        '
        Me.Promesa.DataPropertyName = "PromesaSN"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Promesa.DefaultCellStyle = DataGridViewCellStyle10
        Me.Promesa.FillWeight = 80.0!
        Me.Promesa.HeaderText = "Promesa"
        Me.Promesa.Name = "Promesa"
        Me.Promesa.ReadOnly = True
        Me.Promesa.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Promesa.Width = 56
        '
        'Escritura
        '
        Me.Escritura.DataPropertyName = "EscrituraSN"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Escritura.DefaultCellStyle = DataGridViewCellStyle11
        Me.Escritura.FillWeight = 80.0!
        Me.Escritura.HeaderText = "Escritura"
        Me.Escritura.Name = "Escritura"
        Me.Escritura.ReadOnly = True
        Me.Escritura.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Escritura.Width = 56
        '
        'IdReserva
        '
        Me.IdReserva.DataPropertyName = "IdReserva"
        Me.IdReserva.HeaderText = "IdReserva"
        Me.IdReserva.Name = "IdReserva"
        Me.IdReserva.ReadOnly = True
        Me.IdReserva.Visible = False
        '
        'IdPromesa
        '
        Me.IdPromesa.DataPropertyName = "IdPromesa"
        Me.IdPromesa.HeaderText = "IdPromesa"
        Me.IdPromesa.Name = "IdPromesa"
        Me.IdPromesa.ReadOnly = True
        Me.IdPromesa.Visible = False
        '
        'IdEscritura
        '
        Me.IdEscritura.DataPropertyName = "IdEscritura"
        Me.IdEscritura.HeaderText = "IdEscritura"
        Me.IdEscritura.Name = "IdEscritura"
        Me.IdEscritura.ReadOnly = True
        Me.IdEscritura.Visible = False
        '
        'idrec
        '
        Me.idrec.DataPropertyName = "idrec"
        Me.idrec.HeaderText = "idrec"
        Me.idrec.Name = "idrec"
        Me.idrec.ReadOnly = True
        Me.idrec.Width = 50
        '
        'Rol
        '
        Me.Rol.DataPropertyName = "Rol"
        Me.Rol.HeaderText = "Rol"
        Me.Rol.Name = "Rol"
        Me.Rol.ReadOnly = True
        '
        'Direccion
        '
        Me.Direccion.DataPropertyName = "Direccion"
        Me.Direccion.HeaderText = "Direccion"
        Me.Direccion.Name = "Direccion"
        Me.Direccion.ReadOnly = True
        '
        'CampoTexto1
        '
        Me.CampoTexto1.DataPropertyName = "CampoTexto1"
        Me.CampoTexto1.HeaderText = "CampoTexto1"
        Me.CampoTexto1.Name = "CampoTexto1"
        Me.CampoTexto1.ReadOnly = True
        '
        'NombreNivel1
        '
        Me.NombreNivel1.DataPropertyName = "NombreNivel1"
        Me.NombreNivel1.HeaderText = "NombreNivel1"
        Me.NombreNivel1.Name = "NombreNivel1"
        Me.NombreNivel1.ReadOnly = True
        Me.NombreNivel1.Visible = False
        '
        'NombreNivel2
        '
        Me.NombreNivel2.DataPropertyName = "NombreNivel2"
        Me.NombreNivel2.HeaderText = "NombreNivel2"
        Me.NombreNivel2.Name = "NombreNivel2"
        Me.NombreNivel2.ReadOnly = True
        Me.NombreNivel2.Visible = False
        '
        'NombreNivel3
        '
        Me.NombreNivel3.DataPropertyName = "NombreNivel3"
        Me.NombreNivel3.HeaderText = "NombreNivel3"
        Me.NombreNivel3.Name = "NombreNivel3"
        Me.NombreNivel3.ReadOnly = True
        Me.NombreNivel3.Visible = False
        '
        'NombreNivel4
        '
        Me.NombreNivel4.DataPropertyName = "NombreNivel4"
        Me.NombreNivel4.HeaderText = "NombreNivel4"
        Me.NombreNivel4.Name = "NombreNivel4"
        Me.NombreNivel4.ReadOnly = True
        Me.NombreNivel4.Visible = False
        '
        'CampoTexto2
        '
        Me.CampoTexto2.DataPropertyName = "CampoTexto2"
        Me.CampoTexto2.HeaderText = "CampoTexto2"
        Me.CampoTexto2.Name = "CampoTexto2"
        Me.CampoTexto2.ReadOnly = True
        '
        'CampoTexto3
        '
        Me.CampoTexto3.DataPropertyName = "CampoTexto3"
        Me.CampoTexto3.HeaderText = "CampoTexto3"
        Me.CampoTexto3.Name = "CampoTexto3"
        Me.CampoTexto3.ReadOnly = True
        '
        'CampoTexto4
        '
        Me.CampoTexto4.DataPropertyName = "CampoTexto4"
        Me.CampoTexto4.HeaderText = "CampoTexto4"
        Me.CampoTexto4.Name = "CampoTexto4"
        Me.CampoTexto4.ReadOnly = True
        '
        'FechaEntrega
        '
        Me.FechaEntrega.DataPropertyName = "FechaEntrega"
        Me.FechaEntrega.HeaderText = "Fecha Entrega"
        Me.FechaEntrega.Name = "FechaEntrega"
        Me.FechaEntrega.ReadOnly = True
        '
        'ButtonImportaDetalleProyecto
        '
        Me.ButtonImportaDetalleProyecto.Location = New System.Drawing.Point(11, 5)
        Me.ButtonImportaDetalleProyecto.Name = "ButtonImportaDetalleProyecto"
        Me.ButtonImportaDetalleProyecto.Size = New System.Drawing.Size(180, 20)
        Me.ButtonImportaDetalleProyecto.TabIndex = 594
        Me.ButtonImportaDetalleProyecto.Text = "Importar Detalle de Proyecto"
        Me.ButtonImportaDetalleProyecto.UseVisualStyleBackColor = True
        '
        'Grilla1
        '
        Me.Grilla1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance28.BackColor = System.Drawing.SystemColors.Window
        Appearance28.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.Grilla1.DisplayLayout.Appearance = Appearance28
        Me.Grilla1.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.Grilla1.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.[Solid]
        Me.Grilla1.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[True]
        Appearance29.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance29.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance29.BorderColor = System.Drawing.SystemColors.Window
        Me.Grilla1.DisplayLayout.GroupByBox.Appearance = Appearance29
        Appearance30.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Grilla1.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance30
        Me.Grilla1.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.[Solid]
        Me.Grilla1.DisplayLayout.GroupByBox.Prompt = "Arrastre una columna hacia acá para agrupar con respecto a esa columna..."
        Appearance31.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance31.BackColor2 = System.Drawing.SystemColors.Control
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance31.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Grilla1.DisplayLayout.GroupByBox.PromptAppearance = Appearance31
        Me.Grilla1.DisplayLayout.MaxColScrollRegions = 1
        Me.Grilla1.DisplayLayout.MaxRowScrollRegions = 1
        Appearance32.BackColor = System.Drawing.SystemColors.Window
        Appearance32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Grilla1.DisplayLayout.Override.ActiveCellAppearance = Appearance32
        Appearance33.BackColor = System.Drawing.SystemColors.Highlight
        Appearance33.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Grilla1.DisplayLayout.Override.ActiveRowAppearance = Appearance33
        Me.Grilla1.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.[Free]
        Me.Grilla1.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        Me.Grilla1.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.Grilla1.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance34.BackColor = System.Drawing.SystemColors.Window
        Me.Grilla1.DisplayLayout.Override.CardAreaAppearance = Appearance34
        Appearance35.BorderColor = System.Drawing.Color.Silver
        Appearance35.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.Grilla1.DisplayLayout.Override.CellAppearance = Appearance35
        Me.Grilla1.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.Grilla1.DisplayLayout.Override.CellPadding = 0
        Appearance36.BackColor = System.Drawing.SystemColors.Control
        Appearance36.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance36.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance36.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance36.BorderColor = System.Drawing.SystemColors.Window
        Me.Grilla1.DisplayLayout.Override.GroupByRowAppearance = Appearance36
        Appearance37.TextHAlignAsString = "Left"
        Me.Grilla1.DisplayLayout.Override.HeaderAppearance = Appearance37
        Me.Grilla1.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.Grilla1.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance38.BackColor = System.Drawing.SystemColors.Window
        Appearance38.BorderColor = System.Drawing.Color.Silver
        Me.Grilla1.DisplayLayout.Override.RowAppearance = Appearance38
        Me.Grilla1.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Appearance39.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Grilla1.DisplayLayout.Override.TemplateAddRowAppearance = Appearance39
        Me.Grilla1.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.Grilla1.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.Grilla1.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.Grilla1.Location = New System.Drawing.Point(3, 153)
        Me.Grilla1.Name = "Grilla1"
        Me.Grilla1.Size = New System.Drawing.Size(427, 91)
        Me.Grilla1.TabIndex = 641
        Me.Grilla1.Text = "Grilla1"
        Me.Grilla1.Visible = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.ButtonConsultaListaPrecios)
        Me.TabPage2.Controls.Add(Me.cmbListaPreciosActual)
        Me.TabPage2.Controls.Add(Me.ButtonEliminarListaPrecio)
        Me.TabPage2.Controls.Add(Me.ButtonExportarListaPrecio)
        Me.TabPage2.Controls.Add(Me.DGVDetalle)
        Me.TabPage2.Controls.Add(Me.Label32)
        Me.TabPage2.Controls.Add(Me.ButtonImportaListaPrecios)
        Me.TabPage2.Controls.Add(Me.Grilla)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1020, 365)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Listas de Precios"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'ButtonConsultaListaPrecios
        '
        Me.ButtonConsultaListaPrecios.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonConsultaListaPrecios.Location = New System.Drawing.Point(586, 5)
        Me.ButtonConsultaListaPrecios.Name = "ButtonConsultaListaPrecios"
        Me.ButtonConsultaListaPrecios.Size = New System.Drawing.Size(18, 19)
        Me.ButtonConsultaListaPrecios.TabIndex = 621
        Me.ButtonConsultaListaPrecios.Text = "?"
        Me.ButtonConsultaListaPrecios.UseVisualStyleBackColor = True
        Me.ButtonConsultaListaPrecios.Visible = False
        '
        'cmbListaPreciosActual
        '
        Me.cmbListaPreciosActual.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbListaPreciosActual.FormattingEnabled = True
        Me.cmbListaPreciosActual.Location = New System.Drawing.Point(330, 5)
        Me.cmbListaPreciosActual.Name = "cmbListaPreciosActual"
        Me.cmbListaPreciosActual.Size = New System.Drawing.Size(250, 21)
        Me.cmbListaPreciosActual.TabIndex = 620
        '
        'ButtonEliminarListaPrecio
        '
        Me.ButtonEliminarListaPrecio.Location = New System.Drawing.Point(769, 5)
        Me.ButtonEliminarListaPrecio.Name = "ButtonEliminarListaPrecio"
        Me.ButtonEliminarListaPrecio.Size = New System.Drawing.Size(80, 20)
        Me.ButtonEliminarListaPrecio.TabIndex = 619
        Me.ButtonEliminarListaPrecio.Text = "Eliminar"
        Me.ButtonEliminarListaPrecio.UseVisualStyleBackColor = True
        '
        'ButtonExportarListaPrecio
        '
        Me.ButtonExportarListaPrecio.Location = New System.Drawing.Point(684, 5)
        Me.ButtonExportarListaPrecio.Name = "ButtonExportarListaPrecio"
        Me.ButtonExportarListaPrecio.Size = New System.Drawing.Size(79, 20)
        Me.ButtonExportarListaPrecio.TabIndex = 618
        Me.ButtonExportarListaPrecio.Text = "Exportar"
        Me.ButtonExportarListaPrecio.UseVisualStyleBackColor = True
        '
        'DGVDetalle
        '
        Me.DGVDetalle.AllowUserToAddRows = False
        Me.DGVDetalle.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVDetalle.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVDetalle.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.DGVDetalle.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVDetalle.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdCab, Me.IdDet, Me.IdProyDet1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.PrecioLista, Me.DescuentoLista})
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVDetalle.DefaultCellStyle = DataGridViewCellStyle15
        Me.DGVDetalle.Location = New System.Drawing.Point(7, 30)
        Me.DGVDetalle.Name = "DGVDetalle"
        Me.DGVDetalle.ReadOnly = True
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVDetalle.RowHeadersDefaultCellStyle = DataGridViewCellStyle19
        Me.DGVDetalle.RowHeadersWidth = 10
        Me.DGVDetalle.Size = New System.Drawing.Size(861, 281)
        Me.DGVDetalle.TabIndex = 617
        '
        'IdCab
        '
        Me.IdCab.DataPropertyName = "IdCab"
        Me.IdCab.HeaderText = "IdCab"
        Me.IdCab.Name = "IdCab"
        Me.IdCab.ReadOnly = True
        Me.IdCab.Visible = False
        '
        'IdDet
        '
        Me.IdDet.DataPropertyName = "IdDet"
        Me.IdDet.HeaderText = "IdDet"
        Me.IdDet.Name = "IdDet"
        Me.IdDet.ReadOnly = True
        Me.IdDet.Visible = False
        '
        'IdProyDet1
        '
        Me.IdProyDet1.DataPropertyName = "IdProyDet1"
        Me.IdProyDet1.HeaderText = "IdProyDet1"
        Me.IdProyDet1.Name = "IdProyDet1"
        Me.IdProyDet1.ReadOnly = True
        Me.IdProyDet1.Visible = False
        Me.IdProyDet1.Width = 50
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "CodProd"
        Me.DataGridViewTextBoxColumn2.FillWeight = 65.0!
        Me.DataGridViewTextBoxColumn2.HeaderText = "Codigo"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 50
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "NombreProd"
        Me.DataGridViewTextBoxColumn3.FillWeight = 65.0!
        Me.DataGridViewTextBoxColumn3.HeaderText = "Nombre Producto"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 200
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "UniProd"
        Me.DataGridViewTextBoxColumn4.HeaderText = "Unidad"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 95
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "MtTerreno"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle16
        Me.DataGridViewTextBoxColumn5.HeaderText = "Mt.Terreno"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 80
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "MtConstruido"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle17
        Me.DataGridViewTextBoxColumn6.HeaderText = "Mt. Construido"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 98
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "Ubicacion"
        Me.DataGridViewTextBoxColumn7.HeaderText = "Ubicacion"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Width = 85
        '
        'PrecioLista
        '
        Me.PrecioLista.DataPropertyName = "PrecioLista"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.Format = "n2"
        Me.PrecioLista.DefaultCellStyle = DataGridViewCellStyle18
        Me.PrecioLista.HeaderText = "Precio"
        Me.PrecioLista.Name = "PrecioLista"
        Me.PrecioLista.ReadOnly = True
        '
        'DescuentoLista
        '
        Me.DescuentoLista.DataPropertyName = "DescuentoLista"
        Me.DescuentoLista.HeaderText = "Descuento"
        Me.DescuentoLista.Name = "DescuentoLista"
        Me.DescuentoLista.ReadOnly = True
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(206, 9)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(101, 13)
        Me.Label32.TabIndex = 616
        Me.Label32.Text = "Ver Lista de Precios"
        '
        'ButtonImportaListaPrecios
        '
        Me.ButtonImportaListaPrecios.Location = New System.Drawing.Point(6, 5)
        Me.ButtonImportaListaPrecios.Name = "ButtonImportaListaPrecios"
        Me.ButtonImportaListaPrecios.Size = New System.Drawing.Size(180, 20)
        Me.ButtonImportaListaPrecios.TabIndex = 593
        Me.ButtonImportaListaPrecios.Text = "Importar Lista de Precios"
        Me.ButtonImportaListaPrecios.UseVisualStyleBackColor = True
        '
        'Grilla
        '
        Me.Grilla.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance40.BackColor = System.Drawing.SystemColors.Window
        Appearance40.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.Grilla.DisplayLayout.Appearance = Appearance40
        Me.Grilla.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.Grilla.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.[Solid]
        Me.Grilla.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[True]
        Appearance41.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance41.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance41.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance41.BorderColor = System.Drawing.SystemColors.Window
        Me.Grilla.DisplayLayout.GroupByBox.Appearance = Appearance41
        Appearance42.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Grilla.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance42
        Me.Grilla.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.[Solid]
        Me.Grilla.DisplayLayout.GroupByBox.Prompt = "Arrastre una columna hacia acá para agrupar con respecto a esa columna..."
        Appearance43.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance43.BackColor2 = System.Drawing.SystemColors.Control
        Appearance43.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance43.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Grilla.DisplayLayout.GroupByBox.PromptAppearance = Appearance43
        Me.Grilla.DisplayLayout.MaxColScrollRegions = 1
        Me.Grilla.DisplayLayout.MaxRowScrollRegions = 1
        Appearance44.BackColor = System.Drawing.SystemColors.Window
        Appearance44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Grilla.DisplayLayout.Override.ActiveCellAppearance = Appearance44
        Appearance45.BackColor = System.Drawing.SystemColors.Highlight
        Appearance45.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Grilla.DisplayLayout.Override.ActiveRowAppearance = Appearance45
        Me.Grilla.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.[Free]
        Me.Grilla.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        Me.Grilla.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.Grilla.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance46.BackColor = System.Drawing.SystemColors.Window
        Me.Grilla.DisplayLayout.Override.CardAreaAppearance = Appearance46
        Appearance47.BorderColor = System.Drawing.Color.Silver
        Appearance47.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.Grilla.DisplayLayout.Override.CellAppearance = Appearance47
        Me.Grilla.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.Grilla.DisplayLayout.Override.CellPadding = 0
        Appearance48.BackColor = System.Drawing.SystemColors.Control
        Appearance48.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance48.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance48.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance48.BorderColor = System.Drawing.SystemColors.Window
        Me.Grilla.DisplayLayout.Override.GroupByRowAppearance = Appearance48
        Appearance49.TextHAlignAsString = "Left"
        Me.Grilla.DisplayLayout.Override.HeaderAppearance = Appearance49
        Me.Grilla.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.Grilla.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance50.BackColor = System.Drawing.SystemColors.Window
        Appearance50.BorderColor = System.Drawing.Color.Silver
        Me.Grilla.DisplayLayout.Override.RowAppearance = Appearance50
        Me.Grilla.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Appearance51.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Grilla.DisplayLayout.Override.TemplateAddRowAppearance = Appearance51
        Me.Grilla.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.Grilla.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.Grilla.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.Grilla.Location = New System.Drawing.Point(455, 142)
        Me.Grilla.Name = "Grilla"
        Me.Grilla.Size = New System.Drawing.Size(280, 91)
        Me.Grilla.TabIndex = 640
        Me.Grilla.Text = "Grilla1"
        Me.Grilla.Visible = False
        '
        'Panel5
        '
        Me.Panel5.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.ComboOrden)
        Me.Panel5.Controls.Add(Me.Label15)
        Me.Panel5.Location = New System.Drawing.Point(82, 520)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(535, 30)
        Me.Panel5.TabIndex = 593
        '
        'Panel4
        '
        Me.Panel4.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.Label11)
        Me.Panel4.Controls.Add(Me.TxtCantidad)
        Me.Panel4.Controls.Add(Me.txtTotal)
        Me.Panel4.Controls.Add(Me.Label10)
        Me.Panel4.Location = New System.Drawing.Point(630, 520)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(336, 30)
        Me.Panel4.TabIndex = 590
        '
        'Label11
        '
        Me.Label11.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(17, 8)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(111, 13)
        Me.Label11.TabIndex = 436
        Me.Label11.Text = "Cantidad Ubicaciones"
        '
        'TxtCantidad
        '
        Me.TxtCantidad.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.TxtCantidad.Location = New System.Drawing.Point(140, 4)
        Me.TxtCantidad.Name = "TxtCantidad"
        Me.TxtCantidad.ReadOnly = True
        Me.TxtCantidad.Size = New System.Drawing.Size(51, 20)
        Me.TxtCantidad.TabIndex = 435
        '
        'txtTotal
        '
        Me.txtTotal.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.txtTotal.Location = New System.Drawing.Point(243, 4)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.ReadOnly = True
        Me.txtTotal.Size = New System.Drawing.Size(100, 20)
        Me.txtTotal.TabIndex = 437
        '
        'Label10
        '
        Me.Label10.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(197, 7)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(31, 13)
        Me.Label10.TabIndex = 438
        Me.Label10.Text = "Total"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.TxtEstado)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.TxtEstadoAprobado)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.ButtonAprobado)
        Me.Panel1.Controls.Add(Me.ButtonEstado)
        Me.Panel1.Location = New System.Drawing.Point(1161, 48)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(180, 65)
        Me.Panel1.TabIndex = 606
        '
        'TxtNotas
        '
        Me.TxtNotas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtNotas.Location = New System.Drawing.Point(1161, 128)
        Me.TxtNotas.MaxLength = 100
        Me.TxtNotas.Multiline = True
        Me.TxtNotas.Name = "TxtNotas"
        Me.TxtNotas.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TxtNotas.Size = New System.Drawing.Size(206, 65)
        Me.TxtNotas.TabIndex = 607
        Me.TxtNotas.Tag = "8"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(1163, 114)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(35, 13)
        Me.Label23.TabIndex = 608
        Me.Label23.Text = "Notas"
        '
        'ButtonAprobadores
        '
        Me.ButtonAprobadores.Location = New System.Drawing.Point(367, 12)
        Me.ButtonAprobadores.Name = "ButtonAprobadores"
        Me.ButtonAprobadores.Size = New System.Drawing.Size(91, 20)
        Me.ButtonAprobadores.TabIndex = 21
        Me.ButtonAprobadores.Text = "Aprobadores"
        Me.ButtonAprobadores.UseVisualStyleBackColor = True
        '
        'ButtonParametrosAdic
        '
        Me.ButtonParametrosAdic.Location = New System.Drawing.Point(687, 11)
        Me.ButtonParametrosAdic.Name = "ButtonParametrosAdic"
        Me.ButtonParametrosAdic.Size = New System.Drawing.Size(125, 20)
        Me.ButtonParametrosAdic.TabIndex = 616
        Me.ButtonParametrosAdic.Text = "Parametros Adicionales"
        Me.ButtonParametrosAdic.UseVisualStyleBackColor = True
        '
        'SaveFile
        '
        Me.SaveFile.Filter = "Archivos Excel |*.xls"
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox4.Location = New System.Drawing.Point(0, 660)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1370, 15)
        Me.PictureBox4.TabIndex = 35
        Me.PictureBox4.TabStop = False
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Image = CType(ComponentResourceManager.GetObject("ButtonGrabar.Image"), System.Drawing.Image)
        Me.ButtonGrabar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar.Location = New System.Drawing.Point(1051, 7)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(88, 26)
        Me.ButtonGrabar.TabIndex = 21
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'btaprobadores
        '
        Me.btaprobadores.BackColor = System.Drawing.Color.Silver
        Me.btaprobadores.Dock = System.Windows.Forms.DockStyle.Top
        Me.btaprobadores.Location = New System.Drawing.Point(0, 0)
        Me.btaprobadores.Name = "btaprobadores"
        Me.btaprobadores.Size = New System.Drawing.Size(1370, 44)
        Me.btaprobadores.TabIndex = 34
        Me.btaprobadores.TabStop = False
        '
        'FormVIProyectoE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1370, 675)
        Me.Controls.Add(Me.ButtonParametrosAdic)
        Me.Controls.Add(Me.ButtonAprobadores)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.TxtNotas)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PanelUbic)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.ButtonEnviar)
        Me.Controls.Add(Me.ButtonAdjuntos)
        Me.Controls.Add(Me.ButtonNotas)
        Me.Controls.Add(Me.PanelCabeza)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btaprobadores)
        Me.Controls.Add(Me.Panel3)
        Me.Name = "FormVIProyectoE"
        Me.Text = "Proyecto Venta Inmobiliaria"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.DGVParametros, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelDireccion.ResumeLayout(False)
        Me.PanelCabeza.ResumeLayout(False)
        Me.PanelCabeza.PerformLayout()
        Me.PanelUbic.ResumeLayout(False)
        Me.PanelUbic.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.PanelTextoExtra.ResumeLayout(False)
        Me.PanelTextoExtra.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.DGVContactos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grilla1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.DGVDetalle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grilla, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btaprobadores, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
