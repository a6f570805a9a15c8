' Stand-in for the received-documents side of the electronic document services (see Programa.vb):
' suppliers' documents are the XML files (an EnvioDTE or a single DTE) put in
' datos\<cliente>_<empresa>\recepciones\entrada\; each DTE in them is one reception, numbered in
' recepciones\indice.txt, with its state (Pendiente, Aceptado, Rechazado, Descartado, acknowledgment,
' approval...) kept in recepciones\estado\<id>.txt as name=value lines.

Imports System.Data
Imports System.IO
Imports System.Text
Imports System.Xml

Module Recepciones

    Private ReadOnly Columnas As String() = {"Id", "cliente", "empresa", "TipoDTE", "TipoDTEglosa", "Folio", "Fchemis", "RutEmisor", "RznSoc",
        "estadocliente", "MntNeto", "MntExe", "IVA", "MntTotal", "GiroEmis", "DirOrigen", "CmnaOrigen", "CiudadOrigen", "archivo", "TasaIVA",
        "Acteco", "CdgSIIsucur", "FECHA_HORA_RECEP_SII", "fechagestion", "usuariogestion", "fechaingreso", "acuse19983", "usuarioacuse",
        "fechaacuse", "fecharechazoSII", "fechaaceptacionSII", "fechaacuseSII", "recepcion", "aprobcomercial", "pdfdte", "flagdescarte",
        "subestado", "dias", "TRACKID"}

    ' The document fields a reception shows, read from Encabezado.
    Private ReadOnly Campos As String() = {"TipoDTE", "Folio", "FchEmis", "RUTEmisor", "RznSoc", "GiroEmis", "DirOrigen", "CmnaOrigen", "CiudadOrigen",
        "Acteco", "CdgSIISucur", "MntNeto", "MntExe", "IVA", "MntTotal", "TasaIVA", "RUTRecep"}

    Public Class Recepcion
        Public Id As Integer
        Public Archivo As String
        Public Posicion As Integer
        Public Dte As XmlElement
        Public Doc As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Public Estado As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    End Class

    Private Function Carpeta(ByVal base As String, ByVal sub_ As String) As String
        Dim d As String = Path.Combine(base, "recepciones", sub_)
        Directory.CreateDirectory(d)
        Return d
    End Function

    ''' <summary>Every reception of this cliente_empresa folder, numbering new ones.</summary>
    Public Function Todas(ByVal base As String) As List(Of Recepcion)
        Dim indice As String = Path.Combine(Carpeta(base, ""), "indice.txt")
        Dim ids As New Dictionary(Of String, Integer)
        If File.Exists(indice) Then
            For Each l As String In File.ReadAllLines(indice)
                Dim c As String() = l.Split(";"c)
                If c.Length = 3 Then ids(c(1) & ";" & c(2)) = CInt(c(0))
            Next
        End If
        Dim lista As New List(Of Recepcion)
        For Each archivo As String In Directory.GetFiles(Carpeta(base, "entrada"), "*.xml").OrderBy(Function(f) f)
            Dim d As New XmlDocument()
            Try
                d.Load(archivo)
            Catch
                Continue For
            End Try
            Dim dtes As XmlNodeList = d.SelectNodes("//*[local-name()='DTE']")
            For i As Integer = 0 To dtes.Count - 1
                Dim clave As String = Path.GetFileName(archivo) & ";" & i
                If Not ids.ContainsKey(clave) Then
                    ids(clave) = ids.Count + 1
                    File.AppendAllText(indice, ids(clave) & ";" & clave & vbCrLf)
                End If
                Dim r As New Recepcion With {.Id = ids(clave), .Archivo = archivo, .Posicion = i, .Dte = CType(dtes(i), XmlElement)}
                For Each campo As String In Campos
                    Dim n As XmlNode = r.Dte.SelectSingleNode(".//*[local-name()='Encabezado']//*[local-name()='" & campo & "']")
                    r.Doc(campo) = If(n Is Nothing, "", n.InnerText.Trim())
                Next
                Dim est As String = Path.Combine(Carpeta(base, "estado"), r.Id & ".txt")
                If File.Exists(est) Then
                    For Each l As String In File.ReadAllLines(est)
                        Dim k As Integer = l.IndexOf("="c)
                        If k > 0 Then r.Estado(l.Substring(0, k)) = l.Substring(k + 1)
                    Next
                End If
                lista.Add(r)
            Next
        Next
        Return lista
    End Function

    Public Sub Guardar(ByVal base As String, ByVal r As Recepcion)
        File.WriteAllLines(Path.Combine(Carpeta(base, "estado"), r.Id & ".txt"), r.Estado.Select(Function(kv) kv.Key & "=" & kv.Value).ToArray())
    End Sub

    Public Function Valor(ByVal r As Recepcion, ByVal nombre As String) As String
        Return If(r.Estado.ContainsKey(nombre), r.Estado(nombre), "")
    End Function

    Public Function EstadoCliente(ByVal r As Recepcion) As String
        Dim e As String = Valor(r, "estadocliente")
        Return If(e = "", "Pendiente", e)
    End Function

    ''' <summary>The reception of a supplier's document by RUT, type and folio; Nothing if none.</summary>
    Public Function Buscar(ByVal base As String, ByVal rut As String, ByVal tipo As String, ByVal folio As String) As Recepcion
        Return Todas(base).FirstOrDefault(Function(r) r.Doc("RUTEmisor").Equals(rut.Trim(), StringComparison.OrdinalIgnoreCase) AndAlso r.Doc("TipoDTE") = tipo.Trim() AndAlso r.Doc("Folio") = folio.Trim())
    End Function

    Public Function PorId(ByVal base As String, ByVal id As String) As Recepcion
        Return Todas(base).FirstOrDefault(Function(r) r.Id.ToString() = id.Trim())
    End Function

    ' The day the file arrived counts as the day the tax office received it.
    Public Function FechaRecepcion(ByVal r As Recepcion) As DateTime
        Return File.GetLastWriteTime(r.Archivo)
    End Function

    Private Function Glosa(ByVal tipo As String) As String
        Select Case tipo
            Case "33" : Return "FACTURA ELECTRONICA"
            Case "34" : Return "FACTURA EXENTA ELECTRONICA"
            Case "46" : Return "FACTURA DE COMPRA ELECTRONICA"
            Case "52" : Return "GUIA DE DESPACHO ELECTRONICA"
            Case "56" : Return "NOTA DE DEBITO ELECTRONICA"
            Case "61" : Return "NOTA DE CREDITO ELECTRONICA"
            Case Else : Return "DOCUMENTO " & tipo
        End Select
    End Function

    ''' <summary>
    ''' A table of the receptions that pass the filters: an empty filter (or a folio of 0, or a year/month of 0)
    ''' lets every reception through; type -1 is any but a guide (52), -2 a guide (the screens' invoices and guides).
    ''' </summary>
    Public Function Tabla(ByVal base As String, ByVal cliente As String, ByVal empresa As String, ByVal estado As String, ByVal tipo As String, ByVal num As String,
                          ByVal rut As String, ByVal razon As String, ByVal subestado As String, ByVal ano As Integer, ByVal mes As Integer) As DataSet
        Dim t As New DataTable("Recepciones")
        For Each c As String In Columnas
            t.Columns.Add(c, If(c = "Id", GetType(Integer), GetType(String)))
        Next
        For Each r As Recepcion In Todas(base)
            If estado <> "" AndAlso estado <> "Todos" AndAlso Not EstadoCliente(r).Equals(estado, StringComparison.OrdinalIgnoreCase) Then Continue For
            If tipo <> "" AndAlso If(Val(tipo) >= 0, r.Doc("TipoDTE") <> tipo.Trim(), (r.Doc("TipoDTE") = "52") <> (Val(tipo) = -2)) Then Continue For
            If num <> "" AndAlso Val(num) <> 0 AndAlso r.Doc("Folio") <> num.Trim() Then Continue For
            If rut <> "" AndAlso Not r.Doc("RUTEmisor").Equals(rut.Trim(), StringComparison.OrdinalIgnoreCase) Then Continue For
            If razon <> "" AndAlso r.Doc("RznSoc").IndexOf(razon.Trim(), StringComparison.OrdinalIgnoreCase) < 0 Then Continue For
            If subestado <> "" AndAlso subestado <> "Todos" AndAlso Not Valor(r, "subestado").Equals(subestado, StringComparison.OrdinalIgnoreCase) Then Continue For
            Dim fecha As DateTime
            DateTime.TryParse(r.Doc("FchEmis"), fecha)
            If ano > 0 AndAlso fecha.Year <> ano Then Continue For
            If mes > 0 AndAlso fecha.Month <> mes Then Continue For
            Dim f As DataRow = t.NewRow()
            For Each c As String In Columnas
                If r.Estado.ContainsKey(c) Then f(c) = r.Estado(c)
            Next
            f("Id") = r.Id
            f("cliente") = cliente
            f("empresa") = empresa
            f("TipoDTE") = r.Doc("TipoDTE")
            f("TipoDTEglosa") = Glosa(r.Doc("TipoDTE"))
            f("Folio") = r.Doc("Folio")
            f("Fchemis") = r.Doc("FchEmis")
            f("RutEmisor") = r.Doc("RUTEmisor")
            For Each c As String In {"RznSoc", "MntNeto", "MntExe", "IVA", "MntTotal", "GiroEmis", "DirOrigen", "CmnaOrigen", "CiudadOrigen", "TasaIVA", "Acteco"}
                f(c) = r.Doc(c)
            Next
            f("CdgSIIsucur") = r.Doc("CdgSIISucur")
            f("estadocliente") = EstadoCliente(r)
            f("archivo") = Path.GetFileName(r.Archivo)
            f("FECHA_HORA_RECEP_SII") = FechaRecepcion(r).ToString("yyyy-MM-dd HH:mm:ss")
            f("fechaingreso") = FechaRecepcion(r).ToString("yyyy-MM-dd HH:mm:ss")
            f("dias") = CInt(Math.Floor((DateTime.Now - FechaRecepcion(r)).TotalDays)).ToString()
            t.Rows.Add(f)
        Next
        Dim ds As New DataSet("NewDataSet")
        ds.Tables.Add(t)
        Return ds
    End Function

    ''' <summary>
    ''' The goods-receipt acknowledgment (Recibo) of a reception, built from the values the
    ''' program sends.
    ''' </summary>
    Public Function Acuse(ByVal p As Dictionary(Of String, String)) As String
        Dim sb As New StringBuilder()
        Using w As XmlWriter = XmlWriter.Create(sb, New XmlWriterSettings With {.Indent = True, .OmitXmlDeclaration = True})
            ' The receipt is written without any XML signature, unlike the tax office's
            ' EnvioRecibos format, in which each Recibo and the SetRecibos carry a signature.
            w.WriteStartElement("EnvioRecibos", "http://www.sii.cl/SiiDte")
            w.WriteAttributeString("version", "1.0")
            w.WriteStartElement("SetRecibos", "http://www.sii.cl/SiiDte")
            w.WriteStartElement("Caratula", "http://www.sii.cl/SiiDte")
            w.WriteElementString("RutResponde", "http://www.sii.cl/SiiDte", p("rutResponde"))
            w.WriteElementString("RutRecibe", "http://www.sii.cl/SiiDte", p("rutRecibe"))
            w.WriteElementString("NmbContacto", "http://www.sii.cl/SiiDte", p("nombreContacto"))
            w.WriteElementString("FonoContacto", "http://www.sii.cl/SiiDte", p("fonoContacto"))
            w.WriteElementString("MailContacto", "http://www.sii.cl/SiiDte", p("mailContacto"))
            w.WriteElementString("TmstFirmaEnv", "http://www.sii.cl/SiiDte", DateTime.Now.ToString("s"))
            w.WriteEndElement()
            w.WriteStartElement("Recibo", "http://www.sii.cl/SiiDte")
            w.WriteStartElement("DocumentoRecibo", "http://www.sii.cl/SiiDte")
            w.WriteElementString("TipoDoc", "http://www.sii.cl/SiiDte", p("tipoDTE"))
            w.WriteElementString("Folio", "http://www.sii.cl/SiiDte", p("folioDTE"))
            w.WriteElementString("FchEmis", "http://www.sii.cl/SiiDte", p("fecEmision"))
            w.WriteElementString("RUTEmisor", "http://www.sii.cl/SiiDte", p("rutEmisor"))
            w.WriteElementString("RUTRecep", "http://www.sii.cl/SiiDte", p("rutRecep"))
            w.WriteElementString("MntTotal", "http://www.sii.cl/SiiDte", p("mntTotal"))
            w.WriteElementString("Recinto", "http://www.sii.cl/SiiDte", p("recinto"))
            w.WriteElementString("RutFirma", "http://www.sii.cl/SiiDte", p("rutRecibe"))
            w.WriteElementString("TmstFirmaRecibo", "http://www.sii.cl/SiiDte", DateTime.Now.ToString("s"))
            w.WriteEndElement()
            w.WriteEndElement()
            w.WriteEndElement()
            w.WriteEndElement()
        End Using
        Return sb.ToString()
    End Function

End Module
