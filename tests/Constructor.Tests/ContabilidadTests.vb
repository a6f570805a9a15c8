Imports System.Reflection
Imports Constructor

' The accounting reports worked out from the voucher lines (balance, ledger, account analysis, custom
' statements) and the approvals of the documents that wait for them (advances, book documents), on
' vouchers and documents made through the program's screens and routines. The seed's 2026 accounts
' 1101001 (asset) and 2101001 (liability) take the vouchers; other tests post to them too, so each test
' compares what its own voucher adds. The book imports send each document of their file; Limitación de Tipo
' Movimiento stores the boxes ticked. Also Vouchers' Eliminar and Cuadratura, a closed month, favourite accounts, a
' book's import and the detractions' constancias. Activo Fijo's filters, a custom balance's Editar and Eliminar and
' Parametros de Contabilizacion's document types; Activo Fijo's year, month and account lists; each book's types. Cuentas
' Conciliables and Balances Personalizados list the session year's.
Public Class ContabilidadTests

    ' Balance General and Libro Mayor: a voucher's Debe and Haber reach its accounts' balance rows, as
    ' Deudor/Activo and Acreedor/Pasivo, and the ledger of the account lists its line.
    <Fact>
    Public Sub Balance_YLibroMayor_SumanLasLineasDelVoucher()
        Iniciar()
        Using d As New Dialogos
            Dim antes = Balance()
            Dim id As String = Voucher(d, "1101001", "2101001", 700, "", 0)
            Dim despues = Balance()
            Assert.Equal(700D, despues("1101001")("Debe") - antes("1101001")("Debe"))
            Assert.Equal(700D, despues("2101001")("Haber") - antes("2101001")("Haber"))
            Assert.Equal(despues("1101001")("Deudor"), despues("1101001")("Activo"))
            Assert.Equal(despues("2101001")("Acreedor"), despues("2101001")("Pasivo"))

            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = Year(VELTEVIK_Fecha)
            VELTEVIK_LlaveActual2 = 1
            VELTEVIK_LlaveActual3 = Month(VELTEVIK_Fecha)
            VELTEVIK_LlaveActual4 = "1101001"
            VELTEVIK_LlaveActual5 = ""
            Using m As New FormInfContLMayorP
                m.Show()
                Dim linea = Filas(m.DGVBuscar).Single(Function(r) CStr(r.Cells("IdMovto").Value) = id)
                Assert.Equal(700.0, CDbl(linea.Cells("Debe").Value))
                Assert.All(Filas(m.DGVBuscar), Sub(r) Assert.Equal("1101001", CStr(r.Cells("Cuenta").Value)))
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Vouchers Masivos: the account's documents that still owe, each with its balance; a paid one is
    ' left out, and one paid from the screen's own new voucher too.
    <Fact>
    Public Sub VouchersMasivos_ListaLosDocumentosPendientes()
        Iniciar()
        Using d As New Dialogos
            Voucher(d, "1101001", "2101001", 900, "FAC", 7001)
            Voucher(d, "1101001", "2101001", 400, "FAC", 7002)
            Voucher(d, "2101001", "1101001", 900, "FAC", 7001)
            VELTEVIK_LlaveActual = 0
            Using p As New FormEContPagoM
                p.Show()
                p.TxtCuenta.Text = "2101001"
                p.ComboTipo.Text = "Solo pendientes"
                p.ButtonBuscar.PerformClick()
                Dim docs = Filas(p.DGVBuscar).Where(Function(r) CStr(r.Cells("TipoDoc1").Value) = "FAC" AndAlso CLng(r.Cells("NroDoc1").Value) > 7000).ToList()
                Assert.Equal({7002L}, docs.Select(Function(r) CLng(r.Cells("NroDoc1").Value)).ToArray())
                Assert.Equal(400.0, CDbl(docs(0).Cells("Haber1").Value))

                ' Paid through it: a new voucher (its own header, not the last one read), the document
                ' marked and inserted; it no longer owes.
                p.ButtonNuevo.PerformClick()
                p.TxtGlosa.Text = "Pago masivo"
                p.ButtonGrabar.PerformClick()
                docs(0).Cells("Sel").Value = True
                p.ButtonInseSel.PerformClick()
                Assert.Equal("Pago masivo", p.TxtGlosa.Text)
                p.ButtonBuscar.PerformClick()
                Assert.DoesNotContain(Filas(p.DGVBuscar), Function(r) CStr(r.Cells("TipoDoc1").Value) = "FAC" AndAlso CLng(r.Cells("NroDoc1").Value) = 7002)
                Assert.Empty(d.Vistos)

                ' The payment's Haber line (from the cash account), so the period stays balanced.
                d.AlVer = Sub(w)
                              Dim l = TryCast(w, FormEContMovEdit)
                              If l Is Nothing Then Return
                              l.TxtCuenta.Text = "1101001"
                              l.TxtHaber.Text = 400
                              l.ButtonGrabar.PerformClick()
                          End Sub
                p.ButtonRecNueva.PerformClick()
                d.AlVer = Nothing
            End Using
        End Using
    End Sub

    ' Vouchers Masivos: each line deleted from a voucher opened there is written to its notes, not only the
    ' first one.
    <Fact>
    Public Sub VouchersMasivos_CadaLineaEliminadaQuedaEnLasNotas()
        Iniciar()
        Dim acciones As New List(Of String)
        Using d As New Dialogos
            Dim id As String = Voucher(d, "1101001", "2101001", 300, "", 0)
            ' "¿ Esta seguro de Eliminar ?": Yes; Notas lists the voucher's notes.
            d.AlVer = Sub(w)
                          w.DialogResult = DialogResult.Yes
                          If TypeOf w Is FormEAuditoria Then acciones.AddRange(Filas(CType(w, FormEAuditoria).DGVRecursos).Select(Function(r) CStr(r.Cells("Accion").Value)))
                      End Sub
            VELTEVIK_LlaveActual = id
            Using p As New FormEContPagoM
                p.Show()
                p.ButtonEditar.PerformClick()
                For Each i In {1, 2}
                    p.DGVCuentas.CurrentCell = Filas(p.DGVCuentas)(0).Cells("Cuenta")
                    p.ButtonRecBorrar.PerformClick()
                Next
                Assert.Empty(Filas(p.DGVCuentas))
                p.ButtonNotas.PerformClick()
            End Using
        End Using
        Assert.Equal(2, acciones.Where(Function(a) a = "Modif.Cta.").Count())
    End Sub

    ' Vouchers Masivos 2: a header dated in January of the next year is saved in that year's January, not in
    ' January of the session's year.
    <Fact>
    Public Sub VouchersMasivos2_FechaDeOtroAnoGrabaSuPeriodo()
        Iniciar()
        Dim fecha As New Date(Year(VELTEVIK_Fecha) + 1, 1, 15)
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Buscar"
            VELTEVIK_LlaveActual = 0
            Using f As New FormEContPagoM4
                f.Show()
                f.ButtonNuevo.PerformClick()
                f.ComboTipoMovto.Text = aTipoMovto(0)
                f.TxtGlosa.Text = "Pago de enero"
                f.DTPFecha.Value = fecha
                f.ButtonGrabar.PerformClick()
                Using c As New SqlClient.SqlConnection(VELTEVIK_Coneccion)
                    c.Open()
                    Dim cmd As New SqlClient.SqlCommand("SELECT Ano, Mes FROM contmovtocabeza WHERE IdMovto = @Id", c)
                    cmd.Parameters.AddWithValue("@Id", Val(f.TxtIdMovto.Text))
                    Using r = cmd.ExecuteReader()
                        Assert.True(r.Read())
                        Assert.Equal({fecha.Year, 1}, {CInt(r("Ano")), CInt(r("Mes"))})
                    End Using
                    cmd.CommandText = "DELETE FROM contmovtocabeza WHERE IdMovto = @Id"
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        End Using
    End Sub

    ' Balances Personalizados: lines saved with their layout are listed in order, a line moved up
    ' passes the one before, and the report sums each line's account as the balance does; a Total line
    ' adds the account lines above it.
    <Fact>
    Public Sub BalancePersonalizado_ListaSusLineasYSumaSusCuentas()
        Iniciar()
        Using d As New Dialogos
            Voucher(d, "1101001", "2101001", 250, "", 0)
            Const Layout As Integer = 9501
            For Each l In {New With {.Tipo = "Cuenta", .Cuenta = "2101001", .Titulo = ""}, New With {.Tipo = "Cuenta", .Cuenta = "1101001", .Titulo = ""},
                           New With {.Tipo = "Total", .Cuenta = "", .Titulo = "Total"}}
                VELTEVIK_AccionActual = "Nuevo"
                VELTEVIK_LlaveActual = 0
                VELTEVIK_LlaveActual2 = Layout
                VELTEVIK_LlaveActual3 = 0
                Using e As New FormEContEResultado
                    e.Show()
                    e.ComboTipoLinea.Text = l.Tipo
                    If l.Cuenta <> "" Then
                        e.TxtCuentaContable.Text = l.Cuenta
                        GetType(Control).GetMethod("OnLostFocus", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(e.TxtCuentaContable, {EventArgs.Empty})
                    Else
                        e.TxtDescripcion.Text = l.Titulo
                    End If
                    e.ButtonGrabar.PerformClick()
                End Using
            Next
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = Layout
            VELTEVIK_LlaveActual2 = "Balance de prueba"
            Using b As New FormBContEResultado
                b.Show()
                Assert.Equal({"2101001", "1101001", ""}, Filas(b.DGVBuscar).Select(Function(r) CStr(r.Cells("CuentaContable").Value & "")).ToArray())
                b.DGVBuscar.CurrentCell = Filas(b.DGVBuscar)(1).Cells("CuentaContable")
                b.ButtonUp.PerformClick()
                Assert.Equal({"1101001", "2101001", ""}, Filas(b.DGVBuscar).Select(Function(r) CStr(r.Cells("CuentaContable").Value & "")).ToArray())
            End Using
            Dim saldos = Balance()
            Using g As New FormGContEResultado
                g.Show()
                g.TxtIdERCabeza.Text = Layout
                g.ButtonBuscar.PerformClick()
                Dim r = Filas(g.DGVBuscar)
                Assert.Equal(saldos("1101001")("Debe") - saldos("1101001")("Haber"), CDec(r(0).Cells("Acumulado").Value))
                Assert.Equal(saldos("2101001")("Debe") - saldos("2101001")("Haber"), CDec(r(1).Cells("Acumulado").Value))
                Assert.Equal(CDec(r(0).Cells("Acumulado").Value) + CDec(r(1).Cells("Acumulado").Value), CDec(r(2).Cells("Acumulado").Value))
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Aprobaciones: an advance sent for approval while the work has no approvers for advances waits for
    ' the work's master approver (mobras.Aprob1), who approves it and the notice is mailed; once the work
    ' names ADMIN its approver (as FormEObras' approvers screen saves them; its grid takes no typing under
    ' Mono), the next advance is his to approve.
    <Fact>
    Public Sub Anticipo_LoApruebanElMaestroYSuAprobador()
        Iniciar()
        ' Without approvers of the kind in the work (another test may have set them), ADMIN is its master alone.
        Ejecuta("delete from maprobaciones where Cliente = @c and Empresa = @e and Obra = @o and TipoDoc = 'Anticipo Prov.'")
        Ejecuta("insert into mnotificaaprobaciones (Cliente, Empresa, Obra, TipoDoc, Usuario1, Nombre1, EMail1) values (@c, @e, @o, 'Anticipo Prov.', 'ADMIN', 'Administrador', 'anticipos@demo.cl')")
        Ejecuta("insert into docanticipo (Cliente, Empresa, Obra, IdAnticipo, NroAnticipo, EstadoAprobado) values (@c, @e, @o, 9302, 9302, 'Por Aprobar')")
        Graba_Aprobadores(VELTEVIK_Obra, aTipoDocAprobadores(14), 9302, 1000)
        Dim carpeta As String = Environment.GetEnvironmentVariable("CARPETA_CORREO")
        Dim antes = IO.Directory.GetFiles(carpeta).Length
        Using d As New Dialogos
            ' The master approver confirms that he replaces the approvers.
            d.AlVer = Sub(f) f.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.DialogResult = DialogResult.Yes)?.PerformClick()
            Aprueba(9302, Function(a) a.ButtonAprobMaestro)
        End Using
        Assert.Equal("Aprobado", CStr(Ejecuta("select EstadoAprobado from docanticipo where IdAnticipo = 9302")))
        Dim aviso = IO.Directory.GetFiles(carpeta).OrderBy(Function(f) f).Skip(antes).Select(Function(f) IO.File.ReadAllText(f)).Single()
        Assert.Contains("anticipos@demo.cl", aviso)

        Ejecuta("exec TORVEREX_maprobaciones_grabar @Cliente = @c, @Empresa = @e, @Obra = @o, @Llave = 1, @TipoDoc = 'Anticipo Prov.', @Usuario1 = 'ADMIN'")
        Ejecuta("insert into docanticipo (Cliente, Empresa, Obra, IdAnticipo, NroAnticipo, EstadoAprobado) values (@c, @e, @o, 9301, 9301, 'Por Aprobar')")
        Graba_Aprobadores(VELTEVIK_Obra, aTipoDocAprobadores(14), 9301, 1000)
        Using d As New Dialogos
            Aprueba(9301, Function(a) a.ButtonAprobar)
            Assert.Empty(d.Vistos)
        End Using
        Assert.Equal("Aprobado", CStr(Ejecuta("select EstadoAprobado from docanticipo where IdAnticipo = 9301")))
        Assert.Equal("ADMIN", CStr(Ejecuta("select Usuario1 from mestadosaprob where TipoDoc = 'Anticipo Prov.' and numero = 9301")))
    End Sub

    ' Aprobación de Libros Auxiliares: a book document of the month waits for the approver its approval
    ' row names (the company's approvers of book documents, which no screen offers: set as the approvers
    ' screen saves them), and leaves the list once he approves it.
    <Fact>
    Public Sub LibroAuxiliar_LoApruebaSuAprobador()
        Iniciar()
        Ejecuta("exec TORVEREX_maprobaciones_grabar @Cliente = @c, @Empresa = @e, @Obra = '', @Llave = 3, @TipoDoc = 'Libros Contables', @Usuario1 = 'ADMIN'")
        Ejecuta("insert into contlibrocabeza (Cliente, Empresa, IdLibroCabeza, TipoLibro, TipoDoc, NroDoc, Ano, Mes, EstadoAprobado) values (@c, @e, 9401, 'Compras', 'Fac.Elect.', 9401, " & Year(VELTEVIK_Fecha) & ", " & Month(VELTEVIK_Fecha) & ", 'Por Aprobar')")
        Graba_Aprobadores("", "Libro Cont.", 9401, 0)
        Using d As New Dialogos
            VELTEVIK_varnum1 = Year(VELTEVIK_Fecha)
            VELTEVIK_varnum2 = Month(VELTEVIK_Fecha)
            Using a As New FormAContDoc
                a.Show()
                Dim fila = Filas(a.DGVBuscar).Single(Function(r) CLng(r.Cells("IdLibroCabeza").Value) = 9401)
                Assert.Equal("ADMIN", CStr(fila.Cells("Usuario1").Value))
                a.DGVBuscar.CurrentCell = fila.Cells("IdLibroCabeza")
                a.ButtonAprobar.PerformClick()
                Assert.DoesNotContain(Filas(a.DGVBuscar), Function(r) CLng(r.Cells("IdLibroCabeza").Value) = 9401)
            End Using
            Assert.Empty(d.Vistos)
        End Using
        Assert.Equal("Aprobado", CStr(Ejecuta("select EstadoAprobado from contlibrocabeza where IdLibroCabeza = 9401")))
    End Sub

    ' Libros Auxiliares > Boletas de Venta: a receipt range saved from Nuevo, of the first type its screen offers,
    ' is listed as the list opens (its first type, the month) with its year, numbers and state Pendiente (its save
    ' rule's EstadoCont?=Pendiente, the value of a column left empty), and the list shows no column of that name.
    <Fact>
    Public Sub BoletasDeVenta_RangoGrabadoSeLista()
        Iniciar()
        Using d As New Dialogos
            Dim tipos As New List(Of String)
            d.AlVer = Sub(w)
                          Dim e = TryCast(w, FormEContDocLibroVentas)
                          If e Is Nothing Then Return
                          tipos.AddRange(e.TxtTipoDoc.Items.Cast(Of Object)().Select(Function(x) CStr(x)))
                          e.TxtTipoDoc.SelectedIndex = 0
                          e.TxtNroDesde.Text = "4401"
                          e.TxtNroHasta.Text = "4450"
                          e.TxtNeto.Text = "84034"
                          e.ButtonGrabar.PerformClick()
                      End Sub
            VELTEVIK_AccionActual = "Buscar"
            VELTEVIK_LlaveActual = "Ventas"
            Using b As New FormBContDocLibroVentas
                b.Show()
                b.ButtonNuevo.PerformClick()
                b.ButtonBuscar.PerformClick()
                Assert.Equal(b.ComboTipoDoc.Items.Cast(Of Object)().Select(Function(x) CStr(x)), tipos)
                Dim fila = Filas(b.DGVBuscar).Single(Function(r) CStr(r.Cells("NeroDesde").Value) = "4401")
                Assert.Equal({"4450", "Pendiente", CStr(Year(VELTEVIK_Fecha))}, {"NeroHasta", "Estado", "Año"}.Select(Function(c) CStr(fila.Cells(c).Value)))
                Assert.DoesNotContain(b.DGVBuscar.Columns.Cast(Of DataGridViewColumn)(), Function(c) c.DataPropertyName.EndsWith("?"))
            End Using
            Assert.DoesNotContain(d.Vistos, Function(v) v.StartsWith("MessageBoxForm"))
        End Using
    End Sub

    ' Informes: Impresion de Folios prints the company's legal name, and Documentos por Cobrar, with Parametros
    ' Anuales' clients account set, opens its server report (the client's Admin_Reportes) for that account.
    <Fact>
    Public Sub Informes_FoliosYDocumentosPorCobrar()
        Iniciar()
        Dim fecha As Date = VELTEVIK_Fecha
        Dim folios As String = "", cobrar As String = ""
        ' Parametros Anuales of a year of its own: the session's year keeps none (RegistrosTests).
        Ejecuta("INSERT INTO contparametros (Cliente, Empresa, Ano, CuentaClientes) VALUES (@c, @e, 2031, '1101001')")
        Using d As New Dialogos
            d.AlVer = Sub(w)
                          If TypeOf w Is Reporting Then cobrar = Textos(w)
                          Dim f = TryCast(w, FormInfContFolios)
                          If f Is Nothing Then Return
                          Using d2 As New Dialogos
                              d2.AlVer = Sub(v) folios = Textos(v)
                              f.ButtonImprimir.PerformClick()
                          End Using
                      End Sub
            Dim m As New FormMenuPpal
            Try
                m.Show()
                m.ImpresiónDeFoliosToolStripMenuItem.PerformClick()
                VELTEVIK_Fecha = New Date(2031, 3, 1)
                m.DocumentosCobrarToolStripMenuItem.PerformClick()
            Finally
                VELTEVIK_Fecha = fecha
                m.Dispose()
            End Try
        End Using
        ' The company's legal name as stored (Empresas may have changed the seed's).
        Dim razon As String = Convert.ToString(Ejecuta("select RazonSocial from mempresas where Cliente = @c and Empresa = @e"))
        Assert.NotEqual("", razon)
        Assert.Contains("@RazonSocial = " & razon, folios)
        Assert.Contains("Informe: /ReportesConstructor/" & VELTEVIK_Pais & "/Inf_DocumentosPorCobrar_Mirotor", cobrar)
        Assert.Contains("Cuenta = 1101001", cobrar)
    End Sub

    ' Libros Auxiliares > Compras: Centralizar makes the document's voucher, its line on its account and
    ' the Total against the year's parameter accounts (VAT credit, suppliers), which Ver Centralizacion
    ' opens; a second Centralizar is refused and makes none. The book's month (Centralizar of the list)
    ' posts the month's other pending document the same way.
    <Fact>
    Public Sub LibroAuxiliar_CentralizarHaceElVoucherDelDocumentoYDelMes()
        Iniciar()
        ' Without the company's approvers of book documents (another test sets them), a document is
        ' centralised without waiting for an approval.
        Ejecuta("delete from maprobaciones where Cliente = @c and Empresa = @e and TipoDoc = 'Libros Contables'")
        Using d As New Dialogos
            ParametrosAnuales()
            ' The year's parameters are this test's alone: Parámetros Anuales opens empty for the others.
            Try
                Dim uno As String = DocumentoDeCompra(d, 4401, 1000, 190)
                Dim otro As String = DocumentoDeCompra(d, 4402, 500, 95)
                Dim lineas As String() = Nothing, totales As String = Nothing
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = uno
                VELTEVIK_LlaveActual2 = "Compras"
                Using f As New FormEContDoc2
                    f.Show()
                    f.ButtonCentralizar.PerformClick()
                    Assert.Equal("Centralizado", f.TxtEstadoCont.Text)
                    d.AlVer = Sub(w)
                                  Dim v = TryCast(w, FormEContMov)
                                  If v Is Nothing Then Return
                                  lineas = Filas(v.DGVCuentas).Select(Function(r) CStr(r.Cells("Cuenta").Value & " " & CDbl(r.Cells("Debe").Value) & " " & CDbl(r.Cells("Haber").Value))).ToArray()
                                  totales = v.TxtTotalDebe.Text & " " & v.TxtTotalHaber.Text & " " & v.TxtTipoDigitacion.Text
                              End Sub
                    f.ButtonVerCentralizacion.PerformClick()
                    d.AlVer = Nothing
                    Assert.Equal({"5104401 1000 0", "1104401 190 0", "2104401 0 1190"}, lineas)
                    Assert.Equal("1.190,00 1.190,00 Automatica", totales)
                    d.Vistos.Clear()
                    f.ButtonCentralizar.PerformClick()
                    Assert.Contains("MessageBoxForm: Existe Centralizacion anterior. Debe eliminar primero.", d.Vistos)
                End Using
                Assert.Equal(1, CInt(Ejecuta("select count(*) from contmovtocabeza where IdLibroCabeza = " & uno)))

                VELTEVIK_AccionActual = "Buscar"
                VELTEVIK_LlaveActual = "Compras"
                Using b As New FormBContDoc
                    b.Show()
                    d.AlVer = Sub(w) w.Controls.OfType(Of Button)().FirstOrDefault(Function(x) x.DialogResult = DialogResult.Yes)?.PerformClick()
                    b.ButtonCentralizar.PerformClick()
                    d.AlVer = Nothing
                    Assert.Equal("Centralizado", CStr(Filas(b.DGVBuscar).Single(Function(r) CStr(r.Cells("IdLibroCabeza").Value) = otro).Cells("EstadoCont").Value))
                End Using
                Dim voucher As Object = Ejecuta("select IdMovto from contlibrocabeza where IdLibroCabeza = " & otro)
                Assert.Equal(95D, CDec(Ejecuta("select Debe from contmovtodetalle where Cuenta = '1104401' and IdMovto = " & voucher)))
                Assert.Equal(595D, CDec(Ejecuta("select Haber from contmovtodetalle where Cuenta = '2104401' and IdMovto = " & voucher)))
                Assert.Equal(1, CInt(Ejecuta("select count(*) from contmovtocabeza where IdLibroCabeza = " & uno)))
            Finally
                Ejecuta("delete from contparametros where Cliente = @c and Empresa = @e and Ano = " & Year(VELTEVIK_Fecha))
            End Try
        End Using
    End Sub

    ' Libros Auxiliares > Otras compras (a book name longer than ten characters): Centralizar of the list posts the
    ' month's pending document of that book.
    <Fact>
    Public Sub LibroAuxiliar_OtrasComprasCentralizaElMes()
        Iniciar()
        Ejecuta("delete from maprobaciones where Cliente = @c and Empresa = @e and TipoDoc = 'Libros Contables'")
        Using d As New Dialogos
            ParametrosAnuales()
            Try
                Dim id As String
                VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = "Otras compras"
                Using f As New FormEContDoc2
                    f.Show()
                    f.ComboTipoDoc.Text = "Otro Doc.Compra"
                    f.TxtNroDoc.Text = 4491
                    f.TxtIdPer.Text = "1"
                    f.TxtRut.Text = "77000000-9"
                    f.ButtonGrabar.PerformClick()
                    d.AlVer = Sub(w)
                                  Dim l = TryCast(w, FormEContDocEdit)
                                  If l Is Nothing Then Return
                                  l.ComboTipoTotal.Text = "Afecto"
                                  l.TxtCuentaContable.Text = "5104401"
                                  l.TxtValor.Text = 700
                                  l.ButtonGrabar.PerformClick()
                              End Sub
                    f.ButtonRecNueva.PerformClick()
                    d.AlVer = Nothing
                    id = f.TxtIdLibroCabeza.Text
                End Using
                VELTEVIK_AccionActual = "Buscar" : VELTEVIK_LlaveActual = "Otras compras"
                Using b As New FormBContDoc
                    b.Show()
                    d.AlVer = Sub(w) w.Controls.OfType(Of Button)().FirstOrDefault(Function(x) x.DialogResult = DialogResult.Yes)?.PerformClick()
                    b.ButtonCentralizar.PerformClick()
                    d.AlVer = Nothing
                    Assert.Equal("Centralizado", CStr(Filas(b.DGVBuscar).Single(Function(r) CStr(r.Cells("IdLibroCabeza").Value) = id).Cells("EstadoCont").Value))
                End Using
            Finally
                Ejecuta("delete from contparametros where Cliente = @c and Empresa = @e and Ano = " & Year(VELTEVIK_Fecha))
            End Try
        End Using
    End Sub

    ' Libros Auxiliares > Compras: Centralizar in a year without Parámetros Anuales is refused, and makes no voucher
    ' whose VAT and supplier lines would carry no account.
    <Fact>
    Public Sub LibroAuxiliar_SinParametrosAnualesNoCentraliza()
        Iniciar()
        Using d As New Dialogos
            Dim id As String = DocumentoDeCompra(d, 9201, 10000, 1900)
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = id
            VELTEVIK_LlaveActual2 = "Compras"
            Using f As New FormEContDoc2
                f.Show()
                f.ButtonCentralizar.PerformClick()
                Assert.Contains("MessageBoxForm: Debe especificar todas las Cuentas Contables. No se puede Centralizar.", d.Vistos)
                Assert.Equal("Pendiente", f.TxtEstadoCont.Text)
            End Using
            Assert.Equal(0, CInt(Ejecuta("select count(*) from contmovtocabeza where IdLibroCabeza = " & id)))
        End Using
    End Sub

    ' Libros Auxiliares > Compras: Ver Centralizacion of a document not centralised says so.
    <Fact>
    Public Sub LibroAuxiliar_VerCentralizacionSinVoucher()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = DocumentoDeCompra(d, 9202, 500, 95)
            VELTEVIK_LlaveActual2 = "Compras"
            Using f As New FormEContDoc2
                f.Show()
                f.ButtonVerCentralizacion.PerformClick()
            End Using
            Assert.Contains("MessageBoxForm: Documento sin centralizacion", d.Vistos)
        End Using
    End Sub

    ' Despacho > Importación de Obra: the work's purchase document not yet in accounting is listed with its
    ' supplier's name, and once brought into the month's Compras book it leaves the list; the book document
    ' has its amounts and a line per line of it, and the book's list names its supplier.
    <Fact>
    Public Sub ImportacionDeObra_LlevaElDocumentoAlLibro()
        Iniciar()
        Dim ano As Integer = Year(VELTEVIK_Fecha), mes As Integer = Month(VELTEVIK_Fecha)
        If Ejecuta("select EstadoPeriodo from mperiodos where Cliente = @c and Empresa = @e and Ano = " & ano & " and Mes = " & mes) Is Nothing Then
            Ejecuta("insert into mperiodos (Cliente, Empresa, IdPeriodo, Ano, Mes, EstadoPeriodo) values (@c, @e, 4431, " & ano & ", " & mes & ", 'Abierto')")
        End If
        Ejecuta("insert into compdoccabeza (Cliente, Empresa, Obra, IdCabeza, TipoDoc, NroDoc, FechaDoc, IdPer, Rut, Ano, Mes, Neto, Exento, Iva, Total) values (@c, @e, @o, 4431, 'Fac.Elect.', 4431, '" & VELTEVIK_Fecha.ToString("yyyy-MM-dd") & "', 1, '77000000-9', " & ano & ", " & mes & ", 2000, 0, 380, 2380)")
        Ejecuta("insert into compdocdetalle (IdDetalle, IdCabeza, Nombre, CuentaContable, CResultado, SubTot) values (4431, 4431, 'Cemento', '5104401', 'CR1', 1500), (4432, 4431, 'Arena', '5104401', 'CR1', 500)")
        Using d As New Dialogos
            Using t As New FormEContTraslado
                t.Show()
                t.ButtonBuscar.PerformClick()
                Dim fila = Filas(t.DGVBuscar).Single(Function(r) CLng(r.Cells("IdCabeza").Value) = 4431)
                Assert.Equal("Proveedor Demo", CStr(fila.Cells("RazonSocial").Value))
                fila.Cells("Sel").Value = True
                t.ButtonTrasladar.PerformClick()
                Assert.Contains("MessageBoxForm: Documentos trasladados: 1", d.Vistos)
                Assert.DoesNotContain(Filas(t.DGVBuscar), Function(r) CLng(r.Cells("IdCabeza").Value) = 4431)
            End Using
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = Ejecuta("select IdLibroCabeza from compdoccabeza where IdCabeza = 4431")
            VELTEVIK_LlaveActual2 = "Compras"
            Using f As New FormEContDoc2
                f.Show()
                Assert.Equal({"Fac.Elect.", "4431", "2.380", "Pendiente"}, {f.ComboTipoDoc.Text, f.TxtNroDoc.Text, f.TxtTotal.Text, f.TxtEstadoCont.Text})
                Assert.Equal({"Afecto 5104401 1500", "Afecto 5104401 500"}, Filas(f.DGVClases).Select(Function(r) r.Cells("TipoTotal").Value & " " & r.Cells("CuentaContable").Value & " " & CDbl(r.Cells("Valor").Value)).ToArray())
            End Using
            VELTEVIK_AccionActual = "Buscar"
            VELTEVIK_LlaveActual = "Compras"
            Using b As New FormBContDoc
                b.Show()
                Assert.Equal("Proveedor Demo", CStr(Filas(b.DGVBuscar).Single(Function(r) CLng(r.Cells("NroDoc").Value) = 4431).Cells("Nombre").Value))
            End Using
        End Using
    End Sub

    ' Vouchers > Nuevo lists no line until the voucher is saved; a saved voucher reopened lists its own.
    <Fact>
    Public Sub Vouchers_ElNuevoNoListaLineasAjenas()
        Iniciar()
        Using d As New Dialogos
            Dim id As String = Voucher(d, "1101001", "2101001", 250, "", 0)
            VELTEVIK_LlaveActual2 = "Editable"
            For Each x In {New With {.Accion = "Nuevo", .Id = "0", .Cuentas = New String() {}}, New With {.Accion = "Editar", .Id = id, .Cuentas = {"1101001", "2101001"}}}
                VELTEVIK_AccionActual = x.Accion
                VELTEVIK_LlaveActual = x.Id
                Using v As New FormEContMov
                    v.Show()
                    Assert.Equal(x.Cuentas, Filas(v.DGVCuentas).Select(Function(r) CStr(r.Cells("Cuenta").Value)).ToArray())
                End Using
            Next
        End Using
    End Sub

    ' Vouchers' Cuadratura: Cuadrado lists a voucher whose Debe and Haber totals are equal, Descuadrado one of 100 against
    ' 50 (deleted after, as the list warns of it on opening).
    <Fact>
    Public Sub Vouchers_CuadraturaPorSusTotales()
        Iniciar()
        Using d As New Dialogos
            Dim cuadrado As String = Voucher(d, "1101001", "2101001", 100, "", 0)
            Dim descuadrado As String = Voucher(d, "1101001", "2101001", 100, "", 0, "", 50)
            Try
                VELTEVIK_AccionActual = "Buscar"
                Using b As New FormBContMov
                    b.Show()
                    For Each x In {"Cuadrado", "Descuadrado"}
                        b.ComboCuadratura.Text = x
                        b.ButtonBuscar.PerformClick()
                        Dim ids = Filas(b.DGVBuscar).Select(Function(r) CStr(r.Cells("IdMovto").Value)).ToList()
                        Assert.Equal({x = "Cuadrado", x = "Descuadrado"}, {ids.Contains(cuadrado), ids.Contains(descuadrado)})
                    Next
                End Using
            Finally
                Ejecuta("DELETE FROM contmovtodetalle WHERE IdMovto = " & descuadrado)
                Ejecuta("DELETE FROM contmovtocabeza WHERE IdMovto = " & descuadrado)
            End Try
        End Using
    End Sub

    ' Vouchers > Reversa (FormBContMov) of the first of two vouchers, answered Yes: one new voucher, numbered after it, with
    ' its lines' Debe and Haber swapped; the second is reversed by none.
    <Fact>
    Public Sub Vouchers_ReversaInvierteElVoucherElegido()
        Iniciar()
        Using d As New Dialogos
            Dim ids As New List(Of String) From {Voucher(d, "1101001", "2101001", 861, "", 0), Voucher(d, "1101001", "2101001", 862, "", 0)}
            Try
                VELTEVIK_AccionActual = "Buscar"
                Using b As New FormBContMov
                    b.Show()
                    Dim fila = Function(id As String) Filas(b.DGVBuscar).Single(Function(r) CStr(r.Cells("IdMovto").Value) = id)
                    Dim antes = Filas(b.DGVBuscar).Select(Function(r) CStr(r.Cells("IdMovto").Value)).ToList()
                    b.DGVBuscar.CurrentCell = fila(ids(0)).Cells(1)
                    d.AlVer = Sub(w) w.DialogResult = DialogResult.Yes
                    b.Button2.PerformClick()
                    b.ButtonBuscar.PerformClick()
                    Dim nuevas = Filas(b.DGVBuscar).Select(Function(r) CStr(r.Cells("IdMovto").Value)).Except(antes).ToList()
                    ids.AddRange(nuevas)
                    Assert.Equal(1, nuevas.Count)
                    Assert.True(CLng(fila(nuevas(0)).Cells("NroMovto").Value) > CLng(fila(ids(1)).Cells("NroMovto").Value))
                End Using
                Assert.Contains("MessageBoxForm: La reversa del movimiento ha finalizado exitosamente", d.Vistos)
                VELTEVIK_AccionActual = "Editar" : VELTEVIK_LlaveActual = ids(2) : VELTEVIK_LlaveActual2 = "Editable"
                Using v As New FormEContMov
                    v.Show()
                    Assert.Equal({"1101001 0 861", "2101001 861 0"}, Filas(v.DGVCuentas).Select(Function(r) r.Cells("Cuenta").Value & " " & CDbl(r.Cells("Debe").Value) & " " & CDbl(r.Cells("Haber").Value)).ToArray())
                End Using
            Finally
                For Each id In ids
                    Ejecuta("DELETE FROM contmovtodetalle WHERE IdMovto = " & id)
                    Ejecuta("DELETE FROM contmovtocabeza WHERE IdMovto = " & id)
                Next
            End Try
        End Using
    End Sub

    ' Vouchers (FormBContMov) for a user whose option H1 denies Crear: Nuevo stays disabled.
    <Fact>
    Public Sub Vouchers_SinPermisoDeCrearNoOfreceNuevo()
        Iniciar()
        Using d As New Dialogos
            Ejecuta("UPDATE admin_usuariosopciones SET Crear = 'Denegado' WHERE Cliente = @c AND Usuario = 'ADMIN' AND Opcion = 'H1'")
            Try
                VELTEVIK_AccionActual = "Buscar"
                Using b As New FormBContMov
                    b.Show()
                    Assert.False(b.ButtonNuevo.Enabled)
                End Using
            Finally
                Ejecuta("UPDATE admin_usuariosopciones SET Crear = 'Permitido' WHERE Cliente = @c AND Usuario = 'ADMIN' AND Opcion = 'H1'")
            End Try
        End Using
    End Sub

    ' Vouchers with the company's option ValidaVoucherDesc on: a voucher of 1,10 and 2,20 to Debe against 3,30 to
    ' Haber is balanced, and its screen closes without the Descuadrado warning.
    <Fact>
    Public Sub Vouchers_CuadradoConDecimalesSeCierra()
        Iniciar()
        Ejecuta("UPDATE opciones SET ValidaVoucherDesc = 'Si' WHERE Cliente = @c AND Empresa = @e")
        Try
            Using d As New Dialogos
                AbrePeriodo()
                Dim lineas As New Queue(Of Decimal())({New Decimal() {1.1D, 0D}, New Decimal() {2.2D, 0D}, New Decimal() {0D, 3.3D}})
                d.AlVer = Sub(f)
                              Dim l = TryCast(f, FormEContMovEdit)
                              If l Is Nothing OrElse lineas.Count = 0 Then Return
                              Dim x = lineas.Dequeue()
                              l.TxtCuenta.Text = If(x(0) <> 0, "1101001", "2101001")
                              l.TxtDebe.Text = x(0)
                              l.TxtHaber.Text = x(1)
                              l.ButtonGrabar.PerformClick()
                          End Sub
                VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = "Editable"
                Dim v As New FormEContMov
                Try
                    v.Show()
                    v.ComboTipoMovto.Text = aTipoMovto(0)
                    v.TxtGlosa.Text = "Voucher con decimales"
                    v.ButtonGrabar.PerformClick()
                    v.ButtonRecNueva.PerformClick()
                    v.ButtonRecNueva.PerformClick()
                    d.AlVer = Nothing
                    Assert.Equal(3, Filas(v.DGVCuentas).Count)
                    v.Close()
                    Assert.False(v.Visible)
                Finally
                    v.Dispose()
                End Try
                Assert.DoesNotContain(d.Vistos, Function(x) x.Contains("Descuadrado"))
            End Using
        Finally
            Ejecuta("UPDATE opciones SET ValidaVoucherDesc = NULL WHERE Cliente = @c AND Empresa = @e")
        End Try
    End Sub

    ' Libros Auxiliares > Compras: the seed's document, stored without a TotalDoc, opens with its number and total.
    <Fact>
    Public Sub LibroAuxiliar_DocumentoSinTotalDocSeAbre()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = 1
            VELTEVIK_LlaveActual2 = "Compras"
            Using f As New FormEContDoc2
                f.Show()
                Assert.Equal({"1001", "119.000"}, {f.TxtNroDoc.Text, f.TxtTotal.Text})
            End Using
        End Using
    End Sub

    ' Libros Auxiliares > Compras: the list warns of documents descuadrados only when a document of the
    ' month's lines don't add up to its header (a specific tax typed without its line), and its Cuadratura
    ' filter lists those alone.
    <Fact>
    Public Sub LibroAuxiliar_AvisaSoloLosDocumentosDescuadrados()
        Iniciar()
        Using d As New Dialogos
            Dim cuadrado As String = DocumentoDeCompra(d, 4461, 1000, 190)
            Using b = LibroDeCompras(d)
                Assert.DoesNotContain(d.Vistos, Function(x) x.Contains("descuadrados"))
            End Using
            Dim descuadrado As String = DocumentoDeCompra(d, 4462, 500, 95, 30)
            Using b = LibroDeCompras(d)
                Assert.Contains(d.Vistos, Function(x) x.Contains("Existen documentos descuadrados en este periodo."))
                b.ComboCuadratura.Text = "Descuadrado"
                b.ButtonBuscar.PerformClick()
                Dim ids = Filas(b.DGVBuscar).Select(Function(r) CStr(r.Cells("IdLibroCabeza").Value)).ToList()
                Assert.Contains(descuadrado, ids)
                Assert.DoesNotContain(cuadrado, ids)
            End Using
        End Using
    End Sub

    ' Libros Auxiliares offers each purchase book its own types: Compras those of Libro LC... (no sales or fee type),
    ' Honorarios the fee receipt (LH), Otras compras the LCO type.
    <Fact>
    Public Sub LibrosAuxiliares_TiposDeSuLibro()
        Iniciar()
        Using d As New Dialogos
            Dim tipos = Function(libro As String) As String()
                            VELTEVIK_AccionActual = "Buscar" : VELTEVIK_LlaveActual = libro
                            Using b As New FormBContDoc
                                b.Show()
                                Return b.ComboTipoDoc.Items.Cast(Of Object)().Select(Function(x) CStr(x)).ToArray()
                            End Using
                        End Function
            Dim compras = tipos("Compras")
            Assert.Equal({True, True, False, False}, {"GDp.Compra", "Otro Doc.Compra", "Fac.Vta.Elect.", "Bol.Honorarios"}.Select(Function(x) compras.Contains(x)))
            Assert.Equal({"", "Bol.Honorarios"}, tipos("Honorarios"))
            Assert.Equal({"", "Otro Doc.Compra"}, tipos("Otras compras"))
        End Using
    End Sub

    ' Libros Auxiliares > Compras as it opens, with only what it shows then in d.Vistos.
    Private Shared Function LibroDeCompras(ByVal d As Dialogos) As FormBContDoc
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual = "Compras"
        d.Vistos.Clear()
        Dim b As New FormBContDoc
        b.Show()
        Return b
    End Function

    ' Balance por C.Resultado: the accounts of Balance General, each with its balance and its balance in
    ' the column of each result centre of its lines, shown in whole units.
    <Fact>
    Public Sub BalancePorCentro_LasCuentasDelBalanceConSuSaldoPorCentro()
        Iniciar()
        Using d As New Dialogos
            Voucher(d, "1101001", "2101001", 300, "", 0, "CR4451")
            Voucher(d, "1101001", "2101001", 200, "", 0, "CR4452")
            Dim saldos = Balance()
            Using b As New FormGConBalanceCR
                b.Show()
                Assert.Equal(saldos.Keys.OrderBy(Function(k) k).ToArray(), Filas(b.DGVBuscar).Select(Function(r) CStr(r.Cells("Cuenta").Value)).OrderBy(Function(k) k).ToArray())
                Dim caja = b.Grilla.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow)().Single(Function(r) CStr(r.Cells("Cuenta").Value) = "1101001")
                Assert.Equal({saldos("1101001")("Debe") - saldos("1101001")("Haber"), 300D, 200D}, {CDec(caja.Cells("Saldo").Value), CDec(caja.Cells("CR4451").Value), CDec(caja.Cells("CR4452").Value)})
                ' A centre's column shows its amount in whole units.
                Dim vista = b.Grilla.Controls.OfType(Of DataGridView)().Single()
                Assert.Equal("300", CStr(Filas(vista).Single(Function(r) CStr(r.Cells("Cuenta").Value) = "1101001").Cells("CR4451").FormattedValue))
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' A purchase document of the Compras book outside Chile (FormEContDoc2M) with its series, opened, Editar and Grabar:
    ' neither the series check nor the correlative's refuses it, its own row being no duplicate. (The stand-in does not
    ' read the type list's join, A.*, so the screen has no types, says so, and the save stops at the type.)
    <Fact>
    Public Sub LibroAuxiliarM_SerieNoRechazaAlMismoDocumento()
        Iniciar()
        Ejecuta("INSERT INTO contlibrocabeza (Cliente, Empresa, IdLibroCabeza, tipolibro, TipoDoc, NroDoc, Serie, IdPer, Rut, FechaDoc, Mes, Ano, NroCorr) VALUES (@c, @e, 2701, 'Compras', 'Fac.Elect.', 2701, 'F027', 1, '77000000-9', '" &
                VELTEVIK_Fecha.ToString("yyyy-MM-dd") & "', " & Month(VELTEVIK_Fecha) & ", " & Year(VELTEVIK_Fecha) & ", 2701)")
        Try
            Using d As New Dialogos
                VELTEVIK_AccionActual = "Editar" : VELTEVIK_LlaveActual = 2701 : VELTEVIK_LlaveActual2 = "Compras"
                Using f As New FormEContDoc2M
                    f.Show()
                    Assert.Equal("F027", f.TextBoxSerie.Text)
                    f.ButtonEditar.PerformClick()
                    f.ButtonGrabar.PerformClick()
                End Using
                Assert.Equal({"MessageBoxForm: Debe agregar Tipo Documento."}, d.Vistos.Where(Function(v) Not v.Contains("Cannot find column [TipoDoc]")))
            End Using
        Finally
            Ejecuta("delete from contlibrocabeza where IdLibroCabeza = 2701")
        End Try
    End Sub

    ' The same screen opened on a saved document, then Nuevo: the new document typed and saved is another row; the one
    ' opened keeps its number.
    <Fact>
    Public Sub LibroAuxiliarM_NuevoNoGrabaSobreElAbierto()
        Iniciar()
        Ejecuta("INSERT INTO contlibrocabeza (Cliente, Empresa, IdLibroCabeza, tipolibro, TipoDoc, NroDoc, IdPer, Rut, FechaDoc, Mes, Ano, NroCorr) VALUES (@c, @e, 2711, 'Compras', 'Fac.Elect.', 2711, 1, '77000000-9', '" &
                VELTEVIK_Fecha.ToString("yyyy-MM-dd") & "', " & Month(VELTEVIK_Fecha) & ", " & Year(VELTEVIK_Fecha) & ", 2711)")
        Try
            Using d As New Dialogos
                VELTEVIK_AccionActual = "Editar" : VELTEVIK_LlaveActual = 2711 : VELTEVIK_LlaveActual2 = "Compras"
                Using f As New FormEContDoc2M
                    f.Show()
                    f.ButtonNuevo.PerformClick()
                    f.ComboTipoDoc.Text = "Fac.Elect."
                    f.TxtNroDoc.Text = "2712"
                    f.TxtIdPer.Text = "1"
                    f.TxtRut.Text = "77000000-9"
                    f.ButtonGrabar.PerformClick()
                End Using
            End Using
            Assert.Equal("2711 1", Ejecuta("select NroDoc from contlibrocabeza where IdLibroCabeza = 2711") & " " & Ejecuta("select count(*) from contlibrocabeza where Cliente = @c and Empresa = @e and NroDoc = 2712"))
        Finally
            Ejecuta("delete from contlibrocabeza where Cliente = @c and Empresa = @e and NroDoc = 2712")
            Ejecuta("delete from contlibrocabeza where IdLibroCabeza = 2711")
        End Try
    End Sub

    ' Libros Auxiliares > Nuevo outside Chile: the screen loads to its end (the id's label is set after the fields are
    ' enabled) for a new document with no class lines.
    <Fact>
    Public Sub LibroAuxiliarM_NuevoSeAbre()
        Iniciar()
        VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = "Compras"
        Using f As New FormEContDoc2M
            f.Show()
            Assert.Equal(VELTEVIK_NombreID, f.lblRut.Text)
            Assert.Empty(Filas(f.DGVClases))
        End Using
    End Sub

    ' A purchase document of the Compras book saved from its screen (Fac.Elect. of Proveedor Demo, its VAT and
    ' the specific tax given), with one Afecto line of its net on account 5104401, which the document's Neto
    ' then shows. Answers its IdLibroCabeza.
    Private Function DocumentoDeCompra(ByVal d As Dialogos, ByVal nro As Long, ByVal neto As Decimal, ByVal iva As Decimal, Optional ByVal especifico As Decimal = 0) As String
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = "Compras"
        Using f As New FormEContDoc2
            f.Show()
            f.ComboTipoDoc.Text = "Fac.Elect."
            f.TxtNroDoc.Text = nro
            f.TxtIdPer.Text = "1"
            f.TxtRut.Text = "77000000-9"
            f.TxtIva.Text = iva
            f.TxtEspecifico.Text = especifico
            f.ButtonGrabar.PerformClick()
            d.AlVer = Sub(w)
                          Dim l = TryCast(w, FormEContDocEdit)
                          If l Is Nothing Then Return
                          l.ComboTipoTotal.Text = "Afecto"
                          l.TxtCuentaContable.Text = "5104401"
                          l.TxtValor.Text = neto
                          l.ButtonGrabar.PerformClick()
                      End Sub
            f.ButtonRecNueva.PerformClick()
            d.AlVer = Nothing
            Assert.Equal(neto.ToString("N0"), f.TxtNeto.Text)
            Return f.TxtIdLibroCabeza.Text
        End Using
    End Function

    ' A two-line voucher through the Vouchers screen: Debe to one account, Haber to the other, the Haber
    ' line with the document given, both of the result centre given. Answers the voucher's id.
    Private Function Voucher(ByVal d As Dialogos, ByVal debe As String, ByVal haber As String, ByVal monto As Decimal, ByVal tipoDoc As String, ByVal nroDoc As Long, Optional ByVal centro As String = "", Optional ByVal montoHaber As Decimal = -1) As String
        Dim lineas As Integer = 0
        d.AlVer = Sub(f)
                      Dim l = TryCast(f, FormEContMovEdit)
                      If l Is Nothing Then Return
                      lineas += 1
                      l.TxtCuenta.Text = If(lineas = 1, debe, haber)
                      l.TxtTipoDoc.Text = tipoDoc
                      l.TxtNroDoc.Text = nroDoc
                      l.TxtCResultado.Text = centro
                      l.TxtDebe.Text = If(lineas = 1, monto, 0)
                      l.TxtHaber.Text = If(lineas = 1, 0, If(montoHaber < 0, monto, montoHaber))
                      l.ButtonGrabar.PerformClick()
                  End Sub
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = "Editable"
        Using v As New FormEContMov
            v.Show()
            v.ComboTipoMovto.Text = aTipoMovto(0)
            v.TxtGlosa.Text = "Prueba contable"
            v.ButtonGrabar.PerformClick()
            v.ButtonRecNueva.PerformClick()
            d.AlVer = Nothing
            d.Vistos.Clear()
            Return v.TxtIdMovto.Text
        End Using
    End Function

    ' Balance General of the session's month (accumulated): per account, its numeric columns.
    Private Function Balance() As Dictionary(Of String, Dictionary(Of String, Decimal))
        Dim r As New Dictionary(Of String, Dictionary(Of String, Decimal))
        Using b As New FormGContBalance
            b.Show()
            For Each f In Filas(b.DGVBuscar)
                r(CStr(f.Cells("Cuenta").Value)) = {"Debe", "Haber", "Deudor", "Acreedor", "Activo", "Pasivo"}.ToDictionary(Function(c) c, Function(c) CDec(f.Cells(c).Value))
            Next
        End Using
        For Each c In {"1101001", "2101001"}
            If Not r.ContainsKey(c) Then r(c) = {"Debe", "Haber", "Deudor", "Acreedor", "Activo", "Pasivo"}.ToDictionary(Function(x) x, Function(x) 0D)
        Next
        Return r
    End Function

    ' Aprobaciones (FormADocumentosTodos), advances: the advance chosen, approved with the button given.
    Private Sub Aprueba(ByVal id As Long, ByVal boton As Func(Of FormADocumentosTodos, Button))
        Using a As New FormADocumentosTodos
            a.Show()
            a.ListBTipo.SelectedItem = "Anticipo Prov."
            Dim fila = Filas(a.DGVBuscar).Single(Function(r) CLng(r.Cells("IdNumero").Value) = id)
            Assert.Equal("Anticipo Prov.", CStr(fila.Cells("TipoDocApro").Value))
            a.DGVBuscar.CurrentCell = fila.Cells("IdNumero")
            boton(a).PerformClick()
        End Using
    End Sub

    ' Importa Libro Compras / Importa Libro Ventas: each document of the file read into the grid is sent to
    ' its book, none failing on the connection the Rut check opens and closes.
    <Fact>
    Public Sub ImportaLibros_EnviaCadaDocumentoDelArchivo()
        Iniciar()
        Dim archivo As String = IO.Path.Combine(IO.Path.GetTempPath(), "libro-" & Guid.NewGuid().ToString("N") & ".csv")
        Using d As New Dialogos
            AbrePeriodo()
            Dim importa = Sub(f As Form, tipo As String, leer As Button, importar As Button)
                              IO.File.WriteAllText(archivo, "TipoDoc;Rut;RazonSocial;NroDoc;Fecha;Exento;Neto;IVA;Total" & vbLf & tipo & ";77000000-9;Proveedor Demo;9731;" & VELTEVIK_Fecha.ToString("dd-MM-yyyy") & ";0;1000;190;1190" & vbLf)
                              f.Show()
                              d.Archivo = archivo
                              leer.PerformClick()
                              importar.PerformClick()
                              f.Dispose()
                          End Sub
            Dim c As New FormELibCompImporta, v As New FormELibVentaImporta
            importa(c, "Fac.Elect.", c.ButtonArchivo, c.ButtonImportar)
            importa(v, "Fac.Vta.Elect.", v.ButtonArchivo, v.ButtonImportar)
            Assert.Equal(2, d.Vistos.Where(Function(x) x.EndsWith("Documentos importados: 1")).Count())
            Assert.DoesNotContain(d.Vistos, Function(x) x.Contains("Connection"))
        End Using
        IO.File.Delete(archivo)
    End Sub

    ' Limitación de Tipo Movimiento: a box ticked by mouse is stored ticked, whether Grabar follows at once or another
    ' row is taken first; the screen reopened shows both.
    <Fact>
    Public Sub LimitacionTipoMovimiento_GrabaLoMarcado()
        Iniciar()
        Using d As New Dialogos
            Using f As New FormEContAtributos
                f.Show()
                ' A click on a box: the grid focused, the box's cell current and its content clicked.
                Dim marca = Sub(fila As Integer, tipo As String)
                                f.DGVUsuarios.Focus()
                                f.DGVUsuarios.CurrentCell = f.DGVUsuarios.Rows(fila).Cells(tipo)
                                GetType(DataGridViewCheckBoxCell).GetMethod("OnContentClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f.DGVUsuarios.CurrentCell, {New DataGridViewCellEventArgs(f.DGVUsuarios.CurrentCell.ColumnIndex, fila)})
                            End Sub
                marca(0, "Traspaso")
                f.ButtonGrabar.PerformClick()
                marca(1, "Ajuste")
                f.DGVUsuarios.CurrentCell = f.DGVUsuarios.Rows(0).Cells("Usuario")
                f.ButtonGrabar.PerformClick()
            End Using
            Using f As New FormEContAtributos
                f.Show()
                Assert.Equal({"True False", "False True"}, Filas(f.DGVUsuarios).Take(2).Select(Function(r) r.Cells("Traspaso").Value & " " & r.Cells("Ajuste").Value).ToArray())
            End Using
            Assert.Equal(2, d.Vistos.Where(Function(v) v.EndsWith("Datos grabados.")).Count())
        End Using
    End Sub

    ' Activo Fijo's year, month and account lists (a SELECT ... GROUP BY): each year, month and account of the
    ' company's assets once, two assets of one account giving one entry.
    <Fact>
    Public Sub ActivoFijo_ListaCadaAnoMesYCuentaUnaVez()
        Iniciar()
        For Each x In {({"9701", "A70"}), ({"9702", "A70"}), ({"9703", "B70"})}
            Ejecuta("INSERT INTO ContActivoFijo (Cliente, Empresa, IdAct, Ano, Mes, Cuenta, Descripcion) VALUES (@c, @e, " & x(0) & ", " & Now.Year & ", " & Now.Month & ", '" & x(1) & "', 'Activo G70')")
        Next
        Using d As New Dialogos
            Using f As New FormEConActivoF
                f.Show()
                Dim veces = Function(l As ListBox, texto As Object) l.Items.Cast(Of DataRowView)().Count(Function(r) CStr(r(1)) = CStr(texto))
                Assert.Equal({1, 1, 1, 1}, {veces(f.lstAnios, Now.Year), veces(f.lstMeses, Now.Month), veces(f.lstCuentas, "A70"), veces(f.lstCuentas, "B70")})
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Vouchers > Eliminar: a voucher none of whose lines is reconciled is deleted; one whose line Conciliación
    ' Bancaria reconciled is refused.
    <Fact>
    Public Sub Vouchers_EliminarSoloSinLineasConciliadas()
        Iniciar()
        Using d As New Dialogos
            Dim libre As String = Voucher(d, "1101001", "2101001", 100, "", 0)
            Dim conciliado As String = Voucher(d, "1101001", "2101001", 200, "", 0)
            Dim linea As Long = CLng(Ejecuta("select IdMovtoDet from contmovtodetalle where Cuenta = '1101001' and IdMovto = " & conciliado))
            VELTEVIK_LlaveActual = "1101001"
            VELTEVIK_LlaveActual2 = "Caja Pesos"
            Using f As New FormEConciliacion
                f.Show()
                f.DGVBuscar.ClearSelection()
                Filas(f.DGVBuscar).Single(Function(r) CLng(r.Cells("IdMovtoDet").Value) = linea).Selected = True
                f.ButtonConciliar.PerformClick()
            End Using
            d.AlVer = Sub(w) w.Controls.OfType(Of Button)().FirstOrDefault(Function(x) x.DialogResult = DialogResult.Yes)?.PerformClick()
            For Each id In {libre, conciliado}
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = id
                VELTEVIK_LlaveActual2 = "Editable"
                Using v As New FormEContMov
                    v.Show()
                    v.ButtonEliminar.PerformClick()
                End Using
            Next
            Assert.Equal({"MessageBoxForm: ¿ Esta seguro de Eliminar ?", "MessageBoxForm: Movimiento con lineas conciliadas. Debe desconciliar antes de eliminar."}, d.Vistos)
            Assert.Equal({0, 1}, {libre, conciliado}.Select(Function(x) CInt(Ejecuta("select count(*) from contmovtocabeza where IdMovto = " & x))).ToArray())
        End Using
    End Sub

    ' Vouchers > Eliminar takes the voucher's lines with it: reopened by its id, it lists none.
    <Fact>
    Public Sub Vouchers_EliminarLlevaSusLineas()
        Iniciar()
        Using d As New Dialogos
            Dim borrado As String = Voucher(d, "1101001", "2101001", 300, "", 0)
            d.AlVer = Sub(w) w.Controls.OfType(Of Button)().FirstOrDefault(Function(x) x.DialogResult = DialogResult.Yes)?.PerformClick()
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = borrado
            Using v As New FormEContMov
                v.Show()
                v.ButtonEliminar.PerformClick()
            End Using
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = borrado
            Using v As New FormEContMov
                v.Show()
                Assert.Empty(Filas(v.DGVCuentas))
            End Using
        End Using
    End Sub

    ' Periodos: a month saved Cerrado with both Cierre boxes ticked refuses a new voucher of that month.
    <Fact>
    Public Sub Periodo_CerradoNoGrabaVouchers()
        Iniciar()
        Dim sesion As Date = VELTEVIK_Fecha
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            Using p As New FormEPeriodos
                p.Show()
                p.ComboAno.Text = Year(sesion) + 2
                p.ComboMes.Text = "11"
                p.ComboEstadoPeriodo.Text = "Cerrado"
                p.chkCerrarLAuxiliares.Checked = True
                p.chkCerrarVoucher.Checked = True
                p.ButtonGrabar.PerformClick()
            End Using
            Try
                VELTEVIK_Fecha = DateSerial(Year(sesion) + 2, 11, 10)
                VELTEVIK_LlaveActual2 = "Editable"
                Using v As New FormEContMov
                    v.Show()
                    v.ComboTipoMovto.Text = aTipoMovto(0)
                    v.TxtGlosa.Text = "Mes cerrado"
                    v.ButtonGrabar.PerformClick()
                    Assert.Equal("0", v.TxtIdMovto.Text)
                End Using
            Finally
                VELTEVIK_Fecha = sesion
            End Try
            Assert.Equal({"MessageBoxForm: Periodo Cerrado."}, d.Vistos)
        End Using
    End Sub

    ' Plan de Cuentas Favoritas: the accounts offered are the year's (not an account of the year before); an account added
    ' is listed among the favourites by its name; Quitar takes it out.
    <Fact>
    Public Sub CuentasFavoritas_AgregaYQuita()
        Iniciar()
        Ejecuta("INSERT INTO mplancuenta (Cliente, Empresa, Ano, IdCtaCont, Cuenta, Nombre) VALUES (@c, @e, " & Year(VELTEVIK_Fecha) - 1 & ", 7811, '1101781', 'Caja 7811')")
        Using d As New Dialogos
            Using f As New FormECtasFavoritas
                f.Show()
                Dim nombres = Function(l As ListBox) l.Items.Cast(Of DataRowView)().Select(Function(r) CStr(r("Nombre"))).ToArray()
                Assert.DoesNotContain("Caja 7811", nombres(f.ListBoxCuenta))
                f.ListBoxCuenta.SelectedIndex = Array.IndexOf(nombres(f.ListBoxCuenta), "Caja Pesos")
                f.Grabar.PerformClick()
                Assert.Equal({"Caja Pesos"}, nombres(f.ListBoxFavoritos))
                f.ListBoxFavoritos.SelectedIndex = 0
                f.Quitar.PerformClick()
                Assert.Empty(nombres(f.ListBoxFavoritos))
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' A book document line's Correlativo (FormEContDocEdit) brings the account of that number in the session's year:
    ' number 8161 is Caja 8161 in this year and another account in the year before (mplancuenta_buscarcorrelativo by
    ' the year).
    <Fact>
    Public Sub LineaDeLibro_CorrelativoTraeLaCuentaDelAno()
        Iniciar()
        Dim sesion As Date = VELTEVIK_Fecha
        Ejecuta("INSERT INTO mplancuenta (Cliente, Empresa, Ano, IdCtaCont, Cuenta, Nombre, Correlativo) VALUES (@c, @e, " & Year(sesion) - 1 & ", 8161, '1101861', 'Caja 8161 anterior', 8161), " &
                "(@c, @e, " & Year(sesion) & ", 8162, '1101862', 'Caja 8161', 8161)")
        Dim cuentas As New List(Of String)
        Using d As New Dialogos
            Try
                For Each fecha In {sesion, sesion.AddYears(-1)}
                    VELTEVIK_Fecha = fecha
                    VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = 0 : VELTEVIK_LlaveActual3 = "Compras" : VELTEVIK_LlaveActual4 = ""
                    Using l As New FormEContDocEdit
                        l.Show()
                        l.TxtCorrelativo.Text = "8161"
                        GetType(Control).GetMethod("OnLostFocus", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(l.TxtCorrelativo, {EventArgs.Empty})
                        cuentas.Add(l.TxtCuentaContable.Text & " " & l.TxtNombre.Text)
                    End Using
                Next
            Finally
                VELTEVIK_Fecha = sesion
            End Try
        End Using
        Assert.Equal({"1101862 Caja 8161", "1101861 Caja 8161 anterior"}, cuentas)
    End Sub

    ' Libros Auxiliares > Importar: a file's line imported into LC is a document of the Compras book with its
    ' amounts and an Afecto and an Exento line, and into LV a document of the Ventas book.
    <Fact>
    Public Sub ImportaLibro_CadaLineaEsUnDocumentoDelLibro()
        Iniciar()
        Dim archivo As String = IO.Path.Combine(IO.Path.GetTempPath(), "libro-" & Guid.NewGuid().ToString("N") & ".csv")
        IO.File.WriteAllLines(archivo, {"TipoDoc;Rut;RazonSocial;NroDoc;Fecha;Exento;Neto;IVA;Total",
                                        "Fac.Elect.;77000000-9;Proveedor Demo;4471;" & VELTEVIK_Fecha.ToString("dd-MM-yyyy") & ";100;1000;190;1290"})
        Try
            Using d As New Dialogos
                AbrePeriodo()
                d.Vistos.Clear()
                For Each libro In {0, 1}
                    Using f As New FormEImportaLibroAuxiliar
                        f.Show()
                        f.ComboLibro.SelectedIndex = libro
                        d.Archivo = archivo
                        f.ButtonArchivo.PerformClick()
                        f.ButtonImportar.PerformClick()
                    End Using
                Next
                Assert.Equal({"MessageBoxForm: Documentos importados: 1", "MessageBoxForm: Documentos importados: 1"}, d.Vistos.Where(Function(v) v.StartsWith("MessageBoxForm")).ToArray())
                Dim id As String = ""
                For Each libro In {"Compras", "Ventas"}
                    VELTEVIK_AccionActual = "Buscar"
                    VELTEVIK_LlaveActual = libro
                    Using b As New FormBContDoc
                        b.Show()
                        Dim fila = Filas(b.DGVBuscar).Single(Function(r) CLng(r.Cells("NroDoc").Value) = 4471)
                        Assert.Equal("Proveedor Demo", CStr(fila.Cells("Nombre").Value))
                        If id = "" Then id = CStr(fila.Cells("IdLibroCabeza").Value)
                    End Using
                Next
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = id
                VELTEVIK_LlaveActual2 = "Compras"
                Using f As New FormEContDoc2
                    f.Show()
                    Assert.Equal({"1.000", "100", "1.290"}, {f.TxtNeto.Text, f.TxtExento.Text, f.TxtTotal.Text})
                    Assert.Equal({"Afecto 1000", "Exento 100"}, Filas(f.DGVClases).Select(Function(r) r.Cells("TipoTotal").Value & " " & CDbl(r.Cells("Valor").Value)).ToArray())
                End Using
            End Using
        Finally
            IO.File.Delete(archivo)
        End Try
    End Sub

    ' Comprobante de Detracciones: Pendientes lists the month's book documents with a detraction percentage (as
    ' Libros Auxiliares' detraction stores it) and no constancia; one whose constancia is saved leaves it and stays
    ' in Todos, which lists no document without a detraction.
    <Fact>
    Public Sub Detracciones_PendientesHastaSuConstancia()
        Iniciar()
        Using d As New Dialogos
            Dim con As String = DocumentoDeCompra(d, 4481, 1000, 190)
            Dim sin As String = DocumentoDeCompra(d, 4482, 500, 95)
            Ejecuta("update contlibrocabeza set porcDetraccion = 12 where IdLibroCabeza = " & con)
            d.Vistos.Clear()
            Using f As New FormBContDetrae
                f.Show()
                Dim ids = Function() Filas(f.DGVBuscar).Select(Function(r) CStr(r.Cells("IdLibroCabeza").Value)).Where(Function(x) x = con OrElse x = sin).ToArray()
                Assert.Equal({con}, ids())
                Dim fila = Filas(f.DGVBuscar).Single(Function(r) CStr(r.Cells("IdLibroCabeza").Value) = con)
                f.DGVBuscar.CurrentCell = fila.Cells("NroDoc")
                fila.Selected = True
                f.TxtNroConstancia.Text = "C-4481"
                f.ButtonGrabar.PerformClick()
                Assert.Empty(ids())
                f.ComboVer.Text = "Todos"
                f.ButtonBuscar.PerformClick()
                Assert.Equal({con}, ids())
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Activo Fijo: two assets saved from Nuevo are found by their document number and by a part of their description or
    ' of their supplier's name, which the list shows with its RUT; one reopened with that RUT is saved again.
    <Fact>
    Public Sub ActivoFijo_SeBuscaPorDocumentoDescripcionYProveedor()
        Iniciar()
        Using d As New Dialogos
            Using f As New FormEConActivoF
                f.Show()
                For Each x In {"7101 Grua", "7102 Camion"}
                    d.AlVer = Sub(w)
                                  Dim a = TryCast(w, FormEConActivoFEdit)
                                  If a Is Nothing Then Return
                                  a.txtCuenta.Text = "1101001" : a.TxtTipoDoc.Text = "Fac.Elect." : a.TxtNroDoc.Text = x.Split(" "c)(0) : a.txtNumAct.Text = x.Split(" "c)(0)
                                  a.TxtIdPer.Text = "1" : a.TxtRut.Text = "77000000-9" : a.txtDescripcion.Text = x : a.txtCantidad.Text = "1"
                                  a.txtValorInicial.Text = "1000" : a.txtAltas.Text = "0" : a.txtVidaUtilAsig.Text = "10" : a.txtVidaUtilConsumida.Text = "1" : a.txtDepreciacionApert.Text = "0"
                                  a.ButtonGrabar.PerformClick()
                              End Sub
                    f.Button2.PerformClick()
                Next
                Dim busca = Function(nro As String, descripcion As String, proveedor As String) As String()
                                f.TxtNroDoc1.Text = nro : f.TxtDescripcion1.Text = descripcion : f.txtproveedor.Text = proveedor
                                f.ButtonBuscar1.PerformClick()
                                Return Filas(f.DGVBuscar1).Where(Function(r) (r.Cells("Descripcion").Value & "").StartsWith("710")).
                                    Select(Function(r) CStr(r.Cells("NroDoc").Value & " " & r.Cells("rut").Value & " " & r.Cells("Nombre").Value)).ToArray()
                            End Function
                Assert.Equal({"7101 77000000-9 Proveedor Demo"}, busca("7101", "", ""))
                Assert.Equal({"7102 77000000-9 Proveedor Demo"}, busca("", "cam", ""))
                Assert.Equal(2, busca("", "", "demo").Length)
                Assert.Empty(busca("", "", "otro"))
                d.AlVer = Sub(w) If TypeOf w Is FormEConActivoFEdit Then CType(w, FormEConActivoFEdit).ButtonGrabar.PerformClick()
                busca("7101", "", "")
                f.DGVBuscar1.CurrentCell = Filas(f.DGVBuscar1).Single(Function(r) CStr(r.Cells("Descripcion").Value) = "7101 Grua").Cells("Descripcion")
                f.Button3.PerformClick()
            End Using
            Assert.DoesNotContain(d.Vistos, Function(v) v.StartsWith("MessageBoxForm"))
        End Using
    End Sub

    ' Configurar Balances Personalizados: a layout reopens (Editar) with its own name; deleted, it takes its lines: its id
    ' lists none.
    <Fact>
    Public Sub BalancePersonalizado_SeEditaYSeEliminaConSusLineas()
        Iniciar()
        Using d As New Dialogos
            Dim nuevo = Sub(nombre As String)
                            VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0
                            Using f As New FormEContEResulCabeza
                                f.Show()
                                f.TxtNombre.Text = nombre
                                f.ButtonGrabar.PerformClick()
                            End Using
                        End Sub
            nuevo("Balance G70 A")
            nuevo("Balance G70 B")
            Dim id As Long = CLng(Ejecuta("SELECT max(IdERCabeza) FROM ContEResultadoCabeza"))
            VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = id : VELTEVIK_LlaveActual3 = 0
            Using e As New FormEContEResultado
                e.Show()
                e.ComboTipoLinea.Text = "Total"
                e.TxtDescripcion.Text = "Total B"
                e.ButtonGrabar.PerformClick()
            End Using
            VELTEVIK_AccionActual = "Editar" : VELTEVIK_LlaveActual = id
            Using f As New FormEContEResulCabeza
                f.Show()
                Assert.Equal("Balance G70 B", f.TxtNombre.Text)
                f.ButtonEliminar.PerformClick()
            End Using
            VELTEVIK_AccionActual = "Editar" : VELTEVIK_LlaveActual = id : VELTEVIK_LlaveActual2 = "Balance G70 B"
            Using b As New FormBContEResultado
                b.Show()
                Assert.Empty(Filas(b.DGVBuscar))
            End Using
        End Using
    End Sub

    ' Cuentas Conciliables and Configurar Balances Personalizados list the session year's alone: an account and a layout of
    ' the year before are left out.
    <Fact>
    Public Sub CuentasConciliablesYBalances_SoloLosDelAno()
        Iniciar()
        Dim ano As Integer = Year(VELTEVIK_Fecha)
        Ejecuta("INSERT INTO mplancuenta (Cliente, Empresa, Ano, IdCtaCont, Cuenta, Nombre) VALUES (@c, @e, " & ano - 1 & ", 8211, '1101821', 'Caja 8211'), (@c, @e, " & ano & ", 8212, '1101822', 'Caja 8212')")
        Ejecuta("INSERT INTO ContEResultadoCabeza (Cliente, Empresa, Ano, IdERCabeza, Nombre) VALUES (@c, @e, " & ano - 1 & ", 8211, 'ER 82 anterior')")
        Using d As New Dialogos
            Using f As New FormBCuentasConciliables
                f.Show()
                Assert.Equal({"1101822"}, Filas(f.DGVBuscar).Select(Function(r) CStr(r.Cells("Cuenta").Value)).Where(Function(c) c.StartsWith("110182")))
            End Using
            VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0
            Using f As New FormEContEResulCabeza
                f.Show()
                f.TxtNombre.Text = "ER 82 del ano"
                f.ButtonGrabar.PerformClick()
            End Using
            VELTEVIK_AccionActual = "Buscar"
            Using b As New FormBContEResulCabeza
                b.Show()
                Assert.Equal({"ER 82 del ano"}, Filas(b.DGVBuscar).Select(Function(r) CStr(r.Cells("nombre").Value)).Where(Function(n) n.StartsWith("ER 82")))
            End Using
        End Using
    End Sub

    ' Parametros de Contabilizacion (FormBCentralizaCuenta): the document types listed are the company country's of the
    ' book chosen (LC: its invoices, not the guide of LCG).
    <Fact>
    Public Sub ParametrosContabilizacion_ListaLosTiposDelLibro()
        Iniciar()
        Using d As New Dialogos
            Using f As New FormBCentralizaCuenta
                f.Show()
                f.ComboTipo.SelectedValue = "LC"
                Dim tipos = f.LbTipoDoc.Items.Cast(Of DataRowView)().Select(Function(r) CStr(r("TipoDoc"))).ToList()
                Assert.Contains("Fac.Elect.", tipos)
                Assert.DoesNotContain("GDp.Compra", tipos)
            End Using
        End Using
    End Sub

    ' Clasificadores of an account (FormEPlanCtaClasif): Eliminar deletes the row selected in the grid, the other stays.
    <Fact>
    Public Sub Clasificador_EliminaLaFilaSeleccionada()
        Iniciar()
        Ejecuta("INSERT INTO mplancuentaclasif (IdCtaContClasif, IdCtaCont, Clasificador, Nombre, Activo) VALUES (9741, 9740, 'C9741', 'Norte 97', 'Si'), (9742, 9740, 'C9742', 'Sur 97', 'Si')")
        Try
            Using d As New Dialogos
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = 9740
                Using f As New FormEPlanCtaClasif
                    f.Show()
                    f.DGVGlosa.CurrentCell = Filas(f.DGVGlosa).Single(Function(r) CStr(r.Cells("Clasificador").Value) = "C9742").Cells("Clasificador")
                    f.ButtonEliminar.PerformClick()
                    Assert.Equal({"C9741"}, Filas(f.DGVGlosa).Select(Function(r) CStr(r.Cells("Clasificador").Value)).ToArray())
                End Using
            End Using
        Finally
            Ejecuta("DELETE FROM mplancuentaclasif WHERE IdCtaCont = 9740")
        End Try
    End Sub

    ' Balance General of a company of neither Chile nor Peru: the grid Exportar writes (Grilla) holds the accounts the
    ' screen shows.
    <Fact>
    Public Sub Balance_OtroPaisExportaLoQueMuestra()
        Iniciar()
        Dim pais As String = VELTEVIK_Pais
        Using d As New Dialogos
            Dim id As String = Voucher(d, "1101001", "2101001", 160, "", 0)
            VELTEVIK_Pais = "Mexico"
            Try
                Using b As New FormGContBalance
                    b.Show()
                    Assert.Equal(Filas(b.DGVBuscar).Select(Function(r) CStr(r.Cells("Cuenta").Value)).ToArray(),
                                 b.Grilla.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow)().Select(Function(r) CStr(r.Cells("Cuenta").Value)).ToArray())
                End Using
                Assert.Empty(d.Vistos)
            Finally
                VELTEVIK_Pais = pais
                Ejecuta("DELETE FROM contmovtodetalle WHERE IdMovto = " & id)
                Ejecuta("DELETE FROM contmovtocabeza WHERE IdMovto = " & id)
            End Try
        End Using
    End Sub

    ' Balance por C.Resultado, Buscar Cta. (a button the designer hides) with an account typed: the balance
    ' bound to Grilla with that account's row made active.
    <Fact>
    Public Sub BalancePorCentro_BuscarCuentaActivaLaFilaDeLaCuenta()
        Iniciar()
        Using d As New Dialogos
            Dim id As String = Voucher(d, "1101001", "2101001", 150, "", 0)
            Try
                Using b As New FormGConBalanceCR
                    b.Show()
                    b.ButtomAcercar.Visible = True
                    b.TxtCuenta.Text = "2101001"
                    b.ButtomAcercar.PerformClick()
                    Assert.Equal("2101001", CStr(b.Grilla.ActiveRow.Cells("Cuenta").Value))
                End Using
                Assert.Empty(d.Vistos)
            Finally
                Ejecuta("DELETE FROM contmovtodetalle WHERE IdMovto = " & id)
                Ejecuta("DELETE FROM contmovtocabeza WHERE IdMovto = " & id)
            End Try
        End Using
    End Sub

    ' Libro Mayor, Imprimir: "Totalizado por Cuenta" prints the per-account ledger, not the per-month one.
    <Fact>
    Public Sub LibroMayor_TotalizadoPorCuentaImprimeElMayorPorCuenta()
        Iniciar()
        Dim lineas As String() = {}
        Using d As New Dialogos
            d.AlVer = Sub(w)
                          If TypeOf w Is FormInformes Then lineas = Textos(w).Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries)
                      End Sub
            VELTEVIK_AccionActual = "Buscar"
            VELTEVIK_LlaveActual4 = ""
            Using m As New FormInfContLMayorP
                m.Show()
                m.ComboTipoInforme.Text = "Totalizado por Cuenta"
                m.ButtonImprimir.PerformClick()
            End Using
        End Using
        Assert.Contains("Inf_LibrosContLMayor", lineas)
        Assert.DoesNotContain("Inf_LibrosContLMayorMes", lineas)
    End Sub

    ' Configurar Balances Personalizados: a layout's line opened to be seen (Ver) shows its fields closed.
    <Fact>
    Public Sub BalancePersonalizado_LineaEnVistaNoSeEdita()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = 9503 : VELTEVIK_LlaveActual3 = 0
            Using e As New FormEContEResultado
                e.Show()
                e.ComboTipoLinea.Text = "Total"
                e.TxtDescripcion.Text = "Total vista"
                e.ButtonGrabar.PerformClick()
            End Using
            VELTEVIK_AccionActual = "Ver" : VELTEVIK_LlaveActual = Ejecuta("SELECT max(IdER) FROM contEResultado WHERE IdERCabeza = 9503")
            VELTEVIK_LlaveActual2 = 9503 : VELTEVIK_LlaveActual3 = 0
            Using e As New FormEContEResultado
                e.Show()
                Assert.Equal("Total vista", e.TxtDescripcion.Text)
                Assert.False(e.Panel1.Enabled)
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

End Class
