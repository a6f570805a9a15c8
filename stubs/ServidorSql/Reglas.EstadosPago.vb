' Stand-in for SQL Server (the rule of payment states): the `lineasep` form of a regla line,
' TORVEREX_epcabeza_Actualizar (Estados de Pago > Actualizar, FormEEPago.Calculos.vb), the only way lines come
' into a payment state.
Partial Public Class Interprete

    ' lineasep <Header> <Assignment> <Lines> <Locations>: the payment state @IdEPCabeza takes a line for each
    ' resource of its contract's assignment (the <Assignment> rows of its IdEPAdmin, in their Orden) that none
    ' of its lines holds yet (by IdEPAdminDet): its location kind, area, item, resource and analysis, its
    ' description as Nombre, unit, price, factor, assigned quantity and total, notes and order; and the progress
    ' of the earlier states of the contract (lower NroEP): the quantity and total accumulated (CantAvance,
    ' TotAvance) by the latest of them that holds the resource, as CantAnterior and TotAnterior and as the
    ' line's accumulated so far, nothing to pay yet (CantAcum, TotAcum 0), as FormEEPagoEdit works a line out
    ' (to pay = accumulated less previous); kept too as the line's one row without location (<Locations>, as
    ' FormEEPagoEdit saves a line it edits without locations), whose sums the line screen shows
    ' (epdetalle_Suma). The schema's copia lines of <Lines> then apply (area and item names).
    Private Sub LineasEP(ByVal nombre As String, ByVal cabeza() As String, ByVal args As List(Of Argumento), ByVal resp As Respuesta)
        Dim estados As Tabla = Almacen.ObtenTabla(BaseDatos, cabeza(1))
        Dim asignadas As Tabla = Almacen.ObtenTabla(BaseDatos, cabeza(2)), t As Tabla = Almacen.ObtenTabla(BaseDatos, cabeza(3))
        Dim ubicaciones As Tabla = Almacen.ObtenTabla(BaseDatos, cabeza(4))
        Dim dado As Argumento = Arg(args, "IdEPCabeza")
        Dim ep = CabezaDe(cabeza(1), "IdEPCabeza", If(dado Is Nothing OrElse Valores.Vacio("IdEPCabeza", dado.Valor), Nothing, dado.Valor))
        Dim nuevas As New List(Of Dictionary(Of String, Object))
        If ep IsNot Nothing Then
            Dim mismo = Function(f As Dictionary(Of String, Object), col As String, v As Object) Valores.Iguales(Campo(f, col), v, "bigint")
            Dim anteriores = EstadosAnteriores(estados, ep)
            Dim propias = t.Filas.Where(Function(l) mismo(l, "IdEPCabeza", Campo(ep, "IdEPCabeza"))).ToList()
            For Each a In asignadas.Filas.Where(Function(x) mismo(x, "IdEPAdmin", Campo(ep, "IdEPAdmin"))).OrderBy(Function(x) ANumero(Campo(x, "Orden"))).ThenBy(Function(x) ANumero(Campo(x, "IdEPAdminDet"))).ToList()
                If propias.Any(Function(l) mismo(l, "IdEPAdminDet", Campo(a, "IdEPAdminDet"))) Then Continue For
                Dim previa = anteriores.Select(Function(e) t.Filas.LastOrDefault(Function(l) mismo(l, "IdEPCabeza", Campo(e, "IdEPCabeza")) AndAlso mismo(l, "IdEPAdminDet", Campo(a, "IdEPAdminDet")))).
                    FirstOrDefault(Function(l) l IsNot Nothing)
                Dim fila = t.NuevaFila()
                fila("IdEPDetalle") = t.SiguienteNumero("IdEPDetalle")
                fila("IdEPCabeza") = Campo(ep, "IdEPCabeza")
                For Each n In {"IdEPAdminDet", "IdEPAdmin", "TipoUbicacion", "CodigoArea", "Partida", "IdDet", "IdRec", "IdAnalisis", "UnidadEP", "Precio", "Factor", "CantAsig", "TotAsig", "Notas", "Orden"}
                    fila(n) = Campo(a, n)
                Next
                fila("Nombre") = Campo(a, "Descripcion")
                fila("CantAnterior") = If(previa Is Nothing, 0D, ANumero(Campo(previa, "CantAvance")))
                fila("TotAnterior") = If(previa Is Nothing, 0D, ANumero(Campo(previa, "TotAvance")))
                fila("CantAvance") = fila("CantAnterior") : fila("TotAvance") = fila("TotAnterior")
                fila("CantAcum") = 0D : fila("TotAcum") = 0D
                For Each n In fila.Keys.ToList()
                    t.AgregaColumna(n, If(asignadas.TieneColumna(n), asignadas.TipoDe(n), Valores.TipoDeValor(fila(n))))
                    fila(n) = Valores.Convierte(fila(n), t.TipoDe(n))
                Next
                Copia(t, fila)
                t.Filas.Add(fila)
                nuevas.Add(fila)
                Dim ubic = ubicaciones.NuevaFila()
                ubic("IdEPDetalleUbic") = ubicaciones.SiguienteNumero("IdEPDetalleUbic")
                ubic("GrupoUbic") = "" : ubic("Ubicacion") = ""
                For Each n In {"IdEPDetalle", "Precio", "Factor", "CantAvance", "CantAnterior", "CantAcum", "TotAvance", "TotAnterior", "TotAcum"}
                    ubic(n) = fila(n)
                Next
                For Each n In ubic.Keys.ToList()
                    ubicaciones.AgregaColumna(n, t.TipoDe(n))
                    ubic(n) = Valores.Convierte(ubic(n), ubicaciones.TipoDe(n))
                Next
                ubicaciones.Filas.Add(ubic)
            Next
        End If
        resp.Conjuntos.Add(Resultado(nombre, t, nuevas, Nothing))
    End Sub

    ' The payment states of ep's contract before it (a lower NroEP, or the same and a lower id), the latest first.
    Private Function EstadosAnteriores(ByVal estados As Tabla, ByVal ep As Dictionary(Of String, Object)) As List(Of Dictionary(Of String, Object))
        Dim antes = Function(f As Dictionary(Of String, Object)) ANumero(Campo(f, "NroEP")) < ANumero(Campo(ep, "NroEP")) OrElse
                        ANumero(Campo(f, "NroEP")) = ANumero(Campo(ep, "NroEP")) AndAlso ANumero(Campo(f, "IdEPCabeza")) < ANumero(Campo(ep, "IdEPCabeza"))
        Return estados.Filas.Where(Function(f) Valores.Iguales(Campo(f, "IdEPAdmin"), Campo(ep, "IdEPAdmin"), "bigint") AndAlso antes(f)).
            OrderByDescending(Function(f) ANumero(Campo(f, "NroEP"))).ThenByDescending(Function(f) ANumero(Campo(f, "IdEPCabeza"))).ToList()
    End Function

    ' LlenarEP (Reglas.Obra.vb): the IdEPDetalle of the lines <Lines> the contract's earlier payment states hold of
    ' the same assignment line (IdEPAdminDet) as the line idEPDetalle.
    Private Function LineasAnterioresEP(ByVal lineas As String, ByVal idEPDetalle As Object) As List(Of Object)
        Dim t As Tabla = Almacen.ObtenTabla(BaseDatos, lineas)
        Dim linea = CabezaDe(lineas, "IdEPDetalle", idEPDetalle)
        Dim ep = If(linea Is Nothing OrElse Valores.Vacio("IdEPAdminDet", Campo(linea, "IdEPAdminDet")), Nothing, CabezaDe("epcabeza", "IdEPCabeza", Campo(linea, "IdEPCabeza")))
        If ep Is Nothing Then Return New List(Of Object)
        Dim anteriores = EstadosAnteriores(Almacen.ObtenTabla(BaseDatos, "epcabeza"), ep)
        Return t.Filas.Where(Function(l) Valores.Iguales(Campo(l, "IdEPAdminDet"), Campo(linea, "IdEPAdminDet"), "bigint") AndAlso
                                 anteriores.Any(Function(e) Valores.Iguales(Campo(l, "IdEPCabeza"), Campo(e, "IdEPCabeza"), "bigint"))).Select(Function(l) Campo(l, "IdEPDetalle")).ToList()
    End Function
End Class
