' Stand-in for SQL Server (rule forms): the rooms' calendar of the sales notes, the
' store exits charged to an area and item, and plain SQL's column names that the schema's aliases give
' another name.
'   calendario <Lines> <RoomCol> <FromCol> <ToCol> <Header> <Key> [<Rooms> <RoomsCol>]
'                                       one row per room (id, ubicacion), and a column per day from the
'                                       FromCol argument's day to the ToCol argument's (named dd-MM-yyyy),
'                                       RESERVADO where a line of a header the other arguments select
'                                       holds the room from its FromCol to its ToCol day; the rooms are
'                                       those of <Rooms> the arguments select and those the lines name
'   consumos <Header> <Lines> <Key> [<Header> <Lines> <Key>]...: Col = Source, ...
'                                       each line (of Lines, by Key) of a header, with the header's
'                                       columns (each with its table's `une` columns: the names of the
'                                       resource, work, area and item), that has an area (CodigoArea): a store exit charged to
'                                       an area and item; the arguments select among them (client,
'                                       company, work, area, item, resource). A return to the store
'                                       (a TipoBod Devolucion...) counts its Cantidad and Total negative,
'                                       as the stock check does. The result has the procedure's columns,
'                                       each from the column of its name or the Source given
Imports System.Globalization

Partial Public Class Interprete

    ' True when the form is one of this file's and it answered.
    Private Function ReglaCalendarioConsumos(ByVal nombre As String, ByVal cabeza() As String, ByVal cambios As List(Of String()), ByVal t As Tabla, ByVal args As List(Of Argumento), ByVal resp As Respuesta) As Boolean
        Select Case cabeza(0).ToLowerInvariant()
            Case "calendario"
                resp.Conjuntos.Add(Calendario(cabeza, t, args))
            Case "consumos"
                resp.Conjuntos.Add(Consumos(nombre, cabeza, cambios, args))
            Case Else
                Return False
        End Select
        Return True
    End Function

    Private Function Calendario(ByVal cabeza() As String, ByVal lineas As Tabla, ByVal args As List(Of Argumento)) As Conjunto
        Dim colHab As String = cabeza(2), colDesde As String = cabeza(3), colHasta As String = cabeza(4)
        Dim desde As Argumento = Arg(args, colDesde), hasta As Argumento = Arg(args, colHasta)
        Dim otros = args.Where(Function(a) a IsNot desde AndAlso a IsNot hasta).ToList()
        Dim c As New Conjunto With {.Comando = CmdSelect, .Columnas = New List(Of Columna) From {
            New Columna With {.Nombre = "id", .Tipo = "bigint"}, New Columna With {.Nombre = "ubicacion"}}}
        Dim primero As Object = If(desde Is Nothing, Nothing, Valores.Convierte(desde.Valor, "date"))
        Dim ultimo As Object = If(hasta Is Nothing, Nothing, Valores.Convierte(hasta.Valor, "date"))
        If primero Is Nothing OrElse ultimo Is Nothing Then Return c
        Dim dias As New List(Of Date)
        Dim d As Date = CDate(primero)
        While d <= CDate(ultimo)
            dias.Add(d)
            c.Columnas.Add(New Columna With {.Nombre = d.ToString("dd-MM-yyyy", CultureInfo.InvariantCulture)})
            d = d.AddDays(1)
        End While
        ' The lines of the headers the arguments select (the client's and company's sales notes).
        Dim cabezas As Tabla = Almacen.ObtenTabla(BaseDatos, cabeza(5))
        Dim claves = Selecciona(cabezas, otros, Nothing).Select(Function(f) Campo(f, cabeza(6))).ToList()
        Dim propias = lineas.Filas.Where(Function(l) Convert.ToString(Campo(l, colHab)).Trim() <> "" AndAlso
            claves.Any(Function(k) Valores.Iguales(Campo(l, cabeza(6)), k, lineas.TipoDe(cabeza(6))))).ToList()
        Dim habitaciones As New List(Of String)
        If cabeza.Length > 8 Then
            Dim piezas As Tabla = Almacen.ObtenTabla(BaseDatos, cabeza(7))
            habitaciones.AddRange(Selecciona(piezas, otros, Nothing).Select(Function(f) Convert.ToString(Campo(f, cabeza(8))).Trim()).Where(Function(x) x <> ""))
        End If
        habitaciones.AddRange(propias.Select(Function(l) Convert.ToString(Campo(l, colHab)).Trim()))
        Dim id As Long = 0
        For Each hab In habitaciones.Distinct(StringComparer.OrdinalIgnoreCase).OrderBy(Function(x) x, StringComparer.OrdinalIgnoreCase)
            id += 1
            Dim fila As New List(Of Object) From {id, hab}
            Dim deLaPieza = propias.Where(Function(l) String.Equals(Convert.ToString(Campo(l, colHab)).Trim(), hab, StringComparison.OrdinalIgnoreCase)).ToList()
            For Each dia In dias
                Dim ocupada As Boolean = deLaPieza.Any(Function(l) Valores.Convierte(Campo(l, colDesde), "date") IsNot Nothing AndAlso Valores.Convierte(Campo(l, colHasta), "date") IsNot Nothing AndAlso
                    CDate(Valores.Convierte(Campo(l, colDesde), "date")) <= dia AndAlso dia <= CDate(Valores.Convierte(Campo(l, colHasta), "date")))
                fila.Add(If(ocupada, "RESERVADO", ""))
            Next
            c.Filas.Add(fila.ToArray())
        Next
        Return c
    End Function

    Private Function Consumos(ByVal nombre As String, ByVal cabeza() As String, ByVal cambios As List(Of String()), ByVal args As List(Of Argumento)) As Conjunto
        Dim cols As List(Of String()) = Nothing
        If Not Almacen.ColumnasProc.TryGetValue(nombre, cols) Then cols = New List(Of String())
        Dim c As New Conjunto With {.Comando = CmdSelect, .Columnas = cols.Select(Function(x) New Columna With {.Nombre = x(0), .Tipo = x(1)}).ToList()}
        Dim filtros = args.Where(Function(a) a.Nombre IsNot Nothing AndAlso Not a.SoloRespuesta() AndAlso Not Valores.Vacio(a.Nombre, a.Valor) AndAlso Not EsCero(a.Valor)).ToList()
        For k As Integer = 1 To cabeza.Length - 3 Step 3
            Dim cabezas As Tabla = Almacen.ObtenTabla(BaseDatos, cabeza(k)), lineas As Tabla = Almacen.ObtenTabla(BaseDatos, cabeza(k + 1))
            Dim clave As String = cabeza(k + 2)
            For Each h In Une(cabezas, cabezas.Filas.ToList())
                For Each l In Une(lineas, lineas.Filas.Where(Function(x) Valores.Iguales(Campo(x, clave), Campo(h, clave), lineas.TipoDe(clave))).ToList())
                    Dim fila = New Dictionary(Of String, Object)(h, StringComparer.OrdinalIgnoreCase)
                    For Each par In l
                        If par.Value IsNot Nothing Then fila(par.Key) = par.Value
                    Next
                    If Convert.ToString(Campo(fila, "CodigoArea")).Trim() = "" Then Continue For
                    If Not filtros.All(Function(a) fila.ContainsKey(a.Nombre) AndAlso Valores.Iguales(Campo(fila, a.Nombre), a.Valor, "nvarchar")) Then Continue For
                    If Convert.ToString(Campo(fila, "TipoBod")).StartsWith("Devolucion", StringComparison.OrdinalIgnoreCase) Then
                        For Each n In {"Cantidad", "Total"}
                            If fila.ContainsKey(n) AndAlso fila(n) IsNot Nothing Then fila(n) = -ANumero(fila(n))
                        Next
                    End If
                    c.Filas.Add(cols.Select(Function(x) Campo(fila, If(cambios.FirstOrDefault(Function(m) String.Equals(m(0), x(0), StringComparison.OrdinalIgnoreCase))?(1), x(0)))).ToArray())
                Next
            Next
        Next
        Return c
    End Function

    ' Plain SQL's WHERE columns: a name the table lacks that the schema's `alias <Table>: Name=Col` gives
    ' another column stands for that column (Llena_Obra's CodigoCliente of admin_UsuariosEmpObras).
    Private Function ColumnasSql(ByVal t As Tabla, ByVal conds As List(Of KeyValuePair(Of String, Object))) As List(Of KeyValuePair(Of String, Object))
        Dim nombres As Dictionary(Of String, String) = Nothing
        If Not Almacen.AliasColumna.TryGetValue(t.Nombre, nombres) Then Return conds
        Return conds.Select(Function(k) If(Not t.TieneColumna(k.Key) AndAlso nombres.ContainsKey(k.Key), New KeyValuePair(Of String, Object)(nombres(k.Key), k.Value), k)).ToList()
    End Function
End Class
