' Reads settings from SQL Server stored procedures and either copies a row's columns into
' module-level VELTEVIK_ fields or returns one named column as a string or a table. Each routine
' opens the shared connection Conn through Abre_Coneccion(False) or Abre_Coneccion_ADM, runs a
' SqlCommand on it, reads only the first row, and closes it with Cierra_Coneccion. The client and
' company keys come from VELTEVIK_Cliente, VELTEVIK_Empresa or VELTEVIK_VarEmpresa, so those
' fields must be set before these calls. Null columns become empty strings, or 0 for numeric
' amounts. Option Compare Text makes string comparisons such as var <> "" case-insensitive.
Option Compare Text

Imports System.Data.SqlTypes
Imports System.Data.SqlClient

Partial Module ModuloConstructor
    '-----------------------------------------------------------------------
    '            Datos de la matriz
    '-----------------------------------------------------------------------
#Region "Variables para capturar los datos de la Pais "
#End Region
#Region "Variables para guardar los datos de la opcion regional"
#End Region
#Region "Variables para otras opciones"
#End Region

#Region "calculo cabecera doc compra"
#End Region

#Region "alias"

#End Region


    ''' <summary>
    ''' Loads the row for pais over the ADM connection and copies country, currency, language,
    ''' company-name and alias columns into VELTEVIK_ fields. If no row matches, every field keeps
    ''' its previous value. Any error is shown in a message box instead of being raised to the
    ''' caller.
    ''' </summary>
    Sub Lee_OpcionesRegionales(ByVal pais As String)


        Dim Cmdx As SqlCommand
        Dim Drx As SqlDataReader
        Dim bandera() As Byte = Nothing


        Try

            Abre_Coneccion_ADM()
            Cmdx = New SqlCommand
            Cmdx.CommandText = String.Format("exec" & " TORVEREX_MPais_Buscar @pais")
            ' If(pais, "") turns a Nothing argument into an empty string, so the parameter always
            ' carries a string value.
            Cmdx.Parameters.AddWithValue("@pais", If(pais, ""))
            ' CommandTimeout is in seconds, so 15000 allows about 4.2 hours (15000 / 3600) before
            ' the call times out.
            Cmdx.CommandTimeout = 15000
            Cmdx.Connection = Conn

            Drx = Cmdx.ExecuteReader

            ' Only the first row is read; any further rows returned for the country are ignored.
            If Drx.Read Then

                Dim t As Type
                t = Drx("Bandera").GetType()

                '--------- Pais
                VELTEVIK_CodPais = IIf(DBNull.Value.Equals(Drx("CodPais")), "", Drx("CodPais"))
                '-------- nombre niveles
                VELTEVIK_NombreNivel1 = IIf(DBNull.Value.Equals(Drx("NombreNivel1")), "", Drx("NombreNivel1"))
                VELTEVIK_NombreNivel2 = IIf(DBNull.Value.Equals(Drx("NombreNivel2")), "", Drx("NombreNivel2"))
                VELTEVIK_NombreNivel3 = IIf(DBNull.Value.Equals(Drx("NombreNivel3")), "", Drx("NombreNivel3"))
                VELTEVIK_NombreNivel4 = IIf(DBNull.Value.Equals(Drx("NombreNivel4")), "", Drx("NombreNivel4"))
                ' IIf evaluates both branches, so Drx(column) is read even when the value is null;
                ' that read just returns DBNull.Value.
                VELTEVIK_CantidadNiveles = IIf(DBNull.Value.Equals(Drx("CantidadNiveles")), "", Drx("CantidadNiveles"))
                '-----------------
                VELTEVIK_NombreID = IIf(DBNull.Value.Equals(Drx("NombreID")), "", Drx("NombreID"))
                VELTEVIK_CodAreaPais = IIf(DBNull.Value.Equals(Drx("CodAreaPais")), "", Drx("CodAreaPais"))
                ' Unlike the text fields, a null currency-decimals value defaults to "0", so the
                ' field still holds a number of decimals.
                VELTEVIK_DecimalesMoneda = IIf(DBNull.Value.Equals(Drx("DecimalesMoneda")), "0", Drx("DecimalesMoneda"))
                VELTEVIK_NombreMoneda = IIf(DBNull.Value.Equals(Drx("NombreMoneda")), "", Drx("NombreMoneda"))
                VELTEVIK_SignoMoneda = IIf(DBNull.Value.Equals(Drx("SignoMoneda")), "", Drx("SignoMoneda"))
                VELTEVIK_Continente = IIf(DBNull.Value.Equals(Drx("continente")), "", Drx("continente"))
                VELTEVIK_SiglaInternet = IIf(DBNull.Value.Equals(Drx("SiglaInternet")), "", Drx("SiglaInternet"))
                VELTEVIK_SistemaNum = IIf(DBNull.Value.Equals(Drx("SistemaNum")), "", Drx("SistemaNum"))
                VELTEVIK_Idioma = IIf(DBNull.Value.Equals(Drx("Idioma")), "", Drx("Idioma"))
                ' A null flag leaves VELTEVIK_Bandera as Nothing, not as an empty array.
                VELTEVIK_Bandera = IIf(DBNull.Value.Equals(Drx("Bandera")), bandera, Drx("Bandera"))

                '------- Datos de la empresa
                VELTEVIK_NombreIdPersona = IIf(DBNull.Value.Equals(Drx("NombreIDPersona")), "", Drx("NombreIDPersona"))
                VELTEVIK_NombreLegal = IIf(DBNull.Value.Equals(Drx("NombreLegal")), "", Drx("NombreLegal"))
                VELTEVIK_NombreComercial = IIf(DBNull.Value.Equals(Drx("Nombrecomercial")), "", Drx("Nombrecomercial"))

                '------ otras opciones
                VELTEVIK_Alias_Sueldo = IIf(DBNull.Value.Equals(Drx("Alias_sueldo")), "", Drx("Alias_sueldo"))
                VELTEVIK_Alias_Impuesto = IIf(DBNull.Value.Equals(Drx("Alias_Impuesto")), "", Drx("Alias_Impuesto"))
                VELTEVIK_IVACredito = IIf(DBNull.Value.Equals(Drx("iva_credito")), "", Drx("iva_credito"))
                VELTEVIK_Presupuesto = IIf(DBNull.Value.Equals(Drx("Areas_Presupuesto")), "", Drx("Areas_Presupuesto"))
                ' The null test and the read use differently cased column names. SqlDataReader
                ' name lookup falls back to a case-insensitive match, so both reach the same
                ' column, and the same holds for the alias_finiquito read below.
                VELTEVIK_AliasBodega = IIf(DBNull.Value.Equals(Drx("Alias_Bodega")), "", Drx("Alias_bodega"))
                ' alias generacion de pago  
                VELTEVIK_AliasFiniquito = IIf(DBNull.Value.Equals(Drx("Alias_finiquito")), "", Drx("alias_finiquito"))
                VELTEVIK_AliasLiquidacion = IIf(DBNull.Value.Equals(Drx("Alias_liquidacion")), "", Drx("Alias_liquidacion"))
                VELTEVIK_Alias_IVA = IIf(DBNull.Value.Equals(Drx("Alias_IVA")), "", Drx("Alias_IVA"))
                VELTEVIK_Alias_Nomina = IIf(DBNull.Value.Equals(Drx("Alias_Nomina")), "", Drx("Alias_Nomina"))
                VELTEVIK_Alias_CodAFP = IIf(DBNull.Value.Equals(Drx("Alias_CodAFP")), "", Drx("Alias_CodAFP"))
                VELTEVIK_Alias_Licencia = IIf(DBNull.Value.Equals(Drx("Alias_Licencias")), "", Drx("Alias_Licencias"))
                VELTEVIK_Alias_Cartola = IIf(DBNull.Value.Equals(Drx("Alias_Cartola")), "", Drx("Alias_Cartola"))
                VELTEVIK_Alias_Estado_Pago = IIf(DBNull.Value.Equals(Drx("Alias_Estado_Pago")), "", Drx("Alias_Estado_Pago"))

            End If


        Catch ex As Exception
            ' The Catch swallows the exception after showing its message, so execution continues
            ' to Cierra_Coneccion.
            MsgBox(ex.Message)
        End Try

        ' Because the Catch swallows every exception, this close runs after both a successful read
        ' and a failed one.
        Cierra_Coneccion()
    End Sub

    ''' <summary>
    ''' Has the server compute the purchase document header totals and stores them in the VELTEVIK_
    ''' totals fields.
    ''' </summary>
    Public Function CalculoCabeceraDocCompra(ByVal TipoCalculo As Integer, ByVal wiva As Decimal, ByVal SumasCab As Decimal, ByVal Anticipo As Decimal, ByVal Descuentos As Decimal, ByVal Afectos As Decimal, ByVal Exento As Decimal, ByVal Exento2 As Decimal, ByVal Especifico As Decimal, ByVal Especifico2 As Decimal, ByVal TotalIVA As Decimal, ByVal CredIVA As Decimal, ByVal RetIVA As Decimal, ByVal ImpRent As Decimal, ByVal OtrosTributos As Decimal, ByVal OtrosTributos2 As Decimal, Optional ByVal TipoDoc As String = "", Optional ByVal Total As Decimal = 0) As Decimal


        Dim Cmdx As New SqlCommand
        Dim Drx As SqlDataReader = Nothing

        Abre_Coneccion(False)
        Try

        'MontoNeto, RetIVA,RetIR,ImpRent,MontoBase,TipoCalculo,MontoCalculado,MontoIVA,APagar
        Cmdx.CommandText = String.Format("TORVEREX_CalculaMontosDocCompraM" & " '" & TipoCalculo & "','" & Replace(wiva, ",", ".") & "','" & Replace(SumasCab, ",", ".") & "', " &
        "'" & Replace(Anticipo, ",", ".") & "', '" & Replace(Descuentos, ",", ".") & "', " &
        "'" & Replace(Afectos, ",", ".") & "', '" & Replace(Exento, ",", ".") & "', " &
        "'" & Replace(Exento2, ",", ".") & "', '" & Replace(Especifico, ",", ".") & "', " &
        "'" & Replace(Especifico2, ",", ".") & "', '" & Replace(TotalIVA, ",", ".") & "', " &
        "'" & Replace(CredIVA, ",", ".") & "', '" & Replace(RetIVA, ",", ".") & "', " &
        "'" & Replace(ImpRent, ",", ".") & "', '" & Replace(OtrosTributos, ",", ".") & "', " &
        "'" & Replace(OtrosTributos2, ",", ".") & "',@tipodoc,@cliente,@empresa,'" & Replace(Total, ",", ".") & "'")
        ' Only the three text keys are passed as parameters; every amount is embedded as a quoted
        ' literal. Replace first converts each Decimal to text in the current culture and then
        ' swaps a decimal comma for a dot, so 1234.5 formatted as "1234,5" becomes '1234.5'. The
        ' text has no "exec" keyword, and SQL Server accepts a bare procedure call as the first
        ' statement of a batch.
        Cmdx.Parameters.AddWithValue("@tipodoc", If(TipoDoc, ""))
        Cmdx.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        Cmdx.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))

        Cmdx.Connection = Conn

        ' No CommandTimeout is set here, so this call uses the SqlCommand default of 30 seconds,
        ' unlike the 15000 used elsewhere.
        Drx = Cmdx.ExecuteReader
        ' With no row returned, every VELTEVIK_ total keeps its value from the previous call.
        If Drx.Read Then
            Try
                ' MontoCalculado is stored as returned. The fields below are converted to Double
                ' and formatted with "N2": two decimals plus group separators in the current
                ' culture, so 1234.5 becomes "1,234.50" under en-US.
                VELTEVIK_MontoCalculo_DocCompra = IIf(DBNull.Value.Equals(Drx("MontoCalculado")), 0, Drx("MontoCalculado"))
                VELTEVIK_RetIVA = CDbl(IIf(DBNull.Value.Equals(Drx("RetIVA")), 0, Drx("RetIVA"))).ToString("N2")                       'MontoNeto, RetIVA,RetIR,ImpRent,MontoBase
                VELTEVIK_RetIR = CDbl(IIf(DBNull.Value.Equals(Drx("RetIR")), 0, Drx("RetIR"))).ToString("N2")
                VELTEVIK_ImpRent = CDbl(IIf(DBNull.Value.Equals(Drx("ImpRent")), 0, Drx("ImpRent"))).ToString("N2")
                VELTEVIK_MontoBase = CDbl(IIf(DBNull.Value.Equals(Drx("MontoBase")), 0, Drx("MontoBase"))).ToString("N2")
                VELTEVIK_MontoIVA = CDbl(IIf(DBNull.Value.Equals(Drx("MontoIVA")), 0, Drx("MontoIVA"))).ToString("N2")
                VELTEVIK_MontoNeto = CDbl(IIf(DBNull.Value.Equals(Drx("MontoNeto")), 0, Drx("MontoNeto"))).ToString("N2")
                VELTEVIK_APagar = CDbl(IIf(DBNull.Value.Equals(Drx("APagar")), 0, Drx("APagar"))).ToString("N2")
            Catch ex As Exception
                ' The Catch resets only five totals. MontoIVA, MontoNeto and APagar keep whatever
                ' value they held, which may be a value already set in this call's Try.
                VELTEVIK_MontoCalculo_DocCompra = 0
                VELTEVIK_RetIVA = 0
                VELTEVIK_RetIR = 0
                VELTEVIK_ImpRent = 0
                VELTEVIK_MontoBase = 0
            End Try
        End If
        Finally
            ' Runs even when ExecuteReader throws. Drx stays Nothing in that case, so the check
            ' avoids closing a reader that was never created.
            If Drx IsNot Nothing Then Drx.Close()
            Cierra_Coneccion()
        End Try
        ' The results come back only through the VELTEVIK_ fields; a Decimal caller reads this Nothing
        ' as 0.
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns the column named var from the options row for the current client and company. The
    ''' result is "" when var is empty, no row exists, or the value is null. There is no Try here,
    ''' so any exception, such as an unknown column name, propagates to the caller.
    ''' </summary>
    Public Function Lee_Opciones(ByVal var As String) As String
        Abre_Coneccion(False)
        Dim Cmdx As SqlCommand
        Dim Drx As SqlDataReader

        Cmdx = New SqlCommand

        Cmdx.CommandText = String.Format("exec" & " TORVEREX_opciones_Editar @cliente,@empresa")
        Cmdx.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        Cmdx.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))

        Cmdx.CommandTimeout = 15000
        Cmdx.Connection = Conn

        Drx = Cmdx.ExecuteReader

        If Drx.Read Then

            ' Testing var first means an empty name never reaches the reader indexer, which would
            ' throw for a column it cannot find.
            If var <> "" Then
                Lee_Opciones = IIf(DBNull.Value.Equals(Drx(var)), "", Drx(var))


            Else
                Lee_Opciones = ""

            End If
        Else

            Lee_Opciones = ""

        End If
        Drx.Close()

        Cierra_Coneccion()

    End Function

    ''' <summary>
    ''' Same read-one-column pattern as Lee_Opciones. Each call reruns the procedure, so reading
    ''' several columns costs one database round trip per column.
    ''' </summary>
    Public Function Lee_Opciones2(ByVal var As String) As String
        Abre_Coneccion(False)
        Dim Cmdx As SqlCommand
        Dim Drx As SqlDataReader

        Cmdx = New SqlCommand

        Cmdx.CommandText = String.Format("exec" & " TORVEREX_opciones_Editar @cliente,@empresa")
        Cmdx.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        ' Unlike Lee_Opciones, this keys the options row on VELTEVIK_VarEmpresa instead of VELTEVIK_Empresa.
        Cmdx.Parameters.AddWithValue("@empresa", If(VELTEVIK_VarEmpresa, ""))

        Cmdx.CommandTimeout = 15000
        Cmdx.Connection = Conn

        Drx = Cmdx.ExecuteReader

        If Drx.Read Then

            If var <> "" Then
                Lee_Opciones2 = IIf(DBNull.Value.Equals(Drx(var)), "", Drx(var))
            Else
                Lee_Opciones2 = ""
            End If
        Else
            Lee_Opciones2 = ""
        End If
        Drx.Close()

        Cierra_Coneccion()

    End Function

    ''' <summary>
    ''' Runs the procedure named by sp over the ADM connection, passing only the client key, and
    ''' returns the column var from its first row as a string. The name in sp is spliced directly
    ''' into the command text.
    ''' </summary>
    Public Function Lee_OpcionesADM(ByVal sp As String, ByVal var As String) As String
        Abre_Coneccion_ADM()
        Dim Cmdx As SqlCommand
        Dim Drx As SqlDataReader

        Cmdx = New SqlCommand

        Cmdx.CommandText = String.Format("exec" & " " & sp & " @cliente")
        Cmdx.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))

        Cmdx.CommandTimeout = 15000
        Cmdx.Connection = Conn

        Drx = Cmdx.ExecuteReader

        If Drx.Read Then

            If var <> "" Then
                Lee_OpcionesADM = IIf(DBNull.Value.Equals(Drx(var)), "", Drx(var))
            Else
                Lee_OpcionesADM = ""
            End If
        Else
            Lee_OpcionesADM = ""
        End If
        Drx.Close()
        Cierra_Coneccion()
    End Function

    ''' <summary>
    ''' Runs the procedure sp over the ADM connection with one parameter and returns all rows as a
    ''' DataTable. When no rows come back it returns Nothing rather than an empty table, so callers
    ''' must test for Nothing.
    ''' </summary>
    Public Function Lee_OpcionesADM_DT(ByVal sp As String, ByVal param As String) As DataTable
        Dim Cmdx As SqlCommand
        Dim DAdapter As SqlDataAdapter
        Dim dt As DataTable
        dt = New DataTable
        Cmdx = New SqlCommand
        Abre_Coneccion_ADM()
        Cmdx.CommandText = String.Format("exec" & " " & sp & " @param")
        Cmdx.Parameters.AddWithValue("@param", If(param, ""))
        Cmdx.CommandTimeout = 15000
        Cmdx.Connection = Conn
        DAdapter = New SqlDataAdapter(Cmdx)
        Try
            ' Fill returns the number of rows added to dt. The connection is already open, so the
            ' adapter uses it as is, and the Finally closes it before either Return completes.
            If DAdapter.Fill(dt) > 0 Then
                Return dt
            Else
                Return Nothing
            End If
        Finally
            Cierra_Coneccion()
        End Try

    End Function


    ''' <summary>
    ''' Reads the column var from the row for obra under the current client and company. It returns
    ''' "" for an empty var, a missing row or a null value, following the same pattern as
    ''' Lee_Opciones.
    ''' </summary>
    Public Function Lee_Obras(ByVal obra As String, ByVal var As String) As String
        Abre_Coneccion(False)
        Dim Cmdx As SqlCommand
        Dim Drx As SqlDataReader

        Cmdx = New SqlCommand

        Cmdx.CommandText = String.Format("exec" & " TORVEREX_mobraspiefirma_Editar @cliente,@empresa,@obra")
        Cmdx.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        Cmdx.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        Cmdx.Parameters.AddWithValue("@obra", If(obra, ""))
        Cmdx.CommandTimeout = 15000
        Cmdx.Connection = Conn

        Drx = Cmdx.ExecuteReader

        If Drx.Read Then
            If var <> "" Then
                Lee_Obras = IIf(DBNull.Value.Equals(Drx(var)), "", Drx(var))
            Else
                Lee_Obras = ""
            End If
        Else
            Lee_Obras = ""
        End If
        Drx.Close()
        Cierra_Coneccion()
    End Function

End Module
