<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBDTECompraOC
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
        Me.LblTxtProveedor = New System.Windows.Forms.Label
        Me.TxtProveedor = New System.Windows.Forms.TextBox
        Me.LblDtpDesde = New System.Windows.Forms.Label
        Me.DtpDesde = New System.Windows.Forms.DateTimePicker
        Me.LblDtpHasta = New System.Windows.Forms.Label
        Me.DtpHasta = New System.Windows.Forms.DateTimePicker
        Me.LblTxtNumero = New System.Windows.Forms.Label
        Me.TxtNumero = New System.Windows.Forms.TextBox
        Me.DGVBuscar = New System.Windows.Forms.DataGridView
        Me.IdOCabeza = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Obra = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NroOCObra = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FEmision = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Proveedor = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Descripcion = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EstadoOC = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EstadoAprobado = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Total = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ButtonBuscar = New System.Windows.Forms.Button
        Me.ButtonEditar = New System.Windows.Forms.Button
        Me.ButtonSalir = New System.Windows.Forms.Button
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.LblTxtProveedor.AutoSize = True
        Me.LblTxtProveedor.Location = New System.Drawing.Point(12, 15)
        Me.LblTxtProveedor.Name = "LblTxtProveedor"
        Me.LblTxtProveedor.Text = "Proveedor"
        Me.TxtProveedor.Location = New System.Drawing.Point(142, 12)
        Me.TxtProveedor.Name = "TxtProveedor"
        Me.TxtProveedor.Size = New System.Drawing.Size(300, 20)
        Me.LblDtpDesde.AutoSize = True
        Me.LblDtpDesde.Location = New System.Drawing.Point(12, 41)
        Me.LblDtpDesde.Name = "LblDtpDesde"
        Me.LblDtpDesde.Text = "Desde"
        Me.DtpDesde.Location = New System.Drawing.Point(142, 38)
        Me.DtpDesde.Name = "DtpDesde"
        Me.DtpDesde.Size = New System.Drawing.Size(110, 20)
        Me.DtpDesde.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.LblDtpHasta.AutoSize = True
        Me.LblDtpHasta.Location = New System.Drawing.Point(12, 67)
        Me.LblDtpHasta.Name = "LblDtpHasta"
        Me.LblDtpHasta.Text = "Hasta"
        Me.DtpHasta.Location = New System.Drawing.Point(142, 64)
        Me.DtpHasta.Name = "DtpHasta"
        Me.DtpHasta.Size = New System.Drawing.Size(110, 20)
        Me.DtpHasta.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.LblTxtNumero.AutoSize = True
        Me.LblTxtNumero.Location = New System.Drawing.Point(12, 93)
        Me.LblTxtNumero.Name = "LblTxtNumero"
        Me.LblTxtNumero.Text = "Nº OC"
        Me.TxtNumero.Location = New System.Drawing.Point(142, 90)
        Me.TxtNumero.Name = "TxtNumero"
        Me.TxtNumero.Size = New System.Drawing.Size(100, 20)
        Me.IdOCabeza.DataPropertyName = "IdOCabeza"
        Me.IdOCabeza.HeaderText = ""
        Me.IdOCabeza.Name = "IdOCabeza"
        Me.IdOCabeza.Visible = False
        Me.Obra.DataPropertyName = "Obra"
        Me.Obra.HeaderText = "Obra"
        Me.Obra.Name = "Obra"
        Me.NroOCObra.DataPropertyName = "NroOCObra"
        Me.NroOCObra.HeaderText = "Nº OC"
        Me.NroOCObra.Name = "NroOCObra"
        Me.FEmision.DataPropertyName = "FEmision"
        Me.FEmision.HeaderText = "Emision"
        Me.FEmision.Name = "FEmision"
        Me.Proveedor.DataPropertyName = "Proveedor"
        Me.Proveedor.HeaderText = "Proveedor"
        Me.Proveedor.Name = "Proveedor"
        Me.Descripcion.DataPropertyName = "Descripcion"
        Me.Descripcion.HeaderText = "Descripcion"
        Me.Descripcion.Name = "Descripcion"
        Me.EstadoOC.DataPropertyName = "EstadoOC"
        Me.EstadoOC.HeaderText = "Estado"
        Me.EstadoOC.Name = "EstadoOC"
        Me.EstadoAprobado.DataPropertyName = "EstadoAprobado"
        Me.EstadoAprobado.HeaderText = "Aprobacion"
        Me.EstadoAprobado.Name = "EstadoAprobado"
        Me.Total.DataPropertyName = "Total"
        Me.Total.HeaderText = "Total"
        Me.Total.Name = "Total"
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdOCabeza, Me.Obra, Me.NroOCObra, Me.FEmision, Me.Proveedor, Me.Descripcion, Me.EstadoOC, Me.EstadoAprobado, Me.Total})
        Me.DGVBuscar.Location = New System.Drawing.Point(12, 122)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.Size = New System.Drawing.Size(680, 300)
        Me.DGVBuscar.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonBuscar.Location = New System.Drawing.Point(12, 430)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(90, 28)
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        Me.ButtonBuscar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonEditar.Location = New System.Drawing.Point(108, 430)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(90, 28)
        Me.ButtonEditar.Text = "Ver OC"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        Me.ButtonEditar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonSalir.Location = New System.Drawing.Point(204, 430)
        Me.ButtonSalir.Name = "ButtonSalir"
        Me.ButtonSalir.Size = New System.Drawing.Size(90, 28)
        Me.ButtonSalir.Text = "Salir"
        Me.ButtonSalir.UseVisualStyleBackColor = True
        Me.ButtonSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(720, 480)
        Me.Controls.Add(Me.LblTxtProveedor)
        Me.Controls.Add(Me.TxtProveedor)
        Me.Controls.Add(Me.LblDtpDesde)
        Me.Controls.Add(Me.DtpDesde)
        Me.Controls.Add(Me.LblDtpHasta)
        Me.Controls.Add(Me.DtpHasta)
        Me.Controls.Add(Me.LblTxtNumero)
        Me.Controls.Add(Me.TxtNumero)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.ButtonBuscar)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.ButtonSalir)
        Me.Name = "FormBDTECompraOC"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ordenes de Compra del Proveedor"
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblTxtProveedor As System.Windows.Forms.Label
    Friend WithEvents TxtProveedor As System.Windows.Forms.TextBox
    Friend WithEvents LblDtpDesde As System.Windows.Forms.Label
    Friend WithEvents DtpDesde As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblDtpHasta As System.Windows.Forms.Label
    Friend WithEvents DtpHasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblTxtNumero As System.Windows.Forms.Label
    Friend WithEvents TxtNumero As System.Windows.Forms.TextBox
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents IdOCabeza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Obra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NroOCObra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FEmision As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Proveedor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Descripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EstadoOC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EstadoAprobado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Total As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonBuscar As System.Windows.Forms.Button
    Friend WithEvents ButtonEditar As System.Windows.Forms.Button
    Friend WithEvents ButtonSalir As System.Windows.Forms.Button
End Class
