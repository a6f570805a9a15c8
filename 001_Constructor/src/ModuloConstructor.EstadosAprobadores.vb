' Records and maintains document approval entries through stored procedures on the shared
' connection Conn. convertirtipodoc turns a raw document type into an approval category.
' Graba_Aprobadores and Graba_AprobadoresAprobado send both the raw type and that category.
' Borra_Aprobadores and Actualiza_Estados send only the raw type with the document number. Each
' routine opens the connection with Abre_Coneccion and closes it with Cierra_Coneccion in Finally.
' Each reads client, company and, where sent, user and date from session globals, so those must be
' set first.
Option Compare Text

Imports Constructor.UtilDB
Imports Constructor.ModuloFunciones
Imports Constructor.ModuloArchivos
Imports System
Imports System.Security.Cryptography
Imports System.Net.Mail
Imports System.Windows.Forms

Imports Microsoft.Office.Interop
'AGREGAR REFERENCIA 'Microsoft Excel 14.0 Object Library' DESDE .NET 
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop.Word

Partial Module ModuloConstructor


#Region "APROBACION"


#Region "ACTUALIZA LOS ESTADOS DE TODOS LOS DOCUMENTOS"

    ''' <summary>
    ''' Uses the session globals VELTEVIK_Cliente, VELTEVIK_Empresa, VELTEVIK_Usuario and VELTEVIK_Fecha, so these must
    ''' be set before the call. Errors are shown in a message box and not rethrown.
    ''' </summary>
    Public Sub Actualiza_Estados(ByVal wtdoc As String, ByVal wndoc As Long)
        ' Abre_Coneccion is inside Try, so a failure to open is also shown in the message box, and
        ' Finally still calls Cierra_Coneccion.
        Try
            Abre_Coneccion(False)

            ' Only the procedure name goes in the command text. CommandType.StoredProcedure makes
            ' SqlClient bind the parameters below by name, so each name must match a parameter of
            ' the procedure.
            Dim Comando As New SqlClient.SqlCommand("TORVEREX_documentos_ActualizaEstadoCabeza", Conn)
            Comando.CommandType = CommandType.StoredProcedure

            Dim pCliente As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            pCliente.Value = VELTEVIK_Cliente
            Comando.Parameters.Add(pCliente)

            Dim pEmpresa As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            pEmpresa.Value = VELTEVIK_Empresa
            Comando.Parameters.Add(pEmpresa)

            Dim ptipodoc As New SqlClient.SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
            ptipodoc.Value = wtdoc
            Comando.Parameters.Add(ptipodoc)

            Dim pNumero As New SqlClient.SqlParameter("@numero", SqlDbType.BigInt)
            pNumero.Value = wndoc
            Comando.Parameters.Add(pNumero)

            Dim pUsuario As New SqlClient.SqlParameter("@usuario", SqlDbType.VarChar, 20)
            pUsuario.Value = VELTEVIK_Usuario
            Comando.Parameters.Add(pUsuario)

            Dim pFecha As New SqlClient.SqlParameter("@fecha", SqlDbType.VarChar, 10)
            pFecha.Value = VELTEVIK_Fecha
            Comando.Parameters.Add(pFecha)

            Dim UnDr As SqlClient.SqlDataReader
            ' The procedure runs when ExecuteReader is called, and any rows it returns are never
            ' read.
            UnDr = Comando.ExecuteReader()

        Catch ex As Exception
            ' ex.ToString shows the exception type and stack trace, not only the message.
            MsgBox(ex.ToString)
        Finally
            Cierra_Coneccion()
        End Try

    End Sub

#End Region

#Region "CONVERTIR TIPO DOC"

    ''' <summary>
    ''' Maps a document type to its approval category, testing in order so the first match wins.
    ''' Because of Option Compare Text, "o.compra" matches "O.Compra". For example, "S.Recursos"
    ''' returns aTipoDocAprobadores(0), "Trato" returns aTipoDocAprobadores(9), and a type matching
    ''' no branch is returned unchanged.
    ''' </summary>
    Public Function convertirtipodoc(ByVal wtdoc) As String

        ' Every branch below assigns this variable, so the empty starting value never reaches the
        ' return.
        Dim wtdocAprob As String = ""

        ' wtdoc is untyped, so each test is a late-bound text comparison that still follows Option
        ' Compare Text.
        If wtdoc = "S.Recursos" Then
            wtdocAprob = aTipoDocAprobadores(0)

        ElseIf wtdoc = "S.Cotizacion" Then
            wtdocAprob = aTipoDocAprobadores(1)

        ElseIf wtdoc = "O.Compra" Then
            wtdocAprob = aTipoDocAprobadores(2)

        ElseIf wtdoc = "C.Compra" Then
            ' C.Compra maps to a fixed text rather than to an aTipoDocAprobadores entry.
            wtdocAprob = "Convenio de Compra"

        ElseIf wtdoc = aTipoDocAprobadores(3) Then
            wtdocAprob = aTipoDocAprobadores(3)

        ElseIf wtdoc = aTipoDocAprobadores(4) Then
            wtdocAprob = aTipoDocAprobadores(4)

        ElseIf wtdoc = aTipoDocAprobadores(5) Then
            wtdocAprob = aTipoDocAprobadores(5)

        ElseIf wtdoc = aTipoDocAprobadores(6) Then
            wtdocAprob = aTipoDocAprobadores(6)

        ElseIf wtdoc = aTipoBod(0) Then
            wtdocAprob = "Salidas de Bodega"

        ElseIf wtdoc = aTipoBod(1) Then
            wtdocAprob = "Salidas de Bodega"

        ElseIf wtdoc = aTipoBod(2) Then
            wtdocAprob = "Salidas de Bodega"

        ElseIf wtdoc = aTipoBod(3) Then
            wtdocAprob = "Salidas de Bodega"

        ElseIf wtdoc = aTipoBod(4) Then
            wtdocAprob = "Salidas de Bodega"

        ElseIf wtdoc = aTipoBod(5) Then
            wtdocAprob = "Salidas de Bodega"

        ElseIf wtdoc = aTipoBod(6) Then
            wtdocAprob = "Salidas de Bodega"

        ElseIf wtdoc = aTipoBod(7) Then
            wtdocAprob = "Otros Bodega"

        ElseIf wtdoc = aTipoBod(8) Then
            wtdocAprob = "Otros Bodega"

        ElseIf wtdoc = aTipoBod(9) Then
            wtdocAprob = "Salidas de Bodega"

        ElseIf wtdoc = aTipoBod(10) Then
            wtdocAprob = "Salidas de Bodega"

        ElseIf wtdoc = "Asignacion EP" Then
            wtdocAprob = aTipoDocAprobadores(10)

        ElseIf wtdoc = "Estado de Pago" Then
            wtdocAprob = aTipoDocAprobadores(11)

        ElseIf wtdoc = aTipoDocAprobadores(12) Then
            wtdocAprob = aTipoDocAprobadores(12)

        ElseIf wtdoc = aTipoDocAprobadores(13) Then
            wtdocAprob = aTipoDocAprobadores(13)

        ElseIf wtdoc = "Libro Cont." Then
            wtdocAprob = "Libros Contables"

        ElseIf wtdoc = "Trato" Then
            wtdocAprob = aTipoDocAprobadores(9)

        ElseIf wtdoc = aTipoDocAprobadores(14) Then
            wtdocAprob = aTipoDocAprobadores(14)

        ElseIf wtdoc = aTipoDocAprobadores(15) Then
            wtdocAprob = aTipoDocAprobadores(15)

        ElseIf wtdoc = aTipoDocAprobadores(16) Then
            ' This is the only aTipoDocAprobadores match that maps to a fixed text instead of to
            ' itself.
            wtdocAprob = "Inic.Partida"

        ElseIf wtdoc = aTipoDocAprobadores(17) Then
            wtdocAprob = aTipoDocAprobadores(17)

        ElseIf wtdoc = aTipoDocAprobadores(18) Then
            wtdocAprob = aTipoDocAprobadores(18)

        ElseIf wtdoc = aTipoDocAprobadores(19) Then
            wtdocAprob = aTipoDocAprobadores(19)

        ElseIf wtdoc = aTipoDocAprobadores(26) Then
            wtdocAprob = aTipoDocAprobadores(26)

        ElseIf wtdoc = aTipoDocAprobadores(27) Then
            wtdocAprob = aTipoDocAprobadores(27)

        ElseIf wtdoc = aTipoDocAprobadores(28) Then
            wtdocAprob = aTipoDocAprobadores(28)

        ElseIf wtdoc = aTipoDocAprobadores(29) Then
            wtdocAprob = aTipoDocAprobadores(29)

        ElseIf wtdoc = aTipoDocAprobadores(30) Then
            wtdocAprob = aTipoDocAprobadores(30)

        ElseIf wtdoc = aTipoDocAprobadores(31) Then
            wtdocAprob = aTipoDocAprobadores(31)

        ElseIf wtdoc = "" Then
            wtdocAprob = ""

        Else
            ' Unmatched types pass through unchanged, so the category sent to the procedure can
            ' equal the raw type.
            wtdocAprob = wtdoc
        End If

        Return wtdocAprob
    End Function

#End Region

#Region "GUARDA LOS APROBADORES"

    ''' <summary>
    ''' Writes one approval entry for document wtdoc/wndoc, and Borra_Aprobadores later removes it
    ''' by that same raw pair.
    ''' </summary>
    Public Sub Graba_Aprobadores(ByVal wcodobra As String, ByVal wtdoc As String, ByVal wndoc As Long, ByVal wmonto As Double)

        Dim wtdocAprob As String = ""

        ' convertirtipodoc runs before Try, so anything it throws reaches the caller instead of
        ' the message box, and no connection has been opened yet.
        wtdocAprob = convertirtipodoc(wtdoc)

        Try
            Abre_Coneccion(False)

            Dim Comando As New SqlClient.SqlCommand("TORVEREX_mestadosaprob_Grabar", Conn)
            Comando.CommandType = CommandType.StoredProcedure

            Dim pCliente As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            pCliente.Value = VELTEVIK_Cliente
            Comando.Parameters.Add(pCliente)

            Dim pEmpresa As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            pEmpresa.Value = VELTEVIK_Empresa
            Comando.Parameters.Add(pEmpresa)

            ' The raw document type is stored alongside the converted category, and
            ' Borra_Aprobadores matches on this raw value.
            Dim ptipodoc As New SqlClient.SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
            ptipodoc.Value = wtdoc
            Comando.Parameters.Add(ptipodoc)

            ' The category is sent as text of at most 20 characters. The fixed texts assigned in
            ' convertirtipodoc, such as "Convenio de Compra" at 18, fit within that limit.
            Dim ptipodocAprob As New SqlClient.SqlParameter("@tipodocAprob", SqlDbType.VarChar, 20)
            ptipodocAprob.Value = wtdocAprob
            Comando.Parameters.Add(ptipodocAprob)

            Dim pNumero As New SqlClient.SqlParameter("@numero", SqlDbType.BigInt)
            pNumero.Value = wndoc
            Comando.Parameters.Add(pNumero)

            ' Declared as text of up to 10 characters, so the Date is passed in its string form
            ' rather than as a date type.
            Dim pFecha As New SqlClient.SqlParameter("@fecha", SqlDbType.VarChar, 10)
            pFecha.Value = VELTEVIK_Fecha
            Comando.Parameters.Add(pFecha)

            ' SqlClient cuts an input value to the declared size, so a work code longer than 10
            ' characters arrives as its first 10.
            Dim pObra As New SqlClient.SqlParameter("@obra", SqlDbType.VarChar, 10)
            pObra.Value = wcodobra
            Comando.Parameters.Add(pObra)

            Dim pEstado As New SqlClient.SqlParameter("@Estado", SqlDbType.VarChar, 10)
            ' This empty text is the only value in which this routine differs from
            ' Graba_AprobadoresAprobado.
            pEstado.Value = ""
            Comando.Parameters.Add(pEstado)

            ' The Double amount is sent as the SQL money type.
            Dim pTotal As New SqlClient.SqlParameter("@Total", SqlDbType.Money)
            pTotal.Value = wmonto
            Comando.Parameters.Add(pTotal)

            Dim UnDr As SqlClient.SqlDataReader
            ' Rows from the reader are ignored; the routine's effect is the write done by the
            ' procedure.
            UnDr = Comando.ExecuteReader()

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            Cierra_Coneccion()
        End Try

    End Sub

    ''' <summary>
    ''' Same stored procedure as Graba_Aprobadores, but it writes the entry directly in the
    ''' "Aprobado" state.
    ''' </summary>
    Public Sub Graba_AprobadoresAprobado(ByVal wcodobra As String, ByVal wtdoc As String, ByVal wndoc As Long, ByVal wmonto As Double)

        Dim wtdocAprob As String = ""

        ' As in Graba_Aprobadores, the conversion runs outside Try.
        wtdocAprob = convertirtipodoc(wtdoc)

        Try
            Abre_Coneccion(False)

            Dim Comando As New SqlClient.SqlCommand("TORVEREX_mestadosaprob_Grabar", Conn)
            Comando.CommandType = CommandType.StoredProcedure

            Dim pCliente As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            pCliente.Value = VELTEVIK_Cliente
            Comando.Parameters.Add(pCliente)

            Dim pEmpresa As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            pEmpresa.Value = VELTEVIK_Empresa
            Comando.Parameters.Add(pEmpresa)

            Dim ptipodoc As New SqlClient.SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
            ptipodoc.Value = wtdoc
            Comando.Parameters.Add(ptipodoc)

            Dim ptipodocAprob As New SqlClient.SqlParameter("@tipodocAprob", SqlDbType.VarChar, 20)
            ptipodocAprob.Value = wtdocAprob
            Comando.Parameters.Add(ptipodocAprob)

            Dim pNumero As New SqlClient.SqlParameter("@numero", SqlDbType.BigInt)
            pNumero.Value = wndoc
            Comando.Parameters.Add(pNumero)

            Dim pFecha As New SqlClient.SqlParameter("@fecha", SqlDbType.VarChar, 10)
            pFecha.Value = VELTEVIK_Fecha
            Comando.Parameters.Add(pFecha)

            Dim pObra As New SqlClient.SqlParameter("@obra", SqlDbType.VarChar, 10)
            pObra.Value = wcodobra
            Comando.Parameters.Add(pObra)

            Dim pEstado As New SqlClient.SqlParameter("@Estado", SqlDbType.VarChar, 10)
            ' "Aprobado" has 8 characters, which fits the 10 allowed by the parameter.
            pEstado.Value = "Aprobado"
            Comando.Parameters.Add(pEstado)

            Dim pTotal As New SqlClient.SqlParameter("@Total", SqlDbType.Money)
            pTotal.Value = wmonto
            Comando.Parameters.Add(pTotal)

            Dim UnDr As SqlClient.SqlDataReader
            UnDr = Comando.ExecuteReader()

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            Cierra_Coneccion()
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' The parameters are untyped. wtdoc is passed as given, not converted, so it must be the same
    ''' raw type that was used when saving.
    ''' </summary>
    Public Sub Borra_Aprobadores(ByVal wtdoc, ByVal wndoc)

        Try
            Abre_Coneccion(False)

            ' Deletion is keyed on client, company, raw type and number. No work code, state or
            ' category is sent.
            Dim Comando As New SqlClient.SqlCommand("TORVEREX_mestadosaprob_Borrar", Conn)
            Comando.CommandType = CommandType.StoredProcedure

            Dim pCliente As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            pCliente.Value = VELTEVIK_Cliente
            Comando.Parameters.Add(pCliente)

            Dim pEmpresa As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            pEmpresa.Value = VELTEVIK_Empresa
            Comando.Parameters.Add(pEmpresa)

            Dim ptipodoc As New SqlClient.SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
            ptipodoc.Value = wtdoc
            Comando.Parameters.Add(ptipodoc)

            Dim pNumero As New SqlClient.SqlParameter("@numero", SqlDbType.BigInt)
            ' wndoc is untyped, so its conversion to BigInt happens when the command executes. A
            ' value that cannot convert fails there and is shown by the Catch.
            pNumero.Value = wndoc
            Comando.Parameters.Add(pNumero)

            Dim UnDr As SqlClient.SqlDataReader
            UnDr = Comando.ExecuteReader()

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            Cierra_Coneccion()
        End Try

    End Sub

#End Region

End Module
