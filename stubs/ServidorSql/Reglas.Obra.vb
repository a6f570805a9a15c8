' Stand-in for SQL Server (the rules of a work's budget resources, critical stock and locations that the
' forms of Reglas.vb can't state, as their callers show them):
'   recursosppto <Analysis>
'                     TORVEREX_obrapresupanalisis_VerRecursos (Llenar desde Ppto and the other pickers of the
'                     budget's resources; VerRecursos2, the store movements' picker, given the work's budget, 0
'                     for a work without one): one row a resource of the budget @IdPpto's analysis (0: the master
'                     items'), with its name,
'                     unit, class, cost type and ConStock (mrecursos; else the analysis line's; none: empty),
'                     PUnitario its analysis price, Cantidad what the budget holds of it (each item line's
'                     quantity by its area's, none: 1, by the item's analysis quantity), CantPedido and
'                     TotalPedido what the orders of the works of that budget (mobras IdPptoTrabajo or IdPpto)
'                     already order of it (in base units, in pesos by each order's rate), PrecioPedido their
'                     average, CantSaldoPedido and TotalSaldoPedido what is left to order (at PUnitario), and
'                     the same of the quotations of those works (compscdetalle: CantCotizado, TotalCotizado,
'                     PrecioCotizado, CantSaldoCotizado, TotalSaldoCotizado, for Llenar desde Ppto of a quotation);
'                     filtered by @IdRec, @Nombre, @Clase, @NombreClase (parts), @ConStock and @TipoCosto, and
'                     @SaldoB Positivo (at least 1 left) or Negativo (less)
'   stockcritico <Critical>
'                     TORVEREX_obrapresupanalisis_VerRecursos5 (Recursos > Stock Crítico): the work's critical
'                     resources (<Critical>, kept by mrecursos_ActualizarStockCritico) with their resource's
'                     columns, stock_minimo, CantidadStock (the work's stores' balance, the Kardex),
'                     OCpendiente (what the work's open orders, lines and orders not Terminado, have left to
'                     invoice), DIFERENCIA (stock and orders less the minimum) and APedir (the amount typed,
'                     else what is left to order to reach the minimum)
'   ubicaciones <Locations> [<Headers> <Lines> <Key>]
'                     TORVEREX_obrapresupubic_LlenarBodega (Salida en Varias Ubicaciones > Selec. Multiple): the
'                     budget line @IdDet's locations in the work (of the sector @GrupoUbic when given), each with
'                     Cantidad its quantity by the resource's analysis quantity (@IdAnalisis, else the item's
'                     line of @IdRec), CantConsumo what the work's several-location exits of the line and
'                     resource gave there (with Headers, Lines and Key: what the lines of those documents gave,
'                     a trato's for LlenarTrato; with Key given, LlenarEP's @IdEPDetalle: CantAnterior, what the
'                     lines of the contract's earlier payment states of the same assignment line paid there, their
'                     CantAcum), CantSaldo the rest, precio the price the arguments give
'                     (@Precio), else the resource's store price (preciobod), and TotalSaldo CantSaldo by precio
'   recursoubic <Table>
'                     TORVEREX_obrapresupareapartidarec_Editar: the resource's analysis line of the budget
'                     line @IdDet's item, with NombreArea (its area) and Descripcion (the line's)
'   avance <Lines>
'                     TORVEREX_obraavance_Actualiza / _ActualizaA (Avance de Ptos' Actualizar): the report @IdAvance's
'                     lines, one per analysis line of each item line of each area of its work's budget (mobras
'                     IdPptoTrabajo), with their codes, names, units, CantArea, CantPartida, CantRec, PrecRec, TotRec
'                     (CantRec by PrecRec), CantTotPpto (the three quantities' product), PrecTotPpto and ValTotPpto; a
'                     line it held keeps its progress, one no longer in the budget leaves it. With @cantidad
'                     (_GrabarAvanceManual): CantEjecArea of the lines the other arguments name (area, item,
'                     resource), AvanceManual A. Then each line's figures as FormEAvancePptoA works them out
Imports System.Globalization

Partial Public Class Interprete

    ' True when the form is one of this file's and it answered.
    Private Function ReglaObra(ByVal nombre As String, ByVal cabeza() As String, ByVal args As List(Of Argumento), ByVal resp As Respuesta) As Boolean
        Dim t As Tabla = Almacen.ObtenTabla(BaseDatos, cabeza(1))
        Select Case cabeza(0).ToLowerInvariant()
            Case "recursosppto"
                resp.Conjuntos.Add(Resultado(nombre, t, RecursosPresupuesto(t, args), Nothing))
            Case "stockcritico"
                resp.Conjuntos.Add(Resultado(nombre, t, StockCritico(t, args), Nothing))
            Case "ubicaciones"
                resp.Conjuntos.Add(Resultado(nombre, t, Ubicaciones(t, args, If(cabeza.Length > 4, cabeza.Skip(2).ToArray(), {"bodsalidavubiccabeza", "bodsalidavubicdetalle", "IdBCabeza"})), Nothing))
            Case "recursoubic"
                resp.Conjuntos.Add(Resultado(nombre, t, RecursoDeLinea(args), Nothing))
            Case "avance"
                LineasAvance(t, args)
                resp.Conjuntos.Add(New Conjunto With {.Comando = CmdExec})
            Case Else
                Return False
        End Select
        Return True
    End Function

    ' An argument's value (Nothing where it is not passed).
    Private Function ValorArg(ByVal args As List(Of Argumento), ByVal n As String) As Object
        Dim a = Arg(args, n)
        Return If(a Is Nothing, Nothing, a.Valor)
    End Function

    ' A row's columns of the resource (mrecursos), else its own; none: empty (the pickers filter them as text).
    Private Sub ColumnasDeRecurso(ByVal f As Dictionary(Of String, Object), ByVal rec As Dictionary(Of String, Object), ByVal cols() As String)
        For Each n In cols
            f(n) = If(If(rec Is Nothing, Nothing, Campo(rec, n)), If(Campo(f, n), ""))
        Next
    End Sub

    ' The work's stores' balance of a resource (the Kardex, rebuilt before).
    Private Function StockEnObra(ByVal cliente As Object, ByVal empresa As Object, ByVal obra As Object, ByVal idRec As Object) As Decimal
        Return Almacen.ObtenTabla(BaseDatos, "BodMovtosKardex").Filas.Where(Function(k) {"Cliente", "Empresa", "Obra"}.Zip({cliente, empresa, obra}, Function(n, v) Valores.Iguales(Campo(k, n), v, "nvarchar")).All(Function(x) x) AndAlso
                                                                          Valores.Iguales(Campo(k, "IdRec"), idRec, "nvarchar")).Sum(Function(k) ANumero(Campo(k, "Entra")) - ANumero(Campo(k, "Sale")))
    End Function

    Private Function RecursosPresupuesto(ByVal analisis As Tabla, ByVal args As List(Of Argumento)) As List(Of Dictionary(Of String, Object))
        Dim v = Function(n As String) ValorArg(args, n)
        Dim dado = Dados(args)
        Dim ppto = CabezaDe("obrapresup", "IdPpto", v("IdPpto"))
        Dim deLaEmpresa = Function(f As Dictionary(Of String, Object)) Valores.Iguales(Campo(f, "Cliente"), v("Cliente"), "nvarchar") AndAlso Valores.Iguales(Campo(f, "Empresa"), v("Empresa"), "nvarchar")
        ' A budget of 0 is the master items' (a work without one), not any budget.
        Dim delPpto = Function(f As Dictionary(Of String, Object), col As String) Valores.Iguales(Campo(f, col), v("IdPpto"), "bigint")
        Dim areas = Almacen.ObtenTabla(BaseDatos, "obrapresuparea").Filas.Where(Function(a) delPpto(a, "IdPpto")).ToList()
        Dim lineas = Almacen.ObtenTabla(BaseDatos, "obrapresupdet").Filas.Where(Function(l) delPpto(l, "idppto") AndAlso Not Valores.Vacio("partida", Campo(l, "partida"))).ToList()
        Dim filas As New Dictionary(Of String, Dictionary(Of String, Object))(StringComparer.OrdinalIgnoreCase)
        For Each a In analisis.Filas.Where(Function(x) deLaEmpresa(x) AndAlso delPpto(x, "IdPpto"))
            Dim idRec As String = Convert.ToString(Campo(a, "IdRec"), CultureInfo.InvariantCulture).Trim()
            Dim f As Dictionary(Of String, Object) = Nothing
            If Not filas.TryGetValue(idRec, f) Then
                f = New Dictionary(Of String, Object)(a, StringComparer.OrdinalIgnoreCase)
                f("NroPpto") = If(ppto Is Nothing, Nothing, Campo(ppto, "NroPpto"))
                f("NombrePpto") = If(ppto Is Nothing, Nothing, Campo(ppto, "NombrePpto"))
                f("Cantidad") = 0D
                ColumnasDeRecurso(f, RecursoDe(v("Cliente"), v("Empresa"), idRec), {"Nombre", "Unidad", "Clase", "NombreClase", "TipoCosto", "ConStock"})
                filas(idRec) = f
            End If
            If Campo(a, "PUnitario") IsNot Nothing Then f("PUnitario") = Campo(a, "PUnitario")
            ' Each line of the item in the budget, by its area's quantity.
            For Each l In lineas.Where(Function(x) Valores.Iguales(Campo(x, "partida"), Campo(a, "Partida"), "nvarchar"))
                Dim area = areas.LastOrDefault(Function(x) Valores.Iguales(Campo(x, "CodigoArea"), Campo(l, "codigoarea"), "nvarchar"))
                f("Cantidad") = CDec(f("Cantidad")) + ANumero(Campo(l, "cantidad")) * FactorDe(If(area Is Nothing, Nothing, Campo(area, "Cantidad"))) * ANumero(Campo(a, "Cantidad"))
            Next
        Next
        ' The orders of the budget's works.
        Dim obras = Almacen.ObtenTabla(BaseDatos, "mobras").Filas.Where(Function(o) deLaEmpresa(o) AndAlso (delPpto(o, "IdPptoTrabajo") OrElse delPpto(o, "IdPpto"))).Select(Function(o) Campo(o, "Obra")).ToList()
        Dim deLasObras = Function(det As String, cab As String, id As String) Almacen.ObtenTabla(BaseDatos, det).Filas.Select(Function(l) (l:=l, oc:=CabezaDe(cab, id, Campo(l, id)))).
            Where(Function(x) x.oc IsNot Nothing AndAlso deLaEmpresa(x.oc) AndAlso obras.Any(Function(o) Valores.Iguales(Campo(x.oc, "Obra"), o, "nvarchar"))).ToList()
        Dim pedidos = deLasObras("compocdetalle", "compoccabeza", "IdOCabeza")
        Dim cotizados = deLasObras("compscdetalle", "compsccabeza", "IdSCotCabeza")
        Dim elegidas As New List(Of Dictionary(Of String, Object))
        For Each f In filas.Values
            ' The same columns for the orders (CantPedido to TotalSaldoPedido) and the quotations (CantCotizado to
            ' TotalSaldoCotizado).
            For Each docs In {(lineas:=pedidos, sufijo:="Pedido"), (lineas:=cotizados, sufijo:="Cotizado")}
                Dim suyos = docs.lineas.Where(Function(x) Valores.Iguales(Campo(x.l, "IdRec"), Campo(f, "IdRec"), "nvarchar")).ToList()
                Dim cantidad As Decimal = suyos.Sum(Function(x) ANumero(Campo(x.l, "Cantidad")) * FactorDe(Campo(x.l, "Factor")))
                Dim total As Decimal = suyos.Sum(Function(x) ANumero(Campo(x.l, "SubTot")) * FactorDe(Campo(x.oc, "Cambio")))
                f("Cant" & docs.sufijo) = cantidad
                f("Total" & docs.sufijo) = total
                f("Precio" & docs.sufijo) = If(cantidad = 0D, 0D, total / cantidad)
                f("CantSaldo" & docs.sufijo) = CDec(f("Cantidad")) - cantidad
                f("TotalSaldo" & docs.sufijo) = CDec(f("CantSaldo" & docs.sufijo)) * ANumero(Campo(f, "PUnitario"))
            Next
            If Not Elegida(f, dado) OrElse {"ConStock", "TipoCosto"}.Any(Function(n) dado(n) IsNot Nothing AndAlso Not Valores.Iguales(Campo(f, n), dado(n), "nvarchar")) Then Continue For
            Dim saldo = Convert.ToString(v("SaldoB")).Trim()
            If String.Equals(saldo, "Positivo", StringComparison.OrdinalIgnoreCase) AndAlso CDec(f("CantSaldoPedido")) < 1D OrElse
               String.Equals(saldo, "Negativo", StringComparison.OrdinalIgnoreCase) AndAlso CDec(f("CantSaldoPedido")) >= 1D Then Continue For
            elegidas.Add(f)
        Next
        Return elegidas
    End Function

    Private Function StockCritico(ByVal criticos As Tabla, ByVal args As List(Of Argumento)) As List(Of Dictionary(Of String, Object))
        Dim v = Function(n As String) ValorArg(args, n)
        Dim deLaObra = Function(f As Dictionary(Of String, Object)) {"Cliente", "Empresa", "Obra"}.All(Function(n) Valores.Iguales(Campo(f, n), v(n), "nvarchar"))
        RehaceKardex()
        Dim filas As New List(Of Dictionary(Of String, Object))
        For Each c In criticos.Filas.Where(deLaObra)
            Dim rec = Almacen.ObtenTabla(BaseDatos, "mrecursos").Filas.LastOrDefault(Function(x) Valores.Iguales(Campo(x, "Cliente"), v("Cliente"), "nvarchar") AndAlso
                Valores.Iguales(Campo(x, "Empresa"), v("Empresa"), "nvarchar") AndAlso Valores.Iguales(Campo(x, "IdRecurso"), Campo(c, "idRecurso"), "bigint"))
            If rec Is Nothing Then Continue For
            Dim f = New Dictionary(Of String, Object)(c, StringComparer.OrdinalIgnoreCase)
            ColumnasDeRecurso(f, rec, {"IdRec", "Nombre", "NombreClase", "Unidad", "Clase", "ConStock"})
            ' What the work's open order lines of the resource have left to invoice.
            Dim pendiente As Decimal = 0D
            For Each l In Almacen.ObtenTabla(BaseDatos, "compocdetalle").Filas.Where(Function(x) Valores.Iguales(Campo(x, "IdRec"), Campo(rec, "IdRec"), "nvarchar"))
                Dim oc = CabezaDe("compoccabeza", "IdOCabeza", Campo(l, "IdOCabeza"))
                If oc Is Nothing OrElse Not deLaObra(oc) OrElse Valores.Iguales(Campo(l, "EstadoLinea"), "Terminado", "nvarchar") OrElse Valores.Iguales(Campo(oc, "EstadoOC"), "Terminado", "nvarchar") Then Continue For
                pendiente += Math.Max(0D, ANumero(Campo(l, "Cantidad")) - Facturado(l, Nothing).Cantidad / FactorDe(Campo(l, "Factor")))
            Next
            Dim minimo As Decimal = ANumero(Campo(c, "StockMinimo")), stock As Decimal = StockEnObra(v("Cliente"), v("Empresa"), v("Obra"), Campo(rec, "IdRec"))
            f("stock_minimo") = minimo
            f("CantidadStock") = stock
            f("OCpendiente") = pendiente
            f("DIFERENCIA") = stock + pendiente - minimo
            f("APedir") = If(ANumero(Campo(c, "APedir")) <> 0D, ANumero(Campo(c, "APedir")), Math.Max(0D, minimo - stock - pendiente))
            filas.Add(f)
        Next
        Return filas
    End Function

    Private Function Ubicaciones(ByVal ubic As Tabla, ByVal args As List(Of Argumento), ByVal docs() As String) As List(Of Dictionary(Of String, Object))
        Dim v = Function(n As String) ValorArg(args, n)
        Dim iguales = Function(f As Dictionary(Of String, Object), cols() As String) cols.All(Function(n) Valores.Iguales(Campo(f, n), v(n), "nvarchar"))
        Dim linea = CabezaDe("obrapresupdet", "IdDet", v("IdDet"))
        Dim filas As New List(Of Dictionary(Of String, Object))
        If linea Is Nothing Then Return filas
        Dim analisis = Almacen.ObtenTabla(BaseDatos, "obrapresupanalisis").Filas.LastOrDefault(Function(a)
            If Not Valores.Vacio("IdAnalisis", v("IdAnalisis")) Then Return Valores.Iguales(Campo(a, "IdAnalisis"), v("IdAnalisis"), "bigint")
            Return iguales(a, {"Cliente", "Empresa", "IdRec"}) AndAlso Valores.Iguales(Campo(a, "IdPpto"), Campo(linea, "idppto"), "bigint") AndAlso Valores.Iguales(Campo(a, "Partida"), Campo(linea, "partida"), "nvarchar")
        End Function)
        Dim porUnidad As Decimal = If(analisis Is Nothing, 0D, ANumero(Campo(analisis, "Cantidad")))
        ' What the work's documents of the line and resource (several-location exits, tratos) gave at each location; with the
        ' Key given (LlenarEP's @IdEPDetalle), what the contract's earlier payment states paid there (their CantAcum).
        Dim ep As Boolean = Arg(args, docs(2)) IsNot Nothing
        Dim salidas = If(ep, LineasAnterioresEP(docs(0), v(docs(2))), Almacen.ObtenTabla(BaseDatos, docs(0)).Filas.Where(Function(c) iguales(c, {"Cliente", "Empresa", "Obra", "IdRec"}) AndAlso
            Valores.Iguales(Campo(c, "IdDet"), v("IdDet"), "bigint")).Select(Function(c) Campo(c, docs(2))).ToList())
        Dim dadas = Almacen.ObtenTabla(BaseDatos, docs(1)).Filas.Where(Function(l) salidas.Any(Function(s) Valores.Iguales(Campo(l, docs(2)), s, "bigint"))).ToList()
        Dim precios = PrecioEnObra(args.Where(Function(a) a.Nombre IsNot Nothing AndAlso {"Cliente", "Empresa", "Obra", "IdRec"}.Contains(a.Nombre, StringComparer.OrdinalIgnoreCase)).ToList())
        Dim precio As Decimal = If(Arg(args, "Precio") IsNot Nothing, ANumero(v("Precio")), If(precios.Filas.Count = 0, 0D, ANumero(precios.Filas(0)(0))))
        For Each u In ubic.Filas.Where(Function(x) iguales(x, {"Cliente", "Empresa", "Obra"}) AndAlso Valores.Iguales(Campo(x, "IdDet"), v("IdDet"), "bigint") AndAlso
                                           (Valores.Vacio("GrupoUbic", v("GrupoUbic")) OrElse iguales(x, {"GrupoUbic"})))
            Dim f = New Dictionary(Of String, Object)(u, StringComparer.OrdinalIgnoreCase)
            Dim consumo As Decimal = dadas.Where(Function(l) {"GrupoUbic", "Ubicacion"}.All(Function(n) Valores.Iguales(Campo(l, n), Campo(u, n), "nvarchar"))).Sum(Function(l) ANumero(Campo(l, If(ep, "CantAcum", "Cantidad"))))
            f("Cantidad") = ANumero(Campo(u, "Cantidad")) * porUnidad
            f(If(ep, "CantAnterior", "CantConsumo")) = consumo
            f("CantSaldo") = CDec(f("Cantidad")) - consumo
            f("precio") = precio
            f("TotalSaldo") = CDec(f("CantSaldo")) * precio
            filas.Add(f)
        Next
        Return filas
    End Function

    ' The columns a budget line's analysis line gives a report of it (Avance de Ptos' lines, a cost plan's Por Gastar): the
    ' area's, the line's and the analysis line's codes, names, units and quantities (the area's as given), TotRec (the
    ' analysis quantity by its price), CantTotPpto (area by line by analysis quantity), PrecTotPpto and ValTotPpto.
    Private Function ColumnasPpto(ByVal area As Dictionary(Of String, Object), ByVal l As Dictionary(Of String, Object), ByVal a As Dictionary(Of String, Object), ByVal cantArea As Decimal) As Dictionary(Of String, Object)
        Dim cantPartida As Decimal = ANumero(Campo(l, "cantidad")), cantRec As Decimal = ANumero(Campo(a, "Cantidad")), precio As Decimal = ANumero(Campo(a, "PUnitario"))
        Return New Dictionary(Of String, Object) From {
            {"CodigoArea", Campo(l, "codigoarea")}, {"NombreArea", If(area Is Nothing, Nothing, Campo(area, "NombreArea"))}, {"UnidadArea", If(area Is Nothing, Nothing, Campo(area, "Unidad"))},
            {"CantArea", cantArea}, {"Partida", Campo(l, "partida")}, {"NombrePartida", Campo(l, "descripcion")}, {"UnidadPartida", Campo(l, "Unidad")}, {"CantPartida", cantPartida},
            {"CantRec", cantRec}, {"PrecRec", precio}, {"TotRec", cantRec * precio}, {"CantTotPpto", cantArea * cantPartida * cantRec}, {"PrecTotPpto", precio},
            {"ValTotPpto", cantArea * cantPartida * cantRec * precio}}
    End Function

    Private Sub LineasAvance(ByVal t As Tabla, ByVal args As List(Of Argumento))
        Dim id As Object = ValorArg(args, "IdAvance"), avance = CabezaDe("obraavance", "IdAvance", id)
        If avance Is Nothing Then Return
        Dim delAvance = Function(f As Dictionary(Of String, Object)) Valores.Iguales(Campo(f, "IdAvance"), id, "bigint")
        Dim cantidad = Arg(args, "cantidad")
        If cantidad IsNot Nothing Then
            For Each f In Selecciona(t, args, New List(Of Argumento) From {cantidad})
                f("CantEjecArea") = Valores.Convierte(cantidad.Valor, t.TipoDe("CantEjecArea"))
                f("AvanceManual") = "A"
            Next
        Else
            Dim o = Almacen.ObtenTabla(BaseDatos, "mobras").Filas.LastOrDefault(Function(x) {"Cliente", "Empresa", "Obra"}.All(Function(n) Valores.Iguales(Campo(x, n), Campo(avance, n), "nvarchar")))
            Dim ppto As Object = If(o Is Nothing, Nothing, Campo(o, "IdPptoTrabajo"))
            Dim delPpto = Function(f As Dictionary(Of String, Object)) Not Valores.Vacio("IdPpto", ppto) AndAlso Valores.Iguales(Campo(f, "IdPpto"), ppto, "bigint")
            Dim areas = Almacen.ObtenTabla(BaseDatos, "obrapresuparea").Filas.Where(delPpto).ToList()
            Dim analisis = Almacen.ObtenTabla(BaseDatos, "obrapresupanalisis").Filas.Where(delPpto).ToList()
            Dim vistas As New List(Of Dictionary(Of String, Object))
            For Each l In Almacen.ObtenTabla(BaseDatos, "obrapresupdet").Filas.Where(Function(x) delPpto(x) AndAlso Not Valores.Vacio("partida", Campo(x, "partida")))
                Dim area = areas.LastOrDefault(Function(x) Valores.Iguales(Campo(x, "CodigoArea"), Campo(l, "codigoarea"), "nvarchar"))
                For Each a In analisis.Where(Function(x) Valores.Iguales(Campo(x, "Partida"), Campo(l, "partida"), "nvarchar"))
                    Dim f = t.Filas.FirstOrDefault(Function(x) delAvance(x) AndAlso Valores.Iguales(Campo(x, "IdDet"), Campo(l, "IdDet"), "bigint") AndAlso Valores.Iguales(Campo(x, "IdAnalisis"), Campo(a, "IdAnalisis"), "bigint"))
                    If f Is Nothing Then
                        f = t.NuevaFila()
                        f("IdAvanceDet") = Valores.Convierte(t.SiguienteNumero("IdAvanceDet"), t.TipoDe("IdAvanceDet"))
                        f("IdAvance") = Valores.Convierte(id, t.TipoDe("IdAvance"))
                        t.Filas.Add(f)
                    End If
                    Dim rec = RecursoDe(Campo(avance, "Cliente"), Campo(avance, "Empresa"), Campo(a, "IdRec"))
                    Dim deRec = Function(n As String) If(Campo(a, n), If(rec Is Nothing, Nothing, Campo(rec, n)))
                    Dim datos As New Dictionary(Of String, Object) From {
                        {"IdDet", Campo(l, "IdDet")}, {"IdRec", Campo(a, "IdRec")}, {"IdAnalisis", Campo(a, "IdAnalisis")}, {"NombreRec", deRec("Nombre")}, {"UnidadRec", deRec("Unidad")},
                        {"TipoCosto", deRec("TipoCosto")}}
                    For Each v In ColumnasPpto(area, l, a, If(area Is Nothing, 1D, ANumero(Campo(area, "Cantidad")))).Concat(datos)
                        f(v.Key) = Valores.Convierte(v.Value, t.TipoDe(v.Key))
                    Next
                    vistas.Add(f)
                Next
            Next
            t.Filas.RemoveAll(Function(f) delAvance(f) AndAlso Not vistas.Contains(f))
        End If
        ' The figures FormEAvancePptoA works out from the progress (what is not spent, nor priced to spend, counts 0).
        For Each f In t.Filas.Where(delAvance)
            Dim n = Function(c As String) ANumero(Campo(f, c))
            Dim ejec As Decimal = n("CantEjecArea") * n("CantPartida")
            Dim cifras As New Dictionary(Of String, Decimal) From {
                {"CantEjecArea", n("CantEjecArea")}, {"CantGasto", n("CantGasto")}, {"ValGasto", n("ValGasto")}, {"PUnitPorGastar", n("PUnitPorGastar")}, {"ValTotPptoO", n("ValTotPptoO")},
                {"CantEjecPartida", ejec}, {"CantPpto", n("CantRec") * ejec}, {"ValPpto", n("TotRec") * ejec}}
            cifras("CantDif") = cifras("CantPpto") - cifras("CantGasto")
            cifras("ValDif") = cifras("ValPpto") - cifras("ValGasto")
            cifras("CantPorGastar") = n("CantArea") * n("CantPartida") * n("CantRec") - cifras("CantPpto")
            cifras("TotalPorGastar") = cifras("CantPorGastar") * cifras("PUnitPorGastar")
            cifras("CostoEsperado") = cifras("TotalPorGastar") + cifras("ValGasto")
            cifras("Diferencia") = cifras("ValTotPptoO") - cifras("CostoEsperado")
            For Each c In cifras
                f(c.Key) = Valores.Convierte(c.Value, t.TipoDe(c.Key))
            Next
        Next
    End Sub

    Private Function RecursoDeLinea(ByVal args As List(Of Argumento)) As List(Of Dictionary(Of String, Object))
        Dim v = Function(n As String) ValorArg(args, n)
        Dim filas As New List(Of Dictionary(Of String, Object))
        Dim linea = CabezaDe("obrapresupdet", "IdDet", v("IdDet"))
        If linea Is Nothing Then Return filas
        Dim delPpto = Function(x As Dictionary(Of String, Object)) Valores.Iguales(Campo(x, "IdPpto"), Campo(linea, "idppto"), "bigint")
        Dim a = Almacen.ObtenTabla(BaseDatos, "obrapresupanalisis").Filas.LastOrDefault(Function(x) delPpto(x) AndAlso Valores.Iguales(Campo(x, "Partida"), Campo(linea, "partida"), "nvarchar") AndAlso
            {"Cliente", "Empresa", "IdRec"}.All(Function(n) Valores.Iguales(Campo(x, n), v(n), "nvarchar")))
        If a Is Nothing Then Return filas
        Dim area = Almacen.ObtenTabla(BaseDatos, "obrapresuparea").Filas.LastOrDefault(Function(x) delPpto(x) AndAlso Valores.Iguales(Campo(x, "CodigoArea"), Campo(linea, "codigoarea"), "nvarchar"))
        Dim f = New Dictionary(Of String, Object)(a, StringComparer.OrdinalIgnoreCase)
        f("NombreArea") = If(area Is Nothing, Nothing, Campo(area, "NombreArea"))
        f("Descripcion") = Campo(linea, "descripcion")
        f("CodigoArea") = Campo(linea, "codigoarea")
        f("IdDet") = Campo(linea, "IdDet")
        If Campo(f, "Nombre") Is Nothing Then ColumnasDeRecurso(f, RecursoDe(v("Cliente"), v("Empresa"), v("IdRec")), {"Nombre"})
        filas.Add(f)
        Return filas
    End Function
End Class
