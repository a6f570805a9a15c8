' Stand-in for the SOAP services (see Programa.vb): the electronic document services (wsDTE and
' its configuration service wsDTECFG: documents, books, received documents, settings) and the
' updater's TraerArchivos, one operation for each the programs call. Each reads its parameters
' from the request body and Cliente and Empresa from the SOAP AuthHeader, and keeps what it
' receives under datos\<cliente>_<empresa>\. An operation the programs do not call gets a SOAP
' fault naming it.

Imports System.Data
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Xml

Module Soap

    Private Const NsSoap As String = "http://schemas.xmlsoap.org/soap/envelope/"
    Private Const NsTempuri As String = "http://tempuri.org/"
    Private ReadOnly SinBom As New UTF8Encoding(False)

    Private Class Peticion
        Public Operacion As String
        Public Cuerpo As XmlElement
        Public Cliente As String
        Public Empresa As String

        Public Function Param(ByVal nombre As String) As String
            For Each n As XmlNode In Cuerpo.ChildNodes
                If n.NodeType = XmlNodeType.Element AndAlso n.LocalName = nombre Then Return n.InnerText
            Next
            Return ""
        End Function

        ' The folder of this cliente and empresa, with the given subfolder.
        Public Function Carpeta(ByVal sub_ As String) As String
            Dim nombre As String = (Cliente & "_" & Empresa)
            For Each c As Char In Path.GetInvalidFileNameChars()
                nombre = nombre.Replace(c, "_"c)
            Next
            Dim d As String = Path.Combine(CarpetaDatos, nombre, sub_)
            Directory.CreateDirectory(d)
            Return d
        End Function
    End Class

    Public Sub Atender(ByVal ctx As HttpListenerContext, ByVal cuerpo As String)
        Dim doc As New XmlDocument()
        Try
            doc.LoadXml(cuerpo)
        Catch ex As Exception
            Falla(ctx, "Solicitud SOAP mal formada: " & ex.Message)
            Return
        End Try
        Dim ns As New XmlNamespaceManager(doc.NameTable)
        ns.AddNamespace("s", NsSoap)
        Dim op As XmlElement = TryCast(doc.SelectSingleNode("/s:Envelope/s:Body/*", ns), XmlElement)
        If op Is Nothing Then
            Falla(ctx, "Falta el cuerpo SOAP")
            Return
        End If
        Dim p As New Peticion With {.Operacion = op.LocalName, .Cuerpo = op, .Cliente = "", .Empresa = ""}
        Dim auth As XmlElement = TryCast(doc.SelectSingleNode("/s:Envelope/s:Header/*[local-name()='AuthHeader']", ns), XmlElement)
        If auth IsNot Nothing Then
            For Each n As XmlNode In auth.ChildNodes
                If n.LocalName = "Cliente" Then p.Cliente = n.InnerText
                If n.LocalName = "Empresa" Then p.Empresa = n.InnerText
            Next
        End If
        Console.WriteLine("  SOAP " & p.Operacion & " cliente=" & p.Cliente & " empresa=" & p.Empresa)

        If p.Operacion = "TraerArchivos" Then
            TraerArchivos(ctx, p)
            Return
        End If
        If auth Is Nothing OrElse p.Cliente = "" Then
            Falla(ctx, "Falta AuthHeader con Cliente")
            Return
        End If
        Select Case p.Operacion
            Case "ValidarDTE" : ValidarDTE(ctx, p)
            Case "generaDTE" : GeneraDTE(ctx, p)
            Case "vistoBuenoDTE" : VistoBuenoDTE(ctx, p)
            Case "enviaDTE" : EnviaDTE(ctx, p)
            Case "estadoEnvio" : EstadoEnvio(ctx, p)
            Case "getDocumentoXML" : GetDocumentoXML(ctx, p)
            Case "GeneraPDFV2" : GeneraPDF(ctx, p, p.Param("xml"), p.Param("tipoDTE"), p.Param("folioDTE"))
            Case "GeneraPDFGenerico" : GeneraPDF(ctx, p, p.Param("xml"), "", "")
            Case "generaLibroCompraTotal" : GeneraLibro(ctx, p, "C")
            Case "generaLibroVentaManualTotal" : GeneraLibro(ctx, p, "V")
            Case "enviaLibro" : EnviaLibro(ctx, p)
            Case "BuscarDTECab" : BuscarDTECab(ctx, p)
            Case "RecuperarHistorialDTE" : RecuperarHistorialDTE(ctx, p)
            Case "GetConfig" : GetConfig(ctx, p, False)
            Case "GetConfigCert" : GetConfig(ctx, p, True)
            Case "RegDatosIntercambio" : RegDatosIntercambio(ctx, p)
            Case "UploadCert" : UploadCert(ctx, p)
            Case "ActualizaCAF" : ActualizaCAF(ctx, p)
            Case "BuscarEmisor" : BuscarEmisor(ctx, p)
            Case "RecuperarRecepciones"
                DataSetResultado(ctx, p, Recepciones.Tabla(p.Carpeta(""), p.Cliente, p.Empresa, p.Param("estado"), "", "", "", "", "", 0, 0))
            Case "BuscarRecepcionesEstado"
                DataSetResultado(ctx, p, Recepciones.Tabla(p.Carpeta(""), p.Cliente, p.Empresa, p.Param("estado"), p.Param("tipo"), p.Param("num"), p.Param("rut"), p.Param("razon"), p.Param("subestado"), 0, 0))
            Case "BuscarRecepcionesEstadoPeriodo"
                DataSetResultado(ctx, p, Recepciones.Tabla(p.Carpeta(""), p.Cliente, p.Empresa, p.Param("estado"), p.Param("tipo"), p.Param("num"), p.Param("rut"), p.Param("razon"), p.Param("subestado"), CInt(Val(p.Param("ano"))), CInt(Val(p.Param("mes")))))
            Case "RecuperarXMLRecepcion" : RecuperarXMLRecepcion(ctx, p)
            Case "RecuperarXMLAcuseMercaderia" : RecuperarXMLAcuse(ctx, p)
            Case "generaRepcionMercaderias" : GeneraRecepcionMercaderias(ctx, p)
            Case "EnviaRecepcionMercaderias" : EnviaRecepcionMercaderias(ctx, p)
            Case "generaRespuestaAprobComercial" : AprobComercial(ctx, p)
            Case "DescartarRecepcion" : DescartarRecepcion(ctx, p)
            Case "ActualizaSubEstadoDeRecepcion" : ActualizaSubEstado(ctx, p)
            Case "REGISTROACEPTACIONRECLAMODTE" : AceptacionReclamo(ctx, p)
            Case "OBTENERFECHARECEPCIONENSII" : FechasRecepcion(ctx, p)
            Case "OBTENERHISTORIALDTESII" : HistorialRecepcion(ctx, p)
            Case "ObtenerPDFRecibido" : ObtenerPDFRecibido(ctx, p)
            Case "GENERAARCHIVOCESIONV2" : GeneraCesion(ctx, p, False)
            Case "GENERAARCHIVORECESIONV2" : GeneraCesion(ctx, p, True)
            Case "BuscarConciliacionSII" : Conciliacion(ctx, p)
            Case Else
                Falla(ctx, "Operacion no atendida por el stand-in: " & p.Operacion)
        End Select
    End Sub

#Region "Documentos"

    ' Reads TipoDTE and Folio of a DTE document: Nothing when it reads, else what is wrong.
    Private Function LeerDTE(ByVal xml As String, ByRef tipo As String, ByRef folio As String) As String
        Dim d As New XmlDocument()
        Try
            d.LoadXml(xml)
        Catch ex As Exception
            Return "XML mal formado: " & ex.Message
        End Try
        If d.DocumentElement.LocalName <> "DTE" Then Return "El elemento raiz no es DTE sino " & d.DocumentElement.LocalName
        Dim t As XmlNode = d.SelectSingleNode("/*/*/*[local-name()='Encabezado']/*[local-name()='IdDoc']/*[local-name()='TipoDTE']")
        Dim f As XmlNode = d.SelectSingleNode("/*/*/*[local-name()='Encabezado']/*[local-name()='IdDoc']/*[local-name()='Folio']")
        If t Is Nothing OrElse t.InnerText.Trim() = "" Then Return "Falta Encabezado/IdDoc/TipoDTE"
        If f Is Nothing OrElse f.InnerText.Trim() = "" Then Return "Falta Encabezado/IdDoc/Folio"
        tipo = t.InnerText.Trim()
        folio = f.InnerText.Trim()
        Return Nothing
    End Function

    Private Sub Registrar(ByVal p As Peticion, ByVal texto As String)
        Dim archivo As String = Path.Combine(p.Carpeta("recibidos"), DateTime.Now.ToString("yyyyMMdd_HHmmss_fff") & "_" & p.Operacion & ".xml")
        File.WriteAllText(archivo, texto, SinBom)
        Console.WriteLine("  guardado " & archivo)
    End Sub

    Private Function ArchivoEmitido(ByVal p As Peticion, ByVal tipo As String, ByVal folio As String) As String
        Return Path.Combine(p.Carpeta("emitidos"), "T" & tipo.Trim() & "F" & folio.Trim() & ".xml")
    End Function

    ''' <summary>ValidarDTE(XML): checks the document and answers it back in Observacion.</summary>
    Private Sub ValidarDTE(ByVal ctx As HttpListenerContext, ByVal p As Peticion)
        Dim xml As String = p.Param("XML")
        Registrar(p, xml)
        Dim tipo As String = "", folio As String = ""
        Dim err As String = LeerDTE(xml, tipo, folio)
        If err IsNot Nothing Then
            Resultado(ctx, p, "01", err, "")
        Else
            Resultado(ctx, p, "00", "Documento T" & tipo & "F" & folio & " valido", xml)
        End If
    End Sub

    ''' <summary>generaDTE(XML): keeps the document as emitidos\T&lt;tipo&gt;F&lt;folio&gt;.xml.</summary>
    Private Sub GeneraDTE(ByVal ctx As HttpListenerContext, ByVal p As Peticion)
        Dim xml As String = p.Param("XML")
        Registrar(p, xml)
        Dim tipo As String = "", folio As String = ""
        Dim err As String = LeerDTE(xml, tipo, folio)
        If err IsNot Nothing Then
            Resultado(ctx, p, "01", err, "")
            Return
        End If
        File.WriteAllText(ArchivoEmitido(p, tipo, folio), xml, SinBom)
        Anotar(p, tipo, folio, "generaDTE", "Documento generado")
        Resultado(ctx, p, "00", "Documento generado", Directory.GetFiles(p.Carpeta("emitidos")).Length.ToString())
    End Sub

    ''' <summary>vistoBuenoDTE(tipoDTE, numeroDTE): approves a generated document.</summary>
    Private Sub VistoBuenoDTE(ByVal ctx As HttpListenerContext, ByVal p As Peticion)
        Dim archivo As String = ArchivoEmitido(p, p.Param("tipoDTE"), p.Param("numeroDTE"))
        If Not File.Exists(archivo) Then
            Resultado(ctx, p, "01", "No existe documento generado tipo " & p.Param("tipoDTE") & " folio " & p.Param("numeroDTE"), "")
            Return
        End If
        File.WriteAllText(Path.ChangeExtension(archivo, ".vb.txt"), DateTime.Now.ToString("s"))
        Anotar(p, p.Param("tipoDTE"), p.Param("numeroDTE"), "vistoBuenoDTE", "Visto bueno")
        Resultado(ctx, p, "00", "Visto bueno", DateTime.Now.ToString("s"))
    End Sub

    ' A new track id: one more than the envios kept.
    Private Function NuevoEnvio(ByVal p As Peticion, ByVal contenido As String) As String
        Dim carpeta As String = p.Carpeta("envios")
        Dim track As String = (Directory.GetFiles(carpeta).Length + 1).ToString()
        File.WriteAllText(Path.Combine(carpeta, track & ".txt"), contenido)
        Return track
    End Function

    ''' <summary>enviaDTE(tipoDTE, folioDTE): sends a generated document; Observacion is the track id.</summary>
    Private Sub EnviaDTE(ByVal ctx As HttpListenerContext, ByVal p As Peticion)
        Dim archivo As String = ArchivoEmitido(p, p.Param("tipoDTE"), p.Param("folioDTE"))
        If Not File.Exists(archivo) Then
            Resultado(ctx, p, "1", "No existe documento generado tipo " & p.Param("tipoDTE") & " folio " & p.Param("folioDTE"), "")
            Return
        End If
        Dim track As String = NuevoEnvio(p, archivo)
        Anotar(p, p.Param("tipoDTE"), p.Param("folioDTE"), "enviaDTE", "TrackID " & track)
        Resultado(ctx, p, "0", "Enviado", track)
    End Sub

    ''' <summary>
    ''' estadoEnvio(TRACKID, flaggestion): the state of a send: OK when what was sent is still
    ''' there and reads as XML, RCT otherwise; for a book (flaggestion 0) LOK or LRH in the tax
    ''' office's answer XML.
    ''' </summary>
    Private Sub EstadoEnvio(ByVal ctx As HttpListenerContext, ByVal p As Peticion)
        Dim envio As String = Path.Combine(p.Carpeta("envios"), p.Param("TRACKID").Trim() & ".txt")
        If p.Param("TRACKID").Trim() = "" OrElse Not File.Exists(envio) Then
            Resultado(ctx, p, "1", "No existe el envio " & p.Param("TRACKID"), "")
            Return
        End If
        Dim estado As String = EstadoDe(File.ReadAllText(envio).Trim())
        Anotar(p, "ENVIO", p.Param("TRACKID"), "estadoEnvio", estado)
        If p.Param("flaggestion").Trim() = "0" Then
            ' A book's state comes as the tax office's answer: RESPUESTA/RESP_HDR/ESTADO, LOK or LRH.
            Dim sb As New StringBuilder()
            Using w As XmlWriter = XmlWriter.Create(sb, New XmlWriterSettings With {.OmitXmlDeclaration = True})
                w.WriteStartElement("SII", "RESPUESTA", "http://www.sii.cl/XMLSchema")
                w.WriteStartElement("SII", "RESP_HDR", "http://www.sii.cl/XMLSchema")
                w.WriteElementString("TRACKID", p.Param("TRACKID").Trim())
                w.WriteElementString("ESTADO", If(estado = "OK", "LOK", "LRH"))
                w.WriteElementString("GLOSA", If(estado = "OK", "Libro aceptado", "El libro enviado no se puede leer"))
                w.WriteEndElement()
                w.WriteEndElement()
            End Using
            estado = sb.ToString()
        End If
        Resultado(ctx, p, "0", "Estado del envio " & p.Param("TRACKID"), estado)
    End Sub

    Private Function EstadoDe(ByVal archivo As String) As String
        If File.Exists(archivo) Then
            Dim d As New XmlDocument()
            Try
                d.Load(archivo)
                Return "OK"
            Catch
            End Try
        End If
        Return "RCT"
    End Function

    ''' <summary>getDocumentoXML(tipoDTE, folioDTE, modo): the generated document, Base64.</summary>
    Private Sub GetDocumentoXML(ByVal ctx As HttpListenerContext, ByVal p As Peticion)
        Dim archivo As String = ArchivoEmitido(p, p.Param("tipoDTE"), p.Param("folioDTE"))
        If Not File.Exists(archivo) Then
            Resultado(ctx, p, "01", "No existe documento generado tipo " & p.Param("tipoDTE") & " folio " & p.Param("folioDTE"), "")
            Return
        End If
        Resultado(ctx, p, "00", "", Convert.ToBase64String(File.ReadAllBytes(archivo)))
    End Sub

    ''' <summary>
    ''' GeneraPDFV2 / GeneraPDFGenerico: a PDF (Base64 in Observacion) listing the fields of the
    ''' document given as xml, or else of the generated document tipo/folio.
    ''' </summary>
    Private Sub GeneraPDF(ByVal ctx As HttpListenerContext, ByVal p As Peticion, ByVal xml As String, ByVal tipo As String, ByVal folio As String)
        If xml.Trim() = "" Then
            Dim archivo As String = ArchivoEmitido(p, tipo, folio)
            If Not File.Exists(archivo) Then
                Resultado(ctx, p, "01", "No existe documento generado tipo " & tipo & " folio " & folio, "")
                Return
            End If
            xml = File.ReadAllText(archivo)
        End If
        Dim d As New XmlDocument()
        Try
            d.LoadXml(xml)
        Catch ex As Exception
            Resultado(ctx, p, "01", "XML mal formado: " & ex.Message, "")
            Return
        End Try
        Resultado(ctx, p, "00", "", Convert.ToBase64String(Pdf(Lineas(d.DocumentElement))))
    End Sub

    ' One "Parent/Element: value" line per element without children.
    Private Function Lineas(ByVal raiz As XmlElement) As List(Of String)
        Dim lista As New List(Of String)
        For Each n As XmlNode In raiz.SelectNodes(".//*[not(*)]")
            lista.Add(n.ParentNode.LocalName & "/" & n.LocalName & ": " & n.InnerText)
        Next
        Return lista
    End Function

    ' A one-page PDF with the given lines of text (Helvetica 9).
    Private Function Pdf(ByVal lineas As List(Of String)) As Byte()
        Dim texto As New StringBuilder("BT /F1 9 Tf 11 TL 40 800 Td")
        For Each l As String In lineas.Take(68)
            texto.Append(" (" & l.Replace("\", "\\").Replace("(", "\(").Replace(")", "\)") & ") Tj T*")
        Next
        texto.Append(" ET")
        Dim latin As Encoding = Encoding.GetEncoding(1252)
        Dim contenido As Byte() = latin.GetBytes(texto.ToString())
        Dim objetos As String() = {
            "<< /Type /Catalog /Pages 2 0 R >>",
            "<< /Type /Pages /Kids [3 0 R] /Count 1 >>",
            "<< /Type /Page /Parent 2 0 R /MediaBox [0 0 595 842] /Contents 4 0 R /Resources << /Font << /F1 5 0 R >> >> >>",
            Nothing,
            "<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica /Encoding /WinAnsiEncoding >>"}
        Using ms As New MemoryStream()
            Dim escribir = Sub(s As String)
                               Dim b As Byte() = latin.GetBytes(s)
                               ms.Write(b, 0, b.Length)
                           End Sub
            Dim posiciones As New List(Of Long)
            escribir("%PDF-1.4" & vbLf)
            For i As Integer = 0 To objetos.Length - 1
                posiciones.Add(ms.Position)
                If objetos(i) Is Nothing Then
                    escribir((i + 1) & " 0 obj" & vbLf & "<< /Length " & contenido.Length & " >>" & vbLf & "stream" & vbLf)
                    ms.Write(contenido, 0, contenido.Length)
                    escribir(vbLf & "endstream" & vbLf & "endobj" & vbLf)
                Else
                    escribir((i + 1) & " 0 obj" & vbLf & objetos(i) & vbLf & "endobj" & vbLf)
                End If
            Next
            Dim xref As Long = ms.Position
            escribir("xref" & vbLf & "0 " & (objetos.Length + 1) & vbLf & "0000000000 65535 f " & vbLf)
            For Each pos As Long In posiciones
                escribir(pos.ToString("0000000000") & " 00000 n " & vbLf)
            Next
            escribir("trailer" & vbLf & "<< /Size " & (objetos.Length + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF" & vbLf)
            Return ms.ToArray()
        End Using
    End Function

#End Region

#Region "Libros"

    ''' <summary>
    ''' generaLibroCompraTotal / generaLibroVentaManualTotal(periodo, tipoLibro, xml): keeps the
    ''' book; Observacion is its number.
    ''' </summary>
    Private Sub GeneraLibro(ByVal ctx As HttpListenerContext, ByVal p As Peticion, ByVal libro As String)
        Dim xml As String = p.Param("xml")
        Registrar(p, xml)
        Dim d As New XmlDocument()
        Try
            d.LoadXml(xml)
        Catch ex As Exception
            Resultado(ctx, p, "1", "XML mal formado: " & ex.Message, "")
            Return
        End Try
        Dim carpeta As String = p.Carpeta("libros")
        Dim id As String = (Directory.GetFiles(carpeta).Length + 1).ToString()
        File.WriteAllText(Path.Combine(carpeta, id & "_" & libro & "_" & p.Param("periodo") & "_" & p.Param("tipoLibro") & ".xml"), xml, SinBom)
        Anotar(p, libro, p.Param("periodo"), "generaLibro", "Libro " & id & " tipo " & p.Param("tipoLibro"))
        Resultado(ctx, p, "0", "Libro generado", id)
    End Sub

    ''' <summary>enviaLibro(libro, periodo, tipoLibro, id): sends a kept book; Observacion is the tax office's receipt,
    ''' RECEPCIONDTE with its TRACKID, which Libros DTE's Enviar SII reads.</summary>
    Private Sub EnviaLibro(ByVal ctx As HttpListenerContext, ByVal p As Peticion)
        Dim id As String = p.Param("id").Trim()
        Dim archivo As String = Directory.GetFiles(p.Carpeta("libros"), id & "_*.xml").FirstOrDefault()
        If id = "" OrElse archivo Is Nothing Then
            Resultado(ctx, p, "1", "No existe el libro " & id, "No existe el libro " & id)
            Return
        End If
        Dim track As String = NuevoEnvio(p, archivo)
        Anotar(p, p.Param("libro"), p.Param("periodo"), "enviaLibro", "TrackID " & track)
        Resultado(ctx, p, "0", "Enviado", "<RECEPCIONDTE><TRACKID>" & track & "</TRACKID></RECEPCIONDTE>")
    End Sub

#End Region

    ''' <summary>
    ''' TraerArchivos(version): the names of the files in CarpetaArchivos\&lt;version&gt;\, one a line.
    ''' </summary>
    Private Sub TraerArchivos(ByVal ctx As HttpListenerContext, ByVal p As Peticion)
        Dim version As String = p.Param("version").Trim()
        For Each c As Char In Path.GetInvalidFileNameChars()
            version = version.Replace(c, "_"c)
        Next
        Dim carpeta As String = Path.Combine(CarpetaArchivos, version)
        Dim nombres As String = ""
        If version <> "" AndAlso Directory.Exists(carpeta) Then
            nombres = String.Join(vbCrLf, Directory.GetFiles(carpeta).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f))
        End If
        Envolver(ctx, Sub(w)
                          w.WriteStartElement("TraerArchivosResponse", NsTempuri)
                          w.WriteElementString("TraerArchivosResult", NsTempuri, nombres)
                          w.WriteEndElement()
                      End Sub)
    End Sub

#Region "Historial"

    ' One line per event of the emitted documents and books: fecha;tipo;folio;evento;detalle.
    Private Sub Anotar(ByVal p As Peticion, ByVal tipo As String, ByVal folio As String, ByVal evento As String, ByVal detalle As String)
        File.AppendAllText(Path.Combine(p.Carpeta(""), "historial.txt"), String.Join(";", {DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss"), tipo.Trim(), folio.Trim(), evento, detalle.Replace(";", ",").Replace(vbCr, " ").Replace(vbLf, " ")}) & vbCrLf, SinBom)
    End Sub

    ''' <summary>RecuperarHistorialDTE(tipoHistorial, tipoDoc, folio): the events kept for that document or book.</summary>
    Private Sub RecuperarHistorialDTE(ByVal ctx As HttpListenerContext, ByVal p As Peticion)
        Dim t As New DataTable("Historial")
        For Each c As String In {"Fecha", "Tipo", "Folio", "Evento", "Detalle"}
            t.Columns.Add(c)
        Next
        Dim archivo As String = Path.Combine(p.Carpeta(""), "historial.txt")
        If File.Exists(archivo) Then
            For Each l As String In File.ReadAllLines(archivo)
                Dim c As String() = l.Split(";"c)
                If c.Length = 5 AndAlso c(1) = p.Param("tipoDoc").Trim() AndAlso c(2) = p.Param("folio").Trim() Then t.Rows.Add(c)
            Next
        End If
        Dim ds As New DataSet("NewDataSet")
        ds.Tables.Add(t)
        DataSetResultado(ctx, p, ds)
    End Sub

    ''' <summary>BuscarDTECab(tipo, folio): the state (Estado) and trackid of the last send of an emitted document.</summary>
    Private Sub BuscarDTECab(ByVal ctx As HttpListenerContext, ByVal p As Peticion)
        Dim t As New DataTable("DTECab")
        For Each c As String In {"Tipo", "Folio", "Estado", "trackid"}
            t.Columns.Add(c)
        Next
        Dim archivo As String = ArchivoEmitido(p, p.Param("tipo"), p.Param("folio"))
        If File.Exists(archivo) Then
            Dim estado As String = "", track As String = ""
            For Each envio As String In Directory.GetFiles(p.Carpeta("envios"), "*.txt").OrderBy(Function(f) CInt(Val(Path.GetFileNameWithoutExtension(f))))
                If File.ReadAllText(envio).Trim() = archivo Then
                    track = Path.GetFileNameWithoutExtension(envio)
                    estado = EstadoDe(archivo)
                End If
            Next
            t.Rows.Add(p.Param("tipo"), p.Param("folio"), estado, track)
        End If
        Dim ds As New DataSet("NewDataSet")
        ds.Tables.Add(t)
        DataSetResultado(ctx, p, ds)
    End Sub

#End Region

#Region "Configuracion"

    ' The settings of this cliente_empresa: config.txt, name=value lines.
    Private Function LeerConfig(ByVal p As Peticion) As Dictionary(Of String, String)
        Dim d As New Dictionary(Of String, String)
        Dim archivo As String = Path.Combine(p.Carpeta(""), "config.txt")
        If File.Exists(archivo) Then
            For Each l As String In File.ReadAllLines(archivo)
                Dim k As Integer = l.IndexOf("="c)
                If k > 0 Then d(l.Substring(0, k)) = l.Substring(k + 1)
            Next
        End If
        Return d
    End Function

    Private Sub GuardarConfig(ByVal p As Peticion, ByVal d As Dictionary(Of String, String))
        File.WriteAllLines(Path.Combine(p.Carpeta(""), "config.txt"), d.Select(Function(kv) kv.Key & "=" & kv.Value).ToArray())
    End Sub

    ''' <summary>
    ''' GetConfig / GetConfigCert: the settings (or the certificate's dates) as
    ''' configuracion/key/name + value in Observacion.
    ''' </summary>
    Private Sub GetConfig(ByVal ctx As HttpListenerContext, ByVal p As Peticion, ByVal certificado As Boolean)
        Dim d As Dictionary(Of String, String) = LeerConfig(p)
        ' The settings the service keeps (RegDatosIntercambio, UploadCert) are answered blank while unset.
        For Each k As String In {"ESTADODTE_USER", "ESTADODTE_HOST", "ESTADODTE_PORT", "ESTADODTE_HOST_POP", "ESTADODTE_PORT_POP", "ESTADODTE_TLS/SSL", "ESTADODTE_PASSWORD", "RUTA_CERTIFICADO", "CLAVE_CERTIFICADO"}
            If Not certificado AndAlso Not d.ContainsKey(k) Then d(k) = ""
        Next
        If certificado AndAlso Not d.ContainsKey("Emision") Then
            Resultado(ctx, p, "01", "No hay certificado cargado", "")
            Return
        End If
        Dim claves As String() = If(certificado, {"Emision", "Vencimiento"}, d.Keys.Where(Function(k) k <> "Emision" AndAlso k <> "Vencimiento").ToArray())
        Dim sb As New StringBuilder()
        Using w As XmlWriter = XmlWriter.Create(sb, New XmlWriterSettings With {.OmitXmlDeclaration = True})
            w.WriteStartElement("configuracion")
            For Each k As String In claves
                w.WriteStartElement("key")
                w.WriteElementString("name", k)
                w.WriteElementString("value", d(k))
                w.WriteEndElement()
            Next
            w.WriteEndElement()
        End Using
        Resultado(ctx, p, "00", "", sb.ToString())
    End Sub

    ''' <summary>RegDatosIntercambio: keeps the mail settings used to exchange documents.</summary>
    Private Sub RegDatosIntercambio(ByVal ctx As HttpListenerContext, ByVal p As Peticion)
        Dim d As Dictionary(Of String, String) = LeerConfig(p)
        d("ESTADODTE_USER") = p.Param("cuenta")
        d("ESTADODTE_HOST") = p.Param("saliente")
        d("ESTADODTE_PORT") = p.Param("puertosaliente")
        d("ESTADODTE_HOST_POP") = p.Param("entrante")
        d("ESTADODTE_PORT_POP") = p.Param("puertoentrante")
        d("ESTADODTE_TLS/SSL") = p.Param("ssl")
        d("ESTADODTE_PASSWORD") = p.Param("clave")
        GuardarConfig(p, d)
        Resultado(ctx, p, "00", "Datos registrados", "")
    End Sub

    ''' <summary>UploadCert(clave, file, nombrearchivo): keeps the signing certificate if it opens with that password.</summary>
    Private Sub UploadCert(ByVal ctx As HttpListenerContext, ByVal p As Peticion)
        Dim bytes As Byte()
        Dim cert As System.Security.Cryptography.X509Certificates.X509Certificate2
        Try
            bytes = Convert.FromBase64String(p.Param("file"))
            cert = New System.Security.Cryptography.X509Certificates.X509Certificate2(bytes, p.Param("clave"))
        Catch ex As Exception
            Resultado(ctx, p, "01", "El certificado no se puede abrir con esa clave: " & ex.Message, "")
            Return
        End Try
        Dim archivo As String = Path.Combine(p.Carpeta("certificados"), Path.GetFileName(p.Param("nombrearchivo")))
        File.WriteAllBytes(archivo, bytes)
        Dim d As Dictionary(Of String, String) = LeerConfig(p)
        d("RUTA_CERTIFICADO") = archivo
        d("CLAVE_CERTIFICADO") = p.Param("clave")
        d("Emision") = cert.NotBefore.ToString("yyyy-MM-dd")
        d("Vencimiento") = cert.NotAfter.ToString("yyyy-MM-dd")
        GuardarConfig(p, d)
        Resultado(ctx, p, "00", "Certificado cargado", "")
    End Sub

    ''' <summary>ActualizaCAF(tipoDTE, nombrearchivo): records which folio file (the CAF's text) is in force
    ''' for a type, and its range of folios in the client's database (Folios.vb).</summary>
    Private Sub ActualizaCAF(ByVal ctx As HttpListenerContext, ByVal p As Peticion)
        If p.Param("tipoDTE").Trim() = "" OrElse p.Param("nombrearchivo").Trim() = "" Then
            Resultado(ctx, p, "01", "Falta tipoDTE o nombrearchivo", "")
            Return
        End If
        Dim falla As String = Folios.RegistraRango(p.Cliente, p.Empresa, p.Param("nombrearchivo"))
        If falla <> "" Then
            Resultado(ctx, p, "01", falla, "")
            Return
        End If
        Dim d As Dictionary(Of String, String) = LeerConfig(p)
        d("CAF_" & p.Param("tipoDTE").Trim()) = p.Param("nombrearchivo").Trim()
        GuardarConfig(p, d)
        Resultado(ctx, p, "00", "CAF vigente actualizado", "")
    End Sub

    ''' <summary>BuscarEmisor: the issuer's registration (RUT, RUT_ENVIA, FECHA_RESOLUCION, NRO_RESOLUCION) from config.txt,
    ''' else from emisores.txt.</summary>
    Private Sub BuscarEmisor(ByVal ctx As HttpListenerContext, ByVal p As Peticion)
        Dim t As New DataTable("Emisor")
        Dim cols As String() = {"RUT", "RUT_ENVIA", "FECHA_RESOLUCION", "NRO_RESOLUCION"}
        For Each c As String In cols
            t.Columns.Add(c)
        Next
        Dim d As Dictionary(Of String, String) = LeerConfig(p)
        If d.ContainsKey("RUT") Then t.Rows.Add(cols.Select(Function(c) If(d.ContainsKey(c), d(c), "")).ToArray())
        ' None written there by hand: the one emisores.txt (beside the exe) holds for the client and company, one a line,
        ' cliente;empresa and the four fields (the seed's company).
        Dim archivo As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "emisores.txt")
        If t.Rows.Count = 0 AndAlso File.Exists(archivo) Then
            For Each c In File.ReadAllLines(archivo).Select(Function(l) l.Split(";"c)).Where(Function(x) x.Length = 6 AndAlso String.Equals(x(0), p.Cliente, StringComparison.OrdinalIgnoreCase) AndAlso String.Equals(x(1), p.Empresa, StringComparison.OrdinalIgnoreCase))
                t.Rows.Add(c.Skip(2).ToArray())
            Next
        End If
        Dim ds As New DataSet("NewDataSet")
        ds.Tables.Add(t)
        DataSetResultado(ctx, p, ds)
    End Sub

#End Region

#Region "Recepciones"

    Private Function NoExiste(ByVal ctx As HttpListenerContext, ByVal p As Peticion, ByVal r As Recepciones.Recepcion, ByVal codigo As String, ByVal que As String) As Boolean
        If r IsNot Nothing Then Return False
        Resultado(ctx, p, codigo, "No existe la recepcion " & que, "No existe la recepcion " & que)
        Return True
    End Function

    Private Function Acuses(ByVal p As Peticion) As String
        Return p.Carpeta(Path.Combine("recepciones", "acuses"))
    End Function

    ''' <summary>RecuperarXMLRecepcion(Key): the file the reception came in.</summary>
    Private Sub RecuperarXMLRecepcion(ByVal ctx As HttpListenerContext, ByVal p As Peticion)
        Dim r As Recepciones.Recepcion = Recepciones.PorId(p.Carpeta(""), p.Param("Key"))
        If r Is Nothing Then
            Falla(ctx, "No existe la recepcion " & p.Param("Key"))
            Return
        End If
        Dim d As New XmlDocument()
        d.Load(r.Archivo)
        XmlResultado(ctx, p, d.DocumentElement)
    End Sub

    ''' <summary>RecuperarXMLAcuseMercaderia(Key): the acknowledgment made for the reception, if any.</summary>
    Private Sub RecuperarXMLAcuse(ByVal ctx As HttpListenerContext, ByVal p As Peticion)
        Dim archivo As String = Path.Combine(Acuses(p), p.Param("Key").Trim() & ".xml")
        If Not File.Exists(archivo) Then
            Falla(ctx, "La recepcion " & p.Param("Key") & " no tiene acuse de recibo")
            Return
        End If
        Dim d As New XmlDocument()
        d.Load(archivo)
        XmlResultado(ctx, p, d.DocumentElement)
    End Sub

    ''' <summary>generaRepcionMercaderias(...): builds and keeps the goods-receipt acknowledgment.</summary>
    Private Sub GeneraRecepcionMercaderias(ByVal ctx As HttpListenerContext, ByVal p As Peticion)
        Dim r As Recepciones.Recepcion = Recepciones.Buscar(p.Carpeta(""), p.Param("rutEmisor"), p.Param("tipoDTE"), p.Param("folioDTE"))
        If NoExiste(ctx, p, r, "1", "tipo " & p.Param("tipoDTE") & " folio " & p.Param("folioDTE") & " de " & p.Param("rutEmisor")) Then Return
        Dim valores As New Dictionary(Of String, String)
        For Each n As String In {"rutRecibe", "rutResponde", "nombreContacto", "fonoContacto", "mailContacto", "tipoDTE", "folioDTE", "fecEmision", "rutEmisor", "recinto"}
            valores(n) = p.Param(n)
        Next
        valores("rutRecep") = p.Param("rutReceptor")
        valores("mntTotal") = p.Param("montoTotal")
        File.WriteAllText(Path.Combine(Acuses(p), r.Id & ".xml"), Recepciones.Acuse(valores), SinBom)
        r.Estado("acuse19983") = r.Id & ".xml"
        r.Estado("usuarioacuse") = p.Param("usuario")
        r.Estado("fechaacuse") = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss")
        Recepciones.Guardar(p.Carpeta(""), r)
        Resultado(ctx, p, "0", "Acuse generado", r.Id.ToString())
    End Sub

    ''' <summary>EnviaRecepcionMercaderias(idreg, solocopia, correocopia): marks the acknowledgment as sent.</summary>
    Private Sub EnviaRecepcionMercaderias(ByVal ctx As HttpListenerContext, ByVal p As Peticion)
        Dim r As Recepciones.Recepcion = Recepciones.PorId(p.Carpeta(""), p.Param("idreg"))
        If NoExiste(ctx, p, r, "1", p.Param("idreg")) Then Return
        If Recepciones.Valor(r, "acuse19983") = "" Then
            Resultado(ctx, p, "1", "La recepcion " & r.Id & " no tiene acuse de recibo", "")
            Return
        End If
        r.Estado("recepcion") = "Enviado " & DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & If(p.Param("correocopia") <> "", " copia " & p.Param("correocopia"), "")
        Recepciones.Guardar(p.Carpeta(""), r)
        Resultado(ctx, p, "0", "Acuse enviado", r.Estado("recepcion"))
    End Sub

    ''' <summary>
    ''' generaRespuestaAprobComercial(rutRecibe, DTEs, idreg, usuario): records the commercial approval; the state in
    ''' DTEs (its seventh field: 0 accepted, 1 accepted with repairs, 2 rejected) is the reception's.
    ''' </summary>
    Private Sub AprobComercial(ByVal ctx As HttpListenerContext, ByVal p As Peticion)
        Dim r As Recepciones.Recepcion = Recepciones.PorId(p.Carpeta(""), p.Param("idreg"))
        If NoExiste(ctx, p, r, "01", p.Param("idreg")) Then Return
        Registrar(p, p.Param("DTEs"))
        Dim campos As String() = p.Param("DTEs").Split(","c)
        If campos.Length > 6 AndAlso campos(6).Trim() <> "" Then r.Estado("estadocliente") = If(campos(6).Trim() = "2", "Rechazado", "Aceptado")
        r.Estado("aprobcomercial") = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & p.Param("usuario")
        Recepciones.Guardar(p.Carpeta(""), r)
        Resultado(ctx, p, "00", "Respuesta registrada", r.Id.ToString())
    End Sub

    ''' <summary>DescartarRecepcion(iddoc, usuario).</summary>
    Private Sub DescartarRecepcion(ByVal ctx As HttpListenerContext, ByVal p As Peticion)
        Dim r As Recepciones.Recepcion = Recepciones.PorId(p.Carpeta(""), p.Param("iddoc"))
        If NoExiste(ctx, p, r, "01", p.Param("iddoc")) Then Return
        r.Estado("flagdescarte") = "1"
        r.Estado("subestado") = "Descartado"
        r.Estado("fechagestion") = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss")
        r.Estado("usuariogestion") = p.Param("usuario")
        Recepciones.Guardar(p.Carpeta(""), r)
        Resultado(ctx, p, "00", "Recepcion descartada", r.Id.ToString())
    End Sub

    ''' <summary>ActualizaSubEstadoDeRecepcion(iddoc, estado, subestado, usuario).</summary>
    Private Sub ActualizaSubEstado(ByVal ctx As HttpListenerContext, ByVal p As Peticion)
        Dim r As Recepciones.Recepcion = Recepciones.PorId(p.Carpeta(""), p.Param("iddoc"))
        If NoExiste(ctx, p, r, "01", p.Param("iddoc")) Then Return
        If p.Param("estado") <> "" Then r.Estado("estadocliente") = p.Param("estado")
        r.Estado("subestado") = p.Param("subestado")
        r.Estado("fechagestion") = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss")
        r.Estado("usuariogestion") = p.Param("usuario")
        Recepciones.Guardar(p.Carpeta(""), r)
        Resultado(ctx, p, "00", "Subestado actualizado", r.Id.ToString())
    End Sub

    ''' <summary>
    ''' REGISTROACEPTACIONRECLAMODTE(RUT, TIPO, FOLIO, ACCION): ACD or ERM accepts the document,
    ''' RCD, RFP or RFT claims against it.
    ''' </summary>
    Private Sub AceptacionReclamo(ByVal ctx As HttpListenerContext, ByVal p As Peticion)
        Dim r As Recepciones.Recepcion = Recepciones.Buscar(p.Carpeta(""), p.Param("RUT"), p.Param("TIPO"), p.Param("FOLIO"))
        If NoExiste(ctx, p, r, "1", "tipo " & p.Param("TIPO") & " folio " & p.Param("FOLIO") & " de " & p.Param("RUT")) Then Return
        Dim accion As String = p.Param("ACCION").Trim().ToUpperInvariant()
        Dim ahora As String = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss")
        Select Case accion
            Case "ACD"
                r.Estado("estadocliente") = "Aceptado"
                r.Estado("fechaaceptacionSII") = ahora
            Case "ERM"
                r.Estado("estadocliente") = "Aceptado"
                r.Estado("fechaacuseSII") = ahora
            Case "RCD", "RFP", "RFT"
                r.Estado("estadocliente") = "Rechazado"
                r.Estado("fecharechazoSII") = ahora
            Case Else
                Resultado(ctx, p, "1", "Accion desconocida: " & accion, "Accion desconocida: " & accion)
                Return
        End Select
        r.Estado("eventos") = Recepciones.Valor(r, "eventos") & accion & "@" & ahora & "|"
        Recepciones.Guardar(p.Carpeta(""), r)
        Resultado(ctx, p, "0", "", "Accion " & accion & " registrada para la recepcion " & r.Id)
    End Sub

    ''' <summary>OBTENERFECHARECEPCIONENSII(RUT, TIPO, FOLIO): reception date, today, and the last day to acknowledge (8 days on).</summary>
    Private Sub FechasRecepcion(ByVal ctx As HttpListenerContext, ByVal p As Peticion)
        Dim r As Recepciones.Recepcion = Recepciones.Buscar(p.Carpeta(""), p.Param("RUT"), p.Param("TIPO"), p.Param("FOLIO"))
        Dim campos As New List(Of KeyValuePair(Of String, String))
        If r Is Nothing Then
            campos.Add(New KeyValuePair(Of String, String)("Codigo", "1"))
            campos.Add(New KeyValuePair(Of String, String)("Observacion", "No existe la recepcion tipo " & p.Param("TIPO") & " folio " & p.Param("FOLIO")))
        Else
            Dim f As DateTime = Recepciones.FechaRecepcion(r)
            campos.Add(New KeyValuePair(Of String, String)("Codigo", "0"))
            campos.Add(New KeyValuePair(Of String, String)("FechaRecepcionSII", f.ToString("dd-MM-yyyy HH:mm:ss")))
            campos.Add(New KeyValuePair(Of String, String)("FechadelDia", DateTime.Now.ToString("dd-MM-yyyy HH:mm:ss")))
            campos.Add(New KeyValuePair(Of String, String)("FechaMaxAcuse", f.AddDays(8).ToString("dd-MM-yyyy HH:mm:ss")))
        End If
        Envolver(ctx, Sub(w)
                          w.WriteStartElement(p.Operacion & "Response", NsTempuri)
                          w.WriteStartElement(p.Operacion & "Result", NsTempuri)
                          For Each c In campos
                              w.WriteElementString(c.Key, NsTempuri, c.Value)
                          Next
                          w.WriteEndElement()
                          w.WriteEndElement()
                      End Sub)
    End Sub

    ''' <summary>
    ''' OBTENERHISTORIALDTESII(RUT, TIPO, FOLIO): the reception's events as XML a DataSet reads:
    ''' table resp (codResp 15 with events, 16 without) and table evento.
    ''' </summary>
    Private Sub HistorialRecepcion(ByVal ctx As HttpListenerContext, ByVal p As Peticion)
        Dim r As Recepciones.Recepcion = Recepciones.Buscar(p.Carpeta(""), p.Param("RUT"), p.Param("TIPO"), p.Param("FOLIO"))
        If NoExiste(ctx, p, r, "1", "tipo " & p.Param("TIPO") & " folio " & p.Param("FOLIO") & " de " & p.Param("RUT")) Then Return
        Dim eventos As String() = Recepciones.Valor(r, "eventos").Split({"|"c}, StringSplitOptions.RemoveEmptyEntries)
        Dim responsable As String() = (r.Doc("RUTRecep") & "-").Split("-"c)
        Dim sb As New StringBuilder()
        Using w As XmlWriter = XmlWriter.Create(sb, New XmlWriterSettings With {.OmitXmlDeclaration = True})
            w.WriteStartElement("historial")
            w.WriteStartElement("resp")
            w.WriteElementString("codResp", If(eventos.Length > 0, "15", "16"))
            w.WriteElementString("descResp", If(eventos.Length > 0, "Eventos registrados", "Documento sin eventos registrados"))
            w.WriteEndElement()
            For Each e As String In eventos
                Dim c As String() = e.Split("@"c)
                w.WriteStartElement("evento")
                w.WriteElementString("codEvento", c(0))
                w.WriteElementString("descEvento", c(0))
                w.WriteElementString("rutResponsable", responsable(0))
                w.WriteElementString("dvResponsable", responsable(1))
                w.WriteElementString("fechaEvento", c(1))
                w.WriteEndElement()
            Next
            w.WriteEndElement()
        End Using
        Resultado(ctx, p, "0", "", sb.ToString())
    End Sub

    ''' <summary>ObtenerPDFRecibido(id, modo): the address on this server of the received document's PDF.</summary>
    Private Sub ObtenerPDFRecibido(ByVal ctx As HttpListenerContext, ByVal p As Peticion)
        Dim r As Recepciones.Recepcion = Recepciones.PorId(p.Carpeta(""), p.Param("id"))
        If NoExiste(ctx, p, r, "01", p.Param("id")) Then Return
        Dim carpeta As String = New DirectoryInfo(p.Carpeta("")).Name
        Resultado(ctx, p, "00", "", "http://" & ctx.Request.Url.Authority & "/pdf/" & Uri.EscapeDataString(carpeta) & "/" & r.Id)
    End Sub

    ''' <summary>GET /pdf/cliente_empresa/id: the PDF of a received document.</summary>
    Public Sub PdfRecibido(ByVal ctx As HttpListenerContext, ByVal carpeta As String, ByVal id As String)
        Dim r As Recepciones.Recepcion = Recepciones.PorId(Path.Combine(CarpetaDatos, Path.GetFileName(carpeta)), id)
        If r Is Nothing Then
            Responder(ctx, HttpStatusCode.NotFound, "text/plain", "No existe la recepcion " & id)
            Return
        End If
        Dim bytes As Byte() = Pdf(Lineas(r.Dte))
        ctx.Response.StatusCode = HttpStatusCode.OK
        ctx.Response.ContentType = "application/pdf"
        ctx.Response.ContentLength64 = bytes.Length
        ctx.Response.OutputStream.Write(bytes, 0, bytes.Length)
        ctx.Response.OutputStream.Close()
    End Sub

#End Region

#Region "Cesion y conciliacion"

    ''' <summary>
    ''' GENERAARCHIVOCESIONV2 / GENERAARCHIVORECESIONV2: the assignment file (AEC) of an emitted
    ''' document to the assignee given, kept under cesiones\; Observacion is its address on this
    ''' server. A re-assignment (filex, the previous AEC) adds one more assignment to it.
    ''' </summary>
    Private Sub GeneraCesion(ByVal ctx As HttpListenerContext, ByVal p As Peticion, ByVal recesion As Boolean)
        Dim tipo As String = p.Param("tipoDTE").Trim(), folio As String = p.Param("folioDTE").Trim()
        Dim anterior As New XmlDocument()
        Dim seq As Integer = 1
        If recesion Then
            Try
                Using ms As New MemoryStream(Convert.FromBase64String(p.Param("filex")))
                    anterior.Load(ms)
                End Using
            Catch ex As Exception
                Resultado(ctx, p, "01", "El archivo de cesion anterior no se puede leer", ex.Message)
                Return
            End Try
            seq = anterior.SelectNodes("//*[local-name()='Cesion']").Count + 1
        ElseIf Not File.Exists(ArchivoEmitido(p, tipo, folio)) Then
            Resultado(ctx, p, "01", "No existe documento generado", "tipo " & tipo & " folio " & folio)
            Return
        End If
        Dim dte As New XmlDocument()
        If recesion Then
            Dim n As XmlNode = anterior.SelectSingleNode("//*[local-name()='DTECedido']/*")
            If n Is Nothing Then
                Resultado(ctx, p, "01", "El archivo de cesion anterior no trae DTECedido", "")
                Return
            End If
            dte.LoadXml(n.OuterXml)
        Else
            dte.Load(ArchivoEmitido(p, tipo, folio))
        End If
        Dim total As XmlNode = dte.SelectSingleNode("//*[local-name()='Totales']/*[local-name()='MntTotal']")
        Dim emisor As XmlNode = dte.SelectSingleNode("//*[local-name()='Emisor']/*[local-name()='RUTEmisor']")
        Const Ns As String = "http://www.sii.cl/SiiDte"
        Dim nombre As String = "AEC_T" & tipo & "F" & folio & "_" & seq & ".xml"
        ' The AEC comes out unsigned, unlike the tax office's AEC format, whose DocumentoAEC,
        ' assigned document and each Cesion carry XML signatures.
        Using w As XmlWriter = XmlWriter.Create(Path.Combine(p.Carpeta("cesiones"), nombre), New XmlWriterSettings With {.Indent = True, .Encoding = SinBom})
            w.WriteStartElement("AEC", Ns)
            w.WriteAttributeString("version", "1.0")
            w.WriteStartElement("DocumentoAEC", Ns)
            w.WriteStartElement("Caratula", Ns)
            w.WriteElementString("RutCedente", Ns, If(emisor Is Nothing, "", emisor.InnerText))
            w.WriteElementString("RutCesionario", Ns, p.Param("rutcesionario"))
            w.WriteElementString("NmbContacto", Ns, p.Param("nombreenvia"))
            w.WriteElementString("MailContacto", Ns, p.Param("correocesionario"))
            w.WriteElementString("TmstFirmaEnvio", Ns, DateTime.Now.ToString("s"))
            w.WriteEndElement()
            w.WriteStartElement("Cesiones", Ns)
            w.WriteStartElement("DTECedido", Ns)
            dte.DocumentElement.WriteTo(w)
            w.WriteEndElement()
            If recesion Then
                For Each c As XmlNode In anterior.SelectNodes("//*[local-name()='Cesion']")
                    c.WriteTo(w)
                Next
            End If
            w.WriteStartElement("Cesion", Ns)
            w.WriteStartElement("DocumentoCesion", Ns)
            w.WriteElementString("SeqCesion", Ns, seq.ToString())
            w.WriteStartElement("IdDTE", Ns)
            w.WriteElementString("TipoDTE", Ns, tipo)
            w.WriteElementString("RUTEmisor", Ns, If(emisor Is Nothing, "", emisor.InnerText))
            w.WriteElementString("Folio", Ns, folio)
            w.WriteElementString("MntTotal", Ns, If(total Is Nothing, "", total.InnerText))
            w.WriteEndElement()
            w.WriteStartElement("Cesionario", Ns)
            w.WriteElementString("RUT", Ns, p.Param("rutcesionario"))
            w.WriteElementString("RazonSocial", Ns, p.Param("nombrecesionario"))
            w.WriteElementString("Direccion", Ns, p.Param("dircesionario"))
            w.WriteElementString("eMail", Ns, p.Param("correocesionario"))
            w.WriteEndElement()
            w.WriteElementString("MontoCesion", Ns, If(total Is Nothing, "", total.InnerText))
            w.WriteElementString("UltimoVencimiento", Ns, p.Param("fechaVencimiento"))
            w.WriteElementString("RUTAutorizado", Ns, p.Param("rutenvia"))
            w.WriteElementString("TmstCesion", Ns, DateTime.Now.ToString("s"))
            w.WriteEndElement()
            w.WriteEndElement()
            w.WriteEndElement()
            w.WriteEndElement()
            w.WriteEndElement()
        End Using
        Anotar(p, tipo, folio, p.Operacion, nombre)
        Dim carpeta As String = New DirectoryInfo(p.Carpeta("")).Name
        Resultado(ctx, p, "00", "Archivo de cesion generado", "http://" & ctx.Request.Url.Authority & "/cesiones/" & Uri.EscapeDataString(carpeta) & "/" & nombre)
    End Sub

    ''' <summary>GET /cesiones/cliente_empresa/archivo: an assignment file made by GeneraCesion.</summary>
    Public Sub ArchivoCesion(ByVal ctx As HttpListenerContext, ByVal carpeta As String, ByVal nombre As String)
        Dim archivo As String = Path.Combine(CarpetaDatos, Path.GetFileName(carpeta), "cesiones", Path.GetFileName(nombre))
        If Not File.Exists(archivo) Then
            Responder(ctx, HttpStatusCode.NotFound, "text/plain", "No existe " & nombre)
            Return
        End If
        Responder(ctx, HttpStatusCode.OK, "text/xml", File.ReadAllText(archivo))
    End Sub

    ''' <summary>
    ''' BuscarConciliacionSII(ano, mes, tipo, folio, rut, estado): the received documents the tax
    ''' office registers, to set against the program's purchases. ESTADO is RECIBIDO where the
    ''' company acknowledged the goods' receipt (its Recibo, or ERM at the tax office), else NO
    ''' RECIBIDO, the states FormDTEConsiliaSII offers and counts; estado filters by it.
    ''' </summary>
    Private Sub Conciliacion(ByVal ctx As HttpListenerContext, ByVal p As Peticion)
        Dim t As New DataTable("Conciliacion")
        For Each c As String In {"CLIENTE", "empresa", "RUT_EMISOR", "RAZON_SOCIAL", "IdDTECabeza", "TIPO_DTE_COD", "TIPO_DTE_DESC", "Folio_DTE", "FECHA_EMISION", "MONTO_TOTAL", "FECHA_HORA_RECEP_SII", "ESTADO", "TrackId"}
            t.Columns.Add(c)
        Next
        Dim tipo As String = If(Val(p.Param("tipo")) > 0, p.Param("tipo").Trim(), "")
        Dim encontradas As DataSet = Recepciones.Tabla(p.Carpeta(""), p.Cliente, p.Empresa, "", tipo, p.Param("folio"), p.Param("rut"), "", "", CInt(Val(p.Param("ano"))), CInt(Val(p.Param("mes"))))
        For Each r As DataRow In encontradas.Tables(0).Rows
            Dim estado As String = If(r("acuse19983").ToString() <> "" OrElse r("fechaacuseSII").ToString() <> "", "RECIBIDO", "NO RECIBIDO")
            If p.Param("estado").Trim() <> "" AndAlso Not estado.Equals(p.Param("estado").Trim(), StringComparison.OrdinalIgnoreCase) Then Continue For
            t.Rows.Add(r("cliente"), r("empresa"), r("RutEmisor"), r("RznSoc"), "", r("TipoDTE"), r("TipoDTEglosa"), r("Folio"), r("Fchemis"), r("MntTotal"), r("FECHA_HORA_RECEP_SII"), estado, r("TRACKID"))
        Next
        Dim ds As New DataSet("NewDataSet")
        ds.Tables.Add(t)
        DataSetResultado(ctx, p, ds)
    End Sub

#End Region

#Region "Respuestas"

    Private Sub Resultado(ByVal ctx As HttpListenerContext, ByVal p As Peticion, ByVal codigo As String, ByVal mensaje As String, ByVal observacion As String)
        Console.WriteLine("  Codigo=" & codigo & " " & mensaje)
        Envolver(ctx, Sub(w)
                          w.WriteStartElement(p.Operacion & "Response", NsTempuri)
                          w.WriteStartElement(p.Operacion & "Result", NsTempuri)
                          w.WriteElementString("Codigo", NsTempuri, codigo)
                          w.WriteElementString("Mensaje", NsTempuri, mensaje)
                          w.WriteElementString("Observacion", NsTempuri, observacion)
                          w.WriteEndElement()
                          w.WriteEndElement()
                      End Sub)
    End Sub

    Private Sub DataSetResultado(ByVal ctx As HttpListenerContext, ByVal p As Peticion, ByVal ds As DataSet)
        Console.WriteLine("  filas=" & ds.Tables(0).Rows.Count)
        Envolver(ctx, Sub(w)
                          w.WriteStartElement(p.Operacion & "Response", NsTempuri)
                          w.WriteStartElement(p.Operacion & "Result", NsTempuri)
                          ds.WriteXmlSchema(w)
                          ds.WriteXml(w, XmlWriteMode.DiffGram)
                          w.WriteEndElement()
                          w.WriteEndElement()
                      End Sub)
    End Sub

    Private Sub XmlResultado(ByVal ctx As HttpListenerContext, ByVal p As Peticion, ByVal nodo As XmlElement)
        Envolver(ctx, Sub(w)
                          w.WriteStartElement(p.Operacion & "Response", NsTempuri)
                          w.WriteStartElement(p.Operacion & "Result", NsTempuri)
                          nodo.WriteTo(w)
                          w.WriteEndElement()
                          w.WriteEndElement()
                      End Sub)
    End Sub

    Private Sub Envolver(ByVal ctx As HttpListenerContext, ByVal cuerpo As Action(Of XmlWriter), Optional ByVal estado As Integer = HttpStatusCode.OK)
        Dim sb As New StringBuilder()
        Using w As XmlWriter = XmlWriter.Create(sb, New XmlWriterSettings With {.OmitXmlDeclaration = True})
            w.WriteStartElement("soap", "Envelope", NsSoap)
            w.WriteStartElement("soap", "Body", NsSoap)
            cuerpo(w)
            w.WriteEndElement()
            w.WriteEndElement()
        End Using
        Responder(ctx, estado, "text/xml", "<?xml version=""1.0"" encoding=""utf-8""?>" & sb.ToString())
    End Sub

    Private Sub Falla(ByVal ctx As HttpListenerContext, ByVal mensaje As String)
        Console.WriteLine("  Fault: " & mensaje)
        Envolver(ctx, Sub(w)
                          w.WriteStartElement("soap", "Fault", NsSoap)
                          w.WriteElementString("faultcode", "soap:Server")
                          w.WriteElementString("faultstring", mensaje)
                          w.WriteElementString("detail", "")
                          w.WriteEndElement()
                      End Sub, HttpStatusCode.InternalServerError)
    End Sub

#End Region

End Module
