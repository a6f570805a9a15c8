<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEPresupuestoPartidaEdit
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
        Me.LblTxtIdDet = New System.Windows.Forms.Label
        Me.TxtIdDet = New System.Windows.Forms.TextBox
        Me.LblTxtIdPpto = New System.Windows.Forms.Label
        Me.TxtIdPpto = New System.Windows.Forms.TextBox
        Me.LblTxtCodigoArea = New System.Windows.Forms.Label
        Me.TxtCodigoArea = New System.Windows.Forms.TextBox
        Me.LblComboTipoLinea = New System.Windows.Forms.Label
        Me.ComboTipoLinea = New System.Windows.Forms.ComboBox
        Me.LblTxtPartida = New System.Windows.Forms.Label
        Me.TxtPartida = New System.Windows.Forms.TextBox
        Me.ButtonAyudaPartida = New System.Windows.Forms.Button
        Me.LblTxtCodigoPU = New System.Windows.Forms.Label
        Me.TxtCodigoPU = New System.Windows.Forms.TextBox
        Me.LblTxtDescripcion = New System.Windows.Forms.Label
        Me.TxtDescripcion = New System.Windows.Forms.TextBox
        Me.LblTxtUnidad = New System.Windows.Forms.Label
        Me.TxtUnidad = New System.Windows.Forms.TextBox
        Me.LblTxtCantidad = New System.Windows.Forms.Label
        Me.TxtCantidad = New System.Windows.Forms.TextBox
        Me.LblTxtPUnitario = New System.Windows.Forms.Label
        Me.TxtPUnitario = New System.Windows.Forms.TextBox
        Me.LblTxtSubTotal = New System.Windows.Forms.Label
        Me.TxtSubTotal = New System.Windows.Forms.TextBox
        Me.LblTxtComentario = New System.Windows.Forms.Label
        Me.TxtComentario = New System.Windows.Forms.TextBox
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.ButtonSalir = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.LblTxtIdDet.AutoSize = True
        Me.LblTxtIdDet.Location = New System.Drawing.Point(12, 15)
        Me.LblTxtIdDet.Name = "LblTxtIdDet"
        Me.LblTxtIdDet.Text = "Id"
        Me.TxtIdDet.Location = New System.Drawing.Point(142, 12)
        Me.TxtIdDet.Name = "TxtIdDet"
        Me.TxtIdDet.Size = New System.Drawing.Size(100, 20)
        Me.LblTxtIdPpto.AutoSize = True
        Me.LblTxtIdPpto.Location = New System.Drawing.Point(12, 41)
        Me.LblTxtIdPpto.Name = "LblTxtIdPpto"
        Me.LblTxtIdPpto.Text = "Id Presupuesto"
        Me.TxtIdPpto.Location = New System.Drawing.Point(142, 38)
        Me.TxtIdPpto.Name = "TxtIdPpto"
        Me.TxtIdPpto.Size = New System.Drawing.Size(100, 20)
        Me.LblTxtCodigoArea.AutoSize = True
        Me.LblTxtCodigoArea.Location = New System.Drawing.Point(12, 67)
        Me.LblTxtCodigoArea.Name = "LblTxtCodigoArea"
        Me.LblTxtCodigoArea.Text = "Area"
        Me.TxtCodigoArea.Location = New System.Drawing.Point(142, 64)
        Me.TxtCodigoArea.Name = "TxtCodigoArea"
        Me.TxtCodigoArea.Size = New System.Drawing.Size(100, 20)
        Me.LblComboTipoLinea.AutoSize = True
        Me.LblComboTipoLinea.Location = New System.Drawing.Point(12, 93)
        Me.LblComboTipoLinea.Name = "LblComboTipoLinea"
        Me.LblComboTipoLinea.Text = "Tipo Linea"
        Me.ComboTipoLinea.Location = New System.Drawing.Point(142, 90)
        Me.ComboTipoLinea.Name = "ComboTipoLinea"
        Me.ComboTipoLinea.Size = New System.Drawing.Size(120, 20)
        Me.ComboTipoLinea.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LblTxtPartida.AutoSize = True
        Me.LblTxtPartida.Location = New System.Drawing.Point(12, 119)
        Me.LblTxtPartida.Name = "LblTxtPartida"
        Me.LblTxtPartida.Text = "Partida"
        Me.TxtPartida.Location = New System.Drawing.Point(142, 116)
        Me.TxtPartida.Name = "TxtPartida"
        Me.TxtPartida.Size = New System.Drawing.Size(150, 20)
        Me.ButtonAyudaPartida.Location = New System.Drawing.Point(298, 116)
        Me.ButtonAyudaPartida.Name = "ButtonAyudaPartida"
        Me.ButtonAyudaPartida.Size = New System.Drawing.Size(26, 20)
        Me.ButtonAyudaPartida.Text = "..."
        Me.ButtonAyudaPartida.UseVisualStyleBackColor = True
        Me.LblTxtCodigoPU.AutoSize = True
        Me.LblTxtCodigoPU.Location = New System.Drawing.Point(12, 145)
        Me.LblTxtCodigoPU.Name = "LblTxtCodigoPU"
        Me.LblTxtCodigoPU.Text = "Codigo P.U."
        Me.TxtCodigoPU.Location = New System.Drawing.Point(142, 142)
        Me.TxtCodigoPU.Name = "TxtCodigoPU"
        Me.TxtCodigoPU.Size = New System.Drawing.Size(150, 20)
        Me.LblTxtDescripcion.AutoSize = True
        Me.LblTxtDescripcion.Location = New System.Drawing.Point(542, 15)
        Me.LblTxtDescripcion.Name = "LblTxtDescripcion"
        Me.LblTxtDescripcion.Text = "Descripcion"
        Me.TxtDescripcion.Location = New System.Drawing.Point(672, 12)
        Me.TxtDescripcion.Name = "TxtDescripcion"
        Me.TxtDescripcion.Size = New System.Drawing.Size(300, 20)
        Me.LblTxtUnidad.AutoSize = True
        Me.LblTxtUnidad.Location = New System.Drawing.Point(542, 41)
        Me.LblTxtUnidad.Name = "LblTxtUnidad"
        Me.LblTxtUnidad.Text = "Unidad"
        Me.TxtUnidad.Location = New System.Drawing.Point(672, 38)
        Me.TxtUnidad.Name = "TxtUnidad"
        Me.TxtUnidad.Size = New System.Drawing.Size(80, 20)
        Me.LblTxtCantidad.AutoSize = True
        Me.LblTxtCantidad.Location = New System.Drawing.Point(542, 67)
        Me.LblTxtCantidad.Name = "LblTxtCantidad"
        Me.LblTxtCantidad.Text = "Cantidad"
        Me.TxtCantidad.Location = New System.Drawing.Point(672, 64)
        Me.TxtCantidad.Name = "TxtCantidad"
        Me.TxtCantidad.Size = New System.Drawing.Size(120, 20)
        Me.LblTxtPUnitario.AutoSize = True
        Me.LblTxtPUnitario.Location = New System.Drawing.Point(542, 93)
        Me.LblTxtPUnitario.Name = "LblTxtPUnitario"
        Me.LblTxtPUnitario.Text = "Precio Unitario"
        Me.TxtPUnitario.Location = New System.Drawing.Point(672, 90)
        Me.TxtPUnitario.Name = "TxtPUnitario"
        Me.TxtPUnitario.Size = New System.Drawing.Size(120, 20)
        Me.LblTxtSubTotal.AutoSize = True
        Me.LblTxtSubTotal.Location = New System.Drawing.Point(542, 119)
        Me.LblTxtSubTotal.Name = "LblTxtSubTotal"
        Me.LblTxtSubTotal.Text = "SubTotal"
        Me.TxtSubTotal.Location = New System.Drawing.Point(672, 116)
        Me.TxtSubTotal.Name = "TxtSubTotal"
        Me.TxtSubTotal.Size = New System.Drawing.Size(120, 20)
        Me.LblTxtComentario.AutoSize = True
        Me.LblTxtComentario.Location = New System.Drawing.Point(542, 145)
        Me.LblTxtComentario.Name = "LblTxtComentario"
        Me.LblTxtComentario.Text = "Comentario"
        Me.TxtComentario.Location = New System.Drawing.Point(672, 142)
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
        Me.Controls.Add(Me.LblTxtIdDet)
        Me.Controls.Add(Me.TxtIdDet)
        Me.Controls.Add(Me.LblTxtIdPpto)
        Me.Controls.Add(Me.TxtIdPpto)
        Me.Controls.Add(Me.LblTxtCodigoArea)
        Me.Controls.Add(Me.TxtCodigoArea)
        Me.Controls.Add(Me.LblComboTipoLinea)
        Me.Controls.Add(Me.ComboTipoLinea)
        Me.Controls.Add(Me.LblTxtPartida)
        Me.Controls.Add(Me.TxtPartida)
        Me.Controls.Add(Me.ButtonAyudaPartida)
        Me.Controls.Add(Me.LblTxtCodigoPU)
        Me.Controls.Add(Me.TxtCodigoPU)
        Me.Controls.Add(Me.LblTxtDescripcion)
        Me.Controls.Add(Me.TxtDescripcion)
        Me.Controls.Add(Me.LblTxtUnidad)
        Me.Controls.Add(Me.TxtUnidad)
        Me.Controls.Add(Me.LblTxtCantidad)
        Me.Controls.Add(Me.TxtCantidad)
        Me.Controls.Add(Me.LblTxtPUnitario)
        Me.Controls.Add(Me.TxtPUnitario)
        Me.Controls.Add(Me.LblTxtSubTotal)
        Me.Controls.Add(Me.TxtSubTotal)
        Me.Controls.Add(Me.LblTxtComentario)
        Me.Controls.Add(Me.TxtComentario)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.ButtonSalir)
        Me.Name = "FormEPresupuestoPartidaEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Partida de Area"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblTxtIdDet As System.Windows.Forms.Label
    Friend WithEvents TxtIdDet As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtIdPpto As System.Windows.Forms.Label
    Friend WithEvents TxtIdPpto As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtCodigoArea As System.Windows.Forms.Label
    Friend WithEvents TxtCodigoArea As System.Windows.Forms.TextBox
    Friend WithEvents LblComboTipoLinea As System.Windows.Forms.Label
    Friend WithEvents ComboTipoLinea As System.Windows.Forms.ComboBox
    Friend WithEvents LblTxtPartida As System.Windows.Forms.Label
    Friend WithEvents TxtPartida As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaPartida As System.Windows.Forms.Button
    Friend WithEvents LblTxtCodigoPU As System.Windows.Forms.Label
    Friend WithEvents TxtCodigoPU As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtDescripcion As System.Windows.Forms.Label
    Friend WithEvents TxtDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtUnidad As System.Windows.Forms.Label
    Friend WithEvents TxtUnidad As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtCantidad As System.Windows.Forms.Label
    Friend WithEvents TxtCantidad As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtPUnitario As System.Windows.Forms.Label
    Friend WithEvents TxtPUnitario As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtSubTotal As System.Windows.Forms.Label
    Friend WithEvents TxtSubTotal As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtComentario As System.Windows.Forms.Label
    Friend WithEvents TxtComentario As System.Windows.Forms.TextBox
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents ButtonSalir As System.Windows.Forms.Button
End Class
