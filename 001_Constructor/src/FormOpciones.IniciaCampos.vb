' Prepares the options form: Inicia_campos fills every combo with a fixed list of choices and a
' default selection and clears the text fields. Activa_Campos then enables or locks the panels and
' buttons for create, edit or view mode. The two llena_NotaVenta routines read stored visibility
' rows for the sales-note forms and show each row's flag as the Si/No choice of the matching
' combo. Those routines set SelectedIndex to 0 or 1, so the combos must already hold the items
' that Inicia_campos adds, or the assignment throws. Option Compare Text makes every string
' comparison here ignore case, including the country check and the control-name matches.
Option Compare Text
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.DataTable
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinTree
Imports Microsoft.Office.Interop.Excel
Imports Newtonsoft.Json
Partial Public Class FormOpciones
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Items.Add appends without clearing first, so running this method a second time on the same
    ''' form duplicates every list. Every Si/No combo puts "Si" at index 0 and "No" at index 1, and
    ''' the loader methods below depend on that order. The default is not uniform: some combos start
    ''' on Si (0) and others on No (1).
    ''' </summary>
    Private Sub Inicia_campos()
        ComboTipoConexBD.Items.Add("Remoto")
        ComboTipoConexBD.Items.Add("Local")
        ' SelectedIndex() = 0 written with parentheses is the same property assignment as
        ' SelectedIndex = 0 used further down.
        ComboTipoConexBD.SelectedIndex() = 0

        ComboGralAprob.Items.Add("Si")
        ComboGralAprob.Items.Add("No")
        ComboGralAprob.SelectedIndex() = 0

        ComboReplicaPersonas.Items.Add("Si")
        ComboReplicaPersonas.Items.Add("No")
        ComboReplicaPersonas.SelectedIndex() = 0

        ComboEditaUsuCotizacion.Items.Add("Si")
        ComboEditaUsuCotizacion.Items.Add("No")
        ComboEditaUsuCotizacion.SelectedIndex() = 0

        ' The level lists hold "1" to "5" in order, so the selected index is always the level
        ' minus one; choosing "3" gives index 2.
        ComboRecNiv.Items.Add("1")
        ComboRecNiv.Items.Add("2")
        ComboRecNiv.Items.Add("3")
        ComboRecNiv.Items.Add("4")
        ComboRecNiv.Items.Add("5")
        ComboRecNiv.SelectedIndex() = 0

        ComboRecCta.Items.Add("1")
        ComboRecCta.Items.Add("2")
        ComboRecCta.Items.Add("3")
        ComboRecCta.Items.Add("4")
        ComboRecCta.Items.Add("5")
        ComboRecCta.SelectedIndex() = 0

        ComboParNiv.Items.Add("1")
        ComboParNiv.Items.Add("2")
        ComboParNiv.Items.Add("3")
        ComboParNiv.Items.Add("4")
        ComboParNiv.Items.Add("5")
        ComboParNiv.SelectedIndex() = 0

        ComboConNiv.Items.Add("1")
        ComboConNiv.Items.Add("2")
        ComboConNiv.Items.Add("3")
        ComboConNiv.Items.Add("4")
        ComboConNiv.Items.Add("5")
        ComboConNiv.SelectedIndex() = 0

        ' The empty first entry lets index 0 mean no classification chosen. ComboConNiv1 to
        ' ComboConNiv8 all receive the same five entries in the same order, so an index means the
        ' same category in each of them.
        ComboConNiv1.Items.Add("")
        ComboConNiv1.Items.Add("Activos")
        ComboConNiv1.Items.Add("Pasivos")
        ComboConNiv1.Items.Add("Perdidas")
        ComboConNiv1.Items.Add("Ganancias")
        ComboConNiv1.SelectedIndex = 0

        ComboConNiv2.Items.Add("")
        ComboConNiv2.Items.Add("Activos")
        ComboConNiv2.Items.Add("Pasivos")
        ComboConNiv2.Items.Add("Perdidas")
        ComboConNiv2.Items.Add("Ganancias")
        ComboConNiv2.SelectedIndex = 0

        ComboConNiv3.Items.Add("")
        ComboConNiv3.Items.Add("Activos")
        ComboConNiv3.Items.Add("Pasivos")
        ComboConNiv3.Items.Add("Perdidas")
        ComboConNiv3.Items.Add("Ganancias")
        ComboConNiv3.SelectedIndex = 0

        ComboConNiv4.Items.Add("")
        ComboConNiv4.Items.Add("Activos")
        ComboConNiv4.Items.Add("Pasivos")
        ComboConNiv4.Items.Add("Perdidas")
        ComboConNiv4.Items.Add("Ganancias")
        ComboConNiv4.SelectedIndex = 0

        ComboConNiv5.Items.Add("")
        ComboConNiv5.Items.Add("Activos")
        ComboConNiv5.Items.Add("Pasivos")
        ComboConNiv5.Items.Add("Perdidas")
        ComboConNiv5.Items.Add("Ganancias")
        ComboConNiv5.SelectedIndex = 0

        ComboConNiv6.Items.Add("")
        ComboConNiv6.Items.Add("Activos")
        ComboConNiv6.Items.Add("Pasivos")
        ComboConNiv6.Items.Add("Perdidas")
        ComboConNiv6.Items.Add("Ganancias")
        ComboConNiv6.SelectedIndex = 0

        ComboConNiv7.Items.Add("")
        ComboConNiv7.Items.Add("Activos")
        ComboConNiv7.Items.Add("Pasivos")
        ComboConNiv7.Items.Add("Perdidas")
        ComboConNiv7.Items.Add("Ganancias")
        ComboConNiv7.SelectedIndex = 0

        ComboConNiv8.Items.Add("")
        ComboConNiv8.Items.Add("Activos")
        ComboConNiv8.Items.Add("Pasivos")
        ComboConNiv8.Items.Add("Perdidas")
        ComboConNiv8.Items.Add("Ganancias")
        ComboConNiv8.SelectedIndex = 0

        ' Three validation modes, with index 0, "Total", as the default.
        ComboConValidaV.Items.Add("Total")
        ComboConValidaV.Items.Add("Parcial")
        ComboConValidaV.Items.Add("Sin Validacion")
        ComboConValidaV.SelectedIndex() = 0

        ComboValidaOCVC.Items.Add("Si")
        ComboValidaOCVC.Items.Add("No")
        ComboValidaOCVC.SelectedIndex() = 0
        ComboValidaOCVV.Items.Add("Si")
        ComboValidaOCVV.Items.Add("No")
        ComboValidaOCVV.SelectedIndex() = 0

        ComboValidaOCVT.Items.Add("Si")
        ComboValidaOCVT.Items.Add("No")
        ComboValidaOCVT.SelectedIndex() = 0
        ComboValidaGDVT.Items.Add("Si")
        ComboValidaGDVT.Items.Add("No")
        ComboValidaGDVT.SelectedIndex() = 0

        ComboSubcontratosFP.Items.Add("Si")
        ComboSubcontratosFP.Items.Add("No")
        ComboSubcontratosFP.SelectedIndex() = 0

        ComboTratosFP.Items.Add("Si")
        ComboTratosFP.Items.Add("No")
        ComboTratosFP.SelectedIndex() = 0

        ComboVendible.Items.Add("Si")
        ComboVendible.Items.Add("No")
        ComboVendible.SelectedIndex() = 0

        ComboRepetirNroDoc.Items.Add("Si")
        ComboRepetirNroDoc.Items.Add("No")
        ComboRepetirNroDoc.SelectedIndex() = 0


        ' Entries run from "0" to "4", so here the selected index equals the number of years
        ' shown.
        ComboAnosAnteriores.Items.Add("0")
        ComboAnosAnteriores.Items.Add("1")
        ComboAnosAnteriores.Items.Add("2")
        ComboAnosAnteriores.Items.Add("3")
        ComboAnosAnteriores.Items.Add("4")
        ComboAnosAnteriores.SelectedIndex() = 0
        TxtGralContacto.Text = ""
        TxtCorreoSaliente.Text = ""
        TxtSMTPSaliente.Text = ""
        TxtClaveSaliente.Text = ""
        ' Assigning the integer 0 to Text stores the string "0" through Visual Basic's implicit
        ' conversion, and the port field starts as zero rather than empty. The same applies to the
        ' numeric fields set further down.
        txtpuertosaliente.Text = 0
        ChkSSL.Checked = False

        TxtRecNiv1.Text = ""
        TxtRecNiv2.Text = ""
        TxtRecNiv3.Text = ""
        TxtRecNiv4.Text = ""
        TxtRecNiv5.Text = ""

        TxtParNiv1.Text = ""
        TxtParNiv2.Text = ""
        TxtParNiv3.Text = ""
        TxtParNiv4.Text = ""
        TxtParNiv5.Text = ""

        TxtConNiv1.Text = ""
        TxtConNiv2.Text = ""
        TxtConNiv3.Text = ""
        TxtConNiv4.Text = ""
        TxtConNiv5.Text = ""

        TxtNotasOC.Text = ""

        ' Reads elements 0 to 2 of aTratamientoCosto, so that array must hold at least three
        ' entries or an IndexOutOfRangeException is raised. The combo index then matches the array
        ' index.
        ComboTratamientoCosto.Items.Add(aTratamientoCosto(0))
        ComboTratamientoCosto.Items.Add(aTratamientoCosto(1))
        ComboTratamientoCosto.Items.Add(aTratamientoCosto(2))
        ComboTratamientoCosto.SelectedIndex = 0

        TxtCuentaCostos.Text = ""
        TxtNombreCuentaCostos.Text = ""

        TxtCuentaFacAdelantoEP.Text = ""
        TxtNombreCuentaFacAdelantoEP.Text = ""
        TxtClasificadorCuentaAdelantoEP.Text = ""

        TxtCuentaFacRetencEP.Text = ""
        TxtNombreCuentaFacRetencEP.Text = ""
        TxtClasificadorCuentaRetencEP.Text = ""

        TxtBodCentral.Text = ""
        TxtPorcDesviacionOC.Text = 0
        TxtCantUbic1Part.Text = 0
        TxtAliasSBase.Text = ""

        ' The payment range starts at 30, and the same value is assigned again further down.
        TxtRangoFPago.Text = 30

        TxtImpVoucher.Text = ""
        TxtImpCotizacion.Text = ""

        ' Same pattern as the cost-treatment combo: aTipoPrecioBodega needs at least three
        ' entries, and the combo index mirrors the array index.
        ComboTipoPrecioBodega.Items.Add(aTipoPrecioBodega(0))
        ComboTipoPrecioBodega.Items.Add(aTipoPrecioBodega(1))
        ComboTipoPrecioBodega.Items.Add(aTipoPrecioBodega(2))
        ComboTipoPrecioBodega.SelectedIndex = 0

        TxtImpFacIvaRet.Text = ""
        TxtImpOCompra.Text = ""
        TxtImpCuadroComparativo.Text = ""

        ComboExigeObraInfBodega.Items.Add("Si")
        ComboExigeObraInfBodega.Items.Add("No")
        ComboExigeObraInfBodega.SelectedIndex = 0

        ' Three negative-stock policies. The default, index 0, is "Permitir".
        ComboStockNegativo.Items.Add("Permitir")
        ComboStockNegativo.Items.Add("Avisar")
        ComboStockNegativo.Items.Add("No Permitir")
        ComboStockNegativo.SelectedIndex = 0

        ' The text of item 0 changes with VELTEVIK_NombreCR, so only the index (0 or 1) identifies the
        ' choice reliably.
        ComboTipoCalculoPU.Items.Add("Por " & VELTEVIK_NombreCR.Trim) '0
        ComboTipoCalculoPU.Items.Add("Por Empresa") '1
        ComboTipoCalculoPU.SelectedIndex = 0

        TxtDefNombreClase.Text = ""
        TxtDefNombreGrupo.Text = ""
        TxtDefNombrePartida.Text = ""

        ' From here on several Si/No combos default to index 1, "No", unlike the earlier ones.
        ComboCAdicionalesOC.Items.Add("Si")
        ComboCAdicionalesOC.Items.Add("No")
        ComboCAdicionalesOC.SelectedIndex = 1

        ComboModificaVouchersAut.Items.Add("Si")
        ComboModificaVouchersAut.Items.Add("No")
        ComboModificaVouchersAut.SelectedIndex = 1

        ComboModificaCRObra.Items.Add("Si")
        ComboModificaCRObra.Items.Add("No")
        ComboModificaCRObra.SelectedIndex = 1

        ComboTrataAnticipo.Items.Add("Si")
        ComboTrataAnticipo.Items.Add("No")
        ComboTrataAnticipo.SelectedIndex = 0

        ComboComprasFP.Items.Add("Si")
        ComboComprasFP.Items.Add("No")
        ComboComprasFP.SelectedIndex = 0

        ComboTipoFVence.Items.Add("Si")
        ComboTipoFVence.Items.Add("No")
        ComboTipoFVence.SelectedIndex = 1

        ComboCtrlAsignaEP.Items.Add("Si")
        ComboCtrlAsignaEP.Items.Add("No")
        ComboCtrlAsignaEP.SelectedIndex = 1

        TxtRangoFPago.Text = 30

        ComboEsFElect.Items.Add("Si")
        ComboEsFElect.Items.Add("No")
        ComboEsFElect.SelectedIndex = 1

        ComboActivarFElect.Items.Add("Si")
        ComboActivarFElect.Items.Add("No")
        ComboActivarFElect.SelectedIndex = 1

        ComboConNVenta.Items.Add("Si")
        ComboConNVenta.Items.Add("No")
        ComboConNVenta.SelectedIndex = 1

        ComboBloqRet.Items.Add("Si")
        ComboBloqRet.Items.Add("No")
        ComboBloqRet.SelectedIndex = 1

        ComboBloqAde.Items.Add("Si")
        ComboBloqAde.Items.Add("No")
        ComboBloqAde.SelectedIndex = 1

        ComboAprobFacEP.Items.Add("Si")
        ComboAprobFacEP.Items.Add("No")
        ComboAprobFacEP.SelectedIndex = 1

        ComboAprobFacRet.Items.Add("Si")
        ComboAprobFacRet.Items.Add("No")
        ComboAprobFacRet.SelectedIndex = 1

        ComboAprobFacAde.Items.Add("Si")
        ComboAprobFacAde.Items.Add("No")
        ComboAprobFacAde.SelectedIndex = 1

        ComboAprobFacLiq.Items.Add("Si")
        ComboAprobFacLiq.Items.Add("No")
        ComboAprobFacLiq.SelectedIndex = 1

        ' This combo's name is all lower case. Visual Basic identifiers ignore case, so it
        ' resolves to whatever control the form declares under that name.
        combocalcfin.Items.Add("Si")
        combocalcfin.Items.Add("No")
        combocalcfin.SelectedIndex = 0

        ComboEditaPrecBod.Items.Add("Si")
        ComboEditaPrecBod.Items.Add("No")
        ComboEditaPrecBod.SelectedIndex = 0

        ' The VI level and account combos repeat the 1 to 5 lists used for ComboRecNiv and
        ' ComboRecCta, with the same index-equals-level-minus-one mapping.
        ComboVIRecNiv.Items.Add("1")
        ComboVIRecNiv.Items.Add("2")
        ComboVIRecNiv.Items.Add("3")
        ComboVIRecNiv.Items.Add("4")
        ComboVIRecNiv.Items.Add("5")
        ComboVIRecNiv.SelectedIndex() = 0

        TxtVIRecNiv1.Text = ""
        TxtVIRecNiv2.Text = ""
        TxtVIRecNiv3.Text = ""
        TxtVIRecNiv4.Text = ""
        TxtVIRecNiv5.Text = ""

        ComboVIRecCta.Items.Add("1")
        ComboVIRecCta.Items.Add("2")
        ComboVIRecCta.Items.Add("3")
        ComboVIRecCta.Items.Add("4")
        ComboVIRecCta.Items.Add("5")
        ComboVIRecCta.SelectedIndex() = 0

        ComboVIPieRes.Items.Add("Si")
        ComboVIPieRes.Items.Add("No")
        ComboVIPieRes.SelectedIndex = 0

        ' Index 0 is "+" and index 1 is "-".
        ComboSigno.Items.Add("+")
        ComboSigno.Items.Add("-")
        ComboSigno.SelectedIndex = 0

        TxtPais.Text = ""
        TxtMoneda.Text = ""

        comboAsignAreaPart.Items.Add("Si")
        comboAsignAreaPart.Items.Add("No")
        comboAsignAreaPart.SelectedIndex = 0

        ComboContUsaRef.Items.Add("Si")
        ComboContUsaRef.Items.Add("No")
        ComboContUsaRef.SelectedIndex = 0

        ComboImpVoucherHojaContinua.Items.Add("Si")
        ComboImpVoucherHojaContinua.Items.Add("No")
        ComboImpVoucherHojaContinua.SelectedIndex = 1

        ComboDigitaContDTE.Items.Add("Si")
        ComboDigitaContDTE.Items.Add("No")
        ComboDigitaContDTE.SelectedIndex = 1

        ComboRecuperaIVA.Items.Add("Si")
        ComboRecuperaIVA.Items.Add("No")
        ComboRecuperaIVA.SelectedIndex = 0

        ' These four combos (payment, cost centre, order reference and the date fields below) are
        ' the ones llena_NotaVenta and llena_NotaVenta2 later overwrite from stored control rows.
        ' Their defaults here only last when no stored row matches.
        comboPago.Items.Add("Si")
        comboPago.Items.Add("No")
        comboPago.SelectedIndex = 1

        ComboRefCC.Items.Add("Si")
        ComboRefCC.Items.Add("No")
        ComboRefCC.SelectedIndex = 1

        ComboRefOc.Items.Add("Si")
        ComboRefOc.Items.Add("No")
        ComboRefOc.SelectedIndex = 1

        comboFDesde.Items.Add("Si")
        comboFDesde.Items.Add("No")
        comboFDesde.SelectedIndex = 0

        ComboFeHasta.Items.Add("Si")
        ComboFeHasta.Items.Add("No")
        ComboFeHasta.SelectedIndex = 0

        ComboVencimientoF.Items.Add("Si")
        ComboVencimientoF.Items.Add("No")
        ComboVencimientoF.SelectedIndex = 0

        comboCantidadF.Items.Add("Si")
        comboCantidadF.Items.Add("No")
        comboCantidadF.SelectedIndex = 0

        ComboOCDesdeNV.Items.Add("Si")
        ComboOCDesdeNV.Items.Add("No")
        ComboOCDesdeNV.SelectedIndex = 1

        ComboDD.Items.Add("Si")
        ComboDD.Items.Add("No")
        ComboDD.SelectedIndex = 0

        ComboFlete.Items.Add("Si")
        ComboFlete.Items.Add("No")
        ComboFlete.SelectedIndex = 0

        ' Index 0 selects payment from the account analysis and index 1 from the DTE payment
        ' button.
        comboDteAnalisis.Items.Add("Desde Análisis de Cuenta")
        comboDteAnalisis.Items.Add("Desde Botón Pago en DTE")
        comboDteAnalisis.SelectedIndex = 0

        ComboNotaVenta.Items.Add("Muestra todas las NV del cliente")
        ComboNotaVenta.Items.Add("Muestra solo NV seleccionadas")
        ComboNotaVenta.SelectedIndex = 0

        CboNombreObra.Items.Add("Obra")
        CboNombreObra.Items.Add("Sucursal")
        CboNombreObra.SelectedIndex = 0

        ComboUsarCtasFavoritas.Items.Add("Si")
        ComboUsarCtasFavoritas.Items.Add("No")
        ComboUsarCtasFavoritas.SelectedIndex = 1

        ComboValidaIniPartida.Items.Add("Si")
        ComboValidaIniPartida.Items.Add("No")
        ComboValidaIniPartida.SelectedIndex = 1

        ComboValidaVoucherDesc.Items.Add("Si")
        ComboValidaVoucherDesc.Items.Add("No")
        ComboValidaVoucherDesc.SelectedIndex = 1

        ' The calendar starts unchecked and its panel hidden. Activa_Campos in edit mode later
        ' enables PanelCalendario only when ChkCalendario is checked.
        ChkCalendario.Checked = False
        PanelCalendario.Visible = False

        ' Uses the same VELTEVIK_NombreCR term as the first ComboTipoCalculoPU item, so the label and
        ' the list name the same unit.
        LabelExigeObra.Text = "Exige " & VELTEVIK_NombreCR.Trim & " en informes"
        PanelEmpresaOrigen.Visible = False

        ' Under Option Compare Text this match ignores case, so "PERU" also qualifies. For any
        ' other country the two panels keep whatever visibility and enabled state they already
        ' had.
        If VELTEVIK_Pais = "Peru" Then
            PanelPetroleo.Visible = False
            PanelPetroleo.Enabled = False

            PanelClasif.Visible = False
            PanelClasif.Enabled = False

        End If
        ' The currency routines run last, after every field has been reset. Any field they fill is
        ' therefore not blanked again by the assignments above.
        monedaempresa()
        monedapais()
    End Sub

    ''' <summary>
    ''' n selects the mode: 1 creates, 2 edits, 3 only views. Any other value changes nothing.
    ''' Saving is always allowed when creating. In edit mode saving depends on Valida_Usuario("A2",
    ''' 3). In view mode that same check decides whether the edit button is offered, so a user who
    ''' fails it can only look.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)
        If n = 1 Then 'Nuevo
            ' Create mode enables all the listed panels and the calendar checkbox. It does not set
            ' PanelCalendario itself, so that panel keeps its current enabled state.
            Panel1.Enabled = True : Panel2.Enabled = True : Panel3.Enabled = True : Panel4.Enabled = True : Panel5.Enabled = True
            Panel6.Enabled = True : PanelClasificador.Enabled = True : Panel7.Enabled = True : Panel8.Enabled = True
            Panel9.Enabled = True : Panel10.Enabled = True : Panel12.Enabled = True

            ChkCalendario.Enabled = True
            ButtonGrabar.Enabled = True : ButtonEditar.Enabled = False
            LblAccion.Text = "Creando..."
        ElseIf n = 2 Then 'Editar
            Panel1.Enabled = True : Panel2.Enabled = True : Panel3.Enabled = True : Panel4.Enabled = True : Panel5.Enabled = True
            Panel6.Enabled = True : PanelClasificador.Enabled = True : Panel7.Enabled = True : Panel8.Enabled = True
            Panel9.Enabled = True : Panel10.Enabled = True

            Panel12.Enabled = True

            ChkCalendario.Enabled = True
            ' Keeps the calendar panel's enabled state in step with the checkbox at the moment
            ' edit mode starts.
            If ChkCalendario.Checked Then PanelCalendario.Enabled = True Else PanelCalendario.Enabled = False

            ' The edit button is disabled while editing so that edit mode cannot be entered twice.
            ' Saving is allowed only when the permission check passes.
            ButtonGrabar.Enabled = Valida_Usuario("A2", 3) : ButtonEditar.Enabled = False
            LblAccion.Text = "Editando..."
        ElseIf n = 3 Then 'Vista
            Panel1.Enabled = False : Panel2.Enabled = False : Panel3.Enabled = False : Panel4.Enabled = False : Panel5.Enabled = False
            Panel6.Enabled = False : PanelClasificador.Enabled = False : Panel7.Enabled = False : Panel8.Enabled = False
            Panel9.Enabled = False : Panel10.Enabled = False

            Panel12.Enabled = False
            ' The edit button is the only control view mode may enable, and only when the same
            ' permission check passes.
            ButtonGrabar.Enabled = False : ChkCalendario.Enabled = False
            ButtonEditar.Enabled = Valida_Usuario("A2", 3)
            LblAccion.Text = "Vista"
        End If
    End Sub
    ''' <summary>
    ''' Loads the rows stored for "FormVNotaVentaE" through Opciones_Control. Each row names a
    ''' control and carries a Visible flag. A visible control shows as "Si" (index 0) and a hidden
    ''' one as "No" (index 1). Rows whose names match none of the checks are skipped. If a name
    ''' occurs more than once, the last row read decides. An empty table leaves the defaults from
    ''' Inicia_campos in place.
    ''' </summary>
    Private Sub llena_NotaVenta()
        Dim ds As DataSet, wControl As String, wVisible As Boolean

        ds = Opciones_Control(VELTEVIK_Cliente, VELTEVIK_Empresa, "FormVNotaVentaE")

        ' Assumes the DataSet returned has at least one table. Rows are read in table order.
        For i = 0 To ds.Tables(0).Rows.Count - 1
            wControl = ds.Tables(0).Rows(i).Item("Control").ToString.Trim
            ' The Visible cell is converted implicitly to Boolean. A DBNull value would throw an
            ' InvalidCastException here.
            wVisible = ds.Tables(0).Rows(i).Item("Visible")

            ' In a nested single-line If, the Else belongs to the inner If. A row for a different
            ' control therefore leaves the combo untouched instead of forcing it to "No".
            If wControl = "pnpagowp" Then If wVisible Then comboPago.SelectedIndex = 0 Else comboPago.SelectedIndex = 1
            If wControl = "PnCCostos" Then If wVisible Then ComboRefCC.SelectedIndex = 0 Else ComboRefCC.SelectedIndex = 1
            If wControl = "pnNroOC" Then If wVisible Then ComboRefOc.SelectedIndex = 0 Else ComboRefOc.SelectedIndex = 1
            If wControl = "pnTipoNV" Then If wVisible Then ComboRefOc.SelectedIndex = 0 Else ComboRefOc.SelectedIndex = 1
            If wControl = "pnNombreDD" Then If wVisible Then ComboDD.SelectedIndex = 0 Else ComboDD.SelectedIndex = 1
            If wControl = "pnflete" Then If wVisible Then ComboFlete.SelectedIndex = 0 Else ComboFlete.SelectedIndex = 1
        Next
    End Sub
    ''' <summary>
    ''' Works like llena_NotaVenta, but reads the rows stored for "FormVNotaVentaEE". It maps the
    ''' visibility of the from, to and due-date pickers onto their three Si/No combos, with 0 for
    ''' visible and 1 for hidden.
    ''' </summary>
    Private Sub llena_NotaVenta2()
        Dim ds As DataSet, wControl As String, wVisible As Boolean

        ds = Opciones_Control(VELTEVIK_Cliente, VELTEVIK_Empresa, "FormVNotaVentaEE")

        For i = 0 To ds.Tables(0).Rows.Count - 1
            wControl = ds.Tables(0).Rows(i).Item("Control").ToString.Trim
            ' The same implicit Boolean conversion as in llena_NotaVenta applies, so a null
            ' Visible cell throws here too.
            wVisible = ds.Tables(0).Rows(i).Item("Visible")

            ' As above, the Else binds to the inner If, so only a row that names this date panel
            ' can change comboFDesde.
            If wControl = "pnDTPDesde" Then If wVisible Then comboFDesde.SelectedIndex = 0 Else comboFDesde.SelectedIndex = 1
            If wControl = "pnDTPHasta" Then If wVisible Then ComboFeHasta.SelectedIndex = 0 Else ComboFeHasta.SelectedIndex = 1
            If wControl = "pnDTPVencimiento" Then If wVisible Then ComboVencimientoF.SelectedIndex = 0 Else ComboVencimientoF.SelectedIndex = 1
        Next
    End Sub
End Class
