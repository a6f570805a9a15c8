Imports System.Data.SqlClient
Imports System.Xml
Imports Constructor

' Electronic invoice: a sales document saved in FormDTEVentaDocE and stamped with btn_dtetimbrar
' reaches the document service stand-in (which test.sh starts and which keeps what it generates
' under the folder in CARPETA_DTE, one folder per cliente_empresa) with that document's folio and
' data, and the screen stores the service's answer (state and track id).
Public Class DteTests

    <Fact>
    Public Sub Timbrar_EnviaLaFacturaAlServicioYGuardaLaRespuesta()
        Iniciar()
        Dim rut As String = "77" & (DateTime.Now.Ticks \ 10000000) Mod 1000000 & "-5"
        Dim id As Long
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            Using f As New FormDTEVentaDocE
                f.Show()
                ' Choosing the type from the list (the receipt comes first) resets the header as it does for a user.
                f.ComboTipoDoc.SelectedValue = "33"
                f.TxtIdPer.Text = 1
                f.TxtRut.Text = rut
                f.TxtNombre.Text = "Ferreteria Sur"
                f.txtgiro.Text = "Ferreteria"
                f.txtdireccion.Text = "Calle 1"
                f.txtcomuna.Text = "Temuco"
                f.txtciudad.Text = "Temuco"
                f.TxtNeto.Text = 10000
                f.TxtIva.Text = 1900
                f.TxtTotal.Text = 11900
                f.ButtonGrabar.PerformClick()
                id = Val(f.TxtIdDTECabeza.Text)
            End Using
            Assert.NotEqual(0L, id)
            ' The line as FormDTEVentaDocEEditM's save writes it (TORVEREX_FEventadocdetalle_Grabar).
            Using c As New SqlConnection(VELTEVIK_Coneccion)
                c.Open()
                Dim cmd As New SqlCommand("INSERT INTO FE_DocDetalle (IdDTECabeza, VlrCodigo, indexe, NmbItem, QtyItem, unmditem, PrcItem, montoitem) VALUES (@Id, 'CEM01', 0, 'Cemento', 2, 'UN', 5000, 10000)", c)
                cmd.Parameters.AddWithValue("@Id", id)
                cmd.ExecuteNonQuery()
            End Using

            Dim folio As String
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = id
            Using f As New FormDTEVentaDocE
                f.Show()
                f.btn_dtetimbrar.PerformClick()
                folio = f.TxtNroDoc.Text
            End Using
            Assert.Contains("DTE Enviado Correctamente al SII", String.Join(" | ", d.Vistos))

            ' What the service generated: the document of that folio, with its receiver and lines.
            Dim carpeta As String = IO.Path.Combine(Environment.GetEnvironmentVariable("CARPETA_DTE"), "DEMO_EMP1")
            Dim emitido As String = IO.Path.Combine(carpeta, "emitidos", "T33F" & folio & ".xml")
            Assert.True(IO.File.Exists(emitido), "no document " & emitido)
            Dim xml As New XmlDocument
            xml.Load(emitido)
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
            Assert.True(IO.File.Exists(IO.Path.Combine(carpeta, "envios", track & ".txt")), "no send " & track)
            Assert.EndsWith("T33F" & folio & ".xml", IO.File.ReadAllText(IO.Path.Combine(carpeta, "envios", track & ".txt")))
        End Using
    End Sub

    ' A sales credit note (61), saved with its reference to the invoice it cancels (FormDTEVentaDocERefM), is
    ' stamped: the document the service generated is a 61 carrying that reference.
    <Fact>
    Public Sub NotaDeCredito_ConSuReferenciaSeTimbra()
        Iniciar()
        Dim id As Long
        Using d As New Dialogos
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            Using f As New FormDTEVentaDocE
                f.Show()
                f.ComboTipoDoc.SelectedValue = "61"
                Assert.Equal("NCr.Vta.Elect.", f.ComboTipoDoc.Text)
                f.TxtIdPer.Text = 1
                f.TxtRut.Text = "77000000-9"
                f.TxtNombre.Text = "Proveedor Demo"
                f.txtgiro.Text = "Ferreteria"
                f.txtdireccion.Text = "Calle 1"
                f.txtcomuna.Text = "Temuco"
                f.txtciudad.Text = "Temuco"
                f.TxtNeto.Text = 1000
                f.TxtIva.Text = 190
                f.TxtTotal.Text = 1190
                f.ButtonGrabar.PerformClick()
                id = Val(f.TxtIdDTECabeza.Text)
            End Using
            Assert.NotEqual(0L, id)
            Using c As New SqlConnection(VELTEVIK_Coneccion)
                c.Open()
                Dim cmd As New SqlCommand("INSERT INTO FE_DocDetalle (IdDTECabeza, VlrCodigo, indexe, NmbItem, QtyItem, unmditem, PrcItem, montoitem) VALUES (@Id, 'CEM01', 0, 'Cemento', 1, 'UN', 1000, 1000)", c)
                cmd.Parameters.AddWithValue("@Id", id)
                cmd.ExecuteNonQuery()
            End Using
            d.AlVer = Sub(w)
                          Dim r = TryCast(w, FormDTEVentaDocERefM)
                          If r Is Nothing Then Return
                          r.ComboTpoDocRef.SelectedValue = "33"
                          r.TxtFolioRef.Text = "4801"
                          r.TxtRazonRef.Text = "Anula factura 4801"
                          r.ButtonGrabar.PerformClick()
                      End Sub
            Dim folio As String
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = id
            Using f As New FormDTEVentaDocE
                f.Show()
                f.ButtonEditar.PerformClick()
                f.TabControl1.SelectedTab = f.NotaCredito
                f.btnnuevoref.PerformClick()
            End Using
            d.AlVer = Nothing
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = id
            Using f As New FormDTEVentaDocE
                f.Show()
                f.btn_dtetimbrar.PerformClick()
                folio = f.TxtNroDoc.Text
            End Using
            Assert.Contains("DTE Enviado Correctamente al SII", String.Join(" | ", d.Vistos))
            Dim emitido As String = IO.Path.Combine(Environment.GetEnvironmentVariable("CARPETA_DTE"), "DEMO_EMP1", "emitidos", "T61F" & folio & ".xml")
            Assert.True(IO.File.Exists(emitido), "no document " & emitido)
            Dim xml As New XmlDocument
            xml.Load(emitido)
            Dim referencia As XmlElement = xml.DocumentElement("Documento")("Referencia")
            Assert.Equal({"33", "4801", "1"}, {referencia("TpoDocRef").InnerText, referencia("FolioRef").InnerText, referencia("CodRef").InnerText})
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

End Class
