' Stand-in for SQL Server (the centralisations and a work's documents brought into the books):
' rule forms of `regla` lines that make a voucher (contmovtocabeza with its contmovtodetalle lines) or a
' book document (contlibrocabeza with its contlibrodetalle lines) from the records their callers show:
'   centraliza <Books>                  TORVEREX_contlibrocabeza_centralizar @Idlibrocabeza, @estadocont,
'                                       @tipodoc (Libros Auxiliares' Centralizar): the book document's
'                                       voucher (below); the document takes its IdMovto and the state
'                                       @estadocont. A document that has its voucher keeps it.
'   centralizames <Books>               TORVEREX_contlibrocabeza_centralizarMes @cliente, @empresa,
'                                       @TIPOLIBRO, @ano, @mes ("todos los documentos cuadrados pendientes
'                                       de centralizar del mes"): the same for each document of that book
'                                       and month neither Centralizado nor Anulada, without a voucher,
'                                       whose voucher squares (Debe = Haber, every line with its account);
'                                       each becomes Centralizado.
'   remcentraliza <Parameters>          TORVEREX_RemCentraliza_Procesar @Cliente, @Empresa, @Ano, @Mes,
'                                       @Fecha, @Glosa (Remuneraciones > Centralización): one voucher of the
'                                       month, dated @Fecha with the glosa @Glosa, a line per row of
'                                       Centralización > Parámetros (RemCentralizaPara): the values of its
'                                       variable (CodVar) in the month's employee files of its result centre
'                                       (all files when it names none) summed, on its account, as Debe or
'                                       Haber as its DebeHaber says, with its centre.
'   traslada <Documents>                TORVEREX_compdoccabeza_Trasladar @IdCabeza, @Libro, @Ano, @Mes,
'                                       @IdLibroCabezaAct OUTPUT (Despacho > Importación de Obra): the
'                                       purchase document (@Libro Ventas: the sales document) becomes a
'                                       document of book @Libro in month @Mes of @Ano, Pendiente, Por
'                                       Aprobar and Automatica, with its type, number, dates, person and
'                                       amounts (0 where it holds none), all its VAT recoverable, and a line
'                                       per line of it (account, result centre, name and SubTot; Exento when
'                                       the line is exempt, else Afecto); the document then holds the book
'                                       document's IdLibroCabeza, which @IdLibroCabezaAct answers (one
'                                       brought before keeps its book document).
'   trasladadte <Lines>                 TORVEREX_contlibrodetalle_GrabarTrasladoE @IdLibroCabeza, @IdDTECabeza
'                                       (an electronic document sent to accounting, FormDTEVentaDocE's
'                                       "Graba Detalle"): a line of the book document per line of the DTE
'                                       (FE_DocDetalle: its name, result centre and montoitem; Exento when
'                                       indexe marks it exempt, else Afecto). The DTE's lines name no
'                                       account, so the lines carry none.
'   importa <Books> <Book>              TORVEREX_contlibrocabeza_Importar @Cliente, @Empresa, @Libro, @Ano, @Mes,
'                                       @TipoDoc, @Rut, @RazonSocial, @NroDoc, @Fecha, @Exento, @Neto, @IVA,
'                                       @Total, @Usuario (a line of a book's file imported; `por Libro` names
'                                       the book of its code): a document of <Book> in month @Mes of @Ano,
'                                       Pendiente, Por Aprobar and Automatica, with its type, number, date,
'                                       amounts and the person of that RUT (the name given where none is), and
'                                       an Afecto line of its Neto and an Exento line of its Exento, as the
'                                       book's line screen saves them; answers the document (its IdLibroCabeza).
'   lineaslibro <Lines> <Books>         TORVEREX_contlibrodetalle_Grabar / _Eliminar (a book document's line,
'                                       FormEContDocEdit, and its Eliminar): saves or deletes the line as a
'                                       save or delete verb does, then the document's Neto and Exento, which
'                                       FormEContDoc2 shows read-only and reloads after the line, are the
'                                       Valor of its Afecto and Exento lines (Chequea_Total compares them),
'                                       its Suma that of all its lines, and its Total as FormEContDoc2's
'                                       Calcula_Totales works it out.
' A book document's voucher, of its month (Ano, Mes; dated FechaDoc, or the month's last day when FechaDoc
' falls in another month), Traspaso, Automatica, with the glosa "Centraliza <TipoDoc> Nº<NroDoc>" and the
' document's IdLibroCabeza: its lines (contlibrodetalle: account, result centre, classifier, Valor) on the
' document's side, Debe (Haber in the Ventas book), and against them, as FormEContDoc2's Calcula_Totales
' makes up the Total, the year's parameter accounts (contparametros, Parámetros Anuales): the VAT on the
' document's side (Ventas: CuentaIvaDebito; the other books: IvaRecuperable to CuentaIvaCredito, IvaUsoComun
' to CuentaIvaCreditoUC, IvaNRMonto to CuentaIvaCreditoNR and what the breakdown leaves to CuentaIvaCredito;
' none in Honorarios, whose Total holds no VAT), CredConstruc (CuentaCredito65), IvaRet (CuentaRetHonorarios
' in Honorarios, else CuentaIvaRetCompras) and the Total on the other side, the Total to the book's account
' (Compras CuentaProveedores, Ventas CuentaClientes, Honorarios CuentaHonorxPagar, Otras compras
' CuentaOtrasComxPagar). A type of Operacion R (a credit note) swaps the sides; a negative amount goes to the
' other side; a type never posted (Libro LCX or LVX, a guide) makes none. Every line carries the document's
' type, number, dates, person and IdLibroCabeza.
Imports System.Globalization

Partial Public Class Interprete

    Private Sub ReglaCentraliza(ByVal nombre As String, ByVal cabeza() As String, ByVal t As Tabla, ByVal args As List(Of Argumento), ByVal resp As Respuesta)
        Select Case cabeza(0).ToLowerInvariant()
            Case "centraliza"
                Dim doc = CabezaDe(t.Nombre, "IdLibroCabeza", If(Arg(args, "IdLibroCabeza") Is Nothing, Nothing, Arg(args, "IdLibroCabeza").Valor))
                If doc IsNot Nothing Then Centraliza(t, doc, If(Texto(args, "estadocont") <> "", Texto(args, "estadocont"), Campo(doc, "EstadoCont")), Texto(args, "tipodoc"), False)
            Case "centralizames"
                For Each doc In t.Filas.Where(Function(f) {"Cliente", "Empresa"}.All(Function(n) Valores.Iguales(Campo(f, n), Texto(args, n), "nvarchar")) AndAlso
                    Valores.Iguales(Campo(f, "tipolibro"), Texto(args, "TIPOLIBRO"), "nvarchar") AndAlso Valores.Iguales(Campo(f, "Ano"), Entero(args, "Ano"), "int") AndAlso
                    Valores.Iguales(Campo(f, "Mes"), Entero(args, "Mes"), "int") AndAlso Not Valores.Iguales(Campo(f, "EstadoCont"), "Centralizado", "nvarchar") AndAlso
                    Not Valores.Iguales(Campo(f, "EstadoCont"), "Anulada", "nvarchar")).ToList()
                    Centraliza(t, doc, "Centralizado", "", True)
                Next
            Case "remcentraliza"
                CentralizaRemuneraciones(t, args)
            Case "trasladadte"
                Dim id As Object = If(Arg(args, "IdLibroCabeza") Is Nothing, Nothing, Arg(args, "IdLibroCabeza").Valor)
                For Each l In Almacen.ObtenTabla(BaseDatos, "FE_DocDetalle").Filas.Where(Function(x) Valores.Iguales(Campo(x, "IdDTECabeza"), If(Arg(args, "IdDTECabeza") Is Nothing, Nothing, Arg(args, "IdDTECabeza").Valor), "bigint")).
                    OrderBy(Function(x) ANumero(Campo(x, "IdDTEDetalle"))).ToList()
                    t.Filas.Add(Convertida(t, New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase) From {
                        {"IdLibroDetalle", t.SiguienteNumero("IdLibroDetalle")}, {"IdLibroCabeza", id}, {"TipoTotal", If(ANumero(Campo(l, "indexe")) <> 0D, "Exento", "Afecto")},
                        {"CResultado", Campo(l, "CResultado")}, {"Descripcion", Campo(l, "NmbItem")}, {"Valor", Campo(l, "montoitem")}}))
                Next
            Case "lineaslibro"
                LineasLibro(nombre, t, Almacen.ObtenTabla(BaseDatos, cabeza(2)), cabeza, args, resp)
                Return
            Case "importa"
                Dim nuevo = CabezaDe(t.Nombre, "IdLibroCabeza", Importa(t, cabeza(2), args))
                resp.Conjuntos.Add(Resultado(nombre, t, New List(Of Dictionary(Of String, Object)) From {nuevo}, Nothing))
                Return
            Case "traslada"
                Dim id As Long = Traslada(args)
                Dim salida As Argumento = Arg(args, "IdLibroCabezaAct")
                If salida IsNot Nothing AndAlso salida.Par IsNot Nothing Then salida.Par.Valor = id
        End Select
        resp.Conjuntos.Add(New Conjunto With {.Comando = CmdExec})
    End Sub

    ' A book document's line saved or deleted, then the document's amounts from its lines.
    Private Sub LineasLibro(ByVal nombre As String, ByVal t As Tabla, ByVal libros As Tabla, ByVal cabeza() As String, ByVal args As List(Of Argumento), ByVal resp As Respuesta)
        Dim documentos As New List(Of Object)
        If nombre.EndsWith("_Eliminar", StringComparison.OrdinalIgnoreCase) Then
            Renombra(t, args)
            Dim filas = Selecciona(t, args, Nothing)
            For Each f In filas
                documentos.Add(Campo(f, "IdLibroCabeza"))
                t.Filas.Remove(f)
            Next
            resp.Conjuntos.Add(New Conjunto With {.Comando = CmdDelete, .Cuenta = filas.Count})
        Else
            documentos.Add(Campo(GrabaRegla(nombre, cabeza, t, args, resp), "IdLibroCabeza"))
        End If
        For Each id In documentos
            Dim doc = CabezaDe(libros.Nombre, "IdLibroCabeza", id)
            If doc Is Nothing Then Continue For
            Dim lineas = t.Filas.Where(Function(l) Valores.Iguales(Campo(l, "IdLibroCabeza"), id, "bigint")).ToList()
            Dim suma = Function(tipo As String) lineas.Where(Function(l) tipo = "" OrElse Valores.Iguales(Campo(l, "TipoTotal"), tipo, "nvarchar")).Sum(Function(l) ANumero(Campo(l, "Valor")))
            Dim monto = Function(n As String) ANumero(Campo(doc, n))
            doc("Neto") = suma("Afecto")
            doc("Exento") = suma("Exento")
            doc("Suma") = suma("")
            doc("Total") = If(Valores.Iguales(Campo(doc, "tipolibro"), "Honorarios", "nvarchar"), monto("Neto") + monto("Exento") - monto("IvaRet"),
                monto("Neto") + monto("Exento") + monto("Iva") + monto("Especifico") + monto("EspecificoRecu") - monto("CredConstruc") - monto("IvaRet"))
            For Each n In {"Neto", "Exento", "Suma", "Total"}
                doc(n) = Valores.Convierte(doc(n), libros.TipoDe(n))
            Next
        Next
    End Sub

    ' The document's voucher, unless it has one (or, cuadrados, unless it squares); the document takes its
    ' IdMovto and the state given.
    Private Sub Centraliza(ByVal t As Tabla, ByVal doc As Dictionary(Of String, Object), ByVal estado As Object, ByVal tipoDoc As String, ByVal cuadrados As Boolean)
        Dim id As Object = Campo(doc, "IdLibroCabeza")
        Dim previo = CabezaDe("contmovtocabeza", "IdLibroCabeza", id)
        If previo Is Nothing Then
            Dim lineas = LineasDeDocumento(doc, If(tipoDoc <> "", tipoDoc, Convert.ToString(Campo(doc, "TipoDoc"))))
            If lineas Is Nothing OrElse lineas.Count = 0 Then Return
            If cuadrados AndAlso (lineas.Sum(Function(l) ANumero(Campo(l, "Debe"))) <> lineas.Sum(Function(l) ANumero(Campo(l, "Haber"))) OrElse
                lineas.Any(Function(l) Valores.Vacio("Cuenta", Campo(l, "Cuenta")))) Then Return
            Dim ano As Integer = CInt(ANumero(Campo(doc, "Ano"))), mes As Integer = CInt(ANumero(Campo(doc, "Mes")))
            Dim dia As Date = Fecha(Campo(doc, "FechaDoc"))
            If mes < 1 OrElse mes > 12 OrElse ano < 1 Then
                ano = dia.Year
                mes = dia.Month
            ElseIf dia.Year <> ano OrElse dia.Month <> mes Then
                dia = DateSerial(ano, mes + 1, 0)
            End If
            NuevoVoucher(New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase) From {
                {"Cliente", Campo(doc, "Cliente")}, {"Empresa", Campo(doc, "Empresa")}, {"Ano", ano}, {"Mes", mes}, {"Fecha", dia},
                {"Glosa", "Centraliza " & Convert.ToString(Campo(doc, "TipoDoc")).Trim() & " Nº" & Convert.ToString(Campo(doc, "NroDoc"), CultureInfo.InvariantCulture)},
                {"IdLibroCabeza", id}}, lineas)
            previo = CabezaDe("contmovtocabeza", "IdLibroCabeza", id)
        End If
        t.AgregaColumna("IdMovto", "bigint")
        doc("IdMovto") = Valores.Convierte(Campo(previo, "IdMovto"), "bigint")
        doc("EstadoCont") = Valores.Convierte(estado, t.TipoDe("EstadoCont"))
    End Sub

    ' The voucher lines of a book document (the header comment); Nothing for a type never posted.
    Private Function LineasDeDocumento(ByVal doc As Dictionary(Of String, Object), ByVal tipoDoc As String) As List(Of Dictionary(Of String, Object))
        Dim tipo = Almacen.ObtenTabla(BaseDatos, "Admin_TipoDoc").Filas.FirstOrDefault(Function(x) Valores.Iguales(Campo(x, "TipoDoc"), tipoDoc, "nvarchar"))
        If tipo IsNot Nothing AndAlso ({"LCX", "LVX"}.Any(Function(l) Valores.Iguales(Campo(tipo, "Libro"), l, "nvarchar")) OrElse Valores.Iguales(Campo(tipo, "EsGuia"), "Si", "nvarchar")) Then Return Nothing
        Dim libro As String = Convert.ToString(Campo(doc, "tipolibro")).Trim()
        Dim par = Almacen.ObtenTabla(BaseDatos, "contparametros").Filas.LastOrDefault(Function(p) {"Cliente", "Empresa"}.All(Function(n) Valores.Iguales(Campo(p, n), Campo(doc, n), "nvarchar")) AndAlso
            Valores.Iguales(Campo(p, "Ano"), Campo(doc, "Ano"), "int"))
        Dim cuenta = Function(n As String) If(par Is Nothing, Nothing, Campo(par, n))
        Dim monto = Function(n As String) ANumero(Campo(doc, n))
        Dim lado As Boolean = Not libro.Equals("Ventas", StringComparison.OrdinalIgnoreCase)
        If tipo IsNot Nothing AndAlso Valores.Iguales(Campo(tipo, "Operacion"), "R", "nvarchar") Then lado = Not lado
        Dim glosa As Object = If(Valores.Vacio("Descripcion", Campo(doc, "Descripcion")), Campo(doc, "Nombre"), Campo(doc, "Descripcion"))
        Dim lineas As New List(Of Dictionary(Of String, Object))
        Dim agrega = Sub(c As Object, valor As Decimal, alDebe As Boolean, texto As Object, centro As Object, clasificador As Object)
                         If valor = 0D Then Return
                         If valor < 0D Then
                             valor = -valor
                             alDebe = Not alDebe
                         End If
                         Dim l = LineaDeVoucher(c, valor, alDebe, texto, centro)
                         l("Clasificador") = clasificador
                         For Each n In {"TipoDoc", "NroDoc", "FechaDoc", "FechaVence", "IdLibroCabeza", "IdPer", "Rut"}
                             l(n) = Campo(doc, n)
                         Next
                         lineas.Add(l)
                     End Sub
        For Each l In Almacen.ObtenTabla(BaseDatos, "contlibrodetalle").Filas.Where(Function(x) Valores.Iguales(Campo(x, "IdLibroCabeza"), Campo(doc, "IdLibroCabeza"), "bigint")).
            OrderBy(Function(x) ANumero(Campo(x, "IdLibroDetalle"))).ToList()
            agrega(Campo(l, "CuentaContable"), ANumero(Campo(l, "Valor")), lado, If(Valores.Vacio("Descripcion", Campo(l, "Descripcion")), glosa, Campo(l, "Descripcion")), Campo(l, "CResultado"), Campo(l, "Clasificador"))
        Next
        If Not libro.Equals("Honorarios", StringComparison.OrdinalIgnoreCase) Then
            If libro.Equals("Ventas", StringComparison.OrdinalIgnoreCase) Then
                agrega(cuenta("CuentaIvaDebito"), monto("Iva"), lado, glosa, Nothing, Nothing)
            Else
                agrega(cuenta("CuentaIvaCredito"), monto("IvaRecuperable"), lado, glosa, Nothing, Nothing)
                agrega(cuenta("CuentaIvaCreditoUC"), monto("IvaUsoComun"), lado, glosa, Nothing, Nothing)
                agrega(cuenta("CuentaIvaCreditoNR"), monto("IvaNRMonto"), lado, glosa, Nothing, Nothing)
                agrega(cuenta("CuentaIvaCredito"), monto("Iva") - monto("IvaRecuperable") - monto("IvaUsoComun") - monto("IvaNRMonto"), lado, glosa, Nothing, Nothing)
            End If
            agrega(cuenta("CuentaCredito65"), monto("CredConstruc"), Not lado, glosa, Nothing, Nothing)
        End If
        agrega(cuenta(If(libro.Equals("Honorarios", StringComparison.OrdinalIgnoreCase), "CuentaRetHonorarios", "CuentaIvaRetCompras")), monto("IvaRet"), Not lado, glosa, Nothing, Nothing)
        Dim total As String = If(libro.Equals("Ventas", StringComparison.OrdinalIgnoreCase), "CuentaClientes", If(libro.Equals("Honorarios", StringComparison.OrdinalIgnoreCase), "CuentaHonorxPagar",
            If(libro.Equals("Otras compras", StringComparison.OrdinalIgnoreCase), "CuentaOtrasComxPagar", "CuentaProveedores")))
        agrega(cuenta(total), monto("Total"), Not lado, glosa, Nothing, Nothing)
        Return lineas
    End Function

    ' A voucher line: the account, the amount as Debe or Haber, its glosa and result centre.
    Private Function LineaDeVoucher(ByVal cuenta As Object, ByVal valor As Decimal, ByVal alDebe As Boolean, ByVal glosa As Object, ByVal centro As Object) As Dictionary(Of String, Object)
        Return New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase) From {
            {"Cuenta", cuenta}, {"Debe", If(alDebe, valor, 0D)}, {"Haber", If(alDebe, 0D, valor)}, {"Glosa", glosa}, {"CResultado", centro}}
    End Function

    ' Adds a voucher: the header's values given (Cliente, Empresa, Ano, Mes, Fecha, Glosa...), Traspaso,
    ' Pendiente, Automatica, the company's next NroMovto unless one is given, TotalDebe and TotalHaber of its
    ' lines; each line takes the voucher's IdMovto, client and company. Its IdMovto.
    Private Function NuevoVoucher(ByVal datos As Dictionary(Of String, Object), ByVal lineas As List(Of Dictionary(Of String, Object))) As Long
        Dim cabezas As Tabla = Almacen.ObtenTabla(BaseDatos, "contmovtocabeza"), detalle As Tabla = Almacen.ObtenTabla(BaseDatos, "contmovtodetalle")
        Dim id As Long = cabezas.SiguienteNumero("IdMovto")
        Dim cabeza As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase) From {
            {"IdMovto", id}, {"TipoMovto", "Traspaso"}, {"EstadoCont", "Pendiente"}, {"TipoDigitacion", "Automatica"},
            {"TotalDebe", lineas.Sum(Function(l) ANumero(Campo(l, "Debe")))}, {"TotalHaber", lineas.Sum(Function(l) ANumero(Campo(l, "Haber")))}}
        For Each kv In datos
            cabeza(kv.Key) = kv.Value
        Next
        If Not cabeza.ContainsKey("NroMovto") Then
            cabeza("NroMovto") = Siguiente(cabezas, "NroMovto", {"Cliente", "Empresa"}.Select(Function(n) New Argumento With {.Nombre = n, .Valor = datos(n)}).ToList())
        End If
        cabezas.Filas.Add(Convertida(cabezas, cabeza))
        For Each l In lineas
            l("IdMovtoDet") = detalle.SiguienteNumero("IdMovtoDet")
            l("IdMovto") = id
            l("Cliente") = datos("Cliente")
            l("Empresa") = datos("Empresa")
            detalle.Filas.Add(Convertida(detalle, l))
        Next
        Return id
    End Function

    ' The row with each value as the table's column holds it; a column the table lacks keeps the value as
    ' it is and is not added, so that the searches that pass it (the voucher lines' @Cliente, which the
    ' Vouchers screen's own lines do not hold) go on ignoring it.
    Private Function Convertida(ByVal t As Tabla, ByVal fila As Dictionary(Of String, Object)) As Dictionary(Of String, Object)
        Return fila.ToDictionary(Function(kv) kv.Key, Function(kv) If(t.TieneColumna(kv.Key), Valores.Convierte(kv.Value, t.TipoDe(kv.Key)), kv.Value), StringComparer.OrdinalIgnoreCase)
    End Function

    ' TORVEREX_RemCentraliza_Procesar: the month's voucher of the payroll (the header comment).
    Private Sub CentralizaRemuneraciones(ByVal t As Tabla, ByVal args As List(Of Argumento))
        Dim cliente As String = Texto(args, "Cliente"), empresa As String = Texto(args, "Empresa")
        Dim ano As Integer = Entero(args, "Ano"), mes As Integer = Entero(args, "Mes")
        Dim variables = VariablesDelMes(cliente, empresa, ano, mes)
        Dim lineas As New List(Of Dictionary(Of String, Object))
        For Each p In t.Filas.Where(Function(f) Valores.Iguales(Campo(f, "Cliente"), cliente, "nvarchar") AndAlso Valores.Iguales(Campo(f, "Empresa"), empresa, "nvarchar")).
            OrderBy(Function(f) ANumero(Campo(f, "IdCentralizaPara"))).ToList()
            Dim lado As String = Convert.ToString(Campo(p, "DebeHaber")).Trim()
            Dim variable = variables.FirstOrDefault(Function(v) Not Valores.Vacio("CodVar", Campo(p, "CodVar")) AndAlso Valores.Iguales(Campo(v, "CodVar"), Campo(p, "CodVar"), "nvarchar"))
            If variable Is Nothing OrElse Not (lado.StartsWith("D", StringComparison.OrdinalIgnoreCase) OrElse lado.StartsWith("H", StringComparison.OrdinalIgnoreCase)) Then Continue For
            Dim nAlias As String = Convert.ToString(Campo(variable, "NAlias")).Trim()
            Dim valor As Decimal = FichasDelMes(cliente, empresa, ano, mes, Campo(p, "CResultado"), 0).Sum(Function(f)
                                                                                                               Dim vs = ValoresDeFicha(f, ano, mes)
                                                                                                               Return If(vs.ContainsKey(nAlias), ANumero(vs(nAlias)), 0D)
                                                                                                           End Function)
            If valor = 0D Then Continue For
            Dim alDebe As Boolean = lado.StartsWith("D", StringComparison.OrdinalIgnoreCase) Xor valor < 0D
            lineas.Add(LineaDeVoucher(Campo(p, "Cuenta"), Math.Abs(valor), alDebe, If(Valores.Vacio("Nombre", Campo(p, "Nombre")), Texto(args, "Glosa"), Campo(p, "Nombre")), Campo(p, "CResultado")))
        Next
        If lineas.Count = 0 Then Return
        Dim dia As Date? = FechaArg(args, "Fecha")
        NuevoVoucher(New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase) From {
            {"Cliente", cliente}, {"Empresa", empresa}, {"Ano", ano}, {"Mes", mes}, {"Fecha", If(dia, DateSerial(ano, mes + 1, 0))}, {"Glosa", Texto(args, "Glosa")}}, lineas)
    End Sub

    ' TORVEREX_contlibrocabeza_Importar: the book document of an imported line (the header comment); its id.
    Private Function Importa(ByVal libros As Tabla, ByVal libro As String, ByVal args As List(Of Argumento)) As Long
        Dim detalle As Tabla = Almacen.ObtenTabla(BaseDatos, "contlibrodetalle")
        Dim id As Long = libros.SiguienteNumero("IdLibroCabeza")
        Dim doc As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        For Each n In {"Cliente", "Empresa", "TipoDoc", "NroDoc", "FechaDoc", "Rut", "Neto", "Exento", "Iva", "Total"}
            doc(n) = If(Arg(args, n) Is Nothing, Nothing, Arg(args, n).Valor)
        Next
        Dim persona = Almacen.ObtenTabla(BaseDatos, "mpersonas").Filas.LastOrDefault(Function(p) Valores.Iguales(Campo(p, "Cliente1"), doc("Cliente"), "nvarchar") AndAlso
            Valores.Iguales(Campo(p, "Empresa"), doc("Empresa"), "nvarchar") AndAlso Valores.Iguales(Campo(p, "Rut"), doc("Rut"), "nvarchar"))
        doc("IdPer") = If(persona Is Nothing, Nothing, Campo(persona, "IdPer"))
        doc("Nombre") = Texto(args, "RazonSocial")
        doc("Suma") = ANumero(doc("Neto")) + ANumero(doc("Exento"))
        doc("TotalDoc") = doc("Total")
        doc("IdLibroCabeza") = id
        doc("tipolibro") = libro
        doc("Ano") = Entero(args, "Ano")
        doc("Mes") = Entero(args, "Mes")
        doc("NroCorr") = Siguiente(libros, "NroCorr", {"Cliente", "Empresa"}.Select(Function(n) New Argumento With {.Nombre = n, .Valor = doc(n)}).ToList())
        doc("EstadoCont") = "Pendiente"
        doc("EstadoAprobado") = "Por Aprobar"
        doc("TipoDigitacion") = "Automatica"
        Dim fila = Convertida(libros, doc)
        libros.Filas.Add(fila)
        Copia(libros, fila)
        For Each tipo In {"Afecto", "Exento"}
            Dim valor As Decimal = ANumero(doc(If(tipo = "Afecto", "Neto", "Exento")))
            If valor = 0D Then Continue For
            detalle.Filas.Add(Convertida(detalle, New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase) From {
                {"IdLibroDetalle", detalle.SiguienteNumero("IdLibroDetalle")}, {"IdLibroCabeza", id}, {"TipoTotal", tipo}, {"Valor", valor}}))
        Next
        Return id
    End Function

    ' TORVEREX_compdoccabeza_Trasladar: the book document of a work's document (the header comment); its id.
    Private Function Traslada(ByVal args As List(Of Argumento)) As Long
        Dim libro As String = Texto(args, "Libro")
        Dim ventas As Boolean = libro.Equals("Ventas", StringComparison.OrdinalIgnoreCase)
        Dim origen = CabezaDe(If(ventas, "ventadoccabeza", "compdoccabeza"), "IdCabeza", If(Arg(args, "IdCabeza") Is Nothing, Nothing, Arg(args, "IdCabeza").Valor))
        If origen Is Nothing Then Return 0
        If Not Valores.Vacio("IdLibroCabeza", Campo(origen, "IdLibroCabeza")) Then Return CLng(ANumero(Campo(origen, "IdLibroCabeza")))
        Dim libros As Tabla = Almacen.ObtenTabla(BaseDatos, "contlibrocabeza"), detalle As Tabla = Almacen.ObtenTabla(BaseDatos, "contlibrodetalle")
        Dim id As Long = libros.SiguienteNumero("IdLibroCabeza")
        Dim doc As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        For Each n In {"Cliente", "Empresa", "TipoDoc", "NroDoc", "FechaDoc", "FechaVence", "FEmision", "FormaPago", "IdPer", "Rut", "Nombre", "Descripcion"}
            doc(n) = Campo(origen, n)
        Next
        ' The amounts the book screen shows, 0 where the document holds none.
        For Each n In {"Neto", "Exento", "Iva", "Especifico", "EspecificoRecu", "IvaRet", "Total", "CredConstruc", "PorcIvaRet", "IvaActivoFijo", "IvaUsoComun", "IvaNRMonto"}
            doc(n) = ANumero(Campo(origen, n))
        Next
        doc("Suma") = If(Campo(origen, "Suma"), ANumero(doc("Neto")) + ANumero(doc("Exento")))
        doc("TotalDoc") = If(Campo(origen, "TotalDoc"), doc("Total"))
        doc("IdLibroCabeza") = id
        doc("tipolibro") = libro
        doc("Ano") = Entero(args, "Ano")
        doc("Mes") = Entero(args, "Mes")
        doc("NroCorr") = Siguiente(libros, "NroCorr", {"Cliente", "Empresa"}.Select(Function(n) New Argumento With {.Nombre = n, .Valor = Campo(origen, n)}).ToList())
        doc("EstadoCont") = "Pendiente"
        doc("EstadoAprobado") = "Por Aprobar"
        doc("TipoDigitacion") = "Automatica"
        doc("IvaRecuperable") = Campo(origen, "Iva")
        Dim fila = Convertida(libros, doc)
        libros.Filas.Add(fila)
        Copia(libros, fila)
        For Each l In Almacen.ObtenTabla(BaseDatos, If(ventas, "ventadocdetalle", "compdocdetalle")).Filas.
            Where(Function(x) Valores.Iguales(Campo(x, "IdCabeza"), Campo(origen, "IdCabeza"), "bigint")).OrderBy(Function(x) ANumero(Campo(x, "IdDetalle"))).ToList()
            detalle.Filas.Add(Convertida(detalle, New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase) From {
                {"IdLibroDetalle", detalle.SiguienteNumero("IdLibroDetalle")}, {"IdLibroCabeza", id},
                {"TipoTotal", If(Valores.Iguales(Campo(l, "LineaExenta"), "Si", "nvarchar"), "Exento", "Afecto")},
                {"CuentaContable", Campo(l, "CuentaContable")}, {"CResultado", Campo(l, "CResultado")}, {"Descripcion", Campo(l, "Nombre")}, {"Valor", Campo(l, "SubTot")}}))
        Next
        Dim origenes As Tabla = Almacen.ObtenTabla(BaseDatos, If(ventas, "ventadoccabeza", "compdoccabeza"))
        origenes.AgregaColumna("IdLibroCabeza", "bigint")
        origen("IdLibroCabeza") = id
        Return id
    End Function
End Class
