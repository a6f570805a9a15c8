' Stand-in for SQL Server (the statements): a SELECT over several tables joined, as the given SQL of
' Revisión Cálculo (FormERemRevision) reads the variables, the employee files and their values:
'   SELECT [TOP n] [alias.]col | ISNULL([alias.]col, value) [AS name], ... FROM table [alias]
'     {[INNER | LEFT [OUTER]] JOIN table [alias] ON ref = ref [AND ...]}...
'     [WHERE ref = value | ref = ref | ref LIKE text [+ text]... | ref <=, >=, <, > value [AND ...]]
'     [GROUP BY ref, ...] [ORDER BY ref [ASC|DESC], ...]
' where a ref is [alias.]column, a text a literal or a @parameter, and a value may be CONVERT(type, value
' [, style]) (a machine consumption's tariff by its date, FormEMaqConsumo). What it can't read answers an
' empty result with the columns its select list names.

Partial Public Class Interprete

    ' A column of the joined tables: the alias of its table (Nothing: the first table that has it).
    Private Class Referencia
        Public Alias_ As String
        Public Columna As String
        Public Defecto As Object
    End Class

    Private Function Junta(ByVal s As List(Of Token), ByVal pars As List(Of Parametro)) As Conjunto
        Dim c As New Conjunto With {.Comando = CmdSelect, .Columnas = New List(Of Columna)}
        Dim i As Integer = 1
        ' Select list: [alias.]col [AS name].
        Dim elegidas As New List(Of KeyValuePair(Of Referencia, String))
        Dim tablas As New List(Of KeyValuePair(Of String, Tabla))
        Dim tope As Integer = -1
        Try
            If s(i).Es("top") Then i += 1 : tope = CInt(Valor(s, i, pars))
            Do
                Dim conDefecto As Boolean = s(i).Es("isnull") AndAlso i + 1 < s.Count AndAlso s(i + 1).Es("(")
                If conDefecto Then i += 2
                Dim r As Referencia = LeeReferencia(s, i)
                If conDefecto Then
                    If Not s(i).Es(",") Then Throw New NoLegible
                    i += 1
                    r.Defecto = Valor(s, i, pars)
                    If Not s(i).Es(")") Then Throw New NoLegible
                    i += 1
                End If
                Dim nombre As String = r.Columna
                If i < s.Count AndAlso s(i).Es("as") Then nombre = s(i + 1).Texto : i += 2
                elegidas.Add(New KeyValuePair(Of Referencia, String)(r, nombre))
                If i < s.Count AndAlso s(i).Es(",") Then i += 1 Else Exit Do
            Loop
            If i >= s.Count OrElse Not s(i).Es("from") Then Throw New NoLegible
            i += 1
            tablas.Add(LeeTablaJunta(s, i))
            ' Joined tables, each with its ON conditions (left: a row that matches none stays, with NULLs).
            Dim filas As New List(Of Dictionary(Of String, Dictionary(Of String, Object)))
            For Each f In tablas(0).Value.Filas
                filas.Add(New Dictionary(Of String, Dictionary(Of String, Object))(StringComparer.OrdinalIgnoreCase) From {{tablas(0).Key, f}})
            Next
            While i < s.Count AndAlso (s(i).Es("inner") OrElse s(i).Es("left") OrElse s(i).Es("join"))
                Dim izquierda As Boolean = s(i).Es("left")
                If Not s(i).Es("join") Then i += 1
                If i < s.Count AndAlso s(i).Es("outer") Then i += 1
                If i >= s.Count OrElse Not s(i).Es("join") Then Throw New NoLegible
                i += 1
                Dim nueva = LeeTablaJunta(s, i)
                tablas.Add(nueva)
                If i >= s.Count OrElse Not s(i).Es("on") Then Throw New NoLegible
                i += 1
                Dim condiciones = CondicionesJunta(s, i, pars)
                Dim unidas As New List(Of Dictionary(Of String, Dictionary(Of String, Object)))
                For Each f In filas
                    Dim alguna As Boolean = False
                    For Each g In nueva.Value.Filas
                        Dim prueba As New Dictionary(Of String, Dictionary(Of String, Object))(f, StringComparer.OrdinalIgnoreCase)
                        prueba(nueva.Key) = g
                        If condiciones.All(Function(k) k(prueba, tablas)) Then unidas.Add(prueba) : alguna = True
                    Next
                    If Not alguna AndAlso izquierda Then
                        Dim sola As New Dictionary(Of String, Dictionary(Of String, Object))(f, StringComparer.OrdinalIgnoreCase)
                        sola(nueva.Key) = Nothing
                        unidas.Add(sola)
                    End If
                Next
                filas = unidas
            End While
            ' Columns of the result, named as the select list writes them and typed as their tables hold them.
            For Each e In elegidas
                Dim t As Tabla = TablaDeReferencia(e.Key, tablas)
                c.Columnas.Add(New Columna With {.Nombre = e.Value, .Tipo = If(t Is Nothing, "nvarchar", t.TipoDe(e.Key.Columna))})
            Next
            If i < s.Count AndAlso s(i).Es("where") Then
                i += 1
                Dim condiciones = CondicionesJunta(s, i, pars)
                filas = filas.Where(Function(f) condiciones.All(Function(k) k(f, tablas))).ToList()
            End If
            ' GROUP BY refs: one row per group of their values (the select list holds no aggregate here).
            If i + 1 < s.Count AndAlso s(i).Es("group") AndAlso s(i + 1).Es("by") Then
                i += 2
                Dim grupo As New List(Of Referencia)
                Do
                    grupo.Add(LeeReferencia(s, i))
                    If i < s.Count AndAlso s(i).Es(",") Then i += 1 Else Exit Do
                Loop
                filas = filas.GroupBy(Function(f) ClaveGrupo(grupo.Select(Function(r) ValorDeReferencia(r, f, tablas)))).Select(Function(g) g.First()).ToList()
            End If
            If i + 1 < s.Count AndAlso s(i).Es("order") AndAlso s(i + 1).Es("by") Then
                i += 2
                Dim claves As New List(Of KeyValuePair(Of Referencia, Boolean))
                Do
                    Dim r As Referencia = LeeReferencia(s, i)
                    Dim desc As Boolean = i < s.Count AndAlso s(i).Es("desc")
                    If i < s.Count AndAlso (s(i).Es("asc") OrElse s(i).Es("desc")) Then i += 1
                    claves.Add(New KeyValuePair(Of Referencia, Boolean)(r, desc))
                    If i < s.Count AndAlso s(i).Es(",") Then i += 1 Else Exit Do
                Loop
                Dim comp = Comparer(Of Object).Create(AddressOf Compara)
                For Each k In claves.AsEnumerable().Reverse()
                    Dim r As Referencia = k.Key
                    filas = If(k.Value, filas.OrderByDescending(Function(f) ValorDeReferencia(r, f, tablas), comp), filas.OrderBy(Function(f) ValorDeReferencia(r, f, tablas), comp)).ToList()
                Next
            End If
            If i < s.Count Then Throw New NoLegible
            For Each f In If(tope >= 0, filas.Take(tope), filas)
                c.Filas.Add(elegidas.Select(Function(e) ValorDeReferencia(e.Key, f, tablas)).ToArray())
            Next
        Catch ex As Exception When TypeOf ex Is NoLegible OrElse TypeOf ex Is ArgumentOutOfRangeException
            c.Filas.Clear()
            If c.Columnas.Count = 0 Then c.Columnas = elegidas.Select(Function(e) New Columna With {.Nombre = e.Value}).ToList()
        End Try
        Return c
    End Function

    ' [alias.]column
    Private Function LeeReferencia(ByVal s As List(Of Token), ByRef i As Integer) As Referencia
        If s(i).Clase <> "i"c Then Throw New NoLegible
        Dim r As New Referencia With {.Columna = s(i).Texto}
        i += 1
        If i + 1 < s.Count AndAlso s(i).Es(".") AndAlso s(i + 1).Clase = "i"c Then
            r.Alias_ = r.Columna
            r.Columna = s(i + 1).Texto
            i += 2
        End If
        Return r
    End Function

    ' table [AS] [alias]: the alias (the table's name when none) and the table.
    Private Function LeeTablaJunta(ByVal s As List(Of Token), ByRef i As Integer) As KeyValuePair(Of String, Tabla)
        Dim bd As String = Nothing
        Dim nombre As String = NombreCompuesto(s, i, bd)
        Dim t As Tabla = Almacen.ObtenTabla(If(String.IsNullOrEmpty(bd), BaseDatos, bd), nombre)
        Dim alias_ As String = nombre
        If i < s.Count AndAlso s(i).Es("as") Then i += 1
        Dim siguiente As Token = If(i < s.Count, s(i), Nothing)
        If siguiente IsNot Nothing AndAlso siguiente.Clase = "i"c AndAlso Not {"inner", "left", "join", "on", "where", "order", "with"}.Any(Function(w) siguiente.Es(w)) Then
            alias_ = s(i).Texto
            i += 1
        End If
        SaltaSugerencia(s, i)
        Return New KeyValuePair(Of String, Tabla)(alias_, t)
    End Function

    ' cond [AND cond]...: ref = ref, ref = value (either side), ref LIKE text [+ text]...
    Private Function CondicionesJunta(ByVal s As List(Of Token), ByRef i As Integer, ByVal pars As List(Of Parametro)) As List(Of Func(Of Dictionary(Of String, Dictionary(Of String, Object)), List(Of KeyValuePair(Of String, Tabla)), Boolean))
        Dim r As New List(Of Func(Of Dictionary(Of String, Dictionary(Of String, Object)), List(Of KeyValuePair(Of String, Tabla)), Boolean))
        Do
            Dim izq As Referencia = Nothing, valorIzq As Object = Nothing
            If s(i).Clase = "i"c AndAlso Not s(i).Es("null") Then izq = LeeReferencia(s, i) Else valorIzq = Valor(s, i, pars)
            If i >= s.Count Then Throw New NoLegible
            If s(i).Es("like") AndAlso izq IsNot Nothing Then
                i += 1
                Dim patron As String = ""
                Do
                    patron &= Convert.ToString(Valor(s, i, pars))
                    If i < s.Count AndAlso s(i).Es("+") Then i += 1 Else Exit Do
                Loop
                Dim expresion As New Patron(patron)
                Dim ref As Referencia = izq
                r.Add(Function(f, t) expresion.Coincide(ValorDeReferencia(ref, f, t)))
            ElseIf s(i).Es("=") Then
                i += 1
                Dim der As Referencia = Nothing, valorDer As Object = Nothing
                If s(i).Clase = "i"c AndAlso Not s(i).Es("null") Then der = LeeReferencia(s, i) Else valorDer = Valor(s, i, pars)
                If izq Is Nothing AndAlso der Is Nothing Then Throw New NoLegible
                Dim a As Referencia = If(izq, der), b As Referencia = If(izq Is Nothing, Nothing, der), dado As Object = If(izq Is Nothing, valorIzq, valorDer)
                r.Add(Function(f, t)
                          Dim tabla As Tabla = TablaDeReferencia(a, t)
                          Dim otro As Object = If(b Is Nothing, dado, ValorDeReferencia(b, f, t))
                          Return tabla IsNot Nothing AndAlso Valores.Iguales(ValorDeReferencia(a, f, t), otro, tabla.TipoDe(a.Columna))
                      End Function)
            ElseIf izq IsNot Nothing AndAlso {"<=", ">=", "<", ">"}.Contains(s(i).Texto) Then
                Dim op As String = s(i).Texto
                i += 1
                Dim dado As Object = ValorJunta(s, i, pars)
                Dim ref As Referencia = izq
                r.Add(Function(f, t)
                          Dim tabla As Tabla = TablaDeReferencia(ref, t)
                          Dim v As Object = ValorDeReferencia(ref, f, t)
                          If tabla Is Nothing OrElse v Is Nothing OrElse dado Is Nothing Then Return False
                          Return CumpleOperador(op, Compara(v, Valores.Convierte(dado, tabla.TipoDe(ref.Columna))))
                      End Function)
            Else
                Throw New NoLegible
            End If
            If i < s.Count AndAlso s(i).Es("and") Then i += 1 Else Exit Do
        Loop
        Return r
    End Function

    ' The table a reference reads: its alias's, else the first that has the column.
    Private Function TablaDeReferencia(ByVal r As Referencia, ByVal tablas As List(Of KeyValuePair(Of String, Tabla))) As Tabla
        If r.Alias_ IsNot Nothing Then
            Dim t = tablas.FirstOrDefault(Function(x) String.Equals(x.Key, r.Alias_, StringComparison.OrdinalIgnoreCase))
            If t.Value Is Nothing Then Throw New NoLegible
            Return t.Value
        End If
        Return tablas.Select(Function(x) x.Value).FirstOrDefault(Function(x) x.TieneColumna(r.Columna))
    End Function

    Private Function ValorDeReferencia(ByVal r As Referencia, ByVal f As Dictionary(Of String, Dictionary(Of String, Object)), ByVal tablas As List(Of KeyValuePair(Of String, Tabla))) As Object
        Dim clave As String = r.Alias_
        If clave Is Nothing Then
            Dim t As Tabla = TablaDeReferencia(r, tablas)
            clave = tablas.FirstOrDefault(Function(x) x.Value Is t).Key
        End If
        Dim fila As Dictionary(Of String, Object) = Nothing
        If clave Is Nothing OrElse Not f.TryGetValue(clave, fila) OrElse fila Is Nothing Then Return r.Defecto
        ' A column the table lacks that its `alias <Table>: Name=Col` line names stands for that column (a sale's
        ' lines, VIAdminDet, are the units VIProductoDet keeps by IdClave).
        Dim tabla As Tabla = tablas.First(Function(x) String.Equals(x.Key, clave, StringComparison.OrdinalIgnoreCase)).Value
        Dim nombres As Dictionary(Of String, String) = Nothing
        Dim col As String = r.Columna
        If Not tabla.TieneColumna(col) AndAlso Almacen.AliasColumna.TryGetValue(tabla.Nombre, nombres) AndAlso nombres.ContainsKey(col) Then col = nombres(col)
        Return If(Campo(fila, col), r.Defecto)
    End Function

    ' A value, or CONVERT(type, value [, style]) of one (the program's dates are day-first text, as style 103).
    Private Function ValorJunta(ByVal s As List(Of Token), ByRef i As Integer, ByVal pars As List(Of Parametro)) As Object
        If Not (s(i).Es("convert") AndAlso i + 1 < s.Count AndAlso s(i + 1).Es("(")) Then Return Valor(s, i, pars)
        Dim tipo As String = s(i + 2).Texto
        i += 3
        If Not s(i).Es(",") Then Throw New NoLegible
        i += 1
        Dim v As Object = Valor(s, i, pars)
        If s(i).Es(",") Then i += 2
        If Not s(i).Es(")") Then Throw New NoLegible
        i += 1
        Return Valores.Convierte(v, tipo)
    End Function
End Class
