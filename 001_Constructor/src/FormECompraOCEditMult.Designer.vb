<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormECompraOCEditMult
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxtIdOCabeza = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtCambio = New System.Windows.Forms.TextBox
        Me.ButtonAgregar = New System.Windows.Forms.Button
        Me.ButtonQuitar = New System.Windows.Forms.Button
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.ButtonSalir = New System.Windows.Forms.Button
        Me.DGVLineas = New System.Windows.Forms.DataGridView
        Me.DGVLineas_IdRec = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGVLineas_Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGVLineas_Unidad = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGVLineas_UniEmbalaje = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGVLineas_Factor = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGVLineas_Cantidad = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGVLineas_Precio = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGVLineas_DescDet = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGVLineas_Notas = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGVLineas_CodArea = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGVLineas_CodPartida = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.DGVLineas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Id OC"
        '
        'TxtIdOCabeza
        '
        Me.TxtIdOCabeza.Location = New System.Drawing.Point(122, 12)
        Me.TxtIdOCabeza.Name = "TxtIdOCabeza"
        Me.TxtIdOCabeza.Size = New System.Drawing.Size(285, 20)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(422, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Cambio"
        '
        'TxtCambio
        '
        Me.TxtCambio.Location = New System.Drawing.Point(532, 12)
        Me.TxtCambio.Name = "TxtCambio"
        Me.TxtCambio.Size = New System.Drawing.Size(285, 20)
        '
        'ButtonAgregar
        '
        Me.ButtonAgregar.Location = New System.Drawing.Point(12, 44)
        Me.ButtonAgregar.Name = "ButtonAgregar"
        Me.ButtonAgregar.Size = New System.Drawing.Size(95, 25)
        Me.ButtonAgregar.Text = "Recurso..."
        Me.ButtonAgregar.UseVisualStyleBackColor = True
        '
        'ButtonQuitar
        '
        Me.ButtonQuitar.Location = New System.Drawing.Point(112, 44)
        Me.ButtonQuitar.Name = "ButtonQuitar"
        Me.ButtonQuitar.Size = New System.Drawing.Size(95, 25)
        Me.ButtonQuitar.Text = "Quitar"
        Me.ButtonQuitar.UseVisualStyleBackColor = True
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Location = New System.Drawing.Point(212, 44)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(95, 25)
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'ButtonSalir
        '
        Me.ButtonSalir.Location = New System.Drawing.Point(312, 44)
        Me.ButtonSalir.Name = "ButtonSalir"
        Me.ButtonSalir.Size = New System.Drawing.Size(95, 25)
        Me.ButtonSalir.Text = "Salir"
        Me.ButtonSalir.UseVisualStyleBackColor = True
        '
        'DGVLineas
        '
        Me.DGVLineas.AllowUserToAddRows = False
        Me.DGVLineas.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVLineas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVLineas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DGVLineas_IdRec, Me.DGVLineas_Nombre, Me.DGVLineas_Unidad, Me.DGVLineas_UniEmbalaje, Me.DGVLineas_Factor, Me.DGVLineas_Cantidad, Me.DGVLineas_Precio, Me.DGVLineas_DescDet, Me.DGVLineas_Notas, Me.DGVLineas_CodArea, Me.DGVLineas_CodPartida})
        Me.DGVLineas.Location = New System.Drawing.Point(12, 76)
        Me.DGVLineas.Name = "DGVLineas"
        Me.DGVLineas.Size = New System.Drawing.Size(820, 346)
        '
        'DGVLineas_IdRec
        '
        Me.DGVLineas_IdRec.DataPropertyName = "IdRec"
        Me.DGVLineas_IdRec.HeaderText = "Recurso"
        Me.DGVLineas_IdRec.Name = "IdRec"
        '
        'DGVLineas_Nombre
        '
        Me.DGVLineas_Nombre.DataPropertyName = "Nombre"
        Me.DGVLineas_Nombre.HeaderText = "Nombre"
        Me.DGVLineas_Nombre.Name = "Nombre"
        '
        'DGVLineas_Unidad
        '
        Me.DGVLineas_Unidad.DataPropertyName = "Unidad"
        Me.DGVLineas_Unidad.HeaderText = "Unidad"
        Me.DGVLineas_Unidad.Name = "Unidad"
        '
        'DGVLineas_UniEmbalaje
        '
        Me.DGVLineas_UniEmbalaje.DataPropertyName = "UniEmbalaje"
        Me.DGVLineas_UniEmbalaje.HeaderText = "Embalaje"
        Me.DGVLineas_UniEmbalaje.Name = "UniEmbalaje"
        '
        'DGVLineas_Factor
        '
        Me.DGVLineas_Factor.DataPropertyName = "Factor"
        Me.DGVLineas_Factor.HeaderText = "Factor"
        Me.DGVLineas_Factor.Name = "Factor"
        '
        'DGVLineas_Cantidad
        '
        Me.DGVLineas_Cantidad.DataPropertyName = "Cantidad"
        Me.DGVLineas_Cantidad.HeaderText = "Cantidad"
        Me.DGVLineas_Cantidad.Name = "Cantidad"
        '
        'DGVLineas_Precio
        '
        Me.DGVLineas_Precio.DataPropertyName = "Precio"
        Me.DGVLineas_Precio.HeaderText = "Precio"
        Me.DGVLineas_Precio.Name = "Precio"
        '
        'DGVLineas_DescDet
        '
        Me.DGVLineas_DescDet.DataPropertyName = "DescDet"
        Me.DGVLineas_DescDet.HeaderText = "Desc%"
        Me.DGVLineas_DescDet.Name = "DescDet"
        '
        'DGVLineas_Notas
        '
        Me.DGVLineas_Notas.DataPropertyName = "Notas"
        Me.DGVLineas_Notas.HeaderText = "Notas"
        Me.DGVLineas_Notas.Name = "Notas"
        '
        'DGVLineas_CodArea
        '
        Me.DGVLineas_CodArea.DataPropertyName = "CodArea"
        Me.DGVLineas_CodArea.HeaderText = "Area"
        Me.DGVLineas_CodArea.Name = "CodArea"
        '
        'DGVLineas_CodPartida
        '
        Me.DGVLineas_CodPartida.DataPropertyName = "CodPartida"
        Me.DGVLineas_CodPartida.HeaderText = "Partida"
        Me.DGVLineas_CodPartida.Name = "CodPartida"
        '
        'FormECompraOCEditMult
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(860, 480)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtIdOCabeza)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtCambio)
        Me.Controls.Add(Me.ButtonAgregar)
        Me.Controls.Add(Me.ButtonQuitar)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.ButtonSalir)
        Me.Controls.Add(Me.DGVLineas)
        Me.Name = "FormECompraOCEditMult"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lineas de Orden de Compra"
        CType(Me.DGVLineas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtIdOCabeza As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtCambio As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAgregar As System.Windows.Forms.Button
    Friend WithEvents ButtonQuitar As System.Windows.Forms.Button
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents ButtonSalir As System.Windows.Forms.Button
    Friend WithEvents DGVLineas As System.Windows.Forms.DataGridView
    Friend WithEvents DGVLineas_IdRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGVLineas_Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGVLineas_Unidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGVLineas_UniEmbalaje As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGVLineas_Factor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGVLineas_Cantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGVLineas_Precio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGVLineas_DescDet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGVLineas_Notas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGVLineas_CodArea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGVLineas_CodPartida As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
