' Stand-in for SQL Server (the rules of a budget's totals): the `sumaareas` form of a regla line,
' TORVEREX_obrapresup_SumaAreas (FormEPresupuesto.Suma after an area is saved or deleted). An item's
' own total from its analysis lines is a plain `suma` (TORVEREX_mpartidas_Suma). The `traepartida` form: a budget
' line that names an item its budget does not hold brings the item in (TORVEREX_obrapresupdet_Grabar). The `iguala` form:
' rows that take columns of another row of the same table (a budget's prices from another budget's). The `preciocompra`
' form: a budget's prices from the last purchases (TORVEREX_obrapresup_ActualizarPreciosComp). The `copiapartida`
' form: an item copied with its analysis under a new code (TORVEREX_mpartidas1_Duplicar).
Partial Public Class Interprete

    ' copiapartida <Items> <Analysis> <ToArg> <FromArg> <CodeArg>: the item CodeArg of the budget FromArg (an <Items> row of
    ' the arguments' client and company) copied into the budget ToArg under the next code its `numera` line gives there, with
    ' its analysis lines (new IdAnalisis); the copy keeps SumaVU and SumaPorc, its Imprevistos, GastosGenerales and Utilidad
    ' are 0 and its PUnitario the two sums, as FormEPartidasSub's Duplicar shows it; the output @PartidaAct is the new code
    ' ("" where there is no such item).
    Private Sub CopiaPartida(ByVal cabeza() As String, ByVal args As List(Of Argumento), ByVal resp As Respuesta)
        Dim items As Tabla = Almacen.ObtenTabla(BaseDatos, cabeza(1)), analisis As Tabla = Almacen.ObtenTabla(BaseDatos, cabeza(2))
        Dim hacia As Object = ValorArg(args, cabeza(3)), desde As Object = ValorArg(args, cabeza(4)), codigo As Object = ValorArg(args, cabeza(5))
        Dim de = Function(f As Dictionary(Of String, Object), ppto As Object, partida As Object) Valores.Iguales(Campo(f, "IdPpto"), ppto, "bigint") AndAlso
            Valores.Iguales(Campo(f, "Partida"), partida, "nvarchar") AndAlso {"Cliente", "Empresa"}.All(Function(n) Valores.Iguales(Campo(f, n), ValorArg(args, n), "nvarchar"))
        Dim item = items.Filas.LastOrDefault(Function(f) de(f, If(desde, 0), codigo))
        Dim nuevo As String = ""
        If item IsNot Nothing Then
            Dim ancho As Integer = 0
            Almacen.AnchoNumera.TryGetValue(items.Nombre & "|Partida", ancho)
            Dim ambito As New List(Of Argumento) From {New Argumento With {.Nombre = "Cliente", .Valor = ValorArg(args, "Cliente")},
                New Argumento With {.Nombre = "Empresa", .Valor = ValorArg(args, "Empresa")}, New Argumento With {.Nombre = "IdPpto", .Valor = If(hacia, 0)}}
            nuevo = Siguiente(items, "Partida", ambito).ToString(Globalization.CultureInfo.InvariantCulture).PadLeft(ancho, "0"c)
            Dim copia = New Dictionary(Of String, Object)(item, StringComparer.OrdinalIgnoreCase)
            copia("IdPpto") = Valores.Convierte(If(hacia, 0), items.TipoDe("IdPpto"))
            copia("Partida") = nuevo
            For Each n In {"Imprevistos", "GastosGenerales", "Utilidad"}
                copia(n) = Valores.Convierte(0, items.TipoDe(n))
            Next
            copia("PUnitario") = Valores.Convierte(ANumero(Campo(item, "SumaVU")) + ANumero(Campo(item, "SumaPorc")), items.TipoDe("PUnitario"))
            items.Filas.Add(copia)
            For Each l In analisis.Filas.Where(Function(f) de(f, If(desde, 0), codigo)).ToList()
                Dim linea = New Dictionary(Of String, Object)(l, StringComparer.OrdinalIgnoreCase)
                linea("IdPpto") = Valores.Convierte(If(hacia, 0), analisis.TipoDe("IdPpto"))
                linea("Partida") = nuevo
                linea("IdAnalisis") = Valores.Convierte(analisis.SiguienteNumero("IdAnalisis"), analisis.TipoDe("IdAnalisis"))
                analisis.Filas.Add(linea)
            Next
        End If
        Dim salida = Arg(args, "PartidaAct")
        If salida IsNot Nothing AndAlso salida.Par IsNot Nothing Then salida.Par.Valor = nuevo
        resp.Conjuntos.Add(New Conjunto With {.Comando = CmdExec})
    End Sub

    ' sumaareas <Budget> <Areas> <Lines>: each area of the selected budgets that has item lines (the
    ' lines of its IdPpto and CodigoArea) takes VUnitario = the lines' SubTotal summed and Total =
    ' Cantidad x VUnitario, as the area screen works out its Total; an area without lines keeps the
    ' price typed for it. Then the budget's Suma is its areas' Total summed, and Neto, Iva, Ret65Iva
    ' and Total follow from it. Answers the budgets.
    Private Sub SumaAreas(ByVal nombre As String, ByVal t As Tabla, ByVal cabeza() As String, ByVal args As List(Of Argumento), ByVal resp As Respuesta)
        Renombra(t, args)
        Dim areas As Tabla = Almacen.ObtenTabla(BaseDatos, cabeza(2))
        Dim lineas As Tabla = Almacen.ObtenTabla(BaseDatos, cabeza(3))
        For Each c In {"VUnitario", "Total"}
            areas.AgregaColumna(c, "decimal")
        Next
        For Each c In {"Suma", "Neto", "Iva", "Ret65Iva", "Total"}
            t.AgregaColumna(c, "decimal")
        Next
        Dim filas = Selecciona(t, args, Nothing)
        For Each f In filas
            Dim propias = areas.Filas.Where(Function(a) Valores.Iguales(Campo(a, "IdPpto"), Campo(f, "IdPpto"), areas.TipoDe("IdPpto"))).ToList()
            For Each a In propias
                Dim suyas = lineas.Filas.Where(Function(l) Valores.Iguales(Campo(l, "IdPpto"), Campo(a, "IdPpto"), lineas.TipoDe("IdPpto")) AndAlso
                                                   Valores.Iguales(Campo(l, "CodigoArea"), Campo(a, "CodigoArea"), lineas.TipoDe("CodigoArea"))).ToList()
                If suyas.Count = 0 Then Continue For
                Dim unitario As Decimal = suyas.Sum(Function(l) ANumero(Campo(l, "SubTotal")))
                a("VUnitario") = Valores.Convierte(unitario, areas.TipoDe("VUnitario"))
                a("Total") = Valores.Convierte(ANumero(Campo(a, "Cantidad")) * unitario, areas.TipoDe("Total"))
            Next
            Dim suma As Decimal = propias.Sum(Function(a) ANumero(Campo(a, "Total")))
            ' The panel below Suma, as the screen works it out (Suma1, TxtPorcIva_LostFocus): the
            ' percentages' amounts go on top unless they are inside the prices (ReparteNeto Si), Iva
            ' is PorcIva of Neto, Ret65Iva PorcCredito of Iva, Total = Neto + Iva - Ret65Iva.
            Dim porc As Decimal = {"PorcImprevisto", "PorcGastoGral", "PorcUtilidad"}.Sum(Function(c) ANumero(Campo(f, c)))
            Dim dentro As Boolean = String.Equals(If(TryCast(Campo(f, "ReparteNeto"), String), "").Trim, "Si", StringComparison.OrdinalIgnoreCase)
            Dim neto As Decimal = If(dentro, suma, suma * (1 + porc / 100))
            Dim iva As Decimal = ANumero(Campo(f, "PorcIva")) * neto / 100
            Dim ret As Decimal = ANumero(Campo(f, "PorcCredito")) * iva / 100
            Dim panel As New Dictionary(Of String, Decimal) From {{"Suma", suma}, {"Neto", neto}, {"Iva", iva}, {"Ret65Iva", ret}, {"Total", neto + iva - ret}}
            For Each par In panel
                f(par.Key) = Valores.Convierte(par.Value, t.TipoDe(par.Key))
            Next
        Next
        resp.Conjuntos.Add(Resultado(nombre, t, filas, Nothing))
    End Sub

    ' traepartida <Lines> <Items> <Analysis> <FromArg>: the line saved as graba saves it; an item line whose
    ' budget holds no item of its code (an <Items> row of the budget's client, company, IdPpto and Partida)
    ' takes that item and its analysis lines (<Analysis>, new IdAnalisis) from the budget the FromArg names, the
    ' one the item was picked from (FormEPartida2's versions, the area's paste), or from the master items
    ' (budget 0) where that budget holds none either: FormEPartida2 and FormEPresupuestoPartidaEdit send the
    ' line's own budget for an item picked from the master ones. The budget's analysis (FormEPartidasSub) then
    ' opens with the item's name, unit and resources.
    Private Sub TraePartida(ByVal nombre As String, ByVal cabeza() As String, ByVal t As Tabla, ByVal args As List(Of Argumento), ByVal resp As Respuesta)
        Dim desde As Argumento = Arg(args, cabeza(4))
        Dim origen As Object = If(desde Is Nothing, Nothing, desde.Valor)
        If desde IsNot Nothing Then desde.Nombre = Nothing
        Dim fila = GrabaRegla(nombre, cabeza, t, args, resp)
        Dim partida As Object = Campo(fila, "Partida"), ppto As Object = Campo(fila, "IdPpto")
        If Valores.Vacio("Partida", partida) Then Return
        Dim presupuesto = CabezaDe("obrapresup", "IdPpto", ppto)
        Dim items As Tabla = Almacen.ObtenTabla(BaseDatos, cabeza(2)), analisis As Tabla = Almacen.ObtenTabla(BaseDatos, cabeza(3))
        Dim de = Function(tabla As Tabla, idppto As Object) tabla.Filas.Where(Function(f) Valores.Iguales(Campo(f, "IdPpto"), idppto, "bigint") AndAlso
            Valores.Iguales(Campo(f, "Partida"), partida, "nvarchar") AndAlso (presupuesto Is Nothing OrElse
            {"Cliente", "Empresa"}.All(Function(n) Valores.Iguales(Campo(f, n), Campo(presupuesto, n), "nvarchar")))).ToList()
        If de(items, ppto).Count > 0 Then Return
        Dim fuente As Object = If(origen IsNot Nothing AndAlso de(items, origen).Count > 0, origen, 0)
        For Each par In {items, analisis}
            For Each f In de(par, fuente)
                Dim copia = New Dictionary(Of String, Object)(f, StringComparer.OrdinalIgnoreCase)
                copia("IdPpto") = Valores.Convierte(ppto, par.TipoDe("IdPpto"))
                If par Is analisis Then copia("IdAnalisis") = Valores.Convierte(par.SiguienteNumero("IdAnalisis"), par.TipoDe("IdAnalisis"))
                par.Filas.Add(copia)
                If par Is items Then Exit For
            Next
        Next
    End Sub
    ' carpetas <Folders> in a rango's head: the folders of the arguments' client and company made inside the one @Carpeta
    ' names (their CarpetaRaiz; empty: the root), each a row of its Carpeta with its Nombre as NombrePpto and IdPpto and
    ' NroPpto 0, as FormBPresupuesto tells a folder from a budget.
    Private Function Carpetas(ByVal cabeza() As String, ByVal args As List(Of Argumento)) As List(Of Dictionary(Of String, Object))
        Dim k As Integer = Array.FindIndex(cabeza, Function(w) w.Equals("carpetas", StringComparison.OrdinalIgnoreCase))
        If k < 0 OrElse k + 1 >= cabeza.Length Then Return New List(Of Dictionary(Of String, Object))
        Dim c As Tabla = Almacen.ObtenTabla(BaseDatos, cabeza(k + 1))
        Return c.Filas.Where(Function(f) {"Cliente", "Empresa"}.All(Function(n) Valores.Iguales(Campo(f, n), Texto(args, n), c.TipoDe(n))) AndAlso
                                 String.Equals(Convert.ToString(Campo(f, "CarpetaRaiz")).Trim(), Texto(args, "Carpeta"), StringComparison.OrdinalIgnoreCase)).
            Select(Function(f) New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase) From {
                {"IdPpto", 0}, {"NroPpto", 0}, {"Carpeta", Campo(f, "Carpeta")}, {"NombrePpto", Campo(f, "Nombre")}}).ToList()
    End Function
    ' iguala <Table> <Col> <ToArg> <FromArg> <By>[,<By>...]: Col = value, ...: each row the other arguments select whose Col
    ' is the ToArg's takes, from the last row of the same Bys whose Col is the FromArg's, the columns the values name (X = Y:
    ' that row's Y), then the values of arguments (@A*@B: of the row's own columns, as the values taken leave them): a budget's
    ' analysis lines take another budget's prices of their resources (TORVEREX_obrapresup_ActualizarPrecios).
    Private Sub Iguala(ByVal nombre As String, ByVal cabeza() As String, ByVal cambios As List(Of String()), ByVal t As Tabla, ByVal args As List(Of Argumento), ByVal resp As Respuesta)
        Renombra(t, args)
        Dim hacia As Argumento = Arg(args, cabeza(3)), desde As Argumento = Arg(args, cabeza(4))
        Dim otros = args.Where(Function(a) a IsNot hacia AndAlso a IsNot desde).ToList()
        Dim de = Function(a As Argumento) If(a Is Nothing, New List(Of Dictionary(Of String, Object)), Filtra(t, otros).Where(Function(f) Valores.Iguales(Campo(f, cabeza(2)), a.Valor, t.TipoDe(cabeza(2)))).ToList())
        Dim fuentes = de(desde), hechas As New List(Of Dictionary(Of String, Object))
        For Each f In de(hacia)
            Dim o = fuentes.LastOrDefault(Function(x) cabeza(5).Split(","c).All(Function(c) Valores.Iguales(Campo(x, c), Campo(f, c), t.TipoDe(c))))
            If o Is Nothing OrElse desde Is Nothing Then Continue For
            For Each x In cambios.Where(Function(y) Not y(1).StartsWith("@"))
                f(x(0)) = Valores.Convierte(Campo(o, x(1)), t.TipoDe(x(0)))
            Next
            Dim propios = f.Select(Function(k) New Argumento With {.Nombre = k.Key, .Valor = k.Value}).ToList()
            For Each x In cambios.Where(Function(y) y(1).StartsWith("@"))
                f(x(0)) = Valores.Convierte(ValorDe(x(1), propios), t.TipoDe(x(0)))
            Next
            hechas.Add(f)
        Next
        resp.Conjuntos.Add(New Conjunto With {.Comando = CmdUpdate, .Cuenta = hechas.Count})
    End Sub

    ' preciocompra <Analysis> <DevArg>: each analysis line of the budget @IdPpto whose resource the company has bought takes its
    ' last purchase price (the latest purchase document's line of the resource, any work, as preciobod's Ultima Compra reads
    ' it: amount over quantity in base units) as PUnitario, and ValorTotal = Cantidad by it, where that price differs from its
    ' own by no more than the DevArg's percent of it; the others keep theirs.
    Private Sub PreciosDeCompra(ByVal cabeza() As String, ByVal t As Tabla, ByVal args As List(Of Argumento), ByVal resp As Respuesta)
        Renombra(t, args)
        Dim desvio As Argumento = Arg(args, cabeza(2)), ppto As Argumento = Arg(args, "IdPpto")
        Dim margen As Decimal = If(desvio Is Nothing, 0D, ANumero(desvio.Valor))
        Dim hechas As Integer = 0
        If ppto Is Nothing OrElse Valores.Vacio("IdPpto", ppto.Valor) Then
            resp.Conjuntos.Add(New Conjunto With {.Comando = CmdUpdate})
            Return
        End If
        For Each f In Filtra(t, args.Where(Function(a) a IsNot desvio).ToList())
            Dim ultima = UltimaDe(Compras(Campo(f, "Cliente"), Campo(f, "Empresa"), Nothing, Campo(f, "IdRec"), False))
            If ultima.Count = 0 Then Continue For
            Dim compra As Decimal = ultima(0).Monto / ultima(0).Cantidad, propio As Decimal = ANumero(Campo(f, "PUnitario"))
            If Math.Abs(compra - propio) > Math.Abs(propio) * margen / 100D Then Continue For
            f("PUnitario") = Valores.Convierte(compra, t.TipoDe("PUnitario"))
            f("ValorTotal") = Valores.Convierte(ANumero(Campo(f, "Cantidad")) * compra, t.TipoDe("ValorTotal"))
            hechas += 1
        Next
        resp.Conjuntos.Add(New Conjunto With {.Comando = CmdUpdate, .Cuenta = hechas})
    End Sub
End Class
