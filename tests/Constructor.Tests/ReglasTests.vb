Imports Constructor

' The procedures of other verbs than save/search/delete, through the screens that call them: the
' period check, the sums of a document's lines, the password change, the profiles' rights rows.
Public Class ReglasTests

    ' Periodos Contables: the current month's period is created, a second one is refused; then the
    ' Vouchers entry opens and a two-line voucher is saved and listed with its totals.
    <Fact>
    Public Sub Periodo_AbreVouchersYUnVoucherSuma()
        Iniciar()
        Using d As New Dialogos
            ' A seed may hold the month's period already; then both saves are refused.
            Dim yaHabia As Boolean = Estado_Periodo(Year(VELTEVIK_Fecha), Month(VELTEVIK_Fecha)) <> ""
            For vez As Integer = 1 To 2
                VELTEVIK_AccionActual = "Nuevo"
                VELTEVIK_LlaveActual = 0
                Using p As New FormEPeriodos
                    p.Show()
                    p.ButtonGrabar.PerformClick()
                End Using
            Next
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
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            VELTEVIK_LlaveActual2 = ""
            VELTEVIK_LlaveActual3 = ""
            Dim id As String
            Using n As New FormVNotaVentaE
                n.Show()
                n.TxtIdPer.Text = "1"
                n.TxtRut.Text = "76.123.456-7"
                n.TxtFormaPago.Text = "Contado"
                n.TxtMoneda.Text = "Peso"
                n.TxtCambio.Text = "1"
                n.txtNombreDD.Text = "Obra Demo"
                n.ButtonGrabar.PerformClick()
                id = n.TxtIdOCabeza.Text
            End Using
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
                e.TxtRut.Text = "77.555.444-3"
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
    ' documents and the purchase document one of them was centralised from, as they are stored.
    <Fact>
    Public Sub LibroSinObra_LosDelLibroQueNingunDocumentoDeObraTiene()
        Iniciar()
        Abre_Coneccion(False)
        For Each l In {New With {.Id = 9301, .Dias = 0}, New With {.Id = 9302, .Dias = 0}, New With {.Id = 9303, .Dias = -400}}
            Dim cmd As New SqlClient.SqlCommand("insert into contlibrocabeza (Cliente, Empresa, IdLibroCabeza, TipoDoc, NroDoc, FechaDoc, Nombre) values (@c, @e, @id, 'FAC', @id, @f, 'Proveedor Libro')", Conn)
            cmd.Parameters.AddWithValue("@c", VELTEVIK_Cliente)
            cmd.Parameters.AddWithValue("@e", VELTEVIK_Empresa)
            cmd.Parameters.AddWithValue("@id", l.Id)
            cmd.Parameters.AddWithValue("@f", VELTEVIK_Fecha.Date.AddDays(l.Dias))
            cmd.ExecuteNonQuery()
        Next
        Dim doc As New SqlClient.SqlCommand("insert into compdoccabeza (Cliente, Empresa, Obra, IdCabeza, IdLibroCabeza) values (@c, @e, @o, 9301, 9301)", Conn)
        doc.Parameters.AddWithValue("@c", VELTEVIK_Cliente)
        doc.Parameters.AddWithValue("@e", VELTEVIK_Empresa)
        doc.Parameters.AddWithValue("@o", VELTEVIK_Obra)
        doc.ExecuteNonQuery()
        Cierra_Coneccion()
        Using b As New FormBuscadorUniversal
            b.ztipo = "LCDO"
            b.Show()
            Assert.Equal({9302L}, Filas(b.DGVBuscar).Select(Function(r) CLng(r.Cells("IdLibroCabeza").Value)).Where(Function(x) x > 9300).ToArray())
        End Using
    End Sub

End Class
