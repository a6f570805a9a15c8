Imports Constructor

' Venta Inmob. > Tesoreria (FormVITesoreriaB1): the list opens and shows the movements dated within
' the chosen dates, of the project of their sale and of the approval state chosen, each with its sale's number and client.
Public Class TesoreriaTests

    ' The list as the menu opens it, with no sale or client chosen before, between the dates given.
    Private Shared Function Tesoreria(ByVal desde As Date, ByVal hasta As Date) As FormVITesoreriaB1
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = 0
        VELTEVIK_LlaveActual5 = ""
        VELTEVIK_LlaveActual8 = ""
        VELTEVIK_LlaveActual9 = ""
        Dim f As New FormVITesoreriaB1
        f.Show()
        f.DTPDesde.Value = desde
        f.DTPHasta.Value = hasta
        Return f
    End Function

    ' A movement's sale picked in its screen: the sale of that IdAdmin chosen in the sales picker (FormVIAdminB).
    Private Shared Sub EligeVenta(ByVal d As Dialogos, ByVal t As FormVITesoreriaE2, ByVal idAdmin As String)
        d.AlVer = Sub(v)
                      Dim b = TryCast(v, FormVIAdminB)
                      If b Is Nothing Then Return
                      b.DGVBuscar.CurrentCell = Filas(b.DGVBuscar).First(Function(r) CStr(r.Cells("IdAdmin").Value) = idAdmin).Cells("Rut")
                      b.ButtonEditar.PerformClick()
                  End Sub
        t.ButtonAyudaAdmin.PerformClick()
    End Sub

    <Fact>
    Public Sub Tesoreria_ListaLosMovimientosDeLasFechas()
        Iniciar()
        Dim ano As Integer = Year(VELTEVIK_Fecha)
        Abre_Coneccion(False)
        Dim cmd As New SqlClient.SqlCommand("INSERT INTO VITesoreriaCab (Cliente, Empresa, IdTesoreria, NroMovto, Fecha, Glosa) VALUES (@c, @e, 9661, 9661, @f1, 'Pie'), (@c, @e, 9662, 9662, @f2, 'Cuota')", Conn)
        cmd.Parameters.AddWithValue("@c", VELTEVIK_Cliente)
        cmd.Parameters.AddWithValue("@e", VELTEVIK_Empresa)
        cmd.Parameters.AddWithValue("@f1", DateSerial(ano, 2, 10))
        cmd.Parameters.AddWithValue("@f2", DateSerial(ano, 8, 10))
        cmd.ExecuteNonQuery()
        Cierra_Coneccion()
        Using d As New Dialogos
            Using f = Tesoreria(DateSerial(ano, 1, 1), DateSerial(ano, 6, 30))
                f.ComboProyecto.Text = ""
                f.ButtonBuscar.PerformClick()
                Assert.Equal({9661L}, Filas(f.DGVBuscar).Select(Function(r) CLng(r.Cells("IdTesoreria").Value)).Where(Function(x) x > 9660).ToArray())
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Of three movements (saved as FormVITesoreriaE2 saves them), the list of the session's project and state Aprobado
    ' gives the approved one of a sale of that project, not the pending one nor another project's.
    <Fact>
    Public Sub Tesoreria_ListaPorProyectoDeLaVentaYAprobacion()
        Iniciar()
        Dim ano As Integer = Year(VELTEVIK_Fecha), ids As New List(Of Long)
        For Each v In {"7831 P1 Aprobado", "7831 P1 Pendiente", "7832 PK2 Aprobado"}
            Dim w() As String = v.Split(" "c)
            Ejecuta("INSERT INTO VIAdmin (Cliente, Empresa, IdAdmin, NroAdmin, CodProy, IdPer, Nombre) VALUES (@c, @e, " & w(0) & ", " & w(0) & ", '" & w(1) & "', 1, 'Proveedor Demo')")
            ids.Add(CLng(Ejecuta("exec TORVEREX_VITesoreriaCab_Grabar @IdTesoreria = 0, @Cliente = @c, @Empresa = @e, @IdAdmin = " & w(0) & ", @Fecha = '" & DateSerial(ano, 5, 5).ToString("yyyy-MM-dd") & "', @EstadoAprobado = '" & w(2) & "'")))
        Next
        Using d As New Dialogos
            Using f = Tesoreria(DateSerial(ano, 1, 1), DateSerial(ano, 12, 31))
                f.ComboEstadoAprobado.Text = "Aprobado"
                f.ButtonBuscar.PerformClick()
                Assert.Equal({ids(0)}, Filas(f.DGVBuscar).Select(Function(r) CLng(r.Cells("IdTesoreria").Value)).Where(Function(x) ids.Contains(x)))
            End Using
        End Using
    End Sub

    ' A movement made from Nuevo for a sale picked in its screen is listed with the sale's number, RUT and
    ' client, found by the sale's number, and opens again from Editar with them.
    <Fact>
    Public Sub Tesoreria_MovimientoDeUnaVentaSeListaYSeEdita()
        Iniciar()
        Ejecuta("INSERT INTO VIAdmin (Cliente, Empresa, IdAdmin, NroAdmin, CodProy, FEmision, IdPer, Rut, Nombre, RazonSocial) VALUES (@c, @e, 4701, 4701, 'P1', getdate(), 1, '77000000-9', 'Proveedor Demo', 'Proveedor Demo')")
        Dim ano As Integer = Year(VELTEVIK_Fecha)
        Using d As New Dialogos
            Dim editado As String = Nothing
            d.AlVer = Sub(w)
                          Dim t = TryCast(w, FormVITesoreriaE2)
                          If t Is Nothing Then Return
                          If Val(t.TxtIdTesoreria.Text) <> 0 Then editado = t.TxtNroAdmin.Text & " " & t.TxtRut.Text & " " & t.TxtNombre.Text : Return
                          Using d2 As New Dialogos
                              EligeVenta(d2, t, "4701")
                          End Using
                          t.txtGlosa.Text = "Cuota venta 4701"
                          t.DTPFecha.Value = DateSerial(ano, 11, 20)
                          t.ButtonGrabar.PerformClick()
                      End Sub
            Using f = Tesoreria(DateSerial(ano, 1, 1), DateSerial(ano, 12, 31))
                f.ButtonNuevo.PerformClick()
                f.TxtNroAdm.Text = "4701"
                f.ButtonBuscar.PerformClick()
                Dim fila = Filas(f.DGVBuscar).Single()
                Assert.Equal({"4701", "77000000-9", "Proveedor Demo"}, {"NroAdmin", "Rut", "Nombre"}.Select(Function(c) CStr(fila.Cells(c).Value)))
                f.DGVBuscar.CurrentCell = fila.Cells("Rut")
                f.ButtonEditar.PerformClick()
            End Using
            Assert.Equal("4701 77000000-9 Proveedor Demo", editado)
            Assert.DoesNotContain(d.Vistos, Function(v) v.StartsWith("MessageBoxForm"))
        End Using
    End Sub

    ' Tesoreria from the menu after a sale's Financiamiento: nothing of that sale is left preset in the list or in
    ' Nuevo, and a movement for a sale picked in its screen is saved and listed with the sale's client.
    <Fact>
    Public Sub Tesoreria_DelMenuTrasUnaVentaNoTraeSusValores()
        Iniciar()
        Ejecuta("INSERT INTO VIAdmin (Cliente, Empresa, IdAdmin, NroAdmin, CodProy, FEmision, IdPer, Rut, Nombre, RazonSocial) VALUES (@c, @e, 4702, 4702, 'P1', getdate(), 1, '77000000-9', 'Proveedor Demo', 'Proveedor Demo')")
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = 4702
            Using v As New FormVIAdminE
                v.Show()
                v.ButtonFinancia.PerformClick()
            End Using
            Dim filtros As String = Nothing, nuevo As String = Nothing, listado As String = Nothing
            Dim vistos As New List(Of String)
            d.AlVer = Sub(w)
                          Dim b = TryCast(w, FormVITesoreriaB1)
                          If b Is Nothing Then Return
                          filtros = b.TxtNombre.Text & "|" & b.TxtNroAdm.Text
                          Using d2 As New Dialogos
                              d2.AlVer = Sub(w2)
                                             Dim t = TryCast(w2, FormVITesoreriaE2)
                                             If t Is Nothing Then Return
                                             nuevo = Val(t.TxtIdAdmin.Text) & "|" & t.ButtonAyudaAdmin.Enabled
                                             Using d3 As New Dialogos
                                                 EligeVenta(d3, t, "4702")
                                                 t.txtGlosa.Text = "Cuota 4702"
                                                 t.ButtonGrabar.PerformClick()
                                                 vistos.AddRange(d3.Vistos)
                                             End Using
                                         End Sub
                              b.ButtonNuevo.PerformClick()
                              vistos.AddRange(d2.Vistos)
                          End Using
                          listado = String.Join(";", Filas(b.DGVBuscar).Where(Function(r) CStr(r.Cells("Glosa").Value) = "Cuota 4702").Select(Function(r) r.Cells("NroAdmin").Value & " " & r.Cells("Rut").Value & " " & r.Cells("Nombre").Value))
                      End Sub
            Dim m As New FormMenuPpal
            Try
                m.Show()
                m.TesoreríaToolStripMenuItem.PerformClick()
            Finally
                m.Dispose()
            End Try
            Assert.Equal("|", filtros)
            Assert.Equal("0|True", nuevo)
            Assert.Equal("4702 77000000-9 Proveedor Demo", listado)
            Assert.DoesNotContain(d.Vistos.Concat(vistos), Function(v) v.StartsWith("MessageBoxForm"))
        End Using
    End Sub

End Class
