Imports System.Data.SqlClient
Imports Constructor
Imports DocumentFormat.OpenXml.Packaging
Imports DocumentFormat.OpenXml.Spreadsheet

' Excel exports through a screen. The Kardex of a resource (FormGRecursosKardex, opened from the
' Kardex menu's stock screen) lists the movements TORVEREX_BodMovtosKardex_Ver rebuilds, and its
' Imprimir button writes the hidden grid Grillak through the UltraGridExcelExporter to the file
' chosen in the save dialog: a header row with the shown columns, then one row per movement.
Public Class ExportarTests

    <Fact>
    Public Sub Kardex_ExportaLasFilasDeLaGrilla()
        Iniciar()
        Using c As New SqlConnection(VELTEVIK_Coneccion)
            c.Open()
            ' Into BOD1 by a purchase invoice's line kept in stock, out of it by a store exit.
            Movimiento(c, "INSERT INTO compdoccabeza (Cliente, Empresa, Obra, IdCabeza, TipoDoc, NroDoc, FechaDoc, Nombre) VALUES ('DEMO', 'EMP1', 'OBRA1', 501, 'Fac.Elect.', 4500, @Fecha, 'Ferreteria Sur')", New Date(2026, 3, 2))
            Movimiento(c, "INSERT INTO compdocdetalle (IdDetalle, IdCabeza, IdRec, Nombre, Unidad, Cantidad, Factor, ConStock, Bodega) VALUES (501, 501, 'REC-K01', 'Fierro 12 mm', 'KG', 10, 1, 'Si', 'BOD1')", Nothing)
            Movimiento(c, "INSERT INTO bodsalidacabeza (Cliente, Empresa, Obra, IdBCabeza, TipoBod, NroBodObra, FEmision, Recibe) VALUES ('DEMO', 'EMP1', 'OBRA1', 502, 'Salida Bodega', 12, @Fecha, 'Obra Norte')", New Date(2026, 3, 9))
            Movimiento(c, "INSERT INTO bodsalidadetalle (IdBDetalle, IdBCabeza, IdRec, Nombre, Unidad, Cantidad, Bodega) VALUES (502, 502, 'REC-K01', 'Fierro 12 mm', 'KG', 4, 'BOD1')", Nothing)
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
            ' 14 (Fecha), 13, then the movement's amount (15, 16).
            Assert.Equal(New String() {"Entra", "Sale", "Tipo", "Numero", "Proveedor", "Fecha", "Cantidad", "EntraTotal", "SaleTotal"}, filas(0))
            Assert.Equal(New String() {"10", "0", "Fac.Elect.", "4500", "Ferreteria Sur"}, filas(1).Take(5).ToArray())
            Assert.Contains("2026", filas(1)(5))
            Assert.Equal("10", filas(1)(6))
            Assert.Equal(New String() {"0", "4", "Salida Bodega", "12", "Obra Norte"}, filas(2).Take(5).ToArray())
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

    ' G.Informes (Frm_Buscador): the name box filters the reports by the text typed, read as text, so a name
    ' holding a percent sign or a bracket is found (a bracket made the DataView's LIKE pattern invalid, and it threw).
    <Fact>
    Public Sub GeneradorInformes_FiltraNombresConPorcentajeYCorchetes()
        Iniciar()
        Ejecuta("INSERT INTO GPF_Reportes (consulta, Nombre) VALUES ('SELECT Nombre FROM mempresas', 'Avance 50% [obra]')")
        Dim vistas As New List(Of Integer), errores As New List(Of String)
        Using d As New Dialogos
            d.AlVer = Sub(v)
                          Dim b = TryCast(v, Frm_Buscador)
                          If b Is Nothing Then Return
                          For Each texto In {"50%", "[obra]"}
                              Try
                                  b.TXT_Nombre.Text = texto
                                  vistas.Add(b.Grilla.Rows.Count)
                              Catch ex As Exception
                                  errores.Add(ex.Message)
                              End Try
                          Next
                      End Sub
            Dim f As New Frm_Buscador(VELTEVIK_Empresa, VELTEVIK_Cliente, VELTEVIK_Coneccion)
            f.Desplegar("Recursos")
            f.Dispose()
        End Using
        Assert.Empty(errores)
        Assert.Equal({1, 1}, vistas)
    End Sub

    ' G.Informes, Seleccionar on a report whose query is NULL opens nothing (the comparison of DBNull with ""
    ' threw).
    <Fact>
    Public Sub GeneradorInformes_SeleccionarSinConsultaNoAbreNada()
        Iniciar()
        Ejecuta("INSERT INTO GPF_Reportes (Nombre) VALUES ('Informe sin consulta')")
        Dim errores As New List(Of String), vistos As New List(Of String)
        Using d As New Dialogos
            d.AlVer = Sub(v)
                          Dim b = TryCast(v, Frm_Buscador)
                          If b Is Nothing Then Return
                          b.TXT_Nombre.Text = "sin consulta"
                          Try
                              b.Grilla.ActiveRow = b.Grilla.Rows(0)
                              b.BT_Seleccionar.PerformClick()
                          Catch ex As Exception
                              errores.Add(ex.Message)
                          End Try
                      End Sub
            Dim f As New Frm_Buscador(VELTEVIK_Empresa, VELTEVIK_Cliente, VELTEVIK_Coneccion)
            f.Desplegar("Recursos")
            f.Dispose()
            vistos.AddRange(d.Vistos)
        End Using
        Assert.Empty(errores)
        Assert.DoesNotContain(vistos, Function(v) v.StartsWith("Frm_Visor"))
    End Sub

    ' The report viewer's Excel button (Frm_Visor): a second export whose save dialog is cancelled writes no file,
    ' though the dialog keeps the name of the first.
    <Fact>
    Public Sub VisorInformes_ExportarCanceladoNoEscribe()
        Iniciar()
        Dim archivo As String = IO.Path.Combine(IO.Path.GetTempPath(), "visor-" & Guid.NewGuid().ToString("N") & ".xlsx")
        Dim tabla As New DataTable
        tabla.Columns.Add("Nombre")
        tabla.Rows.Add("Empresa Demo")
        Try
            Using d As New Dialogos
                Using f As New Frm_Visor
                    f.Grilla.DataSource = tabla
                    f.Show()
                    d.Archivo = archivo
                    f.BT_Excel.PerformClick()
                    Assert.True(IO.File.Exists(archivo))
                    IO.File.Delete(archivo)
                    d.Archivo = Nothing
                    f.BT_Excel.PerformClick()
                End Using
                Assert.Equal(1, d.Vistos.Where(Function(v) v.Contains("Exportacion Completa")).Count())
            End Using
            Assert.False(IO.File.Exists(archivo))
        Finally
            IO.File.Delete(archivo)
        End Try
    End Sub

    Private Shared Sub Movimiento(ByVal c As SqlConnection, ByVal sql As String, ByVal fecha As Object)
        Dim cmd As New SqlCommand(sql, c)
        If fecha IsNot Nothing Then cmd.Parameters.AddWithValue("@Fecha", fecha)
        cmd.ExecuteNonQuery()
    End Sub

    ' The first sheet's rows as the text of their cells (inline strings or values), in order.
    Private Shared Function Leer(ByVal archivo As String) As List(Of String())
        Using doc = SpreadsheetDocument.Open(archivo, False)
            Dim hoja = doc.WorkbookPart.WorksheetParts.First().Worksheet
            Return hoja.Descendants(Of Row)().Select(Function(r) r.Elements(Of Cell)().Select(Function(x) If(x.InlineString IsNot Nothing, x.InlineString.InnerText, x.CellValue?.Text)).ToArray()).ToList()
        End Using
    End Function

    ' Consumos por Ubicacion > Exportar Masivo: the workbook is saved to the file chosen in the save dialog, the
    ' column titles in its first row.
    <Fact>
    Public Sub ConsumosUbicacion_ExportarMasivoGuardaElArchivoElegido()
        Iniciar()
        Dim archivo As String = IO.Path.Combine(IO.Path.GetTempPath(), "consumos-" & Guid.NewGuid().ToString("N") & ".xlsx")
        Try
            Using d As New Dialogos
                Using g As New FormGObraConsumos
                    g.Show()
                    g.ButtonBuscar.PerformClick()
                    d.Archivo = archivo
                    g.ButtonExportarMasivo.PerformClick()
                End Using
                Assert.Contains(d.Vistos, Function(v) v.Contains("Proceso Terminado"))
            End Using
            Using doc = SpreadsheetDocument.Open(archivo, False)
                Dim textos = doc.WorkbookPart.SharedStringTablePart.SharedStringTable.Elements(Of SharedStringItem)().Select(Function(x) x.InnerText).ToList()
                Dim primera = doc.WorkbookPart.WorksheetParts.First().Worksheet.Descendants(Of Row)().First()
                Dim titulos = primera.Elements(Of Cell)().Select(Function(x) If(x.DataType IsNot Nothing AndAlso x.DataType.Value = CellValues.SharedString, textos(CInt(x.CellValue.Text)), x.CellValue?.Text)).ToArray()
                Assert.Equal(New String() {"Tipo Doc", "Nro Doc", "Fecha"}, titulos.Take(3).ToArray())
                Assert.Equal("Notas", titulos(16))
            End Using
        Finally
            ' The workbook's window that the export leaves showing.
            For Each w In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Text = "Libro de Excel").ToList()
                w.Close()
            Next
            IO.File.Delete(archivo)
        End Try
    End Sub

End Class
