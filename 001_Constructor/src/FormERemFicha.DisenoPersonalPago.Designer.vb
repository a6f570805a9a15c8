Partial Class FormERemFicha
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub DisenoPersonalPago()
        Me.Label129.Text = "Régimen construcción"
        Me.CbbRegConstruccion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbbRegConstruccion.FormattingEnabled = True
        Me.CbbRegConstruccion.Items.AddRange(New Object() {"", "Operario", "Oficial", "Peón"})
        Me.CbbRegConstruccion.Location = New System.Drawing.Point(149, 91)
        Me.CbbRegConstruccion.Name = "CbbRegConstruccion"
        Me.CbbRegConstruccion.Size = New System.Drawing.Size(121, 21)
        Me.CbbRegConstruccion.TabIndex = 552
        Me.ComboAsignacion.FormattingEnabled = True
        Me.ComboAsignacion.Location = New System.Drawing.Point(380, 64)
        Me.ComboAsignacion.Name = "ComboAsignacion"
        Me.ComboAsignacion.Size = New System.Drawing.Size(48, 21)
        Me.ComboAsignacion.TabIndex = 551
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(229, 69)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(150, 13)
        Me.Label27.TabIndex = 550
        Me.Label27.Text = "Derecho a Asignación Familiar"
        Me.Button12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button12.Location = New System.Drawing.Point(816, 43)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(18, 20)
        Me.Button12.TabIndex = 548
        Me.Button12.Text = "?"
        Me.Button12.UseVisualStyleBackColor = True
        Me.Button10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button10.Location = New System.Drawing.Point(816, 95)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(18, 19)
        Me.Button10.TabIndex = 545
        Me.Button10.Text = "?"
        Me.Button10.UseVisualStyleBackColor = True
        Me.Txtotros.Location = New System.Drawing.Point(569, 95)
        Me.Txtotros.MaxLength = 15
        Me.Txtotros.Name = "Txtotros"
        Me.Txtotros.ReadOnly = True
        Me.Txtotros.Size = New System.Drawing.Size(242, 20)
        Me.Txtotros.TabIndex = 547
        Me.lbl.AutoSize = True
        Me.lbl.Location = New System.Drawing.Point(464, 98)
        Me.lbl.Name = "lbl"
        Me.lbl.Size = New System.Drawing.Size(99, 13)
        Me.lbl.TabIndex = 546
        Me.lbl.Text = "Otras Caracteristica"
        Me.Button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.Location = New System.Drawing.Point(816, 69)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(18, 19)
        Me.Button8.TabIndex = 541
        Me.Button8.Text = "?"
        Me.Button8.UseVisualStyleBackColor = True
        Me.TxtSindicato.Location = New System.Drawing.Point(569, 69)
        Me.TxtSindicato.MaxLength = 15
        Me.TxtSindicato.Name = "TxtSindicato"
        Me.TxtSindicato.ReadOnly = True
        Me.TxtSindicato.Size = New System.Drawing.Size(242, 20)
        Me.TxtSindicato.TabIndex = 543
        Me.Label153.AutoSize = True
        Me.Label153.Location = New System.Drawing.Point(464, 72)
        Me.Label153.Name = "Label153"
        Me.Label153.Size = New System.Drawing.Size(51, 13)
        Me.Label153.TabIndex = 542
        Me.Label153.Text = "Sindicato"
        Me.Label133.AutoSize = True
        Me.Label133.Location = New System.Drawing.Point(24, 69)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(123, 13)
        Me.Label133.TabIndex = 540
        Me.Label133.Text = "Es un Contrato Adicional"
        Me.ComboBoxEsContratoAdicional.FormattingEnabled = True
        Me.ComboBoxEsContratoAdicional.Location = New System.Drawing.Point(149, 64)
        Me.ComboBoxEsContratoAdicional.Name = "ComboBoxEsContratoAdicional"
        Me.ComboBoxEsContratoAdicional.Size = New System.Drawing.Size(69, 21)
        Me.ComboBoxEsContratoAdicional.TabIndex = 539
        Me.TxtCresultado.Location = New System.Drawing.Point(569, 43)
        Me.TxtCresultado.MaxLength = 15
        Me.TxtCresultado.Name = "TxtCresultado"
        Me.TxtCresultado.ReadOnly = True
        Me.TxtCresultado.Size = New System.Drawing.Size(242, 20)
        Me.TxtCresultado.TabIndex = 538
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(464, 47)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(89, 13)
        Me.Label57.TabIndex = 537
        Me.Label57.Text = "Centro Resultado"
        Me.TxtObra.Location = New System.Drawing.Point(569, 17)
        Me.TxtObra.MaxLength = 15
        Me.TxtObra.Name = "TxtObra"
        Me.TxtObra.ReadOnly = True
        Me.TxtObra.Size = New System.Drawing.Size(242, 20)
        Me.TxtObra.TabIndex = 536
        Me.LabelObra.AutoSize = True
        Me.LabelObra.Location = New System.Drawing.Point(464, 21)
        Me.LabelObra.Name = "LabelObra"
        Me.LabelObra.Size = New System.Drawing.Size(30, 13)
        Me.LabelObra.TabIndex = 535
        Me.LabelObra.Text = "Obra"
        Me.ButtonAyudaCargo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaCargo.Location = New System.Drawing.Point(410, 40)
        Me.ButtonAyudaCargo.Name = "ButtonAyudaCargo"
        Me.ButtonAyudaCargo.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaCargo.TabIndex = 8
        Me.ButtonAyudaCargo.Text = "?"
        Me.ButtonAyudaCargo.UseVisualStyleBackColor = True
        Me.ButtonAyudaLabor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaLabor.Location = New System.Drawing.Point(410, 12)
        Me.ButtonAyudaLabor.Name = "ButtonAyudaLabor"
        Me.ButtonAyudaLabor.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaLabor.TabIndex = 7
        Me.ButtonAyudaLabor.Text = "?"
        Me.ButtonAyudaLabor.UseVisualStyleBackColor = True
        Me.TxtCargo1.Location = New System.Drawing.Point(131, 39)
        Me.TxtCargo1.MaxLength = 40
        Me.TxtCargo1.Name = "TxtCargo1"
        Me.TxtCargo1.ReadOnly = True
        Me.TxtCargo1.Size = New System.Drawing.Size(277, 20)
        Me.TxtCargo1.TabIndex = 534
        Me.TxtLabor.Location = New System.Drawing.Point(131, 12)
        Me.TxtLabor.MaxLength = 15
        Me.TxtLabor.Name = "TxtLabor"
        Me.TxtLabor.ReadOnly = True
        Me.TxtLabor.Size = New System.Drawing.Size(277, 20)
        Me.TxtLabor.TabIndex = 533
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(25, 43)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(35, 13)
        Me.Label7.TabIndex = 532
        Me.Label7.Text = "Cargo"
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(24, 19)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(43, 13)
        Me.Label26.TabIndex = 531
        Me.Label26.Text = "Nómina"
        Me.PanelPersonal1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelPersonal1.Controls.Add(Me.ButtonAyudaEstadoCivil)
        Me.PanelPersonal1.Controls.Add(Me.TxtEstadoCivil)
        Me.PanelPersonal1.Controls.Add(Me.PanelCambioCR)
        Me.PanelPersonal1.Controls.Add(Me.txtPais)
        Me.PanelPersonal1.Controls.Add(Me.Pais)
        Me.PanelPersonal1.Controls.Add(Me.txtContactoEmergencia)
        Me.PanelPersonal1.Controls.Add(Me.Label180)
        Me.PanelPersonal1.Controls.Add(Me.TxtTelefono)
        Me.PanelPersonal1.Controls.Add(Me.txtTallaCalzado)
        Me.PanelPersonal1.Controls.Add(Me.Label179)
        Me.PanelPersonal1.Controls.Add(Me.txtTallaRopa)
        Me.PanelPersonal1.Controls.Add(Me.Label178)
        Me.PanelPersonal1.Controls.Add(Me.txtNroCorrelativo)
        Me.PanelPersonal1.Controls.Add(Me.txtIdSucursal)
        Me.PanelPersonal1.Controls.Add(Me.ButtonAyudaSuc)
        Me.PanelPersonal1.Controls.Add(Me.Label132)
        Me.PanelPersonal1.Controls.Add(Me.TxtCelular)
        Me.PanelPersonal1.Controls.Add(Me.Label124)
        Me.PanelPersonal1.Controls.Add(Me.TxtEmail)
        Me.PanelPersonal1.Controls.Add(Me.Label125)
        Me.PanelPersonal1.Controls.Add(Me.TxtTelefono2)
        Me.PanelPersonal1.Controls.Add(Me.Label126)
        Me.PanelPersonal1.Controls.Add(Me.Label127)
        Me.PanelPersonal1.Controls.Add(Me.TxtProvincia)
        Me.PanelPersonal1.Controls.Add(Me.lblProvincia)
        Me.PanelPersonal1.Controls.Add(Me.TxtComuna)
        Me.PanelPersonal1.Controls.Add(Me.lblComuna)
        Me.PanelPersonal1.Controls.Add(Me.TxtDireccion)
        Me.PanelPersonal1.Controls.Add(Me.Label130)
        Me.PanelPersonal1.Controls.Add(Me.TxtTipoSucursal)
        Me.PanelPersonal1.Controls.Add(Me.Label131)
        Me.PanelPersonal1.Controls.Add(Me.ButtonImportarDatos)
        Me.PanelPersonal1.Controls.Add(Me.Label59)
        Me.PanelPersonal1.Controls.Add(Me.ComboMayorEdad)
        Me.PanelPersonal1.Controls.Add(Me.ComboNacionalidad)
        Me.PanelPersonal1.Controls.Add(Me.ComboSmilitar)
        Me.PanelPersonal1.Controls.Add(Me.ComboSexo)
        Me.PanelPersonal1.Controls.Add(Me.ComboEcivil)
        Me.PanelPersonal1.Controls.Add(Me.Label25)
        Me.PanelPersonal1.Controls.Add(Me.ButtonAyudaEstudios)
        Me.PanelPersonal1.Controls.Add(Me.Label67)
        Me.PanelPersonal1.Controls.Add(Me.TxtNombres)
        Me.PanelPersonal1.Controls.Add(Me.Label66)
        Me.PanelPersonal1.Controls.Add(Me.Label6)
        Me.PanelPersonal1.Controls.Add(Me.TxtApellido2)
        Me.PanelPersonal1.Controls.Add(Me.TxtApellido1)
        Me.PanelPersonal1.Controls.Add(Me.TxtNficha)
        Me.PanelPersonal1.Controls.Add(Me.Label5)
        Me.PanelPersonal1.Controls.Add(Me.Label4)
        Me.PanelPersonal1.Controls.Add(Me.Label9)
        Me.PanelPersonal1.Controls.Add(Me.TxtNacionalidad)
        Me.PanelPersonal1.Controls.Add(Me.Label3)
        Me.PanelPersonal1.Controls.Add(Me.TxtEstudios)
        Me.PanelPersonal1.Controls.Add(Me.Label2)
        Me.PanelPersonal1.Controls.Add(Me.DTPFNacimiento)
        Me.PanelPersonal1.Controls.Add(Me.Label15)
        Me.PanelPersonal1.Location = New System.Drawing.Point(12, 125)
        Me.PanelPersonal1.Name = "PanelPersonal1"
        Me.PanelPersonal1.Size = New System.Drawing.Size(859, 337)
        Me.PanelPersonal1.TabIndex = 527
        Me.ButtonAyudaEstadoCivil.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaEstadoCivil.Location = New System.Drawing.Point(734, 95)
        Me.ButtonAyudaEstadoCivil.Name = "ButtonAyudaEstadoCivil"
        Me.ButtonAyudaEstadoCivil.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaEstadoCivil.TabIndex = 562
        Me.ButtonAyudaEstadoCivil.Text = "?"
        Me.ButtonAyudaEstadoCivil.UseVisualStyleBackColor = True
        Me.ButtonAyudaEstadoCivil.Visible = False
        Me.TxtEstadoCivil.Location = New System.Drawing.Point(556, 96)
        Me.TxtEstadoCivil.MaxLength = 15
        Me.TxtEstadoCivil.Name = "TxtEstadoCivil"
        Me.TxtEstadoCivil.ReadOnly = True
        Me.TxtEstadoCivil.Size = New System.Drawing.Size(172, 20)
        Me.TxtEstadoCivil.TabIndex = 561
        Me.TxtEstadoCivil.Visible = False
        Me.PanelCambioCR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelCambioCR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelCambioCR.Controls.Add(Me.GroupBox1)
        Me.PanelCambioCR.Location = New System.Drawing.Point(556, 178)
        Me.PanelCambioCR.Name = "PanelCambioCR"
        Me.PanelCambioCR.Size = New System.Drawing.Size(274, 109)
        Me.PanelCambioCR.TabIndex = 549
        Me.PanelCambioCR.Visible = False
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.btnayuda_cr1)
        Me.GroupBox1.Controls.Add(Me.txtNCCR)
        Me.GroupBox1.Controls.Add(Me.txtNC_ficha)
        Me.GroupBox1.Controls.Add(Me.btnokCCR)
        Me.GroupBox1.Controls.Add(Me.btncancelCCR)
        Me.GroupBox1.Controls.Add(Me.Label167)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(-1, -1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(266, 105)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Cambio Centro Resultado"
        Me.btnayuda_cr1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnayuda_cr1.Location = New System.Drawing.Point(240, 18)
        Me.btnayuda_cr1.Name = "btnayuda_cr1"
        Me.btnayuda_cr1.Size = New System.Drawing.Size(18, 20)
        Me.btnayuda_cr1.TabIndex = 550
        Me.btnayuda_cr1.Text = "?"
        Me.btnayuda_cr1.UseVisualStyleBackColor = True
        Me.txtNCCR.Location = New System.Drawing.Point(14, 19)
        Me.txtNCCR.MaxLength = 15
        Me.txtNCCR.Name = "txtNCCR"
        Me.txtNCCR.ReadOnly = True
        Me.txtNCCR.Size = New System.Drawing.Size(220, 20)
        Me.txtNCCR.TabIndex = 550
        Me.txtNC_ficha.Location = New System.Drawing.Point(143, 45)
        Me.txtNC_ficha.MaxLength = 30
        Me.txtNC_ficha.Name = "txtNC_ficha"
        Me.txtNC_ficha.Size = New System.Drawing.Size(91, 20)
        Me.txtNC_ficha.TabIndex = 552
        Me.btnokCCR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnokCCR.Location = New System.Drawing.Point(79, 76)
        Me.btnokCCR.Name = "btnokCCR"
        Me.btnokCCR.Size = New System.Drawing.Size(86, 23)
        Me.btnokCCR.TabIndex = 14
        Me.btnokCCR.Text = "Aceptar"
        Me.btnokCCR.UseVisualStyleBackColor = True
        Me.btncancelCCR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btncancelCCR.Location = New System.Drawing.Point(171, 76)
        Me.btncancelCCR.Name = "btncancelCCR"
        Me.btncancelCCR.Size = New System.Drawing.Size(87, 23)
        Me.btncancelCCR.TabIndex = 13
        Me.btncancelCCR.Text = "Cancelar"
        Me.btncancelCCR.UseVisualStyleBackColor = True
        Me.Label167.AutoSize = True
        Me.Label167.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label167.Location = New System.Drawing.Point(49, 48)
        Me.Label167.Name = "Label167"
        Me.Label167.Size = New System.Drawing.Size(88, 13)
        Me.Label167.TabIndex = 12
        Me.Label167.Text = "Número de Ficha"
        Me.txtPais.Location = New System.Drawing.Point(556, 43)
        Me.txtPais.MaxLength = 15
        Me.txtPais.Name = "txtPais"
        Me.txtPais.ReadOnly = True
        Me.txtPais.Size = New System.Drawing.Size(172, 20)
        Me.txtPais.TabIndex = 560
        Me.Pais.AutoSize = True
        Me.Pais.Location = New System.Drawing.Point(450, 48)
        Me.Pais.Name = "Pais"
        Me.Pais.Size = New System.Drawing.Size(27, 13)
        Me.Pais.TabIndex = 559
        Me.Pais.Text = "Pais"
        Me.txtContactoEmergencia.Location = New System.Drawing.Point(556, 280)
        Me.txtContactoEmergencia.MaxLength = 50
        Me.txtContactoEmergencia.Name = "txtContactoEmergencia"
        Me.txtContactoEmergencia.Size = New System.Drawing.Size(171, 20)
        Me.txtContactoEmergencia.TabIndex = 557
        Me.Label180.AutoSize = True
        Me.Label180.Location = New System.Drawing.Point(440, 283)
        Me.Label180.Name = "Label180"
        Me.Label180.Size = New System.Drawing.Size(109, 13)
        Me.Label180.TabIndex = 558
        Me.Label180.Text = "Contacto Emergencia"
        Me.TxtTelefono.Location = New System.Drawing.Point(556, 176)
        Me.TxtTelefono.MaxLength = 15
        Me.TxtTelefono.Name = "TxtTelefono"
        Me.TxtTelefono.Size = New System.Drawing.Size(171, 20)
        Me.TxtTelefono.TabIndex = 537
        Me.txtTallaCalzado.Location = New System.Drawing.Point(314, 270)
        Me.txtTallaCalzado.MaxLength = 50
        Me.txtTallaCalzado.Name = "txtTallaCalzado"
        Me.txtTallaCalzado.Size = New System.Drawing.Size(102, 20)
        Me.txtTallaCalzado.TabIndex = 555
        Me.Label179.AutoSize = True
        Me.Label179.Location = New System.Drawing.Point(235, 274)
        Me.Label179.Name = "Label179"
        Me.Label179.Size = New System.Drawing.Size(71, 13)
        Me.Label179.TabIndex = 556
        Me.Label179.Text = "Talla Calzado"
        Me.txtTallaRopa.Location = New System.Drawing.Point(117, 270)
        Me.txtTallaRopa.MaxLength = 50
        Me.txtTallaRopa.Name = "txtTallaRopa"
        Me.txtTallaRopa.Size = New System.Drawing.Size(98, 20)
        Me.txtTallaRopa.TabIndex = 553
        Me.Label178.AutoSize = True
        Me.Label178.Location = New System.Drawing.Point(10, 270)
        Me.Label178.Name = "Label178"
        Me.Label178.Size = New System.Drawing.Size(59, 13)
        Me.Label178.TabIndex = 554
        Me.Label178.Text = "Talla Ropa"
        Me.txtNroCorrelativo.Location = New System.Drawing.Point(314, 12)
        Me.txtNroCorrelativo.Name = "txtNroCorrelativo"
        Me.txtNroCorrelativo.Size = New System.Drawing.Size(100, 20)
        Me.txtNroCorrelativo.TabIndex = 552
        Me.txtNroCorrelativo.Visible = False
        Me.txtIdSucursal.Location = New System.Drawing.Point(117, 143)
        Me.txtIdSucursal.MaxLength = 10
        Me.txtIdSucursal.Name = "txtIdSucursal"
        Me.txtIdSucursal.ReadOnly = True
        Me.txtIdSucursal.Size = New System.Drawing.Size(48, 20)
        Me.txtIdSucursal.TabIndex = 551
        Me.txtIdSucursal.Visible = False
        Me.ButtonAyudaSuc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaSuc.Location = New System.Drawing.Point(398, 170)
        Me.ButtonAyudaSuc.Name = "ButtonAyudaSuc"
        Me.ButtonAyudaSuc.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaSuc.TabIndex = 550
        Me.ButtonAyudaSuc.Text = "?"
        Me.ButtonAyudaSuc.UseVisualStyleBackColor = True
        Me.Label132.AutoSize = True
        Me.Label132.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label132.Location = New System.Drawing.Point(10, 147)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(61, 13)
        Me.Label132.TabIndex = 549
        Me.Label132.Text = "Dirección"
        Me.TxtCelular.Location = New System.Drawing.Point(556, 226)
        Me.TxtCelular.MaxLength = 50
        Me.TxtCelular.Name = "TxtCelular"
        Me.TxtCelular.Size = New System.Drawing.Size(171, 20)
        Me.TxtCelular.TabIndex = 540
        Me.Label124.AutoSize = True
        Me.Label124.Location = New System.Drawing.Point(454, 231)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(39, 13)
        Me.Label124.TabIndex = 548
        Me.Label124.Text = "Celular"
        Me.TxtEmail.Location = New System.Drawing.Point(556, 252)
        Me.TxtEmail.MaxLength = 50
        Me.TxtEmail.Name = "TxtEmail"
        Me.TxtEmail.Size = New System.Drawing.Size(171, 20)
        Me.TxtEmail.TabIndex = 539
        Me.Label125.AutoSize = True
        Me.Label125.Location = New System.Drawing.Point(457, 255)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(35, 13)
        Me.Label125.TabIndex = 547
        Me.Label125.Text = "E-mail"
        Me.TxtTelefono2.Location = New System.Drawing.Point(556, 200)
        Me.TxtTelefono2.MaxLength = 15
        Me.TxtTelefono2.Name = "TxtTelefono2"
        Me.TxtTelefono2.Size = New System.Drawing.Size(171, 20)
        Me.TxtTelefono2.TabIndex = 538
        Me.Label126.AutoSize = True
        Me.Label126.Location = New System.Drawing.Point(452, 207)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(58, 13)
        Me.Label126.TabIndex = 546
        Me.Label126.Text = "Telefono 2"
        Me.Label127.AutoSize = True
        Me.Label127.Location = New System.Drawing.Point(450, 180)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(58, 13)
        Me.Label127.TabIndex = 545
        Me.Label127.Text = "Telefono 1"
        Me.TxtProvincia.Location = New System.Drawing.Point(117, 244)
        Me.TxtProvincia.MaxLength = 20
        Me.TxtProvincia.Name = "TxtProvincia"
        Me.TxtProvincia.ReadOnly = True
        Me.TxtProvincia.Size = New System.Drawing.Size(299, 20)
        Me.TxtProvincia.TabIndex = 536
        Me.lblProvincia.AutoSize = True
        Me.lblProvincia.Location = New System.Drawing.Point(12, 247)
        Me.lblProvincia.Name = "lblProvincia"
        Me.lblProvincia.Size = New System.Drawing.Size(61, 13)
        Me.lblProvincia.TabIndex = 544
        Me.lblProvincia.Text = "lblProvincia"
        Me.TxtComuna.Location = New System.Drawing.Point(117, 219)
        Me.TxtComuna.MaxLength = 20
        Me.TxtComuna.Name = "TxtComuna"
        Me.TxtComuna.ReadOnly = True
        Me.TxtComuna.Size = New System.Drawing.Size(299, 20)
        Me.TxtComuna.TabIndex = 535
        Me.lblComuna.AutoSize = True
        Me.lblComuna.Location = New System.Drawing.Point(11, 220)
        Me.lblComuna.Name = "lblComuna"
        Me.lblComuna.Size = New System.Drawing.Size(56, 13)
        Me.lblComuna.TabIndex = 543
        Me.lblComuna.Text = "lblComuna"
        Me.TxtDireccion.Location = New System.Drawing.Point(117, 195)
        Me.TxtDireccion.MaxLength = 50
        Me.TxtDireccion.Name = "TxtDireccion"
        Me.TxtDireccion.ReadOnly = True
        Me.TxtDireccion.Size = New System.Drawing.Size(299, 20)
        Me.TxtDireccion.TabIndex = 534
        Me.Label130.AutoSize = True
        Me.Label130.Location = New System.Drawing.Point(11, 196)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(52, 13)
        Me.Label130.TabIndex = 542
        Me.Label130.Text = "Direccion"
        Me.TxtTipoSucursal.Location = New System.Drawing.Point(117, 169)
        Me.TxtTipoSucursal.MaxLength = 10
        Me.TxtTipoSucursal.Name = "TxtTipoSucursal"
        Me.TxtTipoSucursal.ReadOnly = True
        Me.TxtTipoSucursal.Size = New System.Drawing.Size(277, 20)
        Me.TxtTipoSucursal.TabIndex = 533
        Me.Label131.AutoSize = True
        Me.Label131.Location = New System.Drawing.Point(9, 172)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(28, 13)
        Me.Label131.TabIndex = 541
        Me.Label131.Text = "Tipo"
        Me.ButtonImportarDatos.Location = New System.Drawing.Point(217, 12)
        Me.ButtonImportarDatos.Name = "ButtonImportarDatos"
        Me.ButtonImportarDatos.Size = New System.Drawing.Size(91, 20)
        Me.ButtonImportarDatos.TabIndex = 10
        Me.ButtonImportarDatos.Text = "Importar Datos"
        Me.ButtonImportarDatos.UseVisualStyleBackColor = True
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(299, 124)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(79, 13)
        Me.Label59.TabIndex = 532
        Me.Label59.Text = "Mayor de Edad"
        Me.ComboMayorEdad.FormattingEnabled = True
        Me.ComboMayorEdad.Location = New System.Drawing.Point(378, 117)
        Me.ComboMayorEdad.Name = "ComboMayorEdad"
        Me.ComboMayorEdad.Size = New System.Drawing.Size(38, 21)
        Me.ComboMayorEdad.TabIndex = 20
        Me.ComboNacionalidad.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboNacionalidad.FormattingEnabled = True
        Me.ComboNacionalidad.Location = New System.Drawing.Point(556, 14)
        Me.ComboNacionalidad.Name = "ComboNacionalidad"
        Me.ComboNacionalidad.Size = New System.Drawing.Size(172, 21)
        Me.ComboNacionalidad.TabIndex = 22
        Me.ComboSmilitar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboSmilitar.FormattingEnabled = True
        Me.ComboSmilitar.Location = New System.Drawing.Point(556, 151)
        Me.ComboSmilitar.Name = "ComboSmilitar"
        Me.ComboSmilitar.Size = New System.Drawing.Size(172, 21)
        Me.ComboSmilitar.TabIndex = 30
        Me.ComboSexo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboSexo.FormattingEnabled = True
        Me.ComboSexo.Location = New System.Drawing.Point(556, 123)
        Me.ComboSexo.Name = "ComboSexo"
        Me.ComboSexo.Size = New System.Drawing.Size(172, 21)
        Me.ComboSexo.TabIndex = 28
        Me.ComboEcivil.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboEcivil.FormattingEnabled = True
        Me.ComboEcivil.Location = New System.Drawing.Point(556, 95)
        Me.ComboEcivil.Name = "ComboEcivil"
        Me.ComboEcivil.Size = New System.Drawing.Size(172, 21)
        Me.ComboEcivil.TabIndex = 26
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(11, 15)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(88, 13)
        Me.Label25.TabIndex = 515
        Me.Label25.Text = "Número de Ficha"
        Me.ButtonAyudaEstudios.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaEstudios.Location = New System.Drawing.Point(734, 70)
        Me.ButtonAyudaEstudios.Name = "ButtonAyudaEstudios"
        Me.ButtonAyudaEstudios.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaEstudios.TabIndex = 24
        Me.ButtonAyudaEstudios.Text = "?"
        Me.ButtonAyudaEstudios.UseVisualStyleBackColor = True
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(11, 94)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(49, 13)
        Me.Label67.TabIndex = 513
        Me.Label67.Text = "Nombres"
        Me.TxtNombres.Location = New System.Drawing.Point(117, 91)
        Me.TxtNombres.MaxLength = 30
        Me.TxtNombres.Name = "TxtNombres"
        Me.TxtNombres.ReadOnly = True
        Me.TxtNombres.Size = New System.Drawing.Size(299, 20)
        Me.TxtNombres.TabIndex = 16
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(11, 68)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(86, 13)
        Me.Label66.TabIndex = 511
        Me.Label66.Text = "Apellido Materno"
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(11, 41)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(84, 13)
        Me.Label6.TabIndex = 510
        Me.Label6.Text = "Apellido Paterno"
        Me.TxtApellido2.Location = New System.Drawing.Point(117, 65)
        Me.TxtApellido2.MaxLength = 30
        Me.TxtApellido2.Name = "TxtApellido2"
        Me.TxtApellido2.ReadOnly = True
        Me.TxtApellido2.Size = New System.Drawing.Size(299, 20)
        Me.TxtApellido2.TabIndex = 14
        Me.TxtApellido1.Location = New System.Drawing.Point(117, 39)
        Me.TxtApellido1.MaxLength = 30
        Me.TxtApellido1.Name = "TxtApellido1"
        Me.TxtApellido1.ReadOnly = True
        Me.TxtApellido1.Size = New System.Drawing.Size(299, 20)
        Me.TxtApellido1.TabIndex = 12
        Me.TxtNficha.Location = New System.Drawing.Point(117, 12)
        Me.TxtNficha.MaxLength = 30
        Me.TxtNficha.Name = "TxtNficha"
        Me.TxtNficha.Size = New System.Drawing.Size(91, 20)
        Me.TxtNficha.TabIndex = 9
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(450, 154)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(81, 13)
        Me.Label5.TabIndex = 506
        Me.Label5.Text = "Situación Militar"
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(450, 126)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(31, 13)
        Me.Label4.TabIndex = 505
        Me.Label4.Text = "Sexo"
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(450, 99)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(62, 13)
        Me.Label9.TabIndex = 504
        Me.Label9.Text = "Estado Civil"
        Me.TxtNacionalidad.Enabled = False
        Me.TxtNacionalidad.Location = New System.Drawing.Point(556, 14)
        Me.TxtNacionalidad.MaxLength = 30
        Me.TxtNacionalidad.Name = "TxtNacionalidad"
        Me.TxtNacionalidad.Size = New System.Drawing.Size(172, 20)
        Me.TxtNacionalidad.TabIndex = 502
        Me.TxtNacionalidad.Visible = False
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(450, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(69, 13)
        Me.Label3.TabIndex = 503
        Me.Label3.Text = "Nacionalidad"
        Me.TxtEstudios.Location = New System.Drawing.Point(556, 69)
        Me.TxtEstudios.MaxLength = 30
        Me.TxtEstudios.Name = "TxtEstudios"
        Me.TxtEstudios.ReadOnly = True
        Me.TxtEstudios.Size = New System.Drawing.Size(172, 20)
        Me.TxtEstudios.TabIndex = 498
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(450, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 13)
        Me.Label2.TabIndex = 499
        Me.Label2.Text = "Estudios"
        Me.DTPFNacimiento.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFNacimiento.Location = New System.Drawing.Point(117, 117)
        Me.DTPFNacimiento.Name = "DTPFNacimiento"
        Me.DTPFNacimiento.Size = New System.Drawing.Size(91, 20)
        Me.DTPFNacimiento.TabIndex = 18
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(11, 123)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(69, 13)
        Me.Label15.TabIndex = 501
        Me.Label15.Text = "F.Nacimiento"
        Me.TabPage2.Controls.Add(Me.ComboFPago)
        Me.TabPage2.Controls.Add(Me.PanelPago4)
        Me.TabPage2.Controls.Add(Me.PanelPago3)
        Me.TabPage2.Controls.Add(Me.PanelFPago2)
        Me.TabPage2.Controls.Add(Me.TxtValeVista)
        Me.TabPage2.Controls.Add(Me.PanelFPago)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1243, 559)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Pago"
        Me.TabPage2.UseVisualStyleBackColor = True
        Me.ComboFPago.FormattingEnabled = True
        Me.ComboFPago.Location = New System.Drawing.Point(634, 286)
        Me.ComboFPago.Name = "ComboFPago"
        Me.ComboFPago.Size = New System.Drawing.Size(252, 21)
        Me.ComboFPago.TabIndex = 468
        Me.ComboFPago.Visible = False
        Me.PanelPago4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelPago4.Controls.Add(Me.Label76)
        Me.PanelPago4.Controls.Add(Me.ComboValeVista1)
        Me.PanelPago4.Location = New System.Drawing.Point(9, 122)
        Me.PanelPago4.Name = "PanelPago4"
        Me.PanelPago4.Size = New System.Drawing.Size(616, 44)
        Me.PanelPago4.TabIndex = 494
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(11, 10)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(78, 13)
        Me.Label76.TabIndex = 490
        Me.Label76.Text = "Tipo Vale Vista"
        Me.ComboValeVista1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboValeVista1.FormattingEnabled = True
        Me.ComboValeVista1.Location = New System.Drawing.Point(140, 7)
        Me.ComboValeVista1.Name = "ComboValeVista1"
        Me.ComboValeVista1.Size = New System.Drawing.Size(256, 21)
        Me.ComboValeVista1.TabIndex = 48
        Me.PanelPago3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelPago3.Controls.Add(Me.Label17)
        Me.PanelPago3.Controls.Add(Me.ComboTipoDeposito)
        Me.PanelPago3.Location = New System.Drawing.Point(8, 66)
        Me.PanelPago3.Name = "PanelPago3"
        Me.PanelPago3.Size = New System.Drawing.Size(617, 50)
        Me.PanelPago3.TabIndex = 493
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(11, 15)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(73, 13)
        Me.Label17.TabIndex = 488
        Me.Label17.Text = "Tipo Deposito"
        Me.ComboTipoDeposito.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboTipoDeposito.FormattingEnabled = True
        Me.ComboTipoDeposito.Location = New System.Drawing.Point(141, 12)
        Me.ComboTipoDeposito.Name = "ComboTipoDeposito"
        Me.ComboTipoDeposito.Size = New System.Drawing.Size(256, 21)
        Me.ComboTipoDeposito.TabIndex = 46
        Me.PanelFPago2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelFPago2.Controls.Add(Me.Label77)
        Me.PanelFPago2.Controls.Add(Me.TxtTipoCuenta)
        Me.PanelFPago2.Controls.Add(Me.TxtNCuenta)
        Me.PanelFPago2.Controls.Add(Me.Label20)
        Me.PanelFPago2.Controls.Add(Me.ButtonAyudaTipoCta)
        Me.PanelFPago2.Controls.Add(Me.Label21)
        Me.PanelFPago2.Controls.Add(Me.ButtonAyudaSucursal)
        Me.PanelFPago2.Controls.Add(Me.TxtSucursal)
        Me.PanelFPago2.Controls.Add(Me.ButtonAyudaBanco)
        Me.PanelFPago2.Controls.Add(Me.TxtBanco)
        Me.PanelFPago2.Controls.Add(Me.Label24)
        Me.PanelFPago2.Location = New System.Drawing.Point(9, 172)
        Me.PanelFPago2.Name = "PanelFPago2"
        Me.PanelFPago2.Size = New System.Drawing.Size(616, 127)
        Me.PanelFPago2.TabIndex = 481
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(13, 69)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(68, 13)
        Me.Label77.TabIndex = 492
        Me.Label77.Text = "Tipo Cuenta "
        Me.TxtTipoCuenta.Location = New System.Drawing.Point(143, 66)
        Me.TxtTipoCuenta.MaxLength = 30
        Me.TxtTipoCuenta.Name = "TxtTipoCuenta"
        Me.TxtTipoCuenta.ReadOnly = True
        Me.TxtTipoCuenta.Size = New System.Drawing.Size(255, 20)
        Me.TxtTipoCuenta.TabIndex = 491
        Me.TxtNCuenta.Location = New System.Drawing.Point(143, 92)
        Me.TxtNCuenta.MaxLength = 30
        Me.TxtNCuenta.Name = "TxtNCuenta"
        Me.TxtNCuenta.Size = New System.Drawing.Size(134, 20)
        Me.TxtNCuenta.TabIndex = 56
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(13, 94)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(81, 13)
        Me.Label20.TabIndex = 489
        Me.Label20.Text = "Número Cuenta"
        Me.ButtonAyudaTipoCta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaTipoCta.Location = New System.Drawing.Point(401, 65)
        Me.ButtonAyudaTipoCta.Name = "ButtonAyudaTipoCta"
        Me.ButtonAyudaTipoCta.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaTipoCta.TabIndex = 54
        Me.ButtonAyudaTipoCta.Text = "?"
        Me.ButtonAyudaTipoCta.UseVisualStyleBackColor = True
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(13, 42)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(48, 13)
        Me.Label21.TabIndex = 485
        Me.Label21.Text = "Sucursal"
        Me.ButtonAyudaSucursal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaSucursal.Location = New System.Drawing.Point(401, 40)
        Me.ButtonAyudaSucursal.Name = "ButtonAyudaSucursal"
        Me.ButtonAyudaSucursal.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaSucursal.TabIndex = 52
        Me.ButtonAyudaSucursal.Text = "?"
        Me.ButtonAyudaSucursal.UseVisualStyleBackColor = True
        Me.ButtonAyudaSucursal.Visible = False
        Me.TxtSucursal.Location = New System.Drawing.Point(143, 40)
        Me.TxtSucursal.MaxLength = 30
        Me.TxtSucursal.Name = "TxtSucursal"
        Me.TxtSucursal.Size = New System.Drawing.Size(255, 20)
        Me.TxtSucursal.TabIndex = 483
        Me.ButtonAyudaBanco.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaBanco.Location = New System.Drawing.Point(401, 14)
        Me.ButtonAyudaBanco.Name = "ButtonAyudaBanco"
        Me.ButtonAyudaBanco.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaBanco.TabIndex = 50
        Me.ButtonAyudaBanco.Text = "?"
        Me.ButtonAyudaBanco.UseVisualStyleBackColor = True
        Me.TxtBanco.Location = New System.Drawing.Point(143, 14)
        Me.TxtBanco.MaxLength = 30
        Me.TxtBanco.Name = "TxtBanco"
        Me.TxtBanco.ReadOnly = True
        Me.TxtBanco.Size = New System.Drawing.Size(255, 20)
        Me.TxtBanco.TabIndex = 477
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(13, 14)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(38, 13)
        Me.Label24.TabIndex = 452
        Me.Label24.Text = "Banco"
        Me.TxtValeVista.Location = New System.Drawing.Point(631, 260)
        Me.TxtValeVista.MaxLength = 30
        Me.TxtValeVista.Name = "TxtValeVista"
        Me.TxtValeVista.ReadOnly = True
        Me.TxtValeVista.Size = New System.Drawing.Size(255, 20)
        Me.TxtValeVista.TabIndex = 490
        Me.TxtValeVista.Visible = False
        Me.PanelFPago.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelFPago.Controls.Add(Me.ButtonAyudaFormaPago)
        Me.PanelFPago.Controls.Add(Me.txtFormaPago)
        Me.PanelFPago.Controls.Add(Me.Label22)
        Me.PanelFPago.Controls.Add(Me.ComboFormapagorem)
        Me.PanelFPago.Location = New System.Drawing.Point(8, 17)
        Me.PanelFPago.Name = "PanelFPago"
        Me.PanelFPago.Size = New System.Drawing.Size(617, 43)
        Me.PanelFPago.TabIndex = 482
        Me.ButtonAyudaFormaPago.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaFormaPago.Location = New System.Drawing.Point(402, 9)
        Me.ButtonAyudaFormaPago.Name = "ButtonAyudaFormaPago"
        Me.ButtonAyudaFormaPago.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaFormaPago.TabIndex = 493
        Me.ButtonAyudaFormaPago.Text = "?"
        Me.ButtonAyudaFormaPago.UseVisualStyleBackColor = True
        Me.ButtonAyudaFormaPago.Visible = False
        Me.txtFormaPago.Location = New System.Drawing.Point(141, 8)
        Me.txtFormaPago.MaxLength = 30
        Me.txtFormaPago.Name = "txtFormaPago"
        Me.txtFormaPago.ReadOnly = True
        Me.txtFormaPago.Size = New System.Drawing.Size(255, 20)
        Me.txtFormaPago.TabIndex = 493
        Me.txtFormaPago.Visible = False
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(11, 11)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(64, 13)
        Me.Label22.TabIndex = 487
        Me.Label22.Text = "Forma Pago"
        Me.ComboFormapagorem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboFormapagorem.FormattingEnabled = True
        Me.ComboFormapagorem.Location = New System.Drawing.Point(141, 8)
        Me.ComboFormapagorem.Name = "ComboFormapagorem"
        Me.ComboFormapagorem.Size = New System.Drawing.Size(256, 21)
        Me.ComboFormapagorem.TabIndex = 44
        Me.TabPage4.Controls.Add(Me.Label176)
        Me.TabPage4.Controls.Add(Me.Label91)
        Me.TabPage4.Controls.Add(Me.pnlvolafpnafp)
        Me.TabPage4.Controls.Add(Me.Panelprevision)
        Me.TabPage4.Controls.Add(Me.CheckBoxCAFP)
        Me.TabPage4.Controls.Add(Me.TxtPesosLey18566)
        Me.TabPage4.Controls.Add(Me.Label68)
        Me.TabPage4.Controls.Add(Me.ComboMonedaCotVolAFP)
        Me.TabPage4.Controls.Add(Me.TxtPorcLey18566)
        Me.TabPage4.Controls.Add(Me.CheckBoxCLey18566)
        Me.TabPage4.Controls.Add(Me.Panel1)
        Me.TabPage4.Controls.Add(Me.CheckBoxCCotVolAFP)
        Me.TabPage4.Controls.Add(Me.CheckBoxCCajaComp)
        Me.TabPage4.Controls.Add(Me.CheckBoxCINP)
        Me.TabPage4.Controls.Add(Me.CheckBoxCIsapre)
        Me.TabPage4.Controls.Add(Me.PanelCaja)
        Me.TabPage4.Controls.Add(Me.PanelAFP)
        Me.TabPage4.Controls.Add(Me.PanelIsapre1)
        Me.TabPage4.Controls.Add(Me.PanelINP)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(1243, 559)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Prevision"
        Me.TabPage4.UseVisualStyleBackColor = True
        Me.Label176.AutoSize = True
        Me.Label176.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label176.ForeColor = System.Drawing.Color.Green
        Me.Label176.Location = New System.Drawing.Point(251, 78)
        Me.Label176.Name = "Label176"
        Me.Label176.Size = New System.Drawing.Size(182, 13)
        Me.Label176.TabIndex = 539
        Me.Label176.Text = "Sin AFP se calcula 13% a ONP"
        Me.Label176.Visible = False
        Me.Label91.AutoSize = True
        Me.Label91.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label91.ForeColor = System.Drawing.Color.Green
        Me.Label91.Location = New System.Drawing.Point(657, 78)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(207, 13)
        Me.Label91.TabIndex = 538
        Me.Label91.Text = "Sin EPS se calcula 9% a ESSALUD"
        Me.Label91.Visible = False
        Me.pnlvolafpnafp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlvolafpnafp.Controls.Add(Me.txtcodafpprevvol)
        Me.pnlvolafpnafp.Controls.Add(Me.txtcotvolnoafp)
        Me.pnlvolafpnafp.Controls.Add(Me.txtcodafpvol)
        Me.pnlvolafpnafp.Controls.Add(Me.Label150)
        Me.pnlvolafpnafp.Controls.Add(Me.Label148)
        Me.pnlvolafpnafp.Controls.Add(Me.Buttonayudavolnoafp)
        Me.pnlvolafpnafp.Controls.Add(Me.txtafpvol)
        Me.pnlvolafpnafp.Location = New System.Drawing.Point(4, 210)
        Me.pnlvolafpnafp.Name = "pnlvolafpnafp"
        Me.pnlvolafpnafp.Size = New System.Drawing.Size(429, 55)
        Me.pnlvolafpnafp.TabIndex = 508
        Me.txtcodafpprevvol.Location = New System.Drawing.Point(346, 27)
        Me.txtcodafpprevvol.MaxLength = 30
        Me.txtcodafpprevvol.Name = "txtcodafpprevvol"
        Me.txtcodafpprevvol.ReadOnly = True
        Me.txtcodafpprevvol.Size = New System.Drawing.Size(34, 20)
        Me.txtcodafpprevvol.TabIndex = 517
        Me.txtcotvolnoafp.Location = New System.Drawing.Point(137, 27)
        Me.txtcotvolnoafp.MaxLength = 30
        Me.txtcotvolnoafp.Name = "txtcotvolnoafp"
        Me.txtcotvolnoafp.Size = New System.Drawing.Size(66, 20)
        Me.txtcotvolnoafp.TabIndex = 521
        Me.txtcodafpvol.Location = New System.Drawing.Point(307, 27)
        Me.txtcodafpvol.MaxLength = 30
        Me.txtcodafpvol.Name = "txtcodafpvol"
        Me.txtcodafpvol.ReadOnly = True
        Me.txtcodafpvol.Size = New System.Drawing.Size(33, 20)
        Me.txtcodafpvol.TabIndex = 516
        Me.Label150.AutoSize = True
        Me.Label150.Location = New System.Drawing.Point(8, 6)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(36, 13)
        Me.Label150.TabIndex = 520
        Me.Label150.Text = "A.F.P."
        Me.Label148.AutoSize = True
        Me.Label148.Location = New System.Drawing.Point(8, 30)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(88, 13)
        Me.Label148.TabIndex = 519
        Me.Label148.Text = "Ahorro Voluntario"
        Me.Buttonayudavolnoafp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Buttonayudavolnoafp.Location = New System.Drawing.Point(387, 3)
        Me.Buttonayudavolnoafp.Name = "Buttonayudavolnoafp"
        Me.Buttonayudavolnoafp.Size = New System.Drawing.Size(18, 19)
        Me.Buttonayudavolnoafp.TabIndex = 517
        Me.Buttonayudavolnoafp.Text = "?"
        Me.Buttonayudavolnoafp.UseVisualStyleBackColor = True
        Me.txtafpvol.Location = New System.Drawing.Point(137, 3)
        Me.txtafpvol.MaxLength = 30
        Me.txtafpvol.Name = "txtafpvol"
        Me.txtafpvol.ReadOnly = True
        Me.txtafpvol.Size = New System.Drawing.Size(244, 20)
        Me.txtafpvol.TabIndex = 518
        Me.Panelprevision.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panelprevision.Controls.Add(Me.Label54)
        Me.Panelprevision.Controls.Add(Me.ComboGrati)
        Me.Panelprevision.Controls.Add(Me.ComboTrabajadorJoven)
        Me.Panelprevision.Controls.Add(Me.Label90)
        Me.Panelprevision.Controls.Add(Me.Label105)
        Me.Panelprevision.Controls.Add(Me.ComboDerechoSegCesantia)
        Me.Panelprevision.Controls.Add(Me.ComboAfiliadoVoluntario)
        Me.Panelprevision.Controls.Add(Me.Label86)
        Me.Panelprevision.Controls.Add(Me.Label78)
        Me.Panelprevision.Controls.Add(Me.ComboTipoTrabajador)
        Me.Panelprevision.Location = New System.Drawing.Point(4, 11)
        Me.Panelprevision.Name = "Panelprevision"
        Me.Panelprevision.Size = New System.Drawing.Size(602, 65)
        Me.Panelprevision.TabIndex = 537
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(397, 37)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(66, 13)
        Me.Label54.TabIndex = 547
        Me.Label54.Text = "Gratificacion"
        Me.ComboGrati.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboGrati.FormattingEnabled = True
        Me.ComboGrati.Location = New System.Drawing.Point(469, 34)
        Me.ComboGrati.Name = "ComboGrati"
        Me.ComboGrati.Size = New System.Drawing.Size(51, 21)
        Me.ComboGrati.TabIndex = 546
        Me.ComboTrabajadorJoven.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboTrabajadorJoven.FormattingEnabled = True
        Me.ComboTrabajadorJoven.Location = New System.Drawing.Point(452, 5)
        Me.ComboTrabajadorJoven.Name = "ComboTrabajadorJoven"
        Me.ComboTrabajadorJoven.Size = New System.Drawing.Size(72, 21)
        Me.ComboTrabajadorJoven.TabIndex = 545
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(274, 10)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(171, 13)
        Me.Label90.TabIndex = 544
        Me.Label90.Text = "Postula Subsidio Trabajador Joven"
        Me.Label105.AutoSize = True
        Me.Label105.Location = New System.Drawing.Point(164, 37)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(119, 13)
        Me.Label105.TabIndex = 542
        Me.Label105.Text = "Derecho Seg. Cesantía"
        Me.ComboDerechoSegCesantia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboDerechoSegCesantia.FormattingEnabled = True
        Me.ComboDerechoSegCesantia.Location = New System.Drawing.Point(289, 34)
        Me.ComboDerechoSegCesantia.Name = "ComboDerechoSegCesantia"
        Me.ComboDerechoSegCesantia.Size = New System.Drawing.Size(91, 21)
        Me.ComboDerechoSegCesantia.TabIndex = 64
        Me.ComboAfiliadoVoluntario.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboAfiliadoVoluntario.FormattingEnabled = True
        Me.ComboAfiliadoVoluntario.Location = New System.Drawing.Point(107, 31)
        Me.ComboAfiliadoVoluntario.Name = "ComboAfiliadoVoluntario"
        Me.ComboAfiliadoVoluntario.Size = New System.Drawing.Size(51, 21)
        Me.ComboAfiliadoVoluntario.TabIndex = 62
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(4, 34)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(91, 13)
        Me.Label86.TabIndex = 539
        Me.Label86.Text = "Afiliado Voluntario"
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(4, 9)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(97, 13)
        Me.Label78.TabIndex = 538
        Me.Label78.Text = "Tipo de Trabajador"
        Me.ComboTipoTrabajador.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboTipoTrabajador.FormattingEnabled = True
        Me.ComboTipoTrabajador.Location = New System.Drawing.Point(107, 6)
        Me.ComboTipoTrabajador.Name = "ComboTipoTrabajador"
        Me.ComboTipoTrabajador.Size = New System.Drawing.Size(156, 21)
        Me.ComboTipoTrabajador.TabIndex = 60
        Me.CheckBoxCAFP.AutoSize = True
        Me.CheckBoxCAFP.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxCAFP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxCAFP.Location = New System.Drawing.Point(4, 78)
        Me.CheckBoxCAFP.Name = "CheckBoxCAFP"
        Me.CheckBoxCAFP.Size = New System.Drawing.Size(98, 17)
        Me.CheckBoxCAFP.TabIndex = 65
        Me.CheckBoxCAFP.Text = "Datos A.F.P."
        Me.CheckBoxCAFP.UseVisualStyleBackColor = False
        Me.TxtPesosLey18566.Location = New System.Drawing.Point(779, 18)
        Me.TxtPesosLey18566.MaxLength = 30
        Me.TxtPesosLey18566.Name = "TxtPesosLey18566"
        Me.TxtPesosLey18566.Size = New System.Drawing.Size(66, 20)
        Me.TxtPesosLey18566.TabIndex = 495
        Me.TxtPesosLey18566.Visible = False
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(448, 320)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(40, 13)
        Me.Label68.TabIndex = 487
        Me.Label68.Text = "I.N.E."
        Me.ComboMonedaCotVolAFP.FormattingEnabled = True
        Me.ComboMonedaCotVolAFP.Location = New System.Drawing.Point(648, 36)
        Me.ComboMonedaCotVolAFP.Name = "ComboMonedaCotVolAFP"
        Me.ComboMonedaCotVolAFP.Size = New System.Drawing.Size(97, 21)
        Me.ComboMonedaCotVolAFP.TabIndex = 489
        Me.ComboMonedaCotVolAFP.Visible = False
        Me.TxtPorcLey18566.Location = New System.Drawing.Point(751, 18)
        Me.TxtPorcLey18566.MaxLength = 30
        Me.TxtPorcLey18566.Name = "TxtPorcLey18566"
        Me.TxtPorcLey18566.Size = New System.Drawing.Size(66, 20)
        Me.TxtPorcLey18566.TabIndex = 490
        Me.TxtPorcLey18566.Visible = False
        Me.CheckBoxCLey18566.AutoSize = True
        Me.CheckBoxCLey18566.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxCLey18566.Location = New System.Drawing.Point(660, 20)
        Me.CheckBoxCLey18566.Name = "CheckBoxCLey18566"
        Me.CheckBoxCLey18566.Size = New System.Drawing.Size(107, 17)
        Me.CheckBoxCLey18566.TabIndex = 505
        Me.CheckBoxCLey18566.Text = "Ley N° 18.566"
        Me.CheckBoxCLey18566.UseVisualStyleBackColor = True
        Me.CheckBoxCLey18566.Visible = False
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.ComboCodINE)
        Me.Panel1.Controls.Add(Me.Label70)
        Me.Panel1.Controls.Add(Me.TxtTipoMO)
        Me.Panel1.Controls.Add(Me.Label69)
        Me.Panel1.Location = New System.Drawing.Point(448, 335)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(417, 63)
        Me.Panel1.TabIndex = 507
        Me.ComboCodINE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCodINE.FormattingEnabled = True
        Me.ComboCodINE.Location = New System.Drawing.Point(139, 5)
        Me.ComboCodINE.Name = "ComboCodINE"
        Me.ComboCodINE.Size = New System.Drawing.Size(271, 21)
        Me.ComboCodINE.TabIndex = 547
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(13, 35)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(118, 13)
        Me.Label70.TabIndex = 505
        Me.Label70.Text = "Tipo de Mano de Obra*"
        Me.TxtTipoMO.Location = New System.Drawing.Point(139, 31)
        Me.TxtTipoMO.MaxLength = 30
        Me.TxtTipoMO.Name = "TxtTipoMO"
        Me.TxtTipoMO.Size = New System.Drawing.Size(91, 20)
        Me.TxtTipoMO.TabIndex = 98
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(17, 13)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(65, 13)
        Me.Label69.TabIndex = 503
        Me.Label69.Text = "Código INE*"
        Me.CheckBoxCCotVolAFP.AutoSize = True
        Me.CheckBoxCCotVolAFP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxCCotVolAFP.Location = New System.Drawing.Point(633, 41)
        Me.CheckBoxCCotVolAFP.Name = "CheckBoxCCotVolAFP"
        Me.CheckBoxCCotVolAFP.Size = New System.Drawing.Size(212, 17)
        Me.CheckBoxCCotVolAFP.TabIndex = 503
        Me.CheckBoxCCotVolAFP.Text = "Cotización Previsional Voluntaria"
        Me.CheckBoxCCotVolAFP.UseVisualStyleBackColor = True
        Me.CheckBoxCCotVolAFP.Visible = False
        Me.CheckBoxCCajaComp.AutoSize = True
        Me.CheckBoxCCajaComp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxCCajaComp.Location = New System.Drawing.Point(448, 236)
        Me.CheckBoxCCajaComp.Name = "CheckBoxCCajaComp"
        Me.CheckBoxCCajaComp.Size = New System.Drawing.Size(155, 17)
        Me.CheckBoxCCajaComp.TabIndex = 92
        Me.CheckBoxCCajaComp.Text = "Caja de Compensación"
        Me.CheckBoxCCajaComp.UseVisualStyleBackColor = True
        Me.CheckBoxCINP.AutoSize = True
        Me.CheckBoxCINP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxCINP.Location = New System.Drawing.Point(4, 272)
        Me.CheckBoxCINP.Name = "CheckBoxCINP"
        Me.CheckBoxCINP.Size = New System.Drawing.Size(157, 17)
        Me.CheckBoxCINP.TabIndex = 70
        Me.CheckBoxCINP.Text = "Datos I.P.S. (ex I.N.P.)"
        Me.CheckBoxCINP.UseVisualStyleBackColor = True
        Me.CheckBoxCIsapre.AutoSize = True
        Me.CheckBoxCIsapre.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxCIsapre.Location = New System.Drawing.Point(448, 78)
        Me.CheckBoxCIsapre.Name = "CheckBoxCIsapre"
        Me.CheckBoxCIsapre.Size = New System.Drawing.Size(61, 17)
        Me.CheckBoxCIsapre.TabIndex = 80
        Me.CheckBoxCIsapre.Text = "Isapre"
        Me.CheckBoxCIsapre.UseVisualStyleBackColor = True
    End Sub
End Class
