' Stand-in for SQL Server (the rule of store documents that answer earlier ones): the `porrecibir` form
' of a regla line, what Devolución Préstamos and Recepción de otras obras list as pending
' (FormBRecursosBodega).
Imports System.Globalization

Partial Public Class Interprete

    ' porrecibir <Lines> <Headers>: the lines of the company's documents of type @TipoBod (the loan or
    ' transfer the new document answers): a loan's of the work (@Obra) to the person @IdRecibe, a
    ' transfer's sent from the work @ObraDestino (the origin) to the work; each with its resource's name,
    ' unit and class (filtered by @IdRec, and @Nombre, @Clase, @NombreClase as parts), Saldo: its
    ' quantity less that of the lines that answer it (their IdBDetPagado is its IdBDetalle), Total:
    ' Saldo by Precio, and Origen: the work it comes from; only lines with a Saldo left.
    Private Sub PorRecibir(ByVal nombre As String, ByVal t As Tabla, ByVal cabeza() As String, ByVal args As List(Of Argumento), ByVal resp As Respuesta)
        Dim dado = Dados(args)
        Dim igual = Function(f As Dictionary(Of String, Object), col As String, v As Object) Valores.Iguales(Campo(f, col), v, "nvarchar")
        Dim origen As Object = If(dado("ObraDestino"), dado("Obra"))
        Dim filas As New List(Of Dictionary(Of String, Object))
        For Each l In t.Filas
            Dim cab = CabezaDe(cabeza(2), "IdBCabeza", Campo(l, "IdBCabeza"))
            If cab Is Nothing OrElse Not igual(cab, "Cliente", dado("Cliente")) OrElse Not igual(cab, "Empresa", dado("Empresa")) Then Continue For
            If Not Valores.Iguales(If(Campo(cab, "TipoBod"), Campo(l, "TipoBod")), dado("TipoBod"), "nvarchar") OrElse Not igual(cab, "Obra", origen) Then Continue For
            If dado("ObraDestino") IsNot Nothing AndAlso Not igual(cab, "ObraDestino", dado("Obra")) Then Continue For
            If dado("IdRecibe") IsNot Nothing AndAlso Not Valores.Iguales(Campo(cab, "IdRecibe"), dado("IdRecibe"), "bigint") Then Continue For
            Dim rec = RecursoDe(Campo(cab, "Cliente"), Campo(cab, "Empresa"), Campo(l, "IdRec"))
            Dim f = New Dictionary(Of String, Object)(l, StringComparer.OrdinalIgnoreCase)
            For Each n In {"Nombre", "Unidad", "Clase", "NombreClase"}
                If Campo(f, n) Is Nothing AndAlso rec IsNot Nothing Then f(n) = Campo(rec, n)
            Next
            If Not Elegida(f, dado) Then Continue For
            Dim tomado As Decimal = t.Filas.Where(Function(x) Valores.Iguales(Campo(x, "IdBDetPagado"), Campo(l, "IdBDetalle"), "bigint")).Sum(Function(x) ANumero(Campo(x, "Cantidad")))
            f("Saldo") = ANumero(Campo(l, "Cantidad")) - tomado
            If CDec(f("Saldo")) <= 0D Then Continue For
            f("Total") = CDec(f("Saldo")) * ANumero(Campo(l, "Precio"))
            f("Origen") = Campo(cab, "Obra")
            filas.Add(f)
        Next
        resp.Conjuntos.Add(Resultado(nombre, t, filas, Nothing))
    End Sub
End Class
