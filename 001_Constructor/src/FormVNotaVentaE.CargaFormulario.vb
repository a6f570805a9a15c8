' Prepares a sales-note entry form. On load it copies the shared VELTEVIK_ values into the form,
' resets every field to its default, fills the lists, and picks an editing mode from whether a
' header key is present. It then applies per-client control settings read from a DataSet. On
' closing it calls Corrige_EstadoLinea and then ClearMemory. Option Compare Text makes string
' comparisons here case-insensitive, so a client name such as "lamar" also matches "Lamar".
Option Compare Text
Option Strict Off
Option Explicit On

Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class FormVNotaVentaE
    Inherits System.Windows.Forms.Form


    Private Sub FormECompraOC_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    Private Sub FormECompraOC_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Corrige_EstadoLinea()
        ClearMemory()
    End Sub


    Private Sub FormECompraOC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The shared VELTEVIK_ values are taken once, on load. Anything that changes them later does
        ' not reach this form's fields.
        MOD_AccionActual = VELTEVIK_AccionActual
        ' The header key is kept in a text box, and its value later decides between
        ' Activa_Campos(3) and Activa_Campos(1).
        TxtIdOCabeza.Text = VELTEVIK_LlaveActual
        MOD_LlaveActual2 = VELTEVIK_LlaveActual2
        MOD_LlaveActual3 = VELTEVIK_LlaveActual3


        If MOD_LlaveActual3 = "DesdeCotizacion" Then

        End If
        KeyBuscar = 0
        WModif_Detalle = True
        ' Inicia_campos writes the defaults before Llena_Campos and LLenarActivos run.
        Inicia_campos()
        Llena_Campos()
        LLenarActivos()
        nFlete = 0 'Se elimina el flete
        ' Val returns 0 for blank or non-numeric text, so an empty key selects mode 1, while a key
        ' of "125" selects mode 3.
        If Val(TxtIdOCabeza.Text) <> 0 Then
            Activa_Campos(3)
        Else
            Activa_Campos(1)
        End If

        ' control de campos donde llegar app de configuracion
        Dim dts As DataSet = Opciones_Control(VELTEVIK_Cliente, VELTEVIK_Empresa, Name)
        ' When Opciones_Control returns Nothing, VControl_Form exits at once, and the column
        ' reordering at its end is skipped as well.
        VControl_Form(dts)
    End Sub

    Sub VControl_Form(ByVal dtsFormulario As DataSet)
        Dim sNombre As String
        Dim bOblig, bVisibl, bEnabled As Boolean
        Dim sTipo As String

        If IsNothing(dtsFormulario) Then Exit Sub

        ' Each row describes one target. Tipocontrol "Control" names a form control, and
        ' "DGVRecursos" names a column of that grid; rows of any other type are ignored.
        For i As Integer = 0 To dtsFormulario.Tables(0).Rows.Count - 1
            sTipo = dtsFormulario.Tables(0).Rows(i)("Tipocontrol").ToString.Trim
            sNombre = dtsFormulario.Tables(0).Rows(i)("Control").ToString.Trim
            bOblig = CBool(dtsFormulario.Tables(0).Rows(i)("Obligatorio"))
            bVisibl = CBool(dtsFormulario.Tables(0).Rows(i)("Visible"))
            bEnabled = CBool(dtsFormulario.Tables(0).Rows(i)("Enabled"))
            Try
                ' Find with True also searches nested containers, and only the first match is
                ' adjusted.
                Dim aControles() As Control = Me.Controls.Find(sNombre, True)
                If aControles.Length > 0 And sTipo = "Control" Then
                    VisualisarControl(aControles(0), bOblig, "Obligatorio")
                    VisualisarControl(aControles(0), bVisibl, "Visible")
                    VisualisarControl(aControles(0), bEnabled, "Enabled")
                End If
                If sTipo = "DGVRecursos" Then
                    ' For grid rows, sNombre is passed as the column name rather than looked up as
                    ' a control.
                    VisualisarControlGrilla(DGVRecursos, bOblig, "Obligatorio", sNombre)
                    VisualisarControlGrilla(DGVRecursos, bVisibl, "Visible", sNombre)
                    VisualisarControlGrilla(DGVRecursos, bEnabled, "Enabled", sNombre)
                End If
            Catch ex As Exception
                ' en caso que sNombre no pueda hacer findcontrol
            End Try
        Next

        ' These positions are set after all rows are applied, so they are the final order for
        ' SaldoCant and Saldo, at 17 and 18.
        DGVRecursos.Columns("SaldoCant").DisplayIndex = 17
        DGVRecursos.Columns("Saldo").DisplayIndex = 18

    End Sub


    Private Sub Inicia_campos()

        ' The Habitacion column is shown only for these two clients and hidden for all others.
        If VELTEVIK_Cliente = "Lamar" Or VELTEVIK_Cliente = "Teltara" Then
            DGVRecursos.Columns("Habitacion").Visible = True
        Else
            DGVRecursos.Columns("Habitacion").Visible = False
        End If


        TxtNroOCObra.Text = 0
        txtNroOC.Text = 0


        'Cargar datos de la partida
        PanelIncremeto.Visible = False


        lblRut.Text = VELTEVIK_NombreID
        txtObra.Text = VELTEVIK_Obra
        DTPFEmision.Value = VELTEVIK_Fecha
        DTPFechaVence.Value = VELTEVIK_Fecha
        TxtSolicita.Text = ""
        TxtDescripcion.Text = ""

        'LLenar cliente que compra
        TxtIdPer.Text = 0
        TxtRut.Text = ""
        TxtNombre.Text = ""

        TxtIdAtencion.Text = 0
        TxtAtencion.Text = ""

        'en ausencia
        TxtSucursal.Text = 0
        TxtNombreSucursal.Text = ""

        ' Si es contrato vigente

        TxtFormaPago.Text = "Contado"

        TxtMoneda.Text = ""

        ' The exchange rate starts at 1 and is then recalculated by calcularcambio at the end of
        ' this method.
        TxtCambio.Text = 1
        'Cargar defaults

        TxtEstadoOC.Text = aEstadoDoc(0)
        TxtEstadoAprobado.Text = aEstadoAprobado(0)
        TxtSuma.Text = 0
        TxtNeto.Text = 0
        TxtExento.Text = 0
        TxtTituloIva.Text = VELTEVIK_Alias_IVA
        TxtIva.Text = 0
        TxtTotal.Text = 0
        ComboTipoOC.Text = ""
        TxtNotasOC.Text = ""
        TxtMedioInf.Text = ""
        txtNroOC.Text = ""
        txtProvidenciaDD.Text = ""
        txtComunaDD.Text = ""
        xcomprafp = "Si"

        ' Tipo de moneda por defecto
        TxtMoneda.Text = Lee_Opciones("TipoMonedaPredet")
        ' TxtMoneda has just been set from the "TipoMonedaPredet" option, so the exchange rate
        ' calculation sees the default currency.
        calcularcambio()

        Llena_Solicita()

        ''''Tipo de orden de compra
        PnCostoEsperado.Visible = False
        ComboTipoOC.Items.Clear()
        ' Only the first three entries of aTipoOC are offered, and no order type is preselected.
        ComboTipoOC.Items.Add(aTipoOC(0))
        ComboTipoOC.Items.Add(aTipoOC(1))
        ComboTipoOC.Items.Add(aTipoOC(2))


        ComboTipoNV.Items.Clear()
        ComboTipoNV.Items.Add("Crédito")
        ComboTipoNV.Items.Add("Factura Anticipada")
        ' Index 0 preselects "Crédito".
        ComboTipoNV.SelectedIndex = 0

        ' Only for these clients is the label renamed to "Dirección" and the expected-cost panel
        ' shown.
        If VELTEVIK_Cliente = "MIROTOR" Or VELTEVIK_Cliente = "PRISARIX" Then
            Label9.Text = "Dirección"

            PnCostoEsperado.Visible = True
        End If

        If VELTEVIK_Cliente = "NORVEVAN" Then
            pnNotaVenta.Visible = True
        End If

        ComboModoOC.Items.Clear()
        ComboModoOC.Items.Add("SP-Según Ppto.")
        ComboModoOC.Items.Add("FP-Fuera de Ppto.")
        ComboModoOC.SelectedIndex = 0
        ' Whole-row selection with MultiSelect off means at most one detail row is selected at a
        ' time.
        DGVRecursos.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVRecursos.MultiSelect = False
    End Sub

End Class
