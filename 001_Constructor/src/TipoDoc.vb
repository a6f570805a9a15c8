' Reads document-type settings from SQL Server, either as DataTables or as one record copied into
' the Z fields. Every method follows the same steps: open the shared connection Conn, build a
' command with no timeout, let a SqlDataAdapter fill a new DataTable, and close the connection in
' a Finally block. The Z fields hold database values only after LlenaVariablesZ has found a row.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Public Class TipoDoc
    ''' <summary>
    ''' Z fields hold one document-type row as strings; LlenaVariablesZ sets ZCodDoc through
    ''' ZSolicitaSerie, while the name, note, table, country and filter fields are set by no method
    ''' here.
    ''' </summary>
    Public ZOpBodega As String
    Public ZOpGasto As String
    Public ZCReferencia As String
    Public ZCDTE As String
    Public ZEsGuia As String
    Public ZConRetencion As String
    Public ZOperacion As String
    Public ZLibro As String
    Public ZSolicitaNumero As String
    Public ZCodDoc As String
    Public ZIva As String
    Public ZRetIR As String
    Public ZRetIva As String
    Public ZRetHon As String
    Public ZSolicitaSerie As String
    Public ZNombreDoc As String
    Public ZTipoDoc As String
    Public ZGrupoAprobador As String
    Public ZFechaVigencia As String
    Public ZNota1 As String
    Public ZNota2 As String
    Public ZNota3 As String
    Public ZNota4 As String

    Public ZTabla As String

    Public ZEsLiquidacion As String

    Public ZPais As String

    Public ZFiltroLibroPrefijo As String
    Public ZFiltroLibroSufijo As String
    ''' <summary>
    ''' Runs TORVEREX_tipoDoc_Buscar filtered by country and book; the columns of the returned table
    ''' are whatever the procedure yields.
    ''' </summary>
    Function TipoDocDataTable(pais As String, libro As String) As DataTable
        Dim transacciones As New DataTable
        Dim da As SqlDataAdapter = New SqlDataAdapter
        Abre_Coneccion(False)
        Dim cmd As New SqlCommand("TORVEREX_tipoDoc_Buscar", Conn)
        cmd.CommandType = CommandType.StoredProcedure
        ' A CommandTimeout of 0 makes ADO.NET wait indefinitely, so a slow procedure blocks the
        ' caller instead of raising a timeout.
        cmd.CommandTimeout = 0
        cmd.Parameters.AddWithValue("@Pais", pais)
        cmd.Parameters.AddWithValue("@Libro", libro)

        da.SelectCommand = cmd
        Try
            da.Fill(transacciones)
        Finally
            Cierra_Coneccion()
        End Try
        Return transacciones
    End Function
    Function TipoDoc_Buscar(pais As String, tipo As String) As DataTable
        Dim transacciones As New DataTable
        Dim da As SqlDataAdapter = New SqlDataAdapter
        Abre_Coneccion(False)
        Dim cmd As New SqlCommand("TORVEREX_Admin_TipoDoc_Buscar2", Conn)
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandTimeout = 0
        cmd.Parameters.AddWithValue("@Pais", pais)
        cmd.Parameters.AddWithValue("@Tipo", tipo)

        da.SelectCommand = cmd
        Try
            da.Fill(transacciones)
        Finally
            Cierra_Coneccion()
        End Try
        Return transacciones
    End Function
    ''' <summary>
    ''' Overload taking SQL text: it runs exactly as passed, with no parameters, so the caller
    ''' controls the whole statement.
    ''' </summary>
    Function TipoDocDataTable(Query As String) As DataTable
        Dim transacciones As New DataTable
        Dim da As SqlDataAdapter = New SqlDataAdapter
        Abre_Coneccion(False)
        Dim cmd As New SqlCommand(Query, Conn)
        cmd.CommandType = CommandType.Text
        cmd.CommandTimeout = 0
        da.SelectCommand = cmd
        Try
            da.Fill(transacciones)
        Finally
            Cierra_Coneccion()
        End Try
        Return transacciones
    End Function

    ''' <summary>
    ''' Same as the text overload but opened through Abre_Coneccion_ADM; it still uses Conn and
    ''' Cierra_Coneccion, so both paths share one connection variable.
    ''' </summary>
    Function AdminTipoDoc(Query As String) As DataTable
        Dim transacciones As New DataTable
        Dim da As SqlDataAdapter = New SqlDataAdapter
        Abre_Coneccion_ADM()
        Dim cmd As New SqlCommand(Query, Conn)
        cmd.CommandType = CommandType.Text
        cmd.CommandTimeout = 0
        da.SelectCommand = cmd
        Try
            da.Fill(transacciones)
        Finally
            Cierra_Coneccion()
        End Try
        Return transacciones
    End Function

    Sub LlenaVariablesZ(tipoDoc As String)
        Dim transacciones As New DataTable
        Dim da As SqlDataAdapter = New SqlDataAdapter
        Abre_Coneccion(False)
        Dim cmd As New SqlCommand("TORVEREX_Admin_TipoDoc_Editar", Conn)
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandTimeout = 0
        cmd.Parameters.AddWithValue("@TipoDoc", tipoDoc)

        da.SelectCommand = cmd
        Try
            da.Fill(transacciones)
        Finally
            Cierra_Coneccion()
        End Try

        ' With no matching row the method returns silently and every Z field keeps its earlier
        ' value, so data from a previous call can remain.
        If transacciones.Rows.Count = 0 Then Exit Sub
        ZCodDoc = transacciones.Rows(0).Item("CodigoDoc")
        ZCDTE = transacciones.Rows(0).Item("CDTE")
        ZConRetencion = transacciones.Rows(0).Item("ConRetencion")
        ZCReferencia = transacciones.Rows(0).Item("CReferencia")
        ZEsGuia = transacciones.Rows(0).Item("EsGuia")
        ' Only SolicitaNumero is guarded: a DBNull there becomes an empty string, while a DBNull
        ' in any other column fails the conversion to String and throws.
        ZSolicitaNumero = IIf(IsDBNull(transacciones.Rows(0).Item("SolicitaNumero")) = False, transacciones.Rows(0).Item("SolicitaNumero"), "")
        ZLibro = transacciones.Rows(0).Item("Libro")
        ZOpBodega = transacciones.Rows(0).Item("OpBodega")
        ZOperacion = transacciones.Rows(0).Item("Operacion")
        ZOpGasto = transacciones.Rows(0).Item("OpGasto")
        ZIva = transacciones.Rows(0).Item("iva")
        ZRetIR = transacciones.Rows(0).Item("RetIR")
        ZRetHon = transacciones.Rows(0).Item("RetHon")
        ZRetIva = transacciones.Rows(0).Item("RetIva")
        ZSolicitaSerie = transacciones.Rows(0).Item("SolicitaSerie")

    End Sub
End Class
