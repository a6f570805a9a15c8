Imports System.Data.SqlClient
Imports Constructor
Imports DocumentFormat.OpenXml.Packaging
Imports DocumentFormat.OpenXml.Spreadsheet

' Excel exports through a screen. The Kardex of a resource (FormGRecursosKardex, opened from the
' Kardex menu's stock screen) lists the movements TORVEREX_BodMovtosKardex_Ver returns, and its
' Imprimir button writes the hidden grid Grillak through the UltraGridExcelExporter to the file
' chosen in the save dialog: a header row with the shown columns, then one row per movement.
Public Class ExportarTests

    <Fact>
    Public Sub Kardex_ExportaLasFilasDeLaGrilla()
        Iniciar()
        Using c As New SqlConnection(VELTEVIK_Coneccion)
            c.Open()
            Movimiento(c, 501, "Ferreteria Sur", 10D, 0D, "Fac.Elect.", "4500", 10D, New Date(2026, 3, 2))
            Movimiento(c, 502, "Obra Norte", 0D, 4D, "Salida", "12", 6D, New Date(2026, 3, 9))
        End Using
        Dim archivo As String = IO.Path.Combine(IO.Path.GetTempPath(), "kardex-" & Guid.NewGuid().ToString("N") & ".xlsx")

        Using d As New Dialogos
            VELTEVIK_LlaveActual = "REC-K01"
            VELTEVIK_LlaveActual2 = "BOD1"
            Using f As New FormGRecursosKardex
                f.Show()
                Assert.Equal(2, f.Grillak.Rows.Count)
                d.Archivo = archivo
                f.ButtonImprimir.PerformClick()
            End Using
            Assert.Contains(d.Vistos, Function(v) v.Contains("Exportacion completa"))
        End Using

        Try
            Dim filas = Leer(archivo)
            Assert.Equal(3, filas.Count)
            ' Shown columns in the order InitializeLayout gives them: 9, 10, 11, 12, 5 (Proveedor),
            ' 14 (Fecha), 13.
            Assert.Equal(New String() {"Entra", "Sale", "Tipo", "Numero", "Proveedor", "Fecha", "Cantidad"}, filas(0))
            Assert.Equal(New String() {"10", "0", "Fac.Elect.", "4500", "Ferreteria Sur"}, filas(1).Take(5).ToArray())
            Assert.Contains("2026", filas(1)(5))
            Assert.Equal("10", filas(1)(6))
            Assert.Equal(New String() {"0", "4", "Salida", "12", "Obra Norte"}, filas(2).Take(5).ToArray())
            Assert.Equal("6", filas(2)(6))
        Finally
            IO.File.Delete(archivo)
        End Try
    End Sub

    ' Venta Inmob. > Proyectos, Detalle de Proyecto > Exportar: the hidden grid Grilla1 that the
    ' export writes holds the project's units, the rows of the detail grid.
    <Fact>
    Public Sub DetalleProyecto_ExportaLasUnidades()
        Iniciar()
        Using c As New SqlConnection(VELTEVIK_Coneccion)
            c.Open()
            Dim cmd As New SqlCommand("INSERT INTO VIProyectoDet (IdProyDet, IdProy, CodProd, NombreProd, Ubicacion, UniProd, Precio) VALUES (3701, 1, 'U-T37', 'Depto 101', 'Torre A', 'UN', 2500)", c)
            cmd.ExecuteNonQuery()
        End Using
        Dim archivo As String = IO.Path.Combine(IO.Path.GetTempPath(), "proyecto-" & Guid.NewGuid().ToString("N") & ".xlsx")

        Using d As New Dialogos
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = 1
            VELTEVIK_LlaveActual2 = "Proyecto"
            Using f As New FormVIProyectoE
                f.Show()
                d.Archivo = archivo
                f.ButtonExportarDetalleProyecto.PerformClick()
            End Using
            Assert.Contains(d.Vistos, Function(v) v.Contains("Exportacion completa"))
        End Using

        Try
            Assert.Contains(Leer(archivo), Function(fila) fila.Contains("U-T37") AndAlso fila.Contains("Depto 101"))
        Finally
            IO.File.Delete(archivo)
        End Try
    End Sub

    Private Shared Sub Movimiento(ByVal c As SqlConnection, ByVal idDocto As Long, ByVal persona As String, ByVal entra As Decimal, ByVal sale As Decimal,
                                  ByVal tipo As String, ByVal numero As String, ByVal cantidad As Decimal, ByVal fecha As Date)
        Dim cmd As New SqlCommand("INSERT INTO BodMovtosKardex (Cliente, Empresa, Obra, Bodega, IdDocto, NombrePer, IdRec, NombreRec, Unidad, Entra, Sale, Tipo, Numero, Cantidad, FEmision) VALUES (@Cliente, @Empresa, @Obra, @Bodega, @IdDocto, @NombrePer, @IdRec, @NombreRec, @Unidad, @Entra, @Sale, @Tipo, @Numero, @Cantidad, @FEmision)", c)
        cmd.Parameters.AddWithValue("@Cliente", "DEMO")
        cmd.Parameters.AddWithValue("@Empresa", "EMP1")
        cmd.Parameters.AddWithValue("@Obra", "OBRA1")
        cmd.Parameters.AddWithValue("@Bodega", "BOD1")
        cmd.Parameters.AddWithValue("@IdDocto", idDocto)
        cmd.Parameters.AddWithValue("@NombrePer", persona)
        cmd.Parameters.AddWithValue("@IdRec", "REC-K01")
        cmd.Parameters.AddWithValue("@NombreRec", "Fierro 12 mm")
        cmd.Parameters.AddWithValue("@Unidad", "KG")
        cmd.Parameters.AddWithValue("@Entra", entra)
        cmd.Parameters.AddWithValue("@Sale", sale)
        cmd.Parameters.AddWithValue("@Tipo", tipo)
        cmd.Parameters.AddWithValue("@Numero", numero)
        cmd.Parameters.AddWithValue("@Cantidad", cantidad)
        cmd.Parameters.AddWithValue("@FEmision", fecha)
        cmd.ExecuteNonQuery()
    End Sub

    ' The first sheet's rows as the text of their cells (inline strings or values), in order.
    Private Shared Function Leer(ByVal archivo As String) As List(Of String())
        Using doc = SpreadsheetDocument.Open(archivo, False)
            Dim hoja = doc.WorkbookPart.WorksheetParts.First().Worksheet
            Return hoja.Descendants(Of Row)().Select(Function(r) r.Elements(Of Cell)().Select(Function(x) If(x.InlineString IsNot Nothing, x.InlineString.InnerText, x.CellValue?.Text)).ToArray()).ToList()
        End Using
    End Function

End Class
