' Stand-in for SQL Server (the statements): reads TORVEREX_<Table>_<Verb> procedure calls and plain
' SELECT (also joined by UNION, or with GROUP BY)/INSERT/UPDATE/DELETE on one table with a WHERE of col = value
' joined by AND (a SELECT's, also a group (col = value OR col = value...) in parentheses; a SELECT
' over joined tables: Interprete.Junta.vb), and acts on the in-memory tables. What it can't read
' answers an empty result with the columns its select list names.
Imports System.Globalization
Imports System.Text

Public Class Parametro
    Public Nombre As String
    Public Valor As Object
    Public Salida As Boolean
    Public Tipo As String
End Class

Public Class Columna
    Public Nombre As String
    Public Tipo As String = "nvarchar"
    Public Largo As Boolean
    Public Escala As Integer
End Class

' One answer of one statement: a result set (Columnas not Nothing) or a count of rows.
Public Class Conjunto
    Public Columnas As List(Of Columna)
    Public Filas As New List(Of Object())
    Public Cuenta As Long
    Public Comando As Integer
    Public MensajeError As String

    ' Converts each value to its column's type and sizes the columns for what they hold.
    Public Sub Prepara()
        For i As Integer = 0 To Columnas.Count - 1
            Dim col As Columna = Columnas(i)
            For Each f In Filas
                f(i) = Valores.Convierte(f(i), col.Tipo)
                If f(i) Is Nothing Then Continue For
                If TypeOf f(i) Is String AndAlso CStr(f(i)).Length > 4000 Then col.Largo = True
                If TypeOf f(i) Is Byte() AndAlso CType(f(i), Byte()).Length > 8000 Then col.Largo = True
                If TypeOf f(i) Is Decimal Then
                    Dim escala As Integer = (Decimal.GetBits(CDec(f(i)))(3) >> 16) And &HFF
                    col.Escala = Math.Min(10, Math.Max(col.Escala, escala))
                End If
            Next
        Next
    End Sub

    ' The place of the column of that name, added where the rows have none (each row holding none in it); of the type
    ' given, where one is.
    Public Function Lugar(ByVal nombre As String, Optional ByVal tipo As String = Nothing) As Integer
        Dim i As Integer = Columnas.FindIndex(Function(x) String.Equals(x.Nombre, nombre, StringComparison.OrdinalIgnoreCase))
        If i < 0 Then
            Columnas.Add(New Columna With {.Nombre = nombre})
            For k As Integer = 0 To Filas.Count - 1
                Filas(k) = Filas(k).Concat({Nothing}).ToArray()
            Next
            i = Columnas.Count - 1
        End If
        If tipo IsNot Nothing Then Columnas(i).Tipo = tipo
        Return i
    End Function
End Class

Public Class Respuesta
    Public Conjuntos As New List(Of Conjunto)
    ' The procedure's return status (RETURNSTATUS of an RPC; 0 unless a rule sets it: otraempresa).
    Public Estado As Integer
End Class

Partial Public Class Interprete
    Public BaseDatos As String = "master"
    Private Almacen As Almacen

    Private Const CmdSelect As Integer = &HC1
    Private Const CmdInsert As Integer = &HC3
    Private Const CmdDelete As Integer = &HC4
    Private Const CmdUpdate As Integer = &HC5
    Private Const CmdExec As Integer = &HE0

    Public Sub New(ByVal almacen As Almacen)
        Me.Almacen = almacen
    End Sub

    Private Class Token
        Public Clase As Char   ' i identifier, v variable, s string, n number, o symbol
        Public Texto As String
        Public Function Es(ByVal palabra As String) As Boolean
            Return (Clase = "i"c OrElse Clase = "o"c) AndAlso String.Equals(Texto, palabra, StringComparison.OrdinalIgnoreCase)
        End Function
    End Class

    ' A procedure argument: the column it names (the parameter name without @), its value, the
    ' client parameter it came from (for output parameters), whether it is an output one, and
    ' whether an exec passed it by position (without "@name =").
    Private Class Argumento
        Public Nombre As String
        Public Valor As Object
        Public Par As Parametro
        Public Salida As Boolean
        Public Posicional As Boolean

        ' An output parameter sent without a value only waits for an answer: it is neither
        ' stored nor matched (an input-output one with a value is both).
        Public Function SoloRespuesta() As Boolean
            Return Salida AndAlso (Valor Is Nothing OrElse TypeOf Valor Is DBNull)
        End Function
    End Class

    ' The statement could not be read: the caller answers an empty result.
    Private Class NoLegible
        Inherits Exception
    End Class

#Region "Entrada"
    Public Function EjecutaLote(ByVal texto As String, ByVal pars As List(Of Parametro)) As Respuesta
        Dim resp As New Respuesta
        SyncLock Almacen
            Dim sentencias = Divide(Tokens(texto))
            For i As Integer = 0 To sentencias.Count - 1
                Try
                    Sentencia(sentencias(i), pars, resp, i = 0)
                Catch ex As Exception
                    resp.Conjuntos.Add(New Conjunto With {.MensajeError = ex.Message})
                End Try
            Next
        End SyncLock
        Return resp
    End Function

    Public Function EjecutaProc(ByVal nombre As String, ByVal pars As List(Of Parametro)) As Respuesta
        Dim resp As New Respuesta
        SyncLock Almacen
            Dim args As New List(Of Argumento)
            For Each p In pars
                args.Add(New Argumento With {.Nombre = p.Nombre.TrimStart("@"c), .Valor = p.Valor, .Par = p, .Salida = p.Salida})
            Next
            Try
                Procedimiento(nombre, args, resp)
            Catch ex As Exception
                resp.Conjuntos.Add(New Conjunto With {.MensajeError = ex.Message})
            End Try
        End SyncLock
        Return resp
    End Function

    Private Sub Sentencia(ByVal s As List(Of Token), ByVal pars As List(Of Parametro), ByVal resp As Respuesta, ByVal primera As Boolean)
        Dim cabeza As Token = s(0)
        If cabeza.Es("exec") OrElse cabeza.Es("execute") OrElse (primera AndAlso cabeza.Clase = "i"c AndAlso Not EsInicio(cabeza)) Then
            Ejecutar(s, If(cabeza.Clase = "i"c AndAlso Not EsInicio(cabeza), 0, 1), pars, resp)
        ElseIf cabeza.Es("select") Then
            resp.Conjuntos.Add(Union(s, pars))
        ElseIf cabeza.Es("insert") OrElse cabeza.Es("update") OrElse cabeza.Es("delete") Then
            Dim c As New Conjunto With {.Comando = If(cabeza.Es("insert"), CmdInsert, If(cabeza.Es("update"), CmdUpdate, CmdDelete))}
            Try
                c.Cuenta = If(cabeza.Es("insert"), Insercion(s, pars), If(cabeza.Es("update"), Actualizacion(s, pars), Borrado(s, pars)))
            Catch ex As NoLegible
                c.Cuenta = 0
            End Try
            resp.Conjuntos.Add(c)
        Else
            resp.Conjuntos.Add(New Conjunto)
        End If
    End Sub
#End Region

#Region "Lectura del texto"
    Private Function Tokens(ByVal t As String) As List(Of Token)
        Dim r As New List(Of Token)
        Dim i As Integer = 0
        While i < t.Length
            Dim c As Char = t(i)
            If Char.IsWhiteSpace(c) Then
                i += 1
            ElseIf c = "-"c AndAlso i + 1 < t.Length AndAlso t(i + 1) = "-"c Then
                While i < t.Length AndAlso t(i) <> vbLf
                    i += 1
                End While
            ElseIf c = "/"c AndAlso i + 1 < t.Length AndAlso t(i + 1) = "*"c Then
                Dim f As Integer = t.IndexOf("*/", i + 2)
                i = If(f < 0, t.Length, f + 2)
            ElseIf c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso i + 1 < t.Length AndAlso t(i + 1) = "'"c) Then
                If c <> "'"c Then i += 1
                Dim sb As New StringBuilder
                i += 1
                While i < t.Length
                    If t(i) = "'"c Then
                        If i + 1 < t.Length AndAlso t(i + 1) = "'"c Then
                            sb.Append("'"c) : i += 2
                        Else
                            i += 1 : Exit While
                        End If
                    Else
                        sb.Append(t(i)) : i += 1
                    End If
                End While
                r.Add(New Token With {.Clase = "s"c, .Texto = sb.ToString()})
            ElseIf c = "["c OrElse c = """"c Then
                Dim cierre As Char = If(c = "["c, "]"c, """"c)
                Dim f As Integer = t.IndexOf(cierre, i + 1)
                If f < 0 Then f = t.Length
                r.Add(New Token With {.Clase = "i"c, .Texto = t.Substring(i + 1, f - i - 1)})
                i = f + 1
            ElseIf c = "@"c OrElse Char.IsLetter(c) OrElse c = "_"c OrElse c = "#"c Then
                Dim j As Integer = i + 1
                While j < t.Length AndAlso (Char.IsLetterOrDigit(t(j)) OrElse t(j) = "_"c OrElse t(j) = "@"c OrElse t(j) = "#"c OrElse t(j) = "$"c)
                    j += 1
                End While
                r.Add(New Token With {.Clase = If(c = "@"c, "v"c, "i"c), .Texto = t.Substring(i, j - i)})
                i = j
            ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso i + 1 < t.Length AndAlso Char.IsDigit(t(i + 1))) Then
                Dim j As Integer = i + 1
                While j < t.Length AndAlso (Char.IsDigit(t(j)) OrElse t(j) = "."c)
                    j += 1
                End While
                r.Add(New Token With {.Clase = "n"c, .Texto = t.Substring(i, j - i)})
                i = j
            Else
                Dim dos As String = If(i + 1 < t.Length, t.Substring(i, 2), "")
                If dos = "<=" OrElse dos = ">=" OrElse dos = "<>" OrElse dos = "!=" Then
                    r.Add(New Token With {.Clase = "o"c, .Texto = dos}) : i += 2
                Else
                    r.Add(New Token With {.Clase = "o"c, .Texto = c.ToString()}) : i += 1
                End If
            End If
        End While
        Return r
    End Function

    Private Shared ReadOnly Inicios() As String = {"select", "insert", "update", "delete", "exec", "execute", "set", "declare",
        "if", "begin", "end", "commit", "rollback", "use", "print", "return", "while", "create", "drop", "truncate", "alter"}

    Private Function EsInicio(ByVal t As Token) As Boolean
        Return t.Clase = "i"c AndAlso Inicios.Contains(t.Texto.ToLowerInvariant())
    End Function

    ' Splits a batch into statements at ";" and at the words that start one.
    Private Function Divide(ByVal toks As List(Of Token)) As List(Of List(Of Token))
        Dim r As New List(Of List(Of Token))
        Dim actual As New List(Of Token)
        Dim nivel As Integer = 0
        For k As Integer = 0 To toks.Count - 1
            Dim t As Token = toks(k)
            If t.Es("(") Then nivel += 1
            If t.Es(")") Then nivel -= 1
            If nivel = 0 AndAlso t.Es(";") Then
                If actual.Count > 0 Then r.Add(actual)
                actual = New List(Of Token)
                Continue For
            End If
            Dim corta As Boolean = nivel = 0 AndAlso actual.Count > 0 AndAlso EsInicio(t)
            If corta AndAlso t.Es("set") AndAlso actual(0).Es("update") Then corta = False
            If corta AndAlso t.Es("select") AndAlso (actual(0).Es("insert") OrElse toks(k - 1).Es("union") OrElse toks(k - 1).Es("all")) Then corta = False
            If corta Then
                r.Add(actual)
                actual = New List(Of Token)
            End If
            actual.Add(t)
        Next
        If actual.Count > 0 Then r.Add(actual)
        Return r
    End Function

    Private Function BuscaPar(ByVal pars As List(Of Parametro), ByVal nombre As String) As Parametro
        For Each p In pars
            If String.Equals(p.Nombre, nombre, StringComparison.OrdinalIgnoreCase) Then Return p
        Next
        Return Nothing
    End Function

    ' A value written in the statement: @parameter, literal, NULL, -number, getdate().
    Private Function Valor(ByVal s As List(Of Token), ByRef i As Integer, ByVal pars As List(Of Parametro)) As Object
        Dim t As Token = s(i)
        Select Case t.Clase
            Case "v"c
                i += 1
                If t.Texto.StartsWith("@@") Then Throw New NoLegible
                Dim p As Parametro = BuscaPar(pars, t.Texto)
                If p Is Nothing Then Throw New NoLegible
                Return p.Valor
            Case "s"c
                i += 1
                Return t.Texto
            Case "n"c
                i += 1
                Return Numero(t.Texto)
            Case Else
                If t.Es("-") AndAlso i + 1 < s.Count AndAlso s(i + 1).Clase = "n"c Then
                    i += 2
                    Return -CDec(Numero(s(i - 1).Texto))
                End If
                If t.Es("null") Then i += 1 : Return Nothing
                If t.Es("getdate") AndAlso i + 2 < s.Count AndAlso s(i + 1).Es("(") AndAlso s(i + 2).Es(")") Then
                    i += 3
                    Return DateTime.Now
                End If
                Throw New NoLegible
        End Select
    End Function

    Private Function Numero(ByVal texto As String) As Object
        If texto.Contains(".") Then Return Decimal.Parse(texto, CultureInfo.InvariantCulture)
        Dim l As Long = Long.Parse(texto, CultureInfo.InvariantCulture)
        If l <= Integer.MaxValue Then Return CInt(l)
        Return l
    End Function

    ' [db.][schema.]name: returns the database (or Nothing) and the name.
    Private Function NombreCompuesto(ByVal s As List(Of Token), ByRef i As Integer, ByRef baseDatos As String) As String
        Dim partes As New List(Of String)
        If s(i).Clase <> "i"c Then Throw New NoLegible
        partes.Add(s(i).Texto) : i += 1
        While i + 1 < s.Count AndAlso s(i).Es(".")
            If s(i + 1).Es(".") Then
                partes.Add("") : i += 1
            Else
                partes.Add(s(i + 1).Texto) : i += 2
            End If
        End While
        baseDatos = If(partes.Count >= 3, partes(partes.Count - 3), Nothing)
        Return partes(partes.Count - 1)
    End Function

    Private Function Fin(ByVal s As List(Of Token), ByVal i As Integer) As Boolean
        Return i >= s.Count
    End Function
#End Region

#Region "Procedimientos"
    ' [EXEC] [@r =] name [@p =] value [OUTPUT], ...
    Private Sub Ejecutar(ByVal s As List(Of Token), ByVal i As Integer, ByVal pars As List(Of Parametro), ByVal resp As Respuesta)
        If i + 1 < s.Count AndAlso s(i).Clase = "v"c AndAlso s(i + 1).Es("=") Then i += 2
        Dim bd As String = Nothing
        Dim nombre As String = NombreCompuesto(s, i, bd)
        Dim args As New List(Of Argumento)
        While Not Fin(s, i)
            Dim a As New Argumento With {.Posicional = True}
            If i + 1 < s.Count AndAlso s(i).Clase = "v"c AndAlso s(i + 1).Es("=") Then
                a.Nombre = s(i).Texto.TrimStart("@"c)
                a.Posicional = False
                i += 2
            End If
            If s(i).Clase = "v"c AndAlso Not s(i).Texto.StartsWith("@@") Then
                If a.Nombre Is Nothing Then a.Nombre = s(i).Texto.TrimStart("@"c)
                a.Par = BuscaPar(pars, s(i).Texto)
                If a.Par IsNot Nothing Then a.Valor = a.Par.Valor
                i += 1
            ElseIf s(i).Es("default") Then
                i += 1
            Else
                Try
                    a.Valor = Valor(s, i, pars)
                Catch ex As NoLegible
                    i += 1
                End Try
            End If
            If Not Fin(s, i) AndAlso (s(i).Es("output") OrElse s(i).Es("out")) Then
                a.Salida = a.Par IsNot Nothing
                i += 1
            End If
            args.Add(a)
            If Not Fin(s, i) AndAlso s(i).Es(",") Then i += 1
        End While
        Dim antes As String = BaseDatos
        If bd IsNot Nothing AndAlso bd <> "" Then BaseDatos = bd
        Try
            Procedimiento(nombre, args, resp)
        Finally
            BaseDatos = antes
        End Try
    End Sub

    Private Shared ReadOnly VerbosGrabar() As String = {"grabar", "guardar", "insert", "nuevo", "agrega", "actualiza", "modifica", "crea"}
    Private Shared ReadOnly VerbosBuscar() As String = {"busca", "edita", "selecciona", "llena", "lista", "consulta", "carga", "lee", "trae", "obtener", "mostrar", "inicio", "enviamail"}
    Private Shared ReadOnly VerbosBorrar() As String = {"elimina", "borra"}

    ' TORVEREX_<Table>_<Verb>: the verb says what is done to table <Table> with the arguments.
    Private Sub Procedimiento(ByVal nombre As String, ByVal args As List(Of Argumento), ByVal resp As Respuesta)
        Dim punto As Integer = nombre.LastIndexOf("."c)
        If punto >= 0 Then nombre = nombre.Substring(punto + 1)
        ' An RPC names the procedure as written, quoted or not: [TORVEREX_...].
        nombre = nombre.Trim().TrimStart("["c).TrimEnd("]"c)
        Dim tabla As String = Nothing, verbo As String = ""
        Const Prefijo As String = "TORVEREX_"
        ' The verb is the last part; a read verb may come before a last part that refines it
        ' (TORVEREX_admin_usuariosopciones_Consultar_menu). Names without the prefix
        ' (Admin_sesion_guardar, ContBoletaGarantia_Buscar) follow the same rule; a name with no
        ' verb the rules know gets an empty result, as anything the stand-in can't read.
        Dim partes() As String = If(nombre.StartsWith(Prefijo, StringComparison.OrdinalIgnoreCase), nombre.Substring(Prefijo.Length), nombre).Split("_"c)
        For k As Integer = partes.Length - 1 To 1 Step -1
            Dim v As String = partes(k).ToLowerInvariant()
            If k = partes.Length - 1 OrElse v = "ver" OrElse VerbosBuscar.Any(Function(x) v.StartsWith(x)) Then
                tabla = String.Join("_", partes, 0, k)
                verbo = v
                If k < partes.Length - 1 OrElse VerbosBuscar.Any(Function(x) v.StartsWith(x)) OrElse VerbosGrabar.Any(Function(x) v.StartsWith(x)) OrElse VerbosBorrar.Any(Function(x) v.StartsWith(x)) OrElse v = "ver" Then Exit For
            End If
        Next
        ' Arguments an exec passes by position stand for the columns the schema lists for the
        ' procedure, in order (the caller's variable names do not count, as in SQL Server).
        Dim orden As List(Of String) = Nothing
        If Almacen.ParametrosProc.TryGetValue(nombre, orden) Then
            For k As Integer = 0 To Math.Min(orden.Count, args.Count) - 1
                If args(k).Posicional Then args(k).Nombre = If(orden(k) = "", Nothing, orden(k))
            Next
        End If
        ' A numbering procedure: one more than the largest value of the column among the rows
        ' the arguments select.
        Dim siguiente() As String = Nothing
        If Almacen.SiguienteProc.TryGetValue(nombre, siguiente) Then
            Dim tn As Tabla = Almacen.ObtenTabla(BaseDatos, siguiente(1))
            Dim max As Long = 0
            For Each f In Filtra(tn, args)
                Dim d As Decimal
                Dim v As Object = Campo(f, siguiente(2))
                If v IsNot Nothing AndAlso Decimal.TryParse(Convert.ToString(v, CultureInfo.InvariantCulture), NumberStyles.Float, CultureInfo.InvariantCulture, d) AndAlso d > max Then max = CLng(Decimal.Truncate(d))
            Next
            Dim n As New Conjunto With {.Comando = CmdSelect, .Columnas = New List(Of Columna) From {New Columna With {.Nombre = siguiente(0), .Tipo = "bigint"}}}
            n.Filas.Add(New Object() {max + 1})
            resp.Conjuntos.Add(n)
            Return
        End If
        ' A parameter the schema states is a mode or a flag stands for no column.
        Dim modos As List(Of String) = Nothing
        If Almacen.ModoProc.TryGetValue(nombre, modos) Then
            For Each a In args
                If a.Nombre IsNot Nothing AndAlso modos.Contains(a.Nombre, StringComparer.OrdinalIgnoreCase) Then a.Nombre = Nothing
            Next
        End If
        If String.Equals(tabla, "CONTROL", StringComparison.OrdinalIgnoreCase) AndAlso verbo = "elimina" Then
            ControlElimina(args, resp)
            Return
        End If
        Dim clase As String = ""
        If tabla IsNot Nothing Then
            If VerbosGrabar.Any(Function(v) verbo.StartsWith(v)) Then clase = "grabar"
            If verbo = "ver" OrElse VerbosBuscar.Any(Function(v) verbo.StartsWith(v)) Then clase = "buscar"
            If VerbosBorrar.Any(Function(v) verbo.StartsWith(v)) Then clase = "borrar"
            ' An Importar whose result the schema lists (TORVEREX_VITesoreriaDetPago_Importar) reads
            ' the rows its arguments select: those the program saved to be imported.
            If verbo = "importar" AndAlso Almacen.ColumnasProc.ContainsKey(nombre) Then clase = "buscar"
        End If
        ' A procedure the schema gives a rule (Reglas.vb) follows it, whatever its verb.
        If Regla(nombre, args, resp) Then
            OrdenaPorArgumento(nombre, args, resp)
            Return
        End If
        If clase = "" Then
            ' Any other verb: an empty result, with the columns the schema lists for it (none listed:
            ' one unnamed column, as a result needs one for the caller to see a table).
            Dim c As New Conjunto With {.Comando = CmdExec, .Columnas = New List(Of Columna) From {New Columna With {.Nombre = ""}}}
            Dim cols As List(Of String()) = Nothing
            If Almacen.ColumnasProc.TryGetValue(nombre, cols) Then
                c.Columnas = cols.Select(Function(x) New Columna With {.Nombre = x(0), .Tipo = x(1)}).ToList()
            End If
            resp.Conjuntos.Add(c)
            Return
        End If

        Dim t As Tabla = Almacen.ObtenTabla(BaseDatos, tabla)
        ' A parameter the schema gives another column name in this table stands for that column.
        Renombra(t, args)
        Select Case clase
            Case "buscar"
                resp.Conjuntos.Add(Resultado(nombre, t, Une(t, Filtra(t, args, nombre, verbo)), Nothing))
            Case "borrar"
                Dim filas = Filtra(t, args, Nothing, verbo)
                If Not args.Any(Function(a) a.Nombre IsNot Nothing AndAlso t.TieneColumna(a.Nombre) AndAlso Not Valores.Vacio(a.Nombre, a.Valor)) Then filas.Clear()
                For Each f In filas
                    t.Filas.Remove(f)
                Next
                resp.Conjuntos.Add(New Conjunto With {.Comando = CmdDelete, .Cuenta = filas.Count})
            Case "grabar"
                Dim clave As String = Nothing
                Dim fila = Graba(t, args, clave, tabla)
                ' A caller that asks for output parameters gets them alone, as from a procedure
                ' that answers through them: a reader it has not closed has them then (FormEObras).
                Dim hecho As Conjunto = Resultado(nombre, t, New List(Of Dictionary(Of String, Object)) From {fila}, clave)
                If args.Any(Function(a) a.Salida) Then hecho = New Conjunto With {.Cuenta = 1}
                hecho.Comando = CmdInsert
                resp.Conjuntos.Add(hecho)
                SalidasDeGrabacion(t, args, fila, clave)
        End Select
    End Sub

    ' Output parameters of a save come back with the saved row's value: <Column>Act or
    ' <Column>Out (the program's way of reading back a key or number) that column, else the
    ' column of their own name; a result or error code (@Result..., @NroError) 0, the callers'
    ' "done"; any other number the saved key. None comes back NULL.
    Private Sub SalidasDeGrabacion(ByVal t As Tabla, ByVal args As List(Of Argumento), ByVal fila As Dictionary(Of String, Object), ByVal clave As String)
        Dim nombres As Dictionary(Of String, String) = Nothing
        Almacen.AliasColumna.TryGetValue(t.Nombre, nombres)
        For Each a In args
            If Not a.Salida OrElse a.Nombre Is Nothing OrElse a.Par Is Nothing Then Continue For
            Dim col As String = ColumnaDeSalida(a.Nombre, fila, nombres)
            Dim v As Object = Nothing
            If col IsNot Nothing Then v = Valores.Convierte(fila(col), If(a.Par.Tipo, "nvarchar"))
            If v Is Nothing AndAlso (a.Nombre.StartsWith("Result", StringComparison.OrdinalIgnoreCase) OrElse a.Nombre.EndsWith("Error", StringComparison.OrdinalIgnoreCase)) Then v = 0
            If v Is Nothing AndAlso clave IsNot Nothing Then v = Valores.Convierte(Campo(fila, clave), If(a.Par.Tipo, "nvarchar"))
            If v Is Nothing Then v = If(Valores.EsTipoNumero(a.Par.Tipo), Valores.Convierte(0, a.Par.Tipo), CObj(""))
            a.Par.Valor = v
        Next
    End Sub

    ' Rows whose columns equal every non-empty argument that names a column. In a read (verb
    ' given): a number 0 is "any" as an empty value is; a name or description (Nombre...,
    ' Descripcion..., RazonSocial..., Glosa...) or a column the schema's `contiene` line lists
    ' matches by containment, except in an Editar; an Editar that selects its record by a key of 0
    ' or empty and by nothing else besides the client, company, work and year answers no row, and
    ' an Eliminar/Borrar (verb given, not a read) that names its record so deletes none. A `busca`
    ' rule's read (verb "regla") matches text so too, while its 0 stays a value.
    Private Function Filtra(ByVal t As Tabla, ByVal args As List(Of Argumento), Optional ByVal proc As String = Nothing, Optional ByVal verbo As String = Nothing) As List(Of Dictionary(Of String, Object))
        Dim borrar As Boolean = verbo IsNot Nothing AndAlso VerbosBorrar.Any(Function(v) verbo.StartsWith(v))
        Dim lectura As Boolean = verbo IsNot Nothing AndAlso Not borrar
        Dim editar As Boolean = lectura AndAlso verbo.StartsWith("edita")
        Dim nombrados = args.Where(Function(a) a.Nombre IsNot Nothing AndAlso Not a.SoloRespuesta() AndAlso t.TieneColumna(a.Nombre)).ToList()
        Dim filtros = nombrados.Where(Function(a) Not Valores.Vacio(a.Nombre, a.Valor) AndAlso Not (lectura AndAlso verbo <> "regla" AndAlso EsCero(a.Valor))).ToList()
        If (editar OrElse borrar) AndAlso nombrados.Count > filtros.Count AndAlso Not filtros.Any(Function(a) Not EsAmbito(a.Nombre)) Then Return New List(Of Dictionary(Of String, Object))
        Dim contiene As List(Of String) = Nothing
        If proc Is Nothing OrElse Not Almacen.ContieneProc.TryGetValue(proc, contiene) Then contiene = New List(Of String)
        Return t.Filas.Where(Function(f) filtros.All(Function(a)
                                                         Dim v As Object = Campo(f, a.Nombre)
                                                         If lectura AndAlso Not editar AndAlso TypeOf v Is String AndAlso TypeOf a.Valor Is String AndAlso
                                                            (EsTextoLibre(a.Nombre) OrElse contiene.Contains(a.Nombre, StringComparer.OrdinalIgnoreCase)) Then
                                                             Return CStr(v).IndexOf(CStr(a.Valor).Trim(), StringComparison.OrdinalIgnoreCase) >= 0
                                                         End If
                                                         Return Valores.Iguales(v, a.Valor, t.TipoDe(a.Nombre))
                                                     End Function)).ToList()
    End Function

    ' 0, as a number or as the text "0" (FormBContMov sends an empty voucher number as "0").
    Private Shared Function EsCero(ByVal v As Object) As Boolean
        Return Valores.EsNumero(v) AndAlso Convert.ToDecimal(v) = 0D OrElse TypeOf v Is String AndAlso CStr(v).Trim() = "0"
    End Function

    ' The client and company (and the work) every row of a company carries, and the year of a
    ' yearly record (the chart of accounts of each year).
    Private Shared Function EsAmbito(ByVal col As String) As Boolean
        Return {"cliente", "cliente1", "codigocliente", "empresa", "obra", "ano"}.Contains(col.ToLowerInvariant())
    End Function

    ' A name or description the search screens offer as free text.
    Private Shared Function EsTextoLibre(ByVal col As String) As Boolean
        Return {"nombre", "descripcion", "razonsocial", "glosa"}.Any(Function(x) col.StartsWith(x, StringComparison.OrdinalIgnoreCase))
    End Function

    Private Function Campo(ByVal f As Dictionary(Of String, Object), ByVal col As String) As Object
        Dim v As Object = Nothing
        f.TryGetValue(col, v)
        Return v
    End Function

    ' The column an output parameter reads back: <Column>Act or <Column>Out (through the table's
    ' parameter aliases), else its own name; Nothing when the row has neither.
    Private Function ColumnaDeSalida(ByVal nombre As String, ByVal fila As Dictionary(Of String, Object), ByVal nombres As Dictionary(Of String, String)) As String
        Dim base As String = BaseDeSalida(nombre, nombres)
        If base IsNot Nothing AndAlso fila.ContainsKey(base) Then Return base
        If fila.ContainsKey(nombre) Then Return nombre
        Return Nothing
    End Function

    Private Function BaseDeSalida(ByVal nombre As String, ByVal nombres As Dictionary(Of String, String)) As String
        If nombre.Length <= 3 OrElse Not (nombre.EndsWith("Act", StringComparison.OrdinalIgnoreCase) OrElse nombre.EndsWith("Out", StringComparison.OrdinalIgnoreCase)) Then Return Nothing
        Dim base As String = nombre.Substring(0, nombre.Length - 3)
        If nombres IsNot Nothing AndAlso nombres.ContainsKey(base) Then base = nombres(base)
        Return base
    End Function

    ' Next number of a column: one more than the largest number it holds (numbers kept as text
    ' count) among the rows sharing the given values of the columns the schema's `numera` line
    ' lists (Graba writes a Col(n) of that line as text of n digits, zero-filled); without one, an
    ' Id... column across the table, any other (NroAvance...) among the rows of the same client
    ' and company; an Id... column's is past every id it has given too (Tabla.Identidad).
    Private Function Siguiente(ByVal t As Tabla, ByVal col As String, ByVal args As List(Of Argumento)) As Long
        Dim por As List(Of String) = Nothing
        Dim cols As Dictionary(Of String, List(Of String)) = Nothing
        If Not Almacen.NumeraTabla.TryGetValue(t.Nombre, cols) OrElse Not cols.TryGetValue(col, por) Then
            por = If(Valores.EsId(col), New List(Of String), New List(Of String) From {"Cliente", "Cliente1", "CodigoCliente", "Empresa"})
        End If
        Dim ambito = args.Where(Function(a) a.Nombre IsNot Nothing AndAlso Not a.SoloRespuesta() AndAlso por.Contains(a.Nombre, StringComparer.OrdinalIgnoreCase) AndAlso Not Valores.Vacio(a.Nombre, a.Valor)).ToList()
        Dim max As Long = 0
        For Each f In t.Filas
            If Not ambito.All(Function(a) Valores.Iguales(Campo(f, a.Nombre), a.Valor, t.TipoDe(a.Nombre))) Then Continue For
            Dim d As Decimal
            Dim v As Object = Campo(f, col)
            If v IsNot Nothing AndAlso Decimal.TryParse(Convert.ToString(v, CultureInfo.InvariantCulture), NumberStyles.Float, CultureInfo.InvariantCulture, d) AndAlso d > max Then max = CLng(Decimal.Truncate(d))
        Next
        Return If(por.Count = 0, t.Identidad(col, max + 1), max + 1)
    End Function

    ' Inserts or updates one row from the arguments. The key is the schema's `clave` (one or
    ' several columns), else the Id... arguments. A key column given empty (0 or blank) is
    ' numbered and the row is new: of several Id... columns the one whose name the table's name
    ' holds, else the first; of a stated key its single column or its Id..., number or `numera` columns. A
    ' column the caller asks back as a number (<Column>Act / <Column>Out) and passes empty or not at
    ' all is numbered on a new row too. Otherwise the row whose key columns equal the given ones is
    ' updated, only the columns passed changing; without such a row one is added. Another name of
    ' the table (nombre, as the procedure calls it) may state a key of its own (TesoreriaVI). Of a
    ' key of several columns, an Id... column that names another table is a value, 0 included
    ' (mpartidas: the master items are those of budget 0).
    Private Function Graba(ByVal t As Tabla, ByVal args As List(Of Argumento), ByRef clave As String, Optional ByVal nombre As String = Nothing) As Dictionary(Of String, Object)
        Dim nombrados = args.Where(Function(a) a.Nombre IsNot Nothing AndAlso a.Nombre <> "" AndAlso Not a.SoloRespuesta()).ToList()
        For Each a In nombrados
            t.AgregaColumna(a.Nombre, If(a.Valor IsNot Nothing, Valores.TipoDeValor(a.Valor), If(a.Par IsNot Nothing AndAlso a.Par.Tipo IsNot Nothing, a.Par.Tipo, "nvarchar")))
        Next
        ' Key column -> the parameter that carries its stored value.
        Dim declaradas As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        For Each c In Almacen.Claves(If(nombre IsNot Nothing AndAlso Almacen.ClaveTabla.ContainsKey(nombre), nombre, t.Nombre))
            Dim p() As String = c.Split("="c)
            declaradas(p(0).Trim()) = p(p.Length - 1).Trim()
        Next
        Dim ids = nombrados.Where(Function(a) Valores.EsId(a.Nombre)).ToList()
        Dim vacios = ids.Where(Function(a) Valores.Vacio(a.Nombre, a.Valor)).ToList()
        Dim columnaDe = Function(a As Argumento) a.Nombre
        If declaradas.Count > 0 Then
            ids = nombrados.Where(Function(a) declaradas.Values.Contains(a.Nombre, StringComparer.OrdinalIgnoreCase)).ToList()
            columnaDe = Function(a As Argumento) declaradas.First(Function(k) String.Equals(k.Value, a.Nombre, StringComparison.OrdinalIgnoreCase)).Key
            vacios = ids.Where(Function(a) declaradas.ContainsKey(a.Nombre) AndAlso (Valores.Vacio(a.Nombre, a.Valor) OrElse EsCero(a.Valor)) AndAlso
                (declaradas.Count = 1 OrElse If(Valores.EsId(a.Nombre), t.Nombre.IndexOf(a.Nombre.Substring(2), StringComparison.OrdinalIgnoreCase) >= 0, Valores.EsTipoNumero(t.TipoDe(a.Nombre)) OrElse
                (Almacen.NumeraTabla.ContainsKey(t.Nombre) AndAlso Almacen.NumeraTabla(t.Nombre).ContainsKey(a.Nombre))))).ToList()
        End If
        Dim fila As Dictionary(Of String, Object) = Nothing
        Dim numeradas As New List(Of String)
        If vacios.Count > 0 Then
            Dim nueva As Argumento = vacios.FirstOrDefault(Function(a) t.Nombre.IndexOf(a.Nombre.Substring(2), StringComparison.OrdinalIgnoreCase) >= 0 AndAlso a.Nombre.Length > 2)
            If nueva Is Nothing Then nueva = vacios(0)
            clave = nueva.Nombre
            numeradas.AddRange(If(declaradas.Count > 0, vacios, New List(Of Argumento) From {nueva}).Select(Function(a) a.Nombre))
        ElseIf ids.Count > 0 Then
            clave = ids(0).Nombre
            fila = t.Filas.FirstOrDefault(Function(f) ids.All(Function(a) Valores.Iguales(Campo(f, columnaDe(a)), a.Valor, t.TipoDe(columnaDe(a)))))
        End If
        Dim filaEsNueva As Boolean = fila Is Nothing
        If filaEsNueva Then
            fila = t.NuevaFila()
            ' A declared Id... key of the table that the save does not pass is numbered, as an INSERT
            ' does (FormEContBloqueoFactura blocks a document without its Id and unblocks it by that
            ' Id; madjuntos: IdAdjunto; a PlanOK payment saved by its code: IdDetPago), and so is one its
            ' `numera` line numbers (a budget folder's Carpeta).
            Dim propia = Almacen.Claves(t.Nombre).Select(Function(c) c.Split("="c)(0).Trim()).ToList()
            Dim numera As Dictionary(Of String, List(Of String)) = Nothing
            Almacen.NumeraTabla.TryGetValue(t.Nombre, numera)
            If propia.Count = 1 AndAlso (Valores.EsId(propia(0)) OrElse numera IsNot Nothing AndAlso numera.ContainsKey(propia(0))) AndAlso Not nombrados.Any(Function(a) String.Equals(a.Nombre, propia(0), StringComparison.OrdinalIgnoreCase)) Then
                clave = propia(0)
                numeradas.Add(clave)
            End If
            ' A column of the table's `numera` line given 0 or empty (a new quote's NroCotObra).
            If numera IsNot Nothing Then numeradas.AddRange(nombrados.Where(Function(a) numera.ContainsKey(a.Nombre) AndAlso
                (Valores.Vacio(a.Nombre, a.Valor) OrElse EsCero(a.Valor)) AndAlso Not numeradas.Contains(a.Nombre, StringComparer.OrdinalIgnoreCase)).Select(Function(a) a.Nombre).ToList())
            ' Numbers the caller asks back.
            Dim nombres As Dictionary(Of String, String) = Nothing
            Almacen.AliasColumna.TryGetValue(t.Nombre, nombres)
            For Each a In args.Where(Function(x) x.Salida AndAlso x.Nombre IsNot Nothing AndAlso x.Par IsNot Nothing AndAlso Valores.EsTipoNumero(x.Par.Tipo))
                Dim base As String = BaseDeSalida(a.Nombre, nombres)
                If base Is Nothing OrElse numeradas.Contains(base, StringComparer.OrdinalIgnoreCase) Then Continue For
                Dim dada As Argumento = nombrados.FirstOrDefault(Function(x) String.Equals(x.Nombre, base, StringComparison.OrdinalIgnoreCase))
                If dada IsNot Nothing AndAlso Not Valores.Vacio("Id", dada.Valor) Then Continue For
                t.AgregaColumna(base, a.Par.Tipo)
                numeradas.Add(base)
            Next
        End If
        For Each a In nombrados
            fila(a.Nombre) = Valores.Convierte(a.Valor, t.TipoDe(a.Nombre))
        Next
        For Each col In numeradas
            Dim ancho As Integer
            fila(col) = If(Almacen.AnchoNumera.TryGetValue(t.Nombre & "|" & col, ancho), CObj(Siguiente(t, col, args).ToString(CultureInfo.InvariantCulture).PadLeft(ancho, "0"c)),
                           Valores.Convierte(Siguiente(t, col, args), t.TipoDe(col)))
            Dim dada As Argumento = nombrados.FirstOrDefault(Function(x) String.Equals(x.Nombre, col, StringComparison.OrdinalIgnoreCase))
            If dada IsNot Nothing Then dada.Valor = fila(col)
        Next
        If filaEsNueva Then t.Filas.Add(fila)
        Copia(t, fila, nombrados)
        Calcula(t, fila, nombrados)
        Return fila
    End Function

    ' What the schema says a save of the table takes from another table (copia lines): the
    ' columns of the last saved row of the other table whose columns equal the saved row's (the
    ' approvers of a document's approval state from the work's approvers, then their names and
    ' mails from the users). A column the save passes itself (not empty) keeps its value, and a row
    ' whose own record to match by, the last of the values, is left empty (a resource code or person)
    ' takes nothing (a blank work does: the company's book approvers);
    ' `une` lines (lineas) are the same copies made on a read.
    Private Sub Copia(ByVal t As Tabla, ByVal fila As Dictionary(Of String, Object), Optional ByVal dadas As List(Of Argumento) = Nothing, Optional ByVal lineas As Dictionary(Of String, List(Of String())) = Nothing)
        Dim lista As List(Of String()) = Nothing
        If Not If(lineas, Almacen.CopiaTabla).TryGetValue(t.Nombre, lista) Then Return
        For Each c In lista
            Dim otra As Tabla = Almacen.ObtenTabla(BaseDatos, c(0))
            Dim pares = c(2).Split(","c).Select(Function(x) x.Split("="c).Select(Function(y) y.Trim()).ToArray()).ToList()
            If Valores.Vacio(pares.Last().Last(), Campo(fila, pares.Last().Last())) Then Continue For
            ' OtherCol='value': Other's rows holding that value (an advance's invoice, Origen 'EPAdelanto').
            Dim fuente = otra.Filas.LastOrDefault(Function(f) pares.All(Function(p) Valores.Iguales(Campo(f, p(0)), If(p.Last().StartsWith("'"), CObj(p.Last().Trim("'"c)), Campo(fila, p(p.Length - 1))), otra.TipoDe(p(0)))))
            If fuente Is Nothing Then Continue For
            For Each parte In c(1).Split(","c)
                Dim p() As String = parte.Split("="c).Select(Function(y) y.Trim()).ToArray()
                If dadas IsNot Nothing AndAlso dadas.Any(Function(a) String.Equals(a.Nombre, p(0), StringComparison.OrdinalIgnoreCase) AndAlso Not Valores.Vacio(a.Nombre, a.Valor)) Then Continue For
                t.AgregaColumna(p(0), otra.TipoDe(p(p.Length - 1)))
                fila(p(0)) = Valores.Convierte(Campo(fuente, p(p.Length - 1)), t.TipoDe(p(0)))
            Next
        Next
    End Sub

    ' TORVEREX_CONTROL_ELIMINA @cliente, @empresa, @Tipo, @Clave, @Fecha, @Resultado OUTPUT: the
    ' callers refuse the delete when @Resultado is "No" and go on otherwise. The record of kind
    ' @Tipo (the schema's `control` line: its table and key column; else a column of the kind's
    ' name outside the tables whose name holds it) is used when a row of another table of the
    ' company holds @Clave in that column (with `en <Holder>.<Col> Col=value...`: a row of that table with
    ' those values, in its column): then "No", else "Si".
    Private Sub ControlElimina(ByVal args As List(Of Argumento), ByVal resp As Respuesta)
        Dim dato = Function(n As String) args.FirstOrDefault(Function(a) String.Equals(a.Nombre, n, StringComparison.OrdinalIgnoreCase))
        Dim tipo As String = Convert.ToString(If(dato("Tipo")?.Valor, "")).Trim()
        Dim valorClave As String = Convert.ToString(If(dato("Clave")?.Valor, ""), CultureInfo.InvariantCulture).Trim()
        Dim empresa As Object = dato("Empresa")?.Valor
        Dim destino() As String = Nothing
        If Not Almacen.ControlTipo.TryGetValue(tipo, destino) Then destino = New String() {Nothing, tipo}
        Dim usado As Boolean = False
        Dim en() As String = If(destino.Length > 3, destino(3).Split("."c), Nothing), col As String = If(en Is Nothing, destino(1), en(1))
        For Each t In Almacen.Tablas(BaseDatos)
            If String.Equals(t.Nombre, destino(0), StringComparison.OrdinalIgnoreCase) OrElse Not t.TieneColumna(col) Then Continue For
            If destino(0) Is Nothing AndAlso t.Nombre.IndexOf(tipo, StringComparison.OrdinalIgnoreCase) >= 0 Then Continue For
            If en IsNot Nothing AndAlso Not String.Equals(t.Nombre, en(0), StringComparison.OrdinalIgnoreCase) Then Continue For
            If t.Filas.Any(Function(f) Valores.Iguales(Campo(f, col), valorClave, t.TipoDe(col)) AndAlso Cumple(t, f, Fijos(destino, 4), args) AndAlso
                               (empresa Is Nothing OrElse Not f.ContainsKey("Empresa") OrElse Valores.Iguales(Campo(f, "Empresa"), empresa, t.TipoDe("Empresa")))) Then usado = True
        Next
        Dim r As Argumento = dato("Resultado")
        If r IsNot Nothing AndAlso r.Par IsNot Nothing Then r.Par.Valor = If(usado, "No", "Si")
        resp.Conjuntos.Add(New Conjunto With {.Comando = CmdExec})
    End Sub

    ' The rows as a result: the procedure's columns from the schema first, in the type its line
    ' gives them (an untyped one in the table's), those the table lacks NULL or from the column they
    ' are another name of; else the key first (so that ExecuteScalar reads it); then the table's other columns.
    Private Function Resultado(ByVal proc As String, ByVal t As Tabla, ByVal filas As List(Of Dictionary(Of String, Object)), ByVal clave As String) As Conjunto
        Dim c As New Conjunto With {.Comando = CmdSelect, .Columnas = New List(Of Columna)}
        Dim cols As List(Of String()) = Nothing
        If Almacen.ColumnasProc.TryGetValue(proc, cols) Then
            For Each x In cols
                c.Columnas.Add(New Columna With {.Nombre = x(0), .Tipo = If(t.TieneColumna(x(0)) AndAlso x(1) = "nvarchar", t.TipoDe(x(0)), x(1))})
            Next
        ElseIf clave IsNot Nothing Then
            c.Columnas.Add(New Columna With {.Nombre = t.Columnas.First(Function(n) String.Equals(n, clave, StringComparison.OrdinalIgnoreCase)), .Tipo = t.TipoDe(clave)})
        End If
        For Each n In t.Columnas
            If Not c.Columnas.Exists(Function(x) String.Equals(x.Nombre, n, StringComparison.OrdinalIgnoreCase)) Then c.Columnas.Add(New Columna With {.Nombre = n, .Tipo = t.TipoDe(n)})
        Next
        Dim nombres As Dictionary(Of String, String) = Nothing
        Almacen.AliasColumna.TryGetValue(t.Nombre, nombres)
        For Each f In filas
            c.Filas.Add(c.Columnas.Select(Function(col) Defecto(proc, t, col.Nombre, If(Not t.TieneColumna(col.Nombre) AndAlso nombres IsNot Nothing AndAlso nombres.ContainsKey(col.Nombre), Campo(f, nombres(col.Nombre)), Campo(f, col.Nombre)))).ToArray())
        Next
        Return c
    End Function
#End Region

#Region "SQL"
    ' One item of a select list: a column, isnull(column, value), rtrim(column), count/sum/max, or a
    ' value.
    Private Class Elemento
        Public Nombre As String = ""
        Public Columna As String
        Public Defecto As Object
        Public Agregado As String
        Public Todas As Boolean
        Public Recorta As Boolean
        Public EsValor As Boolean
        Public Valor As Object
        Public Legible As Boolean = True
    End Class

    ' SELECT ... UNION [ALL] SELECT ... [ORDER BY columns of the result].
    Private Function Union(ByVal s As List(Of Token), ByVal pars As List(Of Parametro)) As Conjunto
        Dim partes As New List(Of List(Of Token)) From {New List(Of Token)}
        Dim todas As Boolean = False
        Dim nivel As Integer = 0
        For k As Integer = 0 To s.Count - 1
            If s(k).Es("(") Then nivel += 1
            If s(k).Es(")") Then nivel -= 1
            If nivel = 0 AndAlso s(k).Es("union") Then
                If k + 1 < s.Count AndAlso s(k + 1).Es("all") Then todas = True : k += 1
                partes.Add(New List(Of Token))
                Continue For
            End If
            partes(partes.Count - 1).Add(s(k))
        Next
        If partes.Count = 1 Then Return Seleccion(s, pars)
        ' The ORDER BY after the last part orders the whole result.
        Dim ultima As List(Of Token) = partes(partes.Count - 1)
        Dim orden As New List(Of Token)
        nivel = 0
        For k As Integer = 0 To ultima.Count - 2
            If ultima(k).Es("(") Then nivel += 1
            If ultima(k).Es(")") Then nivel -= 1
            If nivel = 0 AndAlso ultima(k).Es("order") AndAlso ultima(k + 1).Es("by") Then
                orden = ultima.Skip(k + 2).ToList()
                partes(partes.Count - 1) = ultima.Take(k).ToList()
                Exit For
            End If
        Next
        Dim c As Conjunto = Nothing
        For Each parte In partes
            If parte.Count = 0 OrElse Not parte(0).Es("select") Then Return New Conjunto With {.Comando = CmdSelect, .Columnas = If(c IsNot Nothing, c.Columnas, New List(Of Columna))}
            Dim r As Conjunto = Seleccion(parte, pars)
            If c Is Nothing Then
                c = r
                Continue For
            End If
            If r.Columnas.Count <> c.Columnas.Count Then
                c.Filas.Clear()
                Return c
            End If
            c.Filas.AddRange(r.Filas)
        Next
        If Not todas Then
            Dim unicas As New List(Of Object())
            For Each f In c.Filas
                If Not unicas.Any(Function(x) Enumerable.Range(0, f.Length).All(Function(k) Compara(x(k), f(k)) = 0)) Then unicas.Add(f)
            Next
            c.Filas = unicas
        End If
        Dim claves As New List(Of KeyValuePair(Of Integer, Boolean))
        Dim i As Integer = 0
        While i < orden.Count
            Dim col As Integer = c.Columnas.FindIndex(Function(x) orden(i).Clase = "i"c AndAlso String.Equals(x.Nombre, orden(i).Texto, StringComparison.OrdinalIgnoreCase))
            i += 1
            Dim desc As Boolean = i < orden.Count AndAlso orden(i).Es("desc")
            If i < orden.Count AndAlso (orden(i).Es("asc") OrElse orden(i).Es("desc")) Then i += 1
            If col >= 0 Then claves.Add(New KeyValuePair(Of Integer, Boolean)(col, desc))
            If i < orden.Count AndAlso orden(i).Es(",") Then i += 1
        End While
        For Each o In claves.AsEnumerable().Reverse()
            Dim k As Integer = o.Key
            Dim comp = Comparer(Of Object).Create(AddressOf Compara)
            c.Filas = If(o.Value, c.Filas.OrderByDescending(Function(f) f(k), comp), c.Filas.OrderBy(Function(f) f(k), comp)).ToList()
        Next
        Return c
    End Function

    Private Function Seleccion(ByVal s As List(Of Token), ByVal pars As List(Of Parametro)) As Conjunto
        ' Several tables joined (Interprete.Junta.vb).
        If s.Any(Function(x) x.Es("join")) Then Return Junta(s, pars)
        Dim i As Integer = 1
        Dim tope As Integer = -1
        Dim distintas As Boolean = False
        If s.Count > i AndAlso s(i).Es("distinct") Then distintas = True : i += 1
        If s.Count > i AndAlso s(i).Es("top") Then
            i += 1
            Dim conParen As Boolean = s(i).Es("(")
            If conParen Then i += 1
            Try
                tope = CInt(Valor(s, i, pars))
            Catch ex As Exception
                tope = -1
                i += 1
            End Try
            If conParen Then i += 1
        End If
        ' Select list up to FROM.
        Dim items As New List(Of List(Of Token))
        Dim actual As New List(Of Token)
        Dim nivel As Integer = 0
        While i < s.Count
            Dim t As Token = s(i)
            If t.Es("(") Then nivel += 1
            If t.Es(")") Then nivel -= 1
            If nivel = 0 AndAlso (t.Es("from") OrElse t.Es("where") OrElse t.Es("order")) Then Exit While
            If nivel = 0 AndAlso t.Es(",") Then
                items.Add(actual) : actual = New List(Of Token)
            Else
                actual.Add(t)
            End If
            i += 1
        End While
        If actual.Count > 0 Then items.Add(actual)
        Dim elems = items.Select(Function(x) LeeElemento(x, pars)).ToList()

        Dim t2 As Tabla = Nothing
        Dim legible As Boolean = elems.All(Function(e) e.Legible)
        Dim conds As New List(Of KeyValuePair(Of String, Object))
        Dim orden As New List(Of KeyValuePair(Of String, Boolean))
        Dim grupo As New List(Of String)
        Try
            If i < s.Count AndAlso s(i).Es("from") Then
                i += 1
                Dim bd As String = Nothing
                Dim nombre As String = NombreCompuesto(s, i, bd)
                t2 = Almacen.ObtenTabla(If(String.IsNullOrEmpty(bd), BaseDatos, bd), nombre)
                If i < s.Count AndAlso s(i).Es("as") Then i += 1
                If i < s.Count AndAlso s(i).Clase = "i"c AndAlso Not (s(i).Es("where") OrElse s(i).Es("order") OrElse s(i).Es("with") OrElse s(i).Es("group")) Then
                    If s(i).Es("inner") OrElse s(i).Es("left") OrElse s(i).Es("right") OrElse s(i).Es("join") OrElse s(i).Es("union") OrElse s(i).Es("cross") OrElse s(i).Es("full") Then Throw New NoLegible
                    i += 1
                End If
                SaltaSugerencia(s, i)
            ElseIf i < s.Count AndAlso Not s(i).Es("where") Then
                Throw New NoLegible
            End If
            If i < s.Count AndAlso s(i).Es("where") Then
                i += 1
                conds = Condiciones(s, i, pars, If(s.Skip(i).Any(Function(x) x.Es("group")), "group", "order"))
            End If
            ' GROUP BY columns: one row per group of their values.
            If i + 1 < s.Count AndAlso s(i).Es("group") AndAlso s(i + 1).Es("by") Then
                i += 2
                Do
                    Dim bd As String = Nothing
                    grupo.Add(NombreCompuesto(s, i, bd))
                    If i < s.Count AndAlso s(i).Es(",") Then i += 1 Else Exit Do
                Loop
            End If
            If i < s.Count AndAlso s(i).Es("order") Then
                i += 2
                While i < s.Count
                    Dim bd As String = Nothing
                    Dim col As String = NombreCompuesto(s, i, bd)
                    Dim desc As Boolean = False
                    If i < s.Count AndAlso (s(i).Es("asc") OrElse s(i).Es("desc")) Then desc = s(i).Es("desc") : i += 1
                    orden.Add(New KeyValuePair(Of String, Boolean)(col, desc))
                    If i < s.Count AndAlso s(i).Es(",") Then i += 1 Else Exit While
                End While
            End If
            If i < s.Count Then Throw New NoLegible
        Catch ex As NoLegible
            legible = False
        End Try

        ' Columns of the result.
        Dim c As New Conjunto With {.Comando = CmdSelect, .Columnas = New List(Of Columna)}
        Dim fuentes As New List(Of Elemento)
        For Each e In elems
            If e.Todas Then
                If t2 IsNot Nothing Then
                    For Each n In t2.Columnas
                        c.Columnas.Add(New Columna With {.Nombre = n, .Tipo = t2.TipoDe(n)})
                        fuentes.Add(New Elemento With {.Columna = n})
                    Next
                End If
                Continue For
            End If
            Dim tipo As String = "nvarchar"
            If e.EsValor Then
                tipo = If(e.Valor Is Nothing, "nvarchar", Valores.TipoDeValor(e.Valor))
            ElseIf e.Agregado = "count" Then
                tipo = "int"
            ElseIf e.Columna IsNot Nothing AndAlso t2 IsNot Nothing AndAlso t2.TieneColumna(e.Columna) Then
                tipo = t2.TipoDe(e.Columna)
            ElseIf e.Defecto IsNot Nothing Then
                tipo = Valores.TipoDeValor(e.Defecto)
            End If
            Dim nombre As String = e.Nombre
            If nombre = "" AndAlso e.Columna IsNot Nothing AndAlso e.Agregado Is Nothing AndAlso Not e.Recorta AndAlso e.Defecto Is Nothing Then
                nombre = If(t2 IsNot Nothing AndAlso t2.TieneColumna(e.Columna), t2.Columnas.First(Function(n) String.Equals(n, e.Columna, StringComparison.OrdinalIgnoreCase)), e.Columna)
            End If
            c.Columnas.Add(New Columna With {.Nombre = nombre, .Tipo = tipo})
            fuentes.Add(e)
        Next
        If Not legible Then Return c

        If t2 Is Nothing Then
            ' No FROM: one row of values.
            If fuentes.Any(Function(e) Not e.EsValor) Then Return c
            c.Filas.Add(fuentes.Select(Function(e) e.Valor).ToArray())
            Return c
        End If

        conds = ColumnasSql(t2, conds)
        Dim filas = t2.Filas.Where(Function(f) conds.All(Function(k) Satisface(t2, f, k))).ToList()
        For Each o In orden.AsEnumerable().Reverse()
            Dim col As String = o.Key
            Dim ordenadas = filas.OrderBy(Function(f) Campo(f, col), Comparer(Of Object).Create(AddressOf Compara))
            filas = If(o.Value, filas.OrderByDescending(Function(f) Campo(f, col), Comparer(Of Object).Create(AddressOf Compara)), ordenadas).ToList()
        Next
        If grupo.Count > 0 Then
            ' A group's row: its aggregates over the group's rows, its other columns from the first of them.
            For Each g In filas.GroupBy(Function(f) ClaveGrupo(grupo.Select(Function(n) Campo(f, n))))
                c.Filas.Add(fuentes.Select(Function(e) If(e.Agregado IsNot Nothing, Agrega(e, g.ToList()), ValorElemento(e, g.First()))).ToArray())
            Next
            Return c
        End If
        If fuentes.Any(Function(e) e.Agregado IsNot Nothing) Then
            If fuentes.Any(Function(e) e.Agregado Is Nothing AndAlso Not e.EsValor) Then Return c
            c.Filas.Add(fuentes.Select(Function(e) Agrega(e, filas)).ToArray())
            Return c
        End If
        For Each f In filas
            Dim nueva() As Object = fuentes.Select(Function(e) ValorElemento(e, f)).ToArray()
            If distintas AndAlso c.Filas.Any(Function(x) Enumerable.Range(0, nueva.Length).All(Function(k) Compara(x(k), nueva(k)) = 0)) Then Continue For
            c.Filas.Add(nueva)
        Next
        If tope >= 0 AndAlso c.Filas.Count > tope Then c.Filas.RemoveRange(tope, c.Filas.Count - tope)
        Return c
    End Function

    ' The key of a GROUP BY group: the values of its columns, as text without regard to case.
    Private Shared Function ClaveGrupo(ByVal valores As IEnumerable(Of Object)) As String
        Return String.Join(ChrW(1), valores.Select(Function(v) Convert.ToString(v, CultureInfo.InvariantCulture).ToUpperInvariant()))
    End Function

    ' The row meets the condition: its column equals the value; an OR group (key ""), one of its conditions.
    Private Function Satisface(ByVal t As Tabla, ByVal f As Dictionary(Of String, Object), ByVal k As KeyValuePair(Of String, Object)) As Boolean
        If k.Key = "" Then Return CType(k.Value, List(Of KeyValuePair(Of String, Object))).Any(Function(g) Satisface(t, f, g))
        Return Valores.Iguales(Campo(f, k.Key), k.Value, t.TipoDe(k.Key))
    End Function

    Private Function Compara(ByVal a As Object, ByVal b As Object) As Integer
        If a Is Nothing AndAlso b Is Nothing Then Return 0
        If a Is Nothing Then Return -1
        If b Is Nothing Then Return 1
        If Valores.EsNumero(a) AndAlso Valores.EsNumero(b) Then Return Convert.ToDecimal(a).CompareTo(Convert.ToDecimal(b))
        If TypeOf a Is DateTime AndAlso TypeOf b Is DateTime Then Return CDate(a).CompareTo(CDate(b))
        Return String.Compare(Convert.ToString(a, CultureInfo.InvariantCulture), Convert.ToString(b, CultureInfo.InvariantCulture), StringComparison.OrdinalIgnoreCase)
    End Function

    Private Function ValorElemento(ByVal e As Elemento, ByVal f As Dictionary(Of String, Object)) As Object
        If e.EsValor Then Return e.Valor
        Dim v As Object = Campo(f, e.Columna)
        If v Is Nothing Then v = e.Defecto
        If e.Recorta AndAlso TypeOf v Is String Then v = CStr(v).Trim()
        Return v
    End Function

    Private Function Agrega(ByVal e As Elemento, ByVal filas As List(Of Dictionary(Of String, Object))) As Object
        If e.EsValor Then Return e.Valor
        If e.Columna Is Nothing Then Return filas.Count
        Dim vals = filas.Select(Function(f) ValorElemento(e, f)).Where(Function(v) v IsNot Nothing).ToList()
        Select Case e.Agregado
            Case "count"
                Return vals.Count
            Case "sum"
                If vals.Count = 0 Then Return Nothing
                Return vals.Sum(Function(v) Convert.ToDecimal(v))
            Case Else
                If vals.Count = 0 Then Return Nothing
                Return vals.OrderByDescending(Function(v) v, Comparer(Of Object).Create(AddressOf Compara)).First()
        End Select
    End Function

    Private Function LeeElemento(ByVal x As List(Of Token), ByVal pars As List(Of Parametro)) As Elemento
        Dim e As New Elemento
        ' Alias: "expr AS name", "name = expr", or "expr name".
        If x.Count >= 3 AndAlso x(x.Count - 2).Es("as") Then
            e.Nombre = x(x.Count - 1).Texto
            x = x.Take(x.Count - 2).ToList()
        ElseIf x.Count >= 3 AndAlso x(0).Clase = "i"c AndAlso x(1).Es("=") Then
            e.Nombre = x(0).Texto
            x = x.Skip(2).ToList()
        ElseIf x.Count >= 2 AndAlso (x(x.Count - 1).Clase = "i"c OrElse x(x.Count - 1).Clase = "s"c) AndAlso Not x(x.Count - 2).Es(".") Then
            e.Nombre = x(x.Count - 1).Texto
            x = x.Take(x.Count - 1).ToList()
        End If
        Try
            Dim i As Integer = 0
            LeeExpresion(x, i, e, pars)
            If i <> x.Count Then Throw New NoLegible
        Catch ex As NoLegible
            e.Legible = False
        End Try
        Return e
    End Function

    Private Sub LeeExpresion(ByVal x As List(Of Token), ByRef i As Integer, ByVal e As Elemento, ByVal pars As List(Of Parametro))
        If x.Count = 0 Then Throw New NoLegible
        Dim t As Token = x(i)
        If t.Es("*") Then
            e.Todas = True : i += 1 : Return
        End If
        If t.Es("(") Then
            i += 1
            LeeExpresion(x, i, e, pars)
            If i >= x.Count OrElse Not x(i).Es(")") Then Throw New NoLegible
            i += 1
            Return
        End If
        If t.Clase = "i"c AndAlso i + 1 < x.Count AndAlso x(i + 1).Es("(") Then
            Dim f As String = t.Texto.ToLowerInvariant()
            If f = "getdate" Then
                e.EsValor = True
                e.Valor = Valor(x, i, pars)
                Return
            End If
            i += 2
            Select Case f
                Case "count", "sum", "max"
                    e.Agregado = f
                    If x(i).Es("distinct") Then Throw New NoLegible
                    If f = "count" AndAlso x(i).Es("*") Then
                        i += 1
                    Else
                        LeeExpresion(x, i, e, pars)
                    End If
                Case "isnull"
                    LeeExpresion(x, i, e, pars)
                    If Not x(i).Es(",") Then Throw New NoLegible
                    i += 1
                    e.Defecto = Valor(x, i, pars)
                Case "rtrim"
                    e.Recorta = True
                    LeeExpresion(x, i, e, pars)
                Case Else
                    Throw New NoLegible
            End Select
            If i >= x.Count OrElse Not x(i).Es(")") Then Throw New NoLegible
            i += 1
            Return
        End If
        If t.Clase = "i"c AndAlso Not t.Es("null") Then
            Dim bd As String = Nothing
            Dim col As String = NombreCompuesto(x, i, bd)
            If i < x.Count AndAlso x(i).Es("*") AndAlso x(i - 1).Es(".") Then
                e.Todas = True : i += 1 : Return
            End If
            If e.Columna IsNot Nothing OrElse e.EsValor Then Throw New NoLegible
            e.Columna = col
            Return
        End If
        e.EsValor = True
        e.Valor = Valor(x, i, pars)
    End Sub

    ' col = value [AND col = value]... up to the given word or the end (col LIKE 'pattern' too); a
    ' group in parentheses of conditions joined by OR is one condition (key "", the group its value).
    Private Function Condiciones(ByVal s As List(Of Token), ByRef i As Integer, ByVal pars As List(Of Parametro), ByVal hasta As String, Optional ByVal junta As String = "and") As List(Of KeyValuePair(Of String, Object))
        Dim r As New List(Of KeyValuePair(Of String, Object))
        Do
            Dim col As String, v As Object
            Dim bd As String = Nothing
            If s(i).Es("(") Then
                i += 1
                col = ""
                v = Condiciones(s, i, pars, ")", "or")
                i += 1
            ElseIf s(i).Clase = "i"c AndAlso Not s(i).Es("null") Then
                col = NombreCompuesto(s, i, bd)
                If i >= s.Count OrElse Not (s(i).Es("=") OrElse s(i).Es("like")) Then Throw New NoLegible
                Dim como As Boolean = s(i).Es("like")
                i += 1
                v = Valor(s, i, pars)
                If como Then v = New Patron(Convert.ToString(v, CultureInfo.InvariantCulture))
            Else
                v = Valor(s, i, pars)
                If i >= s.Count OrElse Not s(i).Es("=") Then Throw New NoLegible
                i += 1
                col = NombreCompuesto(s, i, bd)
            End If
            r.Add(New KeyValuePair(Of String, Object)(col, v))
            If i < s.Count AndAlso s(i).Es(junta) Then
                i += 1
            Else
                Exit Do
            End If
        Loop
        If i < s.Count AndAlso Not s(i).Es(hasta) Then Throw New NoLegible
        Return r
    End Function

    Private Function TablaDe(ByVal s As List(Of Token), ByRef i As Integer) As Tabla
        Dim bd As String = Nothing
        Dim nombre As String = NombreCompuesto(s, i, bd)
        SaltaSugerencia(s, i)
        Return Almacen.ObtenTabla(If(String.IsNullOrEmpty(bd), BaseDatos, bd), nombre)
    End Function

    ' A table hint: [WITH] (nolock) and the like.
    Private Sub SaltaSugerencia(ByVal s As List(Of Token), ByRef i As Integer)
        Dim j As Integer = i
        If j < s.Count AndAlso s(j).Es("with") Then j += 1
        If j + 1 < s.Count AndAlso s(j).Es("(") AndAlso s(j + 1).Clase = "i"c AndAlso
           {"nolock", "rowlock", "updlock", "holdlock", "readpast", "tablock", "tablockx", "xlock", "paglock", "readuncommitted", "readcommitted", "index"}.Contains(s(j + 1).Texto.ToLowerInvariant()) Then
            While j < s.Count AndAlso Not s(j).Es(")")
                j += 1
            End While
            i = j + 1
        End If
    End Sub

    ' INSERT [INTO] table (cols) VALUES (values)[, (values)]
    Private Function Insercion(ByVal s As List(Of Token), ByVal pars As List(Of Parametro)) As Long
        Dim i As Integer = 1
        If s(i).Es("into") Then i += 1
        Dim t As Tabla = TablaDe(s, i)
        If Fin(s, i) OrElse Not s(i).Es("(") Then Throw New NoLegible
        i += 1
        Dim cols As New List(Of String)
        Do
            Dim bd As String = Nothing
            cols.Add(NombreCompuesto(s, i, bd))
            If s(i).Es(",") Then i += 1 Else Exit Do
        Loop
        If Not s(i).Es(")") OrElse Not s(i + 1).Es("values") Then Throw New NoLegible
        i += 2
        Dim nuevas As New List(Of Dictionary(Of String, Object))
        Do
            If Not s(i).Es("(") Then Throw New NoLegible
            i += 1
            Dim vals As New List(Of Object)
            Do
                vals.Add(Valor(s, i, pars))
                If s(i).Es(",") Then i += 1 Else Exit Do
            Loop
            If Not s(i).Es(")") OrElse vals.Count <> cols.Count Then Throw New NoLegible
            i += 1
            Dim fila = t.NuevaFila()
            For k As Integer = 0 To cols.Count - 1
                t.AgregaColumna(cols(k), If(vals(k) Is Nothing, "nvarchar", Valores.TipoDeValor(vals(k))))
                fila(cols(k)) = Valores.Convierte(vals(k), t.TipoDe(cols(k)))
            Next
            nuevas.Add(fila)
            If Not Fin(s, i) AndAlso s(i).Es(",") Then i += 1 Else Exit Do
        Loop
        If Not Fin(s, i) Then Throw New NoLegible
        Dim clave As String = Nothing
        For Each fila In nuevas
            If Almacen.ClaveTabla.TryGetValue(t.Nombre, clave) AndAlso clave.IndexOfAny({","c, "="c}) < 0 AndAlso Valores.Vacio(clave, Campo(fila, clave)) Then
                fila(clave) = Valores.Convierte(t.SiguienteNumero(clave), t.TipoDe(clave))
            End If
            t.Filas.Add(fila)
        Next
        Return nuevas.Count
    End Function

    ' A SET of col = col + n or col - n: the row's own value moved by the number.
    Private Class Desplazamiento
        Public Valor As Decimal
    End Class

    ' UPDATE table SET col = value, ... [WHERE conditions]
    Private Function Actualizacion(ByVal s As List(Of Token), ByVal pars As List(Of Parametro)) As Long
        Dim i As Integer = 1
        Dim t As Tabla = TablaDe(s, i)
        If Fin(s, i) OrElse Not s(i).Es("set") Then Throw New NoLegible
        i += 1
        Dim cambios As New List(Of KeyValuePair(Of String, Object))
        Do
            Dim bd As String = Nothing
            Dim col As String = NombreCompuesto(s, i, bd)
            If Not s(i).Es("=") Then Throw New NoLegible
            i += 1
            If s(i).Es(col) AndAlso i + 2 < s.Count AndAlso (s(i + 1).Es("+") OrElse s(i + 1).Es("-")) AndAlso s(i + 2).Clase = "n"c Then
                cambios.Add(New KeyValuePair(Of String, Object)(col, New Desplazamiento With {.Valor = If(s(i + 1).Es("-"), -1D, 1D) * CDec(Numero(s(i + 2).Texto))}))
                i += 3
            Else
                cambios.Add(New KeyValuePair(Of String, Object)(col, Valor(s, i, pars)))
            End If
            If Not Fin(s, i) AndAlso s(i).Es(",") Then i += 1 Else Exit Do
        Loop
        Dim conds As New List(Of KeyValuePair(Of String, Object))
        If Not Fin(s, i) Then
            If Not s(i).Es("where") Then Throw New NoLegible
            i += 1
            conds = Condiciones(s, i, pars, "")
            If Not Fin(s, i) Then Throw New NoLegible
        End If
        Dim filas = t.Filas.Where(Function(f) conds.All(Function(k) Valores.Iguales(Campo(f, k.Key), k.Value, t.TipoDe(k.Key)))).ToList()
        For Each k In cambios
            t.AgregaColumna(k.Key, If(k.Value Is Nothing, "nvarchar", If(TypeOf k.Value Is Desplazamiento, "decimal", Valores.TipoDeValor(k.Value))))
        Next
        For Each f In filas
            For Each k In cambios
                f(k.Key) = Valores.Convierte(If(TypeOf k.Value Is Desplazamiento, ANumero(Campo(f, k.Key)) + CType(k.Value, Desplazamiento).Valor, k.Value), t.TipoDe(k.Key))
            Next
        Next
        Return filas.Count
    End Function

    ' DELETE [FROM] table [WHERE conditions]
    Private Function Borrado(ByVal s As List(Of Token), ByVal pars As List(Of Parametro)) As Long
        Dim i As Integer = 1
        If Not Fin(s, i) AndAlso s(i).Es("from") Then i += 1
        Dim t As Tabla = TablaDe(s, i)
        Dim conds As New List(Of KeyValuePair(Of String, Object))
        If Not Fin(s, i) Then
            If Not s(i).Es("where") Then Throw New NoLegible
            i += 1
            conds = Condiciones(s, i, pars, "")
            If Not Fin(s, i) Then Throw New NoLegible
        End If
        Dim filas = t.Filas.Where(Function(f) conds.All(Function(k) Valores.Iguales(Campo(f, k.Key), k.Value, t.TipoDe(k.Key)))).ToList()
        For Each f In filas
            t.Filas.Remove(f)
        Next
        Return filas.Count
    End Function
#End Region
End Class
