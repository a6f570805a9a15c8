<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEPresupuestoRecursosDetEdit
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
        Me.LblTxtId = New System.Windows.Forms.Label
        Me.TxtId = New System.Windows.Forms.TextBox
        Me.LblTxtPartida = New System.Windows.Forms.Label
        Me.TxtPartida = New System.Windows.Forms.TextBox
        Me.LblTxtIdPpto = New System.Windows.Forms.Label
        Me.TxtIdPpto = New System.Windows.Forms.TextBox
        Me.LblTxtIdRec = New System.Windows.Forms.Label
        Me.TxtIdRec = New System.Windows.Forms.TextBox
        Me.ButtonAyudaRecurso = New System.Windows.Forms.Button
        Me.LblTxtNombre = New System.Windows.Forms.Label
        Me.TxtNombre = New System.Windows.Forms.TextBox
        Me.LblTxtUnidad = New System.Windows.Forms.Label
        Me.TxtUnidad = New System.Windows.Forms.TextBox
        Me.LblTxtTipoCosto = New System.Windows.Forms.Label
        Me.TxtTipoCosto = New System.Windows.Forms.TextBox
        Me.LblTxtCantidad = New System.Windows.Forms.Label
        Me.TxtCantidad = New System.Windows.Forms.TextBox
        Me.LblTxtPUnitario = New System.Windows.Forms.Label
        Me.TxtPUnitario = New System.Windows.Forms.TextBox
        Me.LblTxtValorTotal = New System.Windows.Forms.Label
        Me.TxtValorTotal = New System.Windows.Forms.TextBox
        Me.LblTxtComentario = New System.Windows.Forms.Label
        Me.TxtComentario = New System.Windows.Forms.TextBox
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.ButtonSalir = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.LblTxtId.AutoSize = True
        Me.LblTxtId.Location = New System.Drawing.Point(12, 15)
        Me.LblTxtId.Name = "LblTxtId"
        Me.LblTxtId.Text = "Id"
        Me.TxtId.Location = New System.Drawing.Point(142, 12)
        Me.TxtId.Name = "TxtId"
        Me.TxtId.Size = New System.Drawing.Size(100, 20)
        Me.LblTxtPartida.AutoSize = True
        Me.LblTxtPartida.Location = New System.Drawing.Point(12, 41)
        Me.LblTxtPartida.Name = "LblTxtPartida"
        Me.LblTxtPartida.Text = "Partida"
        Me.TxtPartida.Location = New System.Drawing.Point(142, 38)
        Me.TxtPartida.Name = "TxtPartida"
        Me.TxtPartida.Size = New System.Drawing.Size(120, 20)
        Me.LblTxtIdPpto.AutoSize = True
        Me.LblTxtIdPpto.Location = New System.Drawing.Point(12, 67)
        Me.LblTxtIdPpto.Name = "LblTxtIdPpto"
        Me.LblTxtIdPpto.Text = "Id Presupuesto"
        Me.TxtIdPpto.Location = New System.Drawing.Point(142, 64)
        Me.TxtIdPpto.Name = "TxtIdPpto"
        Me.TxtIdPpto.Size = New System.Drawing.Size(100, 20)
        Me.LblTxtIdRec.AutoSize = True
        Me.LblTxtIdRec.Location = New System.Drawing.Point(12, 93)
        Me.LblTxtIdRec.Name = "LblTxtIdRec"
        Me.LblTxtIdRec.Text = "Recurso"
        Me.TxtIdRec.Location = New System.Drawing.Point(142, 90)
        Me.TxtIdRec.Name = "TxtIdRec"
        Me.TxtIdRec.Size = New System.Drawing.Size(150, 20)
        Me.ButtonAyudaRecurso.Location = New System.Drawing.Point(298, 90)
        Me.ButtonAyudaRecurso.Name = "ButtonAyudaRecurso"
        Me.ButtonAyudaRecurso.Size = New System.Drawing.Size(26, 20)
        Me.ButtonAyudaRecurso.Text = "..."
        Me.ButtonAyudaRecurso.UseVisualStyleBackColor = True
        Me.LblTxtNombre.AutoSize = True
        Me.LblTxtNombre.Location = New System.Drawing.Point(12, 119)
        Me.LblTxtNombre.Name = "LblTxtNombre"
        Me.LblTxtNombre.Text = "Nombre"
        Me.TxtNombre.Location = New System.Drawing.Point(142, 116)
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.Size = New System.Drawing.Size(300, 20)
        Me.LblTxtUnidad.AutoSize = True
        Me.LblTxtUnidad.Location = New System.Drawing.Point(12, 145)
        Me.LblTxtUnidad.Name = "LblTxtUnidad"
        Me.LblTxtUnidad.Text = "Unidad"
        Me.TxtUnidad.Location = New System.Drawing.Point(142, 142)
        Me.TxtUnidad.Name = "TxtUnidad"
        Me.TxtUnidad.Size = New System.Drawing.Size(80, 20)
        Me.LblTxtTipoCosto.AutoSize = True
        Me.LblTxtTipoCosto.Location = New System.Drawing.Point(542, 15)
        Me.LblTxtTipoCosto.Name = "LblTxtTipoCosto"
        Me.LblTxtTipoCosto.Text = "Tipo Costo"
        Me.TxtTipoCosto.Location = New System.Drawing.Point(672, 12)
        Me.TxtTipoCosto.Name = "TxtTipoCosto"
        Me.TxtTipoCosto.Size = New System.Drawing.Size(120, 20)
        Me.LblTxtCantidad.AutoSize = True
        Me.LblTxtCantidad.Location = New System.Drawing.Point(542, 41)
        Me.LblTxtCantidad.Name = "LblTxtCantidad"
        Me.LblTxtCantidad.Text = "Cantidad"
        Me.TxtCantidad.Location = New System.Drawing.Point(672, 38)
        Me.TxtCantidad.Name = "TxtCantidad"
        Me.TxtCantidad.Size = New System.Drawing.Size(120, 20)
        Me.LblTxtPUnitario.AutoSize = True
        Me.LblTxtPUnitario.Location = New System.Drawing.Point(542, 67)
        Me.LblTxtPUnitario.Name = "LblTxtPUnitario"
        Me.LblTxtPUnitario.Text = "Precio Unitario"
        Me.TxtPUnitario.Location = New System.Drawing.Point(672, 64)
        Me.TxtPUnitario.Name = "TxtPUnitario"
        Me.TxtPUnitario.Size = New System.Drawing.Size(120, 20)
        Me.LblTxtValorTotal.AutoSize = True
        Me.LblTxtValorTotal.Location = New System.Drawing.Point(542, 93)
        Me.LblTxtValorTotal.Name = "LblTxtValorTotal"
        Me.LblTxtValorTotal.Text = "Total"
        Me.TxtValorTotal.Location = New System.Drawing.Point(672, 90)
        Me.TxtValorTotal.Name = "TxtValorTotal"
        Me.TxtValorTotal.Size = New System.Drawing.Size(120, 20)
        Me.LblTxtComentario.AutoSize = True
        Me.LblTxtComentario.Location = New System.Drawing.Point(542, 119)
        Me.LblTxtComentario.Name = "LblTxtComentario"
        Me.LblTxtComentario.Text = "Comentario"
        Me.TxtComentario.Location = New System.Drawing.Point(672, 116)
        Me.TxtComentario.Name = "TxtComentario"
        Me.TxtComentario.Size = New System.Drawing.Size(300, 20)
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
        Me.Controls.Add(Me.LblTxtId)
        Me.Controls.Add(Me.TxtId)
        Me.Controls.Add(Me.LblTxtPartida)
        Me.Controls.Add(Me.TxtPartida)
        Me.Controls.Add(Me.LblTxtIdPpto)
        Me.Controls.Add(Me.TxtIdPpto)
        Me.Controls.Add(Me.LblTxtIdRec)
        Me.Controls.Add(Me.TxtIdRec)
        Me.Controls.Add(Me.ButtonAyudaRecurso)
        Me.Controls.Add(Me.LblTxtNombre)
        Me.Controls.Add(Me.TxtNombre)
        Me.Controls.Add(Me.LblTxtUnidad)
        Me.Controls.Add(Me.TxtUnidad)
        Me.Controls.Add(Me.LblTxtTipoCosto)
        Me.Controls.Add(Me.TxtTipoCosto)
        Me.Controls.Add(Me.LblTxtCantidad)
        Me.Controls.Add(Me.TxtCantidad)
        Me.Controls.Add(Me.LblTxtPUnitario)
        Me.Controls.Add(Me.TxtPUnitario)
        Me.Controls.Add(Me.LblTxtValorTotal)
        Me.Controls.Add(Me.TxtValorTotal)
        Me.Controls.Add(Me.LblTxtComentario)
        Me.Controls.Add(Me.TxtComentario)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.ButtonSalir)
        Me.Name = "FormEPresupuestoRecursosDetEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Recurso de Sub-Analisis"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblTxtId As System.Windows.Forms.Label
    Friend WithEvents TxtId As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtPartida As System.Windows.Forms.Label
    Friend WithEvents TxtPartida As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtIdPpto As System.Windows.Forms.Label
    Friend WithEvents TxtIdPpto As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtIdRec As System.Windows.Forms.Label
    Friend WithEvents TxtIdRec As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaRecurso As System.Windows.Forms.Button
    Friend WithEvents LblTxtNombre As System.Windows.Forms.Label
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtUnidad As System.Windows.Forms.Label
    Friend WithEvents TxtUnidad As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtTipoCosto As System.Windows.Forms.Label
    Friend WithEvents TxtTipoCosto As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtCantidad As System.Windows.Forms.Label
    Friend WithEvents TxtCantidad As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtPUnitario As System.Windows.Forms.Label
    Friend WithEvents TxtPUnitario As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtValorTotal As System.Windows.Forms.Label
    Friend WithEvents TxtValorTotal As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtComentario As System.Windows.Forms.Label
    Friend WithEvents TxtComentario As System.Windows.Forms.TextBox
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents ButtonSalir As System.Windows.Forms.Button
End Class
