' Prepares the purchase-document form and switches its controls on and off. Inicia_campos loads
' the country's purchase document types into the combos, reads the DTparDoc parameter table and
' the electronic-invoice flag xEsFElect, and blanks every header and totals box. Inicia_campos2
' later reads both DTparDoc and xEsFElect, so it depends on Inicia_campos having run first.
' Through SetATipoDoc it fills the shared objTipoDoc from the type chosen in ComboTipoDoc, then
' uses it to pick the approver type (wtdoc), panels, number editing and guide layout.
' Activa_Campos sets the control state for a mode code and finishes with activa_boton. Option
' Compare Text makes every "Si"/"No"/book-code comparison case-insensitive.
Option Compare Text

Partial Public Class FormECompraDocM
    Inherits System.Windows.Forms.Form

#Region "Procedimiento_Locales"
    Private Sub Inicia_campos()

        ComboTipoRef.Items.Clear()
        ComboTipoDoc.Items.Clear()

        ' Each returned row goes into ComboTipoDoc; a row whose Operacion is "R" also goes into
        ' ComboTipoDocNro, and one with EsReferencia "Si" also into ComboTipoRef, so a row with
        ' both flags appears in all three combos.
        Dim Tbl As DataTable = TipoDoc_Buscar(VELTEVIK_Pais, "Compras")

        ' Kept in the form field DTparDoc because Inicia_campos2 hands it to SetATipoDoc each time
        ' a document type is chosen.
        DTparDoc = ParamObtenerDocumentos()

        For Each row As DataRow In Tbl.Rows
            ComboTipoDoc.Items.Add(row.Item("TipoDoc").ToString)
            If row.Item("Operacion").ToString = "R" Then
                ComboTipoDocNro.Items.Add(row.Item("TipoDoc").ToString)
            End If
            If row.Item("EsReferencia").ToString = "Si" Then
                ComboTipoRef.Items.Add(row.Item("TipoDoc").ToString)
            End If
        Next
        ComboTipoDoc.Text = ""
        ComboTipoRef.Text = ""
        ' Numbers assigned to Text are converted implicitly, so these boxes show "0" rather than
        ' staying empty.
        TxtNroDoc.Text = 0
        TxtObra.Text = VELTEVIK_Obra
        DTPFEmision.Value = VELTEVIK_Fecha
        DTPFechaDoc.Value = VELTEVIK_Fecha
        DTPFechaVence.Value = VELTEVIK_Fecha
        TxtTotalDoc.Text = 0
        TxtSolicita.Text = ""
        TxtDescripcion.Text = ""
        TxtIdPer.Text = 0
        TxtRut.Text = ""
        TxtNombre.Text = ""
        TxtIdAtencion.Text = 0
        TxtAtencion.Text = ""
        TxtSucursal.Text = 0
        TxtNombreSucursal.Text = ""
        TxtFormaPago.Text = ""
        TxtMoneda.Text = ""
        ' Exchange rates start at 1 rather than 0.
        TxtCambio.Text = 1
        TxtCambioAMonedaEmp.Text = 1
        TxtAno.Text = ""
        TxtMes.Text = ""
        ' Both state boxes start at the first entry of their arrays; Activa_Campos mode 3 compares
        ' TxtEstadoAprobado with aEstadoAprobado(0) and (3) to decide what stays editable.
        TxtEstadoDoc.Text = aEstadoDoc(0)
        TxtEstadoAprobado.Text = aEstadoAprobado(0)
        TxtUbicDocto.Text = Lee_Opciones("UbicDoctoPredet")
        ' Overwrites the blank currency set a few lines above with the configured default.
        TxtMoneda.Text = Lee_Opciones("TipoMonedaPredet")
        vardtearm = Lee_Opciones("DTEarmdocumento")

        RadioButtonOC.Checked = True
        RadioButtonGD.Checked = False
        RadioButtonCPU.Checked = False
        RadioButtonEP.Checked = False
        RadioButtonAEP.Checked = False
        RadioButtonREP.Checked = False

        TxtSumaDet.Text = 0
        TxtNeto.Text = 0
        TxtExento.Text = 0
        TxtIva.Text = 0
        TxtEspecifico.Text = 0
        TxtIvaRet.Text = 0
        TxtTotal.Text = 0
        TxtIdLibroCabeza.Text = 0
        TxtNuevoCambio.Text = 0

        TxtSumasCab.Text = 0
        TxtAnticipos.Text = 0
        TxtDescuentos.Text = 0
        TxtSubTotalCompra.Text = 0
        TxtExento2.Text = 0
        TxtEspecifico2.Text = 0
        TxtSubTotal.Text = 0
        TxtIVACredito.Text = 0
        TxtRetImpRent.Text = 0
        TxtOtrosTributos1.Text = 0
        TxtOtrosTributos2.Text = 0

        TxtOtrosTributosDet.Text = 0
        TxrOtrosTributos2Det.Text = 0

        txtTotalGT.Text = 0
        txtEspecificoGT.Text = 0
        txtExentoGT.Text = 0
        txtBaseGT.Text = 0
        txtNetoGT.Text = 0
        txtIVAGT.Text = 0
        txtIVARetGT.Text = 0
        txtRetImpRentGT.Text = 0
        txtAPagarGT.Text = 0
        txtAnticiposGT.Text = 0
        txtDescuentosGT.Text = 0
        txtExento2GT.Text = 0
        TxtEspecifico2GT.Text = 0
        TxtSubTotalGT.Text = 0
        TxtIVACreditoGT.Text = 0
        TxtOtrosTributos1GT.Text = 0
        TxtOtrosTributos2GT.Text = 0

        TxtNroRef.Text = 0
        TxtIdRef.Text = 0
        TxtEstadoDTE.Text = ""
        ButtonAyudaPersona.Enabled = True

        TxtRut.Enabled = True
        ' Normalises the option to exactly "Si" or "No": any other value, including an empty one,
        ' becomes "No", which is all Inicia_campos2 tests for.
        xEsFElect = If(Lee_Opciones("EsFElect") = "Si", "Si", "No")
        ' Stays hidden until Inicia_campos2 decides, from the chosen type, whether the
        ' electronic-invoice panel applies.
        PanelFacElectronica.Visible = False
        LblTotales.Text = ""

        LabelObra.Text = VELTEVIK_NombreCR.Trim

        ' The grid column is found by its bound field "Bodega", not by its name, and its header
        ' takes the configured alias.
        For Each col As DataGridViewColumn In DGVRecursos.Columns
            If col.DataPropertyName = "Bodega" Then
                col.HeaderText = VELTEVIK_AliasBodega
            End If
        Next

    End Sub
    ''' <summary>
    ''' Copies the first row returned by Lee_TipoDoc into objTipoDoc; an empty result makes Rows(0)
    ''' raise an exception. Only SolicitaNumero, SolicitaSerie and RetIR turn DBNull into "", the
    ''' other columns are copied as they come.
    ''' </summary>
    Private Sub llenaVariableZ(ByVal tipoDoc As String)
        Dim tablaTipoDocumentos As New DataTable
        tablaTipoDocumentos = Lee_TipoDoc(tipoDoc)

        objTipoDoc.ZCodDoc = tablaTipoDocumentos.Rows(0).Item("CodigoDoc")
        objTipoDoc.ZCDTE = tablaTipoDocumentos.Rows(0).Item("CDTE")
        objTipoDoc.ZConRetencion = tablaTipoDocumentos.Rows(0).Item("ConRetencion")
        objTipoDoc.ZCReferencia = tablaTipoDocumentos.Rows(0).Item("CReferencia")
        objTipoDoc.ZEsGuia = tablaTipoDocumentos.Rows(0).Item("EsGuia")
        objTipoDoc.ZSolicitaNumero = If(IsDBNull(tablaTipoDocumentos.Rows(0).Item("SolicitaNumero")), "", tablaTipoDocumentos.Rows(0).Item("SolicitaNumero"))
        objTipoDoc.ZSolicitaSerie = If(IsDBNull(tablaTipoDocumentos.Rows(0).Item("SolicitaSerie")), "", tablaTipoDocumentos.Rows(0).Item("SolicitaSerie"))
        objTipoDoc.ZLibro = tablaTipoDocumentos.Rows(0).Item("Libro")
        objTipoDoc.ZOpBodega = tablaTipoDocumentos.Rows(0).Item("OpBodega")
        objTipoDoc.ZOperacion = tablaTipoDocumentos.Rows(0).Item("Operacion")
        objTipoDoc.ZOpGasto = tablaTipoDocumentos.Rows(0).Item("OpGasto")
        objTipoDoc.ZIva = tablaTipoDocumentos.Rows(0).Item("iva")
        objTipoDoc.ZRetIR = If(IsDBNull(tablaTipoDocumentos.Rows(0).Item("RetIR")), "", tablaTipoDocumentos.Rows(0).Item("RetIR"))

    End Sub
    ''' <summary>
    ''' Runs once a type is in ComboTipoDoc: rebuilds objTipoDoc from DTparDoc, then derives every
    ''' layout choice below from its book (ZLibro) and flags.
    ''' </summary>
    Private Sub Inicia_campos2()


        ' wtdoc and the exchange-rate controls are reset first because the LCG guide branch below
        ' hides them; without this, switching from a guide to another type would leave them
        ' hidden.
        wtdoc = ""
        TxtCambio.Enabled = True
        TxtCambio.Visible = True
        Label23.Visible = True
        VELTEVIK_FORMULARIO = "CONTA"
        ' Every test that follows reads objTipoDoc, so this call must come before them.
        SetATipoDoc(DTparDoc, ComboTipoDoc.Text, objTipoDoc)
        Inicia_variables_VELTEVIK()

        ' Approver type by book: LC with operation R, or LCX, takes index 4, LCO 5, LH 6, any
        ' other case 3. An LCG guide gets none, so wtdoc stays "" and the rate is fixed at 1 and
        ' hidden. For example, LC with an operation other than R falls through to index 3.
        If ((objTipoDoc.ZLibro = "LC" And objTipoDoc.ZOperacion = "R") Or objTipoDoc.ZLibro = "LCX") Then
            wtdoc = aTipoDocAprobadores(4)
        ElseIf objTipoDoc.ZLibro = "LCO" Then
            wtdoc = aTipoDocAprobadores(5)
        ElseIf objTipoDoc.ZLibro = "LH" Then
            wtdoc = aTipoDocAprobadores(6)
        ElseIf objTipoDoc.ZLibro = "LCG" And objTipoDoc.ZEsGuia = "Si" Then
            TxtCambio.Enabled = False
            TxtCambio.Visible = False
            TxtCambio.Text = 1
            Label23.Visible = False
        Else
            wtdoc = aTipoDocAprobadores(3)
        End If

        ' The electronic-invoice panel appears only when the feature is on and the type is in book
        ' LC with both retention and CDTE set to "Si".
        If xEsFElect = "Si" AndAlso (objTipoDoc.ZConRetencion = "Si" And objTipoDoc.ZCDTE = "Si" And objTipoDoc.ZLibro = "LC") Then
            PanelFacElectronica.Visible = True
        Else
            PanelFacElectronica.Visible = False
        End If

        ' The DTE viewer button depends only on the feature flag, not on the document type.
        If xEsFElect = "No" Then
            btnverdte.Visible = False
        Else
            btnverdte.Visible = True
        End If

        ' The number starts editable; an LCO type with iva "No" and OpBodega "S" locks it, LCX
        ' locks it but shows the separate edit button, and LH or LC with retention leave it
        ' editable.
        TxtNroDoc.Enabled = True
        ButtonEditarNroDoc.Visible = False

        If objTipoDoc.ZLibro = "LH" Then

        ElseIf objTipoDoc.ZLibro = "LCO" Then
            If objTipoDoc.ZLibro = "LCO" And objTipoDoc.ZIva = "No" And objTipoDoc.ZOpBodega = "S" Then
                TxtNroDoc.Enabled = False
            End If
        Else

            If objTipoDoc.ZConRetencion = "Si" And objTipoDoc.ZLibro = "LC" Then

            ElseIf objTipoDoc.ZLibro = "LCX" Then
                TxtNroDoc.Enabled = False
                ButtonEditarNroDoc.Visible = True
            ElseIf objTipoDoc.ZLibro = "LCO" Then
                TxtNroDoc.Enabled = False
            End If
        End If

        ' Label, combo and number for the reference document are shown or hidden together
        ' according to ZCReferencia.
        If objTipoDoc.ZCReferencia = "Si" Then
            LblTipoRef.Visible = True
            LblNroRef.Visible = True
            ComboTipoRef.Visible = True
            TxtNroRef.Visible = True
        Else
            LblTipoRef.Visible = False
            LblNroRef.Visible = False
            ComboTipoRef.Visible = False
            TxtNroRef.Visible = False
        End If

        ' Unlike Inicia_campos, this resets only the header and first totals block;
        ' TxtNuevoCambio, the second totals block and the GT boxes keep their values.
        TxtNroDoc.Text = 0
        TxtObra.Text = VELTEVIK_Obra
        DTPFEmision.Value = VELTEVIK_Fecha
        DTPFechaDoc.Value = VELTEVIK_Fecha
        DTPFechaVence.Value = VELTEVIK_Fecha
        TxtTotalDoc.Text = 0
        TxtSolicita.Text = ""
        TxtDescripcion.Text = ""
        TxtIdPer.Text = 0
        TxtRut.Text = ""
        TxtNombre.Text = ""
        TxtIdAtencion.Text = 0
        TxtAtencion.Text = ""
        TxtSucursal.Text = 0
        TxtNombreSucursal.Text = ""
        TxtFormaPago.Text = ""
        TxtMoneda.Text = ""
        TxtCambio.Text = 1
        TxtCambioAMonedaEmp.Text = 1
        TxtEstadoDoc.Text = aEstadoDoc(0)
        TxtEstadoAprobado.Text = aEstadoAprobado(0)
        TxtUbicDocto.Text = Lee_Opciones("UbicDoctoPredet")

        RadioButtonOC.Checked = True
        RadioButtonGD.Checked = False
        RadioButtonCPU.Checked = False
        RadioButtonEP.Checked = False
        RadioButtonAEP.Checked = False
        RadioButtonREP.Checked = False
        ' Re-enables the radio buttons that Activa_Campos modes 2 and 3 may have disabled.
        RadioButtonEP.Enabled = True
        RadioButtonAEP.Enabled = True
        RadioButtonREP.Enabled = True

        TxtSumaDet.Text = 0
        TxtNeto.Text = 0
        TxtExento.Text = 0
        TxtIva.Text = 0
        TxtEspecifico.Text = 0
        TxtIvaRet.Text = 0
        TxtTotal.Text = 0
        TxtIdLibroCabeza.Text = 0

        ' The default currency is put back before calcularcambio runs.
        TxtMoneda.Text = Lee_Opciones("TipoMonedaPredet")
        calcularcambio()

        ' This comes after calcularcambio so a guide keeps a rate of 1 whatever that call wrote.
        ' Guides show only the OC option plus the buttons to update the purchase and finish the
        ' guide; every other type shows the reverse set.
        If objTipoDoc.ZEsGuia = "Si" And objTipoDoc.ZLibro = "LCG" Then
            TxtCambio.Text = 1
            LblGuia.Visible = True
            RadioButtonGD.Visible = False
            RadioButtonCPU.Visible = False
            RadioButtonEP.Visible = False
            RadioButtonAEP.Visible = False
            RadioButtonREP.Visible = False
            RadioButtonMaq.Visible = False
            ButtonActCompra.Visible = True
            ButtonTerminarGuia.Visible = True
        Else
            LblGuia.Visible = False
            RadioButtonGD.Visible = True
            RadioButtonCPU.Visible = True
            RadioButtonEP.Visible = True
            RadioButtonAEP.Visible = True
            RadioButtonREP.Visible = True
            RadioButtonMaq.Visible = True
            ButtonActCompra.Visible = False
            ButtonTerminarGuia.Visible = False
        End If

        'se ponen todas las filas del grid recursos en modo FullRow
        DGVRecursos.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        ' With full-row selection and MultiSelect off, exactly one resource row can be selected at
        ' a time.
        DGVRecursos.MultiSelect = False

    End Sub
    ''' <summary>
    ''' Mode codes: 1 new, 11 the same as 1 but leaving ComboTipoDoc, the detail total boxes and the
    ''' flow panels untouched, 2 editing, 3 view. Any other n changes nothing here and only calls
    ''' activa_boton.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)


        ''------------------nuevo
        If n = 1 Then
            ComboTipoDoc.Enabled = True
            RadioButtonOC.Enabled = True
            RadioButtonGD.Enabled = True
            RadioButtonCPU.Enabled = True
            RadioButtonEP.Enabled = True
            RadioButtonAEP.Enabled = True
            RadioButtonREP.Enabled = True
            PanelCabeza.Enabled = True
            PanelTotales.Enabled = True
            PanelRecursos.Enabled = False

            btnenviardtemail.Enabled = False
            btn_dtevalidaver.Enabled = False
            btn_dtetimbrar.Enabled = False
            btn_verificasii.Enabled = False


            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = False
            ButtonEditar.Enabled = False
            ButtonAnular.Enabled = False
            ButtonEliminar.Enabled = False
            ButtonImprimir.Enabled = False
            ButtonNotas.Enabled = False
            ButtonAdjuntos.Enabled = False
            ButtonEnviar.Enabled = False
            btnverdte.Enabled = False
            LblAccion.Text = "Creando..."
            ' The format is "N" plus the currency decimals, so with VELTEVIK_DecimalesMoneda of 2
            ' it is N2 and each box shows 0.00 with the current culture's separators.
            TxtSumaDet.Text = 0R.ToString("N" + VELTEVIK_DecimalesMoneda)
            txtAliasDoc_Anticipo_B.Text = 0R.ToString("N" + VELTEVIK_DecimalesMoneda)
            TXTDescuentosDet.Text = 0R.ToString("N" + VELTEVIK_DecimalesMoneda)
            TxtSubTotalCompraDet.Text = 0R.ToString("N" + VELTEVIK_DecimalesMoneda)
            TxtNetoDet.Text = 0R.ToString("N" + VELTEVIK_DecimalesMoneda)
            TxtExento_Det.Text = 0R.ToString("N" + VELTEVIK_DecimalesMoneda)
            Txt_Exento2_Det.Text = 0R.ToString("N" + VELTEVIK_DecimalesMoneda)
            TxtEspecifico_Det.Text = 0R.ToString("N" + VELTEVIK_DecimalesMoneda)
            TxtEspecifico2_Det.Text = 0R.ToString("N" + VELTEVIK_DecimalesMoneda)
            TxtSubTotalDet.Text = 0R.ToString("N" + VELTEVIK_DecimalesMoneda)
            TxtIVADet.Text = 0R.ToString("N" + VELTEVIK_DecimalesMoneda)
            TxtCredIVADet.Text = 0R.ToString("N" + VELTEVIK_DecimalesMoneda)
            TxtIVARetDet.Text = 0R.ToString("N" + VELTEVIK_DecimalesMoneda)
            TxtRetImpRentaDet.Text = 0R.ToString("N" + VELTEVIK_DecimalesMoneda)
            TxtOtrosTributosDet.Text = 0R.ToString("N" + VELTEVIK_DecimalesMoneda)
            TxrOtrosTributos2Det.Text = 0R.ToString("N" + VELTEVIK_DecimalesMoneda)
            FlowLayoutPanel1.Enabled = True
            FlowLayoutPanel3.Enabled = True


        ElseIf n = 11 Then

            RadioButtonOC.Enabled = True
            RadioButtonGD.Enabled = True
            RadioButtonCPU.Enabled = True
            RadioButtonEP.Enabled = True
            RadioButtonAEP.Enabled = True
            RadioButtonREP.Enabled = True
            PanelCabeza.Enabled = True
            PanelTotales.Enabled = True
            PanelRecursos.Enabled = False

            btnenviardtemail.Enabled = False
            btn_dtevalidaver.Enabled = False
            btn_dtetimbrar.Enabled = False
            btn_verificasii.Enabled = False


            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = False
            ButtonEditar.Enabled = False
            ButtonAnular.Enabled = False
            ButtonEliminar.Enabled = False
            ButtonImprimir.Enabled = False
            ButtonNotas.Enabled = False
            ButtonAdjuntos.Enabled = False
            btnverdte.Enabled = False
            ButtonEnviar.Enabled = False
            LblAccion.Text = "Creando..."

            '----------------------modificar
        ElseIf n = 2 Then

            ' When chequea_recursos returns True the document type and all source options,
            ' including RadioButtonMaq, are locked; otherwise they stay editable.
            If chequea_recursos() = True Then
                ComboTipoDoc.Enabled = False
                RadioButtonOC.Enabled = False
                RadioButtonGD.Enabled = False
                RadioButtonCPU.Enabled = False
                RadioButtonEP.Enabled = False
                RadioButtonAEP.Enabled = False
                RadioButtonREP.Enabled = False
                RadioButtonMaq.Enabled = False
            Else
                ComboTipoDoc.Enabled = True

                RadioButtonOC.Enabled = True
                RadioButtonGD.Enabled = True
                RadioButtonCPU.Enabled = True
                RadioButtonEP.Enabled = True
                RadioButtonAEP.Enabled = True
                RadioButtonREP.Enabled = True
                RadioButtonMaq.Enabled = True
            End If
            PanelCabeza.Enabled = True
            PanelTotales.Enabled = True
            PanelRecursos.Enabled = True
            FlowLayoutPanel1.Enabled = True
            FlowLayoutPanel3.Enabled = True

            ' Validate and stamp are offered while the DTE state is empty or aEstadoDTE(0) or (3);
            ' any other state offers only the SII check. Mode 3 applies the same rule.
            If TxtEstadoDTE.Text = "" Or TxtEstadoDTE.Text = aEstadoDTE(0) Or TxtEstadoDTE.Text = aEstadoDTE(3) Then
                btn_dtevalidaver.Enabled = True
                btn_dtetimbrar.Enabled = True
                btn_verificasii.Enabled = False
            Else
                btn_dtevalidaver.Enabled = False
                btn_dtetimbrar.Enabled = False
                btn_verificasii.Enabled = True
            End If
            btnenviardtemail.Enabled = True

            ButtonGrabar.Enabled = True
            ' Valida_Usuario is asked with "E3" and an action number: 2 for new, 3 for edit,
            ' notes, attachments and sending, 4 for void and delete.
            ButtonNuevo.Enabled = Valida_Usuario("E3", 2)
            ButtonEditar.Enabled = False
            ButtonAnular.Enabled = Valida_Usuario("E3", 4)
            ButtonEliminar.Enabled = Valida_Usuario("E3", 4)
            ButtonImprimir.Enabled = True
            ButtonNotas.Enabled = True
            ButtonAdjuntos.Enabled = True
            btnverdte.Enabled = True
            ButtonEnviar.Enabled = True
            LblAccion.Text = "Editando..."

            '---------------VISTA---------------------------------------
        ElseIf n = 3 Then
            FlowLayoutPanel1.Enabled = False
            FlowLayoutPanel3.Enabled = False
            ComboTipoDoc.Enabled = False
            RadioButtonOC.Enabled = False
            RadioButtonGD.Enabled = False
            RadioButtonCPU.Enabled = False
            RadioButtonEP.Enabled = False
            RadioButtonAEP.Enabled = False
            RadioButtonREP.Enabled = False
            PanelCabeza.Enabled = False
            PanelTotales.Enabled = True
            ' In view mode the resource panel stays usable only while MOD_AccionActual is "Nuevo".
            PanelRecursos.Enabled = If(MOD_AccionActual <> "Nuevo", False, True)

            If TxtEstadoDTE.Text = "" Or TxtEstadoDTE.Text = aEstadoDTE(0) Or TxtEstadoDTE.Text = aEstadoDTE(3) Then
                btn_dtevalidaver.Enabled = True
                btn_dtetimbrar.Enabled = True
                btn_verificasii.Enabled = False
            Else
                btn_dtevalidaver.Enabled = False
                btn_dtetimbrar.Enabled = False
                btn_verificasii.Enabled = True
            End If
            btnenviardtemail.Enabled = False

            ButtonGrabar.Enabled = False
            ButtonNuevo.Enabled = Valida_Usuario("E3", 2)
            ButtonEditar.Enabled = Valida_Usuario("E3", 3)
            ButtonAnular.Enabled = Valida_Usuario("E3", 4)
            ButtonEliminar.Enabled = Valida_Usuario("E3", 4)
            ButtonImprimir.Enabled = True
            ButtonNotas.Enabled = Valida_Usuario("E3", 3)
            ButtonAdjuntos.Enabled = Valida_Usuario("E3", 3)
            btnverdte.Enabled = Valida_Usuario("E3", 3)
            ButtonEnviar.Enabled = Valida_Usuario("E3", 3)
            LblAccion.Text = "Vista"

            ' The approval button and the electronic-invoice panel are enabled for every approval
            ' state except aEstadoAprobado(0).
            If TxtEstadoAprobado.Text = aEstadoAprobado(0) Then
                ButtonAprobado.Enabled = False
                PanelFacElectronica.Enabled = False
            Else
                ButtonAprobado.Enabled = True
                PanelFacElectronica.Enabled = True
            End If

            ' In approval state aEstadoAprobado(3) the number, dates, description and all header
            ' totals are locked; in this file only Inicia_campos2 turns one of them, TxtNroDoc,
            ' back on.
            If TxtEstadoAprobado.Text = aEstadoAprobado(3) Then
                TxtNroDoc.Enabled = False
                txtAliasDoc_Texto1.Enabled = False
                DTPFechaVence.Enabled = False
                DTPFechaDoc.Enabled = False

                TxtDescripcion.Enabled = False

                TxtSumasCab.Enabled = False
                TxtAnticipos.Enabled = False
                TxtDescuentos.Enabled = False
                TxtNeto.Enabled = False
                TxtExento.Enabled = False
                TxtExento2.Enabled = False
                TxtEspecifico.Enabled = False
                TxtEspecifico2.Enabled = False
                TxtIva.Enabled = False
                TxtIVACredito.Enabled = False
                TxtIvaRet.Enabled = False
                TxtRetImpRent.Enabled = False
                TxtOtrosTributos1.Enabled = False
                TxtOtrosTributos2.Enabled = False
            End If

        End If
        ' Runs for every mode code, including ones that matched no branch.
        activa_boton()

    End Sub
#End Region

End Class
