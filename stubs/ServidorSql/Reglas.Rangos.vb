' Stand-in for SQL Server (rules of ranges): searches by date ranges and years, voucher
' lines read with their header's columns, the bank reconciliation's lines, the next code of a tree,
' and the LIKE patterns of plain SQL. Their `regla` lines are in esquema.txt:
'   rango <Table> [carpetas <Folders>]: Col >= @Arg, Col <= @Arg, year(Col) = @Arg, Col > 0, Col - Col <> 0, ...
'                                       a search of <Table> (as Buscar) whose rows also meet each
'                                       comparison; a date compares by its day; an empty or 0
'                                       argument compares nothing (the screen's "any"); carpetas: the
'                                       folders inside @Carpeta first (Reglas.Presupuesto.vb)
'   cabeza <Lines> <Header> <Key> [todas]: Name = HeaderCol, ..., comparisons
'                                       a search of the lines, each with its header's columns (those
'                                       the line lacks or leaves NULL, and each Name = HeaderCol), so
'                                       that the arguments select by the header's month, year and date
'                                       (a column every line leaves NULL has the header's type); todas:
'                                       a header without lines is a row too, its lines' columns NULL
'   concilia <Lines> <Header> <Key> <Reconciliation>: comparisons
'                                       as cabeza, for one account; Conciliado is Si when the line's
'                                       IdCCabeza is @IdCCabeza (the month's reconciliation); @ver
'                                       Pendientes leaves the reconciled lines out, Conciliados the
'                                       others; a line reconciled in an earlier month is left out,
'                                       one reconciled in a later month is pending
'   rama <Table> <Col> <ParentArg> <OutArg>
'                                       OutArg answers the highest Col among the rows the other
'                                       arguments select that is ParentArg's code followed by two
'                                       characters (a child of it; ParentArg empty: a root); NULL
'                                       when it has none
'   apertura <Header>                   the opening voucher of year @Ano (Vouchers de Apertura): a
'                                       contmovtocabeza of month 1, Traspaso Nº 0, whose lines carry each
'                                       account's balance of the year before (Debe - Haber, as Debe or
'                                       Haber; accounts whose lines cancel are left out)
Imports System.Globalization
Imports System.Text.RegularExpressions

Partial Public Class Interprete

    ' True when the rule is one of this file's forms and it answered.
    Private Function ReglaRangos(ByVal nombre As String, ByVal texto As String, ByVal cabeza() As String, ByVal t As Tabla, ByVal args As List(Of Argumento), ByVal resp As Respuesta) As Boolean
        Dim dos As Integer = texto.IndexOf(":"c)
        Dim resto As String = If(dos >= 0, texto.Substring(dos + 1), "")
        Select Case cabeza(0).ToLowerInvariant()
            Case "rango"
                Renombra(t, args)
                Dim lista = Comparaciones(resto, args)
                resp.Conjuntos.Add(Resultado(nombre, t, Carpetas(cabeza, args).Concat(Filtra(t, args, nombre, "buscar").Where(Function(f) Cumplen(f, lista))).ToList(), Nothing))
            Case "cabeza"
                Dim u As Tabla = ConCabeza(t, Almacen.ObtenTabla(BaseDatos, cabeza(2)), cabeza(3), resto, cabeza.Contains("todas", StringComparer.OrdinalIgnoreCase))
                Dim lista = Comparaciones(resto, args)
                resp.Conjuntos.Add(Resultado(nombre, u, Filtra(u, args, nombre, "buscar").Where(Function(f) Cumplen(f, lista)).ToList(), Nothing))
            Case "concilia"
                Concilia(nombre, t, cabeza, resto, args, resp)
            Case "rama"
                Renombra(t, args)
                Dim padre As Argumento = Arg(args, cabeza(3)), salida As Argumento = Arg(args, cabeza(4))
                Dim codigo As String = If(padre Is Nothing, "", Convert.ToString(padre.Valor, CultureInfo.InvariantCulture).Trim())
                If padre IsNot Nothing Then padre.Nombre = Nothing
                Dim hijos = Selecciona(t, args, Nothing).Select(Function(f) Convert.ToString(Campo(f, cabeza(2)), CultureInfo.InvariantCulture).Trim()).
                    Where(Function(c) c.Length = codigo.Length + 2 AndAlso c.StartsWith(codigo, StringComparison.OrdinalIgnoreCase)).ToList()
                If salida IsNot Nothing AndAlso salida.Par IsNot Nothing Then salida.Par.Valor = If(hijos.Count = 0, Nothing, hijos.OrderBy(Function(c) c, StringComparer.Ordinal).Last())
                resp.Conjuntos.Add(New Conjunto With {.Comando = CmdExec})
            Case "apertura"
                Apertura(args)
                resp.Conjuntos.Add(New Conjunto With {.Comando = CmdExec})
            Case Else
                Return False
        End Select
        Return True
    End Function

    ' TORVEREX_contmovtocabeza_Apertura @cliente, @empresa, @Ano.
    Private Sub Apertura(ByVal args As List(Of Argumento))
        Dim ano As Integer = Entero(args, "Ano")
        Dim saldos = SaldosAnteriores(args)
        NuevoVoucher(New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase) From {
            {"Cliente", Texto(args, "Cliente")}, {"Empresa", Texto(args, "Empresa")}, {"Ano", ano}, {"Mes", 1},
            {"NroMovto", 0}, {"Fecha", New DateTime(ano, 1, 1)}, {"Glosa", "Apertura"}},
            saldos.Select(Function(x) LineaDeVoucher(x.Key, Math.Abs(x.Value), x.Value > 0D, "Apertura", Nothing)).ToList())
    End Sub

    ' The balance (Debe - Haber) of each account whose lines of the year before @Ano leave one, by account.
    Private Function SaldosAnteriores(ByVal args As List(Of Argumento)) As List(Of KeyValuePair(Of String, Decimal))
        Dim ano As Integer = Entero(args, "Ano")
        Dim previo = args.Select(Function(a) If(String.Equals(a.Nombre, "Ano", StringComparison.OrdinalIgnoreCase), New Argumento With {.Nombre = a.Nombre, .Valor = ano - 1}, a)).ToList()
        Return LineasContables(previo, 0, 0).GroupBy(Function(l) Convert.ToString(Campo(l, "Cuenta"), CultureInfo.InvariantCulture).Trim()).
            Select(Function(g) New KeyValuePair(Of String, Decimal)(g.Key, g.Sum(Function(l) ANumero(Campo(l, "Debe")) - ANumero(Campo(l, "Haber"))))).
            Where(Function(x) x.Key <> "" AndAlso x.Value <> 0D).OrderBy(Function(x) x.Key, StringComparer.Ordinal).ToList()
    End Function

    ' One comparison of a rule: the column (Anio: its year; Menos: less another column), the operator and the argument's value.
    Private Class Comparacion
        Public Columna As String
        Public Menos As String
        Public Anio As Boolean
        Public Operador As String
        Public Valor As Object
    End Class

    ' "Col op @Arg", "year(Col) = @Arg" and "Col - Col op number" items of the rule (op also <>); the arguments they name
    ' select no column by equality then. An argument empty, 0 or not a date or number compares nothing.
    Private Function Comparaciones(ByVal resto As String, ByVal args As List(Of Argumento)) As List(Of Comparacion)
        Dim r As New List(Of Comparacion)
        For Each parte In resto.Split(","c)
            Dim m As Match = Regex.Match(parte.Trim(), "^(?:year\(\s*(\w+)\s*\)|(\w+)(?:\s*-\s*(?<menos>\w+))?)\s*(>=|<=|<>|<|>|=)\s*(?:@(\w+)|(-?\d+))$", RegexOptions.IgnoreCase)
            If Not m.Success Then Continue For
            ' A number: the column against it (Saldo > 0).
            If m.Groups(5).Success Then r.Add(New Comparacion With {.Columna = m.Groups(2).Value, .Operador = m.Groups(3).Value, .Valor = CDec(m.Groups(5).Value), .Menos = If(m.Groups("menos").Success, m.Groups("menos").Value, Nothing)}) : Continue For
            Dim a As Argumento = Arg(args, m.Groups(4).Value)
            If a Is Nothing Then Continue For
            a.Nombre = Nothing
            If Valores.Vacio("Id", a.Valor) Then Continue For
            Dim anio As Boolean = m.Groups(1).Success
            Dim v As Object = If(anio OrElse Valores.EsNumero(a.Valor), Valores.Convierte(a.Valor, "decimal"), Valores.Convierte(a.Valor, "datetime"))
            If v Is Nothing Then Continue For
            r.Add(New Comparacion With {.Columna = If(anio, m.Groups(1).Value, m.Groups(2).Value), .Anio = anio, .Operador = m.Groups(3).Value, .Valor = v})
        Next
        Return r
    End Function

    ' Whether a comparison's result (c, as CompareTo) meets its operator: <>, >=, <=, >, <, else =.
    Private Shared Function CumpleOperador(ByVal operador As String, ByVal c As Integer) As Boolean
        Return If(operador = "<>", c <> 0, If(operador = ">=", c >= 0, If(operador = "<=", c <= 0, If(operador = ">", c > 0, If(operador = "<", c < 0, c = 0)))))
    End Function

    Private Function Cumplen(ByVal f As Dictionary(Of String, Object), ByVal comparaciones As List(Of Comparacion)) As Boolean
        For Each k In comparaciones
            Dim v As Object
            If TypeOf k.Valor Is DateTime Then
                v = Valores.Convierte(Campo(f, k.Columna), "datetime")
                If v Is Nothing Then Return False
                v = CDate(v).Date
            Else
                v = Valores.Convierte(Campo(f, k.Columna), If(k.Anio, "datetime", "decimal"))
                If v Is Nothing Then Return False
                If k.Anio Then v = CDec(CDate(v).Year)
                Dim menos As Object = If(k.Menos Is Nothing, 0D, Valores.Convierte(Campo(f, k.Menos), "decimal"))
                If menos Is Nothing Then Return False
                v = CDec(v) - CDec(menos)
            End If
            Dim dado As Object = If(TypeOf k.Valor Is DateTime, CObj(CDate(k.Valor).Date), k.Valor)
            Dim c As Integer = Compara(v, dado)
            If Not CumpleOperador(k.Operador, c) Then Return False
        Next
        Return True
    End Function

    ' The lines, each with its header's columns: those the line lacks or leaves NULL, and each
    ' "Name = HeaderCol" of the rule, and the lines' `une` columns, in a table of their own that a search reads.
    Private Function ConCabeza(ByVal lineas As Tabla, ByVal cabezas As Tabla, ByVal clave As String, ByVal resto As String, Optional ByVal todas As Boolean = False) As Tabla
        Dim u As New Tabla With {.Nombre = lineas.Nombre}
        For Each c In lineas.Columnas
            u.AgregaColumna(c, lineas.TipoDe(c))
        Next
        ' A column every line leaves NULL takes the header's type (its values are the header's).
        For Each c In cabezas.Columnas
            If Not lineas.Filas.Any(Function(l) Campo(l, c) IsNot Nothing) Then u.Tipos(c) = cabezas.TipoDe(c)
            u.AgregaColumna(c, cabezas.TipoDe(c))
        Next
        Dim nombres = resto.Split(","c).Select(Function(x) Regex.Match(x.Trim(), "^(\w+)\s*=\s*(\w+)$")).Where(Function(m) m.Success).
            Select(Function(m) New String() {m.Groups(1).Value, m.Groups(2).Value}).ToList()
        For Each n In nombres
            u.AgregaColumna(n(0), cabezas.TipoDe(n(1)))
        Next
        Dim porClave = cabezas.Filas.Where(Function(c) Campo(c, clave) IsNot Nothing).GroupBy(Function(c) Convert.ToString(Campo(c, clave), CultureInfo.InvariantCulture)).ToDictionary(Function(g) g.Key, Function(g) g.Last())
        For Each l In lineas.Filas
            Dim fila = New Dictionary(Of String, Object)(l, StringComparer.OrdinalIgnoreCase)
            Dim c As Dictionary(Of String, Object) = Nothing
            If Campo(l, clave) IsNot Nothing Then porClave.TryGetValue(Convert.ToString(Campo(l, clave), CultureInfo.InvariantCulture), c)
            If c IsNot Nothing Then
                For Each x In c
                    If Campo(fila, x.Key) Is Nothing Then fila(x.Key) = x.Value
                Next
                For Each n In nombres
                    fila(n(0)) = Campo(c, n(1))
                Next
            End If
            Copia(u, fila, Nothing, Almacen.UneTabla)
            u.Filas.Add(fila)
        Next
        If Not todas Then Return u
        ' todas: each header no line names, as a row of its own (a payment contract without payment states).
        Dim nombradas As New HashSet(Of String)(lineas.Filas.Select(Function(l) Convert.ToString(Campo(l, clave), CultureInfo.InvariantCulture)))
        For Each c In porClave.Where(Function(x) Not nombradas.Contains(x.Key))
            Dim fila = New Dictionary(Of String, Object)(c.Value, StringComparer.OrdinalIgnoreCase)
            For Each n In nombres
                fila(n(0)) = Campo(c.Value, n(1))
            Next
            u.Filas.Add(fila)
        Next
        Return u
    End Function

    ' TORVEREX_contmovtodetalle_BuscarConciliar @cliente, @empresa, @cuenta, @hasta, @IdCCabeza, @ver.
    Private Sub Concilia(ByVal nombre As String, ByVal t As Tabla, ByVal cabeza() As String, ByVal resto As String, ByVal args As List(Of Argumento), ByVal resp As Respuesta)
        Dim u As Tabla = ConCabeza(t, Almacen.ObtenTabla(BaseDatos, cabeza(2)), cabeza(3), resto)
        Dim conciliaciones As Tabla = Almacen.ObtenTabla(BaseDatos, cabeza(4))
        Dim propia As Argumento = Arg(args, "IdCCabeza"), ver As Argumento = Arg(args, "ver")
        Dim idPropia As Object = If(propia Is Nothing, Nothing, propia.Valor)
        Dim modo As String = If(ver Is Nothing, "", Convert.ToString(ver.Valor).Trim())
        For Each a In {propia, ver}.Where(Function(x) x IsNot Nothing)
            a.Nombre = Nothing
        Next
        Dim lista = Comparaciones(resto, args)
        Dim hasta As Comparacion = lista.FirstOrDefault(Function(k) TypeOf k.Valor Is DateTime)
        u.AgregaColumna("Conciliado", "nvarchar")
        Dim filas As New List(Of Dictionary(Of String, Object))
        For Each f In Filtra(u, args, nombre, "buscar").Where(Function(x) Cumplen(x, lista))
            Dim marca As Object = Campo(f, "IdCCabeza")
            Dim si As Boolean = Not Valores.Vacio("Id", marca) AndAlso Not Valores.Vacio("Id", idPropia) AndAlso Valores.Iguales(marca, idPropia, "bigint")
            If Not si AndAlso Not Valores.Vacio("Id", marca) Then
                ' Reconciled in another month: left out when that month is this one's or earlier.
                Dim otra = conciliaciones.Filas.FirstOrDefault(Function(c) Valores.Iguales(Campo(c, "IdCCabeza"), marca, "bigint"))
                If otra Is Nothing OrElse hasta Is Nothing OrElse DateSerial(CInt(ANumero(Campo(otra, "ano"))), CInt(ANumero(Campo(otra, "mes"))) + 1, 0) <= CDate(hasta.Valor).Date Then Continue For
            End If
            If si AndAlso modo.StartsWith("Pend", StringComparison.OrdinalIgnoreCase) Then Continue For
            If Not si AndAlso modo.StartsWith("Concil", StringComparison.OrdinalIgnoreCase) Then Continue For
            f("Conciliado") = If(si, "Si", "No")
            filas.Add(f)
        Next
        resp.Conjuntos.Add(Resultado(nombre, u, filas, Nothing))
    End Sub
End Class

' A LIKE pattern of plain SQL (% any text, _ one character, case ignored), compared with a stored
' value as Valores.Iguales compares an equality.
Public Class Patron
    Private Expresion As Regex

    Public Sub New(ByVal patron As String)
        Expresion = New Regex("^" & Regex.Escape(patron).Replace("%", ".*").Replace("_", ".") & "$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
    End Sub

    Public Function Coincide(ByVal guardado As Object) As Boolean
        Return guardado IsNot Nothing AndAlso Expresion.IsMatch(Convert.ToString(guardado, CultureInfo.InvariantCulture).TrimEnd())
    End Function
End Class
