' Builds the XML text of a purchase book for the book id it is given, as a LibroCompraVenta root
' whose TipoOperacion is fixed to COMPRA. Issuer data comes from DTE_DAOObtenerEmisor, and the
' book header, period totals, per-document details and their extra taxes come from stored
' procedures. Each procedure runs on the shared Conn, which Abre_Coneccion opens and
' Cierra_Coneccion closes around one command at a time. The method builds three string fragments
' (caratula, resumen, detalle) and concatenates them in that order inside EnvioLibro. Any failure
' is rethrown as a new Exception carrying only the original message.
Imports Newtonsoft.Json.Linq
Imports System.Data.SqlClient
Partial Public Class ClaseFacturador
#Region "Libros Electronicos"
    ''' <summary>
    ''' Returns the finished XML after it has passed through remplazacaracter2. The method stops at
    ''' the first error and returns no partial text.
    ''' </summary>
    Public Shared Function construirlibcompra(ByVal idlib As Long) As String
        Dim rutemisor As String
        Dim rutenviodte As String
        Dim fresolucion As String
        Dim nresol As String
        Dim dtemisor As New DataTable
        Try
            dtemisor = DTE_DAOObtenerEmisor()
            If Not (dtemisor Is Nothing) AndAlso dtemisor.Rows.Count > 0 Then
                For Each R As DataRow In dtemisor.Rows
                    ' Each value becomes an empty string when NULL and is upper-cased otherwise.
                    ' If the issuer query returns several rows, the loop overwrites these
                    ' variables, so the last row's values are the ones used.
                    rutemisor = IIf(DBNull.Value.Equals(R("RUT")), "", R("RUT").ToString.ToUpper)
                    rutenviodte = IIf(DBNull.Value.Equals(R("RUT_ENVIA")), "", R("RUT_ENVIA").ToString.ToUpper)
                    fresolucion = IIf(DBNull.Value.Equals(R("FECHA_RESOLUCION")), "", R("FECHA_RESOLUCION").ToString.ToUpper)
                    nresol = IIf(DBNull.Value.Equals(R("NRO_RESOLUCION")), "", R("NRO_RESOLUCION").ToString.ToUpper)
                Next
            Else
                ' An empty or missing issuer table stops the build here, before any book query
                ' runs.
                Throw New Exception("No es posible Generar Caratula , No se encontro datos de Emisor")
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try

        Dim tipoenvio As String = ""
        Dim codauthec As String = ""
        Dim tipolibro As String = ""
        Dim notificacion As String = ""
        Dim tipooperacion As String = ""
        Dim yyyy As String = ""
        Dim MM As String = ""
        Dim nrosegmento As String = ""

        Dim xcaratula As String = ""
        Dim xdetalle As String = ""
        Dim xresumen As String = ""

        Try

            ' CARATULA
            ' CABECERA

            Abre_Coneccion(False)
            Dim CommandLibrocabeza As New SqlCommand
            ' idlib is a Long, so concatenating it places only its digits into the exec text.
            CommandLibrocabeza.CommandText = String.Format("exec TORVEREX_FE_librocabeza_editar " & idlib)
            CommandLibrocabeza.Connection = Conn
            Dim readerlibcabeza As SqlDataReader = CommandLibrocabeza.ExecuteReader
            ' Only the first header row is read. If no row comes back, every field stays an empty
            ' string and the caratula is still emitted with empty elements.
            If readerlibcabeza.Read Then
                tipooperacion = IIf(DBNull.Value.Equals(readerlibcabeza("Libro")), "", readerlibcabeza("Libro"))
                yyyy = IIf(DBNull.Value.Equals(readerlibcabeza("ano")), "", readerlibcabeza("ano"))
                MM = IIf(DBNull.Value.Equals(readerlibcabeza("mes")), "", readerlibcabeza("mes"))
                tipolibro = IIf(DBNull.Value.Equals(readerlibcabeza("tipo")), "", readerlibcabeza("tipo"))
                tipoenvio = IIf(DBNull.Value.Equals(readerlibcabeza("tipoenvio")), "", readerlibcabeza("tipoenvio"))
                notificacion = IIf(DBNull.Value.Equals(readerlibcabeza("Folionotificacion")), "", readerlibcabeza("Folionotificacion"))
                codauthec = IIf(DBNull.Value.Equals(readerlibcabeza("CodAutRec")), "", readerlibcabeza("CodAutRec"))
                ' The segment number is always "0". It is written out only when the send type is
                ' PARCIAL.
                nrosegmento = "0"
            End If
            ' The reader is closed before the connection because Conn is reused by every later
            ' command. An open reader would block the next ExecuteReader.
            readerlibcabeza.Close()
            Cierra_Coneccion()

            ' caratula
            xcaratula += "<Caratula>"

            xcaratula += "<RutEmisorLibro>" & rutemisor & "</RutEmisorLibro>"
            xcaratula += "<RutEnvia>" & rutenviodte & "</RutEnvia>"
            ' The month is left-padded to two digits, so a month of 3 is written as 03 after the
            ' year and a hyphen.
            xcaratula += "<PeriodoTributario>" & yyyy & "-" & MM.PadLeft(2, "0"c) & "</PeriodoTributario>"
            xcaratula += "<FchResol>" & fresolucion & "</FchResol>"
            xcaratula += "<NroResol>" & nresol & "</NroResol>"
            xcaratula += "<TipoOperacion>COMPRA</TipoOperacion>"
            ' Type values are trimmed and upper-cased before being written and before the
            ' comparisons below. The conditional elements therefore match regardless of spacing or
            ' case in the database.
            xcaratula += "<TipoLibro>" & tipolibro.Trim.ToUpper & "</TipoLibro>"
            xcaratula += "<TipoEnvio>" & tipoenvio.Trim.ToUpper & "</TipoEnvio>"
            If tipoenvio.Trim.ToUpper = "PARCIAL" Then
                xcaratula += "<NroSegmento>" & nrosegmento & "</NroSegmento>"
            End If

            If tipolibro.Trim.ToUpper = "ESPECIAL" Then
                xcaratula += "<FolioNotificacion>" & notificacion & "</FolioNotificacion>"
            End If

            ' CodAutRec is added only for a RECTIFICA book that has a non-blank code. With a blank
            ' code, the element is omitted.
            If tipolibro.Trim.ToUpper = "RECTIFICA" And codauthec.Trim.Length > 0 Then
                xcaratula += "<CodAutRec>" & codauthec & "</CodAutRec>"

            End If
            xcaratula += "</Caratula>"

            ' RESUMEN
            xresumen = ""
            Dim TablaResumen As New DataTable

            Abre_Coneccion(False)
            Dim Commandlibdetresumen As New SqlCommand
            Commandlibdetresumen.CommandText = String.Format("exec TORVEREX_FE_librodetalle_resumen " & idlib)
            Commandlibdetresumen.Connection = Conn
            Dim readerlibdetresumen As SqlDataReader = Commandlibdetresumen.ExecuteReader
            ' When the summary procedure returns no rows, xresumen stays empty and no
            ' ResumenPeriodo element appears at all.
            If readerlibdetresumen.HasRows Then
                xresumen = "<ResumenPeriodo>"
                ' Loading the rows into a DataTable and then closing the reader and connection
                ' frees Conn. This must happen before the loop, because each row opens Conn again
                ' for its own sub-queries.
                TablaResumen.Load(readerlibdetresumen)
                readerlibdetresumen.Close()
                Cierra_Coneccion()
                If TablaResumen.Rows.Count > 0 Then
                    For Each fila As DataRow In TablaResumen.Rows
                        xresumen += "<TotalesPeriodo>"
                        ' NULL document type and count fall back to 0. The same 0 type is then
                        ' passed as @Tipodte to the sub-queries below.
                        xresumen += "<TpoDoc>" & IIf(DBNull.Value.Equals(fila("Tipodte")), 0, fila("Tipodte")).ToString & "</TpoDoc>"
                        xresumen += "<TotDoc>" & IIf(DBNull.Value.Equals(fila("Totdoc")), 0, fila("Totdoc")).ToString & "</TotDoc>"
                        ' TotOpExe is written only when its value is above zero. Val turns a NULL,
                        ' which has become 0, or any non-numeric text into 0, so those cases omit
                        ' the element.
                        If Val(IIf(DBNull.Value.Equals(fila("TotOpExe")), 0, fila("TotOpExe"))) > 0 Then
                            xresumen += "<TotOpExe>" & IIf(DBNull.Value.Equals(fila("TotOpExe")), 0, fila("TotOpExe")).ToString & "</TotOpExe>"
                        End If

                        xresumen += "<TotMntExe>" & CDbl(IIf(DBNull.Value.Equals(fila("TotMntExe")), 0, fila("TotMntExe"))).ToString & "</TotMntExe>"
                        xresumen += "<TotMntNeto>" & CDbl(IIf(DBNull.Value.Equals(fila("TotMntNeto")), 0, fila("TotMntNeto"))).ToString & "</TotMntNeto>"
                        If Val(IIf(DBNull.Value.Equals(fila("TotOpIVARec")), 0, fila("TotOpIVARec"))) > 0 Then
                            xresumen += "<TotOpIVARec>" & IIf(DBNull.Value.Equals(fila("TotOpIVARec")), 0, fila("TotOpIVARec")).ToString & "</TotOpIVARec>"
                        End If

                        ' When the row has non-recoverable VAT operations, TotMntIVA is taken from
                        ' the TotMntIVARec column instead of TotMntIVA. For example, TotOpIVANoRec
                        ' 2 with TotMntIVARec 1900 writes 1900.
                        If Val(IIf(DBNull.Value.Equals(fila("TotOpIVANoRec")), 0, fila("TotOpIVANoRec"))) > 0 Then
                            xresumen += "<TotMntIVA>" & CDbl(IIf(DBNull.Value.Equals(fila("TotMntIVARec")), 0, fila("TotMntIVARec"))).ToString & "</TotMntIVA>"
                        Else
                            xresumen += "<TotMntIVA>" & CDbl(IIf(DBNull.Value.Equals(fila("TotMntIVA")), 0, fila("TotMntIVA"))).ToString & "</TotMntIVA>"

                        End If
                        ' The same non-recoverable test gates a per-type breakdown. Each row from
                        ' the sub-procedure becomes one TotIVANoRec block inside the current
                        ' TotalesPeriodo.
                        If Val(IIf(DBNull.Value.Equals(fila("TotOpIVANoRec")), 0, fila("TotOpIVANoRec"))) > 0 Then
                            Abre_Coneccion(False)
                            Dim Commandlibresumenivanorec As New SqlCommand
                            ' The book id is inlined into the command text, while the document
                            ' type is passed as the @Tipodte parameter.
                            Commandlibresumenivanorec.CommandText = String.Format("exec TORVEREX_FE_librodetalle_resumenIVANOREC " & idlib & ",@Tipodte")
                            Commandlibresumenivanorec.Parameters.AddWithValue("@Tipodte", IIf(DBNull.Value.Equals(fila("Tipodte")), 0, fila("Tipodte")))
                            Commandlibresumenivanorec.Connection = Conn
                            Dim readerlibresumenivanorec As SqlDataReader = Commandlibresumenivanorec.ExecuteReader
                            If readerlibresumenivanorec.HasRows Then
                                While (readerlibresumenivanorec.Read())
                                    xresumen += "<TotIVANoRec>"
                                    xresumen += "<CodIVANoRec>" & IIf(DBNull.Value.Equals(readerlibresumenivanorec("CodIVANoRec")), 0, readerlibresumenivanorec("CodIVANoRec")).ToString & "</CodIVANoRec>"
                                    xresumen += "<TotOpIVANoRec>" & IIf(DBNull.Value.Equals(readerlibresumenivanorec("TotOpIVANoRec")), 0, readerlibresumenivanorec("TotOpIVANoRec")).ToString & "</TotOpIVANoRec>"
                                    xresumen += "<TotMntIVANoRec>" & CDbl(IIf(DBNull.Value.Equals(readerlibresumenivanorec("TotMntIVANoRec")), 0, readerlibresumenivanorec("TotMntIVANoRec"))).ToString & "</TotMntIVANoRec>"

                                    xresumen += "</TotIVANoRec>"
                                End While
                            End If
                            readerlibresumenivanorec.Close()
                            Cierra_Coneccion()
                        End If

                        ' Other taxes are always queried for every summary row. A type with no
                        ' rows simply adds no TotOtrosImp blocks.
                        Abre_Coneccion(False)
                        Dim Commandlibresumenotrosimp As New SqlCommand
                        Commandlibresumenotrosimp.CommandText = String.Format("exec TORVEREX_FE_Librodetalle_resumenOTROSIMP " & idlib & ",@Tipodte")
                        Commandlibresumenotrosimp.Parameters.AddWithValue("@Tipodte", IIf(DBNull.Value.Equals(fila("Tipodte")), 0, fila("Tipodte")))
                        Commandlibresumenotrosimp.Connection = Conn
                        Dim readerlibresumenotrosimp As SqlDataReader = Commandlibresumenotrosimp.ExecuteReader
                        If readerlibresumenotrosimp.HasRows Then
                            While (readerlibresumenotrosimp.Read())
                                xresumen += "<TotOtrosImp>"
                                xresumen += "<CodImp>" & IIf(DBNull.Value.Equals(readerlibresumenotrosimp("CodImp")), 0, readerlibresumenotrosimp("CodImp")).ToString & "</CodImp>"
                                xresumen += "<TotMntImp>" & CDbl(IIf(DBNull.Value.Equals(readerlibresumenotrosimp("TotMntImp")), 0, readerlibresumenotrosimp("TotMntImp"))).ToString & "</TotMntImp>"
                                xresumen += "</TotOtrosImp>"
                            End While
                        End If
                        readerlibresumenotrosimp.Close()
                        Cierra_Coneccion()
                        ' The retained-VAT pair is written only when TotOpIVARetTotal is above
                        ' zero. TotIVARetTotal is never emitted on its own.
                        If Val(IIf(DBNull.Value.Equals(fila("TotOpIVARetTotal")), 0, fila("TotOpIVARetTotal"))) > 0 Then
                            xresumen += "<TotOpIVARetTotal>" & IIf(DBNull.Value.Equals(fila("TotOpIVARetTotal")), 0, fila("TotOpIVARetTotal")).ToString & "</TotOpIVARetTotal>"
                            xresumen += "<TotIVARetTotal>" & CDbl(IIf(DBNull.Value.Equals(fila("TotIVARetTotal")), 0, fila("TotIVARetTotal"))).ToString & "</TotIVARetTotal>"
                        End If
                        ' Unlike the other amounts, TotMntTotal is not passed through CDbl, so it
                        ' is written with the column's own ToString form.
                        xresumen += "<TotMntTotal>" & IIf(DBNull.Value.Equals(fila("TotMntTotal")), 0, fila("TotMntTotal")).ToString & "</TotMntTotal>"

                        xresumen += "</TotalesPeriodo>"
                    Next
                End If
                xresumen += "</ResumenPeriodo>"
            Else
                ' In the empty case the reader is not loaded, but it and the connection are still
                ' closed so the detail query can reuse Conn.
                readerlibdetresumen.Close()
                Cierra_Coneccion()
            End If

            ' DETALLE

            xdetalle = ""
            Dim tabladetallebuscar As New DataTable

            Abre_Coneccion(False)
            Dim Commandlibdetbuscar As New SqlCommand
            Commandlibdetbuscar.CommandText = String.Format("exec TORVEREX_FE_librodetalle_buscar " & idlib)
            Commandlibdetbuscar.Connection = Conn
            Dim readerlibdetbuscar As SqlDataReader = Commandlibdetbuscar.ExecuteReader
            ' The detail rows are handled like the summary rows. They are loaded into a table and
            ' the connection is released before per-row tax lookups reopen it.
            If readerlibdetbuscar.HasRows Then
                tabladetallebuscar.Load(readerlibdetbuscar)
                readerlibdetbuscar.Close()
                Cierra_Coneccion()
                If tabladetallebuscar.Rows.Count > 0 Then
                    For Each fila As DataRow In tabladetallebuscar.Rows

                        xdetalle += "<Detalle>"
                        xdetalle += "<TpoDoc>" & IIf(DBNull.Value.Equals(fila("Tipodte")), 0, fila("Tipodte")).ToString & "</TpoDoc>"
                        xdetalle += "<NroDoc>" & IIf(DBNull.Value.Equals(fila("FolioDTE")), 0, fila("FolioDTE")).ToString & "</NroDoc>"
                        xdetalle += "<TasaImp>" & CDbl(IIf(DBNull.Value.Equals(fila("TasaImp")), 0, fila("TasaImp"))).ToString & "</TasaImp>"
                        ' A NULL issue date becomes an empty string, and Convert.ToDateTime then
                        ' throws. The catch below turns that into a new exception, so the whole
                        ' book fails.
                        xdetalle += "<FchDoc>" & Convert.ToDateTime(IIf(DBNull.Value.Equals(fila("Femision")), "", fila("Femision"))).ToString("yyyy-MM-dd") & "</FchDoc>"
                        xdetalle += "<RUTDoc>" & IIf(DBNull.Value.Equals(fila("RutReceptor")), "", fila("RutReceptor")).ToString.Trim.ToUpper & "</RUTDoc>"
                        xdetalle += "<RznSoc>" & IIf(DBNull.Value.Equals(fila("Rsocial")), "", fila("Rsocial")).ToString.Trim.ToUpper & "</RznSoc>"

                        xdetalle += "<MntExe>" & CDbl(IIf(DBNull.Value.Equals(fila("exento")), 0, fila("exento"))).ToString & "</MntExe>"
                        xdetalle += "<MntNeto>" & CDbl(IIf(DBNull.Value.Equals(fila("Neto")), 0, fila("Neto"))).ToString & "</MntNeto>"
                        ' A positive non-recoverable VAT amount forces MntIVA to 0. The amount is
                        ' then reported inside IVANoRec instead of as regular VAT.
                        If Val(IIf(DBNull.Value.Equals(fila("IvaNRMonto")), 0, fila("IvaNRMonto"))) > 0 Then
                            xdetalle += "<MntIVA>0</MntIVA>"
                        Else
                            xdetalle += "<MntIVA>" & CDbl(IIf(DBNull.Value.Equals(fila("Iva")), 0, fila("Iva"))).ToString & "</MntIVA>"
                        End If

                        If Val(IIf(DBNull.Value.Equals(fila("IvaNRMonto")), 0, fila("IvaNRMonto"))) > 0 Then
                            xdetalle += "<IVANoRec>"
                            ' A CodMotivo of zero or NULL falls back to code 2. For example,
                            ' IvaNRMonto 500 with a NULL CodMotivo writes CodIVANoRec 2 and
                            ' MntIVANoRec 500.
                            If IIf(DBNull.Value.Equals(fila("CodMotivo")), 0, fila("CodMotivo")) > 0 Then
                                xdetalle += "<CodIVANoRec>" & IIf(DBNull.Value.Equals(fila("CodMotivo")), 0, fila("CodMotivo")).ToString & "</CodIVANoRec>"
                            Else
                                xdetalle += "<CodIVANoRec>2</CodIVANoRec>"
                            End If
                            xdetalle += "<MntIVANoRec>" & CDbl(IIf(DBNull.Value.Equals(fila("IvaNRMonto")), 0, fila("IvaNRMonto"))).ToString & "</MntIVANoRec>"
                            xdetalle += "</IVANoRec>"
                        End If
                        ' impuestos detalle

                        Abre_Coneccion(False)
                        Dim Commandlibdetalleimp As New SqlCommand
                        Commandlibdetalleimp.CommandText = String.Format("exec TORVEREX_FE_Librodetalleimp_buscar @idLBRDetalle")
                        ' Extra taxes are fetched per detail line by its idLBRDetalle, which is
                        ' passed as a parameter. A NULL id becomes 0.
                        Commandlibdetalleimp.Parameters.AddWithValue("@idLBRDetalle", IIf(DBNull.Value.Equals(fila("idLBRDetalle")), 0, fila("idLBRDetalle")))
                        Commandlibdetalleimp.Connection = Conn
                        Dim readerlibdetalleimp As SqlDataReader = Commandlibdetalleimp.ExecuteReader
                        If readerlibdetalleimp.HasRows Then
                            While (readerlibdetalleimp.Read())
                                xdetalle += "<OtrosImp>"

                                xdetalle += "<CodImp>" & IIf(DBNull.Value.Equals(readerlibdetalleimp("CodImp")), 0, readerlibdetalleimp("CodImp")).ToString & "</CodImp>"
                                ' Only the tax rate has commas replaced by dots. Under a culture
                                ' whose decimal separator is a comma, 19.5 is formatted as 19,5
                                ' and written as 19.5.
                                xdetalle += "<TasaImp>" & CDbl(IIf(DBNull.Value.Equals(readerlibdetalleimp("TasaImp")), 0, readerlibdetalleimp("TasaImp"))).ToString.Replace(",", ".") & "</TasaImp>"
                                xdetalle += "<MntImp>" & CDbl(IIf(DBNull.Value.Equals(readerlibdetalleimp("MntImp")), 0, readerlibdetalleimp("MntImp"))).ToString & "</MntImp>"
                                xdetalle += "</OtrosImp>"

                            End While
                        End If
                        readerlibdetalleimp.Close()
                        Cierra_Coneccion()

                        ' IVARetTotal is added only for a positive retained amount, so a zero or
                        ' NULL value leaves it out.
                        If Val(IIf(DBNull.Value.Equals(fila("IvaRet")), 0, fila("IvaRet"))) > 0 Then
                            xdetalle += "<IVARetTotal>" & CDbl(IIf(DBNull.Value.Equals(fila("IvaRet")), 0, fila("IvaRet"))).ToString & "</IVARetTotal>"
                        End If
                        ' MntTotal always closes the detail block after any OtrosImp and
                        ' IVARetTotal elements, keeping a fixed element order inside Detalle.
                        xdetalle += "<MntTotal>" & CDbl(IIf(DBNull.Value.Equals(fila("Total")), 0, fila("Total"))).ToString & "</MntTotal>"
                        xdetalle += "</Detalle>"

                    Next
                End If
            Else
                readerlibdetbuscar.Close()
                Cierra_Coneccion()
            End If

        Catch ex As Exception
            ' Closing the connection here covers failures that happen while a command or reader
            ' still holds Conn open. It runs before the exception is rethrown.
            If Conn IsNot Nothing Then Cierra_Coneccion()
            Throw New Exception(ex.Message)
        End Try

        Dim xml As String = ""
        ' The root declares the namespace and schema location, and the book's version attribute is
        ' 1.0. Only fragments built without error reach this point.
        xml = "<LibroCompraVenta xmlns=""http://www.sii.cl/SiiDte"" xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" version=""1.0"" xsi:schemaLocation=""http://www.sii.cl/SiiDte LibroCV_v10.xsd"" >"
        ' EnvioLibro has a fixed ID of LC, so every book produced here uses the same ID value.
        xml += "<EnvioLibro ID=""LC"">"

        ' The caratula must come first, followed by the optional summary and then the details.
        ' This order is why the three fragments are kept separate until now.
        xml += xcaratula

        xml += xresumen
        xml += xdetalle
        xml += "</EnvioLibro>"
        xml += "</LibroCompraVenta>"
        ' The whole XML string, including the root tags, passes through remplazacaracter2 before
        ' it is returned to the caller.
        Return remplazacaracter2(xml)
    End Function
#End Region

End Class
