Partial Class FormERemunera
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle49 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle50 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle51 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle52 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle53 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle54 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle55 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle56 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle57 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle58 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle59 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle60 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle61 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle62 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle63 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle64 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle65 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle66 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle67 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle68 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle69 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DGVRecursos = New System.Windows.Forms.DataGridView()
        Me.IdRemunDet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdRemun = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdPer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Rut = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdEmpleado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Labor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AreaTrabajo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NroFichaObra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodigoArea = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Partida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdDet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombrePartida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdRec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdAnalisis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreRec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Unidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CantPpto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CantAnterior = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CantProy = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CantReal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PrecioPpto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PrecioAnterior = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PrecioProy = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PrecioReal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SubTotalPpto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SubTotalAnterior = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SubTotalProy = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SubTotalReal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PanelTotales = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.LblTotal = New System.Windows.Forms.Label()
        Me.TxtTotalReal = New System.Windows.Forms.TextBox()
        Me.TxtMontoLlssReal = New System.Windows.Forms.TextBox()
        Me.TxtTotalProy = New System.Windows.Forms.TextBox()
        Me.TxtMontoLlssProy = New System.Windows.Forms.TextBox()
        Me.TxtSumaReal = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LblSuma = New System.Windows.Forms.Label()
        Me.TxtSumaProy = New System.Windows.Forms.TextBox()
        Me.ButtonEnviar = New System.Windows.Forms.Button()
        Me.ButtonAdjuntos = New System.Windows.Forms.Button()
        Me.ButtonNotas = New System.Windows.Forms.Button()
        Me.PanelRecursos = New System.Windows.Forms.Panel()
        Me.ButtonLlenarAnterior = New System.Windows.Forms.Button()
        Me.ButtonRecBorrar = New System.Windows.Forms.Button()
        Me.ButtonRecEditar = New System.Windows.Forms.Button()
        Me.ButtonRecNueva = New System.Windows.Forms.Button()
        Me.PanelCabeza = New System.Windows.Forms.Panel()
        Me.TxtCambioAMonedaEmp = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TxtCambio = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.ButtonAyudaMoneda = New System.Windows.Forms.Button()
        Me.TxtMoneda = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TxtIdLibroCabeza = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.DTPFecha = New System.Windows.Forms.DateTimePicker()
        Me.TxtDescripcion = New System.Windows.Forms.TextBox()
        Me.TxtNroDocObra = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtIdRemun = New System.Windows.Forms.TextBox()
        Me.TxtObra = New System.Windows.Forms.TextBox()
        Me.LabelObra = New System.Windows.Forms.Label()
        Me.LblAccion = New System.Windows.Forms.Label()
        Me.ButtonEliminar = New System.Windows.Forms.Button()
        Me.ButtonImprimir = New System.Windows.Forms.Button()
        Me.ButtonNuevo = New System.Windows.Forms.Button()
        Me.ButtonEditar = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.ButtonGrabar = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ButtonEstado = New System.Windows.Forms.Button()
        Me.ButtonAprobado = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtEstadoAprobado = New System.Windows.Forms.TextBox()
        Me.TxtEstadoDoc = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DGVLlss = New System.Windows.Forms.DataGridView()
        Me.IdRemunLlss1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdRemun1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodigoArea1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Partida1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdDet1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombrePartida1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdRec1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdAnalisis1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreRec1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Unidad1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Porcentaje1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SubTotalPpto1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SubTotalAnterior1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SubTotalProy1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SubTotalReal1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PanelLlss = New System.Windows.Forms.Panel()
        Me.ButtonLlssBorrar = New System.Windows.Forms.Button()
        Me.ButtonTraerLlss = New System.Windows.Forms.Button()
        Me.ButtonLlssEditar = New System.Windows.Forms.Button()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.botonimportar = New System.Windows.Forms.Button()
        Me.ButtomImportar2 = New System.Windows.Forms.Button()
        Me.PanelParidadDoc = New System.Windows.Forms.Panel()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TxtParidad = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.BotonAceptarParidadDoc = New System.Windows.Forms.Button()
        CType(Me.DGVRecursos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTotales.SuspendLayout()
        Me.PanelRecursos.SuspendLayout()
        Me.PanelCabeza.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.DGVLlss, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelLlss.SuspendLayout()
        Me.PanelParidadDoc.SuspendLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DGVRecursos
        '
        Me.DGVRecursos.AllowUserToAddRows = False
        Me.DGVRecursos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle49.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle49.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle49.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle49.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle49.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle49.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVRecursos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle49
        Me.DGVRecursos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVRecursos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdRemunDet, Me.IdRemun, Me.IdPer, Me.Nombre, Me.Rut, Me.IdEmpleado, Me.Labor, Me.AreaTrabajo, Me.NroFichaObra, Me.CodigoArea, Me.Partida, Me.IdDet, Me.NombrePartida, Me.IdRec, Me.IdAnalisis, Me.NombreRec, Me.Unidad, Me.CantPpto, Me.CantAnterior, Me.CantProy, Me.CantReal, Me.PrecioPpto, Me.PrecioAnterior, Me.PrecioProy, Me.PrecioReal, Me.SubTotalPpto, Me.SubTotalAnterior, Me.SubTotalProy, Me.SubTotalReal})
        DataGridViewCellStyle50.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle50.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle50.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle50.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle50.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle50.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVRecursos.DefaultCellStyle = DataGridViewCellStyle50
        Me.DGVRecursos.Location = New System.Drawing.Point(14, 164)
        Me.DGVRecursos.Name = "DGVRecursos"
        Me.DGVRecursos.ReadOnly = True
        DataGridViewCellStyle51.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle51.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle51.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle51.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle51.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle51.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVRecursos.RowHeadersDefaultCellStyle = DataGridViewCellStyle51
        Me.DGVRecursos.Size = New System.Drawing.Size(1008, 214)
        Me.DGVRecursos.TabIndex = 157
        '
        'IdRemunDet
        '
        Me.IdRemunDet.DataPropertyName = "IdRemunDet"
        Me.IdRemunDet.HeaderText = "IdRemunDet"
        Me.IdRemunDet.Name = "IdRemunDet"
        Me.IdRemunDet.ReadOnly = True
        Me.IdRemunDet.Visible = False
        '
        'IdRemun
        '
        Me.IdRemun.DataPropertyName = "IdRemun"
        Me.IdRemun.HeaderText = "IdRemun"
        Me.IdRemun.Name = "IdRemun"
        Me.IdRemun.ReadOnly = True
        Me.IdRemun.Visible = False
        '
        'IdPer
        '
        Me.IdPer.DataPropertyName = "IdPer"
        Me.IdPer.HeaderText = "IdPer"
        Me.IdPer.Name = "IdPer"
        Me.IdPer.ReadOnly = True
        Me.IdPer.Visible = False
        '
        'Nombre
        '
        Me.Nombre.DataPropertyName = "Nombre"
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        Me.Nombre.Width = 200
        '
        'Rut
        '
        Me.Rut.DataPropertyName = "Rut"
        Me.Rut.HeaderText = "Rut"
        Me.Rut.Name = "Rut"
        Me.Rut.ReadOnly = True
        Me.Rut.Visible = False
        '
        'IdEmpleado
        '
        Me.IdEmpleado.DataPropertyName = "IdEmpleado"
        Me.IdEmpleado.HeaderText = "IdEmpleado"
        Me.IdEmpleado.Name = "IdEmpleado"
        Me.IdEmpleado.ReadOnly = True
        Me.IdEmpleado.Visible = False
        '
        'Labor
        '
        Me.Labor.DataPropertyName = "Labor"
        Me.Labor.HeaderText = "Cargo"
        Me.Labor.Name = "Labor"
        Me.Labor.ReadOnly = True
        '
        'AreaTrabajo
        '
        Me.AreaTrabajo.DataPropertyName = "AreaTrabajo"
        Me.AreaTrabajo.HeaderText = "AreaTrabajo"
        Me.AreaTrabajo.Name = "AreaTrabajo"
        Me.AreaTrabajo.ReadOnly = True
        Me.AreaTrabajo.Visible = False
        '
        'NroFichaObra
        '
        Me.NroFichaObra.DataPropertyName = "NroFichaObra"
        Me.NroFichaObra.HeaderText = "NºFicha"
        Me.NroFichaObra.Name = "NroFichaObra"
        Me.NroFichaObra.ReadOnly = True
        Me.NroFichaObra.Width = 50
        '
        'CodigoArea
        '
        Me.CodigoArea.DataPropertyName = "CodigoArea"
        Me.CodigoArea.HeaderText = "Area"
        Me.CodigoArea.Name = "CodigoArea"
        Me.CodigoArea.ReadOnly = True
        Me.CodigoArea.Width = 60
        '
        'Partida
        '
        Me.Partida.DataPropertyName = "Partida"
        Me.Partida.HeaderText = "Partida"
        Me.Partida.Name = "Partida"
        Me.Partida.ReadOnly = True
        Me.Partida.Visible = False
        '
        'IdDet
        '
        Me.IdDet.DataPropertyName = "IdDet"
        Me.IdDet.HeaderText = "IdDet"
        Me.IdDet.Name = "IdDet"
        Me.IdDet.ReadOnly = True
        Me.IdDet.Visible = False
        '
        'NombrePartida
        '
        Me.NombrePartida.DataPropertyName = "NombrePartida"
        Me.NombrePartida.HeaderText = "Nombre Partida"
        Me.NombrePartida.Name = "NombrePartida"
        Me.NombrePartida.ReadOnly = True
        Me.NombrePartida.Width = 200
        '
        'IdRec
        '
        Me.IdRec.DataPropertyName = "IdRec"
        Me.IdRec.HeaderText = "IdRec"
        Me.IdRec.Name = "IdRec"
        Me.IdRec.ReadOnly = True
        Me.IdRec.Visible = False
        '
        'IdAnalisis
        '
        Me.IdAnalisis.DataPropertyName = "IdAnalisis"
        Me.IdAnalisis.HeaderText = "IdAnalisis"
        Me.IdAnalisis.Name = "IdAnalisis"
        Me.IdAnalisis.ReadOnly = True
        Me.IdAnalisis.Visible = False
        '
        'NombreRec
        '
        Me.NombreRec.DataPropertyName = "NombreRec"
        Me.NombreRec.HeaderText = "Nombre Recurso"
        Me.NombreRec.Name = "NombreRec"
        Me.NombreRec.ReadOnly = True
        Me.NombreRec.Width = 200
        '
        'Unidad
        '
        Me.Unidad.DataPropertyName = "Unidad"
        Me.Unidad.HeaderText = "Unidad"
        Me.Unidad.Name = "Unidad"
        Me.Unidad.ReadOnly = True
        Me.Unidad.Visible = False
        '
        'CantPpto
        '
        Me.CantPpto.DataPropertyName = "CantPpto"
        DataGridViewCellStyle52.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle52.Format = "N2"
        Me.CantPpto.DefaultCellStyle = DataGridViewCellStyle52
        Me.CantPpto.HeaderText = "Cant.Ppto."
        Me.CantPpto.Name = "CantPpto"
        Me.CantPpto.ReadOnly = True
        Me.CantPpto.Visible = False
        Me.CantPpto.Width = 60
        '
        'CantAnterior
        '
        Me.CantAnterior.DataPropertyName = "CantAnterior"
        DataGridViewCellStyle53.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle53.Format = "N2"
        Me.CantAnterior.DefaultCellStyle = DataGridViewCellStyle53
        Me.CantAnterior.HeaderText = "Cant.Ant."
        Me.CantAnterior.Name = "CantAnterior"
        Me.CantAnterior.ReadOnly = True
        Me.CantAnterior.Visible = False
        Me.CantAnterior.Width = 60
        '
        'CantProy
        '
        Me.CantProy.DataPropertyName = "CantProy"
        DataGridViewCellStyle54.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle54.Format = "N2"
        Me.CantProy.DefaultCellStyle = DataGridViewCellStyle54
        Me.CantProy.HeaderText = "Cant.Proy."
        Me.CantProy.Name = "CantProy"
        Me.CantProy.ReadOnly = True
        Me.CantProy.Visible = False
        Me.CantProy.Width = 60
        '
        'CantReal
        '
        Me.CantReal.DataPropertyName = "CantReal"
        DataGridViewCellStyle55.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle55.Format = "N2"
        Me.CantReal.DefaultCellStyle = DataGridViewCellStyle55
        Me.CantReal.HeaderText = "Cant.Real"
        Me.CantReal.Name = "CantReal"
        Me.CantReal.ReadOnly = True
        Me.CantReal.Width = 60
        '
        'PrecioPpto
        '
        Me.PrecioPpto.DataPropertyName = "PrecioPpto"
        DataGridViewCellStyle56.Format = "n2"
        Me.PrecioPpto.DefaultCellStyle = DataGridViewCellStyle56
        Me.PrecioPpto.HeaderText = "PrecioPpto"
        Me.PrecioPpto.Name = "PrecioPpto"
        Me.PrecioPpto.ReadOnly = True
        Me.PrecioPpto.Visible = False
        '
        'PrecioAnterior
        '
        Me.PrecioAnterior.DataPropertyName = "PrecioAnterior"
        DataGridViewCellStyle57.Format = "n2"
        Me.PrecioAnterior.DefaultCellStyle = DataGridViewCellStyle57
        Me.PrecioAnterior.HeaderText = "PrecioAnterior"
        Me.PrecioAnterior.Name = "PrecioAnterior"
        Me.PrecioAnterior.ReadOnly = True
        Me.PrecioAnterior.Visible = False
        '
        'PrecioProy
        '
        Me.PrecioProy.DataPropertyName = "PrecioProy"
        DataGridViewCellStyle58.Format = "n2"
        Me.PrecioProy.DefaultCellStyle = DataGridViewCellStyle58
        Me.PrecioProy.HeaderText = "PrecioProy"
        Me.PrecioProy.Name = "PrecioProy"
        Me.PrecioProy.ReadOnly = True
        Me.PrecioProy.Visible = False
        Me.PrecioProy.Width = 80
        '
        'PrecioReal
        '
        Me.PrecioReal.DataPropertyName = "PrecioReal"
        DataGridViewCellStyle59.Format = "n2"
        Me.PrecioReal.DefaultCellStyle = DataGridViewCellStyle59
        Me.PrecioReal.HeaderText = "PrecioReal"
        Me.PrecioReal.Name = "PrecioReal"
        Me.PrecioReal.ReadOnly = True
        Me.PrecioReal.Visible = False
        Me.PrecioReal.Width = 80
        '
        'SubTotalPpto
        '
        Me.SubTotalPpto.DataPropertyName = "SubTotalPpto"
        DataGridViewCellStyle60.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle60.Format = "N2"
        Me.SubTotalPpto.DefaultCellStyle = DataGridViewCellStyle60
        Me.SubTotalPpto.HeaderText = "Tot.Ppto."
        Me.SubTotalPpto.Name = "SubTotalPpto"
        Me.SubTotalPpto.ReadOnly = True
        Me.SubTotalPpto.Visible = False
        Me.SubTotalPpto.Width = 80
        '
        'SubTotalAnterior
        '
        Me.SubTotalAnterior.DataPropertyName = "SubTotalAnterior"
        DataGridViewCellStyle61.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle61.Format = "N2"
        Me.SubTotalAnterior.DefaultCellStyle = DataGridViewCellStyle61
        Me.SubTotalAnterior.HeaderText = "Tot.Ant."
        Me.SubTotalAnterior.Name = "SubTotalAnterior"
        Me.SubTotalAnterior.ReadOnly = True
        Me.SubTotalAnterior.Visible = False
        Me.SubTotalAnterior.Width = 80
        '
        'SubTotalProy
        '
        Me.SubTotalProy.DataPropertyName = "SubTotalProy"
        DataGridViewCellStyle62.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle62.Format = "N2"
        Me.SubTotalProy.DefaultCellStyle = DataGridViewCellStyle62
        Me.SubTotalProy.HeaderText = "Tot.Proy."
        Me.SubTotalProy.Name = "SubTotalProy"
        Me.SubTotalProy.ReadOnly = True
        Me.SubTotalProy.Visible = False
        Me.SubTotalProy.Width = 80
        '
        'SubTotalReal
        '
        Me.SubTotalReal.DataPropertyName = "SubTotalReal"
        DataGridViewCellStyle63.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle63.Format = "N2"
        Me.SubTotalReal.DefaultCellStyle = DataGridViewCellStyle63
        Me.SubTotalReal.HeaderText = "Tot.Real"
        Me.SubTotalReal.Name = "SubTotalReal"
        Me.SubTotalReal.ReadOnly = True
        Me.SubTotalReal.Width = 80
        '
        'PanelTotales
        '
        Me.PanelTotales.Controls.Add(Me.Label10)
        Me.PanelTotales.Controls.Add(Me.Label9)
        Me.PanelTotales.Controls.Add(Me.LblTotal)
        Me.PanelTotales.Controls.Add(Me.TxtTotalReal)
        Me.PanelTotales.Controls.Add(Me.TxtMontoLlssReal)
        Me.PanelTotales.Controls.Add(Me.TxtTotalProy)
        Me.PanelTotales.Controls.Add(Me.TxtMontoLlssProy)
        Me.PanelTotales.Controls.Add(Me.TxtSumaReal)
        Me.PanelTotales.Controls.Add(Me.Label6)
        Me.PanelTotales.Controls.Add(Me.Label3)
        Me.PanelTotales.Controls.Add(Me.Label8)
        Me.PanelTotales.Controls.Add(Me.Label7)
        Me.PanelTotales.Controls.Add(Me.LblSuma)
        Me.PanelTotales.Controls.Add(Me.TxtSumaProy)
        Me.PanelTotales.Location = New System.Drawing.Point(18, 491)
        Me.PanelTotales.Name = "PanelTotales"
        Me.PanelTotales.Size = New System.Drawing.Size(1091, 54)
        Me.PanelTotales.TabIndex = 172
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(610, 6)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(34, 13)
        Me.Label10.TabIndex = 42
        Me.Label10.Text = "Suma"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(738, 6)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(55, 13)
        Me.Label9.TabIndex = 42
        Me.Label9.Text = "Valor Llss."
        '
        'LblTotal
        '
        Me.LblTotal.AutoSize = True
        Me.LblTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotal.Location = New System.Drawing.Point(870, 6)
        Me.LblTotal.Name = "LblTotal"
        Me.LblTotal.Size = New System.Drawing.Size(31, 13)
        Me.LblTotal.TabIndex = 42
        Me.LblTotal.Text = "Total"
        '
        'TxtTotalReal
        '
        Me.TxtTotalReal.Location = New System.Drawing.Point(873, 25)
        Me.TxtTotalReal.MaxLength = 15
        Me.TxtTotalReal.Name = "TxtTotalReal"
        Me.TxtTotalReal.ReadOnly = True
        Me.TxtTotalReal.Size = New System.Drawing.Size(122, 20)
        Me.TxtTotalReal.TabIndex = 50
        Me.TxtTotalReal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtMontoLlssReal
        '
        Me.TxtMontoLlssReal.Location = New System.Drawing.Point(741, 25)
        Me.TxtMontoLlssReal.MaxLength = 15
        Me.TxtMontoLlssReal.Name = "TxtMontoLlssReal"
        Me.TxtMontoLlssReal.ReadOnly = True
        Me.TxtMontoLlssReal.Size = New System.Drawing.Size(122, 20)
        Me.TxtMontoLlssReal.TabIndex = 28
        Me.TxtMontoLlssReal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtTotalProy
        '
        Me.TxtTotalProy.Location = New System.Drawing.Point(347, 25)
        Me.TxtTotalProy.MaxLength = 15
        Me.TxtTotalProy.Name = "TxtTotalProy"
        Me.TxtTotalProy.ReadOnly = True
        Me.TxtTotalProy.Size = New System.Drawing.Size(122, 20)
        Me.TxtTotalProy.TabIndex = 50
        Me.TxtTotalProy.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtTotalProy.Visible = False
        '
        'TxtMontoLlssProy
        '
        Me.TxtMontoLlssProy.Location = New System.Drawing.Point(218, 25)
        Me.TxtMontoLlssProy.MaxLength = 15
        Me.TxtMontoLlssProy.Name = "TxtMontoLlssProy"
        Me.TxtMontoLlssProy.ReadOnly = True
        Me.TxtMontoLlssProy.Size = New System.Drawing.Size(122, 20)
        Me.TxtMontoLlssProy.TabIndex = 28
        Me.TxtMontoLlssProy.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtMontoLlssProy.Visible = False
        '
        'TxtSumaReal
        '
        Me.TxtSumaReal.Location = New System.Drawing.Point(613, 25)
        Me.TxtSumaReal.MaxLength = 15
        Me.TxtSumaReal.Name = "TxtSumaReal"
        Me.TxtSumaReal.ReadOnly = True
        Me.TxtSumaReal.Size = New System.Drawing.Size(122, 20)
        Me.TxtSumaReal.TabIndex = 50
        Me.TxtSumaReal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(10, 6)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(71, 13)
        Me.Label6.TabIndex = 32
        Me.Label6.Text = "Proyectado"
        Me.Label6.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(564, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(33, 13)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "Real"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(344, 6)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(31, 13)
        Me.Label8.TabIndex = 32
        Me.Label8.Text = "Total"
        Me.Label8.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(215, 6)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(55, 13)
        Me.Label7.TabIndex = 32
        Me.Label7.Text = "Valor Llss."
        Me.Label7.Visible = False
        '
        'LblSuma
        '
        Me.LblSuma.AutoSize = True
        Me.LblSuma.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSuma.Location = New System.Drawing.Point(87, 6)
        Me.LblSuma.Name = "LblSuma"
        Me.LblSuma.Size = New System.Drawing.Size(34, 13)
        Me.LblSuma.TabIndex = 32
        Me.LblSuma.Text = "Suma"
        Me.LblSuma.Visible = False
        '
        'TxtSumaProy
        '
        Me.TxtSumaProy.Location = New System.Drawing.Point(90, 25)
        Me.TxtSumaProy.MaxLength = 15
        Me.TxtSumaProy.Name = "TxtSumaProy"
        Me.TxtSumaProy.ReadOnly = True
        Me.TxtSumaProy.Size = New System.Drawing.Size(122, 20)
        Me.TxtSumaProy.TabIndex = 50
        Me.TxtSumaProy.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtSumaProy.Visible = False
        '
        'ButtonEnviar
        '
        Me.ButtonEnviar.Location = New System.Drawing.Point(949, 55)
        Me.ButtonEnviar.Name = "ButtonEnviar"
        Me.ButtonEnviar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEnviar.TabIndex = 156
        Me.ButtonEnviar.Text = "Enviar"
        Me.ButtonEnviar.UseVisualStyleBackColor = True
        '
        'ButtonAdjuntos
        '
        Me.ButtonAdjuntos.Location = New System.Drawing.Point(365, 56)
        Me.ButtonAdjuntos.Name = "ButtonAdjuntos"
        Me.ButtonAdjuntos.Size = New System.Drawing.Size(64, 20)
        Me.ButtonAdjuntos.TabIndex = 153
        Me.ButtonAdjuntos.Text = "Adjuntos"
        Me.ButtonAdjuntos.UseVisualStyleBackColor = True
        '
        'ButtonNotas
        '
        Me.ButtonNotas.Location = New System.Drawing.Point(291, 56)
        Me.ButtonNotas.Name = "ButtonNotas"
        Me.ButtonNotas.Size = New System.Drawing.Size(64, 19)
        Me.ButtonNotas.TabIndex = 152
        Me.ButtonNotas.Text = "Notas"
        Me.ButtonNotas.UseVisualStyleBackColor = True
        '
        'PanelRecursos
        '
        Me.PanelRecursos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelRecursos.Controls.Add(Me.ButtonLlenarAnterior)
        Me.PanelRecursos.Controls.Add(Me.ButtonRecBorrar)
        Me.PanelRecursos.Controls.Add(Me.ButtonRecEditar)
        Me.PanelRecursos.Controls.Add(Me.ButtonRecNueva)
        Me.PanelRecursos.Location = New System.Drawing.Point(1032, 164)
        Me.PanelRecursos.Name = "PanelRecursos"
        Me.PanelRecursos.Size = New System.Drawing.Size(77, 174)
        Me.PanelRecursos.TabIndex = 168
        '
        'ButtonLlenarAnterior
        '
        Me.ButtonLlenarAnterior.Location = New System.Drawing.Point(5, 109)
        Me.ButtonLlenarAnterior.Name = "ButtonLlenarAnterior"
        Me.ButtonLlenarAnterior.Size = New System.Drawing.Size(64, 41)
        Me.ButtonLlenarAnterior.TabIndex = 17
        Me.ButtonLlenarAnterior.Text = "Trae Anterior"
        Me.ButtonLlenarAnterior.UseVisualStyleBackColor = True
        '
        'ButtonRecBorrar
        '
        Me.ButtonRecBorrar.Location = New System.Drawing.Point(3, 55)
        Me.ButtonRecBorrar.Name = "ButtonRecBorrar"
        Me.ButtonRecBorrar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonRecBorrar.TabIndex = 15
        Me.ButtonRecBorrar.Text = "Eliminar"
        Me.ButtonRecBorrar.UseVisualStyleBackColor = True
        '
        'ButtonRecEditar
        '
        Me.ButtonRecEditar.Location = New System.Drawing.Point(3, 29)
        Me.ButtonRecEditar.Name = "ButtonRecEditar"
        Me.ButtonRecEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonRecEditar.TabIndex = 14
        Me.ButtonRecEditar.Text = "Editar"
        Me.ButtonRecEditar.UseVisualStyleBackColor = True
        '
        'ButtonRecNueva
        '
        Me.ButtonRecNueva.Location = New System.Drawing.Point(3, 3)
        Me.ButtonRecNueva.Name = "ButtonRecNueva"
        Me.ButtonRecNueva.Size = New System.Drawing.Size(64, 20)
        Me.ButtonRecNueva.TabIndex = 13
        Me.ButtonRecNueva.Text = "Nuevo"
        Me.ButtonRecNueva.UseVisualStyleBackColor = True
        '
        'PanelCabeza
        '
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza.Controls.Add(Me.TxtCambioAMonedaEmp)
        Me.PanelCabeza.Controls.Add(Me.Label33)
        Me.PanelCabeza.Controls.Add(Me.TxtCambio)
        Me.PanelCabeza.Controls.Add(Me.Label23)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyudaMoneda)
        Me.PanelCabeza.Controls.Add(Me.TxtMoneda)
        Me.PanelCabeza.Controls.Add(Me.Label22)
        Me.PanelCabeza.Controls.Add(Me.TxtIdLibroCabeza)
        Me.PanelCabeza.Controls.Add(Me.Label16)
        Me.PanelCabeza.Controls.Add(Me.DTPFecha)
        Me.PanelCabeza.Controls.Add(Me.TxtDescripcion)
        Me.PanelCabeza.Controls.Add(Me.TxtNroDocObra)
        Me.PanelCabeza.Controls.Add(Me.Label15)
        Me.PanelCabeza.Controls.Add(Me.Label2)
        Me.PanelCabeza.Controls.Add(Me.TxtIdRemun)
        Me.PanelCabeza.Controls.Add(Me.TxtObra)
        Me.PanelCabeza.Controls.Add(Me.LabelObra)
        Me.PanelCabeza.Location = New System.Drawing.Point(14, 82)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(888, 63)
        Me.PanelCabeza.TabIndex = 147
        '
        'TxtCambioAMonedaEmp
        '
        Me.TxtCambioAMonedaEmp.Location = New System.Drawing.Point(796, 34)
        Me.TxtCambioAMonedaEmp.MaxLength = 15
        Me.TxtCambioAMonedaEmp.Name = "TxtCambioAMonedaEmp"
        Me.TxtCambioAMonedaEmp.Size = New System.Drawing.Size(85, 20)
        Me.TxtCambioAMonedaEmp.TabIndex = 620
        Me.TxtCambioAMonedaEmp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtCambioAMonedaEmp.Visible = False
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(719, 37)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(63, 13)
        Me.Label33.TabIndex = 621
        Me.Label33.Text = "CambioEmp"
        Me.Label33.Visible = False
        '
        'TxtCambio
        '
        Me.TxtCambio.Location = New System.Drawing.Point(796, 9)
        Me.TxtCambio.MaxLength = 15
        Me.TxtCambio.Name = "TxtCambio"
        Me.TxtCambio.Size = New System.Drawing.Size(85, 20)
        Me.TxtCambio.TabIndex = 616
        Me.TxtCambio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(751, 10)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(42, 13)
        Me.Label23.TabIndex = 619
        Me.Label23.Text = "Cambio"
        '
        'ButtonAyudaMoneda
        '
        Me.ButtonAyudaMoneda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaMoneda.Location = New System.Drawing.Point(727, 7)
        Me.ButtonAyudaMoneda.Name = "ButtonAyudaMoneda"
        Me.ButtonAyudaMoneda.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaMoneda.TabIndex = 615
        Me.ButtonAyudaMoneda.Text = "?"
        Me.ButtonAyudaMoneda.UseVisualStyleBackColor = True
        '
        'TxtMoneda
        '
        Me.TxtMoneda.Location = New System.Drawing.Point(601, 8)
        Me.TxtMoneda.Name = "TxtMoneda"
        Me.TxtMoneda.ReadOnly = True
        Me.TxtMoneda.Size = New System.Drawing.Size(121, 20)
        Me.TxtMoneda.TabIndex = 618
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(549, 10)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(46, 13)
        Me.Label22.TabIndex = 617
        Me.Label22.Text = "Moneda"
        '
        'TxtIdLibroCabeza
        '
        Me.TxtIdLibroCabeza.Location = New System.Drawing.Point(158, 8)
        Me.TxtIdLibroCabeza.Name = "TxtIdLibroCabeza"
        Me.TxtIdLibroCabeza.ReadOnly = True
        Me.TxtIdLibroCabeza.Size = New System.Drawing.Size(62, 20)
        Me.TxtIdLibroCabeza.TabIndex = 126
        Me.TxtIdLibroCabeza.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(27, 37)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(46, 13)
        Me.Label16.TabIndex = 32
        Me.Label16.Text = "Descrip."
        '
        'DTPFecha
        '
        Me.DTPFecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFecha.Location = New System.Drawing.Point(275, 5)
        Me.DTPFecha.Name = "DTPFecha"
        Me.DTPFecha.Size = New System.Drawing.Size(89, 20)
        Me.DTPFecha.TabIndex = 0
        '
        'TxtDescripcion
        '
        Me.TxtDescripcion.Location = New System.Drawing.Point(88, 34)
        Me.TxtDescripcion.MaxLength = 100
        Me.TxtDescripcion.Name = "TxtDescripcion"
        Me.TxtDescripcion.Size = New System.Drawing.Size(461, 20)
        Me.TxtDescripcion.TabIndex = 6
        '
        'TxtNroDocObra
        '
        Me.TxtNroDocObra.Location = New System.Drawing.Point(90, 5)
        Me.TxtNroDocObra.MaxLength = 15
        Me.TxtNroDocObra.Name = "TxtNroDocObra"
        Me.TxtNroDocObra.ReadOnly = True
        Me.TxtNroDocObra.Size = New System.Drawing.Size(89, 20)
        Me.TxtNroDocObra.TabIndex = 2
        Me.TxtNroDocObra.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(213, 9)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(37, 13)
        Me.Label15.TabIndex = 32
        Me.Label15.Text = "Fecha"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(29, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 13)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "NºDoct."
        '
        'TxtIdRemun
        '
        Me.TxtIdRemun.Location = New System.Drawing.Point(80, 5)
        Me.TxtIdRemun.Name = "TxtIdRemun"
        Me.TxtIdRemun.ReadOnly = True
        Me.TxtIdRemun.Size = New System.Drawing.Size(62, 20)
        Me.TxtIdRemun.TabIndex = 125
        Me.TxtIdRemun.Visible = False
        '
        'TxtObra
        '
        Me.TxtObra.Location = New System.Drawing.Point(419, 8)
        Me.TxtObra.Name = "TxtObra"
        Me.TxtObra.ReadOnly = True
        Me.TxtObra.Size = New System.Drawing.Size(85, 20)
        Me.TxtObra.TabIndex = 50
        '
        'LabelObra
        '
        Me.LabelObra.AutoSize = True
        Me.LabelObra.Location = New System.Drawing.Point(383, 10)
        Me.LabelObra.Name = "LabelObra"
        Me.LabelObra.Size = New System.Drawing.Size(30, 13)
        Me.LabelObra.TabIndex = 49
        Me.LabelObra.Text = "Obra"
        '
        'LblAccion
        '
        Me.LblAccion.AutoSize = True
        Me.LblAccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAccion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccion.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblAccion.Location = New System.Drawing.Point(25, 12)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Size = New System.Drawing.Size(48, 16)
        Me.LblAccion.TabIndex = 165
        Me.LblAccion.Text = "Accion"
        '
        'ButtonEliminar
        '
        Me.ButtonEliminar.Location = New System.Drawing.Point(104, 55)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEliminar.TabIndex = 150
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(174, 55)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(64, 20)
        Me.ButtonImprimir.TabIndex = 151
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(29, 55)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(64, 20)
        Me.ButtonNuevo.TabIndex = 149
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(779, 55)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEditar.TabIndex = 155
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(36, 148)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(60, 13)
        Me.Label13.TabIndex = 164
        Me.Label13.Text = "Recursos"
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox4.Location = New System.Drawing.Point(0, 551)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1126, 32)
        Me.PictureBox4.TabIndex = 162
        Me.PictureBox4.TabStop = False
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Location = New System.Drawing.Point(1028, 55)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonGrabar.TabIndex = 148
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(691, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(347, 23)
        Me.Label1.TabIndex = 159
        Me.Label1.Text = "Descarga de Remuneraciones Edicion"
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(0, 49)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1127, 29)
        Me.PictureBox3.TabIndex = 161
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(0, -1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1127, 76)
        Me.PictureBox2.TabIndex = 160
        Me.PictureBox2.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.ButtonEstado)
        Me.Panel1.Controls.Add(Me.ButtonAprobado)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.TxtEstadoAprobado)
        Me.Panel1.Controls.Add(Me.TxtEstadoDoc)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Location = New System.Drawing.Point(908, 81)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(218, 64)
        Me.Panel1.TabIndex = 173
        '
        'ButtonEstado
        '
        Me.ButtonEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonEstado.Location = New System.Drawing.Point(169, 8)
        Me.ButtonEstado.Name = "ButtonEstado"
        Me.ButtonEstado.Size = New System.Drawing.Size(18, 19)
        Me.ButtonEstado.TabIndex = 32
        Me.ButtonEstado.Text = "?"
        Me.ButtonEstado.UseVisualStyleBackColor = True
        '
        'ButtonAprobado
        '
        Me.ButtonAprobado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAprobado.Location = New System.Drawing.Point(169, 35)
        Me.ButtonAprobado.Name = "ButtonAprobado"
        Me.ButtonAprobado.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAprobado.TabIndex = 33
        Me.ButtonAprobado.Text = "?"
        Me.ButtonAprobado.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(16, 38)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 13)
        Me.Label5.TabIndex = 131
        Me.Label5.Text = "Aprobado"
        '
        'TxtEstadoAprobado
        '
        Me.TxtEstadoAprobado.Location = New System.Drawing.Point(78, 35)
        Me.TxtEstadoAprobado.Name = "TxtEstadoAprobado"
        Me.TxtEstadoAprobado.ReadOnly = True
        Me.TxtEstadoAprobado.Size = New System.Drawing.Size(84, 20)
        Me.TxtEstadoAprobado.TabIndex = 50
        '
        'TxtEstadoDoc
        '
        Me.TxtEstadoDoc.Location = New System.Drawing.Point(78, 6)
        Me.TxtEstadoDoc.Name = "TxtEstadoDoc"
        Me.TxtEstadoDoc.ReadOnly = True
        Me.TxtEstadoDoc.Size = New System.Drawing.Size(85, 20)
        Me.TxtEstadoDoc.TabIndex = 50
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(17, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 129
        Me.Label4.Text = "Estado"
        '
        'DGVLlss
        '
        Me.DGVLlss.AllowUserToAddRows = False
        Me.DGVLlss.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle64.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle64.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle64.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle64.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle64.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle64.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVLlss.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle64
        Me.DGVLlss.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVLlss.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdRemunLlss1, Me.IdRemun1, Me.CodigoArea1, Me.Partida1, Me.IdDet1, Me.NombrePartida1, Me.IdRec1, Me.IdAnalisis1, Me.NombreRec1, Me.Unidad1, Me.Porcentaje1, Me.SubTotalPpto1, Me.SubTotalAnterior1, Me.SubTotalProy1, Me.SubTotalReal1})
        DataGridViewCellStyle65.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle65.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle65.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle65.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle65.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle65.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVLlss.DefaultCellStyle = DataGridViewCellStyle65
        Me.DGVLlss.Location = New System.Drawing.Point(18, 384)
        Me.DGVLlss.Name = "DGVLlss"
        Me.DGVLlss.ReadOnly = True
        Me.DGVLlss.Size = New System.Drawing.Size(1008, 101)
        Me.DGVLlss.TabIndex = 157
        '
        'IdRemunLlss1
        '
        Me.IdRemunLlss1.DataPropertyName = "IdRemunLlss"
        Me.IdRemunLlss1.HeaderText = "IdRemunLlss"
        Me.IdRemunLlss1.Name = "IdRemunLlss1"
        Me.IdRemunLlss1.ReadOnly = True
        Me.IdRemunLlss1.Visible = False
        '
        'IdRemun1
        '
        Me.IdRemun1.DataPropertyName = "IdRemun"
        Me.IdRemun1.HeaderText = "IdRemun"
        Me.IdRemun1.Name = "IdRemun1"
        Me.IdRemun1.ReadOnly = True
        Me.IdRemun1.Visible = False
        '
        'CodigoArea1
        '
        Me.CodigoArea1.DataPropertyName = "CodigoArea"
        Me.CodigoArea1.HeaderText = "Area"
        Me.CodigoArea1.Name = "CodigoArea1"
        Me.CodigoArea1.ReadOnly = True
        '
        'Partida1
        '
        Me.Partida1.DataPropertyName = "Partida"
        Me.Partida1.HeaderText = "Partida"
        Me.Partida1.Name = "Partida1"
        Me.Partida1.ReadOnly = True
        Me.Partida1.Visible = False
        '
        'IdDet1
        '
        Me.IdDet1.DataPropertyName = "IdDet"
        Me.IdDet1.HeaderText = "IdDet"
        Me.IdDet1.Name = "IdDet1"
        Me.IdDet1.ReadOnly = True
        Me.IdDet1.Visible = False
        '
        'NombrePartida1
        '
        Me.NombrePartida1.DataPropertyName = "NombrePartida"
        Me.NombrePartida1.HeaderText = "Nombre Partida"
        Me.NombrePartida1.Name = "NombrePartida1"
        Me.NombrePartida1.ReadOnly = True
        Me.NombrePartida1.Width = 300
        '
        'IdRec1
        '
        Me.IdRec1.DataPropertyName = "IdRec"
        Me.IdRec1.HeaderText = "IdRec"
        Me.IdRec1.Name = "IdRec1"
        Me.IdRec1.ReadOnly = True
        Me.IdRec1.Visible = False
        '
        'IdAnalisis1
        '
        Me.IdAnalisis1.DataPropertyName = "IdAnalisis"
        Me.IdAnalisis1.HeaderText = "IdAnalisis"
        Me.IdAnalisis1.Name = "IdAnalisis1"
        Me.IdAnalisis1.ReadOnly = True
        Me.IdAnalisis1.Visible = False
        '
        'NombreRec1
        '
        Me.NombreRec1.DataPropertyName = "NombreRec"
        Me.NombreRec1.HeaderText = "Nombre Recurso"
        Me.NombreRec1.Name = "NombreRec1"
        Me.NombreRec1.ReadOnly = True
        Me.NombreRec1.Width = 300
        '
        'Unidad1
        '
        Me.Unidad1.DataPropertyName = "Unidad"
        Me.Unidad1.HeaderText = "Unidad"
        Me.Unidad1.Name = "Unidad1"
        Me.Unidad1.ReadOnly = True
        Me.Unidad1.Visible = False
        '
        'Porcentaje1
        '
        Me.Porcentaje1.DataPropertyName = "Porcentaje"
        Me.Porcentaje1.HeaderText = "Porcentaje"
        Me.Porcentaje1.Name = "Porcentaje1"
        Me.Porcentaje1.ReadOnly = True
        Me.Porcentaje1.Visible = False
        '
        'SubTotalPpto1
        '
        Me.SubTotalPpto1.DataPropertyName = "SubTotalPpto"
        DataGridViewCellStyle66.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle66.Format = "N0"
        Me.SubTotalPpto1.DefaultCellStyle = DataGridViewCellStyle66
        Me.SubTotalPpto1.HeaderText = "Tot.Ppto."
        Me.SubTotalPpto1.Name = "SubTotalPpto1"
        Me.SubTotalPpto1.ReadOnly = True
        Me.SubTotalPpto1.Width = 80
        '
        'SubTotalAnterior1
        '
        Me.SubTotalAnterior1.DataPropertyName = "SubTotalAnterior"
        DataGridViewCellStyle67.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle67.Format = "N0"
        Me.SubTotalAnterior1.DefaultCellStyle = DataGridViewCellStyle67
        Me.SubTotalAnterior1.HeaderText = "Tot.Ant."
        Me.SubTotalAnterior1.Name = "SubTotalAnterior1"
        Me.SubTotalAnterior1.ReadOnly = True
        Me.SubTotalAnterior1.Width = 80
        '
        'SubTotalProy1
        '
        Me.SubTotalProy1.DataPropertyName = "SubTotalProy"
        DataGridViewCellStyle68.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle68.Format = "N0"
        Me.SubTotalProy1.DefaultCellStyle = DataGridViewCellStyle68
        Me.SubTotalProy1.HeaderText = "Tot.Proy."
        Me.SubTotalProy1.Name = "SubTotalProy1"
        Me.SubTotalProy1.ReadOnly = True
        Me.SubTotalProy1.Visible = False
        Me.SubTotalProy1.Width = 80
        '
        'SubTotalReal1
        '
        Me.SubTotalReal1.DataPropertyName = "SubTotalReal"
        DataGridViewCellStyle69.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle69.Format = "N0"
        Me.SubTotalReal1.DefaultCellStyle = DataGridViewCellStyle69
        Me.SubTotalReal1.HeaderText = "Tot.Real"
        Me.SubTotalReal1.Name = "SubTotalReal1"
        Me.SubTotalReal1.ReadOnly = True
        Me.SubTotalReal1.Width = 80
        '
        'PanelLlss
        '
        Me.PanelLlss.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelLlss.Controls.Add(Me.ButtonLlssBorrar)
        Me.PanelLlss.Controls.Add(Me.ButtonTraerLlss)
        Me.PanelLlss.Controls.Add(Me.ButtonLlssEditar)
        Me.PanelLlss.Location = New System.Drawing.Point(1032, 344)
        Me.PanelLlss.Name = "PanelLlss"
        Me.PanelLlss.Size = New System.Drawing.Size(77, 101)
        Me.PanelLlss.TabIndex = 168
        '
        'ButtonLlssBorrar
        '
        Me.ButtonLlssBorrar.Location = New System.Drawing.Point(5, 29)
        Me.ButtonLlssBorrar.Name = "ButtonLlssBorrar"
        Me.ButtonLlssBorrar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonLlssBorrar.TabIndex = 19
        Me.ButtonLlssBorrar.Text = "Eliminar"
        Me.ButtonLlssBorrar.UseVisualStyleBackColor = True
        '
        'ButtonTraerLlss
        '
        Me.ButtonTraerLlss.Location = New System.Drawing.Point(3, 54)
        Me.ButtonTraerLlss.Name = "ButtonTraerLlss"
        Me.ButtonTraerLlss.Size = New System.Drawing.Size(64, 35)
        Me.ButtonTraerLlss.TabIndex = 18
        Me.ButtonTraerLlss.Text = "Traer Llss."
        Me.ButtonTraerLlss.UseVisualStyleBackColor = True
        '
        'ButtonLlssEditar
        '
        Me.ButtonLlssEditar.Location = New System.Drawing.Point(3, 3)
        Me.ButtonLlssEditar.Name = "ButtonLlssEditar"
        Me.ButtonLlssEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonLlssEditar.TabIndex = 14
        Me.ButtonLlssEditar.Text = "Editar"
        Me.ButtonLlssEditar.UseVisualStyleBackColor = True
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(1072, 12)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 404
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'botonimportar
        '
        Me.botonimportar.Location = New System.Drawing.Point(443, 55)
        Me.botonimportar.Name = "botonimportar"
        Me.botonimportar.Size = New System.Drawing.Size(136, 20)
        Me.botonimportar.TabIndex = 405
        Me.botonimportar.Text = "Imp. Costos de Ficha"
        Me.botonimportar.UseVisualStyleBackColor = True
        '
        'ButtomImportar2
        '
        Me.ButtomImportar2.Location = New System.Drawing.Point(596, 55)
        Me.ButtomImportar2.Name = "ButtomImportar2"
        Me.ButtomImportar2.Size = New System.Drawing.Size(165, 20)
        Me.ButtomImportar2.TabIndex = 406
        Me.ButtomImportar2.Text = "Imp. Costos desde Repartidor"
        Me.ButtomImportar2.UseVisualStyleBackColor = True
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
        Me.PanelParidadDoc.Location = New System.Drawing.Point(399, 198)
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
        'FormERemunera
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1114, 578)
        Me.Controls.Add(Me.PanelParidadDoc)
        Me.Controls.Add(Me.ButtomImportar2)
        Me.Controls.Add(Me.botonimportar)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.DGVLlss)
        Me.Controls.Add(Me.DGVRecursos)
        Me.Controls.Add(Me.PanelTotales)
        Me.Controls.Add(Me.ButtonEnviar)
        Me.Controls.Add(Me.PanelLlss)
        Me.Controls.Add(Me.ButtonAdjuntos)
        Me.Controls.Add(Me.ButtonNotas)
        Me.Controls.Add(Me.PanelRecursos)
        Me.Controls.Add(Me.PanelCabeza)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Panel1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormERemunera"
        Me.Text = "Descarga de Remuneraciones"
        CType(Me.DGVRecursos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTotales.ResumeLayout(False)
        Me.PanelTotales.PerformLayout()
        Me.PanelRecursos.ResumeLayout(False)
        Me.PanelCabeza.ResumeLayout(False)
        Me.PanelCabeza.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.DGVLlss, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelLlss.ResumeLayout(False)
        Me.PanelParidadDoc.ResumeLayout(False)
        Me.PanelParidadDoc.PerformLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
