' Sets up and switches the purchase-document form's fields. Inicia_campos fills the type combos
' and resets every header and total field to defaults taken from globals and Lee_Opciones.
' Inicia_campos2 adapts which amount, reference and number fields show to the type chosen in
' ComboTipoDoc, picks the approver category in wtdoc, and then repeats the field reset.
' Activa_Campos sets what is editable for create, edit or view mode and always ends in
' activa_boton, which maps the checked origin radio button to ButtonRecNueva and wDesde. Option
' Compare Text makes the string comparisons here, such as ComboTipoDoc.Text = aTipoDoc(n),
' case-insensitive.
Option Compare Text
Imports Microsoft.Office.Interop
Imports System.Drawing.Printing

Partial Public Class FormECompraDoc
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Full first-time reset of the form. It must run before Inicia_campos2, because it sets
    ''' xEsFElect, which Inicia_campos2 reads to decide electronic-invoice visibility.
    ''' </summary>
    Private Sub Inicia_campos()
        ComboTipoRef.Items.Clear()
        ComboTipoDoc.Items.Clear()
        ' TipoDoc_Buscar returns the country's purchase document types into the shared dt table,
        ' and each row's TipoDoc column becomes one ComboTipoDoc item.
        dt = TipoDoc_Buscar(VELTEVIK_Pais, "Compras")
        ComboTipoDoc.Items.Clear()
        For Each row As DataRow In dt.Rows
            ComboTipoDoc.Items.Add(row("TipoDoc"))
        Next
        ComboTipoDoc.Text = ""
        ComboTipoDocNro.Items.Clear()
        ' ComboTipoDocNro gets a fixed subset of five types, aTipoDoc indexes 1, 4, 7, 10 and 17,
        ' independent of the database list above.
        ComboTipoDocNro.Items.Add(aTipoDoc(1))
        ComboTipoDocNro.Items.Add(aTipoDoc(4))
        ComboTipoDocNro.Items.Add(aTipoDoc(7))
        ComboTipoDocNro.Items.Add(aTipoDoc(10))
        ComboTipoDocNro.Items.Add(aTipoDoc(17))

        ' Numeric fields are assigned Integer literals, which VB converts implicitly to the text
        ' "0" or "1".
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
        ' Both exchange rates start at 1 so any amount multiplied by them stays unchanged until
        ' calcularcambio or the user sets a real rate.
        TxtCambio.Text = 1
        TxtCambioAMonedaEmp.Text = 1
        TxtAno.Text = ""
        TxtMes.Text = ""
        TxtEstadoDoc.Text = aEstadoDoc(0)
        TxtEstadoAprobado.Text = aEstadoAprobado(0)
        TxtUbicDocto.Text = Lee_Opciones("UbicDoctoPredet")
        ' TxtMoneda was cleared above and now receives the default currency option; calcularcambio
        ' is called only after this, so whatever it reads from the form already includes that
        ' default.
        TxtMoneda.Text = Lee_Opciones("TipoMonedaPredet")
        calcularcambio()
        vardtearm = Lee_Opciones("DTEarmdocumento")
        ' Purchase order is the default origin; activa_boton later reads these radio buttons to
        ' set ButtonRecNueva and wDesde.
        RadioButtonOC.Checked = True
        RadioButtonGD.Checked = False
        RadioButtonCPU.Checked = False
        RadioButtonEP.Checked = False
        RadioButtonAEP.Checked = False
        RadioButtonREP.Checked = False
        TxtSuma.Text = 0
        TxtNeto.Text = 0
        TxtExento.Text = 0
        TxtEspecifico.Text = 0
        TxtIva.Text = 0
        TxtIvaRet.Text = 0
        TxtIvaCredito.Text = 0
        TxtTotal.Text = 0
        TxtIdLibroCabeza.Text = 0
        TxtNuevoCambio.Text = 0

        ComboTipoRef.Items.Clear()
        ' ComboTipoRef offers twelve reference types, aTipoDoc indexes 0, 3, 5, 6, 8, 9, 17, 1, 4,
        ' 7, 10 and 11, in that order.
        ComboTipoRef.Items.Add(aTipoDoc(0))
        ComboTipoRef.Items.Add(aTipoDoc(3))
        ComboTipoRef.Items.Add(aTipoDoc(5))
        ComboTipoRef.Items.Add(aTipoDoc(6))
        ComboTipoRef.Items.Add(aTipoDoc(8))
        ComboTipoRef.Items.Add(aTipoDoc(9))
        ComboTipoRef.Items.Add(aTipoDoc(17))
        ComboTipoRef.Items.Add(aTipoDoc(1))
        ComboTipoRef.Items.Add(aTipoDoc(4))
        ComboTipoRef.Items.Add(aTipoDoc(7))
        ComboTipoRef.Items.Add(aTipoDoc(10))
        ComboTipoRef.Items.Add(aTipoDoc(11))
        ComboTipoRef.Text = ""
        TxtNroRef.Text = 0
        TxtIdRef.Text = 0

        TxtEstadoDTE.Text = ""


        ButtonAyudaPersona.Enabled = True
        TxtRut.Enabled = True

        ' xEsFElect is "Si" only when the EsFElect option equals "Si" (case-insensitively); any
        ' other value, including an empty one, yields "No".
        xEsFElect = IIf(Lee_Opciones("EsFElect") = "Si", "Si", "No")

        ' The electronic-invoice panel stays hidden here; Inicia_campos2 shows it once a
        ' qualifying document type is chosen.
        PanelFacElectronica.Visible = False

        LblTotales.Text = ""
        LabelObra.Text = VELTEVIK_NombreCR.Trim
        activa_panel()
    End Sub


    ''' <summary>
    ''' Re-lays out the form for the type now in ComboTipoDoc and resets all header and total
    ''' fields. A type change therefore discards any data already typed in.
    ''' </summary>
    Private Sub Inicia_campos2()

        ' wtdoc is the approver category. Types 1, 4, 7, 10 and 18 map to aTipoDocAprobadores(4),
        ' 12 and 13 to 5, 14 to 16 to 6, and any other text, including empty, to 3. Type 17 leaves
        ' wtdoc empty. For example, if ComboTipoDoc.Text equals aTipoDoc(7), the first branch sets
        ' wtdoc to aTipoDocAprobadores(4).
        wtdoc = ""
        ' The exchange-rate controls are shown again on every call because the type 17 branch
        ' hides them; without this reset they would stay hidden after switching away from type 17.
        TxtCambio.Enabled = True
        TxtCambio.Visible = True
        Label23.Visible = True

        If ComboTipoDoc.Text = aTipoDoc(1) Or ComboTipoDoc.Text = aTipoDoc(4) Or ComboTipoDoc.Text = aTipoDoc(7) Or ComboTipoDoc.Text = aTipoDoc(10) Or ComboTipoDoc.Text = aTipoDoc(18) Then
            wtdoc = aTipoDocAprobadores(4)
        ElseIf ComboTipoDoc.Text = aTipoDoc(12) Or ComboTipoDoc.Text = aTipoDoc(13) Then
            wtdoc = aTipoDocAprobadores(5)
        ElseIf ComboTipoDoc.Text = aTipoDoc(14) Or ComboTipoDoc.Text = aTipoDoc(15) Or ComboTipoDoc.Text = aTipoDoc(16) Then
            wtdoc = aTipoDocAprobadores(6)
        ElseIf ComboTipoDoc.Text = aTipoDoc(17) Then
            TxtCambio.Enabled = False
            TxtCambio.Visible = False
            TxtCambio.Text = 1
            Label23.Visible = False
        Else
            wtdoc = aTipoDocAprobadores(3)
        End If

        ' The electronic-invoice panel appears only when electronic invoicing is on and the type
        ' is aTipoDoc(5), (7) or (39).
        If xEsFElect = "Si" AndAlso (ComboTipoDoc.Text = aTipoDoc(5) Or ComboTipoDoc.Text = aTipoDoc(7) Or ComboTipoDoc.Text = aTipoDoc(39)) Then
            PanelFacElectronica.Visible = True
        Else
            PanelFacElectronica.Visible = False
        End If

        ' btnverdte follows xEsFElect alone, whatever the document type.
        If xEsFElect = "No" Then
            btnverdte.Visible = False
        Else
            btnverdte.Visible = True
        End If

        ' Baseline layout before type-specific overrides: net, exempt and specific-tax fields
        ' shown and editable, withholding hidden, and the tax label reading "Iva".
        LblNeto.Visible = True
        TxtNeto.Enabled = True
        LblExento.Visible = True
        TxtExento.Enabled = True
        LblEspecifico.Visible = True
        TxtEspecifico.Enabled = True
        LblIvaRet.Visible = False
        TxtIvaRet.Enabled = False
        TxtNeto.Visible = True
        TxtNeto.Enabled = True
        TxtExento.Visible = True
        TxtExento.Enabled = True
        TxtEspecifico.Visible = True
        TxtEspecifico.Enabled = True
        TxtIvaRet.Visible = False
        TxtIvaRet.Enabled = False

        LblIvaCredito.Visible = True
        LblIvaCredito.Enabled = True
        LblIva.Text = "Iva"

        TxtNroDoc.Enabled = True
        ' ButtonEditarNroDoc starts hidden and is shown only for aTipoDoc(18) further down.
        ButtonEditarNroDoc.Visible = False

        'Si es una Nota de Credito puede disminuir la cantidad de adicionales
        If ComboTipoDoc.Text = aTipoDoc(14) Or ComboTipoDoc.Text = aTipoDoc(15) Or ComboTipoDoc.Text = aTipoDoc(16) Then
            LblNeto.Visible = True
            TxtNeto.Enabled = True
            LblExento.Visible = False
            TxtExento.Enabled = False
            LblEspecifico.Visible = False
            TxtEspecifico.Enabled = False
            LblIvaRet.Visible = False
            TxtIvaRet.Enabled = False
            LblIvaCredito.Visible = False
            LblIvaCredito.Enabled = False
            TxtNeto.Visible = True
            TxtNeto.Enabled = True
            TxtExento.Visible = False
            TxtExento.Enabled = False
            TxtEspecifico.Visible = False
            TxtEspecifico.Enabled = False
            TxtIvaRet.Visible = False
            TxtIvaRet.Enabled = False
            ' For types 14 to 16 the tax label is renamed to "Retencion", and only the net field
            ' stays visible.
            LblIva.Text = "Retencion"
            'Si es una Pago puede disminuir la cantidad de adicionales
        ElseIf ComboTipoDoc.Text = aTipoDoc(12) Or ComboTipoDoc.Text = aTipoDoc(13) Then
            LblNeto.Visible = True
            TxtNeto.Enabled = True
            LblExento.Visible = False
            TxtExento.Enabled = False
            LblEspecifico.Visible = False
            TxtEspecifico.Enabled = False
            LblIvaRet.Visible = False
            TxtIvaRet.Enabled = False
            LblIvaCredito.Visible = False
            LblIvaCredito.Enabled = False
            TxtNeto.Visible = True
            TxtNeto.Enabled = True
            TxtExento.Visible = False
            TxtExento.Enabled = False
            TxtEspecifico.Visible = False
            TxtEspecifico.Enabled = False
            TxtIvaRet.Visible = False
            TxtIvaRet.Enabled = False
            LblIva.Text = "Iva"
        End If

        ' Second pass by type. Type 13 locks the document number. Types 3, 4, 5 and 7 show the
        ' withholding field, and of these, 5 and 7 also lock the number. Type 18 locks the number
        ' but offers ButtonEditarNroDoc. The Else branch reapplies the baseline layout.
        If ComboTipoDoc.Text = aTipoDoc(13) Then
            TxtNroDoc.Enabled = False
        ElseIf ComboTipoDoc.Text = aTipoDoc(3) Or ComboTipoDoc.Text = aTipoDoc(4) Or ComboTipoDoc.Text = aTipoDoc(5) Or ComboTipoDoc.Text = aTipoDoc(7) Then
            LblIvaRet.Visible = True
            TxtIvaRet.Visible = True
            TxtIvaRet.Enabled = True
            If ComboTipoDoc.Text = aTipoDoc(5) Or ComboTipoDoc.Text = aTipoDoc(7) Then
                TxtNroDoc.Enabled = False
            Else
                TxtNroDoc.Enabled = True
            End If
        ElseIf ComboTipoDoc.Text = aTipoDoc(18) Then
            TxtNroDoc.Enabled = False
            ButtonEditarNroDoc.Visible = True
        Else
            LblNeto.Visible = True
            TxtNeto.Enabled = True
            LblExento.Visible = True
            TxtExento.Enabled = True
            LblEspecifico.Visible = True
            TxtEspecifico.Enabled = True
            LblIvaRet.Visible = False
            TxtIvaRet.Enabled = False
            TxtNeto.Visible = True
            TxtNeto.Enabled = True
            TxtExento.Visible = True
            TxtExento.Enabled = True
            TxtEspecifico.Visible = True
            TxtEspecifico.Enabled = True
            TxtIvaRet.Visible = False
            TxtIvaRet.Enabled = False
        End If

        If ComboTipoDoc.Text = aTipoDoc(13) Then
            TxtNroDoc.Enabled = False
        End If

        ' Reference type and number controls are visible only for aTipoDoc indexes 1, 2, 4, 7, 10,
        ' 11, 18 and 39.
        If ComboTipoDoc.Text = aTipoDoc(1) Or
            ComboTipoDoc.Text = aTipoDoc(2) Or
            ComboTipoDoc.Text = aTipoDoc(4) Or
            ComboTipoDoc.Text = aTipoDoc(7) Or
            ComboTipoDoc.Text = aTipoDoc(10) Or
            ComboTipoDoc.Text = aTipoDoc(11) Or
            ComboTipoDoc.Text = aTipoDoc(18) Or
            ComboTipoDoc.Text = aTipoDoc(39) Then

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


        ' From here the same defaults as Inicia_campos are reapplied. In addition, the EP, AEP and
        ' REP origin buttons are re-enabled.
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
        RadioButtonEP.Enabled = True
        RadioButtonAEP.Enabled = True
        RadioButtonREP.Enabled = True

        TxtSuma.Text = 0
        TxtNeto.Text = 0
        TxtExento.Text = 0
        TxtIva.Text = 0
        TxtEspecifico.Text = 0
        TxtIvaRet.Text = 0
        TxtIvaCredito.Text = 0
        TxtTotal.Text = 0
        TxtIdLibroCabeza.Text = 0
        TxtMoneda.Text = Lee_Opciones("TipoMonedaPredet")

        ' calcularcambio may set TxtCambio, so for type 17 the rate is forced back to 1
        ' afterwards, keeping that type's hidden rate at 1.
        calcularcambio()
        If ComboTipoDoc.Text = aTipoDoc(17) Then
            TxtCambio.Text = 1
        End If

        ' This compares against the literal "GDp.Compra" rather than an aTipoDoc entry. In that
        ' mode every origin radio except purchase order is hidden, and the guide update and finish
        ' buttons are shown.
        If ComboTipoDoc.Text = "GDp.Compra" Then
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

        ' The resources grid selects whole rows, one at a time.
        DGVRecursos.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVRecursos.MultiSelect = False
    End Sub


    ''' <summary>
    ''' n picks the mode: 1 creating, 11 creating from another DTE, 2 editing, 3 viewing. Any other
    ''' value changes no controls here, but activa_boton still runs at the end.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)


        If n = 1 Then
            'Estamos en creando
            ComboTipoDoc.Enabled = True
            RadioButtonOC.Enabled = True
            RadioButtonGD.Enabled = True
            RadioButtonCPU.Enabled = True
            RadioButtonEP.Enabled = True
            RadioButtonAEP.Enabled = True
            RadioButtonREP.Enabled = True
            PanelCabeza.Enabled = True
            PanelTotales.Enabled = False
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

        ElseIf n = 11 Then
            'Estamos en creando desde otro DTE
            RadioButtonOC.Enabled = True
            RadioButtonGD.Enabled = True
            RadioButtonCPU.Enabled = True
            RadioButtonEP.Enabled = True
            RadioButtonAEP.Enabled = True
            RadioButtonREP.Enabled = True
            PanelCabeza.Enabled = True
            PanelTotales.Enabled = False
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

        ElseIf n = 2 Then
            'Estamos en Editando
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
            PanelTotales.Enabled = False
            PanelRecursos.Enabled = True
            ' The DTE buttons depend on TxtEstadoDTE. When it is empty, aEstadoDTE(0) or
            ' aEstadoDTE(3), validate and stamp are enabled and the SII check is off; for any
            ' other status it is the reverse.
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
            ' Valida_Usuario("E3", level) returns a Boolean that drives each button directly:
            ' level 2 gates New, 3 gates Edit and the DTE view and send buttons, and 4 gates Void
            ' and Delete.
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

        ElseIf n = 3 Then
            ComboTipoDoc.Enabled = False
            RadioButtonOC.Enabled = False
            RadioButtonGD.Enabled = False
            RadioButtonCPU.Enabled = False
            RadioButtonEP.Enabled = False
            RadioButtonAEP.Enabled = False
            RadioButtonREP.Enabled = False

            PanelCabeza.Enabled = False
            PanelTotales.Enabled = False
            ' In view mode the resources panel stays editable only while MOD_AccionActual is
            ' "Nuevo", so lines can still be added right after a new header is saved.
            PanelRecursos.Enabled = IIf(MOD_AccionActual = "Nuevo", True, False)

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
            ButtonNotas.Enabled = True
            ButtonAdjuntos.Enabled = True
            btnverdte.Enabled = Valida_Usuario("E3", 3)
            ButtonEnviar.Enabled = Valida_Usuario("E3", 3)
            LblAccion.Text = "Vista"

            ' The approval button and the electronic-invoice panel are enabled only when the
            ' approval state differs from the initial aEstadoAprobado(0).
            If TxtEstadoAprobado.Text = aEstadoAprobado(0) Then
                ButtonAprobado.Enabled = False
                PanelFacElectronica.Enabled = False
            Else
                ButtonAprobado.Enabled = True
                PanelFacElectronica.Enabled = True
            End If

        End If

        ' Runs for every n, so ButtonRecNueva and wDesde always match the checked origin radio
        ' after a mode change.
        activa_boton()

    End Sub

    ''' <summary>
    ''' Checks the radios in a fixed order and the first checked one wins. CPU shows the fixed
    ''' caption "Para NC x Valor" while wDesde gets aClaseDoc(3). If none is checked, the button and
    ''' wDesde keep their previous values.
    ''' </summary>
    Private Sub activa_boton()
        If RadioButtonOC.Checked = True Then
            ButtonRecNueva.Enabled = True
            ButtonRecNueva.Text = aClaseDoc(0)
            wDesde = aClaseDoc(0)
        ElseIf RadioButtonGD.Checked = True Then
            ButtonRecNueva.Enabled = True
            ButtonRecNueva.Text = aClaseDoc(1)
            wDesde = aClaseDoc(1)
        ElseIf RadioButtonCPU.Checked = True Then
            ButtonRecNueva.Enabled = True
            ButtonRecNueva.Text = "Para NC x Valor"
            wDesde = aClaseDoc(3)
        ElseIf RadioButtonEP.Checked = True Then
            ButtonRecNueva.Enabled = True
            ButtonRecNueva.Text = aClaseDoc(2)
            wDesde = aClaseDoc(2)
        ElseIf RadioButtonAEP.Checked = True Then
            ButtonRecNueva.Enabled = True
            ButtonRecNueva.Text = aClaseDoc(4)
            wDesde = aClaseDoc(4)
        ElseIf RadioButtonREP.Checked = True Then
            ButtonRecNueva.Enabled = True
            ButtonRecNueva.Text = aClaseDoc(5)
            wDesde = aClaseDoc(5)
        ElseIf RadioButtonMaq.Checked = True Then
            ButtonRecNueva.Enabled = True
            ButtonRecNueva.Text = aClaseDoc(6)
            wDesde = aClaseDoc(6)
        End If
    End Sub

    ''' <summary>
    ''' Returns True when at least one compdocdetalle row has idcabeza equal to TxtIdCabeza.Text,
    ''' and False otherwise. No return type is declared, so the Boolean comes back as Object. It
    ''' runs on the shared Conn after Abre_Coneccion(False).
    ''' </summary>
    Private Function chequea_recursos()
        Abre_Coneccion(False)
        Dim Cmd As New SqlClient.SqlCommand
        ' Leyendo la tabla.
        Cmd.CommandText = String.Format("select idrec from compdocdetalle where idcabeza=@idcabeza")
        Cmd.Parameters.AddWithValue("@idcabeza", TxtIdCabeza.Text)
        Cmd.Connection = Conn


        Dim Drd As SqlClient.SqlDataReader
        ' Cargamos el resultado del SELECT
        Drd = Cmd.ExecuteReader
        ' Only the first row is read, because the result is just whether any row exists.
        If Drd.Read Then
            chequea_recursos = True
        Else
            chequea_recursos = False
        End If
    End Function

End Class
