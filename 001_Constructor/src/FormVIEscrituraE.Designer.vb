<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormVIEscrituraE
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
        Me.TxtIdEscritura = New System.Windows.Forms.TextBox()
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
        Me.LabelNroEscritura = New System.Windows.Forms.Label()
        Me.TxtNroEscritura = New System.Windows.Forms.TextBox()
        Me.LabelFechaEscritura = New System.Windows.Forms.Label()
        Me.DTPFechaEscritura = New System.Windows.Forms.DateTimePicker()
        Me.LabelNotaria = New System.Windows.Forms.Label()
        Me.TxtNotaria = New System.Windows.Forms.TextBox()
        Me.LabelRepertorio = New System.Windows.Forms.Label()
        Me.TxtRepertorio = New System.Windows.Forms.TextBox()
        Me.LabelMontoEscritura = New System.Windows.Forms.Label()
        Me.TxtMontoEscritura = New System.Windows.Forms.TextBox()
        Me.LabelDescripcion = New System.Windows.Forms.Label()
        Me.TxtDescripcion = New System.Windows.Forms.TextBox()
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
        'TxtIdEscritura
        '
        Me.TxtIdEscritura.Location = New System.Drawing.Point(110, 47)
        Me.TxtIdEscritura.Name = "TxtIdEscritura"
        Me.TxtIdEscritura.Size = New System.Drawing.Size(80, 20)
        Me.TxtIdEscritura.TabIndex = 3
        Me.TxtIdEscritura.ReadOnly = True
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
        'LabelNroEscritura
        '
        Me.LabelNroEscritura.Location = New System.Drawing.Point(12, 157)
        Me.LabelNroEscritura.Name = "LabelNroEscritura"
        Me.LabelNroEscritura.AutoSize = True
        Me.LabelNroEscritura.TabIndex = 14
        Me.LabelNroEscritura.Text = "Nº Escritura"
        '
        'TxtNroEscritura
        '
        Me.TxtNroEscritura.Location = New System.Drawing.Point(110, 154)
        Me.TxtNroEscritura.Name = "TxtNroEscritura"
        Me.TxtNroEscritura.Size = New System.Drawing.Size(200, 20)
        Me.TxtNroEscritura.TabIndex = 15
        '
        'LabelFechaEscritura
        '
        Me.LabelFechaEscritura.Location = New System.Drawing.Point(12, 183)
        Me.LabelFechaEscritura.Name = "LabelFechaEscritura"
        Me.LabelFechaEscritura.AutoSize = True
        Me.LabelFechaEscritura.TabIndex = 16
        Me.LabelFechaEscritura.Text = "Fecha"
        '
        'DTPFechaEscritura
        '
        Me.DTPFechaEscritura.Location = New System.Drawing.Point(110, 180)
        Me.DTPFechaEscritura.Name = "DTPFechaEscritura"
        Me.DTPFechaEscritura.Size = New System.Drawing.Size(110, 20)
        Me.DTPFechaEscritura.TabIndex = 17
        Me.DTPFechaEscritura.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'LabelNotaria
        '
        Me.LabelNotaria.Location = New System.Drawing.Point(12, 209)
        Me.LabelNotaria.Name = "LabelNotaria"
        Me.LabelNotaria.AutoSize = True
        Me.LabelNotaria.TabIndex = 18
        Me.LabelNotaria.Text = "Notaría"
        '
        'TxtNotaria
        '
        Me.TxtNotaria.Location = New System.Drawing.Point(110, 206)
        Me.TxtNotaria.Name = "TxtNotaria"
        Me.TxtNotaria.Size = New System.Drawing.Size(200, 20)
        Me.TxtNotaria.TabIndex = 19
        '
        'LabelRepertorio
        '
        Me.LabelRepertorio.Location = New System.Drawing.Point(12, 235)
        Me.LabelRepertorio.Name = "LabelRepertorio"
        Me.LabelRepertorio.AutoSize = True
        Me.LabelRepertorio.TabIndex = 20
        Me.LabelRepertorio.Text = "Repertorio"
        '
        'TxtRepertorio
        '
        Me.TxtRepertorio.Location = New System.Drawing.Point(110, 232)
        Me.TxtRepertorio.Name = "TxtRepertorio"
        Me.TxtRepertorio.Size = New System.Drawing.Size(200, 20)
        Me.TxtRepertorio.TabIndex = 21
        '
        'LabelMontoEscritura
        '
        Me.LabelMontoEscritura.Location = New System.Drawing.Point(12, 261)
        Me.LabelMontoEscritura.Name = "LabelMontoEscritura"
        Me.LabelMontoEscritura.AutoSize = True
        Me.LabelMontoEscritura.TabIndex = 22
        Me.LabelMontoEscritura.Text = "Monto Escritura"
        '
        'TxtMontoEscritura
        '
        Me.TxtMontoEscritura.Location = New System.Drawing.Point(110, 258)
        Me.TxtMontoEscritura.Name = "TxtMontoEscritura"
        Me.TxtMontoEscritura.Size = New System.Drawing.Size(110, 20)
        Me.TxtMontoEscritura.TabIndex = 23
        '
        'LabelDescripcion
        '
        Me.LabelDescripcion.Location = New System.Drawing.Point(12, 287)
        Me.LabelDescripcion.Name = "LabelDescripcion"
        Me.LabelDescripcion.AutoSize = True
        Me.LabelDescripcion.TabIndex = 24
        Me.LabelDescripcion.Text = "Descripción"
        '
        'TxtDescripcion
        '
        Me.TxtDescripcion.Location = New System.Drawing.Point(110, 284)
        Me.TxtDescripcion.Name = "TxtDescripcion"
        Me.TxtDescripcion.Size = New System.Drawing.Size(200, 20)
        Me.TxtDescripcion.TabIndex = 25
        '
        'LabelNotas
        '
        Me.LabelNotas.Location = New System.Drawing.Point(12, 313)
        Me.LabelNotas.Name = "LabelNotas"
        Me.LabelNotas.AutoSize = True
        Me.LabelNotas.TabIndex = 26
        Me.LabelNotas.Text = "Notas"
        '
        'TxtNotas
        '
        Me.TxtNotas.Location = New System.Drawing.Point(110, 310)
        Me.TxtNotas.Name = "TxtNotas"
        Me.TxtNotas.Size = New System.Drawing.Size(330, 60)
        Me.TxtNotas.TabIndex = 27
        Me.TxtNotas.Multiline = True
        Me.TxtNotas.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'FormVIEscrituraE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(460, 386)
        Me.Controls.Add(Me.TxtNotas)
        Me.Controls.Add(Me.LabelNotas)
        Me.Controls.Add(Me.TxtDescripcion)
        Me.Controls.Add(Me.LabelDescripcion)
        Me.Controls.Add(Me.TxtMontoEscritura)
        Me.Controls.Add(Me.LabelMontoEscritura)
        Me.Controls.Add(Me.TxtRepertorio)
        Me.Controls.Add(Me.LabelRepertorio)
        Me.Controls.Add(Me.TxtNotaria)
        Me.Controls.Add(Me.LabelNotaria)
        Me.Controls.Add(Me.DTPFechaEscritura)
        Me.Controls.Add(Me.LabelFechaEscritura)
        Me.Controls.Add(Me.TxtNroEscritura)
        Me.Controls.Add(Me.LabelNroEscritura)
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
        Me.Controls.Add(Me.TxtIdEscritura)
        Me.Controls.Add(Me.LabelId)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Name = "FormVIEscrituraE"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Escritura"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents ButtonEliminar As System.Windows.Forms.Button
    Friend WithEvents LabelId As System.Windows.Forms.Label
    Friend WithEvents TxtIdEscritura As System.Windows.Forms.TextBox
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
    Friend WithEvents LabelNroEscritura As System.Windows.Forms.Label
    Friend WithEvents TxtNroEscritura As System.Windows.Forms.TextBox
    Friend WithEvents LabelFechaEscritura As System.Windows.Forms.Label
    Friend WithEvents DTPFechaEscritura As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelNotaria As System.Windows.Forms.Label
    Friend WithEvents TxtNotaria As System.Windows.Forms.TextBox
    Friend WithEvents LabelRepertorio As System.Windows.Forms.Label
    Friend WithEvents TxtRepertorio As System.Windows.Forms.TextBox
    Friend WithEvents LabelMontoEscritura As System.Windows.Forms.Label
    Friend WithEvents TxtMontoEscritura As System.Windows.Forms.TextBox
    Friend WithEvents LabelDescripcion As System.Windows.Forms.Label
    Friend WithEvents TxtDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents LabelNotas As System.Windows.Forms.Label
    Friend WithEvents TxtNotas As System.Windows.Forms.TextBox
End Class
