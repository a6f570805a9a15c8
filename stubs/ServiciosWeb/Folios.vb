' Stand-in for the document service's folio ranges: a CAF loaded through ActualizaCAF (Soap.vb) has its
' range recorded in the client's database, table mfoliosDTE, as the vendor's service does (it works on
' the client's database); the program lists the ranges from there (TORVEREX_mfoliosDTE_Buscar),
' refuses a range loaded twice (_Editar) and takes its next folio from them, and writes none itself.
' The client's database is the one admin_Cliente names (DireccionIP, NombreBD, UsuarioBD, ClaveBD),
' read through the setting "bdAdministracion" (the database stand-in on 127.0.0.1).

Imports System.Data.SqlClient
Imports System.Xml

Module Folios

    ''' <summary>
    ''' Adds the range of the CAF (//CAF/DA: TD, RNG/D, RNG/H, FA) to mfoliosDTE of the client's database.
    ''' Returns "" when recorded, else what failed.
    ''' </summary>
    Public Function RegistraRango(ByVal cliente As String, ByVal empresa As String, ByVal caf As String) As String
        Dim doc As New XmlDocument()
        Try
            doc.LoadXml(caf)
        Catch ex As XmlException
            Return "El CAF no es un XML: " & ex.Message
        End Try
        Dim td As XmlNode = doc.SelectSingleNode("//CAF/DA/TD")
        Dim d As XmlNode = doc.SelectSingleNode("//CAF/DA/RNG/D")
        Dim h As XmlNode = doc.SelectSingleNode("//CAF/DA/RNG/H")
        Dim fa As XmlNode = doc.SelectSingleNode("//CAF/DA/FA")
        If td Is Nothing OrElse d Is Nothing OrElse h Is Nothing Then Return "El CAF no indica tipo ni rango de folios"
        Try
            Dim destino As String
            Using c As New SqlConnection(System.Configuration.ConfigurationManager.AppSettings("bdAdministracion"))
                c.Open()
                Dim q As New SqlCommand("select DireccionIP, NombreBD, UsuarioBD, ClaveBD from admin_Cliente where CodigoCliente = @Cliente", c)
                q.Parameters.AddWithValue("@Cliente", cliente)
                Using r As SqlDataReader = q.ExecuteReader()
                    If Not r.Read() Then Return "Cliente no registrado: " & cliente
                    destino = String.Format("Data Source={0};Initial Catalog={1};User ID={2};Password={3}", r("DireccionIP"), r("NombreBD"), r("UsuarioBD"), r("ClaveBD"))
                End Using
            End Using
            Using c As New SqlConnection(destino)
                c.Open()
                Dim q As New SqlCommand("insert into mfoliosDTE (Cliente, Empresa, Tipo, Desde, Hasta, FechaAutorizacion) values (@Cliente, @Empresa, @Tipo, @Desde, @Hasta, @Fecha)", c)
                q.Parameters.AddWithValue("@Cliente", cliente)
                q.Parameters.AddWithValue("@Empresa", empresa)
                q.Parameters.AddWithValue("@Tipo", td.InnerText.Trim())
                q.Parameters.AddWithValue("@Desde", d.InnerText.Trim())
                q.Parameters.AddWithValue("@Hasta", h.InnerText.Trim())
                q.Parameters.AddWithValue("@Fecha", If(fa Is Nothing, "", fa.InnerText.Trim()))
                q.ExecuteNonQuery()
            End Using
        Catch ex As Exception When TypeOf ex Is SqlException OrElse TypeOf ex Is InvalidOperationException
            Return "No se pudo registrar el rango de folios: " & ex.Message
        End Try
        Return ""
    End Function
End Module
