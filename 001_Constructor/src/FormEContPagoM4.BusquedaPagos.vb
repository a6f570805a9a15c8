' Looks up chart-of-account entries for the debit and credit boxes, imports payments from the
' service read by GetWsDataPlanOK_ListaPagos into the treasury tables, lists pending DTE payments
' and fills the four account combos. Each database step opens the shared Conn with
' Abre_Coneccion(False), runs one command or stored procedure, then closes it with
' Cierra_Coneccion. Account lookups are keyed by client, company and year. They write the found
' name into the form and the account id into the shared widctacont, so the last lookup to run
' decides its value. On import, GetPagosPlanOK parses the reply, filters it by company and hands
' each payment to ParseRates to save, and then BuscarTesoreriaVI runs.
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid

Partial Public Class FormEContPagoM4
    Inherits System.Windows.Forms.Form



    'Variable de acceso a la información del API 

    Private Sub txtCorrHaberVI_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtCorrHaberVI.LostFocus
        ' When the sequence box loses focus, the account is looked up by its sequence number, and
        ' both the credit account name and its code are filled from the result.
        Dim dr As SqlDataReader
        'Busca corelativo
        If Val(txtCorrHaberVI.Text) <> 0 Then
            ' Val reads only the leading number, so "12x" passes the check above as 12 while the
            ' raw text "12x" is still what goes into @Correlativo; text with no leading digits, or
            ' "0", skips the lookup and leaves the fields as they were.
            Abre_Coneccion(False)
            Dim cmdCta As New SqlCommand
            cmdCta.CommandText = "exec TORVEREX_mplancuenta_buscarcorrelativo @Cliente,@Empresa,@Anio,@Correlativo"
            cmdCta.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            cmdCta.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            ' Lookups by code or sequence use the year of VELTEVIK_Fecha, while the combo lists use the
            ' year of VELTEVIK_Periodo. The two can pick different years of the account plan.
            cmdCta.Parameters.AddWithValue("@Anio", Year(VELTEVIK_Fecha))
            cmdCta.Parameters.AddWithValue("@Correlativo", txtCorrHaberVI.Text)
            cmdCta.Connection = Conn
            dr = cmdCta.ExecuteReader()
            ' Only the first returned row is used; with no row the name and code boxes are blanked
            ' and widctacont drops to 0.
            If dr.Read() Then
                TxtNombreCtaHaberVI.Text = IIf(DBNull.Value.Equals(dr("Nombre")), "", dr("Nombre"))
                TxtCtaHaberVI.Text = IIf(DBNull.Value.Equals(dr("Cuenta")), "", dr("Cuenta"))
                ' widctacont is also written by the debit and credit code lookups below, so
                ' whichever of them ran last sets it.
                widctacont = IIf(DBNull.Value.Equals(dr("idctacont")), "", dr("idctacont"))
            Else
                TxtNombreCtaHaberVI.Text = ""
                TxtCtaHaberVI.Text = ""
                widctacont = 0
            End If
            dr.Close()
            Cierra_Coneccion()
        End If
    End Sub

    ''' <summary>
    ''' Each time focus leaves the debit code box, the account is looked up again, even if the text
    ''' did not change.
    ''' </summary>
    Private Sub TxtCtaDeBeVI_LostFocus(sender As System.Object, e As System.EventArgs) Handles TxtCtaDeBeVI.LostFocus

        ' CARGA CUENTA DEBE 
        Carga_CuentadebeVi()
    End Sub
    Private Sub TxtCtaHaberVI_LostFocus(sender As System.Object, e As System.EventArgs) Handles TxtCtaHaberVI.LostFocus

    End Sub

    ''' <summary>
    ''' Looks up the debit account by its exact code with TORVEREX_mplancuenta_editar for the
    ''' client, the company and the year of VELTEVIK_Fecha. An empty box skips the query, so the old
    ''' name and widctacont stay.
    ''' </summary>
    Private Sub Carga_CuentadebeVi()
        Dim dr As SqlDataReader

        ' CARGA CUENTA DEBE 
        If TxtCtaDeBeVI.Text <> "" Then
            Abre_Coneccion(False)
            Dim cmdCta As New SqlCommand
            cmdCta.CommandText = "exec TORVEREX_mplancuenta_editar @Cliente,@Empresa,@Anio,@Cuenta"
            cmdCta.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            cmdCta.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            cmdCta.Parameters.AddWithValue("@Anio", Year(VELTEVIK_Fecha))
            cmdCta.Parameters.AddWithValue("@Cuenta", TxtCtaDeBeVI.Text)
            cmdCta.Connection = Conn
            dr = cmdCta.ExecuteReader()
            ' A code that is not found clears the debit name and sets widctacont to 0; only the
            ' first row is read.
            If dr.Read() Then
                TxtNombreCtaBebeVI.Text = IIf(DBNull.Value.Equals(dr("Nombre")), "", dr("Nombre"))
                widctacont = IIf(DBNull.Value.Equals(dr("idctacont")), "", dr("idctacont"))
            Else
                TxtNombreCtaBebeVI.Text = ""
                widctacont = 0
            End If
            dr.Close()
            Cierra_Coneccion()
        End If
    End Sub

    ''' <summary>
    ''' Same lookup as Carga_CuentadebeVi, but for the credit code box, writing the credit name; it
    ''' also overwrites widctacont, so after both run it holds the credit account's id.
    ''' </summary>
    Private Sub Carga_CuentaHaberVi()
        Dim dr As SqlDataReader

        If TxtCtaHaberVI.Text <> "" Then
            Abre_Coneccion(False)
            Dim cmdCta As New SqlCommand
            cmdCta.CommandText = "exec TORVEREX_mplancuenta_editar @Cliente,@Empresa,@Anio,@Cuenta"
            cmdCta.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            cmdCta.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            cmdCta.Parameters.AddWithValue("@Anio", Year(VELTEVIK_Fecha))
            cmdCta.Parameters.AddWithValue("@Cuenta", TxtCtaHaberVI.Text)
            cmdCta.Connection = Conn
            dr = cmdCta.ExecuteReader()
            If dr.Read() Then
                TxtNombreCtaHaberVI.Text = IIf(DBNull.Value.Equals(dr("Nombre")), "", dr("Nombre"))
                widctacont = IIf(DBNull.Value.Equals(dr("idctacont")), "", dr("idctacont"))
            Else
                TxtNombreCtaHaberVI.Text = ""
                widctacont = 0
            End If
            dr.Close()
            Cierra_Coneccion()
        End If
    End Sub


    Private Sub BuscartesoreriaB_Click(sender As System.Object, e As System.EventArgs) Handles BuscartesoreriaB.Click

        ' CARGAR LAS VENTAS
        Try
            ' With the service_api option on, payments are pulled from the service and saved
            ' before the local search; with it off only BuscarTesoreriaVI runs. Both calls share
            ' this Try, so a failure while importing also skips BuscarTesoreriaVI.
            If Lee_Opciones("service_api") Then
                GetPagosPlanOK()
            End If
            BuscarTesoreriaVI()

        Catch ex As Exception

            ' The message names the API for any exception caught here, including one raised by
            ' BuscarTesoreriaVI; Err.Description carries the caught exception's message.
            MessageBox.Show("Error al consumir el API de planOK: " & Err.Description)

        End Try

    End Sub

    Function GetPagosPlanOK() As Integer
        ' The reply is read as XML despite the variable name; XDocument.Parse throws on anything
        ' that is not well-formed XML, and the click handler reports it.
        Dim json_result As String = GetWsDataPlanOK_ListaPagos(VELTEVIK_Cliente, VELTEVIK_Empresa, TxtCodProy.Text)


        Dim xmlp As System.Xml.Linq.XDocument = System.Xml.Linq.XDocument.Parse(json_result)

        ' The payment list and the code array are both reset on every call, so results never pile
        ' up across clicks; ArrayPago starts as a single empty slot that the first distinct code
        ' overwrites.
        _ClassPago.Clear()
        ReDim Preserve ArrayPago(0)
        ArrayPago(0) = String.Empty

        ' Descendants finds pago elements at any depth. Each Element chain reads only the first
        ' match, so a payment with several negocio or producto entries is filed under the first
        ' one, and any missing element throws NullReferenceException when .Value is read.
        For Each xeElement As XElement In xmlp.Descendants("pago")

            ' Payments of other companies are skipped by an exact String.Equals on the ERP company
            ' code, so case and spacing must match VELTEVIK_Empresa.
            If xeElement.Element("negocios").Element("negocio").Element("codigo_empresa_erp").Value.ToString.Equals(VELTEVIK_Empresa) Then
                _ClassPago.Add(New ClassPago() With {.codigo_pago = xeElement.Element("codigo_pago").Value,
                                                        .estado_pago = xeElement.Element("estado_pago").Value,
                                                        .glosa_tipo_documento = xeElement.Element("glosa_tipo_documento").Value,
                                                        .rut_cliente = xeElement.Element("rut_cliente").Value,
                                                        .nombre_cliente = xeElement.Element("nombre_cliente").Value,
                                                        .apellido_paterno_cliente = xeElement.Element("apellido_paterno_cliente").Value,
                                                        .apellido_materno_cliente = xeElement.Element("apellido_materno_cliente").Value,
                                                        .monto_pesos = xeElement.Element("monto_pesos").Value,
                                                        .monto_uf = xeElement.Element("monto_uf").Value,
                                                        .codigo_tipo_documento = xeElement.Element("codigo_tipo_documento").Value,
                                                        .fecha_ingreso = xeElement.Element("fecha_ingreso").Value,
                                                        .nro_documento = xeElement.Element("nro_documento").Value,
                                                        .cod_banco_deposito = xeElement.Element("cod_banco_deposito").Value,
                                                        .id_proyecto = xeElement.Element("negocios").Element("negocio").Element("productos").Element("producto").Element("id_proyecto").Value,
                                                        .cod_proyecto = xeElement.Element("negocios").Element("negocio").Element("productos").Element("producto").Element("codigo_proyecto_erp").Value,
                                                        .nro_negocio = xeElement.Element("negocios").Element("negocio").Element("numero_negocio").Value
                                                        })
            End If

        Next

        ' cont counts the distinct codes already stored in ArrayPago and is the index of the next
        ' slot to fill.
        Dim cont As Int16 = 0
        Dim validador As Boolean = False

        ' Trace for codes 10, 10, 11: the first 10 misses the empty placeholder, overwrites slot 0
        ' and sets cont to 1. The second 10 matches slot 0 and is not stored. 11 misses slot 0, so
        ' the array grows to {10, 11}. Each code scans the whole array, so the dedup work grows
        ' with the square of the payment count.
        For Each item In _ClassPago


            Dim index As Integer = 0
            Dim lenght As Integer = 0
            lenght = UBound(ArrayPago)
            validador = False
            For index = 0 To lenght

                If ArrayPago(index).Equals(item.codigo_pago) Then
                    validador = True
                    Exit For
                End If

            Next

            If validador = False Then

                'redimensiono el arreglo
                ReDim Preserve ArrayPago(cont)

                ArrayPago(cont) = item.codigo_pago
                cont += 1

            End If



            ' This runs for every kept payment, before and regardless of the duplicate check
            ' above, so a code that appears twice is sent to TORVEREX_TesoreriaVI_Grabar twice. The
            ' code and the business number go into Long and Integer parameters, as the procedure
            ' takes them, so a non-numeric value fails here, outside ParseRates' own handler, and
            ' ends the whole loop.
            ParseRates(item.glosa_tipo_documento,
                       item.estado_pago,
                       item.codigo_pago,
                       item.monto_pesos,
                       "",
                       item.codigo_tipo_documento,
                       item.fecha_ingreso,
                       item.nro_documento,
                       item.cod_banco_deposito,
                       item.id_proyecto,
                       item.nro_negocio,
                       item.rut_cliente,
                       item.nombre_cliente & " " & item.apellido_paterno_cliente & " " & item.apellido_materno_cliente,
                       "")

        Next

        ' The count covers every payment kept by the company filter, duplicates included, not the
        ' distinct codes in ArrayPago; the click handler does not use it.
        Return _ClassPago.Count

    End Function

    ''' <summary>
    ''' Runs TORVEREX_VITesoreriaDetPago_Borrar for the current client and company and the given
    ''' project code; ExecuteReader only executes it, no rows are read, and the connection is closed
    ''' afterwards.
    ''' </summary>
    Sub DeleteRates(_CodProy As String)
        Abre_Coneccion(False)
        Dim cmd As New SqlCommand("TORVEREX_VITesoreriaDetPago_Borrar", Conn)
        cmd.CommandType = CommandType.StoredProcedure
        Dim ClienteParam As New SqlParameter("@Cliente", SqlDbType.VarChar)
        ClienteParam.Value = VELTEVIK_Cliente
        cmd.Parameters.Add(ClienteParam)
        Dim EmpresaParam As New SqlParameter("@Empresa", SqlDbType.VarChar)
        EmpresaParam.Value = VELTEVIK_Empresa
        cmd.Parameters.Add(EmpresaParam)
        Dim CodProyParam As New SqlParameter("@CodProy", SqlDbType.VarChar)
        CodProyParam.Value = _CodProy
        cmd.Parameters.Add(CodProyParam)
        cmd.ExecuteReader()
        Cierra_Coneccion()
    End Sub

    ''' <summary>
    ''' Saves one payment through TORVEREX_TesoreriaVI_Grabar with explicitly typed parameters;
    ''' client and company come from VELTEVIK_Cliente and VELTEVIK_Empresa, not from arguments. From
    ''' the import, _RazonSocial is the three name parts joined by single spaces, so an empty part
    ''' leaves an extra space, e.g. "A", "B", "" gives "A B ".
    ''' </summary>
    Public Function ParseRates(_glosa As String, _TipoMov As String, _NroMovTo As Long, _Monto As Decimal, _Notas As String, _TipoDoc As String, _FVcto As String,
                                 _NumDoc As String, _BancoDoc As String, _CodProy As String, _NroAdmin As Integer, _Rut As String, _RazonSocial As String,
                                 _CResultado As String) As Integer
        Try
            ' The connection is opened inside the Try, so Finally closes it even when opening or
            ' executing fails.
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand("TORVEREX_TesoreriaVI_Grabar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            Dim GlosaParam As New SqlParameter("@Glosa", SqlDbType.VarChar)
            GlosaParam.Value = _glosa
            cmd.Parameters.Add(GlosaParam)
            Dim TipoMovParam As New SqlParameter("@TipoMov", SqlDbType.VarChar)
            TipoMovParam.Value = _TipoMov
            cmd.Parameters.Add(TipoMovParam)
            ' BigInt and Int match the Long and Integer arguments, so any conversion from the
            ' service's text has already happened when the caller passed them in.
            Dim NroMovtoParam As New SqlParameter("@NroMovto", SqlDbType.BigInt)
            NroMovtoParam.Value = _NroMovTo
            cmd.Parameters.Add(NroMovtoParam)
            Dim MontoParam As New SqlParameter("@Monto", SqlDbType.Decimal)
            MontoParam.Value = _Monto
            cmd.Parameters.Add(MontoParam)
            Dim NotasParam As New SqlParameter("@Notas", SqlDbType.VarChar)
            NotasParam.Value = _Notas
            cmd.Parameters.Add(NotasParam)
            Dim TipoDocParam As New SqlParameter("@TipoDoc", SqlDbType.VarChar)
            TipoDocParam.Value = _TipoDoc
            cmd.Parameters.Add(TipoDocParam)
            Dim FVctoParam As New SqlParameter("@FVcto", SqlDbType.VarChar)
            FVctoParam.Value = _FVcto
            cmd.Parameters.Add(FVctoParam)
            Dim NumDocParam = New SqlParameter("@NumDoc", SqlDbType.VarChar)
            NumDocParam.Value = _NumDoc
            cmd.Parameters.Add(NumDocParam)
            Dim BancoDocParam As New SqlParameter("@BancoDoc", SqlDbType.VarChar)
            BancoDocParam.Value = _BancoDoc
            cmd.Parameters.Add(BancoDocParam)
            Dim ClienteParam As New SqlParameter("@Cliente", SqlDbType.VarChar)
            ClienteParam.Value = VELTEVIK_Cliente
            cmd.Parameters.Add(ClienteParam)
            Dim EmpParam As New SqlParameter("@Empresa", SqlDbType.VarChar)
            EmpParam.Value = VELTEVIK_Empresa
            cmd.Parameters.Add(EmpParam)
            Dim CodProyParam As New SqlParameter("@CodProy", SqlDbType.VarChar)
            CodProyParam.Value = _CodProy
            cmd.Parameters.Add(CodProyParam)
            Dim NroAdminParam As New SqlParameter("@NroAdmin", SqlDbType.Int)
            NroAdminParam.Value = _NroAdmin
            cmd.Parameters.Add(NroAdminParam)
            Dim RutParam As New SqlParameter("@Rut", SqlDbType.VarChar)
            RutParam.Value = _Rut
            cmd.Parameters.Add(RutParam)
            Dim RazonSocialParam As New SqlParameter("@RazonSocial", SqlDbType.VarChar)
            RazonSocialParam.Value = _RazonSocial
            cmd.Parameters.Add(RazonSocialParam)
            Dim CResultadoParam As New SqlParameter("@Cresultado", SqlDbType.VarChar)
            CResultadoParam.Value = 0
            cmd.Parameters.Add(CResultadoParam)

            ' ExecuteReader runs the procedure; any rows it returns are not read.
            cmd.ExecuteReader()
        Catch ex As Exception
            ' Errors are shown and swallowed, so in the import loop one failed save does not stop
            ' the payments after it.
            MsgBox(ex.ToString)
        Finally
            Cierra_Coneccion()
        End Try
    End Function

    ''' <summary>
    ''' Loads pending DTE payments for the client and company into DGVDTE; then, if KeyBuscar holds
    ''' an IdDetalle, it selects that row and scrolls to it.
    ''' </summary>
    Private Sub BuscarPagosDTe()
        Abre_Coneccion(False)
        Dim Comando As String
        Comando = "exec Torverex_VentaPago_BuscarPendiente1 @Cliente,@Empresa"
        Dim da As New SqlClient.SqlDataAdapter(Comando, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        Dim bgen As New BindingSource
        Dim dt As New DataTable
        ' The 500-second timeout lets a slow pending-payment query finish instead of failing at
        ' the default 30 seconds.
        da.SelectCommand.CommandTimeout = 500
        Try
            ' If Fill fails, the error is shown and bgen never gets a data source, so the grid
            ' below is bound to nothing and shows empty.
            da.Fill(dt)
            bgen.DataSource = dt
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        DGVDTE.DataSource = bgen.DataSource
        DGVDTE.Refresh()

        ' The grid is rebound to the BindingSource itself rather than the table, so setting
        ' Position selects the found row; Find returns -1 when no row has that IdDetalle, and the
        ' scroll is then skipped.
        If KeyBuscar <> "" Then
            Dim position As Integer = bgen.Find("IdDetalle", KeyBuscar)
            bgen.Position = position
            DGVDTE.DataSource = bgen
            If position >= 0 Then
                DGVDTE.FirstDisplayedScrollingRowIndex = position
            End If
        End If
    End Sub
    '*******************************************
    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles ButtonSelTodoTeso.Click
    End Sub
    'DESMARCAR TEODA LAS TESOREIAS
    Private Sub ButtomInsertarSelVI_Click(sender As System.Object, e As System.EventArgs) Handles BorrarSeleTesorVI.Click
        ' Clears the SelT mark and sets a white background on every treasury row, undoing the
        ' highlight used for selection.
        Dim I As Integer
        For I = 0 To DGVTesoVI.RowCount - 1
            DGVTesoVI.Item("SelT", I).Value = False
            DGVTesoVI.Rows(I).DefaultCellStyle.BackColor = Color.White
        Next
    End Sub
    '********************************************
    'SELECCIONAR TODAS LAS DTE
    Private Sub Button8_Click(sender As System.Object, e As System.EventArgs) Handles ButtonSelTodDte.Click
        ' Marks every DTE row as selected and highlights it light yellow.
        Dim I As Integer
        For I = 0 To DGVDTE.RowCount - 1
            DGVDTE.Item("SelDTE", I).Value = True
            DGVDTE.Rows(I).DefaultCellStyle.BackColor = Color.LightYellow
        Next
    End Sub
    '********************************************

    Private Sub ButonBuscarDTE_Click(sender As Object, e As EventArgs) Handles ButonBuscarDTE.Click
        ' Reloads the pending list; KeyBuscar, when set, picks the row to show.
        BuscarPagosDTe()
    End Sub

    Private Sub ButonBorrarSelDet_Click(sender As Object, e As EventArgs) Handles ButonBorrarSelDet.Click
        ' Clears the SelDTE mark and the highlight on every DTE row, the reverse of the select-all
        ' button.
        Dim I As Integer
        For I = 0 To DGVDTE.RowCount - 1
            DGVDTE.Item("SelDTE", I).Value = False
            DGVDTE.Rows(I).DefaultCellStyle.BackColor = Color.White
        Next
    End Sub

    ''' <summary>
    ''' Fills the debit combo with the 'VentaInm' accounts for the year of VELTEVIK_Periodo. The
    ''' Nombre column is declared first, so Fill adds the remaining columns, including Cuenta, which
    ''' serves as the value.
    ''' </summary>
    Private Sub Llena_CbCuentaDebeVI()
        Dim dt As New DataTable
        Dim da As SqlClient.SqlDataAdapter
        Dim sql As String
        dt.Columns.Add("Nombre", GetType(System.String))
        Abre_Coneccion(False)
        sql = "exec TORVEREX_mplanCuentasVarias_Buscar @Cliente,@Empresa,@Anio,'VentaInm'"
        da = New SqlClient.SqlDataAdapter(sql, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        ' CDate parses VELTEVIK_Periodo with the current culture and throws if it is not a date.
        da.SelectCommand.Parameters.AddWithValue("@Anio", Year(CDate(VELTEVIK_Periodo)))
        da.Fill(dt)

        ' With no rows the combo keeps its previous list and CuentaVIDebeConDatos is not reset, so
        ' this code only ever sets the flag to True; otherwise the first account is preselected.
        If dt.Rows.Count > 0 Then
            CbCuentaDebeVI.DataSource = dt
            CbCuentaDebeVI.DisplayMember = "Nombre"
            CbCuentaDebeVI.ValueMember = "Cuenta"
            CbCuentaDebeVI.SelectedIndex = 0
            CuentaVIDebeConDatos = True
        End If
        Cierra_Coneccion()
    End Sub
    ''' <summary>
    ''' Same query as the debit version, loaded into a separate DataTable, so the two combos keep
    ''' independent selections.
    ''' </summary>
    Private Sub Llena_CbCuentaHaberVI()
        Dim dt As New DataTable
        Dim da As SqlClient.SqlDataAdapter
        Dim sql As String
        dt.Columns.Add("Nombre", GetType(System.String))

        Abre_Coneccion(False)
        sql = "exec TORVEREX_mplanCuentasVarias_Buscar @Cliente,@Empresa,@Anio,'VentaInm'"
        da = New SqlClient.SqlDataAdapter(sql, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        da.SelectCommand.Parameters.AddWithValue("@Anio", Year(CDate(VELTEVIK_Periodo)))
        da.Fill(dt)

        If dt.Rows.Count > 0 Then
            CbCuentahABERVI.DataSource = dt
            CbCuentahABERVI.DisplayMember = "Nombre"
            CbCuentahABERVI.ValueMember = "Cuenta"
            CbCuentahABERVI.SelectedIndex = 0
            CuentaVIHaberConDatos = True
        End If
        Cierra_Coneccion()
    End Sub
    ''' <summary>
    ''' Fills the DTE debit combo from the 'VentaDTE' group; same shape and empty-result rule as the
    ''' VI combos.
    ''' </summary>
    Private Sub Llena_CbCuentaDebeDTE()
        Dim dt As New DataTable
        Dim da As SqlClient.SqlDataAdapter
        Dim sql As String
        dt.Columns.Add("Nombre", GetType(System.String))

        Abre_Coneccion(False)
        sql = "exec TORVEREX_mplanCuentasVarias_Buscar @Cliente,@Empresa,@Anio,'VentaDTE'"
        da = New SqlClient.SqlDataAdapter(sql, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        da.SelectCommand.Parameters.AddWithValue("@Anio", Year(CDate(VELTEVIK_Periodo)))
        da.Fill(dt)

        If dt.Rows.Count > 0 Then
            CbCuentaDebeDTE.DataSource = dt
            CbCuentaDebeDTE.DisplayMember = "Nombre"
            CbCuentaDebeDTE.ValueMember = "Cuenta"
            CbCuentaDebeDTE.SelectedIndex = 0
            CuentaDTEDebeConDatos = True
        End If
        Cierra_Coneccion()
    End Sub
    ''' <summary>
    ''' Credit counterpart of Llena_CbCuentaDebeDTE, with its own table and the
    ''' CuentaDTEHaberConDatos flag.
    ''' </summary>
    Private Sub Llena_CbCuentaHaberDTE()
        Dim dt As New DataTable
        Dim da As SqlClient.SqlDataAdapter
        Dim sql As String
        dt.Columns.Add("Nombre", GetType(System.String))

        Abre_Coneccion(False)
        sql = "exec TORVEREX_mplanCuentasVarias_Buscar @Cliente,@Empresa,@Anio,'VentaDTE'"
        da = New SqlClient.SqlDataAdapter(sql, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        da.SelectCommand.Parameters.AddWithValue("@Anio", Year(CDate(VELTEVIK_Periodo)))
        da.Fill(dt)

        If dt.Rows.Count > 0 Then
            CbCuentaheberDTE.DataSource = dt
            CbCuentaheberDTE.DisplayMember = "Nombre"
            CbCuentaheberDTE.ValueMember = "Cuenta"
            CbCuentaheberDTE.SelectedIndex = 0
            CuentaDTEHaberConDatos = True
        End If
        Cierra_Coneccion()
    End Sub



End Class
