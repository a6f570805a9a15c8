<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEContMovEdit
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
        Me.LblTxtIdMovtoDet = New System.Windows.Forms.Label
        Me.TxtIdMovtoDet = New System.Windows.Forms.TextBox
        Me.LblTxtCuenta = New System.Windows.Forms.Label
        Me.TxtCuenta = New System.Windows.Forms.TextBox
        Me.ButtonAyudaCuenta = New System.Windows.Forms.Button
        Me.LblNombreCuenta = New System.Windows.Forms.Label
        Me.LblTxtClasificador = New System.Windows.Forms.Label
        Me.TxtClasificador = New System.Windows.Forms.TextBox
        Me.LblTxtCResultado = New System.Windows.Forms.Label
        Me.TxtCResultado = New System.Windows.Forms.TextBox
        Me.ButtonAyudaCResultado = New System.Windows.Forms.Button
        Me.LblTxtRut = New System.Windows.Forms.Label
        Me.TxtRut = New System.Windows.Forms.TextBox
        Me.ButtonAyudaPersona = New System.Windows.Forms.Button
        Me.LblNombrePersona = New System.Windows.Forms.Label
        Me.LblTxtIdPer = New System.Windows.Forms.Label
        Me.TxtIdPer = New System.Windows.Forms.TextBox
        Me.LblTxtTipoDoc = New System.Windows.Forms.Label
        Me.TxtTipoDoc = New System.Windows.Forms.TextBox
        Me.LblTxtNroDoc = New System.Windows.Forms.Label
        Me.TxtNroDoc = New System.Windows.Forms.TextBox
        Me.LblDtpFechaDoc = New System.Windows.Forms.Label
        Me.DtpFechaDoc = New System.Windows.Forms.DateTimePicker
        Me.LblDtpFechaVence = New System.Windows.Forms.Label
        Me.DtpFechaVence = New System.Windows.Forms.DateTimePicker
        Me.LblTxtGlosa = New System.Windows.Forms.Label
        Me.TxtGlosa = New System.Windows.Forms.TextBox
        Me.LblTxtDebe = New System.Windows.Forms.Label
        Me.TxtDebe = New System.Windows.Forms.TextBox
        Me.LblTxtHaber = New System.Windows.Forms.Label
        Me.TxtHaber = New System.Windows.Forms.TextBox
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.ButtonSalir = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.LblTxtIdMovtoDet.AutoSize = True
        Me.LblTxtIdMovtoDet.Location = New System.Drawing.Point(12, 15)
        Me.LblTxtIdMovtoDet.Name = "LblTxtIdMovtoDet"
        Me.LblTxtIdMovtoDet.Text = "Id Linea"
        Me.TxtIdMovtoDet.Location = New System.Drawing.Point(142, 12)
        Me.TxtIdMovtoDet.Name = "TxtIdMovtoDet"
        Me.TxtIdMovtoDet.Size = New System.Drawing.Size(100, 20)
        Me.LblTxtCuenta.AutoSize = True
        Me.LblTxtCuenta.Location = New System.Drawing.Point(12, 41)
        Me.LblTxtCuenta.Name = "LblTxtCuenta"
        Me.LblTxtCuenta.Text = "Cuenta"
        Me.TxtCuenta.Location = New System.Drawing.Point(142, 38)
        Me.TxtCuenta.Name = "TxtCuenta"
        Me.TxtCuenta.Size = New System.Drawing.Size(150, 20)
        Me.ButtonAyudaCuenta.Location = New System.Drawing.Point(298, 38)
        Me.ButtonAyudaCuenta.Name = "ButtonAyudaCuenta"
        Me.ButtonAyudaCuenta.Size = New System.Drawing.Size(26, 20)
        Me.ButtonAyudaCuenta.Text = "..."
        Me.ButtonAyudaCuenta.UseVisualStyleBackColor = True
        Me.LblNombreCuenta.Location = New System.Drawing.Point(330, 38)
        Me.LblNombreCuenta.Location = New System.Drawing.Point(330, 41)
        Me.LblNombreCuenta.AutoSize = True
        Me.LblNombreCuenta.Text = ""
        Me.LblTxtClasificador.AutoSize = True
        Me.LblTxtClasificador.Location = New System.Drawing.Point(12, 67)
        Me.LblTxtClasificador.Name = "LblTxtClasificador"
        Me.LblTxtClasificador.Text = "Clasificador"
        Me.TxtClasificador.Location = New System.Drawing.Point(142, 64)
        Me.TxtClasificador.Name = "TxtClasificador"
        Me.TxtClasificador.Size = New System.Drawing.Size(150, 20)
        Me.LblTxtCResultado.AutoSize = True
        Me.LblTxtCResultado.Location = New System.Drawing.Point(12, 93)
        Me.LblTxtCResultado.Name = "LblTxtCResultado"
        Me.LblTxtCResultado.Text = "Centro Resultado"
        Me.TxtCResultado.Location = New System.Drawing.Point(142, 90)
        Me.TxtCResultado.Name = "TxtCResultado"
        Me.TxtCResultado.Size = New System.Drawing.Size(150, 20)
        Me.ButtonAyudaCResultado.Location = New System.Drawing.Point(298, 90)
        Me.ButtonAyudaCResultado.Name = "ButtonAyudaCResultado"
        Me.ButtonAyudaCResultado.Size = New System.Drawing.Size(26, 20)
        Me.ButtonAyudaCResultado.Text = "..."
        Me.ButtonAyudaCResultado.UseVisualStyleBackColor = True
        Me.LblTxtRut.AutoSize = True
        Me.LblTxtRut.Location = New System.Drawing.Point(12, 119)
        Me.LblTxtRut.Name = "LblTxtRut"
        Me.LblTxtRut.Text = "Rut"
        Me.TxtRut.Location = New System.Drawing.Point(142, 116)
        Me.TxtRut.Name = "TxtRut"
        Me.TxtRut.Size = New System.Drawing.Size(150, 20)
        Me.ButtonAyudaPersona.Location = New System.Drawing.Point(298, 116)
        Me.ButtonAyudaPersona.Name = "ButtonAyudaPersona"
        Me.ButtonAyudaPersona.Size = New System.Drawing.Size(26, 20)
        Me.ButtonAyudaPersona.Text = "..."
        Me.ButtonAyudaPersona.UseVisualStyleBackColor = True
        Me.LblNombrePersona.Location = New System.Drawing.Point(330, 116)
        Me.LblNombrePersona.Location = New System.Drawing.Point(330, 119)
        Me.LblNombrePersona.AutoSize = True
        Me.LblNombrePersona.Text = ""
        Me.LblTxtIdPer.AutoSize = True
        Me.LblTxtIdPer.Location = New System.Drawing.Point(12, 145)
        Me.LblTxtIdPer.Name = "LblTxtIdPer"
        Me.LblTxtIdPer.Text = "Id Persona"
        Me.TxtIdPer.Location = New System.Drawing.Point(142, 142)
        Me.TxtIdPer.Name = "TxtIdPer"
        Me.TxtIdPer.Size = New System.Drawing.Size(100, 20)
        Me.LblTxtTipoDoc.AutoSize = True
        Me.LblTxtTipoDoc.Location = New System.Drawing.Point(12, 171)
        Me.LblTxtTipoDoc.Name = "LblTxtTipoDoc"
        Me.LblTxtTipoDoc.Text = "Tipo Documento"
        Me.TxtTipoDoc.Location = New System.Drawing.Point(142, 168)
        Me.TxtTipoDoc.Name = "TxtTipoDoc"
        Me.TxtTipoDoc.Size = New System.Drawing.Size(100, 20)
        Me.LblTxtNroDoc.AutoSize = True
        Me.LblTxtNroDoc.Location = New System.Drawing.Point(542, 15)
        Me.LblTxtNroDoc.Name = "LblTxtNroDoc"
        Me.LblTxtNroDoc.Text = "Nº Documento"
        Me.TxtNroDoc.Location = New System.Drawing.Point(672, 12)
        Me.TxtNroDoc.Name = "TxtNroDoc"
        Me.TxtNroDoc.Size = New System.Drawing.Size(120, 20)
        Me.LblDtpFechaDoc.AutoSize = True
        Me.LblDtpFechaDoc.Location = New System.Drawing.Point(542, 41)
        Me.LblDtpFechaDoc.Name = "LblDtpFechaDoc"
        Me.LblDtpFechaDoc.Text = "Fecha Documento"
        Me.DtpFechaDoc.Location = New System.Drawing.Point(672, 38)
        Me.DtpFechaDoc.Name = "DtpFechaDoc"
        Me.DtpFechaDoc.Size = New System.Drawing.Size(110, 20)
        Me.DtpFechaDoc.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.LblDtpFechaVence.AutoSize = True
        Me.LblDtpFechaVence.Location = New System.Drawing.Point(542, 67)
        Me.LblDtpFechaVence.Name = "LblDtpFechaVence"
        Me.LblDtpFechaVence.Text = "Fecha Vencimiento"
        Me.DtpFechaVence.Location = New System.Drawing.Point(672, 64)
        Me.DtpFechaVence.Name = "DtpFechaVence"
        Me.DtpFechaVence.Size = New System.Drawing.Size(110, 20)
        Me.DtpFechaVence.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.LblTxtGlosa.AutoSize = True
        Me.LblTxtGlosa.Location = New System.Drawing.Point(542, 93)
        Me.LblTxtGlosa.Name = "LblTxtGlosa"
        Me.LblTxtGlosa.Text = "Glosa"
        Me.TxtGlosa.Location = New System.Drawing.Point(672, 90)
        Me.TxtGlosa.Name = "TxtGlosa"
        Me.TxtGlosa.Size = New System.Drawing.Size(250, 20)
        Me.LblTxtDebe.AutoSize = True
        Me.LblTxtDebe.Location = New System.Drawing.Point(542, 119)
        Me.LblTxtDebe.Name = "LblTxtDebe"
        Me.LblTxtDebe.Text = "Debe"
        Me.TxtDebe.Location = New System.Drawing.Point(672, 116)
        Me.TxtDebe.Name = "TxtDebe"
        Me.TxtDebe.Size = New System.Drawing.Size(120, 20)
        Me.LblTxtHaber.AutoSize = True
        Me.LblTxtHaber.Location = New System.Drawing.Point(542, 145)
        Me.LblTxtHaber.Name = "LblTxtHaber"
        Me.LblTxtHaber.Text = "Haber"
        Me.TxtHaber.Location = New System.Drawing.Point(672, 142)
        Me.TxtHaber.Name = "TxtHaber"
        Me.TxtHaber.Size = New System.Drawing.Size(120, 20)
        Me.ButtonGrabar.Location = New System.Drawing.Point(12, 200)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(90, 28)
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        Me.ButtonGrabar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonSalir.Location = New System.Drawing.Point(108, 200)
        Me.ButtonSalir.Name = "ButtonSalir"
        Me.ButtonSalir.Size = New System.Drawing.Size(90, 28)
        Me.ButtonSalir.Text = "Salir"
        Me.ButtonSalir.UseVisualStyleBackColor = True
        Me.ButtonSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 250)
        Me.Controls.Add(Me.LblTxtIdMovtoDet)
        Me.Controls.Add(Me.TxtIdMovtoDet)
        Me.Controls.Add(Me.LblTxtCuenta)
        Me.Controls.Add(Me.TxtCuenta)
        Me.Controls.Add(Me.ButtonAyudaCuenta)
        Me.Controls.Add(Me.LblNombreCuenta)
        Me.Controls.Add(Me.LblTxtClasificador)
        Me.Controls.Add(Me.TxtClasificador)
        Me.Controls.Add(Me.LblTxtCResultado)
        Me.Controls.Add(Me.TxtCResultado)
        Me.Controls.Add(Me.ButtonAyudaCResultado)
        Me.Controls.Add(Me.LblTxtRut)
        Me.Controls.Add(Me.TxtRut)
        Me.Controls.Add(Me.ButtonAyudaPersona)
        Me.Controls.Add(Me.LblNombrePersona)
        Me.Controls.Add(Me.LblTxtIdPer)
        Me.Controls.Add(Me.TxtIdPer)
        Me.Controls.Add(Me.LblTxtTipoDoc)
        Me.Controls.Add(Me.TxtTipoDoc)
        Me.Controls.Add(Me.LblTxtNroDoc)
        Me.Controls.Add(Me.TxtNroDoc)
        Me.Controls.Add(Me.LblDtpFechaDoc)
        Me.Controls.Add(Me.DtpFechaDoc)
        Me.Controls.Add(Me.LblDtpFechaVence)
        Me.Controls.Add(Me.DtpFechaVence)
        Me.Controls.Add(Me.LblTxtGlosa)
        Me.Controls.Add(Me.TxtGlosa)
        Me.Controls.Add(Me.LblTxtDebe)
        Me.Controls.Add(Me.TxtDebe)
        Me.Controls.Add(Me.LblTxtHaber)
        Me.Controls.Add(Me.TxtHaber)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.ButtonSalir)
        Me.Name = "FormEContMovEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Linea de Movimiento Contable"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblTxtIdMovtoDet As System.Windows.Forms.Label
    Friend WithEvents TxtIdMovtoDet As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtCuenta As System.Windows.Forms.Label
    Friend WithEvents TxtCuenta As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaCuenta As System.Windows.Forms.Button
    Friend WithEvents LblNombreCuenta As System.Windows.Forms.Label
    Friend WithEvents LblTxtClasificador As System.Windows.Forms.Label
    Friend WithEvents TxtClasificador As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtCResultado As System.Windows.Forms.Label
    Friend WithEvents TxtCResultado As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaCResultado As System.Windows.Forms.Button
    Friend WithEvents LblTxtRut As System.Windows.Forms.Label
    Friend WithEvents TxtRut As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaPersona As System.Windows.Forms.Button
    Friend WithEvents LblNombrePersona As System.Windows.Forms.Label
    Friend WithEvents LblTxtIdPer As System.Windows.Forms.Label
    Friend WithEvents TxtIdPer As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtTipoDoc As System.Windows.Forms.Label
    Friend WithEvents TxtTipoDoc As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtNroDoc As System.Windows.Forms.Label
    Friend WithEvents TxtNroDoc As System.Windows.Forms.TextBox
    Friend WithEvents LblDtpFechaDoc As System.Windows.Forms.Label
    Friend WithEvents DtpFechaDoc As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblDtpFechaVence As System.Windows.Forms.Label
    Friend WithEvents DtpFechaVence As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblTxtGlosa As System.Windows.Forms.Label
    Friend WithEvents TxtGlosa As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtDebe As System.Windows.Forms.Label
    Friend WithEvents TxtDebe As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtHaber As System.Windows.Forms.Label
    Friend WithEvents TxtHaber As System.Windows.Forms.TextBox
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents ButtonSalir As System.Windows.Forms.Button
End Class
