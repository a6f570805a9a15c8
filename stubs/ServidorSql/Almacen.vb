' Stand-in for SQL Server (the store): tables per database kept in memory while the server runs,
' loaded at start from the seed file, with the columns the program reads listed in the schema file.
Imports System.Globalization
Imports System.IO

Public Class Tabla
    Public Nombre As String
    Public Columnas As New List(Of String)
    Public Tipos As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Public Filas As New List(Of Dictionary(Of String, Object))

    Public Function TieneColumna(ByVal col As String) As Boolean
        Return Tipos.ContainsKey(col)
    End Function

    Public Sub AgregaColumna(ByVal col As String, ByVal tipo As String)
        If Tipos.ContainsKey(col) Then Return
        Columnas.Add(col)
        Tipos(col) = tipo
    End Sub

    ' The row's values in the table's column types; a column the table lacks is added with its value's type.
    Public Sub Tipifica(ByVal fila As Dictionary(Of String, Object))
        For Each n In fila.Keys.ToList()
            AgregaColumna(n, Valores.TipoDeValor(fila(n)))
            fila(n) = Valores.Convierte(fila(n), TipoDe(n))
        Next
    End Sub

    Public Function TipoDe(ByVal col As String) As String
        Dim t As String = Nothing
        If Tipos.TryGetValue(col, t) Then Return t
        Return "nvarchar"
    End Function

    Public Function NuevaFila() As Dictionary(Of String, Object)
        Return New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
    End Function

    ' Next number for a numbered key column: one more than the largest stored (an Id... column: or given).
    Public Function SiguienteNumero(ByVal col As String) As Long
        Dim max As Long = 0
        For Each f In Filas
            Dim v As Object = Nothing
            If f.TryGetValue(col, v) AndAlso v IsNot Nothing AndAlso Valores.EsNumero(v) Then
                If CLng(v) > max Then max = CLng(v)
            End If
        Next
        Return Identidad(col, max + 1)
    End Function

    ' Per Id... column, the largest number given: as SQL Server's identity, an id is never given
    ' twice, not even after its row is deleted (else a new sale lists the deleted one's states).
    Private Dados As New Dictionary(Of String, Long)(StringComparer.OrdinalIgnoreCase)

    Public Function Identidad(ByVal col As String, ByVal n As Long) As Long
        If Not Valores.EsId(col) Then Return n
        Dim dado As Long
        If Dados.TryGetValue(col, dado) AndAlso dado >= n Then n = dado + 1
        Dados(col) = n
        Return n
    End Function
End Class

Public Class Almacen
    ' Database name -> table name -> table, names case-insensitive.
    Private Bases As New Dictionary(Of String, Dictionary(Of String, Tabla))(StringComparer.OrdinalIgnoreCase)
    ' Schema: per table, the columns (and types) the program reads; per procedure whose result is
    ' not one table, its columns; per table, its key column where the program names one.
    Public ColumnasTabla As New Dictionary(Of String, List(Of String()))(StringComparer.OrdinalIgnoreCase)
    Public ColumnasProc As New Dictionary(Of String, List(Of String()))(StringComparer.OrdinalIgnoreCase)
    Public ClaveTabla As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    ' Another name of a table; per table, the column a procedure parameter of another name stands
    ' for; per procedure, the column each argument of an exec stands for, in order; per numbering
    ' procedure, the column it answers and the table column it numbers on.
    Public AliasTabla As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Public AliasColumna As New Dictionary(Of String, Dictionary(Of String, String))(StringComparer.OrdinalIgnoreCase)
    Public ParametrosProc As New Dictionary(Of String, List(Of String))(StringComparer.OrdinalIgnoreCase)
    Public SiguienteProc As New Dictionary(Of String, String())(StringComparer.OrdinalIgnoreCase)
    ' Per table, what a save copies from a row of another table, as the procedure's join would:
    ' {other table, "dest=src,...", "otherCol=col,..."} (copia lines, in order).
    Public CopiaTabla As New Dictionary(Of String, List(Of String()))(StringComparer.OrdinalIgnoreCase)
    ' The same for a read (une lines); per table, the columns a save works out (calcula lines); per
    ' "table or procedure|column", the value a column answers where a row holds none.
    Public UneTabla As New Dictionary(Of String, List(Of String()))(StringComparer.OrdinalIgnoreCase)
    Public CalculaTabla As New Dictionary(Of String, List(Of String()))(StringComparer.OrdinalIgnoreCase)
    Public DefectoColumna As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

    ' Per procedure, the parameters that are a mode or a flag, not a column (never matched), and
    ' the columns a search matches by containment besides names and descriptions; per kind of
    ' record TORVEREX_CONTROL_ELIMINA is asked about, its table and key column.
    Public ModoProc As New Dictionary(Of String, List(Of String))(StringComparer.OrdinalIgnoreCase)
    Public ContieneProc As New Dictionary(Of String, List(Of String))(StringComparer.OrdinalIgnoreCase)
    ' Per procedure, the argument whose value names the column its rule's rows come ordered by (`orden`).
    Public OrdenProc As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Public ControlTipo As New Dictionary(Of String, String())(StringComparer.OrdinalIgnoreCase)
    ' Per table, per column a save numbers, the columns whose rows it numbers among.
    Public NumeraTabla As New Dictionary(Of String, Dictionary(Of String, List(Of String)))(StringComparer.OrdinalIgnoreCase)
    ' Per "Table|Col" a `numera` line writes Col(n): the width its numbers are zero-filled to.
    Public AnchoNumera As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)

    Public Const BaseAdministracion As String = "Administracion"
    ' Per procedure, the rule it follows (Reglas.vb).
    Public ReglasProc As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

    ' The program reads its admin_* tables through both the admin connection and the client's own
    ' one (TORVEREX_admin_usuarios_Inicio, admin_Usuarios from Abre_Coneccion), so they live in the
    ' administration database whichever database the connection is in.
    Public Function ObtenTabla(ByVal baseDatos As String, ByVal nombre As String) As Tabla
        Dim otro As String = Nothing
        If AliasTabla.TryGetValue(nombre, otro) Then nombre = otro
        If nombre.StartsWith("admin", StringComparison.OrdinalIgnoreCase) Then baseDatos = BaseAdministracion
        Dim tablas As Dictionary(Of String, Tabla) = Nothing
        If Not Bases.TryGetValue(baseDatos, tablas) Then
            tablas = New Dictionary(Of String, Tabla)(StringComparer.OrdinalIgnoreCase)
            Bases(baseDatos) = tablas
        End If
        Dim t As Tabla = Nothing
        If Not tablas.TryGetValue(nombre, t) Then
            t = New Tabla With {.Nombre = nombre}
            Dim cols As List(Of String()) = Nothing
            If ColumnasTabla.TryGetValue(nombre, cols) Then
                For Each c In cols
                    t.AgregaColumna(c(0), c(1))
                Next
            End If
            tablas(nombre) = t
        End If
        Return t
    End Function

    ' The columns of a table's key from the schema (empty when none is stated).
    Public Function Claves(ByVal tabla As String) As List(Of String)
        Dim clave As String = Nothing
        If Not ClaveTabla.TryGetValue(tabla, clave) Then Return New List(Of String)
        Return clave.Split(","c).Select(Function(x) x.Trim()).Where(Function(x) x <> "").ToList()
    End Function

    ' The tables of a database that hold rows.
    Public Function Tablas(ByVal baseDatos As String) As List(Of Tabla)
        Dim deLaBase As Dictionary(Of String, Tabla) = Nothing
        If Not Bases.TryGetValue(baseDatos, deLaBase) Then Return New List(Of Tabla)
        Return deLaBase.Values.ToList()
    End Function

    ' A copy of the rows of every table of a database (a transaction's start), and putting it back (its rollback).
    Public Function CopiaFilas(ByVal baseDatos As String) As Dictionary(Of Tabla, List(Of Dictionary(Of String, Object)))
        Return Tablas(baseDatos).ToDictionary(Function(t) t, Function(t) t.Filas.Select(Function(f) New Dictionary(Of String, Object)(f, StringComparer.OrdinalIgnoreCase)).ToList())
    End Function

    Public Sub RestauraFilas(ByVal copia As Dictionary(Of Tabla, List(Of Dictionary(Of String, Object))))
        For Each t In copia.Keys
            t.Filas.Clear()
            t.Filas.AddRange(copia(t))
        Next
    End Sub

    ' Schema lines:  tabla <Name>: Col [type], Col [type]...
    '                proc <Procedure>: Col [type], ...
    '                clave <Table>: Col, Col=param, ...       (the key a save finds its row by; Col=param: the
    '                                                          column's stored value comes in param, as a rename's old name)
    '                numera <Table>: Col[(n)] por Col, ...    (a save numbers Col among the rows sharing those columns;
    '                                                          (n): as text of n digits, zero-filled)
    '                alias <Name>: <Table>                    (another name of the table)
    '                alias <Table>: param=Col, ...            (a procedure parameter that stands for a column)
    '                parametros <Procedure>: Col, Col, ...    (what each argument of an exec stands for, in order; blank: none)
    '                siguiente <Procedure>: Name = <Table>.Col (answers Name: one more than the largest Col of the matching rows)
    '                copia <Table>: Col[=OtherCol], ... de <Other> por OtherCol[=Col], ...
    '                                                         (a save copies those columns from the last matching row of Other)
    '                une <Table>: ... (as copia)              (a read takes those columns from the last matching row of Other;
    '                                                          por OtherCol='value': of Other's rows holding that value)
    '                calcula <Table>: Col = Col / Col         (a save that passes both works the column out;
    '                                 Col = A si Col=value sino B: each save, by the row's value)
    '                tabla|proc <Name>: Col type=value        (the column answers value where a row holds none)

    '                modo <Procedure>: param, ...             (parameters that are a mode or a flag: not matched)
    '                contiene <Procedure>: Col, ...           (free-text filters matched by containment)
    '                orden <Procedure>: <Arg>                 (its rule's rows in the order of the column the argument
    '                                                          names; Arg: a name, or a position as por's)
    '                control <Kind>: <Table>.Col [en <Holder>.Col Col=value...]
    '                                                         (what TORVEREX_CONTROL_ELIMINA's @Tipo names; en: its only holder)
    ' Types: nvarchar (default), int, bigint, smallint, tinyint, bit, decimal, money, float,
    ' datetime, date, varbinary.
    ' Rules:         regla <Procedure>: <rule> ...            (the rule of a procedure: see Reglas.vb; none: plain, whatever its verb)
    Public Sub CargaEsquema(ByVal ruta As String)
        For Each linea In File.ReadAllLines(ruta)
            Dim l As String = linea.Trim()
            If l = "" OrElse l.StartsWith("#") Then Continue For
            Dim dos As Integer = l.IndexOf(":"c)
            If dos < 0 Then Continue For
            Dim cabeza() As String = l.Substring(0, dos).Split(New Char() {" "c, ChrW(9)}, StringSplitOptions.RemoveEmptyEntries)
            If cabeza.Length <> 2 Then Continue For
            Dim resto As String = l.Substring(dos + 1)
            Select Case cabeza(0).ToLowerInvariant()
                Case "clave"
                    ClaveTabla(cabeza(1)) = resto.Trim()
                Case "alias"
                    If resto.Contains("=") Then
                        Dim cols As Dictionary(Of String, String) = Nothing
                        If Not AliasColumna.TryGetValue(cabeza(1), cols) Then
                            cols = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                            AliasColumna(cabeza(1)) = cols
                        End If
                        For Each parte In resto.Split(","c)
                            Dim p() As String = parte.Split("="c)
                            If p.Length = 2 Then cols(p(0).Trim()) = p(1).Trim()
                        Next
                    Else
                        AliasTabla(cabeza(1)) = resto.Trim()
                    End If
                Case "orden"
                    OrdenProc(cabeza(1)) = resto.Trim()
                Case "modo", "contiene"
                    Dim lista = resto.Split(","c).Select(Function(x) x.Trim()).Where(Function(x) x <> "").ToList()
                    If cabeza(0).ToLowerInvariant() = "modo" Then ModoProc(cabeza(1)) = lista Else ContieneProc(cabeza(1)) = lista
                Case "numera"
                    Dim p() As String = resto.Split(New String() {" por "}, StringSplitOptions.None)
                    Dim ancho = Text.RegularExpressions.Regex.Match(p(0), "^\s*(\w+)\s*\((\d+)\)\s*$")
                    If ancho.Success Then
                        p(0) = ancho.Groups(1).Value
                        AnchoNumera(cabeza(1) & "|" & p(0)) = CInt(ancho.Groups(2).Value)
                    End If
                    Dim cols As Dictionary(Of String, List(Of String)) = Nothing
                    If Not NumeraTabla.TryGetValue(cabeza(1), cols) Then
                        cols = New Dictionary(Of String, List(Of String))(StringComparer.OrdinalIgnoreCase)
                        NumeraTabla(cabeza(1)) = cols
                    End If
                    cols(p(0).Trim()) = If(p.Length > 1, p(1).Split(","c).Select(Function(x) x.Trim()).Where(Function(x) x <> "").ToList(), New List(Of String))
                Case "control"
                    Dim w() As String = resto.Split(New Char() {" "c, ChrW(9)}, StringSplitOptions.RemoveEmptyEntries)
                    ControlTipo(cabeza(1)) = w(0).Split("."c).Concat(w.Skip(1)).ToArray()
                Case "parametros"
                    ParametrosProc(cabeza(1)) = resto.Split(","c).Select(Function(x) x.Trim()).ToList()
                Case "copia", "une"
                    Dim m = Text.RegularExpressions.Regex.Match(resto, "^(.*)\bde\s+(\w+)\s+por\s+(.*)$")
                    If Not m.Success Then Continue For
                    Dim destino = If(cabeza(0).ToLowerInvariant() = "une", UneTabla, CopiaTabla)
                    Dim lista As List(Of String()) = Nothing
                    If Not destino.TryGetValue(cabeza(1), lista) Then
                        lista = New List(Of String())
                        destino(cabeza(1)) = lista
                    End If
                    lista.Add(New String() {m.Groups(2).Value, m.Groups(1).Value, m.Groups(3).Value})
                Case "siguiente"
                    Dim p() As String = resto.Split("="c)
                    Dim destino() As String = p(1).Trim().Split("."c)
                    SiguienteProc(cabeza(1)) = New String() {p(0).Trim(), destino(0), destino(1)}
                Case "regla"
                    ReglasProc(cabeza(1)) = resto.Trim()
                Case "calcula"
                    Dim lista As List(Of String()) = Nothing
                    If Not CalculaTabla.TryGetValue(cabeza(1), lista) Then
                        lista = New List(Of String())
                        CalculaTabla(cabeza(1)) = lista
                    End If
                    Dim igual As Integer = resto.IndexOf("="c)
                    If igual > 0 Then lista.Add(New String() {resto.Substring(0, igual).Trim(), resto.Substring(igual + 1).Trim()})
                Case "tabla", "proc"
                    Dim destino = If(cabeza(0).ToLowerInvariant() = "tabla", ColumnasTabla, ColumnasProc)
                    Dim cols As List(Of String()) = Nothing
                    If Not destino.TryGetValue(cabeza(1), cols) Then
                        cols = New List(Of String())
                        destino(cabeza(1)) = cols
                    End If
                    For Each parte In resto.Split(","c)
                        Dim p() As String = parte.Trim().Split(New Char() {" "c, ChrW(9)}, StringSplitOptions.RemoveEmptyEntries)
                        If p.Length = 0 Then Continue For
                        If p.Length > 1 AndAlso p(1).Contains("=") Then
                            DefectoColumna(cabeza(1) & "|" & p(0)) = p(1).Substring(p(1).IndexOf("="c) + 1)
                            p(1) = p(1).Substring(0, p(1).IndexOf("="c))
                        End If
                        If cols.Exists(Function(c) String.Equals(c(0), p(0), StringComparison.OrdinalIgnoreCase)) Then Continue For
                        cols.Add(New String() {p(0), If(p.Length > 1, p(1).ToLowerInvariant(), "nvarchar")})
                    Next
            End Select
        Next
        ' What the schema says under another name of a table counts for the table.
        For Each a In AliasTabla
            Dim cols As List(Of String()) = Nothing
            If ColumnasTabla.TryGetValue(a.Key, cols) Then
                Dim destino As List(Of String()) = Nothing
                If Not ColumnasTabla.TryGetValue(a.Value, destino) Then
                    destino = New List(Of String())
                    ColumnasTabla(a.Value) = destino
                End If
                For Each c In cols
                    If Not destino.Exists(Function(x) String.Equals(x(0), c(0), StringComparison.OrdinalIgnoreCase)) Then destino.Add(c)
                Next
            End If
            Dim clave As String = Nothing
            If ClaveTabla.TryGetValue(a.Key, clave) AndAlso Not ClaveTabla.ContainsKey(a.Value) Then ClaveTabla(a.Value) = clave
            Dim nombres As Dictionary(Of String, String) = Nothing
            If AliasColumna.TryGetValue(a.Key, nombres) AndAlso Not AliasColumna.ContainsKey(a.Value) Then AliasColumna(a.Value) = nombres
        Next
    End Sub

    ' Seed lines:  [Database]
    '              Table | Col=Value | Col=Value ...
    ' {puerto} in a value stands for the port the server listens on.
    Public Sub CargaSemilla(ByVal ruta As String, ByVal puerto As Integer)
        Dim baseActual As String = BaseAdministracion
        For Each linea In File.ReadAllLines(ruta)
            Dim l As String = linea.Trim()
            If l = "" OrElse l.StartsWith("#") Then Continue For
            If l.StartsWith("[") AndAlso l.EndsWith("]") Then
                baseActual = l.Substring(1, l.Length - 2).Trim()
                Continue For
            End If
            Dim partes() As String = l.Split("|"c)
            Dim t As Tabla = ObtenTabla(baseActual, partes(0).Trim())
            Dim fila = t.NuevaFila()
            For i As Integer = 1 To partes.Length - 1
                Dim igual As Integer = partes(i).IndexOf("="c)
                If igual < 0 Then Continue For
                Dim col As String = partes(i).Substring(0, igual).Trim()
                t.AgregaColumna(col, "nvarchar")
                fila(col) = Valores.Convierte(partes(i).Substring(igual + 1).Trim().Replace("{puerto}", puerto.ToString()), t.TipoDe(col))
            Next
            t.Filas.Add(fila)
        Next
    End Sub
End Class

' Conversions and comparisons between the values the client sends and the stored ones.
Public Module Valores
    Public Function EsNumero(ByVal v As Object) As Boolean
        Return TypeOf v Is Integer OrElse TypeOf v Is Long OrElse TypeOf v Is Short OrElse TypeOf v Is Byte OrElse
            TypeOf v Is Decimal OrElse TypeOf v Is Double OrElse TypeOf v Is Single
    End Function

    Public Function TipoDeValor(ByVal v As Object) As String
        If TypeOf v Is Integer Then Return "int"
        If TypeOf v Is Long Then Return "bigint"
        If TypeOf v Is Short Then Return "smallint"
        If TypeOf v Is Byte Then Return "tinyint"
        If TypeOf v Is Boolean Then Return "bit"
        If TypeOf v Is Decimal Then Return "decimal"
        If TypeOf v Is Double OrElse TypeOf v Is Single Then Return "float"
        If TypeOf v Is DateTime Then Return "datetime"
        If TypeOf v Is Byte() Then Return "varbinary"
        Return "nvarchar"
    End Function

    Private Function ANumero(ByVal v As Object, ByRef d As Decimal) As Boolean
        If TypeOf v Is Boolean Then d = If(CBool(v), 1D, 0D) : Return True
        If EsNumero(v) Then
            Try
                d = Convert.ToDecimal(v)
                Return True
            Catch ex As OverflowException
                Return False
            End Try
        End If
        Dim s As String = CStr(v).Trim()
        If s = "" Then d = 0D : Return True
        Return Decimal.TryParse(s, NumberStyles.Float, CultureInfo.InvariantCulture, d)
    End Function

    ' Converts a value to a column type the way SQL Server would on assignment; Nothing is NULL.
    Public Function Convierte(ByVal v As Object, ByVal tipo As String) As Object
        If v Is Nothing OrElse TypeOf v Is DBNull Then Return Nothing
        Dim d As Decimal
        Select Case tipo
            Case "int", "bigint", "smallint", "tinyint"
                If TypeOf v Is DateTime OrElse TypeOf v Is Byte() OrElse Not ANumero(v, d) Then Return Nothing
                d = Decimal.Truncate(d)
                Select Case tipo
                    Case "int" : Return CInt(d)
                    Case "bigint" : Return CLng(d)
                    Case "smallint" : Return CShort(d)
                    Case Else : Return CByte(d)
                End Select
            Case "bit"
                If TypeOf v Is String Then
                    Dim s As String = CStr(v).Trim()
                    If String.Equals(s, "true", StringComparison.OrdinalIgnoreCase) Then Return True
                    If String.Equals(s, "false", StringComparison.OrdinalIgnoreCase) Then Return False
                End If
                If Not ANumero(v, d) Then Return Nothing
                Return d <> 0D
            Case "decimal", "money"
                If TypeOf v Is DateTime OrElse TypeOf v Is Byte() OrElse Not ANumero(v, d) Then Return Nothing
                Return d
            Case "float"
                If TypeOf v Is Double Then Return v
                If TypeOf v Is DateTime OrElse TypeOf v Is Byte() OrElse Not ANumero(v, d) Then Return Nothing
                Return CDbl(d)
            Case "datetime", "date"
                Dim f As DateTime
                If TypeOf v Is DateTime Then
                    f = CDate(v)
                ElseIf TypeOf v Is String Then
                    ' Dates written as text are the program's, day-first (es-CL: dd-MM-yyyy), or ISO
                    ' (yyyy-MM-dd[ HH:mm:ss], which es-CL reads too, and SQL Server's yyyyMMdd).
                    If Not DateTime.TryParse(CStr(v), CultureInfo.GetCultureInfo("es-CL"), DateTimeStyles.None, f) AndAlso
                       Not DateTime.TryParseExact(CStr(v).Trim(), "yyyyMMdd", CultureInfo.InvariantCulture, DateTimeStyles.None, f) Then Return Nothing
                Else
                    Return Nothing
                End If
                Return If(tipo = "date", f.Date, f)
            Case "varbinary"
                If TypeOf v Is Byte() Then Return v
                Return Nothing
            Case Else
                If TypeOf v Is String Then Return v
                If TypeOf v Is Boolean Then Return If(CBool(v), "1", "0")
                If TypeOf v Is DateTime Then Return CDate(v).ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
                If TypeOf v Is Byte() Then Return Nothing
                Return Convert.ToString(v, CultureInfo.InvariantCulture)
        End Select
    End Function

    ' Equality as a case-insensitive SQL Server column compares: the given value is first converted
    ' to the stored column's type; strings ignore case and trailing blanks.
    Public Function Iguales(ByVal guardado As Object, ByVal dado As Object, ByVal tipo As String) As Boolean
        If guardado Is Nothing Then Return False
        If TypeOf dado Is Patron Then Return CType(dado, Patron).Coincide(guardado)
        Dim v As Object = Convierte(dado, tipo)
        If v Is Nothing Then Return False
        If TypeOf guardado Is String Then
            Return String.Equals(CStr(guardado).TrimEnd(), CStr(v).TrimEnd(), StringComparison.OrdinalIgnoreCase)
        End If
        If TypeOf guardado Is Byte() Then Return CType(guardado, Byte()).SequenceEqual(CType(v, Byte()))
        Dim a As Decimal, b As Decimal
        If (EsNumero(guardado) OrElse TypeOf guardado Is Boolean) AndAlso ANumero(guardado, a) AndAlso ANumero(v, b) Then Return a = b
        Return guardado.Equals(v)
    End Function

    ' A value the procedures take as "not given": NULL, blank text, or 0 in an Id... parameter.
    Public Function Vacio(ByVal nombre As String, ByVal v As Object) As Boolean
        If v Is Nothing OrElse TypeOf v Is DBNull Then Return True
        If TypeOf v Is String AndAlso CStr(v).Trim() = "" Then Return True
        If EsId(nombre) Then
            Dim d As Decimal
            If ANumero(v, d) AndAlso d = 0D Then Return True
        End If
        Return False
    End Function

    Public Function EsTipoNumero(ByVal tipo As String) As Boolean
        Return {"int", "bigint", "smallint", "tinyint", "decimal", "money", "float"}.Contains(tipo)
    End Function

    Public Function EsId(ByVal nombre As String) As Boolean
        Return nombre.StartsWith("Id", StringComparison.OrdinalIgnoreCase)
    End Function
End Module
