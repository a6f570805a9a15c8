' Handles the main menu form's menu clicks and hovers, its support-notification grid, its news
' ticker and its web link. Most menu handlers write search keys and modes into VELTEVIK_
' variables, often the year and month of VELTEVIK_Fecha, and then open a dialog that reads those
' values instead of taking arguments. Hover and click handlers rewrite menu labels and visibility
' from alias and country variables, so the menu text follows the current configuration. Database
' steps open the shared Conn, run a stored procedure and close the connection again. Option
' Compare Text makes string comparisons here case-insensitive, so "peru" also matches "PERU" and
' form names match regardless of case.
Option Compare Text
Imports System.Data.SqlClient
Imports System.Collections
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports System.Security.Cryptography
Imports System.Net.Security 'soporte
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop
Imports System.Data
Imports Infragistics.Excel
Imports System.Xml.Linq



Partial Public Class FormMenuPpal
    Inherits System.Windows.Forms.Form


#Region "Remuneraciones Menu"

    ''' <summary>
    ''' Hides eight country-dependent menu items when VELTEVIK_Pais is "peru" in any case and shows
    ''' them for every other value, including an empty one. The click handler below repeats the same
    ''' logic, so the submenu is right whether it is opened by hover or by click.
    ''' </summary>
    Private Sub RemuneracionesToolStripMenuItem_MouseHover(sender As Object, e As System.EventArgs) Handles RemuneracionesToolStripMenuItem.MouseHover
        If VELTEVIK_Pais = "peru" Then
            CodINEToolStripMenuItem.Visible = False
            DetalleBilletesYMonedasToolStripMenuItem.Visible = False
            MutualesToolStripMenuItem1.Visible = False
            InstitucionesAPVToolStripMenuItem.Visible = False
            CódigosCajasExRégimenToolStripMenuItem.Visible = False
            CódigosCajasExRégDesahucioToolStripMenuItem.Visible = False
            ToolStripMenuItem2.Visible = False
            SubirAPreviredToolStripMenuItem.Visible = False
        Else
            CodINEToolStripMenuItem.Visible = True
            DetalleBilletesYMonedasToolStripMenuItem.Visible = True
            MutualesToolStripMenuItem1.Visible = True
            InstitucionesAPVToolStripMenuItem.Visible = True
            CódigosCajasExRégimenToolStripMenuItem.Visible = True
            CódigosCajasExRégDesahucioToolStripMenuItem.Visible = True
            ToolStripMenuItem2.Visible = True
            SubirAPreviredToolStripMenuItem.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Same visibility rule as the hover handler above; a change in one must be copied to the
    ''' other, or the two ways of opening the menu will disagree.
    ''' </summary>
    Private Sub RemuneracionesToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles RemuneracionesToolStripMenuItem.Click
        If VELTEVIK_Pais = "peru" Then
            CodINEToolStripMenuItem.Visible = False
            DetalleBilletesYMonedasToolStripMenuItem.Visible = False
            MutualesToolStripMenuItem1.Visible = False
            InstitucionesAPVToolStripMenuItem.Visible = False
            CódigosCajasExRégimenToolStripMenuItem.Visible = False
            CódigosCajasExRégDesahucioToolStripMenuItem.Visible = False
            ToolStripMenuItem2.Visible = False
            SubirAPreviredToolStripMenuItem.Visible = False
        Else
            CodINEToolStripMenuItem.Visible = True
            DetalleBilletesYMonedasToolStripMenuItem.Visible = True
            MutualesToolStripMenuItem1.Visible = True
            InstitucionesAPVToolStripMenuItem.Visible = True
            CódigosCajasExRégimenToolStripMenuItem.Visible = True
            CódigosCajasExRégDesahucioToolStripMenuItem.Visible = True
            ToolStripMenuItem2.Visible = True
            SubirAPreviredToolStripMenuItem.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' FormBuscadorUniversal is opened by several menu items that differ only in the ztipo value
    ''' assigned before the modal ShowDialog call, here "APROBACIONES".
    ''' </summary>
    Private Sub VistaDeAprobacionesPendientesToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles VistaDeAprobacionesPendientesToolStripMenuItem.Click
        Dim myForm = New FormBuscadorUniversal()
        With myForm
            .ztipo = "APROBACIONES"
            .ShowDialog()
        End With
    End Sub

    Private Sub TratosToolStripMenuItem_MouseHover(sender As Object, e As System.EventArgs) Handles TratosToolStripMenuItem.MouseHover
        ' The label is rebuilt on every hover, so a change to VELTEVIK_NombreCR shows up without
        ' reopening the form.
        TraterosEnObraToolStripMenuItem.Text = "Trateros en " + VELTEVIK_NombreCR

    End Sub

    ''' <summary>
    ''' As with the Tratos hover, the label is rebuilt from VELTEVIK_NombreCR each time, e.g. a
    ''' value of "Obra" gives "Empleados en Obra".
    ''' </summary>
    Private Sub SueldosToolStripMenuItem_MouseHover(sender As Object, e As System.EventArgs) Handles SueldosToolStripMenuItem.MouseHover
        EmpleadosEnObraToolStripMenuItem.Text = "Empleados en " + VELTEVIK_NombreCR

    End Sub

    ''' <summary>
    ''' The labels are copied straight from the alias variables; both hover and click set them, so
    ''' the submenu shows the current alias however it is opened.
    ''' </summary>
    Private Sub ConfiguracionesToolStripMenuItem_MouseHover(sender As Object, e As System.EventArgs) Handles ConfiguracionesToolStripMenuItem.MouseHover
        LiquidacionesToolStripMenuItem.Text = VELTEVIK_AliasLiquidacion
        FiniquitoToolStripMenuItem.Text = VELTEVIK_AliasFiniquito

    End Sub

    Private Sub ConfiguracionesToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles ConfiguracionesToolStripMenuItem.Click

        LiquidacionesToolStripMenuItem.Text = VELTEVIK_AliasLiquidacion
        FiniquitoToolStripMenuItem.Text = VELTEVIK_AliasFiniquito

    End Sub

    ''' <summary>
    ''' Click relabels only the liquidation and search items; the two nomina labels are set only in
    ''' the hover handler below, so they change only after a hover.
    ''' </summary>
    Private Sub RemuneracionesToolStripMenuItem1_Click(sender As Object, e As System.EventArgs) Handles RemuneracionesToolStripMenuItem1.Click

        EmisiónDeLiquidacionesToolStripMenuItem.Text = "Emisión de " + VELTEVIK_AliasLiquidacion
        EnviarLiquidacionesDeSueldoPorEmailToolStripMenuItem.Text = "Enviar " + VELTEVIK_AliasLiquidacion + " por E-mail"
        BusquedaXRutToolStripMenuItem.Text = "Busqueda fichas x " + VELTEVIK_NombreIdPersona

    End Sub

    Private Sub RemuneracionesToolStripMenuItem1_MouseHover(sender As Object, e As System.EventArgs) Handles RemuneracionesToolStripMenuItem1.MouseHover

        EmisiónDeLiquidacionesToolStripMenuItem.Text = "Emisión de " + VELTEVIK_AliasLiquidacion
        EnviarLiquidacionesDeSueldoPorEmailToolStripMenuItem.Text = "Enviar " + VELTEVIK_AliasLiquidacion + " por E-mail"
        BusquedaXRutToolStripMenuItem.Text = "Busqueda fichas x " + VELTEVIK_NombreIdPersona

        NóminaDePagoToolStripMenuItem.Text = VELTEVIK_Alias_Nomina + " de Pago"
        NóminasToolStripMenuItem.Text = VELTEVIK_Alias_Nomina

    End Sub
    ''' <summary>
    ''' Opens the universal search with ztipo "OCEMPRESA".
    ''' </summary>
    Private Sub OrdenesDeCompraToolStripMenuItem1_Click_1(sender As Object, e As System.EventArgs) Handles OrdenesDeCompraToolStripMenuItem1.Click
        Dim myForm = New FormBuscadorUniversal()
        With myForm
            .ztipo = "OCEMPRESA"
            .ShowDialog()
        End With
    End Sub


#End Region
    ''' <summary>
    ''' The form takes no arguments; it reads VELTEVIK_AccionActual and the year and month keys, so
    ''' these must be written before ShowDialog.
    ''' </summary>
    Private Sub ImpuestoRentToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImpuestoRentToolStripMenuItem.Click
        Dim myForm = New FormBRemImpUnicoPE()
        VELTEVIK_AccionActual = "Buscar"
        ' The search is keyed to the year and month of VELTEVIK_Fecha, e.g. 15/03/2024 gives 2024 and
        ' 3.
        VELTEVIK_LlaveActual2 = Year(VELTEVIK_Fecha)
        VELTEVIK_LlaveActual3 = Month(VELTEVIK_Fecha)

        myForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Same pattern as the tax form above: search mode keyed to the year and month of the current
    ''' date.
    ''' </summary>
    Private Sub DecimalesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DecimalesToolStripMenuItem.Click
        Dim myForm = New FormBDecimales()

        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual2 = Year(VELTEVIK_Fecha)
        VELTEVIK_LlaveActual3 = Month(VELTEVIK_Fecha)
        myForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the universal search with ztipo "Soporte".
    ''' </summary>
    Private Sub SoporteSupervisorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SoporteSupervisorToolStripMenuItem.Click
        Dim myForm = New FormBuscadorUniversal()
        With myForm
            .ztipo = "Soporte"
            .ShowDialog()
        End With
    End Sub

    Private Sub ImpuestoALaRentaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImpuestoALaRentaToolStripMenuItem.Click

    End Sub

    ''' <summary>
    ''' Needs a selected work in VELTEVIK_Obra, otherwise a message built from VELTEVIK_NombreCR is
    ''' shown. The stored procedure is queried for the budget id, and the dialog opens only when it
    ''' returns a row; with no row nothing opens and no message appears.
    ''' </summary>
    Private Sub EditarIPArtidaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditarIPArtidaToolStripMenuItem.Click
        Dim myForm = New FormBPresupuestoAreaPartida()
        Dim sql As String
        If VELTEVIK_Obra <> "" Then

            Abre_Coneccion(False)
            Dim cmd As New SqlCommand()
            sql = "exec TORVEREX_mobras_editar @Cliente, @Empresa, @Obra"
            cmd.CommandText = sql
            cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            cmd.Parameters.AddWithValue("@Obra", VELTEVIK_Obra)
            cmd.Connection = Conn
            Dim dr As SqlDataReader
            dr = cmd.ExecuteReader
            If dr.Read Then
                VELTEVIK_AccionActual = "Seleccionar"
                ' A NULL IdPptoTrabajo becomes an empty key instead of raising a conversion error,
                ' and the dialog still opens in that case.
                VELTEVIK_LlaveActual = IIf(TypeOf (dr("IdPptoTrabajo")) Is System.DBNull, "", dr("IdPptoTrabajo"))

                myForm.ShowDialog()
            End If
            ' The reader and connection are closed only after the modal dialog returns, so Conn
            ' stays open while the form is in use.
            dr.Close()
            Cierra_Coneccion()

        Else

            MsgBox("Debe seleccionar " + VELTEVIK_NombreCR.Trim())
        End If
    End Sub

    ''' <summary>
    ''' Same lookup as the edit handler above; the only difference is MOD_desde = "Cerrar_Ini",
    ''' which lets the same budget form tell it was reached from this item.
    ''' </summary>
    Private Sub AbrirCerrarIPartidaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AbrirCerrarIPartidaToolStripMenuItem.Click
        Dim myForm = New FormBPresupuestoAreaPartida()
        Dim sql As String
        If VELTEVIK_Obra <> "" Then

            Abre_Coneccion(False)
            Dim cmd As New SqlCommand()
            sql = "exec TORVEREX_mobras_editar @Cliente, @Empresa, @Obra"
            cmd.CommandText = sql
            cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            cmd.Parameters.AddWithValue("@Obra", VELTEVIK_Obra)
            cmd.Connection = Conn
            Dim dr As SqlDataReader
            dr = cmd.ExecuteReader
            If dr.Read Then
                VELTEVIK_AccionActual = "Seleccionar"
                VELTEVIK_LlaveActual = IIf(TypeOf (dr("IdPptoTrabajo")) Is System.DBNull, "", dr("IdPptoTrabajo"))

                myForm.MOD_desde = "Cerrar_Ini"
                myForm.ShowDialog()
            End If
            dr.Close()
            Cierra_Coneccion()

        Else

            MsgBox("Debe seleccionar " + VELTEVIK_NombreCR.Trim())
        End If
    End Sub

    ''' <summary>
    ''' Opens the universal search with ztipo "AUD-CONT".
    ''' </summary>
    Private Sub RevisiónDeRegistrosContablesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RevisiónDeRegistrosContablesToolStripMenuItem.Click
        Dim myForm = New FormBuscadorUniversal()
        With myForm
            .ztipo = "AUD-CONT"
            .ShowDialog()
        End With
    End Sub

    Private Sub EnviarInvitacionesPortalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EnviarInvitacionesPortalToolStripMenuItem.Click

    End Sub

    ''' <summary>
    ''' Requires a selected VELTEVIK_Proyecto; an empty value shows a message and the agenda form is
    ''' not opened.
    ''' </summary>
    Private Sub AgendaUnificadaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AgendaUnificadaToolStripMenuItem.Click

        Dim myForm = New FormVIAgendaUnificadaB()

        If VELTEVIK_Proyecto <> "" Then
            VELTEVIK_AccionActual = "Buscar"

            myForm.ShowDialog()
        Else
            MsgBox("Debe seleccionar Proyecto.")
        End If
    End Sub

    Private Sub ParametrosDeContabilizacionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ParametrosDeContabilizacionToolStripMenuItem.Click
        ' Shows the Visual Basic default instance of FormBCentralizaCuenta rather than a newly
        ' created object.
        FormBCentralizaCuenta.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opened modeless with Show, so the handler returns at once and every click creates another
    ''' window.
    ''' </summary>
    Private Sub ActivoFijoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ActivoFijoToolStripMenuItem.Click
        Dim myForm = New FormEConActivoF
        myForm.Show()
    End Sub

    Private Sub MetasDeAvanceFisicoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MetasDeAvanceFisicoToolStripMenuItem.Click
        Dim myForm = New FormBObraFechas()
        ' VELTEVIK_OpcionObra picks which of the five modes FormBObraFechas opens in; the values 1 to 5
        ' are set by the menu items below.
        VELTEVIK_OpcionObra = 1
        myForm.ShowDialog()
    End Sub

    Private Sub IngresoAvanceFisicoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IngresoAvanceFisicoToolStripMenuItem.Click
        Dim myForm = New FormBObraFechas()
        VELTEVIK_OpcionObra = 2
        myForm.ShowDialog()
    End Sub

    Private Sub MetaDeAvanceFinancieroToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MetaDeAvanceFinancieroToolStripMenuItem.Click
        Dim myForm = New FormBObraFechas()
        VELTEVIK_OpcionObra = 3
        myForm.ShowDialog()
    End Sub

    Private Sub IngresoAvanceFinancieroToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IngresoAvanceFinancieroToolStripMenuItem.Click
        Dim myForm = New FormBObraFechas()
        VELTEVIK_OpcionObra = 4
        myForm.ShowDialog()
    End Sub

    Private Sub EstadisticasPrevencionDeRiesgoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EstadisticasPrevencionDeRiesgoToolStripMenuItem.Click
        Dim myForm = New FormBObraFechas()
        VELTEVIK_OpcionObra = 5
        myForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' The dialog shown is the default instance of FormVIProyectoMeta; VELTEVIK_OpcionObra is still
    ''' set to 1 before it opens.
    ''' </summary>
    Private Sub MetasDeVentaProyectadasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MetasDeVentaProyectadasToolStripMenuItem.Click
        Dim myForm = New FormBObraFechas()
        VELTEVIK_OpcionObra = 1
        FormVIProyectoMeta.ShowDialog()
    End Sub

    ''' <summary>
    ''' The version text on the link is handed to the news form through its version property before
    ''' the modal call.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LKLBLVERSION.LinkClicked
        Dim myform = New FormAdminENovedades()

        myform.version = LKLBLVERSION.Text
        myform.ShowDialog()
    End Sub

    Private Sub btnadmtipodoc_Click(sender As Object, e As EventArgs) Handles btnadmtipodoc.Click
        Dim myform = New FormEAdminTipodoc()
        myform.ShowDialog()
    End Sub

    ''' <summary>
    ''' The handler name does not match the item it serves; the Handles clause ties it to
    ''' DashGestionComprasToolStripMenuItem. VELTEVIK_varstr2 and VELTEVIK_varstr3 are reset to
    ''' empty on every open, so values set elsewhere are not carried into the dashboard.
    ''' </summary>
    Private Sub ToolStripMenuItem12_Click(sender As Object, e As EventArgs) Handles DashGestionComprasToolStripMenuItem.Click
        Dim myform = New FormBComprasGestionTodas()

        VELTEVIK_AccionActual = "Buscar"
        ' The same form serves both dashboards; VELTEVIK_LlaveActual2 chooses "Compras" or "Consumos".
        VELTEVIK_LlaveActual2 = "Compras"
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        myform.ShowDialog()
    End Sub

    Private Sub DashGestionCostosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DashGestionCostosToolStripMenuItem.Click
        Dim myform = New FormBComprasGestionTodas()

        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual2 = "Consumos"
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""

        myform.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens billing in edit mode with VELTEVIK_LlaveActual10 = "FacturaDet"; the roles item below
    ''' passes its "RolesDet" value through VELTEVIK_LlaveActual2 instead.
    ''' </summary>
    Private Sub FacturacionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FacturacionToolStripMenuItem.Click
        Dim myform = New FormVIFacturacion()
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual10 = "FacturaDet"
        myform.ShowDialog()
    End Sub

    Private Sub DireccionYRolesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DireccionYRolesToolStripMenuItem.Click
        Dim myform = New FormVIFacturacionDireccionRoles()
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual2 = "RolesDet"
        myform.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the glosa list in search mode, with its key passed through VELTEVIK_LlaveActual.
    ''' </summary>
    Private Sub TipoDeDesistimientoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TipoDeDesistimientoToolStripMenuItem.Click
        Dim myform = New FormBGlosas()

        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual = 64
        myform.ShowDialog()
    End Sub

    Private Sub CostosObraToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CostosObraToolStripMenuItem.Click

        ' The warehouse labels follow VELTEVIK_AliasBodega and are refreshed on both click and hover.
        SalidaEnPartidaCompletaToolStripMenuItem.Text = VELTEVIK_AliasBodega
        SalidasABodegaToolStripMenuItem1.Text = "Salidas a " + VELTEVIK_AliasBodega
        DevolucionABodegaToolStripMenuItem.Text = "Devolucion a " + VELTEVIK_AliasBodega
        SAlidaBodegaPetroleoToolStripMenuItem.Text = "Salida " + VELTEVIK_AliasBodega + " Petroleo"
    End Sub

    Private Sub CostosObraToolStripMenuItem_MouseHover(sender As Object, e As EventArgs) Handles CostosObraToolStripMenuItem.MouseHover
        SalidaEnPartidaCompletaToolStripMenuItem.Text = VELTEVIK_AliasBodega
        SalidasABodegaToolStripMenuItem1.Text = "Salidas a " + VELTEVIK_AliasBodega
        DevolucionABodegaToolStripMenuItem.Text = "Devolucion a " + VELTEVIK_AliasBodega
        SAlidaBodegaPetroleoToolStripMenuItem.Text = "Salida " + VELTEVIK_AliasBodega + " Petroleo"
    End Sub

    ''' <summary>
    ''' BuscaCuenta fills iCuentaClientes for the current year, and the receivables report is built
    ''' only when Val(iCuentaClientes) is above zero. An empty or non-numeric account gives 0 and
    ''' nothing opens, while e.g. "1101" gives 1101 and the report runs.
    ''' </summary>
    Private Sub DocumentosCobrarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DocumentosCobrarToolStripMenuItem.Click

        BuscaCuenta()
        If Val(iCuentaClientes) > 0 Then
            Dim myreporte = New Reporting(VELTEVIK_Cliente)
            myreporte.BuscaReporte(VELTEVIK_Empresa, "Inf_DocumentosPorCobrar_Mirotor")
            ' Each parameter is a List(Of String) holding a name, a value and a False flag, and
            ' the lists are collected into an ArrayList for CargaParametros. Because the list
            ' holds strings, False, Year(...) and Val(0) are stored as text, e.g. "False", "2024"
            ' and "0".
            Dim tabla As New ArrayList
            Dim fila As New List(Of String)
            fila.Add("Empresa")
            fila.Add(VELTEVIK_Empresa)
            fila.Add(False)
            tabla.Add(fila)
            fila = New List(Of String)
            fila.Add("Ano")
            fila.Add(Year(VELTEVIK_Fecha))
            fila.Add(False)
            tabla.Add(fila)
            fila = New List(Of String)
            fila.Add("Cuenta")
            fila.Add(iCuentaClientes)
            fila.Add(False)
            tabla.Add(fila)
            fila = New List(Of String)
            fila.Add("Clasificador")
            fila.Add("")
            fila.Add(False)
            tabla.Add(fila)
            fila = New List(Of String)
            fila.Add("Rut")
            fila.Add("")
            fila.Add(False)
            tabla.Add(fila)
            fila = New List(Of String)
            fila.Add("Tipo")
            fila.Add("Solo pendientes")
            fila.Add(False)
            tabla.Add(fila)
            fila = New List(Of String)
            fila.Add("Mes")
            fila.Add(Val(0))
            fila.Add(False)
            tabla.Add(fila)
            fila = New List(Of String)
            fila.Add("Orden")
            fila.Add("")
            fila.Add(False)
            tabla.Add(fila)
            fila = New List(Of String)
            fila.Add("Cuenta1")
            fila.Add("")
            fila.Add(False)
            tabla.Add(fila)
            fila = New List(Of String)
            ' The date range is fixed text from 01/01/2000 to 01/01/2030 and is not derived from
            ' VELTEVIK_Fecha; together with Tipo "Solo pendientes" and Mes 0 it fixes the report's
            ' filters.
            fila.Add("FechaInicio")
            fila.Add("01/01/2000")
            fila.Add(False)
            tabla.Add(fila)
            fila = New List(Of String)
            fila.Add("FechaFin")
            fila.Add("01/01/2030")
            fila.Add(False)
            tabla.Add(fila)
            fila = New List(Of String)
            fila.Add("CResultado")
            fila.Add("")
            fila.Add(False)
            tabla.Add(fila)

            ' Parameters are loaded after BuscaReporte has selected the report and before the
            ' modal ShowDialog.
            myreporte.CargaParametros(tabla)

            myreporte.ShowDialog()
        End If

    End Sub

    Private Sub EstadisticasDePresupuestosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EstadisticasDePresupuestosToolStripMenuItem.Click
        Dim myform = New FormBPresupuestoEstadistica()
        myform.ShowDialog()
    End Sub
    ''' <summary>
    ''' Reads the accounting parameters for the company and the year of VELTEVIK_Fecha and copies
    ''' CuentaClientes into iCuentaClientes, turning NULL into an empty string. When no row comes
    ''' back, iCuentaClientes keeps its previous value, and that value is what DocumentosCobrar then
    ''' tests.
    ''' </summary>
    Sub BuscaCuenta()
        Dim ds As New DataSet
        Abre_Coneccion(False)

        Dim cmd As New SqlCommand()
        Dim sql As String

        sql = "exec TORVEREX_contparametros_Editar @Cliente, @Empresa, @Ano"

        cmd.CommandText = sql
        cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        cmd.Parameters.AddWithValue("@Ano", Year(VELTEVIK_Fecha))
        cmd.Connection = Conn
        Dim dr As SqlDataReader
        dr = cmd.ExecuteReader
        If dr.Read Then
            iCuentaClientes = IIf(TypeOf (dr("CuentaClientes")) Is System.DBNull, "", dr("CuentaClientes"))
        End If
        dr.Close()
        Cierra_Coneccion()
    End Sub

    Private Sub DetraccionesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DetraccionesToolStripMenuItem.Click
        Dim myform = New FormBContDocM()
        myform.ShowDialog()
    End Sub


    Private Sub ComprobanteDetraccionesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ComprobanteDetraccionesToolStripMenuItem.Click
        Dim myform = New FormBContDetrae()
        myform.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the account analysis in "BuscarconCResult" mode keyed by the current year;
    ''' VELTEVIK_LlaveActual5 gets the literal "vacio" while the other keys are cleared to 0 or
    ''' empty.
    ''' </summary>
    Private Sub AnálisisDeCuentasConCRToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AnálisisDeCuentasConCRToolStripMenuItem.Click
        Dim myform = New FormInfContCtasCorrP
        VELTEVIK_AccionActual = "BuscarconCResult"
        VELTEVIK_LlaveActual = Year(VELTEVIK_Fecha)
        VELTEVIK_LlaveActual2 = 0
        VELTEVIK_LlaveActual3 = ""
        VELTEVIK_LlaveActual4 = ""
        VELTEVIK_LlaveActual5 = "vacio"
        VELTEVIK_LlaveActual6 = ""

        myform.ShowDialog()
    End Sub
    ''' <summary>
    ''' Returns True only when the form is shown. If an open form already has the same Name, the
    ''' open form is activated and the function exits with the default value False.
    ''' </summary>
    Function OpenSubForm(ByVal form As Form) As Boolean
        ' The match is by Name, not by instance, and is case-insensitive under Option Compare
        ' Text, so any open form with the same Name prevents a second copy.
        For Each f As Form In System.Windows.Forms.Application.OpenForms
            If f.Name = form.Name Then
                f.Activate()
                Exit Function
            End If
        Next
        form.Show()
        Return True
    End Function

    ''' <summary>
    ''' The approver form reads its document type from VELTEVIK_LlaveActual and gets
    ''' VELTEVIK_LlaveActual2 cleared; the notifier handler further down sets the same pair.
    ''' </summary>
    Private Sub AprobadoresNotaDeVentaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AprobadoresNotaDeVentaToolStripMenuItem.Click
        Dim myform = New FormBAprobadores

        VELTEVIK_LlaveActual = 4 'nota de venta
        VELTEVIK_LlaveActual2 = ""
        myform.ShowDialog()

    End Sub

    Private Sub BloqueoDocumentoDeCompraToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BloqueoDocumentoDeCompraToolStripMenuItem.Click
        Dim myForm = New FormEContBloqueoFactura()


        myForm.ShowDialog()

    End Sub

    Private Sub LimitaciónDeTipoMovimientoEnVoucherToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LimitaciónDeTipoMovimientoEnVoucherToolStripMenuItem.Click
        Dim myForm = New FormEContAtributos()


        myForm.ShowDialog()

    End Sub


	Private Sub LibroCajaBancosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LibroCajaBancosToolStripMenuItem.Click
		Dim myform = New FormInfContLBancos
		myform.ShowDialog()
	End Sub

    ''' <summary>
    ''' Same year and month search pattern as the other tax tables; these four handlers differ only
    ''' in the form they open.
    ''' </summary>
    Private Sub TablaISRToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TablaISRToolStripMenuItem.Click

        Dim myForm = New FormBRemImpUnicoMX()
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual2 = Year(VELTEVIK_Fecha)
        VELTEVIK_LlaveActual3 = Month(VELTEVIK_Fecha)

        myForm.ShowDialog()

    End Sub

    Private Sub TablaISRSubsidioToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TablaISRSubsidioToolStripMenuItem.Click
        Dim myForm = New FormBRemImpSubsidioMX()
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual2 = Year(VELTEVIK_Fecha)
        VELTEVIK_LlaveActual3 = Month(VELTEVIK_Fecha)

        myForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' The handler name does not match its item; the Handles clause ties it to
    ''' TablaFactoresVacaToolStripMenuItem12.
    ''' </summary>
    Private Sub ToolStripMenuItem12_Click_1(sender As Object, e As EventArgs) Handles TablaFactoresVacaToolStripMenuItem12.Click

        Dim myForm = New FormBRemIntegracionMX()
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual2 = Year(VELTEVIK_Fecha)
        VELTEVIK_LlaveActual3 = Month(VELTEVIK_Fecha)

        myForm.ShowDialog()

    End Sub

    Private Sub IMSSToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IMSSToolStripMenuItem.Click

        Dim myForm = New FormBRemIMSS()
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual2 = Year(VELTEVIK_Fecha)
        VELTEVIK_LlaveActual3 = Month(VELTEVIK_Fecha)

        myForm.ShowDialog()

    End Sub

    Private Sub NotificadoresNotaDeVentaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NotificadoresNotaDeVentaToolStripMenuItem.Click
        Dim myform = New FormBNotificaciones

        VELTEVIK_LlaveActual = 4 'nota de venta
        VELTEVIK_LlaveActual2 = ""
        myform.ShowDialog()
    End Sub

    ''' <summary>
    ''' Only columns 2 (resolve) and 3 (omit) act, and clicks on other cells do nothing. Row values
    ''' are read through CurrentCell, not e.RowIndex.
    ''' </summary>
    Private Sub DGVNotSoporte_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVNotSoporte.CellContentClick
        Dim fsop = New FormENotificacionSoporte
        If e.ColumnIndex = 2 Or e.ColumnIndex = 3 Then

            Try
                Dim svar As String
                Dim IdSoporteDet As String
                IdSoporteDet = DGVNotSoporte.Item("IdSoporteDet", DGVNotSoporte.CurrentCell.RowIndex).Value.ToString
                svar = DGVNotSoporte.Item("Soporte", DGVNotSoporte.CurrentCell.RowIndex).Value.ToString
                ' The support id is the last space-separated word of the Soporte text, e.g. "Caso
                ' abierto 1532" gives "1532"; text without spaces is used whole.
                Dim parts = Split(svar, " ")
                Dim idSop = parts(UBound(parts))
                Select Case e.ColumnIndex

                    Case 2 ' para resolver
                        VELTEVIK_varnum1 = IdSoporteDet
                        VELTEVIK_varnum3 = idSop
                        ' The dialog result is stored in VELTEVIK_varnum2, after the row id and support
                        ' id are placed in VELTEVIK_varnum1 and VELTEVIK_varnum3 for the dialog to pick up.
                        VELTEVIK_varnum2 = fsop.ShowDialog()

                    Case 3 ' para omitir
                        OmitirSoporte(IdSoporteDet)


                End Select
            Catch ex As Exception
                ' An empty cell makes ToString fail. The exception is shown as an information
                ' message, and the grid is left unchanged.
                MsgBox(ex.Message, MsgBoxStyle.Information)
            End Try

        End If
    End Sub

    ''' <summary>
    ''' The ids are copied out first because each OmitirSoporte call reruns BuscarSoporte and
    ''' refreshes the grid, which can change the rows while the loop runs.
    ''' </summary>
    Private Sub ButtonOmitirTodo_Click(sender As Object, e As EventArgs) Handles ButtonOmitirTodo.Click
        Dim ids As New List(Of String)
        For x As Integer = 0 To DGVNotSoporte.Rows.Count - 1
            ids.Add(DGVNotSoporte.Item("IdSoporteDet", x).Value.ToString)

        Next
        For Each id As String In ids
            OmitirSoporte(id)
        Next

    End Sub
    ''' <summary>
    ''' Marks one notification row with state "OM" through a stored procedure on the support
    ''' connection, then reloads the grid. The parameters are VarChar(10) and VarChar(2), so the id
    ''' must fit in ten characters. Errors are shown as a message, and Conn is closed on both paths.
    ''' </summary>
    Sub OmitirSoporte(IdSoporteDet As String)
        Try

            Abre_Coneccion_Soporte()
            Dim Cmd As SqlCommand

            Cmd = New SqlCommand("TORVEREX_SoporteNotificacion_CambiarEstadoMensaje", Conn)
            Cmd.CommandType = CommandType.StoredProcedure
            Dim parId As New SqlClient.SqlParameter("@Id", SqlDbType.VarChar, 10)
            parId.Value = IdSoporteDet
            Cmd.Parameters.Add(parId)

            Dim parEstadoMensaje As New SqlClient.SqlParameter("@EstadoMensaje", SqlDbType.VarChar, 2)
            parEstadoMensaje.Value = "OM"
            Cmd.Parameters.Add(parEstadoMensaje)


            Cmd.ExecuteReader()
            ' The grid is reloaded before Cierra_Coneccion, while the connection opened above is
            ' still available.
            BuscarSoporte()
            DGVNotSoporte.Refresh()
            Cierra_Coneccion()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
            Cierra_Coneccion()
        End Try

    End Sub
    ''' <summary>
    ''' Shows one news row per tick. While FlagNov2 differs from FlagNov, it displays the Glosa of
    ''' row FlagNov2 and advances. When the two are equal, both are zeroed, the table is cleared and
    ''' BuscarNovedades reloads it. For example, with FlagNov at 3, the ticks show rows 0, 1 and 2,
    ''' and the fourth tick reloads.
    ''' </summary>
    Private Sub TimerNovedades_Tick(sender As Object, e As EventArgs) Handles TimerNovedades.Tick
        If FlagNov = FlagNov2 Then
            FlagNov = 0
            FlagNov2 = 0
            TablaNoved.Clear()
            BuscarNovedades()
        Else
            TxtNovedades.Text = TablaNoved.Rows(FlagNov2).Item("Glosa").ToString
            FlagNov2 = FlagNov2 + 1
            ' The panel is made visible only on a tick that displays a row.
            PanelNovedades.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' The link is marked visited, then sWeb is passed to Process.Start, which asks the operating
    ''' system to open it with its default handler.
    ''' </summary>
    Private Sub lnkWeb_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkWeb.LinkClicked
        lnkWeb.LinkVisited = True
        System.Diagnostics.Process.Start(sWeb)
    End Sub
End Class
