Partial Class FormBDTEContDoc
    Inherits System.Windows.Forms.Form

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
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormBDTEContDoc))
        Me.BtnRechazar = New System.Windows.Forms.Button()
        Me.LblTitulo = New System.Windows.Forms.Label()
        Me.Btnaceptar = New System.Windows.Forms.Button()
        Me.DGVBuscar = New System.Windows.Forms.DataGridView()
        Me.id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.empresa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoDte = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoDTEglosa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NroDoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fchemis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Rut = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RazonSocial = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EstadoCont = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Neto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Exento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Iva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Total = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Giro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Direccion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Comuna = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Provincia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.archivo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TasaIVA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Acteco = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CdgSIIsucur = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.fechasii = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.fechagestion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.usuariogestion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.fechaingreso = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.acusefile = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.usuacuse = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.fechaacuse = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FechaReclamo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FechaACD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FechaERM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.recepcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.aprobcomercial = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pdfdte = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.flagdescarte = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.subestado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.diasr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.track = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.ComboTipoDoc = New System.Windows.Forms.ComboBox()
        Me.ComboEstadoCont = New System.Windows.Forms.ComboBox()
        Me.ButtonBuscar = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtNombre = New System.Windows.Forms.TextBox()
        Me.TxtNroDoc = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnVerDTE = New System.Windows.Forms.Button()
        Me.PanelAcepta = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cb_mesok = New System.Windows.Forms.ComboBox()
        Me.cb_anook = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LBLPERIODOREGM = New System.Windows.Forms.Label()
        Me.LBLPERIODOREGA = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.LBLFREGISTRO = New System.Windows.Forms.Label()
        Me.LBLFRSII = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.btngrabardoc = New System.Windows.Forms.Button()
        Me.btncancelpnlacepta = New System.Windows.Forms.Button()
        Me.ComboObra = New System.Windows.Forms.ComboBox()
        Me.RadioContabilidad = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.PanelRchz = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cb_tiporeclamo = New System.Windows.Forms.ComboBox()
        Me.txtmtvrchz = New System.Windows.Forms.TextBox()
        Me.btnrechzok = New System.Windows.Forms.Button()
        Me.btncancelrchz = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.btnverguias = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.btn_desm = New System.Windows.Forms.Button()
        Me.Exportador = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter(Me.components)
        Me.SaveFile = New System.Windows.Forms.SaveFileDialog()
        Me.ButtonExportar = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtrazonsoc = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.LblAno = New System.Windows.Forms.Label()
        Me.Lblmes = New System.Windows.Forms.Label()
        Me.btn_descarteMasivo = New System.Windows.Forms.Button()
        Me.PanelNCred = New System.Windows.Forms.Panel()
        Me.ButtonAceptNCred = New System.Windows.Forms.Button()
        Me.DGNotasCredito = New System.Windows.Forms.DataGridView()
        Me.IdCabeza = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NroDoc1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoDoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FEmision = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FechaVence = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Rut1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Proveedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EstadoDoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Neto1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Exento1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Especifico = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IVA1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Total1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ButtonCancelNCred = New System.Windows.Forms.Button()
        Me.PanelCambioObra = New System.Windows.Forms.GroupBox()
        Me.LblNroDoc = New System.Windows.Forms.Label()
        Me.LblRut = New System.Windows.Forms.Label()
        Me.LbLTipoDoc = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.LblObraActual = New System.Windows.Forms.Label()
        Me.BtnGrabar = New System.Windows.Forms.Button()
        Me.BtnCancelar = New System.Windows.Forms.Button()
        Me.lbl1 = New System.Windows.Forms.Label()
        Me.ComboObraCambio = New System.Windows.Forms.ComboBox()
        Me.ComboSubEstado = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.ComboMes = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.DGVBuscar1 = New System.Windows.Forms.DataGridView()
        Me.Clientesii = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.empresasii = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tipodoc2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.foliodte2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RutEmisor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.razonemisor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdDTECabeza = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tipodte2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RecibidoSII = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TrackId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.btnrsiiRCD = New System.Windows.Forms.Button()
        Me.btnrsiiRFP = New System.Windows.Forms.Button()
        Me.btnrsiiRFT = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.ButtonReciboMerca = New System.Windows.Forms.Button()
        Me.ButtonVerObra = New System.Windows.Forms.Button()
        Me.Grilla1 = New Constructor.Grilla()
        Me.btnActualizar = New System.Windows.Forms.Button()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelAcepta.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.PanelRchz.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.PanelNCred.SuspendLayout()
        CType(Me.DGNotasCredito, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelCambioObra.SuspendLayout()
        CType(Me.DGVBuscar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        CType(Me.Grilla1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnRechazar
        '
        Me.BtnRechazar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnRechazar.BackColor = System.Drawing.Color.Tomato
        Me.BtnRechazar.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnRechazar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnRechazar.ForeColor = System.Drawing.Color.White
        Me.BtnRechazar.Location = New System.Drawing.Point(797, 52)
        Me.BtnRechazar.Name = "BtnRechazar"
        Me.BtnRechazar.Size = New System.Drawing.Size(283, 21)
        Me.BtnRechazar.TabIndex = 9
        Me.BtnRechazar.Text = "Reclamo al Contenido"
        Me.BtnRechazar.UseVisualStyleBackColor = False
        '
        'LblTitulo
        '
        Me.LblTitulo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblTitulo.AutoSize = True
        Me.LblTitulo.BackColor = System.Drawing.Color.PowderBlue
        Me.LblTitulo.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTitulo.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblTitulo.Location = New System.Drawing.Point(780, 9)
        Me.LblTitulo.Name = "LblTitulo"
        Me.LblTitulo.Size = New System.Drawing.Size(333, 23)
        Me.LblTitulo.TabIndex = 179
        Me.LblTitulo.Text = "Recepción Documentos Electronicos"
        '
        'Btnaceptar
        '
        Me.Btnaceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btnaceptar.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.Btnaceptar.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Btnaceptar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btnaceptar.Location = New System.Drawing.Point(797, 4)
        Me.Btnaceptar.Name = "Btnaceptar"
        Me.Btnaceptar.Size = New System.Drawing.Size(283, 23)
        Me.Btnaceptar.TabIndex = 10
        Me.Btnaceptar.Text = "ACD: Acepta Contenido del Documento"
        Me.Btnaceptar.UseVisualStyleBackColor = False
        '
        'DGVBuscar
        '
        Me.DGVBuscar.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.AllowUserToOrderColumns = True
        Me.DGVBuscar.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVBuscar.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DGVBuscar.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.id, Me.cliente, Me.empresa, Me.TipoDte, Me.TipoDTEglosa, Me.NroDoc, Me.Fchemis, Me.Rut, Me.RazonSocial, Me.EstadoCont, Me.Neto, Me.Exento, Me.Iva, Me.Total, Me.Giro, Me.Direccion, Me.Comuna, Me.Provincia, Me.archivo, Me.TasaIVA, Me.Acteco, Me.CdgSIIsucur, Me.fechasii, Me.fechagestion, Me.usuariogestion, Me.fechaingreso, Me.acusefile, Me.usuacuse, Me.fechaacuse, Me.FechaReclamo, Me.FechaACD, Me.FechaERM, Me.recepcion, Me.aprobcomercial, Me.pdfdte, Me.flagdescarte, Me.subestado, Me.diasr, Me.track})
        Me.DGVBuscar.Location = New System.Drawing.Point(195, 78)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.RowHeadersWidth = 11
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.Size = New System.Drawing.Size(956, 333)
        Me.DGVBuscar.TabIndex = 8
        '
        'id
        '
        Me.id.DataPropertyName = "Id"
        Me.id.HeaderText = "id"
        Me.id.Name = "id"
        Me.id.ReadOnly = True
        Me.id.Visible = False
        '
        'cliente
        '
        Me.cliente.DataPropertyName = "cliente"
        Me.cliente.HeaderText = "cliente"
        Me.cliente.Name = "cliente"
        Me.cliente.ReadOnly = True
        Me.cliente.Visible = False
        '
        'empresa
        '
        Me.empresa.DataPropertyName = "empresa"
        Me.empresa.HeaderText = "empresa"
        Me.empresa.Name = "empresa"
        Me.empresa.ReadOnly = True
        Me.empresa.Visible = False
        '
        'TipoDte
        '
        Me.TipoDte.DataPropertyName = "TipoDTE"
        Me.TipoDte.FillWeight = 27.91878!
        Me.TipoDte.HeaderText = "Cod"
        Me.TipoDte.Name = "TipoDte"
        Me.TipoDte.ReadOnly = True
        Me.TipoDte.Visible = False
        Me.TipoDte.Width = 65
        '
        'TipoDTEglosa
        '
        Me.TipoDTEglosa.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TipoDTEglosa.DataPropertyName = "TipoDTEglosa"
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TipoDTEglosa.DefaultCellStyle = DataGridViewCellStyle1
        Me.TipoDTEglosa.FillWeight = 27.91878!
        Me.TipoDTEglosa.HeaderText = "Tipo Documento"
        Me.TipoDTEglosa.MinimumWidth = 120
        Me.TipoDTEglosa.Name = "TipoDTEglosa"
        Me.TipoDTEglosa.ReadOnly = True
        Me.TipoDTEglosa.Width = 120
        '
        'NroDoc
        '
        Me.NroDoc.DataPropertyName = "Folio"
        Me.NroDoc.FillWeight = 27.91878!
        Me.NroDoc.HeaderText = "Nro.Doct."
        Me.NroDoc.Name = "NroDoc"
        Me.NroDoc.ReadOnly = True
        Me.NroDoc.Width = 78
        '
        'Fchemis
        '
        Me.Fchemis.DataPropertyName = "Fchemis"
        Me.Fchemis.FillWeight = 27.91878!
        Me.Fchemis.HeaderText = "F.Emision"
        Me.Fchemis.Name = "Fchemis"
        Me.Fchemis.ReadOnly = True
        Me.Fchemis.Width = 76
        '
        'Rut
        '
        Me.Rut.DataPropertyName = "RutEmisor"
        Me.Rut.FillWeight = 27.91878!
        Me.Rut.HeaderText = "Rut"
        Me.Rut.Name = "Rut"
        Me.Rut.ReadOnly = True
        Me.Rut.Width = 80
        '
        'RazonSocial
        '
        Me.RazonSocial.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.RazonSocial.DataPropertyName = "RznSoc"
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.RazonSocial.DefaultCellStyle = DataGridViewCellStyle2
        Me.RazonSocial.FillWeight = 820.8123!
        Me.RazonSocial.HeaderText = "RazonSocial"
        Me.RazonSocial.MinimumWidth = 150
        Me.RazonSocial.Name = "RazonSocial"
        Me.RazonSocial.ReadOnly = True
        Me.RazonSocial.Width = 150
        '
        'EstadoCont
        '
        Me.EstadoCont.DataPropertyName = "estadocliente"
        Me.EstadoCont.FillWeight = 27.91878!
        Me.EstadoCont.HeaderText = "Estado"
        Me.EstadoCont.Name = "EstadoCont"
        Me.EstadoCont.ReadOnly = True
        Me.EstadoCont.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.EstadoCont.Width = 85
        '
        'Neto
        '
        Me.Neto.DataPropertyName = "MntNeto"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.Neto.DefaultCellStyle = DataGridViewCellStyle3
        Me.Neto.FillWeight = 27.91878!
        Me.Neto.HeaderText = "Neto"
        Me.Neto.Name = "Neto"
        Me.Neto.ReadOnly = True
        Me.Neto.Visible = False
        Me.Neto.Width = 85
        '
        'Exento
        '
        Me.Exento.DataPropertyName = "MntExe"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.Exento.DefaultCellStyle = DataGridViewCellStyle4
        Me.Exento.FillWeight = 27.91878!
        Me.Exento.HeaderText = "Exento"
        Me.Exento.Name = "Exento"
        Me.Exento.ReadOnly = True
        Me.Exento.Visible = False
        Me.Exento.Width = 85
        '
        'Iva
        '
        Me.Iva.DataPropertyName = "IVA"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.Iva.DefaultCellStyle = DataGridViewCellStyle5
        Me.Iva.FillWeight = 27.91878!
        Me.Iva.HeaderText = "Iva"
        Me.Iva.Name = "Iva"
        Me.Iva.ReadOnly = True
        Me.Iva.Visible = False
        Me.Iva.Width = 85
        '
        'Total
        '
        Me.Total.DataPropertyName = "MntTotal"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N0"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.Total.DefaultCellStyle = DataGridViewCellStyle6
        Me.Total.FillWeight = 27.91878!
        Me.Total.HeaderText = "Total"
        Me.Total.Name = "Total"
        Me.Total.ReadOnly = True
        Me.Total.Width = 85
        '
        'Giro
        '
        Me.Giro.DataPropertyName = "GiroEmis"
        Me.Giro.HeaderText = "Giro"
        Me.Giro.Name = "Giro"
        Me.Giro.ReadOnly = True
        Me.Giro.Visible = False
        '
        'Direccion
        '
        Me.Direccion.DataPropertyName = "DirOrigen"
        Me.Direccion.HeaderText = "Direccion"
        Me.Direccion.Name = "Direccion"
        Me.Direccion.ReadOnly = True
        Me.Direccion.Visible = False
        '
        'Comuna
        '
        Me.Comuna.DataPropertyName = "CmnaOrigen"
        Me.Comuna.HeaderText = "Comuna"
        Me.Comuna.Name = "Comuna"
        Me.Comuna.ReadOnly = True
        Me.Comuna.Visible = False
        '
        'Provincia
        '
        Me.Provincia.DataPropertyName = "CiudadOrigen"
        Me.Provincia.HeaderText = "Provincia"
        Me.Provincia.Name = "Provincia"
        Me.Provincia.ReadOnly = True
        Me.Provincia.Visible = False
        '
        'archivo
        '
        Me.archivo.DataPropertyName = "archivo"
        Me.archivo.HeaderText = "archivo"
        Me.archivo.Name = "archivo"
        Me.archivo.ReadOnly = True
        Me.archivo.Visible = False
        '
        'TasaIVA
        '
        Me.TasaIVA.DataPropertyName = "TasaIVA"
        Me.TasaIVA.HeaderText = "TasaIVA"
        Me.TasaIVA.Name = "TasaIVA"
        Me.TasaIVA.ReadOnly = True
        Me.TasaIVA.Visible = False
        '
        'Acteco
        '
        Me.Acteco.DataPropertyName = "Acteco"
        Me.Acteco.HeaderText = "Acteco"
        Me.Acteco.Name = "Acteco"
        Me.Acteco.ReadOnly = True
        Me.Acteco.Visible = False
        '
        'CdgSIIsucur
        '
        Me.CdgSIIsucur.DataPropertyName = "CdgSIIsucur"
        Me.CdgSIIsucur.HeaderText = "CdgSIIsucur"
        Me.CdgSIIsucur.Name = "CdgSIIsucur"
        Me.CdgSIIsucur.ReadOnly = True
        Me.CdgSIIsucur.Visible = False
        '
        'fechasii
        '
        Me.fechasii.DataPropertyName = "FECHA_HORA_RECEP_SII"
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.Format = "g"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.fechasii.DefaultCellStyle = DataGridViewCellStyle7
        Me.fechasii.HeaderText = "F.Recibido SII"
        Me.fechasii.Name = "fechasii"
        Me.fechasii.ReadOnly = True
        Me.fechasii.Width = 115
        '
        'fechagestion
        '
        Me.fechagestion.DataPropertyName = "fechagestion"
        Me.fechagestion.HeaderText = "Fecha Accion"
        Me.fechagestion.Name = "fechagestion"
        Me.fechagestion.ReadOnly = True
        Me.fechagestion.Visible = False
        '
        'usuariogestion
        '
        Me.usuariogestion.DataPropertyName = "usuariogestion"
        Me.usuariogestion.HeaderText = "usuario"
        Me.usuariogestion.Name = "usuariogestion"
        Me.usuariogestion.ReadOnly = True
        Me.usuariogestion.Visible = False
        '
        'fechaingreso
        '
        Me.fechaingreso.DataPropertyName = "fechaingreso"
        Me.fechaingreso.HeaderText = "Ingreso"
        Me.fechaingreso.Name = "fechaingreso"
        Me.fechaingreso.ReadOnly = True
        Me.fechaingreso.Visible = False
        '
        'acusefile
        '
        Me.acusefile.DataPropertyName = "acuse19983"
        Me.acusefile.HeaderText = "acusearchivo"
        Me.acusefile.Name = "acusefile"
        Me.acusefile.ReadOnly = True
        Me.acusefile.Visible = False
        '
        'usuacuse
        '
        Me.usuacuse.DataPropertyName = "usuarioacuse"
        Me.usuacuse.HeaderText = "UsuarioAcuse"
        Me.usuacuse.Name = "usuacuse"
        Me.usuacuse.ReadOnly = True
        Me.usuacuse.Visible = False
        '
        'fechaacuse
        '
        Me.fechaacuse.DataPropertyName = "fechaacuse"
        Me.fechaacuse.HeaderText = "Fecha Acuse"
        Me.fechaacuse.Name = "fechaacuse"
        Me.fechaacuse.ReadOnly = True
        Me.fechaacuse.Visible = False
        '
        'FechaReclamo
        '
        Me.FechaReclamo.DataPropertyName = "fecharechazoSII"
        Me.FechaReclamo.HeaderText = "Fecha Reclamo"
        Me.FechaReclamo.MinimumWidth = 100
        Me.FechaReclamo.Name = "FechaReclamo"
        Me.FechaReclamo.ReadOnly = True
        '
        'FechaACD
        '
        Me.FechaACD.DataPropertyName = "fechaaceptacionSII"
        Me.FechaACD.HeaderText = "Fecha ACD"
        Me.FechaACD.MinimumWidth = 100
        Me.FechaACD.Name = "FechaACD"
        Me.FechaACD.ReadOnly = True
        '
        'FechaERM
        '
        Me.FechaERM.DataPropertyName = "fechaacuseSII"
        Me.FechaERM.HeaderText = "Fecha ERM"
        Me.FechaERM.MinimumWidth = 100
        Me.FechaERM.Name = "FechaERM"
        Me.FechaERM.ReadOnly = True
        '
        'recepcion
        '
        Me.recepcion.DataPropertyName = "recepcion"
        Me.recepcion.HeaderText = "Pathrecepcion"
        Me.recepcion.Name = "recepcion"
        Me.recepcion.ReadOnly = True
        Me.recepcion.Visible = False
        '
        'aprobcomercial
        '
        Me.aprobcomercial.DataPropertyName = "aprobcomercial"
        Me.aprobcomercial.HeaderText = "pathaprobcomercial"
        Me.aprobcomercial.Name = "aprobcomercial"
        Me.aprobcomercial.ReadOnly = True
        Me.aprobcomercial.Visible = False
        '
        'pdfdte
        '
        Me.pdfdte.DataPropertyName = "pdfdte"
        Me.pdfdte.HeaderText = "pathpdfdte"
        Me.pdfdte.Name = "pdfdte"
        Me.pdfdte.ReadOnly = True
        Me.pdfdte.Visible = False
        '
        'flagdescarte
        '
        Me.flagdescarte.DataPropertyName = "flagdescarte"
        Me.flagdescarte.HeaderText = "flagdescarte"
        Me.flagdescarte.Name = "flagdescarte"
        Me.flagdescarte.ReadOnly = True
        Me.flagdescarte.Visible = False
        '
        'subestado
        '
        Me.subestado.DataPropertyName = "subestado"
        Me.subestado.HeaderText = "SubEstado"
        Me.subestado.Name = "subestado"
        Me.subestado.ReadOnly = True
        '
        'diasr
        '
        Me.diasr.DataPropertyName = "dias"
        Me.diasr.HeaderText = "diasr"
        Me.diasr.Name = "diasr"
        Me.diasr.ReadOnly = True
        Me.diasr.Visible = False
        '
        'track
        '
        Me.track.DataPropertyName = "TRACKID"
        Me.track.HeaderText = "track"
        Me.track.Name = "track"
        Me.track.ReadOnly = True
        Me.track.Visible = False
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(1115, 26)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 15
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(45, 9)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(79, 23)
        Me.Button1.TabIndex = 191
        Me.Button1.Text = "Cargar XML"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button2.Location = New System.Drawing.Point(472, 3)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(68, 23)
        Me.Button2.TabIndex = 192
        Me.Button2.Text = "Ver OC"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'ComboTipoDoc
        '
        Me.ComboTipoDoc.FormattingEnabled = True
        Me.ComboTipoDoc.Location = New System.Drawing.Point(12, 223)
        Me.ComboTipoDoc.Name = "ComboTipoDoc"
        Me.ComboTipoDoc.Size = New System.Drawing.Size(166, 21)
        Me.ComboTipoDoc.TabIndex = 195
        '
        'ComboEstadoCont
        '
        Me.ComboEstadoCont.FormattingEnabled = True
        Me.ComboEstadoCont.Location = New System.Drawing.Point(75, 276)
        Me.ComboEstadoCont.Name = "ComboEstadoCont"
        Me.ComboEstadoCont.Size = New System.Drawing.Size(103, 21)
        Me.ComboEstadoCont.TabIndex = 197
        '
        'ButtonBuscar
        '
        Me.ButtonBuscar.Location = New System.Drawing.Point(54, 335)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonBuscar.TabIndex = 200
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(13, 206)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(57, 13)
        Me.Label7.TabIndex = 204
        Me.Label7.Text = "Tipo Doct."
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(75, 156)
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.Size = New System.Drawing.Size(104, 20)
        Me.TxtNombre.TabIndex = 194
        '
        'TxtNroDoc
        '
        Me.TxtNroDoc.Location = New System.Drawing.Point(74, 250)
        Me.TxtNroDoc.Name = "TxtNroDoc"
        Me.TxtNroDoc.Size = New System.Drawing.Size(104, 20)
        Me.TxtNroDoc.TabIndex = 196
        Me.TxtNroDoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(13, 159)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(52, 13)
        Me.Label8.TabIndex = 202
        Me.Label8.Text = "Rut Prov."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 279)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 203
        Me.Label4.Text = "Estado"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 253)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 13)
        Me.Label2.TabIndex = 201
        Me.Label2.Text = "Nro.Doct."
        '
        'btnVerDTE
        '
        Me.btnVerDTE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnVerDTE.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnVerDTE.Location = New System.Drawing.Point(638, 4)
        Me.btnVerDTE.Name = "btnVerDTE"
        Me.btnVerDTE.Size = New System.Drawing.Size(128, 23)
        Me.btnVerDTE.TabIndex = 210
        Me.btnVerDTE.Text = "Ver DTE"
        Me.btnVerDTE.UseVisualStyleBackColor = True
        '
        'PanelAcepta
        '
        Me.PanelAcepta.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelAcepta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelAcepta.Controls.Add(Me.GroupBox1)
        Me.PanelAcepta.Location = New System.Drawing.Point(731, 78)
        Me.PanelAcepta.Name = "PanelAcepta"
        Me.PanelAcepta.Size = New System.Drawing.Size(360, 234)
        Me.PanelAcepta.TabIndex = 211
        Me.PanelAcepta.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.cb_mesok)
        Me.GroupBox1.Controls.Add(Me.cb_anook)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.LBLPERIODOREGM)
        Me.GroupBox1.Controls.Add(Me.LBLPERIODOREGA)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.LBLFREGISTRO)
        Me.GroupBox1.Controls.Add(Me.LBLFRSII)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.btngrabardoc)
        Me.GroupBox1.Controls.Add(Me.btncancelpnlacepta)
        Me.GroupBox1.Controls.Add(Me.ComboObra)
        Me.GroupBox1.Controls.Add(Me.RadioContabilidad)
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(5, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(346, 219)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        '
        'cb_mesok
        '
        Me.cb_mesok.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_mesok.FormattingEnabled = True
        Me.cb_mesok.Location = New System.Drawing.Point(214, 84)
        Me.cb_mesok.Name = "cb_mesok"
        Me.cb_mesok.Size = New System.Drawing.Size(49, 21)
        Me.cb_mesok.TabIndex = 646
        '
        'cb_anook
        '
        Me.cb_anook.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_anook.FormattingEnabled = True
        Me.cb_anook.Location = New System.Drawing.Point(119, 84)
        Me.cb_anook.Name = "cb_anook"
        Me.cb_anook.Size = New System.Drawing.Size(59, 21)
        Me.cb_anook.TabIndex = 645
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(180, 87)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(33, 13)
        Me.Label18.TabIndex = 644
        Me.Label18.Text = "MES"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(84, 87)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(33, 13)
        Me.Label3.TabIndex = 643
        Me.Label3.Text = "AÑO"
        '
        'LBLPERIODOREGM
        '
        Me.LBLPERIODOREGM.AutoSize = True
        Me.LBLPERIODOREGM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLPERIODOREGM.Location = New System.Drawing.Point(204, 85)
        Me.LBLPERIODOREGM.Name = "LBLPERIODOREGM"
        Me.LBLPERIODOREGM.Size = New System.Drawing.Size(65, 13)
        Me.LBLPERIODOREGM.TabIndex = 24
        Me.LBLPERIODOREGM.Text = "PERIODO : "
        '
        'LBLPERIODOREGA
        '
        Me.LBLPERIODOREGA.AutoSize = True
        Me.LBLPERIODOREGA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLPERIODOREGA.Location = New System.Drawing.Point(117, 89)
        Me.LBLPERIODOREGA.Name = "LBLPERIODOREGA"
        Me.LBLPERIODOREGA.Size = New System.Drawing.Size(65, 13)
        Me.LBLPERIODOREGA.TabIndex = 23
        Me.LBLPERIODOREGA.Text = "PERIODO : "
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(9, 85)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(65, 13)
        Me.Label21.TabIndex = 22
        Me.Label21.Text = "PERIODO : "
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(9, 59)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(254, 13)
        Me.Label20.TabIndex = 21
        Me.Label20.Text = "El documento se incorporará al Registro de Compras"
        '
        'LBLFREGISTRO
        '
        Me.LBLFREGISTRO.AutoSize = True
        Me.LBLFREGISTRO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLFREGISTRO.Location = New System.Drawing.Point(130, 36)
        Me.LBLFREGISTRO.Name = "LBLFREGISTRO"
        Me.LBLFREGISTRO.Size = New System.Drawing.Size(37, 13)
        Me.LBLFREGISTRO.TabIndex = 20
        Me.LBLFREGISTRO.Text = "Fecha"
        '
        'LBLFRSII
        '
        Me.LBLFRSII.AutoSize = True
        Me.LBLFRSII.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLFRSII.Location = New System.Drawing.Point(130, 14)
        Me.LBLFRSII.Name = "LBLFRSII"
        Me.LBLFRSII.Size = New System.Drawing.Size(37, 13)
        Me.LBLFRSII.TabIndex = 19
        Me.LBLFRSII.Text = "Fecha"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(82, 7)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(0, 13)
        Me.Label17.TabIndex = 18
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(10, 36)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(113, 13)
        Me.Label16.TabIndex = 17
        Me.Label16.Text = "Fecha Acuse Recibo :"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(8, 14)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(81, 13)
        Me.Label15.TabIndex = 16
        Me.Label15.Text = "Recepcion SII :"
        '
        'btngrabardoc
        '
        Me.btngrabardoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btngrabardoc.Location = New System.Drawing.Point(13, 161)
        Me.btngrabardoc.Name = "btngrabardoc"
        Me.btngrabardoc.Size = New System.Drawing.Size(218, 45)
        Me.btngrabardoc.TabIndex = 14
        Me.btngrabardoc.Text = "Grabar"
        Me.btngrabardoc.UseVisualStyleBackColor = True
        '
        'btncancelpnlacepta
        '
        Me.btncancelpnlacepta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btncancelpnlacepta.Location = New System.Drawing.Point(237, 162)
        Me.btncancelpnlacepta.Name = "btncancelpnlacepta"
        Me.btncancelpnlacepta.Size = New System.Drawing.Size(87, 23)
        Me.btncancelpnlacepta.TabIndex = 13
        Me.btncancelpnlacepta.Text = "Cancelar"
        Me.btncancelpnlacepta.UseVisualStyleBackColor = True
        '
        'ComboObra
        '
        Me.ComboObra.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboObra.FormattingEnabled = True
        Me.ComboObra.Location = New System.Drawing.Point(119, 109)
        Me.ComboObra.Name = "ComboObra"
        Me.ComboObra.Size = New System.Drawing.Size(207, 21)
        Me.ComboObra.TabIndex = 11
        '
        'RadioContabilidad
        '
        Me.RadioContabilidad.AutoSize = True
        Me.RadioContabilidad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioContabilidad.Location = New System.Drawing.Point(6, 131)
        Me.RadioContabilidad.Name = "RadioContabilidad"
        Me.RadioContabilidad.Size = New System.Drawing.Size(83, 17)
        Me.RadioContabilidad.TabIndex = 2
        Me.RadioContabilidad.TabStop = True
        Me.RadioContabilidad.Text = "Contabilidad"
        Me.RadioContabilidad.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton1.Location = New System.Drawing.Point(6, 109)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(107, 17)
        Me.RadioButton1.TabIndex = 1
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Sistema de Costo"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'PanelRchz
        '
        Me.PanelRchz.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelRchz.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelRchz.Controls.Add(Me.GroupBox2)
        Me.PanelRchz.Location = New System.Drawing.Point(816, 77)
        Me.PanelRchz.Name = "PanelRchz"
        Me.PanelRchz.Size = New System.Drawing.Size(274, 176)
        Me.PanelRchz.TabIndex = 212
        Me.PanelRchz.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.cb_tiporeclamo)
        Me.GroupBox2.Controls.Add(Me.txtmtvrchz)
        Me.GroupBox2.Controls.Add(Me.btnrechzok)
        Me.GroupBox2.Controls.Add(Me.btncancelrchz)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(266, 170)
        Me.GroupBox2.TabIndex = 11
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Reclamo / Rechazo DTE"
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(7, 134)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(252, 33)
        Me.Label19.TabIndex = 214
        Me.Label19.Text = "Este rechazo será registrado automáticamente en el SII"
        '
        'cb_tiporeclamo
        '
        Me.cb_tiporeclamo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_tiporeclamo.FormattingEnabled = True
        Me.cb_tiporeclamo.Location = New System.Drawing.Point(7, 22)
        Me.cb_tiporeclamo.Name = "cb_tiporeclamo"
        Me.cb_tiporeclamo.Size = New System.Drawing.Size(252, 21)
        Me.cb_tiporeclamo.TabIndex = 15
        '
        'txtmtvrchz
        '
        Me.txtmtvrchz.Location = New System.Drawing.Point(9, 69)
        Me.txtmtvrchz.Multiline = True
        Me.txtmtvrchz.Name = "txtmtvrchz"
        Me.txtmtvrchz.Size = New System.Drawing.Size(251, 31)
        Me.txtmtvrchz.TabIndex = 213
        '
        'btnrechzok
        '
        Me.btnrechzok.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnrechzok.Location = New System.Drawing.Point(104, 105)
        Me.btnrechzok.Name = "btnrechzok"
        Me.btnrechzok.Size = New System.Drawing.Size(75, 23)
        Me.btnrechzok.TabIndex = 14
        Me.btnrechzok.Text = "Grabar"
        Me.btnrechzok.UseVisualStyleBackColor = True
        '
        'btncancelrchz
        '
        Me.btncancelrchz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btncancelrchz.Location = New System.Drawing.Point(185, 105)
        Me.btncancelrchz.Name = "btncancelrchz"
        Me.btncancelrchz.Size = New System.Drawing.Size(75, 23)
        Me.btncancelrchz.TabIndex = 13
        Me.btncancelrchz.Text = "Cancelar"
        Me.btncancelrchz.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(7, 55)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(134, 13)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Motivo Rechazo Comercial"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'btnverguias
        '
        Me.btnverguias.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnverguias.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnverguias.Location = New System.Drawing.Point(392, 3)
        Me.btnverguias.Name = "btnverguias"
        Me.btnverguias.Size = New System.Drawing.Size(74, 23)
        Me.btnverguias.TabIndex = 213
        Me.btnverguias.Text = "Ver Guias"
        Me.btnverguias.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button3.Location = New System.Drawing.Point(391, 30)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(74, 23)
        Me.Button3.TabIndex = 214
        Me.Button3.Text = "Ver EP"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button4.Location = New System.Drawing.Point(262, 29)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(121, 23)
        Me.Button4.TabIndex = 215
        Me.Button4.Text = "Ver Asignación de EP"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button5.Location = New System.Drawing.Point(262, 3)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(121, 23)
        Me.Button5.TabIndex = 216
        Me.Button5.Text = "Ver Liq. Maquinarias"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Location = New System.Drawing.Point(549, 4)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(83, 23)
        Me.Button6.TabIndex = 217
        Me.Button6.Text = "Descartar"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(127, 9)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(99, 23)
        Me.Button7.TabIndex = 218
        Me.Button7.Text = "Acuse Recibo"
        Me.Button7.UseVisualStyleBackColor = True
        Me.Button7.Visible = False
        '
        'btn_desm
        '
        Me.btn_desm.Location = New System.Drawing.Point(5, 49)
        Me.btn_desm.Name = "btn_desm"
        Me.btn_desm.Size = New System.Drawing.Size(99, 23)
        Me.btn_desm.TabIndex = 219
        Me.btn_desm.Text = "Descarte Masivo"
        Me.btn_desm.UseVisualStyleBackColor = True
        '
        'SaveFile
        '
        Me.SaveFile.Filter = "Archivos Excel |*.xls"
        '
        'ButtonExportar
        '
        Me.ButtonExportar.Location = New System.Drawing.Point(110, 49)
        Me.ButtonExportar.Name = "ButtonExportar"
        Me.ButtonExportar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonExportar.TabIndex = 619
        Me.ButtonExportar.Text = "Exportar"
        Me.ButtonExportar.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(13, 182)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(63, 13)
        Me.Label5.TabIndex = 620
        Me.Label5.Text = "Razon Soc."
        '
        'txtrazonsoc
        '
        Me.txtrazonsoc.Location = New System.Drawing.Point(75, 179)
        Me.txtrazonsoc.Name = "txtrazonsoc"
        Me.txtrazonsoc.Size = New System.Drawing.Size(104, 20)
        Me.txtrazonsoc.TabIndex = 621
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(13, 95)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 13)
        Me.Label6.TabIndex = 623
        Me.Label6.Text = "Año"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(96, 95)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(30, 13)
        Me.Label9.TabIndex = 624
        Me.Label9.Text = "Mes"
        '
        'LblAno
        '
        Me.LblAno.AutoSize = True
        Me.LblAno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAno.Location = New System.Drawing.Point(42, 95)
        Me.LblAno.Name = "LblAno"
        Me.LblAno.Size = New System.Drawing.Size(46, 13)
        Me.LblAno.TabIndex = 625
        Me.LblAno.Text = "Estado"
        '
        'Lblmes
        '
        Me.Lblmes.AutoSize = True
        Me.Lblmes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblmes.Location = New System.Drawing.Point(124, 95)
        Me.Lblmes.Name = "Lblmes"
        Me.Lblmes.Size = New System.Drawing.Size(46, 13)
        Me.Lblmes.TabIndex = 626
        Me.Lblmes.Text = "Estado"
        '
        'btn_descarteMasivo
        '
        Me.btn_descarteMasivo.Location = New System.Drawing.Point(232, 9)
        Me.btn_descarteMasivo.Name = "btn_descarteMasivo"
        Me.btn_descarteMasivo.Size = New System.Drawing.Size(29, 23)
        Me.btn_descarteMasivo.TabIndex = 627
        Me.btn_descarteMasivo.Text = "Descarte Masivo"
        Me.btn_descarteMasivo.UseVisualStyleBackColor = True
        Me.btn_descarteMasivo.Visible = False
        '
        'PanelNCred
        '
        Me.PanelNCred.Controls.Add(Me.ButtonAceptNCred)
        Me.PanelNCred.Controls.Add(Me.DGNotasCredito)
        Me.PanelNCred.Controls.Add(Me.ButtonCancelNCred)
        Me.PanelNCred.Location = New System.Drawing.Point(227, 79)
        Me.PanelNCred.Name = "PanelNCred"
        Me.PanelNCred.Size = New System.Drawing.Size(596, 256)
        Me.PanelNCred.TabIndex = 628
        Me.PanelNCred.Visible = False
        '
        'ButtonAceptNCred
        '
        Me.ButtonAceptNCred.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAceptNCred.Location = New System.Drawing.Point(428, 229)
        Me.ButtonAceptNCred.Name = "ButtonAceptNCred"
        Me.ButtonAceptNCred.Size = New System.Drawing.Size(75, 23)
        Me.ButtonAceptNCred.TabIndex = 16
        Me.ButtonAceptNCred.Text = "Aceptar"
        Me.ButtonAceptNCred.UseVisualStyleBackColor = True
        '
        'DGNotasCredito
        '
        Me.DGNotasCredito.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.DGNotasCredito.AllowUserToAddRows = False
        Me.DGNotasCredito.AllowUserToDeleteRows = False
        Me.DGNotasCredito.AllowUserToOrderColumns = True
        Me.DGNotasCredito.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGNotasCredito.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DGNotasCredito.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdCabeza, Me.NroDoc1, Me.TipoDoc, Me.FEmision, Me.FechaVence, Me.Rut1, Me.Proveedor, Me.EstadoDoc, Me.Neto1, Me.Exento1, Me.Especifico, Me.IVA1, Me.Total1})
        Me.DGNotasCredito.Location = New System.Drawing.Point(14, 10)
        Me.DGNotasCredito.Name = "DGNotasCredito"
        Me.DGNotasCredito.ReadOnly = True
        Me.DGNotasCredito.RowHeadersWidth = 11
        Me.DGNotasCredito.RowTemplate.Height = 15
        Me.DGNotasCredito.Size = New System.Drawing.Size(570, 213)
        Me.DGNotasCredito.TabIndex = 15
        '
        'IdCabeza
        '
        Me.IdCabeza.DataPropertyName = "IdCabeza"
        Me.IdCabeza.HeaderText = "IdCabeza"
        Me.IdCabeza.Name = "IdCabeza"
        Me.IdCabeza.ReadOnly = True
        '
        'NroDoc1
        '
        Me.NroDoc1.DataPropertyName = "NroDoc"
        Me.NroDoc1.FillWeight = 27.91878!
        Me.NroDoc1.HeaderText = "Nro.Doct."
        Me.NroDoc1.Name = "NroDoc1"
        Me.NroDoc1.ReadOnly = True
        Me.NroDoc1.Width = 70
        '
        'TipoDoc
        '
        Me.TipoDoc.DataPropertyName = "TipoDoc"
        Me.TipoDoc.FillWeight = 27.91878!
        Me.TipoDoc.HeaderText = "Tipo Documento"
        Me.TipoDoc.Name = "TipoDoc"
        Me.TipoDoc.ReadOnly = True
        '
        'FEmision
        '
        Me.FEmision.DataPropertyName = "FEmision"
        Me.FEmision.FillWeight = 27.91878!
        Me.FEmision.HeaderText = "F.Emision"
        Me.FEmision.Name = "FEmision"
        Me.FEmision.ReadOnly = True
        Me.FEmision.Width = 70
        '
        'FechaVence
        '
        Me.FechaVence.DataPropertyName = "FechaVence"
        Me.FechaVence.HeaderText = "FechaVence"
        Me.FechaVence.Name = "FechaVence"
        Me.FechaVence.ReadOnly = True
        Me.FechaVence.Width = 70
        '
        'Rut1
        '
        Me.Rut1.DataPropertyName = "Rut"
        Me.Rut1.FillWeight = 27.91878!
        Me.Rut1.HeaderText = "Rut"
        Me.Rut1.Name = "Rut1"
        Me.Rut1.ReadOnly = True
        Me.Rut1.Width = 80
        '
        'Proveedor
        '
        Me.Proveedor.DataPropertyName = "Proveedor"
        Me.Proveedor.FillWeight = 820.8123!
        Me.Proveedor.HeaderText = "Proveedor"
        Me.Proveedor.Name = "Proveedor"
        Me.Proveedor.ReadOnly = True
        Me.Proveedor.Width = 150
        '
        'EstadoDoc
        '
        Me.EstadoDoc.DataPropertyName = "EstadoDoc"
        Me.EstadoDoc.FillWeight = 27.91878!
        Me.EstadoDoc.HeaderText = "Estado"
        Me.EstadoDoc.Name = "EstadoDoc"
        Me.EstadoDoc.ReadOnly = True
        Me.EstadoDoc.Width = 85
        '
        'Neto1
        '
        Me.Neto1.DataPropertyName = "Neto"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N2"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.Neto1.DefaultCellStyle = DataGridViewCellStyle8
        Me.Neto1.FillWeight = 27.91878!
        Me.Neto1.HeaderText = "Neto"
        Me.Neto1.Name = "Neto1"
        Me.Neto1.ReadOnly = True
        Me.Neto1.Width = 75
        '
        'Exento1
        '
        Me.Exento1.DataPropertyName = "Exento"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "N2"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.Exento1.DefaultCellStyle = DataGridViewCellStyle9
        Me.Exento1.FillWeight = 27.91878!
        Me.Exento1.HeaderText = "Exento"
        Me.Exento1.Name = "Exento1"
        Me.Exento1.ReadOnly = True
        Me.Exento1.Width = 75
        '
        'Especifico
        '
        Me.Especifico.DataPropertyName = "Especifico"
        Me.Especifico.HeaderText = "Especifico"
        Me.Especifico.Name = "Especifico"
        Me.Especifico.ReadOnly = True
        Me.Especifico.Width = 75
        '
        'IVA1
        '
        Me.IVA1.DataPropertyName = "IVA"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "N2"
        DataGridViewCellStyle10.NullValue = Nothing
        Me.IVA1.DefaultCellStyle = DataGridViewCellStyle10
        Me.IVA1.FillWeight = 27.91878!
        Me.IVA1.HeaderText = "Iva"
        Me.IVA1.Name = "IVA1"
        Me.IVA1.ReadOnly = True
        Me.IVA1.Width = 75
        '
        'Total1
        '
        Me.Total1.DataPropertyName = "Total"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "N0"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.Total1.DefaultCellStyle = DataGridViewCellStyle11
        Me.Total1.FillWeight = 27.91878!
        Me.Total1.HeaderText = "Total"
        Me.Total1.Name = "Total1"
        Me.Total1.ReadOnly = True
        Me.Total1.Width = 75
        '
        'ButtonCancelNCred
        '
        Me.ButtonCancelNCred.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCancelNCred.Location = New System.Drawing.Point(509, 229)
        Me.ButtonCancelNCred.Name = "ButtonCancelNCred"
        Me.ButtonCancelNCred.Size = New System.Drawing.Size(75, 23)
        Me.ButtonCancelNCred.TabIndex = 14
        Me.ButtonCancelNCred.Text = "Cancelar"
        Me.ButtonCancelNCred.UseVisualStyleBackColor = True
        '
        'PanelCambioObra
        '
        Me.PanelCambioObra.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelCambioObra.Controls.Add(Me.LblNroDoc)
        Me.PanelCambioObra.Controls.Add(Me.LblRut)
        Me.PanelCambioObra.Controls.Add(Me.LbLTipoDoc)
        Me.PanelCambioObra.Controls.Add(Me.Label13)
        Me.PanelCambioObra.Controls.Add(Me.LblObraActual)
        Me.PanelCambioObra.Controls.Add(Me.BtnGrabar)
        Me.PanelCambioObra.Controls.Add(Me.BtnCancelar)
        Me.PanelCambioObra.Controls.Add(Me.lbl1)
        Me.PanelCambioObra.Controls.Add(Me.ComboObraCambio)
        Me.PanelCambioObra.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelCambioObra.Location = New System.Drawing.Point(185, 127)
        Me.PanelCambioObra.Name = "PanelCambioObra"
        Me.PanelCambioObra.Size = New System.Drawing.Size(264, 128)
        Me.PanelCambioObra.TabIndex = 12
        Me.PanelCambioObra.TabStop = False
        Me.PanelCambioObra.Text = "Cambiar Destino Asignado"
        '
        'LblNroDoc
        '
        Me.LblNroDoc.AutoSize = True
        Me.LblNroDoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblNroDoc.Location = New System.Drawing.Point(200, 14)
        Me.LblNroDoc.Name = "LblNroDoc"
        Me.LblNroDoc.Size = New System.Drawing.Size(44, 13)
        Me.LblNroDoc.TabIndex = 19
        Me.LblNroDoc.Text = "NroDoc"
        Me.LblNroDoc.Visible = False
        '
        'LblRut
        '
        Me.LblRut.AutoSize = True
        Me.LblRut.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRut.Location = New System.Drawing.Point(200, 25)
        Me.LblRut.Name = "LblRut"
        Me.LblRut.Size = New System.Drawing.Size(24, 13)
        Me.LblRut.TabIndex = 18
        Me.LblRut.Text = "Rut"
        Me.LblRut.Visible = False
        '
        'LbLTipoDoc
        '
        Me.LbLTipoDoc.AutoSize = True
        Me.LbLTipoDoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LbLTipoDoc.Location = New System.Drawing.Point(165, 12)
        Me.LbLTipoDoc.Name = "LbLTipoDoc"
        Me.LbLTipoDoc.Size = New System.Drawing.Size(48, 13)
        Me.LbLTipoDoc.TabIndex = 17
        Me.LbLTipoDoc.Text = "TipoDoc"
        Me.LbLTipoDoc.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(6, 21)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(76, 13)
        Me.Label13.TabIndex = 16
        Me.Label13.Text = "Destino Actual"
        '
        'LblObraActual
        '
        Me.LblObraActual.AutoSize = True
        Me.LblObraActual.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblObraActual.Location = New System.Drawing.Point(90, 21)
        Me.LblObraActual.Name = "LblObraActual"
        Me.LblObraActual.Size = New System.Drawing.Size(30, 13)
        Me.LblObraActual.TabIndex = 15
        Me.LblObraActual.Text = "Obra"
        '
        'BtnGrabar
        '
        Me.BtnGrabar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnGrabar.Location = New System.Drawing.Point(33, 94)
        Me.BtnGrabar.Name = "BtnGrabar"
        Me.BtnGrabar.Size = New System.Drawing.Size(86, 23)
        Me.BtnGrabar.TabIndex = 14
        Me.BtnGrabar.Text = "Grabar"
        Me.BtnGrabar.UseVisualStyleBackColor = True
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCancelar.Location = New System.Drawing.Point(126, 95)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(87, 23)
        Me.BtnCancelar.TabIndex = 13
        Me.BtnCancelar.Text = "Cancelar"
        Me.BtnCancelar.UseVisualStyleBackColor = True
        '
        'lbl1
        '
        Me.lbl1.AutoSize = True
        Me.lbl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl1.Location = New System.Drawing.Point(7, 43)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Size = New System.Drawing.Size(78, 13)
        Me.lbl1.TabIndex = 12
        Me.lbl1.Text = "Destino Nuevo"
        '
        'ComboObraCambio
        '
        Me.ComboObraCambio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboObraCambio.FormattingEnabled = True
        Me.ComboObraCambio.Location = New System.Drawing.Point(9, 62)
        Me.ComboObraCambio.Name = "ComboObraCambio"
        Me.ComboObraCambio.Size = New System.Drawing.Size(245, 21)
        Me.ComboObraCambio.TabIndex = 11
        '
        'ComboSubEstado
        '
        Me.ComboSubEstado.FormattingEnabled = True
        Me.ComboSubEstado.Location = New System.Drawing.Point(75, 303)
        Me.ComboSubEstado.Name = "ComboSubEstado"
        Me.ComboSubEstado.Size = New System.Drawing.Size(103, 21)
        Me.ComboSubEstado.TabIndex = 629
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(10, 307)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(62, 13)
        Me.Label10.TabIndex = 630
        Me.Label10.Text = "Sub Estado"
        '
        'Button8
        '
        Me.Button8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.Location = New System.Drawing.Point(549, 30)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(83, 23)
        Me.Button8.TabIndex = 631
        Me.Button8.Text = "En Analisis"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'ComboMes
        '
        Me.ComboMes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboMes.FormattingEnabled = True
        Me.ComboMes.Location = New System.Drawing.Point(78, 127)
        Me.ComboMes.Name = "ComboMes"
        Me.ComboMes.Size = New System.Drawing.Size(46, 21)
        Me.ComboMes.TabIndex = 633
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(11, 132)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(66, 13)
        Me.Label11.TabIndex = 634
        Me.Label11.Text = "Mes Emision"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(13, 82)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(90, 13)
        Me.Label12.TabIndex = 635
        Me.Label12.Text = "Periodo Actual"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Location = New System.Drawing.Point(877, 250)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(274, 118)
        Me.Panel1.TabIndex = 636
        Me.Panel1.Visible = False
        '
        'DGVBuscar1
        '
        Me.DGVBuscar1.AllowUserToAddRows = False
        Me.DGVBuscar1.AllowUserToDeleteRows = False
        Me.DGVBuscar1.AllowUserToOrderColumns = True
        Me.DGVBuscar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVBuscar1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DGVBuscar1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Clientesii, Me.empresasii, Me.tipodoc2, Me.foliodte2, Me.DataGridViewTextBoxColumn4, Me.RutEmisor, Me.razonemisor, Me.IdDTECabeza, Me.tipodte2, Me.DataGridViewTextBoxColumn5, Me.RecibidoSII, Me.DataGridViewTextBoxColumn6, Me.TrackId})
        Me.DGVBuscar1.Location = New System.Drawing.Point(195, 434)
        Me.DGVBuscar1.Name = "DGVBuscar1"
        Me.DGVBuscar1.ReadOnly = True
        Me.DGVBuscar1.RowHeadersWidth = 10
        Me.DGVBuscar1.RowTemplate.Height = 15
        Me.DGVBuscar1.Size = New System.Drawing.Size(806, 156)
        Me.DGVBuscar1.TabIndex = 637
        '
        'Clientesii
        '
        Me.Clientesii.DataPropertyName = "CLIENTE"
        Me.Clientesii.HeaderText = "Cliente"
        Me.Clientesii.Name = "Clientesii"
        Me.Clientesii.ReadOnly = True
        Me.Clientesii.Visible = False
        Me.Clientesii.Width = 110
        '
        'empresasii
        '
        Me.empresasii.DataPropertyName = "empresa"
        Me.empresasii.HeaderText = "Empresa"
        Me.empresasii.Name = "empresasii"
        Me.empresasii.ReadOnly = True
        Me.empresasii.Visible = False
        Me.empresasii.Width = 190
        '
        'tipodoc2
        '
        Me.tipodoc2.DataPropertyName = "TIPO_DTE_DESC"
        Me.tipodoc2.HeaderText = "Tipo Documento"
        Me.tipodoc2.Name = "tipodoc2"
        Me.tipodoc2.ReadOnly = True
        Me.tipodoc2.Width = 160
        '
        'foliodte2
        '
        Me.foliodte2.DataPropertyName = "Folio_DTE"
        Me.foliodte2.HeaderText = "Nro. Doct."
        Me.foliodte2.Name = "foliodte2"
        Me.foliodte2.ReadOnly = True
        Me.foliodte2.Width = 80
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "FECHA_EMISION"
        Me.DataGridViewTextBoxColumn4.HeaderText = "F.Emision"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 76
        '
        'RutEmisor
        '
        Me.RutEmisor.DataPropertyName = "RUT_EMISOR"
        Me.RutEmisor.HeaderText = "Rut"
        Me.RutEmisor.Name = "RutEmisor"
        Me.RutEmisor.ReadOnly = True
        Me.RutEmisor.Width = 80
        '
        'razonemisor
        '
        Me.razonemisor.DataPropertyName = "RAZON_SOCIAL"
        Me.razonemisor.HeaderText = "Razon Social"
        Me.razonemisor.Name = "razonemisor"
        Me.razonemisor.ReadOnly = True
        Me.razonemisor.Width = 300
        '
        'IdDTECabeza
        '
        Me.IdDTECabeza.DataPropertyName = "IdDTECabeza"
        Me.IdDTECabeza.HeaderText = "IdCabeza"
        Me.IdDTECabeza.Name = "IdDTECabeza"
        Me.IdDTECabeza.ReadOnly = True
        Me.IdDTECabeza.Visible = False
        '
        'tipodte2
        '
        Me.tipodte2.DataPropertyName = "TIPO_DTE_COD"
        Me.tipodte2.HeaderText = "CodDTE"
        Me.tipodte2.Name = "tipodte2"
        Me.tipodte2.ReadOnly = True
        Me.tipodte2.Visible = False
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "MONTO_TOTAL"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "N0"
        DataGridViewCellStyle12.NullValue = Nothing
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridViewTextBoxColumn5.HeaderText = "Total"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'RecibidoSII
        '
        Me.RecibidoSII.DataPropertyName = "FECHA_HORA_RECEP_SII"
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.Format = "g"
        DataGridViewCellStyle13.NullValue = Nothing
        Me.RecibidoSII.DefaultCellStyle = DataGridViewCellStyle13
        Me.RecibidoSII.HeaderText = "Recibido SII"
        Me.RecibidoSII.Name = "RecibidoSII"
        Me.RecibidoSII.ReadOnly = True
        Me.RecibidoSII.Width = 115
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "ESTADO"
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle14
        Me.DataGridViewTextBoxColumn6.HeaderText = "Estado"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Visible = False
        Me.DataGridViewTextBoxColumn6.Width = 90
        '
        'TrackId
        '
        Me.TrackId.DataPropertyName = "TrackId"
        Me.TrackId.HeaderText = "TrackId"
        Me.TrackId.Name = "TrackId"
        Me.TrackId.ReadOnly = True
        Me.TrackId.Visible = False
        Me.TrackId.Width = 90
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(192, 418)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(265, 13)
        Me.Label14.TabIndex = 638
        Me.Label14.Text = "Documentos No Recibidos - Informados al SII"
        '
        'btnrsiiRCD
        '
        Me.btnrsiiRCD.Location = New System.Drawing.Point(3, 64)
        Me.btnrsiiRCD.Name = "btnrsiiRCD"
        Me.btnrsiiRCD.Size = New System.Drawing.Size(125, 34)
        Me.btnrsiiRCD.TabIndex = 640
        Me.btnrsiiRCD.Text = "Rechazo Contenido del Documento"
        Me.btnrsiiRCD.UseVisualStyleBackColor = True
        '
        'btnrsiiRFP
        '
        Me.btnrsiiRFP.Location = New System.Drawing.Point(3, 104)
        Me.btnrsiiRFP.Name = "btnrsiiRFP"
        Me.btnrsiiRFP.Size = New System.Drawing.Size(123, 24)
        Me.btnrsiiRFP.TabIndex = 641
        Me.btnrsiiRFP.Text = "Rechazo Falta Parcial"
        Me.btnrsiiRFP.UseVisualStyleBackColor = True
        '
        'btnrsiiRFT
        '
        Me.btnrsiiRFT.Location = New System.Drawing.Point(3, 134)
        Me.btnrsiiRFT.Name = "btnrsiiRFT"
        Me.btnrsiiRFT.Size = New System.Drawing.Size(123, 26)
        Me.btnrsiiRFT.TabIndex = 642
        Me.btnrsiiRFT.Text = "Rechazo Falta Total "
        Me.btnrsiiRFT.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.Button12)
        Me.Panel2.Controls.Add(Me.btnrsiiRCD)
        Me.Panel2.Controls.Add(Me.btnrsiiRFP)
        Me.Panel2.Controls.Add(Me.btnrsiiRFT)
        Me.Panel2.Location = New System.Drawing.Point(1007, 417)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(136, 173)
        Me.Panel2.TabIndex = 643
        '
        'Button12
        '
        Me.Button12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button12.Location = New System.Drawing.Point(3, 35)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(125, 23)
        Me.Button12.TabIndex = 645
        Me.Button12.Text = "Historial de Eventos SII"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'PictureBox5
        '
        Me.PictureBox5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox5.Location = New System.Drawing.Point(5, 79)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(184, 32)
        Me.PictureBox5.TabIndex = 622
        Me.PictureBox5.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox4.Location = New System.Drawing.Point(0, 596)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1151, 32)
        Me.PictureBox4.TabIndex = 181
        Me.PictureBox4.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1151, 45)
        Me.PictureBox2.TabIndex = 178
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(5, 116)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(184, 252)
        Me.PictureBox1.TabIndex = 170
        Me.PictureBox1.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1855, 76)
        Me.PictureBox3.TabIndex = 180
        Me.PictureBox3.TabStop = False
        '
        'Button11
        '
        Me.Button11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button11.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button11.Location = New System.Drawing.Point(638, 31)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(128, 23)
        Me.Button11.TabIndex = 644
        Me.Button11.Text = "Eventos SII"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Salmon
        Me.Panel3.Location = New System.Drawing.Point(3, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(19, 20)
        Me.Panel3.TabIndex = 645
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.LightYellow
        Me.Panel4.Location = New System.Drawing.Point(3, 54)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(19, 20)
        Me.Panel4.TabIndex = 646
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(25, 8)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(156, 13)
        Me.Label22.TabIndex = 645
        Me.Label22.Text = "Registro con acuse recibo"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(25, 59)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(153, 13)
        Me.Label23.TabIndex = 647
        Me.Label23.Text = "Registro por vencer plazo"
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.Label25)
        Me.Panel5.Controls.Add(Me.Label24)
        Me.Panel5.Controls.Add(Me.Label22)
        Me.Panel5.Controls.Add(Me.Panel4)
        Me.Panel5.Controls.Add(Me.Label23)
        Me.Panel5.Controls.Add(Me.Panel3)
        Me.Panel5.Location = New System.Drawing.Point(5, 374)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(184, 105)
        Me.Panel5.TabIndex = 648
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(25, 74)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(99, 13)
        Me.Label25.TabIndex = 649
        Me.Label25.Text = "Acuse de recibo"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(25, 23)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(149, 13)
        Me.Label24.TabIndex = 648
        Me.Label24.Text = "por vencimiento de plazo"
        '
        'ButtonReciboMerca
        '
        Me.ButtonReciboMerca.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonReciboMerca.BackColor = System.Drawing.Color.PaleGreen
        Me.ButtonReciboMerca.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonReciboMerca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonReciboMerca.Location = New System.Drawing.Point(797, 29)
        Me.ButtonReciboMerca.Name = "ButtonReciboMerca"
        Me.ButtonReciboMerca.Size = New System.Drawing.Size(283, 21)
        Me.ButtonReciboMerca.TabIndex = 649
        Me.ButtonReciboMerca.Text = "ERM: Otorga Recibo de Mercaderías o Serv."
        Me.ButtonReciboMerca.UseVisualStyleBackColor = False
        '
        'ButtonVerObra
        '
        Me.ButtonVerObra.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonVerObra.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonVerObra.Location = New System.Drawing.Point(472, 32)
        Me.ButtonVerObra.Name = "ButtonVerObra"
        Me.ButtonVerObra.Size = New System.Drawing.Size(68, 40)
        Me.ButtonVerObra.TabIndex = 650
        Me.ButtonVerObra.Text = "Ver Destino"
        Me.ButtonVerObra.UseVisualStyleBackColor = True
        '
        'Grilla1
        '
        Appearance1.BackColor = System.Drawing.SystemColors.Window
        Appearance1.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.Grilla1.DisplayLayout.Appearance = Appearance1
        Me.Grilla1.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Grilla1.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance2.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance2.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance2.BorderColor = System.Drawing.SystemColors.Window
        Me.Grilla1.DisplayLayout.GroupByBox.Appearance = Appearance2
        Appearance3.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Grilla1.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance3
        Me.Grilla1.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Grilla1.DisplayLayout.GroupByBox.Prompt = "Arrastre una columna hacia acá para agrupar con respecto a esa columna..."
        Appearance4.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance4.BackColor2 = System.Drawing.SystemColors.Control
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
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
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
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
        Me.Grilla1.Location = New System.Drawing.Point(5, 22)
        Me.Grilla1.Name = "Grilla1"
        Me.Grilla1.Size = New System.Drawing.Size(10, 10)
        Me.Grilla1.TabIndex = 632
        Me.Grilla1.Text = "Grilla1"
        Me.Grilla1.Visible = False
        '
        'btnActualizar
        '
        Me.btnActualizar.AccessibleRole = System.Windows.Forms.AccessibleRole.Diagram
        Me.btnActualizar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnActualizar.Location = New System.Drawing.Point(5, 558)
        Me.btnActualizar.Name = "btnActualizar"
        Me.btnActualizar.Size = New System.Drawing.Size(184, 32)
        Me.btnActualizar.TabIndex = 646
        Me.btnActualizar.Text = "Actualizar "
        Me.btnActualizar.UseVisualStyleBackColor = True
        '
        'FormBDTEContDoc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1151, 628)
        Me.Controls.Add(Me.btnActualizar)
        Me.Controls.Add(Me.PanelCambioObra)
        Me.Controls.Add(Me.ButtonVerObra)
        Me.Controls.Add(Me.ButtonReciboMerca)
        Me.Controls.Add(Me.PanelRchz)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.PanelAcepta)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.DGVBuscar1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.ComboMes)
        Me.Controls.Add(Me.Grilla1)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.ComboSubEstado)
        Me.Controls.Add(Me.PanelNCred)
        Me.Controls.Add(Me.btn_descarteMasivo)
        Me.Controls.Add(Me.Lblmes)
        Me.Controls.Add(Me.LblAno)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.txtrazonsoc)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ButtonExportar)
        Me.Controls.Add(Me.btn_desm)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.btnverguias)
        Me.Controls.Add(Me.btnVerDTE)
        Me.Controls.Add(Me.ComboTipoDoc)
        Me.Controls.Add(Me.ComboEstadoCont)
        Me.Controls.Add(Me.ButtonBuscar)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TxtNombre)
        Me.Controls.Add(Me.TxtNroDoc)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.BtnRechazar)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Btnaceptar)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.LblTitulo)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormBDTEContDoc"
        Me.Text = "Recepcion DTE"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelAcepta.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.PanelRchz.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.PanelNCred.ResumeLayout(False)
        CType(Me.DGNotasCredito, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelCambioObra.ResumeLayout(False)
        Me.PanelCambioObra.PerformLayout()
        CType(Me.DGVBuscar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.Grilla1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
