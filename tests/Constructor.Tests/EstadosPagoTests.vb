Imports Constructor
Imports Infragistics.Win.UltraWinGrid

' Estados de Pago: the contract types are those of the formats Configura Contrato uploads, and a new
' payment contract, with the contractor picked for it, is saved under the company and listed by
' Administracion EP; its Asignación's Enviar ends with its message (the client's supplier-portal
' setting, admin_Cliente's CONTROL1, holds none: no invitation is sent) and leaves it waiting for approval
' only where the work has approvers of assignments; a payment state takes its lines from its contract's
' assignment (Actualizar) and its locations' advance from Selec. Múltiple, which lists what earlier states paid at each, as its line screen reads it; an advance reopens in its currency; contracts are listed within their dates, and a
' deleted payment state takes its lines with it. Informe de Control EP lists the work's states, and its contracts without one.
' A purchase invoice's line offers to invoice the work's payment states and advances.
Public Class EstadosPagoTests

    <Fact>
    Public Sub Contrato_TomaElTipoDelFormatoSeListaYSeEnvia()
        Iniciar()
        Dim plantilla As String = IO.Path.Combine(IO.Path.GetTempPath(), "SubcontratoG.docx")
        IO.File.WriteAllText(plantilla, "plantilla")
        Using d As New Dialogos
            ' The upload screen with the Word file chosen, as its file dialog leaves it.
            d.AlVer = Sub(f)
                          Dim s = TryCast(f, FormVISubirFormatosEdit)
                          If s Is Nothing Then Return
                          s.Archivo.FileName = plantilla
                          s.TxtArchivo.Text = plantilla
                          s.ButtonGrabar.PerformClick()
                      End Sub
            VELTEVIK_LlaveActual2 = "EPago"
            Using c As New FormVIConfigFormatos
                c.Show()
                c.ButtonNuevo.PerformClick()
                Assert.Contains("SubcontratoG.docx", Filas(c.DGVBuscar).Select(Function(r) CStr(r.Cells("NombreArchivo").Value)))
            End Using

            ' Adm. EP > Nuevo: the basic data, then the contractor picked from Personas.
            Dim id As Long, tipo As String = ""
            d.AlVer = Sub(f)
                          Dim p = TryCast(f, FormBPersonas)
                          If p IsNot Nothing Then
                              p.ButtonBuscar.PerformClick()
                              p.DGVBuscar.CurrentCell = Filas(p.DGVBuscar).First(Function(r) CStr(r.Cells("Nombre").Value) = "Proveedor Demo").Cells("Nombre")
                              p.ButtonSeleccionar.PerformClick()
                          End If
                          Dim e = TryCast(f, FormEEPDatosBasicos)
                          If e IsNot Nothing Then
                              tipo = e.ComboTipoContrato.Text
                              e.ButtonEditar.PerformClick()
                              e.TxtEspecialidad.Text = "Moldajes G"
                              e.ButtonGrabar.PerformClick()
                              id = Val(e.TxtIdEPAdmin.Text)
                          End If
                      End Sub
            ' The contract screen as Administracion EP's Nuevo opens it (shown here without holding the test).
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            Using a As New FormEEPAdmin
                a.Show()
                Application.DoEvents()
                Assert.Equal({"EPago", "Proveedor Demo"}, {tipo, a.TxtNombre.Text})
            End Using
            VELTEVIK_AccionActual = "Buscar"
            Using b As New FormBEPAdmin
                b.Show()
                b.ButtonBuscar.PerformClick()
                Dim fila = Filas(b.DGVBuscar).Single(Function(r) CLng(r.Cells("IdEPAdmin").Value) = id)
                Assert.Equal("Proveedor Demo", CStr(fila.Cells("Nombre").Value))
            End Using
            Assert.DoesNotContain(d.Vistos, Function(v) v.StartsWith("MessageBoxForm"))

            ' Adm. EP > Asignación > Enviar.
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = id
            Using a As New FormEEPAsignacion
                a.Show()
                a.ButtonEnviar.PerformClick()
            End Using
            Assert.Equal("MessageBoxForm: Proceso terminado.", d.Vistos.Last())
        End Using
    End Sub

    ' Asignación > Enviar: the assignment waits for approval only where the work has approvers of assignments
    ' (Llena_EstadoAprobado asks for those of its kind): with an approver of Tratos alone it is approved at once,
    ' with one of Asignacion EP it is Por Aprobar.
    <Fact>
    Public Sub Asignacion_EsperaSoloAAprobadoresDeSuTipo()
        Iniciar()
        Ejecuta("INSERT INTO epadmincabeza (Cliente, Empresa, Obra, IdEPAdmin, NroContrato, IdPer, Rut, Nombre, Moneda, Estado, EstadoAprobado) VALUES (@c, @e, @o, 4731, 4731, 1, '77000000-9', 'Proveedor Demo', 'Peso', 'En digitacion', 'En digitacion'), (@c, @e, @o, 4732, 4732, 1, '77000000-9', 'Proveedor Demo', 'Peso', 'En digitacion', 'En digitacion')")
        Dim enviar = Function(id As Long) As String
                         VELTEVIK_AccionActual = "Editar"
                         VELTEVIK_LlaveActual = id
                         Using a As New FormEEPAsignacion
                             a.Show()
                             a.ButtonEnviar.PerformClick()
                             Return a.TxtEstadoAprobado.Text
                         End Using
                     End Function
        Using d As New Dialogos
            Try
                Ejecuta("exec TORVEREX_maprobaciones_grabar @Cliente = @c, @Empresa = @e, @Obra = @o, @Llave = 1, @TipoDoc = 'Tratos', @Usuario1 = 'ADMIN'")
                Assert.Equal("Aprobado", enviar(4731))
                Ejecuta("exec TORVEREX_maprobaciones_grabar @Cliente = @c, @Empresa = @e, @Obra = @o, @Llave = 1, @TipoDoc = 'Asignacion EP', @Usuario1 = 'ADMIN'")
                Assert.Equal("Por Aprobar", enviar(4732))
            Finally
                Ejecuta("DELETE FROM maprobaciones WHERE Cliente = @c AND Empresa = @e AND Obra = @o AND TipoDoc = 'Tratos'")
                Ejecuta("DELETE FROM maprobaciones WHERE Cliente = @c AND Empresa = @e AND Obra = @o AND TipoDoc = 'Asignacion EP'")
            End Try
        End Using
        Assert.Equal("Aprobado", CStr(Ejecuta("SELECT EstadoAprobado FROM epadmincabeza WHERE IdEPAdmin = 4731")))
    End Sub

    ' Actualizar: a payment state of a contract whose assignment is approved takes the two assigned resources
    ' as its lines, once however often it is pressed; 40 of the first accumulated on its line screen are its
    ' Suma (40,000 at 1000). The contract's next state takes the lines with those 40 as their previous amounts;
    ' 70 accumulated there pay 30: Suma and Neto 30,000, Total EP 35,700.
    <Fact>
    Public Sub Actualizar_TraeLaAsignacionConLoAnterior()
        Iniciar()
        Ejecuta("INSERT INTO epadmincabeza (Cliente, Empresa, Obra, IdEPAdmin, NroContrato, IdPer, Rut, Nombre, Moneda, EstadoAprobado) VALUES (@c, @e, @o, 4681, 4681, 1, '77000000-9', 'Proveedor Demo', 'Peso', 'Aprobado')")
        Ejecuta("INSERT INTO epadmindetalle (IdEPAdminDet, IdEPAdmin, TipoUbicacion, Descripcion, UnidadEP, CantAsig, Precio, TotAsig, Factor, Orden) VALUES (4681, 4681, 'Otro', 'Moldaje G46', 'm2', 100, 1000, 100000, 1, 1), (4682, 4681, 'Otro', 'Aseo G46', 'gl', 1, 5000, 5000, 1, 2)")
        Using d As New Dialogos
            Dim estado = Function() As FormEEPago
                             VELTEVIK_AccionActual = "Nuevo"
                             VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = 4681 : VELTEVIK_LlaveActual3 = 4681
                             Dim f As New FormEEPago
                             f.Show()
                             f.ButtonGrabar.PerformClick()
                             f.ButtonActualizar.PerformClick()
                             Return f
                         End Function
            Dim lineas = Function(f As FormEEPago) f.Grilla.Rows.Cast(Of UltraGridRow)().Select(Function(r) r.Cells("Nombre").Value & " " & CDbl(r.Cells("CantAnterior").Value) & " " & CDbl(r.Cells("TotAnterior").Value)).ToArray()
            ' The first line's Editar: its accumulated quantity typed (FormEEPagoEdit works out its total and what it pays).
            Dim avance = Sub(f As FormEEPago, cantidad As String)
                             d.AlVer = Sub(w)
                                           Dim l = TryCast(w, FormEEPagoEdit)
                                           If l Is Nothing Then Return
                                           Using d2 As New Dialogos
                                               l.TxtCantAvance.Text = cantidad
                                               GetType(Control).GetMethod("OnLostFocus", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(l.TxtCantAvance, {EventArgs.Empty})
                                               l.ButtonGrabar.PerformClick()
                                           End Using
                                       End Sub
                             f.Grilla.ActiveRow = f.Grilla.Rows(0)
                             f.ButtonRecEditar.PerformClick()
                             d.AlVer = Nothing
                         End Sub
            Dim totales = Function(f As FormEEPago) {CDbl(f.TxtSuma.Text), CDbl(f.TxtNeto.Text), CDbl(f.TxtTotalEP.Text)}
            Using f = estado()
                f.ButtonActualizar.PerformClick()
                Assert.Equal({"Moldaje G46 0 0", "Aseo G46 0 0"}, lineas(f))
                avance(f, "40")
                Assert.Equal({40000.0, 40000.0, 47600.0}, totales(f))
            End Using
            Using f = estado()
                Assert.Equal({"Moldaje G46 40 40000", "Aseo G46 0 0"}, lineas(f))
                avance(f, "70")
                Assert.Equal({30000.0, 30000.0, 35700.0}, totales(f))
            End Using
        End Using
    End Sub

    ' A line of location type Area with an analysis > Selec. Múltiple, in two payment states of its contract: the list gives
    ' the budget line's two locations (5 and 3, by the resource's 2 a unit) with what earlier states paid at each and the rest;
    ' 4,5 paid at Depto 101 in the first, the second lists them there (5,5 left), and 2 more are saved as the line screen
    ' reads them, the earlier 4,5 counted once: Acumulado 6,5, Anterior 4,5, A Pagar 2 (2.001 at 1000,5), as the grid shows.
    <Fact>
    Public Sub SelecMultiple_ListaLoAnteriorYGuardaAcumuladoYAPagar()
        Iniciar()
        Ejecuta("INSERT INTO epadmincabeza (Cliente, Empresa, Obra, IdEPAdmin, NroContrato, IdPer, Rut, Nombre, Moneda, EstadoAprobado) VALUES (@c, @e, @o, 4831, 4831, 1, '77000000-9', 'Proveedor Demo', 'Peso', 'Aprobado')")
        Ejecuta("INSERT INTO epadmindetalle (IdEPAdminDet, IdEPAdmin, TipoUbicacion, CodigoArea, Partida, IdDet, IdRec, IdAnalisis, Descripcion, UnidadEP, Precio, Factor, Orden) VALUES (4831, 4831, 'Area', 'A83', '000083', 4831, 'R83', 4831, 'Moldaje G83', 'm2', 1000.5, 1, 1)")
        Ejecuta("INSERT INTO obrapresupdet (IdDet, idppto, codigoarea, tipolinea, partida, descripcion) VALUES (4831, 4831, 'A83', 'P', '000083', 'Muros')")
        Ejecuta("INSERT INTO obrapresupanalisis (Cliente, Empresa, IdAnalisis, IdPpto, Partida, IdRec, Cantidad) VALUES (@c, @e, 4831, 4831, '000083', 'R83', 2)")
        Ejecuta("INSERT INTO obrapresupubic (Cliente, Empresa, Obra, CodigoArea, Partida, IdDet, GrupoUbic, Ubicacion, Cantidad) VALUES (@c, @e, @o, 'A83', '000083', 4831, 'P1', 'Depto 101', 5), (@c, @e, @o, 'A83', '000083', 4831, 'P1', 'Depto 102', 3)")
        Using d As New Dialogos
            ' A new state of the contract with its lines (Actualizar), its line's Editar > Selec. Múltiple: the list, the
            ' location paid, then the line screen's Acumulado, Anterior, A Pagar and its total, and the state's grid.
            Dim pagar = Function(cantidad As String) As String()
                            Dim vistos As New List(Of String)
                            VELTEVIK_AccionActual = "Nuevo"
                            VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = 4831 : VELTEVIK_LlaveActual3 = 4831
                            Using f As New FormEEPago
                                f.Show()
                                f.ButtonGrabar.PerformClick()
                                f.ButtonActualizar.PerformClick()
                                d.AlVer = Sub(w)
                                              Dim l = TryCast(w, FormEEPagoEdit)
                                              If l Is Nothing Then Return
                                              Using d2 As New Dialogos
                                                  d2.AlVer = Sub(w2)
                                                                 Dim m = TryCast(w2, FormBUbicacionesMultEP)
                                                                 If m Is Nothing Then Return
                                                                 vistos.AddRange(Filas(m.DGVBuscar).Select(Function(r) String.Join(" ", {r.Cells("Ubicacion").Value, CDbl(r.Cells("Cantidad").Value), CDbl(r.Cells("CantAnterior").Value), CDbl(r.Cells("CantSaldo").Value)})))
                                                                 m.DGVBuscar.CurrentCell = Filas(m.DGVBuscar).First().Cells("Ubicacion")
                                                                 GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(m.DGVBuscar, {EventArgs.Empty})
                                                                 m.TxtCantAvance.Text = cantidad
                                                                 m.ButtonGrabar.PerformClick()
                                                             End Sub
                                                  l.ButtonSelecMultiple.PerformClick()
                                              End Using
                                              vistos.Add(String.Join(" ", {l.TxtCantAvance.Text, l.TxtCantAnterior.Text, l.TxtCantAcum.Text, l.TxtTotAcum.Text}))
                                          End Sub
                                f.Grilla.ActiveRow = f.Grilla.Rows(0)
                                f.ButtonRecEditar.PerformClick()
                                d.AlVer = Nothing
                                vistos.Add(String.Join(" ", {"CantAvance", "CantAnterior", "CantAcum"}.Select(Function(n) CDbl(f.Grilla.Rows(0).Cells(n).Value))))
                            End Using
                            Return vistos.ToArray()
                        End Function
            Assert.Equal({"Depto 101 10 0 10", "Depto 102 6 0 6", "4,5000 0,0000 4,5000 4.502,25", "4,5 0 4,5"}, pagar("4,5"))
            Assert.Equal({"Depto 101 10 4,5 5,5", "Depto 102 6 0 6", "6,5000 4,5000 2,0000 2.001,00", "6,5 4,5 2"}, pagar("2"))
            Assert.Equal({"FormEEPagoEdit", "FormEEPagoEdit"}, d.Vistos.Select(Function(v) v.Split(":"c)(0)).ToArray())
        End Using
    End Sub

    ' Adelantos: an advance saved in Peso reopens in Peso (epadelantos.Moneda keeps the currency's name the screen sends).
    <Fact>
    Public Sub Adelanto_ReabreConSuMoneda()
        Iniciar()
        Ejecuta("INSERT INTO epadmincabeza (Cliente, Empresa, Obra, IdEPAdmin, NroContrato, IdPer, Rut, Nombre, Moneda, Neto, EstadoAprobado) VALUES (@c, @e, @o, 4691, 4691, 1, '77000000-9', 'Proveedor Demo', 'Peso', 100000, 'Aprobado')")
        Using d As New Dialogos
            VELTEVIK_LlaveActual2 = 4691 : VELTEVIK_LlaveActual3 = "Peso"
            VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0
            Using f As New FormEEPAdelantoEdit
                f.Show()
                f.TxtDescripcion.Text = "Adelanto G69"
                f.TxtNeto.Text = "10000"
                f.ButtonGrabar.PerformClick()
                VELTEVIK_LlaveActual = f.TxtIdEPAdelanto.Text
            End Using
            VELTEVIK_AccionActual = "Editar"
            Using f As New FormEEPAdelantoEdit
                f.Show()
                Assert.Equal({"Adelanto G69", "Peso"}, {f.TxtDescripcion.Text, f.TxtMoneda.Text})
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Estado de Pago > Facturar of two approved states: each without an invoice opens its invoicing (FormEEPFacturar), and
    ' once invoiced opens its own invoice (compdoccabeza_Buscarep: the purchase document of Origen EPago and IdOrigen the
    ' state).
    <Fact>
    Public Sub Facturar_AbreLaFacturaDeSuEstado()
        Iniciar()
        Ejecuta("INSERT INTO epadmincabeza (Cliente, Empresa, Obra, IdEPAdmin, NroContrato, IdPer, Rut, Nombre, Moneda, EstadoAprobado) VALUES (@c, @e, @o, 8131, 8131, 1, '77000000-9', 'Proveedor Demo', 'Peso', 'Aprobado')")
        Ejecuta("INSERT INTO epcabeza (IdEPCabeza, IdEPAdmin, NroEP, Estado, EstadoAprobado, Neto, Iva, TotalEP) VALUES (8131, 8131, 1, 'Aprobado', 'Aprobado', 1000, 190, 1190), (8132, 8131, 2, 'Aprobado', 'Aprobado', 2000, 380, 2380)")
        Dim abiertos As New List(Of String)
        Using d As New Dialogos
            d.AlVer = Sub(w)
                          Dim f = TryCast(w, FormEEPFacturar), c = TryCast(w, FormECompraDoc)
                          If f IsNot Nothing Then
                              f.TxtNroDoc.Text = "8" & f.TxtTotal.Text
                              abiertos.Add("Facturar " & f.TxtNroDoc.Text)
                              f.ButtonGrabar.PerformClick()
                          ElseIf c IsNot Nothing Then
                              abiertos.Add("Factura " & c.TxtNroDoc.Text)
                          End If
                      End Sub
            For Each id In {8131, 8132, 8131, 8132}
                VELTEVIK_AccionActual = "Editar" : VELTEVIK_LlaveActual = id : VELTEVIK_LlaveActual2 = 8131 : VELTEVIK_LlaveActual3 = 8131
                Using f As New FormEEPago
                    f.Show()
                    f.ButtonFacturar.PerformClick()
                End Using
            Next
        End Using
        Assert.Equal({"Facturar 81190", "Facturar 82380", "Factura 81190", "Factura 82380"}, abiertos)
    End Sub

    ' Estado de Pago > Facturar of two approved states, the first with no invoice (its invoicing saves one of 1190), the second
    ' taken by a line of a purchase document Segun E.Pago (200 of its 2000), which Facturar opens: Total Facturado shows what
    ' took each, and once unapproved Editar and Eliminar refuse both.
    <Fact>
    Public Sub Facturar_TomadoPorUnaLineaAbreSuDocumentoYLoSuma()
        Iniciar()
        Ejecuta("INSERT INTO epadmincabeza (Cliente, Empresa, Obra, IdEPAdmin, NroContrato, IdPer, Rut, Nombre, Moneda, EstadoAprobado) VALUES (@c, @e, @o, 9621, 9621, 1, '77000000-9', 'Proveedor Demo', 'Peso', 'Aprobado')")
        Ejecuta("INSERT INTO epcabeza (IdEPCabeza, IdEPAdmin, NroEP, Estado, EstadoAprobado, Neto, Iva, TotalEP) VALUES (9621, 9621, 1, 'Aprobado', 'Aprobado', 1000, 190, 1190), (9622, 9621, 2, 'Aprobado', 'Aprobado', 2000, 380, 2380)")
        Ejecuta("INSERT INTO compdoccabeza (Cliente, Empresa, Obra, IdCabeza, TipoDoc, NroDoc, IdPer, Moneda, Cambio, Neto, ClaseDoc) VALUES (@c, @e, @o, 9622001, 'Fac.Elect.', 96220, 1, 'Peso', 1, 200, 'Segun E.Pago')")
        Ejecuta("INSERT INTO compdocdetalle (IdDetalle, IdCabeza, IdGuia, Cantidad, Precio, SubTot) VALUES (9622001, 9622001, 9622, 1, 200, 200)")
        Dim abiertos As New List(Of String)
        Using d As New Dialogos
            d.AlVer = Sub(w)
                          Dim f = TryCast(w, FormEEPFacturar), c = TryCast(w, FormECompraDoc)
                          If f IsNot Nothing Then
                              f.TxtNroDoc.Text = "9" & f.TxtTotal.Text
                              abiertos.Add("Facturar " & f.TxtNroDoc.Text)
                              f.ButtonGrabar.PerformClick()
                          ElseIf c IsNot Nothing Then
                              abiertos.Add("Factura " & c.TxtNroDoc.Text)
                          End If
                      End Sub
            For Each id In {9621, 9622}
                VELTEVIK_AccionActual = "Editar" : VELTEVIK_LlaveActual = id : VELTEVIK_LlaveActual2 = 9621 : VELTEVIK_LlaveActual3 = 9621
                Using f As New FormEEPago
                    f.Show()
                    f.ButtonFacturar.PerformClick()
                    abiertos.Add(CDbl(f.TxtTotalFacturado.Text).ToString())
                End Using
            Next
            Ejecuta("UPDATE epcabeza SET EstadoAprobado = 'En digitacion' WHERE IdEPAdmin = 9621")
            d.Vistos.Clear()
            For Each id In {9621, 9622}
                VELTEVIK_AccionActual = "Editar" : VELTEVIK_LlaveActual = id : VELTEVIK_LlaveActual2 = 9621 : VELTEVIK_LlaveActual3 = 9621
                Using f As New FormEEPago
                    f.Show()
                    f.ButtonEditar.PerformClick()
                    f.ButtonEliminar.PerformClick()
                End Using
            Next
            Assert.Equal(Enumerable.Repeat("MessageBoxForm: Documento Facturado. Debe eliminar Factura para continuar.", 4), d.Vistos)
        End Using
        Assert.Equal({"Facturar 91190", "1000", "Factura 96220", "200"}, abiertos)
    End Sub

    ' Adelantos > Facturar of two advances of an approved contract: each without an invoice opens its invoicing
    ' (FormEEPAdelantoFacturar), and once invoiced opens its own invoice (CompDocCabeza_buscarepadelanto: Origen EPAdelanto,
    ' IdOrigen the advance).
    <Fact>
    Public Sub Adelanto_FacturarAbreSuFactura()
        Iniciar()
        Ejecuta("INSERT INTO epadmincabeza (Cliente, Empresa, Obra, IdEPAdmin, NroContrato, IdPer, Rut, Nombre, Moneda, EstadoAprobadoAdel) VALUES (@c, @e, @o, 8141, 8141, 1, '77000000-9', 'Proveedor Demo', 'Peso', 'Aprobado')")
        Ejecuta("INSERT INTO epadelantos (IdEPAdelanto, IdEPAdmin, Descripcion, Neto, Moneda) VALUES (8141, 8141, 'Adelanto A', 1000, 'Peso'), (8142, 8141, 'Adelanto B', 2000, 'Peso')")
        Dim abiertos As New List(Of String)
        Using d As New Dialogos
            d.AlVer = Sub(w)
                          Dim f = TryCast(w, FormEEPAdelantoFacturar), c = TryCast(w, FormECompraDoc)
                          If f IsNot Nothing Then
                              f.TxtNroDoc.Text = "8" & f.TxtNeto.Text
                              abiertos.Add("Facturar " & f.TxtNroDoc.Text)
                              f.ButtonGrabar.PerformClick()
                          ElseIf c IsNot Nothing Then
                              abiertos.Add("Factura " & c.TxtNroDoc.Text)
                          End If
                      End Sub
            VELTEVIK_AccionActual = "Editar" : VELTEVIK_LlaveActual = 8141
            Using a As New FormEEPAdelanto
                a.Show()
                For Each id In {8141L, 8142L, 8141L, 8142L}
                    a.DGVAdelantos.CurrentCell = Filas(a.DGVAdelantos).Single(Function(r) CLng(r.Cells("IdEPAdelanto").Value) = id).Cells("IdEPAdelanto")
                    a.ButtonFacturar.PerformClick()
                Next
            End Using
        End Using
        Assert.Equal({"Facturar 81000", "Facturar 82000", "Factura 81000", "Factura 82000"}, abiertos)
    End Sub

    ' Adelantos > Eliminar of two advances of a contract not approved, the first with its invoice (as its Facturar saves it:
    ' Origen EPAdelanto): the list shows the invoice's number and Neto as Facturado and refuses it; the second, with no
    ' invoice (Facturado 0), is deleted.
    <Fact>
    Public Sub Adelanto_EliminarRehusaElFacturado()
        Iniciar()
        Ejecuta("INSERT INTO epadmincabeza (Cliente, Empresa, Obra, IdEPAdmin, NroContrato, IdPer, Rut, Nombre, Moneda, EstadoAprobadoAdel) VALUES (@c, @e, @o, 8711001, 8711001, 1, '77000000-9', 'Proveedor Demo', 'Peso', 'En digitacion')")
        Ejecuta("INSERT INTO epadelantos (IdEPAdelanto, IdEPAdmin, Descripcion, Neto, Moneda) VALUES (8711001, 8711001, 'Adelanto A', 1000, 'Peso'), (8712001, 8711001, 'Adelanto B', 2000, 'Peso')")
        Ejecuta("INSERT INTO compdoccabeza (Cliente, Empresa, Obra, IdCabeza, TipoDoc, NroDoc, Origen, IdOrigen, Neto, Total) VALUES (@c, @e, @o, 8711001, 'Fac.Elect.', 87110, 'EPAdelanto', 8711001, 1000, 1190)")
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Editar" : VELTEVIK_LlaveActual = 8711001
            Using a As New FormEEPAdelanto
                a.Show()
                a.ButtonEditar.PerformClick()
                For Each id In {8711001L, 8712001L}
                    a.DGVAdelantos.CurrentCell = Filas(a.DGVAdelantos).Single(Function(r) CLng(r.Cells("IdEPAdelanto").Value) = id).Cells("IdEPAdelanto")
                    a.ButtonRecBorrar.PerformClick()
                Next
                Assert.Equal({"8711001 87110 1000"}, Filas(a.DGVAdelantos).Select(Function(r) r.Cells("IdEPAdelanto").Value & " " & r.Cells("NroDoc").Value & " " & CDbl(r.Cells("Facturado").Value)).ToArray())
            End Using
            Assert.Equal("MessageBoxForm: Adelanto con Factura. No se puede eliminar.", d.Vistos(0))
        End Using
    End Sub

    ' Adelantos of two advances of an approved contract, the first taken by a line of a purchase document Segun Adelanto EP
    ' (200 of its 300): the list shows that document's number and 200 as Facturado (so Eliminar refuses it), and its
    ' Facturar opens that document; the second, taken by none, shows 0 and its Facturar opens its invoicing.
    <Fact>
    Public Sub Adelanto_TomadoPorUnaLineaMuestraSuDocumento()
        Iniciar()
        Ejecuta("INSERT INTO epadmincabeza (Cliente, Empresa, Obra, IdEPAdmin, NroContrato, IdPer, Rut, Nombre, Moneda, EstadoAprobadoAdel) VALUES (@c, @e, @o, 9311001, 9311001, 1, '77000000-9', 'Proveedor Demo', 'Peso', 'Aprobado')")
        Ejecuta("INSERT INTO epadelantos (IdEPAdelanto, IdEPAdmin, Descripcion, Neto, Moneda) VALUES (9311001, 9311001, 'Adelanto C', 300, 'Peso'), (9312001, 9311001, 'Adelanto A', 100, 'Peso')")
        Ejecuta("INSERT INTO compdoccabeza (Cliente, Empresa, Obra, IdCabeza, TipoDoc, NroDoc, IdPer, Moneda, Cambio, Neto, ClaseDoc) VALUES (@c, @e, @o, 9311001, 'Fac.Elect.', 93110, 1, 'Peso', 1, 200, 'Segun Adelanto EP')")
        Ejecuta("INSERT INTO compdocdetalle (IdDetalle, IdCabeza, IdGuia, Cantidad, Precio, SubTot) VALUES (9311001, 9311001, 9311001, 1, 200, 200)")
        Dim abiertos As New List(Of String)
        Using d As New Dialogos
            d.AlVer = Sub(w)
                          Dim f = TryCast(w, FormEEPAdelantoFacturar), c = TryCast(w, FormECompraDoc)
                          If f IsNot Nothing Then abiertos.Add("Facturar " & f.TxtNeto.Text)
                          If c IsNot Nothing Then abiertos.Add("Factura " & c.TxtNroDoc.Text)
                      End Sub
            VELTEVIK_AccionActual = "Editar" : VELTEVIK_LlaveActual = 9311001
            Using a As New FormEEPAdelanto
                a.Show()
                Assert.Equal({"9311001 93110 200", "9312001  0"}, Filas(a.DGVAdelantos).Select(Function(r) r.Cells("IdEPAdelanto").Value & " " & r.Cells("NroDoc").Value & " " & CDbl(r.Cells("Facturado").Value)).ToArray())
                For Each id In {9311001L, 9312001L}
                    a.DGVAdelantos.CurrentCell = Filas(a.DGVAdelantos).Single(Function(r) CLng(r.Cells("IdEPAdelanto").Value) = id).Cells("IdEPAdelanto")
                    a.ButtonFacturar.PerformClick()
                Next
            End Using
        End Using
        Assert.Equal({"Factura 93110", "Facturar 100"}, abiertos)
    End Sub

    ' Administracion EP lists the contracts issued within its dates alone.
    <Fact>
    Public Sub Contratos_SeListanPorSusFechas()
        Iniciar()
        Ejecuta("INSERT INTO epadmincabeza (Cliente, Empresa, Obra, IdEPAdmin, NroContrato, IdPer, Nombre, FEmision) VALUES (@c, @e, @o, 7331, 7331, 1, 'Proveedor Demo', getdate()), (@c, @e, @o, 7332, 7332, 1, 'Proveedor Demo', '2015-01-05')")
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Buscar"
            VELTEVIK_LlaveActual3 = ""
            Using b As New FormBEPAdmin
                b.Show()
                b.DTPDesde.Value = VELTEVIK_Fecha.Date.AddDays(-1)
                b.ButtonBuscar.PerformClick()
                Dim ids = Filas(b.DGVBuscar).Select(Function(r) CLng(r.Cells("IdEPAdmin").Value)).ToList()
                Assert.Contains(7331L, ids)
                Assert.DoesNotContain(7332L, ids)
            End Using
        End Using
    End Sub

    ' Estado de Pago > Eliminar takes the state's lines and their locations with it; the contract's other state keeps its own.
    <Fact>
    Public Sub Eliminar_SeLlevaSusLineasYUbicaciones()
        Iniciar()
        Ejecuta("INSERT INTO epadmincabeza (Cliente, Empresa, Obra, IdEPAdmin, NroContrato, IdPer, Rut, Nombre, Moneda, EstadoAprobado) VALUES (@c, @e, @o, 7341, 7341, 1, '77000000-9', 'Proveedor Demo', 'Peso', 'Aprobado')")
        Ejecuta("INSERT INTO epcabeza (IdEPCabeza, IdEPAdmin, NroEP, Estado, EstadoAprobado) VALUES (7341, 7341, 1, 'En digitacion', 'En digitacion'), (7342, 7341, 2, 'En digitacion', 'En digitacion')")
        Ejecuta("INSERT INTO epdetalle (IdEPDetalle, IdEPCabeza, Nombre) VALUES (7341, 7341, 'Moldaje G73'), (7342, 7342, 'Moldaje G73')")
        Ejecuta("INSERT INTO epdetalleubic (IdEPDetalleUbic, IdEPDetalle, Ubicacion) VALUES (7341, 7341, 'U1'), (7342, 7342, 'U1')")
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Editar" : VELTEVIK_LlaveActual = 7342 : VELTEVIK_LlaveActual2 = 7341 : VELTEVIK_LlaveActual3 = 7341
            Using f As New FormEEPago
                f.Show()
                f.ButtonEliminar.PerformClick()
            End Using
        End Using
        Assert.Equal({1, 0, 1, 0}, {"epdetalle WHERE IdEPCabeza = 7341", "epdetalle WHERE IdEPCabeza = 7342", "epdetalleubic WHERE IdEPDetalle = 7341", "epdetalleubic WHERE IdEPDetalle = 7342"}.Select(Function(x) CInt(Ejecuta("SELECT count(*) FROM " & x))).ToArray())
    End Sub

    ' Informe de Control EP (FormInfEpControl) lists the work's payment states with their contract and its contractor's
    ' RUT, and Editar opens the state of the row chosen.
    <Fact>
    Public Sub InformeControlEP_ListaLosEstadosDePagoDeLaObra()
        Iniciar()
        Ejecuta("INSERT INTO epadmincabeza (Cliente, Empresa, Obra, IdEPAdmin, NroContrato, IdPer, Rut, Nombre, Moneda, EstadoAprobado) VALUES (@c, @e, @o, 7081, 7081, 1, '77000000-9', 'Proveedor Demo', 'Peso', 'Aprobado')")
        Using d As New Dialogos
            Dim ids As New List(Of String), abierto As String = ""
            For k As Integer = 1 To 2
                VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = 7081 : VELTEVIK_LlaveActual3 = 7081
                Using f As New FormEEPago
                    f.Show()
                    f.ButtonGrabar.PerformClick()
                    ids.Add(f.TxtIdEPCabeza.Text)
                End Using
            Next
            d.AlVer = Sub(w) If TypeOf w Is FormEEPago Then abierto = CType(w, FormEEPago).TxtIdEPCabeza.Text
            Using f As New FormInfEpControl
                f.Show()
                f.ButtonBuscar.PerformClick()
                Dim filas = f.DgvItem.Rows.Cast(Of UltraGridRow)().Where(Function(r) CStr(r.Cells("IDEpadmin").Value) = "7081").ToList()
                Assert.Equal(ids, filas.Select(Function(r) CStr(r.Cells("IdEPCabeza").Value)))
                Assert.All(filas, Sub(r) Assert.Equal("77000000-9", CStr(r.Cells("rut").Value)))
                f.DgvItem.ActiveRow = filas(1)
                f.ButtonEditar.PerformClick()
            End Using
            Assert.Equal(ids(1), abierto)
        End Using
    End Sub

    ' Informe de Control EP lists a contract without payment states as a row of its own, with no state, and Editar opens
    ' the contract.
    <Fact>
    Public Sub InformeControlEP_ListaLosContratosSinEstados()
        Iniciar()
        Ejecuta("INSERT INTO epadmincabeza (Cliente, Empresa, Obra, IdEPAdmin, NroContrato, IdPer, Rut, Nombre, Moneda, EstadoAprobado) VALUES (@c, @e, @o, 7611, 7611, 1, '77000000-9', 'Proveedor Demo', 'Peso', 'Aprobado')")
        Using d As New Dialogos
            Dim abierto As String = ""
            d.AlVer = Sub(w) If TypeOf w Is FormEEPAdmin Then abierto = CType(w, FormEEPAdmin).TxtIdEPAdmin.Text
            Using f As New FormInfEpControl
                f.Show()
                f.ButtonBuscar.PerformClick()
                Dim filas = f.DgvItem.Rows.Cast(Of UltraGridRow)().Where(Function(r) CStr(r.Cells("IDEpadmin").Value) = "7611").ToList()
                Assert.Equal({""}, filas.Select(Function(r) r.Cells("IdEPCabeza").Value.ToString()))
                f.DgvItem.ActiveRow = filas(0)
                f.ButtonEditar.PerformClick()
            End Using
            Assert.Equal("7611", abierto)
        End Using
    End Sub

    ' Documentos de Compra: the line of an invoice of the contractor Segun E.Pago (FormECompraDocEdit1) offers the payment state
    ' of the contractor's contract in the work, not that of its contract in another work; Segun Adelanto EP, the advance
    ' likewise.
    <Fact>
    Public Sub Factura_OfreceLosEstadosYAdelantosDeLaObra()
        Iniciar()
        Ejecuta("INSERT INTO epadmincabeza (Cliente, Empresa, Obra, IdEPAdmin, NroContrato, IdPer, Rut, Nombre, Moneda, EstadoAprobado) VALUES (@c, @e, @o, 8211, 8211, 1, '77000000-9', 'Proveedor Demo', 'Peso', 'Aprobado'), (@c, @e, 'OBRA2', 8212, 8212, 1, '77000000-9', 'Proveedor Demo', 'Peso', 'Aprobado')")
        Using d As New Dialogos
            For Each adm In {8211, 8212}
                VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = adm : VELTEVIK_LlaveActual3 = adm
                Using f As New FormEEPago
                    f.Show()
                    f.ButtonGrabar.PerformClick()
                End Using
                VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = adm : VELTEVIK_LlaveActual3 = "Peso"
                Using f As New FormEEPAdelantoEdit
                    f.Show()
                    f.TxtDescripcion.Text = "Adelanto G82"
                    f.TxtNeto.Text = "10000"
                    f.ButtonGrabar.PerformClick()
                End Using
            Next
            Dim ofrecidos As New List(Of String)
            d.AlVer = Sub(w)
                          Dim l = TryCast(w, FormECompraDocEdit1)
                          If l IsNot Nothing Then ofrecidos.Add(String.Join(",", Filas(l.DGVBuscar1).Select(Function(r) CStr(CType(r.DataBoundItem, DataRowView)("IdEPAdmin"))).Where(Function(x) x.StartsWith("821"))))
                      End Sub
            For Each x In {New With {.Clase = "EP", .Nro = "82111"}, New With {.Clase = "AEP", .Nro = "82112"}}
                VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = ""
                Using f As New FormECompraDoc
                    f.Show()
                    f.ComboTipoDoc.Text = "Fac.Elect."
                    f.TxtIdPer.Text = "1" : f.TxtRut.Text = "77000000-9" : f.TxtNroDoc.Text = x.Nro : f.TxtFormaPago.Text = "Contado"
                    If x.Clase = "EP" Then f.RadioButtonEP.Checked = True Else f.RadioButtonAEP.Checked = True
                    f.ButtonGrabar.PerformClick()
                    f.ButtonEditar.PerformClick()
                    f.ButtonRecNueva.PerformClick()
                End Using
            Next
            Assert.Equal({"8211", "8211"}, ofrecidos)
        End Using
    End Sub

    ' Documentos de Compra: a line Segun E.Pago offers, of two approved payment states of the work's contract, the one Estado
    ' de Pago > Facturar invoiced (its invoice holds no line) with nothing left, and the other whole.
    <Fact>
    Public Sub Factura_OfreceElEstadoFacturadoSinSaldo()
        Iniciar()
        Ejecuta("INSERT INTO epadmincabeza (Cliente, Empresa, Obra, IdEPAdmin, NroContrato, IdPer, Rut, Nombre, Moneda, EstadoAprobado) VALUES (@c, @e, @o, 9611, 9611, 1, '77000000-9', 'Proveedor Demo', 'Peso', 'Aprobado')")
        Ejecuta("INSERT INTO epcabeza (IdEPCabeza, IdEPAdmin, NroEP, Estado, EstadoAprobado, Neto, Iva, TotalEP) VALUES (9611, 9611, 1, 'Aprobado', 'Aprobado', 1000, 190, 1190), (9612, 9611, 2, 'Aprobado', 'Aprobado', 2000, 380, 2380)")
        Dim ofrecidos As New List(Of String)
        Using d As New Dialogos
            d.AlVer = Sub(w)
                          Dim f = TryCast(w, FormEEPFacturar), l = TryCast(w, FormECompraDocEdit1)
                          If f IsNot Nothing Then
                              f.TxtNroDoc.Text = "96110"
                              f.ButtonGrabar.PerformClick()
                          ElseIf l IsNot Nothing Then
                              l.ButtonBuscar1.PerformClick()
                              ofrecidos.AddRange(Filas(l.DGVBuscar1).Where(Function(r) CStr(r.Cells("IdCabeza").Value).StartsWith("961")).Select(Function(r) CStr(r.Cells("IdCabeza").Value) & " " & CDbl(r.Cells("SaldoFactura").Value)))
                          End If
                      End Sub
            VELTEVIK_AccionActual = "Editar" : VELTEVIK_LlaveActual = 9611 : VELTEVIK_LlaveActual2 = 9611 : VELTEVIK_LlaveActual3 = 9611
            Using f As New FormEEPago
                f.Show()
                f.ButtonFacturar.PerformClick()
            End Using
            VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = ""
            Using f As New FormECompraDoc
                f.Show()
                f.ComboTipoDoc.Text = "Fac.Elect."
                f.TxtIdPer.Text = "1" : f.TxtRut.Text = "77000000-9" : f.TxtNroDoc.Text = "96111" : f.TxtFormaPago.Text = "Contado"
                f.RadioButtonEP.Checked = True
                f.ButtonGrabar.PerformClick()
                f.ButtonEditar.PerformClick()
                f.ButtonRecNueva.PerformClick()
            End Using
        End Using
        Assert.Equal({"9611 0", "9612 2000"}, ofrecidos)
    End Sub

    ' Documentos de Compra: a line Segun Adelanto EP offers, of two advances of the work's contract, the one Adelantos >
    ' Facturar invoiced (its invoice holds no line) with nothing left, and the other whole.
    <Fact>
    Public Sub Factura_OfreceElAdelantoFacturadoSinSaldo()
        Iniciar()
        Ejecuta("INSERT INTO epadmincabeza (Cliente, Empresa, Obra, IdEPAdmin, NroContrato, IdPer, Rut, Nombre, Moneda, EstadoAprobadoAdel) VALUES (@c, @e, @o, 9321001, 9321001, 1, '77000000-9', 'Proveedor Demo', 'Peso', 'Aprobado')")
        Ejecuta("INSERT INTO epadelantos (IdEPAdelanto, IdEPAdmin, Descripcion, Neto, Moneda) VALUES (9321001, 9321001, 'Adelanto A', 100, 'Peso'), (9322001, 9321001, 'Adelanto C', 300, 'Peso')")
        Dim ofrecidos As New List(Of String)
        Using d As New Dialogos
            d.AlVer = Sub(w)
                          Dim f = TryCast(w, FormEEPAdelantoFacturar), l = TryCast(w, FormECompraDocEdit1)
                          If f IsNot Nothing Then
                              f.TxtNroDoc.Text = "93210"
                              f.ButtonGrabar.PerformClick()
                          ElseIf l IsNot Nothing Then
                              l.ButtonBuscar1.PerformClick()
                              ofrecidos.AddRange(Filas(l.DGVBuscar1).Where(Function(r) CStr(r.Cells("IdCabeza").Value).StartsWith("932")).Select(Function(r) CStr(r.Cells("IdCabeza").Value) & " " & CDbl(r.Cells("SaldoFactura").Value)))
                          End If
                      End Sub
            VELTEVIK_AccionActual = "Editar" : VELTEVIK_LlaveActual = 9321001
            Using a As New FormEEPAdelanto
                a.Show()
                a.DGVAdelantos.CurrentCell = Filas(a.DGVAdelantos).Single(Function(r) CLng(r.Cells("IdEPAdelanto").Value) = 9321001).Cells("IdEPAdelanto")
                a.ButtonFacturar.PerformClick()
            End Using
            VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = ""
            Using f As New FormECompraDoc
                f.Show()
                f.ComboTipoDoc.Text = "Fac.Elect."
                f.TxtIdPer.Text = "1" : f.TxtRut.Text = "77000000-9" : f.TxtNroDoc.Text = "93211" : f.TxtFormaPago.Text = "Contado"
                f.RadioButtonAEP.Checked = True
                f.ButtonGrabar.PerformClick()
                f.ButtonEditar.PerformClick()
                f.ButtonRecNueva.PerformClick()
            End Using
        End Using
        Assert.Equal({"9321001 0", "9322001 300"}, ofrecidos)
    End Sub

    ' Adelantos > Enviar of a contract with no advance yet (its total box empty): sent as an amount of 0, it ends with its
    ' message, approved at once where the work has no approvers of advances.
    <Fact>
    Public Sub Adelanto_EnviarSinAdelantosTermina()
        Iniciar()
        Ejecuta("INSERT INTO epadmincabeza (Cliente, Empresa, Obra, IdEPAdmin, NroContrato, IdPer, Rut, Nombre, Moneda, Estado, EstadoAprobadoAdel) VALUES (@c, @e, @o, 1201001, 1201001, 1, '77000000-9', 'Proveedor Demo', 'Peso', 'En digitacion', 'En digitacion')")
        Try
            Using d As New Dialogos
                VELTEVIK_AccionActual = "Editar" : VELTEVIK_LlaveActual = 1201001
                Using a As New FormEEPAdelanto
                    a.Show()
                    a.ButtonEnviar.PerformClick()
                    Assert.Equal("Aprobado", a.TxtEstadoAprobado.Text)
                End Using
                Assert.Equal("MessageBoxForm: Proceso terminado.", d.Vistos.Last())
            End Using
        Finally
            Ejecuta("DELETE FROM mestadosaprob WHERE Cliente = @c AND Empresa = @e AND numero = 1201001")
            Ejecuta("DELETE FROM mestados WHERE Cliente = @c AND Empresa = @e AND numero = 1201001")
            Ejecuta("DELETE FROM mauditoria WHERE Cliente = @c AND Empresa = @e AND numero = 1201001")
            Ejecuta("DELETE FROM epadmincabeza WHERE IdEPAdmin = 1201001")
        End Try
    End Sub

    ' Asignación > Editar > Eliminar of a line some payment state holds, in an assignment waiting for approval: refused, the
    ' assignment stays Por Aprobar (nothing changed, so it is not sent back to En digitacion).
    <Fact>
    Public Sub Asignacion_EliminarRehusadoSigueFaltandoAprobar()
        Iniciar()
        Ejecuta("INSERT INTO epadmincabeza (Cliente, Empresa, Obra, IdEPAdmin, NroContrato, IdPer, Rut, Nombre, Moneda, Estado, EstadoAprobado) VALUES (@c, @e, @o, 1202001, 1202001, 1, '77000000-9', 'Proveedor Demo', 'Peso', 'Pendiente', 'Por Aprobar')")
        Ejecuta("INSERT INTO epadmindetalle (IdEPAdminDet, IdEPAdmin, TipoUbicacion, Descripcion, UnidadEP, CantAsig, Precio, TotAsig, Factor, Orden) VALUES (1202001, 1202001, 'Otro', 'Moldaje G12', 'm2', 10, 1000, 10000, 1, 1)")
        Ejecuta("INSERT INTO epdetalle (IdEPDetalle, IdEPAdminDet, Nombre, CantAvance, TotAvance) VALUES (1202001, 1202001, 'Moldaje G12', 4, 4000)")
        Try
            Using d As New Dialogos
                VELTEVIK_AccionActual = "Editar" : VELTEVIK_LlaveActual = 1202001
                Using a As New FormEEPAsignacion
                    a.Show()
                    a.ButtonEditar.PerformClick()
                    a.Grilla.ActiveRow = a.Grilla.Rows(0)
                    a.ButtonRecBorrar.PerformClick()
                    Assert.Equal("Por Aprobar", a.TxtEstadoAprobado.Text)
                End Using
                Assert.Equal({"MessageBoxForm: Recurso con Estados de Pago. No se puede eliminar."}, d.Vistos)
            End Using
            Assert.Equal("Por Aprobar", CStr(Ejecuta("SELECT EstadoAprobado FROM epadmincabeza WHERE IdEPAdmin = 1202001")))
            Assert.Equal(1, CInt(Ejecuta("SELECT COUNT(*) FROM epadmindetalle WHERE IdEPAdmin = 1202001")))
        Finally
            Ejecuta("DELETE FROM epdetalle WHERE IdEPDetalle = 1202001")
            Ejecuta("DELETE FROM epadmindetalle WHERE IdEPAdmin = 1202001")
            Ejecuta("DELETE FROM epadmincabeza WHERE IdEPAdmin = 1202001")
        End Try
    End Sub

    ' Informes of a contract (as Asignación > Informes opens it) in a work whose budgets are not set (NULL): the screen
    ' opens on that contract, with no budget (0), as in a work whose budgets are 0.
    <Fact>
    Public Sub InformesEP_AbreEnObraSinPresupuestos()
        Iniciar()
        Ejecuta("INSERT INTO epadmincabeza (Cliente, Empresa, Obra, IdEPAdmin, NroContrato, IdPer, Rut, Nombre, Moneda, Estado) VALUES (@c, @e, @o, 1203001, 1203001, 1, '77000000-9', 'Proveedor Demo', 'Peso', 'Pendiente')")
        Try
            Ejecuta("UPDATE mobras SET IdPpto = NULL, IdPptoTrabajo = NULL WHERE Cliente = @c AND Empresa = @e AND Obra = @o")
            Using d As New Dialogos
                VELTEVIK_LlaveActual = 1203001 : VELTEVIK_LlaveActual2 = 0
                Using f As New FormInfEPago
                    f.Show()
                    Assert.Equal({"1203001", "1203001", "1203001"}, {f.TxtIdEPAdmin1.Text, f.TxtNroContrato1.Text, f.TxtNroContrato3.Text})
                    Assert.Equal({0L, 0L}, {f.wpptoO, f.wpptoW})
                End Using
                Assert.Empty(d.Vistos)
            End Using
        Finally
            Ejecuta("UPDATE mobras SET IdPpto = 0, IdPptoTrabajo = 0 WHERE Cliente = @c AND Empresa = @e AND Obra = @o")
            Ejecuta("DELETE FROM epadmincabeza WHERE IdEPAdmin = 1203001")
        End Try
    End Sub

End Class
