Partial Class FormEEPago
    Inherits System.Windows.Forms.Form

    'NOTE: El Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormEEPago))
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
        Dim Appearance115 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance116 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance117 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance118 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance119 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance120 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance121 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance122 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance123 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance124 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance125 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance126 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TxtTituloIva = New System.Windows.Forms.TextBox()
        Me.TxtTotalFactRetencion = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TxtAdelanto = New System.Windows.Forms.TextBox()
        Me.ButtonActualizaTotales = New System.Windows.Forms.Button()
        Me.TxtAPagar = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TxtTotalFacturado = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TxtAnticipo = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtDescuento = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TxtSuma = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TxtRetencion = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TxtTotalEP = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtRetencionIva = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtIva = New System.Windows.Forms.TextBox()
        Me.TxtNeto = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtPorcRetencion = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ButtonEnviar = New System.Windows.Forms.Button()
        Me.ButtonAdjuntos = New System.Windows.Forms.Button()
        Me.ButtonNotas = New System.Windows.Forms.Button()
        Me.PanelRecursos = New System.Windows.Forms.Panel()
        Me.ButtonDown = New System.Windows.Forms.Button()
        Me.ButtonUp = New System.Windows.Forms.Button()
        Me.ButtonActualizar = New System.Windows.Forms.Button()
        Me.ButtonRecBorrar = New System.Windows.Forms.Button()
        Me.ButtonRecEditar = New System.Windows.Forms.Button()
        Me.ButtonRecNueva = New System.Windows.Forms.Button()
        Me.PanelCabeza = New System.Windows.Forms.Panel()
        Me.TxtCambioAMonedaEmp = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.ButtonAyudaMoneda = New System.Windows.Forms.Button()
        Me.TxtNotas = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TxtCambio = New System.Windows.Forms.TextBox()
        Me.TxtMoneda = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TxtNroEP = New System.Windows.Forms.TextBox()
        Me.TxtIdEPAdmin = New System.Windows.Forms.TextBox()
        Me.TxtIdEPCabeza = New System.Windows.Forms.TextBox()
        Me.DTPHasta = New System.Windows.Forms.DateTimePicker()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.DTPDesde = New System.Windows.Forms.DateTimePicker()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.LblAccion = New System.Windows.Forms.Label()
        Me.ButtonEliminar = New System.Windows.Forms.Button()
        Me.ButtonImprimir = New System.Windows.Forms.Button()
        Me.ButtonNuevo = New System.Windows.Forms.Button()
        Me.ButtonEditar = New System.Windows.Forms.Button()
        Me.ButtonGrabar = New System.Windows.Forms.Button()
        Me.DGVRecursos = New System.Windows.Forms.DataGridView()
        Me.IdEPAdminDet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdEPDetalle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdEPAdmin = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FueraPpto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodigoArea = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreArea = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Partida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombrePartida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdDet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdRec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdAnalisis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Notas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Precio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Unidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Factor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CantAsig = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalAsig = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CantAvance = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotAvance = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CantAnterior = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotAnterior = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CantAcum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotAcum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CantRec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CantPar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ButtonEstado = New System.Windows.Forms.Button()
        Me.ButtonAprobado = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtEstadoAprobado = New System.Windows.Forms.TextBox()
        Me.TxtEstado = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ButtonFacturar = New System.Windows.Forms.Button()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.ButtonInformes = New System.Windows.Forms.Button()
        Me.PanelParidadDoc = New System.Windows.Forms.Panel()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.txtParidad = New System.Windows.Forms.TextBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.TxtNroContrato = New System.Windows.Forms.TextBox()
        Me.Grilla = New Constructor.Grilla()
        Me.Panel1.SuspendLayout()
        Me.PanelRecursos.SuspendLayout()
        Me.PanelCabeza.SuspendLayout()
        CType(Me.DGVRecursos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelParidadDoc.SuspendLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grilla, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.TxtTituloIva)
        Me.Panel1.Controls.Add(Me.TxtTotalFactRetencion)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.TxtAdelanto)
        Me.Panel1.Controls.Add(Me.ButtonActualizaTotales)
        Me.Panel1.Controls.Add(Me.TxtAPagar)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.TxtTotalFacturado)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.TxtAnticipo)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.TxtDescuento)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.TxtSuma)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.TxtRetencion)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.TxtTotalEP)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.TxtRetencionIva)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.TxtIva)
        Me.Panel1.Controls.Add(Me.TxtNeto)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Location = New System.Drawing.Point(2, 455)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1059, 50)
        Me.Panel1.TabIndex = 142
        '
        'TxtTituloIva
        '
        Me.TxtTituloIva.Location = New System.Drawing.Point(433, 2)
        Me.TxtTituloIva.Name = "TxtTituloIva"
        Me.TxtTituloIva.Size = New System.Drawing.Size(85, 20)
        Me.TxtTituloIva.TabIndex = 138
        Me.TxtTituloIva.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtTotalFactRetencion
        '
        Me.TxtTotalFactRetencion.Location = New System.Drawing.Point(956, 0)
        Me.TxtTotalFactRetencion.Name = "TxtTotalFactRetencion"
        Me.TxtTotalFactRetencion.ReadOnly = True
        Me.TxtTotalFactRetencion.Size = New System.Drawing.Size(78, 20)
        Me.TxtTotalFactRetencion.TabIndex = 137
        Me.TxtTotalFactRetencion.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtTotalFactRetencion.Visible = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(690, 7)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(50, 13)
        Me.Label21.TabIndex = 136
        Me.Label21.Text = "Anticipos"
        '
        'TxtAdelanto
        '
        Me.TxtAdelanto.Location = New System.Drawing.Point(261, 22)
        Me.TxtAdelanto.Name = "TxtAdelanto"
        Me.TxtAdelanto.Size = New System.Drawing.Size(85, 20)
        Me.TxtAdelanto.TabIndex = 135
        Me.TxtAdelanto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButtonActualizaTotales
        '
        Me.ButtonActualizaTotales.Location = New System.Drawing.Point(950, 19)
        Me.ButtonActualizaTotales.Name = "ButtonActualizaTotales"
        Me.ButtonActualizaTotales.Size = New System.Drawing.Size(99, 24)
        Me.ButtonActualizaTotales.TabIndex = 134
        Me.ButtonActualizaTotales.Text = "Actualiza Totales"
        Me.ButtonActualizaTotales.UseVisualStyleBackColor = True
        '
        'TxtAPagar
        '
        Me.TxtAPagar.Location = New System.Drawing.Point(780, 22)
        Me.TxtAPagar.Name = "TxtAPagar"
        Me.TxtAPagar.ReadOnly = True
        Me.TxtAPagar.Size = New System.Drawing.Size(85, 20)
        Me.TxtAPagar.TabIndex = 65
        Me.TxtAPagar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(777, 6)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(45, 13)
        Me.Label20.TabIndex = 64
        Me.Label20.Text = "A Pagar"
        '
        'TxtTotalFacturado
        '
        Me.TxtTotalFacturado.Location = New System.Drawing.Point(867, 22)
        Me.TxtTotalFacturado.Name = "TxtTotalFacturado"
        Me.TxtTotalFacturado.ReadOnly = True
        Me.TxtTotalFacturado.Size = New System.Drawing.Size(78, 20)
        Me.TxtTotalFacturado.TabIndex = 63
        Me.TxtTotalFacturado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(861, 6)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(81, 13)
        Me.Label16.TabIndex = 62
        Me.Label16.Text = "Neto Facturado"
        '
        'TxtAnticipo
        '
        Me.TxtAnticipo.Location = New System.Drawing.Point(693, 22)
        Me.TxtAnticipo.Name = "TxtAnticipo"
        Me.TxtAnticipo.ReadOnly = True
        Me.TxtAnticipo.Size = New System.Drawing.Size(85, 20)
        Me.TxtAnticipo.TabIndex = 61
        Me.TxtAnticipo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(258, 6)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(72, 13)
        Me.Label10.TabIndex = 60
        Me.Label10.Text = "Dev.Adelanto"
        '
        'TxtDescuento
        '
        Me.TxtDescuento.Location = New System.Drawing.Point(89, 23)
        Me.TxtDescuento.Name = "TxtDescuento"
        Me.TxtDescuento.ReadOnly = True
        Me.TxtDescuento.Size = New System.Drawing.Size(85, 20)
        Me.TxtDescuento.TabIndex = 59
        Me.TxtDescuento.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtDescuento.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(86, 7)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(59, 13)
        Me.Label15.TabIndex = 58
        Me.Label15.Text = "Descuento"
        Me.Label15.Visible = False
        '
        'TxtSuma
        '
        Me.TxtSuma.Location = New System.Drawing.Point(4, 23)
        Me.TxtSuma.Name = "TxtSuma"
        Me.TxtSuma.ReadOnly = True
        Me.TxtSuma.Size = New System.Drawing.Size(85, 20)
        Me.TxtSuma.TabIndex = 57
        Me.TxtSuma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(1, 7)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(34, 13)
        Me.Label14.TabIndex = 56
        Me.Label14.Text = "Suma"
        '
        'TxtRetencion
        '
        Me.TxtRetencion.Location = New System.Drawing.Point(176, 23)
        Me.TxtRetencion.Name = "TxtRetencion"
        Me.TxtRetencion.Size = New System.Drawing.Size(85, 20)
        Me.TxtRetencion.TabIndex = 55
        Me.TxtRetencion.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(173, 7)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(56, 13)
        Me.Label11.TabIndex = 54
        Me.Label11.Text = "Retencion"
        '
        'TxtTotalEP
        '
        Me.TxtTotalEP.Location = New System.Drawing.Point(607, 22)
        Me.TxtTotalEP.Name = "TxtTotalEP"
        Me.TxtTotalEP.ReadOnly = True
        Me.TxtTotalEP.Size = New System.Drawing.Size(85, 20)
        Me.TxtTotalEP.TabIndex = 49
        Me.TxtTotalEP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(604, 6)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 13)
        Me.Label7.TabIndex = 48
        Me.Label7.Text = "Total EP"
        '
        'TxtRetencionIva
        '
        Me.TxtRetencionIva.Location = New System.Drawing.Point(520, 22)
        Me.TxtRetencionIva.Name = "TxtRetencionIva"
        Me.TxtRetencionIva.Size = New System.Drawing.Size(85, 20)
        Me.TxtRetencionIva.TabIndex = 47
        Me.TxtRetencionIva.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(517, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(74, 13)
        Me.Label3.TabIndex = 46
        Me.Label3.Text = "Retencion Iva"
        '
        'TxtIva
        '
        Me.TxtIva.Location = New System.Drawing.Point(433, 22)
        Me.TxtIva.Name = "TxtIva"
        Me.TxtIva.Size = New System.Drawing.Size(85, 20)
        Me.TxtIva.TabIndex = 45
        Me.TxtIva.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtNeto
        '
        Me.TxtNeto.Location = New System.Drawing.Point(347, 22)
        Me.TxtNeto.Name = "TxtNeto"
        Me.TxtNeto.ReadOnly = True
        Me.TxtNeto.Size = New System.Drawing.Size(85, 20)
        Me.TxtNeto.TabIndex = 43
        Me.TxtNeto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(344, 6)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(30, 13)
        Me.Label9.TabIndex = 33
        Me.Label9.Text = "Neto"
        '
        'TxtPorcRetencion
        '
        Me.TxtPorcRetencion.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtPorcRetencion.Location = New System.Drawing.Point(1094, 479)
        Me.TxtPorcRetencion.Name = "TxtPorcRetencion"
        Me.TxtPorcRetencion.ReadOnly = True
        Me.TxtPorcRetencion.Size = New System.Drawing.Size(85, 20)
        Me.TxtPorcRetencion.TabIndex = 51
        Me.TxtPorcRetencion.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtPorcRetencion.Visible = False
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(1091, 463)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(67, 13)
        Me.Label8.TabIndex = 50
        Me.Label8.Text = "Retencion %"
        Me.Label8.Visible = False
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(1105, 155)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(93, 13)
        Me.Label6.TabIndex = 141
        Me.Label6.Text = "Edición de Líneas"
        '
        'ButtonEnviar
        '
        Me.ButtonEnviar.Location = New System.Drawing.Point(894, 56)
        Me.ButtonEnviar.Name = "ButtonEnviar"
        Me.ButtonEnviar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEnviar.TabIndex = 140
        Me.ButtonEnviar.Text = "Enviar"
        Me.ButtonEnviar.UseVisualStyleBackColor = True
        '
        'ButtonAdjuntos
        '
        Me.ButtonAdjuntos.Location = New System.Drawing.Point(442, 56)
        Me.ButtonAdjuntos.Name = "ButtonAdjuntos"
        Me.ButtonAdjuntos.Size = New System.Drawing.Size(64, 20)
        Me.ButtonAdjuntos.TabIndex = 139
        Me.ButtonAdjuntos.Text = "Adjuntos"
        Me.ButtonAdjuntos.UseVisualStyleBackColor = True
        '
        'ButtonNotas
        '
        Me.ButtonNotas.Location = New System.Drawing.Point(375, 55)
        Me.ButtonNotas.Name = "ButtonNotas"
        Me.ButtonNotas.Size = New System.Drawing.Size(64, 19)
        Me.ButtonNotas.TabIndex = 138
        Me.ButtonNotas.Text = "Notas"
        Me.ButtonNotas.UseVisualStyleBackColor = True
        '
        'PanelRecursos
        '
        Me.PanelRecursos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelRecursos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelRecursos.Controls.Add(Me.ButtonDown)
        Me.PanelRecursos.Controls.Add(Me.ButtonUp)
        Me.PanelRecursos.Controls.Add(Me.ButtonActualizar)
        Me.PanelRecursos.Controls.Add(Me.ButtonRecBorrar)
        Me.PanelRecursos.Controls.Add(Me.ButtonRecEditar)
        Me.PanelRecursos.Controls.Add(Me.ButtonRecNueva)
        Me.PanelRecursos.Location = New System.Drawing.Point(1108, 171)
        Me.PanelRecursos.Name = "PanelRecursos"
        Me.PanelRecursos.Size = New System.Drawing.Size(82, 278)
        Me.PanelRecursos.TabIndex = 137
        '
        'ButtonDown
        '
        Me.ButtonDown.Image = CType(resources.GetObject("ButtonDown.Image"), System.Drawing.Image)
        Me.ButtonDown.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonDown.Location = New System.Drawing.Point(3, 248)
        Me.ButtonDown.Name = "ButtonDown"
        Me.ButtonDown.Size = New System.Drawing.Size(72, 22)
        Me.ButtonDown.TabIndex = 135
        Me.ButtonDown.Text = "Abajo"
        Me.ButtonDown.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonDown.UseVisualStyleBackColor = True
        '
        'ButtonUp
        '
        Me.ButtonUp.Image = CType(resources.GetObject("ButtonUp.Image"), System.Drawing.Image)
        Me.ButtonUp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonUp.Location = New System.Drawing.Point(3, 222)
        Me.ButtonUp.Name = "ButtonUp"
        Me.ButtonUp.Size = New System.Drawing.Size(72, 22)
        Me.ButtonUp.TabIndex = 134
        Me.ButtonUp.Text = "Arriba"
        Me.ButtonUp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonUp.UseVisualStyleBackColor = True
        '
        'ButtonActualizar
        '
        Me.ButtonActualizar.Location = New System.Drawing.Point(7, 130)
        Me.ButtonActualizar.Name = "ButtonActualizar"
        Me.ButtonActualizar.Size = New System.Drawing.Size(63, 31)
        Me.ButtonActualizar.TabIndex = 133
        Me.ButtonActualizar.Text = "Actualizar"
        Me.ButtonActualizar.UseVisualStyleBackColor = True
        '
        'ButtonRecBorrar
        '
        Me.ButtonRecBorrar.Location = New System.Drawing.Point(6, 79)
        Me.ButtonRecBorrar.Name = "ButtonRecBorrar"
        Me.ButtonRecBorrar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonRecBorrar.TabIndex = 10
        Me.ButtonRecBorrar.Text = "Eliminar"
        Me.ButtonRecBorrar.UseVisualStyleBackColor = True
        '
        'ButtonRecEditar
        '
        Me.ButtonRecEditar.Location = New System.Drawing.Point(6, 53)
        Me.ButtonRecEditar.Name = "ButtonRecEditar"
        Me.ButtonRecEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonRecEditar.TabIndex = 9
        Me.ButtonRecEditar.Text = "Editar"
        Me.ButtonRecEditar.UseVisualStyleBackColor = True
        '
        'ButtonRecNueva
        '
        Me.ButtonRecNueva.Enabled = False
        Me.ButtonRecNueva.Location = New System.Drawing.Point(6, 27)
        Me.ButtonRecNueva.Name = "ButtonRecNueva"
        Me.ButtonRecNueva.Size = New System.Drawing.Size(64, 20)
        Me.ButtonRecNueva.TabIndex = 8
        Me.ButtonRecNueva.Text = "Nuevo"
        Me.ButtonRecNueva.UseVisualStyleBackColor = True
        '
        'PanelCabeza
        '
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza.Controls.Add(Me.TxtCambioAMonedaEmp)
        Me.PanelCabeza.Controls.Add(Me.Label33)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaMoneda)
        Me.PanelCabeza.Controls.Add(Me.TxtNotas)
        Me.PanelCabeza.Controls.Add(Me.Label22)
        Me.PanelCabeza.Controls.Add(Me.Label19)
        Me.PanelCabeza.Controls.Add(Me.TxtCambio)
        Me.PanelCabeza.Controls.Add(Me.TxtMoneda)
        Me.PanelCabeza.Controls.Add(Me.Label18)
        Me.PanelCabeza.Controls.Add(Me.Label17)
        Me.PanelCabeza.Controls.Add(Me.TxtNroEP)
        Me.PanelCabeza.Controls.Add(Me.TxtIdEPAdmin)
        Me.PanelCabeza.Controls.Add(Me.TxtIdEPCabeza)
        Me.PanelCabeza.Controls.Add(Me.DTPHasta)
        Me.PanelCabeza.Controls.Add(Me.Label13)
        Me.PanelCabeza.Controls.Add(Me.DTPDesde)
        Me.PanelCabeza.Controls.Add(Me.Label12)
        Me.PanelCabeza.Location = New System.Drawing.Point(6, 82)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(871, 66)
        Me.PanelCabeza.TabIndex = 136
        '
        'TxtCambioAMonedaEmp
        '
        Me.TxtCambioAMonedaEmp.Location = New System.Drawing.Point(685, 35)
        Me.TxtCambioAMonedaEmp.MaxLength = 15
        Me.TxtCambioAMonedaEmp.Name = "TxtCambioAMonedaEmp"
        Me.TxtCambioAMonedaEmp.Size = New System.Drawing.Size(117, 20)
        Me.TxtCambioAMonedaEmp.TabIndex = 617
        Me.TxtCambioAMonedaEmp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtCambioAMonedaEmp.Visible = False
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(617, 40)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(63, 13)
        Me.Label33.TabIndex = 618
        Me.Label33.Text = "CambioEmp"
        Me.Label33.Visible = False
        '
        'ButtonAyudaMoneda
        '
        Me.ButtonAyudaMoneda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaMoneda.Location = New System.Drawing.Point(608, 11)
        Me.ButtonAyudaMoneda.Name = "ButtonAyudaMoneda"
        Me.ButtonAyudaMoneda.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaMoneda.TabIndex = 142
        Me.ButtonAyudaMoneda.Text = "?"
        Me.ButtonAyudaMoneda.UseVisualStyleBackColor = True
        Me.ButtonAyudaMoneda.Visible = False
        '
        'TxtNotas
        '
        Me.TxtNotas.Location = New System.Drawing.Point(67, 38)
        Me.TxtNotas.MaxLength = 200
        Me.TxtNotas.Name = "TxtNotas"
        Me.TxtNotas.Size = New System.Drawing.Size(545, 20)
        Me.TxtNotas.TabIndex = 141
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(17, 40)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(35, 13)
        Me.Label22.TabIndex = 140
        Me.Label22.Text = "Notas"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(630, 13)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(42, 13)
        Me.Label19.TabIndex = 139
        Me.Label19.Text = "Cambio"
        '
        'TxtCambio
        '
        Me.TxtCambio.Location = New System.Drawing.Point(685, 11)
        Me.TxtCambio.Name = "TxtCambio"
        Me.TxtCambio.ReadOnly = True
        Me.TxtCambio.Size = New System.Drawing.Size(117, 20)
        Me.TxtCambio.TabIndex = 2
        Me.TxtCambio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtMoneda
        '
        Me.TxtMoneda.Location = New System.Drawing.Point(505, 12)
        Me.TxtMoneda.Name = "TxtMoneda"
        Me.TxtMoneda.ReadOnly = True
        Me.TxtMoneda.Size = New System.Drawing.Size(101, 20)
        Me.TxtMoneda.TabIndex = 137
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(457, 13)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(46, 13)
        Me.Label18.TabIndex = 136
        Me.Label18.Text = "Moneda"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(17, 13)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(44, 13)
        Me.Label17.TabIndex = 135
        Me.Label17.Text = "Numero"
        '
        'TxtNroEP
        '
        Me.TxtNroEP.Location = New System.Drawing.Point(67, 11)
        Me.TxtNroEP.Name = "TxtNroEP"
        Me.TxtNroEP.ReadOnly = True
        Me.TxtNroEP.Size = New System.Drawing.Size(86, 20)
        Me.TxtNroEP.TabIndex = 134
        Me.TxtNroEP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtIdEPAdmin
        '
        Me.TxtIdEPAdmin.Location = New System.Drawing.Point(67, 12)
        Me.TxtIdEPAdmin.Name = "TxtIdEPAdmin"
        Me.TxtIdEPAdmin.ReadOnly = True
        Me.TxtIdEPAdmin.Size = New System.Drawing.Size(85, 20)
        Me.TxtIdEPAdmin.TabIndex = 133
        Me.TxtIdEPAdmin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdEPAdmin.Visible = False
        '
        'TxtIdEPCabeza
        '
        Me.TxtIdEPCabeza.Location = New System.Drawing.Point(67, 12)
        Me.TxtIdEPCabeza.Name = "TxtIdEPCabeza"
        Me.TxtIdEPCabeza.ReadOnly = True
        Me.TxtIdEPCabeza.Size = New System.Drawing.Size(85, 20)
        Me.TxtIdEPCabeza.TabIndex = 132
        Me.TxtIdEPCabeza.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdEPCabeza.Visible = False
        '
        'DTPHasta
        '
        Me.DTPHasta.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPHasta.Location = New System.Drawing.Point(350, 12)
        Me.DTPHasta.Name = "DTPHasta"
        Me.DTPHasta.Size = New System.Drawing.Size(101, 20)
        Me.DTPHasta.TabIndex = 1
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(309, 14)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(35, 13)
        Me.Label13.TabIndex = 130
        Me.Label13.Text = "Hasta"
        '
        'DTPDesde
        '
        Me.DTPDesde.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPDesde.Location = New System.Drawing.Point(203, 11)
        Me.DTPDesde.Name = "DTPDesde"
        Me.DTPDesde.Size = New System.Drawing.Size(101, 20)
        Me.DTPDesde.TabIndex = 0
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(158, 13)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(38, 13)
        Me.Label12.TabIndex = 33
        Me.Label12.Text = "Desde"
        '
        'LblAccion
        '
        Me.LblAccion.AutoSize = True
        Me.LblAccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAccion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccion.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblAccion.Location = New System.Drawing.Point(24, 13)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Size = New System.Drawing.Size(48, 16)
        Me.LblAccion.TabIndex = 135
        Me.LblAccion.Text = "Accion"
        '
        'ButtonEliminar
        '
        Me.ButtonEliminar.Location = New System.Drawing.Point(103, 56)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEliminar.TabIndex = 129
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(173, 56)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(64, 20)
        Me.ButtonImprimir.TabIndex = 130
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(28, 56)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(64, 20)
        Me.ButtonNuevo.TabIndex = 128
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(728, 56)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEditar.TabIndex = 126
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Location = New System.Drawing.Point(974, 56)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonGrabar.TabIndex = 125
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'DGVRecursos
        '
        Me.DGVRecursos.AllowUserToAddRows = False
        Me.DGVRecursos.AllowUserToOrderColumns = True
        Me.DGVRecursos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVRecursos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVRecursos.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DGVRecursos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVRecursos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVRecursos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdEPAdminDet, Me.IdEPDetalle, Me.IdEPAdmin, Me.FueraPpto, Me.CodigoArea, Me.NombreArea, Me.Partida, Me.NombrePartida, Me.IdDet, Me.IdRec, Me.IdAnalisis, Me.Nombre, Me.Notas, Me.Precio, Me.Unidad, Me.Factor, Me.CantAsig, Me.TotalAsig, Me.CantAvance, Me.TotAvance, Me.CantAnterior, Me.TotAnterior, Me.CantAcum, Me.TotAcum, Me.CantRec, Me.CantPar})
        Me.DGVRecursos.Location = New System.Drawing.Point(3, 154)
        Me.DGVRecursos.Name = "DGVRecursos"
        Me.DGVRecursos.ReadOnly = True
        Me.DGVRecursos.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToFirstHeader
        Me.DGVRecursos.RowTemplate.Height = 44
        Me.DGVRecursos.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVRecursos.Size = New System.Drawing.Size(1096, 299)
        Me.DGVRecursos.TabIndex = 127
        '
        'IdEPAdminDet
        '
        Me.IdEPAdminDet.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.IdEPAdminDet.DataPropertyName = "IdEPAdminDet"
        Me.IdEPAdminDet.FillWeight = 200.0!
        Me.IdEPAdminDet.HeaderText = "IdEPAdminDet"
        Me.IdEPAdminDet.Name = "IdEPAdminDet"
        Me.IdEPAdminDet.ReadOnly = True
        Me.IdEPAdminDet.Visible = False
        Me.IdEPAdminDet.Width = 101
        '
        'IdEPDetalle
        '
        Me.IdEPDetalle.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.IdEPDetalle.DataPropertyName = "IdEPDetalle"
        Me.IdEPDetalle.HeaderText = "IdEPDetalle"
        Me.IdEPDetalle.Name = "IdEPDetalle"
        Me.IdEPDetalle.ReadOnly = True
        Me.IdEPDetalle.Visible = False
        Me.IdEPDetalle.Width = 88
        '
        'IdEPAdmin
        '
        Me.IdEPAdmin.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.IdEPAdmin.DataPropertyName = "IdEPAdmin"
        Me.IdEPAdmin.HeaderText = "IdEPAdmin"
        Me.IdEPAdmin.Name = "IdEPAdmin"
        Me.IdEPAdmin.ReadOnly = True
        Me.IdEPAdmin.Visible = False
        Me.IdEPAdmin.Width = 84
        '
        'FueraPpto
        '
        Me.FueraPpto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.FueraPpto.DataPropertyName = "FueraPpto"
        Me.FueraPpto.HeaderText = "FP"
        Me.FueraPpto.Name = "FueraPpto"
        Me.FueraPpto.ReadOnly = True
        Me.FueraPpto.Width = 40
        '
        'CodigoArea
        '
        Me.CodigoArea.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.CodigoArea.DataPropertyName = "CodigoArea"
        Me.CodigoArea.HeaderText = "Area"
        Me.CodigoArea.Name = "CodigoArea"
        Me.CodigoArea.ReadOnly = True
        '
        'NombreArea
        '
        Me.NombreArea.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NombreArea.DataPropertyName = "NombreArea"
        Me.NombreArea.HeaderText = "NombreArea"
        Me.NombreArea.Name = "NombreArea"
        Me.NombreArea.ReadOnly = True
        Me.NombreArea.Visible = False
        Me.NombreArea.Width = 91
        '
        'Partida
        '
        Me.Partida.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Partida.DataPropertyName = "Partida"
        Me.Partida.HeaderText = "Partida"
        Me.Partida.Name = "Partida"
        Me.Partida.ReadOnly = True
        Me.Partida.Visible = False
        Me.Partida.Width = 65
        '
        'NombrePartida
        '
        Me.NombrePartida.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NombrePartida.DataPropertyName = "NombrePartida"
        Me.NombrePartida.HeaderText = "Partida"
        Me.NombrePartida.Name = "NombrePartida"
        Me.NombrePartida.ReadOnly = True
        '
        'IdDet
        '
        Me.IdDet.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.IdDet.DataPropertyName = "IdDet"
        Me.IdDet.HeaderText = "IdDet"
        Me.IdDet.Name = "IdDet"
        Me.IdDet.ReadOnly = True
        Me.IdDet.Visible = False
        Me.IdDet.Width = 58
        '
        'IdRec
        '
        Me.IdRec.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.IdRec.DataPropertyName = "IdRec"
        Me.IdRec.HeaderText = "IdRec"
        Me.IdRec.Name = "IdRec"
        Me.IdRec.ReadOnly = True
        Me.IdRec.Visible = False
        Me.IdRec.Width = 61
        '
        'IdAnalisis
        '
        Me.IdAnalisis.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.IdAnalisis.DataPropertyName = "IdAnalisis"
        Me.IdAnalisis.HeaderText = "IdAnalisis"
        Me.IdAnalisis.Name = "IdAnalisis"
        Me.IdAnalisis.ReadOnly = True
        Me.IdAnalisis.Visible = False
        Me.IdAnalisis.Width = 76
        '
        'Nombre
        '
        Me.Nombre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Nombre.DataPropertyName = "Nombre"
        Me.Nombre.HeaderText = "Recurso"
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        '
        'Notas
        '
        Me.Notas.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Notas.DataPropertyName = "Notas"
        Me.Notas.HeaderText = "Notas"
        Me.Notas.Name = "Notas"
        Me.Notas.ReadOnly = True
        Me.Notas.Width = 130
        '
        'Precio
        '
        Me.Precio.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Precio.DataPropertyName = "Precio"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N2"
        Me.Precio.DefaultCellStyle = DataGridViewCellStyle4
        Me.Precio.HeaderText = "Precio"
        Me.Precio.Name = "Precio"
        Me.Precio.ReadOnly = True
        Me.Precio.Width = 80
        '
        'Unidad
        '
        Me.Unidad.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Unidad.DataPropertyName = "Unidad"
        Me.Unidad.HeaderText = "Uni."
        Me.Unidad.Name = "Unidad"
        Me.Unidad.ReadOnly = True
        Me.Unidad.Width = 40
        '
        'Factor
        '
        Me.Factor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Factor.DataPropertyName = "Factor"
        Me.Factor.HeaderText = "Factor"
        Me.Factor.Name = "Factor"
        Me.Factor.ReadOnly = True
        Me.Factor.Visible = False
        Me.Factor.Width = 62
        '
        'CantAsig
        '
        Me.CantAsig.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CantAsig.DataPropertyName = "CantAsig"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N4"
        Me.CantAsig.DefaultCellStyle = DataGridViewCellStyle5
        Me.CantAsig.HeaderText = "Cantidad Asignada"
        Me.CantAsig.Name = "CantAsig"
        Me.CantAsig.ReadOnly = True
        Me.CantAsig.Width = 70
        '
        'TotalAsig
        '
        Me.TotalAsig.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TotalAsig.DataPropertyName = "TotalAsig"
        DataGridViewCellStyle6.Format = "N2"
        Me.TotalAsig.DefaultCellStyle = DataGridViewCellStyle6
        Me.TotalAsig.HeaderText = "Total Asignado"
        Me.TotalAsig.Name = "TotalAsig"
        Me.TotalAsig.ReadOnly = True
        Me.TotalAsig.Visible = False
        Me.TotalAsig.Width = 80
        '
        'CantAvance
        '
        Me.CantAvance.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CantAvance.DataPropertyName = "CantAvance"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N4"
        Me.CantAvance.DefaultCellStyle = DataGridViewCellStyle7
        Me.CantAvance.HeaderText = "Cantidad Acumulada"
        Me.CantAvance.Name = "CantAvance"
        Me.CantAvance.ReadOnly = True
        Me.CantAvance.Width = 70
        '
        'TotAvance
        '
        Me.TotAvance.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TotAvance.DataPropertyName = "TotAvance"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N2"
        Me.TotAvance.DefaultCellStyle = DataGridViewCellStyle8
        Me.TotAvance.HeaderText = "Total Acumulado"
        Me.TotAvance.Name = "TotAvance"
        Me.TotAvance.ReadOnly = True
        Me.TotAvance.Visible = False
        Me.TotAvance.Width = 90
        '
        'CantAnterior
        '
        Me.CantAnterior.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CantAnterior.DataPropertyName = "CantAnterior"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "N4"
        Me.CantAnterior.DefaultCellStyle = DataGridViewCellStyle9
        Me.CantAnterior.HeaderText = "Cantidad Anterior"
        Me.CantAnterior.Name = "CantAnterior"
        Me.CantAnterior.ReadOnly = True
        Me.CantAnterior.Width = 70
        '
        'TotAnterior
        '
        Me.TotAnterior.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TotAnterior.DataPropertyName = "TotAnterior"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "N2"
        Me.TotAnterior.DefaultCellStyle = DataGridViewCellStyle10
        Me.TotAnterior.HeaderText = "Total Anterior"
        Me.TotAnterior.Name = "TotAnterior"
        Me.TotAnterior.ReadOnly = True
        Me.TotAnterior.Visible = False
        Me.TotAnterior.Width = 90
        '
        'CantAcum
        '
        Me.CantAcum.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CantAcum.DataPropertyName = "CantAcum"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle11.Format = "N4"
        Me.CantAcum.DefaultCellStyle = DataGridViewCellStyle11
        Me.CantAcum.HeaderText = "Cantidad a Pagar"
        Me.CantAcum.Name = "CantAcum"
        Me.CantAcum.ReadOnly = True
        Me.CantAcum.Width = 70
        '
        'TotAcum
        '
        Me.TotAcum.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TotAcum.DataPropertyName = "TotAcum"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle12.Format = "N2"
        Me.TotAcum.DefaultCellStyle = DataGridViewCellStyle12
        Me.TotAcum.HeaderText = "Total a Pagar"
        Me.TotAcum.Name = "TotAcum"
        Me.TotAcum.ReadOnly = True
        Me.TotAcum.Width = 90
        '
        'CantRec
        '
        Me.CantRec.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CantRec.DataPropertyName = "CantRec"
        DataGridViewCellStyle13.Format = "N2"
        Me.CantRec.DefaultCellStyle = DataGridViewCellStyle13
        Me.CantRec.HeaderText = "Cant.Rec."
        Me.CantRec.Name = "CantRec"
        Me.CantRec.ReadOnly = True
        Me.CantRec.Visible = False
        Me.CantRec.Width = 80
        '
        'CantPar
        '
        Me.CantPar.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CantPar.DataPropertyName = "CantPar"
        DataGridViewCellStyle14.Format = "N2"
        Me.CantPar.DefaultCellStyle = DataGridViewCellStyle14
        Me.CantPar.HeaderText = "Cant.Par"
        Me.CantPar.Name = "CantPar"
        Me.CantPar.ReadOnly = True
        Me.CantPar.Visible = False
        Me.CantPar.Width = 80
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(780, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(220, 23)
        Me.Label1.TabIndex = 131
        Me.Label1.Text = "Estado de Pago Edicion"
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox4.Location = New System.Drawing.Point(0, 506)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1201, 22)
        Me.PictureBox4.TabIndex = 134
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox3.Location = New System.Drawing.Point(0, 50)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1201, 29)
        Me.PictureBox3.TabIndex = 133
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1201, 50)
        Me.PictureBox2.TabIndex = 132
        Me.PictureBox2.TabStop = False
        '
        'ButtonEstado
        '
        Me.ButtonEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonEstado.Location = New System.Drawing.Point(1033, 93)
        Me.ButtonEstado.Name = "ButtonEstado"
        Me.ButtonEstado.Size = New System.Drawing.Size(18, 19)
        Me.ButtonEstado.TabIndex = 148
        Me.ButtonEstado.Text = "?"
        Me.ButtonEstado.UseVisualStyleBackColor = True
        '
        'ButtonAprobado
        '
        Me.ButtonAprobado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAprobado.Location = New System.Drawing.Point(1033, 118)
        Me.ButtonAprobado.Name = "ButtonAprobado"
        Me.ButtonAprobado.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAprobado.TabIndex = 147
        Me.ButtonAprobado.Text = "?"
        Me.ButtonAprobado.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(883, 121)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 13)
        Me.Label5.TabIndex = 145
        Me.Label5.Text = "Aprobado"
        '
        'TxtEstadoAprobado
        '
        Me.TxtEstadoAprobado.Location = New System.Drawing.Point(942, 119)
        Me.TxtEstadoAprobado.Name = "TxtEstadoAprobado"
        Me.TxtEstadoAprobado.ReadOnly = True
        Me.TxtEstadoAprobado.Size = New System.Drawing.Size(84, 20)
        Me.TxtEstadoAprobado.TabIndex = 146
        '
        'TxtEstado
        '
        Me.TxtEstado.Location = New System.Drawing.Point(942, 93)
        Me.TxtEstado.Name = "TxtEstado"
        Me.TxtEstado.ReadOnly = True
        Me.TxtEstado.Size = New System.Drawing.Size(85, 20)
        Me.TxtEstado.TabIndex = 144
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(883, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 143
        Me.Label4.Text = "Estado"
        '
        'ButtonFacturar
        '
        Me.ButtonFacturar.Location = New System.Drawing.Point(573, 56)
        Me.ButtonFacturar.Name = "ButtonFacturar"
        Me.ButtonFacturar.Size = New System.Drawing.Size(83, 21)
        Me.ButtonFacturar.TabIndex = 292
        Me.ButtonFacturar.Text = "Facturacion"
        Me.ButtonFacturar.UseVisualStyleBackColor = True
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(1018, 13)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 404
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'ButtonInformes
        '
        Me.ButtonInformes.Location = New System.Drawing.Point(243, 56)
        Me.ButtonInformes.Name = "ButtonInformes"
        Me.ButtonInformes.Size = New System.Drawing.Size(64, 20)
        Me.ButtonInformes.TabIndex = 405
        Me.ButtonInformes.Text = "Informes"
        Me.ButtonInformes.UseVisualStyleBackColor = True
        '
        'PanelParidadDoc
        '
        Me.PanelParidadDoc.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.PanelParidadDoc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelParidadDoc.Controls.Add(Me.Label32)
        Me.PanelParidadDoc.Controls.Add(Me.Label31)
        Me.PanelParidadDoc.Controls.Add(Me.Label25)
        Me.PanelParidadDoc.Controls.Add(Me.PictureBox9)
        Me.PanelParidadDoc.Controls.Add(Me.txtParidad)
        Me.PanelParidadDoc.Controls.Add(Me.Button6)
        Me.PanelParidadDoc.Controls.Add(Me.PictureBox10)
        Me.PanelParidadDoc.Location = New System.Drawing.Point(400, 171)
        Me.PanelParidadDoc.Name = "PanelParidadDoc"
        Me.PanelParidadDoc.Size = New System.Drawing.Size(316, 152)
        Me.PanelParidadDoc.TabIndex = 418
        Me.PanelParidadDoc.Visible = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(11, 55)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(129, 13)
        Me.Label32.TabIndex = 188
        Me.Label32.Text = "a la fecha del Documento"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(10, 34)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(263, 13)
        Me.Label31.TabIndex = 187
        Me.Label31.Text = "Indique Tasas de Cambio de la Moneda Seleccionada"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(15, 83)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(68, 13)
        Me.Label25.TabIndex = 185
        Me.Label25.Text = "Ingrese valor"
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
        'txtParidad
        '
        Me.txtParidad.Location = New System.Drawing.Point(89, 79)
        Me.txtParidad.MaxLength = 15
        Me.txtParidad.Name = "txtParidad"
        Me.txtParidad.Size = New System.Drawing.Size(89, 20)
        Me.txtParidad.TabIndex = 183
        Me.txtParidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(239, 123)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(64, 20)
        Me.Button6.TabIndex = 179
        Me.Button6.Text = "Aceptar"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'PictureBox10
        '
        Me.PictureBox10.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox10.Location = New System.Drawing.Point(-1, 120)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(421, 29)
        Me.PictureBox10.TabIndex = 182
        Me.PictureBox10.TabStop = False
        '
        'TxtNroContrato
        '
        Me.TxtNroContrato.Location = New System.Drawing.Point(573, 17)
        Me.TxtNroContrato.Name = "TxtNroContrato"
        Me.TxtNroContrato.ReadOnly = True
        Me.TxtNroContrato.Size = New System.Drawing.Size(86, 20)
        Me.TxtNroContrato.TabIndex = 419
        Me.TxtNroContrato.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtNroContrato.Visible = False
        '
        'Grilla
        '
        Me.Grilla.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance115.BackColor = System.Drawing.SystemColors.Window
        Appearance115.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.Grilla.DisplayLayout.Appearance = Appearance115
        Me.Grilla.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.Grilla.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Grilla.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance116.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance116.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance116.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance116.BorderColor = System.Drawing.SystemColors.Window
        Me.Grilla.DisplayLayout.GroupByBox.Appearance = Appearance116
        Appearance117.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Grilla.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance117
        Me.Grilla.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Grilla.DisplayLayout.GroupByBox.Prompt = "Arrastre una columna hacia acá para agrupar con respecto a esa columna..."
        Appearance118.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance118.BackColor2 = System.Drawing.SystemColors.Control
        Appearance118.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance118.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Grilla.DisplayLayout.GroupByBox.PromptAppearance = Appearance118
        Me.Grilla.DisplayLayout.MaxColScrollRegions = 1
        Me.Grilla.DisplayLayout.MaxRowScrollRegions = 1
        Appearance119.BackColor = System.Drawing.SystemColors.Window
        Appearance119.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Grilla.DisplayLayout.Override.ActiveCellAppearance = Appearance119
        Appearance120.BackColor = System.Drawing.SystemColors.Highlight
        Appearance120.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Grilla.DisplayLayout.Override.ActiveRowAppearance = Appearance120
        Me.Grilla.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        Me.Grilla.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.Grilla.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance121.BackColor = System.Drawing.SystemColors.Window
        Me.Grilla.DisplayLayout.Override.CardAreaAppearance = Appearance121
        Appearance122.BorderColor = System.Drawing.Color.Silver
        Appearance122.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.Grilla.DisplayLayout.Override.CellAppearance = Appearance122
        Me.Grilla.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.Grilla.DisplayLayout.Override.CellPadding = 0
        Appearance123.BackColor = System.Drawing.SystemColors.Control
        Appearance123.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance123.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance123.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance123.BorderColor = System.Drawing.SystemColors.Window
        Me.Grilla.DisplayLayout.Override.GroupByRowAppearance = Appearance123
        Appearance124.TextHAlignAsString = "Left"
        Me.Grilla.DisplayLayout.Override.HeaderAppearance = Appearance124
        Me.Grilla.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.Grilla.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance125.BackColor = System.Drawing.SystemColors.Window
        Appearance125.BorderColor = System.Drawing.Color.Silver
        Me.Grilla.DisplayLayout.Override.RowAppearance = Appearance125
        Me.Grilla.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.Grilla.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
        Appearance126.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Grilla.DisplayLayout.Override.TemplateAddRowAppearance = Appearance126
        Me.Grilla.DisplayLayout.Override.WrapHeaderText = Infragistics.Win.DefaultableBoolean.[True]
        Me.Grilla.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.Grilla.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.Grilla.Location = New System.Drawing.Point(3, 155)
        Me.Grilla.Name = "Grilla"
        Me.Grilla.Size = New System.Drawing.Size(1096, 298)
        Me.Grilla.TabIndex = 610
        Me.Grilla.Text = "Grilla1"
        Me.Grilla.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnCellChangeOrLostFocus
        '
        'FormEEPago
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1201, 528)
        Me.Controls.Add(Me.TxtNroContrato)
        Me.Controls.Add(Me.PanelParidadDoc)
        Me.Controls.Add(Me.ButtonInformes)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.ButtonFacturar)
        Me.Controls.Add(Me.ButtonEstado)
        Me.Controls.Add(Me.ButtonAprobado)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TxtEstadoAprobado)
        Me.Controls.Add(Me.TxtEstado)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ButtonEnviar)
        Me.Controls.Add(Me.ButtonAdjuntos)
        Me.Controls.Add(Me.TxtPorcRetencion)
        Me.Controls.Add(Me.Label8)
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
        Me.Controls.Add(Me.Grilla)
        Me.Controls.Add(Me.DGVRecursos)
        Me.Name = "FormEEPago"
        Me.Text = "Estado de Pago"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PanelRecursos.ResumeLayout(False)
        Me.PanelCabeza.ResumeLayout(False)
        Me.PanelCabeza.PerformLayout()
        CType(Me.DGVRecursos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelParidadDoc.ResumeLayout(False)
        Me.PanelParidadDoc.PerformLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grilla, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
