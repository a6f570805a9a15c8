<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEContDocLibroVentas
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
        Me.LblTxtIdLibroCabeza = New System.Windows.Forms.Label
        Me.TxtIdLibroCabeza = New System.Windows.Forms.TextBox
        Me.LblTxtTipoDoc = New System.Windows.Forms.Label
        Me.TxtTipoDoc = New System.Windows.Forms.ComboBox
        Me.LblDtpFechaEmision = New System.Windows.Forms.Label
        Me.DtpFechaEmision = New System.Windows.Forms.DateTimePicker
        Me.LblTxtNroDesde = New System.Windows.Forms.Label
        Me.TxtNroDesde = New System.Windows.Forms.TextBox
        Me.LblTxtNroHasta = New System.Windows.Forms.Label
        Me.TxtNroHasta = New System.Windows.Forms.TextBox
        Me.LblTxtNeto = New System.Windows.Forms.Label
        Me.TxtNeto = New System.Windows.Forms.TextBox
        Me.LblTxtExento = New System.Windows.Forms.Label
        Me.TxtExento = New System.Windows.Forms.TextBox
        Me.LblTxtIva = New System.Windows.Forms.Label
        Me.TxtIva = New System.Windows.Forms.TextBox
        Me.LblTxtTotal = New System.Windows.Forms.Label
        Me.TxtTotal = New System.Windows.Forms.TextBox
        Me.LblLblEstado = New System.Windows.Forms.Label
        Me.LblEstado = New System.Windows.Forms.Label
        Me.DGVDetalle = New System.Windows.Forms.DataGridView
        Me.IdLibroDetalle = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TipoTotal = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CuentaContable = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Clasificador = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CResultado = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Descripcion = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Valor = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.ButtonEliminar = New System.Windows.Forms.Button
        Me.ButtonRecNueva = New System.Windows.Forms.Button
        Me.ButtonRecEditar = New System.Windows.Forms.Button
        Me.ButtonRecBorrar = New System.Windows.Forms.Button
        Me.ButtonSalir = New System.Windows.Forms.Button
        CType(Me.DGVDetalle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.LblTxtIdLibroCabeza.AutoSize = True
        Me.LblTxtIdLibroCabeza.Location = New System.Drawing.Point(12, 15)
        Me.LblTxtIdLibroCabeza.Name = "LblTxtIdLibroCabeza"
        Me.LblTxtIdLibroCabeza.Text = "Id"
        Me.TxtIdLibroCabeza.Location = New System.Drawing.Point(142, 12)
        Me.TxtIdLibroCabeza.Name = "TxtIdLibroCabeza"
        Me.TxtIdLibroCabeza.Size = New System.Drawing.Size(100, 20)
        Me.LblTxtTipoDoc.AutoSize = True
        Me.LblTxtTipoDoc.Location = New System.Drawing.Point(12, 41)
        Me.LblTxtTipoDoc.Name = "LblTxtTipoDoc"
        Me.LblTxtTipoDoc.Text = "Tipo Documento"
        Me.TxtTipoDoc.Location = New System.Drawing.Point(142, 38)
        Me.TxtTipoDoc.Name = "TxtTipoDoc"
        Me.TxtTipoDoc.Size = New System.Drawing.Size(150, 20)
        Me.TxtTipoDoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LblDtpFechaEmision.AutoSize = True
        Me.LblDtpFechaEmision.Location = New System.Drawing.Point(12, 67)
        Me.LblDtpFechaEmision.Name = "LblDtpFechaEmision"
        Me.LblDtpFechaEmision.Text = "Fecha Emision"
        Me.DtpFechaEmision.Location = New System.Drawing.Point(142, 64)
        Me.DtpFechaEmision.Name = "DtpFechaEmision"
        Me.DtpFechaEmision.Size = New System.Drawing.Size(110, 20)
        Me.DtpFechaEmision.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.LblTxtNroDesde.AutoSize = True
        Me.LblTxtNroDesde.Location = New System.Drawing.Point(12, 93)
        Me.LblTxtNroDesde.Name = "LblTxtNroDesde"
        Me.LblTxtNroDesde.Text = "Nº Desde"
        Me.TxtNroDesde.Location = New System.Drawing.Point(142, 90)
        Me.TxtNroDesde.Name = "TxtNroDesde"
        Me.TxtNroDesde.Size = New System.Drawing.Size(120, 20)
        Me.LblTxtNroHasta.AutoSize = True
        Me.LblTxtNroHasta.Location = New System.Drawing.Point(12, 119)
        Me.LblTxtNroHasta.Name = "LblTxtNroHasta"
        Me.LblTxtNroHasta.Text = "Nº Hasta"
        Me.TxtNroHasta.Location = New System.Drawing.Point(142, 116)
        Me.TxtNroHasta.Name = "TxtNroHasta"
        Me.TxtNroHasta.Size = New System.Drawing.Size(120, 20)
        Me.LblTxtNeto.AutoSize = True
        Me.LblTxtNeto.Location = New System.Drawing.Point(12, 145)
        Me.LblTxtNeto.Name = "LblTxtNeto"
        Me.LblTxtNeto.Text = "Neto"
        Me.TxtNeto.Location = New System.Drawing.Point(142, 142)
        Me.TxtNeto.Name = "TxtNeto"
        Me.TxtNeto.Size = New System.Drawing.Size(120, 20)
        Me.LblTxtExento.AutoSize = True
        Me.LblTxtExento.Location = New System.Drawing.Point(12, 171)
        Me.LblTxtExento.Name = "LblTxtExento"
        Me.LblTxtExento.Text = "Exento"
        Me.TxtExento.Location = New System.Drawing.Point(142, 168)
        Me.TxtExento.Name = "TxtExento"
        Me.TxtExento.Size = New System.Drawing.Size(120, 20)
        Me.LblTxtIva.AutoSize = True
        Me.LblTxtIva.Location = New System.Drawing.Point(12, 197)
        Me.LblTxtIva.Name = "LblTxtIva"
        Me.LblTxtIva.Text = "Iva"
        Me.TxtIva.Location = New System.Drawing.Point(142, 194)
        Me.TxtIva.Name = "TxtIva"
        Me.TxtIva.Size = New System.Drawing.Size(120, 20)
        Me.LblTxtTotal.AutoSize = True
        Me.LblTxtTotal.Location = New System.Drawing.Point(12, 223)
        Me.LblTxtTotal.Name = "LblTxtTotal"
        Me.LblTxtTotal.Text = "Total"
        Me.TxtTotal.Location = New System.Drawing.Point(142, 220)
        Me.TxtTotal.Name = "TxtTotal"
        Me.TxtTotal.Size = New System.Drawing.Size(120, 20)
        Me.LblLblEstado.AutoSize = True
        Me.LblLblEstado.Location = New System.Drawing.Point(12, 249)
        Me.LblLblEstado.Name = "LblLblEstado"
        Me.LblLblEstado.Text = "Estado"
        Me.LblEstado.Location = New System.Drawing.Point(142, 246)
        Me.LblEstado.Name = "LblEstado"
        Me.LblEstado.AutoSize = True
        Me.LblEstado.Text = ""
        Me.IdLibroDetalle.DataPropertyName = "IdLibroDetalle"
        Me.IdLibroDetalle.HeaderText = ""
        Me.IdLibroDetalle.Name = "IdLibroDetalle"
        Me.IdLibroDetalle.Visible = False
        Me.TipoTotal.DataPropertyName = "TipoTotal"
        Me.TipoTotal.HeaderText = "Tipo Total"
        Me.TipoTotal.Name = "TipoTotal"
        Me.CuentaContable.DataPropertyName = "CuentaContable"
        Me.CuentaContable.HeaderText = "Cuenta"
        Me.CuentaContable.Name = "CuentaContable"
        Me.Nombre.DataPropertyName = "Nombre"
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.Name = "Nombre"
        Me.Clasificador.DataPropertyName = "Clasificador"
        Me.Clasificador.HeaderText = "Clasificador"
        Me.Clasificador.Name = "Clasificador"
        Me.CResultado.DataPropertyName = "CResultado"
        Me.CResultado.HeaderText = "C.Resultado"
        Me.CResultado.Name = "CResultado"
        Me.Descripcion.DataPropertyName = "Descripcion"
        Me.Descripcion.HeaderText = "Descripcion"
        Me.Descripcion.Name = "Descripcion"
        Me.Valor.DataPropertyName = "Valor"
        Me.Valor.HeaderText = "Valor"
        Me.Valor.Name = "Valor"
        Me.DGVDetalle.AllowUserToAddRows = False
        Me.DGVDetalle.AllowUserToDeleteRows = False
        Me.DGVDetalle.ReadOnly = True
        Me.DGVDetalle.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVDetalle.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdLibroDetalle, Me.TipoTotal, Me.CuentaContable, Me.Nombre, Me.Clasificador, Me.CResultado, Me.Descripcion, Me.Valor})
        Me.DGVDetalle.Location = New System.Drawing.Point(12, 278)
        Me.DGVDetalle.Name = "DGVDetalle"
        Me.DGVDetalle.Size = New System.Drawing.Size(680, 200)
        Me.DGVDetalle.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonGrabar.Location = New System.Drawing.Point(12, 486)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(90, 28)
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        Me.ButtonGrabar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonEliminar.Location = New System.Drawing.Point(108, 486)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(90, 28)
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        Me.ButtonEliminar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonRecNueva.Location = New System.Drawing.Point(204, 486)
        Me.ButtonRecNueva.Name = "ButtonRecNueva"
        Me.ButtonRecNueva.Size = New System.Drawing.Size(90, 28)
        Me.ButtonRecNueva.Text = "Nueva Linea"
        Me.ButtonRecNueva.UseVisualStyleBackColor = True
        Me.ButtonRecNueva.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonRecEditar.Location = New System.Drawing.Point(300, 486)
        Me.ButtonRecEditar.Name = "ButtonRecEditar"
        Me.ButtonRecEditar.Size = New System.Drawing.Size(90, 28)
        Me.ButtonRecEditar.Text = "Editar Linea"
        Me.ButtonRecEditar.UseVisualStyleBackColor = True
        Me.ButtonRecEditar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonRecBorrar.Location = New System.Drawing.Point(396, 486)
        Me.ButtonRecBorrar.Name = "ButtonRecBorrar"
        Me.ButtonRecBorrar.Size = New System.Drawing.Size(90, 28)
        Me.ButtonRecBorrar.Text = "Borrar Linea"
        Me.ButtonRecBorrar.UseVisualStyleBackColor = True
        Me.ButtonRecBorrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonSalir.Location = New System.Drawing.Point(492, 486)
        Me.ButtonSalir.Name = "ButtonSalir"
        Me.ButtonSalir.Size = New System.Drawing.Size(90, 28)
        Me.ButtonSalir.Text = "Salir"
        Me.ButtonSalir.UseVisualStyleBackColor = True
        Me.ButtonSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(720, 536)
        Me.Controls.Add(Me.LblTxtIdLibroCabeza)
        Me.Controls.Add(Me.TxtIdLibroCabeza)
        Me.Controls.Add(Me.LblTxtTipoDoc)
        Me.Controls.Add(Me.TxtTipoDoc)
        Me.Controls.Add(Me.LblDtpFechaEmision)
        Me.Controls.Add(Me.DtpFechaEmision)
        Me.Controls.Add(Me.LblTxtNroDesde)
        Me.Controls.Add(Me.TxtNroDesde)
        Me.Controls.Add(Me.LblTxtNroHasta)
        Me.Controls.Add(Me.TxtNroHasta)
        Me.Controls.Add(Me.LblTxtNeto)
        Me.Controls.Add(Me.TxtNeto)
        Me.Controls.Add(Me.LblTxtExento)
        Me.Controls.Add(Me.TxtExento)
        Me.Controls.Add(Me.LblTxtIva)
        Me.Controls.Add(Me.TxtIva)
        Me.Controls.Add(Me.LblTxtTotal)
        Me.Controls.Add(Me.TxtTotal)
        Me.Controls.Add(Me.LblLblEstado)
        Me.Controls.Add(Me.LblEstado)
        Me.Controls.Add(Me.DGVDetalle)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonRecNueva)
        Me.Controls.Add(Me.ButtonRecEditar)
        Me.Controls.Add(Me.ButtonRecBorrar)
        Me.Controls.Add(Me.ButtonSalir)
        Me.Name = "FormEContDocLibroVentas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Libro de Ventas - Resumen de Boletas"
        CType(Me.DGVDetalle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblTxtIdLibroCabeza As System.Windows.Forms.Label
    Friend WithEvents TxtIdLibroCabeza As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtTipoDoc As System.Windows.Forms.Label
    Friend WithEvents TxtTipoDoc As System.Windows.Forms.ComboBox
    Friend WithEvents LblDtpFechaEmision As System.Windows.Forms.Label
    Friend WithEvents DtpFechaEmision As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblTxtNroDesde As System.Windows.Forms.Label
    Friend WithEvents TxtNroDesde As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtNroHasta As System.Windows.Forms.Label
    Friend WithEvents TxtNroHasta As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtNeto As System.Windows.Forms.Label
    Friend WithEvents TxtNeto As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtExento As System.Windows.Forms.Label
    Friend WithEvents TxtExento As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtIva As System.Windows.Forms.Label
    Friend WithEvents TxtIva As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtTotal As System.Windows.Forms.Label
    Friend WithEvents TxtTotal As System.Windows.Forms.TextBox
    Friend WithEvents LblLblEstado As System.Windows.Forms.Label
    Friend WithEvents LblEstado As System.Windows.Forms.Label
    Friend WithEvents DGVDetalle As System.Windows.Forms.DataGridView
    Friend WithEvents IdLibroDetalle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CuentaContable As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Clasificador As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CResultado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Descripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Valor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents ButtonEliminar As System.Windows.Forms.Button
    Friend WithEvents ButtonRecNueva As System.Windows.Forms.Button
    Friend WithEvents ButtonRecEditar As System.Windows.Forms.Button
    Friend WithEvents ButtonRecBorrar As System.Windows.Forms.Button
    Friend WithEvents ButtonSalir As System.Windows.Forms.Button
End Class
