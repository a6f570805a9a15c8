' Sets up a document entry form for a sale or purchase: it loads the chosen document into the
' form, shows or hides alias fields and total panels from company-wide VELTEVIK_ settings, and
' picks an editing mode from whether a document id exists. Load copies the current action and key
' from shared globals, runs the visibility setup, fills the fields, and loads detail lines only
' for an existing document. It then loads document-type settings into objTipoDoc, which the
' electronic-document number step reads. Activated reloads the detail on every activation, and
' FormClosing calls ClearMemory. Option Compare Text makes every string test here
' case-insensitive, so "Si", "SI" and "si" compare equal.
Option Compare Text

Imports System.Net.Mail
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine                  ' Libreria de Crystal
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinMaskedEdit
' Para conexion con Excel
Imports Excel = Microsoft.Office.Interop.Excel

Imports Constructor.Modulo_Conexion
Imports Constructor.ModuloFacturacion
Imports Constructor.ModuloVentas

Partial Public Class FormECompraDocM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs each time the form becomes the active window, including when the user comes back from a
    ''' modal search or another form. The detail is therefore re-read after any change made
    ''' elsewhere, not only once at load.
    ''' </summary>
    Private Sub FormECompraDoc_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        Llena_Detalle()                                ' Para que se vean los elementos de la venta o compra
    End Sub

    ''' <summary>
    ''' Calls ClearMemory on every close attempt, before the close is known to go ahead, because
    ''' nothing here sets e.Cancel.
    ''' </summary>
    Private Sub FormECompraDoc_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormECompraDoc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Creates objTipoDoc before anything else because LlenaVariables_TipoDoc fills it further
        ' down and the retention/DTE test reads its fields.
        objTipoDoc = New TipoDoc

        ' This copies the action once at load. The "NUEVO" test below still reads VELTEVIK_AccionActual
        ' directly, not this copy.
        MOD_AccionActual = VELTEVIK_AccionActual                        ' Se recibe desde menu principal o desde FormModal Buscar
        ' VELTEVIK_LlaveActual holds the key of the document being modified. It becomes the id
        ' that the Val test below uses to choose the editing mode.
        TxtIdCabeza.Text = VELTEVIK_LlaveActual                         ' Si es modificacion trae el TxtIdCabeza del Documento que se va a modificar
        KeyBuscar = 0
        WModif_Detalle = True
        ' The visibility setup runs before Inicia_campos and Llena_Campos, so those routines see
        ' the alias controls already shown or hidden. The fixed hides further down run after it
        ' and override it.
        Inicia_variables_VELTEVIK()
        Inicia_campos()
        ' diferencia de decimales permitidos entre neto y detalle 
        xRangoTolerancia = 0.02
        Llena_Campos()

        ' Detail rows are loaded only for a document that already exists. For "NUEVO" the grid
        ' stays as Inicia_campos left it, and the comparison ignores case.
        If VELTEVIK_AccionActual <> "NUEVO" Then llenaDetalleDoc()

        ' Val returns 0 for an empty or non-numeric id. For example, "" gives 0 and selects mode
        ' 1, while "125" gives 125 and selects mode 3.
        If Val(TxtIdCabeza.Text) <> 0 Then
            Activa_Campos(3)                                       ' Documento Ya contabilizado
        Else
            Activa_Campos(1)                                       ' Documento Nuevo
        End If

        ' Reads the combo text after Llena_Campos has run, so the document-type settings match the
        ' type just loaded into the form. Trim removes padding around the name.
        LlenaVariables_TipoDoc(ComboTipoDoc.Text.Trim)

        ' All three tests use And, so each is evaluated. The "si" comparisons ignore case. For
        ' example, ZConRetencion "Si", ZCDTE "SI" and an empty status all pass, so the document
        ' number is updated. A status of "pendiente" blocks the update.
        If objTipoDoc.ZConRetencion = "si" And objTipoDoc.ZCDTE = "si" And TxtEstadoDTE.Text <> "PENDIENTE" Then
            Actualiza_NroDoc_DocCabeza()
        End If

        ToolTip1.SetToolTip(btnenviardtemail, "Envía PDF del DTE al e-mail del Contacto y a usted.")
        ToolTip1.SetToolTip(btn_verificasii, "Verifica estado de Aceptación por SII del DTE, en caso de rechazo o con reparos ver Observaciones en Botón Notas. Con Reparos: significa que el DTE fue aceptado pero con Observaciones menores, puedes utilizado ")
        NombreID.Text = VELTEVIK_NombreID

        ' These controls are hidden after Inicia_variables_VELTEVIK has run, so they stay hidden
        ' whatever the company settings say.
        Label80.Visible = False
        dtpFecha3.Visible = False
        txtAliasDoc_Numerico4.Visible = False
        txtAliasDoc_Numerico5.Visible = False
        AliasDoc_Numerico4.Visible = False
        AliasDoc_Numerico5.Visible = False
        LblTotales.Visible = False

        ' Relocate runs after all visibility changes, so it moves controls regardless of whether
        ' they are shown.
        Relocate()

        ' The comparison is case-insensitive under Option Compare Text, so "GUATEMALA" also shows
        ' the pop-up button. Every other country hides it explicitly.
        If VELTEVIK_Pais = "Guatemala" Then
            btnAbrePopUp.Visible = True
        Else
            btnAbrePopUp.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Swaps the layout of the first header row for two countries. The first text alias label and
    ''' box move to the left edge, at x 8 and 90, and the number label and box shift right to x 190
    ''' and 263. Other countries keep the designer positions.
    ''' </summary>
    Private Sub Relocate()
        ' ToUpper makes the match independent of how the country name is capitalised.
        If VELTEVIK_Pais.ToUpper = "PERU" Or VELTEVIK_Pais.ToUpper = "GUATEMALA" Then
            Label2.Location = New Point(190, 10)
            TxtNroDoc.Location = New Point(263, 7)
            AliasDoc_Texto1.Location = New Point(8, 10)
            txtAliasDoc_Texto1.Location = New Point(90, 6)

        End If
    End Sub
    ''' <summary>
    ''' Applies the company's alias configuration. Each flag equal to "Si" copies the configured
    ''' caption into its label and shows the label with its input or panel. Any other value hides
    ''' them. The first block covers header fields and panels, and the second covers the detail
    ''' ("_B") panels. Chilean-style header panels and their GT counterparts are switched together,
    ''' so both layouts follow the same flag.
    ''' </summary>
    Private Sub Inicia_variables_VELTEVIK()

        'alias de Documentos

        If VELTEVIK_Visible_AliasDoc_Texto1 = "Si" Then
            AliasDoc_Texto1.Text = VELTEVIK_AliasDoc_Texto1
            AliasDoc_Texto1.Visible = True
            txtAliasDoc_Texto1.Visible = True
        Else
            AliasDoc_Texto1.Visible = False
            txtAliasDoc_Texto1.Visible = False
        End If

        If VELTEVIK_Visible_AliasDoc_Texto2 = "Si" Then
            AliasDoc_Texto2.Text = VELTEVIK_AliasDoc_Texto2
            AliasDoc_Texto2.Visible = True
            txtAliasDoc_Texto2.Visible = True
        Else
            txtAliasDoc_Texto2.Visible = False
            AliasDoc_Texto2.Visible = False
        End If

        If VELTEVIK_Visible_AliasDoc_Texto3 = "Si" Then
            AliasDoc_Texto3.Text = VELTEVIK_AliasDoc_Texto3
            AliasDoc_Texto3.Visible = True
            txtAliasDoc_Texto3.Visible = True
        Else
            AliasDoc_Texto3.Visible = False
            txtAliasDoc_Texto3.Visible = False
        End If

        If VELTEVIK_Visible_AliasDoc_Texto4 = "Si" Then
            AliasDoc_Texto4.Text = VELTEVIK_AliasDoc_Texto4
            AliasDoc_Texto4.Visible = True
            txtAliasDoc_Texto4.Visible = True
        Else
            AliasDoc_Texto4.Visible = False
            txtAliasDoc_Texto4.Visible = False
        End If

        If VELTEVIK_Visible_AliasDoc_Texto5 = "Si" Then
            AliasDoc_Texto5.Text = VELTEVIK_AliasDoc_Texto5
            AliasDoc_Texto5.Visible = True
            txtAliasDoc_Texto5.Visible = True
        Else
            AliasDoc_Texto5.Visible = False
            txtAliasDoc_Texto5.Visible = False
        End If

        If VELTEVIK_Visible_AliasDoc_Texto6 = "Si" Then
            AliasDoc_Texto6.Text = VELTEVIK_AliasDoc_Texto6
            AliasDoc_Texto6.Visible = True
            txtAliasDoc_Texto6.Visible = True
        Else
            AliasDoc_Texto6.Visible = False
            txtAliasDoc_Texto6.Visible = False
        End If

        ' One flag drives both header sum panels, the standard one and the GT one. The caption is
        ' set once, on AliasDoc_SumasCab.
        If VELTEVIK_Visible_AliasDoc_SumasCab = "Si" Then
            AliasDoc_SumasCab.Text = VELTEVIK_AliasDoc_SumasCab
            PanelSumasCab.Visible = True
            PanelSumasCabGT.Visible = True
        Else
            PanelSumasCab.Visible = False
            PanelSumasCabGT.Visible = False
        End If

        If VELTEVIK_Visible_AliasDoc_Anticipo = "Si" Then
            AliasDoc_Anticipo.Text = VELTEVIK_AliasDoc_Anticipo
            PanelAnticiposCab.Visible = True
        Else
            PanelAnticiposCab.Visible = False
        End If

        If VELTEVIK_Visible_AliasDoc_Descuentos = "Si" Then
            AliasDoc_Descuentos.Text = VELTEVIK_AliasDoc_Descuentos
            PanelDescuentosCab.Visible = True
        Else
            PanelDescuentosCab.Visible = False
        End If

        If VELTEVIK_Visible_AliasDoc_SubtotCompras = "Si" Then
            AliasDoc_SubtotCompras.Text = VELTEVIK_AliasDoc_SubtotCompras
            PanelSubTotComprasCab.Visible = True
        Else
            PanelSubTotComprasCab.Visible = False
        End If

        If VELTEVIK_Visible_AliasDoc_Afectos = "Si" Then
            AliasDoc_Afectos.Text = VELTEVIK_AliasDoc_Afectos
            PanelAfectosCab.Visible = True
            PanelAfectoCabGT.Visible = True
        Else
            PanelAfectosCab.Visible = False
            PanelAfectoCabGT.Visible = False
        End If

        If VELTEVIK_Visible_AliasDoc_Exento = "Si" Then
            AliasDoc_Exento.Text = VELTEVIK_AliasDoc_Exento
            PanelExentoCab.Visible = True
            PanelExentoCabGT.Visible = True

        Else
            PanelExentoCab.Visible = False
            PanelExentoCabGT.Visible = False
        End If

        If VELTEVIK_Visible_AliasDoc_Exento2 = "Si" Then
            AliasDoc_Exento2.Text = VELTEVIK_AliasDoc_Exento2
            PanelExento2Cab.Visible = True
        Else
            PanelExento2Cab.Visible = False
        End If

        If VELTEVIK_Visible_AliasDoc_Especifico = "Si" Then
            AliasDoc_Especifico.Text = VELTEVIK_AliasDoc_Especifico
            PanelEspecificoCab.Visible = True
            PanelEspecificoCabGT.Visible = True
        Else
            PanelEspecificoCab.Visible = False
            PanelEspecificoCabGT.Visible = False
        End If

        If VELTEVIK_Visible_AliasDoc_Especifico2 = "Si" Then
            AliasDoc_Especifico2.Text = VELTEVIK_AliasDoc_Especifico2
            PanelEspecifico2Cab.Visible = True
        Else
            PanelEspecifico2Cab.Visible = False
        End If

        If VELTEVIK_Visible_AliasDoc_TotalIVA = "Si" Then
            AliasDoc_TotalIVA.Text = VELTEVIK_AliasDoc_TotalIVA
            PanelTotalIvaCab.Visible = True
            PanelTotalIVACabGT.Visible = True
        Else
            PanelTotalIvaCab.Visible = False
            PanelTotalIVACabGT.Visible = False
        End If

        If VELTEVIK_Visible_AliasDoc_IvaCredito = "Si" Then
            AliasDoc_CredIVA.Text = VELTEVIK_AliasDoc_IvaCredito
            PanelIvaCredCab.Visible = True
        Else
            PanelIvaCredCab.Visible = False
        End If

        If VELTEVIK_Visible_AliasDoc_RetIVA = "Si" Then
            AliasDoc_RetIVA.Text = VELTEVIK_AliasDoc_RetIVA
            PanelRetIvaCab.Visible = True
            PanelRetIVACabGT.Visible = True
        Else
            PanelRetIvaCab.Visible = False
            PanelRetIVACabGT.Visible = False
        End If

        ' Besides the two retention panels, this branch also shows PanelISRAPagar.
        If VELTEVIK_Visible_AliasDoc_RetImpRenta = "Si" Then
            AliasDoc_ImpRent.Text = VELTEVIK_AliasDoc_RetImpRenta
            PanelImpRentCab.Visible = True
            PanelImpRentCabGT.Visible = True
            PanelISRAPagar.Visible = True
        Else
            PanelImpRentCab.Visible = False
            PanelImpRentCabGT.Visible = False
        End If

        If VELTEVIK_Visible_AliasDoc_OtrosTributos = "Si" Then
            AliasDoc_OtrosTributos.Text = VELTEVIK_AliasDoc_OtrosTributos
            PanelOtrosTributosCab.Visible = True
        Else
            PanelOtrosTributosCab.Visible = False
        End If

        If VELTEVIK_Visible_AliasDoc_OtrosTributo2 = "Si" Then
            AliasDoc_OtrosTributos2.Text = VELTEVIK_AliasDoc_OtrosTributo2
            PanelOtrosTributos2Cab.Visible = True
        Else
            PanelOtrosTributos2Cab.Visible = False
        End If

        If VELTEVIK_Visible_AliasDoc_Numerico1 = "Si" Then
            AliasDoc_Numerico1.Text = VELTEVIK_AliasDoc_Numerico1
            AliasDoc_Numerico1.Visible = True
            txtNumerico1.Visible = True
        Else
            AliasDoc_Numerico1.Visible = False
            txtNumerico1.Visible = False
        End If

        If VELTEVIK_Visible_AliasDoc_Numerico2 = "Si" Then
            AliasDoc_numerico2.Text = VELTEVIK_AliasDoc_Numerico2
            AliasDoc_numerico2.Visible = True
            txtNumerico2.Visible = True
        Else
            AliasDoc_numerico2.Visible = False
            txtNumerico2.Visible = False
        End If

        If VELTEVIK_Visible_AliasDoc_Numerico3 = "Si" Then
            AliasDoc_numerico3.Text = VELTEVIK_AliasDoc_Numerico3
            AliasDoc_numerico3.Visible = True
            txtNumerico3.Visible = True
        Else
            AliasDoc_numerico3.Visible = False
            txtNumerico3.Visible = False
        End If

        ' The date fields take their visibility straight from the alias value, not from a separate
        ' Visible_ flag. No caption is copied, so the labels keep their designer text.
        If VELTEVIK_AliasDoc_Fecha1 = "Si" Then
            Fecha1.Visible = True
            dtpFecha1.Visible = True
        Else
            Fecha1.Visible = False
            dtpFecha1.Visible = False
        End If

        If VELTEVIK_AliasDoc_Fecha2 = "Si" Then
            fecha2.Visible = True
            dtpFecha2.Visible = True
        Else
            fecha2.Visible = False
            dtpFecha2.Visible = False
        End If


        ' VELTEVIK_Visible_SubTotalFinal also controls SubTotalPie further down, so the header and
        ' footer subtotal captions always match.
        If VELTEVIK_Visible_SubTotalFinal = "Si" Then
            SubTotal.Text = VELTEVIK_AliasDoc_SubTotalFinal
            PanelSubTotalFinalCab.Visible = True
        Else
            PanelSubTotalFinalCab.Visible = False
        End If

        ' alias para detalle 
        If VELTEVIK_Visible_AliasDoc_Anticipo = "Si" Then
            AliasDoc_Anticipo_B.Text = VELTEVIK_AliasDoc_Anticipo
            PanelAnticipo.Visible = False
        Else
            PanelAnticipo.Visible = False

        End If

        If VELTEVIK_Visible_AliasDoc_Descuentos = "Si" Then
            AliasDoc_Descuentos_B.Text = VELTEVIK_AliasDoc_Descuentos
            PanelDescuentos.Visible = False
        Else
            PanelDescuentos.Visible = False
        End If
        If VELTEVIK_Visible_AliasDoc_SubtotCompras = "Si" Then
            AliasDoc_SubtotCompras_B.Text = VELTEVIK_AliasDoc_SubtotCompras
            PanelSubTotCompra.Visible = True
        Else
            PanelSubTotCompra.Visible = False
        End If
        If VELTEVIK_Visible_AliasDoc_Afectos = "Si" Then
            AliasDoc_Afectos_B.Text = VELTEVIK_AliasDoc_Afectos
            PanelAfectos.Visible = True
        Else
            PanelAfectos.Visible = False
        End If

        If VELTEVIK_Visible_AliasDoc_Exento = "Si" Then
            AliasDoc_Exento_B.Text = VELTEVIK_AliasDoc_Exento
            PanelExentos.Visible = True
        Else
            PanelExentos.Visible = False
        End If

        If VELTEVIK_Visible_AliasDoc_Exento2 = "Si" Then
            AliasDoc_Exento2_B.Text = VELTEVIK_AliasDoc_Exento2
            PanelExentos2.Visible = True
        Else
            PanelExentos2.Visible = False
        End If

        If VELTEVIK_Visible_AliasDoc_Especifico = "Si" Then
            AliasDoc_Especifico_B.Text = VELTEVIK_AliasDoc_Especifico
            PanelEspecifico.Visible = True
        Else
            PanelEspecifico.Visible = False
        End If

        If VELTEVIK_Visible_AliasDoc_Especifico2 = "Si" Then
            AliasDoc_Especifico2_B.Text = VELTEVIK_AliasDoc_Especifico2
            PanelEspecifico2.Visible = True
        Else
            PanelEspecifico2.Visible = False
        End If
        ' SubTotalPie
        If VELTEVIK_Visible_SubTotalFinal = "Si" Then
            AliasDoc_SubTotalPie.Text = VELTEVIK_AliasDoc_SubTotalFinal
            SubTotalPie.Visible = True
        Else
            SubTotalPie.Visible = False
        End If

        If VELTEVIK_Visible_AliasDoc_SumasCab = "Si" Then
            LblSuma.Text = VELTEVIK_AliasDoc_SumasCab
            PanelSuma.Visible = False
        Else
            PanelSuma.Visible = False
        End If

        If VELTEVIK_Visible_AliasDoc_TotalIVA = "Si" Then
            AliasDoc_TotalIVA_B.Text = VELTEVIK_AliasDoc_TotalIVA
            PanelTotalIva.Visible = False
        Else
            PanelTotalIva.Visible = False
        End If

        If VELTEVIK_Visible_AliasDoc_IvaCredito = "Si" Then
            AliasDoc_CredIVA_B.Text = VELTEVIK_AliasDoc_IvaCredito
            PanelCreditoIva.Visible = False
        Else
            PanelCreditoIva.Visible = False
        End If

        If VELTEVIK_Visible_AliasDoc_RetIVA = "Si" Then
            AliasDoc_RetIVA_B.Text = VELTEVIK_AliasDoc_RetIVA
            PanelRetIva.Visible = False
        Else
            PanelRetIva.Visible = False
        End If

        If VELTEVIK_Visible_AliasDoc_RetImpRenta = "Si" Then
            AliasDoc_ImpRent_B.Text = VELTEVIK_AliasDoc_RetImpRenta
            PanelimpRent.Visible = False
        Else
            PanelimpRent.Visible = False
        End If

        ' "SI" matches a configured "Si" because comparison ignores case.
        If VELTEVIK_Visible_AliasDoc_OtrosTributos = "SI" Then
            AliasDoc_OtrosTributos_B.Text = VELTEVIK_AliasDoc_OtrosTributos
            PanelOtrosTributos.Visible = False
        Else
            PanelOtrosTributos.Visible = False
        End If

        If VELTEVIK_Visible_AliasDoc_OtrosTributo2 = "SI" Then
            AliasDoc_OtrosTributos2_B.Text = VELTEVIK_AliasDoc_OtrosTributo2
            PanelOtrosTributos2.Visible = False
        Else
            PanelOtrosTributos2.Visible = False
        End If

        ' Unlike the other flags, this one must equal "S" (in any case) to show Panel22 with the
        ' base-amount caption.
        If VELTEVIK_Visible_Alias_MontoBase = "S" Then
            AliasDoc_MontoBase.Text = VELTEVIK_Alias_MontoBase
            Panel22.Visible = True
        Else
            Panel22.Visible = False
        End If

    End Sub

End Class
