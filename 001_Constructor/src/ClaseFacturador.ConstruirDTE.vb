' Builds the XML text of an electronic tax document from a saved sale record.
' contruirdteexportacion handles export types 110, 111 and 112, and contruirdte handles domestic
' types. Each method reads the header through TORVEREX_FEVentadoccabeza_Editar, the issuer from
' TORVEREX_ObtenerParametrosEmpresa, and the references and detail lines through their own
' procedures, with settings from Opciones. From these it fills a tree of DTEDefType classes.
' Queries run on the shared Conn, each block between Abre_Coneccion and Cierra_Coneccion. The
' finished tree is serialized with XmlSerializer, its namespace prefix and declarations are
' stripped, and the text goes through remplazacaracter before it is returned.
Imports Constructor.ModuloConstructor
Imports System.Math
Imports System.Xml
Imports System.IO
Imports System.Xml.Serialization
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data
Imports System.Data.SqlClient
Imports System.Text
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Net.WebRequestMethods
Imports System.Security.Cryptography
Imports Microsoft.Office.Interop

Partial Public Class ClaseFacturador

    ''' <summary>
    ''' Reads the saved sale record iddtecabeza and returns the export document XML for types 110,
    ''' 111 or 112. The folio argument fills only the Folio element, while the ID attribute is built
    ''' from the Folio stored in the record. The header, references, totals, other-currency block
    ''' and detail lines are filled in that order, then serialized. If the header query returns no
    ''' row, the header fields stay unset and the method still goes on to the later queries.
    ''' </summary>
    Public Shared Function contruirdteexportacion(ByVal folio As String, ByVal iddtecabeza As Long) As String

        ' Val of the Long is zero only for id 0, so a record that was never saved is refused
        ' before any query runs.
        If Val(iddtecabeza) = 0 Then Throw New System.Exception("Debe Grabar Documento")
        Dim ID As String = ""
        Dim wdteDoc As New DTEDefTypeExportaciones
        Dim wdteDocEncabezado As New DTEDefTypeExportacionesEncabezado
        Dim wdteDocEncabezadoIdDoc As New DTEDefTypeExportacionesEncabezadoIdDoc
        Dim tip, doc, desc As String
        Dim indicador As Integer = 0
        Dim acumNeto, acumIva, acumiva2, acumiva3, acumexento, total, totfac, acumtot As Double
        Dim tipomoneda As String = ""
        Dim tipomonedadef As String = ""
        Dim tpocambio As String = ""
        ' totdolares holds the total converted by the exchange rate, as text. It stays empty when
        ' the header query finds no row, and that empty text then goes into both other-currency
        ' amounts.
        Dim totdolares As String = ""
        acumNeto = 0
        acumIva = 0
        acumexento = 0
        acumiva2 = 0
        acumiva3 = 0
        acumtot = 0
        total = 0
        tip = ""
        desc = ""

        ' The header reader rs2 stays open through most of the method, because the receiver,
        ' transport and amount fields are read from it further down. It is closed only after the
        ' amount columns have been copied.
        Abre_Coneccion(False)

        Dim com As New SqlCommand
        com.CommandText = "exec TORVEREX_FEVentadoccabeza_Editar @Cliente, @Empresa, @IdCabeza"
        com.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        com.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        com.Parameters.AddWithValue("@IdCabeza", iddtecabeza)
        com.Connection = Conn
        Dim rs2 = com.ExecuteReader
        If rs2.Read Then
            ' tip is a String, so a null TipoDTE becomes "0", which matches no case of the type
            ' Select below.
            tip = IIf(DBNull.Value.Equals(rs2.Item("TipoDTE")) = True, 0, rs2.Item("TipoDTE"))
            doc = IIf(DBNull.Value.Equals(rs2.Item("Folio")) = True, "0", rs2.Item("Folio"))
            ' The ID pads the type to three digits and the stored folio to nine: type "110" and
            ' folio "45" give "T110F000000045". A folio longer than nine characters is kept whole,
            ' because PadLeft never shortens text.
            ID = "T" & tip.PadLeft(3, "0") & "F" & doc.PadLeft(9, "0")
            ' A null description becomes the text "0". The last detail line then takes that text
            ' as its DscItem when its own DscItem is empty.
            desc = IIf(DBNull.Value.Equals(rs2.Item("Descripcion")) = True, 0, rs2.Item("Descripcion"))
            ' The document currency name is trimmed and upper-cased so it can match the case
            ' labels of the currency Select used for the totals.
            tipomoneda = IIf(DBNull.Value.Equals(rs2.Item("tpoMoneda2")) = True, "", rs2.Item("tpoMoneda2").ToString.Trim.ToUpper)
            tpocambio = IIf(DBNull.Value.Equals(rs2.Item("TpoCambio")) = True, 0, rs2.Item("TpoCambio"))
            ' The product uses a TpoCambio of 1 when it is null, so the total stands unconverted,
            ' and a MntTotal of 0 when it is null. For example, TpoCambio 950 and MntTotal 12 give
            ' 11400. The result is first stored in the String variable and then parsed back with
            ' CDbl on the next line.
            totdolares = IIf(DBNull.Value.Equals(rs2.Item("TpoCambio")) = True, 1, rs2.Item("TpoCambio")) * IIf(DBNull.Value.Equals(rs2.Item("MntTotal")) = True, 0, rs2.Item("MntTotal"))
            ' The amount is written in the invariant culture, keeping its decimals and with no group
            ' separators. For example, 95050.4 becomes "95050.4".
            totdolares = CDbl(totdolares).ToString(Globalization.CultureInfo.InvariantCulture)
            ' The company's default currency, read from Opciones, later sets the TpoMoneda of the
            ' other-currency block, not the TpoMoneda of the totals.
            Abre_Coneccion(False)
            Dim com2 As New SqlCommand
            com2.CommandText = "SELECT TipoMonedaPredet FROM Opciones WHERE Cliente=@Cliente and Empresa=@Empresa"
            com2.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            com2.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            com2.Connection = Conn
            Dim rs3 = com2.ExecuteReader
            ' Only the first Opciones row for this client and company is used. With no row,
            ' tipomonedadef stays empty and the other-currency block gets no TpoMoneda.
            If rs3.Read Then
                tipomonedadef = IIf(DBNull.Value.Equals(rs3.Item("TipoMonedaPredet")) = True, "", rs3.Item("TipoMonedaPredet").ToString.Trim.ToUpper)
            End If
            rs3.Close()
            wdteDoc.ID = ID

            'ESTRUCUTRA DOCUMENTO 
            Select Case tip
                ' Only the three export types are mapped. Any other stored type leaves TipoDTE at
                ' the value a new IdDoc object starts with.
                Case "110"
                    wdteDocEncabezadoIdDoc.TipoDTE = EXPType.Item110
                Case "111"
                    wdteDocEncabezadoIdDoc.TipoDTE = EXPType.Item111
                Case "112"
                    wdteDocEncabezadoIdDoc.TipoDTE = EXPType.Item112
            End Select
            ' The caller's folio, not the stored folio used in the ID, becomes the Folio element.
            wdteDocEncabezadoIdDoc.Folio = folio.ToString()
            ' A null FchEmis reaches Convert.ToDateTime as an empty string, which throws a
            ' FormatException, so the record must carry an issue date. The same holds for FchVenc
            ' below. Dates are written as yyyy-MM-dd, with month and day padded to two digits.
            wdteDocEncabezadoIdDoc.FchEmis = Convert.ToDateTime(IIf(DBNull.Value.Equals(rs2.Item("FchEmis")) = True, "", rs2.Item("FchEmis"))).ToString("yyyy-MM-dd")

            wdteDocEncabezadoIdDoc.FchVenc = Convert.ToDateTime(IIf(DBNull.Value.Equals(rs2.Item("FchVenc")) = True, "", rs2.Item("FchVenc"))).ToString("yyyy-MM-dd")
            ' In the export document FchVenc is always marked present. contruirdte, by contrast,
            ' emits it only when the column is non-null.
            wdteDocEncabezadoIdDoc.FchVencSpecified = True

            wdteDocEncabezadoIdDoc.IndServicioSpecified = True
            '1 Servicios periodicidad mensual      
            '2 Biendes salvo indicación en detalle
            '3 Servicios períodos distintos
            '4 Ventas de Servicios (Se reemplaza el Número 4 que era venta de activo fijo).
            '5 Traslado de bienes 
            '6 Ventas realizadss por empresas emarcadas como
            '7 Consignacón recepción 
            '8 Conseñación Entrega        
            Dim Serv = Val(IIf(DBNull.Value.Equals(rs2.Item("IndServicio")) = True, "1", rs2.Item("IndServicio")))
            ' Only indicator values 3, 4 and 5 set IndServicio. IndServicioSpecified is already
            ' True, so any other value, including the null default of 1, is still emitted with the
            ' enum's starting value.
            If Serv = 3 Then
                wdteDocEncabezadoIdDoc.IndServicio = DTEDefTypeExportacionesEncabezadoIdDocIndServicio.Item3
            ElseIf Serv = 4 Then
                wdteDocEncabezadoIdDoc.IndServicio = DTEDefTypeExportacionesEncabezadoIdDocIndServicio.Item4
            ElseIf Serv = 5 Then
                wdteDocEncabezadoIdDoc.IndServicio = DTEDefTypeExportacionesEncabezadoIdDocIndServicio.Item5
            End If

            '1 = Contado
            '2 = Crédito
            '3 = Sin Costo (Entrega gratuita)

            Dim FmaPago = IIf(DBNull.Value.Equals(rs2.Item("FmaPago")) = True, "1", rs2.Item("FmaPago"))
            ' FmaPago may hold a number or text here, and the comparisons with "1", "2" and "3"
            ' rely on late-bound conversion. Any value that is not recognized falls back to Item1,
            ' the same as "1".
            If FmaPago = "1" Then
                wdteDocEncabezadoIdDoc.FmaPago = DTEDefTypeExportacionesEncabezadoIdDocFmaPago.Item1
            ElseIf FmaPago = "2" Then
                wdteDocEncabezadoIdDoc.FmaPago = DTEDefTypeExportacionesEncabezadoIdDocFmaPago.Item2
            ElseIf FmaPago = "3" Then
                wdteDocEncabezadoIdDoc.FmaPago = DTEDefTypeExportacionesEncabezadoIdDocFmaPago.Item3
            Else
                wdteDocEncabezadoIdDoc.FmaPago = DTEDefTypeExportacionesEncabezadoIdDocFmaPago.Item1
            End If

            wdteDocEncabezadoIdDoc.FmaPagoSpecified = True

            ' The export payment form is emitted only when the column is non-null and not zero. A
            ' null becomes "0" and fails the test.
            If IIf(DBNull.Value.Equals(rs2.Item("FmaPagExp")) = True, "0", rs2.Item("FmaPagExp")) <> 0 Then
                wdteDocEncabezadoIdDoc.FmaPagExp = IIf(DBNull.Value.Equals(rs2.Item("FmaPagExp")) = True, "1", rs2.Item("FmaPagExp"))

            End If
            ' TipoDespacho is emitted only for a positive value. Zero, null or non-numeric text
            ' marks it as absent.
            If Val(IIf(DBNull.Value.Equals(rs2.Item("tipodespacho")) = True, "0", rs2.Item("tipodespacho"))) > 0 Then
                wdteDocEncabezadoIdDoc.TipoDespacho = IIf(DBNull.Value.Equals(rs2.Item("TipoDespacho")) = True, "0", rs2.Item("TipoDespacho"))
                wdteDocEncabezadoIdDoc.TipoDespachoSpecified = True
            Else
                wdteDocEncabezadoIdDoc.TipoDespachoSpecified = False
            End If

            wdteDocEncabezado.IdDoc = wdteDocEncabezadoIdDoc

            Dim wdteDocEncabezadoEmisor As New DTEDefTypeExportacionesEncabezadoEmisor()
            ' Issuer data comes from the first row of TORVEREX_ObtenerParametrosEmpresa. An empty
            ' activity code, or no row at all, stops the build with an exception. All issuer
            ' fields are upper-cased, the e-mail address included.
            Dim dtgen = TORVEREX_ObtenerParametrosEmpresa()
            If dtgen.Rows.Count > 0 Then
                If dtgen.Rows(0)("CodigoActiv").ToString.ToUpper = "" Then
                    Throw New System.Exception("Debe registrar el Codigo de Actividad Economica de su Empresa")
                End If
                wdteDocEncabezadoEmisor.RUTEmisor = dtgen.Rows(0)("rut").ToString.ToUpper
                wdteDocEncabezadoEmisor.RznSoc = dtgen.Rows(0)("RazonSocial").ToString.ToUpper
                wdteDocEncabezadoEmisor.GiroEmis = dtgen.Rows(0)("Giro").ToString.ToUpper
                wdteDocEncabezadoEmisor.Acteco = New String() {dtgen.Rows(0)("CodigoActiv").ToString.ToUpper}
                wdteDocEncabezadoEmisor.DirOrigen = dtgen.Rows(0)("Direccion").ToString.ToUpper
                wdteDocEncabezadoEmisor.CmnaOrigen = dtgen.Rows(0)("comuna").ToString.ToUpper
                wdteDocEncabezadoEmisor.CiudadOrigen = dtgen.Rows(0)("ciudad").ToString.ToUpper
                wdteDocEncabezadoEmisor.CorreoEmisor = dtgen.Rows(0)("Email").ToString.ToUpper

                wdteDocEncabezadoEmisor.Telefono = New String() {dtgen.Rows(0)("Fonos").ToString.ToUpper}
                ' CdgVendedor is the shared VELTEVIK_UsuarioNombre value, not a column of the
                ' record.
                wdteDocEncabezadoEmisor.CdgVendedor = VELTEVIK_UsuarioNombre

            Else
                Throw New System.Exception("No Existen Datos de Emisor")
            End If

            wdteDocEncabezado.Emisor = wdteDocEncabezadoEmisor


            Dim wdteDocEncabezadoReceptor As New DTEDefTypeExportacionesEncabezadoReceptor

            ' The receiver's RUT is the fixed value written here, not the record's RutRecep, which
            ' contruirdte uses. The other receiver fields still come from the record, each
            ' defaulting to empty text when null.
            wdteDocEncabezadoReceptor.RUTRecep = "55555555-5"
            ' Val turns a null or non-numeric internal code into 0.
            wdteDocEncabezadoReceptor.CdgIntRecep = Val(IIf(DBNull.Value.Equals(rs2.Item("CdgIntRecep")) = True, "0", rs2.Item("CdgIntRecep")))

            wdteDocEncabezadoReceptor.RznSocRecep = IIf(DBNull.Value.Equals(rs2.Item("RznSocRecep")) = True, "", rs2.Item("RznSocRecep").ToString.Trim.ToUpper)
            wdteDocEncabezadoReceptor.GiroRecep = IIf(DBNull.Value.Equals(rs2.Item("GiroRecep")) = True, "", rs2.Item("GiroRecep").ToString.Trim.ToUpper)
            wdteDocEncabezadoReceptor.DirRecep = IIf(DBNull.Value.Equals(rs2.Item("DirRecep")) = True, "", rs2.Item("DirRecep").ToString.Trim.ToUpper)
            wdteDocEncabezadoReceptor.CiudadRecep = IIf(DBNull.Value.Equals(rs2.Item("CiudadRecep")) = True, "", rs2.Item("CiudadRecep").ToString.Trim.ToUpper)
            wdteDocEncabezadoReceptor.Contacto = IIf(DBNull.Value.Equals(rs2.Item("Contacto")) = True, "", rs2.Item("Contacto").ToString.Trim.ToUpper)

            wdteDocEncabezado.Receptor = wdteDocEncabezadoReceptor
            ' The transport and customs block is added only when a destination country code is
            ' present. Without one, the document has no Transporte element at all.
            If IIf(DBNull.Value.Equals(rs2.Item("CodPaisDestin")) = True, "", rs2.Item("CodPaisDestin")) <> "" Then
                Dim wdteDocEncabezadotransporte As New DTEDefTypeExportacionesEncabezadoTransporte
                Dim wdteDocEncabezadotransporteAduana As New DTEDefTypeExportacionesEncabezadoTransporteAduana

                '252	Arica
                '605	Valparaíso
                '306	Iquique
                '606	San Antonio
                '422	Coquimbo
                '608	Talcahuano
                '625	Los Ángeles
                '112	Puerto Montt
                '204	Chacalluta
                '317	Los Libertadores
                '516	Caracoles
                '108	Puerto Williams
                '416	Los Andes
                wdteDocEncabezadotransporteAduana.CodPaisDestin = IIf(DBNull.Value.Equals(rs2.Item("CodPaisDestin")) = True, "0", rs2.Item("CodPaisDestin"))
                ' Port codes default to "0" and the package count to empty text when null. All of
                ' them are copied as stored, without being checked against the code list above.
                wdteDocEncabezadotransporteAduana.CodPtoEmbarque = IIf(DBNull.Value.Equals(rs2.Item("CodPtoEmbarque")) = True, "0", rs2.Item("CodPtoEmbarque"))
                wdteDocEncabezadotransporteAduana.CodPtoDesemb = IIf(DBNull.Value.Equals(rs2.Item("CodPtoDesemb")) = True, "0", rs2.Item("CodPtoDesemb"))
                wdteDocEncabezadotransporteAduana.TotBultos = IIf(DBNull.Value.Equals(rs2.Item("TotBultos")) = True, "", rs2.Item("TotBultos").ToString.Trim.ToUpper)

                ' PesoBruto is emitted only when positive and is rounded with "F0". For example,
                ' 1234.6 becomes "1235".
                If Val(IIf(DBNull.Value.Equals(rs2.Item("PesoBruto")) = True, 0, rs2.Item("PesoBruto"))) > 0 Then
                    wdteDocEncabezadotransporteAduana.PesoBruto = CDbl(IIf(DBNull.Value.Equals(rs2.Item("PesoBruto")) = True, 0, rs2.Item("PesoBruto"))).ToString("F0")
                    wdteDocEncabezadotransporteAduana.PesoBrutoSpecified = True
                Else
                    wdteDocEncabezadotransporteAduana.PesoBrutoSpecified = False
                End If

                wdteDocEncabezadotransporte.Aduana = wdteDocEncabezadotransporteAduana
                wdteDocEncabezado.Transporte = wdteDocEncabezadotransporte
            End If
            ' The header amounts are read last, just before the reader closes. Of these,
            ' acumexento and totfac feed the totals below, and each defaults to 0 when null.
            acumNeto = IIf(DBNull.Value.Equals(rs2.Item("MntNeto")) = True, 0, rs2.Item("MntNeto"))
            acumexento = IIf(DBNull.Value.Equals(rs2.Item("MntExe")) = True, 0, rs2.Item("MntExe"))
            totfac = IIf(DBNull.Value.Equals(rs2.Item("MntTotal")) = True, 0, rs2.Item("MntTotal"))

        End If
        ' Closing rs2 ends all reads of the header. Every field needed later has already been
        ' copied into a local or into the document tree.
        rs2.Close()
        Cierra_Coneccion()

        Abre_Coneccion(False)

        Dim com6 As New SqlCommand
        ' References are loaded into a DataTable through a data adapter and keyed only by the
        ' record id. The header and detail procedures also take the client and company.
        com6.CommandText = "exec TORVEREX_FEventadocref_buscar @IdCabeza"
        com6.Parameters.AddWithValue("@IdCabeza", iddtecabeza)
        com6.Connection = Conn
        com6.CommandType = CommandType.Text
        Dim da4 As SqlDataAdapter
        da4 = New SqlDataAdapter(com6)
        Dim dtref As New DataTable
        da4.Fill(dtref)
        Dim nrefs As Integer = 0
        Dim tprefx As String = "0"

        ' With no reference rows, Referencia stays unset and no reference element is written.
        If dtref.Rows.Count > 0 Then
            nrefs = dtref.Rows.Count
            Dim wdtedocreferencia(nrefs) As DTEDefTypeExportacionesReferencia
            For i = 0 To dtref.Rows.Count - 1
                Dim wdtedocreferenciaitem As New DTEDefTypeExportacionesReferencia

                ' Reference lines are numbered from 1 in query order.
                wdtedocreferenciaitem.NroLinRef = i + 1

                tprefx = IIf(DBNull.Value.Equals(dtref.Rows(i).Item("TpoDocRef")) = True, "0", dtref.Rows(i).Item("TpoDocRef"))
                wdtedocreferenciaitem.TpoDocRef = tprefx
                'Ahora va el folio de la factura que se usó para emitir la NC o ND
                wdtedocreferenciaitem.FolioRef = IIf(DBNull.Value.Equals(dtref.Rows(i).Item("folioref")) = True, "", dtref.Rows(i).Item("folioref"))
                ' A null reference date throws here, as it does for FchEmis, so every reference
                ' row needs a date.
                wdtedocreferenciaitem.FchRef = Convert.ToDateTime(IIf(DBNull.Value.Equals(dtref.Rows(i).Item("fchref")) = True, "", dtref.Rows(i).Item("fchref"))).ToString("yyyy-MM-dd")
                ' CodRef is marked present only for a positive code. Codes 1 to 3 map to the enum
                ' members of the same number.
                If Val(IIf(DBNull.Value.Equals(dtref.Rows(i).Item("codref")) = True, 0, dtref.Rows(i).Item("codref"))) > 0 Then
                    Select Case Val(IIf(DBNull.Value.Equals(dtref.Rows(i).Item("codref")) = True, 0, dtref.Rows(i).Item("codref")))
                        Case 1
                            wdtedocreferenciaitem.CodRef = DTEDefTypeExportacionesReferenciaCodRef.Item1
                        Case 2
                            wdtedocreferenciaitem.CodRef = DTEDefTypeExportacionesReferenciaCodRef.Item2
                        Case 3
                            wdtedocreferenciaitem.CodRef = DTEDefTypeExportacionesReferenciaCodRef.Item3
                        Case Else
                    End Select
                    wdtedocreferenciaitem.CodRefSpecified = True
                Else
                    wdtedocreferenciaitem.CodRefSpecified = False
                End If
                wdtedocreferenciaitem.RazonRef = IIf(DBNull.Value.Equals(dtref.Rows(i).Item("razonref")) = True, "", dtref.Rows(i).Item("razonref"))


                ' SetValue places each reference at the index of its row, so the array order
                ' matches the query order.
                wdtedocreferencia.SetValue(wdtedocreferenciaitem, i)

            Next


            wdteDoc.Referencia = wdtedocreferencia
        End If
        Cierra_Coneccion()
        Dim wdteDocEncabezadoTotales As New DTEDefTypeExportacionesEncabezadoTotales

        ' The totals carry MntExe and TpoMoneda only when the exempt amount is positive. A
        ' document with no exempt amount gets neither and has only MntTotal. MntExe is written
        ' with the current culture's ToString.
        If acumexento > 0 Then
            wdteDocEncabezadoTotales.MntExe = acumexento.ToString
            ' The document currency is matched to TipMonType by name. "DDOLARHK" is accepted as
            ' DOLARHK and "DOLAR" as DOLARUSA. An empty or unmatched name leaves TpoMoneda unset.
            Select Case UCase(tipomoneda)
                Case "BOLIVAR"
                    wdteDocEncabezadoTotales.TpoMoneda = TipMonType.BOLIVAR
                Case "BOLIVIANO"
                    wdteDocEncabezadoTotales.TpoMoneda = TipMonType.BOLIVIANO
                Case "CHELIN"
                    wdteDocEncabezadoTotales.TpoMoneda = TipMonType.CHELIN
                Case "CORONADIN"
                    wdteDocEncabezadoTotales.TpoMoneda = TipMonType.CORONADIN
                Case "CORONANOR"
                    wdteDocEncabezadoTotales.TpoMoneda = TipMonType.CORONANOR
                Case "CORONASC"
                    wdteDocEncabezadoTotales.TpoMoneda = TipMonType.CORONASC
                Case "CRUZEIROREAL"
                    wdteDocEncabezadoTotales.TpoMoneda = TipMonType.CRUZEIROREAL
                Case "DIRHAM"
                    wdteDocEncabezadoTotales.TpoMoneda = TipMonType.DIRHAM
                Case "DOLARAUST"
                    wdteDocEncabezadoTotales.TpoMoneda = TipMonType.DOLARAUST
                Case "DOLARCAN"
                    wdteDocEncabezadoTotales.TpoMoneda = TipMonType.DOLARCAN
                Case "DOLARHK", "DDOLARHK"
                    wdteDocEncabezadoTotales.TpoMoneda = TipMonType.DOLARHK
                Case "DOLARNZ"
                    wdteDocEncabezadoTotales.TpoMoneda = TipMonType.DOLARNZ
                Case "DOLARSIN"
                    wdteDocEncabezadoTotales.TpoMoneda = TipMonType.DOLARSIN
                Case "DOLARTAI"
                    wdteDocEncabezadoTotales.TpoMoneda = TipMonType.DOLARTAI
                Case "DOLARUSA", "DOLAR"
                    wdteDocEncabezadoTotales.TpoMoneda = TipMonType.DOLARUSA
                Case "DRACMA"
                    wdteDocEncabezadoTotales.TpoMoneda = TipMonType.DRACMA
                Case "ESCUDO"
                    wdteDocEncabezadoTotales.TpoMoneda = TipMonType.ESCUDO
                Case "EURO"
                    wdteDocEncabezadoTotales.TpoMoneda = TipMonType.EURO
                Case "FLORIN"
                    wdteDocEncabezadoTotales.TpoMoneda = TipMonType.FLORIN
                Case "FRANCOBEL"
                    wdteDocEncabezadoTotales.TpoMoneda = TipMonType.FRANCOBEL
                Case "FRANCOFR"
                    wdteDocEncabezadoTotales.TpoMoneda = TipMonType.FRANCOFR
                Case "FRANCOSZ"
                    wdteDocEncabezadoTotales.TpoMoneda = TipMonType.FRANCOSZ
                Case "GUARANI"
                    wdteDocEncabezadoTotales.TpoMoneda = TipMonType.GUARANI
                Case "LIBRAEST"
                    wdteDocEncabezadoTotales.TpoMoneda = TipMonType.LIBRAEST
                Case "LIRA"
                    wdteDocEncabezadoTotales.TpoMoneda = TipMonType.LIRA
                Case "MARCOAL"
                    wdteDocEncabezadoTotales.TpoMoneda = TipMonType.MARCOAL
                Case "MARCOFIN"
                    wdteDocEncabezadoTotales.TpoMoneda = TipMonType.MARCOFIN
                Case "NUEVOSOL"
                    wdteDocEncabezadoTotales.TpoMoneda = TipMonType.NUEVOSOL
                Case "OTRASMONEDAS"
                    wdteDocEncabezadoTotales.TpoMoneda = TipMonType.OTRASMONEDAS
                Case "PESETA"
                    wdteDocEncabezadoTotales.TpoMoneda = TipMonType.PESETA
                ' Here "PESO" maps to TipMonType.PESO, while the default-currency Select below
                ' maps "PESO" to PESOCL.
                Case "PESO"
                    wdteDocEncabezadoTotales.TpoMoneda = TipMonType.PESO
                Case "PESOCL"
                    wdteDocEncabezadoTotales.TpoMoneda = TipMonType.PESOCL
                Case "PESOCOL"
                    wdteDocEncabezadoTotales.TpoMoneda = TipMonType.PESOCOL
                Case "PESOMEX"
                    wdteDocEncabezadoTotales.TpoMoneda = TipMonType.PESOMEX
                Case "PESOURUG"
                    wdteDocEncabezadoTotales.TpoMoneda = TipMonType.PESOURUG
                Case "RAND"
                    wdteDocEncabezadoTotales.TpoMoneda = TipMonType.RAND
                Case "RENMINBI"
                    wdteDocEncabezadoTotales.TpoMoneda = TipMonType.RENMINBI
                Case "RUPIA"
                    wdteDocEncabezadoTotales.TpoMoneda = TipMonType.RUPIA
                Case "SUCRE"
                    wdteDocEncabezadoTotales.TpoMoneda = TipMonType.SUCRE
                Case "YEN"
                    wdteDocEncabezadoTotales.TpoMoneda = TipMonType.YEN
            End Select
        End If

        ' The other-currency block is always built. Its total and its exempt amount are both the
        ' converted total totdolares, and its currency is the company default from Opciones. For
        ' example, MntTotal 200 at TpoCambio 800 puts "160000" in both fields.
        Dim wdteDocEncabezadoOtramoneda = New DTEDefTypeExportacionesEncabezadoOtraMoneda
        wdteDocEncabezadoOtramoneda.MntTotOtrMnda = totdolares

        wdteDocEncabezadoOtramoneda.MntExeOtrMnda = totdolares
        wdteDocEncabezadoOtramoneda.MntExeOtrMndaSpecified = True

        ' This uses the same name table as the totals, except that "PESO" and "PESOCL" both give
        ' PESOCL. An empty or unmatched default leaves TpoMoneda unset.
        Select Case UCase(tipomonedadef)
            Case "BOLIVAR"
                wdteDocEncabezadoOtramoneda.TpoMoneda = TipMonType.BOLIVAR
            Case "BOLIVIANO"
                wdteDocEncabezadoOtramoneda.TpoMoneda = TipMonType.BOLIVIANO
            Case "CHELIN"
                wdteDocEncabezadoOtramoneda.TpoMoneda = TipMonType.CHELIN
            Case "CORONADIN"
                wdteDocEncabezadoOtramoneda.TpoMoneda = TipMonType.CORONADIN
            Case "CORONANOR"
                wdteDocEncabezadoOtramoneda.TpoMoneda = TipMonType.CORONANOR
            Case "CORONASC"
                wdteDocEncabezadoOtramoneda.TpoMoneda = TipMonType.CORONASC
            Case "CRUZEIROREAL"
                wdteDocEncabezadoOtramoneda.TpoMoneda = TipMonType.CRUZEIROREAL
            Case "DIRHAM"
                wdteDocEncabezadoOtramoneda.TpoMoneda = TipMonType.DIRHAM
            Case "DOLARAUST"
                wdteDocEncabezadoOtramoneda.TpoMoneda = TipMonType.DOLARAUST
            Case "DOLARCAN"
                wdteDocEncabezadoOtramoneda.TpoMoneda = TipMonType.DOLARCAN
            Case "DOLARHK", "DDOLARHK"
                wdteDocEncabezadoOtramoneda.TpoMoneda = TipMonType.DOLARHK
            Case "DOLARNZ"
                wdteDocEncabezadoOtramoneda.TpoMoneda = TipMonType.DOLARNZ
            Case "DOLARSIN"
                wdteDocEncabezadoOtramoneda.TpoMoneda = TipMonType.DOLARSIN
            Case "DOLARTAI"
                wdteDocEncabezadoOtramoneda.TpoMoneda = TipMonType.DOLARTAI
            Case "DOLARUSA", "DOLAR"
                wdteDocEncabezadoOtramoneda.TpoMoneda = TipMonType.DOLARUSA
            Case "DRACMA"
                wdteDocEncabezadoOtramoneda.TpoMoneda = TipMonType.DRACMA
            Case "ESCUDO"
                wdteDocEncabezadoOtramoneda.TpoMoneda = TipMonType.ESCUDO
            Case "EURO"
                wdteDocEncabezadoOtramoneda.TpoMoneda = TipMonType.EURO
            Case "FLORIN"
                wdteDocEncabezadoOtramoneda.TpoMoneda = TipMonType.FLORIN
            Case "FRANCOBEL"
                wdteDocEncabezadoOtramoneda.TpoMoneda = TipMonType.FRANCOBEL
            Case "FRANCOFR"
                wdteDocEncabezadoOtramoneda.TpoMoneda = TipMonType.FRANCOFR
            Case "FRANCOSZ"
                wdteDocEncabezadoOtramoneda.TpoMoneda = TipMonType.FRANCOSZ
            Case "GUARANI"
                wdteDocEncabezadoOtramoneda.TpoMoneda = TipMonType.GUARANI
            Case "LIBRAEST"
                wdteDocEncabezadoOtramoneda.TpoMoneda = TipMonType.LIBRAEST
            Case "LIRA"
                wdteDocEncabezadoOtramoneda.TpoMoneda = TipMonType.LIRA
            Case "MARCOAL"
                wdteDocEncabezadoOtramoneda.TpoMoneda = TipMonType.MARCOAL
            Case "MARCOFIN"
                wdteDocEncabezadoOtramoneda.TpoMoneda = TipMonType.MARCOFIN
            Case "NUEVOSOL"
                wdteDocEncabezadoOtramoneda.TpoMoneda = TipMonType.NUEVOSOL
            Case "OTRASMONEDAS"
                wdteDocEncabezadoOtramoneda.TpoMoneda = TipMonType.OTRASMONEDAS
            Case "PESETA"
                wdteDocEncabezadoOtramoneda.TpoMoneda = TipMonType.PESETA
            Case "PESOCL", "PESO"
                wdteDocEncabezadoOtramoneda.TpoMoneda = TipMonType.PESOCL
            Case "PESOCOL"
                wdteDocEncabezadoOtramoneda.TpoMoneda = TipMonType.PESOCOL
            Case "PESOMEX"
                wdteDocEncabezadoOtramoneda.TpoMoneda = TipMonType.PESOMEX
            Case "PESOURUG"
                wdteDocEncabezadoOtramoneda.TpoMoneda = TipMonType.PESOURUG
            Case "RAND"
                wdteDocEncabezadoOtramoneda.TpoMoneda = TipMonType.RAND
            Case "RENMINBI"
                wdteDocEncabezadoOtramoneda.TpoMoneda = TipMonType.RENMINBI
            Case "RUPIA"
                wdteDocEncabezadoOtramoneda.TpoMoneda = TipMonType.RUPIA
            Case "SUCRE"
                wdteDocEncabezadoOtramoneda.TpoMoneda = TipMonType.SUCRE
            Case "YEN"
                wdteDocEncabezadoOtramoneda.TpoMoneda = TipMonType.YEN
        End Select

        wdteDocEncabezado.OtraMoneda = wdteDocEncabezadoOtramoneda

        ' MntTotal is set whatever the exempt amount. It is the header's MntTotal in the document
        ' currency, written with the current culture rather than the invariant culture used for
        ' totdolares.
        wdteDocEncabezadoTotales.MntTotal = totfac.ToString

        ' Detail lines come from TORVEREX_FEVentadocdetalle_buscar, with the id passed as text. An
        ' empty result throws, so a built document always has at least one line.
        Abre_Coneccion(False)
        Dim comD As New SqlCommand
        comD.CommandText = "exec TORVEREX_FEVentadocdetalle_buscar @Cliente, @Empresa, @IdCabeza"
        comD.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        comD.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        comD.Parameters.AddWithValue("@IdCabeza", iddtecabeza.ToString)
        comD.Connection = Conn
        comD.CommandType = CommandType.Text
        Dim daD As SqlDataAdapter
        daD = New SqlDataAdapter(comD)
        Dim dtD As New DataTable
        daD.Fill(dtD)
        Dim nitems As Integer = 0
        ' iitem numbers the lines from 1 and advances together with i, so NroLinDet always equals
        ' i + 1.
        Dim iitem As Integer = 1
        If dtD.Rows.Count > 0 Then
            nitems = dtD.Rows.Count
        Else
            Throw New System.Exception("No Existe Detalle de Documento")
        End If
        Dim wdteDocDetalle(nitems) As DTEDefTypeExportacionesDetalle

        For i = 0 To dtD.Rows.Count - 1
            Dim wdteDocDetalleItem As New DTEDefTypeExportacionesDetalle

            wdteDocDetalleItem.NroLinDet = iitem

            Dim wdteDocDetalleItemCdgItem As New DTEDefTypeExportacionesDetalleCdgItem

            ' Each line gets one item code, with an empty code type and the stored VlrCodigo as
            ' its value.
            wdteDocDetalleItemCdgItem.TpoCodigo = ""
            wdteDocDetalleItemCdgItem.VlrCodigo = dtD.Rows(i)("VlrCodigo").ToString
            Dim wdteDocDetalleItemcom(1) As DTEDefTypeExportacionesDetalleCdgItem
            wdteDocDetalleItemcom.SetValue(wdteDocDetalleItemCdgItem, 0)
            wdteDocDetalleItem.CdgItem = wdteDocDetalleItemcom
            ' IndExe is written only for a positive indicator. Values 1 to 6 map to the enum
            ' members of the same number.
            If Val(IIf(DBNull.Value.Equals(dtD.Rows(i)("indexe")) = True, 0, dtD.Rows(i)("indexe").ToString)) > 0 Then

                Select Case Val(IIf(DBNull.Value.Equals(dtD.Rows(i)("indexe")) = True, 0, dtD.Rows(i)("indexe").ToString))
                    Case 1
                        wdteDocDetalleItem.IndExe = DTEDefTypeExportacionesDetalleIndExe.Item1
                    Case 2
                        wdteDocDetalleItem.IndExe = DTEDefTypeExportacionesDetalleIndExe.Item2
                    Case 3
                        wdteDocDetalleItem.IndExe = DTEDefTypeExportacionesDetalleIndExe.Item3
                    Case 4
                        wdteDocDetalleItem.IndExe = DTEDefTypeExportacionesDetalleIndExe.Item4
                    Case 5
                        wdteDocDetalleItem.IndExe = DTEDefTypeExportacionesDetalleIndExe.Item5
                    Case 6
                        wdteDocDetalleItem.IndExe = DTEDefTypeExportacionesDetalleIndExe.Item6
                    Case Else
                End Select
                wdteDocDetalleItem.IndExeSpecified = True
            End If
            'INFO QUE DEBE IR EN ESTE BUCLE
            If IIf(DBNull.Value.Equals(dtD.Rows(i)("unmditem")) = True, "", dtD.Rows(i)("unmditem").ToString.Trim) <> "" Then
                wdteDocDetalleItem.UnmdItem = dtD.Rows(i)("unmditem").ToString.Trim
            End If
            wdteDocDetalleItem.NmbItem = dtD.Rows(i)("NmbItem").ToString

            ' Quantity is emitted only when positive, and price only when non-zero; a null marks
            ' the field absent. Both are parsed with CDbl and written with the current culture,
            ' whereas contruirdte uses the invariant culture.
            If CDbl(IIf(DBNull.Value.Equals(dtD.Rows(i)("QtyItem")) = True, 0, dtD.Rows(i)("QtyItem"))) > 0 Then
                wdteDocDetalleItem.QtyItem = CDbl(dtD.Rows(i)("QtyItem").ToString).ToString
                wdteDocDetalleItem.QtyItemSpecified = True
            Else
                wdteDocDetalleItem.QtyItemSpecified = False
            End If
            If Val(IIf(DBNull.Value.Equals(dtD.Rows(i)("PrcItem")) = True, 0, dtD.Rows(i)("PrcItem").ToString)) <> 0 Then
                wdteDocDetalleItem.PrcItem = CDbl(dtD.Rows(i)("PrcItem").ToString).ToString
                wdteDocDetalleItem.PrcItemSpecified = True
            Else
                wdteDocDetalleItem.PrcItemSpecified = False
            End If

            ' MontoItem keeps its decimals here, so 1500.75 stays fractional, whereas contruirdte
            ' rounds it to a whole amount.
            wdteDocDetalleItem.MontoItem = CDbl(dtD.Rows(i)("montoitem").ToString).ToString


            ' Only the last line falls back to the header description when its own DscItem is
            ' empty. Earlier lines keep their empty text.
            If i = dtD.Rows.Count - 1 And dtD.Rows(i)("DscItem").ToString = "" Then
                wdteDocDetalleItem.DscItem = desc.Trim.ToUpper
            Else
                wdteDocDetalleItem.DscItem = dtD.Rows(i)("DscItem").ToString
            End If


            ' A discount is written only when descuentomonto is non-zero, and in that case
            ' DescuentoPct is also marked present.
            If Val(IIf(DBNull.Value.Equals(dtD.Rows(i)("descuentomonto")) = True, 0, dtD.Rows(i)("descuentomonto").ToString)) <> 0 Then
                wdteDocDetalleItem.DescuentoPctSpecified = True
                wdteDocDetalleItem.DescuentoPct = CDbl(dtD.Rows(i)("DescuentoPct").ToString).ToString

                wdteDocDetalleItem.DescuentoMonto = CDbl(dtD.Rows(i)("descuentomonto").ToString).ToString
            Else
                wdteDocDetalleItem.DescuentoPctSpecified = False
            End If

            ' Each line is stored at index i, matching the query order.
            wdteDocDetalle.SetValue(wdteDocDetalleItem, i)
            iitem += 1
        Next
        Cierra_Coneccion()
        ' The header pieces are attached only after the detail loop, so Totales, Encabezado and
        ' Detalle go onto the document together.
        wdteDocEncabezado.Totales = wdteDocEncabezadoTotales
        wdteDoc.Encabezado = wdteDocEncabezado
        wdteDoc.Detalle = wdteDocDetalle
        ' DTEDefType wraps the export document in its Item member, so the same serializer setup
        ' serves export and domestic documents.
        Dim xeDocE As New DTEDefType
        xeDocE.Item = wdteDoc
        xeDocE.version = Convert.ToDecimal("1.0", Globalization.CultureInfo.InvariantCulture)

        Dim strDTEE As String = ""

        Dim xsE As New XmlSerializer(xeDocE.GetType)

        Dim oSWE = New System.Xml.XmlWriterSettings
        ' Indentation is on and the XML declaration is left out, so the string starts at the root
        ' element.
        oSWE.Encoding = Encoding.GetEncoding("ISO-8859-1")
        oSWE.Indent = True
        oSWE.OmitXmlDeclaration = True
        oSWE.NewLineOnAttributes = False
        Dim ns As XmlSerializerNamespaces
        ns = New XmlSerializerNamespaces
        ' The SiiDte namespace is mapped to the empty prefix. The Replace calls that follow
        ' serialization then remove the q1: prefix and both forms of the namespace declaration.
        ns.Add("", "http://www.sii.cl/SiiDte")

        Using sw = New StringWriter()
            Using wEr = XmlWriter.Create(sw, oSWE)
                xsE.Serialize(wEr, xeDocE, ns)
            End Using
            ' After the replacements the text carries bare element names with no namespace
            ' attributes.
            strDTEE = sw.ToString().Replace("q1:", "").Replace("xmlns=""http://www.sii.cl/SiiDte""", "").Replace("xmlns:q1=""http://www.sii.cl/SiiDte""", "")
        End Using

        ' The final text passes through remplazacaracter before it reaches the caller.
        Return remplazacaracter(strDTEE)

    End Function

    ''' <summary>
    ''' Reads the saved header, references and detail for iddtecabeza and returns the domestic
    ''' document XML (types 33, 34, 43, 46, 52, 56, 61) as a string, as contruirdteexportacion does
    ''' for the export document. The folio argument is used only for the Folio element.
    ''' </summary>
    Public Shared Function contruirdte(ByVal folio As String, ByVal iddtecabeza As Long) As String

        ' This is the same guard as in the export build: id 0 is refused before any query runs.
        If Val(iddtecabeza) = 0 Then Throw New System.Exception("Debe Grabar Documento")
        Dim ID As String = ""
        Dim wdteDoc As New DTEDefTypeDocumento
        Dim wdteDocEncabezado As New DTEDefTypeDocumentoEncabezado
        Dim wdteDocEncabezadoIdDoc As New DTEDefTypeDocumentoEncabezadoIdDoc
        Dim wdteDocEncabezadoTotales As New DTEDefTypeDocumentoEncabezadoTotales
        Dim tip, doc, desc As String
        ' The header amounts are held as Double and rounded to whole numbers only when they are
        ' written into the totals.
        Dim acumNeto, acumIva, acumexento, acumivaret, acumcredec, totfac As Double
        Dim tasaiva As String = ""
        tip = ""
        desc = ""

        Abre_Coneccion(False)

        Dim com As New SqlCommand
        ' This is the same header procedure as in the export build, with the id passed under a
        ' different parameter name.
        com.CommandText = "exec TORVEREX_FEVentadoccabeza_Editar @Cliente, @Empresa, @IdDTECabeza"
        com.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        com.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        com.Parameters.AddWithValue("@IdDTECabeza", iddtecabeza)
        com.Connection = Conn
        Dim rs2 = com.ExecuteReader
        If rs2.Read Then
            ' A null TipoDTE becomes "0" and matches no case below, leaving TipoDTE at its
            ' starting value.
            tip = IIf(DBNull.Value.Equals(rs2.Item("TipoDTE")) = True, 0, rs2.Item("TipoDTE"))
            doc = IIf(DBNull.Value.Equals(rs2.Item("Folio")) = True, "0", rs2.Item("Folio"))
            ' As in the export document, the ID uses the stored folio: type "33" and folio "123"
            ' give "T033F000000123".
            ID = "T" & tip.PadLeft(3, "0") & "F" & doc.PadLeft(9, "0")
            ' Here a null description becomes empty text, so the last line's fallback gives an
            ' empty DscItem.
            desc = IIf(DBNull.Value.Equals(rs2.Item("Descripcion")) = True, "", rs2.Item("Descripcion"))
            wdteDoc.ID = ID

            ' Seven domestic types are mapped. Export types are handled only by
            ' contruirdteexportacion.
            Select Case tip
                Case "33"
                    wdteDocEncabezadoIdDoc.TipoDTE = DTEType.Item33
                Case "34"
                    wdteDocEncabezadoIdDoc.TipoDTE = DTEType.Item34
                Case "43"
                    wdteDocEncabezadoIdDoc.TipoDTE = DTEType.Item43
                Case "46"
                    wdteDocEncabezadoIdDoc.TipoDTE = DTEType.Item46
                Case "52"
                    wdteDocEncabezadoIdDoc.TipoDTE = DTEType.Item52
                Case "56"
                    wdteDocEncabezadoIdDoc.TipoDTE = DTEType.Item56
                Case "61"
                    wdteDocEncabezadoIdDoc.TipoDTE = DTEType.Item61
            End Select
            wdteDocEncabezadoIdDoc.Folio = folio.ToString()
            ' FchEmis must be non-null, because an empty string makes Convert.ToDateTime throw.
            wdteDocEncabezadoIdDoc.FchEmis = Convert.ToDateTime(IIf(DBNull.Value.Equals(rs2.Item("FchEmis")) = True, "", rs2.Item("FchEmis"))).ToString("yyyy-MM-dd")

            ' TipoDespacho is emitted trimmed when it is positive. Otherwise TipoDespachoSpecified
            ' keeps its starting value and the element is left out.
            If Val(IIf(DBNull.Value.Equals(rs2.Item("tipodespacho")) = True, "0", rs2.Item("tipodespacho"))) > 0 Then
                wdteDocEncabezadoIdDoc.TipoDespacho = rs2.Item("tipodespacho").ToString.Trim
                wdteDocEncabezadoIdDoc.TipoDespachoSpecified = True
            End If
            ' The transfer indicator belongs to the dispatch guide (52) only.
            If tip = "52" And Val(IIf(DBNull.Value.Equals(rs2.Item("indTraslado")) = True, "0", rs2.Item("indTraslado"))) > 0 Then
                wdteDocEncabezadoIdDoc.IndTraslado = rs2.Item("indTraslado").ToString.Trim
                wdteDocEncabezadoIdDoc.IndTrasladoSpecified = True
            End If

            '1 Servicios periodicidad mensual
            '2 Otros servicios periodicos
            '3 Factura de servicio
            '4 Servicios de hoteleria
            Select Case Val(IIf(DBNull.Value.Equals(rs2.Item("IndServicio")) = True, "0", rs2.Item("IndServicio")))
                ' IndServicio is marked present only for values 1 to 4. A null, which becomes "0",
                ' or any other value leaves it out.
                Case 1
                    wdteDocEncabezadoIdDoc.IndServicio = DTEDefTypeDocumentoEncabezadoIdDocIndServicio.Item1
                    wdteDocEncabezadoIdDoc.IndServicioSpecified = True
                Case 2
                    wdteDocEncabezadoIdDoc.IndServicio = DTEDefTypeDocumentoEncabezadoIdDocIndServicio.Item2
                    wdteDocEncabezadoIdDoc.IndServicioSpecified = True
                Case 3
                    wdteDocEncabezadoIdDoc.IndServicio = DTEDefTypeDocumentoEncabezadoIdDocIndServicio.Item3
                    wdteDocEncabezadoIdDoc.IndServicioSpecified = True
                Case 4
                    wdteDocEncabezadoIdDoc.IndServicio = DTEDefTypeDocumentoEncabezadoIdDocIndServicio.Item4
                    wdteDocEncabezadoIdDoc.IndServicioSpecified = True
            End Select

            '1 = Contado
            '2 = Crédito
            '3 = Sin Costo (Entrega gratuita)
            Dim FmaPago = IIf(DBNull.Value.Equals(rs2.Item("FmaPago")) = True, "1", rs2.Item("FmaPago")).ToString.Trim
            ' The trimmed payment form selects Item2 or Item3 for "2" or "3". Null, "1" and
            ' anything else give Item1, and the element is always marked present.
            If FmaPago = "2" Then
                wdteDocEncabezadoIdDoc.FmaPago = DTEDefTypeDocumentoEncabezadoIdDocFmaPago.Item2
            ElseIf FmaPago = "3" Then
                wdteDocEncabezadoIdDoc.FmaPago = DTEDefTypeDocumentoEncabezadoIdDocFmaPago.Item3
            Else
                wdteDocEncabezadoIdDoc.FmaPago = DTEDefTypeDocumentoEncabezadoIdDocFmaPago.Item1
            End If
            wdteDocEncabezadoIdDoc.FmaPagoSpecified = True

            ' The payment terms text is emitted upper-cased, and only when it is non-empty after
            ' trimming.
            If IIf(DBNull.Value.Equals(rs2.Item("TermPagoglosa")) = True, "", rs2.Item("TermPagoglosa").ToString.Trim) <> "" Then
                wdteDocEncabezadoIdDoc.TermPagoGlosa = rs2.Item("TermPagoglosa").ToString.Trim.ToUpper
            End If
            ' Unlike in the export build, a null FchVenc simply leaves out the due date instead of
            ' reaching Convert.ToDateTime.
            If Not DBNull.Value.Equals(rs2.Item("FchVenc")) Then
                wdteDocEncabezadoIdDoc.FchVenc = Convert.ToDateTime(rs2.Item("FchVenc")).ToString("yyyy-MM-dd")
                wdteDocEncabezadoIdDoc.FchVencSpecified = True
            End If

            wdteDocEncabezado.IdDoc = wdteDocEncabezadoIdDoc

            Dim wdteDocEncabezadoEmisor As New DTEDefTypeDocumentoEncabezadoEmisor()
            ' The issuer is filled as in the export build from the first parameter row, with the
            ' same two exceptions for a missing row or a missing activity code.
            Dim dtgen = TORVEREX_ObtenerParametrosEmpresa()
            If dtgen.Rows.Count > 0 Then
                If dtgen.Rows(0)("CodigoActiv").ToString.ToUpper = "" Then
                    Throw New System.Exception("Debe registrar el Codigo de Actividad Economica de su Empresa")
                End If
                wdteDocEncabezadoEmisor.RUTEmisor = dtgen.Rows(0)("rut").ToString.ToUpper
                wdteDocEncabezadoEmisor.RznSoc = dtgen.Rows(0)("RazonSocial").ToString.ToUpper
                wdteDocEncabezadoEmisor.GiroEmis = dtgen.Rows(0)("Giro").ToString.ToUpper
                wdteDocEncabezadoEmisor.Acteco = New String() {dtgen.Rows(0)("CodigoActiv").ToString.ToUpper}
                wdteDocEncabezadoEmisor.DirOrigen = dtgen.Rows(0)("Direccion").ToString.ToUpper
                wdteDocEncabezadoEmisor.CmnaOrigen = dtgen.Rows(0)("comuna").ToString.ToUpper
                wdteDocEncabezadoEmisor.CiudadOrigen = dtgen.Rows(0)("ciudad").ToString.ToUpper
                wdteDocEncabezadoEmisor.CorreoEmisor = dtgen.Rows(0)("Email").ToString.ToUpper
                wdteDocEncabezadoEmisor.Telefono = New String() {dtgen.Rows(0)("Fonos").ToString.ToUpper}
                ' The branch's tax office code is the document's own, when it has one.
                If IIf(DBNull.Value.Equals(rs2.Item("CdgSIISucur")) = True, "", rs2.Item("CdgSIISucur").ToString.Trim) <> "" Then
                    wdteDocEncabezadoEmisor.CdgSIISucur = rs2.Item("CdgSIISucur").ToString.Trim
                End If
                wdteDocEncabezadoEmisor.CdgVendedor = VELTEVIK_UsuarioNombre
            Else
                Throw New System.Exception("No Existen Datos de Emisor")
            End If

            wdteDocEncabezado.Emisor = wdteDocEncabezadoEmisor

            ' Unlike the export document, the receiver is the document's own customer.
            Dim wdteDocEncabezadoReceptor As New DTEDefTypeDocumentoEncabezadoReceptor
            ' Receiver fields default to empty text when null, and all of them except the e-mail
            ' address are upper-cased. The internal code goes through Val, so a null or
            ' non-numeric code gives 0.
            wdteDocEncabezadoReceptor.RUTRecep = IIf(DBNull.Value.Equals(rs2.Item("RutRecep")) = True, "", rs2.Item("RutRecep").ToString.Trim.ToUpper)
            wdteDocEncabezadoReceptor.CdgIntRecep = Val(IIf(DBNull.Value.Equals(rs2.Item("CdgIntRecep")) = True, "0", rs2.Item("CdgIntRecep")))
            wdteDocEncabezadoReceptor.RznSocRecep = IIf(DBNull.Value.Equals(rs2.Item("RznSocRecep")) = True, "", rs2.Item("RznSocRecep").ToString.Trim.ToUpper)
            wdteDocEncabezadoReceptor.GiroRecep = IIf(DBNull.Value.Equals(rs2.Item("GiroRecep")) = True, "", rs2.Item("GiroRecep").ToString.Trim.ToUpper)
            wdteDocEncabezadoReceptor.Contacto = IIf(DBNull.Value.Equals(rs2.Item("Contacto")) = True, "", rs2.Item("Contacto").ToString.Trim.ToUpper)
            wdteDocEncabezadoReceptor.CorreoRecep = IIf(DBNull.Value.Equals(rs2.Item("CorreoRecep")) = True, "", rs2.Item("CorreoRecep").ToString.Trim)
            wdteDocEncabezadoReceptor.DirRecep = IIf(DBNull.Value.Equals(rs2.Item("DirRecep")) = True, "", rs2.Item("DirRecep").ToString.Trim.ToUpper)
            wdteDocEncabezadoReceptor.CmnaRecep = IIf(DBNull.Value.Equals(rs2.Item("CmnaRecep")) = True, "", rs2.Item("CmnaRecep").ToString.Trim.ToUpper)
            wdteDocEncabezadoReceptor.CiudadRecep = IIf(DBNull.Value.Equals(rs2.Item("CiudadRecep")) = True, "", rs2.Item("CiudadRecep").ToString.Trim.ToUpper)
            wdteDocEncabezado.Receptor = wdteDocEncabezadoReceptor

            ' RUTSolicita is set only when the record names one, after trimming.
            If IIf(DBNull.Value.Equals(rs2.Item("RutSolicita")) = True, "", rs2.Item("RutSolicita").ToString.Trim) <> "" Then
                wdteDocEncabezado.RUTSolicita = rs2.Item("RutSolicita").ToString.Trim.ToUpper
            End If

            ' The transport block is built only when the document has a plate, a carrier or a
            ' destination address.
            Dim patente As String = IIf(DBNull.Value.Equals(rs2.Item("Patente")) = True, "", rs2.Item("Patente").ToString.Trim.ToUpper)
            Dim ruttrans As String = IIf(DBNull.Value.Equals(rs2.Item("RutTrans")) = True, "", rs2.Item("RutTrans").ToString.Trim.ToUpper)
            Dim dirdest As String = IIf(DBNull.Value.Equals(rs2.Item("DirDest")) = True, "", rs2.Item("DirDest").ToString.Trim.ToUpper)
            If patente <> "" Or ruttrans <> "" Or dirdest <> "" Then
                Dim wdteDocEncabezadotransporte As New DTEDefTypeDocumentoEncabezadoTransporte
                If patente <> "" Then wdteDocEncabezadotransporte.Patente = patente
                If ruttrans <> "" Then wdteDocEncabezadotransporte.RUTTrans = ruttrans
                ' The destination commune and city are written only together with a destination
                ' address, each as empty text when null.
                If dirdest <> "" Then
                    wdteDocEncabezadotransporte.DirDest = dirdest
                    wdteDocEncabezadotransporte.CmnaDest = IIf(DBNull.Value.Equals(rs2.Item("CmnaDest")) = True, "", rs2.Item("CmnaDest").ToString.Trim.ToUpper)
                    wdteDocEncabezadotransporte.CiudadDest = IIf(DBNull.Value.Equals(rs2.Item("CiudadDest")) = True, "", rs2.Item("CiudadDest").ToString.Trim.ToUpper)
                End If
                wdteDocEncabezado.Transporte = wdteDocEncabezadotransporte
            End If

            ' These six header amounts, each zero when null, are all the totals draw on apart from
            ' the tax sums of the lines.
            acumNeto = IIf(DBNull.Value.Equals(rs2.Item("MntNeto")) = True, 0, rs2.Item("MntNeto"))
            acumexento = IIf(DBNull.Value.Equals(rs2.Item("MntExe")) = True, 0, rs2.Item("MntExe"))
            acumIva = IIf(DBNull.Value.Equals(rs2.Item("Iva")) = True, 0, rs2.Item("Iva"))
            acumivaret = IIf(DBNull.Value.Equals(rs2.Item("IvaRet")) = True, 0, rs2.Item("IvaRet"))
            acumcredec = IIf(DBNull.Value.Equals(rs2.Item("CredEC")) = True, 0, rs2.Item("CredEC"))
            totfac = IIf(DBNull.Value.Equals(rs2.Item("MntTotal")) = True, 0, rs2.Item("MntTotal"))
        End If
        rs2.Close()
        Cierra_Coneccion()

        ' The VAT rate is the company's, from Opciones.
        Abre_Coneccion(False)
        Dim com2 As New SqlCommand
        com2.CommandText = "SELECT IVA FROM Opciones WHERE Cliente=@Cliente and Empresa=@Empresa"
        com2.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        com2.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        com2.Connection = Conn
        Dim rs3 = com2.ExecuteReader
        If rs3.Read Then
            ' With no Opciones row, or a null IVA, tasaiva stays empty and TasaIVA is left out of
            ' the totals.
            tasaiva = IIf(DBNull.Value.Equals(rs3.Item("IVA")) = True, "", rs3.Item("IVA").ToString.Trim)
        End If
        rs3.Close()
        Cierra_Coneccion()

        Abre_Coneccion(False)

        Dim com6 As New SqlCommand
        ' References are keyed only by the record id, as in the export build.
        com6.CommandText = "exec TORVEREX_FEventadocref_buscar @IdDTECabeza"
        com6.Parameters.AddWithValue("@IdDTECabeza", iddtecabeza)
        com6.Connection = Conn
        com6.CommandType = CommandType.Text
        Dim da4 As SqlDataAdapter
        da4 = New SqlDataAdapter(com6)
        Dim dtref As New DataTable
        da4.Fill(dtref)

        If dtref.Rows.Count > 0 Then
            ' The upper bound is Count - 1, so the array holds exactly one slot per reference row.
            Dim wdtedocreferencia(dtref.Rows.Count - 1) As DTEDefTypeDocumentoReferencia
            For i = 0 To dtref.Rows.Count - 1
                Dim wdtedocreferenciaitem As New DTEDefTypeDocumentoReferencia
                wdtedocreferenciaitem.NroLinRef = i + 1
                wdtedocreferenciaitem.TpoDocRef = IIf(DBNull.Value.Equals(dtref.Rows(i).Item("TpoDocRef")) = True, "0", dtref.Rows(i).Item("TpoDocRef"))
                'Folio del documento referenciado (la factura de la NC o ND)
                wdtedocreferenciaitem.FolioRef = IIf(DBNull.Value.Equals(dtref.Rows(i).Item("folioref")) = True, "", dtref.Rows(i).Item("folioref"))
                ' A null reference date throws here, as it does for FchEmis.
                wdtedocreferenciaitem.FchRef = Convert.ToDateTime(IIf(DBNull.Value.Equals(dtref.Rows(i).Item("fchref")) = True, "", dtref.Rows(i).Item("fchref"))).ToString("yyyy-MM-dd")
                '1 Anula Documento, 2 Corrige Texto, 3 Corrige Montos
                Select Case Val(IIf(DBNull.Value.Equals(dtref.Rows(i).Item("codref")) = True, 0, dtref.Rows(i).Item("codref")))
                    Case 1
                        wdtedocreferenciaitem.CodRef = DTEDefTypeDocumentoReferenciaCodRef.Item1
                        wdtedocreferenciaitem.CodRefSpecified = True
                    Case 2
                        wdtedocreferenciaitem.CodRef = DTEDefTypeDocumentoReferenciaCodRef.Item2
                        wdtedocreferenciaitem.CodRefSpecified = True
                    Case 3
                        wdtedocreferenciaitem.CodRef = DTEDefTypeDocumentoReferenciaCodRef.Item3
                        wdtedocreferenciaitem.CodRefSpecified = True
                End Select
                wdtedocreferenciaitem.RazonRef = IIf(DBNull.Value.Equals(dtref.Rows(i).Item("razonref")) = True, "", dtref.Rows(i).Item("razonref"))
                wdtedocreferencia.SetValue(wdtedocreferenciaitem, i)
            Next
            wdteDoc.Referencia = wdtedocreferencia
        End If
        Cierra_Coneccion()

        Abre_Coneccion(False)
        Dim comD As New SqlCommand
        comD.CommandText = "exec TORVEREX_FEVentadocdetalle_buscar @Cliente, @Empresa, @IdDTECabeza"
        comD.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        comD.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        comD.Parameters.AddWithValue("@IdDTECabeza", iddtecabeza.ToString)
        comD.Connection = Conn
        comD.CommandType = CommandType.Text
        Dim daD As SqlDataAdapter
        daD = New SqlDataAdapter(comD)
        Dim dtD As New DataTable
        daD.Fill(dtD)
        ' An empty detail result throws before any line is built.
        If dtD.Rows.Count = 0 Then
            Throw New System.Exception("No Existe Detalle de Documento")
        End If
        Dim wdteDocDetalle(dtD.Rows.Count - 1) As DTEDefTypeDocumentoDetalle
        ' The lines' additional taxes, summed by code for the totals.
        Dim impuestos As New Dictionary(Of String, Double)

        For i = 0 To dtD.Rows.Count - 1
            Dim wdteDocDetalleItem As New DTEDefTypeDocumentoDetalle
            ' Lines are numbered from 1 in query order.
            wdteDocDetalleItem.NroLinDet = i + 1

            Dim wdteDocDetalleItemCdgItem As New DTEDefTypeDocumentoDetalleCdgItem
            wdteDocDetalleItemCdgItem.TpoCodigo = ""
            wdteDocDetalleItemCdgItem.VlrCodigo = dtD.Rows(i)("VlrCodigo").ToString
            ' The item code array is built with exactly one element.
            wdteDocDetalleItem.CdgItem = New DTEDefTypeDocumentoDetalleCdgItem() {wdteDocDetalleItemCdgItem}

            ' IndExe is marked present only for values 1 to 6. Any other value leaves it out.
            Select Case Val(IIf(DBNull.Value.Equals(dtD.Rows(i)("indexe")) = True, 0, dtD.Rows(i)("indexe").ToString))
                Case 1
                    wdteDocDetalleItem.IndExe = DTEDefTypeDocumentoDetalleIndExe.Item1
                    wdteDocDetalleItem.IndExeSpecified = True
                Case 2
                    wdteDocDetalleItem.IndExe = DTEDefTypeDocumentoDetalleIndExe.Item2
                    wdteDocDetalleItem.IndExeSpecified = True
                Case 3
                    wdteDocDetalleItem.IndExe = DTEDefTypeDocumentoDetalleIndExe.Item3
                    wdteDocDetalleItem.IndExeSpecified = True
                Case 4
                    wdteDocDetalleItem.IndExe = DTEDefTypeDocumentoDetalleIndExe.Item4
                    wdteDocDetalleItem.IndExeSpecified = True
                Case 5
                    wdteDocDetalleItem.IndExe = DTEDefTypeDocumentoDetalleIndExe.Item5
                    wdteDocDetalleItem.IndExeSpecified = True
                Case 6
                    wdteDocDetalleItem.IndExe = DTEDefTypeDocumentoDetalleIndExe.Item6
                    wdteDocDetalleItem.IndExeSpecified = True
            End Select

            wdteDocDetalleItem.NmbItem = dtD.Rows(i)("NmbItem").ToString
            ' As in the export document, only the last line falls back to the header description.
            If i = dtD.Rows.Count - 1 And dtD.Rows(i)("DscItem").ToString = "" Then
                wdteDocDetalleItem.DscItem = desc.Trim.ToUpper
            Else
                wdteDocDetalleItem.DscItem = dtD.Rows(i)("DscItem").ToString
            End If

            ' Quantities and prices may carry decimals, which the document writes with a point.
            If CDbl(IIf(DBNull.Value.Equals(dtD.Rows(i)("QtyItem")) = True, 0, dtD.Rows(i)("QtyItem"))) > 0 Then
                wdteDocDetalleItem.QtyItem = CDbl(dtD.Rows(i)("QtyItem")).ToString(Globalization.CultureInfo.InvariantCulture)
                wdteDocDetalleItem.QtyItemSpecified = True
            End If
            ' The unit of measure is written only when it is non-empty after trimming.
            If IIf(DBNull.Value.Equals(dtD.Rows(i)("unmditem")) = True, "", dtD.Rows(i)("unmditem").ToString.Trim) <> "" Then
                wdteDocDetalleItem.UnmdItem = dtD.Rows(i)("unmditem").ToString.Trim
            End If
            ' Any non-zero price is written, negative prices included. Zero or null leaves it out.
            If CDbl(IIf(DBNull.Value.Equals(dtD.Rows(i)("PrcItem")) = True, 0, dtD.Rows(i)("PrcItem"))) <> 0 Then
                wdteDocDetalleItem.PrcItem = CDbl(dtD.Rows(i)("PrcItem")).ToString(Globalization.CultureInfo.InvariantCulture)
                wdteDocDetalleItem.PrcItemSpecified = True
            End If
            ' With a non-zero discount amount, the percentage (0 when null) is written with a
            ' point, and the amount is rounded to a whole number. Math.Round rounds halves to
            ' even, so 2.5 gives "2" and 3.5 gives "4".
            If CDbl(IIf(DBNull.Value.Equals(dtD.Rows(i)("descuentomonto")) = True, 0, dtD.Rows(i)("descuentomonto"))) <> 0 Then
                wdteDocDetalleItem.DescuentoPct = CDbl(IIf(DBNull.Value.Equals(dtD.Rows(i)("DescuentoPct")) = True, 0, dtD.Rows(i)("DescuentoPct"))).ToString(Globalization.CultureInfo.InvariantCulture)
                wdteDocDetalleItem.DescuentoPctSpecified = True
                wdteDocDetalleItem.DescuentoMonto = Math.Round(CDbl(dtD.Rows(i)("descuentomonto"))).ToString
            End If

            ' codimp is the trimmed additional-tax code. Val must be positive, so an empty or
            ' non-numeric code adds no tax to the line or to the totals.
            Dim codimp As String = IIf(DBNull.Value.Equals(dtD.Rows(i)("CodImpAdic")) = True, "", dtD.Rows(i)("CodImpAdic").ToString.Trim)
            If Val(codimp) > 0 Then
                ' enumimpuesto turns the code text into the ImpAdicDTEType member used both on the
                ' line and in the totals.
                wdteDocDetalleItem.CodImpAdic = New DTE.ImpAdicDTEType() {enumimpuesto(codimp)}
                ' Amounts add up per code text. Two lines with code "27" and ImpuestoValor 100.4
                ' and 50.3 leave 150.7 under "27", which is later written as "151". Codes that
                ' differ only in leading zeros, such as "27" and "027", are kept under separate
                ' keys.
                If Not impuestos.ContainsKey(codimp) Then impuestos.Add(codimp, 0)
                impuestos(codimp) += CDbl(IIf(DBNull.Value.Equals(dtD.Rows(i)("ImpuestoValor")) = True, 0, dtD.Rows(i)("ImpuestoValor")))
            End If

            ' MontoItem is rounded half to even to a whole amount, so 1500.5 gives "1500" and
            ' 1501.5 gives "1502".
            wdteDocDetalleItem.MontoItem = Math.Round(CDbl(dtD.Rows(i)("montoitem").ToString)).ToString

            wdteDocDetalle.SetValue(wdteDocDetalleItem, i)
        Next
        Cierra_Coneccion()

        ' Totals come from the header, the additional taxes from the lines, and the retained VAT
        ' (code 15, as a purchase invoice retains it) from the header's IvaRet.
        If acumNeto > 0 Then
            ' The net amount, VAT rate and VAT are written only when the net is positive, so a
            ' fully exempt document has none of them. For example, acumNeto 10000.4 and acumIva
            ' 1900.1 give "10000" and "1900".
            wdteDocEncabezadoTotales.MntNeto = Math.Round(acumNeto).ToString
            If tasaiva <> "" Then wdteDocEncabezadoTotales.TasaIVA = tasaiva
            wdteDocEncabezadoTotales.IVA = Math.Round(acumIva).ToString
        End If
        ' MntExe is left out when the exempt amount is zero or negative.
        If acumexento > 0 Then wdteDocEncabezadoTotales.MntExe = Math.Round(acumexento).ToString
        Dim retenciones As New List(Of DTEDefTypeDocumentoEncabezadoTotalesImptoReten)
        ' One ImptoReten entry is written for each distinct line tax code, holding the summed
        ' amount rounded half to even.
        For Each imp In impuestos
            Dim wdteDocImpto As New DTEDefTypeDocumentoEncabezadoTotalesImptoReten
            wdteDocImpto.TipoImp = enumimpuesto(imp.Key)
            wdteDocImpto.MontoImp = Math.Round(imp.Value).ToString
            retenciones.Add(wdteDocImpto)
        Next
        ' The retained VAT entry is appended after the line taxes, and only when IvaRet is
        ' positive.
        If acumivaret > 0 Then
            Dim wdteDocImpto As New DTEDefTypeDocumentoEncabezadoTotalesImptoReten
            wdteDocImpto.TipoImp = DTE.ImpAdicDTEType.Item15
            wdteDocImpto.MontoImp = Math.Round(acumivaret).ToString
            retenciones.Add(wdteDocImpto)
        End If
        ' ImptoReten is left unset when there are no line taxes and no retained VAT.
        If retenciones.Count > 0 Then wdteDocEncabezadoTotales.ImptoReten = retenciones.ToArray
        ' CredEC is written only when it is positive.
        If acumcredec > 0 Then wdteDocEncabezadoTotales.CredEC = Math.Round(acumcredec).ToString
        ' MntTotal is always written. It comes from the header total rather than a sum of the
        ' lines, and it is rounded, so 11900.5 gives "11900".
        wdteDocEncabezadoTotales.MntTotal = Math.Round(totfac).ToString

        wdteDocEncabezado.Totales = wdteDocEncabezadoTotales
        wdteDoc.Encabezado = wdteDocEncabezado
        wdteDoc.Detalle = wdteDocDetalle

        ' Serialization matches the export build, with the same wrapper, writer settings and
        ' namespace handling.
        Dim xeDoc As New DTEDefType
        xeDoc.Item = wdteDoc
        ' Written "1.0" whatever the current culture.
        xeDoc.version = Convert.ToDecimal("1.0", Globalization.CultureInfo.InvariantCulture)

        Dim strDTE As String = ""
        Dim xs As New XmlSerializer(xeDoc.GetType)
        Dim oSW = New System.Xml.XmlWriterSettings
        oSW.Encoding = Encoding.GetEncoding("ISO-8859-1")
        oSW.Indent = True
        oSW.OmitXmlDeclaration = True
        oSW.NewLineOnAttributes = False
        Dim ns As XmlSerializerNamespaces
        ns = New XmlSerializerNamespaces
        ns.Add("", "http://www.sii.cl/SiiDte")

        Using sw = New StringWriter()
            Using wEr = XmlWriter.Create(sw, oSW)
                xs.Serialize(wEr, xeDoc, ns)
            End Using
            ' As in the export build, the q1: prefix and both namespace declarations are stripped,
            ' leaving bare element names.
            strDTE = sw.ToString().Replace("q1:", "").Replace("xmlns=""http://www.sii.cl/SiiDte""", "").Replace("xmlns:q1=""http://www.sii.cl/SiiDte""", "")
        End Using

        ' The cleaned text passes through remplazacaracter before it is returned.
        Return remplazacaracter(strDTE)

    End Function

End Class
