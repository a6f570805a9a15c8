' Shows the resources of one budget with their budgeted, ordered, quoted, bought and received
' quantities, and adds request detail lines for them under a request header. Load copies the
' caller's globals, can recalculate the budget's resources, prepares the filter controls, and then
' Llenar loads Tabla from a stored procedure and shows it in DGVBuscar through Vista. Buscar only
' changes the view's filter, while Seleccionar copies the current row into the entry panel and
' keeps that row and its remaining order balance. ButtonGrabar_Click checks the quantity against
' that balance, saves through Grabar, and updates the kept row only when the save worked. With
' Option Compare Text, string comparisons such as xcompraFP = "No" ignore case, and the helper
' buttons pass values through the shared VELTEVIK_ globals.
Option Compare Text
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Public Class FormBRecursosPresupuestoSRMult
    ''' <summary>
    ''' Budget id kept as text. Load and Llenar convert it with CLng, so a non-numeric value throws
    ''' there.
    ''' </summary>
    Public wIdPpto As String
    Public wtipocalc As Integer
    Public MOD_AccionActual As String
    Public KeyBuscar As String

    ''' <summary>
    ''' Remaining order balance of the selected row, in base units, taken from CantSaldoPedido by
    ''' Seleccionar. It is the limit for the over-budget check in ButtonGrabar_Click and can be
    ''' negative.
    ''' </summary>
    Public xcantmax As Double
    ''' <summary>
    ''' Company option read at load. Only the value "No" turns on the over-budget check.
    ''' </summary>
    Public xcompraFP As String
    ''' <summary>
    ''' Request mode copied from VELTEVIK_LlaveActual3. The value "FP" turns off the over-budget
    ''' check for this form.
    ''' </summary>
    Public xmodoSR As String

    ''' <summary>
    ''' Replaced with a new table on each Llenar. Vista wraps it for the grid, and Buscar filters
    ''' it.
    ''' </summary>
    Dim Tabla As New DataTable("tabla")
    Dim Vista As New DataView
    ''' <summary>
    ''' The Tabla row behind the selected grid row. After a save it is changed in place, so the grid
    ''' shows the new ordered quantity without another query.
    ''' </summary>
    Dim xFilaSel As DataRow
    ''' <summary>
    ''' Success flag for the last Grabar call. Grabar sets it to False on entry and to True only
    ''' after the procedure returns.
    ''' </summary>
    Dim xGrabado As Boolean

    Private Sub FormBRecursosPresupuestoSRMult_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
    End Sub

    Private Sub FormBRecursosPresupuestoSRMult_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ClearMemory() ' LIBERAR MEMORIA
    End Sub

    Private Sub FormBRecursosPresupuestoSRMult_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' PERMISOS DE USUARIO -------------------------------------------------------------------
        MOD_AccionActual = VELTEVIK_AccionActual
        ' The caller must set VELTEVIK_LlaveActual to a numeric budget id, plus VELTEVIK_LlaveActual2 and
        ' VELTEVIK_LlaveActual3, before showing this form. The helper buttons overwrite these globals
        ' later, so they are copied here at load.
        wIdPpto = VELTEVIK_LlaveActual
        TxtIdSCabeza.Text = VELTEVIK_LlaveActual2
        xmodoSR = VELTEVIK_LlaveActual3
        ' INICIALISAR VARIABLES --------------------------------------------------------------------
        KeyBuscar = ""
        ' Answering Yes runs Actualiza_Recursos_Presupuesto before the grid is loaded. Either way
        ' wtipocalc is 0, so the only difference is that call.
        If MsgBox("¿ Actualizar informacion de Recursos ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            wtipocalc = 0
            Actualiza_Recursos_Presupuesto(CLng(wIdPpto))
        Else
            wtipocalc = 0
        End If

        ' Read once per form instance. A change to this option takes effect only when the form is
        ' opened again.
        xcompraFP = Lee_Opciones("ComprasFP")


        ' Inicia_campos sets DTPFechaActB to a fixed date, and the next lines replace it, so this
        ' call must come first. It adds combo items without clearing most combos, so it is meant
        ' to run once per form.
        Inicia_campos()
        Dim wFechaHoy As String
        wFechaHoy = Fechas_Retornar_Hasta()
        DTPFechaActB.Text = wFechaHoy.ToString

        ' LLENAR CAMPOS AL ABRIR PANTALLA ----------------------------------------------------------
        Llenar()
    End Sub
    Private Sub ButtonBuscar_Click(sender As System.Object, e As System.EventArgs) Handles ButtonBuscar.Click
        ' BOTON PARA BUSCAR ------------------------------------------------------------------------
        Buscar()
    End Sub
    Private Sub ButtonImprimir_Click(sender As System.Object, e As System.EventArgs) Handles ButtonImprimir.Click
        ' BOTON PARA IMPRIMIR ----------------------------------------------------------
        Imprimir()
    End Sub
    Private Sub DGVBuscar_DoubleClick(sender As Object, e As System.EventArgs) Handles DGVBuscar.DoubleClick
        ' SELECCIONAR EN DOBLE CLICK ---------------------------------------------------------------
        Seleccionar()
    End Sub
    Private Sub Llenar()
        ' RECUPERAR DATOS ----------------------------------------------------------------------
        Abre_Coneccion(False)
        Dim wsql As String
        ' Only the first four arguments vary. The remaining positional arguments are fixed
        ' literals.
        wsql = "exec TORVEREX_obrapresupanalisis_VerRecursos @Cliente,@Empresa,@IdPpto,@TipoCalc,'','','','','','','31/12/2150',''"
        Dim cm As New SqlCommand(wsql, Conn)
        cm.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        cm.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        cm.Parameters.AddWithValue("@IdPpto", CLng(wIdPpto))
        cm.Parameters.AddWithValue("@TipoCalc", wtipocalc)
        Dim dr As SqlDataReader = cm.ExecuteReader()

        ' Rows.Add below fills columns by position, so this column order must match the order of
        ' the array in the read loop. A new column needs an entry in both places, and its name
        ' must exist in the reader.
        Tabla = New DataTable("tabla")
        Tabla.Columns.Add("IdPpto", GetType(Long))
        Tabla.Columns.Add("NroPpto", GetType(Long))
        Tabla.Columns.Add("NombrePpto", GetType(String))
        Tabla.Columns.Add("Clase", GetType(String))
        Tabla.Columns.Add("NombreClase", GetType(String))
        Tabla.Columns.Add("IdRec", GetType(String))
        Tabla.Columns.Add("Nombre", GetType(String))
        Tabla.Columns.Add("Unidad", GetType(String))
        Tabla.Columns.Add("TipoCosto", GetType(String))
        Tabla.Columns.Add("PUnitario", GetType(Double))
        Tabla.Columns.Add("FechaAct", GetType(String))
        Tabla.Columns.Add("ConStock", GetType(String))
        Tabla.Columns.Add("Cantidad", GetType(Double))
        Tabla.Columns.Add("Vunitario", GetType(Double))
        Tabla.Columns.Add("PrecioPedido", GetType(Double))
        Tabla.Columns.Add("CantPedido", GetType(Double))
        Tabla.Columns.Add("TotalPedido", GetType(Double))
        Tabla.Columns.Add("CantSaldoPedido", GetType(Double))
        Tabla.Columns.Add("TotalSaldoPedido", GetType(Double))
        Tabla.Columns.Add("PrecioCotizado", GetType(Double))
        Tabla.Columns.Add("CantCotizado", GetType(Double))
        Tabla.Columns.Add("TotalCotizado", GetType(Double))
        Tabla.Columns.Add("CantSaldoCotizado", GetType(Double))
        Tabla.Columns.Add("TotalSaldoCotizado", GetType(Double))
        Tabla.Columns.Add("PrecioCompra", GetType(Double))
        Tabla.Columns.Add("CantCompra", GetType(Double))
        Tabla.Columns.Add("TotalCompra", GetType(Double))
        Tabla.Columns.Add("CantSaldoCompra", GetType(Double))
        Tabla.Columns.Add("TotalSaldoCompra", GetType(Double))
        Tabla.Columns.Add("PrecioRecibido", GetType(Double))
        Tabla.Columns.Add("CantRecibido", GetType(Double))
        Tabla.Columns.Add("TotalRecibido", GetType(Double))
        Tabla.Columns.Add("CantSaldoRecibido", GetType(Double))
        Tabla.Columns.Add("TotalSaldoRecibido", GetType(Double))
        Tabla.Columns.Add("PUCompra", GetType(Double))

        Try
            While dr.Read()
                ' Each field is read by name. A field the procedure does not return throws here
                ' and is handled by the Catch.
                Tabla.Rows.Add(New Object() {dr("IdPpto"), dr("NroPpto"), dr("NombrePpto"), dr("Clase"), dr("NombreClase"), dr("IdRec"), dr("Nombre"), dr("Unidad"), dr("TipoCosto"), dr("PUnitario"), dr("FechaAct"), dr("ConStock"), dr("Cantidad"), dr("Vunitario"), dr("PrecioPedido"), dr("CantPedido"), dr("TotalPedido"), dr("CantSaldoPedido"), dr("TotalSaldoPedido"), dr("PrecioCotizado"), dr("CantCotizado"), dr("TotalCotizado"), dr("CantSaldoCotizado"), dr("TotalSaldoCotizado"), dr("PrecioCompra"), dr("CantCompra"), dr("TotalCompra"), dr("CantSaldoCompra"), dr("TotalSaldoCompra"), dr("PrecioRecibido"), dr("CantRecibido"), dr("TotalRecibido"), dr("CantSaldoRecibido"), dr("TotalSaldoRecibido"), dr("PUCompra")})
            End While
        Catch ex As Exception
            ' Loading stops at the first failing row, and rows already added are discarded.
            Tabla.Rows.Clear()
            MsgBox(ex.ToString)
        Finally
            ' Runs on success and on failure, so the connection is closed either way.
            Cierra_Coneccion()
        End Try

        ' MOSTRAR REGISTROS EN PANTALLA --------------------------------------------------------------
        Vista = New DataView(Tabla)
        DGVBuscar.DataSource = Vista
        DGVBuscar.Refresh()
    End Sub

    Private Sub Buscar()
        ' FILTROS DE BUSQUEDA

        Dim wfiltro As String
        ' Each box becomes a LIKE '%text%' condition. For example, "AB" gives IdRec like '%AB%',
        ' and an empty box gives '%%', which does not narrow text values. Single quotes are
        ' doubled so the text stays inside the literal, for example O'Brien becomes 'O''Brien'.
        wfiltro = "IdRec like '%" & IIf(TxtIdRecB.Text <> "", Replace(TxtIdRecB.Text, "'", "''"), "") & "%'"
        wfiltro = wfiltro & " and Nombre like '%" & IIf(TxtNombreB.Text <> "", Replace(TxtNombreB.Text, "'", "''"), "") & "%'"
        wfiltro = wfiltro & " and Clase like '%" & IIf(TxtClaseB.Text <> "", Replace(TxtClaseB.Text, "'", "''"), "") & "%'"
        wfiltro = wfiltro & " and NombreClase like '%" & IIf(TxtNombreClaseB.Text <> "", Replace(TxtNombreClaseB.Text, "'", "''"), "") & "%'"
        wfiltro = wfiltro & " and ConStock like '%" & IIf(ComboConStockB.Text <> "", Replace(ComboConStockB.Text, "'", "''"), "") & "%'"
        wfiltro = wfiltro & " and TipoCosto like '%" & IIf(ComboTipoCostoB.Text <> "", Replace(ComboTipoCostoB.Text, "'", "''"), "") & "%'"
        ' Saldo filter on the order balance. Positivo keeps balances of 1 or more, and Negativo
        ' keeps balances below 1. A balance of 0.5 therefore counts as Negativo, and an empty
        ' choice adds no condition.
        If ComboSaldoB.Text = "Positivo" Then
            wfiltro = wfiltro & " and CantSaldoPedido >=1"
        ElseIf ComboSaldoB.Text = "Negativo" Then
            wfiltro = wfiltro & " and CantSaldoPedido <1"
        End If

        ' APLICAR FILTROS
        Abre_Coneccion(False)
        ' Filtering runs in memory on the rows loaded by Llenar. No query is sent, so database
        ' changes made since the load do not show.
        Vista.RowFilter = wfiltro
        Tabla.Select(wfiltro)
        ' REFRESCAR DATAGRID
        DGVBuscar.Refresh()
    End Sub

    Private Sub Imprimir()
        ' INICIALIZA VARIABLES DE SESSION ----------------------------------------------
        Dim myReporte As New ReportDocument
        Dim miInforme As New FormInformes

        ' APUNTAR AL RPT ---------------------------------------------------------------
        myReporte.Load(VELTEVIK_RutaInformes & "\" & "Lis_RecursosPresupuesto2.rpt")
        myReporte.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        ' APUNTAR A LAS TABLAS ---------------------------------------------------------------------------------------
        Dim tbl As CrystalDecisions.CrystalReports.Engine.Table
        Dim tinfo As CrystalDecisions.Shared.ConnectionInfo = New ConnectionInfo
        Dim tlogoninfo As TableLogOnInfo

        ' Points every table of the report at the current server and database, and qualifies its
        ' location as database.dbo.table. The report therefore reads the same database as the
        ' form, whatever connection it was designed with.
        For Each tbl In myReporte.Database.Tables
            tinfo.ServerName = VELTEVIK_Conn_ftp
            tinfo.DatabaseName = VELTEVIK_Conn_bdatos
            tinfo.UserID = VELTEVIK_Conn_usuario
            tinfo.Password = VELTEVIK_Conn_clave
            tlogoninfo = tbl.LogOnInfo
            tlogoninfo.ConnectionInfo = tinfo
            tbl.ApplyLogOnInfo(tlogoninfo)
            tbl.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            tbl.Location = VELTEVIK_Conn_bdatos & ".dbo." & tbl.Name
        Next

        ' LLENAR PARAMETROS DEL INFORME ------------------------------------------------
        myReporte.SetParameterValue("@cliente", VELTEVIK_Cliente)
        myReporte.SetParameterValue("@empresa", VELTEVIK_Empresa)

        myReporte.SetParameterValue("@IdPpto", wIdPpto)
        myReporte.SetParameterValue("@idrec", TxtIdRecB.Text)
        myReporte.SetParameterValue("@nombre", TxtNombreB.Text)
        myReporte.SetParameterValue("@clase", TxtClaseB.Text)
        myReporte.SetParameterValue("@Nombreclase", TxtNombreClaseB.Text)
        myReporte.SetParameterValue("@constock", ComboConStockB.Text)
        myReporte.SetParameterValue("@Vigente", "")
        myReporte.SetParameterValue("@tipocosto", ComboTipoCostoB.Text)
        myReporte.SetParameterValue("@FechaAct", DTPFechaActB.Value)
        myReporte.SetParameterValue("@SaldoPedido", ComboSaldoB.Text)

        ' ShowDialog blocks until the viewer closes. Only then are the viewer and the report
        ' closed and disposed.
        miInforme.CrystalReportViewer1.ReportSource = myReporte
        miInforme.ShowDialog()
        miInforme.Dispose()
        myReporte.Close()
        myReporte.Dispose()
    End Sub

    Private Sub Inicia_campos()

        ' ESTADO DE LINEA ------------------------------------------------------
        ComboEstadoLinea.Items.Clear()
        ' Only the first two line states are offered. Entry 0 is the default, and Seleccionar sets
        ' it again for each new line.
        ComboEstadoLinea.Items.Add(aEstadoLinea(0))
        ComboEstadoLinea.Items.Add(aEstadoLinea(1))
        ComboEstadoLinea.SelectedIndex = 0

        ' The entry panel stays disabled until Seleccionar enables it. A successful save disables
        ' it again.
        PanelGrabar.Enabled = False

        TxtNombreB.Text = ""
        TxtIdRecB.Text = ""
        TxtNombreClaseB.Text = ""

        DTPFechaActB.Value = CDate("01-01-2020")
        ' The empty first item means "no filter". Buscar turns an empty text into LIKE '%%'.
        ComboConStockB.Items.Add("")
        ComboConStockB.Items.Add("Si")
        ComboConStockB.Items.Add("No")
        ComboConStockB.SelectedIndex = 0

        ComboSaldoB.Items.Add("")
        ComboSaldoB.Items.Add("Positivo")
        ComboSaldoB.Items.Add("Negativo")
        ComboSaldoB.SelectedIndex = 0

        ' Six cost types follow the empty item. Their text goes unchanged into the LIKE filter and
        ' into the @tipocosto report parameter.
        ComboTipoCostoB.Items.Add("")
        ComboTipoCostoB.Items.Add(aTipoCosto(0))
        ComboTipoCostoB.Items.Add(aTipoCosto(1))
        ComboTipoCostoB.Items.Add(aTipoCosto(2))
        ComboTipoCostoB.Items.Add(aTipoCosto(3))
        ComboTipoCostoB.Items.Add(aTipoCosto(4))
        ComboTipoCostoB.Items.Add(aTipoCosto(5))
        ComboTipoCostoB.SelectedIndex = 0

        xcantmax = 0
        ' Single full-row selection, so CurrentCell.RowIndex is the one row that Seleccionar and
        ' the other buttons act on.
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        ButtonSeleccionar.Visible = True


    End Sub

    Private Sub ButtonSeleccionar_Click(sender As System.Object, e As System.EventArgs) Handles ButtonSeleccionar.Click
        Seleccionar()
    End Sub

    Private Sub Seleccionar()
        ' Needs a current cell that is also selected. A cell that is current but not selected gets
        ' the same message as no cell.
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then

                '  SWITCH A MODO DE INGRESO A OC --------------------------------------------------------------------------
                TxtIdSDetalle.Text = 0
                TxtIdRec.Text = DGVBuscar("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
                TxtNombre.Text = DGVBuscar("Nombre", DGVBuscar.CurrentCell.RowIndex).Value
                TxtUnidad.Text = DGVBuscar("Unidad", DGVBuscar.CurrentCell.RowIndex).Value

                ' The packaging unit starts as the base unit with factor 1, so the quantity is in
                ' base units until ButtonAyudaUniEmbalaje changes the unit.
                TxtUniEmbalaje.Text = DGVBuscar("Unidad", DGVBuscar.CurrentCell.RowIndex).Value
                TxtFactor.Text = 1
                ' Proposes the remaining balance, or 0 when the balance is zero or negative. For a
                ' balance of -3, TxtCantidad shows 0 while xcantmax keeps -3.
                If DGVBuscar("CantSaldoPedido", DGVBuscar.CurrentCell.RowIndex).Value > 0 Then
                    TxtCantidad.Text = DGVBuscar("CantSaldoPedido", DGVBuscar.CurrentCell.RowIndex).Value
                Else
                    TxtCantidad.Text = 0
                End If
                xcantmax = CDbl(DGVBuscar("CantSaldoPedido", DGVBuscar.CurrentCell.RowIndex).Value)


                TxtNotas.Text = ""
                TxtUrgencia.Text = ""
                ComboEstadoLinea.Text = aEstadoLinea(0)
                KeyBuscar = DGVBuscar("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
                ' Goes through DataBoundItem because the grid shows Vista. When Vista is filtered
                ' or sorted, RowIndex is only a screen position, but the DataRowView leads back to
                ' the actual row in Tabla.
                xFilaSel = CType(DGVBuscar.Rows(DGVBuscar.CurrentCell.RowIndex).DataBoundItem, DataRowView).Row
                PanelGrabar.Enabled = True

                ' Rounds the shown quantity to two decimals, for example 12.3456 becomes 12.35.
                TxtCantidad.Text = Math.Round(CDbl(TxtCantidad.Text), 2)

            Else
                MsgBox("Debe seleccionar Recurso.")
            End If
        Else
            MsgBox("Debe seleccionar Recurso.")
        End If
    End Sub

    Private Sub ButtonGrabar_Click(sender As System.Object, e As System.EventArgs) Handles ButtonGrabar.Click
        ' A zero quantity is rejected. Text that is not a number makes CDbl throw here.
        If CDbl(TxtCantidad.Text) <> 0 Then
            ' Blocks the save when the requested base units (quantity times factor) exceed the
            ' balance by more than 0.1 packaging unit. With a balance of 10 and factor 1, a
            ' quantity of 10.05 gives -0.05 and passes, while 10.2 gives -0.2 and is blocked. The
            ' message then shows the excess as 10.2 - 10 = 0.20 packaging units.
            If xcompraFP = "No" And xmodoSR <> "FP" And xcantmax - CDbl(TxtCantidad.Text) * CDbl(TxtFactor.Text) < -0.1 * CDbl(TxtFactor.Text) Then
                MsgBox("ATENCION RECURSO SOLICITADO EXCEDE LO PRESUPUESTADO, " +
                  "debido a la configuración empresa las cantidades de Recursos que excedan el presupuesto " +
                  "deben pedirse en una solicitud catalogada como fuera de presupuesto." +
                  " Este pedido excede el presupuesto : " +
                  (CDbl(TxtCantidad.Text) - xcantmax / CDbl(TxtFactor.Text)).ToString("N2") + " " + TxtUniEmbalaje.Text)
            Else
                ' GRABAR REGISTRO ------------------------------------------------------
                Grabar()
                ' Stops when Grabar failed, so the row and the panel keep their state and the user
                ' can retry.
                If Not xGrabado Then Exit Sub
                ' ACTUALIZAR GRID ------------------------------------------------------
                xFilaSel("CantPedido") = xFilaSel("CantPedido") + (CDbl(TxtCantidad.Text) * CDbl(TxtFactor.Text))
                xFilaSel("CantSaldoPedido") = xFilaSel("Cantidad") - xFilaSel("CantPedido")
                ' DESBLOQUEAR REGISTRO ----------------------------------------------------------------------------
                Actualiza_Estados("S.Recursos", CLng(TxtIdSDetalle.Text))
                ' Disabling the panel means the next line needs a new Seleccionar, which reads the
                ' updated balance into xcantmax.
                PanelGrabar.Enabled = False
            End If
        Else
            MsgBox("Debe especificar cantidad.")
        End If
    End Sub

    Private Sub Grabar()
        xGrabado = False
        Try
            ' GRABAR EN BASE DE DATOS ---------------------------------------------------------------------
            Abre_Coneccion(False)
            Dim cm As New SqlCommand("TORVEREX_compsrdetalle_Grabar", Conn)
            cm.CommandType = CommandType.StoredProcedure

            ' Always 0, so every call adds a new line. The id of the saved line comes back through
            ' @IdSDetalleAct.
            Dim prmIdSDetalle As New SqlParameter("@IdSDetalle", SqlDbType.BigInt)
            prmIdSDetalle.Value = 0
            cm.Parameters.Add(prmIdSDetalle)

            Dim prmidscabeza As New SqlParameter("@idscabeza", SqlDbType.BigInt)
            ' Val turns header text that is not a number into 0 instead of throwing, and it reads
            ' only leading digits, so "12abc" gives 12.
            prmidscabeza.Value = Val(TxtIdSCabeza.Text)
            cm.Parameters.Add(prmidscabeza)

            Dim prmIdrec As New SqlParameter("@idrec", SqlDbType.VarChar, 20)
            prmIdrec.Value = TxtIdRec.Text
            cm.Parameters.Add(prmIdrec)

            Dim prmuniembalaje As New SqlParameter("@uniembalaje", SqlDbType.VarChar, 20)
            prmuniembalaje.Value = TxtUniEmbalaje.Text
            cm.Parameters.Add(prmuniembalaje)

            ' Factor and quantity are sent as SQL money, which keeps four decimal places.
            Dim prmfactor As New SqlParameter("@factor", SqlDbType.Money)
            prmfactor.Value = CDbl(TxtFactor.Text)
            cm.Parameters.Add(prmfactor)

            Dim prmcantidad As New SqlParameter("@cantidad", SqlDbType.Money)
            prmcantidad.Value = CDbl(TxtCantidad.Text)
            cm.Parameters.Add(prmcantidad)

            Dim prmnotas As New SqlParameter("@notas", SqlDbType.VarChar, 60)
            prmnotas.Value = TxtNotas.Text
            cm.Parameters.Add(prmnotas)

            Dim prmurgencia As New SqlParameter("@urgencia", SqlDbType.VarChar, 20)
            prmurgencia.Value = TxtUrgencia.Text
            cm.Parameters.Add(prmurgencia)

            Dim prmEstadoLinea As New SqlParameter("@EstadoLinea", SqlDbType.VarChar, 20)
            prmEstadoLinea.Value = ComboEstadoLinea.Text
            cm.Parameters.Add(prmEstadoLinea)

            Dim prmIdSDetalleAct As New SqlParameter("@IdSDetalleAct", SqlDbType.BigInt)
            prmIdSDetalleAct.Direction = ParameterDirection.Output
            cm.Parameters.Add(prmIdSDetalleAct)

            cm.ExecuteReader()
            Cierra_Coneccion()

            ' Holds the new detail id, which ButtonGrabar_Click passes to Actualiza_Estados.
            TxtIdSDetalle.Text = prmIdSDetalleAct.Value
            xGrabado = True

        Catch ex As Exception
            ' Errors are only shown and not rethrown. ButtonGrabar_Click checks xGrabado before
            ' its grid update.
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonAyudaUniEmbalaje_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAyudaUniEmbalaje.Click
        ' CARGAR Y LLAMAR FORMULARIO DE HELP -------------------------------------
        Dim MyPage As New FormBUniEmbalaje

        ' VARIABLES DE SALIDA ----------------------------------------------------
        VELTEVIK_varstr1 = ""
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0

        ' VARIABLES DE ENTRADA ---------------------------------------------------
        VELTEVIK_LlaveActual = TxtIdRec.Text

        VELTEVIK_AccionActual = "Seleccionar"

        ' LLAMAR FORMULARIO  -----------------------------------------------------
        MyPage.ShowDialog()

        ' RECEPTOR DE VARIABLES --------------------------------------------------
        ' Closing the lookup without a choice leaves the factor at 0 and keeps the current values.
        If VELTEVIK_varnum1 = 0 Then Exit Sub
        Dim wFactorAnt As Double = CDbl(TxtFactor.Text)

        TxtUniEmbalaje.Text = VELTEVIK_varstr1
        ' The factor is the number of base units per packaging unit. The quantity below is converted
        ' from the previous factor to this one, and the save multiplies it back.
        TxtFactor.Text = VELTEVIK_varnum1

        If CDbl(TxtCantidad.Text) <> 0 Then
            ' Keeps the same base quantity under the new factor. For example, 10 units with factor
            ' 1 become 10 * 1 / 4 = 2.5 boxes.
            TxtCantidad.Text = CDbl(TxtCantidad.Text) * wFactorAnt / CDbl(TxtFactor.Text)

            ' Any fractional result ends as the next whole packaging unit. 2.25 rounds to 2, the
            ' difference 0.25 is in range, and Round(3.25) gives 3. 2.5 rounds to 2 by default,
            ' the difference 0.5 is out of range, and rounding away from zero gives 3. 2.75 gives
            ' 3 in the Else branch.
            If CDbl(TxtCantidad.Text) - Math.Round(CDbl(TxtCantidad.Text), 0) > 0 And CDbl(TxtCantidad.Text) - Math.Round(CDbl(TxtCantidad.Text), 0) < 0.5 Then
                TxtCantidad.Text = Math.Round(CDbl(TxtCantidad.Text) + 1).ToString("N2")
            Else
                TxtCantidad.Text = Math.Round(CDbl(TxtCantidad.Text), MidpointRounding.AwayFromZero).ToString("N2")
            End If
        End If

    End Sub

    Private Sub ButtonAyudaUrgencia_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAyudaUrgencia.Click
        ' CARGAR Y LLAMAR FORMULARIO DE HELP -------------------------------------
        Dim MyPage As New FormBGlosas
        ' Clearing the output first means that closing the lookup without a choice leaves
        ' TxtUrgencia empty.
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 9
        VELTEVIK_AccionActual = "Seleccionar"
        MyPage.ShowDialog()

        ' RECEPTOR DE VARIABLES --------------------------------------------------
        TxtUrgencia.Text = VELTEVIK_varstr1
    End Sub

    Private Sub ButtonAyudaClaseB_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAyudaClaseB.Click
        ' CARGAR Y LLAMAR FORMULARIO DE HELP -------------------------------------
        Dim MyPage As New FormERecursosClase
        ' Both outputs are reset, so closing without a choice clears both class filter boxes. The
        ' new filter applies only after the user clicks Buscar.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar1"
        MyPage.ShowDialog()

        ' RECEPTOR DE VARIABLES --------------------------------------------------
        TxtClaseB.Text = VELTEVIK_varstr1
        TxtNombreClaseB.Text = VELTEVIK_varstr2
    End Sub

    Private Sub ButtonInfRecxActiv_Click(sender As System.Object, e As System.EventArgs) Handles ButtonInfRecxActiv.Click
        ' Only a current cell is required here, not a selected one. Budget and class come from
        ' that row, not from wIdPpto.
        If IsNothing(DGVBuscar.CurrentCell) Then
            MsgBox("Debe seleccionar registro.")
            Exit Sub
        End If

        ' INICIALIZA VARIABLES DE SESSION ----------------------------------------------
        Dim myReporte As New ReportDocument
        Dim miInforme As New FormInformes

        ' APUNTAR AL RPT ---------------------------------------------------------------
        myReporte.Load(VELTEVIK_RutaInformes & "\" & "Inf_PptoRecursosActiv.rpt")
        myReporte.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        ' APUNTAR A LAS TABLAS ------------------------------------
        Dim tbl As CrystalDecisions.CrystalReports.Engine.Table
        Dim tinfo As CrystalDecisions.Shared.ConnectionInfo = New ConnectionInfo
        Dim tlogoninfo As TableLogOnInfo

        For Each tbl In myReporte.Database.Tables
            tinfo.ServerName = VELTEVIK_Conn_ftp
            tinfo.DatabaseName = VELTEVIK_Conn_bdatos
            tinfo.UserID = VELTEVIK_Conn_usuario
            tinfo.Password = VELTEVIK_Conn_clave
            tlogoninfo = tbl.LogOnInfo
            tlogoninfo.ConnectionInfo = tinfo
            tbl.ApplyLogOnInfo(tlogoninfo)
            tbl.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            tbl.Location = VELTEVIK_Conn_bdatos & ".dbo." & tbl.Name
        Next

        ' LLENAR PARAMETROS DEL INFORME ---------------------------------------------------------------
        myReporte.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        myReporte.SetParameterValue("@Empresa", VELTEVIK_Empresa)
        myReporte.SetParameterValue("@IdPpto", DGVBuscar("IdPpto", DGVBuscar.CurrentCell.RowIndex).Value)
        myReporte.SetParameterValue("@Clase", DGVBuscar("Clase", DGVBuscar.CurrentCell.RowIndex).Value)

        miInforme.CrystalReportViewer1.ReportSource = myReporte
        miInforme.ShowDialog()
        miInforme.Dispose()
        myReporte.Close()
        myReporte.Dispose()
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' Opens the resource editor for the current row. The grid is not reloaded afterwards, so
        ' edits show only after the form loads again, because Llenar runs only from Load.
        Dim mypage As New FormERecursos

        If Not IsNothing(DGVBuscar.CurrentCell) Then

            If DGVBuscar.CurrentCell.Selected Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVBuscar("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
                KeyBuscar = DGVBuscar("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
                mypage.ShowDialog()

            Else
                MsgBox("Debe seleccionar Recurso.")
            End If
        Else
            MsgBox("Debe seleccionar Recurso.")
        End If
    End Sub

    Private Sub ButtonSR_Click(sender As System.Object, e As System.EventArgs) Handles ButtonSR.Click
        ' Opens the resource document view for the current row in mode "SR". It overwrites the
        ' same globals that Load copied.
        Dim mypage As New FormGRecursosDoc

        If Not IsNothing(DGVBuscar.CurrentCell) Then

            If DGVBuscar.CurrentCell.Selected Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVBuscar("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
                ' One form serves three buttons, and only VELTEVIK_LlaveActual2 differs between them.
                VELTEVIK_LlaveActual2 = "SR"
                KeyBuscar = DGVBuscar("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
                mypage.ShowDialog()

            Else
                MsgBox("Debe seleccionar registro.")
            End If
        Else
            MsgBox("Debe seleccionar registro.")
        End If
    End Sub

    Private Sub ButtonOC_Click(sender As System.Object, e As System.EventArgs) Handles ButtonOC.Click
        ' Same as ButtonSR_Click, but in mode "OC".
        Dim mypage As New FormGRecursosDoc

        If Not IsNothing(DGVBuscar.CurrentCell) Then

            If DGVBuscar.CurrentCell.Selected Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVBuscar("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = "OC"
                KeyBuscar = DGVBuscar("IdRec", DGVBuscar.CurrentCell.RowIndex).Value

                mypage.ShowDialog()

            Else
                MsgBox("Debe seleccionar registro.")
            End If
        Else
            MsgBox("Debe seleccionar registro.")
        End If
    End Sub

    Private Sub ButtonDoc_Click(sender As System.Object, e As System.EventArgs) Handles ButtonDoc.Click
        ' Same as ButtonSR_Click, but in mode "DT".
        Dim mypage As New FormGRecursosDoc

        If Not IsNothing(DGVBuscar.CurrentCell) Then

            If DGVBuscar.CurrentCell.Selected Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVBuscar("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = "DT"
                KeyBuscar = DGVBuscar("IdRec", DGVBuscar.CurrentCell.RowIndex).Value

                mypage.ShowDialog()

            Else
                MsgBox("Debe seleccionar registro.")
            End If
        Else
            MsgBox("Debe seleccionar registro.")
        End If
    End Sub

    Private Sub ButtonAyuda_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAyuda.Click
        ' MOSTRAR FORMULARIO DE AYUDA ------------------------------------------
        Dim MObjFormAyuda As New FormAAyuda

        ' The help form is shown modeless, with this form's name as its key, so this form stays
        ' usable while help is open.
        VELTEVIK_LlaveActual = "FormBRecursosPresupuestoSRMult"
        MObjFormAyuda.Show()
    End Sub

End Class
