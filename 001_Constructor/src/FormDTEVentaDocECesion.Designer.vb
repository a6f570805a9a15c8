<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormDTEVentaDocECesion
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
        Me.LblTxtTipoDTE = New System.Windows.Forms.Label
        Me.TxtTipoDTE = New System.Windows.Forms.TextBox
        Me.LblTxtFolio = New System.Windows.Forms.Label
        Me.TxtFolio = New System.Windows.Forms.TextBox
        Me.LblTxtRazonSocial = New System.Windows.Forms.Label
        Me.TxtRazonSocial = New System.Windows.Forms.TextBox
        Me.LblTxtTotal = New System.Windows.Forms.Label
        Me.TxtTotal = New System.Windows.Forms.TextBox
        Me.LblDtpFechaVence = New System.Windows.Forms.Label
        Me.DtpFechaVence = New System.Windows.Forms.DateTimePicker
        Me.LblTxtRutCesionario = New System.Windows.Forms.Label
        Me.TxtRutCesionario = New System.Windows.Forms.TextBox
        Me.LblTxtNombreCesionario = New System.Windows.Forms.Label
        Me.TxtNombreCesionario = New System.Windows.Forms.TextBox
        Me.LblTxtDirCesionario = New System.Windows.Forms.Label
        Me.TxtDirCesionario = New System.Windows.Forms.TextBox
        Me.LblTxtMailCesionario = New System.Windows.Forms.Label
        Me.TxtMailCesionario = New System.Windows.Forms.TextBox
        Me.LblTxtRutEnvia = New System.Windows.Forms.Label
        Me.TxtRutEnvia = New System.Windows.Forms.TextBox
        Me.LblTxtNombreEnvia = New System.Windows.Forms.Label
        Me.TxtNombreEnvia = New System.Windows.Forms.TextBox
        Me.ChkRecesion = New System.Windows.Forms.CheckBox
        Me.LblTxtArchivoAEC = New System.Windows.Forms.Label
        Me.TxtArchivoAEC = New System.Windows.Forms.TextBox
        Me.ButtonArchivoAEC = New System.Windows.Forms.Button
        Me.ButtonGenerar = New System.Windows.Forms.Button
        Me.ButtonSalir = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SuspendLayout()
        Me.LblTxtIdDTECabeza.AutoSize = True
        Me.LblTxtIdDTECabeza.Location = New System.Drawing.Point(12, 15)
        Me.LblTxtIdDTECabeza.Name = "LblTxtIdDTECabeza"
        Me.LblTxtIdDTECabeza.Text = "Id Documento"
        Me.TxtIdDTECabeza.Location = New System.Drawing.Point(142, 12)
        Me.TxtIdDTECabeza.Name = "TxtIdDTECabeza"
        Me.TxtIdDTECabeza.Size = New System.Drawing.Size(100, 20)
        Me.LblTxtTipoDTE.AutoSize = True
        Me.LblTxtTipoDTE.Location = New System.Drawing.Point(12, 41)
        Me.LblTxtTipoDTE.Name = "LblTxtTipoDTE"
        Me.LblTxtTipoDTE.Text = "Tipo DTE"
        Me.TxtTipoDTE.Location = New System.Drawing.Point(142, 38)
        Me.TxtTipoDTE.Name = "TxtTipoDTE"
        Me.TxtTipoDTE.Size = New System.Drawing.Size(80, 20)
        Me.LblTxtFolio.AutoSize = True
        Me.LblTxtFolio.Location = New System.Drawing.Point(12, 67)
        Me.LblTxtFolio.Name = "LblTxtFolio"
        Me.LblTxtFolio.Text = "Folio"
        Me.TxtFolio.Location = New System.Drawing.Point(142, 64)
        Me.TxtFolio.Name = "TxtFolio"
        Me.TxtFolio.Size = New System.Drawing.Size(120, 20)
        Me.LblTxtRazonSocial.AutoSize = True
        Me.LblTxtRazonSocial.Location = New System.Drawing.Point(12, 93)
        Me.LblTxtRazonSocial.Name = "LblTxtRazonSocial"
        Me.LblTxtRazonSocial.Text = "Receptor"
        Me.TxtRazonSocial.Location = New System.Drawing.Point(142, 90)
        Me.TxtRazonSocial.Name = "TxtRazonSocial"
        Me.TxtRazonSocial.Size = New System.Drawing.Size(300, 20)
        Me.LblTxtTotal.AutoSize = True
        Me.LblTxtTotal.Location = New System.Drawing.Point(12, 119)
        Me.LblTxtTotal.Name = "LblTxtTotal"
        Me.LblTxtTotal.Text = "Total"
        Me.TxtTotal.Location = New System.Drawing.Point(142, 116)
        Me.TxtTotal.Name = "TxtTotal"
        Me.TxtTotal.Size = New System.Drawing.Size(150, 20)
        Me.LblDtpFechaVence.AutoSize = True
        Me.LblDtpFechaVence.Location = New System.Drawing.Point(12, 145)
        Me.LblDtpFechaVence.Name = "LblDtpFechaVence"
        Me.LblDtpFechaVence.Text = "Vencimiento"
        Me.DtpFechaVence.Location = New System.Drawing.Point(142, 142)
        Me.DtpFechaVence.Name = "DtpFechaVence"
        Me.DtpFechaVence.Size = New System.Drawing.Size(110, 20)
        Me.DtpFechaVence.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.LblTxtRutCesionario.AutoSize = True
        Me.LblTxtRutCesionario.Location = New System.Drawing.Point(12, 171)
        Me.LblTxtRutCesionario.Name = "LblTxtRutCesionario"
        Me.LblTxtRutCesionario.Text = "Rut Cesionario"
        Me.TxtRutCesionario.Location = New System.Drawing.Point(142, 168)
        Me.TxtRutCesionario.Name = "TxtRutCesionario"
        Me.TxtRutCesionario.Size = New System.Drawing.Size(150, 20)
        Me.LblTxtNombreCesionario.AutoSize = True
        Me.LblTxtNombreCesionario.Location = New System.Drawing.Point(542, 15)
        Me.LblTxtNombreCesionario.Name = "LblTxtNombreCesionario"
        Me.LblTxtNombreCesionario.Text = "Nombre Cesionario"
        Me.TxtNombreCesionario.Location = New System.Drawing.Point(672, 12)
        Me.TxtNombreCesionario.Name = "TxtNombreCesionario"
        Me.TxtNombreCesionario.Size = New System.Drawing.Size(300, 20)
        Me.LblTxtDirCesionario.AutoSize = True
        Me.LblTxtDirCesionario.Location = New System.Drawing.Point(542, 41)
        Me.LblTxtDirCesionario.Name = "LblTxtDirCesionario"
        Me.LblTxtDirCesionario.Text = "Direccion Cesionario"
        Me.TxtDirCesionario.Location = New System.Drawing.Point(672, 38)
        Me.TxtDirCesionario.Name = "TxtDirCesionario"
        Me.TxtDirCesionario.Size = New System.Drawing.Size(300, 20)
        Me.LblTxtMailCesionario.AutoSize = True
        Me.LblTxtMailCesionario.Location = New System.Drawing.Point(542, 67)
        Me.LblTxtMailCesionario.Name = "LblTxtMailCesionario"
        Me.LblTxtMailCesionario.Text = "E-Mail Cesionario"
        Me.TxtMailCesionario.Location = New System.Drawing.Point(672, 64)
        Me.TxtMailCesionario.Name = "TxtMailCesionario"
        Me.TxtMailCesionario.Size = New System.Drawing.Size(250, 20)
        Me.LblTxtRutEnvia.AutoSize = True
        Me.LblTxtRutEnvia.Location = New System.Drawing.Point(542, 93)
        Me.LblTxtRutEnvia.Name = "LblTxtRutEnvia"
        Me.LblTxtRutEnvia.Text = "Rut quien Envia"
        Me.TxtRutEnvia.Location = New System.Drawing.Point(672, 90)
        Me.TxtRutEnvia.Name = "TxtRutEnvia"
        Me.TxtRutEnvia.Size = New System.Drawing.Size(150, 20)
        Me.LblTxtNombreEnvia.AutoSize = True
        Me.LblTxtNombreEnvia.Location = New System.Drawing.Point(542, 119)
        Me.LblTxtNombreEnvia.Name = "LblTxtNombreEnvia"
        Me.LblTxtNombreEnvia.Text = "Nombre quien Envia"
        Me.TxtNombreEnvia.Location = New System.Drawing.Point(672, 116)
        Me.TxtNombreEnvia.Name = "TxtNombreEnvia"
        Me.TxtNombreEnvia.Size = New System.Drawing.Size(300, 20)
        Me.ChkRecesion.Location = New System.Drawing.Point(672, 142)
        Me.ChkRecesion.Name = "ChkRecesion"
        Me.ChkRecesion.AutoSize = True
        Me.ChkRecesion.Text = "Re-cesion (archivo AEC recibido)"
        Me.LblTxtArchivoAEC.AutoSize = True
        Me.LblTxtArchivoAEC.Location = New System.Drawing.Point(542, 171)
        Me.LblTxtArchivoAEC.Name = "LblTxtArchivoAEC"
        Me.LblTxtArchivoAEC.Text = "Archivo AEC"
        Me.TxtArchivoAEC.Location = New System.Drawing.Point(672, 168)
        Me.TxtArchivoAEC.Name = "TxtArchivoAEC"
        Me.TxtArchivoAEC.Size = New System.Drawing.Size(300, 20)
        Me.ButtonArchivoAEC.Location = New System.Drawing.Point(978, 168)
        Me.ButtonArchivoAEC.Name = "ButtonArchivoAEC"
        Me.ButtonArchivoAEC.Size = New System.Drawing.Size(26, 20)
        Me.ButtonArchivoAEC.Text = "..."
        Me.ButtonArchivoAEC.UseVisualStyleBackColor = True
        Me.ButtonGenerar.Location = New System.Drawing.Point(12, 200)
        Me.ButtonGenerar.Name = "ButtonGenerar"
        Me.ButtonGenerar.Size = New System.Drawing.Size(90, 28)
        Me.ButtonGenerar.Text = "Generar Cesion"
        Me.ButtonGenerar.UseVisualStyleBackColor = True
        Me.ButtonGenerar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonSalir.Location = New System.Drawing.Point(108, 200)
        Me.ButtonSalir.Name = "ButtonSalir"
        Me.ButtonSalir.Size = New System.Drawing.Size(90, 28)
        Me.ButtonSalir.Text = "Salir"
        Me.ButtonSalir.UseVisualStyleBackColor = True
        Me.ButtonSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 250)
        Me.Controls.Add(Me.LblTxtIdDTECabeza)
        Me.Controls.Add(Me.TxtIdDTECabeza)
        Me.Controls.Add(Me.LblTxtTipoDTE)
        Me.Controls.Add(Me.TxtTipoDTE)
        Me.Controls.Add(Me.LblTxtFolio)
        Me.Controls.Add(Me.TxtFolio)
        Me.Controls.Add(Me.LblTxtRazonSocial)
        Me.Controls.Add(Me.TxtRazonSocial)
        Me.Controls.Add(Me.LblTxtTotal)
        Me.Controls.Add(Me.TxtTotal)
        Me.Controls.Add(Me.LblDtpFechaVence)
        Me.Controls.Add(Me.DtpFechaVence)
        Me.Controls.Add(Me.LblTxtRutCesionario)
        Me.Controls.Add(Me.TxtRutCesionario)
        Me.Controls.Add(Me.LblTxtNombreCesionario)
        Me.Controls.Add(Me.TxtNombreCesionario)
        Me.Controls.Add(Me.LblTxtDirCesionario)
        Me.Controls.Add(Me.TxtDirCesionario)
        Me.Controls.Add(Me.LblTxtMailCesionario)
        Me.Controls.Add(Me.TxtMailCesionario)
        Me.Controls.Add(Me.LblTxtRutEnvia)
        Me.Controls.Add(Me.TxtRutEnvia)
        Me.Controls.Add(Me.LblTxtNombreEnvia)
        Me.Controls.Add(Me.TxtNombreEnvia)
        Me.Controls.Add(Me.ChkRecesion)
        Me.Controls.Add(Me.LblTxtArchivoAEC)
        Me.Controls.Add(Me.TxtArchivoAEC)
        Me.Controls.Add(Me.ButtonArchivoAEC)
        Me.Controls.Add(Me.ButtonGenerar)
        Me.Controls.Add(Me.ButtonSalir)
        Me.Name = "FormDTEVentaDocECesion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cesion de Documento"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblTxtIdDTECabeza As System.Windows.Forms.Label
    Friend WithEvents TxtIdDTECabeza As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtTipoDTE As System.Windows.Forms.Label
    Friend WithEvents TxtTipoDTE As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtFolio As System.Windows.Forms.Label
    Friend WithEvents TxtFolio As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtRazonSocial As System.Windows.Forms.Label
    Friend WithEvents TxtRazonSocial As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtTotal As System.Windows.Forms.Label
    Friend WithEvents TxtTotal As System.Windows.Forms.TextBox
    Friend WithEvents LblDtpFechaVence As System.Windows.Forms.Label
    Friend WithEvents DtpFechaVence As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblTxtRutCesionario As System.Windows.Forms.Label
    Friend WithEvents TxtRutCesionario As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtNombreCesionario As System.Windows.Forms.Label
    Friend WithEvents TxtNombreCesionario As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtDirCesionario As System.Windows.Forms.Label
    Friend WithEvents TxtDirCesionario As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtMailCesionario As System.Windows.Forms.Label
    Friend WithEvents TxtMailCesionario As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtRutEnvia As System.Windows.Forms.Label
    Friend WithEvents TxtRutEnvia As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtNombreEnvia As System.Windows.Forms.Label
    Friend WithEvents TxtNombreEnvia As System.Windows.Forms.TextBox
    Friend WithEvents ChkRecesion As System.Windows.Forms.CheckBox
    Friend WithEvents LblTxtArchivoAEC As System.Windows.Forms.Label
    Friend WithEvents TxtArchivoAEC As System.Windows.Forms.TextBox
    Friend WithEvents ButtonArchivoAEC As System.Windows.Forms.Button
    Friend WithEvents ButtonGenerar As System.Windows.Forms.Button
    Friend WithEvents ButtonSalir As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
