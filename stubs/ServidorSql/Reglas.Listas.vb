' Stand-in for SQL Server (the `lista` rule form, for searches whose filters the callers give under
' other names, over a range of dates, or over a document's lines):
'   lista <Table> [<Lines> <Key>] [Col=value...] [Col=@From..@To...] [Arg>Col...] [-Arg...]: Col = value, ...
'       the rows of <Table> its arguments select as a search does (an empty value or 0 is "any";
'       names and the schema's `contiene` columns by containment; the table's `une` columns taken),
'       that hold each Col=value, and whose date Col is within the dates of the two arguments (an
'       empty one leaves that end open);
'       after the colon, the value a column never set counts as (year(Col), month(Col): those of the
'       row's date Col; count(Other.Col), also for a column of the procedure's alone: how many different
'       values of Col the rows of Other sharing the row's key, the table's `clave`, hold). With <Lines>
'       <Key>: one row per line of each selected row (the lines whose Key is the row's), the line's columns with the
'       row's: an argument that names a column of the lines selects the lines, the others the rows,
'       and the values and ranges apply to the joined row. The Key may be several columns, and a column
'       of the row matched to another of the lines (IdAdmin=IdClave: a sale's units; Cliente,Empresa: each
'       of the company's rows); the table's `une` lines are taken again on the joined row (a third
'       table's row named by columns of both), and after the colon Col = <Table>.Col gives a column of the
'       row or of the line under another name where the joined row holds none (both have a Nombre).
'       A last word solo answers the procedure's columns alone (its `proc` line), not the tables' others too.
'   marca <Table> <Key> <Search>: Col = value, ...
'       the rows of <Table> whose Key the rule of procedure <Search> answers for the same arguments (less those the
'       values take, which select nothing) take the values (@Arg: the argument's): what a list shows, marked all at once.
'   fila <Proc> <Col>=@Arg [<Arg>...] [: Name = term [+|- term]..., ...]
'       the rows the rule of procedure <Proc> answers for the Args named (the others select nothing) whose Col
'       holds @Arg's value, none where it is empty or 0: the row a screen picked from that list, read back by its
'       id with the figures the list gave it (a document line's balance to invoice); after the colon,
'       columns worked out on it, a term a number, @Arg, a column or Col*Col (a rate of none counting 1)
Imports System.Globalization
Imports System.Text.RegularExpressions

Partial Public Class Interprete

    Private Sub Lista(ByVal nombre As String, ByVal t As Tabla, ByVal cabeza() As String, ByVal cambios As List(Of String()), ByVal args As List(Of Argumento), ByVal resp As Respuesta)
        Dim junta As Tabla = Nothing
        Dim filas = ListaFilas(nombre, t, cabeza, cambios, args, junta)
        ' solo: the procedure's columns alone, not the tables' others too (a grid that fills its width with them).
        resp.Conjuntos.Add(If(cabeza.Last().Equals("solo", StringComparison.OrdinalIgnoreCase), Tabulado(nombre, filas), Resultado(nombre, junta, filas, Nothing)))
    End Sub

    ' The rows a lista answers (copies), and in junta the table they are read as.
    Private Function ListaFilas(ByVal nombre As String, ByVal t As Tabla, ByVal cabeza() As String, ByVal cambios As List(Of String()), ByVal args As List(Of Argumento), ByRef junta As Tabla) As List(Of Dictionary(Of String, Object))
        Dim lineas As Tabla = Nothing, clave As String = Nothing, desde As Integer = 2
        If cabeza.Length > 3 AndAlso Regex.IsMatch(cabeza(2), "^\w+$") Then
            lineas = Almacen.ObtenTabla(BaseDatos, cabeza(2))
            clave = cabeza(3)
            desde = 4
        End If
        Renombra(t, args)
        If lineas IsNot Nothing Then Renombra(lineas, args)
        Dim rangos = RangosDe(cabeza, desde, args)
        Dim fijas = Fijos(cabeza, desde).Where(Function(k) Not k(1).Contains("..")).ToList()
        ' The arguments naming a column of the lines select the lines; the others the rows.
        Dim deLineas = args.Where(Function(a) lineas IsNot Nothing AndAlso a.Nombre IsNot Nothing AndAlso lineas.TieneColumna(a.Nombre)).ToList()
        Dim filas = Une(t, Elige(nombre, t, args.Except(deLineas).ToList(), cambios))
        junta = t
        If lineas IsNot Nothing Then
            ' One row per line: the line's columns, and the row's where the line has none.
            junta = New Tabla With {.Nombre = t.Nombre}
            For Each col In lineas.Columnas.Concat(t.Columnas)
                junta.AgregaColumna(col, If(lineas.TieneColumna(col), lineas.TipoDe(col), t.TipoDe(col)))
            Next
            Dim propias = Elige(nombre, lineas, deLineas, cambios)
            Dim pares = clave.Split(","c).Select(Function(k) (k & "=" & k).Split("="c)).ToList()
            Dim otras = cambios.Select(Function(x) New With {.Col = x(0), .Ref = Regex.Match(x(1), "^([A-Za-z_]\w*)\.(\w+)$")}).Where(Function(x) x.Ref.Success).ToList()
            For Each x In otras
                Dim de As Tabla = If(String.Equals(x.Ref.Groups(1).Value, lineas.Nombre, StringComparison.OrdinalIgnoreCase), lineas, t)
                junta.AgregaColumna(x.Col, de.TipoDe(x.Ref.Groups(2).Value))
            Next
            Dim juntas As New List(Of Dictionary(Of String, Object))
            For Each f In filas
                For Each l In propias.Where(Function(x) pares.All(Function(p) Valores.Iguales(Campo(x, p(1)), Campo(f, p(0)), lineas.TipoDe(p(1)))))
                    Dim j = New Dictionary(Of String, Object)(f, StringComparer.OrdinalIgnoreCase)
                    For Each c In l.Where(Function(x) x.Value IsNot Nothing)
                        j(c.Key) = c.Value
                    Next
                    For Each x In otras.Where(Function(y) Campo(j, y.Col) Is Nothing)
                        j(x.Col) = Campo(If(String.Equals(x.Ref.Groups(1).Value, lineas.Nombre, StringComparison.OrdinalIgnoreCase), l, f), x.Ref.Groups(2).Value)
                    Next
                    juntas.Add(j)
                Next
            Next
            filas = Une(junta, juntas)
        End If
        Dim vista As Tabla = junta
        Return filas.Where(Function(f) Cumple(vista, f, fijas, args) AndAlso EnRango(f, rangos)).ToList()
    End Function

    ' marca <Table> <Key> <Search>: Col = value, ...: Despacho de Documentos' Selec.Todos marks the documents its
    ' list (TORVEREX_CompDocCabeza_buscarDespacho) shows for the same filters with the dispatch number and place.
    Private Sub Marca(ByVal t As Tabla, ByVal cabeza() As String, ByVal cambios As List(Of String()), ByVal args As List(Of Argumento), ByVal resp As Respuesta)
        Dim dados = args.Where(Function(a) a.Nombre IsNot Nothing AndAlso cambios.Any(Function(x) x(1).StartsWith("@") AndAlso String.Equals(NombreDe(x(1)), a.Nombre, StringComparison.OrdinalIgnoreCase))).ToList()
        Dim suyos = args.Except(dados).Select(Function(a) New Argumento With {.Nombre = a.Nombre, .Valor = a.Valor, .Posicional = a.Posicional}).ToList()
        Dim lista As New Respuesta, filas As New List(Of Dictionary(Of String, Object))
        If Regla(cabeza(3), suyos, lista) AndAlso lista.Conjuntos.Count > 0 Then
            Dim c As Conjunto = lista.Conjuntos.Last()
            Dim i As Integer = c.Columnas.FindIndex(Function(x) String.Equals(x.Nombre, cabeza(2), StringComparison.OrdinalIgnoreCase))
            If i >= 0 Then filas = t.Filas.Where(Function(f) c.Filas.Any(Function(r) Valores.Iguales(Campo(f, cabeza(2)), r(i), t.TipoDe(cabeza(2))))).ToList()
        End If
        For Each x In cambios
            Dim v As Object = ValorDe(x(1), args)
            t.AgregaColumna(x(0), If(v Is Nothing, "nvarchar", Valores.TipoDeValor(v)))
            filas.ForEach(Sub(f) f(x(0)) = Valores.Convierte(v, t.TipoDe(x(0))))
        Next
        resp.Conjuntos.Add(New Conjunto With {.Comando = CmdUpdate, .Cuenta = filas.Count})
    End Sub

    ' fila <Proc> <Col>=@Arg [<Arg>...] [: Name = term [+|- term]..., ...] (see the top of this file).
    Private Function FilaDeLista(ByVal texto As String, ByVal args As List(Of Argumento), ByVal resp As Respuesta) As Boolean
        Dim dos As Integer = texto.IndexOf(":"c)
        Dim w() As String = If(dos < 0, texto, texto.Substring(0, dos)).Split(New Char() {" "c, ChrW(9)}, StringSplitOptions.RemoveEmptyEntries)
        Dim k() As String = w(2).Split(New Char() {"="c}, 2)
        Dim dado As Argumento = Arg(args, NombreDe(k(1)))
        Dim suyos = w.Skip(3).Select(Function(n) Arg(args, n)).Where(Function(a) a IsNot Nothing).Select(Function(a) New Argumento With {.Nombre = a.Nombre, .Valor = a.Valor}).ToList()
        Dim lista As New Respuesta
        If Not Regla(w(1), suyos, lista) OrElse lista.Conjuntos.Count = 0 Then Return False
        Dim c As Conjunto = lista.Conjuntos.Last()
        Dim lugar = Function(n As String) c.Columnas.FindIndex(Function(x) String.Equals(x.Nombre, n, StringComparison.OrdinalIgnoreCase))
        Dim i As Integer = lugar(k(0))
        c.Filas.RemoveAll(Function(f) i < 0 OrElse dado Is Nothing OrElse Valores.Vacio(k(0), dado.Valor) OrElse EsCero(dado.Valor) OrElse
                                      Not Valores.Iguales(f(i), dado.Valor, If(c.Columnas(i).Tipo, "nvarchar")))
        ' A term is a number, @Arg, a column of the row or the product Col*Col (a rate of none counts 1).
        For Each x In Asignaciones(If(dos < 0, "", texto.Substring(dos + 1)))
            Dim terminos = Regex.Matches("+" & x(1).Replace(" ", ""), "([+-])([^+-]+)").Cast(Of Match)().ToList()
            Dim j As Integer = c.Lugar(x(0), "money")
            For n As Integer = 0 To c.Filas.Count - 1
                Dim f = c.Filas(n)
                Dim valor = Function(t As String) If(t.StartsWith("@"), ANumero(ValorDe(t, args)), If(Valores.EsNumero(t), CDec(t), If(lugar(t) < 0, 0D, ANumero(f(lugar(t))))))
                Dim suma As Decimal = terminos.Sum(Function(m) If(m.Groups(1).Value = "-", -1D, 1D) * m.Groups(2).Value.Split("*"c).Select(
                    Function(t, p) If(p = 0, valor(t), FactorDe(valor(t)))).Aggregate(1D, Function(a, b) a * b))
                f(j) = suma
            Next
        Next
        resp.Conjuntos.Add(c)
        Return True
    End Function

    ' Col=@From..@To words of a rule's head from the given position on (also agrupa's): the two arguments are the ends of
    ' the range, not columns; each range's column and its ends as dates.
    Private Function RangosDe(ByVal cabeza() As String, ByVal desde As Integer, ByVal args As List(Of Argumento)) As List(Of Object())
        Dim r As New List(Of Object())
        For Each w In cabeza.Skip(desde)
            Dim m As Match = Regex.Match(w, "^(\w+)=@(\w+)\.\.@(\w+)$")
            If Not m.Success Then Continue For
            Dim extremos = {m.Groups(2).Value, m.Groups(3).Value}.Select(Function(n) Arg(args, n)).ToArray()
            For Each a In extremos.Where(Function(x) x IsNot Nothing)
                a.Nombre = Nothing
            Next
            r.Add(New Object() {m.Groups(1).Value, extremos.Select(Function(a) If(a Is Nothing, Nothing, Valores.Convierte(a.Valor, "datetime"))).ToArray()})
        Next
        Return r
    End Function

    ' Each range's date column holds a date within its ends (none given: any; a row without the date
    ' is outside a range given).
    Private Function EnRango(ByVal f As Dictionary(Of String, Object), ByVal rangos As List(Of Object())) As Boolean
        For Each r In rangos
            Dim extremos() As Object = CType(r(1), Object())
            If extremos.All(Function(x) x Is Nothing) Then Continue For
            Dim v As Object = Valores.Convierte(Campo(f, CStr(r(0))), "datetime")
            If v Is Nothing Then Return False
            If extremos(0) IsNot Nothing AndAlso CDate(v).Date < CDate(extremos(0)).Date Then Return False
            If extremos(1) IsNot Nothing AndAlso CDate(v).Date > CDate(extremos(1)).Date Then Return False
        Next
        Return True
    End Function

    ' The rows of the table the arguments select as a search does, each with the value its columns
    ' never set count as (copies: the stored rows keep theirs).
    Private Function Elige(ByVal nombre As String, ByVal t As Tabla, ByVal args As List(Of Argumento), ByVal cambios As List(Of String())) As List(Of Dictionary(Of String, Object))
        Dim vista As New Tabla With {.Nombre = t.Nombre, .Columnas = t.Columnas, .Tipos = t.Tipos}
        For Each f In t.Filas
            Dim copia = New Dictionary(Of String, Object)(f, StringComparer.OrdinalIgnoreCase)
            For Each x In cambios.Where(Function(c) (t.TieneColumna(c(0)) OrElse c(1).StartsWith("count(", StringComparison.OrdinalIgnoreCase)) AndAlso Campo(f, c(0)) Is Nothing AndAlso Not Regex.IsMatch(c(1), "^[A-Za-z_]\w*\.\w+$"))
                copia(x(0)) = If(t.TieneColumna(x(0)), Valores.Convierte(SinValor(f, x(1), t), t.TipoDe(x(0))), SinValor(f, x(1), t))
            Next
            vista.Filas.Add(copia)
        Next
        Return Filtra(vista, args, nombre, "buscar")
    End Function

    ' The value a column never set counts as: the one written, year(Col) / month(Col) of the row's date
    ' Col (none when the row has no date), or count(Other.Col): how many different values, not empty, Col
    ' holds among the rows of Other whose columns of t's key equal the row's (a budget's areas, items and
    ' resources by its IdPpto); count(Other.Col por OtherCol=Col, OtherCol=value...): among the rows of Other whose
    ' OtherCol holds the row's Col (a value where t has no such column: the invoice lines of a guide, by their
    ' document's class).
    Private Function SinValor(ByVal f As Dictionary(Of String, Object), ByVal valor As String, ByVal t As Tabla) As Object
        Dim cuenta As Match = Regex.Match(valor, "^count\(\s*(\w+)\.(\w+)\s*(?:por\s+(.+))?\)$", RegexOptions.IgnoreCase)
        If cuenta.Success Then
            Dim otra As Tabla = Almacen.ObtenTabla(BaseDatos, cuenta.Groups(1).Value), col As String = cuenta.Groups(2).Value
            Dim pares = If(cuenta.Groups(3).Success, cuenta.Groups(3).Value.Split(","c).Select(Function(p) p.Split("="c).Select(Function(x) x.Trim()).ToArray()),
                           Almacen.Claves(t.Nombre).Select(Function(k) {k, k})).ToList()
            Return otra.Filas.Where(Function(o) pares.All(Function(k) Valores.Iguales(Campo(o, k(0)), If(t.TieneColumna(k(1)), Campo(f, k(1)), k(1)), otra.TipoDe(k(0))))).
                Select(Function(o) Convert.ToString(Campo(o, col), CultureInfo.InvariantCulture).Trim().ToUpperInvariant()).Where(Function(v) v <> "").Distinct().Count()
        End If
        Dim m As Match = Regex.Match(valor, "^(year|month)\(\s*(\w+)\s*\)$", RegexOptions.IgnoreCase)
        If Not m.Success Then Return valor
        Dim dia As Object = Valores.Convierte(Campo(f, m.Groups(2).Value), "datetime")
        If dia Is Nothing Then Return Nothing
        Return If(String.Equals(m.Groups(1).Value, "year", StringComparison.OrdinalIgnoreCase), CDate(dia).Year, CDate(dia).Month)
    End Function
End Class
