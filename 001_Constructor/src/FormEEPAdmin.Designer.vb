<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEEPAdmin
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
        Me.LblTxtObra = New System.Windows.Forms.Label
        Me.TxtObra = New System.Windows.Forms.TextBox
        Me.LblTxtNombre = New System.Windows.Forms.Label
        Me.TxtNombre = New System.Windows.Forms.TextBox
        Me.LblTxtMoneda = New System.Windows.Forms.Label
        Me.TxtMoneda = New System.Windows.Forms.TextBox
        Me.LblTxtFEmision = New System.Windows.Forms.Label
        Me.TxtFEmision = New System.Windows.Forms.TextBox
        Me.LblTxtTotal = New System.Windows.Forms.Label
        Me.TxtTotal = New System.Windows.Forms.TextBox
        Me.LblTxtTotalRetencion = New System.Windows.Forms.Label
        Me.TxtTotalRetencion = New System.Windows.Forms.TextBox
        Me.LblTxtEstado = New System.Windows.Forms.Label
        Me.TxtEstado = New System.Windows.Forms.TextBox
        Me.LblTxtEstadoAprobado = New System.Windows.Forms.Label
        Me.TxtEstadoAprobado = New System.Windows.Forms.TextBox
        Me.ButtonDatos = New System.Windows.Forms.Button
        Me.ButtonAsignacion = New System.Windows.Forms.Button
        Me.ButtonAdelantos = New System.Windows.Forms.Button
        Me.ButtonRetenciones = New System.Windows.Forms.Button
        Me.ButtonFactRet = New System.Windows.Forms.Button
        Me.ButtonNuevoEP = New System.Windows.Forms.Button
        Me.ButtonVerEP = New System.Windows.Forms.Button
        Me.ButtonSalir = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.LblTxtIdEPAdmin.AutoSize = True
        Me.LblTxtIdEPAdmin.Location = New System.Drawing.Point(12, 15)
        Me.LblTxtIdEPAdmin.Name = "LblTxtIdEPAdmin"
        Me.LblTxtIdEPAdmin.Text = "Id"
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
        Me.LblTxtObra.AutoSize = True
        Me.LblTxtObra.Location = New System.Drawing.Point(12, 67)
        Me.LblTxtObra.Name = "LblTxtObra"
        Me.LblTxtObra.Text = "Obra"
        Me.TxtObra.Location = New System.Drawing.Point(142, 64)
        Me.TxtObra.Name = "TxtObra"
        Me.TxtObra.Size = New System.Drawing.Size(120, 20)
        Me.LblTxtNombre.AutoSize = True
        Me.LblTxtNombre.Location = New System.Drawing.Point(12, 93)
        Me.LblTxtNombre.Name = "LblTxtNombre"
        Me.LblTxtNombre.Text = "Subcontratista"
        Me.TxtNombre.Location = New System.Drawing.Point(142, 90)
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.Size = New System.Drawing.Size(300, 20)
        Me.LblTxtMoneda.AutoSize = True
        Me.LblTxtMoneda.Location = New System.Drawing.Point(12, 119)
        Me.LblTxtMoneda.Name = "LblTxtMoneda"
        Me.LblTxtMoneda.Text = "Moneda"
        Me.TxtMoneda.Location = New System.Drawing.Point(142, 116)
        Me.TxtMoneda.Name = "TxtMoneda"
        Me.TxtMoneda.Size = New System.Drawing.Size(100, 20)
        Me.LblTxtFEmision.AutoSize = True
        Me.LblTxtFEmision.Location = New System.Drawing.Point(12, 145)
        Me.LblTxtFEmision.Name = "LblTxtFEmision"
        Me.LblTxtFEmision.Text = "Emision"
        Me.TxtFEmision.Location = New System.Drawing.Point(142, 142)
        Me.TxtFEmision.Name = "TxtFEmision"
        Me.TxtFEmision.Size = New System.Drawing.Size(110, 20)
        Me.LblTxtTotal.AutoSize = True
        Me.LblTxtTotal.Location = New System.Drawing.Point(12, 171)
        Me.LblTxtTotal.Name = "LblTxtTotal"
        Me.LblTxtTotal.Text = "Total"
        Me.TxtTotal.Location = New System.Drawing.Point(142, 168)
        Me.TxtTotal.Name = "TxtTotal"
        Me.TxtTotal.Size = New System.Drawing.Size(120, 20)
        Me.LblTxtTotalRetencion.AutoSize = True
        Me.LblTxtTotalRetencion.Location = New System.Drawing.Point(12, 197)
        Me.LblTxtTotalRetencion.Name = "LblTxtTotalRetencion"
        Me.LblTxtTotalRetencion.Text = "Retenido"
        Me.TxtTotalRetencion.Location = New System.Drawing.Point(142, 194)
        Me.TxtTotalRetencion.Name = "TxtTotalRetencion"
        Me.TxtTotalRetencion.Size = New System.Drawing.Size(120, 20)
        Me.LblTxtEstado.AutoSize = True
        Me.LblTxtEstado.Location = New System.Drawing.Point(12, 223)
        Me.LblTxtEstado.Name = "LblTxtEstado"
        Me.LblTxtEstado.Text = "Estado"
        Me.TxtEstado.Location = New System.Drawing.Point(142, 220)
        Me.TxtEstado.Name = "TxtEstado"
        Me.TxtEstado.Size = New System.Drawing.Size(120, 20)
        Me.LblTxtEstadoAprobado.AutoSize = True
        Me.LblTxtEstadoAprobado.Location = New System.Drawing.Point(12, 249)
        Me.LblTxtEstadoAprobado.Name = "LblTxtEstadoAprobado"
        Me.LblTxtEstadoAprobado.Text = "Aprobacion"
        Me.TxtEstadoAprobado.Location = New System.Drawing.Point(142, 246)
        Me.TxtEstadoAprobado.Name = "TxtEstadoAprobado"
        Me.TxtEstadoAprobado.Size = New System.Drawing.Size(120, 20)
        Me.ButtonDatos.Location = New System.Drawing.Point(12, 278)
        Me.ButtonDatos.Name = "ButtonDatos"
        Me.ButtonDatos.Size = New System.Drawing.Size(90, 28)
        Me.ButtonDatos.Text = "Datos Basicos"
        Me.ButtonDatos.UseVisualStyleBackColor = True
        Me.ButtonDatos.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonAsignacion.Location = New System.Drawing.Point(108, 278)
        Me.ButtonAsignacion.Name = "ButtonAsignacion"
        Me.ButtonAsignacion.Size = New System.Drawing.Size(90, 28)
        Me.ButtonAsignacion.Text = "Asignacion"
        Me.ButtonAsignacion.UseVisualStyleBackColor = True
        Me.ButtonAsignacion.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonAdelantos.Location = New System.Drawing.Point(204, 278)
        Me.ButtonAdelantos.Name = "ButtonAdelantos"
        Me.ButtonAdelantos.Size = New System.Drawing.Size(90, 28)
        Me.ButtonAdelantos.Text = "Adelantos"
        Me.ButtonAdelantos.UseVisualStyleBackColor = True
        Me.ButtonAdelantos.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonRetenciones.Location = New System.Drawing.Point(300, 278)
        Me.ButtonRetenciones.Name = "ButtonRetenciones"
        Me.ButtonRetenciones.Size = New System.Drawing.Size(90, 28)
        Me.ButtonRetenciones.Text = "Retenciones"
        Me.ButtonRetenciones.UseVisualStyleBackColor = True
        Me.ButtonRetenciones.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonFactRet.Location = New System.Drawing.Point(396, 278)
        Me.ButtonFactRet.Name = "ButtonFactRet"
        Me.ButtonFactRet.Size = New System.Drawing.Size(90, 28)
        Me.ButtonFactRet.Text = "Fact. Retenc."
        Me.ButtonFactRet.UseVisualStyleBackColor = True
        Me.ButtonFactRet.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonNuevoEP.Location = New System.Drawing.Point(492, 278)
        Me.ButtonNuevoEP.Name = "ButtonNuevoEP"
        Me.ButtonNuevoEP.Size = New System.Drawing.Size(90, 28)
        Me.ButtonNuevoEP.Text = "Nuevo E.Pago"
        Me.ButtonNuevoEP.UseVisualStyleBackColor = True
        Me.ButtonNuevoEP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonVerEP.Location = New System.Drawing.Point(588, 278)
        Me.ButtonVerEP.Name = "ButtonVerEP"
        Me.ButtonVerEP.Size = New System.Drawing.Size(90, 28)
        Me.ButtonVerEP.Text = "Ver E.Pago"
        Me.ButtonVerEP.UseVisualStyleBackColor = True
        Me.ButtonVerEP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonSalir.Location = New System.Drawing.Point(12, 312)
        Me.ButtonSalir.Name = "ButtonSalir"
        Me.ButtonSalir.Size = New System.Drawing.Size(90, 28)
        Me.ButtonSalir.Text = "Salir"
        Me.ButtonSalir.UseVisualStyleBackColor = True
        Me.ButtonSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(720, 362)
        Me.Controls.Add(Me.LblTxtIdEPAdmin)
        Me.Controls.Add(Me.TxtIdEPAdmin)
        Me.Controls.Add(Me.LblTxtNroContrato)
        Me.Controls.Add(Me.TxtNroContrato)
        Me.Controls.Add(Me.LblTxtObra)
        Me.Controls.Add(Me.TxtObra)
        Me.Controls.Add(Me.LblTxtNombre)
        Me.Controls.Add(Me.TxtNombre)
        Me.Controls.Add(Me.LblTxtMoneda)
        Me.Controls.Add(Me.TxtMoneda)
        Me.Controls.Add(Me.LblTxtFEmision)
        Me.Controls.Add(Me.TxtFEmision)
        Me.Controls.Add(Me.LblTxtTotal)
        Me.Controls.Add(Me.TxtTotal)
        Me.Controls.Add(Me.LblTxtTotalRetencion)
        Me.Controls.Add(Me.TxtTotalRetencion)
        Me.Controls.Add(Me.LblTxtEstado)
        Me.Controls.Add(Me.TxtEstado)
        Me.Controls.Add(Me.LblTxtEstadoAprobado)
        Me.Controls.Add(Me.TxtEstadoAprobado)
        Me.Controls.Add(Me.ButtonDatos)
        Me.Controls.Add(Me.ButtonAsignacion)
        Me.Controls.Add(Me.ButtonAdelantos)
        Me.Controls.Add(Me.ButtonRetenciones)
        Me.Controls.Add(Me.ButtonFactRet)
        Me.Controls.Add(Me.ButtonNuevoEP)
        Me.Controls.Add(Me.ButtonVerEP)
        Me.Controls.Add(Me.ButtonSalir)
        Me.Name = "FormEEPAdmin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Contrato de Subcontrato"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblTxtIdEPAdmin As System.Windows.Forms.Label
    Friend WithEvents TxtIdEPAdmin As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtNroContrato As System.Windows.Forms.Label
    Friend WithEvents TxtNroContrato As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtObra As System.Windows.Forms.Label
    Friend WithEvents TxtObra As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtNombre As System.Windows.Forms.Label
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtMoneda As System.Windows.Forms.Label
    Friend WithEvents TxtMoneda As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtFEmision As System.Windows.Forms.Label
    Friend WithEvents TxtFEmision As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtTotal As System.Windows.Forms.Label
    Friend WithEvents TxtTotal As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtTotalRetencion As System.Windows.Forms.Label
    Friend WithEvents TxtTotalRetencion As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtEstado As System.Windows.Forms.Label
    Friend WithEvents TxtEstado As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtEstadoAprobado As System.Windows.Forms.Label
    Friend WithEvents TxtEstadoAprobado As System.Windows.Forms.TextBox
    Friend WithEvents ButtonDatos As System.Windows.Forms.Button
    Friend WithEvents ButtonAsignacion As System.Windows.Forms.Button
    Friend WithEvents ButtonAdelantos As System.Windows.Forms.Button
    Friend WithEvents ButtonRetenciones As System.Windows.Forms.Button
    Friend WithEvents ButtonFactRet As System.Windows.Forms.Button
    Friend WithEvents ButtonNuevoEP As System.Windows.Forms.Button
    Friend WithEvents ButtonVerEP As System.Windows.Forms.Button
    Friend WithEvents ButtonSalir As System.Windows.Forms.Button
End Class
