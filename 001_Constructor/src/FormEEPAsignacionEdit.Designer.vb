<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEEPAsignacionEdit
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
        Me.LblComboTipoUbicacion = New System.Windows.Forms.Label
        Me.ComboTipoUbicacion = New System.Windows.Forms.ComboBox
        Me.LblTxtCodigoArea = New System.Windows.Forms.Label
        Me.TxtCodigoArea = New System.Windows.Forms.TextBox
        Me.LblTxtPartida = New System.Windows.Forms.Label
        Me.TxtPartida = New System.Windows.Forms.TextBox
        Me.LblTxtIdRec = New System.Windows.Forms.Label
        Me.TxtIdRec = New System.Windows.Forms.TextBox
        Me.LblTxtIdAnalisis = New System.Windows.Forms.Label
        Me.TxtIdAnalisis = New System.Windows.Forms.TextBox
        Me.LblTxtIdDet = New System.Windows.Forms.Label
        Me.TxtIdDet = New System.Windows.Forms.TextBox
        Me.LblTxtDescripcion = New System.Windows.Forms.Label
        Me.TxtDescripcion = New System.Windows.Forms.TextBox
        Me.LblTxtUnidadEP = New System.Windows.Forms.Label
        Me.TxtUnidadEP = New System.Windows.Forms.TextBox
        Me.LblTxtCantAsig = New System.Windows.Forms.Label
        Me.TxtCantAsig = New System.Windows.Forms.TextBox
        Me.LblTxtPrecio = New System.Windows.Forms.Label
        Me.TxtPrecio = New System.Windows.Forms.TextBox
        Me.LblTxtFactor = New System.Windows.Forms.Label
        Me.TxtFactor = New System.Windows.Forms.TextBox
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
        Me.LblComboTipoUbicacion.AutoSize = True
        Me.LblComboTipoUbicacion.Location = New System.Drawing.Point(12, 41)
        Me.LblComboTipoUbicacion.Name = "LblComboTipoUbicacion"
        Me.LblComboTipoUbicacion.Text = "Tipo"
        Me.ComboTipoUbicacion.Location = New System.Drawing.Point(142, 38)
        Me.ComboTipoUbicacion.Name = "ComboTipoUbicacion"
        Me.ComboTipoUbicacion.Size = New System.Drawing.Size(120, 20)
        Me.ComboTipoUbicacion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LblTxtCodigoArea.AutoSize = True
        Me.LblTxtCodigoArea.Location = New System.Drawing.Point(12, 67)
        Me.LblTxtCodigoArea.Name = "LblTxtCodigoArea"
        Me.LblTxtCodigoArea.Text = "Area"
        Me.TxtCodigoArea.Location = New System.Drawing.Point(142, 64)
        Me.TxtCodigoArea.Name = "TxtCodigoArea"
        Me.TxtCodigoArea.Size = New System.Drawing.Size(100, 20)
        Me.LblTxtPartida.AutoSize = True
        Me.LblTxtPartida.Location = New System.Drawing.Point(12, 93)
        Me.LblTxtPartida.Name = "LblTxtPartida"
        Me.LblTxtPartida.Text = "Partida"
        Me.TxtPartida.Location = New System.Drawing.Point(142, 90)
        Me.TxtPartida.Name = "TxtPartida"
        Me.TxtPartida.Size = New System.Drawing.Size(120, 20)
        Me.LblTxtIdRec.AutoSize = True
        Me.LblTxtIdRec.Location = New System.Drawing.Point(12, 119)
        Me.LblTxtIdRec.Name = "LblTxtIdRec"
        Me.LblTxtIdRec.Text = "Recurso"
        Me.TxtIdRec.Location = New System.Drawing.Point(142, 116)
        Me.TxtIdRec.Name = "TxtIdRec"
        Me.TxtIdRec.Size = New System.Drawing.Size(120, 20)
        Me.LblTxtIdAnalisis.AutoSize = True
        Me.LblTxtIdAnalisis.Location = New System.Drawing.Point(12, 145)
        Me.LblTxtIdAnalisis.Name = "LblTxtIdAnalisis"
        Me.LblTxtIdAnalisis.Text = "Id Analisis"
        Me.TxtIdAnalisis.Location = New System.Drawing.Point(142, 142)
        Me.TxtIdAnalisis.Name = "TxtIdAnalisis"
        Me.TxtIdAnalisis.Size = New System.Drawing.Size(100, 20)
        Me.LblTxtIdDet.AutoSize = True
        Me.LblTxtIdDet.Location = New System.Drawing.Point(12, 171)
        Me.LblTxtIdDet.Name = "LblTxtIdDet"
        Me.LblTxtIdDet.Text = "Id Det."
        Me.TxtIdDet.Location = New System.Drawing.Point(142, 168)
        Me.TxtIdDet.Name = "TxtIdDet"
        Me.TxtIdDet.Size = New System.Drawing.Size(100, 20)
        Me.LblTxtDescripcion.AutoSize = True
        Me.LblTxtDescripcion.Location = New System.Drawing.Point(542, 15)
        Me.LblTxtDescripcion.Name = "LblTxtDescripcion"
        Me.LblTxtDescripcion.Text = "Descripcion"
        Me.TxtDescripcion.Location = New System.Drawing.Point(672, 12)
        Me.TxtDescripcion.Name = "TxtDescripcion"
        Me.TxtDescripcion.Size = New System.Drawing.Size(300, 20)
        Me.LblTxtUnidadEP.AutoSize = True
        Me.LblTxtUnidadEP.Location = New System.Drawing.Point(542, 41)
        Me.LblTxtUnidadEP.Name = "LblTxtUnidadEP"
        Me.LblTxtUnidadEP.Text = "Unidad"
        Me.TxtUnidadEP.Location = New System.Drawing.Point(672, 38)
        Me.TxtUnidadEP.Name = "TxtUnidadEP"
        Me.TxtUnidadEP.Size = New System.Drawing.Size(80, 20)
        Me.LblTxtCantAsig.AutoSize = True
        Me.LblTxtCantAsig.Location = New System.Drawing.Point(542, 67)
        Me.LblTxtCantAsig.Name = "LblTxtCantAsig"
        Me.LblTxtCantAsig.Text = "Cantidad"
        Me.TxtCantAsig.Location = New System.Drawing.Point(672, 64)
        Me.TxtCantAsig.Name = "TxtCantAsig"
        Me.TxtCantAsig.Size = New System.Drawing.Size(120, 20)
        Me.LblTxtPrecio.AutoSize = True
        Me.LblTxtPrecio.Location = New System.Drawing.Point(542, 93)
        Me.LblTxtPrecio.Name = "LblTxtPrecio"
        Me.LblTxtPrecio.Text = "Precio"
        Me.TxtPrecio.Location = New System.Drawing.Point(672, 90)
        Me.TxtPrecio.Name = "TxtPrecio"
        Me.TxtPrecio.Size = New System.Drawing.Size(120, 20)
        Me.LblTxtFactor.AutoSize = True
        Me.LblTxtFactor.Location = New System.Drawing.Point(542, 119)
        Me.LblTxtFactor.Name = "LblTxtFactor"
        Me.LblTxtFactor.Text = "Factor"
        Me.TxtFactor.Location = New System.Drawing.Point(672, 116)
        Me.TxtFactor.Name = "TxtFactor"
        Me.TxtFactor.Size = New System.Drawing.Size(80, 20)
        Me.LblTxtTotAsig.AutoSize = True
        Me.LblTxtTotAsig.Location = New System.Drawing.Point(542, 145)
        Me.LblTxtTotAsig.Name = "LblTxtTotAsig"
        Me.LblTxtTotAsig.Text = "Total"
        Me.TxtTotAsig.Location = New System.Drawing.Point(672, 142)
        Me.TxtTotAsig.Name = "TxtTotAsig"
        Me.TxtTotAsig.Size = New System.Drawing.Size(120, 20)
        Me.LblTxtNotas.AutoSize = True
        Me.LblTxtNotas.Location = New System.Drawing.Point(542, 171)
        Me.LblTxtNotas.Name = "LblTxtNotas"
        Me.LblTxtNotas.Text = "Notas"
        Me.TxtNotas.Location = New System.Drawing.Point(672, 168)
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
        Me.ClientSize = New System.Drawing.Size(1000, 290)
        Me.Controls.Add(Me.LblTxtIdEPAdminDet)
        Me.Controls.Add(Me.TxtIdEPAdminDet)
        Me.Controls.Add(Me.LblComboTipoUbicacion)
        Me.Controls.Add(Me.ComboTipoUbicacion)
        Me.Controls.Add(Me.LblTxtCodigoArea)
        Me.Controls.Add(Me.TxtCodigoArea)
        Me.Controls.Add(Me.LblTxtPartida)
        Me.Controls.Add(Me.TxtPartida)
        Me.Controls.Add(Me.LblTxtIdRec)
        Me.Controls.Add(Me.TxtIdRec)
        Me.Controls.Add(Me.LblTxtIdAnalisis)
        Me.Controls.Add(Me.TxtIdAnalisis)
        Me.Controls.Add(Me.LblTxtIdDet)
        Me.Controls.Add(Me.TxtIdDet)
        Me.Controls.Add(Me.LblTxtDescripcion)
        Me.Controls.Add(Me.TxtDescripcion)
        Me.Controls.Add(Me.LblTxtUnidadEP)
        Me.Controls.Add(Me.TxtUnidadEP)
        Me.Controls.Add(Me.LblTxtCantAsig)
        Me.Controls.Add(Me.TxtCantAsig)
        Me.Controls.Add(Me.LblTxtPrecio)
        Me.Controls.Add(Me.TxtPrecio)
        Me.Controls.Add(Me.LblTxtFactor)
        Me.Controls.Add(Me.TxtFactor)
        Me.Controls.Add(Me.LblTxtTotAsig)
        Me.Controls.Add(Me.TxtTotAsig)
        Me.Controls.Add(Me.LblTxtNotas)
        Me.Controls.Add(Me.TxtNotas)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.ButtonSalir)
        Me.Name = "FormEEPAsignacionEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Linea de Asignacion"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblTxtIdEPAdminDet As System.Windows.Forms.Label
    Friend WithEvents TxtIdEPAdminDet As System.Windows.Forms.TextBox
    Friend WithEvents LblComboTipoUbicacion As System.Windows.Forms.Label
    Friend WithEvents ComboTipoUbicacion As System.Windows.Forms.ComboBox
    Friend WithEvents LblTxtCodigoArea As System.Windows.Forms.Label
    Friend WithEvents TxtCodigoArea As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtPartida As System.Windows.Forms.Label
    Friend WithEvents TxtPartida As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtIdRec As System.Windows.Forms.Label
    Friend WithEvents TxtIdRec As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtIdAnalisis As System.Windows.Forms.Label
    Friend WithEvents TxtIdAnalisis As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtIdDet As System.Windows.Forms.Label
    Friend WithEvents TxtIdDet As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtDescripcion As System.Windows.Forms.Label
    Friend WithEvents TxtDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtUnidadEP As System.Windows.Forms.Label
    Friend WithEvents TxtUnidadEP As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtCantAsig As System.Windows.Forms.Label
    Friend WithEvents TxtCantAsig As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtPrecio As System.Windows.Forms.Label
    Friend WithEvents TxtPrecio As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtFactor As System.Windows.Forms.Label
    Friend WithEvents TxtFactor As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtTotAsig As System.Windows.Forms.Label
    Friend WithEvents TxtTotAsig As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtNotas As System.Windows.Forms.Label
    Friend WithEvents TxtNotas As System.Windows.Forms.TextBox
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents ButtonSalir As System.Windows.Forms.Button
End Class
