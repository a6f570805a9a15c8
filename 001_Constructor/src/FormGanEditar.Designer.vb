<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormGanEditar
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
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.BT_NuevoSubGrupo = New System.Windows.Forms.Button()
        Me.BT_SacarGrupo = New System.Windows.Forms.Button()
        Me.BT_NuevoGrupo = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.ButtonColor = New System.Windows.Forms.Button()
        Me.BT_pegar = New System.Windows.Forms.Button()
        Me.BT_Copiar = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtNeto = New System.Windows.Forms.TextBox()
        Me.TxtidGan = New System.Windows.Forms.TextBox()
        Me.TxtDescripcion = New System.Windows.Forms.TextBox()
        Me.TxtCodigoArea = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TxtClase = New System.Windows.Forms.TextBox()
        Me.TxtNombreClase = New System.Windows.Forms.TextBox()
        Me.Exportador = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter(Me.components)
        Me.SaveFile = New System.Windows.Forms.SaveFileDialog()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.DTPFechaDoc = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtpartidafiltro = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Combover = New System.Windows.Forms.ComboBox()
        Me.txtfechacomienzo = New System.Windows.Forms.TextBox()
        Me.txtnomtbrec = New System.Windows.Forms.TextBox()
        Me.txtnomtbpar = New System.Windows.Forms.TextBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.txtnropto = New System.Windows.Forms.TextBox()
        Me.btnactrec = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.COMBOFAENA = New System.Windows.Forms.ComboBox()
        Me.COMBOLABOR = New System.Windows.Forms.ComboBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.DGVPartidas = New Constructor.Grilla()
        Me.Button6 = New System.Windows.Forms.Button()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.DGVPartidas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(1088, 5)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 409
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(873, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(209, 23)
        Me.Label1.TabIndex = 407
        Me.Label1.Text = "Presupuesto Detallado"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1120, 32)
        Me.PictureBox2.TabIndex = 408
        Me.PictureBox2.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox4.Location = New System.Drawing.Point(0, 474)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1120, 28)
        Me.PictureBox4.TabIndex = 410
        Me.PictureBox4.TabStop = False
        '
        'BT_NuevoSubGrupo
        '
        Me.BT_NuevoSubGrupo.Location = New System.Drawing.Point(388, 10)
        Me.BT_NuevoSubGrupo.Name = "BT_NuevoSubGrupo"
        Me.BT_NuevoSubGrupo.Size = New System.Drawing.Size(122, 20)
        Me.BT_NuevoSubGrupo.TabIndex = 60
        Me.BT_NuevoSubGrupo.Text = "Nuevo SubGrupo"
        Me.BT_NuevoSubGrupo.UseVisualStyleBackColor = True
        '
        'BT_SacarGrupo
        '
        Me.BT_SacarGrupo.Location = New System.Drawing.Point(172, 10)
        Me.BT_SacarGrupo.Name = "BT_SacarGrupo"
        Me.BT_SacarGrupo.Size = New System.Drawing.Size(81, 20)
        Me.BT_SacarGrupo.TabIndex = 58
        Me.BT_SacarGrupo.Text = "Mover a Raiz"
        Me.BT_SacarGrupo.UseVisualStyleBackColor = True
        '
        'BT_NuevoGrupo
        '
        Me.BT_NuevoGrupo.Location = New System.Drawing.Point(261, 10)
        Me.BT_NuevoGrupo.Name = "BT_NuevoGrupo"
        Me.BT_NuevoGrupo.Size = New System.Drawing.Size(122, 20)
        Me.BT_NuevoGrupo.TabIndex = 57
        Me.BT_NuevoGrupo.Text = "Nuevo Grupo"
        Me.BT_NuevoGrupo.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.BT_NuevoSubGrupo)
        Me.Panel3.Controls.Add(Me.ButtonColor)
        Me.Panel3.Controls.Add(Me.BT_SacarGrupo)
        Me.Panel3.Controls.Add(Me.BT_NuevoGrupo)
        Me.Panel3.Controls.Add(Me.BT_pegar)
        Me.Panel3.Controls.Add(Me.BT_Copiar)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.TxtNeto)
        Me.Panel3.Location = New System.Drawing.Point(0, 425)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1146, 43)
        Me.Panel3.TabIndex = 411
        Me.Panel3.Visible = False
        '
        'ButtonColor
        '
        Me.ButtonColor.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonColor.Location = New System.Drawing.Point(579, 10)
        Me.ButtonColor.Name = "ButtonColor"
        Me.ButtonColor.Size = New System.Drawing.Size(122, 20)
        Me.ButtonColor.TabIndex = 59
        Me.ButtonColor.Text = "Agrega Color"
        Me.ButtonColor.UseVisualStyleBackColor = False
        '
        'BT_pegar
        '
        Me.BT_pegar.Location = New System.Drawing.Point(94, 10)
        Me.BT_pegar.Name = "BT_pegar"
        Me.BT_pegar.Size = New System.Drawing.Size(72, 20)
        Me.BT_pegar.TabIndex = 56
        Me.BT_pegar.Text = "Pegar"
        Me.BT_pegar.UseVisualStyleBackColor = True
        '
        'BT_Copiar
        '
        Me.BT_Copiar.Location = New System.Drawing.Point(16, 10)
        Me.BT_Copiar.Name = "BT_Copiar"
        Me.BT_Copiar.Size = New System.Drawing.Size(72, 20)
        Me.BT_Copiar.TabIndex = 55
        Me.BT_Copiar.Text = "Cortar"
        Me.BT_Copiar.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(810, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(30, 13)
        Me.Label6.TabIndex = 53
        Me.Label6.Text = "Neto"
        '
        'TxtNeto
        '
        Me.TxtNeto.Location = New System.Drawing.Point(846, 12)
        Me.TxtNeto.Name = "TxtNeto"
        Me.TxtNeto.ReadOnly = True
        Me.TxtNeto.Size = New System.Drawing.Size(81, 20)
        Me.TxtNeto.TabIndex = 54
        Me.TxtNeto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtidGan
        '
        Me.TxtidGan.Location = New System.Drawing.Point(449, 8)
        Me.TxtidGan.Name = "TxtidGan"
        Me.TxtidGan.Size = New System.Drawing.Size(100, 20)
        Me.TxtidGan.TabIndex = 61
        Me.TxtidGan.Visible = False
        '
        'TxtDescripcion
        '
        Me.TxtDescripcion.Location = New System.Drawing.Point(555, 8)
        Me.TxtDescripcion.Name = "TxtDescripcion"
        Me.TxtDescripcion.Size = New System.Drawing.Size(100, 20)
        Me.TxtDescripcion.TabIndex = 412
        Me.TxtDescripcion.Visible = False
        '
        'TxtCodigoArea
        '
        Me.TxtCodigoArea.Location = New System.Drawing.Point(658, 8)
        Me.TxtCodigoArea.Name = "TxtCodigoArea"
        Me.TxtCodigoArea.Size = New System.Drawing.Size(100, 20)
        Me.TxtCodigoArea.TabIndex = 413
        Me.TxtCodigoArea.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(11, 38)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(117, 23)
        Me.Button1.TabIndex = 414
        Me.Button1.Text = "Ver Gantt Recursos"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TxtClase
        '
        Me.TxtClase.Location = New System.Drawing.Point(343, 8)
        Me.TxtClase.Name = "TxtClase"
        Me.TxtClase.Size = New System.Drawing.Size(100, 20)
        Me.TxtClase.TabIndex = 415
        Me.TxtClase.Visible = False
        '
        'TxtNombreClase
        '
        Me.TxtNombreClase.Location = New System.Drawing.Point(237, 8)
        Me.TxtNombreClase.Name = "TxtNombreClase"
        Me.TxtNombreClase.Size = New System.Drawing.Size(100, 20)
        Me.TxtNombreClase.TabIndex = 416
        Me.TxtNombreClase.Visible = False
        '
        'SaveFile
        '
        Me.SaveFile.Filter = "Archivos Excel |*.xls"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(991, 38)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(117, 23)
        Me.Button2.TabIndex = 417
        Me.Button2.Text = "Exporta a Excel"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(256, 44)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(38, 13)
        Me.Label8.TabIndex = 418
        Me.Label8.Text = "Desde"
        '
        'DTPFechaDoc
        '
        Me.DTPFechaDoc.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFechaDoc.Location = New System.Drawing.Point(307, 40)
        Me.DTPFechaDoc.Name = "DTPFechaDoc"
        Me.DTPFechaDoc.Size = New System.Drawing.Size(73, 20)
        Me.DTPFechaDoc.TabIndex = 419
        Me.DTPFechaDoc.Value = New Date(2014, 5, 1, 10, 47, 0, 0)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(18, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 13)
        Me.Label2.TabIndex = 420
        Me.Label2.Text = "Filtrar por Partida"
        '
        'txtpartidafiltro
        '
        Me.txtpartidafiltro.Location = New System.Drawing.Point(19, 28)
        Me.txtpartidafiltro.Name = "txtpartidafiltro"
        Me.txtpartidafiltro.Size = New System.Drawing.Size(358, 20)
        Me.txtpartidafiltro.TabIndex = 421
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(256, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 13)
        Me.Label3.TabIndex = 422
        Me.Label3.Text = "Mostrar"
        '
        'Combover
        '
        Me.Combover.FormattingEnabled = True
        Me.Combover.Location = New System.Drawing.Point(307, 65)
        Me.Combover.Name = "Combover"
        Me.Combover.Size = New System.Drawing.Size(73, 21)
        Me.Combover.TabIndex = 556
        '
        'txtfechacomienzo
        '
        Me.txtfechacomienzo.Location = New System.Drawing.Point(11, 5)
        Me.txtfechacomienzo.Name = "txtfechacomienzo"
        Me.txtfechacomienzo.Size = New System.Drawing.Size(39, 20)
        Me.txtfechacomienzo.TabIndex = 557
        Me.txtfechacomienzo.Visible = False
        '
        'txtnomtbrec
        '
        Me.txtnomtbrec.Location = New System.Drawing.Point(56, 5)
        Me.txtnomtbrec.Name = "txtnomtbrec"
        Me.txtnomtbrec.Size = New System.Drawing.Size(39, 20)
        Me.txtnomtbrec.TabIndex = 558
        Me.txtnomtbrec.Visible = False
        '
        'txtnomtbpar
        '
        Me.txtnomtbpar.Location = New System.Drawing.Point(101, 5)
        Me.txtnomtbpar.Name = "txtnomtbpar"
        Me.txtnomtbpar.Size = New System.Drawing.Size(39, 20)
        Me.txtnomtbpar.TabIndex = 559
        Me.txtnomtbpar.Visible = False
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(133, 37)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(117, 23)
        Me.Button3.TabIndex = 560
        Me.Button3.Text = "Ver Pto Trabajo"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'txtnropto
        '
        Me.txtnropto.Location = New System.Drawing.Point(146, 5)
        Me.txtnropto.Name = "txtnropto"
        Me.txtnropto.Size = New System.Drawing.Size(39, 20)
        Me.txtnropto.TabIndex = 561
        Me.txtnropto.Visible = False
        '
        'btnactrec
        '
        Me.btnactrec.Location = New System.Drawing.Point(11, 63)
        Me.btnactrec.Name = "btnactrec"
        Me.btnactrec.Size = New System.Drawing.Size(117, 23)
        Me.btnactrec.TabIndex = 562
        Me.btnactrec.Text = "Actualizar Recursos"
        Me.btnactrec.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(135, 63)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(115, 23)
        Me.Button4.TabIndex = 563
        Me.Button4.Text = "Ver IP"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'COMBOFAENA
        '
        Me.COMBOFAENA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.COMBOFAENA.FormattingEnabled = True
        Me.COMBOFAENA.Location = New System.Drawing.Point(806, 5)
        Me.COMBOFAENA.Name = "COMBOFAENA"
        Me.COMBOFAENA.Size = New System.Drawing.Size(36, 21)
        Me.COMBOFAENA.TabIndex = 564
        Me.COMBOFAENA.Visible = False
        '
        'COMBOLABOR
        '
        Me.COMBOLABOR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.COMBOLABOR.FormattingEnabled = True
        Me.COMBOLABOR.Location = New System.Drawing.Point(764, 7)
        Me.COMBOLABOR.Name = "COMBOLABOR"
        Me.COMBOLABOR.Size = New System.Drawing.Size(36, 21)
        Me.COMBOLABOR.TabIndex = 567
        Me.COMBOLABOR.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.txtpartidafiltro)
        Me.Panel1.Location = New System.Drawing.Point(386, 37)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(383, 53)
        Me.Panel1.TabIndex = 569
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(775, 38)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(117, 23)
        Me.Button5.TabIndex = 570
        Me.Button5.Text = "Inmovilizar Columnas"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'DGVPartidas
        '
        Me.DGVPartidas.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.SystemColors.Window
        Appearance1.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.DGVPartidas.DisplayLayout.Appearance = Appearance1
        Me.DGVPartidas.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.DGVPartidas.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.DGVPartidas.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance2.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance2.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance2.BorderColor = System.Drawing.SystemColors.Window
        Me.DGVPartidas.DisplayLayout.GroupByBox.Appearance = Appearance2
        Appearance3.ForeColor = System.Drawing.SystemColors.GrayText
        Me.DGVPartidas.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance3
        Me.DGVPartidas.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.DGVPartidas.DisplayLayout.GroupByBox.Prompt = "Arrastre una columna hacia acá para agrupar con respecto a esa columna..."
        Appearance4.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance4.BackColor2 = System.Drawing.SystemColors.Control
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance4.ForeColor = System.Drawing.SystemColors.GrayText
        Me.DGVPartidas.DisplayLayout.GroupByBox.PromptAppearance = Appearance4
        Me.DGVPartidas.DisplayLayout.MaxColScrollRegions = 1
        Me.DGVPartidas.DisplayLayout.MaxRowScrollRegions = 1
        Appearance5.BackColor = System.Drawing.SystemColors.Window
        Appearance5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DGVPartidas.DisplayLayout.Override.ActiveCellAppearance = Appearance5
        Appearance6.BackColor = System.Drawing.SystemColors.Highlight
        Appearance6.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.DGVPartidas.DisplayLayout.Override.ActiveRowAppearance = Appearance6
        Me.DGVPartidas.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.Yes
        Me.DGVPartidas.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.WithinGroup
        Me.DGVPartidas.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[True]
        Me.DGVPartidas.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        Me.DGVPartidas.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Me.DGVPartidas.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.DGVPartidas.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance7.BackColor = System.Drawing.SystemColors.Window
        Me.DGVPartidas.DisplayLayout.Override.CardAreaAppearance = Appearance7
        Appearance8.BorderColor = System.Drawing.Color.Silver
        Appearance8.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.DGVPartidas.DisplayLayout.Override.CellAppearance = Appearance8
        Me.DGVPartidas.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.DGVPartidas.DisplayLayout.Override.CellPadding = 0
        Appearance9.BackColor = System.Drawing.SystemColors.Control
        Appearance9.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance9.BorderColor = System.Drawing.SystemColors.Window
        Me.DGVPartidas.DisplayLayout.Override.GroupByRowAppearance = Appearance9
        Appearance10.TextHAlignAsString = "Left"
        Appearance10.TextTrimming = Infragistics.Win.TextTrimming.EllipsisWord
        Me.DGVPartidas.DisplayLayout.Override.HeaderAppearance = Appearance10
        Me.DGVPartidas.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance11.BackColor = System.Drawing.SystemColors.Window
        Appearance11.BorderColor = System.Drawing.Color.Silver
        Me.DGVPartidas.DisplayLayout.Override.RowAppearance = Appearance11
        Me.DGVPartidas.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Me.DGVPartidas.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Me.DGVPartidas.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.Extended
        Me.DGVPartidas.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Extended
        Appearance12.BackColor = System.Drawing.SystemColors.ControlLight
        Me.DGVPartidas.DisplayLayout.Override.TemplateAddRowAppearance = Appearance12
        Me.DGVPartidas.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.DGVPartidas.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.DGVPartidas.Location = New System.Drawing.Point(11, 103)
        Me.DGVPartidas.Name = "DGVPartidas"
        Me.DGVPartidas.Size = New System.Drawing.Size(1097, 317)
        Me.DGVPartidas.TabIndex = 406
        Me.DGVPartidas.Text = "Grilla1"
        Me.DGVPartidas.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnCellChangeOrLostFocus
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(775, 63)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(117, 23)
        Me.Button6.TabIndex = 571
        Me.Button6.Text = "Expandir Todo"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'FormGanEditar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1120, 502)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.COMBOFAENA)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.COMBOLABOR)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.btnactrec)
        Me.Controls.Add(Me.txtnropto)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.txtnomtbpar)
        Me.Controls.Add(Me.txtnomtbrec)
        Me.Controls.Add(Me.txtfechacomienzo)
        Me.Controls.Add(Me.Combover)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.DTPFechaDoc)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.TxtNombreClase)
        Me.Controls.Add(Me.TxtClase)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TxtCodigoArea)
        Me.Controls.Add(Me.TxtDescripcion)
        Me.Controls.Add(Me.TxtidGan)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.DGVPartidas)
        Me.Name = "FormGanEditar"
        Me.Text = "Carta Gantt"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.DGVPartidas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DGVPartidas As Constructor.Grilla
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents BT_NuevoSubGrupo As System.Windows.Forms.Button
    Friend WithEvents BT_SacarGrupo As System.Windows.Forms.Button
    Friend WithEvents BT_NuevoGrupo As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents ButtonColor As System.Windows.Forms.Button
    Friend WithEvents BT_pegar As System.Windows.Forms.Button
    Friend WithEvents BT_Copiar As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtNeto As System.Windows.Forms.TextBox
    Friend WithEvents TxtidGan As System.Windows.Forms.TextBox
    Friend WithEvents TxtDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents TxtCodigoArea As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TxtClase As System.Windows.Forms.TextBox
    Friend WithEvents TxtNombreClase As System.Windows.Forms.TextBox
    Friend WithEvents Exportador As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
    Friend WithEvents SaveFile As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents DTPFechaDoc As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtpartidafiltro As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Combover As System.Windows.Forms.ComboBox
    Friend WithEvents txtfechacomienzo As System.Windows.Forms.TextBox
    Friend WithEvents txtnomtbrec As System.Windows.Forms.TextBox
    Friend WithEvents txtnomtbpar As System.Windows.Forms.TextBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents txtnropto As System.Windows.Forms.TextBox
    Friend WithEvents btnactrec As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents COMBOFAENA As System.Windows.Forms.ComboBox
    Friend WithEvents COMBOLABOR As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
End Class
