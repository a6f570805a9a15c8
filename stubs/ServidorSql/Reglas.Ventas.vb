' Stand-in for SQL Server (the rule of the sales documents left to collect): the `porcobrar` form of a
' regla line, what Ventas > Documentos por Cobrar lists (FormVentaNVporFacturar's Buscar); and `agregalinea`,
' a guide imported line by line (Fact.Electrónica > Importar Guías para Facturar); `ventadecotizacion`, a real-estate sale
' made from a quote (Venta Inmob. > Admin. Clientes > Importar).

Partial Public Class Interprete

    ' ventadecotizacion <Sale> <Quote> <Lines> <Units>: TORVEREX_VIAdmin_ImportarCot @cliente, @empresa, @IdCot, @importCot,
    ' @IdAdminAct OUTPUT, @NroAdminAct OUTPUT: a new sale (<Sale>: IdAdmin numbered, NroAdmin the next of its company, as
    ' a new sale's save numbers them) of the quote @IdCot of the client and company: its project, customer, contact, branch,
    ' address, phones and description, dated today, Pendiente and En digitacion as a new sale starts, Pie and Reserva 0; the
    ' quote's product lines (<Lines> of Modulo Cotizacion and IdClave the quote) copied as the sale's (Modulo Admin, IdClave
    ' the sale, new IdClaveDet), at the quote's price, or where @importCot is Actualiza at the project unit's current one
    ' (<Units> of the client, company, project and CodProd), total the price less the line's discount (pdescuento %); the
    ' sale's Total their total; the outputs the sale's id and number (0 and no sale where there is no such quote).
    Private Sub VentaDeCotizacion(ByVal t As Tabla, ByVal cabeza() As String, ByVal args As List(Of Argumento), ByVal resp As Respuesta)
        Dim cotizaciones As Tabla = Almacen.ObtenTabla(BaseDatos, cabeza(2)), lineas As Tabla = Almacen.ObtenTabla(BaseDatos, cabeza(3)), unidades As Tabla = Almacen.ObtenTabla(BaseDatos, cabeza(4))
        Dim propia = Function(f As Dictionary(Of String, Object)) {"Cliente", "Empresa"}.All(Function(n) Valores.Iguales(Campo(f, n), ValorArg(args, n), "nvarchar"))
        Dim cot = cotizaciones.Filas.LastOrDefault(Function(f) propia(f) AndAlso Valores.Iguales(Campo(f, "IdCot"), ValorArg(args, "IdCot"), "bigint"))
        Dim id As Long = 0, nro As Long = 0
        If cot IsNot Nothing Then
            Dim ambito As New List(Of Argumento) From {New Argumento With {.Nombre = "Cliente", .Valor = ValorArg(args, "Cliente")}, New Argumento With {.Nombre = "Empresa", .Valor = ValorArg(args, "Empresa")}}
            id = Siguiente(t, "IdAdmin", ambito) : nro = Siguiente(t, "NroAdmin", ambito)
            Dim venta = t.NuevaFila()
            For Each par In New Dictionary(Of String, Object) From {{"Cliente", ValorArg(args, "Cliente")}, {"Empresa", ValorArg(args, "Empresa")}, {"IdAdmin", id}, {"NroAdmin", nro},
                    {"FEmision", Date.Today}, {"Estado", "Pendiente"}, {"EstadoAprobado", "En digitacion"}, {"montoPie", 0D}, {"montoReserva", 0D}, {"Email", Campo(cot, "EMail")}}
                t.AgregaColumna(par.Key, Valores.TipoDeValor(par.Value))
                venta(par.Key) = Valores.Convierte(par.Value, t.TipoDe(par.Key))
            Next
            For Each n In {"CodProy", "IdPer", "Rut", "Nombre", "IdContacto", "NombreContacto", "Descripcion", "Direccion", "Comuna", "Provincia", "Celular", "Telefono", "Telefono2", "Sucursal", "TipoSucursal"}
                venta(n) = Valores.Convierte(Campo(cot, n), t.TipoDe(n))
            Next
            Dim actualiza As Boolean = String.Equals(Convert.ToString(ValorArg(args, "importCot")).Trim(), "Actualiza", StringComparison.OrdinalIgnoreCase)
            Dim total As Decimal = 0D
            For Each l In lineas.Filas.Where(Function(f) Valores.Iguales(Campo(f, "Modulo"), "Cotizacion", "nvarchar") AndAlso Valores.Iguales(Campo(f, "IdClave"), Campo(cot, "IdCot"), "bigint")).ToList()
                Dim linea = New Dictionary(Of String, Object)(l, StringComparer.OrdinalIgnoreCase)
                linea("Modulo") = "Admin"
                linea("IdClave") = Valores.Convierte(id, lineas.TipoDe("IdClave"))
                linea("IdClaveDet") = Valores.Convierte(lineas.SiguienteNumero("IdClaveDet"), lineas.TipoDe("IdClaveDet"))
                Dim unidad = unidades.Filas.LastOrDefault(Function(u) propia(u) AndAlso Valores.Iguales(Campo(u, "CodProy"), Campo(cot, "CodProy"), "nvarchar") AndAlso
                                                              Valores.Iguales(Campo(u, "CodProd"), Campo(l, "CodProd"), "nvarchar"))
                If actualiza AndAlso unidad IsNot Nothing Then
                    Dim precio As Decimal = ANumero(Campo(unidad, "Precio"))
                    linea("Precio") = Valores.Convierte(precio, lineas.TipoDe("Precio"))
                    linea("total") = Valores.Convierte(precio - precio * ANumero(Campo(l, "pdescuento")) / 100D, lineas.TipoDe("total"))
                End If
                total += ANumero(Campo(linea, "total"))
                lineas.Filas.Add(linea)
            Next
            venta("Total") = Valores.Convierte(total, t.TipoDe("Total"))
            t.Filas.Add(venta)
        End If
        For Each x In {("IdAdminAct", id), ("NroAdminAct", nro)}
            Dim a = Arg(args, x.Item1)
            If a IsNot Nothing AndAlso a.Par IsNot Nothing Then a.Par.Valor = x.Item2
        Next
        resp.Conjuntos.Add(New Conjunto With {.Comando = CmdExec})
    End Sub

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
