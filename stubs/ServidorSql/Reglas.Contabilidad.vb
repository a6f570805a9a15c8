' Stand-in for SQL Server (the accounting reports and the pending approvals): rule forms of `regla`
' lines whose answer is worked out from the voucher lines, or is a document joined with its approval
' row, which the other forms of Reglas.vb can't express:
'   balance <Lines>                     the balance of year @Ano to month @Mes (@Tipo "Mes de Proceso":
'                                       that month alone; month 0: the whole year), one row per account
'                                       with Debe, Haber, the balance as Deudor or Acreedor, and that
'                                       again as Activo/Pasivo or Perdida/Ganancia by the account's kind
'                                       (opciones.CtaOrdenCodigo<N>, N the account's first digit)
'   mayor <Lines>                       the ledger: each voucher line of accounts @CuentaDesde to
'                                       @CuentaHasta in months @MesDesde to @MesHasta, with its voucher
'   analisis <Lines>                    the analysis of accounts @Cuenta to @Cuenta1 (only @Cuenta: that
'                                       one) to month @Mes, line by line ordered by document, with each
'                                       document's totals (TotalDebe, TotalHaber); @Tipo "Solo
'                                       pendientes": one row per document whose lines don't cancel,
'                                       carrying its balance as Debe or Haber
'   eresultado <Table>                  a custom statement: the lines of @IdERCabeza in Orden; an account
'                                       line sums the balance (Debe - Haber) of the voucher lines of its
'                                       account and sub-accounts in the period (@Tipo as the balance's), a
'                                       Subtotal the account lines since the last Subtotal, a Total all
'                                       the account lines above it
'   pendientes <Header> <Key> [Col=value...]: TipoDoc = kind[|kind...], Col = HeaderCol or text, ...
'                                       the selected headers that have an approval row (mestadosaprob of
'                                       one of the kinds, numero = the header's Key; a kind @Arg is that
'                                       argument's value), with its approvers and dates (Usuario1..4,
'                                       Fecha1..4) and the columns the assignments give
'   pendientes mestadosaprob <Arg>      what waits for the approval of the user <Arg> names: of what every
'                                       other pendientes rule lists for the client and company, the
'                                       documents whose approver slot names the user without a date, as
'                                       TipoDocApro, Numero (the document's Key), Obra, Usuario1..4, Fecha1..4
'   enorden <Table> <Col>               the rows the arguments select, as a search, in Col order
'   balancecr <Lines>                   the balance by result centre (FormGConBalanceCR): one row per account
'                                       of the balance (Cuenta, Nombre, TipoBalance, as balance gives them),
'                                       its Saldo (Debe - Haber), then a column per result centre of the
'                                       period's lines, by code, with the account's Debe - Haber in it
'   chequeaapertura <Plan>              contmovtocabeza_ChequeaApertura @cliente, @empresa, @Ano: Respuesta,
'                                       the accounts with a balance that apertura carries into year @Ano and
'                                       that the year's plan of accounts lacks (no row when none)
'   cuadratura <Header> <Lines> <Key> <Arg> [Col=value...]: Kind = term [+|- term]..., ...
'                                       the rows the other arguments select, as a search; <Arg>
'                                       "Cuadrado" keeps those that square, "Descuadrado" those that
'                                       don't (else all). A row holding the values squares when for each
'                                       Kind the Valor of its lines (<Key> the row's) of that TipoTotal
'                                       adds up to the terms of the row; the other rows square
'   faltan <Table> <Col>,<Col>...       contparametros_ChequeaCuentas @Cliente, @Empresa, @Ano: one row, Respuesta
'                                       the columns the row the arguments select leaves empty (all of them
'                                       when none is selected); no row when it holds them all
'   reversa <Header> <Key> <Lines> <LineKey> <NumberCol> <A>/<B>...: Col = @Arg, ...
'                                       a voucher reversed (contmovtocabeza_reversa): the header the other
'                                       arguments select, copied with the next Key, NumberCol numbered as a
'                                       save numbers it and the values, and its lines with the next LineKey,
'                                       each A/B pair's columns swapped in both (Debe and Haber); the
'                                       output parameters 0 (done), 1 where no header is selected
' A voucher line is a contmovtodetalle row with its header contmovtocabeza (IdMovto), whose client,
' company, year (Ano) and month (Mes) it belongs to; a non-empty @CResultado selects the lines of that
' result centre. Reglas.vb's Regla hands these forms here.
Imports System.Globalization

Partial Public Class Interprete

    Private Sub ReglaContable(ByVal cabeza() As String, ByVal cambios As List(Of String()), ByVal nombre As String, ByVal t As Tabla, ByVal args As List(Of Argumento), ByVal resp As Respuesta)
        Select Case cabeza(0).ToLowerInvariant()
            Case "balance"
                resp.Conjuntos.Add(Tabulado(nombre, Balance(args)))
            Case "mayor"
                Dim lineas = LineasContables(args, Entero(args, "MesDesde"), Entero(args, "MesHasta")).Where(Function(l) EnRango(l, Texto(args, "CuentaDesde"), Texto(args, "CuentaHasta"))).ToList()
                For Each l In lineas
                    l("NombreCuenta") = NombreCuenta(args, Campo(l, "Cuenta"))
                    l("Nombre") = NombrePersona(args, Campo(l, "IdPer"))
                Next
                resp.Conjuntos.Add(Tabulado(nombre, lineas.OrderBy(Function(l) CStr(If(Campo(l, "Cuenta"), ""))).ThenBy(Function(l) Fecha(Campo(l, "Fecha"))).ThenBy(Function(l) ANumero(Campo(l, "NroMovto"))).ThenBy(Function(l) ANumero(Campo(l, "IdMovtoDet"))).ToList()))
            Case "analisis"
                resp.Conjuntos.Add(Tabulado(nombre, Analisis(args)))
            Case "eresultado"
                resp.Conjuntos.Add(Tabulado(nombre, EstadoResultado(t, args)))
            Case "pendientes"
                If String.Equals(cabeza(1), "mestadosaprob", StringComparison.OrdinalIgnoreCase) Then
                    resp.Conjuntos.Add(PorAprobar(nombre, cabeza(2), args))
                Else
                    resp.Conjuntos.Add(Resultado(nombre, t, Pendientes(cabeza, cambios, t, args), Nothing))
                End If
            Case "enorden"
                Renombra(t, args)
                resp.Conjuntos.Add(Resultado(nombre, t, Filtra(t, args, nombre, "busca").OrderBy(Function(f) ANumero(Campo(f, cabeza(2)))).ToList(), Nothing))
            Case "balancecr"
                resp.Conjuntos.Add(BalancePorCentro(args))
            Case "cuadratura"
                Renombra(t, args)
                Dim lineas As Tabla = Almacen.ObtenTabla(BaseDatos, cabeza(2)), clave As String = cabeza(3)
                Dim pedido As String = Texto(args, cabeza(4))
                If Arg(args, cabeza(4)) IsNot Nothing Then Arg(args, cabeza(4)).Nombre = Nothing
                Dim cuadra = Function(f As Dictionary(Of String, Object)) Not Cumple(t, f, Fijos(cabeza, 5), args) OrElse cambios.All(Function(x) lineas.Filas.
                    Where(Function(l) Valores.Iguales(Campo(l, clave), Campo(f, clave), lineas.TipoDe(clave)) AndAlso Valores.Iguales(Campo(l, "TipoTotal"), x(0), "nvarchar")).
                    Sum(Function(l) ANumero(Campo(l, "Valor"))) = Expresion(x(1), f, New List(Of Dictionary(Of String, Object))))
                Dim filas = Filtra(t, args, nombre, "busca").Where(Function(f) Not {"Cuadrado", "Descuadrado"}.Contains(pedido, StringComparer.OrdinalIgnoreCase) OrElse
                    cuadra(f) = pedido.Equals("Cuadrado", StringComparison.OrdinalIgnoreCase)).ToList()
                resp.Conjuntos.Add(Resultado(nombre, t, Une(t, filas), Nothing))
            Case "chequeaapertura"
                Dim faltan = SaldosAnteriores(args).Select(Function(x) x.Key).Where(Function(x) Not t.Filas.Any(Function(p) Valores.Iguales(Campo(p, "Cuenta"), x, "nvarchar") AndAlso
                    Valores.Iguales(Campo(p, "Empresa"), Texto(args, "Empresa"), "nvarchar") AndAlso Valores.Iguales(Campo(p, "Ano"), Entero(args, "Ano"), "int"))).ToList()
                Dim r As New Conjunto With {.Comando = CmdSelect, .Columnas = New List(Of Columna) From {New Columna With {.Nombre = "Respuesta"}}}
                If faltan.Count > 0 Then r.Filas.Add(New Object() {" " & String.Join(", ", faltan) & "."})
                resp.Conjuntos.Add(r)
            Case "faltan"
                Dim fila = Filtra(t, args).FirstOrDefault()
                Dim vacias = cabeza(2).Split(","c).Where(Function(c) fila Is Nothing OrElse Valores.Vacio(c, Campo(fila, c))).ToList()
                Dim r As New Conjunto With {.Comando = CmdSelect, .Columnas = New List(Of Columna) From {New Columna With {.Nombre = "Respuesta"}}}
                If vacias.Count > 0 Then r.Filas.Add(New Object() {String.Join(", ", vacias)})
                resp.Conjuntos.Add(r)
            Case "reversa"
                Renombra(t, args)
                Dim clave As String = cabeza(2), lineas As Tabla = Almacen.ObtenTabla(BaseDatos, cabeza(3))
                Dim pares = cabeza.Skip(6).Select(Function(w) w.Split("/"c)).Where(Function(p) p.Length = 2).ToList()
                Dim invierte = Sub(f As Dictionary(Of String, Object))
                                   For Each p In pares.Where(Function(x) f.ContainsKey(x(0)) OrElse f.ContainsKey(x(1)))
                                       Dim a As Object = Campo(f, p(0))
                                       f(p(0)) = Campo(f, p(1)) : f(p(1)) = a
                                   Next
                               End Sub
                Dim dados = args.Where(Function(a) cambios.Any(Function(x) x(1).StartsWith("@") AndAlso String.Equals(NombreDe(x(1)), a.Nombre, StringComparison.OrdinalIgnoreCase))).ToList()
                Dim nuevas As New List(Of Dictionary(Of String, Object))
                For Each f In Selecciona(t, args, dados)
                    Dim nueva = New Dictionary(Of String, Object)(f, StringComparer.OrdinalIgnoreCase)
                    cambios.ForEach(Sub(x) nueva(x(0)) = Valores.Convierte(ValorDe(x(1), args), t.TipoDe(x(0))))
                    nueva(clave) = Valores.Convierte(t.SiguienteNumero(clave), t.TipoDe(clave))
                    nueva(cabeza(5)) = Valores.Convierte(Siguiente(t, cabeza(5), args), t.TipoDe(cabeza(5)))
                    invierte(nueva)
                    For Each l In lineas.Filas.Where(Function(y) Valores.Iguales(Campo(y, clave), f(clave), lineas.TipoDe(clave))).ToList()
                        Dim copia = New Dictionary(Of String, Object)(l, StringComparer.OrdinalIgnoreCase)
                        copia(clave) = nueva(clave)
                        copia(cabeza(4)) = Valores.Convierte(lineas.SiguienteNumero(cabeza(4)), lineas.TipoDe(cabeza(4)))
                        invierte(copia)
                        lineas.Filas.Add(copia)
                    Next
                    nuevas.Add(nueva)
                Next
                t.Filas.AddRange(nuevas)
                resp.Conjuntos.Add(New Conjunto With {.Comando = CmdInsert, .Cuenta = nuevas.Count})
                For Each a In args.Where(Function(x) x.Salida AndAlso x.Par IsNot Nothing)
                    a.Par.Valor = If(nuevas.Count > 0, 0, 1)
                Next
        End Select
    End Sub

    ' Balance General by result centre: the balance's accounts, each with its Saldo and its balance in
    ' each result centre of the period's lines.
    Private Function BalancePorCentro(ByVal args As List(Of Argumento)) As Conjunto
        Dim mes As Integer = Entero(args, "Mes")
        Dim soloMes As Boolean = String.Equals(Texto(args, "Tipo"), "Mes de Proceso", StringComparison.OrdinalIgnoreCase)
        Dim lineas = LineasContables(args, If(soloMes, mes, 0), mes)
        Dim centro = Function(l As Dictionary(Of String, Object)) Convert.ToString(Campo(l, "CResultado"), CultureInfo.InvariantCulture).Trim()
        Dim centros = lineas.Select(centro).Where(Function(x) x <> "").Distinct(StringComparer.OrdinalIgnoreCase).OrderBy(Function(x) x, StringComparer.Ordinal).ToList()
        Dim c As New Conjunto With {.Comando = CmdSelect, .Columnas = New List(Of Columna)}
        For Each n In {"Cuenta", "Nombre", "TipoBalance"}
            c.Columnas.Add(New Columna With {.Nombre = n, .Tipo = "nvarchar"})
        Next
        For Each n In {"Saldo"}.Concat(centros)
            c.Columnas.Add(New Columna With {.Nombre = n, .Tipo = "money"})
        Next
        Dim saldo = Function(ls As IEnumerable(Of Dictionary(Of String, Object))) ls.Sum(Function(l) ANumero(Campo(l, "Debe")) - ANumero(Campo(l, "Haber")))
        For Each f In Balance(args)
            Dim cuenta As String = CStr(f("Cuenta"))
            Dim propias = lineas.Where(Function(l) CStr(If(Campo(l, "Cuenta"), "")).Trim() = cuenta).ToList()
            Dim fila As New List(Of Object) From {cuenta, f("Nombre"), f("TipoBalance"), saldo(propias)}
            For Each k In centros
                fila.Add(saldo(propias.Where(Function(l) String.Equals(centro(l), k, StringComparison.OrdinalIgnoreCase))))
            Next
            c.Filas.Add(fila.ToArray())
        Next
        Return c
    End Function

    ' The voucher lines of the client and company in year @Ano (0: any), from month desde to month
    ' hasta (0: open), of the result centre @CResultado when given: each line's columns with its
    ' header's (the line's own first; the header's Glosa as GlosaCabeza).
    Private Function LineasContables(ByVal args As List(Of Argumento), ByVal desde As Integer, ByVal hasta As Integer) As List(Of Dictionary(Of String, Object))
        Dim cabezas As Tabla = Almacen.ObtenTabla(BaseDatos, "contmovtocabeza")
        Dim ano As Integer = Entero(args, "Ano"), centro As String = Texto(args, "CResultado")
        Dim propias As New Dictionary(Of Long, Dictionary(Of String, Object))
        For Each c In cabezas.Filas
            If Not Valores.Iguales(Campo(c, "Cliente"), Texto(args, "Cliente"), "nvarchar") OrElse Not Valores.Iguales(Campo(c, "Empresa"), Texto(args, "Empresa"), "nvarchar") Then Continue For
            Dim mes As Integer = CInt(ANumero(Campo(c, "Mes")))
            If ano <> 0 AndAlso CInt(ANumero(Campo(c, "Ano"))) <> ano Then Continue For
            If (desde <> 0 AndAlso mes < desde) OrElse (hasta <> 0 AndAlso mes > hasta) Then Continue For
            propias(CLng(ANumero(Campo(c, "IdMovto")))) = c
        Next
        Dim r As New List(Of Dictionary(Of String, Object))
        For Each l In Almacen.ObtenTabla(BaseDatos, "contmovtodetalle").Filas
            Dim c As Dictionary(Of String, Object) = Nothing
            If Not propias.TryGetValue(CLng(ANumero(Campo(l, "IdMovto"))), c) Then Continue For
            If centro <> "" AndAlso Not Valores.Iguales(Campo(l, "CResultado"), centro, "nvarchar") Then Continue For
            Dim junta As New Dictionary(Of String, Object)(l, StringComparer.OrdinalIgnoreCase)
            For Each kv In c
                If kv.Key.Equals("Glosa", StringComparison.OrdinalIgnoreCase) Then junta("GlosaCabeza") = kv.Value
                If Not junta.ContainsKey(kv.Key) OrElse junta(kv.Key) Is Nothing Then junta(kv.Key) = kv.Value
            Next
            r.Add(junta)
        Next
        Return r
    End Function

    ' One row per account with lines in the period: its sums, its balance and the columns of its kind.
    Private Function Balance(ByVal args As List(Of Argumento)) As List(Of Dictionary(Of String, Object))
        Dim mes As Integer = Entero(args, "Mes")
        Dim soloMes As Boolean = String.Equals(Texto(args, "Tipo"), "Mes de Proceso", StringComparison.OrdinalIgnoreCase)
        Dim filas As New List(Of Dictionary(Of String, Object))
        For Each g In LineasContables(args, If(soloMes, mes, 0), mes).GroupBy(Function(l) CStr(If(Campo(l, "Cuenta"), "")).Trim()).OrderBy(Function(x) x.Key, StringComparer.Ordinal)
            Dim debe As Decimal = g.Sum(Function(l) ANumero(Campo(l, "Debe"))), haber As Decimal = g.Sum(Function(l) ANumero(Campo(l, "Haber")))
            Dim deudor As Decimal = Math.Max(debe - haber, 0D), acreedor As Decimal = Math.Max(haber - debe, 0D)
            Dim clase As String = ClaseCuenta(args, g.Key)
            Dim inventario As Boolean = clase = "Activos" OrElse clase = "Pasivos", resultado As Boolean = clase = "Perdidas" OrElse clase = "Ganancias"
            filas.Add(New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase) From {
                {"Cuenta", g.Key}, {"Nombre", NombreCuenta(args, g.Key)}, {"TipoBalance", clase}, {"Debe", debe}, {"Haber", haber},
                {"Deudor", deudor}, {"Acreedor", acreedor}, {"Activo", If(inventario, deudor, 0D)}, {"Pasivo", If(inventario, acreedor, 0D)},
                {"Perdida", If(resultado, deudor, 0D)}, {"Ganancia", If(resultado, acreedor, 0D)}})
        Next
        Return filas
    End Function

    ' The account's kind: the company's option for its first digit (Activos, Pasivos, Perdidas, Ganancias).
    Private Function ClaseCuenta(ByVal args As List(Of Argumento), ByVal cuenta As String) As String
        If cuenta = "" OrElse Not Char.IsDigit(cuenta(0)) Then Return ""
        Dim op = Almacen.ObtenTabla(BaseDatos, "opciones").Filas.FirstOrDefault(Function(o) Valores.Iguales(Campo(o, "Cliente"), Texto(args, "Cliente"), "nvarchar") AndAlso Valores.Iguales(Campo(o, "Empresa"), Texto(args, "Empresa"), "nvarchar"))
        Return If(op Is Nothing, "", Convert.ToString(Campo(op, "CtaOrdenCodigo" & cuenta(0)), CultureInfo.InvariantCulture).Trim())
    End Function

    ' The account analysis: the lines of the accounts and filters, each with its document's totals;
    ' pending only: one row per document that still has a balance.
    Private Function Analisis(ByVal args As List(Of Argumento)) As List(Of Dictionary(Of String, Object))
        Dim hasta As String = If(Texto(args, "Cuenta1") <> "", Texto(args, "Cuenta1"), Texto(args, "Cuenta"))
        Dim inicio As Date? = FechaArg(args, "FechaInicio"), fin As Date? = FechaArg(args, "FechaFin")
        Dim lineas = LineasContables(args, 0, Entero(args, "Mes")).Where(Function(l)
                                                                            Dim dia As Date = Fecha(If(Campo(l, "FechaDoc"), Campo(l, "Fecha")))
                                                                            Return EnRango(l, Texto(args, "Cuenta"), hasta) AndAlso Igual(l, args, "Clasificador") AndAlso Igual(l, args, "Rut") AndAlso Igual(l, args, "NroDoc") AndAlso
                                                                                (inicio Is Nothing OrElse dia >= inicio.Value.Date) AndAlso (fin Is Nothing OrElse dia <= fin.Value.Date)
                                                                        End Function).ToList()
        Dim empresa = Almacen.ObtenTabla(BaseDatos, "mempresas").Filas.FirstOrDefault(Function(e) Valores.Iguales(Campo(e, "Cliente"), Texto(args, "Cliente"), "nvarchar") AndAlso Valores.Iguales(Campo(e, "Empresa"), Texto(args, "Empresa"), "nvarchar"))
        Dim filas As New List(Of Dictionary(Of String, Object))
        Dim pendientes As Boolean = Texto(args, "Tipo").StartsWith("Solo pend", StringComparison.OrdinalIgnoreCase)
        For Each documento In lineas.GroupBy(Function(l) String.Join(ChrW(1), {"Cuenta", "Rut", "TipoDoc", "NroDoc"}.Select(Function(n) Convert.ToString(Campo(l, n), CultureInfo.InvariantCulture).Trim().ToUpperInvariant())))
            Dim propias = documento.OrderBy(Function(l) Fecha(Campo(l, "Fecha"))).ThenBy(Function(l) ANumero(Campo(l, "IdMovtoDet"))).ToList()
            Dim debe As Decimal = propias.Sum(Function(l) ANumero(Campo(l, "Debe"))), haber As Decimal = propias.Sum(Function(l) ANumero(Campo(l, "Haber")))
            If pendientes Then
                If debe = haber Then Continue For
                Dim primera As New Dictionary(Of String, Object)(propias(0), StringComparer.OrdinalIgnoreCase)
                primera("Debe") = Math.Max(debe - haber, 0D)
                primera("Haber") = Math.Max(haber - debe, 0D)
                propias = New List(Of Dictionary(Of String, Object)) From {primera}
            End If
            For Each l In propias
                l("NombreCuenta") = NombreCuenta(args, Campo(l, "Cuenta"))
                l("Nombre") = NombrePersona(args, Campo(l, "IdPer"))
                l("GlosaDetalle") = Campo(l, "Glosa")
                l("TotalDebe") = debe
                l("TotalHaber") = haber
                If empresa IsNot Nothing Then
                    For Each n In {"RazonSocial", "Giro", "Direccion", "Ciudad"}
                        l(n) = Campo(empresa, n)
                    Next
                    l("RutEmpresa") = Campo(empresa, "Rut")
                End If
                filas.Add(l)
            Next
        Next
        ' The screens' orders (FormEContPagoM's ComboOrden); otherwise by account and document.
        Dim orden As String = Texto(args, "Orden")
        Dim claves As String() = If(orden.StartsWith("Fecha", StringComparison.OrdinalIgnoreCase), {"FechaDoc"},
            If(orden.EndsWith("Documento", StringComparison.OrdinalIgnoreCase), {"Rut", "NroDoc"},
            If(orden.EndsWith("Fecha Vence", StringComparison.OrdinalIgnoreCase), {"Rut", "FechaVence"},
            If(orden.StartsWith("Clasificador", StringComparison.OrdinalIgnoreCase), {"Clasificador", "FechaDoc"}, {"Cuenta", "Rut", "TipoDoc", "NroDoc"}))))
        Dim ordenadas As IOrderedEnumerable(Of Dictionary(Of String, Object)) = filas.OrderBy(Function(f) 0)
        For Each k In claves
            Dim col As String = k
            ordenadas = ordenadas.ThenBy(Function(f) Campo(f, col), Comparer(Of Object).Create(AddressOf Compara))
        Next
        Return ordenadas.ThenBy(Function(f) Fecha(Campo(f, "Fecha"))).ThenBy(Function(f) ANumero(Campo(f, "IdMovtoDet"))).ToList()
    End Function

    ' The custom statement's lines with their amounts.
    Private Function EstadoResultado(ByVal t As Tabla, ByVal args As List(Of Argumento)) As List(Of Dictionary(Of String, Object))
        Dim mes As Integer = Entero(args, "Mes")
        Dim soloMes As Boolean = String.Equals(Texto(args, "Tipo"), "Mes de Proceso", StringComparison.OrdinalIgnoreCase)
        Dim lineas = LineasContables(args, If(soloMes, mes, 0), mes)
        Dim filas As New List(Of Dictionary(Of String, Object))
        Dim subtotal As Decimal = 0D, total As Decimal = 0D
        Dim propias = t.Filas.Where(Function(f) Valores.Iguales(Campo(f, "IdERCabeza"), Texto(args, "IdERCabeza"), "bigint")).OrderBy(Function(f) ANumero(Campo(f, "Orden"))).ThenBy(Function(f) ANumero(Campo(f, "IdER")))
        For Each f In propias
            Dim tipo As String = Convert.ToString(Campo(f, "TipoLinea"), CultureInfo.InvariantCulture).Trim()
            Dim fila As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase) From {{"Orden", Campo(f, "Orden")}}
            If String.Equals(tipo, "Cuenta", StringComparison.OrdinalIgnoreCase) Then
                Dim cuenta As String = Convert.ToString(Campo(f, "CuentaContable"), CultureInfo.InvariantCulture).Trim()
                Dim saldo As Decimal = lineas.Where(Function(l) cuenta <> "" AndAlso Convert.ToString(Campo(l, "Cuenta"), CultureInfo.InvariantCulture).Trim().StartsWith(cuenta, StringComparison.OrdinalIgnoreCase)).Sum(Function(l) ANumero(Campo(l, "Debe")) - ANumero(Campo(l, "Haber")))
                subtotal += saldo
                total += saldo
                fila("Cuenta") = cuenta
                fila("Descripcion") = Campo(f, "Descripcion")
                fila("Acumulado") = saldo
            Else
                fila("Titulo") = Campo(f, "Descripcion")
                If String.Equals(tipo, "Subtotal", StringComparison.OrdinalIgnoreCase) Then
                    fila("Acumulado") = subtotal
                    subtotal = 0D
                ElseIf String.Equals(tipo, "Total", StringComparison.OrdinalIgnoreCase) Then
                    fila("Acumulado") = total
                    subtotal = 0D
                End If
            End If
            filas.Add(fila)
        Next
        Return filas
    End Function

    ' The headers the arguments select that have an approval row of the kind, with its approvers.
    Private Function Pendientes(ByVal cabeza() As String, ByVal cambios As List(Of String()), ByVal t As Tabla, ByVal args As List(Of Argumento)) As List(Of Dictionary(Of String, Object))
        Renombra(t, args)
        Dim clave As String = cabeza(2)
        Dim asignadas = cambios.Where(Function(x) Not x(0).Equals("TipoDoc", StringComparison.OrdinalIgnoreCase)).ToList()
        Dim tipos = cambios.Where(Function(x) x(0).Equals("TipoDoc", StringComparison.OrdinalIgnoreCase)).SelectMany(Function(x) x(1).Split("|"c)).
            Select(Function(k) If(k.Trim().StartsWith("@"), Convert.ToString(ValorDe(k.Trim(), args), CultureInfo.InvariantCulture), k).Trim()).ToList()
        For Each x In asignadas
            If x(1).StartsWith("@") Then x(1) = Convert.ToString(ValorDe(x(1), args), CultureInfo.InvariantCulture)
        Next
        Dim estados As Tabla = Almacen.ObtenTabla(BaseDatos, "mestadosaprob")
        Dim filas As New List(Of Dictionary(Of String, Object))
        For Each f In Filtra(t, args, Nothing, "busca").Where(Function(y) Cumple(t, y, Fijos(cabeza, 3), args))
            Dim doc = f
            Dim estado = estados.Filas.LastOrDefault(Function(e) tipos.Any(Function(k) Valores.Iguales(Campo(e, "TipoDoc"), k, "nvarchar")) AndAlso
                Valores.Iguales(Campo(e, "numero"), Campo(doc, clave), "bigint") AndAlso
                (Not doc.ContainsKey("Empresa") OrElse Valores.Iguales(Campo(e, "Empresa"), Campo(doc, "Empresa"), "nvarchar")))
            If estado Is Nothing Then Continue For
            Dim fila As New Dictionary(Of String, Object)(f, StringComparer.OrdinalIgnoreCase)
            For Each n In {"Usuario1", "Usuario2", "Usuario3", "Usuario4", "Fecha1", "Fecha2", "Fecha3", "Fecha4"}
                fila(n) = Campo(estado, n)
            Next
            If Campo(fila, "Obra") Is Nothing Then fila("Obra") = Campo(estado, "Obra")
            For Each x In asignadas
                fila(x(0)) = If(t.TieneColumna(x(1)), Campo(f, x(1)), x(1))
            Next
            filas.Add(fila)
        Next
        Return filas
    End Function

    ' The documents of every per-kind pendientes rule, for the client and company alone, that wait for the
    ' user the argument names (a slot of theirs without its date). A rule whose kind an argument gives
    ' (epAdminCabeza_AprobarRetAde's @TipoAprobacion) has none here.
    Private Function PorAprobar(ByVal nombre As String, ByVal usuario As String, ByVal args As List(Of Argumento)) As Conjunto
        Dim quien As String = Texto(args, usuario)
        Dim vista As New Tabla With {.Nombre = "mestadosaprob"}
        For Each c In {"TipoDocApro", "Numero", "Obra", "Usuario1", "Fecha1", "Usuario2", "Fecha2", "Usuario3", "Fecha3", "Usuario4", "Fecha4"}
            vista.AgregaColumna(c, If(c = "Numero", "bigint", "nvarchar"))
        Next
        Dim filas As New List(Of Dictionary(Of String, Object))
        For Each linea In Almacen.ReglasProc.Values.Where(Function(r) r.StartsWith("pendientes ", StringComparison.OrdinalIgnoreCase) AndAlso Not r.Contains("@"))
            Dim dos As Integer = linea.IndexOf(":"c)
            Dim cab() As String = linea.Substring(0, dos).Split(New Char() {" "c, ChrW(9)}, StringSplitOptions.RemoveEmptyEntries)
            If String.Equals(cab(1), "mestadosaprob", StringComparison.OrdinalIgnoreCase) Then Continue For
            Dim propios = args.Where(Function(a) a.Nombre IsNot Nothing AndAlso {"Cliente", "Empresa"}.Contains(a.Nombre, StringComparer.OrdinalIgnoreCase)).
                Select(Function(a) New Argumento With {.Nombre = a.Nombre, .Valor = a.Valor}).ToList()
            For Each f In Pendientes(cab, Asignaciones(linea.Substring(dos + 1)), Almacen.ObtenTabla(BaseDatos, cab(1)), propios)
                Dim doc = f
                If Not Enumerable.Range(1, 4).Any(Function(k) quien <> "" AndAlso Valores.Iguales(Campo(doc, "Usuario" & k), quien, "nvarchar") AndAlso Valores.Vacio("Fecha" & k, Campo(doc, "Fecha" & k))) Then Continue For
                Dim fila = vista.Columnas.ToDictionary(Function(c) c, Function(c) Campo(doc, c), StringComparer.OrdinalIgnoreCase)
                fila("Numero") = Campo(doc, cab(2))
                If Not filas.Any(Function(x) Valores.Iguales(x("TipoDocApro"), fila("TipoDocApro"), "nvarchar") AndAlso Valores.Iguales(x("Numero"), fila("Numero"), "bigint")) Then filas.Add(fila)
            Next
        Next
        Return Resultado(nombre, vista, filas, Nothing)
    End Function

    ' The rows as the procedure's result: its schema columns, in order, from the rows' values.
    Private Function Tabulado(ByVal nombre As String, ByVal filas As List(Of Dictionary(Of String, Object))) As Conjunto
        Dim c As New Conjunto With {.Comando = CmdSelect, .Columnas = New List(Of Columna)}
        Dim cols As List(Of String()) = Nothing
        If Almacen.ColumnasProc.TryGetValue(nombre, cols) Then c.Columnas = cols.Select(Function(x) New Columna With {.Nombre = x(0), .Tipo = x(1)}).ToList()
        For Each f In filas
            c.Filas.Add(c.Columnas.Select(Function(col) Campo(f, col.Nombre)).ToArray())
        Next
        Return c
    End Function

    ' The line's account lies from desde to hasta (an empty bound is open).
    Private Function EnRango(ByVal l As Dictionary(Of String, Object), ByVal desde As String, ByVal hasta As String) As Boolean
        Dim cuenta As String = Convert.ToString(Campo(l, "Cuenta"), CultureInfo.InvariantCulture).Trim()
        Return (desde = "" OrElse String.CompareOrdinal(cuenta, desde) >= 0) AndAlso (hasta = "" OrElse String.CompareOrdinal(cuenta, hasta) <= 0)
    End Function

    ' The line's column equals the argument of its name, when one is given.
    Private Function Igual(ByVal l As Dictionary(Of String, Object), ByVal args As List(Of Argumento), ByVal col As String) As Boolean
        Dim v As String = Texto(args, col)
        Return v = "" OrElse (col = "NroDoc" AndAlso v = "0") OrElse Valores.Iguales(If(Campo(l, col), ""), v, "nvarchar")
    End Function

    Private Function NombreCuenta(ByVal args As List(Of Argumento), ByVal cuenta As Object) As Object
        Dim ano As Integer = Entero(args, "Ano")
        Dim c = Almacen.ObtenTabla(BaseDatos, "mplancuenta").Filas.FirstOrDefault(Function(p) Valores.Iguales(Campo(p, "Cuenta"), cuenta, "nvarchar") AndAlso
            Valores.Iguales(Campo(p, "Empresa"), Texto(args, "Empresa"), "nvarchar") AndAlso (ano = 0 OrElse CInt(ANumero(Campo(p, "Ano"))) = ano))
        Return If(c Is Nothing, Nothing, Campo(c, "Nombre"))
    End Function

    Private Function NombrePersona(ByVal args As List(Of Argumento), ByVal idPer As Object) As Object
        If ANumero(idPer) = 0D Then Return Nothing
        Dim p = Almacen.ObtenTabla(BaseDatos, "mpersonas").Filas.FirstOrDefault(Function(x) Valores.Iguales(Campo(x, "IdPer"), idPer, "bigint") AndAlso Valores.Iguales(Campo(x, "Empresa"), Texto(args, "Empresa"), "nvarchar"))
        Return If(p Is Nothing, Nothing, Campo(p, "Nombre"))
    End Function

    Private Function Texto(ByVal args As List(Of Argumento), ByVal nombre As String) As String
        Dim a As Argumento = Arg(args, nombre)
        Return If(a Is Nothing OrElse a.Valor Is Nothing OrElse TypeOf a.Valor Is DBNull, "", Convert.ToString(a.Valor, CultureInfo.InvariantCulture).Trim())
    End Function

    Private Function Entero(ByVal args As List(Of Argumento), ByVal nombre As String) As Integer
        Return CInt(Decimal.Truncate(ANumero(Texto(args, nombre))))
    End Function

    ' A date as the screens send it (their culture's text) or as stored.
    Private Function FechaArg(ByVal args As List(Of Argumento), ByVal nombre As String) As Date?
        Dim a As Argumento = Arg(args, nombre)
        If a Is Nothing OrElse a.Valor Is Nothing Then Return Nothing
        If TypeOf a.Valor Is DateTime Then Return CDate(a.Valor)
        Dim f As DateTime
        If DateTime.TryParse(Convert.ToString(a.Valor, CultureInfo.InvariantCulture), CultureInfo.GetCultureInfo("es-CL"), DateTimeStyles.None, f) Then Return f
        Return Nothing
    End Function

    Private Function Fecha(ByVal v As Object) As Date
        Dim f As Object = Valores.Convierte(v, "datetime")
        Return If(f Is Nothing, Date.MinValue, CDate(f))
    End Function
End Class
