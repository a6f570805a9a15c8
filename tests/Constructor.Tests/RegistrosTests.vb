Imports Constructor

' How saves, output parameters and searches answer the screens (the database stand-in's rules):
' amounts of any size, a save of a stored record, the numbers and codes a save answers, keys of 0,
' free-text searches, mode parameters and the "may delete" check; the filters searches
' are given under another name, by position, or over a document's lines; a slip's dates and id; and
' the works and result centres the pickers offer.
Public Class RegistrosTests

    Private Shared Function Textos(ByVal g As DataGridView, ByVal col As String) As List(Of String)
        Return Filas(g).Select(Function(r) Convert.ToString(r.Cells(col).Value)).ToList()
    End Function

    ' A double click on the grid's row whose column holds the value, as the user picks an item or a version.
    Private Shared Sub DobleClic(ByVal g As DataGridView, ByVal col As String, ByVal valor As String)
        g.CurrentCell = Filas(g).First(Function(r) Convert.ToString(r.Cells(col).Value) = valor).Cells(col)
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(g, {EventArgs.Empty})
    End Sub

    ' Remuneraciones > Impuesto Único: brackets up to 850000 and 1890000 are saved and listed.
    <Fact>
    Public Sub ImpuestoUnico_GrabaYListaMontosGrandes()
        Iniciar()
        Using d As New Dialogos
            For Each tramo In {New String() {"1", "0", "850000", "0", "0"}, New String() {"2", "850000,01", "1890000", "4", "34000"}}
                VELTEVIK_AccionActual = "Nuevo"
                VELTEVIK_LlaveActual = 0
                VELTEVIK_LlaveActual2 = 2024
                VELTEVIK_LlaveActual3 = 1
                Using f As New FormERemImpUnico
                    f.Show()
                    f.TxtTramo.Text = tramo(0)
                    f.TxtTopeMin.Text = tramo(1)
                    f.TxtTopeMax.Text = tramo(2)
                    f.TxtPorcentaje.Text = tramo(3)
                    f.TxtRebaja.Text = tramo(4)
                    f.ButtonGrabar.PerformClick()
                End Using
            Next
            VELTEVIK_AccionActual = "Buscar"
            Using b As New FormBRemImpUnico
                b.Show()
                Assert.Equal(New Decimal() {850000D, 1890000D}, Filas(b.DGVBuscar).Select(Function(r) CDec(r.Cells("TopeMax").Value)).ToArray())
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Editing a company and renaming a code-table entry leave one row each, with the new values.
    <Fact>
    Public Sub Grabar_DeUnRegistroGuardado_LoActualiza()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = "EMP1"
            Using f As New FormEEmpresas
                f.Show()
                f.TxtRut.Text = "76000000-0"
                f.TxtRazonSocial.Text = "Constructora Demo SpA"
                f.ButtonGrabar.PerformClick()
            End Using
            ' Opening it again reads the first EMP1 row: a second, new row would leave the old one first.
            Using f As New FormEEmpresas
                f.Show()
                Assert.Equal("Constructora Demo SpA", f.TxtRazonSocial.Text)
                Assert.Equal("76000000-0", f.TxtRut.Text)
            End Using

            VELTEVIK_AccionActual = "Buscar"
            VELTEVIK_LlaveActual = 14
            Using g As New FormBGlosas
                g.Show()
                g.ButtonNuevo.PerformClick()
                g.TxtCodigo.Text = "MUT"
                g.TxtNombre.Text = "Mutual Antigua"
                g.ButtonGrabar.PerformClick()
                g.TxtNombre.Text = "Mutual Nueva"
                g.ButtonGrabar.PerformClick()
                Dim nombres = Textos(g.DGVBuscar, "Nombre")
                Assert.Contains("Mutual Nueva", nombres)
                Assert.DoesNotContain("Mutual Antigua", nombres)
                Assert.Single(Textos(g.DGVBuscar, "Codigo").Where(Function(c) c = "MUT"))
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Obras: a new work is saved and the screen reads the procedure's @Result as done ("Vista"). The
    ' screen reads the company's costing mode on opening, which the seed leaves empty.
    <Fact>
    Public Sub Obra_SeGrabaYLeeSuResultado()
        Iniciar()
        Using d As New Dialogos
            Using c As New SqlClient.SqlConnection(VELTEVIK_Coneccion)
                c.Open()
                Dim cmd As New SqlClient.SqlCommand("UPDATE opciones SET TratamientoCosto = @Tratamiento WHERE Cliente = @Cliente AND Empresa = @Empresa", c)
                cmd.Parameters.AddWithValue("@Tratamiento", aTratamientoCosto(2))
                cmd.Parameters.AddWithValue("@Cliente", "DEMO")
                cmd.Parameters.AddWithValue("@Empresa", "EMP1")
                cmd.ExecuteNonQuery()
            End Using
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = ""
            Using f As New FormEObras
                f.Show()
                f.TxtObra.Text = "SAU24"
                f.TxtNombreObra.Text = "Edificio El Sauce"
                f.TxtCResultado.Text = "SAU24"
                f.TxtIdPpto.Text = "24"
                f.TxtIdPptoTrabajo.Text = "25"
                f.ButtonGrabar.PerformClick()
                Assert.Empty(d.Vistos)
                Assert.Equal("Vista", f.LblAccion.Text)
            End Using
        End Using
    End Sub

    ' Plan de Cuentas: the code box finds the accounts whose code holds what is typed, Nuevo of a code the
    ' year holds saves that account (one account a code), and an account nothing else uses is deleted.
    <Fact>
    Public Sub PlanDeCuentas_BuscaPorParteYEliminaUnaCuentaSinUso()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Buscar"
            Using f As New FormEPlanCuenta
                f.Show()
                For Each c In {New String() {"4101", "Ventas"}, New String() {"9901", "Cuenta sin uso"}, New String() {"9901", "Cuenta sin uso 44"}}
                    f.ButtonNuevo.PerformClick()
                    f.TxtCuenta.Text = c(0)
                    f.TxtNombre.Text = c(1)
                    f.ButtonGrabar.PerformClick()
                Next
                f.TxtCuentaB.Text = "41"
                f.ButtonBuscar.PerformClick()
                Assert.Equal(New String() {"4101"}, Textos(f.DGVBuscar, "Cuenta").ToArray())

                f.TxtCuentaB.Text = ""
                f.ButtonBuscar.PerformClick()
                Assert.Equal({"Cuenta sin uso 44"}, Filas(f.DGVBuscar).Where(Function(r) CStr(r.Cells("Cuenta").Value) = "9901").Select(Function(r) CStr(r.Cells("Nombre").Value)).ToArray())
                f.DGVBuscar.CurrentCell = Filas(f.DGVBuscar).First(Function(r) CStr(r.Cells("Cuenta").Value) = "9901").Cells("Cuenta")
                f.ButtonEliminar.PerformClick()
                Assert.DoesNotContain("9901", Textos(f.DGVBuscar, "Cuenta"))
                Assert.Contains("4101", Textos(f.DGVBuscar, "Cuenta"))
            End Using
            Assert.Equal(New String() {"MessageBoxForm"}, d.Vistos.Select(Function(v) v.Split(":"c)(0)).ToArray())
        End Using
    End Sub

    ' Obras' search: a part of the name finds the work.
    <Fact>
    Public Sub Obras_BuscaPorParteDelNombre()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Buscar"
            Using b As New FormBObras
                b.Show()
                b.ComboActivo.SelectedIndex = 0
                b.TxtNombreObra.Text = "demo"
                b.ButtonBuscar.PerformClick()
                Assert.Equal(New String() {"OBRA1"}, Textos(b.DGVBuscar, "Obra").ToArray())
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Avance de obra (FormBObraFechas): a line saved without touching the year goes under the current year, not 2018.
    <Fact>
    Public Sub ObraFechas_GrabaEnElAnioEnCurso()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_OpcionObra = 1
            Using f As New FormBObraFechas
                f.Show()
                f.lbxObras.SelectedIndex = 0
                f.txtAvFisicoProy.Text = "10"
                f.ButtonGrabar.PerformClick()
                Assert.Equal({CStr(Year(Now))}, Textos(f.DGVGlosa, "Anio").ToArray())
            End Using
        End Using
    End Sub

    ' Avance de obra, a line whose id is past 32767 taken with Editar and saved with Actualizar: its value is updated.
    <Fact>
    Public Sub ObraFechas_EditaLineaDeIdGrande()
        Iniciar()
        Ejecuta("INSERT INTO mobrasCalendario (id, Cliente, Empresa, Obra, ano, mes, AvFisicoProy, AvFisicoReal, AvFinancieroProy, AvFinancieroReal, Prev_CumpProgPrev, Prev_PorcTasaAccidente, Prev_Masa, Prev_NumAccidente, Prev_DiasPerdidos) VALUES (40061, @c, @e, @o, 2025, 6, 5, 0, 0, 0, 0, 0, 0, 0, 0)")
        Try
            Using d As New Dialogos
                VELTEVIK_OpcionObra = 1
                Using f As New FormBObraFechas
                    f.Show()
                    f.lbxObras.SelectedValue = VELTEVIK_Obra
                    f.DGVGlosa.CurrentCell = Filas(f.DGVGlosa).Single(Function(r) CStr(r.Cells("ID").Value) = "40061").Cells("Anio")
                    f.btnEditar.PerformClick()
                    f.txtAvFisicoProy.Text = "20"
                    f.ButtonGrabar.PerformClick()
                End Using
                Assert.Empty(d.Vistos)
            End Using
            Assert.Equal(20D, CDec(Ejecuta("SELECT AvFisicoProy FROM mobrasCalendario WHERE id = 40061")))
        Finally
            Ejecuta("DELETE FROM mobrasCalendario WHERE id = 40061")
        End Try
    End Sub

    ' The works and result centres pickers (Descarga Remuneraciones' work, Boletas de Garantía's centre) offer the active
    ' ones alone: the 'Si' their calls write in is Activo.
    <Fact>
    Public Sub Selectores_OfrecenObrasYCentrosActivos()
        Iniciar()
        Ejecuta("INSERT INTO mobras (Cliente, Empresa, Obra, NombreObra, Activo) VALUES (@c, @e, 'OB76S', 'Obra 76 S', 'Si'), (@c, @e, 'OB76N', 'Obra 76 N', 'No')")
        Ejecuta("INSERT INTO MCResultados (Cliente, Empresa, CResultado, Activo) VALUES (@c, @e, 'CR76S', 'Si'), (@c, @e, 'CR76N', 'No')")
        Dim codigos = Function(c As ComboBox, col As String) CType(c.DataSource, DataTable).Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(col))).Where(Function(x) x.Contains("76")).ToArray()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Buscar" : VELTEVIK_LlaveActual2 = ""
            Using b As New FormBRemunera
                b.Show()
                Assert.Equal({"OB76S"}, codigos(b.ComboObra, "Obra"))
            End Using
            Using l As New FormBBoletaGarantia
                l.Show()
                Assert.Equal({"CR76S"}, codigos(l.ComboCResultado, "CResultado"))
            End Using
        End Using
    End Sub

    ' A new personnel movement (key 0) opens empty, not with a movement saved before.
    <Fact>
    Public Sub MovimientoNuevo_NoTraeUnoGuardado()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            VELTEVIK_LlaveActual2 = 7
            Using f As New FormERemMovPersonal
                f.Show()
                f.TxtIdMov.Text = "VAC"
                f.TxtDescripcionMov.Text = "Vacaciones"
                f.txtApellido1.Text = "Soto"
                f.TxtNotas.Text = "Enero"
                f.ButtonGrabar.PerformClick()
            End Using
            VELTEVIK_LlaveActual = 0
            Using f As New FormERemMovPersonal
                f.Show()
                Assert.Equal("", f.TxtNotas.Text)
                Assert.Equal("", f.TxtIdMov.Text)
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Recursos opened for a purchase (TipoUso preset "Comprable") lists the resources to buy.
    <Fact>
    Public Sub Recursos_ParaComprar_ListaLosRecursos()
        Iniciar()
        Using d As New Dialogos
            Using c As New SqlClient.SqlConnection(VELTEVIK_Coneccion)
                c.Open()
                Dim cmd As New SqlClient.SqlCommand("INSERT INTO mrecursos (Cliente, Empresa, IdRecurso, IdRec, Nombre, ConStock, Vigente, Comprable) VALUES (@Cliente, @Empresa, 9124, 'REC-C24', 'Fierro 12 mm', 'Si', 'Si', 'Si')", c)
                cmd.Parameters.AddWithValue("@Cliente", "DEMO")
                cmd.Parameters.AddWithValue("@Empresa", "EMP1")
                cmd.ExecuteNonQuery()
            End Using
            VELTEVIK_AccionActual = "Seleccionar"
            VELTEVIK_LlaveActual6 = "REC-C24"
            VELTEVIK_LlaveActual8 = aComboTipoUsoRec(0)
            Using b As New FormBRecursos
                b.Show()
                b.ButtonBuscar.PerformClick()
                Assert.Equal(New String() {"Fierro 12 mm"}, Textos(b.DGVBuscar, "Nombre").ToArray())
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Compras > Orden de Compra: an order saved, saved again (Editar > Grabar) and sent keeps one row,
    ' and reopens with its supplier's name, its dates as typed (day first: the 1st of December) and
    ' its line's resource name and unit.
    <Fact>
    Public Sub OrdenDeCompra_ReGrabadaQuedaUnaConProveedorYFechas()
        Iniciar()
        Ejecuta("INSERT INTO mpersonas (Cliente1, Empresa, IdPer, Rut, Nombre, Proveedor) VALUES ('DEMO', 'EMP1', 93501, '78.350.100-5', 'Aridos del Sur', 'Si')")
        Ejecuta("INSERT INTO mrecursos (Cliente, Empresa, IdRecurso, IdRec, Nombre, Unidad, Vigente) VALUES ('DEMO', 'EMP1', 9136, 'REC-G35', 'Gravilla', 'm3', 'Si')")
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            Dim id As String
            Using f As New FormECompraOC
                f.Show()
                f.TxtIdPer.Text = "93501" : f.TxtRut.Text = "78.350.100-5" : f.TxtFormaPago.Text = "Contado"
                f.TxtDescripcion.Text = "Aridos losa 35A"
                f.DTPFEmision.Value = New Date(2026, 12, 1) : f.DTPFechaVence.Value = New Date(2026, 12, 31)
                f.ButtonGrabar.PerformClick()
                f.ButtonEditar.PerformClick()
                f.ButtonGrabar.PerformClick()
                f.ButtonEnviar.PerformClick()
                id = f.TxtIdOCabeza.Text
            End Using
            VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = id
            Using l As New FormECompraOCEdit
                l.Show()
                l.TxtIdRec.Text = "REC-G35" : l.TxtCantidad.Text = "3" : l.TxtPrecio.Text = "9000"
                l.ButtonGrabar.PerformClick()
            End Using
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = id
            Using f As New FormECompraOC
                f.Show()
                Assert.Equal("Aridos del Sur", f.TxtNombre.Text)
                Assert.Equal(New Date(2026, 12, 1), f.DTPFEmision.Value.Date)
                Assert.Equal(New Date(2026, 12, 31), f.DTPFechaVence.Value.Date)
                Dim linea = Filas(f.DGVRecursos).Single()
                Assert.Equal({"Gravilla", "m3"}, {CStr(linea.Cells("Nombre").Value), CStr(linea.Cells("Unidad").Value)})
            End Using
            VELTEVIK_AccionActual = "Buscar"
            Using b As New FormBCompraOC
                b.Show()
                b.TxtDescripcion.Text = "Aridos losa 35A"
                b.ButtonBuscar.PerformClick()
                Assert.Equal(New String() {id}, Textos(b.DGVBuscar, "IdOCabeza").ToArray())
            End Using
        End Using
    End Sub

    ' Vouchers Masivos 2: the PlanOK payments, saved again on every listing, stay one row each with
    ' their IdDetPago and date; "Marcar Trasladado" marks the ticked one without a voucher line (-1).
    <Fact>
    Public Sub PagosPlanOK_ConIdYFechaSeMarcanTrasladados()
        Iniciar()
        Dim id As Object
        Using d As New Dialogos
            ' "Está seguro de marcar como Trasladado...": Yes.
            d.AlVer = Sub(w) w.DialogResult = DialogResult.Yes
            VELTEVIK_AccionActual = "Buscar"
            VELTEVIK_LlaveActual = 0
            Using f As New FormEContPagoM4
                f.Show()
                f.Tab.SelectedTab = f.TabPageVI
                f.TxtCodProy.Text = "7"
                f.BuscartesoreriaB.PerformClick()
                f.BuscartesoreriaB.PerformClick()
                Dim pagos = Filas(f.DGVTesoVI).Where(Function(r) CStr(r.Cells("NroMovtoT").Value) = "101").ToList()
                Assert.Single(pagos)
                Assert.Equal(New Date(2026, 12, 1), CDate(pagos(0).Cells("FechaT").Value))
                id = pagos(0).Cells("IdDetPago").Value
                Assert.True(CLng(id) > 0)
                pagos(0).Cells("SelT").Value = True
                ' The mark's button sits on the DTE tab.
                f.Tab.SelectedTab = f.TabPageDTE
                f.Button6.PerformClick()
            End Using
        End Using
        Using c As New SqlClient.SqlConnection(VELTEVIK_Coneccion)
            c.Open()
            Dim cmd As New SqlClient.SqlCommand("SELECT IdMovtoDet FROM VITesoreriaDetPago WHERE IdDetPago = @Id", c)
            cmd.Parameters.AddWithValue("@Id", id)
            Assert.Equal(-1L, CLng(cmd.ExecuteScalar()))
        End Using
    End Sub

    ' Vouchers Masivos 2, insert: with the accounts of Venta Inm. > Cuentas Contables as the tab's Debe
    ' and Haber, a marked payment of a customer registered in Personas (its IdPer found by its Rut)
    ' becomes the new voucher's lines for its amount and keeps the line it went to.
    <Fact>
    Public Sub PagoPlanOK_InsertadoEnElVoucherQuedaConSuLinea()
        Iniciar()
        Using d As New Dialogos
            ' The payment's customer, registered in Personas.
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            VELTEVIK_LlaveActual2 = ""
            Using e As New FormEPersonas
                e.Show()
                e.TxtRut.Text = "19876543-0"
                e.TxtRazonSocial.Text = "Luis Perez Mora"
                e.TxtNombre.Text = "Luis Perez"
                e.CheckBCliente.Checked = True
                e.ButtonGrabar.PerformClick()
            End Using
            VELTEVIK_AccionActual = "VentaInm"
            Using c As New FormECuentaVarias
                c.Show()
                For Each r In Filas(c.DGVBuscar).Where(Function(x) {"1101001", "2101001"}.Contains(CStr(x.Cells("Cuenta").Value)))
                    r.Cells("Selecciona").Value = True
                Next
                c.ButtonGrabarSeleccion.PerformClick()
            End Using
            VELTEVIK_AccionActual = "Buscar"
            VELTEVIK_LlaveActual = 0
            Using f As New FormEContPagoM4
                f.Show()
                Assert.NotEqual("", f.CbCuentaDebeVI.Text)
                f.ButtonNuevo.PerformClick()
                f.ComboTipoMovto.Text = aTipoMovto(0)
                f.TxtGlosa.Text = "Pagos PlanOK"
                f.ButtonGrabar.PerformClick()
                f.Tab.SelectedTab = f.TabPageVI
                f.TxtCodProy.Text = "7"
                f.BuscartesoreriaB.PerformClick()
                Dim pago = Filas(f.DGVTesoVI).Single(Function(r) CStr(r.Cells("NroMovtoT").Value) = "102")
                Dim id = pago.Cells("IdDetPago").Value
                Dim monto = CDec(pago.Cells("Monto").Value)
                pago.Cells("SelT").Value = True
                f.ButtomInsertarSelVI.PerformClick()
                Using cn As New SqlClient.SqlConnection(VELTEVIK_Coneccion)
                    cn.Open()
                    Dim cmd As New SqlClient.SqlCommand("SELECT SUM(Debe) FROM contmovtodetalle WHERE IdMovto = @Id", cn)
                    cmd.Parameters.AddWithValue("@Id", Val(f.TxtIdMovto.Text))
                    Assert.Equal(monto, CDec(cmd.ExecuteScalar()))
                    cmd = New SqlClient.SqlCommand("SELECT IdMovtoDet FROM VITesoreriaDetPago WHERE IdDetPago = @Id", cn)
                    cmd.Parameters.AddWithValue("@Id", id)
                    Assert.True(CLng(cmd.ExecuteScalar()) > 0)
                End Using
            End Using
            Assert.DoesNotContain(d.Vistos, Function(v) v.Contains("Exception") OrElse v.Contains("Debe seleccionar"))

            ' Venta Inm.'s accounts as they were, for the other tests that read them.
            VELTEVIK_AccionActual = "VentaInm"
            Using c As New FormECuentaVarias
                c.Show()
                For Each r In Filas(c.DataGridView1).Where(Function(x) {"1101001", "2101001"}.Contains(CStr(x.Cells("Cuenta1").Value)))
                    r.Cells("Seleccion").Value = True
                Next
                c.ButtonEliminarSeleccion.PerformClick()
                Assert.Empty(Filas(c.DataGridView1).Where(Function(x) {"1101001", "2101001"}.Contains(CStr(x.Cells("Cuenta1").Value))))
            End Using
        End Using
    End Sub

    ' Presupuestos > Partidas: a master item (budget 0) saved without a code (its box is disabled) is
    ' given one; edited (Editar checks the user's AccesoPpto) and saved again, it stays one item of
    ' budget 0, reopened with its group's name; a second new item is another.
    <Fact>
    Public Sub PartidaMaestra_ReGrabadaQuedaEnElPresupuesto0()
        Iniciar()
        Using d As New Dialogos
            Using g As New FormEPartidasGrupo
                g.Show()
                g.ButtonNuevo.PerformClick()
                g.TxtGrupo.Text = "35000" : g.TxtNombre.Text = "Radieres 35"
                g.ButtonGrabar.PerformClick()
            End Using
            Dim codigos As New List(Of String)
            For Each nombre In {"Radier 35A", "Radier 35B"}
                VELTEVIK_AccionActual = "Nuevo"
                VELTEVIK_LlaveActual = ""
                VELTEVIK_LlaveActual2 = 0
                Using f As New FormEPartidas
                    f.Show()
                    f.TxtNombre.Text = nombre : f.TxtUnidad.Text = "m2" : f.TxtGrupo.Text = "35000"
                    f.ButtonGrabar.PerformClick()
                    f.ButtonEditar.PerformClick()
                    f.TxtNombre.Text = nombre & " e=10"
                    f.ButtonGrabar.PerformClick()
                    codigos.Add(f.TxtPartida.Text)
                End Using
            Next
            Assert.NotEqual(codigos(0), codigos(1))
            VELTEVIK_AccionActual = "Editar" : VELTEVIK_LlaveActual = codigos(0) : VELTEVIK_LlaveActual2 = 0
            Using f As New FormEPartidas
                f.Show()
                Assert.Equal("Radieres 35", f.TxtNombreGrupo.Text)
            End Using
            VELTEVIK_AccionActual = "Buscar"
            VELTEVIK_LlaveActual = ""
            Using b As New FormBPartidas
                b.Show()
                b.TxtPartida.Text = codigos(0)
                b.ButtonBuscar.PerformClick()
                Assert.Equal(New String() {"Radier 35A e=10"}, Textos(b.DGVBuscar, "Nombre").ToArray())
            End Using
        End Using
    End Sub

    ' Partidas > Duplicar (FormEPartidas) of the first of two master items: the copy, a new item, lists the first's two
    ' analysis lines, each with an id of its own, not the second's.
    <Fact>
    Public Sub Partida_DuplicarCopiaSuAnalisis()
        Iniciar()
        Ejecuta("INSERT INTO mpartidas (Cliente, Empresa, IdPpto, Partida, Nombre, Unidad, SumaVU, SumaPorc) VALUES (@c, @e, 0, 'P8641', 'Muro 86', 'm2', 0, 0), (@c, @e, 0, 'P8642', 'Losa 86', 'm3', 0, 0)")
        Ejecuta("INSERT INTO obrapresupanalisis (Cliente, Empresa, IdAnalisis, IdPpto, Partida, IdRec, Cantidad) VALUES (@c, @e, 8641, 0, 'P8641', 'R8641', 2), (@c, @e, 8642, 0, 'P8641', 'R8642', 3), (@c, @e, 8643, 0, 'P8642', 'R8643', 4)")
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Editar" : VELTEVIK_LlaveActual = "P8641" : VELTEVIK_LlaveActual2 = 0
            Using f As New FormEPartidas
                f.Show()
                f.ButtonDuplicar.PerformClick()
                Assert.NotEqual("P8641", f.TxtPartida.Text)
                Dim lineas = Filas(f.DGVRecursos).Where(Function(r) CStr(r.Cells("IdRec").Value).StartsWith("R864")).ToList()
                Assert.Equal({"R8641", "R8642"}, lineas.Select(Function(r) CStr(r.Cells("IdRec").Value)).ToArray())
                Assert.DoesNotContain(lineas, Function(r) {"8641", "8642"}.Contains(CStr(r.Cells("IdAnalisis").Value)))
            End Using
            Assert.Contains("MessageBoxForm: La Partida ha sido duplicada.", d.Vistos)
        End Using
    End Sub

    ' Partidas: a search leaves the versions grid empty (the screen asks for those of an empty code), and a double click on
    ' either of two items lists its own versions alone.
    <Fact>
    Public Sub Partidas_VersionesSonLasDeLaPartidaElegida()
        Iniciar()
        Ejecuta("INSERT INTO mpartidas (Cliente, Empresa, IdPpto, Partida, Nombre, Unidad) VALUES (@c, @e, 0, 'P9331', 'Muro 93', 'm2'), (@c, @e, 9331, 'P9331', 'Muro 93', 'm2'), (@c, @e, 0, 'P9332', 'Losa 93', 'm3'), (@c, @e, 9332, 'P9332', 'Losa 93', 'm3')")
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Buscar" : VELTEVIK_LlaveActual = ""
            Using b As New FormBPartidas
                b.Show()
                b.TxtNombre.Text = " 93"
                b.ButtonBuscar.PerformClick()
                Dim vistos As New List(Of String) From {String.Join(",", Textos(b.DGVBuscar1, "IdPpto"))}
                For Each codigo In {"P9331", "P9332"}
                    DobleClic(b.DGVBuscar, "Partida", codigo)
                    vistos.Add(String.Join(",", Textos(b.DGVBuscar1, "IdPpto")))
                Next
                Assert.Equal({"", "0,9331", "0,9332"}, vistos)
            End Using
        End Using
    End Sub

    ' Mantenedor Partidas, opened as its button does: two items in two budgets each are listed once each (so are they in
    ' Partidas), the versions grid is empty, and a double click on either lists its own versions alone.
    <Fact>
    Public Sub Partidas_CadaPartidaSeListaUnaVez()
        Iniciar()
        Ejecuta("INSERT INTO mpartidas (Cliente, Empresa, IdPpto, Partida, Nombre, Unidad) VALUES (@c, @e, 0, 'P9631', 'Muro 96', 'm2'), (@c, @e, 9631, 'P9631', 'Muro 96', 'm2'), (@c, @e, 0, 'P9632', 'Losa 96', 'm3'), (@c, @e, 9632, 'P9632', 'Losa 96', 'm3')")
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Buscar" : VELTEVIK_LlaveActual = ""
            Using b As New FormBPartidasMantenedor
                b.Show()
                Dim vistos As New List(Of String) From {String.Join(",", Textos(b.DGVBuscar, "Partida").Where(Function(x) x.StartsWith("P963"))), String.Join(",", Textos(b.DGVBuscar1, "IdPpto"))}
                For Each codigo In {"P9631", "P9632"}
                    DobleClic(b.DGVBuscar, "Partida", codigo)
                    vistos.Add(String.Join(",", Textos(b.DGVBuscar1, "IdPpto")))
                Next
                Assert.Equal({"P9631,P9632", "", "0,9631", "0,9632"}, vistos)
            End Using
            VELTEVIK_AccionActual = "Buscar" : VELTEVIK_LlaveActual = ""
            Using b As New FormBPartidas
                b.Show()
                b.TxtNombre.Text = " 96"
                b.ButtonBuscar.PerformClick()
                Assert.Equal({"P9631", "P9632"}, Textos(b.DGVBuscar, "Partida"))
            End Using
        End Using
    End Sub

    ' Budget 0 is the master items' own. A version's resources and sub-items are its budget's
    ' and item's alone, for @0 as for another, and none before an item is picked (Presupuesto > Partidas;
    ' the Mantenedor writes the budget into its exec).
    <Fact>
    Public Sub Partidas_CadaVersionMuestraSusRecursosYSubPartidas()
        Iniciar()
        Ejecuta("INSERT INTO mpartidas (Cliente, Empresa, IdPpto, Partida, Nombre, Vigente) VALUES (@c, @e, 0, 'P9901', 'Muro 99', 'Si'), (@c, @e, 9901, 'P9901', 'Muro 99', 'Si'), (@c, @e, 9902, 'P9901', 'Muro 99', 'Si')")
        Ejecuta("INSERT INTO obrapresupanalisis (Cliente, Empresa, IdAnalisis, IdPpto, Partida, IdRec) VALUES (@c, @e, 9900, 0, 'P9901', 'R9900'), (@c, @e, 9901, 9901, 'P9901', 'R9901'), (@c, @e, 9902, 9902, 'P9901', 'R9902')")
        Ejecuta("INSERT INTO ObraPrespSubAnalisis (IdDet, IdPpto, Partida, CodigoPU) VALUES (9900, 0, 'P9901', 'S9900'), (9901, 9901, 'P9901', 'S9901'), (9902, 9902, 'P9901', 'S9902')")
        Using d As New Dialogos
            For Each b As Form In {New FormBPartida2, New FormBPartidasMantenedor}
                VELTEVIK_AccionActual = "Buscar" : VELTEVIK_LlaveActual = ""
                Using b
                    b.Show()
                    Dim partidas = CType(b.Controls.Find("DGVBuscar", True)(0), DataGridView), versiones = CType(b.Controls.Find("DGVBuscar1", True)(0), DataGridView)
                    Dim lineas = Function() String.Join(",", Textos(CType(b.Controls.Find("DGVRecursos", True)(0), DataGridView), "IdRec")) & "/" & String.Join(",", Textos(CType(b.Controls.Find("DGVPartidas", True)(0), DataGridView), "CodigoPU"))
                    Dim vistos As New List(Of String) From {lineas()}
                    DobleClic(partidas, "Partida", "P9901")
                    For Each idppto In {"0", "9901"}
                        DobleClic(versiones, "IdPpto", idppto)
                        vistos.Add(lineas())
                    Next
                    Assert.Equal({"/", "R9900/S9900", "R9901/S9901"}, vistos)
                End Using
            Next
        End Using
    End Sub

    ' Mantenedor Partidas > Eliminar of an item's budget-0 version deletes that row alone; the
    ' item's other versions stay and it is still listed.
    <Fact>
    Public Sub Partidas_EliminarLaVersionMaestraDejaLasOtras()
        Iniciar()
        Ejecuta("INSERT INTO mpartidas (Cliente, Empresa, IdPpto, Partida, Nombre) VALUES (@c, @e, 0, 'P9911', 'Muro 99'), (@c, @e, 9911, 'P9911', 'Muro 99'), (@c, @e, 9912, 'P9911', 'Muro 99')")
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Buscar" : VELTEVIK_LlaveActual = ""
            Using b As New FormBPartidasMantenedor
                b.Show()
                DobleClic(b.DGVBuscar, "Partida", "P9911")
                b.DGVBuscar1.CurrentCell = Filas(b.DGVBuscar1).First(Function(r) Convert.ToString(r.Cells("IdPpto").Value) = "0").Cells("IdPpto")
                b.Button1.PerformClick()
                b.ButtonBuscar.PerformClick()
                Assert.Contains("P9911", Textos(b.DGVBuscar, "Partida"))
                DobleClic(b.DGVBuscar, "Partida", "P9911")
                Assert.Equal({"9911", "9912"}, Textos(b.DGVBuscar1, "IdPpto"))
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Presupuesto > Presupuestos: a budget saved is listed (the list passes the session's user, which
    ' names no column of a budget, and a range of dates).
    <Fact>
    Public Sub Presupuesto_SeListaAlGrabarlo()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = ""
            Using f As New FormEPresupuesto
                f.Show()
                f.TxtNombrePpto.Text = "Presupuesto 35 listado"
                f.ButtonGrabar.PerformClick()
            End Using
            VELTEVIK_AccionActual = "Buscar"
            Using b As New FormBPresupuesto
                b.Show()
                Assert.Contains("Presupuesto 35 listado", Textos(b.DGVBuscar, "NombrePpto"))
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' A document's line and a code table's record saved again update their own row: an order line
    ' edited (its request and quote lines are 0) stays one line; a resource's second packing unit
    ' leaves the first as it was.
    <Fact>
    Public Sub LineaYUnidad_ReGrabadasActualizanSuFila()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_LlaveActual2 = 935001
            For Each notas In {"Primera", "Segunda"}
                VELTEVIK_LlaveActual = If(notas = "Primera", 0, Ejecuta("SELECT IdODetalle FROM compocdetalle WHERE IdOCabeza = 935001"))
                Using f As New FormECompraOCEdit
                    f.Show()
                    f.TxtIdRec.Text = "REC-L35" : f.TxtCantidad.Text = "2" : f.TxtPrecio.Text = "10" : f.TxtNotas.Text = notas
                    f.ButtonGrabar.PerformClick()
                End Using
            Next
            Assert.Equal(1, Ejecuta("SELECT count(*) FROM compocdetalle WHERE IdOCabeza = 935001"))
            Assert.Equal("Segunda", Ejecuta("SELECT Notas FROM compocdetalle WHERE IdOCabeza = 935001"))

            VELTEVIK_LlaveActual2 = "REC-U35" : VELTEVIK_LlaveActual3 = "UN" : VELTEVIK_LlaveActual4 = "Cemento"
            For Each unidad In {New String() {"CAJA", "10"}, New String() {"PALLET", "100"}}
                VELTEVIK_LlaveActual = ""
                Using f As New FormERecUnidades
                    f.Show()
                    f.TxtUniEmbalaje.Text = unidad(0) : f.TxtFactor.Text = unidad(1)
                    f.ButtonGrabar.PerformClick()
                End Using
            Next
            VELTEVIK_LlaveActual = "CAJA"
            Using f As New FormERecUnidades
                f.Show()
                Assert.Equal(10D, CDec(f.TxtFactor.Text))
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Boletas de Garantía: the search's number, RUT and name boxes (@boleta, @rut, @razonsocial) select by
    ' the slip's own columns, the name by a part of it; a beneficiary's RUT left brings its name. The list
    ' takes the slips issued within its dates, and one opened from it (by its id) shows its own fields.
    <Fact>
    Public Sub BoletasDeGarantia_BuscaPorNumeroRutYNombre()
        Iniciar()
        Using d As New Dialogos
            For Each b In {New String() {"BG-301", "11111111-1", "Constructora Norte"}, New String() {"BG-302", "77000000-9", ""}}
                VELTEVIK_LlaveActual = 0
                Using f As New FormEBoletaGarantia
                    f.Show()
                    f.txtMonto.Text = "1000" : f.TxtUF.Text = "0" : f.txtFolioServiu.Text = "1"
                    f.txtNBoleta.Text = b(0) : f.txtRutBeneficiario.Text = b(1) : f.txtRazonSocialBeneficiario.Text = b(2)
                    ' The seeded supplier's RUT, left: the screen looks its name up.
                    If b(2) = "" Then GetType(Control).GetMethod("OnLeave", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f.txtRutBeneficiario, {EventArgs.Empty})
                    f.ButtonGrabar.PerformClick()
                End Using
            Next
            Using l As New FormBBoletaGarantia
                l.Show()
                l.TxtNBoleta.Text = "BG-301"
                l.ButtonBuscar.PerformClick()
                Assert.Equal({"Constructora Norte"}, Textos(l.DGVBuscar, "RazonSocialBeneficiario"))
                l.TxtNBoleta.Text = "" : l.txtRut.Text = "77000000-9"
                l.ButtonBuscar.PerformClick()
                Assert.Equal({"BG-302"}, Textos(l.DGVBuscar, "N_Boleta"))
                Assert.Equal({"Proveedor Demo"}, Textos(l.DGVBuscar, "RazonSocialBeneficiario"))
                l.txtRut.Text = "" : l.txtRazonSocial.Text = "norte"
                l.ButtonBuscar.PerformClick()
                Assert.Equal({"BG-301"}, Textos(l.DGVBuscar, "N_Boleta"))
            End Using
            Assert.Equal({"MessageBoxForm: Grabado Exitosamente", "MessageBoxForm: Grabado Exitosamente"}, d.Vistos)
            Using l As New FormBBoletaGarantia
                l.Show()
                l.TxtNBoleta.Text = "BG-302"
                l.dtpfechaemisiondesde.Value = Today.AddDays(1)
                l.ButtonBuscar.PerformClick()
                Assert.Empty(Filas(l.DGVBuscar))
                l.dtpfechaemisiondesde.Value = Today
                l.ButtonBuscar.PerformClick()
                l.DGVBuscar.CurrentCell = Filas(l.DGVBuscar).Single().Cells("N_Boleta")
                Dim abierta As String = Nothing
                d.AlVer = Sub(f) If TypeOf f Is FormEBoletaGarantia Then abierta = CType(f, FormEBoletaGarantia).txtNBoleta.Text
                l.ButtonEditar.PerformClick()
                Assert.Equal("BG-302", abierta)
            End Using
        End Using
    End Sub

    ' Novedades: the news listed are those of the version asked (@n), not every version's.
    <Fact>
    Public Sub Novedades_SoloLasDeLaVersion()
        Iniciar()
        Using c As New SqlClient.SqlConnection(VELTEVIK_ConexionSOPORTE)
            c.Open()
            For Each v In {"7.1.0", "7.2.0"}
                Dim cmd As New SqlClient.SqlCommand("INSERT INTO AANovedades (Menu, Descripcion, Version, Tipo) VALUES ('Compras', @Descripcion, @Version, 'Mejora')", c)
                cmd.Parameters.AddWithValue("@Descripcion", "Novedad " & v)
                cmd.Parameters.AddWithValue("@Version", v)
                cmd.ExecuteNonQuery()
            Next
        End Using
        Using d As New Dialogos
            Using f As New FormAdminENovedades With {.version = "7.2.0"}
                f.Show()
                Assert.Equal({"Novedad 7.2.0"}, Textos(f.DGVRecursos, "Descripcion"))
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Screens that write their record's id into the exec of its Editar open that record, the second of two saved from them:
    ' a Balance Personalizado's header (FormEContEResulCabeza), a work's Leyes Sociales row (FormEObrasLlssEdit) and a
    ' budget advance (FormEAvancePpto).
    <Fact>
    Public Sub Editar_ConSuIdEnLaLlamada_AbreSuRegistro()
        Iniciar()
        Dim vistos As New List(Of String)
        Using d As New Dialogos
            For Each n In {"691", "692"}
                VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = 0
                Using f As New FormEContEResulCabeza
                    f.Show()
                    f.TxtNombre.Text = "Balance " & n
                    f.ButtonGrabar.PerformClick()
                End Using
                VELTEVIK_LlaveActual = VELTEVIK_Obra
                Using f As New FormEObrasLlssEdit
                    f.Show()
                    f.TxtCodigoArea.Text = "L" & n : f.TxtPartida.Text = "P" & n : f.TxtIdRec.Text = "R" & n
                    f.ButtonGrabar.PerformClick()
                End Using
            Next
            Dim avances As New List(Of String)
            For Each n In {"691", "692"}
                VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = VELTEVIK_Obra
                Using f As New FormEAvancePpto
                    f.Show()
                    f.TxtDescripcion.Text = "Avance " & n
                    f.ButtonGrabar.PerformClick()
                    avances.Add(f.TxtIdAvance.Text)
                End Using
            Next
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = Ejecuta("SELECT IdERCabeza FROM ContEResultadoCabeza WHERE Nombre = 'Balance 692'")
            Using f As New FormEContEResulCabeza
                f.Show()
                vistos.Add(f.TxtNombre.Text)
            End Using
            VELTEVIK_LlaveActual = VELTEVIK_Obra
            VELTEVIK_LlaveActual2 = Ejecuta("SELECT IdObraLlss FROM MObrasLlss WHERE CodigoArea = 'L692'")
            Using f As New FormEObrasLlssEdit
                f.Show()
                vistos.Add(f.TxtCodigoArea.Text)
            End Using
            VELTEVIK_LlaveActual = avances(1) : VELTEVIK_LlaveActual2 = VELTEVIK_Obra
            Using f As New FormEAvancePpto
                f.Show()
                vistos.Add(f.TxtDescripcion.Text)
            End Using
        End Using
        Assert.Equal({"Balance 692", "L692", "Avance 692"}, vistos.ToArray())
    End Sub

    ' A quote's units (FormVIProductosEEdit, FormVICotizacionE): each line is saved for its module and
    ' document, a new line opens empty, the save shows no "already in another Admin" notice, the quote
    ' lists its own lines alone, and a line deleted there (by its key, @IdClave) is gone.
    <Fact>
    Public Sub LineasDeCotizacion_SoloLasDelDocumento()
        Iniciar()
        Using d As New Dialogos
            For Each l In {New Object() {"Cotizacion", 51, "Depto 101"}, New Object() {"Admin", 51, "Depto 102"}, New Object() {"Cotizacion", 52, "Depto 103"}}
                VELTEVIK_AccionActual = "Nuevo"
                VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = l(1) : VELTEVIK_LlaveActual3 = l(0)
                Using f As New FormVIProductosEEdit
                    f.Show()
                    Assert.Equal("", f.TxtNombreProd.Text)
                    f.TxtCodProd.Text = "U" & l(1) : f.TxtNombreProd.Text = l(2)
                    f.TxtPrecio.Text = "1000" : f.txtDesc.Text = "0" : f.txtTotal.Text = "1000"
                    f.ButtonGrabar.PerformClick()
                End Using
            Next
            ' The quote reads the seller's mail on opening, which the seeded ADMIN lacks.
            Using c As New SqlClient.SqlConnection(VELTEVIK_Coneccion)
                c.Open()
                Dim cmd As New SqlClient.SqlCommand("UPDATE admin_usuarios SET Email = 'jefe.obra@demo.cl' WHERE Cliente = @Cliente AND Usuario = 'ADMIN'", c)
                cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
                cmd.ExecuteNonQuery()
            End Using
            VELTEVIK_AccionActual = "Editar" : VELTEVIK_LlaveActual = 51 : VELTEVIK_LlaveActual2 = "Cotizacion"
            Using c As New FormVICotizacionE
                c.Show()
                Assert.Equal({"Depto 101"}, Textos(c.DGVProductos, "NombreProd"))
                Dim fila As DataGridViewRow = Filas(c.DGVProductos)(0)
                c.DGVProductos.CurrentCell = fila.Cells("NombreProd")
                fila.Cells("NombreProd").Selected = True
                c.ButtonProdBorrar.PerformClick()
                Assert.Empty(Filas(c.DGVProductos))
            End Using
            Assert.Equal({"MessageBoxForm: ¿ Esta seguro de Eliminar ?"}, d.Vistos)
        End Using
    End Sub

    ' A quote line's unit picker (FormVIProductosProyectoB) lists the units a project saved
    ' (FormVIProyectoE) for the session's project (@Proyecto, its code), none yet reserved, promised or
    ' deeded ('No', never set on a unit).
    <Fact>
    Public Sub UnidadesDelProyecto_SeOfrecenAlCotizar()
        Iniciar()
        Dim proyecto As String = VELTEVIK_Proyecto
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = "Proyecto"
            Using f As New FormVIProyectoE
                f.Show()
                f.TxtCodProyecto.Text = "PRY61" : f.TxtNombreProyecto.Text = "Edificio Los Robles"
                f.ButtonGrabar.PerformClick()
                f.Cod_ProyGrilla.Text = "D601" : f.TxtNombre.Text = "Depto 601"
                f.Grabar_Producto.PerformClick()
            End Using
            Try
                VELTEVIK_Proyecto = "PRY61"
                VELTEVIK_AccionActual = "Seleccionar" : VELTEVIK_LlaveActual3 = "No"
                Using b As New FormVIProductosProyectoB
                    b.Show()
                    Assert.Equal({"Depto 601"}, Textos(b.DGVBuscar, "NombreProd"))
                End Using
            Finally
                VELTEVIK_Proyecto = proyecto
            End Try
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Movimientos del Personal: a movement is listed under its ficha's result centre, the list's @Obra
    ' (the session's, in a box the user can't change), and in its ficha's period, the list's Año and Mes: one of
    ' the ficha of the month before is not.
    <Fact>
    Public Sub MovimientoDelPersonal_SeListaEnElCentroDeSuFicha()
        Iniciar()
        Dim antes As Date = VELTEVIK_Fecha.AddMonths(-1)
        Using c As New SqlClient.SqlConnection(VELTEVIK_Coneccion)
            c.Open()
            Dim cmd As New SqlClient.SqlCommand("INSERT INTO RemFicha (Cliente, Empresa, Ano, Mes, IdFicha, Rut, Apellido1, Nombres, CResultado) VALUES (@Cliente, @Empresa, @Ano, @Mes, 9171, '17171717-1', 'Fuentes', 'Rosa', 'CRM71'), (@Cliente, @Empresa, @Ano2, @Mes2, 9172, '17171717-1', 'Fuentes', 'Rosa', 'CRM71')", c)
            cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            For Each p In {New Object() {"@Ano", Year(VELTEVIK_Fecha)}, New Object() {"@Mes", Month(VELTEVIK_Fecha)}, New Object() {"@Ano2", antes.Year}, New Object() {"@Mes2", antes.Month}}
                cmd.Parameters.AddWithValue(CStr(p(0)), p(1))
            Next
            cmd.ExecuteNonQuery()
        End Using
        Using d As New Dialogos
            For Each m In {New With {.Ficha = 9171, .Texto = "Licencia"}, New With {.Ficha = 9172, .Texto = "Permiso"}}
                VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = m.Ficha
                Using f As New FormERemMovPersonal
                    f.Show()
                    f.TxtIdMov.Text = "LIC" : f.TxtDescripcionMov.Text = m.Texto : f.txtApellido1.Text = "Fuentes"
                    f.ButtonGrabar.PerformClick()
                End Using
            Next
            Dim centro As String = VELTEVIK_CResultado
            Try
                VELTEVIK_CResultado = "CRM71" : VELTEVIK_AccionActual = "Buscar"
                Using b As New FormBRemMovPersonal
                    b.Show()
                    b.ButtonBuscar.PerformClick()
                    Assert.Equal({"Licencia"}, Textos(b.DGVBuscar, "DescripcionMov"))
                End Using
            Finally
                VELTEVIK_CResultado = centro
            End Try
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Constantes del Mes lists the month's variables as Variables saves them (its RemVaraiable is
    ' RemVaraibles misspelt); a Valor typed in the first's cell and Enter is saved once and listed, the screen going on.
    <Fact>
    Public Sub ConstantesDelMes_SonLasVariablesDelMes()
        Iniciar()
        Using c As New SqlClient.SqlConnection(VELTEVIK_Coneccion)
            c.Open()
            For Each codigo In {"K901", "K902"}
                Dim cmd As New SqlClient.SqlCommand("TORVEREX_RemVaraibles_Grabar", c) With {.CommandType = CommandType.StoredProcedure}
                For Each p In {New Object() {"@Cliente", VELTEVIK_Cliente}, New Object() {"@Empresa", VELTEVIK_Empresa}, New Object() {"@Ano", 2031}, New Object() {"@Mes", 4},
                               New Object() {"@IdVariable", 0}, New Object() {"@CodVar", codigo}, New Object() {"@Nombre", "Tope colación"}, New Object() {"@Valor", 5000}}
                    cmd.Parameters.AddWithValue(CStr(p(0)), p(1))
                Next
                cmd.ExecuteNonQuery()
            Next
        End Using
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Buscar" : VELTEVIK_LlaveActual2 = 2031 : VELTEVIK_LlaveActual3 = 4
            Using k As New FormERemValorConstantes
                k.Show()
                Assert.Equal({"K901", "K902"}, Textos(k.DGVBuscar, "CodVar"))
                ' Tab from the code's cell, open for editing on entry, to Valor; 7000 typed there and Enter, each key as the
                ' cell's box receives it.
                While k.DGVBuscar.CurrentCell.OwningColumn.Name <> "Valor"
                    Tecla(k.DGVBuscar, Keys.Tab)
                End While
                k.DGVBuscar.EditingControl.Text = "7000"
                Tecla(k.DGVBuscar, Keys.Enter)
                Assert.Equal({7000D, 7000D}, {CDec(Ejecuta("SELECT Valor FROM RemVaraibles WHERE CodVar = 'K901'")), CDec(Filas(k.DGVBuscar)(0).Cells("Valor").Value)})
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Configuraciones > Finiquito opens the settlement's template saved in Configuración de Contratos
    ' (remcontratouso is RemConfigContratos).
    <Fact>
    Public Sub Finiquito_AbreLaPlantillaGuardada()
        Iniciar()
        Using d As New Dialogos
            Dim guardado As String = Nothing, abierto As String = Nothing
            VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = "FiniquitoDesdeSistema" : VELTEVIK_LlaveActual2 = 0
            Using f As New FormERemConfigContratos
                f.Show()
                f.ButtonGrabar.PerformClick()
                guardado = f.TxtId.Text
            End Using
            d.AlVer = Sub(v) If TypeOf v Is FormERemConfigContratos Then abierto = CType(v, FormERemConfigContratos).TxtId.Text
            Dim m As New FormMenuPpal
            m.Show()
            m.FiniquitoToolStripMenuItem.PerformClick()
            m.Dispose()
            Assert.NotEqual("0", guardado)
            Assert.Equal(guardado, abierto)
        End Using
    End Sub

    ' Ingreso Preficha: a preficha is saved with year and month 0 and listed whatever period the list
    ' shows.
    <Fact>
    Public Sub Preficha_SeLista()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0
            Using f As New FormERemPreFicha
                f.Show()
                f.TxtRut.Text = "18181818-1" : f.TxtNficha.Text = "818" : f.TxtApellido1.Text = "Morales" : f.TxtNombres.Text = "Pedro"
                f.ButtonGrabar.PerformClick()
            End Using
            VELTEVIK_AccionActual = "Buscar" : VELTEVIK_LlaveActual = "Bloquea_Mes" : VELTEVIK_LlaveActual3 = "18181818-1" : VELTEVIK_LlaveActual4 = ""
            Using b As New FormBRemPreFicha
                b.Show()
                Assert.Equal({"Morales"}, Textos(b.DGVBuscar, "Apellido1"))
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Remuneraciones > Informes (grids without user control) lists every grid of its use, a new one too;
    ' the last argument, 0, is not the user's grids.
    <Fact>
    Public Sub GrillasDeInformes_ListaLasNuevas()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0
            VELTEVIK_LlaveActual4 = "ConfiguraInformes" : VELTEVIK_LlaveActual5 = "SinControUsuarios" : VELTEVIK_LlaveActual6 = "UsoEnInfor"
            Using f As New FormERemGrillasEdit
                f.Show()
                f.TxtNombre.Text = "Libro de remuneraciones"
                f.ButtonGrabar.PerformClick()
            End Using
            VELTEVIK_AccionActual = "Editar"
            Using b As New FormBRemGrillas
                b.Show()
                Assert.Contains("Libro de remuneraciones", Textos(b.DGVBuscar, "Nombre"))
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Presupuesto > Área: a code is checked within its own budget, which the check gets by position: A1
    ' is taken on a second budget, not twice on one.
    <Fact>
    Public Sub CodigoDeArea_SeRevisaEnSuPresupuesto()
        Iniciar()
        Using d As New Dialogos
            For Each ppto In {9301, 9302, 9301}
                VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = ppto
                Using f As New FormEPresupuestoAreaEdit
                    f.Show()
                    f.TxtCodigoArea.Text = "A1" : f.TxtNombreArea.Text = "Obra gruesa"
                    f.ButtonGrabar.PerformClick()
                End Using
            Next
            Assert.Equal({"MessageBoxForm: Codigo de Area No valido. No debe ser subcadena de otro codigo."}, d.Vistos)
        End Using
    End Sub

    ' The follow-up agendas (Venta Inmob. and Ventas) list each activity saved, by its state, dates and
    ' responsible (picked by the user's name) and the follow-up's contact and project.
    <Fact>
    Public Sub AgendasDeSeguimiento_ListanLasActividades()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = 0
            Using f As New FormVISeguimientoE
                f.Show()
                f.TxtCodProy.Text = "PRY81" : f.TxtNombre.Text = "Carolina Díaz" : f.TxtActividad.Text = "Visita al piloto"
                f.ButtonGrabarAct.PerformClick()
            End Using
            Using f As New FormVentaSeguimientoE
                f.Show()
                f.TxtNombre.Text = "Ferretería Central" : f.TxtContacto.Text = "Luis Rojas" : f.TxtActividad.Text = "Enviar cotización"
                f.ButtonGrabarAct.PerformClick()
            End Using
            VELTEVIK_AccionActual = "Buscar"
            Using a As New FormVISeguimientoBAct
                a.Show()
                a.ComboProyecto.Text = "PRY81" : a.ComboResponsable.SelectedValue = "Administrador"
                a.ButtonBuscar.PerformClick()
                Assert.Equal({"Visita al piloto"}, Textos(a.DGVBuscar, "Actividad"))
            End Using
            Using a As New FormVentaSeguimientoBAct
                a.Show()
                a.ComboResponsable.Text = "Administrador" : a.TxtContacto.Text = "luis"
                a.ButtonBuscar.PerformClick()
                Assert.Equal({"Enviar cotización"}, Textos(a.DGVBuscar, "Actividad"))
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Tipos de Documento: a type saved twice is one row, found by its name.
    <Fact>
    Public Sub TipoDocumento_SeGuardaUnaVezYSeBusca()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Buscar"
            VELTEVIK_LlaveActual = 1
            Using f As New FormBTipoDocCont
                f.Show()
                f.TxtTipoDoc.Text = "Boleta Honorarios F"
                f.ButtonGrabar.PerformClick()
                f.ButtonGrabar.PerformClick()
                f.TxtTipoDocB.Text = "Boleta Honorarios F"
                f.ButtonBuscar.PerformClick()
                Assert.Equal(New String() {"Boleta Honorarios F"}, Textos(f.DGVGlosa, "TipoDoc").ToArray())
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Parametros Anuales with no accounts set shows no account names: an Editar by an empty account
    ' code finds no account.
    <Fact>
    Public Sub ParametrosAnuales_SinCuentasNoMuestraNombres()
        Iniciar()
        Using d As New Dialogos
            Using f As New FormEParametrosCont
                f.Show()
                Assert.Equal("", f.TxTCuentaClientes.Text)
                Assert.Equal("", f.TxtNombreCuenta1.Text)
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

End Class
