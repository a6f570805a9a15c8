<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEPresupuestoUbicaciones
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
        Me.LblTxtObra = New System.Windows.Forms.Label
        Me.TxtObra = New System.Windows.Forms.TextBox
        Me.LblTxtCodigoArea = New System.Windows.Forms.Label
        Me.TxtCodigoArea = New System.Windows.Forms.TextBox
        Me.LblTxtPartida = New System.Windows.Forms.Label
        Me.TxtPartida = New System.Windows.Forms.TextBox
        Me.LblTxtGrupoUbic = New System.Windows.Forms.Label
        Me.TxtGrupoUbic = New System.Windows.Forms.TextBox
        Me.LblTxtCantidad = New System.Windows.Forms.Label
        Me.TxtCantidad = New System.Windows.Forms.TextBox
        Me.LblTxtSuma = New System.Windows.Forms.Label
        Me.TxtSuma = New System.Windows.Forms.TextBox
        Me.DGVUbicaciones = New System.Windows.Forms.DataGridView
        Me.GrupoUbic = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Ubicacion = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Cantidad = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ButtonEditar = New System.Windows.Forms.Button
        Me.ButtonSalir = New System.Windows.Forms.Button
        CType(Me.DGVUbicaciones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.LblTxtObra.AutoSize = True
        Me.LblTxtObra.Location = New System.Drawing.Point(12, 15)
        Me.LblTxtObra.Name = "LblTxtObra"
        Me.LblTxtObra.Text = "Obra"
        Me.TxtObra.Location = New System.Drawing.Point(142, 12)
        Me.TxtObra.Name = "TxtObra"
        Me.TxtObra.Size = New System.Drawing.Size(120, 20)
        Me.LblTxtCodigoArea.AutoSize = True
        Me.LblTxtCodigoArea.Location = New System.Drawing.Point(12, 41)
        Me.LblTxtCodigoArea.Name = "LblTxtCodigoArea"
        Me.LblTxtCodigoArea.Text = "Area"
        Me.TxtCodigoArea.Location = New System.Drawing.Point(142, 38)
        Me.TxtCodigoArea.Name = "TxtCodigoArea"
        Me.TxtCodigoArea.Size = New System.Drawing.Size(100, 20)
        Me.LblTxtPartida.AutoSize = True
        Me.LblTxtPartida.Location = New System.Drawing.Point(12, 67)
        Me.LblTxtPartida.Name = "LblTxtPartida"
        Me.LblTxtPartida.Text = "Partida"
        Me.TxtPartida.Location = New System.Drawing.Point(142, 64)
        Me.TxtPartida.Name = "TxtPartida"
        Me.TxtPartida.Size = New System.Drawing.Size(120, 20)
        Me.LblTxtGrupoUbic.AutoSize = True
        Me.LblTxtGrupoUbic.Location = New System.Drawing.Point(12, 93)
        Me.LblTxtGrupoUbic.Name = "LblTxtGrupoUbic"
        Me.LblTxtGrupoUbic.Text = "Grupo Ubicacion"
        Me.TxtGrupoUbic.Location = New System.Drawing.Point(142, 90)
        Me.TxtGrupoUbic.Name = "TxtGrupoUbic"
        Me.TxtGrupoUbic.Size = New System.Drawing.Size(120, 20)
        Me.LblTxtCantidad.AutoSize = True
        Me.LblTxtCantidad.Location = New System.Drawing.Point(12, 119)
        Me.LblTxtCantidad.Name = "LblTxtCantidad"
        Me.LblTxtCantidad.Text = "Cantidad Area"
        Me.TxtCantidad.Location = New System.Drawing.Point(142, 116)
        Me.TxtCantidad.Name = "TxtCantidad"
        Me.TxtCantidad.Size = New System.Drawing.Size(120, 20)
        Me.LblTxtSuma.AutoSize = True
        Me.LblTxtSuma.Location = New System.Drawing.Point(12, 145)
        Me.LblTxtSuma.Name = "LblTxtSuma"
        Me.LblTxtSuma.Text = "Suma Ubicaciones"
        Me.TxtSuma.Location = New System.Drawing.Point(142, 142)
        Me.TxtSuma.Name = "TxtSuma"
        Me.TxtSuma.Size = New System.Drawing.Size(120, 20)
        Me.GrupoUbic.DataPropertyName = "GrupoUbic"
        Me.GrupoUbic.HeaderText = "Grupo"
        Me.GrupoUbic.Name = "GrupoUbic"
        Me.Ubicacion.DataPropertyName = "Ubicacion"
        Me.Ubicacion.HeaderText = "Ubicacion"
        Me.Ubicacion.Name = "Ubicacion"
        Me.Cantidad.DataPropertyName = "Cantidad"
        Me.Cantidad.HeaderText = "Cantidad"
        Me.Cantidad.Name = "Cantidad"
        Me.DGVUbicaciones.AllowUserToAddRows = False
        Me.DGVUbicaciones.AllowUserToDeleteRows = False
        Me.DGVUbicaciones.ReadOnly = True
        Me.DGVUbicaciones.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVUbicaciones.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.GrupoUbic, Me.Ubicacion, Me.Cantidad})
        Me.DGVUbicaciones.Location = New System.Drawing.Point(12, 174)
        Me.DGVUbicaciones.Name = "DGVUbicaciones"
        Me.DGVUbicaciones.Size = New System.Drawing.Size(680, 250)
        Me.DGVUbicaciones.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonEditar.Location = New System.Drawing.Point(12, 432)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(90, 28)
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        Me.ButtonEditar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonSalir.Location = New System.Drawing.Point(108, 432)
        Me.ButtonSalir.Name = "ButtonSalir"
        Me.ButtonSalir.Size = New System.Drawing.Size(90, 28)
        Me.ButtonSalir.Text = "Salir"
        Me.ButtonSalir.UseVisualStyleBackColor = True
        Me.ButtonSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(720, 482)
        Me.Controls.Add(Me.LblTxtObra)
        Me.Controls.Add(Me.TxtObra)
        Me.Controls.Add(Me.LblTxtCodigoArea)
        Me.Controls.Add(Me.TxtCodigoArea)
        Me.Controls.Add(Me.LblTxtPartida)
        Me.Controls.Add(Me.TxtPartida)
        Me.Controls.Add(Me.LblTxtGrupoUbic)
        Me.Controls.Add(Me.TxtGrupoUbic)
        Me.Controls.Add(Me.LblTxtCantidad)
        Me.Controls.Add(Me.TxtCantidad)
        Me.Controls.Add(Me.LblTxtSuma)
        Me.Controls.Add(Me.TxtSuma)
        Me.Controls.Add(Me.DGVUbicaciones)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.ButtonSalir)
        Me.Name = "FormEPresupuestoUbicaciones"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ubicaciones del Area"
        CType(Me.DGVUbicaciones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblTxtObra As System.Windows.Forms.Label
    Friend WithEvents TxtObra As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtCodigoArea As System.Windows.Forms.Label
    Friend WithEvents TxtCodigoArea As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtPartida As System.Windows.Forms.Label
    Friend WithEvents TxtPartida As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtGrupoUbic As System.Windows.Forms.Label
    Friend WithEvents TxtGrupoUbic As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtCantidad As System.Windows.Forms.Label
    Friend WithEvents TxtCantidad As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtSuma As System.Windows.Forms.Label
    Friend WithEvents TxtSuma As System.Windows.Forms.TextBox
    Friend WithEvents DGVUbicaciones As System.Windows.Forms.DataGridView
    Friend WithEvents GrupoUbic As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ubicacion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonEditar As System.Windows.Forms.Button
    Friend WithEvents ButtonSalir As System.Windows.Forms.Button
End Class
