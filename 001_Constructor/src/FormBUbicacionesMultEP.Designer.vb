<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBUbicacionesMultEP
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
        Me.LblTxtCodigoArea = New System.Windows.Forms.Label
        Me.TxtCodigoArea = New System.Windows.Forms.TextBox
        Me.LblTxtPartida = New System.Windows.Forms.Label
        Me.TxtPartida = New System.Windows.Forms.TextBox
        Me.LblTxtIdRec = New System.Windows.Forms.Label
        Me.TxtIdRec = New System.Windows.Forms.TextBox
        Me.LblTxtUbicacion = New System.Windows.Forms.Label
        Me.TxtUbicacion = New System.Windows.Forms.TextBox
        Me.LblTxtCantSaldo = New System.Windows.Forms.Label
        Me.TxtCantSaldo = New System.Windows.Forms.TextBox
        Me.LblTxtCantAvance = New System.Windows.Forms.Label
        Me.TxtCantAvance = New System.Windows.Forms.TextBox
        Me.LblTxtTotAvance = New System.Windows.Forms.Label
        Me.TxtTotAvance = New System.Windows.Forms.TextBox
        Me.DGVBuscar = New System.Windows.Forms.DataGridView
        Me.GrupoUbic = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Ubicacion = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Cantidad = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CantAnterior = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CantSaldo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Precio = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.ButtonSalir = New System.Windows.Forms.Button
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.LblTxtCodigoArea.AutoSize = True
        Me.LblTxtCodigoArea.Location = New System.Drawing.Point(12, 15)
        Me.LblTxtCodigoArea.Name = "LblTxtCodigoArea"
        Me.LblTxtCodigoArea.Text = "Area"
        Me.TxtCodigoArea.Location = New System.Drawing.Point(142, 12)
        Me.TxtCodigoArea.Name = "TxtCodigoArea"
        Me.TxtCodigoArea.Size = New System.Drawing.Size(100, 20)
        Me.LblTxtPartida.AutoSize = True
        Me.LblTxtPartida.Location = New System.Drawing.Point(12, 41)
        Me.LblTxtPartida.Name = "LblTxtPartida"
        Me.LblTxtPartida.Text = "Partida"
        Me.TxtPartida.Location = New System.Drawing.Point(142, 38)
        Me.TxtPartida.Name = "TxtPartida"
        Me.TxtPartida.Size = New System.Drawing.Size(100, 20)
        Me.LblTxtIdRec.AutoSize = True
        Me.LblTxtIdRec.Location = New System.Drawing.Point(12, 67)
        Me.LblTxtIdRec.Name = "LblTxtIdRec"
        Me.LblTxtIdRec.Text = "Recurso"
        Me.TxtIdRec.Location = New System.Drawing.Point(142, 64)
        Me.TxtIdRec.Name = "TxtIdRec"
        Me.TxtIdRec.Size = New System.Drawing.Size(100, 20)
        Me.LblTxtUbicacion.AutoSize = True
        Me.LblTxtUbicacion.Location = New System.Drawing.Point(12, 93)
        Me.LblTxtUbicacion.Name = "LblTxtUbicacion"
        Me.LblTxtUbicacion.Text = "Ubicacion"
        Me.TxtUbicacion.Location = New System.Drawing.Point(142, 90)
        Me.TxtUbicacion.Name = "TxtUbicacion"
        Me.TxtUbicacion.Size = New System.Drawing.Size(150, 20)
        Me.LblTxtCantSaldo.AutoSize = True
        Me.LblTxtCantSaldo.Location = New System.Drawing.Point(12, 119)
        Me.LblTxtCantSaldo.Name = "LblTxtCantSaldo"
        Me.LblTxtCantSaldo.Text = "Saldo"
        Me.TxtCantSaldo.Location = New System.Drawing.Point(142, 116)
        Me.TxtCantSaldo.Name = "TxtCantSaldo"
        Me.TxtCantSaldo.Size = New System.Drawing.Size(120, 20)
        Me.LblTxtCantAvance.AutoSize = True
        Me.LblTxtCantAvance.Location = New System.Drawing.Point(12, 145)
        Me.LblTxtCantAvance.Name = "LblTxtCantAvance"
        Me.LblTxtCantAvance.Text = "Cantidad Avance"
        Me.TxtCantAvance.Location = New System.Drawing.Point(142, 142)
        Me.TxtCantAvance.Name = "TxtCantAvance"
        Me.TxtCantAvance.Size = New System.Drawing.Size(120, 20)
        Me.LblTxtTotAvance.AutoSize = True
        Me.LblTxtTotAvance.Location = New System.Drawing.Point(12, 171)
        Me.LblTxtTotAvance.Name = "LblTxtTotAvance"
        Me.LblTxtTotAvance.Text = "Total Avance"
        Me.TxtTotAvance.Location = New System.Drawing.Point(142, 168)
        Me.TxtTotAvance.Name = "TxtTotAvance"
        Me.TxtTotAvance.Size = New System.Drawing.Size(120, 20)
        Me.GrupoUbic.DataPropertyName = "GrupoUbic"
        Me.GrupoUbic.HeaderText = "Grupo"
        Me.GrupoUbic.Name = "GrupoUbic"
        Me.Ubicacion.DataPropertyName = "Ubicacion"
        Me.Ubicacion.HeaderText = "Ubicacion"
        Me.Ubicacion.Name = "Ubicacion"
        Me.Cantidad.DataPropertyName = "Cantidad"
        Me.Cantidad.HeaderText = "Cant.Ppto"
        Me.Cantidad.Name = "Cantidad"
        Me.CantAnterior.DataPropertyName = "CantAnterior"
        Me.CantAnterior.HeaderText = "Cant.Anterior"
        Me.CantAnterior.Name = "CantAnterior"
        Me.CantSaldo.DataPropertyName = "CantSaldo"
        Me.CantSaldo.HeaderText = "Saldo"
        Me.CantSaldo.Name = "CantSaldo"
        Me.Precio.DataPropertyName = "Precio"
        Me.Precio.HeaderText = "Precio"
        Me.Precio.Name = "Precio"
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.GrupoUbic, Me.Ubicacion, Me.Cantidad, Me.CantAnterior, Me.CantSaldo, Me.Precio})
        Me.DGVBuscar.Location = New System.Drawing.Point(12, 200)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.Size = New System.Drawing.Size(680, 250)
        Me.DGVBuscar.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonGrabar.Location = New System.Drawing.Point(12, 458)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(90, 28)
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        Me.ButtonGrabar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonSalir.Location = New System.Drawing.Point(108, 458)
        Me.ButtonSalir.Name = "ButtonSalir"
        Me.ButtonSalir.Size = New System.Drawing.Size(90, 28)
        Me.ButtonSalir.Text = "Salir"
        Me.ButtonSalir.UseVisualStyleBackColor = True
        Me.ButtonSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(720, 508)
        Me.Controls.Add(Me.LblTxtCodigoArea)
        Me.Controls.Add(Me.TxtCodigoArea)
        Me.Controls.Add(Me.LblTxtPartida)
        Me.Controls.Add(Me.TxtPartida)
        Me.Controls.Add(Me.LblTxtIdRec)
        Me.Controls.Add(Me.TxtIdRec)
        Me.Controls.Add(Me.LblTxtUbicacion)
        Me.Controls.Add(Me.TxtUbicacion)
        Me.Controls.Add(Me.LblTxtCantSaldo)
        Me.Controls.Add(Me.TxtCantSaldo)
        Me.Controls.Add(Me.LblTxtCantAvance)
        Me.Controls.Add(Me.TxtCantAvance)
        Me.Controls.Add(Me.LblTxtTotAvance)
        Me.Controls.Add(Me.TxtTotAvance)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.ButtonSalir)
        Me.Name = "FormBUbicacionesMultEP"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ubicaciones del Estado de Pago"
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblTxtCodigoArea As System.Windows.Forms.Label
    Friend WithEvents TxtCodigoArea As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtPartida As System.Windows.Forms.Label
    Friend WithEvents TxtPartida As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtIdRec As System.Windows.Forms.Label
    Friend WithEvents TxtIdRec As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtUbicacion As System.Windows.Forms.Label
    Friend WithEvents TxtUbicacion As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtCantSaldo As System.Windows.Forms.Label
    Friend WithEvents TxtCantSaldo As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtCantAvance As System.Windows.Forms.Label
    Friend WithEvents TxtCantAvance As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtTotAvance As System.Windows.Forms.Label
    Friend WithEvents TxtTotAvance As System.Windows.Forms.TextBox
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents GrupoUbic As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ubicacion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantAnterior As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantSaldo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Precio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents ButtonSalir As System.Windows.Forms.Button
End Class
