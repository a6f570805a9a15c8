<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormVIReservaE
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
        Me.TxtIdReserva = New System.Windows.Forms.TextBox()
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
        Me.LabelNroReserva = New System.Windows.Forms.Label()
        Me.TxtNroReserva = New System.Windows.Forms.TextBox()
        Me.LabelFechaReserva = New System.Windows.Forms.Label()
        Me.DTPFechaReserva = New System.Windows.Forms.DateTimePicker()
        Me.LabelTipoReserva = New System.Windows.Forms.Label()
        Me.TxtTipoReserva = New System.Windows.Forms.TextBox()
        Me.LabelMontoReserva = New System.Windows.Forms.Label()
        Me.TxtMontoReserva = New System.Windows.Forms.TextBox()
        Me.LabelMontoPie = New System.Windows.Forms.Label()
        Me.TxtMontoPie = New System.Windows.Forms.TextBox()
        Me.LabelDescripcion = New System.Windows.Forms.Label()
        Me.TxtDescripcion = New System.Windows.Forms.TextBox()
        Me.LabelNotas = New System.Windows.Forms.Label()
        Me.TxtNotas = New System.Windows.Forms.TextBox()
        Me.LabelTotal = New System.Windows.Forms.Label()
        Me.TxtTotal = New System.Windows.Forms.TextBox()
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
        'TxtIdReserva
        '
        Me.TxtIdReserva.Location = New System.Drawing.Point(110, 47)
        Me.TxtIdReserva.Name = "TxtIdReserva"
        Me.TxtIdReserva.Size = New System.Drawing.Size(80, 20)
        Me.TxtIdReserva.TabIndex = 3
        Me.TxtIdReserva.ReadOnly = True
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
        'LabelNroReserva
        '
        Me.LabelNroReserva.Location = New System.Drawing.Point(12, 157)
        Me.LabelNroReserva.Name = "LabelNroReserva"
        Me.LabelNroReserva.AutoSize = True
        Me.LabelNroReserva.TabIndex = 14
        Me.LabelNroReserva.Text = "Nº Reserva"
        '
        'TxtNroReserva
        '
        Me.TxtNroReserva.Location = New System.Drawing.Point(110, 154)
        Me.TxtNroReserva.Name = "TxtNroReserva"
        Me.TxtNroReserva.Size = New System.Drawing.Size(200, 20)
        Me.TxtNroReserva.TabIndex = 15
        '
        'LabelFechaReserva
        '
        Me.LabelFechaReserva.Location = New System.Drawing.Point(12, 183)
        Me.LabelFechaReserva.Name = "LabelFechaReserva"
        Me.LabelFechaReserva.AutoSize = True
        Me.LabelFechaReserva.TabIndex = 16
        Me.LabelFechaReserva.Text = "Fecha"
        '
        'DTPFechaReserva
        '
        Me.DTPFechaReserva.Location = New System.Drawing.Point(110, 180)
        Me.DTPFechaReserva.Name = "DTPFechaReserva"
        Me.DTPFechaReserva.Size = New System.Drawing.Size(110, 20)
        Me.DTPFechaReserva.TabIndex = 17
        Me.DTPFechaReserva.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'LabelTipoReserva
        '
        Me.LabelTipoReserva.Location = New System.Drawing.Point(12, 209)
        Me.LabelTipoReserva.Name = "LabelTipoReserva"
        Me.LabelTipoReserva.AutoSize = True
        Me.LabelTipoReserva.TabIndex = 18
        Me.LabelTipoReserva.Text = "Tipo Reserva"
        '
        'TxtTipoReserva
        '
        Me.TxtTipoReserva.Location = New System.Drawing.Point(110, 206)
        Me.TxtTipoReserva.Name = "TxtTipoReserva"
        Me.TxtTipoReserva.Size = New System.Drawing.Size(200, 20)
        Me.TxtTipoReserva.TabIndex = 19
        '
        'LabelMontoReserva
        '
        Me.LabelMontoReserva.Location = New System.Drawing.Point(12, 235)
        Me.LabelMontoReserva.Name = "LabelMontoReserva"
        Me.LabelMontoReserva.AutoSize = True
        Me.LabelMontoReserva.TabIndex = 20
        Me.LabelMontoReserva.Text = "Monto Reserva"
        '
        'TxtMontoReserva
        '
        Me.TxtMontoReserva.Location = New System.Drawing.Point(110, 232)
        Me.TxtMontoReserva.Name = "TxtMontoReserva"
        Me.TxtMontoReserva.Size = New System.Drawing.Size(110, 20)
        Me.TxtMontoReserva.TabIndex = 21
        '
        'LabelMontoPie
        '
        Me.LabelMontoPie.Location = New System.Drawing.Point(12, 261)
        Me.LabelMontoPie.Name = "LabelMontoPie"
        Me.LabelMontoPie.AutoSize = True
        Me.LabelMontoPie.TabIndex = 22
        Me.LabelMontoPie.Text = "Monto Pie"
        '
        'TxtMontoPie
        '
        Me.TxtMontoPie.Location = New System.Drawing.Point(110, 258)
        Me.TxtMontoPie.Name = "TxtMontoPie"
        Me.TxtMontoPie.Size = New System.Drawing.Size(110, 20)
        Me.TxtMontoPie.TabIndex = 23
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
        'LabelTotal
        '
        Me.LabelTotal.Location = New System.Drawing.Point(250, 76)
        Me.LabelTotal.Name = "LabelTotal"
        Me.LabelTotal.AutoSize = True
        Me.LabelTotal.TabIndex = 28
        Me.LabelTotal.Text = "Total"
        '
        'TxtTotal
        '
        Me.TxtTotal.Location = New System.Drawing.Point(290, 73)
        Me.TxtTotal.Name = "TxtTotal"
        Me.TxtTotal.Size = New System.Drawing.Size(150, 20)
        Me.TxtTotal.TabIndex = 29
        Me.TxtTotal.ReadOnly = True
        '
        'FormVIReservaE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(460, 386)
        Me.Controls.Add(Me.TxtTotal)
        Me.Controls.Add(Me.LabelTotal)
        Me.Controls.Add(Me.TxtNotas)
        Me.Controls.Add(Me.LabelNotas)
        Me.Controls.Add(Me.TxtDescripcion)
        Me.Controls.Add(Me.LabelDescripcion)
        Me.Controls.Add(Me.TxtMontoPie)
        Me.Controls.Add(Me.LabelMontoPie)
        Me.Controls.Add(Me.TxtMontoReserva)
        Me.Controls.Add(Me.LabelMontoReserva)
        Me.Controls.Add(Me.TxtTipoReserva)
        Me.Controls.Add(Me.LabelTipoReserva)
        Me.Controls.Add(Me.DTPFechaReserva)
        Me.Controls.Add(Me.LabelFechaReserva)
        Me.Controls.Add(Me.TxtNroReserva)
        Me.Controls.Add(Me.LabelNroReserva)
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
        Me.Controls.Add(Me.TxtIdReserva)
        Me.Controls.Add(Me.LabelId)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Name = "FormVIReservaE"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reserva"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents ButtonEliminar As System.Windows.Forms.Button
    Friend WithEvents LabelId As System.Windows.Forms.Label
    Friend WithEvents TxtIdReserva As System.Windows.Forms.TextBox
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
    Friend WithEvents LabelNroReserva As System.Windows.Forms.Label
    Friend WithEvents TxtNroReserva As System.Windows.Forms.TextBox
    Friend WithEvents LabelFechaReserva As System.Windows.Forms.Label
    Friend WithEvents DTPFechaReserva As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelTipoReserva As System.Windows.Forms.Label
    Friend WithEvents TxtTipoReserva As System.Windows.Forms.TextBox
    Friend WithEvents LabelMontoReserva As System.Windows.Forms.Label
    Friend WithEvents TxtMontoReserva As System.Windows.Forms.TextBox
    Friend WithEvents LabelMontoPie As System.Windows.Forms.Label
    Friend WithEvents TxtMontoPie As System.Windows.Forms.TextBox
    Friend WithEvents LabelDescripcion As System.Windows.Forms.Label
    Friend WithEvents TxtDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents LabelNotas As System.Windows.Forms.Label
    Friend WithEvents TxtNotas As System.Windows.Forms.TextBox
    Friend WithEvents LabelTotal As System.Windows.Forms.Label
    Friend WithEvents TxtTotal As System.Windows.Forms.TextBox
End Class
