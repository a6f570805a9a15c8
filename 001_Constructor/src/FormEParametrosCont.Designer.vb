<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEParametrosCont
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormEParametrosCont))
        Me.LblAccion = New System.Windows.Forms.Label()
        Me.PanelCabeza = New System.Windows.Forms.Panel()
        Me.TxtNombreCuenta26 = New System.Windows.Forms.TextBox()
        Me.ButtonAyuda26 = New System.Windows.Forms.Button()
        Me.TxtCuentaRetencionVporfact = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TxtNombreCuenta25 = New System.Windows.Forms.TextBox()
        Me.ButtonAyuda25 = New System.Windows.Forms.Button()
        Me.txtCuentaFactAnticipada = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TxtNombreCuenta24 = New System.Windows.Forms.TextBox()
        Me.ButtonAyuda24 = New System.Windows.Forms.Button()
        Me.TxtCuentaProvIngreso = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TxtNombreCuenta23 = New System.Windows.Forms.TextBox()
        Me.ButtonAyuda23 = New System.Windows.Forms.Button()
        Me.TxtCuentaRetencionVfact = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TxtNombreCuenta22 = New System.Windows.Forms.TextBox()
        Me.ButtonAyuda22 = New System.Windows.Forms.Button()
        Me.TxtCuentaIvaCreditoUC = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TxtNombreCuenta21 = New System.Windows.Forms.TextBox()
        Me.ButtonAyuda21 = New System.Windows.Forms.Button()
        Me.TxtCuentaIvaCreditoAF = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TxtNombreCuenta20 = New System.Windows.Forms.TextBox()
        Me.ButtonAyuda20 = New System.Windows.Forms.Button()
        Me.TxtCuentaIvaCreditoNR = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TxtNombreCuenta19 = New System.Windows.Forms.TextBox()
        Me.ButtonAyuda19 = New System.Windows.Forms.Button()
        Me.TxtCuentaResAcumulado = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TxtNombreCuenta18 = New System.Windows.Forms.TextBox()
        Me.ButtonAyuda18 = New System.Windows.Forms.Button()
        Me.TxtCuentaIPrevxPagar = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TxtNombreCuenta17 = New System.Windows.Forms.TextBox()
        Me.ButtonAyuda17 = New System.Windows.Forms.Button()
        Me.TxtCuentaOtrasComxPagar = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TxtNombreCuenta16 = New System.Windows.Forms.TextBox()
        Me.ButtonAyuda16 = New System.Windows.Forms.Button()
        Me.TxtCuentaRetHonorarios = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TxtNombreCuenta15 = New System.Windows.Forms.TextBox()
        Me.ButtonAyuda15 = New System.Windows.Forms.Button()
        Me.TxtCuentaHonorxPagar = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TxtNombreCuenta13 = New System.Windows.Forms.TextBox()
        Me.ButtonAyuda13 = New System.Windows.Forms.Button()
        Me.TxtCuentaRemxPagar = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TxtNombreCuenta10 = New System.Windows.Forms.TextBox()
        Me.ButtonAyuda10 = New System.Windows.Forms.Button()
        Me.TxtCuentaGuiasComxFac = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtNombreCuenta9 = New System.Windows.Forms.TextBox()
        Me.ButtonAyuda9 = New System.Windows.Forms.Button()
        Me.TxtCuentaGuiasVtaxFac = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtNombreCuenta8 = New System.Windows.Forms.TextBox()
        Me.ButtonAyuda8 = New System.Windows.Forms.Button()
        Me.TxtCuentaIvaDebito = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtNombreCuenta7 = New System.Windows.Forms.TextBox()
        Me.ButtonAyuda7 = New System.Windows.Forms.Button()
        Me.TxtCuentaIvaRetCompras = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtNombreCuenta6 = New System.Windows.Forms.TextBox()
        Me.ButtonAyuda6 = New System.Windows.Forms.Button()
        Me.TxtCuentaIvaCredito = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TxtNombreCuenta5 = New System.Windows.Forms.TextBox()
        Me.ButtonAyuda5 = New System.Windows.Forms.Button()
        Me.TxtCuentaCredito65 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtNombreCuenta4 = New System.Windows.Forms.TextBox()
        Me.ButtonAyuda4 = New System.Windows.Forms.Button()
        Me.TxtCuentaBoletasCom = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtNombreCuenta3 = New System.Windows.Forms.TextBox()
        Me.ButtonAyuda3 = New System.Windows.Forms.Button()
        Me.TxtCuentaBoletasVta = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtNombreCuenta2 = New System.Windows.Forms.TextBox()
        Me.ButtonAyuda2 = New System.Windows.Forms.Button()
        Me.TxtCuentaProveedores = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtNombreCuenta1 = New System.Windows.Forms.TextBox()
        Me.ButtonAyuda1 = New System.Windows.Forms.Button()
        Me.TxTCuentaClientes = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtAno = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ButtonEditar = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ButtonGrabar = New System.Windows.Forms.Button()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ButtonAyuda = New System.Windows.Forms.Button()
        Me.ButtonImportar = New System.Windows.Forms.Button()
        Me.PanelCabeza.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblAccion
        '
        Me.LblAccion.AutoSize = True
        Me.LblAccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAccion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAccion.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.LblAccion.Location = New System.Drawing.Point(29, 9)
        Me.LblAccion.Name = "LblAccion"
        Me.LblAccion.Size = New System.Drawing.Size(48, 16)
        Me.LblAccion.TabIndex = 232
        Me.LblAccion.Text = "Accion"
        '
        'PanelCabeza
        '
        Me.PanelCabeza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCabeza.Controls.Add(Me.TxtNombreCuenta26)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyuda26)
        Me.PanelCabeza.Controls.Add(Me.TxtCuentaRetencionVporfact)
        Me.PanelCabeza.Controls.Add(Me.Label27)
        Me.PanelCabeza.Controls.Add(Me.TxtNombreCuenta25)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyuda25)
        Me.PanelCabeza.Controls.Add(Me.txtCuentaFactAnticipada)
        Me.PanelCabeza.Controls.Add(Me.Label26)
        Me.PanelCabeza.Controls.Add(Me.TxtNombreCuenta24)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyuda24)
        Me.PanelCabeza.Controls.Add(Me.TxtCuentaProvIngreso)
        Me.PanelCabeza.Controls.Add(Me.Label24)
        Me.PanelCabeza.Controls.Add(Me.TxtNombreCuenta23)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyuda23)
        Me.PanelCabeza.Controls.Add(Me.TxtCuentaRetencionVfact)
        Me.PanelCabeza.Controls.Add(Me.Label25)
        Me.PanelCabeza.Controls.Add(Me.TxtNombreCuenta22)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyuda22)
        Me.PanelCabeza.Controls.Add(Me.TxtCuentaIvaCreditoUC)
        Me.PanelCabeza.Controls.Add(Me.Label23)
        Me.PanelCabeza.Controls.Add(Me.TxtNombreCuenta21)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyuda21)
        Me.PanelCabeza.Controls.Add(Me.TxtCuentaIvaCreditoAF)
        Me.PanelCabeza.Controls.Add(Me.Label22)
        Me.PanelCabeza.Controls.Add(Me.TxtNombreCuenta20)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyuda20)
        Me.PanelCabeza.Controls.Add(Me.TxtCuentaIvaCreditoNR)
        Me.PanelCabeza.Controls.Add(Me.Label17)
        Me.PanelCabeza.Controls.Add(Me.TxtNombreCuenta19)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyuda19)
        Me.PanelCabeza.Controls.Add(Me.TxtCuentaResAcumulado)
        Me.PanelCabeza.Controls.Add(Me.Label16)
        Me.PanelCabeza.Controls.Add(Me.Label14)
        Me.PanelCabeza.Controls.Add(Me.TxtNombreCuenta18)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyuda18)
        Me.PanelCabeza.Controls.Add(Me.TxtCuentaIPrevxPagar)
        Me.PanelCabeza.Controls.Add(Me.Label21)
        Me.PanelCabeza.Controls.Add(Me.TxtNombreCuenta17)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyuda17)
        Me.PanelCabeza.Controls.Add(Me.TxtCuentaOtrasComxPagar)
        Me.PanelCabeza.Controls.Add(Me.Label20)
        Me.PanelCabeza.Controls.Add(Me.TxtNombreCuenta16)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyuda16)
        Me.PanelCabeza.Controls.Add(Me.TxtCuentaRetHonorarios)
        Me.PanelCabeza.Controls.Add(Me.Label19)
        Me.PanelCabeza.Controls.Add(Me.TxtNombreCuenta15)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyuda15)
        Me.PanelCabeza.Controls.Add(Me.TxtCuentaHonorxPagar)
        Me.PanelCabeza.Controls.Add(Me.Label13)
        Me.PanelCabeza.Controls.Add(Me.TxtNombreCuenta13)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyuda13)
        Me.PanelCabeza.Controls.Add(Me.TxtCuentaRemxPagar)
        Me.PanelCabeza.Controls.Add(Me.Label15)
        Me.PanelCabeza.Controls.Add(Me.TxtNombreCuenta10)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyuda10)
        Me.PanelCabeza.Controls.Add(Me.TxtCuentaGuiasComxFac)
        Me.PanelCabeza.Controls.Add(Me.Label7)
        Me.PanelCabeza.Controls.Add(Me.TxtNombreCuenta9)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyuda9)
        Me.PanelCabeza.Controls.Add(Me.TxtCuentaGuiasVtaxFac)
        Me.PanelCabeza.Controls.Add(Me.Label8)
        Me.PanelCabeza.Controls.Add(Me.TxtNombreCuenta8)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyuda8)
        Me.PanelCabeza.Controls.Add(Me.TxtCuentaIvaDebito)
        Me.PanelCabeza.Controls.Add(Me.Label9)
        Me.PanelCabeza.Controls.Add(Me.TxtNombreCuenta7)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyuda7)
        Me.PanelCabeza.Controls.Add(Me.TxtCuentaIvaRetCompras)
        Me.PanelCabeza.Controls.Add(Me.Label10)
        Me.PanelCabeza.Controls.Add(Me.TxtNombreCuenta6)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyuda6)
        Me.PanelCabeza.Controls.Add(Me.TxtCuentaIvaCredito)
        Me.PanelCabeza.Controls.Add(Me.Label11)
        Me.PanelCabeza.Controls.Add(Me.TxtNombreCuenta5)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyuda5)
        Me.PanelCabeza.Controls.Add(Me.TxtCuentaCredito65)
        Me.PanelCabeza.Controls.Add(Me.Label6)
        Me.PanelCabeza.Controls.Add(Me.TxtNombreCuenta4)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyuda4)
        Me.PanelCabeza.Controls.Add(Me.TxtCuentaBoletasCom)
        Me.PanelCabeza.Controls.Add(Me.Label5)
        Me.PanelCabeza.Controls.Add(Me.TxtNombreCuenta3)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyuda3)
        Me.PanelCabeza.Controls.Add(Me.TxtCuentaBoletasVta)
        Me.PanelCabeza.Controls.Add(Me.Label4)
        Me.PanelCabeza.Controls.Add(Me.TxtNombreCuenta2)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyuda2)
        Me.PanelCabeza.Controls.Add(Me.TxtCuentaProveedores)
        Me.PanelCabeza.Controls.Add(Me.Label3)
        Me.PanelCabeza.Controls.Add(Me.TxtNombreCuenta1)
        Me.PanelCabeza.Controls.Add(Me.ButtonAyuda1)
        Me.PanelCabeza.Controls.Add(Me.TxTCuentaClientes)
        Me.PanelCabeza.Controls.Add(Me.Label1)
        Me.PanelCabeza.Controls.Add(Me.TxtAno)
        Me.PanelCabeza.Controls.Add(Me.Label18)
        Me.PanelCabeza.Controls.Add(Me.Label2)
        Me.PanelCabeza.Location = New System.Drawing.Point(3, 77)
        Me.PanelCabeza.Name = "PanelCabeza"
        Me.PanelCabeza.Size = New System.Drawing.Size(652, 580)
        Me.PanelCabeza.TabIndex = 231
        '
        'TxtNombreCuenta26
        '
        Me.TxtNombreCuenta26.Location = New System.Drawing.Point(324, 476)
        Me.TxtNombreCuenta26.MaxLength = 10
        Me.TxtNombreCuenta26.Multiline = True
        Me.TxtNombreCuenta26.Name = "TxtNombreCuenta26"
        Me.TxtNombreCuenta26.ReadOnly = True
        Me.TxtNombreCuenta26.Size = New System.Drawing.Size(309, 20)
        Me.TxtNombreCuenta26.TabIndex = 295
        '
        'ButtonAyuda26
        '
        Me.ButtonAyuda26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda26.Location = New System.Drawing.Point(290, 476)
        Me.ButtonAyuda26.Name = "ButtonAyuda26"
        Me.ButtonAyuda26.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyuda26.TabIndex = 293
        Me.ButtonAyuda26.Text = "?"
        Me.ButtonAyuda26.UseVisualStyleBackColor = True
        '
        'TxtCuentaRetencionVporfact
        '
        Me.TxtCuentaRetencionVporfact.Location = New System.Drawing.Point(184, 476)
        Me.TxtCuentaRetencionVporfact.MaxLength = 10
        Me.TxtCuentaRetencionVporfact.Multiline = True
        Me.TxtCuentaRetencionVporfact.Name = "TxtCuentaRetencionVporfact"
        Me.TxtCuentaRetencionVporfact.Size = New System.Drawing.Size(100, 20)
        Me.TxtCuentaRetencionVporfact.TabIndex = 292
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(28, 479)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(152, 13)
        Me.Label27.TabIndex = 294
        Me.Label27.Text = "Retención Ventas por Facturar"
        '
        'TxtNombreCuenta25
        '
        Me.TxtNombreCuenta25.Location = New System.Drawing.Point(324, 523)
        Me.TxtNombreCuenta25.MaxLength = 10
        Me.TxtNombreCuenta25.Multiline = True
        Me.TxtNombreCuenta25.Name = "TxtNombreCuenta25"
        Me.TxtNombreCuenta25.ReadOnly = True
        Me.TxtNombreCuenta25.Size = New System.Drawing.Size(309, 20)
        Me.TxtNombreCuenta25.TabIndex = 291
        '
        'ButtonAyuda25
        '
        Me.ButtonAyuda25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda25.Location = New System.Drawing.Point(290, 524)
        Me.ButtonAyuda25.Name = "ButtonAyuda25"
        Me.ButtonAyuda25.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyuda25.TabIndex = 290
        Me.ButtonAyuda25.Text = "?"
        Me.ButtonAyuda25.UseVisualStyleBackColor = True
        '
        'txtCuentaFactAnticipada
        '
        Me.txtCuentaFactAnticipada.Location = New System.Drawing.Point(184, 524)
        Me.txtCuentaFactAnticipada.MaxLength = 10
        Me.txtCuentaFactAnticipada.Multiline = True
        Me.txtCuentaFactAnticipada.Name = "txtCuentaFactAnticipada"
        Me.txtCuentaFactAnticipada.Size = New System.Drawing.Size(100, 20)
        Me.txtCuentaFactAnticipada.TabIndex = 289
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(28, 527)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(116, 13)
        Me.Label26.TabIndex = 288
        Me.Label26.Text = "Facturacion Anticipada"
        '
        'TxtNombreCuenta24
        '
        Me.TxtNombreCuenta24.Location = New System.Drawing.Point(324, 500)
        Me.TxtNombreCuenta24.MaxLength = 10
        Me.TxtNombreCuenta24.Multiline = True
        Me.TxtNombreCuenta24.Name = "TxtNombreCuenta24"
        Me.TxtNombreCuenta24.ReadOnly = True
        Me.TxtNombreCuenta24.Size = New System.Drawing.Size(309, 20)
        Me.TxtNombreCuenta24.TabIndex = 287
        '
        'ButtonAyuda24
        '
        Me.ButtonAyuda24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda24.Location = New System.Drawing.Point(290, 500)
        Me.ButtonAyuda24.Name = "ButtonAyuda24"
        Me.ButtonAyuda24.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyuda24.TabIndex = 285
        Me.ButtonAyuda24.Text = "?"
        Me.ButtonAyuda24.UseVisualStyleBackColor = True
        '
        'TxtCuentaProvIngreso
        '
        Me.TxtCuentaProvIngreso.Location = New System.Drawing.Point(184, 500)
        Me.TxtCuentaProvIngreso.MaxLength = 10
        Me.TxtCuentaProvIngreso.Multiline = True
        Me.TxtCuentaProvIngreso.Name = "TxtCuentaProvIngreso"
        Me.TxtCuentaProvIngreso.Size = New System.Drawing.Size(100, 20)
        Me.TxtCuentaProvIngreso.TabIndex = 284
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(28, 503)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(70, 13)
        Me.Label24.TabIndex = 286
        Me.Label24.Text = "Prov. Ingreso"
        '
        'TxtNombreCuenta23
        '
        Me.TxtNombreCuenta23.Location = New System.Drawing.Point(324, 452)
        Me.TxtNombreCuenta23.MaxLength = 10
        Me.TxtNombreCuenta23.Multiline = True
        Me.TxtNombreCuenta23.Name = "TxtNombreCuenta23"
        Me.TxtNombreCuenta23.ReadOnly = True
        Me.TxtNombreCuenta23.Size = New System.Drawing.Size(309, 20)
        Me.TxtNombreCuenta23.TabIndex = 283
        '
        'ButtonAyuda23
        '
        Me.ButtonAyuda23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda23.Location = New System.Drawing.Point(290, 452)
        Me.ButtonAyuda23.Name = "ButtonAyuda23"
        Me.ButtonAyuda23.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyuda23.TabIndex = 281
        Me.ButtonAyuda23.Text = "?"
        Me.ButtonAyuda23.UseVisualStyleBackColor = True
        '
        'TxtCuentaRetencionVfact
        '
        Me.TxtCuentaRetencionVfact.Location = New System.Drawing.Point(184, 452)
        Me.TxtCuentaRetencionVfact.MaxLength = 10
        Me.TxtCuentaRetencionVfact.Multiline = True
        Me.TxtCuentaRetencionVfact.Name = "TxtCuentaRetencionVfact"
        Me.TxtCuentaRetencionVfact.Size = New System.Drawing.Size(100, 20)
        Me.TxtCuentaRetencionVfact.TabIndex = 280
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(28, 455)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(138, 13)
        Me.Label25.TabIndex = 282
        Me.Label25.Text = "Retención Venta Facturada"
        '
        'TxtNombreCuenta22
        '
        Me.TxtNombreCuenta22.Location = New System.Drawing.Point(324, 209)
        Me.TxtNombreCuenta22.MaxLength = 10
        Me.TxtNombreCuenta22.Multiline = True
        Me.TxtNombreCuenta22.Name = "TxtNombreCuenta22"
        Me.TxtNombreCuenta22.ReadOnly = True
        Me.TxtNombreCuenta22.Size = New System.Drawing.Size(309, 20)
        Me.TxtNombreCuenta22.TabIndex = 279
        '
        'ButtonAyuda22
        '
        Me.ButtonAyuda22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda22.Location = New System.Drawing.Point(290, 209)
        Me.ButtonAyuda22.Name = "ButtonAyuda22"
        Me.ButtonAyuda22.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyuda22.TabIndex = 277
        Me.ButtonAyuda22.Text = "?"
        Me.ButtonAyuda22.UseVisualStyleBackColor = True
        '
        'TxtCuentaIvaCreditoUC
        '
        Me.TxtCuentaIvaCreditoUC.Location = New System.Drawing.Point(184, 209)
        Me.TxtCuentaIvaCreditoUC.MaxLength = 10
        Me.TxtCuentaIvaCreditoUC.Multiline = True
        Me.TxtCuentaIvaCreditoUC.Name = "TxtCuentaIvaCreditoUC"
        Me.TxtCuentaIvaCreditoUC.Size = New System.Drawing.Size(100, 20)
        Me.TxtCuentaIvaCreditoUC.TabIndex = 276
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(28, 212)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(116, 13)
        Me.Label23.TabIndex = 278
        Me.Label23.Text = "Iva Credito Uso Comun"
        '
        'TxtNombreCuenta21
        '
        Me.TxtNombreCuenta21.Location = New System.Drawing.Point(324, 188)
        Me.TxtNombreCuenta21.MaxLength = 10
        Me.TxtNombreCuenta21.Multiline = True
        Me.TxtNombreCuenta21.Name = "TxtNombreCuenta21"
        Me.TxtNombreCuenta21.ReadOnly = True
        Me.TxtNombreCuenta21.Size = New System.Drawing.Size(309, 20)
        Me.TxtNombreCuenta21.TabIndex = 275
        '
        'ButtonAyuda21
        '
        Me.ButtonAyuda21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda21.Location = New System.Drawing.Point(290, 188)
        Me.ButtonAyuda21.Name = "ButtonAyuda21"
        Me.ButtonAyuda21.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyuda21.TabIndex = 273
        Me.ButtonAyuda21.Text = "?"
        Me.ButtonAyuda21.UseVisualStyleBackColor = True
        '
        'TxtCuentaIvaCreditoAF
        '
        Me.TxtCuentaIvaCreditoAF.Location = New System.Drawing.Point(184, 188)
        Me.TxtCuentaIvaCreditoAF.MaxLength = 10
        Me.TxtCuentaIvaCreditoAF.Multiline = True
        Me.TxtCuentaIvaCreditoAF.Name = "TxtCuentaIvaCreditoAF"
        Me.TxtCuentaIvaCreditoAF.Size = New System.Drawing.Size(100, 20)
        Me.TxtCuentaIvaCreditoAF.TabIndex = 272
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(28, 191)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(110, 13)
        Me.Label22.TabIndex = 274
        Me.Label22.Text = "Iva Credito Activo Fijo"
        '
        'TxtNombreCuenta20
        '
        Me.TxtNombreCuenta20.Location = New System.Drawing.Point(324, 166)
        Me.TxtNombreCuenta20.MaxLength = 10
        Me.TxtNombreCuenta20.Multiline = True
        Me.TxtNombreCuenta20.Name = "TxtNombreCuenta20"
        Me.TxtNombreCuenta20.ReadOnly = True
        Me.TxtNombreCuenta20.Size = New System.Drawing.Size(309, 20)
        Me.TxtNombreCuenta20.TabIndex = 271
        '
        'ButtonAyuda20
        '
        Me.ButtonAyuda20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda20.Location = New System.Drawing.Point(290, 166)
        Me.ButtonAyuda20.Name = "ButtonAyuda20"
        Me.ButtonAyuda20.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyuda20.TabIndex = 269
        Me.ButtonAyuda20.Text = "?"
        Me.ButtonAyuda20.UseVisualStyleBackColor = True
        '
        'TxtCuentaIvaCreditoNR
        '
        Me.TxtCuentaIvaCreditoNR.Location = New System.Drawing.Point(184, 166)
        Me.TxtCuentaIvaCreditoNR.MaxLength = 10
        Me.TxtCuentaIvaCreditoNR.Multiline = True
        Me.TxtCuentaIvaCreditoNR.Name = "TxtCuentaIvaCreditoNR"
        Me.TxtCuentaIvaCreditoNR.Size = New System.Drawing.Size(100, 20)
        Me.TxtCuentaIvaCreditoNR.TabIndex = 268
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(28, 169)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(125, 13)
        Me.Label17.TabIndex = 270
        Me.Label17.Text = "Iva Credito No Recupera"
        '
        'TxtNombreCuenta19
        '
        Me.TxtNombreCuenta19.Location = New System.Drawing.Point(324, 429)
        Me.TxtNombreCuenta19.MaxLength = 10
        Me.TxtNombreCuenta19.Multiline = True
        Me.TxtNombreCuenta19.Name = "TxtNombreCuenta19"
        Me.TxtNombreCuenta19.ReadOnly = True
        Me.TxtNombreCuenta19.Size = New System.Drawing.Size(309, 20)
        Me.TxtNombreCuenta19.TabIndex = 267
        '
        'ButtonAyuda19
        '
        Me.ButtonAyuda19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda19.Location = New System.Drawing.Point(290, 429)
        Me.ButtonAyuda19.Name = "ButtonAyuda19"
        Me.ButtonAyuda19.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyuda19.TabIndex = 265
        Me.ButtonAyuda19.Text = "?"
        Me.ButtonAyuda19.UseVisualStyleBackColor = True
        '
        'TxtCuentaResAcumulado
        '
        Me.TxtCuentaResAcumulado.Location = New System.Drawing.Point(184, 429)
        Me.TxtCuentaResAcumulado.MaxLength = 10
        Me.TxtCuentaResAcumulado.Multiline = True
        Me.TxtCuentaResAcumulado.Name = "TxtCuentaResAcumulado"
        Me.TxtCuentaResAcumulado.Size = New System.Drawing.Size(100, 20)
        Me.TxtCuentaResAcumulado.TabIndex = 264
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(28, 432)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(111, 13)
        Me.Label16.TabIndex = 266
        Me.Label16.Text = "Resultado Acumulado"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Red
        Me.Label14.Location = New System.Drawing.Point(76, 563)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(485, 13)
        Me.Label14.TabIndex = 263
        Me.Label14.Text = "ATENCION. Las cuentas de centralizacion automatica NO deben tener C.Resultado."
        '
        'TxtNombreCuenta18
        '
        Me.TxtNombreCuenta18.Location = New System.Drawing.Point(324, 407)
        Me.TxtNombreCuenta18.MaxLength = 10
        Me.TxtNombreCuenta18.Multiline = True
        Me.TxtNombreCuenta18.Name = "TxtNombreCuenta18"
        Me.TxtNombreCuenta18.ReadOnly = True
        Me.TxtNombreCuenta18.Size = New System.Drawing.Size(309, 20)
        Me.TxtNombreCuenta18.TabIndex = 262
        '
        'ButtonAyuda18
        '
        Me.ButtonAyuda18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda18.Location = New System.Drawing.Point(290, 407)
        Me.ButtonAyuda18.Name = "ButtonAyuda18"
        Me.ButtonAyuda18.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyuda18.TabIndex = 260
        Me.ButtonAyuda18.Text = "?"
        Me.ButtonAyuda18.UseVisualStyleBackColor = True
        '
        'TxtCuentaIPrevxPagar
        '
        Me.TxtCuentaIPrevxPagar.Location = New System.Drawing.Point(184, 407)
        Me.TxtCuentaIPrevxPagar.MaxLength = 10
        Me.TxtCuentaIPrevxPagar.Multiline = True
        Me.TxtCuentaIPrevxPagar.Name = "TxtCuentaIPrevxPagar"
        Me.TxtCuentaIPrevxPagar.Size = New System.Drawing.Size(100, 20)
        Me.TxtCuentaIPrevxPagar.TabIndex = 259
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(28, 410)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(114, 13)
        Me.Label21.TabIndex = 261
        Me.Label21.Text = "I.Previsionales x Pagar"
        '
        'TxtNombreCuenta17
        '
        Me.TxtNombreCuenta17.Location = New System.Drawing.Point(324, 385)
        Me.TxtNombreCuenta17.MaxLength = 10
        Me.TxtNombreCuenta17.Multiline = True
        Me.TxtNombreCuenta17.Name = "TxtNombreCuenta17"
        Me.TxtNombreCuenta17.ReadOnly = True
        Me.TxtNombreCuenta17.Size = New System.Drawing.Size(309, 20)
        Me.TxtNombreCuenta17.TabIndex = 258
        '
        'ButtonAyuda17
        '
        Me.ButtonAyuda17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda17.Location = New System.Drawing.Point(290, 385)
        Me.ButtonAyuda17.Name = "ButtonAyuda17"
        Me.ButtonAyuda17.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyuda17.TabIndex = 256
        Me.ButtonAyuda17.Text = "?"
        Me.ButtonAyuda17.UseVisualStyleBackColor = True
        '
        'TxtCuentaOtrasComxPagar
        '
        Me.TxtCuentaOtrasComxPagar.Location = New System.Drawing.Point(184, 385)
        Me.TxtCuentaOtrasComxPagar.MaxLength = 10
        Me.TxtCuentaOtrasComxPagar.Multiline = True
        Me.TxtCuentaOtrasComxPagar.Name = "TxtCuentaOtrasComxPagar"
        Me.TxtCuentaOtrasComxPagar.Size = New System.Drawing.Size(100, 20)
        Me.TxtCuentaOtrasComxPagar.TabIndex = 255
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(28, 388)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(115, 13)
        Me.Label20.TabIndex = 257
        Me.Label20.Text = "Otras Compras x Pagar"
        '
        'TxtNombreCuenta16
        '
        Me.TxtNombreCuenta16.Location = New System.Drawing.Point(324, 363)
        Me.TxtNombreCuenta16.MaxLength = 10
        Me.TxtNombreCuenta16.Multiline = True
        Me.TxtNombreCuenta16.Name = "TxtNombreCuenta16"
        Me.TxtNombreCuenta16.ReadOnly = True
        Me.TxtNombreCuenta16.Size = New System.Drawing.Size(309, 20)
        Me.TxtNombreCuenta16.TabIndex = 254
        '
        'ButtonAyuda16
        '
        Me.ButtonAyuda16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda16.Location = New System.Drawing.Point(290, 363)
        Me.ButtonAyuda16.Name = "ButtonAyuda16"
        Me.ButtonAyuda16.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyuda16.TabIndex = 252
        Me.ButtonAyuda16.Text = "?"
        Me.ButtonAyuda16.UseVisualStyleBackColor = True
        '
        'TxtCuentaRetHonorarios
        '
        Me.TxtCuentaRetHonorarios.Location = New System.Drawing.Point(184, 363)
        Me.TxtCuentaRetHonorarios.MaxLength = 10
        Me.TxtCuentaRetHonorarios.Multiline = True
        Me.TxtCuentaRetHonorarios.Name = "TxtCuentaRetHonorarios"
        Me.TxtCuentaRetHonorarios.Size = New System.Drawing.Size(100, 20)
        Me.TxtCuentaRetHonorarios.TabIndex = 251
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(28, 366)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(125, 13)
        Me.Label19.TabIndex = 253
        Me.Label19.Text = "Retencion de Honorarios"
        '
        'TxtNombreCuenta15
        '
        Me.TxtNombreCuenta15.Location = New System.Drawing.Point(324, 341)
        Me.TxtNombreCuenta15.MaxLength = 10
        Me.TxtNombreCuenta15.Multiline = True
        Me.TxtNombreCuenta15.Name = "TxtNombreCuenta15"
        Me.TxtNombreCuenta15.ReadOnly = True
        Me.TxtNombreCuenta15.Size = New System.Drawing.Size(309, 20)
        Me.TxtNombreCuenta15.TabIndex = 250
        '
        'ButtonAyuda15
        '
        Me.ButtonAyuda15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda15.Location = New System.Drawing.Point(290, 341)
        Me.ButtonAyuda15.Name = "ButtonAyuda15"
        Me.ButtonAyuda15.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyuda15.TabIndex = 29
        Me.ButtonAyuda15.Text = "?"
        Me.ButtonAyuda15.UseVisualStyleBackColor = True
        '
        'TxtCuentaHonorxPagar
        '
        Me.TxtCuentaHonorxPagar.Location = New System.Drawing.Point(184, 341)
        Me.TxtCuentaHonorxPagar.MaxLength = 10
        Me.TxtCuentaHonorxPagar.Multiline = True
        Me.TxtCuentaHonorxPagar.Name = "TxtCuentaHonorxPagar"
        Me.TxtCuentaHonorxPagar.Size = New System.Drawing.Size(100, 20)
        Me.TxtCuentaHonorxPagar.TabIndex = 28
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(28, 344)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(107, 13)
        Me.Label13.TabIndex = 249
        Me.Label13.Text = "Honorarios por Pagar"
        '
        'TxtNombreCuenta13
        '
        Me.TxtNombreCuenta13.Location = New System.Drawing.Point(324, 319)
        Me.TxtNombreCuenta13.MaxLength = 10
        Me.TxtNombreCuenta13.Multiline = True
        Me.TxtNombreCuenta13.Name = "TxtNombreCuenta13"
        Me.TxtNombreCuenta13.ReadOnly = True
        Me.TxtNombreCuenta13.Size = New System.Drawing.Size(309, 20)
        Me.TxtNombreCuenta13.TabIndex = 242
        '
        'ButtonAyuda13
        '
        Me.ButtonAyuda13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda13.Location = New System.Drawing.Point(290, 319)
        Me.ButtonAyuda13.Name = "ButtonAyuda13"
        Me.ButtonAyuda13.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyuda13.TabIndex = 25
        Me.ButtonAyuda13.Text = "?"
        Me.ButtonAyuda13.UseVisualStyleBackColor = True
        '
        'TxtCuentaRemxPagar
        '
        Me.TxtCuentaRemxPagar.Location = New System.Drawing.Point(184, 319)
        Me.TxtCuentaRemxPagar.MaxLength = 10
        Me.TxtCuentaRemxPagar.Multiline = True
        Me.TxtCuentaRemxPagar.Name = "TxtCuentaRemxPagar"
        Me.TxtCuentaRemxPagar.Size = New System.Drawing.Size(100, 20)
        Me.TxtCuentaRemxPagar.TabIndex = 24
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(28, 322)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(111, 13)
        Me.Label15.TabIndex = 241
        Me.Label15.Text = "Remunerac.por Pagar"
        '
        'TxtNombreCuenta10
        '
        Me.TxtNombreCuenta10.Location = New System.Drawing.Point(324, 297)
        Me.TxtNombreCuenta10.MaxLength = 10
        Me.TxtNombreCuenta10.Multiline = True
        Me.TxtNombreCuenta10.Name = "TxtNombreCuenta10"
        Me.TxtNombreCuenta10.ReadOnly = True
        Me.TxtNombreCuenta10.Size = New System.Drawing.Size(309, 20)
        Me.TxtNombreCuenta10.TabIndex = 230
        '
        'ButtonAyuda10
        '
        Me.ButtonAyuda10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda10.Location = New System.Drawing.Point(290, 297)
        Me.ButtonAyuda10.Name = "ButtonAyuda10"
        Me.ButtonAyuda10.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyuda10.TabIndex = 19
        Me.ButtonAyuda10.Text = "?"
        Me.ButtonAyuda10.UseVisualStyleBackColor = True
        '
        'TxtCuentaGuiasComxFac
        '
        Me.TxtCuentaGuiasComxFac.Location = New System.Drawing.Point(184, 297)
        Me.TxtCuentaGuiasComxFac.MaxLength = 10
        Me.TxtCuentaGuiasComxFac.Multiline = True
        Me.TxtCuentaGuiasComxFac.Name = "TxtCuentaGuiasComxFac"
        Me.TxtCuentaGuiasComxFac.Size = New System.Drawing.Size(100, 20)
        Me.TxtCuentaGuiasComxFac.TabIndex = 18
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(28, 300)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(118, 13)
        Me.Label7.TabIndex = 229
        Me.Label7.Text = "Guias Compra por Fact."
        '
        'TxtNombreCuenta9
        '
        Me.TxtNombreCuenta9.Location = New System.Drawing.Point(324, 275)
        Me.TxtNombreCuenta9.MaxLength = 10
        Me.TxtNombreCuenta9.Multiline = True
        Me.TxtNombreCuenta9.Name = "TxtNombreCuenta9"
        Me.TxtNombreCuenta9.ReadOnly = True
        Me.TxtNombreCuenta9.Size = New System.Drawing.Size(309, 20)
        Me.TxtNombreCuenta9.TabIndex = 226
        '
        'ButtonAyuda9
        '
        Me.ButtonAyuda9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda9.Location = New System.Drawing.Point(290, 275)
        Me.ButtonAyuda9.Name = "ButtonAyuda9"
        Me.ButtonAyuda9.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyuda9.TabIndex = 17
        Me.ButtonAyuda9.Text = "?"
        Me.ButtonAyuda9.UseVisualStyleBackColor = True
        '
        'TxtCuentaGuiasVtaxFac
        '
        Me.TxtCuentaGuiasVtaxFac.Location = New System.Drawing.Point(184, 275)
        Me.TxtCuentaGuiasVtaxFac.MaxLength = 10
        Me.TxtCuentaGuiasVtaxFac.Multiline = True
        Me.TxtCuentaGuiasVtaxFac.Name = "TxtCuentaGuiasVtaxFac"
        Me.TxtCuentaGuiasVtaxFac.Size = New System.Drawing.Size(100, 20)
        Me.TxtCuentaGuiasVtaxFac.TabIndex = 16
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(28, 278)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(110, 13)
        Me.Label8.TabIndex = 225
        Me.Label8.Text = "Guias Venta por Fact."
        '
        'TxtNombreCuenta8
        '
        Me.TxtNombreCuenta8.Location = New System.Drawing.Point(324, 253)
        Me.TxtNombreCuenta8.MaxLength = 10
        Me.TxtNombreCuenta8.Multiline = True
        Me.TxtNombreCuenta8.Name = "TxtNombreCuenta8"
        Me.TxtNombreCuenta8.ReadOnly = True
        Me.TxtNombreCuenta8.Size = New System.Drawing.Size(309, 20)
        Me.TxtNombreCuenta8.TabIndex = 222
        '
        'ButtonAyuda8
        '
        Me.ButtonAyuda8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda8.Location = New System.Drawing.Point(290, 253)
        Me.ButtonAyuda8.Name = "ButtonAyuda8"
        Me.ButtonAyuda8.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyuda8.TabIndex = 15
        Me.ButtonAyuda8.Text = "?"
        Me.ButtonAyuda8.UseVisualStyleBackColor = True
        '
        'TxtCuentaIvaDebito
        '
        Me.TxtCuentaIvaDebito.Location = New System.Drawing.Point(184, 253)
        Me.TxtCuentaIvaDebito.MaxLength = 10
        Me.TxtCuentaIvaDebito.Multiline = True
        Me.TxtCuentaIvaDebito.Name = "TxtCuentaIvaDebito"
        Me.TxtCuentaIvaDebito.Size = New System.Drawing.Size(100, 20)
        Me.TxtCuentaIvaDebito.TabIndex = 14
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(28, 256)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(56, 13)
        Me.Label9.TabIndex = 221
        Me.Label9.Text = "Iva Debito"
        '
        'TxtNombreCuenta7
        '
        Me.TxtNombreCuenta7.Location = New System.Drawing.Point(324, 231)
        Me.TxtNombreCuenta7.MaxLength = 10
        Me.TxtNombreCuenta7.Multiline = True
        Me.TxtNombreCuenta7.Name = "TxtNombreCuenta7"
        Me.TxtNombreCuenta7.ReadOnly = True
        Me.TxtNombreCuenta7.Size = New System.Drawing.Size(309, 20)
        Me.TxtNombreCuenta7.TabIndex = 218
        '
        'ButtonAyuda7
        '
        Me.ButtonAyuda7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda7.Location = New System.Drawing.Point(290, 231)
        Me.ButtonAyuda7.Name = "ButtonAyuda7"
        Me.ButtonAyuda7.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyuda7.TabIndex = 13
        Me.ButtonAyuda7.Text = "?"
        Me.ButtonAyuda7.UseVisualStyleBackColor = True
        '
        'TxtCuentaIvaRetCompras
        '
        Me.TxtCuentaIvaRetCompras.Location = New System.Drawing.Point(184, 231)
        Me.TxtCuentaIvaRetCompras.MaxLength = 10
        Me.TxtCuentaIvaRetCompras.Multiline = True
        Me.TxtCuentaIvaRetCompras.Name = "TxtCuentaIvaRetCompras"
        Me.TxtCuentaIvaRetCompras.Size = New System.Drawing.Size(100, 20)
        Me.TxtCuentaIvaRetCompras.TabIndex = 12
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(28, 234)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(121, 13)
        Me.Label10.TabIndex = 217
        Me.Label10.Text = "Iva Debito Retencion 3º"
        '
        'TxtNombreCuenta6
        '
        Me.TxtNombreCuenta6.Location = New System.Drawing.Point(324, 144)
        Me.TxtNombreCuenta6.MaxLength = 10
        Me.TxtNombreCuenta6.Multiline = True
        Me.TxtNombreCuenta6.Name = "TxtNombreCuenta6"
        Me.TxtNombreCuenta6.ReadOnly = True
        Me.TxtNombreCuenta6.Size = New System.Drawing.Size(309, 20)
        Me.TxtNombreCuenta6.TabIndex = 214
        '
        'ButtonAyuda6
        '
        Me.ButtonAyuda6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda6.Location = New System.Drawing.Point(290, 144)
        Me.ButtonAyuda6.Name = "ButtonAyuda6"
        Me.ButtonAyuda6.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyuda6.TabIndex = 11
        Me.ButtonAyuda6.Text = "?"
        Me.ButtonAyuda6.UseVisualStyleBackColor = True
        '
        'TxtCuentaIvaCredito
        '
        Me.TxtCuentaIvaCredito.Location = New System.Drawing.Point(184, 144)
        Me.TxtCuentaIvaCredito.MaxLength = 10
        Me.TxtCuentaIvaCredito.Multiline = True
        Me.TxtCuentaIvaCredito.Name = "TxtCuentaIvaCredito"
        Me.TxtCuentaIvaCredito.Size = New System.Drawing.Size(100, 20)
        Me.TxtCuentaIvaCredito.TabIndex = 10
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(28, 147)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(58, 13)
        Me.Label11.TabIndex = 213
        Me.Label11.Text = "Iva Credito"
        '
        'TxtNombreCuenta5
        '
        Me.TxtNombreCuenta5.Location = New System.Drawing.Point(324, 122)
        Me.TxtNombreCuenta5.MaxLength = 10
        Me.TxtNombreCuenta5.Multiline = True
        Me.TxtNombreCuenta5.Name = "TxtNombreCuenta5"
        Me.TxtNombreCuenta5.ReadOnly = True
        Me.TxtNombreCuenta5.Size = New System.Drawing.Size(309, 20)
        Me.TxtNombreCuenta5.TabIndex = 210
        '
        'ButtonAyuda5
        '
        Me.ButtonAyuda5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda5.Location = New System.Drawing.Point(290, 122)
        Me.ButtonAyuda5.Name = "ButtonAyuda5"
        Me.ButtonAyuda5.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyuda5.TabIndex = 9
        Me.ButtonAyuda5.Text = "?"
        Me.ButtonAyuda5.UseVisualStyleBackColor = True
        '
        'TxtCuentaCredito65
        '
        Me.TxtCuentaCredito65.Location = New System.Drawing.Point(184, 122)
        Me.TxtCuentaCredito65.MaxLength = 10
        Me.TxtCuentaCredito65.Multiline = True
        Me.TxtCuentaCredito65.Name = "TxtCuentaCredito65"
        Me.TxtCuentaCredito65.Size = New System.Drawing.Size(100, 20)
        Me.TxtCuentaCredito65.TabIndex = 8
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(28, 125)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(108, 13)
        Me.Label6.TabIndex = 209
        Me.Label6.Text = "Credito Constructoras"
        '
        'TxtNombreCuenta4
        '
        Me.TxtNombreCuenta4.Location = New System.Drawing.Point(324, 100)
        Me.TxtNombreCuenta4.MaxLength = 10
        Me.TxtNombreCuenta4.Multiline = True
        Me.TxtNombreCuenta4.Name = "TxtNombreCuenta4"
        Me.TxtNombreCuenta4.ReadOnly = True
        Me.TxtNombreCuenta4.Size = New System.Drawing.Size(309, 20)
        Me.TxtNombreCuenta4.TabIndex = 206
        '
        'ButtonAyuda4
        '
        Me.ButtonAyuda4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda4.Location = New System.Drawing.Point(290, 100)
        Me.ButtonAyuda4.Name = "ButtonAyuda4"
        Me.ButtonAyuda4.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyuda4.TabIndex = 7
        Me.ButtonAyuda4.Text = "?"
        Me.ButtonAyuda4.UseVisualStyleBackColor = True
        '
        'TxtCuentaBoletasCom
        '
        Me.TxtCuentaBoletasCom.Location = New System.Drawing.Point(184, 100)
        Me.TxtCuentaBoletasCom.MaxLength = 10
        Me.TxtCuentaBoletasCom.Multiline = True
        Me.TxtCuentaBoletasCom.Name = "TxtCuentaBoletasCom"
        Me.TxtCuentaBoletasCom.Size = New System.Drawing.Size(100, 20)
        Me.TxtCuentaBoletasCom.TabIndex = 6
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(28, 103)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(96, 13)
        Me.Label5.TabIndex = 205
        Me.Label5.Text = "Boletas de Compra"
        '
        'TxtNombreCuenta3
        '
        Me.TxtNombreCuenta3.Location = New System.Drawing.Point(324, 78)
        Me.TxtNombreCuenta3.MaxLength = 10
        Me.TxtNombreCuenta3.Multiline = True
        Me.TxtNombreCuenta3.Name = "TxtNombreCuenta3"
        Me.TxtNombreCuenta3.ReadOnly = True
        Me.TxtNombreCuenta3.Size = New System.Drawing.Size(309, 20)
        Me.TxtNombreCuenta3.TabIndex = 202
        '
        'ButtonAyuda3
        '
        Me.ButtonAyuda3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda3.Location = New System.Drawing.Point(290, 78)
        Me.ButtonAyuda3.Name = "ButtonAyuda3"
        Me.ButtonAyuda3.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyuda3.TabIndex = 5
        Me.ButtonAyuda3.Text = "?"
        Me.ButtonAyuda3.UseVisualStyleBackColor = True
        '
        'TxtCuentaBoletasVta
        '
        Me.TxtCuentaBoletasVta.Location = New System.Drawing.Point(184, 78)
        Me.TxtCuentaBoletasVta.MaxLength = 10
        Me.TxtCuentaBoletasVta.Multiline = True
        Me.TxtCuentaBoletasVta.Name = "TxtCuentaBoletasVta"
        Me.TxtCuentaBoletasVta.Size = New System.Drawing.Size(100, 20)
        Me.TxtCuentaBoletasVta.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(28, 81)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 13)
        Me.Label4.TabIndex = 201
        Me.Label4.Text = "Boletas de Venta"
        '
        'TxtNombreCuenta2
        '
        Me.TxtNombreCuenta2.Location = New System.Drawing.Point(324, 56)
        Me.TxtNombreCuenta2.MaxLength = 10
        Me.TxtNombreCuenta2.Multiline = True
        Me.TxtNombreCuenta2.Name = "TxtNombreCuenta2"
        Me.TxtNombreCuenta2.ReadOnly = True
        Me.TxtNombreCuenta2.Size = New System.Drawing.Size(309, 20)
        Me.TxtNombreCuenta2.TabIndex = 198
        '
        'ButtonAyuda2
        '
        Me.ButtonAyuda2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda2.Location = New System.Drawing.Point(290, 56)
        Me.ButtonAyuda2.Name = "ButtonAyuda2"
        Me.ButtonAyuda2.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyuda2.TabIndex = 3
        Me.ButtonAyuda2.Text = "?"
        Me.ButtonAyuda2.UseVisualStyleBackColor = True
        '
        'TxtCuentaProveedores
        '
        Me.TxtCuentaProveedores.Location = New System.Drawing.Point(184, 56)
        Me.TxtCuentaProveedores.MaxLength = 10
        Me.TxtCuentaProveedores.Multiline = True
        Me.TxtCuentaProveedores.Name = "TxtCuentaProveedores"
        Me.TxtCuentaProveedores.Size = New System.Drawing.Size(100, 20)
        Me.TxtCuentaProveedores.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(28, 59)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(67, 13)
        Me.Label3.TabIndex = 197
        Me.Label3.Text = "Proveedores"
        '
        'TxtNombreCuenta1
        '
        Me.TxtNombreCuenta1.Location = New System.Drawing.Point(324, 34)
        Me.TxtNombreCuenta1.MaxLength = 10
        Me.TxtNombreCuenta1.Multiline = True
        Me.TxtNombreCuenta1.Name = "TxtNombreCuenta1"
        Me.TxtNombreCuenta1.ReadOnly = True
        Me.TxtNombreCuenta1.Size = New System.Drawing.Size(309, 20)
        Me.TxtNombreCuenta1.TabIndex = 194
        '
        'ButtonAyuda1
        '
        Me.ButtonAyuda1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda1.Location = New System.Drawing.Point(290, 34)
        Me.ButtonAyuda1.Name = "ButtonAyuda1"
        Me.ButtonAyuda1.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyuda1.TabIndex = 1
        Me.ButtonAyuda1.Text = "?"
        Me.ButtonAyuda1.UseVisualStyleBackColor = True
        '
        'TxTCuentaClientes
        '
        Me.TxTCuentaClientes.Location = New System.Drawing.Point(184, 34)
        Me.TxTCuentaClientes.MaxLength = 10
        Me.TxTCuentaClientes.Multiline = True
        Me.TxTCuentaClientes.Name = "TxTCuentaClientes"
        Me.TxTCuentaClientes.Size = New System.Drawing.Size(100, 20)
        Me.TxTCuentaClientes.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(28, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 13)
        Me.Label1.TabIndex = 193
        Me.Label1.Text = "Clientes"
        '
        'TxtAno
        '
        Me.TxtAno.Location = New System.Drawing.Point(541, 8)
        Me.TxtAno.MaxLength = 10
        Me.TxtAno.Name = "TxtAno"
        Me.TxtAno.ReadOnly = True
        Me.TxtAno.Size = New System.Drawing.Size(59, 20)
        Me.TxtAno.TabIndex = 0
        Me.TxtAno.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(28, 11)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(113, 13)
        Me.Label18.TabIndex = 191
        Me.Label18.Text = "Cuentas Contables"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(488, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(26, 13)
        Me.Label2.TabIndex = 191
        Me.Label2.Text = "Año"
        '
        'ButtonEditar
        '
        Me.ButtonEditar.Location = New System.Drawing.Point(455, 48)
        Me.ButtonEditar.Name = "ButtonEditar"
        Me.ButtonEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEditar.TabIndex = 31
        Me.ButtonEditar.Text = "Editar"
        Me.ButtonEditar.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label12.Location = New System.Drawing.Point(258, 9)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(298, 23)
        Me.Label12.TabIndex = 228
        Me.Label12.Text = "Parametros Contabilidad Edición"
        '
        'ButtonGrabar
        '
        Me.ButtonGrabar.Image = CType(resources.GetObject("ButtonGrabar.Image"), System.Drawing.Image)
        Me.ButtonGrabar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonGrabar.Location = New System.Drawing.Point(525, 46)
        Me.ButtonGrabar.Name = "ButtonGrabar"
        Me.ButtonGrabar.Size = New System.Drawing.Size(80, 26)
        Me.ButtonGrabar.TabIndex = 30
        Me.ButtonGrabar.Text = "Grabar"
        Me.ButtonGrabar.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Silver
        Me.PictureBox3.Location = New System.Drawing.Point(0, 45)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(731, 29)
        Me.PictureBox3.TabIndex = 230
        Me.PictureBox3.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(0, 663)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(731, 28)
        Me.PictureBox1.TabIndex = 229
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(731, 45)
        Me.PictureBox2.TabIndex = 227
        Me.PictureBox2.TabStop = False
        '
        'ButtonAyuda
        '
        Me.ButtonAyuda.BackColor = System.Drawing.Color.RoyalBlue
        Me.ButtonAyuda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyuda.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonAyuda.Location = New System.Drawing.Point(585, 9)
        Me.ButtonAyuda.Name = "ButtonAyuda"
        Me.ButtonAyuda.Size = New System.Drawing.Size(20, 23)
        Me.ButtonAyuda.TabIndex = 404
        Me.ButtonAyuda.Text = "?"
        Me.ButtonAyuda.UseVisualStyleBackColor = False
        '
        'ButtonImportar
        '
        Me.ButtonImportar.Location = New System.Drawing.Point(223, 51)
        Me.ButtonImportar.Name = "ButtonImportar"
        Me.ButtonImportar.Size = New System.Drawing.Size(125, 20)
        Me.ButtonImportar.TabIndex = 405
        Me.ButtonImportar.Text = "Importar Año Anterior"
        Me.ButtonImportar.UseVisualStyleBackColor = True
        '
        'FormEParametrosCont
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(664, 692)
        Me.Controls.Add(Me.ButtonImportar)
        Me.Controls.Add(Me.ButtonAyuda)
        Me.Controls.Add(Me.LblAccion)
        Me.Controls.Add(Me.PanelCabeza)
        Me.Controls.Add(Me.ButtonGrabar)
        Me.Controls.Add(Me.ButtonEditar)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.PictureBox2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormEParametrosCont"
        Me.Text = "Parametros Contabilidad"
        Me.PanelCabeza.ResumeLayout(False)
        Me.PanelCabeza.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblAccion As System.Windows.Forms.Label
    Friend WithEvents PanelCabeza As System.Windows.Forms.Panel
    Friend WithEvents ButtonAyuda1 As System.Windows.Forms.Button
    Friend WithEvents TxTCuentaClientes As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtAno As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ButtonGrabar As System.Windows.Forms.Button
    Friend WithEvents ButtonEditar As System.Windows.Forms.Button
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtNombreCuenta15 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyuda15 As System.Windows.Forms.Button
    Friend WithEvents TxtCuentaHonorxPagar As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TxtNombreCuenta13 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyuda13 As System.Windows.Forms.Button
    Friend WithEvents TxtCuentaRemxPagar As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TxtNombreCuenta10 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyuda10 As System.Windows.Forms.Button
    Friend WithEvents TxtCuentaGuiasComxFac As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtNombreCuenta9 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyuda9 As System.Windows.Forms.Button
    Friend WithEvents TxtCuentaGuiasVtaxFac As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtNombreCuenta8 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyuda8 As System.Windows.Forms.Button
    Friend WithEvents TxtCuentaIvaDebito As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtNombreCuenta7 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyuda7 As System.Windows.Forms.Button
    Friend WithEvents TxtCuentaIvaRetCompras As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtNombreCuenta6 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyuda6 As System.Windows.Forms.Button
    Friend WithEvents TxtCuentaIvaCredito As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtNombreCuenta5 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyuda5 As System.Windows.Forms.Button
    Friend WithEvents TxtCuentaCredito65 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtNombreCuenta4 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyuda4 As System.Windows.Forms.Button
    Friend WithEvents TxtCuentaBoletasCom As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtNombreCuenta3 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyuda3 As System.Windows.Forms.Button
    Friend WithEvents TxtCuentaBoletasVta As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtNombreCuenta2 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyuda2 As System.Windows.Forms.Button
    Friend WithEvents TxtCuentaProveedores As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtNombreCuenta1 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TxtNombreCuenta18 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyuda18 As System.Windows.Forms.Button
    Friend WithEvents TxtCuentaIPrevxPagar As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TxtNombreCuenta17 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyuda17 As System.Windows.Forms.Button
    Friend WithEvents TxtCuentaOtrasComxPagar As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TxtNombreCuenta16 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyuda16 As System.Windows.Forms.Button
    Friend WithEvents TxtCuentaRetHonorarios As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ButtonAyuda As System.Windows.Forms.Button
    Friend WithEvents TxtNombreCuenta19 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyuda19 As System.Windows.Forms.Button
    Friend WithEvents TxtCuentaResAcumulado As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ButtonImportar As System.Windows.Forms.Button
    Friend WithEvents TxtNombreCuenta20 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyuda20 As System.Windows.Forms.Button
    Friend WithEvents TxtCuentaIvaCreditoNR As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TxtNombreCuenta22 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyuda22 As System.Windows.Forms.Button
    Friend WithEvents TxtCuentaIvaCreditoUC As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TxtNombreCuenta21 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyuda21 As System.Windows.Forms.Button
    Friend WithEvents TxtCuentaIvaCreditoAF As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TxtNombreCuenta24 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyuda24 As System.Windows.Forms.Button
    Friend WithEvents TxtCuentaProvIngreso As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TxtNombreCuenta23 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyuda23 As System.Windows.Forms.Button
    Friend WithEvents TxtCuentaRetencionVfact As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents TxtNombreCuenta25 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyuda25 As System.Windows.Forms.Button
    Friend WithEvents txtCuentaFactAnticipada As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TxtNombreCuenta26 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAyuda26 As System.Windows.Forms.Button
    Friend WithEvents TxtCuentaRetencionVporfact As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
End Class
