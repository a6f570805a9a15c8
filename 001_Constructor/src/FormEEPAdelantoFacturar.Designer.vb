<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEEPAdelantoFacturar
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
        Me.LblTxtOrigen = New System.Windows.Forms.Label
        Me.TxtOrigen = New System.Windows.Forms.TextBox
        Me.LblTxtRut = New System.Windows.Forms.Label
        Me.TxtRut = New System.Windows.Forms.TextBox
        Me.LblTxtNombre = New System.Windows.Forms.Label
        Me.TxtNombre = New System.Windows.Forms.TextBox
        Me.LblTxtMoneda = New System.Windows.Forms.Label
        Me.TxtMoneda = New System.Windows.Forms.TextBox
        Me.LblComboTipoDoc = New System.Windows.Forms.Label
        Me.ComboTipoDoc = New System.Windows.Forms.ComboBox
        Me.LblTxtNroDoc = New System.Windows.Forms.Label
        Me.TxtNroDoc = New System.Windows.Forms.TextBox
        Me.LblDtpFechaDoc = New System.Windows.Forms.Label
        Me.DtpFechaDoc = New System.Windows.Forms.DateTimePicker
        Me.LblDtpFechaVence = New System.Windows.Forms.Label
        Me.DtpFechaVence = New System.Windows.Forms.DateTimePicker
        Me.LblTxtNeto = New System.Windows.Forms.Label
        Me.TxtNeto = New System.Windows.Forms.TextBox
        Me.LblTxtExento = New System.Windows.Forms.Label
        Me.TxtExento = New System.Windows.Forms.TextBox
        Me.LblTxtIva = New System.Windows.Forms.Label
        Me.TxtIva = New System.Windows.Forms.TextBox
        Me.LblTxtTotal = New System.Windows.Forms.Label
        Me.TxtTotal = New System.Windows.Forms.TextBox
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.ButtonSalir = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.LblTxtOrigen.AutoSize = True
        Me.LblTxtOrigen.Location = New System.Drawing.Point(12, 15)
        Me.LblTxtOrigen.Name = "LblTxtOrigen"
        Me.LblTxtOrigen.Text = "Origen"
        Me.TxtOrigen.Location = New System.Drawing.Point(142, 12)
        Me.TxtOrigen.Name = "TxtOrigen"
        Me.TxtOrigen.Size = New System.Drawing.Size(300, 20)
        Me.LblTxtRut.AutoSize = True
        Me.LblTxtRut.Location = New System.Drawing.Point(12, 41)
        Me.LblTxtRut.Name = "LblTxtRut"
        Me.LblTxtRut.Text = "Rut"
        Me.TxtRut.Location = New System.Drawing.Point(142, 38)
        Me.TxtRut.Name = "TxtRut"
        Me.TxtRut.Size = New System.Drawing.Size(150, 20)
        Me.LblTxtNombre.AutoSize = True
        Me.LblTxtNombre.Location = New System.Drawing.Point(12, 67)
        Me.LblTxtNombre.Name = "LblTxtNombre"
        Me.LblTxtNombre.Text = "Nombre"
        Me.TxtNombre.Location = New System.Drawing.Point(142, 64)
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.Size = New System.Drawing.Size(300, 20)
        Me.LblTxtMoneda.AutoSize = True
        Me.LblTxtMoneda.Location = New System.Drawing.Point(12, 93)
        Me.LblTxtMoneda.Name = "LblTxtMoneda"
        Me.LblTxtMoneda.Text = "Moneda"
        Me.TxtMoneda.Location = New System.Drawing.Point(142, 90)
        Me.TxtMoneda.Name = "TxtMoneda"
        Me.TxtMoneda.Size = New System.Drawing.Size(100, 20)
        Me.LblComboTipoDoc.AutoSize = True
        Me.LblComboTipoDoc.Location = New System.Drawing.Point(12, 119)
        Me.LblComboTipoDoc.Name = "LblComboTipoDoc"
        Me.LblComboTipoDoc.Text = "Tipo Documento"
        Me.ComboTipoDoc.Location = New System.Drawing.Point(142, 116)
        Me.ComboTipoDoc.Name = "ComboTipoDoc"
        Me.ComboTipoDoc.Size = New System.Drawing.Size(180, 20)
        Me.ComboTipoDoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LblTxtNroDoc.AutoSize = True
        Me.LblTxtNroDoc.Location = New System.Drawing.Point(12, 145)
        Me.LblTxtNroDoc.Name = "LblTxtNroDoc"
        Me.LblTxtNroDoc.Text = "Nº Documento"
        Me.TxtNroDoc.Location = New System.Drawing.Point(142, 142)
        Me.TxtNroDoc.Name = "TxtNroDoc"
        Me.TxtNroDoc.Size = New System.Drawing.Size(120, 20)
        Me.LblDtpFechaDoc.AutoSize = True
        Me.LblDtpFechaDoc.Location = New System.Drawing.Point(542, 15)
        Me.LblDtpFechaDoc.Name = "LblDtpFechaDoc"
        Me.LblDtpFechaDoc.Text = "Fecha Documento"
        Me.DtpFechaDoc.Location = New System.Drawing.Point(672, 12)
        Me.DtpFechaDoc.Name = "DtpFechaDoc"
        Me.DtpFechaDoc.Size = New System.Drawing.Size(110, 20)
        Me.DtpFechaDoc.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.LblDtpFechaVence.AutoSize = True
        Me.LblDtpFechaVence.Location = New System.Drawing.Point(542, 41)
        Me.LblDtpFechaVence.Name = "LblDtpFechaVence"
        Me.LblDtpFechaVence.Text = "Fecha Vencimiento"
        Me.DtpFechaVence.Location = New System.Drawing.Point(672, 38)
        Me.DtpFechaVence.Name = "DtpFechaVence"
        Me.DtpFechaVence.Size = New System.Drawing.Size(110, 20)
        Me.DtpFechaVence.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.LblTxtNeto.AutoSize = True
        Me.LblTxtNeto.Location = New System.Drawing.Point(542, 67)
        Me.LblTxtNeto.Name = "LblTxtNeto"
        Me.LblTxtNeto.Text = "Neto"
        Me.TxtNeto.Location = New System.Drawing.Point(672, 64)
        Me.TxtNeto.Name = "TxtNeto"
        Me.TxtNeto.Size = New System.Drawing.Size(120, 20)
        Me.LblTxtExento.AutoSize = True
        Me.LblTxtExento.Location = New System.Drawing.Point(542, 93)
        Me.LblTxtExento.Name = "LblTxtExento"
        Me.LblTxtExento.Text = "Exento"
        Me.TxtExento.Location = New System.Drawing.Point(672, 90)
        Me.TxtExento.Name = "TxtExento"
        Me.TxtExento.Size = New System.Drawing.Size(120, 20)
        Me.LblTxtIva.AutoSize = True
        Me.LblTxtIva.Location = New System.Drawing.Point(542, 119)
        Me.LblTxtIva.Name = "LblTxtIva"
        Me.LblTxtIva.Text = "Iva"
        Me.TxtIva.Location = New System.Drawing.Point(672, 116)
        Me.TxtIva.Name = "TxtIva"
        Me.TxtIva.Size = New System.Drawing.Size(120, 20)
        Me.LblTxtTotal.AutoSize = True
        Me.LblTxtTotal.Location = New System.Drawing.Point(542, 145)
        Me.LblTxtTotal.Name = "LblTxtTotal"
        Me.LblTxtTotal.Text = "Total"
        Me.TxtTotal.Location = New System.Drawing.Point(672, 142)
        Me.TxtTotal.Name = "TxtTotal"
        Me.TxtTotal.Size = New System.Drawing.Size(120, 20)
        Me.ButtonGrabar.Location = New System.Drawing.Point(12, 174)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(90, 28)
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        Me.ButtonGrabar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonSalir.Location = New System.Drawing.Point(108, 174)
        Me.ButtonSalir.Name = "ButtonSalir"
        Me.ButtonSalir.Size = New System.Drawing.Size(90, 28)
        Me.ButtonSalir.Text = "Salir"
        Me.ButtonSalir.UseVisualStyleBackColor = True
        Me.ButtonSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 224)
        Me.Controls.Add(Me.LblTxtOrigen)
        Me.Controls.Add(Me.TxtOrigen)
        Me.Controls.Add(Me.LblTxtRut)
        Me.Controls.Add(Me.TxtRut)
        Me.Controls.Add(Me.LblTxtNombre)
        Me.Controls.Add(Me.TxtNombre)
        Me.Controls.Add(Me.LblTxtMoneda)
        Me.Controls.Add(Me.TxtMoneda)
        Me.Controls.Add(Me.LblComboTipoDoc)
        Me.Controls.Add(Me.ComboTipoDoc)
        Me.Controls.Add(Me.LblTxtNroDoc)
        Me.Controls.Add(Me.TxtNroDoc)
        Me.Controls.Add(Me.LblDtpFechaDoc)
        Me.Controls.Add(Me.DtpFechaDoc)
        Me.Controls.Add(Me.LblDtpFechaVence)
        Me.Controls.Add(Me.DtpFechaVence)
        Me.Controls.Add(Me.LblTxtNeto)
        Me.Controls.Add(Me.TxtNeto)
        Me.Controls.Add(Me.LblTxtExento)
        Me.Controls.Add(Me.TxtExento)
        Me.Controls.Add(Me.LblTxtIva)
        Me.Controls.Add(Me.TxtIva)
        Me.Controls.Add(Me.LblTxtTotal)
        Me.Controls.Add(Me.TxtTotal)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.ButtonSalir)
        Me.Name = "FormEEPAdelantoFacturar"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Facturar Adelanto"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblTxtOrigen As System.Windows.Forms.Label
    Friend WithEvents TxtOrigen As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtRut As System.Windows.Forms.Label
    Friend WithEvents TxtRut As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtNombre As System.Windows.Forms.Label
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtMoneda As System.Windows.Forms.Label
    Friend WithEvents TxtMoneda As System.Windows.Forms.TextBox
    Friend WithEvents LblComboTipoDoc As System.Windows.Forms.Label
    Friend WithEvents ComboTipoDoc As System.Windows.Forms.ComboBox
    Friend WithEvents LblTxtNroDoc As System.Windows.Forms.Label
    Friend WithEvents TxtNroDoc As System.Windows.Forms.TextBox
    Friend WithEvents LblDtpFechaDoc As System.Windows.Forms.Label
    Friend WithEvents DtpFechaDoc As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblDtpFechaVence As System.Windows.Forms.Label
    Friend WithEvents DtpFechaVence As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblTxtNeto As System.Windows.Forms.Label
    Friend WithEvents TxtNeto As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtExento As System.Windows.Forms.Label
    Friend WithEvents TxtExento As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtIva As System.Windows.Forms.Label
    Friend WithEvents TxtIva As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtTotal As System.Windows.Forms.Label
    Friend WithEvents TxtTotal As System.Windows.Forms.TextBox
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents ButtonSalir As System.Windows.Forms.Button
End Class
