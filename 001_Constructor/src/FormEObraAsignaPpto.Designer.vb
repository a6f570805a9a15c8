<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEObraAsignaPpto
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormEObraAsignaPpto))
        Me.Label12 = New System.Windows.Forms.Label
        Me.ButtonGrabar = New System.Windows.Forms.Button
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.ButtonAyudaPptoTrabajo = New System.Windows.Forms.Button
        Me.ButtonAyudaPpto = New System.Windows.Forms.Button
        Me.TxtNombrePpto = New System.Windows.Forms.TextBox
        Me.TxtNombrePptoTrabajo = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtNroPptoTrabajo = New System.Windows.Forms.TextBox
        Me.TxtIdPptoTrabajo = New System.Windows.Forms.TextBox
        Me.TxtNroPpto = New System.Windows.Forms.TextBox
        Me.TxtIdPpto = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtObra = New System.Windows.Forms.TextBox
        Me.TxtNombreObra = New System.Windows.Forms.TextBox
        Me.TxtIdPptoAnt = New System.Windows.Forms.TextBox
        Me.TxtIdPptoTrabajoAnt = New System.Windows.Forms.TextBox
        Me.PanelPpto = New System.Windows.Forms.Panel
        Me.PanelArea = New System.Windows.Forms.Panel
        Me.DGVAreaConsumo = New System.Windows.Forms.DataGridView
        Me.DGVAreaPpto = New System.Windows.Forms.DataGridView
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.ButtonAreaLink = New System.Windows.Forms.Button
        Me.CodigoArea = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdPpto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdArea = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CodigoArea1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NombreArea = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Unidad = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Item = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Cantidad = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.VUnitario = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Total = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Orden = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelPpto.SuspendLayout()
        Me.PanelArea.SuspendLayout()
        CType(Me.DGVAreaConsumo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVAreaPpto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label12.Location = New System.Drawing.Point(360, 9)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(255, 23)
        Me.Label12.TabIndex = 241
        Me.Label12.Text = "Asignacion del Presupuesto"
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Image = CType(resources.GetObject("ButtonGrabar.Image"), System.Drawing.Image)
        Me.ButtonGrabar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar.Location = New System.Drawing.Point(521, 47)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(94, 26)
        Me.ButtonGrabar.TabIndex = 238
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-3, 44)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(647, 29)
        Me.PictureBox3.TabIndex = 242
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(-3, -1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(647, 45)
        Me.PictureBox2.TabIndex = 240
        Me.PictureBox2.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox4.Location = New System.Drawing.Point(-3, 485)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(647, 45)
        Me.PictureBox4.TabIndex = 239
        Me.PictureBox4.TabStop = False
        '
        'ButtonAyudaPptoTrabajo
        '
        Me.ButtonAyudaPptoTrabajo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaPptoTrabajo.Location = New System.Drawing.Point(172, 219)
        Me.ButtonAyudaPptoTrabajo.Name = "ButtonAyudaPptoTrabajo"
        Me.ButtonAyudaPptoTrabajo.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaPptoTrabajo.TabIndex = 244
        Me.ButtonAyudaPptoTrabajo.Text = "?"
        Me.ButtonAyudaPptoTrabajo.UseVisualStyleBackColor = True
        '
        'ButtonAyudaPpto
        '
        Me.ButtonAyudaPpto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaPpto.Location = New System.Drawing.Point(172, 193)
        Me.ButtonAyudaPpto.Name = "ButtonAyudaPpto"
        Me.ButtonAyudaPpto.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaPpto.TabIndex = 243
        Me.ButtonAyudaPpto.Text = "?"
        Me.ButtonAyudaPpto.UseVisualStyleBackColor = True
        '
        'TxtNombrePpto
        '
        Me.TxtNombrePpto.Location = New System.Drawing.Point(198, 193)
        Me.TxtNombrePpto.MaxLength = 50
        Me.TxtNombrePpto.Name = "TxtNombrePpto"
        Me.TxtNombrePpto.ReadOnly = True
        Me.TxtNombrePpto.Size = New System.Drawing.Size(262, 20)
        Me.TxtNombrePpto.TabIndex = 249
        '
        'TxtNombrePptoTrabajo
        '
        Me.TxtNombrePptoTrabajo.Location = New System.Drawing.Point(198, 219)
        Me.TxtNombrePptoTrabajo.MaxLength = 50
        Me.TxtNombrePptoTrabajo.Name = "TxtNombrePptoTrabajo"
        Me.TxtNombrePptoTrabajo.ReadOnly = True
        Me.TxtNombrePptoTrabajo.Size = New System.Drawing.Size(262, 20)
        Me.TxtNombrePptoTrabajo.TabIndex = 250
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(16, 222)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(43, 13)
        Me.Label4.TabIndex = 252
        Me.Label4.Text = "Trabajo"
        '
        'TxtNroPptoTrabajo
        '
        Me.TxtNroPptoTrabajo.Location = New System.Drawing.Point(105, 219)
        Me.TxtNroPptoTrabajo.MaxLength = 50
        Me.TxtNroPptoTrabajo.Name = "TxtNroPptoTrabajo"
        Me.TxtNroPptoTrabajo.ReadOnly = True
        Me.TxtNroPptoTrabajo.Size = New System.Drawing.Size(62, 20)
        Me.TxtNroPptoTrabajo.TabIndex = 248
        Me.TxtNroPptoTrabajo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtIdPptoTrabajo
        '
        Me.TxtIdPptoTrabajo.Enabled = False
        Me.TxtIdPptoTrabajo.Location = New System.Drawing.Point(72, 219)
        Me.TxtIdPptoTrabajo.MaxLength = 50
        Me.TxtIdPptoTrabajo.Name = "TxtIdPptoTrabajo"
        Me.TxtIdPptoTrabajo.ReadOnly = True
        Me.TxtIdPptoTrabajo.Size = New System.Drawing.Size(28, 20)
        Me.TxtIdPptoTrabajo.TabIndex = 246
        Me.TxtIdPptoTrabajo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdPptoTrabajo.Visible = False
        '
        'TxtNroPpto
        '
        Me.TxtNroPpto.Location = New System.Drawing.Point(105, 193)
        Me.TxtNroPpto.MaxLength = 10
        Me.TxtNroPpto.Multiline = True
        Me.TxtNroPpto.Name = "TxtNroPpto"
        Me.TxtNroPpto.ReadOnly = True
        Me.TxtNroPpto.Size = New System.Drawing.Size(61, 20)
        Me.TxtNroPpto.TabIndex = 247
        Me.TxtNroPpto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtIdPpto
        '
        Me.TxtIdPpto.Enabled = False
        Me.TxtIdPpto.Location = New System.Drawing.Point(72, 193)
        Me.TxtIdPpto.MaxLength = 10
        Me.TxtIdPpto.Multiline = True
        Me.TxtIdPpto.Name = "TxtIdPpto"
        Me.TxtIdPpto.ReadOnly = True
        Me.TxtIdPpto.Size = New System.Drawing.Size(27, 20)
        Me.TxtIdPpto.TabIndex = 245
        Me.TxtIdPpto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdPpto.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 196)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 13)
        Me.Label1.TabIndex = 251
        Me.Label1.Text = "Original"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(18, 68)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(375, 17)
        Me.Label2.TabIndex = 251
        Me.Label2.Text = "Asigna presupuesto original y de trabajo a obra en curso. "
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(18, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(453, 17)
        Me.Label3.TabIndex = 251
        Me.Label3.Text = "Si la obra ya tiene asignado presupuestos debera homologar datos de"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(18, 124)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(173, 17)
        Me.Label5.TabIndex = 251
        Me.Label5.Text = "areas, partidas y recursos"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(16, 168)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(83, 13)
        Me.Label6.TabIndex = 251
        Me.Label6.Text = "Presupuestos"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(17, 37)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(34, 13)
        Me.Label7.TabIndex = 251
        Me.Label7.Text = "Obra"
        '
        'TxtObra
        '
        Me.TxtObra.Location = New System.Drawing.Point(105, 34)
        Me.TxtObra.MaxLength = 10
        Me.TxtObra.Multiline = True
        Me.TxtObra.Name = "TxtObra"
        Me.TxtObra.ReadOnly = True
        Me.TxtObra.Size = New System.Drawing.Size(84, 20)
        Me.TxtObra.TabIndex = 247
        Me.TxtObra.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtNombreObra
        '
        Me.TxtNombreObra.Location = New System.Drawing.Point(198, 34)
        Me.TxtNombreObra.MaxLength = 50
        Me.TxtNombreObra.Name = "TxtNombreObra"
        Me.TxtNombreObra.ReadOnly = True
        Me.TxtNombreObra.Size = New System.Drawing.Size(262, 20)
        Me.TxtNombreObra.TabIndex = 249
        '
        'TxtIdPptoAnt
        '
        Me.TxtIdPptoAnt.Enabled = False
        Me.TxtIdPptoAnt.Location = New System.Drawing.Point(483, 193)
        Me.TxtIdPptoAnt.MaxLength = 10
        Me.TxtIdPptoAnt.Multiline = True
        Me.TxtIdPptoAnt.Name = "TxtIdPptoAnt"
        Me.TxtIdPptoAnt.ReadOnly = True
        Me.TxtIdPptoAnt.Size = New System.Drawing.Size(27, 20)
        Me.TxtIdPptoAnt.TabIndex = 245
        Me.TxtIdPptoAnt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdPptoAnt.Visible = False
        '
        'TxtIdPptoTrabajoAnt
        '
        Me.TxtIdPptoTrabajoAnt.Enabled = False
        Me.TxtIdPptoTrabajoAnt.Location = New System.Drawing.Point(483, 219)
        Me.TxtIdPptoTrabajoAnt.MaxLength = 50
        Me.TxtIdPptoTrabajoAnt.Name = "TxtIdPptoTrabajoAnt"
        Me.TxtIdPptoTrabajoAnt.ReadOnly = True
        Me.TxtIdPptoTrabajoAnt.Size = New System.Drawing.Size(28, 20)
        Me.TxtIdPptoTrabajoAnt.TabIndex = 246
        Me.TxtIdPptoTrabajoAnt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIdPptoTrabajoAnt.Visible = False
        '
        'PanelPpto
        '
        Me.PanelPpto.Controls.Add(Me.ButtonAyudaPptoTrabajo)
        Me.PanelPpto.Controls.Add(Me.ButtonAyudaPpto)
        Me.PanelPpto.Controls.Add(Me.TxtNombreObra)
        Me.PanelPpto.Controls.Add(Me.TxtNombrePpto)
        Me.PanelPpto.Controls.Add(Me.TxtNombrePptoTrabajo)
        Me.PanelPpto.Controls.Add(Me.Label4)
        Me.PanelPpto.Controls.Add(Me.TxtNroPptoTrabajo)
        Me.PanelPpto.Controls.Add(Me.TxtIdPptoTrabajoAnt)
        Me.PanelPpto.Controls.Add(Me.TxtIdPptoTrabajo)
        Me.PanelPpto.Controls.Add(Me.TxtObra)
        Me.PanelPpto.Controls.Add(Me.TxtIdPptoAnt)
        Me.PanelPpto.Controls.Add(Me.TxtNroPpto)
        Me.PanelPpto.Controls.Add(Me.TxtIdPpto)
        Me.PanelPpto.Controls.Add(Me.Label5)
        Me.PanelPpto.Controls.Add(Me.Label3)
        Me.PanelPpto.Controls.Add(Me.Label2)
        Me.PanelPpto.Controls.Add(Me.Label7)
        Me.PanelPpto.Controls.Add(Me.Label6)
        Me.PanelPpto.Controls.Add(Me.Label1)
        Me.PanelPpto.Location = New System.Drawing.Point(12, 79)
        Me.PanelPpto.Name = "PanelPpto"
        Me.PanelPpto.Size = New System.Drawing.Size(625, 400)
        Me.PanelPpto.TabIndex = 253
        '
        'PanelArea
        '
        Me.PanelArea.Controls.Add(Me.ButtonAreaLink)
        Me.PanelArea.Controls.Add(Me.Label9)
        Me.PanelArea.Controls.Add(Me.Label8)
        Me.PanelArea.Controls.Add(Me.DGVAreaPpto)
        Me.PanelArea.Controls.Add(Me.DGVAreaConsumo)
        Me.PanelArea.Location = New System.Drawing.Point(12, 79)
        Me.PanelArea.Name = "PanelArea"
        Me.PanelArea.Size = New System.Drawing.Size(625, 380)
        Me.PanelArea.TabIndex = 254
        '
        'DGVAreaConsumo
        '
        Me.DGVAreaConsumo.AllowUserToAddRows = False
        Me.DGVAreaConsumo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVAreaConsumo.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CodigoArea})
        Me.DGVAreaConsumo.Location = New System.Drawing.Point(16, 32)
        Me.DGVAreaConsumo.Name = "DGVAreaConsumo"
        Me.DGVAreaConsumo.ReadOnly = True
        Me.DGVAreaConsumo.Size = New System.Drawing.Size(173, 146)
        Me.DGVAreaConsumo.TabIndex = 28
        '
        'DGVAreaPpto
        '
        Me.DGVAreaPpto.AllowUserToAddRows = False
        Me.DGVAreaPpto.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVAreaPpto.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdPpto, Me.IdArea, Me.CodigoArea1, Me.NombreArea, Me.Unidad, Me.Item, Me.Cantidad, Me.VUnitario, Me.Total, Me.Orden})
        Me.DGVAreaPpto.Location = New System.Drawing.Point(16, 220)
        Me.DGVAreaPpto.Name = "DGVAreaPpto"
        Me.DGVAreaPpto.ReadOnly = True
        Me.DGVAreaPpto.Size = New System.Drawing.Size(444, 146)
        Me.DGVAreaPpto.TabIndex = 28
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(16, 201)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(199, 13)
        Me.Label8.TabIndex = 253
        Me.Label8.Text = "Areas del Presupuesto de Trabajo"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(16, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(368, 13)
        Me.Label9.TabIndex = 253
        Me.Label9.Text = "Areas de Consumos No incorporadas al Presupuesto de Trabajo"
        '
        'ButtonAreaLink
        '
        Me.ButtonAreaLink.Location = New System.Drawing.Point(483, 184)
        Me.ButtonAreaLink.Name = "ButtonAreaLink"
        Me.ButtonAreaLink.Size = New System.Drawing.Size(119, 25)
        Me.ButtonAreaLink.TabIndex = 254
        Me.ButtonAreaLink.Text = "Vincular"
        Me.ButtonAreaLink.UseVisualStyleBackColor = True
        '
        'CodigoArea
        '
        Me.CodigoArea.DataPropertyName = "CodigoArea"
        Me.CodigoArea.HeaderText = "CodigoArea"
        Me.CodigoArea.Name = "CodigoArea"
        Me.CodigoArea.ReadOnly = True
        '
        'IdPpto
        '
        Me.IdPpto.DataPropertyName = "IdPpto"
        Me.IdPpto.HeaderText = "IdPpto"
        Me.IdPpto.Name = "IdPpto"
        Me.IdPpto.ReadOnly = True
        Me.IdPpto.Visible = False
        '
        'IdArea
        '
        Me.IdArea.DataPropertyName = "IdArea"
        Me.IdArea.HeaderText = "IdArea"
        Me.IdArea.Name = "IdArea"
        Me.IdArea.ReadOnly = True
        Me.IdArea.Visible = False
        '
        'CodigoArea1
        '
        Me.CodigoArea1.DataPropertyName = "CodigoArea"
        Me.CodigoArea1.HeaderText = "CodigoArea"
        Me.CodigoArea1.Name = "CodigoArea1"
        Me.CodigoArea1.ReadOnly = True
        Me.CodigoArea1.Width = 70
        '
        'NombreArea
        '
        Me.NombreArea.DataPropertyName = "NombreArea"
        Me.NombreArea.HeaderText = "NombreArea"
        Me.NombreArea.Name = "NombreArea"
        Me.NombreArea.ReadOnly = True
        Me.NombreArea.Width = 250
        '
        'Unidad
        '
        Me.Unidad.DataPropertyName = "Unidad"
        Me.Unidad.HeaderText = "Unidad"
        Me.Unidad.Name = "Unidad"
        Me.Unidad.ReadOnly = True
        Me.Unidad.Width = 50
        '
        'Item
        '
        Me.Item.DataPropertyName = "Item"
        Me.Item.HeaderText = "Item"
        Me.Item.Name = "Item"
        Me.Item.ReadOnly = True
        Me.Item.Visible = False
        '
        'Cantidad
        '
        Me.Cantidad.DataPropertyName = "Cantidad"
        Me.Cantidad.HeaderText = "Cantidad"
        Me.Cantidad.Name = "Cantidad"
        Me.Cantidad.ReadOnly = True
        Me.Cantidad.Visible = False
        '
        'VUnitario
        '
        Me.VUnitario.DataPropertyName = "VUnitario"
        Me.VUnitario.HeaderText = "VUnitario"
        Me.VUnitario.Name = "VUnitario"
        Me.VUnitario.ReadOnly = True
        Me.VUnitario.Visible = False
        '
        'Total
        '
        Me.Total.DataPropertyName = "Total"
        Me.Total.HeaderText = "Total"
        Me.Total.Name = "Total"
        Me.Total.ReadOnly = True
        Me.Total.Visible = False
        '
        'Orden
        '
        Me.Orden.DataPropertyName = "Orden"
        Me.Orden.HeaderText = "Orden"
        Me.Orden.Name = "Orden"
        Me.Orden.ReadOnly = True
        Me.Orden.Visible = False
        '
        'FormEObraAsignaPpto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(848, 554)
        Me.Controls.Add(Me.PanelArea)
        Me.Controls.Add(Me.PanelPpto)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormEObraAsignaPpto"
        Me.Text = "Asignacion de Presupuesto"
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelPpto.ResumeLayout(False)
        Me.PanelPpto.PerformLayout()
        Me.PanelArea.ResumeLayout(False)
        Me.PanelArea.PerformLayout()
        CType(Me.DGVAreaConsumo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVAreaPpto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonAyudaPptoTrabajo As System.Windows.Forms.Button
    Friend WithEvents ButtonAyudaPpto As System.Windows.Forms.Button
    Friend WithEvents TxtNombrePpto As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombrePptoTrabajo As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtNroPptoTrabajo As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdPptoTrabajo As System.Windows.Forms.TextBox
    Friend WithEvents TxtNroPpto As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdPpto As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtObra As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombreObra As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdPptoAnt As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdPptoTrabajoAnt As System.Windows.Forms.TextBox
    Friend WithEvents PanelPpto As System.Windows.Forms.Panel
    Friend WithEvents PanelArea As System.Windows.Forms.Panel
    Friend WithEvents DGVAreaConsumo As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonAreaLink As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents DGVAreaPpto As System.Windows.Forms.DataGridView
    Friend WithEvents CodigoArea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdPpto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdArea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodigoArea1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreArea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Unidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VUnitario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Total As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Orden As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
