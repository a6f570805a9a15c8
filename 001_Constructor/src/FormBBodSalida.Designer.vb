<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBBodSalida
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
        Me.DTPHasta = New System.Windows.Forms.DateTimePicker
        Me.DTPDesde = New System.Windows.Forms.DateTimePicker
        Me.ComboEstadoAprobado = New System.Windows.Forms.ComboBox
        Me.ComboEstado = New System.Windows.Forms.ComboBox
        Me.ButtonSeleccionar = New System.Windows.Forms.Button
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.LblTipoBod = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.ButtonImprimir = New System.Windows.Forms.Button
        Me.ButtonNuevo = New System.Windows.Forms.Button
        Me.ButtonBuscar = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.LabelObra = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtObra = New System.Windows.Forms.TextBox
        Me.TxtRecibe = New System.Windows.Forms.TextBox
        Me.TxtDigita = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.ButtonEditar = New System.Windows.Forms.Button
        Me.DGVBuscar = New System.Windows.Forms.DataGridView
        Me.IdBCabeza = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Obra = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TipoBod = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdRecibe = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ObraDestino = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NroBodObra = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FEmision = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Notas = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Digita = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Recibe = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Estado = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EstadoAprobado = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxtNroBodObra = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.TxtNotas = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DTPHasta
        '
        Me.DTPHasta.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPHasta.Location = New System.Drawing.Point(78, 120)
        Me.DTPHasta.Name = "DTPHasta"
        Me.DTPHasta.Size = New System.Drawing.Size(130, 20)
        Me.DTPHasta.TabIndex = 1
        '
        'DTPDesde
        '
        Me.DTPDesde.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPDesde.Location = New System.Drawing.Point(78, 96)
        Me.DTPDesde.Name = "DTPDesde"
        Me.DTPDesde.Size = New System.Drawing.Size(130, 20)
        Me.DTPDesde.TabIndex = 0
        '
        'ComboEstadoAprobado
        '
        Me.ComboEstadoAprobado.FormattingEnabled = True
        Me.ComboEstadoAprobado.Location = New System.Drawing.Point(78, 267)
        Me.ComboEstadoAprobado.Name = "ComboEstadoAprobado"
        Me.ComboEstadoAprobado.Size = New System.Drawing.Size(130, 21)
        Me.ComboEstadoAprobado.TabIndex = 6
        '
        'ComboEstado
        '
        Me.ComboEstado.FormattingEnabled = True
        Me.ComboEstado.Location = New System.Drawing.Point(78, 242)
        Me.ComboEstado.Name = "ComboEstado"
        Me.ComboEstado.Size = New System.Drawing.Size(130, 21)
        Me.ComboEstado.TabIndex = 5
        '
        'ButtonSeleccionar
        '
        Me.ButtonSeleccionar.Location = New System.Drawing.Point(985, 47)
        Me.ButtonSeleccionar.Name = "ButtonSeleccionar"
        Me.ButtonSeleccionar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonSeleccionar.TabIndex = 10
        Me.ButtonSeleccionar.Text = "Seleccionar"
        Me.ButtonSeleccionar.UseVisualStyleBackColor = True
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox4.Location = New System.Drawing.Point(-1, 394)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1203, 32)
        Me.PictureBox4.TabIndex = 156
        Me.PictureBox4.TabStop = False
        '
        'LblTipoBod
        '
        Me.LblTipoBod.AutoSize = True
        Me.LblTipoBod.BackColor = System.Drawing.Color.PowderBlue
        Me.LblTipoBod.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTipoBod.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblTipoBod.Location = New System.Drawing.Point(374, 9)
        Me.LblTipoBod.Name = "LblTipoBod"
        Me.LblTipoBod.Size = New System.Drawing.Size(316, 23)
        Me.LblTipoBod.TabIndex = 154
        Me.LblTipoBod.Text = "Movimientos de Bodega Busqueda"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox2.Location = New System.Drawing.Point(-1, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1141, 45)
        Me.PictureBox2.TabIndex = 153
        Me.PictureBox2.TabStop = False
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(113, 49)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(83, 23)
        Me.ButtonImprimir.TabIndex = 144
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(24, 49)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(83, 23)
        Me.ButtonNuevo.TabIndex = 142
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonBuscar
        '
        Me.ButtonBuscar.Location = New System.Drawing.Point(69, 335)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonBuscar.TabIndex = 7
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(11, 100)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 13)
        Me.Label6.TabIndex = 151
        Me.Label6.Text = "Desde"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(11, 124)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 13)
        Me.Label3.TabIndex = 152
        Me.Label3.Text = "Hasta"
        '
        'LabelObra
        '
        Me.LabelObra.AutoSize = True
        Me.LabelObra.Location = New System.Drawing.Point(11, 294)
        Me.LabelObra.Name = "LabelObra"
        Me.LabelObra.Size = New System.Drawing.Size(30, 13)
        Me.LabelObra.TabIndex = 150
        Me.LabelObra.Text = "Obra"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(11, 271)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 13)
        Me.Label7.TabIndex = 149
        Me.Label7.Text = "Aprobado"
        '
        'TxtObra
        '
        Me.TxtObra.Location = New System.Drawing.Point(78, 293)
        Me.TxtObra.Name = "TxtObra"
        Me.TxtObra.ReadOnly = True
        Me.TxtObra.Size = New System.Drawing.Size(130, 20)
        Me.TxtObra.TabIndex = 132
        Me.TxtObra.TabStop = False
        '
        'TxtRecibe
        '
        Me.TxtRecibe.Location = New System.Drawing.Point(78, 219)
        Me.TxtRecibe.Name = "TxtRecibe"
        Me.TxtRecibe.Size = New System.Drawing.Size(130, 20)
        Me.TxtRecibe.TabIndex = 4
        '
        'TxtDigita
        '
        Me.TxtDigita.Location = New System.Drawing.Point(78, 196)
        Me.TxtDigita.Name = "TxtDigita"
        Me.TxtDigita.Size = New System.Drawing.Size(130, 20)
        Me.TxtDigita.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(11, 223)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(41, 13)
        Me.Label8.TabIndex = 147
        Me.Label8.Text = "Recibe"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(11, 246)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 148
        Me.Label4.Text = "Estado"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(11, 199)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, 13)
        Me.Label2.TabIndex = 146
        Me.Label2.Text = "Digita"
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(3, 81)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(219, 277)
        Me.PictureBox1.TabIndex = 145
        Me.PictureBox1.TabStop = False
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(848, 47)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonEditar.TabIndex = 9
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
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdBCabeza, Me.Obra, Me.TipoBod, Me.IdRecibe, Me.ObraDestino, Me.NroBodObra, Me.FEmision, Me.Notas, Me.Digita, Me.Recibe, Me.Estado, Me.EstadoAprobado})
        Me.DGVBuscar.Location = New System.Drawing.Point(228, 81)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.RowHeadersWidth = 10
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.Size = New System.Drawing.Size(893, 291)
        Me.DGVBuscar.TabIndex = 8
        '
        'IdBCabeza
        '
        Me.IdBCabeza.DataPropertyName = "IdBCabeza"
        Me.IdBCabeza.HeaderText = "IdBCabeza"
        Me.IdBCabeza.Name = "IdBCabeza"
        Me.IdBCabeza.ReadOnly = True
        Me.IdBCabeza.Visible = False
        '
        'Obra
        '
        Me.Obra.DataPropertyName = "Obra"
        Me.Obra.HeaderText = "Obra"
        Me.Obra.Name = "Obra"
        Me.Obra.ReadOnly = True
        Me.Obra.Visible = False
        '
        'TipoBod
        '
        Me.TipoBod.DataPropertyName = "TipoBod"
        Me.TipoBod.HeaderText = "TipoBod"
        Me.TipoBod.Name = "TipoBod"
        Me.TipoBod.ReadOnly = True
        Me.TipoBod.Visible = False
        '
        'IdRecibe
        '
        Me.IdRecibe.DataPropertyName = "IdRecibe"
        Me.IdRecibe.HeaderText = "IdRecibe"
        Me.IdRecibe.Name = "IdRecibe"
        Me.IdRecibe.ReadOnly = True
        Me.IdRecibe.Visible = False
        '
        'ObraDestino
        '
        Me.ObraDestino.DataPropertyName = "ObraDestino"
        Me.ObraDestino.HeaderText = "ObraDestino"
        Me.ObraDestino.Name = "ObraDestino"
        Me.ObraDestino.ReadOnly = True
        Me.ObraDestino.Visible = False
        '
        'NroBodObra
        '
        Me.NroBodObra.DataPropertyName = "NroBodObra"
        Me.NroBodObra.HeaderText = "Numero"
        Me.NroBodObra.Name = "NroBodObra"
        Me.NroBodObra.ReadOnly = True
        Me.NroBodObra.Width = 70
        '
        'FEmision
        '
        Me.FEmision.DataPropertyName = "FEmision"
        Me.FEmision.HeaderText = "F.Emision"
        Me.FEmision.Name = "FEmision"
        Me.FEmision.ReadOnly = True
        Me.FEmision.Width = 90
        '
        'Notas
        '
        Me.Notas.DataPropertyName = "Notas"
        Me.Notas.HeaderText = "Notas"
        Me.Notas.Name = "Notas"
        Me.Notas.ReadOnly = True
        Me.Notas.Width = 200
        '
        'Digita
        '
        Me.Digita.DataPropertyName = "Digita"
        Me.Digita.HeaderText = "Digita"
        Me.Digita.Name = "Digita"
        Me.Digita.ReadOnly = True
        '
        'Recibe
        '
        Me.Recibe.DataPropertyName = "Recibe"
        Me.Recibe.HeaderText = "Recibe"
        Me.Recibe.Name = "Recibe"
        Me.Recibe.ReadOnly = True
        Me.Recibe.Width = 190
        '
        'Estado
        '
        Me.Estado.DataPropertyName = "Estado"
        Me.Estado.HeaderText = "Estado"
        Me.Estado.Name = "Estado"
        Me.Estado.ReadOnly = True
        Me.Estado.Width = 90
        '
        'EstadoAprobado
        '
        Me.EstadoAprobado.DataPropertyName = "EstadoAprobado"
        Me.EstadoAprobado.HeaderText = "Aprobado"
        Me.EstadoAprobado.Name = "EstadoAprobado"
        Me.EstadoAprobado.ReadOnly = True
        Me.EstadoAprobado.Width = 90
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-1, 44)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1141, 31)
        Me.PictureBox3.TabIndex = 155
        Me.PictureBox3.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.PowderBlue
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(752, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(316, 23)
        Me.Label1.TabIndex = 157
        Me.Label1.Text = "Movimientos de Bodega Busqueda"
        '
        'TxtNroBodObra
        '
        Me.TxtNroBodObra.Location = New System.Drawing.Point(78, 146)
        Me.TxtNroBodObra.Name = "TxtNroBodObra"
        Me.TxtNroBodObra.Size = New System.Drawing.Size(130, 20)
        Me.TxtNroBodObra.TabIndex = 2
        Me.TxtNroBodObra.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(11, 149)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(44, 13)
        Me.Label9.TabIndex = 159
        Me.Label9.Text = "Numero"
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(1083, 9)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 11
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'TxtNotas
        '
        Me.TxtNotas.Location = New System.Drawing.Point(78, 170)
        Me.TxtNotas.Name = "TxtNotas"
        Me.TxtNotas.Size = New System.Drawing.Size(130, 20)
        Me.TxtNotas.TabIndex = 160
        Me.TxtNotas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(11, 173)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(35, 13)
        Me.Label10.TabIndex = 161
        Me.Label10.Text = "Notas"
        '
        'FormBBodSalida
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1129, 425)
        Me.Controls.Add(Me.TxtNotas)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.TxtNroBodObra)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DTPHasta)
        Me.Controls.Add(Me.DTPDesde)
        Me.Controls.Add(Me.ComboEstadoAprobado)
        Me.Controls.Add(Me.ComboEstado)
        Me.Controls.Add(Me.ButtonSeleccionar)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.LblTipoBod)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonBuscar)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.LabelObra)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TxtObra)
        Me.Controls.Add(Me.TxtRecibe)
        Me.Controls.Add(Me.TxtDigita)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.PictureBox3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormBBodSalida"
        Me.Text = "Movimientos de Bodega"
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DTPHasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPDesde As System.Windows.Forms.DateTimePicker
    Friend WithEvents ComboEstadoAprobado As System.Windows.Forms.ComboBox
    Friend WithEvents ComboEstado As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonSeleccionar As System.Windows.Forms.Button
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents LblTipoBod As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonImprimir As System.Windows.Forms.Button
    Friend WithEvents ButtonNuevo As System.Windows.Forms.Button
    Friend WithEvents ButtonBuscar As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LabelObra As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtObra As System.Windows.Forms.TextBox
    Friend WithEvents TxtRecibe As System.Windows.Forms.TextBox
    Friend WithEvents TxtDigita As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonEditar As System.Windows.Forms.Button
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtNroBodObra As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents IdBCabeza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Obra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoBod As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdRecibe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ObraDestino As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NroBodObra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FEmision As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Notas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Digita As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Recibe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Estado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EstadoAprobado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TxtNotas As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
End Class
