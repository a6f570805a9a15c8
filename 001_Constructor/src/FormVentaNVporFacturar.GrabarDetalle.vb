' Saves one sales-document detail row through a stored procedure, and exports a finished document
' to accounting after a chain of checks. GrabarDetalle copies fields from a DataRow into procedure
' parameters, turning price and subtotal into local currency by multiplying by the row's
' valorCambio. EXPORTA_CONTABILIDAD looks up the ledger document type, then checks the period, the
' account setup (Chequea_Cuentas) and whether the document is already booked (Chequea_NroDoc),
' before calling Trasladar_Documento and Centralizar_Documento. Each database helper opens the
' shared Conn with Abre_Coneccion and closes it with Cierra_Coneccion, so they run one after
' another, never nested.
Option Compare Text

Imports System.Data.SqlClient
Imports System.Math


Partial Public Class FormVentaNVporFacturar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Inserts one detail line under header idcab; oRegistro must hold idGuia, codigopro,
    ''' nombrepro, nota, cantidad, precio, valorCambio, descuento and subtotal, all convertible from
    ''' their ToString form.
    ''' </summary>
    Private Sub GrabarDetalle(ByVal oRegistro As DataRow, ByVal idcab As Integer)


        Try
            ' Any failure, including a bad conversion below, is shown in a message box and not
            ' rethrown, so the caller carries on; Finally closes the connection in every case.
            Abre_Coneccion(False)

            Dim cmdDB As SqlCommand
            cmdDB = New SqlCommand("TORVEREX_FEventadocdetalle_Grabar", Conn)
            cmdDB.CommandType = CommandType.StoredProcedure

            Dim Param1 As New SqlParameter("@IdDTEDetalle", SqlDbType.BigInt)
            ' Zero as the detail id; the procedure reports the id it used through
            ' @IdDTEDetalleAct.
            Param1.Value = 0
            cmdDB.Parameters.Add(Param1)

            Dim Param2 As New SqlParameter("@IdDTECabeza", SqlDbType.BigInt)
            Param2.Value = idcab
            cmdDB.Parameters.Add(Param2)

            Dim Param3 As New SqlParameter("@idguia", SqlDbType.BigInt)
            ' The string is passed to a BigInt parameter, so SqlClient converts it when the
            ' command runs and fails there if idGuia is not numeric.
            Param3.Value = oRegistro("idGuia").ToString()
            cmdDB.Parameters.Add(Param3)

            Dim Param301 As New SqlParameter("@vlrcodigo", SqlDbType.VarChar, 20)
            Param301.Value = oRegistro("codigopro").ToString()
            cmdDB.Parameters.Add(Param301)

            Dim Param302 As New SqlParameter("@indexe", SqlDbType.Int)
            Param302.Value = 0
            cmdDB.Parameters.Add(Param302)

            Dim Param303 As New SqlParameter("@nombre", SqlDbType.VarChar, 80)
            Param303.Value = oRegistro("nombrepro").ToString()
            cmdDB.Parameters.Add(Param303)

            Dim Param304 As New SqlParameter("@notas", SqlDbType.VarChar, 1000)
            Param304.Value = oRegistro("nota").ToString()
            cmdDB.Parameters.Add(Param304)

            Dim Param305 As New SqlParameter("@qtyref", SqlDbType.Money)
            Param305.Value = DBNull.Value
            cmdDB.Parameters.Add(Param305)

            Dim Param306 As New SqlParameter("@unmdref", SqlDbType.VarChar, 4)
            Param306.Value = DBNull.Value
            cmdDB.Parameters.Add(Param306)

            Dim Param307 As New SqlParameter("@prcref", SqlDbType.Money)
            Param307.Value = DBNull.Value
            cmdDB.Parameters.Add(Param307)

            Dim Param308 As New SqlParameter("@qtyitem", SqlDbType.Money)
            ' CDbl parses with the current culture; a DBNull column gives an empty string, and
            ' CDbl("") throws, which lands in the Catch below.
            Param308.Value = CDbl(oRegistro("cantidad").ToString())
            cmdDB.Parameters.Add(Param308)

            Dim Param309 As New SqlParameter("@unmditem", SqlDbType.VarChar, 4)
            Param309.Value = "UN"
            cmdDB.Parameters.Add(Param309)

            Dim Param310 As New SqlParameter("@Precio", SqlDbType.Money)
            ' Price in local currency, e.g. precio 10 with valorCambio 800 gives 8000, while
            ' @preciomoneda keeps 10 and @fctconv keeps 800.
            Param310.Value = CDbl(oRegistro("precio").ToString()) * CDbl(oRegistro("valorCambio").ToString())
            cmdDB.Parameters.Add(Param310)

            Dim Param3101 As New SqlParameter("@preciomoneda", SqlDbType.Money)
            Param3101.Value = CDbl(oRegistro("precio").ToString())
            cmdDB.Parameters.Add(Param3101)

            Dim Param311 As New SqlParameter("@fctconv", SqlDbType.Money)
            Param311.Value = CDbl(oRegistro("valorCambio").ToString())
            cmdDB.Parameters.Add(Param311)

            Dim Param312 As New SqlParameter("@descuentopct", SqlDbType.Money)
            Param312.Value = CDbl(oRegistro("descuento").ToString())
            cmdDB.Parameters.Add(Param312)

            Dim Param313 As New SqlParameter("@descuentomonto", SqlDbType.Money)
            Param313.Value = 0
            cmdDB.Parameters.Add(Param313)

            Dim Param314 As New SqlParameter("@impuestotipo", SqlDbType.Int)
            Param314.Value = 0
            cmdDB.Parameters.Add(Param314)

            Dim Param316 As New SqlParameter("@montoitem", SqlDbType.Money)
            ' Subtotal converted the same way, e.g. subtotal 25.5 and valorCambio 2 give 51;
            ' @subtot below receives the same product.
            Param316.Value = CDbl(oRegistro("subtotal").ToString()) * CDbl(oRegistro("valorCambio").ToString())
            cmdDB.Parameters.Add(Param316)

            Dim Param317 As New SqlParameter("@idrec", SqlDbType.VarChar, 20)
            Param317.Value = DBNull.Value
            cmdDB.Parameters.Add(Param317)

            Dim Param318 As New SqlParameter("@cresultado", SqlDbType.VarChar, 20)
            Param318.Value = VELTEVIK_Obra
            cmdDB.Parameters.Add(Param318)

            Dim Param319 As New SqlParameter("@impuestoporc", SqlDbType.Money)
            Param319.Value = 0
            cmdDB.Parameters.Add(Param319)

            Dim Param320 As New SqlParameter("@impuestovalor", SqlDbType.Money)
            Param320.Value = 0
            cmdDB.Parameters.Add(Param320)

            Dim Param321 As New SqlParameter("@subtot", SqlDbType.Money)
            Param321.Value = CDbl(oRegistro("subtotal").ToString()) * CDbl(oRegistro("valorCambio").ToString())
            cmdDB.Parameters.Add(Param321)

            Dim Param141 As New SqlParameter("@IdDTEDetalleAct", SqlDbType.BigInt)
            Param141.Direction = ParameterDirection.Output
            cmdDB.Parameters.Add(Param141)

            cmdDB.ExecuteReader()

        Catch Ex As Exception
            MsgBox(Ex.ToString)
        Finally
            Cierra_Coneccion()
        End Try

    End Sub

    ''' <summary>
    ''' Guards run in a fixed order and each one that fails ends the export, with a message except
    ''' for type 52 and an already booked document.
    ''' </summary>
    Private Sub EXPORTA_CONTABILIDAD(ByVal oRegistro As DataRow, _
                                     ByVal wicabeza As Long)

        Dim NroDocumento As Long
        Dim Respuesta_Chequeo As String
        Dim wtipodoc As String
        Dim wOT As TipoDoc = New TipoDoc

        Dim dtDoc As New DataTable

        ' Val turns the combo value into a number; document code 52 is never exported.
        If Val(Me.ComboTipoDoc.SelectedValue) = 52 Then
            Exit Sub
        End If
        wtipodoc = ""
        ' Fetches the ledger document type for the chosen code in the sales book LV for the
        ' current country, doubling apostrophes in the country text.
        dtDoc = wOT.AdminTipoDoc(
            "Select TipoDoc from Admin_TipoDoc where CodigoDoc = " & Me.ComboTipoDoc.SelectedValue & "and libro = 'LV' and pais = '" & VELTEVIK_Pais.Trim.Replace("'", "''") & "'")
        ' If no Admin_TipoDoc row matches, Rows(0) throws and nothing in this method catches it.
        wtipodoc = dtDoc.Rows(0).Item("TipoDoc").ToString
        ' An empty period state means no accounting period was found for the current date.
        If VELTEVIK_EstadoPeriodo = "" Then
            MsgBox("Periodo No existe. No se puede enviar a contabilidad")
            Exit Sub
        End If

        Respuesta_Chequeo = Chequea_Cuentas(wicabeza)
        If Respuesta_Chequeo <> "" Then
            MsgBox(Respuesta_Chequeo)
            Exit Sub
        End If

        ' Option Compare Text makes this comparison ignore case.
        If VELTEVIK_EstadoPeriodo = aEstadoPeriodo(1) Then
            MsgBox("Periodo Cerrado. No se puede enviar a contabilidad.")
            Exit Sub
        End If

        ' A nonzero IdLibroCabeza means the document is already in the ledger for this client RUT,
        ' type and guide number, so the export stops without a message.
        NroDocumento = Chequea_NroDoc(oRegistro("RutClte").ToString, wtipodoc, oRegistro("idGuia").ToString)
        If NroDocumento <> 0 Then
            Exit Sub
        End If
        Dim wicabeza2 As Long
        ' Trasladar_Documento returns the new ledger header id; zero skips centralization, yet
        ' "Proceso Terminado." is still shown.
        wicabeza2 = Trasladar_Documento(wtipodoc, wicabeza, oRegistro)
        If wicabeza2 <> 0 Then
            Call Centralizar_Documento(wicabeza2, wtipodoc, CLng(oRegistro("idGuia").ToString))
        End If
        MsgBox("Proceso Terminado.")
    End Sub

    ''' <summary>
    ''' Changing the currency refreshes the exchange-rate display.
    ''' </summary>
    Private Sub cboMoneda_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMoneda.SelectedIndexChanged
        informaValorParidad()
    End Sub

    ''' <summary>
    ''' Returns an empty string when both checks pass; otherwise the messages are joined, e.g. a
    ''' detail message followed by " Cuentas en Contabilidad-&gt;Parametros anuales sin definir.".
    ''' </summary>
    Private Function Chequea_Cuentas(ByVal vidDTEcabeza As Long) As String

        Dim resp As String
        resp = ""

        Abre_Coneccion(False)
        'DETALLE
        Dim cmdDet_select As SqlCommand
        cmdDet_select = New SqlCommand
        ' The header id is appended straight into the exec text; String.Format has no placeholders
        ' to fill here.
        cmdDet_select.CommandText = String.Format("exec TORVEREX_FEVentadocdetalle_ChequeaCuentas " & vidDTEcabeza)
        cmdDet_select.Connection = Conn
        Dim drDet As SqlDataReader = cmdDet_select.ExecuteReader
        If drDet.Read Then

            ' Only the first row's Respuesta is used, and DBNull becomes an empty string.
            resp = IIf(DBNull.Value.Equals(drDet.Item("Respuesta")), "", drDet.Item("Respuesta"))
        End If
        drDet.Close()

        'Chequeo Cuentas Contables (contlibrocabeza)
        cmdDet_select = New SqlCommand
        cmdDet_select.CommandText = String.Format("exec TORVEREX_contparametros_ChequeaCuentas @Cliente, @Empresa, @Anio")
        ' If(x, "") sends an empty string when the shared value is Nothing; AddWithValue infers
        ' each SQL type from the .NET value.
        cmdDet_select.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        cmdDet_select.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        cmdDet_select.Parameters.AddWithValue("@Anio", Year(VELTEVIK_Fecha))
        cmdDet_select.Connection = Conn
        drDet = cmdDet_select.ExecuteReader
        ' Any row returned means the yearly accounting parameters for the year of VELTEVIK_Fecha are
        ' missing.
        If drDet.Read Then
            resp = resp + " Cuentas en Contabilidad->Parametros anuales sin definir."
        End If

        drDet.Close()

        Cierra_Coneccion()

        Return resp

    End Function

    ''' <summary>
    ''' Returns the IdLibroCabeza of a matching ledger document, or 0 when none exists.
    ''' </summary>
    Private Function Chequea_NroDoc(ByVal vrut As String, _
                           ByVal vtipodoc As String, _
                           ByVal vnrodoc As String) As Long

        Dim NroDocumento As Long

        Abre_Coneccion(False)
        Dim cmdDoc_select As SqlCommand
        cmdDoc_select = New SqlCommand
        cmdDoc_select.CommandText = String.Format("exec TORVEREX_contlibrocabeza_chequeadocumento @Cliente, @Empresa, @Rut, @TipoDoc, @NroDoc")
        cmdDoc_select.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        cmdDoc_select.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        cmdDoc_select.Parameters.AddWithValue("@Rut", If(vrut, ""))
        cmdDoc_select.Parameters.AddWithValue("@TipoDoc", If(vtipodoc, ""))
        cmdDoc_select.Parameters.AddWithValue("@NroDoc", If(vnrodoc, ""))
        cmdDoc_select.Connection = Conn
        Dim drDoc As SqlDataReader = cmdDoc_select.ExecuteReader
        If drDoc.Read Then
            ' A missing row or a DBNull id both give 0, which the caller treats as "not yet
            ' booked".
            NroDocumento = IIf(DBNull.Value.Equals(drDoc.Item("IdLibroCabeza")), 0, drDoc.Item("IdLibroCabeza"))
        Else
            NroDocumento = 0
        End If
        drDoc.Close()
        Cierra_Coneccion()
        Return NroDocumento
    End Function

End Class
