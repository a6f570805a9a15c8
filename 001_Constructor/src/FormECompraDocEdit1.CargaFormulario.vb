' Sets up the form for editing one detail line of a purchase document when it loads. Load copies
' the current keys and document class from the VELTEVIK_ globals, reads the document parameters
' into dtParDoc, picks the guide document type from them, and then calls the setup routines in a
' fixed order. Inicia_campos resets the detail fields, refills the combos, locks editing for
' approved, centralized or finished documents, and moves the panels into a narrow or wide layout
' by class. Cual_buscar then sizes the window to match that layout and starts the search for the
' same five classes. Option Compare Text makes the = and Select Case string tests in this file
' ignore case.
Option Compare Text

Imports System.Type
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports Microsoft.Office.Interop
Imports System.Math
Imports Infragistics.Win.UltraWinGrid
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Security.Cryptography

Partial Public Class FormECompraDocEdit1
    Inherits System.Windows.Forms.Form

    Private Sub FormECompraDocEdit_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
    End Sub

    Private Sub FormECompraDocEdit_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Releases the form's held data as the form closes, whether the close is confirmed or
        ' later cancelled by another handler.
        ClearMemory()
    End Sub

    ''' <summary>
    ''' The order of steps matters: dtParDoc must be read before the loop and before SetATipoDoc,
    ''' which both use it. Inicia_campos runs before Llena_Cabeza, so the lock test inside it sees
    ''' westadoaprobado, widlibrocabeza and westadodoc as they stand before Llena_Cabeza runs.
    ''' </summary>
    Private Sub FormECompraDocEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dtParDoc = ParamObtenerDocumentos()

        MOD_AccionActual = "Seleccionar"
        MOD_LlaveActual = VELTEVIK_LlaveActual
        MOD_LlaveActual2 = VELTEVIK_LlaveActual2 'es el id del detalle

        ' Both class variables get the same value here, so on this path the xclasedoc and
        ' wclasedoc tests in Inicia_campos agree.
        xclasedoc = VELTEVIK_LlaveActual3
        wclasedoc = VELTEVIK_LlaveActual3
        Me.TxtIdDetalle.Text = VELTEVIK_LlaveActual 'La llave actual para el detalle

        ' Keeps the TipoDoc of the last row that is a guide in book LCG. If no row matches,
        ' xtipodoc keeps its previous value.
        For Each p As DataRow In dtParDoc.Rows
            If p("esGuia") = "Si" And p("Libro") = "LCG" Then
                xtipodoc = p("TipoDoc")
            End If
        Next

        KeyBuscar = 0
        'si el id_doc es 0 es documento nuevo
        Call Inicia_campos()
        Call Inicia_Usuario()
        Call Chequea_Existencia_Cuentas()
        Call Llena_Cabeza()

        ' Rebuilds objTipoDoc from wtipodoc as it stands after Llena_Cabeza, so Llena_Campos and
        ' Cual_buscar use that result rather than the one built inside Inicia_campos.
        SetATipoDoc(dtParDoc, wtipodoc, objTipoDoc)

        Call Llena_Campos()
        Call Cual_buscar()
    End Sub
    ''' <summary>
    ''' Classes 1, 6, 2, 4 and 5 get the wide 1204-pixel window and their own search. Any other
    ''' class gets the narrow 673-pixel window with no search. Keep this list in step with the
    ''' wide-layout test in Inicia_campos, which moves the panels right for the same five classes.
    ''' </summary>
    Private Sub Cual_buscar()
        If xclasedoc = aClaseDoc(1) Then
            'Buscar Guia
            Me.Size = New Size(1204, 693)
            Call BuscarGuia()
        ElseIf xclasedoc = aClaseDoc(6) Then
            'Buscar Maquinaria
            Me.Size = New Size(1204, 693)
            Call BuscarMaq()
        ElseIf xclasedoc = aClaseDoc(2) Then
            'Buscar
            Me.Size = New Size(1204, 693)
            Call BuscarEp()
        ElseIf xclasedoc = aClaseDoc(4) Then
            'Buscar
            Me.Size = New Size(1204, 693)
            Call BuscarEpAde()
        ElseIf xclasedoc = aClaseDoc(5) Then
            'Buscar
            Me.Size = New Size(1204, 693)
            Call BuscarEpRet()
        Else
            Me.Size = New Size(673, 693)
        End If
    End Sub

    ''' <summary>
    ''' The setup runs in layers, and later blocks override earlier ones. First come the defaults,
    ''' then the lock for approved, centralized or finished documents, then the per-class read-only
    ''' rules, then the per-class layouts, and last the country tweaks.
    ''' </summary>
    Private Sub Inicia_campos()
        SetATipoDoc(dtParDoc, wtipodoc, objTipoDoc)

        'Panel Detalle
        Panel1.Location = New Point(9, 78)
        'Panel Contenedor Completo
        Panel2.Location = New Point(9, 76)
        'Paneles de Busqueda
        PanelBusqueda.Visible = False
        'Panel de Busqueda de Recursos ampliada
        PanelBusqueda2.Visible = False
        PanelBusqueda.Enabled = True
        'Panel Bien/Servicio
        PanelBienServicio.Visible = False
        'Grabar Documento
        ButtonGrabar.Location = New Point(480, 47)

        ' The Or operators do not short-circuit, so objTipoDoc is read even when the class test
        ' alone already decides the result.
        If wclasedoc = aClaseDoc(0) Or wclasedoc = aClaseDoc(3) Or (objTipoDoc.ZLibro = "LCG" And objTipoDoc.ZEsGuia = "Si") Then
            ButtonAyudaRecurso2.Enabled = False
        ElseIf wclasedoc = aClaseDoc(1) Then
            ButtonAyudaRecurso1.Enabled = False
        End If

        If VELTEVIK_Pais.ToUpper = "ECUADOR" Or VELTEVIK_Pais.ToUpper = "PERU" Or VELTEVIK_Pais.ToUpper = "GUATEMALA" Then
            PanelBienServicio.Visible = True
        End If

        'grid de CComps
        PnCCostos.Visible = False
        'Busqueda de PartidaArea
        PanelAreaPartida.Visible = False
        'inicia controles de detaller documento
        ' campos del detalle de la guia
        TxtIdGuia.Text = 0
        ' Numeric fields start at "0" through VB's implicit conversion to text, and text fields
        ' start empty.
        TxtNroGuia.Text = 0
        TxtIdRec.Text = ""
        TxtNombre.Text = ""
        TxtUnidad.Text = ""
        TxtUniEmbalaje.Text = ""
        TxtFactor.Text = "1"
        TxtCantidad.Text = 0
        TxtPrecioMoneda.Text = 0  'precio moneda
        TxtPrecio.Text = 0 'precio Soles
        TxtDescDet.Text = 0
        TxtSubTot.Text = 0
        TxtNotas.Text = ""
        ComboConStock.Text = IIf(wclasedoc = aClaseDoc(0) Or wclasedoc = aClaseDoc(3), "Si", "No")
        ComboLineaExenta.Text = "No"
        TxtCodigoArea.Text = ""
        TxtNombreArea.Text = ""
        TxtPartida.Text = ""
        TxtIdDet.Text = 0
        TxtNombrePartida.Text = ""
        TxtImpuestoTipo.Text = ""
        ComboImpuestoRecupera.Text = "No"
        TxtImpuestoPorc.Text = 0
        TxtImpuestoValor.Text = 0
        TxtImpuestoCuenta.Text = ""
        ' The warehouse field defaults to the BodegaPredet value that Lee_Obras returns for the
        ' current project, VELTEVIK_Obra.
        TxtBodega.Text = Lee_Obras(VELTEVIK_Obra, "BodegaPredet")
        TxtCuentaContable.Text = ""
        TxtTotalCosto.Text = 0
        TxtCantMinima.Text = 0
        TxtPrecMinimo.Text = 0

        ' Items are cleared before adding so repeated calls don't duplicate entries; the index
        ' follows the class, as the Text set above does.
        ComboConStock.Items.Clear()
        ComboConStock.Items.Add("Si")
        ComboConStock.Items.Add("No")
        ComboConStock.SelectedIndex = If(wclasedoc = aClaseDoc(0) Or wclasedoc = aClaseDoc(3), 0, 1)

        ComboLineaExenta.Items.Clear()
        ComboLineaExenta.Items.Add("Si")
        ComboLineaExenta.Items.Add("No")
        ComboLineaExenta.SelectedIndex = 1

        ComboConImpEspecifico.Items.Clear()
        ComboConImpEspecifico.Items.Add("Si")
        ComboConImpEspecifico.Items.Add("No")
        ComboConImpEspecifico.SelectedIndex = 1

        ComboImpuestoRecupera.Items.Clear()
        ComboImpuestoRecupera.Items.Add("Si")
        ComboImpuestoRecupera.Items.Add("No")
        ComboImpuestoRecupera.SelectedIndex = 0

        ComboBienServ.Items.Clear()
        ComboBienServ.Items.Add("Bien")
        ComboBienServ.Items.Add("Servicio")
        ComboBienServ.SelectedIndex = 0
        ' With Option Compare Text this test ignores case. The two extra items go after
        ' SelectedIndex is set, so "Bien" stays selected.
        If VELTEVIK_Pais = "Guatemala" Then
            ComboBienServ.Items.Add("Combustibles")
            ComboBienServ.Items.Add("Importaciones")
        End If

        Dim wverificaestado As String = ""
        ' And binds tighter than Or, so this reads as (LC and operation R) or LCX.
        If objTipoDoc.ZLibro = "LC" And objTipoDoc.ZOperacion = "R" Or objTipoDoc.ZLibro = "LCX" Then
            wverificaestado = aTipoDocAprobadores(4)
        ElseIf objTipoDoc.ZLibro = "LCO" Then
            wverificaestado = aTipoDocAprobadores(5)
            ComboLineaExenta.Enabled = False
            ComboConImpEspecifico.Enabled = False
        ElseIf objTipoDoc.ZLibro = "LH" Then
            wverificaestado = aTipoDocAprobadores(6)
            ComboLineaExenta.Enabled = False
            ComboConImpEspecifico.Enabled = False
            If objTipoDoc.ZLibro = "LCG" And objTipoDoc.ZEsGuia = "Si" Then
                wverificaestado = aTipoDocAprobadores(13)
            Else
                wverificaestado = aTipoDocAprobadores(3)
            End If
        End If

        ' Only one message is shown, tested in priority order: approved and centralized together,
        ' then approved, then centralized, then finished. Every case then disables the same
        ' search, help and tax controls and makes the entry fields read-only.
        If westadoaprobado = aEstadoAprobado(2) Or widlibrocabeza <> 0 Or westadodoc = aEstadoDoc(2) Then
            If westadoaprobado = aEstadoAprobado(2) And widlibrocabeza <> 0 Then
                MsgBox("Documento aprobado y centralizado. Acceso limitado a edicion.")
            ElseIf westadoaprobado = aEstadoAprobado(2) Then
                MsgBox("Documento aprobado. Acceso limitado a edicion.")
            ElseIf widlibrocabeza <> 0 Then
                MsgBox("Documento centralizado. Acceso limitado a edicion.")
            ElseIf westadodoc = aEstadoDoc(2) Then
                MsgBox("Documento terminado. Acceso limitado a edicion.")
            End If
            PanelBusqueda.Enabled = False
            ButtonAyudaRecurso1.Enabled = False
            ButtonAyudaRecurso2.Enabled = False
            ButtonAyudaUniEmbalaje.Enabled = False
            TxtCantidad.ReadOnly = True
            TxtPrecioMoneda.ReadOnly = True
            TxtDescDet.ReadOnly = True
            TxtNotas.ReadOnly = True

            ComboLineaExenta.Enabled = False
            ButtonAyudaImpuesto.Enabled = False
            ComboConImpEspecifico.Enabled = False
            ComboImpuestoRecupera.Enabled = False


            ButtonAyudaImpCuenta.Enabled = False
            ButtonAyudaImpCuentaA.Enabled = False
            TxtImpuestoValor.ReadOnly = True

        End If
        ' This block runs after the lock block. For class 1 it therefore leaves TxtPrecioMoneda
        ' editable even on a locked document, and for class 3 it makes TxtSubTot editable while
        ' quantity, price and discount stay read-only.
        If wclasedoc = aClaseDoc(1) Then
            TxtCantidad.ReadOnly = True
            TxtPrecioMoneda.ReadOnly = False
            TxtDescDet.ReadOnly = True
            ComboConStock.SelectedIndex = 1
            ComboConStock.Enabled = False
        ElseIf wclasedoc = aClaseDoc(3) Then
            ButtonAyudaUniEmbalaje.Enabled = False
            TxtCantidad.ReadOnly = True
            TxtPrecioMoneda.ReadOnly = True
            TxtDescDet.ReadOnly = True
            TxtSubTot.ReadOnly = False
        End If

        ' Class 3 keeps the narrow layout but moves Panel2 down to y=169 and hides the stock,
        ' warehouse, cost and minimum fields. It shows ButtonAyudaRecurso1 as the only resource
        ' help button.
        If xclasedoc = aClaseDoc(3) Then 'AdelantoOC
            Panel1.Location = New Point(9, 78)
            Panel2.Location = New Point(9, 169)
            'paneles de busqueda
            PanelBusqueda.Visible = False
            ButtonAyudaRecurso1.Visible = False
            Label19.Visible = False
            Label17.Visible = False
            Label17.Visible = False
            Label19.Visible = False
            Label27.Visible = False
            Label28.Visible = False
            Label29.Visible = False
            Label30.Visible = True
            Label18.Visible = False
            Label20.Visible = False
            Label21.Visible = False
            Label22.Visible = False
            Label26.Visible = False
            'Busqueda de Area
            PanelAreaPartida.Visible = False
            PanelBodega.Visible = False
            TxtCResultado.Visible = False
            TxtCuentaContable.Visible = False
            TxtTotalCosto.Visible = False
            TxtFactor.Visible = False
            TxtCantMinima.Visible = False
            TxtPrecMinimo.Visible = False
            ComboConImpEspecifico.Visible = False
            TxtNroGuia.Visible = False
            Label30.Visible = True
            Label31.Visible = True
            ComboConStock.Visible = False
            ComboLineaExenta.Visible = False
            Label9.Visible = False
            TxtBodega.Visible = False
            ButtonAyudaBodega.Visible = False
            Label25.Visible = False
            ButtonAyudaRecurso1.Visible = True
            ButtonAyudaRecurso2.Visible = False
        End If

        ' The wide layout moves both detail panels to about x=599 and the save button to x=1037,
        ' leaving the left side to the search panels. This fits the 1204-pixel width that
        ' Cual_buscar sets for the same classes.
        If xclasedoc = aClaseDoc(1) Or xclasedoc = aClaseDoc(6) Or xclasedoc = aClaseDoc(2) Or xclasedoc = aClaseDoc(4) Or xclasedoc = aClaseDoc(5) Then
            Panel1.Location = New Point(599, 78)
            Panel2.Location = New Point(597, 76)
            ButtonGrabar.Location = New Point(1037, 47)
            PanelBusqueda.Visible = True
            PanelBusqueda2.Visible = True
            ButtonAyudaRecurso1.Visible = False
            Label19.Visible = True
            Label10.Visible = False
            TxtIdRec.Visible = False
            Label1.Visible = False
            Label5.Visible = False
            TxtUnidad.Visible = False
            TxtUniEmbalaje.Visible = False
            ButtonAyudaUniEmbalaje.Visible = False
            Label2.Visible = False
            Label17.Visible = False
            Label27.Visible = False
            Label28.Visible = False
            Label29.Visible = False
            Label30.Visible = False
            Label18.Visible = False
            Label21.Visible = False
            Label22.Visible = False
            Label26.Visible = False
            'Busqueda de Area
            PanelAreaPartida.Visible = False
            PanelBodega.Visible = False
            TxtCResultado.Visible = False
            TxtCuentaContable.Visible = False
            TxtTotalCosto.Visible = False
            TxtFactor.Visible = False
            TxtCantMinima.Visible = False
            TxtPrecMinimo.Visible = False
            ComboConImpEspecifico.Visible = True
            TxtNroGuia.Visible = True
            Label30.Visible = False
            Label31.Visible = False
            ComboConStock.Visible = False
            Label9.Visible = True
            TxtBodega.Visible = False
            ButtonAyudaBodega.Visible = False
            Label25.Visible = False
            ButtonAyudaRecurso1.Visible = False
            ButtonAyudaRecurso2.Visible = False
        End If

        'Para los documentos de Ventas
        TxtNroDoc1.Text = 0
        TxtNombre1.Text = ""
        TxtSolicita1.Text = ""
        ComboObra1.Text = ""
        ComboEstadoDoc1.Text = "En digitacion"
        ComboEstadoAprobado1.Text = ""
        TxtDescripcion1.Text = ""
        DTPDesde1.Value = "01/01/2000"
        DTPHasta1.Value = "01/01/2020"
        '02/09/2011
        dt = TipoDoc_Buscar(VELTEVIK_Pais, "compras")
        ComboTipoDoc1.Items.Clear()
        For Each r As DataRow In dt.Rows
            ComboTipoDoc1.Items.Add(r("TipoDoc"))
        Next
        ComboTipoDoc1.Text = ""
        If xtipodoc <> "" Then
            ComboTipoDoc1.Text = xtipodoc
        End If

        ' The leading empty item in both state combos lets the search filter be left blank.
        ComboEstadoDoc1.Items.Clear()
        ComboEstadoDoc1.Items.Add("")
        ComboEstadoDoc1.Items.Add(aEstadoDoc(0))
        ComboEstadoDoc1.Items.Add(aEstadoDoc(1))
        ComboEstadoDoc1.Items.Add(aEstadoDoc(2))

        ComboEstadoAprobado1.Items.Clear()
        ComboEstadoAprobado1.Items.Add("") 'lo agrege el 25/04/2011
        ComboEstadoAprobado1.Items.Add(aEstadoAprobado(0))
        ComboEstadoAprobado1.Items.Add(aEstadoAprobado(1))
        ComboEstadoAprobado1.Items.Add(aEstadoAprobado(2))
        ComboEstadoAprobado1.Items.Add(aEstadoAprobado(3))
        ComboEstadoAprobado1.SelectedIndex = 0

        ' Filled before Text is set so VELTEVIK_Obra can match a loaded item.
        Call Llena_Obras()
        ComboObra1.Text = VELTEVIK_Obra

        ButtonEditar1.Enabled = False

        DGVBuscar1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar1.MultiSelect = False
        ' Load sets MOD_AccionActual to "Seleccionar" just before calling this routine, so on that
        ' path the selection button is shown and the state filter is fixed to aEstadoDoc(1).
        If MOD_AccionActual = "Seleccionar" Then
            ButtonSeleccionar1.Visible = True
            ComboEstadoDoc1.Text = aEstadoDoc(1)
            ComboEstadoDoc1.Enabled = False
        Else
            ButtonSeleccionar1.Visible = False
        End If

        Call activa_panel()
        Call Define_Paneles()
        'Para que en Perú no se modifiquen las Recuperaciones de Impuestos
        If VELTEVIK_Pais = "Peru" Then
            ComboImpuestoRecupera.Enabled = False
        End If
        'Cambio de Pais
        Select Case VELTEVIK_Pais
            Case "Peru"
                Label20.Text = "Línea Inafecta IGV"
            Case "Guatemala"
                Label20.Text = "Línea Inafecta ISR"
        End Select

        ' Both tax labels show the country's tax alias, and the taxed price and subtotal fields
        ' start at zero.
        Me.LblImp2.Text = VELTEVIK_Alias_IVA
        Me.LblImp3.Text = VELTEVIK_Alias_IVA
        TxtPrecioMonedaImp.Text = 0
        TxtSubTotalImp.Text = 0
    End Sub

End Class
