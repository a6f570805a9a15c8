<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormVISeguimientoDocumentalE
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormVISeguimientoDocumentalE))
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.LblAccion = New System.Windows.Forms.Label()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ButtonImprimir = New System.Windows.Forms.Button()
        Me.ButtonEnviar = New System.Windows.Forms.Button()
        Me.ButtonNotas = New System.Windows.Forms.Button()
        Me.ButtonEliminar = New System.Windows.Forms.Button()
        Me.ButtonNuevo = New System.Windows.Forms.Button()
        Me.ButtonEditar = New System.Windows.Forms.Button()
        Me.ButtonGrabar = New System.Windows.Forms.Button()
        Me.PanelDetalle = New System.Windows.Forms.Panel()
        Me.DGVBuscar = New System.Windows.Forms.DataGridView()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PanelCabeza = New System.Windows.Forms.Panel()
        Me.TxtTipoUsoDocumental = New System.Windows.Forms.TextBox()
        Me.TxtNombre = New System.Windows.Forms.TextBox()
        Me.LblIdAdmin = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.comboTipoDoc = New System.Windows.Forms.ComboBox()
        Me.TxtIdAdmin = New System.Windows.Forms.TextBox()
        Me.IdAdmin = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RazonSocial = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreCliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreGlosa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.idParametro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreDocumento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Orden = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FechaEntrada = New Infragistics.Win.UltraDataGridView.UltraDateTimeEditorColumn(Me.components)
        Me.FechaSalida = New Infragistics.Win.UltraDataGridView.UltraDateTimeEditorColumn(Me.components)
        Me.PanelDetalle.SuspendLayout()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelCabeza.SuspendLayout()
        Me.SuspendLayout()
        '
        'LblAccion
        '
        Me.LblAccion.AutoSize = True
        Me.LblAccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAccion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccion.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblAccion.Location = New System.Drawing.Point(12, 29)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Size = New System.Drawing.Size(48, 16)
        Me.LblAccion.TabIndex = 588
        Me.LblAccion.Text = "Accion"
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(747, 29)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 592
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(421, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(303, 23)
        Me.Label1.TabIndex = 591
        Me.Label1.Text = "Seguimiento Documental Edición"
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(302, 81)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(64, 19)
        Me.ButtonImprimir.TabIndex = 655
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        Me.ButtonImprimir.Visible = False
        '
        'ButtonEnviar
        '
        Me.ButtonEnviar.Location = New System.Drawing.Point(559, 80)
        Me.ButtonEnviar.Name = "ButtonEnviar"
        Me.ButtonEnviar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEnviar.TabIndex = 654
        Me.ButtonEnviar.Text = "Enviar"
        Me.ButtonEnviar.UseVisualStyleBackColor = True
        Me.ButtonEnviar.Visible = False
        '
        'ButtonNotas
        '
        Me.ButtonNotas.Location = New System.Drawing.Point(232, 81)
        Me.ButtonNotas.Name = "ButtonNotas"
        Me.ButtonNotas.Size = New System.Drawing.Size(64, 19)
        Me.ButtonNotas.TabIndex = 653
        Me.ButtonNotas.Text = "Notas"
        Me.ButtonNotas.UseVisualStyleBackColor = True
        Me.ButtonNotas.Visible = False
        '
        'ButtonEliminar
        '
        Me.ButtonEliminar.Location = New System.Drawing.Point(78, 80)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEliminar.TabIndex = 652
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(8, 80)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(64, 20)
        Me.ButtonNuevo.TabIndex = 650
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        Me.ButtonNuevo.Visible = False
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(629, 80)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEditar.TabIndex = 651
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Location = New System.Drawing.Point(699, 80)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonGrabar.TabIndex = 649
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'PanelDetalle
        '
        Me.PanelDetalle.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelDetalle.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelDetalle.Controls.Add(Me.DGVBuscar)
        Me.PanelDetalle.Controls.Add(Me.Label13)
        Me.PanelDetalle.Location = New System.Drawing.Point(15, 159)
        Me.PanelDetalle.Name = "PanelDetalle"
        Me.PanelDetalle.Size = New System.Drawing.Size(748, 284)
        Me.PanelDetalle.TabIndex = 688
        '
        'DGVBuscar
        '
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.AllowUserToResizeRows = False
        Me.DGVBuscar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DGVBuscar.BackgroundColor = System.Drawing.Color.White
        Me.DGVBuscar.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVBuscar.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdAdmin, Me.RazonSocial, Me.NombreCliente, Me.Id, Me.NombreGlosa, Me.idParametro, Me.NombreDocumento, Me.Orden, Me.FechaEntrada, Me.FechaSalida})
        Me.DGVBuscar.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystroke
        Me.DGVBuscar.Location = New System.Drawing.Point(8, 22)
        Me.DGVBuscar.MultiSelect = False
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGVBuscar.Size = New System.Drawing.Size(714, 217)
        Me.DGVBuscar.TabIndex = 718
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(5, 6)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(145, 13)
        Me.Label13.TabIndex = 717
        Me.Label13.Text = "Documentos Requeridos"
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox4.Location = New System.Drawing.Point(0, 449)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(786, 42)
        Me.PictureBox4.TabIndex = 617
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox3.Location = New System.Drawing.Point(0, 76)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(786, 29)
        Me.PictureBox3.TabIndex = 593
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(786, 76)
        Me.PictureBox2.TabIndex = 585
        Me.PictureBox2.TabStop = False
        '
        'PanelCabeza
        '
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza.Controls.Add(Me.TxtTipoUsoDocumental)
        Me.PanelCabeza.Controls.Add(Me.TxtNombre)
        Me.PanelCabeza.Controls.Add(Me.LblIdAdmin)
        Me.PanelCabeza.Controls.Add(Me.Label8)
        Me.PanelCabeza.Controls.Add(Me.comboTipoDoc)
        Me.PanelCabeza.Controls.Add(Me.TxtIdAdmin)
        Me.PanelCabeza.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelCabeza.Location = New System.Drawing.Point(0, 105)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(786, 48)
        Me.PanelCabeza.TabIndex = 689
        '
        'TxtTipoUsoDocumental
        '
        Me.TxtTipoUsoDocumental.Enabled = False
        Me.TxtTipoUsoDocumental.Location = New System.Drawing.Point(713, 9)
        Me.TxtTipoUsoDocumental.MaxLength = 100
        Me.TxtTipoUsoDocumental.Name = "TxtTipoUsoDocumental"
        Me.TxtTipoUsoDocumental.ReadOnly = True
        Me.TxtTipoUsoDocumental.Size = New System.Drawing.Size(245, 20)
        Me.TxtTipoUsoDocumental.TabIndex = 722
        Me.TxtTipoUsoDocumental.Visible = False
        '
        'TxtNombre
        '
        Me.TxtNombre.Enabled = False
        Me.TxtNombre.Location = New System.Drawing.Point(405, 9)
        Me.TxtNombre.MaxLength = 100
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.ReadOnly = True
        Me.TxtNombre.Size = New System.Drawing.Size(302, 20)
        Me.TxtNombre.TabIndex = 721
        '
        'LblIdAdmin
        '
        Me.LblIdAdmin.AutoSize = True
        Me.LblIdAdmin.Location = New System.Drawing.Point(292, 14)
        Me.LblIdAdmin.Name = "LblIdAdmin"
        Me.LblIdAdmin.Size = New System.Drawing.Size(51, 13)
        Me.LblIdAdmin.TabIndex = 720
        Me.LblIdAdmin.Text = "Id. Admin"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(15, 14)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(110, 13)
        Me.Label8.TabIndex = 718
        Me.Label8.Text = "Tipo Uso Documental"
        '
        'comboTipoDoc
        '
        Me.comboTipoDoc.FormattingEnabled = True
        Me.comboTipoDoc.Location = New System.Drawing.Point(131, 9)
        Me.comboTipoDoc.Name = "comboTipoDoc"
        Me.comboTipoDoc.Size = New System.Drawing.Size(135, 21)
        Me.comboTipoDoc.TabIndex = 719
        '
        'TxtIdAdmin
        '
        Me.TxtIdAdmin.Enabled = False
        Me.TxtIdAdmin.Location = New System.Drawing.Point(349, 9)
        Me.TxtIdAdmin.Name = "TxtIdAdmin"
        Me.TxtIdAdmin.Size = New System.Drawing.Size(50, 20)
        Me.TxtIdAdmin.TabIndex = 717
        '
        'IdAdmin
        '
        Me.IdAdmin.DataPropertyName = "IdAdmin"
        Me.IdAdmin.HeaderText = "IdAdmin"
        Me.IdAdmin.Name = "IdAdmin"
        Me.IdAdmin.ReadOnly = True
        Me.IdAdmin.Visible = False
        '
        'RazonSocial
        '
        Me.RazonSocial.DataPropertyName = "RazonSocial"
        Me.RazonSocial.HeaderText = "Razon Social"
        Me.RazonSocial.Name = "RazonSocial"
        Me.RazonSocial.ReadOnly = True
        Me.RazonSocial.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.RazonSocial.Visible = False
        Me.RazonSocial.Width = 150
        '
        'NombreCliente
        '
        Me.NombreCliente.DataPropertyName = "NombreCliente"
        Me.NombreCliente.HeaderText = "Nombre Cliente"
        Me.NombreCliente.Name = "NombreCliente"
        Me.NombreCliente.ReadOnly = True
        Me.NombreCliente.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.NombreCliente.Visible = False
        Me.NombreCliente.Width = 150
        '
        'Id
        '
        Me.Id.DataPropertyName = "Id"
        Me.Id.HeaderText = "IdAdminDocum"
        Me.Id.Name = "Id"
        Me.Id.ReadOnly = True
        Me.Id.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Id.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'NombreGlosa
        '
        Me.NombreGlosa.DataPropertyName = "NombreGlosa"
        Me.NombreGlosa.HeaderText = "Tipo Doc."
        Me.NombreGlosa.Name = "NombreGlosa"
        Me.NombreGlosa.ReadOnly = True
        Me.NombreGlosa.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.NombreGlosa.Visible = False
        '
        'idParametro
        '
        Me.idParametro.DataPropertyName = "idParametro"
        Me.idParametro.HeaderText = "Id."
        Me.idParametro.Name = "idParametro"
        Me.idParametro.ReadOnly = True
        Me.idParametro.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'NombreDocumento
        '
        Me.NombreDocumento.DataPropertyName = "NombreDocumento"
        Me.NombreDocumento.HeaderText = "Nombre"
        Me.NombreDocumento.Name = "NombreDocumento"
        Me.NombreDocumento.ReadOnly = True
        Me.NombreDocumento.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.NombreDocumento.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.NombreDocumento.Width = 200
        '
        'Orden
        '
        Me.Orden.DataPropertyName = "Orden"
        Me.Orden.HeaderText = "Orden"
        Me.Orden.Name = "Orden"
        Me.Orden.ReadOnly = True
        Me.Orden.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Orden.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Orden.Width = 60
        '
        'FechaEntrada
        '
        Me.FechaEntrada.DataPropertyName = "FechaEntrada"
        DataGridViewCellStyle1.Format = "d"
        DataGridViewCellStyle1.NullValue = "01/01/1900"
        Me.FechaEntrada.DefaultCellStyle = DataGridViewCellStyle1
        Me.FechaEntrada.DefaultNewRowValue = resources.GetObject("FechaEntrada.DefaultNewRowValue")
        Me.FechaEntrada.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.[Default]
        Me.FechaEntrada.DropDownCalendarAlignment = Infragistics.Win.DropDownListAlignment.Left
        Me.FechaEntrada.HeaderText = "Fecha Entrada"
        Me.FechaEntrada.MaskInput = ""
        Me.FechaEntrada.Name = "FechaEntrada"
        Me.FechaEntrada.PromptChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FechaEntrada.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FechaEntrada.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.FechaEntrada.SpinButtonAlignment = Infragistics.Win.SpinButtonDisplayStyle.None
        '
        'FechaSalida
        '
        Me.FechaSalida.DataPropertyName = "FechaSalida"
        DataGridViewCellStyle2.Format = "d"
        DataGridViewCellStyle2.NullValue = "01/01/1900"
        Me.FechaSalida.DefaultCellStyle = DataGridViewCellStyle2
        Me.FechaSalida.DefaultNewRowValue = New Date(CType(0, Long))
        Me.FechaSalida.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.[Default]
        Me.FechaSalida.DropDownCalendarAlignment = Infragistics.Win.DropDownListAlignment.Left
        Me.FechaSalida.HeaderText = "Fecha Salida"
        Me.FechaSalida.MaskInput = ""
        Me.FechaSalida.Name = "FechaSalida"
        Me.FechaSalida.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FechaSalida.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.FechaSalida.SpinButtonAlignment = Infragistics.Win.SpinButtonDisplayStyle.None
        '
        'FormVISeguimientoDocumentalE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(786, 491)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.ButtonEnviar)
        Me.Controls.Add(Me.ButtonNotas)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.PanelCabeza)
        Me.Controls.Add(Me.PanelDetalle)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.PictureBox2)
        Me.Name = "FormVISeguimientoDocumentalE"
        Me.Text = "Seguimiento Documental"
        Me.PanelDetalle.ResumeLayout(False)
        Me.PanelDetalle.PerformLayout()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelCabeza.ResumeLayout(False)
        Me.PanelCabeza.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents LblAccion As System.Windows.Forms.Label
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonImprimir As System.Windows.Forms.Button
    Friend WithEvents ButtonEnviar As System.Windows.Forms.Button
    Friend WithEvents ButtonNotas As System.Windows.Forms.Button
    Friend WithEvents ButtonEliminar As System.Windows.Forms.Button
    Friend WithEvents ButtonNuevo As System.Windows.Forms.Button
    Friend WithEvents ButtonEditar As System.Windows.Forms.Button
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents PanelDetalle As System.Windows.Forms.Panel
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents PanelCabeza As System.Windows.Forms.Panel
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents LblIdAdmin As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents comboTipoDoc As System.Windows.Forms.ComboBox
    Friend WithEvents TxtIdAdmin As System.Windows.Forms.TextBox
    Friend WithEvents TxtTipoUsoDocumental As System.Windows.Forms.TextBox
    Friend WithEvents IdAdmin As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RazonSocial As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreCliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreGlosa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idParametro As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreDocumento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Orden As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaEntrada As Infragistics.Win.UltraDataGridView.UltraDateTimeEditorColumn
    Friend WithEvents FechaSalida As Infragistics.Win.UltraDataGridView.UltraDateTimeEditorColumn
End Class
