<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormDTEVentaPagoE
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
        Me.LblTxtIdDetalle = New System.Windows.Forms.Label
        Me.TxtIdDetalle = New System.Windows.Forms.TextBox
        Me.LblTxtIdCabeza = New System.Windows.Forms.Label
        Me.TxtIdCabeza = New System.Windows.Forms.TextBox
        Me.LblTxtFormaPago = New System.Windows.Forms.Label
        Me.TxtFormaPago = New System.Windows.Forms.TextBox
        Me.ButtonAyudaFPago = New System.Windows.Forms.Button
        Me.LblTxtOpcionPago = New System.Windows.Forms.Label
        Me.TxtOpcionPago = New System.Windows.Forms.TextBox
        Me.ButtonAyudaOPago = New System.Windows.Forms.Button
        Me.LblDtpFActualiza = New System.Windows.Forms.Label
        Me.DtpFActualiza = New System.Windows.Forms.DateTimePicker
        Me.LblTxtMonto = New System.Windows.Forms.Label
        Me.TxtMonto = New System.Windows.Forms.TextBox
        Me.LblTxtBanco = New System.Windows.Forms.Label
        Me.TxtBanco = New System.Windows.Forms.TextBox
        Me.ButtonAyudaBanco = New System.Windows.Forms.Button
        Me.LblTxtNroCuenta = New System.Windows.Forms.Label
        Me.TxtNroCuenta = New System.Windows.Forms.TextBox
        Me.LblTxtTipoCuenta = New System.Windows.Forms.Label
        Me.TxtTipoCuenta = New System.Windows.Forms.TextBox
        Me.LblComboAprobado = New System.Windows.Forms.Label
        Me.ComboAprobado = New System.Windows.Forms.ComboBox
        Me.LblTxtDespacho = New System.Windows.Forms.Label
        Me.TxtDespacho = New System.Windows.Forms.TextBox
        Me.LblTxtNotas = New System.Windows.Forms.Label
        Me.TxtNotas = New System.Windows.Forms.TextBox
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.ButtonSalir = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.LblTxtIdDetalle.AutoSize = True
        Me.LblTxtIdDetalle.Location = New System.Drawing.Point(12, 15)
        Me.LblTxtIdDetalle.Name = "LblTxtIdDetalle"
        Me.LblTxtIdDetalle.Text = "Id"
        Me.TxtIdDetalle.Location = New System.Drawing.Point(142, 12)
        Me.TxtIdDetalle.Name = "TxtIdDetalle"
        Me.TxtIdDetalle.Size = New System.Drawing.Size(100, 20)
        Me.LblTxtIdCabeza.AutoSize = True
        Me.LblTxtIdCabeza.Location = New System.Drawing.Point(12, 41)
        Me.LblTxtIdCabeza.Name = "LblTxtIdCabeza"
        Me.LblTxtIdCabeza.Text = "Id Documento"
        Me.TxtIdCabeza.Location = New System.Drawing.Point(142, 38)
        Me.TxtIdCabeza.Name = "TxtIdCabeza"
        Me.TxtIdCabeza.Size = New System.Drawing.Size(100, 20)
        Me.LblTxtFormaPago.AutoSize = True
        Me.LblTxtFormaPago.Location = New System.Drawing.Point(12, 67)
        Me.LblTxtFormaPago.Name = "LblTxtFormaPago"
        Me.LblTxtFormaPago.Text = "Forma de Pago"
        Me.TxtFormaPago.Location = New System.Drawing.Point(142, 64)
        Me.TxtFormaPago.Name = "TxtFormaPago"
        Me.TxtFormaPago.Size = New System.Drawing.Size(200, 20)
        Me.ButtonAyudaFPago.Location = New System.Drawing.Point(348, 64)
        Me.ButtonAyudaFPago.Name = "ButtonAyudaFPago"
        Me.ButtonAyudaFPago.Size = New System.Drawing.Size(26, 20)
        Me.ButtonAyudaFPago.Text = "..."
        Me.ButtonAyudaFPago.UseVisualStyleBackColor = True
        Me.LblTxtOpcionPago.AutoSize = True
        Me.LblTxtOpcionPago.Location = New System.Drawing.Point(12, 93)
        Me.LblTxtOpcionPago.Name = "LblTxtOpcionPago"
        Me.LblTxtOpcionPago.Text = "Opcion de Pago"
        Me.TxtOpcionPago.Location = New System.Drawing.Point(142, 90)
        Me.TxtOpcionPago.Name = "TxtOpcionPago"
        Me.TxtOpcionPago.Size = New System.Drawing.Size(200, 20)
        Me.ButtonAyudaOPago.Location = New System.Drawing.Point(348, 90)
        Me.ButtonAyudaOPago.Name = "ButtonAyudaOPago"
        Me.ButtonAyudaOPago.Size = New System.Drawing.Size(26, 20)
        Me.ButtonAyudaOPago.Text = "..."
        Me.ButtonAyudaOPago.UseVisualStyleBackColor = True
        Me.LblDtpFActualiza.AutoSize = True
        Me.LblDtpFActualiza.Location = New System.Drawing.Point(12, 119)
        Me.LblDtpFActualiza.Name = "LblDtpFActualiza"
        Me.LblDtpFActualiza.Text = "Fecha"
        Me.DtpFActualiza.Location = New System.Drawing.Point(142, 116)
        Me.DtpFActualiza.Name = "DtpFActualiza"
        Me.DtpFActualiza.Size = New System.Drawing.Size(110, 20)
        Me.DtpFActualiza.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.LblTxtMonto.AutoSize = True
        Me.LblTxtMonto.Location = New System.Drawing.Point(12, 145)
        Me.LblTxtMonto.Name = "LblTxtMonto"
        Me.LblTxtMonto.Text = "Monto"
        Me.TxtMonto.Location = New System.Drawing.Point(142, 142)
        Me.TxtMonto.Name = "TxtMonto"
        Me.TxtMonto.Size = New System.Drawing.Size(150, 20)
        Me.LblTxtBanco.AutoSize = True
        Me.LblTxtBanco.Location = New System.Drawing.Point(542, 15)
        Me.LblTxtBanco.Name = "LblTxtBanco"
        Me.LblTxtBanco.Text = "Banco"
        Me.TxtBanco.Location = New System.Drawing.Point(672, 12)
        Me.TxtBanco.Name = "TxtBanco"
        Me.TxtBanco.Size = New System.Drawing.Size(200, 20)
        Me.ButtonAyudaBanco.Location = New System.Drawing.Point(878, 12)
        Me.ButtonAyudaBanco.Name = "ButtonAyudaBanco"
        Me.ButtonAyudaBanco.Size = New System.Drawing.Size(26, 20)
        Me.ButtonAyudaBanco.Text = "..."
        Me.ButtonAyudaBanco.UseVisualStyleBackColor = True
        Me.LblTxtNroCuenta.AutoSize = True
        Me.LblTxtNroCuenta.Location = New System.Drawing.Point(542, 41)
        Me.LblTxtNroCuenta.Name = "LblTxtNroCuenta"
        Me.LblTxtNroCuenta.Text = "Nº Transaccion"
        Me.TxtNroCuenta.Location = New System.Drawing.Point(672, 38)
        Me.TxtNroCuenta.Name = "TxtNroCuenta"
        Me.TxtNroCuenta.Size = New System.Drawing.Size(150, 20)
        Me.LblTxtTipoCuenta.AutoSize = True
        Me.LblTxtTipoCuenta.Location = New System.Drawing.Point(542, 67)
        Me.LblTxtTipoCuenta.Name = "LblTxtTipoCuenta"
        Me.LblTxtTipoCuenta.Text = "Tipo Cuenta"
        Me.TxtTipoCuenta.Location = New System.Drawing.Point(672, 64)
        Me.TxtTipoCuenta.Name = "TxtTipoCuenta"
        Me.TxtTipoCuenta.Size = New System.Drawing.Size(150, 20)
        Me.LblComboAprobado.AutoSize = True
        Me.LblComboAprobado.Location = New System.Drawing.Point(542, 93)
        Me.LblComboAprobado.Name = "LblComboAprobado"
        Me.LblComboAprobado.Text = "Aprobado"
        Me.ComboAprobado.Location = New System.Drawing.Point(672, 90)
        Me.ComboAprobado.Name = "ComboAprobado"
        Me.ComboAprobado.Size = New System.Drawing.Size(80, 20)
        Me.ComboAprobado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LblTxtDespacho.AutoSize = True
        Me.LblTxtDespacho.Location = New System.Drawing.Point(542, 119)
        Me.LblTxtDespacho.Name = "LblTxtDespacho"
        Me.LblTxtDespacho.Text = "Despacho"
        Me.TxtDespacho.Location = New System.Drawing.Point(672, 116)
        Me.TxtDespacho.Name = "TxtDespacho"
        Me.TxtDespacho.Size = New System.Drawing.Size(150, 20)
        Me.LblTxtNotas.AutoSize = True
        Me.LblTxtNotas.Location = New System.Drawing.Point(542, 145)
        Me.LblTxtNotas.Name = "LblTxtNotas"
        Me.LblTxtNotas.Text = "Notas"
        Me.TxtNotas.Location = New System.Drawing.Point(672, 142)
        Me.TxtNotas.Name = "TxtNotas"
        Me.TxtNotas.Size = New System.Drawing.Size(300, 20)
        Me.TxtNotas.Multiline = True
        Me.TxtNotas.Size = New System.Drawing.Size(300, 60)
        Me.ButtonGrabar.Location = New System.Drawing.Point(12, 214)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(90, 28)
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        Me.ButtonGrabar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonSalir.Location = New System.Drawing.Point(108, 214)
        Me.ButtonSalir.Name = "ButtonSalir"
        Me.ButtonSalir.Size = New System.Drawing.Size(90, 28)
        Me.ButtonSalir.Text = "Salir"
        Me.ButtonSalir.UseVisualStyleBackColor = True
        Me.ButtonSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 264)
        Me.Controls.Add(Me.LblTxtIdDetalle)
        Me.Controls.Add(Me.TxtIdDetalle)
        Me.Controls.Add(Me.LblTxtIdCabeza)
        Me.Controls.Add(Me.TxtIdCabeza)
        Me.Controls.Add(Me.LblTxtFormaPago)
        Me.Controls.Add(Me.TxtFormaPago)
        Me.Controls.Add(Me.ButtonAyudaFPago)
        Me.Controls.Add(Me.LblTxtOpcionPago)
        Me.Controls.Add(Me.TxtOpcionPago)
        Me.Controls.Add(Me.ButtonAyudaOPago)
        Me.Controls.Add(Me.LblDtpFActualiza)
        Me.Controls.Add(Me.DtpFActualiza)
        Me.Controls.Add(Me.LblTxtMonto)
        Me.Controls.Add(Me.TxtMonto)
        Me.Controls.Add(Me.LblTxtBanco)
        Me.Controls.Add(Me.TxtBanco)
        Me.Controls.Add(Me.ButtonAyudaBanco)
        Me.Controls.Add(Me.LblTxtNroCuenta)
        Me.Controls.Add(Me.TxtNroCuenta)
        Me.Controls.Add(Me.LblTxtTipoCuenta)
        Me.Controls.Add(Me.TxtTipoCuenta)
        Me.Controls.Add(Me.LblComboAprobado)
        Me.Controls.Add(Me.ComboAprobado)
        Me.Controls.Add(Me.LblTxtDespacho)
        Me.Controls.Add(Me.TxtDespacho)
        Me.Controls.Add(Me.LblTxtNotas)
        Me.Controls.Add(Me.TxtNotas)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.ButtonSalir)
        Me.Name = "FormDTEVentaPagoE"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pago de Documento de Venta"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblTxtIdDetalle As System.Windows.Forms.Label
    Friend WithEvents TxtIdDetalle As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtIdCabeza As System.Windows.Forms.Label
    Friend WithEvents TxtIdCabeza As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtFormaPago As System.Windows.Forms.Label
    Friend WithEvents TxtFormaPago As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaFPago As System.Windows.Forms.Button
    Friend WithEvents LblTxtOpcionPago As System.Windows.Forms.Label
    Friend WithEvents TxtOpcionPago As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaOPago As System.Windows.Forms.Button
    Friend WithEvents LblDtpFActualiza As System.Windows.Forms.Label
    Friend WithEvents DtpFActualiza As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblTxtMonto As System.Windows.Forms.Label
    Friend WithEvents TxtMonto As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtBanco As System.Windows.Forms.Label
    Friend WithEvents TxtBanco As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaBanco As System.Windows.Forms.Button
    Friend WithEvents LblTxtNroCuenta As System.Windows.Forms.Label
    Friend WithEvents TxtNroCuenta As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtTipoCuenta As System.Windows.Forms.Label
    Friend WithEvents TxtTipoCuenta As System.Windows.Forms.TextBox
    Friend WithEvents LblComboAprobado As System.Windows.Forms.Label
    Friend WithEvents ComboAprobado As System.Windows.Forms.ComboBox
    Friend WithEvents LblTxtDespacho As System.Windows.Forms.Label
    Friend WithEvents TxtDespacho As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtNotas As System.Windows.Forms.Label
    Friend WithEvents TxtNotas As System.Windows.Forms.TextBox
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents ButtonSalir As System.Windows.Forms.Button
End Class
