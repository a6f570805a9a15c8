<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEEPRetencion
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
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.PanelDevolucion = New System.Windows.Forms.Panel
        Me.TxtRetener4 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TxtRetener3 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TxtRetener2 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TxtRetener1 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.DGVDetalle = New System.Windows.Forms.DataGridView
        Me.IdEPCabeza = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NroEP = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Desde = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Hasta = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Retencion = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Estado = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EstadoAprobado = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Moneda = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Cambio = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Suma1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Descuento = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PorcRetencion = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Anticipo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Adelanto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Neto1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Iva = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RetencionIva = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TotalEP = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TotalFacturado = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TotalFactRetencion = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PanelCabeza = New System.Windows.Forms.Panel
        Me.TxtRetencionPorcMax = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.TxtTotalRetencion = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.TxtRetencionPorc = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TxtValAsig = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.LabelObra = New System.Windows.Forms.Label
        Me.TxtObra = New System.Windows.Forms.TextBox
        Me.TxtNroContrato = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.TxtNombre = New System.Windows.Forms.TextBox
        Me.TxtFecha = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.TxtIdEPAdmin = New System.Windows.Forms.TextBox
        Me.ButtonImprimir = New System.Windows.Forms.Button
        Me.ButtonEditar = New System.Windows.Forms.Button
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.ButtonFacturar = New System.Windows.Forms.Button
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.TxtRetencAcum = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.ButtonEstado = New System.Windows.Forms.Button
        Me.ButtonAprobado = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtEstadoAprobado = New System.Windows.Forms.TextBox
        Me.TxtEstado = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.ButtonEnviar = New System.Windows.Forms.Button
        Me.TxtMoneda = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.PanelDevolucion.SuspendLayout()
        CType(Me.DGVDetalle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelCabeza.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelDevolucion
        '
        Me.PanelDevolucion.Controls.Add(Me.TxtRetener4)
        Me.PanelDevolucion.Controls.Add(Me.Label10)
        Me.PanelDevolucion.Controls.Add(Me.TxtRetener3)
        Me.PanelDevolucion.Controls.Add(Me.Label9)
        Me.PanelDevolucion.Controls.Add(Me.TxtRetener2)
        Me.PanelDevolucion.Controls.Add(Me.Label8)
        Me.PanelDevolucion.Controls.Add(Me.TxtRetener1)
        Me.PanelDevolucion.Controls.Add(Me.Label7)
        Me.PanelDevolucion.Location = New System.Drawing.Point(469, 306)
        Me.PanelDevolucion.Name = "PanelDevolucion"
        Me.PanelDevolucion.Size = New System.Drawing.Size(333, 147)
        Me.PanelDevolucion.TabIndex = 276
        '
        'TxtRetener4
        '
        Me.TxtRetener4.Location = New System.Drawing.Point(237, 84)
        Me.TxtRetener4.Name = "TxtRetener4"
        Me.TxtRetener4.ReadOnly = True
        Me.TxtRetener4.Size = New System.Drawing.Size(85, 20)
        Me.TxtRetener4.TabIndex = 267
        Me.TxtRetener4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(20, 87)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(161, 13)
        Me.Label10.TabIndex = 266
        Me.Label10.Text = "Saldo a retener en presente E.P."
        '
        'TxtRetener3
        '
        Me.TxtRetener3.Location = New System.Drawing.Point(238, 61)
        Me.TxtRetener3.Name = "TxtRetener3"
        Me.TxtRetener3.ReadOnly = True
        Me.TxtRetener3.Size = New System.Drawing.Size(85, 20)
        Me.TxtRetener3.TabIndex = 265
        Me.TxtRetener3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(20, 64)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(139, 13)
        Me.Label9.TabIndex = 264
        Me.Label9.Text = "Monto retenido E.P. anterior"
        '
        'TxtRetener2
        '
        Me.TxtRetener2.Location = New System.Drawing.Point(238, 38)
        Me.TxtRetener2.Name = "TxtRetener2"
        Me.TxtRetener2.ReadOnly = True
        Me.TxtRetener2.Size = New System.Drawing.Size(85, 20)
        Me.TxtRetener2.TabIndex = 263
        Me.TxtRetener2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(20, 41)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(215, 13)
        Me.Label8.TabIndex = 262
        Me.Label8.Text = "Monto acumulado a retener al presente E.P."
        '
        'TxtRetener1
        '
        Me.TxtRetener1.Location = New System.Drawing.Point(237, 15)
        Me.TxtRetener1.Name = "TxtRetener1"
        Me.TxtRetener1.ReadOnly = True
        Me.TxtRetener1.Size = New System.Drawing.Size(85, 20)
        Me.TxtRetener1.TabIndex = 261
        Me.TxtRetener1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(20, 15)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(206, 13)
        Me.Label7.TabIndex = 260
        Me.Label7.Text = "Monto avance acumulado al presente E.P"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 283)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(140, 13)
        Me.Label2.TabIndex = 275
        Me.Label2.Text = "Detalle de Retenciones"
        '
        'DGVDetalle
        '
        Me.DGVDetalle.AllowUserToAddRows = False
        Me.DGVDetalle.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVDetalle.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVDetalle.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdEPCabeza, Me.NroEP, Me.Desde, Me.Hasta, Me.Retencion, Me.Estado, Me.EstadoAprobado, Me.Moneda, Me.Cambio, Me.Suma1, Me.Descuento, Me.PorcRetencion, Me.Anticipo, Me.Adelanto, Me.Neto1, Me.Iva, Me.RetencionIva, Me.TotalEP, Me.TotalFacturado, Me.TotalFactRetencion})
        Me.DGVDetalle.Location = New System.Drawing.Point(12, 306)
        Me.DGVDetalle.Name = "DGVDetalle"
        Me.DGVDetalle.ReadOnly = True
        Me.DGVDetalle.Size = New System.Drawing.Size(437, 148)
        Me.DGVDetalle.TabIndex = 274
        '
        'IdEPCabeza
        '
        Me.IdEPCabeza.DataPropertyName = "IdEPCabeza"
        Me.IdEPCabeza.HeaderText = "IdEPCabeza"
        Me.IdEPCabeza.Name = "IdEPCabeza"
        Me.IdEPCabeza.ReadOnly = True
        Me.IdEPCabeza.Visible = False
        '
        'NroEP
        '
        Me.NroEP.DataPropertyName = "NroEP"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.NroEP.DefaultCellStyle = DataGridViewCellStyle6
        Me.NroEP.HeaderText = "NroEP"
        Me.NroEP.Name = "NroEP"
        Me.NroEP.ReadOnly = True
        Me.NroEP.Width = 80
        '
        'Desde
        '
        Me.Desde.DataPropertyName = "Desde"
        Me.Desde.HeaderText = "Desde"
        Me.Desde.Name = "Desde"
        Me.Desde.ReadOnly = True
        '
        'Hasta
        '
        Me.Hasta.DataPropertyName = "Hasta"
        Me.Hasta.HeaderText = "Hasta"
        Me.Hasta.Name = "Hasta"
        Me.Hasta.ReadOnly = True
        '
        'Retencion
        '
        Me.Retencion.DataPropertyName = "Retencion"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N2"
        Me.Retencion.DefaultCellStyle = DataGridViewCellStyle7
        Me.Retencion.HeaderText = "Retencion"
        Me.Retencion.Name = "Retencion"
        Me.Retencion.ReadOnly = True
        Me.Retencion.Width = 90
        '
        'Estado
        '
        Me.Estado.DataPropertyName = "Estado"
        Me.Estado.HeaderText = "Estado"
        Me.Estado.Name = "Estado"
        Me.Estado.ReadOnly = True
        Me.Estado.Visible = False
        '
        'EstadoAprobado
        '
        Me.EstadoAprobado.DataPropertyName = "EstadoAprobado"
        Me.EstadoAprobado.HeaderText = "EstadoAprobado"
        Me.EstadoAprobado.Name = "EstadoAprobado"
        Me.EstadoAprobado.ReadOnly = True
        Me.EstadoAprobado.Visible = False
        '
        'Moneda
        '
        Me.Moneda.DataPropertyName = "Moneda"
        Me.Moneda.HeaderText = "Moneda"
        Me.Moneda.Name = "Moneda"
        Me.Moneda.ReadOnly = True
        Me.Moneda.Visible = False
        '
        'Cambio
        '
        Me.Cambio.DataPropertyName = "Cambio"
        Me.Cambio.HeaderText = "Cambio"
        Me.Cambio.Name = "Cambio"
        Me.Cambio.ReadOnly = True
        Me.Cambio.Visible = False
        '
        'Suma1
        '
        Me.Suma1.DataPropertyName = "Suma"
        Me.Suma1.HeaderText = "Suma"
        Me.Suma1.Name = "Suma1"
        Me.Suma1.ReadOnly = True
        Me.Suma1.Visible = False
        '
        'Descuento
        '
        Me.Descuento.DataPropertyName = "Descuento"
        Me.Descuento.HeaderText = "Descuento"
        Me.Descuento.Name = "Descuento"
        Me.Descuento.ReadOnly = True
        Me.Descuento.Visible = False
        '
        'PorcRetencion
        '
        Me.PorcRetencion.DataPropertyName = "PorcRetencion"
        Me.PorcRetencion.HeaderText = "PorcRetencion"
        Me.PorcRetencion.Name = "PorcRetencion"
        Me.PorcRetencion.ReadOnly = True
        Me.PorcRetencion.Visible = False
        '
        'Anticipo
        '
        Me.Anticipo.DataPropertyName = "Anticipo"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N2"
        Me.Anticipo.DefaultCellStyle = DataGridViewCellStyle8
        Me.Anticipo.HeaderText = "Anticipo"
        Me.Anticipo.Name = "Anticipo"
        Me.Anticipo.ReadOnly = True
        Me.Anticipo.Visible = False
        '
        'Adelanto
        '
        Me.Adelanto.DataPropertyName = "Adelanto"
        Me.Adelanto.HeaderText = "Adelanto"
        Me.Adelanto.Name = "Adelanto"
        Me.Adelanto.ReadOnly = True
        Me.Adelanto.Visible = False
        '
        'Neto1
        '
        Me.Neto1.DataPropertyName = "Neto"
        Me.Neto1.HeaderText = "Neto"
        Me.Neto1.Name = "Neto1"
        Me.Neto1.ReadOnly = True
        Me.Neto1.Visible = False
        '
        'Iva
        '
        Me.Iva.DataPropertyName = "Iva"
        Me.Iva.HeaderText = "Iva"
        Me.Iva.Name = "Iva"
        Me.Iva.ReadOnly = True
        Me.Iva.Visible = False
        '
        'RetencionIva
        '
        Me.RetencionIva.DataPropertyName = "RetencionIva"
        Me.RetencionIva.HeaderText = "RetencionIva"
        Me.RetencionIva.Name = "RetencionIva"
        Me.RetencionIva.ReadOnly = True
        Me.RetencionIva.Visible = False
        '
        'TotalEP
        '
        Me.TotalEP.DataPropertyName = "TotalEP"
        Me.TotalEP.HeaderText = "TotalEP"
        Me.TotalEP.Name = "TotalEP"
        Me.TotalEP.ReadOnly = True
        Me.TotalEP.Visible = False
        '
        'TotalFacturado
        '
        Me.TotalFacturado.DataPropertyName = "TotalFacturado"
        Me.TotalFacturado.HeaderText = "TotalFacturado"
        Me.TotalFacturado.Name = "TotalFacturado"
        Me.TotalFacturado.ReadOnly = True
        Me.TotalFacturado.Visible = False
        '
        'TotalFactRetencion
        '
        Me.TotalFactRetencion.DataPropertyName = "TotalFactRetencion"
        Me.TotalFactRetencion.HeaderText = "TotalFactRetencion"
        Me.TotalFactRetencion.Name = "TotalFactRetencion"
        Me.TotalFactRetencion.ReadOnly = True
        Me.TotalFactRetencion.Visible = False
        '
        'PanelCabeza
        '
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza.Controls.Add(Me.TxtMoneda)
        Me.PanelCabeza.Controls.Add(Me.Label22)
        Me.PanelCabeza.Controls.Add(Me.TxtRetencionPorcMax)
        Me.PanelCabeza.Controls.Add(Me.Label14)
        Me.PanelCabeza.Controls.Add(Me.TxtTotalRetencion)
        Me.PanelCabeza.Controls.Add(Me.Label13)
        Me.PanelCabeza.Controls.Add(Me.TxtRetencionPorc)
        Me.PanelCabeza.Controls.Add(Me.Label6)
        Me.PanelCabeza.Controls.Add(Me.TxtValAsig)
        Me.PanelCabeza.Controls.Add(Me.Label3)
        Me.PanelCabeza.Controls.Add(Me.LabelObra)
        Me.PanelCabeza.Controls.Add(Me.TxtObra)
        Me.PanelCabeza.Controls.Add(Me.TxtNroContrato)
        Me.PanelCabeza.Controls.Add(Me.Label19)
        Me.PanelCabeza.Controls.Add(Me.TxtNombre)
        Me.PanelCabeza.Controls.Add(Me.TxtFecha)
        Me.PanelCabeza.Controls.Add(Me.Label18)
        Me.PanelCabeza.Controls.Add(Me.Label17)
        Me.PanelCabeza.Controls.Add(Me.TxtIdEPAdmin)
        Me.PanelCabeza.Location = New System.Drawing.Point(6, 81)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(631, 160)
        Me.PanelCabeza.TabIndex = 269
        '
        'TxtRetencionPorcMax
        '
        Me.TxtRetencionPorcMax.Location = New System.Drawing.Point(538, 97)
        Me.TxtRetencionPorcMax.Name = "TxtRetencionPorcMax"
        Me.TxtRetencionPorcMax.ReadOnly = True
        Me.TxtRetencionPorcMax.Size = New System.Drawing.Size(85, 20)
        Me.TxtRetencionPorcMax.TabIndex = 267
        Me.TxtRetencionPorcMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(320, 100)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(194, 13)
        Me.Label14.TabIndex = 266
        Me.Label14.Text = "Porcentaje Max. a retener de cada E.P."
        '
        'TxtTotalRetencion
        '
        Me.TxtTotalRetencion.Location = New System.Drawing.Point(538, 71)
        Me.TxtTotalRetencion.Name = "TxtTotalRetencion"
        Me.TxtTotalRetencion.ReadOnly = True
        Me.TxtTotalRetencion.Size = New System.Drawing.Size(85, 20)
        Me.TxtTotalRetencion.TabIndex = 265
        Me.TxtTotalRetencion.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(320, 74)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(114, 13)
        Me.Label13.TabIndex = 264
        Me.Label13.Text = "Monto Total a Retener"
        '
        'TxtRetencionPorc
        '
        Me.TxtRetencionPorc.Location = New System.Drawing.Point(538, 45)
        Me.TxtRetencionPorc.Name = "TxtRetencionPorc"
        Me.TxtRetencionPorc.Size = New System.Drawing.Size(85, 20)
        Me.TxtRetencionPorc.TabIndex = 263
        Me.TxtRetencionPorc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(320, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(202, 13)
        Me.Label6.TabIndex = 262
        Me.Label6.Text = "Porcentaje a retener del total del contrato"
        '
        'TxtValAsig
        '
        Me.TxtValAsig.Location = New System.Drawing.Point(538, 19)
        Me.TxtValAsig.Name = "TxtValAsig"
        Me.TxtValAsig.ReadOnly = True
        Me.TxtValAsig.Size = New System.Drawing.Size(85, 20)
        Me.TxtValAsig.TabIndex = 261
        Me.TxtValAsig.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(320, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(140, 13)
        Me.Label3.TabIndex = 260
        Me.Label3.Text = "Monto Asignacion Retenible"
        '
        'LabelObra
        '
        Me.LabelObra.AutoSize = True
        Me.LabelObra.Location = New System.Drawing.Point(9, 97)
        Me.LabelObra.Name = "LabelObra"
        Me.LabelObra.Size = New System.Drawing.Size(30, 13)
        Me.LabelObra.TabIndex = 141
        Me.LabelObra.Text = "Obra"
        '
        'TxtObra
        '
        Me.TxtObra.Location = New System.Drawing.Point(78, 94)
        Me.TxtObra.Name = "TxtObra"
        Me.TxtObra.ReadOnly = True
        Me.TxtObra.Size = New System.Drawing.Size(228, 20)
        Me.TxtObra.TabIndex = 140
        '
        'TxtNroContrato
        '
        Me.TxtNroContrato.Location = New System.Drawing.Point(78, 16)
        Me.TxtNroContrato.Name = "TxtNroContrato"
        Me.TxtNroContrato.ReadOnly = True
        Me.TxtNroContrato.Size = New System.Drawing.Size(85, 20)
        Me.TxtNroContrato.TabIndex = 134
        Me.TxtNroContrato.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(9, 71)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(57, 13)
        Me.Label19.TabIndex = 139
        Me.Label19.Text = "Contratista"
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(78, 68)
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.ReadOnly = True
        Me.TxtNombre.Size = New System.Drawing.Size(228, 20)
        Me.TxtNombre.TabIndex = 2
        '
        'TxtFecha
        '
        Me.TxtFecha.Location = New System.Drawing.Point(78, 42)
        Me.TxtFecha.Name = "TxtFecha"
        Me.TxtFecha.ReadOnly = True
        Me.TxtFecha.Size = New System.Drawing.Size(86, 20)
        Me.TxtFecha.TabIndex = 137
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(9, 45)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(37, 13)
        Me.Label18.TabIndex = 136
        Me.Label18.Text = "Fecha"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(9, 19)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(59, 13)
        Me.Label17.TabIndex = 135
        Me.Label17.Text = "NºContrato"
        '
        'TxtIdEPAdmin
        '
        Me.TxtIdEPAdmin.Location = New System.Drawing.Point(130, 16)
        Me.TxtIdEPAdmin.Name = "TxtIdEPAdmin"
        Me.TxtIdEPAdmin.ReadOnly = True
        Me.TxtIdEPAdmin.Size = New System.Drawing.Size(47, 20)
        Me.TxtIdEPAdmin.TabIndex = 133
        Me.TxtIdEPAdmin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdEPAdmin.Visible = False
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(173, 55)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(64, 20)
        Me.ButtonImprimir.TabIndex = 265
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(637, 55)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEditar.TabIndex = 263
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox4.Location = New System.Drawing.Point(-1, 482)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(838, 36)
        Me.PictureBox4.TabIndex = 268
        Me.PictureBox4.TabStop = False
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Location = New System.Drawing.Point(727, 55)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonGrabar.TabIndex = 262
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-1, 49)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(839, 29)
        Me.PictureBox3.TabIndex = 267
        Me.PictureBox3.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label12.Location = New System.Drawing.Point(387, 9)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(372, 23)
        Me.Label12.TabIndex = 261
        Me.Label12.Text = "Retenciones de Estados de Pago Edicion"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-1, -1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(839, 76)
        Me.PictureBox2.TabIndex = 266
        Me.PictureBox2.TabStop = False
        '
        'ButtonFacturar
        '
        Me.ButtonFacturar.Location = New System.Drawing.Point(350, 55)
        Me.ButtonFacturar.Name = "ButtonFacturar"
        Me.ButtonFacturar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonFacturar.TabIndex = 277
        Me.ButtonFacturar.Text = "Facturar"
        Me.ButtonFacturar.UseVisualStyleBackColor = True
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(770, 9)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 404
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'TxtRetencAcum
        '
        Me.TxtRetencAcum.Location = New System.Drawing.Point(351, 460)
        Me.TxtRetencAcum.Name = "TxtRetencAcum"
        Me.TxtRetencAcum.ReadOnly = True
        Me.TxtRetencAcum.Size = New System.Drawing.Size(85, 20)
        Me.TxtRetencAcum.TabIndex = 405
        Me.TxtRetencAcum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(154, 463)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(195, 13)
        Me.Label4.TabIndex = 406
        Me.Label4.Text = "Total Acumulado de Retenciones"
        '
        'ButtonEstado
        '
        Me.ButtonEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonEstado.Location = New System.Drawing.Point(792, 105)
        Me.ButtonEstado.Name = "ButtonEstado"
        Me.ButtonEstado.Size = New System.Drawing.Size(18, 19)
        Me.ButtonEstado.TabIndex = 416
        Me.ButtonEstado.Text = "?"
        Me.ButtonEstado.UseVisualStyleBackColor = True
        '
        'ButtonAprobado
        '
        Me.ButtonAprobado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAprobado.Location = New System.Drawing.Point(792, 130)
        Me.ButtonAprobado.Name = "ButtonAprobado"
        Me.ButtonAprobado.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAprobado.TabIndex = 415
        Me.ButtonAprobado.Text = "?"
        Me.ButtonAprobado.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(642, 133)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 13)
        Me.Label5.TabIndex = 413
        Me.Label5.Text = "Aprobado"
        '
        'TxtEstadoAprobado
        '
        Me.TxtEstadoAprobado.Location = New System.Drawing.Point(701, 131)
        Me.TxtEstadoAprobado.Name = "TxtEstadoAprobado"
        Me.TxtEstadoAprobado.ReadOnly = True
        Me.TxtEstadoAprobado.Size = New System.Drawing.Size(84, 20)
        Me.TxtEstadoAprobado.TabIndex = 414
        '
        'TxtEstado
        '
        Me.TxtEstado.Location = New System.Drawing.Point(701, 105)
        Me.TxtEstado.Name = "TxtEstado"
        Me.TxtEstado.ReadOnly = True
        Me.TxtEstado.Size = New System.Drawing.Size(85, 20)
        Me.TxtEstado.TabIndex = 412
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(642, 108)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(40, 13)
        Me.Label11.TabIndex = 411
        Me.Label11.Text = "Estado"
        '
        'ButtonEnviar
        '
        Me.ButtonEnviar.Location = New System.Drawing.Point(546, 55)
        Me.ButtonEnviar.Name = "ButtonEnviar"
        Me.ButtonEnviar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEnviar.TabIndex = 417
        Me.ButtonEnviar.Text = "Enviar"
        Me.ButtonEnviar.UseVisualStyleBackColor = True
        '
        'TxtMoneda
        '
        Me.TxtMoneda.Location = New System.Drawing.Point(79, 121)
        Me.TxtMoneda.Name = "TxtMoneda"
        Me.TxtMoneda.ReadOnly = True
        Me.TxtMoneda.Size = New System.Drawing.Size(122, 20)
        Me.TxtMoneda.TabIndex = 618
        Me.TxtMoneda.TabStop = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(13, 123)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(46, 13)
        Me.Label22.TabIndex = 620
        Me.Label22.Text = "Moneda"
        '
        'FormEEPRetencion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(813, 514)
        Me.Controls.Add(Me.ButtonEnviar)
        Me.Controls.Add(Me.ButtonEstado)
        Me.Controls.Add(Me.ButtonAprobado)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TxtEstadoAprobado)
        Me.Controls.Add(Me.TxtEstado)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TxtRetencAcum)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.ButtonFacturar)
        Me.Controls.Add(Me.PanelDevolucion)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.DGVDetalle)
        Me.Controls.Add(Me.PanelCabeza)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.PictureBox2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormEEPRetencion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Retenciones de Estados de Pago"
        Me.PanelDevolucion.ResumeLayout(False)
        Me.PanelDevolucion.PerformLayout()
        CType(Me.DGVDetalle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelCabeza.ResumeLayout(False)
        Me.PanelCabeza.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PanelDevolucion As System.Windows.Forms.Panel
    Friend WithEvents TxtRetener4 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtRetener3 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtRetener2 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtRetener1 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DGVDetalle As System.Windows.Forms.DataGridView
    Friend WithEvents PanelCabeza As System.Windows.Forms.Panel
    Friend WithEvents LabelObra As System.Windows.Forms.Label
    Friend WithEvents TxtObra As System.Windows.Forms.TextBox
    Friend WithEvents TxtNroContrato As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents TxtFecha As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TxtIdEPAdmin As System.Windows.Forms.TextBox
    Friend WithEvents ButtonImprimir As System.Windows.Forms.Button
    Friend WithEvents ButtonEditar As System.Windows.Forms.Button
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtTotalRetencion As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TxtRetencionPorc As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtValAsig As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtRetencionPorcMax As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ButtonFacturar As System.Windows.Forms.Button
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents IdEPCabeza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NroEP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Desde As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Hasta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Retencion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Estado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EstadoAprobado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Moneda As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cambio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Suma1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Descuento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PorcRetencion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Anticipo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Adelanto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Neto1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Iva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RetencionIva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalEP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalFacturado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalFactRetencion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TxtRetencAcum As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ButtonEstado As System.Windows.Forms.Button
    Friend WithEvents ButtonAprobado As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtEstadoAprobado As System.Windows.Forms.TextBox
    Friend WithEvents TxtEstado As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ButtonEnviar As System.Windows.Forms.Button
    Friend WithEvents TxtMoneda As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
End Class
