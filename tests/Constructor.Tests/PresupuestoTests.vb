Imports System.Data.SqlClient
Imports System.Reflection
Imports Constructor

' A budget's totals on records made through its screens: an item's total from its analysis lines
' (FormEPartidasSub), and an area's total from its item lines, then the budget's sum from its areas
' (FormEPresupuesto). A line picked from a master item brings the item and its analysis into the budget. A new
' item's code, of 6 characters, opens it from Abrir/Cerrar I.Partida. Estadísticas de Presupuestos counts a budget's
' areas, items and resources within its dates, and Ppto Pedido-Comprado-Recibido lists the work's budget alone.
' An item's start is sent to its approvers with its total. Importar Presupuesto adds a file's area and its items.
' A progress report takes its lines from the work budget and keeps an area's advance. A location group's picker shows
' that group's locations.
Public Class PresupuestoTests

    ' A new budget saved on its screen (10% profit, 19% IVA), which stays open.
    Private Shared Function NuevoPresupuesto(ByVal nombre As String) As FormEPresupuesto
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = ""
        Dim p As New FormEPresupuesto
        p.Show()
        p.TxtNombrePpto.Text = nombre
        p.TxtDescripcion.Text = nombre
        p.TxtPorcUtilidad.Text = "10"
        p.TxtPorcIva.Text = "19"
        p.ButtonGrabar.PerformClick()
        Return p
    End Function

    ' Área Nueva of the budget: the area saved with its code, name and quantity (FormEPresupuestoAreaEdit).
    Private Shared Sub AreaNueva(ByVal d As Dialogos, ByVal p As FormEPresupuesto, ByVal codigo As String, ByVal nombre As String, ByVal cantidad As String)
        d.AlVer = Sub(w)
                      Dim a = TryCast(w, FormEPresupuestoAreaEdit)
                      If a Is Nothing Then Return
                      a.TxtCodigoArea.Text = codigo
                      a.TxtNombreArea.Text = nombre
                      a.TxtCantidad.Text = cantidad
                      a.ButtonGrabar.PerformClick()
                  End Sub
        p.ButtonAreaNueva.PerformClick()
    End Sub

    ' An item saved from its Nuevo (FormEPartidasSub, keys set by the caller) with its name and unit, in group G1; its code.
    Private Shared Function PartidaNueva(ByVal nombre As String, ByVal unidad As String) As String
        Using f As New FormEPartidasSub
            f.Show()
            f.TxtNombre.Text = nombre
            f.TxtUnidad.Text = unidad
            f.TxtGrupo.Text = "G1"
            f.ButtonGrabar.PerformClick()
            Return f.TxtPartida.Text
        End Using
    End Function

    ' Ver Partidas of the budget's current area (FormEPresupuestoArea): its Nuevo (FormEPartida2) worked by
    ' linea, then, where given, the area's screen worked by luego (with the windows it opens closed by d2).
    Private Shared Sub LineasDelArea(ByVal d As Dialogos, ByVal p As FormEPresupuesto, ByVal linea As Action(Of FormEPartida2),
                                     Optional ByVal luego As Action(Of FormEPresupuestoArea, Dialogos) = Nothing)
        d.AlVer = Sub(w)
                      Dim a = TryCast(w, FormEPresupuestoArea)
                      If a Is Nothing Then Return
                      Using d2 As New Dialogos
                          d2.AlVer = Sub(x)
                                         Dim l = TryCast(x, FormEPartida2)
                                         If l Is Nothing Then Return
                                         Using d3 As New Dialogos
                                             linea(l)
                                         End Using
                                     End Sub
                          a.ButtonNuevoMultiple.PerformClick()
                          If luego IsNot Nothing Then luego(a, d2)
                      End Using
                  End Sub
        p.ButtonVerPartidas.PerformClick()
    End Sub

    ' Presupuesto > Partidas > Nuevo: a master item (budget 0) gets its code from the save
    ' (@PartidaAct; its code box is closed), each new one another, and reopens under it.
    <Fact>
    Public Sub PartidaMaestra_RecibeSuCodigoAlGrabar()
        Iniciar()
        Using d As New Dialogos
            Dim codigos As New List(Of String)
            For Each nombre In {"Excavacion PM", "Relleno PM"}
                VELTEVIK_AccionActual = "Nuevo"
                VELTEVIK_LlaveActual = ""
                VELTEVIK_LlaveActual2 = 0
                VELTEVIK_LlaveActual3 = 0
                VELTEVIK_LlaveActual4 = ""
                Using f As New FormEPartidasSub
                    f.Show()
                    f.TxtNombre.Text = nombre
                    f.TxtUnidad.Text = "m3"
                    f.TxtGrupo.Text = "G1"
                    f.ButtonGrabar.PerformClick()
                    codigos.Add(f.TxtPartida.Text)
                End Using
            Next
            Assert.NotEqual("", codigos(0))
            Assert.NotEqual(codigos(0), codigos(1))
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = codigos(1)
            VELTEVIK_LlaveActual2 = 0
            Using f As New FormEPartidasSub
                f.Show()
                Assert.Equal("Relleno PM", f.TxtNombre.Text)
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' An area's Nuevo (FormEPartida2): a master item found by its code, its master version (budget 0)
    ' clicked shows its analysis under budget number 0 (the version has no budget row).
    <Fact>
    Public Sub PartidaMaestra_SuVersionSeVeEnLineasDeArea()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = ""
            VELTEVIK_LlaveActual2 = 0
            VELTEVIK_LlaveActual3 = 0
            VELTEVIK_LlaveActual4 = ""
            Dim codigo As String = PartidaNueva("Moldaje PM", "m2")
            Dim clic = GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic)
            Using l As New FormEPartida2
                l.Show()
                l.TxtPartida.Text = codigo
                l.ButtonBuscar.PerformClick()
                l.DGVBuscar.CurrentCell = Filas(l.DGVBuscar).Single(Function(r) CStr(r.Cells("Partida").Value) = codigo).Cells("Partida")
                clic.Invoke(l.DGVBuscar, {EventArgs.Empty})
                l.DGVBuscar1.CurrentCell = Filas(l.DGVBuscar1).Single(Function(r) CDec(r.Cells("IdPpto").Value) = 0D).Cells("IdPpto")
                clic.Invoke(l.DGVBuscar1, {EventArgs.Empty})
                Assert.Equal("0", l.TxtNumPto.Text)
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' An item of a budget with two analysis lines (2 x 100 and 1 x 50): SumaVU 250, and its unit
    ' price that plus its contingencies (10) and profit (5); reopened, it shows its budget's number.
    <Fact>
    Public Sub Partida_SumaSuAnalisis()
        Iniciar()
        Using d As New Dialogos
            Dim idPpto, nroPpto As String
            Using p = NuevoPresupuesto("Ppto partida")
                idPpto = p.TxtIdPpto.Text
                nroPpto = p.TxtNroPpto.Text
            End Using
            ' Two resources of the master, stored as FormERecursos' save stores them (RecursosTests).
            Using c As New SqlConnection(VELTEVIK_Coneccion)
                c.Open()
                For Each r In {({"RPD-1", "Ladrillo de PD1"}), ({"RPD-2", "Mortero de PD1"})}
                    Dim cmd As New SqlCommand("INSERT INTO mrecursos (Cliente, Empresa, IdRec, Nombre, Unidad, TipoCosto, Vigente) VALUES (@Cliente, @Empresa, @IdRec, @Nombre, 'UN', @TipoCosto, 'Si')", c)
                    cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
                    cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
                    cmd.Parameters.AddWithValue("@IdRec", r(0))
                    cmd.Parameters.AddWithValue("@Nombre", r(1))
                    cmd.Parameters.AddWithValue("@TipoCosto", aTipoCosto(0))
                    cmd.ExecuteNonQuery()
                Next
            End Using
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = ""
            VELTEVIK_LlaveActual2 = idPpto
            VELTEVIK_LlaveActual3 = 1
            VELTEVIK_LlaveActual4 = ""
            Using f As New FormEPartidasSub
                f.Show()
                f.TxtPartida.Text = "PD1"
                f.TxtNombre.Text = "Muro de ladrillo"
                f.TxtUnidad.Text = "m2"
                f.TxtGrupo.Text = "G1"
                f.TxtImprevistos.Text = "10"
                f.TxtUtilidad.Text = "5"
                f.ButtonGrabar.PerformClick()
                ' Nuevo: the analysis lines, two resources of the master marked with their quantity and price.
                d.AlVer = Sub(w)
                              Dim r = TryCast(w, FormEPresupuestoRecursosEdit2)
                              If r Is Nothing Then Return
                              r.TxtNombreB.Text = "de PD1"
                              r.ButtonBuscar.PerformClick()
                              For Each fila In Filas(r.DGVRecursos)
                                  Dim cual As Boolean = CStr(fila.Cells("IdRec").Value) = "RPD-1"
                                  fila.Cells("Sel").Value = True
                                  fila.Cells("Cantidad").Value = If(cual, 2, 1)
                                  fila.Cells("PUnitario").Value = If(cual, 100, 50)
                              Next
                              r.ButtonGrabar.PerformClick()
                          End Sub
                f.ButtonNuevoMultiple.PerformClick()
                ' The grid formats the lines' numbers by their columns' positions and leaves their comment.
                Assert.All(Filas(f.DGVRecursos), Sub(r) Assert.Equal("", CStr(r.Cells("Comentario").FormattedValue)))
                Assert.Contains(Filas(f.DGVRecursos), Function(r) r.Cells("Nombre").Value & "" = "Ladrillo de PD1")
                Assert.Equal(250D, CDec(f.TxtSumaVU.Text))
                Assert.Equal(265D, CDec(f.TxtPUnitario.Text))
            End Using
            ' Reopened, the item shows its budget's number.
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = "PD1"
            VELTEVIK_LlaveActual2 = idPpto
            Using f As New FormEPartidasSub
                f.Show()
                Assert.Equal(nroPpto, f.TxtNroPpto.Text)
            End Using
        End Using
    End Sub

    ' An item's analysis (FormEPartidasSub): Duplicar Recurso copies the line's resource (Placa 88) under a new
    ' resource code, once, and the line onto it; Duplicar copies the item with its three lines into the master items (budget
    ' 0, as the screen sends it) under a new code, which the screen reopens, its price the two sums (400 with the new line),
    ' without contingencies and profit; the budget's item keeps its own (415).
    <Fact>
    Public Sub SubAnalisis_DuplicaRecursoYPartida()
        Iniciar()
        Ejecuta("INSERT INTO mrecursos (Cliente, Empresa, IdRecurso, IdRec, Nombre, Unidad, Clase) VALUES (@c, @e, 8830, 'R8830', 'Perfil 88', 'ML', 'C1'), (@c, @e, 8831, 'R8831', 'Placa 88', 'UN', 'C1')")
        Ejecuta("INSERT INTO mpartidas (Cliente, Empresa, IdPpto, Partida, Nombre, Unidad, SumaVU, SumaPorc, Imprevistos, GastosGenerales, Utilidad, PUnitario) VALUES (@c, @e, 8830, 'P8830', 'Tabique 88', 'm2', 300, 20, 10, 0, 5, 335)")
        Ejecuta("INSERT INTO obrapresupanalisis (Cliente, Empresa, IdAnalisis, IdPpto, Partida, IdRec, Nombre, Unidad, Cantidad, PUnitario, ValorTotal) VALUES (@c, @e, 8830, 8830, 'P8830', 'R8830', 'Perfil 88', 'ML', 2, 100, 200), (@c, @e, 8831, 8830, 'P8830', 'R8831', 'Placa 88', 'UN', 1, 100, 100)")
        Dim lineas = Function(f As FormEPartidasSub) Filas(f.DGVRecursos).Select(Function(r) CStr(r.Cells("Nombre").Value)).OrderBy(Function(n) n).ToArray()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = "P8830"
            VELTEVIK_LlaveActual2 = 8830
            VELTEVIK_LlaveActual3 = 1
            VELTEVIK_LlaveActual4 = ""
            Using f As New FormEPartidasSub
                f.Show()
                f.ButtonEditar.PerformClick()
                f.DGVRecursos.CurrentCell = Filas(f.DGVRecursos).Single(Function(r) CStr(r.Cells("IdRec").Value) = "R8831").Cells("IdRec")
                f.ButtonDuplicaRec.PerformClick()
                Dim nuevo As String = CStr(Filas(f.DGVRecursos).Single(Function(r) Not {"R8830", "R8831"}.Contains(CStr(r.Cells("IdRec").Value))).Cells("IdRec").Value)
                Assert.Equal({"Perfil 88", "Placa 88", "Placa 88"}, lineas(f))
                Assert.Equal("1 Placa 88", Ejecuta("SELECT count(*) FROM mrecursos WHERE IdRec = '" & nuevo & "'") & " " & Ejecuta("SELECT Nombre FROM mrecursos WHERE IdRec = '" & nuevo & "'"))
                f.ButtonDuplicar.PerformClick()
                Assert.Equal(6, f.TxtPartida.Text.Length)
                Assert.NotEqual("P8830", f.TxtPartida.Text)
                Assert.Equal({"0", "Tabique 88"}, {f.TxtIdPpto.Text, f.TxtNombre.Text})
                Assert.Equal({400.0, 0.0, 0.0}, {f.TxtPUnitario, f.TxtImprevistos, f.TxtUtilidad}.Select(Function(x) CDbl(x.Text)))
                Assert.Equal({"Perfil 88", "Placa 88", "Placa 88"}, lineas(f))
            End Using
            Assert.Equal(3, CInt(Ejecuta("SELECT count(*) FROM obrapresupanalisis WHERE IdPpto = 8830 AND Partida = 'P8830'")))
            Assert.Equal(415.0, CDbl(Ejecuta("SELECT PUnitario FROM mpartidas WHERE IdPpto = 8830 AND Partida = 'P8830'")))
            Assert.Contains("MessageBoxForm: La Partida ha sido duplicada.", d.Vistos)
            Assert.DoesNotContain(d.Vistos, Function(v) v.Contains("Exception"))
        End Using
    End Sub

    ' An item's sub-items (FormEPartidasSub): Eliminar of a sub-item deletes it under an item code of letters and digits,
    ' as codes are typed and imported.
    <Fact>
    Public Sub SubPartida_SeEliminaConCodigoDeTexto()
        Iniciar()
        Ejecuta("INSERT INTO mpartidas (Cliente, Empresa, IdPpto, Partida, Nombre, Unidad) VALUES (@c, @e, 8840, 'P8840', 'Tabique 88', 'm2')")
        Ejecuta("INSERT INTO ObraPrespSubAnalisis (IdDet, IdPpto, Partida, Descripcion, Unidad, Cantidad, PUnitario, SubTotal, PartidaPertenece) VALUES (8840, '8840', 'P8840', 'Sub 88', 'm2', 1, 10, 10, 'P8840')")
        Using d As New Dialogos
            d.AlVer = Sub(w) If d.Vistos.Last().Contains("Esta seguro de Eliminar") Then w.DialogResult = DialogResult.Yes
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = "P8840"
            VELTEVIK_LlaveActual2 = 8840
            VELTEVIK_LlaveActual3 = 1
            VELTEVIK_LlaveActual4 = ""
            Using f As New FormEPartidasSub
                f.Show()
                f.ButtonEditar.PerformClick()
                f.DGVPartidas.CurrentCell = Filas(f.DGVPartidas).Single().Cells("Descripcion")
                f.ButtonParBorrar.PerformClick()
            End Using
            Assert.DoesNotContain(d.Vistos, Function(v) v.Contains("Exception"))
        End Using
        Assert.Equal(0, CInt(Ejecuta("SELECT count(*) FROM ObraPrespSubAnalisis WHERE IdDet = 8840")))
    End Sub

    ' Beside an area without lines, an area of quantity 2 with item lines of 3 x 265 and 1 x 70: its
    ' price is their sum (865), its total 1730 (Editar reopens that area, not the first), the budget's
    ' sum its areas' totals, its net that plus 10% (1903) and its total the net plus 19% IVA (2264.57).
    <Fact>
    Public Sub Areas_SumanSusPartidasYElPresupuestoSusAreas()
        Iniciar()
        Using d As New Dialogos
            Using p = NuevoPresupuesto("Ppto areas")
                ' Two areas: A0 without lines, then A1 of quantity 2.
                For Each area In {({"A0", "Patio", "1"}), ({"A1", "Casa", "2"})}
                    AreaNueva(d, p, area(0), area(1), area(2))
                Next
                Dim casa = Function() Filas(p.DGVAreas).Single(Function(r) CStr(r.Cells("CodigoArea").Value) = "A1")
                p.DGVAreas.CurrentCell = casa().Cells("CodigoArea")
                ' Ver Partidas: the area's item lines, added one after the other (FormEPartida2).
                LineasDelArea(d, p, Sub(l)
                                        For Each linea In {({"P01", "3", "265"}), ({"P02", "1", "70"})}
                                            l.TxtPartida3.Text = linea(0)
                                            l.TxtDescripcion.Text = "Partida " & linea(0)
                                            l.TxtCantidad3.Text = linea(1)
                                            l.TxtPUnitario3.Text = linea(2)
                                            l.ButtonGrabar.PerformClick()
                                        Next
                                    End Sub)
                d.AlVer = Sub(w)
                              Dim a = TryCast(w, FormEPresupuestoAreaEdit)
                              If a IsNot Nothing Then a.ButtonGrabar.PerformClick()
                          End Sub
                p.DGVAreas.CurrentCell = casa().Cells("CodigoArea")
                p.ButtonAreaEditar.PerformClick()
                Assert.Equal(1730D, CDec(casa().Cells("Total").Value))
                Assert.Equal(1730D, CDec(p.TxtSuma.Text))
                Assert.Equal(1903D, CDec(p.TxtNeto.Text))
                Assert.Equal(2264.57D, CDec(p.TxtTotal.Text))
            End Using
        End Using
    End Sub

    ' A budget's Ejecuta (FormBUsuarios) closed without picking a user, after its client was picked (Proveedor Demo, from
    ' FormBPersonas): the budget is saved without a user, not with the client's RUT.
    <Fact>
    Public Sub Ejecuta_SinElegirNoGrabaElRutDelCliente()
        Iniciar()
        Using d As New Dialogos
            Dim id As String = ""
            Try
                Using p = NuevoPresupuesto("Ppto ejecuta 55")
                    id = p.TxtIdPpto.Text
                    p.ButtonEditar.PerformClick()
                    d.AlVer = Sub(w)
                                  Dim b = TryCast(w, FormBPersonas)
                                  If b Is Nothing Then Return
                                  b.ButtonBuscar.PerformClick()
                                  b.DGVBuscar.CurrentCell = Filas(b.DGVBuscar).First(Function(r) CStr(r.Cells("Nombre").Value) = "Proveedor Demo").Cells("Nombre")
                                  b.ButtonSeleccionar.PerformClick()
                              End Sub
                    p.ButtonAyudaCliente.PerformClick()
                    Assert.Equal("77000000-9", p.TxtRut.Text)
                    p.ButtonAyudaEjecuta.PerformClick()
                    p.ButtonGrabar.PerformClick()
                End Using
                Assert.Equal("", Ejecuta("SELECT Usuario FROM obrapresup WHERE IdPpto = " & id) & "")
            Finally
                If id <> "" Then Ejecuta("DELETE FROM obrapresup WHERE IdPpto = " & id)
            End Try
        End Using
    End Sub

    ' An area's line picked from a master item (FormEPartida2: the item, its master version double-clicked,
    ' a quantity) brings the item into the budget: the line's analysis (Ver Partida) opens with the master's
    ' name, unit and resource line, not the master's own line nor another budget's of that code, and saves;
    ' the master item's analysis keeps its own line alone.
    <Fact>
    Public Sub LineaDeItemMaestro_TraeElItemYSuAnalisis()
        Iniciar()
        Ejecuta("INSERT INTO mpartidas (Cliente, Empresa, IdPpto, Partida, Nombre, Unidad, Grupo, Vigente, SumaVU, SumaPorc, Imprevistos, GastosGenerales, Utilidad, PUnitario) VALUES (@c, @e, 0, 'PG46', 'Radier G46', 'm2', 'G1', 'Si', 5000, 0, 0, 0, 0, 5000)")
        Ejecuta("INSERT INTO obrapresupanalisis (IdAnalisis, Cliente, Empresa, IdPpto, Partida, IdRec, Nombre, Unidad, Cantidad, PUnitario, ValorTotal) VALUES (4601, @c, @e, 0, 'PG46', 'RPG-1', 'Hormigon G46', 'm3', 0.1, 50000, 5000), (4602, @c, @e, 4699, 'PG46', 'RPG-2', 'Malla G46', 'm2', 1, 900, 900)")
        Dim clic = GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic)
        Dim dobleClic = GetType(Control).GetMethod("OnDoubleClick", BindingFlags.Instance Or BindingFlags.NonPublic)
        Using d As New Dialogos
            Using p = NuevoPresupuesto("Ppto G46")
                AreaNueva(d, p, "A46", "Losa G46", "1")
                p.DGVAreas.CurrentCell = Filas(p.DGVAreas).Single().Cells("CodigoArea")
                Dim analisis As String = Nothing, vistos As New List(Of String)
                LineasDelArea(d, p, Sub(l)
                                        l.TxtPartida.Text = "PG46"
                                        l.ButtonBuscar.PerformClick()
                                        l.DGVBuscar.CurrentCell = Filas(l.DGVBuscar).Single(Function(r) CStr(r.Cells("Partida").Value) = "PG46").Cells("Partida")
                                        clic.Invoke(l.DGVBuscar, {EventArgs.Empty})
                                        l.DGVBuscar1.CurrentCell = Filas(l.DGVBuscar1).Single(Function(r) CDec(r.Cells("IdPpto").Value) = 0D).Cells("IdPpto")
                                        dobleClic.Invoke(l.DGVBuscar1, {EventArgs.Empty})
                                        l.TxtCantidad3.Text = "3"
                                        l.ButtonGrabar.PerformClick()
                                    End Sub,
                              Sub(a, d2)
                                  d2.AlVer = Sub(x)
                                                 Dim s = TryCast(x, FormEPartidasSub)
                                                 If s Is Nothing Then Return
                                                 analisis = s.TxtNombre.Text & " " & s.TxtUnidad.Text & " " & String.Join(",", Filas(s.DGVRecursos).Select(Function(r) CStr(r.Cells("IdRec").Value)))
                                                 Using d3 As New Dialogos
                                                     s.ButtonEditar.PerformClick()
                                                     s.ButtonGrabar.PerformClick()
                                                     vistos.AddRange(d3.Vistos)
                                                 End Using
                                             End Sub
                                  a.DGVPartidas.CurrentCell = Filas(a.DGVPartidas).Single(Function(r) CStr(r.Cells("Partida").Value) = "PG46").Cells("Partida")
                                  a.ButtonVerPartida.PerformClick()
                              End Sub)
                Assert.Equal("Radier G46 m2 RPG-1", analisis)
                Assert.DoesNotContain(vistos, Function(v) v.StartsWith("MessageBoxForm"))
            End Using
            ' The master item's own analysis (budget 0) lists its line alone, not the budgets' lines of its code.
            VELTEVIK_AccionActual = "Editar" : VELTEVIK_LlaveActual = "PG46" : VELTEVIK_LlaveActual2 = 0
            Using s As New FormEPartidasSub
                s.Show()
                Assert.Equal({"4601"}, Filas(s.DGVRecursos).Select(Function(r) CStr(r.Cells("IdAnalisis").Value)).ToArray())
            End Using
        End Using
    End Sub

    ' A new area renumbers its own budget's areas alone (obrapresuparea_Reordena, given the budget by
    ' position): the first area of a second budget is 1, as the first budget's.
    <Fact>
    Public Sub Area_SeOrdenaEnSuPresupuesto()
        Iniciar()
        Using d As New Dialogos
            For Each nombre In {"Ppto orden 1", "Ppto orden 2"}
                Using p = NuevoPresupuesto(nombre)
                    AreaNueva(d, p, "R1", "Area R", "1")
                    Assert.Equal(1, CInt(Filas(p.DGVAreas).Single().Cells("Orden").Value))
                End Using
            Next
        End Using
    End Sub

    ' Two budgets with an area QA and an item 000001 each: Leyes Sociales of a work (FormEObrasLlssEdit) picks them
    ' in the work budget and shows that budget's area name and takes its item, open there and closed in the other
    ' (Nombre_de_Area, CHEQUEA_ASIGNA_PARTIDAS); the budget utility's area copy takes a code the destination budget lacks.
    <Fact>
    Public Sub AreaYPartida_SonLasDeSuPresupuesto()
        Iniciar()
        Ejecuta("INSERT INTO obrapresuparea (Cliente, Empresa, IdArea, IdPpto, CodigoArea, NombreArea) VALUES (@c, @e, 6951, 6951, 'QA', 'Fundaciones 51'), (@c, @e, 6952, 6952, 'QA', 'Fundaciones 52')")
        Ejecuta("INSERT INTO obrapresupdet (IdDet, idppto, codigoarea, tipolinea, partida, descripcion) VALUES (6951, 6951, 'QA', 'P', '000001', 'Excavacion 51'), (6952, 6952, 'QA', 'P', '000001', 'Excavacion 52')")
        Ejecuta("INSERT INTO mpartidas (Cliente, Empresa, IdPpto, Partida, Nombre, AsignaCosto) VALUES (@c, @e, 6951, '000001', 'Excavacion 51', 'Cerrada'), (@c, @e, 6952, '000001', 'Excavacion 52', 'Abierta')")
        Ejecuta("INSERT INTO mobras (Cliente, Empresa, Obra, IdPptoTrabajo) VALUES (@c, @e, 'Q6952', 6952)")
        Using d As New Dialogos
            d.AlVer = Sub(w)
                          Dim r3 = TryCast(w, FormBAreaPartidaRec3)
                          If r3 Is Nothing Then Return
                          r3.ListBArea.SelectedValue = "QA"
                          r3.ListBpartida.SelectedValue = 6952L
                          r3.ButtonSeleccionar2.PerformClick()
                      End Sub
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = "Q6952"
            VELTEVIK_LlaveActual2 = 0
            Using l As New FormEObrasLlssEdit
                l.Show()
                l.ButtonAyudaAreaPartida.PerformClick()
                Assert.Equal("Fundaciones 52 000001", l.TxtNombreArea.Text & " " & l.TxtPartida.Text)
            End Using
            Using u As New FormUtilPresupuesto
                u.Show()
                u.TabControl1.SelectedTab = u.TabPage4
                u.TxtIdPptoO4.Text = "6951" : u.TxtIdPptoD4.Text = "6952" : u.TxtCodigoArea4.Text = "QA" : u.TxtAreaNueva4.Text = "QZ"
                u.ButtonGrabar4.PerformClick()
            End Using
            Assert.DoesNotContain(d.Vistos, Function(v) v.Contains("Partida Cerrada") OrElse v.Contains("ya existe"))
        End Using
    End Sub

    ' Ubicaciones of a work's working budget (FormEPresupuesto) opens that work's location groups, and the area screen of a
    ' budget no work holds offers none, of the budget that work holds does (mobras_BuscarPptoAsignado).
    <Fact>
    Public Sub Ubicaciones_SonDeLaObraDelPresupuesto()
        Iniciar()
        Dim obra As String = ""
        Using d As New Dialogos
            d.AlVer = Sub(w)
                          If TypeOf w Is FormEGrupoUbicaciones Then obra = CType(w, FormEGrupoUbicaciones).MOD_LlaveActual
                      End Sub
            Using p = NuevoPresupuesto("Ppto trabajo 69")
                Ejecuta("INSERT INTO mobras (Cliente, Empresa, Obra, IdPpto, IdPptoTrabajo) VALUES (@c, @e, 'Q6962', 0, " & p.TxtIdPpto.Text & ")")
                p.ButtonEditar.PerformClick()
                p.ButtonUbicaciones.PerformClick()
                Dim ofrece As New List(Of Boolean)
                For Each ppto In {p.TxtIdPpto.Text, "6961"}
                    VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = ppto
                    Using a As New FormEPresupuestoAreaEdit
                        a.Show()
                        a.ComboTipoUbicacion.SelectedIndex = 1
                        ofrece.Add(a.ButtonUbicaciones.Enabled)
                    End Using
                Next
                Assert.Equal({True, False}, ofrece.ToArray())
            End Using
        End Using
        Assert.Equal("Q6962", obra)
    End Sub

    ' Ubicaciones of the session's work, two groups saved there (G81A with A81-PISO1, G81B with B81-PISO2): the locations
    ' picker of each group (FormBUbicaciones, as a store exit's line opens it by its group) shows that group's alone.
    <Fact>
    Public Sub UbicacionesDelGrupo_SonLasSuyas()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Editar" : VELTEVIK_LlaveActual = VELTEVIK_Obra
            Using g As New FormEGrupoUbicaciones
                g.Show()
                For Each u In {({"G81A", "A81", "PISO1"}), ({"G81B", "B81", "PISO2"})}
                    g.ButtonNuevo.PerformClick()
                    g.TxtGrupoUbic.Text = u(0) : g.TxtUbicacion1.Text = u(1) : g.TxtUbicacion2.Text = u(2)
                    g.ButtonGrabar.PerformClick()
                Next
            End Using
            Dim vistas As New List(Of String)
            For Each grupo In {"G81A", "G81B"}
                VELTEVIK_AccionActual = "Editar" : VELTEVIK_LlaveActual = grupo
                Using b As New FormBUbicaciones
                    b.Show()
                    vistas.Add(String.Join(" ", b.TreeView1.Nodes.Cast(Of TreeNode)().SelectMany(Function(n) n.Nodes.Cast(Of TreeNode)().Select(Function(h) n.Text & "-" & h.Text))))
                End Using
            Next
            Assert.Equal({"A81 -PISO1", "B81 -PISO2"}, vistas.ToArray())
        End Using
    End Sub

    ' Ubicaciones of the session's work: a group saved after the screen's help was opened (which writes the screen's
    ' name into the shared key) is still saved under the work.
    <Fact>
    Public Sub Ubicaciones_TrasLaAyuda_SeGrabanEnLaObra()
        Iniciar()
        Using d As New Dialogos
            Try
                VELTEVIK_AccionActual = "Editar" : VELTEVIK_LlaveActual = VELTEVIK_Obra
                Using g As New FormEGrupoUbicaciones
                    g.Show()
                    g.ButtonAyuda.PerformClick()
                    For Each a In Application.OpenForms.OfType(Of FormAAyuda)().ToList()
                        a.Close()
                    Next
                    g.ButtonNuevo.PerformClick()
                    g.TxtGrupoUbic.Text = "G83" : g.TxtUbicacion1.Text = "A83" : g.TxtUbicacion2.Text = "PISO1"
                    g.ButtonGrabar.PerformClick()
                End Using
                Assert.Equal(VELTEVIK_Obra, CStr(Ejecuta("SELECT Obra FROM obrapresupubicgrupo WHERE Cliente = @c AND Empresa = @e AND GrupoUbic = 'G83'")))
            Finally
                Ejecuta("DELETE FROM obrapresupubicgrupo WHERE Cliente = @c AND Empresa = @e AND GrupoUbic = 'G83'")
            End Try
        End Using
    End Sub

    ' Ubicaciones of an area (FormEPresupuestoUbicaciones), Editar of one of its locations: a quantity typed with a decimal
    ' comma (2,5) is saved as 2.5.
    <Fact>
    Public Sub UbicacionDelArea_GrabaSuCantidadConDecimales()
        Iniciar()
        Try
            Ejecuta("INSERT INTO obrapresupubic (Cliente, Empresa, Obra, CodigoArea, Partida, IdDet, GrupoUbic, Ubicacion, Cantidad) VALUES (@c, @e, @o, 'U8851', '', 0, 'G8851', 'PISO1', 1)")
            Using d As New Dialogos
                d.AlVer = Sub(w)
                              Dim u = TryCast(w, FormEPresupuestoUbicacionesEdit)
                              If u Is Nothing Then Return
                              u.TxtCantidad.Text = "2,5"
                              u.ButtonGrabar.PerformClick()
                          End Sub
                VELTEVIK_varnum1 = 0 : VELTEVIK_varstr1 = "U8851" : VELTEVIK_varstr2 = "" : VELTEVIK_varnum3 = 0 : VELTEVIK_varnum2 = 10 : VELTEVIK_varstr3 = "G8851"
                Using f As New FormEPresupuestoUbicaciones
                    f.Show()
                    f.DGVUbicaciones.CurrentCell = Filas(f.DGVUbicaciones).Single().Cells("Ubicacion")
                    f.ButtonEditar.PerformClick()
                End Using
                Assert.Equal(2.5D, CDec(Ejecuta("SELECT Cantidad FROM obrapresupubic WHERE Cliente = @c AND Empresa = @e AND GrupoUbic = 'G8851'")))
                Assert.DoesNotContain(d.Vistos, Function(v) v.Contains("Exception"))
            End Using
        Finally
            Ejecuta("DELETE FROM obrapresupubic WHERE Cliente = @c AND Empresa = @e AND GrupoUbic = 'G8851'")
        End Try
    End Sub

    ' A budget's new item gets a code of 6 characters (000001, its code box is closed) and, on an area's line,
    ' opens for costs from Abrir/Cerrar I.Partida (FormBPresupuestoAreaPartida reads the code as the first 6
    ' characters of the item's node): reopened, then offered to close.
    <Fact>
    Public Sub PartidaNueva_SeAbreYCierraPorSuCodigo()
        Iniciar()
        Using d As New Dialogos
            Using p = NuevoPresupuesto("Ppto 61")
                AreaNueva(d, p, "A61", "Muros 61", "1")
                p.DGVAreas.CurrentCell = Filas(p.DGVAreas).Single().Cells("CodigoArea")
                VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = "" : VELTEVIK_LlaveActual2 = p.TxtIdPpto.Text : VELTEVIK_LlaveActual3 = 1 : VELTEVIK_LlaveActual4 = ""
                Dim codigo As String = PartidaNueva("Hormigon 61", "m3")
                Assert.Equal("000001", codigo)
                LineasDelArea(d, p, Sub(l)
                                        l.TxtPartida3.Text = codigo
                                        l.TxtDescripcion.Text = "Hormigon 61"
                                        l.TxtCantidad3.Text = "2"
                                        l.TxtPUnitario3.Text = "100"
                                        l.ButtonGrabar.PerformClick()
                                    End Sub)
                d.Vistos.Clear()
                d.AlVer = Sub(f) If d.Vistos.Last().Contains("REABRIR") Then f.DialogResult = DialogResult.Yes
                ReabreYCierraPartida(p.TxtIdPpto.Text)
                Assert.Equal({"MessageBoxForm: Partida Cerrada. ¿ Desea REABRIR la partida para asignar consumos ?", "MessageBoxForm: Abierta",
                              "MessageBoxForm: Partida Abierta. ¿ Desea CERRAR la partida para asignar consumos ?"}, d.Vistos.ToArray())
            End Using
        End Using
    End Sub

    ' Estadísticas de Presupuestos lists a budget dated within its range with its number, its work and how many
    ' areas (2), items (2 codes on its lines) and resources (2, on 3 analysis lines) it holds; from the day after
    ' its date, not.
    <Fact>
    Public Sub Estadistica_CuentaAreasPartidasYRecursosEnSusFechas()
        Iniciar()
        Using d As New Dialogos
            Dim id, nro As String
            Using p = NuevoPresupuesto("Ppto est 61")
                id = p.TxtIdPpto.Text
                nro = p.TxtNroPpto.Text
                AreaNueva(d, p, "E1", "Area E1", "1")
                AreaNueva(d, p, "E2", "Area E2", "1")
                p.DGVAreas.CurrentCell = Filas(p.DGVAreas).First().Cells("CodigoArea")
                LineasDelArea(d, p, Sub(l)
                                        For Each partida In {"PE61A", "PE61B"}
                                            l.TxtPartida3.Text = partida
                                            l.TxtDescripcion.Text = "Partida " & partida
                                            l.TxtCantidad3.Text = "1"
                                            l.TxtPUnitario3.Text = "10"
                                            l.ButtonGrabar.PerformClick()
                                        Next
                                    End Sub)
            End Using
            Ejecuta("INSERT INTO obrapresupanalisis (IdAnalisis, Cliente, Empresa, IdPpto, Partida, IdRec, Nombre) VALUES (6121, @c, @e, " & id & ", 'PE61A', 'R6121', 'Arena'), (6122, @c, @e, " & id & ", 'PE61A', 'R6122', 'Grava'), (6123, @c, @e, " & id & ", 'PE61B', 'R6121', 'Arena')")
            Try
                Ejecuta("UPDATE mobras SET IdPptoTrabajo = " & id & " WHERE Cliente = @c AND Empresa = @e AND Obra = @o")
                Using f As New FormBPresupuestoEstadistica
                    f.Show()
                    f.TxtDescripcion.Text = "Ppto est 61"
                    f.ButtonBuscar.PerformClick()
                    Assert.Equal({nro & " " & VELTEVIK_Obra & " 2 2 2"}, Filas(f.DGVBuscar).Select(Function(r) String.Join(" ", {"NroPto", "Obra", "CantAreas", "CantPartidas", "CantRecursos"}.Select(Function(c) CStr(r.Cells(c).Value)))).ToArray())
                    f.DTPDesde.Value = VELTEVIK_Fecha.AddDays(1)
                    f.ButtonBuscar.PerformClick()
                    Assert.Empty(Filas(f.DGVBuscar))
                End Using
            Finally
                Ejecuta("UPDATE mobras SET IdPptoTrabajo = 0 WHERE Cliente = @c AND Empresa = @e AND Obra = @o")
            End Try
        End Using
    End Sub

    ' Presupuestos' folders (FormBPresupuesto): two made at the root are listed; Editar Carpeta renames the second alone and
    ' Eliminar Carpeta removes the first alone (a new folder's Carpeta is numbered, the code the rename's @CodigoCarpeta
    ' and the delete's @Carpeta name).
    <Fact>
    Public Sub Carpetas_SeRenombranYEliminanPorSuCodigo()
        Iniciar()
        Using d As New Dialogos
            d.AlVer = Sub(w) If d.Vistos.Last().Contains("Desea eliminar") Then w.DialogResult = DialogResult.Yes
            VELTEVIK_AccionActual = "Buscar"
            Using b As New FormBPresupuesto
                b.Show()
                Dim carpetas = Function() Filas(b.DGVBuscar).Where(Function(r) CLng(r.Cells("IdPpto").Value) = 0).Select(Function(r) CStr(r.Cells("NombrePpto").Value)).ToArray()
                Dim elige = Sub(nombre As String)
                                b.DGVBuscar.CurrentCell = Filas(b.DGVBuscar).Single(Function(r) CLng(r.Cells("IdPpto").Value) = 0 AndAlso CStr(r.Cells("NombrePpto").Value) = nombre).Cells("NombrePpto")
                                GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(b.DGVBuscar, {EventArgs.Empty})
                            End Sub
                For Each nombre In {"Carpeta 81A", "Carpeta 81B"}
                    b.BtnCCarpeta.PerformClick()
                    b.TxtNombreCarp.Text = nombre
                    b.BtnCreaCarp.PerformClick()
                Next
                Assert.Equal({"Carpeta 81A", "Carpeta 81B"}, carpetas())
                elige("Carpeta 81B")
                b.BtnEditCarpeta.PerformClick()
                b.TxtNombreCarp.Text = "Carpeta 81B renombrada"
                b.BtnCreaCarp.PerformClick()
                Assert.Equal({"Carpeta 81A", "Carpeta 81B renombrada"}, carpetas())
                elige("Carpeta 81A")
                b.BtnElimCarpeta.PerformClick()
                Assert.Equal({"Carpeta 81B renombrada"}, carpetas())
                elige("Carpeta 81B renombrada")
                b.BtnElimCarpeta.PerformClick()
            End Using
        End Using
    End Sub

    ' A budget picker (FormBPresupuesto as Utilidades' help buttons open it): Seleccionar on a folder's row hands on its
    ' name and an empty ReparteNeto; a DBNull stopped the click, and Mono's Application.Exit asked "¿ Salir de E.R.P. ... ?".
    <Fact>
    Public Sub Seleccionar_UnaCarpetaEntregaSuNombre()
        Iniciar()
        Using d As New Dialogos
            d.AlVer = Sub(w) If d.Vistos.Last().Contains("Desea eliminar") Then w.DialogResult = DialogResult.Yes
            VELTEVIK_AccionActual = "Buscar"
            Using b As New FormBPresupuesto
                b.Show()
                b.BtnCCarpeta.PerformClick()
                b.TxtNombreCarp.Text = "Carpeta hsal"
                b.BtnCreaCarp.PerformClick()
                Dim fila = Function(x As FormBPresupuesto) Filas(x.DGVBuscar).Single(Function(r) CStr(r.Cells("NombrePpto").Value) = "Carpeta hsal").Cells("NombrePpto")
                Try
                    VELTEVIK_AccionActual = "Seleccionar"
                    VELTEVIK_varstr1 = ""
                    Using s As New FormBPresupuesto
                        s.Show()
                        s.DGVBuscar.CurrentCell = fila(s)
                        s.ButtonSeleccionar.PerformClick()
                    End Using
                    Assert.Equal({"Carpeta hsal", ""}, {VELTEVIK_varstr1, VELTEVIK_varstr2})
                Finally
                    b.DGVBuscar.CurrentCell = fila(b)
                    GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(b.DGVBuscar, {EventArgs.Empty})
                    b.BtnElimCarpeta.PerformClick()
                End Try
            End Using
        End Using
    End Sub

    ' Presupuestos' folders: Mover a lists each folder by its name and moves the budget clicked into the one
    ' picked, which then lists it; Eliminar Carpeta takes the folders made inside it, and theirs, with it; the other stays.
    <Fact>
    Public Sub Carpetas_MoverAYEliminarConSusSubcarpetas()
        Iniciar()
        Using d As New Dialogos
            Dim id As String
            Using p = NuevoPresupuesto("Ppto 8681")
                id = p.TxtIdPpto.Text
            End Using
            d.AlVer = Sub(w) If d.Vistos.Last().Contains("Desea eliminar") Then w.DialogResult = DialogResult.Yes
            VELTEVIK_AccionActual = "Buscar"
            Using b As New FormBPresupuesto
                b.Show()
                Dim clic = Sub(doble As Boolean, col As String, valor As String)
                               b.DGVBuscar.CurrentCell = Filas(b.DGVBuscar).Single(Function(r) CStr(r.Cells(col).Value) = valor).Cells("NombrePpto")
                               GetType(Control).GetMethod(If(doble, "OnDoubleClick", "OnClick"), BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(b.DGVBuscar, {EventArgs.Empty})
                           End Sub
                Dim nueva = Sub(nombre As String)
                                b.BtnCCarpeta.PerformClick()
                                b.TxtNombreCarp.Text = nombre
                                b.BtnCreaCarp.PerformClick()
                            End Sub
                Dim nombres = Function() b.CboCarpeta.Items.Cast(Of DataRowView)().Select(Function(r) Convert.ToString(r("NombreMostrar"))).Where(Function(x) x.StartsWith("Carpeta 86")).ToArray()
                nueva("Carpeta 86A")
                nueva("Carpeta 86B")
                clic(False, "NombrePpto", "Carpeta 86A")
                nueva("Carpeta 86A1")
                clic(True, "NombrePpto", "Carpeta 86A")
                clic(False, "NombrePpto", "Carpeta 86A1")
                nueva("Carpeta 86A11")
                b.BtnSubirCarpeta.PerformClick()
                Assert.Equal({"Carpeta 86A", "Carpeta 86B", "Carpeta 86A1", "Carpeta 86A11"}, nombres())
                clic(False, "IdPpto", id)
                b.CboCarpeta.SelectedIndex = Array.IndexOf(b.CboCarpeta.Items.Cast(Of DataRowView)().Select(Function(r) Convert.ToString(r("NombreMostrar"))).ToArray(), "Carpeta 86B")
                b.BtnMover.PerformClick()
                clic(False, "NombrePpto", "Carpeta 86A")
                b.BtnElimCarpeta.PerformClick()
                Assert.Equal({"Carpeta 86B"}, nombres())
                clic(True, "NombrePpto", "Carpeta 86B")
                Assert.Equal({id}, Filas(b.DGVBuscar).Select(Function(r) CStr(r.Cells("IdPpto").Value)).ToArray())
            End Using
            Assert.Contains(d.Vistos, Function(x) x.EndsWith("El Presupuesto se movió a la carpeta Carpeta 86B"))
        End Using
    End Sub

    ' Presupuestos' folders: Eliminar Carpeta on a folder two levels below the root lists the folder being viewed again,
    ' with the subfolder left in it.
    <Fact>
    Public Sub Carpetas_EliminarEnSubcarpetaListaLaCarpetaVista()
        Iniciar()
        Using d As New Dialogos
            d.AlVer = Sub(w) If d.Vistos.Last().Contains("Desea eliminar") Then w.DialogResult = DialogResult.Yes
            VELTEVIK_AccionActual = "Buscar"
            Using b As New FormBPresupuesto
                b.Show()
                Dim clic = Sub(doble As Boolean, nombre As String)
                               b.DGVBuscar.CurrentCell = Filas(b.DGVBuscar).Single(Function(r) CStr(r.Cells("NombrePpto").Value) = nombre).Cells("NombrePpto")
                               GetType(Control).GetMethod(If(doble, "OnDoubleClick", "OnClick"), BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(b.DGVBuscar, {EventArgs.Empty})
                           End Sub
                Dim nueva = Sub(nombre As String)
                                b.BtnCCarpeta.PerformClick()
                                b.TxtNombreCarp.Text = nombre
                                b.BtnCreaCarp.PerformClick()
                            End Sub
                nueva("Carpeta 87A")
                clic(True, "Carpeta 87A")
                nueva("Carpeta 87A1")
                clic(True, "Carpeta 87A1")
                nueva("Carpeta 87A11")
                nueva("Carpeta 87A12")
                clic(False, "Carpeta 87A11")
                b.BtnElimCarpeta.PerformClick()
                Assert.Equal({"Carpeta 87A12"}, Filas(b.DGVBuscar).Select(Function(r) CStr(r.Cells("NombrePpto").Value)).ToArray())
                b.BtnSubirCarpeta.PerformClick()
                b.BtnSubirCarpeta.PerformClick()
                clic(False, "Carpeta 87A")
                b.BtnElimCarpeta.PerformClick()
            End Using
        End Using
    End Sub

    ' Presupuestos' folders: after a folder was entered, Buscar goes back to the root, and a folder made there is listed
    ' with the root's folders, not with those of the folder entered before.
    <Fact>
    Public Sub Carpetas_CrearTrasBuscarListaLaRaiz()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Buscar"
            Using b As New FormBPresupuesto
                b.Show()
                Dim nueva = Sub(nombre As String)
                                b.BtnCCarpeta.PerformClick()
                                b.TxtNombreCarp.Text = nombre
                                b.BtnCreaCarp.PerformClick()
                            End Sub
                Try
                    nueva("Carpeta 38A")
                    b.DGVBuscar.CurrentCell = Filas(b.DGVBuscar).Single(Function(r) CStr(r.Cells("NombrePpto").Value) = "Carpeta 38A").Cells("NombrePpto")
                    GetType(Control).GetMethod("OnDoubleClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(b.DGVBuscar, {EventArgs.Empty})
                    nueva("Carpeta 38A1")
                    b.ButtonBuscar.PerformClick()
                    nueva("Carpeta 38B")
                    Assert.Equal("Carpeta Raíz", b.TxtNombreCarpetaVista.Text)
                    Assert.Equal({"Carpeta 38A", "Carpeta 38B"}, Filas(b.DGVBuscar).Select(Function(r) CStr(r.Cells("NombrePpto").Value)).Where(Function(n) n.StartsWith("Carpeta 38")).ToArray())
                Finally
                    Ejecuta("DELETE FROM ObraPresupCarp WHERE NombreMostrar LIKE 'Carpeta 38%'")
                End Try
            End Using
        End Using
    End Sub

    ' Ppto Pedido-Comprado-Recibido (FormGRecursosPpto) lists the analysis of the work's budget, not another's.
    <Fact>
    Public Sub RecursosPpto_SonLosDelPresupuestoDeLaObra()
        Iniciar()
        Ejecuta("INSERT INTO obrapresupanalisis (IdAnalisis, Cliente, Empresa, IdPpto, Partida, IdRec, Nombre, Unidad, Cantidad, PUnitario, ValorTotal) VALUES (6131, @c, @e, 6131, 'P6131', 'R6131', 'Arena 6131', 'm3', 2, 100, 200), (6132, @c, @e, 6132, 'P6132', 'R6132', 'Grava 6132', 'm3', 1, 50, 50)")
        Using d As New Dialogos
            Try
                Ejecuta("UPDATE mobras SET IdPptoTrabajo = 6131 WHERE Cliente = @c AND Empresa = @e AND Obra = @o")
                Using f As New FormGRecursosPpto
                    f.Show()
                    Assert.Equal({"R6131"}, Filas(f.DGVBuscar).Select(Function(r) CStr(r.Cells("idrec").Value)).ToArray())
                End Using
            Finally
                Ejecuta("UPDATE mobras SET IdPptoTrabajo = 0 WHERE Cliente = @c AND Empresa = @e AND Obra = @o")
            End Try
        End Using
    End Sub

    ' Presupuesto > Utilidades of a budget, Act.Precio desde otro Ppto.: its resources take the origin budget's prices (E7261
    ' 5.000 for 1.000), a resource the origin lacks keeps its own, the origin keeps its prices and no budget is added; Act.Precio
    ' desde compra changes none.
    <Fact>
    Public Sub UtilidadPrecios_DesdeOtroPresupuesto()
        Iniciar()
        Using d As New Dialogos
            Dim ids As New List(Of String)
            For Each nombre In {"Ppto origen 72", "Ppto destino 72"}
                Using p = NuevoPresupuesto(nombre)
                    ids.Add(p.TxtIdPpto.Text)
                End Using
            Next
            Ejecuta("INSERT INTO obrapresupanalisis (IdAnalisis, Cliente, Empresa, IdPpto, Partida, IdRec, Cantidad, PUnitario, ValorTotal) VALUES (7261, @c, @e, " & ids(0) & ", 'P7261', 'E7261', 1, 5000, 5000), " &
                    "(7262, @c, @e, " & ids(1) & ", 'P7262', 'E7261', 2, 1000, 2000), (7263, @c, @e, " & ids(1) & ", 'P7262', 'E7263', 1, 3000, 3000)")
            Dim presupuestos As Object = Ejecuta("SELECT count(*) FROM obrapresup")
            VELTEVIK_LlaveActual = ids(1) : VELTEVIK_LlaveActual2 = 0 : VELTEVIK_LlaveActual3 = ""
            Using u As New FormUtilPresupuesto
                u.Show()
                u.TabControl1.SelectedTab = u.TabPage3
                u.TxtIdPptoO3.Text = ids(0)
                u.ButtonGrabar3.PerformClick()
                u.TabControl1.SelectedTab = u.TabPage2
                u.TxtDesviacion2.Text = "5"
                u.ButtonGrabar2.PerformClick()
            End Using
            Assert.Equal({"MessageBoxForm: Proceso Terminado.", "MessageBoxForm: Proceso Terminado."}, d.Vistos.ToArray())
            Assert.Equal(presupuestos, Ejecuta("SELECT count(*) FROM obrapresup"))
            ' Each budget's item, its analysis lines with their prices and totals.
            For Each x In {New With {.Id = ids(0), .Partida = "P7261", .Precios = "E7261 5000 5000"}, New With {.Id = ids(1), .Partida = "P7262", .Precios = "E7261 5000 10000, E7263 3000 3000"}}
                VELTEVIK_AccionActual = "Editar" : VELTEVIK_LlaveActual = x.Partida : VELTEVIK_LlaveActual2 = x.Id
                Using f As New FormEPartidasSub
                    f.Show()
                    Assert.Equal(x.Precios, String.Join(", ", Filas(f.DGVRecursos).Select(Function(r) r.Cells("IdRec").Value & " " & CDbl(r.Cells("PUnitario").Value) & " " & CDbl(r.Cells("ValorTotal").Value)).OrderBy(Function(y) y)))
                End Using
            Next
        End Using
    End Sub

    ' Presupuesto > Utilidades, Act.Precio desde compra with 50 % allowed: a resource bought last at 120
    ' (at 90 before) takes 120 for its 100 and its total by it; one bought at 200 for its 100 keeps its price.
    <Fact>
    Public Sub UtilidadPrecios_DesdeUltimaCompra()
        Iniciar()
        Using d As New Dialogos
            Dim id As String
            Using p = NuevoPresupuesto("Ppto compra 90")
                id = p.TxtIdPpto.Text
            End Using
            Ejecuta("INSERT INTO obrapresupanalisis (IdAnalisis, Cliente, Empresa, IdPpto, Partida, IdRec, Cantidad, PUnitario, ValorTotal) VALUES (9031, @c, @e, " & id & ", 'P9031', 'RQ901', 2, 100, 200), " &
                    "(9032, @c, @e, " & id & ", 'P9031', 'RQ902', 1, 100, 100)")
            Ejecuta("INSERT INTO compdoccabeza (Cliente, Empresa, Obra, IdCabeza, TipoDoc, NroDoc, FechaDoc) VALUES (@c, @e, @o, 9031, 'FAC', 9031, '2026-03-01'), (@c, @e, @o, 9032, 'FAC', 9032, '2026-04-01')")
            Ejecuta("INSERT INTO compdocdetalle (IdCabeza, IdDetalle, IdRec, Cantidad, Precio, SubTot) VALUES (9031, 9031, 'RQ901', 1, 90, 90), (9032, 9032, 'RQ901', 2, 120, 240), (9032, 9033, 'RQ902', 1, 200, 200)")
            VELTEVIK_LlaveActual = id : VELTEVIK_LlaveActual2 = 0 : VELTEVIK_LlaveActual3 = ""
            Using u As New FormUtilPresupuesto
                u.Show()
                u.TabControl1.SelectedTab = u.TabPage2
                u.TxtDesviacion2.Text = "50"
                u.ButtonGrabar2.PerformClick()
            End Using
            Assert.Equal({"MessageBoxForm: Proceso Terminado."}, d.Vistos.ToArray())
            VELTEVIK_AccionActual = "Editar" : VELTEVIK_LlaveActual = "P9031" : VELTEVIK_LlaveActual2 = id
            Using f As New FormEPartidasSub
                f.Show()
                Assert.Equal("RQ901 120 240, RQ902 100 100", String.Join(", ", Filas(f.DGVRecursos).Select(Function(r) r.Cells("IdRec").Value & " " & CDbl(r.Cells("PUnitario").Value) & " " & CDbl(r.Cells("ValorTotal").Value)).OrderBy(Function(y) y)))
            End Using
        End Using
    End Sub

    ' Editar I.Partida, Grabar and Enviar: the start of an item whose work budget totals 240.180,00 is sent to its
    ' approvers with that amount.
    <Fact>
    Public Sub InicioPartida_SeEnviaConSuTotal()
        Iniciar()
        Ejecuta("INSERT INTO obrapresupdet (IdDet, idppto, codigoarea, tipolinea, partida, descripcion, cantidad, subtotal) VALUES (4750, 4750, 'A4750', 'P', 'P4750', 'Moldajes', 10, 240180)")
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = 4750
            VELTEVIK_LlaveActual2 = "P4750"
            VELTEVIK_LlaveActual3 = "A4750"
            VELTEVIK_LlaveActual4 = 4750
            Using i As New FormEInicioPartida
                i.Show()
                Assert.Equal("240.180,00", i.TxtTotalTrab.Text)
                i.ButtonEditar.PerformClick()
                i.ButtonGrabar.PerformClick()
                i.ButtonEnviar.PerformClick()
                Assert.Equal(240180D, CDec(Ejecuta("SELECT Total FROM mestadosaprob WHERE Cliente = @c AND Empresa = @e AND TipoDoc = 'Inic.Partida' AND numero = " & i.TxtIdPar.Text)))
            End Using
        End Using
    End Sub

    ' Informes > Presupuestos opened from the menu (no budget given): its help buttons pick the budget, an area of it
    ' and a class of resources, and the budget picked enables the prints.
    <Fact>
    Public Sub InformePresupuesto_EligePresupuestoAreaYClase()
        Iniciar()
        For Each c In {New String() {"4700000", "Obra 4760"}, New String() {"4701000", "Moldes 4760"}, New String() {"4701001", "Moldaje M4760"}}
            Ejecuta("INSERT INTO mrecclases (Cliente, Empresa, Clase, Nombre) VALUES (@c, @e, '" & c(0) & "', '" & c(1) & "')")
        Next
        Using d As New Dialogos
            Dim id As String
            Using p = NuevoPresupuesto("Ppto informe 4760")
                AreaNueva(d, p, "I1", "Area 4760", "1")
                id = p.TxtIdPpto.Text
            End Using
            ' The line holds no area name, as one saved through the screens: the area's is shown.
            Ejecuta("INSERT INTO obrapresupdet (IdDet, idppto, codigoarea, tipolinea, partida, descripcion) VALUES (4760, " & id & ", 'I1', 'P', 'P4760', 'Moldaje')")
            d.AlVer = Sub(w)
                          If TypeOf w Is FormBPresupuesto Then
                              Dim b = CType(w, FormBPresupuesto)
                              b.DGVBuscar.CurrentCell = Filas(b.DGVBuscar).Single(Function(r) CStr(r.Cells("IdPpto").Value) = id).Cells("NombrePpto")
                              b.ButtonSeleccionar.PerformClick()
                          ElseIf TypeOf w Is FormBPresupuestoAreaPartida Then
                              Dim a = CType(w, FormBPresupuestoAreaPartida)
                              a.TreeView1.SelectedNode = a.TreeView1.Nodes(0)
                              a.ButtonSeleccionar.PerformClick()
                          ElseIf TypeOf w Is FormERecursosClase Then
                              Dim c = CType(w, FormERecursosClase)
                              c.TxtsubSubClase.Text = "m4760"
                              c.ButtonBuscar.PerformClick()
                              c.DGVBuscar.CurrentCell = Filas(c.DGVBuscar).Single().Cells("NombreSubSubClase")
                              c.ButtonSeleccionar2.PerformClick()
                          End If
                      End Sub
            VELTEVIK_AccionActual = "Seleccionar"
            VELTEVIK_LlaveActual = 0
            VELTEVIK_LlaveActual2 = 0
            VELTEVIK_LlaveActual3 = ""
            Using f As New FormInfPresupuesto
                f.Show()
                f.ButtonAyudaPpto.PerformClick()
                f.ButtonAyudaArea.PerformClick()
                f.ButtonAyudaClase.PerformClick()
                Assert.Equal({id, "Ppto informe 4760", "I1", "Area 4760", "4701001", "Moldaje M4760"},
                             {f.TxtIdPpto.Text, f.TxtNombrePpto.Text, f.TxtCodigoArea.Text, f.TxtNombreArea.Text, f.TxtClase.Text, f.TxtNombreClase.Text})
                Assert.True(f.ButtonImprimir.Enabled And f.ButtonImprimir1.Enabled)
            End Using
        End Using
    End Sub

    ' Informes > Presupuestos, Presupuesto Clasificado with the class level box emptied: Imprimir shows the report viewer,
    ' as for the other levels, instead of failing on the empty level.
    <Fact>
    Public Sub InformeClasificado_SinNivelNoFalla()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Seleccionar"
            VELTEVIK_LlaveActual = 1
            VELTEVIK_LlaveActual2 = 1
            VELTEVIK_LlaveActual3 = "Ppto informe"
            Using f As New FormInfPresupuesto
                f.Show()
                f.ComboInforme.Text = "Presupuesto Clasificado"
                f.ComboNivelClase.Text = ""
                f.ButtonImprimir.PerformClick()
            End Using
            Assert.Single(d.Vistos, Function(v) v.StartsWith("Reporting"))
        End Using
    End Sub

    ' Importar Presupuesto (the budget's import button, FormEImportaPresupuesto): a file of two items in a new area
    ' adds the area once, which the budget lists with its name, and its items, which its Ver Partidas lists with their
    ' amounts (quantity by price).
    <Fact>
    Public Sub ImportaPresupuesto_CreaElAreaYSusPartidas()
        Iniciar()
        Dim archivo As String = IO.Path.Combine(IO.Path.GetTempPath(), "ppto-" & Guid.NewGuid().ToString("N") & ".csv")
        IO.File.WriteAllLines(archivo, {"CodigoArea;NombreArea;Partida;NombrePartida;Unidad;Cantidad;Precio",
                                        "AI61;Obra gruesa 61;PI1;Excavacion 61;m3;3;1500", "AI61;Obra gruesa 61;PI2;Hormigon 61;m3;2;7000"})
        Using d As New Dialogos
            Using p = NuevoPresupuesto("Ppto importado 61")
                p.ButtonEditar.PerformClick()
                p.btnImportaPresupuesto.PerformClick()
                Using f = Application.OpenForms.OfType(Of FormEImportaPresupuesto)().Single()
                    d.Archivo = archivo
                    f.ButtonArchivo.PerformClick()
                    f.ButtonImportar.PerformClick()
                End Using
                ' Back on the budget's window (Activated), its areas are read again.
                GetType(Form).GetMethod("OnActivated", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(p, {EventArgs.Empty})
                Dim area = Filas(p.DGVAreas).Single()
                Assert.Equal("AI61 Obra gruesa 61", area.Cells("CodigoArea").Value & " " & area.Cells("NombreArea").Value)
                p.DGVAreas.CurrentCell = area.Cells("CodigoArea")
                Dim partidas As String() = Nothing
                d.AlVer = Sub(w)
                              Dim a = TryCast(w, FormEPresupuestoArea)
                              If a IsNot Nothing Then partidas = Filas(a.DGVPartidas).Select(Function(r) CStr(r.Cells("Partida").Value) & " " & CStr(r.Cells("Descripcion").Value) & " " & CDbl(r.Cells("SubTotal").Value)).ToArray()
                          End Sub
                p.ButtonVerPartidas.PerformClick()
                Assert.Equal({"PI1 Excavacion 61 4500", "PI2 Hormigon 61 14000"}, partidas)
            End Using
        End Using
        IO.File.Delete(archivo)
    End Sub

    ' Avance (por gastar): Actualizar makes a report's line from the work budget (area 2 x item 5 x 3 of E7071 at 1.000:
    ' 30 and 30.000); a second report reopens as itself, and 1 of its area typed as its advance is kept: 15 and 15.000 of
    ' the budget done, its totals' Ppto E.
    <Fact>
    Public Sub Avance_LineasDelPresupuestoYSuAvance()
        Iniciar()
        Ejecuta("INSERT INTO obrapresuparea (Cliente, Empresa, IdArea, IdPpto, CodigoArea, NombreArea, Cantidad) VALUES (@c, @e, 7071, 7071, 'A7071', 'Losas', 2)")
        Ejecuta("INSERT INTO obrapresupdet (IdDet, idppto, codigoarea, tipolinea, partida, descripcion, cantidad) VALUES (7071, 7071, 'A7071', 'Partida', 'P7071', 'Radier', 5)")
        Ejecuta("INSERT INTO obrapresupanalisis (IdAnalisis, Cliente, Empresa, IdPpto, Partida, IdRec, Nombre, Cantidad, PUnitario) VALUES (7071, @c, @e, 7071, 'P7071', 'E7071', 'Cemento 7071', 3, 1000)")
        Dim abre = Function(id As String) As FormEAvancePptoA
                       VELTEVIK_AccionActual = If(id = "0", "Nuevo", "Editar") : VELTEVIK_LlaveActual = id : VELTEVIK_LlaveActual2 = VELTEVIK_Obra
                       Dim f As New FormEAvancePptoA
                       f.Show()
                       Return f
                   End Function
        Dim lineas = Function(f As FormEAvancePptoA) f.tabla.Rows.Cast(Of DataRow)().Select(Function(r) String.Join(" ", {"IdRec", "CantTotPpto", "ValTotPpto", "CantEjecArea", "ValPpto"}.Select(Function(c) r(c).ToString()))).ToArray()
        Using d As New Dialogos
            Try
                Ejecuta("UPDATE mobras SET IdPptoTrabajo = 7071 WHERE Cliente = @c AND Empresa = @e AND Obra = @o")
                Dim ids As New List(Of String)
                For Each desc In {"Avance 1", "Avance 2"}
                    Using f = abre("0")
                        f.TxtDescripcion.Text = desc
                        f.ButtonGrabar.PerformClick()
                        ids.Add(f.TxtIdAvance.Text)
                    End Using
                Next
                Using f = abre(ids(1))
                    Assert.Equal({"Avance 2", "E7071 30 30000 0 0"}, {f.TxtDescripcion.Text}.Concat(lineas(f)).ToArray())
                    f.ListBArea.SelectedValue = "A7071"
                    f.TxtCantAAreaToda.Text = "1"
                    f.ButtonAvanceArea.PerformClick()
                End Using
                Using f = abre(ids(1))
                    Assert.Equal({"E7071 30 30000 1 15000"}, lineas(f))
                    f.ButtonBuscar.PerformClick()
                    Assert.Equal(15000.0, CDbl(f.TxtSumaPptoE.Text))
                End Using
            Finally
                Ejecuta("UPDATE mobras SET IdPptoTrabajo = 0 WHERE Cliente = @c AND Empresa = @e AND Obra = @o")
            End Try
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Avance (por gastar): progress typed in an item's units on one resource line (the grid's CantEjecPartida) is that
    ' line's alone, not the other analysis line of the same resource in the same item (E7072 twice in P7072: 10 of 5 is 2).
    <Fact>
    Public Sub Avance_DeUnaLineaNoPasaALaOtraDelMismoRecurso()
        Iniciar()
        Ejecuta("INSERT INTO obrapresuparea (Cliente, Empresa, IdArea, IdPpto, CodigoArea, NombreArea, Cantidad) VALUES (@c, @e, 7072, 7072, 'A7072', 'Muros', 2)")
        Ejecuta("INSERT INTO obrapresupdet (IdDet, idppto, codigoarea, tipolinea, partida, descripcion, cantidad) VALUES (7072, 7072, 'A7072', 'Partida', 'P7072', 'Estuco', 5)")
        Ejecuta("INSERT INTO obrapresupanalisis (IdAnalisis, Cliente, Empresa, IdPpto, Partida, IdRec, Nombre, Cantidad, PUnitario) VALUES (7072, @c, @e, 7072, 'P7072', 'E7072', 'Arena 7072', 3, 1000), (7073, @c, @e, 7072, 'P7072', 'E7072', 'Arena 7072', 4, 1000)")
        Using d As New Dialogos
            Try
                Ejecuta("UPDATE mobras SET IdPptoTrabajo = 7072 WHERE Cliente = @c AND Empresa = @e AND Obra = @o")
                VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = "0" : VELTEVIK_LlaveActual2 = VELTEVIK_Obra
                Using f As New FormEAvancePptoA
                    f.Show()
                    f.TxtDescripcion.Text = "Avance 7072"
                    f.ButtonGrabar.PerformClick()
                    Dim fila = Filas(f.DGVRecursos).Single(Function(r) CLng(r.Cells("IdAnalisis").Value) = 7072)
                    f.DGVRecursos.CurrentCell = fila.Cells("CantEjecPartida")
                    fila.Cells("CantEjecPartida").Value = 10
                    Assert.Equal({"7072 2", "7073 0"}, f.tabla.Rows.Cast(Of DataRow)().Select(Function(r) r("IdAnalisis").ToString() & " " & CDbl(r("CantEjecArea")).ToString()).OrderBy(Function(x) x).ToArray())
                End Using
            Finally
                Ejecuta("UPDATE mobras SET IdPptoTrabajo = 0 WHERE Cliente = @c AND Empresa = @e AND Obra = @o")
            End Try
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Avance (por gastar) of a work without a budget: Avance Área, with no area to pick, asks for one.
    <Fact>
    Public Sub Avance_SinAreaLaPide()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = "0" : VELTEVIK_LlaveActual2 = VELTEVIK_Obra
            Using f As New FormEAvancePptoA
                f.Show()
                f.TxtDescripcion.Text = "Avance sin areas"
                f.ButtonGrabar.PerformClick()
                f.ButtonAvanceArea.PerformClick()
            End Using
            Assert.Equal({"MessageBoxForm: Debe Selecionar un Area"}, d.Vistos)
        End Using
    End Sub

    ' Ver Partidas of an area (FormEPresupuestoArea): Pegar before anything was copied in the session does nothing, as a
    ' second paste does, instead of failing on the empty copy.
    <Fact>
    Public Sub PegarSinCopiar_NoHaceNada()
        Iniciar()
        Ejecuta("INSERT INTO obrapresuparea (Cliente, Empresa, IdArea, IdPpto, CodigoArea, NombreArea) VALUES (@c, @e, 9510, 9510, 'A9510', 'Area 9510')")
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = 9510
            Using f As New FormEPresupuestoArea
                f.Show()
                f.Button2.PerformClick()
            End Using
            Assert.Empty(d.Vistos)
        End Using
        Assert.Equal(0, CInt(Ejecuta("SELECT count(*) FROM obrapresupdet WHERE idppto = 9510")))
    End Sub

    ' An area's grouped lines (FormEPresupuestoArea1): Nuevo Grupo saves the group under the whole name typed (the box takes
    ' 50 characters), not its first 20.
    <Fact>
    Public Sub GrupoNuevo_GrabaSuNombreCompleto()
        Iniciar()
        Ejecuta("INSERT INTO obrapresuparea (Cliente, Empresa, IdArea, IdPpto, CodigoArea, NombreArea) VALUES (@c, @e, 9500, 9500, 'A9500', 'Area 9500')")
        Ejecuta("INSERT INTO obrapresupdet (IdDet, idppto, codigoarea, tipolinea, partida, descripcion, orden, IdObraPresupDet, IdObraPresupDetRef, color) VALUES (9500, 9500, 'A9500', 'Partida', 'P9500', 'Linea 9500', 1, 9500, 0, '0')")
        Using d As New Dialogos
            d.AlVer = Sub(w)
                          Dim g = TryCast(w, frm_PresupuestoNuevoGrupo)
                          If g Is Nothing Then Return
                          g.TxtDescripcion.Text = "Terminaciones interiores 9500"
                          g.ButtonGrabar.PerformClick()
                      End Sub
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = 9500
            Using f As New FormEPresupuestoArea1
                f.Show()
                f.DGVPartidas.ActiveRow = f.DGVPartidas.Rows(0)
                f.BT_NuevoGrupo.PerformClick()
            End Using
            Assert.DoesNotContain(d.Vistos, Function(v) v.Contains("Exception"))
        End Using
        Assert.Equal("Terminaciones interiores 9500", Ejecuta("SELECT descripcion FROM obrapresupdet WHERE idppto = 9500 AND tipolinea = 'Grupo'"))
    End Sub

    ' Carta Gantt > Editar of a saved chart (FormGanECabeza) opens with its data, and Eliminar deletes that chart and no
    ' other.
    <Fact>
    Public Sub CartaGantt_EditarAbreLaCartaYEliminarLaBorra()
        Iniciar()
        Ejecuta("INSERT INTO Gan_Cabeza (IdGan, NroGan, Descripcion, Obra) VALUES (7481, 7481, 'Gantt 7481', @o), (7482, 7482, 'Gantt 7482', @o)")
        Try
            Using d As New Dialogos
                VELTEVIK_AccionActual = "Editar" : VELTEVIK_LlaveActual = 7481
                Using f As New FormGanECabeza
                    f.Show()
                    Assert.Equal("Gantt 7481", f.txtDescripcion1.Text)
                    f.ButtonEliminar.PerformClick()
                End Using
            End Using
            Assert.Equal({0, 1}, {7481, 7482}.Select(Function(id) CInt(Ejecuta("SELECT COUNT(*) FROM Gan_Cabeza WHERE IdGan = " & id))).ToArray())
        Finally
            Ejecuta("DELETE FROM Gan_Cabeza WHERE IdGan = 7481")
            Ejecuta("DELETE FROM Gan_Cabeza WHERE IdGan = 7482")
        End Try
    End Sub

    ' Carta Gantt > Editar of a saved chart (FormGanECabeza): a new description is saved, though the chart has no name
    ' to load.
    <Fact>
    Public Sub CartaGantt_EditarGrabaLaDescripcion()
        Iniciar()
        Ejecuta("INSERT INTO Gan_Cabeza (IdGan, NroGan, Descripcion, Obra) VALUES (7483, 7483, 'Gantt 7483', @o)")
        Try
            Using d As New Dialogos
                VELTEVIK_AccionActual = "Editar" : VELTEVIK_LlaveActual = 7483
                Using f As New FormGanECabeza
                    f.Show()
                    f.ButtonEditar.PerformClick()
                    f.txtDescripcion1.Text = "Gantt 7483 revisada"
                    f.ButtonGrabar.PerformClick()
                End Using
                Assert.Empty(d.Vistos)
            End Using
            Assert.Equal("Gantt 7483 revisada", Ejecuta("SELECT Descripcion FROM Gan_Cabeza WHERE IdGan = 7483"))
        Finally
            Ejecuta("DELETE FROM Gan_Cabeza WHERE IdGan = 7483")
        End Try
    End Sub

    ' Carta Gantt > Nuevo (FormGanECabeza): the chart saved is the work's, so the work's list (FormGanBuscar) shows it.
    <Fact>
    Public Sub CartaGantt_NuevaSeListaEnLaObra()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0
            Using f As New FormGanECabeza
                f.Show()
                f.txtDescripcion1.Text = "Gantt 7484 nueva"
                f.ButtonGrabar.PerformClick()
            End Using
            VELTEVIK_AccionActual = "Buscar"
            Using b As New FormGanBuscar
                b.Show()
                Assert.Contains("Gantt 7484 nueva", Filas(b.DGVBuscar).Select(Function(r) CStr(r.Cells("Descripcion").Value & "")))
            End Using
            Assert.Empty(d.Vistos)
        End Using
        Ejecuta("DELETE FROM Gan_Cabeza WHERE Descripcion = 'Gantt 7484 nueva'")
    End Sub

    ' Ver Partidas of an area with no lines (FormEPresupuestoArea): Seleccionar para Cotización has no line to hand back,
    ' and the screen stays open.
    <Fact>
    Public Sub AreaSinLineas_SeleccionarParaCotizacionNoFalla()
        Iniciar()
        Ejecuta("INSERT INTO obrapresuparea (Cliente, Empresa, IdArea, IdPpto, CodigoArea, NombreArea, Cantidad) VALUES (@c, @e, 11855, 11855, 'A11855', 'Sin lineas', 1)")
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Editar" : VELTEVIK_LlaveActual = 11855
            Using f As New FormEPresupuestoArea
                f.Show()
                Assert.Empty(Filas(f.DGVPartidas))
                f.ButtonSelecCot.PerformClick()
                Assert.True(f.Visible)
            End Using
        End Using
    End Sub

    ' A new item's analysis (FormEPartidasSub, P11863) has no resource lines: a double click on its empty grid opens nothing.
    <Fact>
    Public Sub PartidaSinRecursos_DobleClicEnLaGrillaNoFalla()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = "P11863" : VELTEVIK_LlaveActual2 = 11863 : VELTEVIK_LlaveActual3 = 0 : VELTEVIK_LlaveActual4 = ""
            Using f As New FormEPartidasSub
                f.Show()
                Assert.Empty(Filas(f.DGVRecursos))
                GetType(Control).GetMethod("OnDoubleClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f.DGVRecursos, {EventArgs.Empty})
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

End Class
