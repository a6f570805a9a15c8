' Turns a pending document row into an accounting book entry and then posts it, mostly through
' stored procedures on the shared connection Conn. Trasladar_Documento computes and rounds the
' amounts and checks that they balance. In one transaction it then writes the book header, the
' header's detail built from the DTE, and the link back on FE_DocCabeza, and returns the new
' header id, or 0 on any failure. Centralizar_Documento takes such a header id, runs a
' centralization procedure and then emails approvers, while Busca_Ref_Cont supplies the book id of
' the document a DTE refers to. Each method brackets its work with Abre_Coneccion and
' Cierra_Coneccion, and Option Compare Text makes the string comparisons here case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Imports Newtonsoft.Json   'referencia Installed by NuGet==> Luego boton derecho mause sobre la solucion Manage .....
Imports System.Web.Script.Serialization
Partial Public Class FormVentaNVporFacturar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the IdLibroCabeza created for the DTE vIdDTECabeza from the amounts in oRegistro. It
    ''' returns 0 when the totals do not balance or when any database step fails, so callers should
    ''' treat 0 as "nothing written".
    ''' </summary>
    Private Function Trasladar_Documento(ByVal vtipodoc As String, ByVal vIdDTECabeza As Long, ByVal oRegistro As DataRow) As Long
        Dim vSql As String
        Dim vFechaVence As Date
        Dim vIdNuevoLibroCab As Long
        Dim vRut As String
        Dim vDoc As Long
        Dim vidper As Long
        Dim vsuma, vNeto, vIva, vivaRet, vtotal, vMontoIVARecuperable, vMontoIVANoRecuperable, vcredcons, vexento, vespec As Double
        Dim vNroDoc As Long
        Dim vMotivo, vFecha, vFEmision, vFechaPago As Date
        Dim vMes As Integer
        Dim vTipoLibro, vtipodoc2, vdescripcion As String
        Dim vFormaPago As String
        Dim vIdRef, vNroCorr As Long

        Dim vIdNuevoLibroCabeza, vNuevoNroCorr As Long

        ' The option holds a percentage, so a stored 19 gives a rate of 0.19.
        Dim vTasaIva = CDbl(Lee_Opciones("IVA")) / 100.0
        ' Document types at positions 5, 7 and 39 of aTipoDoc go to the purchases book and every
        ' other type goes to sales. The comparison ignores case because of Option Compare Text.
        vTipoLibro = IIf(vtipodoc = aTipoDoc(5) Or vtipodoc = aTipoDoc(7) Or vtipodoc = aTipoDoc(39), "Compras", "Ventas")

        Dim vCodMotivoNorecuperaIva As String = ""

        Dim vFechaVenta As Date
        Dim vFechaDocumento As Date
        vFechaVenta = Me.DTPFechaDoc.Value
        vFechaVence = CDate(DTPFechaDoc.Value.ToString)
        vFechaDocumento = Me.DTPFechaDoc.Value


        vFormaPago = oRegistro("formaPago").ToString
        vtipodoc2 = vtipodoc
        vRut = oRegistro("RutClte").ToString
        vdescripcion = oRegistro("descripcion").ToString

        ' The guide id from the row becomes the book's @NroDoc.
        vDoc = CLng(oRegistro("idGuia").ToString) 'Numero de la Guía
        vidper = CLng(oRegistro("idPer").ToString)
        vNroCorr = 0
        ' Looked up before the transaction is opened below, because Busca_Ref_Cont opens and
        ' closes the shared connection itself.
        vIdRef = Busca_Ref_Cont(vIdDTECabeza)
        vIdNuevoLibroCab = 0
        'Calculos 
        vcredcons = 0
        ' Suma stays in the row's own currency, while neto and IVA are converted with valorCambio.
        ' For example, valorMonto 100 at valorCambio 950 with rate 0.19 gives neto 95000, IVA
        ' 18050 and total 113050.
        vsuma = CDbl(oRegistro("valorMonto").ToString)
        vNeto = CDbl(oRegistro("valorMonto").ToString) * CDbl(oRegistro("valorCambio").ToString)
        vexento = 0
        vIva = CDbl(oRegistro("valorMonto").ToString) * CDbl(oRegistro("valorCambio").ToString) * vTasaIva
        vespec = 0
        vivaRet = 0
        vMontoIVANoRecuperable = 0
        vtotal = vNeto + vIva 'total
        'paso1
        Dim vDias As Long = Dias_FVence(vFormaPago)
        ' The payment date comes from the days tied to the payment form, and it is sent only as
        ' @FechaPago.
        Dim vFechaPago1 As Date = Calcula_FVence(vFechaDocumento, vFechaVenta, vFechaVence, vDias)



        '--------------------------------------------------------
        vcredcons = CDbl(CDec(vcredcons).ToString("N0"))
        ' Each amount is rounded to whole units by formatting it with "N0" and parsing it back.
        ' The parse reads the group separators under the current culture.
        vsuma = CDbl(CDec(vsuma).ToString("N0"))
        vNeto = CDbl(CDec(vNeto).ToString("N0"))
        vexento = CDbl(CDec(vexento).ToString("N0"))
        vIva = CDbl(CDec(vIva).ToString("N0"))
        vespec = CDbl(CDec(vespec).ToString("N0"))
        vivaRet = CDbl(CDec(vivaRet).ToString("N0"))
        vMontoIVANoRecuperable = CDbl(CDec(vMontoIVANoRecuperable).ToString("N0"))
        vtotal = CDbl(CDec(vtotal).ToString("N0"))
        ' Rounding each figure on its own can leave the total one unit off. Within one unit, IVA
        ' absorbs the gap: neto 10.4, IVA 2.4 and total 12.8 round to 10, 2 and 13, so IVA becomes
        ' 3. A larger gap aborts before anything is written.
        If vtotal <> vNeto + vexento + vIva + vespec - vivaRet - vMontoIVANoRecuperable Then
            If Math.Abs(vtotal - vNeto - vexento - vIva - vespec + vivaRet + vMontoIVANoRecuperable) > 1 Then
                MsgBox("ERROR. Documento descuadrado. Chequee totales . Proceso Abortado.")
                Return 0
            Else
                vIva = vtotal - vNeto - vexento - vespec + vivaRet + vMontoIVANoRecuperable
            End If
        End If
        Dim vMontoRecuperable1 As Double
        Dim vMontoNorecuperable1 As Double
        Try
            ' DateDiff by month counts month boundaries. A sale in January against a working date
            ' in April gives 3, so all IVA is booked as non-recoverable with the first
            ' non-recovery motive. If this check throws, both amounts stay 0 and no motive is set.
            If DateDiff(DateInterval.Month, Convert.ToDateTime(vFechaVenta), Convert.ToDateTime("01-" & Month(VELTEVIK_Fecha) & "-" & Year(VELTEVIK_Fecha))) >= 3 And vIva <> 0 Then
                vMontoRecuperable1 = 0
                vMontoNorecuperable1 = vIva
                vCodMotivoNorecuperaIva = aComboMotivoNorecuperaIVA(1)
            Else
                vMontoRecuperable1 = vIva
                vMontoNorecuperable1 = 0
                vCodMotivoNorecuperaIva = ""
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


        Dim Tx As SqlTransaction = Nothing
        Try

            Abre_Coneccion(False)
            ' All three commands below enlist in this transaction, so the header, the detail and
            ' the DTE link are either all committed or all rolled back.
            Tx = Conn.BeginTransaction()


            'INSERTANDO EN EL MAESTRO DE LIBROS
            Dim Cmd As New SqlCommand("TORVEREX_contlibrocabeza_Grabar", Conn)
            Cmd.CommandType = CommandType.StoredProcedure
            Cmd.Transaction = Tx


            ' The header id and the correlative go in as 0. The values actually assigned come back
            ' through @IdLibroCabezaAct and @NroCorrAct.
            Dim P0 As New SqlParameter("@IdLibroCabeza", SqlDbType.BigInt)
            P0.Value = 0
            Cmd.Parameters.Add(P0)

            Dim P1 As New SqlParameter("@tipolibro", SqlDbType.VarChar, 20)
            P1.Value = vTipoLibro
            Cmd.Parameters.Add(P1)


            Dim P2 As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            P2.Value = VELTEVIK_Cliente
            Cmd.Parameters.Add(P2)

            Dim P3 As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            P3.Value = VELTEVIK_Empresa
            Cmd.Parameters.Add(P3)

            Dim P4 As New SqlParameter("@NroCorr", SqlDbType.BigInt)
            P4.Value = 0
            Cmd.Parameters.Add(P4)

            ' The period comes from VELTEVIK_Fecha, not from the document date, so a late document
            ' lands in the current month.
            Dim P5 As New SqlParameter("@ano", SqlDbType.Int)
            P5.Value = Year(VELTEVIK_Fecha)
            Cmd.Parameters.Add(P5)

            Dim P6 As New SqlParameter("@mes", SqlDbType.Int)
            P6.Value = Month(VELTEVIK_Fecha)
            Cmd.Parameters.Add(P6)

            Dim P8 As New SqlParameter("@fechavence", SqlDbType.VarChar, 10)
            P8.Value = vFechaVence
            Cmd.Parameters.Add(P8)

            Dim P20 As New SqlParameter("@FEmision", SqlDbType.VarChar, 10)
            P20.Value = vFechaDocumento
            Cmd.Parameters.Add(P20)

            Dim P21 As New SqlParameter("@FechaPago", SqlDbType.VarChar, 10)
            P21.Value = vFechaPago1
            Cmd.Parameters.Add(P21)


            '----------------------------------------------------------




            Dim P22 As New SqlParameter("@FormaPago", SqlDbType.VarChar, 40)
            P22.Value = vFormaPago
            Cmd.Parameters.Add(P22)


            'INSERTANDO EN EL MAESTRO DE LIBROS
            Dim P30 As New SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
            P30.Value = vtipodoc2
            Cmd.Parameters.Add(P30)

            Dim P31 As New SqlParameter("@NroDoc", SqlDbType.BigInt)
            P31.Value = vDoc  ' Numero de la Guia
            Cmd.Parameters.Add(P31)

            Dim P40 As New SqlParameter("@FechaDoc", SqlDbType.VarChar, 10)
            P40.Value = vFechaVenta
            Cmd.Parameters.Add(P40)

            Dim P61 As New SqlParameter("@totaldoc", SqlDbType.Money)
            P61.Value = vtotal
            Cmd.Parameters.Add(P61)


            'INSERTANDO EN EL MAESTRO DE LIBROS
            Dim P50 As New SqlParameter("@idper", SqlDbType.BigInt)
            P50.Value = vidper
            Cmd.Parameters.Add(P50)

            Dim P59 As New SqlParameter("@rut", SqlDbType.VarChar, 30)
            P59.Value = vRut
            Cmd.Parameters.Add(P59)

            Dim P60 As New SqlParameter("@Descripcion", SqlDbType.VarChar, 100)
            P60.Value = vdescripcion
            Cmd.Parameters.Add(P60)

            Dim P62 As New SqlParameter("@EstadoCont", SqlDbType.VarChar, 20)
            P62.Value = aEstadoCont(1)
            Cmd.Parameters.Add(P62)

            Dim P63 As New SqlParameter("@EstadoAprobado", SqlDbType.VarChar, 20)
            P63.Value = aEstadoAprobado(1)
            Cmd.Parameters.Add(P63)

            Dim P64 As New SqlParameter("@tipodigitacion", SqlDbType.VarChar, 20)
            P64.Value = aTipoDigitacion(1)
            Cmd.Parameters.Add(P64)


            'agregar suma, neto, exento

            Dim P70 As New SqlParameter("@suma", SqlDbType.Money)
            P70.Value = vsuma
            Cmd.Parameters.Add(P70)

            Dim P71 As New SqlParameter("@neto", SqlDbType.Money)
            P71.Value = vNeto
            Cmd.Parameters.Add(P71)

            Dim P72 As New SqlParameter("@exento", SqlDbType.Money)
            P72.Value = vexento
            Cmd.Parameters.Add(P72)


            Dim P65 As New SqlParameter("@iva", SqlDbType.Money)
            P65.Value = vIva
            Cmd.Parameters.Add(P65)

            Dim P73 As New SqlParameter("@especifico", SqlDbType.Money)
            P73.Value = vespec
            Cmd.Parameters.Add(P73)

            Dim P74 As New SqlParameter("@ivaret", SqlDbType.Money)
            P74.Value = vivaRet
            Cmd.Parameters.Add(P74)

            Dim P66 As New SqlParameter("@total", SqlDbType.Money)
            P66.Value = vtotal
            Cmd.Parameters.Add(P66)

            '-----------------------
            Dim P75 As New SqlParameter("@ivarecuperable", SqlDbType.Money)
            ' Recoverable and non-recoverable IVA are split according to the month-age check
            ' above. Common-use IVA and fixed-asset IVA are always sent as 0 here.
            P75.Value = vMontoRecuperable1
            Cmd.Parameters.Add(P75)

            Dim P76 As New SqlParameter("@ivausocomun", SqlDbType.Money)
            P76.Value = 0
            Cmd.Parameters.Add(P76)

            Dim P77 As New SqlParameter("@ivaactivofijo", SqlDbType.Money)
            P77.Value = 0
            Cmd.Parameters.Add(P77)


            Dim P78 As New SqlParameter("@MotivoNorecuperaIva", SqlDbType.VarChar, 30)
            P78.Value = vCodMotivoNorecuperaIva
            Cmd.Parameters.Add(P78)


            Dim P80 As New SqlParameter("@codmotivo", SqlDbType.BigInt)
            P80.Value = 0
            Cmd.Parameters.Add(P80)

            Dim P81 As New SqlParameter("@ivanrmonto", SqlDbType.Money)
            P81.Value = vMontoNorecuperable1
            Cmd.Parameters.Add(P81)

            Dim P82 As New SqlParameter("@IdLibroRef", SqlDbType.BigInt)
            ' Links this entry to the book entry of the referenced document, or 0 when there is
            ' none.
            P82.Value = vIdRef
            Cmd.Parameters.Add(P82)

            Dim P83 As New SqlParameter("@credconstruc", SqlDbType.Money)
            P83.Value = vcredcons
            Cmd.Parameters.Add(P83)


            Dim P84 As New SqlParameter("@porcivaret", SqlDbType.Money)
            ' This is the retained percentage of IVA, guarded against zero IVA. A retained 1900 on
            ' IVA 19000 would give 10.
            If vIva <> 0 Then
                P84.Value = (vivaRet * 100) / vIva
            Else
                P84.Value = 0
            End If
            Cmd.Parameters.Add(P84)

            Dim P85 As New SqlParameter("@conceptoespecifico", SqlDbType.VarChar, 30)
            ' The concept labels are sent only when their amount is nonzero, and are empty
            ' otherwise.
            If vespec <> 0 Then
                P85.Value = "28.Imp.Esp.Diesel"
            Else
                P85.Value = ""
            End If

            Cmd.Parameters.Add(P85)

            Dim P86 As New SqlParameter("@conceptoivaret", SqlDbType.VarChar, 30)
            If vivaRet <> 0 Then
                P86.Value = "41.Iva Ret.Construcción"
            Else
                P86.Value = ""
            End If
            Cmd.Parameters.Add(P86)

            Dim P87 As New SqlParameter("@Supermercado", SqlDbType.VarChar, 2)
            P87.Value = "No"
            Cmd.Parameters.Add(P87)

            Dim P90 As New SqlParameter("@netocom", SqlDbType.Money)
            P90.Value = 0
            Cmd.Parameters.Add(P90)

            Dim P91 As New SqlParameter("@exentocom", SqlDbType.Money)
            P91.Value = 0
            Cmd.Parameters.Add(P91)

            Dim P92 As New SqlParameter("@ivacom", SqlDbType.Money)
            P92.Value = 0
            Cmd.Parameters.Add(P92)


            'Este es el id insertado
            Dim P88 As New SqlParameter("@IdLibroCabezaAct", SqlDbType.BigInt)
            P88.Direction = ParameterDirection.Output
            Cmd.Parameters.Add(P88)

            Dim P89 As New SqlParameter("@NroCorrAct", SqlDbType.BigInt)
            P89.Direction = ParameterDirection.Output
            Cmd.Parameters.Add(P89)

            Cmd.ExecuteNonQuery()
            ' A NULL output would fail this conversion to Long, which lands in the Catch and rolls
            ' everything back.
            vIdNuevoLibroCabeza = P88.Value
            vNuevoNroCorr = P89.Value

            ' INSERTANDO EN EL DETALLE DE LIBROS
            Dim Cmd1 As New SqlCommand("TORVEREX_contlibrodetalle_GrabarTrasladoE", Conn)
            Cmd1.CommandType = CommandType.StoredProcedure
            Cmd1.Transaction = Tx


            Dim P101 As New SqlParameter("@IdLibroCabeza", SqlDbType.BigInt)
            P101.Value = vIdNuevoLibroCabeza
            Cmd1.Parameters.Add(P101)

            Dim P111 As New SqlParameter("@IdDTECabeza", SqlDbType.BigInt)
            P111.Value = vIdDTECabeza
            Cmd1.Parameters.Add(P111)


            Cmd1.ExecuteNonQuery()

            Dim miComando As New SqlCommand
            ' Marks the DTE header with its new book entry inside the same transaction, so a
            ' rollback also leaves the DTE unlinked.
            miComando.CommandText = String.Format("Update FE_DocCabeza Set IdLibroCabeza=@IdLibroCabeza where IdDTECabeza=@IdDTECabeza")
            miComando.Parameters.AddWithValue("@IdLibroCabeza", vIdNuevoLibroCabeza)
            miComando.Parameters.AddWithValue("@IdDTECabeza", vIdDTECabeza)
            miComando.Connection = Conn
            miComando.Transaction = Tx
            miComando.ExecuteNonQuery()
            Tx.Commit()

            Cierra_Coneccion()

            Return vIdNuevoLibroCabeza
        Catch ex As Exception
            MsgBox(ex.ToString)
            ' Rollback runs only while the transaction still has a connection, which is not the
            ' case once it has been committed or its connection is gone.
            If Tx IsNot Nothing AndAlso Tx.Connection IsNot Nothing Then Tx.Rollback()
            Cierra_Coneccion()

            Return 0
        End Try

    End Function
    ''' <summary>
    ''' Non-Chile installations, and client TORVEREX posting for another company, must pass account
    ''' validation and use the "M" procedure. A failed validation stops before any email is sent.
    ''' </summary>
    Private Sub Centralizar_Documento(ByVal vidlibrocabeza As Long, ByVal vtipodoc As String, ByVal vnrodoc As Long)
        Dim vtipodoc2 As String
        Dim vNrodoc2 As Long

        'Validar Cuentas 
        vtipodoc2 = vtipodoc
        vNrodoc2 = vnrodoc

        Abre_Coneccion(False)
        Dim cmd As SqlCommand

        ' Or evaluates both sides. The comparisons uppercase the globals, so any casing of the
        ' country or client name matches.
        If VELTEVIK_Pais.ToUpper.ToString <> "CHILE" Or (VELTEVIK_Cliente.ToUpper.ToString = "TORVEREX" And VELTEVIK_Empresa.ToUpper.ToString <> "TORVEREX") Then
            ' The validation is made against the book year of VELTEVIK_Fecha, not against the
            ' document's own date.
            If TORVEREX_ValidaCuentasCentralizacion(vidlibrocabeza, Year(VELTEVIK_Fecha)) = False Then
                MsgBox("Documento sin Configuracion de centralización.")
                Cierra_Coneccion()
                Exit Sub
            End If
            cmd = New SqlCommand("TORVEREX_contlibrocabeza_centralizarM", Conn)
        Else
            cmd = New SqlCommand("TORVEREX_contlibrocabeza_centralizar", Conn)
        End If

        cmd.CommandType = CommandType.StoredProcedure

        Dim P111 As New SqlParameter("@Idlibrocabeza", SqlDbType.BigInt)
        P111.Value = vidlibrocabeza
        cmd.Parameters.Add(P111)

        Dim P222 As New SqlParameter("@estadocont", SqlDbType.VarChar, 20)
        P222.Value = aEstadoCont(1)
        cmd.Parameters.Add(P222)

        Dim P333 As New SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
        P333.Value = vtipodoc2
        cmd.Parameters.Add(P333)
        Try

            ' The procedure runs through ExecuteReader, but its result rows are never read. Any
            ' error shows a message and skips the email.
            cmd.ExecuteReader()
        Catch ex As Exception
            MsgBox(ex.ToString)
            Cierra_Coneccion()
            Exit Sub
        End Try

        Cierra_Coneccion()

        'Aqui enviar email a Aprobadores------------------ 
        Envia_Email_Aprobadores("", "Libros Contables", vtipodoc2, vNrodoc2, vidlibrocabeza)
    End Sub

    ''' <summary>
    ''' Finds the book entry of the document that a DTE refers to. It reads the DTE's first
    ''' reference row, then looks up that type and folio among this client's and company's DTE
    ''' headers. It returns 0 when there is no reference, no match, a NULL id or an error.
    ''' </summary>
    Private Function Busca_Ref_Cont(ByVal vIdDTECabeza As Long) As Long
        Dim vid As Long
        Dim vTpoDocRef, vFolioRef As String
        Dim vmensaje As String
        Dim vSql As String
        Abre_Coneccion(False)

        Try
            Dim miComando As New SqlCommand
            miComando.CommandText = String.Format("Select TpoDocRef,FolioRef from FE_DocReferencia where IdDTECabeza=@IdDTECabeza")
            miComando.Parameters.AddWithValue("@IdDTECabeza", vIdDTECabeza)
            miComando.Connection = Conn
            Dim dr As SqlDataReader = miComando.ExecuteReader
            If dr.Read() Then
                ' A NULL column is stored as "0", which is not empty, so the second lookup still
                ' runs with that value.
                vTpoDocRef = IIf(System.DBNull.Value.Equals(dr("TpoDocRef")), 0, dr("TpoDocRef"))
                vFolioRef = IIf(System.DBNull.Value.Equals(dr("FolioRef")), 0, dr("FolioRef"))
            Else
                vTpoDocRef = ""
                vFolioRef = ""
            End If
            dr.Close()
            If vTpoDocRef <> "" And vFolioRef <> "" Then

                miComando.CommandText = String.Format("Select IdLibroCabeza from FE_DocCabeza where Cliente=@Cliente and Empresa=@Empresa and TipoDTE=@TipoDTE and Folio=@Folio")
                ' The same command object is reused, so the old @IdDTECabeza parameter is cleared
                ' before the new ones are added.
                miComando.Parameters.Clear()
                miComando.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
                miComando.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
                miComando.Parameters.AddWithValue("@TipoDTE", vTpoDocRef)
                miComando.Parameters.AddWithValue("@Folio", vFolioRef)
                miComando.Connection = Conn
                dr = miComando.ExecuteReader

                If dr.Read() Then
                    vid = IIf(System.DBNull.Value.Equals(dr("IdLibroCabeza")), 0, dr("IdLibroCabeza"))
                Else
                    vid = 0
                End If

                dr.Close()
            Else
                'Guia no tiene referencia
                vid = 0
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Cierra_Coneccion()
        Return vid
    End Function

    ''' <summary>
    ''' Sets the label to "Sucursal" or "Obra" from the client and company options. If there is no
    ''' options row, the label keeps its current text.
    ''' </summary>
    Private Sub llena_Opcion()
        Abre_Coneccion(False)
        Dim miComando As New SqlCommand
        miComando.CommandText = String.Format("exec TORVEREX_opciones_editar @Cliente,@Empresa")
        miComando.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        miComando.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        miComando.Connection = Conn
        Dim dr As SqlDataReader = miComando.ExecuteReader

        If dr.Read Then
            If dr("NObraSucursal") = "Sucursal" Then
                labelObra.Text = "Sucursal"
            Else
                labelObra.Text = "Obra"
            End If
        End If
        dr.Close()
        Cierra_Coneccion()
    End Sub

    Private Sub DTPFechaDoc_ValueChanged(sender As Object, e As EventArgs) Handles DTPFechaDoc.ValueChanged
        ' Runs on every change of the picker value, including changes made by code.
        informaValorParidad()

    End Sub

    Private Sub DTPFechaDoc_Leave(sender As Object, e As EventArgs) Handles DTPFechaDoc.Leave
        ' The search runs only when focus leaves the picker, so scrolling through dates does not
        ' trigger a search for each value.
        BuscarNVporFacturar()

    End Sub

    ''' <summary>
    ''' The options row decides which collection search runs. A NULL DteAnalisisCuenta counts as
    ''' empty, so it falls to DTEPorCobrar, and if there is no options row neither search runs.
    ''' </summary>
    Private Sub ButtonBuscarC_Click(sender As Object, e As EventArgs) Handles ButtonBuscarC.Click
        Abre_Coneccion(False)
        Dim miComando As New SqlCommand
        miComando.CommandText = String.Format("exec TORVEREX_opciones_editar @Cliente,@Empresa")
        miComando.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        miComando.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        miComando.Connection = Conn
        Dim dr As SqlDataReader = miComando.ExecuteReader

        If dr.Read Then
            ' The option must equal this exact text, apart from case, to pick BuscarCobraDeConta.
            If If(System.DBNull.Value.Equals(dr("DteAnalisisCuenta")), "", dr("DteAnalisisCuenta")) = "Desde Botón Pago en DTE" Then

                BuscarCobraDeConta()
            Else
                DTEPorCobrar()
            End If
        End If
        Cierra_Coneccion()

    End Sub
End Class
