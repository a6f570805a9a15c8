<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormDteVentaPagoB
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
        Me.LblTxtIdDTECabeza = New System.Windows.Forms.Label
        Me.TxtIdDTECabeza = New System.Windows.Forms.TextBox
        Me.LblTxtTotal = New System.Windows.Forms.Label
        Me.TxtTotal = New System.Windows.Forms.TextBox
        Me.DGVPago = New System.Windows.Forms.DataGridView
        Me.IdDetalle1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FActualiza = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FormaPago = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OpcionPago = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MontoCredito = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Banco = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NroCuenta = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Aprobado = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Notas1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ButtonNuevoPago = New System.Windows.Forms.Button
        Me.ButtonEditarPago = New System.Windows.Forms.Button
        Me.ButtonEliminarPago = New System.Windows.Forms.Button
        Me.ButtonSalir = New System.Windows.Forms.Button
        CType(Me.DGVPago, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.LblTxtIdDTECabeza.AutoSize = True
        Me.LblTxtIdDTECabeza.Location = New System.Drawing.Point(12, 15)
        Me.LblTxtIdDTECabeza.Name = "LblTxtIdDTECabeza"
        Me.LblTxtIdDTECabeza.Text = "Id Documento"
        Me.TxtIdDTECabeza.Location = New System.Drawing.Point(142, 12)
        Me.TxtIdDTECabeza.Name = "TxtIdDTECabeza"
        Me.TxtIdDTECabeza.Size = New System.Drawing.Size(100, 20)
        Me.LblTxtTotal.AutoSize = True
        Me.LblTxtTotal.Location = New System.Drawing.Point(12, 41)
        Me.LblTxtTotal.Name = "LblTxtTotal"
        Me.LblTxtTotal.Text = "Total Pagado"
        Me.TxtTotal.Location = New System.Drawing.Point(142, 38)
        Me.TxtTotal.Name = "TxtTotal"
        Me.TxtTotal.Size = New System.Drawing.Size(150, 20)
        Me.IdDetalle1.DataPropertyName = "IdDetalle1"
        Me.IdDetalle1.HeaderText = "Id"
        Me.IdDetalle1.Name = "IdDetalle1"
        Me.FActualiza.DataPropertyName = "FActualiza"
        Me.FActualiza.HeaderText = "Fecha"
        Me.FActualiza.Name = "FActualiza"
        Me.FormaPago.DataPropertyName = "FormaPago"
        Me.FormaPago.HeaderText = "Forma Pago"
        Me.FormaPago.Name = "FormaPago"
        Me.OpcionPago.DataPropertyName = "OpcionPago"
        Me.OpcionPago.HeaderText = "Opcion Pago"
        Me.OpcionPago.Name = "OpcionPago"
        Me.MontoCredito.DataPropertyName = "MontoCredito"
        Me.MontoCredito.HeaderText = "Monto"
        Me.MontoCredito.Name = "MontoCredito"
        Me.Banco.DataPropertyName = "Banco"
        Me.Banco.HeaderText = "Banco"
        Me.Banco.Name = "Banco"
        Me.NroCuenta.DataPropertyName = "NroCuenta"
        Me.NroCuenta.HeaderText = "Nº Transaccion"
        Me.NroCuenta.Name = "NroCuenta"
        Me.Aprobado.DataPropertyName = "Aprobado"
        Me.Aprobado.HeaderText = "Aprobado"
        Me.Aprobado.Name = "Aprobado"
        Me.Notas1.DataPropertyName = "Notas1"
        Me.Notas1.HeaderText = "Notas"
        Me.Notas1.Name = "Notas1"
        Me.DGVPago.AllowUserToAddRows = False
        Me.DGVPago.AllowUserToDeleteRows = False
        Me.DGVPago.ReadOnly = True
        Me.DGVPago.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVPago.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdDetalle1, Me.FActualiza, Me.FormaPago, Me.OpcionPago, Me.MontoCredito, Me.Banco, Me.NroCuenta, Me.Aprobado, Me.Notas1})
        Me.DGVPago.Location = New System.Drawing.Point(12, 70)
        Me.DGVPago.Name = "DGVPago"
        Me.DGVPago.Size = New System.Drawing.Size(680, 250)
        Me.DGVPago.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonNuevoPago.Location = New System.Drawing.Point(12, 328)
        Me.ButtonNuevoPago.Name = "ButtonNuevoPago"
        Me.ButtonNuevoPago.Size = New System.Drawing.Size(90, 28)
        Me.ButtonNuevoPago.Text = "Nuevo"
        Me.ButtonNuevoPago.UseVisualStyleBackColor = True
        Me.ButtonNuevoPago.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonEditarPago.Location = New System.Drawing.Point(108, 328)
        Me.ButtonEditarPago.Name = "ButtonEditarPago"
        Me.ButtonEditarPago.Size = New System.Drawing.Size(90, 28)
        Me.ButtonEditarPago.Text = "Editar"
        Me.ButtonEditarPago.UseVisualStyleBackColor = True
        Me.ButtonEditarPago.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonEliminarPago.Location = New System.Drawing.Point(204, 328)
        Me.ButtonEliminarPago.Name = "ButtonEliminarPago"
        Me.ButtonEliminarPago.Size = New System.Drawing.Size(90, 28)
        Me.ButtonEliminarPago.Text = "Eliminar"
        Me.ButtonEliminarPago.UseVisualStyleBackColor = True
        Me.ButtonEliminarPago.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonSalir.Location = New System.Drawing.Point(300, 328)
        Me.ButtonSalir.Name = "ButtonSalir"
        Me.ButtonSalir.Size = New System.Drawing.Size(90, 28)
        Me.ButtonSalir.Text = "Salir"
        Me.ButtonSalir.UseVisualStyleBackColor = True
        Me.ButtonSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(720, 378)
        Me.Controls.Add(Me.LblTxtIdDTECabeza)
        Me.Controls.Add(Me.TxtIdDTECabeza)
        Me.Controls.Add(Me.LblTxtTotal)
        Me.Controls.Add(Me.TxtTotal)
        Me.Controls.Add(Me.DGVPago)
        Me.Controls.Add(Me.ButtonNuevoPago)
        Me.Controls.Add(Me.ButtonEditarPago)
        Me.Controls.Add(Me.ButtonEliminarPago)
        Me.Controls.Add(Me.ButtonSalir)
        Me.Name = "FormDteVentaPagoB"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pagos del Documento"
        CType(Me.DGVPago, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblTxtIdDTECabeza As System.Windows.Forms.Label
    Friend WithEvents TxtIdDTECabeza As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtTotal As System.Windows.Forms.Label
    Friend WithEvents TxtTotal As System.Windows.Forms.TextBox
    Friend WithEvents DGVPago As System.Windows.Forms.DataGridView
    Friend WithEvents IdDetalle1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FActualiza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FormaPago As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OpcionPago As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MontoCredito As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Banco As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NroCuenta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Aprobado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Notas1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonNuevoPago As System.Windows.Forms.Button
    Friend WithEvents ButtonEditarPago As System.Windows.Forms.Button
    Friend WithEvents ButtonEliminarPago As System.Windows.Forms.Button
    Friend WithEvents ButtonSalir As System.Windows.Forms.Button
End Class
