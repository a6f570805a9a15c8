' Stand-in for SQL Server (the wire): one client connection speaking TDS 7.4 as Mono's
' System.Data.SqlClient speaks it: PRELOGIN (no encryption), LOGIN7, SQL batch, RPC (sp_executesql
' and procedures by name), attention, transaction manager (begin, commit, rollback); answers with COLMETADATA, ROW, DONE/DONEPROC/DONEINPROC,
' RETURNSTATUS, RETURNVALUE and ERROR.
Imports System.IO
Imports System.Net.Sockets
Imports System.Text

''' <summary>
''' Serves one TCP client as SQL Server would over TDS. Atiende reads whole messages, joining
''' packets until the end-of-message bit, and Responde dispatches each by packet type. Each handler
''' builds an Escritor token stream, which Envia splits into response packets of the size agreed at
''' login. Batches and RPC calls run through the Interprete against the shared Almacen, and Escribe
''' turns the resulting Respuesta into metadata, row and DONE tokens, while Lector decodes LOGIN7
''' fields and RPC parameters. A failure inside a batch or RPC is answered with an ERROR token, but
''' a failure in any other message closes the connection.
''' </summary>
Public Class SesionTds
    Private Const PaquetePrelogin As Byte = &H12
    Private Const PaqueteLogin As Byte = &H10
    Private Const PaqueteLote As Byte = &H1
    Private Const PaqueteRpc As Byte = &H3
    Private Const PaqueteAtencion As Byte = &H6
    Private Const PaqueteTransaccion As Byte = &HE
    Private Const PaqueteRespuesta As Byte = &H4

    Private Shared ReadOnly Colacion() As Byte = {&H9, &H4, &HD0, &H0, &H34}   ' Latin1_General_CI_AS
    Private Shared ReadOnly Ansi As Encoding = Encoding.GetEncoding(1252)

    Private Conexion As TcpClient
    Private Red As NetworkStream
    Private TamPaquete As Integer = 4096
    Private Interprete As Interprete
    Private Almacen As Almacen
    ' The rows of the database when this connection's transaction began, for its rollback.
    Private Copia As Dictionary(Of Tabla, List(Of Dictionary(Of String, Object)))

    Public Sub New(ByVal conexion As TcpClient, ByVal almacen As Almacen)
        Me.Conexion = conexion
        Red = conexion.GetStream()
        Interprete = New Interprete(almacen)
        Me.Almacen = almacen
    End Sub

    Public Sub Atiende()
        Try
            Do
                Dim tipo As Byte
                Dim datos() As Byte = LeeMensaje(tipo)
                If datos Is Nothing Then Exit Do
                Try
                    Responde(tipo, datos)
                Catch ex As Exception When tipo = PaqueteLote OrElse tipo = PaqueteRpc
                    Console.Error.WriteLine(ex.ToString())
                    Dim w As New Escritor
                    w.ErrorSql(ex.Message)
                    w.Done(&HFD, &H2, 0, 0)
                    Envia(w)
                End Try
            Loop
        Catch ex As IOException
        Catch ex As ObjectDisposedException
        Catch ex As Exception
            Console.Error.WriteLine(ex.ToString())
        Finally
            Conexion.Close()
        End Try
    End Sub

    Private Sub Responde(ByVal tipo As Byte, ByVal datos() As Byte)
        Select Case tipo
            Case PaquetePrelogin
                Envia(Prelogin())
            Case PaqueteLogin
                Envia(Login(datos))
            Case PaqueteLote
                Envia(Lote(datos))
            Case PaqueteRpc
                Envia(Rpc(datos))
            Case PaqueteTransaccion
                Envia(Transaccion(datos))
            Case PaqueteAtencion
                Dim w As New Escritor
                ' Messages are handled one at a time, so an attention is only read after the
                ' previous request has already finished and nothing is interrupted, whereas SQL
                ' Server cancels the running request.
                w.Done(&HFD, &H20, 0, 0)
                Envia(w)
            Case Else
                Dim w As New Escritor
                w.ErrorSql("Tipo de paquete no soportado: " & tipo)
                w.Done(&HFD, &H2, 0, 0)
                Envia(w)
        End Select
    End Sub

    ' One message: the packets up to the one whose status has the end-of-message bit.
    Private Function LeeMensaje(ByRef tipo As Byte) As Byte()
        Dim ms As New MemoryStream
        Dim cabeza(7) As Byte
        Do
            If Not LeeExacto(cabeza, 8) Then Return Nothing
            tipo = cabeza(0)
            Dim largo As Integer = (CInt(cabeza(2)) << 8) Or cabeza(3)
            Dim cuerpo(largo - 9) As Byte
            If largo > 8 AndAlso Not LeeExacto(cuerpo, largo - 8) Then Return Nothing
            ms.Write(cuerpo, 0, largo - 8)
            If (cabeza(1) And 1) = 1 Then Exit Do
        Loop
        Return ms.ToArray()
    End Function

    Private Function LeeExacto(ByVal buf() As Byte, ByVal n As Integer) As Boolean
        Dim leidos As Integer = 0
        While leidos < n
            Dim r As Integer = Red.Read(buf, leidos, n - leidos)
            If r <= 0 Then Return False
            leidos += r
        End While
        Return True
    End Function

    Private Sub Envia(ByVal w As Escritor)
        Dim datos() As Byte = w.Datos()
        Dim pos As Integer = 0
        Dim numero As Byte = 1
        Do
            Dim n As Integer = Math.Min(TamPaquete - 8, datos.Length - pos)
            Dim ultimo As Boolean = pos + n >= datos.Length
            Dim paquete(n + 7) As Byte
            paquete(0) = PaqueteRespuesta
            paquete(1) = If(ultimo, CByte(1), CByte(0))
            paquete(2) = CByte((n + 8) >> 8)
            paquete(3) = CByte((n + 8) And &HFF)
            paquete(6) = numero
            Array.Copy(datos, pos, paquete, 8, n)
            Red.Write(paquete, 0, paquete.Length)
            pos += n
            numero = CByte((numero + 1) And &HFF)
            If ultimo Then Exit Do
        Loop
    End Sub

    Private Function Prelogin() As Escritor
        ' Options VERSION, ENCRYPTION (2 = not supported), INSTOPT, THREADID, MARS, then their data.
        Dim w As New Escritor
        Dim opciones() As Byte = {0, 1, 2, 3, 4}
        Dim largos() As Integer = {6, 1, 1, 0, 1}
        Dim pos As Integer = opciones.Length * 5 + 1
        For i As Integer = 0 To opciones.Length - 1
            w.B(opciones(i))
            w.CortoBE(pos)
            w.CortoBE(largos(i))
            pos += largos(i)
        Next
        w.B(&HFF)
        ' The reported version is fixed and encryption is always refused, where SQL Server reports
        ' its own version and can negotiate TLS.
        w.Bytes(New Byte() {12, 0, 0, 0, 0, 0})
        w.B(2)
        w.B(0)
        w.B(0)
        Return w
    End Function

    ''' <summary>
    ''' Credentials in LOGIN7 are never checked, so every login succeeds, whereas SQL Server rejects
    ''' bad ones; the requested database is also accepted as given, where SQL Server fails the login
    ''' for a database that does not exist.
    ''' </summary>
    Private Function Login(ByVal d() As Byte) As Escritor
        Dim r As New Lector(d)
        TamPaquete = Math.Max(512, Math.Min(32767, BitConverter.ToInt32(d, 8)))
        Dim baseDatos As String = r.Cadena(BitConverter.ToUInt16(d, 68), BitConverter.ToUInt16(d, 70))
        If baseDatos = "" Then baseDatos = "master"
        Interprete.BaseDatos = baseDatos

        Dim w As New Escritor
        w.EnvCambio(1, baseDatos, "master")
        w.B(&HE3) : w.Corto(8) : w.B(7) : w.B(5) : w.Bytes(Colacion) : w.B(0)
        w.EnvCambio(4, TamPaquete.ToString(), "4096")
        Dim nombre As String = "ServidorSql"
        w.B(&HAD)
        w.Corto(1 + 4 + 1 + nombre.Length * 2 + 4)
        w.B(1)
        w.Bytes(New Byte() {&H74, 0, 0, 4})
        w.BVarchar(nombre)
        w.Bytes(New Byte() {12, 0, 0, 0})
        w.Done(&HFD, 0, 0, 0)
        Return w
    End Function

    Private Function Lote(ByVal d() As Byte) As Escritor
        Dim salto As Integer = BitConverter.ToInt32(d, 0)
        Dim texto As String = Encoding.Unicode.GetString(d, salto, d.Length - salto)
        Return Escribe(Interprete.EjecutaLote(texto, New List(Of Parametro)), False, Nothing)
    End Function

    Private Function Rpc(ByVal d() As Byte) As Escritor
        Dim r As New Lector(d)
        r.Pos = BitConverter.ToInt32(d, 0)
        Dim largoNombre As Integer = r.Corto()
        Dim nombre As String
        If largoNombre = &HFFFF Then
            Dim id As Integer = r.Corto()
            nombre = If(id = 10, "sp_executesql", "#" & id)
        Else
            nombre = r.Texto(largoNombre)
        End If
        r.Corto()   ' option flags
        Dim pars As New List(Of Parametro)
        While r.Pos < d.Length
            If d(r.Pos) = &H80 OrElse d(r.Pos) = &HFF Then Exit While
            pars.Add(r.Parametro())
        End While
        Dim resp As Respuesta
        If String.Equals(nombre, "sp_executesql", StringComparison.OrdinalIgnoreCase) AndAlso pars.Count > 0 Then
            Dim texto As String = CStr(pars(0).Valor)
            resp = Interprete.EjecutaLote(texto, pars.Skip(2).ToList())
        Else
            resp = Interprete.EjecutaProc(nombre, pars)
        End If
        Return Escribe(resp, True, pars)
    End Function

    ' Transaction manager request (SqlConnection.BeginTransaction, SqlTransaction.Commit and Rollback): a begin
    ' keeps a copy of the database's rows, a rollback puts it back, a commit drops it; each answers its
    ' ENVCHANGE (8 begin, 9 commit, 10 rollback, with the transaction's descriptor) and DONE.
    Private Function Transaccion(ByVal d() As Byte) As Escritor
        Dim pedido As Integer = BitConverter.ToUInt16(d, BitConverter.ToInt32(d, 0))
        Dim w As New Escritor
        SyncLock Almacen
            Select Case pedido
                Case 5
                    ' A begin only snapshots the database's rows and does not isolate this
                    ' connection, so other connections see its uncommitted changes, unlike SQL
                    ' Server; a second begin replaces the snapshot instead of nesting, and the
                    ' descriptor is always 1 rather than one per transaction.
                    Copia = Almacen.CopiaFilas(Interprete.BaseDatos)
                    w.EnvTransaccion(8, 1, 0)
                Case 7, 8
                    If pedido = 8 AndAlso Copia IsNot Nothing Then Almacen.RestauraFilas(Copia)
                    Copia = Nothing
                    w.EnvTransaccion(If(pedido = 7, 9, 10), 0, 1)
                ' Savepoints and distributed-transaction requests get an error here, while SQL
                ' Server supports them.
                Case Else
                    w.ErrorSql("Pedido de transaccion no soportado: " & pedido)
                    w.Done(&HFD, &H2, 0, 0)
                    Return w
            End Select
        End SyncLock
        w.Done(&HFD, 0, 0, 0)
        Return w
    End Function

    Private Function Escribe(ByVal resp As Respuesta, ByVal esRpc As Boolean, ByVal pars As List(Of Parametro)) As Escritor
        Dim w As New Escritor
        Dim fin As Byte = If(esRpc, CByte(&HFF), CByte(&HFD))
        For i As Integer = 0 To resp.Conjuntos.Count - 1
            Dim c As Conjunto = resp.Conjuntos(i)
            Dim ultimo As Boolean = i = resp.Conjuntos.Count - 1 AndAlso Not esRpc
            Dim estado As Integer = If(ultimo, 0, 1)
            If c.MensajeError IsNot Nothing Then
                w.ErrorSql(c.MensajeError)
                w.Done(fin, estado Or &H2, c.Comando, 0)
                Continue For
            End If
            If c.Columnas IsNot Nothing Then
                w.Metadatos(c)
                For Each f In c.Filas
                    w.Fila(c, f)
                Next
                w.Done(fin, estado Or &H10, c.Comando, c.Filas.Count)
            Else
                w.Done(fin, estado Or &H10, c.Comando, c.Cuenta)
            End If
        Next
        If esRpc Then
            w.B(&H79) : w.Entero(resp.Estado)
            For i As Integer = 0 To pars.Count - 1
                If pars(i).Salida Then w.ValorRetorno(i, pars(i))
            Next
            w.Done(&HFE, 0, &HE0, 0)
        ElseIf resp.Conjuntos.Count = 0 Then
            w.Done(&HFD, 0, 0, 0)
        End If
        Return w
    End Function

    ' Reads the LOGIN7 strings and the RPC parameters.
    Private Class Lector
        Private D() As Byte
        Public Pos As Integer

        Public Sub New(ByVal d() As Byte)
            Me.D = d
        End Sub

        Public Function Cadena(ByVal desde As Integer, ByVal caracteres As Integer) As String
            Return Encoding.Unicode.GetString(D, desde, caracteres * 2)
        End Function

        Public Function B() As Integer
            Pos += 1
            Return D(Pos - 1)
        End Function

        Public Function Corto() As Integer
            Pos += 2
            Return BitConverter.ToUInt16(D, Pos - 2)
        End Function

        Public Function Trozo(ByVal n As Integer) As Byte()
            Dim t(n - 1) As Byte
            Array.Copy(D, Pos, t, 0, n)
            Pos += n
            Return t
        End Function

        Public Function Texto(ByVal caracteres As Integer) As String
            Return Encoding.Unicode.GetString(Trozo(caracteres * 2))
        End Function

        ' Partially length-prefixed value: total length, then chunks, then a zero-length chunk.
        Private Function Plp() As Byte()
            Dim total As ULong = BitConverter.ToUInt64(D, Pos)
            Pos += 8
            If total = ULong.MaxValue Then Return Nothing
            Dim ms As New MemoryStream
            Do
                Dim n As Integer = BitConverter.ToInt32(D, Pos)
                Pos += 4
                If n = 0 Then Exit Do
                ms.Write(D, Pos, n)
                Pos += n
            Loop
            Return ms.ToArray()
        End Function

        Public Function Parametro() As Parametro
            Dim p As New Parametro
            p.Nombre = Texto(B())
            p.Salida = (B() And 1) = 1
            Dim tipo As Integer = B()
            Select Case tipo
                Case &H30, &H34, &H38, &H7F, &H32, &H3B, &H3E, &H3C, &H7A, &H3D, &H3A
                    Dim largo As Integer = Array.IndexOf(New Integer() {&H30, &H34, &H38, &H7F, &H32, &H3B, &H3E, &H3C, &H7A, &H3D, &H3A}, tipo)
                    largo = New Integer() {1, 2, 4, 8, 1, 4, 8, 8, 4, 8, 4}(largo)
                    Dim familia As Integer = If(tipo = &H32, &H68, If(tipo = &H3B OrElse tipo = &H3E, &H6D, If(tipo = &H3C OrElse tipo = &H7A, &H6E, If(tipo = &H3D OrElse tipo = &H3A, &H6F, &H26))))
                    Fijo(p, familia, largo, largo)
                Case &H26, &H68, &H6D, &H6E, &H6F, &H24
                    Fijo(p, tipo, B(), 0)
                Case &H6A, &H6C
                    B()
                    B()
                    Dim escala As Integer = B()
                    p.Tipo = "decimal"
                    Dim n As Integer = B()
                    If n > 0 Then
                        Dim signo As Integer = B()
                        Dim m(15) As Byte
                        Array.Copy(D, Pos, m, 0, n - 1)
                        Pos += n - 1
                        p.Valor = New Decimal(BitConverter.ToInt32(m, 0), BitConverter.ToInt32(m, 4), BitConverter.ToInt32(m, 8), signo = 0, CByte(escala))
                    End If
                Case &H28
                    p.Tipo = "date"
                    If B() = 3 Then p.Valor = New DateTime(1, 1, 1).AddDays(Dias3())
                Case &H29, &H2A, &H2B
                    Dim escala As Integer = B()
                    Dim n As Integer = B()
                    p.Tipo = If(tipo = &H29, "nvarchar", "datetime")
                    If n > 0 Then
                        Dim largoHora As Integer = If(escala <= 2, 3, If(escala <= 4, 4, 5))
                        Dim h(7) As Byte
                        Array.Copy(D, Pos, h, 0, largoHora)
                        Pos += largoHora
                        Dim hora As TimeSpan = TimeSpan.FromTicks(CLng(BitConverter.ToInt64(h, 0) * Math.Pow(10, 7 - escala)))
                        If tipo = &H29 Then
                            p.Valor = hora.ToString()
                        Else
                            p.Valor = New DateTime(1, 1, 1).AddDays(Dias3()).Add(hora)
                            If tipo = &H2B Then Pos += 2
                        End If
                    End If
                Case &HE7, &HA7, &HEF, &HAF, &HA5, &HAD
                    Dim max As Integer = Corto()
                    Dim unicode As Boolean = tipo = &HE7 OrElse tipo = &HEF
                    Dim binario As Boolean = tipo = &HA5 OrElse tipo = &HAD
                    If Not binario Then Pos += 5
                    Dim bytes() As Byte
                    If max = &HFFFF Then
                        bytes = Plp()
                    Else
                        Dim n As Integer = Corto()
                        bytes = If(n = &HFFFF, Nothing, Trozo(n))
                    End If
                    p.Tipo = If(binario, "varbinary", "nvarchar")
                    If bytes IsNot Nothing Then
                        p.Valor = If(binario, CObj(bytes), If(unicode, Encoding.Unicode.GetString(bytes), Ansi.GetString(bytes)))
                    End If
                Case &H22, &H23, &H63
                    Pos += 4
                    If tipo <> &H22 Then Pos += 5
                    Dim n As Integer = BitConverter.ToInt32(D, Pos)
                    Pos += 4
                    p.Tipo = If(tipo = &H22, "varbinary", "nvarchar")
                    If n >= 0 Then
                        Dim bytes() As Byte = Trozo(n)
                        p.Valor = If(tipo = &H22, CObj(bytes), If(tipo = &H63, Encoding.Unicode.GetString(bytes), Ansi.GetString(bytes)))
                    End If
                Case Else
                    Throw New NotSupportedException("Tipo de parámetro no soportado: " & tipo)
            End Select
            Return p
        End Function

        Private Function Dias3() As Integer
            Dim v As Integer = D(Pos) Or (CInt(D(Pos + 1)) << 8) Or (CInt(D(Pos + 2)) << 16)
            Pos += 3
            Return v
        End Function

        ' Fixed-length and nullable fixed types; a fixed type has no length byte before its value.
        Private Sub Fijo(ByVal p As Parametro, ByVal familia As Integer, ByVal largoTipo As Integer, ByVal largoFijo As Integer)
            Dim n As Integer = If(largoFijo > 0, largoFijo, B())
            Select Case familia
                Case &H26 : p.Tipo = New String() {"", "tinyint", "smallint", "", "int", "", "", "", "bigint"}(largoTipo)
                Case &H68 : p.Tipo = "bit"
                Case &H6D : p.Tipo = "float"
                Case &H6E : p.Tipo = "money"
                Case &H6F : p.Tipo = "datetime"
                Case Else : p.Tipo = "nvarchar"
            End Select
            If n = 0 Then Return
            Dim v() As Byte = Trozo(n)
            Select Case familia
                Case &H26
                    Select Case n
                        Case 1 : p.Valor = v(0)
                        Case 2 : p.Valor = BitConverter.ToInt16(v, 0)
                        Case 4 : p.Valor = BitConverter.ToInt32(v, 0)
                        Case Else : p.Valor = BitConverter.ToInt64(v, 0)
                    End Select
                Case &H68 : p.Valor = v(0) <> 0
                Case &H6D : p.Valor = If(n = 4, CDbl(BitConverter.ToSingle(v, 0)), BitConverter.ToDouble(v, 0))
                Case &H6E
                    If n = 4 Then
                        p.Valor = BitConverter.ToInt32(v, 0) / 10000D
                    Else
                        p.Valor = ((CLng(BitConverter.ToInt32(v, 0)) << 32) Or BitConverter.ToUInt32(v, 4)) / 10000D
                    End If
                Case &H6F
                    If n = 4 Then
                        p.Valor = New DateTime(1900, 1, 1).AddDays(BitConverter.ToUInt16(v, 0)).AddMinutes(BitConverter.ToUInt16(v, 2))
                    Else
                        p.Valor = New DateTime(1900, 1, 1).AddDays(BitConverter.ToInt32(v, 0)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(v, 4) * 10 / 3.0))
                    End If
                Case Else
                    p.Valor = New Guid(v).ToString()
            End Select
        End Sub
    End Class
End Class

' Builds the token stream of one answer.
Public Class Escritor
    Private Shared ReadOnly Colacion() As Byte = {&H9, &H4, &HD0, &H0, &H34}
    Private Ms As New MemoryStream

    Public Function Datos() As Byte()
        Return Ms.ToArray()
    End Function

    Public Sub B(ByVal v As Integer)
        Ms.WriteByte(CByte(v And &HFF))
    End Sub

    Public Sub Bytes(ByVal v() As Byte)
        Ms.Write(v, 0, v.Length)
    End Sub

    Public Sub Corto(ByVal v As Integer)
        B(v) : B(v >> 8)
    End Sub

    Public Sub CortoBE(ByVal v As Integer)
        B(v >> 8) : B(v)
    End Sub

    Public Sub Entero(ByVal v As Integer)
        Bytes(BitConverter.GetBytes(v))
    End Sub

    Public Sub Lng(ByVal v As Long)
        Bytes(BitConverter.GetBytes(v))
    End Sub

    Public Sub BVarchar(ByVal s As String)
        B(s.Length) : Bytes(Encoding.Unicode.GetBytes(s))
    End Sub

    Public Sub UsVarchar(ByVal s As String)
        Corto(s.Length) : Bytes(Encoding.Unicode.GetBytes(s))
    End Sub

    Public Sub EnvCambio(ByVal tipo As Integer, ByVal nuevo As String, ByVal viejo As String)
        B(&HE3)
        Corto(1 + 1 + nuevo.Length * 2 + 1 + viejo.Length * 2)
        B(tipo) : BVarchar(nuevo) : BVarchar(viejo)
    End Sub

    ' ENVCHANGE of a transaction: its new and old descriptor, 8 bytes each, none where 0.
    Public Sub EnvTransaccion(ByVal tipo As Integer, ByVal nuevo As Long, ByVal viejo As Long)
        B(&HE3)
        Corto(3 + If(nuevo = 0, 0, 8) + If(viejo = 0, 0, 8))
        B(tipo)
        B(If(nuevo = 0, 0, 8)) : If nuevo <> 0 Then Lng(nuevo)
        B(If(viejo = 0, 0, 8)) : If viejo <> 0 Then Lng(viejo)
    End Sub

    Public Sub Done(ByVal token As Integer, ByVal estado As Integer, ByVal comando As Integer, ByVal cuenta As Long)
        B(token) : Corto(estado) : Corto(comando) : Lng(cuenta)
    End Sub

    Public Sub ErrorSql(ByVal mensaje As String)
        Dim servidor As String = "ServidorSql"
        B(&HAA)
        Corto(4 + 1 + 1 + 2 + mensaje.Length * 2 + 1 + servidor.Length * 2 + 1 + 4)
        ' Every error carries number 50000, state 1 and severity 16 whatever caused it, unlike SQL
        ' Server's specific error numbers.
        Entero(50000) : B(1) : B(16)
        UsVarchar(mensaje) : BVarchar(servidor) : BVarchar("") : Entero(1)
    End Sub

    Public Sub Metadatos(ByVal c As Conjunto)
        c.Prepara()
        B(&H81)
        Corto(c.Columnas.Count)
        For Each col In c.Columnas
            Entero(0)
            Corto(&H1)
            TipoInfo(col)
            BVarchar(col.Nombre)
        Next
    End Sub

    Private Sub TipoInfo(ByVal col As Columna)
        Select Case col.Tipo
            Case "int" : B(&H26) : B(4)
            Case "bigint" : B(&H26) : B(8)
            Case "smallint" : B(&H26) : B(2)
            Case "tinyint" : B(&H26) : B(1)
            Case "bit" : B(&H68) : B(1)
            ' Decimal columns are always described with precision 38 rather than the column's own
            ' precision as SQL Server reports it.
            Case "decimal" : B(&H6A) : B(17) : B(38) : B(col.Escala)
            Case "money" : B(&H6E) : B(8)
            Case "float" : B(&H6D) : B(8)
            Case "datetime" : B(&H6F) : B(8)
            Case "date" : B(&H28)
            Case "varbinary" : B(&HA5) : Corto(If(col.Largo, &HFFFF, 8000))
            Case Else : B(&HE7) : Corto(If(col.Largo, &HFFFF, 8000)) : Bytes(Colacion)
        End Select
    End Sub

    Public Sub Fila(ByVal c As Conjunto, ByVal f() As Object)
        B(&HD1)
        For i As Integer = 0 To c.Columnas.Count - 1
            Valor(c.Columnas(i), f(i))
        Next
    End Sub

    Public Sub ValorRetorno(ByVal ordinal As Integer, ByVal p As Parametro)
        Dim col As New Columna With {.Nombre = p.Nombre, .Tipo = If(p.Tipo, "nvarchar")}
        Dim c As New Conjunto With {.Columnas = New List(Of Columna) From {col}}
        c.Filas.Add(New Object() {p.Valor})
        c.Prepara()
        B(&HAC) : Corto(ordinal) : BVarchar(p.Nombre) : B(1) : Entero(0) : Corto(&H1)
        TipoInfo(col)
        Valor(col, Valores.Convierte(p.Valor, col.Tipo))
    End Sub

    Private Sub Valor(ByVal col As Columna, ByVal v As Object)
        Select Case col.Tipo
            Case "int", "bigint", "smallint", "tinyint"
                If v Is Nothing Then B(0) : Return
                Select Case col.Tipo
                    Case "int" : B(4) : Entero(CInt(v))
                    Case "bigint" : B(8) : Lng(CLng(v))
                    Case "smallint" : B(2) : Bytes(BitConverter.GetBytes(CShort(v)))
                    Case Else : B(1) : B(CByte(v))
                End Select
            Case "bit"
                If v Is Nothing Then B(0) : Return
                B(1) : B(If(CBool(v), 1, 0))
            Case "decimal"
                If v Is Nothing Then B(0) : Return
                Dim d As Decimal = Decimal.Round(CDec(v), col.Escala)
                Dim magnitud As Decimal = Decimal.Truncate(Math.Abs(d) * CDec(Math.Pow(10, col.Escala)))
                Dim partes() As Integer = Decimal.GetBits(magnitud)
                B(17) : B(If(d < 0, 0, 1))
                Entero(partes(0)) : Entero(partes(1)) : Entero(partes(2)) : Entero(0)
            Case "money"
                If v Is Nothing Then B(0) : Return
                Dim m As Long = CLng(Decimal.Round(CDec(v) * 10000D))
                B(8) : Entero(CInt(m >> 32)) : Bytes(BitConverter.GetBytes(CUInt(m And &HFFFFFFFFL)))
            Case "float"
                If v Is Nothing Then B(0) : Return
                B(8) : Bytes(BitConverter.GetBytes(CDbl(v)))
            Case "datetime"
                If v Is Nothing Then B(0) : Return
                Dim f As DateTime = CDate(v)
                Dim base As New DateTime(1900, 1, 1)
                Dim dias As Integer = CInt((f.Date - base).TotalDays)
                Dim tics As Long = CLng(Math.Round((f - f.Date).TotalMilliseconds * 0.3))
                B(8) : Entero(dias) : Entero(CInt(tics))
            Case "date"
                If v Is Nothing Then B(0) : Return
                Dim dias As Integer = CInt((CDate(v).Date - New DateTime(1, 1, 1)).TotalDays)
                B(3) : B(dias) : B(dias >> 8) : B(dias >> 16)
            Case Else
                Dim datos() As Byte = Nothing
                If v IsNot Nothing Then datos = If(col.Tipo = "varbinary", CType(v, Byte()), Encoding.Unicode.GetBytes(CStr(v)))
                If col.Largo Then
                    If datos Is Nothing Then Lng(-1) : Return
                    Lng(datos.Length)
                    If datos.Length > 0 Then Entero(datos.Length) : Bytes(datos)
                    Entero(0)
                Else
                    If datos Is Nothing Then Corto(&HFFFF) : Return
                    Corto(datos.Length) : Bytes(datos)
                End If
        End Select
    End Sub
End Class
