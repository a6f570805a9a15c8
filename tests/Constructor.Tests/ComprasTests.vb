Imports System.Data.SqlClient
Imports System.Reflection
Imports Constructor

' Compras: a resource request saved twice stays one request found by its number, a purchase plan is
' listed by Gestion de Compras within its dates, and Documentos de Compra from a purchase order: the
' invoice's lines are picked from the supplier's order (FormBComprasOCRecursos) with their names and
' what is left to invoice, and are checked against that balance; an order line added by the order's
' Nuevo takes its resource's unit as packing unit, which the invoice line taken from it needs. An order in
' another currency takes its rate of the day or month, and a purchase agreement shows and finds its supplier. Dash
' Gestión Compras shows the classes the orders bought and, by class, their orders; a purchase plan lists the work
' budget's resources with what the orders bought and keeps what is typed to buy. Anticipos Proveedores finds an
' advance by its number, date, approval and reference, and its pending amount is the order's or contract's picked. The
' lists of orders, requests, agreements, documents, dispatches and blocked documents give those of their dates (and an
' order's supplier and number, a blocked document's supplier by part of its name). An order filled from the
' work budget takes what is left to order of each resource; a dollar order's line takes the order's rate.
' A resource request's lines are deleted, ordered for what is left, compared with what was quoted, bought and received,
' and go with it; a quote request's supplier prices its lines, which an order takes, and its mail sends it; the request
' and quote line pickers filter by the resource's class, and a quote's requester brings its own mail. Despacho
' de Documentos filters and numbers the dispatches. An order links the sales note of the number typed, and its Desde NV
' lists that note's lines. Dash Gestión Compras lists the dashboards of its dates. An order line's Rec. Recibidos lists
' that line's invoice lines.
Public Class ComprasTests

    ' A new invoice (Fac.Elect.) of the seeded supplier, of an order's class, saved from Documentos de Compra's
    ' Nuevo; alAbrir works the new screen before it is typed. It stays open.
    Private Shared Function NuevaFactura(ByVal nro As String, Optional ByVal alAbrir As Action(Of FormECompraDoc) = Nothing) As FormECompraDoc
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = ""
        Dim f As New FormECompraDoc
        f.Show()
        If alAbrir IsNot Nothing Then alAbrir(f)
        f.ComboTipoDoc.Text = "Fac.Elect."
        f.TxtIdPer.Text = "1"
        f.TxtRut.Text = "77000000-9"
        f.TxtNroDoc.Text = nro
        f.TxtFormaPago.Text = "Contado"
        f.RadioButtonOC.Checked = True
        f.ButtonGrabar.PerformClick()
        Return f
    End Function

    ' A line of the invoice (FormECompraDocEdit1), its resource picked from the supplier's order, kept out of
    ' stock; escribe types over what was picked. Saved.
    Private Shared Sub LineaDeLaOrden(ByVal f As FormECompraDoc, Optional ByVal escribe As Action(Of FormECompraDocEdit1) = Nothing)
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = f.TxtIdCabeza.Text
        VELTEVIK_LlaveActual3 = aClaseDoc(0)
        Using l As New FormECompraDocEdit1
            l.Show()
            l.ButtonAyudaRecurso1.PerformClick()
            l.ComboConStock.Text = "No"
            If escribe IsNot Nothing Then escribe(l)
            l.ButtonGrabar.PerformClick()
        End Using
    End Sub

    <Fact>
    Public Sub SolicitudRecursos_ReGrabadaSeBuscaPorNumero()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            Dim id, nro As String
            Using f As New FormECompraSR
                f.Show()
                f.TxtDescripcion.Text = "Solicitud G"
                f.ButtonGrabar.PerformClick()
                f.ButtonEditar.PerformClick()
                f.TxtDescripcion.Text = "Solicitud G revisada"
                f.ButtonGrabar.PerformClick()
                id = f.TxtIdSCabeza.Text
                nro = f.TxtNroSRObra.Text
            End Using
            Using b As New FormBCompraSR
                b.Show()
                b.ComboEstadoSR.SelectedIndex = 0
                b.TxtNumero.Text = nro
                b.ButtonBuscar.PerformClick()
                Dim lista = Filas(b.DGVBuscar)
                Assert.Equal(New String() {id}, lista.Select(Function(r) CStr(r.Cells("IdSCabeza").Value)).ToArray())
                Assert.Equal("Solicitud G revisada", CStr(lista(0).Cells("Descripcion").Value))
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    <Fact>
    Public Sub GestionCompras_ListaElPlanGrabado()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            VELTEVIK_LlaveActual2 = VELTEVIK_Obra
            VELTEVIK_LlaveActual3 = "Compras"
            Dim id As String
            Using f As New FormEComprasgestion
                f.Show()
                f.TxtDescripcion.Text = "Plan de compras G"
                f.ButtonGrabar.PerformClick()
                id = f.TxtIdAvance.Text
            End Using
            For Each tipo In {"Compras", "Consumos"}
                VELTEVIK_AccionActual = "Buscar"
                VELTEVIK_LlaveActual2 = tipo
                Using b As New FormBComprasGestion
                    b.Show()
                    Assert.Equal(tipo = "Compras", Filas(b.DGVBuscar).Any(Function(r) CStr(r.Cells("IdAvance").Value) = id))
                End Using
            Next
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Dash Gestión Compras saved: its levels are the works and the classes, 1 to 3 with their names, of the resources
    ' their order lines bought (E3871's 6101871); its button on that class of level 3 lists the work's order lines of
    ' the class (FormGClasesDoc), an order line's SubTot of 3.751,25 as the money the procedure's schema line types
    ' it, each as an order (O.Compra and its number), and Ver documento opens the order.
    <Fact>
    Public Sub GestionCompras_ClaseMuestraElSubtotalDeLaOrden()
        Iniciar()
        Ejecuta("INSERT INTO mrecclases (Cliente, Empresa, Clase, Nombre) VALUES (@c, @e, '6100000', 'Obra gruesa 61'), (@c, @e, '6101000', 'Hormigones 61'), (@c, @e, '6101871', 'Cementos 61')")
        Ejecuta("INSERT INTO mrecursos (Cliente, Empresa, IdRecurso, IdRec, Nombre, Unidad, Clase) VALUES (@c, @e, 3871, 'E3871', 'Cemento 3871', 'SACO', '6101871')")
        Ejecuta("INSERT INTO compoccabeza (Cliente, Empresa, Obra, IdOCabeza, NroOCObra, FEmision) VALUES (@c, @e, @o, 3871, 3871, '2026-03-02')")
        Ejecuta("INSERT INTO compocdetalle (IdODetalle, IdOCabeza, IdRec, Cantidad, Precio, SubTot) VALUES (3871, 3871, 'E3871', 2.5, 1500.5, 3751.25)")
        ' The rows under a row of the dashboard's grid (its DataSet's relations), as the grid expands it.
        Dim hijos = Function(r As Infragistics.Win.UltraWinGrid.UltraGridRow) CType(r.GetType().GetMethod("ChildRowCollections", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(r, Nothing), IEnumerable).
            Cast(Of IEnumerable)().SelectMany(Function(c) c.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow)()).ToList()
        Using d As New Dialogos
            Dim vistos As New List(Of String), subtot As New List(Of Double)
            d.AlVer = Sub(w)
                          Dim g = TryCast(w, FormGClasesDoc)
                          If g Is Nothing Then Return
                          Dim r = Filas(g.DGVBuscar).Single()
                          vistos.Add(r.Cells("TipoDoc").Value & " " & r.Cells("NroDoc").Value)
                          subtot.Add(CDbl(r.Cells("SubTot").Value))
                          g.DGVBuscar.CurrentCell = r.Cells("TipoDoc")
                          r.Selected = True
                          Using d2 As New Dialogos
                              d2.AlVer = Sub(x) If TypeOf x Is FormECompraOC Then vistos.Add(CType(x, FormECompraOC).TxtNroOCObra.Text)
                              g.ButtonDoc.PerformClick()
                          End Using
                      End Sub
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            Using f As New FormEComprasGestionTodas With {.xtipo = "Compras"}
                f.Show()
                f.TxtDesc.Text = "Dash 61"
                f.ButtonGrabar.PerformClick()
                Dim obra = f.Grilla1.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow)().Single(Function(r) r.Cells("obra").Value & "" = VELTEVIK_Obra)
                Dim c1 = hijos(obra).Single(Function(r) r.Cells("clase1").Value & "" = "6100000")
                Dim c2 = hijos(c1).Single()
                Dim c3 = hijos(c2).Single()
                Assert.Equal("Obra gruesa 61 6101000 Hormigones 61 6101871 Cementos 61", String.Join(" ", c1.Cells("NombreClase1").Value, c2.Cells("clase2").Value, c2.Cells("NombreClase2").Value, c3.Cells("Clase3").Value, c3.Cells("NombreClase3").Value))
                c3.Cells("NombreClase3").Activate()
                f.Button1.PerformClick()
            End Using
            Assert.Equal({"O.Compra 3871", "3871"}, vistos.ToArray())
            Assert.Equal({3751.25}, subtot.ToArray())
            Assert.Equal("MessageBoxForm: Grabado Exitosamente.", d.Vistos.First())
            ' Dash Gestión Compras' list shows the dashboard saved.
            VELTEVIK_AccionActual = "Buscar"
            VELTEVIK_LlaveActual2 = "Compras"
            Using b As New FormBComprasGestionTodas
                b.Show()
                Assert.Contains(Filas(b.DGVBuscar), Function(r) CStr(r.Cells("Descripcion").Value) = "Dash 61" AndAlso CLng(r.Cells("IdAvance").Value) > 0)
            End Using
        End Using
    End Sub

    ' Dash Gestión Compras' list of a range a year back lists a dashboard dated then, not one dated today.
    <Fact>
    Public Sub GestionCompras_ListaLosDashboardsDeSusFechas()
        Iniciar()
        Using d As New Dialogos
            For Each fecha In {VELTEVIK_Fecha.AddYears(-1), VELTEVIK_Fecha}
                VELTEVIK_AccionActual = "Nuevo"
                VELTEVIK_LlaveActual = 0
                Using f As New FormEComprasGestionTodas With {.xtipo = "Compras"}
                    f.Show()
                    f.TxtDesc.Text = "Dash 76 " & fecha.Year
                    f.DTPFEmision.Value = fecha
                    f.ButtonGrabar.PerformClick()
                End Using
            Next
            VELTEVIK_AccionActual = "Buscar"
            VELTEVIK_LlaveActual2 = "Compras"
            Using b As New FormBComprasGestionTodas
                b.Show()
                b.TxtDescripcion.Text = "Dash 76"
                b.DTPDesde.Value = VELTEVIK_Fecha.AddYears(-1).AddDays(-7)
                b.DTPHasta.Value = VELTEVIK_Fecha.AddYears(-1).AddDays(7)
                b.ButtonBuscar.PerformClick()
                Assert.Equal({"Dash 76 " & (VELTEVIK_Fecha.Year - 1)}, Filas(b.DGVBuscar).Select(Function(r) CStr(r.Cells("Descripcion").Value)).ToArray())
            End Using
        End Using
    End Sub

    ' Dash Gestión Compras: Nuevo on the dashboard just saved starts another, so the second Grabar makes a second dashboard
    ' and the first keeps its description.
    <Fact>
    Public Sub GestionCompras_NuevoNoReemplazaElDashboardAnterior()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            Using f As New FormEComprasGestionTodas With {.xtipo = "Compras"}
                f.Show()
                f.TxtDesc.Text = "Dash 104 A"
                f.ButtonGrabar.PerformClick()
                f.ButtonNuevo.PerformClick()
                f.TxtDesc.Text = "Dash 104 B"
                f.ButtonGrabar.PerformClick()
            End Using
            VELTEVIK_AccionActual = "Buscar"
            VELTEVIK_LlaveActual2 = "Compras"
            Using b As New FormBComprasGestionTodas
                b.Show()
                b.TxtDescripcion.Text = "Dash 104"
                b.DTPDesde.Value = VELTEVIK_Fecha.AddDays(-7)
                b.DTPHasta.Value = VELTEVIK_Fecha.AddDays(7)
                b.ButtonBuscar.PerformClick()
                Assert.Equal({"Dash 104 A", "Dash 104 B"}, Filas(b.DGVBuscar).Select(Function(r) CStr(r.Cells("Descripcion").Value)).OrderBy(Function(x) x).ToArray())
            End Using
        End Using
    End Sub

    ' Avance > DashBoard Base (FormBDash): two dashboards saved from its Nuevo (FormEDash) are listed with the day they were
    ' made; its Numero DashBoard lists the second alone.
    <Fact>
    Public Sub DashBoardBase_FiltraPorNumeroYMuestraSuCreacion()
        Iniciar()
        Using d As New Dialogos
            Dim nombre As String = ""
            d.AlVer = Sub(w)
                          Dim e = TryCast(w, FormEDash)
                          If e Is Nothing Then Return
                          e.TxtDescripcion.Text = nombre
                          e.ButtonGrabar.PerformClick()
                      End Sub
            VELTEVIK_AccionActual = "Buscar"
            Using b As New FormBDash
                b.Show()
                For Each nombre In {"Dash base 72 A", "Dash base 72 B"}
                    b.ButtonNuevo.PerformClick()
                Next
                b.ButtonBuscar.PerformClick()
                b.TxtNombreObra.Text = CStr(Filas(b.DGVBuscar).Single(Function(r) CStr(r.Cells("descripcion").Value) = "Dash base 72 B").Cells("Nro").Value)
                b.ButtonBuscar.PerformClick()
                Dim lista = Filas(b.DGVBuscar)
                Assert.Equal({"Dash base 72 B"}, lista.Select(Function(r) CStr(r.Cells("descripcion").Value)).ToArray())
                Assert.Equal(Today, CDate(lista(0).Cells("FechaCreacion").Value).Date)
            End Using
            Assert.DoesNotContain(d.Vistos, Function(v) v.StartsWith("MessageBoxForm"))
        End Using
    End Sub

    ' Orden de Compra: the sales note typed by its number (Nº NV) is linked by that number, the second of two notes, not
    ' the first.
    <Fact>
    Public Sub Orden_NotaDeVentaPorSuNumero()
        Iniciar()
        Using d As New Dialogos
            NuevaNotaVenta()
            Dim id As String = NuevaNotaVenta()
            VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0
            Using f As New FormECompraOC
                f.Show()
                f.TxtNumNV.Text = CStr(Ejecuta("SELECT NroOCObra FROM Ventaoccabeza WHERE IdOCabeza = " & id))
                GetType(Control).GetMethod("OnLostFocus", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f.TxtNumNV, {EventArgs.Empty})
                Assert.Equal(id, f.txtIdNV.Text)
            End Using
        End Using
    End Sub

    ' Orden de Compra > Desde NV (FormBCompraNVRecursosMultOC; the company's option OC desde NV shows it) of the second of
    ' two sales notes' number lists that note's line, not the first's, and Agregar adds it to the order keeping
    ' that line's id (IdNVDetalle), the list's IdODetalle, and its balance as Cantidad (not 0).
    <Fact>
    Public Sub Orden_DesdeNVListaLasLineasDeLaNota()
        Iniciar()
        Using d As New Dialogos
            Dim ids = {NuevaNotaVenta(), NuevaNotaVenta()}
            Ejecuta("INSERT INTO Ventaocdetalle (IdODetalle, IdOCabeza, IdRec, Nombre, Cantidad, Precio, SubTot, Saldo) VALUES (8271, " & ids(0) & ", 'R82', 'Linea G82', 2, 1000, 2000, 2), (8272, " & ids(1) & ", 'R82', 'Linea G82', 2, 1000, 2000, 2)")
            Dim lineas As String() = Nothing
            d.AlVer = Sub(f)
                          Dim b = TryCast(f, FormBCompraNVRecursosMultOC)
                          If b Is Nothing Then Return
                          b.TxtNroNV.Text = CStr(Ejecuta("SELECT NroOCObra FROM Ventaoccabeza WHERE IdOCabeza = " & ids(1)))
                          b.ButtonBuscar.PerformClick()
                          lineas = Filas(b.DGVBuscar).Select(Function(r) CStr(r.Cells("IdODetalle").Value)).Where(Function(x) x.StartsWith("827")).ToArray()
                          b.DGVBuscar.ClearSelection()
                          Filas(b.DGVBuscar).Single(Function(r) CStr(r.Cells("IdODetalle").Value) = "8272").Selected = True
                          b.ButtonAgregar.PerformClick()
                      End Sub
            Dim antes As Object = Ejecuta("SELECT OCdesdeNV FROM opciones WHERE Cliente = @c AND Empresa = @e")
            Ejecuta("UPDATE opciones SET OCdesdeNV = 'Si' WHERE Cliente = @c AND Empresa = @e")
            Try
                VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0
                Using f As New FormECompraOC
                    f.Show()
                    f.TxtIdPer.Text = "1" : f.TxtRut.Text = "77000000-9" : f.TxtFormaPago.Text = "Contado"
                    f.ButtonGrabar.PerformClick()
                    f.ButtonEditar.PerformClick()
                    f.ButtonDesdeNV.PerformClick()
                End Using
            Finally
                Ejecuta("UPDATE opciones SET OCdesdeNV = '" & If(IsDBNull(antes), "", CStr(antes)) & "' WHERE Cliente = @c AND Empresa = @e")
            End Try
            Assert.Equal({"8272"}, lineas)
            Assert.Equal("1 2 2000", CStr(Ejecuta("SELECT COUNT(*) FROM compocdetalle WHERE IdNVDetalle = 8272")) & " " & CDbl(Ejecuta("SELECT Cantidad FROM compocdetalle WHERE IdNVDetalle = 8272")) & " " & CDbl(Ejecuta("SELECT SubTot FROM compocdetalle WHERE IdNVDetalle = 8272")))
        End Using
    End Sub

    ' Exchange rates: an order in dollars of 1 December 2026 takes the dollar's December value Paridades stores
    ' (950) and keeps it reopened; on 2 December, the value stored for that day (960, as a sales document saves
    ' its day's rate); on 30 November, with none, the screen asks for the rate by hand.
    <Fact>
    Public Sub OrdenEnOtraMoneda_TomaLaParidadGuardada()
        Iniciar()
        Ejecuta("INSERT INTO MGlosas (Cliente, Empresa, Tipo, Codigo, Nombre) VALUES (@c, @e, 12, 'D46', 'Dolar G46')")
        Ejecuta("INSERT INTO mconversionmoneda (cliente, empresa, moneda, fecha, valorpesos) VALUES (@c, @e, 'Dolar G46', '2026-12-02', 960)")
        Using d As New Dialogos
            d.AlVer = Sub(f)
                          Dim mes = TryCast(f, FormEConversionesTorverexDet)
                          If mes Is Nothing Then Return
                          mes.TxtAno.Text = "2026" : mes.TxtMes.Text = "12" : mes.TxtCambio.Text = "950"
                          mes.ButtonGrabar.PerformClick()
                      End Sub
            Using p As New FormEConvercionesTorverex
                p.Show()
                p.ComboMoneda.SelectedValue = "Dolar G46"
                p.ButtonNuevo.PerformClick()
            End Using
            d.AlVer = Nothing
            VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0
            Dim id As String
            Using f As New FormECompraOC
                f.Show()
                f.TxtIdPer.Text = "1" : f.TxtRut.Text = "77000000-9" : f.TxtFormaPago.Text = "Contado"
                f.TxtMoneda.Text = "Dolar G46"
                f.DTPFEmision.Value = New Date(2026, 12, 1)
                f.ButtonGrabar.PerformClick()
                id = f.TxtIdOCabeza.Text
                f.DTPFEmision.Value = New Date(2026, 12, 2)
                Assert.Equal(960.0, CDbl(f.TxtCambio.Text))
                f.DTPFEmision.Value = New Date(2026, 11, 30)
                Assert.Equal({"", "True"}, {f.TxtCambio.Text, CStr(f.PanelParidadDoc.Visible)})
            End Using
            VELTEVIK_AccionActual = "Editar" : VELTEVIK_LlaveActual = id
            Using f As New FormECompraOC
                f.Show()
                Assert.Equal({950.0, 950.0}, {CDbl(f.TxtCambio.Text), CDbl(f.TxtCambioAMonedaEmp.Text)})
            End Using
        End Using
    End Sub

    ' Convenio de Compra: an agreement saved with its supplier picked from Personas (FormECompraCC sends its
    ' IdPer and Rut) reopens with the supplier's name, and Convenios lists it under that name, found by a
    ' part of it.
    <Fact>
    Public Sub ConvenioDeCompra_MuestraYBuscaSuProveedor()
        Iniciar()
        Using d As New Dialogos
            d.AlVer = Sub(f)
                          Dim p = TryCast(f, FormBPersonas)
                          If p Is Nothing Then Return
                          p.ButtonBuscar.PerformClick()
                          p.DGVBuscar.CurrentCell = Filas(p.DGVBuscar).First(Function(r) CStr(r.Cells("Nombre").Value) = "Proveedor Demo").Cells("Nombre")
                          p.ButtonSeleccionar.PerformClick()
                      End Sub
            VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0
            Dim id As String
            Using f As New FormECompraCC
                f.Show()
                f.ButtonAyudaPersona.PerformClick()
                f.TxtDescripcion.Text = "Convenio G46"
                f.ButtonGrabar.PerformClick()
                id = f.TxtIdCCCabeza.Text
            End Using
            VELTEVIK_AccionActual = "Editar" : VELTEVIK_LlaveActual = id
            Using f As New FormECompraCC
                f.Show()
                Assert.Equal("Proveedor Demo", f.TxtNombre.Text)
            End Using
            VELTEVIK_AccionActual = "Buscar"
            Using b As New FormBCompraCC
                b.Show()
                b.ComboEstadoCC.SelectedIndex = 0
                b.TxtNombre.Text = "Demo"
                b.ButtonBuscar.PerformClick()
                Assert.Equal("Proveedor Demo", CStr(Filas(b.DGVBuscar).Single(Function(r) CStr(r.Cells("IdCCCabeza").Value) = id).Cells("Nombre").Value))
            End Using
            Assert.DoesNotContain(d.Vistos, Function(v) v.StartsWith("MessageBoxForm"))
        End Using
    End Sub

    ' Convenio de Compra > Eliminar of an agreement with a line (FormECompraCCEdit): reopened by its id, after the next
    ' agreement is made, it lists no line.
    <Fact>
    Public Sub ConvenioDeCompra_EliminadoSeLlevaSusLineas()
        Iniciar()
        Using d As New Dialogos
            d.AlVer = Sub(w) w.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.DialogResult = DialogResult.Yes)?.PerformClick()
            Dim ids As New List(Of String)
            For Each vez In {1, 2}
                VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0
                Using f As New FormECompraCC
                    f.Show()
                    f.TxtIdPer.Text = "1"
                    f.TxtDescripcion.Text = "Convenio 72 " & vez
                    f.ButtonGrabar.PerformClick()
                    ids.Add(f.TxtIdCCCabeza.Text)
                End Using
                VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = ids.Last() : VELTEVIK_LlaveActual3 = "1"
                If vez = 1 Then
                    Using l As New FormECompraCCEdit
                        l.Show()
                        l.TxtIdRec.Text = "E7272" : l.TxtNombre.Text = "Cemento 72" : l.TxtUniEmbalaje.Text = "SACO" : l.TxtFactor.Text = "1"
                        l.TxtCantidad.Text = "10" : l.TxtPrecio.Text = "5000" : l.TxtDescDet.Text = "0" : l.TxtSubTot.Text = "50000"
                        l.ComboEstadoLinea.SelectedIndex = 0
                        l.ButtonGrabar.PerformClick()
                    End Using
                End If
                VELTEVIK_AccionActual = "Editar" : VELTEVIK_LlaveActual = ids(0)
                Using f As New FormECompraCC
                    f.Show()
                    Assert.Equal(If(vez = 1, 1, 0), Filas(f.DGVRecursos).Count)
                    If vez = 1 Then f.ButtonEliminar.PerformClick()
                End Using
            Next
        End Using
    End Sub

    ' Convenio de Compra in dollars at 950,1234: Editar and Grabar save the agreement with the rate it had, not that rate
    ' cut to the two decimals of the screen.
    <Fact>
    Public Sub ConvenioDeCompra_GrabarConservaSuParidad()
        Iniciar()
        Ejecuta("INSERT INTO compcccabeza (Cliente, Empresa, IdCCCabeza, NroCCObra, FEmision, IdPer, Moneda, Cambio, EstadoCC, EstadoAprobado) VALUES (@c, @e, 1043, 1043, '2026-03-02', 1, 'Dolar', 950.1234, 'En digitacion', 'En digitacion')")
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Editar" : VELTEVIK_LlaveActual = 1043
            Using f As New FormECompraCC
                f.Show()
                f.ButtonEditar.PerformClick()
                f.ButtonGrabar.PerformClick()
            End Using
            Assert.DoesNotContain(d.Vistos, Function(v) v.StartsWith("MessageBoxForm"))
        End Using
        Assert.Equal(950.1234, CDbl(Ejecuta("SELECT Cambio FROM compcccabeza WHERE IdCCCabeza = 1043")))
    End Sub

    ' An order of E3801 100 x 6000 and E3802 50 x 8000 (neto 1,000,000) is invoiced from its lines:
    ' neto 1,000,000, IVA 190,000, total 1,190,000, and the reopened invoice shows the supplier; a
    ' second invoice of the same lines finds nothing left and is refused.
    <Fact>
    Public Sub Factura_TomaLasLineasDeLaOrdenYRechazaLoYaFacturado()
        Iniciar()
        Ejecuta("INSERT INTO mrecursos (Cliente, Empresa, IdRecurso, IdRec, Nombre, Unidad, ConStock) VALUES (@c, @e, 3801, 'E3801', 'Cemento especial', 'SACO', 'No'), (@c, @e, 3802, 'E3802', 'Fierro especial', 'UN', 'No')")
        Ejecuta("INSERT INTO compoccabeza (Cliente, Empresa, Obra, IdOCabeza, NroOCObra, IdPer, Moneda, Cambio) VALUES (@c, @e, @o, 3801, 3801, 1, 'Peso', 1)")
        Ejecuta("INSERT INTO compocdetalle (IdODetalle, IdOCabeza, IdRec, UniEmbalaje, Factor, Cantidad, Precio, PrecioPesos, DescDet, SubTot, Notas) VALUES (3801, 3801, 'E3801', 'SACO', 1, 100, 6000, 6000, 0, 600000, ''), (3802, 3801, 'E3802', 'UN', 1, 50, 8000, 8000, 0, 400000, '')")
        Using d As New Dialogos
            Dim elegidos As New List(Of String)
            ' The order line picker: the next line of the supplier's order, with its name and balance.
            d.AlVer = Sub(f)
                          Dim b = TryCast(f, FormBComprasOCRecursos)
                          If b Is Nothing Then Return
                          Dim r = Filas(b.DGVBuscar).First(Function(x) (x.Cells("IdRec").Value & "").StartsWith("E380") AndAlso Not elegidos.Any(Function(y) y.StartsWith(x.Cells("IdRec").Value & "")))
                          elegidos.Add(r.Cells("IdRec").Value & " " & r.Cells("Nombre").Value & " " & Val(r.Cells("CantSaldo").Value & ""))
                          b.DGVBuscar.CurrentCell = r.Cells("IdRec")
                          b.ButtonSeleccionar.PerformClick()
                      End Sub
            ' An invoice of the order's class, a line screen a line (quantity and price as picked, or
            ' typed over them), then saved again (its sums).
            Dim perderFoco = GetType(Control).GetMethod("OnLostFocus", BindingFlags.Instance Or BindingFlags.NonPublic)
            Dim factura = Function(nro As String, lineas As String()()) As FormECompraDoc
                              ' A new document, activated, shows no lines, not those of the other documents.
                              Dim f = NuevaFactura(nro, Sub(n)
                                                            GetType(Form).GetMethod("OnActivated", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(n, {EventArgs.Empty})
                                                            Assert.Empty(Filas(n.DGVRecursos))
                                                        End Sub)
                              For Each escrito In lineas
                                  LineaDeLaOrden(f, Sub(l)
                                                        If escrito Is Nothing Then Return
                                                        l.TxtCantidad.Text = escrito(0)
                                                        l.TxtPrecioMoneda.Text = escrito(1)
                                                        perderFoco.Invoke(l.TxtPrecioMoneda, {EventArgs.Empty})
                                                        elegidos.Clear()
                                                    End Sub)
                              Next
                              f.ButtonEditar.PerformClick()
                              f.ButtonGrabar.PerformClick()
                              Return f
                          End Function
            Dim id As String
            Using f = factura("38001", {Nothing, Nothing})
                Assert.Equal(1000000.0, CDbl(f.TxtNeto.Text))
                Assert.Equal(190000.0, CDbl(f.TxtIva.Text))
                Assert.Equal(1190000.0, CDbl(f.TxtTotal.Text))
                id = f.TxtIdCabeza.Text
            End Using
            Assert.Equal({"E3801 Cemento especial 100", "E3802 Fierro especial 50"}, elegidos.ToArray())
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = id
            Using f As New FormECompraDoc
                f.Show()
                Assert.Equal("Proveedor Demo", f.TxtNombre.Text)
            End Using

            ' Nothing is left of the order: 100 more are refused by the amount left (Chequea_Saldo); 1 at
            ' 0,50 fits the amount (within 0,90) but not the quantity (compdocdetalle_Verificar).
            elegidos.Clear()
            d.Vistos.Clear()
            Using f = factura("38002", {New String() {"100", "6000"}, New String() {"1", "0,5"}})
                Assert.Equal(0.0, CDbl(f.TxtNeto.Text))
            End Using
            Assert.Contains("MessageBoxForm: El valor ingresado excede el saldo por facturar.", d.Vistos)
            Assert.Contains("MessageBoxForm: Cantidad supera a la ordenada en :-1", d.Vistos)
        End Using
    End Sub

    ' An order line added by Orden de Compra's Nuevo (FormECompraOCEditMult) takes the resource's unit as
    ' its packing unit with factor 1, as the request and agreement line editors do, so an invoice line
    ' taken from it is saved.
    <Fact>
    Public Sub OrdenNuevaLinea_TomaLaUnidadDelRecursoYSeFactura()
        Iniciar()
        Ejecuta("INSERT INTO mrecursos (Cliente, Empresa, IdRecurso, IdRec, Nombre, Unidad, TipoCosto, ConStock, Vigente, Comprable) VALUES (@c, @e, 4405, 'E4405', 'Cemento 44', 'SACO', 'Materiales', 'No', 'Si', 'Si')")
        Ejecuta("INSERT INTO compoccabeza (Cliente, Empresa, Obra, IdOCabeza, NroOCObra, IdPer, Moneda, Cambio) VALUES (@c, @e, @o, 4405, 4405, 1, 'Peso', 1)")
        Using d As New Dialogos
            ' The pickers: the resource E4405, then the order line of E4405.
            d.AlVer = Sub(f)
                          Dim r = TryCast(f, FormBRecursos)
                          If r IsNot Nothing Then
                              r.TxtIdRec.Text = "E4405"
                              r.ButtonBuscar.PerformClick()
                              r.DGVBuscar.CurrentCell = Filas(r.DGVBuscar).Single().Cells("IdRec")
                              r.ButtonSeleccionar.PerformClick()
                          End If
                          Dim b = TryCast(f, FormBComprasOCRecursos)
                          If b IsNot Nothing Then
                              b.DGVBuscar.CurrentCell = Filas(b.DGVBuscar).First(Function(x) CStr(x.Cells("IdRec").Value) = "E4405").Cells("IdRec")
                              b.ButtonSeleccionar.PerformClick()
                          End If
                      End Sub
            VELTEVIK_AccionActual = "Seleccionar" : VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = 4405 : VELTEVIK_LlaveActual5 = False
            Using m As New FormECompraOCEditMult
                m.Show()
                m.ButtonAgregar.PerformClick()
                Dim fila = Filas(m.DGVLineas).Single()
                Assert.Equal("SACO 1", fila.Cells("UniEmbalaje").Value & " " & fila.Cells("Factor").Value)
                fila.Cells("Cantidad").Value = 10
                fila.Cells("Precio").Value = 5000
                m.ButtonGrabar.PerformClick()
            End Using
            Using f = NuevaFactura("44050")
                LineaDeLaOrden(f)
                f.ButtonEditar.PerformClick()
                f.ButtonGrabar.PerformClick()
                Assert.Equal({"E4405 10 SACO"}, Filas(f.DGVRecursos).Select(Function(r) r.Cells("IdRec").Value & " " & CDbl(r.Cells("Cantidad").Value) & " " & r.Cells("UniEmbalaje").Value).ToArray())
            End Using
            Assert.DoesNotContain("MessageBoxForm: Debe agregar Unidad de embalaje Valida.", d.Vistos)
        End Using
    End Sub

    ' Lines from an order (Traer OC): an order of E3861 100 x 6000 and E3862 50 x 8000 brought into an
    ' invoice that holds 40 of E3861 leaves a line each, of 100 and 50, the stock one in the store
    ' picked; brought again, nothing changes; a line re-saved from the invoice stays one line.
    <Fact>
    Public Sub TraerOC_CompletaLasLineasDeLaOrden()
        Iniciar()
        Ejecuta("INSERT INTO mrecursos (Cliente, Empresa, IdRecurso, IdRec, Nombre, Unidad, ConStock) VALUES (@c, @e, 3861, 'E3861', 'Arena E', 'M3', 'No'), (@c, @e, 3862, 'E3862', 'Grava E', 'M3', 'Si')")
        Ejecuta("INSERT INTO compoccabeza (Cliente, Empresa, Obra, IdOCabeza, NroOCObra, IdPer, Moneda, Cambio) VALUES (@c, @e, @o, 3861, 3861, 1, 'Peso', 1)")
        Ejecuta("INSERT INTO compocdetalle (IdODetalle, IdOCabeza, IdRec, UniEmbalaje, Factor, Cantidad, Precio, PrecioPesos, DescDet, SubTot, Notas) VALUES (3861, 3861, 'E3861', 'M3', 1, 100, 6000, 6000, 0, 600000, ''), (3862, 3861, 'E3862', 'M3', 1, 50, 8000, 8000, 0, 400000, '')")
        Ejecuta("INSERT INTO mobrasbodega (Cliente, Empresa, Obra, Bodega, Activa) VALUES (@c, @e, @o, 'BOD61', 'Si')")
        Using d As New Dialogos
            d.AlVer = Sub(f)
                          Dim b = TryCast(f, FormBObraBodegas)
                          If b IsNot Nothing Then
                              b.DGVBuscar.CurrentCell = Filas(b.DGVBuscar).First(Function(r) CStr(r.Cells("Bodega").Value) = "BOD61").Cells("Bodega")
                              b.ButtonSeleccionar.PerformClick()
                          End If
                          Dim l = TryCast(f, FormECompraDocEdit1)
                          If l IsNot Nothing Then l.ButtonGrabar.PerformClick()
                      End Sub
            Dim id As String
            Using f = NuevaFactura("38061")
                id = f.TxtIdCabeza.Text
            End Using
            Ejecuta("INSERT INTO compdocdetalle (IdDetalle, IdCabeza, IdGuia, IdRec, Nombre, Factor, Cantidad, PrecioMoneda, Precio, DescDet, SubTot, ConStock) VALUES (3861, " & id & ", 3861, 'E3861', 'Arena E', 1, 40, 6000, 6000, 0, 240000, 'No')")
            VELTEVIK_AccionActual = "Seleccionar" : VELTEVIK_LlaveActual = id : VELTEVIK_LlaveActual2 = 1 : VELTEVIK_LlaveActual3 = 1
            VELTEVIK_LlaveActual4 = "Pendientes" : VELTEVIK_LlaveActual5 = "Peso"
            Using m As New FormBCompraOCRecursosMultDoc
                m.Show()
                m.TxtOCTraer.Text = "3861"
                m.ButtonTraerOC.PerformClick()
                m.ButtonTraerOC.PerformClick()
            End Using
            VELTEVIK_AccionActual = "Editar" : VELTEVIK_LlaveActual = id
            Using f As New FormECompraDoc
                f.Show()
                Dim lineas = Function() Filas(f.DGVRecursos).Select(Function(r) r.Cells("IdRec").Value & " " & CDbl(r.Cells("Cantidad").Value) & " " & CDbl(r.Cells("SubTot").Value) & " " & r.Cells("Bodega").Value).ToArray()
                Assert.Equal({"E3861 100 600000 ", "E3862 50 400000 BOD61"}, lineas())
                f.ButtonEditar.PerformClick()
                f.DGVRecursos.CurrentCell = Filas(f.DGVRecursos)(1).Cells("IdRec")
                f.ButtonRecEditar.PerformClick()
                Assert.Equal({"E3861 100 600000 ", "E3862 50 400000 BOD61"}, lineas())
            End Using
        End Using
    End Sub

    ' Orden de Compra > Rec. Recibidos of each of an order's two lines (E8101 100 x 6000, E8102 50 x 8000), both invoiced
    ' from it (30 and 20): each lists its own line's invoice line alone, with the invoice's number.
    <Fact>
    Public Sub OrdenRecibidos_SonLosDeSuLinea()
        Iniciar()
        Ejecuta("INSERT INTO mrecursos (Cliente, Empresa, IdRecurso, IdRec, Nombre, Unidad, ConStock) VALUES (@c, @e, 8101, 'E8101', 'Cemento 81', 'SACO', 'No'), (@c, @e, 8102, 'E8102', 'Fierro 81', 'UN', 'No')")
        Ejecuta("INSERT INTO compoccabeza (Cliente, Empresa, Obra, IdOCabeza, NroOCObra, IdPer, Moneda, Cambio) VALUES (@c, @e, @o, 8101, 8101, 1, 'Peso', 1)")
        Ejecuta("INSERT INTO compocdetalle (IdODetalle, IdOCabeza, IdRec, Nombre, UniEmbalaje, Factor, Cantidad, Precio, PrecioPesos, DescDet, SubTot, Notas) VALUES (8101, 8101, 'E8101', 'Cemento 81', 'SACO', 1, 100, 6000, 6000, 0, 600000, ''), (8102, 8101, 'E8102', 'Fierro 81', 'UN', 1, 50, 8000, 8000, 0, 400000, '')")
        Using d As New Dialogos
            Dim linea As String = ""
            Dim recibidos As New List(Of String)
            d.AlVer = Sub(f)
                          Dim b = TryCast(f, FormBComprasOCRecursos)
                          If b IsNot Nothing Then
                              b.DGVBuscar.CurrentCell = Filas(b.DGVBuscar).First(Function(x) CStr(x.Cells("IdRec").Value) = linea).Cells("IdRec")
                              b.ButtonSeleccionar.PerformClick()
                          End If
                          Dim r = TryCast(f, FormBCompraOCRecursosRecibidos)
                          If r IsNot Nothing Then recibidos.Add(String.Join(" ", Filas(r.DGVBuscar).Select(Function(x) x.Cells("NroDoc").Value & ":" & CDbl(x.Cells("Cantidad").Value))))
                      End Sub
            Using f = NuevaFactura("81001")
                For Each x In {({"E8101", "30"}), ({"E8102", "20"})}
                    linea = x(0)
                    LineaDeLaOrden(f, Sub(l) l.TxtCantidad.Text = x(1))
                Next
            End Using
            VELTEVIK_AccionActual = "Editar" : VELTEVIK_LlaveActual = 8101
            Using o As New FormECompraOC
                o.Show()
                For Each id In {8101, 8102}
                    o.DGVRecursos.CurrentCell = Filas(o.DGVRecursos).First(Function(x) CLng(x.Cells("IdODetalle").Value) = id).Cells("IdRec")
                    o.ButtonRecRecibidos.PerformClick()
                Next
            End Using
            Assert.Equal({"81001:30", "81001:20"}, recibidos.ToArray())
        End Using
    End Sub

    ' Orden de Compra > Borrar of an order's two lines, the first invoiced (30 by an invoice of its class, Segun O.Compra): the
    ' first is refused ("Registro con Compras") and stays, the second, with nothing bought, is deleted.
    <Fact>
    Public Sub Orden_BorrarRehusaLaLineaComprada()
        Iniciar()
        Ejecuta("INSERT INTO compoccabeza (Cliente, Empresa, Obra, IdOCabeza, NroOCObra, IdPer, Moneda, Cambio) VALUES (@c, @e, @o, 8721001, 8721001, 1, 'Peso', 1)")
        Ejecuta("INSERT INTO compocdetalle (IdODetalle, IdOCabeza, IdRec, Nombre, Factor, Cantidad, Precio, SubTot) VALUES (8721001, 8721001, 'E8721', 'Cemento 87', 1, 100, 6000, 600000), (8722001, 8721001, 'E8722', 'Fierro 87', 1, 50, 8000, 400000)")
        Ejecuta("INSERT INTO compdoccabeza (Cliente, Empresa, Obra, IdCabeza, TipoDoc, NroDoc, ClaseDoc, Cambio) VALUES (@c, @e, @o, 8721001, 'Fac.Elect.', 87210, 'Segun O.Compra', 1)")
        Ejecuta("INSERT INTO compdocdetalle (IdDetalle, IdCabeza, IdGuia, IdRec, Factor, Cantidad, Precio, SubTot) VALUES (8721001, 8721001, 8721001, 'E8721', 1, 30, 6000, 180000)")
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Editar" : VELTEVIK_LlaveActual = 8721001
            Using o As New FormECompraOC
                o.Show()
                o.ButtonEditar.PerformClick()
                For Each id In {8721001, 8722001}
                    o.DGVRecursos.CurrentCell = Filas(o.DGVRecursos).First(Function(x) CLng(x.Cells("IdODetalle").Value) = id).Cells("IdRec")
                    o.ButtonRecBorrar.PerformClick()
                Next
                Assert.Equal({"8721001 30 180000"}, Filas(o.DGVRecursos).Select(Function(x) x.Cells("IdODetalle").Value & " " & CDbl(x.Cells("CantCompra").Value) & " " & CDbl(x.Cells("TotalCompra").Value)).ToArray())
            End Using
            Assert.Equal("MessageBoxForm: Registro con Compras. Debe eliminarlas para continuar.", d.Vistos(0))
        End Using
    End Sub

    ' Orden de Compra sent to its approvers (Enviar: the work's approver of orders, the order's approval row kept as
    ' O.Compra), then a line deleted by Borrar: the order is back En digitacion and its approval row is gone, so it
    ' has to be sent again.
    <Fact>
    Public Sub OrdenEnviada_BorrarLineaQuitaSusAprobadores()
        Iniciar()
        Ejecuta("INSERT INTO compoccabeza (Cliente, Empresa, Obra, IdOCabeza, NroOCObra, IdPer, Rut, FormaPago, Moneda, Cambio, EstadoOC, EstadoAprobado) VALUES (@c, @e, @o, 1041001, 1041001, 1, '77000000-9', 'Contado', 'Peso', 1, 'En digitacion', 'En digitacion')")
        Ejecuta("INSERT INTO compocdetalle (IdODetalle, IdOCabeza, IdRec, Nombre, Factor, Cantidad, Precio, SubTot) VALUES (1041001, 1041001, 'E1041', 'Cemento 104', 1, 10, 100, 1000), (1041002, 1041001, 'E1042', 'Fierro 104', 1, 5, 200, 1000)")
        Ejecuta("exec TORVEREX_maprobaciones_grabar @Cliente = @c, @Empresa = @e, @Obra = @o, @Llave = 1, @TipoDoc = 'Orden de Compra', @Usuario1 = 'ADMIN'")
        Dim aprobadores = Function() CInt(Ejecuta("SELECT COUNT(*) FROM mestadosaprob WHERE Cliente = @c AND Empresa = @e AND TipoDoc = 'O.Compra' AND numero = 1041001"))
        Try
            Using d As New Dialogos
                VELTEVIK_AccionActual = "Editar" : VELTEVIK_LlaveActual = 1041001
                Using o As New FormECompraOC
                    o.Show()
                    o.ButtonEnviar.PerformClick()
                    Assert.Equal({aEstadoAprobado(1), "1"}, {o.TxtEstadoAprobado.Text, CStr(aprobadores())})
                    o.ButtonEditar.PerformClick()
                    o.DGVRecursos.CurrentCell = Filas(o.DGVRecursos).Single(Function(x) CLng(x.Cells("IdODetalle").Value) = 1041002).Cells("IdRec")
                    o.ButtonRecBorrar.PerformClick()
                    Assert.Equal(aEstadoAprobado(0), o.TxtEstadoAprobado.Text)
                End Using
            End Using
            Assert.Equal(0, aprobadores())
        Finally
            Ejecuta("DELETE FROM maprobaciones WHERE Cliente = @c AND Empresa = @e AND Obra = @o AND TipoDoc = 'Orden de Compra'")
            Ejecuta("DELETE FROM compocdetalle WHERE IdOCabeza = 1041001")
            Ejecuta("DELETE FROM compoccabeza WHERE Cliente = @c AND Empresa = @e AND IdOCabeza = 1041001")
        End Try
    End Sub

    ' An invoice saved from Documentos de Compra and not yet sent holds no book year and month (its Enviar gives
    ' them); Despacho > Importación de Obra lists it in the month of its date, the session's, and not in another.
    <Fact>
    Public Sub FacturaGuardada_SeImportaEnElMesDeSuFecha()
        Iniciar()
        Using d As New Dialogos
            Dim id As String
            Using f = NuevaFactura("47410")
                id = f.TxtIdCabeza.Text
                Assert.Equal("", f.TxtAno.Text & f.TxtMes.Text)
            End Using
            Using t As New FormEContTraslado
                t.Show()
                t.ButtonBuscar.PerformClick()
                Assert.Contains(Filas(t.DGVBuscar), Function(r) CStr(r.Cells("IdCabeza").Value) = id)
                t.TxtMes.Text = Month(VELTEVIK_Fecha) Mod 12 + 1
                t.ButtonBuscar.PerformClick()
                Assert.DoesNotContain(Filas(t.DGVBuscar), Function(r) CStr(r.Cells("IdCabeza").Value) = id)
            End Using
        End Using
    End Sub

    ' Gestión de Compras: a plan of OBRA1's work budget lists the budget's resources, each with what the budget takes
    ' of it (area 2 x line 5 x analysis 12 = 120 of E6151 at 6.000; 60 of E6152 at 8.000), what the work's orders
    ' bought (100 x 6.000, 50 x 8.000) and its class, of the classes picked; 20 of E6151 at 6.000 typed to buy are kept
    ' reopened, projecting 720.000, no difference. The original budget, which the work has not, lists none.
    <Fact>
    Public Sub GestionCompras_PlanConLosRecursosDelPresupuesto()
        Iniciar()
        Ejecuta("INSERT INTO mrecclases (Cliente, Empresa, Clase, Nombre) VALUES (@c, @e, '6200000', 'Obra gruesa 62'), (@c, @e, '6201000', 'Aridos 62'), (@c, @e, '6201001', 'Arenas 62'), (@c, @e, '6201002', 'Piedras 62')")
        Ejecuta("INSERT INTO mrecursos (Cliente, Empresa, IdRecurso, IdRec, Nombre, Unidad, Clase) VALUES (@c, @e, 6151, 'E6151', 'Arena 6151', 'M3', '6201001'), (@c, @e, 6152, 'E6152', 'Grava 6152', 'M3', '6201001')")
        Ejecuta("INSERT INTO obrapresuparea (Cliente, Empresa, IdArea, IdPpto, CodigoArea, NombreArea, Cantidad) VALUES (@c, @e, 6151, 6151, 'A6151', 'Losas', 2)")
        Ejecuta("INSERT INTO obrapresupdet (IdDet, idppto, codigoarea, tipolinea, partida, descripcion, cantidad) VALUES (6151, 6151, 'A6151', 'P', 'P6151', 'Radier', 5)")
        Ejecuta("INSERT INTO obrapresupanalisis (IdAnalisis, Cliente, Empresa, IdPpto, Partida, IdRec, Nombre, Cantidad, PUnitario) VALUES (6151, @c, @e, 6151, 'P6151', 'E6151', 'Arena 6151', 12, 6000), (6152, @c, @e, 6151, 'P6151', 'E6152', 'Grava 6152', 6, 8000)")
        Ejecuta("INSERT INTO compoccabeza (Cliente, Empresa, Obra, IdOCabeza, NroOCObra) VALUES (@c, @e, @o, 6151, 6151)")
        Ejecuta("INSERT INTO compocdetalle (IdODetalle, IdOCabeza, IdRec, Factor, Cantidad, Precio, SubTot) VALUES (6151, 6151, 'E6151', 1, 100, 6000, 600000), (6152, 6151, 'E6152', 1, 50, 8000, 400000)")
        Dim lineas = Function(f As FormEComprasgestion) Filas(f.DGVRecursos).Select(Function(r) String.Join(" ", {"IdRec", "PptoCant", "PptoPrecio", "PptoValor", "CompradoCant", "CompradoValor", "PorComprarCant", "Proyectado", "Diferencia", "Clase3"}.
                                                             Select(Function(c) If(TypeOf r.Cells(c).Value Is String, CStr(r.Cells(c).Value), CDbl(r.Cells(c).Value).ToString(Globalization.CultureInfo.InvariantCulture))))).ToArray()
        Using d As New Dialogos
            Try
                Ejecuta("UPDATE mobras SET IdPptoTrabajo = 6151 WHERE Cliente = @c AND Empresa = @e AND Obra = @o")
                VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = VELTEVIK_Obra : VELTEVIK_LlaveActual3 = "Compras"
                Using f As New FormEComprasgestion
                    f.Show()
                    f.TxtDescripcion.Text = "Plan 61"
                    f.ButtonGrabar.PerformClick()
                    VELTEVIK_LlaveActual = f.TxtIdAvance.Text
                End Using
                VELTEVIK_AccionActual = "Editar"
                For Each vez In {1, 2}
                    Using f As New FormEComprasgestion
                        f.Show()
                        Assert.Equal({"E6151 120 6000 720000 100 600000 " & If(vez = 1, "0 600000 120000", "20 720000 0") & " 6201001", "E6152 60 8000 480000 50 400000 0 400000 80000 6201001"}, lineas(f))
                        ' The class lists: level 1, then 2 and 3 under the class picked; a class of level 3 without them lists none.
                        f.ButtonEditar.PerformClick()
                        f.ListBClaseN1.SelectedValue = "6200000"
                        f.ListBClaseN2.SelectedValue = "6201000"
                        For Each clase In {"6201002", "6201001"}
                            f.ListBClaseN3.SelectedValue = clase
                            f.ButtonActulizar.PerformClick()
                            Assert.Equal(If(clase = "6201001", 2, 0), Filas(f.DGVRecursos).Count)
                        Next
                        Dim fila = Filas(f.DGVRecursos).Single(Function(r) CStr(r.Cells("IdRec").Value) = "E6151")
                        f.DGVRecursos.CurrentCell = fila.Cells("PorComprarCant")
                        fila.Cells("PorComprarPrecio").Value = 6000
                        fila.Cells("PorComprarCant").Value = 20
                        f.ComboTipoPto.SelectedIndex = 1
                        Assert.Empty(Filas(f.DGVRecursos))
                    End Using
                Next
            Finally
                Ejecuta("UPDATE mobras SET IdPptoTrabajo = 0 WHERE Cliente = @c AND Empresa = @e AND Obra = @o")
            End Try
            Assert.DoesNotContain(d.Vistos, Function(v) v.StartsWith("MessageBoxForm"))
        End Using
    End Sub

    ' Gestión de Costos > Por Gastar (FormEComprasGestionDetCos, from a cost plan of OBRA1's work budget): the plan's lines by
    ' the budget's area and item, E7241 (area 2 x line 5 x analysis 3 = 30 at 4.000) and E7242 (10 at 9.000); 10 at 4.000
    ' typed to spend on E7241 and 50 % of the area done on E7242, each in its cell and Enter, are kept reopened, with their
    ' totals and what that advance gives of the resource (1 of the area, 5 of the line, 5 x 9.000). The plan deleted, its
    ' lines go with it, and the next one starts without them.
    <Fact>
    Public Sub GestionCostos_PorGastarPorAreaYPartida()
        Iniciar()
        Ejecuta("INSERT INTO obrapresuparea (Cliente, Empresa, IdArea, IdPpto, CodigoArea, NombreArea, Cantidad) VALUES (@c, @e, 7241, 7241, 'A7241', 'Casas', 2)")
        Ejecuta("INSERT INTO obrapresupdet (IdDet, idppto, codigoarea, tipolinea, partida, descripcion, cantidad) VALUES (7241, 7241, 'A7241', 'P', 'P7241', 'Muros', 5)")
        Ejecuta("INSERT INTO obrapresupanalisis (IdAnalisis, Cliente, Empresa, IdPpto, Partida, IdRec, Nombre, Cantidad, PUnitario) VALUES (7241, @c, @e, 7241, 'P7241', 'E7241', 'Ladrillo', 3, 4000), (7242, @c, @e, 7241, 'P7241', 'E7242', 'Mortero', 1, 9000)")
        Dim lineas = Function(g As FormEComprasGestionDetCos) Filas(g.DGVRecursos).Select(Function(r) String.Join(" ", {"IdRec", "CodigoArea", "NombrePartida", "CantTotPpto", "ValTotPpto", "CantPorGastar", "TotalPorGastar", "CantEjecArea", "CantEjecPartida", "CantPpto", "ValPpto"}.
                                                             Select(Function(c) If(TypeOf r.Cells(c).Value Is String, CStr(r.Cells(c).Value), CDbl(r.Cells(c).Value).ToString(Globalization.CultureInfo.InvariantCulture))))).ToArray()
        Dim vistas As New List(Of String())
        Using d As New Dialogos
            d.AlVer = Sub(w)
                          Dim g = TryCast(w, FormEComprasGestionDetCos)
                          ' The plan's Eliminar, answered Yes.
                          If g Is Nothing Then w.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.DialogResult = DialogResult.Yes)?.PerformClick() : Return
                          vistas.Add(lineas(g))
                          If vistas.Count > 1 Then Return
                          For Each x In {({"E7241", "CantPorGastar", "10"}), ({"E7241", "PunitPorGastar", "4000"}), ({"E7242", "EjecPorc", "50"})}
                              g.DGVRecursos.CurrentCell = Filas(g.DGVRecursos).Single(Function(r) CStr(r.Cells("IdRec").Value) = x(0)).Cells(x(1))
                              g.DGVRecursos.BeginEdit(True)
                              g.DGVRecursos.EditingControl.Text = x(2)
                              Tecla(g.DGVRecursos, Keys.Enter)
                          Next
                      End Sub
            Try
                Ejecuta("UPDATE mobras SET IdPptoTrabajo = 7241 WHERE Cliente = @c AND Empresa = @e AND Obra = @o")
                VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = VELTEVIK_Obra : VELTEVIK_LlaveActual3 = "Consumos"
                Using f As New FormEComprasgestion
                    f.Show()
                    f.TxtDescripcion.Text = "Plan de costos 72"
                    f.ButtonGrabar.PerformClick()
                    VELTEVIK_LlaveActual = f.TxtIdAvance.Text
                End Using
                VELTEVIK_AccionActual = "Editar"
                For Each vez In {1, 2, 3}
                    Using f As New FormEComprasgestion
                        f.Show()
                        f.ButtonPorGastar.PerformClick()
                        If vez = 2 Then f.ButtonEliminar.PerformClick()
                    End Using
                    If vez <> 2 Then Continue For
                    Assert.Equal(0, CInt(Ejecuta("SELECT count(*) FROM ComprasGestionCostosAvance WHERE IdAvance = " & VELTEVIK_LlaveActual)))
                    VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0
                    Using f As New FormEComprasgestion
                        f.Show()
                        f.TxtDescripcion.Text = "Plan de costos 72 b"
                        f.ButtonGrabar.PerformClick()
                        VELTEVIK_LlaveActual = f.TxtIdAvance.Text
                    End Using
                    VELTEVIK_AccionActual = "Editar"
                Next
            Finally
                Ejecuta("UPDATE mobras SET IdPptoTrabajo = 0 WHERE Cliente = @c AND Empresa = @e AND Obra = @o")
            End Try
        End Using
        Assert.Equal({"E7241 A7241 Muros 30 120000 0 0 0 0 0 0", "E7242 A7241 Muros 10 90000 0 0 0 0 0 0"}, vistas(0))
        Assert.Equal({"E7241 A7241 Muros 30 120000 10 40000 0 0 0 0", "E7242 A7241 Muros 10 90000 0 0 1 5 5 45000"}, vistas(1))
        Assert.Equal(vistas(0), vistas(2))
    End Sub

    ' Anticipos Proveedores: an advance saved from Nuevo (En digitacion) is listed by its number (@anticipo) and
    ' its date within Desde..Hasta, and not by another number or other dates.
    <Fact>
    Public Sub Anticipo_SeBuscaPorNumeroYFecha()
        Iniciar()
        Using d As New Dialogos
            Dim nro As Long
            Dim id As String = NuevoAnticipo("58", "Anticipo 58", "500", nro)
            VELTEVIK_LlaveActual = ""
            Using l As New FormBDocAnticipo
                l.Show()
                l.ComboEstado.Text = aEstadoDoc(0)
                For Each x In {New With {.Nro = nro, .Dia = VELTEVIK_Fecha.Date, .Esta = True}, New With {.Nro = nro + 1, .Dia = VELTEVIK_Fecha.Date, .Esta = False},
                               New With {.Nro = nro, .Dia = VELTEVIK_Fecha.Date.AddDays(1), .Esta = False}}
                    l.txtNAnticipo.Text = CStr(x.Nro)
                    l.DTPDesde.Value = x.Dia
                    l.DTPHasta.Value = x.Dia.AddDays(1)
                    l.ButtonBuscar.PerformClick()
                    Assert.Equal(x.Esta, Filas(l.DGVBuscar).Any(Function(r) CStr(r.Cells("IdAnticipo").Value) = id))
                Next
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Anticipos Proveedores: of two advances, Aprobado lists the approved one, and a N° Referencia the one of that number.
    <Fact>
    Public Sub Anticipo_SeBuscaPorAprobacionYReferencia()
        Iniciar()
        Using d As New Dialogos
            Dim ids = {NuevoAnticipo("7871", "Anticipo 7871", "100"), NuevoAnticipo("7872", "Anticipo 7872", "100")}
            Ejecuta("UPDATE docanticipo SET EstadoAprobado = 'Aprobado' WHERE IdAnticipo = " & ids(1))
            VELTEVIK_LlaveActual = ""
            Using l As New FormBDocAnticipo
                l.Show()
                l.ComboEstado.Text = aEstadoDoc(0)
                For Each x In {New With {.Aprobado = "Aprobado", .Referencia = "", .Id = ids(1)}, New With {.Aprobado = "", .Referencia = "7871", .Id = ids(0)}}
                    l.ComboEstadoAprobado.Text = x.Aprobado : l.txtNReferencia.Text = x.Referencia
                    l.ButtonBuscar.PerformClick()
                    Assert.Equal({x.Id}, Filas(l.DGVBuscar).Select(Function(r) CStr(r.Cells("IdAnticipo").Value)).Where(Function(i) ids.Contains(i)))
                Next
            End Using
        End Using
    End Sub

    ' Orden de Compra's list, June to August: a part of the supplier's name gives July's order of that supplier, not March's
    ' nor another supplier's, and a Número its own order alone.
    <Fact>
    Public Sub OrdenDeCompra_SeBuscaPorFechasProveedorYNumero()
        Iniciar()
        Dim ano As Integer = Year(VELTEVIK_Fecha)
        For Each v In {"7861 3 Sur", "7862 7 Sur", "7863 7 Norte"}
            Dim w() As String = v.Split(" "c)
            Ejecuta("INSERT INTO compoccabeza (Cliente, Empresa, Obra, IdOCabeza, NroOCObra, FEmision, Nombre) VALUES (@c, @e, @o, " & w(0) & ", " & w(0) & ", '" &
                    DateSerial(ano, CInt(w(1)), 10).ToString("yyyy-MM-dd") & "', 'Proveedor " & w(2) & "')")
        Next
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Buscar"
            Using b As New FormBCompraOC
                b.Show()
                b.DTPDesde.Value = DateSerial(ano, 6, 1) : b.DTPHasta.Value = DateSerial(ano, 8, 31)
                For Each x In {New With {.Proveedor = "sur", .Numero = "0", .Id = "7862"}, New With {.Proveedor = "", .Numero = "7863", .Id = "7863"}}
                    b.TxtProveedor.Text = x.Proveedor : b.TxtNumero.Text = x.Numero
                    b.ButtonBuscar.PerformClick()
                    Assert.Equal({x.Id}, Filas(b.DGVBuscar).Select(Function(r) CStr(r.Cells("IdOCabeza").Value)).Where(Function(i) i.StartsWith("786")))
                Next
            End Using
        End Using
    End Sub

    ' Solicitud de Recursos, Convenio de Compra, Documentos de Compra (by F.Emisión) and Bloqueo documento de compra's blocked
    ' documents, June to August: each list gives July's record, not March's; so does Despacho de Documentos, by
    ' F.Emisión and by F.Vence.
    <Fact>
    Public Sub ListasDeCompra_SoloLasDeLasFechas()
        Iniciar()
        Dim ano As Integer = Year(VELTEVIK_Fecha)
        For Each m In {3, 7}
            Dim dia As String = "'" & DateSerial(ano, m, 10).ToString("yyyy-MM-dd") & "'", v As String = "787" & m & ", 787" & m & ", " & dia & ")"
            Ejecuta("INSERT INTO compsrcabeza (Cliente, Empresa, Obra, IdSCabeza, NroSRObra, FEmision) VALUES (@c, @e, @o, " & v)
            Ejecuta("INSERT INTO compcccabeza (Cliente, Empresa, IdCCCabeza, NroCCObra, FEmision) VALUES (@c, @e, " & v)
            Ejecuta("INSERT INTO compdoccabeza (Cliente, Empresa, Obra, IdCabeza, NroDoc, FechaDoc, FechaVence) VALUES (@c, @e, @o, " & v.Replace(")", ", " & dia & ")"))
            Ejecuta("INSERT INTO ContBloqueoFactura (Cliente, Empresa, Id, NroDoc, FechaEmision) VALUES (@c, @e, " & v)
        Next
        Dim lista = Sub(desde As DateTimePicker, hasta As DateTimePicker, boton As Button, g As DataGridView, col As String)
                        desde.Value = DateSerial(ano, 6, 1) : hasta.Value = DateSerial(ano, 8, 31)
                        boton.PerformClick()
                        Assert.Equal({"7877"}, Filas(g).Select(Function(r) CStr(r.Cells(col).Value)).Where(Function(i) i.StartsWith("787")))
                    End Sub
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Buscar" : VELTEVIK_LlaveActual2 = 0 : VELTEVIK_LlaveActual3 = "" : VELTEVIK_LlaveActual4 = ""
            Using b As New FormBCompraSR
                b.Show()
                b.ComboEstadoSR.SelectedIndex = 0
                lista(b.DTPDesde, b.DTPHasta, b.ButtonBuscar, b.DGVBuscar, "IdSCabeza")
            End Using
            Using b As New FormBCompraCC
                b.Show()
                b.ComboEstadoCC.SelectedIndex = 0
                lista(b.DTPDesde, b.DTPHasta, b.ButtonBuscar, b.DGVBuscar, "IdCCCabeza")
            End Using
            Using b As New FormBCompraDoc
                b.Show()
                lista(b.DTPDesde1, b.DTPHasta1, b.ButtonBuscar1, b.DGVBuscar1, "IdCabeza")
            End Using
            Using b As New FormEContBloqueoFactura
                b.Show()
                lista(b.DTPFechaIniBloqueados, b.DTPFechaFinBloqueados, b.BtnBuscarBloqueados, b.DGVBloqueados, "Id")
            End Using
            Using f As New FormECompraDocDespacho
                f.Show()
                lista(f.DTPDesde, f.DTPHasta, f.ButtonBuscar, f.DGVBuscar, "IdCabeza")
                f.DTPDesde.Value = DateSerial(ano, 1, 1) : f.DTPHasta.Value = DateSerial(ano, 12, 31)
                lista(f.DTPDesdeV, f.DTPHastaV, f.ButtonBuscar, f.DGVBuscar, "IdCabeza")
            End Using
        End Using
    End Sub

    ' Bloqueo documento de compra: the blocked list finds a supplier by part of its name, as the book's list does; the other
    ' supplier's document is left out.
    <Fact>
    Public Sub BloqueoDocumentoCompra_BuscaElProveedorPorParte()
        Iniciar()
        Ejecuta("INSERT INTO ContBloqueoFactura (Cliente, Empresa, Id, NroDoc, FechaEmision, ProveedorBloqueo) VALUES (@c, @e, 8291, 8291, getdate(), 'Ferreteria Sur 82'), (@c, @e, 8292, 8292, getdate(), 'Ferreteria Norte 82')")
        Using d As New Dialogos
            Using f As New FormEContBloqueoFactura
                f.Show()
                f.txtProveedorBloqueados.Text = "sur"
                f.BtnBuscarBloqueados.PerformClick()
                Assert.Equal({"8291"}, Filas(f.DGVBloqueados).Select(Function(r) CStr(r.Cells("Id").Value)).Where(Function(i) i.StartsWith("829")))
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Orden de Compra > Llenar desde Ppto (FormBRecursosPresupuestoOCMult): the work budget holds 150 of E6120 (7,5 an item
    ' unit, a line of 10 in an area of 2), its order of 100 leaves 50 to order, which picking it offers at the agreed price
    ' of its purchase agreement (Verif_RecConvenio) and saves as the new order's line; the budget then has none left.
    <Fact>
    Public Sub OrdenDesdePresupuesto_LlenaLoQueFaltaPedir()
        Iniciar()
        Ejecuta("INSERT INTO mrecursos (Cliente, Empresa, IdRecurso, IdRec, Nombre, Unidad, Clase, NombreClase, TipoCosto, ConStock, Vigente) VALUES (@c, @e, 6120, 'E6120', 'Fierro 6120', 'KG', '0101001', 'Fierros', 'Materiales', 'Si', 'Si')")
        Ejecuta("INSERT INTO obrapresuparea (Cliente, Empresa, IdArea, IdPpto, CodigoArea, NombreArea, Cantidad) VALUES (@c, @e, 6120, 6120, 'A6120', 'Casas', 2)")
        Ejecuta("INSERT INTO obrapresupdet (IdDet, idppto, codigoarea, tipolinea, partida, descripcion, cantidad) VALUES (6120, 6120, 'A6120', 'P', 'P6120', 'Radier', 10)")
        Ejecuta("INSERT INTO obrapresupanalisis (Cliente, Empresa, IdAnalisis, IdPpto, Partida, IdRec, Cantidad, PUnitario) VALUES (@c, @e, 6120, 6120, 'P6120', 'E6120', 7.5, 6000)")
        Ejecuta("INSERT INTO compoccabeza (Cliente, Empresa, Obra, IdOCabeza, NroOCObra, IdPer, Moneda, Cambio) VALUES (@c, @e, @o, 6120, 6120, 1, 'Peso', 1), (@c, @e, @o, 6121, 6121, 1, 'Peso', 1)")
        Ejecuta("INSERT INTO compocdetalle (IdODetalle, IdOCabeza, IdRec, Cantidad, Factor, Precio, SubTot) VALUES (6120, 6120, 'E6120', 100, 1, 6000, 600000)")
        Ejecuta("INSERT INTO compccdetalle (IdCCDetalle, IdRec, Cantidad, Precio, SubTot) VALUES (6120, 'E6120', 0, 5500, 0)")
        Dim pendiente = Function(m As FormBRecursosPresupuestoOCMult) Filas(m.DGVBuscar).Where(Function(r) CStr(r.Cells("IdRec").Value) = "E6120").
                            Select(Function(r) String.Join(" ", {CDbl(r.Cells("Cantidad").Value), CDbl(r.Cells("CantPedido").Value), CDbl(r.Cells("CantSaldoPedido").Value), r.Cells("ConStock").Value})).ToArray()
        Using d As New Dialogos
            d.AlVer = Sub(f) If d.Vistos.Last().Contains("Convenio") OrElse d.Vistos.Last().Contains("supera al Precio") Then f.DialogResult = DialogResult.Yes
            Try
                Ejecuta("UPDATE mobras SET IdPptoTrabajo = 6120 WHERE Cliente = @c AND Empresa = @e AND Obra = @o")
                For Each vez In {1, 2}
                    VELTEVIK_AccionActual = "Seleccionar" : VELTEVIK_LlaveActual = 6120 : VELTEVIK_LlaveActual2 = 6121 : VELTEVIK_LlaveActual3 = "1" : VELTEVIK_LlaveActual4 = ""
                    Using m As New FormBRecursosPresupuestoOCMult
                        m.Show()
                        If vez = 2 Then
                            Assert.Equal({"150 150 0 Si"}, pendiente(m))
                            Exit For
                        End If
                        Assert.Equal({"150 100 50 Si"}, pendiente(m))
                        m.DGVBuscar.CurrentCell = Filas(m.DGVBuscar).Single(Function(r) CStr(r.Cells("IdRec").Value) = "E6120").Cells("IdRec")
                        m.ButtonSeleccionar.PerformClick()
                        Assert.Equal({50.0, 5500.0}, {CDbl(m.TxtCantidad.Text), CDbl(m.TxtPrecio.Text)})
                        m.ButtonGrabar.PerformClick()
                    End Using
                Next
            Finally
                Ejecuta("UPDATE mobras SET IdPptoTrabajo = 0 WHERE Cliente = @c AND Empresa = @e AND Obra = @o")
            End Try
            Assert.Contains("MessageBoxForm: Recurso con Convenio. ¿ Recuperar Precio ?", d.Vistos)
        End Using
        Assert.Equal("E6120 50 5500", CStr(Ejecuta("SELECT IdRec FROM compocdetalle WHERE IdOCabeza = 6121")) & " " & CDbl(Ejecuta("SELECT Cantidad FROM compocdetalle WHERE IdOCabeza = 6121")) & " " & CDbl(Ejecuta("SELECT Precio FROM compocdetalle WHERE IdOCabeza = 6121")))
    End Sub

    ' Recursos del presupuesto (FormBRecursosPresupuestoOC, the cost center's picker) lists the budget's resources on opening.
    <Fact>
    Public Sub RecursosDelPresupuesto_SeListanAlAbrir()
        Iniciar()
        Ejecuta("INSERT INTO mrecursos (Cliente, Empresa, IdRecurso, IdRec, Nombre, Unidad) VALUES (@c, @e, 6125, 'E6125', 'Fierro 6125', 'KG')")
        Ejecuta("INSERT INTO obrapresupanalisis (Cliente, Empresa, IdAnalisis, IdPpto, Partida, IdRec, Cantidad, PUnitario) VALUES (@c, @e, 6125, 6125, 'P6125', 'E6125', 2, 6000)")
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Seleccionar" : VELTEVIK_LlaveActual = 6125
            Using f As New FormBRecursosPresupuestoOC
                f.Show()
                Assert.Contains("E6125", Filas(f.DGVBuscar).Select(Function(r) CStr(r.Cells("IdRec").Value)))
            End Using
        End Using
    End Sub

    ' Solicitud de Recursos > Llenar desde Ppto (FormBRecursosPresupuestoSRMult): the 24 KG of E6136 left to request are
    ' 2 boxes of 12 once the box is picked, and still 2 when it is picked again; so are the 24 KG left to quote in
    ' Solicitud de Cotizacion's (FormBRecursosPresupuestoSCMult).
    <Fact>
    Public Sub SolicitudDesdePresupuesto_EmbalajeElegidoDosVeces()
        Iniciar()
        Ejecuta("INSERT INTO mrecursos (Cliente, Empresa, IdRecurso, IdRec, Nombre, Unidad, ConStock, Vigente) VALUES (@c, @e, 6136, 'E6136', 'Clavo 6136', 'KG', 'Si', 'Si')")
        Ejecuta("INSERT INTO obrapresuparea (Cliente, Empresa, IdArea, IdPpto, CodigoArea, NombreArea, Cantidad) VALUES (@c, @e, 6136, 6136, 'A6136', 'Casas', 1)")
        Ejecuta("INSERT INTO obrapresupdet (IdDet, idppto, codigoarea, tipolinea, partida, descripcion, cantidad) VALUES (6136, 6136, 'A6136', 'P', 'P6136', 'Radier', 1)")
        Ejecuta("INSERT INTO obrapresupanalisis (Cliente, Empresa, IdAnalisis, IdPpto, Partida, IdRec, Cantidad, PUnitario) VALUES (@c, @e, 6136, 6136, 'P6136', 'E6136', 24, 1000)")
        Ejecuta("INSERT INTO mrecunidades (Cliente, Empresa, IdRec, UniEmbalaje, Factor, Precio) VALUES (@c, @e, 'E6136', 'CAJA', 12, 12000)")
        Using d As New Dialogos
            d.AlVer = Sub(w)
                          Dim u = TryCast(w, FormBUniEmbalaje)
                          If u Is Nothing Then Return
                          u.DGVBuscar.CurrentCell = Filas(u.DGVBuscar).First().Cells("UniEmbalaje")
                          u.ButtonSeleccionar.PerformClick()
                      End Sub
            For Each pantalla In {GetType(FormBRecursosPresupuestoSRMult), GetType(FormBRecursosPresupuestoSCMult)}
                VELTEVIK_AccionActual = "Seleccionar" : VELTEVIK_LlaveActual = 6136 : VELTEVIK_LlaveActual2 = 0 : VELTEVIK_LlaveActual3 = "FP"
                Using f As Form = Activator.CreateInstance(pantalla)
                    f.Show()
                    Dim c = Function(n As String) f.Controls.Find(n, True)(0)
                    Dim g As DataGridView = c("DGVBuscar")
                    g.CurrentCell = Filas(g).Single(Function(r) CStr(r.Cells("IdRec").Value) = "E6136").Cells("IdRec")
                    CType(c("ButtonSeleccionar"), Button).PerformClick()
                    For Each vez In {1, 2}
                        CType(c("ButtonAyudaUniEmbalaje"), Button).PerformClick()
                        Assert.Equal("2 12", CDbl(c("TxtCantidad").Text) & " " & CDbl(c("TxtFactor").Text))
                    Next
                End Using
            Next
        End Using
    End Sub

    ' Anticipos Proveedores: the Monto Pendiente of an advance is the Total of the order or contract picked, the second of two.
    <Fact>
    Public Sub Anticipo_MontoPendienteDelDocumentoElegido()
        Iniciar()
        Ejecuta("INSERT INTO compoccabeza (Cliente, Empresa, Obra, IdOCabeza, NroOCObra, IdPer, Moneda, Cambio, Total) VALUES (@c, @e, @o, 7361, 7361, 1, 'Peso', 1, 1190000), (@c, @e, @o, 7362, 7362, 1, 'Dolar', 950, 250)")
        Ejecuta("INSERT INTO epadmincabeza (Cliente, Empresa, Obra, IdEPAdmin, NroContrato, IdPer, Nombre, Total) VALUES (@c, @e, @o, 7363, 7363, 1, 'Proveedor Demo', 500000), (@c, @e, @o, 7364, 7364, 1, 'Proveedor Demo', 300)")
        Using d As New Dialogos
            ' The pickers: the second order, the second contract.
            d.AlVer = Sub(w)
                          If TypeOf w Is FormBCompraOC Then VELTEVIK_varnum1 = 7362
                          If TypeOf w Is FormBEPAdmin Then VELTEVIK_varnum1 = 7364
                      End Sub
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = "0"
            Using f As New FormEDocAnticipo
                f.Show()
                Dim pendiente = Function(tipo As String) As Double
                                    f.ComboTipo.Text = tipo
                                    f.ButtonAyudaNumero.PerformClick()
                                    Return CDbl(f.TxtMontoPendiente.Text)
                                End Function
                Assert.Equal({250.0, 300.0}, {pendiente(aTipoDocAnticipo(1)), pendiente(aTipoDocAnticipo(0))})
            End Using
        End Using
    End Sub

    ' Anticipos Proveedores > Nuevo of supplier 1 with no Responsable chosen: Grabar asks for one and saves nothing.
    <Fact>
    Public Sub Anticipo_SinResponsableNoSeGraba()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = "0"
            Using f As New FormEDocAnticipo
                f.Show()
                f.TxtIdPer.Text = "1"
                f.ComboTipo.Text = aTipoDocAnticipo(0)
                f.TxtNumero.Text = "8753"
                f.TxtDescripcion.Text = "Anticipo sin responsable"
                f.TxtMontoAnticipo.Text = "1000"
                f.TxtMontoPendiente.Text = "1000"
                f.ButtonGrabar.PerformClick()
                Assert.Equal("0", f.TxtIdAnticipo.Text)
            End Using
            Assert.Equal({"MessageBoxForm: Debe agregar Responsable."}, d.Vistos)
        End Using
    End Sub

    ' Documentos de Compra: a line of an invoice of each class that invoices a document (FormECompraDocEdit1) picks what is left
    ' of it: of the supplier's two guides (GDp.Compra) the first, 10.000 less the 4.000 an invoice of guides took, is offered
    ' with the second and not the invoice, and so are a machine liquidation, a payment state and an advance of the work's
    ' contract, each by its number and Neto; its Grabar refuses 9.000 ("excede el saldo por facturar") and saves what is left.
    <Fact>
    Public Sub FacturaLinea_TomaElSaldoDeLoQueFactura()
        Iniciar()
        Ejecuta("INSERT INTO compdoccabeza (Cliente, Empresa, Obra, IdCabeza, TipoDoc, NroDoc, IdPer, Moneda, Cambio, Neto, ClaseDoc) VALUES (@c, @e, @o, 8741001, 'GDp.Compra', 87410, 1, 'Peso', 1, 10000, ''), (@c, @e, @o, 8742001, 'GDp.Compra', 87420, 1, 'Peso', 1, 5000, ''), (@c, @e, @o, 8749001, 'Fac.Elect.', 87490, 1, 'Peso', 1, 4000, 'Segun G.Despacho')")
        Ejecuta("INSERT INTO compdocdetalle (IdDetalle, IdCabeza, IdGuia, Cantidad, Precio, SubTot) VALUES (8749001, 8749001, 8741001, 1, 4000, 4000)")
        Ejecuta("INSERT INTO MaqLiquidacion (Cliente, Empresa, Obra, IdMLiq, NumLiq, Neto, Moneda) VALUES (@c, @e, @o, 8741001, 5, 3000, 'Peso')")
        Ejecuta("INSERT INTO epadmincabeza (Cliente, Empresa, Obra, IdEPAdmin, NroContrato, IdPer, Rut, Nombre, Moneda) VALUES (@c, @e, @o, 8741001, 8741001, 1, '77000000-9', 'Proveedor Demo', 'Peso')")
        Ejecuta("INSERT INTO epcabeza (IdEPCabeza, IdEPAdmin, NroEP, Descripcion, Neto, Moneda) VALUES (8741001, 8741001, 3, 'EP G87', 7000, 'Peso')")
        Ejecuta("INSERT INTO epadelantos (IdEPAdelanto, IdEPAdmin, Descripcion, Neto, Moneda) VALUES (8741001, 8741001, 'Adelanto G87', 2000, 'Peso')")
        Dim lineas As New List(Of String), avisos As New List(Of String)
        Using d As New Dialogos
            d.AlVer = Sub(w)
                          Dim l = TryCast(w, FormECompraDocEdit1)
                          If l Is Nothing Then Return
                          l.ButtonBuscar1.PerformClick()
                          lineas.Add(String.Join(",", Filas(l.DGVBuscar1).Select(Function(r) CStr(r.Cells("IdCabeza").Value)).Where(Function(x) x.StartsWith("874"))))
                          l.DGVBuscar1.CurrentCell = Filas(l.DGVBuscar1).First(Function(r) CStr(r.Cells("IdCabeza").Value) = "8741001").Cells("NroDoc")
                          l.ButtonSeleccionar1.PerformClick()
                          lineas.Add(String.Join(" ", l.TxtIdGuia.Text, l.TxtNroGuia.Text, l.TxtPrecioMoneda.Text, l.TxtNombre.Text))
                          Using m As New Dialogos
                              l.TxtSubTot.Text = "9.000,00" : l.ButtonGrabar.PerformClick()
                              l.ButtonSeleccionar1.PerformClick() : l.ButtonGrabar.PerformClick()
                              avisos.Add(m.Vistos(0))
                          End Using
                      End Sub
            For Each clase In {"GD", "Maq", "EP", "AEP"}
                VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = ""
                Using f As New FormECompraDoc
                    f.Show()
                    f.ComboTipoDoc.Text = "Fac.Elect."
                    f.TxtIdPer.Text = "1" : f.TxtRut.Text = "77000000-9" : f.TxtNroDoc.Text = "8740" & lineas.Count : f.TxtFormaPago.Text = "Contado"
                    f.Controls.Find("RadioButton" & clase, True).OfType(Of RadioButton)().Single().Checked = True
                    f.ButtonGrabar.PerformClick()
                    f.ButtonEditar.PerformClick()
                    f.ButtonRecNueva.PerformClick()
                End Using
            Next
        End Using
        Assert.Equal(Enumerable.Repeat("MessageBoxForm: El valor ingresado excede el saldo por facturar.", 4), avisos)
        Assert.Equal(4000.0 + 6000 + 3000 + 7000 + 2000, CDbl(Ejecuta("SELECT SUM(SubTot) FROM compdocdetalle WHERE IdGuia = 8741001")))
        Assert.Equal({"8741001,8742001", "8741001 87410 6.000,00 Facturacion Guía de Despacho Nro.87410 Obra:OBRA1", "8741001", "8741001 5 3.000,00 Facturacion Liquidacion Maquinaria Nro.5 Obra:OBRA1",
                      "8741001", "8741001 3 7.000,00 Facturacion Estado de Pago Nro.3 EP G87 Obra:OBRA1", "8741001", "8741001 8741001 2.000,00 Facturacion Anticipo a Contrato Nro.8741001 Obra:OBRA1"}, lineas)
    End Sub

    ' Documentos de Compra: an invoice's line of an order of one crane at 3.000.000.000 (more than an Integer holds) is
    ' saved with its subtotal, and reopened from the invoice (Rec.Editar, FormECompraDocEdit1) shows it.
    <Fact>
    Public Sub FacturaLinea_DeTresMilMillonesSeGrabaYSeReabre()
        Iniciar()
        Ejecuta("INSERT INTO mrecursos (Cliente, Empresa, IdRecurso, IdRec, Nombre, Unidad, ConStock) VALUES (@c, @e, 5201, 'E5201', 'Grua G52', 'UN', 'No')")
        Ejecuta("INSERT INTO compoccabeza (Cliente, Empresa, Obra, IdOCabeza, NroOCObra, IdPer, Moneda, Cambio) VALUES (@c, @e, @o, 5201, 5201, 1, 'Peso', 1)")
        Ejecuta("INSERT INTO compocdetalle (IdODetalle, IdOCabeza, IdRec, UniEmbalaje, Factor, Cantidad, Precio, PrecioPesos, DescDet, SubTot, Notas) VALUES (5201, 5201, 'E5201', 'UN', 1, 1, 3000000000, 3000000000, 0, 3000000000, '')")
        Using d As New Dialogos
            Dim subtotal As String = ""
            d.AlVer = Sub(w)
                          Dim b = TryCast(w, FormBComprasOCRecursos)
                          If b IsNot Nothing Then
                              b.DGVBuscar.CurrentCell = Filas(b.DGVBuscar).First(Function(r) CStr(r.Cells("IdRec").Value) = "E5201").Cells("IdRec")
                              b.ButtonSeleccionar.PerformClick()
                          End If
                          Dim l = TryCast(w, FormECompraDocEdit1)
                          If l IsNot Nothing Then subtotal = l.TxtSubTot.Text
                      End Sub
            Dim id As String
            Using f = NuevaFactura("52010")
                LineaDeLaOrden(f)
                id = f.TxtIdCabeza.Text
            End Using
            Assert.Equal(3000000000.0, CDbl(Ejecuta("SELECT SubTot FROM compdocdetalle WHERE IdCabeza = " & id)))
            VELTEVIK_AccionActual = "Editar" : VELTEVIK_LlaveActual = id
            Using f As New FormECompraDoc
                f.Show()
                f.ButtonEditar.PerformClick()
                f.DGVRecursos.CurrentCell = Filas(f.DGVRecursos).Single().Cells("IdRec")
                f.ButtonRecEditar.PerformClick()
            End Using
            Assert.Equal("3.000.000.000,00", subtotal)
        End Using
    End Sub

    ' Anticipos Proveedores > a line's Nro.Doc (FormEDocAnticipoDet) picks the second of the supplier's two pending documents
    ' in Documentos de Compra (Seleccionar: Suma less Pagado, 0 as nothing pays it): the line takes its id, number and total.
    <Fact>
    Public Sub AnticipoLinea_TomaElDocumentoElegido()
        Iniciar()
        Ejecuta("INSERT INTO compdoccabeza (Cliente, Empresa, Obra, IdCabeza, TipoDoc, NroDoc, IdPer, FechaDoc, EstadoDoc, Suma, Total) VALUES (@c, @e, @o, 8731001, 'Fac.Elect.', 87310, 1, getdate(), 'Pendiente', 1000, 1190), (@c, @e, @o, 8732001, 'Fac.Elect.', 87320, 1, getdate(), 'Pendiente', 2000, 2380)")
        Using d As New Dialogos
            d.AlVer = Sub(w)
                          Dim b = TryCast(w, FormBCompraDoc)
                          If b Is Nothing Then Return
                          b.DGVBuscar1.CurrentCell = Filas(b.DGVBuscar1).Single(Function(r) CLng(r.Cells("IdCabeza").Value) = 8732001).Cells("NroDoc")
                          b.ButtonSeleccionar1.PerformClick()
                      End Sub
            VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = 0
            Using f As New FormEDocAnticipoDet
                f.Show()
                f.ComboTipoDoc.Text = "Fac.Elect." : f.TxtIdPer.Text = "1"
                f.ButtonAyudaNroDoc.PerformClick()
                Assert.Equal({"8732001", "87320", "2380"}, {f.TxtIdCabeza.Text, f.TxtNroDoc.Text, f.TxtTotalDoc.Text})
            End Using
        End Using
    End Sub

    ' Anticipos Proveedores > a line of an advance (FormEDocAnticipoDet) given a second supplier by its Rut, whose pending
    ' document its Nro.Doc picks, and then Proveedor Demo's Rut again: it is saved for Proveedor Demo without the other
    ' supplier's document.
    <Fact>
    Public Sub AnticipoLinea_OtroProveedorNoSeGrabaConElDocumentoDelAnterior()
        Iniciar()
        Ejecuta("INSERT INTO mpersonas (Cliente1, Empresa, IdPer, Rut, Nombre, RazonSocial, Vigente, Proveedor) VALUES (@c, @e, 8751, '78751000-0', 'Proveedor G1', 'Proveedor G1', 'Si', 'Si')")
        Ejecuta("INSERT INTO compdoccabeza (Cliente, Empresa, Obra, IdCabeza, TipoDoc, NroDoc, IdPer, FechaDoc, EstadoDoc, Suma, Total) VALUES (@c, @e, @o, 8751001, 'Fac.Elect.', 87510, 8751, getdate(), 'Pendiente', 1000, 1190)")
        Dim perderFoco = GetType(Control).GetMethod("OnLostFocus", BindingFlags.Instance Or BindingFlags.NonPublic)
        Using d As New Dialogos
            Dim anticipo As String = NuevoAnticipo("8751", "Anticipo G1", "1190")
            d.AlVer = Sub(w)
                          Dim b = TryCast(w, FormBCompraDoc)
                          If b Is Nothing Then Return
                          b.DGVBuscar1.CurrentCell = Filas(b.DGVBuscar1).Single(Function(r) CLng(r.Cells("IdCabeza").Value) = 8751001).Cells("NroDoc")
                          b.ButtonSeleccionar1.PerformClick()
                      End Sub
            VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = anticipo
            Using f As New FormEDocAnticipoDet
                f.Show()
                f.ComboTipoDoc.Text = "Fac.Elect."
                f.TxtRut.Text = "78751000-0"
                perderFoco.Invoke(f.TxtRut, {EventArgs.Empty})
                f.ButtonAyudaNroDoc.PerformClick()
                f.TxtRut.Text = "77000000-9"
                perderFoco.Invoke(f.TxtRut, {EventArgs.Empty})
                f.TxtMonto.Text = "500"
                f.ButtonGrabar.PerformClick()
            End Using
            Assert.Equal({"FormBCompraDoc: Documentos de Compra"}, d.Vistos)
            Dim linea = Function(col As String) CLng(Ejecuta("SELECT " & col & " FROM docanticipodet WHERE IdAnticipo = " & Val(anticipo)))
            Assert.Equal({1L, 0L}, {linea("IdPer"), linea("IdCabeza")})
        End Using
    End Sub

    ' Orden de Compra > a line of a dollar order at 950 (FormECompraOCEdit) shows its order's rate, and its Grabar saves
    ' the price in pesos by it: 30 x 950.
    <Fact>
    Public Sub OrdenEnDolares_SuLineaTomaElCambioDeLaOrden()
        Iniciar()
        Ejecuta("INSERT INTO compoccabeza (Cliente, Empresa, Obra, IdOCabeza, NroOCObra, IdPer, Moneda, Cambio) VALUES (@c, @e, @o, 7381, 7381, 1, 'Dolar', 950)")
        Ejecuta("INSERT INTO compocdetalle (IdODetalle, IdOCabeza, IdRec, Cantidad, Precio, SubTot) VALUES (7381, 7381, 'R7381', 1, 30, 30)")
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Editar" : VELTEVIK_LlaveActual = 7381 : VELTEVIK_LlaveActual2 = 7381 : VELTEVIK_LlaveActual5 = False
            Using f As New FormECompraOCEdit
                f.Show()
                Assert.Equal(950.0, CDbl(f.TxtCambio.Text))
                f.ButtonGrabar.PerformClick()
            End Using
            Assert.Empty(d.Vistos)
        End Using
        Assert.Equal(28500.0, CDbl(Ejecuta("SELECT PrecioPesos FROM compocdetalle WHERE IdODetalle = 7381")))
    End Sub

    ' A resource request (Fuera de Ppto.) saved from Solicitud de Recursos > Nuevo, its lines ("E7011 10": resource and
    ' quantity) saved from its Nueva line screen (FormECompraSREditMult); it stays open.
    Private Shared Function NuevaSolicitud(ByVal d As Dialogos, ParamArray lineas() As String) As FormECompraSR
        VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0
        Dim f As New FormECompraSR
        f.Show()
        f.ComboModoSR.SelectedIndex = 1
        f.TxtDescripcion.Text = "Solicitud " & lineas(0)
        f.ButtonGrabar.PerformClick()
        d.AlVer = Sub(w)
                      Dim m = TryCast(w, FormECompraSREditMult)
                      If m Is Nothing Then Return
                      Using d2 As New Dialogos
                          For Each l In lineas
                              m.TxtIdRec.Text = l.Split(" "c)(0) : m.TxtNombre.Text = l : m.TxtUniEmbalaje.Text = "UN" : m.TxtFactor.Text = "1"
                              m.TxtCantidad.Text = l.Split(" "c)(1)
                              m.ButtonGrabar.PerformClick()
                          Next
                      End Using
                  End Sub
        f.ButtonRecNueva.PerformClick()
        d.AlVer = Nothing
        Return f
    End Function

    ' A quote request saved from Solicitud de Cotización > Nuevo, its lines filled from the resource request of that
    ' number (Llenar desde S.Recursos) where one is given, and the seeded supplier added with the mail given; it stays open.
    Private Shared Function NuevaCotizacion(ByVal d As Dialogos, ByVal nroSR As String, ByVal mail As String) As FormECompraSC
        VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0
        Dim f As New FormECompraSC
        f.Show()
        f.TxtDescripcion.Text = "Cotizacion " & nroSR
        f.ButtonGrabar.PerformClick()
        d.AlVer = Sub(w)
                      Dim b = TryCast(w, FormBCompraSRRecursosMult)
                      If b IsNot Nothing Then
                          b.TxtNroSRObra.Text = nroSR
                          b.ButtonBuscar.PerformClick()
                          Filas(b.DGVBuscar).ForEach(Sub(r) r.Selected = True)
                          b.ButtonAgregar.PerformClick()
                      End If
                      Dim p = TryCast(w, FormECompraSCProvEdit)
                      If p Is Nothing Then Return
                      p.TxtIdPer.Text = "1"
                      p.TxtEMail.Text = mail
                      p.ButtonGrabar.PerformClick()
                  End Sub
        If nroSR IsNot Nothing Then f.ButtonLlenarSRMult.PerformClick()
        f.ButtonProvNueva.PerformClick()
        d.AlVer = Nothing
        Return f
    End Function

    ' Solicitud de Recursos: the lines saved from its Nueva have nothing bought (Comprado 0), and Eliminar of one deletes it.
    <Fact>
    Public Sub SolicitudRecursos_LineaSinComprasSeElimina()
        Iniciar()
        Using d As New Dialogos
            Using f = NuevaSolicitud(d, "E7011 10", "E7012 5")
                Assert.Equal({0.0, 0.0}, Filas(f.DGVRecursos).Select(Function(r) CDbl(r.Cells("CantCompra").Value)).ToArray())
                f.DGVRecursos.CurrentCell = Filas(f.DGVRecursos)(1).Cells("IdRec")
                f.ButtonRecBorrar.PerformClick()
                Assert.Equal({"E7011"}, Filas(f.DGVRecursos).Select(Function(r) CStr(r.Cells("IdRec").Value)).ToArray())
            End Using
        End Using
    End Sub

    ' Orden de Compra > Llenar desde S.Recursos (FormBCompraSRRecursosMultOC): the request asked for offers its lines with
    ' what is left to order (10 and 5), which Agregar puts on the order; then only the other request's line is left.
    <Fact>
    Public Sub OrdenDesdeSolicitud_LlenaLoQueFaltaPedir()
        Iniciar()
        Ejecuta("INSERT INTO compoccabeza (Cliente, Empresa, Obra, IdOCabeza, NroOCObra, IdPer, Moneda, Cambio) VALUES (@c, @e, @o, 7021, 7021, 1, 'Peso', 1)")
        Using d As New Dialogos
            Dim nro As String
            Using f = NuevaSolicitud(d, "E7021 10", "E7022 5")
                nro = f.TxtNroSRObra.Text
            End Using
            NuevaSolicitud(d, "E7023 3").Dispose()
            For Each numero In {nro, "0"}
                VELTEVIK_AccionActual = "Seleccionar" : VELTEVIK_LlaveActual = 7021 : VELTEVIK_LlaveActual3 = "1" : VELTEVIK_LlaveActual4 = "FP"
                Using m As New FormBCompraSRRecursosMultOC
                    m.Show()
                    m.TxtNroSRObra.Text = numero
                    m.ButtonBuscar.PerformClick()
                    Dim suyas = Filas(m.DGVBuscar).Where(Function(r) CStr(r.Cells("IdRec").Value).StartsWith("E702")).ToList()
                    Assert.Equal(If(numero = "0", {"E7023 3"}, {"E7021 10", "E7022 5"}), suyas.Select(Function(r) r.Cells("IdRec").Value & " " & CDbl(r.Cells("CantSaldo").Value)).ToArray())
                    m.DGVBuscar.ClearSelection()
                    suyas.ForEach(Sub(r) r.Selected = (numero <> "0"))
                    If numero <> "0" Then m.ButtonAgregar.PerformClick()
                End Using
            Next
        End Using
        Assert.Equal(15.0, CDbl(Ejecuta("SELECT sum(Cantidad) FROM compocdetalle WHERE IdOCabeza = 7021")))
    End Sub

    ' Solicitud de Recursos > Compara Pto. (FormBComprasSRAyu): of a line of 20, a quote request asked 20 and an order 12,
    ' of which an invoice received 8: 20 quoted, 12 bought, 8 received, 8 left; Act.Compra then shows it bought and quoted.
    <Fact>
    Public Sub SolicitudRecursos_CuadroDeLoCotizadoCompradoYRecibido()
        Iniciar()
        Using d As New Dialogos
            Using f = NuevaSolicitud(d, "E7031 20")
                Dim id As Object = Filas(f.DGVRecursos).Single().Cells("IdSDetalle").Value
                Ejecuta("INSERT INTO compscdetalle (IdSCotDetalle, IdSCotCabeza, IdRec, Cantidad, IdSDetalle) VALUES (7031, 7031, 'E7031', 20, " & id & ")")
                Ejecuta("INSERT INTO compocdetalle (IdODetalle, IdOCabeza, IdRec, Factor, Cantidad, IdSDetalle) VALUES (7031, 7031, 'E7031', 1, 12, " & id & ")")
                Ejecuta("INSERT INTO compdoccabeza (Cliente, Empresa, Obra, IdCabeza, TipoDoc, ClaseDoc) VALUES (@c, @e, @o, 7031, 'Fac.Elect.', 'Segun O.Compra')")
                Ejecuta("INSERT INTO compdocdetalle (IdDetalle, IdCabeza, IdGuia, IdRec, Factor, Cantidad, SubTot) VALUES (7031, 7031, 7031, 'E7031', 1, 8, 0)")
                Dim cuadro As String = ""
                d.AlVer = Sub(w)
                              Dim c = TryCast(w, FormBComprasSRAyu)
                              If c IsNot Nothing Then cuadro = String.Join(" ", {"CantCotizada", "CantComprada", "CantRecibida", "CantSaldo"}.Select(Function(n) CDbl(Filas(c.DGVBuscar).Single().Cells(n).Value)))
                          End Sub
                f.ButtonCuadro.PerformClick()
                Assert.Equal("20 12 8 8", cuadro)
                f.DGVRecursos.CurrentCell = Filas(f.DGVRecursos).Single().Cells("IdRec")
                f.ButtonActCompra.PerformClick()
                Assert.Equal({12.0, 20.0}, {CDbl(Filas(f.DGVRecursos).Single().Cells("CantCompra").Value), CDbl(Filas(f.DGVRecursos).Single().Cells("CantCotiza").Value)})
            End Using
        End Using
    End Sub

    ' A request deleted from its screen takes its lines: reopened by its id, it lists none.
    <Fact>
    Public Sub SolicitudEliminada_SeLlevaSusLineas()
        Iniciar()
        Using d As New Dialogos
            Dim id As String
            Using f = NuevaSolicitud(d, "E7141 4")
                id = f.TxtIdSCabeza.Text
                f.ButtonEliminar.PerformClick()
            End Using
            VELTEVIK_AccionActual = "Editar" : VELTEVIK_LlaveActual = id
            Using f As New FormECompraSR
                f.Show()
                Assert.Empty(Filas(f.DGVRecursos))
            End Using
        End Using
    End Sub

    ' Solicitud de Cotización > Editar of its line (FormECompraSCEdit): a quantity below one typed with its decimal comma,
    ' 0,5 of the 10 the resource request asked, is saved as 0.5.
    <Fact>
    Public Sub CotizacionLinea_GuardaMenosDeUnaUnidad()
        Iniciar()
        Ejecuta("INSERT INTO mrecursos (Cliente, Empresa, IdRecurso, IdRec, Nombre, Unidad) VALUES (@c, @e, 1043, 'E1043', 'Cemento 104', 'SACO')")
        Using d As New Dialogos
            Dim nro As String
            Using s = NuevaSolicitud(d, "E1043 10")
                nro = s.TxtNroSRObra.Text
            End Using
            Dim avisos As String() = Nothing
            Using f = NuevaCotizacion(d, nro, "")
                d.AlVer = Sub(w)
                              Dim l = TryCast(w, FormECompraSCEdit)
                              If l Is Nothing Then Return
                              Using d2 As New Dialogos
                                  l.TxtCantidad.Text = "0,5"
                                  l.ButtonGrabar.PerformClick()
                                  avisos = d2.Vistos.ToArray()
                              End Using
                          End Sub
                f.DGVRecursos.CurrentCell = Filas(f.DGVRecursos).Single().Cells("IdRec")
                f.ButtonRecEditar.PerformClick()
                Assert.Empty(avisos)
                Assert.Equal(0.5, CDbl(Filas(f.DGVRecursos).Single().Cells("Cantidad").Value))
            End Using
        End Using
    End Sub

    ' Solicitud de Cotización > Precios (FormECompraSCProvPrecios): the supplier has a row for the request's line (10 of
    ' E7041), whose price typed (1.500) makes the supplier's total, 15.000 (17.850 with VAT); the order filled from the
    ' quote request (FormBCompraSCRecursosMultOC) takes the line at that price.
    <Fact>
    Public Sub CotizacionPrecioDelProveedor_LlegaALaOrden()
        Iniciar()
        Ejecuta("INSERT INTO compoccabeza (Cliente, Empresa, Obra, IdOCabeza, NroOCObra, IdPer, Moneda, Cambio) VALUES (@c, @e, @o, 7041, 7041, 1, 'Peso', 1)")
        Using d As New Dialogos
            Dim nro As String, totales As Double() = Nothing
            Using s = NuevaSolicitud(d, "E7041 10")
                nro = s.TxtNroSRObra.Text
            End Using
            Using f = NuevaCotizacion(d, nro, "")
                d.AlVer = Sub(w)
                              Dim p = TryCast(w, FormECompraSCProvPrecios)
                              If p Is Nothing Then Return
                              Dim r = Filas(p.DGVRecursos).Single()
                              p.DGVRecursos.CurrentCell = r.Cells("Precio")
                              r.Cells("Precio").Value = 1500
                              GetType(DataGridView).GetMethod("OnCellEndEdit", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(p.DGVRecursos, {New DataGridViewCellEventArgs(r.Cells("Precio").ColumnIndex, r.Index)})
                              totales = {CDbl(p.TxtNeto.Text), CDbl(p.TxtTotal.Text)}
                          End Sub
                f.DGVProveedores.CurrentCell = Filas(f.DGVProveedores).Single().Cells("NombrePer")
                f.ButtonProvPrecios.PerformClick()
                nro = f.TxtNroCotObra.Text
            End Using
            Assert.Equal({15000.0, 17850.0}, totales)
            VELTEVIK_AccionActual = "Seleccionar" : VELTEVIK_LlaveActual = 7041 : VELTEVIK_LlaveActual2 = 1 : VELTEVIK_LlaveActual3 = "1"
            Using m As New FormBCompraSCRecursosMultOC
                m.Show()
                m.TxtNroSCObra.Text = nro
                m.ButtonBuscar.PerformClick()
                Filas(m.DGVBuscar).Single().Selected = True
                m.ButtonAgregar.PerformClick()
            End Using
        End Using
        Assert.Equal(15000.0, CDbl(Ejecuta("SELECT SubTot FROM compocdetalle WHERE IdOCabeza = 7041")))
    End Sub

    ' Solicitud de Cotización > Enviar: the supplier saved with its mail carries it (the grid's Mail) and the request is sent.
    <Fact>
    Public Sub CotizacionEnviada_ConElCorreoDelProveedor()
        Iniciar()
        Using d As New Dialogos
            Using f = NuevaCotizacion(d, Nothing, "proveedor@localhost")
                Assert.Equal("proveedor@localhost", CStr(Filas(f.DGVProveedores).Single().Cells("Email").Value))
                f.ButtonEnviar.PerformClick()
            End Using
            Assert.Equal("MessageBoxForm: Proceso terminado.", d.Vistos.Last())
        End Using
    End Sub

    ' The request and quote line pickers list by the class of the line's resource: class C7802 (its code in Llenar desde
    ' S.Recursos, part of its name in Llenar desde S.Cotización) offers the second resource's line alone.
    <Fact>
    Public Sub PickersDeLineas_PorClaseDelRecurso()
        Iniciar()
        Ejecuta("INSERT INTO mrecursos (Cliente, Empresa, IdRec, Nombre, Unidad, Clase, NombreClase) VALUES (@c, @e, 'E7801', 'Recurso 7801', 'UN', 'C7801', 'Aridos 7801'), (@c, @e, 'E7802', 'Recurso 7802', 'UN', 'C7802', 'Maderas 7802')")
        Using d As New Dialogos
            Dim nroSR As String, nroSC As String
            Using s = NuevaSolicitud(d, "E7801 1", "E7802 2")
                nroSR = s.TxtNroSRObra.Text
            End Using
            Using f = NuevaCotizacion(d, nroSR, "")
                f.DGVProveedores.CurrentCell = Filas(f.DGVProveedores).Single().Cells("NombrePer")
                f.ButtonProvPrecios.PerformClick()
                nroSC = f.TxtNroCotObra.Text
            End Using
            VELTEVIK_AccionActual = "Seleccionar" : VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = 1
            Using b As New FormBCompraSRRecursosMult
                b.Show()
                b.TxtNroSRObra.Text = nroSR : b.TxtClase.Text = "C7802"
                b.ButtonBuscar.PerformClick()
                Assert.Equal({"E7802"}, Filas(b.DGVBuscar).Select(Function(r) CStr(r.Cells("IdRec").Value)).ToArray())
            End Using
            Using m As New FormBCompraSCRecursosMultOC
                m.Show()
                m.TxtNroSCObra.Text = nroSC : m.TxtNombreClase.Text = "Maderas"
                m.ButtonBuscar.PerformClick()
                Assert.Equal({"E7802"}, Filas(m.DGVBuscar).Select(Function(r) CStr(r.Cells("IdRec").Value)).ToArray())
            End Using
        End Using
    End Sub

    ' Solicitud de Cotización: the requester picked brings the mail of the person of that name, not the last person's.
    <Fact>
    Public Sub CotizacionSolicitante_TraeElCorreoDeSuPersona()
        Iniciar()
        Ejecuta("INSERT INTO mpersonas (Cliente1, Empresa, IdPer, Nombre, Email) VALUES (@c, @e, 7851, 'Administrador', 'admin7851@localhost'), (@c, @e, 7852, 'Consulta', 'consulta7852@localhost')")
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0
            Using f As New FormECompraSC
                f.Show()
                f.cboSolicita.SelectedIndex = 1
                f.cboSolicita.SelectedIndex = 0
                Assert.Equal({"Administrador", "admin7851@localhost"}, {f.cboSolicita.Text, f.TxtEMail.Text})
            End Using
        End Using
    End Sub

    ' Despacho de Documentos: Nuevo proposes the work's next dispatch number; an invoice marked with it (Selec.Registro)
    ' is listed under Despachado and the other under S/Despachar, and Nuevo then proposes the number after it.
    <Fact>
    Public Sub DespachoDeDocumentos_FiltraYNumera()
        Iniciar()
        Using d As New Dialogos
            Dim ids As New List(Of String)
            For Each nro In {"70601", "70602"}
                Using f = NuevaFactura(nro)
                    ids.Add(f.TxtIdCabeza.Text)
                End Using
            Next
            Using f As New FormECompraDocDespacho
                f.Show()
                f.ButtonNuevo.PerformClick()
                Dim primero = CLng(f.TxtNroDespachoA.Text)
                f.DGVBuscar.CurrentCell = Filas(f.DGVBuscar).Single(Function(r) CStr(r.Cells("IdCabeza").Value) = ids(0)).Cells("NroDoc")
                f.ButtonSelecReg.PerformClick()
                For Each x In {"Despachado", "S/Despachar"}
                    f.ComboDespacho.Text = x
                    f.ButtonBuscar.PerformClick()
                    Dim lista = Filas(f.DGVBuscar).Select(Function(r) CStr(r.Cells("IdCabeza").Value)).ToList()
                    Assert.Equal({x = "Despachado", x <> "Despachado"}, {lista.Contains(ids(0)), lista.Contains(ids(1))})
                Next
                f.ButtonNuevo.PerformClick()
                Assert.Equal(primero + 1, CLng(f.TxtNroDespachoA.Text))
            End Using
        End Using
    End Sub

    ' Despacho de Documentos > Selec.Todos: the documents the list shows for its filters (an invoice's number) get
    ' the dispatch number and place typed; the other invoice keeps none.
    <Fact>
    Public Sub DespachoDeDocumentos_SelecTodosMarcaLoListado()
        Iniciar()
        Using d As New Dialogos
            Dim ids As New List(Of String)
            For Each nro In {"86061", "86062"}
                Using f = NuevaFactura(nro)
                    ids.Add(f.TxtIdCabeza.Text)
                End Using
            Next
            Using f As New FormECompraDocDespacho
                f.Show()
                f.ButtonNuevo.PerformClick()
                f.TxtNroDespachoA.Text = "8606"
                f.TxtUbicDoctoA.Text = "Archivo 86"
                f.TxtNroDoc.Text = "86061"
                f.ButtonSelecTodos.PerformClick()
                f.TxtNroDoc.Text = ""
                f.ComboDespacho.Text = ""
                f.ButtonBuscar.PerformClick()
                Dim marca = Function(id As String) String.Join(" ", Filas(f.DGVBuscar).Where(Function(r) CStr(r.Cells("IdCabeza").Value) = id).Select(Function(r) Convert.ToString(r.Cells("NroDespacho").Value) & " " & Convert.ToString(r.Cells("UbicDocto").Value)))
                Assert.Equal({"8606 Archivo 86", " "}, {marca(ids(0)), marca(ids(1))})
            End Using
        End Using
    End Sub

    ' Doc. de Compra > Repartir linea: the line picked (10 x 100) is split into its slots, 4 to area A2 item P2 and
    ' 6 to A3 P3, each at the line's price, and is gone; the document's other line stays as it was.
    <Fact>
    Public Sub RepartirLinea_EnSusAreasYPartidas()
        Iniciar()
        Using d As New Dialogos
            Dim id As String
            Using f = NuevaFactura("86071")
                id = f.TxtIdCabeza.Text
            End Using
            Ejecuta("INSERT INTO compdocdetalle (IdDetalle, IdCabeza, IdRec, Nombre, Factor, Cantidad, Precio, DescDet, SubTot, CodigoArea, Partida, IdDet) VALUES (8671, " & id & ", 'E8671', 'Arena 86', 1, 10, 100, 0, 1000, 'A1', 'P1', 8671), (8672, " & id & ", 'E8672', 'Grava 86', 1, 5, 200, 0, 1000, 'A1', 'P1', 8671)")
            d.AlVer = Sub(w)
                          Dim r = TryCast(w, FormECompraDocRepartir)
                          If r Is Nothing Then Return
                          For Each s In {({"A2", "P2", "8672", "4"}), ({"A3", "P3", "8673", "6"})}
                              r.TxtCodigoAreaAct.Text = s(0) : r.TxtPartidaAct.Text = s(1) : r.TxtIdDetAct.Text = s(2) : r.TxtCantidadAct.Text = s(3)
                              r.ButtonRepartir.PerformClick()
                          Next
                          r.ButtonGrabar.PerformClick()
                      End Sub
            VELTEVIK_AccionActual = "Editar" : VELTEVIK_LlaveActual = id
            Dim lineas = Function(f As FormECompraDoc) Filas(f.DGVRecursos).Select(Function(r) r.Cells("IdRec").Value & " " & CDbl(r.Cells("Cantidad").Value) & " " & CDbl(r.Cells("SubTot").Value) & " " & r.Cells("CodigoArea").Value & " " & r.Cells("Partida").Value & " " & r.Cells("IdDet").Value).OrderBy(Function(x) x).ToArray()
            Using f As New FormECompraDoc
                f.Show()
                f.ButtonEditar.PerformClick()
                f.DGVRecursos.CurrentCell = Filas(f.DGVRecursos).Single(Function(r) CStr(r.Cells("IdRec").Value) = "E8671").Cells("IdRec")
                f.ButtonRepartirLinea.PerformClick()
            End Using
            VELTEVIK_AccionActual = "Editar" : VELTEVIK_LlaveActual = id
            Using f As New FormECompraDoc
                f.Show()
                Assert.Equal({"E8671 4 400 A2 P2 8672", "E8671 6 600 A3 P3 8673", "E8672 5 1000 A1 P1 8671"}, lineas(f))
            End Using
        End Using
    End Sub

    ' Doc. de Compra > Repartir linea: the line (10) split 9,5 and 0,5, the 0,5 taken back (X): Grabar refuses while 0,5
    ' is left to assign, and the line stays whole where it was.
    <Fact>
    Public Sub RepartirLinea_ConSaldoNoGraba()
        Iniciar()
        Using d As New Dialogos
            Dim id As String
            Using f = NuevaFactura("86081")
                id = f.TxtIdCabeza.Text
            End Using
            Ejecuta("INSERT INTO compdocdetalle (IdDetalle, IdCabeza, IdRec, Nombre, Factor, Cantidad, Precio, DescDet, SubTot, CodigoArea, Partida, IdDet) VALUES (8681, " & id & ", 'E8681', 'Arena 86', 1, 10, 100, 0, 1000, 'A1', 'P1', 8671)")
            Dim avisos As New List(Of String)
            d.AlVer = Sub(w)
                          Dim r = TryCast(w, FormECompraDocRepartir)
                          If r Is Nothing Then Return
                          For Each s In {({"A2", "P2", "8672", "9,5"}), ({"A3", "P3", "8673", "0,5"})}
                              r.TxtCodigoAreaAct.Text = s(0) : r.TxtPartidaAct.Text = s(1) : r.TxtIdDetAct.Text = s(2) : r.TxtCantidadAct.Text = s(3)
                              r.ButtonRepartir.PerformClick()
                          Next
                          r.ButtonElimina2.PerformClick()
                          Using m As New Dialogos
                              r.ButtonGrabar.PerformClick()
                              avisos.AddRange(m.Vistos)
                          End Using
                      End Sub
            VELTEVIK_AccionActual = "Editar" : VELTEVIK_LlaveActual = id
            Using f As New FormECompraDoc
                f.Show()
                f.ButtonEditar.PerformClick()
                f.DGVRecursos.CurrentCell = Filas(f.DGVRecursos).Single().Cells("IdRec")
                f.ButtonRepartirLinea.PerformClick()
            End Using
            Assert.Contains(avisos, Function(v) v.EndsWith("Saldo debe ser igual a 0"))
            VELTEVIK_AccionActual = "Editar" : VELTEVIK_LlaveActual = id
            Using f As New FormECompraDoc
                f.Show()
                Assert.Equal({"E8681 10 A1 P1"}, Filas(f.DGVRecursos).Select(Function(r) r.Cells("IdRec").Value & " " & CDbl(r.Cells("Cantidad").Value) & " " & r.Cells("CodigoArea").Value & " " & r.Cells("Partida").Value).ToArray())
            End Using
        End Using
    End Sub

    ' Doc. de Compra > Repartir N.Venta (FormErepartirNotaVenta): the line (10) split 9,7 and 0,3 to a sales note leaves a
    ' balance of exactly 0, so Grabar is enabled; the 0,3 taken back (X), Grabar refuses while 0,3 is left to assign, and
    ' the line stays whole.
    <Fact>
    Public Sub RepartirNotaVenta_ConSaldoNoGraba()
        Iniciar()
        Dim id As String = "0"
        Try
            Using d As New Dialogos
                Using f = NuevaFactura("86091")
                    id = f.TxtIdCabeza.Text
                End Using
                Ejecuta("INSERT INTO compdocdetalle (IdDetalle, IdCabeza, IdRec, Nombre, Factor, Cantidad, Precio, DescDet, SubTot, CodigoArea, Partida, IdDet) VALUES (8691, " & id & ", 'E8691', 'Arena 86', 1, 10, 100, 0, 1000, 'A1', 'P1', 8671)")
                VELTEVIK_AccionActual = "Editar" : VELTEVIK_LlaveActual = 8691 : VELTEVIK_LlaveActual2 = id
                Using r As New FormErepartirNotaVenta
                    r.Show()
                    r.TxtNumNV.Text = "1" : r.txtIdNV.Text = "1"
                    For Each c In {"9,7", "0,3"}
                        r.TxtCantidadAct.Text = c
                        r.ButtonRepartir.PerformClick()
                    Next
                    Assert.True(r.ButtonGrabar.Enabled)
                    r.ButtonElimina2.PerformClick()
                    r.ButtonGrabar.PerformClick()
                End Using
                Assert.Contains(d.Vistos, Function(v) v.EndsWith("Saldo debe ser igual a 0"))
            End Using
            Assert.Equal("1 10", CStr(Ejecuta("SELECT COUNT(*) FROM compdocdetalle WHERE IdCabeza = " & id)) & " " & CDbl(Ejecuta("SELECT Cantidad FROM compdocdetalle WHERE IdCabeza = " & id)))
        Finally
            Ejecuta("DELETE FROM compdocdetalle WHERE IdCabeza = " & id)
            Ejecuta("DELETE FROM compdoccabeza WHERE IdCabeza = " & id)
        End Try
    End Sub

    ' Doc. de Compra in a currency without a rate on its date opens the parity panel; a parity typed with its decimal
    ' comma (950,5) gives the company's rate 950,5 (the company's currency at 1), not 950.
    <Fact>
    Public Sub Documento_ParidadConDecimalesDaSuCambio()
        Iniciar()
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = ""
            Using f As New FormECompraDoc
                f.Show()
                f.TxtMoneda.Text = "Dolar T41"
                f.DTPFechaDoc.Value = New Date(2026, 3, 4)
                Assert.True(f.PanelParidadDoc.Visible)
                f.TxtParidad.Text = "950,5"
                f.BtnParidadAceptar.PerformClick()
                Assert.Equal({950.5, 950.5}, {CDbl(f.TxtCambio.Text), CDbl(f.TxtCambioAMonedaEmp.Text)})
            End Using
        End Using
    End Sub

    ' Solicitud de Cotización's resources (FormECompraSCEditMult) opened on a saved line: the line saved again, then
    ' another resource picked and saved, is a new line; the first keeps its resource and its new quantity.
    <Fact>
    Public Sub CotizacionRecursos_OtroRecursoTrasGrabarEsOtraLinea()
        Iniciar()
        Ejecuta("INSERT INTO mrecursos (Cliente, Empresa, IdRecurso, IdRec, Nombre, Unidad, Vigente) VALUES (@c, @e, 4202, 'E4202', 'Arena 42', 'M3', 'Si')")
        Ejecuta("INSERT INTO compscdetalle (IdSCotDetalle, IdSCotCabeza, IdRec, Nombre, Unidad, UniEmbalaje, Factor, Cantidad) VALUES (4201, 4201, 'E4201', 'Cemento 42', 'SACO', 'SACO', 1, 5)")
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Seleccionar" : VELTEVIK_LlaveActual = 4201 : VELTEVIK_LlaveActual2 = 4201
            Using f As New FormECompraSCEditMult
                f.Show()
                f.TxtCantidad.Text = "6"
                f.ButtonGrabar.PerformClick()
                f.ComboTipoUsoB.SelectedIndex = 0
                f.TxtIdRecB.Text = "E4202"
                f.ButtonBuscarB.PerformClick()
                f.DGVBuscar.CurrentCell = Filas(f.DGVBuscar).Single().Cells("IdRec")
                f.ButtonSeleccionarB.PerformClick()
                f.TxtCantidad.Text = "3"
                f.ButtonGrabar.PerformClick()
            End Using
        End Using
        Assert.Equal("E4201 6", Ejecuta("SELECT IdRec FROM compscdetalle WHERE IdSCotDetalle = 4201") & " " & CDbl(Ejecuta("SELECT Cantidad FROM compscdetalle WHERE IdSCotDetalle = 4201")))
        Assert.Equal(3.0, CDbl(Ejecuta("SELECT Cantidad FROM compscdetalle WHERE IdSCotCabeza = 4201 AND IdRec = 'E4202'")))
    End Sub

    ' Orden de Compra > Llenar desde Ppto (FormBRecursosPresupuestoOCMult): the packing unit lookup closed without a choice
    ' keeps the line's unit, factor and quantity (150 KG left to order), no longer dividing it by a factor of 0.
    <Fact>
    Public Sub OrdenDesdePresupuesto_EmbalajeCerradoSinElegir()
        Iniciar()
        Ejecuta("INSERT INTO mrecursos (Cliente, Empresa, IdRecurso, IdRec, Nombre, Unidad, Clase, NombreClase, TipoCosto, ConStock, Vigente) VALUES (@c, @e, 11868, 'E11868', 'Fierro 11868', 'KG', '0101001', 'Fierros', 'Materiales', 'Si', 'Si')")
        Ejecuta("INSERT INTO obrapresuparea (Cliente, Empresa, IdArea, IdPpto, CodigoArea, NombreArea, Cantidad) VALUES (@c, @e, 11868, 11868, 'A11868', 'Casas', 2)")
        Ejecuta("INSERT INTO obrapresupdet (IdDet, idppto, codigoarea, tipolinea, partida, descripcion, cantidad) VALUES (11868, 11868, 'A11868', 'P', 'P11868', 'Radier', 10)")
        Ejecuta("INSERT INTO obrapresupanalisis (Cliente, Empresa, IdAnalisis, IdPpto, Partida, IdRec, Cantidad, PUnitario) VALUES (@c, @e, 11868, 11868, 'P11868', 'E11868', 7.5, 6000)")
        Ejecuta("INSERT INTO compoccabeza (Cliente, Empresa, Obra, IdOCabeza, NroOCObra, IdPer, Moneda, Cambio) VALUES (@c, @e, @o, 11868, 11868, 1, 'Peso', 1)")
        Using d As New Dialogos
            Try
                Ejecuta("UPDATE mobras SET IdPptoTrabajo = 11868 WHERE Cliente = @c AND Empresa = @e AND Obra = @o")
                VELTEVIK_AccionActual = "Seleccionar" : VELTEVIK_LlaveActual = 11868 : VELTEVIK_LlaveActual2 = 11868 : VELTEVIK_LlaveActual3 = "1" : VELTEVIK_LlaveActual4 = ""
                Using m As New FormBRecursosPresupuestoOCMult
                    m.Show()
                    m.DGVBuscar.CurrentCell = Filas(m.DGVBuscar).Single(Function(r) CStr(r.Cells("IdRec").Value) = "E11868").Cells("IdRec")
                    m.ButtonSeleccionar.PerformClick()
                    m.ButtonAyudaUniEmbalaje.PerformClick()
                    Assert.Equal("KG 1 150", m.TxtUniEmbalaje.Text & " " & CDbl(m.TxtFactor.Text) & " " & CDbl(m.TxtCantidad.Text))
                End Using
            Finally
                Ejecuta("UPDATE mobras SET IdPptoTrabajo = 0 WHERE Cliente = @c AND Empresa = @e AND Obra = @o")
            End Try
        End Using
    End Sub

    ' Orden de Compra > Llenar desde Ppto (FormBRecursosPresupuestoOCMult): the 150 KG of E11869 left to order are 13 boxes
    ' of 12 once the box is picked, and still 13 when it is picked again.
    <Fact>
    Public Sub OrdenDesdePresupuesto_EmbalajeElegidoDosVeces()
        Iniciar()
        Ejecuta("INSERT INTO mrecursos (Cliente, Empresa, IdRecurso, IdRec, Nombre, Unidad, Clase, NombreClase, TipoCosto, ConStock, Vigente) VALUES (@c, @e, 11869, 'E11869', 'Fierro 11869', 'KG', '0101001', 'Fierros', 'Materiales', 'Si', 'Si')")
        Ejecuta("INSERT INTO obrapresuparea (Cliente, Empresa, IdArea, IdPpto, CodigoArea, NombreArea, Cantidad) VALUES (@c, @e, 11869, 11869, 'A11869', 'Casas', 2)")
        Ejecuta("INSERT INTO obrapresupdet (IdDet, idppto, codigoarea, tipolinea, partida, descripcion, cantidad) VALUES (11869, 11869, 'A11869', 'P', 'P11869', 'Radier', 10)")
        Ejecuta("INSERT INTO obrapresupanalisis (Cliente, Empresa, IdAnalisis, IdPpto, Partida, IdRec, Cantidad, PUnitario) VALUES (@c, @e, 11869, 11869, 'P11869', 'E11869', 7.5, 6000)")
        Ejecuta("INSERT INTO compoccabeza (Cliente, Empresa, Obra, IdOCabeza, NroOCObra, IdPer, Moneda, Cambio) VALUES (@c, @e, @o, 11869, 11869, 1, 'Peso', 1)")
        Ejecuta("INSERT INTO mrecunidades (Cliente, Empresa, IdRec, UniEmbalaje, Factor, Precio) VALUES (@c, @e, 'E11869', 'CAJA', 12, 72000)")
        Using d As New Dialogos
            d.AlVer = Sub(w)
                          Dim u = TryCast(w, FormBUniEmbalaje)
                          If u Is Nothing Then Return
                          u.DGVBuscar.CurrentCell = Filas(u.DGVBuscar).First().Cells("UniEmbalaje")
                          u.ButtonSeleccionar.PerformClick()
                      End Sub
            Try
                Ejecuta("UPDATE mobras SET IdPptoTrabajo = 11869 WHERE Cliente = @c AND Empresa = @e AND Obra = @o")
                VELTEVIK_AccionActual = "Seleccionar" : VELTEVIK_LlaveActual = 11869 : VELTEVIK_LlaveActual2 = 11869 : VELTEVIK_LlaveActual3 = "1" : VELTEVIK_LlaveActual4 = ""
                Using m As New FormBRecursosPresupuestoOCMult
                    m.Show()
                    m.DGVBuscar.CurrentCell = Filas(m.DGVBuscar).Single(Function(r) CStr(r.Cells("IdRec").Value) = "E11869").Cells("IdRec")
                    m.ButtonSeleccionar.PerformClick()
                    m.ButtonAyudaUniEmbalaje.PerformClick()
                    Assert.Equal("CAJA 12 13", m.TxtUniEmbalaje.Text & " " & CDbl(m.TxtFactor.Text) & " " & CDbl(m.TxtCantidad.Text))
                    m.ButtonAyudaUniEmbalaje.PerformClick()
                    Assert.Equal("CAJA 12 13", m.TxtUniEmbalaje.Text & " " & CDbl(m.TxtFactor.Text) & " " & CDbl(m.TxtCantidad.Text))
                End Using
            Finally
                Ejecuta("UPDATE mobras SET IdPptoTrabajo = 0 WHERE Cliente = @c AND Empresa = @e AND Obra = @o")
            End Try
        End Using
    End Sub

End Class
