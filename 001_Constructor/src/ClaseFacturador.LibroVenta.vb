' Builds the sales book XML (LibroCompraVenta with operation VENTA) for one book id and returns it
' as a string. construirlibventa first reads the issuer data. It then reads the book header, a
' per-document-type summary and per-document detail rows from stored procedures over the shared
' Conn connection, opening it with Abre_Coneccion and closing it with Cierra_Coneccion around each
' query. The three fragments are built as separate strings and are joined into the EnvioLibro
' element only at the end, after which remplazacaracter processes the whole text. Document type 43
' pulls extra liquidation data through nested queries while the code loops over an already loaded
' DataTable.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports System.Data.DataTable
Imports System.Drawing.Printing
Imports System.Xml
Imports System.Xml.XPath
Imports System.Data.SqlClient
Imports Constructor.DTE_CLS
Imports Newtonsoft.Json
Partial Public Class ClaseFacturador


#Region "LIBRO COMPRA/VENTA"
    ''' <summary>
    ''' Returns the complete XML text for book idlib. Any failure is rethrown as a plain Exception
    ''' that carries only the original message, so callers never see the original exception type.
    ''' </summary>
    Public Shared Function construirlibventa(ByVal idlib As Long) As String
        'EMISOR
        Dim rut As String, rutenvia As String, fecharesol As String, nroresol As String
        Dim tablaemisor As New DataTable
        Try
            tablaemisor = DTE_DAOObtenerEmisor()
            If tablaemisor IsNot Nothing AndAlso tablaemisor.Rows.Count > 0 Then
                ' If there are several issuer rows, each pass overwrites the variables, so the
                ' last row's values are used. Null columns become empty strings and the other
                ' values are upper-cased.
                For Each filaemisor As DataRow In tablaemisor.Rows
                    rut = IIf(DBNull.Value.Equals(filaemisor("RUT")), "", filaemisor("RUT").ToString.ToUpper)
                    rutenvia = IIf(DBNull.Value.Equals(filaemisor("RUT_ENVIA")), "", filaemisor("RUT_ENVIA").ToString.ToUpper)

                    fecharesol = IIf(DBNull.Value.Equals(filaemisor("FECHA_RESOLUCION")), "", filaemisor("FECHA_RESOLUCION").ToString.ToUpper)
                    nroresol = IIf(DBNull.Value.Equals(filaemisor("NRO_RESOLUCION")), "", filaemisor("NRO_RESOLUCION").ToString.ToUpper)

                Next
            Else
                ' Without an issuer row no caratula can be built, so the method stops before it
                ' reads any book table.
                Throw New Exception("No es posible Generar Caratula , No se encontro datos de Emisor")
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try


        'CARATULA DEL LIBRO

        Dim periodo As String = "", mes As String = "", ano As String = "", tipo As String = "", tipoenvio As String = "", Folionotificacion As String = "", CodAutRec As String = "", nrosegmento As String = ""

        'GENERAR DETALLE DEL LIBRO DE VENTAS

        Dim Caratula As String = "", ResumenPeriodo As String = "", Detalle As String = ""

        Try

            ' Each query opens Conn, reads from it and closes it again before the next step, and
            ' each reader is closed before Cierra_Coneccion is called.
            Abre_Coneccion(False)
            Dim cn As New SqlCommand
            cn.CommandText = "exec TORVEREX_FE_librocabeza_editar @idlib"
            cn.Parameters.AddWithValue("@idlib", idlib)
            cn.Connection = Conn
            Dim dr As SqlDataReader
            dr = cn.ExecuteReader
            'periodo, mes, ano, tipo, tipoenvio 

            If dr.Read Then
                ' Only the first header row is used. If the procedure returns none, every header
                ' value stays an empty string and nrosegmento stays empty, yet the caratula is
                ' still built.
                periodo = IIf(DBNull.Value.Equals(dr("Libro")), "", dr("Libro"))
                ano = IIf(DBNull.Value.Equals(dr("ano")), "", dr("ano"))
                mes = IIf(DBNull.Value.Equals(dr("mes")), "", dr("mes"))
                tipo = IIf(DBNull.Value.Equals(dr("tipo")), "", dr("tipo"))
                tipoenvio = IIf(DBNull.Value.Equals(dr("tipoenvio")), "", dr("tipoenvio"))
                Folionotificacion = IIf(DBNull.Value.Equals(dr("Folionotificacion")), "", dr("Folionotificacion"))
                CodAutRec = IIf(DBNull.Value.Equals(dr("CodAutRec")), "", dr("CodAutRec"))
                nrosegmento = "0"
            End If
            dr.Close()
            Cierra_Coneccion()


            Caratula &= "<Caratula>"
            Caratula &= "<RutEmisorLibro>" & rut & "</RutEmisorLibro>"
            Caratula &= "<RutEnvia>" & rutenvia & "</RutEnvia>"
            ' The month is left-padded to two digits, so mes "7" becomes "07" and mes "12" stays
            ' "12".
            Caratula &= "<PeriodoTributario>" & ano & "-" & mes.PadLeft(2, "0"c) & "</PeriodoTributario>"
            Caratula &= "<FchResol>" & fecharesol & "</FchResol>"
            Caratula &= "<NroResol>" & nroresol & "</NroResol>"
            Caratula &= "<TipoOperacion>VENTA</TipoOperacion>"
            ' Type and send mode are trimmed and upper-cased both when written and when compared
            ' below, so "parcial " and "PARCIAL" take the same branch.
            Caratula &= "<TipoLibro>" & tipo.Trim.ToUpper & "</TipoLibro>"
            Caratula &= "<TipoEnvio>" & tipoenvio.Trim.ToUpper & "</TipoEnvio>"
            ' NroSegmento is added only for PARCIAL sends, FolioNotificacion only for ESPECIAL
            ' books, and CodAutRec only for RECTIFICA books whose code is not blank.
            If tipoenvio.Trim.ToUpper = "PARCIAL" Then Caratula &= "<NroSegmento>" & nrosegmento & "</NroSegmento>"
            If tipo.Trim.ToUpper = "ESPECIAL" Then Caratula &= "<FolioNotificacion>" & Folionotificacion & "</FolioNotificacion>"
            If tipo.Trim.ToUpper = "RECTIFICA" And CodAutRec.Trim.Length > 0 Then Caratula &= "<CodAutRec>" & CodAutRec & "</CodAutRec>"
            Caratula &= "</Caratula>"
            'comienza resumen


            ResumenPeriodo = ""

            Dim ResumenPeriodotabla As New DataTable


            Abre_Coneccion(False)
            Dim cmd3 As New SqlCommand
            cmd3.CommandText = "exec TORVEREX_FE_librodetalle_resumen @idlib"
            cmd3.Parameters.AddWithValue("@idlib", idlib)
            cmd3.Connection = Conn
            Dim dr3 As SqlDataReader
            dr3 = cmd3.ExecuteReader
            ' If the summary procedure returns no rows, ResumenPeriodo stays empty and no summary
            ' element is written at all.
            If dr3.HasRows = True Then
                ResumenPeriodo = "<ResumenPeriodo>"
                ' The rows are loaded into a DataTable and the reader is closed before the loop,
                ' which frees Conn for the nested liquidation query opened inside it.
                ResumenPeriodotabla.Load(dr3)
                dr3.Close()
                Cierra_Coneccion()

                If ResumenPeriodotabla.Rows.Count > 0 Then
                    For Each fila3 As DataRow In ResumenPeriodotabla.Rows

                        ResumenPeriodo &= "<TotalesPeriodo>"
                        ' Each summary row becomes one TotalesPeriodo block. Null counts and
                        ' amounts are written as 0 rather than being left out.
                        ResumenPeriodo &= "<TpoDoc>" & IIf(DBNull.Value.Equals(fila3("Tipodte")), 0, fila3("Tipodte")).ToString & "</TpoDoc>"
                        ResumenPeriodo &= "<TotDoc>" & IIf(DBNull.Value.Equals(fila3("Totdoc")), 0, fila3("Totdoc")).ToString & "</TotDoc>"
                        ResumenPeriodo &= "<TotMntExe>" & CDbl(IIf(DBNull.Value.Equals(fila3("TotMntExe")), 0, fila3("TotMntExe"))).ToString & "</TotMntExe>"
                        ResumenPeriodo &= "<TotMntNeto>" & CDbl(IIf(DBNull.Value.Equals(fila3("TotMntNeto")), 0, fila3("TotMntNeto"))).ToString & "</TotMntNeto>"
                        ResumenPeriodo &= "<TotMntIVA>" & CDbl(IIf(DBNull.Value.Equals(fila3("TotMntIVA")), 0, fila3("TotMntIVA"))).ToString & "</TotMntIVA>"
                        ' TotCredEC is written only when it is positive, so a null or zero value
                        ' leaves the element out.
                        If IIf(DBNull.Value.Equals(fila3("TotCredEC")), 0, fila3("TotCredEC")) > 0 Then ResumenPeriodo &= "<TotCredEC>" & CDbl(IIf(DBNull.Value.Equals(fila3("TotCredEC")), 0, fila3("TotCredEC"))).ToString & "</TotCredEC>"
                        ' For document type 43, liquidation totals go between the credit element
                        ' and TotMntTotal. The query is keyed by the book id, not by the summary
                        ' row, so a type-43 summary row receives every row the query returns.
                        If Val(IIf(DBNull.Value.Equals(fila3("Tipodte")), 0, fila3("Tipodte"))) = 43 Then

                            Abre_Coneccion(False)
                            Dim cmd33 As New SqlCommand
                            cmd33.CommandText = "exec TORVEREX_FE_Librodetalle_resumenLiq @idlib"
                            cmd33.Parameters.AddWithValue("@idlib", idlib)
                            cmd33.Connection = Conn
                            Dim dr33 As SqlDataReader
                            dr33 = cmd33.ExecuteReader
                            If dr33.HasRows = True Then

                                While dr33.Read
                                    ' Each returned row produces its own TotLiquidaciones element.
                                    ResumenPeriodo &= "<TotLiquidaciones>"
                                    ResumenPeriodo &= "<TotValComNeto>" & IIf(DBNull.Value.Equals(dr33("TotValComNeto")), 0, dr33("TotValComNeto")).ToString & "</TotValComNeto>"
                                    ResumenPeriodo &= "<TotValComExe>" & IIf(DBNull.Value.Equals(dr33("TotValComExe")), 0, dr33("TotValComExe")).ToString & "</TotValComExe>"
                                    ResumenPeriodo &= "<TotValComIVA>" & CDbl(IIf(DBNull.Value.Equals(dr33("TotValComIVA")), 0, dr33("TotValComIVA"))).ToString & "</TotValComIVA>"
                                    ResumenPeriodo &= "</TotLiquidaciones>"
                                End While

                            End If
                            dr33.Close()
                            Cierra_Coneccion()


                        End If

                        ' TotMntTotal always closes the block, after any liquidation totals.
                        ResumenPeriodo &= "<TotMntTotal>" & CDbl(IIf(DBNull.Value.Equals(fila3("TotMntTotal")), 0, fila3("TotMntTotal"))).ToString & "</TotMntTotal>"


                        ResumenPeriodo &= "</TotalesPeriodo>"
                    Next
                End If

                ResumenPeriodo &= "</ResumenPeriodo>"
            Else
                dr3.Close()
                Cierra_Coneccion()
            End If


            'comienza detalle

            Detalle = ""

            Dim Detalletabla As New DataTable


            Abre_Coneccion(False)
            Dim cmd4 As New SqlCommand
            cmd4.CommandText = "exec TORVEREX_FE_librodetalle_buscar @idlib"
            cmd4.Parameters.AddWithValue("@idlib", idlib)
            cmd4.Connection = Conn
            Dim dr4 As SqlDataReader
            dr4 = cmd4.ExecuteReader
            If dr4.HasRows = True Then


                Detalletabla.Load(dr4)
                dr4.Close()
                Cierra_Coneccion()

                ' Each detail row becomes one Detalle element. Text fields are trimmed and
                ' upper-cased, and amounts pass through CDbl, so they print with the default
                ' Double format and no group separators.
                If Detalletabla.Rows.Count > 0 Then
                    For Each fila4 As DataRow In Detalletabla.Rows
                        Detalle &= "<Detalle>"
                        Detalle &= "<TpoDoc>" & IIf(DBNull.Value.Equals(fila4("Tipodte")), 0, fila4("Tipodte")).ToString & "</TpoDoc>"
                        Detalle &= "<NroDoc>" & IIf(DBNull.Value.Equals(fila4("FolioDTE")), 0, fila4("FolioDTE")).ToString & "</NroDoc>"
                        Detalle &= "<TasaImp>" & CDbl(IIf(DBNull.Value.Equals(fila4("TasaImp")), 0, fila4("TasaImp"))).ToString & "</TasaImp>"
                        ' Femision is written as yyyy-MM-dd, which drops any stored time of day.
                        Detalle &= "<FchDoc>" & Convert.ToDateTime(IIf(DBNull.Value.Equals(fila4("Femision")), "", fila4("Femision"))).ToString("yyyy-MM-dd") & "</FchDoc>"
                        Detalle &= "<RUTDoc>" & IIf(DBNull.Value.Equals(fila4("RutReceptor")), "", fila4("RutReceptor")).ToString.Trim.ToUpper & "</RUTDoc>"
                        Detalle &= "<RznSoc>" & IIf(DBNull.Value.Equals(fila4("Rsocial")), "", fila4("Rsocial")).ToString.Trim.ToUpper & "</RznSoc>"
                        Detalle &= "<MntExe>" & CDbl(IIf(DBNull.Value.Equals(fila4("exento")), 0, fila4("exento"))).ToString & "</MntExe>"
                        Detalle &= "<MntNeto>" & CDbl(IIf(DBNull.Value.Equals(fila4("Neto")), 0, fila4("Neto"))).ToString & "</MntNeto>"
                        Detalle &= "<MntIVA>" & CDbl(IIf(DBNull.Value.Equals(fila4("Iva")), 0, fila4("Iva"))).ToString & "</MntIVA>"

                        ' CredEC is written only when the construction credit is positive, just
                        ' like TotCredEC in the summary.
                        If CDbl(IIf(DBNull.Value.Equals(fila4("CredConstruc")), 0, fila4("CredConstruc"))) > 0 Then Detalle &= "<CredEC>" & CDbl(IIf(DBNull.Value.Equals(fila4("CredConstruc")), 0, fila4("CredConstruc"))).ToString & "</CredEC>"


                        ' Type-43 detail rows fetch their own liquidations by the row's
                        ' idLBRDetalle, with 0 used when that id is null.
                        If Val(IIf(DBNull.Value.Equals(fila4("Tipodte")), 0, fila4("Tipodte"))) = 43 Then

                            Abre_Coneccion(False)
                            Dim cmd44 As New SqlCommand
                            cmd44.CommandText = "exec TORVEREX_FE_librodetalleliquidacion_buscar @idLBRDetalle"
                            cmd44.Parameters.AddWithValue("@idLBRDetalle", IIf(DBNull.Value.Equals(fila4("idLBRDetalle")), 0, fila4("idLBRDetalle")))
                            cmd44.Connection = Conn
                            Dim dr44 As SqlDataReader
                            dr44 = cmd44.ExecuteReader
                            If dr44.HasRows = True Then

                                While dr44.Read
                                    Detalle &= "<Liquidaciones>"
                                    Detalle &= "<RutEmisor>" & IIf(DBNull.Value.Equals(dr44("RutEmisor")), "", dr44("RutEmisor")).ToString & "</RutEmisor>"
                                    ' ValComNeto and ValComExe replace a decimal comma with a dot,
                                    ' so a culture that prints 1234,5 gives 1234.5. The other
                                    ' amounts keep whatever separator the current culture
                                    ' produces.
                                    Detalle &= "<ValComNeto>" & CDbl(IIf(DBNull.Value.Equals(dr44("ValComNeto")), 0, dr44("ValComNeto"))).ToString.Replace(",", ".") & "</ValComNeto>"
                                    Detalle &= "<ValComExe>" & CDbl(IIf(DBNull.Value.Equals(dr44("ValComExe")), 0, dr44("ValComExe"))).ToString.Replace(",", ".") & "</ValComExe>"
                                    Detalle &= "<ValComIVA>" & CDbl(IIf(DBNull.Value.Equals(dr44("ValComIVA")), 0, dr44("ValComIVA"))).ToString & "</ValComIVA>"
                                    Detalle &= "</Liquidaciones>"
                                End While

                            End If
                            dr44.Close()
                            Cierra_Coneccion()


                        End If

                        Detalle &= "<MntTotal>" & CDbl(IIf(DBNull.Value.Equals(fila4("Total")), 0, fila4("Total"))).ToString & "</MntTotal>"

                        Detalle &= "</Detalle>"

                    Next
                End If

            Else
                dr4.Close()
                Cierra_Coneccion()

            End If

        Catch ex As Exception
            ' Closing the connection here releases Conn when a query or conversion throws partway
            ' through, before the message is rethrown.
            If Conn IsNot Nothing Then Cierra_Coneccion()
            Throw New Exception(ex.Message)
        End Try

        Dim xml As String = ""
        ' The fragments are joined in a fixed order (caratula, summary, detail) inside an
        ' EnvioLibro element with ID LV. An empty ResumenPeriodo or Detalle simply adds nothing.
        xml = "<LibroCompraVenta xmlns=""http://www.sii.cl/SiiDte"" xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" version=""1.0"" xsi:schemaLocation=""http://www.sii.cl/SiiDte LibroCV_v10.xsd"" >"
        xml &= "<EnvioLibro ID=""LV"">"
        xml &= Caratula & ResumenPeriodo & Detalle
        xml &= "</EnvioLibro>"
        xml &= "</LibroCompraVenta>"

        ' remplazacaracter is applied to the finished document as a whole, including the root and
        ' header markup built above.
        Return remplazacaracter(xml)


    End Function


#End Region

End Class
