' Shared helpers run SQL Server commands on the shared Conn, check input text and set number
' formatting for the rest of the application. They store settings, recompute document totals, look
' up prices, due dates, document numbers and branches, export Crystal reports to PDF, and check
' characters and 13-digit identifiers. Most database routines call Abre_Coneccion(False), run one
' or more commands scoped by VELTEVIK_Cliente and VELTEVIK_Empresa, then call Cierra_Coneccion.
' Some return results; others leave them in the shared VELTEVIK_varnum and VELTEVIK_varstr fields,
' which the caller must read before the next such call. Option Compare Text makes every string "="
' here case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Partial Module ModuloConstructor
#Region "Configuracion Regional"
    ''' <summary>
    ''' Leaves the Id of the 'FiniquitoDesdeSistema' setting in VELTEVIK_varnum1, creating the setting
    ''' when none exists. If creation throws, the error is only shown and VELTEVIK_varnum1 keeps whatever
    ''' it held before.
    ''' </summary>
    Public Sub Busca_Finiquito()
        Abre_Coneccion(False)
        Dim command As New SqlCommand
        command.CommandText = String.Format("select Id from remContratoUso where  Cliente =@Cliente and Empresa=@Empresa and Uso='FiniquitoDesdeSistema'")
        ' If(..., "") turns a Nothing client or company into an empty string, because AddWithValue
        ' with Nothing leaves the parameter without a value and SQL Server then rejects the query.
        command.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        command.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        command.Connection = Conn
        Dim dar As SqlDataReader = command.ExecuteReader
        If dar.Read Then
            VELTEVIK_varnum1 = IIf(DBNull.Value.Equals(dar("Id")), 0, dar("Id"))
        Else
            ' The lookup reader must be closed before the stored procedure uses the same
            ' connection, since a connection allows one open reader unless multiple active result
            ' sets are enabled.
            dar.Close()


            Try
                Abre_Coneccion(False)
                Dim gcom As New SqlCommand("TORVEREX_RemConfigContratos_Grabar", Conn)
                gcom.CommandType = CommandType.StoredProcedure

                ' Id 0 is sent together with the output parameter @IdAct, and the new setting's Id
                ' is taken from @IdAct rather than from @Id.
                Dim gparm1 As New SqlParameter("@Id", SqlDbType.BigInt, 10)
                gparm1.Value = 0
                gcom.Parameters.Add(gparm1)

                Dim gparm3 As New SqlParameter("@Cliente", SqlDbType.VarChar, 10)
                gparm3.Value = VELTEVIK_Cliente
                gcom.Parameters.Add(gparm3)

                Dim gparm4 As New SqlParameter("@Empresa", SqlDbType.VarChar, 10)
                gparm4.Value = VELTEVIK_Empresa
                gcom.Parameters.Add(gparm4)

                Dim gparm5 As New SqlParameter("uso", SqlDbType.VarChar, 100)
                gparm5.Value = "FiniquitoDesdeSistema"
                gcom.Parameters.Add(gparm5)

                Dim gparm7 As New SqlParameter("estado", SqlDbType.VarChar, 2)
                gparm7.Value = "Si"
                gcom.Parameters.Add(gparm7)

                Dim gparm10 As New SqlParameter("@IdAct", SqlDbType.BigInt)
                gparm10.Direction = ParameterDirection.Output
                gcom.Parameters.Add(gparm10)

                gcom.ExecuteReader()
                Cierra_Coneccion()
                ' @IdAct is read only after Cierra_Coneccion, so the value comes back through the
                ' parameter object once the command has finished.
                VELTEVIK_varnum1 = gparm10.Value
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End If
        ' Both branches reach this line; in the creation branch the reader is already closed, and
        ' closing it again does nothing.
        dar.Close()
        Cierra_Coneccion()

    End Sub
#End Region
#Region "Consumos"
    ''' <summary>
    ''' Passes vobra, vtipo and vid with the current client and company to
    ''' TORVEREX_compdoccabeza_GrabarCuentas and reads nothing back. Errors are only shown, so
    ''' callers cannot tell whether the procedure ran.
    ''' </summary>
    Public Sub Chequea_Consumo(ByVal vobra As String, ByVal vtipo As String, ByVal vid As Long)
        Try
            Abre_Coneccion(False)
            Dim com As New SqlCommand("TORVEREX_compdoccabeza_GrabarCuentas", Conn)
            com.CommandType = CommandType.StoredProcedure

            Dim param3 As New SqlParameter("@Cliente", SqlDbType.VarChar, 10)
            param3.Value = VELTEVIK_Cliente
            com.Parameters.Add(param3)

            Dim param4 As New SqlParameter("@Empresa", SqlDbType.VarChar, 10)
            param4.Value = VELTEVIK_Empresa
            com.Parameters.Add(param4)

            Dim param5 As New SqlParameter("@Obra", SqlDbType.VarChar, 10)
            param5.Value = vobra
            com.Parameters.Add(param5)

            ' Declared sizes cap what is sent, so a vtipo longer than 20 characters reaches the
            ' procedure cut to 20.
            Dim param6 As New SqlParameter("@Tipo", SqlDbType.VarChar, 20)
            param6.Value = vtipo
            com.Parameters.Add(param6)

            Dim param1 As New SqlParameter("@id", SqlDbType.BigInt)
            param1.Value = vid
            com.Parameters.Add(param1)

            com.ExecuteReader()
            Cierra_Coneccion()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Runs TORVEREX_Documentos_ActualizaAcumulados for one type and id. Only the execution is
    ''' inside Try, and Cierra_Coneccion follows the Catch, so the connection is closed whether or
    ''' not the procedure fails.
    ''' </summary>
    Public Sub reactualizar(ByVal vtipo As String, ByVal vidodetalle As Long)
        Abre_Coneccion(False)
        Dim com As New SqlCommand("TORVEREX_Documentos_ActualizaAcumulados", Conn)
        com.CommandType = CommandType.StoredProcedure

        ' @Tipo is sized 10 here but 20 in Chequea_Consumo, so longer type names are cut to 10
        ' characters for this procedure.
        Dim param3 As New SqlParameter("@Tipo", SqlDbType.VarChar, 10)
        param3.Value = vtipo
        com.Parameters.Add(param3)

        Dim param1 As New SqlParameter("@Id", SqlDbType.BigInt)
        param1.Value = vidodetalle
        com.Parameters.Add(param1)

        Try
            com.ExecuteReader()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


        Cierra_Coneccion()


    End Sub
#End Region

#Region "REPORTES"
    ''' <summary>
    ''' Returns DESTINO when the PDF was written and "" otherwise. REP is ByRef, so after an export
    ''' attempt the caller's report variable is closed and set to Nothing whether the export worked
    ''' or failed.
    ''' </summary>
    Public Function EXPORTARCRYSTAL(ByRef REP As CrystalDecisions.CrystalReports.Engine.ReportDocument, ByVal DESTINO As String) As String
        Dim dt As String = ""
        ' Under VB rules a Nothing DESTINO also equals "". This early return comes before the Try,
        ' so REP is left open and the caller keeps it.
        If DESTINO = "" Then MsgBox("No se especifico ruta para generacion de archivo") : Return dt
        Try
            Dim diskOpts As New CrystalDecisions.Shared.DiskFileDestinationOptions
            diskOpts.DiskFileName = DESTINO
            With REP.ExportOptions
                .DestinationOptions = diskOpts
                .ExportFormatType = CrystalDecisions.Shared.ExportFormatType.PortableDocFormat
                .ExportDestinationType = CrystalDecisions.Shared.ExportDestinationType.DiskFile
            End With
            REP.Export()
            dt = DESTINO
        Catch ex As Exception
            MsgBox("No es posible Exportar")
            MsgBox(ex.Message.ToString)
            dt = ""
        Finally
            If REP IsNot Nothing Then
                REP.Close()
                REP = Nothing
            End If
            ' Setting the function name inside Finally makes the result follow dt on both the
            ' success and the failure path.
            EXPORTARCRYSTAL = dt
        End Try

    End Function
#End Region

#Region "FUNCIONES DE CONSULTAS GENERICAS"
    ''' <summary>
    ''' Consulta is untyped and runs as raw SQL text. On error a message is shown and Nothing is
    ''' returned, so callers must test for Nothing before using the table.
    ''' </summary>
    Public Function TRAERDATOS_GENERICO(ByVal Consulta) As DataTable
        Abre_Coneccion(False)
        Try
            Dim com As New SqlCommand
            com.CommandText = (Consulta)
            com.Connection = Conn
            com.CommandType = CommandType.Text

            Dim da As New SqlDataAdapter(com)
            Dim DTOBJ As New DataTable
            da.Fill(DTOBJ)
            TRAERDATOS_GENERICO = DTOBJ

        Catch ex As Exception
            MsgBox("Error al Obtener Datos: " + ex.Message.ToString)
            TRAERDATOS_GENERICO = Nothing
        End Try
        ' Sits after the Try block, so the connection is closed after both a successful fill and a
        ' failed one.
        Cierra_Coneccion()
    End Function

#End Region
#Region "Valuacion"

    ''' <summary>
    ''' vtipo "Promedio" (any letter case) first refreshes the resource's average price and then
    ''' reads Precio from AUX_RecursosPrecio with an empty Obra. Any other vtipo reads PUnitario for
    ''' budget vidppto. Either way, a zero result falls back to PCostoPromedio.
    ''' </summary>
    Public Function Precio_Recurso(ByVal vidrec As String, ByVal vidppto As Long, ByVal vtipo As String) As Double
        Abre_Coneccion(False)
        If vtipo = "Promedio" Then
            Dim command As New SqlCommand
            command.CommandText = String.Format("exec TORVEREX_Rehace_PrecioRecurso @Cliente,@Empresa,'',@IdRec,'01/01/2050'")
            command.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
            command.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
            command.Parameters.AddWithValue("@IdRec", If(vidrec, ""))
            command.Connection = Conn
            command.ExecuteNonQuery()


            ' A fresh command is used because reusing the old one would add the same three
            ' parameters a second time.
            command = New SqlCommand
            command.CommandText = String.Format("SELECT Precio FROM AUX_RecursosPrecio WHERE Cliente=@Cliente and Empresa=@Empresa and Obra='' and IdRec=@IdRec")
            command.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
            command.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
            command.Parameters.AddWithValue("@IdRec", If(vidrec, ""))
            command.Connection = Conn
            Dim dar As SqlDataReader = command.ExecuteReader
            If dar.Read Then
                Precio_Recurso = IIf(DBNull.Value.Equals(dar("Precio")), 0, dar("Precio"))
            Else
                Precio_Recurso = 0
            End If
            dar.Close()

        Else
            Dim command As New SqlCommand
            command.CommandText = String.Format("exec TORVEREX_obrapresuprec_editar @Cliente,@Empresa,@IdPpto,@IdRec")
            command.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
            command.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
            command.Parameters.AddWithValue("@IdPpto", vidppto)
            command.Parameters.AddWithValue("@IdRec", If(vidrec, ""))
            command.Connection = Conn
            Dim dar As SqlDataReader = command.ExecuteReader
            If dar.Read Then
                Precio_Recurso = IIf(DBNull.Value.Equals(dar("PUnitario")), 0, dar("PUnitario"))
            Else
                Precio_Recurso = 0
            End If
            dar.Close()
        End If

        ' Zero covers a missing row, a NULL and a stored 0 alike. For example, a budget line with
        ' PUnitario NULL gives 0, so the resource's PCostoPromedio is used instead.
        If Precio_Recurso = 0 Then
            Dim command As New SqlCommand
            command.CommandText = String.Format("exec TORVEREX_mrecursos_Editar @Cliente,@Empresa,@IdRec")
            command.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
            command.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
            command.Parameters.AddWithValue("@IdRec", If(vidrec, ""))
            command.Connection = Conn
            Dim dar As SqlDataReader = command.ExecuteReader
            If dar.Read Then
                Precio_Recurso = IIf(DBNull.Value.Equals(dar("PCostoPromedio")), 0, dar("PCostoPromedio"))
            Else
                Precio_Recurso = 0
            End If
            dar.Close()
        End If
        Cierra_Coneccion()
    End Function
#End Region

    ''' <summary>
    ''' If the Calendario option is "No", vfvence is returned at once and the database is not
    ''' touched. Otherwise the base date is vfvence when TipoFVence is "No" or vdias is 0, else
    ''' vfemision plus vdias days. TORVEREX_mcalendario_Ajustar then moves that base date on the
    ''' 'PAGOS' calendar.
    ''' </summary>
    Public Function CALCULA_FVENCE(ByVal vfemision As DateTime, vfdoc As DateTime, vfvence As DateTime, vdias As Long) As DateTime
        If Lee_Opciones("Calendario") = "No" Then Return vfvence
        Dim d As Date
        If Lee_Opciones("TipoFVence") = "No" Then   'Sin calculo 
            d = vfvence
        ElseIf vdias = 0 Then
            d = vfvence
        Else
            ' For example, vdias 30 with TipoFVence not "No" gives a base date of vfemision plus
            ' 30 days, before the calendar adjustment.
            d = DateAdd(DateInterval.Day, vdias, vfemision)
        End If

        Abre_Coneccion(False)
        Dim command As New SqlCommand
        command.CommandText = String.Format("exec TORVEREX_mcalendario_Ajustar @Cliente,@Empresa,'PAGOS',@Fecha")
        command.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        command.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        ' CStr formats the date with the current culture's settings, so the text the procedure
        ' receives depends on that culture.
        command.Parameters.AddWithValue("@Fecha", CStr(d))
        command.Connection = Conn
        Dim dar As SqlDataReader = command.ExecuteReader
        If dar.Read Then
            ' A NULL or missing Fecha keeps the unadjusted date d instead of failing.
            CALCULA_FVENCE = IIf(DBNull.Value.Equals(dar("Fecha")), d, dar("Fecha"))
        Else
            CALCULA_FVENCE = d
        End If
        dar.Close()
        Cierra_Coneccion()
    End Function
#Region "Busquedas en tablas, textos, etc"
    ''' <summary>
    ''' This overload also sends vserie and calls the series-aware procedure. Both overloads return
    ''' the procedure's Resultado text, or "" when it gives no row or a NULL, and both scope the
    ''' search by VELTEVIK_Obra.
    ''' </summary>
    Public Function Busca_NroDoc(ByVal vtipo As String, vnro As Long, vrut As String, vidcabeza As Long, vserie As String) As String
        Abre_Coneccion(False)
        Dim command As New SqlCommand
        command.CommandText = String.Format("exec TORVEREX_compdoccabeza_BuscarNroDocSerie @Cliente,@Empresa,@Obra,@Tipo,@Nro,@Rut,@IdCabeza,@Serie")
        command.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        command.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        command.Parameters.AddWithValue("@Obra", If(VELTEVIK_Obra, ""))
        command.Parameters.AddWithValue("@Tipo", If(vtipo, ""))
        command.Parameters.AddWithValue("@Nro", vnro)
        command.Parameters.AddWithValue("@Rut", If(vrut, ""))
        command.Parameters.AddWithValue("@IdCabeza", vidcabeza)
        command.Parameters.AddWithValue("@Serie", If(vserie, ""))
        command.Connection = Conn
        Dim dar As SqlDataReader = command.ExecuteReader
        If dar.Read Then
            Busca_NroDoc = IIf(DBNull.Value.Equals(dar("Resultado")), "", dar("Resultado"))
        Else
            Busca_NroDoc = ""
        End If
        dar.Close()
        Cierra_Coneccion()

    End Function
    Public Function Busca_NroDoc(ByVal vtipo As String, vnro As Long, vrut As String, vidcabeza As Long) As String
        Abre_Coneccion(False)
        Dim command As New SqlCommand
        command.CommandText = String.Format("exec TORVEREX_compdoccabeza_BuscarNroDoc @Cliente,@Empresa,@Obra,@Tipo,@Nro,@Rut,@IdCabeza")
        command.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        command.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        command.Parameters.AddWithValue("@Obra", If(VELTEVIK_Obra, ""))
        command.Parameters.AddWithValue("@Tipo", If(vtipo, ""))
        command.Parameters.AddWithValue("@Nro", vnro)
        command.Parameters.AddWithValue("@Rut", If(vrut, ""))
        command.Parameters.AddWithValue("@IdCabeza", vidcabeza)
        command.Connection = Conn
        Dim dar As SqlDataReader = command.ExecuteReader
        If dar.Read Then
            Busca_NroDoc = IIf(DBNull.Value.Equals(dar("Resultado")), "", dar("Resultado"))
        Else
            Busca_NroDoc = ""
        End If
        dar.Close()
        Cierra_Coneccion()

    End Function
    ''' <summary>
    ''' Returns the VALOR stored for payment name vfpago among the tipo 13 glosas. A missing row or
    ''' NULL gives 0, and 0 passed as vdias to CALCULA_FVENCE keeps the supplied due date.
    ''' </summary>
    Public Function Dias_FVence(ByVal vfpago As String) As Integer
        Abre_Coneccion(False)
        Dim command As New SqlCommand
        command.CommandText = String.Format("Select VALOR from mglosas where Cliente=@Cliente and Empresa=@Empresa and tipo=13 and Nombre=@Nombre")
        command.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        command.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        command.Parameters.AddWithValue("@Nombre", If(vfpago, ""))
        command.Connection = Conn
        Dim dar As SqlDataReader = command.ExecuteReader
        If dar.Read Then
            Dias_FVence = IIf(DBNull.Value.Equals(dar("Valor")), 0, dar("Valor"))
        Else
            Dias_FVence = 0
        End If
        dar.Close()
        Cierra_Coneccion()

    End Function
    ''' <summary>
    ''' Puts the first branch of vidper in VELTEVIK_varnum2/VELTEVIK_varstr2 and the first contact in
    ''' VELTEVIK_varnum1/VELTEVIK_varstr1, using 0 and "" when absent. Always returns True. With several rows,
    ''' no ORDER BY fixes which one is taken.
    ''' </summary>
    Public Function BUSCA_SUCURSAL(ByVal vidper As Long) As Boolean
        Abre_Coneccion(False)
        Dim command As New SqlCommand
        command.CommandText = String.Format("Select top 1 * from mpersucursales where Cliente=@Cliente and Empresa=@Empresa and IdPer=@IdPer")
        command.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        command.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        command.Parameters.AddWithValue("@IdPer", vidper)
        command.Connection = Conn
        Dim dar As SqlDataReader = command.ExecuteReader
        If dar.Read Then
            VELTEVIK_varnum2 = IIf(DBNull.Value.Equals(dar("Sucursal")), 0, dar("Sucursal"))
            VELTEVIK_varstr2 = IIf(DBNull.Value.Equals(dar("Descripcion")), "", dar("Descripcion"))
        Else
            VELTEVIK_varnum2 = 0
            VELTEVIK_varstr2 = ""
        End If
        dar.Close()

        ' The same command object is reused, so @Cliente, @Empresa and @IdPer stay attached and
        ' only the query text changes.
        command.CommandText = String.Format("Select top 1 * from mpercontactos where Cliente=@Cliente and Empresa=@Empresa and IdPer=@IdPer")
        command.Connection = Conn
        dar = command.ExecuteReader
        If dar.Read Then
            VELTEVIK_varnum1 = IIf(DBNull.Value.Equals(dar("IdContacto")), 0, dar("IdContacto"))
            VELTEVIK_varstr1 = IIf(DBNull.Value.Equals(dar("Contacto")), "", dar("Contacto"))
        Else
            VELTEVIK_varnum1 = 0
            VELTEVIK_varstr1 = ""
        End If
        dar.Close()

        Cierra_Coneccion()
        Return True
    End Function
#End Region

#Region "Grabador de Campos en tablas"
    ''' <summary>
    ''' Writes one column of the CompDocCabeza row with IdCabeza = id. The value always goes as a
    ''' string parameter and SQL Server converts it to the column's type. A conversion or SQL error
    ''' shows a message and returns False. True is returned even when no row matches, because the
    ''' affected-row count is not checked.
    ''' </summary>
    Public Function GRABAR_CAMPO(ByVal campo As String, ByVal variable As String, id As Long) As Boolean

        Try
            ' The column name goes through NombreColumna so it arrives as a bracketed identifier,
            ' e.g. campo "Estado" becomes [Estado]. id is a Long, so only its digits enter the
            ' text.
            Dim u As String = "Update CompDocCabeza Set " + NombreColumna(campo) + "=@Valor where IdCabeza=" & id
            Abre_Coneccion(False)
            Dim command As New SqlCommand
            command.CommandText = String.Format(u)
            command.Parameters.AddWithValue("@Valor", If(variable, ""))
            command.Connection = Conn
            command.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            MsgBox("No es posible Actualizar documento:" + ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Same as GRABAR_CAMPO, but it updates VentaDocCabeza.
    ''' </summary>
    Public Function GRABAR_CAMPOV(ByVal campo As String, ByVal variable As String, id As Long) As Boolean

        Try
            Dim u As String = "Update VentaDocCabeza Set " + NombreColumna(campo) + "=@Valor where IdCabeza=" & id
            Abre_Coneccion(False)
            Dim command As New SqlCommand
            command.CommandText = String.Format(u)
            command.Parameters.AddWithValue("@Valor", If(variable, ""))
            command.Connection = Conn
            command.ExecuteNonQuery()
            Return True

        Catch ex As Exception
            MsgBox("No es posible Actualizar documento:" + ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' QuoteIdentifier wraps the name in square brackets and doubles any closing bracket inside it,
    ''' so "a]b" becomes [a]]b]. The builder needs no connection for this.
    ''' </summary>
    Private Function NombreColumna(ByVal campo As String) As String
        Using cb As New SqlCommandBuilder()
            Return cb.QuoteIdentifier(campo)
        End Using
    End Function
#End Region

#Region "Proveedores"
    Public Function Agregar_Empresa2(ByVal vcliente) As Boolean

        Try
            Dim u As String = "Exec TORVEREX_MPersonas_Agrega_Empresa2 @Cliente"
            Abre_Coneccion(False)
            Dim command As New SqlCommand
            command.CommandText = String.Format(u)
            command.Parameters.AddWithValue("@Cliente", CStr(vcliente))
            command.Connection = Conn
            command.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try
    End Function
#End Region

#Region "REGION APLICACION Y CONFIGURACION REGINAL"

    ''' <summary>
    ''' Gives the application a comma decimal separator and a dot group separator; CDbl, IsNumeric
    ''' and therefore TorverexCDbl parse with whatever culture this leaves. When the decimal
    ''' separator is already a comma, nothing changes, including the group separator.
    ''' </summary>
    Public Sub ConfigRegionApp()
        Dim separadorDecimalApp As String = Application.CurrentCulture.NumberFormat.NumberDecimalSeparator

        If separadorDecimalApp <> "," Then
            'Esta API de configuracion regional no permite
            'insertar en Application.CurrentCulture 
            ' y manipularlo directamente, 
            '  por eso se debe clonar.
            Dim CultureInfoApp As System.Globalization.CultureInfo = Application.CurrentCulture.Clone()
            CultureInfoApp.NumberFormat.NumberDecimalSeparator = ","
            CultureInfoApp.NumberFormat.NumberGroupSeparator = "."

            'Después instanciamos nuevamente Application.CurrentCulture en la instancia en la que guardamos el objeto clonado.
            ' Finalmente, manipularlo a través de la misma.
            Application.CurrentCulture = CultureInfoApp
        End If

    End Sub
    ''' <summary>
    ''' Non-numeric input gives 0. Otherwise the value is round-tripped through the current culture;
    ''' if that fails, the commas are rebuilt as dots and parsed again.
    ''' </summary>
    Function TorverexCDbl(ByVal numero As Object) As Double
        Dim style As Globalization.NumberStyles
        style = Globalization.NumberStyles.AllowDecimalPoint Or Globalization.NumberStyles.AllowLeadingSign


        'Si es Diferente de un numero Retorno "0"
        If Not IsNumeric(numero) Then
            Return 0
        End If


        Dim dblTemp As Double
        Dim txtTemp As String

        'Primero intentamos parsear como el CultureInfo.CurrentCulture
        txtTemp = numero.ToString
        Try
            ' CDbl and CStr use the current culture, so text such as "3,5" under a comma culture
            ' gives 3.5 and is written back as "3,5" for Double.Parse. The style allows no
            ' exponent, so a round trip that yields "1E+20" throws and moves on to the Catch.
            dblTemp = Double.Parse(CStr(CDbl(txtTemp)), style)
        Catch e As Exception

            'Si no lo consigue es que tiene otro formato distinto del actual
            txtTemp = numero.ToString.Replace(".", ",")

            Dim strDouble As String = ""
            Dim flag As Integer = 0

            ' The loop joins the pieces with "." between them: "1,2,3" becomes "1.2.3". Input with
            ' no comma is one piece, misses the early exit and gains a trailing dot, so "7"
            ' becomes "7.".
            For Each c As String In txtTemp.Split(",")
                strDouble = strDouble + c
                flag = flag + 1
                If flag + 1 = txtTemp.Split(",").Length Then
                    strDouble = strDouble + "." + txtTemp.Split(",").GetValue(flag).ToString
                    Exit For
                End If
                strDouble = strDouble + "."
            Next

            dblTemp = Double.Parse(CStr(CDbl(strDouble)), style)

        End Try

        Return dblTemp

    End Function
#End Region

#Region "EXPRESIONES REGULARES"
    ''' <summary>
    ''' Returns False as soon as any listed character appears in cadena, and True otherwise,
    ''' including for an empty cadena. For example, "nota_1" fails because of "_", "a b" fails
    ''' because of the space, and "Nota1" passes. vbTextCompare makes the letter checks ignore case.
    ''' </summary>
    Public Function CARACTERVALIDO(ByVal cadena As String) As Boolean
        'Detecta caracteres especiales no deseados en una cadena
        Dim flag As Boolean = True
        Dim CARACTERES As String

        CARACTERES = " .:<>{}[]^+,;_-/*?¿!$%&/¨Ññ()='áéíóúÁÉÍÓÚ¡"
        ' Conteniene todos los caracteres
        ' ilegales para nom_doc
        Dim l As Integer
        l = Len(CARACTERES)

        For i = 1 To l Step 1
            If InStr(1, cadena, Mid(CARACTERES, i, 1), vbTextCompare) > 0 Then
                flag = False
                Exit For
            End If
        Next i

        CARACTERVALIDO = flag

    End Function
    Function RucSociedadPrivada_extranjeroSinCedula(ByVal ruc As String) As Boolean

        Dim nRuc As Int64 'para verificar que es un numero; 
        Dim sumaCalculo As Integer = 0
        Dim coeficientePrivada() As Integer = {4, 3, 2, 7, 6, 5, 4, 3, 2}
        Dim prmDigit1 As Integer
        Dim prmDigit2 As Integer
        Dim digitoVerificador As Integer
        Dim verificadorRuc As Integer

        ' The input must be exactly 13 characters that parse as a 64-bit integer before any digit
        ' is read.
        If Int64.TryParse(ruc, nRuc) And ruc.Length.Equals(13) Then

            'aplica algoritmo de verificación para valida que el número de ruc sea correcto

            prmDigit1 = Convert.ToInt32(ruc(0) & String.Empty & ruc(1) & String.Empty)
            'el aplica descarta el digito
            prmDigit2 = Convert.ToInt32(ruc(2) & String.Empty)
            ' The check digit is the tenth digit (index 9), and the nine digits before it are
            ' weighted.
            digitoVerificador = Convert.ToInt32(ruc(9) & String.Empty)

            ' Accepts first two digits 01 to 24, a third digit of 9, and "001" as the last three
            ' characters; anything else is not treated as this kind of number.
            If ((prmDigit1 >= 1 And prmDigit1 <= 24) And prmDigit2 = 9 And ruc.Substring(10, 3) = "001") Then
                For i As Integer = 0 To coeficientePrivada.Length - 1
                    sumaCalculo += coeficientePrivada(i) * Convert.ToInt32(ruc(i) & String.Empty)
                Next

                ' The check is 11 minus the weighted sum mod 11, or 0 when the remainder is 0. For
                ' "1790000001001" the sum is 4·1+3·7+2·9 = 43 and 43 mod 11 = 10, so the check is
                ' 1, which matches index 9. A remainder of 1 gives 10, which no single digit can
                ' match.
                verificadorRuc = CInt(IIf(sumaCalculo Mod 11 = 0, 0, 11 - (sumaCalculo Mod 11)))
                Return verificadorRuc = digitoVerificador

            Else
                Return False 'no es ruc de sociedad privada

            End If
        Else
            'No es ruc
            Return False
        End If
    End Function
    ''' <summary>
    ''' Accepts 13 digits with province 01–24, third digit 6 and suffix 0001. The first eight digits
    ''' are weighted 3,2,7,6,5,4,3,2 against the ninth digit.
    ''' </summary>
    Function RucSociedadPublica(ByVal ruc As String) As Boolean
        Dim nRuc As Int64
        Dim sumaCalculo As Integer = 0
        Dim coeficientePublica() As Integer = {3, 2, 7, 6, 5, 4, 3, 2}
        Dim prmDigit1 As Integer
        Dim prmDigit2 As Integer
        Dim digitoVerificador As Integer
        Dim verificadorRuc As Integer


        If Int64.TryParse(ruc, nRuc) And ruc.Length.Equals(13) Then
            prmDigit1 = Convert.ToInt32(ruc(0) & String.Empty & ruc(1) & String.Empty)
            'el aplica descarta el digito
            prmDigit2 = Convert.ToInt32(ruc(2) & String.Empty)
            digitoVerificador = Convert.ToInt32(ruc(8) & String.Empty)

            If (prmDigit1 >= 1 And prmDigit1 <= 24) And prmDigit2 = 6 And ruc.Substring(9, 4) = "0001" Then
                For i As Integer = 0 To coeficientePublica.Length - 1
                    sumaCalculo += coeficientePublica(i) * Convert.ToInt32(ruc(i) & String.Empty)
                Next
                ' For "1760000070001" the sum is 3·1+2·7+7·6 = 59 and 59 mod 11 = 4, so the check
                ' is 7, which matches index 8. A remainder of 1 gives 10 and always fails.
                verificadorRuc = CInt(IIf(sumaCalculo Mod 11 = 0, 0, 11 - (sumaCalculo Mod 11)))
                Return verificadorRuc = digitoVerificador

            Else
                Return False 'No es ruc de sociedad publica
            End If
        Else
            'No es ruc
            Return False
        End If

    End Function

    ''' <summary>
    ''' Has no declared return type, so it returns an Object holding a Boolean. It requires 13
    ''' digits, first two 01 to 24, and a third digit from 1 to 5.
    ''' </summary>
    Function RucPersonaNatural(ByVal ruc As String)
        Dim nRuc As Int64
        Dim prmDigit1 As Integer
        Dim prmDigit2 As Integer

        If Int64.TryParse(ruc, nRuc) And ruc.Length.Equals(13) Then
            prmDigit1 = Convert.ToInt32(ruc(0) & String.Empty & ruc(1) & String.Empty)
            prmDigit2 = Convert.ToInt32(ruc(2) & String.Empty)

            If (prmDigit1 >= 1 And prmDigit1 <= 24) And (prmDigit2 > 0 And prmDigit2 < 6) Then

                ' Or does not short-circuit, so VerificacionCedula runs on the first ten digits
                ' even when the suffix is "001". The result is True if either the suffix is "001"
                ' or that check passes.
                Return ruc.Substring(10, 3) = "001" Or VerificacionCedula(ruc.Substring(0, 10))
            Else
                'No es ruc
                Return False
            End If
        Else
            'No es ruc
            Return False
        End If

    End Function

#End Region

End Module
