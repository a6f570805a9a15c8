<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBRecursos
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ButtonSeleccionar = New System.Windows.Forms.Button()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ButtonImprimir = New System.Windows.Forms.Button()
        Me.ButtonNuevo = New System.Windows.Forms.Button()
        Me.ButtonBuscar = New System.Windows.Forms.Button()
        Me.ComboVigente = New System.Windows.Forms.ComboBox()
        Me.ComboTipoCosto = New System.Windows.Forms.ComboBox()
        Me.ComboConStock = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtNombreClase = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtIdRec = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtNombre = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ButtonEditar = New System.Windows.Forms.Button()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.TxtClase = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ButtonAyudaClase = New System.Windows.Forms.Button()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.ComboTipoUso = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ListBClaseN1 = New System.Windows.Forms.ListBox()
        Me.ListBClaseN3 = New System.Windows.Forms.ListBox()
        Me.ListBClaseN2 = New System.Windows.Forms.ListBox()
        Me.ButtonEliminar = New System.Windows.Forms.Button()
        Me.TabStockCritico = New System.Windows.Forms.TabPage()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ButtonSR = New System.Windows.Forms.Button()
        Me.ButtonExporta = New System.Windows.Forms.Button()
        Me.ButtonEliminarStock = New System.Windows.Forms.Button()
        Me.DGVStockCritico = New System.Windows.Forms.DataGridView()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.ButtonInsertarSelec = New System.Windows.Forms.Button()
        Me.ButtonBorrarSelec = New System.Windows.Forms.Button()
        Me.DGVBuscar = New System.Windows.Forms.DataGridView()
        Me.Sel = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.IdRecurso = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdRec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Unidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreClase = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Clase = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ConStock = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoCosto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Vigente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabRecursos = New System.Windows.Forms.TabControl()
        Me.SelStock = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.conStock2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.idRecurso2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdRecursoStock = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreSC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreClaseSC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UnidadSC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClaseSC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StockMinimo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CantidadStock = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CantidadOC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NroOC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CantidadSR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Diferencia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.APedir = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabStockCritico.SuspendLayout()
        CType(Me.DGVStockCritico, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabRecursos.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonSeleccionar
        '
        Me.ButtonSeleccionar.Location = New System.Drawing.Point(987, 48)
        Me.ButtonSeleccionar.Name = "ButtonSeleccionar"
        Me.ButtonSeleccionar.Size = New System.Drawing.Size(83, 20)
        Me.ButtonSeleccionar.TabIndex = 10
        Me.ButtonSeleccionar.Text = "Seleccionar"
        Me.ButtonSeleccionar.UseVisualStyleBackColor = True
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox4.Location = New System.Drawing.Point(0, 708)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1109, 15)
        Me.PictureBox4.TabIndex = 52
        Me.PictureBox4.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.PowderBlue
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(831, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(187, 23)
        Me.Label1.TabIndex = 50
        Me.Label1.Text = "Recursos Busqueda"
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1109, 42)
        Me.PictureBox2.TabIndex = 49
        Me.PictureBox2.TabStop = False
        '
        'ButtonImprimir
        '
        Me.ButtonImprimir.Location = New System.Drawing.Point(113, 47)
        Me.ButtonImprimir.Name = "ButtonImprimir"
        Me.ButtonImprimir.Size = New System.Drawing.Size(83, 20)
        Me.ButtonImprimir.TabIndex = 13
        Me.ButtonImprimir.Text = "Imprimir"
        Me.ButtonImprimir.UseVisualStyleBackColor = True
        '
        'ButtonNuevo
        '
        Me.ButtonNuevo.Location = New System.Drawing.Point(24, 48)
        Me.ButtonNuevo.Name = "ButtonNuevo"
        Me.ButtonNuevo.Size = New System.Drawing.Size(83, 20)
        Me.ButtonNuevo.TabIndex = 12
        Me.ButtonNuevo.Text = "Nuevo"
        Me.ButtonNuevo.UseVisualStyleBackColor = True
        '
        'ButtonBuscar
        '
        Me.ButtonBuscar.Location = New System.Drawing.Point(64, 629)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonBuscar.TabIndex = 8
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        '
        'ComboVigente
        '
        Me.ComboVigente.FormattingEnabled = True
        Me.ComboVigente.Location = New System.Drawing.Point(80, 214)
        Me.ComboVigente.Name = "ComboVigente"
        Me.ComboVigente.Size = New System.Drawing.Size(52, 21)
        Me.ComboVigente.TabIndex = 7
        '
        'ComboTipoCosto
        '
        Me.ComboTipoCosto.FormattingEnabled = True
        Me.ComboTipoCosto.Location = New System.Drawing.Point(80, 135)
        Me.ComboTipoCosto.Name = "ComboTipoCosto"
        Me.ComboTipoCosto.Size = New System.Drawing.Size(116, 21)
        Me.ComboTipoCosto.TabIndex = 5
        '
        'ComboConStock
        '
        Me.ComboConStock.FormattingEnabled = True
        Me.ComboConStock.Location = New System.Drawing.Point(80, 162)
        Me.ComboConStock.Name = "ComboConStock"
        Me.ComboConStock.Size = New System.Drawing.Size(52, 21)
        Me.ComboConStock.TabIndex = 6
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(14, 219)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(43, 13)
        Me.Label8.TabIndex = 41
        Me.Label8.Text = "Vigente"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(14, 140)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, 13)
        Me.Label6.TabIndex = 39
        Me.Label6.Text = "Tipo Costo"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(14, 167)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(57, 13)
        Me.Label5.TabIndex = 38
        Me.Label5.Text = "Con Stock"
        '
        'TxtNombreClase
        '
        Me.TxtNombreClase.Location = New System.Drawing.Point(495, 48)
        Me.TxtNombreClase.Name = "TxtNombreClase"
        Me.TxtNombreClase.Size = New System.Drawing.Size(198, 20)
        Me.TxtNombreClase.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.Location = New System.Drawing.Point(418, 52)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(67, 13)
        Me.Label4.TabIndex = 36
        Me.Label4.Text = "Clase Nomb."
        '
        'TxtIdRec
        '
        Me.TxtIdRec.Location = New System.Drawing.Point(80, 110)
        Me.TxtIdRec.Name = "TxtIdRec"
        Me.TxtIdRec.Size = New System.Drawing.Size(116, 20)
        Me.TxtIdRec.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(14, 114)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 13)
        Me.Label3.TabIndex = 34
        Me.Label3.Text = "Codigo"
        '
        'TxtNombre
        '
        Me.TxtNombre.Location = New System.Drawing.Point(80, 85)
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.Size = New System.Drawing.Size(116, 20)
        Me.TxtNombre.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 88)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 32
        Me.Label2.Text = "Nombre"
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(9, 78)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(215, 584)
        Me.PictureBox1.TabIndex = 31
        Me.PictureBox1.TabStop = False
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(896, 48)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(83, 20)
        Me.ButtonEditar.TabIndex = 11
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(0, 42)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1109, 31)
        Me.PictureBox3.TabIndex = 51
        Me.PictureBox3.TabStop = False
        '
        'TxtClase
        '
        Me.TxtClase.Location = New System.Drawing.Point(295, 48)
        Me.TxtClase.Name = "TxtClase"
        Me.TxtClase.Size = New System.Drawing.Size(92, 20)
        Me.TxtClase.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.Location = New System.Drawing.Point(229, 52)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 13)
        Me.Label7.TabIndex = 54
        Me.Label7.Text = "Clase Cod."
        '
        'ButtonAyudaClase
        '
        Me.ButtonAyudaClase.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaClase.Location = New System.Drawing.Point(393, 48)
        Me.ButtonAyudaClase.Name = "ButtonAyudaClase"
        Me.ButtonAyudaClase.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaClase.TabIndex = 2
        Me.ButtonAyudaClase.Text = "?"
        Me.ButtonAyudaClase.UseVisualStyleBackColor = True
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(1050, 9)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 14
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'ComboTipoUso
        '
        Me.ComboTipoUso.FormattingEnabled = True
        Me.ComboTipoUso.Location = New System.Drawing.Point(80, 188)
        Me.ComboTipoUso.Name = "ComboTipoUso"
        Me.ComboTipoUso.Size = New System.Drawing.Size(116, 21)
        Me.ComboTipoUso.TabIndex = 55
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(14, 194)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(50, 13)
        Me.Label9.TabIndex = 56
        Me.Label9.Text = "Tipo Uso"
        '
        'ListBClaseN1
        '
        Me.ListBClaseN1.FormattingEnabled = True
        Me.ListBClaseN1.Location = New System.Drawing.Point(17, 245)
        Me.ListBClaseN1.Name = "ListBClaseN1"
        Me.ListBClaseN1.Size = New System.Drawing.Size(191, 95)
        Me.ListBClaseN1.TabIndex = 587
        '
        'ListBClaseN3
        '
        Me.ListBClaseN3.FormattingEnabled = True
        Me.ListBClaseN3.Location = New System.Drawing.Point(17, 478)
        Me.ListBClaseN3.Name = "ListBClaseN3"
        Me.ListBClaseN3.Size = New System.Drawing.Size(191, 147)
        Me.ListBClaseN3.TabIndex = 628
        '
        'ListBClaseN2
        '
        Me.ListBClaseN2.FormattingEnabled = True
        Me.ListBClaseN2.Location = New System.Drawing.Point(17, 348)
        Me.ListBClaseN2.Name = "ListBClaseN2"
        Me.ListBClaseN2.Size = New System.Drawing.Size(191, 121)
        Me.ListBClaseN2.TabIndex = 627
        '
        'ButtonEliminar
        '
        Me.ButtonEliminar.Location = New System.Drawing.Point(800, 48)
        Me.ButtonEliminar.Name = "ButtonEliminar"
        Me.ButtonEliminar.Size = New System.Drawing.Size(83, 20)
        Me.ButtonEliminar.TabIndex = 629
        Me.ButtonEliminar.Text = "Eliminar"
        Me.ButtonEliminar.UseVisualStyleBackColor = True
        Me.ButtonEliminar.Visible = False
        '
        'TabStockCritico
        '
        Me.TabStockCritico.BackColor = System.Drawing.SystemColors.Control
        Me.TabStockCritico.Controls.Add(Me.Button1)
        Me.TabStockCritico.Controls.Add(Me.ButtonSR)
        Me.TabStockCritico.Controls.Add(Me.ButtonExporta)
        Me.TabStockCritico.Controls.Add(Me.ButtonEliminarStock)
        Me.TabStockCritico.Controls.Add(Me.DGVStockCritico)
        Me.TabStockCritico.Location = New System.Drawing.Point(4, 22)
        Me.TabStockCritico.Name = "TabStockCritico"
        Me.TabStockCritico.Padding = New System.Windows.Forms.Padding(3)
        Me.TabStockCritico.Size = New System.Drawing.Size(869, 593)
        Me.TabStockCritico.TabIndex = 1
        Me.TabStockCritico.Text = "Stock Crítico"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(6, 7)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(120, 22)
        Me.Button1.TabIndex = 632
        Me.Button1.Text = "Actualizar"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ButtonSR
        '
        Me.ButtonSR.Location = New System.Drawing.Point(411, 7)
        Me.ButtonSR.Name = "ButtonSR"
        Me.ButtonSR.Size = New System.Drawing.Size(120, 22)
        Me.ButtonSR.TabIndex = 4
        Me.ButtonSR.Text = "Solicitar Recurso"
        Me.ButtonSR.UseVisualStyleBackColor = True
        '
        'ButtonExporta
        '
        Me.ButtonExporta.Location = New System.Drawing.Point(276, 7)
        Me.ButtonExporta.Name = "ButtonExporta"
        Me.ButtonExporta.Size = New System.Drawing.Size(120, 22)
        Me.ButtonExporta.TabIndex = 3
        Me.ButtonExporta.Text = "Imprimir"
        Me.ButtonExporta.UseVisualStyleBackColor = True
        '
        'ButtonEliminarStock
        '
        Me.ButtonEliminarStock.Location = New System.Drawing.Point(141, 7)
        Me.ButtonEliminarStock.Name = "ButtonEliminarStock"
        Me.ButtonEliminarStock.Size = New System.Drawing.Size(120, 22)
        Me.ButtonEliminarStock.TabIndex = 1
        Me.ButtonEliminarStock.Text = "Eliminar"
        Me.ButtonEliminarStock.UseVisualStyleBackColor = True
        '
        'DGVStockCritico
        '
        Me.DGVStockCritico.AllowUserToAddRows = False
        Me.DGVStockCritico.AllowUserToDeleteRows = False
        Me.DGVStockCritico.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVStockCritico.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVStockCritico.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SelStock, Me.conStock2, Me.idRecurso2, Me.IdRecursoStock, Me.NombreSC, Me.NombreClaseSC, Me.UnidadSC, Me.ClaseSC, Me.StockMinimo, Me.CantidadStock, Me.CantidadOC, Me.NroOC, Me.CantidadSR, Me.Diferencia, Me.APedir})
        Me.DGVStockCritico.Location = New System.Drawing.Point(6, 35)
        Me.DGVStockCritico.Name = "DGVStockCritico"
        Me.DGVStockCritico.RowHeadersWidth = 11
        Me.DGVStockCritico.Size = New System.Drawing.Size(860, 552)
        Me.DGVStockCritico.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.ButtonInsertarSelec)
        Me.TabPage1.Controls.Add(Me.ButtonBorrarSelec)
        Me.TabPage1.Controls.Add(Me.DGVBuscar)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(869, 593)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Recursos"
        '
        'ButtonInsertarSelec
        '
        Me.ButtonInsertarSelec.Location = New System.Drawing.Point(123, 9)
        Me.ButtonInsertarSelec.Name = "ButtonInsertarSelec"
        Me.ButtonInsertarSelec.Size = New System.Drawing.Size(126, 22)
        Me.ButtonInsertarSelec.TabIndex = 11
        Me.ButtonInsertarSelec.Text = "Insertar Selección"
        Me.ButtonInsertarSelec.UseVisualStyleBackColor = True
        '
        'ButtonBorrarSelec
        '
        Me.ButtonBorrarSelec.Location = New System.Drawing.Point(8, 9)
        Me.ButtonBorrarSelec.Name = "ButtonBorrarSelec"
        Me.ButtonBorrarSelec.Size = New System.Drawing.Size(109, 22)
        Me.ButtonBorrarSelec.TabIndex = 10
        Me.ButtonBorrarSelec.Text = "Borrar Selección"
        Me.ButtonBorrarSelec.UseVisualStyleBackColor = True
        '
        'DGVBuscar
        '
        Me.DGVBuscar.AllowUserToAddRows = False
        Me.DGVBuscar.AllowUserToDeleteRows = False
        Me.DGVBuscar.AllowUserToOrderColumns = True
        Me.DGVBuscar.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVBuscar.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVBuscar.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DGVBuscar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBuscar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Sel, Me.IdRecurso, Me.IdRec, Me.Nombre, Me.Unidad, Me.NombreClase, Me.Clase, Me.ConStock, Me.TipoCosto, Me.Vigente})
        Me.DGVBuscar.Location = New System.Drawing.Point(8, 35)
        Me.DGVBuscar.Name = "DGVBuscar"
        Me.DGVBuscar.RowHeadersWidth = 11
        Me.DGVBuscar.RowTemplate.Height = 15
        Me.DGVBuscar.Size = New System.Drawing.Size(853, 548)
        Me.DGVBuscar.TabIndex = 9
        '
        'Sel
        '
        Me.Sel.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Sel.HeaderText = "Sel"
        Me.Sel.Name = "Sel"
        Me.Sel.Width = 60
        '
        'IdRecurso
        '
        Me.IdRecurso.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.IdRecurso.DataPropertyName = "IdRecurso"
        Me.IdRecurso.HeaderText = "IdRecurso"
        Me.IdRecurso.Name = "IdRecurso"
        Me.IdRecurso.ReadOnly = True
        Me.IdRecurso.Visible = False
        '
        'IdRec
        '
        Me.IdRec.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.IdRec.DataPropertyName = "IdRec"
        Me.IdRec.HeaderText = "Codigo"
        Me.IdRec.Name = "IdRec"
        Me.IdRec.ReadOnly = True
        Me.IdRec.Width = 70
        '
        'Nombre
        '
        Me.Nombre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Nombre.DataPropertyName = "Nombre"
        Me.Nombre.FillWeight = 450.0!
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.MinimumWidth = 300
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        '
        'Unidad
        '
        Me.Unidad.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Unidad.DataPropertyName = "Unidad"
        Me.Unidad.HeaderText = "Unidad"
        Me.Unidad.Name = "Unidad"
        Me.Unidad.ReadOnly = True
        Me.Unidad.Width = 80
        '
        'NombreClase
        '
        Me.NombreClase.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NombreClase.DataPropertyName = "NombreClase"
        Me.NombreClase.HeaderText = "Nombre Clase"
        Me.NombreClase.Name = "NombreClase"
        Me.NombreClase.ReadOnly = True
        Me.NombreClase.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'Clase
        '
        Me.Clase.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Clase.DataPropertyName = "Clase"
        Me.Clase.HeaderText = "Clase"
        Me.Clase.Name = "Clase"
        Me.Clase.ReadOnly = True
        Me.Clase.Width = 70
        '
        'ConStock
        '
        Me.ConStock.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ConStock.DataPropertyName = "ConStock"
        Me.ConStock.HeaderText = "C/Stock"
        Me.ConStock.Name = "ConStock"
        Me.ConStock.ReadOnly = True
        Me.ConStock.Width = 50
        '
        'TipoCosto
        '
        Me.TipoCosto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TipoCosto.DataPropertyName = "TipoCosto"
        Me.TipoCosto.HeaderText = "Tipo Costo"
        Me.TipoCosto.Name = "TipoCosto"
        Me.TipoCosto.ReadOnly = True
        '
        'Vigente
        '
        Me.Vigente.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Vigente.DataPropertyName = "Vigente"
        Me.Vigente.HeaderText = "Vigente"
        Me.Vigente.Name = "Vigente"
        Me.Vigente.ReadOnly = True
        Me.Vigente.Width = 50
        '
        'TabRecursos
        '
        Me.TabRecursos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabRecursos.Controls.Add(Me.TabPage1)
        Me.TabRecursos.Controls.Add(Me.TabStockCritico)
        Me.TabRecursos.Location = New System.Drawing.Point(232, 83)
        Me.TabRecursos.Name = "TabRecursos"
        Me.TabRecursos.SelectedIndex = 0
        Me.TabRecursos.Size = New System.Drawing.Size(877, 619)
        Me.TabRecursos.TabIndex = 630
        '
        'SelStock
        '
        Me.SelStock.HeaderText = "Sel"
        Me.SelStock.Name = "SelStock"
        Me.SelStock.Width = 60
        '
        'conStock2
        '
        Me.conStock2.DataPropertyName = "conStock"
        Me.conStock2.HeaderText = "conStock"
        Me.conStock2.Name = "conStock2"
        Me.conStock2.Visible = False
        '
        'idRecurso2
        '
        Me.idRecurso2.DataPropertyName = "idRecurso"
        Me.idRecurso2.HeaderText = "idRecurso"
        Me.idRecurso2.Name = "idRecurso2"
        Me.idRecurso2.Visible = False
        '
        'IdRecursoStock
        '
        Me.IdRecursoStock.DataPropertyName = "IdRec"
        Me.IdRecursoStock.HeaderText = "Codigo"
        Me.IdRecursoStock.Name = "IdRecursoStock"
        Me.IdRecursoStock.Width = 90
        '
        'NombreSC
        '
        Me.NombreSC.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NombreSC.DataPropertyName = "Nombre"
        Me.NombreSC.FillWeight = 132.4324!
        Me.NombreSC.HeaderText = "Nombre"
        Me.NombreSC.MinimumWidth = 80
        Me.NombreSC.Name = "NombreSC"
        Me.NombreSC.ReadOnly = True
        '
        'NombreClaseSC
        '
        Me.NombreClaseSC.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NombreClaseSC.DataPropertyName = "NombreClase"
        Me.NombreClaseSC.HeaderText = "Nombre Clase"
        Me.NombreClaseSC.MinimumWidth = 80
        Me.NombreClaseSC.Name = "NombreClaseSC"
        Me.NombreClaseSC.ReadOnly = True
        '
        'UnidadSC
        '
        Me.UnidadSC.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.UnidadSC.DataPropertyName = "Unidad"
        Me.UnidadSC.FillWeight = 94.5946!
        Me.UnidadSC.HeaderText = "Unidad"
        Me.UnidadSC.Name = "UnidadSC"
        Me.UnidadSC.ReadOnly = True
        Me.UnidadSC.Width = 70
        '
        'ClaseSC
        '
        Me.ClaseSC.DataPropertyName = "Clase"
        Me.ClaseSC.HeaderText = "Clase"
        Me.ClaseSC.Name = "ClaseSC"
        Me.ClaseSC.ReadOnly = True
        Me.ClaseSC.Visible = False
        '
        'StockMinimo
        '
        Me.StockMinimo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.StockMinimo.DataPropertyName = "stock_minimo"
        DataGridViewCellStyle1.Format = "N2"
        DataGridViewCellStyle1.NullValue = "0"
        Me.StockMinimo.DefaultCellStyle = DataGridViewCellStyle1
        Me.StockMinimo.FillWeight = 94.5946!
        Me.StockMinimo.HeaderText = "Stock Minimo"
        Me.StockMinimo.Name = "StockMinimo"
        Me.StockMinimo.Width = 92
        '
        'CantidadStock
        '
        Me.CantidadStock.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CantidadStock.DataPropertyName = "CantidadStock"
        DataGridViewCellStyle2.Format = "N2"
        DataGridViewCellStyle2.NullValue = "0"
        Me.CantidadStock.DefaultCellStyle = DataGridViewCellStyle2
        Me.CantidadStock.FillWeight = 94.5946!
        Me.CantidadStock.HeaderText = "CantidadStock"
        Me.CantidadStock.Name = "CantidadStock"
        Me.CantidadStock.ReadOnly = True
        Me.CantidadStock.Width = 93
        '
        'CantidadOC
        '
        Me.CantidadOC.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CantidadOC.DataPropertyName = "OCpendiente"
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = "0"
        Me.CantidadOC.DefaultCellStyle = DataGridViewCellStyle3
        Me.CantidadOC.FillWeight = 94.5946!
        Me.CantidadOC.HeaderText = "Con OC Pendiente"
        Me.CantidadOC.Name = "CantidadOC"
        Me.CantidadOC.ReadOnly = True
        Me.CantidadOC.Width = 93
        '
        'NroOC
        '
        Me.NroOC.DataPropertyName = "NroOC"
        Me.NroOC.HeaderText = "NroOC"
        Me.NroOC.Name = "NroOC"
        Me.NroOC.ReadOnly = True
        Me.NroOC.Width = 50
        '
        'CantidadSR
        '
        Me.CantidadSR.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CantidadSR.DataPropertyName = "PedidoPendiente"
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = "0"
        Me.CantidadSR.DefaultCellStyle = DataGridViewCellStyle4
        Me.CantidadSR.FillWeight = 94.5946!
        Me.CantidadSR.HeaderText = "Con Pedido Pendiente"
        Me.CantidadSR.Name = "CantidadSR"
        Me.CantidadSR.ReadOnly = True
        Me.CantidadSR.Width = 93
        '
        'Diferencia
        '
        Me.Diferencia.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Diferencia.DataPropertyName = "DIFERENCIA"
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = "0"
        Me.Diferencia.DefaultCellStyle = DataGridViewCellStyle5
        Me.Diferencia.FillWeight = 94.5946!
        Me.Diferencia.HeaderText = "Diferencia"
        Me.Diferencia.Name = "Diferencia"
        Me.Diferencia.ReadOnly = True
        Me.Diferencia.Width = 80
        '
        'APedir
        '
        Me.APedir.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.APedir.DataPropertyName = "APedir"
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = "0"
        Me.APedir.DefaultCellStyle = DataGridViewCellStyle6
        Me.APedir.HeaderText = "A Pedir"
        Me.APedir.Name = "APedir"
        Me.APedir.Width = 80
        '
        'FormBRecursos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1109, 723)
        Me.Controls.Add(Me.TabRecursos)
        Me.Controls.Add(Me.ButtonEliminar)
        Me.Controls.Add(Me.ListBClaseN3)
        Me.Controls.Add(Me.ListBClaseN2)
        Me.Controls.Add(Me.ListBClaseN1)
        Me.Controls.Add(Me.ComboTipoUso)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.ButtonAyudaClase)
        Me.Controls.Add(Me.TxtClase)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.ButtonSeleccionar)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ButtonImprimir)
        Me.Controls.Add(Me.ButtonNuevo)
        Me.Controls.Add(Me.ButtonBuscar)
        Me.Controls.Add(Me.ComboVigente)
        Me.Controls.Add(Me.ComboTipoCosto)
        Me.Controls.Add(Me.ComboConStock)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TxtNombreClase)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtIdRec)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtNombre)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Name = "FormBRecursos"
        Me.Text = "Recursos"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabStockCritico.ResumeLayout(False)
        CType(Me.DGVStockCritico, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        CType(Me.DGVBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabRecursos.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonSeleccionar As System.Windows.Forms.Button
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonImprimir As System.Windows.Forms.Button
    Friend WithEvents ButtonNuevo As System.Windows.Forms.Button
    Friend WithEvents ButtonBuscar As System.Windows.Forms.Button
    Friend WithEvents ComboVigente As System.Windows.Forms.ComboBox
    Friend WithEvents ComboTipoCosto As System.Windows.Forms.ComboBox
    Friend WithEvents ComboConStock As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtNombreClase As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtIdRec As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonEditar As System.Windows.Forms.Button
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtClase As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyudaClase As System.Windows.Forms.Button
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents ComboTipoUso As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ListBClaseN1 As System.Windows.Forms.ListBox
    Friend WithEvents ListBClaseN3 As System.Windows.Forms.ListBox
    Friend WithEvents ListBClaseN2 As System.Windows.Forms.ListBox
    Friend WithEvents ButtonEliminar As System.Windows.Forms.Button
    Friend WithEvents TabStockCritico As System.Windows.Forms.TabPage
    Friend WithEvents ButtonSR As System.Windows.Forms.Button
    Friend WithEvents ButtonExporta As System.Windows.Forms.Button
    Friend WithEvents ButtonEliminarStock As System.Windows.Forms.Button
    Friend WithEvents DGVStockCritico As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents ButtonInsertarSelec As System.Windows.Forms.Button
    Friend WithEvents ButtonBorrarSelec As System.Windows.Forms.Button
    Friend WithEvents DGVBuscar As System.Windows.Forms.DataGridView
    Friend WithEvents Sel As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents IdRecurso As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Unidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreClase As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Clase As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ConStock As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoCosto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Vigente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TabRecursos As System.Windows.Forms.TabControl
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents SelStock As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents conStock2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idRecurso2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdRecursoStock As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreSC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombreClaseSC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnidadSC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClaseSC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StockMinimo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantidadStock As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantidadOC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NroOC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CantidadSR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Diferencia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents APedir As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
