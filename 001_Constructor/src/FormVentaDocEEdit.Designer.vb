<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormVentaDocEEdit
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ButtonGrabar = New System.Windows.Forms.Button()
        Me.ButtonEliminar = New System.Windows.Forms.Button()
        Me.TxtIdDetalle = New System.Windows.Forms.TextBox()
        Me.TxtIdCabeza = New System.Windows.Forms.TextBox()
        Me.LabelIdRec = New System.Windows.Forms.Label()
        Me.TxtIdRec = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaRecurso = New System.Windows.Forms.Button()
        Me.LabelNombre = New System.Windows.Forms.Label()
        Me.TxtNombre = New System.Windows.Forms.TextBox()
        Me.LabelUniEmbalaje = New System.Windows.Forms.Label()
        Me.TxtUniEmbalaje = New System.Windows.Forms.TextBox()
        Me.LabelCantidad = New System.Windows.Forms.Label()
        Me.TxtCantidad = New System.Windows.Forms.TextBox()
        Me.LabelPrecio = New System.Windows.Forms.Label()
        Me.TxtPrecio = New System.Windows.Forms.TextBox()
        Me.LabelDescDet = New System.Windows.Forms.Label()
        Me.TxtDescDet = New System.Windows.Forms.TextBox()
        Me.LabelSubTot = New System.Windows.Forms.Label()
        Me.TxtSubTot = New System.Windows.Forms.TextBox()
        Me.LabelNotas = New System.Windows.Forms.Label()
        Me.TxtNotas = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Location = New System.Drawing.Point(12, 12)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonGrabar.TabIndex = 0
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'ButtonEliminar
        '
        Me.ButtonEliminar.Location = New System.Drawing.Point(101, 12)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonEliminar.TabIndex = 1
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        '
        'TxtIdDetalle
        '
        Me.TxtIdDetalle.Location = New System.Drawing.Point(200, 13)
        Me.TxtIdDetalle.Name = "TxtIdDetalle"
        Me.TxtIdDetalle.Size = New System.Drawing.Size(70, 20)
        Me.TxtIdDetalle.TabIndex = 2
        Me.TxtIdDetalle.ReadOnly = True
        '
        'TxtIdCabeza
        '
        Me.TxtIdCabeza.Location = New System.Drawing.Point(275, 13)
        Me.TxtIdCabeza.Name = "TxtIdCabeza"
        Me.TxtIdCabeza.Size = New System.Drawing.Size(70, 20)
        Me.TxtIdCabeza.TabIndex = 3
        Me.TxtIdCabeza.ReadOnly = True
        '
        'LabelIdRec
        '
        Me.LabelIdRec.Location = New System.Drawing.Point(12, 50)
        Me.LabelIdRec.Name = "LabelIdRec"
        Me.LabelIdRec.AutoSize = True
        Me.LabelIdRec.TabIndex = 4
        Me.LabelIdRec.Text = "Producto"
        '
        'TxtIdRec
        '
        Me.TxtIdRec.Location = New System.Drawing.Point(100, 47)
        Me.TxtIdRec.Name = "TxtIdRec"
        Me.TxtIdRec.Size = New System.Drawing.Size(110, 20)
        Me.TxtIdRec.TabIndex = 5
        '
        'ButtonAyudaRecurso
        '
        Me.ButtonAyudaRecurso.Location = New System.Drawing.Point(215, 46)
        Me.ButtonAyudaRecurso.Name = "ButtonAyudaRecurso"
        Me.ButtonAyudaRecurso.Size = New System.Drawing.Size(25, 22)
        Me.ButtonAyudaRecurso.TabIndex = 6
        Me.ButtonAyudaRecurso.Text = "..."
        Me.ButtonAyudaRecurso.UseVisualStyleBackColor = True
        '
        'LabelNombre
        '
        Me.LabelNombre.Location = New System.Drawing.Point(12, 76)
        Me.LabelNombre.Name = "LabelNombre"
        Me.LabelNombre.AutoSize = True
        Me.LabelNombre.TabIndex = 7
        Me.LabelNombre.Text = "Nombre"
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(100, 73)
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.Size = New System.Drawing.Size(300, 20)
        Me.TxtNombre.TabIndex = 8
        '
        'LabelUniEmbalaje
        '
        Me.LabelUniEmbalaje.Location = New System.Drawing.Point(12, 102)
        Me.LabelUniEmbalaje.Name = "LabelUniEmbalaje"
        Me.LabelUniEmbalaje.AutoSize = True
        Me.LabelUniEmbalaje.TabIndex = 9
        Me.LabelUniEmbalaje.Text = "Unidad"
        '
        'TxtUniEmbalaje
        '
        Me.TxtUniEmbalaje.Location = New System.Drawing.Point(100, 99)
        Me.TxtUniEmbalaje.Name = "TxtUniEmbalaje"
        Me.TxtUniEmbalaje.Size = New System.Drawing.Size(110, 20)
        Me.TxtUniEmbalaje.TabIndex = 10
        '
        'LabelCantidad
        '
        Me.LabelCantidad.Location = New System.Drawing.Point(12, 128)
        Me.LabelCantidad.Name = "LabelCantidad"
        Me.LabelCantidad.AutoSize = True
        Me.LabelCantidad.TabIndex = 11
        Me.LabelCantidad.Text = "Cantidad"
        '
        'TxtCantidad
        '
        Me.TxtCantidad.Location = New System.Drawing.Point(100, 125)
        Me.TxtCantidad.Name = "TxtCantidad"
        Me.TxtCantidad.Size = New System.Drawing.Size(110, 20)
        Me.TxtCantidad.TabIndex = 12
        '
        'LabelPrecio
        '
        Me.LabelPrecio.Location = New System.Drawing.Point(12, 154)
        Me.LabelPrecio.Name = "LabelPrecio"
        Me.LabelPrecio.AutoSize = True
        Me.LabelPrecio.TabIndex = 13
        Me.LabelPrecio.Text = "Precio"
        '
        'TxtPrecio
        '
        Me.TxtPrecio.Location = New System.Drawing.Point(100, 151)
        Me.TxtPrecio.Name = "TxtPrecio"
        Me.TxtPrecio.Size = New System.Drawing.Size(110, 20)
        Me.TxtPrecio.TabIndex = 14
        '
        'LabelDescDet
        '
        Me.LabelDescDet.Location = New System.Drawing.Point(12, 180)
        Me.LabelDescDet.Name = "LabelDescDet"
        Me.LabelDescDet.AutoSize = True
        Me.LabelDescDet.TabIndex = 15
        Me.LabelDescDet.Text = "% Descuento"
        '
        'TxtDescDet
        '
        Me.TxtDescDet.Location = New System.Drawing.Point(100, 177)
        Me.TxtDescDet.Name = "TxtDescDet"
        Me.TxtDescDet.Size = New System.Drawing.Size(110, 20)
        Me.TxtDescDet.TabIndex = 16
        '
        'LabelSubTot
        '
        Me.LabelSubTot.Location = New System.Drawing.Point(12, 206)
        Me.LabelSubTot.Name = "LabelSubTot"
        Me.LabelSubTot.AutoSize = True
        Me.LabelSubTot.TabIndex = 17
        Me.LabelSubTot.Text = "Subtotal"
        '
        'TxtSubTot
        '
        Me.TxtSubTot.Location = New System.Drawing.Point(100, 203)
        Me.TxtSubTot.Name = "TxtSubTot"
        Me.TxtSubTot.Size = New System.Drawing.Size(110, 20)
        Me.TxtSubTot.TabIndex = 18
        Me.TxtSubTot.ReadOnly = True
        '
        'LabelNotas
        '
        Me.LabelNotas.Location = New System.Drawing.Point(12, 232)
        Me.LabelNotas.Name = "LabelNotas"
        Me.LabelNotas.AutoSize = True
        Me.LabelNotas.TabIndex = 19
        Me.LabelNotas.Text = "Notas"
        '
        'TxtNotas
        '
        Me.TxtNotas.Location = New System.Drawing.Point(100, 229)
        Me.TxtNotas.Name = "TxtNotas"
        Me.TxtNotas.Size = New System.Drawing.Size(300, 20)
        Me.TxtNotas.TabIndex = 20
        '
        'FormVentaDocEEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 265)
        Me.Controls.Add(Me.TxtNotas)
        Me.Controls.Add(Me.LabelNotas)
        Me.Controls.Add(Me.TxtSubTot)
        Me.Controls.Add(Me.LabelSubTot)
        Me.Controls.Add(Me.TxtDescDet)
        Me.Controls.Add(Me.LabelDescDet)
        Me.Controls.Add(Me.TxtPrecio)
        Me.Controls.Add(Me.LabelPrecio)
        Me.Controls.Add(Me.TxtCantidad)
        Me.Controls.Add(Me.LabelCantidad)
        Me.Controls.Add(Me.TxtUniEmbalaje)
        Me.Controls.Add(Me.LabelUniEmbalaje)
        Me.Controls.Add(Me.TxtNombre)
        Me.Controls.Add(Me.LabelNombre)
        Me.Controls.Add(Me.ButtonAyudaRecurso)
        Me.Controls.Add(Me.TxtIdRec)
        Me.Controls.Add(Me.LabelIdRec)
        Me.Controls.Add(Me.TxtIdCabeza)
        Me.Controls.Add(Me.TxtIdDetalle)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Name = "FormVentaDocEEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Línea de Documento de Venta"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents ButtonEliminar As System.Windows.Forms.Button
    Friend WithEvents TxtIdDetalle As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdCabeza As System.Windows.Forms.TextBox
    Friend WithEvents LabelIdRec As System.Windows.Forms.Label
    Friend WithEvents TxtIdRec As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaRecurso As System.Windows.Forms.Button
    Friend WithEvents LabelNombre As System.Windows.Forms.Label
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents LabelUniEmbalaje As System.Windows.Forms.Label
    Friend WithEvents TxtUniEmbalaje As System.Windows.Forms.TextBox
    Friend WithEvents LabelCantidad As System.Windows.Forms.Label
    Friend WithEvents TxtCantidad As System.Windows.Forms.TextBox
    Friend WithEvents LabelPrecio As System.Windows.Forms.Label
    Friend WithEvents TxtPrecio As System.Windows.Forms.TextBox
    Friend WithEvents LabelDescDet As System.Windows.Forms.Label
    Friend WithEvents TxtDescDet As System.Windows.Forms.TextBox
    Friend WithEvents LabelSubTot As System.Windows.Forms.Label
    Friend WithEvents TxtSubTot As System.Windows.Forms.TextBox
    Friend WithEvents LabelNotas As System.Windows.Forms.Label
    Friend WithEvents TxtNotas As System.Windows.Forms.TextBox
End Class
