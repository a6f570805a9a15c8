Imports Constructor

' Bodega: returns to the store get their lines from the work's budget resources, each line with its own
' id, and reopen with their recipient's and resources' names; Consumos por Ubicacion lists the lines
' charged to an area and item (a return counts negative) with their quantities and amounts as numbers and
' the names of their resource, work, area and item.
Public Class BodegaConsumosTests

    <Fact>
    Public Sub Devoluciones_GrabanLineasYConsumosLasLista()
        Iniciar()
        Using c As New SqlClient.SqlConnection(VELTEVIK_Coneccion)
            c.Open()
            Call New SqlClient.SqlCommand("INSERT INTO obrapresupanalisis (IdAnalisis, Cliente, Empresa, IdPpto, IdRec, Nombre, Unidad) VALUES (9714, 'DEMO', 'EMP1', 0, 'REC-G14', 'Guantes G', 'PAR')", c).ExecuteNonQuery()
            Call New SqlClient.SqlCommand("INSERT INTO mrecursos (Cliente, Empresa, IdRecurso, IdRec, Nombre, Unidad) VALUES ('DEMO', 'EMP1', 9714, 'REC-G14', 'Guantes G', 'PAR')", c).ExecuteNonQuery()
            Call New SqlClient.SqlCommand("INSERT INTO obrapresuparea (Cliente, Empresa, IdArea, IdPpto, CodigoArea, NombreArea) VALUES ('DEMO', 'EMP1', 9714, 9714, 'AG1', 'Area G')", c).ExecuteNonQuery()
            Call New SqlClient.SqlCommand("INSERT INTO obrapresupdet (IdDet, idppto, codigoarea, tipolinea, partida, descripcion) VALUES (9714, 9714, 'AG1', 'P', 'PG1', 'Partida G')", c).ExecuteNonQuery()
        End Using
        Using d As New Dialogos
            d.AlVer = Sub(f)
                          Dim p = TryCast(f, FormBPersonas)
                          If p IsNot Nothing Then
                              p.ButtonBuscar.PerformClick()
                              p.DGVBuscar.CurrentCell = Filas(p.DGVBuscar).First(Function(r) CStr(r.Cells("IdPer").Value) = "1").Cells("Rut")
                              p.ButtonSeleccionar.PerformClick()
                          End If
                          Dim m = TryCast(f, FormBRecursosMult)
                          If m Is Nothing Then Return
                          ' The warehouse and the area and item as their pickers leave them.
                          m.TxtBodega.Text = "BOD-G"
                          If m.TxtCodigoArea.Visible Then
                              m.TxtCodigoArea.Text = "AG1"
                              m.TxtPartida.Text = "PG1"
                              m.TxtIdDet.Text = "9714"
                          End If
                          Filas(m.DGVBuscar).First(Function(r) CStr(r.Cells("IdRec").Value) = "REC-G14").Cells("CantidadSal").Value = 4
                          m.ButtonGrabar.PerformClick()
                      End Sub
            For Each tipo In {aTipoBod(4), aTipoBod(6)}
                VELTEVIK_AccionActual = "Nuevo"
                VELTEVIK_LlaveActual = 0
                VELTEVIK_LlaveActual2 = tipo
                ' Key 3 is read on opening too; a list's row another screen leaves there (a null total) fails the opening.
                VELTEVIK_LlaveActual3 = ""
                Using e As New FormEBodSalida
                    e.Show()
                    e.ButtonAyudaRecibe.PerformClick()
                    e.ButtonGrabar.PerformClick()
                    e.ButtonRecNueva.PerformClick()
                    Dim linea = Filas(e.DGVRecursos).Single()
                    Assert.Equal("REC-G14", CStr(linea.Cells("IdRec").Value))
                    Assert.NotEqual(0L, CLng(linea.Cells("IdBDetalle").Value))
                    VELTEVIK_LlaveActual = e.TxtIdBCabeza.Text
                End Using
                ' Reopened, it names its recipient and its line's resource.
                VELTEVIK_AccionActual = "Editar"
                Using e As New FormEBodSalida
                    e.Show()
                    Dim linea = Filas(e.DGVRecursos).Single()
                    Assert.Equal({"Proveedor Demo", "Guantes G", "PAR"}, {e.TxtRecibe.Text, CStr(linea.Cells("Nombre").Value), CStr(linea.Cells("Unidad").Value)})
                End Using
            Next
            d.AlVer = Nothing
            Using g As New FormGObraConsumos
                g.Show()
                g.ButtonBuscar.PerformClick()
                Dim fila = Filas(g.DGVBuscar).Single(Function(r) CStr(r.Cells("IdRec").Value) = "REC-G14")
                Assert.Equal({"AG1", "Guantes G", "PAR", "Obra Demo", "Area G", "Partida G"}, {"CodigoArea", "NombreRecurso", "Uni_Rec", "NombreObra", "NombreArea", "NombrePartida"}.Select(Function(n) CStr(fila.Cells(n).Value)).ToArray())
                Assert.Equal(-4D, CDec(fila.Cells("Cantidad").Value))
                Assert.Equal(New Object() {-4D, 0D, 0D}, {fila.Cells("CantGasto").Value, fila.Cells("PUGasto").Value, fila.Cells("TotalGasto").Value})
            End Using
            Assert.DoesNotContain(d.Vistos, Function(v) v.StartsWith("MessageBoxForm"))
        End Using
    End Sub

    ' Consumos por Ubicacion, the area/item help of a work whose IdPptoTrabajo is null: the picker opens on budget 0
    ' and the screen does not fail on the empty id.
    <Fact>
    Public Sub Consumos_AyudaAreaPartidaDeObraSinPresupuesto()
        Iniciar()
        Try
            Ejecuta("UPDATE mobras SET IdPptoTrabajo = NULL WHERE Cliente = @c AND Empresa = @e AND Obra = @o")
            Using d As New Dialogos
                Using g As New FormGObraConsumos
                    g.Show()
                    g.ButtonAyudaAreaPartida.PerformClick()
                End Using
                Assert.Contains(d.Vistos, Function(v) v.StartsWith("FormBAreaPartidaRec2"))
            End Using
            Assert.Equal(0L, CLng(VELTEVIK_LlaveActual))
        Finally
            Ejecuta("UPDATE mobras SET IdPptoTrabajo = 0 WHERE Cliente = @c AND Empresa = @e AND Obra = @o")
        End Try
    End Sub

End Class
