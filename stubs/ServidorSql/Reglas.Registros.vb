' Stand-in for SQL Server (re-saved records and the columns a reopen or a list reads): what
' the schema's `une` lines (columns a read takes from another table, as the procedure's join would)
' and `calcula` lines (a column a save works out from the others it passes) do, the value a column
' answers where a row holds none (`Col type=value`), and the `niveles` rule (a class with the codes
' and names of the classes above it).
Imports System.Globalization

Partial Public Class Interprete

    ' The rows as a read answers them: copies that take the table's `une` columns from the other
    ' table's last matching row (RemFicha_Editar: the ficha's contact's Celular).
    Private Function Une(ByVal t As Tabla, ByVal filas As List(Of Dictionary(Of String, Object))) As List(Of Dictionary(Of String, Object))
        If Not Almacen.UneTabla.ContainsKey(t.Nombre) Then Return filas
        Return filas.Select(Function(f)
                                Dim leida = New Dictionary(Of String, Object)(f, StringComparer.OrdinalIgnoreCase)
                                Copia(t, leida, Nothing, Almacen.UneTabla)
                                Return leida
                            End Function).ToList()
    End Function

    ' calcula <Table>: Col = A / B   a save that passes A and B sets Col to A over B (0 when B is 0):
    ' a budget line's unit price from the subtotal and quantity its screens send; Col = A - B: A less B (what a
    ' several-location exit line had left to give, its budget less what was given before it); Col = A si Col2=value
    ' sino B: each save sets Col to A where the row holds Col2=value, else B (a user's right is Activo where Ver allows).
    Private Sub Calcula(ByVal t As Tabla, ByVal fila As Dictionary(Of String, Object), ByVal dadas As List(Of Argumento))
        Dim lista As List(Of String()) = Nothing
        If Not Almacen.CalculaTabla.TryGetValue(t.Nombre, lista) Then Return
        For Each c In lista
            If c(1).Contains(" si ") Then
                t.AgregaColumna(c(0), "nvarchar")
                fila(c(0)) = Valores.Convierte(ValorEn(t, fila, c(1), dadas), t.TipoDe(c(0)))
                Continue For
            End If
            Dim p() As String = c(1).Split("/"c, "-"c).Select(Function(x) x.Trim()).ToArray()
            If p.Length <> 2 OrElse Not p.All(Function(x) dadas.Any(Function(a) String.Equals(a.Nombre, x, StringComparison.OrdinalIgnoreCase))) Then Continue For
            Dim divisor As Decimal = ANumero(Campo(fila, p(1)))
            t.AgregaColumna(c(0), "decimal")
            fila(c(0)) = Valores.Convierte(If(c(1).Contains("-"c), ANumero(Campo(fila, p(0))) - divisor, If(divisor = 0D, 0D, ANumero(Campo(fila, p(0))) / divisor)), t.TipoDe(c(0)))
        Next
    End Sub

    ' The value a column of the procedure's result (else of the table) answers where the row holds
    ' none (the schema's `Col type=value`: a selection box's False, a rate's 0; a binary column's
    ' value written 0x..., a blank picture).
    Private Function Defecto(ByVal proc As String, ByVal t As Tabla, ByVal col As String, ByVal v As Object) As Object
        If v IsNot Nothing Then Return v
        Dim d As String = Nothing
        If Almacen.DefectoColumna.TryGetValue(proc & "|" & col, d) OrElse Almacen.DefectoColumna.TryGetValue(t.Nombre & "|" & col, d) Then
            If t.TipoDe(col) = "varbinary" AndAlso d.StartsWith("0x") Then Return Enumerable.Range(0, (d.Length - 2) \ 2).Select(Function(k) Convert.ToByte(d.Substring(2 + 2 * k, 2), 16)).ToArray()
            Return d
        End If
        Return Nothing
    End Function

    ' niveles <Table> <CodeCol>: Name = level NameCol, ...   the selected rows (names by containment)
    ' whose code is of the deepest level listed, each with its code cut to each listed level (the
    ' rest zero-filled: the class above it) as Name, and that class's name as NameCol. The lengths of
    ' the levels are the company's RecCantNivel1..5 (opciones), as FormERecursosClase builds its codes.
    ' An argument named Bajo (Arg>Bajo) keeps the classes under that class alone (its code cut to the
    ' level above: the class lists of Gestión de Compras and the resources' search, by the class picked above).
    Private Sub Niveles(ByVal nombre As String, ByVal t As Tabla, ByVal cabeza() As String, ByVal niveles As List(Of String()), ByVal args As List(Of Argumento), ByVal resp As Respuesta)
        Renombra(t, args)
        Dim codigo As String = cabeza(2)
        Dim bajo As String = Convert.ToString(Arg(args, "Bajo")?.Valor, CultureInfo.InvariantCulture).Trim()
        Dim cliente As Object = Arg(args, "Cliente")?.Valor, empresa As Object = Arg(args, "Empresa")?.Valor
        Dim op = Almacen.ObtenTabla(BaseDatos, "opciones").Filas.FirstOrDefault(Function(o) Valores.Iguales(Campo(o, "Cliente"), cliente, "nvarchar") AndAlso Valores.Iguales(Campo(o, "Empresa"), empresa, "nvarchar"))
        Dim largos = Enumerable.Range(1, 5).Select(Function(k) If(op Is Nothing, 0, CInt(ANumero(Campo(op, "RecCantNivel" & k))))).ToArray()
        Dim total As Integer = largos.Sum()
        Dim hasta = Function(k As Integer) largos.Take(k).Sum()
        Dim pedidos = niveles.Select(Function(x) New With {.Nombre = x(0), .Nivel = CInt(x(1).Split(" "c)(0)), .NombreCol = x(1).Split(" "c).Last()}).ToList()
        Dim ultimo As Integer = pedidos.Max(Function(x) x.Nivel)
        Dim c As New Conjunto With {.Comando = CmdSelect, .Columnas = New List(Of Columna)}
        For Each x In pedidos
            c.Columnas.Add(New Columna With {.Nombre = x.Nombre})
            c.Columnas.Add(New Columna With {.Nombre = x.NombreCol})
        Next
        Dim nombreDe = Function(cod As String) Campo(t.Filas.FirstOrDefault(Function(f) Valores.Iguales(Campo(f, codigo), cod, "nvarchar") AndAlso
            (cliente Is Nothing OrElse Valores.Iguales(Campo(f, "Cliente"), cliente, "nvarchar")) AndAlso (empresa Is Nothing OrElse Valores.Iguales(Campo(f, "Empresa"), empresa, "nvarchar"))), "Nombre")
        For Each f In Filtra(t, args, nombre, "buscar")
            Dim cod As String = Convert.ToString(Campo(f, codigo), CultureInfo.InvariantCulture).Trim()
            If total = 0 OrElse cod.Length <> total OrElse cod.Substring(hasta(ultimo - 1), largos(ultimo - 1)).Trim("0"c) = "" Then Continue For
            If cod.Substring(hasta(ultimo)).Trim("0"c) <> "" Then Continue For
            If bajo <> "" AndAlso Not bajo.StartsWith(cod.Substring(0, hasta(ultimo - 1))) Then Continue For
            Dim fila As New List(Of Object)
            For Each x In pedidos
                Dim arriba As String = cod.Substring(0, hasta(x.Nivel)).PadRight(total, "0"c)
                fila.Add(arriba)
                fila.Add(If(arriba = cod, Campo(f, "Nombre"), nombreDe(arriba)))
            Next
            c.Filas.Add(fila.ToArray())
        Next
        resp.Conjuntos.Add(c)
    End Sub

    ' A resource class's code cut to each of the company's first levels (the rest zero-filled, as `niveles`
    ' gives them) and that class's name (mrecclases): {code, name} a level; none where the class is empty.
    Private Function ClasesArriba(ByVal cliente As Object, ByVal empresa As Object, ByVal clase As Object, ByVal niveles As Integer) As List(Of String())
        Dim r As New List(Of String())
        Dim cod As String = Convert.ToString(clase, CultureInfo.InvariantCulture).Trim()
        If cod = "" Then Return r
        Dim op = Almacen.ObtenTabla(BaseDatos, "opciones").Filas.FirstOrDefault(Function(o) Valores.Iguales(Campo(o, "Cliente"), cliente, "nvarchar") AndAlso Valores.Iguales(Campo(o, "Empresa"), empresa, "nvarchar"))
        Dim clases As Tabla = Almacen.ObtenTabla(BaseDatos, "mrecclases")
        Dim hasta As Integer = 0
        For k As Integer = 1 To niveles
            hasta = Math.Min(cod.Length, hasta + If(op Is Nothing, 0, CInt(ANumero(Campo(op, "RecCantNivel" & k)))))
            Dim arriba As String = cod.Substring(0, hasta).PadRight(cod.Length, "0"c)
            Dim fila = clases.Filas.LastOrDefault(Function(f) Valores.Iguales(Campo(f, "Clase"), arriba, "nvarchar") AndAlso
                Valores.Iguales(Campo(f, "Cliente"), cliente, "nvarchar") AndAlso Valores.Iguales(Campo(f, "Empresa"), empresa, "nvarchar"))
            r.Add(New String() {arriba, If(fila Is Nothing, Nothing, Convert.ToString(Campo(fila, "Nombre")))})
        Next
        Return r
    End Function

    ' otraempresa <Table> [+<Table>...] [<CodeCol> [<IdCol>...]]: TORVEREX_VIOpciones_duplicar_otrEmp (the import from another
    ' company of FormOpciones, FormVIRecclasesEn, FormVIproductosB and FormVIProductosE): the rows of @ClienteOrigen's
    ' @EmpresaOrigen copied to @ClienteDestino's @EmpresaDestino, those whose CodeCol the destination does not hold yet
    ' (without one: all, where the destination holds no row of the table), each with the next IdCols; the return status 1
    ' when it copied any, 0 when the destination already held them ("Datos ya existen importados.").
    Private Sub OtraEmpresa(ByVal t As Tabla, ByVal cabeza() As String, ByVal args As List(Of Argumento), ByVal resp As Respuesta)
        Dim de = Function(f As Dictionary(Of String, Object), lado As String) Valores.Iguales(Campo(f, "Cliente"), ValorArg(args, "Cliente" & lado), "nvarchar") AndAlso
                                                                             Valores.Iguales(Campo(f, "Empresa"), ValorArg(args, "Empresa" & lado), "nvarchar")
        Dim resto = cabeza.Skip(2).Where(Function(w) Not w.StartsWith("+")).ToArray()
        Dim codigo As String = resto.FirstOrDefault()
        ' A company imports nothing from itself.
        Dim misma As Boolean = {"Cliente", "Empresa"}.All(Function(n) Valores.Iguales(ValorArg(args, n & "Origen"), ValorArg(args, n & "Destino"), "nvarchar"))
        Dim copiadas As Integer = 0
        For Each tabla In {t}.Concat(cabeza.Skip(2).Where(Function(w) w.StartsWith("+")).Select(Function(w) Almacen.ObtenTabla(BaseDatos, w.Substring(1))))
            Dim destino = tabla.Filas.Where(Function(f) de(f, "Destino")).ToList()
            For Each o In tabla.Filas.Where(Function(f) Not misma AndAlso de(f, "Origen")).ToList()
                If If(codigo Is Nothing, destino.Count > 0, destino.Any(Function(f) Valores.Iguales(Campo(f, codigo), Campo(o, codigo), tabla.TipoDe(codigo)))) Then Continue For
                Dim nueva = New Dictionary(Of String, Object)(o, StringComparer.OrdinalIgnoreCase)
                nueva("Cliente") = Valores.Convierte(ValorArg(args, "ClienteDestino"), tabla.TipoDe("Cliente"))
                nueva("Empresa") = Valores.Convierte(ValorArg(args, "EmpresaDestino"), tabla.TipoDe("Empresa"))
                For Each id In resto.Skip(1)
                    nueva(id) = Valores.Convierte(tabla.SiguienteNumero(id), tabla.TipoDe(id))
                Next
                tabla.Filas.Add(nueva)
                copiadas += 1
            Next
        Next
        resp.Estado = If(copiadas > 0, 1, 0)
        resp.Conjuntos.Add(New Conjunto With {.Comando = CmdExec})
    End Sub

End Class
