' Loads one Trato header into the form's fields and its two detail grids, then enables the
' controls for creating, editing or viewing it. Load copies the shared VELTEVIK_ values into the
' form and calls Inicia_campos, Llena_Campos and Activa_Campos, in that order. Llena_Campos reads
' the header row and then calls Llena_Detalle, which fills DGVUbicac and DGVTrateros and finishes
' with Suma_Cantidades. KeyBuscar and KeyBuscar1 carry the detail row to reselect across reloads,
' and Activated reloads the grids each time the form regains focus. With Option Compare Text,
' string comparisons here ignore case, so "si" = "Si" is True.
Option Compare Text
Imports Microsoft.VisualBasic
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Partial Public Class FormETrato
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reloads both grids whenever the form is reactivated, so rows changed in another window
    ''' appear, with KeyBuscar/KeyBuscar1 keeping the selected rows.
    ''' </summary>
    Private Sub FormETrato_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Llena_Detalle()
    End Sub
    Private Sub FormETrato_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub
    Private Sub FormETrato_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The action must be copied before Activa_Campos runs, because view mode (3) and
        ' TxtPrecio.ReadOnly both test MOD_AccionActual against "Nuevo".
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtIdTCabeza.Text = VELTEVIK_LlaveActual
        LblTipoTrato.Text = "Trato"

        ' Zero keys make Llena_Detalle bind the grids without repositioning them.
        KeyBuscar = 0
        KeyBuscar1 = 0
        wppto = 0
        WModif_Detalle = True
        WModif_Detalle1 = True

        ' Defaults are set first so that Llena_Campos only overwrites what the database returns;
        ' if no header row is found, these defaults stay in place.
        Call Inicia_campos()
        Call Llena_Campos()

        ' Val of an empty or non-numeric key gives 0, so a key of "" or "0" opens the form in
        ' create mode (1) and any other number opens view mode (3).
        If Val(TxtIdTCabeza.Text) <> 0 Then
            Activa_Campos(3)
        Else
            Activa_Campos(1)
        End If
    End Sub
    ''' <summary>
    ''' Puts every field at its empty value (0, "", or 1 for factor and exchange rates) and fills
    ''' the fixed combo lists whose item texts Llena_Campos later matches.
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

        TxtMoneda.Text = ""
        TxtCambio.Text = 1
        TxtCambioAMonedaEmp.Text = 1

        ' The currency must be set before calcularcambio runs, which is why the reset above is
        ' immediately overwritten by the configured default.
        TxtMoneda.Text = Lee_Opciones("TipoMonedaPredet")
        Call calcularcambio()

        ComboTipoUnidad.Items.Clear()
        ' Adds the items in index order 0, 1, 2 so that each combo index matches the
        ' aUnidadesCosto entry that Llena_Campos assigns by text.
        ComboTipoUnidad.Items.Add(aUnidadesCosto(0))
        ComboTipoUnidad.Items.Add(aUnidadesCosto(1))
        ComboTipoUnidad.Items.Add(aUnidadesCosto(2))
        ComboTipoUnidad.SelectedIndex = 0

        ComboModoTrato.Items.Clear()
        ' These exact texts are what Llena_Campos writes into ComboModoTrato.Text for the "FP" and
        ' non-"FP" modes.
        ComboModoTrato.Items.Add("SP-Según Ppto.")
        ComboModoTrato.Items.Add("FP-Fuera de Ppto.")
        ComboModoTrato.SelectedIndex = 0

        Call Llena_Solicita()
        ' Option text is compared as it stands, so " Si" with a space hides the button, while the
        ' ValidaInicioPartida value below is trimmed first.
        If Lee_Opciones("TratosFP") = "Si" Then ButtonAyudaRecurso.Visible = True Else ButtonAyudaRecurso.Visible = False

        'DataGridViewTratos
        DGVUbicac.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVUbicac.MultiSelect = False

        DGVTrateros.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVTrateros.MultiSelect = False

        LabelObra.Text = VELTEVIK_NombreCR.Trim()

        Dim wVal As String
        wVal = Lee_Opciones("ValidaInicioPartida")
        If wVal.Trim() = "Si" Then
            wValidaIniPartida = True
        Else
            wValidaIniPartida = False
        End If
    End Sub
    ''' <summary>
    ''' Mode 1 is create, 2 is edit and 3 is view. Each case sets the panels and buttons, and
    ''' rights-dependent buttons take the result of Valida_Usuario for option "F11" with levels 2, 3
    ''' or 4.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)
        Dim wOpcGrabar As String
        wOpcGrabar = "F11"

        Select Case n
            Case 1 'Al crear
                PanelCabeza.Enabled = True
                PanelUbicac.Enabled = False
                PanelTrateros.Enabled = False
                ' In create mode the Trato mode combo is locked when TratosFP is "Si".
                If Lee_Opciones("TratosFP") = "Si" Then ComboModoTrato.Enabled = False Else ComboModoTrato.Enabled = True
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

            Case 2 'Al editar
                PanelCabeza.Enabled = True
                PanelUbicac.Enabled = True
                PanelTrateros.Enabled = True
                ComboModoTrato.Enabled = False 'siempre
                ButtonDistribuirCantPer.Enabled = True
                ButtonGrabar.Enabled = True
                ButtonNuevo.Enabled = Valida_Usuario(wOpcGrabar, 2)
                ButtonEditar.Enabled = False
                ButtonEliminar.Enabled = Valida_Usuario(wOpcGrabar, 4)
                ButtonImprimir.Enabled = True
                ButtonNotas.Enabled = True
                ButtonAdjuntos.Enabled = True
                ButtonEnviar.Enabled = True
                ButtonEstado.Enabled = True
                ButtonAprobado.Enabled = True

                LblAccion.Text = "Editando..."

            Case 3 'Vista
                PanelCabeza.Enabled = False
                ' In view mode the detail panels and distribution button stay usable only when the
                ' caller's action is "Nuevo".
                PanelUbicac.Enabled = IIf(MOD_AccionActual = "Nuevo", True, False)
                PanelTrateros.Enabled = IIf(MOD_AccionActual = "Nuevo", True, False)
                ComboModoTrato.Enabled = False
                ButtonDistribuirCantPer.Enabled = IIf(MOD_AccionActual = "Nuevo", True, False)
                ButtonGrabar.Enabled = False
                ButtonNuevo.Enabled = Valida_Usuario(wOpcGrabar, 2)
                ButtonEditar.Enabled = Valida_Usuario(wOpcGrabar, 3)
                ButtonEliminar.Enabled = Valida_Usuario(wOpcGrabar, 4)
                ButtonImprimir.Enabled = True
                ButtonNotas.Enabled = True
                ButtonAdjuntos.Enabled = True
                ButtonEnviar.Enabled = Valida_Usuario(wOpcGrabar, 3)
                ButtonEstado.Enabled = False
                ButtonAprobado.Enabled = False

                LblAccion.Text = "Vista"
        End Select

        ' Runs after every case, so the approval state, not the mode, decides ButtonAprobado. A
        ' document still in aEstadoAprobado(0) keeps it disabled even in edit mode.
        If TxtEstadoAprobado.Text = aEstadoAprobado(0) Then
            ButtonAprobado.Enabled = False
        Else
            ButtonAprobado.Enabled = True
        End If

        TxtPrecio.ReadOnly = IIf(MOD_AccionActual = "Nuevo", False, True)

    End Sub
    ''' <summary>
    ''' Reads one header row through TORVEREX_tratocabeza_editar, replaces DBNull with "" or 0 for
    ''' each field, then derives the mode, unit type and display formats.
    ''' </summary>
    Private Sub Llena_Campos()
        Dim wsql As String
        Dim dr1 As SqlDataReader

        Call Abre_Coneccion(False)
        Dim cmd1 As New SqlCommand
        wsql = "exec TORVEREX_tratocabeza_editar @Cliente, @Empresa, @IdTCabeza"
        cmd1.CommandText = wsql
        cmd1.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        cmd1.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        cmd1.Parameters.AddWithValue("@IdTCabeza", Val(TxtIdTCabeza.Text))
        cmd1.Connection = Conn
        dr1 = cmd1.ExecuteReader()
        ' When no row comes back, the fields keep the values from Inicia_campos, but Llena_Precio
        ' and Llena_Detalle still run.
        If dr1.Read() Then
            TxtObra.Text = IIf(DBNull.Value.Equals(dr1("Obra")), "", dr1("Obra"))
            TxtNroTratoObra.Text = IIf(DBNull.Value.Equals(dr1("NroTratoObra")), "0", dr1("NroTratoObra"))
            DTPFEmision.Value = IIf(DBNull.Value.Equals(dr1("FEmision")), "01/01/1900", dr1("FEmision"))
            TxtDigita.Text = IIf(DBNull.Value.Equals(dr1("Digita")), "", dr1("Digita"))
            TxtIdRecibe.Text = IIf(DBNull.Value.Equals(dr1("IdRecibe")), "0", dr1("IdRecibe"))
            TxtRecibe.Text = IIf(DBNull.Value.Equals(dr1("Recibe")), "", dr1("Recibe"))
            TxtNotas.Text = IIf(DBNull.Value.Equals(dr1("Notas")), "", dr1("Notas"))
            TxtEstado.Text = IIf(DBNull.Value.Equals(dr1("Estado")), "", dr1("Estado"))
            TxtEstadoAprobado.Text = IIf(DBNull.Value.Equals(dr1("EstadoAprobado")), "", dr1("EstadoAprobado"))
            TxtCodigoArea.Text = IIf(DBNull.Value.Equals(dr1("CodigoArea")), "", dr1("CodigoArea"))
            TxtNombreArea.Text = IIf(DBNull.Value.Equals(dr1("NombreArea")), "", dr1("NombreArea"))
            TxtUniArea.Text = IIf(DBNull.Value.Equals(dr1("UniArea")), "", dr1("UniArea"))
            TxtCantArea.Text = IIf(DBNull.Value.Equals(dr1("CantArea")), 0, dr1("CantArea"))
            TxtPartida.Text = IIf(DBNull.Value.Equals(dr1("Partida")), "", dr1("Partida"))
            TxtIdDet.Text = IIf(DBNull.Value.Equals(dr1("IdDet")), 0, dr1("IdDet"))
            TxtNombrePartida.Text = IIf(DBNull.Value.Equals(dr1("NombrePartida")), "", dr1("NombrePartida"))
            TxtUniPartida.Text = IIf(DBNull.Value.Equals(dr1("UniPartida")), "", dr1("UniPartida"))
            TxtCantPartida.Text = IIf(DBNull.Value.Equals(dr1("CantPartida")), 0, dr1("CantPartida"))
            TxtIdRec.Text = IIf(DBNull.Value.Equals(dr1("IdRec")), "", dr1("IdRec"))
            TxtIdAnalisis.Text = IIf(DBNull.Value.Equals(dr1("IdAnalisis")), 0, dr1("IdAnalisis"))
            TxtNombre.Text = IIf(DBNull.Value.Equals(dr1("Nombre")), "", dr1("Nombre"))
            TxtNotasRec.Text = IIf(DBNull.Value.Equals(dr1("Comentario")), "", dr1("Comentario"))
            TxtUniRecurso.Text = IIf(DBNull.Value.Equals(dr1("UniRecurso")), "", dr1("UniRecurso"))
            TxtCantRecurso.Text = IIf(DBNull.Value.Equals(dr1("CantRecurso")), 0, dr1("CantRecurso"))
            TxtNombreUnidad.Text = IIf(DBNull.Value.Equals(dr1("NombreUnidad")), "", dr1("NombreUnidad"))
            TxtFactor.Text = IIf(DBNull.Value.Equals(dr1("Factor")), 0, dr1("Factor"))
            TxtPrecio.Text = IIf(DBNull.Value.Equals(dr1("Precio")), 0, dr1("Precio"))

            TxtTotalUbic.Text = IIf(DBNull.Value.Equals(dr1("TotalUbic")), 0, dr1("TotalUbic"))
            TxtTotalPer.Text = IIf(DBNull.Value.Equals(dr1("TotalPer")), 0, dr1("TotalPer"))
            TxtTotalLlss.Text = IIf(DBNull.Value.Equals(dr1("TotalLlss")), 0, dr1("TotalLlss"))

            TxtIdRTratos.Text = IIf(DBNull.Value.Equals(dr1("IdRTratos")), 0, dr1("IdRTratos"))

            TxtMoneda.Text = IIf(DBNull.Value.Equals(dr1("Moneda")), "", dr1("Moneda"))
            TxtCambio.Text = IIf(DBNull.Value.Equals(dr1("Cambio")), 0, dr1("Cambio"))
            TxtCambioAMonedaEmp.Text = IIf(DBNull.Value.Equals(dr1("CambioAMonedaEmp")), 0, dr1("CambioAMonedaEmp"))

            ' wprecio is taken from the raw database price before the text is reformatted to two
            ' decimals below.
            wprecio = Convert.ToDouble(CDec(TxtPrecio.Text))

            ' Any value other than "FP", including DBNull, selects the according-to-budget mode.
            If IIf(DBNull.Value.Equals(dr1("Modo")), "", dr1("Modo")) = "FP" Then ComboModoTrato.Text = "FP-Fuera de Ppto." Else ComboModoTrato.Text = "SP-Según Ppto."
            ' The first match wins in the order resource, item, area. For example, NombreUnidad
            ' "m2" with UniPartida "m2" and UniArea "m2" selects aUnidadesCosto(1). If nothing
            ' matches, the combo keeps index 0 from Inicia_campos.
            If TxtNombreUnidad.Text = TxtUniRecurso.Text Then
                ComboTipoUnidad.Text = aUnidadesCosto(0)
            ElseIf TxtNombreUnidad.Text = TxtUniPartida.Text Then
                ComboTipoUnidad.Text = aUnidadesCosto(1)
            ElseIf TxtNombreUnidad.Text = TxtUniArea.Text Then
                ComboTipoUnidad.Text = aUnidadesCosto(2)
            End If

            ' Guards only the resource quantity; the CDec calls below expect every other numeric
            ' field to hold a number already.
            If Not IsNumeric(TxtCantRecurso.Text) Then TxtCantRecurso.Text = 0

            ' Quantities are shown with four decimals and money with two, so 12.5 is displayed as
            ' 12.5000 for quantities and 12.50 for totals, with separators from the current
            ' culture.
            TxtCantArea.Text = CDec(TxtCantArea.Text).ToString("N4")
            TxtCantPartida.Text = CDec(TxtCantPartida.Text).ToString("N4")
            TxtCantRecurso.Text = CDec(TxtCantRecurso.Text).ToString("N4")
            TxtPrecio.Text = CDec(TxtPrecio.Text).ToString("N2")
            TxtTotalUbic.Text = CDec(TxtTotalUbic.Text).ToString("N2")
            TxtTotalPer.Text = CDec(TxtTotalPer.Text).ToString("N2")
            TxtTotalLlss.Text = CDec(TxtTotalLlss.Text).ToString("N2")

        End If

        ' The reader is closed and the connection released before the follow-up loads, because
        ' Llena_Detalle opens the shared Conn again through Abre_Coneccion.
        dr1.Close()
        Call Cierra_Coneccion()

        Call Llena_Precio()
        Call Llena_Detalle()
    End Sub
    ''' <summary>
    ''' Fills both grids for the current header key, then recalculates totals. Each grid is bound
    ''' straight to its DataTable unless a key to reselect is pending.
    ''' </summary>
    Private Sub Llena_Detalle()
        Dim ad As SqlDataAdapter
        Dim dt As DataTable
        Dim bs As BindingSource

        Call Abre_Coneccion(False)
        ad = New SqlDataAdapter("exec TORVEREX_tratodetalle_buscar @Cliente, @Empresa, @IdTCabeza", Conn)
        ad.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        ad.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        ad.SelectCommand.Parameters.AddWithValue("@IdTCabeza", Val(TxtIdTCabeza.Text))
        bs = New BindingSource
        dt = New DataTable

        ad.Fill(dt)
        bs.DataSource = dt
        DGVUbicac.DataSource = bs.DataSource

        ' To reselect a row, the grid is rebound through the BindingSource so that Position can
        ' move the current row to the record with that IdTDetalle.
        If KeyBuscar <> 0 Then
            Dim index1 As Integer
            index1 = bs.Find("IdTDetalle", KeyBuscar)
            bs.Position = index1
            DGVUbicac.DataSource = bs
            ' Find returns -1 when the key is absent, so scrolling is skipped in that case to
            ' avoid an out-of-range row index.
            If index1 >= 0 Then DGVUbicac.FirstDisplayedScrollingRowIndex = index1
        End If

        'Trateros
        ad = New SqlDataAdapter("exec TORVEREX_tratodetalleper_buscar @Cliente, @Empresa, @IdTCabeza", Conn)
        ad.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        ad.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        ad.SelectCommand.Parameters.AddWithValue("@IdTCabeza", Val(TxtIdTCabeza.Text))
        bs = New BindingSource
        dt = New DataTable

        ad.Fill(dt)
        bs.DataSource = dt
        DGVTrateros.DataSource = bs.DataSource

        ' The workers grid repeats the same reselection, keyed by IdTDetallePer in KeyBuscar1.
        If KeyBuscar1 <> 0 Then
            Dim index1 As Integer
            index1 = bs.Find("IdTDetallePer", KeyBuscar1)
            bs.Position = index1
            DGVTrateros.DataSource = bs
            If index1 >= 0 Then DGVTrateros.FirstDisplayedScrollingRowIndex = index1
        End If

        Call Cierra_Coneccion()
        ' Totals are computed only after both grids hold fresh data, so they match what is
        ' displayed.
        Call Suma_Cantidades()
    End Sub
End Class
