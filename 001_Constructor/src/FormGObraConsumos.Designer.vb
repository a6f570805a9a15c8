<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class FormGObraConsumos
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
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.ButtonAyudaAreaPartida = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.TxtPartida = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TxtCodigoArea = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.ButtonImprimir = New System.Windows.Forms.Button
        Me.ButtonBuscar = New System.Windows.Forms.Button
        Me.LabelObra = New System.Windows.Forms.Label
        Me.TxtObra = New System.Windows.Forms.TextBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.ButtonEditar = New System.Windows.Forms.Button
        Me.DGVBuscar = New System.Windows.Forms.DataGridView
        Me.Obra = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NombreObra = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CodigoArea = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NombreArea = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CantidadArea = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Partida = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NombrePartida = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CantidadPartida = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdRec = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CodigoRecurso = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NombreRecurso = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Unidad = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Cantidad = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GrupoUbic = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Ubicacion = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CantPptoO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PUPptoO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TotalPptoO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CantPptoW = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PUPptoW = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TotalPptoW = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CantGasto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PUGasto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TotalGasto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RazonSocial = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Rut = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Filtro1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Filtro2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Filtro3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtIdRec = New System.Windows.Forms.TextBox
        Me.ButtonImprimir1 = New System.Windows.Forms.Button
        Me.Exportador = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter(Me.components)
        Me.SaveFile = New System.Windows.Forms.SaveFileDialog
        Me.ButtonExportar = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Grilla2 = New Constructor.Grilla
        Me.ButtonExportarMasivo = New System.Windows.Forms.Button
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grilla2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(1088, 7)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 203
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'ButtonAyudaAreaPartida
        '
        Me.ButtonAyudaAreaPartida.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaAreaPartida.Location = New System.Drawing.Point(161, 89)
        Me.ButtonAyudaAreaPartida.Name = "ButtonAyudaAreaPartida"
        Me.ButtonAyudaAreaPartida.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaAreaPartida.TabIndex = 198
        Me.ButtonAyudaAreaPartida.Text = "?"
        Me.ButtonAyudaAreaPartida.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(186, 92)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(40, 13)
        Me.Label10.TabIndex = 223
        Me.Label10.Text = "Partida"
        '
        'TxtPartida
        '
        Me.TxtPartida.Location = New System.Drawing.Point(239, 88)
        Me.TxtPartida.Name = "TxtPartida"
        Me.TxtPartida.ReadOnly = True
        Me.TxtPartida.Size = New System.Drawing.Size(95, 20)
        Me.TxtPartida.TabIndex = 222
        Me.TxtPartida.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(7, 92)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(29, 13)
        Me.Label9.TabIndex = 221
        Me.Label9.Text = "Area"
        '
        'TxtCodigoArea
        '
        Me.TxtCodigoArea.Location = New System.Drawing.Point(60, 88)
        Me.TxtCodigoArea.Name = "TxtCodigoArea"
        Me.TxtCodigoArea.ReadOnly = True
        Me.TxtCodigoArea.Size = New System.Drawing.Size(95, 20)
        Me.TxtCodigoArea.TabIndex = 220
        Me.TxtCodigoArea.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.PowderBlue
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(836, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(231, 23)
        Me.Label1.TabIndex = 219
        Me.Label1.Text = "Consumos por Ubicacion"
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox4.Location = New System.Drawing.Point(-2, 472)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1203, 32)
        Me.PictureBox4.TabIndex = 218
        Me.PictureBox4.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox2.Location = New System.Drawing.Point(-2, -2)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1141, 45)
        Me.PictureBox2.TabIndex = 215
        Me.PictureBox2.TabStop = False
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(169, 45)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(140, 23)
        Me.ButtonImprimir.TabIndex = 206
        Me.ButtonImprimir.Text = "Imprimir Area/Partida/Rec"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'ButtonBuscar
        '
        Me.ButtonBuscar.Location = New System.Drawing.Point(667, 87)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(209, 23)
        Me.ButtonBuscar.TabIndex = 199
        Me.ButtonBuscar.Text = "Buscar  Consumos por ubica Tipo 1"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        '
        'LabelObra
        '
        Me.LabelObra.AutoSize = True
        Me.LabelObra.Location = New System.Drawing.Point(499, 92)
        Me.LabelObra.Name = "LabelObra"
        Me.LabelObra.Size = New System.Drawing.Size(30, 13)
        Me.LabelObra.TabIndex = 212
        Me.LabelObra.Text = "Obra"
        '
        'TxtObra
        '
        Me.TxtObra.Location = New System.Drawing.Point(565, 88)
        Me.TxtObra.Name = "TxtObra"
        Me.TxtObra.ReadOnly = True
        Me.TxtObra.Size = New System.Drawing.Size(95, 20)
        Me.TxtObra.TabIndex = 204
        Me.TxtObra.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(2, 75)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1113, 47)
        Me.PictureBox1.TabIndex = 207
        Me.PictureBox1.TabStop = False
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(847, 45)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonEditar.TabIndex = 201
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        Me.ButtonEditar.Visible = False
        '
        'DGVBuscar
        '
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.AllowUserToOrderColumns = True
        Me.DGVBuscar.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Obra, Me.NombreObra, Me.CodigoArea, Me.NombreArea, Me.CantidadArea, Me.Partida, Me.NombrePartida, Me.CantidadPartida, Me.IdRec, Me.CodigoRecurso, Me.NombreRecurso, Me.Unidad, Me.Cantidad, Me.GrupoUbic, Me.Ubicacion, Me.CantPptoO, Me.PUPptoO, Me.TotalPptoO, Me.CantPptoW, Me.PUPptoW, Me.TotalPptoW, Me.CantGasto, Me.PUGasto, Me.TotalGasto, Me.RazonSocial, Me.Rut, Me.Filtro1, Me.Filtro2, Me.Filtro3})
        Me.DGVBuscar.Location = New System.Drawing.Point(2, 132)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.ReadOnly = True
        Me.DGVBuscar.RowHeadersWidth = 11
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.Size = New System.Drawing.Size(1113, 334)
        Me.DGVBuscar.TabIndex = 200
        '
        'Obra
        '
        Me.Obra.DataPropertyName = "Obra"
        Me.Obra.HeaderText = "Obra"
        Me.Obra.Name = "Obra"
        Me.Obra.ReadOnly = True
        Me.Obra.Visible = False
        Me.Obra.Width = 90
        '
        'NombreObra
        '
        Me.NombreObra.DataPropertyName = "NombreObra"
        Me.NombreObra.HeaderText = "NombreObra"
        Me.NombreObra.Name = "NombreObra"
        Me.NombreObra.ReadOnly = True
        Me.NombreObra.Visible = False
        '
        'CodigoArea
        '
        Me.CodigoArea.DataPropertyName = "CodigoArea"
        Me.CodigoArea.HeaderText = "Area"
        Me.CodigoArea.Name = "CodigoArea"
        Me.CodigoArea.ReadOnly = True
        '
        'NombreArea
        '
        Me.NombreArea.DataPropertyName = "NombreArea"
        Me.NombreArea.HeaderText = "NombreArea"
        Me.NombreArea.Name = "NombreArea"
        Me.NombreArea.ReadOnly = True
        Me.NombreArea.Visible = False
        '
        'CantidadArea
        '
        Me.CantidadArea.DataPropertyName = "CantidadArea"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "N2"
        Me.CantidadArea.DefaultCellStyle = DataGridViewCellStyle1
        Me.CantidadArea.HeaderText = "Cant"
        Me.CantidadArea.Name = "CantidadArea"
        Me.CantidadArea.ReadOnly = True
        Me.CantidadArea.Width = 80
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
        Me.NombrePartida.HeaderText = "Partida"
        Me.NombrePartida.Name = "NombrePartida"
        Me.NombrePartida.ReadOnly = True
        '
        'CantidadPartida
        '
        Me.CantidadPartida.DataPropertyName = "CantidadPartida"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N2"
        Me.CantidadPartida.DefaultCellStyle = DataGridViewCellStyle2
        Me.CantidadPartida.HeaderText = "Cant.P"
        Me.CantidadPartida.Name = "CantidadPartida"
        Me.CantidadPartida.ReadOnly = True
        Me.CantidadPartida.Width = 80
        '
        'IdRec
        '
        Me.IdRec.DataPropertyName = "IdRec"
        Me.IdRec.HeaderText = "IdRec"
        Me.IdRec.Name = "IdRec"
        Me.IdRec.ReadOnly = True
        '
        'CodigoRecurso
        '
        Me.CodigoRecurso.DataPropertyName = "CodigoRecurso"
        Me.CodigoRecurso.HeaderText = "Recurso"
        Me.CodigoRecurso.Name = "CodigoRecurso"
        Me.CodigoRecurso.ReadOnly = True
        '
        'NombreRecurso
        '
        Me.NombreRecurso.DataPropertyName = "NombreRecurso"
        Me.NombreRecurso.HeaderText = "Nombre Recurso"
        Me.NombreRecurso.Name = "NombreRecurso"
        Me.NombreRecurso.ReadOnly = True
        Me.NombreRecurso.Width = 200
        '
        'Unidad
        '
        Me.Unidad.DataPropertyName = "Unidad"
        Me.Unidad.HeaderText = "Unidad"
        Me.Unidad.Name = "Unidad"
        Me.Unidad.ReadOnly = True
        Me.Unidad.Width = 45
        '
        'Cantidad
        '
        Me.Cantidad.DataPropertyName = "Cantidad"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N2"
        Me.Cantidad.DefaultCellStyle = DataGridViewCellStyle3
        Me.Cantidad.HeaderText = "Cantidad"
        Me.Cantidad.Name = "Cantidad"
        Me.Cantidad.ReadOnly = True
        Me.Cantidad.Width = 80
        '
        'GrupoUbic
        '
        Me.GrupoUbic.DataPropertyName = "GrupoUbic"
        Me.GrupoUbic.HeaderText = "GrupoUbic"
        Me.GrupoUbic.Name = "GrupoUbic"
        Me.GrupoUbic.ReadOnly = True
        Me.GrupoUbic.Width = 70
        '
        'Ubicacion
        '
        Me.Ubicacion.DataPropertyName = "Ubicacion"
        Me.Ubicacion.HeaderText = "Ubicacion"
        Me.Ubicacion.Name = "Ubicacion"
        Me.Ubicacion.ReadOnly = True
        Me.Ubicacion.Width = 80
        '
        'CantPptoO
        '
        Me.CantPptoO.DataPropertyName = "CantPptoO"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N2"
        Me.CantPptoO.DefaultCellStyle = DataGridViewCellStyle4
        Me.CantPptoO.HeaderText = "CantPptoO"
        Me.CantPptoO.Name = "CantPptoO"
        Me.CantPptoO.ReadOnly = True
        Me.CantPptoO.Width = 80
        '
        'PUPptoO
        '
        Me.PUPptoO.DataPropertyName = "PUPptoO"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N2"
        Me.PUPptoO.DefaultCellStyle = DataGridViewCellStyle5
        Me.PUPptoO.HeaderText = "PUPptoO"
        Me.PUPptoO.Name = "PUPptoO"
        Me.PUPptoO.ReadOnly = True
        Me.PUPptoO.Width = 80
        '
        'TotalPptoO
        '
        Me.TotalPptoO.DataPropertyName = "TotalPptoO"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N2"
        Me.TotalPptoO.DefaultCellStyle = DataGridViewCellStyle6
        Me.TotalPptoO.HeaderText = "TotalPptoO"
        Me.TotalPptoO.Name = "TotalPptoO"
        Me.TotalPptoO.ReadOnly = True
        Me.TotalPptoO.Width = 80
        '
        'CantPptoW
        '
        Me.CantPptoW.DataPropertyName = "CantPptoW"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N2"
        Me.CantPptoW.DefaultCellStyle = DataGridViewCellStyle7
        Me.CantPptoW.HeaderText = "CantPptoW"
        Me.CantPptoW.Name = "CantPptoW"
        Me.CantPptoW.ReadOnly = True
        Me.CantPptoW.Width = 80
        '
        'PUPptoW
        '
        Me.PUPptoW.DataPropertyName = "PUPptoW"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N2"
        Me.PUPptoW.DefaultCellStyle = DataGridViewCellStyle8
        Me.PUPptoW.HeaderText = "PUPptoW"
        Me.PUPptoW.Name = "PUPptoW"
        Me.PUPptoW.ReadOnly = True
        Me.PUPptoW.Width = 80
        '
        'TotalPptoW
        '
        Me.TotalPptoW.DataPropertyName = "TotalPptoW"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "N2"
        Me.TotalPptoW.DefaultCellStyle = DataGridViewCellStyle9
        Me.TotalPptoW.HeaderText = "TotalPptoW"
        Me.TotalPptoW.Name = "TotalPptoW"
        Me.TotalPptoW.ReadOnly = True
        Me.TotalPptoW.Width = 80
        '
        'CantGasto
        '
        Me.CantGasto.DataPropertyName = "CantGasto"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "N2"
        Me.CantGasto.DefaultCellStyle = DataGridViewCellStyle10
        Me.CantGasto.HeaderText = "CantGasto"
        Me.CantGasto.Name = "CantGasto"
        Me.CantGasto.ReadOnly = True
        Me.CantGasto.Width = 65
        '
        'PUGasto
        '
        Me.PUGasto.DataPropertyName = "PUGasto"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "N2"
        Me.PUGasto.DefaultCellStyle = DataGridViewCellStyle11
        Me.PUGasto.HeaderText = "PUGasto"
        Me.PUGasto.Name = "PUGasto"
        Me.PUGasto.ReadOnly = True
        Me.PUGasto.Width = 80
        '
        'TotalGasto
        '
        Me.TotalGasto.DataPropertyName = "TotalGasto"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "N2"
        Me.TotalGasto.DefaultCellStyle = DataGridViewCellStyle12
        Me.TotalGasto.HeaderText = "TotalGasto"
        Me.TotalGasto.Name = "TotalGasto"
        Me.TotalGasto.ReadOnly = True
        Me.TotalGasto.Width = 80
        '
        'RazonSocial
        '
        Me.RazonSocial.DataPropertyName = "RazonSocial"
        Me.RazonSocial.HeaderText = "RazonSocial"
        Me.RazonSocial.Name = "RazonSocial"
        Me.RazonSocial.ReadOnly = True
        Me.RazonSocial.Visible = False
        '
        'Rut
        '
        Me.Rut.DataPropertyName = "Rut"
        Me.Rut.HeaderText = "Rut"
        Me.Rut.Name = "Rut"
        Me.Rut.ReadOnly = True
        Me.Rut.Visible = False
        '
        'Filtro1
        '
        Me.Filtro1.DataPropertyName = "Filtro1"
        Me.Filtro1.HeaderText = "Filtro1"
        Me.Filtro1.Name = "Filtro1"
        Me.Filtro1.ReadOnly = True
        Me.Filtro1.Visible = False
        '
        'Filtro2
        '
        Me.Filtro2.DataPropertyName = "Filtro2"
        Me.Filtro2.HeaderText = "Filtro2"
        Me.Filtro2.Name = "Filtro2"
        Me.Filtro2.ReadOnly = True
        Me.Filtro2.Visible = False
        '
        'Filtro3
        '
        Me.Filtro3.DataPropertyName = "Filtro3"
        Me.Filtro3.HeaderText = "Filtro3"
        Me.Filtro3.Name = "Filtro3"
        Me.Filtro3.ReadOnly = True
        Me.Filtro3.Visible = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(-2, 42)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1141, 31)
        Me.PictureBox3.TabIndex = 217
        Me.PictureBox3.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(339, 92)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 13)
        Me.Label2.TabIndex = 225
        Me.Label2.Text = "Recurso"
        '
        'TxtIdRec
        '
        Me.TxtIdRec.Location = New System.Drawing.Point(392, 88)
        Me.TxtIdRec.Name = "TxtIdRec"
        Me.TxtIdRec.ReadOnly = True
        Me.TxtIdRec.Size = New System.Drawing.Size(95, 20)
        Me.TxtIdRec.TabIndex = 224
        Me.TxtIdRec.TabStop = False
        '
        'ButtonImprimir1
        '
        Me.ButtonImprimir1.Location = New System.Drawing.Point(15, 45)
        Me.ButtonImprimir1.Name = "ButtonImprimir1"
        Me.ButtonImprimir1.Size = New System.Drawing.Size(140, 23)
        Me.ButtonImprimir1.TabIndex = 226
        Me.ButtonImprimir1.Text = "Imprimir Area/Partida"
        Me.ButtonImprimir1.UseVisualStyleBackColor = True
        '
        'Exportador
        '
        '
        'SaveFile
        '
        Me.SaveFile.Filter = "Archivos Excel |*.xls"
        '
        'ButtonExportar
        '
        Me.ButtonExportar.Location = New System.Drawing.Point(711, 45)
        Me.ButtonExportar.Name = "ButtonExportar"
        Me.ButtonExportar.Size = New System.Drawing.Size(91, 23)
        Me.ButtonExportar.TabIndex = 621
        Me.ButtonExportar.Text = "Exportar"
        Me.ButtonExportar.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(882, 87)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(226, 23)
        Me.Button1.TabIndex = 622
        Me.Button1.Text = "Buscar  Consumos por ubica Tipo 2"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Grilla2
        '
        Appearance1.BackColor = System.Drawing.SystemColors.Window
        Appearance1.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.Grilla2.DisplayLayout.Appearance = Appearance1
        Me.Grilla2.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Grilla2.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance2.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance2.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance2.BorderColor = System.Drawing.SystemColors.Window
        Me.Grilla2.DisplayLayout.GroupByBox.Appearance = Appearance2
        Appearance3.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Grilla2.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance3
        Me.Grilla2.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Grilla2.DisplayLayout.GroupByBox.Prompt = "Arrastre una columna hacia acá para agrupar con respecto a esa columna..."
        Appearance4.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance4.BackColor2 = System.Drawing.SystemColors.Control
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance4.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Grilla2.DisplayLayout.GroupByBox.PromptAppearance = Appearance4
        Me.Grilla2.DisplayLayout.MaxColScrollRegions = 1
        Me.Grilla2.DisplayLayout.MaxRowScrollRegions = 1
        Appearance5.BackColor = System.Drawing.SystemColors.Window
        Appearance5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Grilla2.DisplayLayout.Override.ActiveCellAppearance = Appearance5
        Appearance6.BackColor = System.Drawing.SystemColors.Highlight
        Appearance6.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Grilla2.DisplayLayout.Override.ActiveRowAppearance = Appearance6
        Me.Grilla2.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.Grilla2.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance7.BackColor = System.Drawing.SystemColors.Window
        Me.Grilla2.DisplayLayout.Override.CardAreaAppearance = Appearance7
        Appearance8.BorderColor = System.Drawing.Color.Silver
        Appearance8.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.Grilla2.DisplayLayout.Override.CellAppearance = Appearance8
        Me.Grilla2.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.Grilla2.DisplayLayout.Override.CellPadding = 0
        Appearance9.BackColor = System.Drawing.SystemColors.Control
        Appearance9.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance9.BorderColor = System.Drawing.SystemColors.Window
        Me.Grilla2.DisplayLayout.Override.GroupByRowAppearance = Appearance9
        Appearance10.TextHAlignAsString = "Left"
        Me.Grilla2.DisplayLayout.Override.HeaderAppearance = Appearance10
        Me.Grilla2.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.Grilla2.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance11.BackColor = System.Drawing.SystemColors.Window
        Appearance11.BorderColor = System.Drawing.Color.Silver
        Me.Grilla2.DisplayLayout.Override.RowAppearance = Appearance11
        Me.Grilla2.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance12.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Grilla2.DisplayLayout.Override.TemplateAddRowAppearance = Appearance12
        Me.Grilla2.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.Grilla2.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.Grilla2.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.Grilla2.Location = New System.Drawing.Point(0, 132)
        Me.Grilla2.Name = "Grilla2"
        Me.Grilla2.Size = New System.Drawing.Size(1115, 334)
        Me.Grilla2.TabIndex = 623
        Me.Grilla2.Text = "Grilla2"
        '
        'ButtonExportarMasivo
        '
        Me.ButtonExportarMasivo.Location = New System.Drawing.Point(588, 45)
        Me.ButtonExportarMasivo.Name = "ButtonExportarMasivo"
        Me.ButtonExportarMasivo.Size = New System.Drawing.Size(91, 23)
        Me.ButtonExportarMasivo.TabIndex = 624
        Me.ButtonExportarMasivo.Text = "Exportar Masivo"
        Me.ButtonExportarMasivo.UseVisualStyleBackColor = True
        '
        'FormGObraConsumos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1127, 500)
        Me.Controls.Add(Me.ButtonExportarMasivo)
        Me.Controls.Add(Me.Grilla2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ButtonExportar)
        Me.Controls.Add(Me.ButtonImprimir1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtIdRec)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.ButtonAyudaAreaPartida)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TxtPartida)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TxtCodigoArea)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.ButtonBuscar)
        Me.Controls.Add(Me.LabelObra)
        Me.Controls.Add(Me.TxtObra)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.DGVBuscar)
        Me.Controls.Add(Me.PictureBox3)
        Me.Name = "FormGObraConsumos"
        Me.Text = "Consumos por Ubicacion"
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grilla2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents ButtonAyudaAreaPartida As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtPartida As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtCodigoArea As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonImprimir As System.Windows.Forms.Button
    Friend WithEvents ButtonBuscar As System.Windows.Forms.Button
    Friend WithEvents LabelObra As System.Windows.Forms.Label
    Friend WithEvents TxtObra As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonEditar As System.Windows.Forms.Button
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtIdRec As System.Windows.Forms.TextBox
    Friend WithEvents ButtonImprimir1 As System.Windows.Forms.Button
    Friend WithEvents Grilla1 As Constructor.Grilla
    Friend WithEvents Exportador As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
    Friend WithEvents SaveFile As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ButtonExportar As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Grilla2 As Constructor.Grilla
    Friend WithEvents Obra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreObra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodigoArea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreArea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantidadArea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Partida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombrePartida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantidadPartida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodigoRecurso As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreRecurso As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Unidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GrupoUbic As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ubicacion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantPptoO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PUPptoO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalPptoO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantPptoW As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PUPptoW As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalPptoW As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantGasto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PUGasto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalGasto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RazonSocial As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Rut As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Filtro1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Filtro2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Filtro3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonExportarMasivo As System.Windows.Forms.Button
End Class
