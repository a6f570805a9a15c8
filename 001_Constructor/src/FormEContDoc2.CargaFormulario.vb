' Option Compare Text: Sets up a form for creating, viewing or editing one document in a purchase,
' sales, fee ("Honorarios") or other-purchase book. On load it copies the current action, document
' key and book type from the shared VELTEVIK_ globals. It then runs Inicia_campos to reset every
' field and fill the combos for that book type, then Llena_Campos, then Activa_Campos to enable
' panels and buttons for the chosen mode. The book type held in wtipolibro drives the titles, the
' document-type lists and the permission module code. Option Compare Text makes string tests such
' as wcalendario = "No" ignore case.
Option Compare Text

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

Partial Public Class FormEContDoc2
    Inherits System.Windows.Forms.Form

    Private Sub FormEContDoc2_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    ''' <summary>
    ''' Runs on each close request, before the form actually closes, and does not cancel the close.
    ''' </summary>
    Private Sub FormEContDoc2_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call ClearMemory()
    End Sub

    ''' <summary>
    ''' The order here matters. wtipolibro must be set before Inicia_campos, which uses it to pick
    ''' the title and document-type list. Activa_Campos runs last so that it reads the ComboTipoDoc
    ''' text left by the fill steps.
    ''' </summary>
    Private Sub FormEContDoc2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Kept in dtParDoc so Activa_Campos can later resolve the selected document type through
        ' SetATipoDoc.
        dtParDoc = ParamObtenerDocumentos()

        MOD_AccionActual = VELTEVIK_AccionActual       'Momentaneamente Edita/Nuevo
        TxtIdLibroCabeza.Text = VELTEVIK_LlaveActual   'Identificador Documento
        wtipolibro = VELTEVIK_LlaveActual2
        KeyBuscar = 0
        WModif_Detalle = True

        Call Inicia_campos()
        Call Llena_Campos()

        ' Val returns 0 for empty or non-numeric text, so a missing key opens in create mode (1)
        ' and any non-zero key opens in view mode (3). Edit mode (2) is never chosen at load.
        If Val(TxtIdLibroCabeza.Text) <> 0 Then          'Activar Campos segun accion
            Call Activa_Campos(3)
        Else
            Call Activa_Campos(1)
        End If

        ' Uses the month and year in the fields after Llena_Campos has run. For a new document
        ' these come from VELTEVIK_Fecha.
        If PeriodoLAuxiliar(TxtMes.Text, TxtAno.Text) = True Then
            booPeriodoLAuxiliar = True
        Else
            booPeriodoLAuxiliar = False
        End If

        lblRut.Text = VELTEVIK_NombreID

    End Sub

    Private Sub Inicia_campos()

        ' These option values are compared as text. Because of Option Compare Text, "no" or "NO"
        ' match "No" as well.
        wcalendario = Lee_Opciones("Calendario")
        wtipoVence = Lee_Opciones("TipoFVence")
        ' Normalises the option so that anything other than "Si" (in any case) becomes "No".
        xEsFElect = IIf(Lee_Opciones("EsFElect") = "Si", "Si", "No")

        ' If Calendario is "No", all seven date and payment controls are hidden. Otherwise the
        ' payment date is shown, and TipoFVence decides whether the payment form and emission date
        ' appear as well.
        If wcalendario = "No" Then
            Label26.Visible = False
            TxtFormaPago.Visible = False
            ButtonAyudaFormaPago.Visible = False
            Label30.Visible = False
            DTPFEmision.Visible = False
            Label29.Visible = False
            DTPFechaPago.Visible = False
        Else
            Label29.Visible = True
            DTPFechaPago.Visible = True
            If wtipoVence = "No" Then
                Label26.Visible = False
                TxtFormaPago.Visible = False
                ButtonAyudaFormaPago.Visible = False
                Label30.Visible = False
                DTPFEmision.Visible = False
            Else
                Label26.Visible = True
                TxtFormaPago.Visible = True
                ButtonAyudaFormaPago.Visible = True
                Label30.Visible = True
                DTPFEmision.Visible = True
            End If
        End If

        ' The electronic-document button is visible only when EsFElect is "Si" and the book is
        ' "Compras".
        If xEsFElect = "No" Then btnverdte.Visible = False Else btnverdte.Visible = IIf(wtipolibro = "Compras", True, False)

        ComboTipoDoc.Text = ""
        ' Numeric fields receive the Integer 0, which VB converts to the text "0".
        TxtNroDoc.Text = 0
        DTPFechaDoc.Value = VELTEVIK_Fecha
        TxtTotalDoc.Text = 0
        DTPFechaVence.Value = VELTEVIK_Fecha
        DTPFEmision.Value = VELTEVIK_Fecha
        DTPFechaPago.Value = VELTEVIK_Fecha
        TxtFormaPago.Text = ""
        ' Month without a leading zero, e.g. a VELTEVIK_Fecha in March gives "3".
        TxtMes.Text = Month(VELTEVIK_Fecha)
        TxtAno.Text = Year(VELTEVIK_Fecha)
        TxtNroCorr.Text = 0
        TxtIdPer.Text = 0
        TxtRut.Text = ""
        TxtNombre.Text = ""
        TxtDescripcion.Text = ""
        ' The default states come from the shared arrays. The approval state takes index 1, while
        ' the accounting state and entry type take index 0.
        TxtEstadoCont.Text = aEstadoCont(0)
        TxtEstadoAprobado.Text = aEstadoAprobado(1)
        TxtTipoDigitacion.Text = aTipoDigitacion(0)
        TxtSuma.Text = 0
        TxtNeto.Text = 0
        TxtExento.Text = 0
        TxtIva.Text = 0
        TxtEspecifico.Text = 0
        TxtEspecificoRecu.Text = 0
        TxtIvaRet.Text = 0
        TxtTotal.Text = 0
        TxtIvaUsoComun.Text = 0
        TxtIvaActivoFijo.Text = 0
        TxtTotalIva.Text = 0
        TxtTipoRef.Text = ""
        TxtIvaRecuperable.Text = 0
        txtIvaNRMonto.Text = 0
        TxtCredConstruc.Text = 0
        TxtPorcIvaRet.Text = 0
        LblAvisoIva.Visible = False
        LblAvisoIva2.Visible = False

        TxtNroRef.Text = 0
        TxtIdLibroRef.Text = 0

        TxtNetoCom.Text = 0
        TxtExentoCom.Text = 0
        TxtIvaCom.Text = 0

        ' Each combo starts with a blank item, so setting Text to "" leaves no concept selected.
        ComboConceptoEspecifico.Items.Clear()
        ComboConceptoEspecifico.Items.Add("")
        ComboConceptoEspecifico.Items.Add(aConceptoImpEspecifico(0))
        ComboConceptoEspecifico.Items.Add(aConceptoImpEspecifico(1))
        ComboConceptoEspecifico.Text = ""

        ComboMotivoNorecuperaIva.Items.Clear()
        ComboMotivoNorecuperaIva.Items.Add("")
        ComboMotivoNorecuperaIva.Items.Add(aComboMotivoNorecuperaIVA(0))
        ComboMotivoNorecuperaIva.Items.Add(aComboMotivoNorecuperaIVA(1))
        ComboMotivoNorecuperaIva.Items.Add(aComboMotivoNorecuperaIVA(2))
        ComboMotivoNorecuperaIva.Items.Add(aComboMotivoNorecuperaIVA(3))
        ComboMotivoNorecuperaIva.Items.Add(aComboMotivoNorecuperaIVA(4))
        ComboMotivoNorecuperaIva.Text = ""

        ComboConceptoIvaRet.Items.Clear()
        ComboConceptoIvaRet.Items.Add("")
        ComboConceptoIvaRet.Items.Add(aConceptoIVARetenido(0))
        ComboConceptoIvaRet.Text = ""

        ComboSupermercado.Items.Clear()
        ComboSupermercado.Items.Add("No")
        ComboSupermercado.Items.Add("Si")
        ComboSupermercado.Text = "No"

        ' The book type sets four things: the title, whether the retained-VAT fields are editable
        ' (only for Compras and Ventas), the TipoDoc_Buscar category, and whether ButtonVerCompra
        ' shows (hidden only for Ventas). If no branch matches, the title and the document-type
        ' items are left unchanged.
        If wtipolibro = "Compras" Then
            Label1.Text = "Documento de Compra Edicion" : TxtIvaRet.ReadOnly = False : TxtPorcIvaRet.ReadOnly = False : ComboConceptoIvaRet.Enabled = True
            dt = TipoDoc_Buscar(VELTEVIK_Pais, "LibroCompras")
            ComboTipoDoc.Items.Clear()
            For Each row As DataRow In dt.Rows : ComboTipoDoc.Items.Add(row.Item("TipoDoc")) : Next
            ComboTipoDoc.Text = ""
            ButtonVerCompra.Visible = True
        ElseIf wtipolibro = "Ventas" Then
            Label1.Text = "Documento de Venta Edicion" : TxtIvaRet.ReadOnly = False : TxtPorcIvaRet.ReadOnly = False : ComboConceptoIvaRet.Enabled = True
            ComboTipoDoc.Items.Clear()
            dt = TipoDoc_Buscar(VELTEVIK_Pais, "LibroVentas")
            For Each row As DataRow In dt.Rows : ComboTipoDoc.Items.Add(row.Item("TipoDoc")) : Next
            ComboTipoDoc.Text = ""
            ButtonVerCompra.Visible = False
        ElseIf wtipolibro = "Honorarios" Then
            Label1.Text = "Documento Honorarios Edicion" : TxtIvaRet.ReadOnly = True : TxtPorcIvaRet.ReadOnly = True : ComboConceptoIvaRet.Enabled = False
            ComboTipoDoc.Items.Clear()
            dt = TipoDoc_Buscar(VELTEVIK_Pais, "LibroHonorarios")
            For Each row As DataRow In dt.Rows : ComboTipoDoc.Items.Add(row.Item("TipoDoc")) : Next
            ComboTipoDoc.Text = ""
            ButtonVerCompra.Visible = True
        ElseIf wtipolibro = "Otras compras" Then
            Label1.Text = "Otras Compras Edicion" : TxtIvaRet.ReadOnly = True : TxtPorcIvaRet.ReadOnly = True : ComboConceptoIvaRet.Enabled = False
            ComboTipoDoc.Items.Clear()
            dt = TipoDoc_Buscar(VELTEVIK_Pais, "LibroOtrasCompras")
            For Each row As DataRow In dt.Rows : ComboTipoDoc.Items.Add(row.Item("TipoDoc")) : Next
            ComboTipoDoc.Text = ""
            ButtonVerCompra.Visible = True
        End If

        ' The window caption mirrors the title chosen above.
        Me.Text = Label1.Text
        LblAvisoIva.Text = "Suma de Desglose Iva"
        LblAvisoIva2.Text = "distinto de Total Iva"

        DGVClases.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVClases.MultiSelect = False

        PanelIvas.Visible = True
        PanelNC.Visible = False

        ' Define_Totales is called only after all fields and combos have been reset.
        Call Define_Totales()

    End Sub

    ''' <summary>
    ''' n selects the mode: 1 creates, 2 edits, 3 views. Any other value only refreshes objTipoDoc
    ''' and kmod and changes nothing on screen.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)

        ' objTipoDoc is refreshed from the current document type before the print-format tests
        ' below read its Z fields.
        Call SetATipoDoc(dtParDoc, ComboTipoDoc.Text, objTipoDoc)

        Dim kmod As String = ""
        ' kmod is the module code passed to Valida_Usuario, where rights 2, 3 and 4 gate the New,
        ' Edit and Delete buttons. An unknown book type leaves kmod empty.
        If wtipolibro = "Compras" Then
            kmod = "H2"
        ElseIf wtipolibro = "Ventas" Then
            kmod = "H3"
        ElseIf wtipolibro = "Honorarios" Then
            kmod = "H4"
        ElseIf wtipolibro = "Otras compras" Then
            kmod = "H5"
        End If

        If n = 1 Then       'Nuevo

            LblAccion.Text = "Creando..."
            PanelCabeza.Enabled = True
            PanelTotales.Enabled = True
            PanelClases.Enabled = False
            PanelIvas.Enabled = True
            PanelNC.Enabled = True

            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = False
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = False
            ButtonImprimir.Enabled = False
            ButtonImpFormato.Enabled = False
            ButtonNotas.Enabled = False
            ButtonAdjuntos.Enabled = False
            ButtonCentralizar.Enabled = False
            ButtonVerCentralizacion.Enabled = False
            btnverdte.Enabled = False
            ' Empties the rows of the grid's bound table for the new document. If the grid has no
            ' DataTable bound, the exception is ignored and create mode still opens.
            Try
                dtLi = CType(DGVClases.DataSource, DataTable)
                dtLi.Rows.Clear()
            Catch ex As Exception

            End Try

        ElseIf n = 2 Then       'Editar
            LblAccion.Text = "Editando..."
            PanelCabeza.Enabled = True
            PanelTotales.Enabled = True
            PanelClases.Enabled = True
            PanelIvas.Enabled = True
            PanelNC.Enabled = True

            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = Valida_Usuario(kmod, 2)
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = Valida_Usuario(kmod, 4)
            ButtonImprimir.Enabled = True
            btnverdte.Enabled = True
            ' And does not short-circuit, so all four fields are compared. Format printing is
            ' enabled only for an "LV" type with VAT, no reference and no DTE.
            If objTipoDoc.ZLibro = "LV" And objTipoDoc.ZIva = "Si" And objTipoDoc.ZCReferencia = "No" And objTipoDoc.ZCDTE = "No" Then
                ButtonImpFormato.Enabled = True
            Else
                ButtonImpFormato.Enabled = False
            End If
            ButtonNotas.Enabled = True
            ButtonAdjuntos.Enabled = True
            ButtonCentralizar.Enabled = True
            ButtonVerCentralizacion.Enabled = True

        ElseIf n = 3 Then       'Visualizar
            LblAccion.Text = "Vista"
            PanelCabeza.Enabled = False
            PanelTotales.Enabled = False
            ' The class panel is enabled only if the action was "Nuevo" on entry. The action is
            ' then overwritten with "Editar", so for example a second call to Activa_Campos(3)
            ' after a new document was opened disables the panel.
            PanelClases.Enabled = CType(IIf(MOD_AccionActual = "Nuevo", True, False), Boolean)
            MOD_AccionActual = "Editar"
            PanelIvas.Enabled = False
            PanelNC.Enabled = True

            ButtonGrabar.Enabled = False
            ' View mode keeps Save disabled. New, Edit and Delete each depend on the user's rights
            ' for kmod.
            ButtonNuevo.Enabled = Valida_Usuario(kmod, 2)
            ButtonEditar.Enabled = Valida_Usuario(kmod, 3)
            ButtonEliminar.Enabled = Valida_Usuario(kmod, 4)
            ButtonImprimir.Enabled = True
            btnverdte.Enabled = True
            If objTipoDoc.ZLibro = "LV" And objTipoDoc.ZIva = "Si" And objTipoDoc.ZCReferencia = "No" And objTipoDoc.ZCDTE = "No" Then
                ButtonImpFormato.Enabled = True
            Else
                ButtonImpFormato.Enabled = False
            End If
            ButtonNotas.Enabled = True
            ButtonAdjuntos.Enabled = True
            ButtonCentralizar.Enabled = True
            ButtonVerCentralizacion.Enabled = True

        End If

    End Sub

End Class
