<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormVIProyectoV
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DGVParametros = New System.Windows.Forms.DataGridView()
        Me.IdContDet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdDesde = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdTipoDesde = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Valor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoDato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Largo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Obligatorio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.estado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Uso = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Empresa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Titulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGVContactos = New System.Windows.Forms.DataGridView()
        Me.IdProyDet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdProy = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodProd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreProd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UniProd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Terreno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Construido = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Precio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ubicacion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bloqueado = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.Cotizado = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.Reserva = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.IdReserva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Promesa = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.IdPromesa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Escritura = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.IdEscritura = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.idrec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.LblAccion = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.PanelCabeza = New System.Windows.Forms.Panel()
        Me.TxtEstado = New System.Windows.Forms.TextBox()
        Me.ComboTipoProyecto = New System.Windows.Forms.ComboBox()
        Me.TxtIdDocumento = New System.Windows.Forms.TextBox()
        Me.TxtEstadoAprobado = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtDescripcion = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboVigente = New System.Windows.Forms.ComboBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TxtNombreProyecto = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.TxtCodProyecto = New System.Windows.Forms.TextBox()
        Me.TxtMoneda2 = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.TxtCResultado = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TxtEMail = New System.Windows.Forms.TextBox()
        Me.TxtComuna = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TxtFonos = New System.Windows.Forms.TextBox()
        Me.TxtCiudad = New System.Windows.Forms.TextBox()
        Me.TxtDireccion = New System.Windows.Forms.TextBox()
        Me.ButtonAdjuntos = New System.Windows.Forms.Button()
        Me.ButtonNotas = New System.Windows.Forms.Button()
        Me.ComboOrden = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ButtonImprimir = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.ButtonExportarDetalleProyecto = New System.Windows.Forms.Button()
        Me.LstCamposExtras = New System.Windows.Forms.ListBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TxtCantidad = New System.Windows.Forms.TextBox()
        Me.txtTotal = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Exportador = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter(Me.components)
        Me.SaveFile = New System.Windows.Forms.SaveFileDialog()
        Me.Grilla1 = New Constructor.Grilla()
        CType(Me.DGVParametros, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVContactos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelCabeza.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.Grilla1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(681, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(195, 23)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Proyecto Inmobiliario"
        '
        'DGVParametros
        '
        Me.DGVParametros.AllowUserToAddRows = False
        Me.DGVParametros.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVParametros.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVParametros.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVParametros.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdContDet, Me.IdDesde, Me.IdTipoDesde, Me.Id, Me.Nombre, Me.Valor, Me.TipoDato, Me.Largo, Me.Obligatorio, Me.estado, Me.Uso, Me.Cliente, Me.Empresa, Me.Titulo})
        Me.DGVParametros.Location = New System.Drawing.Point(8, 16)
        Me.DGVParametros.Name = "DGVParametros"
        Me.DGVParametros.ReadOnly = True
        Me.DGVParametros.RowHeadersWidth = 10
        Me.DGVParametros.Size = New System.Drawing.Size(828, 157)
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
        Me.Nombre.Width = 300
        '
        'Valor
        '
        Me.Valor.DataPropertyName = "Valor"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.Format = "N2"
        Me.Valor.DefaultCellStyle = DataGridViewCellStyle1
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
        'DGVContactos
        '
        Me.DGVContactos.AllowUserToAddRows = False
        Me.DGVContactos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVContactos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVContactos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVContactos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdProyDet, Me.IdProy, Me.CodProd, Me.NombreProd, Me.UniProd, Me.Terreno, Me.Construido, Me.Precio, Me.Ubicacion, Me.Bloqueado, Me.Cotizado, Me.Reserva, Me.IdReserva, Me.Promesa, Me.IdPromesa, Me.Escritura, Me.IdEscritura, Me.idrec})
        Me.DGVContactos.Location = New System.Drawing.Point(8, 201)
        Me.DGVContactos.Name = "DGVContactos"
        Me.DGVContactos.ReadOnly = True
        Me.DGVContactos.RowHeadersWidth = 10
        Me.DGVContactos.Size = New System.Drawing.Size(971, 201)
        Me.DGVContactos.TabIndex = 39
        '
        'IdProyDet
        '
        Me.IdProyDet.DataPropertyName = "IdProyDet"
        Me.IdProyDet.HeaderText = "Cod ProyDet"
        Me.IdProyDet.Name = "IdProyDet"
        Me.IdProyDet.ReadOnly = True
        Me.IdProyDet.Visible = False
        Me.IdProyDet.Width = 50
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
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Terreno.DefaultCellStyle = DataGridViewCellStyle2
        Me.Terreno.HeaderText = "Mt.Terraza"
        Me.Terreno.Name = "Terreno"
        Me.Terreno.ReadOnly = True
        Me.Terreno.Width = 80
        '
        'Construido
        '
        Me.Construido.DataPropertyName = "MtConstruido"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Construido.DefaultCellStyle = DataGridViewCellStyle3
        Me.Construido.HeaderText = "Mt. Construido"
        Me.Construido.Name = "Construido"
        Me.Construido.ReadOnly = True
        Me.Construido.Width = 98
        '
        'Precio
        '
        Me.Precio.DataPropertyName = "Precio"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "n2"
        Me.Precio.DefaultCellStyle = DataGridViewCellStyle4
        Me.Precio.HeaderText = "Precio"
        Me.Precio.Name = "Precio"
        Me.Precio.ReadOnly = True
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
        Me.Bloqueado.Width = 60
        '
        'Cotizado
        '
        Me.Cotizado.DataPropertyName = "CantCotiza"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cotizado.DefaultCellStyle = DataGridViewCellStyle5
        Me.Cotizado.FillWeight = 80.0!
        Me.Cotizado.HeaderText = "Cotizado"
        Me.Cotizado.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.Cotizado.LinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Cotizado.Name = "Cotizado"
        Me.Cotizado.ReadOnly = True
        Me.Cotizado.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Cotizado.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Cotizado.Width = 55
        '
        'Reserva
        '
        Me.Reserva.DataPropertyName = "ReservaSN"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Reserva.DefaultCellStyle = DataGridViewCellStyle6
        Me.Reserva.FillWeight = 80.0!
        Me.Reserva.HeaderText = "Reserva"
        Me.Reserva.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.Reserva.LinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Reserva.Name = "Reserva"
        Me.Reserva.ReadOnly = True
        Me.Reserva.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Reserva.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Reserva.Width = 55
        '
        'IdReserva
        '
        Me.IdReserva.DataPropertyName = "IdReserva"
        Me.IdReserva.HeaderText = "IdReserva"
        Me.IdReserva.Name = "IdReserva"
        Me.IdReserva.ReadOnly = True
        Me.IdReserva.Visible = False
        '
        'Promesa
        '
        Me.Promesa.DataPropertyName = "PromesaSN"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Promesa.DefaultCellStyle = DataGridViewCellStyle7
        Me.Promesa.FillWeight = 80.0!
        Me.Promesa.HeaderText = "Promesa"
        Me.Promesa.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.Promesa.LinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Promesa.Name = "Promesa"
        Me.Promesa.ReadOnly = True
        Me.Promesa.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Promesa.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Promesa.Width = 56
        '
        'IdPromesa
        '
        Me.IdPromesa.DataPropertyName = "IdPromesa"
        Me.IdPromesa.HeaderText = "IdPromesa"
        Me.IdPromesa.Name = "IdPromesa"
        Me.IdPromesa.ReadOnly = True
        Me.IdPromesa.Visible = False
        '
        'Escritura
        '
        Me.Escritura.DataPropertyName = "EscrituraSN"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Escritura.DefaultCellStyle = DataGridViewCellStyle8
        Me.Escritura.FillWeight = 80.0!
        Me.Escritura.HeaderText = "Escritura"
        Me.Escritura.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.Escritura.LinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Escritura.Name = "Escritura"
        Me.Escritura.ReadOnly = True
        Me.Escritura.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Escritura.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Escritura.Width = 56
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
        Me.idrec.Visible = False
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
        'LblAccion
        '
        Me.LblAccion.AutoSize = True
        Me.LblAccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAccion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccion.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblAccion.Location = New System.Drawing.Point(22, 9)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Size = New System.Drawing.Size(48, 16)
        Me.LblAccion.TabIndex = 42
        Me.LblAccion.Text = "Accion"
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox4.Location = New System.Drawing.Point(0, 654)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1001, 23)
        Me.PictureBox4.TabIndex = 35
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox3.Location = New System.Drawing.Point(0, 47)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1001, 34)
        Me.PictureBox3.TabIndex = 34
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1001, 47)
        Me.PictureBox2.TabIndex = 33
        Me.PictureBox2.TabStop = False
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(909, 16)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 404
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'PanelCabeza
        '
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza.Controls.Add(Me.TxtEstado)
        Me.PanelCabeza.Controls.Add(Me.ComboTipoProyecto)
        Me.PanelCabeza.Controls.Add(Me.TxtIdDocumento)
        Me.PanelCabeza.Controls.Add(Me.TxtEstadoAprobado)
        Me.PanelCabeza.Controls.Add(Me.Label16)
        Me.PanelCabeza.Controls.Add(Me.txtDescripcion)
        Me.PanelCabeza.Controls.Add(Me.Label2)
        Me.PanelCabeza.Controls.Add(Me.ComboVigente)
        Me.PanelCabeza.Controls.Add(Me.Label48)
        Me.PanelCabeza.Controls.Add(Me.Label38)
        Me.PanelCabeza.Controls.Add(Me.TxtNombreProyecto)
        Me.PanelCabeza.Controls.Add(Me.Label39)
        Me.PanelCabeza.Controls.Add(Me.TxtCodProyecto)
        Me.PanelCabeza.Controls.Add(Me.TxtMoneda2)
        Me.PanelCabeza.Controls.Add(Me.Label43)
        Me.PanelCabeza.Controls.Add(Me.Label17)
        Me.PanelCabeza.Controls.Add(Me.Label44)
        Me.PanelCabeza.Controls.Add(Me.Label45)
        Me.PanelCabeza.Controls.Add(Me.Label47)
        Me.PanelCabeza.Controls.Add(Me.TxtCResultado)
        Me.PanelCabeza.Controls.Add(Me.Label29)
        Me.PanelCabeza.Controls.Add(Me.TxtEMail)
        Me.PanelCabeza.Controls.Add(Me.TxtComuna)
        Me.PanelCabeza.Controls.Add(Me.Label37)
        Me.PanelCabeza.Controls.Add(Me.TxtFonos)
        Me.PanelCabeza.Controls.Add(Me.TxtCiudad)
        Me.PanelCabeza.Controls.Add(Me.TxtDireccion)
        Me.PanelCabeza.Location = New System.Drawing.Point(7, 82)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(989, 117)
        Me.PanelCabeza.TabIndex = 407
        '
        'TxtEstado
        '
        Me.TxtEstado.Location = New System.Drawing.Point(867, 32)
        Me.TxtEstado.Name = "TxtEstado"
        Me.TxtEstado.ReadOnly = True
        Me.TxtEstado.Size = New System.Drawing.Size(92, 20)
        Me.TxtEstado.TabIndex = 17
        Me.TxtEstado.Visible = False
        '
        'ComboTipoProyecto
        '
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
        'TxtEstadoAprobado
        '
        Me.TxtEstadoAprobado.Location = New System.Drawing.Point(867, 7)
        Me.TxtEstadoAprobado.Name = "TxtEstadoAprobado"
        Me.TxtEstadoAprobado.ReadOnly = True
        Me.TxtEstadoAprobado.Size = New System.Drawing.Size(92, 20)
        Me.TxtEstadoAprobado.TabIndex = 19
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(3, 87)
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
        Me.ComboVigente.Location = New System.Drawing.Point(867, 58)
        Me.ComboVigente.Name = "ComboVigente"
        Me.ComboVigente.Size = New System.Drawing.Size(92, 21)
        Me.ComboVigente.TabIndex = 16
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(2, 11)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(71, 13)
        Me.Label48.TabIndex = 414
        Me.Label48.Text = "Cod.Proyecto"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(818, 64)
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
        'TxtMoneda2
        '
        Me.TxtMoneda2.Location = New System.Drawing.Point(663, 58)
        Me.TxtMoneda2.Name = "TxtMoneda2"
        Me.TxtMoneda2.ReadOnly = True
        Me.TxtMoneda2.Size = New System.Drawing.Size(116, 20)
        Me.TxtMoneda2.TabIndex = 14
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(603, 35)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(36, 13)
        Me.Label43.TabIndex = 249
        Me.Label43.Text = "E-Mail"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(603, 60)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(46, 13)
        Me.Label17.TabIndex = 408
        Me.Label17.Text = "Moneda"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(601, 11)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(54, 13)
        Me.Label44.TabIndex = 248
        Me.Label44.Text = "Telefonos"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(329, 35)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(40, 13)
        Me.Label45.TabIndex = 247
        Me.Label45.Text = "Ciudad"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(329, 10)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(52, 13)
        Me.Label47.TabIndex = 245
        Me.Label47.Text = "Dirección"
        '
        'TxtCResultado
        '
        Me.TxtCResultado.Location = New System.Drawing.Point(401, 83)
        Me.TxtCResultado.MaxLength = 20
        Me.TxtCResultado.Name = "TxtCResultado"
        Me.TxtCResultado.ReadOnly = True
        Me.TxtCResultado.Size = New System.Drawing.Size(163, 20)
        Me.TxtCResultado.TabIndex = 10
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(329, 88)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(70, 13)
        Me.Label29.TabIndex = 242
        Me.Label29.Text = "C.Resultados"
        '
        'TxtEMail
        '
        Me.TxtEMail.Location = New System.Drawing.Point(663, 33)
        Me.TxtEMail.MaxLength = 50
        Me.TxtEMail.Name = "TxtEMail"
        Me.TxtEMail.Size = New System.Drawing.Size(139, 20)
        Me.TxtEMail.TabIndex = 13
        Me.TxtEMail.Tag = "9"
        '
        'TxtComuna
        '
        Me.TxtComuna.Location = New System.Drawing.Point(401, 57)
        Me.TxtComuna.MaxLength = 20
        Me.TxtComuna.Name = "TxtComuna"
        Me.TxtComuna.ReadOnly = True
        Me.TxtComuna.Size = New System.Drawing.Size(163, 20)
        Me.TxtComuna.TabIndex = 9
        Me.TxtComuna.Tag = "7"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(329, 61)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(46, 13)
        Me.Label37.TabIndex = 240
        Me.Label37.Text = "Comuna"
        '
        'TxtFonos
        '
        Me.TxtFonos.Location = New System.Drawing.Point(663, 7)
        Me.TxtFonos.MaxLength = 30
        Me.TxtFonos.Name = "TxtFonos"
        Me.TxtFonos.Size = New System.Drawing.Size(139, 20)
        Me.TxtFonos.TabIndex = 12
        Me.TxtFonos.Tag = "8"
        '
        'TxtCiudad
        '
        Me.TxtCiudad.Location = New System.Drawing.Point(401, 32)
        Me.TxtCiudad.MaxLength = 20
        Me.TxtCiudad.Name = "TxtCiudad"
        Me.TxtCiudad.ReadOnly = True
        Me.TxtCiudad.Size = New System.Drawing.Size(163, 20)
        Me.TxtCiudad.TabIndex = 7
        '
        'TxtDireccion
        '
        Me.TxtDireccion.Location = New System.Drawing.Point(401, 8)
        Me.TxtDireccion.MaxLength = 50
        Me.TxtDireccion.Name = "TxtDireccion"
        Me.TxtDireccion.Size = New System.Drawing.Size(190, 20)
        Me.TxtDireccion.TabIndex = 6
        '
        'ButtonAdjuntos
        '
        Me.ButtonAdjuntos.Location = New System.Drawing.Point(156, 51)
        Me.ButtonAdjuntos.Name = "ButtonAdjuntos"
        Me.ButtonAdjuntos.Size = New System.Drawing.Size(64, 20)
        Me.ButtonAdjuntos.TabIndex = 44
        Me.ButtonAdjuntos.Text = "Adjuntos"
        Me.ButtonAdjuntos.UseVisualStyleBackColor = True
        '
        'ButtonNotas
        '
        Me.ButtonNotas.Location = New System.Drawing.Point(86, 51)
        Me.ButtonNotas.Name = "ButtonNotas"
        Me.ButtonNotas.Size = New System.Drawing.Size(64, 20)
        Me.ButtonNotas.TabIndex = 43
        Me.ButtonNotas.Text = "Notas"
        Me.ButtonNotas.UseVisualStyleBackColor = True
        '
        'ComboOrden
        '
        Me.ComboOrden.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.ComboOrden.FormattingEnabled = True
        Me.ComboOrden.Location = New System.Drawing.Point(55, 410)
        Me.ComboOrden.Name = "ComboOrden"
        Me.ComboOrden.Size = New System.Drawing.Size(121, 21)
        Me.ComboOrden.TabIndex = 436
        '
        'Label15
        '
        Me.Label15.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(13, 413)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(36, 13)
        Me.Label15.TabIndex = 437
        Me.Label15.Text = "Orden"
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(14, 51)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(64, 20)
        Me.ButtonImprimir.TabIndex = 42
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        Me.ButtonImprimir.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(5, 186)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(152, 13)
        Me.Label12.TabIndex = 589
        Me.Label12.Text = "Ubicaciones del Proyecto"
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.Grilla1)
        Me.Panel3.Controls.Add(Me.ButtonExportarDetalleProyecto)
        Me.Panel3.Controls.Add(Me.LstCamposExtras)
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Controls.Add(Me.DGVContactos)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.Label15)
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Controls.Add(Me.ComboOrden)
        Me.Panel3.Controls.Add(Me.DGVParametros)
        Me.Panel3.Location = New System.Drawing.Point(7, 209)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(989, 439)
        Me.Panel3.TabIndex = 605
        '
        'ButtonExportarDetalleProyecto
        '
        Me.ButtonExportarDetalleProyecto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonExportarDetalleProyecto.Location = New System.Drawing.Point(862, 179)
        Me.ButtonExportarDetalleProyecto.Name = "ButtonExportarDetalleProyecto"
        Me.ButtonExportarDetalleProyecto.Size = New System.Drawing.Size(119, 20)
        Me.ButtonExportarDetalleProyecto.TabIndex = 632
        Me.ButtonExportarDetalleProyecto.Text = "Exportar Ubicaciones"
        Me.ButtonExportarDetalleProyecto.UseVisualStyleBackColor = True
        '
        'LstCamposExtras
        '
        Me.LstCamposExtras.FormattingEnabled = True
        Me.LstCamposExtras.Location = New System.Drawing.Point(900, 64)
        Me.LstCamposExtras.Name = "LstCamposExtras"
        Me.LstCamposExtras.Size = New System.Drawing.Size(57, 95)
        Me.LstCamposExtras.TabIndex = 631
        Me.LstCamposExtras.Visible = False
        '
        'Panel4
        '
        Me.Panel4.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.Label11)
        Me.Panel4.Controls.Add(Me.TxtCantidad)
        Me.Panel4.Controls.Add(Me.txtTotal)
        Me.Panel4.Controls.Add(Me.Label10)
        Me.Panel4.Location = New System.Drawing.Point(604, 403)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(375, 30)
        Me.Panel4.TabIndex = 590
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(15, 6)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(111, 13)
        Me.Label11.TabIndex = 436
        Me.Label11.Text = "Cantidad Ubicaciones"
        '
        'TxtCantidad
        '
        Me.TxtCantidad.Location = New System.Drawing.Point(132, 4)
        Me.TxtCantidad.Name = "TxtCantidad"
        Me.TxtCantidad.ReadOnly = True
        Me.TxtCantidad.Size = New System.Drawing.Size(78, 20)
        Me.TxtCantidad.TabIndex = 435
        '
        'txtTotal
        '
        Me.txtTotal.Location = New System.Drawing.Point(262, 4)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.ReadOnly = True
        Me.txtTotal.Size = New System.Drawing.Size(100, 20)
        Me.txtTotal.TabIndex = 437
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(216, 7)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(31, 13)
        Me.Label10.TabIndex = 438
        Me.Label10.Text = "Total"
        '
        'SaveFile
        '
        Me.SaveFile.Filter = "Archivos Excel |*.xls"
        '
        'Grilla1
        '
        Me.Grilla1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.SystemColors.Window
        Appearance1.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.Grilla1.DisplayLayout.Appearance = Appearance1
        Me.Grilla1.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.Grilla1.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Grilla1.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance2.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance2.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance2.BorderColor = System.Drawing.SystemColors.Window
        Me.Grilla1.DisplayLayout.GroupByBox.Appearance = Appearance2
        Appearance3.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Grilla1.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance3
        Me.Grilla1.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Grilla1.DisplayLayout.GroupByBox.Prompt = "Arrastre una columna hacia acá para agrupar con respecto a esa columna..."
        Appearance4.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance4.BackColor2 = System.Drawing.SystemColors.Control
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance4.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Grilla1.DisplayLayout.GroupByBox.PromptAppearance = Appearance4
        Me.Grilla1.DisplayLayout.MaxColScrollRegions = 1
        Me.Grilla1.DisplayLayout.MaxRowScrollRegions = 1
        Appearance5.BackColor = System.Drawing.SystemColors.Window
        Appearance5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Grilla1.DisplayLayout.Override.ActiveCellAppearance = Appearance5
        Appearance6.BackColor = System.Drawing.SystemColors.Highlight
        Appearance6.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Grilla1.DisplayLayout.Override.ActiveRowAppearance = Appearance6
        Me.Grilla1.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.Synchronized
        Me.Grilla1.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
        Me.Grilla1.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.Grilla1.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance7.BackColor = System.Drawing.SystemColors.Window
        Me.Grilla1.DisplayLayout.Override.CardAreaAppearance = Appearance7
        Appearance8.BorderColor = System.Drawing.Color.Silver
        Appearance8.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.Grilla1.DisplayLayout.Override.CellAppearance = Appearance8
        Me.Grilla1.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.Grilla1.DisplayLayout.Override.CellPadding = 0
        Appearance9.BackColor = System.Drawing.SystemColors.Control
        Appearance9.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance9.BorderColor = System.Drawing.SystemColors.Window
        Me.Grilla1.DisplayLayout.Override.GroupByRowAppearance = Appearance9
        Appearance10.TextHAlignAsString = "Left"
        Me.Grilla1.DisplayLayout.Override.HeaderAppearance = Appearance10
        Me.Grilla1.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.Grilla1.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance11.BackColor = System.Drawing.SystemColors.Window
        Appearance11.BorderColor = System.Drawing.Color.Silver
        Me.Grilla1.DisplayLayout.Override.RowAppearance = Appearance11
        Me.Grilla1.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance12.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Grilla1.DisplayLayout.Override.TemplateAddRowAppearance = Appearance12
        Me.Grilla1.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.Grilla1.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.Grilla1.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.Grilla1.Location = New System.Drawing.Point(212, 408)
        Me.Grilla1.Name = "Grilla1"
        Me.Grilla1.Size = New System.Drawing.Size(111, 27)
        Me.Grilla1.TabIndex = 641
        Me.Grilla1.Text = "Grilla1"
        Me.Grilla1.Visible = False
        '
        'FormVIProyectoV
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1001, 677)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.ButtonAdjuntos)
        Me.Controls.Add(Me.ButtonNotas)
        Me.Controls.Add(Me.PanelCabeza)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Panel3)
        Me.Name = "FormVIProyectoV"
        Me.Text = "Proyecto Venta Inmobiliaria"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.DGVParametros, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVContactos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelCabeza.ResumeLayout(False)
        Me.PanelCabeza.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.Grilla1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DGVParametros As System.Windows.Forms.DataGridView
    Friend WithEvents DGVContactos As System.Windows.Forms.DataGridView
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents LblAccion As System.Windows.Forms.Label
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents PanelCabeza As System.Windows.Forms.Panel
    Friend WithEvents TxtMoneda2 As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents TxtCResultado As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents TxtEMail As System.Windows.Forms.TextBox
    Friend WithEvents TxtComuna As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents TxtFonos As System.Windows.Forms.TextBox
    Friend WithEvents TxtCiudad As System.Windows.Forms.TextBox
    Friend WithEvents TxtDireccion As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAdjuntos As System.Windows.Forms.Button
    Friend WithEvents ButtonNotas As System.Windows.Forms.Button
    Friend WithEvents ComboVigente As System.Windows.Forms.ComboBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents TxtEstadoAprobado As System.Windows.Forms.TextBox
    Friend WithEvents TxtEstado As System.Windows.Forms.TextBox
    Friend WithEvents ComboOrden As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents TxtNombreProyecto As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents TxtCodProyecto As System.Windows.Forms.TextBox
    Friend WithEvents ButtonImprimir As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtCantidad As System.Windows.Forms.TextBox
    Friend WithEvents txtTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TxtIdDocumento As System.Windows.Forms.TextBox
    Friend WithEvents ComboTipoProyecto As System.Windows.Forms.ComboBox
    Friend WithEvents IdContDet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdDesde As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdTipoDesde As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Valor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoDato As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Largo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Obligatorio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents estado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Uso As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Empresa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Titulo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LstCamposExtras As System.Windows.Forms.ListBox
    Friend WithEvents IdProyDet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdProy As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodProd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreProd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UniProd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Terreno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Construido As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Precio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ubicacion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bloqueado As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents Cotizado As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents Reserva As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents IdReserva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Promesa As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents IdPromesa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Escritura As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents IdEscritura As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idrec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonExportarDetalleProyecto As System.Windows.Forms.Button
    Private WithEvents Grilla1 As Constructor.Grilla
    Friend WithEvents Exportador As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
    Friend WithEvents SaveFile As System.Windows.Forms.SaveFileDialog
End Class
