<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormVIFacturacionM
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
        Me.components = New System.ComponentModel.Container
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand32 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn227 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Sel")
        Dim UltraGridColumn228 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CodProd")
        Dim UltraGridColumn229 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NombreProd")
        Dim UltraGridColumn230 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Ubicacion")
        Dim UltraGridColumn231 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NroAdmin")
        Dim UltraGridColumn232 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Rut")
        Dim UltraGridColumn233 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Razonsocial")
        Dim UltraGridColumn234 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Giro")
        Dim UltraGridColumn235 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Total")
        Dim UltraGridColumn236 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ValorExento")
        Dim UltraGridColumn237 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Val1")
        Dim UltraGridColumn238 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Val2")
        Dim UltraGridColumn239 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Glosa", -1, Nothing, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Descending, False)
        Dim UltraGridColumn240 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("pdescuento")
        Dim UltraGridColumn241 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Precio")
        Dim UltraGridColumn242 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ValorAfecto")
        Dim UltraGridColumn243 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ValorIva")
        Dim UltraGridColumn244 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ValorTotal")
        Dim UltraGridColumn245 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Rol")
        Dim UltraGridColumn246 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Direccion")
        Dim UltraGridColumn247 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Comuna")
        Dim UltraGridColumn248 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Provincia")
        Dim UltraGridColumn249 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DireccionProd")
        Dim UltraGridColumn250 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("RolProd")
        Dim BackAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance58 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance59 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblvalorutm = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.lblvaloreuro = New System.Windows.Forms.Label
        Me.lblvalordolar = New System.Windows.Forms.Label
        Me.lblvaloruf = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.SaveFile = New System.Windows.Forms.SaveFileDialog
        Me.Combotipo = New System.Windows.Forms.ComboBox
        Me.ButtonSeleccionar = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.Grilla2 = New Constructor.Grilla
        Me.Exportador = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter(Me.components)
        Me.DTPFechaDoc = New System.Windows.Forms.DateTimePicker
        Me.ComboTipoDoc = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtNumCarta = New System.Windows.Forms.TextBox
        Me.TxtIdOdetalle2 = New System.Windows.Forms.TextBox
        Me.BtnCartaIndv = New System.Windows.Forms.Button
        Me.ButtonExportar = New System.Windows.Forms.Button
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.ButtonFacturar = New System.Windows.Forms.Button
        Me.ButtonEditarLineaNv = New System.Windows.Forms.Button
        Me.ButtonEditarNV = New System.Windows.Forms.Button
        Me.ButtonPrefacturar = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.DTPHasta = New System.Windows.Forms.DateTimePicker
        Me.DTPDesde = New System.Windows.Forms.DateTimePicker
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.TxtRazonSocial = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.ButtonBuscar = New System.Windows.Forms.Button
        Me.TxtIdRecB = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtNombreB = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.TxtIdDocumento = New System.Windows.Forms.TextBox
        Me.TxtIdProyecto = New System.Windows.Forms.TextBox
        Me.Panel1.SuspendLayout()
        CType(Me.Grilla2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lblvalorutm)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.lblvaloreuro)
        Me.Panel1.Controls.Add(Me.lblvalordolar)
        Me.Panel1.Controls.Add(Me.lblvaloruf)
        Me.Panel1.Location = New System.Drawing.Point(368, 98)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(490, 24)
        Me.Panel1.TabIndex = 4049
        '
        'lblvalorutm
        '
        Me.lblvalorutm.AutoSize = True
        Me.lblvalorutm.Location = New System.Drawing.Point(391, 5)
        Me.lblvalorutm.Name = "lblvalorutm"
        Me.lblvalorutm.Size = New System.Drawing.Size(10, 13)
        Me.lblvalorutm.TabIndex = 7
        Me.lblvalorutm.Text = "."
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(353, 5)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(34, 13)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "UTM:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(241, 5)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(32, 13)
        Me.Label11.TabIndex = 5
        Me.Label11.Text = "Euro:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(115, 5)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(35, 13)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "Dolar:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(4, 6)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(24, 13)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "UF:"
        '
        'lblvaloreuro
        '
        Me.lblvaloreuro.AutoSize = True
        Me.lblvaloreuro.Location = New System.Drawing.Point(277, 5)
        Me.lblvaloreuro.Name = "lblvaloreuro"
        Me.lblvaloreuro.Size = New System.Drawing.Size(10, 13)
        Me.lblvaloreuro.TabIndex = 2
        Me.lblvaloreuro.Text = "."
        '
        'lblvalordolar
        '
        Me.lblvalordolar.AutoSize = True
        Me.lblvalordolar.Location = New System.Drawing.Point(154, 5)
        Me.lblvalordolar.Name = "lblvalordolar"
        Me.lblvalordolar.Size = New System.Drawing.Size(10, 13)
        Me.lblvalordolar.TabIndex = 1
        Me.lblvalordolar.Text = "."
        '
        'lblvaloruf
        '
        Me.lblvaloruf.AutoSize = True
        Me.lblvaloruf.Location = New System.Drawing.Point(31, 6)
        Me.lblvaloruf.Name = "lblvaloruf"
        Me.lblvaloruf.Size = New System.Drawing.Size(10, 13)
        Me.lblvaloruf.TabIndex = 0
        Me.lblvaloruf.Text = "."
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(621, 31)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(38, 13)
        Me.Label7.TabIndex = 4048
        Me.Label7.Text = "Desde"
        Me.Label7.Visible = False
        '
        'SaveFile
        '
        Me.SaveFile.Filter = "Archivos Excel |*.xls"
        '
        'Combotipo
        '
        Me.Combotipo.FormattingEnabled = True
        Me.Combotipo.Location = New System.Drawing.Point(670, 24)
        Me.Combotipo.Name = "Combotipo"
        Me.Combotipo.Size = New System.Drawing.Size(95, 21)
        Me.Combotipo.TabIndex = 4047
        Me.Combotipo.Visible = False
        '
        'ButtonSeleccionar
        '
        Me.ButtonSeleccionar.Location = New System.Drawing.Point(233, 97)
        Me.ButtonSeleccionar.Name = "ButtonSeleccionar"
        Me.ButtonSeleccionar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonSeleccionar.TabIndex = 4046
        Me.ButtonSeleccionar.Text = "Facturar"
        Me.ButtonSeleccionar.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(13, 104)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(96, 13)
        Me.Label8.TabIndex = 4045
        Me.Label8.Text = "Fecha Facturacion"
        '
        'Grilla2
        '
        Me.Grilla2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance49.BackColor = System.Drawing.SystemColors.Window
        Appearance49.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.Grilla2.DisplayLayout.Appearance = Appearance49
        UltraGridColumn227.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridColumn227.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn227.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn227.Header.VisiblePosition = 0
        UltraGridColumn228.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridColumn228.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn228.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn228.Header.VisiblePosition = 1
        UltraGridColumn228.Width = 50
        UltraGridColumn229.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridColumn229.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn229.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn229.Header.VisiblePosition = 2
        UltraGridColumn230.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridColumn230.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn230.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn230.Header.VisiblePosition = 3
        UltraGridColumn231.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridColumn231.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn231.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn231.Header.VisiblePosition = 4
        UltraGridColumn231.Width = 69
        UltraGridColumn232.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridColumn232.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn232.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn232.Header.VisiblePosition = 5
        UltraGridColumn233.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridColumn233.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn233.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn233.Header.VisiblePosition = 6
        UltraGridColumn234.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridColumn234.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn234.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn234.Header.VisiblePosition = 7
        UltraGridColumn235.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridColumn235.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn235.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn235.Header.VisiblePosition = 8
        UltraGridColumn236.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridColumn236.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn236.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn236.Header.VisiblePosition = 9
        UltraGridColumn237.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridColumn237.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn237.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn237.Header.Caption = "Afecto"
        UltraGridColumn237.Header.VisiblePosition = 10
        UltraGridColumn238.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridColumn238.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn238.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn238.Header.Caption = "Iva"
        UltraGridColumn238.Header.VisiblePosition = 11
        UltraGridColumn239.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridColumn239.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn239.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn239.Header.VisiblePosition = 12
        UltraGridColumn239.Width = 200
        UltraGridColumn240.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridColumn240.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn240.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn240.Header.VisiblePosition = 13
        UltraGridColumn240.Hidden = True
        UltraGridColumn241.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridColumn241.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn241.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn241.Header.VisiblePosition = 14
        UltraGridColumn241.Hidden = True
        UltraGridColumn242.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridColumn242.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn242.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn242.Header.VisiblePosition = 15
        UltraGridColumn242.Hidden = True
        UltraGridColumn243.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridColumn243.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn243.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn243.Header.VisiblePosition = 16
        UltraGridColumn243.Hidden = True
        UltraGridColumn244.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridColumn244.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn244.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn244.Header.VisiblePosition = 17
        UltraGridColumn244.Hidden = True
        UltraGridColumn245.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridColumn245.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn245.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn245.Header.VisiblePosition = 18
        UltraGridColumn245.Hidden = True
        UltraGridColumn246.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridColumn246.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn246.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn246.Header.VisiblePosition = 19
        UltraGridColumn246.Hidden = True
        UltraGridColumn247.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridColumn247.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn247.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn247.Header.VisiblePosition = 20
        UltraGridColumn247.Hidden = True
        UltraGridColumn248.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridColumn248.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn248.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn248.Header.VisiblePosition = 21
        UltraGridColumn248.Hidden = True
        UltraGridColumn249.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridColumn249.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn249.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn249.Header.VisiblePosition = 22
        UltraGridColumn249.Hidden = True
        UltraGridColumn250.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridColumn250.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn250.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn250.Header.VisiblePosition = 23
        UltraGridColumn250.Hidden = True
        UltraGridBand32.Columns.AddRange(New Object() {UltraGridColumn227, UltraGridColumn228, UltraGridColumn229, UltraGridColumn230, UltraGridColumn231, UltraGridColumn232, UltraGridColumn233, UltraGridColumn234, UltraGridColumn235, UltraGridColumn236, UltraGridColumn237, UltraGridColumn238, UltraGridColumn239, UltraGridColumn240, UltraGridColumn241, UltraGridColumn242, UltraGridColumn243, UltraGridColumn244, UltraGridColumn245, UltraGridColumn246, UltraGridColumn247, UltraGridColumn248, UltraGridColumn249, UltraGridColumn250})
        Me.Grilla2.DisplayLayout.BandsSerializer.Add(UltraGridBand32)
        Me.Grilla2.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Grilla2.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        BackAppearance.BackColor = System.Drawing.SystemColors.ActiveBorder
        BackAppearance.BackColor2 = System.Drawing.SystemColors.ControlDark
        BackAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        BackAppearance.BorderColor = System.Drawing.SystemColors.Window
        Me.Grilla2.DisplayLayout.GroupByBox.Appearance = BackAppearance
        Appearance50.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Grilla2.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance50
        Me.Grilla2.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Grilla2.DisplayLayout.GroupByBox.Prompt = "Arrastre una columna hacia acá para agrupar con respecto a esa columna..."
        Appearance53.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance53.BackColor2 = System.Drawing.SystemColors.Control
        Appearance53.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance53.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Grilla2.DisplayLayout.GroupByBox.PromptAppearance = Appearance53
        Me.Grilla2.DisplayLayout.MaxColScrollRegions = 1
        Me.Grilla2.DisplayLayout.MaxRowScrollRegions = 1
        Appearance56.BackColor = System.Drawing.SystemColors.Window
        Appearance56.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Grilla2.DisplayLayout.Override.ActiveCellAppearance = Appearance56
        Appearance58.BackColor = System.Drawing.SystemColors.Highlight
        Appearance58.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Grilla2.DisplayLayout.Override.ActiveRowAppearance = Appearance58
        Me.Grilla2.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.Grilla2.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance11.BackColor = System.Drawing.SystemColors.Window
        Me.Grilla2.DisplayLayout.Override.CardAreaAppearance = Appearance11
        Appearance52.BorderColor = System.Drawing.Color.Silver
        Appearance52.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.Grilla2.DisplayLayout.Override.CellAppearance = Appearance52
        Me.Grilla2.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.Grilla2.DisplayLayout.Override.CellPadding = 0
        Appearance57.BackColor = System.Drawing.SystemColors.Control
        Appearance57.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance57.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance57.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance57.BorderColor = System.Drawing.SystemColors.Window
        Me.Grilla2.DisplayLayout.Override.GroupByRowAppearance = Appearance57
        Appearance59.TextHAlignAsString = "Left"
        Me.Grilla2.DisplayLayout.Override.HeaderAppearance = Appearance59
        Me.Grilla2.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.Grilla2.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance1.BackColor = System.Drawing.SystemColors.Window
        Appearance1.BorderColor = System.Drawing.Color.Silver
        Me.Grilla2.DisplayLayout.Override.RowAppearance = Appearance1
        Me.Grilla2.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance5.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Grilla2.DisplayLayout.Override.TemplateAddRowAppearance = Appearance5
        Me.Grilla2.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.Grilla2.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.Grilla2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grilla2.Location = New System.Drawing.Point(4, 128)
        Me.Grilla2.Name = "Grilla2"
        Me.Grilla2.Size = New System.Drawing.Size(1296, 155)
        Me.Grilla2.TabIndex = 4012
        Me.Grilla2.Text = "Grilla2"
        '
        'DTPFechaDoc
        '
        Me.DTPFechaDoc.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFechaDoc.Location = New System.Drawing.Point(112, 99)
        Me.DTPFechaDoc.Name = "DTPFechaDoc"
        Me.DTPFechaDoc.Size = New System.Drawing.Size(103, 20)
        Me.DTPFechaDoc.TabIndex = 4044
        '
        'ComboTipoDoc
        '
        Me.ComboTipoDoc.FormattingEnabled = True
        Me.ComboTipoDoc.Location = New System.Drawing.Point(505, 9)
        Me.ComboTipoDoc.Name = "ComboTipoDoc"
        Me.ComboTipoDoc.Size = New System.Drawing.Size(162, 21)
        Me.ComboTipoDoc.TabIndex = 4043
        Me.ComboTipoDoc.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(403, 13)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(44, 13)
        Me.Label5.TabIndex = 4042
        Me.Label5.Text = "N°Carta"
        Me.Label5.Visible = False
        '
        'TxtNumCarta
        '
        Me.TxtNumCarta.Location = New System.Drawing.Point(453, 10)
        Me.TxtNumCarta.MaxLength = 500
        Me.TxtNumCarta.Name = "TxtNumCarta"
        Me.TxtNumCarta.Size = New System.Drawing.Size(46, 20)
        Me.TxtNumCarta.TabIndex = 4041
        Me.TxtNumCarta.Visible = False
        '
        'TxtIdOdetalle2
        '
        Me.TxtIdOdetalle2.Location = New System.Drawing.Point(235, 10)
        Me.TxtIdOdetalle2.MaxLength = 500
        Me.TxtIdOdetalle2.Name = "TxtIdOdetalle2"
        Me.TxtIdOdetalle2.Size = New System.Drawing.Size(162, 20)
        Me.TxtIdOdetalle2.TabIndex = 4040
        Me.TxtIdOdetalle2.Visible = False
        '
        'BtnCartaIndv
        '
        Me.BtnCartaIndv.Location = New System.Drawing.Point(141, 9)
        Me.BtnCartaIndv.Name = "BtnCartaIndv"
        Me.BtnCartaIndv.Size = New System.Drawing.Size(88, 23)
        Me.BtnCartaIndv.TabIndex = 4039
        Me.BtnCartaIndv.Text = "Carta Indiv."
        Me.BtnCartaIndv.UseVisualStyleBackColor = True
        Me.BtnCartaIndv.Visible = False
        '
        'ButtonExportar
        '
        Me.ButtonExportar.Location = New System.Drawing.Point(963, 8)
        Me.ButtonExportar.Name = "ButtonExportar"
        Me.ButtonExportar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonExportar.TabIndex = 4038
        Me.ButtonExportar.Text = "Exportar"
        Me.ButtonExportar.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(22, 9)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(81, 17)
        Me.CheckBox1.TabIndex = 4037
        Me.CheckBox1.Text = "CheckBox1"
        Me.CheckBox1.UseVisualStyleBackColor = True
        Me.CheckBox1.Visible = False
        '
        'ButtonFacturar
        '
        Me.ButtonFacturar.Location = New System.Drawing.Point(20, 10)
        Me.ButtonFacturar.Name = "ButtonFacturar"
        Me.ButtonFacturar.Size = New System.Drawing.Size(88, 23)
        Me.ButtonFacturar.TabIndex = 4036
        Me.ButtonFacturar.Text = "Facturar"
        Me.ButtonFacturar.UseVisualStyleBackColor = True
        Me.ButtonFacturar.Visible = False
        '
        'ButtonEditarLineaNv
        '
        Me.ButtonEditarLineaNv.Location = New System.Drawing.Point(848, 9)
        Me.ButtonEditarLineaNv.Name = "ButtonEditarLineaNv"
        Me.ButtonEditarLineaNv.Size = New System.Drawing.Size(109, 23)
        Me.ButtonEditarLineaNv.TabIndex = 4035
        Me.ButtonEditarLineaNv.Text = "Editar Linea NV"
        Me.ButtonEditarLineaNv.UseVisualStyleBackColor = True
        Me.ButtonEditarLineaNv.Visible = False
        '
        'ButtonEditarNV
        '
        Me.ButtonEditarNV.Location = New System.Drawing.Point(759, 8)
        Me.ButtonEditarNV.Name = "ButtonEditarNV"
        Me.ButtonEditarNV.Size = New System.Drawing.Size(83, 23)
        Me.ButtonEditarNV.TabIndex = 4034
        Me.ButtonEditarNV.Text = "Editar NV"
        Me.ButtonEditarNV.UseVisualStyleBackColor = True
        Me.ButtonEditarNV.Visible = False
        '
        'ButtonPrefacturar
        '
        Me.ButtonPrefacturar.Location = New System.Drawing.Point(20, 9)
        Me.ButtonPrefacturar.Name = "ButtonPrefacturar"
        Me.ButtonPrefacturar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonPrefacturar.TabIndex = 4033
        Me.ButtonPrefacturar.Text = "PreFacturar"
        Me.ButtonPrefacturar.UseVisualStyleBackColor = True
        Me.ButtonPrefacturar.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(14, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 13)
        Me.Label4.TabIndex = 4032
        Me.Label4.Text = "Fecha Facturación"
        Me.Label4.Visible = False
        '
        'DTPHasta
        '
        Me.DTPHasta.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPHasta.Location = New System.Drawing.Point(228, 76)
        Me.DTPHasta.Name = "DTPHasta"
        Me.DTPHasta.Size = New System.Drawing.Size(95, 20)
        Me.DTPHasta.TabIndex = 4025
        '
        'DTPDesde
        '
        Me.DTPDesde.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPDesde.Location = New System.Drawing.Point(70, 76)
        Me.DTPDesde.Name = "DTPDesde"
        Me.DTPDesde.Size = New System.Drawing.Size(95, 20)
        Me.DTPDesde.TabIndex = 4024
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(14, 80)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(38, 13)
        Me.Label23.TabIndex = 4028
        Me.Label23.Text = "Desde"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(172, 80)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(35, 13)
        Me.Label24.TabIndex = 4029
        Me.Label24.Text = "Hasta"
        '
        'TxtRazonSocial
        '
        Me.TxtRazonSocial.Location = New System.Drawing.Point(392, 76)
        Me.TxtRazonSocial.MaxLength = 100
        Me.TxtRazonSocial.Name = "TxtRazonSocial"
        Me.TxtRazonSocial.Size = New System.Drawing.Size(95, 20)
        Me.TxtRazonSocial.TabIndex = 4026
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(336, 80)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(39, 13)
        Me.Label26.TabIndex = 4027
        Me.Label26.Text = "Cliente"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.PowderBlue
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(1050, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(117, 23)
        Me.Label1.TabIndex = 4020
        Me.Label1.Text = "Por Facturar"
        '
        'ButtonBuscar
        '
        Me.ButtonBuscar.Location = New System.Drawing.Point(848, 74)
        Me.ButtonBuscar.Name = "ButtonBuscar"
        Me.ButtonBuscar.Size = New System.Drawing.Size(83, 23)
        Me.ButtonBuscar.TabIndex = 4016
        Me.ButtonBuscar.Text = "Buscar"
        Me.ButtonBuscar.UseVisualStyleBackColor = True
        '
        'TxtIdRecB
        '
        Me.TxtIdRecB.Location = New System.Drawing.Point(710, 76)
        Me.TxtIdRecB.Name = "TxtIdRecB"
        Me.TxtIdRecB.Size = New System.Drawing.Size(93, 20)
        Me.TxtIdRecB.TabIndex = 4014
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(652, 79)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 13)
        Me.Label3.TabIndex = 4019
        Me.Label3.Text = "Cod.Prod"
        '
        'TxtNombreB
        '
        Me.TxtNombreB.Location = New System.Drawing.Point(554, 76)
        Me.TxtNombreB.MaxLength = 100
        Me.TxtNombreB.Name = "TxtNombreB"
        Me.TxtNombreB.Size = New System.Drawing.Size(93, 20)
        Me.TxtNombreB.TabIndex = 4013
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(496, 79)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 13)
        Me.Label2.TabIndex = 4018
        Me.Label2.Text = "Producto"
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(0, 67)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1335, 56)
        Me.PictureBox1.TabIndex = 4017
        Me.PictureBox1.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox3.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1308, 47)
        Me.PictureBox3.TabIndex = 4021
        Me.PictureBox3.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox4.BackColor = System.Drawing.Color.PowderBlue
        Me.PictureBox4.Location = New System.Drawing.Point(0, 289)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1308, 31)
        Me.PictureBox4.TabIndex = 4022
        Me.PictureBox4.TabStop = False
        '
        'TxtIdDocumento
        '
        Me.TxtIdDocumento.Enabled = False
        Me.TxtIdDocumento.Location = New System.Drawing.Point(689, 0)
        Me.TxtIdDocumento.MaxLength = 20
        Me.TxtIdDocumento.Name = "TxtIdDocumento"
        Me.TxtIdDocumento.Size = New System.Drawing.Size(64, 20)
        Me.TxtIdDocumento.TabIndex = 4050
        Me.TxtIdDocumento.Visible = False
        '
        'TxtIdProyecto
        '
        Me.TxtIdProyecto.Location = New System.Drawing.Point(104, 24)
        Me.TxtIdProyecto.Name = "TxtIdProyecto"
        Me.TxtIdProyecto.Size = New System.Drawing.Size(31, 20)
        Me.TxtIdProyecto.TabIndex = 4051
        Me.TxtIdProyecto.Visible = False
        '
        'FormVIFacturacionM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1308, 320)
        Me.Controls.Add(Me.TxtIdProyecto)
        Me.Controls.Add(Me.TxtIdDocumento)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Combotipo)
        Me.Controls.Add(Me.ButtonSeleccionar)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Grilla2)
        Me.Controls.Add(Me.DTPFechaDoc)
        Me.Controls.Add(Me.ComboTipoDoc)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TxtNumCarta)
        Me.Controls.Add(Me.TxtIdOdetalle2)
        Me.Controls.Add(Me.BtnCartaIndv)
        Me.Controls.Add(Me.ButtonExportar)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.ButtonFacturar)
        Me.Controls.Add(Me.ButtonEditarLineaNv)
        Me.Controls.Add(Me.ButtonEditarNV)
        Me.Controls.Add(Me.ButtonPrefacturar)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.DTPHasta)
        Me.Controls.Add(Me.DTPDesde)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.TxtRazonSocial)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ButtonBuscar)
        Me.Controls.Add(Me.TxtIdRecB)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtNombreB)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox4)
        Me.Name = "FormVIFacturacionM"
        Me.Text = "Facturador Masivo"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.Grilla2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblvalorutm As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblvaloreuro As System.Windows.Forms.Label
    Friend WithEvents lblvalordolar As System.Windows.Forms.Label
    Friend WithEvents lblvaloruf As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents SaveFile As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Combotipo As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonSeleccionar As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Private WithEvents Grilla2 As Constructor.Grilla
    Friend WithEvents Exportador As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
    Friend WithEvents DTPFechaDoc As System.Windows.Forms.DateTimePicker
    Friend WithEvents ComboTipoDoc As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtNumCarta As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdOdetalle2 As System.Windows.Forms.TextBox
    Friend WithEvents BtnCartaIndv As System.Windows.Forms.Button
    Friend WithEvents ButtonExportar As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonFacturar As System.Windows.Forms.Button
    Friend WithEvents ButtonEditarLineaNv As System.Windows.Forms.Button
    Friend WithEvents ButtonEditarNV As System.Windows.Forms.Button
    Friend WithEvents ButtonPrefacturar As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DTPHasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPDesde As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TxtRazonSocial As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ButtonBuscar As System.Windows.Forms.Button
    Friend WithEvents TxtIdRecB As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtNombreB As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtIdDocumento As System.Windows.Forms.TextBox
    Friend WithEvents TxtIdProyecto As System.Windows.Forms.TextBox
End Class
