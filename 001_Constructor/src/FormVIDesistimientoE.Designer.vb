<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormVIDesistimientoE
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
        Me.LabelId = New System.Windows.Forms.Label()
        Me.TxtIdDesistimiento = New System.Windows.Forms.TextBox()
        Me.LabelIdAdmin = New System.Windows.Forms.Label()
        Me.TxtIdAdmin = New System.Windows.Forms.TextBox()
        Me.LabelRut = New System.Windows.Forms.Label()
        Me.TxtRut = New System.Windows.Forms.TextBox()
        Me.TxtIdPer = New System.Windows.Forms.TextBox()
        Me.LabelNombre = New System.Windows.Forms.Label()
        Me.TxtNombre = New System.Windows.Forms.TextBox()
        Me.LabelEstado = New System.Windows.Forms.Label()
        Me.TxtEstado = New System.Windows.Forms.TextBox()
        Me.TxtEstadoAprobado = New System.Windows.Forms.TextBox()
        Me.LabelFechaDesistimiento = New System.Windows.Forms.Label()
        Me.DTPFechaDesistimiento = New System.Windows.Forms.DateTimePicker()
        Me.LabelTipoDesistimiento = New System.Windows.Forms.Label()
        Me.TxtTipoDesistimiento = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaTipoDesistimiento = New System.Windows.Forms.Button()
        Me.LabelMontoDevolucion = New System.Windows.Forms.Label()
        Me.TxtMontoDevolucion = New System.Windows.Forms.TextBox()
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
        'LabelId
        '
        Me.LabelId.Location = New System.Drawing.Point(12, 50)
        Me.LabelId.Name = "LabelId"
        Me.LabelId.AutoSize = True
        Me.LabelId.TabIndex = 2
        Me.LabelId.Text = "Nº Interno"
        '
        'TxtIdDesistimiento
        '
        Me.TxtIdDesistimiento.Location = New System.Drawing.Point(110, 47)
        Me.TxtIdDesistimiento.Name = "TxtIdDesistimiento"
        Me.TxtIdDesistimiento.Size = New System.Drawing.Size(80, 20)
        Me.TxtIdDesistimiento.TabIndex = 3
        Me.TxtIdDesistimiento.ReadOnly = True
        '
        'LabelIdAdmin
        '
        Me.LabelIdAdmin.Location = New System.Drawing.Point(200, 50)
        Me.LabelIdAdmin.Name = "LabelIdAdmin"
        Me.LabelIdAdmin.AutoSize = True
        Me.LabelIdAdmin.TabIndex = 4
        Me.LabelIdAdmin.Text = "Venta"
        '
        'TxtIdAdmin
        '
        Me.TxtIdAdmin.Location = New System.Drawing.Point(250, 47)
        Me.TxtIdAdmin.Name = "TxtIdAdmin"
        Me.TxtIdAdmin.Size = New System.Drawing.Size(80, 20)
        Me.TxtIdAdmin.TabIndex = 5
        Me.TxtIdAdmin.ReadOnly = True
        '
        'LabelRut
        '
        Me.LabelRut.Location = New System.Drawing.Point(12, 76)
        Me.LabelRut.Name = "LabelRut"
        Me.LabelRut.AutoSize = True
        Me.LabelRut.TabIndex = 6
        Me.LabelRut.Text = "Rut"
        '
        'TxtRut
        '
        Me.TxtRut.Location = New System.Drawing.Point(110, 73)
        Me.TxtRut.Name = "TxtRut"
        Me.TxtRut.Size = New System.Drawing.Size(110, 20)
        Me.TxtRut.TabIndex = 7
        Me.TxtRut.ReadOnly = True
        '
        'TxtIdPer
        '
        Me.TxtIdPer.Location = New System.Drawing.Point(225, 73)
        Me.TxtIdPer.Name = "TxtIdPer"
        Me.TxtIdPer.Size = New System.Drawing.Size(50, 20)
        Me.TxtIdPer.TabIndex = 8
        Me.TxtIdPer.ReadOnly = True
        '
        'LabelNombre
        '
        Me.LabelNombre.Location = New System.Drawing.Point(12, 102)
        Me.LabelNombre.Name = "LabelNombre"
        Me.LabelNombre.AutoSize = True
        Me.LabelNombre.TabIndex = 9
        Me.LabelNombre.Text = "Nombre"
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(110, 99)
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.Size = New System.Drawing.Size(330, 20)
        Me.TxtNombre.TabIndex = 10
        Me.TxtNombre.ReadOnly = True
        '
        'LabelEstado
        '
        Me.LabelEstado.Location = New System.Drawing.Point(12, 128)
        Me.LabelEstado.Name = "LabelEstado"
        Me.LabelEstado.AutoSize = True
        Me.LabelEstado.TabIndex = 11
        Me.LabelEstado.Text = "Estado"
        '
        'TxtEstado
        '
        Me.TxtEstado.Location = New System.Drawing.Point(110, 125)
        Me.TxtEstado.Name = "TxtEstado"
        Me.TxtEstado.Size = New System.Drawing.Size(110, 20)
        Me.TxtEstado.TabIndex = 12
        Me.TxtEstado.ReadOnly = True
        '
        'TxtEstadoAprobado
        '
        Me.TxtEstadoAprobado.Location = New System.Drawing.Point(225, 125)
        Me.TxtEstadoAprobado.Name = "TxtEstadoAprobado"
        Me.TxtEstadoAprobado.Size = New System.Drawing.Size(110, 20)
        Me.TxtEstadoAprobado.TabIndex = 13
        Me.TxtEstadoAprobado.ReadOnly = True
        '
        'LabelFechaDesistimiento
        '
        Me.LabelFechaDesistimiento.Location = New System.Drawing.Point(12, 157)
        Me.LabelFechaDesistimiento.Name = "LabelFechaDesistimiento"
        Me.LabelFechaDesistimiento.AutoSize = True
        Me.LabelFechaDesistimiento.TabIndex = 14
        Me.LabelFechaDesistimiento.Text = "Fecha"
        '
        'DTPFechaDesistimiento
        '
        Me.DTPFechaDesistimiento.Location = New System.Drawing.Point(110, 154)
        Me.DTPFechaDesistimiento.Name = "DTPFechaDesistimiento"
        Me.DTPFechaDesistimiento.Size = New System.Drawing.Size(110, 20)
        Me.DTPFechaDesistimiento.TabIndex = 15
        Me.DTPFechaDesistimiento.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'LabelTipoDesistimiento
        '
        Me.LabelTipoDesistimiento.Location = New System.Drawing.Point(12, 183)
        Me.LabelTipoDesistimiento.Name = "LabelTipoDesistimiento"
        Me.LabelTipoDesistimiento.AutoSize = True
        Me.LabelTipoDesistimiento.TabIndex = 16
        Me.LabelTipoDesistimiento.Text = "Tipo"
        '
        'TxtTipoDesistimiento
        '
        Me.TxtTipoDesistimiento.Location = New System.Drawing.Point(110, 180)
        Me.TxtTipoDesistimiento.Name = "TxtTipoDesistimiento"
        Me.TxtTipoDesistimiento.Size = New System.Drawing.Size(200, 20)
        Me.TxtTipoDesistimiento.TabIndex = 17
        Me.TxtTipoDesistimiento.ReadOnly = True
        '
        'ButtonAyudaTipoDesistimiento
        '
        Me.ButtonAyudaTipoDesistimiento.Location = New System.Drawing.Point(315, 179)
        Me.ButtonAyudaTipoDesistimiento.Name = "ButtonAyudaTipoDesistimiento"
        Me.ButtonAyudaTipoDesistimiento.Size = New System.Drawing.Size(25, 22)
        Me.ButtonAyudaTipoDesistimiento.TabIndex = 18
        Me.ButtonAyudaTipoDesistimiento.Text = "..."
        Me.ButtonAyudaTipoDesistimiento.UseVisualStyleBackColor = True
        '
        'LabelMontoDevolucion
        '
        Me.LabelMontoDevolucion.Location = New System.Drawing.Point(12, 209)
        Me.LabelMontoDevolucion.Name = "LabelMontoDevolucion"
        Me.LabelMontoDevolucion.AutoSize = True
        Me.LabelMontoDevolucion.TabIndex = 19
        Me.LabelMontoDevolucion.Text = "Monto Devolución"
        '
        'TxtMontoDevolucion
        '
        Me.TxtMontoDevolucion.Location = New System.Drawing.Point(110, 206)
        Me.TxtMontoDevolucion.Name = "TxtMontoDevolucion"
        Me.TxtMontoDevolucion.Size = New System.Drawing.Size(110, 20)
        Me.TxtMontoDevolucion.TabIndex = 20
        '
        'LabelNotas
        '
        Me.LabelNotas.Location = New System.Drawing.Point(12, 235)
        Me.LabelNotas.Name = "LabelNotas"
        Me.LabelNotas.AutoSize = True
        Me.LabelNotas.TabIndex = 21
        Me.LabelNotas.Text = "Motivo"
        '
        'TxtNotas
        '
        Me.TxtNotas.Location = New System.Drawing.Point(110, 232)
        Me.TxtNotas.Name = "TxtNotas"
        Me.TxtNotas.Size = New System.Drawing.Size(330, 60)
        Me.TxtNotas.TabIndex = 22
        Me.TxtNotas.Multiline = True
        Me.TxtNotas.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'FormVIDesistimientoE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(460, 308)
        Me.Controls.Add(Me.TxtNotas)
        Me.Controls.Add(Me.LabelNotas)
        Me.Controls.Add(Me.TxtMontoDevolucion)
        Me.Controls.Add(Me.LabelMontoDevolucion)
        Me.Controls.Add(Me.ButtonAyudaTipoDesistimiento)
        Me.Controls.Add(Me.TxtTipoDesistimiento)
        Me.Controls.Add(Me.LabelTipoDesistimiento)
        Me.Controls.Add(Me.DTPFechaDesistimiento)
        Me.Controls.Add(Me.LabelFechaDesistimiento)
        Me.Controls.Add(Me.TxtEstadoAprobado)
        Me.Controls.Add(Me.TxtEstado)
        Me.Controls.Add(Me.LabelEstado)
        Me.Controls.Add(Me.TxtNombre)
        Me.Controls.Add(Me.LabelNombre)
        Me.Controls.Add(Me.TxtIdPer)
        Me.Controls.Add(Me.TxtRut)
        Me.Controls.Add(Me.LabelRut)
        Me.Controls.Add(Me.TxtIdAdmin)
        Me.Controls.Add(Me.LabelIdAdmin)
        Me.Controls.Add(Me.TxtIdDesistimiento)
        Me.Controls.Add(Me.LabelId)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Name = "FormVIDesistimientoE"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Desistimiento"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents ButtonEliminar As System.Windows.Forms.Button
    Friend WithEvents LabelId As System.Windows.Forms.Label
    Friend WithEvents TxtIdDesistimiento As System.Windows.Forms.TextBox
    Friend WithEvents LabelIdAdmin As System.Windows.Forms.Label
    Friend WithEvents TxtIdAdmin As System.Windows.Forms.TextBox
    Friend WithEvents LabelRut As System.Windows.Forms.Label
    Friend WithEvents TxtRut As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdPer As System.Windows.Forms.TextBox
    Friend WithEvents LabelNombre As System.Windows.Forms.Label
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents LabelEstado As System.Windows.Forms.Label
    Friend WithEvents TxtEstado As System.Windows.Forms.TextBox
    Friend WithEvents TxtEstadoAprobado As System.Windows.Forms.TextBox
    Friend WithEvents LabelFechaDesistimiento As System.Windows.Forms.Label
    Friend WithEvents DTPFechaDesistimiento As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelTipoDesistimiento As System.Windows.Forms.Label
    Friend WithEvents TxtTipoDesistimiento As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaTipoDesistimiento As System.Windows.Forms.Button
    Friend WithEvents LabelMontoDevolucion As System.Windows.Forms.Label
    Friend WithEvents TxtMontoDevolucion As System.Windows.Forms.TextBox
    Friend WithEvents LabelNotas As System.Windows.Forms.Label
    Friend WithEvents TxtNotas As System.Windows.Forms.TextBox
End Class
