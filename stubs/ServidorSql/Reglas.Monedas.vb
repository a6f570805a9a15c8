' Stand-in for SQL Server (the rule of exchange rates): the `paridad` form of a regla line,
' TORVEREX_calculacambiomoneda_seleccionar, the rates the documents read for their currency on their date
' (FormECompraOC.calcularcambio and the other screens' calcularcambio).
Imports System.Globalization

Partial Public Class Interprete

    ' paridad <Days> <Months>: one row of parDoc, the rate of @Moneda on @Fecha, parEmpresa, the rate of the
    ' company's currency (opciones.Moneda) on that date, and CombioAMonedaEmp = parDoc / parEmpresa. A
    ' currency's rate on a date is the value stored for the company, currency and day (<Days>.valorpesos, which a
    ' sales document saves for its day, FormVentaDocE.Control_Paridad; a day Calendario Laboral, FormEParidades,
    ' keeps at 0 holds none), else the one Paridades (FormEConvercionesTorverex) stores for the currency's month
    ' (<Months>.Cambio of Ano, Mes); the company's currency without one is 1. A currency
    ' without a rate answers -1, and so does CombioAMonedaEmp: the callers then ask for the rate by hand
    ' (PanelParidadDoc).
    Private Sub Paridad(ByVal cabeza() As String, ByVal args As List(Of Argumento), ByVal resp As Respuesta)
        Dim valor = Function(n As String) If(Arg(args, n) Is Nothing, Nothing, Arg(args, n).Valor)
        Dim texto = Function(v As Object) Convert.ToString(v, CultureInfo.InvariantCulture).Trim()
        Dim dia As Object = Valores.Convierte(valor("Fecha"), "datetime")
        Dim opciones = Almacen.ObtenTabla(BaseDatos, "opciones").Filas.LastOrDefault(Function(o) Valores.Iguales(Campo(o, "Cliente"), valor("Cliente"), "nvarchar") AndAlso
                                                                                     Valores.Iguales(Campo(o, "Empresa"), valor("Empresa"), "nvarchar"))
        Dim propia As String = If(opciones Is Nothing, "", texto(Campo(opciones, "Moneda")))
        Dim tasa = Function(moneda As String) As Decimal
                       If dia IsNot Nothing Then
                           Dim d As Date = CDate(dia).Date
                           Dim delDia = Almacen.ObtenTabla(BaseDatos, cabeza(1)).Filas.LastOrDefault(Function(f) Valores.Iguales(Campo(f, "cliente"), valor("Cliente"), "nvarchar") AndAlso
                               Valores.Iguales(Campo(f, "empresa"), valor("Empresa"), "nvarchar") AndAlso Valores.Iguales(Campo(f, "moneda"), moneda, "nvarchar") AndAlso
                               Valores.Convierte(Campo(f, "fecha"), "datetime") IsNot Nothing AndAlso CDate(Valores.Convierte(Campo(f, "fecha"), "datetime")).Date = d AndAlso ANumero(Campo(f, "valorpesos")) <> 0D)
                           If delDia IsNot Nothing Then Return ANumero(Campo(delDia, "valorpesos"))
                           Dim delMes = Almacen.ObtenTabla(BaseDatos, cabeza(2)).Filas.LastOrDefault(Function(f) Valores.Iguales(Campo(f, "Moneda"), moneda, "nvarchar") AndAlso
                               ANumero(Campo(f, "Ano")) = d.Year AndAlso ANumero(Campo(f, "Mes")) = d.Month AndAlso ANumero(Campo(f, "Cambio")) <> 0D)
                           If delMes IsNot Nothing Then Return ANumero(Campo(delMes, "Cambio"))
                       End If
                       Return If(String.Equals(moneda, propia, StringComparison.OrdinalIgnoreCase), 1D, -1D)
                   End Function
        Dim doc As Decimal = tasa(texto(valor("Moneda"))), empresa As Decimal = tasa(propia)
        Dim c As New Conjunto With {.Comando = CmdSelect, .Columnas = New List(Of Columna)}
        For Each n In {"CombioAMonedaEmp", "parDoc", "parEmpresa"}
            c.Columnas.Add(New Columna With {.Nombre = n, .Tipo = "decimal"})
        Next
        c.Filas.Add(New Object() {If(doc < 0D OrElse empresa < 0D, -1D, doc / empresa), doc, empresa})
        resp.Conjuntos.Add(c)
    End Sub
End Class
