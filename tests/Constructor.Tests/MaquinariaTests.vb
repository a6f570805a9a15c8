Imports Constructor

' Machinery: a machine of the seeded supplier (its RUT passes VERIF_CI) is saved again as one row; its
' tariffs come from order lines and are listed by machine; a consumption is checked against what
' the tariffs leave and listed by Maquinaria > Consumos; a liquidation is invoiced for its amount and
' Facturar then opens that invoice, which Documentos de Compra lists under the work; an invoiced liquidation is not
' deleted, and a machine's liquidations are listed by their date.
Public Class MaquinariaTests

    ' A machine saved by Maquinaria (FormEMaqAdmin), with a tariff from an order line (FormEMaqTarifa).
    Private Shared Function Maquina(ByVal d As Dialogos, ByVal linea As Long) As Long
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = ""
        Dim id As Long
        ' Saved with another supplier first, then with the seeded one (as the person picker fills them).
        Using a As New FormEMaqAdmin
            a.Show()
            For Each p In {New String() {"3820", "76543210-3", "Maquinarias Sur"}, New String() {"1", "77000000-9", "Proveedor Demo"}}
                a.ButtonEditar.PerformClick()
                a.TxtIdPer.Text = p(0)
                a.Txtrut.Text = p(1)
                a.TxtrazonSocial.Text = p(2)
                a.ButtonGrabar.PerformClick()
            Next
            id = CLng(a.TxtIdMaq.Text)
        End Using
        d.AlVer = Sub(f)
                      Dim b = TryCast(f, FormBComprasOCRecursos)
                      If b Is Nothing Then Return
                      b.DGVBuscar.CurrentCell = Filas(b.DGVBuscar).Single(Function(r) CLng(r.Cells("IdODetalle").Value) = linea).Cells("IdRec")
                      b.ButtonSeleccionar.PerformClick()
                  End Sub
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = id
        VELTEVIK_LlaveActual3 = 1
        VELTEVIK_LlaveActual4 = ""
        Using t As New FormEMaqTarifa
            t.Show()
            t.ButtonAyudaOC.PerformClick()
            t.DTPVigenciaHasta.Value = t.DTPVigenciaDesde.Value.AddYears(1)
            t.ButtonGrabar.PerformClick()
        End Using
        Return id
    End Function

    ' A purchase order of the work for the seeded supplier with one line of hours of resource E<id>.
    Private Shared Sub OrdenDeHoras(ByVal id As Long, ByVal horas As Long, ByVal precio As Long)
        Ejecuta("INSERT INTO compoccabeza (Cliente, Empresa, Obra, IdOCabeza, NroOCObra, IdPer, Moneda, Cambio) VALUES (@c, @e, @o, " & id & ", " & id & ", 1, 'Peso', 1)")
        Ejecuta("INSERT INTO compocdetalle (IdODetalle, IdOCabeza, IdRec, UniEmbalaje, Factor, Cantidad, Precio, PrecioPesos, DescDet, SubTot, Notas) VALUES (" & id & ", " & id & ", 'E" & id & "', 'HR', 1, " & horas & ", " & precio & ", " & precio & ", 0, " & horas * precio & ", '')")
    End Sub

    ' A new consumption of the machine, as FormEMaqConsumo's Nuevo opens it.
    Private Shared Function NuevoConsumo(ByVal maq As Long) As FormEMaqConsumo
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = maq
        VELTEVIK_LlaveActual2 = ""
        VELTEVIK_LlaveActual3 = 0
        Dim c As New FormEMaqConsumo
        c.Show()
        Return c
    End Function

    ' A liquidation of the machine opened (new where id is 0) and worked by accion; answers its id.
    Private Shared Function Liquidacion(ByVal maq As Long, ByVal id As Long, ByVal accion As Action(Of FormEMaqLiquidacion)) As Long
        VELTEVIK_AccionActual = If(id = 0, "Nuevo", "Editar")
        VELTEVIK_LlaveActual = maq
        VELTEVIK_LlaveActual2 = ""
        VELTEVIK_LlaveActual3 = id
        VELTEVIK_LlaveActual4 = VELTEVIK_Obra
        Using l As New FormEMaqLiquidacion
            l.Show()
            accion(l)
            Return CLng(l.TxtIdMLiq.Text)
        End Using
    End Function

    ' Two machines with a tariff each (100 and 50 hours ordered): each stays one row when saved again
    ' with another supplier and lists its own tariff, with the order line's quantity, price and
    ' amount; a new consumption shows no other consumption's lines; 80 hours of the first machine are
    ' consumed, 30 more are refused; the machine's consumption list shows the 80 hours.
    <Fact>
    Public Sub Maquinas_TarifasDeLaOrdenYConsumos()
        Iniciar()
        Ejecuta("INSERT INTO mpersonas (Cliente1, Empresa, IdPer, Rut, Nombre, Proveedor, Vigente) VALUES (@c, @e, 3820, '76543210-3', 'Maquinarias Sur', 'Si', 'Si')")
        Ejecuta("INSERT INTO mrecursos (Cliente, Empresa, IdRecurso, IdRec, Nombre, Unidad, ConStock) VALUES (@c, @e, 3820, 'E3820', 'Arriendo excavadora', 'HR', 'No')")
        Ejecuta("INSERT INTO compoccabeza (Cliente, Empresa, Obra, IdOCabeza, NroOCObra, IdPer, Moneda, Cambio) VALUES (@c, @e, @o, 3820, 3820, 1, 'Peso', 1)")
        Ejecuta("INSERT INTO compocdetalle (IdODetalle, IdOCabeza, IdRec, UniEmbalaje, Factor, Cantidad, Precio, PrecioPesos, DescDet, SubTot, Notas) VALUES (3820, 3820, 'E3820', 'HR', 1, 100, 25000, 25000, 0, 2500000, ''), (3821, 3820, 'E3820', 'HR', 1, 50, 20000, 20000, 0, 1000000, '')")
        Using d As New Dialogos
            Dim uno As Long = Maquina(d, 3820)
            Dim dos As Long = Maquina(d, 3821)
            Assert.Empty(d.Vistos.Where(Function(v) v.Contains("Rut")))

            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = uno
            VELTEVIK_LlaveActual2 = ""
            Using m As New FormEMaq
                m.Show()
                Dim tarifa = Filas(m.DGVTarifas).Single()
                Assert.Equal({3820.0, 100.0, 25000.0, 2500000.0}, {"IdODetalle", "CantidadOC", "PrecioOC", "SubTotOC"}.Select(Function(n) CDbl(tarifa.Cells(n).Value)).ToArray())
                Assert.Equal(100.0, CDbl(m.TxtTotalDispo.Text))
                m.ButtonEditar.PerformClick()
                m.ButtonGrabar.PerformClick()
            End Using
            Assert.Equal(1, CInt(Ejecuta("SELECT count(*) FROM MaqContrato WHERE IdMaq = " & uno)))
            Assert.Equal(1L, CLng(Ejecuta("SELECT Idper FROM MaqContrato WHERE IdMaq = " & uno)))

            d.Vistos.Clear()
            ' A line of another machine's consumption, which a new consumption does not show.
            Ejecuta("INSERT INTO MaqConsumoDet (IdMConsumoDet, IdMConsumoCab, CodigoArea, Partida, Cantidad, TotalArea) VALUES (3820, 3899, 'A1', 'P1', 5, 5)")
            Dim ids As New List(Of String)
            For Each horas In {"80", "30"}
                Using c = NuevoConsumo(uno)
                    Assert.Empty(Filas(c.DGVBuscar))
                    Assert.Equal(25000.0, CDbl(c.txtPUnitarios.Text))
                    c.TxtCantidad.Text = horas
                    c.ButtonGrabar.PerformClick()
                    ids.Add(c.TxtIdMConsumoCab.Text)
                End Using
            Next
            Assert.NotEqual("0", ids(0))
            Assert.Equal("0", ids(1))
            Assert.Equal({"MessageBoxForm: Consumos acumulados superar lo disponible, solicite nueva orden de compra"}, d.Vistos.Where(Function(v) v.Contains("Consumos")).ToArray())

            ' Maquinaria > Consumos lists the machine's consumption: its list is given the first of the
            ' year as text (01/01/yyyy), which Mono's short date picker refused, so the list opened empty.
            Dim listada As Boolean = False
            d.AlVer = Sub(f)
                          Dim b = TryCast(f, FormBMaqConsumo)
                          If b IsNot Nothing Then listada = Filas(b.DGVBuscar).Any(Function(r) CStr(r.Cells("IdMConsumoCab").Value) = ids(0))
                      End Sub
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = uno
            VELTEVIK_LlaveActual2 = ""
            Using a As New FormEMaqAdmin
                a.Show()
                a.ButtonEditar.PerformClick()
                a.ButtonConsumos.PerformClick()
            End Using
            Assert.True(listada, String.Join(" | ", d.Vistos))
        End Using
    End Sub

    ' Ingreso (FormEMaq): a new tariff reads the machine terms of the order line of the tariff picked, which has none,
    ' not those another line holds (saved as the order's machine line saves them), and the machine is saved again with
    ' its factor.
    <Fact>
    Public Sub TarifaNueva_LeeLosTerminosDeSuLinea()
        Iniciar()
        OrdenDeHoras(6941, 10, 1000)
        OrdenDeHoras(6942, 10, 1000)
        Ejecuta("exec TORVEREX_compocdetMaq_Grabar @IdODetalle = 6941, @idocabeza = 6941, @TipoMinimo = 'Diario', @CantMinimo = 8")
        Using d As New Dialogos
            Dim maq As Long = Maquina(d, 6942)
            d.AlVer = Nothing
            d.Vistos.Clear()
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = maq
            VELTEVIK_LlaveActual2 = ""
            Using m As New FormEMaq
                m.Show()
                m.ButtonEditar.PerformClick()
                Dim factor As String = m.TxtFactor.Text
                m.DGVTarifas.CurrentCell = Filas(m.DGVTarifas).Single().Cells("IdODetalle")
                m.ButtonTFNueva.PerformClick()
                Assert.Equal(factor, m.TxtFactor.Text)
            End Using
            Assert.DoesNotContain(d.Vistos, Function(v) v.StartsWith("MessageBoxForm"))
        End Using
    End Sub

    ' The machine's type, picked in Ingreso (FormEMaq) as text, reopens there and in a new consumption,
    ' which then takes its hours from the hour meter (its panel shown).
    <Fact>
    Public Sub Maquina_TipoConHorometroEnElConsumo()
        Iniciar()
        OrdenDeHoras(3840, 10, 30000)
        Using d As New Dialogos
            Dim maq As Long = Maquina(d, 3840)
            For Each paso In {0, 1}
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = maq
                VELTEVIK_LlaveActual2 = ""
                Using m As New FormEMaq
                    m.Show()
                    If paso = 1 Then Assert.Equal("Con Horómetro", m.ComboTipoMaq.Text)
                    m.ButtonEditar.PerformClick()
                    m.ComboTipoMaq.SelectedIndex = 1
                    m.ButtonGrabar.PerformClick()
                End Using
            Next
            Using c = NuevoConsumo(maq)
                Assert.Equal("Con Horómetro", c.ComboTipoMaquina.Text)
                Assert.True(c.PanelHorometro.Visible)
            End Using
        End Using
    End Sub

    ' A new consumption (FormEMaqConsumo > Nuevo) takes the machine's next logbook number and starts the
    ' hour meter where its last consumption left it (40 after one from 0 to 40); opening one saves nothing.
    <Fact>
    Public Sub Consumo_NuevoSigueLaBitacoraYElHorometro()
        Iniciar()
        OrdenDeHoras(4601, 100, 25000)
        Using d As New Dialogos
            Dim maq As Long = Maquina(d, 4601)
            Dim vistos As New List(Of String)
            For Each sale In {"40", "55"}
                Using c = NuevoConsumo(maq)
                    vistos.Add(c.TxtNBitacora.Text & " " & CDbl(c.TxtNEntra.Text))
                    c.TxtNSale.Text = sale
                    c.TxtCantidad.Text = CStr(CDbl(sale) - CDbl(c.TxtNEntra.Text))
                    c.ButtonGrabar.PerformClick()
                End Using
            Next
            Assert.Equal({"1 0", "2 40"}, vistos.ToArray())
            Assert.Equal(2, CInt(Ejecuta("SELECT count(*) FROM MaqConsumocab WHERE IdMaq = " & maq)))
        End Using
    End Sub

    ' A liquidation (FormEMaqLiquidacion) pays the machine's consumptions of its dates: 70 hours at 25.000
    ' today, not 10 more five days later; saved again, they are its own, listed in it and no other
    ' liquidation of the same dates pays them. Deleted, it gives them back unliquidated (IdMLiq 0, which
    ' the consumption screen edits), and a new liquidation of the same dates pays them again.
    <Fact>
    Public Sub Liquidacion_PagaLosConsumosDeSusFechas()
        Iniciar()
        OrdenDeHoras(4602, 100, 25000)
        Using d As New Dialogos
            Dim maq As Long = Maquina(d, 4602)
            For Each consumo In {New Object() {0, "70"}, New Object() {5, "10"}}
                Using c = NuevoConsumo(maq)
                    c.DTPFecha.Value = VELTEVIK_Fecha.AddDays(CInt(consumo(0)))
                    c.TxtCantidad.Text = CStr(consumo(1))
                    c.TxtTotal.Text = CStr(CDbl(consumo(1)) * CDbl(c.txtPUnitarios.Text))
                    c.ButtonGrabar.PerformClick()
                End Using
            Next
            Dim pagado = Function(l As FormEMaqLiquidacion) CDbl(l.TxtCantAPagar.Text) & " " & CDbl(l.txtPUnitarios.Text) & " " & CDbl(l.txtNeto.Text)
            Dim idLiq = Liquidacion(maq, 0, Sub(l)
                                                l.ButtonGrabar.PerformClick()
                                                Assert.Equal("70 25000 1750000", pagado(l))
                                            End Sub)
            Liquidacion(maq, idLiq, Sub(l)
                                        l.ButtonEditar.PerformClick()
                                        l.ButtonGrabar.PerformClick()
                                        Assert.Equal("70 25000 1750000", pagado(l))
                                        Assert.Equal({70.0}, Filas(l.DGVTarifas).Select(Function(r) CDbl(r.Cells("Cantidad").Value)).ToArray())
                                    End Sub)
            Assert.Equal(1750000.0, CDbl(Ejecuta("SELECT Neto FROM MaqLiquidacion WHERE IdMLiq = " & idLiq)))
            Liquidacion(maq, 0, Sub(l)
                                    l.ButtonGrabar.PerformClick()
                                    Assert.Equal("0 0 0", pagado(l))
                                End Sub)
            Liquidacion(maq, idLiq, Sub(l) l.ButtonEliminar.PerformClick())
            Assert.Equal(0L, CLng(Ejecuta("SELECT max(IdMLiq) FROM MaqConsumocab WHERE IdMaq = " & maq)))
            Liquidacion(maq, 0, Sub(l)
                                    l.ButtonGrabar.PerformClick()
                                    Assert.Equal("70 25000 1750000", pagado(l))
                                End Sub)
            Assert.Equal({"MessageBoxForm: ¿ Esta seguro de Eliminar ?"}, d.Vistos.Where(Function(v) v.StartsWith("MessageBoxForm")).ToArray())
        End Using
    End Sub

    ' A liquidation of a machine, listed by the machine, approved, is invoiced from Facturar
    ' (FormEMaqFacturar) as its first type, Fac.Compra, which the liquidation then holds (IdCabeza);
    ' Facturar then opens that invoice with its type and the liquidation's amount, not another purchase
    ' document (an EP invoice with the same number of origin).
    <Fact>
    Public Sub Liquidacion_FacturarAbreSuFactura()
        Iniciar()
        OrdenDeHoras(3830, 10, 30000)
        Using d As New Dialogos
            ' The month's period is open, as the invoice's date needs (it may be open already).
            AbrePeriodo()
            Dim maq As Long = Maquina(d, 3830)
            Using c = NuevoConsumo(maq)
                c.TxtCantidad.Text = "10"
                c.ButtonGrabar.PerformClick()
            End Using
            Dim idLiq = Liquidacion(maq, 0, Sub(l) l.ButtonGrabar.PerformClick())
            ' Listed among the machine's liquidations.
            VELTEVIK_LlaveActual = maq
            VELTEVIK_LlaveActual4 = VELTEVIK_Obra
            Using b As New FormBMaqLiquidacion
                b.Show()
                Assert.Contains(Filas(b.DGVBuscar), Function(r) CLng(r.Cells("IdMLiq").Value) = idLiq)
            End Using
            Cambia_Estado_CabezaForm1(VELTEVIK_Cliente, VELTEVIK_Empresa, VELTEVIK_Obra, "Liquidacion Maq", idLiq, aEstadoAprobado(2), "Liquidacion Maq", CStr(idLiq))
            Ejecuta("INSERT INTO compdoccabeza (Cliente, Empresa, Obra, IdCabeza, TipoDoc, NroDoc, Origen, IdOrigen) VALUES (@c, @e, @o, 3830, 'Fac.Elect.', 38300, 'EPago', " & idLiq & ")")

            Dim abierta As String = Nothing, fechas As String = Nothing, montos() As Double = Nothing
            d.AlVer = Sub(f)
                          Dim fac = TryCast(f, FormEMaqFacturar)
                          If fac IsNot Nothing Then
                              fac.TxtNroDoc.Text = "38301"
                              fac.ButtonGrabar.PerformClick()
                          End If
                          Dim doc = TryCast(f, FormECompraDoc)
                          If doc IsNot Nothing Then abierta = doc.TxtNroDoc.Text & " " & doc.ComboTipoDoc.Text & " " & doc.TxtRut.Text & " " & doc.TxtNombre.Text
                          If doc IsNot Nothing Then fechas = doc.DTPFEmision.Value.Date & " " & doc.DTPFechaVence.Value.Date & " " & Val(doc.TxtCambio.Text)
                          If doc IsNot Nothing Then montos = {doc.TxtNeto, doc.TxtIva, doc.TxtTotal}.Select(Function(x) CDbl(x.Text)).Concat(Filas(doc.DGVRecursos).Select(Function(r) CDbl(r.Cells("SubTot").Value))).ToArray()
                      End Sub
            Liquidacion(maq, idLiq, Sub(l)
                                        l.ButtonFacturar.PerformClick()
                                        Assert.Null(abierta)
                                        Assert.NotEqual(0, Val(l.TxtidCabeza.Text))
                                        l.ButtonFacturar.PerformClick()
                                    End Sub)
            Assert.Equal("38301 Fac.Compra 77000000-9 Proveedor Demo", abierta)
            ' Received and due on the date sent, at the currency's rate (the seed's Peso: 1).
            Assert.Equal(VELTEVIK_Fecha.Date & " " & VELTEVIK_Fecha.Date & " 1", fechas)
            ' It carries the liquidation's 10 hours at 30.000: Neto, IVA and Total, and one line of that amount.
            Assert.Equal({300000.0, 57000.0, 357000.0, 300000.0}, montos)
        End Using
    End Sub

    ' A machine's liquidations (FormBMaqLiquidacion) from June to August list the one dated July, not the one of March.
    <Fact>
    Public Sub Liquidaciones_SeListanPorSuFecha()
        Iniciar()
        OrdenDeHoras(7610, 10, 1000)
        Using d As New Dialogos
            Dim maq As Long = Maquina(d, 7610), ano As Integer = VELTEVIK_Fecha.Year - 1
            Dim ids = {3, 7}.Select(Function(mes) Liquidacion(maq, 0, Sub(l)
                                                                           l.DTPFecha.Value = New Date(ano, mes, 15)
                                                                           l.ButtonGrabar.PerformClick()
                                                                       End Sub)).ToList()
            VELTEVIK_LlaveActual = maq
            VELTEVIK_LlaveActual4 = VELTEVIK_Obra
            Using b As New FormBMaqLiquidacion
                b.Show()
                b.DTPDesde.Value = New Date(ano, 6, 1)
                b.DTPHasta.Value = New Date(ano, 8, 31)
                b.ButtonBuscar.PerformClick()
                Assert.Equal({ids(1)}, Filas(b.DGVBuscar).Select(Function(r) CLng(r.Cells("IdMLiq").Value)).ToArray())
            End Using
        End Using
    End Sub

    ' A liquidation of 10 hours of the machine of order line orden, approved and invoiced from Facturar
    ' (FormEMaqFacturar) with number orden & 1; answers its id.
    Private Shared Function LiquidacionFacturada(ByVal d As Dialogos, ByVal orden As Long) As Long
        OrdenDeHoras(orden, 10, 30000)
        AbrePeriodo()
        Dim maq As Long = Maquina(d, orden)
        Using c = NuevoConsumo(maq)
            c.TxtCantidad.Text = "10"
            c.ButtonGrabar.PerformClick()
        End Using
        Dim idLiq = Liquidacion(maq, 0, Sub(l) l.ButtonGrabar.PerformClick())
        Cambia_Estado_CabezaForm1(VELTEVIK_Cliente, VELTEVIK_Empresa, VELTEVIK_Obra, "Liquidacion Maq", idLiq, aEstadoAprobado(2), "Liquidacion Maq", CStr(idLiq))
        d.AlVer = Sub(f)
                      Dim fac = TryCast(f, FormEMaqFacturar)
                      If fac Is Nothing Then Return
                      fac.TxtNroDoc.Text = orden & "1"
                      fac.ButtonGrabar.PerformClick()
                  End Sub
        Liquidacion(maq, idLiq, Sub(l) l.ButtonFacturar.PerformClick())
        Return idLiq
    End Function

    ' An invoiced liquidation is in use: Eliminar refuses it, and its consumption stays its own.
    <Fact>
    Public Sub Liquidacion_FacturadaNoSeElimina()
        Iniciar()
        Using d As New Dialogos
            Dim idLiq = LiquidacionFacturada(d, 4603)
            Dim maq As Long = CLng(Ejecuta("SELECT IdMaq FROM MaqLiquidacion WHERE IdMLiq = " & idLiq))
            Liquidacion(maq, idLiq, Sub(l) l.ButtonEliminar.PerformClick())
            Assert.Contains("MessageBoxForm: El registro esta en uso. No se puede eliminar.", d.Vistos)
            Assert.Equal(idLiq, CLng(Ejecuta("SELECT max(IdMLiq) FROM MaqConsumocab WHERE IdMaq = " & maq)))
        End Using
    End Sub

    ' The invoice of a liquidation is of the liquidation's work and in digitation, as a document saved new
    ' from Documento de Compra: Documentos > Documentos de Compra, which lists the current work's documents
    ' in digitation, lists it.
    <Fact>
    Public Sub Liquidacion_FacturaSeListaEnDocumentosDeCompra()
        Iniciar()
        Using d As New Dialogos
            LiquidacionFacturada(d, 4604)
            Dim listada As String = Nothing
            d.AlVer = Sub(f)
                          Dim b = TryCast(f, FormBCompraDoc)
                          If b Is Nothing Then Return
                          listada = String.Join(";", Filas(b.DGVBuscar1).Where(Function(r) CStr(r.Cells("NroDoc").Value) = "46041").Select(Function(r) r.Cells("Obra").Value & " " & r.Cells("EstadoDoc").Value & " " & r.Cells("EstadoAprobado").Value & " " & CDbl(r.Cells("Total").Value)))
                      End Sub
            Using m As New FormMenuPpal
                m.Show()
                m.DocumentosDeCompraToolStripMenuItem.PerformClick()
            End Using
            Assert.Equal(VELTEVIK_Obra & " " & aEstadoDoc(0) & " " & aEstadoAprobado(0) & " 357000", listada)
        End Using
    End Sub

    ' The rows a test made for the machine maq of order line orden: the order, the machine, its tariff,
    ' consumptions and liquidations.
    Private Shared Sub BorraMaquina(ByVal orden As Long, ByVal maq As Long)
        If maq <> 0 Then
            For Each t In {"MaqLiquidacion", "MaqConsumocab", "maqcontratotarifas", "MaqContrato"}
                Ejecuta("DELETE FROM " & t & " WHERE IdMaq = " & maq)
            Next
        End If
        Ejecuta("DELETE FROM compocdetalle WHERE IdODetalle = " & orden)
        Ejecuta("DELETE FROM compoccabeza WHERE IdOCabeza = " & orden)
    End Sub

    ' A liquidation (FormEMaqLiquidacion) keeps the discount typed in it: 70 hours at 25.000 less 250.000 are saved
    ' with that discount and a net of 1.500.000, not with the discount dropped and the net of the whole 1.750.000.
    <Fact>
    Public Sub Liquidacion_GuardaSuDescuento()
        Iniciar()
        Dim maq As Long = 0
        Try
            OrdenDeHoras(3881, 100, 25000)
            Using d As New Dialogos
                maq = Maquina(d, 3881)
                Using c = NuevoConsumo(maq)
                    c.TxtCantidad.Text = "70"
                    c.ButtonGrabar.PerformClick()
                End Using
                Dim idLiq = Liquidacion(maq, 0, Sub(l)
                                                    l.TxtDescuento.Text = "250000"
                                                    l.ButtonGrabar.PerformClick()
                                                End Sub)
                Assert.Equal({250000.0, 1500000.0}, {"Descuento", "Neto"}.Select(Function(n) CDbl(Ejecuta("SELECT " & n & " FROM MaqLiquidacion WHERE IdMLiq = " & idLiq))).ToArray())
            End Using
        Finally
            BorraMaquina(3881, maq)
        End Try
    End Sub

    ' An approved liquidation edited and saved again (FormEMaqLiquidacion > Editar, Grabar) goes back to En
    ' digitacion: Facturar then asks for its approval instead of invoicing what was approved before the change.
    <Fact>
    Public Sub Liquidacion_AprobadaModificadaVuelveADigitacion()
        Iniciar()
        Dim maq As Long = 0
        Try
            OrdenDeHoras(3882, 10, 30000)
            Using d As New Dialogos
                maq = Maquina(d, 3882)
                Using c = NuevoConsumo(maq)
                    c.TxtCantidad.Text = "10"
                    c.ButtonGrabar.PerformClick()
                End Using
                Dim idLiq = Liquidacion(maq, 0, Sub(l) l.ButtonGrabar.PerformClick())
                Cambia_Estado_CabezaForm1(VELTEVIK_Cliente, VELTEVIK_Empresa, VELTEVIK_Obra, "Liquidacion Maq", idLiq, aEstadoAprobado(2), "Liquidacion Maq", CStr(idLiq))
                Dim facturar As Boolean = False
                d.AlVer = Sub(f) facturar = facturar OrElse TypeOf f Is FormEMaqFacturar
                d.Vistos.Clear()
                Liquidacion(maq, idLiq, Sub(l)
                                            l.ButtonEditar.PerformClick()
                                            l.txtNotas.Text = "Corregida"
                                            l.ButtonGrabar.PerformClick()
                                            l.ButtonFacturar.PerformClick()
                                        End Sub)
                Assert.Equal(aEstadoAprobado(0), CStr(Ejecuta("SELECT EstadoAprobado FROM MaqLiquidacion WHERE IdMLiq = " & idLiq)))
                Assert.False(facturar)
                Assert.Contains("MessageBoxForm: Primero debe aprobar Liquidación.", d.Vistos)
            End Using
        Finally
            BorraMaquina(3882, maq)
        End Try
    End Sub

    ' Maquinaria with the company in Guatemala: a supplier's NIT whose check digit is 0 (1234566-0, its weighted sum 110
    ' a multiple of 11) passes VERIF_CI, and the machine is saved.
    <Fact>
    Public Sub Guatemala_NitDeDigitoCeroGrabaLaMaquina()
        Iniciar()
        Dim pais As String = VELTEVIK_Pais
        VELTEVIK_Pais = "Guatemala"
        Try
            Using d As New Dialogos
                VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = ""
                Using a As New FormEMaqAdmin
                    a.Show()
                    a.ButtonEditar.PerformClick()
                    a.TxtIdPer.Text = "1"
                    a.Txtrut.Text = "1234566-0"
                    a.TxtrazonSocial.Text = "Proveedor Demo"
                    a.ButtonGrabar.PerformClick()
                    Assert.NotEqual(0, Val(a.TxtIdMaq.Text))
                End Using
                Assert.Empty(d.Vistos)
            End Using
        Finally
            VELTEVIK_Pais = pais
        End Try
    End Sub

End Class
