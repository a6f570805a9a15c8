Partial Class FormERemFicha
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub DisenoPrevisionContratos()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PanelCaja.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCaja.Controls.Add(Me.Label42)
        Me.PanelCaja.Controls.Add(Me.TxtCodCajaPrev)
        Me.PanelCaja.Controls.Add(Me.TxtCodCaja)
        Me.PanelCaja.Controls.Add(Me.ButtonAyudaCajaComp)
        Me.PanelCaja.Controls.Add(Me.Label53)
        Me.PanelCaja.Controls.Add(Me.TxtCajaComp)
        Me.PanelCaja.Location = New System.Drawing.Point(448, 254)
        Me.PanelCaja.Name = "PanelCaja"
        Me.PanelCaja.Size = New System.Drawing.Size(417, 60)
        Me.PanelCaja.TabIndex = 498
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(10, 36)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(95, 13)
        Me.Label42.TabIndex = 516
        Me.Label42.Text = "Cod. Caja Previred"
        '
        'TxtCodCajaPrev
        '
        Me.TxtCodCajaPrev.Location = New System.Drawing.Point(137, 31)
        Me.TxtCodCajaPrev.MaxLength = 30
        Me.TxtCodCajaPrev.Name = "TxtCodCajaPrev"
        Me.TxtCodCajaPrev.ReadOnly = True
        Me.TxtCodCajaPrev.Size = New System.Drawing.Size(66, 20)
        Me.TxtCodCajaPrev.TabIndex = 515
        '
        'TxtCodCaja
        '
        Me.TxtCodCaja.Location = New System.Drawing.Point(223, 31)
        Me.TxtCodCaja.MaxLength = 30
        Me.TxtCodCaja.Name = "TxtCodCaja"
        Me.TxtCodCaja.ReadOnly = True
        Me.TxtCodCaja.Size = New System.Drawing.Size(66, 20)
        Me.TxtCodCaja.TabIndex = 513
        Me.TxtCodCaja.Visible = False
        '
        'ButtonAyudaCajaComp
        '
        Me.ButtonAyudaCajaComp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaCajaComp.Location = New System.Drawing.Point(387, 7)
        Me.ButtonAyudaCajaComp.Name = "ButtonAyudaCajaComp"
        Me.ButtonAyudaCajaComp.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaCajaComp.TabIndex = 94
        Me.ButtonAyudaCajaComp.Text = "?"
        Me.ButtonAyudaCajaComp.UseVisualStyleBackColor = True
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(8, 7)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(28, 13)
        Me.Label53.TabIndex = 492
        Me.Label53.Text = "Caja"
        '
        'TxtCajaComp
        '
        Me.TxtCajaComp.Location = New System.Drawing.Point(137, 7)
        Me.TxtCajaComp.MaxLength = 30
        Me.TxtCajaComp.Name = "TxtCajaComp"
        Me.TxtCajaComp.ReadOnly = True
        Me.TxtCajaComp.Size = New System.Drawing.Size(244, 20)
        Me.TxtCajaComp.TabIndex = 491
        '
        'PanelAFP
        '
        Me.PanelAFP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelAFP.Controls.Add(Me.TxtUFCotVol)
        Me.PanelAFP.Controls.Add(Me.TxtPesosCotVol)
        Me.PanelAFP.Controls.Add(Me.TxtPorcCotVolAFP)
        Me.PanelAFP.Controls.Add(Me.Label115)
        Me.PanelAFP.Controls.Add(Me.Label116)
        Me.PanelAFP.Controls.Add(Me.TxtPorcCotVol)
        Me.PanelAFP.Controls.Add(Me.Label117)
        Me.PanelAFP.Controls.Add(Me.Label114)
        Me.PanelAFP.Controls.Add(Me.Label36)
        Me.PanelAFP.Controls.Add(Me.TxtCodAfpPrevired)
        Me.PanelAFP.Controls.Add(Me.Label35)
        Me.PanelAFP.Controls.Add(Me.TxtCodAfp)
        Me.PanelAFP.Controls.Add(Me.Label16)
        Me.PanelAFP.Controls.Add(Me.Label58)
        Me.PanelAFP.Controls.Add(Me.Label19)
        Me.PanelAFP.Controls.Add(Me.TxtPorcAdicAFP)
        Me.PanelAFP.Controls.Add(Me.TxtPorcFondoAFP)
        Me.PanelAFP.Controls.Add(Me.Label18)
        Me.PanelAFP.Controls.Add(Me.ButtonAyudaAFP)
        Me.PanelAFP.Controls.Add(Me.TxtAFP)
        Me.PanelAFP.Location = New System.Drawing.Point(4, 95)
        Me.PanelAFP.Name = "PanelAFP"
        Me.PanelAFP.Size = New System.Drawing.Size(429, 113)
        Me.PanelAFP.TabIndex = 495
        '
        'TxtUFCotVol
        '
        Me.TxtUFCotVol.Location = New System.Drawing.Point(282, 85)
        Me.TxtUFCotVol.MaxLength = 30
        Me.TxtUFCotVol.Name = "TxtUFCotVol"
        Me.TxtUFCotVol.Size = New System.Drawing.Size(66, 20)
        Me.TxtUFCotVol.TabIndex = 512
        Me.TxtUFCotVol.Visible = False
        '
        'TxtPesosCotVol
        '
        Me.TxtPesosCotVol.Location = New System.Drawing.Point(341, 85)
        Me.TxtPesosCotVol.MaxLength = 30
        Me.TxtPesosCotVol.Name = "TxtPesosCotVol"
        Me.TxtPesosCotVol.Size = New System.Drawing.Size(66, 20)
        Me.TxtPesosCotVol.TabIndex = 511
        Me.TxtPesosCotVol.Visible = False
        '
        'TxtPorcCotVolAFP
        '
        Me.TxtPorcCotVolAFP.Location = New System.Drawing.Point(141, 86)
        Me.TxtPorcCotVolAFP.MaxLength = 30
        Me.TxtPorcCotVolAFP.Name = "TxtPorcCotVolAFP"
        Me.TxtPorcCotVolAFP.Size = New System.Drawing.Size(66, 20)
        Me.TxtPorcCotVolAFP.TabIndex = 490
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label115.Location = New System.Drawing.Point(222, 88)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(21, 13)
        Me.Label115.TabIndex = 515
        Me.Label115.Text = "UF"
        Me.Label115.Visible = False
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label116.Location = New System.Drawing.Point(120, 89)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(13, 13)
        Me.Label116.TabIndex = 514
        Me.Label116.Text = "$"
        '
        'TxtPorcCotVol
        '
        Me.TxtPorcCotVol.Location = New System.Drawing.Point(249, 85)
        Me.TxtPorcCotVol.MaxLength = 30
        Me.TxtPorcCotVol.Name = "TxtPorcCotVol"
        Me.TxtPorcCotVol.Size = New System.Drawing.Size(66, 20)
        Me.TxtPorcCotVol.TabIndex = 510
        Me.TxtPorcCotVol.Visible = False
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label117.Location = New System.Drawing.Point(308, 94)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(15, 13)
        Me.Label117.TabIndex = 513
        Me.Label117.Text = "%"
        Me.Label117.Visible = False
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.Location = New System.Drawing.Point(10, 88)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(88, 13)
        Me.Label114.TabIndex = 509
        Me.Label114.Text = "Ahorro Voluntario"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(224, 41)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(99, 13)
        Me.Label36.TabIndex = 508
        Me.Label36.Text = "Cod.A.F.P. previred"
        '
        'TxtCodAfpPrevired
        '
        Me.TxtCodAfpPrevired.Location = New System.Drawing.Point(342, 36)
        Me.TxtCodAfpPrevired.MaxLength = 30
        Me.TxtCodAfpPrevired.Name = "TxtCodAfpPrevired"
        Me.TxtCodAfpPrevired.ReadOnly = True
        Me.TxtCodAfpPrevired.Size = New System.Drawing.Size(66, 20)
        Me.TxtCodAfpPrevired.TabIndex = 507
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(10, 38)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(58, 13)
        Me.Label35.TabIndex = 506
        Me.Label35.Text = "Cod.A.F.P."
        '
        'TxtCodAfp
        '
        Me.TxtCodAfp.Location = New System.Drawing.Point(140, 36)
        Me.TxtCodAfp.MaxLength = 30
        Me.TxtCodAfp.Name = "TxtCodAfp"
        Me.TxtCodAfp.ReadOnly = True
        Me.TxtCodAfp.Size = New System.Drawing.Size(66, 20)
        Me.TxtCodAfp.TabIndex = 505
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(120, 62)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(15, 13)
        Me.Label16.TabIndex = 503
        Me.Label16.Text = "%"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(9, 14)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(36, 13)
        Me.Label58.TabIndex = 502
        Me.Label58.Text = "A.F.P."
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(228, 65)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(87, 13)
        Me.Label19.TabIndex = 485
        Me.Label19.Text = "Adicional Seguro"
        '
        'TxtPorcAdicAFP
        '
        Me.TxtPorcAdicAFP.Location = New System.Drawing.Point(342, 62)
        Me.TxtPorcAdicAFP.MaxLength = 30
        Me.TxtPorcAdicAFP.Name = "TxtPorcAdicAFP"
        Me.TxtPorcAdicAFP.ReadOnly = True
        Me.TxtPorcAdicAFP.Size = New System.Drawing.Size(66, 20)
        Me.TxtPorcAdicAFP.TabIndex = 68
        '
        'TxtPorcFondoAFP
        '
        Me.TxtPorcFondoAFP.Location = New System.Drawing.Point(141, 60)
        Me.TxtPorcFondoAFP.MaxLength = 30
        Me.TxtPorcFondoAFP.Name = "TxtPorcFondoAFP"
        Me.TxtPorcFondoAFP.ReadOnly = True
        Me.TxtPorcFondoAFP.Size = New System.Drawing.Size(66, 20)
        Me.TxtPorcFondoAFP.TabIndex = 497
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(9, 62)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(104, 13)
        Me.Label18.TabIndex = 483
        Me.Label18.Text = "Cotiza Fond.Pensión"
        '
        'ButtonAyudaAFP
        '
        Me.ButtonAyudaAFP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaAFP.Location = New System.Drawing.Point(388, 10)
        Me.ButtonAyudaAFP.Name = "ButtonAyudaAFP"
        Me.ButtonAyudaAFP.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaAFP.TabIndex = 66
        Me.ButtonAyudaAFP.Text = "?"
        Me.ButtonAyudaAFP.UseVisualStyleBackColor = True
        '
        'TxtAFP
        '
        Me.TxtAFP.Location = New System.Drawing.Point(140, 11)
        Me.TxtAFP.MaxLength = 30
        Me.TxtAFP.Name = "TxtAFP"
        Me.TxtAFP.ReadOnly = True
        Me.TxtAFP.Size = New System.Drawing.Size(244, 20)
        Me.TxtAFP.TabIndex = 488
        '
        'PanelIsapre1
        '
        Me.PanelIsapre1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelIsapre1.Controls.Add(Me.Label31)
        Me.PanelIsapre1.Controls.Add(Me.Label38)
        Me.PanelIsapre1.Controls.Add(Me.TxtCodIsaprePrev)
        Me.PanelIsapre1.Controls.Add(Me.Label39)
        Me.PanelIsapre1.Controls.Add(Me.TxtCodIsapre)
        Me.PanelIsapre1.Controls.Add(Me.txtNumFun)
        Me.PanelIsapre1.Controls.Add(Me.Label97)
        Me.PanelIsapre1.Controls.Add(Me.Label37)
        Me.PanelIsapre1.Controls.Add(Me.TxtUFIsapre)
        Me.PanelIsapre1.Controls.Add(Me.TxtPesosIsapre)
        Me.PanelIsapre1.Controls.Add(Me.Label52)
        Me.PanelIsapre1.Controls.Add(Me.Label51)
        Me.PanelIsapre1.Controls.Add(Me.TxtPorcIsapre)
        Me.PanelIsapre1.Controls.Add(Me.Label50)
        Me.PanelIsapre1.Controls.Add(Me.ButtonAyudaIsapre)
        Me.PanelIsapre1.Controls.Add(Me.Label49)
        Me.PanelIsapre1.Controls.Add(Me.TxtIsapre)
        Me.PanelIsapre1.Location = New System.Drawing.Point(448, 95)
        Me.PanelIsapre1.Name = "PanelIsapre1"
        Me.PanelIsapre1.Size = New System.Drawing.Size(417, 135)
        Me.PanelIsapre1.TabIndex = 494
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Green
        Me.Label31.Location = New System.Drawing.Point(10, 113)
        Me.Label31.Name = "Label31"
        Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label31.Size = New System.Drawing.Size(207, 13)
        Me.Label31.TabIndex = 539
        Me.Label31.Text = "Monto cotización ESSALUD: 6.75%"
        Me.Label31.Visible = False
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(186, 36)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(100, 13)
        Me.Label38.TabIndex = 512
        Me.Label38.Text = "Cod.Isapre Previred"
        '
        'TxtCodIsaprePrev
        '
        Me.TxtCodIsaprePrev.Location = New System.Drawing.Point(292, 35)
        Me.TxtCodIsaprePrev.MaxLength = 30
        Me.TxtCodIsaprePrev.Name = "TxtCodIsaprePrev"
        Me.TxtCodIsaprePrev.ReadOnly = True
        Me.TxtCodIsaprePrev.Size = New System.Drawing.Size(66, 20)
        Me.TxtCodIsaprePrev.TabIndex = 511
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(9, 36)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(61, 13)
        Me.Label39.TabIndex = 510
        Me.Label39.Text = "Cod. Isapre"
        '
        'TxtCodIsapre
        '
        Me.TxtCodIsapre.Location = New System.Drawing.Point(114, 35)
        Me.TxtCodIsapre.MaxLength = 20
        Me.TxtCodIsapre.Name = "TxtCodIsapre"
        Me.TxtCodIsapre.ReadOnly = True
        Me.TxtCodIsapre.Size = New System.Drawing.Size(66, 20)
        Me.TxtCodIsapre.TabIndex = 509
        '
        'txtNumFun
        '
        Me.txtNumFun.Location = New System.Drawing.Point(294, 61)
        Me.txtNumFun.MaxLength = 30
        Me.txtNumFun.Name = "txtNumFun"
        Me.txtNumFun.Size = New System.Drawing.Size(66, 20)
        Me.txtNumFun.TabIndex = 90
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Location = New System.Drawing.Point(233, 69)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(47, 13)
        Me.Label97.TabIndex = 503
        Me.Label97.Text = "NumFun"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(7, 62)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(89, 13)
        Me.Label37.TabIndex = 502
        Me.Label37.Text = "Monto Cotización"
        '
        'TxtUFIsapre
        '
        Me.TxtUFIsapre.Location = New System.Drawing.Point(114, 105)
        Me.TxtUFIsapre.MaxLength = 30
        Me.TxtUFIsapre.Name = "TxtUFIsapre"
        Me.TxtUFIsapre.Size = New System.Drawing.Size(66, 20)
        Me.TxtUFIsapre.TabIndex = 88
        '
        'TxtPesosIsapre
        '
        Me.TxtPesosIsapre.Location = New System.Drawing.Point(114, 82)
        Me.TxtPesosIsapre.MaxLength = 30
        Me.TxtPesosIsapre.Name = "TxtPesosIsapre"
        Me.TxtPesosIsapre.Size = New System.Drawing.Size(66, 20)
        Me.TxtPesosIsapre.TabIndex = 86
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(95, 113)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(21, 13)
        Me.Label52.TabIndex = 500
        Me.Label52.Text = "UF"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(97, 88)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(13, 13)
        Me.Label51.TabIndex = 498
        Me.Label51.Text = "$"
        '
        'TxtPorcIsapre
        '
        Me.TxtPorcIsapre.Location = New System.Drawing.Point(114, 59)
        Me.TxtPorcIsapre.MaxLength = 30
        Me.TxtPorcIsapre.Name = "TxtPorcIsapre"
        Me.TxtPorcIsapre.Size = New System.Drawing.Size(66, 20)
        Me.TxtPorcIsapre.TabIndex = 84
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(95, 62)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(15, 13)
        Me.Label50.TabIndex = 496
        Me.Label50.Text = "%"
        '
        'ButtonAyudaIsapre
        '
        Me.ButtonAyudaIsapre.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaIsapre.Location = New System.Drawing.Point(367, 9)
        Me.ButtonAyudaIsapre.Name = "ButtonAyudaIsapre"
        Me.ButtonAyudaIsapre.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaIsapre.TabIndex = 82
        Me.ButtonAyudaIsapre.Text = "?"
        Me.ButtonAyudaIsapre.UseVisualStyleBackColor = True
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(10, 14)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(36, 13)
        Me.Label49.TabIndex = 489
        Me.Label49.Text = "Isapre"
        '
        'TxtIsapre
        '
        Me.TxtIsapre.Location = New System.Drawing.Point(114, 10)
        Me.TxtIsapre.MaxLength = 30
        Me.TxtIsapre.Name = "TxtIsapre"
        Me.TxtIsapre.ReadOnly = True
        Me.TxtIsapre.Size = New System.Drawing.Size(246, 20)
        Me.TxtIsapre.TabIndex = 488
        '
        'PanelINP
        '
        Me.PanelINP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelINP.Controls.Add(Me.txtcodafpsc)
        Me.PanelINP.Controls.Add(Me.btnayudaafpSC)
        Me.PanelINP.Controls.Add(Me.Label99)
        Me.PanelINP.Controls.Add(Me.txtafpsc)
        Me.PanelINP.Controls.Add(Me.Label88)
        Me.PanelINP.Controls.Add(Me.TxtNombreExCajaDesa)
        Me.PanelINP.Controls.Add(Me.TxtNombreExCajaReg)
        Me.PanelINP.Controls.Add(Me.Button4)
        Me.PanelINP.Controls.Add(Me.Button3)
        Me.PanelINP.Controls.Add(Me.TxtCotVolInp)
        Me.PanelINP.Controls.Add(Me.Label107)
        Me.PanelINP.Controls.Add(Me.TxtCodExCaja)
        Me.PanelINP.Controls.Add(Me.TxtCodRegImpo)
        Me.PanelINP.Controls.Add(Me.Label48)
        Me.PanelINP.Controls.Add(Me.Label47)
        Me.PanelINP.Controls.Add(Me.TxtPorcCotINP)
        Me.PanelINP.Controls.Add(Me.Label46)
        Me.PanelINP.Location = New System.Drawing.Point(4, 289)
        Me.PanelINP.Name = "PanelINP"
        Me.PanelINP.Size = New System.Drawing.Size(429, 203)
        Me.PanelINP.TabIndex = 493
        '
        'txtcodafpsc
        '
        Me.txtcodafpsc.Location = New System.Drawing.Point(139, 174)
        Me.txtcodafpsc.MaxLength = 30
        Me.txtcodafpsc.Name = "txtcodafpsc"
        Me.txtcodafpsc.ReadOnly = True
        Me.txtcodafpsc.Size = New System.Drawing.Size(66, 20)
        Me.txtcodafpsc.TabIndex = 516
        '
        'btnayudaafpSC
        '
        Me.btnayudaafpSC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnayudaafpSC.Location = New System.Drawing.Point(389, 152)
        Me.btnayudaafpSC.Name = "btnayudaafpSC"
        Me.btnayudaafpSC.Size = New System.Drawing.Size(18, 19)
        Me.btnayudaafpSC.TabIndex = 516
        Me.btnayudaafpSC.Text = "?"
        Me.btnayudaafpSC.UseVisualStyleBackColor = True
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Location = New System.Drawing.Point(3, 177)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(99, 13)
        Me.Label99.TabIndex = 516
        Me.Label99.Text = "Cod.A.F.P. previred"
        '
        'txtafpsc
        '
        Me.txtafpsc.Location = New System.Drawing.Point(139, 151)
        Me.txtafpsc.MaxLength = 30
        Me.txtafpsc.Name = "txtafpsc"
        Me.txtafpsc.ReadOnly = True
        Me.txtafpsc.Size = New System.Drawing.Size(244, 20)
        Me.txtafpsc.TabIndex = 516
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(3, 154)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(105, 13)
        Me.Label88.TabIndex = 516
        Me.Label88.Text = "A.F.P. Seg. Cesantia"
        '
        'TxtNombreExCajaDesa
        '
        Me.TxtNombreExCajaDesa.Location = New System.Drawing.Point(139, 100)
        Me.TxtNombreExCajaDesa.MaxLength = 30
        Me.TxtNombreExCajaDesa.Name = "TxtNombreExCajaDesa"
        Me.TxtNombreExCajaDesa.Size = New System.Drawing.Size(267, 20)
        Me.TxtNombreExCajaDesa.TabIndex = 520
        '
        'TxtNombreExCajaReg
        '
        Me.TxtNombreExCajaReg.Location = New System.Drawing.Point(139, 50)
        Me.TxtNombreExCajaReg.MaxLength = 30
        Me.TxtNombreExCajaReg.Name = "TxtNombreExCajaReg"
        Me.TxtNombreExCajaReg.Size = New System.Drawing.Size(268, 20)
        Me.TxtNombreExCajaReg.TabIndex = 519
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(211, 77)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(18, 19)
        Me.Button4.TabIndex = 518
        Me.Button4.Text = "?"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(209, 26)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(18, 19)
        Me.Button3.TabIndex = 517
        Me.Button3.Text = "?"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'TxtCotVolInp
        '
        Me.TxtCotVolInp.Location = New System.Drawing.Point(139, 123)
        Me.TxtCotVolInp.MaxLength = 30
        Me.TxtCotVolInp.Name = "TxtCotVolInp"
        Me.TxtCotVolInp.Size = New System.Drawing.Size(66, 20)
        Me.TxtCotVolInp.TabIndex = 78
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.Location = New System.Drawing.Point(3, 126)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(95, 13)
        Me.Label107.TabIndex = 496
        Me.Label107.Text = "Cotiza.Voluntaria $"
        '
        'TxtCodExCaja
        '
        Me.TxtCodExCaja.Location = New System.Drawing.Point(139, 26)
        Me.TxtCodExCaja.MaxLength = 30
        Me.TxtCodExCaja.Name = "TxtCodExCaja"
        Me.TxtCodExCaja.Size = New System.Drawing.Size(66, 20)
        Me.TxtCodExCaja.TabIndex = 74
        '
        'TxtCodRegImpo
        '
        Me.TxtCodRegImpo.Location = New System.Drawing.Point(139, 78)
        Me.TxtCodRegImpo.MaxLength = 30
        Me.TxtCodRegImpo.Name = "TxtCodRegImpo"
        Me.TxtCodRegImpo.Size = New System.Drawing.Size(66, 20)
        Me.TxtCodRegImpo.TabIndex = 76
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(3, 82)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(133, 13)
        Me.Label48.TabIndex = 493
        Me.Label48.Text = "Código Ex-Caja Desahucio"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(3, 34)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(124, 13)
        Me.Label47.TabIndex = 492
        Me.Label47.Text = "Código Ex-Caja Régimen"
        '
        'TxtPorcCotINP
        '
        Me.TxtPorcCotINP.Location = New System.Drawing.Point(139, 3)
        Me.TxtPorcCotINP.MaxLength = 30
        Me.TxtPorcCotINP.Name = "TxtPorcCotINP"
        Me.TxtPorcCotINP.Size = New System.Drawing.Size(66, 20)
        Me.TxtPorcCotINP.TabIndex = 72
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(3, 6)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(67, 13)
        Me.Label46.TabIndex = 488
        Me.Label46.Text = "% Cotización"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.chk_tratero)
        Me.TabPage5.Controls.Add(Me.PanelCentraliza)
        Me.TabPage5.Controls.Add(Me.Label55)
        Me.TabPage5.Controls.Add(Me.Label43)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(1243, 559)
        Me.TabPage5.TabIndex = 7
        Me.TabPage5.Text = "Centralización"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'chk_tratero
        '
        Me.chk_tratero.AutoSize = True
        Me.chk_tratero.BackColor = System.Drawing.Color.Transparent
        Me.chk_tratero.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_tratero.Location = New System.Drawing.Point(32, 62)
        Me.chk_tratero.Name = "chk_tratero"
        Me.chk_tratero.Size = New System.Drawing.Size(235, 17)
        Me.chk_tratero.TabIndex = 506
        Me.chk_tratero.Text = "Es Tratero o No es Personal de Obra"
        Me.chk_tratero.UseVisualStyleBackColor = False
        '
        'PanelCentraliza
        '
        Me.PanelCentraliza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelCentraliza.Controls.Add(Me.txtfactor)
        Me.PanelCentraliza.Controls.Add(Me.cb_utiempo)
        Me.PanelCentraliza.Controls.Add(Me.Label8)
        Me.PanelCentraliza.Controls.Add(Me.txtunidadrec)
        Me.PanelCentraliza.Controls.Add(Me.txtIdDet)
        Me.PanelCentraliza.Controls.Add(Me.TxtIdAnalisis)
        Me.PanelCentraliza.Controls.Add(Me.ComboCentralizaGeneral)
        Me.PanelCentraliza.Controls.Add(Me.PaneldesOf)
        Me.PanelCentraliza.Controls.Add(Me.TxtIdRec)
        Me.PanelCentraliza.Controls.Add(Me.TxtNombrePartidaAct)
        Me.PanelCentraliza.Controls.Add(Me.TxtNombreAreaAct)
        Me.PanelCentraliza.Controls.Add(Me.ButtonAyudaAreaPartida)
        Me.PanelCentraliza.Controls.Add(Me.Label34)
        Me.PanelCentraliza.Controls.Add(Me.Label32)
        Me.PanelCentraliza.Controls.Add(Me.Label28)
        Me.PanelCentraliza.Controls.Add(Me.TxtArea)
        Me.PanelCentraliza.Controls.Add(Me.TxtPartida)
        Me.PanelCentraliza.Controls.Add(Me.TxtRecurso)
        Me.PanelCentraliza.Location = New System.Drawing.Point(32, 85)
        Me.PanelCentraliza.Name = "PanelCentraliza"
        Me.PanelCentraliza.Size = New System.Drawing.Size(747, 226)
        Me.PanelCentraliza.TabIndex = 505
        '
        'txtfactor
        '
        Me.txtfactor.Location = New System.Drawing.Point(431, 89)
        Me.txtfactor.MaxLength = 15
        Me.txtfactor.Name = "txtfactor"
        Me.txtfactor.Size = New System.Drawing.Size(55, 20)
        Me.txtfactor.TabIndex = 533
        '
        'cb_utiempo
        '
        Me.cb_utiempo.FormattingEnabled = True
        Me.cb_utiempo.Location = New System.Drawing.Point(257, 89)
        Me.cb_utiempo.Name = "cb_utiempo"
        Me.cb_utiempo.Size = New System.Drawing.Size(168, 21)
        Me.cb_utiempo.TabIndex = 532
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(22, 97)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(41, 13)
        Me.Label8.TabIndex = 531
        Me.Label8.Text = "Unidad"
        '
        'txtunidadrec
        '
        Me.txtunidadrec.Enabled = False
        Me.txtunidadrec.Location = New System.Drawing.Point(127, 90)
        Me.txtunidadrec.MaxLength = 15
        Me.txtunidadrec.Name = "txtunidadrec"
        Me.txtunidadrec.ReadOnly = True
        Me.txtunidadrec.Size = New System.Drawing.Size(80, 20)
        Me.txtunidadrec.TabIndex = 530
        '
        'txtIdDet
        '
        Me.txtIdDet.Enabled = False
        Me.txtIdDet.Location = New System.Drawing.Point(342, 64)
        Me.txtIdDet.MaxLength = 15
        Me.txtIdDet.Name = "txtIdDet"
        Me.txtIdDet.ReadOnly = True
        Me.txtIdDet.Size = New System.Drawing.Size(246, 20)
        Me.txtIdDet.TabIndex = 529
        Me.txtIdDet.Visible = False
        '
        'TxtIdAnalisis
        '
        Me.TxtIdAnalisis.Enabled = False
        Me.TxtIdAnalisis.Location = New System.Drawing.Point(342, 38)
        Me.TxtIdAnalisis.MaxLength = 15
        Me.TxtIdAnalisis.Name = "TxtIdAnalisis"
        Me.TxtIdAnalisis.ReadOnly = True
        Me.TxtIdAnalisis.Size = New System.Drawing.Size(246, 20)
        Me.TxtIdAnalisis.TabIndex = 528
        Me.TxtIdAnalisis.Visible = False
        '
        'ComboCentralizaGeneral
        '
        Me.ComboCentralizaGeneral.FormattingEnabled = True
        Me.ComboCentralizaGeneral.Location = New System.Drawing.Point(24, 198)
        Me.ComboCentralizaGeneral.Name = "ComboCentralizaGeneral"
        Me.ComboCentralizaGeneral.Size = New System.Drawing.Size(219, 21)
        Me.ComboCentralizaGeneral.TabIndex = 527
        Me.ComboCentralizaGeneral.Visible = False
        '
        'PaneldesOf
        '
        Me.PaneldesOf.Location = New System.Drawing.Point(3, 256)
        Me.PaneldesOf.Name = "PaneldesOf"
        Me.PaneldesOf.Size = New System.Drawing.Size(716, 125)
        Me.PaneldesOf.TabIndex = 524
        '
        'TxtIdRec
        '
        Me.TxtIdRec.Enabled = False
        Me.TxtIdRec.Location = New System.Drawing.Point(127, 64)
        Me.TxtIdRec.MaxLength = 15
        Me.TxtIdRec.Name = "TxtIdRec"
        Me.TxtIdRec.ReadOnly = True
        Me.TxtIdRec.Size = New System.Drawing.Size(80, 20)
        Me.TxtIdRec.TabIndex = 523
        '
        'TxtNombrePartidaAct
        '
        Me.TxtNombrePartidaAct.Enabled = False
        Me.TxtNombrePartidaAct.Location = New System.Drawing.Point(257, 38)
        Me.TxtNombrePartidaAct.MaxLength = 15
        Me.TxtNombrePartidaAct.Name = "TxtNombrePartidaAct"
        Me.TxtNombrePartidaAct.ReadOnly = True
        Me.TxtNombrePartidaAct.Size = New System.Drawing.Size(246, 20)
        Me.TxtNombrePartidaAct.TabIndex = 522
        '
        'TxtNombreAreaAct
        '
        Me.TxtNombreAreaAct.Enabled = False
        Me.TxtNombreAreaAct.Location = New System.Drawing.Point(257, 13)
        Me.TxtNombreAreaAct.MaxLength = 15
        Me.TxtNombreAreaAct.Name = "TxtNombreAreaAct"
        Me.TxtNombreAreaAct.ReadOnly = True
        Me.TxtNombreAreaAct.Size = New System.Drawing.Size(246, 20)
        Me.TxtNombreAreaAct.TabIndex = 521
        '
        'ButtonAyudaAreaPartida
        '
        Me.ButtonAyudaAreaPartida.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAyudaAreaPartida.Location = New System.Drawing.Point(213, 13)
        Me.ButtonAyudaAreaPartida.Name = "ButtonAyudaAreaPartida"
        Me.ButtonAyudaAreaPartida.Size = New System.Drawing.Size(18, 19)
        Me.ButtonAyudaAreaPartida.TabIndex = 102
        Me.ButtonAyudaAreaPartida.Text = "?"
        Me.ButtonAyudaAreaPartida.UseVisualStyleBackColor = True
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(21, 71)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(47, 13)
        Me.Label34.TabIndex = 518
        Me.Label34.Text = "Recurso"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(22, 42)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(40, 13)
        Me.Label32.TabIndex = 517
        Me.Label32.Text = "Partida"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(21, 15)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(29, 13)
        Me.Label28.TabIndex = 516
        Me.Label28.Text = "Area"
        '
        'TxtArea
        '
        Me.TxtArea.Enabled = False
        Me.TxtArea.Location = New System.Drawing.Point(127, 12)
        Me.TxtArea.MaxLength = 15
        Me.TxtArea.Name = "TxtArea"
        Me.TxtArea.ReadOnly = True
        Me.TxtArea.Size = New System.Drawing.Size(80, 20)
        Me.TxtArea.TabIndex = 515
        '
        'TxtPartida
        '
        Me.TxtPartida.Enabled = False
        Me.TxtPartida.Location = New System.Drawing.Point(127, 38)
        Me.TxtPartida.MaxLength = 15
        Me.TxtPartida.Name = "TxtPartida"
        Me.TxtPartida.ReadOnly = True
        Me.TxtPartida.Size = New System.Drawing.Size(80, 20)
        Me.TxtPartida.TabIndex = 514
        '
        'TxtRecurso
        '
        Me.TxtRecurso.Enabled = False
        Me.TxtRecurso.Location = New System.Drawing.Point(257, 64)
        Me.TxtRecurso.MaxLength = 15
        Me.TxtRecurso.Name = "TxtRecurso"
        Me.TxtRecurso.ReadOnly = True
        Me.TxtRecurso.Size = New System.Drawing.Size(246, 20)
        Me.TxtRecurso.TabIndex = 513
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(29, 226)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(0, 13)
        Me.Label55.TabIndex = 503
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(29, 25)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(564, 16)
        Me.Label43.TabIndex = 502
        Me.Label43.Text = "Parámetros para descarga del costos de las remuneraciones al  módulo de control d" & _
            "e costos"
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.Label84)
        Me.TabPage8.Controls.Add(Me.TxtTotalCargas)
        Me.TabPage8.Controls.Add(Me.PanelTramoAsigna)
        Me.TabPage8.Controls.Add(Me.PanelAsignacionFam)
        Me.TabPage8.Controls.Add(Me.Label79)
        Me.TabPage8.Controls.Add(Me.DVDcargas)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(1243, 559)
        Me.TabPage8.TabIndex = 8
        Me.TabPage8.Text = "Cargas Fam."
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(593, 322)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(67, 13)
        Me.Label84.TabIndex = 548
        Me.Label84.Text = "Total Cargas"
        '
        'TxtTotalCargas
        '
        Me.TxtTotalCargas.Location = New System.Drawing.Point(683, 319)
        Me.TxtTotalCargas.Name = "TxtTotalCargas"
        Me.TxtTotalCargas.Size = New System.Drawing.Size(100, 20)
        Me.TxtTotalCargas.TabIndex = 547
        '
        'PanelTramoAsigna
        '
        Me.PanelTramoAsigna.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelTramoAsigna.Controls.Add(Me.ComboTramoAsigFam)
        Me.PanelTramoAsigna.Controls.Add(Me.Label87)
        Me.PanelTramoAsigna.Location = New System.Drawing.Point(172, 10)
        Me.PanelTramoAsigna.Name = "PanelTramoAsigna"
        Me.PanelTramoAsigna.Size = New System.Drawing.Size(200, 31)
        Me.PanelTramoAsigna.TabIndex = 546
        '
        'ComboTramoAsigFam
        '
        Me.ComboTramoAsigFam.FormattingEnabled = True
        Me.ComboTramoAsigFam.Location = New System.Drawing.Point(139, 4)
        Me.ComboTramoAsigFam.Name = "ComboTramoAsigFam"
        Me.ComboTramoAsigFam.Size = New System.Drawing.Size(51, 21)
        Me.ComboTramoAsigFam.TabIndex = 110
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(3, 7)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(130, 13)
        Me.Label87.TabIndex = 546
        Me.Label87.Text = "Tramo Asignación Familiar"
        '
        'PanelAsignacionFam
        '
        Me.PanelAsignacionFam.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelAsignacionFam.Controls.Add(Me.btnimpcarga)
        Me.PanelAsignacionFam.Controls.Add(Me.ButtonEliminarCarga)
        Me.PanelAsignacionFam.Controls.Add(Me.ButtonEditarCarga)
        Me.PanelAsignacionFam.Controls.Add(Me.ButtonNuevaCarga)
        Me.PanelAsignacionFam.Location = New System.Drawing.Point(804, 47)
        Me.PanelAsignacionFam.Name = "PanelAsignacionFam"
        Me.PanelAsignacionFam.Size = New System.Drawing.Size(100, 257)
        Me.PanelAsignacionFam.TabIndex = 543
        '
        'btnimpcarga
        '
        Me.btnimpcarga.Location = New System.Drawing.Point(10, 99)
        Me.btnimpcarga.Name = "btnimpcarga"
        Me.btnimpcarga.Size = New System.Drawing.Size(64, 20)
        Me.btnimpcarga.TabIndex = 136
        Me.btnimpcarga.Text = "Importar"
        Me.btnimpcarga.UseVisualStyleBackColor = True
        '
        'ButtonEliminarCarga
        '
        Me.ButtonEliminarCarga.Location = New System.Drawing.Point(10, 73)
        Me.ButtonEliminarCarga.Name = "ButtonEliminarCarga"
        Me.ButtonEliminarCarga.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEliminarCarga.TabIndex = 116
        Me.ButtonEliminarCarga.Text = "Eliminar"
        Me.ButtonEliminarCarga.UseVisualStyleBackColor = True
        '
        'ButtonEditarCarga
        '
        Me.ButtonEditarCarga.Location = New System.Drawing.Point(10, 47)
        Me.ButtonEditarCarga.Name = "ButtonEditarCarga"
        Me.ButtonEditarCarga.Size = New System.Drawing.Size(64, 20)
        Me.ButtonEditarCarga.TabIndex = 114
        Me.ButtonEditarCarga.Text = "Editar"
        Me.ButtonEditarCarga.UseVisualStyleBackColor = True
        '
        'ButtonNuevaCarga
        '
        Me.ButtonNuevaCarga.Location = New System.Drawing.Point(10, 21)
        Me.ButtonNuevaCarga.Name = "ButtonNuevaCarga"
        Me.ButtonNuevaCarga.Size = New System.Drawing.Size(64, 20)
        Me.ButtonNuevaCarga.TabIndex = 112
        Me.ButtonNuevaCarga.Text = "Nuevo"
        Me.ButtonNuevaCarga.UseVisualStyleBackColor = True
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.Location = New System.Drawing.Point(8, 14)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(135, 16)
        Me.Label79.TabIndex = 542
        Me.Label79.Text = "Cargas Familiares"
        '
        'DVDcargas
        '
        Me.DVDcargas.AllowUserToAddRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DVDcargas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DVDcargas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DVDcargas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.FNacimiento, Me.VigenciaDesde, Me.VigenciaHasta, Me.Nombre, Me.Sexo, Me.Vinculo, Me.Tipocarga, Me.IdCarga})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DVDcargas.DefaultCellStyle = DataGridViewCellStyle2
        Me.DVDcargas.Location = New System.Drawing.Point(3, 47)
        Me.DVDcargas.Name = "DVDcargas"
        Me.DVDcargas.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DVDcargas.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DVDcargas.RowHeadersWidth = 21
        Me.DVDcargas.Size = New System.Drawing.Size(795, 257)
        Me.DVDcargas.TabIndex = 472
        '
        'FNacimiento
        '
        Me.FNacimiento.DataPropertyName = "FNacimiento"
        Me.FNacimiento.HeaderText = "F.Nacimiento"
        Me.FNacimiento.Name = "FNacimiento"
        Me.FNacimiento.ReadOnly = True
        Me.FNacimiento.Width = 80
        '
        'VigenciaDesde
        '
        Me.VigenciaDesde.DataPropertyName = "VigenciaDesde"
        Me.VigenciaDesde.HeaderText = "Vigencia Desde"
        Me.VigenciaDesde.Name = "VigenciaDesde"
        Me.VigenciaDesde.ReadOnly = True
        Me.VigenciaDesde.Width = 80
        '
        'VigenciaHasta
        '
        Me.VigenciaHasta.DataPropertyName = "VigenciaHasta"
        Me.VigenciaHasta.HeaderText = "Vigencia Hasta"
        Me.VigenciaHasta.Name = "VigenciaHasta"
        Me.VigenciaHasta.ReadOnly = True
        Me.VigenciaHasta.Width = 80
        '
        'Nombre
        '
        Me.Nombre.DataPropertyName = "Nombre"
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        Me.Nombre.Width = 300
        '
        'Sexo
        '
        Me.Sexo.DataPropertyName = "Sexo"
        Me.Sexo.HeaderText = "Sexo"
        Me.Sexo.Name = "Sexo"
        Me.Sexo.ReadOnly = True
        Me.Sexo.Width = 60
        '
        'Vinculo
        '
        Me.Vinculo.DataPropertyName = "Vinculo"
        Me.Vinculo.HeaderText = "Vinculo"
        Me.Vinculo.Name = "Vinculo"
        Me.Vinculo.ReadOnly = True
        Me.Vinculo.Width = 60
        '
        'Tipocarga
        '
        Me.Tipocarga.DataPropertyName = "Tipocarga"
        Me.Tipocarga.HeaderText = "Tipocarga"
        Me.Tipocarga.Name = "Tipocarga"
        Me.Tipocarga.ReadOnly = True
        '
        'IdCarga
        '
        Me.IdCarga.DataPropertyName = "IdCarga"
        Me.IdCarga.HeaderText = "IdCarga"
        Me.IdCarga.Name = "IdCarga"
        Me.IdCarga.ReadOnly = True
        Me.IdCarga.Visible = False
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label103)
        Me.TabPage3.Controls.Add(Me.Label13)
        Me.TabPage3.Controls.Add(Me.PanelContratos)
        Me.TabPage3.Controls.Add(Me.DGVContrato)
        Me.TabPage3.Controls.Add(Me.PanelContrato)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(1243, 559)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Contratos"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.Location = New System.Drawing.Point(249, 175)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(0, 13)
        Me.Label103.TabIndex = 548
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(8, 6)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(257, 16)
        Me.Label13.TabIndex = 547
        Me.Label13.Text = "Contratos, Renovaciones y Finiquito"
        '
        'PanelContratos
        '
        Me.PanelContratos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelContratos.Controls.Add(Me.ComboTipoSueldo)
        Me.PanelContratos.Controls.Add(Me.lblTipoSueldo)
        Me.PanelContratos.Controls.Add(Me.ComboTipoPlazoFijo)
        Me.PanelContratos.Controls.Add(Me.txtAnos1Cot)
        Me.PanelContratos.Controls.Add(Me.Label128)
        Me.PanelContratos.Controls.Add(Me.Label98)
        Me.PanelContratos.Controls.Add(Me.DTPFecha1Cot)
        Me.PanelContratos.Controls.Add(Me.TxtAnosServ)
        Me.PanelContratos.Controls.Add(Me.ComboContratoAdicional)
        Me.PanelContratos.Controls.Add(Me.DTPFTermContrato)
        Me.PanelContratos.Controls.Add(Me.Label85)
        Me.PanelContratos.Controls.Add(Me.Label11)
        Me.PanelContratos.Controls.Add(Me.ComboTipoPlazoContrato)
        Me.PanelContratos.Controls.Add(Me.DTPFInicioContra)
        Me.PanelContratos.Controls.Add(Me.Label14)
        Me.PanelContratos.Controls.Add(Me.DTPFContratoVig)
        Me.PanelContratos.Controls.Add(Me.Label166)
        Me.PanelContratos.Controls.Add(Me.Label104)
        Me.PanelContratos.Controls.Add(Me.Label12)
        Me.PanelContratos.Controls.Add(Me.Label10)
        Me.PanelContratos.Controls.Add(Me.DTPFIngreso)
        Me.PanelContratos.Location = New System.Drawing.Point(8, 34)
        Me.PanelContratos.Name = "PanelContratos"
        Me.PanelContratos.Size = New System.Drawing.Size(786, 138)
        Me.PanelContratos.TabIndex = 540
        '
        'ComboTipoSueldo
        '
        Me.ComboTipoSueldo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboTipoSueldo.FormattingEnabled = True
        Me.ComboTipoSueldo.Location = New System.Drawing.Point(415, 61)
        Me.ComboTipoSueldo.Name = "ComboTipoSueldo"
        Me.ComboTipoSueldo.Size = New System.Drawing.Size(94, 21)
        Me.ComboTipoSueldo.TabIndex = 571
        Me.ComboTipoSueldo.Visible = False
        '
        'lblTipoSueldo
        '
        Me.lblTipoSueldo.AutoSize = True
        Me.lblTipoSueldo.Location = New System.Drawing.Point(268, 64)
        Me.lblTipoSueldo.Name = "lblTipoSueldo"
        Me.lblTipoSueldo.Size = New System.Drawing.Size(64, 13)
        Me.lblTipoSueldo.TabIndex = 572
        Me.lblTipoSueldo.Text = "Tipo Sueldo"
        Me.lblTipoSueldo.Visible = False
        '
        'ComboTipoPlazoFijo
        '
        Me.ComboTipoPlazoFijo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboTipoPlazoFijo.FormattingEnabled = True
        Me.ComboTipoPlazoFijo.Location = New System.Drawing.Point(536, 10)
        Me.ComboTipoPlazoFijo.Name = "ComboTipoPlazoFijo"
        Me.ComboTipoPlazoFijo.Size = New System.Drawing.Size(127, 21)
        Me.ComboTipoPlazoFijo.TabIndex = 570
        Me.ComboTipoPlazoFijo.Visible = False
        '
        'txtAnos1Cot
        '
        Me.txtAnos1Cot.Enabled = False
        Me.txtAnos1Cot.Location = New System.Drawing.Point(658, 64)
        Me.txtAnos1Cot.MaxLength = 30
        Me.txtAnos1Cot.Name = "txtAnos1Cot"
        Me.txtAnos1Cot.ReadOnly = True
        Me.txtAnos1Cot.Size = New System.Drawing.Size(55, 20)
        Me.txtAnos1Cot.TabIndex = 569
        '
        'Label128
        '
        Me.Label128.AutoSize = True
        Me.Label128.Location = New System.Drawing.Point(533, 67)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(98, 13)
        Me.Label128.TabIndex = 568
        Me.Label128.Text = "Años desde 1º Cot."
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Location = New System.Drawing.Point(9, 91)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(125, 13)
        Me.Label98.TabIndex = 566
        Me.Label98.Text = "Fecha 1º Cotización AFC"
        '
        'DTPFecha1Cot
        '
        Me.DTPFecha1Cot.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFecha1Cot.Location = New System.Drawing.Point(159, 88)
        Me.DTPFecha1Cot.Name = "DTPFecha1Cot"
        Me.DTPFecha1Cot.Size = New System.Drawing.Size(94, 20)
        Me.DTPFecha1Cot.TabIndex = 567
        '
        'TxtAnosServ
        '
        Me.TxtAnosServ.Enabled = False
        Me.TxtAnosServ.Location = New System.Drawing.Point(658, 37)
        Me.TxtAnosServ.MaxLength = 30
        Me.TxtAnosServ.Name = "TxtAnosServ"
        Me.TxtAnosServ.ReadOnly = True
        Me.TxtAnosServ.Size = New System.Drawing.Size(55, 20)
        Me.TxtAnosServ.TabIndex = 565
        '
        'ComboContratoAdicional
        '
        Me.ComboContratoAdicional.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboContratoAdicional.FormattingEnabled = True
        Me.ComboContratoAdicional.Location = New System.Drawing.Point(415, 61)
        Me.ComboContratoAdicional.Name = "ComboContratoAdicional"
        Me.ComboContratoAdicional.Size = New System.Drawing.Size(94, 21)
        Me.ComboContratoAdicional.TabIndex = 120
        Me.ComboContratoAdicional.Visible = False
        '
        'DTPFTermContrato
        '
        Me.DTPFTermContrato.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFTermContrato.Location = New System.Drawing.Point(415, 35)
        Me.DTPFTermContrato.Name = "DTPFTermContrato"
        Me.DTPFTermContrato.Size = New System.Drawing.Size(95, 20)
        Me.DTPFTermContrato.TabIndex = 555
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(268, 64)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(93, 13)
        Me.Label85.TabIndex = 564
        Me.Label85.Text = "Contrato Adicional"
        Me.Label85.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(266, 40)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(141, 13)
        Me.Label11.TabIndex = 554
        Me.Label11.Text = "Fecha Vencimiento Contrato"
        '
        'ComboTipoPlazoContrato
        '
        Me.ComboTipoPlazoContrato.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboTipoPlazoContrato.FormattingEnabled = True
        Me.ComboTipoPlazoContrato.Location = New System.Drawing.Point(415, 10)
        Me.ComboTipoPlazoContrato.Name = "ComboTipoPlazoContrato"
        Me.ComboTipoPlazoContrato.Size = New System.Drawing.Size(115, 21)
        Me.ComboTipoPlazoContrato.TabIndex = 126
        '
        'DTPFInicioContra
        '
        Me.DTPFInicioContra.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFInicioContra.Location = New System.Drawing.Point(160, 10)
        Me.DTPFInicioContra.Name = "DTPFInicioContra"
        Me.DTPFInicioContra.Size = New System.Drawing.Size(91, 20)
        Me.DTPFInicioContra.TabIndex = 551
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(9, 13)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(126, 13)
        Me.Label14.TabIndex = 550
        Me.Label14.Text = "Fecha Inicio 1er Contrato"
        '
        'DTPFContratoVig
        '
        Me.DTPFContratoVig.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFContratoVig.Location = New System.Drawing.Point(160, 35)
        Me.DTPFContratoVig.Name = "DTPFContratoVig"
        Me.DTPFContratoVig.Size = New System.Drawing.Size(91, 20)
        Me.DTPFContratoVig.TabIndex = 549
        '
        'Label166
        '
        Me.Label166.AutoSize = True
        Me.Label166.Location = New System.Drawing.Point(533, 40)
        Me.Label166.Name = "Label166"
        Me.Label166.Size = New System.Drawing.Size(85, 13)
        Me.Label166.TabIndex = 556
        Me.Label166.Text = "Años de servicio"
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Location = New System.Drawing.Point(266, 13)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(117, 13)
        Me.Label104.TabIndex = 556
        Me.Label104.Text = "Tipo Plazo del Contrato"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(9, 39)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(147, 13)
        Me.Label12.TabIndex = 548
        Me.Label12.Text = "Fecha Inicio Contrato Vigente"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(9, 64)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(71, 13)
        Me.Label10.TabIndex = 546
        Me.Label10.Text = "Ficha Ingreso"
        '
        'DTPFIngreso
        '
        Me.DTPFIngreso.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPFIngreso.Location = New System.Drawing.Point(159, 61)
        Me.DTPFIngreso.Name = "DTPFIngreso"
        Me.DTPFIngreso.Size = New System.Drawing.Size(94, 20)
        Me.DTPFIngreso.TabIndex = 547
        '
        'DGVContrato
        '
        Me.DGVContrato.AllowUserToAddRows = False
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVContrato.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DGVContrato.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVContrato.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdContrato, Me.Nficha, Me.Fecha, Me.TipoContrato, Me.Descripcion})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVContrato.DefaultCellStyle = DataGridViewCellStyle5
        Me.DGVContrato.Location = New System.Drawing.Point(10, 179)
        Me.DGVContrato.Name = "DGVContrato"
        Me.DGVContrato.ReadOnly = True
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVContrato.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DGVContrato.RowHeadersWidth = 21
        Me.DGVContrato.Size = New System.Drawing.Size(679, 215)
        Me.DGVContrato.TabIndex = 471
        '
        'IdContrato
        '
        Me.IdContrato.DataPropertyName = "IdContrato"
        Me.IdContrato.HeaderText = "IdContrato"
        Me.IdContrato.Name = "IdContrato"
        Me.IdContrato.ReadOnly = True
        '
        'Nficha
        '
        Me.Nficha.DataPropertyName = "Nficha"
        Me.Nficha.HeaderText = "Nficha"
        Me.Nficha.Name = "Nficha"
        Me.Nficha.ReadOnly = True
        Me.Nficha.Visible = False
        '
        'Fecha
        '
        Me.Fecha.DataPropertyName = "Fecha"
        Me.Fecha.HeaderText = "Fecha"
        Me.Fecha.Name = "Fecha"
        Me.Fecha.ReadOnly = True
        '
        'TipoContrato
        '
        Me.TipoContrato.DataPropertyName = "TipoContrato"
        Me.TipoContrato.HeaderText = "TipoContrato"
        Me.TipoContrato.Name = "TipoContrato"
        Me.TipoContrato.ReadOnly = True
        Me.TipoContrato.Width = 150
        '
        'Descripcion
        '
        Me.Descripcion.DataPropertyName = "Descripcion"
        Me.Descripcion.HeaderText = "Descripcion"
        Me.Descripcion.Name = "Descripcion"
        Me.Descripcion.ReadOnly = True
        Me.Descripcion.Width = 300
        '
        'PanelContrato
        '
        Me.PanelContrato.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelContrato.Controls.Add(Me.btn_impcontrato)
        Me.PanelContrato.Controls.Add(Me.ButtonContratoBorrar)
        Me.PanelContrato.Controls.Add(Me.ButtonContratoEditar)
        Me.PanelContrato.Controls.Add(Me.ButtonContratoNuevo)
        Me.PanelContrato.Location = New System.Drawing.Point(695, 178)
        Me.PanelContrato.Name = "PanelContrato"
        Me.PanelContrato.Size = New System.Drawing.Size(100, 215)
        Me.PanelContrato.TabIndex = 472
        '
        'btn_impcontrato
        '
        Me.btn_impcontrato.Location = New System.Drawing.Point(12, 91)
        Me.btn_impcontrato.Name = "btn_impcontrato"
        Me.btn_impcontrato.Size = New System.Drawing.Size(64, 20)
        Me.btn_impcontrato.TabIndex = 135
        Me.btn_impcontrato.Text = "Importar"
        Me.btn_impcontrato.UseVisualStyleBackColor = True
        '
        'ButtonContratoBorrar
        '
        Me.ButtonContratoBorrar.Location = New System.Drawing.Point(12, 65)
        Me.ButtonContratoBorrar.Name = "ButtonContratoBorrar"
        Me.ButtonContratoBorrar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonContratoBorrar.TabIndex = 134
        Me.ButtonContratoBorrar.Text = "Eliminar"
        Me.ButtonContratoBorrar.UseVisualStyleBackColor = True
        '
        'ButtonContratoEditar
        '
        Me.ButtonContratoEditar.Location = New System.Drawing.Point(12, 39)
        Me.ButtonContratoEditar.Name = "ButtonContratoEditar"
        Me.ButtonContratoEditar.Size = New System.Drawing.Size(64, 20)
        Me.ButtonContratoEditar.TabIndex = 132
        Me.ButtonContratoEditar.Text = "Editar"
        Me.ButtonContratoEditar.UseVisualStyleBackColor = True
        '
        'ButtonContratoNuevo
        '
        Me.ButtonContratoNuevo.Location = New System.Drawing.Point(12, 13)
        Me.ButtonContratoNuevo.Name = "ButtonContratoNuevo"
        Me.ButtonContratoNuevo.Size = New System.Drawing.Size(64, 20)
        Me.ButtonContratoNuevo.TabIndex = 130
        Me.ButtonContratoNuevo.Text = "Nuevo"
        Me.ButtonContratoNuevo.UseVisualStyleBackColor = True
        '
        'TabPage14
        '
        Me.TabPage14.Controls.Add(Me.PanelNuevoPrestamo)
        Me.TabPage14.Controls.Add(Me.Label154)
        Me.TabPage14.Controls.Add(Me.DGVPrestamos)
        Me.TabPage14.Controls.Add(Me.PanelPrestamo)
        Me.TabPage14.Location = New System.Drawing.Point(4, 22)
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage14.Size = New System.Drawing.Size(1243, 559)
        Me.TabPage14.TabIndex = 16
        Me.TabPage14.Text = "Prestamos"
        Me.TabPage14.UseVisualStyleBackColor = True
    End Sub

End Class
