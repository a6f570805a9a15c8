' Stand-in for SQL Server (the rules of procedures): what a procedure does when its verb is none of
' the save/search/delete verbs, or when its result is not the rows of the table it is named for.
' Each such procedure has a `regla` line in esquema.txt, read from what its callers pass and read:
'   busca <Table> [Col=value...] [Arg>Col...] [-Arg...] [siempre] [: Col = A si Col=value sino B, ...]
'                                       the rows of <Table> its arguments select (checks: whether the
'                                       record, period or code exists, and its state), and the values;
'                                       names by containment, as a search's, a 0 a value
'                                       (Col!=value: other values; Col|Col=value: either column's; value @Arg: the argument's; value
'                                       with %: a LIKE pattern, @Arg in it the argument's value, in lista too; empty: none, as a column
'                                       never set); after the colon, columns answered on each row found;
'                                       siempre: none found, one row of the procedure's defaults
'   por <Arg>: value = rule; ...        the rule the argument's value picks (* = rule: any other value;
'                                       Arg: its name, or its position for a value the caller passes
'                                       without one)
'   cuenta <Table> <Name> [sin <Col>] [Col=value...]
'                                       one row, Name = how many rows its arguments (and the values)
'                                       select, not counting those whose Col equals its argument (a
'                                       Name the procedure's line types bit: whether any is selected)
'   suma <Header> <Lines> <Key>[=<LineKey>][,<Key>...]: Col = term [+|- term]..., ...
'                                       sets the columns of the selected header rows, in order, from
'                                       its lines (those with the header's Keys); a term is sum(Col) of
'                                       the lines (sum(Other.Col): of another table's lines, by the same
'                                       Keys), iva(Col): Col by the company's IVA (opciones) / 100
'                                       to the unit, a header column, or a number
'   estado <Table> [crea [Col=value...]]: Col = value, ...
'                                       sets the columns of the rows the other arguments select (crea:
'                                       adds the row when there is none, with those values); a value is
'                                       @param or text; the table's calcula columns follow;
'                                       @param(3 Col, 4 Col...) = value sets the column the argument
'                                       names by number; @Out = Si/No answers the output parameter
'                                       Si when a row was set, else No
'   copia <Table> <Key>[=<LinesKey>] [<Lines> <LineKey>] [: Col = value, ...]
'                                       copies the selected rows with the next Key, and their lines
'                                       (those whose LinesKey is the row's Key) with the next LineKey;
'                                       the copies take the values (@Arg: the argument's, which then
'                                       selects nothing; a value of Key: that, not the next number)
'   copia <Source> a <Table>: Col = value, ...
'                                       adds to <Table>, with the arguments and values, each row of
'                                       <Source> they select (those naming its columns) that it does
'                                       not hold yet (Source's key, else its first column, counts)
'   agrupa <Table> <Col>[,Col...] [Col=@From..@To...]: Name = term [+|- term]..., ...
'                                       one row per value of the columns among the rows the
'                                       arguments select (a name by containment; a date Col within the
'                                       two arguments' dates, as lista's), with the terms
'                                       over the group's rows (a plain column: the first row's
'                                       value; A / B: two names set before it, A over B)
'   copialineas <Lines> <Key>[,<Key>...] <FromArg>[,<FromArg>...] <LineKey> [Key=value...]
'                                       copies the lines of document FromArg to document Key (a Key=value:
'                                       that value), with the next LineKey
'   anterior <Lines> <LineKey> <Header> <Key> <DateCol> <Col>[,<Col>...]
'                                       copies to the Key document the lines of the one of its Cols
'                                       dated last before its month, with the next LineKey
'   ordena <Table> <Col>                renumbers the selected rows 1, 3, 5... in their Col order (a
'                                       line moved by 3 passes its neighbour)
'   graba <Table> [Col=value...] [con <Other> <Key>[,<Key>...] [Col | Col=value]...] [: Col = value, ...]
'                                       saves to <Table> as a save verb does, and those values (@Arg: the
'                                       argument's; getdate(): the time of the save; Col?=value, after the
'                                       colon Col? = value: where the row holds none); con: then, where <Other> holds no row of the saved
'                                       row's Keys, saves one with them, each Col the argument's, and the values
'   graba <Table> ... copia <Source> <By>,... a <Lines> <Key>,... [Col | Col=SourceCol]...
'                                       then saves to <Lines> each Source row of the saved row's By, with its
'                                       Keys and the Source row's columns
'   rehace <Table>; <rule>, saldooc, porfacturar, verificaoc, saldomaq, liquida, horometro, preciobod,
'   partidacompleta, dashclases, afacturar ... de <rule>, tomado ... de <rule>
'                                       purchases, stores and machinery: Reglas.Abastecimiento.vb
'   recursosppto, stockcritico, ubicaciones, recursoubic
'                                       a budget's resources to order, the work's critical stock, a
'                                       budget line's locations and resource: Reglas.Obra.vb
'   copiapartida <Items> <Analysis> <ToArg> <FromArg> <CodeArg>
'                                       an item and its analysis copied under a new code: Reglas.Presupuesto.vb
'   iguala <Table> <Col> <ToArg> <FromArg> <By>,...: Col = value, ...
'                                       the rows of the ToArg take columns of the FromArg's row of the
'                                       same Bys (a budget's prices from another's): Reglas.Presupuesto.vb
'   preciocompra <Analysis> <DevArg>    a budget's prices from its resources' last purchases, within DevArg
'                                       percent of its own: Reglas.Presupuesto.vb
'   niveles <Table> <CodeCol>: Name = level NameCol, ...
'                                       the classes of the last level (Reglas.Registros.vb)
'   otraempresa <Table> [+<Table>...] [<CodeCol> [<IdCol>...]]
'                                       another company's rows copied to this one (Reglas.Registros.vb)
'   union <rule> || <rule>              the rows of both rules, under the first's columns
'   fila <Proc> <Col>=@Arg [<Arg>...]  the row of procedure <Proc>'s list that @Arg names by its Col
'                                       (Reglas.Listas.vb)
'   lista <Table> [<Lines> <Key>] ...   a search with fixed values, date ranges and the value of a
'                                       column never set, over a table or its lines (Reglas.Listas.vb)
'   marca <Table> <Key> <Search>: Col = value, ...
'                                       the rows another procedure's rule lists for the same arguments take
'                                       the values (Reglas.Listas.vb)
'   rango, cabeza, concilia, rama, apertura
'                                       ranges, lines with their header, reconciliation, next code of a
'                                       tree, the year's opening voucher: Reglas.Rangos.vb
'   porrecibir <Lines> <Headers>        loans and transfers left to give back or receive: Reglas.Prestamos.vb
'   porcobrar <Docs> <Payments> ...     sales documents left to collect: Reglas.Ventas.vb
'   ventadecotizacion <Sale> <Quote> <Lines> <Units>
'                                       a real-estate sale made from a quote: Reglas.Ventas.vb
'   agregalinea <Header> <Key> <By> <Lines> <LineArgs> <SumProc> ...
'                                       a line of a document imported line by line, its header made
'                                       the first time: Reglas.Ventas.vb
'   traeoc <Lines>, facturaliq <Table>  an order's lines brought into a purchase document, a machine
'                                       liquidation's invoice: Reglas.OrdenLiquidacion.vb
'   centraliza, centralizames, remcentraliza, traslada, lineaslibro, importa
'                                       a book document's or a month's vouchers, the payroll's voucher, a
'                                       work's document into a book, a book document's line and amounts, a
'                                       line of a book's file imported:
'                                       Reglas.Centraliza.vb
'   paridad <Days> <Months>             a currency's rate on a date: Reglas.Monedas.vb
'   lineasep <Header> <Assignment> <Lines> <Locations>
'                                       a payment state's lines from its contract: Reglas.EstadosPago.vb
' In any rule's head, Arg>Col makes the argument stand for Col, -Arg makes it select nothing, and
' Arg~Table.Col turns a value given as Table's Col into that row's Arg (a document type's SII code).
' Output parameters then come back with the row's column of their name (less Act or Out), else the
' key. Procedures that list users against options (admin_usuariosopciones_Buscar) are in code below;
' the accounting forms (balance, mayor, analisis, eresultado, pendientes, enorden, balancecr,
' chequeaapertura, cuadratura, faltan, reversa) in Reglas.Contabilidad.vb.
Imports System.Globalization

Partial Public Class Interprete

    ' True when the procedure has a rule and it answered.
    Private Function Regla(ByVal nombre As String, ByVal args As List(Of Argumento), ByVal resp As Respuesta, Optional ByVal dada As String = Nothing) As Boolean
        If String.Equals(nombre, "TORVEREX_admin_usuariosopciones_Buscar", StringComparison.OrdinalIgnoreCase) Then
            Dim modo As String = If(args.Count > 1, Convert.ToString(args(1).Valor), "")
            If modo = "" OrElse String.Equals(modo, "GETUSUARIOS", StringComparison.OrdinalIgnoreCase) Then
                resp.Conjuntos.Add(OpcionesUsuarios(nombre, args, modo <> ""))
                Return True
            End If
        End If
        Dim texto As String = dada
        If texto Is Nothing AndAlso Not Almacen.ReglasProc.TryGetValue(nombre, texto) Then Return False
        ' rehace <Table>; <rule>: the table is rebuilt first (Reglas.Abastecimiento.vb), then the rule (a por
        ' too).
        If texto.StartsWith("rehace ", StringComparison.OrdinalIgnoreCase) Then texto = Rehace(texto, args, resp)
        ' por <Arg>: value = rule; value = rule; ...   the rule the argument's value picks (* = rule:
        ' any other value; none: the plain answer).
        If texto.StartsWith("por ", StringComparison.OrdinalIgnoreCase) Then
            Dim dos1 As Integer = texto.IndexOf(":"c)
            Dim valor As String = TextoDeArg(args, texto.Substring(4, dos1 - 4).Trim())
            Dim casos = texto.Substring(dos1 + 1).Split(";"c).Select(Function(x) x.Split(New Char() {"="c}, 2)).Where(Function(x) x.Length = 2)
            Dim caso = casos.FirstOrDefault(Function(x) String.Equals(x(0).Trim(), valor, StringComparison.OrdinalIgnoreCase))
            If caso Is Nothing Then caso = casos.FirstOrDefault(Function(x) x(0).Trim() = "*")
            If caso Is Nothing Then Return False
            texto = caso(1).Trim()
        End If
        If texto = "" Then Return True
        ' afacturar ... de <rule>: the rule's rows with what is left to invoice of each (Reglas.Abastecimiento.vb).
        If texto.StartsWith("afacturar ", StringComparison.OrdinalIgnoreCase) Then Return AFacturar(nombre, texto, args, resp)
        ' tomado ... de <rule>: the rule's rows with what took each and its last document (Reglas.Abastecimiento.vb).
        If texto.StartsWith("tomado ", StringComparison.OrdinalIgnoreCase) Then Return TomadoPor(nombre, texto, args, resp)
        ' fila <Proc> <Col>=@Arg: the row of another procedure's list the argument names (Reglas.Listas.vb).
        If texto.StartsWith("fila ", StringComparison.OrdinalIgnoreCase) Then Return FilaDeLista(texto, args, resp)
        ' union <rule> || <rule>: the rows of both rules, each reading the arguments afresh, under the first's columns
        ' (what invoiced a sales-note line: the electronic documents' lines and the sales documents').
        If texto.StartsWith("union ", StringComparison.OrdinalIgnoreCase) Then
            Dim c As Conjunto = Nothing
            For Each parte In texto.Substring(6).Split(New String() {"||"}, StringSplitOptions.None)
                Dim r As New Respuesta
                Regla(nombre, args.Select(Function(a) New Argumento With {.Nombre = a.Nombre, .Valor = a.Valor, .Par = a.Par, .Salida = a.Salida, .Posicional = a.Posicional}).ToList(), r, parte.Trim())
                If r.Conjuntos.Count = 0 Then Continue For
                Dim otro As Conjunto = r.Conjuntos.Last()
                If c Is Nothing Then c = otro : Continue For
                Dim lugar = c.Columnas.Select(Function(x) otro.Columnas.FindIndex(Function(y) String.Equals(y.Nombre, x.Nombre, StringComparison.OrdinalIgnoreCase))).ToArray()
                c.Filas.AddRange(otro.Filas.Select(Function(f) lugar.Select(Function(i) If(i < 0, Nothing, f(i))).ToArray()))
            Next
            If c IsNot Nothing Then resp.Conjuntos.Add(c)
            Return True
        End If
        Dim dos As Integer = texto.IndexOf(":"c)
        Dim cabeza() As String = If(dos >= 0, texto.Substring(0, dos), texto).Split(New Char() {" "c, ChrW(9)}, StringSplitOptions.RemoveEmptyEntries)
        Dim cambios As List(Of String()) = Asignaciones(If(dos >= 0, texto.Substring(dos + 1), ""))
        Dim t As Tabla = Almacen.ObtenTabla(BaseDatos, cabeza(1))
        ' Arg>Col: the argument stands for that column here; -Arg: the argument selects nothing.
        For Each w In cabeza.Skip(2)
            If w.Contains("~"c) Then
                Traduce(w, args)
                Continue For
            End If
            Dim a As Argumento = Arg(args, w.TrimStart("-"c).Split(">"c)(0))
            If a Is Nothing Then Continue For
            If w.StartsWith("-") Then a.Nombre = Nothing
            If w.Contains(">"c) Then a.Nombre = w.Split(">"c)(1)
        Next
        Select Case cabeza(0).ToLowerInvariant()
            Case "calendario", "consumos"
                Return ReglaCalendarioConsumos(nombre, cabeza, cambios, t, args, resp)
            Case "busca"
                Renombra(t, args)
                Dim filas = Filtra(t, args, nombre, "regla").Where(Function(f) Cumple(t, f, Fijos(cabeza, 2), args)).ToList()
                If cambios.Count > 0 Then filas = filas.Select(Function(f) Responde(t, f, cambios, args)).ToList()
                ' una <Col>[,<Col>...]: the first row of each value of the columns (an item once, whatever budgets hold it).
                Dim una As Integer = Array.FindIndex(cabeza, Function(w) w.Equals("una", StringComparison.OrdinalIgnoreCase))
                If una > 0 Then filas = filas.GroupBy(Function(f) ClaveDeFila(f, cabeza(una + 1).Split(","c))).Select(Function(g) g.First()).ToList()
                ' siempre: a row even where none is found, of the procedure's defaults (`proc` Col type=value).
                If filas.Count = 0 AndAlso cabeza.Contains("siempre", StringComparer.OrdinalIgnoreCase) Then filas.Add(New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase))
                resp.Conjuntos.Add(Resultado(nombre, t, Une(t, filas), Nothing))
                If filas.Count > 0 Then Salidas(args, filas(0), Nothing)
            Case "cuenta"
                Renombra(t, args)
                Dim sin As String = If(cabeza.Length > 4 AndAlso cabeza(3).ToLowerInvariant() = "sin", cabeza(4), Nothing)
                Dim fuera As Argumento = args.FirstOrDefault(Function(a) sin IsNot Nothing AndAlso String.Equals(a.Nombre, sin, StringComparison.OrdinalIgnoreCase))
                Dim filas = Filtra(t, args.Where(Function(a) a IsNot fuera).ToList()).Where(Function(f) Cumple(t, f, Fijos(cabeza, 3), args)).ToList()
                If fuera IsNot Nothing AndAlso Not Valores.Vacio(fuera.Nombre, fuera.Valor) Then filas = filas.Where(Function(f) Not Valores.Iguales(Campo(f, sin), fuera.Valor, t.TipoDe(sin))).ToList()
                ' A Name the procedure's line types bit: whether any row is selected.
                Dim cols As List(Of String()) = Nothing
                Dim tipo As String = If(Almacen.ColumnasProc.TryGetValue(nombre, cols) AndAlso cols.Exists(Function(x) x(0) = cabeza(2) AndAlso x(1) = "bit"), "bit", "int")
                Dim c As New Conjunto With {.Comando = CmdSelect, .Columnas = New List(Of Columna) From {New Columna With {.Nombre = cabeza(2), .Tipo = tipo}}}
                c.Filas.Add(New Object() {filas.Count})
                resp.Conjuntos.Add(c)
            Case "suma"
                Renombra(t, args)
                Dim lineas As Tabla = Almacen.ObtenTabla(BaseDatos, cabeza(2))
                Dim claves = cabeza(3).Split(","c).Select(Function(k) (k & "=" & k).Split("="c)).ToList()
                ' A key given as 0 selects the rows whose key is 0 (none for a voucher not saved yet), not every row.
                Dim ceros = args.Where(Function(a) a.Nombre IsNot Nothing AndAlso claves.Any(Function(c) String.Equals(c(0), a.Nombre, StringComparison.OrdinalIgnoreCase)) AndAlso
                                           Valores.EsNumero(a.Valor) AndAlso Convert.ToDecimal(a.Valor) = 0D).ToList()
                Dim filas = Selecciona(t, args, Nothing).Where(Function(f) ceros.All(Function(a) Valores.Iguales(Campo(f, a.Nombre), a.Valor, t.TipoDe(a.Nombre)))).ToList()
                SumaFilas(t, lineas, claves, cambios, filas)
                resp.Conjuntos.Add(Resultado(nombre, t, filas, Nothing))
                If filas.Count > 0 Then Salidas(args, filas(0), Nothing)
            Case "estado"
                Renombra(t, args)
                Dim usados As New List(Of Argumento)
                For Each x In cambios
                    For Each lado In x
                        If lado.StartsWith("@") Then usados.AddRange(args.Where(Function(a) a.Nombre IsNot Nothing AndAlso String.Equals(a.Nombre, NombreDe(lado), StringComparison.OrdinalIgnoreCase)))
                    Next
                Next
                Dim filas = Selecciona(t, args, usados)
                If filas.Count = 0 AndAlso cabeza.Length > 2 AndAlso cabeza(2).ToLowerInvariant() = "crea" Then
                    Dim nueva = t.NuevaFila()
                    For Each a In args.Where(Function(y) y.Nombre IsNot Nothing AndAlso Not usados.Contains(y) AndAlso Not y.SoloRespuesta())
                        t.AgregaColumna(a.Nombre, Valores.TipoDeValor(a.Valor))
                        nueva(a.Nombre) = Valores.Convierte(a.Valor, t.TipoDe(a.Nombre))
                    Next
                    ' crea Col=value...: the values the added row starts with (a user's rights not granted: Denegado).
                    For Each k In Fijos(cabeza, 3)
                        t.AgregaColumna(k(0), "nvarchar")
                        nueva(k(0)) = Valores.Convierte(ValorDe(k(1), args), t.TipoDe(k(0)))
                    Next
                    t.Filas.Add(nueva)
                    filas.Add(nueva)
                End If
                For Each x In cambios
                    If x(0).StartsWith("@") AndAlso Not x(0).Contains("(") Then
                        ' @Out = Si/No: the output parameter says whether a row was set.
                        Dim siNo() As String = x(1).Split("/"c)
                        For Each a In args.Where(Function(y) y.Par IsNot Nothing AndAlso String.Equals(y.Nombre, NombreDe(x(0)), StringComparison.OrdinalIgnoreCase))
                            a.Par.Valor = If(filas.Count > 0, siNo(0), siNo(siNo.Length - 1))
                        Next
                        Continue For
                    End If
                    Dim col As String = ColumnaDe(x(0), args)
                    If col Is Nothing Then Continue For
                    Dim v As Object = ValorDe(x(1), args)
                    t.AgregaColumna(col, If(v Is Nothing, "nvarchar", Valores.TipoDeValor(v)))
                    For Each f In filas
                        f(col) = Valores.Convierte(v, t.TipoDe(col))
                    Next
                Next
                ' The columns the table's calcula lines work out follow the values set (a right's Activo its Ver).
                filas.ForEach(Sub(f) Calcula(t, f, args))
                resp.Conjuntos.Add(Resultado(nombre, t, filas, Nothing))
                If filas.Count > 0 Then Salidas(args, filas(0), Nothing)
            Case "copia"
                If cabeza.Length > 3 AndAlso cabeza(2).ToLowerInvariant() = "a" Then
                    CopiaA(nombre, t, Almacen.ObtenTabla(BaseDatos, cabeza(3)), cambios, args, resp)
                    Return True
                End If
                Renombra(t, args)
                Dim claves() As String = (cabeza(2) & "=" & cabeza(2)).Split("="c)
                Dim clave As String = claves(0), enlace As String = claves(1)
                Dim nuevas As New List(Of Dictionary(Of String, Object))
                ' After the colon, Col = value: what the copies take instead (@Arg: that argument's, which selects nothing).
                Dim comoValor = args.Where(Function(a) cambios.Any(Function(x) x(1).StartsWith("@") AndAlso String.Equals(NombreDe(x(1)), a.Nombre, StringComparison.OrdinalIgnoreCase))).ToList()
                For Each f In Selecciona(t, args, comoValor)
                    Dim nueva = New Dictionary(Of String, Object)(f, StringComparer.OrdinalIgnoreCase)
                    ' A Key the values give (a crew day's Fecha) takes that value, not the next number.
                    If Not cambios.Any(Function(x) String.Equals(x(0), clave, StringComparison.OrdinalIgnoreCase)) Then nueva(clave) = Valores.Convierte(t.SiguienteNumero(clave), t.TipoDe(clave))
                    For Each x In cambios
                        nueva(x(0)) = Valores.Convierte(ValorDe(x(1), args), t.TipoDe(x(0)))
                    Next
                    t.Filas.Add(nueva)
                    nuevas.Add(nueva)
                    If cabeza.Length > 4 Then
                        Dim lineas As Tabla = Almacen.ObtenTabla(BaseDatos, cabeza(3))
                        Dim claveLinea As String = cabeza(4)
                        For Each l In lineas.Filas.Where(Function(y) Valores.Iguales(Campo(y, enlace), f(clave), lineas.TipoDe(enlace))).ToList()
                            Dim copia = New Dictionary(Of String, Object)(l, StringComparer.OrdinalIgnoreCase)
                            copia(enlace) = nueva(clave)
                            copia(claveLinea) = Valores.Convierte(lineas.SiguienteNumero(claveLinea), lineas.TipoDe(claveLinea))
                            lineas.Filas.Add(copia)
                        Next
                    End If
                Next
                resp.Conjuntos.Add(Resultado(nombre, t, nuevas, clave))
                If nuevas.Count > 0 Then Salidas(args, nuevas(0), clave)
            Case "agrupa"
                Renombra(t, args)
                Dim rangos = RangosDe(cabeza, 3, args)
                Dim grupo() As String = cabeza(2).Split(","c).Select(Function(x) x.Trim()).ToArray()
                Dim c As New Conjunto With {.Comando = CmdSelect, .Columnas = New List(Of Columna)}
                For Each n In grupo
                    c.Columnas.Add(New Columna With {.Nombre = n, .Tipo = t.TipoDe(n)})
                Next
                For Each x In cambios
                    c.Columnas.Add(New Columna With {.Nombre = x(0), .Tipo = If(EsColumna(x(1)), t.TipoDe(x(1)), "decimal")})
                Next
                ' With arguments, only the rows they select (none when none selects); without, all. A name
                ' (free text) selects by containment, as a search's does.
                Dim libres = args.Where(Function(a) a.Nombre IsNot Nothing AndAlso EsTextoLibre(a.Nombre) AndAlso t.TieneColumna(a.Nombre) AndAlso TypeOf a.Valor Is String).ToList()
                Dim filas = If(args.Any(Function(a) a.Nombre IsNot Nothing AndAlso Not a.SoloRespuesta()), Selecciona(t, args, libres), t.Filas.ToList()).
                    Where(Function(f) libres.All(Function(a) Contiene(Campo(f, a.Nombre), a.Valor)) AndAlso EnRango(f, rangos)).ToList()
                For Each g In filas.GroupBy(Function(f) ClaveDeFila(f, grupo))
                    Dim primera = g.First()
                    Dim fila As New List(Of Object)
                    For Each n In grupo
                        fila.Add(Campo(primera, n))
                    Next
                    For Each x In cambios
                        ' A / B: two names this row set before, the first over the second (0 when it is 0).
                        Dim p() As String = x(1).Split("/"c).Select(Function(y) y.Trim()).ToArray()
                        Dim antes = Function(n As String) cambios.TakeWhile(Function(y) y IsNot x).ToList().FindIndex(Function(y) String.Equals(y(0), n, StringComparison.OrdinalIgnoreCase)) + grupo.Length
                        If p.Length = 2 AndAlso antes(p(0)) >= grupo.Length AndAlso antes(p(1)) >= grupo.Length Then
                            Dim divisor As Decimal = ANumero(fila(antes(p(1))))
                            fila.Add(If(divisor = 0D, 0D, ANumero(fila(antes(p(0)))) / divisor))
                            Continue For
                        End If
                        fila.Add(If(EsColumna(x(1)), Campo(primera, x(1)), CObj(Expresion(x(1), primera, g.ToList()))))
                    Next
                    c.Filas.Add(fila.ToArray())
                Next
                resp.Conjuntos.Add(c)
            Case "copialineas"
                ' copialineas <Lines> <Key>[,<Key>...] <FromArg>[,<FromArg>...] <LineKey> [Key=value...]: the lines of
                ' the FromArg document, copied to the Key document (a Key=value: that value, not the argument's) with
                ' new line numbers; none where the last Key is empty on either side (0 before it is a value: the
                ' master items' budget 0).
                Dim claves() As String = cabeza(2).Split(","c), dados = Fijos(cabeza, 5)
                Dim hacia = claves.Select(Function(k) If(dados.Any(Function(x) String.Equals(x(0), k, StringComparison.OrdinalIgnoreCase)),
                    New Argumento With {.Valor = ValorDe(dados.First(Function(x) String.Equals(x(0), k, StringComparison.OrdinalIgnoreCase))(1), args)}, Arg(args, k))).ToList()
                Dim desde = cabeza(3).Split(","c).Select(Function(k) Arg(args, k)).ToList()
                Dim ultima As String = claves.Last()
                Dim nuevas As New List(Of Dictionary(Of String, Object))
                If hacia.Concat(desde).All(Function(a) a IsNot Nothing) AndAlso Not Valores.Vacio(ultima, desde.Last().Valor) AndAlso Not Valores.Vacio(ultima, hacia.Last().Valor) Then
                    For Each l In t.Filas.Where(Function(y) claves.Select(Function(k, i) Valores.Iguales(Campo(y, k), desde(i).Valor, t.TipoDe(k))).All(Function(b) b)).ToList()
                        Dim copia = New Dictionary(Of String, Object)(l, StringComparer.OrdinalIgnoreCase)
                        For i As Integer = 0 To claves.Length - 1
                            copia(claves(i)) = Valores.Convierte(hacia(i).Valor, t.TipoDe(claves(i)))
                        Next
                        copia(cabeza(4)) = Valores.Convierte(t.SiguienteNumero(cabeza(4)), t.TipoDe(cabeza(4)))
                        t.Filas.Add(copia)
                        nuevas.Add(copia)
                    Next
                End If
                resp.Conjuntos.Add(Resultado(nombre, t, nuevas, Nothing))
            Case "anterior"
                ' anterior <Lines> <LineKey> <Header> <Key> <DateCol> <Col>[,<Col>...]: the lines of the Header row of the same
                ' Cols as the Key argument's, dated last before its month, copied to it with the next LineKey.
                Dim cab As Tabla = Almacen.ObtenTabla(BaseDatos, cabeza(3)), clave As String = cabeza(4)
                Dim fecha = Function(f As Dictionary(Of String, Object)) Valores.Convierte(Campo(f, cabeza(5)), "datetime")
                Dim propia = If(Arg(args, clave) Is Nothing, Nothing, cab.Filas.FirstOrDefault(Function(f) Valores.Iguales(Campo(f, clave), Arg(args, clave).Valor, cab.TipoDe(clave))))
                Dim previa = If(propia Is Nothing OrElse fecha(propia) Is Nothing, Nothing, cab.Filas.Where(Function(f) cabeza(6).Split(","c).All(Function(c) Valores.Iguales(Campo(f, c), Campo(propia, c), cab.TipoDe(c))) AndAlso
                    fecha(f) IsNot Nothing AndAlso CDate(fecha(f)) < DateSerial(CDate(fecha(propia)).Year, CDate(fecha(propia)).Month, 1)).OrderBy(Function(f) CDate(fecha(f))).LastOrDefault())
                Dim nuevas As New List(Of Dictionary(Of String, Object))
                For Each l In If(previa Is Nothing, New List(Of Dictionary(Of String, Object)), t.Filas.Where(Function(y) Valores.Iguales(Campo(y, clave), Campo(previa, clave), t.TipoDe(clave))).ToList())
                    Dim copia = New Dictionary(Of String, Object)(l, StringComparer.OrdinalIgnoreCase)
                    copia(clave) = Valores.Convierte(Campo(propia, clave), t.TipoDe(clave))
                    copia(cabeza(2)) = Valores.Convierte(t.SiguienteNumero(cabeza(2)), t.TipoDe(cabeza(2)))
                    t.Filas.Add(copia)
                    nuevas.Add(copia)
                Next
                resp.Conjuntos.Add(Resultado(nombre, t, nuevas, Nothing))
            Case "ordena"
                ' ordena <Table> <Col>: the selected rows renumbered 1, 3, 5... in their Col order.
                Renombra(t, args)
                Dim filas = Selecciona(t, args, Nothing).OrderBy(Function(f) ANumero(Campo(f, cabeza(2)))).ToList()
                For i As Integer = 0 To filas.Count - 1
                    filas(i)(cabeza(2)) = Valores.Convierte(1 + 2 * i, t.TipoDe(cabeza(2)))
                Next
                resp.Conjuntos.Add(New Conjunto With {.Comando = CmdUpdate, .Cuenta = filas.Count})
            Case "graba"
                GrabaRegla(nombre, cabeza, t, args, resp, cambios)
            Case "duplica"
                ' duplica <Table> <Key> <NewArg> [<Number>]: the selected row copied under the code the
                ' NewArg argument gives (Key), with the next Number; none when that code is empty or its
                ' company holds it already. An output NewArg sent without a value is given the next code, as
                ' a new row's Key (TORVEREX_mrecursos_Duplicar2's @IdRecAct).
                Renombra(t, args)
                Dim nuevo As Argumento = Arg(args, cabeza(3))
                Dim nuevas As New List(Of Dictionary(Of String, Object))
                If nuevo IsNot Nothing AndAlso nuevo.SoloRespuesta() AndAlso nuevo.Par IsNot Nothing Then
                    nuevo.Valor = Siguiente(t, cabeza(2), args).ToString(CultureInfo.InvariantCulture)
                    nuevo.Par.Valor = nuevo.Valor
                End If
                If nuevo IsNot Nothing AndAlso Not Valores.Vacio(cabeza(2), nuevo.Valor) Then
                    nuevo.Nombre = Nothing
                    For Each f In Selecciona(t, args, Nothing).Where(Function(x) Not t.Filas.Any(Function(y) Valores.Iguales(Campo(y, cabeza(2)), nuevo.Valor, t.TipoDe(cabeza(2))) AndAlso
                                                                                                       {"Cliente", "Empresa"}.All(Function(n) Valores.Iguales(Campo(y, n), Campo(x, n), t.TipoDe(n))))).ToList()
                        Dim nueva = New Dictionary(Of String, Object)(f, StringComparer.OrdinalIgnoreCase)
                        nueva(cabeza(2)) = Valores.Convierte(nuevo.Valor, t.TipoDe(cabeza(2)))
                        If cabeza.Length > 4 AndAlso Not cabeza(4).Contains(">"c) AndAlso Not cabeza(4).StartsWith("-") Then nueva(cabeza(4)) = Valores.Convierte(t.SiguienteNumero(cabeza(4)), t.TipoDe(cabeza(4)))
                        nuevas.Add(nueva)
                    Next
                    t.Filas.AddRange(nuevas)
                End If
                resp.Conjuntos.Add(Resultado(nombre, t, nuevas, cabeza(2)))
            Case "repite"
                ' repite <Table> <Key> <TimesArg> [<MonthsArg> <DateCol>[,<DateCol>...]]: the selected row copied as
                ' many times as the argument says, each copy with the next Key (and its dates that many months later
                ' than the copy before: a sales note line's, by @Incremento).
                Renombra(t, args)
                Dim veces As Argumento = Arg(args, cabeza(3))
                Dim cuantas As Integer = If(veces Is Nothing, 0, CInt(ANumero(veces.Valor)))
                If veces IsNot Nothing Then veces.Nombre = Nothing
                Dim meses As Argumento = If(cabeza.Length > 5, Arg(args, cabeza(4)), Nothing)
                Dim paso As Integer = If(meses Is Nothing, 0, CInt(ANumero(meses.Valor)))
                If meses IsNot Nothing Then meses.Nombre = Nothing
                Dim nuevas As New List(Of Dictionary(Of String, Object))
                For Each f In Selecciona(t, args, Nothing)
                    For k As Integer = 1 To cuantas
                        Dim nueva = New Dictionary(Of String, Object)(f, StringComparer.OrdinalIgnoreCase)
                        nueva(cabeza(2)) = Valores.Convierte(t.SiguienteNumero(cabeza(2)), t.TipoDe(cabeza(2)))
                        For Each c In If(cabeza.Length > 5, cabeza(5).Split(","c), New String() {})
                            Dim dia As Object = Valores.Convierte(Campo(f, c), "datetime")
                            If dia Is Nothing Then Continue For
                            Dim movido As Date = CDate(dia).AddMonths(k * paso)
                            nueva(c) = If(TypeOf Campo(f, c) Is String, CObj(movido.ToString("dd-MM-yyyy", CultureInfo.InvariantCulture)), Valores.Convierte(movido, t.TipoDe(c)))
                        Next
                        t.Filas.Add(nueva)
                        nuevas.Add(nueva)
                    Next
                Next
                resp.Conjuntos.Add(Resultado(nombre, t, nuevas, cabeza(2)))
            Case "copiadoc"
                ' copiadoc <Lines> <Key> <FromArg> <LineKey> [<Lines> <LineKey>]...: as copialineas, for
                ' each of the tables of a document (its areas, lines, analysis...), all linked by Key.
                Dim hacia As Argumento = Arg(args, cabeza(2)), desde As Argumento = Arg(args, cabeza(3))
                Dim nuevas As New List(Of Dictionary(Of String, Object))
                If hacia IsNot Nothing AndAlso desde IsNot Nothing AndAlso Not Valores.Vacio(cabeza(2), desde.Valor) AndAlso Not Valores.Vacio(cabeza(2), hacia.Valor) Then
                    Dim pares As New List(Of String()) From {New String() {cabeza(1), cabeza(4)}}
                    For k As Integer = 5 To cabeza.Length - 2 Step 2
                        pares.Add(New String() {cabeza(k), cabeza(k + 1)})
                    Next
                    For Each par In pares
                        Dim lineas As Tabla = Almacen.ObtenTabla(BaseDatos, par(0))
                        For Each l In lineas.Filas.Where(Function(y) Valores.Iguales(Campo(y, cabeza(2)), desde.Valor, lineas.TipoDe(cabeza(2)))).ToList()
                            Dim copia = New Dictionary(Of String, Object)(l, StringComparer.OrdinalIgnoreCase)
                            copia(cabeza(2)) = Valores.Convierte(hacia.Valor, lineas.TipoDe(cabeza(2)))
                            copia(par(1)) = Valores.Convierte(lineas.SiguienteNumero(par(1)), lineas.TipoDe(par(1)))
                            lineas.Filas.Add(copia)
                            If lineas Is t Then nuevas.Add(copia)
                        Next
                    Next
                End If
                resp.Conjuntos.Add(Resultado(nombre, t, nuevas, Nothing))
            Case "antes"
                ' antes <Table> <Col> <Arg> [Col=value...]: the rows the other arguments select whose
                ' date Col is before the Arg's date (the orders past their due date at that day).
                Renombra(t, args)
                Dim limite As Argumento = Arg(args, cabeza(3))
                Dim dia As Object = If(limite Is Nothing, Nothing, Valores.Convierte(limite.Valor, "datetime"))
                Dim filas = Filtra(t, args.Where(Function(a) a IsNot limite).ToList()).Where(Function(f) Cumple(t, f, Fijos(cabeza, 4), args) AndAlso dia IsNot Nothing AndAlso
                    Valores.Convierte(Campo(f, cabeza(2)), "datetime") IsNot Nothing AndAlso CDate(Valores.Convierte(Campo(f, cabeza(2)), "datetime")) < CDate(dia)).ToList()
                resp.Conjuntos.Add(Resultado(nombre, t, filas, Nothing))
            Case "lista"
                Lista(nombre, t, cabeza, cambios, args, resp)
            Case "marca"
                Marca(t, cabeza, cambios, args, resp)
            Case "borra"
                ' borra <Table>: deletes the rows the arguments select (none when none selects), as
                ' an Eliminar does for a name without its table apart (TORVEREX_MaqEliminaRecurso,
                ' TORVEREX_mobrasCalendarioEliminar); borra <Table> <Holders> <Col>: the Holders rows whose
                ' Col holds a deleted row's get 0 back (a machine liquidation's consumptions); borra <Table> [con
                ' <Lines>[,<Lines>...] <Key>[=<LineKey>][,<Key>...] [Col=value...]]...: the Lines rows whose LineKey holds a deleted
                ' row's Key (and those values) go with it (a voucher's lines), or an earlier con's deleted line's (a
                ' payment state's lines' locations, by the line's IdEPDetalle). A key of 0 deletes none, as an Eliminar;
                ' borra <Table> Col=value...: of those, the rows that hold them (a budget of 0 is the master items').
                Dim lineas() As String = String.Join(" ", cabeza).Split(New String() {" con "}, StringSplitOptions.None)
                cabeza = lineas(0).Split(" "c)
                Renombra(t, args)
                Dim filas = Selecciona(t, args, Nothing).Intersect(Filtra(t, args, Nothing, "elimina")).Where(Function(f) Cumple(t, f, Fijos(cabeza, 2), args)).ToList()
                Dim h As Tabla = If(cabeza.Length < 4, Nothing, Almacen.ObtenTabla(BaseDatos, cabeza(2)))
                For Each f In filas
                    t.Filas.Remove(f)
                    Dim suyas As New List(Of Dictionary(Of String, Object)) From {f}
                    For Each w In lineas.Skip(1)
                        Dim mas = BorraLineas(w.Split(" "c), suyas, args)
                        suyas.AddRange(mas)
                        ' Lines of the table itself (a budget folder's subfolders): theirs go too, down the tree.
                        Do While mas.Count > 0 AndAlso String.Equals(w.Split(" "c)(0), t.Nombre, StringComparison.OrdinalIgnoreCase)
                            mas = BorraLineas(w.Split(" "c), mas, args)
                            suyas.AddRange(mas)
                        Loop
                    Next
                    If h Is Nothing Then Continue For
                    For Each x In h.Filas.Where(Function(y) Valores.Iguales(Campo(y, cabeza(3)), Campo(f, cabeza(3)), h.TipoDe(cabeza(3))))
                        x(cabeza(3)) = Valores.Convierte(0, h.TipoDe(cabeza(3)))
                    Next
                Next
                resp.Conjuntos.Add(New Conjunto With {.Comando = CmdDelete, .Cuenta = filas.Count})
            Case "niveles"
                Niveles(nombre, t, cabeza, cambios, args, resp)
            Case "otraempresa" : OtraEmpresa(t, cabeza, args, resp)
            Case "balance", "mayor", "analisis", "eresultado", "pendientes", "enorden", "balancecr", "chequeaapertura", "cuadratura", "faltan", "reversa"
                ReglaContable(cabeza, cambios, nombre, t, args, resp)
            Case "centraliza", "centralizames", "remcentraliza", "traslada", "trasladadte", "lineaslibro", "importa"
                ReglaCentraliza(nombre, cabeza, t, args, resp)
            Case "rango", "cabeza", "concilia", "rama", "apertura"
                Return ReglaRangos(nombre, texto, cabeza, t, args, resp)
            ' Budget totals, documents against other records and payroll (Reglas.Presupuesto.vb,
            ' Reglas.Documentos.vb, Reglas.Remuneraciones.vb).
            Case "sumaareas" : SumaAreas(nombre, t, cabeza, args, resp)
            Case "traepartida" : TraePartida(nombre, cabeza, t, args, resp)
            Case "copiapartida" : CopiaPartida(cabeza, args, resp)
            Case "iguala" : Iguala(nombre, cabeza, cambios, t, args, resp)
            Case "preciocompra" : PreciosDeCompra(cabeza, t, args, resp)
            Case "fuera" : Fuera(nombre, t, cabeza, args, resp)
            Case "folios", "folio" : Folios(nombre, t, cabeza, args, resp)
            Case "formula" : GrabaFormula(nombre, t, cabeza, args, resp)
            Case "valoresmes" : ValoresMes(nombre, args, resp)
            Case "calcula" : Calcula(args, resp)
            Case "cuotas" : CargaCuotas(t, args, resp)
            Case "nomina" : Nomina(nombre, cabeza, args, resp)
            Case "porrecibir" : PorRecibir(nombre, t, cabeza, args, resp)
            Case "porcobrar" : PorCobrar(nombre, t, cabeza, cambios, args, resp)
            Case "agregalinea" : AgregaLinea(nombre, t, cabeza, cambios, args, resp)
            Case "ventadecotizacion" : VentaDeCotizacion(t, cabeza, args, resp)
            Case "traeoc" : TraeOrden(nombre, t, args, resp)
            Case "facturaliq" : FacturaLiquidacion(nombre, cabeza, t, args, resp)
            Case "paridad" : Paridad(cabeza, args, resp)
            Case "lineasep" : LineasEP(nombre, cabeza, args, resp)
            Case Else
                Return ReglaAbastecimiento(nombre, cabeza, args, resp)
        End Select
        Return True
    End Function

    ' The row has each Col=value (Col!=value: has not; Col|Col=value: either column has it).
    ' A value @Arg is that argument's; a value with % is a LIKE pattern (Libro=LV%: the sales books; %@Texto%: holding the
    ' argument's value, any when it is empty); an empty value is
    ' no value, which a column never set holds too (Col!=: the row holds one).
    Private Function Cumple(ByVal t As Tabla, ByVal f As Dictionary(Of String, Object), ByVal fijos As List(Of String()), ByVal args As List(Of Argumento)) As Boolean
        For Each k In fijos
            Dim col As String = k(0).TrimEnd("!"c)
            Dim v As Object = If(Not k(1).StartsWith("@") AndAlso k(1).Contains("%"), New Patron(Text.RegularExpressions.Regex.Replace(k(1), "@\w+", Function(m) Convert.ToString(ValorDe(m.Value, args), CultureInfo.InvariantCulture).Trim())), ValorDe(k(1), args))
            If col.Split("|"c).Any(Function(c) Valores.Iguales(If(Campo(f, c), If(k(1) = "", "", Nothing)), v, t.TipoDe(c))) = k(0).EndsWith("!") Then Return False
        Next
        Return True
    End Function

    ' "Col=value" words of a rule's head from the given position on (other words are skipped).
    Private Function Fijos(ByVal cabeza() As String, ByVal desde As Integer) As List(Of String())
        Return cabeza.Skip(desde).Where(Function(w) w.Contains("=")).Select(Function(w) w.Split(New Char() {"="c}, 2)).ToList()
    End Function

    ' "Col = value, ..." split at the commas outside parentheses.
    Private Function Asignaciones(ByVal texto As String) As List(Of String())
        Dim r As New List(Of String())
        Dim nivel As Integer = 0, desde As Integer = 0
        For k As Integer = 0 To texto.Length
            If k < texto.Length AndAlso texto(k) = "("c Then nivel += 1
            If k < texto.Length AndAlso texto(k) = ")"c Then nivel -= 1
            If k = texto.Length OrElse (texto(k) = ","c AndAlso nivel = 0) Then
                Dim parte As String = texto.Substring(desde, k - desde)
                Dim igual As Integer = parte.IndexOf("="c)
                If igual > 0 Then r.Add(New String() {parte.Substring(0, igual).Trim(), parte.Substring(igual + 1).Trim()})
                desde = k + 1
            End If
        Next
        Return r
    End Function

    Private Function NombreDe(ByVal lado As String) As String
        Dim p As Integer = lado.IndexOf("("c)
        Return If(p >= 0, lado.Substring(1, p - 1), lado.Substring(1)).Trim()
    End Function

    Private Function Arg(ByVal args As List(Of Argumento), ByVal nombre As String) As Argumento
        Return args.FirstOrDefault(Function(a) a.Nombre IsNot Nothing AndAlso String.Equals(a.Nombre, nombre, StringComparison.OrdinalIgnoreCase))
    End Function

    ' A row's group in `agrupa` and `una`: the values of the columns, as text without regard to case or trailing spaces.
    Private Function ClaveDeFila(ByVal f As Dictionary(Of String, Object), ByVal columnas As IEnumerable(Of String)) As String
        Return String.Join(ChrW(1), columnas.Select(Function(n) Convert.ToString(Campo(f, n), CultureInfo.InvariantCulture).ToUpperInvariant().TrimEnd()))
    End Function

    ' The value, as trimmed text, of the argument a `por` or `orden` line names: by its name, or by its position for a
    ' value the caller passes without one; empty where there is none.
    Private Function TextoDeArg(ByVal args As List(Of Argumento), ByVal cual As String) As String
        Dim n As Integer
        Dim a As Argumento = If(Integer.TryParse(cual, n), If(n >= 1 AndAlso n <= args.Count, args(n - 1), Nothing), Arg(args, cual))
        Return If(a Is Nothing, "", Convert.ToString(a.Valor, CultureInfo.InvariantCulture).Trim())
    End Function

    ' The column an assignment sets: its name, or for @param(3 Col, 4 Col) the one the argument's
    ' number picks (Nothing when it picks none).
    Private Function ColumnaDe(ByVal lado As String, ByVal args As List(Of Argumento)) As String
        If Not lado.StartsWith("@") Then Return lado
        Dim a As Argumento = Arg(args, NombreDe(lado))
        If a Is Nothing Then Return Nothing
        Dim p As Integer = lado.IndexOf("("c)
        For Each opcion In lado.Substring(p + 1).TrimEnd(")"c).Split(","c)
            Dim w() As String = opcion.Trim().Split(" "c)
            If w.Length = 2 AndAlso Convert.ToString(a.Valor, CultureInfo.InvariantCulture).Trim() = w(0) Then Return w(1)
        Next
        Return Nothing
    End Function

    ' graba <Table> [Col=value...]: saves as a save verb does; the head's Col=value words are values the save
    ' writes besides the arguments (value @Arg: that argument's; Col?=value: the column's value where the saved
    ' row holds none), and so are the Col = value after the colon (a value with spaces; Col? = value too). The row saved.
    Private Function GrabaRegla(ByVal nombre As String, ByVal cabeza() As String, ByVal t As Tabla, ByVal args As List(Of Argumento), ByVal resp As Respuesta, Optional ByVal cambios As List(Of String()) = Nothing) As Dictionary(Of String, Object)
        Dim con As Integer = Array.FindIndex(cabeza, Function(w) String.Equals(w, "con", StringComparison.OrdinalIgnoreCase) OrElse String.Equals(w, "copia", StringComparison.OrdinalIgnoreCase))
        Dim otra() As String = If(con < 0, Nothing, cabeza.Skip(con + 1).ToArray())
        Dim copia As Boolean = con >= 0 AndAlso String.Equals(cabeza(con), "copia", StringComparison.OrdinalIgnoreCase)
        If con >= 0 Then cabeza = cabeza.Take(con).ToArray()
        Dim dados = Fijos(cabeza, 2).Concat(If(cambios, New List(Of String()))).ToList()
        Dim faltan = dados.Where(Function(k) k(0).EndsWith("?")).ToList()
        For Each k In dados.Where(Function(x) Not x(0).EndsWith("?"))
            args.Add(New Argumento With {.Nombre = k(0), .Valor = ValorDe(k(1), args)})
        Next
        Renombra(t, args)
        Dim clave As String = Nothing
        Dim fila = Graba(t, args, clave)
        For Each k In faltan.Where(Function(x) Campo(fila, x(0).TrimEnd("?"c)) Is Nothing)
            fila(k(0).TrimEnd("?"c)) = Valores.Convierte(ValorDe(k(1), args), t.TipoDe(k(0).TrimEnd("?"c)))
        Next
        Dim hecho As Conjunto = Resultado(nombre, t, New List(Of Dictionary(Of String, Object)) From {fila}, clave)
        ' As a save's: a caller that asks for output parameters gets them alone (NV por Facturar reads them after
        ' closing the connection its reader is open on).
        If args.Any(Function(a) a.Salida) Then hecho = New Conjunto With {.Cuenta = 1}
        hecho.Comando = CmdInsert
        resp.Conjuntos.Add(hecho)
        SalidasDeGrabacion(t, args, fila, clave)
        If otra IsNot Nothing AndAlso otra.Length > 1 Then If copia Then GrabaCopia(otra, fila) Else GrabaCon(otra, fila, args)
        Return fila
    End Function

    ' graba ... copia <Source> <By>[,<By>...] a <Lines> <Key>[,<Key>...] [Col | Col=SourceCol]...: after the save, each row
    ' of Source whose By columns equal the saved row's (none where one is empty) saved to Lines as a save verb saves it (by
    ' its key: a row there already is updated), with the saved row's Keys and each Col of the Source row's column of its
    ' name, or of SourceCol (a user saved with a profile: its rights rows, TORVEREX_admin_usuarios_Grabar).
    Private Sub GrabaCopia(ByVal w() As String, ByVal fila As Dictionary(Of String, Object))
        Dim o As Tabla = Almacen.ObtenTabla(BaseDatos, w(0)), l As Tabla = Almacen.ObtenTabla(BaseDatos, w(3))
        Dim por() As String = w(1).Split(","c)
        If por.Any(Function(k) Valores.Vacio(k, Campo(fila, k))) Then Return
        For Each f In o.Filas.Where(Function(x) por.All(Function(k) Valores.Iguales(Campo(x, k), Campo(fila, k), o.TipoDe(k)))).ToList()
            Dim suyos = w(4).Split(","c).Select(Function(k) New Argumento With {.Nombre = k, .Valor = Campo(fila, k)}).ToList()
            For Each x In w.Skip(5)
                suyos.Add(New Argumento With {.Nombre = x.Split("="c)(0), .Valor = Campo(f, x.Split("="c).Last())})
            Next
            Dim clave As String = Nothing
            Graba(l, suyos, clave)
        Next
    End Sub

    ' graba ... con <Other> <Key>[,<Key>...] [Col | Col=value]...: where Other holds no row whose Keys equal the
    ' saved row's, one saved as a save verb saves it (its own key numbered), with those Keys, each Col of the
    ' argument of its name and the values (an imported budget line's area, TORVEREX_obrapresup_ImportarLinea).
    Private Sub GrabaCon(ByVal w() As String, ByVal fila As Dictionary(Of String, Object), ByVal args As List(Of Argumento))
        Dim o As Tabla = Almacen.ObtenTabla(BaseDatos, w(0))
        Dim claves() As String = w(1).Split(","c).Select(Function(k) k.Trim()).ToArray()
        If o.Filas.Any(Function(f) claves.All(Function(k) Valores.Iguales(Campo(f, k), Campo(fila, k), o.TipoDe(k)))) Then Return
        Dim suyos = claves.Select(Function(k) New Argumento With {.Nombre = k, .Valor = Campo(fila, k)}).ToList()
        For Each x In w.Skip(2)
            Dim p() As String = x.Split(New Char() {"="c}, 2)
            suyos.Add(New Argumento With {.Nombre = p(0), .Valor = If(p.Length = 2, ValorDe(p(1), args), Arg(args, p(0))?.Valor)})
        Next
        Dim clave As String = Nothing
        Graba(o, suyos, clave)
    End Sub

    ' borra ... con <Lines>[,<Lines>...] <Key>[=<LineKey>][,<Key>...] [Col=value...]: the lines of a deleted header row (or
    ' of a line deleted with it), whose LineKey columns hold its Key columns' values and that hold each value (@Arg: the
    ' argument's), which it deletes and answers (a voucher's lines, a profile's rights).
    Private Function BorraLineas(ByVal w() As String, ByVal filas As List(Of Dictionary(Of String, Object)), ByVal args As List(Of Argumento)) As List(Of Dictionary(Of String, Object))
        Dim claves = w(1).Split(","c).Select(Function(k) (k & "=" & k).Split("="c)).ToList()
        Dim borradas As New List(Of Dictionary(Of String, Object))
        For Each n In w(0).Split(","c)
            Dim l As Tabla = Almacen.ObtenTabla(BaseDatos, n)
            Dim suyas = l.Filas.Where(Function(x) filas.Any(Function(f) claves.All(Function(k) Valores.Iguales(Campo(x, k(1)), Campo(f, k(0)), l.TipoDe(k(1))))) AndAlso Cumple(l, x, Fijos(w, 2), args)).ToList()
            suyas.ForEach(Sub(x) l.Filas.Remove(x))
            borradas.AddRange(suyas)
        Next
        Return borradas
    End Function

    ' Arg~Table.Col: an argument given as Table's Col stands for the Arg column of that table's row (of the
    ' arguments' Cliente and Empresa); a value no row holds stays (a document type by its SII code, mtipodoccont.CodSII).
    Private Sub Traduce(ByVal w As String, ByVal args As List(Of Argumento))
        Dim p() As String = w.Split("~"c), destino() As String = p(1).Split("."c)
        Dim a As Argumento = Arg(args, p(0))
        If a Is Nothing OrElse Valores.Vacio(p(0), a.Valor) Then Return
        Dim t As Tabla = Almacen.ObtenTabla(BaseDatos, destino(0))
        Dim fila = t.Filas.FirstOrDefault(Function(f) Valores.Iguales(Campo(f, destino(1)), a.Valor, t.TipoDe(destino(1))) AndAlso
                                              {"Cliente", "Empresa"}.All(Function(n) Arg(args, n) Is Nothing OrElse Valores.Iguales(Campo(f, n), Arg(args, n).Valor, t.TipoDe(n))))
        If fila IsNot Nothing Then a.Valor = Campo(fila, p(0))
    End Sub

    ' busca's answer after the colon: Col = value, or Col = A si Col2=value sino B (A where the row found has
    ' Col2=value), on a copy of each row found (compdoccabeza_BuscarNroDoc's Resultado: Obra where the number is
    ' taken in the work asked about, else Empresa).
    Private Function Responde(ByVal t As Tabla, ByVal f As Dictionary(Of String, Object), ByVal cambios As List(Of String()), ByVal args As List(Of Argumento)) As Dictionary(Of String, Object)
        Dim copia = New Dictionary(Of String, Object)(f, StringComparer.OrdinalIgnoreCase)
        For Each x In cambios
            copia(x(0)) = ValorEn(t, f, x(1), args)
        Next
        Return copia
    End Function

    ' A rule's value on a row: A si Col=value sino B, A where the row has Col=value, else B; any other, as ValorDe.
    Private Function ValorEn(ByVal t As Tabla, ByVal f As Dictionary(Of String, Object), ByVal lado As String, ByVal args As List(Of Argumento)) As Object
        Dim m = Text.RegularExpressions.Regex.Match(lado, "^(.*?)\s+si\s+(\S+)\s+sino\s+(.*)$")
        Return If(Not m.Success, ValorDe(lado, args), If(Cumple(t, f, Fijos({m.Groups(2).Value}, 0), args), m.Groups(1).Value, m.Groups(3).Value))
    End Function

    ' A rule's value: getdate(), the time; @Arg, that argument's; @A*@B, the product of those arguments' (an imported
    ' line's total); year(@Arg), month(@Arg): those of the argument's date (a crew day's month); else the text itself.
    Private Function ValorDe(ByVal lado As String, ByVal args As List(Of Argumento)) As Object
        If String.Equals(lado, "getdate()", StringComparison.OrdinalIgnoreCase) Then Return DateTime.Now
        If lado.StartsWith("@") AndAlso lado.Contains("*"c) Then Return lado.Split("*"c).Aggregate(1D, Function(p, x) p * ANumero(ValorDe(x, args)))
        Dim fecha = Text.RegularExpressions.Regex.Match(lado, "^(year|month)\((@\w+)\)$", Text.RegularExpressions.RegexOptions.IgnoreCase)
        Dim dia As Object = If(fecha.Success, Valores.Convierte(ValorDe(fecha.Groups(2).Value, args), "datetime"), Nothing)
        If fecha.Success Then Return If(dia Is Nothing, Nothing, CObj(If(fecha.Groups(1).Value.ToLowerInvariant() = "year", CDate(dia).Year, CDate(dia).Month)))
        If Not lado.StartsWith("@") Then Return lado
        Dim a As Argumento = Arg(args, NombreDe(lado))
        Return If(a Is Nothing, Nothing, a.Valor)
    End Function

    ' orden <Procedure>: <Arg>: the rows the rule answered come in the order of the column the argument's value names (the
    ' argument by name, or by position as por's); an empty value or a column the result lacks keeps their order.
    Private Sub OrdenaPorArgumento(ByVal nombre As String, ByVal args As List(Of Argumento), ByVal resp As Respuesta)
        Dim cual As String = Nothing
        If Not Almacen.OrdenProc.TryGetValue(nombre, cual) OrElse resp.Conjuntos.Count = 0 Then Return
        Dim col As String = TextoDeArg(args, cual)
        Dim c As Conjunto = resp.Conjuntos.Last()
        Dim k As Integer = If(c.Columnas Is Nothing OrElse col = "", -1, c.Columnas.FindIndex(Function(x) String.Equals(x.Nombre, col, StringComparison.OrdinalIgnoreCase)))
        If k < 0 Then Return
        Dim filas = c.Filas.OrderBy(Function(f) f(k), Comparer(Of Object).Create(AddressOf Compara)).ToList()
        c.Filas.Clear()
        c.Filas.AddRange(filas)
    End Sub

    ' A parameter the schema gives another column name in this table stands for that column.
    Private Sub Renombra(ByVal t As Tabla, ByVal args As List(Of Argumento))
        Dim nombres As Dictionary(Of String, String) = Nothing
        If Not Almacen.AliasColumna.TryGetValue(t.Nombre, nombres) Then Return
        For Each a In args
            Dim col As String = Nothing
            If a.Nombre IsNot Nothing AndAlso nombres.TryGetValue(a.Nombre, col) Then a.Nombre = col
        Next
    End Sub

    ' The rows the arguments (less those used as values) select; none when no argument selects,
    ' so that a rule never acts on a whole table.
    Private Function Selecciona(ByVal t As Tabla, ByVal args As List(Of Argumento), ByVal usados As List(Of Argumento)) As List(Of Dictionary(Of String, Object))
        Dim filtros = args.Where(Function(a) (usados Is Nothing OrElse Not usados.Contains(a)) AndAlso a.Nombre IsNot Nothing AndAlso Not a.SoloRespuesta() AndAlso t.TieneColumna(a.Nombre) AndAlso Not Valores.Vacio(a.Nombre, a.Valor)).ToList()
        If filtros.Count = 0 Then Return New List(Of Dictionary(Of String, Object))
        Return Filtra(t, filtros)
    End Function

    ' Output parameters take the row's column of their name (less Act or Out), else the key's value.
    Private Sub Salidas(ByVal args As List(Of Argumento), ByVal fila As Dictionary(Of String, Object), ByVal clave As String)
        For Each a In args
            If Not a.Salida OrElse a.Par Is Nothing OrElse a.Nombre Is Nothing Then Continue For
            Dim col As String = a.Nombre
            For Each sufijo In {"Act", "Out"}
                If Not fila.ContainsKey(col) AndAlso col.Length > sufijo.Length AndAlso col.EndsWith(sufijo, StringComparison.OrdinalIgnoreCase) Then col = col.Substring(0, col.Length - sufijo.Length)
            Next
            If Not fila.ContainsKey(col) AndAlso clave IsNot Nothing Then col = clave
            If fila.ContainsKey(col) Then a.Par.Valor = fila(col)
        Next
    End Sub

    ' term [+|- term]...: sum(Col) of the lines (sum(Table.Col): of that table's lines, which otras
    ' gives), iva(Col), a column of the row, a number.
    Private Function Expresion(ByVal texto As String, ByVal fila As Dictionary(Of String, Object), ByVal lineas As List(Of Dictionary(Of String, Object)),
                               Optional ByVal otras As Func(Of String, List(Of Dictionary(Of String, Object))) = Nothing) As Decimal
        Dim total As Decimal = 0D
        Dim signo As Decimal = 1D
        For Each parte In System.Text.RegularExpressions.Regex.Split(texto, "([+-])")
            Dim w As String = parte.Trim()
            If w = "" Then Continue For
            If w = "+" Then signo = 1D : Continue For
            If w = "-" Then signo = -1D : Continue For
            Dim v As Decimal
            If w.StartsWith("sum(", StringComparison.OrdinalIgnoreCase) Then
                Dim col As String = w.Substring(4).TrimEnd(")"c).Trim()
                Dim de = If(col.Contains("."c) AndAlso otras IsNot Nothing, otras(col.Split("."c)(0)), lineas)
                col = col.Split("."c).Last()
                v = de.Sum(Function(l) ANumero(Campo(l, col)))
            ElseIf w.StartsWith("iva(", StringComparison.OrdinalIgnoreCase) Then
                v = Decimal.Round(ANumero(Campo(fila, w.Substring(4).TrimEnd(")"c).Trim())) * PorcentajeIva(fila) / 100D, 0, MidpointRounding.AwayFromZero)
            ElseIf Not Decimal.TryParse(w, NumberStyles.Float, CultureInfo.InvariantCulture, v) Then
                v = ANumero(Campo(fila, w))
            End If
            total += signo * v
        Next
        Return total
    End Function

    ' Each row's columns set, in order, from its lines (those whose keys hold the row's), as `suma` sets them.
    Private Sub SumaFilas(ByVal t As Tabla, ByVal lineas As Tabla, ByVal claves As List(Of String()), ByVal cambios As List(Of String()), ByVal filas As List(Of Dictionary(Of String, Object)))
        For Each f In filas
            Dim de = Function(lt As Tabla) lt.Filas.Where(Function(l) claves.All(Function(c) Valores.Iguales(Campo(l, c(1)), Campo(f, c(0)), lt.TipoDe(c(1))))).ToList()
            For Each x In cambios
                t.AgregaColumna(x(0), "money")
                f(x(0)) = Valores.Convierte(Expresion(x(1), f, de(lineas), Function(n) de(Almacen.ObtenTabla(BaseDatos, n))), t.TipoDe(x(0)))
            Next
        Next
    End Sub

    ' A term that is a plain column name (its value is taken as it is).
    Private Function EsColumna(ByVal termino As String) As Boolean
        Dim d As Decimal
        Return System.Text.RegularExpressions.Regex.IsMatch(termino.Trim(), "^[A-Za-z_][A-Za-z0-9_]*$") AndAlso
            Not Decimal.TryParse(termino, NumberStyles.Float, CultureInfo.InvariantCulture, d)
    End Function

    Private Function ANumero(ByVal v As Object) As Decimal
        Dim d As Object = Valores.Convierte(v, "decimal")
        Return If(d Is Nothing, 0D, CDec(d))
    End Function

    ' The IVA percentage of the row's company (opciones.IVA), else of the first company.
    Private Function PorcentajeIva(ByVal fila As Dictionary(Of String, Object)) As Decimal
        Dim op As Tabla = Almacen.ObtenTabla(BaseDatos, "opciones")
        Dim propia = op.Filas.FirstOrDefault(Function(o) Valores.Iguales(Campo(o, "Empresa"), Campo(fila, "Empresa"), "nvarchar") AndAlso Valores.Iguales(Campo(o, "Cliente"), Campo(fila, "Cliente"), "nvarchar"))
        If propia Is Nothing Then propia = op.Filas.FirstOrDefault()
        Return If(propia Is Nothing, 0D, ANumero(Campo(propia, "IVA")))
    End Function

    ' copia <Source> a <Table>: each source row the table does not hold yet for these arguments (of those the arguments
    ' that name a column of Source select: a quote request's lines for one of its suppliers), its key (the table's
    ' declared Id... key) numbered and the table's `copia` columns taken as a save takes them; the table's rows the
    ' arguments select.
    Private Sub CopiaA(ByVal nombre As String, ByVal origen As Tabla, ByVal t As Tabla, ByVal cambios As List(Of String()), ByVal args As List(Of Argumento), ByVal resp As Respuesta)
        Renombra(t, args)
        Dim propios = args.Where(Function(a) a.Nombre IsNot Nothing AndAlso Not a.SoloRespuesta()).ToList()
        For Each a In propios
            t.AgregaColumna(a.Nombre, Valores.TipoDeValor(a.Valor))
        Next
        Dim primera As String = If(Almacen.Claves(origen.Nombre).Count = 1, Almacen.Claves(origen.Nombre)(0).Split("="c)(0), origen.Columnas.FirstOrDefault())
        Dim nuevas As New List(Of Dictionary(Of String, Object))
        If primera Is Nothing Then
            resp.Conjuntos.Add(Resultado(nombre, t, nuevas, Nothing))
            Return
        End If
        For Each o In origen.Filas.Where(Function(x) propios.All(Function(a) Not origen.TieneColumna(a.Nombre) OrElse Valores.Iguales(Campo(x, a.Nombre), a.Valor, origen.TipoDe(a.Nombre))))
            Dim ya As Boolean = t.Filas.Any(Function(f) Valores.Iguales(Campo(f, primera), Campo(o, primera), origen.TipoDe(primera)) AndAlso
                propios.All(Function(a) Valores.Iguales(Campo(f, a.Nombre), a.Valor, t.TipoDe(a.Nombre))))
            If ya Then Continue For
            Dim nueva = t.NuevaFila()
            For Each col In origen.Columnas
                t.AgregaColumna(col, origen.TipoDe(col))
                nueva(col) = Campo(o, col)
            Next
            For Each a In propios
                nueva(a.Nombre) = Valores.Convierte(a.Valor, t.TipoDe(a.Nombre))
            Next
            For Each x In cambios
                t.AgregaColumna(x(0), "nvarchar")
                nueva(x(0)) = Valores.Convierte(ValorDe(x(1), args), t.TipoDe(x(0)))
            Next
            For Each k In Almacen.Claves(t.Nombre).Select(Function(c) c.Split("="c)(0).Trim()).Where(Function(c) Valores.EsId(c) AndAlso Campo(nueva, c) Is Nothing)
                nueva(k) = Valores.Convierte(t.SiguienteNumero(k), t.TipoDe(k))
            Next
            Copia(t, nueva)
            t.Filas.Add(nueva)
            nuevas.Add(nueva)
        Next
        resp.Conjuntos.Add(Resultado(nombre, t, Filtra(t, propios), Nothing))
    End Sub

    ' TORVEREX_admin_usuariosopciones_Buscar @cliente, '', @letramenu: the options of that menu
    ' (CodigoOpcion, Nombre, from the catalog admin_opciones); with 'GETUSUARIOS', @idmenu: each user
    ' of the client with its rights on that option (CodigoOpcion, usuario, Ver, Crear, Editar,
    ' Eliminar; Denegado where the user has no row), as FormEPermisosUsuarios shows them.
    Private Function OpcionesUsuarios(ByVal nombre As String, ByVal args As List(Of Argumento), ByVal porUsuario As Boolean) As Conjunto
        Dim cliente As Object = If(args.Count > 0, args(0).Valor, Nothing)
        Dim letra As String = If(args.Count > 2, Convert.ToString(args(2).Valor), "").Trim()
        Dim c As New Conjunto With {.Comando = CmdSelect, .Columnas = New List(Of Columna)}
        If Not porUsuario Then
            For Each n In {"CodigoOpcion", "Nombre", "Menu"}
                c.Columnas.Add(New Columna With {.Nombre = n})
            Next
            For Each o In Almacen.ObtenTabla(BaseDatos, "admin_opciones").Filas
                If letra <> "" AndAlso Not Valores.Iguales(Campo(o, "Menu"), letra, "nvarchar") Then Continue For
                c.Filas.Add(New Object() {Campo(o, "CodigoOpcion"), Campo(o, "Nombre"), Campo(o, "Menu")})
            Next
            Return c
        End If
        Dim opcion As Object = If(args.Count > 3, args(3).Valor, Nothing)
        Dim derechos() As String = {"Ver", "Crear", "Editar", "Eliminar"}
        For Each n In {"CodigoOpcion", "usuario"}.Concat(derechos)
            c.Columnas.Add(New Columna With {.Nombre = n})
        Next
        Dim permisos As Tabla = Almacen.ObtenTabla(BaseDatos, "admin_usuariosopciones")
        For Each u In Almacen.ObtenTabla(BaseDatos, "admin_usuarios").Filas
            If Not Valores.Iguales(Campo(u, "Cliente"), cliente, "nvarchar") AndAlso Not Valores.Iguales(Campo(u, "CodigoCliente"), cliente, "nvarchar") Then Continue For
            Dim p = permisos.Filas.FirstOrDefault(Function(f) Valores.Iguales(Campo(f, "Cliente"), cliente, "nvarchar") AndAlso
                Valores.Iguales(Campo(f, "Usuario"), Campo(u, "Usuario"), "nvarchar") AndAlso Valores.Iguales(Campo(f, "Opcion"), opcion, "nvarchar"))
            Dim fila As New List(Of Object) From {opcion, Campo(u, "Usuario")}
            For Each d In derechos
                fila.Add(If(p Is Nothing OrElse Campo(p, d) Is Nothing, "Denegado", Campo(p, d)))
            Next
            c.Filas.Add(fila.ToArray())
        Next
        Return c
    End Function
End Class
