<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormDTELibrosEdit
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Label12 = New System.Windows.Forms.Label
        Me.PanelRecursos = New System.Windows.Forms.Panel
        Me.ButtonRecBorrar = New System.Windows.Forms.Button
        Me.ButtonRecNueva = New System.Windows.Forms.Button
        Me.PanelCabeza = New System.Windows.Forms.Panel
        Me.txttipolibro = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtestado = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtano = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtoperacion = New System.Windows.Forms.TextBox
        Me.txtingreso = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtmes = New System.Windows.Forms.TextBox
        Me.ButtonImprimir = New System.Windows.Forms.Button
        Me.ButtonEditar = New System.Windows.Forms.Button
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.ButtonEnviarSII = New System.Windows.Forms.Button
        Me.DGVAdelantos = New System.Windows.Forms.DataGridView
        Me.Rtipodte = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Documentos = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TotMntNeto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OpExentas = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TotMntExe = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TotMntIVA = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TotMntTotal = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TotOpIVARec = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TotOpIVANoRec = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TotMntIVANoRec = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.codmotivo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.DGVDetalle = New System.Windows.Forms.DataGridView
        Me.idLBRDetalle = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.idLBRCabeza = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IdDTECabeza = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.idLibroCabeza = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Femision = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NomTipoDTE = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Tipodte = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FolioDTE = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Rut = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RazonSoc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Neto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Exento = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Iva = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.total = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Fingreso = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label2 = New System.Windows.Forms.Label
        Me.ButtonAyuda = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.ButtonEliminar = New System.Windows.Forms.Button
        Me.butttonverificar = New System.Windows.Forms.Button
        Me.ButtonNotas = New System.Windows.Forms.Button
        Me.PanelRecursos.SuspendLayout()
        Me.PanelCabeza.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVAdelantos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVDetalle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label12.Location = New System.Drawing.Point(701, 12)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(275, 23)
        Me.Label12.TabIndex = 239
        Me.Label12.Text = "Edicion de Libros Electronicos"
        '
        'PanelRecursos
        '
        Me.PanelRecursos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelRecursos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelRecursos.Controls.Add(Me.ButtonRecBorrar)
        Me.PanelRecursos.Controls.Add(Me.ButtonRecNueva)
        Me.PanelRecursos.Location = New System.Drawing.Point(935, 147)
        Me.PanelRecursos.Name = "PanelRecursos"
        Me.PanelRecursos.Size = New System.Drawing.Size(72, 210)
        Me.PanelRecursos.TabIndex = 250
        '
        'ButtonRecBorrar
        '
        Me.ButtonRecBorrar.Location = New System.Drawing.Point(3, 3)
        Me.ButtonRecBorrar.Name = "ButtonRecBorrar"
        Me.ButtonRecBorrar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonRecBorrar.TabIndex = 1
        Me.ButtonRecBorrar.Text = "Eliminar"
        Me.ButtonRecBorrar.UseVisualStyleBackColor = True
        '
        'ButtonRecNueva
        '
        Me.ButtonRecNueva.Location = New System.Drawing.Point(3, 29)
        Me.ButtonRecNueva.Name = "ButtonRecNueva"
        Me.ButtonRecNueva.Size = New System.Drawing.Size(64, 20)
        Me.ButtonRecNueva.TabIndex = 0
        Me.ButtonRecNueva.Text = "Agregar"
        Me.ButtonRecNueva.UseVisualStyleBackColor = True
        Me.ButtonRecNueva.Visible = False
        '
        'PanelCabeza
        '
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza.Controls.Add(Me.txttipolibro)
        Me.PanelCabeza.Controls.Add(Me.Label5)
        Me.PanelCabeza.Controls.Add(Me.txtestado)
        Me.PanelCabeza.Controls.Add(Me.Label4)
        Me.PanelCabeza.Controls.Add(Me.txtano)
        Me.PanelCabeza.Controls.Add(Me.Label19)
        Me.PanelCabeza.Controls.Add(Me.txtoperacion)
        Me.PanelCabeza.Controls.Add(Me.txtingreso)
        Me.PanelCabeza.Controls.Add(Me.Label18)
        Me.PanelCabeza.Controls.Add(Me.Label17)
        Me.PanelCabeza.Controls.Add(Me.txtmes)
        Me.PanelCabeza.Location = New System.Drawing.Point(7, 81)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(1000, 44)
        Me.PanelCabeza.TabIndex = 249
        '
        'txttipolibro
        '
        Me.txttipolibro.Location = New System.Drawing.Point(405, 11)
        Me.txttipolibro.Name = "txttipolibro"
        Me.txttipolibro.ReadOnly = True
        Me.txttipolibro.Size = New System.Drawing.Size(86, 20)
        Me.txttipolibro.TabIndex = 12
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(345, 14)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(54, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Tipo Libro"
        '
        'txtestado
        '
        Me.txtestado.Location = New System.Drawing.Point(876, 10)
        Me.txtestado.Name = "txtestado"
        Me.txtestado.ReadOnly = True
        Me.txtestado.Size = New System.Drawing.Size(117, 20)
        Me.txtestado.TabIndex = 10
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(830, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Estado"
        '
        'txtano
        '
        Me.txtano.Location = New System.Drawing.Point(247, 11)
        Me.txtano.Name = "txtano"
        Me.txtano.ReadOnly = True
        Me.txtano.Size = New System.Drawing.Size(46, 20)
        Me.txtano.TabIndex = 3
        Me.txtano.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(10, 14)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(56, 13)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "Operacion"
        '
        'txtoperacion
        '
        Me.txtoperacion.Location = New System.Drawing.Point(72, 10)
        Me.txtoperacion.Name = "txtoperacion"
        Me.txtoperacion.ReadOnly = True
        Me.txtoperacion.Size = New System.Drawing.Size(108, 20)
        Me.txtoperacion.TabIndex = 1
        '
        'txtingreso
        '
        Me.txtingreso.Location = New System.Drawing.Point(696, 10)
        Me.txtingreso.Name = "txtingreso"
        Me.txtingreso.ReadOnly = True
        Me.txtingreso.Size = New System.Drawing.Size(86, 20)
        Me.txtingreso.TabIndex = 6
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(615, 14)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(75, 13)
        Me.Label18.TabIndex = 5
        Me.Label18.Text = "Fecha Ingreso"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(198, 14)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(43, 13)
        Me.Label17.TabIndex = 2
        Me.Label17.Text = "Periodo"
        '
        'txtmes
        '
        Me.txtmes.Location = New System.Drawing.Point(299, 11)
        Me.txtmes.Name = "txtmes"
        Me.txtmes.ReadOnly = True
        Me.txtmes.Size = New System.Drawing.Size(28, 20)
        Me.txtmes.TabIndex = 4
        Me.txtmes.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(82, 55)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(64, 20)
        Me.ButtonImprimir.TabIndex = 1
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonEditar.Location = New System.Drawing.Point(689, 55)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEditar.TabIndex = 2
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox4.Location = New System.Drawing.Point(0, 515)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1013, 10)
        Me.PictureBox4.TabIndex = 248
        Me.PictureBox4.TabStop = False
        '
        'ButtonEnviarSII
        '
        Me.ButtonEnviarSII.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonEnviarSII.Location = New System.Drawing.Point(759, 55)
        Me.ButtonEnviarSII.Name = "ButtonEnviarSII"
        Me.ButtonEnviarSII.Size = New System.Drawing.Size(121, 20)
        Me.ButtonEnviarSII.TabIndex = 3
        Me.ButtonEnviarSII.Text = "Generar y Enviar libro"
        Me.ButtonEnviarSII.UseVisualStyleBackColor = True
        '
        'DGVAdelantos
        '
        Me.DGVAdelantos.AllowUserToAddRows = False
        Me.DGVAdelantos.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DGVAdelantos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVAdelantos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVAdelantos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Rtipodte, Me.Documentos, Me.TotMntNeto, Me.OpExentas, Me.TotMntExe, Me.TotMntIVA, Me.TotMntTotal, Me.TotOpIVARec, Me.TotOpIVANoRec, Me.TotMntIVANoRec, Me.codmotivo})
        Me.DGVAdelantos.Location = New System.Drawing.Point(7, 377)
        Me.DGVAdelantos.Name = "DGVAdelantos"
        Me.DGVAdelantos.ReadOnly = True
        Me.DGVAdelantos.Size = New System.Drawing.Size(873, 136)
        Me.DGVAdelantos.TabIndex = 6
        '
        'Rtipodte
        '
        Me.Rtipodte.DataPropertyName = "Tipodte"
        Me.Rtipodte.HeaderText = "Tipo DTE"
        Me.Rtipodte.Name = "Rtipodte"
        Me.Rtipodte.ReadOnly = True
        '
        'Documentos
        '
        Me.Documentos.DataPropertyName = "Totdoc"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Documentos.DefaultCellStyle = DataGridViewCellStyle18
        Me.Documentos.HeaderText = "Documentos"
        Me.Documentos.Name = "Documentos"
        Me.Documentos.ReadOnly = True
        Me.Documentos.Width = 90
        '
        'TotMntNeto
        '
        Me.TotMntNeto.DataPropertyName = "TotMntNeto"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.Format = "N0"
        DataGridViewCellStyle19.NullValue = Nothing
        Me.TotMntNeto.DefaultCellStyle = DataGridViewCellStyle19
        Me.TotMntNeto.HeaderText = "Total Neto"
        Me.TotMntNeto.Name = "TotMntNeto"
        Me.TotMntNeto.ReadOnly = True
        '
        'OpExentas
        '
        Me.OpExentas.DataPropertyName = "TotOpExe"
        Me.OpExentas.HeaderText = "Op. Exenta"
        Me.OpExentas.Name = "OpExentas"
        Me.OpExentas.ReadOnly = True
        Me.OpExentas.Visible = False
        '
        'TotMntExe
        '
        Me.TotMntExe.DataPropertyName = "TotMntExe"
        DataGridViewCellStyle20.Format = "N0"
        DataGridViewCellStyle20.NullValue = Nothing
        Me.TotMntExe.DefaultCellStyle = DataGridViewCellStyle20
        Me.TotMntExe.HeaderText = "Total Exento"
        Me.TotMntExe.Name = "TotMntExe"
        Me.TotMntExe.ReadOnly = True
        '
        'TotMntIVA
        '
        Me.TotMntIVA.DataPropertyName = "TotMntIVA"
        DataGridViewCellStyle21.Format = "N0"
        DataGridViewCellStyle21.NullValue = Nothing
        Me.TotMntIVA.DefaultCellStyle = DataGridViewCellStyle21
        Me.TotMntIVA.HeaderText = "Total Iva"
        Me.TotMntIVA.Name = "TotMntIVA"
        Me.TotMntIVA.ReadOnly = True
        '
        'TotMntTotal
        '
        Me.TotMntTotal.DataPropertyName = "TotMntTotal"
        DataGridViewCellStyle22.Format = "N0"
        DataGridViewCellStyle22.NullValue = Nothing
        Me.TotMntTotal.DefaultCellStyle = DataGridViewCellStyle22
        Me.TotMntTotal.HeaderText = "Total"
        Me.TotMntTotal.Name = "TotMntTotal"
        Me.TotMntTotal.ReadOnly = True
        '
        'TotOpIVARec
        '
        Me.TotOpIVARec.DataPropertyName = "TotOpIVARec"
        Me.TotOpIVARec.HeaderText = "TotOpIVARec"
        Me.TotOpIVARec.Name = "TotOpIVARec"
        Me.TotOpIVARec.ReadOnly = True
        Me.TotOpIVARec.Visible = False
        '
        'TotOpIVANoRec
        '
        Me.TotOpIVANoRec.DataPropertyName = "TotOpIVANoRec"
        Me.TotOpIVANoRec.HeaderText = "TotOpIVANoRec"
        Me.TotOpIVANoRec.Name = "TotOpIVANoRec"
        Me.TotOpIVANoRec.ReadOnly = True
        Me.TotOpIVANoRec.Visible = False
        '
        'TotMntIVANoRec
        '
        Me.TotMntIVANoRec.DataPropertyName = "TotMntIVANoRec"
        Me.TotMntIVANoRec.HeaderText = "TotMntIVANoRec"
        Me.TotMntIVANoRec.Name = "TotMntIVANoRec"
        Me.TotMntIVANoRec.ReadOnly = True
        Me.TotMntIVANoRec.Visible = False
        '
        'codmotivo
        '
        Me.codmotivo.DataPropertyName = "codmotivo"
        Me.codmotivo.HeaderText = "codmotivo"
        Me.codmotivo.Name = "codmotivo"
        Me.codmotivo.ReadOnly = True
        Me.codmotivo.Visible = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(0, 49)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1019, 29)
        Me.PictureBox3.TabIndex = 247
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1013, 49)
        Me.PictureBox2.TabIndex = 246
        Me.PictureBox2.TabStop = False
        '
        'DGVDetalle
        '
        Me.DGVDetalle.AllowUserToAddRows = False
        Me.DGVDetalle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.DGVDetalle.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVDetalle.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVDetalle.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.idLBRDetalle, Me.idLBRCabeza, Me.IdDTECabeza, Me.idLibroCabeza, Me.Femision, Me.NomTipoDTE, Me.Tipodte, Me.FolioDTE, Me.Rut, Me.RazonSoc, Me.Neto, Me.Exento, Me.Iva, Me.total, Me.Fingreso})
        Me.DGVDetalle.Location = New System.Drawing.Point(7, 144)
        Me.DGVDetalle.Name = "DGVDetalle"
        Me.DGVDetalle.ReadOnly = True
        Me.DGVDetalle.RowHeadersWidth = 8
        Me.DGVDetalle.Size = New System.Drawing.Size(922, 213)
        Me.DGVDetalle.TabIndex = 5
        '
        'idLBRDetalle
        '
        Me.idLBRDetalle.DataPropertyName = "idLBRDetalle"
        Me.idLBRDetalle.HeaderText = "idLBRDetalle"
        Me.idLBRDetalle.Name = "idLBRDetalle"
        Me.idLBRDetalle.ReadOnly = True
        Me.idLBRDetalle.Visible = False
        '
        'idLBRCabeza
        '
        Me.idLBRCabeza.DataPropertyName = "idLBRCabeza"
        Me.idLBRCabeza.HeaderText = "idLBRCabeza"
        Me.idLBRCabeza.Name = "idLBRCabeza"
        Me.idLBRCabeza.ReadOnly = True
        Me.idLBRCabeza.Visible = False
        '
        'IdDTECabeza
        '
        Me.IdDTECabeza.DataPropertyName = "IdDTECabeza"
        Me.IdDTECabeza.HeaderText = "IdDTECabeza"
        Me.IdDTECabeza.Name = "IdDTECabeza"
        Me.IdDTECabeza.ReadOnly = True
        Me.IdDTECabeza.Visible = False
        '
        'idLibroCabeza
        '
        Me.idLibroCabeza.DataPropertyName = "idLibroCabeza"
        Me.idLibroCabeza.HeaderText = "idLibroCabeza"
        Me.idLibroCabeza.Name = "idLibroCabeza"
        Me.idLibroCabeza.ReadOnly = True
        Me.idLibroCabeza.Visible = False
        '
        'Femision
        '
        Me.Femision.DataPropertyName = "Femision"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Femision.DefaultCellStyle = DataGridViewCellStyle23
        Me.Femision.HeaderText = "Fecha"
        Me.Femision.Name = "Femision"
        Me.Femision.ReadOnly = True
        Me.Femision.Width = 80
        '
        'NomTipoDTE
        '
        Me.NomTipoDTE.DataPropertyName = "NomTipoDTE"
        Me.NomTipoDTE.HeaderText = "Tipo Documento"
        Me.NomTipoDTE.Name = "NomTipoDTE"
        Me.NomTipoDTE.ReadOnly = True
        Me.NomTipoDTE.Visible = False
        Me.NomTipoDTE.Width = 150
        '
        'Tipodte
        '
        Me.Tipodte.DataPropertyName = "Tipodte"
        Me.Tipodte.HeaderText = "Tipo dte"
        Me.Tipodte.Name = "Tipodte"
        Me.Tipodte.ReadOnly = True
        Me.Tipodte.Width = 80
        '
        'FolioDTE
        '
        Me.FolioDTE.DataPropertyName = "FolioDTE"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle24.NullValue = Nothing
        Me.FolioDTE.DefaultCellStyle = DataGridViewCellStyle24
        Me.FolioDTE.HeaderText = "Nro Doc"
        Me.FolioDTE.Name = "FolioDTE"
        Me.FolioDTE.ReadOnly = True
        Me.FolioDTE.Width = 70
        '
        'Rut
        '
        Me.Rut.DataPropertyName = "RutReceptor"
        Me.Rut.HeaderText = "Rut"
        Me.Rut.Name = "Rut"
        Me.Rut.ReadOnly = True
        Me.Rut.Width = 90
        '
        'RazonSoc
        '
        Me.RazonSoc.DataPropertyName = "Rsocial"
        Me.RazonSoc.HeaderText = "Razon Social"
        Me.RazonSoc.Name = "RazonSoc"
        Me.RazonSoc.ReadOnly = True
        Me.RazonSoc.Width = 190
        '
        'Neto
        '
        Me.Neto.DataPropertyName = "Neto"
        DataGridViewCellStyle25.Format = "N2"
        DataGridViewCellStyle25.NullValue = Nothing
        Me.Neto.DefaultCellStyle = DataGridViewCellStyle25
        Me.Neto.HeaderText = "Neto"
        Me.Neto.Name = "Neto"
        Me.Neto.ReadOnly = True
        Me.Neto.Width = 80
        '
        'Exento
        '
        Me.Exento.DataPropertyName = "Exento"
        DataGridViewCellStyle26.Format = "N2"
        DataGridViewCellStyle26.NullValue = Nothing
        Me.Exento.DefaultCellStyle = DataGridViewCellStyle26
        Me.Exento.HeaderText = "Exento"
        Me.Exento.Name = "Exento"
        Me.Exento.ReadOnly = True
        Me.Exento.Width = 80
        '
        'Iva
        '
        Me.Iva.DataPropertyName = "Iva"
        DataGridViewCellStyle27.Format = "N2"
        DataGridViewCellStyle27.NullValue = Nothing
        Me.Iva.DefaultCellStyle = DataGridViewCellStyle27
        Me.Iva.HeaderText = "Iva"
        Me.Iva.Name = "Iva"
        Me.Iva.ReadOnly = True
        Me.Iva.Width = 80
        '
        'total
        '
        Me.total.DataPropertyName = "total"
        DataGridViewCellStyle28.Format = "N2"
        DataGridViewCellStyle28.NullValue = Nothing
        Me.total.DefaultCellStyle = DataGridViewCellStyle28
        Me.total.HeaderText = "Total"
        Me.total.Name = "total"
        Me.total.ReadOnly = True
        Me.total.Width = 90
        '
        'Fingreso
        '
        Me.Fingreso.DataPropertyName = "Fingreso"
        Me.Fingreso.HeaderText = "Fingreso"
        Me.Fingreso.Name = "Fingreso"
        Me.Fingreso.ReadOnly = True
        Me.Fingreso.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(4, 128)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(185, 13)
        Me.Label2.TabIndex = 259
        Me.Label2.Text = "Documentos Asignados al Libro"
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(982, 12)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 404
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(4, 361)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(109, 13)
        Me.Label3.TabIndex = 405
        Me.Label3.Text = "Resumen de Libro"
        '
        'ButtonEliminar
        '
        Me.ButtonEliminar.Location = New System.Drawing.Point(12, 55)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEliminar.TabIndex = 0
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        '
        'butttonverificar
        '
        Me.butttonverificar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butttonverificar.Location = New System.Drawing.Point(882, 55)
        Me.butttonverificar.Name = "butttonverificar"
        Me.butttonverificar.Size = New System.Drawing.Size(125, 20)
        Me.butttonverificar.TabIndex = 4
        Me.butttonverificar.Text = "Verificar Libro"
        Me.butttonverificar.UseVisualStyleBackColor = True
        '
        'ButtonNotas
        '
        Me.ButtonNotas.Location = New System.Drawing.Point(308, 55)
        Me.ButtonNotas.Name = "ButtonNotas"
        Me.ButtonNotas.Size = New System.Drawing.Size(60, 20)
        Me.ButtonNotas.TabIndex = 406
        Me.ButtonNotas.Text = "Notas"
        Me.ButtonNotas.UseVisualStyleBackColor = True
        '
        'FormDTELibrosEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1013, 525)
        Me.Controls.Add(Me.ButtonNotas)
        Me.Controls.Add(Me.butttonverificar)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.DGVDetalle)
        Me.Controls.Add(Me.PanelRecursos)
        Me.Controls.Add(Me.PanelCabeza)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.ButtonEnviarSII)
        Me.Controls.Add(Me.DGVAdelantos)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.PictureBox2)
        Me.Name = "FormDTELibrosEdit"
        Me.Text = "Edicion Libros Electronicos"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PanelRecursos.ResumeLayout(False)
        Me.PanelCabeza.ResumeLayout(False)
        Me.PanelCabeza.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVAdelantos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVDetalle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PanelRecursos As System.Windows.Forms.Panel
    Friend WithEvents ButtonRecBorrar As System.Windows.Forms.Button
    Friend WithEvents ButtonRecNueva As System.Windows.Forms.Button
    Friend WithEvents PanelCabeza As System.Windows.Forms.Panel
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtoperacion As System.Windows.Forms.TextBox
    Friend WithEvents txtingreso As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtano As System.Windows.Forms.TextBox
    Friend WithEvents txtmes As System.Windows.Forms.TextBox
    Friend WithEvents ButtonImprimir As System.Windows.Forms.Button
    Friend WithEvents ButtonEditar As System.Windows.Forms.Button
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonEnviarSII As System.Windows.Forms.Button
    Friend WithEvents DGVAdelantos As System.Windows.Forms.DataGridView
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents DGVDetalle As System.Windows.Forms.DataGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ButtonEliminar As System.Windows.Forms.Button
    Friend WithEvents txtestado As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents butttonverificar As System.Windows.Forms.Button
    Friend WithEvents txttipolibro As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Rtipodte As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Documentos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotMntNeto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OpExentas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotMntExe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotMntIVA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotMntTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotOpIVARec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotOpIVANoRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotMntIVANoRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codmotivo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idLBRDetalle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idLBRCabeza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdDTECabeza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idLibroCabeza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Femision As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NomTipoDTE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Tipodte As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FolioDTE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Rut As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RazonSoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Neto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Exento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Iva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents total As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fingreso As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonNotas As System.Windows.Forms.Button
End Class
