' Loads a work-contract header and its two detail grids (locations and workers) from SQL Server
' stored procedures, then sets which panels and buttons the user can use. On load the fields get
' defaults, the crew list is filled, and the header row is read over the module's shared
' connection. The form then chooses view mode when a header id exists, or create mode when it does
' not. Reading the header also refreshes price and both grids, and the grids are reloaded again on
' every activation. State is shared through module globals (VELTEVIK_*, MOD_AccionActual, Conn,
' KeyBuscar, KeyBuscar1).
Option Compare Text
Imports Constructor.ModuloConstructor
Imports System.Data.SqlClient
Partial Public Class FormEtrato2
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Activated fires each time the form regains focus, so both grids are re-queried and the rows
    ''' named by KeyBuscar and KeyBuscar1 are reselected after returning from another window.
    ''' </summary>
    Private Sub FormETrato_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Llena_Detalle()
    End Sub

    Private Sub FormETrato_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    ''' <summary>
    ''' Order matters here: defaults are set before the header is read, so when no row matches the
    ''' id the fields keep their defaults. The search keys are zeroed first so the initial grid fill
    ''' does not try to reselect stale rows.
    ''' </summary>
    Private Sub FormETrato_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtIdTCabeza.Text = VELTEVIK_LlaveActual
        LblTipoTrato.Text = "Trato"

        KeyBuscar = 0 : KeyBuscar1 = 0
        wppto = 0

        WModif_Detalle = True

        WModif_Detalle1 = True

        Inicia_campos()

        Llena_Cuadrilla()

        Llena_Campos()

        ' Val yields 0 for empty or non-numeric text, so a new document with no id opens in create
        ' mode (1), and any saved id opens in view mode (3).
        If Val(TxtIdTCabeza.Text) <> 0 Then
            Activa_Campos(3)
        Else
            Activa_Campos(1)
        End If
    End Sub

    ''' <summary>
    ''' Quantities and totals start at 0, while the unit factor and both exchange rates start at 1.
    ''' </summary>
    Private Sub Inicia_campos()
        TxtIdRTratos.Text = 0
        TxtNroTratoObra.Text = 0
        TxtObra.Text = VELTEVIK_Obra

        DTPFEmision.Value = VELTEVIK_Fecha

        TxtDigita.Text = ""
        TxtIdRecibe.Text = 0
        TxtRecibe.Text = ""

        TxtNotas.Text = ""
        TxtEstado.Text = aEstadoDoc(0)

        TxtEstadoAprobado.Text = aEstadoAprobado(0)

        TxtCodigoArea.Text = ""
        TxtNombreArea.Text = ""
        TxtCantArea.Text = 0

        TxtPartida.Text = ""
        TxtIdDet.Text = 0
        TxtNombrePartida.Text = ""
        TxtCantPartida.Text = 0

        TxtIdRec.Text = ""
        TxtIdAnalisis.Text = 0
        TxtNombre.Text = ""
        TxtNotasRec.Text = ""
        TxtCantRecurso.Text = 0

        TxtPrecioPpto.Text = 0
        TxtNombreUnidad.Text = ""
        TxtFactor.Text = 1
        TxtPrecio.Text = 0

        TxtSumaCantDet.Text = 0
        TxtSumaCantDetPer.Text = 0
        TxtSaldoCant.Text = 0
        TxtTotalUbic.Text = 0
        TxtTotalPer.Text = 0
        TxtTotalLlss.Text = 0

        txtFolio.Text = 0

        TxtMoneda.Text = ""
        TxtCambio.Text = 1
        TxtCambioAMonedaEmp.Text = 1

        ' The blank currency set above is replaced by the configured default currency, and the
        ' exchange rate is recalculated only after that currency is in place.
        TxtMoneda.Text = Lee_Opciones("TipoMonedaPredet")
        calcularcambio()

        ' The three cost-unit entries keep a fixed order: index 0 for the resource unit, 1 for the
        ' item unit and 2 for the area unit. Llena_Campos relies on this order when it matches the
        ' stored unit name.
        ComboTipoUnidad.Items.Clear()
        ComboTipoUnidad.Items.Add(aUnidadesCosto(0))
        ComboTipoUnidad.Items.Add(aUnidadesCosto(1))
        ComboTipoUnidad.Items.Add(aUnidadesCosto(2))
        ComboTipoUnidad.SelectedIndex = 0

        Llena_Solicita()

        ' Each grid allows only a single, full-row selection.
        DGVUbicac.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVUbicac.MultiSelect = False
        DGVTrateros.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVTrateros.MultiSelect = False

        LabelObra.Text = VELTEVIK_NombreCR.Trim

    End Sub

    ''' <summary>
    ''' n selects the mode: 1 creating, 2 editing, 3 viewing; any other value leaves panels and
    ''' buttons as they were. New, edit, delete and send buttons depend on Valida_Usuario with form
    ''' code "F11" and action codes 2, 3 and 4. The approval and price rules at the end apply to
    ''' every mode.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)
        Dim nameform As String
        nameform = "F11"

        If n = 1 Then ' Creando...
            PanelCabeza.Enabled = True
            PanelUbicac.Enabled = False
            PanelTrateros.Enabled = False
            PanelCuadrilla.Enabled = True
            ButtonDistribuirCantPer.Enabled = False

            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = False
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = False
            ButtonImprimir.Enabled = False
            ButtonNotas.Enabled = False
            ButtonAdjuntos.Enabled = False

            ButtonEnviar.Enabled = False
            ButtonEstado.Enabled = False
            ButtonAprobado.Enabled = False

            LblAccion.Text = "Creando..."

        ElseIf n = 2 Then 'Editando...
            PanelCabeza.Enabled = True
            PanelCuadrilla.Enabled = True
            PanelUbicac.Enabled = True
            PanelTrateros.Enabled = True
            ButtonDistribuirCantPer.Enabled = True

            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = Valida_Usuario(nameform, 2)
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = Valida_Usuario(nameform, 4)
            ButtonImprimir.Enabled = True
            ButtonNotas.Enabled = True
            ButtonAdjuntos.Enabled = True

            ButtonEnviar.Enabled = True
            ButtonEstado.Enabled = True
            ButtonAprobado.Enabled = True

            LblAccion.Text = "Editando..."

        ElseIf n = 3 Then 'Vista
            PanelCabeza.Enabled = False
            PanelCuadrilla.Enabled = False
            ' In view mode the detail panels stay usable only while the action is "Nuevo", so a
            ' freshly created header is locked while its locations and workers can still be added.
            PanelUbicac.Enabled = IIf(MOD_AccionActual = "Nuevo", True, False)
            PanelTrateros.Enabled = IIf(MOD_AccionActual = "Nuevo", True, False)
            ButtonDistribuirCantPer.Enabled = IIf(MOD_AccionActual = "Nuevo", True, False)

            ButtonGrabar.Enabled = False
            ButtonNuevo.Enabled = Valida_Usuario(nameform, 2)
            ButtonEditar.Enabled = Valida_Usuario(nameform, 3)
            ButtonEliminar.Enabled = Valida_Usuario(nameform, 4)
            ButtonImprimir.Enabled = True
            ButtonNotas.Enabled = True
            ButtonAdjuntos.Enabled = True

            ButtonEnviar.Enabled = Valida_Usuario(nameform, 3)
            ButtonEstado.Enabled = False
            ButtonAprobado.Enabled = False

            LblAccion.Text = "Vista"
        End If

        ' This overrides whatever the mode set: the approval button is enabled whenever the
        ' approval state differs from the first state entry, even while creating. Under Option
        ' Compare Text this comparison ignores case.
        If TxtEstadoAprobado.Text = aEstadoAprobado(0) Then
            ButtonAprobado.Enabled = False
        Else
            ButtonAprobado.Enabled = True
        End If

        ' The price can be typed only during a "Nuevo" action; every other action makes it
        ' read-only.
        TxtPrecio.ReadOnly = IIf(MOD_AccionActual = "Nuevo", False, True)

    End Sub

    ''' <summary>
    ''' Reads one header row through a stored procedure. When no row comes back, every field keeps
    ''' its value from Inicia_campos, and price and detail loading still run afterwards.
    ''' </summary>
    Private Sub Llena_Campos()
        Abre_Coneccion(False)

        Dim SQL As New SqlCommand
        SQL.CommandText = "exec TORVEREX_tratocabeza2_editar @Cliente,@Empresa,@IdTCabeza"
        SQL.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        SQL.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        SQL.Parameters.AddWithValue("@IdTCabeza", TxtIdTCabeza.Text)
        SQL.Connection = Conn

        Dim DR As SqlDataReader
        DR = SQL.ExecuteReader

        If DR.Read Then
            ' Each DBNull column is replaced by "" or 0 before assignment, so the text boxes never
            ' receive a null. A missing emission date becomes 1 Jan 1900.
            TxtObra.Text = IIf(DBNull.Value.Equals(DR("Obra")), "", DR("Obra"))
            TxtNroTratoObra.Text = IIf(DBNull.Value.Equals(DR("NroTratoObra")), "0", DR("NroTratoObra"))
            DTPFEmision.Value = IIf(DBNull.Value.Equals(DR("FEmision")), "01/01/1900", DR("FEmision"))

            TxtDigita.Text = IIf(DBNull.Value.Equals(DR("Digita")), "", DR("Digita"))
            TxtIdRecibe.Text = IIf(DBNull.Value.Equals(DR("IdRecibe")), "0", DR("IdRecibe"))
            TxtRecibe.Text = IIf(DBNull.Value.Equals(DR("Recibe")), "", DR("Recibe"))

            TxtNotas.Text = IIf(DBNull.Value.Equals(DR("Notas")), "", DR("Notas"))
            TxtEstado.Text = IIf(DBNull.Value.Equals(DR("Estado")), "", DR("Estado"))
            TxtEstadoAprobado.Text = IIf(DBNull.Value.Equals(DR("EstadoAprobado")), "", DR("EstadoAprobado"))

            TxtCodigoArea.Text = IIf(DBNull.Value.Equals(DR("CodigoArea")), "", DR("CodigoArea"))
            TxtNombreArea.Text = IIf(DBNull.Value.Equals(DR("NombreArea")), "", DR("NombreArea"))
            TxtUniArea.Text = IIf(DBNull.Value.Equals(DR("UniArea")), "", DR("UniArea"))
            TxtCantArea.Text = IIf(DBNull.Value.Equals(DR("CantArea")), 0, DR("CantArea"))

            TxtPartida.Text = IIf(DBNull.Value.Equals(DR("Partida")), "", DR("Partida"))
            TxtIdDet.Text = IIf(DBNull.Value.Equals(DR("IdDet")), 0, DR("IdDet"))
            TxtNombrePartida.Text = IIf(DBNull.Value.Equals(DR("NombrePartida")), "", DR("NombrePartida"))
            TxtUniPartida.Text = IIf(DBNull.Value.Equals(DR("UniPartida")), "", DR("UniPartida"))
            TxtCantPartida.Text = IIf(DBNull.Value.Equals(DR("CantPartida")), 0, DR("CantPartida"))

            TxtIdRec.Text = IIf(DBNull.Value.Equals(DR("IdRec")), "", DR("IdRec"))
            TxtIdAnalisis.Text = IIf(DBNull.Value.Equals(DR("IdAnalisis")), 0, DR("IdAnalisis"))
            TxtNombre.Text = IIf(DBNull.Value.Equals(DR("Nombre")), "", DR("Nombre"))
            TxtNotasRec.Text = IIf(DBNull.Value.Equals(DR("Comentario")), "", DR("Comentario"))

            TxtUniRecurso.Text = IIf(DBNull.Value.Equals(DR("UniRecurso")), "", DR("UniRecurso"))
            TxtCantRecurso.Text = IIf(DBNull.Value.Equals(DR("CantRecurso")), 0, DR("CantRecurso"))
            TxtNombreUnidad.Text = IIf(DBNull.Value.Equals(DR("NombreUnidad")), "", DR("NombreUnidad"))
            ' A null factor becomes 0 here, unlike the default of 1 used for a new document.
            TxtFactor.Text = IIf(DBNull.Value.Equals(DR("Factor")), 0, DR("Factor"))
            TxtPrecio.Text = IIf(DBNull.Value.Equals(DR("Precio")), 0, DR("Precio"))

            TxtTotalUbic.Text = IIf(DBNull.Value.Equals(DR("TotalUbic")), 0, DR("TotalUbic"))
            TxtTotalPer.Text = IIf(DBNull.Value.Equals(DR("TotalPer")), 0, DR("TotalPer"))
            TxtTotalLlss.Text = IIf(DBNull.Value.Equals(DR("TotalLlss")), 0, DR("TotalLlss"))

            TxtIdRTratos.Text = IIf(DBNull.Value.Equals(DR("IdRTratos")), 0, DR("IdRTratos"))

            ComboBoxCuadrilla.Text = IIf(DBNull.Value.Equals(DR("cuadrilla")), 0, DR("cuadrilla"))

            txtFolio.Text = IIf(DBNull.Value.Equals(DR("folio")), 0, DR("folio"))

            TxtMoneda.Text = IIf(DBNull.Value.Equals(DR("Moneda")), "", DR("Moneda"))
            TxtCambio.Text = IIf(DBNull.Value.Equals(DR("Cambio")), 0, DR("Cambio"))
            TxtCambioAMonedaEmp.Text = IIf(DBNull.Value.Equals(DR("CambioAMonedaEmp")), 0, DR("CambioAMonedaEmp"))

            ' The price is captured before the N2 formatting below, so wprecio keeps every decimal
            ' the database returned.
            wprecio = CDbl(TxtPrecio.Text)

            ' The first matching unit wins, so if the resource and item share a unit the resource
            ' entry is chosen. When nothing matches, the combo stays at index 0 from
            ' Inicia_campos. The comparisons ignore case.
            If TxtNombreUnidad.Text = TxtUniRecurso.Text Then
                ComboTipoUnidad.Text = aUnidadesCosto(0)
            ElseIf TxtNombreUnidad.Text = TxtUniPartida.Text Then
                ComboTipoUnidad.Text = aUnidadesCosto(1)
            ElseIf TxtNombreUnidad.Text = TxtUniArea.Text Then
                ComboTipoUnidad.Text = aUnidadesCosto(2)
            End If

            ' Only the resource quantity is checked before CDbl. A non-numeric value there becomes
            ' 0 instead of throwing.
            If IsNumeric(TxtCantRecurso.Text) = False Then
                TxtCantRecurso.Text = 0
            End If

            ' Quantities are shown with four decimals and group separators, and money values with
            ' two. For example, 1234.5 becomes "1,234.5000" under a culture with comma grouping.
            TxtCantArea.Text = CDbl(TxtCantArea.Text).ToString("N4")
            TxtCantPartida.Text = CDbl(TxtCantPartida.Text).ToString("N4")
            TxtCantRecurso.Text = CDbl(TxtCantRecurso.Text).ToString("N4")
            TxtPrecio.Text = CDbl(TxtPrecio.Text).ToString("N2")

            TxtTotalUbic.Text = CDbl(TxtTotalUbic.Text).ToString("N2")
            TxtTotalPer.Text = CDbl(TxtTotalPer.Text).ToString("N2")
            TxtTotalLlss.Text = CDbl(TxtTotalLlss.Text).ToString("N2")
        End If

        ' The reader is closed before the connection, and the price and detail loads below open
        ' their own connection.
        DR.Close()
        Cierra_Coneccion()

        Llena_Precio()

        Llena_Detalle()

    End Sub

    ''' <summary>
    ''' Rebinds the locations grid and the workers grid from two stored procedures on the shared
    ''' connection, then recalculates the quantity sums from the fresh data.
    ''' </summary>
    Private Sub Llena_Detalle()
        Abre_Coneccion(False)

        Dim da As New SqlDataAdapter("exec TORVEREX_tratodetalle_buscar @Cliente,@Empresa,@IdTCabeza", Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        da.SelectCommand.Parameters.AddWithValue("@IdTCabeza", Val(TxtIdTCabeza.Text))

        Dim bs As New BindingSource()
        Dim ds As New DataTable()

        da.Fill(ds)
        bs.DataSource = ds

        ' The grid is bound straight to the table. It is rebound through the BindingSource only
        ' when a row must be reselected, so the position set below takes effect.
        DGVUbicac.DataSource = bs.DataSource

        If KeyBuscar <> 0 Then
            ' Find returns -1 when the key is absent, and scrolling is then skipped. For example,
            ' if KeyBuscar 57 sits at index 3, row 3 becomes the current, top-visible row.
            Dim indice As Integer = bs.Find("IdTDetalle", KeyBuscar)
            bs.Position = indice
            DGVUbicac.DataSource = bs

            If indice >= 0 Then
                DGVUbicac.FirstDisplayedScrollingRowIndex = indice
            End If
        End If

        ' The workers grid follows the same pattern, keyed on IdTDetallePer through KeyBuscar1.
        Dim da1 As New SqlDataAdapter("exec TORVEREX_tratodetalleper_buscar @Cliente,@Empresa,@IdTCabeza", Conn)
        da1.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        da1.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        da1.SelectCommand.Parameters.AddWithValue("@IdTCabeza", Val(TxtIdTCabeza.Text))

        Dim bs1 As New BindingSource()
        Dim ds1 As New DataTable()

        da1.Fill(ds1)
        bs1.DataSource = ds1

        DGVTrateros.DataSource = bs1.DataSource

        If KeyBuscar1 <> 0 Then
            Dim indice1 As Integer = bs1.Find("IdTDetallePer", KeyBuscar1)
            bs1.Position = indice1
            DGVTrateros.DataSource = bs1

            If indice1 >= 0 Then
                DGVTrateros.FirstDisplayedScrollingRowIndex = indice1
            End If
        End If

        ' Suma_Cantidades runs only after both grids are rebound and the connection is closed, so
        ' the sums reflect the rows just loaded.
        Cierra_Coneccion()
        Suma_Cantidades()

    End Sub

End Class
