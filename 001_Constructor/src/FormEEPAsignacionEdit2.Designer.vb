<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEEPAsignacionEdit2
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
        Me.LblTxtIdEPAdminDet = New System.Windows.Forms.Label
        Me.TxtIdEPAdminDet = New System.Windows.Forms.TextBox
        Me.LblTxtDescripcion = New System.Windows.Forms.Label
        Me.TxtDescripcion = New System.Windows.Forms.TextBox
        Me.LblTxtUnidadEP = New System.Windows.Forms.Label
        Me.TxtUnidadEP = New System.Windows.Forms.TextBox
        Me.LblTxtCantAsig = New System.Windows.Forms.Label
        Me.TxtCantAsig = New System.Windows.Forms.TextBox
        Me.LblTxtPrecio = New System.Windows.Forms.Label
        Me.TxtPrecio = New System.Windows.Forms.TextBox
        Me.LblTxtTotAsig = New System.Windows.Forms.Label
        Me.TxtTotAsig = New System.Windows.Forms.TextBox
        Me.LblTxtNotas = New System.Windows.Forms.Label
        Me.TxtNotas = New System.Windows.Forms.TextBox
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.ButtonSalir = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.LblTxtIdEPAdminDet.AutoSize = True
        Me.LblTxtIdEPAdminDet.Location = New System.Drawing.Point(12, 15)
        Me.LblTxtIdEPAdminDet.Name = "LblTxtIdEPAdminDet"
        Me.LblTxtIdEPAdminDet.Text = "Id"
        Me.TxtIdEPAdminDet.Location = New System.Drawing.Point(142, 12)
        Me.TxtIdEPAdminDet.Name = "TxtIdEPAdminDet"
        Me.TxtIdEPAdminDet.Size = New System.Drawing.Size(100, 20)
        Me.LblTxtDescripcion.AutoSize = True
        Me.LblTxtDescripcion.Location = New System.Drawing.Point(12, 41)
        Me.LblTxtDescripcion.Name = "LblTxtDescripcion"
        Me.LblTxtDescripcion.Text = "Descripcion"
        Me.TxtDescripcion.Location = New System.Drawing.Point(142, 38)
        Me.TxtDescripcion.Name = "TxtDescripcion"
        Me.TxtDescripcion.Size = New System.Drawing.Size(300, 20)
        Me.LblTxtUnidadEP.AutoSize = True
        Me.LblTxtUnidadEP.Location = New System.Drawing.Point(12, 67)
        Me.LblTxtUnidadEP.Name = "LblTxtUnidadEP"
        Me.LblTxtUnidadEP.Text = "Unidad"
        Me.TxtUnidadEP.Location = New System.Drawing.Point(142, 64)
        Me.TxtUnidadEP.Name = "TxtUnidadEP"
        Me.TxtUnidadEP.Size = New System.Drawing.Size(80, 20)
        Me.LblTxtCantAsig.AutoSize = True
        Me.LblTxtCantAsig.Location = New System.Drawing.Point(12, 93)
        Me.LblTxtCantAsig.Name = "LblTxtCantAsig"
        Me.LblTxtCantAsig.Text = "Cantidad"
        Me.TxtCantAsig.Location = New System.Drawing.Point(142, 90)
        Me.TxtCantAsig.Name = "TxtCantAsig"
        Me.TxtCantAsig.Size = New System.Drawing.Size(120, 20)
        Me.LblTxtPrecio.AutoSize = True
        Me.LblTxtPrecio.Location = New System.Drawing.Point(12, 119)
        Me.LblTxtPrecio.Name = "LblTxtPrecio"
        Me.LblTxtPrecio.Text = "Precio"
        Me.TxtPrecio.Location = New System.Drawing.Point(142, 116)
        Me.TxtPrecio.Name = "TxtPrecio"
        Me.TxtPrecio.Size = New System.Drawing.Size(120, 20)
        Me.LblTxtTotAsig.AutoSize = True
        Me.LblTxtTotAsig.Location = New System.Drawing.Point(12, 145)
        Me.LblTxtTotAsig.Name = "LblTxtTotAsig"
        Me.LblTxtTotAsig.Text = "Total"
        Me.TxtTotAsig.Location = New System.Drawing.Point(142, 142)
        Me.TxtTotAsig.Name = "TxtTotAsig"
        Me.TxtTotAsig.Size = New System.Drawing.Size(120, 20)
        Me.LblTxtNotas.AutoSize = True
        Me.LblTxtNotas.Location = New System.Drawing.Point(12, 171)
        Me.LblTxtNotas.Name = "LblTxtNotas"
        Me.LblTxtNotas.Text = "Notas"
        Me.TxtNotas.Location = New System.Drawing.Point(142, 168)
        Me.TxtNotas.Name = "TxtNotas"
        Me.TxtNotas.Size = New System.Drawing.Size(300, 20)
        Me.TxtNotas.Multiline = True
        Me.TxtNotas.Size = New System.Drawing.Size(300, 60)
        Me.ButtonGrabar.Location = New System.Drawing.Point(12, 240)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(90, 28)
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        Me.ButtonGrabar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonSalir.Location = New System.Drawing.Point(108, 240)
        Me.ButtonSalir.Name = "ButtonSalir"
        Me.ButtonSalir.Size = New System.Drawing.Size(90, 28)
        Me.ButtonSalir.Text = "Salir"
        Me.ButtonSalir.UseVisualStyleBackColor = True
        Me.ButtonSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(720, 290)
        Me.Controls.Add(Me.LblTxtIdEPAdminDet)
        Me.Controls.Add(Me.TxtIdEPAdminDet)
        Me.Controls.Add(Me.LblTxtDescripcion)
        Me.Controls.Add(Me.TxtDescripcion)
        Me.Controls.Add(Me.LblTxtUnidadEP)
        Me.Controls.Add(Me.TxtUnidadEP)
        Me.Controls.Add(Me.LblTxtCantAsig)
        Me.Controls.Add(Me.TxtCantAsig)
        Me.Controls.Add(Me.LblTxtPrecio)
        Me.Controls.Add(Me.TxtPrecio)
        Me.Controls.Add(Me.LblTxtTotAsig)
        Me.Controls.Add(Me.TxtTotAsig)
        Me.Controls.Add(Me.LblTxtNotas)
        Me.Controls.Add(Me.TxtNotas)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.ButtonSalir)
        Me.Name = "FormEEPAsignacionEdit2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Linea Libre de Asignacion"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblTxtIdEPAdminDet As System.Windows.Forms.Label
    Friend WithEvents TxtIdEPAdminDet As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtDescripcion As System.Windows.Forms.Label
    Friend WithEvents TxtDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtUnidadEP As System.Windows.Forms.Label
    Friend WithEvents TxtUnidadEP As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtCantAsig As System.Windows.Forms.Label
    Friend WithEvents TxtCantAsig As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtPrecio As System.Windows.Forms.Label
    Friend WithEvents TxtPrecio As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtTotAsig As System.Windows.Forms.Label
    Friend WithEvents TxtTotAsig As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtNotas As System.Windows.Forms.Label
    Friend WithEvents TxtNotas As System.Windows.Forms.TextBox
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents ButtonSalir As System.Windows.Forms.Button
End Class
