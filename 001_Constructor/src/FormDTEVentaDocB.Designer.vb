<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormDTEVentaDocB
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LblDtpDesde = New System.Windows.Forms.Label
        Me.DtpDesde = New System.Windows.Forms.DateTimePicker
        Me.LblDtpHasta = New System.Windows.Forms.Label
        Me.DtpHasta = New System.Windows.Forms.DateTimePicker
        Me.LblTxtRut = New System.Windows.Forms.Label
        Me.TxtRut = New System.Windows.Forms.TextBox
        Me.LblTxtNombre = New System.Windows.Forms.Label
        Me.TxtNombre = New System.Windows.Forms.TextBox
        Me.LblTxtFolio = New System.Windows.Forms.Label
        Me.TxtFolio = New System.Windows.Forms.TextBox
        Me.DGVBuscar = New System.Windows.Forms.DataGridView
        Me.IdDTECabeza = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TipoDTE = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Folio = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FchEmis = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RutRecep = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RznSocRecep = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Obra = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MntNeto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Iva = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MntTotal = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EstadoDoc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EstadoSII = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ButtonBuscar = New System.Windows.Forms.Button
        Me.ButtonNuevo = New System.Windows.Forms.Button
        Me.ButtonEditar = New System.Windows.Forms.Button
        Me.ButtonSalir = New System.Windows.Forms.Button
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.LblDtpDesde.AutoSize = True
        Me.LblDtpDesde.Location = New System.Drawing.Point(12, 15)
        Me.LblDtpDesde.Name = "LblDtpDesde"
        Me.LblDtpDesde.Text = "Desde"
        Me.DtpDesde.Location = New System.Drawing.Point(142, 12)
        Me.DtpDesde.Name = "DtpDesde"
        Me.DtpDesde.Size = New System.Drawing.Size(110, 20)
        Me.DtpDesde.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.LblDtpHasta.AutoSize = True
        Me.LblDtpHasta.Location = New System.Drawing.Point(12, 41)
        Me.LblDtpHasta.Name = "LblDtpHasta"
        Me.LblDtpHasta.Text = "Hasta"
        Me.DtpHasta.Location = New System.Drawing.Point(142, 38)
        Me.DtpHasta.Name = "DtpHasta"
        Me.DtpHasta.Size = New System.Drawing.Size(110, 20)
        Me.DtpHasta.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.LblTxtRut.AutoSize = True
        Me.LblTxtRut.Location = New System.Drawing.Point(12, 67)
        Me.LblTxtRut.Name = "LblTxtRut"
        Me.LblTxtRut.Text = "Rut"
        Me.TxtRut.Location = New System.Drawing.Point(142, 64)
        Me.TxtRut.Name = "TxtRut"
        Me.TxtRut.Size = New System.Drawing.Size(150, 20)
        Me.LblTxtNombre.AutoSize = True
        Me.LblTxtNombre.Location = New System.Drawing.Point(12, 93)
        Me.LblTxtNombre.Name = "LblTxtNombre"
        Me.LblTxtNombre.Text = "Nombre"
        Me.TxtNombre.Location = New System.Drawing.Point(142, 90)
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.Size = New System.Drawing.Size(250, 20)
        Me.LblTxtFolio.AutoSize = True
        Me.LblTxtFolio.Location = New System.Drawing.Point(12, 119)
        Me.LblTxtFolio.Name = "LblTxtFolio"
        Me.LblTxtFolio.Text = "Folio"
        Me.TxtFolio.Location = New System.Drawing.Point(142, 116)
        Me.TxtFolio.Name = "TxtFolio"
        Me.TxtFolio.Size = New System.Drawing.Size(100, 20)
        Me.IdDTECabeza.DataPropertyName = "IdDTECabeza"
        Me.IdDTECabeza.HeaderText = ""
        Me.IdDTECabeza.Name = "IdDTECabeza"
        Me.IdDTECabeza.Visible = False
        Me.TipoDTE.DataPropertyName = "TipoDTE"
        Me.TipoDTE.HeaderText = "Tipo"
        Me.TipoDTE.Name = "TipoDTE"
        Me.Folio.DataPropertyName = "Folio"
        Me.Folio.HeaderText = "Folio"
        Me.Folio.Name = "Folio"
        Me.FchEmis.DataPropertyName = "FchEmis"
        Me.FchEmis.HeaderText = "Fecha"
        Me.FchEmis.Name = "FchEmis"
        Me.RutRecep.DataPropertyName = "RutRecep"
        Me.RutRecep.HeaderText = "Rut"
        Me.RutRecep.Name = "RutRecep"
        Me.RznSocRecep.DataPropertyName = "RznSocRecep"
        Me.RznSocRecep.HeaderText = "Razon Social"
        Me.RznSocRecep.Name = "RznSocRecep"
        Me.Obra.DataPropertyName = "Obra"
        Me.Obra.HeaderText = "Obra"
        Me.Obra.Name = "Obra"
        Me.MntNeto.DataPropertyName = "MntNeto"
        Me.MntNeto.HeaderText = "Neto"
        Me.MntNeto.Name = "MntNeto"
        Me.Iva.DataPropertyName = "Iva"
        Me.Iva.HeaderText = "Iva"
        Me.Iva.Name = "Iva"
        Me.MntTotal.DataPropertyName = "MntTotal"
        Me.MntTotal.HeaderText = "Total"
        Me.MntTotal.Name = "MntTotal"
        Me.EstadoDoc.DataPropertyName = "EstadoDoc"
        Me.EstadoDoc.HeaderText = "Estado"
        Me.EstadoDoc.Name = "EstadoDoc"
        Me.EstadoSII.DataPropertyName = "EstadoSII"
        Me.EstadoSII.HeaderText = "Estado SII"
        Me.EstadoSII.Name = "EstadoSII"
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdDTECabeza, Me.TipoDTE, Me.Folio, Me.FchEmis, Me.RutRecep, Me.RznSocRecep, Me.Obra, Me.MntNeto, Me.Iva, Me.MntTotal, Me.EstadoDoc, Me.EstadoSII})
        Me.DGVBuscar.Location = New System.Drawing.Point(12, 148)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.Size = New System.Drawing.Size(680, 300)
        Me.DGVBuscar.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonBuscar.Location = New System.Drawing.Point(12, 456)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(90, 28)
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        Me.ButtonBuscar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonNuevo.Location = New System.Drawing.Point(108, 456)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(90, 28)
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        Me.ButtonNuevo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonEditar.Location = New System.Drawing.Point(204, 456)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(90, 28)
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        Me.ButtonEditar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonSalir.Location = New System.Drawing.Point(300, 456)
        Me.ButtonSalir.Name = "ButtonSalir"
        Me.ButtonSalir.Size = New System.Drawing.Size(90, 28)
        Me.ButtonSalir.Text = "Salir"
        Me.ButtonSalir.UseVisualStyleBackColor = True
        Me.ButtonSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(720, 506)
        Me.Controls.Add(Me.LblDtpDesde)
        Me.Controls.Add(Me.DtpDesde)
        Me.Controls.Add(Me.LblDtpHasta)
        Me.Controls.Add(Me.DtpHasta)
        Me.Controls.Add(Me.LblTxtRut)
        Me.Controls.Add(Me.TxtRut)
        Me.Controls.Add(Me.LblTxtNombre)
        Me.Controls.Add(Me.TxtNombre)
        Me.Controls.Add(Me.LblTxtFolio)
        Me.Controls.Add(Me.TxtFolio)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.ButtonBuscar)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.ButtonSalir)
        Me.Name = "FormDTEVentaDocB"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Documentos Tributarios Electronicos de Venta"
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblDtpDesde As System.Windows.Forms.Label
    Friend WithEvents DtpDesde As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblDtpHasta As System.Windows.Forms.Label
    Friend WithEvents DtpHasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblTxtRut As System.Windows.Forms.Label
    Friend WithEvents TxtRut As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtNombre As System.Windows.Forms.Label
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtFolio As System.Windows.Forms.Label
    Friend WithEvents TxtFolio As System.Windows.Forms.TextBox
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents IdDTECabeza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoDTE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Folio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FchEmis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RutRecep As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RznSocRecep As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Obra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MntNeto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Iva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MntTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EstadoDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EstadoSII As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonBuscar As System.Windows.Forms.Button
    Friend WithEvents ButtonNuevo As System.Windows.Forms.Button
    Friend WithEvents ButtonEditar As System.Windows.Forms.Button
    Friend WithEvents ButtonSalir As System.Windows.Forms.Button
End Class
