Imports Constructor
Imports System.Reflection

' Venta Inmobiliaria: a sale keeps its client's Rut and name, which the sale picker hands on; an installment paid
' in Tesoreria shows as paid; the product classes follow the seeded level lengths; a reservation shows its sale's
' total and the agenda the user who wrote a sale's activity.
Public Class VentaInmobiliariaTests

    ' An installment of the financing, due on vence, of uf UF paid by cheque, added on its screen.
    Private Shared Sub AgregaCuota(ByVal f As FormVIFinanciamientoE, ByVal vence As Date, ByVal uf As String)
        f.DTPFecha.Value = vence
        f.totalUF.Text = uf
        f.txttipodoc.Text = "Cheque"
        f.Grabar_Producto.PerformClick()
    End Sub

    ' A financing of the sale (admin) saved from Nuevo with one installment; its screen, open.
    Private Shared Function NuevoFinanciamiento(ByVal admin As Integer, ByVal vence As Date, ByVal uf As String) As FormVIFinanciamientoE
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual2 = "Financiamiento"
        VELTEVIK_LlaveActual4 = admin
        VELTEVIK_LlaveActual8 = 0
        Dim f As New FormVIFinanciamientoE
        f.Show()
        f.TxtNombreProy.Text = "PG1"
        f.ButtonGrabar.PerformClick()
        AgregaCuota(f, vence, uf)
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
                f.TxtCodProy.Text = "PG1"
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
                Assert.Equal("PG1", f.TxtCodProy.Text)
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
    ' installment list, and picking it again leaves nothing to pay.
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
            Assert.DoesNotContain(d.Vistos, Function(v) v.StartsWith("MessageBoxForm"))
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

    ' A sale's reservation, saved from the sale, shows the sale's total from Reservas > Editar too; a follow-up
    ' activity of the sale shows in Agenda Unificada with the user who wrote it as Responsable.
    <Fact>
    Public Sub Venta_ReservaYAgendaMuestranTotalYResponsable()
        Iniciar()
        Ejecuta("INSERT INTO VIAdmin (Cliente, Empresa, IdAdmin, NroAdmin, CodProy, IdPer, Rut, Nombre, Total) VALUES (@c, @e, 9730, 9730, 'P1', 1, '77000000-9', 'Proveedor Demo', 240180)")
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = 9730
            VELTEVIK_LlaveActual3 = "Proveedor Demo"
            VELTEVIK_LlaveActual4 = 1
            VELTEVIK_LlaveActual5 = "77000000-9"
            Using f As New FormVIReservaE
                f.Tag = "240.180,00"
                f.Show()
                f.ButtonGrabar.PerformClick()
            End Using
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
            End Using
            Assert.Equal("240.180,00", total)
            Using a As New FormVIAgendaUnificadaB
                a.Show()
                Assert.Equal("ADMIN", Filas(a.DGVBuscar).Single(Function(r) CStr(r.Cells("Actividad").Value) = "Visita 9730").Cells("Responsable").Value & "")
            End Using
        End Using
    End Sub

End Class
