' Looks up names, codes and settings, and records document approvals, by running SQL Server stored
' procedures and a few inline queries. Every routine follows the same path: Abre_Coneccion
' prepares the shared Conn, a SqlCommand is bound to it, the first row or an output parameter is
' read, and Cierra_Coneccion runs before the result is used. Many lookups are scoped by the module
' values VELTEVIK_Cliente and VELTEVIK_Empresa, so those must be set first. A missing row or a
' null column gives an empty string or zero instead of an error. Option Compare Text makes every
' string comparison here ignore case.
Option Compare Text
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports Infragistics.Win.UltraWinGrid
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Module ModuloConstructor

    ''' <summary>
    ''' Loads the settings of one document type into the module-level VELTEVIK_ values, where other
    ''' code reads them after this call returns.
    ''' </summary>
    Public Sub LlenaVariables_TipoDoc(ByVal TipoDoc As String)

        Dim dtDocumento As New DataTable
        Dim dtAdapdtDocumento As SqlDataAdapter

        Abre_Coneccion(False)

        Dim cmd As New SqlCommand
        ' String.Format has no placeholders here, so the text passes through unchanged; @TipoDoc
        ' is bound as a real parameter below.
        cmd.CommandText = String.Format("exec TORVEREX_Admin_TipoDoc_Editar @TipoDoc")
        ' If(TipoDoc, "") replaces Nothing with an empty string, because a parameter whose value
        ' is Nothing is not sent and the procedure call would fail.
        cmd.Parameters.AddWithValue("@TipoDoc", If(TipoDoc, ""))
        ' CommandTimeout is in seconds, so 15000 allows about 4 hours 10 minutes before the call
        ' gives up; the other commands here use the same value.
        cmd.CommandTimeout = 15000
        cmd.Connection = Conn

        dtAdapdtDocumento = New SqlDataAdapter(cmd)
        ' When no row comes back, every VELTEVIK_ value keeps whatever an earlier document type left in
        ' it. Each column must be non-null, because converting DBNull to String throws.
        If dtAdapdtDocumento.Fill(dtDocumento) > 0 Then
            ' These assignments convert implicitly from Object to each variable's type, so a
            ' column whose type does not fit the variable fails at run time.
            VELTEVIK_NombreDoc = dtDocumento.Rows(0).Item("NombreDoc")
            VELTEVIK_TipoDoc = dtDocumento.Rows(0).Item("TipoDoc")
            VELTEVIK_CodigoDoc = dtDocumento.Rows(0).Item("CodigoDoc")
            VELTEVIK_GrupoAprobador = dtDocumento.Rows(0).Item("GrupoAprobador")
            VELTEVIK_Libro = dtDocumento.Rows(0).Item("Libro")
            VELTEVIK_Operacion = dtDocumento.Rows(0).Item("Operacion")
            VELTEVIK_OpBodega = dtDocumento.Rows(0).Item("OpBodega")
            VELTEVIK_CReferencia = dtDocumento.Rows(0).Item("Creferencia")
            VELTEVIK_CDTE = dtDocumento.Rows(0).Item("CDTE")
            VELTEVIK_EsGuia = dtDocumento.Rows(0).Item("EsGuia")
            VELTEVIK_ConRetencion = dtDocumento.Rows(0).Item("ConRetencion")
            VELTEVIK_FVigencia = dtDocumento.Rows(0).Item("FVigencia")
            VELTEVIK_Nota1 = dtDocumento.Rows(0).Item("Nota1")
            VELTEVIK_Nota2 = dtDocumento.Rows(0).Item("Nota2")
            VELTEVIK_Nota3 = dtDocumento.Rows(0).Item("Nota3")
            VELTEVIK_Nota4 = dtDocumento.Rows(0).Item("Nota4")
            VELTEVIK_OpGasto = dtDocumento.Rows(0).Item("OpGasto")
            VELTEVIK_Tabla = dtDocumento.Rows(0).Item("Tabla")
            VELTEVIK_SolicitaNumero = dtDocumento.Rows(0).Item("SolicitaNumero")
            VELTEVIK_Iva = dtDocumento.Rows(0).Item("Iva")
            VELTEVIK_EsLiquidacion = dtDocumento.Rows(0).Item("EsLiquidacion")

        End If

        Cierra_Coneccion()

    End Sub

    ''' <summary>
    ''' Returns the whole first result of the document-type procedure, or Nothing when it has no
    ''' rows, so callers must test for Nothing before using Rows.
    ''' </summary>
    Public Function Lee_TipoDoc(ByVal vTipoDoc As String) As DataTable

        Dim dt As New DataTable
        Dim da As SqlDataAdapter

        Abre_Coneccion(False)

        Dim cmd As New SqlCommand
        cmd.CommandText = String.Format("exec TORVEREX_Admin_TipoDoc_Editar @TipoDoc")
        cmd.Parameters.AddWithValue("@TipoDoc", If(vTipoDoc, ""))
        cmd.CommandTimeout = 15000
        cmd.Connection = Conn
        da = New SqlDataAdapter(cmd)
        ' The row count is taken before closing, so the connection is released on both the empty
        ' and the non-empty return.
        Dim hayFilas As Boolean = da.Fill(dt) > 0
        Cierra_Coneccion()
        If hayFilas Then
            Return dt
        Else
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' Returns one column of the document type's first row as text, chosen by name in var. An empty
    ''' var or no matching row returns "" without reading any column.
    ''' </summary>
    Public Function Lee_TipoDoc(vtipodoc As String, ByVal var As String) As String

        Abre_Coneccion(False)

        Dim cmd As New SqlCommand
        cmd.CommandText = String.Format("exec TORVEREX_Admin_TipoDoc_Editar @TipoDoc")
        cmd.Parameters.AddWithValue("@TipoDoc", If(vtipodoc, ""))
        cmd.CommandTimeout = 15000
        cmd.Connection = Conn
        Dim dr As SqlDataReader = cmd.ExecuteReader

        If dr.Read Then
            If var <> "" Then
                ' IIf evaluates both branches, so dr.Item(var) is always read; a name that is not
                ' in the result throws. A non-string value is converted on assignment, so a stored
                ' 19 comes back as "19".
                Lee_TipoDoc = IIf(DBNull.Value.Equals(dr.Item(var)), "", dr.Item(var))
            Else
                Lee_TipoDoc = ""
            End If
        Else
            Lee_TipoDoc = ""
        End If

        dr.Close()

        Cierra_Coneccion()

    End Function

    ''' <summary>
    ''' Works like Lee_TipoDoc with a column name, but finds the document type by code and book
    ''' through a second procedure.
    ''' </summary>
    Public Function Lee_TipoDocNRO(vLibro As String, vcodigo As String, ByVal var As String) As String

        Abre_Coneccion(False)

        Dim cmd As New SqlCommand
        ' The procedure receives the code first and the book second, which is the reverse of this
        ' method's argument order.
        cmd.CommandText = String.Format("exec TORVEREX_admin_TipoDoc_Editar1 @Codigo,@Libro")
        cmd.Parameters.AddWithValue("@Codigo", If(vcodigo, ""))
        cmd.Parameters.AddWithValue("@Libro", If(vLibro, ""))
        cmd.CommandTimeout = 15000
        cmd.Connection = Conn
        Dim dr As SqlDataReader = cmd.ExecuteReader

        If dr.Read Then
            If var <> "" Then
                Lee_TipoDocNRO = IIf(DBNull.Value.Equals(dr.Item(var)), "", dr.Item(var))
            Else
                Lee_TipoDocNRO = ""
            End If
        Else
            Lee_TipoDocNRO = ""
        End If

        dr.Close()

        Cierra_Coneccion()

    End Function

    ''' <summary>
    ''' Sends an approval state change for one document header, and notifies when the procedure
    ''' reports the document as finally approved; the notice text is empty.
    ''' </summary>
    Public Sub Cambia_Estado_CabezaForm1(ByVal cliente As String, ByVal empresa As String, ByVal Obra As String, ByVal vartipo As String, ByVal varnumero As Long, ByVal varestado As String, ByVal vartipo1 As String, ByVal NumDocObra As String)
        Try

            Abre_Coneccion(False)

            Dim comm As New SqlCommand("TORVEREX_documentos_ApruebaCabeza", Conn)
            comm.CommandType = CommandType.StoredProcedure

            ' A VarChar size caps how many characters are sent, so a client or company code longer
            ' than 10 is cut to its first 10.
            Dim param0 As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            param0.Value = cliente
            comm.Parameters.Add(param0)

            Dim param1 As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            param1.Value = empresa
            comm.Parameters.Add(param1)

            Dim param2 As New SqlParameter("@Tipo", SqlDbType.VarChar, 20)
            param2.Value = vartipo
            comm.Parameters.Add(param2)

            Dim param3 As New SqlParameter("@Numero", SqlDbType.BigInt)
            param3.Value = varnumero
            comm.Parameters.Add(param3)

            Dim param4 As New SqlParameter("@Estado", SqlDbType.VarChar, 20)
            param4.Value = varestado
            comm.Parameters.Add(param4)

            Dim param5 As New SqlParameter("@Tipo1", SqlDbType.VarChar, 20)
            param5.Value = vartipo1
            comm.Parameters.Add(param5)

            ' @EstadoFinal is output-only; the procedure fills it with the document's resulting
            ' state.
            Dim param6 As New SqlParameter("@EstadoFinal", SqlDbType.VarChar, 20)
            param6.Direction = ParameterDirection.Output
            comm.Parameters.Add(param6)

            ' ExecuteReader is used although no rows are read; with a reader, output parameters
            ' are filled only once the results are finished, which is why param6 is read after
            ' Cierra_Coneccion.
            comm.ExecuteReader()

            Cierra_Coneccion()

            ' Under Option Compare Text, "APROBADO" also matches. The type is first converted by
            ' convertirtipodoc before it is passed to NotificarAprobacion.
            If param6.Value = "Aprobado" Then
                Dim tipo As String = convertirtipodoc(vartipo1)
                NotificarAprobacion(cliente, empresa, Obra, tipo, NumDocObra, "", varnumero)
            End If

        Catch ex As Exception
            ' The whole exception text, stack trace included, is shown, and the connection is
            ' closed so the next routine can reopen it.
            MsgBox(ex.ToString)
            Cierra_Coneccion()
        End Try

    End Sub

    ''' <summary>
    ''' Same as Cambia_Estado_CabezaForm1, except that vartexto is passed on to NotificarAprobacion
    ''' as the notice text.
    ''' </summary>
    Public Sub Cambia_Estado_CabezaForm2(ByVal cliente As String, ByVal empresa As String, ByVal Obra As String, ByVal vartipo As String, ByVal varnumero As Long, ByVal varestado As String, ByVal vartipo1 As String, ByVal NumDocObra As String, vartexto As String)
        Try

            Abre_Coneccion(False)

            Dim comm As New SqlCommand("TORVEREX_documentos_ApruebaCabeza", Conn)
            comm.CommandType = CommandType.StoredProcedure

            Dim param0 As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            param0.Value = cliente
            comm.Parameters.Add(param0)

            Dim param1 As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            param1.Value = empresa
            comm.Parameters.Add(param1)

            Dim param2 As New SqlParameter("@Tipo", SqlDbType.VarChar, 20)
            param2.Value = vartipo
            comm.Parameters.Add(param2)

            Dim param3 As New SqlParameter("@Numero", SqlDbType.BigInt)
            param3.Value = varnumero
            comm.Parameters.Add(param3)

            Dim param4 As New SqlParameter("@Estado", SqlDbType.VarChar, 20)
            param4.Value = varestado
            comm.Parameters.Add(param4)

            Dim param5 As New SqlParameter("@Tipo1", SqlDbType.VarChar, 20)
            param5.Value = vartipo1
            comm.Parameters.Add(param5)

            Dim param6 As New SqlParameter("@EstadoFinal", SqlDbType.VarChar, 20)
            param6.Direction = ParameterDirection.Output
            comm.Parameters.Add(param6)

            comm.ExecuteReader()

            Cierra_Coneccion()

            If param6.Value = "Aprobado" Then
                Dim tipo As String = convertirtipodoc(vartipo1)
                NotificarAprobacion(cliente, empresa, Obra, tipo, NumDocObra, vartexto, varnumero)
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
            Cierra_Coneccion()
        End Try

    End Sub

    ''' <summary>
    ''' Has no declared return type, so it returns Object: aEstadoAprobado(1) when any approval row
    ''' exists for the current client, company, work and type, otherwise aEstadoAprobado(2).
    ''' </summary>
    Public Function Llena_EstadoAprobado(varobra As String, ByVal vartipo As String)

        Abre_Coneccion(False)

        Dim cmd As New SqlCommand
        cmd.CommandText = String.Format("exec TORVEREX_maprobaciones_editar @Cliente,@Empresa,@Obra,@Tipo")
        cmd.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        cmd.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        cmd.Parameters.AddWithValue("@Obra", If(varobra, ""))
        cmd.Parameters.AddWithValue("@Tipo", If(vartipo, ""))
        cmd.CommandTimeout = 15000
        cmd.Connection = Conn
        Dim dr As SqlDataReader = cmd.ExecuteReader

        ' Only the presence of a row decides the result; none of its columns are read.
        If dr.Read Then
            Llena_EstadoAprobado = aEstadoAprobado(1)
        Else
            Llena_EstadoAprobado = aEstadoAprobado(2)
        End If

        dr.Close()

        Cierra_Coneccion()

    End Function

    ''' <summary>
    ''' Asks TORVEREX_CONTROL_ELIMINA for a two-character verdict on deleting the item with this
    ''' type and key, using the current client, company and VELTEVIK_Fecha.
    ''' </summary>
    Public Function Control_Eliminacion(tipo As String, clave As String) As String

        Dim vartipo As String = tipo
        Dim varclave As String = clave
        ' "No" is the default, so when the call throws, the caller still gets "No" after the
        ' message box.
        Dim varresultado As String = "No"

        Try
            Abre_Coneccion(False)

            Dim comm As New SqlCommand("TORVEREX_CONTROL_ELIMINA", Conn)
            comm.CommandType = CommandType.StoredProcedure

            Dim param0 As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            param0.Value = VELTEVIK_Cliente
            comm.Parameters.Add(param0)

            Dim param1 As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            param1.Value = VELTEVIK_Empresa
            comm.Parameters.Add(param1)

            Dim param2 As New SqlParameter("@Tipo", SqlDbType.VarChar, 20)
            param2.Value = vartipo
            comm.Parameters.Add(param2)

            Dim param3 As New SqlParameter("@Clave", SqlDbType.VarChar, 20)
            param3.Value = varclave
            comm.Parameters.Add(param3)

            ' The date is sent as a VarChar of at most 10 characters, so VELTEVIK_Fecha must
            ' already be text in the form the procedure expects.
            Dim param4 As New SqlParameter("@Fecha", SqlDbType.VarChar, 10)
            param4.Value = VELTEVIK_Fecha
            comm.Parameters.Add(param4)

            Dim param5 As New SqlParameter("@Resultado", SqlDbType.VarChar, 2)
            param5.Direction = ParameterDirection.Output
            comm.Parameters.Add(param5)

            comm.ExecuteReader()

            Cierra_Coneccion()
            ' The output value is read after closing, for the same reader reason as in
            ' Cambia_Estado_CabezaForm1.
            varresultado = param5.Value

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        Return varresultado

    End Function

    ''' <summary>
    ''' Returns the NombreArea of one area in a budget, or "" when it is missing or null.
    ''' </summary>
    Public Function Nombre_de_Area(ByVal wppto As Long, ByVal wcodigo As String) As String

        Abre_Coneccion(False)

        Dim cmd As New SqlCommand
        ' wppto is a Long joined into the SQL text, so only digits and a minus sign can appear;
        ' with wppto = 125 the text becomes "exec TORVEREX_obrapresuparea_Editar1 125,@Codigo".
        cmd.CommandText = String.Format("exec TORVEREX_obrapresuparea_Editar1 " & wppto & ",@Codigo")
        cmd.Parameters.AddWithValue("@Codigo", If(wcodigo, ""))
        cmd.CommandTimeout = 15000
        cmd.Connection = Conn

        Dim dr As SqlDataReader = cmd.ExecuteReader

        If dr.Read Then
            Nombre_de_Area = IIf(DBNull.Value.Equals(dr.Item("NombreArea")), "", dr.Item("NombreArea"))
        Else
            Nombre_de_Area = ""
        End If
        dr.Close()

        Cierra_Coneccion()

    End Function

    ''' <summary>
    ''' Returns the Partida code for a budget and detail id; both numbers go into the SQL text as
    ''' digits, for example "exec ... 125,40".
    ''' </summary>
    Public Function BuscaCodigo_Partida(ByVal wppto As Long, ByVal wcodigo As Long) As String

        Abre_Coneccion(False)

        Dim cmd As New SqlCommand
        cmd.CommandText = String.Format("exec TORVEREX_obrapresupDet_BuscaCodPar " & wppto & "," & wcodigo)
        cmd.CommandTimeout = 15000
        cmd.Connection = Conn

        Dim dr As SqlDataReader = cmd.ExecuteReader

        If dr.Read Then
            BuscaCodigo_Partida = IIf(DBNull.Value.Equals(dr.Item("Partida")), "", dr.Item("Partida"))
        Else
            BuscaCodigo_Partida = ""
        End If
        dr.Close()

        Cierra_Coneccion()

    End Function

    ''' <summary>
    ''' Returns the IdRec for a budget and analysis id, or "" when there is none.
    ''' </summary>
    Public Function BuscaCodigo_Recurso(ByVal wppto As Long, ByVal wcodigo As Long) As String

        Abre_Coneccion(False)

        Dim cmd As New SqlCommand
        cmd.CommandText = String.Format("exec TORVEREX_obrapresupAnalisis_BuscaIdRec " & wppto & "," & wcodigo)
        cmd.CommandTimeout = 15000
        cmd.Connection = Conn

        Dim dr As SqlDataReader = cmd.ExecuteReader

        If dr.Read Then
            BuscaCodigo_Recurso = IIf(DBNull.Value.Equals(dr.Item("IdRec")), "", dr.Item("IdRec"))
        Else
            BuscaCodigo_Recurso = ""
        End If
        dr.Close()

        Cierra_Coneccion()

    End Function

    ''' <summary>
    ''' Returns the work code of a document, found by document number with a query that depends on
    ''' the document type. A type can be given either as its aTipoDocAprobadores entry or as the
    ''' literal label.
    ''' </summary>
    Public Function BUSCA_OBRA(ByVal vtipodoc As String, ByVal vnrodoc As Long) As String

        Abre_Coneccion(False)

        Dim cmd As New SqlCommand
        ' When the type matches neither branch, CommandText stays empty and ExecuteReader throws
        ' because no command text was set.
        If vtipodoc = aTipoDocAprobadores(17) Or vtipodoc = "S.Recursos" Then
            cmd.CommandText = String.Format("Select Obra from compsrcabeza where IdSCabeza= " & vnrodoc)
        ElseIf vtipodoc = aTipoDocAprobadores(11) Or vtipodoc = "Estado de Pago" Then
            ' Estado de Pago headers do not hold the work themselves; it comes from the linked
            ' EPAdminCabeza row through IdEPAdmin.
            cmd.CommandText = String.Format("Select Obra from EPCabeza a inner join EPAdminCabeza b on a.IdEPAdmin=b.IdEPAdmin where IdEPCabeza= " & vnrodoc)
        End If

        cmd.CommandTimeout = 15000
        cmd.Connection = Conn

        Dim dr As SqlDataReader = cmd.ExecuteReader

        If dr.Read Then
            BUSCA_OBRA = IIf(DBNull.Value.Equals(dr.Item("Obra")), "", dr.Item("Obra"))
        Else
            BUSCA_OBRA = ""
        End If
        dr.Close()

        Cierra_Coneccion()

    End Function

    ''' <summary>
    ''' Returns the Descripcion of one budget line, or "" when the line is missing or null.
    ''' </summary>
    Public Function Nombre_de_Partida(ByVal widppto As Long, ByVal widdet As Long) As String

        Abre_Coneccion(False)

        Dim cmd As New SqlCommand
        cmd.CommandText = String.Format("exec TORVEREX_obrapresupdet_Editar " & widppto & "," & widdet)
        cmd.CommandTimeout = 15000
        cmd.Connection = Conn

        Dim dr As SqlDataReader = cmd.ExecuteReader

        If dr.Read Then
            Nombre_de_Partida = IIf(DBNull.Value.Equals(dr.Item("Descripcion")), "", dr.Item("Descripcion"))
        Else
            Nombre_de_Partida = ""
        End If
        dr.Close()

        Cierra_Coneccion()

    End Function

    ''' <summary>
    ''' Nombre_de_Recurso, Busca_Unidad and Verifica_TipoRecurso call the same resource procedure
    ''' and differ only in the column they return.
    ''' </summary>
    Public Function Nombre_de_Recurso(ByVal widrec As String) As String

        Abre_Coneccion(False)

        Dim cmd As New SqlCommand
        cmd.CommandText = String.Format("exec TORVEREX_mrecursos_Editar @Cliente,@Empresa,@IdRec")
        cmd.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        cmd.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        cmd.Parameters.AddWithValue("@IdRec", If(widrec, ""))
        cmd.CommandTimeout = 15000
        cmd.Connection = Conn

        Dim dr As SqlDataReader = cmd.ExecuteReader

        If dr.Read Then
            ' Returns the resource's Nombre, or "" when the resource is not found for the current
            ' client and company.
            Nombre_de_Recurso = IIf(DBNull.Value.Equals(dr.Item("Nombre")), "", dr.Item("Nombre"))
        Else
            Nombre_de_Recurso = ""
        End If
        dr.Close()

        Cierra_Coneccion()

    End Function

    Public Function Busca_Unidad(ByVal widrec As String) As String

        Abre_Coneccion(False)

        Dim cmd As New SqlCommand
        cmd.CommandText = String.Format("exec TORVEREX_mrecursos_Editar @Cliente,@Empresa,@IdRec")
        cmd.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        cmd.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        cmd.Parameters.AddWithValue("@IdRec", If(widrec, ""))
        cmd.CommandTimeout = 15000
        cmd.Connection = Conn

        Dim dr As SqlDataReader = cmd.ExecuteReader

        If dr.Read Then
            ' Returns the resource's Unidad.
            Busca_Unidad = IIf(DBNull.Value.Equals(dr.Item("Unidad")), "", dr.Item("Unidad"))
        Else
            Busca_Unidad = ""
        End If
        dr.Close()

        Cierra_Coneccion()

    End Function

    ''' <summary>
    ''' Returns a person's Nombre by numeric id; the id goes into the SQL text, and the fourth
    ''' argument is always the literal ''.
    ''' </summary>
    Public Function Nombre_de_Persona(ByVal widper As Long) As String

        Abre_Coneccion(False)

        Dim cmd As New SqlCommand
        cmd.CommandText = String.Format("exec TORVEREX_mpersonas_Editar @Cliente,@Empresa," & widper & ",''")
        cmd.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        cmd.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        cmd.CommandTimeout = 15000
        cmd.Connection = Conn

        Dim dr As SqlDataReader = cmd.ExecuteReader

        If dr.Read Then
            Nombre_de_Persona = IIf(DBNull.Value.Equals(dr.Item("Nombre")), "", dr.Item("Nombre"))
        Else
            Nombre_de_Persona = ""
        End If
        dr.Close()

        Cierra_Coneccion()

    End Function

    ''' <summary>
    ''' Returns the Comentario of one analysis row of a budget line, scoped by client and company.
    ''' </summary>
    Public Function Notas_de_Recurso(ByVal widppto As Long, ByVal wpartida As String, ByVal widanalisis As String) As String

        Abre_Coneccion(False)

        Dim cmd As New SqlCommand
        cmd.CommandText = String.Format("exec TORVEREX_obrapresupanalisis_Editar1 @Cliente,@Empresa," & widppto & ",@Partida,@IdAnalisis")
        cmd.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        cmd.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        cmd.Parameters.AddWithValue("@Partida", If(wpartida, ""))
        cmd.Parameters.AddWithValue("@IdAnalisis", If(widanalisis, ""))
        cmd.CommandTimeout = 15000
        cmd.Connection = Conn

        Dim dr As SqlDataReader = cmd.ExecuteReader

        If dr.Read Then
            Notas_de_Recurso = IIf(DBNull.Value.Equals(dr.Item("Comentario")), "", dr.Item("Comentario"))
        Else
            Notas_de_Recurso = ""
        End If
        dr.Close()

        Cierra_Coneccion()

    End Function

    ''' <summary>
    ''' Returns the NombreObra of a work for the current client and company, or "" when it is not
    ''' found.
    ''' </summary>
    Public Function Nombre_de_Obra(ByVal wobra As String) As String

        Abre_Coneccion(False)

        Dim cmd As New SqlCommand
        cmd.CommandText = String.Format("exec TORVEREX_mobras_Editar @Cliente,@Empresa,@Obra")
        cmd.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        cmd.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        cmd.Parameters.AddWithValue("@Obra", If(wobra, ""))
        cmd.CommandTimeout = 15000
        cmd.Connection = Conn

        Dim dr As SqlDataReader = cmd.ExecuteReader

        If dr.Read Then
            Nombre_de_Obra = IIf(DBNull.Value.Equals(dr.Item("NombreObra")), "", dr.Item("NombreObra"))
        Else
            Nombre_de_Obra = ""
        End If
        dr.Close()

        Cierra_Coneccion()

    End Function

    ''' <summary>
    ''' Reads the same work record as Nombre_de_Obra, but returns its IdPptoTrabajo. A missing work
    ''' or a null value both give 0, so callers cannot tell the two apart.
    ''' </summary>
    Public Function Busca_Ppto_de_Obra(ByVal wobra As String) As Long

        Abre_Coneccion(False)

        Dim cmd As New SqlCommand
        cmd.CommandText = String.Format("exec TORVEREX_mobras_Editar @Cliente,@Empresa,@Obra")
        cmd.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        cmd.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        cmd.Parameters.AddWithValue("@Obra", If(wobra, ""))
        cmd.CommandTimeout = 15000
        cmd.Connection = Conn

        Dim dr As SqlDataReader = cmd.ExecuteReader

        If dr.Read Then
            ' IIf returns Object, and the assignment converts it to Long, so a stored numeric id
            ' comes back as that number.
            Busca_Ppto_de_Obra = IIf(DBNull.Value.Equals(dr.Item("IdPptoTrabajo")), 0, dr.Item("IdPptoTrabajo"))
        Else
            Busca_Ppto_de_Obra = 0
        End If
        dr.Close()

        Cierra_Coneccion()

    End Function

    ''' <summary>
    ''' Returns the resource's TipoCosto, or "" when it is not found.
    ''' </summary>
    Public Function Verifica_TipoRecurso(ByVal widrec As String) As String

        Abre_Coneccion(False)

        Dim cmd As New SqlCommand
        cmd.CommandText = String.Format("exec TORVEREX_mrecursos_Editar @Cliente,@Empresa,@IdRec")
        cmd.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        cmd.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        cmd.Parameters.AddWithValue("@IdRec", If(widrec, ""))
        cmd.CommandTimeout = 15000
        cmd.Connection = Conn

        Dim dr As SqlDataReader = cmd.ExecuteReader

        If dr.Read Then
            Verifica_TipoRecurso = IIf(DBNull.Value.Equals(dr.Item("TipoCosto")), "", dr.Item("TipoCosto"))
        Else
            Verifica_TipoRecurso = ""
        End If
        dr.Close()

        Cierra_Coneccion()

    End Function

    ''' <summary>
    ''' Asks the server to recalculate a whole budget and shows a completion message; any failure is
    ''' shown in a message box instead of being thrown.
    ''' </summary>
    Public Sub Recalcula_Presupuesto(ByVal wppto As Long)

        Try

            Abre_Coneccion(False)

            Dim cmd As New SqlCommand
            cmd.CommandText = String.Format("exec TORVEREX_RecalculoPpto @Cliente,@Empresa," & wppto)
            cmd.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
            cmd.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
            cmd.CommandTimeout = 15000
            cmd.Connection = Conn

            ' ExecuteNonQuery is used because only the procedure's side effects matter; nothing is
            ' read back.
            cmd.ExecuteNonQuery()

            Cierra_Coneccion()

            ' The completion message appears only after the procedure returns and the connection
            ' is closed.
            MsgBox("Proceso Terminado.")

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

End Module
