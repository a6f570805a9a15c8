Imports System.Data.SqlClient
Imports System.Xml
Imports Constructor

' Electronic invoice: a sales document saved in FormDTEVentaDocE and stamped with btn_dtetimbrar
' reaches the document service stand-in (which test.sh starts and which keeps what it generates
' under the folder in CARPETA_DTE, one folder per cliente_empresa) with that document's folio and
' data, and the screen stores the service's answer (state and track id); a document saved again, here or in the
' other countries' screen (FormDTEVentaDocEM), keeps the amounts and rate it shows. A supplier's guide received
' there is accepted into the work once, as the company's guide type. A new DTE book opens INGRESADO, two books open
' each its own and one is sent to the tax office with its track id, books and documents are listed by their filters, and
' Conciliación SII lists the suppliers' documents the service received, RECIBIDO once acknowledged. A document of
' the other countries' screen reopens with its type, Peru's of a company set to Peru. A supplier's payment states are
' those of its contracts.
Public Class DteTests

    ' A sales document of the seeded client saved in FormDTEVentaDocE (the type chosen from the list, which
    ' resets the header as it does for a user; the type's name it then shows in nombreTipo), with one line of
    ' cement as FormDTEVentaDocEEditM's save writes it (TORVEREX_FEventadocdetalle_Grabar). Answers its id.
    Private Shared Function Documento(ByVal tipo As String, ByVal rut As String, ByVal nombre As String, ByVal neto As Long, ByVal iva As Long, ByVal total As Long,
                                      ByVal cantidad As Long, ByVal precio As Long, Optional ByRef nombreTipo As String = Nothing) As Long
        Dim id As Long
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        Using f As New FormDTEVentaDocE
            f.Show()
            f.ComboTipoDoc.SelectedValue = tipo
            nombreTipo = f.ComboTipoDoc.Text
            f.TxtIdPer.Text = 1
            f.TxtRut.Text = rut
            f.TxtNombre.Text = nombre
            f.txtgiro.Text = "Ferreteria"
            f.txtdireccion.Text = "Calle 1"
            f.txtcomuna.Text = "Temuco"
            f.txtciudad.Text = "Temuco"
            f.TxtNeto.Text = neto
            f.TxtIva.Text = iva
            f.TxtTotal.Text = total
            f.ButtonGrabar.PerformClick()
            id = Val(f.TxtIdDTECabeza.Text)
        End Using
        Assert.NotEqual(0L, id)
        Using c As New SqlConnection(VELTEVIK_Coneccion)
            c.Open()
            Dim cmd As New SqlCommand("INSERT INTO FE_DocDetalle (IdDTECabeza, VlrCodigo, indexe, NmbItem, QtyItem, unmditem, PrcItem, montoitem) VALUES (@Id, 'CEM01', 0, 'Cemento', @Cantidad, 'UN', @Precio, @Monto)", c)
            cmd.Parameters.AddWithValue("@Id", id)
            cmd.Parameters.AddWithValue("@Cantidad", cantidad)
            cmd.Parameters.AddWithValue("@Precio", precio)
            cmd.Parameters.AddWithValue("@Monto", cantidad * precio)
            cmd.ExecuteNonQuery()
        End Using
        Return id
    End Function

    ' The document stamped from its screen (btn_dtetimbrar); answers the folio it then shows.
    Private Shared Function Timbra(ByVal id As Long) As String
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = id
        Using f As New FormDTEVentaDocE
            f.Show()
            f.btn_dtetimbrar.PerformClick()
            Return f.TxtNroDoc.Text
        End Using
    End Function

    ' The document of that type and folio the service generated (kept under the company's folder), which exists.
    Private Shared Function Emitido(ByVal tipo As String, ByVal folio As String) As XmlDocument
        Dim archivo As String = IO.Path.Combine(Environment.GetEnvironmentVariable("CARPETA_DTE"), "DEMO_EMP1", "emitidos", "T" & tipo & "F" & folio & ".xml")
        Assert.True(IO.File.Exists(archivo), "no document " & archivo)
        Dim xml As New XmlDocument
        xml.Load(archivo)
        Return xml
    End Function

    <Fact>
    Public Sub Timbrar_EnviaLaFacturaAlServicioYGuardaLaRespuesta()
        Iniciar()
        Dim rut As String = "77" & (DateTime.Now.Ticks \ 10000000) Mod 1000000 & "-5"
        Using d As New Dialogos
            Dim id As Long = Documento("33", rut, "Ferreteria Sur", 10000, 1900, 11900, 2, 5000)
            ' The month's period and Parámetros Anuales of its year, which the stamped document's transfer to the books asks for.
            AbrePeriodo()
            VELTEVIK_EstadoPeriodo = Estado_Periodo(Year(VELTEVIK_Fecha), Month(VELTEVIK_Fecha))
            ParametrosAnuales()

            Dim folio As String = Timbra(id)
            Ejecuta("delete from contparametros where Cliente = @c and Empresa = @e and Ano = " & Year(VELTEVIK_Fecha))
            Assert.Contains("DTE Enviado Correctamente al SII", String.Join(" | ", d.Vistos))
            ' Sent to the books and centralised: its voucher carries the line's 10.000, so it squares.
            Dim movto As Object = Ejecuta("select IdMovto from contlibrocabeza where Cliente = @c and Empresa = @e and tipolibro = 'Ventas' and NroDoc = " & Val(folio))
            Assert.Equal(11900D, CDec(Ejecuta("select TotalHaber from contmovtocabeza where IdMovto = " & CLng(movto))))
            Assert.Equal(11900D, CDec(Ejecuta("select TotalDebe from contmovtocabeza where IdMovto = " & CLng(movto))))

            ' What the service generated: the document of that folio, with its receiver and lines.
            Dim xml As XmlDocument = Emitido("33", folio)
            Dim encabezado As XmlElement = xml.DocumentElement("Documento")("Encabezado")
            Assert.Equal(folio, encabezado("IdDoc")("Folio").InnerText)
            Assert.Equal(rut.ToUpper(), encabezado("Receptor")("RUTRecep").InnerText)
            Assert.Equal("11900", encabezado("Totales")("MntTotal").InnerText)
            Assert.Equal("Cemento", xml.DocumentElement("Documento")("Detalle")("NmbItem").InnerText)

            ' The answer stored: the state the screen reads back and the track id of the send.
            Using f As New FormDTEVentaDocE
                f.Show()
                Assert.Equal(folio, f.TxtNroDoc.Text)
                Assert.Equal(aEstadoDTE(1), f.TxtEstadoDTE.Text)
            End Using
            Dim cabeza As New DataTable
            Using a As New SqlDataAdapter("exec TORVEREX_FEVentadoccabeza_Editar @Cliente, @Empresa, @IdDTECabeza", VELTEVIK_Coneccion)
                a.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
                a.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
                a.SelectCommand.Parameters.AddWithValue("@IdDTECabeza", id)
                a.Fill(cabeza)
            End Using
            Dim track As String = cabeza.Rows(0)("trackid").ToString()
            Dim carpeta As String = IO.Path.Combine(Environment.GetEnvironmentVariable("CARPETA_DTE"), "DEMO_EMP1")
            Assert.True(IO.File.Exists(IO.Path.Combine(carpeta, "envios", track & ".txt")), "no send " & track)
            Assert.EndsWith("T33F" & folio & ".xml", IO.File.ReadAllText(IO.Path.Combine(carpeta, "envios", track & ".txt")))
        End Using
    End Sub

    ' A sales credit note (61), saved with its reference to the invoice it cancels (FormDTEVentaDocERefM), is
    ' stamped: the document the service generated is a 61 carrying that reference.
    <Fact>
    Public Sub NotaDeCredito_ConSuReferenciaSeTimbra()
        Iniciar()
        Using d As New Dialogos
            Dim nombreTipo As String = Nothing
            Dim id As Long = Documento("61", "77000000-9", "Proveedor Demo", 1000, 190, 1190, 1, 1000, nombreTipo)
            Assert.Equal("NCr.Vta.Elect.", nombreTipo)
            d.AlVer = Sub(w)
                          Dim r = TryCast(w, FormDTEVentaDocERefM)
                          If r Is Nothing Then Return
                          r.ComboTpoDocRef.SelectedValue = "33"
                          r.TxtFolioRef.Text = "4801"
                          r.TxtRazonRef.Text = "Anula factura 4801"
                          r.ButtonGrabar.PerformClick()
                      End Sub
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = id
            Using f As New FormDTEVentaDocE
                f.Show()
                f.ButtonEditar.PerformClick()
                f.TabControl1.SelectedTab = f.NotaCredito
                f.btnnuevoref.PerformClick()
            End Using
            d.AlVer = Nothing
            Dim folio As String = Timbra(id)
            Assert.Contains("DTE Enviado Correctamente al SII", String.Join(" | ", d.Vistos))
            Dim referencia As XmlElement = Emitido("61", folio).DocumentElement("Documento")("Referencia")
            Assert.Equal({"33", "4801", "1"}, {referencia("TpoDocRef").InnerText, referencia("FolioRef").InnerText, referencia("CodRef").InnerText})
        End Using
    End Sub

    ' A credit note (61) of 20.000 + 3.800 edited and saved again: leaving the VAT adds up the amounts as the
    ' screen shows them, so the total stays 23.800, and the rate shown 1,00 is saved as 1; both reopen so.
    <Fact>
    Public Sub NotaDeCredito_GrabarDeNuevoConservaTotalYCambio()
        Iniciar()
        Using d As New Dialogos
            Dim id As Long = Documento("61", "77000000-9", "Proveedor Demo", 20000, 3800, 23800, 1, 20000)
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = id
            Using f As New FormDTEVentaDocE
                f.Show()
                f.ButtonEditar.PerformClick()
                f.TxtIva.Focus()
                f.TxtIvaRet.Focus()
                Assert.Equal("23.800", f.TxtTotal.Text)
                f.ButtonGrabar.PerformClick()
            End Using
            Using f As New FormDTEVentaDocE
                f.Show()
                Assert.Equal({"23.800", "1,00"}, {f.TxtTotal.Text, f.TxtCambio.Text})
            End Using
        End Using
    End Sub

    ' The same note in the other countries' screen (FormDTEVentaDocEM), saved and saved again as it then shows
    ' its amounts and rate (20.000, 3.800, 23.800, 1,00): it reopens with them and its type, and Editar edits it.
    <Fact>
    Public Sub NotaDeCreditoOtrosPaises_GrabarDeNuevoConservaMontosYCambio()
        Iniciar()
        Using d As New Dialogos
            Dim id As Long
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            Using f As New FormDTEVentaDocEM
                f.Show()
                f.ComboTipoDoc.SelectedValue = "61"
                f.TxtIdPer.Text = 1
                f.TxtRut.Text = "77000000-9"
                f.TxtNombre.Text = "Proveedor Demo"
                f.TxtNeto.Text = 20000
                f.TxtIva.Text = 3800
                f.TxtTotal.Text = 23800
                f.ButtonGrabar.PerformClick()
                f.ButtonGrabar.PerformClick()
                id = Val(f.TxtIdDTECabeza.Text)
            End Using
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = id
            Using f As New FormDTEVentaDocEM
                f.Show()
                f.ButtonEditar.PerformClick()
                Assert.Equal({"20.000", "3.800", "23.800", "1,00", "NCr.Vta.Elect."}, {f.TxtNeto.Text, f.TxtIva.Text, f.TxtTotal.Text, f.TxtCambio.Text, f.ComboTipoDoc.Text})
                Assert.True(f.ButtonGrabar.Enabled)
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Administración de Folios: a CAF of guides (52, folios 301 to 400) loaded there reaches the
    ' document service, which records its range: the screen lists it, refuses it the second time,
    ' and the type's next folio is the range's first.
    <Fact>
    Public Sub Folios_ElRangoCargadoSeListaNoSeRepiteYDaElFolio()
        Iniciar()
        Dim caf As String = IO.Path.Combine(IO.Path.GetTempPath(), "caf52-" & Guid.NewGuid().ToString("N") & ".xml")
        IO.File.WriteAllText(caf, "<AUTORIZACION><CAF version=""1.0""><DA><RE>76000000-0</RE><RS>Empresa Demo</RS><TD>52</TD><RNG><D>301</D><H>400</H></RNG><FA>2026-12-01</FA></DA></CAF></AUTORIZACION>")
        Using d As New Dialogos
            Using f As New FormEDteFolios
                f.Show()
                f.ComboTipoDoc.SelectedValue = "52"
                For vez As Integer = 1 To 2
                    f.TxtArchivo.Text = caf
                    f.ButtonCargarCAF.PerformClick()
                Next
                Dim rango = Filas(f.DGVFolios).Single()
                Assert.Equal({301L, 400L, 301L}, {CLng(rango.Cells("Desde").Value), CLng(rango.Cells("Hasta").Value), CLng(rango.Cells("FOLIO_ACTUAL").Value)})
            End Using
            Assert.Equal({"MessageBoxForm: Datos Actualizados Correctamente", "MessageBoxForm: El rango de folios 301 - 400 ya esta en uso."}, d.Vistos.ToArray())
        End Using
        Assert.Equal("301", ClaseFacturador.obtenerfolio(52))
    End Sub

    ' Recepción de Guías: a supplier's guide 52 (30.000 + 5.700) the document service received, twice (re-sent), beside
    ' an invoice 33: the screen lists the guides alone and offers their type; ACD to OBRA1 takes the first to the work as
    ' EMP1's guide type of the supplier, Pendiente and dated as issued (Ver Guías lists it with its supplier), and leaves
    ' it Aceptado; ACD of the copy finds it already entered, offering no credit note.
    <Fact>
    Public Sub GuiaRecibida_SeAceptaUnaVezALaObra()
        Iniciar()
        Dim folio As String = CStr(9052000 + (DateTime.Now.Ticks \ 10000000) Mod 1000000)
        Dim fecha As String = VELTEVIK_Fecha.ToString("yyyy-MM-dd")
        Dim dte = Function(tipo As String) "<DTE><Documento><Encabezado><IdDoc><TipoDTE>" & tipo & "</TipoDTE><Folio>" & folio & "</Folio><FchEmis>" & fecha &
            "</FchEmis></IdDoc><Emisor><RUTEmisor>77000000-9</RUTEmisor><RznSoc>Proveedor Demo</RznSoc><GiroEmis>Aridos</GiroEmis></Emisor><Receptor><RUTRecep>76000000-0</RUTRecep></Receptor>" &
            "<Totales><MntNeto>30000</MntNeto><IVA>5700</IVA><MntTotal>35700</MntTotal></Totales></Encabezado></Documento></DTE>"
        Dim entrada As String = IO.Path.Combine(Environment.GetEnvironmentVariable("CARPETA_DTE"), "DEMO_EMP1", "recepciones", "entrada")
        IO.Directory.CreateDirectory(entrada)
        For Each x In {({"a", dte("52") & dte("33")}), ({"b", dte("52")})}
            IO.File.WriteAllText(IO.Path.Combine(entrada, "G" & folio & x(0) & ".xml"), "<EnvioDTE xmlns=""http://www.sii.cl/SiiDte""><SetDTE ID=""S" & folio & x(0) & """>" & x(1) & "</SetDTE></EnvioDTE>")
        Next
        Using d As New Dialogos
            VELTEVIK_LlaveActual = 2
            Using f As New FormBDTEContDoc
                f.Show()
                Dim guias = Function() Filas(f.DGVBuscar).Where(Function(r) CStr(r.Cells("NroDoc").Value) = folio).ToList()
                Dim acepta = Sub()
                                 f.DGVBuscar.CurrentCell = guias()(0).Cells("NroDoc")
                                 f.Btnaceptar.PerformClick()
                                 f.RadioButton1.Checked = True
                                 f.ComboObra.Text = VELTEVIK_Obra
                                 f.btngrabardoc.PerformClick()
                             End Sub
                Assert.Equal({"", "Guia de Despacho Electronica"}, CType(f.ComboTipoDoc.DataSource, DataTable).Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("Nombre"))).ToArray())
                Assert.Equal({"52", "52"}, guias().Select(Function(r) CStr(r.Cells("TipoDte").Value)).ToArray())
                acepta()
                Assert.Equal("MessageBoxForm: Documento Aceptado Correctamente", d.Vistos.Last())
                Assert.Single(guias())
                acepta()
                Assert.Equal("MessageBoxForm: Documento ya se encuentra ingresado", d.Vistos.Last())
                Assert.DoesNotContain(d.Vistos, Function(v) v.Contains("notas de credito"))
                Dim vista As String() = Nothing
                d.AlVer = Sub(w)
                              Dim b = TryCast(w, FormBCompraDoc)
                              If b Is Nothing Then Return
                              vista = Filas(b.DGVBuscar1).Where(Function(r) CStr(r.Cells("NroDoc").Value) = folio).Select(Function(r) String.Join(" ", {"Tipodoc", "EstadoDoc", "Obra", "FEmision", "FechaVence", "Nombre"}.Select(Function(c) If(TypeOf r.Cells(c).Value Is Date, CDate(r.Cells(c).Value).ToString("yyyy-MM-dd"), CStr(r.Cells(c).Value))))).ToArray()
                          End Sub
                f.btnverguias.PerformClick()
                Assert.Equal({"GDp.Compra Pendiente " & VELTEVIK_Obra & " " & fecha & " " & fecha & " Proveedor Demo"}, vista)
            End Using
        End Using
        For Each x In {"a", "b"}
            IO.File.Delete(IO.Path.Combine(entrada, "G" & folio & x & ".xml"))
        Next
    End Sub

    ' Aceptación y Rechazo: of a supplier's two invoices 33 received, ERM to Contabilidad books the first and then the
    ' second (another number); the first re-sent is refused as booked already (ContLibroCabeza_BuscaNroDoc by the RUT,
    ' type and number).
    <Fact>
    Public Sub FacturaRecibida_SeContabilizaUnaVezPorNumero()
        Iniciar()
        Dim folio As Long = 8150000 + (DateTime.Now.Ticks \ 10000000) Mod 1000000
        Dim fecha As String = VELTEVIK_Fecha.ToString("yyyy-MM-dd")
        Dim dte = Function(n As Long) "<DTE><Documento><Encabezado><IdDoc><TipoDTE>33</TipoDTE><Folio>" & n & "</Folio><FchEmis>" & fecha &
            "</FchEmis></IdDoc><Emisor><RUTEmisor>77000000-9</RUTEmisor><RznSoc>Proveedor Demo</RznSoc><GiroEmis>Aridos</GiroEmis></Emisor><Receptor><RUTRecep>76000000-0</RUTRecep></Receptor>" &
            "<Totales><MntNeto>1000</MntNeto><IVA>190</IVA><MntTotal>1190</MntTotal></Totales></Encabezado></Documento></DTE>"
        Dim entrada As String = IO.Path.Combine(Environment.GetEnvironmentVariable("CARPETA_DTE"), "DEMO_EMP1", "recepciones", "entrada")
        IO.Directory.CreateDirectory(entrada)
        Dim envios = {({"a", CStr(folio)}), ({"b", CStr(folio + 1)}), ({"c", CStr(folio)})}
        For Each x In envios
            IO.File.WriteAllText(IO.Path.Combine(entrada, "F" & folio & x(0) & ".xml"), "<EnvioDTE xmlns=""http://www.sii.cl/SiiDte""><SetDTE ID=""S" & folio & x(0) & """>" & dte(CLng(x(1))) & "</SetDTE></EnvioDTE>")
        Next
        Dim vistos As New List(Of String)
        Using d As New Dialogos
            d.AlVer = Sub(w) If d.Vistos.Last().Contains("Esta seguro") Then w.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.DialogResult = DialogResult.Yes)?.PerformClick()
            VELTEVIK_LlaveActual = 1
            Using f As New FormBDTEContDoc
                f.Show()
                For Each n In {folio, folio + 1, folio}
                    f.DGVBuscar.CurrentCell = Filas(f.DGVBuscar).First(Function(r) CStr(r.Cells("NroDoc").Value) = CStr(n)).Cells("NroDoc")
                    f.ButtonReciboMerca.PerformClick()
                    f.RadioContabilidad.Checked = True
                    f.btngrabardoc.PerformClick()
                    vistos.Add(d.Vistos.Last())
                Next
            End Using
        End Using
        For Each x In envios
            IO.File.Delete(IO.Path.Combine(entrada, "F" & folio & x(0) & ".xml"))
        Next
        Assert.Equal({"MessageBoxForm: Documento Aceptado Correctamente", "MessageBoxForm: Documento Aceptado Correctamente", "MessageBoxForm: Documento ya se encuentra ingresado en Contabilidad"}, vistos)
    End Sub

    ' Libros DTE: a book added from Nuevo is listed and opens (Editar) entered today and INGRESADO, whose
    ' Editar offers Enviar SII.
    <Fact>
    Public Sub LibroDTE_NuevoSeAbreIngresado()
        Iniciar()
        Dim estado As String = Nothing, ingreso As String = Nothing, enviar As Boolean
        Using d As New Dialogos
            Using l As New FormDTELibrosB
                l.Show()
                l.ButtonNuevo.PerformClick()
                l.combonewoperacion.Text = aTipoLibrosDTE(0)
                l.combotipolibro.Text = "MENSUAL"
                l.combonewmes.Text = "7"
                l.ButtonAgregarLbr.PerformClick()
                l.ComboMes.Text = "7"
                l.ButtonBuscar.PerformClick()
                l.DGVBuscar.CurrentCell = Filas(l.DGVBuscar).Single().Cells("IdLBRCabeza")
                d.AlVer = Sub(f)
                              Dim e = TryCast(f, FormDTELibrosEdit)
                              If e Is Nothing Then Return
                              e.ButtonEditar.PerformClick()
                              estado = e.txtestado.Text : ingreso = e.txtingreso.Text : enviar = e.ButtonEnviarSII.Enabled
                          End Sub
                l.ButtonEditar.PerformClick()
            End Using
        End Using
        Assert.Equal({"INGRESADO", Today.ToString("dd-MM-yyyy")}, {estado, ingreso})
        Assert.True(enviar)
    End Sub

    ' Libros DTE: of two books (Compras of month 12, Ventas of month 11), Editar opens each its own; Enviar SII of the
    ' Ventas one sends it with the issuer the service holds for EMP1, and it leaves INGRESADO with the track id the
    ' service answers, which its notes (FormEAuditoria in LBR mode) read back.
    <Fact>
    Public Sub LibroDTE_EditarAbreElSuyoYSeEnvia()
        Iniciar()
        Dim libros As New List(Of String), estado As String = Nothing, track As String = Nothing, vistos() As String = {}
        Using d As New Dialogos
            Using l As New FormDTELibrosB
                l.Show()
                For Each x In {New With {.Libro = aTipoLibrosDTE(0), .Mes = "12"}, New With {.Libro = aTipoLibrosDTE(1), .Mes = "11"}}
                    l.ButtonNuevo.PerformClick()
                    l.combonewoperacion.Text = x.Libro
                    l.combotipolibro.Text = "MENSUAL"
                    l.combonewmes.Text = x.Mes
                    l.ButtonAgregarLbr.PerformClick()
                Next
                d.AlVer = Sub(f)
                              Dim e = TryCast(f, FormDTELibrosEdit)
                              If e Is Nothing Then Return
                              libros.Add(e.txtoperacion.Text & " " & e.txtmes.Text)
                              If e.txtmes.Text <> "11" Then Return
                              Using n As New Dialogos
                                  n.AlVer = Sub(w) If TypeOf w Is FormEAuditoria Then track = CType(w, FormEAuditoria).xfolio
                                  e.ButtonEditar.PerformClick()
                                  e.ButtonEnviarSII.PerformClick()
                                  estado = e.txtestado.Text
                                  e.ButtonNotas.PerformClick()
                                  vistos = n.Vistos.ToArray()
                              End Using
                          End Sub
                For Each mes In {"12", "11"}
                    l.ComboMes.Text = mes
                    l.ButtonBuscar.PerformClick()
                    l.DGVBuscar.CurrentCell = Filas(l.DGVBuscar).Single().Cells("IdLBRCabeza")
                    l.ButtonEditar.PerformClick()
                Next
            End Using
        End Using
        Assert.Contains("MessageBoxForm: Libro Enviado Correctamente al SII", vistos)
        Assert.Equal({"Compras 12", "Ventas 11"}, libros)
        Assert.Equal({"ENVIADO", CStr(Ejecuta("SELECT trackid FROM FE_librocabeza WHERE Libro = 'Ventas' AND mes = 11"))}, {estado, track})
        Assert.NotEqual("", track)
    End Sub

    ' Libros DTE: of two books of a month, the Estado ENVIADO lists the one the tax office was sent, not the INGRESADO
    ' one.
    <Fact>
    Public Sub LibroDTE_SeBuscaPorSuEstadoSII()
        Iniciar()
        Ejecuta("INSERT INTO FE_librocabeza (Cliente, Empresa, IdLBRCabeza, Libro, tipo, ano, mes, EstadoSII) VALUES (@c, @e, 7851, 'Ventas', 'MENSUAL', " & Year(VELTEVIK_Fecha) &
                ", 4, 'INGRESADO'), (@c, @e, 7852, 'Ventas', 'MENSUAL', " & Year(VELTEVIK_Fecha) & ", 4, 'ENVIADO')")
        Using d As New Dialogos
            Using l As New FormDTELibrosB
                l.Show()
                l.ComboMes.Text = "4"
                l.ComboEstadoDoc.Text = "ENVIADO"
                l.ButtonBuscar.PerformClick()
                Assert.Equal({"7852"}, Filas(l.DGVBuscar).Select(Function(r) CStr(r.Cells("IdLBRCabeza").Value)).Where(Function(x) x.StartsWith("785")))
            End Using
        End Using
    End Sub

    ' Emisión DTE (FormDTEVentaDocB), June to August: the guides' list gives July's guide, the others' list of a customer's
    ' name July's invoice of that customer, not March's, and of a customer's RUT that customer's.
    <Fact>
    Public Sub EmisionDTE_ListaPorTipoFechasYCliente()
        Iniciar()
        Dim ano As Integer = Year(VELTEVIK_Fecha)
        For Each v In {"7841 52 7 Norte", "7842 33 7 Sur", "7843 33 3 Sur", "7844 33 7 Norte"}
            Dim w() As String = v.Split(" "c)
            Ejecuta("INSERT INTO FE_DocCabeza (Cliente, Empresa, Obra, IdDTECabeza, TipoDTE, FchEmis, RutRecep, RznSocRecep, Nombre) VALUES (@c, @e, @o, " & w(0) & ", '" & w(1) & "', '" &
                    DateSerial(ano, CInt(w(2)), 10).ToString("yyyy-MM-dd") & "', '7600000" & w(3).Length & "-" & w(3).Length & "', 'Cliente " & w(3) & "', 'Tipo " & w(1) & "')")
        Next
        Using d As New Dialogos
            VELTEVIK_LlaveActual2 = ""
            For Each x In {New With {.Tipo = 2, .Nombre = "", .Rut = "", .Id = "7841"}, New With {.Tipo = 1, .Nombre = "sur", .Rut = "", .Id = "7842"},
                           New With {.Tipo = 1, .Nombre = "", .Rut = "76000005-5", .Id = "7844"}}
                VELTEVIK_EmisionDTETipoGuia = x.Tipo
                Using b As New FormDTEVentaDocB
                    b.Show()
                    b.DtpDesde.Value = DateSerial(ano, 6, 1) : b.DtpHasta.Value = DateSerial(ano, 8, 31)
                    b.TxtNombre.Text = x.Nombre
                    b.TxtRut.Text = x.Rut
                    b.ButtonBuscar.PerformClick()
                    Assert.Equal({x.Id}, Filas(b.DGVBuscar).Select(Function(r) CStr(r.Cells("IdDTECabeza").Value)).Where(Function(i) i.StartsWith("784")))
                End Using
            Next
        End Using
    End Sub

    ' Fact. Electrónica > a supplier's Estados de Pago (FormBDTEEPago, as FormBDTEContDoc opens it for the document's
    ' supplier): the payment states of that supplier's contracts, not another supplier's.
    <Fact>
    Public Sub EstadosDePagoDelProveedor_LosDeSusContratos()
        Iniciar()
        Ejecuta("INSERT INTO epadmincabeza (Cliente, Empresa, Obra, IdEPAdmin, NroContrato, IdPer, Nombre, Moneda, EstadoAprobado) VALUES (@c, @e, @o, 8251, 8251, 7, 'Proveedor 7', 'Peso', 'Aprobado'), (@c, @e, @o, 8252, 8252, 8, 'Proveedor 8', 'Peso', 'Aprobado')")
        Using d As New Dialogos
            For Each c In {8251, 8252}
                VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = c : VELTEVIK_LlaveActual3 = c
                Using f As New FormEEPago
                    f.Show()
                    f.ButtonGrabar.PerformClick()
                End Using
            Next
            For Each x In {New With {.IdPer = 7, .Contrato = "8251"}, New With {.IdPer = 8, .Contrato = "8252"}}
                VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual3 = "" : VELTEVIK_LlaveActual4 = ""
                Using b As New FormBDTEEPago With {.xidper = x.IdPer}
                    b.Show()
                    Assert.Equal({x.Contrato}, Filas(b.DGVBuscar).Select(Function(r) CStr(r.Cells("IdEPAdmin").Value)).Where(Function(i) i.StartsWith("825")))
                End Using
            Next
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' Conciliación SII: the suppliers' documents of the month the service received (two put in its mailbox), with
    ' no folio asked (0); the one whose goods' receipt was acknowledged (ERM) is RECIBIDO, the other NO RECIBIDO,
    ' as the totals count them and the Estado filter picks them.
    <Fact>
    Public Sub ConciliacionSII_RecibidosYNoRecibidos()
        Iniciar()
        Dim entrada As String = IO.Path.Combine(Environment.GetEnvironmentVariable("CARPETA_DTE"), "DEMO_EMP1", "recepciones", "entrada")
        IO.Directory.CreateDirectory(entrada)
        For Each folio In {58061, 58062}
            IO.File.WriteAllText(IO.Path.Combine(entrada, "F" & folio & ".xml"), "<DTE><Documento><Encabezado><IdDoc><TipoDTE>33</TipoDTE><Folio>" & folio &
                "</Folio><FchEmis>" & VELTEVIK_Fecha.ToString("yyyy-MM-dd") & "</FchEmis></IdDoc><Emisor><RUTEmisor>77000000-9</RUTEmisor><RznSoc>Proveedor Demo</RznSoc></Emisor>" &
                "<Totales><MntTotal>1190</MntTotal></Totales></Encabezado></Documento></DTE>")
        Next
        ClaseFacturador.DTE_ACEPTACIONRECLAMODTE("77000000-9", "33", "58061", "ERM")
        Using d As New Dialogos
            Using f As New FormDTEConsiliaSII
                f.Show()
                Dim estados = Function() Filas(f.DGVBuscar).Where(Function(r) CStr(r.Cells("NroDoc").Value).StartsWith("5806")).
                    Select(Function(r) r.Cells("NroDoc").Value & " " & r.Cells("EstadoDoc").Value).OrderBy(Function(x) x).ToArray()
                Assert.Equal({"58061 RECIBIDO", "58062 NO RECIBIDO"}, estados())
                Dim todos = Filas(f.DGVBuscar).Select(Function(r) CStr(r.Cells("EstadoDoc").Value)).ToArray()
                Assert.Equal({"DTE Recibidos : " & todos.Count(Function(x) x = "RECIBIDO"), "DTE No Recibidos: " & todos.Count(Function(x) x = "NO RECIBIDO")},
                             {f.lbltrecibidos.Text, f.lblnorecibidos.Text})
                f.ComboEstadoDoc.Text = "NO RECIBIDO"
                f.ButtonBuscar.PerformClick()
                Assert.Equal({"58062 NO RECIBIDO"}, estados())
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

    ' A company set to Peru (its country in Opciones, then the company chosen again): Emisión DTE > Nuevo opens the other
    ' countries' screen with Peru's sales types, and a 01 Factura of 20.000 + 3.800 = 23.800 saved there reopens from the
    ' list's Editar with its type, and its Editar edits it.
    <Fact>
    Public Sub Peru_FacturaSeGrabaYReabreConSuTipo()
        Iniciar()
        Dim id As String = "", reabierta As String = "", mensajes As New List(Of String)
        Ejecuta("UPDATE opciones SET Pais = 'Peru' WHERE Cliente = @c AND Empresa = @e")
        Try
            Using d As New Dialogos
                ElegirEmpresaYObra().Dispose()
                d.AlVer = Sub(w)
                              Dim f = TryCast(w, FormDTEVentaDocEM)
                              If f Is Nothing Then Return
                              Using i As New Dialogos
                                  If id = "" Then
                                      f.ComboTipoDoc.SelectedValue = "01"
                                      f.TxtIdPer.Text = 1
                                      f.TxtRut.Text = "20100000001"
                                      f.TxtNombre.Text = "Ferreteria Lima"
                                      f.TxtNeto.Text = 20000
                                      f.TxtIva.Text = 3800
                                      f.TxtTotal.Text = 23800
                                      f.ButtonGrabar.PerformClick()
                                      id = f.TxtIdDTECabeza.Text
                                  Else
                                      f.ButtonEditar.PerformClick()
                                      reabierta = f.ComboTipoDoc.Text & " " & f.TxtTotal.Text & " " & f.ButtonGrabar.Enabled
                                  End If
                                  mensajes.AddRange(i.Vistos)
                              End Using
                          End Sub
                VELTEVIK_EmisionDTETipoGuia = 1
                VELTEVIK_LlaveActual2 = ""
                Using b As New FormDTEVentaDocB
                    b.Show()
                    b.ButtonNuevo.PerformClick()
                    b.DGVBuscar.CurrentCell = Filas(b.DGVBuscar).Single(Function(r) CStr(r.Cells("IdDTECabeza").Value) = id).Cells("Folio")
                    b.ButtonEditar.PerformClick()
                End Using
            End Using
            Assert.Equal("Factura 23.800,00 True", reabierta)
            Assert.Empty(mensajes)
        Finally
            Ejecuta("UPDATE opciones SET Pais = 'Chile' WHERE Cliente = @c AND Empresa = @e")
            Using New Dialogos
                ElegirEmpresaYObra().Dispose()
            End Using
        End Try
    End Sub

    ' The receiver's address (the address button of FormDTEVentaDocE) is the principal branch, saved in Personas, of the
    ' document's person, the second of two.
    <Fact>
    Public Sub Direccion_EsLaSucursalPrincipalDeLaPersona()
        Iniciar()
        Using d As New Dialogos
            For Each s In {New Object() {6941, "Principal", "Av. Uno 41"}, New Object() {6942, "Sucursal", "Bodega 42"}, New Object() {6942, "Principal", "Av. Dos 42"}}
                VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0 : VELTEVIK_LlaveActual2 = s(0)
                Using b As New FormEPersonasDir
                    b.Show()
                    b.ComboTipoSucursal.Text = CStr(s(1))
                    b.TxtDescripcion.Text = CStr(s(1))
                    b.TxtDireccion.Text = CStr(s(2))
                    b.TxtComuna.Text = "Temuco"
                    b.ButtonGrabar.PerformClick()
                End Using
            Next
            VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0
            Using f As New FormDTEVentaDocE
                f.Show()
                f.TxtIdPer.Text = 6942
                f.btnayudadireccion.PerformClick()
                Assert.Equal("Av. Dos 42 Temuco", f.txtdireccion.Text & " " & f.txtcomuna.Text)
            End Using
        End Using
    End Sub

    ' A document's rate (FormDTEVentaDocE's currency button, the currency picked from list 12) is its currency's of the
    ' document's day, not another currency's or another day's.
    <Fact>
    Public Sub Cambio_EsElDeSuMonedaYDia()
        Iniciar()
        Ejecuta("INSERT INTO mconversionmoneda (Cliente, Empresa, Moneda, Fecha, ValorPesos) VALUES (@c, @e, 'Euro 69', '2026-03-16', 1050), (@c, @e, 'Dolar 69', '2026-03-15', 900), (@c, @e, 'Dolar 69', '2026-03-16', 950)")
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Buscar" : VELTEVIK_LlaveActual = 12
            Using g As New FormBGlosas
                g.Show()
                g.ButtonNuevo.PerformClick()
                g.TxtCodigo.Text = "D69" : g.TxtNombre.Text = "Dolar 69"
                g.ButtonGrabar.PerformClick()
            End Using
            d.AlVer = Sub(w)
                          Dim g = TryCast(w, FormBGlosas)
                          If g Is Nothing Then Return
                          g.DGVBuscar.CurrentCell = Filas(g.DGVBuscar).First(Function(r) CStr(r.Cells("Nombre").Value) = "Dolar 69").Cells("Nombre")
                          g.ButtonSeleccionar.PerformClick()
                      End Sub
            VELTEVIK_AccionActual = "Nuevo" : VELTEVIK_LlaveActual = 0
            Using f As New FormDTEVentaDocE
                f.Show()
                f.DTPFechaDoc.Value = New Date(2026, 3, 16)
                f.btnayudamoneda.PerformClick()
                Assert.Equal("Dolar 69 950,00", f.TxtMoneda.Text & " " & f.TxtCambio.Text)
            End Using
        End Using
    End Sub

    ' Datos de Traslado (FormEVentaDTETrasladoEdit), Grabar: a new line saves with total 0 and a line edited keeps its
    ' total, neither showing an error.
    <Fact>
    Public Sub DatosDeTraslado_GrabaLaLineaConSuTotal()
        Iniciar()
        Ejecuta("INSERT INTO bodsalidavubicdetalle (IdBDetalle, IdBCabeza, GrupoUbic, Ubicacion, Total) VALUES (1116, 1116, 'T1', 'D1116', 700)")
        Using d As New Dialogos
            For Each linea In {1116, 0}
                VELTEVIK_AccionActual = If(linea = 0, "Nuevo", "Editar")
                VELTEVIK_LlaveActual = linea
                VELTEVIK_LlaveActual2 = 1116
                VELTEVIK_LlaveActual3 = aTipoBod(1)
                Using f As New FormEVentaDTETrasladoEdit
                    f.Show()
                    f.ButtonGrabar.PerformClick()
                End Using
            Next
            Assert.Empty(d.Vistos)
        End Using
        Assert.Equal(700.0, CDbl(Ejecuta("SELECT Total FROM bodsalidavubicdetalle WHERE IdBDetalle = 1116")))
        Assert.Equal(2, CInt(Ejecuta("SELECT COUNT(*) FROM bodsalidavubicdetalle WHERE IdBCabeza = 1116")))
    End Sub

    ' A sales line (FormDTEVentaDocEEdit) priced 1.000 in the other currency, then 2.000: the price shown is the new one,
    ' the subtotal's, and its price with VAT follows it.
    <Fact>
    Public Sub LineaVenta_OtroPrecioMonedaCambiaElPrecio()
        Iniciar()
        Dim perderFoco = GetType(Control).GetMethod("OnLostFocus", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        Dim impuestos As New DataTable
        impuestos.Columns.Add("Nombre")
        impuestos.Columns.Add("CodigoSII")
        impuestos.Rows.Add("Seleccione Impuesto", "0")
        Using d As New Dialogos
            Using f As New FormDTEVentaDocEEdit With {.wtipodoc = "33", .wcambio = 1}
                f.Show()
                f.ComboImpuesto.DisplayMember = "Nombre"
                f.ComboImpuesto.ValueMember = "CodigoSII"
                f.ComboImpuesto.DataSource = impuestos
                For Each caja In {f.TxtDescDet, f.txtdescvalor, f.TxtPrecioMoneda, f.TxtPrecioImp}
                    caja.Text = "0"
                Next
                f.CBBTipoRetencion.Items.AddRange({"Facturada", "No Facturada"})
                f.ChkRetencion.Checked = False
                f.TxtCantidad.Text = "1"
                f.TxtPrecioMoneda.Text = "1000"
                perderFoco.Invoke(f.TxtPrecioMoneda, {EventArgs.Empty})
                f.TxtPrecioMoneda.Text = "2000"
                perderFoco.Invoke(f.TxtPrecioMoneda, {EventArgs.Empty})
                Assert.Equal({2000.0, 2000.0, CDbl(MontoConIGV("2000", 0, 1, 0))}, {CDbl(f.TxtPrecio.Text), CDbl(f.TxtSubTot.Text), CDbl(f.TxtPrecioImp.Text)})
            End Using
            Assert.Empty(d.Vistos)
        End Using
    End Sub

End Class
