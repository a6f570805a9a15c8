Imports Constructor
Imports System.Reflection

' Ventas: a sales-note line rented for some days is listed to invoice when its days lie within the
' dates chosen and its note is of the work chosen, and the rooms' calendar shows its room taken on
' those days; a line typed by a sales product's code keeps its name; Venta (FormVentaDocE) offers the
' sales books' types, refuses a number only when repeated, warns of a client's pending guides and
' makes a factura from the client's sales note, whose lines then show what is invoiced and left of them, and checks a
' line against what its note line has left; NV por Facturar's Facturar invoices the lines marked; Documentos por
' Cobrar lists the documents left unpaid; a quotation reopens with its rate, client and conditions, and its line with the cost
' and margins typed; its lines, saved by a product's code, are listed with the product's name, edited and deleted; its
' Imprimir and Resumen de Compras open their own reports; Facturar Guías Electrónicas lists a guide and invoices it, and
' one imported from a file too; a payroll's discharge to sales notes is listed and reopens with its year; a
' document's Estado and Notas show its own, and those of a sales note made after one deleted too; a new quote takes the
' company's next number, and the quotes are listed by their state. A line's specific tax takes that tax's account.
' Venta's Grabar refused notes nothing; its Editar locks the Neto of a document sent, as its other amounts.
Public Class VentasTests

    ' Nuevo line of the sales note (FormVNotaVentaRECR), open.
    Private Shared Function NuevaLinea(ByVal nota As String) As FormVNotaVentaRECR
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = nota
        ' The line's Load copies these two shared keys into text, so a DBNull an earlier test's screen left in either
        ' (a grid's empty cell) stopped it ("Conversion from type 'DBNull' to type 'String'") in some class orders.
        ' LlaveActual3 is what ButtonDesdeRec sets; the use type (LlaveActual8) Notas de Venta leaves as the last screen set it.
        VELTEVIK_LlaveActual3 = "DesdeRecursos"
        VELTEVIK_LlaveActual8 = ""
        Dim l As New FormVNotaVentaRECR
        l.Show()
        Return l
    End Function

    ' A quotation (FormVCotizacionaE) saved from Nuevo for client 1, open.
    Private Shared Function CotizacionNueva() As FormVCotizacionaE
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        Dim f As New FormVCotizacionaE
        f.Show()
        f.TxtIdPer.Text = "1"
        f.TxtRut.Text = "77000000-9"
        f.ButtonGrabar.PerformClick()
        Return f
    End Function

    ' The lines NV por Facturar's grid shows.
    Private Shared Function Listadas(ByVal f As FormVentaNVporFacturar) As IEnumerable(Of DataRow)
        Dim grilla As Grilla = f.Controls.Find("Grilla2", True).OfType(Of Grilla)().Single()
        Return CType(grilla.DataSource, DataTable).Rows.Cast(Of DataRow)()
    End Function

    ' A sales document typed in Venta (FormVentaDocE) for the client and saved, paid cash at the office; the id it gets
    ' (0 when refused).
    Private Shared Function GrabaDocumento(ByVal f As FormVentaDocE, ByVal tipo As String, ByVal idPer As Integer, ByVal rut As String, ByVal nro As Integer) As String
        f.ComboTipoDoc.Text = tipo
        f.TxtIdPer.Text = idPer
        f.TxtRut.Text = rut
        f.TxtNroDoc.Text = nro
        f.TxtFormaPago.Text = "Contado"
        f.TxtUbicDocto.Text = "Oficina"
        f.ButtonGrabar.PerformClick()
        Return f.TxtIdCabeza.Text
    End Function

    <Fact>
    Public Sub LineaDeArriendo_PorFacturarYEnCalendario()
        Iniciar()
        Using d As New Dialogos
            Using l = NuevaLinea(NuevaNotaVenta())
                l.DTPDesde.Value = New Date(2027, 1, 14)
                l.DTPHasta.Value = New Date(2027, 1, 15)
                l.ComboBoxHabitacion.Text = "H-G1"
                l.TxtIdRec.Text = "HAB-G"
                l.TxtNombre.Text = "Habitacion G"
                l.TxtCantidad.Text = "2"
                l.TxtPrecio.Text = "30000"
                l.ButtonGrabar.PerformClick()
            End Using
            Assert.Contains("MessageBoxForm: Recurso grabado exitósamente", d.Vistos)
            d.Vistos.Clear()

            Using f As New FormVentaNVporFacturar
                f.xdesde = "porfacturar"
                f.Show()
                For Each desde In {New Date(2027, 1, 13), New Date(2027, 1, 15)}
                    f.DTPDesde.Value = desde
                    f.DTPHasta.Value = New Date(2027, 1, 20)
                    f.ButtonBuscar.PerformClick()
                    Dim lineas = Listadas(f).Where(Function(r) Convert.ToString(r("IdRec")) = "HAB-G")
                    Assert.Equal(If(desde.Day = 13, 1, 0), lineas.Count())
                Next
                ' The work chosen is the sales note's (its header's), not a column of the line.
                f.DTPDesde.Value = New Date(2027, 1, 13)
                f.ComboObra.Text = "OBRA-X"
                f.ButtonBuscar.PerformClick()
                Assert.DoesNotContain(Listadas(f), Function(r) Convert.ToString(r("IdRec")) = "HAB-G")
            End Using

            Using c As New FormVhabitacionCalend
                c.Show()
                c.DTPDesde.Value = New Date(2027, 1, 13)
                c.DTPHasta.Value = New Date(2027, 1, 16)
                c.ButtonBuscar.PerformClick()
                Dim pieza = Filas(c.DGVBuscar).Single(Function(r) CStr(r.Cells("ubicacion").Value) = "H-G1")
                Assert.Equal(New String() {"", "RESERVADO", "RESERVADO", ""},
                             {"13-01-2027", "14-01-2027", "15-01-2027", "16-01-2027"}.Select(Function(dia) CStr(pieza.Cells(dia).Value)).ToArray())
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' A line typed by a Ventas product's code (Productos: Ventamrecursos) is saved with that product's name and
    ' unit, which NV por Facturar lists as the item (not the client's name).
    <Fact>
    Public Sub NotaVenta_LineaDeProductoDeVentas()
        Iniciar()
        Ejecuta("INSERT INTO Ventamrecursos (Cliente, Empresa, IdRecurso, IdRec, Nombre, Unidad, Vigente) VALUES (@c, @e, 4601, 'PV-4601', 'Arriendo Grua V', 'DIA', 'Si')")
        Using d As New Dialogos
            Using l = NuevaLinea(NuevaNotaVenta())
                ' The code typed; leaving its box fills the name and unit from the product.
                l.TxtIdRec.Text = "PV-4601"
                GetType(Control).GetMethod("OnLostFocus", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(l.TxtIdRec, {EventArgs.Empty})
                Assert.Equal("Arriendo Grua V", l.TxtNombre.Text)
                l.TxtCantidad.Text = "3"
                l.TxtPrecio.Text = "50000"
                l.ButtonGrabar.PerformClick()
            End Using
            Assert.Contains("MessageBoxForm: Recurso grabado exitósamente", d.Vistos)
            Using f As New FormVentaNVporFacturar
                f.xdesde = "porfacturar"
                f.Show()
                f.ButtonBuscar.PerformClick()
                Dim linea = Listadas(f).Single(Function(r) Convert.ToString(r("IdRec")) = "PV-4601")
                Assert.Equal("Arriendo Grua V", Convert.ToString(linea("Nombre")))
                Assert.Equal("DIA", Convert.ToString(linea("Unidad")))
            End Using
        End Using
    End Sub

    ' NV por Facturar: each line shows its note's customer's RazonSocial, and the Cliente box, by part of
    ' the name, lists that customer's notes alone.
    <Fact>
    Public Sub NVporFacturar_ClienteDeLaNota()
        Iniciar()
        Ejecuta("INSERT INTO mpersonas (Cliente1, Empresa, IdPer, Rut, Nombre, RazonSocial, Cliente) VALUES (@c, @e, 9090, '9090-9', 'Beta G90', 'Cliente Beta G90', 'Si')")
        Using d As New Dialogos
            Dim ids = {NuevaNotaVenta(), NuevaNotaVenta("9090")}
            Ejecuta("INSERT INTO Ventaocdetalle (IdODetalle, IdOCabeza, IdRec, Nombre, Cantidad, Precio, SubTot, desde, Hasta) VALUES (9091, " & ids(0) &
                    ", 'R90', 'Linea G90', 1, 100, 100, '2027-02-10', '2027-02-11'), (9092, " & ids(1) & ", 'R90', 'Linea G90', 1, 100, 100, '2027-02-10', '2027-02-11')")
            Dim vistas As New List(Of String)
            Using f As New FormVentaNVporFacturar
                f.xdesde = "porfacturar"
                f.Show()
                f.DTPDesde.Value = New Date(2027, 2, 1) : f.DTPHasta.Value = New Date(2027, 2, 28)
                For Each cliente In {"", "beta g90"}
                    f.TxtRazonSocial.Text = cliente
                    f.ButtonBuscar.PerformClick()
                    vistas.Add(String.Join(", ", Listadas(f).Where(Function(r) Convert.ToString(r("IdRec")) = "R90").Select(Function(r) r("IdODetalle") & " " & Convert.ToString(r("RazonSocial")))))
                Next
            End Using
            Assert.Equal({"9091 Proveedor Demo, 9092 Cliente Beta G90", "9092 Cliente Beta G90"}, vistas.ToArray())
        End Using
    End Sub

    ' Venta: the type list holds the sales books' types alone; a number is refused only when a document of the
    ' same type, number and client exists; the pending-guide warning comes for a client with a guide.
    <Fact>
    Public Sub Venta_NumeroRepetidoYGuiasPendientes()
        Iniciar()
        Ejecuta("INSERT INTO mpersonas (Cliente1, Empresa, IdPer, Rut, Nombre, RazonSocial, Vigente, Cliente) VALUES (@c, @e, 4511, '45110000-1', 'Cliente Venta A', 'Cliente Venta A SpA', 'Si', 'Si'), (@c, @e, 4512, '45120000-2', 'Cliente Venta B', 'Cliente Venta B SpA', 'Si', 'Si')")
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            Using f As New FormVentaDocE
                f.Show()
                Dim tipos = f.ComboTipoDoc.Items.Cast(Of Object)().Select(Function(x) CStr(x)).ToList()
                Assert.Contains("Fac.Vta.Elect.", tipos)
                Assert.Contains("NCr.Vta.Elect.", tipos)
                Assert.DoesNotContain("Fac.Elect.", tipos)
                Assert.DoesNotContain("GDp.Compra", tipos)
                ' Each document as Grabar saves it: the id it gets (0 when refused) and the messages shown.
                Dim graba = Function(tipo As String, idPer As Integer, rut As String, nro As Integer) As String
                                If f.ButtonNuevo.Enabled Then f.ButtonNuevo.PerformClick()
                                d.Vistos.Clear()
                                Return GrabaDocumento(f, tipo, idPer, rut, nro)
                            End Function
                Assert.NotEqual("0", graba("Bol.Vta.Elect.", 4511, "45110000-1", 4511))
                Assert.DoesNotContain(d.Vistos, Function(v) v.Contains("guias pendientes"))
                ' The same number of another type, or for another client, is another document.
                Assert.NotEqual("0", graba("Fac.Vta.Elect.", 4511, "45110000-1", 4511))
                Assert.NotEqual("0", graba("Bol.Vta.Elect.", 4512, "45120000-2", 4511))
                Assert.DoesNotContain(d.Vistos, Function(v) v.Contains("ya fue ingresado"))
                Assert.Equal("0", graba("Bol.Vta.Elect.", 4511, "45110000-1", 4511))
                Assert.Contains("MessageBoxForm: Nº de documento ya fue ingresado en la misma Sucursal.", d.Vistos)
                Assert.NotEqual("0", graba("Guia Desp.Elect.", 4512, "45120000-2", 4512))
                Assert.DoesNotContain(d.Vistos, Function(v) v.Contains("guias pendientes"))
                graba("Fac.Vta.Elect.", 4512, "45120000-2", 4513)
                Assert.Contains(d.Vistos, Function(v) v.Contains("Cliente tiene guias pendientes"))
                graba("Fac.Vta.Elect.", 4511, "45110000-1", 4513)
                Assert.DoesNotContain(d.Vistos, Function(v) v.Contains("guias pendientes"))
            End Using
        End Using
    End Sub

    ' Venta > Sel. Mult. Notas V.: a factura saved for a client takes the lines of that client's sales notes it
    ' picks (another client's are not offered), reopens with the client's name, and a new document shows none.
    <Fact>
    Public Sub Venta_FacturaDesdeNotaDeVenta()
        Iniciar()
        Ejecuta("INSERT INTO mpersonas (Cliente1, Empresa, IdPer, Rut, Nombre, RazonSocial, Vigente, Cliente) VALUES (@c, @e, 4521, '45210000-1', 'Cliente Venta C', 'Cliente Venta C SpA', 'Si', 'Si')")
        Using d As New Dialogos
            For Each nota In {New With {.IdPer = "1", .IdRec = "PV-4521"}, New With {.IdPer = "4521", .IdRec = "PV-4522"}}
                Using l = NuevaLinea(NuevaNotaVenta(nota.IdPer))
                    l.TxtIdRec.Text = nota.IdRec
                    l.TxtNombre.Text = "Producto " & nota.IdRec
                    l.TxtCantidad.Text = "2"
                    l.TxtPrecio.Text = "1000"
                    l.ButtonGrabar.PerformClick()
                End Using
            Next
            d.Vistos.Clear()
            Dim ofrecidas As New List(Of String)
            d.AlVer = Sub(v)
                          Dim p = TryCast(v, FormVentaNVProductosDoc)
                          If p Is Nothing Then Return
                          ofrecidas.AddRange(Filas(p.DGVBuscar).Select(Function(r) CStr(r.Cells("IdRec").Value)))
                          Filas(p.DGVBuscar).First(Function(r) CStr(r.Cells("IdRec").Value) = "PV-4521").Cells("Sel").Value = True
                          p.ButtonAgregar.PerformClick()
                      End Sub
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            Dim factura As String
            Using f As New FormVentaDocE
                f.Show()
                factura = GrabaDocumento(f, "Fac.Vta.Elect.", 1, "77000000-9", 4521)
                Assert.NotEqual("0", factura)
                f.ButtonLlenarOCMult.PerformClick()
                Assert.Contains("PV-4521", ofrecidas)
                Assert.DoesNotContain("PV-4522", ofrecidas)
                Assert.Equal({"PV-4521"}, Filas(f.DGVRecursos).Select(Function(r) CStr(r.Cells("IdRec").Value)))
            End Using
            d.AlVer = Nothing
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = factura
            Using f As New FormVentaDocE
                f.Show()
                Assert.Equal("Proveedor Demo", f.TxtNombre.Text)
            End Using
            ' A new document has no lines of its own yet (its lines are read when the form is activated).
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            Using f As New FormVentaDocE
                f.Show()
                GetType(Form).GetMethod("OnActivated", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f, {EventArgs.Empty})
                Assert.Empty(Filas(f.DGVRecursos))
            End Using
            Assert.DoesNotContain(d.Vistos, Function(v) v.StartsWith("MessageBoxForm: System"))
        End Using
    End Sub

    ' A new sales note with a line of 2 at 1000 for each product code given.
    Private Shared Function NotaConLineas(ByVal ParamArray codigos() As String) As String
        Dim nota As String = NuevaNotaVenta()
        For Each codigo In codigos
            Using l = NuevaLinea(nota)
                l.TxtIdRec.Text = codigo
                l.TxtNombre.Text = "Producto " & codigo
                l.TxtCantidad.Text = "2"
                l.TxtPrecio.Text = "1000"
                l.ButtonGrabar.PerformClick()
            End Using
        Next
        Return nota
    End Function

    ' A sales note's lines invoiced through Venta's Sel. Mult. Notas V. (the factura's lines keep the note line they
    ' came from): NV por Facturar no longer lists the line invoiced in full and shows what the other has left, and the
    ' note's own grid shows each line's invoiced quantity and amount and its balance.
    <Fact>
    Public Sub NotaVenta_LineasFacturadasYSusSaldos()
        Iniciar()
        Using d As New Dialogos
            Dim nota As String = NotaConLineas("PV-4541", "PV-4542")
            d.AlVer = Sub(v)
                          Dim p = TryCast(v, FormVentaNVProductosDoc)
                          If p Is Nothing Then Return
                          For Each r In Filas(p.DGVBuscar).Where(Function(x) {"PV-4541", "PV-4542"}.Contains(CStr(x.Cells("IdRec").Value)))
                              r.Cells("Sel").Value = True
                              If CStr(r.Cells("IdRec").Value) = "PV-4542" Then r.Cells("Cantidad").Value = 1
                          Next
                          p.ButtonAgregar.PerformClick()
                      End Sub
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            Using f As New FormVentaDocE
                f.Show()
                GrabaDocumento(f, "Fac.Vta.Elect.", 1, "77000000-9", 4541)
                f.ButtonLlenarOCMult.PerformClick()
            End Using
            d.AlVer = Nothing
            Using f As New FormVentaNVporFacturar
                f.xdesde = "porfacturar"
                f.Show()
                f.ButtonBuscar.PerformClick()
                Assert.Equal({"PV-4542 1 1000"}, Listadas(f).Where(Function(r) {"PV-4541", "PV-4542"}.Contains(CStr(r("IdRec")))).
                             Select(Function(r) r("IdRec") & " " & Val(r("CantCompra") & "") & " " & Val(r("Saldo") & "")))
            End Using
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = nota
            Using n As New FormVNotaVentaE
                n.Show()
                Assert.Equal({"PV-4541 2 2000 0", "PV-4542 1 1000 1000"}, Filas(n.DGVRecursos).Select(Function(r) r.Cells("IdRec").Value & " " &
                             Val(r.Cells("CantCompra").Value & "") & " " & Val(r.Cells("TotalCompra").Value & "") & " " & Val(r.Cells("Saldo").Value & "")))
            End Using
            Assert.DoesNotContain(d.Vistos, Function(v) v.StartsWith("MessageBoxForm: System"))
        End Using
    End Sub

    ' NV por Facturar > Facturar (Peso, rate 1), which reads its grid by position: each line marked becomes an electronic
    ' document of what is left of it, whose line keeps the note line (idguia), and leaves the list; the other stays. The
    ' document reopens in Emisión DTE as a Fac.Vta.Elect. (its code 33) still PENDIENTE.
    <Fact>
    Public Sub NVporFacturar_FacturarHaceElDocumentoDeLaLinea()
        Iniciar()
        Using d As New Dialogos
            NotaConLineas("PV-4551", "PV-4552")
            Dim linea = Ejecuta("SELECT IdODetalle FROM Ventaocdetalle WHERE IdRec = 'PV-4551'")
            d.Vistos.Clear()
            Using f As New FormVentaNVporFacturar
                f.xdesde = "porfacturar"
                f.Show()
                f.ButtonBuscar.PerformClick()
                Dim grilla As Grilla = f.Controls.Find("Grilla2", True).OfType(Of Grilla)().Single()
                grilla.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow)().Single(Function(r) CStr(r.Cells("IdRec").Value) = "PV-4551").Cells("Sel").Value = True
                f.ButtonSeleccionar.PerformClick()
                Assert.Equal({"MessageBoxForm: Se han facturado 1 Documentos con exito"}, d.Vistos)
                Dim documento = Ejecuta("SELECT IdDTECabeza FROM FE_DocDetalle WHERE idguia = " & linea)
                Assert.Equal({2000D, 2D, 2000D}, {CDec(Ejecuta("SELECT MntNeto FROM FE_DocCabeza WHERE IdDTECabeza = " & documento)),
                             CDec(Ejecuta("SELECT QtyItem FROM FE_DocDetalle WHERE idguia = " & linea)), CDec(Ejecuta("SELECT SubTot FROM FE_DocDetalle WHERE idguia = " & linea))})
                Assert.Equal({"PV-4552"}, Listadas(f).Select(Function(r) CStr(r("IdRec"))).Where(Function(c) {"PV-4551", "PV-4552"}.Contains(c)))
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = documento
            End Using
            Using f As New FormDTEVentaDocE
                f.Show()
                Assert.Equal({"Fac.Vta.Elect.", aEstadoDTE(0)}, {f.ComboTipoDoc.Text, f.TxtEstadoDTE.Text})
            End Using
        End Using
    End Sub

    ' NV por Facturar > Facturar of two lines whose second note has no due date: that document's header is not saved,
    ' so its line is saved under none and stays listed, while the first is counted invoiced and leaves the list.
    <Fact>
    Public Sub NVporFacturar_CabeceraQueFallaNoSeCuenta()
        Iniciar()
        Using d As New Dialogos
            NotaConLineas("PV-4561")
            Dim sinVence As String = NotaConLineas("PV-4562")
            Ejecuta("UPDATE Ventaoccabeza SET FechaVence = NULL WHERE IdOCabeza = " & sinVence)
            Dim linea = Ejecuta("SELECT IdODetalle FROM Ventaocdetalle WHERE IdRec = 'PV-4562'")
            d.Vistos.Clear()
            Using f As New FormVentaNVporFacturar
                f.xdesde = "porfacturar"
                f.Show()
                f.ButtonBuscar.PerformClick()
                Dim grilla As Grilla = f.Controls.Find("Grilla2", True).OfType(Of Grilla)().Single()
                For Each r In grilla.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow)().Where(Function(x) {"PV-4561", "PV-4562"}.Contains(CStr(x.Cells("IdRec").Value)))
                    r.Cells("Sel").Value = True
                Next
                f.ButtonSeleccionar.PerformClick()
                Assert.Equal("MessageBoxForm: Se han facturado 1 Documentos con exito", d.Vistos.Last())
                Assert.Null(Ejecuta("SELECT IdDTECabeza FROM FE_DocDetalle WHERE idguia = " & linea))
                Assert.Equal({"PV-4562"}, Listadas(f).Select(Function(r) CStr(r("IdRec"))).Where(Function(c) {"PV-4561", "PV-4562"}.Contains(c)))
            End Using
        End Using
    End Sub

    ' Venta, a line of a sales-note line (FormVentaDocEdit1 on a document of class Segun N.Venta, which no Venta screen
    ' saves: its header is written here): a second line over what the first left of the note line is refused.
    <Fact>
    Public Sub VentaDocLinea_NoSuperaLaLineaDeNotaDeVenta()
        Iniciar()
        Ejecuta("INSERT INTO ventadoccabeza (Cliente, Empresa, Obra, IdCabeza, TipoDoc, ClaseDoc, IdPer, Moneda, Cambio) VALUES (@c, @e, @o, 4543, 'Fac.Vta.Elect.', 'Segun N.Venta', 1, 'Peso', 1)")
        Using d As New Dialogos
            Using l = NuevaLinea(NuevaNotaVenta())
                l.TxtIdRec.Text = "PV-4543"
                l.TxtNombre.Text = "Producto PV-4543"
                l.TxtCantidad.Text = "2"
                l.TxtPrecio.Text = "1000"
                l.ButtonGrabar.PerformClick()
            End Using
            Dim linea = Ejecuta("SELECT IdODetalle FROM Ventaocdetalle WHERE IdRec = 'PV-4543'")
            d.Vistos.Clear()
            For Each cantidad In {1, 2}
                VELTEVIK_LlaveActual = 0
                VELTEVIK_LlaveActual2 = 4543
                Using f As New FormVentaDocEdit1
                    f.Show()
                    f.TxtIdGuia.Text = linea
                    f.TxtCantidad.Text = cantidad
                    f.TxtPrecioMoneda.Text = "400"
                    f.TxtPrecio.Text = "400"
                    f.TxtSubTot.Text = 400 * cantidad
                    f.ButtonGrabar.PerformClick()
                End Using
            Next
            Assert.Equal({"MessageBoxForm: Grabado Exitosamente", "MessageBoxForm: Cantidad supera a la ordenada en :-1"}, d.Vistos)
        End Using
    End Sub

    ' Venta, a line of a document of class Segun G.Despacho (FormVentaDocEdit1) offers the customer's two guides (GDp.Venta),
    ' not the invoice itself, and picks the first with what is left of it: 10.000 less the 4.000 an invoice of guides took;
    ' its Grabar refuses 6.001 and saves 6.000.
    <Fact>
    Public Sub VentaDocLinea_TomaElSaldoDeLaGuia()
        Iniciar()
        Ejecuta("INSERT INTO ventadoccabeza (Cliente, Empresa, Obra, IdCabeza, TipoDoc, EsGuia, NroDoc, ClaseDoc, IdPer, Moneda, Cambio, Neto) VALUES (@c, @e, @o, 8751001, 'GDp.Venta', 'Si', 87510, '', 1, 'Peso', 1, 10000), " &
                "(@c, @e, @o, 8752001, 'GDp.Venta', 'Si', 87520, '', 1, 'Peso', 1, 5000), (@c, @e, @o, 8759001, 'Fac.Vta.Elect.', 'No', 87590, 'Segun G.Despacho', 1, 'Peso', 1, 4000)")
        Ejecuta("INSERT INTO ventadocdetalle (IdDetalle, IdCabeza, IdGuia, Cantidad, Precio, SubTot) VALUES (8759001, 8759001, 8751001, 1, 4000, 4000)")
        Using d As New Dialogos
            VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = 8759001
            Using f As New FormVentaDocEdit1
                f.Show()
                Assert.Equal({"8751001", "8752001"}, Filas(f.DGVBuscar1).Select(Function(r) CStr(r.Cells("IdCabeza").Value)).Where(Function(x) x.StartsWith("875")).ToArray())
                f.DGVBuscar1.CurrentCell = Filas(f.DGVBuscar1).First(Function(r) CStr(r.Cells("IdCabeza").Value) = "8751001").Cells("NroDoc")
                f.ButtonSeleccionar1.PerformClick()
                Assert.Equal({"8751001", "6.000,00", "Facturacion Guía de Despacho Nro.87510 Obra:OBRA1"}, {f.TxtIdGuia.Text, f.TxtPrecioMoneda.Text, f.TxtNombre.Text})
                f.TxtSubTot.Text = "6.001,00" : f.ButtonGrabar.PerformClick()
                f.ButtonSeleccionar1.PerformClick() : f.ButtonGrabar.PerformClick()
            End Using
            Assert.Equal("MessageBoxForm: El valor ingresado excede el saldo por facturar.", d.Vistos(0))
        End Using
        Assert.Equal(10000.0, CDbl(Ejecuta("SELECT SUM(SubTot) FROM ventadocdetalle WHERE IdGuia = 8751001")))
    End Sub

    ' Venta, a saved line of a dollar invoice of guides (FormVentaDocEdit1, rate 950) edited: its guide of US$ 10 is all
    ' taken by the line (9.500 pesos), so 19.000 pesos (US$ 20) is refused and 9.025 (US$ 9,50) saved; the line's own
    ' amount is given back in dollars, not in pesos.
    <Fact>
    Public Sub VentaDocLinea_EditadaEnDolaresNoSuperaLaGuia()
        Iniciar()
        Ejecuta("INSERT INTO ventadoccabeza (Cliente, Empresa, Obra, IdCabeza, TipoDoc, EsGuia, NroDoc, ClaseDoc, IdPer, Moneda, Cambio, Neto) VALUES (@c, @e, @o, 9121001, 'GDp.Venta', 'Si', 91210, '', 1, 'Dolar', 950, 10), " &
                "(@c, @e, @o, 9121002, 'Fac.Vta.Elect.', 'No', 91220, 'Segun G.Despacho', 1, 'Dolar', 950, 10)")
        Ejecuta("INSERT INTO ventadocdetalle (IdDetalle, IdCabeza, IdGuia, Cantidad, PrecioMoneda, Precio, DescDet, SubTot, LineaExenta, ConStock, ImpuestoRecupera, ImpuestoPorc, ImpuestoValor, ClaseDoc) " &
                "VALUES (9121002, 9121002, 9121001, 1, 10, 9500, 0, 9500, 'No', 'No', 'No', 0, 0, 'Segun G.Despacho')")
        Using d As New Dialogos
            VELTEVIK_LlaveActual = 9121002 : VELTEVIK_LlaveActual2 = 9121002
            Using f As New FormVentaDocEdit1
                f.Show()
                f.TxtPrecioMoneda.Text = "20,00" : f.TxtSubTot.Text = "19.000,00" : f.ButtonGrabar.PerformClick()
                f.TxtPrecioMoneda.Text = "9,50" : f.TxtSubTot.Text = "9.025,00" : f.ButtonGrabar.PerformClick()
            End Using
            Assert.Equal({"MessageBoxForm: El valor ingresado excede el saldo por facturar.", "MessageBoxForm: Grabado Exitosamente"}, d.Vistos)
        End Using
        Assert.Equal(9025.0, CDbl(Ejecuta("SELECT SubTot FROM ventadocdetalle WHERE IdDetalle = 9121002")))
    End Sub

    ' Venta, the line of an approved invoice of guides (FormVentaDocEdit1) opens limited from its first load: the message
    ' says so, the guides' search is off and its notes can't be typed.
    <Fact>
    Public Sub VentaDocLinea_DeDocumentoAprobadoAbreLimitada()
        Iniciar()
        Ejecuta("INSERT INTO ventadoccabeza (Cliente, Empresa, Obra, IdCabeza, TipoDoc, EsGuia, NroDoc, ClaseDoc, IdPer, Moneda, Cambio, EstadoAprobado) VALUES (@c, @e, @o, 9122001, 'Fac.Vta.Elect.', 'No', 91221, 'Segun G.Despacho', 1, 'Peso', 1, 'Aprobado')")
        Using d As New Dialogos
            VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = 9122001
            Using f As New FormVentaDocEdit1
                f.Show()
                Assert.Equal({"MessageBoxForm: Documento aprobado. Acceso limitado a edicion."}, d.Vistos)
                Assert.Equal({False, True}, {f.PanelBusqueda.Enabled, f.TxtNotas.ReadOnly})
            End Using
        End Using
    End Sub

    ' Calendario de habitaciones (FormVhabitacionCalend): a double-click on a room's name, not on a day, opens no booking.
    <Fact>
    Public Sub Calendario_ClicEnLaPiezaNoAbreReserva()
        Iniciar()
        Ejecuta("INSERT INTO Zhabitaciones (Cliente, Empresa, Ubicacion) VALUES (@c, @e, 'H-912')")
        Using d As New Dialogos
            Using c As New FormVhabitacionCalend
                c.Show()
                Dim pieza = Filas(c.DGVBuscar).Single(Function(r) CStr(r.Cells("ubicacion").Value) = "H-912")
                c.DGVBuscar.CurrentCell = pieza.Cells("ubicacion")
                GetType(DataGridView).GetMethod("OnCellDoubleClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(c.DGVBuscar, {New DataGridViewCellEventArgs(pieza.Cells("ubicacion").ColumnIndex, pieza.Index)})
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Notas de Venta > Rec. Recibidos of a note line invoiced by an electronic invoice (NV por Facturar's: class Segun N.Venta,
    ' its line's idguia) and by a sales document (its line's IdODetalle): both are listed, not the electronic line of the
    ' note's other line, each with its type, number and total, and Ver opens each in its screen.
    <Fact>
    Public Sub NotaVentaRecibidos_SonLosDocumentosDeLaLinea()
        Iniciar()
        Using d As New Dialogos
            Dim nota = NuevaNotaVenta()
            Ejecuta("INSERT INTO Ventaocdetalle (IdODetalle, IdOCabeza, IdRec, Nombre, Cantidad, Precio, SubTot) VALUES (8761001, " & nota & ", 'PV-8761', 'Linea G87', 2, 1000, 2000), (8761002, " & nota & ", 'PV-8762', 'Linea G87', 2, 1000, 2000)")
            Ejecuta("INSERT INTO FE_DocCabeza (Cliente, Empresa, Obra, IdDTECabeza, TipoDTE, Folio, FchEmis, MntTotal, ClaseDoc) VALUES (@c, @e, @o, 8761001, 33, 87610, '2026-03-10', 1190, 'Segun N.Venta')")
            Ejecuta("INSERT INTO FE_DocDetalle (IdDTEDetalle, IdDTECabeza, idguia, NmbItem) VALUES (8761001, 8761001, 8761001, 'Linea G87'), (8761002, 8761001, 8761002, 'Linea G87')")
            Ejecuta("INSERT INTO ventadoccabeza (Cliente, Empresa, Obra, IdCabeza, TipoDoc, NroDoc, FechaDoc, Total, ClaseDoc, IdPer) VALUES (@c, @e, @o, 8761002, 'Factura', 87620, '2026-03-11', 2380, 'Segun N.Venta', 1)")
            Ejecuta("INSERT INTO ventadocdetalle (IdDetalle, IdCabeza, IdODetalle, Nombre) VALUES (8761002, 8761002, 8761001, 'Linea G87')")
            Dim vistos As New List(Of String)
            d.AlVer = Sub(w)
                          Dim b = TryCast(w, FormVentaBRecursosFactruados)
                          If b Is Nothing Then Return
                          For Each r In Filas(b.DGVBuscar)
                              vistos.Add(r.Cells("Tipodte").Value & " " & r.Cells("folio").Value & " " & CDbl(r.Cells("Total").Value))
                              b.DGVBuscar.CurrentCell = r.Cells("folio")
                              Using m As New Dialogos
                                  GetType(DataGridView).GetMethod("OnCellContentClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(b.DGVBuscar, {New DataGridViewCellEventArgs(0, r.Index)})
                                  vistos.AddRange(m.Vistos.Select(Function(x) x.Split(":"c)(0)).Distinct())
                              End Using
                          Next
                      End Sub
            VELTEVIK_AccionActual = "Editar" : VELTEVIK_LlaveActual = nota
            Using n As New FormVNotaVentaE
                n.Show()
                n.DGVRecursos.CurrentCell = Filas(n.DGVRecursos).First(Function(r) CLng(r.Cells("IdODetalle").Value) = 8761001).Cells("IdRec")
                n.ButtonRecRecibidos.PerformClick()
            End Using
            Assert.Equal({"33 87610 1190", "FormDTEVentaDocE", "0 87620 2380", "FormVentaDocE"}, vistos)
        End Using
    End Sub

    ' Venta > Nuevo (por recursos) line of a factura with a recoverable specific tax: of two taxes saved in their screen
    ' (FormEImpEspecifico, ILA81A and ILA81B), the line takes the account of the tax typed, not the other's.
    <Fact>
    Public Sub VentaDocLinea_ImpuestoEspecificoTomaSuCuenta()
        Iniciar()
        Using d As New Dialogos
            For Each x In {({"ILA81A", "2104481"}), ({"ILA81B", "2104482"})}
                VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = ""
                Using f As New FormEImpEspecifico
                    f.Show()
                    f.TxtCodigo.Text = x(0) : f.TxtNombre.Text = "Ila " & x(0) : f.TxtCuenta.Text = x(1) : f.TxtPorc.Text = "10"
                    f.ButtonGrabar.PerformClick()
                End Using
            Next
            Dim cuentas As New List(Of String)
            VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0
            Using f As New FormVentaDocE
                f.Show()
                GrabaDocumento(f, "Fac.Vta.Elect.", 1, "77000000-9", 8181)
                For Each codigo In {"ILA81A", "ILA81B"}
                    f.RadioButton2.Checked = True
                    d.AlVer = Sub(w)
                                  Dim l = TryCast(w, FormVentaDocEdit1)
                                  If l Is Nothing Then Return
                                  l.ComboConImpEspecifico.Text = "Si" : l.TxtImpuestoTipo.Text = codigo : l.ComboImpuestoRecupera.Text = "Si"
                                  GetType(Control).GetMethod("OnLostFocus", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(l.ComboImpuestoRecupera, {EventArgs.Empty})
                                  cuentas.Add(l.TxtImpuestoCuenta.Text)
                              End Sub
                    f.ButtonLlenarOCMult.PerformClick()
                Next
            End Using
            Assert.Equal({"2104481", "2104482"}, cuentas.ToArray())
        End Using
    End Sub

    ' Ventas > Documentos por Cobrar: its Buscar lists the work's electronic sales documents that their payments
    ' (saved from the document's Pago) leave unpaid, with what was paid and what is left; one paid in full or
    ' annulled is not listed.
    <Fact>
    Public Sub DocumentosPorCobrar_ListaLosNoPagados()
        Iniciar()
        Ejecuta("INSERT INTO FE_DocCabeza (Cliente, Empresa, Obra, IdDTECabeza, TipoDTE, Folio, FchEmis, RUTRecep, RznSocRecep, MntTotal, EstadoDoc) VALUES " &
                "(@c, @e, @o, 4531, 33, 4531, '2026-03-10', '77000000-9', 'Proveedor Demo', 1000, 'Pendiente'), " &
                "(@c, @e, @o, 4532, 33, 4532, '2026-03-11', '77000000-9', 'Proveedor Demo', 500, 'Pendiente'), " &
                "(@c, @e, @o, 4533, 33, 4533, '2026-03-12', '77000000-9', 'Proveedor Demo', 700, 'Anulada')")
        Using d As New Dialogos
            For Each pago In {New With {.Id = 4531, .Monto = "400"}, New With {.Id = 4532, .Monto = ""}}
                d.AlVer = Sub(w)
                              Dim p = TryCast(w, FormDTEVentaPagoE)
                              If p Is Nothing Then Return
                              p.TxtFormaPago.Text = "Transferencia"
                              If pago.Monto <> "" Then p.TxtMonto.Text = pago.Monto
                              p.ButtonGrabar.PerformClick()
                          End Sub
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = pago.Id
                Using b As New FormDteVentaPagoB
                    b.Show()
                    b.ButtonNuevoPago.PerformClick()
                End Using
            Next
            Dim listados As List(Of String) = Nothing
            d.AlVer = Sub(w)
                          Dim f = TryCast(w, FormVentaNVporFacturar)
                          If f Is Nothing Then Return
                          f.ButtonBuscarC.PerformClick()
                          listados = Listadas(f).Where(Function(r) Val(r("IdOcabeza") & "") > 4530 AndAlso Val(r("IdOcabeza") & "") < 4540).
                              Select(Function(r) CStr(r("Folio")) & " " & CInt(r("Pagado")) & " " & CInt(r("Saldo"))).ToList()
                      End Sub
            Dim m As New FormMenuPpal
            Try
                m.Show()
                m.PorFacturarToolStripMenuItem.PerformClick()
            Finally
                m.Dispose()
            End Try
            Assert.Equal({"4531 400 600"}, listados)
            Assert.DoesNotContain(d.Vistos, Function(v) v.StartsWith("MessageBoxForm"))
        End Using
    End Sub

    ' A sales document (Venta) and an electronic one of the same id each list the payment made from their own Pago
    ' (FormVentaDocE's, of kind Doc; FormDteVentaPagoB's, of kind Dt).
    <Fact>
    Public Sub Pagos_CadaDocumentoListaLosDeSuTipo()
        Iniciar()
        Dim monto As String = ""
        Dim montos = Function(g As DataGridView) Filas(g).Select(Function(r) CDbl(r.Cells("MontoCredito").Value)).ToArray()
        Using d As New Dialogos
            d.AlVer = Sub(w)
                          Dim p = TryCast(w, FormDTEVentaPagoE)
                          If p Is Nothing Then Return
                          p.TxtFormaPago.Text = "Transferencia"
                          p.TxtMonto.Text = monto
                          p.ButtonGrabar.PerformClick()
                      End Sub
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            Using f As New FormVentaDocE
                f.Show()
                Dim id As String = GrabaDocumento(f, "Fac.Vta.Elect.", 1, "77000000-9", 6921)
                Ejecuta("INSERT INTO FE_DocCabeza (Cliente, Empresa, Obra, IdDTECabeza, TipoDTE, Folio, MntTotal) VALUES (@c, @e, @o, " & id & ", 33, 6921, 100)")
                monto = "100"
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = id
                Using b As New FormDteVentaPagoB
                    b.Show()
                    b.ButtonNuevoPago.PerformClick()
                    Assert.Equal({100.0}, montos(b.DGVPago))
                End Using
                monto = "200"
                f.ButtonNuevoPago.PerformClick()
                Assert.Equal({200.0}, montos(f.DGVPago))
            End Using
        End Using
    End Sub

    ' Fact. Electrónica > a document's Pagos (FormDteVentaPagoB): of two payments, Eliminar removes the one clicked and the
    ' other stays (the grid's IdDetalle1 and the delete's @IdDTEDetalle are the payment's IdDetalle).
    <Fact>
    Public Sub Pagos_EliminarQuitaElElegido()
        Iniciar()
        Ejecuta("INSERT INTO FE_DocCabeza (Cliente, Empresa, Obra, IdDTECabeza, TipoDTE, Folio, MntTotal) VALUES (@c, @e, @o, 8101, 33, 8101, 300)")
        Dim monto As String = ""
        Using d As New Dialogos
            d.AlVer = Sub(w)
                          Dim p = TryCast(w, FormDTEVentaPagoE)
                          If p Is Nothing Then w.Controls.OfType(Of Button)().FirstOrDefault(Function(x) x.DialogResult = DialogResult.Yes)?.PerformClick() : Return
                          p.TxtFormaPago.Text = "Transferencia"
                          p.TxtMonto.Text = monto
                          p.ButtonGrabar.PerformClick()
                      End Sub
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = 8101
            Using b As New FormDteVentaPagoB
                b.Show()
                For Each monto In {"100", "200"}
                    b.ButtonNuevoPago.PerformClick()
                Next
                b.DGVPago.CurrentCell = Filas(b.DGVPago).Single(Function(r) CDbl(r.Cells("MontoCredito").Value) = 200).Cells("MontoCredito")
                b.ButtonEliminarPago.PerformClick()
                Assert.Equal({100.0}, Filas(b.DGVPago).Select(Function(r) CDbl(r.Cells("MontoCredito").Value)).ToArray())
            End Using
        End Using
    End Sub

    ' Seguimiento Email's state list (FormSeguimientoEmailB, list 3 written in the exec) holds the entries saved in that
    ' list of the sales code tables (FormVentaGlosas), not another list's.
    <Fact>
    Public Sub SeguimientoEmail_EstadosSonLosDeSuLista()
        Iniciar()
        Using d As New Dialogos
            For Each g In {New With {.Lista = 3, .Nombre = "Enviado 69"}, New With {.Lista = 4, .Nombre = "Otra lista 69"}}
                VELTEVIK_AccionActual = "Buscar"
                VELTEVIK_LlaveActual = g.Lista
                Using f As New FormVentaGlosas
                    f.Show()
                    f.TxtNombre.Text = g.Nombre
                    f.ButtonGrabar.PerformClick()
                End Using
            Next
            Using s As New FormSeguimientoEmailB
                s.Show()
                Dim estados = s.ComboEstado.Items.Cast(Of DataRowView)().Select(Function(r) CStr(r("Nombre"))).ToList()
                Assert.Contains("Enviado 69", estados)
                Assert.DoesNotContain("Otra lista 69", estados)
            End Using
        End Using
    End Sub

    ' Cotización (FormVCotizacionaE): a quotation saved from Nuevo, then saved again with one of its conditions ticked
    ' and the rate typed as 950,5, reopens as its search's Editar opens it with that rate, its client's name and that
    ' condition alone ticked.
    <Fact>
    Public Sub Cotizacion_ReabreConCambioClienteYCondiciones()
        Iniciar()
        Ejecuta("INSERT INTO VentaCotizacionCond (Cliente, Empresa, IdCondicion, Orden, Nombre) VALUES (@c, @e, 9561, 1, 'Plazo de entrega'), (@c, @e, 9562, 2, 'Validez')")
        Dim marcadas = Function(f As FormVCotizacionaE) Filas(f.DGVCondiciones).Where(Function(r) CBool(r.Cells("Sel").Value)).Select(Function(r) CStr(r.Cells("idCondicion").Value)).ToList()
        Using d As New Dialogos
            Dim id As String
            Using f As FormVCotizacionaE = CotizacionNueva()
                f.TxtCambio.Text = "950,5"
                f.TabDetalle.SelectedTab = f.TabPage3
                Filas(f.DGVCondiciones).Single(Function(r) CStr(r.Cells("idCondicion").Value) = "9561").Cells("Sel").Value = True
                f.ButtonGrabar.PerformClick()
                id = f.TxtIdCotizacion.Text
            End Using
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = id
            Using f As New FormVCotizacionaE
                f.Show()
                f.TabDetalle.SelectedTab = f.TabPage3
                Assert.Equal({"950,5", "Proveedor Demo"}, {f.TxtCambio.Text, f.TxtNombre.Text})
                Assert.Equal({"9561"}, marcadas(f))
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Cotización: two quotes made in the screen take the company's next numbers, which it shows after the save.
    <Fact>
    Public Sub Cotizacion_NuevaTomaElNumeroSiguiente()
        Iniciar()
        Using d As New Dialogos
            Dim nros As New List(Of Long)
            For Each vez In {1, 2}
                Using f = CotizacionNueva()
                    nros.Add(CLng(f.TxtNroCotObra.Text))
                End Using
            Next
            Assert.NotEqual(0L, nros(0))
            Assert.Equal(nros(0) + 1, nros(1))
        End Using
    End Sub

    ' Cotizaciones (FormVCotizacionB) of Estado Terminado list the quote terminated (its Terminar), not the other one.
    <Fact>
    Public Sub Cotizaciones_SeListanPorSuEstado()
        Iniciar()
        Using d As New Dialogos
            Dim ids As New List(Of String)
            For Each terminada In {True, False}
                Using f = CotizacionNueva()
                    If terminada Then f.ButtonTerminar.PerformClick()
                    ids.Add(f.TxtIdCotizacion.Text)
                End Using
            Next
            VELTEVIK_AccionActual = "Buscar" : VELTEVIK_LlaveActual = ""
            Using b As New FormVCotizacionB
                b.Show()
                b.ComboEstadoCot.Text = aEstadoDoc(2)
                b.ButtonBuscar.PerformClick()
                Assert.Equal({ids(0)}, Filas(b.DGVBuscar).Select(Function(r) CStr(CType(r.DataBoundItem, DataRowView)("IdCotizacion"))).Where(Function(x) ids.Contains(x)).ToArray())
            End Using
        End Using
    End Sub

    ' A quotation line (FormCotizacionVentaRECR, opened as Cotización's Nuevo line opens it, on a quotation header
    ' written as Cotización saves it) of cost 1.500 and margin 12,5% (1.688): reopened as Cotización's Editar opens
    ' it, it shows its cost and margins as they were typed.
    <Fact>
    Public Sub CotizacionLinea_CostoYMargenesReabrenComoSeEscribieron()
        Iniciar()
        Using d As New Dialogos
            Ejecuta("INSERT INTO VentaCotizacioncabeza (Cliente, Empresa, Obra, IdCotizacion, IdPer, RUT, Moneda, Cambio) VALUES (@c, @e, @o, 9551, 1, '77000000-9', 'Peso', 1)")
            Dim linea As String
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            VELTEVIK_LlaveActual2 = 9551
            VELTEVIK_LlaveActual8 = ""
            Using l As New FormCotizacionVentaRECR
                l.Show()
                l.TxtIdRec.Text = "101"
                l.TxtNombre.Text = "Cemento"
                l.TxtCantidad.Text = 1
                l.TxtCosto.Focus()
                l.TxtCosto.Text = "1.500"
                l.TxtPorcMargen1.Focus()
                l.TxtPorcMargen1.Text = "12,5"
                l.TxtPorcMargen2.Focus()
                l.ButtonGrabar.PerformClick()
                linea = l.txtCotDetalle.Text
            End Using
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = linea
            Using l As New FormCotizacionVentaRECR
                l.Show()
                Assert.Equal({"1.500", "12,50", "1.688"}, {l.TxtCosto.Text, l.TxtPorcMargen1.Text, l.TxtMargen1.Text})
            End Using
        End Using
    End Sub

    ' A quotation line of cost 12,4 on a header whose currency is at 800 the day: reopened, its converted cost is
    ' 12,4 x 800 = 9.920, not that of the cost rounded first (9.600).
    <Fact>
    Public Sub CotizacionLinea_CostoConDecimalesSeConvierteSinRedondear()
        Iniciar()
        Ejecuta("INSERT INTO mconversionmoneda (Cliente, Empresa, Moneda, Fecha, ValorPesos) VALUES (@c, @e, 'Dolar 102', '" & VELTEVIK_Fecha.ToString("yyyy-MM-dd") & "', 800)")
        Ejecuta("INSERT INTO VentaCotizacioncabeza (Cliente, Empresa, Obra, IdCotizacion, IdPer, RUT, Moneda, Cambio) VALUES (@c, @e, @o, 10201, 1, '77000000-9', 'Dolar 102', 800)")
        Ejecuta("INSERT INTO VentaCotizacionDetalle (IdCotDetalle, IdCotizacion, IdRec, Nombre, Cantidad, Costo, tipo, señalInformativa) VALUES (10202, 10201, '101', 'Cemento', 1, 12.4, '', 'No')")
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = 10202
            VELTEVIK_LlaveActual2 = 10201
            VELTEVIK_LlaveActual8 = ""
            Using l As New FormCotizacionVentaRECR
                l.Show()
                Assert.Equal("9.920", l.TxtCostoMoneda.Text)
            End Using
        End Using
    End Sub

    ' The line screens of a sales note (FormVNotaVentaRECR) and of a quotation (FormCotizacionVentaRECR) read their own
    ' header, the second of two, and show its currency.
    <Fact>
    Public Sub LineaNueva_LeeLaMonedaDeSuCabecera()
        Iniciar()
        Ejecuta("INSERT INTO Ventaoccabeza (Cliente, Empresa, Obra, IdOCabeza, IdPer, Rut, Moneda, Cambio) VALUES (@c, @e, @o, 6901, 1, '77000000-9', 'Peso', 1), (@c, @e, @o, 6902, 1, '77000000-9', 'Dolar', 950)")
        Ejecuta("INSERT INTO VentaCotizacioncabeza (Cliente, Empresa, Obra, IdCotizacion, IdPer, RUT, Moneda, Cambio) VALUES (@c, @e, @o, 6911, 1, '77000000-9', 'Peso', 1), (@c, @e, @o, 6912, 1, '77000000-9', 'Dolar', 950)")
        Using d As New Dialogos
            Using l = NuevaLinea("6902")
                Assert.Equal("Dolar", l.LblMoneda.Text)
            End Using
            VELTEVIK_LlaveActual2 = 6912
            VELTEVIK_LlaveActual8 = ""
            Using l As New FormCotizacionVentaRECR
                l.Show()
                Assert.Equal("Dolar", l.LblMoneda.Text)
            End Using
        End Using
    End Sub

    ' A sales note's line stored without a quantity, opened in its line screen (FormVNotaVentaRECR) by its key: it loads
    ' its price, and quantity 0, as its other line screen (FormVNotaVentaEE) reads it.
    <Fact>
    Public Sub LineaSinCantidad_SeAbre()
        Iniciar()
        Ejecuta("INSERT INTO Ventaoccabeza (Cliente, Empresa, Obra, IdOCabeza, IdPer, Rut, Moneda, Cambio) VALUES (@c, @e, @o, 11648, 1, '77000000-9', 'Peso', 1)")
        Ejecuta("INSERT INTO Ventaocdetalle (IdODetalle, IdOCabeza, IdRec, Nombre, Factor, Precio, SubTot) VALUES (11648, 11648, '101', 'Cemento', 1, 100, 0)")
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = 11648
            VELTEVIK_LlaveActual2 = 11648
            VELTEVIK_LlaveActual3 = ""
            VELTEVIK_LlaveActual8 = ""
            Using l As New FormVNotaVentaRECR
                l.Show()
                Assert.Equal({"0,00", "100,0000"}, {l.TxtCantidad.Text, l.TxtPrecio.Text})
            End Using
        End Using
    End Sub

    ' Descarga de Remuneraciones Nota venta: a header saved from Nuevo is listed with its year, and Editar reopens it
    ' with its year, month and the state it was saved in (En digitacion).
    <Fact>
    Public Sub DescargaRemuneraciones_ListaYReabreLaCabecera()
        Iniciar()
        Dim ano As String = CStr(Year(VELTEVIK_Fecha)), mes As String = CStr(Month(VELTEVIK_Fecha)), visto As String = ""
        Using d As New Dialogos
            d.AlVer = Sub(w)
                          Dim e = TryCast(w, FormERemDescargaNV)
                          If e Is Nothing Then Return
                          If e.txtidremnv.Text.Trim() <> "0" Then
                              visto = e.cboAño.Text & "/" & e.cboMes.Text & " " & e.TxtEstado.Text
                              Return
                          End If
                          e.cboAño.Text = ano
                          e.cboMes.Text = mes
                          e.txtMontoRem.Text = "250000"
                          e.BtnGrabar.PerformClick()
                      End Sub
            Using b As New FormRemDescargaRemNV
                b.Show()
                b.ComboEstadoOC.SelectedIndex = 0
                b.ButtonNuevo.PerformClick()
                Dim fila = Filas(b.DGVBuscar).Single()
                Assert.Equal(ano, CStr(fila.Cells("Año").Value))
                b.DGVBuscar.CurrentCell = fila.Cells("Año")
                fila.Selected = True
                b.ButtonEditar.PerformClick()
            End Using
            Assert.Equal(ano & "/" & mes & " " & aEstadoDoc(0), visto)
        End Using
    End Sub

    ' Cotización > Nuevo, two lines of the sales product PV-10 added with its line button (FormCotizacionVentaRECR,
    ' which saves the product's code alone): both grids list them, with the product's name and unit; reopened from
    ' Editar, a line's Editar opens that line in the line screen and one deleted leaves the other, which the totals count.
    <Fact>
    Public Sub Cotizacion_SusLineasSeListanEditanYBorran()
        Iniciar()
        Ejecuta("INSERT INTO Ventamrecursos (Cliente, Empresa, IdRecurso, IdRec, Nombre, Unidad) VALUES (@c, @e, 9581, 'PV-10', 'Poste vial', 'UN')")
        Dim lineas = Function(g As DataGridView) Filas(g).Select(Function(r) r.Cells("IdRec").Value & " " & r.Cells("Nombre").Value & " " & r.Cells("Unidad").Value).ToList()
        Dim editada As String
        ' The line screens Cotización opens with ShowDialog, disposed at the end: one finalized after its owner fails under Mono.
        Dim abiertas As New List(Of FormCotizacionVentaRECR)
        Using d As New Dialogos
            d.AlVer = Sub(w)
                          Dim l = TryCast(w, FormCotizacionVentaRECR)
                          If l Is Nothing Then Return
                          abiertas.Add(l)
                          If Val(l.txtCotDetalle.Text) <> 0 Then Return
                          l.TxtIdRec.Text = "PV-10" : l.TxtNombre.Text = "Poste vial" : l.TxtCantidad.Text = "2" : l.TxtPrecio.Text = "1000"
                          Using New Dialogos
                              l.ButtonGrabar.PerformClick()
                          End Using
                      End Sub
            Dim id As String
            Using f As FormVCotizacionaE = CotizacionNueva()
                f.ButtonDesdeRec.PerformClick()
                f.ButtonDesdeRec.PerformClick()
                Assert.Equal({"PV-10 Poste vial UN", "PV-10 Poste vial UN"}, lineas(f.DGVRecursos))
                f.TabDetalle.SelectedTab = f.TabPage2
                Assert.Equal(2, Filas(f.DGVMargen).Count)
                id = f.TxtIdCotizacion.Text
            End Using
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = id
            Using f As New FormVCotizacionaE
                f.Show()
                f.DGVRecursos.CurrentCell = f.DGVRecursos.Rows(0).Cells("Nombre")
                Dim primera As String = CStr(f.DGVRecursos.Rows(0).Cells("IdCotizacionDet").Value)
                f.ButtonRecEditar.PerformClick()
                editada = abiertas.Count & " " & abiertas.Last().txtCotDetalle.Text
                f.DGVRecursos.CurrentCell = f.DGVRecursos.Rows(1).Cells("Nombre")
                f.ButtonRecBorrar.PerformClick()
                Assert.NotEqual(0, Val(primera))
                Assert.Equal({"3 " & primera, "PV-10 Poste vial UN", "2.000"}, {editada, lineas(f.DGVRecursos).Single(), f.TxtSuma.Text})
                abiertas.ForEach(Sub(l) l.Dispose())
            End Using
        End Using
    End Sub

    ' Reports: Cotización's Imprimir opens the quotation report the company's options name (ImpCotizacion), and none
    ' once the option is empty; Compras > Resumen de Compras opens its own report.
    <Fact>
    Public Sub Reportes_CadaPantallaAbreElSuyo()
        Iniciar()
        Dim vistos As New List(Of String)
        Using d As New Dialogos
            d.AlVer = Sub(w) If TypeOf w Is Reporting Then vistos.Add(Textos(w))
            Using f As FormVCotizacionaE = CotizacionNueva()
                f.ButtonImprimir.PerformClick()
                Ejecuta("UPDATE opciones SET ImpCotizacion = '' WHERE Cliente = @c AND Empresa = @e")
                Try
                    f.ButtonImprimir.PerformClick()
                Finally
                    Ejecuta("UPDATE opciones SET ImpCotizacion = 'Imp_CotizacionVenta' WHERE Cliente = @c AND Empresa = @e")
                End Try
            End Using
            Using f As New FormInfComprasResumen
                f.Show()
                f.ButtonImprimir.PerformClick()
            End Using
        End Using
        Dim informe = Function(v As String) v.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries).First(Function(l) l.StartsWith("Informe:")).Trim()
        Assert.Equal({"Informe: /ReportesConstructor/Chile/Imp_CotizacionVenta", "Informe:", "Informe: /ReportesConstructor/Chile/ResumenCompras"}, vistos.Select(informe))
    End Sub

    ' Facturar Guías Electrónicas (FormBFacturaDoc): a guide issued in Venta (GDp.Venta, the seed's LVG type) with a line
    ' of 2 at 1.000 of a sales product is listed by Buscar, and Seleccionar, with the month's period open, makes its invoice,
    ' after which it is listed as Terminado alone; so is a guide imported from a file (Importar Guías para Facturar) in two
    ' lines of one number, with their net.
    <Fact>
    Public Sub FacturarGuias_LaGuiaSeListaYSeFactura()
        Iniciar()
        Ejecuta("INSERT INTO Ventamrecursos (Cliente, Empresa, IdRecurso, IdRec, Nombre, Unidad) VALUES (@c, @e, 9582, 'PV-5801', 'Poste vial', 'UN')")
        Using d As New Dialogos
            ' The month's period is open, as the invoice's date needs (it may be open already).
            AbrePeriodo()
            VELTEVIK_EstadoPeriodo = Estado_Periodo(Year(VELTEVIK_Fecha), Month(VELTEVIK_Fecha))
            Dim guia As String
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            d.AlVer = Sub(w)
                          Dim l = TryCast(w, FormVentaDocEEdit)
                          If l Is Nothing Then Return
                          Using New Dialogos
                              l.TxtIdRec.Text = "PV-5801" : l.TxtNombre.Text = "Poste vial" : l.TxtCantidad.Text = "2" : l.TxtPrecio.Text = "1000"
                              l.ButtonGrabar.PerformClick()
                          End Using
                      End Sub
            Using f As New FormVentaDocE
                f.Show()
                guia = GrabaDocumento(f, "GDp.Venta", 1, "77000000-9", 5801)
                f.ButtonRecNueva.PerformClick()
            End Using
            d.AlVer = Nothing
            ' Buscar lists the guide with its net, and Seleccionar, with it ticked, invoices it.
            Dim factura = Sub(elegida As Func(Of Infragistics.Win.UltraWinGrid.UltraGridRow, Boolean), neto As Decimal)
                              d.Vistos.Clear()
                              Using f As New FormBFacturaDoc
                                  f.Show()
                                  f.ButtonBuscar.PerformClick()
                                  Dim fila = f.GrillaFact.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow)().Single(elegida)
                                  Assert.Equal(neto, CDec(fila.Cells("Neto").Value))
                                  fila.Cells("Sel").Value = True
                                  f.TxtMoneda.Text = "Peso" : f.TxtCambio.Text = "1" : f.TxtFormaPago.Text = "Contado"
                                  f.ButtonSeleccionar.PerformClick()
                              End Using
                              Assert.Equal({"MessageBoxForm: Se han facturado 1 Documentos con exito"}, d.Vistos)
                          End Sub
            factura(Function(r) CStr(r.Cells("IdCabeza").Value) = guia, 2000D)
            Assert.Equal(2000D, CDec(Ejecuta("SELECT MntNeto FROM FE_DocCabeza WHERE Descripcion LIKE 'OBRA1%' AND MntTotal = 2380")))
            ' The guide invoiced leaves Pendiente and is listed under Terminado, where its number finds it alone.
            Using f As New FormBFacturaDoc
                f.Show()
                Dim listadas = Function(estado As Integer, nro As String)
                                   f.ComboEstadoOC.SelectedIndex = estado : f.TxtNroDoc.Text = nro
                                   f.ButtonBuscar.PerformClick()
                                   Return f.GrillaFact.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow)().Select(Function(r) CStr(r.Cells("IdCabeza").Value)).ToArray()
                               End Function
                Assert.DoesNotContain(guia, listadas(0, "0"))
                Assert.Equal({guia}, listadas(1, "5801"))
            End Using
            Dim archivo As String = IO.Path.Combine(IO.Path.GetTempPath(), "guias-" & Guid.NewGuid().ToString("N") & ".csv")
            Dim linea = Function(cantidad As String, precio As String) "5802;" & VELTEVIK_Fecha.ToString("dd-MM-yyyy") & ";77000000-9;OBRA1;PV-5801;" & cantidad & ";" & precio & ";Despacho"
            IO.File.WriteAllLines(archivo, {"NroDoc;Fecha;Rut;Obra;IdRec;Cantidad;Precio;Notas", linea("3", "500"), linea("1", "1000")})
            Using f As New FormEGuiaVentaImporta
                f.Show()
                d.Archivo = archivo
                f.ButtonArchivo.PerformClick()
                f.ButtonImportar.PerformClick()
            End Using
            IO.File.Delete(archivo)
            factura(Function(r) CLng(r.Cells("NroDoc").Value) = 5802, 2500D)
            Assert.Equal(2500D, CDec(Ejecuta("SELECT MntNeto FROM FE_DocCabeza WHERE Descripcion LIKE 'OBRA1%' AND MntTotal = 2975")))
        End Using
    End Sub

    ' The states (FormEEstados) and notes (FormEAuditoria) that the screens opened under d list, added to vistos.
    Private Shared Sub EstadosYNotas(ByVal d As Dialogos, ByVal vistos As List(Of String))
        d.AlVer = Sub(w)
                      If TypeOf w Is FormEEstados Then vistos.AddRange(Filas(CType(w, FormEEstados).DGVRecursos).Select(Function(r) CStr(r.Cells("Estado").Value)))
                      If TypeOf w Is FormEAuditoria Then vistos.AddRange(Filas(CType(w, FormEAuditoria).DGVRecursos).Select(Function(r) CStr(r.Cells("Notas").Value)))
                  End Sub
    End Sub

    ' Venta > Estado and Notas of the second of two documents show its own state and note, not the first's.
    <Fact>
    Public Sub Venta_EstadoYNotasDelDocumento()
        Iniciar()
        Dim vistos As New List(Of String)
        Using d As New Dialogos
            EstadosYNotas(d, vistos)
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            Using f As New FormVentaDocE
                f.Show()
                For Each nro In {7391, 7392}
                    If f.ButtonNuevo.Enabled Then f.ButtonNuevo.PerformClick()
                    GrabaDocumento(f, "Bol.Vta.Elect.", 1, "77000000-9", nro)
                Next
                f.ButtonEstado.PerformClick()
                f.ButtonNotas.PerformClick()
            End Using
        End Using
        Assert.Equal({aEstadoDoc(0), "Crea Bol.Vta.Elect. Nº7392 Sucursal:" & VELTEVIK_Obra}, vistos)
    End Sub

    ' Venta > Grabar refused (the Total Doc. box left empty) notes nothing; saved again with the box filled, the document's
    ' Estado and Notas show its state and its creation.
    <Fact>
    Public Sub Venta_GrabarRechazadoNoAnotaNada()
        Iniciar()
        Dim vistos As New List(Of String)
        Using d As New Dialogos
            EstadosYNotas(d, vistos)
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            Using f As New FormVentaDocE
                f.Show()
                f.ComboTipoDoc.Text = "Bol.Vta.Elect."
                f.TxtTotalDoc.Text = ""
                Assert.Equal("0", GrabaDocumento(f, "Bol.Vta.Elect.", 1, "77000000-9", 7393))
                f.TxtTotalDoc.Text = "0"
                f.ButtonGrabar.PerformClick()
                Assert.NotEqual("0", f.TxtIdCabeza.Text)
                f.ButtonEstado.PerformClick()
                f.ButtonNotas.PerformClick()
            End Using
        End Using
        Assert.Equal({aEstadoDoc(0), "Crea Bol.Vta.Elect. Nº7393 Sucursal:" & VELTEVIK_Obra}, vistos)
    End Sub

    ' Venta > Editar of a saved boleta leaves its amounts open; once the boleta is sent (approved), Editar locks them, the
    ' Neto too.
    <Fact>
    Public Sub Venta_EnviadoEditarBloqueaElNeto()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            Dim id As String
            Using f As New FormVentaDocE
                f.Show()
                id = GrabaDocumento(f, "Bol.Vta.Elect.", 1, "77000000-9", 7394)
            End Using
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = id
            Using f As New FormVentaDocE
                f.Show()
                f.ButtonEditar.PerformClick()
                Assert.False(f.TxtNeto.ReadOnly)
                f.ButtonEnviar.PerformClick()
                Assert.Equal(aEstadoAprobado(2), f.TxtEstadoAprobado.Text)
                f.ButtonEditar.PerformClick()
                Assert.True(f.TxtExento.ReadOnly)
                Assert.True(f.TxtNeto.ReadOnly)
            End Using
        End Using
    End Sub

    ' Notas de Venta: a note deleted, the next one gets an id of its own, so its Estado and Notas list its own
    ' state and note alone, not the deleted note's.
    <Fact>
    Public Sub NotaVenta_LaSiguienteDeUnaEliminadaListaLoSuyo()
        Iniciar()
        Dim vistos As New List(Of String)
        Using d As New Dialogos
            For Each vez In {1, 2}
                d.AlVer = Nothing
                VELTEVIK_LlaveActual = NuevaNotaVenta()
                VELTEVIK_AccionActual = "Editar"
                d.AlVer = Sub(w)
                              w.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.DialogResult = DialogResult.Yes)?.PerformClick()
                              If TypeOf w Is FormEEstados Then vistos.AddRange(Filas(CType(w, FormEEstados).DGVRecursos).Select(Function(r) CStr(r.Cells("Estado").Value)))
                              If TypeOf w Is FormEAuditoria Then vistos.AddRange(Filas(CType(w, FormEAuditoria).DGVRecursos).Select(Function(r) CStr(r.Cells("Notas").Value).Split(" "c)(0)))
                          End Sub
                Using n As New FormVNotaVentaE
                    n.Show()
                    If vez = 1 Then n.ButtonEliminar.PerformClick() : Continue For
                    n.ButtonEstado.PerformClick()
                    n.ButtonNotas.PerformClick()
                End Using
            Next
        End Using
        Assert.Equal({aEstadoDoc(0), "Crea"}, vistos)
    End Sub

    ' Nota de Venta > Duplicar linea: the line picked is copied Lineas times, each copy with a new id and its dates
    ' Incremento months after the copy before; the note's other line stays alone.
    <Fact>
    Public Sub NotaVenta_DuplicaUnaLineaMesAMes()
        Iniciar()
        Using d As New Dialogos
            Dim nota = NuevaNotaVenta()
            For Each codigo In {"R8651", "R8652"}
                Using l = NuevaLinea(nota)
                    l.DTPDesde.Value = New Date(2027, 1, 31)
                    l.DTPHasta.Value = New Date(2027, 1, 31)
                    l.TxtIdRec.Text = codigo
                    l.TxtNombre.Text = "Arriendo " & codigo
                    l.TxtCantidad.Text = "1"
                    l.TxtPrecio.Text = "1000"
                    l.ButtonGrabar.PerformClick()
                End Using
            Next
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = nota
            Using n As New FormVNotaVentaE
                n.Show()
                n.ButtonEditar.PerformClick()
                n.DGVRecursos.CurrentCell = Filas(n.DGVRecursos).Single(Function(r) CStr(r.Cells("IdRec").Value) = "R8651").Cells("IdRec")
                n.btnduplicarln.PerformClick()
                n.TxtIncremento.Text = "1"
                n.TxtLineas.Text = "2"
                n.BotonAceptarIncremento.PerformClick()
                Dim lineas = Filas(n.DGVRecursos).Select(Function(r) CStr(r.Cells("IdRec").Value & " " & r.Cells("Desde").Value & " " & r.Cells("IdODetalle").Value)).ToList()
                Assert.Equal({"R8651 31-01-2027", "R8652 31-01-2027", "R8651 28-02-2027", "R8651 31-03-2027"}, lineas.Select(Function(x) x.Substring(0, x.LastIndexOf(" "c))))
                Assert.Equal(4, lineas.Select(Function(x) x.Split(" "c).Last()).Distinct().Count())
            End Using
            Assert.Contains("MessageBoxForm: Lineas Duplicadas", d.Vistos)
        End Using
    End Sub

    ' Nota de Venta > Duplicar of a note whose new header cannot be saved (its Total box emptied): the screen keeps the
    ' original note, its id and number, so nothing is copied into a header 0 and the note is not lost from the screen.
    <Fact>
    Public Sub NotaVenta_DuplicarSinGrabarConservaLaNota()
        Iniciar()
        Using d As New Dialogos
            Dim nota As String = NuevaNotaVenta()
            Try
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = nota
                Using n As New FormVNotaVentaE
                    n.Show()
                    Dim numero As String = n.TxtNroOCObra.Text
                    n.TxtTotal.Text = ""
                    n.ButtonDuplicar.PerformClick()
                    Assert.Equal(nota & " " & numero, n.TxtIdOCabeza.Text & " " & n.TxtNroOCObra.Text)
                End Using
            Finally
                Ejecuta("DELETE FROM Ventaoccabeza WHERE IdOCabeza = " & Val(nota))
            End Try
        End Using
    End Sub

    ' Facturar Guías Electrónicas (FormBFacturaDoc): a guide imported in 16 lines (Importar Guías para Facturar) is
    ' invoiced whole, its 16 lines under its invoice; without a payment form, Seleccionar asks for one and writes nothing.
    <Fact>
    Public Sub FacturarGuias_GuiaDeMasDe15LineasSeFactura()
        Iniciar()
        Ejecuta("INSERT INTO Ventamrecursos (Cliente, Empresa, IdRecurso, IdRec, Nombre, Unidad) VALUES (@c, @e, 9583, 'PV-5803', 'Baliza vial', 'UN')")
        Using d As New Dialogos
            AbrePeriodo()
            VELTEVIK_EstadoPeriodo = Estado_Periodo(Year(VELTEVIK_Fecha), Month(VELTEVIK_Fecha))
            Dim archivo As String = IO.Path.Combine(IO.Path.GetTempPath(), "guias-" & Guid.NewGuid().ToString("N") & ".csv")
            Dim linea As String = "5803;" & VELTEVIK_Fecha.ToString("dd-MM-yyyy") & ";77000000-9;OBRA1;PV-5803;1;100;Despacho"
            IO.File.WriteAllLines(archivo, {"NroDoc;Fecha;Rut;Obra;IdRec;Cantidad;Precio;Notas"}.Concat(Enumerable.Repeat(linea, 16)))
            Using f As New FormEGuiaVentaImporta
                f.Show()
                d.Archivo = archivo
                f.ButtonArchivo.PerformClick()
                f.ButtonImportar.PerformClick()
            End Using
            IO.File.Delete(archivo)
            d.Vistos.Clear()
            Using f As New FormBFacturaDoc
                f.Show()
                f.ButtonBuscar.PerformClick()
                f.GrillaFact.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow)().Single(Function(r) CLng(r.Cells("NroDoc").Value) = 5803).Cells("Sel").Value = True
                f.TxtMoneda.Text = "Peso" : f.TxtCambio.Text = "1"
                f.ButtonSeleccionar.PerformClick()
                Assert.Equal({"MessageBoxForm: Debe Seleccionar Forma de Pago."}, d.Vistos)
                Assert.Null(Ejecuta("SELECT IdDTECabeza FROM FE_DocCabeza WHERE Descripcion LIKE 'OBRA1%' AND MntTotal = 1904"))
                d.Vistos.Clear()
                f.TxtFormaPago.Text = "Contado"
                f.ButtonSeleccionar.PerformClick()
            End Using
            Assert.Equal({"MessageBoxForm: Se han facturado 1 Documentos con exito"}, d.Vistos)
        End Using
        Dim id As Object = Ejecuta("SELECT IdDTECabeza FROM FE_DocCabeza WHERE Descripcion LIKE 'OBRA1%' AND MntTotal = 1904")
        Assert.Equal(16, CInt(Ejecuta("SELECT COUNT(*) FROM FE_DocDetalle WHERE IdDTECabeza = " & CLng(id))))
    End Sub

    ' A sales note's line stored with factor 0, opened in its line screen (FormVNotaVentaRECR): its minimum price is 0,
    ' as Calcula gives, not an infinite one.
    <Fact>
    Public Sub LineaFactorCero_SeAbre()
        Iniciar()
        Ejecuta("INSERT INTO Ventaoccabeza (Cliente, Empresa, Obra, IdOCabeza, IdPer, Rut, Moneda, Cambio) VALUES (@c, @e, @o, 11659, 1, '77000000-9', 'Peso', 1)")
        Ejecuta("INSERT INTO Ventaocdetalle (IdODetalle, IdOCabeza, IdRec, Nombre, Factor, Cantidad, Precio, DescDet, SubTot) VALUES (11659, 11659, '101', 'Cemento', 0, 2, 100, 0, 200)")
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = 11659
            VELTEVIK_LlaveActual2 = 11659
            VELTEVIK_LlaveActual3 = ""
            VELTEVIK_LlaveActual8 = ""
            Using l As New FormVNotaVentaRECR
                l.Show()
                Assert.Equal("0,00", l.TxtPrecMinimo.Text)
            End Using
        End Using
    End Sub

    ' Venta, a line of a dollar invoice of guides (FormVentaDocEdit1) at a rate of 950,6: US$ 10 make 9.506 pesos, not
    ' 9.510 (the rate rounded to 951).
    <Fact>
    Public Sub VentaDocLinea_CambioConDecimales()
        Iniciar()
        Ejecuta("INSERT INTO ventadoccabeza (Cliente, Empresa, Obra, IdCabeza, TipoDoc, EsGuia, NroDoc, ClaseDoc, IdPer, Moneda, Cambio) VALUES (@c, @e, @o, 9123001, 'Fac.Vta.Elect.', 'No', 91231, 'Segun G.Despacho', 1, 'Dolar', 950.6)")
        Using d As New Dialogos
            VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = 9123001
            Using f As New FormVentaDocEdit1
                f.Show()
                f.TxtPrecioMoneda.Text = "10"
                GetType(Control).GetMethod("OnLostFocus", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f.TxtPrecioMoneda, {EventArgs.Empty})
                Assert.Equal("9.506,00", f.TxtPrecio.Text)
            End Using
        End Using
    End Sub

End Class
