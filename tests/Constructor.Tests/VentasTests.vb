Imports Constructor

' Ventas: a sales-note line rented for some days is listed to invoice when its days lie within the
' dates chosen and its note is of the work chosen, and the rooms' calendar shows its room taken on
' those days.
Public Class VentasTests

    <Fact>
    Public Sub LineaDeArriendo_PorFacturarYEnCalendario()
        Iniciar()
        Using d As New Dialogos
            Dim id As String = NuevaNotaVenta()
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            VELTEVIK_LlaveActual2 = id
            Using l As New FormVNotaVentaRECR
                l.Show()
                l.DTPDesde.Value = New Date(2027, 1, 14)
                l.DTPHasta.Value = New Date(2027, 1, 15)
                l.ComboBoxHabitacion.Text = "H-G1"
                l.TxtIdRec.Text = "HAB-G"
                l.TxtNombre.Text = "Habitacion G"
                l.TxtCantidad.Text = "2"
                l.TxtPrecio.Text = "30000"
                l.ButtonGrabar.PerformClick()
            End Using
            Assert.Contains("MessageBoxForm: Recurso grabado exitósamente", d.Vistos)
            d.Vistos.Clear()

            Using f As New FormVentaNVporFacturar
                f.xdesde = "porfacturar"
                f.Show()
                Dim grilla As Grilla = f.Controls.Find("Grilla2", True).OfType(Of Grilla)().Single()
                For Each desde In {New Date(2027, 1, 13), New Date(2027, 1, 15)}
                    f.DTPDesde.Value = desde
                    f.DTPHasta.Value = New Date(2027, 1, 20)
                    f.ButtonBuscar.PerformClick()
                    Dim lineas = CType(grilla.DataSource, DataTable).Rows.Cast(Of DataRow)().Where(Function(r) Convert.ToString(r("IdRec")) = "HAB-G")
                    Assert.Equal(If(desde.Day = 13, 1, 0), lineas.Count())
                Next
                ' The work chosen is the sales note's (its header's), not a column of the line.
                f.DTPDesde.Value = New Date(2027, 1, 13)
                f.ComboObra.Text = "OBRA-X"
                f.ButtonBuscar.PerformClick()
                Assert.DoesNotContain(CType(grilla.DataSource, DataTable).Rows.Cast(Of DataRow)(), Function(r) Convert.ToString(r("IdRec")) = "HAB-G")
            End Using

            Using c As New FormVhabitacionCalend
                c.Show()
                c.DTPDesde.Value = New Date(2027, 1, 13)
                c.DTPHasta.Value = New Date(2027, 1, 16)
                c.ButtonBuscar.PerformClick()
                Dim pieza = Filas(c.DGVBuscar).Single(Function(r) CStr(r.Cells("ubicacion").Value) = "H-G1")
                Assert.Equal(New String() {"", "RESERVADO", "RESERVADO", ""},
                             {"13-01-2027", "14-01-2027", "15-01-2027", "16-01-2027"}.Select(Function(dia) CStr(pieza.Cells(dia).Value)).ToArray())
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

End Class
