<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormERecReceta
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.LabelOrigen = New System.Windows.Forms.Label
        Me.TxtIdRecOrigen = New System.Windows.Forms.TextBox
        Me.TxtNombreOrigen = New System.Windows.Forms.TextBox
        Me.LabelIdRec = New System.Windows.Forms.Label
        Me.TxtIdRec = New System.Windows.Forms.TextBox
        Me.ButtonAyudaRec = New System.Windows.Forms.Button
        Me.TxtNombre = New System.Windows.Forms.TextBox
        Me.LabelUnidad = New System.Windows.Forms.Label
        Me.TxtUnidad = New System.Windows.Forms.TextBox
        Me.LabelCantidad = New System.Windows.Forms.Label
        Me.TxtCantidad = New System.Windows.Forms.TextBox
        Me.LabelPrecio = New System.Windows.Forms.Label
        Me.TxtPrecio = New System.Windows.Forms.TextBox
        Me.LabelTotal = New System.Windows.Forms.Label
        Me.TxtTotal = New System.Windows.Forms.TextBox
        Me.LabelComentario = New System.Windows.Forms.Label
        Me.TxtComentario = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Location = New System.Drawing.Point(12, 12)
        Me.ButtonGrabar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.TabIndex = 0
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'LabelOrigen
        '
        Me.LabelOrigen.Location = New System.Drawing.Point(12, 51)
        Me.LabelOrigen.Name = "LabelOrigen"
        Me.LabelOrigen.AutoSize = True
        Me.LabelOrigen.Text = "Recurso"
        '
        'TxtIdRecOrigen
        '
        Me.TxtIdRecOrigen.Location = New System.Drawing.Point(100, 48)
        Me.TxtIdRecOrigen.Size = New System.Drawing.Size(90, 20)
        Me.TxtIdRecOrigen.Name = "TxtIdRecOrigen"
        Me.TxtIdRecOrigen.TabIndex = 1
        Me.TxtIdRecOrigen.Text = ""
        Me.TxtIdRecOrigen.ReadOnly = True
        '
        'TxtNombreOrigen
        '
        Me.TxtNombreOrigen.Location = New System.Drawing.Point(195, 48)
        Me.TxtNombreOrigen.Size = New System.Drawing.Size(225, 20)
        Me.TxtNombreOrigen.Name = "TxtNombreOrigen"
        Me.TxtNombreOrigen.TabIndex = 2
        Me.TxtNombreOrigen.Text = ""
        Me.TxtNombreOrigen.ReadOnly = True
        '
        'LabelIdRec
        '
        Me.LabelIdRec.Location = New System.Drawing.Point(12, 81)
        Me.LabelIdRec.Name = "LabelIdRec"
        Me.LabelIdRec.AutoSize = True
        Me.LabelIdRec.Text = "Componente"
        '
        'TxtIdRec
        '
        Me.TxtIdRec.Location = New System.Drawing.Point(100, 78)
        Me.TxtIdRec.Size = New System.Drawing.Size(90, 20)
        Me.TxtIdRec.Name = "TxtIdRec"
        Me.TxtIdRec.TabIndex = 3
        Me.TxtIdRec.Text = ""
        '
        'ButtonAyudaRec
        '
        Me.ButtonAyudaRec.Location = New System.Drawing.Point(193, 77)
        Me.ButtonAyudaRec.Size = New System.Drawing.Size(25, 22)
        Me.ButtonAyudaRec.Name = "ButtonAyudaRec"
        Me.ButtonAyudaRec.TabIndex = 4
        Me.ButtonAyudaRec.Text = "..."
        Me.ButtonAyudaRec.UseVisualStyleBackColor = True
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(222, 78)
        Me.TxtNombre.Size = New System.Drawing.Size(198, 20)
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.TabIndex = 5
        Me.TxtNombre.Text = ""
        Me.TxtNombre.ReadOnly = True
        '
        'LabelUnidad
        '
        Me.LabelUnidad.Location = New System.Drawing.Point(12, 107)
        Me.LabelUnidad.Name = "LabelUnidad"
        Me.LabelUnidad.AutoSize = True
        Me.LabelUnidad.Text = "Unidad"
        '
        'TxtUnidad
        '
        Me.TxtUnidad.Location = New System.Drawing.Point(100, 104)
        Me.TxtUnidad.Size = New System.Drawing.Size(90, 20)
        Me.TxtUnidad.Name = "TxtUnidad"
        Me.TxtUnidad.TabIndex = 6
        Me.TxtUnidad.Text = ""
        Me.TxtUnidad.ReadOnly = True
        '
        'LabelCantidad
        '
        Me.LabelCantidad.Location = New System.Drawing.Point(12, 133)
        Me.LabelCantidad.Name = "LabelCantidad"
        Me.LabelCantidad.AutoSize = True
        Me.LabelCantidad.Text = "Cantidad"
        '
        'TxtCantidad
        '
        Me.TxtCantidad.Location = New System.Drawing.Point(100, 130)
        Me.TxtCantidad.Size = New System.Drawing.Size(90, 20)
        Me.TxtCantidad.Name = "TxtCantidad"
        Me.TxtCantidad.TabIndex = 7
        Me.TxtCantidad.Text = ""
        '
        'LabelPrecio
        '
        Me.LabelPrecio.Location = New System.Drawing.Point(12, 159)
        Me.LabelPrecio.Name = "LabelPrecio"
        Me.LabelPrecio.AutoSize = True
        Me.LabelPrecio.Text = "Precio"
        '
        'TxtPrecio
        '
        Me.TxtPrecio.Location = New System.Drawing.Point(100, 156)
        Me.TxtPrecio.Size = New System.Drawing.Size(90, 20)
        Me.TxtPrecio.Name = "TxtPrecio"
        Me.TxtPrecio.TabIndex = 8
        Me.TxtPrecio.Text = ""
        '
        'LabelTotal
        '
        Me.LabelTotal.Location = New System.Drawing.Point(12, 185)
        Me.LabelTotal.Name = "LabelTotal"
        Me.LabelTotal.AutoSize = True
        Me.LabelTotal.Text = "Total"
        '
        'TxtTotal
        '
        Me.TxtTotal.Location = New System.Drawing.Point(100, 182)
        Me.TxtTotal.Size = New System.Drawing.Size(90, 20)
        Me.TxtTotal.Name = "TxtTotal"
        Me.TxtTotal.TabIndex = 9
        Me.TxtTotal.Text = ""
        Me.TxtTotal.ReadOnly = True
        '
        'LabelComentario
        '
        Me.LabelComentario.Location = New System.Drawing.Point(12, 211)
        Me.LabelComentario.Name = "LabelComentario"
        Me.LabelComentario.AutoSize = True
        Me.LabelComentario.Text = "Comentario"
        '
        'TxtComentario
        '
        Me.TxtComentario.Location = New System.Drawing.Point(100, 208)
        Me.TxtComentario.Size = New System.Drawing.Size(320, 60)
        Me.TxtComentario.Name = "TxtComentario"
        Me.TxtComentario.TabIndex = 10
        Me.TxtComentario.Text = ""
        Me.TxtComentario.Multiline = True
        Me.TxtComentario.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'FormERecReceta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(440, 290)
        Me.Controls.Add(Me.TxtComentario)
        Me.Controls.Add(Me.LabelComentario)
        Me.Controls.Add(Me.TxtTotal)
        Me.Controls.Add(Me.LabelTotal)
        Me.Controls.Add(Me.TxtPrecio)
        Me.Controls.Add(Me.LabelPrecio)
        Me.Controls.Add(Me.TxtCantidad)
        Me.Controls.Add(Me.LabelCantidad)
        Me.Controls.Add(Me.TxtUnidad)
        Me.Controls.Add(Me.LabelUnidad)
        Me.Controls.Add(Me.TxtNombre)
        Me.Controls.Add(Me.ButtonAyudaRec)
        Me.Controls.Add(Me.TxtIdRec)
        Me.Controls.Add(Me.LabelIdRec)
        Me.Controls.Add(Me.TxtNombreOrigen)
        Me.Controls.Add(Me.TxtIdRecOrigen)
        Me.Controls.Add(Me.LabelOrigen)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormERecReceta"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Receta"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents LabelOrigen As System.Windows.Forms.Label
    Friend WithEvents TxtIdRecOrigen As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombreOrigen As System.Windows.Forms.TextBox
    Friend WithEvents LabelIdRec As System.Windows.Forms.Label
    Friend WithEvents TxtIdRec As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaRec As System.Windows.Forms.Button
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents LabelUnidad As System.Windows.Forms.Label
    Friend WithEvents TxtUnidad As System.Windows.Forms.TextBox
    Friend WithEvents LabelCantidad As System.Windows.Forms.Label
    Friend WithEvents TxtCantidad As System.Windows.Forms.TextBox
    Friend WithEvents LabelPrecio As System.Windows.Forms.Label
    Friend WithEvents TxtPrecio As System.Windows.Forms.TextBox
    Friend WithEvents LabelTotal As System.Windows.Forms.Label
    Friend WithEvents TxtTotal As System.Windows.Forms.TextBox
    Friend WithEvents LabelComentario As System.Windows.Forms.Label
    Friend WithEvents TxtComentario As System.Windows.Forms.TextBox
End Class
