<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBEPago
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
        Me.LblTxtIdEPAdmin = New System.Windows.Forms.Label
        Me.TxtIdEPAdmin = New System.Windows.Forms.TextBox
        Me.LblTxtNroContrato = New System.Windows.Forms.Label
        Me.TxtNroContrato = New System.Windows.Forms.TextBox
        Me.LblComboEstadoAprobado = New System.Windows.Forms.Label
        Me.ComboEstadoAprobado = New System.Windows.Forms.ComboBox
        Me.DGVBuscar = New System.Windows.Forms.DataGridView
        Me.IdEPCabeza = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NroEP = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Desde = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Hasta = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Estado = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EstadoAprobado = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Moneda = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Neto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Iva = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TotalEP = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ButtonBuscar = New System.Windows.Forms.Button
        Me.ButtonSeleccionar = New System.Windows.Forms.Button
        Me.ButtonSalir = New System.Windows.Forms.Button
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.LblTxtIdEPAdmin.AutoSize = True
        Me.LblTxtIdEPAdmin.Location = New System.Drawing.Point(12, 15)
        Me.LblTxtIdEPAdmin.Name = "LblTxtIdEPAdmin"
        Me.LblTxtIdEPAdmin.Text = "Id Contrato"
        Me.TxtIdEPAdmin.Location = New System.Drawing.Point(142, 12)
        Me.TxtIdEPAdmin.Name = "TxtIdEPAdmin"
        Me.TxtIdEPAdmin.Size = New System.Drawing.Size(100, 20)
        Me.LblTxtNroContrato.AutoSize = True
        Me.LblTxtNroContrato.Location = New System.Drawing.Point(12, 41)
        Me.LblTxtNroContrato.Name = "LblTxtNroContrato"
        Me.LblTxtNroContrato.Text = "Nº Contrato"
        Me.TxtNroContrato.Location = New System.Drawing.Point(142, 38)
        Me.TxtNroContrato.Name = "TxtNroContrato"
        Me.TxtNroContrato.Size = New System.Drawing.Size(100, 20)
        Me.LblComboEstadoAprobado.AutoSize = True
        Me.LblComboEstadoAprobado.Location = New System.Drawing.Point(12, 67)
        Me.LblComboEstadoAprobado.Name = "LblComboEstadoAprobado"
        Me.LblComboEstadoAprobado.Text = "Estado Aprobacion"
        Me.ComboEstadoAprobado.Location = New System.Drawing.Point(142, 64)
        Me.ComboEstadoAprobado.Name = "ComboEstadoAprobado"
        Me.ComboEstadoAprobado.Size = New System.Drawing.Size(150, 20)
        Me.ComboEstadoAprobado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.IdEPCabeza.DataPropertyName = "IdEPCabeza"
        Me.IdEPCabeza.HeaderText = ""
        Me.IdEPCabeza.Name = "IdEPCabeza"
        Me.IdEPCabeza.Visible = False
        Me.NroEP.DataPropertyName = "NroEP"
        Me.NroEP.HeaderText = "Nº E.Pago"
        Me.NroEP.Name = "NroEP"
        Me.Desde.DataPropertyName = "Desde"
        Me.Desde.HeaderText = "Desde"
        Me.Desde.Name = "Desde"
        Me.Hasta.DataPropertyName = "Hasta"
        Me.Hasta.HeaderText = "Hasta"
        Me.Hasta.Name = "Hasta"
        Me.Estado.DataPropertyName = "Estado"
        Me.Estado.HeaderText = "Estado"
        Me.Estado.Name = "Estado"
        Me.EstadoAprobado.DataPropertyName = "EstadoAprobado"
        Me.EstadoAprobado.HeaderText = "Aprobacion"
        Me.EstadoAprobado.Name = "EstadoAprobado"
        Me.Moneda.DataPropertyName = "Moneda"
        Me.Moneda.HeaderText = "Moneda"
        Me.Moneda.Name = "Moneda"
        Me.Neto.DataPropertyName = "Neto"
        Me.Neto.HeaderText = "Neto"
        Me.Neto.Name = "Neto"
        Me.Iva.DataPropertyName = "Iva"
        Me.Iva.HeaderText = "Iva"
        Me.Iva.Name = "Iva"
        Me.TotalEP.DataPropertyName = "TotalEP"
        Me.TotalEP.HeaderText = "Total"
        Me.TotalEP.Name = "TotalEP"
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdEPCabeza, Me.NroEP, Me.Desde, Me.Hasta, Me.Estado, Me.EstadoAprobado, Me.Moneda, Me.Neto, Me.Iva, Me.TotalEP})
        Me.DGVBuscar.Location = New System.Drawing.Point(12, 96)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.Size = New System.Drawing.Size(680, 300)
        Me.DGVBuscar.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonBuscar.Location = New System.Drawing.Point(12, 404)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(90, 28)
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        Me.ButtonBuscar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonSeleccionar.Location = New System.Drawing.Point(108, 404)
        Me.ButtonSeleccionar.Name = "ButtonSeleccionar"
        Me.ButtonSeleccionar.Size = New System.Drawing.Size(90, 28)
        Me.ButtonSeleccionar.Text = "Seleccionar"
        Me.ButtonSeleccionar.UseVisualStyleBackColor = True
        Me.ButtonSeleccionar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonSalir.Location = New System.Drawing.Point(204, 404)
        Me.ButtonSalir.Name = "ButtonSalir"
        Me.ButtonSalir.Size = New System.Drawing.Size(90, 28)
        Me.ButtonSalir.Text = "Salir"
        Me.ButtonSalir.UseVisualStyleBackColor = True
        Me.ButtonSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(720, 454)
        Me.Controls.Add(Me.LblTxtIdEPAdmin)
        Me.Controls.Add(Me.TxtIdEPAdmin)
        Me.Controls.Add(Me.LblTxtNroContrato)
        Me.Controls.Add(Me.TxtNroContrato)
        Me.Controls.Add(Me.LblComboEstadoAprobado)
        Me.Controls.Add(Me.ComboEstadoAprobado)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.ButtonBuscar)
        Me.Controls.Add(Me.ButtonSeleccionar)
        Me.Controls.Add(Me.ButtonSalir)
        Me.Name = "FormBEPago"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Estados de Pago"
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblTxtIdEPAdmin As System.Windows.Forms.Label
    Friend WithEvents TxtIdEPAdmin As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtNroContrato As System.Windows.Forms.Label
    Friend WithEvents TxtNroContrato As System.Windows.Forms.TextBox
    Friend WithEvents LblComboEstadoAprobado As System.Windows.Forms.Label
    Friend WithEvents ComboEstadoAprobado As System.Windows.Forms.ComboBox
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents IdEPCabeza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NroEP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Desde As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Hasta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Estado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EstadoAprobado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Moneda As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Neto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Iva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalEP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonBuscar As System.Windows.Forms.Button
    Friend WithEvents ButtonSeleccionar As System.Windows.Forms.Button
    Friend WithEvents ButtonSalir As System.Windows.Forms.Button
End Class
