' Stand-in for SQL Server (the rule of the sales documents left to collect): the `porcobrar` form of a
' regla line, what Ventas > Documentos por Cobrar lists (FormVentaNVporFacturar's Buscar); and `agregalinea`,
' a guide imported line by line (Fact.Electrónica > Importar Guías para Facturar).

Partial Public Class Interprete

    ' porcobrar <Docs> <Payments> <Key>=<PayKey> <PayCol>=<value> [words of lista]: Col = term, ...
    ' the documents of <Docs> the other words select as `lista` does (the arguments as a search, Col=value,
    ' Col=@From..@To, Arg>Col, -Arg), each with the columns after the colon worked out in order over its
    ' payments (the rows of <Payments> of that PayCol whose PayKey is its Key; a term as in `suma`:
    ' sum(Col), a column of the document, a number); those with a Saldo above 0 are listed.
    Private Sub PorCobrar(ByVal nombre As String, ByVal t As Tabla, ByVal cabeza() As String, ByVal cambios As List(Of String()), ByVal args As List(Of Argumento), ByVal resp As Respuesta)
        Dim pagos As Tabla = Almacen.ObtenTabla(BaseDatos, cabeza(2))
        Dim llave() As String = cabeza(3).Split("="c), clase() As String = cabeza(4).Split("="c)
        Dim junta As Tabla = Nothing
        Dim docs = ListaFilas(nombre, t, cabeza.Take(2).Concat(cabeza.Skip(5)).ToArray(), New List(Of String()), args, junta)
        ' The worked-out columns take the type the procedure's columns give them (else money).
        Dim vista As New Tabla With {.Nombre = junta.Nombre, .Columnas = New List(Of String)(junta.Columnas), .Tipos = New Dictionary(Of String, String)(junta.Tipos, StringComparer.OrdinalIgnoreCase)}
        Dim cols As List(Of String()) = Nothing
        Almacen.ColumnasProc.TryGetValue(nombre, cols)
        For Each x In cambios
            Dim dada = If(cols, New List(Of String())).FirstOrDefault(Function(c) String.Equals(c(0), x(0), StringComparison.OrdinalIgnoreCase))
            vista.AgregaColumna(x(0), If(dada Is Nothing, "money", dada(1)))
        Next
        Dim filas As New List(Of Dictionary(Of String, Object))
        For Each f In docs
            Dim propios = pagos.Filas.Where(Function(p) Valores.Iguales(Campo(p, clase(0)), clase(1), pagos.TipoDe(clase(0))) AndAlso
                                                Valores.Iguales(Campo(p, llave(1)), Campo(f, llave(0)), pagos.TipoDe(llave(1)))).ToList()
            For Each x In cambios
                f(x(0)) = Valores.Convierte(Expresion(x(1), f, propios), vista.TipoDe(x(0)))
            Next
            If ANumero(Campo(f, "Saldo")) > 0D Then filas.Add(f)
        Next
        resp.Conjuntos.Add(Resultado(nombre, vista, filas, Nothing))
    End Sub

    ' agregalinea <Header> <Key> <By> <Lines> <LineArgs> <SumProc> [words of graba] [: Col = value, ...]
    ' one line of a document imported a line a call: the Header row whose By columns (a comma list) equal the
    ' arguments', else a new one saved as `graba` saves it, from the arguments not in LineArgs with the head's
    ' Col=value words and the values after the colon (its Key numbered); then a row of Lines under the header's Key
    ' with the LineArgs arguments and the LineArgs' Col=value (as in `graba`, @A*@B a product: the line's total), and
    ' the header's totals as the rule of SumProc sets them. The header.
    Private Sub AgregaLinea(ByVal nombre As String, ByVal t As Tabla, ByVal cabeza() As String, ByVal cambios As List(Of String()), ByVal args As List(Of Argumento), ByVal resp As Respuesta)
        Renombra(t, args)
        Dim clave As String = cabeza(2), por() As String = cabeza(3).Split(","c), deLinea() As String = cabeza(5).Split(","c)
        Dim enLinea = Function(a As Argumento) deLinea.Contains(a.Nombre, StringComparer.OrdinalIgnoreCase)
        Dim propios = args.Where(Function(a) a.Nombre IsNot Nothing AndAlso Not enLinea(a)).ToList()
        Dim fila = t.Filas.FirstOrDefault(Function(f) por.All(Function(n) Arg(propios, n) IsNot Nothing AndAlso Valores.Iguales(Campo(f, n), Arg(propios, n).Valor, t.TipoDe(n))))
        If fila Is Nothing Then fila = GrabaRegla(nombre, {"graba", cabeza(1)}.Concat(cabeza.Skip(7)).ToArray(), t, propios, New Respuesta, cambios)
        Dim suyos = args.Where(Function(a) a.Nombre IsNot Nothing AndAlso enLinea(a)).ToList()
        suyos.Add(New Argumento With {.Nombre = clave, .Valor = fila(clave)})
        For Each k In Fijos(deLinea, 0)
            suyos.Add(New Argumento With {.Nombre = k(0), .Valor = ValorDe(k(1), suyos)})
        Next
        Graba(Almacen.ObtenTabla(BaseDatos, cabeza(4)), suyos, Nothing)
        Regla(cabeza(6), New List(Of Argumento) From {New Argumento With {.Nombre = clave, .Valor = fila(clave)}}, New Respuesta)
        resp.Conjuntos.Add(Resultado(nombre, t, New List(Of Dictionary(Of String, Object)) From {fila}, clave))
    End Sub
End Class
