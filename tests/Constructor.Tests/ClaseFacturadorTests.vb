' Saves one invoice's header, line and reference rows through a direct SqlConnection, then checks
' the XML that ClaseFacturador.contruirdte builds from them. It also checks that a refused discard
' of a received document surfaces as an exception. The first test sets the three VELTEVIK globals
' before anything else, and its own connection uses that connection string. Every insert goes
' through Ejecutar, which binds the header id and a fixed date, so the asserted issue date never
' depends on the clock.
Imports System.Data.SqlClient
Imports System.Xml
Imports Constructor

' ClaseFacturador.contruirdte: the XML of one invoice whose header, line and reference are saved
' in the database stand-in first.
Public Class ClaseFacturadorTests

    <Fact>
    Public Sub Contruirdte_Factura_LlevaFolioRutsYTotalesDelDocumento()
        ' SQL_PUERTO only where the stand-in listens on another port than 1433.
        Dim puerto As String = If(Environment.GetEnvironmentVariable("SQL_PUERTO"), "1433")
        VELTEVIK_Coneccion = "Data Source=127.0.0.1," & puerto & "; Initial Catalog=DEMO_BD; Persist Security Info=True; User ID=demo; Password=demo"
        VELTEVIK_Cliente = "DEMO"
        VELTEVIK_Empresa = "EMP1"
        ' A header id that no earlier run against the same stand-in has used.
        Dim id As Long = 900000 + (DateTime.Now.Ticks \ 10000000) Mod 90000
        Dim rutEmisor As String

        Using c As New SqlConnection(VELTEVIK_Coneccion)
            c.Open()
            Dim leer As New SqlCommand("SELECT rut FROM mempresasDTE WHERE cliente = @Cliente AND empresa = @Empresa", c)
            leer.Parameters.AddWithValue("@Cliente", "DEMO")
            leer.Parameters.AddWithValue("@Empresa", "EMP1")
            Dim rut As Object = leer.ExecuteScalar()
            ' The emitter row is inserted only when none exists for this client and company;
            ' otherwise the saved RUT is kept, so rutEmisor matches whichever row the builder
            ' reads.
            If rut Is Nothing OrElse IsDBNull(rut) Then
                Ejecutar(c, id, "INSERT INTO mempresasDTE (cliente, empresa, rut, RazonSocial, Giro, CodigoActiv, Direccion, comuna, ciudad, Email, Fonos) VALUES ('DEMO', 'EMP1', '76543210-3', 'Constructora Demo', 'Construccion', '410010', 'Av. Demo 100', 'Santiago', 'Santiago', 'dte@demo.cl', '225550100')")
                rut = "76543210-3"
            End If
            ' Upper-cased because the XML carries RUTs in upper case, as the receiver's lowercase
            ' check letter coming back uppercase shows.
            rutEmisor = CStr(rut).ToUpper()
            ' IVA 1900 is 19 percent of the net 10000, and 11900 is their sum; no exempt amount is
            ' saved, so no MntExe element is expected.
            Ejecutar(c, id, "INSERT INTO FEVentadoccabeza (Cliente, Empresa, IdDTECabeza, TipoDTE, Folio, FchEmis, FchVenc, RutRecep, RznSocRecep, GiroRecep, DirRecep, CmnaRecep, CiudadRecep, MntNeto, Iva, MntTotal) VALUES ('DEMO', 'EMP1', @Id, 33, 123, @Fecha, @Fecha, '77888999-k', 'Ferreteria Sur', 'Ferreteria', 'Calle 1', 'Temuco', 'Temuco', 10000, 1900, 11900)")
            Ejecutar(c, id, "INSERT INTO FEVentadocdetalle (IdDTECabeza, VlrCodigo, NmbItem, QtyItem, unmditem, PrcItem, montoitem) VALUES (@Id, 'CEM01', 'Cemento', 2, 'UN', 5000, 10000)")
            Ejecutar(c, id, "INSERT INTO FEventadocref (IdDTECabeza, TpoDocRef, folioref, fchref, razonref) VALUES (@Id, '801', '4500', @Fecha, 'Orden de compra')")
        End Using

        Dim xml As New XmlDocument
        ' The folio is passed as text and must equal the saved Folio, 123, alongside the header
        ' id.
        xml.LoadXml(ClaseFacturador.contruirdte("123", id))

        Assert.Equal("DTE", xml.DocumentElement.Name)
        Assert.Equal("1.0", xml.DocumentElement.GetAttribute("version"))
        Dim documento As XmlElement = xml.DocumentElement("Documento")
        ' Type 33 padded to three digits and folio 123 padded to nine give this ID.
        Assert.Equal("T033F000000123", documento.GetAttribute("ID"))
        Dim encabezado As XmlElement = documento("Encabezado")
        Assert.Equal("33", encabezado("IdDoc")("TipoDTE").InnerText)
        Assert.Equal("123", encabezado("IdDoc")("Folio").InnerText)
        Assert.Equal("2026-03-02", encabezado("IdDoc")("FchEmis").InnerText)
        Assert.Equal(rutEmisor, encabezado("Emisor")("RUTEmisor").InnerText)
        ' The receiver's RUT and name are saved in lower or mixed case and expected in upper case,
        ' while the item name keeps its case.
        Assert.Equal("77888999-K", encabezado("Receptor")("RUTRecep").InnerText)
        Assert.Equal("FERRETERIA SUR", encabezado("Receptor")("RznSocRecep").InnerText)
        Dim totales As XmlElement = encabezado("Totales")
        Assert.Equal("10000", totales("MntNeto").InnerText)
        Assert.Equal("19", totales("TasaIVA").InnerText)
        Assert.Equal("1900", totales("IVA").InnerText)
        Assert.Equal("11900", totales("MntTotal").InnerText)
        Assert.Null(totales("MntExe"))
        Dim detalle As XmlElement = documento("Detalle")
        Assert.Equal("1", detalle("NroLinDet").InnerText)
        Assert.Equal("CEM01", detalle("CdgItem")("VlrCodigo").InnerText)
        Assert.Equal("Cemento", detalle("NmbItem").InnerText)
        Assert.Equal("2", detalle("QtyItem").InnerText)
        Assert.Equal("5000", detalle("PrcItem").InnerText)
        Assert.Equal("10000", detalle("MontoItem").InnerText)
        Assert.Equal("4500", documento("Referencia")("FolioRef").InnerText)
    End Sub

    Private Shared Sub Ejecutar(ByVal c As SqlConnection, ByVal id As Long, ByVal sql As String)
        Dim cmd As New SqlCommand(sql, c)
        cmd.Parameters.AddWithValue("@Id", id)
        cmd.Parameters.AddWithValue("@Fecha", New DateTime(2026, 3, 2))
        cmd.ExecuteNonQuery()
    End Sub

    ' A discard the document service refuses (a reception id it does not hold) reaches the caller
    ' as an error, not as a discard done.
    <Fact>
    Public Sub DescartarRecibido_RechazadoPorElServicioEsUnError()
        Iniciar()
        ' ThrowsAny passes for any exception type, so only the message check below ties the
        ' failure to the refusal.
        Dim ex As Exception = Assert.ThrowsAny(Of Exception)(Sub() ClaseFacturador.Descartar_DTERECIBIDO("987654321"))
        Assert.Contains("No existe la recepcion 987654321", ex.Message)
    End Sub

End Class
