<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEAvancePptoVerGastosClases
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
        Me.LblTxtClase = New System.Windows.Forms.Label
        Me.TxtClase = New System.Windows.Forms.TextBox
        Me.LblTxtNombreClase = New System.Windows.Forms.Label
        Me.TxtNombreClase = New System.Windows.Forms.TextBox
        Me.LblTxtTotal = New System.Windows.Forms.Label
        Me.TxtTotal = New System.Windows.Forms.TextBox
        Me.DGVBuscar = New System.Windows.Forms.DataGridView
        Me.IdDetalle = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdCabeza = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TipoDoc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NroDoc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FechaDoc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdRec = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SubTot = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Notas = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ButtonDoc = New System.Windows.Forms.Button
        Me.ButtonSalir = New System.Windows.Forms.Button
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.LblTxtObra.AutoSize = True
        Me.LblTxtObra.Location = New System.Drawing.Point(12, 15)
        Me.LblTxtObra.Name = "LblTxtObra"
        Me.LblTxtObra.Text = "Obra"
        Me.TxtObra.Location = New System.Drawing.Point(142, 12)
        Me.TxtObra.Name = "TxtObra"
        Me.TxtObra.Size = New System.Drawing.Size(120, 20)
        Me.LblTxtClase.AutoSize = True
        Me.LblTxtClase.Location = New System.Drawing.Point(12, 41)
        Me.LblTxtClase.Name = "LblTxtClase"
        Me.LblTxtClase.Text = "Clase"
        Me.TxtClase.Location = New System.Drawing.Point(142, 38)
        Me.TxtClase.Name = "TxtClase"
        Me.TxtClase.Size = New System.Drawing.Size(120, 20)
        Me.LblTxtNombreClase.AutoSize = True
        Me.LblTxtNombreClase.Location = New System.Drawing.Point(12, 67)
        Me.LblTxtNombreClase.Name = "LblTxtNombreClase"
        Me.LblTxtNombreClase.Text = "Nombre Clase"
        Me.TxtNombreClase.Location = New System.Drawing.Point(142, 64)
        Me.TxtNombreClase.Name = "TxtNombreClase"
        Me.TxtNombreClase.Size = New System.Drawing.Size(300, 20)
        Me.LblTxtTotal.AutoSize = True
        Me.LblTxtTotal.Location = New System.Drawing.Point(12, 93)
        Me.LblTxtTotal.Name = "LblTxtTotal"
        Me.LblTxtTotal.Text = "Total"
        Me.TxtTotal.Location = New System.Drawing.Point(142, 90)
        Me.TxtTotal.Name = "TxtTotal"
        Me.TxtTotal.Size = New System.Drawing.Size(150, 20)
        Me.IdDetalle.DataPropertyName = "IdDetalle"
        Me.IdDetalle.HeaderText = ""
        Me.IdDetalle.Name = "IdDetalle"
        Me.IdDetalle.Visible = False
        Me.IdCabeza.DataPropertyName = "IdCabeza"
        Me.IdCabeza.HeaderText = ""
        Me.IdCabeza.Name = "IdCabeza"
        Me.IdCabeza.Visible = False
        Me.TipoDoc.DataPropertyName = "TipoDoc"
        Me.TipoDoc.HeaderText = "Tipo Doc"
        Me.TipoDoc.Name = "TipoDoc"
        Me.NroDoc.DataPropertyName = "NroDoc"
        Me.NroDoc.HeaderText = "Nº Doc"
        Me.NroDoc.Name = "NroDoc"
        Me.FechaDoc.DataPropertyName = "FechaDoc"
        Me.FechaDoc.HeaderText = "Fecha"
        Me.FechaDoc.Name = "FechaDoc"
        Me.IdRec.DataPropertyName = "IdRec"
        Me.IdRec.HeaderText = "Recurso"
        Me.IdRec.Name = "IdRec"
        Me.Nombre.DataPropertyName = "Nombre"
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.Name = "Nombre"
        Me.SubTot.DataPropertyName = "SubTot"
        Me.SubTot.HeaderText = "Total"
        Me.SubTot.Name = "SubTot"
        Me.Notas.DataPropertyName = "Notas"
        Me.Notas.HeaderText = "Notas"
        Me.Notas.Name = "Notas"
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdDetalle, Me.IdCabeza, Me.TipoDoc, Me.NroDoc, Me.FechaDoc, Me.IdRec, Me.Nombre, Me.SubTot, Me.Notas})
        Me.DGVBuscar.Location = New System.Drawing.Point(12, 122)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.Size = New System.Drawing.Size(680, 300)
        Me.DGVBuscar.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonDoc.Location = New System.Drawing.Point(12, 430)
        Me.ButtonDoc.Name = "ButtonDoc"
        Me.ButtonDoc.Size = New System.Drawing.Size(90, 28)
        Me.ButtonDoc.Text = "Ver Documento"
        Me.ButtonDoc.UseVisualStyleBackColor = True
        Me.ButtonDoc.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonSalir.Location = New System.Drawing.Point(108, 430)
        Me.ButtonSalir.Name = "ButtonSalir"
        Me.ButtonSalir.Size = New System.Drawing.Size(90, 28)
        Me.ButtonSalir.Text = "Salir"
        Me.ButtonSalir.UseVisualStyleBackColor = True
        Me.ButtonSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(720, 480)
        Me.Controls.Add(Me.LblTxtObra)
        Me.Controls.Add(Me.TxtObra)
        Me.Controls.Add(Me.LblTxtClase)
        Me.Controls.Add(Me.TxtClase)
        Me.Controls.Add(Me.LblTxtNombreClase)
        Me.Controls.Add(Me.TxtNombreClase)
        Me.Controls.Add(Me.LblTxtTotal)
        Me.Controls.Add(Me.TxtTotal)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.ButtonDoc)
        Me.Controls.Add(Me.ButtonSalir)
        Me.Name = "FormEAvancePptoVerGastosClases"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gastos de la Clase"
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblTxtObra As System.Windows.Forms.Label
    Friend WithEvents TxtObra As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtClase As System.Windows.Forms.Label
    Friend WithEvents TxtClase As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtNombreClase As System.Windows.Forms.Label
    Friend WithEvents TxtNombreClase As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtTotal As System.Windows.Forms.Label
    Friend WithEvents TxtTotal As System.Windows.Forms.TextBox
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents IdDetalle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdCabeza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NroDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubTot As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Notas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonDoc As System.Windows.Forms.Button
    Friend WithEvents ButtonSalir As System.Windows.Forms.Button
End Class
