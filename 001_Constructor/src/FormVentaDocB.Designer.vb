<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormVentaDocB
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.ComboTipoDoc = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.TxtDescripcion = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TxtNroDoc = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.ComboObra = New System.Windows.Forms.ComboBox
        Me.DTPHasta = New System.Windows.Forms.DateTimePicker
        Me.DTPDesde = New System.Windows.Forms.DateTimePicker
        Me.ComboEstadoAprobado = New System.Windows.Forms.ComboBox
        Me.ComboEstadoDoc = New System.Windows.Forms.ComboBox
        Me.ButtonSeleccionar = New System.Windows.Forms.Button
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.ButtonImprimir = New System.Windows.Forms.Button
        Me.ButtonNuevo = New System.Windows.Forms.Button
        Me.ButtonBuscar = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.LabelObra = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtNombre = New System.Windows.Forms.TextBox
        Me.TxtSolicita = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.ButtonEditar = New System.Windows.Forms.Button
        Me.DGVBuscar = New System.Windows.Forms.DataGridView
        Me.IdCabeza = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Obra = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Tipodoc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NroDoc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Total = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FEmision = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FechaVence = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Descripcion = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EstadoAprobado = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EstadoDoc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Solicita = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Suma = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Pagado = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.rutempresa = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.razonempresa = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.idper = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ComboTipoDoc
        '
        Me.ComboTipoDoc.FormattingEnabled = True
        Me.ComboTipoDoc.Location = New System.Drawing.Point(85, 151)
        Me.ComboTipoDoc.Name = "ComboTipoDoc"
        Me.ComboTipoDoc.Size = New System.Drawing.Size(104, 21)
        Me.ComboTipoDoc.TabIndex = 194
        Me.ComboTipoDoc.UseWaitCursor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(15, 154)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(48, 13)
        Me.Label11.TabIndex = 195
        Me.Label11.Text = "TipoDoc"
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(1053, 10)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 178
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'TxtDescripcion
        '
        Me.TxtDescripcion.Location = New System.Drawing.Point(85, 253)
        Me.TxtDescripcion.Name = "TxtDescripcion"
        Me.TxtDescripcion.Size = New System.Drawing.Size(104, 20)
        Me.TxtDescripcion.TabIndex = 168
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(14, 256)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(63, 13)
        Me.Label10.TabIndex = 193
        Me.Label10.Text = "Descripcion"
        '
        'TxtNroDoc
        '
        Me.TxtNroDoc.Location = New System.Drawing.Point(86, 178)
        Me.TxtNroDoc.Name = "TxtNroDoc"
        Me.TxtNroDoc.Size = New System.Drawing.Size(104, 20)
        Me.TxtNroDoc.TabIndex = 165
        Me.TxtNroDoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(15, 181)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(45, 13)
        Me.Label9.TabIndex = 192
        Me.Label9.Text = "NºDoct."
        '
        'ComboObra
        '
        Me.ComboObra.Enabled = False
        Me.ComboObra.FormattingEnabled = True
        Me.ComboObra.Location = New System.Drawing.Point(86, 330)
        Me.ComboObra.Name = "ComboObra"
        Me.ComboObra.Size = New System.Drawing.Size(104, 21)
        Me.ComboObra.TabIndex = 171
        '
        'DTPHasta
        '
        Me.DTPHasta.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPHasta.Location = New System.Drawing.Point(86, 125)
        Me.DTPHasta.Name = "DTPHasta"
        Me.DTPHasta.Size = New System.Drawing.Size(103, 20)
        Me.DTPHasta.TabIndex = 164
        '
        'DTPDesde
        '
        Me.DTPDesde.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPDesde.Location = New System.Drawing.Point(86, 101)
        Me.DTPDesde.Name = "DTPDesde"
        Me.DTPDesde.Size = New System.Drawing.Size(103, 20)
        Me.DTPDesde.TabIndex = 163
        '
        'ComboEstadoAprobado
        '
        Me.ComboEstadoAprobado.FormattingEnabled = True
        Me.ComboEstadoAprobado.Location = New System.Drawing.Point(86, 303)
        Me.ComboEstadoAprobado.Name = "ComboEstadoAprobado"
        Me.ComboEstadoAprobado.Size = New System.Drawing.Size(103, 21)
        Me.ComboEstadoAprobado.TabIndex = 170
        '
        'ComboEstadoDoc
        '
        Me.ComboEstadoDoc.FormattingEnabled = True
        Me.ComboEstadoDoc.Location = New System.Drawing.Point(86, 279)
        Me.ComboEstadoDoc.Name = "ComboEstadoDoc"
        Me.ComboEstadoDoc.Size = New System.Drawing.Size(103, 21)
        Me.ComboEstadoDoc.TabIndex = 169
        '
        'ButtonSeleccionar
        '
        Me.ButtonSeleccionar.Location = New System.Drawing.Point(990, 48)
        Me.ButtonSeleccionar.Name = "ButtonSeleccionar"
        Me.ButtonSeleccionar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonSeleccionar.TabIndex = 175
        Me.ButtonSeleccionar.Text = "Seleccionar"
        Me.ButtonSeleccionar.UseVisualStyleBackColor = True
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox4.Location = New System.Drawing.Point(-6, 398)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1117, 32)
        Me.PictureBox4.TabIndex = 191
        Me.PictureBox4.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.PowderBlue
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(707, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(297, 23)
        Me.Label1.TabIndex = 189
        Me.Label1.Text = "Documentos de Venta Búsqueda"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox2.Location = New System.Drawing.Point(-6, -1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1117, 45)
        Me.PictureBox2.TabIndex = 187
        Me.PictureBox2.TabStop = False
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(108, 48)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(83, 23)
        Me.ButtonImprimir.TabIndex = 177
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(19, 48)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(83, 23)
        Me.ButtonNuevo.TabIndex = 176
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonBuscar
        '
        Me.ButtonBuscar.Location = New System.Drawing.Point(85, 357)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonBuscar.TabIndex = 172
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(15, 107)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 13)
        Me.Label6.TabIndex = 185
        Me.Label6.Text = "Desde"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 129)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 13)
        Me.Label3.TabIndex = 186
        Me.Label3.Text = "Hasta"
        '
        'LabelObra
        '
        Me.LabelObra.AutoSize = True
        Me.LabelObra.Location = New System.Drawing.Point(16, 333)
        Me.LabelObra.Name = "LabelObra"
        Me.LabelObra.Size = New System.Drawing.Size(30, 13)
        Me.LabelObra.TabIndex = 184
        Me.LabelObra.Text = "Obra"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(15, 306)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 13)
        Me.Label7.TabIndex = 183
        Me.Label7.Text = "Aprobado"
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(86, 227)
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.Size = New System.Drawing.Size(104, 20)
        Me.TxtNombre.TabIndex = 167
        '
        'TxtSolicita
        '
        Me.TxtSolicita.Location = New System.Drawing.Point(86, 204)
        Me.TxtSolicita.Name = "TxtSolicita"
        Me.TxtSolicita.Size = New System.Drawing.Size(104, 20)
        Me.TxtSolicita.TabIndex = 166
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(15, 230)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 13)
        Me.Label8.TabIndex = 181
        Me.Label8.Text = "Proveedor"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(15, 282)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 182
        Me.Label4.Text = "Estado"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 207)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 13)
        Me.Label2.TabIndex = 180
        Me.Label2.Text = "Solicita"
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(7, 77)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(192, 305)
        Me.PictureBox1.TabIndex = 179
        Me.PictureBox1.TabStop = False
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(901, 48)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonEditar.TabIndex = 174
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'DGVBuscar
        '
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.AllowUserToOrderColumns = True
        Me.DGVBuscar.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdCabeza, Me.Obra, Me.Tipodoc, Me.NroDoc, Me.Total, Me.Nombre, Me.FEmision, Me.FechaVence, Me.Descripcion, Me.EstadoAprobado, Me.EstadoDoc, Me.Solicita, Me.Suma, Me.Pagado, Me.rutempresa, Me.razonempresa, Me.idper})
        Me.DGVBuscar.Location = New System.Drawing.Point(205, 77)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.Size = New System.Drawing.Size(893, 315)
        Me.DGVBuscar.TabIndex = 173
        '
        'IdCabeza
        '
        Me.IdCabeza.DataPropertyName = "IdCabeza"
        Me.IdCabeza.HeaderText = "IdCabeza"
        Me.IdCabeza.Name = "IdCabeza"
        Me.IdCabeza.ReadOnly = True
        Me.IdCabeza.Visible = False
        '
        'Obra
        '
        Me.Obra.DataPropertyName = "Obra"
        Me.Obra.HeaderText = "Obra"
        Me.Obra.Name = "Obra"
        Me.Obra.ReadOnly = True
        Me.Obra.Visible = False
        '
        'Tipodoc
        '
        Me.Tipodoc.DataPropertyName = "Tipodoc"
        Me.Tipodoc.HeaderText = "Tipo"
        Me.Tipodoc.Name = "Tipodoc"
        Me.Tipodoc.ReadOnly = True
        '
        'NroDoc
        '
        Me.NroDoc.DataPropertyName = "NroDoc"
        Me.NroDoc.HeaderText = "Numero"
        Me.NroDoc.Name = "NroDoc"
        Me.NroDoc.ReadOnly = True
        Me.NroDoc.Width = 70
        '
        'Total
        '
        Me.Total.DataPropertyName = "Total"
        DataGridViewCellStyle1.Format = "N0"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.Total.DefaultCellStyle = DataGridViewCellStyle1
        Me.Total.HeaderText = "Total"
        Me.Total.Name = "Total"
        Me.Total.ReadOnly = True
        '
        'Nombre
        '
        Me.Nombre.DataPropertyName = "Cliente"
        Me.Nombre.HeaderText = "Cliente"
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        Me.Nombre.Width = 200
        '
        'FEmision
        '
        Me.FEmision.DataPropertyName = "FEmision"
        Me.FEmision.HeaderText = "Emisión Doc."
        Me.FEmision.Name = "FEmision"
        Me.FEmision.ReadOnly = True
        Me.FEmision.Width = 95
        '
        'FechaVence
        '
        Me.FechaVence.DataPropertyName = "FechaVence"
        Me.FechaVence.HeaderText = "Vence"
        Me.FechaVence.Name = "FechaVence"
        Me.FechaVence.ReadOnly = True
        Me.FechaVence.Width = 90
        '
        'Descripcion
        '
        Me.Descripcion.DataPropertyName = "Descripcion"
        Me.Descripcion.HeaderText = "Descripcion"
        Me.Descripcion.Name = "Descripcion"
        Me.Descripcion.ReadOnly = True
        Me.Descripcion.Width = 200
        '
        'EstadoAprobado
        '
        Me.EstadoAprobado.DataPropertyName = "EstadoAprobado"
        Me.EstadoAprobado.HeaderText = "Aprobado"
        Me.EstadoAprobado.Name = "EstadoAprobado"
        Me.EstadoAprobado.ReadOnly = True
        Me.EstadoAprobado.Width = 90
        '
        'EstadoDoc
        '
        Me.EstadoDoc.DataPropertyName = "EstadoDoc"
        Me.EstadoDoc.HeaderText = "Estado"
        Me.EstadoDoc.Name = "EstadoDoc"
        Me.EstadoDoc.ReadOnly = True
        Me.EstadoDoc.Width = 90
        '
        'Solicita
        '
        Me.Solicita.DataPropertyName = "Solicita"
        Me.Solicita.HeaderText = "Solicita"
        Me.Solicita.Name = "Solicita"
        Me.Solicita.ReadOnly = True
        Me.Solicita.Visible = False
        Me.Solicita.Width = 190
        '
        'Suma
        '
        Me.Suma.DataPropertyName = "Suma"
        Me.Suma.HeaderText = "Suma"
        Me.Suma.Name = "Suma"
        Me.Suma.ReadOnly = True
        Me.Suma.Visible = False
        '
        'Pagado
        '
        Me.Pagado.DataPropertyName = "Pagado"
        Me.Pagado.HeaderText = "Pagado"
        Me.Pagado.Name = "Pagado"
        Me.Pagado.ReadOnly = True
        Me.Pagado.Visible = False
        '
        'rutempresa
        '
        Me.rutempresa.DataPropertyName = "rutempresa"
        Me.rutempresa.HeaderText = "rutempresa"
        Me.rutempresa.Name = "rutempresa"
        Me.rutempresa.ReadOnly = True
        Me.rutempresa.Visible = False
        '
        'razonempresa
        '
        Me.razonempresa.DataPropertyName = "razonempresa"
        Me.razonempresa.HeaderText = "razonempresa"
        Me.razonempresa.Name = "razonempresa"
        Me.razonempresa.ReadOnly = True
        Me.razonempresa.Visible = False
        '
        'idper
        '
        Me.idper.DataPropertyName = "idper"
        Me.idper.HeaderText = "idper"
        Me.idper.Name = "idper"
        Me.idper.ReadOnly = True
        Me.idper.Visible = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-6, 43)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1117, 31)
        Me.PictureBox3.TabIndex = 190
        Me.PictureBox3.TabStop = False
        '
        'FormVentaDocB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1101, 424)
        Me.Controls.Add(Me.ComboTipoDoc)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.TxtDescripcion)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TxtNroDoc)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.ComboObra)
        Me.Controls.Add(Me.DTPHasta)
        Me.Controls.Add(Me.DTPDesde)
        Me.Controls.Add(Me.ComboEstadoAprobado)
        Me.Controls.Add(Me.ComboEstadoDoc)
        Me.Controls.Add(Me.ButtonSeleccionar)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonBuscar)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.LabelObra)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TxtNombre)
        Me.Controls.Add(Me.TxtSolicita)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.PictureBox3)
        Me.Name = "FormVentaDocB"
        Me.Text = "Documento de Venta"
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ComboTipoDoc As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents TxtDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtNroDoc As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ComboObra As System.Windows.Forms.ComboBox
    Friend WithEvents DTPHasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPDesde As System.Windows.Forms.DateTimePicker
    Friend WithEvents ComboEstadoAprobado As System.Windows.Forms.ComboBox
    Friend WithEvents ComboEstadoDoc As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonSeleccionar As System.Windows.Forms.Button
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonImprimir As System.Windows.Forms.Button
    Friend WithEvents ButtonNuevo As System.Windows.Forms.Button
    Friend WithEvents ButtonBuscar As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LabelObra As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents TxtSolicita As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonEditar As System.Windows.Forms.Button
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents IdCabeza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Obra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Tipodoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NroDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Total As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FEmision As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaVence As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Descripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EstadoAprobado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EstadoDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Solicita As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Suma As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Pagado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents rutempresa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents razonempresa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idper As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
