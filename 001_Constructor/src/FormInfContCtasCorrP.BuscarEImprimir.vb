' Option Compare Text makes every string comparison here ignore case, so the mode checks against
' "BuscarconCResult" and "Buscar" match however MOD_AccionActual is cased. The two search routines
' run a stored procedure with filters read from the form's controls and bind the rows to
' DGVBuscar. They keep a copy of those rows in dtexp, return to the row keyed by KeyBuscar, and
' finish with Suma_Informe. The print handler picks a report from the current mode and
' CheckBoxFolio and passes it the same filters as name/value lists. The lookup helpers fill
' account and person names from codes. Every query runs between Abre_Coneccion and
' Cierra_Coneccion on the shared Conn, and values move through the VELTEVIK_ module variables.
Option Compare Text

Imports System.Data.SqlClient

Partial Public Class FormInfContCtasCorrP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both search procedures take these same fourteen parameters in the same order, so they are
    ''' built in one place. Every value is sent as text, and the year arrives as its string form.
    ''' </summary>
    Private Sub AgregaParametrosBusqueda(ByVal comando As SqlCommand)
        comando.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        comando.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        comando.Parameters.AddWithValue("@Ano", CStr(Year(VELTEVIK_Fecha)))
        comando.Parameters.AddWithValue("@Cuenta", TxtCuenta.Text.Trim)
        comando.Parameters.AddWithValue("@Clasificador", TxtClasificador.Text.Trim)
        comando.Parameters.AddWithValue("@Rut", TxtRut.Text.Trim)
        comando.Parameters.AddWithValue("@Tipo", ComboTipo.Text.Trim)
        comando.Parameters.AddWithValue("@Mes", TxtMes.Text.Trim)
        comando.Parameters.AddWithValue("@Orden", ComboOrden.Text.Trim)
        comando.Parameters.AddWithValue("@Cuenta1", TxtCuenta1.Text.Trim)
        ' The dates are sent as DateTime.ToString text, which holds date and time in the current
        ' culture's format, not as DateTime parameters.
        comando.Parameters.AddWithValue("@FechaInicio", DTPFechaInicio.Value.ToString.Trim)
        comando.Parameters.AddWithValue("@FechaFin", DTPFechaFin.Value.ToString.Trim)
        comando.Parameters.AddWithValue("@CResultado", TxtCResultado.Text.Trim)
        comando.Parameters.AddWithValue("@NroDoc", TxtBuscarNroDoc.Text.Trim)
    End Sub

    ''' <summary>
    ''' Runs the plain account analysis. It fills a fresh table, binds it to DGVBuscar, brings the
    ''' KeyBuscar row into view and recomputes the totals.
    ''' </summary>
    Private Sub Buscar()
        Me.Cursor = Cursors.WaitCursor
        Abre_Coneccion(False)
        ' The fourteenth positional argument is the literal '' and not a parameter, so
        ' AgregaParametrosBusqueda supplies the other fourteen.
        Dim sqlSelect As String = "exec TORVEREX_contAnalisisCuenta_Ver @Cliente,@Empresa,@Ano,@Cuenta,@Clasificador,@Rut,@Tipo,@Mes,@Orden,@Cuenta1,@FechaInicio,@FechaFin,@CResultado,'',@NroDoc"

        Dim sqlCommand As SqlDataAdapter = New SqlDataAdapter(sqlSelect, Conn)
        AgregaParametrosBusqueda(sqlCommand.SelectCommand)
        Dim BindingSrc As BindingSource = New BindingSource()
        Dim dtb As DataTable = New DataTable()
        Try
            ' CommandTimeout is in seconds, so long analyses are allowed to run.
            sqlCommand.SelectCommand.CommandTimeout = 5000
            sqlCommand.Fill(dtb)
            ' dtexp gets a separate copy, so later changes to the grid's table do not reach it.
            dtexp = dtb.Copy()
            BindingSrc.DataSource = dtb
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
        ' The catch does not rethrow, so the connection is closed and the cursor restored whether
        ' or not the query worked.
        Cierra_Coneccion()
        Me.Cursor = Cursors.Default

        ' The grid is first bound to the table itself. It is rebound to BindingSrc below only when
        ' a key must be found, so that Position drives the current row.
        DGVBuscar.DataSource = BindingSrc.DataSource
        DGVBuscar.Refresh()

        If KeyBuscar <> "" Then
            ' Find returns -1 when no IDmovtodet equals KeyBuscar, and scrolling is skipped in
            ' that case.
            Dim i = BindingSrc.Find("IDmovtodet", KeyBuscar)
            BindingSrc.Position = i
            ' A failure while rebinding or scrolling is ignored, so the totals still run.
            Try
                DGVBuscar.DataSource = BindingSrc
                If i >= 0 Then
                    DGVBuscar.FirstDisplayedScrollingRowIndex = i
                End If
            Catch ex As Exception

            End Try
        End If

        ' Runs last, once the grid holds the new rows.
        Suma_Informe()

    End Sub
    ''' <summary>
    ''' Same flow as Buscar but with the procedure that includes the results centre. When a tax ID
    ''' is entered, it also loads per-account balances into DGVCuentasC before restoring the
    ''' position.
    ''' </summary>
    Private Sub BuscarConCresult()
        Me.Cursor = Cursors.WaitCursor
        Abre_Coneccion(False)
        Dim sqlSelect As String = "exec TORVEREX_contAnalisisCuentaCR_Ver @Cliente,@Empresa,@Ano,@Cuenta,@Clasificador,@Rut,@Tipo,@Mes,@Orden,@Cuenta1,@FechaInicio,@FechaFin,@CResultado,'',@NroDoc"

        Dim sqlCommand As SqlDataAdapter = New SqlDataAdapter(sqlSelect, Conn)
        AgregaParametrosBusqueda(sqlCommand.SelectCommand)
        Dim BindingSrc As BindingSource = New BindingSource()
        Dim dtb As DataTable = New DataTable()
        Try
            sqlCommand.SelectCommand.CommandTimeout = 5000
            sqlCommand.Fill(dtb)
            dtexp = dtb.Copy()
            BindingSrc.DataSource = dtb
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
        Cierra_Coneccion()
        Me.Cursor = Cursors.Default

        DGVBuscar.DataSource = BindingSrc.DataSource
        DGVBuscar.Refresh()
        ' Only runs when TxtRut has text, so the balance grid is left as it was for searches
        ' without a tax ID.
        If TxtRut.Text <> "" Then
            buscarCuenta()
        End If


        If KeyBuscar <> "" Then
            Dim i = BindingSrc.Find("IDmovtodet", KeyBuscar)
            BindingSrc.Position = i
            Try
                DGVBuscar.DataSource = BindingSrc
                If i >= 0 Then
                    DGVBuscar.FirstDisplayedScrollingRowIndex = i
                End If
            Catch ex As Exception

            End Try
        End If

        Suma_Informe()

    End Sub

    ''' <summary>
    ''' Loads the balances of the tax ID in TxtRut over the chosen date range into DGVCuentasC and
    ''' keeps a copy in dtexpCtas.
    ''' </summary>
    Private Sub buscarCuenta()
        Me.Cursor = Cursors.WaitCursor
        Abre_Coneccion(False)
        ' There is no EXEC here. SQL Server still runs the procedure because the call is the first
        ' statement of the batch.
        Dim sqlSelect As String = "TORVEREX_CtaCteIntegrales_AnalizaSaldo @Cliente,@Empresa,@Rut,@Ano,@FechaInicio,@FechaFin"

        Dim sqlCommand As SqlDataAdapter = New SqlDataAdapter(sqlSelect, Conn)
        sqlCommand.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        sqlCommand.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        sqlCommand.SelectCommand.Parameters.AddWithValue("@Rut", TxtRut.Text.Trim)
        ' Here the year goes as an integer, unlike the text year in the search parameters.
        sqlCommand.SelectCommand.Parameters.AddWithValue("@Ano", Year(VELTEVIK_Fecha))
        sqlCommand.SelectCommand.Parameters.AddWithValue("@FechaInicio", DTPFechaInicio.Value.ToString.Trim)
        sqlCommand.SelectCommand.Parameters.AddWithValue("@FechaFin", DTPFechaFin.Value.ToString.Trim)
        Dim BindingSrc As BindingSource = New BindingSource()
        Dim dtb As DataTable = New DataTable()
        Try
            sqlCommand.SelectCommand.CommandTimeout = 5000
            sqlCommand.Fill(dtb)
            dtexpCtas = dtb.Copy()
            BindingSrc.DataSource = dtb
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
        Cierra_Coneccion()
        Me.Cursor = Cursors.Default

        DGVCuentasC.DataSource = BindingSrc.DataSource
        DGVCuentasC.Refresh()
        ' The panel and its button are only shown here. An empty result or another mode leaves
        ' their visibility as it was.
        If MOD_AccionActual = "BuscarconCResult" Then
            If DGVCuentasC.Rows.Count <> 0 Then
                PanelCuentas.Visible = True
                ButtonVerCC.Visible = True
            End If
        End If

        Cierra_Coneccion()
    End Sub
    ''' <summary>
    ''' Picks the report from the mode and the folio box, then passes the on-screen filters. For
    ''' example, mode "Buscar" with CheckBoxFolio checked selects "Inf_AnalisisCuenta1".
    ''' </summary>
    Private Sub ButtonImprimir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Dim Reporte As Reporting
        Try
            Reporte = New Reporting(VELTEVIK_Cliente)
            If MOD_AccionActual = "BuscarconCResult" Then
                If Not CheckBoxFolio.Checked Then
                    Reporte.BuscaReporte(VELTEVIK_Empresa, "Inf_AnalisisCuentaConCR")
                Else
                    Reporte.BuscaReporte(VELTEVIK_Empresa, "Inf_AnalisisCuentaConCR1")
                End If
            ElseIf MOD_AccionActual = "Buscar" Then
                If Not CheckBoxFolio.Checked Then
                    Reporte.BuscaReporte(VELTEVIK_Empresa, "Inf_AnalisisCuenta")
                Else
                    Reporte.BuscaReporte(VELTEVIK_Empresa, "Inf_AnalisisCuenta1")
                End If
            End If

            ' Each entry of lista is a three-item list: parameter name, value, then False. Because
            ' the list is List(Of String), False is stored as the text "False". The names match
            ' the search parameters without the @, so the report uses the same filters as the
            ' grid, and the client goes through the Reporting constructor instead.
            Dim lista As ArrayList = New ArrayList
            Dim parametro As List(Of String) = New List(Of String)

            parametro.Add("Empresa")
            parametro.Add(VELTEVIK_Empresa)
            parametro.Add(False)
            lista.Add(parametro)

            parametro = New List(Of String)
            parametro.Add("Ano")
            parametro.Add(Year(VELTEVIK_Fecha))
            parametro.Add(False)
            lista.Add(parametro)

            parametro = New List(Of String)
            parametro.Add("Cuenta")
            parametro.Add(TxtCuenta.Text.Trim)
            parametro.Add(False)
            lista.Add(parametro)

            parametro = New List(Of String)
            parametro.Add("Clasificador")
            parametro.Add(TxtClasificador.Text.Trim)
            parametro.Add(False)
            lista.Add(parametro)

            parametro = New List(Of String)
            parametro.Add("Rut")
            parametro.Add(TxtRut.Text.Trim)
            parametro.Add(False)
            lista.Add(parametro)

            parametro = New List(Of String)
            parametro.Add("Tipo")
            parametro.Add(ComboTipo.Text.Trim)
            parametro.Add(False)
            lista.Add(parametro)

            parametro = New List(Of String)
            parametro.Add("Mes")
            parametro.Add(TxtMes.Text.Trim)
            parametro.Add(False)
            lista.Add(parametro)

            parametro = New List(Of String)
            parametro.Add("Orden")
            parametro.Add(ComboOrden.Text.Trim)
            parametro.Add(False)
            lista.Add(parametro)

            parametro = New List(Of String)
            parametro.Add("Cuenta1")
            parametro.Add(TxtCuenta1.Text.Trim)
            parametro.Add(False)
            lista.Add(parametro)

            parametro = New List(Of String)
            parametro.Add("FechaInicio")
            ' The report gets date-only text from ToShortDateString, while the grid search sends
            ' the full date and time.
            parametro.Add(DTPFechaInicio.Value.ToShortDateString)
            parametro.Add(False)
            lista.Add(parametro)

            parametro = New List(Of String)
            parametro.Add("FechaFin")
            parametro.Add(DTPFechaFin.Value.ToShortDateString)
            parametro.Add(False)
            lista.Add(parametro)

            parametro = New List(Of String)
            parametro.Add("CResultado")
            parametro.Add(TxtCResultado.Text.Trim)
            parametro.Add(False)
            lista.Add(parametro)

            parametro = New List(Of String)
            parametro.Add("NroDoc")
            parametro.Add(TxtBuscarNroDoc.Text.Trim)
            parametro.Add(False)
            lista.Add(parametro)


            ' The parameters are loaded after BuscaReporte has chosen the report, and Show comes
            ' last.
            Reporte.CargaParametros(lista)
            Reporte.Show()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonAyudaCuenta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCuenta.Click
        ' The picker returns its choice through the shared VELTEVIK_varstr1 and VELTEVIK_varstr2. They are
        ' cleared first, so closing without a choice blanks both boxes.
        Dim F As New FormEPlanCuenta
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        F.ShowDialog()
        TxtCuenta.Text = VELTEVIK_varstr1
        TxtNombreCuenta.Text = VELTEVIK_varstr2
        ' After a pick, the name is read again from the chart of accounts and widctacont is set.
        ' An empty pick makes Carga_Cuenta do nothing, so widctacont keeps its earlier value.
        Carga_Cuenta()
    End Sub

    ''' <summary>
    ''' Looks up the code in TxtCuenta in the chart of accounts for the session year and fills its
    ''' name and widctacont. With an empty box it opens no connection. With no match it blanks the
    ''' name and sets widctacont to 0.
    ''' </summary>
    Private Sub Carga_Cuenta()
        Dim sqlReader As SqlDataReader = Nothing
        If TxtCuenta.Text <> "" Then
            Abre_Coneccion(False)
            Try
            Dim sqlComm As New SqlCommand
            Dim sqlSelect As String
            sqlSelect = "exec TORVEREX_mplancuenta_editar @Cliente,@Empresa,@Ano,@Cuenta"
            sqlComm.CommandText = sqlSelect
            sqlComm.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            sqlComm.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            sqlComm.Parameters.AddWithValue("@Ano", Year(VELTEVIK_Fecha))
            sqlComm.Parameters.AddWithValue("@Cuenta", TxtCuenta.Text)
            sqlComm.Connection = Conn
            sqlReader = sqlComm.ExecuteReader()
            If sqlReader.Read Then
                ' IIf evaluates both branches, and a database null becomes an empty string.
                TxtNombreCuenta.Text = IIf(DBNull.Value.Equals(sqlReader("Nombre")), "", sqlReader("Nombre"))
                widctacont = IIf(DBNull.Value.Equals(sqlReader("idctacont")), "", sqlReader("idctacont"))
            Else
                TxtNombreCuenta.Text = ""
                widctacont = 0
            End If
            Catch ex As Exception
                MsgBox(ex.ToString())
            Finally
                ' Runs on both success and error and closes the reader before the connection it
                ' uses.
                If sqlReader IsNot Nothing Then sqlReader.Close()
                Cierra_Coneccion()
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Same lookup as Carga_Cuenta, for the second account code in TxtCuenta1 and its name box.
    ''' </summary>
    Private Sub Carga_Cuenta1()
        Dim sqlReader As SqlDataReader = Nothing
        If TxtCuenta1.Text <> "" Then
            Abre_Coneccion(False)
            Try
            Dim sqlComm As New SqlCommand
            Dim sqlSelect As String
            sqlSelect = "exec TORVEREX_mplancuenta_editar @Cliente,@Empresa,@Ano,@Cuenta"
            sqlComm.CommandText = sqlSelect
            sqlComm.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            sqlComm.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            sqlComm.Parameters.AddWithValue("@Ano", Year(VELTEVIK_Fecha))
            sqlComm.Parameters.AddWithValue("@Cuenta", TxtCuenta1.Text)
            sqlComm.Connection = Conn
            sqlReader = sqlComm.ExecuteReader()
            If sqlReader.Read Then
                TxtNombreCuenta1.Text = IIf(DBNull.Value.Equals(sqlReader("Nombre")), "", sqlReader("Nombre"))
                ' The second account's id goes to widctacont1, as TxtCorrelativo1 does; widctacont
                ' keeps the first account's.
                widctacont1 = IIf(DBNull.Value.Equals(sqlReader("idctacont")), "", sqlReader("idctacont"))
            Else
                TxtNombreCuenta1.Text = ""
                widctacont1 = 0
            End If
            Catch ex As Exception
                MsgBox(ex.ToString())
            Finally
                If sqlReader IsNot Nothing Then sqlReader.Close()
                Cierra_Coneccion()
            End Try
        End If
    End Sub

    Private Sub ButtonAyudaRut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaRut.Click
        Dim F As New FormBPersonas
        VELTEVIK_varnum1 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = ""
        ' The current tax ID is handed to the person picker through VELTEVIK_LlaveActual3, and the
        ' others are reset first. Cancelling leaves TxtRut and TxtNombre empty.
        VELTEVIK_LlaveActual3 = TxtRut.Text
        F.ShowDialog()
        ' Unlike the account picker, nothing is looked up afterwards, so TxtNombre is exactly what
        ' the picker returned.
        TxtRut.Text = VELTEVIK_varstr1
        TxtNombre.Text = VELTEVIK_varstr2
    End Sub

    ''' <summary>
    ''' When the tax ID box loses focus, its text is normalised by ChequeaRut and the person's name
    ''' is looked up. An empty box leaves TxtNombre untouched.
    ''' </summary>
    Private Sub TxtRut_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRut.LostFocus
        If TxtRut.Text <> "" Then
            ' The normalised value is written back before the lookup, so the query uses it.
            TxtRut.Text = ChequeaRut(TxtRut.Text)
            Dim sqlReader As SqlDataReader = Nothing

            Abre_Coneccion(False)
            Try
            Dim sqlComm As New SqlCommand
            Dim sqlSelect As String
            ' The third argument is the literal '', so only client, company and tax ID are passed
            ' as parameters.
            sqlSelect = "exec TORVEREX_mpersonas_editar @Cliente,@Empresa,'',@Rut"
            sqlComm.CommandText = sqlSelect
            sqlComm.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            sqlComm.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            sqlComm.Parameters.AddWithValue("@Rut", TxtRut.Text)
            sqlComm.Connection = Conn
            sqlReader = sqlComm.ExecuteReader()
            If sqlReader.Read Then
                TxtNombre.Text = IIf(DBNull.Value.Equals(sqlReader("Nombre")), "", sqlReader("Nombre"))
            Else
                ' An unknown tax ID blanks the name instead of keeping the one from the previous
                ' value.
                TxtNombre.Text = ""
            End If
            Catch ex As Exception
                MsgBox(ex.ToString())
            Finally
                If sqlReader IsNot Nothing Then sqlReader.Close()
                Cierra_Coneccion()
            End Try
        End If
    End Sub

End Class
