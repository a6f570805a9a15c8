' Stand-in for SQL Server (the rules of purchases, stores and machinery that the forms of Reglas.vb
' can't state, as their callers show them):
'   (an order line is a purchase order's, compocdetalle, or a sales note's, Ventaocdetalle: Facturan says
'   which document lines hold it)
'   saldooc compocdetalle [pendientes]
'                     the purchase order lines of the work and supplier (TORVEREX_compocdetalle_seleccionar:
'                     those of lines and orders not Terminado; _seleccionar1: all), with their order's
'                     number, date and currency, their resource's name, unit and stock kind, and what is
'                     left to invoice: CantSaldo (the line's quantity less what purchase documents of an
'                     order class hold of it, a credit note giving back) and ValSaldo (the same of its amount)
'   porfacturar <Lines>
'                     SaldoFactura: the amount of the order line @IdGuia left to invoice
'   afacturar <Lines> <Docs> <Key> <Nro> <Amount> Col=value... de <rule>
'                     a document line's picker of what it invoices (FormECompraDocEdit1, FormECompraDocEdit1M,
'                     FormVentaDocEdit1: a guide, payment state, advance or machine liquidation): the rule's rows,
'                     each with IdCabeza its Key (the line keeps it as IdGuia), NroDoc its Nro and SaldoFactura its
'                     Amount less what the Lines naming it as IdGuia took, in the Docs (by IdCabeza) that hold any
'                     of the Col=value (the line's class), in the row's currency (SubTot over the document's
'                     Cambio), a credit note (Operacion R) giving back, the line @IdDetalle left out; and the Neto of
'                     a document of an Origen=value class naming it as IdOrigen with no such line (an advance's invoice)
'   tomado <Lines> <Docs> <Key> Col=value... de <rule>
'                     the rule's rows, each with Facturado what afacturar counts as taken of it, and the IdCabeza
'                     (0 with none), TipoDoc and NroDoc of the last document that took any
'   verificaoc <Lines>
'                     the order line @idguia against a document line being saved (@IdDetalle, 0 when new):
'                     CantSaldo and TotSaldo, what would be left after it, PrecSaldo and PrecSaldo1, the
'                     order's price less the line's (in the order's currency and in pesos)
'   rehace BodMovtosKardex; <rule>
'                     the Kardex rebuilt from the store movements, then the rule (none: no rows)
'   rehace ComprasGestionDet; <rule>
'                     the lines of the purchase plan @IdAvance from its work's budget of @TipoPto and the work's
'                     orders (RehacePlan), then the rule
'   rehace ComprasGestionCostosAvance; <rule>
'                     the breakdown of the cost plan @IdAvance's lines by its budget's areas and items, with what
'                     Por Gastar and the manual advance saved (RehaceCostos), then the rule
'   rehace Ventaocdetalle; <rule> (rehace compocdetalle: a purchase order's lines)
'                     each sales-note line's CantCompra and TotalCompra (what the sales documents, and the
'                     electronic ones of class Segun N.Venta, hold of it) and Saldo (its amount less that;
'                     ValSaldo too) and CantSaldo, then the rule
'   rehace <Table> <Lines> <Key>: Col = term...; <rule>
'                     every row of the table worked out from its lines as `suma` works them out, then the rule
'   saldomaq maqcontratotarifas
'                     Saldo: the machine's tariffs' quantity less their consumption (as
'                     maqcontratotarifas_Sumar), less the machine's other consumptions and @Cantidad
'   liquida MaqConsumocab
'                     TORVEREX_MaqConsumoCab_Calcula (FormEMaqLiquidacion): the machine's consumptions dated
'                     @Desde to @Hasta that no other liquidation (still saved) holds: Cantidad (their
'                     quantities), PUnitarios (their amounts, Cantidad by PUnitarios, over Cantidad), minimo
'                     (their Minimo) and CanHorometro (their hour-meter hours, NSale less NEntra); with @IdMLiq
'                     they then belong to that liquidation (IdMLiq), and those it held outside the dates no
'                     longer do
'   horometro MaqConsumocab
'                     TORVEREX_maqconsumocab_Nuevo (a new consumption): NBitacora, one more than the machine's
'                     largest logbook number, and NEntra, the exit reading (NSale) of its last consumption
'                     dated up to @Fecha; nothing is saved
'   preciobod compdocdetalle
'                     TORVEREX_Documentos_ListaPrecioRecurso: Precio, the resource's price in the work from the
'                     purchase document lines kept in stock there (a credit note giving back): their amount over
'                     their quantity in base units, or the last one's where the company's TipoPrecioBodega is
'                     Ultima Compra; no row where none came in
'   reparte <Lines> <Key> <QtyArg> <Amount>,... [Col=@Arg...]
'                     one slot of a line split (TORVEREX_compdocdetalle_repartirgraba): the line copied with the
'                     slot's quantity, its amounts in proportion, and the slot's values the caller passes
'   dashclases <Header> <Detail>
'                     AADash_GestiondeCostosTodasLasObras_Crea (Dash Gestión Compras): the header saved as `graba`
'                     saves it, and its Detail rows, in place of those it held: a row per work and class of level 3
'                     of the resources the company's order lines bought (obra, clase1..Clase3 and their names)
'   partidacompleta <Lines> [<ResourceArg>]
'                     TORVEREX_bodsalidacabeza_GrabarDetalle (Salida en Partida Completa): the exit @IdBCabeza's
'                     lines, in place of those it held: the resources of the budget line @iddet's item that its
'                     Inicio de Partida approved (the item's analysis lines in the line's budget, EstadoAprobado
'                     Aprobado), each with CantPpto its quantity by the line's, CantEntregado what the work's
'                     other full-item exits of the line gave of it, CantSaldo the rest, Cantidad that rest or,
'                     with @incluircstock No, what @bodega holds of it (the Kardex) where that is less, Precio
'                     as preciobod, Total = Cantidad by Precio, Bodega @bodega; @Resp empty. With <ResourceArg>
'                     (TORVEREX_bodega_salida_GrabaDetalle): the line of that resource alone, its figures answered as
'                     @Result 0 and the outputs <Col>Out; @Result 1 and @Resp the reason where it builds none
Imports System.Globalization

Partial Public Class Interprete

    ' The classes of purchase documents that hold order lines (aClaseDoc 0 and 3).
    Private Shared ReadOnly ClasesDeOrden() As String = {"Segun O.Compra", "Segun OC.x Valor"}
    ' What holds an order line of each table: its header table, and each kind of document line naming it: the
    ' lines, their column naming the line and their quantity, their header table, its key, rate and type (the
    ' Admin_TipoDoc column the type is) and the classes that count (Nothing: any). A sales document line names a
    ' note line only in IdODetalle, whatever its class; an electronic one's idguia does in a document of class
    ' Segun N.Venta (NV por Facturar's Facturar), a guide in the others.
    Private Shared ReadOnly Facturan As New Dictionary(Of String, (Cabezas As String, Lineas As String, Enlace As String, Cantidad As String, Docs As String, Clave As String, Cambio As String, Tipo As String, TipoEn As String, Clases As String())())(StringComparer.OrdinalIgnoreCase) From {
        {"compocdetalle", {("compoccabeza", "compdocdetalle", "IdGuia", "Cantidad", "compdoccabeza", "IdCabeza", "Cambio", "TipoDoc", "TipoDoc", ClasesDeOrden)}},
        {"Ventaocdetalle", {("Ventaoccabeza", "ventadocdetalle", "IdODetalle", "Cantidad", "ventadoccabeza", "IdCabeza", "Cambio", "TipoDoc", "TipoDoc", Nothing),
                            ("Ventaoccabeza", "FE_DocDetalle", "idguia", "QtyItem", "FE_DocCabeza", "IdDTECabeza", "TpoCambio", "TipoDTE", "CodigoDoc", {"Segun N.Venta"})}}}
    ' The store movement types that enter the store (aTipoBod 4, 6, 8, 10); the others leave it.
    Private Shared ReadOnly TiposQueEntran() As String = {"Devolucion Bodega", "Devolucion Descuento", "Devolucion Prestamo", "Recepcion Obra"}

    ' True when the form is one of this file's and it answered.
    Private Function ReglaAbastecimiento(ByVal nombre As String, ByVal cabeza() As String, ByVal args As List(Of Argumento), ByVal resp As Respuesta) As Boolean
        Select Case cabeza(0).ToLowerInvariant()
            Case "saldooc"
                resp.Conjuntos.Add(LineasDeOrden(nombre, args, cabeza.Length > 2 AndAlso String.Equals(cabeza(2), "pendientes", StringComparison.OrdinalIgnoreCase)))
            Case "porfacturar"
                Dim c As New Conjunto With {.Comando = CmdSelect, .Columnas = New List(Of Columna) From {New Columna With {.Nombre = "SaldoFactura", .Tipo = "decimal"}}}
                Dim linea = LineaDeOrden(Arg(args, "IdGuia"), cabeza(1))
                If linea IsNot Nothing Then c.Filas.Add(New Object() {ANumero(Campo(linea, "SubTot")) - Facturado(linea, Nothing, cabeza(1)).Valor})
                resp.Conjuntos.Add(c)
            Case "verificaoc"
                resp.Conjuntos.Add(VerificaLinea(args, cabeza(1)))
            Case "saldomaq"
                resp.Conjuntos.Add(SaldoMaquina(args))
            Case "liquida"
                resp.Conjuntos.Add(LiquidaMaquina(args))
            Case "horometro"
                resp.Conjuntos.Add(Horometro(args))
            Case "preciobod"
                resp.Conjuntos.Add(PrecioEnObra(args))
            Case "partidacompleta"
                If cabeza.Length > 2 Then
                    LineaPartidaCompleta(Almacen.ObtenTabla(BaseDatos, cabeza(1)), args, cabeza(2))
                Else
                    LineasPartidaCompleta(Almacen.ObtenTabla(BaseDatos, cabeza(1)), args)
                End If
                resp.Conjuntos.Add(New Conjunto With {.Comando = CmdExec})
            Case "reparte"
                RepartirLinea(nombre, cabeza, args, resp)
            Case "dashclases"
                Dim cabezaDash = GrabaRegla(nombre, cabeza.Take(2).ToArray(), Almacen.ObtenTabla(BaseDatos, cabeza(1)), args, resp)
                ClasesCompradas(cabezaDash, Almacen.ObtenTabla(BaseDatos, cabeza(2)), args)
            Case Else
                Return ReglaObra(nombre, cabeza, args, resp)
        End Select
        Return True
    End Function

    ' reparte <Lines> <Key> <QtyArg> <Amount>[,<Amount>...] [Col=@Arg...]: the line of the Key argument copied with the next
    ' Key, its quantity (the column of the QtyArg's name) the argument's and each Amount in proportion to it (at the line's
    ' price and discount), and each Col the argument's where the caller passes one not empty or 0: one slot of a purchase
    ' document line split over areas and items (FormECompraDocRepartir) or sales notes (FormErepartirNotaVenta).
    Private Sub RepartirLinea(ByVal nombre As String, ByVal cabeza() As String, ByVal args As List(Of Argumento), ByVal resp As Respuesta)
        Dim t As Tabla = Almacen.ObtenTabla(BaseDatos, cabeza(1)), clave As String = cabeza(2)
        Dim a As Argumento = Arg(args, clave), cantidad As Argumento = Arg(args, cabeza(3))
        Dim linea = If(a Is Nothing OrElse cantidad Is Nothing OrElse Valores.Vacio(clave, a.Valor), Nothing, t.Filas.FirstOrDefault(Function(f) Valores.Iguales(Campo(f, clave), a.Valor, t.TipoDe(clave))))
        Dim nuevas As New List(Of Dictionary(Of String, Object))
        If linea IsNot Nothing Then
            Dim copia = New Dictionary(Of String, Object)(linea, StringComparer.OrdinalIgnoreCase)
            copia(clave) = Valores.Convierte(t.SiguienteNumero(clave), t.TipoDe(clave))
            Dim antes As Decimal = ANumero(Campo(linea, cabeza(3))), ahora As Decimal = ANumero(cantidad.Valor)
            copia(cabeza(3)) = Valores.Convierte(ahora, t.TipoDe(cabeza(3)))
            For Each c In cabeza(4).Split(","c).Where(Function(x) Campo(linea, x) IsNot Nothing)
                copia(c) = Valores.Convierte(If(antes = 0D, 0D, ANumero(Campo(linea, c)) * ahora / antes), t.TipoDe(c))
            Next
            For Each k In Fijos(cabeza, 5)
                Dim v As Object = ValorDe(k(1), args)
                If Not Valores.Vacio(k(0), v) AndAlso Not EsCero(v) Then copia(k(0)) = Valores.Convierte(v, t.TipoDe(k(0)))
            Next
            t.Filas.Add(copia)
            nuevas.Add(copia)
        End If
        resp.Conjuntos.Add(Resultado(nombre, t, nuevas, clave))
    End Sub
    Private Function AFacturar(ByVal nombre As String, ByVal texto As String, ByVal args As List(Of Argumento), ByVal resp As Respuesta) As Boolean
        ' A line being saved (@IdDetalle: compdocdetalle_Verificar's, through `fila`) does not count against itself.
        Dim salvo As Object = If(Arg(args, "IdDetalle") Is Nothing, Nothing, Arg(args, "IdDetalle").Valor)
        Dim w() As String = Nothing
        Dim c As Conjunto = RespuestaDe(nombre, texto, args, resp, w)
        If c Is Nothing Then Return False
        Dim clave As Integer = c.Lugar(w(3)), nro As Integer = c.Lugar(w(4)), monto As Integer = c.Lugar(w(5))
        Dim idCabeza As Integer = c.Lugar("IdCabeza", "bigint"), nroDoc As Integer = c.Lugar("NroDoc", "bigint"), saldo As Integer = c.Lugar("SaldoFactura", "money")
        For Each fila In c.Filas
            Dim id As Object = fila(clave)
            fila(nroDoc) = fila(nro)
            fila(idCabeza) = id
            fila(saldo) = ANumero(fila(monto)) - Tomado(w, id, salvo, args, Nothing)
        Next
        Return True
    End Function

    ' tomado <Lines> <Docs> <Key> Col=value... de <rule>: the rule's rows, each with Facturado, what the Docs took of it as
    ' afacturar counts it, and IdCabeza, TipoDoc and NroDoc of the last document that took any (IdCabeza 0 with none):
    ' Estado de Pago > Adelantos, an advance invoiced by its Facturar or taken by a purchase document's line. A word pair
    ' guarda <Table>.<Col> keeps Facturado in that column of the Table's row of the Key too (a payment state's TotalFacturado).
    Private Function TomadoPor(ByVal nombre As String, ByVal texto As String, ByVal args As List(Of Argumento), ByVal resp As Respuesta) As Boolean
        Dim w() As String = Nothing
        Dim c As Conjunto = RespuestaDe(nombre, texto, args, resp, w)
        If c Is Nothing Then Return False
        Dim clave As Integer = c.Lugar(w(3)), facturado As Integer = c.Lugar("Facturado", "money")
        Dim idCabeza As Integer = c.Lugar("IdCabeza", "bigint"), tipoDoc As Integer = c.Lugar("TipoDoc"), nroDoc As Integer = c.Lugar("NroDoc", "bigint")
        Dim guarda As Integer = Array.FindIndex(w, Function(x) x.Equals("guarda", StringComparison.OrdinalIgnoreCase))
        Dim destino() As String = If(guarda > 0, w(guarda + 1).Split("."c), Nothing)
        Dim d As Tabla = If(destino Is Nothing, Nothing, Almacen.ObtenTabla(BaseDatos, destino(0)))
        For Each fila In c.Filas
            Dim doc As Dictionary(Of String, Object) = Nothing
            fila(facturado) = Tomado(w, fila(clave), Nothing, args, doc)
            If d IsNot Nothing Then
                Dim id As Object = fila(clave)
                For Each f In d.Filas.Where(Function(x) Valores.Iguales(Campo(x, w(3)), id, d.TipoDe(w(3))))
                    f(destino(1)) = Valores.Convierte(fila(facturado), d.TipoDe(destino(1)))
                Next
            End If
            fila(idCabeza) = If(doc Is Nothing, 0L, Campo(doc, "IdCabeza"))
            If doc IsNot Nothing Then fila(tipoDoc) = Campo(doc, "TipoDoc") : fila(nroDoc) = Campo(doc, "NroDoc")
        Next
        Return True
    End Function

    ' <form> <words...> de <rule> (afacturar, tomado): the rule's answer, Nothing where it gives none; w: the words before " de ".
    Private Function RespuestaDe(ByVal nombre As String, ByVal texto As String, ByVal args As List(Of Argumento), ByVal resp As Respuesta, ByRef w() As String) As Conjunto
        Dim de As Integer = texto.IndexOf(" de ", StringComparison.OrdinalIgnoreCase)
        w = texto.Substring(0, de).Split(New Char() {" "c, ChrW(9)}, StringSplitOptions.RemoveEmptyEntries)
        Dim antes As Integer = resp.Conjuntos.Count
        If Not Regla(nombre, args, resp, texto.Substring(de + 4).Trim()) OrElse resp.Conjuntos.Count = antes Then Return Nothing
        Return resp.Conjuntos(resp.Conjuntos.Count - 1)
    End Function

    ' What the Docs (w(2)) of the classes (w's Col=value) took of the row of Key id, in the row's currency: each of the Lines
    ' (w(1)) naming it as IdGuia, its SubTot over its document's Cambio, but the line salvo; a document of an Origen class
    ' naming it as IdOrigen and holding no such line (Adelantos > Facturar's invoice), its Neto so; a credit note (Operacion
    ' R) giving back. doc: the last document that took any.
    Private Function Tomado(ByVal w() As String, ByVal id As Object, ByVal salvo As Object, ByVal args As List(Of Argumento), ByRef doc As Dictionary(Of String, Object)) As Decimal
        If id Is Nothing OrElse EsCero(id) Then Return 0D
        Dim lineas As Tabla = Almacen.ObtenTabla(BaseDatos, w(1)), docs As Tabla = Almacen.ObtenTabla(BaseDatos, w(2))
        Dim tipos As Tabla = Almacen.ObtenTabla(BaseDatos, "Admin_TipoDoc")
        Dim clases = Fijos(w, 4), conLinea As New List(Of Object), total As Decimal = 0D, ultimo As Dictionary(Of String, Object) = Nothing
        Dim deClase = Function(d As Dictionary(Of String, Object), origen As Boolean) clases.Any(Function(k) (Not origen OrElse k(0) = "Origen") AndAlso Cumple(docs, d, New List(Of String()) From {k}, args))
        Dim suyo = Function(d As Dictionary(Of String, Object), monto As Object) As Decimal
                       Dim tipo = tipos.Filas.FirstOrDefault(Function(x) Valores.Iguales(Campo(x, "TipoDoc"), Campo(d, "TipoDoc"), "nvarchar"))
                       ultimo = d
                       Return If(tipo IsNot Nothing AndAlso Valores.Iguales(Campo(tipo, "Operacion"), "R", "nvarchar"), -1D, 1D) * ANumero(monto) / FactorDe(Campo(d, "Cambio"))
                   End Function
        For Each l In lineas.Filas.Where(Function(x) Valores.Iguales(Campo(x, "IdGuia"), id, "bigint"))
            Dim d = CabezaDe(w(2), "IdCabeza", Campo(l, "IdCabeza"))
            If d Is Nothing OrElse Not deClase(d, False) Then Continue For
            conLinea.Add(Campo(d, "IdCabeza"))
            If salvo Is Nothing OrElse Not Valores.Iguales(Campo(l, "IdDetalle"), salvo, "bigint") Then total += suyo(d, Campo(l, "SubTot"))
        Next
        For Each d In docs.Filas.Where(Function(x) Valores.Iguales(Campo(x, "IdOrigen"), id, "bigint") AndAlso deClase(x, True) AndAlso
                                           Not conLinea.Any(Function(k) Valores.Iguales(Campo(x, "IdCabeza"), k, "bigint"))).ToList()
            total += suyo(d, Campo(d, "Neto"))
        Next
        doc = ultimo
        Return total
    End Function

    ' The order line (of the table given) an argument names by its IdODetalle (Nothing when none).
    Private Function LineaDeOrden(ByVal a As Argumento, Optional ByVal origen As String = "compocdetalle") As Dictionary(Of String, Object)
        If a Is Nothing OrElse Valores.Vacio("Id", a.Valor) Then Return Nothing
        Return Almacen.ObtenTabla(BaseDatos, origen).Filas.LastOrDefault(Function(l) Valores.Iguales(Campo(l, "IdODetalle"), a.Valor, "bigint"))
    End Function

    Private Function CabezaDe(ByVal tabla As String, ByVal clave As String, ByVal valor As Object) As Dictionary(Of String, Object)
        If valor Is Nothing Then Return Nothing
        Return Almacen.ObtenTabla(BaseDatos, tabla).Filas.LastOrDefault(Function(f) Valores.Iguales(Campo(f, clave), valor, "bigint"))
    End Function

    ' The resource of a client's company by its code (mrecursos), Nothing where none.
    Private Function RecursoDe(ByVal cliente As Object, ByVal empresa As Object, ByVal idRec As Object) As Dictionary(Of String, Object)
        Return Almacen.ObtenTabla(BaseDatos, "mrecursos").Filas.LastOrDefault(Function(x) Valores.Iguales(Campo(x, "Cliente"), cliente, "nvarchar") AndAlso
                                                                              Valores.Iguales(Campo(x, "Empresa"), empresa, "nvarchar") AndAlso Valores.Iguales(Campo(x, "IdRec"), idRec, "nvarchar"))
    End Function

    ' What a picker's box gives: the argument's value, Nothing where it is left empty or 0.
    Private Function Dados(ByVal args As List(Of Argumento)) As Func(Of String, Object)
        Return Function(n As String) As Object
                   Dim a = Arg(args, n)
                   Return If(a Is Nothing OrElse Valores.Vacio(n, a.Valor) OrElse EsCero(a.Valor), Nothing, a.Valor)
               End Function
    End Function

    ' Whether a line is of the resource code and holds the parts of name and classes a picker's boxes give.
    Private Function Elegida(ByVal f As Dictionary(Of String, Object), ByVal dado As Func(Of String, Object)) As Boolean
        If dado("IdRec") IsNot Nothing AndAlso Not Valores.Iguales(Campo(f, "IdRec"), dado("IdRec"), "nvarchar") Then Return False
        Return {"Nombre", "Clase", "NombreClase"}.All(Function(n) Contiene(Campo(f, n), dado(n)))
    End Function

    ' A factor or exchange rate: 1 where none is stored.
    Private Function FactorDe(ByVal v As Object) As Decimal
        Dim d As Decimal = ANumero(v)
        Return If(d = 0D, 1D, d)
    End Function

    ' What the documents (purchase documents of an order class, or sales documents, electronic ones
    ' too) hold of an order line of the table given, but the document line given: its quantity in base
    ' units (times each line's factor) and its amount in the documents' currency (each line's local
    ' amount by its document's rate); a credit note (operation R) gives back.
    Private Function Facturado(ByVal linea As Dictionary(Of String, Object), ByVal salvo As Object, Optional ByVal origen As String = "compocdetalle") As (Cantidad As Decimal, Valor As Decimal, Local As Decimal)
        Dim r As (Cantidad As Decimal, Valor As Decimal, Local As Decimal) = (0D, 0D, 0D)
        Dim tipos As Tabla = Almacen.ObtenTabla(BaseDatos, "Admin_TipoDoc")
        For Each de In Facturan(origen)
            For Each l In Almacen.ObtenTabla(BaseDatos, de.Lineas).Filas
                If Not Valores.Iguales(Campo(l, de.Enlace), Campo(linea, "IdODetalle"), "bigint") Then Continue For
                If salvo IsNot Nothing AndAlso Valores.Iguales(Campo(l, "IdDetalle"), salvo, "bigint") Then Continue For
                Dim doc = CabezaDe(de.Docs, de.Clave, Campo(l, de.Clave))
                If doc Is Nothing OrElse de.Clases IsNot Nothing AndAlso Not de.Clases.Any(Function(k) Valores.Iguales(Campo(doc, "ClaseDoc"), k, "nvarchar")) Then Continue For
                Dim tipo = tipos.Filas.FirstOrDefault(Function(x) Valores.Iguales(Campo(x, de.TipoEn), Campo(doc, de.Tipo), "nvarchar"))
                Dim signo As Decimal = If(tipo IsNot Nothing AndAlso Valores.Iguales(Campo(tipo, "Operacion"), "R", "nvarchar"), -1D, 1D)
                r.Cantidad += signo * ANumero(Campo(l, de.Cantidad)) * FactorDe(Campo(l, "Factor"))
                r.Valor += signo * ANumero(Campo(l, "SubTot")) / FactorDe(Campo(doc, de.Cambio))
                r.Local += signo * ANumero(Campo(l, "SubTot"))
            Next
        Next
        Return r
    End Function

    ' The work's order lines of the supplier (@IdPer; 0 any) with their order and resource, filtered
    ' by resource code, name, class and order number as the pickers offer them.
    Private Function LineasDeOrden(ByVal nombre As String, ByVal args As List(Of Argumento), ByVal pendientes As Boolean) As Conjunto
        Dim lineas As Tabla = Almacen.ObtenTabla(BaseDatos, "compocdetalle")
        Dim dado = Dados(args)
        Dim filas As New List(Of Dictionary(Of String, Object))
        For Each l In lineas.Filas
            Dim oc = CabezaDe("compoccabeza", "IdOCabeza", Campo(l, "IdOCabeza"))
            If oc Is Nothing Then Continue For
            For Each n In {"Cliente", "Empresa", "Obra", "IdPer", "NroOCObra"}
                If dado(n) IsNot Nothing AndAlso Not Valores.Iguales(Campo(oc, n), dado(n), If(n.StartsWith("Id") OrElse n.StartsWith("Nro"), "bigint", "nvarchar")) Then oc = Nothing : Exit For
            Next
            If oc Is Nothing Then Continue For
            If pendientes AndAlso (Valores.Iguales(Campo(l, "EstadoLinea"), "Terminado", "nvarchar") OrElse Valores.Iguales(Campo(oc, "EstadoOC"), "Terminado", "nvarchar")) Then Continue For
            Dim rec = RecursoDe(Campo(oc, "Cliente"), Campo(oc, "Empresa"), Campo(l, "IdRec"))
            Dim f = New Dictionary(Of String, Object)(l, StringComparer.OrdinalIgnoreCase)
            For Each n In {"NroOCObra", "FEmision", "Moneda", "Cambio", "FormaPago", "ModoOC", "IdPer", "Obra"}
                f(n) = Campo(oc, n)
            Next
            For Each n In {"Nombre", "Unidad", "Clase", "NombreClase", "ConStock", "BienServ"}
                If Campo(f, n) Is Nothing AndAlso rec IsNot Nothing Then f(n) = Campo(rec, n)
            Next
            If Not Elegida(f, dado) Then Continue For
            ' As a document of its order (FormGClasesDoc's Ver documento opens the order by IdCabeza).
            f("IdDetalle") = Campo(l, "IdODetalle") : f("IdCabeza") = Campo(l, "IdOCabeza") : f("TipoDoc") = "O.Compra"
            f("NroDoc") = Campo(oc, "NroOCObra") : f("FechaDoc") = Campo(oc, "FEmision")
            Dim hecho = Facturado(l, Nothing)
            f("CantSaldo") = ANumero(Campo(l, "Cantidad")) - hecho.Cantidad / FactorDe(Campo(l, "Factor"))
            f("ValSaldo") = ANumero(Campo(l, "SubTot")) - hecho.Valor
            filas.Add(f)
        Next
        Return Resultado(nombre, lineas, filas, Nothing)
    End Function

    ' The dashboard's rows (Dash Gestión Compras), in place of those it held: one per work and class of level 3 of
    ' the resources the company's order lines bought (the line's class, else its resource's), with the work, the
    ' class cut to levels 1, 2 and 3 and their names.
    Private Sub ClasesCompradas(ByVal dash As Dictionary(Of String, Object), ByVal detalle As Tabla, ByVal args As List(Of Argumento))
        Dim id As Object = Campo(dash, "IdAvance")
        detalle.AgregaColumna("IdAvance", "bigint")
        detalle.Filas.RemoveAll(Function(f) Valores.Iguales(Campo(f, "IdAvance"), id, "bigint"))
        Dim cliente As Object = Arg(args, "Cliente")?.Valor, empresa As Object = Arg(args, "Empresa")?.Valor
        For Each l In Almacen.ObtenTabla(BaseDatos, "compocdetalle").Filas
            Dim oc = CabezaDe("compoccabeza", "IdOCabeza", Campo(l, "IdOCabeza"))
            If oc Is Nothing OrElse Not Valores.Iguales(Campo(oc, "Cliente"), cliente, "nvarchar") OrElse Not Valores.Iguales(Campo(oc, "Empresa"), empresa, "nvarchar") Then Continue For
            Dim rec = RecursoDe(cliente, empresa, Campo(l, "IdRec"))
            Dim niveles = ClasesArriba(cliente, empresa, If(Campo(l, "Clase"), If(rec Is Nothing, Nothing, Campo(rec, "Clase"))), 3)
            If niveles.Count = 0 OrElse detalle.Filas.Any(Function(f) Valores.Iguales(Campo(f, "IdAvance"), id, "bigint") AndAlso
                Valores.Iguales(Campo(f, "obra"), Campo(oc, "Obra"), "nvarchar") AndAlso Valores.Iguales(Campo(f, "Clase3"), niveles(2)(0), "nvarchar")) Then Continue For
            Dim fila = detalle.NuevaFila()
            fila("IdAvance") = Valores.Convierte(id, "bigint")
            fila("obra") = Campo(oc, "Obra")
            For k As Integer = 1 To 3
                detalle.AgregaColumna("NombreClase" & k, "nvarchar")
                fila("clase" & k) = niveles(k - 1)(0)
                fila("NombreClase" & k) = niveles(k - 1)(1)
            Next
            detalle.Filas.Add(fila)
        Next
    End Sub

    ' TORVEREX_compdocdetalle_Verificar (ventadocdetalle_Verificar: a sales note's line): the order
    ' line's balances after the document line given.
    Private Function VerificaLinea(ByVal args As List(Of Argumento), ByVal origen As String) As Conjunto
        Dim c As New Conjunto With {.Comando = CmdSelect, .Columnas = New List(Of Columna)}
        For Each n In {"CantSaldo", "TotSaldo", "PrecSaldo", "PrecSaldo1"}
            c.Columnas.Add(New Columna With {.Nombre = n, .Tipo = "decimal"})
        Next
        Dim linea = LineaDeOrden(Arg(args, "idguia"), origen)
        If linea Is Nothing Then Return c
        Dim oc = CabezaDe(Facturan(origen)(0).Cabezas, "IdOCabeza", Campo(linea, "IdOCabeza"))
        Dim valor = Function(n As String) If(Arg(args, n) Is Nothing, 0D, ANumero(Arg(args, n).Valor))
        Dim hecho = Facturado(linea, If(Arg(args, "IdDetalle") Is Nothing, Nothing, Arg(args, "IdDetalle").Valor), origen)
        Dim factorLinea As Decimal = FactorDe(Campo(linea, "Factor"))
        Dim cambio As Decimal = FactorDe(If(oc Is Nothing, Nothing, Campo(oc, "Cambio")))
        Dim precioPesos As Decimal = If(Campo(linea, "PrecioPesos") Is Nothing, ANumero(Campo(linea, "Precio")) * cambio, ANumero(Campo(linea, "PrecioPesos")))
        c.Filas.Add(New Object() {
            ANumero(Campo(linea, "Cantidad")) - (hecho.Cantidad + valor("cantidad") * FactorDe(valor("factor"))) / factorLinea,
            ANumero(Campo(linea, "SubTot")) * cambio - hecho.Local - valor("subtot"),
            ANumero(Campo(linea, "Precio")) - valor("preciomoneda"),
            precioPesos - valor("precio")})
        Return c
    End Function

    ' rehace <Table>; <rule>: rebuilds the table, answers nothing more when no rule follows, and
    ' gives back the rule that follows. rehace <Table> <Lines> <Key>: Col = term...: every row of the table
    ' worked out from its lines as `suma` works out the rows it selects (what the orders took of each request line).
    Private Function Rehace(ByVal texto As String, ByVal args As List(Of Argumento), ByVal resp As Respuesta) As String
        Dim punto As Integer = texto.IndexOf(";"c)
        Dim tabla As String = If(punto < 0, texto.Substring(7), texto.Substring(7, punto - 7)).Trim()
        If String.Equals(tabla, "BodMovtosKardex", StringComparison.OrdinalIgnoreCase) Then RehaceKardex()
        If Facturan.ContainsKey(tabla) Then RehaceFacturado(tabla)
        If tabla.Contains(":"c) Then
            Dim w() As String = tabla.Substring(0, tabla.IndexOf(":"c)).Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
            Dim t As Tabla = Almacen.ObtenTabla(BaseDatos, w(0))
            SumaFilas(t, Almacen.ObtenTabla(BaseDatos, w(1)), w(2).Split(","c).Select(Function(k) (k & "=" & k).Split("="c)).ToList(), Asignaciones(tabla.Substring(tabla.IndexOf(":"c) + 1)), t.Filas.ToList())
        End If
        If String.Equals(tabla, "ComprasGestionDet", StringComparison.OrdinalIgnoreCase) Then RehacePlan(Almacen.ObtenTabla(BaseDatos, tabla), args)
        If String.Equals(tabla, "ComprasGestionCostosAvance", StringComparison.OrdinalIgnoreCase) Then RehaceCostos(Almacen.ObtenTabla(BaseDatos, tabla), args)
        Dim resto As String = If(punto < 0, "", texto.Substring(punto + 1).Trim())
        If resto = "" Then resp.Conjuntos.Add(New Conjunto With {.Comando = CmdExec})
        Return resto
    End Function

    ' A purchase plan's lines (Gestión de Compras: @IdAvance, of its work's budget of @TipoPto, Original the work's
    ' IdPpto, else its IdPptoTrabajo): one per resource of the budget's analysis, with PptoCant, what the budget's
    ' lines take of it (each item line's quantity by its area's and by the item's analysis quantity), PptoValor that
    ' by the analysis price and PptoPrecio their quotient; CompradoCant and CompradoValor, what the work's order
    ' lines bought of it (quantity by factor, SubTot), and CompradoPrecio; its name, unit, kind and classes (levels
    ' 1 to 3 and the name of its class). The quantity and price to buy that _GrabaPorCompar saved stay (0 on a new
    ' line), PorComprarValor is their product, Proyectado CompradoValor plus it and Diferencia PptoValor less that,
    ' as Grabar_PorComprar works them out; a resource no longer in the budget leaves the plan.
    Private Sub RehacePlan(ByVal t As Tabla, ByVal args As List(Of Argumento))
        Dim id As Argumento = Arg(args, "IdAvance"), tipo As String = Convert.ToString(Arg(args, "TipoPto")?.Valor).Trim()
        Dim plan = If(id Is Nothing, Nothing, CabezaDe("obraavance", "IdAvance", id.Valor))
        If plan Is Nothing Then Return
        Dim cliente As Object = Campo(plan, "Cliente"), empresa As Object = Campo(plan, "Empresa"), obra As Object = Campo(plan, "Obra")
        Dim deLaObra = Function(f As Dictionary(Of String, Object)) Valores.Iguales(Campo(f, "Cliente"), cliente, "nvarchar") AndAlso
                           Valores.Iguales(Campo(f, "Empresa"), empresa, "nvarchar") AndAlso Valores.Iguales(Campo(f, "Obra"), obra, "nvarchar")
        Dim o = Almacen.ObtenTabla(BaseDatos, "mobras").Filas.LastOrDefault(deLaObra)
        Dim ppto As Object = If(o Is Nothing, Nothing, Campo(o, If(String.Equals(tipo, "Original", StringComparison.OrdinalIgnoreCase), "IdPpto", "IdPptoTrabajo")))
        Dim delPpto = Function(f As Dictionary(Of String, Object)) ppto IsNot Nothing AndAlso Not EsCero(ppto) AndAlso Valores.Iguales(Campo(f, "IdPpto"), ppto, "bigint")
        Dim areas = Almacen.ObtenTabla(BaseDatos, "obrapresuparea").Filas.Where(delPpto).ToList()
        Dim lineas = Almacen.ObtenTabla(BaseDatos, "obrapresupdet").Filas.Where(delPpto).ToList()
        Dim recursos As New Dictionary(Of String, (Fila As Dictionary(Of String, Object), Cant As Decimal, Valor As Decimal))(StringComparer.OrdinalIgnoreCase)
        For Each a In Almacen.ObtenTabla(BaseDatos, "obrapresupanalisis").Filas.Where(delPpto)
            Dim veces As Decimal = lineas.Where(Function(l) Valores.Iguales(Campo(l, "partida"), Campo(a, "Partida"), "nvarchar")).
                Sum(Function(l) ANumero(Campo(l, "cantidad")) * FactorDe(areas.Where(Function(x) Valores.Iguales(Campo(x, "CodigoArea"), Campo(l, "codigoarea"), "nvarchar")).Select(Function(x) Campo(x, "Cantidad")).LastOrDefault()))
            Dim idRec As String = Convert.ToString(Campo(a, "IdRec")).Trim(), cant As Decimal = ANumero(Campo(a, "Cantidad")) * veces
            Dim ya As (Fila As Dictionary(Of String, Object), Cant As Decimal, Valor As Decimal) = Nothing
            If Not recursos.TryGetValue(idRec, ya) Then ya = (a, 0D, 0D)
            recursos(idRec) = (ya.Fila, ya.Cant + cant, ya.Valor + cant * ANumero(Campo(a, "PUnitario")))
        Next
        Dim compradas = Almacen.ObtenTabla(BaseDatos, "compocdetalle").Filas.Where(Function(l)
                                                                                       Dim oc = CabezaDe("compoccabeza", "IdOCabeza", Campo(l, "IdOCabeza"))
                                                                                       Return oc IsNot Nothing AndAlso deLaObra(oc)
                                                                                   End Function).ToList()
        Dim delPlan = Function(f As Dictionary(Of String, Object)) Valores.Iguales(Campo(f, "IdAvance"), id.Valor, "bigint") AndAlso Valores.Iguales(Campo(f, "TipoPto"), tipo, "nvarchar")
        t.AgregaColumna("TipoPto", "nvarchar")
        t.Filas.RemoveAll(Function(f) delPlan(f) AndAlso Not recursos.ContainsKey(Convert.ToString(Campo(f, "IdRec")).Trim()))
        For Each r In recursos
            Dim f = t.Filas.FirstOrDefault(Function(x) delPlan(x) AndAlso Valores.Iguales(Campo(x, "IdRec"), r.Key, "nvarchar"))
            If f Is Nothing Then
                f = t.NuevaFila()
                f("IdAvanceDet") = Valores.Convierte(t.SiguienteNumero("IdAvanceDet"), t.TipoDe("IdAvanceDet"))
                f("IdAvance") = Valores.Convierte(id.Valor, t.TipoDe("IdAvance"))
                f("TipoPto") = tipo
                f("IdRec") = r.Key
                t.Filas.Add(f)
            End If
            Dim rec = RecursoDe(cliente, empresa, r.Key)
            Dim dato = Function(n As String) If(If(rec Is Nothing, Nothing, Campo(rec, n)), Campo(r.Value.Fila, n))
            Dim suyas = compradas.Where(Function(l) Valores.Iguales(Campo(l, "IdRec"), r.Key, "nvarchar")).ToList()
            Dim cant As Decimal = suyas.Sum(Function(l) ANumero(Campo(l, "Cantidad")) * FactorDe(Campo(l, "Factor"))), valor As Decimal = suyas.Sum(Function(l) ANumero(Campo(l, "SubTot")))
            Dim clases = ClasesArriba(cliente, empresa, dato("Clase"), 3)
            Dim porComprar As Decimal = ANumero(Campo(f, "PorComprarCant")) * ANumero(Campo(f, "PorComprarPrecio"))
            Dim columnas As New Dictionary(Of String, Object) From {
                {"Nombre", dato("Nombre")}, {"Unidad", dato("Unidad")}, {"TipoCosto", dato("TipoCosto")}, {"ConStock", dato("ConStock")},
                {"PptoCant", r.Value.Cant}, {"PptoPrecio", If(r.Value.Cant = 0D, 0D, r.Value.Valor / r.Value.Cant)}, {"PptoValor", r.Value.Valor},
                {"CompradoCant", cant}, {"CompradoPrecio", If(cant = 0D, 0D, valor / cant)}, {"CompradoValor", valor},
                {"PorComprarCant", ANumero(Campo(f, "PorComprarCant"))}, {"PorComprarPrecio", ANumero(Campo(f, "PorComprarPrecio"))}, {"PorComprarValor", porComprar},
                {"Proyectado", valor + porComprar}, {"Diferencia", r.Value.Valor - valor - porComprar},
                {"Clase1", If(clases.Count = 3, clases(0)(0), Nothing)}, {"Clase2", If(clases.Count = 3, clases(1)(0), Nothing)}, {"Clase3", If(clases.Count = 3, clases(2)(0), Nothing)},
                {"NombreClase", If(If(clases.Count = 3, clases(2)(1), Nothing), dato("NombreClase"))}}
            For Each v In columnas
                f(v.Key) = Valores.Convierte(v.Value, t.TipoDe(v.Key))
            Next
        Next
    End Sub

    ' A cost plan's breakdown (Gestión de Costos > Por Gastar, FormEComprasGestionDetCos: @IdAvance), made with the plan's
    ' lines as RehacePlan left them: for each line, a row per line of its budget (of its TipoPto) whose item's analysis
    ' holds its resource, with the area's, the line's and the analysis line's codes, names, units and quantities, TotRec
    ' (the analysis quantity by its price), CantTotPpto (area by line by analysis quantity), PrecTotPpto and ValTotPpto.
    ' What Por Gastar saved stays (0 on a new row) and TotalPorGastar is its product; of the quantity done the manual
    ' advance saved by area (CantEjecArea) or else by item, the other is worked out by the line's quantity, and EjecPorc
    ' (of the area), CantPpto and ValPpto (of the resource) from them, as FormEAvancePptoA works them out. A row whose line
    ' or budget line is gone leaves the plan.
    Private Sub RehaceCostos(ByVal t As Tabla, ByVal args As List(Of Argumento))
        Dim id As Argumento = Arg(args, "IdAvance")
        Dim plan = If(id Is Nothing, Nothing, CabezaDe("obraavance", "IdAvance", id.Valor))
        If plan Is Nothing Then Return
        Dim o = Almacen.ObtenTabla(BaseDatos, "mobras").Filas.LastOrDefault(Function(f) {"Cliente", "Empresa", "Obra"}.All(Function(n) Valores.Iguales(Campo(f, n), Campo(plan, n), "nvarchar")))
        Dim hechas As New List(Of Dictionary(Of String, Object))
        For Each pl In Almacen.ObtenTabla(BaseDatos, "ComprasGestionDet").Filas.Where(Function(f) Valores.Iguales(Campo(f, "IdAvance"), id.Valor, "bigint")).ToList()
            Dim ppto As Object = If(o Is Nothing, Nothing, Campo(o, If(String.Equals(Convert.ToString(Campo(pl, "TipoPto")), "Original", StringComparison.OrdinalIgnoreCase), "IdPpto", "IdPptoTrabajo")))
            Dim delPpto = Function(f As Dictionary(Of String, Object)) ppto IsNot Nothing AndAlso Not EsCero(ppto) AndAlso Valores.Iguales(Campo(f, "IdPpto"), ppto, "bigint")
            For Each a In Almacen.ObtenTabla(BaseDatos, "obrapresupanalisis").Filas.Where(Function(f) delPpto(f) AndAlso Valores.Iguales(Campo(f, "IdRec"), Campo(pl, "IdRec"), "nvarchar")).ToList()
                For Each l In Almacen.ObtenTabla(BaseDatos, "obrapresupdet").Filas.Where(Function(f) delPpto(f) AndAlso Valores.Iguales(Campo(f, "partida"), Campo(a, "Partida"), "nvarchar")).ToList()
                    Dim area = Almacen.ObtenTabla(BaseDatos, "obrapresuparea").Filas.LastOrDefault(Function(f) delPpto(f) AndAlso Valores.Iguales(Campo(f, "CodigoArea"), Campo(l, "codigoarea"), "nvarchar"))
                    Dim c = t.Filas.FirstOrDefault(Function(x) {"IdAvanceDet", "IdDet", "IdAnalisis"}.All(Function(n) Valores.Iguales(Campo(x, n), Campo(If(n = "IdAvanceDet", pl, If(n = "IdDet", l, a)), n), "bigint")))
                    If c Is Nothing Then
                        c = t.NuevaFila()
                        c("IdAvanceRec") = Valores.Convierte(t.SiguienteNumero("IdAvanceRec"), t.TipoDe("IdAvanceRec"))
                        t.Filas.Add(c)
                    End If
                    hechas.Add(c)
                    Dim rec = RecursoDe(Campo(plan, "Cliente"), Campo(plan, "Empresa"), Campo(pl, "IdRec"))
                    Dim cantArea As Decimal = FactorDe(If(area Is Nothing, Nothing, Campo(area, "Cantidad"))), cantPartida As Decimal = ANumero(Campo(l, "cantidad"))
                    Dim cantRec As Decimal = ANumero(Campo(a, "Cantidad")), precio As Decimal = ANumero(Campo(a, "PUnitario"))
                    Dim porPartida As Boolean = ANumero(Campo(c, "CantEjecArea")) = 0D
                    Dim ejecPartida As Decimal = If(porPartida, ANumero(Campo(c, "CantEjecPartida")), ANumero(Campo(c, "CantEjecArea")) * cantPartida)
                    Dim ejecArea As Decimal = If(porPartida, If(cantPartida = 0D, 0D, ejecPartida / cantPartida), ANumero(Campo(c, "CantEjecArea")))
                    Dim columnas As New Dictionary(Of String, Object) From {
                        {"IdAvance", id.Valor}, {"IdAvanceDet", Campo(pl, "IdAvanceDet")}, {"IdDet", Campo(l, "IdDet")}, {"IdAnalisis", Campo(a, "IdAnalisis")},
                        {"IdRec", Campo(pl, "IdRec")}, {"NombreRec", If(If(rec Is Nothing, Nothing, Campo(rec, "Nombre")), Campo(a, "Nombre"))}, {"UnidadRec", Campo(pl, "Unidad")},
                        {"TipoCosto", Campo(pl, "TipoCosto")}, {"ComentarioRec", Campo(a, "Comentario")}}
                    For Each v In columnas.Concat(ColumnasPpto(area, l, a, cantArea)).Concat(New Dictionary(Of String, Object) From {
                        {"CantPorGastar", ANumero(Campo(c, "CantPorGastar"))}, {"PunitPorGastar", ANumero(Campo(c, "PunitPorGastar"))},
                        {"TotalPorGastar", ANumero(Campo(c, "CantPorGastar")) * ANumero(Campo(c, "PunitPorGastar"))},
                        {"CantEjecArea", ejecArea}, {"CantEjecPartida", ejecPartida}, {"EjecPorc", ejecArea * 100D / cantArea},
                        {"CantPpto", ejecPartida * cantRec}, {"ValPpto", ejecPartida * cantRec * precio}})
                        t.AgregaColumna(v.Key, "nvarchar")
                        c(v.Key) = Valores.Convierte(v.Value, t.TipoDe(v.Key))
                    Next
                Next
            Next
        Next
        t.Filas.RemoveAll(Function(f) Valores.Iguales(Campo(f, "IdAvance"), id.Valor, "bigint") AndAlso Not hechas.Contains(f))
    End Sub

    ' Each order line's CantCompra and TotalCompra, what the documents hold of it, and what is left:
    ' CantSaldo, and Saldo (ValSaldo) of its amount.
    Private Sub RehaceFacturado(ByVal origen As String)
        Dim t As Tabla = Almacen.ObtenTabla(BaseDatos, origen)
        For Each n In {"CantCompra", "TotalCompra", "Saldo", "CantSaldo", "ValSaldo"}
            t.AgregaColumna(n, "money")
        Next
        For Each l In t.Filas
            Dim hecho = Facturado(l, Nothing, origen)
            Dim cantidad As Decimal = hecho.Cantidad / FactorDe(Campo(l, "Factor"))
            l("CantCompra") = cantidad
            l("TotalCompra") = hecho.Valor
            l("CantSaldo") = ANumero(Campo(l, "Cantidad")) - cantidad
            l("Saldo") = ANumero(Campo(l, "SubTot")) - hecho.Valor
            l("ValSaldo") = l("Saldo")
        Next
    End Sub

    ' A line's amount: its column's, else its quantity by its price.
    Private Function Monto(ByVal l As Dictionary(Of String, Object), ByVal col As String) As Decimal
        Return If(Campo(l, col) Is Nothing, ANumero(Campo(l, "Cantidad")) * ANumero(Campo(l, "Precio")), ANumero(Campo(l, col)))
    End Function

    ' BodMovtosKardex from the store movements: the lines of bodsalidadetalle by their type (those
    ' of TiposQueEntran enter, the others leave), the full-item and several-location exits, and
    ' the purchase documents' lines kept in stock in a store (a credit note leaves). Each row has
    ' the document (Tipo, Numero, IdDocto, FEmision), the person, the resource and what it moved
    ' (Entra, Sale) and its line's amount (EntraTotal, SaleTotal); Cantidad is the store's balance
    ' of the resource after it.
    Private Sub RehaceKardex()
        Dim k As Tabla = Almacen.ObtenTabla(BaseDatos, "BodMovtosKardex")
        Dim personas As Tabla = Almacen.ObtenTabla(BaseDatos, "mpersonas")
        Dim tipos As Tabla = Almacen.ObtenTabla(BaseDatos, "Admin_TipoDoc")
        Dim nuevas As New List(Of Dictionary(Of String, Object))
        Dim agrega = Sub(cab As Dictionary(Of String, Object), l As Dictionary(Of String, Object), tipo As Object, numero As Object, id As Object, fecha As Object, persona As Object, cantidad As Decimal, monto As Decimal, entra As Boolean)
                         Dim f = k.NuevaFila()
                         For Each n In {"Cliente", "Empresa", "Obra", "Bodega", "IdRec"}
                             f(n) = If(Campo(l, n), Campo(cab, n))
                         Next
                         If f("Bodega") Is Nothing OrElse f("IdRec") Is Nothing Then Return
                         Dim rec = RecursoDe(f("Cliente"), f("Empresa"), f("IdRec"))
                         f("NombreRec") = If(If(rec Is Nothing, Nothing, Campo(rec, "Nombre")), If(Campo(l, "Nombre"), Campo(cab, "Nombre")))
                         f("Unidad") = If(If(rec Is Nothing, Nothing, Campo(rec, "Unidad")), Campo(l, "Unidad"))
                         f("Tipo") = tipo
                         f("Numero") = numero
                         f("IdDocto") = id
                         f("FEmision") = fecha
                         f("NombrePer") = persona
                         f("Entra") = If(entra, cantidad, 0D)
                         f("Sale") = If(entra, 0D, cantidad)
                         f("EntraTotal") = If(entra, monto, 0D)
                         f("SaleTotal") = If(entra, 0D, monto)
                         nuevas.Add(f)
                     End Sub
        ' The person a document names (who receives an exit, the supplier of a purchase): its name, else
        ' the name of the person its Id column holds.
        Dim nombreDe = Function(cab As Dictionary(Of String, Object), nombre As String, col As String) As Object
                           If Campo(cab, nombre) IsNot Nothing Then Return Campo(cab, nombre)
                           Dim p = personas.Filas.LastOrDefault(Function(x) Valores.Iguales(Campo(x, "IdPer"), Campo(cab, col), "bigint"))
                           Return If(p Is Nothing, Nothing, Campo(p, "Nombre"))
                       End Function
        For Each par In {New String() {"bodsalidacabeza", "bodsalidadetalle", ""}, New String() {"bodsalidapcompcabeza", "bodsalidapcompdetalle", "Sal.P.Completa"},
                         New String() {"bodsalidavubiccabeza", "bodsalidavubicdetalle", "Sal.V.Ubicaciones"}}
            For Each l In Almacen.ObtenTabla(BaseDatos, par(1)).Filas
                Dim cab = CabezaDe(par(0), "IdBCabeza", Campo(l, "IdBCabeza"))
                If cab Is Nothing Then Continue For
                Dim tipo As Object = If(par(2) <> "", par(2), If(Campo(cab, "TipoBod"), Campo(l, "TipoBod")))
                Dim entra As Boolean = TiposQueEntran.Any(Function(x) Valores.Iguales(tipo, x, "nvarchar"))
                agrega(cab, l, tipo, Campo(cab, "NroBodObra"), Campo(cab, "IdBCabeza"), Campo(cab, "FEmision"), nombreDe(cab, "Recibe", "IdRecibe"), ANumero(Campo(l, "Cantidad")), Monto(l, "Total"), entra)
            Next
        Next
        For Each l In Almacen.ObtenTabla(BaseDatos, "compdocdetalle").Filas
            If Not Valores.Iguales(Campo(l, "ConStock"), "Si", "nvarchar") Then Continue For
            Dim doc = CabezaDe("compdoccabeza", "IdCabeza", Campo(l, "IdCabeza"))
            If doc Is Nothing Then Continue For
            Dim tipo = tipos.Filas.FirstOrDefault(Function(x) Valores.Iguales(Campo(x, "TipoDoc"), Campo(doc, "TipoDoc"), "nvarchar"))
            Dim sale As Boolean = tipo IsNot Nothing AndAlso Valores.Iguales(Campo(tipo, "Operacion"), "R", "nvarchar")
            Dim sinObra = New Dictionary(Of String, Object)(l, StringComparer.OrdinalIgnoreCase)
            sinObra.Remove("Obra")
            agrega(doc, sinObra, Campo(doc, "TipoDoc"), Campo(doc, "NroDoc"), Campo(doc, "IdCabeza"), If(Campo(doc, "FechaDoc"), Campo(doc, "FEmision")), nombreDe(doc, "Nombre", "IdPer"),
                   ANumero(Campo(l, "Cantidad")) * FactorDe(Campo(l, "Factor")), Monto(l, "SubTot"), Not sale)
        Next
        ' In date order (undated last), each store's balance of the resource after each movement.
        Dim orden = nuevas.Select(Function(f, i) New With {f, i}).OrderBy(Function(x) If(Valores.Convierte(x.f("FEmision"), "datetime"), DateTime.MaxValue)).ThenBy(Function(x) x.i).Select(Function(x) x.f).ToList()
        Dim saldos As New Dictionary(Of String, Decimal)
        For Each f In orden
            Dim clave As String = String.Join(ChrW(1), {"Cliente", "Empresa", "Obra", "Bodega", "IdRec"}.Select(Function(n) Convert.ToString(f(n), CultureInfo.InvariantCulture).Trim().ToUpperInvariant()))
            Dim s As Decimal = 0D
            saldos.TryGetValue(clave, s)
            s += CDec(f("Entra")) - CDec(f("Sale"))
            saldos(clave) = s
            f("Cantidad") = s
            For Each n In f.Keys
                k.AgregaColumna(n, Valores.TipoDeValor(f(n)))
            Next
        Next
        k.Filas.Clear()
        For Each f In orden
            k.Filas.Add(f.Keys.ToDictionary(Function(n) n, Function(n) Valores.Convierte(f(n), k.TipoDe(n)), StringComparer.OrdinalIgnoreCase))
        Next
    End Sub

    ' TORVEREX_maqconsumocab_Chequea @IdMaq, @IdMConsumoCab, @Cantidad: what the machine's tariffs
    ' leave (their quantity less their consumption, as maqcontratotarifas_Sumar) after its other
    ' consumptions and this one.
    Private Function SaldoMaquina(ByVal args As List(Of Argumento)) As Conjunto
        Dim c As New Conjunto With {.Comando = CmdSelect, .Columnas = New List(Of Columna) From {New Columna With {.Nombre = "Saldo", .Tipo = "decimal"}}}
        Dim maq = Arg(args, "IdMaq"), propio = Arg(args, "IdMConsumoCab"), cantidad = Arg(args, "Cantidad")
        If maq Is Nothing OrElse Valores.Vacio("Id", maq.Valor) Then Return c
        Dim deLaMaquina = Function(f As Dictionary(Of String, Object)) Valores.Iguales(Campo(f, "IdMaq"), maq.Valor, "bigint")
        Dim tarifas = Almacen.ObtenTabla(BaseDatos, "maqcontratotarifas").Filas.Where(deLaMaquina).ToList()
        ' This one aside.
        Dim consumos = ConsumosDe(maq).
            Where(Function(f) propio Is Nothing OrElse Valores.Vacio("Id", propio.Valor) OrElse Not Valores.Iguales(Campo(f, "IdMConsumoCab"), propio.Valor, "bigint"))
        c.Filas.Add(New Object() {tarifas.Sum(Function(f) ANumero(Campo(f, "CantidadOC")) - ANumero(Campo(f, "CantConsumo"))) -
                                  consumos.Sum(Function(f) ANumero(Campo(f, "Cantidad"))) - If(cantidad Is Nothing, 0D, ANumero(cantidad.Valor))})
        Return c
    End Function

    ' The consumptions of the machine an argument names, one row a consumption (its last save).
    Private Function ConsumosDe(ByVal maq As Argumento) As List(Of Dictionary(Of String, Object))
        If maq Is Nothing OrElse Valores.Vacio("Id", maq.Valor) Then Return New List(Of Dictionary(Of String, Object))
        Return Almacen.ObtenTabla(BaseDatos, "MaqConsumocab").Filas.Where(Function(f) Valores.Iguales(Campo(f, "IdMaq"), maq.Valor, "bigint")).
            GroupBy(Function(f) Convert.ToString(Campo(f, "IdMConsumoCab"), CultureInfo.InvariantCulture)).Select(Function(g) g.Last()).ToList()
    End Function

    ' The date of a value (a row's column or an argument's), Nothing where there is none.
    Private Function DiaDe(ByVal v As Object) As Date?
        Dim d As Object = Valores.Convierte(v, "datetime")
        Return If(d Is Nothing, CType(Nothing, Date?), CDate(d).Date)
    End Function

    ' TORVEREX_MaqConsumoCab_Calcula @IdMaq, @Desde, @Hasta, @IdMLiq: what the liquidation pays, from the
    ' machine's consumptions of those dates that are free or already its own, which then are its own.
    Private Function LiquidaMaquina(ByVal args As List(Of Argumento)) As Conjunto
        Dim c As New Conjunto With {.Comando = CmdSelect, .Columnas = New List(Of Columna)}
        For Each n In {"Cantidad", "PUnitarios", "minimo", "CanHorometro"}
            c.Columnas.Add(New Columna With {.Nombre = n, .Tipo = "decimal"})
        Next
        Dim valor = Function(n As String) If(Arg(args, n) Is Nothing, Nothing, Arg(args, n).Valor)
        Dim desde = DiaDe(valor("Desde")), hasta = DiaDe(valor("Hasta")), liq As Object = valor("IdMLiq")
        Dim propia = Function(f As Dictionary(Of String, Object)) Not Valores.Vacio("Id", liq) AndAlso Valores.Iguales(Campo(f, "IdMLiq"), liq, "bigint")
        Dim consumos = ConsumosDe(Arg(args, "IdMaq"))
        ' Free: held by no liquidation, or by one deleted since.
        Dim liquidaciones = Almacen.ObtenTabla(BaseDatos, "MaqLiquidacion").Filas
        Dim libre = Function(f As Dictionary(Of String, Object)) Valores.Vacio("Id", Campo(f, "IdMLiq")) OrElse Not liquidaciones.Any(Function(x) Valores.Iguales(Campo(x, "IdMLiq"), Campo(f, "IdMLiq"), "bigint"))
        Dim elegidos = consumos.Where(Function(f)
                                          Dim dia = DiaDe(Campo(f, "Fecha"))
                                          Return (libre(f) OrElse propia(f)) AndAlso dia.HasValue AndAlso
                                              (Not desde.HasValue OrElse dia.Value >= desde.Value) AndAlso (Not hasta.HasValue OrElse dia.Value <= hasta.Value)
                                      End Function).ToList()
        If Not Valores.Vacio("Id", liq) Then
            Dim t As Tabla = Almacen.ObtenTabla(BaseDatos, "MaqConsumocab")
            For Each f In consumos
                If propia(f) OrElse elegidos.Contains(f) Then f("IdMLiq") = Valores.Convierte(If(elegidos.Contains(f), liq, 0), t.TipoDe("IdMLiq"))
            Next
        End If
        Dim cantidad As Decimal = elegidos.Sum(Function(f) ANumero(Campo(f, "Cantidad")))
        Dim monto As Decimal = elegidos.Sum(Function(f) ANumero(Campo(f, "Cantidad")) * ANumero(Campo(f, "PUnitarios")))
        c.Filas.Add(New Object() {cantidad, If(cantidad = 0D, 0D, monto / cantidad), elegidos.Sum(Function(f) ANumero(Campo(f, "Minimo"))),
                                  elegidos.Sum(Function(f) ANumero(Campo(f, "NSale")) - ANumero(Campo(f, "NEntra")))})
        Return c
    End Function

    ' TORVEREX_maqconsumocab_Nuevo @IdMaq, @Fecha: the next logbook number of the machine and the reading
    ' its last consumption up to that date left on the hour meter.
    Private Function Horometro(ByVal args As List(Of Argumento)) As Conjunto
        Dim c As New Conjunto With {.Comando = CmdSelect, .Columnas = New List(Of Columna) From {
            New Columna With {.Nombre = "NBitacora", .Tipo = "decimal"}, New Columna With {.Nombre = "NEntra", .Tipo = "decimal"}}}
        Dim consumos = ConsumosDe(Arg(args, "IdMaq"))
        Dim fecha = DiaDe(If(Arg(args, "Fecha") Is Nothing, Nothing, Arg(args, "Fecha").Valor))
        Dim ultimo = consumos.Where(Function(f) DiaDe(Campo(f, "Fecha")).HasValue AndAlso (Not fecha.HasValue OrElse DiaDe(Campo(f, "Fecha")).Value <= fecha.Value)).
            OrderBy(Function(f) DiaDe(Campo(f, "Fecha")).Value).ThenBy(Function(f) ANumero(Campo(f, "NBitacora"))).ThenBy(Function(f) ANumero(Campo(f, "IdMConsumoCab"))).LastOrDefault()
        c.Filas.Add(New Object() {If(consumos.Count = 0, 0D, consumos.Max(Function(f) ANumero(Campo(f, "NBitacora")))) + 1D,
                                  If(ultimo Is Nothing, 0D, ANumero(Campo(ultimo, "NSale")))})
        Return c
    End Function

    ' TORVEREX_Documentos_ListaPrecioRecurso @Cliente, @Empresa, @Obra, @IdRec: the price of what came into
    ' the work's stores of the resource, the purchase document lines kept in stock (as the Kardex takes them),
    ' in pesos a base unit: their amount over their quantity (by each line's factor), or the last one's
    ' (by the document's date) where the company's TipoPrecioBodega is Ultima Compra.
    Private Function PrecioEnObra(ByVal args As List(Of Argumento)) As Conjunto
        Dim c As New Conjunto With {.Comando = CmdSelect, .Columnas = New List(Of Columna) From {New Columna With {.Nombre = "Precio", .Tipo = "decimal"}}}
        Dim valor = Function(n As String) If(Arg(args, n) Is Nothing, Nothing, Arg(args, n).Valor)
        Dim entradas = Compras(valor("Cliente"), valor("Empresa"), valor("Obra"), valor("IdRec"), True)
        Dim opcion = Almacen.ObtenTabla(BaseDatos, "opciones").Filas.LastOrDefault(Function(o) Valores.Iguales(Campo(o, "Cliente"), valor("Cliente"), "nvarchar") AndAlso Valores.Iguales(Campo(o, "Empresa"), valor("Empresa"), "nvarchar"))
        If Valores.Iguales(If(opcion Is Nothing, Nothing, Campo(opcion, "TipoPrecioBodega")), "Ultima Compra", "nvarchar") Then entradas = UltimaDe(entradas)
        Dim total As Decimal = entradas.Sum(Function(x) x.Cantidad)
        If total > 0D Then c.Filas.Add(New Object() {entradas.Sum(Function(x) x.Monto) / total})
        Return c
    End Function

    ' The purchase document lines of the resource of a client's company (of the work, where one is given; kept in stock in a
    ' store, enBodega), each by its document's date with its quantity in base units and its amount, a credit note's negative.
    Private Function Compras(ByVal cliente As Object, ByVal empresa As Object, ByVal obra As Object, ByVal idRec As Object, ByVal enBodega As Boolean) As List(Of (Fecha As Date, Cantidad As Decimal, Monto As Decimal))
        Dim tipos As Tabla = Almacen.ObtenTabla(BaseDatos, "Admin_TipoDoc")
        Dim entradas As New List(Of (Fecha As Date, Cantidad As Decimal, Monto As Decimal))
        For Each l In Almacen.ObtenTabla(BaseDatos, "compdocdetalle").Filas
            If enBodega AndAlso (Not Valores.Iguales(Campo(l, "ConStock"), "Si", "nvarchar") OrElse Valores.Vacio("Bodega", Campo(l, "Bodega"))) OrElse
               Valores.Vacio("IdRec", idRec) OrElse Not Valores.Iguales(Campo(l, "IdRec"), idRec, "nvarchar") Then Continue For
            Dim doc = CabezaDe("compdoccabeza", "IdCabeza", Campo(l, "IdCabeza"))
            If doc Is Nothing OrElse Not Valores.Iguales(Campo(doc, "Cliente"), cliente, "nvarchar") OrElse Not Valores.Iguales(Campo(doc, "Empresa"), empresa, "nvarchar") OrElse
               obra IsNot Nothing AndAlso Not Valores.Iguales(Campo(doc, "Obra"), obra, "nvarchar") Then Continue For
            Dim tipo = tipos.Filas.FirstOrDefault(Function(x) Valores.Iguales(Campo(x, "TipoDoc"), Campo(doc, "TipoDoc"), "nvarchar"))
            Dim signo As Decimal = If(tipo IsNot Nothing AndAlso Valores.Iguales(Campo(tipo, "Operacion"), "R", "nvarchar"), -1D, 1D)
            Dim cantidad As Decimal = ANumero(Campo(l, "Cantidad"))
            Dim monto As Decimal = If(Campo(l, "SubTot") Is Nothing, cantidad * ANumero(Campo(l, "Precio")), ANumero(Campo(l, "SubTot")))
            entradas.Add((If(DiaDe(If(Campo(doc, "FechaDoc"), Campo(doc, "FEmision"))), Date.MinValue), signo * cantidad * FactorDe(Campo(l, "Factor")), signo * monto))
        Next
        Return entradas
    End Function

    ' The last purchase of those lines (Ultima Compra): the latest by date, a credit note left out; OrderBy keeps the saved
    ' order of lines of the same date.
    Private Function UltimaDe(ByVal entradas As List(Of (Fecha As Date, Cantidad As Decimal, Monto As Decimal))) As List(Of (Fecha As Date, Cantidad As Decimal, Monto As Decimal))
        Return entradas.Where(Function(x) x.Cantidad > 0D).OrderBy(Function(x) x.Fecha).Reverse().Take(1).ToList()
    End Function

    ' TORVEREX_bodsalidacabeza_GrabarDetalle @cliente, @empresa, @IdBCabeza, @obra, @codigoarea, @partida, @iddet, @grupoubic,
    ' @ubicacion, @bodega, @incluircstock, @Resp OUTPUT: FormEBodSalidaPComp builds a new exit's lines so, then lists them
    ' (bodsalidapcompdetalle_buscar) and sums them. "Solo trae recursos previamente aprobados en inicio de partida": the
    ' analysis lines approved on FormEInicioPartida. With @incluircstock No (StockNegativo No Permitir, or Avisar answered
    ' No) a line gives no more than the store holds of its resource, less what the exit's lines before it took; the rest
    ' stays in its Saldo.
    Private Function LineasPartidaCompleta(ByVal lineas As Tabla, ByVal args As List(Of Argumento), Optional ByVal recurso As String = Nothing) As List(Of Dictionary(Of String, Object))
        Dim valor = Function(n As String) If(Arg(args, n) Is Nothing, Nothing, Arg(args, n).Valor)
        Dim hechas As New List(Of Dictionary(Of String, Object))
        Dim resp = Arg(args, "Resp")
        If resp IsNot Nothing AndAlso resp.Par IsNot Nothing Then resp.Par.Valor = ""
        Dim id As Object = valor("IdBCabeza")
        Dim linea = CabezaDe("obrapresupdet", "IdDet", valor("iddet"))
        If Valores.Vacio("IdBCabeza", id) OrElse linea Is Nothing Then Return hechas
        Dim iguales = Function(f As Dictionary(Of String, Object), cols() As String) cols.All(Function(n) Valores.Iguales(Campo(f, n), valor(n), "nvarchar"))
        Dim delRecurso = Function(f As Dictionary(Of String, Object)) recurso Is Nothing OrElse Valores.Iguales(Campo(f, "IdRec"), recurso, "nvarchar")
        lineas.Filas.RemoveAll(Function(l) Valores.Iguales(Campo(l, "IdBCabeza"), id, "bigint") AndAlso delRecurso(l))
        ' The lines of the work's other full-item exits of the same budget line.
        Dim otras = Almacen.ObtenTabla(BaseDatos, "bodsalidapcompcabeza").Filas.Where(Function(c) iguales(c, {"Cliente", "Empresa", "Obra"}) AndAlso
            Valores.Iguales(Campo(c, "IdDet"), valor("iddet"), "bigint") AndAlso Not Valores.Iguales(Campo(c, "IdBCabeza"), id, "bigint")).Select(Function(c) Campo(c, "IdBCabeza")).ToList()
        Dim dadas = lineas.Filas.Where(Function(l) otras.Any(Function(o) Valores.Iguales(Campo(l, "IdBCabeza"), o, "bigint"))).ToList()
        RehaceKardex()
        Dim kardex = Almacen.ObtenTabla(BaseDatos, "BodMovtosKardex").Filas
        Dim stock As New Dictionary(Of String, Decimal)(StringComparer.OrdinalIgnoreCase)
        For Each a In Almacen.ObtenTabla(BaseDatos, "obrapresupanalisis").Filas.ToList()
            If Not iguales(a, {"Cliente", "Empresa", "Partida"}) OrElse Not Valores.Iguales(Campo(a, "IdPpto"), Campo(linea, "IdPpto"), "bigint") OrElse
               Not Valores.Iguales(Campo(a, "EstadoAprobado"), "Aprobado", "nvarchar") OrElse Not delRecurso(a) Then Continue For
            Dim idRec As String = Convert.ToString(Campo(a, "IdRec"), CultureInfo.InvariantCulture).Trim()
            If Not stock.ContainsKey(idRec) Then
                stock(idRec) = kardex.Where(Function(k) iguales(k, {"Cliente", "Empresa", "Obra", "Bodega"}) AndAlso Valores.Iguales(Campo(k, "IdRec"), idRec, "nvarchar")).
                    Sum(Function(k) ANumero(Campo(k, "Entra")) - ANumero(Campo(k, "Sale")))
            End If
            Dim ppto As Decimal = ANumero(Campo(a, "Cantidad")) * ANumero(Campo(linea, "Cantidad"))
            Dim entregado As Decimal = dadas.Where(Function(l) Valores.Iguales(Campo(l, "IdAnalisis"), Campo(a, "IdAnalisis"), "bigint")).Sum(Function(l) ANumero(Campo(l, "Cantidad")))
            Dim cantidad As Decimal = ppto - entregado
            If Valores.Iguales(valor("incluircstock"), "No", "nvarchar") Then cantidad = Math.Max(0D, Math.Min(cantidad, stock(idRec)))
            stock(idRec) -= cantidad
            Dim rec = RecursoDe(valor("Cliente"), valor("Empresa"), idRec)
            Dim precios = PrecioEnObra(New List(Of Argumento) From {New Argumento With {.Nombre = "Cliente", .Valor = valor("Cliente")},
                New Argumento With {.Nombre = "Empresa", .Valor = valor("Empresa")}, New Argumento With {.Nombre = "Obra", .Valor = valor("Obra")},
                New Argumento With {.Nombre = "IdRec", .Valor = idRec}})
            Dim precio As Decimal = If(precios.Filas.Count = 0, 0D, ANumero(precios.Filas(0)(0)))
            Dim f = lineas.NuevaFila()
            For Each par In New Dictionary(Of String, Object) From {
                {"IdBDetalle", lineas.SiguienteNumero("IdBDetalle")}, {"IdBCabeza", id}, {"IdRec", idRec}, {"IdAnalisis", Campo(a, "IdAnalisis")},
                {"Nombre", If(Campo(a, "Nombre"), If(rec Is Nothing, Nothing, Campo(rec, "Nombre")))}, {"Unidad", If(Campo(a, "Unidad"), If(rec Is Nothing, Nothing, Campo(rec, "Unidad")))},
                {"CantPpto", ppto}, {"CantEntregado", entregado}, {"CantSaldo", ppto - entregado}, {"Cantidad", cantidad},
                {"Precio", precio}, {"Total", cantidad * precio}, {"Bodega", valor("Bodega")}}
                lineas.AgregaColumna(par.Key, If(par.Key.StartsWith("Id") AndAlso par.Key <> "IdRec", "bigint", Valores.TipoDeValor(par.Value)))
                f(par.Key) = Valores.Convierte(par.Value, lineas.TipoDe(par.Key))
            Next
            lineas.Filas.Add(f)
            hechas.Add(f)
        Next
        Return hechas
    End Function

    ' TORVEREX_bodega_salida_GrabaDetalle (FormEBodSalidaPComp's Grabar of an exit made from a Salida Tipo, a line of the
    ' template at a time): the line of the resource @IdRecApp that `partidacompleta` builds for the exit @IdBCabeza (in
    ' place of the one it held), answered as @Result 0 and its @CantPptoOut, @CantEntregadoOut, @CantidadOut, @PrecioOut,
    ' @TotalOut, @BodegaOut and @ComentarioOut (empty); @Result 1 and @Resp the reason where it builds none.
    Private Sub LineaPartidaCompleta(ByVal lineas As Tabla, ByVal args As List(Of Argumento), ByVal argRecurso As String)
        Dim recurso As String = Convert.ToString(ValorArg(args, argRecurso), CultureInfo.InvariantCulture).Trim()
        Dim hechas = LineasPartidaCompleta(lineas, args, recurso)
        Dim responde = Sub(n As String, v As Object)
                           Dim a = Arg(args, n)
                           If a IsNot Nothing AndAlso a.Par IsNot Nothing Then a.Par.Valor = v
                       End Sub
        If hechas.Count = 0 Then
            responde("Result", 1)
            responde("Resp", If(CabezaDe("obrapresupdet", "IdDet", ValorArg(args, "IdDet")) Is Nothing, "La salida no tiene partida.",
                                "Recurso " & recurso & " no aprobado en inicio de partida."))
            Return
        End If
        Dim f = hechas(0)
        responde("Result", 0)
        For Each n In {"CantPpto", "CantEntregado", "Cantidad", "Precio", "Total", "Bodega"}
            responde(n & "Out", Campo(f, n))
        Next
        responde("ComentarioOut", If(Campo(f, "Comentario"), ""))
    End Sub
End Class
