<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBRecursosMult3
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
        Me.TxtIdRec = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtNombre = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtBodega = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtComentario = New System.Windows.Forms.TextBox
        Me.LabelArea = New System.Windows.Forms.Label
        Me.TxtCodigoArea = New System.Windows.Forms.TextBox
        Me.LabelPartida = New System.Windows.Forms.Label
        Me.TxtPartida = New System.Windows.Forms.TextBox
        Me.LabelIdDet = New System.Windows.Forms.Label
        Me.TxtIdDet = New System.Windows.Forms.TextBox
        Me.ButtonBuscar = New System.Windows.Forms.Button
        Me.ButtonAyudaBodega = New System.Windows.Forms.Button
        Me.ButtonAyudaAreaPartida = New System.Windows.Forms.Button
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.ButtonSalir = New System.Windows.Forms.Button
        Me.DGVBuscar = New System.Windows.Forms.DataGridView
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Recurso"
        '
        'TxtIdRec
        '
        Me.TxtIdRec.Location = New System.Drawing.Point(122, 12)
        Me.TxtIdRec.Name = "TxtIdRec"
        Me.TxtIdRec.Size = New System.Drawing.Size(305, 20)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(442, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Nombre"
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(552, 12)
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.Size = New System.Drawing.Size(305, 20)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 43)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Bodega"
        '
        'TxtBodega
        '
        Me.TxtBodega.Location = New System.Drawing.Point(122, 40)
        Me.TxtBodega.Name = "TxtBodega"
        Me.TxtBodega.Size = New System.Drawing.Size(305, 20)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(442, 43)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Comentario"
        '
        'TxtComentario
        '
        Me.TxtComentario.Location = New System.Drawing.Point(552, 40)
        Me.TxtComentario.Name = "TxtComentario"
        Me.TxtComentario.Size = New System.Drawing.Size(305, 20)
        '
        'LabelArea
        '
        Me.LabelArea.AutoSize = True
        Me.LabelArea.Location = New System.Drawing.Point(12, 71)
        Me.LabelArea.Name = "LabelArea"
        Me.LabelArea.Text = "Area"
        '
        'TxtCodigoArea
        '
        Me.TxtCodigoArea.Location = New System.Drawing.Point(122, 68)
        Me.TxtCodigoArea.Name = "TxtCodigoArea"
        Me.TxtCodigoArea.Size = New System.Drawing.Size(305, 20)
        '
        'LabelPartida
        '
        Me.LabelPartida.AutoSize = True
        Me.LabelPartida.Location = New System.Drawing.Point(442, 71)
        Me.LabelPartida.Name = "LabelPartida"
        Me.LabelPartida.Text = "Partida"
        '
        'TxtPartida
        '
        Me.TxtPartida.Location = New System.Drawing.Point(552, 68)
        Me.TxtPartida.Name = "TxtPartida"
        Me.TxtPartida.Size = New System.Drawing.Size(305, 20)
        '
        'LabelIdDet
        '
        Me.LabelIdDet.AutoSize = True
        Me.LabelIdDet.Location = New System.Drawing.Point(12, 99)
        Me.LabelIdDet.Name = "LabelIdDet"
        Me.LabelIdDet.Text = "Id partida"
        '
        'TxtIdDet
        '
        Me.TxtIdDet.Location = New System.Drawing.Point(122, 96)
        Me.TxtIdDet.Name = "TxtIdDet"
        Me.TxtIdDet.Size = New System.Drawing.Size(305, 20)
        '
        'ButtonBuscar
        '
        Me.ButtonBuscar.Location = New System.Drawing.Point(12, 128)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(95, 25)
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        '
        'ButtonAyudaBodega
        '
        Me.ButtonAyudaBodega.Location = New System.Drawing.Point(112, 128)
        Me.ButtonAyudaBodega.Name = "ButtonAyudaBodega"
        Me.ButtonAyudaBodega.Size = New System.Drawing.Size(95, 25)
        Me.ButtonAyudaBodega.Text = "Bodega..."
        Me.ButtonAyudaBodega.UseVisualStyleBackColor = True
        '
        'ButtonAyudaAreaPartida
        '
        Me.ButtonAyudaAreaPartida.Location = New System.Drawing.Point(212, 128)
        Me.ButtonAyudaAreaPartida.Name = "ButtonAyudaAreaPartida"
        Me.ButtonAyudaAreaPartida.Size = New System.Drawing.Size(95, 25)
        Me.ButtonAyudaAreaPartida.Text = "Area/Partida..."
        Me.ButtonAyudaAreaPartida.UseVisualStyleBackColor = True
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Location = New System.Drawing.Point(312, 128)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(95, 25)
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'ButtonSalir
        '
        Me.ButtonSalir.Location = New System.Drawing.Point(412, 128)
        Me.ButtonSalir.Name = "ButtonSalir"
        Me.ButtonSalir.Size = New System.Drawing.Size(95, 25)
        Me.ButtonSalir.Text = "Salir"
        Me.ButtonSalir.UseVisualStyleBackColor = True
        '
        'DGVBuscar
        '
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Location = New System.Drawing.Point(12, 160)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.Size = New System.Drawing.Size(860, 362)
        '
        'FormBRecursosMult3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 580)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtIdRec)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtNombre)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtBodega)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtComentario)
        Me.Controls.Add(Me.LabelArea)
        Me.Controls.Add(Me.TxtCodigoArea)
        Me.Controls.Add(Me.LabelPartida)
        Me.Controls.Add(Me.TxtPartida)
        Me.Controls.Add(Me.LabelIdDet)
        Me.Controls.Add(Me.TxtIdDet)
        Me.Controls.Add(Me.ButtonBuscar)
        Me.Controls.Add(Me.ButtonAyudaBodega)
        Me.Controls.Add(Me.ButtonAyudaAreaPartida)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.ButtonSalir)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Name = "FormBRecursosMult3"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Combustibles en Bodega"
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtIdRec As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtBodega As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtComentario As System.Windows.Forms.TextBox
    Friend WithEvents LabelArea As System.Windows.Forms.Label
    Friend WithEvents TxtCodigoArea As System.Windows.Forms.TextBox
    Friend WithEvents LabelPartida As System.Windows.Forms.Label
    Friend WithEvents TxtPartida As System.Windows.Forms.TextBox
    Friend WithEvents LabelIdDet As System.Windows.Forms.Label
    Friend WithEvents TxtIdDet As System.Windows.Forms.TextBox
    Friend WithEvents ButtonBuscar As System.Windows.Forms.Button
    Friend WithEvents ButtonAyudaBodega As System.Windows.Forms.Button
    Friend WithEvents ButtonAyudaAreaPartida As System.Windows.Forms.Button
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents ButtonSalir As System.Windows.Forms.Button
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
End Class
