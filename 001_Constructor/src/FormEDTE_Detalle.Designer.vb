<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEDTE_Detalle
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DGVRecursos = New System.Windows.Forms.DataGridView()
        Me.IdDTECabeza = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdDTEDetalle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdLibroCabeza = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdCabeza = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdGuia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NroLinDet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TpoCodigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VlrCodigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TpoDocLiq = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IndExe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IndAgente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MntBaseFaena = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MntMargComer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PrcConsFinal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NmbItem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DscItem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.QtyRef = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UnmdRef = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PrcRef = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.QtyItem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SubQty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SubCod = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipCodSubQty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FchELabor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FchVencim = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UnmdItem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PrcItem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PrcOtrMon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Moneda = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FctConv = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DctoOtrMnda = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RecargoOtrMnda = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MontoItemOtrMnda = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DescuentoPct = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DescuentoMonto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoDscto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorDscto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RecargoPct = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RecargoMonto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PanelCabeza = New System.Windows.Forms.Panel()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.cdgVendedor = New System.Windows.Forms.TextBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.ButtonAyudaReferencia = New System.Windows.Forms.Button()
        Me.txtcmnorigen = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        CType(Me.DGVRecursos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelCabeza.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'DGVRecursos
        '
        Me.DGVRecursos.AllowUserToAddRows = False
        Me.DGVRecursos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVRecursos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVRecursos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdDTECabeza, Me.IdDTEDetalle, Me.IdLibroCabeza, Me.IdCabeza, Me.IdGuia, Me.NroLinDet, Me.TpoCodigo, Me.VlrCodigo, Me.TpoDocLiq, Me.IndExe, Me.IndAgente, Me.MntBaseFaena, Me.MntMargComer, Me.PrcConsFinal, Me.NmbItem, Me.DscItem, Me.QtyRef, Me.UnmdRef, Me.PrcRef, Me.QtyItem, Me.SubQty, Me.SubCod, Me.TipCodSubQty, Me.FchELabor, Me.FchVencim, Me.UnmdItem, Me.PrcItem, Me.PrcOtrMon, Me.Moneda, Me.FctConv, Me.DctoOtrMnda, Me.RecargoOtrMnda, Me.MontoItemOtrMnda, Me.DescuentoPct, Me.DescuentoMonto, Me.TipoDscto, Me.ValorDscto, Me.RecargoPct, Me.RecargoMonto})
        Me.DGVRecursos.Location = New System.Drawing.Point(7, 389)
        Me.DGVRecursos.Name = "DGVRecursos"
        Me.DGVRecursos.ReadOnly = True
        Me.DGVRecursos.RowHeadersWidth = 10
        Me.DGVRecursos.Size = New System.Drawing.Size(719, 90)
        Me.DGVRecursos.TabIndex = 12
        '
        'IdDTECabeza
        '
        Me.IdDTECabeza.DataPropertyName = "IdDTECabeza"
        Me.IdDTECabeza.HeaderText = "IdDTECabeza"
        Me.IdDTECabeza.Name = "IdDTECabeza"
        Me.IdDTECabeza.ReadOnly = True
        Me.IdDTECabeza.Visible = False
        '
        'IdDTEDetalle
        '
        Me.IdDTEDetalle.DataPropertyName = "IdDTEDetalle"
        Me.IdDTEDetalle.HeaderText = "IdDTEDetalle"
        Me.IdDTEDetalle.Name = "IdDTEDetalle"
        Me.IdDTEDetalle.ReadOnly = True
        Me.IdDTEDetalle.Visible = False
        Me.IdDTEDetalle.Width = 80
        '
        'IdLibroCabeza
        '
        Me.IdLibroCabeza.DataPropertyName = "IdLibroCabeza"
        Me.IdLibroCabeza.HeaderText = "IdLibroCabeza"
        Me.IdLibroCabeza.Name = "IdLibroCabeza"
        Me.IdLibroCabeza.ReadOnly = True
        Me.IdLibroCabeza.Visible = False
        Me.IdLibroCabeza.Width = 340
        '
        'IdCabeza
        '
        Me.IdCabeza.DataPropertyName = "IdCabeza"
        Me.IdCabeza.HeaderText = "IdCabeza"
        Me.IdCabeza.Name = "IdCabeza"
        Me.IdCabeza.ReadOnly = True
        Me.IdCabeza.Visible = False
        Me.IdCabeza.Width = 50
        '
        'IdGuia
        '
        Me.IdGuia.DataPropertyName = "IdGuia"
        Me.IdGuia.HeaderText = "IdGuia"
        Me.IdGuia.Name = "IdGuia"
        Me.IdGuia.ReadOnly = True
        Me.IdGuia.Visible = False
        Me.IdGuia.Width = 50
        '
        'NroLinDet
        '
        Me.NroLinDet.DataPropertyName = "NroLinDet"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "N2"
        Me.NroLinDet.DefaultCellStyle = DataGridViewCellStyle1
        Me.NroLinDet.HeaderText = "Nro"
        Me.NroLinDet.Name = "NroLinDet"
        Me.NroLinDet.ReadOnly = True
        Me.NroLinDet.Width = 50
        '
        'TpoCodigo
        '
        Me.TpoCodigo.DataPropertyName = "TpoCodigo"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N4"
        Me.TpoCodigo.DefaultCellStyle = DataGridViewCellStyle2
        Me.TpoCodigo.HeaderText = "TpoCodigo"
        Me.TpoCodigo.Name = "TpoCodigo"
        Me.TpoCodigo.ReadOnly = True
        Me.TpoCodigo.Visible = False
        Me.TpoCodigo.Width = 80
        '
        'VlrCodigo
        '
        Me.VlrCodigo.DataPropertyName = "VlrCodigo"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N2"
        Me.VlrCodigo.DefaultCellStyle = DataGridViewCellStyle3
        Me.VlrCodigo.HeaderText = "Codigo"
        Me.VlrCodigo.Name = "VlrCodigo"
        Me.VlrCodigo.ReadOnly = True
        Me.VlrCodigo.Width = 50
        '
        'TpoDocLiq
        '
        Me.TpoDocLiq.DataPropertyName = "TpoDocLiq"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N2"
        Me.TpoDocLiq.DefaultCellStyle = DataGridViewCellStyle4
        Me.TpoDocLiq.HeaderText = "TpoDocLiq"
        Me.TpoDocLiq.Name = "TpoDocLiq"
        Me.TpoDocLiq.ReadOnly = True
        Me.TpoDocLiq.Visible = False
        Me.TpoDocLiq.Width = 80
        '
        'IndExe
        '
        Me.IndExe.DataPropertyName = "IndExe"
        Me.IndExe.HeaderText = "IndExe"
        Me.IndExe.Name = "IndExe"
        Me.IndExe.ReadOnly = True
        Me.IndExe.Visible = False
        Me.IndExe.Width = 40
        '
        'IndAgente
        '
        Me.IndAgente.DataPropertyName = "IndAgente"
        Me.IndAgente.HeaderText = "IndAgente"
        Me.IndAgente.Name = "IndAgente"
        Me.IndAgente.ReadOnly = True
        Me.IndAgente.Visible = False
        Me.IndAgente.Width = 80
        '
        'MntBaseFaena
        '
        Me.MntBaseFaena.DataPropertyName = "MntBaseFaena"
        Me.MntBaseFaena.HeaderText = "MntBaseFaena"
        Me.MntBaseFaena.Name = "MntBaseFaena"
        Me.MntBaseFaena.ReadOnly = True
        Me.MntBaseFaena.Visible = False
        Me.MntBaseFaena.Width = 200
        '
        'MntMargComer
        '
        Me.MntMargComer.DataPropertyName = "MntMargComer"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N2"
        Me.MntMargComer.DefaultCellStyle = DataGridViewCellStyle5
        Me.MntMargComer.HeaderText = "MntMargComer"
        Me.MntMargComer.Name = "MntMargComer"
        Me.MntMargComer.ReadOnly = True
        Me.MntMargComer.Visible = False
        Me.MntMargComer.Width = 70
        '
        'PrcConsFinal
        '
        Me.PrcConsFinal.DataPropertyName = "PrcConsFinal"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N2"
        Me.PrcConsFinal.DefaultCellStyle = DataGridViewCellStyle6
        Me.PrcConsFinal.HeaderText = "PrcConsFinal"
        Me.PrcConsFinal.Name = "PrcConsFinal"
        Me.PrcConsFinal.ReadOnly = True
        Me.PrcConsFinal.Visible = False
        '
        'NmbItem
        '
        Me.NmbItem.DataPropertyName = "NmbItem"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.NmbItem.DefaultCellStyle = DataGridViewCellStyle7
        Me.NmbItem.HeaderText = "NmbItem"
        Me.NmbItem.Name = "NmbItem"
        Me.NmbItem.ReadOnly = True
        '
        'DscItem
        '
        Me.DscItem.DataPropertyName = "DscItem"
        Me.DscItem.HeaderText = "DscItem"
        Me.DscItem.Name = "DscItem"
        Me.DscItem.ReadOnly = True
        '
        'QtyRef
        '
        Me.QtyRef.DataPropertyName = "QtyRef"
        Me.QtyRef.HeaderText = "QtyRef"
        Me.QtyRef.Name = "QtyRef"
        Me.QtyRef.ReadOnly = True
        '
        'UnmdRef
        '
        Me.UnmdRef.DataPropertyName = "UnmdRef"
        Me.UnmdRef.HeaderText = "UnmdRef"
        Me.UnmdRef.Name = "UnmdRef"
        Me.UnmdRef.ReadOnly = True
        Me.UnmdRef.Visible = False
        '
        'PrcRef
        '
        Me.PrcRef.DataPropertyName = "PrcRef"
        Me.PrcRef.HeaderText = "PrcRef"
        Me.PrcRef.Name = "PrcRef"
        Me.PrcRef.ReadOnly = True
        Me.PrcRef.Visible = False
        '
        'QtyItem
        '
        Me.QtyItem.DataPropertyName = "QtyItem"
        Me.QtyItem.HeaderText = "QtyItem"
        Me.QtyItem.Name = "QtyItem"
        Me.QtyItem.ReadOnly = True
        '
        'SubQty
        '
        Me.SubQty.DataPropertyName = "SubQty"
        Me.SubQty.HeaderText = "SubQty"
        Me.SubQty.Name = "SubQty"
        Me.SubQty.ReadOnly = True
        '
        'SubCod
        '
        Me.SubCod.DataPropertyName = "SubCod"
        Me.SubCod.HeaderText = "SubCod"
        Me.SubCod.Name = "SubCod"
        Me.SubCod.ReadOnly = True
        '
        'TipCodSubQty
        '
        Me.TipCodSubQty.DataPropertyName = "TipCodSubQty"
        Me.TipCodSubQty.HeaderText = "TipCodSubQty"
        Me.TipCodSubQty.Name = "TipCodSubQty"
        Me.TipCodSubQty.ReadOnly = True
        Me.TipCodSubQty.Visible = False
        '
        'FchELabor
        '
        Me.FchELabor.DataPropertyName = "FchELabor"
        Me.FchELabor.HeaderText = "FchELabor"
        Me.FchELabor.Name = "FchELabor"
        Me.FchELabor.ReadOnly = True
        Me.FchELabor.Visible = False
        '
        'FchVencim
        '
        Me.FchVencim.DataPropertyName = "FchVencim"
        Me.FchVencim.HeaderText = "FchVencim"
        Me.FchVencim.Name = "FchVencim"
        Me.FchVencim.ReadOnly = True
        Me.FchVencim.Visible = False
        '
        'UnmdItem
        '
        Me.UnmdItem.DataPropertyName = "UnmdItem"
        Me.UnmdItem.HeaderText = "UnmdItem"
        Me.UnmdItem.Name = "UnmdItem"
        Me.UnmdItem.ReadOnly = True
        Me.UnmdItem.Visible = False
        '
        'PrcItem
        '
        Me.PrcItem.DataPropertyName = "PrcItem"
        Me.PrcItem.HeaderText = "PrcItem"
        Me.PrcItem.Name = "PrcItem"
        Me.PrcItem.ReadOnly = True
        Me.PrcItem.Visible = False
        '
        'PrcOtrMon
        '
        Me.PrcOtrMon.DataPropertyName = "PrcOtrMon"
        Me.PrcOtrMon.HeaderText = "PrcOtrMon"
        Me.PrcOtrMon.Name = "PrcOtrMon"
        Me.PrcOtrMon.ReadOnly = True
        Me.PrcOtrMon.Visible = False
        '
        'Moneda
        '
        Me.Moneda.DataPropertyName = "Moneda"
        Me.Moneda.HeaderText = "Moneda"
        Me.Moneda.Name = "Moneda"
        Me.Moneda.ReadOnly = True
        Me.Moneda.Visible = False
        '
        'FctConv
        '
        Me.FctConv.DataPropertyName = "FctConv"
        Me.FctConv.HeaderText = "FctConv"
        Me.FctConv.Name = "FctConv"
        Me.FctConv.ReadOnly = True
        Me.FctConv.Visible = False
        '
        'DctoOtrMnda
        '
        Me.DctoOtrMnda.DataPropertyName = "DctoOtrMnda"
        Me.DctoOtrMnda.HeaderText = "DctoOtrMnda"
        Me.DctoOtrMnda.Name = "DctoOtrMnda"
        Me.DctoOtrMnda.ReadOnly = True
        Me.DctoOtrMnda.Visible = False
        '
        'RecargoOtrMnda
        '
        Me.RecargoOtrMnda.DataPropertyName = "RecargoOtrMnda"
        Me.RecargoOtrMnda.HeaderText = "RecargoOtrMnda"
        Me.RecargoOtrMnda.Name = "RecargoOtrMnda"
        Me.RecargoOtrMnda.ReadOnly = True
        Me.RecargoOtrMnda.Visible = False
        '
        'MontoItemOtrMnda
        '
        Me.MontoItemOtrMnda.DataPropertyName = "MontoItemOtrMnda"
        Me.MontoItemOtrMnda.HeaderText = "MontoItemOtrMnda"
        Me.MontoItemOtrMnda.Name = "MontoItemOtrMnda"
        Me.MontoItemOtrMnda.ReadOnly = True
        Me.MontoItemOtrMnda.Visible = False
        '
        'DescuentoPct
        '
        Me.DescuentoPct.DataPropertyName = "DescuentoPct"
        Me.DescuentoPct.HeaderText = "DescuentoPct"
        Me.DescuentoPct.Name = "DescuentoPct"
        Me.DescuentoPct.ReadOnly = True
        Me.DescuentoPct.Visible = False
        '
        'DescuentoMonto
        '
        Me.DescuentoMonto.DataPropertyName = "DescuentoMonto"
        Me.DescuentoMonto.HeaderText = "DescuentoMonto"
        Me.DescuentoMonto.Name = "DescuentoMonto"
        Me.DescuentoMonto.ReadOnly = True
        Me.DescuentoMonto.Visible = False
        '
        'TipoDscto
        '
        Me.TipoDscto.DataPropertyName = "TipoDscto"
        Me.TipoDscto.HeaderText = "TipoDscto"
        Me.TipoDscto.Name = "TipoDscto"
        Me.TipoDscto.ReadOnly = True
        Me.TipoDscto.Visible = False
        '
        'ValorDscto
        '
        Me.ValorDscto.DataPropertyName = "ValorDscto"
        Me.ValorDscto.HeaderText = "ValorDscto"
        Me.ValorDscto.Name = "ValorDscto"
        Me.ValorDscto.ReadOnly = True
        Me.ValorDscto.Visible = False
        '
        'RecargoPct
        '
        Me.RecargoPct.DataPropertyName = "RecargoPct"
        Me.RecargoPct.HeaderText = "RecargoPct"
        Me.RecargoPct.Name = "RecargoPct"
        Me.RecargoPct.ReadOnly = True
        Me.RecargoPct.Visible = False
        '
        'RecargoMonto
        '
        Me.RecargoMonto.DataPropertyName = "RecargoMonto"
        Me.RecargoMonto.HeaderText = "RecargoMonto"
        Me.RecargoMonto.Name = "RecargoMonto"
        Me.RecargoMonto.ReadOnly = True
        Me.RecargoMonto.Visible = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox4.Location = New System.Drawing.Point(0, 546)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1068, 29)
        Me.PictureBox4.TabIndex = 115
        Me.PictureBox4.TabStop = False
        '
        'PanelCabeza
        '
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza.Controls.Add(Me.TextBox6)
        Me.PanelCabeza.Controls.Add(Me.Label19)
        Me.PanelCabeza.Controls.Add(Me.TextBox5)
        Me.PanelCabeza.Controls.Add(Me.Label16)
        Me.PanelCabeza.Controls.Add(Me.Label15)
        Me.PanelCabeza.Controls.Add(Me.Button1)
        Me.PanelCabeza.Controls.Add(Me.cdgVendedor)
        Me.PanelCabeza.Controls.Add(Me.Panel4)
        Me.PanelCabeza.Location = New System.Drawing.Point(7, 36)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(851, 347)
        Me.PanelCabeza.TabIndex = 118
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(89, 314)
        Me.TextBox6.MaxLength = 15
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(110, 20)
        Me.TextBox6.TabIndex = 634
        Me.TextBox6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(8, 317)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(76, 13)
        Me.Label19.TabIndex = 633
        Me.Label19.Text = "Rut Solicitante"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(480, 240)
        Me.TextBox5.MaxLength = 15
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.ReadOnly = True
        Me.TextBox5.Size = New System.Drawing.Size(134, 20)
        Me.TextBox5.TabIndex = 632
        Me.TextBox5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(399, 243)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(75, 13)
        Me.Label16.TabIndex = 631
        Me.Label16.Text = "Rut Mandante"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(399, 217)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(47, 13)
        Me.Label15.TabIndex = 621
        Me.Label15.Text = "Venedor"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(592, 213)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(22, 19)
        Me.Button1.TabIndex = 630
        Me.Button1.Text = "?"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'cdgVendedor
        '
        Me.cdgVendedor.Location = New System.Drawing.Point(452, 213)
        Me.cdgVendedor.MaxLength = 15
        Me.cdgVendedor.Name = "cdgVendedor"
        Me.cdgVendedor.ReadOnly = True
        Me.cdgVendedor.Size = New System.Drawing.Size(134, 20)
        Me.cdgVendedor.TabIndex = 630
        Me.cdgVendedor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.TextBox4)
        Me.Panel4.Controls.Add(Me.ButtonAyudaReferencia)
        Me.Panel4.Controls.Add(Me.txtcmnorigen)
        Me.Panel4.Controls.Add(Me.Label14)
        Me.Panel4.Controls.Add(Me.Label12)
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Controls.Add(Me.Label7)
        Me.Panel4.Controls.Add(Me.TextBox3)
        Me.Panel4.Controls.Add(Me.TextBox1)
        Me.Panel4.Controls.Add(Me.TextBox2)
        Me.Panel4.Controls.Add(Me.Label8)
        Me.Panel4.Location = New System.Drawing.Point(10, 217)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(381, 91)
        Me.Panel4.TabIndex = 622
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(202, 59)
        Me.TextBox4.MaxLength = 15
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.Size = New System.Drawing.Size(85, 20)
        Me.TextBox4.TabIndex = 629
        Me.TextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButtonAyudaReferencia
        '
        Me.ButtonAyudaReferencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaReferencia.Location = New System.Drawing.Point(293, 59)
        Me.ButtonAyudaReferencia.Name = "ButtonAyudaReferencia"
        Me.ButtonAyudaReferencia.Size = New System.Drawing.Size(22, 19)
        Me.ButtonAyudaReferencia.TabIndex = 628
        Me.ButtonAyudaReferencia.Text = "?"
        Me.ButtonAyudaReferencia.UseVisualStyleBackColor = True
        '
        'txtcmnorigen
        '
        Me.txtcmnorigen.Location = New System.Drawing.Point(60, 59)
        Me.txtcmnorigen.MaxLength = 15
        Me.txtcmnorigen.Name = "txtcmnorigen"
        Me.txtcmnorigen.ReadOnly = True
        Me.txtcmnorigen.Size = New System.Drawing.Size(85, 20)
        Me.txtcmnorigen.TabIndex = 627
        Me.txtcmnorigen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(156, 62)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(40, 13)
        Me.Label14.TabIndex = 626
        Me.Label14.Text = "Ciudad"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 62)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(46, 13)
        Me.Label12.TabIndex = 625
        Me.Label12.Text = "Comuna"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(252, 8)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(26, 13)
        Me.Label9.TabIndex = 624
        Me.Label9.Text = "Cod"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 38)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(52, 13)
        Me.Label7.TabIndex = 623
        Me.Label7.Text = "Direccion"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(60, 31)
        Me.TextBox3.MaxLength = 15
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(299, 20)
        Me.TextBox3.TabIndex = 622
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(60, 5)
        Me.TextBox1.MaxLength = 15
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(178, 20)
        Me.TextBox1.TabIndex = 620
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(282, 4)
        Me.TextBox2.MaxLength = 15
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(77, 20)
        Me.TextBox2.TabIndex = 619
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 12)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(48, 13)
        Me.Label8.TabIndex = 617
        Me.Label8.Text = "Sucursal"
        '
        'FormEDTE_Detalle
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1068, 575)
        Me.Controls.Add(Me.PanelCabeza)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.DGVRecursos)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormEDTE_Detalle"
        Me.Text = "Orden de Compra"
        CType(Me.DGVRecursos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelCabeza.ResumeLayout(False)
        Me.PanelCabeza.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents DGVRecursos As System.Windows.Forms.DataGridView
    Friend WithEvents IdDTECabeza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdDTEDetalle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdLibroCabeza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdCabeza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdGuia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NroLinDet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TpoCodigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VlrCodigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TpoDocLiq As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IndExe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IndAgente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MntBaseFaena As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MntMargComer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrcConsFinal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NmbItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DscItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QtyRef As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnmdRef As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrcRef As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QtyItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubQty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubCod As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipCodSubQty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FchELabor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FchVencim As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnmdItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrcItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrcOtrMon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Moneda As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FctConv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DctoOtrMnda As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RecargoOtrMnda As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MontoItemOtrMnda As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DescuentoPct As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DescuentoMonto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoDscto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValorDscto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RecargoPct As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RecargoMonto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PanelCabeza As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtcmnorigen As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyudaReferencia As System.Windows.Forms.Button
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents cdgVendedor As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
End Class
