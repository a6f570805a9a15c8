<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBTrato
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DTPHasta = New System.Windows.Forms.DateTimePicker()
        Me.DTPDesde = New System.Windows.Forms.DateTimePicker()
        Me.ComboEstadoAprobado = New System.Windows.Forms.ComboBox()
        Me.ComboEstado = New System.Windows.Forms.ComboBox()
        Me.ButtonSeleccionar = New System.Windows.Forms.Button()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ButtonImprimir = New System.Windows.Forms.Button()
        Me.ButtonNuevo = New System.Windows.Forms.Button()
        Me.ButtonBuscar = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LabelObra = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtObra = New System.Windows.Forms.TextBox()
        Me.TxtRecibe = New System.Windows.Forms.TextBox()
        Me.TxtDigita = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ButtonEditar = New System.Windows.Forms.Button()
        Me.DGVBuscar = New System.Windows.Forms.DataGridView()
        Me.IdTCabeza = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Obra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NroTratoObra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FEmision = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Estado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EstadoAprobado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodigoArea = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Partida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombrePartida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdDet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdRec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreRecu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdAnalisis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalUbic = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalPer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalLlss = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FactorLlss = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdRTratos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CuentaContable = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Clasificador = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Digita = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Recibe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoTrato = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.TxtArea = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtPartida = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtRecurso = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.PowderBlue
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(863, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(158, 23)
        Me.Label1.TabIndex = 235
        Me.Label1.Text = "Tratos Busqueda"
        '
        'DTPHasta
        '
        Me.DTPHasta.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPHasta.Location = New System.Drawing.Point(76, 120)
        Me.DTPHasta.Name = "DTPHasta"
        Me.DTPHasta.Size = New System.Drawing.Size(130, 20)
        Me.DTPHasta.TabIndex = 1
        '
        'DTPDesde
        '
        Me.DTPDesde.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPDesde.Location = New System.Drawing.Point(76, 96)
        Me.DTPDesde.Name = "DTPDesde"
        Me.DTPDesde.Size = New System.Drawing.Size(130, 20)
        Me.DTPDesde.TabIndex = 0
        '
        'ComboEstadoAprobado
        '
        Me.ComboEstadoAprobado.FormattingEnabled = True
        Me.ComboEstadoAprobado.Location = New System.Drawing.Point(76, 291)
        Me.ComboEstadoAprobado.Name = "ComboEstadoAprobado"
        Me.ComboEstadoAprobado.Size = New System.Drawing.Size(130, 21)
        Me.ComboEstadoAprobado.TabIndex = 5
        '
        'ComboEstado
        '
        Me.ComboEstado.FormattingEnabled = True
        Me.ComboEstado.Location = New System.Drawing.Point(76, 266)
        Me.ComboEstado.Name = "ComboEstado"
        Me.ComboEstado.Size = New System.Drawing.Size(130, 21)
        Me.ComboEstado.TabIndex = 4
        '
        'ButtonSeleccionar
        '
        Me.ButtonSeleccionar.Location = New System.Drawing.Point(986, 47)
        Me.ButtonSeleccionar.Name = "ButtonSeleccionar"
        Me.ButtonSeleccionar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonSeleccionar.TabIndex = 8
        Me.ButtonSeleccionar.Text = "Seleccionar"
        Me.ButtonSeleccionar.UseVisualStyleBackColor = True
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox4.Location = New System.Drawing.Point(0, 394)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1203, 32)
        Me.PictureBox4.TabIndex = 234
        Me.PictureBox4.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1141, 45)
        Me.PictureBox2.TabIndex = 231
        Me.PictureBox2.TabStop = False
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(114, 49)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(83, 23)
        Me.ButtonImprimir.TabIndex = 11
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(25, 49)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(83, 23)
        Me.ButtonNuevo.TabIndex = 10
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonBuscar
        '
        Me.ButtonBuscar.Location = New System.Drawing.Point(76, 357)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonBuscar.TabIndex = 6
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(9, 100)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 13)
        Me.Label6.TabIndex = 229
        Me.Label6.Text = "Desde"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(9, 124)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 13)
        Me.Label3.TabIndex = 230
        Me.Label3.Text = "Hasta"
        '
        'LabelObra
        '
        Me.LabelObra.AutoSize = True
        Me.LabelObra.Location = New System.Drawing.Point(9, 318)
        Me.LabelObra.Name = "LabelObra"
        Me.LabelObra.Size = New System.Drawing.Size(30, 13)
        Me.LabelObra.TabIndex = 228
        Me.LabelObra.Text = "Obra"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 295)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 13)
        Me.Label7.TabIndex = 227
        Me.Label7.Text = "Aprobado"
        '
        'TxtObra
        '
        Me.TxtObra.Location = New System.Drawing.Point(76, 317)
        Me.TxtObra.Name = "TxtObra"
        Me.TxtObra.ReadOnly = True
        Me.TxtObra.Size = New System.Drawing.Size(130, 20)
        Me.TxtObra.TabIndex = 210
        Me.TxtObra.TabStop = False
        '
        'TxtRecibe
        '
        Me.TxtRecibe.Location = New System.Drawing.Point(76, 243)
        Me.TxtRecibe.Name = "TxtRecibe"
        Me.TxtRecibe.Size = New System.Drawing.Size(130, 20)
        Me.TxtRecibe.TabIndex = 3
        '
        'TxtDigita
        '
        Me.TxtDigita.Location = New System.Drawing.Point(76, 220)
        Me.TxtDigita.Name = "TxtDigita"
        Me.TxtDigita.Size = New System.Drawing.Size(130, 20)
        Me.TxtDigita.TabIndex = 2
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(8, 247)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(41, 13)
        Me.Label8.TabIndex = 225
        Me.Label8.Text = "Recibe"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 270)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 226
        Me.Label4.Text = "Estado"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 223)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, 13)
        Me.Label2.TabIndex = 224
        Me.Label2.Text = "Digita"
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(4, 81)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(219, 256)
        Me.PictureBox1.TabIndex = 223
        Me.PictureBox1.TabStop = False
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(849, 47)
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
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdTCabeza, Me.Obra, Me.NroTratoObra, Me.FEmision, Me.Estado, Me.EstadoAprobado, Me.CodigoArea, Me.Partida, Me.NombrePartida, Me.IdDet, Me.IdRec, Me.NombreRecu, Me.IdAnalisis, Me.TotalUbic, Me.TotalPer, Me.TotalLlss, Me.FactorLlss, Me.IdRTratos, Me.CuentaContable, Me.Clasificador, Me.Digita, Me.Recibe, Me.TipoTrato})
        Me.DGVBuscar.Location = New System.Drawing.Point(229, 76)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.RowHeadersWidth = 10
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.Size = New System.Drawing.Size(893, 315)
        Me.DGVBuscar.TabIndex = 7
        '
        'IdTCabeza
        '
        Me.IdTCabeza.DataPropertyName = "IdTCabeza"
        Me.IdTCabeza.HeaderText = "IdTCabeza"
        Me.IdTCabeza.Name = "IdTCabeza"
        Me.IdTCabeza.ReadOnly = True
        Me.IdTCabeza.Visible = False
        '
        'Obra
        '
        Me.Obra.DataPropertyName = "Obra"
        Me.Obra.HeaderText = "Obra"
        Me.Obra.Name = "Obra"
        Me.Obra.ReadOnly = True
        Me.Obra.Visible = False
        '
        'NroTratoObra
        '
        Me.NroTratoObra.DataPropertyName = "NroTratoObra"
        Me.NroTratoObra.HeaderText = "Numero"
        Me.NroTratoObra.Name = "NroTratoObra"
        Me.NroTratoObra.ReadOnly = True
        Me.NroTratoObra.Width = 70
        '
        'FEmision
        '
        Me.FEmision.DataPropertyName = "FEmision"
        Me.FEmision.HeaderText = "F.Emision"
        Me.FEmision.Name = "FEmision"
        Me.FEmision.ReadOnly = True
        Me.FEmision.Width = 90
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
        'CodigoArea
        '
        Me.CodigoArea.DataPropertyName = "CodigoArea"
        Me.CodigoArea.HeaderText = "Area"
        Me.CodigoArea.Name = "CodigoArea"
        Me.CodigoArea.ReadOnly = True
        '
        'Partida
        '
        Me.Partida.DataPropertyName = "Partida"
        Me.Partida.HeaderText = "Partida"
        Me.Partida.Name = "Partida"
        Me.Partida.ReadOnly = True
        Me.Partida.Visible = False
        '
        'NombrePartida
        '
        Me.NombrePartida.DataPropertyName = "NombrePartida"
        Me.NombrePartida.HeaderText = "NombrePartida"
        Me.NombrePartida.Name = "NombrePartida"
        Me.NombrePartida.ReadOnly = True
        Me.NombrePartida.Width = 200
        '
        'IdDet
        '
        Me.IdDet.DataPropertyName = "IdDet"
        Me.IdDet.HeaderText = "IdDet"
        Me.IdDet.Name = "IdDet"
        Me.IdDet.ReadOnly = True
        Me.IdDet.Visible = False
        '
        'IdRec
        '
        Me.IdRec.DataPropertyName = "IdRec"
        Me.IdRec.HeaderText = "Codigo Rec."
        Me.IdRec.Name = "IdRec"
        Me.IdRec.ReadOnly = True
        Me.IdRec.Visible = False
        '
        'NombreRecu
        '
        Me.NombreRecu.DataPropertyName = "NombreRecu"
        Me.NombreRecu.HeaderText = "NombreRecu"
        Me.NombreRecu.Name = "NombreRecu"
        Me.NombreRecu.ReadOnly = True
        Me.NombreRecu.Width = 200
        '
        'IdAnalisis
        '
        Me.IdAnalisis.DataPropertyName = "IdAnalisis"
        Me.IdAnalisis.HeaderText = "IdAnalisis"
        Me.IdAnalisis.Name = "IdAnalisis"
        Me.IdAnalisis.ReadOnly = True
        Me.IdAnalisis.Visible = False
        '
        'TotalUbic
        '
        Me.TotalUbic.DataPropertyName = "TotalUbic"
        Me.TotalUbic.HeaderText = "TotalUbic"
        Me.TotalUbic.Name = "TotalUbic"
        Me.TotalUbic.ReadOnly = True
        Me.TotalUbic.Visible = False
        '
        'TotalPer
        '
        Me.TotalPer.DataPropertyName = "TotalPer"
        Me.TotalPer.HeaderText = "TotalPer"
        Me.TotalPer.Name = "TotalPer"
        Me.TotalPer.ReadOnly = True
        Me.TotalPer.Visible = False
        '
        'TotalLlss
        '
        Me.TotalLlss.DataPropertyName = "TotalLlss"
        Me.TotalLlss.HeaderText = "TotalLlss"
        Me.TotalLlss.Name = "TotalLlss"
        Me.TotalLlss.ReadOnly = True
        Me.TotalLlss.Visible = False
        '
        'FactorLlss
        '
        Me.FactorLlss.DataPropertyName = "FactorLlss"
        Me.FactorLlss.HeaderText = "FactorLlss"
        Me.FactorLlss.Name = "FactorLlss"
        Me.FactorLlss.ReadOnly = True
        Me.FactorLlss.Visible = False
        '
        'IdRTratos
        '
        Me.IdRTratos.DataPropertyName = "IdRTratos"
        Me.IdRTratos.HeaderText = "IdRTratos"
        Me.IdRTratos.Name = "IdRTratos"
        Me.IdRTratos.ReadOnly = True
        Me.IdRTratos.Visible = False
        '
        'CuentaContable
        '
        Me.CuentaContable.DataPropertyName = "CuentaContable"
        Me.CuentaContable.HeaderText = "CuentaContable"
        Me.CuentaContable.Name = "CuentaContable"
        Me.CuentaContable.ReadOnly = True
        Me.CuentaContable.Visible = False
        '
        'Clasificador
        '
        Me.Clasificador.DataPropertyName = "Clasificador"
        Me.Clasificador.HeaderText = "Clasificador"
        Me.Clasificador.Name = "Clasificador"
        Me.Clasificador.ReadOnly = True
        Me.Clasificador.Visible = False
        '
        'Digita
        '
        Me.Digita.DataPropertyName = "Digita"
        Me.Digita.HeaderText = "Digita"
        Me.Digita.Name = "Digita"
        Me.Digita.ReadOnly = True
        Me.Digita.Visible = False
        Me.Digita.Width = 200
        '
        'Recibe
        '
        Me.Recibe.DataPropertyName = "Recibe"
        Me.Recibe.HeaderText = "Recibe"
        Me.Recibe.Name = "Recibe"
        Me.Recibe.ReadOnly = True
        Me.Recibe.Width = 190
        '
        'TipoTrato
        '
        Me.TipoTrato.DataPropertyName = "TipoTrato"
        Me.TipoTrato.HeaderText = "TipoTrato"
        Me.TipoTrato.Name = "TipoTrato"
        Me.TipoTrato.ReadOnly = True
        Me.TipoTrato.Visible = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(0, 44)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1141, 31)
        Me.PictureBox3.TabIndex = 233
        Me.PictureBox3.TabStop = False
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(1049, 9)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 12
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'TxtArea
        '
        Me.TxtArea.Location = New System.Drawing.Point(76, 146)
        Me.TxtArea.Name = "TxtArea"
        Me.TxtArea.Size = New System.Drawing.Size(130, 20)
        Me.TxtArea.TabIndex = 236
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(8, 149)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(29, 13)
        Me.Label9.TabIndex = 237
        Me.Label9.Text = "Area"
        '
        'TxtPartida
        '
        Me.TxtPartida.Location = New System.Drawing.Point(76, 170)
        Me.TxtPartida.Name = "TxtPartida"
        Me.TxtPartida.Size = New System.Drawing.Size(130, 20)
        Me.TxtPartida.TabIndex = 238
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(8, 175)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(40, 13)
        Me.Label10.TabIndex = 239
        Me.Label10.Text = "Partida"
        '
        'TxtRecurso
        '
        Me.TxtRecurso.Location = New System.Drawing.Point(76, 194)
        Me.TxtRecurso.Name = "TxtRecurso"
        Me.TxtRecurso.Size = New System.Drawing.Size(130, 20)
        Me.TxtRecurso.TabIndex = 240
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(9, 199)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(47, 13)
        Me.Label11.TabIndex = 241
        Me.Label11.Text = "Recurso"
        '
        'FormBTrato
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1131, 425)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TxtRecurso)
        Me.Controls.Add(Me.TxtPartida)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TxtArea)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DTPHasta)
        Me.Controls.Add(Me.DTPDesde)
        Me.Controls.Add(Me.ComboEstadoAprobado)
        Me.Controls.Add(Me.ComboEstado)
        Me.Controls.Add(Me.ButtonSeleccionar)
        Me.Controls.Add(Me.PictureBox4)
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
        Me.Name = "FormBTrato"
        Me.Text = "Tratos"
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DTPHasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPDesde As System.Windows.Forms.DateTimePicker
    Friend WithEvents ComboEstadoAprobado As System.Windows.Forms.ComboBox
    Friend WithEvents ComboEstado As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonSeleccionar As System.Windows.Forms.Button
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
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
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents TxtArea As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtPartida As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtRecurso As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents IdTCabeza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Obra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NroTratoObra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FEmision As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Estado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EstadoAprobado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodigoArea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Partida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombrePartida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdDet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreRecu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdAnalisis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalUbic As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalPer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalLlss As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FactorLlss As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdRTratos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CuentaContable As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Clasificador As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Digita As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Recibe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoTrato As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
