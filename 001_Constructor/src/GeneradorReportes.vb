' Builds Crystal Reports documents from SQL Server data and shows them in a FormInformes window,
' or hands them to EXPORTARCRYSTAL. Data comes from three places: a caller's DataTable, a caller's
' SqlCommand run through TraerDatos, or the stored procedure in TraerLiquidaciones, which receives
' contract ids and a month range as XML. Report files are loaded from the "report" folder under
' DirectorioActivo or from VELTEVIK_RutaInformes and bound with SetDataSource. For the liquidation
' reports, the four subreports are also pointed at the configured database. The listing and ficha
' methods show problems in a message box, while GenerarFicha and GenerarFichaArray rethrow errors
' to their caller.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Imports System.IO


Public Class GeneradorReportes

    ''' <summary>
    ''' The template is chosen by the member's name, not its number. For example, Tipo.ToString
    ''' gives "Cheque", so the file loaded is "RemListadoPago-Cheque.rpt".
    ''' </summary>
    Public Enum EmunReporteListadoPago
        Efectivo = 1
        Depositado = 2
        Cheque = 3
        ValeVista = 4
    End Enum
    ''' <summary>
    ''' StrConexion goes only to Inciar; nothing else in this class keeps it.
    ''' </summary>
    Public Sub New(ByVal StrConexion As String)
        Inciar(StrConexion)
    End Sub

    Public Sub GenerarReporte(ByVal Consulta As String, ByVal Grupo As String)
    End Sub
    ''' <summary>
    ''' Loads ListadoVariables.rpt and binds the caller's table without checking for rows, so an
    ''' empty table still opens a report window. Load or bind failures appear as a message box.
    ''' </summary>
    Public Sub GenerarReporte(ByVal grupo As String, ByVal Tabla As DataTable)
        Try
            Dim report As New CrystalDecisions.CrystalReports.Engine.ReportDocument

            Dim ArchivoCr As String = DirectorioActivo & "\report\ListadoVariables.rpt"
            report.Load(ArchivoCr)
            report.SetDataSource(Tabla)


            Dim Reporte As New FormInformes
            Reporte.Desplegar(report)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Runs the caller's command through TraerDatos, which attaches it to Conex, so the command
    ''' needs only its text, type and parameters. Tipo chooses the template file, as described on
    ''' the enum.
    ''' </summary>
    Public Sub GenerarReporteListadoPago(ByVal Commando As SqlCommand, ByVal Tipo As EmunReporteListadoPago)
        Try
            Dim Tabla As DataTable = New DataTable
            Tabla = TraerDatos(Commando)
            ' TraerDatos rethrows any query error, so this message shows only for an empty
            ' result; errors reach the Catch below.
            If IsNothing(Tabla) OrElse Tabla.Rows.Count = 0 Then
                MsgBox("No hay datos para los filtros indicados.")
                Exit Sub

            End If
            Dim report As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            Dim ArchivoCr As String = DirectorioActivo & "\report\RemListadoPago-" & Tipo.ToString & ".rpt"
            report.Load(DirectorioActivo & "\report\RemListadoPago-" & Tipo.ToString & ".rpt")
            report.SetDataSource(Tabla)
            Dim Reporte As New FormInformes
            Reporte.Desplegar(report)

        Catch ex As Exception
            MsgBox(ex.Message)


        End Try
    End Sub


    ''' <summary>
    ''' Opens Conex only when it is closed, and in Finally closes it whenever it is open, so a
    ''' connection that was already open on entry is also left closed. When the query yields no
    ''' rows, the returned table is empty but not Nothing.
    ''' </summary>
    Private Function TraerDatos(ByVal p1 As SqlCommand) As DataTable
        Dim Tabla As DataTable = New DataTable
        Try

            If Conex.State = ConnectionState.Closed Then Conex.Open()
            Dim AdaptadorTabla As SqlDataAdapter = New SqlDataAdapter(p1)
            ' The adapter holds this same command object, so setting its Connection after building
            ' the adapter still takes effect before Fill.
            p1.Connection = Conex
            AdaptadorTabla.Fill(Tabla)


        Finally
            ' Any failure reaches the caller after the connection is closed, so callers can tell
            ' an error from an empty result.
            If Conex.State = ConnectionState.Open Then Conex.Close()
        End Try
        Return Tabla


    End Function

    ''' <summary>
    ''' Errors while loading or showing the report are shown as a message, e.g. for a missing
    ''' or broken RemFicha2.rpt.
    ''' </summary>
    Public Sub GenerarReporteFicha(ByVal tabla As DataTable)
        ' VerificaDatos rejects both Nothing and a table with zero rows before any report file is
        ' touched.
        If VerificaDatos(tabla) = False Then
            MsgBox("El reporte no contiene datos.")
            Exit Sub
        End If
        Try
            Dim report As New CrystalDecisions.CrystalReports.Engine.ReportDocument

            Dim ArchivoCr As String = DirectorioActivo & "\report\RemFicha2.rpt"
            report.Load(ArchivoCr)
            report.SetDataSource(tabla)

            Dim Reporte As New FormInformes
            Reporte.WindowState = FormWindowState.Maximized
            Reporte.Desplegar(report)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Function VerificaDatos(ByVal datos As DataTable) As Boolean
        If IsNothing(datos) OrElse datos.Rows.Count = 0 Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' Fetches liquidations for the given contracts and month range and shows them as one combined
    ''' report. Query errors happen outside the Try and reach the caller unchanged; report errors
    ''' are rethrown with only their message.
    ''' </summary>
    Public Sub GenerarFicha(ByVal arrContrato As ArrayList, ByVal mes As Integer, ByVal mes1 As Integer, ByVal ano As String, Optional ByVal ano1 As String = "")
        Dim data As New DataTable

        data = TraerLiquidaciones(arrContrato, mes, mes1, ano, ano1)

        ' TraerLiquidaciones always returns a table, never Nothing, so only the row count needs
        ' checking.
        If data.Rows.Count = 0 Then
            MsgBox("No hay registros.")
            Exit Sub
        End If
        Dim arch As String
        Try

            Dim report As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            ' The report name gets a suffix built from VELTEVIK_SiglaInternet with dots replaced by
            ' underscores, e.g. ".pe" gives "Rem_Liquidacion2_pe.rpt"; ".CL" in any letter case
            ' gives no suffix.
            arch = VELTEVIK_RutaInformes & "\Rem_Liquidacion2" & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"

            ' When the country file is absent, falls back to the unsuffixed name by replacing the
            ' suffix plus extension, so "Rem_Liquidacion2_pe.rpt" becomes "Rem_Liquidacion2.rpt".
            If Not File.Exists(arch) Then
                arch = Replace(arch, Replace(VELTEVIK_SiglaInternet, ".", "_").ToString & ".rpt", ".rpt")
            End If

            report.Load(arch)
            report.SetDataSource(data)


            ' The template must contain at least four subreports, indexes 0 to 3; a missing one
            ' throws and is rethrown by the Catch below. Each subreport gets the configured
            ' server, database, user and password.
            report.Subreports(0).SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
            report.Subreports(1).SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
            report.Subreports(2).SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
            report.Subreports(3).SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

            ' One ConnectionInfo object is reused and refilled for every table of every subreport.
            Dim connectionInfo As New ConnectionInfo
            Dim Tabla As Table
            Dim sr As Integer
            For sr = 0 To 3

                For Each Tabla In report.Subreports(sr).Database.Tables
                    '--- se crean los parametros
                    Dim logonInfo As TableLogOnInfo
                    connectionInfo.ServerName = VELTEVIK_Conn_ftp
                    connectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
                    connectionInfo.UserID = VELTEVIK_Conn_usuario
                    connectionInfo.Password = VELTEVIK_Conn_clave

                    ' Each table takes its current logon info, swaps in the configured connection
                    ' and applies it. Its Location is then rewritten as database.dbo.table, for
                    ' example "Rem.dbo.Liquidaciones" for database "Rem", so the subreports read
                    ' from the configured database.
                    logonInfo = Tabla.LogOnInfo

                    logonInfo.ConnectionInfo = connectionInfo

                    Tabla.ApplyLogOnInfo(logonInfo)

                    Tabla.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                    '--- se realiza le cambio
                    Tabla.Location = VELTEVIK_Conn_bdatos & ".dbo." & Tabla.Name
                Next
            Next


            Dim Reporte As New FormInformes
            Reporte.WindowState = FormWindowState.Maximized
            Reporte.Desplegar(report)

        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Produces one report per returned row instead of one combined report. arrContrato is ByRef
    ''' and does double duty: it carries the contract ids in and is cleared right after the query.
    ''' On return it holds one EXPORTARCRYSTAL result per row when creaPdf is True, and stays empty
    ''' when reports are shown on screen or nothing is found.
    ''' </summary>
    Public Sub GenerarFichaArray(ByRef arrContrato As ArrayList, ByVal mes As Integer, ByVal mes1 As Integer, ByVal ano As String, ByVal ano1 As String, Optional ByVal creaPdf As Boolean = True)
        Dim data As New DataTable, acumulador As New DataTable, depaso As DataRow
        data = TraerLiquidaciones(arrContrato, mes, mes1, ano, ano1)
        arrContrato.Clear()
        If data.Rows.Count = 0 Then
            MsgBox("No hay registros.")
            creaPdf = False
            Exit Sub
        End If
        ' Unlike GenerarFicha, this method always uses the unsuffixed template under
        ' DirectorioActivo and stops with a message when it is missing.
        If Not IO.File.Exists(DirectorioActivo & "\report\Rem_Liquidacion2.rpt") Then
            MsgBox("reporte no se encuentra")
            creaPdf = False
            Exit Sub
        End If

        Dim arch As String = DirectorioActivo & "\report\Rem_Liquidacion2.rpt", myReport1 As CrystalDecisions.CrystalReports.Engine.ReportDocument


        Try
            ' Clone copies only the columns, so acumulador starts empty with the same schema. Each
            ' pass imports one row, builds a report on it and clears it again, so every report
            ' sees exactly one row.
            acumulador = data.Clone

            For Each depaso In data.Rows
                acumulador.ImportRow(depaso)


                myReport1 = New CrystalDecisions.CrystalReports.Engine.ReportDocument
                myReport1.Load(arch)
                myReport1.SetDataSource(acumulador)


                myReport1.Subreports(0).SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
                myReport1.Subreports(1).SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
                myReport1.Subreports(2).SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
                myReport1.Subreports(3).SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)


                Dim connectionInfo As New ConnectionInfo
                Dim Tabla As Table
                Dim sr As Integer
                For sr = 0 To 3

                    For Each Tabla In myReport1.Subreports(sr).Database.Tables
                        '--- se crean los parametros
                        Dim logonInfo As TableLogOnInfo
                        connectionInfo.ServerName = VELTEVIK_Conn_ftp
                        connectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
                        connectionInfo.UserID = VELTEVIK_Conn_usuario
                        connectionInfo.Password = VELTEVIK_Conn_clave

                        logonInfo = Tabla.LogOnInfo

                        logonInfo.ConnectionInfo = connectionInfo

                        Tabla.ApplyLogOnInfo(logonInfo)

                        Tabla.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                        '--- se realiza le cambio
                        Tabla.Location = VELTEVIK_Conn_bdatos & ".dbo." & Tabla.Name
                    Next
                Next

                If creaPdf Then
                    ' The PDF is named after the third column of the row, so a value of 1234 gives
                    ' "LIQ1234.pdf" in VELTEVIK_RutaTemporales.
                    arrContrato.Add(EXPORTARCRYSTAL(myReport1, VELTEVIK_RutaTemporales & "\LIQ" & depaso(2).ToString & ".pdf"))
                Else
                    Dim Reporte As New FormInformes
                    Reporte.WindowState = FormWindowState.Maximized
                    Reporte.Desplegar(myReport1)
                End If
                ' Without this clear, the next ImportRow would add to the previous rows and each
                ' later report would carry all earlier rows too.
                acumulador.Rows.Clear()
            Next
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Builds a "contratos" table with one row per contract id and month from mes to mes1
    ''' inclusive. For example, ids 10 and 11 with months 3 to 5 give six rows: (10,3), (10,4),
    ''' (10,5), (11,3), (11,4), (11,5). If mes is greater than mes1, the table stays empty. Every
    ''' element of arrContrato must convert to Integer or the loop throws.
    ''' </summary>
    Private Function TraerLiquidaciones(ByVal arrContrato As ArrayList, ByVal mes As Integer, ByVal mes1 As Integer, ByVal ano As String, ByVal ano1 As String) As DataTable
        '--- creamos una tabla temporal
        Dim tableX As DataTable = New DataTable("contratos")
        Dim periodos As Integer
        tableX.Columns.Add("id", GetType(Integer))
        tableX.Columns.Add("Mes", GetType(Integer))
        For Each id As Integer In arrContrato
            For periodos = mes To mes1
                tableX.Rows.Add(id, periodos)
            Next
        Next
        ' The DataSet keeps its default name, so GetXml yields text shaped like
        ' <NewDataSet><contratos><id>10</id><Mes>3</Mes></contratos>…</NewDataSet>, and that text
        ' is what the procedure receives.
        Dim ds As DataSet = New DataSet
        ds.Tables.Add(tableX)

        Dim xml As String = ds.GetXml


        Dim ObjCmd As SqlCommand
        Dim TablaDatos As DataTable
        Dim AdaptadorTabla As SqlDataAdapter

        ' Conex is used without being opened here. SqlDataAdapter.Fill opens a closed connection
        ' and closes it again afterwards, and leaves an already open one open.
        ObjCmd = New SqlCommand("GPF_RemLiqudacionesImprimir_rpt2", Conex)
        ObjCmd.CommandType = CommandType.StoredProcedure
        'para xml
        ObjCmd.Parameters.Add("xml", SqlDbType.VarChar).Value = ds.GetXml
        ObjCmd.Parameters.Add("@mes", SqlDbType.Int).Value = mes
        ObjCmd.Parameters.Add("@mes1", SqlDbType.Int).Value = mes1
        ' ano and ano1 are strings sent as Int, so they must hold whole numbers when the command
        ' runs. An empty ano1 sends ano in its place.
        ObjCmd.Parameters.Add("@ano", SqlDbType.Int).Value = ano
        ObjCmd.Parameters.Add("@ano1", SqlDbType.Int).Value = If(String.IsNullOrEmpty(ano1), ano, ano1)

        ' CommandTimeout is in seconds, so the procedure may run for more than 83 minutes before
        ' the call fails.
        ObjCmd.CommandTimeout = 5000
        AdaptadorTabla = New SqlDataAdapter(ObjCmd)
        TablaDatos = New DataTable
        AdaptadorTabla.Fill(TablaDatos)
        Return TablaDatos

    End Function




End Class
