' Stand-in for the PlanOK payments service (see Programa.vb) that Vouchers Masivos 2
' (FormEContPagoM4) calls through GetWsDataPlanOK_ListaPagos and GetWsDataPlanOK_MarcaPagos
' (ModuloConstructor), at the address of Admin_PlanOK.POKuRLaPIaURA:
'   GET <address>Pagos?Key=..&IdNegocio=..                 the payments of that business
'   GET <address>MarcaPagos?Key=..&IdPago=..&TipoAccion=..  marks one payment with that action
' Both take the key of the setting "planokKey" in Key and the Basic user:password of the settings
' "planokUsuario" and "planokClave"; any other is refused with 401 (the program's GetResponse
' throws and it shows its own error).
' The payments come from planok.txt beside the exe (or the file the setting "planok" names), read
' on every call, one payment a line, the fields in the order of its header line ("#" starts a
' comment). Field id_negocio is the business id the listing is asked for; the others are the
' elements of a <pago> the program reads (codigo_empresa_erp and numero_negocio go under
' negocios/negocio, id_proyecto and codigo_proyecto_erp under its productos/producto).
' Marks are kept in memory while it runs (the file is not rewritten): each listed pago carries
' <tipo_accion>, the last action sent for it (empty while unmarked).
' The answer is what the program's callers undo: an XML document sent as a JSON string (quotes
' escaped, "\n" for each line break, two spaces an indent level).

Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Xml
Imports Newtonsoft.Json

Module PlanOK

    Private ReadOnly Marcas As New Dictionary(Of String, String)

    Private Const Negocio As String = "id_negocio"
    Private ReadOnly DelNegocio As String() = {"codigo_empresa_erp", "numero_negocio"}
    Private ReadOnly DelProducto As String() = {"id_proyecto", "codigo_proyecto_erp"}

    Private Function Ajuste(ByVal nombre As String, ByVal porOmision As String) As String
        Dim v As String = System.Configuration.ConfigurationManager.AppSettings(nombre)
        Return If(String.IsNullOrEmpty(v), porOmision, v)
    End Function

    ' The payments of the file, each as field name -> value, in the order of the header.
    Private Function LeerPagos() As List(Of Dictionary(Of String, String))
        Dim lista As New List(Of Dictionary(Of String, String))
        Dim archivo As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, Ajuste("planok", "planok.txt"))
        If Not File.Exists(archivo) Then Return lista
        Dim campos As String() = Nothing
        For Each linea As String In File.ReadAllLines(archivo, Encoding.UTF8)
            If linea.Trim() = "" OrElse linea.TrimStart().StartsWith("#") Then Continue For
            Dim c As String() = linea.Split(";"c).Select(Function(x) x.Trim()).ToArray()
            If campos Is Nothing Then
                campos = c
                Continue For
            End If
            Dim pago As New Dictionary(Of String, String)
            For i As Integer = 0 To campos.Length - 1
                pago(campos(i)) = If(i < c.Length, c(i), "")
            Next
            lista.Add(pago)
        Next
        Return lista
    End Function

    Public Sub Atender(ByVal ctx As HttpListenerContext, ByVal operacion As String)
        Dim q As Specialized.NameValueCollection = ctx.Request.QueryString
        Dim basic As String = ctx.Request.Headers("Authorization")
        Dim esperado As String = "Basic " & Convert.ToBase64String(Encoding.UTF8.GetBytes(Ajuste("planokUsuario", "demo") & ":" & Ajuste("planokClave", "demo")))
        If basic <> esperado Then
            Programa.Responder(ctx, HttpStatusCode.Unauthorized, "text/plain", "Usuario o clave incorrectos")
            Return
        End If
        If q("Key") <> Ajuste("planokKey", "") Then
            Programa.Responder(ctx, HttpStatusCode.Unauthorized, "text/plain", "Key incorrecta")
            Return
        End If

        Dim pagos As List(Of Dictionary(Of String, String)) = LeerPagos()
        Dim elegidos As List(Of Dictionary(Of String, String))
        If operacion.Equals("MarcaPagos", StringComparison.OrdinalIgnoreCase) Then
            elegidos = pagos.Where(Function(p) p.ContainsKey("codigo_pago") AndAlso p("codigo_pago") = q("IdPago")).ToList()
            If elegidos.Count = 0 Then
                Programa.Responder(ctx, HttpStatusCode.NotFound, "text/plain", "No existe el pago " & q("IdPago"))
                Return
            End If
            SyncLock Marcas
                Marcas(q("IdPago")) = If(q("TipoAccion"), "")
            End SyncLock
            Console.WriteLine("  pago " & q("IdPago") & " marcado " & q("TipoAccion"))
        Else
            elegidos = pagos.Where(Function(p) p.ContainsKey(Negocio) AndAlso p(Negocio) = q("IdNegocio")).ToList()
        End If
        Programa.Responder(ctx, HttpStatusCode.OK, "application/json", JsonConvert.SerializeObject(Documento(elegidos)))
    End Sub

    ' <pagos><pago>...</pago>...</pagos> as the service writes it, with its declaration.
    Private Function Documento(ByVal pagos As List(Of Dictionary(Of String, String))) As String
        Dim ajustes As New XmlWriterSettings With {.Indent = True, .IndentChars = "  ", .NewLineChars = vbLf, .OmitXmlDeclaration = True}
        Dim sb As New StringBuilder("<?xml version=""1.0"" encoding=""UTF-8""?>" & vbLf)
        Using w As XmlWriter = XmlWriter.Create(sb, ajustes)
            w.WriteStartElement("pagos")
            For Each p In pagos
                w.WriteStartElement("pago")
                For Each campo In p.Keys
                    If campo = Negocio OrElse DelNegocio.Contains(campo) OrElse DelProducto.Contains(campo) Then Continue For
                    w.WriteElementString(campo, p(campo))
                Next
                Dim marca As String = ""
                SyncLock Marcas
                    If p.ContainsKey("codigo_pago") Then Marcas.TryGetValue(p("codigo_pago"), marca)
                End SyncLock
                w.WriteElementString("tipo_accion", If(marca, ""))
                w.WriteStartElement("negocios")
                w.WriteStartElement("negocio")
                For Each campo In DelNegocio
                    w.WriteElementString(campo, If(p.ContainsKey(campo), p(campo), ""))
                Next
                w.WriteStartElement("productos")
                w.WriteStartElement("producto")
                For Each campo In DelProducto
                    w.WriteElementString(campo, If(p.ContainsKey(campo), p(campo), ""))
                Next
                w.WriteEndElement()
                w.WriteEndElement()
                w.WriteEndElement()
                w.WriteEndElement()
                w.WriteEndElement()
            Next
            w.WriteEndElement()
        End Using
        Return sb.ToString()
    End Function

End Module
