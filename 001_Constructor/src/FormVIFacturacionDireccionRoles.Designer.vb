<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormVIFacturacionDireccionRoles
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
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ButtonImprimir = New System.Windows.Forms.Button()
        Me.TxtEstado = New System.Windows.Forms.TextBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.TxtIdDocumento = New System.Windows.Forms.TextBox()
        Me.TxtEstadoAprobado = New System.Windows.Forms.TextBox()
        Me.LblAccion = New System.Windows.Forms.Label()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.TxtIdAdmin = New System.Windows.Forms.TextBox()
        Me.TxtIdProyecto = New System.Windows.Forms.TextBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PanelCabeza = New System.Windows.Forms.Panel()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.TxtNombreProyecto = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.TxtCodProyecto = New System.Windows.Forms.TextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.DGVDetalle = New System.Windows.Forms.DataGridView()
        Me.Grilla = New Constructor.Grilla()
        Me.ButtonAdjuntos = New System.Windows.Forms.Button()
        Me.ButtonNotas = New System.Windows.Forms.Button()
        Me.TxtIdPer = New System.Windows.Forms.TextBox()
        Me.Exportador = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter(Me.components)
        Me.SaveFile = New System.Windows.Forms.SaveFileDialog()
        Me.ButtonExportar = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ComboOrden = New System.Windows.Forms.ComboBox()
        Me.txtGlosaFact = New System.Windows.Forms.TextBox()
        Me.Seleccion = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.IdPer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdProyDet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdAdminDet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdAdmin = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodProd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Razonsocial = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Rut = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreProd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UniProd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ubicacion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Rol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Direccion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FechaEntrega = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreNivel1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreNivel2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreNivel3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreNivel4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Glosa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CampoTexto4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Propiedad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelCabeza.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.DGVDetalle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grilla, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(14, 51)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(64, 20)
        Me.ButtonImprimir.TabIndex = 789
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        Me.ButtonImprimir.Visible = False
        '
        'TxtEstado
        '
        Me.TxtEstado.Location = New System.Drawing.Point(759, 7)
        Me.TxtEstado.Name = "TxtEstado"
        Me.TxtEstado.ReadOnly = True
        Me.TxtEstado.Size = New System.Drawing.Size(92, 20)
        Me.TxtEstado.TabIndex = 17
        Me.TxtEstado.Visible = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox4.Location = New System.Drawing.Point(0, 611)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1001, 21)
        Me.PictureBox4.TabIndex = 788
        Me.PictureBox4.TabStop = False
        '
        'TxtIdDocumento
        '
        Me.TxtIdDocumento.Enabled = False
        Me.TxtIdDocumento.Location = New System.Drawing.Point(182, 12)
        Me.TxtIdDocumento.MaxLength = 20
        Me.TxtIdDocumento.Name = "TxtIdDocumento"
        Me.TxtIdDocumento.Size = New System.Drawing.Size(64, 20)
        Me.TxtIdDocumento.TabIndex = 2
        Me.TxtIdDocumento.Visible = False
        '
        'TxtEstadoAprobado
        '
        Me.TxtEstadoAprobado.Location = New System.Drawing.Point(867, 7)
        Me.TxtEstadoAprobado.Name = "TxtEstadoAprobado"
        Me.TxtEstadoAprobado.ReadOnly = True
        Me.TxtEstadoAprobado.Size = New System.Drawing.Size(92, 20)
        Me.TxtEstadoAprobado.TabIndex = 19
        Me.TxtEstadoAprobado.Visible = False
        '
        'LblAccion
        '
        Me.LblAccion.AutoSize = True
        Me.LblAccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAccion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccion.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblAccion.Location = New System.Drawing.Point(22, 9)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Size = New System.Drawing.Size(48, 16)
        Me.LblAccion.TabIndex = 790
        Me.LblAccion.Text = "Accion"
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(909, 16)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 793
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'TxtIdAdmin
        '
        Me.TxtIdAdmin.Enabled = False
        Me.TxtIdAdmin.Location = New System.Drawing.Point(197, 16)
        Me.TxtIdAdmin.MaxLength = 20
        Me.TxtIdAdmin.Name = "TxtIdAdmin"
        Me.TxtIdAdmin.ReadOnly = True
        Me.TxtIdAdmin.Size = New System.Drawing.Size(39, 20)
        Me.TxtIdAdmin.TabIndex = 797
        Me.TxtIdAdmin.Visible = False
        '
        'TxtIdProyecto
        '
        Me.TxtIdProyecto.Location = New System.Drawing.Point(513, 51)
        Me.TxtIdProyecto.Name = "TxtIdProyecto"
        Me.TxtIdProyecto.Size = New System.Drawing.Size(122, 20)
        Me.TxtIdProyecto.TabIndex = 796
        Me.TxtIdProyecto.Visible = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox3.Location = New System.Drawing.Point(0, 47)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1001, 34)
        Me.PictureBox3.TabIndex = 787
        Me.PictureBox3.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(625, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(241, 23)
        Me.Label1.TabIndex = 785
        Me.Label1.Text = "Detalles Dirección y Roles"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(5, 13)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(152, 13)
        Me.Label12.TabIndex = 589
        Me.Label12.Text = "Ubicaciones del Proyecto"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1001, 47)
        Me.PictureBox2.TabIndex = 786
        Me.PictureBox2.TabStop = False
        '
        'PanelCabeza
        '
        Me.PanelCabeza.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza.Controls.Add(Me.TxtEstado)
        Me.PanelCabeza.Controls.Add(Me.TxtIdDocumento)
        Me.PanelCabeza.Controls.Add(Me.TxtEstadoAprobado)
        Me.PanelCabeza.Controls.Add(Me.Label48)
        Me.PanelCabeza.Controls.Add(Me.TxtNombreProyecto)
        Me.PanelCabeza.Controls.Add(Me.Label39)
        Me.PanelCabeza.Controls.Add(Me.TxtCodProyecto)
        Me.PanelCabeza.Location = New System.Drawing.Point(7, 82)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(989, 50)
        Me.PanelCabeza.TabIndex = 794
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(21, 16)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(71, 13)
        Me.Label48.TabIndex = 414
        Me.Label48.Text = "Cod.Proyecto"
        '
        'TxtNombreProyecto
        '
        Me.TxtNombreProyecto.Location = New System.Drawing.Point(341, 13)
        Me.TxtNombreProyecto.MaxLength = 30
        Me.TxtNombreProyecto.Name = "TxtNombreProyecto"
        Me.TxtNombreProyecto.Size = New System.Drawing.Size(246, 20)
        Me.TxtNombreProyecto.TabIndex = 3
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(267, 17)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(44, 13)
        Me.Label39.TabIndex = 413
        Me.Label39.Text = "Nombre"
        '
        'TxtCodProyecto
        '
        Me.TxtCodProyecto.Location = New System.Drawing.Point(96, 12)
        Me.TxtCodProyecto.MaxLength = 10
        Me.TxtCodProyecto.Name = "TxtCodProyecto"
        Me.TxtCodProyecto.Size = New System.Drawing.Size(80, 20)
        Me.TxtCodProyecto.TabIndex = 1
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.DGVDetalle)
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Controls.Add(Me.Grilla)
        Me.Panel3.Location = New System.Drawing.Point(7, 138)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(989, 433)
        Me.Panel3.TabIndex = 795
        '
        'DGVDetalle
        '
        Me.DGVDetalle.AllowUserToAddRows = False
        Me.DGVDetalle.AllowUserToDeleteRows = False
        Me.DGVDetalle.AllowUserToResizeRows = False
        Me.DGVDetalle.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVDetalle.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVDetalle.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Seleccion, Me.IdPer, Me.IdProyDet, Me.IdAdminDet, Me.IdAdmin, Me.CodProd, Me.Razonsocial, Me.Rut, Me.NombreProd, Me.UniProd, Me.Ubicacion, Me.Rol, Me.Direccion, Me.FechaEntrega, Me.NombreNivel1, Me.NombreNivel2, Me.NombreNivel3, Me.NombreNivel4, Me.Glosa, Me.CampoTexto4, Me.Propiedad})
        Me.DGVDetalle.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystroke
        Me.DGVDetalle.Location = New System.Drawing.Point(6, 36)
        Me.DGVDetalle.Name = "DGVDetalle"
        Me.DGVDetalle.RowHeadersWidth = 10
        Me.DGVDetalle.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGVDetalle.Size = New System.Drawing.Size(972, 390)
        Me.DGVDetalle.TabIndex = 637
        '
        'Grilla
        '
        Me.Grilla.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.SystemColors.Window
        Appearance1.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.Grilla.DisplayLayout.Appearance = Appearance1
        Me.Grilla.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.Grilla.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Grilla.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance2.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance2.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance2.BorderColor = System.Drawing.SystemColors.Window
        Me.Grilla.DisplayLayout.GroupByBox.Appearance = Appearance2
        Appearance3.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Grilla.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance3
        Me.Grilla.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Grilla.DisplayLayout.GroupByBox.Prompt = "Arrastre una columna hacia acá para agrupar con respecto a esa columna..."
        Appearance4.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance4.BackColor2 = System.Drawing.SystemColors.Control
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance4.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Grilla.DisplayLayout.GroupByBox.PromptAppearance = Appearance4
        Me.Grilla.DisplayLayout.MaxColScrollRegions = 1
        Me.Grilla.DisplayLayout.MaxRowScrollRegions = 1
        Appearance5.BackColor = System.Drawing.SystemColors.Window
        Appearance5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Grilla.DisplayLayout.Override.ActiveCellAppearance = Appearance5
        Appearance6.BackColor = System.Drawing.SystemColors.Highlight
        Appearance6.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Grilla.DisplayLayout.Override.ActiveRowAppearance = Appearance6
        Me.Grilla.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.Free
        Me.Grilla.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
        Me.Grilla.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.Grilla.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance7.BackColor = System.Drawing.SystemColors.Window
        Me.Grilla.DisplayLayout.Override.CardAreaAppearance = Appearance7
        Appearance8.BorderColor = System.Drawing.Color.Silver
        Appearance8.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.Grilla.DisplayLayout.Override.CellAppearance = Appearance8
        Me.Grilla.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.Grilla.DisplayLayout.Override.CellPadding = 0
        Appearance9.BackColor = System.Drawing.SystemColors.Control
        Appearance9.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance9.BorderColor = System.Drawing.SystemColors.Window
        Me.Grilla.DisplayLayout.Override.GroupByRowAppearance = Appearance9
        Appearance10.TextHAlignAsString = "Left"
        Me.Grilla.DisplayLayout.Override.HeaderAppearance = Appearance10
        Me.Grilla.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.Grilla.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance11.BackColor = System.Drawing.SystemColors.Window
        Appearance11.BorderColor = System.Drawing.Color.Silver
        Me.Grilla.DisplayLayout.Override.RowAppearance = Appearance11
        Me.Grilla.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance12.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Grilla.DisplayLayout.Override.TemplateAddRowAppearance = Appearance12
        Me.Grilla.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.Grilla.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.Grilla.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.Grilla.Location = New System.Drawing.Point(211, 108)
        Me.Grilla.Name = "Grilla"
        Me.Grilla.Size = New System.Drawing.Size(403, 155)
        Me.Grilla.TabIndex = 640
        Me.Grilla.Text = "Grilla1"
        '
        'ButtonAdjuntos
        '
        Me.ButtonAdjuntos.Location = New System.Drawing.Point(156, 51)
        Me.ButtonAdjuntos.Name = "ButtonAdjuntos"
        Me.ButtonAdjuntos.Size = New System.Drawing.Size(64, 20)
        Me.ButtonAdjuntos.TabIndex = 792
        Me.ButtonAdjuntos.Text = "Adjuntos"
        Me.ButtonAdjuntos.UseVisualStyleBackColor = True
        Me.ButtonAdjuntos.Visible = False
        '
        'ButtonNotas
        '
        Me.ButtonNotas.Location = New System.Drawing.Point(86, 51)
        Me.ButtonNotas.Name = "ButtonNotas"
        Me.ButtonNotas.Size = New System.Drawing.Size(64, 20)
        Me.ButtonNotas.TabIndex = 791
        Me.ButtonNotas.Text = "Notas"
        Me.ButtonNotas.UseVisualStyleBackColor = True
        Me.ButtonNotas.Visible = False
        '
        'TxtIdPer
        '
        Me.TxtIdPer.Enabled = False
        Me.TxtIdPer.Location = New System.Drawing.Point(277, 14)
        Me.TxtIdPer.MaxLength = 20
        Me.TxtIdPer.Name = "TxtIdPer"
        Me.TxtIdPer.ReadOnly = True
        Me.TxtIdPer.Size = New System.Drawing.Size(39, 20)
        Me.TxtIdPer.TabIndex = 798
        Me.TxtIdPer.Visible = False
        '
        'SaveFile
        '
        Me.SaveFile.Filter = "Archivos Excel |*.xls"
        '
        'ButtonExportar
        '
        Me.ButtonExportar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonExportar.Location = New System.Drawing.Point(808, 53)
        Me.ButtonExportar.Name = "ButtonExportar"
        Me.ButtonExportar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonExportar.TabIndex = 638
        Me.ButtonExportar.Text = "Exportar"
        Me.ButtonExportar.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(22, 580)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(36, 13)
        Me.Label15.TabIndex = 800
        Me.Label15.Text = "Orden"
        '
        'ComboOrden
        '
        Me.ComboOrden.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.ComboOrden.FormattingEnabled = True
        Me.ComboOrden.Location = New System.Drawing.Point(64, 577)
        Me.ComboOrden.Name = "ComboOrden"
        Me.ComboOrden.Size = New System.Drawing.Size(121, 21)
        Me.ComboOrden.TabIndex = 799
        '
        'txtGlosaFact
        '
        Me.txtGlosaFact.Location = New System.Drawing.Point(315, 56)
        Me.txtGlosaFact.MaxLength = 20
        Me.txtGlosaFact.Name = "txtGlosaFact"
        Me.txtGlosaFact.ReadOnly = True
        Me.txtGlosaFact.Size = New System.Drawing.Size(28, 20)
        Me.txtGlosaFact.TabIndex = 4013
        Me.txtGlosaFact.Visible = False
        '
        'Seleccion
        '
        Me.Seleccion.DataPropertyName = "Seleccion"
        Me.Seleccion.HeaderText = "Sel."
        Me.Seleccion.MinimumWidth = 35
        Me.Seleccion.Name = "Seleccion"
        Me.Seleccion.Visible = False
        Me.Seleccion.Width = 35
        '
        'IdPer
        '
        Me.IdPer.DataPropertyName = "IdPer"
        Me.IdPer.HeaderText = "IdPer"
        Me.IdPer.Name = "IdPer"
        Me.IdPer.ReadOnly = True
        Me.IdPer.Visible = False
        '
        'IdProyDet
        '
        Me.IdProyDet.DataPropertyName = "IdProyDet"
        Me.IdProyDet.HeaderText = "IdProyDet"
        Me.IdProyDet.Name = "IdProyDet"
        Me.IdProyDet.ReadOnly = True
        Me.IdProyDet.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.IdProyDet.Visible = False
        '
        'IdAdminDet
        '
        Me.IdAdminDet.DataPropertyName = "IdAdminDet"
        Me.IdAdminDet.HeaderText = "IdAdminDet"
        Me.IdAdminDet.Name = "IdAdminDet"
        Me.IdAdminDet.Visible = False
        '
        'IdAdmin
        '
        Me.IdAdmin.DataPropertyName = "IdAdmin"
        Me.IdAdmin.HeaderText = "IdAdmin"
        Me.IdAdmin.Name = "IdAdmin"
        Me.IdAdmin.Visible = False
        '
        'CodProd
        '
        Me.CodProd.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CodProd.DataPropertyName = "CodProd"
        Me.CodProd.FillWeight = 120.0!
        Me.CodProd.HeaderText = "Codigo Prod."
        Me.CodProd.MinimumWidth = 80
        Me.CodProd.Name = "CodProd"
        Me.CodProd.ReadOnly = True
        Me.CodProd.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'Razonsocial
        '
        Me.Razonsocial.DataPropertyName = "Razonsocial"
        Me.Razonsocial.HeaderText = "Razonsocial"
        Me.Razonsocial.MinimumWidth = 200
        Me.Razonsocial.Name = "Razonsocial"
        Me.Razonsocial.ReadOnly = True
        Me.Razonsocial.Visible = False
        Me.Razonsocial.Width = 200
        '
        'Rut
        '
        Me.Rut.DataPropertyName = "Rut"
        Me.Rut.HeaderText = "Rut"
        Me.Rut.Name = "Rut"
        Me.Rut.ReadOnly = True
        Me.Rut.Visible = False
        '
        'NombreProd
        '
        Me.NombreProd.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NombreProd.DataPropertyName = "NombreProd"
        Me.NombreProd.FillWeight = 200.0!
        Me.NombreProd.HeaderText = "Nombre Producto"
        Me.NombreProd.MinimumWidth = 200
        Me.NombreProd.Name = "NombreProd"
        Me.NombreProd.ReadOnly = True
        '
        'UniProd
        '
        Me.UniProd.DataPropertyName = "UniProd"
        Me.UniProd.HeaderText = "UniProd"
        Me.UniProd.Name = "UniProd"
        Me.UniProd.ReadOnly = True
        Me.UniProd.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.UniProd.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.UniProd.Visible = False
        Me.UniProd.Width = 55
        '
        'Ubicacion
        '
        Me.Ubicacion.DataPropertyName = "Ubicacion"
        Me.Ubicacion.FillWeight = 200.0!
        Me.Ubicacion.HeaderText = "Ubicacion"
        Me.Ubicacion.MinimumWidth = 50
        Me.Ubicacion.Name = "Ubicacion"
        Me.Ubicacion.ReadOnly = True
        Me.Ubicacion.Width = 110
        '
        'Rol
        '
        Me.Rol.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Rol.DataPropertyName = "Rol"
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Rol.DefaultCellStyle = DataGridViewCellStyle1
        Me.Rol.FillWeight = 200.0!
        Me.Rol.HeaderText = "Rol"
        Me.Rol.MinimumWidth = 40
        Me.Rol.Name = "Rol"
        Me.Rol.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Rol.Width = 110
        '
        'Direccion
        '
        Me.Direccion.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Direccion.DataPropertyName = "Direccion"
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Direccion.DefaultCellStyle = DataGridViewCellStyle2
        Me.Direccion.FillWeight = 300.0!
        Me.Direccion.HeaderText = "Direccion"
        Me.Direccion.MinimumWidth = 150
        Me.Direccion.Name = "Direccion"
        '
        'FechaEntrega
        '
        Me.FechaEntrega.DataPropertyName = "FechaEntrega"
        Me.FechaEntrega.HeaderText = "Fecha Entrega"
        Me.FechaEntrega.Name = "FechaEntrega"
        Me.FechaEntrega.ReadOnly = True
        Me.FechaEntrega.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FechaEntrega.Visible = False
        '
        'NombreNivel1
        '
        Me.NombreNivel1.DataPropertyName = "NombreNivel1"
        Me.NombreNivel1.HeaderText = "NombreNivel1"
        Me.NombreNivel1.Name = "NombreNivel1"
        Me.NombreNivel1.Visible = False
        '
        'NombreNivel2
        '
        Me.NombreNivel2.DataPropertyName = "NombreNivel2"
        Me.NombreNivel2.HeaderText = "NombreNivel2"
        Me.NombreNivel2.Name = "NombreNivel2"
        Me.NombreNivel2.Visible = False
        '
        'NombreNivel3
        '
        Me.NombreNivel3.DataPropertyName = "NombreNivel3"
        Me.NombreNivel3.HeaderText = "NombreNivel3"
        Me.NombreNivel3.Name = "NombreNivel3"
        Me.NombreNivel3.Visible = False
        '
        'NombreNivel4
        '
        Me.NombreNivel4.DataPropertyName = "NombreNivel4"
        Me.NombreNivel4.HeaderText = "NombreNivel4"
        Me.NombreNivel4.Name = "NombreNivel4"
        Me.NombreNivel4.Visible = False
        '
        'Glosa
        '
        Me.Glosa.DataPropertyName = "Glosa"
        Me.Glosa.HeaderText = "Glosa"
        Me.Glosa.MinimumWidth = 250
        Me.Glosa.Name = "Glosa"
        Me.Glosa.Visible = False
        Me.Glosa.Width = 250
        '
        'CampoTexto4
        '
        Me.CampoTexto4.DataPropertyName = "CampoTexto4"
        Me.CampoTexto4.HeaderText = "CampoTexto4"
        Me.CampoTexto4.Name = "CampoTexto4"
        Me.CampoTexto4.Visible = False
        '
        'Propiedad
        '
        Me.Propiedad.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Propiedad.DataPropertyName = "Propiedad"
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Propiedad.DefaultCellStyle = DataGridViewCellStyle3
        Me.Propiedad.HeaderText = "Propiedad"
        Me.Propiedad.Name = "Propiedad"
        '
        'FormVIFacturacionDireccionRoles
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1001, 632)
        Me.Controls.Add(Me.txtGlosaFact)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.ComboOrden)
        Me.Controls.Add(Me.ButtonExportar)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.TxtIdAdmin)
        Me.Controls.Add(Me.TxtIdProyecto)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PanelCabeza)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.ButtonAdjuntos)
        Me.Controls.Add(Me.ButtonNotas)
        Me.Controls.Add(Me.TxtIdPer)
        Me.Name = "FormVIFacturacionDireccionRoles"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Dirección y Roles"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelCabeza.ResumeLayout(False)
        Me.PanelCabeza.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.DGVDetalle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grilla, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonImprimir As System.Windows.Forms.Button
    Friend WithEvents TxtEstado As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtIdDocumento As System.Windows.Forms.TextBox
    Friend WithEvents TxtEstadoAprobado As System.Windows.Forms.TextBox
    Friend WithEvents LblAccion As System.Windows.Forms.Label
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents TxtIdAdmin As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdProyecto As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PanelCabeza As System.Windows.Forms.Panel
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents TxtNombreProyecto As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents TxtCodProyecto As System.Windows.Forms.TextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents ButtonAdjuntos As System.Windows.Forms.Button
    Friend WithEvents ButtonNotas As System.Windows.Forms.Button
    Friend WithEvents TxtIdPer As System.Windows.Forms.TextBox
    Friend WithEvents DGVDetalle As System.Windows.Forms.DataGridView
    Private WithEvents Grilla As Constructor.Grilla
    Friend WithEvents Exportador As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
    Friend WithEvents SaveFile As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ButtonExportar As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents ComboOrden As System.Windows.Forms.ComboBox
    Friend WithEvents txtGlosaFact As System.Windows.Forms.TextBox
    Friend WithEvents Seleccion As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents IdPer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdProyDet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdAdminDet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdAdmin As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodProd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Razonsocial As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Rut As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreProd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UniProd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ubicacion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Rol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Direccion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaEntrega As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreNivel1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreNivel2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreNivel3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreNivel4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Glosa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CampoTexto4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Propiedad As System.Windows.Forms.DataGridViewTextBoxColumn


End Class
