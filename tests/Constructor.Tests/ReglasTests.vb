Imports Constructor

' The procedures of other verbs than save/search/delete, through the screens that call them: the
' period check, the sums of a document's lines, the password change, the profiles' rights rows, a rule's
' search by part of a description.
Public Class ReglasTests

    ' Periodos Contables: the current month's period is created, a second one is refused; then the
    ' Vouchers entry opens and a two-line voucher is saved and listed with its totals.
    <Fact>
    Public Sub Periodo_AbreVouchersYUnVoucherSuma()
        Iniciar()
        Using d As New Dialogos
            ' A seed may hold the month's period already; then both saves are refused.
            Dim yaHabia As Boolean = Estado_Periodo(Year(VELTEVIK_Fecha), Month(VELTEVIK_Fecha)) <> ""
            AbrePeriodo()
            AbrePeriodo()
            Assert.Equal(Enumerable.Repeat("MessageBoxForm: Periodo ya existe.", If(yaHabia, 2, 1)), d.Vistos)
            Assert.Equal("Abierto", Estado_Periodo(Year(VELTEVIK_Fecha), Month(VELTEVIK_Fecha)))

            d.Vistos.Clear()
            Dim m As New FormMenuPpal
            m.Show()
            m.VouchersToolStripMenuItem1.PerformClick()
            Assert.Empty(d.Vistos)
            Dim b As FormBContMov = Application.OpenForms.OfType(Of FormBContMov)().Single()
            Dim lineas As Integer = 0

            d.AlVer = Sub(f)
                          Dim l = TryCast(f, FormEContMovEdit)
                          If l Is Nothing Then Return
                          lineas += 1
                          Dim primera As Boolean = lineas = 1
                          l.TxtCuenta.Text = If(primera, "1101", "2101")
                          l.TxtGlosa.Text = "Aporte"
                          l.TxtDebe.Text = If(primera, "1500", "0")
                          l.TxtHaber.Text = If(primera, "0", "1500")
                          l.ButtonGrabar.PerformClick()
                      End Sub
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            VELTEVIK_LlaveActual2 = "Editable"
            Dim id As String
            Using v As New FormEContMov
                v.Show()
                v.ComboTipoMovto.Text = aTipoMovto(0)
                v.TxtGlosa.Text = "Aporte de capital"
                v.ButtonGrabar.PerformClick()
                v.ButtonRecNueva.PerformClick()
                Assert.Equal(2, Filas(v.DGVCuentas).Count)
                Assert.Equal(1500.0, CDbl(v.TxtTotalDebe.Text))
                Assert.Equal(1500.0, CDbl(v.TxtTotalHaber.Text))
                id = v.TxtIdMovto.Text
            End Using
            b.ButtonBuscar.PerformClick()
            Dim r = Filas(b.DGVBuscar).Single(Function(x) CStr(x.Cells("IdMovto").Value) = id)
            Assert.Equal(1500.0, CDbl(r.Cells("totaldebe").Value))
            Assert.Equal(1500.0, CDbl(r.Cells("totalhaber").Value))
            b.Close()
            m.Dispose()
        End Using
    End Sub

    ' Cambio de Clave: a wrong current password is refused; the right one changes ADMIN's password, and
    ' the new one signs in. The seed's password is put back at the end.
    <Fact>
    Public Sub CambioDeClave_LaNuevaIngresa()
        Iniciar()
        Using d As New Dialogos
            Dim cambia = Sub(actual As String, nueva As String)
                             Using c As New FormECambioClave
                                 c.Show()
                                 c.TxtClaveActual.Text = actual
                                 c.TxtClaveNueva.Text = nueva
                                 c.TxtClaveConfirma.Text = nueva
                                 c.ButtonGrabar.PerformClick()
                             End Using
                         End Sub
            cambia("otra", "nueva77")
            cambia("demo123", "nueva77")
            Assert.Equal(New String() {"MessageBoxForm: La clave actual no es correcta.", "MessageBoxForm: Clave cambiada."}, d.Vistos.ToArray())
            Try
                Using f = Ingresar("demo123")
                    Assert.NotEqual(DialogResult.OK, f.DialogResult)
                End Using
                Using f = Ingresar("nueva77")
                    Assert.Equal(DialogResult.OK, f.DialogResult)
                End Using
            Finally
                cambia("nueva77", "demo123")
            End Try
        End Using
    End Sub

    ' Perfiles: saving a new profile builds its rights rows, one per option, denied; "Permitir todo"
    ' allows the four rights of the chosen menu's options only (the list's first entry shows all).
    <Fact>
    Public Sub Perfil_CreaSusDerechosYPermiteUnMenu()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = ""
            Using p As New FormEPerfiles
                p.Show()
                p.ButtonNuevo.PerformClick()
                p.TxtPerfil.Text = "CONTA"
                p.TxtNombrePerfil.Text = "Contabilidad"
                p.ComboActivo.Text = "Si"
                p.ButtonGrabar.PerformClick()
                p.ListMenu.SelectedIndex = 7
                Dim menu = Filas(p.DGVOpciones)
                Assert.NotEmpty(menu)
                Assert.All(menu, Sub(r) Assert.Equal("Denegado", CStr(r.Cells("Ver").Value)))
                p.ButtonEditar.PerformClick()
                p.ButtonPermitirTodo.PerformClick()
                Assert.All(Filas(p.DGVOpciones), Sub(r) Assert.Equal("Permitido", CStr(r.Cells("Eliminar").Value)))
                p.ListMenu.SelectedIndex = 0
                Dim todas = Filas(p.DGVOpciones)
                Assert.True(todas.Count > menu.Count)
                Assert.Equal(menu.Count, todas.Where(Function(r) CStr(r.Cells("Ver").Value) = "Permitido").Count())
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Notas de Venta: the note's net, VAT (the company's 19 %) and total are the sums of its lines,
    ' summed when a line is saved from the note (the lines are entered with the note's line dialog).
    <Fact>
    Public Sub NotaVenta_SumaNetoIvaYTotal()
        Iniciar()
        Using d As New Dialogos
            Dim id As String = NuevaNotaVenta()
            For Each precio In {"1000", "1500"}
                VELTEVIK_AccionActual = "Nuevo"
                VELTEVIK_LlaveActual = 0
                VELTEVIK_LlaveActual2 = id
                Using l As New FormVNotaVentaEE
                    l.Show()
                    l.TxtNombre.Text = "Ceramica"
                    l.TxtCantidad.Text = "10"
                    l.TxtPrecio.Text = precio
                    l.ButtonGrabar.PerformClick()
                End Using
            Next
            d.AlVer = Sub(f) If TypeOf f Is FormVNotaVentaEE Then CType(f, FormVNotaVentaEE).ButtonGrabar.PerformClick()
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = id
            Using n As New FormVNotaVentaE
                n.Show()
                n.ButtonEditar.PerformClick()
                n.DGVRecursos.CurrentCell = n.DGVRecursos.Rows(0).Cells("IdODetalle")
                n.ButtonRecEditar.PerformClick()
                Assert.True(CDbl(n.TxtNeto.Text) = 25000.0, n.TxtNeto.Text & " " & String.Join(" | ", d.Vistos))
                Assert.Equal(4750.0, CDbl(n.TxtIva.Text))
                Assert.Equal(29750.0, CDbl(n.TxtTotal.Text))
            End Using
        End Using
    End Sub

    ' Searches through a procedure named for other rows: "Credito Clientes" (the universal search)
    ' lists a customer saved in Personas; "Un Permiso y sus Usuarios" lists the menu's options and
    ' each user's rights on the chosen one.
    <Fact>
    Public Sub Busquedas_CreditoClientesYPermisosDeUnaOpcion()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            VELTEVIK_LlaveActual2 = ""
            Using e As New FormEPersonas
                e.Show()
                e.TxtRut.Text = "77555444-4"
                e.TxtRazonSocial.Text = "Inmobiliaria Cordillera"
                e.TxtNombre.Text = "Cordillera"
                e.CheckBCliente.Checked = True
                e.ButtonGrabar.PerformClick()
            End Using
            Using b As New FormBuscadorUniversal
                b.ztipo = "CCLI"
                b.Show()
                Dim r = Filas(b.DGVBuscar)
                Assert.Contains(r, Function(x) CStr(x.Cells("RazonSocial").Value) = "Inmobiliaria Cordillera")
                Assert.DoesNotContain(r, Function(x) CStr(x.Cells("Cliente").Value) <> "Si")
            End Using

            Using p As New FormEPermisosUsuarios
                p.Show()
                p.ListMenu.SelectedIndex = 2
                Dim opciones = Filas(p.DGMenu)
                Assert.Contains(opciones, Function(x) CStr(x.Cells(0).Value) = "B1")
                Assert.All(opciones, Sub(x) Assert.StartsWith("B", CStr(x.Cells(0).Value)))
                Dim b1 = opciones.First(Function(x) CStr(x.Cells(0).Value) = "B1")
                p.DGMenu.CurrentCell = b1.Cells(1)
                GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).
                    Invoke(p.DGMenu, {New DataGridViewCellEventArgs(1, b1.Index)})
                Dim admin = Filas(p.DGVOpciones).Single(Function(x) CStr(x.Cells(1).Value) = "ADMIN")
                Assert.Equal("Permitido", CStr(admin.Cells("Ver").Value))
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Un Permiso y sus Usuarios grants CONSULTA Ver of an option he has no row of, Presupuestos (its other rights denied,
    ' as the grid shows): signed in, his menu enables it. Then Usuarios saves him with a profile (Perfiles: Administracion
    ' and Tablas allowed): signed in, he holds its rights, Empresas and Perfiles enabled and Presupuestos denied.
    <Fact>
    Public Sub Usuario_TomaLosDerechosDeUnPermisoYDeSuPerfil()
        Iniciar()
        Dim clic = Sub(g As DataGridView, c As DataGridViewCell)
                       g.CurrentCell = c
                       GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(g, {New DataGridViewCellEventArgs(c.ColumnIndex, c.RowIndex)})
                   End Sub
        ' Empresas, Perfiles, Personas and Presupuestos as CONSULTA's menu enables them.
        Dim menu = Function()
                       Try
                           Ingresar("consulta123", "CONSULTA").Dispose()
                           Using m As New FormMenuPpal
                               m.Show()
                               Return {m.EmpresasToolStripMenuItem.Enabled, m.PerfilesToolStripMenuItem.Enabled, m.PersonasToolStripMenuItem1.Enabled, m.PresupuestoToolStripMenuItem1.Enabled}
                           End Using
                       Finally
                           Ingresar("demo123").Dispose()
                       End Try
                   End Function
        Using d As New Dialogos
            Using p As New FormEPermisosUsuarios
                p.Show()
                p.ListMenu.SelectedIndex = 3
                clic(p.DGMenu, Filas(p.DGMenu).Single(Function(r) CStr(r.Cells(0).Value) = "C1").Cells(1))
                p.DGVOpciones.CurrentCell = Filas(p.DGVOpciones).Single(Function(r) CStr(r.Cells(1).Value) = "CONSULTA").Cells("Ver")
                p.ButtonOpcEstado.PerformClick()
                Dim fila = Filas(p.DGVOpciones).Single(Function(r) CStr(r.Cells(1).Value) = "CONSULTA")
                Assert.Equal("Permitido Denegado", fila.Cells("Ver").Value & " " & fila.Cells("Crear").Value)
            End Using
            Assert.Equal({False, False, True, True}, menu())
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = ""
            Using p As New FormEPerfiles
                p.Show()
                p.ButtonNuevo.PerformClick()
                p.TxtPerfil.Text = "SUP71"
                p.TxtNombrePerfil.Text = "Supervisor"
                p.ComboActivo.Text = "Si"
                p.ButtonGrabar.PerformClick()
                p.ButtonEditar.PerformClick()
                For Each letra In {1, 2}
                    p.ListMenu.SelectedIndex = letra
                    p.ButtonPermitirTodo.PerformClick()
                Next
            End Using
            d.AlVer = Sub(f)
                          Dim b = TryCast(f, FormBPerfiles)
                          If b Is Nothing Then Return
                          b.DGVBuscar.CurrentCell = Filas(b.DGVBuscar).Single(Function(r) CStr(r.Cells("Perfil").Value) = "SUP71").Cells("Perfil")
                          b.ButtonSeleccionar.PerformClick()
                      End Sub
            VELTEVIK_AccionActual = "Buscar"
            Using u As New FormBUsuarios
                u.Show()
                clic(u.DGVBuscar, Filas(u.DGVBuscar).Single(Function(r) CStr(r.Cells("Usuario").Value) = "CONSULTA").Cells("Usuario"))
                u.ButtonAyudaPerfil.PerformClick()
                u.ButtonGrabar.PerformClick()
            End Using
            Assert.Equal({True, True, True, False}, menu())
            Assert.Equal({"FormBPerfiles: "}, d.Vistos.Select(Function(v) v.Substring(0, v.IndexOf(" ") + 1)))
        End Using
    End Sub

    ' Ordenes de Compra Vencidas: of the work's orders, those due before the chosen day and not
    ' closed.
    <Fact>
    Public Sub OrdenesVencidas_LasPendientesYaVencidas()
        Iniciar()
        Abre_Coneccion(False)
        For Each o In {New With {.Id = 911, .Dias = -5, .Estado = "Pendiente"}, New With {.Id = 912, .Dias = 5, .Estado = "Pendiente"},
                       New With {.Id = 913, .Dias = -5, .Estado = "Terminado"}}
            Dim cmd As New SqlClient.SqlCommand("insert into compoccabeza (Cliente, Empresa, Obra, IdOCabeza, FechaVence, EstadoOC) values (@c, @e, @o, @id, @f, @s)", Conn)
            cmd.Parameters.AddWithValue("@c", VELTEVIK_Cliente)
            cmd.Parameters.AddWithValue("@e", VELTEVIK_Empresa)
            cmd.Parameters.AddWithValue("@o", VELTEVIK_Obra)
            cmd.Parameters.AddWithValue("@id", o.Id)
            cmd.Parameters.AddWithValue("@f", Today.AddDays(o.Dias))
            cmd.Parameters.AddWithValue("@s", o.Estado)
            cmd.ExecuteNonQuery()
        Next
        Cierra_Coneccion()
        Using f As New FormEOCVencidas
            f.Show()
            Assert.Equal({911L}, Filas(f.DGVBuscar).Select(Function(r) CLng(r.Cells("IdOCabeza").Value)).Where(Function(x) x > 910).ToArray())
        End Using
    End Sub

    ' "Documentos en Libro que no están en Obra" (the universal search's LCDO): the book documents of
    ' the year to date that no purchase or sales document of the works points to. Three book
    ' documents and the purchase document one of them was centralised from, as they are stored; and a
    ' purchase document of no book, which "Documentos que no están en Contabilidad" (DOLC) lists and
    ' "Todos los documentos" (EDC) with the other one. Texto is part of the name, Desde..Hasta the dates.
    <Fact>
    Public Sub LibroSinObra_LosDelLibroQueNingunDocumentoDeObraTiene()
        Iniciar()
        Abre_Coneccion(False)
        For Each l In {New With {.Id = 97301, .Dias = 0}, New With {.Id = 97302, .Dias = 0}, New With {.Id = 97303, .Dias = -400}}
            Dim cmd As New SqlClient.SqlCommand("insert into contlibrocabeza (Cliente, Empresa, IdLibroCabeza, TipoDoc, NroDoc, FechaDoc, Nombre) values (@c, @e, @id, 'FAC', @id, @f, 'Proveedor Libro')", Conn)
            cmd.Parameters.AddWithValue("@c", VELTEVIK_Cliente)
            cmd.Parameters.AddWithValue("@e", VELTEVIK_Empresa)
            cmd.Parameters.AddWithValue("@id", l.Id)
            cmd.Parameters.AddWithValue("@f", VELTEVIK_Fecha.Date.AddDays(l.Dias))
            cmd.ExecuteNonQuery()
        Next
        Cierra_Coneccion()
        For Each c In {97301, 97304}
            Ejecuta("insert into compdoccabeza (Cliente, Empresa, Obra, IdCabeza, IdLibroCabeza, FechaDoc, Nombre) values (@p0, @p1, @p2, @p3, @p4, @p5, 'Proveedor Obra')",
                    VELTEVIK_Cliente, VELTEVIK_Empresa, VELTEVIK_Obra, c, If(c = 97301, 97301, 0), VELTEVIK_Fecha.Date)
        Next
        For Each x In {New With {.Tipo = "LCDO", .Col = "IdLibroCabeza", .Ids = {97302L}}, New With {.Tipo = "DOLC", .Col = "IdCabeza", .Ids = {97304L}},
                       New With {.Tipo = "EDC", .Col = "IdCabeza", .Ids = {97301L, 97304L}}}
            Using b As New FormBuscadorUniversal
                b.ztipo = x.Tipo
                b.Show()
                Dim ids = Function() Filas(b.DGVBuscar).Select(Function(r) CLng(r.Cells(x.Col).Value)).Where(Function(n) n > 97300 AndAlso n < 97400).OrderBy(Function(n) n).ToArray()
                Assert.Equal(x.Ids, ids())
                b.TxtTexto.Text = "otro"
                b.ButtonBuscar.PerformClick()
                Assert.Empty(ids())
                b.TxtTexto.Text = If(x.Tipo = "LCDO", "libro", "obra")
                b.DTPDesde.Value = VELTEVIK_Fecha.Date.AddDays(1)
                b.DTPHasta.Value = VELTEVIK_Fecha.Date.AddDays(1)
                b.ButtonBuscar.PerformClick()
                Assert.Empty(ids())
            End Using
        Next
    End Sub

    ' Runs a statement whose values are @p0, @p1... in order.
    Private Shared Sub Ejecuta(ByVal sql As String, ByVal ParamArray valores() As Object)
        Abre_Coneccion(False)
        Dim cmd As New SqlClient.SqlCommand(sql, Conn)
        For k As Integer = 0 To valores.Length - 1
            cmd.Parameters.AddWithValue("@p" & k, valores(k))
        Next
        cmd.ExecuteNonQuery()
        Cierra_Coneccion()
    End Sub

    ' A voucher of the session's company, its lines given as {IdMovtoDet, Cuenta, Debe, Haber}.
    Private Shared Sub Voucher(ByVal id As Long, ByVal tipo As String, ByVal fecha As Date, ByVal ParamArray lineas()() As Object)
        Ejecuta("INSERT INTO contmovtocabeza (Cliente, Empresa, IdMovto, NroMovto, TipoMovto, Fecha, Ano, Mes) VALUES (@p0, @p1, @p2, @p2, @p3, @p4, @p5, @p6)",
                VELTEVIK_Cliente, VELTEVIK_Empresa, id, tipo, fecha, fecha.Year, fecha.Month)
        For Each l In lineas
            Ejecuta("INSERT INTO contmovtodetalle (IdMovtoDet, IdMovto, Cuenta, Glosa, Debe, Haber) VALUES (@p0, @p1, @p2, 'Banco', @p3, @p4)", l(0), id, l(1), l(2), l(3))
        Next
    End Sub

    ' Conciliacion Bancaria: the account's lines up to the month's end, dated by their voucher; a
    ' reconciled line is "Si" in its month and counts in the difference whatever the view, Pendientes and
    ' Conciliados split the lines, and the next month leaves it out and lists the others as pending.
    <Fact>
    Public Sub Conciliacion_MarcaLasLineasDelMes()
        Iniciar()
        Dim dia As Date = DateSerial(Year(VELTEVIK_Fecha), Month(VELTEVIK_Fecha), 10)
        Voucher(9611, "Egreso", dia, {9611L, "1190", 1000, 0}, {9612L, "1190", 0, 300})
        Voucher(9613, "Egreso", dia.AddMonths(1), {9613L, "1190", 50, 0})
        Using d As New Dialogos
            VELTEVIK_LlaveActual = "1190"
            VELTEVIK_LlaveActual2 = "Banco Prueba"
            Using f As New FormEConciliacion
                f.Show()
                Dim lineas = Function() Filas(f.DGVBuscar).Select(Function(r) r.Cells("IdMovtoDet").Value & "=" & r.Cells("Conciliado").Value).ToArray()
                Assert.Equal({"9611=No", "9612=No"}, lineas())
                Assert.Equal(dia, Filas(f.DGVBuscar)(0).Cells("Fecha").Value)
                f.DGVBuscar.ClearSelection()
                f.DGVBuscar.Rows(0).Selected = True
                f.ButtonConciliar.PerformClick()
                Assert.Equal({"9611=Si", "9612=No"}, lineas())
                Assert.Equal((-1000.0).ToString("N0"), f.LblDiferencia.Text)
                f.ComboVer.SelectedIndex = 0
                f.ButtonBuscar.PerformClick()
                Assert.Equal({"9612=No"}, lineas())
                Assert.Equal((-1000.0).ToString("N0"), f.LblDiferencia.Text)
                f.ComboVer.SelectedIndex = 1
                f.ButtonBuscar.PerformClick()
                Assert.Equal({"9611=Si"}, lineas())
                f.ComboVer.SelectedIndex = 2
                f.TxtAno.Text = dia.AddMonths(1).Year
                f.TxtMes.Text = dia.AddMonths(1).Month
                f.ButtonBuscar.PerformClick()
                Assert.Equal({"9612=No", "9613=No"}, lineas())
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Reasignacion C.Resultados: a voucher line is found by its voucher's month and opens with the
    ' voucher's type; its amount split between two result centres keeps both parts.
    <Fact>
    Public Sub Reasignacion_ListaPorMesYGuardaCadaParte()
        Iniciar()
        Voucher(9621, "Egreso", VELTEVIK_Fecha, {9621L, "5190", 900, 0})
        Using d As New Dialogos
            VELTEVIK_LlaveActual = Year(VELTEVIK_Fecha)
            VELTEVIK_LlaveActual2 = Month(VELTEVIK_Fecha)
            Using b As New FormBContTraspasaCResultado
                b.Show()
                b.TxtCuenta.Text = "5190"
                b.ButtonBuscar.PerformClick()
                Dim r = Filas(b.DGVBuscar).Single()
                Dim movto As String = Nothing, partes As Integer = 0, aviso As String = Nothing
                d.AlVer = Sub(f)
                              Dim e = TryCast(f, FormEContTraspasaCResultado)
                              If e Is Nothing Then Return
                              movto = e.TxtMovto.Text
                              For Each p In {New String() {"CR2", "400"}, New String() {"CR3", "500"}}
                                  e.TxtCResultadoNew.Text = p(0)
                                  e.TxtDebe.Text = p(1)
                                  e.ButtonGrabar.PerformClick()
                              Next
                              partes = Filas(e.DGVBuscar).Count
                              aviso = e.LblAviso.Text
                          End Sub
                b.DGVBuscar.CurrentCell = r.Cells("Cuenta")
                b.ButtonAlinea.PerformClick()
                Assert.Equal("Egreso", movto)
                Assert.Equal(2, partes)
                Assert.Equal("", aviso)
            End Using
        End Using
    End Sub

    ' Vouchers de Apertura: Crear is refused while the year's plan of accounts lacks accounts with a balance
    ' of the year before, which the message lists; then it makes the year's opening voucher (January,
    ' Traspaso Nº 0) with those balances; a second one is refused (the screen's own SQL reads it with LIKE).
    <Fact>
    Public Sub Apertura_UnaVezPorAno()
        Iniciar()
        Dim ano As Integer = Year(VELTEVIK_Fecha)
        Voucher(9631, "Ingreso", DateSerial(ano - 1, 6, 1), {9631L, "1-9631", 500, 0}, {9632L, "2-9631", 0, 500})
        Using d As New Dialogos
            Using f As New FormEContMovApertura
                f.Show()
                f.ButtonCrear.PerformClick()
                Assert.Equal({"MessageBoxForm: Existen cuentas con saldo que no estan presentes en el plan de cuentas del año de apertura. 1-9631, 2-9631. No se puede continuar."}, d.Vistos)
                d.Vistos.Clear()
                Ejecuta("INSERT INTO mplancuenta (Cliente, Empresa, Ano, IdCtaCont, Cuenta, Nombre) VALUES (@p0, @p1, @p2, 9631, '1-9631', 'Banco'), (@p0, @p1, @p2, 9632, '2-9631', 'Socios')", VELTEVIK_Cliente, VELTEVIK_Empresa, ano)
                f.ButtonCrear.PerformClick()
                f.ButtonCrear.PerformClick()
            End Using
            Assert.Equal({"MessageBoxForm: Proceso Terminado.", "MessageBoxForm: Ya existe un asiento de Apertura. Debe eliminarlo para volver a crearlo."}, d.Vistos)
        End Using
        Abre_Coneccion(False)
        Dim cmd As New SqlClient.SqlCommand("SELECT Haber FROM contmovtodetalle WHERE Cuenta = '2-9631' AND Glosa = 'Apertura'", Conn)
        Assert.Equal(500D, CDec(cmd.ExecuteScalar()))
        Cierra_Coneccion()
        ' The opening is this test's alone: the other tests' months start without it.
        Ejecuta("DELETE FROM contmovtodetalle WHERE Glosa = 'Apertura'")
        Ejecuta("DELETE FROM contmovtocabeza WHERE TipoMovto = 'Traspaso' AND NroMovto = 0 AND Ano = @p0", ano)
    End Sub

    ' Date ranges and years: Calendario de Pagos lists the days of the year shown (as dates), Paridades the rates
    ' of the chosen days, Resumen L.Sociales the summaries within the dates.
    <Fact>
    Public Sub Rangos_DeFechasYAnos()
        Iniciar()
        Dim ano As Integer = Year(VELTEVIK_Fecha)
        Ejecuta("INSERT INTO mconversionmoneda (cliente, empresa, moneda, fecha, valorpesos) VALUES (@p0, @p1, 'UFX', @p2, 100), (@p0, @p1, 'UFX', @p3, 200)",
                VELTEVIK_Cliente, VELTEVIK_Empresa, DateSerial(ano, 2, 3), DateSerial(ano, 3, 4))
        Ejecuta("INSERT INTO tratoresumen (Cliente, Empresa, IdRTratos, Obra, Desde, Hasta) VALUES (@p0, @p1, 9651, 'TRF1', @p2, @p3), (@p0, @p1, 9652, 'TRF1', @p4, @p5)",
                VELTEVIK_Cliente, VELTEVIK_Empresa, DateSerial(ano, 3, 5), DateSerial(ano, 3, 11), DateSerial(ano, 4, 5), DateSerial(ano, 4, 11))
        Using d As New Dialogos
            Using c As New FormECalendarioP
                c.Show()
                c.DTPFecha.Value = DateSerial(ano, 3, 5)
                c.ButtonGrabar.PerformClick()
                Dim dias = Function() Filas(c.DGVBuscar).Select(Function(r) r.Cells("Fecha").Value).ToList()
                Assert.Contains(CObj(DateSerial(ano, 3, 5)), dias())
                c.NumAno.Value = ano - 1
                Assert.DoesNotContain(CObj(DateSerial(ano, 3, 5)), dias())
            End Using
            Using p As New FormEParidades
                p.Show()
                p.TxtMoneda.Text = "UFX"
                p.DtpDesde.Value = DateSerial(ano, 3, 1)
                p.DtpHasta.Value = DateSerial(ano, 3, 31)
                p.ButtonBuscar.PerformClick()
                Assert.Equal({200D}, Filas(p.DGVBuscar).Select(Function(r) CDec(r.Cells("ValorPesos").Value)).ToArray())
            End Using
            VELTEVIK_AccionActual = "Buscar"
            Using b As New FormBTratoResumen
                b.Show()
                b.TxtObra.Text = "TRF1"
                b.DTPDesde.Value = DateSerial(ano, 3, 1)
                b.DTPHasta.Value = DateSerial(ano, 3, 31)
                b.ButtonBuscar.PerformClick()
                Assert.Equal({DateSerial(ano, 3, 5)}, Filas(b.DGVBuscar).Select(Function(r) CDate(r.Cells("Desde").Value)).ToArray())
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Ayuda's tree: each new root takes the next code and a branch its parent's code and "01";
    ' renaming a folder keeps one folder of that code.
    <Fact>
    Public Sub Arbol_SiguienteCodigoYRenombre()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Buscar"
            Using f As New FormEAyuda
                f.Show()
                Dim nueva = Sub(boton As Button, nombre As String)
                                boton.PerformClick()
                                f.TxtNombre.Text = nombre
                                f.ButtonGrabar.PerformClick()
                            End Sub
                nueva(f.ButtonNuevoRaiz, "Compras")
                nueva(f.ButtonNuevoRaiz, "Ventas")
                f.TreeView1.SelectedNode = f.TreeView1.Nodes("01")
                nueva(f.ButtonNuevoRama, "Ordenes")
                f.TreeView1.SelectedNode = f.TreeView1.Nodes("02")
                f.TxtNombre.Text = "Ventas y Cobranza"
                f.ButtonGrabar.PerformClick()
                Assert.Equal({"01 Compras", "02 Ventas y Cobranza"}, f.TreeView1.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Name & " " & n.Text).ToArray())
                Assert.Equal({"0101"}, f.TreeView1.Nodes("01").Nodes.Cast(Of TreeNode)().Select(Function(n) n.Name).ToArray())
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' A busca rule's text arguments match by containment, as a search's do: Estadísticas de Presupuestos with
    ' part of a description lists the budgets that hold it.
    <Fact>
    Public Sub Busca_TextoPorContenido()
        Iniciar()
        Using d As New Dialogos
            For k As Integer = 1 To 2
                VELTEVIK_AccionActual = "Nuevo"
                VELTEVIK_LlaveActual = 0
                VELTEVIK_LlaveActual2 = ""
                Using p As New FormEPresupuesto
                    p.Show()
                    p.TxtNombrePpto.Text = "Edificio 3 pisos"
                    p.TxtDescripcion.Text = "Edificio 3 pisos"
                    p.ButtonGrabar.PerformClick()
                End Using
            Next
            Using b As New FormBPresupuestoEstadistica
                b.Show()
                b.TxtDescripcion.Text = "edificio"
                b.ButtonBuscar.PerformClick()
                Assert.Equal(2, Filas(b.DGVBuscar).Where(Function(r) CStr(r.Cells("Descripcion").Value) = "Edificio 3 pisos").Count())
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Perfiles: a second profile made with Nuevo after saving a first, in the same window, gets its rights rows too.
    <Fact>
    Public Sub Perfil_SegundoNuevoCreaSusDerechos()
        Iniciar()
        Try
            Using d As New Dialogos
                VELTEVIK_AccionActual = "Nuevo"
                VELTEVIK_LlaveActual = ""
                Using p As New FormEPerfiles
                    p.Show()
                    For Each perfil In {"PRF9A", "PRF9B"}
                        p.ButtonNuevo.PerformClick()
                        p.TxtPerfil.Text = perfil
                        p.TxtNombrePerfil.Text = "Perfil " & perfil
                        p.ComboActivo.Text = "Si"
                        p.ButtonGrabar.PerformClick()
                        p.ListMenu.SelectedIndex = 7
                        Assert.True(Filas(p.DGVOpciones).Count > 0, perfil)
                    Next
                End Using
                Assert.Empty(d.Vistos)
            End Using
        Finally
            For Each perfil In {"PRF9A", "PRF9B"}
                Ejecuta("DELETE FROM admin_perfildetalle WHERE Cliente = @c AND Perfil = '" & perfil & "'")
                Ejecuta("DELETE FROM admin_perfil WHERE Cliente = @c AND Perfil = '" & perfil & "'")
            Next
        End Try
    End Sub

End Class
