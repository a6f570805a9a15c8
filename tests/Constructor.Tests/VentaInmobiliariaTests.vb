Imports Constructor
Imports System.Reflection

' Venta Inmobiliaria: a sale keeps its client's Rut and name, which the sale picker hands on; an installment paid
' in Tesoreria shows as paid; the product classes follow the seeded level lengths; a sale reopens with its Pie and
' Reserva, an agenda's activity with its prospect's name and Dirección y Roles the session's project; a reservation
' shows its sale's total and the agenda the user who wrote a sale's activity; a product has the characteristics of its
' type and is not deleted while a unit holds it, and the promises and deeds are searched by project and dates, as
' the sales and reservations are; a characteristic of the numeric type is edited as a number, and Tesorería's
' total is its payments' sum as stored. A project's additional parameters are those its Actualizar copies. Products
' are listed by type and prospects by project, name and interest. A quote's contact is the one of its client's
' principal branch.
Public Class VentaInmobiliariaTests

    ' An installment of the financing, due on vence, of uf UF paid by cheque, added on its screen.
    Private Shared Sub AgregaCuota(ByVal f As FormVIFinanciamientoE, ByVal vence As Date, ByVal uf As String)
        f.DTPFecha.Value = vence
        f.totalUF.Text = uf
        f.txttipodoc.Text = "Cheque"
        f.Grabar_Producto.PerformClick()
    End Sub

    ' A financing of the sale (admin) saved from Nuevo with one installment; its screen, open. The keys are those the sale's
    ' Financiar sets, so no other screen's values are read.
    Private Shared Function NuevoFinanciamiento(ByVal admin As Integer, ByVal vence As Date, ByVal uf As String) As FormVIFinanciamientoE
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual2 = "Financiamiento"
        VELTEVIK_LlaveActual3 = ""
        VELTEVIK_LlaveActual4 = admin
        VELTEVIK_LlaveActual5 = ""
        VELTEVIK_LlaveActual8 = 0
        VELTEVIK_LlaveActual9 = 0
        Dim f As New FormVIFinanciamientoE
        f.Show()
        f.TxtNombreProy.Text = "PG1"
        f.ButtonGrabar.PerformClick()
        AgregaCuota(f, vence, uf)
        Return f
    End Function

    ' A product of type Departamento (or the one given) saved from Productos > Nuevo; its IdDocumento.
    Private Shared Function NuevoProducto(ByVal nombre As String, Optional ByVal tipo As String = "Departamento") As String
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = "Producto"
        Using f As New FormVIProductosE
            f.Show()
            f.ComboTipoProducto.Text = tipo
            f.TxtNombre.Text = nombre
            f.TxtClase.Text = "7700000"
            f.TxtUnidad.Text = "Un"
            f.ButtonGrabar.PerformClick()
            Return f.TxtIdDocumento.Text
        End Using
    End Function

    ' The product's screen opened from Productos > Editar.
    Private Shared Function Producto(ByVal id As String) As FormVIProductosE
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = id
        VELTEVIK_LlaveActual2 = "Producto"
        Dim f As New FormVIProductosE
        f.Show()
        Return f
    End Function

    <Fact>
    Public Sub Venta_GuardaRutYNombreDelCliente()
        Iniciar()
        Using c As New SqlClient.SqlConnection(VELTEVIK_Coneccion)
            c.Open()
            Dim cmd As New SqlClient.SqlCommand("INSERT INTO mpersonas (Cliente1, Empresa, IdPer, Rut, Nombre, RazonSocial, Vigente, Cliente) VALUES ('DEMO', 'EMP1', 9720, '12345678-5', 'Cliente G', 'Cliente G SpA', 'Si', 'Si')", c)
            cmd.ExecuteNonQuery()
        End Using
        Using d As New Dialogos
            d.AlVer = Sub(f)
                          Dim p = TryCast(f, FormBPersonas)
                          If p Is Nothing Then Return
                          p.ButtonBuscar.PerformClick()
                          p.DGVBuscar.CurrentCell = Filas(p.DGVBuscar).First(Function(r) CStr(r.Cells("IdPer").Value) = "9720").Cells("Rut")
                          p.ButtonSeleccionar.PerformClick()
                      End Sub
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            Dim id As String
            Using f As New FormVIAdminE
                f.Show()
                f.TxtCodProy.Text = "P1"
                f.TxtRut.Text = "12345678-5"
                f.ButtonAyudaPersona.PerformClick()
                f.ButtonGrabar.PerformClick()
                id = f.TxtIdAdmin.Text
            End Using
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = id
            Using f As New FormVIAdminE
                f.Show()
                Assert.Equal("12345678-5", f.TxtRut.Text)
                Assert.Equal("Cliente G", f.TxtNombre.Text)
                Assert.Equal("P1", f.TxtCodProy.Text)
            End Using
            d.AlVer = Nothing
            VELTEVIK_AccionActual = "Seleccionar"
            Using b As New FormVIAdminB
                b.Show()
                b.DGVBuscar.CurrentCell = Filas(b.DGVBuscar).First(Function(r) CStr(r.Cells("IdAdmin").Value) = id).Cells("Rut")
                b.ButtonEditar.PerformClick()
            End Using
            Assert.Equal("12345678-5", VELTEVIK_varstr1)
            Assert.Equal("Cliente G", VELTEVIK_varstr2)
            Assert.DoesNotContain(d.Vistos, Function(v) v.StartsWith("MessageBoxForm"))
        End Using
    End Sub

    ' Financiamiento > an installment, paid from Tesoreria: the payment screen shows its due date,
    ' amount and form of payment.
    <Fact>
    Public Sub Cuota_SeTomaEnTesoreria()
        Iniciar()
        Using d As New Dialogos
            Dim idDet As String
            Using f = NuevoFinanciamiento(9721, New Date(2027, 3, 20), "25")
                idDet = CStr(Filas(f.DGVParametros).Single().Cells("IdDetFinanciamiento").Value)
            End Using
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual3 = idDet
            VELTEVIK_LlaveActual8 = 0
            Using t As New FormVITesoreriaE
                t.Show()
                Assert.Equal(New Date(2027, 3, 20), t.DTPFecha.Value.Date)
                Assert.Equal(25.0, CDbl(t.totalUF.Text))
                Assert.Equal("Cheque", t.txtformapago.Text)
            End Using
        End Using
    End Sub

    ' Tesoreria (FormVITesoreriaE2): an installment of 100 UF paid in full shows as paid, with nothing left, in the
    ' installment list, and picking it again leaves nothing to pay; the movement is listed and reopens with its payments'
    ' total; Recálculo lists the installment with its payment and saves it, moving that total by the payment's change.
    <Fact>
    Public Sub Cuota_PagadaEnTesoreriaQuedaSinSaldo()
        Iniciar()
        Using d As New Dialogos
            Dim financiamiento As String
            Using f = NuevoFinanciamiento(9723, New Date(2027, 4, 20), "100")
                financiamiento = f.TxtIdFinanciamiento.Text
            End Using
            d.Vistos.Clear()
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            VELTEVIK_LlaveActual2 = financiamiento
            VELTEVIK_LlaveActual4 = 1
            VELTEVIK_LlaveActual8 = 0
            Dim movimiento As String
            Using t As New FormVITesoreriaE2
                t.Show()
                t.ButtonGrabar.PerformClick()
                ' Saved, it stays open in Editar with the financing's installments and their total.
                Assert.Equal("1 100,00", Filas(t.DGVParametros).Count & " " & t.TxtTotalFin.Text)
                movimiento = t.TxtIdTesoreria.Text
            End Using
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = movimiento
            Using t As New FormVITesoreriaE2
                t.Show()
                t.ButtonEditar.PerformClick()
                ' The installment picked in its grid, as a click on it picks it.
                Dim elige = Sub()
                                t.DGVParametros.CurrentCell = Filas(t.DGVParametros).Single().Cells("Valor")
                                GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(t.DGVParametros, {New DataGridViewCellEventArgs(t.DGVParametros.CurrentCell.ColumnIndex, 0)})
                            End Sub
                elige()
                Assert.Equal(100.0, CDbl(t.txtSaldoPagar.Text))
                t.ButtonPagoNuevo.PerformClick()
                Dim cuota = Filas(t.DGVParametros).Single()
                Assert.Equal("100 0", CDbl(cuota.Cells("valorpagado").Value) & " " & CDbl(cuota.Cells("Saldo").Value))
                elige()
                Assert.Equal(0.0, CDbl(t.txtSaldoPagar.Text))
            End Using
            ' The list of movements shows the total the movement was saved with.
            Dim enLista = Function()
                              VELTEVIK_AccionActual = "Buscar" : VELTEVIK_LlaveActual = "" : VELTEVIK_LlaveActual5 = "" : VELTEVIK_LlaveActual9 = ""
                              Using b As New FormVITesoreriaB1
                                  b.Show()
                                  b.ComboProyecto.Text = "" : b.ButtonBuscar.PerformClick()
                                  Return CDbl(Filas(b.DGVBuscar).Single(Function(r) CStr(r.Cells("IdTesoreria").Value) = movimiento).Cells("TotalTesoreriaDetFinMP").Value)
                              End Using
                          End Function
            Assert.Equal(100.0, enLista())
            ' Reopened, the movement shows its payments' total.
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = movimiento
            Using t As New FormVITesoreriaE2
                t.Show()
                Assert.Equal("100,00", t.TxtTotal.Text)
            End Using
            ' Recálculo of the financing (as its Recalculo button opens it): the installment, and its payment with the
            ' installment's financing and value, which Recalcular works the balance out against.
            VELTEVIK_LlaveActual = 0
            VELTEVIK_LlaveActual2 = financiamiento
            Using r As New FormVIRecalculo
                r.Show()
                Assert.Single(Filas(r.DGVParametros))
                r.ButtonRecalcular.PerformClick()
                Dim pago = Filas(r.DGVPagos).Single()
                Assert.Equal(financiamiento & " 100", pago.Cells("IdFinan").Value & " " & CDbl(pago.Cells("ValorCuota").Value))
                ' Grabar rewrites the payment and moves the movement's total by its change.
                r.ButtonGrabarDatos.PerformClick()
            End Using
            Assert.Equal({"MessageBoxForm: Datos Actualizados."}, d.Vistos.Where(Function(v) v.StartsWith("MessageBoxForm")))
            ' No rate at its due date: the payment is worth 0 now, and the movement's total moves by that change once.
            Assert.Equal(0.0, enLista())
        End Using
    End Sub

    ' Tesoreria > Enviar of a saved movement, with a contact for its receipts: the receipt goes out as a PDF by mail and
    ' the screen says so, with no error after it.
    <Fact>
    Public Sub Tesoreria_EnviarMandaElRecibo()
        Iniciar()
        ' The installed program's folder for the PDFs it mails.
        IO.Directory.CreateDirectory(VELTEVIK_RutaTemporales)
        Ejecuta("INSERT INTO VIContactosInformes (NomContacto, Email) VALUES ('Caja 97', 'caja97@demo.cl')")
        Dim carpeta As String = Environment.GetEnvironmentVariable("CARPETA_CORREO")
        Dim antes = IO.Directory.GetFiles(carpeta).Length
        Try
            Using d As New Dialogos
                Dim financiamiento As String
                Using f = NuevoFinanciamiento(9778, New Date(2027, 5, 20), "100")
                    financiamiento = f.TxtIdFinanciamiento.Text
                End Using
                VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = financiamiento : VELTEVIK_LlaveActual4 = 1 : VELTEVIK_LlaveActual8 = 0
                Using t As New FormVITesoreriaE2
                    t.Show()
                    t.ButtonGrabar.PerformClick()
                    d.Vistos.Clear()
                    t.ButtonEnviar.PerformClick()
                End Using
                Assert.Equal({"MessageBoxForm: Se envió PDF tesoreria"}, d.Vistos.Where(Function(v) v.StartsWith("MessageBoxForm")))
            End Using
            Assert.Contains("caja97@demo.cl", IO.File.ReadAllText(IO.Directory.GetFiles(carpeta).OrderBy(Function(f) f).Skip(antes).Single()))
        Finally
            Ejecuta("DELETE FROM VIContactosInformes WHERE Email = 'caja97@demo.cl'")
        End Try
    End Sub

    ' Tesoreria: a movement's total is its payments' sum as they are stored: beside a payment Recálculo left at 38,9561,
    ' one of 10 more makes it 48,9561, not the 48,96 its box shows, so a later Recálculo moves it from the payments' own.
    <Fact>
    Public Sub Tesoreria_TotalEsLaSumaDeSusPagos()
        Iniciar()
        Using d As New Dialogos
            Dim financiamiento As String, cuota As String
            Using f = NuevoFinanciamiento(9777, New Date(2027, 5, 20), "100")
                financiamiento = f.TxtIdFinanciamiento.Text
                cuota = CStr(Filas(f.DGVParametros).Single().Cells("IdDetFinanciamiento").Value)
            End Using
            VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = financiamiento : VELTEVIK_LlaveActual4 = 1 : VELTEVIK_LlaveActual8 = 0
            Dim movimiento As String
            Using t As New FormVITesoreriaE2
                t.Show()
                t.ButtonGrabar.PerformClick()
                movimiento = t.TxtIdTesoreria.Text
            End Using
            ' A payment of the movement as Recálculo rewrites it, to four decimals.
            Ejecuta("INSERT INTO VITesoreriaDetFin (IdDetTesoreria, IdTesoreria, IdDetFinan, IdFinan, ValorCuotaMProy, ValorCuotaMPais) VALUES (9777, " & movimiento & ", " & cuota & ", " & financiamiento & ", 38.9561, 0)")
            VELTEVIK_AccionActual = "Editar" : VELTEVIK_LlaveActual = movimiento
            Using t As New FormVITesoreriaE2
                t.Show()
                t.ButtonEditar.PerformClick()
                t.DGVParametros.CurrentCell = Filas(t.DGVParametros).Single().Cells("Valor")
                GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(t.DGVParametros, {New DataGridViewCellEventArgs(t.DGVParametros.CurrentCell.ColumnIndex, 0)})
                t.txtSaldoPagar.Text = "10"
                t.ButtonPagoNuevo.PerformClick()
                Assert.Equal(2, Filas(t.DGVPagos).Count)
            End Using
            Assert.Equal(48.9561D, CDec(Ejecuta("SELECT TotalTesoreriaDetFinMP FROM VITesoreriaCab WHERE IdTesoreria = " & movimiento)))
        End Using
    End Sub

    ' Financiamiento of a sale, opened as the sale's Financia button opens it: the financing is saved with its
    ' date and notes, a line is added and changed, and the financing reopens with them.
    <Fact>
    Public Sub Financiamiento_DeUnaVentaSeGrabaYSeReabre()
        Iniciar()
        Ejecuta("INSERT INTO VIAdmin (Cliente, Empresa, IdAdmin, NroAdmin, CodProy, IdPer, Rut, Nombre) VALUES (@c, @e, 4501, 4501, 'P1', 1, '77000000-9', 'Proveedor Demo')")
        Ejecuta("INSERT INTO VIFinanciamiento (Cliente, Empresa, Tipo, CodProy, NombreFinanciamiento) VALUES (@c, @e, 'P1', 'P1', 'Credito 4501')")
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual2 = "Financiamiento"
            VELTEVIK_LlaveActual3 = "Proveedor Demo"
            VELTEVIK_LlaveActual4 = 1
            VELTEVIK_LlaveActual5 = "77000000-9"
            VELTEVIK_LlaveActual8 = 4501
            VELTEVIK_LlaveActual9 = 4501
            VELTEVIK_varnum1 = "100"
            Using f As New FormVIFinanciamientoE
                f.Show()
                f.DTPFEmision.Value = New Date(2026, 4, 15)
                f.txtNotas.Text = "Credito 4501"
                f.ButtonGrabar.PerformClick()
                AgregaCuota(f, New Date(2026, 5, 20), "40")
                f.DGVParametros.CurrentCell = Filas(f.DGVParametros).Single().Cells("Valor")
                f.ButtonConEditar.PerformClick()
                f.totalUF.Text = "45"
                f.Grabar_Producto.PerformClick()
            End Using
            Using f As New FormVIFinanciamientoE
                f.Show()
                Assert.Equal(New Date(2026, 4, 15), f.DTPFEmision.Value.Date)
                Assert.Equal("Credito 4501", f.txtNotas.Text)
                Assert.Equal("P1", f.TxtNombreProy.Text)
                Assert.Equal({"45 20-05-2026 Cheque"}, Filas(f.DGVParametros).Select(Function(r) CDbl(r.Cells("Valor").Value) & " " & CDate(r.Cells("FechaVcto").Value).ToString("dd-MM-yyyy") & " " & CStr(r.Cells("FormaPago").Value)))
            End Using
            Assert.DoesNotContain(d.Vistos, Function(v) v.StartsWith("MessageBoxForm"))
        End Using
    End Sub

    ' Tipos de Financiamiento of a project: a kind saved twice is listed once, and the financing screen of
    ' that project offers it.
    <Fact>
    Public Sub TipoFinanciamiento_SeListaYSeOfrece()
        Iniciar()
        Dim proyecto As String = VELTEVIK_Proyecto
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = "PT9"
            Using f As New FormVIFinanciminetoTipos
                f.Show()
                f.TxtGlosa.Text = "Credito Hipotecario E"
                f.ButtonGrabar.PerformClick()
                f.ButtonGrabar.PerformClick()
                Assert.Equal({"Credito Hipotecario E"}, Filas(f.DGVBuscar).Select(Function(r) CStr(r.Cells("NombreFinanciamiento").Value)))
            End Using
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual4 = 0
            VELTEVIK_LlaveActual8 = 0
            Using f As New FormVIFinanciamientoE
                f.Show()
                Assert.Equal("Credito Hipotecario E", f.comboTipoFinanciamiento.Text)
            End Using
            Assert.Empty(d.Vistos)
        End Using
        VELTEVIK_Proyecto = proyecto
    End Sub

    ' Familias Productos: a first-level code of the seeded lengths (2, 2, 3) is accepted and listed.
    <Fact>
    Public Sub ClaseProducto_DelLargoDefinidoSeGraba()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Buscar"
            Using f As New FormVIRecclasesEn
                f.Show()
                f.ButtonNuevo.PerformClick()
                f.TxtClase.Text = "7700000"
                f.TxtNombre.Text = "Casas G"
                f.ButtonGrabar.PerformClick()
                Assert.Contains(f.TreeView1.Nodes.Cast(Of TreeNode)(), Function(n) n.Text.StartsWith("7700000/Casas G"))
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Importar de otra empresa: Opciones, Familias Productos and Productos each copy from the company picked (EMP88A)
    ' into the session's (EMP88B, without them) what they list, its options and level lengths, classes and products, and show
    ' them; a second import finds them there.
    <Fact>
    Public Sub ImportarDeOtraEmpresa_CopiaLoQueListaCadaPantalla()
        Iniciar()
        Ejecuta("INSERT INTO mempresas (Cliente, Empresa, Nombre) VALUES (@c, 'EMP88A', 'Origen 88')")
        Ejecuta("INSERT INTO opciones (Cliente, Empresa, ImpCotizacion, IVA, RETENCION, RetConstructora) VALUES (@c, 'EMP88A', 'Cotiza88', 19, 10, 0)")
        Ejecuta("INSERT INTO VIOpciones (Cliente, Empresa, RecCantNiveles, RecCantNivel1, RecCantNivel2, RecCantNivel3) VALUES (@c, 'EMP88A', 3, 2, 2, 3)")
        Ejecuta("INSERT INTO VImrecclases (Cliente, Empresa, Clase, Nombre, Cuenta) VALUES (@c, 'EMP88A', '8800000', 'Casas 88', '')")
        Ejecuta("INSERT INTO ViMrecursos (Cliente, Empresa, IdDocumento, Idrec, Nombre, Vigente) VALUES (@c, 'EMP88A', 8801, '8801', 'Casa 88', 'Si')")
        Dim empresa As String = VELTEVIK_Empresa
        Dim importa = Sub(abre As Button, otra As Button, desde As Button)
                          For k As Integer = 1 To 2
                              abre.PerformClick()
                              otra.PerformClick()
                              desde.PerformClick()
                          Next
                      End Sub
        Using d As New Dialogos
            d.AlVer = Sub(w)
                          Dim b = TryCast(w, FormBEmpresas)
                          If b Is Nothing Then Return
                          GetType(Form).GetMethod("OnActivated", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(b, {EventArgs.Empty})
                          b.DGVBuscar.CurrentCell = Filas(b.DGVBuscar).Single(Function(r) CStr(r.Cells("Empresa").Value) = "EMP88A").Cells("Empresa")
                          b.ButtonSeleccionar.PerformClick()
                      End Sub
            Try
                VELTEVIK_Empresa = "EMP88B"
                VELTEVIK_AccionActual = "Editar"
                Using f As New FormOpciones
                    f.Show()
                    f.TabControlOpc.SelectedTab = f.TabPage2
                    importa(f.ButtonImportaOtraEmp, f.btnOtraEmpresa, f.btnImportaDesde)
                    Assert.Equal("Cotiza88", f.TxtImpCotizacion.Text)
                End Using
                VELTEVIK_AccionActual = "Buscar"
                Using f As New FormVIRecclasesEn
                    f.Show()
                    importa(f.ButtonImportaOtraEmp, f.btnOtraEmpresa, f.btnImportaDesde)
                    Assert.Equal({"8800000/Casas 88"}, f.TreeView1.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text.Substring(0, 16)))
                End Using
                VELTEVIK_LlaveActual6 = ""
                Using f As New FormVIproductosB
                    f.Show()
                    importa(f.ButtonImportaOtraEmp, f.btnOtraEmpresa, f.btnImportaDesde)
                    Assert.Equal({"Casa 88"}, Filas(f.DGVBuscar).Select(Function(r) CStr(r.Cells("Nombre").Value)))
                End Using
            Finally
                VELTEVIK_Empresa = empresa
                Ejecuta("DELETE FROM mempresas WHERE Cliente = @c AND Empresa = 'EMP88A'")
            End Try
            Assert.Equal(Enumerable.Repeat({"MessageBoxForm: Datos importados.", "MessageBoxForm: Datos ya existen importados."}, 3).SelectMany(Function(x) x),
                         d.Vistos.Where(Function(v) v.Contains("importados")))
        End Using
    End Sub

    ' Admin. Clientes > Importar: a new sale is made from the quote picked, of two units, with its customer and
    ' project, numbered as the next sale, which the screen shows: at the units' current prices (1.200 less the line's 10%,
    ' 2.500) where the project obliges to update them, at the quote's (900, 2.000) where it does not check them; the quote
    ' keeps its lines.
    <Fact>
    Public Sub Venta_ImportaLaCotizacionConSusProductos()
        Iniciar()
        Ejecuta("INSERT INTO VIProyectoCab (Cliente, Empresa, CodProy, impCotizacion) VALUES (@c, @e, 'PQ88', 'Obliga a modificar precios actuales')")
        Ejecuta("INSERT INTO VICotizCab (Cliente, Empresa, IdCot, CodProy, NroCot, FEmision, FVigencia, IdPer, Rut, Nombre, Estado) VALUES (@c, @e, 8840, 'PQ88', 8840, '2026-03-02', '2026-12-31', 1, '77000000-9', 'Proveedor Demo', 'Pendiente')")
        Ejecuta("INSERT INTO VIProductoDet (Modulo, IdClave, IdClaveDet, CodProd, NombreProd, Precio, pdescuento, total) VALUES ('Cotizacion', 8840, 8840, 'U881', 'Depto 881', 1000, 10, 900), ('Cotizacion', 8840, 8841, 'U882', 'Depto 882', 2000, 0, 2000)")
        Ejecuta("INSERT INTO VIProyectoDet (Cliente, Empresa, CodProy, IdProy, IdProyDet, CodProd, NombreProd, Precio) VALUES (@c, @e, 'PQ88', 8840, 8840, 'U881', 'Depto 881', 1200), (@c, @e, 'PQ88', 8840, 8841, 'U882', 'Depto 882', 2500)")
        Dim proyecto As String = VELTEVIK_Proyecto
        Dim ventas As New List(Of String)
        Using d As New Dialogos
            d.AlVer = Sub(w)
                          If d.Vistos.Last().Contains("Importar Cotizacion") Then w.DialogResult = DialogResult.Yes
                          Dim b = TryCast(w, FormVICotizacionB)
                          If b Is Nothing Then Return
                          b.DGVBuscar.CurrentCell = Filas(b.DGVBuscar).Single(Function(r) CStr(r.Cells("IdCot").Value) = "8840").Cells("IdCot")
                          b.ButtonSeleccionar.PerformClick()
                      End Sub
            Try
                VELTEVIK_Proyecto = "PQ88"
                For Each ajuste In {"Obliga a modificar precios actuales", "No chequea precios actuales"}
                    Ejecuta("UPDATE VIProyectoCab SET impCotizacion = '" & ajuste & "' WHERE CodProy = 'PQ88'")
                    VELTEVIK_AccionActual = "Nuevo"
                    VELTEVIK_LlaveActual = 0
                    Using f As New FormVIAdminE
                        f.Show()
                        f.ButtonImportar.PerformClick()
                        ventas.Add(String.Join(" ", {f.TxtNroAdmin.Text, f.TxtCodProy.Text, f.TxtNombre.Text, CDbl(f.TxtTotal.Text).ToString()}.Concat(
                                   Filas(f.DGVProductos).Select(Function(r) CStr(r.Cells("CodProd").Value) & " " & CDbl(r.Cells("total").Value)))))
                    End Using
                Next
            Finally
                VELTEVIK_Proyecto = proyecto
            End Try
            Dim nro As Long = CLng(ventas(0).Split(" "c)(0))
            Assert.Equal({nro & " PQ88 Proveedor Demo 3580 U881 1080 U882 2500", nro + 1 & " PQ88 Proveedor Demo 2900 U881 900 U882 2000"}, ventas)
            Assert.Equal(2, CInt(Ejecuta("SELECT count(*) FROM VIProductoDet WHERE Modulo = 'Cotizacion' AND IdClave = 8840")))
            Assert.DoesNotContain(d.Vistos, Function(v) v.Contains("DBNull"))
        End Using
    End Sub

    ' Admin. Clientes: a sale of a unit, saved with its Pie and Reserva, reopens with them; Editar > Grabar saves it
    ' again and its Reserva button opens the reservation.
    <Fact>
    Public Sub Venta_ReabreConPieYReserva()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            Dim id As String
            Using f As New FormVIAdminE
                f.Show()
                f.TxtIdPer.Text = "1"
                f.txtMontoPie.Text = "100"
                f.txtMontoReserva.Text = "20"
                f.ButtonGrabar.PerformClick()
                id = f.TxtIdAdmin.Text
            End Using
            Ejecuta("INSERT INTO VIProductoDet (Modulo, IdClave, IdClaveDet, CodProd, NombreProd, Precio, total) VALUES ('Admin', " & id & ", 5901, 'U1', 'Unidad 1', 1000, 1000)")
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = id
            Using f As New FormVIAdminE
                f.Show()
                Assert.Equal("100 20", CDbl(f.txtMontoPie.Text) & " " & CDbl(f.txtMontoReserva.Text))
                f.ButtonEditar.PerformClick()
                f.ButtonGrabar.PerformClick()
                f.ButtonReserva.PerformClick()
            End Using
            Assert.Contains(d.Vistos, Function(v) v.StartsWith("FormVIReservaE"))
            Assert.DoesNotContain(d.Vistos, Function(v) v.StartsWith("MessageBoxForm"))
        End Using
    End Sub

    ' Agenda Unificada: an activity of a prospect of the project, saved in Seguimiento, shows the prospect's name.
    <Fact>
    Public Sub Agenda_MuestraElNombreDelProspecto()
        Iniciar()
        Dim proyecto As String = VELTEVIK_Proyecto
        VELTEVIK_Proyecto = "PA59"
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            VELTEVIK_LlaveActual2 = 0
            Using f As New FormVISeguimientoE
                f.Show()
                f.TxtNombre.Text = "Prospecto A59"
                f.TxtActividad.Text = "Llamar"
                f.ButtonGrabarAct.PerformClick()
            End Using
            Using a As New FormVIAgendaUnificadaB
                a.Show()
                Assert.Equal({"Prospecto A59 Llamar"}, Filas(a.DGVBuscar).Select(Function(r) r.Cells("Nombre").Value & " " & r.Cells("Actividad").Value))
            End Using
            Assert.Empty(d.Vistos)
        End Using
        VELTEVIK_Proyecto = proyecto
    End Sub

    ' Facturación > Dirección y Roles shows the session's project, not the first one saved.
    <Fact>
    Public Sub DireccionRoles_MuestraElProyectoActual()
        Iniciar()
        Dim proyecto As String = VELTEVIK_Proyecto
        Ejecuta("INSERT INTO VIproyecto (Cliente, Empresa, IdDocumento, CodProy, NombreProy) VALUES (@c, @e, 5903, 'PD59', 'Proyecto D59')")
        VELTEVIK_Proyecto = "PD59"
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual2 = "RolesDet"
            Using f As New FormVIFacturacionDireccionRoles
                f.Show()
                Assert.Equal("PD59 Proyecto D59", f.TxtCodProyecto.Text & " " & f.TxtNombreProyecto.Text)
            End Using
        End Using
        VELTEVIK_Proyecto = proyecto
    End Sub

    ' Dirección y Roles' Orden: the project's sold units come ordered by the column chosen, NombreProd or
    ' Ubicacion.
    <Fact>
    Public Sub DireccionRoles_OrdenaPorLaColumnaElegida()
        Iniciar()
        Dim proyecto As String = VELTEVIK_Proyecto
        Ejecuta("INSERT INTO VIproyecto (Cliente, Empresa, IdDocumento, CodProy, NombreProy) VALUES (@c, @e, 9020, 'PO90', 'Proyecto O90')")
        Ejecuta("INSERT INTO VIProyectoDet (Cliente, Empresa, CodProy, IdProy, IdProyDet, CodProd, Precio) VALUES (@c, @e, 'PO90', 9020, 9021, 'O901', 100), (@c, @e, 'PO90', 9020, 9022, 'O902', 100)")
        Ejecuta("INSERT INTO VIAdmin (Cliente, Empresa, IdAdmin, NroAdmin, CodProy, IdPer, Rut, Nombre) VALUES (@c, @e, 9020, 9020, 'PO90', 1, '77000000-9', 'Proveedor Demo')")
        Ejecuta("INSERT INTO VIProductoDet (Modulo, IdClave, IdClaveDet, CodProd, NombreProd, Ubicacion) VALUES ('Admin', 9020, 9021, 'O901', 'A-1', 'Q-20'), ('Admin', 9020, 9022, 'O902', 'Z-9', 'Q-10')")
        VELTEVIK_Proyecto = "PO90"
        Dim vistas As New List(Of String)
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual2 = "RolesDet"
            Using f As New FormVIFacturacionDireccionRoles
                f.Show()
                For Each orden In {1, 0}
                    f.ComboOrden.SelectedIndex = orden
                    vistas.Add(f.ComboOrden.Text & ": " & String.Join(" ", Filas(f.DGVDetalle).Select(Function(r) r.Cells("Ubicacion").Value & "/" & r.Cells("NombreProd").Value)))
                Next
            End Using
        End Using
        VELTEVIK_Proyecto = proyecto
        Assert.Equal({"NombreProd: Q-20/A-1 Q-10/Z-9", "Ubicacion: Q-10/Z-9 Q-20/A-1"}, vistas.ToArray())
    End Sub

    ' Seguimiento Documentación: each sale of the project with each parameter of Parámetros > Documentación; a note typed
    ' in the grid is saved and listed again.
    <Fact>
    Public Sub SeguimientoDocumental_ListaVentasPorParametro()
        Iniciar()
        Dim proyecto As String = VELTEVIK_Proyecto
        Ejecuta("INSERT INTO VIproyecto (Cliente, Empresa, IdDocumento, CodProy, NombreProy) VALUES (@c, @e, 5905, 'PS59', 'Proyecto S59')")
        Ejecuta("INSERT INTO VIAdmin (Cliente, Empresa, IdAdmin, NroAdmin, CodProy, IdPer, Rut, Nombre) VALUES (@c, @e, 5905, 5905, 'PS59', 1, '77000000-9', 'Proveedor Demo')")
        VELTEVIK_Proyecto = "PS59"
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Buscar"
            VELTEVIK_LlaveActual2 = "SeguimientoVI"
            Using p As New FormVIPArametrosB
                p.Show()
                p.TxtNombre.Text = "Escritura S59"
                p.ButtonGrabar.PerformClick()
            End Using
            VELTEVIK_AccionActual = "Seleccionar"
            VELTEVIK_LlaveActual = ""
            VELTEVIK_LlaveActual6 = ""
            Using b As New FormVISeguimientoDocumentalB
                b.Show()
                Dim fila = Filas(b.DGVBuscar).Single()
                Assert.Equal("5905 Proveedor Demo Escritura S59", fila.Cells("IdAdmin").Value & " " & fila.Cells("NombreCliente").Value & " " & fila.Cells("NombreDocumento").Value)
                b.DGVBuscar.CurrentCell = fila.Cells("Notas")
                fila.Cells("Notas").Value = "Firma S59"
                GetType(DataGridView).GetMethod("OnCellEndEdit", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(b.DGVBuscar, {New DataGridViewCellEventArgs(fila.Cells("Notas").ColumnIndex, 0)})
                b.ButtonBuscar.PerformClick()
                Assert.Equal("Firma S59", Filas(b.DGVBuscar).Single().Cells("Notas").Value)
            End Using
            Assert.Empty(d.Vistos)
        End Using
        VELTEVIK_Proyecto = proyecto
    End Sub

    ' Facturación of the project: a sale's unit is listed with its project data (the Rol typed in Dirección y Roles), Editar
    ' opens its sale, which shows it in its Datos Adicionales, and the mass billing screen invoices it, after which its
    ' list leaves it out.
    <Fact>
    Public Sub Facturacion_ListaYFacturaLaUnidadDeLaVenta()
        Iniciar()
        Dim proyecto As String = VELTEVIK_Proyecto
        Ejecuta("INSERT INTO VIproyecto (Cliente, Empresa, IdDocumento, CodProy, NombreProy) VALUES (@c, @e, 5907, 'PF59', 'Proyecto F59')")
        Ejecuta("INSERT INTO VIProyectoDet (Cliente, Empresa, CodProy, IdProy, IdProyDet, CodProd, NombreProd, Rol, Precio) VALUES (@c, @e, 'PF59', 5907, 5907, 'F102', 'Depto 102', '59-102', 3000)")
        Ejecuta("INSERT INTO VIAdmin (Cliente, Empresa, IdAdmin, NroAdmin, CodProy, IdPer, Rut, Nombre, FEmision) VALUES (@c, @e, 5907, 5907, 'PF59', 1, '77000000-9', 'Proveedor Demo', '2026-04-15')")
        Ejecuta("INSERT INTO VIProductoDet (Modulo, IdClave, IdClaveDet, CodProd, NombreProd, Precio, total) VALUES ('Admin', 5907, 5907, 'F102', 'Depto 102', 3000, 3000)")
        VELTEVIK_Proyecto = "PF59"
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Editar"
            ' Dirección y Roles lists the sold unit, and the Rol typed there is what Facturación shows.
            VELTEVIK_LlaveActual2 = "RolesDet"
            Using r As New FormVIFacturacionDireccionRoles
                r.Show()
                Dim celda = Filas(r.DGVDetalle).Single(Function(x) CStr(x.Cells("CodProd").Value) = "F102").Cells("Rol")
                r.DGVDetalle.CurrentCell = celda
                celda.Value = "59-102B"
                GetType(DataGridView).GetMethod("OnCellEndEdit", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(r.DGVDetalle, {New DataGridViewCellEventArgs(celda.ColumnIndex, celda.RowIndex)})
            End Using
            VELTEVIK_LlaveActual10 = "FacturaDet"
            Using f As New FormVIFacturacion
                f.Show()
                Dim fila = Filas(f.DGVBuscar).Single()
                Assert.Equal("F102 59-102B 5907", fila.Cells("CodProd").Value & " " & fila.Cells("Rol").Value & " " & fila.Cells("IdOCabeza").Value)
                Dim venta As String = "", unidades As String() = Nothing
                d.AlVer = Sub(w)
                              Dim a = TryCast(w, FormVIAdminE)
                              If a Is Nothing Then Return
                              venta = a.TxtIdAdmin.Text
                              unidades = Filas(a.DGVDatosAd).Select(Function(r) CStr(r.Cells("CodProd2").Value)).ToArray()
                          End Sub
                f.ButtonEditar.PerformClick()
                d.AlVer = Nothing
                Assert.Equal("5907", venta)
                Assert.Equal({"F102"}, unidades)
            End Using
            d.Vistos.Clear()
            Using m As New FormVIFacturacionM
                m.xdesde = "porfacturar"
                m.Show()
                Dim grilla As Grilla = m.Controls.Find("Grilla2", True).OfType(Of Grilla)().Single()
                grilla.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow)().Single().Cells("Sel").Value = True
                m.ButtonSeleccionar.PerformClick()
                Assert.Equal(0, grilla.Rows.Count)
            End Using
            Assert.Equal({"MessageBoxForm: Se han facturado 1 Documentos con exito"}, d.Vistos)
            Dim documento = Ejecuta("SELECT IdDTECabeza FROM FE_DocDetalle WHERE VlrCodigo = 'F102'")
            Assert.Equal({3000D, 3000D}, {CDec(Ejecuta("SELECT MntNeto FROM FE_DocCabeza WHERE IdDTECabeza = " & documento)), CDec(Ejecuta("SELECT montoitem FROM FE_DocDetalle WHERE VlrCodigo = 'F102'"))})
        End Using
        VELTEVIK_Proyecto = proyecto
    End Sub

    ' Productos: a product's characteristics are the parameters of its type (Parámetros of Uso Departamento), a value
    ' typed in Editar shows on its row; a second product lists its own, without the first one's value. Parámetros offers
    ' the data types the edit screen knows: the numeric one (Numerico) opens with the Cantidad box alone.
    <Fact>
    Public Sub Producto_CaracteristicasDeSuTipoSeEditan()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Buscar"
            VELTEVIK_LlaveActual2 = "Departamento"
            Using p As New FormVIPArametrosB
                p.Show()
                p.TxtNombre.Text = "Orientacion 71"
                p.ComboTipoDato.SelectedIndex = p.ComboTipoDato.FindStringExact("Numerico")
                p.ButtonGrabar.PerformClick()
            End Using
            Dim cajas As String = ""
            d.AlVer = Sub(f)
                          Dim e = TryCast(f, FormVIParametrosEdit)
                          If e Is Nothing Then Return
                          cajas = e.TxValorC.Visible & " " & e.TxtValor.Visible & " " & e.DTPValor.Visible
                          e.TxValorC.Text = "85"
                          e.ButtonGrabar.PerformClick()
                      End Sub
            Dim vistas As New List(Of String)
            For Each nombre In {"Depto 71A", "Depto 71B"}
                Using f = Producto(NuevoProducto(nombre))
                    Dim fila = Function() Filas(f.DGVParametros).Single(Function(r) CStr(r.Cells("Nombre").Value) = "Orientacion 71")
                    If vistas.Count = 0 Then
                        f.ButtonEditar.PerformClick()
                        f.DGVParametros.CurrentCell = fila().Cells("Nombre")
                        f.ButtonEdit.PerformClick()
                    End If
                    vistas.Add(fila().Cells("TipoDato").Value & " " & fila().Cells("Valor").Value)
                End Using
            Next
            Assert.Equal({"True False False", "Numerico 85", "Numerico "}, vistas.Prepend(cajas))
            Assert.DoesNotContain(d.Vistos, Function(v) v.StartsWith("MessageBoxForm"))
        End Using
    End Sub

    ' Productos > Eliminar: a product a project's unit holds is refused; one no unit holds goes on to the question.
    <Fact>
    Public Sub Producto_DeUnaUnidadNoSeElimina()
        Iniciar()
        Using d As New Dialogos
            Dim usado As String = NuevoProducto("Depto 71C"), libre As String = NuevoProducto("Depto 71D")
            Ejecuta("INSERT INTO VIProyectoDet (Cliente, Empresa, CodProy, IdProy, IdProyDet, CodProd, NombreProd, Precio, IdRec) VALUES (@c, @e, 'PV1', 5971, 5971, '103', 'Depto 103', 1000, " & usado & ")")
            d.Vistos.Clear()
            For Each id In {usado, libre}
                Using f = Producto(id)
                    f.ButtonEliminar.PerformClick()
                End Using
            Next
            Assert.Equal({"MessageBoxForm: El registro esta en uso. No se puede eliminar. Está presente en un proyecto.", "MessageBoxForm: ¿ Esta seguro de Eliminar ?"}, d.Vistos)
        End Using
    End Sub

    ' Productos lists the products of the type chosen (a Casa, not a Departamento); Seguimiento the prospects of the project,
    ' name and interest given, each not the other's.
    <Fact>
    Public Sub ProductosYSeguimiento_PorTipoProyectoYCliente()
        Iniciar()
        Ejecuta("INSERT INTO VIGlosas (Cliente, Empresa, Tipo, Codigo, Nombre) VALUES (@c, @e, 46, '82', 'Casa 82')")
        Dim proyecto As String = VELTEVIK_Proyecto
        Using d As New Dialogos
            NuevoProducto("Depto 82A")
            NuevoProducto("Casa 82B", "Casa 82")
            VELTEVIK_AccionActual = "Buscar" : VELTEVIK_LlaveActual6 = ""
            Using b As New FormVIproductosB
                b.Show()
                b.ComboTipoProducto.Text = "Casa 82"
                b.ButtonBuscar.PerformClick()
                Assert.Equal({"Casa 82B"}, Filas(b.DGVBuscar).Select(Function(r) CStr(r.Cells("Nombre").Value)).Where(Function(n) n.EndsWith(" 82A") OrElse n.EndsWith(" 82B")))
            End Using
            For Each p In {"PA82 Prospecto A82 Casa", "PB82 Prospecto B82 Departamento"}
                Dim w() As String = p.Split(" "c)
                VELTEVIK_Proyecto = w(0) : VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = 0
                Using f As New FormVISeguimientoE
                    f.Show()
                    f.TxtNombre.Text = w(1) & " " & w(2)
                    f.TxtInterezadoEn.Text = w(3)
                    f.ButtonGrabar.PerformClick()
                End Using
            Next
            VELTEVIK_Proyecto = proyecto
            VELTEVIK_AccionActual = "Buscar"
            Using b As New FormVISeguimientoB
                b.Show()
                For Each x In {({"PB82", "", "", "Prospecto B82"}), ({"", "a82", "", "Prospecto A82"}), ({"", "", "casa", "Prospecto A82"})}
                    b.ComboProyecto.Text = x(0) : b.TxtCliente.Text = x(1) : b.TextInteresado.Text = x(2)
                    b.ButtonBuscar.PerformClick()
                    Assert.Equal({x(3)}, Filas(b.DGVBuscar).Select(Function(r) CStr(r.Cells("Nombre").Value)).Where(Function(n) n.StartsWith("Prospecto") AndAlso n.EndsWith("82")))
                Next
            End Using
            Assert.Equal({"MessageBoxForm: Grabado.", "MessageBoxForm: Grabado."}, d.Vistos)
        End Using
    End Sub

    ' Busquedas > Promesas and Escrituras list those of the session's project (their sale's) dated up to Hasta, a promise with
    ' its date and project; after a promise is opened there, Admin. Clientes > Promesa of another sale opens that sale's.
    <Fact>
    Public Sub PromesasYEscrituras_DelProyectoHastaLaFecha()
        Iniciar()
        Ejecuta("INSERT INTO VIAdmin (Cliente, Empresa, IdAdmin, NroAdmin, CodProy, IdPer, Nombre) VALUES (@c, @e, 7101, 7101, 'P1', 1, 'Proveedor Demo')")
        Ejecuta("INSERT INTO VIAdmin (Cliente, Empresa, IdAdmin, NroAdmin, CodProy, IdPer, Nombre) VALUES (@c, @e, 7102, 7102, 'PX71', 1, 'Proveedor Demo')")
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Nuevo"
            For Each id In {7101, 7102}
                VELTEVIK_LlaveActual = id
                Using p As New FormVIPromesaE
                    p.Show()
                    p.TxtNroPromesa.Text = "PR-" & id
                    p.ButtonGrabar.PerformClick()
                End Using
                Using e As New FormVIEscrituraE
                    e.Show()
                    e.TxtNroEscritura.Text = "ES-" & id
                    e.ButtonGrabar.PerformClick()
                End Using
            Next
            Dim abierta As String = Nothing
            d.AlVer = Sub(f) If TypeOf f Is FormVIPromesaE Then abierta = CType(f, FormVIPromesaE).TxtNroPromesa.Text
            VELTEVIK_LlaveActual = 0
            VELTEVIK_LlaveActual6 = ""
            Using b As New FormVIPromesaB
                b.Show()
                Dim fila = Filas(b.DGVBuscar).Single(Function(r) {"7101", "7102"}.Contains(CStr(r.Cells("IdAdmin").Value)))
                Assert.Equal("PR-7101 " & VELTEVIK_Fecha.ToString("dd-MM-yyyy") & " P1", fila.Cells("NroPromesa").Value & " " & CDate(fila.Cells("FEMISION").Value).ToString("dd-MM-yyyy") & " " & fila.Cells("CODPROY").Value)
                b.DGVBuscar.CurrentCell = fila.Cells("NroPromesa")
                b.ButtonEditar.PerformClick()
                b.DTPHasta.Value = VELTEVIK_Fecha.AddDays(-3)
                b.ButtonBuscar.PerformClick()
                Assert.DoesNotContain(Filas(b.DGVBuscar), Function(r) CStr(r.Cells("IdAdmin").Value) = "7101")
            End Using
            Using b As New FormVIEscrituraB
                b.Show()
                Assert.Equal({"ES-7101"}, Filas(b.DGVBuscar).Where(Function(r) {"7101", "7102"}.Contains(CStr(r.Cells("IdAdmin").Value))).Select(Function(r) CStr(r.Cells("NroEscritura").Value)))
                b.DTPHasta.Value = VELTEVIK_Fecha.AddDays(-3)
                b.ButtonBuscar.PerformClick()
                Assert.DoesNotContain(Filas(b.DGVBuscar), Function(r) CStr(r.Cells("IdAdmin").Value) = "7101")
            End Using
            Assert.Equal("PR-7101", abierta)
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = 7102
            Using a As New FormVIAdminE
                a.Show()
                a.ButtonPromesa.PerformClick()
            End Using
            Assert.Equal("PR-7102", abierta)
        End Using
    End Sub

    ' Admin. Clientes and Busquedas > Reservas list, for June to August, the sales issued then of the session's project and
    ' the reservations made then for them, not March's nor another project's. A reservation opened so (without
    ' the sale's total) saves its own amounts, not what another screen left in the sale's globals.
    <Fact>
    Public Sub VentasYReservas_DelProyectoEntreLasFechas()
        Iniciar()
        Dim ano As Integer = Year(VELTEVIK_Fecha), ids = {"7811", "7812", "7813"}
        Using d As New Dialogos
            For Each v In {"7811 P1 3", "7812 P1 7", "7813 PX78 7"}
                Dim w() As String = v.Split(" "c), dia As Date = DateSerial(ano, CInt(w(2)), 10)
                Ejecuta("INSERT INTO VIAdmin (Cliente, Empresa, IdAdmin, NroAdmin, CodProy, FEmision, IdPer, Nombre) VALUES (@c, @e, " & w(0) & ", " & w(0) & ", '" & w(1) & "', '" & dia.ToString("yyyy-MM-dd") & "', 1, 'Proveedor Demo')")
                ' As a sales note's line dialog leaves it (its freight flag), not the sale's down payment.
                VELTEVIK_AccionActual = "Editar" : VELTEVIK_LlaveActual = w(0) : VELTEVIK_LlaveActual6 = True
                Using r As New FormVIReservaE
                    r.Show()
                    r.DTPFechaReserva.Value = dia
                    r.ButtonGrabar.PerformClick()
                End Using
            Next
            VELTEVIK_AccionActual = "Buscar" : VELTEVIK_LlaveActual6 = ""
            Using b As New FormVIAdminB
                b.Show()
                b.DTPDesde.Value = DateSerial(ano, 6, 1) : b.DTPHasta.Value = DateSerial(ano, 8, 31)
                b.ButtonBuscar.PerformClick()
                Assert.Equal({"7812"}, Filas(b.DGVBuscar).Select(Function(r) CStr(r.Cells("IdAdmin").Value)).Where(Function(x) ids.Contains(x)))
            End Using
            Using b As New FormVIReservaB
                b.Show()
                b.DTPDesde.Value = DateSerial(ano, 6, 1) : b.DTPHasta.Value = DateSerial(ano, 8, 31)
                b.ButtonBuscar.PerformClick()
                Assert.Equal({"7812"}, Filas(b.DGVBuscar).Select(Function(r) CStr(r.Cells("idAdmin").Value)).Where(Function(x) ids.Contains(x)))
            End Using
        End Using
    End Sub

    ' A sale's reservation, saved from the sale, shows the sale's total from Reservas > Editar too, and the list stays
    ' on it after; a follow-up activity of the sale shows in Agenda Unificada with the user who wrote it as Responsable.
    <Fact>
    Public Sub Venta_ReservaYAgendaMuestranTotalYResponsable()
        Iniciar()
        Ejecuta("INSERT INTO VIAdmin (Cliente, Empresa, IdAdmin, NroAdmin, CodProy, IdPer, Rut, Nombre, Total) VALUES (@c, @e, 9730, 9730, 'P1', 1, '77000000-9', 'Proveedor Demo', 240180), (@c, @e, 9729, 9729, 'P1', 1, '77000000-9', 'Proveedor Demo', 1000)")
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual3 = "Proveedor Demo"
            VELTEVIK_LlaveActual4 = 1
            VELTEVIK_LlaveActual5 = "77000000-9"
            For Each id In {9729, 9730}
                VELTEVIK_LlaveActual = id
                Using f As New FormVIReservaE
                    f.Tag = "240.180,00"
                    f.Show()
                    f.ButtonGrabar.PerformClick()
                End Using
            Next
            Using f As New FormVIAdminSeguim
                f.Show()
                f.TxtActividad.Text = "Visita 9730"
                f.ButtonGrabar.PerformClick()
            End Using
            Dim total As String = Nothing
            d.AlVer = Sub(f) If TypeOf f Is FormVIReservaE Then total = CType(f, FormVIReservaE).TxtTotal.Text
            Using b As New FormVIReservaB
                b.Show()
                b.DGVBuscar.CurrentCell = Filas(b.DGVBuscar).Single(Function(r) CStr(r.Cells("idAdmin").Value) = "9730").Cells("Nombre")
                b.ButtonEditar.PerformClick()
                Assert.Equal("9730", CStr(b.DGVBuscar.CurrentRow.Cells("idAdmin").Value))
            End Using
            Assert.Equal("240.180,00", total)
            Using a As New FormVIAgendaUnificadaB
                a.Show()
                Assert.Equal("ADMIN", Filas(a.DGVBuscar).Single(Function(r) CStr(r.Cells("Actividad").Value) = "Visita 9730").Cells("Responsable").Value & "")
            End Using
        End Using
    End Sub

    ' A reservation's unit line deleted from its screen (FormVIReservaEEdit) is gone.
    <Fact>
    Public Sub ReservaLinea_EliminarBorraLaLinea()
        Iniciar()
        Ejecuta("INSERT INTO VIProductoDet (Modulo, IdClave, IdClaveDet, CodProd, NombreProd) VALUES ('Reserva', 9740, 9741, 'R9741', 'Depto 9741')")
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Editar" : VELTEVIK_LlaveActual = 9740 : VELTEVIK_LlaveActual2 = 9741
            Using f As New FormVIReservaEEdit
                f.Show()
                f.ButtonEliminar.PerformClick()
            End Using
        End Using
        Assert.Equal(0, CInt(Ejecuta("SELECT count(*) FROM VIProductoDet WHERE IdClaveDet = 9741")))
    End Sub

    ' A sale's unit line (FormVIProductosEEdit) opens with its stored values and keeps no connection open: with a pool
    ' of one connection, each of its reads still gets one.
    <Fact>
    Public Sub VentaLinea_AbreConSusValores()
        Iniciar()
        Ejecuta("INSERT INTO VIProductoDet (Modulo, IdClave, IdClaveDet, CodProd, NombreProd, Precio, total) VALUES ('Admin', 9750, 9751, 'U9751', 'Unidad 9751', 1000, 1000)")
        Dim conexion As String = VELTEVIK_Coneccion
        VELTEVIK_Coneccion = conexion & "; Max Pool Size=1; Connect Timeout=2"
        Try
            Using d As New Dialogos
                VELTEVIK_AccionActual = "Editar" : VELTEVIK_LlaveActual = 9751 : VELTEVIK_LlaveActual2 = 9750 : VELTEVIK_LlaveActual3 = "Admin"
                Using f As New FormVIProductosEEdit
                    f.Show()
                    Assert.Equal("U9751", f.TxtCodProd.Text)
                End Using
            End Using
        Finally
            VELTEVIK_Coneccion = conexion
        End Try
    End Sub

    ' Proyectos (FormVIProyectoE): each of two projects lists its own unit alone.
    <Fact>
    Public Sub Proyecto_ListaSusUnidades()
        Iniciar()
        Using d As New Dialogos
            For Each u In {"691", "692"}
                VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = "Proyecto"
                Using f As New FormVIProyectoE
                    f.Show()
                    f.TxtCodProyecto.Text = "PRY" & u : f.TxtNombreProyecto.Text = "Edificio " & u
                    f.ButtonGrabar.PerformClick()
                    f.Cod_ProyGrilla.Text = "D" & u : f.TxtNombre.Text = "Depto " & u
                    f.Grabar_Producto.PerformClick()
                    Assert.Equal({"Depto " & u}, Filas(f.DGVContactos).Select(Function(r) CStr(r.Cells("NombreProd").Value)).ToArray())
                End Using
            Next
        End Using
    End Sub

    ' Proyectos > Parámetros Adic. (FormVIParametrosRecibeE) of the first of two projects: none on opening, Actualizar lists
    ' the parameter of the use chosen (Contrato), and so does the screen reopened; the second project's lists none.
    <Fact>
    Public Sub ParametrosAdicionales_ActualizarListaLosDelProyecto()
        Iniciar()
        Ejecuta("INSERT INTO VIproyecto (Cliente, Empresa, IdDocumento, CodProy, NombreProy) VALUES (@c, @e, 7614, 'PRY7614', 'Edificio 7614'), (@c, @e, 7615, 'PRY7615', 'Edificio 7615')")
        Ejecuta("exec TORVEREX_VIParametros_Grabar @IdParametro = 0, @Cliente = @c, @Empresa = @e, @Nombre = 'Altura 76', @TipoDato = 'Numerico', @Uso = 'Contrato'")
        Using d As New Dialogos
            Dim listados As New List(Of Integer)
            d.AlVer = Sub(f)
                          Dim p = TryCast(f, FormVIParametrosRecibeE)
                          If p Is Nothing Then Return
                          listados.Add(Filas(p.DGVBuscar).Count)
                          If listados.Count = 1 Then p.ButtonActualizar.PerformClick() : listados.Add(Filas(p.DGVBuscar).Count)
                      End Sub
            For Each id In {7614, 7614, 7615}
                VELTEVIK_AccionActual = "Editar" : VELTEVIK_LlaveActual = id : VELTEVIK_LlaveActual2 = "Proyecto"
                Using f As New FormVIProyectoE
                    f.Show()
                    f.ButtonParametrosAdic.PerformClick()
                End Using
            Next
            Assert.Equal({0, 1, 1, 0}, listados)
        End Using
    End Sub

    ' Cotizaciones (FormVICotizacionE), the second of two quotes: its Actualizar lists its own parameters (one, of its type's),
    ' not those a machine of the same id holds; it lists its own attachment and shows its own simulation (each saved as the
    ' program's procedures save them).
    <Fact>
    Public Sub Cotizacion_ParametrosAdjuntosYSimulacionSonLosSuyos()
        Iniciar()
        Ejecuta("exec GPF_VISubirFormato_Insertar @id = 0, @Cliente = @c, @Empresa = @e, @uso = 'Casa 69', @tipo = 'Cotizacion', @Archivo = 'casa69.docx'")
        Ejecuta("exec TORVEREX_VIParametros_Grabar @IdParametro = 0, @Cliente = @c, @Empresa = @e, @Nombre = 'Orientacion 69', @TipoDato = 'Texto', @Uso = 'Casa 69'")
        For Each id In {6981, 6982}
            Ejecuta("exec TORVEREX_VIParametrosRecibe_Actualizar @Cliente = @c, @Empresa = @e, @idDesde = " & id & ", @uso = 'Casa 69', @IdTipoDesde = 'Maquinaria'")
            Ejecuta("exec TORVEREX_madjuntos_Grabar @cliente = @c, @empresa = @e, @tipodoc = 'Cotizacion', @numero = " & id & ", @archivo = 'plano" & id & ".pdf'")
            Ejecuta("exec TORVEREX_VICotizSimulacion_Grabar @IdCot = " & id & ", @SimuMntfinanciar = 1000, @SimuNroCuotas = " & (id - 6960) & ", @SimuPago = 50, @SimuTasa = 4")
        Next
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Editar" : VELTEVIK_LlaveActual = 6982 : VELTEVIK_LlaveActual2 = "Cotizacion"
            Using c As New FormVICotizacionE
                c.Show()
                c.ButtonEditar.PerformClick()
                c.ButtonActualizar.PerformClick()
                Assert.Equal(1, Filas(c.DGVParametros).Count)
                Assert.Equal({"plano6982.pdf"}, Filas(c.DGVAdjuntos).Select(Function(r) CStr(r.Cells("Archivo").Value)).ToArray())
                Assert.Equal("22 50,00", c.TxtCuotas.Text & " " & c.TxtPago.Text)
            End Using
        End Using
    End Sub

    ' Cotizaciones (FormVICotizacionE): Limpiar of the first of its two parameters, answered Yes, empties its value; the
    ' row stays listed, and the second keeps its value.
    <Fact>
    Public Sub Cotizacion_LimpiarVaciaElValorDelParametro()
        Iniciar()
        Ejecuta("INSERT INTO VIParametrosRecibe (Cliente, Empresa, IdDesde, IdTipoDesde, IdContdet, Nombre, TipoDato, Valor) VALUES (@c, @e, 8621, 'Cotizacion', 8621, 'Vista 86', 'Texto', 'Mar'), (@c, @e, 8621, 'Cotizacion', 8622, 'Piso 86', 'Texto', '4')")
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Editar" : VELTEVIK_LlaveActual = 8621 : VELTEVIK_LlaveActual2 = "Cotizacion"
            Using c As New FormVICotizacionE
                c.Show()
                c.ButtonEditar.PerformClick()
                c.DGVParametros.CurrentCell = Filas(c.DGVParametros)(0).Cells("Nombre")
                d.AlVer = Sub(w) w.DialogResult = DialogResult.Yes
                c.ButtonElim.PerformClick()
                Assert.Equal({"Vista 86 ", "Piso 86 4"}, Filas(c.DGVParametros).Select(Function(r) r.Cells("Nombre").Value & " " & r.Cells("Valor").Value).ToArray())
            End Using
        End Using
    End Sub

    ' Proyectos > Parámetros Adic. (FormVIParametrosRecibeE) of a project with two parameters: Editar (FormVIParametrosRecibeEdit)
    ' saves the first's value, which the list shows, and Limpiar of the second empties its own; the other keeps its value.
    <Fact>
    Public Sub ParametrosAdicionales_EditarYLimpiarElElegido()
        Iniciar()
        Ejecuta("INSERT INTO VIParametrosRecibe (Cliente, Empresa, IdContrato, Uso, IdContdet, IdParametro, Nombre, TipoDato, Valor) VALUES (@c, @e, 8691, 'Contrato', 8691, 8691, 'Frente 86', 'Texto', 'Norte'), (@c, @e, 8691, 'Contrato', 8692, 8692, 'Fondo 86', 'Texto', 'Sur')")
        Using d As New Dialogos
            d.AlVer = Sub(w)
                          Dim e = TryCast(w, FormVIParametrosRecibeEdit)
                          If e Is Nothing Then w.DialogResult = DialogResult.Yes : Return
                          e.TxtValor.Text = "Oriente"
                          e.ButtonGrabar.PerformClick()
                      End Sub
            ' As Proyectos > Editar's Parámetros Adic. opens it: the project's id, name, kind and type.
            VELTEVIK_AccionActual = "Editar" : VELTEVIK_LlaveActual = 8691 : VELTEVIK_LlaveActual2 = "Edificio 8691" : VELTEVIK_LlaveActual3 = "Proyecto" : VELTEVIK_LlaveActual4 = ""
            Using p As New FormVIParametrosRecibeE
                p.Show()
                Dim lista = Function() String.Join(", ", Filas(p.DGVBuscar).Select(Function(r) r.Cells("Nombre").Value & " " & r.Cells("Valor").Value))
                p.DGVBuscar.CurrentCell = Filas(p.DGVBuscar)(0).Cells("Nombre")
                p.ButtonEdit.PerformClick()
                Assert.Equal("Frente 86 Oriente, Fondo 86 Sur", lista())
                p.DGVBuscar.CurrentCell = Filas(p.DGVBuscar)(1).Cells("Nombre")
                p.ButtonElim.PerformClick()
                Assert.Equal("Frente 86 Oriente, Fondo 86 ", lista())
            End Using
        End Using
    End Sub

    ' Cotizaciones > Nuevo, the client's Rut typed: the contact shown is the one of the client's principal branch, for a
    ' client whose principal branch is its first and for one whose principal is its second (each branch made in Personas
    ' with a contact of its own).
    <Fact>
    Public Sub Cotizacion_ContactoDeLaSucursalPrincipal()
        Iniciar()
        Ejecuta("INSERT INTO mpersonas (Cliente1, Empresa, IdPer, Rut, Nombre, RazonSocial, Vigente, Cliente) VALUES (@c, @e, 8121, '81210000-9', 'Cliente 81A', 'Cliente 81A', 'Si', 'Si'), (@c, @e, 8122, '81220000-3', 'Cliente 81B', 'Cliente 81B', 'Si', 'Si')")
        Using d As New Dialogos
            For Each p In {({"8121", "Principal", "Ana 81", "Sucursal", "Berta 81"}), ({"8122", "Sucursal", "Carla 81", "Principal", "Dora 81"})}
                For Each k In {1, 3}
                    VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = p(0)
                    Using s As New FormEPersonasDir
                        s.Show()
                        s.ComboTipoSucursal.Text = p(k) : s.TxtDescripcion.Text = p(k) & " " & p(k + 1) : s.TxtDireccion.Text = "Calle " & k
                        s.ButtonGrabar.PerformClick()
                    End Using
                Next
                ' Each branch's contact from Personas (FormEPersonasM), its branch chosen; each question answered in turn.
                VELTEVIK_AccionActual = "Editar" : VELTEVIK_LlaveActual = p(0)
                Using e As New FormEPersonasM
                    e.Show()
                    For Each k In {1, 3}
                        Dim respuestas As New Queue(Of String)({p(k + 1), "", "", "", "", "Si"})
                        d.AlVer = Sub(w)
                                      Dim caja = w.Controls.OfType(Of TextBox)().FirstOrDefault()
                                      If caja Is Nothing Then Return
                                      caja.Text = respuestas.Dequeue()
                                      CType(w.AcceptButton, Button).PerformClick()
                                  End Sub
                        e.DGVSucursales.CurrentCell = Filas(e.DGVSucursales).First(Function(r) CStr(r.Cells("TipoSucursal").Value) = p(k)).Cells("Descripcion")
                        e.ButtonConNueva.PerformClick()
                    Next
                End Using
            Next
            d.AlVer = Nothing
            Dim contactos As New List(Of String)
            For Each rut In {"81210000-9", "81220000-3"}
                VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = "Cotizacion"
                Using c As New FormVICotizacionE
                    c.Show()
                    c.TxtRut.Text = rut
                    GetType(Control).GetMethod("OnLostFocus", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(c.TxtRut, {EventArgs.Empty})
                    contactos.Add(c.TxtNombreContacto.Text)
                End Using
            Next
            Assert.Equal({"Ana 81", "Dora 81"}, contactos.ToArray())
        End Using
    End Sub

    ' Admin. Clientes: a sale whose Pie and Reserva were never stored (NULL), of a unit of 1.000, saves again with
    ' Editar > Grabar; the empty Pie failed its conversion and the save showed the error.
    <Fact>
    Public Sub Venta_SinPieNiReservaSeGraba()
        Iniciar()
        Ejecuta("INSERT INTO VIAdmin (Cliente, Empresa, IdAdmin, NroAdmin, CodProy, IdPer, Rut, Nombre) VALUES (@c, @e, 9621, 9621, 'P1', 1, '77000000-9', 'Proveedor Demo')")
        Ejecuta("INSERT INTO VIProductoDet (Modulo, IdClave, IdClaveDet, CodProd, NombreProd, Precio, total) VALUES ('Admin', 9621, 9621, 'U9621', 'Unidad 9621', 1000, 1000)")
        Try
            Using d As New Dialogos
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = 9621
                Using f As New FormVIAdminE
                    f.Show()
                    f.ButtonEditar.PerformClick()
                    f.ButtonGrabar.PerformClick()
                End Using
                Assert.DoesNotContain(d.Vistos, Function(v) v.StartsWith("MessageBoxForm"))
            End Using
        Finally
            Ejecuta("DELETE FROM VIProductoDet WHERE Modulo = 'Admin' AND IdClave = 9621")
            Ejecuta("DELETE FROM VIAdmin WHERE IdAdmin = 9621")
        End Try
    End Sub

    ' Cotizaciones (FormVICotizacionE): a quote whose simulation has no interest (NULL) opens with its payment and an
    ' interest of 0; the null's conversion stopped the screen's load.
    <Fact>
    Public Sub Cotizacion_SimulacionSinInteresAbre()
        Iniciar()
        Ejecuta("INSERT INTO VICotizSimulacion (IdCot, Cuotas, Pago, MontoFinanciar) VALUES (9631, 12, 50, 1000)")
        Try
            Using d As New Dialogos
                VELTEVIK_AccionActual = "Editar" : VELTEVIK_LlaveActual = 9631 : VELTEVIK_LlaveActual2 = "Cotizacion"
                Using c As New FormVICotizacionE
                    c.Show()
                    Assert.Equal("0 12 50,00", c.TxtInteres.Text & " " & c.TxtCuotas.Text & " " & c.TxtPago.Text)
                End Using
            End Using
        Finally
            Ejecuta("DELETE FROM VICotizSimulacion WHERE IdCot = 9631")
        End Try
    End Sub

    ' Financiamiento > Generar Cuotas, one a month from the 31st: after February the due dates go back to the month's
    ' end (the 31st of March), not the 28th that the dates chained from February gave.
    <Fact>
    Public Sub Cuotas_MensualesDesdeElDia31VuelvenAFinDeMes()
        Iniciar()
        Using d As New Dialogos
            Using f = NuevoFinanciamiento(9731, New Date(2027, 6, 15), "5")
                Try
                    f.btnGenerarCuotas.PerformClick()
                    f.dtpFechaCuotas.Value = New Date(2027, 1, 31)
                    f.ComboPeriocidad.SelectedIndex = 1
                    f.TxtMontoTotalCuotas.Text = "10"
                    f.txtNumeroCuotas.Text = "3"
                    f.txtFormaPagoCuotas.Text = "Cheque"
                    f.btnGrabarCuotas.PerformClick()
                    Assert.Equal({"31-01-2027", "28-02-2027", "31-03-2027", "15-06-2027"}, Filas(f.DGVParametros).Select(Function(r) CDate(r.Cells("FechaVcto").Value)).OrderBy(Function(x) x).Select(Function(x) x.ToString("dd-MM-yyyy")).ToArray())
                Finally
                    Ejecuta("DELETE FROM VIFinanciamientoDet WHERE IdFinanciamiento = " & Val(f.TxtIdFinanciamiento.Text))
                    Ejecuta("DELETE FROM VIFinanciamientoCab WHERE IdFinanciamiento = " & Val(f.TxtIdFinanciamiento.Text))
                End Try
            End Using
        End Using
    End Sub

    ' Facturación masiva of a sale of two units ticked together: one invoice whose net is both units' amounts (3000 and
    ' 2000), not the first unit's alone.
    <Fact>
    Public Sub FacturacionM_NetoDeLaVentaSumaSusUnidades()
        Iniciar()
        Dim proyecto As String = VELTEVIK_Proyecto
        Try
            Ejecuta("INSERT INTO VIproyecto (Cliente, Empresa, IdDocumento, CodProy, NombreProy) VALUES (@c, @e, 7931, 'PF79', 'Proyecto F79')")
            Ejecuta("INSERT INTO VIProyectoDet (Cliente, Empresa, CodProy, IdProy, IdProyDet, CodProd, NombreProd, Precio) VALUES (@c, @e, 'PF79', 7931, 7931, 'F791', 'Depto 791', 3000), (@c, @e, 'PF79', 7931, 7932, 'F792', 'Depto 792', 2000)")
            Ejecuta("INSERT INTO VIAdmin (Cliente, Empresa, IdAdmin, NroAdmin, CodProy, IdPer, Rut, Nombre, FEmision) VALUES (@c, @e, 7931, 7931, 'PF79', 1, '77000000-9', 'Proveedor Demo', '2026-04-15')")
            Ejecuta("INSERT INTO VIProductoDet (Modulo, IdClave, IdClaveDet, CodProd, NombreProd, Precio, total) VALUES ('Admin', 7931, 7931, 'F791', 'Depto 791', 3000, 3000), ('Admin', 7931, 7932, 'F792', 'Depto 792', 2000, 2000)")
            VELTEVIK_Proyecto = "PF79"
            Using d As New Dialogos
                Using m As New FormVIFacturacionM
                    m.xdesde = "porfacturar"
                    m.Show()
                    Dim grilla As Grilla = m.Controls.Find("Grilla2", True).OfType(Of Grilla)().Single()
                    For Each fila In grilla.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow)()
                        fila.Cells("Sel").Value = True
                    Next
                    m.ButtonSeleccionar.PerformClick()
                End Using
                Assert.Equal({"MessageBoxForm: Se han facturado 1 Documentos con exito"}, d.Vistos)
            End Using
            Dim documento = Ejecuta("SELECT IdDTECabeza FROM FE_DocDetalle WHERE VlrCodigo = 'F791'")
            Assert.Equal(5000D, CDec(Ejecuta("SELECT MntNeto FROM FE_DocCabeza WHERE IdDTECabeza = " & documento)))
        Finally
            VELTEVIK_Proyecto = proyecto
            Dim documento = Ejecuta("SELECT IdDTECabeza FROM FE_DocDetalle WHERE VlrCodigo = 'F791'")
            If documento IsNot Nothing Then
                Ejecuta("DELETE FROM FE_DocDetalle WHERE IdDTECabeza = " & documento)
                Ejecuta("DELETE FROM FE_DocCabeza WHERE IdDTECabeza = " & documento)
            End If
            Ejecuta("DELETE FROM VIProductoDet WHERE IdClave = 7931")
            Ejecuta("DELETE FROM VIAdmin WHERE IdAdmin = 7931")
            Ejecuta("DELETE FROM VIProyectoDet WHERE IdProy = 7931")
            Ejecuta("DELETE FROM VIproyecto WHERE IdDocumento = 7931")
        End Try
    End Sub

    ' Tipos de Financiamiento > Eliminar: the kind deleted is the row picked in the list, also when the name box was
    ' changed after the pick; the other kind stays.
    <Fact>
    Public Sub TipoFinanciamiento_EliminaLaFilaElegida()
        Iniciar()
        Dim proyecto As String = VELTEVIK_Proyecto
        Try
            Using d As New Dialogos
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = "PT97"
                Using f As New FormVIFinanciminetoTipos
                    f.Show()
                    For Each nombre In {"Credito A97", "Credito B97"}
                        f.TxtGlosa.Text = nombre
                        f.ButtonGrabar.PerformClick()
                    Next
                    f.TxtGlosa.Text = ""
                    f.ButtonBuscar.PerformClick()
                    f.DGVBuscar.CurrentCell = Filas(f.DGVBuscar).Single(Function(r) CStr(r.Cells("NombreFinanciamiento").Value) = "Credito A97").Cells("NombreFinanciamiento")
                    GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f.DGVBuscar, {EventArgs.Empty})
                    f.TxtGlosa.Text = "Credito B97"
                    f.ButtonEliminar.PerformClick()
                    Assert.Equal({"Credito B97"}, Filas(f.DGVBuscar).Select(Function(r) CStr(r.Cells("NombreFinanciamiento").Value)))
                End Using
            End Using
        Finally
            VELTEVIK_Proyecto = proyecto
            Ejecuta("DELETE FROM VIFinanciamiento WHERE Cliente = @c AND Empresa = @e AND CodProy = 'PT97'")
        End Try
    End Sub

    ' A payment of Tesorería (FormVITesoreriaE), from Financiamiento > Nuevo, for the one installment (2 UF) of a new
    ' financing of the sale admin: filled by llena, paid by cheque and saved; the saved payment's campo.
    Private Shared Function PagoDeCuota(ByVal admin As Integer, ByVal llena As Action(Of FormVITesoreriaE), ByVal campo As String) As Object
        Dim financiamiento As String = "0", pago As String = "0"
        Using d As New Dialogos
            Try
                Dim idDet As String
                Using f = NuevoFinanciamiento(admin, New Date(2027, 6, 20), "2")
                    financiamiento = f.TxtIdFinanciamiento.Text
                    idDet = CStr(Filas(f.DGVParametros).Single().Cells("IdDetFinanciamiento").Value)
                End Using
                VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = financiamiento : VELTEVIK_LlaveActual3 = idDet
                VELTEVIK_LlaveActual4 = 1 : VELTEVIK_LlaveActual7 = "Tesoreria" : VELTEVIK_LlaveActual8 = 0
                Using t As New FormVITesoreriaE
                    t.Show()
                    llena(t)
                    t.txttipodoc.Text = "Cheque"
                    t.ButtonGrabar.PerformClick()
                    pago = t.TxtIdTesoreria.Text
                End Using
                Return Ejecuta("SELECT " & campo & " FROM VITesoreria WHERE IdTesoreria = " & Val(pago))
            Finally
                Ejecuta("DELETE FROM VITesoreria WHERE IdTesoreria = " & Val(pago))
                Ejecuta("DELETE FROM VIFinanciamientoDet WHERE IdFinanciamiento = " & Val(financiamiento))
                Ejecuta("DELETE FROM VIFinanciamientoCab WHERE IdFinanciamiento = " & Val(financiamiento))
            End Try
        End Using
    End Function

    ' Tesorería of an installment: the payment is saved with the payment date picked (DTPFechaCobro), not the emission date.
    <Fact>
    Public Sub Pago_SeGrabaConSuFechaDeCobro()
        Iniciar()
        Assert.Equal(New Date(2027, 6, 15), CDate(PagoDeCuota(9731, Sub(t) t.DTPFechaCobro.Value = New Date(2027, 6, 15), "Fecha")))
    End Sub

    ' Tesorería of an installment: 2 UF typed at a rate of 30000 make 60.000 pesos, which the payment is saved with, not 60
    ' (Val stopping at the thousands separator).
    <Fact>
    Public Sub Pago_GrabaLosPesosDeMilOMas()
        Iniciar()
        Assert.Equal(60000D, CDec(PagoDeCuota(9732, Sub(t)
                                                        t.txtparidadcobro.Text = "30000"
                                                        t.txttotalcobrouf.Text = "2"
                                                        GetType(Control).GetMethod("OnLostFocus", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(t.txttotalcobrouf, {EventArgs.Empty})
                                                    End Sub, "ValorMoneda")))
    End Sub

    ' A sale's unit line (FormVIProductosEEdit) stored without a price: leaving the price box gives a total of 0 instead
    ' of stopping on the blank price; then 100.000 at 12,5% off make 87.500, the discount with its decimals.
    <Fact>
    Public Sub VentaLinea_SinPrecioTotalCero()
        Iniciar()
        Ejecuta("INSERT INTO VIProductoDet (Modulo, IdClave, IdClaveDet, CodProd, NombreProd) VALUES ('Admin', 9760, 9761, 'U9761', 'Unidad 9761')")
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Editar" : VELTEVIK_LlaveActual = 9761 : VELTEVIK_LlaveActual2 = 9760 : VELTEVIK_LlaveActual3 = "Admin"
            Using f As New FormVIProductosEEdit
                f.Show()
                GetType(Control).GetMethod("OnLeave", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f.TxtPrecio, {EventArgs.Empty})
                Assert.Equal("0,00", f.txtTotal.Text)
                f.TxtPrecio.Text = "100000" : f.txtDesc.Text = "12,5"
                GetType(Control).GetMethod("OnLeave", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f.txtDesc, {EventArgs.Empty})
                Assert.Equal("87.500,00", f.txtTotal.Text)
            End Using
        End Using
    End Sub

    ' The line (FormVIProductosEEdit) of a sale of a project whose units allow 5% and 10% off, edited: the line of the
    ' 10% unit saves 8% off, as its own unit allows; with "12abc" typed as its discount, Grabar saves nothing and the
    ' screen stays, instead of stopping on the typed text.
    <Fact>
    Public Sub VentaLinea_TopeEsElDeSuUnidad()
        Iniciar()
        Ejecuta("INSERT INTO VIProyectoCab (Cliente, Empresa, IdDocumento, CodProy) VALUES (@c, @e, 9770, 'PQ977')")
        Ejecuta("INSERT INTO VIProyectoDet (Cliente, Empresa, CodProy, IdProy, IdProyDet, CodProd, NombreProd, Precio, Descuento) VALUES (@c, @e, 'PQ977', 9770, 9771, 'U9771', 'Unidad 9771', 1000, 5), (@c, @e, 'PQ977', 9770, 9772, 'U9772', 'Unidad 9772', 1000, 10)")
        Ejecuta("INSERT INTO VIProductoDet (Modulo, IdClave, IdClaveDet, CodProd, NombreProd, Precio, pdescuento, total) VALUES ('Admin', 9770, 9772, 'U9772', 'Unidad 9772', 1000, 0, 1000)")
        Dim proyecto As String = VELTEVIK_Proyecto
        VELTEVIK_Proyecto = "PQ977"
        Try
            Using d As New Dialogos
                VELTEVIK_AccionActual = "Editar" : VELTEVIK_LlaveActual = 9772 : VELTEVIK_LlaveActual2 = 9770 : VELTEVIK_LlaveActual3 = "Admin"
                Using f As New FormVIProductosEEdit
                    f.Show()
                    f.txtDesc.Text = "8"
                    f.ButtonGrabar.PerformClick()
                End Using
                Using f As New FormVIProductosEEdit
                    f.Show()
                    f.txtDesc.Text = "12abc"
                    f.ButtonGrabar.PerformClick()
                    Assert.True(f.Visible)
                End Using
            End Using
        Finally
            VELTEVIK_Proyecto = proyecto
        End Try
        Assert.Equal(8D, CDec(Ejecuta("SELECT pdescuento FROM VIProductoDet WHERE IdClaveDet = 9772")))
    End Sub

End Class
