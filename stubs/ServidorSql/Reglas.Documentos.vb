' Stand-in for SQL Server (the rules of documents against other records): the `fuera` form of a
' regla line (the universal search's "Documentos en Libro que no están en Obra" and "Documentos que no
' están en Contabilidad") and the `folios` and
' `folio` forms (the electronic documents' folio ranges: Administración de Folios and the next folio).
Imports System.Globalization

Partial Public Class Interprete

    ' fuera <Table> <Col> en <Other>[,<Other>...] [<DateCol> entre <FromArg>,<ToArg>]: the rows the
    ' arguments select whose Col no row of the other tables of the same company holds (a book document
    ' that no purchase or sales document of the works points to; a purchase document no book document
    ' is), dated within the two arguments; the arguments select as a search's do (a name by containment).
    Private Sub Fuera(ByVal nombre As String, ByVal t As Tabla, ByVal cabeza() As String, ByVal args As List(Of Argumento), ByVal resp As Respuesta)
        Renombra(t, args)
        Dim col As String = cabeza(2)
        Dim otras = cabeza(4).Split(","c).Select(Function(n) Almacen.ObtenTabla(BaseDatos, n.Trim())).ToList()
        Dim k As Integer = Array.FindIndex(cabeza, Function(w) String.Equals(w, "entre", StringComparison.OrdinalIgnoreCase))
        Dim desde As Object = Nothing, hasta As Object = Nothing, fecha As String = Nothing
        If k > 0 AndAlso k + 1 < cabeza.Length Then
            fecha = cabeza(k - 1)
            Dim limites() As String = cabeza(k + 1).Split(","c)
            Dim a1 As Argumento = Arg(args, limites(0)), a2 As Argumento = Arg(args, limites(limites.Length - 1))
            If a1 IsNot Nothing Then desde = Valores.Convierte(a1.Valor, "datetime") : a1.Nombre = Nothing
            If a2 IsNot Nothing Then hasta = Valores.Convierte(a2.Valor, "datetime") : a2.Nombre = Nothing
        End If
        Dim empresa = Function(f As Dictionary(Of String, Object)) Convert.ToString(Campo(f, "Empresa"), CultureInfo.InvariantCulture).Trim().ToUpperInvariant()
        Dim filas = Filtra(t, args, nombre, "buscar").Where(Function(f)
                                               Dim v As Object = Campo(f, col)
                                               If Not Valores.Vacio(col, v) AndAlso otras.Any(Function(o) o.Filas.Any(Function(x) Valores.Iguales(Campo(x, col), v, t.TipoDe(col)) AndAlso
                                                   (Not x.ContainsKey("Empresa") OrElse Not f.ContainsKey("Empresa") OrElse empresa(x) = empresa(f)))) Then Return False
                                               If fecha Is Nothing Then Return True
                                               Dim d As Object = Valores.Convierte(Campo(f, fecha), "datetime")
                                               If d Is Nothing Then Return desde Is Nothing AndAlso hasta Is Nothing
                                               Return (desde Is Nothing OrElse CDate(d).Date >= CDate(desde).Date) AndAlso (hasta Is Nothing OrElse CDate(d).Date <= CDate(hasta).Date)
                                           End Function).ToList()
        resp.Conjuntos.Add(Resultado(nombre, t, filas, Nothing))
    End Sub

    ' folios <Ranges> <Documents>: the folio ranges of the company the arguments select (by type in
    ' TORVEREX_mfoliosDTE_Buscar; in TORVEREX_mfoliosDTE_Editar, ClaseFacturador.validacaf1, those that
    ' share a folio with Desde..Hasta, so that a range loaded once is refused the second time), each
    ' with FOLIO_ACTUAL, the next folio it gives (its first one while no document of its type and
    ' company has taken one of it). The ranges are those the document service (ActualizaCAF) records
    ' when a CAF is loaded.
    ' folio <Ranges> <Documents>: FolioCreado, the next folio of the type (TipoDTE) from the first of its
    ' ranges, in order, that has one left; none when every range is used up. A type without ranges
    ' gives one more than the largest folio of its documents, as before any CAF was recorded.
    Private Sub Folios(ByVal nombre As String, ByVal t As Tabla, ByVal cabeza() As String, ByVal args As List(Of Argumento), ByVal resp As Respuesta)
        Renombra(t, args)
        Dim docs As Tabla = Almacen.ObtenTabla(BaseDatos, cabeza(2))
        For Each c In {"Tipo", "Desde", "Hasta", "FOLIO_ACTUAL"}
            t.AgregaColumna(c, If(c = "Tipo", "int", "bigint"))
        Next
        Dim tomados = Function(rango As Dictionary(Of String, Object)) docs.Filas.Where(Function(d) Valores.Iguales(Campo(d, "TipoDTE"), Campo(rango, "Tipo"), "int") AndAlso
            Valores.Iguales(Campo(d, "Cliente"), Campo(rango, "Cliente"), "nvarchar") AndAlso Valores.Iguales(Campo(d, "Empresa"), Campo(rango, "Empresa"), "nvarchar")).
            Select(Function(d) ANumero(Campo(d, "Folio"))).Where(Function(n) n >= ANumero(Campo(rango, "Desde")) AndAlso n <= ANumero(Campo(rango, "Hasta"))).ToList()
        Dim proximo = Function(rango As Dictionary(Of String, Object))
                          Dim usados = tomados(rango)
                          Return If(usados.Count = 0, ANumero(Campo(rango, "Desde")), usados.Max() + 1D)
                      End Function
        If cabeza(0).ToLowerInvariant() = "folio" Then
            Dim tipo As Argumento = Arg(args, "TipoDTE")
            If tipo IsNot Nothing Then tipo.Nombre = "Tipo"
            Dim c As New Conjunto With {.Comando = CmdSelect, .Columnas = New List(Of Columna) From {New Columna With {.Nombre = "FolioCreado", .Tipo = "bigint"}}}
            Dim rangos = Filtra(t, args).OrderBy(Function(r) ANumero(Campo(r, "Desde"))).ToList()
            If rangos.Count = 0 Then
                If tipo IsNot Nothing Then tipo.Nombre = "TipoDTE"
                Dim hechos = Filtra(docs, args)
                c.Filas.Add(New Object() {CLng(If(hechos.Count = 0, 0D, hechos.Max(Function(d) ANumero(Campo(d, "Folio"))))) + 1L})
            Else
                Dim libre = rangos.FirstOrDefault(Function(r) proximo(r) <= ANumero(Campo(r, "Hasta")))
                If libre IsNot Nothing Then c.Filas.Add(New Object() {CLng(proximo(libre))})
            End If
            resp.Conjuntos.Add(c)
            Return
        End If
        ' Desde and Hasta, when given, are a range to compare, not values to match.
        Dim d1 As Argumento = Arg(args, "Desde"), d2 As Argumento = Arg(args, "Hasta")
        Dim desde As Decimal = If(d1 Is Nothing, 0D, ANumero(d1.Valor)), hasta As Decimal = If(d2 Is Nothing, 0D, ANumero(d2.Valor))
        For Each a In {d1, d2}
            If a IsNot Nothing Then a.Nombre = Nothing
        Next
        Dim filas = Filtra(t, args).Where(Function(r) d1 Is Nothing OrElse (ANumero(Campo(r, "Desde")) <= hasta AndAlso ANumero(Campo(r, "Hasta")) >= desde)).
            OrderBy(Function(r) ANumero(Campo(r, "Tipo"))).ThenBy(Function(r) ANumero(Campo(r, "Desde"))).ToList()
        For Each r In filas
            r("FOLIO_ACTUAL") = CLng(proximo(r))
        Next
        resp.Conjuntos.Add(Resultado(nombre, t, filas, Nothing))
    End Sub
End Class
