' Sets up a document form for one purchase, sales, fees or other-purchases book entry and switches
' its controls between create, edit and view states. On load it picks the document-type table,
' resets every field, fills them and sets the mode. It then runs the totals, compares them with
' the electronic totals when they apply, and records whether the document's period is open.
' Inicia_campos must run before Llena_Campos, because it overwrites every field with zero or blank
' and refills ComboTipoDoc. Activa_Campos must run after both, because it reads the chosen
' document type. Option Compare Text makes every string test here case-insensitive, so "si"
' matches "Si".
Option Compare Text

Imports System.ComponentModel
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Newtonsoft.Json
Imports System.Reflection

Partial Public Class FormEContDoc2M
    Inherits System.Windows.Forms.Form

    Private Sub FormEContDoc2M_Activated(sender As Object, e As EventArgs) Handles Me.Activated
    End Sub

    Private Sub FormEContDoc2M_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormEContDoc2M_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim resourceNames() As String = Me.GetType().Assembly.GetManifestResourceNames()
        Dim result As String = String.Join(Environment.NewLine, resourceNames)

        ' Activa_Campos assigns the same value again on every call.
        VELTEVIK_FORMULARIO = "CONTA"
        ' Both branches fill DTparDoc, which later feeds the ComboTipoDoc lists in Inicia_campos
        ' and the SetATipoDoc lookup in Activa_Campos. It must therefore be set before either of
        ' them runs.
        If VELTEVIK_AccionActual = "Nuevo" Then
            DTparDoc = ParamObtenerDocumentos()
        Else
            DTparDoc = ParamObtenerDocumentosDTEPE(VELTEVIK_LlaveActual, "CONT")
        End If

        ' Activa_Campos(3) reads this copy to decide whether PanelClases is enabled, then replaces
        ' it with "Editar".
        MOD_AccionActual = VELTEVIK_AccionActual

        TxtIdLibroCabeza.Text = VELTEVIK_LlaveActual
        ' Val reads leading digits and gives 0 for a blank or non-numeric key: "125" gives 125,
        ' "12abc" gives 12 and "" gives 0. The same test below sends key 0 to mode 1 (create) and
        ' any other key to mode 3 (view).
        xIdLibroCabeza = Val(VELTEVIK_LlaveActual)
        VELTEVIK_LLAVEPASO = VELTEVIK_LlaveActual

        ' wtipolibro must be set before Inicia_campos and Activa_Campos, which both branch on it
        ' to choose labels, type lists and permission codes.
        wtipolibro = VELTEVIK_LlaveActual2
        Inicia_variables_VELTEVIK()

        KeyBuscar = 0
        WModif_Detalle = True

        ' Reversing these two calls would wipe the loaded document, since Inicia_campos resets
        ' every amount, date and combo.
        Inicia_campos()
        Llena_Campos()
        If Val(VELTEVIK_LlaveActual) = 0 Then
            Activa_Campos(1)
        Else
            Activa_Campos(3)
        End If

        lblRut.Text = VELTEVIK_NombreID
        Oculta()

        ' These run after the fields are filled and the mode is set, so they work on the loaded
        ' values rather than the zero defaults.
        Suma()
        Calcula_Totales()

        'Comparacion entre totales Sistema y Empresas Electronicas (PEFACELET,VL,VA)
        If ComboTipoDoc.Text = "Fac.Elect.Comp.PE" And xEsFElect = "Si" And TxtTipoDigitacion.Text <> "Manual" Then
            ' The wide layout, with Panel45 shown, is used only for an electronic compra document
            ' that was not typed in by hand. xEsFElect comes from Inicia_campos and has already
            ' been normalised to "Si" or "No". PictureBox4 keeps the same position in both
            ' layouts.
            Me.Size = New System.Drawing.Size(1404, 674)
            PictureBox4.Location = New System.Drawing.Point(0, 605)
            Panel45.Visible = True
            Dim YMuestraCalculos As Boolean = True
            ComparaCalculos(YMuestraCalculos)

        Else
            Me.Size = New System.Drawing.Size(1091, 693)
            PictureBox4.Location = New System.Drawing.Point(0, 605)
            Panel45.Visible = False
        End If

        ' This runs after Llena_Campos, so the period checked is the loaded document's month and
        ' year, not the defaults from VELTEVIK_Fecha.
        If Not PeriodoLAuxiliar(TxtMes.Text, TxtAno.Text) Then
            ' The flag simply holds the function's result, so later code can consult the period
            ' state without calling it again.
            booPeriodoLAuxiliar = False
        Else
            booPeriodoLAuxiliar = True
        End If

    End Sub
    ''' <summary>
    ''' Reads three options that decide which date and payment controls are visible. It then zeroes
    ''' every header and footer field, refills the fixed combos, and fills ComboTipoDoc with the
    ''' document types of the current book from DTparDoc.
    ''' </summary>
    Private Sub Inicia_campos()
        wcalendario = Lee_Opciones("Calendario")
        wtipoVence = Lee_Opciones("TipoFVence")
        ' Any option value other than "Si" becomes "No", so later tests only need to compare
        ' against these two strings.
        xEsFElect = IIf(Lee_Opciones("EsFElect") = "Si", "Si", "No")

        TxtSubTotal.Text = "0"

        ' A calendar value of exactly "No" hides both the payment date and the due-date group. Any
        ' other value, including blank, shows the payment date and leaves the due-date group to
        ' TipoFVence.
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
            If wtipoVence = "No" Then   'No Maneja FechaVence()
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

        If xEsFElect = "No" Then
            btnverdte.Visible = False
        Else
            ' The DTE button is shown only when electronic invoicing is on and the book is
            ' Compras.
            btnverdte.Visible = IIf(wtipolibro = "Compras", True, False)
        End If

        ComboTipoDoc.Text = ""
        ' Integer literals are converted implicitly, so the field shows "0".
        TxtNroDoc.Text = 0
        DTPFechaDoc.Value = VELTEVIK_Fecha
        TxtTotalDoc.Text = 0
        DTPFechaVence.Value = VELTEVIK_Fecha
        DTPFEmision.Value = VELTEVIK_Fecha
        DTPFechaPago.Value = VELTEVIK_Fecha
        TxtFormaPago.Text = ""
        ' Month and year come from the same VELTEVIK_Fecha as the dates, and they stay that way
        ' unless Llena_Campos overwrites them.
        TxtMes.Text = Month(VELTEVIK_Fecha)
        TxtAno.Text = Year(VELTEVIK_Fecha)
        TxtNroCorr.Text = 0
        TxtIdPer.Text = 0
        TxtRut.Text = ""
        TxtNombre.Text = ""
        TxtDescripcion.Text = ""
        ' These take fixed positions in the status arrays: index 0 for accounting status and
        ' typing mode, and index 1 for approval status.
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
        txtTotalIvaPie.Text = 0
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
        txtDescuentos.Text = 0
        TxtAnticipo.Text = 0
        txtOtrosTributos.Text = 0
        txtOtrosTributos2.Text = 0
        txtRetImpRenta.Text = 0
        TxtExento2.Text = 0
        txtSubTotalCompra.Text = 0
        TxtImpuestoValor.Text = 0

        Panel22.Visible = False
        Panel44.Visible = False


        txtImpuestoValor2.Text = 0

        txtExentoPie.Text = "0"
        txtExento2Pie.Text = "0"
        txtSubTotalCompraPie.Text = "0"
        txtNetoPie.Text = "0"
        txtSumaPie.Text = "0"
        txtDescuentoPie.Text = "0"
        txtAnticipoPie.Text = "0"
        txtEspecificoPie.Text = "0"
        txtEspecifico2Pie.Text = "0"
        txtIvaPie.Text = "0"
        txtCredConstPie.Text = "0"
        txtIvaPorcPie.Text = "0"
        txtIvaValorPie.Text = "0"
        txtTotalIvaPie.Text = "0"
        txtOtrosTributos2Pie.Text = "0"
        txtRetImpRentaPie.Text = "0"
        txtOtrosTributosPie.Text = "0"
        txtSubTotalPie.Text = "0"
        txtTotalPie.Text = "0"
        txtapagarpie.Text = "0"
        txtExentoComisionPie.Text = "0"
        txtNetoComisionPie.Text = "0"
        txtIvaComisionPie.Text = "0"
        TxtEspecificoRecuPie.Text = "0"
        TxtImpuestoValorPie.Text = "0"

        ' Each of the four specific-tax combos gets a blank entry first, so "" stays selectable,
        ' followed by the same two concepts.
        ComboConceptoEspecifico2.Items.Clear()
        ComboConceptoEspecifico2.Items.Add("")
        ComboConceptoEspecifico2.Items.Add(aConceptoImpEspecifico(0))
        ComboConceptoEspecifico2.Items.Add(aConceptoImpEspecifico(1))
        ComboConceptoEspecifico2.Text = ""


        ComboConceptoEspecifico.Items.Clear()
        ComboConceptoEspecifico.Items.Add("")
        ComboConceptoEspecifico.Items.Add(aConceptoImpEspecifico(0))
        ComboConceptoEspecifico.Items.Add(aConceptoImpEspecifico(1))
        ComboConceptoEspecifico.Text = ""

        cmbConceptoEspecificoPie.Items.Clear()
        cmbConceptoEspecificoPie.Items.Add("")
        cmbConceptoEspecificoPie.Items.Add(aConceptoImpEspecifico(0))
        cmbConceptoEspecificoPie.Items.Add(aConceptoImpEspecifico(1))
        cmbConceptoEspecificoPie.Text = ""

        cmbConceptoEspecifico2Pie.Items.Clear()
        cmbConceptoEspecifico2Pie.Items.Add("")
        cmbConceptoEspecifico2Pie.Items.Add(aConceptoImpEspecifico(0))
        cmbConceptoEspecifico2Pie.Items.Add(aConceptoImpEspecifico(1))
        cmbConceptoEspecifico2Pie.Text = ""

        ' A blank entry plus the first five reasons from aComboMotivoNorecuperaIVA.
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

        ' Every Libro value must have at least two characters, because Substring(0, 2) throws on
        ' shorter text. If wtipolibro matches none of the four books, ComboTipoDoc and Label1 keep
        ' their earlier contents.
        If wtipolibro = "Compras" Then
            Label1.Text = "Documento de Compra Edicion"

            TxtIvaRet.ReadOnly = True
            TxtPorcIvaRet.ReadOnly = True
            ComboConceptoIvaRet.Enabled = True

            ComboTipoDoc.Items.Clear()
            For Each row As DataRow In DTparDoc.Rows
                ' This is a prefix test, so a row with Libro "LCO" also passes ("LCO" gives "LC").
                ' The Compras list therefore includes other-purchase types, while the Otras
                ' compras branch keeps only an exact "LCO".
                If row("Libro").ToString.Substring(0, 2) = "LC" Then
                    ComboTipoDoc.Items.Add(row("TipoDoc").ToString())
                End If
            Next
            ComboTipoDoc.Text = ""

        ElseIf wtipolibro = "Ventas" Then
            Label1.Text = "Documento de Venta Edicion"

            TxtIvaRet.ReadOnly = True
            TxtPorcIvaRet.ReadOnly = True
            ComboConceptoIvaRet.Enabled = True


            ComboTipoDoc.Items.Clear()
            For Each row As DataRow In DTparDoc.Rows
                If row("Libro").ToString.Substring(0, 2) = "LV" Then
                    ComboTipoDoc.Items.Add(row("TipoDoc").ToString())
                End If
            Next
            ComboTipoDoc.Text = ""

        ElseIf wtipolibro = "Honorarios" Then
            Label1.Text = "Documento Honorarios Edicion"

            ' Only the fees book lets the user type the withheld IVA, and it disables the concept
            ' combo instead.
            TxtIvaRet.ReadOnly = False
            TxtPorcIvaRet.ReadOnly = True
            ComboConceptoIvaRet.Enabled = False

            ComboTipoDoc.Items.Clear()
            For Each row As DataRow In DTparDoc.Rows
                If row("Libro").ToString.Substring(0, 2) = "LH" Or row("pais").ToString() = "TODOS" Then
                    ComboTipoDoc.Items.Add(row("TipoDoc").ToString())
                End If
            Next
            ComboTipoDoc.Text = ""

        ElseIf wtipolibro = "Otras compras" Then
            Label1.Text = "Otras Compras Edicion"
            TxtIvaRet.ReadOnly = True
            TxtPorcIvaRet.ReadOnly = True
            ComboConceptoIvaRet.Enabled = False

            ComboTipoDoc.Items.Clear()
            For Each row As DataRow In DTparDoc.Rows
                If row("Libro").ToString() = "LCO" Then
                    ComboTipoDoc.Items.Add(row("TipoDoc").ToString())
                End If
            Next
            ComboTipoDoc.Text = ""

        End If
        ' The window caption follows whichever title the branch above set.
        Text = Label1.Text

        LblAvisoIva.Text = "Suma de Desglose Iva"
        LblAvisoIva2.Text = "distinto de Total Iva"

        ' Single full-row selection means only one class line is ever selected at a time.
        DGVClases.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVClases.MultiSelect = False

        Label9.Visible = False
        PanelIvas.Visible = False

        Label31.Visible = False
        ComboSupermercado.Visible = False
        PanelImpuesto.Visible = False

        PanelNC.Visible = False

        Define_Totales()
    End Sub
    ''' <summary>
    ''' Sets which panels, footer fields and buttons are usable for mode n. The New, Edit and Delete
    ''' buttons follow the user's rights for the book's movement code.
    ''' </summary>
    Private Sub Activa_Campos(n As Integer)
        VELTEVIK_FORMULARIO = "CONTA"
        ' This fills objTipoDoc from the type currently shown in ComboTipoDoc. Modes 2 and 3 read
        ' it to decide whether formatted printing is allowed, so the combo must already hold the
        ' loaded document's type.
        SetATipoDoc(DTparDoc, ComboTipoDoc.Text, objTipoDoc)

        ' Each book has its own permission code, which is passed to Valida_Usuario with 2, 3 and 4
        ' for New, Edit and Delete. An unrecognised book leaves the code as "".
        Dim xTipoMov As String = ""
        If wtipolibro = "Compras" Then
            xTipoMov = "H2"
        ElseIf wtipolibro = "Ventas" Then
            xTipoMov = "H3"
        ElseIf wtipolibro = "Honorarios" Then
            xTipoMov = "H4"
        ElseIf wtipolibro = "Otras compras" Then
            xTipoMov = "H5"
        End If

        ' Mode 1 creates, mode 2 edits, mode 3 views. Any other value changes only objTipoDoc and
        ' VELTEVIK_FORMULARIO.
        If n = 1 Then ' Inicio
            ' When creating, the header and IVA panels are editable but the class lines are not,
            ' and Grabar is the only action button enabled.
            PanelCabeza.Enabled = True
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
            LblAccion.Text = "Creando..."
            btnverdte.Enabled = False

            txtExentoPie.ReadOnly = False
            txtExento2Pie.ReadOnly = False
            txtSubTotalCompraPie.ReadOnly = False
            txtNetoPie.ReadOnly = False
            txtSumaPie.ReadOnly = False
            txtDescuentoPie.ReadOnly = False
            txtAnticipoPie.ReadOnly = False
            txtEspecificoPie.ReadOnly = False
            txtEspecifico2Pie.ReadOnly = False
            txtCredConstPie.ReadOnly = False
            txtIvaPorcPie.ReadOnly = False
            txtIvaValorPie.ReadOnly = False


            ' Only when the country is Peru can the user type the IVA and total-IVA footer fields.
            ' Everywhere else they are read-only; mode 2 applies the same rule.
            If VELTEVIK_Pais = "Peru" Then
                txtTotalIvaPie.ReadOnly = False
                txtIvaPie.ReadOnly = False
            Else
                txtTotalIvaPie.ReadOnly = True
                txtIvaPie.ReadOnly = True
            End If

            txtOtrosTributos2Pie.ReadOnly = False
            txtRetImpRentaPie.ReadOnly = False
            txtapagarpie.ReadOnly = False
            txtOtrosTributosPie.ReadOnly = False
            txtSubTotalPie.ReadOnly = False
            txtTotalPie.ReadOnly = False

            txtExentoComisionPie.ReadOnly = False
            txtNetoComisionPie.ReadOnly = False
            txtIvaComisionPie.ReadOnly = False
            TxtEspecificoRecuPie.ReadOnly = False
            TxtImpuestoValorPie.ReadOnly = False
            cmbIvaRetenidoPie.Enabled = True
            cmbConceptoEspecificoPie.Enabled = True
            cmbConceptoEspecifico2Pie.Enabled = True

            ' The grid must already be bound to a DataTable. Clearing its rows makes a new
            ' document start with no class lines.
            dt = DGVClases.DataSource
            dt.Rows.Clear()

        ElseIf n = 2 Then 'Nuevo
            PanelCabeza.Enabled = True
            PanelClases.Enabled = True
            PanelIvas.Enabled = True
            PanelNC.Enabled = True

            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = Valida_Usuario(xTipoMov, 2)
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = Valida_Usuario(xTipoMov, 4)

            ButtonImprimir.Enabled = True
            btnverdte.Enabled = True
            ' Formatted printing is allowed only for sales types that carry IVA, need no reference
            ' and are not DTE. For example, an "LV" type with ZCDTE "Si" leaves the button
            ' disabled.
            If objTipoDoc.ZLibro = "LV" And objTipoDoc.ZIva = "Si" And objTipoDoc.ZCReferencia = "No" And objTipoDoc.ZCDTE = "No" Then
                ButtonImpFormato.Enabled = True
            Else
                ButtonImpFormato.Enabled = False
            End If
            ButtonNotas.Enabled = True
            ButtonAdjuntos.Enabled = True
            ButtonCentralizar.Enabled = True
            ButtonVerCentralizacion.Enabled = True
            LblAccion.Text = "Editando..."
            ' Editing locks the base amount fields, as well as the subtotal and total, but keeps
            ' the IVA, tax, commission and payable fields open.
            txtExentoPie.ReadOnly = True
            txtExento2Pie.ReadOnly = True
            txtSubTotalCompraPie.ReadOnly = True
            txtNetoPie.ReadOnly = True
            txtSumaPie.ReadOnly = True
            txtDescuentoPie.ReadOnly = True
            txtAnticipoPie.ReadOnly = True
            txtEspecificoPie.ReadOnly = True
            txtEspecifico2Pie.ReadOnly = True
            txtCredConstPie.ReadOnly = False
            txtIvaPorcPie.ReadOnly = False
            txtIvaValorPie.ReadOnly = False


            If VELTEVIK_Pais = "Peru" Then
                txtTotalIvaPie.ReadOnly = False
                txtIvaPie.ReadOnly = False
            Else
                txtTotalIvaPie.ReadOnly = True
                txtIvaPie.ReadOnly = True
            End If

            txtOtrosTributos2Pie.ReadOnly = False
            txtRetImpRentaPie.ReadOnly = False
            txtapagarpie.ReadOnly = False
            txtOtrosTributosPie.ReadOnly = False
            txtSubTotalPie.ReadOnly = True
            txtTotalPie.ReadOnly = True

            txtExentoComisionPie.ReadOnly = False
            txtNetoComisionPie.ReadOnly = False
            txtIvaComisionPie.ReadOnly = False
            TxtEspecificoRecuPie.ReadOnly = False
            TxtImpuestoValorPie.ReadOnly = False

            cmbIvaRetenidoPie.Enabled = True
            cmbConceptoEspecificoPie.Enabled = True
            cmbConceptoEspecifico2Pie.Enabled = True


        ElseIf n = 3 Then 'Acciones {Await}
            ' View mode leaves every footer field's ReadOnly setting as the earlier mode or the
            ' designer left it, and does not touch the grid data.
            PanelCabeza.Enabled = False
            ' Class lines are editable only right after the action was "Nuevo". Setting
            ' MOD_AccionActual to "Editar" means any later call to mode 3 keeps the panel
            ' disabled.
            PanelClases.Enabled = IIf(MOD_AccionActual = "Nuevo", True, False)
            MOD_AccionActual = "Editar"
            PanelIvas.Enabled = False
            PanelNC.Enabled = True

            ButtonGrabar.Enabled = False
            ButtonNuevo.Enabled = Valida_Usuario(xTipoMov, 2)
            ButtonEditar.Enabled = Valida_Usuario(xTipoMov, 3)
            ButtonEliminar.Enabled = Valida_Usuario(xTipoMov, 4)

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
            LblAccion.Text = "Vista"

        End If


    End Sub

End Class
