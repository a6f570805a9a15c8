' Sets which fields of the employee record form can be edited or seen, according to the country
' and a mode number, and loads the CodINE combo from the database. Activa_Campos reads
' VELTEVIK_Pais and passes the mode to Activa_PE for Peru or to Activa_CL for any other value;
' both take 1 (marked Abierto), 2 for editing and 3 for viewing. The Nuevo, Editar and Eliminar
' buttons are gated by Valida_Usuario and by VELTEVIK_EstadoPeriodoRem, while several sub-panels
' follow the Checked state their checkboxes hold at the moment of the call. Option Compare Text
' makes the "Peru" and "Cerrado" comparisons ignore letter case. Cargar_CodINE calls
' Abre_Coneccion, fills a DataSet through the shared Conn, binds it to ComboCodINE and then calls
' Cierra_Coneccion.
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class FormERemFicha
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This fills ComboCodINE from TORVEREX_codINE_Editar for the current client and company, with a
    ''' blank entry first.
    ''' </summary>
    Private Sub Cargar_CodINE()
        Dim Rp_Fichas As SqlDataAdapter
        Dim St_Fichas As String
        Dim Ds_Fichas As New DataSet
        Dim Fila As DataRow

        ' The procedure runs as command text with named parameters, so the client and company
        ' values travel as parameter values and are not spliced into the SQL string.
        St_Fichas = "exec TORVEREX_codINE_Editar @Cliente, @Empresa"
        Abre_Coneccion(False)

        Rp_Fichas = New SqlDataAdapter(St_Fichas, Conn)
        ' If(…, String.Empty) sends an empty string when the value is Nothing, because a parameter
        ' added with a Nothing value is treated as not supplied and the command fails.
        Rp_Fichas.SelectCommand.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, String.Empty))
        Rp_Fichas.SelectCommand.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, String.Empty))
        ' Fill creates the CodINE table from the procedure's result set. The lines below expect
        ' columns named concepto and numero, and assigning a column that is missing throws. An
        ' exception here leaves the method before Cierra_Coneccion runs.
        Rp_Fichas.Fill(Ds_Fichas, "CodINE")

        ' A blank row goes in at position 0 so the combo's first item is empty, with value 0. For
        ' example, a procedure returning two rows gives three items, with the blank one on top.
        Fila = Ds_Fichas.Tables("CodINE").NewRow
        Fila("concepto") = ""
        Fila("numero") = 0
        Ds_Fichas.Tables("CodINE").Rows.InsertAt(Fila, 0)
        ' DisplayMember and ValueMember are set before DataSource, so the combo binds once with
        ' the right columns instead of first showing each row's default text.
        ComboCodINE.DisplayMember = "concepto"
        ComboCodINE.ValueMember = "numero"
        ComboCodINE.DataSource = Ds_Fichas.Tables("CodINE")
        ' Selecting value 0 picks the blank row inserted above, so the combo starts with no
        ' concept chosen.
        ComboCodINE.SelectedValue = 0

        ' The combo keeps the DataSet after the connection closes, because Fill has already read
        ' every row into memory.
        Cierra_Coneccion()
    End Sub

    ''' <summary>
    ''' Only the text Peru, in any letter case, picks Activa_PE; an empty or any other VELTEVIK_Pais
    ''' falls to Activa_CL. For an n other than 1, 2 or 3, Activa_CL changes nothing, while
    ''' Activa_PE still runs the lines that come before its mode check.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)

        If VELTEVIK_Pais = "Peru" Then
            Activa_PE(n)

        Else

            Activa_CL(n)

        End If

    End Sub
    ''' <summary>
    ''' CbbRegConstruccion, ComboAsignacion and their labels are hidden in every mode. Mode 1 opens
    ''' the identifying fields and most panels, mode 2 locks RUT, name and ficha number but opens
    ''' the rest, and mode 3 disables all input. Nothing here resets the captions, visibility or tab
    ''' pages that Activa_PE changes.
    ''' </summary>
    Private Sub Activa_CL(ByVal n As Integer)
        If n = 1 Then
            '   Status = Abierto
            ComboCodINE.Enabled = True
            CbbRegConstruccion.Visible = False
            Label129.Visible = False
            ComboAsignacion.Visible = False
            Label27.Visible = False
            ' The four checkboxes are enabled, but PanelAFP, PanelINP, PanelIsapre1 and PanelCaja
            ' are disabled further down whatever the boxes hold. In mode 1 nothing here ties a
            ' checkbox to its panel.
            CheckBoxCINP.Enabled = True
            CheckBoxCAFP.Enabled = True
            CheckBoxCIsapre.Enabled = True
            CheckBoxCCajaComp.Enabled = True

            ' RUT, name and ficha number can be typed only in mode 1; modes 2 and 3 disable them.
            TxtRut.Enabled = True
            TxtNombre.Enabled = True
            TxtNficha.Enabled = True
            PanelRut.Enabled = True

            PanelCabeza.Enabled = True
            Panelprevision.Enabled = True
            PanelPersonal.Enabled = True
            PanelAsignacionFam.Enabled = False
            PanelTramoAsigna.Enabled = True
            PanelPersonal2.Enabled = True

            PanelPersonal1.Enabled = True
            PanelAPVBotones.Enabled = True
            PanelFPago.Enabled = True
            PanelFPago2.Enabled = True
            PanelPago3.Enabled = True
            PanelPago4.Enabled = True

            PanelAFP.Enabled = False
            pnlvolafpnafp.Enabled = True
            PanelINP.Enabled = False
            PanelIsapre1.Enabled = False
            PanelCaja.Enabled = False
            PanelApv.Enabled = True
            PanelPuestoP.Enabled = True
            PanelApvc.Enabled = True
            PanelVacaBoton.Enabled = False
            PanelVacaCabeza.Enabled = True
            PanelCentraliza.Enabled = True
            PanelContrato.Enabled = False
            PanelPrestamo.Enabled = False
            PanelSubsidio.Enabled = True
            PanelContratos.Enabled = True
            PanelRentas.Enabled = True

            ' Mode 1 offers only saving and importing. Nuevo, Editar and Eliminar stay off
            ' whatever the user's permissions are.
            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = False
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = False
            ButtonImportarDatos.Enabled = True

            tabFiniquito.Enabled = False
            PanelLicencia.Enabled = False

            PboxFotoEmpleado.Enabled = True
            btnCargarImagen.Enabled = True

        ElseIf n = 2 Then

            ' Editar
            ComboCodINE.Enabled = True
            CbbRegConstruccion.Visible = False
            Label129.Visible = False
            ComboAsignacion.Visible = False
            Label27.Visible = False
            CheckBoxCINP.Enabled = True
            CheckBoxCAFP.Enabled = True
            CheckBoxCCajaComp.Enabled = True
            CheckBoxCIsapre.Enabled = True

            ' Only modes 2 and 3 set chk_tratero and Cheqfiniquito, so after a mode 1 call they
            ' keep the Enabled state the previous call left.
            chk_tratero.Enabled = True

            TxtRut.Enabled = False
            TxtNombre.Enabled = False
            TxtNficha.Enabled = False
            PanelCabeza.Enabled = True
            PanelRut.Enabled = True
            Panelprevision.Enabled = True
            PanelAsignacionFam.Enabled = True
            PanelTramoAsigna.Enabled = True

            PanelPersonal.Enabled = True
            PanelPersonal2.Enabled = True
            PanelPersonal1.Enabled = True
            PanelFPago.Enabled = True
            PanelFPago2.Enabled = True
            PanelPago3.Enabled = True
            PanelPago4.Enabled = True


            PanelAPVBotones.Enabled = True
            PanelApv.Enabled = True
            PanelPuestoP.Enabled = True
            PanelCentraliza.Enabled = True
            PanelApvc.Enabled = True
            PanelSubsidio.Enabled = True
            PanelContrato.Enabled = True
            PanelContratos.Enabled = True
            PanelPrestamo.Enabled = True
            PanelRentas.Enabled = True

            tabFiniquito.Enabled = True

            Cheqfiniquito.Enabled = True

            ButtonGrabar.Enabled = True
            ' Nuevo is off when the period is Cerrado or when Valida_Usuario("L10", 2) is false.
            ' Or does not short-circuit, so Valida_Usuario runs even for a closed period. Example:
            ' with the period Cerrado and permission granted, True Or False is True and IIf gives
            ' False. With an open period and permission granted, False Or False gives True.
            ButtonNuevo.Enabled = IIf(VELTEVIK_EstadoPeriodoRem = "Cerrado" Or Not Valida_Usuario("L10", 2), False, True)
            ButtonEditar.Enabled = False
            ' Eliminar depends on Valida_Usuario("L10", 4) alone, so unlike Nuevo it stays
            ' available in a Cerrado period.
            ButtonEliminar.Enabled = Valida_Usuario("L10", 4)
            ButtonImportarDatos.Enabled = False
            PanelVacaBoton.Enabled = True
            PanelVacaCabeza.Enabled = True

            PanelAFP.Enabled = True
            pnlvolafpnafp.Enabled = True

            ' From here the INP, Isapre and Caja panels follow their checkboxes as they stand when
            ' this runs. A checkbox changed later is not picked up by this method until it is
            ' called again.
            If CheckBoxCINP.Checked = True Then


                PanelINP.Enabled = True
            Else
                PanelINP.Enabled = False
            End If

            If CheckBoxCIsapre.Checked = True Then
                PanelIsapre1.Enabled = True

            Else
                PanelIsapre1.Enabled = False
            End If


            If CheckBoxCCajaComp.Checked = True Then
                PanelCaja.Enabled = True

            Else
                PanelCaja.Enabled = False
            End If

            ' chk_tratero works the other way round: when checked, it disables PanelCentraliza.
            ' This overrides the unconditional True set earlier in this block.
            If chk_tratero.Checked = True Then

                PanelCentraliza.Enabled = False
            Else

                PanelCentraliza.Enabled = True
            End If

            ' One checkbox drives both finiquito panels, so the header and detail panels are
            ' always enabled or disabled together.
            If Cheqfiniquito.Checked = True Then

                PanelFiniquitoCabeza.Enabled = True
                PanelFiniquitoDetalle.Enabled = True

            Else
                PanelFiniquitoCabeza.Enabled = False
                PanelFiniquitoDetalle.Enabled = False
            End If
            PanelLicencia.Enabled = True
            PboxFotoEmpleado.Enabled = True
            btnCargarImagen.Enabled = True

            ' deshablitado por ahora
            txtCURP.Enabled = False

        ElseIf n = 3 Then


            ' Ver
            ComboCodINE.Enabled = False
            CbbRegConstruccion.Visible = False
            Label129.Visible = False
            ComboAsignacion.Visible = False
            Label27.Visible = False
            CheckBoxCINP.Enabled = False
            CheckBoxCAFP.Enabled = False
            CheckBoxCCajaComp.Enabled = False
            CheckBoxCIsapre.Enabled = False
            chk_tratero.Enabled = False
            TxtRut.Enabled = False
            TxtNombre.Enabled = False
            TxtNficha.Enabled = False
            PanelCabeza.Enabled = False
            PanelRut.Enabled = False
            PanelTramoAsigna.Enabled = False
            PanelAsignacionFam.Enabled = False
            Panelprevision.Enabled = False
            PanelPersonal.Enabled = False
            PanelPuestoP.Enabled = False
            PanelPersonal2.Enabled = False
            PanelPersonal1.Enabled = False
            PanelApv.Enabled = False
            PanelApvc.Enabled = False
            PanelFPago.Enabled = False
            PanelFPago2.Enabled = False
            PanelPago3.Enabled = False
            PanelSubsidio.Enabled = False
            PanelPago4.Enabled = False
            PanelAFP.Enabled = False
            pnlvolafpnafp.Enabled = False
            PanelINP.Enabled = False
            PanelIsapre1.Enabled = False
            PanelCaja.Enabled = False
            PanelAPVBotones.Enabled = False
            PanelContrato.Enabled = False
            PanelPrestamo.Enabled = False
            PanelContratos.Enabled = False
            PanelCentraliza.Enabled = False
            ButtonGrabar.Enabled = False
            PanelRentas.Enabled = False
            ButtonImportarDatos.Enabled = False
            PanelVacaBoton.Enabled = False
            PanelVacaCabeza.Enabled = False
            ButtonNuevo.Enabled = IIf(VELTEVIK_EstadoPeriodoRem = "Cerrado" Or Not Valida_Usuario("L10", 2), False, True)
            ' Editar is enabled only in this mode, and only when Valida_Usuario("L10", 3) returns
            ' true. The second argument differs per button: 2 for Nuevo, 3 for Editar, 4 for
            ' Eliminar.
            ButtonEditar.Enabled = Valida_Usuario("L10", 3)
            ButtonEliminar.Enabled = Valida_Usuario("L10", 4)
            tabFiniquito.Enabled = False
            PanelLicencia.Enabled = False
            ComboAsignacion.Enabled = False
            Label27.Enabled = False
            PboxFotoEmpleado.Enabled = False
            btnCargarImagen.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Relabels the Isapre section as EPS, takes several tab pages off the form, and hides or
    ''' disables the Ley18566, Caja and vacation-date fields. Its three modes otherwise follow the
    ''' same open, edit and view pattern as Activa_CL.
    ''' </summary>
    Private Sub Activa_PE(ByVal n As Integer)

        ' ComboCodINE is enabled for every n, including mode 3, whereas Activa_CL disables it when
        ' viewing.
        ComboCodINE.Enabled = True

        ' PanelVacaCabeza is hidden for every n, but mode 1 shows it again below, so it stays
        ' visible only after a mode 1 call.
        PanelVacaCabeza.Visible = False
        Label31.Visible = True

        ' Mode 1 mostly sets Visible rather than Enabled on the panels, so they keep whatever
        ' Enabled state an earlier call gave them.
        If n = 1 Then
            '   Status = Abierto
            CbbRegConstruccion.Visible = True
            CbbRegConstruccion.Enabled = True
            Label129.Visible = True
            Label129.Enabled = True

            ComboAsignacion.Visible = True
            Label27.Visible = True
            Label27.Enabled = True

            CheckBoxCIsapre.Enabled = True
            CheckBoxCCajaComp.Enabled = True

            TxtRut.Enabled = True
            TxtNombre.Enabled = True
            TxtNficha.Enabled = True
            PanelRut.Enabled = True

            PanelCabeza.Enabled = True
            Panelprevision.Enabled = True
            PanelPersonal.Enabled = True
            PanelAsignacionFam.Enabled = False
            PanelTramoAsigna.Enabled = True
            PanelPersonal2.Enabled = True

            PanelPersonal1.Enabled = True
            PanelAPVBotones.Enabled = True
            PanelFPago.Enabled = True
            PanelFPago2.Enabled = True
            PanelPago3.Enabled = True
            PanelPago4.Enabled = True

            PanelAFP.Enabled = False
            ' pnlvolafpnafp is enabled here but hidden later in this block, so it is not shown in
            ' mode 1.
            pnlvolafpnafp.Enabled = True
            PanelINP.Visible = True

            PanelCaja.Visible = False
            PanelApv.Visible = True
            PanelPuestoP.Visible = True
            PanelApvc.Visible = True
            PanelVacaBoton.Visible = True

            PanelVacaCabeza.Visible = True
            PanelCentraliza.Visible = True
            PanelContrato.Visible = True
            PanelPrestamo.Visible = True

            PanelSubsidio.Visible = True
            PanelContratos.Visible = True
            PanelRentas.Visible = True

            ' ButtonGrabar and ButtonImportarDatos are only made visible here. Their Enabled state
            ' is whatever the last call set; for example, after mode 3 the save button is still
            ' disabled.
            ButtonGrabar.Visible = True
            ButtonNuevo.Enabled = False
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = False
            ButtonImportarDatos.Visible = True

            tabFiniquito.Visible = False
            PanelLicencia.Visible = True

            Label18.Enabled = False ' PREVISION
            Panelprevision.Visible = False

            CheckBoxCCajaComp.Visible = False ' caja
            PanelCaja.Visible = False

            ' The AFP and INP checkboxes lock each other. A checked AFP disables the INP box, and
            ' a checked INP disables the AFP box. For example, with AFP checked and INP clear,
            ' CheckBoxCINP is off and CheckBoxCAFP is on; with both checked, both end up disabled.
            If CheckBoxCAFP.Checked = True Then
                CheckBoxCINP.Enabled = False
            Else
                CheckBoxCINP.Enabled = True

            End If

            If CheckBoxCINP.Checked = True Then
                CheckBoxCAFP.Enabled = False
            Else
                CheckBoxCAFP.Enabled = True

            End If

            ' Mode 1 hides these Ley18566 and vacation fields, while mode 2 only disables them.
            ' Mode 3 disables them all and also hides the Ley18566 ones.
            Label68.Visible = False
            Panel1.Visible = False
            TxtPesosLey18566.Visible = False
            CheckBoxCLey18566.Visible = False
            TxtPorcLey18566.Visible = False
            Label157.Visible = False
            TxtdiasOEmp.Visible = False
            Label73.Visible = False
            DtpFIVaca.Visible = False
            Label75.Visible = False
            DtpVacProg.Visible = False
            Label74.Visible = False
            TxtDiasCorridoVaca.Visible = False

            ' Setting Parent to Nothing takes each page out of its TabControl. Nothing in this
            ' file puts the pages back, so a later Activa_CL call leaves them off the form.
            ' Repeating this on a page that is already detached leaves it detached.
            TabPage8.Parent = Nothing
            tabFiniquito.Parent = Nothing
            TabPage9.Parent = Nothing
            TabPage7.Parent = Nothing
            TabPage10.Parent = Nothing
            TabPage11.Parent = Nothing

            pnlvolafpnafp.Visible = False

            ''''AJUSTE TEXTOS

            CheckBoxCIsapre.Text = "Entidad Prestadora de Salud"
            ' These captions are rewritten on every mode 1 or 3 call. Activa_CL never resets any
            ' Text, so the form keeps these captions afterwards.
            Label49.Text = "EPS"

            Label39.Visible = False
            TxtCodIsapre.Visible = False

            Label38.Visible = False
            TxtCodIsaprePrev.Visible = False

            TxtPesosIsapre.Visible = False
            TxtUFIsapre.Visible = False

            Label51.Visible = False
            Label52.Visible = False

            ' The Isapre help button is shown in modes 1 and 2 and hidden in mode 3.
            ButtonAyudaIsapre.Visible = True

            Label114.Text = "SNP"
            Label116.Text = "%"

            pnlvolafpnafp.Visible = False

        ElseIf n = 2 Then
            ' Editar
            TxtCodIsaprePrev.Visible = False
            ButtonAyudaIsapre.Visible = True


            CbbRegConstruccion.Visible = True
            Label129.Visible = True
            CbbRegConstruccion.Enabled = True
            Label129.Enabled = True

            ComboAsignacion.Visible = True
            Label27.Visible = True
            CheckBoxCINP.Enabled = True
            CheckBoxCAFP.Enabled = True
            CheckBoxCCajaComp.Enabled = True
            CheckBoxCIsapre.Enabled = True

            chk_tratero.Enabled = True
            TxtRut.Enabled = False
            TxtNombre.Enabled = False
            TxtNficha.Enabled = False
            PanelCabeza.Enabled = True
            PanelRut.Enabled = True
            Panelprevision.Enabled = True
            PanelAsignacionFam.Enabled = True
            PanelTramoAsigna.Enabled = True
            PanelPersonal.Enabled = True
            PanelPersonal2.Enabled = True
            PanelPersonal1.Enabled = True
            PanelFPago.Enabled = True
            PanelFPago2.Enabled = True
            PanelPago3.Enabled = True
            PanelPago4.Enabled = True
            PanelAPVBotones.Enabled = True
            PanelApv.Enabled = True
            PanelPuestoP.Enabled = True
            PanelCentraliza.Enabled = True
            PanelApvc.Enabled = True
            PanelSubsidio.Enabled = True
            PanelContrato.Enabled = True
            PanelContratos.Enabled = True
            PanelPrestamo.Enabled = True
            PanelRentas.Enabled = True

            tabFiniquito.Enabled = True
            Cheqfiniquito.Enabled = True

            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = IIf(VELTEVIK_EstadoPeriodoRem = "Cerrado" Or Not Valida_Usuario("L10", 2), False, True)
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = Valida_Usuario("L10", 4)
            ButtonImportarDatos.Enabled = False
            PanelVacaBoton.Enabled = True
            PanelVacaCabeza.Enabled = True
            ' In mode 2, PanelAFP and pnlvolafpnafp exclude each other. With AFP checked, PanelAFP
            ' is enabled and pnlvolafpnafp disabled; with AFP clear, it is the reverse.
            If CheckBoxCAFP.Checked = True Then
                PanelAFP.Enabled = True
                pnlvolafpnafp.Enabled = False
            Else
                PanelAFP.Enabled = False
                pnlvolafpnafp.Enabled = True
            End If

            If CheckBoxCINP.Checked = True Then
                PanelINP.Enabled = True


            Else
                PanelINP.Enabled = False
            End If

            If CheckBoxCIsapre.Checked = True Then
                PanelIsapre1.Enabled = True

            Else
                PanelIsapre1.Enabled = False
            End If


            If CheckBoxCCajaComp.Checked = True Then
                PanelCaja.Enabled = True

            Else
                PanelCaja.Enabled = False
            End If

            If chk_tratero.Checked = True Then

                PanelCentraliza.Enabled = False
            Else

                PanelCentraliza.Enabled = True
            End If

            If Cheqfiniquito.Checked = True Then

                PanelFiniquitoCabeza.Enabled = True
                PanelFiniquitoDetalle.Enabled = True

            Else
                PanelFiniquitoCabeza.Enabled = False
                PanelFiniquitoDetalle.Enabled = False
            End If

            PanelLicencia.Enabled = True

            ' Panelprevision, CheckBoxCCajaComp and PanelCaja were enabled or set from their
            ' checkbox earlier in this block. These lines disable them in every case, so the
            ' earlier values never last.
            Label18.Enabled = False ' PREVISION
            Panelprevision.Enabled = False

            CheckBoxCCajaComp.Enabled = False ' caja
            PanelCaja.Enabled = False

            ' This repeats mode 1's mutual AFP/INP lock and overrides the unconditional enables at
            ' the top of the block.
            If CheckBoxCAFP.Checked = True Then
                CheckBoxCINP.Enabled = False
            Else
                CheckBoxCINP.Enabled = True

            End If

            If CheckBoxCINP.Checked = True Then
                CheckBoxCAFP.Enabled = False
            Else
                CheckBoxCAFP.Enabled = True

            End If


            ' The INP checkbox is relabelled and its panel kept visible. Inside the panel,
            ' TxtCodExCaja, TxtCodRegImpo, TxtCotVolInp and their labels and buttons are hidden.
            CheckBoxCINP.Visible = True
            CheckBoxCINP.Text = "Datos O.N.P."

            PanelINP.Visible = True
            TxtCodExCaja.Visible = False
            Label47.Visible = False
            Button3.Visible = False
            TxtNombreExCajaReg.Visible = False
            Label48.Visible = False
            TxtCodRegImpo.Visible = False
            Button4.Visible = False
            TxtNombreExCajaDesa.Visible = False
            Label107.Visible = False
            TxtCotVolInp.Visible = False

            Label88.Visible = False
            txtafpsc.Visible = False
            btnayudaafpSC.Visible = False
            Label99.Visible = False
            txtcodafpsc.Visible = False

            Label68.Enabled = False
            Panel1.Enabled = False
            TxtPesosLey18566.Enabled = False
            CheckBoxCLey18566.Enabled = False
            TxtPorcLey18566.Enabled = False
            Label157.Enabled = False
            TxtdiasOEmp.Enabled = False
            Label73.Enabled = False
            DtpFIVaca.Enabled = False
            Label75.Enabled = False
            DtpVacProg.Enabled = False
            Label74.Enabled = False
            TxtDiasCorridoVaca.Enabled = False

            TabPage8.Parent = Nothing   ' asignacion familiar
            tabFiniquito.Parent = Nothing
            TabPage9.Parent = Nothing   ' apv 
            TabPage7.Parent = Nothing   ' cargo personal
            TabPage10.Parent = Nothing   ' cotizaciones
            TabPage11.Parent = Nothing   ' rentas 

            ComboAsignacion.Enabled = True
            Label27.Enabled = True
            ' TxtPorcIsapre gets the literal text 2,25 on every mode 2 call, replacing whatever
            ' the loaded record put there.
            TxtPorcIsapre.Text = "2,25"

        ElseIf n = 3 Then

            ' View mode disables inputs much as Activa_CL does, detaches the same tab pages again,
            ' and hides the Ley18566, Caja and voluntary AFP controls that mode 2 only disabled.
            ComboAsignacion.Enabled = False
            Label27.Enabled = False
            CbbRegConstruccion.Enabled = False
            Label129.Enabled = False
            CheckBoxCINP.Enabled = False
            CheckBoxCAFP.Enabled = False
            CheckBoxCIsapre.Enabled = False
            CheckBoxCCajaComp.Enabled = False

            chk_tratero.Enabled = False
            TxtRut.Enabled = False
            TxtNombre.Enabled = False
            TxtNficha.Enabled = False
            PanelCabeza.Enabled = False
            PanelRut.Enabled = False

            PanelTramoAsigna.Enabled = False
            PanelAsignacionFam.Enabled = False
            Panelprevision.Enabled = False
            PanelPersonal.Enabled = False
            PanelPuestoP.Enabled = False
            PanelPersonal2.Enabled = False
            PanelPersonal1.Enabled = False
            PanelApv.Enabled = False
            PanelApvc.Enabled = False
            PanelFPago.Enabled = False
            PanelFPago2.Enabled = False
            PanelPago3.Enabled = False
            PanelSubsidio.Enabled = False
            PanelPago4.Enabled = False
            PanelAFP.Enabled = False
            PanelINP.Enabled = False
            PanelIsapre1.Enabled = False
            PanelCaja.Enabled = False
            PanelAPVBotones.Enabled = False
            PanelContrato.Enabled = False
            PanelPrestamo.Enabled = False
            PanelContratos.Enabled = False
            PanelCentraliza.Enabled = False
            ButtonGrabar.Enabled = False
            PanelRentas.Enabled = False

            ButtonImportarDatos.Enabled = False
            PanelVacaBoton.Enabled = False
            PanelVacaCabeza.Enabled = False

            ' Nuevo follows the same rule as in mode 2: off for a Cerrado period or without
            ' permission 2.
            ButtonNuevo.Enabled = IIf(VELTEVIK_EstadoPeriodoRem = "Cerrado" Or Not Valida_Usuario("L10", 2), False, True)
            ButtonEditar.Enabled = Valida_Usuario("L10", 3)
            ButtonEliminar.Enabled = Valida_Usuario("L10", 4)
            tabFiniquito.Enabled = False
            PanelLicencia.Enabled = False

            Label18.Enabled = False ' PREVISION
            Panelprevision.Enabled = False

            CheckBoxCCajaComp.Enabled = False ' caja
            PanelCaja.Enabled = False

            CheckBoxCINP.Enabled = False
            PanelINP.Enabled = False


            Label68.Enabled = False
            Panel1.Enabled = False
            TxtPesosLey18566.Enabled = False
            CheckBoxCLey18566.Enabled = False
            TxtPorcLey18566.Enabled = False
            Label157.Enabled = False
            TxtdiasOEmp.Enabled = False
            Label73.Enabled = False
            DtpFIVaca.Enabled = False
            Label75.Enabled = False
            DtpVacProg.Enabled = False
            Label74.Enabled = False
            TxtDiasCorridoVaca.Enabled = False

            TabPage8.Parent = Nothing   ' asignacion familiar
            tabFiniquito.Parent = Nothing
            TabPage9.Parent = Nothing   ' apv 
            TabPage7.Parent = Nothing   ' cargo personal
            TabPage10.Parent = Nothing   ' cotizaciones
            TabPage11.Parent = Nothing   ' rentas 

            ' COMENTARIO CHILE
            Panelprevision.Visible = False
            CheckBoxCLey18566.Visible = False
            TxtPorcLey18566.Visible = False
            TxtPesosLey18566.Visible = False
            ComboMonedaCotVolAFP.Visible = False
            CheckBoxCCotVolAFP.Visible = False
            PanelCaja.Visible = False
            CheckBoxCCajaComp.Visible = False
            Panel1.Visible = False
            Label68.Visible = False

            ''''AJUSTE TEXTOS
            CheckBoxCIsapre.Text = "Entidad Pretadora de Salud"
            ' The captions are set again here because a mode 3 call may come without any earlier
            ' mode 1 call having changed them.
            Label49.Text = "EPS"

            Label39.Visible = False
            TxtCodIsapre.Visible = False

            Label38.Visible = False
            TxtCodIsaprePrev.Visible = False

            TxtPesosIsapre.Visible = False
            TxtUFIsapre.Visible = False

            Label51.Visible = False
            Label52.Visible = False

            ' Unlike modes 1 and 2, view mode hides the Isapre help button.
            ButtonAyudaIsapre.Visible = False

            Label114.Text = "SNP"
            Label116.Text = "%"

            pnlvolafpnafp.Visible = False

        End If

    End Sub

End Class
