' Maps document-type rows into a TipoDoc object and a large set of module-level VELTEVIK_ alias
' and visibility globals, and loads document-type tables for combos and lookups from stored
' procedures. It also holds session-activity checks, DataGridView helpers that replace values or
' hide rows, decimal-parameter lookups, country-keyed culture and tax-id labels, and HTTP calls to
' endpoints under urlbase. Database methods that go through Abre_Coneccion and Cierra_Coneccion
' share the module connection Conn, so each opens it before its query and closes it afterwards.
' The two session methods instead build their own connection from VELTEVIK_ConexionAdm. Option
' Compare Text makes string comparisons with = and Select Case in this file ignore case.
Option Compare Text
Imports System.IO
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.Text

Partial Module ModuloConstructor

    Private Function MarcarActividadSQL() As Boolean
        Dim marcador As Boolean = False
        ' The command gets its own new connection built from VELTEVIK_ConexionAdm, independent of
        ' the shared Conn used by the other database methods here.
        Dim cmd As New SqlClient.SqlCommand("Admin_sesion_guardar", New SqlClient.SqlConnection(VELTEVIK_ConexionAdm))
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        cmd.Parameters.AddWithValue("@Usuario", VELTEVIK_Usuario)
        cmd.Parameters.AddWithValue("@NombreMaquina", Environment.MachineName)
        cmd.Parameters.AddWithValue("@ipHost", "")
        cmd.Parameters.AddWithValue("@PrimeraVez", False)
        Try
            If cmd.Connection.State = ConnectionState.Closed Then cmd.Connection.Open()
            Dim sdrElemento As SqlDataReader
            sdrElemento = cmd.ExecuteReader
            If sdrElemento.Read() Then
                ' The OK value is converted implicitly to Boolean. A DBNull here throws an invalid
                ' cast, which lands in the Catch and yields True.
                marcador = sdrElemento("OK")
            End If
        Catch ex As Exception
            marcador = True
        Finally
            ' Runs on both the success and the error path, so the connection opened above is
            ' released either way.
            If cmd.Connection.State = ConnectionState.Open Then cmd.Connection.Close()
        End Try
        Return marcador
    End Function

    Public Function ConsultaEstadoSQL() As Boolean
        Dim marcador As Boolean = False
        Dim cmd As New SqlClient.SqlCommand("Admin_sesion_EstadoSession", New SqlClient.SqlConnection(VELTEVIK_ConexionAdm))
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        cmd.Parameters.AddWithValue("@Usuario", VELTEVIK_Usuario)
        cmd.Parameters.AddWithValue("@NombreMaquina", Environment.MachineName)
        cmd.Parameters.AddWithValue("@ipHost", "")
        Try
            If cmd.Connection.State = ConnectionState.Closed Then cmd.Connection.Open()
            Dim sdrElemento As SqlDataReader
            sdrElemento = cmd.ExecuteReader
            If sdrElemento.Read() Then
                marcador = sdrElemento("OK")
            End If
        Catch ex As Exception
        Finally
            If cmd.Connection.State = ConnectionState.Open Then cmd.Connection.Close()
        End Try
        Return marcador
    End Function

    ''' <summary>
    ''' Shows FormAcceso modally. Only when that dialog returns OK are both forms closed;
    ''' FormParametros is created but never shown here.
    ''' </summary>
    Public Sub DesplegarLogin()
        Dim frm As New FormAcceso
        Dim form As New FormParametros
        Dim lic As String = VELTEVIK_Cliente
        Dim usr As String = VELTEVIK_Usuario
        If frm.ShowDialog() = DialogResult.OK Then
            frm.Close()
            form.Close()
        End If
    End Sub

    ''' <summary>
    ''' Compares with Object.Equals, which Option Compare Text does not affect, so only String cell
    ''' values with exactly the same characters and case match. For example, with cell values "A",
    ''' "a" and Nothing and Originaltext "A", only the first cell becomes ReplaceText, and an
    ''' Integer 5 never matches "5".
    ''' </summary>
    Public Sub ReplaceCellGridText(ByRef grid As DataGridView, ByVal cell As Integer, _
                                 ByVal Originaltext As String, ByVal ReplaceText As String)

        ' For an empty grid Count is 0, so rows is -1 and the loop body never runs. The new-row
        ' placeholder, if present, is visited but skipped because its value is Nothing.
        Dim rows As Integer = grid.Rows.Count - 1

        For i As Integer = 0 To rows

            If Not IsNothing(grid.Rows(i).Cells(cell).Value) Then
                If grid.Rows(i).Cells(cell).Value.Equals(Originaltext) Then
                    grid.Rows(i).Cells(cell).Value = ReplaceText
                End If
            End If

        Next

    End Sub

    ''' <summary>
    ''' Hides every row whose cell in column cell equals text under the same exact, case-sensitive
    ''' Equals rule. AndAlso skips the Equals call when the value is Nothing. DataGridView will not
    ''' hide the row that holds the current cell, so that row must not be one that matches.
    ''' </summary>
    Public Sub HideRowGrid(ByRef grid As DataGridView, ByVal cell As Integer, ByVal text As String)
        Dim rows As Integer = grid.Rows.Count - 1
        For i As Integer = 0 To rows
            If Not IsNothing(grid.Rows(i).Cells(cell).Value) AndAlso grid.Rows(i).Cells(cell).Value.Equals(text) Then
                grid.Rows(i).Visible = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' Works as the inverse of HideRowGrid: it keeps visible the new-row placeholder and rows whose
    ''' cell equals text, and hides all the others. For example, with values "X", "Y" and "X" and
    ''' text "X", only the "Y" row is hidden. It never sets Visible back to True, so rows hidden
    ''' earlier stay hidden.
    ''' </summary>
    Public Sub ShowRowGrid(ByRef grid As DataGridView, ByVal cell As Integer, ByVal text As String)
        For Each dataGridRow As DataGridViewRow In grid.Rows
            ' Object.Equals treats Nothing as equal only to Nothing, so an empty cell is hidden
            ' whenever text has a value. The empty Then branch leaves matching rows and the new
            ' row untouched.
            If dataGridRow.IsNewRow OrElse Object.Equals(dataGridRow.Cells(cell).Value, text) Then
            Else
                ' Clearing CurrentCell before each hide keeps DataGridView from rejecting the hide
                ' of the row that currently holds focus.
                grid.CurrentCell = Nothing
                grid.Rows(dataGridRow.Index).Visible = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' Runs TORVEREX_DecimalesB for the current client and company on the shared Conn and returns
    ''' the rows as a DataTable, the table NParammBuscar searches. It has no declared return type,
    ''' so it returns Object, and it returns an empty table when there are no rows.
    ''' </summary>
    Public Function NParamDT()
        Dim dtParam As New DataTable
        Abre_Coneccion(False)
        Dim cmdDecimales As New SqlClient.SqlCommand("exec TORVEREX_DecimalesB @cliente, @empresa", Conn)
        ' Prefixing "" turns a Nothing global into an empty string, so the parameter always
        ' carries a value.
        cmdDecimales.Parameters.AddWithValue("@cliente", "" & VELTEVIK_Cliente)
        cmdDecimales.Parameters.AddWithValue("@empresa", "" & VELTEVIK_Empresa)
        Dim da As New SqlClient.SqlDataAdapter(cmdDecimales)
        Dim bs As New BindingSource
        Try
            da.Fill(dtParam)
        Finally
            ' The Finally closes Conn even when Fill throws, and the exception still reaches the
            ' caller.
            Cierra_Coneccion()
        End Try
        bs.DataSource = dtParam
        Return dtParam
    End Function
    ''' <summary>
    ''' Filters the table on its Campo column and returns the first column of the first match as
    ''' text. Select runs outside the Try, so a malformed filter, such as a Campo containing a
    ''' quote, throws to the caller. Only a missing row or a failed conversion falls back to "2",
    ''' which NRetornaDecInfra turns into ".00".
    ''' </summary>
    Public Function NParammBuscar(Campo As String, dsParam As DataTable)
        Dim numero = dsParam.Select("Campo = '" & Campo & "' ")
        Try
            NParammBuscar = numero(0)(0).ToString
        Catch ex As Exception
            NParammBuscar = "2"
        End Try
    End Function

    ''' <summary>
    '''  Busca el Tipo de Documento en la tabla dt, asignado el lector a la referecnia objTipoDoc
    ''' </summary>
    ''' <remarks>Nota: Consultar las variables globales</remarks>
    Public Sub SetATipoDoc(dt As DataTable, TipoDoc As String, ByRef objTipoDoc As TipoDoc)

        ' Every read happens inside one Try, and assignments run in order. If a column is missing
        ' or the filter fails, fields and globals set before that point keep their new values,
        ' later ones keep their old values, and the error is only shown in a MsgBox.
        Try

            Dim marcador() As DataRow
            ' For Peru or Mexico, when VELTEVIK_FORMULARIO is not CONTA, the row is found by
            ' CodigoDoc; every other case uses TipoDoc. For example, Pais "peru" with formulario
            ' "VENTAS" selects by CodigoDoc, because both comparisons here ignore case.
            If (VELTEVIK_Pais.ToUpper.ToString = "PERU" Or VELTEVIK_Pais.ToUpper.ToString = "MEXICO") _
                And VELTEVIK_FORMULARIO <> "CONTA" Then
                ' TipoDoc is placed inside the filter text, so a value containing an apostrophe
                ' makes Select throw, and that error is reported by the Catch below.
                marcador = dt.Select("CodigoDoc = '" + TipoDoc + "'")
            Else
                marcador = dt.Select("TipoDoc = '" + TipoDoc + "'")
            End If

            ' With no match, nothing is assigned, so objTipoDoc and all the globals keep whatever
            ' values they held before.
            If marcador.Length > 0 Then

                ' Only the first matching row is used, even when several rows match. ToString
                ' turns DBNull into an empty string, while a column name that is absent from dt
                ' throws and stops the mapping at that point.
                objTipoDoc.ZNombreDoc = marcador(0)("NombreDoc").ToString
                objTipoDoc.ZTipoDoc = marcador(0)("TipoDoc").ToString
                objTipoDoc.ZCodDoc = marcador(0)("CodigoDoc").ToString
                objTipoDoc.ZGrupoAprobador = marcador(0)("GrupoAprobador").ToString
                objTipoDoc.ZLibro = marcador(0)("Libro").ToString
                objTipoDoc.ZOperacion = marcador(0)("Operacion").ToString
                objTipoDoc.ZOpBodega = marcador(0)("OpBodega").ToString
                objTipoDoc.ZCReferencia = marcador(0)("CReferencia").ToString
                objTipoDoc.ZCDTE = marcador(0)("CDTE").ToString
                objTipoDoc.ZEsGuia = marcador(0)("EsGuia").ToString
                objTipoDoc.ZConRetencion = marcador(0)("ConRetencion").ToString
                objTipoDoc.ZFechaVigencia = marcador(0)("FVigencia").ToString

                objTipoDoc.ZNota1 = marcador(0)("Nota1").ToString
                objTipoDoc.ZNota2 = marcador(0)("Nota2").ToString
                objTipoDoc.ZNota3 = marcador(0)("Nota3").ToString
                objTipoDoc.ZNota4 = marcador(0)("Nota4").ToString

                objTipoDoc.ZOpGasto = marcador(0)("OpGasto").ToString
                objTipoDoc.ZTabla = marcador(0)("Tabla").ToString
                objTipoDoc.ZSolicitaNumero = marcador(0)("SolicitaNumero").ToString
                objTipoDoc.ZSolicitaSerie = marcador(0)("SolicitaSerie").ToString
                objTipoDoc.ZIva = marcador(0)("Iva").ToString
                objTipoDoc.ZEsLiquidacion = marcador(0)("EsLiquidacion").ToString
                objTipoDoc.ZRetIR = marcador(0)("RetIR").ToString
                objTipoDoc.ZRetHon = marcador(0)("RetHon").ToString
                objTipoDoc.ZPais = marcador(0)("Pais").ToString


                'variables globales
                VELTEVIK_Visible_AliasDoc_SumasCab = marcador(0)("Visible_AliasDoc_SumasCab").ToString
                VELTEVIK_Visible_AliasDoc_Anticipo = marcador(0)("Visible_AliasDoc_Anticipo").ToString
                VELTEVIK_Visible_AliasDoc_Descuentos = marcador(0)("Visible_AliasDoc_Descuentos").ToString
                VELTEVIK_Visible_AliasDoc_SubtotCompras = marcador(0)("Visible_AliasDoc_SubtotCompras").ToString
                VELTEVIK_Visible_AliasDoc_Afectos = marcador(0)("Visible_AliasDoc_Afectos").ToString
                VELTEVIK_Visible_AliasDoc_Exento = marcador(0)("Visible_AliasDoc_Exento").ToString

                VELTEVIK_Visible_AliasDoc_Exento2 = marcador(0)("Visible_AliasDoc_Exento2").ToString

                VELTEVIK_Visible_AliasDoc_Especifico = marcador(0)("Visible_AliasDoc_Especifico").ToString

                VELTEVIK_Visible_AliasDoc_Especifico2 = marcador(0)("Visible_AliasDoc_Especifico2").ToString

                VELTEVIK_Visible_AliasDoc_OtrosTributos = marcador(0)("Visible_AliasDoc_OtrosTributos").ToString

                ' The column read here is Visible_AliasDoc_OtrosTributos2, while its alias
                ' counterpart reads AliasDoc_OtrosTributo2. Each name must exist in dt exactly as
                ' spelled.
                VELTEVIK_Visible_AliasDoc_OtrosTributo2 = marcador(0)("Visible_AliasDoc_OtrosTributos2").ToString



                VELTEVIK_Visible_AliasDoc_Texto1 = marcador(0)("Visible_AliasDoc_Texto1").ToString
                VELTEVIK_Visible_AliasDoc_Texto2 = marcador(0)("Visible_AliasDoc_Texto2").ToString
                VELTEVIK_Visible_AliasDoc_Texto3 = marcador(0)("Visible_AliasDoc_Texto3").ToString
                VELTEVIK_Visible_AliasDoc_Texto4 = marcador(0)("Visible_AliasDoc_Texto4").ToString
                VELTEVIK_Visible_AliasDoc_Texto5 = marcador(0)("Visible_AliasDoc_Texto5").ToString
                VELTEVIK_Visible_AliasDoc_Texto6 = marcador(0)("Visible_AliasDoc_Texto6").ToString


                VELTEVIK_Visible_AliasDoc_Fecha1 = marcador(0)("Visible_AliasDoc_Fecha1").ToString
                VELTEVIK_Visible_AliasDoc_Fecha2 = marcador(0)("Visible_AliasDoc_Fecha2").ToString

                VELTEVIK_Visible_AliasDoc_Numerico1 = marcador(0)("Visible_AliasDoc_Numerico1").ToString
                VELTEVIK_Visible_AliasDoc_Numerico2 = marcador(0)("Visible_AliasDoc_Numerico2").ToString
                VELTEVIK_Visible_AliasDoc_Numerico3 = marcador(0)("Visible_AliasDoc_Numerico3").ToString

                VELTEVIK_Visible_AliasDoc_RetIVA = marcador(0)("Visible_AliasDoc_RetIVA").ToString

                ' These two visibility globals take the RetIR and RetHon columns, the same values
                ' copied into ZRetIR and ZRetHon, not dedicated Visible_ columns.
                VELTEVIK_Visible_AliasDoc_RetImpRenta = marcador(0)("RetIR").ToString
                VELTEVIK_Visible_AliasDoc_RetHon = marcador(0)("RetHon").ToString

                VELTEVIK_Visible_Nota1 = marcador(0)("Visible_AliasDoc_Nota1").ToString
                VELTEVIK_Visible_Nota2 = marcador(0)("Visible_AliasDoc_Nota2").ToString
                VELTEVIK_Visible_Nota3 = marcador(0)("Visible_AliasDoc_Nota3").ToString
                VELTEVIK_Visible_Nota4 = marcador(0)("Visible_AliasDoc_Nota4").ToString

                ' The total-IVA visibility global is likewise filled from the IVA column rather
                ' than a Visible_ column.
                VELTEVIK_Visible_AliasDoc_TotalIVA = marcador(0)("IVA").ToString
                VELTEVIK_Visible_AliasDoc_IvaCredito = marcador(0)("Visible_AliasDoc_IvaCredito").ToString
                VELTEVIK_Visible_SubTotalFinal = marcador(0)("Visible_AliasDoc_SubtotalFinal").ToString

                VELTEVIK_AliasDoc_SumasCab = marcador(0)("AliasDoc_SumasCab").ToString

                VELTEVIK_AliasDoc_Anticipo = marcador(0)("AliasDoc_Anticipo").ToString
                VELTEVIK_AliasDoc_Descuentos = marcador(0)("AliasDoc_Descuentos").ToString
                VELTEVIK_AliasDoc_SubtotCompras = marcador(0)("AliasDoc_SubtotCompras").ToString
                VELTEVIK_AliasDoc_Afectos = marcador(0)("AliasDoc_Afectos").ToString
                VELTEVIK_AliasDoc_Exento = marcador(0)("AliasDoc_Exento").ToString

                VELTEVIK_AliasDoc_Exento2 = marcador(0)("AliasDoc_Exento2").ToString
                VELTEVIK_AliasDoc_Especifico = marcador(0)("AliasDoc_Especifico").ToString

                VELTEVIK_AliasDoc_Especifico2 = marcador(0)("AliasDoc_Especifico2").ToString

                VELTEVIK_AliasDoc_OtrosTributos = marcador(0)("AliasDoc_OtrosTributos").ToString
                VELTEVIK_AliasDoc_OtrosTributo2 = marcador(0)("AliasDoc_OtrosTributo2").ToString

                VELTEVIK_AliasDoc_Texto1 = marcador(0)("AliasDoc_Texto1").ToString
                VELTEVIK_AliasDoc_Texto2 = marcador(0)("AliasDoc_Texto2").ToString
                VELTEVIK_AliasDoc_Texto3 = marcador(0)("AliasDoc_Texto3").ToString
                VELTEVIK_AliasDoc_Texto4 = marcador(0)("AliasDoc_Texto4").ToString
                VELTEVIK_AliasDoc_Texto5 = marcador(0)("AliasDoc_Texto5").ToString
                VELTEVIK_AliasDoc_Texto6 = marcador(0)("AliasDoc_Texto6").ToString

                VELTEVIK_AliasDoc_Fecha1 = marcador(0)("AliasDoc_Fecha1").ToString
                VELTEVIK_AliasDoc_Fecha2 = marcador(0)("AliasDoc_Fecha2").ToString

                VELTEVIK_AliasDoc_Numerico1 = marcador(0)("AliasDoc_Numerico1").ToString
                VELTEVIK_AliasDoc_Numerico2 = marcador(0)("AliasDoc_Numerico2").ToString
                VELTEVIK_AliasDoc_Numerico3 = marcador(0)("AliasDoc_Numerico3").ToString



                VELTEVIK_Nota1 = marcador(0)("Nota1").ToString
                VELTEVIK_Nota2 = marcador(0)("Nota2").ToString
                VELTEVIK_Nota3 = marcador(0)("Nota3").ToString
                VELTEVIK_Nota4 = marcador(0)("Nota4").ToString

                VELTEVIK_AliasDoc_RetIVA = marcador(0)("AliasDoc_RetIVA").ToString

                ' The income-tax retention alias is read from AliasDoc_ImpRent, a spelling
                ' different from the global it fills.
                VELTEVIK_AliasDoc_RetImpRenta = marcador(0)("AliasDoc_ImpRent").ToString
                VELTEVIK_AliasDoc_RetHon = marcador(0)("AliasDoc_RetHon").ToString


                VELTEVIK_AliasDoc_TotalIVA = marcador(0)("AliasDoc_TotalIVA").ToString
                VELTEVIK_AliasDoc_IvaCredito = marcador(0)("AliasDoc_IvaCredito").ToString
                VELTEVIK_AliasDoc_SubTotalFinal = marcador(0)("AliasDoc_SubTotalFinal").ToString
                VELTEVIK_EsGuia = marcador(0)("EsGuia").ToString

            End If

        Catch ex As Exception
            ' The error is not rethrown, so a caller cannot tell a failed mapping from a type that
            ' simply had no matching row.
            MsgBox(ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' Replaces the caller's table reference with the table from ParamObtenerDocumentos; ByRef is
    ''' what makes the new table reach the caller. That table is the kind SetATipoDoc searches.
    ''' </summary>
    Public Sub GetAtipoDoc(ByRef Dt As DataTable)

        Dt = ParamObtenerDocumentos()

    End Sub


    ''' <summary>
    ''' Turns a decimal count from "0" to "5" into a format suffix with that many zeros after a
    ''' point. For example, "3" gives ".000" and "0" gives "". Any other input, such as "6" or "",
    ''' comes back unchanged, and the result is returned as Object.
    ''' </summary>
    Public Function NRetornaDecInfra(Numero As String)

        Select Case Numero

            Case "0" : Numero = ""
            Case "1" : Numero = ".0"
            Case "2" : Numero = ".00"
            Case "3" : Numero = ".000"
            Case "4" : Numero = ".0000"
            Case "5" : Numero = ".00000"
        End Select

        Return Numero
    End Function


    '''<summary>
    '''Comentario adicional: Mapea el combo de documento
    '''</summary>
    '''<param name="cbb">Declaracion de C.B.B</param>
    '''<param name="TipoDoc">Tipo de doc string</param>
    Public Sub SetCBBAtipoDoc(ByRef cbb As ComboBox, TipoDoc As TipoDoc)

        Dim newTipoDoc As New TipoDoc

        ' Sends the filter fields of the TipoDoc argument to TORVEREX_Admin_TipoDoc_Buscar on the
        ' shared Conn and binds the resulting table directly as the combo's DataSource.
        Dim dt As New DataTable
        Dim cmd As New SqlCommand
        Abre_Coneccion(False)

        ' Each parameter is retyped to VarChar after AddWithValue. A property left as Nothing
        ' gives a parameter with no value, which SQL Server treats as not supplied, so the
        ' procedure's own default, if any, applies.
        cmd.Parameters.AddWithValue("@Pais", TipoDoc.ZPais).SqlDbType = SqlDbType.VarChar
        cmd.Parameters.AddWithValue("@Libro", TipoDoc.ZLibro).SqlDbType = SqlDbType.VarChar
        cmd.Parameters.AddWithValue("@FiltroLibroPrefijo", TipoDoc.ZFiltroLibroPrefijo).SqlDbType = SqlDbType.VarChar
        cmd.Parameters.AddWithValue("@FiltroLibroSufijo", TipoDoc.ZFiltroLibroSufijo).SqlDbType = SqlDbType.VarChar
        cmd.Parameters.AddWithValue("@Operacion", TipoDoc.ZOperacion).SqlDbType = SqlDbType.VarChar
        cmd.Parameters.AddWithValue("@OpBodega", TipoDoc.ZOpBodega).SqlDbType = SqlDbType.VarChar
        cmd.Parameters.AddWithValue("@Creferencia", TipoDoc.ZCReferencia).SqlDbType = SqlDbType.VarChar
        cmd.Parameters.AddWithValue("@CDTE", TipoDoc.ZCDTE).SqlDbType = SqlDbType.VarChar
        cmd.Parameters.AddWithValue("@EsGuia", TipoDoc.ZEsGuia).SqlDbType = SqlDbType.VarChar
        cmd.Parameters.AddWithValue("@ConRetencion", TipoDoc.ZConRetencion).SqlDbType = SqlDbType.VarChar
        cmd.Parameters.AddWithValue("@OpGasto", TipoDoc.ZOpGasto).SqlDbType = SqlDbType.VarChar
        ' @EsReferencia receives the same ZCReferencia value as @Creferencia.
        cmd.Parameters.AddWithValue("@EsReferencia", TipoDoc.ZCReferencia).SqlDbType = SqlDbType.VarChar
        cmd.Parameters.AddWithValue("@SolicitaNumero", TipoDoc.ZSolicitaNumero).SqlDbType = SqlDbType.VarChar
        cmd.Parameters.AddWithValue("@Iva", TipoDoc.ZIva).SqlDbType = SqlDbType.VarChar
        cmd.Parameters.AddWithValue("@RetIR", TipoDoc.ZRetIR).SqlDbType = SqlDbType.VarChar
        cmd.Parameters.AddWithValue("@Rethon", TipoDoc.ZRetHon).SqlDbType = SqlDbType.VarChar
        cmd.Parameters.AddWithValue("@RetIva", TipoDoc.ZRetIva).SqlDbType = SqlDbType.VarChar
        cmd.Parameters.AddWithValue("@EsLiquidacion", TipoDoc.ZEsLiquidacion).SqlDbType = SqlDbType.VarChar

        cmd.CommandType = CommandType.StoredProcedure
        cmd.Connection = Conn
        cmd.CommandText = "TORVEREX_Admin_TipoDoc_Buscar"


        Dim da As New SqlDataAdapter(cmd)
        Try
            da.Fill(dt)
        Finally
            ' Conn is closed even when Fill throws. In that case the exception propagates and the
            ' combo keeps its previous DataSource.
            Cierra_Coneccion()
        End Try
        cbb.DataSource = dt

    End Sub

    ''' <summary>
    ''' Devuelve una tabla segun filtros en la consulta
    ''' </summary>
    ''' <param name="Pais">Corresponde al parametro pais</param>
    ''' <param name="Tipo">Tipo de documento: F para facturacion y C para compras</param>
    ''' <remarks>Las opciones de Libro para Chile son: C = Compras; P = Facturas de venta con ventanas ppto; lv = Liquidacion o factura de venta sin ventanas ppto; bt = boleta de venta; cv = codigo de venta sin valores</remarks>
    Public Function TipoDoc_Buscar(Pais As String, Tipo As String) As DataTable
        ' Returns the table only when TORVEREX_Admin_TipoDoc_Buscar2 yields at least one row. No
        ' rows, or any error after a MsgBox, returns Nothing, so callers must check for Nothing.
        ' The Finally runs after the Return as well, so Conn is closed on every path.
        Try
            Dim cmd As New SqlCommand
            Dim da As SqlDataAdapter
            Dim dt As New DataTable
            Abre_Coneccion(False)
            cmd.Connection = Conn
            cmd.CommandText = "TORVEREX_Admin_TipoDoc_Buscar2"
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@Pais", Pais).SqlDbType = SqlDbType.VarChar
            cmd.Parameters.AddWithValue("@Tipo", Tipo).SqlDbType = SqlDbType.VarChar
            da = New SqlDataAdapter(cmd)
            da.Fill(dt)
            If dt.Rows.Count > 0 Then
                Return dt
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            Cierra_Coneccion()
        End Try
        Return Nothing
    End Function


    ''' <summary>
    ''' Actualiza el cultureInfo con el valor que se encuentra en el Pais
    ''' </summary>
    ''' <remarks>Nota: Se aconseja utilizar con Global.System.Threading.Thread.CurrentThread.CurrentCulture</remarks>
    Public Sub cultureInfoPais()

        ' Each country check is independent, and only the current thread's culture changes. A
        ' country not listed leaves the culture as it was.
        If VELTEVIK_Pais.ToUpper = "PERU" Then System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("es-PE")
        If VELTEVIK_Pais.ToUpper = "MEXICO" Then System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("es-MX")
        If VELTEVIK_Pais.ToUpper = "ARGENTINA" Then System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("es-AR")
        If VELTEVIK_Pais.ToUpper = "COLOMBIA" Then System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("es-CO")
        If VELTEVIK_Pais.ToUpper = "BRASIL" Then System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("pt-BR")
        If VELTEVIK_Pais.ToUpper = "ECUADOR" Then System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("es-EC")
        If VELTEVIK_Pais.ToUpper = "GUATEMALA" Then System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("es-GT")

        ' CultureInfo.CurrentCulture is the current thread's culture, so for Chile this assignment
        ' keeps the existing culture.
        If VELTEVIK_Pais.ToUpper = "CHILE" Then System.Threading.Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.CurrentCulture


    End Sub
    ''' <summary>
    ''' Devuelve en que pais se utiliza RUC, RFC, o NIT, etc
    ''' </summary>
    ''' <remarks>Nota: No se utiliza</remarks>
    Public Function MensajeRutPais()
        ' Returns the tax-id label for the current country. Any country not listed yields an empty
        ' string, and the Mexico label starts with a tab.
        Dim Retorno As String = ""
        If VELTEVIK_Pais.ToUpper = "PERU" Then Retorno = "RUC"
        If VELTEVIK_Pais.ToUpper = "MEXICO" Then Retorno = vbTab & "RFC"
        If VELTEVIK_Pais.ToUpper = "ARGENTINA" Then Retorno = "CUIT"
        If VELTEVIK_Pais.ToUpper = "COLOMBIA" Then Retorno = "NIT"
        If VELTEVIK_Pais.ToUpper = "BRASIL" Then Retorno = "CNPJ"
        If VELTEVIK_Pais.ToUpper = "ECUADOR" Then Retorno = "RUC"
        If VELTEVIK_Pais.ToUpper = "GUATEMALA" Then Retorno = "RTU"
        If VELTEVIK_Pais.ToUpper = "CHILE" Then Retorno = "RUT"
        Return Retorno
    End Function

    ''' <summary>
    ''' comprueba que existe conexion a internet
    ''' </summary>
    ''' <remarks>Nota: No se utiliza</remarks>
    Public Function testEndpoint() As String
        Dim xResponse As String = ""
        Dim name As String = My.Application.Info.ProductName.ToString
        Dim vx As String = Mid(My.Application.Info.Version.ToString, 1, Len(My.Application.Info.Version.ToString) - 2)
        Dim acceso As String = name & ":" & vx
        ' Encoding.Default depends on the machine's code page, so non-ASCII characters in the
        ' product name may encode differently from one machine to another.
        acceso = Convert.ToBase64String(System.Text.Encoding.Default.GetBytes(acceso))
        Try
            Dim request As System.Net.WebRequest = System.Net.WebRequest.Create(urlbase & "/Login/Semilla")
            request.Method = "POST"
            request.ContentLength = 0
            request.Headers.Add("Authorization", "Basic " & acceso)

            Using response As System.Net.WebResponse = request.GetResponse
                Dim dataStream As System.IO.Stream = response.GetResponseStream
                Using reader As New System.IO.StreamReader(dataStream, System.Text.Encoding.GetEncoding("utf-8"))
                    xResponse = reader.ReadToEnd()
                End Using
            End Using
        Catch ex As Exception
            ' Failures come back as text rather than an exception, so callers can tell success
            ' from failure only by the content of the returned string.
            xResponse = "Servidor Remoto No Disponible: " & ex.Message.ToString
        Finally

        End Try
        Return xResponse
    End Function
    ''' <summary>
    ''' obtiene el token
    ''' </summary>
    ''' <remarks>Nota: No se utiliza</remarks>
    Public Function ObtenToken(cliente As String, usuario As String, pass As String) As String
        ' Trims, uppercases and encrypts the client, user and password with Encriptar, sends them
        ' as key1, key2 and key3 in a JSON body to /Login/Token, and returns the response text.
        ' Because of the uppercasing, the password is effectively case-insensitive, and any error
        ' returns an empty string.
        Dim xResponse As String = ""
        Dim lic As String = Encriptar(cliente.Trim.ToUpper)
        Dim usr As String = Encriptar(usuario.Trim.ToUpper)
        Dim pwd As String = Encriptar(pass.Trim.ToUpper)

        Dim acceso = lic & ":" & usr

        Dim contentJSON = ""
        Dim keyJson = "YOUR_API_KEY"
        Dim vetJson = "YOUR_API_SECRET"
        Dim compara As New Dictionary(Of String, Object)
        compara.Add("key1", lic)
        compara.Add("key2", usr)
        compara.Add("key3", pwd)
        contentJSON = Newtonsoft.Json.JsonConvert.SerializeObject(compara, Newtonsoft.Json.Formatting.Indented)
        Dim byteData As Byte() = System.Text.Encoding.UTF8.GetBytes(contentJSON)
        ' The Basic credential is the two literals above joined by a colon, then Base64-encoded.
        Dim acceso2 = keyJson & ":" & vetJson
        acceso2 = Convert.ToBase64String(System.Text.Encoding.Default.GetBytes(acceso2))

        Try
            Dim request As System.Net.WebRequest = System.Net.WebRequest.Create(urlbase & "/Login/Token")
            request.ContentType = "application/json"
            request.Method = "POST"
            request.Headers.Add("Authorization", "Basic " & acceso2)

            ' The request stream must be fully written and closed before GetResponse is called,
            ' which the Using block ensures.
            Using streamWriter = New StreamWriter(request.GetRequestStream)
                streamWriter.Write(contentJSON)
                streamWriter.Flush()
                streamWriter.Close()
            End Using
            Using response As System.Net.WebResponse = request.GetResponse
                Dim dataStream As System.IO.Stream = response.GetResponseStream
                Using reader As New System.IO.StreamReader(dataStream, System.Text.Encoding.GetEncoding("utf-8"))
                    xResponse = reader.ReadToEnd()
                End Using
            End Using
        Catch ex As Exception
            xResponse = ""
        Finally
        End Try
        Return xResponse
    End Function
    ''' <summary>
    ''' devuelve los accesos asignados al token
    ''' </summary>
    ''' <remarks>Nota: No se utiliza</remarks>
    Public Function ObtenAcceso(Token As String) As String
        ' Sends the token as a Bearer header on an empty POST to /Login/GetAccesos and returns the
        ' response body. On error it returns the same "Servidor Remoto No Disponible" text as
        ' testEndpoint.
        Dim xResponse As String = ""
        Dim acceso As String = ""
        acceso = Convert.ToBase64String(System.Text.Encoding.Default.GetBytes(Token))

        Try
            Dim request As System.Net.WebRequest = System.Net.WebRequest.Create(urlbase & "/Login/GetAccesos")
            request.Method = "POST"
            request.ContentLength = 0
            request.Headers.Add("Authorization", "Bearer " & Token)

            Using response As System.Net.WebResponse = request.GetResponse
                Dim dataStream As System.IO.Stream = response.GetResponseStream
                Using reader As New System.IO.StreamReader(dataStream, System.Text.Encoding.GetEncoding("utf-8"))
                    xResponse = reader.ReadToEnd()
                End Using
            End Using
        Catch ex As Exception
            xResponse = "Servidor Remoto No Disponible: " & ex.Message.ToString
        Finally

        End Try
        Return xResponse
    End Function

    ''' <summary>
    ''' ecripta y desencripta los caracteres especiales
    ''' </summary>
    ''' <remarks>Sirve para rutear a los servidores activos (encriptado)</remarks>
    Public Function Encriptar(ByVal message As [String])
        ' Encrypts with TripleDES in ECB mode, with no IV, using the UTF-16 bytes of Key3Des as
        ' the key; the setter only accepts 16 or 24 bytes, that is 8 or 12 characters. The message
        ' is also taken as UTF-16 and padded to 8-byte blocks, so the same input always gives the
        ' same Base64 output. For example, "ABC" is 6 bytes, padded to 8, and encoded as 12 Base64
        ' characters.
        Dim CLAVE_3DES = Key3Des
        Dim TripleDes As New TripleDESCryptoServiceProvider
        'Asignamos la llave
        TripleDes.Key = UnicodeEncoding.Unicode.GetBytes(CLAVE_3DES)
        TripleDes.Mode = CipherMode.ECB
        Dim encryptor As ICryptoTransform = TripleDes.CreateEncryptor
        Dim buffer() As Byte = UnicodeEncoding.Unicode.GetBytes(message)
        Encriptar = Convert.ToBase64String(encryptor.TransformFinalBlock(buffer, 0, buffer.Length))
    End Function


End Module
