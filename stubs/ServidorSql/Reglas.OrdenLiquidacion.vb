' Stand-in for SQL Server (purchase documents from orders and machine liquidations): the rules its callers show that the forms of Reglas.vb
' can't state:
'   traeoc compdocdetalle
'                     TORVEREX_compdocdetalle_GrabarOCComp (Documentos de Compra, lines from an order:
'                     Traer OC of FormBCompraOCRecursosMultDoc): each line of the work's order @NroOCObra
'                     with something left to invoice goes into the document @idcabeza as the line picker
'                     fills one (Seleccionar): the order line (IdGuia), its resource, what is left of it,
'                     the order's price (PrecioMoneda) and that price by @Cambio, its discount, notes and
'                     the store @Bodega for a line kept in stock, else the order line's area and item (as the
'                     line screen keeps one or the other, FormECompraDocEdit1.BotonGrabar.vb),
'                     not exempt, without specific tax, in the work's result centre;
'                     a line of the document already taken from that order line takes what is left on
'                     top of its own instead of a new line.
'   facturaliq compdoccabeza [Col=value...]
'                     TORVEREX_MaqLiquidacion_Facturar (FormEMaqFacturar): the document saved as graba
'                     saves it (GrabaRegla), then the machine liquidation it comes from (IdOrigen) takes its IdCabeza
'                     and NroDoc, which FormEMaqLiquidacion reads as invoiced (no Editar, no Enviar), and the document its work,
'                     the states of a document saved new from Documento de Compra (En digitacion) and its one
'                     line, as the line screen fills one of a liquidation (FormECompraDocEdit1.Busquedas.vb): quantity 1
'                     at the liquidation's Neto, by the document's rate, and the totals of compdoccabeza_Suma. The document
'                     takes the rates TORVEREX_calculacambiomoneda_seleccionar answers for its currency on its date
'                     (Cambio = parDoc, CambioAMonedaEmp), where that currency has one.

Partial Public Class Interprete

    Private Sub TraeOrden(ByVal nombre As String, ByVal t As Tabla, ByVal args As List(Of Argumento), ByVal resp As Respuesta)
        Dim valor = Function(n As String) If(Arg(args, n) Is Nothing, Nothing, Arg(args, n).Valor)
        Dim cambio As Decimal = FactorDe(valor("Cambio"))
        Dim hechas As New List(Of Dictionary(Of String, Object))
        For Each l In Almacen.ObtenTabla(BaseDatos, "compocdetalle").Filas.ToList()
            Dim oc = CabezaDe("compoccabeza", "IdOCabeza", Campo(l, "IdOCabeza"))
            If oc Is Nothing OrElse Valores.Vacio("NroOCObra", valor("NroOCObra")) OrElse Not Valores.Iguales(Campo(oc, "NroOCObra"), valor("NroOCObra"), "bigint") Then Continue For
            If Not {"Cliente", "Empresa", "Obra"}.All(Function(n) Valores.Iguales(Campo(oc, n), valor(n), "nvarchar")) Then Continue For
            If Valores.Iguales(Campo(l, "EstadoLinea"), "Terminado", "nvarchar") OrElse Valores.Iguales(Campo(oc, "EstadoOC"), "Terminado", "nvarchar") Then Continue For
            Dim resta As Decimal = ANumero(Campo(l, "Cantidad")) - Facturado(l, Nothing).Cantidad / FactorDe(Campo(l, "Factor"))
            If resta <= 0D Then Continue For
            Dim fila = t.Filas.LastOrDefault(Function(f) Valores.Iguales(Campo(f, "IdCabeza"), valor("idcabeza"), "bigint") AndAlso Valores.Iguales(Campo(f, "IdGuia"), Campo(l, "IdODetalle"), "bigint"))
            If fila Is Nothing Then
                Dim rec = RecursoDe(Campo(oc, "Cliente"), Campo(oc, "Empresa"), Campo(l, "IdRec"))
                fila = t.NuevaFila()
                fila("IdDetalle") = t.SiguienteNumero("IdDetalle")
                fila("IdCabeza") = valor("idcabeza")
                fila("IdGuia") = Campo(l, "IdODetalle")
                For Each n In {"IdRec", "UniEmbalaje", "Factor", "DescDet", "Notas", "Nombre", "Unidad", "ConStock"}
                    fila(n) = If(Campo(l, n), If(rec Is Nothing, Nothing, Campo(rec, n)))
                Next
                fila("PrecioMoneda") = Campo(l, "Precio")
                fila("Precio") = ANumero(Campo(l, "Precio")) * cambio
                ' As the picker's own line (FormBCompraOCRecursosMultDoc.Grabar.vb): not exempt, no specific tax, the work's
                ' result centre.
                fila("LineaExenta") = "No" : fila("ImpuestoRecupera") = "No" : fila("ImpuestoPorc") = 0D : fila("ImpuestoValor") = 0D
                Dim obra = Almacen.ObtenTabla(BaseDatos, "mobras").Filas.LastOrDefault(Function(x) {"Cliente", "Empresa", "Obra"}.All(Function(n) Valores.Iguales(Campo(x, n), Campo(oc, n), "nvarchar")))
                fila("CResultado") = If(obra Is Nothing, Nothing, Campo(obra, "CResultado"))
                If Valores.Iguales(fila("ConStock"), "Si", "nvarchar") Then
                    fila("Bodega") = valor("Bodega")
                Else
                    fila("CodigoArea") = Campo(l, "CodArea")
                    fila("Partida") = Campo(l, "CodPartida")
                End If
                fila("Cantidad") = 0D
                t.Filas.Add(fila)
            End If
            fila("Cantidad") = ANumero(Campo(fila, "Cantidad")) + resta
            fila("SubTot") = ANumero(fila("Cantidad")) * ANumero(Campo(fila, "Precio")) * (1D - ANumero(Campo(fila, "DescDet")) / 100D)
            fila("TotalCosto") = fila("SubTot")
            t.Tipifica(fila)
            hechas.Add(fila)
        Next
        resp.Conjuntos.Add(Resultado(nombre, t, hechas, "IdDetalle"))
    End Sub

    Private Sub FacturaLiquidacion(ByVal nombre As String, ByVal cabeza() As String, ByVal t As Tabla, ByVal args As List(Of Argumento), ByVal resp As Respuesta)
        Dim fila = GrabaRegla(nombre, cabeza, t, args, resp)
        Dim tasas As New Respuesta
        Regla("TORVEREX_calculacambiomoneda_seleccionar", {"Cliente", "Empresa", "Moneda", "Fecha=FEmision"}.Select(Function(n) New Argumento With {.Nombre = n.Split("="c)(0), .Valor = Campo(fila, n.Split("="c).Last())}).ToList(), tasas)
        Dim tasa() As Object = tasas.Conjuntos(0).Filas(0)
        If CDec(tasa(0)) >= 0D Then
            fila("Cambio") = Valores.Convierte(tasa(1), t.TipoDe("Cambio"))
            fila("CambioAMonedaEmp") = Valores.Convierte(tasa(0), t.TipoDe("CambioAMonedaEmp"))
        End If
        Dim liquidaciones As Tabla = Almacen.ObtenTabla(BaseDatos, "MaqLiquidacion")
        For Each l In liquidaciones.Filas.Where(Function(x) Valores.Iguales(Campo(x, "IdMLiq"), Campo(fila, "IdOrigen"), "bigint"))
            l("IdCabeza") = Valores.Convierte(Campo(fila, "IdCabeza"), liquidaciones.TipoDe("IdCabeza"))
            l("NroDoc") = Valores.Convierte(Campo(fila, "NroDoc"), liquidaciones.TipoDe("NroDoc"))
            ' The liquidation's work, and the states FormECompraDoc's Grabar sends for a new document (aEstadoDoc(0),
            ' aEstadoAprobado(0)), which Documentos de Compra lists by.
            fila("Obra") = Campo(l, "Obra") : fila("EstadoDoc") = "En digitacion" : fila("EstadoAprobado") = "En digitacion"
            Dim lineas As Tabla = Almacen.ObtenTabla(BaseDatos, "compdocdetalle"), linea = lineas.NuevaFila()
            linea("IdDetalle") = lineas.SiguienteNumero("IdDetalle")
            linea("IdCabeza") = Campo(fila, "IdCabeza") : linea("IdGuia") = Campo(l, "IdMLiq") : linea("NroGuia") = Campo(l, "NumLiq")
            linea("Nombre") = "Facturacion Liquidacion Maquinaria Nro." & Campo(l, "NumLiq") & " Obra:" & Campo(l, "Obra")
            linea("Cantidad") = 1D : linea("Factor") = 1D : linea("PrecioMoneda") = ANumero(Campo(l, "Neto"))
            linea("Precio") = ANumero(Campo(l, "Neto")) * FactorDe(Campo(fila, "Cambio")) : linea("SubTot") = linea("Precio")
            lineas.Tipifica(linea)
            lineas.Filas.Add(linea)
            Regla("TORVEREX_compdoccabeza_Suma", {"Cliente", "Empresa", "IdCabeza"}.Select(Function(n) New Argumento With {.Nombre = n, .Valor = Campo(fila, n)}).ToList(), New Respuesta)
        Next
    End Sub

End Class
