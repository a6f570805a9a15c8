<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormVRecursosE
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
        Me.LabelIdRec = New System.Windows.Forms.Label()
        Me.TxtIdRec = New System.Windows.Forms.TextBox()
        Me.TxtIdRecurso = New System.Windows.Forms.TextBox()
        Me.LabelNombre = New System.Windows.Forms.Label()
        Me.TxtNombre = New System.Windows.Forms.TextBox()
        Me.LabelUnidad = New System.Windows.Forms.Label()
        Me.TxtUnidad = New System.Windows.Forms.TextBox()
        Me.LabelTarifaNeta = New System.Windows.Forms.Label()
        Me.TxtTarifaNeta = New System.Windows.Forms.TextBox()
        Me.LabelTarifaConIva = New System.Windows.Forms.Label()
        Me.TxtTarifaConIva = New System.Windows.Forms.TextBox()
        Me.LabelClase = New System.Windows.Forms.Label()
        Me.TxtClase = New System.Windows.Forms.TextBox()
        Me.LabelTipoCosto = New System.Windows.Forms.Label()
        Me.TxtTipoCosto = New System.Windows.Forms.TextBox()
        Me.LabelConStock = New System.Windows.Forms.Label()
        Me.ComboConStock = New System.Windows.Forms.ComboBox()
        Me.LabelVigente = New System.Windows.Forms.Label()
        Me.ComboVigente = New System.Windows.Forms.ComboBox()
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
        'LabelIdRec
        '
        Me.LabelIdRec.Location = New System.Drawing.Point(12, 51)
        Me.LabelIdRec.Name = "LabelIdRec"
        Me.LabelIdRec.AutoSize = True
        Me.LabelIdRec.TabIndex = 2
        Me.LabelIdRec.Text = "Código"
        '
        'TxtIdRec
        '
        Me.TxtIdRec.Location = New System.Drawing.Point(110, 48)
        Me.TxtIdRec.Name = "TxtIdRec"
        Me.TxtIdRec.Size = New System.Drawing.Size(120, 20)
        Me.TxtIdRec.TabIndex = 3
        '
        'TxtIdRecurso
        '
        Me.TxtIdRecurso.Location = New System.Drawing.Point(235, 48)
        Me.TxtIdRecurso.Name = "TxtIdRecurso"
        Me.TxtIdRecurso.Size = New System.Drawing.Size(60, 20)
        Me.TxtIdRecurso.TabIndex = 4
        Me.TxtIdRecurso.ReadOnly = True
        '
        'LabelNombre
        '
        Me.LabelNombre.Location = New System.Drawing.Point(12, 77)
        Me.LabelNombre.Name = "LabelNombre"
        Me.LabelNombre.AutoSize = True
        Me.LabelNombre.TabIndex = 5
        Me.LabelNombre.Text = "Nombre"
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(110, 74)
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.Size = New System.Drawing.Size(300, 20)
        Me.TxtNombre.TabIndex = 6
        '
        'LabelUnidad
        '
        Me.LabelUnidad.Location = New System.Drawing.Point(12, 103)
        Me.LabelUnidad.Name = "LabelUnidad"
        Me.LabelUnidad.AutoSize = True
        Me.LabelUnidad.TabIndex = 7
        Me.LabelUnidad.Text = "Unidad"
        '
        'TxtUnidad
        '
        Me.TxtUnidad.Location = New System.Drawing.Point(110, 100)
        Me.TxtUnidad.Name = "TxtUnidad"
        Me.TxtUnidad.Size = New System.Drawing.Size(300, 20)
        Me.TxtUnidad.TabIndex = 8
        '
        'LabelTarifaNeta
        '
        Me.LabelTarifaNeta.Location = New System.Drawing.Point(12, 129)
        Me.LabelTarifaNeta.Name = "LabelTarifaNeta"
        Me.LabelTarifaNeta.AutoSize = True
        Me.LabelTarifaNeta.TabIndex = 9
        Me.LabelTarifaNeta.Text = "Tarifa Neta"
        '
        'TxtTarifaNeta
        '
        Me.TxtTarifaNeta.Location = New System.Drawing.Point(110, 126)
        Me.TxtTarifaNeta.Name = "TxtTarifaNeta"
        Me.TxtTarifaNeta.Size = New System.Drawing.Size(110, 20)
        Me.TxtTarifaNeta.TabIndex = 10
        '
        'LabelTarifaConIva
        '
        Me.LabelTarifaConIva.Location = New System.Drawing.Point(12, 155)
        Me.LabelTarifaConIva.Name = "LabelTarifaConIva"
        Me.LabelTarifaConIva.AutoSize = True
        Me.LabelTarifaConIva.TabIndex = 11
        Me.LabelTarifaConIva.Text = "Tarifa con IVA"
        '
        'TxtTarifaConIva
        '
        Me.TxtTarifaConIva.Location = New System.Drawing.Point(110, 152)
        Me.TxtTarifaConIva.Name = "TxtTarifaConIva"
        Me.TxtTarifaConIva.Size = New System.Drawing.Size(110, 20)
        Me.TxtTarifaConIva.TabIndex = 12
        '
        'LabelClase
        '
        Me.LabelClase.Location = New System.Drawing.Point(12, 181)
        Me.LabelClase.Name = "LabelClase"
        Me.LabelClase.AutoSize = True
        Me.LabelClase.TabIndex = 13
        Me.LabelClase.Text = "Clase"
        '
        'TxtClase
        '
        Me.TxtClase.Location = New System.Drawing.Point(110, 178)
        Me.TxtClase.Name = "TxtClase"
        Me.TxtClase.Size = New System.Drawing.Size(300, 20)
        Me.TxtClase.TabIndex = 14
        '
        'LabelTipoCosto
        '
        Me.LabelTipoCosto.Location = New System.Drawing.Point(12, 207)
        Me.LabelTipoCosto.Name = "LabelTipoCosto"
        Me.LabelTipoCosto.AutoSize = True
        Me.LabelTipoCosto.TabIndex = 15
        Me.LabelTipoCosto.Text = "Tipo Costo"
        '
        'TxtTipoCosto
        '
        Me.TxtTipoCosto.Location = New System.Drawing.Point(110, 204)
        Me.TxtTipoCosto.Name = "TxtTipoCosto"
        Me.TxtTipoCosto.Size = New System.Drawing.Size(300, 20)
        Me.TxtTipoCosto.TabIndex = 16
        '
        'LabelConStock
        '
        Me.LabelConStock.Location = New System.Drawing.Point(12, 233)
        Me.LabelConStock.Name = "LabelConStock"
        Me.LabelConStock.AutoSize = True
        Me.LabelConStock.TabIndex = 17
        Me.LabelConStock.Text = "Con Stock"
        '
        'ComboConStock
        '
        Me.ComboConStock.Location = New System.Drawing.Point(110, 230)
        Me.ComboConStock.Name = "ComboConStock"
        Me.ComboConStock.Size = New System.Drawing.Size(60, 21)
        Me.ComboConStock.TabIndex = 18
        Me.ComboConStock.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'LabelVigente
        '
        Me.LabelVigente.Location = New System.Drawing.Point(12, 259)
        Me.LabelVigente.Name = "LabelVigente"
        Me.LabelVigente.AutoSize = True
        Me.LabelVigente.TabIndex = 19
        Me.LabelVigente.Text = "Vigente"
        '
        'ComboVigente
        '
        Me.ComboVigente.Location = New System.Drawing.Point(110, 256)
        Me.ComboVigente.Name = "ComboVigente"
        Me.ComboVigente.Size = New System.Drawing.Size(60, 21)
        Me.ComboVigente.TabIndex = 20
        Me.ComboVigente.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'FormVRecursosE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(490, 292)
        Me.Controls.Add(Me.ComboVigente)
        Me.Controls.Add(Me.LabelVigente)
        Me.Controls.Add(Me.ComboConStock)
        Me.Controls.Add(Me.LabelConStock)
        Me.Controls.Add(Me.TxtTipoCosto)
        Me.Controls.Add(Me.LabelTipoCosto)
        Me.Controls.Add(Me.TxtClase)
        Me.Controls.Add(Me.LabelClase)
        Me.Controls.Add(Me.TxtTarifaConIva)
        Me.Controls.Add(Me.LabelTarifaConIva)
        Me.Controls.Add(Me.TxtTarifaNeta)
        Me.Controls.Add(Me.LabelTarifaNeta)
        Me.Controls.Add(Me.TxtUnidad)
        Me.Controls.Add(Me.LabelUnidad)
        Me.Controls.Add(Me.TxtNombre)
        Me.Controls.Add(Me.LabelNombre)
        Me.Controls.Add(Me.TxtIdRecurso)
        Me.Controls.Add(Me.TxtIdRec)
        Me.Controls.Add(Me.LabelIdRec)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Name = "FormVRecursosE"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Producto de Venta"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents ButtonEliminar As System.Windows.Forms.Button
    Friend WithEvents LabelIdRec As System.Windows.Forms.Label
    Friend WithEvents TxtIdRec As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdRecurso As System.Windows.Forms.TextBox
    Friend WithEvents LabelNombre As System.Windows.Forms.Label
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents LabelUnidad As System.Windows.Forms.Label
    Friend WithEvents TxtUnidad As System.Windows.Forms.TextBox
    Friend WithEvents LabelTarifaNeta As System.Windows.Forms.Label
    Friend WithEvents TxtTarifaNeta As System.Windows.Forms.TextBox
    Friend WithEvents LabelTarifaConIva As System.Windows.Forms.Label
    Friend WithEvents TxtTarifaConIva As System.Windows.Forms.TextBox
    Friend WithEvents LabelClase As System.Windows.Forms.Label
    Friend WithEvents TxtClase As System.Windows.Forms.TextBox
    Friend WithEvents LabelTipoCosto As System.Windows.Forms.Label
    Friend WithEvents TxtTipoCosto As System.Windows.Forms.TextBox
    Friend WithEvents LabelConStock As System.Windows.Forms.Label
    Friend WithEvents ComboConStock As System.Windows.Forms.ComboBox
    Friend WithEvents LabelVigente As System.Windows.Forms.Label
    Friend WithEvents ComboVigente As System.Windows.Forms.ComboBox
End Class
