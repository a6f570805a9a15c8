Imports Constructor

' Tratos Cuadrilla: a worker entered in the day's crew from his ficha is listed by the crew screen,
' and the same ficha is refused a second time that day. Tratos: the header's totals are its lines', and its
' worker lines show the worker's name and ficha; Resumen de Tratos sums the period's tratos; a location line saved is
' checked against its own budget's analysis and reopens with its balance; Selec. Multiple reads its own trato and work; the
' list finds a trato by area, resource and dates; Tratos Cuadrilla's trato offers each crew of the work once and reads
' its resource's price in the work's budget; Agregar Fichas offers the fichas of the day's month.
Public Class TratosTests

    ' A trato with a location line of 10 x 1.500 and a worker line of 20 x 1.400: its screen shows each
    ' side's quantity and total and their difference, and Enviar refuses it; its worker grid shows the
    ' worker's name and his ficha number in the work; a new trato shows neither line.
    <Fact>
    Public Sub Trato_SumaUbicacionesYTraterosYNoEnviaSiDifieren()
        Iniciar()
        Ejecuta("INSERT INTO tratocabeza (IdTCabeza, Cliente, Empresa, Obra, NroTratoObra, Estado, EstadoAprobado, Modo, Factor, Precio, TotalLlss) VALUES (4601, @c, @e, @o, 4601, 'Ingresado', 'No Enviado', 'SP', 1, 1500, 0)")
        Ejecuta("INSERT INTO tratodetalle (IdTDetalle, idtcabeza, Ubicacion, Cantidad, Precio, Total, Factor) VALUES (4602, 4601, 'U4602', 10, 1500, 15000, 1)")
        Ejecuta("INSERT INTO mpersonas (Cliente1, Empresa, IdPer, Rut, Nombre, Vigente, Empleado) VALUES (@c, @e, 94601, '46.010.100-1', 'Tratero G46', 'Si', 'Si')")
        Ejecuta("INSERT INTO mperempleados (cliente, empresa, IdEmpleado, IdPer, Obra, NroFichaObra, TipoContrato, Activo) VALUES (@c, @e, 94601, 94601, @o, 46, 'Tratos', 'Si')")
        Ejecuta("INSERT INTO tratodetalleper (IdTDetallePer, idtcabeza, idper, rut, cantidad, precio, total, Factor) VALUES (4603, 4601, 94601, '46.010.100-1', 20, 1400, 28000, 1)")
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            Using t As New FormETrato
                t.Show()
                Assert.Equal({0, 0}, {Filas(t.DGVUbicac).Count, Filas(t.DGVTrateros).Count})
            End Using
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = 4601
            Using t As New FormETrato
                t.Show()
                Assert.Equal({10D, 20D, -10D, 15000D, 28000D}, {t.TxtSumaCantDet, t.TxtSumaCantDetPer, t.TxtSaldoCant, t.TxtTotalUbic, t.TxtTotalPer}.Select(Function(x) CDec(x.Text)).ToArray())
                Assert.Equal("ERROR. Totales no son iguales.", t.LblAvisoSaldo.Text)
                Assert.Equal({"Tratero G46", "46"}, {CStr(t.DGVTrateros.Rows(0).Cells("Nombre").Value), CStr(t.DGVTrateros.Rows(0).Cells("NroFichaObra").Value)})
                t.ButtonEnviar.PerformClick()
            End Using
            Assert.Equal("MessageBoxForm: Cantidad de ubicaciones y de trateros no son iguales. No se puede enviar.", d.Vistos.Last())
        End Using
    End Sub

    ' Tratos Cuadrilla's trato (FormEtrato2), whose header is saved as tratocabeza2, with a location line of
    ' 6 x 2.000 and a worker line of 6 x 2.000: the list of Tratos Cuadrilla shows it and its screen its totals and the
    ' names of its Solicita, area, item and resource, which it is saved with by their ids and codes.
    <Fact>
    Public Sub TratoCuadrilla_SeListaYSumaSusLineas()
        Iniciar()
        Ejecuta("INSERT INTO obrapresuparea (Cliente, Empresa, IdArea, IdPpto, CodigoArea, NombreArea) VALUES (@c, @e, 4634, 4634, 'A4634', 'Muros')")
        Ejecuta("INSERT INTO obrapresupdet (IdDet, idppto, codigoarea, tipolinea, partida, descripcion) VALUES (4634, 4634, 'A4634', 'P', 'P4634', 'Estuco')")
        Ejecuta("INSERT INTO mrecursos (Cliente, Empresa, IdRecurso, IdRec, Nombre) VALUES (@c, @e, 4634, 'M4634', 'Jornal estuco')")
        Ejecuta("INSERT INTO tratocabeza2 (IdTCabeza, Cliente, Empresa, Obra, TipoTrato, NroTratoObra, FEmision, Estado, EstadoAprobado, Factor, Precio, TotalLlss, cuadrilla, folio, IdRecibe, CodigoArea, Partida, IdDet, IdRec) VALUES (4631, @c, @e, @o, 'Trato', 4631, getdate(), 'En digitacion', 'No Enviado', 1, 2000, 0, 1, 4631, 1, 'A4634', 'P4634', 4634, 'M4634')")
        Ejecuta("INSERT INTO tratodetalle (IdTDetalle, idtcabeza, Ubicacion, Cantidad, Precio, Total, Factor) VALUES (4632, 4631, 'U4632', 6, 2000, 12000, 1)")
        Ejecuta("INSERT INTO tratodetalleper (IdTDetallePer, idtcabeza, idper, rut, cantidad, precio, total, Factor) VALUES (4633, 4631, 1, '77000000-9', 6, 2000, 12000, 1)")
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Buscar"
            VELTEVIK_LlaveActual = "TratoCuadrilla"
            Using b As New FormBTrato
                b.Show()
                b.ButtonBuscar.PerformClick()
                Assert.Contains(Filas(b.DGVBuscar), Function(r) CStr(r.Cells("IdTCabeza").Value) = "4631")
            End Using
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = 4631
            Using t As New FormEtrato2
                t.Show()
                Assert.Equal({6D, 6D, 0D, 12000D, 12000D}, {t.TxtSumaCantDet, t.TxtSumaCantDetPer, t.TxtSaldoCant, t.TxtTotalUbic, t.TxtTotalPer}.Select(Function(x) CDec(x.Text)).ToArray())
                Assert.Equal({"Proveedor Demo", "Muros", "Estuco", "Jornal estuco"}, {t.TxtRecibe.Text, t.TxtNombreArea.Text, t.TxtNombrePartida.Text, t.TxtNombre.Text})
            End Using
        End Using
    End Sub

    ' Tratos Cuadrilla's trato (FormEtrato2) of a resource priced 111 in budget 7701 and 222 in 7702, the work's budget,
    ' shows 222 as its budget price, and 0 once the work has no budget.
    <Fact>
    Public Sub TratoCuadrilla_PrecioDelPresupuestoDeLaObra()
        Iniciar()
        Ejecuta("INSERT INTO obrapresuprec (Cliente, Empresa, IdPpto, IdRec, PUnitario) VALUES (@c, @e, 7701, 'M7701', 111), (@c, @e, 7702, 'M7701', 222)")
        Ejecuta("INSERT INTO tratocabeza2 (IdTCabeza, Cliente, Empresa, Obra, TipoTrato, NroTratoObra, FEmision, Estado, EstadoAprobado, Factor, Precio, TotalLlss, IdRec) VALUES (7701, @c, @e, @o, 'Trato', 7701, getdate(), 'En digitacion', 'No Enviado', 1, 0, 0, 'M7701')")
        Try
            Ejecuta("UPDATE mobras SET IdPptoTrabajo = 7702 WHERE Cliente = @c AND Empresa = @e AND Obra = @o")
            Using d As New Dialogos
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = 7701
                Using t As New FormEtrato2
                    t.Show()
                    Assert.Equal(222D, CDec(t.TxtPrecioPpto.Text))
                End Using
            End Using
        Finally
            Ejecuta("UPDATE mobras SET IdPptoTrabajo = 0 WHERE Cliente = @c AND Empresa = @e AND Obra = @o")
        End Try
        ' A work without a budget (0) has no budget price: the resource's own (none), not any budget's.
        Using d As New Dialogos
            Using t As New FormEtrato2
                t.Show()
                Assert.Equal(0D, CDec(t.TxtPrecioPpto.Text))
            End Using
        End Using
    End Sub

    ' Tratos Cuadrilla's trato (FormEtrato2) offers the work's crews (TratoCuadrillaCab joined to tratocuadrilladet, the
    ' crew rows, GROUP BY the crew's number): two workers of crew 47 and one of crew 48 give 47 and 48 once each.
    <Fact>
    Public Sub TratoCuadrilla_OfreceCadaCuadrillaUnaVez()
        Iniciar()
        For Each x In {({"9747", "47"}), ({"9748", "47"}), ({"9749", "48"})}
            Ejecuta("INSERT INTO TratoCuadrilla (IdTratero, Fecha, Cliente, Empresa, Obra, NumeroCuadrilla) VALUES (" & x(0) & ", '2026-12-01', @c, @e, @o, '" & x(1) & "')")
        Next
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            Using t As New FormEtrato2
                t.Show()
                Dim cuadrillas = t.ComboBoxCuadrilla.Items.Cast(Of DataRowView)().Select(Function(r) Convert.ToString(r("NumeroCuadrilla"))).ToArray()
                Assert.Equal({1, 1}, {cuadrillas.Count(Function(c) c = "47"), cuadrillas.Count(Function(c) c = "48")})
            End Using
        End Using
    End Sub

    ' Resumen de Tratos of May 2025: its amount is the total of the workers' lines of the work's tratos dated then (15.000;
    ' not April's trato nor another work's), and 1.500 more give a factor of 1,1.
    <Fact>
    Public Sub TratoResumen_SumaLosTratosDelPeriodo()
        Iniciar()
        Ejecuta("INSERT INTO tratocabeza (IdTCabeza, Cliente, Empresa, Obra, NroTratoObra, FEmision, TotalUbic, TotalPer) VALUES (6771, @c, @e, @o, 6771, '2025-05-10', 15000, 15000), (6772, @c, @e, @o, 6772, '2025-04-30', 9000, 9000), (6773, @c, @e, 'OBRA9', 6773, '2025-05-10', 7000, 7000)")
        Dim pierdeFoco = Sub(c As Control) GetType(Control).GetMethod("OnLostFocus", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(c, New Object() {EventArgs.Empty})
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            Using r As New FormETratoResumen
                r.Show()
                r.DTPDesde.Value = New Date(2025, 5, 1)
                r.DTPHasta.Value = New Date(2025, 5, 31)
                pierdeFoco(r.DTPHasta)
                r.TxtValor1.Text = "1500"
                pierdeFoco(r.TxtValor1)
                Assert.Equal({"15.000,00", "1,1000", "16.500,00"}, {r.TxtMontoTratos.Text, r.TxtFactor.Text, r.TxtTotal.Text})
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    <Fact>
    Public Sub Cuadrilla_ListaAlTrabajadorYNoRepiteLaFicha()
        Iniciar()
        Using c As New SqlClient.SqlConnection(VELTEVIK_Coneccion)
            c.Open()
            Dim cmd As New SqlClient.SqlCommand("INSERT INTO RemFicha (IdFicha, Cliente, Empresa, Ano, Mes, NFicha, Rut, Apellido1, Apellido2, Nombres, Cargo1, CResultado, Estado) VALUES (9711, 'DEMO', 'EMP1', @Ano, @Mes, 'G11', '11111111-1', 'Rojas', 'Vera', 'Pedro', 'Jornal', 'CRG', 'Vigente')", c)
            cmd.Parameters.AddWithValue("@Ano", Year(VELTEVIK_Fecha))
            cmd.Parameters.AddWithValue("@Mes", Month(VELTEVIK_Fecha))
            cmd.ExecuteNonQuery()
        End Using
        Using d As New Dialogos
            d.AlVer = Sub(f)
                          Dim b = TryCast(f, FormBRemFicha)
                          If b Is Nothing Then Return
                          b.DGVBuscar.CurrentCell = Filas(b.DGVBuscar).First(Function(r) CStr(r.Cells("IdFicha").Value) = "9711").Cells("IdFicha")
                          b.ButtonSeleccionar.PerformClick()
                      End Sub
            For vez As Integer = 1 To 2
                VELTEVIK_AccionActual = "Nuevo"
                VELTEVIK_LlaveActual = 0
                VELTEVIK_LlaveActual2 = Today.ToShortDateString()
                Using e As New FormETratoCuadrillaEdit
                    e.Show()
                    e.ButtonAyudaFichas.PerformClick()
                    e.ButtonGrabar.PerformClick()
                End Using
            Next
            Assert.Equal("MessageBoxForm: Numero de Ficha ya existe", d.Vistos.Last())
            d.AlVer = Nothing
            d.Vistos.Clear()
            VELTEVIK_AccionActual = "Buscar"
            Using l As New FormETratoCuadrilla
                l.Show()
                Dim fila = Filas(l.DGVBuscar).Single(Function(r) CStr(r.Cells("IdTratero").Value) = "9711")
                Assert.Equal("G11", CStr(fila.Cells("Nficha").Value))
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Tratos Cuadrilla (FormETratoCuadrilla) for a user whose option F36 denies Editar: Editar stays disabled.
    <Fact>
    Public Sub Cuadrilla_SinPermisoDeEditarNoOfreceEditar()
        Iniciar()
        Using d As New Dialogos
            Ejecuta("UPDATE admin_usuariosopciones SET Editar = 'Denegado' WHERE Cliente = @c AND Usuario = 'ADMIN' AND Opcion = 'F36'")
            Try
                VELTEVIK_AccionActual = "Buscar"
                Using l As New FormETratoCuadrilla
                    l.Show()
                    Assert.False(l.ButtonEditar.Enabled)
                End Using
            Finally
                Ejecuta("UPDATE admin_usuariosopciones SET Editar = 'Permitido' WHERE Cliente = @c AND Usuario = 'ADMIN' AND Opcion = 'F36'")
            End Try
        End Using
    End Sub

    ' Tratos Cuadrilla > Agregar Fichas (FormBTratoCuadrillaFichas) on a day of February lists the worker's ficha of February,
    ' not his ficha of January.
    <Fact>
    Public Sub Cuadrilla_AgregaLasFichasDelMesDelDia()
        Iniciar()
        Ejecuta("INSERT INTO RemFicha (IdFicha, Cliente, Empresa, Ano, Mes, NFicha, Rut, Apellido1, Nombres, Obra, Estado) VALUES (8251, @c, @e, 2026, 1, 'G82', '8.250.000-1', 'Soto', 'Juan', @o, 'Vigente'), (8252, @c, @e, 2026, 2, 'G82', '8.250.000-1', 'Soto', 'Juan', @o, 'Vigente')")
        Using d As New Dialogos
            Dim fichas As String() = Nothing
            d.AlVer = Sub(f)
                          Dim b = TryCast(f, FormBTratoCuadrillaFichas)
                          If b IsNot Nothing Then fichas = Filas(b.DGVBuscar).Select(Function(r) CStr(r.Cells("IdFicha").Value)).Where(Function(x) x.StartsWith("825")).ToArray()
                      End Sub
            VELTEVIK_AccionActual = "Buscar"
            Using l As New FormETratoCuadrilla
                l.Show()
                l.DtpFecha.Value = New Date(2026, 2, 16)
                l.Button2.PerformClick()
            End Using
            Assert.Equal({"8252"}, fichas)
        End Using
    End Sub

    ' Tratos Cuadrilla > Duplicar (FormETratoCuadrilla), answered Yes: the crew row of the day shown is copied to the day
    ' given, with its crew, percentage, attendance and foreman, and the list shows that day; the row of another day is not
    ' copied, and the day copied keeps its own.
    <Fact>
    Public Sub Cuadrilla_DuplicarCopiaLasDelDia()
        Iniciar()
        Ejecuta("INSERT INTO TratoCuadrilla (Cliente, Empresa, Obra, IdTratero, Fecha, Apellido1, NumeroCuadrilla, Porcentaje, Asiste, Capataz, Estado) VALUES (@c, @e, @o, 8631, '2026-03-02', 'Soto', '3', 50, '1', 'Juan 86', '" & aEstadoRem(0) & "'), (@c, @e, @o, 8632, '2026-03-03', 'Pino', '4', 100, '1', 'Luis 86', '" & aEstadoRem(0) & "')")
        Dim propias = Function(l As FormETratoCuadrilla) Filas(l.DGVBuscar).Where(Function(r) CStr(r.Cells("IdTratero").Value).StartsWith("863")).
            Select(Function(r) r.Cells("IdTratero").Value & " " & r.Cells("Cuadrilla").Value & " " & CDbl(r.Cells("Porcentaje").Value) & " " & r.Cells("Asiste").Value & " " & r.Cells("Capataz").Value).ToArray()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Buscar"
            Using l As New FormETratoCuadrilla
                l.Show()
                l.DtpFecha.Value = New Date(2026, 3, 2)
                l.ButtonBuscar.PerformClick()
                l.DTPFechaDup.Value = New Date(2026, 3, 9)
                d.AlVer = Sub(w) w.DialogResult = DialogResult.Yes
                l.ButtonDuplicar.PerformClick()
                Assert.Equal({"8631 3 50 1 Juan 86"}, propias(l))
                l.DtpFecha.Value = New Date(2026, 3, 2)
                l.ButtonBuscar.PerformClick()
                Assert.Equal({"8631 3 50 1 Juan 86"}, propias(l))
            End Using
        End Using
    End Sub

    ' Tratos > a location line saved from its screen (FormETratoEdit): its resource's approval is that of the analysis line
    ' of the work budget's item (not the master item's, pending, saved first), and reopened it shows what is left of its
    ' budget quantity, 10 less 4 given.
    <Fact>
    Public Sub TratoLinea_SeApruebaPorSuPresupuestoYReabreConSuSaldo()
        Iniciar()
        Ejecuta("INSERT INTO InicioPartida (Cliente, Empresa, IdPar, IdPpto, Partida, EstadoAprobado) VALUES (@c, @e, 7310, 7310, 'P7310', 'Aprobado')")
        Ejecuta("INSERT INTO obrapresupanalisis (Cliente, Empresa, IdAnalisis, IdPpto, Partida, IdRec, EstadoAprobado) VALUES (@c, @e, 7311, 0, 'P7310', 'R7310', 'Por Aprobar'), (@c, @e, 7312, 7310, 'P7310', 'R7310', 'Aprobado')")
        Ejecuta("INSERT INTO tratocabeza (IdTCabeza, Cliente, Empresa, Obra, TipoTrato, Partida, IdRec, IdAnalisis, Estado, EstadoAprobado) VALUES (7310, @c, @e, @o, 'Trato', 'P7310', 'R7310', 7312, 'En digitacion', 'No Enviado')")
        Ejecuta("UPDATE mobras SET IdPptoTrabajo = 7310 WHERE Cliente = @c AND Empresa = @e AND Obra = @o")
        Try
            Using d As New Dialogos
                VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = 7310 : VELTEVIK_LlaveActual4 = 1
                Using f As New FormETratoEdit
                    f.Show()
                    f.TxtUbicacion.Text = "U7310" : f.TxtCantPpto.Text = "10" : f.TxtCantEntregado.Text = "4" : f.TxtCantidad.Text = "3" : f.TxtPrecio.Text = "1000"
                    f.ButtonGrabar.PerformClick()
                    VELTEVIK_LlaveActual = f.TxtIdTDetalle.Text
                End Using
                VELTEVIK_AccionActual = "Editar"
                Using f As New FormETratoEdit
                    f.Show()
                    Assert.Equal(6.0, CDbl(f.TxtCantSaldo.Text))
                End Using
            End Using
        Finally
            Ejecuta("UPDATE mobras SET IdPptoTrabajo = 0 WHERE Cliente = @c AND Empresa = @e AND Obra = @o")
        End Try
    End Sub

    ' Tratos > Selec. Multiple of the second of two tratos, each of its own work (the session's and OB7401, whose work
    ' budget holds its item): it lists its line's location in its work, 5 by the resource's 2, at the trato's price; 4 taken
    ' there are checked against its own work's budget (no message) and listed again as given.
    <Fact>
    Public Sub TratoSelecMultiple_LeeSuTratoYSuObra()
        Iniciar()
        Ejecuta("INSERT INTO mobras (Cliente, Empresa, Obra, IdPptoTrabajo) VALUES (@c, @e, 'OB7401', 7401)")
        Ejecuta("INSERT INTO InicioPartida (Cliente, Empresa, IdPar, IdPpto, Partida, EstadoAprobado) VALUES (@c, @e, 7401, 7401, 'P7401', 'Aprobado')")
        Ejecuta("INSERT INTO obrapresupdet (IdDet, idppto, codigoarea, tipolinea, partida, descripcion) VALUES (7401, 7401, 'A7401', 'P', 'P7401', 'Radier')")
        Ejecuta("INSERT INTO obrapresupanalisis (Cliente, Empresa, IdAnalisis, IdPpto, Partida, IdRec, Cantidad, EstadoAprobado) VALUES (@c, @e, 7401, 7401, 'P7401', 'R7401', 2, 'Aprobado')")
        Ejecuta("INSERT INTO obrapresupubic (Cliente, Empresa, Obra, CodigoArea, Partida, IdDet, GrupoUbic, Ubicacion, Cantidad) VALUES (@c, @e, 'OB7401', 'A7401', 'P7401', 7401, 'T1', 'D101', 5)")
        Ejecuta("INSERT INTO tratocabeza (IdTCabeza, Cliente, Empresa, Obra, TipoTrato, NroTratoObra, Estado, EstadoAprobado, Factor, Precio, CodigoArea, Partida, IdDet, IdRec, IdAnalisis) VALUES " &
                "(7401, @c, @e, @o, 'Trato', 7401, 'En digitacion', 'No Enviado', 1, 900, 'A7400', 'P7400', 7400, 'R7400', 7400), (7402, @c, @e, 'OB7401', 'Trato', 7402, 'En digitacion', 'No Enviado', 1, 1500, 'A7401', 'P7401', 7401, 'R7401', 7401)")
        Dim obra As String = VELTEVIK_Obra, listadas As New List(Of String)
        VELTEVIK_Obra = "OB7401"
        Try
            Using d As New Dialogos
                d.AlVer = Sub(f)
                              Dim u = TryCast(f, FormBUbicacionesMult)
                              If u Is Nothing Then Return
                              Dim lista = Function() Filas(u.DGVBuscar).Select(Function(r) String.Join(" ", {r.Cells("Ubicacion").Value, CDbl(r.Cells("Cantidad").Value), CDbl(r.Cells("CantConsumo").Value), CDbl(r.Cells("precio").Value)}))
                              listadas.AddRange(lista())
                              u.DGVBuscar.CurrentCell = Filas(u.DGVBuscar)(0).Cells("Ubicacion")
                              u.ButtonSeleccionar.PerformClick()
                              u.TxtCantidad.Text = "4"
                              ' Its messages are closed by a helper of their own: the outer one's timer is busy here.
                              Using m As New Dialogos
                                  u.ButtonGrabar.PerformClick()
                                  listadas.AddRange(m.Vistos)
                              End Using
                              listadas.AddRange(lista())
                          End Sub
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = 7402
                Using t As New FormETrato
                    t.Show()
                    t.ButtonEditar.PerformClick()
                    t.ButtonSelecMultiple.PerformClick()
                End Using
            End Using
        Finally
            VELTEVIK_Obra = obra
        End Try
        Assert.Equal({"D101 10 0 1500", "D101 10 4 1500"}, listadas)
    End Sub

    ' Tratos' list (FormBTrato): the area or the resource typed lists the tratos of that area or resource issued
    ' within its dates alone.
    <Fact>
    Public Sub Tratos_SeBuscanPorAreaRecursoYFechas()
        Iniciar()
        Ejecuta("INSERT INTO tratocabeza (IdTCabeza, Cliente, Empresa, Obra, TipoTrato, FEmision, CodigoArea, IdRec, Estado) VALUES (7321, @c, @e, @o, 'Trato', getdate(), 'A7321', 'R7321', 'En digitacion'), (7322, @c, @e, @o, 'Trato', getdate(), 'A7322', 'R7322', 'En digitacion'), (7323, @c, @e, @o, 'Trato', '2015-01-05', 'A7321', 'R7322', 'En digitacion')")
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Buscar"
            VELTEVIK_LlaveActual = "Trato"
            Using b As New FormBTrato
                b.Show()
                Dim lista = Function(area As String, recurso As String) As String()
                                b.TxtArea.Text = area : b.TxtRecurso.Text = recurso
                                b.ButtonBuscar.PerformClick()
                                Return Filas(b.DGVBuscar).Select(Function(r) CStr(r.Cells("IdTCabeza").Value)).ToArray()
                            End Function
                Assert.Equal({"7321"}, lista("A7321", ""))
                Assert.Equal({"7322"}, lista("", "R7322"))
            End Using
        End Using
    End Sub

    ' Resumen de Tratos > Nuevo: once May 2025's tratos (15.000) and 1.500 more gave a factor of 1,1, the period moved to
    ' May 2024, which has no tratos, is not saved with that factor: Grabar stores no summary of the work.
    <Fact>
    Public Sub TratoResumen_SinTratosNoGrabaElFactorAnterior()
        Iniciar()
        Ejecuta("INSERT INTO tratocabeza (IdTCabeza, Cliente, Empresa, Obra, NroTratoObra, FEmision, TotalUbic, TotalPer) VALUES (6781, @c, @e, @o, 6781, '2025-05-12', 15000, 15000)")
        Dim pierdeFoco = Sub(c As Control) GetType(Control).GetMethod("OnLostFocus", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(c, New Object() {EventArgs.Empty})
        Try
            Using d As New Dialogos
                VELTEVIK_AccionActual = "Nuevo"
                VELTEVIK_LlaveActual = 0
                Using r As New FormETratoResumen
                    r.Show()
                    r.DTPDesde.Value = New Date(2025, 5, 1)
                    r.DTPHasta.Value = New Date(2025, 5, 31)
                    pierdeFoco(r.DTPHasta)
                    r.TxtValor1.Text = "1500"
                    pierdeFoco(r.TxtValor1)
                    Assert.Equal("1,1000", r.TxtFactor.Text)
                    r.DTPDesde.Value = New Date(2024, 5, 1)
                    r.DTPHasta.Value = New Date(2024, 5, 31)
                    pierdeFoco(r.DTPHasta)
                    r.ButtonGrabar.PerformClick()
                End Using
            End Using
            Assert.Equal(0, CInt(Ejecuta("SELECT count(*) FROM tratoresumen WHERE Obra = @o")))
        Finally
            Ejecuta("DELETE FROM tratoresumen WHERE Obra = @o")
            Ejecuta("DELETE FROM tratocabeza WHERE IdTCabeza = 6781")
        End Try
    End Sub

    ' Tratos Cuadrilla's trato (FormEtrato2) > Inicio Partida of a work whose budget id is null: the start of item opens
    ' with budget 0, and the click does not throw.
    <Fact>
    Public Sub TratoCuadrilla_InicioPartidaSinPresupuesto()
        Iniciar()
        Try
            Ejecuta("UPDATE mobras SET IdPptoTrabajo = NULL WHERE Cliente = @c AND Empresa = @e AND Obra = @o")
            Using d As New Dialogos
                VELTEVIK_AccionActual = "Nuevo"
                VELTEVIK_LlaveActual = 0
                Using t As New FormEtrato2
                    t.Show()
                    t.ButtonInicPartida.PerformClick()
                End Using
                Assert.Contains(d.Vistos, Function(v) v.StartsWith("FormEInicioPartida"))
                Assert.Equal(0L, CLng(VELTEVIK_LlaveActual))
            End Using
        Finally
            Ejecuta("UPDATE mobras SET IdPptoTrabajo = 0 WHERE Cliente = @c AND Empresa = @e AND Obra = @o")
        End Try
    End Sub

    ' A new trato in Dolar T32, at 4 pesos on its day (the company's currency the peso), of a resource priced 800 pesos in
    ' the work's budget, picked with the resource button: its budget price is 200 dollars (800 by the rate's inverse, 0,25),
    ' not that of the inverse rounded to a whole number (0), which fell back to the resource's purchase price.
    <Fact>
    Public Sub Trato_PrecioDelPresupuestoEnSuMoneda()
        Iniciar()
        Ejecuta("INSERT INTO mconversionmoneda (Cliente, Empresa, Moneda, Fecha, ValorPesos) VALUES (@c, @e, 'Dolar T32', '2026-02-10', 4)")
        Ejecuta("INSERT INTO mrecursos (Cliente, Empresa, IdRecurso, IdRec, Nombre, Unidad, TipoCosto, ConStock, Vigente, Comprable) VALUES (@c, @e, 11632, 'M11632', 'Moldaje T32', 'M2', 'Materiales', 'No', 'Si', 'Si')")
        Ejecuta("INSERT INTO obrapresuprec (Cliente, Empresa, IdPpto, IdRec, PUnitario) VALUES (@c, @e, 11632, 'M11632', 800)")
        Try
            Ejecuta("UPDATE mobras SET IdPptoTrabajo = 11632 WHERE Cliente = @c AND Empresa = @e AND Obra = @o")
            Using d As New Dialogos
                d.AlVer = Sub(f)
                              Dim r = TryCast(f, FormBRecursos)
                              If r Is Nothing Then Return
                              r.TxtIdRec.Text = "M11632"
                              r.ButtonBuscar.PerformClick()
                              r.DGVBuscar.CurrentCell = Filas(r.DGVBuscar).Single().Cells("IdRec")
                              r.ButtonSeleccionar.PerformClick()
                          End Sub
                VELTEVIK_AccionActual = "Nuevo"
                VELTEVIK_LlaveActual = 0
                Using t As New FormETrato
                    t.Show()
                    t.TxtMoneda.Text = "Dolar T32"
                    t.DTPFEmision.Value = New Date(2026, 2, 10)
                    t.ComboModoTrato.Text = "FP-Fuera de Ppto."
                    t.ButtonAyudaRecurso.PerformClick()
                    Assert.Equal(200D, CDec(t.TxtPrecioPpto.Text))
                End Using
            End Using
        Finally
            Ejecuta("UPDATE mobras SET IdPptoTrabajo = 0 WHERE Cliente = @c AND Empresa = @e AND Obra = @o")
        End Try
    End Sub

End Class
