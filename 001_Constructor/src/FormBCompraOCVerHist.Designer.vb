<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBCompraOCVerHist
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

  'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
  'Se puede modificar usando el Diseñador de Windows Forms.  
  'No lo modifique con el editor de código.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Me.DGVRecursos = New System.Windows.Forms.DataGridView()
    Me.Obra = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.IdODetalle = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.FEmision = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.TipoDoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.NroDoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.Proveedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.UniEmbalaje = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.IdRec = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.Cantidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.Precio = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.SubTot = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.PictureBox2 = New System.Windows.Forms.PictureBox()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.PictureBox1 = New System.Windows.Forms.PictureBox()
    Me.PictureBox3 = New System.Windows.Forms.PictureBox()
    CType(Me.DGVRecursos, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'DGVRecursos
    '
    Me.DGVRecursos.AllowUserToAddRows = False
    Me.DGVRecursos.AllowUserToDeleteRows = False
    Me.DGVRecursos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.DGVRecursos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
    Me.DGVRecursos.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
    Me.DGVRecursos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.DGVRecursos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.DGVRecursos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Obra, Me.IdODetalle, Me.FEmision, Me.TipoDoc, Me.NroDoc, Me.Proveedor, Me.UniEmbalaje, Me.IdRec, Me.Cantidad, Me.Precio, Me.SubTot, Me.Nombre})
    Me.DGVRecursos.Location = New System.Drawing.Point(3, 65)
    Me.DGVRecursos.Name = "DGVRecursos"
    Me.DGVRecursos.ReadOnly = True
    Me.DGVRecursos.RowHeadersWidth = 11
    Me.DGVRecursos.Size = New System.Drawing.Size(1017, 326)
    Me.DGVRecursos.TabIndex = 13
    '
    'Obra
    '
    Me.Obra.DataPropertyName = "Obra"
    Me.Obra.HeaderText = "Obra"
    Me.Obra.Name = "Obra"
    Me.Obra.ReadOnly = True
    '
    'IdODetalle
    '
    Me.IdODetalle.DataPropertyName = "IdODetalle"
    Me.IdODetalle.HeaderText = "IdODetalle"
    Me.IdODetalle.Name = "IdODetalle"
    Me.IdODetalle.ReadOnly = True
    Me.IdODetalle.Visible = False
    '
    'FEmision
    '
    Me.FEmision.DataPropertyName = "FEmision"
    Me.FEmision.HeaderText = "FEmision"
    Me.FEmision.Name = "FEmision"
    Me.FEmision.ReadOnly = True
    '
    'TipoDoc
    '
    Me.TipoDoc.DataPropertyName = "TipoDoc"
    Me.TipoDoc.HeaderText = "Tipo Doc."
    Me.TipoDoc.Name = "TipoDoc"
    Me.TipoDoc.ReadOnly = True
    '
    'NroDoc
    '
    Me.NroDoc.DataPropertyName = "NroDoc"
    Me.NroDoc.HeaderText = "Nro. Doc"
    Me.NroDoc.Name = "NroDoc"
    Me.NroDoc.ReadOnly = True
    '
    'Proveedor
    '
    Me.Proveedor.DataPropertyName = "Proveedor"
    Me.Proveedor.HeaderText = "Proveedor"
    Me.Proveedor.Name = "Proveedor"
    Me.Proveedor.ReadOnly = True
    '
    'UniEmbalaje
    '
    Me.UniEmbalaje.DataPropertyName = "UniEmbalaje"
    Me.UniEmbalaje.HeaderText = "U.Emb."
    Me.UniEmbalaje.Name = "UniEmbalaje"
    Me.UniEmbalaje.ReadOnly = True
    '
    'IdRec
    '
    Me.IdRec.DataPropertyName = "IdRec"
    Me.IdRec.HeaderText = "Codigo"
    Me.IdRec.Name = "IdRec"
    Me.IdRec.ReadOnly = True
    Me.IdRec.Visible = False
    '
    'Cantidad
    '
    Me.Cantidad.DataPropertyName = "Cantidad"
    DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
    DataGridViewCellStyle26.Format = "N2"
    Me.Cantidad.DefaultCellStyle = DataGridViewCellStyle26
    Me.Cantidad.HeaderText = "Cantidad"
    Me.Cantidad.Name = "Cantidad"
    Me.Cantidad.ReadOnly = True
    '
    'Precio
    '
    Me.Precio.DataPropertyName = "Precio"
    DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
    DataGridViewCellStyle27.Format = "N4"
    Me.Precio.DefaultCellStyle = DataGridViewCellStyle27
    Me.Precio.HeaderText = "Precio"
    Me.Precio.Name = "Precio"
    Me.Precio.ReadOnly = True
    '
    'SubTot
    '
    Me.SubTot.DataPropertyName = "SubTot"
    DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
    DataGridViewCellStyle28.Format = "N2"
    Me.SubTot.DefaultCellStyle = DataGridViewCellStyle28
    Me.SubTot.HeaderText = "SubTotal"
    Me.SubTot.Name = "SubTot"
    Me.SubTot.ReadOnly = True
    '
    'Nombre
    '
    Me.Nombre.DataPropertyName = "Nombre"
    Me.Nombre.HeaderText = "Nombre"
    Me.Nombre.Name = "Nombre"
    Me.Nombre.ReadOnly = True
    Me.Nombre.Visible = False
    '
    'PictureBox2
    '
    Me.PictureBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.PictureBox2.BackColor = System.Drawing.Color.PowderBlue
    Me.PictureBox2.Location = New System.Drawing.Point(-8, -3)
    Me.PictureBox2.Name = "PictureBox2"
    Me.PictureBox2.Size = New System.Drawing.Size(1028, 36)
    Me.PictureBox2.TabIndex = 321
    Me.PictureBox2.TabStop = False
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.BackColor = System.Drawing.Color.PowderBlue
    Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
    Me.Label1.Location = New System.Drawing.Point(478, 3)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(327, 23)
    Me.Label1.TabIndex = 322
    Me.Label1.Text = "Historial de Documentos de Compra"
    '
    'PictureBox1
    '
    Me.PictureBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.PictureBox1.BackColor = System.Drawing.Color.PowderBlue
    Me.PictureBox1.Location = New System.Drawing.Point(-3, 392)
    Me.PictureBox1.Name = "PictureBox1"
    Me.PictureBox1.Size = New System.Drawing.Size(1023, 36)
    Me.PictureBox1.TabIndex = 323
    Me.PictureBox1.TabStop = False
    '
    'PictureBox3
    '
    Me.PictureBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.PictureBox3.BackColor = System.Drawing.Color.Silver
    Me.PictureBox3.Location = New System.Drawing.Point(-3, 32)
    Me.PictureBox3.Name = "PictureBox3"
    Me.PictureBox3.Size = New System.Drawing.Size(1023, 31)
    Me.PictureBox3.TabIndex = 324
    Me.PictureBox3.TabStop = False
    '
    'FormBCompraOCVerHist
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(1020, 428)
    Me.Controls.Add(Me.PictureBox3)
    Me.Controls.Add(Me.PictureBox1)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.PictureBox2)
    Me.Controls.Add(Me.DGVRecursos)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
    Me.Name = "FormBCompraOCVerHist"
    Me.Text = "Historial OC"
    CType(Me.DGVRecursos, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents DGVRecursos As System.Windows.Forms.DataGridView
  Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
  Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
  Friend WithEvents Obra As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents IdODetalle As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents FEmision As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents TipoDoc As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents NroDoc As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents Proveedor As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents UniEmbalaje As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents IdRec As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents Cantidad As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents Precio As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents SubTot As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
