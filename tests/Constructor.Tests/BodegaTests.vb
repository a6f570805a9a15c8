Imports System.Data.SqlClient
Imports Constructor

' Stores: the stock and Kardex screens show what the store movements leave of each resource in each
' store (Devolucion Bodega and the other returns enter, Salida Bodega and the other exits leave) and what
' it is worth, and an exit over the stock is checked as the company's StockNegativo says (No Permitir in
' the seed); Salida en Varias Ubicaciones takes from each location of a budget line what it has left.
Public Class BodegaTests

    ' A new Salida en Partida Completa, its area and item picked (FormBAreaPartidaRec2).
    Private Shared Function NuevaSalidaPartidaCompleta() As FormEBodSalidaPComp
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = "Sal.P.Completa"
        Dim p As New FormEBodSalidaPComp
        p.Show()
        p.ButtonAyudaAreaPartida.PerformClick()
        Return p
    End Function

    ' 65 of E3810 returned to BOD1 and 10 taken out leave 55 in stock (the list's name box finds it by part
    ' of its name) and two Kardex rows; a new exit document has no lines; an exit line of 60 is refused, one
    ' of 50 is saved and leaves 5.
    <Fact>
    Public Sub StockYKardex_DeLosMovimientosDeLaBodega()
        Iniciar()
        Ejecuta("INSERT INTO mrecursos (Cliente, Empresa, IdRecurso, IdRec, Nombre, Unidad, ConStock) VALUES (@c, @e, 3810, 'E3810', 'Arena gruesa', 'M3', 'Si')")
        Ejecuta("INSERT INTO obrapresupanalisis (Cliente, Empresa, IdAnalisis, IdPpto, IdRec, Nombre, Unidad) VALUES (@c, @e, 3810, 0, 'E3810', 'Arena gruesa', 'M3')")
        Ejecuta("INSERT INTO bodsalidacabeza (Cliente, Empresa, Obra, IdBCabeza, TipoBod, NroBodObra, FEmision, Recibe) VALUES (@c, @e, @o, 3810, 'Devolucion Bodega', 381, '2026-03-02', 'Bodeguero'), (@c, @e, @o, 3811, 'Salida Bodega', 382, '2026-03-09', 'Jefe de Obra')")
        Ejecuta("INSERT INTO bodsalidadetalle (IdBDetalle, IdBCabeza, IdRec, Cantidad, Bodega) VALUES (3810, 3810, 'E3810', 65, 'BOD1'), (3811, 3811, 'E3810', 10, 'BOD1')")
        Dim saldo = Function() As Double
                        VELTEVIK_AccionActual = ""
                        Using s As New FormGRecursosStock
                            s.Show()
                            Dim r = Filas(s.DGVBuscar).Single(Function(x) CStr(x.Cells("IdRec").Value) = "E3810")
                            Assert.Equal("BOD1", CStr(r.Cells("Bodega").Value))
                            Assert.Equal("Arena gruesa", CStr(r.Cells("NombreRec").Value))
                            Return CDbl(r.Cells("Saldo").Value)
                        End Using
                    End Function
        Using d As New Dialogos
            Assert.Equal(55.0, saldo())
            ' The name box selects by part of the name.
            For Each nombre In {"GRUESA", "Cemento"}
                VELTEVIK_AccionActual = ""
                Using s As New FormGRecursosStock
                    s.Show()
                    s.TxtNombre.Text = nombre
                    s.ButtonBuscar.PerformClick()
                    Assert.Equal(nombre = "GRUESA", Filas(s.DGVBuscar).Any(Function(x) CStr(x.Cells("IdRec").Value) = "E3810"))
                    Assert.All(Filas(s.DGVBuscar), Sub(x) Assert.Contains(nombre, CStr(x.Cells("NombreRec").Value), StringComparison.OrdinalIgnoreCase))
                End Using
            Next
            VELTEVIK_LlaveActual = "E3810"
            VELTEVIK_LlaveActual2 = "BOD1"
            Using k As New FormGRecursosKardex
                k.Show()
                Assert.Equal({"65 0 Devolucion Bodega 381 Bodeguero 65", "0 10 Salida Bodega 382 Jefe de Obra 55"},
                             Filas(k.DGVBuscar).Select(Function(r) String.Join(" ", {CDbl(r.Cells("Entra").Value), CDbl(r.Cells("Sale").Value), r.Cells("Tipo").Value, r.Cells("Numero").Value, r.Cells("NombrePer").Value, CDbl(r.Cells("Cantidad").Value)})).ToArray())
                Assert.Equal(55.0, CDbl(k.TxtSaldoCantidad.Text))
            End Using

            ' A new exit (Stock > Salida de Bodega) starts with no lines, not those of the other exits.
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            VELTEVIK_LlaveActual2 = aTipoBod(3)
            VELTEVIK_LlaveActual3 = ""
            Using n As New FormEBodSalida
                n.Show()
                Assert.Empty(Filas(n.DGVRecursos))
            End Using

            ' A new exit line of the Salida Bodega document, from the work's resources.
            For Each cantidad In {60, 50}
                VELTEVIK_AccionActual = "Seleccionar"
                VELTEVIK_LlaveActual = 3811
                VELTEVIK_LlaveActual2 = aTipoBod(3)
                Using m As New FormBRecursosMult
                    m.Show()
                    Dim fila = CType(m.DGVBuscar.DataSource, DataTable).Select("IdRec = 'E3810'").Single()
                    fila("CantidadSal") = cantidad
                    m.TxtBodega.Text = "BOD1"
                    m.TxtCodigoArea.Text = "A1"
                    m.TxtPartida.Text = "P1"
                    m.ButtonGrabar.PerformClick()
                End Using
            Next
            Assert.Equal({"MessageBoxForm: Atencion. Stock Negativo. Cantidad :-5  No puede continuar."}, d.Vistos.Where(Function(v) v.Contains("Stock")).ToArray())
            Assert.Equal(5.0, saldo())
        End Using
    End Sub

    ' Exit lines (FormBRecursosMult) are valued at what the resource came in at in the work: 10 bought at
    ' 6.000 and 10 at 8.000 (not those of another work at 1.000) give 7.000, the Kardex's average price of
    ' what is left; where the company's TipoPrecioBodega is Ultima Compra, the last purchase's 8.000.
    <Fact>
    Public Sub SalidaValorizada_ConLoQueEntroEnLaObra()
        Iniciar()
        Ejecuta("INSERT INTO mrecursos (Cliente, Empresa, IdRecurso, IdRec, Nombre, Unidad, ConStock) VALUES (@c, @e, 4603, 'E4603', 'Cemento 46', 'SACO', 'Si')")
        Ejecuta("INSERT INTO obrapresupanalisis (Cliente, Empresa, IdAnalisis, IdPpto, IdRec, Nombre, Unidad) VALUES (@c, @e, 4603, 0, 'E4603', 'Cemento 46', 'SACO')")
        Ejecuta("INSERT INTO compdoccabeza (Cliente, Empresa, Obra, IdCabeza, TipoDoc, NroDoc, FechaDoc) VALUES (@c, @e, @o, 4603, 'Fac.Elect.', 46030, '2026-03-02'), (@c, @e, @o, 4604, 'Fac.Elect.', 46040, '2026-03-05'), (@c, @e, 'OBRA9', 4605, 'Fac.Elect.', 46050, '2026-03-09')")
        Ejecuta("INSERT INTO compdocdetalle (IdDetalle, IdCabeza, IdRec, Cantidad, Factor, Precio, SubTot, ConStock, Bodega) VALUES (4604, 4604, 'E4603', 10, 1, 8000, 80000, 'Si', 'BOD46'), (4603, 4603, 'E4603', 10, 1, 6000, 60000, 'Si', 'BOD46'), (4605, 4605, 'E4603', 10, 1, 1000, 10000, 'Si', 'BOD9')")
        Ejecuta("INSERT INTO bodsalidacabeza (Cliente, Empresa, Obra, IdBCabeza, TipoBod, NroBodObra, FEmision) VALUES (@c, @e, @o, 4603, 'Salida Bodega', 4603, '2026-03-10')")
        Dim salida = Function(cantidad As Integer) As String
                         VELTEVIK_AccionActual = "Seleccionar"
                         VELTEVIK_LlaveActual = 4603
                         VELTEVIK_LlaveActual2 = aTipoBod(3)
                         Using m As New FormBRecursosMult
                             m.Show()
                             CType(m.DGVBuscar.DataSource, DataTable).Select("IdRec = 'E4603'").Single()("CantidadSal") = cantidad
                             m.TxtBodega.Text = "BOD46"
                             m.TxtCodigoArea.Text = "A1"
                             m.TxtPartida.Text = "P1"
                             m.ButtonGrabar.PerformClick()
                         End Using
                         Return CDbl(Ejecuta("SELECT Precio FROM bodsalidadetalle WHERE IdBCabeza = 4603 AND Cantidad = " & cantidad)) & " " &
                                CDbl(Ejecuta("SELECT Total FROM bodsalidadetalle WHERE IdBCabeza = 4603 AND Cantidad = " & cantidad))
                     End Function
        Using d As New Dialogos
            Assert.Equal("7000 35000", salida(5))
            ' The Kardex's totals: 140.000 in, the exit's 35.000 out, 105.000 left at 7.000 a unit.
            VELTEVIK_LlaveActual = "E4603"
            VELTEVIK_LlaveActual2 = "BOD46"
            Using k As New FormGRecursosKardex
                k.Show()
                Assert.Equal({140000.0, 35000.0, 105000.0, 7000.0}, {k.TxtEntraTotal, k.TxtSaleTotal, k.TxtSaldoTotal, k.TxtPrecPromPondAct}.Select(Function(x) CDbl(x.Text)).ToArray())
            End Using
            Try
                Ejecuta("UPDATE opciones SET TipoPrecioBodega = 'Ultima Compra' WHERE Cliente = @c AND Empresa = @e")
                Assert.Equal("8000 16000", salida(2))
            Finally
                Ejecuta("UPDATE opciones SET TipoPrecioBodega = '' WHERE Cliente = @c AND Empresa = @e")
            End Try
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' The pickers of the work budget's areas, items and resources: an exit line's (FormBRecursosMult) lists each resource
    ' of the budget once with what it holds (R4610: 4 of its item by 2, though the master items and another budget hold
    ' it too), its area picker (FormBAreaPartidaRec3) the budget's areas, an area's items (the box finds them by description)
    ' and gives back the area and item picked; Salida en Partida Completa's (FormBAreaPartidaRec2) lists
    ' the item's resources too.
    <Fact>
    Public Sub Salida_AreaPartidaYRecursoDelPresupuesto()
        Iniciar()
        Ejecuta("INSERT INTO obrapresuparea (Cliente, Empresa, IdArea, IdPpto, CodigoArea, NombreArea) VALUES (@c, @e, 4610, 4610, 'A4610', 'Fundaciones'), (@c, @e, 4611, 4611, 'A4611', 'Otro presupuesto'), (@c, @e, 4612, 4610, 'B4610', 'Terminaciones')")
        Ejecuta("INSERT INTO obrapresupdet (IdDet, idppto, codigoarea, tipolinea, partida, descripcion, cantidad) VALUES (4610, 4610, 'A4610', 'T', '', 'Obra gruesa', 0), (4611, 4610, 'A4610', 'P', 'P4610', 'Hormigon H25', 4), (4612, 4610, 'B4610', 'P', 'P4612', 'Pintura', 1)")
        Ejecuta("INSERT INTO obrapresupanalisis (Cliente, Empresa, IdAnalisis, IdPpto, Partida, IdRec, Nombre, Cantidad) VALUES (@c, @e, 4610, 4610, 'P4610', 'R4610', 'Cemento especial', 2), (@c, @e, 4611, 4610, 'P4612', 'R4612', 'Latex', 3), (@c, @e, 4613, 0, 'P4610', 'R4610', 'Cemento especial', 2), (@c, @e, 4614, 4611, 'P4610', 'R4610', 'Cemento especial', 2)")
        Ejecuta("INSERT INTO mpartidas (Cliente, Empresa, IdPpto, Partida, Nombre, AsignaCosto) VALUES (@c, @e, 4610, 'P4610', 'Hormigon H25', 'Abierta')")
        Dim listados As New List(Of String)
        Dim lista = Sub(l As ListBox, col As String) listados.Add(String.Join(", ", l.Items.Cast(Of DataRowView)().Select(Function(r) CStr(r(col)))))
        Using d As New Dialogos
            d.AlVer = Sub(f)
                          Dim r3 = TryCast(f, FormBAreaPartidaRec3)
                          If r3 IsNot Nothing Then
                              lista(r3.ListBArea, "NombreArea")
                              r3.ListBArea.SelectedValue = "A4610"
                              lista(r3.ListBpartida, "Descripcion")
                              r3.TxtBPartida.Text = "horm"
                              r3.Buscar.PerformClick()
                              lista(r3.ListBpartida, "Descripcion")
                              r3.ButtonSeleccionar2.PerformClick()
                          End If
                          Dim r2 = TryCast(f, FormBAreaPartidaRec2)
                          If r2 IsNot Nothing Then
                              r2.ListBArea.SelectedValue = "A4610"
                              r2.ListBpartida.SelectedValue = 4611L
                              r2.ButtonConsultarRec2.PerformClick()
                              lista(r2.ListBRecurso, "Nombre")
                              r2.ButtonSeleccionar2.PerformClick()
                          End If
                      End Sub
            Try
                Ejecuta("UPDATE mobras SET IdPptoTrabajo = 4610 WHERE Cliente = @c AND Empresa = @e AND Obra = @o")
                VELTEVIK_AccionActual = "Seleccionar"
                VELTEVIK_LlaveActual = 0
                VELTEVIK_LlaveActual2 = aTipoBod(3)
                Using m As New FormBRecursosMult
                    m.Show()
                    Assert.Equal({"R4610 8", "R4612 3"}, Filas(m.DGVBuscar).Select(Function(r) r.Cells("IdRec").Value & " " & CDbl(r.Cells("Cantidad").Value)).ToArray())
                    m.ButtonAyudaAreaPartida.PerformClick()
                    Assert.Equal("A4610 P4610 4611", m.TxtCodigoArea.Text & " " & m.TxtPartida.Text & " " & m.TxtIdDet.Text)
                End Using
                Using p = NuevaSalidaPartidaCompleta()
                    Assert.Equal("A4610 P4610 4611", p.TxtCodigoArea.Text & " " & p.TxtPartida.Text & " " & p.TxtIdDet.Text)
                End Using
            Finally
                Ejecuta("UPDATE mobras SET IdPptoTrabajo = 0 WHERE Cliente = @c AND Empresa = @e AND Obra = @o")
            End Try
            Assert.Equal({"Fundaciones, Terminaciones", "Obra gruesa, Hormigon H25", "Hormigon H25", "Cemento especial"}, listados.ToArray())
        End Using
    End Sub

    ' The area picker (FormBAreaPartidaRec3) on a title row: Seleccionar asks for an item, hands nothing back and stays
    ' open, so that the item can then be picked.
    <Fact>
    Public Sub AreaPartida_UnTituloNoSeDevuelve()
        Iniciar()
        Ejecuta("INSERT INTO obrapresuparea (Cliente, Empresa, IdArea, IdPpto, CodigoArea, NombreArea) VALUES (@c, @e, 4630, 4630, 'A4630', 'Fundaciones')")
        Ejecuta("INSERT INTO obrapresupdet (IdDet, idppto, codigoarea, tipolinea, partida, descripcion, cantidad) VALUES (4630, 4630, 'A4630', 'T', '', 'Obra gruesa', 0), (4631, 4630, 'A4630', 'P', 'P4630', 'Hormigon H25', 4)")
        Using d As New Dialogos
            VELTEVIK_varstr1 = "" : VELTEVIK_varstr2 = ""
            VELTEVIK_LlaveActual = 4630
            Using r3 As New FormBAreaPartidaRec3
                r3.Show()
                r3.ListBArea.SelectedValue = "A4630"
                r3.ListBpartida.SelectedValue = 4630L
                r3.ButtonSeleccionar2.PerformClick()
                Assert.False(r3.IsDisposed)
                Assert.Equal("", VELTEVIK_varstr1)
                r3.ListBpartida.SelectedValue = 4631L
                r3.ButtonSeleccionar2.PerformClick()
            End Using
            Assert.Equal({"MessageBoxForm: Seleccionó un Título debe seleccionar Partida"}, d.Vistos)
        End Using
        Assert.Equal("A4630 P4630", VELTEVIK_varstr1 & " " & VELTEVIK_varstr2)
    End Sub

    ' Salida en Partida Completa of an item of the work budget: the item is opened for costs on Abrir/Cerrar
    ' I.Partida (FormBPresupuestoAreaPartida, which shows the state set and then offers to close it), its start
    ' is sent (FormEInicioPartida) and approved (FormAInicioPartida); the exit then keeps the item picked, shows
    ' its name beside its code (not the budget's first line's) and is saved. Its lines are the resources its start
    ' approved, by the line's 10: 20 of E4620 (50 in BOD46) and 12 of the 30 of E4621 (12 in BOD46, StockNegativo No
    ' Permitir), valued at what came in; no Salida Bodega header is written. The header reloaded names its recipient,
    ' area and item.
    <Fact>
    Public Sub SalidaPartidaCompleta_ConLaPartidaAbiertaYAprobada()
        Iniciar()
        Ejecuta("INSERT INTO obrapresuparea (Cliente, Empresa, IdArea, IdPpto, CodigoArea, NombreArea) VALUES (@c, @e, 4620, 4620, 'A4620', 'Losas')")
        Ejecuta("INSERT INTO obrapresupdet (IdDet, idppto, codigoarea, tipolinea, partida, descripcion, cantidad) VALUES (4620, 4620, 'A4620', 'T', '', 'Obra gruesa', 0), (4621, 4620, 'A4620', 'P', 'P46201', 'Hormigon H30', 10)")
        ' A master item (budget 0) of the same code, never opened, is not the budget's.
        Ejecuta("INSERT INTO mpartidas (Cliente, Empresa, IdPpto, Partida, Nombre) VALUES (@c, @e, 0, 'P46201', 'Hormigon maestro'), (@c, @e, 4620, 'P46201', 'Hormigon H30')")
        Ejecuta("INSERT INTO mrecursos (Cliente, Empresa, IdRecurso, IdRec, Nombre, Unidad, ConStock) VALUES (@c, @e, 4620, 'E4620', 'Cemento 4620', 'SACO', 'Si'), (@c, @e, 4621, 'E4621', 'Grava 4621', 'M3', 'Si'), (@c, @e, 4622, 'E4622', 'Aditivo 4622', 'LT', 'Si')")
        Ejecuta("INSERT INTO obrapresupanalisis (Cliente, Empresa, IdAnalisis, IdPpto, Partida, IdRec, Nombre, Unidad, Cantidad) VALUES (@c, @e, 4620, 4620, 'P46201', 'E4620', 'Cemento 4620', 'SACO', 2), (@c, @e, 4621, 4620, 'P46201', 'E4621', 'Grava 4621', 'M3', 3), (@c, @e, 4622, 4620, 'P46201', 'E4622', 'Aditivo 4622', 'LT', 1)")
        Ejecuta("INSERT INTO compdoccabeza (Cliente, Empresa, Obra, IdCabeza, TipoDoc, NroDoc, FechaDoc) VALUES (@c, @e, @o, 4620, 'Fac.Elect.', 46200, '2026-03-02')")
        Ejecuta("INSERT INTO compdocdetalle (IdDetalle, IdCabeza, IdRec, Cantidad, Factor, Precio, SubTot, ConStock, Bodega) VALUES (4620, 4620, 'E4620', 50, 1, 5000, 250000, 'Si', 'BOD46'), (4621, 4620, 'E4621', 12, 1, 20000, 240000, 'Si', 'BOD46'), (4622, 4620, 'E4622', 9, 1, 1000, 9000, 'Si', 'BOD46')")
        Dim cabezas As Integer = CInt(Ejecuta("SELECT count(*) FROM bodsalidacabeza"))
        Using d As New Dialogos
            d.AlVer = Sub(f)
                          If d.Vistos.Last().Contains("REABRIR") Then f.DialogResult = DialogResult.Yes
                          Dim r2 = TryCast(f, FormBAreaPartidaRec2)
                          If r2 Is Nothing Then Return
                          r2.ListBArea.SelectedValue = "A4620"
                          r2.ListBpartida.SelectedValue = 4621L
                          r2.ButtonSeleccionar2.PerformClick()
                      End Sub
            Try
                Ejecuta("UPDATE mobras SET IdPptoTrabajo = 4620 WHERE Cliente = @c AND Empresa = @e AND Obra = @o")
                Ejecuta("exec TORVEREX_maprobaciones_grabar @Cliente = @c, @Empresa = @e, @Obra = @o, @Llave = 1, @TipoDoc = 'Inic.Partida', @Usuario1 = 'ADMIN'")
                ReabreYCierraPartida(4620)
                Assert.Equal({"MessageBoxForm: Partida Cerrada. ¿ Desea REABRIR la partida para asignar consumos ?", "MessageBoxForm: Abierta",
                              "MessageBoxForm: Partida Abierta. ¿ Desea CERRAR la partida para asignar consumos ?"}, d.Vistos.ToArray())
                d.Vistos.Clear()
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = 4620
                VELTEVIK_LlaveActual2 = "P46201"
                VELTEVIK_LlaveActual3 = "A4620"
                VELTEVIK_LlaveActual4 = 4621
                Using i As New FormEInicioPartida
                    i.Show()
                    i.ButtonEditar.PerformClick()
                    For Each idRec In {"E4620", "E4621"}
                        i.DGVRecursos.CurrentCell = Filas(i.DGVRecursos).Single(Function(r) CStr(r.Cells("IdRec").Value) = idRec).Cells("IdRec")
                        i.ButtonAprobar.PerformClick()
                    Next
                    i.ButtonGrabar.PerformClick()
                    i.ButtonEnviar.PerformClick()
                End Using
                Using l As New FormAInicioPartida
                    l.Show()
                    l.DGVBuscar.CurrentCell = Filas(l.DGVBuscar).Single(Function(r) CStr(r.Cells("Partida").Value) = "P46201").Cells("Partida")
                    l.ButtonAprobar.PerformClick()
                    Assert.Empty(Filas(l.DGVBuscar).Where(Function(r) CStr(r.Cells("Partida").Value) = "P46201"))
                End Using
                Using p = NuevaSalidaPartidaCompleta()
                    Assert.Equal("P46201 Hormigon H30", p.TxtPartida.Text & " " & p.TxtNombrePartida.Text)
                    p.TxtDigita.Text = "ADMIN"
                    p.TxtIdRecibe.Text = "1"
                    p.TxtBodega.Text = "BOD46"
                    p.ButtonGrabar.PerformClick()
                    Assert.NotEqual(0L, CLng(Val(p.TxtIdBCabeza.Text)))
                    Assert.Equal({"E4620 20 20 5000 100000 BOD46", "E4621 30 12 20000 240000 BOD46"},
                                 Filas(p.DGVRecursos).Select(Function(r) String.Join(" ", {r.Cells("IdRec").Value, CDbl(r.Cells("CantSaldo").Value), CDbl(r.Cells("Cantidad").Value),
                                                                                        CDbl(r.Cells("Precio").Value), CDbl(r.Cells("Total").Value), r.Cells("Bodega").Value})).ToArray())
                    Assert.Equal(340000.0, CDbl(p.TxtValorTotal.Text))
                    Assert.Equal({"Proveedor Demo", "Losas", "Hormigon H30"}, {p.TxtRecibe.Text, p.TxtNombreArea.Text, p.TxtNombrePartida.Text})
                End Using
                Assert.Equal(cabezas, CInt(Ejecuta("SELECT count(*) FROM bodsalidacabeza")))
                Assert.Contains("MessageBoxForm: Atencion. Solo trae recursos previamente aprobados en inicio de partida.", d.Vistos)
                ' The budget line's own screen asks for it by the line alone.
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = 4621
                Using e As New FormEPresupuestoPartidaEdit
                    e.Show()
                    Assert.Equal("Hormigon H30", e.TxtDescripcion.Text)
                End Using
            Finally
                Ejecuta("UPDATE mobras SET IdPptoTrabajo = 0 WHERE Cliente = @c AND Empresa = @e AND Obra = @o")
                Ejecuta("DELETE FROM maprobaciones WHERE Cliente = @c AND Empresa = @e AND Obra = @o AND TipoDoc = 'Inic.Partida'")
            End Try
        End Using
    End Sub

    ' Salida en Partida Completa > Salida Tipo (the program keeps the section hidden, shown here): a template
    ' saved from an exit of an item (15 of E8820, 12 of E8821, all BOD88 held), picked on a new exit of the item after 100
    ' and 4 more came in, lists those two lines, and Grabar saves each as the item's exit builds it: 5 of E8820 (its 20 less
    ' the 15 given) and 4 of E8821 (18 left, 4 in stock), at the work's price; the first exit keeps its lines.
    <Fact>
    Public Sub SalidaTipo_GrabaSusRecursosComoLaPartida()
        Iniciar()
        Ejecuta("INSERT INTO obrapresuparea (Cliente, Empresa, IdArea, IdPpto, CodigoArea, NombreArea) VALUES (@c, @e, 8820, 8820, 'A8820', 'Muros')")
        Ejecuta("INSERT INTO obrapresupdet (IdDet, idppto, codigoarea, tipolinea, partida, descripcion, cantidad) VALUES (8821, 8820, 'A8820', 'P', 'P88201', 'Muro 88', 10)")
        Ejecuta("INSERT INTO InicioPartida (Cliente, Empresa, IdPar, IdPpto, Partida, EstadoAprobado) VALUES (@c, @e, 8820, 8820, 'P88201', 'Aprobado')")
        Ejecuta("INSERT INTO mpartidas (Cliente, Empresa, IdPpto, Partida, Nombre, AsignaCosto) VALUES (@c, @e, 8820, 'P88201', 'Muro 88', 'Abierta')")
        Ejecuta("INSERT INTO obrapresupanalisis (Cliente, Empresa, IdAnalisis, IdPpto, Partida, IdRec, Nombre, Unidad, Cantidad, EstadoAprobado) VALUES (@c, @e, 8820, 8820, 'P88201', 'E8820', 'Ladrillo 88', 'UN', 2, 'Aprobado'), (@c, @e, 8821, 8820, 'P88201', 'E8821', 'Mortero 88', 'M3', 3, 'Aprobado')")
        Dim compra = Sub(id As Integer, ladrillos As Integer, mortero As Integer)
                         Ejecuta("INSERT INTO compdoccabeza (Cliente, Empresa, Obra, IdCabeza, TipoDoc, NroDoc, FechaDoc) VALUES (@c, @e, @o, " & id & ", 'Fac.Elect.', " & id & ", '2026-03-02')")
                         Ejecuta("INSERT INTO compdocdetalle (IdDetalle, IdCabeza, IdRec, Cantidad, Factor, Precio, SubTot, ConStock, Bodega) VALUES (" & id & ", " & id & ", 'E8820', " & ladrillos & ", 1, 1000, " & ladrillos * 1000 & ", 'Si', 'BOD88'), (" & id + 1 & ", " & id & ", 'E8821', " & mortero & ", 1, 2000, " & mortero * 2000 & ", 'Si', 'BOD88')")
                     End Sub
        compra(8820, 15, 12)
        Using d As New Dialogos
            d.AlVer = Sub(f)
                          Dim r2 = TryCast(f, FormBAreaPartidaRec2)
                          If r2 Is Nothing Then Return
                          r2.ListBArea.SelectedValue = "A8820"
                          r2.ListBpartida.SelectedValue = 8821L
                          r2.ButtonSeleccionar2.PerformClick()
                      End Sub
            Dim graba = Sub(p As FormEBodSalidaPComp)
                            p.TxtDigita.Text = "ADMIN"
                            p.TxtIdRecibe.Text = "1"
                            p.TxtBodega.Text = "BOD88"
                            p.ButtonGrabar.PerformClick()
                        End Sub
            Dim primera As Long
            Try
                Ejecuta("UPDATE mobras SET IdPptoTrabajo = 8820 WHERE Cliente = @c AND Empresa = @e AND Obra = @o")
                Using p = NuevaSalidaPartidaCompleta()
                    graba(p)
                    primera = CLng(p.TxtIdBCabeza.Text)
                    For Each c As Control In {p.TxtllenaCampos, p.btnGrabarSalidaTipo, p.ComboTipoSalida, p.BtnTiposalidaSelecc}
                        c.Visible = True
                    Next
                    p.TxtllenaCampos.PerformClick()
                    p.btnGrabarSalidaTipo.PerformClick()
                End Using
                compra(8822, 100, 4)
                Using p = NuevaSalidaPartidaCompleta()
                    For Each c As Control In {p.ComboTipoSalida, p.BtnTiposalidaSelecc}
                        c.Visible = True
                    Next
                    p.ComboTipoSalida.Text = "MURO 88"
                    p.BtnTiposalidaSelecc.PerformClick()
                    Assert.Equal({"E8820", "E8821"}, Filas(p.DGVRecursos).Select(Function(r) CStr(r.Cells("IdRec").Value)))
                    graba(p)
                    Assert.Equal({"5 1000 5000 BOD88", "4 2000 8000 BOD88"},
                                 Filas(p.DGVRecursos).Select(Function(r) String.Join(" ", {CDbl(r.Cells("Cantidad").Value), CDbl(r.Cells("Precio").Value), CDbl(r.Cells("Total").Value), r.Cells("Bodega").Value})))
                    Dim id As Long = CLng(p.TxtIdBCabeza.Text)
                    For Each x In {({id, "E8820 5 E8821 4"}), ({primera, "E8820 15 E8821 12"})}
                        Assert.Equal(CStr(x(1)), String.Join(" ", {"E8820", "E8821"}.Select(Function(r) r & " " & CDbl(Ejecuta("SELECT Cantidad FROM bodsalidapcompdetalle WHERE IdBCabeza = " & CLng(x(0)) & " AND IdRec = '" & r & "'")))))
                    Next
                End Using
            Finally
                Ejecuta("UPDATE mobras SET IdPptoTrabajo = 0 WHERE Cliente = @c AND Empresa = @e AND Obra = @o")
            End Try
            Assert.Contains("MessageBoxForm: El Ingreso de Tipo de Salida ha finalizado exitosamente", d.Vistos)
            Assert.DoesNotContain(d.Vistos, Function(v) v.Contains("ERROR") OrElse v.Contains("Error"))
        End Using
    End Sub

    ' With 10 of E3830 in BOD1, a loan of 8 of it to a person and a transfer of 6 from OBRA9 to the work are what Devolucion
    ' Prestamos and Recepcion de otras obras list as pending; 5 given back leave 3 of the loan.
    <Fact>
    Public Sub PrestamoYTraslado_SeListanPendientes()
        Iniciar()
        Ejecuta("INSERT INTO mrecursos (Cliente, Empresa, IdRecurso, IdRec, Nombre, Unidad, ConStock) VALUES (@c, @e, 3830, 'E3830', 'Carretilla', 'UN', 'Si')")
        Ejecuta("INSERT INTO mpersonas (Cliente1, Empresa, IdPer, Rut, Nombre) VALUES (@c, @e, 3830, '11111111-1', 'Juan Soto')")
        Ejecuta("INSERT INTO bodsalidacabeza (Cliente, Empresa, Obra, IdBCabeza, TipoBod, NroBodObra, IdRecibe, ObraDestino) VALUES (@c, @e, @o, 3830, 'Prestamo Personas', 383, 3830, ''), (@c, @e, 'OBRA9', 3831, 'Transferencia Obra', 384, 0, @o), (@c, @e, @o, 3832, 'Devolucion Prestamo', 385, 3830, ''), (@c, @e, @o, 3833, 'Devolucion Bodega', 386, 0, '')")
        Ejecuta("INSERT INTO bodsalidadetalle (Cliente, Empresa, Obra, IdBDetalle, IdBCabeza, IdRec, Cantidad, Precio, Bodega) VALUES (@c, @e, @o, 3830, 3830, 'E3830', 8, 1000, 'BOD1'), (@c, @e, 'OBRA9', 3831, 3831, 'E3830', 6, 1000, 'BOD9'), (@c, @e, @o, 3833, 3833, 'E3830', 10, 1000, 'BOD1')")
        ' As FormEBodSalida's ButtonRecNueva opens the picker for the answering document.
        Dim abre = Function(tipo As String, recibe As String, origen As String) As FormBRecursosBodega
                       VELTEVIK_AccionActual = "Seleccionar"
                       VELTEVIK_LlaveActual = 3832
                       VELTEVIK_LlaveActual2 = recibe
                       VELTEVIK_LlaveActual3 = tipo
                       VELTEVIK_LlaveActual4 = origen
                       Dim f As New FormBRecursosBodega
                       f.Show()
                       Return f
                   End Function
        Dim pendiente = Function(f As FormBRecursosBodega) Filas(f.DGVBuscar).Where(Function(r) CStr(r.Cells("IdRec").Value) = "E3830").Select(Function(r) r.Cells("IdBDetalle").Value & " " & CDbl(r.Cells("Saldo").Value)).ToArray()
        Using d As New Dialogos
            Using f = abre(aTipoBod(10), "0", "OBRA9")
                Assert.Equal({"3831 6"}, pendiente(f))
            End Using
            Using f = abre(aTipoBod(8), "3830", "")
                Assert.Equal("Juan Soto", f.TxtRecibe.Text)
                Assert.Equal({"3830 8"}, pendiente(f))
                f.DGVBuscar.CurrentCell = Filas(f.DGVBuscar).First(Function(r) CStr(r.Cells("IdRec").Value) = "E3830").Cells("IdRec")
                f.ButtonSeleccionar.PerformClick()
                f.TxtCantidad1.Text = "5"
                f.ButtonGrabar.PerformClick()
                Assert.Equal({"3830 3"}, pendiente(f))
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' A loan of 5 of E3840 at 8.423,0769 and a transfer of 2 at 6.134,6154 are taken back by Devolucion Prestamos and
    ' Recepcion de otras obras at their price (the picker shows it in whole units) and the Total of what was pending.
    <Fact>
    Public Sub PrestamoYTraslado_SeRecibenASuPrecio()
        Iniciar()
        Ejecuta("INSERT INTO mrecursos (Cliente, Empresa, IdRecurso, IdRec, Nombre, Unidad, ConStock) VALUES (@c, @e, 3840, 'E3840', 'Andamio', 'UN', 'Si')")
        Ejecuta("INSERT INTO mpersonas (Cliente1, Empresa, IdPer, Rut, Nombre) VALUES (@c, @e, 3840, '22222222-2', 'Ana Rojas')")
        Ejecuta("INSERT INTO bodsalidacabeza (Cliente, Empresa, Obra, IdBCabeza, TipoBod, NroBodObra, IdRecibe, ObraDestino) VALUES (@c, @e, @o, 3840, 'Prestamo Personas', 387, 3840, ''), (@c, @e, 'OBRA9', 3841, 'Transferencia Obra', 388, 0, @o), (@c, @e, @o, 3842, 'Devolucion Prestamo', 389, 3840, ''), (@c, @e, @o, 3843, 'Recepcion Obra', 390, 0, '')")
        Ejecuta("INSERT INTO bodsalidadetalle (Cliente, Empresa, Obra, IdBDetalle, IdBCabeza, IdRec, Cantidad, Precio, Total, Bodega) VALUES (@c, @e, @o, 3840, 3840, 'E3840', 5, 8423.0769, 42115.3845, 'BOD1'), (@c, @e, 'OBRA9', 3841, 3841, 'E3840', 2, 6134.6154, 12269.2308, 'BOD9')")
        Dim recibe = Function(id As Integer, tipo As String, persona As String, origen As String) As String
                         VELTEVIK_AccionActual = "Seleccionar"
                         VELTEVIK_LlaveActual = id
                         VELTEVIK_LlaveActual2 = persona
                         VELTEVIK_LlaveActual3 = tipo
                         VELTEVIK_LlaveActual4 = origen
                         Using f As New FormBRecursosBodega
                             f.Show()
                             f.DGVBuscar.CurrentCell = Filas(f.DGVBuscar).First(Function(r) CStr(r.Cells("IdRec").Value) = "E3840").Cells("IdRec")
                             f.ButtonSeleccionar.PerformClick()
                             f.TxtBodega1.Text = "BOD1"
                             f.ButtonGrabar.PerformClick()
                         End Using
                         Return CDbl(Ejecuta("SELECT Precio FROM bodsalidadetalle WHERE IdBCabeza = " & id)) & " " & CDbl(Ejecuta("SELECT Total FROM bodsalidadetalle WHERE IdBCabeza = " & id))
                     End Function
        Using d As New Dialogos
            Assert.Equal("8423 42115,38", recibe(3842, aTipoBod(8), "3840", ""))
            Assert.Equal("6135 12269,23", recibe(3843, aTipoBod(10), "0", "OBRA9"))
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' With 10 of E3850 in BOD1, Devolucion Prestamos of 2 of a loan of 5 at 1.000 (Total 5.000) saves the Total of the 2.
    <Fact>
    Public Sub PrestamoDevueltoEnParte_GuardaElTotalDeLoDevuelto()
        Iniciar()
        Ejecuta("INSERT INTO mrecursos (Cliente, Empresa, IdRecurso, IdRec, Nombre, Unidad, ConStock) VALUES (@c, @e, 3850, 'E3850', 'Andamio', 'UN', 'Si')")
        Ejecuta("INSERT INTO bodsalidacabeza (Cliente, Empresa, Obra, IdBCabeza, TipoBod, NroBodObra, IdRecibe, ObraDestino) VALUES (@c, @e, @o, 3850, 'Prestamo Personas', 391, 3850, ''), (@c, @e, @o, 3852, 'Devolucion Prestamo', 392, 3850, ''), (@c, @e, @o, 3853, 'Devolucion Bodega', 393, 0, '')")
        Ejecuta("INSERT INTO bodsalidadetalle (Cliente, Empresa, Obra, IdBDetalle, IdBCabeza, IdRec, Cantidad, Precio, Total, Bodega) VALUES (@c, @e, @o, 3850, 3850, 'E3850', 5, 1000, 5000, 'BOD1'), (@c, @e, @o, 3853, 3853, 'E3850', 10, 1000, 10000, 'BOD1')")
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Seleccionar" : VELTEVIK_LlaveActual = 3852 : VELTEVIK_LlaveActual2 = "3850" : VELTEVIK_LlaveActual3 = aTipoBod(8) : VELTEVIK_LlaveActual4 = ""
            Using f As New FormBRecursosBodega
                f.Show()
                f.DGVBuscar.CurrentCell = Filas(f.DGVBuscar).First(Function(r) CStr(r.Cells("IdRec").Value) = "E3850").Cells("IdRec")
                f.ButtonSeleccionar.PerformClick()
                f.TxtCantidad1.Text = "2"
                f.ButtonGrabar.PerformClick()
            End Using
            Assert.Empty(d.Vistos)
        End Using
        Assert.Equal(2000.0, CDbl(Ejecuta("SELECT Total FROM bodsalidadetalle WHERE IdBCabeza = 3852")))
    End Sub

    ' Salida en Varias Ubicaciones of 2 of E6130 a unit of its item's line, 10 of it in T1-D101 (3), T1-D102 (4) and
    ' T2-D201 (3): the header reopens with its recipient, area, item and resource; Selec. Multiple names them, lists the
    ' sectors once each and the sector's locations with what each budgets (6, 8), consumed and has left at the store's
    ' 1.000; 5 taken from D102 are saved as the exit's line and leave 3 there, the line reopens with the 8 it had left and
    ' Consumos por Ubicacion lists it with its names.
    <Fact>
    Public Sub SalidaVariasUbicaciones_PorUbicacionDelaPartida()
        Iniciar()
        Ejecuta("INSERT INTO obrapresuparea (Cliente, Empresa, IdArea, IdPpto, CodigoArea, NombreArea) VALUES (@c, @e, 6130, 6130, 'A6130', 'Pisos')")
        Ejecuta("INSERT INTO obrapresupdet (IdDet, idppto, codigoarea, tipolinea, partida, descripcion, cantidad) VALUES (6131, 6130, 'A6130', 'P', 'P6130', 'Ceramica', 10)")
        Ejecuta("INSERT INTO mrecursos (Cliente, Empresa, IdRecurso, IdRec, Nombre, Unidad, ConStock) VALUES (@c, @e, 6130, 'E6130', 'Adhesivo 6130', 'SACO', 'Si')")
        Ejecuta("INSERT INTO obrapresupanalisis (Cliente, Empresa, IdAnalisis, IdPpto, Partida, IdRec, Nombre, Unidad, Cantidad) VALUES (@c, @e, 6130, 6130, 'P6130', 'E6130', 'Adhesivo 6130', 'SACO', 2)")
        Ejecuta("INSERT INTO obrapresupubic (Cliente, Empresa, Obra, CodigoArea, Partida, IdDet, GrupoUbic, Ubicacion, Cantidad) VALUES (@c, @e, @o, 'A6130', 'P6130', 6131, 'T1', 'D101', 3), (@c, @e, @o, 'A6130', 'P6130', 6131, 'T1', 'D102', 4), (@c, @e, @o, 'A6130', 'P6130', 6131, 'T2', 'D201', 3)")
        Ejecuta("INSERT INTO compdoccabeza (Cliente, Empresa, Obra, IdCabeza, TipoDoc, NroDoc, FechaDoc) VALUES (@c, @e, @o, 6130, 'Fac.Elect.', 61300, '2026-03-02')")
        Ejecuta("INSERT INTO compdocdetalle (IdDetalle, IdCabeza, IdRec, Cantidad, Factor, Precio, SubTot, ConStock, Bodega) VALUES (6130, 6130, 'E6130', 20, 1, 1000, 20000, 'Si', 'BOD61')")
        Ejecuta("INSERT INTO bodsalidavubiccabeza (Cliente, Empresa, Obra, IdBCabeza, NroBodObra, TipoBod, IdRecibe, CodigoArea, Partida, IdDet, IdRec, IdAnalisis, Bodega) VALUES (@c, @e, @o, 6130, 613, 'Sal.V.Ubicaciones', 1, 'A6130', 'P6130', 6131, 'E6130', 6130, 'BOD61')")
        Dim ubicaciones = Function(u As FormBUbicacionesMult) Filas(u.DGVBuscar).Select(Function(r) String.Join(" ", {r.Cells("Ubicacion").Value, CDbl(r.Cells("Cantidad").Value), CDbl(r.Cells("CantConsumo").Value),
                                                                                                          CDbl(r.Cells("CantSaldo").Value), CDbl(r.Cells("precio").Value)})).ToArray()
        Dim vistos As New List(Of String)
        Using d As New Dialogos
            d.AlVer = Sub(f)
                          Dim u = TryCast(f, FormBUbicacionesMult)
                          If u Is Nothing Then Return
                          vistos.Add(String.Join(", ", {u.TxtNombreArea.Text, u.TxtNombrePartida.Text, u.TxtNombre.Text}))
                          vistos.Add(String.Join(", ", u.ListBoxUbic.Items.Cast(Of DataRowView)().Select(Function(r) CStr(r("Ubic")))))
                          ' The sector picked (double click) lists its locations.
                          u.ListBoxUbic.SelectedIndex = 0
                          GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(u.ListBoxUbic, New Object() {EventArgs.Empty})
                          vistos.AddRange(ubicaciones(u))
                          u.DGVBuscar.CurrentCell = Filas(u.DGVBuscar).Last().Cells("Ubicacion")
                          u.ButtonSeleccionar.PerformClick()
                          u.TxtCantidad.Text = "5"
                          u.ButtonGrabar.PerformClick()
                          vistos.AddRange(ubicaciones(u))
                      End Sub
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = 6130
            VELTEVIK_LlaveActual2 = aTipoBod(1)
            Using v As New FormEBodSalidaVUbic
                v.Show()
                Assert.Equal({"Proveedor Demo", "Pisos", "Ceramica", "Adhesivo 6130"}, {v.TxtRecibe.Text, v.TxtNombreArea.Text, v.TxtNombrePartida.Text, v.TxtNombre.Text})
                v.ButtonEditar.PerformClick()
                v.ButtonSelecMultiple.PerformClick()
            End Using
            Assert.Equal({"FormBUbicacionesMult"}, d.Vistos.Select(Function(x) x.Split(":"c)(0)).ToArray())
            ' Reopened, the line keeps the 8 D102 had left when picked; Consumos por Ubicacion names its resource, work,
            ' area and item.
            VELTEVIK_LlaveActual = 6130
            Using v As New FormEBodSalidaVUbic
                v.Show()
                Assert.Equal({8.0}, Filas(v.DGVRecursos).Select(Function(r) CDbl(r.Cells("CantSaldo").Value)).ToArray())
            End Using
            Using g As New FormGObraConsumos
                g.Show()
                g.ButtonBuscar.PerformClick()
                Dim fila = Filas(g.DGVBuscar).Single(Function(r) CStr(r.Cells("IdRec").Value) = "E6130")
                Assert.Equal({"Adhesivo 6130", "SACO", "Obra Demo", "Pisos", "Ceramica"}, {"NombreRecurso", "Uni_Rec", "NombreObra", "NombreArea", "NombrePartida"}.Select(Function(n) CStr(fila.Cells(n).Value)).ToArray())
            End Using
        End Using
        Assert.Equal({"Pisos, Ceramica, Adhesivo 6130", "T1, T2", "D101 6 0 6 1000", "D102 8 0 8 1000", "D101 6 0 6 1000", "D102 8 5 3 1000"}, vistos.ToArray())
        Assert.Equal("D102 5 5000", CStr(Ejecuta("SELECT Ubicacion FROM bodsalidavubicdetalle WHERE IdBCabeza = 6130")) & " " & CDbl(Ejecuta("SELECT Cantidad FROM bodsalidavubicdetalle WHERE IdBCabeza = 6130")) & " " & CDbl(Ejecuta("SELECT Total FROM bodsalidavubicdetalle WHERE IdBCabeza = 6130")))
    End Sub

    ' Salida en Varias Ubicaciones, its line of 5 of E1043 in D1043 kept without a price: Editar of the line opens it with
    ' price 0, and the 3 it is changed to are the document's quantity at once.
    <Fact>
    Public Sub SalidaVariasUbicaciones_LineaSinPrecioSeEdita()
        Iniciar()
        Ejecuta("INSERT INTO mrecursos (Cliente, Empresa, IdRecurso, IdRec, Nombre, Unidad, ConStock) VALUES (@c, @e, 1043, 'E1043', 'Adhesivo 1043', 'SACO', 'Si')")
        Ejecuta("INSERT INTO compdoccabeza (Cliente, Empresa, Obra, IdCabeza, TipoDoc, NroDoc, FechaDoc) VALUES (@c, @e, @o, 1043, 'Fac.Elect.', 10430, '2026-03-02')")
        Ejecuta("INSERT INTO compdocdetalle (IdDetalle, IdCabeza, IdRec, Cantidad, Factor, Precio, SubTot, ConStock, Bodega) VALUES (1043, 1043, 'E1043', 20, 1, 1000, 20000, 'Si', 'BOD1043')")
        Ejecuta("INSERT INTO bodsalidavubiccabeza (Cliente, Empresa, Obra, IdBCabeza, NroBodObra, TipoBod, IdRecibe, IdRec, Bodega) VALUES (@c, @e, @o, 1043, 1043, 'Sal.V.Ubicaciones', 1, 'E1043', 'BOD1043')")
        Ejecuta("INSERT INTO bodsalidavubicdetalle (IdBDetalle, IdBCabeza, GrupoUbic, Ubicacion, CantPpto, CantEntregado, CantSaldo, Cantidad) VALUES (1043, 1043, 'T1', 'D1043', 8, 0, 8, 5)")
        Dim precio As String = Nothing
        Using d As New Dialogos
            d.AlVer = Sub(f)
                          Dim l = TryCast(f, FormEBodSalidaVUbicEdit)
                          If l Is Nothing Then Return
                          precio = l.TxtPrecio.Text
                          l.TxtCantidad.Text = "3"
                          l.ButtonGrabar.PerformClick()
                      End Sub
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = 1043
            VELTEVIK_LlaveActual2 = aTipoBod(1)
            Using v As New FormEBodSalidaVUbic
                v.Show()
                Assert.Equal(5.0, CDbl(v.TxtCantTotal.Text))
                v.ButtonEditar.PerformClick()
                v.DGVRecursos.CurrentCell = Filas(v.DGVRecursos).Single().Cells("Ubicacion")
                v.ButtonRecEditar.PerformClick()
                Assert.Equal(3.0, CDbl(v.TxtCantTotal.Text))
            End Using
            Assert.Equal({"FormEBodSalidaVUbicEdit"}, d.Vistos.Select(Function(x) x.Split(":"c)(0)).ToArray())
        End Using
        Assert.Equal(0.0, CDbl(precio))
        Assert.Equal(3.0, CDbl(Ejecuta("SELECT Cantidad FROM bodsalidavubicdetalle WHERE IdBDetalle = 1043")))
    End Sub

End Class
