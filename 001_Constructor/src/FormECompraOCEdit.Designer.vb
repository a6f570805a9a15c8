<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormECompraOCEdit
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
        Me.TxtIdODetalle = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtIdOCabeza = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtIdRec = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtNombre = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtUnidad = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TxtUniEmbalaje = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtFactor = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TxtCambio = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TxtCantidad = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TxtPrecio = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.TxtDescDet = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.TxtSubTot = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.TxtNotas = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.TxtEstadoLinea = New System.Windows.Forms.TextBox
        Me.LabelArea = New System.Windows.Forms.Label
        Me.TxtCodArea = New System.Windows.Forms.TextBox
        Me.LabelNomArea = New System.Windows.Forms.Label
        Me.TxtNomArea = New System.Windows.Forms.TextBox
        Me.LabelPartida = New System.Windows.Forms.Label
        Me.TxtCodPartida = New System.Windows.Forms.TextBox
        Me.LabelNomPartida = New System.Windows.Forms.Label
        Me.TxtNomPartida = New System.Windows.Forms.TextBox
        Me.ButtonAyudaRecurso = New System.Windows.Forms.Button
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.ButtonSalir = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Id línea"
        '
        'TxtIdODetalle
        '
        Me.TxtIdODetalle.Location = New System.Drawing.Point(122, 12)
        Me.TxtIdODetalle.Name = "TxtIdODetalle"
        Me.TxtIdODetalle.Size = New System.Drawing.Size(205, 20)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(342, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Id OC"
        '
        'TxtIdOCabeza
        '
        Me.TxtIdOCabeza.Location = New System.Drawing.Point(452, 12)
        Me.TxtIdOCabeza.Name = "TxtIdOCabeza"
        Me.TxtIdOCabeza.Size = New System.Drawing.Size(205, 20)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 43)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Recurso"
        '
        'TxtIdRec
        '
        Me.TxtIdRec.Location = New System.Drawing.Point(122, 40)
        Me.TxtIdRec.Name = "TxtIdRec"
        Me.TxtIdRec.Size = New System.Drawing.Size(205, 20)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(342, 43)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Nombre"
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(452, 40)
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.Size = New System.Drawing.Size(205, 20)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 71)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Unidad"
        '
        'TxtUnidad
        '
        Me.TxtUnidad.Location = New System.Drawing.Point(122, 68)
        Me.TxtUnidad.Name = "TxtUnidad"
        Me.TxtUnidad.Size = New System.Drawing.Size(205, 20)
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(342, 71)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Uni. embalaje"
        '
        'TxtUniEmbalaje
        '
        Me.TxtUniEmbalaje.Location = New System.Drawing.Point(452, 68)
        Me.TxtUniEmbalaje.Name = "TxtUniEmbalaje"
        Me.TxtUniEmbalaje.Size = New System.Drawing.Size(205, 20)
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 99)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Factor"
        '
        'TxtFactor
        '
        Me.TxtFactor.Location = New System.Drawing.Point(122, 96)
        Me.TxtFactor.Name = "TxtFactor"
        Me.TxtFactor.Size = New System.Drawing.Size(205, 20)
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(342, 99)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Cambio"
        '
        'TxtCambio
        '
        Me.TxtCambio.Location = New System.Drawing.Point(452, 96)
        Me.TxtCambio.Name = "TxtCambio"
        Me.TxtCambio.Size = New System.Drawing.Size(205, 20)
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 127)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "Cantidad"
        '
        'TxtCantidad
        '
        Me.TxtCantidad.Location = New System.Drawing.Point(122, 124)
        Me.TxtCantidad.Name = "TxtCantidad"
        Me.TxtCantidad.Size = New System.Drawing.Size(205, 20)
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(342, 127)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "Precio"
        '
        'TxtPrecio
        '
        Me.TxtPrecio.Location = New System.Drawing.Point(452, 124)
        Me.TxtPrecio.Name = "TxtPrecio"
        Me.TxtPrecio.Size = New System.Drawing.Size(205, 20)
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(12, 155)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "Descuento"
        '
        'TxtDescDet
        '
        Me.TxtDescDet.Location = New System.Drawing.Point(122, 152)
        Me.TxtDescDet.Name = "TxtDescDet"
        Me.TxtDescDet.Size = New System.Drawing.Size(205, 20)
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(342, 155)
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "Subtotal"
        '
        'TxtSubTot
        '
        Me.TxtSubTot.Location = New System.Drawing.Point(452, 152)
        Me.TxtSubTot.Name = "TxtSubTot"
        Me.TxtSubTot.Size = New System.Drawing.Size(205, 20)
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(12, 183)
        Me.Label13.Name = "Label13"
        Me.Label13.Text = "Notas"
        '
        'TxtNotas
        '
        Me.TxtNotas.Location = New System.Drawing.Point(122, 180)
        Me.TxtNotas.Name = "TxtNotas"
        Me.TxtNotas.Size = New System.Drawing.Size(205, 20)
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(342, 183)
        Me.Label14.Name = "Label14"
        Me.Label14.Text = "Estado"
        '
        'TxtEstadoLinea
        '
        Me.TxtEstadoLinea.Location = New System.Drawing.Point(452, 180)
        Me.TxtEstadoLinea.Name = "TxtEstadoLinea"
        Me.TxtEstadoLinea.Size = New System.Drawing.Size(205, 20)
        '
        'LabelArea
        '
        Me.LabelArea.AutoSize = True
        Me.LabelArea.Location = New System.Drawing.Point(12, 211)
        Me.LabelArea.Name = "LabelArea"
        Me.LabelArea.Text = "Area"
        '
        'TxtCodArea
        '
        Me.TxtCodArea.Location = New System.Drawing.Point(122, 208)
        Me.TxtCodArea.Name = "TxtCodArea"
        Me.TxtCodArea.Size = New System.Drawing.Size(205, 20)
        '
        'LabelNomArea
        '
        Me.LabelNomArea.AutoSize = True
        Me.LabelNomArea.Location = New System.Drawing.Point(342, 211)
        Me.LabelNomArea.Name = "LabelNomArea"
        Me.LabelNomArea.Text = "Nombre área"
        '
        'TxtNomArea
        '
        Me.TxtNomArea.Location = New System.Drawing.Point(452, 208)
        Me.TxtNomArea.Name = "TxtNomArea"
        Me.TxtNomArea.Size = New System.Drawing.Size(205, 20)
        '
        'LabelPartida
        '
        Me.LabelPartida.AutoSize = True
        Me.LabelPartida.Location = New System.Drawing.Point(12, 239)
        Me.LabelPartida.Name = "LabelPartida"
        Me.LabelPartida.Text = "Partida"
        '
        'TxtCodPartida
        '
        Me.TxtCodPartida.Location = New System.Drawing.Point(122, 236)
        Me.TxtCodPartida.Name = "TxtCodPartida"
        Me.TxtCodPartida.Size = New System.Drawing.Size(205, 20)
        '
        'LabelNomPartida
        '
        Me.LabelNomPartida.AutoSize = True
        Me.LabelNomPartida.Location = New System.Drawing.Point(342, 239)
        Me.LabelNomPartida.Name = "LabelNomPartida"
        Me.LabelNomPartida.Text = "Nombre partida"
        '
        'TxtNomPartida
        '
        Me.TxtNomPartida.Location = New System.Drawing.Point(452, 236)
        Me.TxtNomPartida.Name = "TxtNomPartida"
        Me.TxtNomPartida.Size = New System.Drawing.Size(205, 20)
        '
        'ButtonAyudaRecurso
        '
        Me.ButtonAyudaRecurso.Location = New System.Drawing.Point(12, 268)
        Me.ButtonAyudaRecurso.Name = "ButtonAyudaRecurso"
        Me.ButtonAyudaRecurso.Size = New System.Drawing.Size(95, 25)
        Me.ButtonAyudaRecurso.Text = "Recurso..."
        Me.ButtonAyudaRecurso.UseVisualStyleBackColor = True
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Location = New System.Drawing.Point(112, 268)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(95, 25)
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'ButtonSalir
        '
        Me.ButtonSalir.Location = New System.Drawing.Point(212, 268)
        Me.ButtonSalir.Name = "ButtonSalir"
        Me.ButtonSalir.Size = New System.Drawing.Size(95, 25)
        Me.ButtonSalir.Text = "Salir"
        Me.ButtonSalir.UseVisualStyleBackColor = True
        '
        'FormECompraOCEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(700, 330)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtIdODetalle)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtIdOCabeza)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtIdRec)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtNombre)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TxtUnidad)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TxtUniEmbalaje)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TxtFactor)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TxtCambio)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TxtCantidad)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TxtPrecio)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TxtDescDet)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.TxtSubTot)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.TxtNotas)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.TxtEstadoLinea)
        Me.Controls.Add(Me.LabelArea)
        Me.Controls.Add(Me.TxtCodArea)
        Me.Controls.Add(Me.LabelNomArea)
        Me.Controls.Add(Me.TxtNomArea)
        Me.Controls.Add(Me.LabelPartida)
        Me.Controls.Add(Me.TxtCodPartida)
        Me.Controls.Add(Me.LabelNomPartida)
        Me.Controls.Add(Me.TxtNomPartida)
        Me.Controls.Add(Me.ButtonAyudaRecurso)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.ButtonSalir)
        Me.Name = "FormECompraOCEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Linea de Orden de Compra"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtIdODetalle As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtIdOCabeza As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtIdRec As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtUnidad As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtUniEmbalaje As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtFactor As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtCambio As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtCantidad As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtPrecio As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtDescDet As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TxtSubTot As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TxtNotas As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TxtEstadoLinea As System.Windows.Forms.TextBox
    Friend WithEvents LabelArea As System.Windows.Forms.Label
    Friend WithEvents TxtCodArea As System.Windows.Forms.TextBox
    Friend WithEvents LabelNomArea As System.Windows.Forms.Label
    Friend WithEvents TxtNomArea As System.Windows.Forms.TextBox
    Friend WithEvents LabelPartida As System.Windows.Forms.Label
    Friend WithEvents TxtCodPartida As System.Windows.Forms.TextBox
    Friend WithEvents LabelNomPartida As System.Windows.Forms.Label
    Friend WithEvents TxtNomPartida As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaRecurso As System.Windows.Forms.Button
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents ButtonSalir As System.Windows.Forms.Button
End Class
