' Runs the screen that issues sales electronic tax documents (DTE). It captures a header with its
' lines, references and payments, saves them through stored procedures, stamps the document and
' sends it to the SII, checks its status, prints or emails it, and transfers it to the accounting
' books. The open document is identified by VELTEVIK_IdLibroCabeza, which holds the DTE header id.
' Every dialog gets its parameters through the shared VELTEVIK_AccionActual, VELTEVIK_LlaveActual*
' and VELTEVIK_var* globals, so they must be set just before ShowDialog and read right after it.
' Database work runs on the shared Conn, which Abre_Coneccion and Cierra_Coneccion open and close
' around each step. The usual path is Grabar, then lines and references, Suma and Llena_Campos to
' reload, stamping, the SII status check, and finally EXPORTA_CONTABILIDAD, which calls
' Trasladar_Documento and Centralizar_Documento.
Option Compare Text

Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Infragistics.Win.UltraWinGrid
Imports Newtonsoft.Json
Imports System.Math

Partial Public Class FormDTEVentaDocE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the current DTE into the accounting books. It reads the amounts from the form, rounds
    ''' and balances them, splits VAT into recoverable and non-recoverable parts, writes a book
    ''' header and its detail, centralizes it when the balance check passes, and links the DTE to
    ''' the new header. It returns the new book header id. It returns 0 when the totals don't
    ''' balance, when centralization accounts are missing, or when any database step throws;
    ''' EXPORTA_CONTABILIDAD relies on that 0 to skip Centralizar_Documento.
    ''' </summary>
    Private Function Trasladar_Documento(ByVal vtipodoc As String, ByVal vIdDTECabeza As Long, ByVal vestado As String) As Long
        Dim estadocont As String
        Dim fvence As Date
        Dim fsii As Date
        Dim femision As Date
        Dim wivarecup As Double
        Dim wusocom As Double
        Dim vmotivo As String
        Dim wfechapago As Date
        Dim wtipodoc As String
        Dim wrut As String
        Dim wdescripcion As String
        Dim wformapago As String
        Dim wnrodoc As Long
        Dim widper As Long
        Dim widlibrocabeza As Long = 0
        Dim wcredido As Long

        vmotivo = ""
        wcredido = 0

        '***********************************************
        ' DEFINE ESTADO CONTABLE ***********************
        '***********************************************
        estadocont = IIf(Lee_TipoDoc(vtipodoc, "LIBRO") = "LC", "Compras", "Ventas")
        ' Holds the book header of the document this DTE references, or 0 when there is none. It
        ' is sent later as @IdLibroRef.
        wcredido = Busca_Ref_Cont(vIdDTECabeza)

        ' The document date fills both fsii and femision; the year and month of femision pick the
        ' book period sent as @ano and @mes.
        fsii = DTPFechaDoc.Value
        fvence = DTPFechaVence.Value
        femision = DTPFechaDoc.Value
        wformapago = TxtFormaPago.Text
        wtipodoc = vtipodoc
        wrut = TxtRut.Text
        wdescripcion = TxtDescripcion.Text
        ' The text boxes are assigned straight to Long and Double. An empty or non-numeric field
        ' therefore raises here, before any Try block, and the exception goes to the caller.
        wnrodoc = TxtNroDoc.Text
        widper = TxtIdPer.Text

        Dim wtotal As Double = TxtTotal.Text
        Dim wsuma As Double = TxtSuma.Text
        Dim wneto As Double = TxtNeto.Text
        Dim wexento As Double = TxtExento.Text
        Dim wiva As Double = TxtIva.Text
        Dim wespecifico As Double = TxtEspecifico.Text
        Dim wivaret As Double = TxtIvaRet.Text
        ' The construction credit lowers the total in the same way as retained VAT.
        Dim wcredito As Double = txtcredconst.Text

        ' wtotalae is a second copy of the total. The balance check and @total use it, while
        ' wtotal is sent as @totaldoc.
        Dim wtotalae As Double = TxtTotal.Text

        '*************************************************************************
        ' Busca Dias Forma de Pago
        '*************************************************************************
        Dim vdiaspago As Long = Dias_FVence(wformapago)
        ' CALCULA_FVENCE gets the emission, document and due dates plus the days of the chosen
        ' payment form; its result is sent as @FechaPago.
        wfechapago = CALCULA_FVENCE(femision, fsii, fvence, vdiaspago)

        ' Each amount is rounded to a whole unit by formatting it with N0 and converting the text
        ' back to Double. For example, 1234.6 is written as 1,235 (with the current culture's
        ' group separator) and read back as 1235.
        wtotal = CDec(wtotal).ToString("N0")
        wsuma = CDec(wsuma).ToString("N0")
        wneto = CDec(wneto).ToString("N0")
        wexento = CDec(wexento).ToString("N0")
        wiva = CDec(wiva).ToString("N0")
        wespecifico = CDec(wespecifico).ToString("N0")
        wivaret = CDec(wivaret).ToString("N0")
        wcredito = CDec(wcredito).ToString("N0")
        wtotalae = CDec(wtotalae).ToString("N0")

        ' valida que documento cuadre si no cuadra ajusta iva ************************
        Dim vsuma As Double = wneto + wexento + wiva + wespecifico - wivaret - wcredito
        ' The document must satisfy net + exempt + VAT + specific − retained − credit = total. A
        ' gap of at most 1 is absorbed into VAT. Example: total 11900, net 10000, VAT 1899 gives a
        ' sum of 11899 and a gap of 1, so VAT becomes 11900 − 10000 = 1900. With VAT 1890 the gap
        ' is 10, and the transfer stops and returns 0 before anything is written.
        If vsuma <> wtotalae Then
            If (Abs(wtotalae - wneto - wexento - wiva - wespecifico + wivaret + wcredito) > 1) Then
                MsgBox("ERROR. Documento descuadrado. Chequee totales . Proceso Abortado.")
                Return (0)
            Else
                wiva = wtotalae - wneto - wexento - wespecifico + wivaret + wcredito
            End If
        End If

        '***********************************
        ' Calcula IVA Recuperable
        '***********************************
        Try
            ' There are three outcomes. With the option off, all VAT is non-recoverable with
            ' reason index 0. With the option on, VAT non-zero and the document at least three
            ' months before the first of the system month, it is non-recoverable with reason index
            ' 1. Otherwise it is fully recoverable. DateDiff by Month counts month boundaries
            ' crossed, so a January document checked in April gives 3.
            If Lee_Opciones("RecuperaIVA") = "Si" Then
                If DateDiff(DateInterval.Month, Convert.ToDateTime(fsii), Convert.ToDateTime("01-" & Month(VELTEVIK_Fecha) & "-" & Year(VELTEVIK_Fecha))) >= 3 And wiva <> 0 Then
                    wivarecup = 0
                    wusocom = wiva
                    vmotivo = aComboMotivoNorecuperaIVA(1)
                Else
                    wivarecup = wiva
                    wusocom = 0
                    vmotivo = ""
                End If
            Else
                wivarecup = 0
                wusocom = wiva
                vmotivo = aComboMotivoNorecuperaIVA(0)
            End If
        Catch ex As Exception
            ' A failing option read or date conversion is only shown. The amounts keep whatever
            ' was set before the failure (0 if nothing), and the transfer continues.
            MsgBox(ex.Message)
        End Try

        Try
            ' Every exit from here on, normal or through the Catch, goes through Cierra_Coneccion.
            Abre_Coneccion(False)
            Dim comando As New SqlCommand("TORVEREX_contlibrocabeza_Grabar", Conn)
            comando.CommandType = CommandType.StoredProcedure

            ' The id and the running number are both sent as 0. The values actually stored come
            ' back through @IdLibroCabezaAct and @NroCorrAct at the end of the list.
            Dim p1 As New SqlParameter("@IdLibroCabeza", SqlDbType.BigInt)
            p1.Value = 0
            comando.Parameters.Add(p1)

            Dim ptipocont As New SqlParameter("@tipolibro", SqlDbType.VarChar, 20)
            ptipocont.Value = estadocont
            comando.Parameters.Add(ptipocont)

            Dim paumaticodigo As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            paumaticodigo.Value = VELTEVIK_Cliente
            comando.Parameters.Add(paumaticodigo)

            Dim pmarcamodelo As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            pmarcamodelo.Value = VELTEVIK_Empresa
            comando.Parameters.Add(pmarcamodelo)

            Dim pnrocorr As New SqlParameter("@NroCorr", SqlDbType.BigInt)
            pnrocorr.Value = 0
            comando.Parameters.Add(pnrocorr)

            Dim pano As New SqlParameter("@ano", SqlDbType.Int)
            pano.Value = Year(femision)
            comando.Parameters.Add(pano)
            Dim pmes As New SqlParameter("@mes", SqlDbType.Int)
            pmes.Value = Month(femision)
            comando.Parameters.Add(pmes)
            ' The three dates and the document date travel as text in VarChar(10) parameters
            ' rather than as date types.
            Dim pfvence As New SqlParameter("@fechavence", SqlDbType.VarChar, 10)
            pfvence.Value = fvence
            comando.Parameters.Add(pfvence)
            Dim pfsii As New SqlParameter("@FEmision", SqlDbType.VarChar, 10)
            pfsii.Value = femision
            comando.Parameters.Add(pfsii)
            Dim pfpago As New SqlParameter("@FechaPago", SqlDbType.VarChar, 10)
            pfpago.Value = wfechapago
            comando.Parameters.Add(pfpago)
            Dim pformapago As New SqlParameter("@FormaPago", SqlDbType.VarChar, 40)
            pformapago.Value = wformapago
            comando.Parameters.Add(pformapago)
            Dim ptipodoc As New SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
            ptipodoc.Value = wtipodoc
            comando.Parameters.Add(ptipodoc)
            Dim pnrodoc As New SqlParameter("@NroDoc", SqlDbType.BigInt)
            pnrodoc.Value = wnrodoc
            comando.Parameters.Add(pnrodoc)
            Dim pfechadoc As New SqlParameter("@FechaDoc", SqlDbType.VarChar, 10)
            pfechadoc.Value = fsii
            comando.Parameters.Add(pfechadoc)
            Dim ptotaldoc As New SqlParameter("@totaldoc", SqlDbType.Money)
            ptotaldoc.Value = wtotal
            comando.Parameters.Add(ptotaldoc)
            Dim pidper As New SqlParameter("@idper", SqlDbType.BigInt)
            pidper.Value = widper
            comando.Parameters.Add(pidper)
            Dim prut As New SqlParameter("@rut", SqlDbType.VarChar, 30)
            prut.Value = wrut
            comando.Parameters.Add(prut)
            Dim pdescripcion As New SqlParameter("@Descripcion", SqlDbType.VarChar, 100)
            pdescripcion.Value = wdescripcion
            comando.Parameters.Add(pdescripcion)
            ' @EstadoCont comes from the caller's argument ("Pendiente" or "Centralizado"), not
            ' from the form.
            Dim pestadocont As New SqlParameter("@EstadoCont", SqlDbType.VarChar, 20)
            pestadocont.Value = vestado
            comando.Parameters.Add(pestadocont)
            Dim pestadoaprobado As New SqlParameter("@EstadoAprobado", SqlDbType.VarChar, 20)
            ' The approval state and the typing mode are fixed entries of the shared arrays, index
            ' 1 in both.
            pestadoaprobado.Value = aEstadoAprobado(1)
            comando.Parameters.Add(pestadoaprobado)
            Dim ptipodigitacion As New SqlParameter("@tipodigitacion", SqlDbType.VarChar, 20)
            ptipodigitacion.Value = aTipoDigitacion(1)
            comando.Parameters.Add(ptipodigitacion)
            Dim psuma As New SqlParameter("@suma", SqlDbType.Money)
            psuma.Value = wsuma
            comando.Parameters.Add(psuma)
            Dim pneto As New SqlParameter("@neto", SqlDbType.Money)
            pneto.Value = wneto
            comando.Parameters.Add(pneto)
            Dim pexento As New SqlParameter("@exento", SqlDbType.Money)
            pexento.Value = wexento
            comando.Parameters.Add(pexento)
            Dim piva As New SqlParameter("@iva", SqlDbType.Money)
            piva.Value = wiva
            comando.Parameters.Add(piva)
            Dim pespecifico As New SqlParameter("@especifico", SqlDbType.Money)
            pespecifico.Value = wespecifico
            comando.Parameters.Add(pespecifico)
            Dim pivaret As New SqlParameter("@ivaret", SqlDbType.Money)
            pivaret.Value = wivaret
            comando.Parameters.Add(pivaret)
            Dim ptotal As New SqlParameter("@total", SqlDbType.Money)
            ptotal.Value = wtotalae
            comando.Parameters.Add(ptotal)
            ' Each branch of the VAT split above puts all of wiva in either wivarecup or wusocom
            ' and 0 in the other. @ivausocomun itself is sent as 0; the non-recoverable part
            ' travels in @ivanrmonto.
            Dim pivarecuperable As New SqlParameter("@ivarecuperable", SqlDbType.Money)
            pivarecuperable.Value = wivarecup
            comando.Parameters.Add(pivarecuperable)
            Dim pivausocomun As New SqlParameter("@ivausocomun", SqlDbType.Money)
            pivausocomun.Value = 0
            comando.Parameters.Add(pivausocomun)
            Dim pivaactivofijo As New SqlParameter("@ivaactivofijo", SqlDbType.Money)
            pivaactivofijo.Value = 0
            comando.Parameters.Add(pivaactivofijo)
            Dim pmotivonorecup As New SqlParameter("@MotivoNorecuperaIva", SqlDbType.VarChar, 30)
            pmotivonorecup.Value = vmotivo
            comando.Parameters.Add(pmotivonorecup)

            Dim pcodmotivo As New SqlParameter("@codmotivo", SqlDbType.BigInt)
            pcodmotivo.Value = 0
            comando.Parameters.Add(pcodmotivo)

            Dim pivanr As New SqlParameter("@ivanrmonto", SqlDbType.Money)
            pivanr.Value = wusocom
            comando.Parameters.Add(pivanr)

            ' At this point wcredido still holds the referenced document's book header found by
            ' Busca_Ref_Cont.
            Dim pIdLibroRef As New SqlParameter("@IdLibroRef", SqlDbType.BigInt)
            pIdLibroRef.Value = wcredido
            comando.Parameters.Add(pIdLibroRef)

            Dim pcredito As New SqlParameter("@credconstruc", SqlDbType.Money)
            pcredito.Value = wcredito
            comando.Parameters.Add(pcredito)

            ' Retained VAT is sent as a percentage of VAT. For example, retained 1900 on VAT 1900
            ' gives 100. Zero VAT sends 0 instead of dividing by zero.
            Dim vpiva As New SqlParameter("@porcivaret", SqlDbType.Money)
            If wiva <> 0 Then
                vpiva.Value = wivaret * 100 / wiva
            Else
                vpiva.Value = 0
            End If
            comando.Parameters.Add(vpiva)

            ' Each concept text is sent only when its matching amount is non-zero; otherwise an
            ' empty string is sent.
            Dim pconceptoesp As New SqlParameter("@conceptoespecifico", SqlDbType.VarChar, 30)
            If wespecifico <> 0 Then
                pconceptoesp.Value = "28.Imp.Esp.Diesel"
            Else
                pconceptoesp.Value = ""
            End If
            comando.Parameters.Add(pconceptoesp)

            Dim pconceptoiva As New SqlParameter("@conceptoivaret", SqlDbType.VarChar, 30)
            If wivaret <> 0 Then
                pconceptoiva.Value = "41.Iva Ret.Construcción"
            Else
                pconceptoiva.Value = ""
            End If
            comando.Parameters.Add(pconceptoiva)

            ' From this screen the supermarket flag is always "No" and the three "com" amounts are
            ' always 0.
            Dim psupermercado As New SqlParameter("@Supermercado", SqlDbType.VarChar, 2)
            psupermercado.Value = "No"
            comando.Parameters.Add(psupermercado)

            Dim pnetocom As New SqlParameter("@netocom", SqlDbType.Money)
            pnetocom.Value = 0
            comando.Parameters.Add(pnetocom)

            Dim pexentocom As New SqlParameter("@exentocom", SqlDbType.Money)
            pexentocom.Value = 0
            comando.Parameters.Add(pexentocom)

            Dim pivacom As New SqlParameter("@ivacom", SqlDbType.Money)
            pivacom.Value = 0
            comando.Parameters.Add(pivacom)

            ' The two output parameters return the new book header id and its running number.
            Dim poutidlibrocabeza As New SqlParameter("@IdLibroCabezaAct", SqlDbType.BigInt)
            poutidlibrocabeza.Direction = ParameterDirection.Output
            comando.Parameters.Add(poutidlibrocabeza)
            Dim poutnrocorr As New SqlParameter("@NroCorrAct", SqlDbType.BigInt)
            poutnrocorr.Direction = ParameterDirection.Output
            comando.Parameters.Add(poutnrocorr)

            ' The output parameters are filled only once ExecuteNonQuery returns, so they are read
            ' after it.
            comando.ExecuteNonQuery()

            ' A DBNull output would make this Long assignment throw, which sends control to the
            ' Catch and gives a 0 result.
            widlibrocabeza = poutidlibrocabeza.Value
            wcredido = poutnrocorr.Value

            'Graba Detalle ***************************************************************************************
            Dim comandod As New SqlCommand("TORVEREX_contlibrodetalle_GrabarTrasladoE", Conn)
            ' Only the header and DTE ids are passed. Whatever detail the procedure writes comes
            ' from the data it finds under those two ids.
            comandod.CommandType = CommandType.StoredProcedure

            Dim p1d As New SqlParameter("@IdLibroCabeza", SqlDbType.BigInt)
            p1d.Value = widlibrocabeza
            comandod.Parameters.Add(p1d)
            Dim p2d As New SqlParameter("@IdDTECabeza", SqlDbType.BigInt)
            p2d.Value = vIdDTECabeza
            comandod.Parameters.Add(p2d)
            comandod.ExecuteNonQuery()

            ' Centralization is attempted only when CONTROL_CUADRATURA_LIBRO accepts the new
            ' header. Otherwise the header and detail stay written, and the DTE is still linked
            ' below.
            If CONTROL_CUADRATURA_LIBRO(widlibrocabeza) Then
                Dim comando1 As SqlCommand
                ' The M procedure, which first needs centralization accounts for the system year,
                ' is used outside Chile or for client TORVEREX with a company other than TORVEREX. Chile
                ' otherwise uses the plain procedure. Comparisons are case-insensitive under
                ' Option Compare Text.
                If Not VELTEVIK_Pais.ToUpper.ToString = "CHILE" Or (VELTEVIK_Cliente.ToUpper.ToString = "TORVEREX" And VELTEVIK_Empresa.ToUpper.ToString <> "TORVEREX") Then
                    ' If this check fails, the book header and detail already exist, but 0 is
                    ' returned and FE_DocCabeza is not updated.
                    If Not TORVEREX_ValidaCuentasCentralizacion(widlibrocabeza, Year(VELTEVIK_Fecha)) Then
                        MsgBox("Documento sin Configuracion de centralización.")
                        Cierra_Coneccion()
                        Return (0)
                    End If
                    comando1 = New SqlCommand("TORVEREX_contlibrocabeza_centralizarM", Conn)
                Else
                    comando1 = New SqlCommand("TORVEREX_contlibrocabeza_centralizar", Conn)
                End If
                comando1.CommandType = CommandType.StoredProcedure

                Dim p11 As New SqlParameter("@Idlibrocabeza", SqlDbType.BigInt)
                p11.Value = widlibrocabeza
                comando1.Parameters.Add(p11)

                Dim p1estado As New SqlParameter("@estadocont", SqlDbType.VarChar, 20)
                ' The state sent is aEstadoCont(1). The type sent is ComboTipoDoc's display text,
                ' not the vtipodoc argument.
                p1estado.Value = aEstadoCont(1)
                comando1.Parameters.Add(p1estado)

                Dim ptipodoc1 As New SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
                ptipodoc1.Value = ComboTipoDoc.Text
                comando1.Parameters.Add(ptipodoc1)

                ' A failing centralization is only shown. Execution goes on to link the DTE and
                ' return the new id.
                Try
                    comando1.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
            End If

            Dim comando2 As New SqlCommand
            ' This links the DTE header to the book header by concatenating both numeric ids into
            ' the statement. String.Format has no placeholders here, so the text is used as built.
            comando2.CommandText = String.Format("Update FE_DocCabeza Set IdLibroCabeza=" & widlibrocabeza & _
                                                      " where IdDTECabeza=" & vIdDTECabeza)
            comando2.Connection = Conn
            comando2.ExecuteNonQuery()

            Cierra_Coneccion()
            ' The caller, EXPORTA_CONTABILIDAD, writes this id into TxtIdLibroCabeza.
            Return (widlibrocabeza)
        Catch ex As Exception
            MsgBox(ex.ToString)
            Cierra_Coneccion()
            Return (0)
        End Try

    End Function

    ''' <summary>
    ''' Runs the retention voucher procedure for the given id, with client and company. It opens and
    ''' closes its own connection; an error is only shown, and the connection is still closed.
    ''' Centralizar_Documento calls it for documents whose origin is "Texto Manual".
    ''' </summary>
    Private Sub CentralizaRetenciones(ByVal idcabeza As Integer)
        Abre_Coneccion(False)
        Dim comando10 As New SqlCommand("TORVEREX_ActualizaVoucherRetencion", Conn)
        comando10.CommandType = CommandType.StoredProcedure

        Dim paumaticodigo As New SqlParameter("@cliente", SqlDbType.VarChar, 20)
        paumaticodigo.Value = VELTEVIK_Cliente
        comando10.Parameters.Add(paumaticodigo)
        Dim pempresa As New SqlParameter("@empresa", SqlDbType.VarChar, 20)
        pempresa.Value = VELTEVIK_Empresa
        comando10.Parameters.Add(pempresa)
        Dim pidcabeza As New SqlParameter("@IdCabeza", SqlDbType.BigInt)
        pidcabeza.Value = idcabeza
        comando10.Parameters.Add(pidcabeza)
        Try
            ' The procedure's rows are not read; the reader stays open until Cierra_Coneccion.
            comando10.ExecuteReader()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
    End Sub


    ''' <summary>
    ''' Centralizes an already transferred book header. It uses the same country and client rule as
    ''' Trasladar_Documento to choose between the M procedure and the plain one. It then centralizes
    ''' retentions for manual-text documents and finally emails the approvers. It runs after
    ''' Trasladar_Documento has closed its connection and opens its own.
    ''' </summary>
    Private Sub Centralizar_Documento(ByVal vidlibrocabeza As Long, ByVal vtipodoc As String, ByVal vnrodoc As Long)
        Dim wtipodoc As String
        Dim wnrodoc As Long

        wtipodoc = vtipodoc
        wnrodoc = vnrodoc

        '***********************************
        ' Centraliza Documento
        '***********************************
        Abre_Coneccion(False)
        Dim comando1a As SqlCommand
        If Not VELTEVIK_Pais.ToUpper.ToString = "CHILE" Or (VELTEVIK_Cliente.ToUpper.ToString = "TORVEREX" And VELTEVIK_Empresa.ToUpper.ToString <> "TORVEREX") Then
            ' Missing centralization configuration stops here, before the retentions and the
            ' approvers' email.
            If Not TORVEREX_ValidaCuentasCentralizacion(vidlibrocabeza, Year(VELTEVIK_Fecha)) Then
                MsgBox("Documento sin Configuracion de centralización.")
                Cierra_Coneccion()
                Exit Sub
            End If
            comando1a = New SqlCommand("TORVEREX_contlibrocabeza_centralizarM", Conn)
        Else
            comando1a = New SqlCommand("TORVEREX_contlibrocabeza_centralizar", Conn)
        End If
        comando1a.CommandType = CommandType.StoredProcedure

        Dim p11a As New SqlParameter("@Idlibrocabeza", SqlDbType.BigInt)
        p11a.Value = vidlibrocabeza
        comando1a.Parameters.Add(p11a)

        Dim p1estadoa As New SqlParameter("@estadocont", SqlDbType.VarChar, 20)
        p1estadoa.Value = aEstadoCont(1)
        comando1a.Parameters.Add(p1estadoa)

        Dim ptipodoc1A As New SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
        ptipodoc1A.Value = wtipodoc
        comando1a.Parameters.Add(ptipodoc1A)

        ' A failure of the centralization procedure is only shown; the retentions and the email
        ' still run.
        Try
            comando1a.ExecuteReader()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()


        ' Retentions are centralized only when the origin radio buttons resolve to "Texto Manual".
        ' They use the DTE id held in TxtIdDTECabeza.
        If DefineOrigenDTE() = "Texto Manual" Then
            ' CInt needs TxtIdDTECabeza to hold a number that fits an Integer;
            ' CentralizaRetenciones then sends it as BigInt.
            CentralizaRetenciones(CInt(TxtIdDTECabeza.Text))
        End If

        ' The approvers are told about the book entry through the type, the document number and
        ' the book header id.
        Envia_Email_Aprobadores("", "Libros Contables", wtipodoc, wnrodoc, vidlibrocabeza)

    End Sub

    Private Sub btncesion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncesion.Click

        ' Assignment is offered only in DTE states 2 and 4. The DTE id is handed to the dialog
        ' through VELTEVIK_LlaveActual, so it must be set before ShowDialog.
        If TxtEstadoDTE.Text = aEstadoDTE(2) Or TxtEstadoDTE.Text = aEstadoDTE(4) Then
            Dim FRecibido As New FormDTEVentaDocECesion
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = TxtIdDTECabeza.Text
            FRecibido.ShowDialog()
        Else
            MsgBox("No es posible generar Cesion")
        End If

    End Sub

    ''' <summary>
    ''' Classifies the document by its first reference. A TpoDocRef of "45" or "46" gives "Compra";
    ''' any other code, a null, or no reference at all gives "Venta".
    ''' </summary>
    Private Function Chequea_Ref() As String

        Chequea_Ref = ""
        Abre_Coneccion(False)
        Dim comandor As New SqlCommand
        ' Only the first row the procedure returns is read.
        comandor.CommandText = "exec TORVEREX_FEventadocref_buscar @IdDTECabeza"
        comandor.Parameters.AddWithValue("@IdDTECabeza", TxtIdDTECabeza.Text)
        comandor.Connection = Conn
        Dim dtr21 As SqlDataReader = comandor.ExecuteReader()
        Dim vtipodoc As String
        If dtr21.Read() Then
            vtipodoc = IIf(System.DBNull.Value.Equals(dtr21("TpoDocRef")), "", dtr21("TpoDocRef"))
        Else
            vtipodoc = ""
        End If
        ' Under Option Compare Text this comparison ignores case; the codes are digits, so it only
        ' matches "45" and "46" exactly.
        If vtipodoc = "45" Or vtipodoc = "46" Then
            Chequea_Ref = "Compra"
        Else
            Chequea_Ref = "Venta"
        End If

        dtr21.Close()
        Cierra_Coneccion()

    End Function

    Private Sub btnpagos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnpagos.Click
        Dim FRecibido As New FormDteVentaPagoB
        ' The payment dialog reads the DTE key from VELTEVIK_LlaveActual, so it is set before the
        ' dialog opens.
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = TxtIdDTECabeza.Text
        FRecibido.ShowDialog()
    End Sub

    ' The document being edited, as the twin screen keeps it: the DTE header id.
    Public VELTEVIK_IdLibroCabeza As String
    ''' <summary>
    ''' Holds the document types loaded once in FormDTEVentaDocE_Load. llena_tipos binds
    ''' ComboTipoDoc to it; EXPORTA_CONTABILIDAD reads its own list instead.
    ''' </summary>
    Dim DTparDoc As DataTable


    ''' <summary>
    ''' ClearMemory runs on every close, including the one at the end of ButtonEliminar_Click.
    ''' </summary>
    Private Sub FormDTEVentaDocE_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    ''' <summary>
    ''' The order matters. DTparDoc must be filled before Inicia_campos, because llena_tipos binds
    ''' the type combo to it. Llena_Campos then loads the saved document over the reset fields.
    ''' Activa_Campos finally picks mode 3 for an existing id or mode 1 for a new one.
    ''' </summary>
    Private Sub FormDTEVentaDocE_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Llena Doc DTE
        DTparDoc = ParamObtenerDocumentosDTE()

        ' The action and key the caller set before ShowDialog are copied into form state here.
        ' VELTEVIK_LlaveActual is reused by every dialog this form opens, so it has to be read
        ' now.
        MOD_AccionActual = VELTEVIK_AccionActual
        VELTEVIK_IdLibroCabeza = VELTEVIK_LlaveActual
        VELTEVIK_IdLibroCabeza = VELTEVIK_LlaveActual
        Me.TxtIdDTECabeza.Text = VELTEVIK_LlaveActual

        ' A KeyBuscar of 0 means no row is reselected after the grids reload. The two modification
        ' flags start True.
        KeyBuscar = 0
        WModif_Detalle = True
        WModif_ref = True
        Inicia_campos()
        ' xRangoTolerancia is a percentage. Verifica_Totales and Verifica_Especifico accept a gap
        ' of up to 2% of the reference amount.
        xRangoTolerancia = 2
        Llena_Campos()
        ' Val of an empty or non-numeric key gives 0, which opens the form in new-document mode 1.
        If Val(VELTEVIK_IdLibroCabeza) <> 0 Then
            Activa_Campos(3)
        Else
            Activa_Campos(1)
        End If

        ' These lines run after Activa_Campos and override it: whatever the mode chose,
        ' validation, sending, assignment and the accounting view end disabled.
        btn_dtetimbrar.Enabled = True
        btn_dtevalidaver.Enabled = False
        ButtonEnviar.Enabled = False
        btncesion.Enabled = False
        ButtonVerContab.Enabled = False
        Panel1.Visible = False

        ToolTip1.SetToolTip(Me.btnenviardtemail, "Envía PDF del DTE al e-mail del Contacto y a usted.")
        ToolTip1.SetToolTip(Me.btn_verificasii, "Verifica estado de Aceptación por SII del DTE, en caso de rechazo o con reparos ver Observaciones en Botón Notas. Con Reparos: significa que el DTE fue aceptado pero con Observaciones menores, puedes utilizado ")
        ' Stamping and printing are enabled again here, so both are available on open whatever the
        ' DTE state. btn_dtetimbrar_Click refuses any document that is not in state 0 on its own.
        btn_dtetimbrar.Enabled = True
        btn_dtevalidaver.Enabled = False
        btncesion.Enabled = False
        imprimirdte.Enabled = True

        ' The payments button is always visible, even though Inicia_campos removes the Pagos tab.
        btnpagos.Visible = True

        ' The labels show the names held in VELTEVIK_NombreID and in the three level-name globals.
        Label6.Text = VELTEVIK_NombreID
        Label43.Text = VELTEVIK_NombreNivel3
        Label18.Text = VELTEVIK_NombreNivel2
        Label14.Text = VELTEVIK_NombreNivel1

    End Sub


    ''' <summary>
    ''' Resets every field to a blank document in the current branch and on the system date, rebinds
    ''' the type, transfer and payment combos, and reads the VAT rate option into xiva. It runs on
    ''' load, on Nuevo and after an SII status check, each time before Llena_Campos reloads data.
    ''' </summary>
    Private Sub Inicia_campos()
        llena_tipos()
        ' Val gives 0 for an empty or non-numeric option.
        xiva = Val(Lee_Opciones("Iva"))

        TxtNroDoc.Enabled = True
        TxtNroDoc.Text = 0
        TxtObra.Text = VELTEVIK_Obra
        DTPFechaDoc.Value = VELTEVIK_Fecha
        DTPFechaVence.Value = VELTEVIK_Fecha
        TxtIdPer.Text = 0
        TxtDescripcion.Text = ""
        TxtRut.Text = ""
        TxtNombre.Text = ""
        txtgiro.Text = ""
        txtdireccion.Text = ""
        txtcomuna.Text = ""
        txtciudad.Text = ""

        txtcontacto.Text = ""
        correocontacto.Text = ""
        txtrutsolicita.Clear()
        TxtFormaPago.Text = ""
        TxtMoneda.Text = ""
        TxtMoneda.Text = "Peso"
        ' A peso document starts with rate 1; calcularcambio replaces the rate when a currency is
        ' chosen.
        TxtCambio.Text = 1
        ' New documents start with approval index 2 and DTE state index 0. State 0 is the only
        ' state in which this form allows editing, deleting and stamping.
        TxtEstadoAprobado.Text = aEstadoAprobado(2)
        TxtEstadoDTE.Text = aEstadoDTE(0)
        chk_cedible.Checked = False
        chkmailcedible.Checked = False

        llena_tipotraslado()
        llena_formapago()
        PanelTraslado.Visible = False

        txtpatente.Text = ""
        txtruttransportista.Text = ""
        txtrutchofer.Text = ""
        txtnombrechofer.Text = ""
        txtdirecciondestino.Text = ""
        txtciudaddestino.Text = ""
        txtcomunadestino.Text = ""

        TxtSucursal.Text = 0
        TxtNombreSucursal.Text = ""
        txtdirsucursal.Text = ""
        txtcomunasuc.Text = ""
        txtciudadsuc.Text = ""

        TxtSuma.Text = 0
        txt_descuento.Text = 0
        TxtNeto.Text = 0
        TxtExento.Text = 0
        TxtIva.Text = 0
        TxtEspecifico.Text = 0
        TxtIvaRet.Text = 0
        txtIVAnoRET.Text = 0
        txtcredconst.Text = 0
        TxtTotal.Text = 0

        TxtIdLibroCabeza.Text = 0
        TxtIdCabeza.Text = 0

        ' The Sucursal and Pagos tabs are taken out of the tab control on every reset.
        TabControl1.Controls.Remove(TabControl1.TabPages("Sucursal"))
        TabControl1.Controls.Remove(TabControl1.TabPages("Pagos"))
        ' The class list holds a blank, "Segun N.Venta" and "Segun Guia". Activa_Campos enables
        ' btn_notaventa only when the text is "Segun N.Venta".
        ComboClaseDoc.Items.Clear()
        ComboClaseDoc.Items.Add("")
        ComboClaseDoc.Items.Add("Segun N.Venta")
        ComboClaseDoc.Items.Add("Segun Guia")

        'Permite modificar Iva en el Documento
        If VELTEVIK_Cliente = "OBVALIA" = True Then
            TxtIva.ReadOnly = False
        Else
            TxtIva.ReadOnly = True
        End If



    End Sub

    Private Sub llena_tipos()
        With ComboTipoDoc
            .DataSource = DTparDoc
            .DisplayMember = "TipoDoc"
            .ValueMember = "CodigoDoc"
        End With
        ' Index −1 leaves no type selected. The change handler then stops as soon as SelectedValue
        ' is Nothing.
        ComboTipoDoc.SelectedIndex = -1
    End Sub

    Private Sub llena_tipotraslado()

        Dim cadena As String
        Dim dt_adp As SqlDataAdapter
        Dim dt As New DataTable
        Dim filaTraslado As DataRow

        cadena = "exec TORVEREX_FEGlosas_Buscar1 '7.IndTraslado', @Cliente, @Empresa"
        Abre_Coneccion()
        dt_adp = New SqlDataAdapter(cadena, Conn)
        dt_adp.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        dt_adp.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        dt_adp.Fill(dt)

        filaTraslado = dt.NewRow
        filaTraslado("Glosa") = ""
        filaTraslado("codigo") = "0"
        dt.Rows.InsertAt(filaTraslado, 0)

        ComboTipoTraslado.DataSource = dt
        ComboTipoTraslado.DisplayMember = "Glosa"
        ComboTipoTraslado.ValueMember = "codigo"

        Cierra_Coneccion()

    End Sub

    ''' <summary>
    ''' Fills the payment-form combo from glossary '11.FmaPago' with the same blank first row.
    ''' Inicia_campos2 selects that blank row for type "52", and codes 1 and 2 are the values
    ''' matched elsewhere in this form.
    ''' </summary>
    Private Sub llena_formapago()
        Dim cadena As String
        Dim dt_adp As SqlDataAdapter
        Dim dt As New DataTable
        Dim fmap As DataRow

        cadena = "exec TORVEREX_FEGlosas_Buscar1 '11.FmaPago', @Cliente, @Empresa"
        Abre_Coneccion()
        dt_adp = New SqlDataAdapter(cadena, Conn)
        dt_adp.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        dt_adp.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        dt_adp.Fill(dt)

        fmap = dt.NewRow
        fmap("Glosa") = ""
        fmap("codigo") = "0"
        dt.Rows.InsertAt(fmap, 0)
        ComboFmapago.DataSource = dt
        ComboFmapago.DisplayMember = "Glosa"
        ComboFmapago.ValueMember = "codigo"

        Cierra_Coneccion()

    End Sub

    ''' <summary>
    ''' Runs on each change of document type. For index 0 (the first entry) it stops without
    ''' touching anything. Otherwise it re-enables the type-dependent controls, applies the rules of
    ''' the chosen type code, and blanks the header and totals so the new type starts from zero.
    ''' </summary>
    Private Sub Inicia_campos2()
        wtdoc = ""

        If ComboTipoDoc.SelectedIndex = 0 Then
            Exit Sub
        End If

        ComboFmapago.Enabled = True
        Traslado.Enabled = True
        PanelTraslado.Visible = False
        DTPFechaVence.Enabled = True
        txtrutsolicita.Enabled = True


        TxtNeto.Enabled = True
        txtcredconst.Enabled = True

        ' The no-reduction flag always starts unchecked and is enabled only for codes "61", CNCE-5
        ' and NCE-64.
        ChkIndNoRebaja.Checked = False
        ChkIndNoRebaja.Enabled = False

        Try

            ' For "52", payment form, due date and requester are locked and the transfer panel is
            ' shown. For "34" and CFACE-75, net and credit are disabled and payment code 2 is
            ' selected. The invoice codes disable Traslado and also select code 2. CFACE-75
            ' appears in two lists, but ElseIf stops at the first match, so the "34" branch
            ' applies to it.
            If ComboTipoDoc.SelectedValue.ToString.Trim() = "52" Then
                ComboFmapago.SelectedIndex = 0
                ComboFmapago.Enabled = False
                DTPFechaVence.Enabled = False
                txtrutsolicita.Enabled = False

                PanelTraslado.Visible = True

            ElseIf ComboTipoDoc.SelectedValue.ToString.Trim() = "61" Or ComboTipoDoc.SelectedValue.ToString.Trim() = "CNCE-5" Or ComboTipoDoc.SelectedValue.ToString.Trim() = "NCE-64" Then
                ChkIndNoRebaja.Enabled = True

                Traslado.Enabled = False

            ElseIf ComboTipoDoc.SelectedValue.ToString.Trim() = "56" Or ComboTipoDoc.SelectedValue.ToString.Trim() = "CNDE-4" Or ComboTipoDoc.SelectedValue.ToString.Trim() = "NDE-65" Then
                Traslado.Enabled = False

            ElseIf ComboTipoDoc.SelectedValue.ToString.Trim() = "34" Or ComboTipoDoc.SelectedValue.ToString.Trim() = "CFACE-75" Then
                Traslado.Enabled = False
                LblNeto.Enabled = False
                TxtNeto.Enabled = False
                txtcredconst.Enabled = False
                ComboFmapago.SelectedValue = 2

            ElseIf ComboTipoDoc.SelectedValue.ToString.Trim() = "33" Or ComboTipoDoc.SelectedValue.ToString.Trim() = "FACE-74" Or ComboTipoDoc.SelectedValue.ToString.Trim() = "CFACE-1" Or ComboTipoDoc.SelectedValue.ToString.Trim() = "CFACE-1" Or ComboTipoDoc.SelectedValue.ToString.Trim() = "FACE-63" Or ComboTipoDoc.SelectedValue.ToString.Trim() = "FACE-63" Or ComboTipoDoc.SelectedValue.ToString.Trim() = "CFACE-8" Or ComboTipoDoc.SelectedValue.ToString.Trim() = "FACE-66" Or ComboTipoDoc.SelectedValue.ToString.Trim() = "CFACE-8" Or ComboTipoDoc.SelectedValue.ToString.Trim() = "FACE-66" Or ComboTipoDoc.SelectedValue.ToString.Trim() = "CFACE-6" Or ComboTipoDoc.SelectedValue.ToString.Trim() = "CFACE-75" Then
                Traslado.Enabled = False
                ComboFmapago.SelectedValue = 2

            End If

        Catch ex As Exception

        End Try

        ' This reset also runs when the type rules above threw, for example with no SelectedValue,
        ' because that Catch is empty. The folio starts at 0 until stamping assigns one.
        TxtNroDoc.Text = 0 'automático
        TxtObra.Text = VELTEVIK_Obra
        DTPFechaDoc.Value = VELTEVIK_Fecha
        DTPFechaVence.Value = VELTEVIK_Fecha
        TxtMoneda.Text = "Peso"
        TxtCambio.Text = 1

        TxtDescripcion.Text = ""
        TxtIdPer.Text = 0
        TxtRut.Text = ""
        txtgiro.Clear()
        TxtNombre.Text = ""
        txtdireccion.Clear()
        txtciudad.Clear()
        txtcomuna.Clear()
        txtcontacto.Clear()
        correocontacto.Clear()
        chk_cedible.Checked = False
        chkmailcedible.Checked = False

        TxtSucursal.Text = 0
        TxtNombreSucursal.Text = ""

        TxtFormaPago.Text = ""
        TxtEstadoAprobado.Text = aEstadoAprobado(2)
        TxtEstadoDTE.Text = aEstadoDTE(0)

        TxtSuma.Text = 0
        TxtNeto.Text = 0
        TxtExento.Text = 0
        TxtIva.Text = 0
        TxtEspecifico.Text = 0
        TxtIvaRet.Text = 0
        TxtTotal.Text = 0
        TxtIdLibroCabeza.Text = 0
        TxtIdCabeza.Text = 0

        ' The send button is disabled when Llena_EstadoAprobado returns approval index 2 for this
        ' type, and enabled otherwise.
        If ComboTipoDoc.SelectedValue <> "" And Llena_EstadoAprobado("", ComboTipoDoc.Text) = aEstadoAprobado(2) Then
            ButtonEnviar.Enabled = False
        Else
            ButtonEnviar.Enabled = True
        End If

        ' Full-row, single selection means the CurrentCell.Selected checks in the line handlers
        ' refer to one whole line.
        DGVRecursos.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVRecursos.MultiSelect = False

    End Sub




    ''' <summary>
    ''' Sets which controls are usable. Mode 1 is a new document: only the header can be typed and
    ''' saved. Mode 2 is editing a saved document. Mode 3 is viewing a saved document, with buttons
    ''' chosen by DTE state. Mode 4 is after printing. Later assignments in a branch win, so in
    ''' modes 2 and 3 stamping, validation, sending and assignment always end disabled.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)
        If n = 1 Then
            ComboTipoDoc.Enabled = True
            PanelCabeza.Enabled = True
            TxtRut.Enabled = True
            btnayudamoneda.Enabled = True
            TxtCambio.Enabled = True
            PanelPagos.Enabled = False
            PanelTotales.Enabled = False
            PanelRecursos.Enabled = False
            TabControl1.Enabled = False
            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = False
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = False
            ButtonNotas.Enabled = False
            ButtonEnviar.Enabled = False
            imprimirdte.Enabled = False
            btnenviardtemail.Enabled = False
            btn_dtevalidaver.Enabled = False
            btn_dtetimbrar.Enabled = False
            btn_verificasii.Enabled = False
            ButtonAdjuntos.Enabled = False
            ButtonVerContab.Enabled = False
            ' Selecting index 0 fires the type-change handler, where Inicia_campos2 returns at
            ' once for index 0.
            ComboTipoDoc.SelectedIndex = 0
            ButtonAyudaPersona.Enabled = True
            btnayudadireccion.Enabled = True
        ElseIf n = 2 Then
            ' Valida_Usuario("N2", n) decides the permissions: 2 for Nuevo, 3 for edit and send, 4
            ' for delete.
            ButtonEliminar.Enabled = Valida_Usuario("N2", 4)
            ComboTipoDoc.Enabled = True
            PanelCabeza.Enabled = True
            PanelPagos.Enabled = True
            PanelRecursos.Enabled = True
            PanelTotales.Enabled = True
            ButtonGrabar.Enabled = True
            ButtonEnviar.Enabled = True
            TabControl1.Enabled = True
            btn_dtevalidaver.Enabled = True
            btn_dtetimbrar.Enabled = True
            btn_verificasii.Enabled = False
            imprimirdte.Enabled = False
            btnenviardtemail.Enabled = False
            ButtonAyudaPersona.Enabled = True
            btnayudadireccion.Enabled = True
            TxtRut.Enabled = True
            btnayudamoneda.Enabled = True
            btn_dtetimbrar.Enabled = False
            btn_dtevalidaver.Enabled = False
            ButtonEnviar.Enabled = False
            btncesion.Enabled = False
            ButtonVerContab.Enabled = False
            ButtonNuevo.Enabled = Valida_Usuario("N2", 2)
            ButtonAdjuntos.Enabled = True
            ButtonNotas.Enabled = True
            ButtonEditar.Enabled = False
        ElseIf n = 3 Then
            ComboTipoDoc.Enabled = False
            PanelCabeza.Enabled = False
            PanelTotales.Enabled = False
            ' In mode 3, tabs, lines and payments stay usable only while MOD_AccionActual is
            ' "Nuevo".
            TabControl1.Enabled = IIf(MOD_AccionActual = "Nuevo", True, False)
            PanelRecursos.Enabled = IIf(MOD_AccionActual = "Nuevo", True, False)
            PanelPagos.Enabled = IIf(MOD_AccionActual = "Nuevo", True, False)
            ButtonGrabar.Enabled = False
            ButtonNuevo.Enabled = Valida_Usuario("N2", 2)
            ButtonEditar.Enabled = Valida_Usuario("N2", 3)
            ButtonEnviar.Enabled = Valida_Usuario("N2", 3)
            ' A document without a folio may be deleted by a user with permission; once it has a
            ' folio, delete is disabled.
            If Val(TxtNroDoc.Text) = 0 Then
                ButtonEliminar.Enabled = Valida_Usuario("N2", 4)
            Else
                ButtonEliminar.Enabled = False
            End If

            ' State 0 allows preview and stamping. State 1 allows printing and the status check.
            ' States 2 and 4 allow printing and email. State 3 allows preview, stamping and
            ' printing. Any other text follows MOD_AccionActual. The choices for preview and
            ' stamping are then overridden a few lines below.
            If TxtEstadoDTE.Text = aEstadoDTE(0) Then
                imprimirdte.Enabled = False
                btn_dtevalidaver.Enabled = True
                btn_dtetimbrar.Enabled = True
                btn_verificasii.Enabled = False
                btnenviardtemail.Enabled = False
            ElseIf TxtEstadoDTE.Text = aEstadoDTE(1) Then
                imprimirdte.Enabled = True
                btn_dtevalidaver.Enabled = False
                btn_dtetimbrar.Enabled = False
                btn_verificasii.Enabled = True
                btnenviardtemail.Enabled = False
            ElseIf TxtEstadoDTE.Text = aEstadoDTE(2) Or _
                TxtEstadoDTE.Text = aEstadoDTE(4) Then
                imprimirdte.Enabled = True
                btn_dtevalidaver.Enabled = False
                btn_dtetimbrar.Enabled = False
                btn_verificasii.Enabled = False
                btnenviardtemail.Enabled = True
            ElseIf TxtEstadoDTE.Text = aEstadoDTE(3) Then
                imprimirdte.Enabled = True
                btn_dtevalidaver.Enabled = True
                btn_verificasii.Enabled = False
                btn_dtetimbrar.Enabled = True
                btnenviardtemail.Enabled = False
            Else
                imprimirdte.Enabled = IIf(MOD_AccionActual = "Nuevo", True, False)
                btn_dtevalidaver.Enabled = IIf(MOD_AccionActual = "Nuevo", True, False)
                btn_verificasii.Enabled = IIf(MOD_AccionActual = "Nuevo", True, False)
                btn_dtetimbrar.Enabled = IIf(MOD_AccionActual = "Nuevo", True, False)
            End If

            ButtonAdjuntos.Enabled = True
            ButtonNotas.Enabled = True
            ' These settings override the state block above. Stamping and preview end disabled in
            ' mode 3, and only VerificaCentralizacion can re-enable the accounting view.
            btn_dtetimbrar.Enabled = False
            btn_dtevalidaver.Enabled = False
            ButtonEnviar.Enabled = False
            btncesion.Enabled = False
            ButtonVerContab.Enabled = False
            VerificaCentralizacion()
        ElseIf n = 4 Then
            'Despues de Imprimir
            PanelCabeza.Enabled = False
            PanelPagos.Enabled = False
            PanelRecursos.Enabled = False
            PanelTotales.Enabled = False
            ButtonGrabar.Enabled = False
            ButtonEnviar.Enabled = False
            TabControl1.Enabled = False
            btn_dtevalidaver.Enabled = False
            btn_dtetimbrar.Enabled = False
            btn_verificasii.Enabled = True
            imprimirdte.Enabled = True
            btnenviardtemail.Enabled = True
            ButtonAyudaPersona.Enabled = False
            btnayudadireccion.Enabled = False
            TxtRut.Enabled = False

            btnayudamoneda.Enabled = True
            btn_dtetimbrar.Enabled = False
            btn_dtevalidaver.Enabled = False
            ButtonEnviar.Enabled = False
            btncesion.Enabled = False
            ButtonVerContab.Enabled = True

        End If
        ' In every mode, the sales-note button follows the class combo's text.
        If ComboClaseDoc.Text = "Segun N.Venta" Then
            btn_notaventa.Enabled = True
        Else
            btn_notaventa.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Fills the receiver address, commune and city from the client's main branch, found through
    ''' TxtIdPer. When no row comes back, the three fields keep their previous text. The method
    ''' opens and closes its own connection.
    ''' </summary>
    Private Sub Buscar_direccionprincipal()
        Abre_Coneccion(False)
        Dim Comando As New SqlCommand
        With Comando
            .CommandText = String.Format("exec TORVEREX_mpersucursalesprincipal_Buscar @Cliente, @Empresa, @IdPer")
            .Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            .Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            .Parameters.AddWithValue("@IdPer", TxtIdPer.Text)
            .Connection = Conn
        End With
        Dim lee As SqlDataReader = Comando.ExecuteReader()

        If lee.Read Then
            txtdireccion.Text = If(DBNull.Value.Equals(lee("Direccion")), "", lee("Direccion"))
            txtcomuna.Text = If(DBNull.Value.Equals(lee("Comuna")), "", lee("Comuna"))
            txtciudad.Text = If(DBNull.Value.Equals(lee("Provincia")), "", lee("Provincia"))
        End If
        lee.Close()
        Cierra_Coneccion()
    End Sub




    ''' <summary>
    ''' Deletes the DTE after a series of checks: it must not already be in the books, the user must
    ''' confirm if it already has a folio, and its state must still be 0. After a final confirmation
    ''' it runs the delete procedure, logs an "Elimina" note and closes the form.
    ''' </summary>
    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click

        ' A non-zero book header means the document was already transferred; this is checked
        ' first, before any confirmation is asked.
        If Not Val(TxtIdLibroCabeza.Text) = 0 Then
            MsgBox("Documento traspasado a Contabilidad.")
            Exit Sub
        End If
        'Nro de Factura
        If Not Val(TxtNroDoc.Text) = 0 Then
            If MsgBox("El Documento ya tiene Folio Asignado. ¿ Desea continuar con Eliminar Documento ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        If TxtEstadoDTE.Text <> aEstadoDTE(0) Then  'Ingresado
            MsgBox("Documento ya fue Enviado al SII no es posible Eliminar")
            Exit Sub
        End If


        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        Try
            Abre_Coneccion()

            Dim cmd As SqlCommand = New SqlCommand("TORVEREX_FEventadoccabeza_Eliminar", Conn)
            cmd.CommandType = CommandType.StoredProcedure

            ' The header key comes from VELTEVIK_IdLibroCabeza, the same id the audit note below is
            ' written under.
            Dim param1 As SqlParameter = New SqlParameter("@IdDTECabeza", SqlDbType.BigInt)
            param1.Value = Val(VELTEVIK_IdLibroCabeza)
            cmd.Parameters.Add(param1)

            Dim param2 As SqlParameter = New SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
            param2.Value = ComboTipoDoc.SelectedValue
            cmd.Parameters.Add(param2)

            Dim param3 As SqlParameter = New SqlParameter("@Usuario", SqlDbType.VarChar, 20)
            param3.Value = VELTEVIK_Usuario
            cmd.Parameters.Add(param3)

            Dim param4 As SqlParameter = New SqlParameter("@fecha", SqlDbType.VarChar, 10)
            param4.Value = VELTEVIK_Fecha
            cmd.Parameters.Add(param4)

            cmd.ExecuteReader()
            Cierra_Coneccion()
            Graba_Notas("Doc.DTE", Val(VELTEVIK_IdLibroCabeza), "Elimina", "Elimina " + ComboTipoDoc.Text + " Nº" + TxtNroDoc.Text + " Sucursal:" + TxtObra.Text)


            ' Closing fires FormClosing and ClearMemory; the dialog that opened this form then
            ' returns.
            Me.Close()
        Catch ex As Exception
            ' On error the form stays open and no note is logged.
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try

    End Sub


    ''' <summary>
    ''' Opens the line editor for a new line of the current header: action "Nuevo" with key 0, the
    ''' header id in LlaveActual2 and use "Gravado" in LlaveActual8. Afterwards it logs a note if
    ''' WModif_Detalle is set, recomputes, reloads fields and lines, and switches to mode 2.
    ''' VELTEVIK_LlaveActual4 is left to the caller, which uses it to mark where the line comes
    ''' from.
    ''' </summary>
    Private Sub Nueva_Linea()


        ' For codes "08", CNDE-4, NDE-65, "07", CNCE-5 and NCE-64, a reference row must exist in
        ' Dgvref before any line is added.
        If (ComboTipoDoc.SelectedValue = "08" Or ComboTipoDoc.SelectedValue.ToString.Trim = "CNDE-4" Or ComboTipoDoc.SelectedValue.ToString.Trim = "NDE-65" Or ComboTipoDoc.SelectedValue.ToString.Trim = "07" Or ComboTipoDoc.SelectedValue.ToString.Trim = "CNCE-5" Or ComboTipoDoc.SelectedValue.ToString.Trim = "NCE-64") And Dgvref.RowCount = 0 Then
            MsgBox("Debe Ingresar Documento de Referencia")
            Exit Sub
        End If


        Dim obj As New FormDTEVentaDocEEditM
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = VELTEVIK_IdLibroCabeza
        VELTEVIK_LlaveActual8 = aComboTipoUsoRec(1)   'Gravado
        obj.ShowDialog()
        ' Clearing WModif_Detalle after logging keeps the next dialog's change from being logged
        ' twice.
        If WModif_Detalle = True Then
            Graba_Notas("Doc.DTE", Val(VELTEVIK_IdLibroCabeza), "Modif.Rec.", "Modifica Detalle de " + ComboTipoDoc.Text + " Nº" + TxtNroDoc.Text + " Sucursal:" + TxtObra.Text)
            WModif_Detalle = False
        End If

        ' Totals are recomputed on the server first; then the header fields and the lines are
        ' reloaded from it.
        Suma()
        Llena_Campos()
        Llena_Detalle()

        Activa_Campos(2)

    End Sub



    Private Sub ButtonRecNueva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecNueva.Click
        ' An empty LlaveActual4 marks a plain new line, as opposed to "DesdeRecurso" and
        ' "RecursoTodos" used by Button2 and Button3.
        VELTEVIK_LlaveActual4 = ""
        Nueva_Linea()
        ' Set back to "Gravado" after the dialog so later dialogs start from it.
        VELTEVIK_LlaveActual8 = aComboTipoUsoRec(1)   'Gravado

    End Sub


    ''' <summary>
    ''' Edits the selected line. It passes the line id, the DTE header id and the book header id.
    ''' KeyBuscar keeps the line id so Llena_Detalle reselects it after the reload.
    ''' </summary>
    Private Sub ButtonRecEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecEditar.Click
        Dim obj As New FormDTEVentaDocEEditM
        If IsNothing(DGVRecursos.CurrentCell) = False Then
            If DGVRecursos.CurrentCell.Selected = True Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVRecursos.Item("IdDTEDetalle", DGVRecursos.CurrentCell.RowIndex).Value
                KeyBuscar = DGVRecursos.Item("IdDTEDetalle", DGVRecursos.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = VELTEVIK_IdLibroCabeza
                VELTEVIK_LlaveActual3 = TxtIdLibroCabeza.Text
                VELTEVIK_LlaveActual4 = ""
                VELTEVIK_LlaveActual8 = aComboTipoUsoRec(1)   'Gravado
                obj.ShowDialog()
                If WModif_Detalle = True Then
                    Graba_Notas("Doc.DTE", Val(VELTEVIK_IdLibroCabeza), "Modif.Rec.", "Modifica Recursos de " + ComboTipoDoc.Text + " Nº" + TxtNroDoc.Text + " Sucursal:" + TxtObra.Text)
                    WModif_Detalle = False
                End If
                Suma()
                Llena_Campos()
                Llena_Detalle()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If

    End Sub

    ''' <summary>
    ''' Deletes the selected line after confirmation. The procedure also receives the class, type,
    ''' user and system date. A note is logged and totals, fields and lines are reloaded afterwards.
    ''' </summary>
    Private Sub ButtonRecBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecBorrar.Click
        If IsNothing(DGVRecursos.CurrentCell) = False Then
            If DGVRecursos.CurrentCell.Selected = True Then
                KeyBuscar = DGVRecursos.Item("IdDTEDetalle", DGVRecursos.CurrentCell.RowIndex).Value
                If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Exit Sub
                End If

                'Recurso
                Abre_Coneccion()

                Dim cmd As SqlCommand = New SqlCommand("TORVEREX_FEVentadocdetalle_Eliminar", Conn)
                cmd.CommandType = CommandType.StoredProcedure

                Dim param1 As SqlParameter = New SqlParameter("@IdDetalle", SqlDbType.BigInt)
                param1.Value = DGVRecursos.Item("IdDTEDetalle", DGVRecursos.CurrentCell.RowIndex).Value
                cmd.Parameters.Add(param1)

                Dim param2 As SqlParameter = New SqlParameter("@clasedoc", SqlDbType.VarChar, 20)
                param2.Value = ComboClaseDoc.Text
                cmd.Parameters.Add(param2)

                Dim param3 As SqlParameter = New SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
                param3.Value = ComboTipoDoc.SelectedValue
                cmd.Parameters.Add(param3)

                Dim param4 As SqlParameter = New SqlParameter("@Usuario", SqlDbType.VarChar, 20)
                param4.Value = VELTEVIK_Usuario
                cmd.Parameters.Add(param4)


                Dim param5 As SqlParameter = New SqlParameter("@fecha", SqlDbType.VarChar, 10)
                param5.Value = VELTEVIK_Fecha
                cmd.Parameters.Add(param5)


                Try
                    ' WModif_Detalle becomes True only if the procedure runs without error, so a
                    ' failed delete logs no note.
                    cmd.ExecuteReader()
                    WModif_Detalle = True
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try

                Cierra_Coneccion()

                If WModif_Detalle = True Then
                    Graba_Notas("Doc.DTE", Val(VELTEVIK_IdLibroCabeza), "Modif.Rec.", "Modifica Productos de " + ComboTipoDoc.Text + " Nº" + TxtNroDoc.Text + " Sucursal:" + TxtObra.Text)
                    WModif_Detalle = False
                End If

                Suma()
                Llena_Campos()
                Llena_Detalle()

            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If

    End Sub



    ''' <summary>
    ''' Opens the audit-notes screen in DTE mode for this document's type, folio and header id. The
    ''' table key "Doc.DTE" is the same one Graba_Notas uses throughout this form.
    ''' </summary>
    Private Sub ButtonNotas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNotas.Click
        Dim obj As New FormEAuditoria
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Doc.DTE"   'tabla
        obj.xmodo = "DTE"
        obj.xtipodte = ComboTipoDoc.SelectedValue.ToString
        obj.xfolio = TxtNroDoc.Text
        VELTEVIK_LlaveActual2 = Val(VELTEVIK_IdLibroCabeza) 'IDmov
        obj.ShowDialog()

    End Sub

    ''' <summary>
    ''' Before Enviar runs, the document needs a payment form, a currency, a non-zero rate, and a
    ''' numeric sum, net and exempt.
    ''' </summary>
    Private Sub ButtonEnviar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEnviar.Click
        If TxtFormaPago.Text = "" Then
            MsgBox("Debe especificar Forma de Pago.")
            Exit Sub
        End If
        If TxtMoneda.Text = "" Then
            MsgBox("Debe especificar Moneda.")
            Exit Sub
        End If
        If Val(TxtCambio.Text) = 0 Then
            MsgBox("Debe especificar valor de cambio de Moneda.")
            Exit Sub
        End If
        ' The Then branch is empty; only the Else acts, when any of the three fields is not
        ' numeric.
        If IsNumeric(TxtSuma.Text) And IsNumeric(TxtNeto.Text) And IsNumeric(TxtExento.Text) Then
        Else
            MsgBox("Total es un valor No valido.")
            Exit Sub
        End If

        Enviar()


    End Sub

    ''' <summary>
    ''' Records the current DTE state, emails the approvers, saves the header through Grabar, logs
    ''' the send, then recomputes and reloads.
    ''' </summary>
    Private Sub Enviar()

        'Cambio Estado.
        Graba_Estados("Doc.DTE", Val(VELTEVIK_IdLibroCabeza), "Estado", TxtEstadoDTE.Text)


        ' The approvers are emailed before Grabar saves the header, using the number and id as
        ' they stand now.
        Envia_Email_Aprobadores("", ComboTipoDoc.Text, ComboTipoDoc.Text, TxtNroDoc.Text, Val(VELTEVIK_IdLibroCabeza))
        Grabar(ComboTipoDoc.Text)

        Graba_Notas("Doc.DTE", Val(VELTEVIK_IdLibroCabeza), "Enviar", "Envia Mail Aprobadores de " + ComboTipoDoc.Text + " Nº" + TxtNroDoc.Text + " Sucursal:" + TxtObra.Text)
        Suma()

        Llena_Campos()
        Llena_Detalle()
        MsgBox("Proceso terminado.")


    End Sub



    Private Sub ButtonAyudaPersona_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAyudaPersona.Click
        Dim obj As New FormBPersonas
        ' Cleared so a cancelled dialog leaves id 0 and an empty RUT, name, business line and
        ' payment form.
        VELTEVIK_varnum1 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_varstr4 = ""
        VELTEVIK_varstr8 = ""
        ' The person search opens in "Seleccionar" mode for clients, starting from the RUT already
        ' typed.
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = "Cliente"
        VELTEVIK_LlaveActual3 = TxtRut.Text

        obj.ShowDialog()
        ' Cargo los datos del registro.

        TxtIdPer.Text = VELTEVIK_varnum1
        ' The dialog returns the RUT in varstr1, the name in varstr4, the business line in varstr8
        ' and the payment form in varstr3.
        TxtRut.Text = VELTEVIK_varstr1
        TxtNombre.Text = VELTEVIK_varstr4
        txtgiro.Text = VELTEVIK_varstr8




        ' A missing business line is only warned about; the selection still goes through.
        If txtgiro.Text = "" Then
            MsgBox("Debe Agregar Giro haciendo clic en ayuda de Rut")
        End If

        If VELTEVIK_Cliente = "TORVEREX" Then
            'Termino de pago: Credito = 8 digitos, Integracion = 12, OK = 11
            If Len(VELTEVIK_varstr3) = 11 Then
                ' Substring(9, 2) reads the 10th and 11th characters. An 11-character code ending
                ' "00" becomes "Contado", and one ending "30" becomes "Credito a 30". Codes of any
                ' other length pass through unchanged.
                If VELTEVIK_varstr3.Substring(9, 2) = "00" Then
                    TxtFormaPago.Text = "Contado"
                Else
                    TxtFormaPago.Text = "Credito a " + VELTEVIK_varstr3.Substring(9, 2)
                End If
            Else
                TxtFormaPago.Text = VELTEVIK_varstr3
            End If
        Else
            TxtFormaPago.Text = VELTEVIK_varstr3
        End If

        ' A known client gets its main address loaded. Otherwise the address and contact fields
        ' are cleared, with a warning first if the address was already empty.
        If Val(TxtIdPer.Text) <> 0 Then
            Buscar_direccionprincipal()
        Else
            If txtdireccion.Text = "" Then
                MsgBox("Debe Agregar Dirección Principal, haciendo clic en ayuda de Rut")
            End If
            txtdireccion.Clear()
            txtcomuna.Clear()
            txtciudad.Clear()


            txtcontacto.Clear()
            correocontacto.Clear()


        End If


    End Sub

    ''' <summary>
    ''' The contact picker needs a client id. It returns the contact's name in varstr1 and email in
    ''' varstr4.
    ''' </summary>
    Private Sub ButtonAyudaAtencion_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAyudaAtencion.Click

        If Val(TxtIdPer.Text) = 0 Then
            MsgBox("Debe Ingresar Cliente Valido")
            Exit Sub
        End If

        Dim obj As New FormBContactos
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_varstr1 = "" '(Nombre contacto)
        VELTEVIK_LlaveActual = TxtIdPer.Text
        VELTEVIK_AccionActual = "Seleccionar"
        obj.ShowDialog()
        txtcontacto.Text = VELTEVIK_varstr1
        correocontacto.Text = VELTEVIK_varstr4

    End Sub


    ''' <summary>
    ''' Picks a payment form from glossary 13. varstr1 is cleared first, so a cancelled dialog
    ''' empties the field.
    ''' </summary>
    Private Sub ButtonAyudaFormaPago_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAyudaFormaPago.Click
        Dim obj As New FormBGlosas
        Dim lNombreBusca As String = TxtFormaPago.Text
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 13
        VELTEVIK_AccionActual = "Seleccionar"
        obj.ShowDialog()
        TxtFormaPago.Text = VELTEVIK_varstr1

    End Sub


    ''' <summary>
    ''' Runs when the RUT box loses focus. It normalizes the RUT with ChequeaRut and looks the
    ''' person up; an unknown RUT clears the id, name, business line and payment form. It then
    ''' applies the same payment reformatting and address steps as ButtonAyudaPersona_Click.
    ''' </summary>
    Private Sub TxtRut_LostFocus(sender As System.Object, e As System.EventArgs) Handles TxtRut.LostFocus
        If TxtRut.Text = "" Then
            Exit Sub
        End If


        TxtRut.Text = ChequeaRut(TxtRut.Text)

        Abre_Coneccion()
        Dim leer As SqlDataReader = Nothing
        ' The Finally closes the reader and the connection even when the lookup throws; the
        ' exception still leaves the handler.
        Try
        Dim comando As New SqlClient.SqlCommand

        comando.CommandText = String.Format("exec TORVEREX_mpersonas_editar @Cliente,@Empresa,'',@Rut")
        comando.Parameters.AddWithValue("@Cliente", Convert.ToString(VELTEVIK_Cliente))
        comando.Parameters.AddWithValue("@Empresa", Convert.ToString(VELTEVIK_Empresa))
        comando.Parameters.AddWithValue("@Rut", TxtRut.Text)
        comando.Connection = Conn
        leer = comando.ExecuteReader()
        ' Null columns become "". An empty IdPer is later read by Val as 0, so the address is
        ' cleared.
        If leer.Read = True Then
            TxtIdPer.Text = IIf(DBNull.Value.Equals(leer("IdPer")) = True, "", leer("IdPer"))
            TxtNombre.Text = IIf(DBNull.Value.Equals(leer("RazonSocial")) = True, "", leer("RazonSocial"))
            txtgiro.Text = IIf(DBNull.Value.Equals(leer("Giro")) = True, "", leer("Giro"))
            TxtFormaPago.Text = IIf(DBNull.Value.Equals(leer("FormaPago")) = True, "", leer("FormaPago"))

        Else
            MsgBox("Cliente No existe.")
            TxtIdPer.Text = 0
            TxtNombre.Text = ""
            txtgiro.Text = ""
            TxtFormaPago.Text = ""

        End If
        Finally
            If leer IsNot Nothing Then leer.Close()
            Cierra_Coneccion()
        End Try


        If txtgiro.Text = "" Then
            MsgBox("Debe Agregar Giro haciendo clic en ayuda de Rut")
        End If
        ' For TORVEREX the payment form just read from the database is reformatted from that
        ' value. For other clients the database value stays.
        If VELTEVIK_Cliente = "TORVEREX" Then
            ' The same 11-character rule as in the person dialog: for example, a code ending "00"
            ' becomes "Contado".
            Dim lFormaPago As String = TxtFormaPago.Text
            If Len(lFormaPago) = 11 Then
                If lFormaPago.Substring(9, 2) = "00" Then
                    TxtFormaPago.Text = "Contado"
                Else
                    TxtFormaPago.Text = "Credito a " + lFormaPago.Substring(9, 2)
                End If
            Else
                TxtFormaPago.Text = lFormaPago
            End If
        Else
        End If


        If Val(TxtIdPer.Text) <> 0 Then
            Buscar_direccionprincipal()

        Else
            If txtdireccion.Text = "" Then
                MsgBox("Debe Agregar Dirección Principal, haciendo clic en ayuda de Rut")
            End If
            txtdireccion.Clear()
            txtcomuna.Clear()
            txtciudad.Clear()

            txtcontacto.Clear()
            correocontacto.Clear()
        End If


    End Sub


    ''' <summary>
    ''' Asks the server to recompute the header totals in 'c/iva' mode for the current header and
    ''' type. No result is read here, which is why callers follow with Llena_Campos. An error is
    ''' shown, and Verifica_Totales still runs.
    ''' </summary>
    Private Sub Suma()
        Try
            Abre_Coneccion()
            Dim comando As New SqlClient.SqlCommand
            comando.CommandText = String.Format("exec TORVEREX_FEVentadoccabeza_Suma @Cliente,@Empresa,@IdDTECabeza,@TipoDoc,'c/iva'")
            comando.Parameters.AddWithValue("@Cliente", Convert.ToString(VELTEVIK_Cliente))
            comando.Parameters.AddWithValue("@Empresa", Convert.ToString(VELTEVIK_Empresa))
            comando.Parameters.AddWithValue("@IdDTECabeza", Convert.ToString(VELTEVIK_IdLibroCabeza))
            comando.Parameters.AddWithValue("@TipoDoc", Convert.ToString(ComboTipoDoc.SelectedValue))
            comando.Connection = Conn
            comando.ExecuteReader()
            Cierra_Coneccion()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try

        ' Verifica_Totales works on the amounts currently in the text boxes.
        Verifica_Totales()

    End Sub


    ''' <summary>
    ''' Opens the state history for this header, with the folio as a number.
    ''' </summary>
    Private Sub ButtonEstado_Click(sender As System.Object, e As System.EventArgs) Handles ButtonEstado.Click
        Dim obj As New FormEEstados
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Doc.DTE"   'tabla
        VELTEVIK_LlaveActual2 = Val(VELTEVIK_IdLibroCabeza) 'IDmov 
        VELTEVIK_LlaveActual3 = Val(TxtNroDoc.Text)    'Doc. Dte
        obj.ShowDialog()


    End Sub

    Private Sub ButtonAprobado_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAprobado.Click

    End Sub
    ''' <summary>
    ''' Checks the shown totals and sets LblTotales, which is empty when they agree and holds a
    ''' message otherwise. Non-numeric fields are first set to 0 so the CDbl calls below don't fail
    ''' on them.
    ''' </summary>
    Private Sub Verifica_Totales()
        'Verifica que los 3 campos sean validos = 0
        If IsNumeric(TxtSuma.Text) = False Then
            TxtSuma.Text = 0
        End If
        If IsNumeric(TxtNeto.Text) = False Then
            TxtNeto.Text = 0
        End If
        If IsNumeric(TxtExento.Text) = False Then
            TxtExento.Text = 0
        End If
        If IsNumeric(TxtEspecifico.Text) = False Then
            TxtEspecifico.Text = 0
        End If

        ' The check passes when |round(net) + round(exempt) − round(sum)| ≤ round(sum) ×
        ' xRangoTolerancia / 100. With sum 10000 and tolerance 2 the limit is 200. Net 9700 with
        ' exempt 0 gives a gap of 300, and the label shows "Totales NO coinciden. 9700 // 10000".
        ' A sum of 0 makes the limit 0, so any gap fails.
        If Math.Abs(Math.Round(CDbl(TxtNeto.Text)) + Math.Round(CDbl(TxtExento.Text)) - Math.Round(CDbl(TxtSuma.Text))) > (Math.Round(CDbl(TxtSuma.Text)) * xRangoTolerancia) / 100 Then
            LblTotales.Text = "Totales NO coinciden. " + CStr(Math.Round(CDbl(TxtNeto.Text)) + Math.Round(CDbl(TxtExento.Text))) + " // " + CStr(Math.Round(CDbl(TxtSuma.Text)))
        Else
            ' The specific tax is compared only when the totals agree.
            If Verifica_Especifico() = True Then
                LblTotales.Text = ""
            Else
                LblTotales.Text = "Valor Imp.Especifico NO coincide."
            End If

        End If

        ' Discounts are refreshed on both paths.
        Suma_Descuentos()

    End Sub
    ''' <summary>
    ''' Compares TxtEspecifico with the sum of the tax values of lines whose additional-tax code
    ''' maps to a tax type with aplica 'L' for this client and company. It returns False when the
    ''' gap exceeds xRangoTolerancia percent of the shown amount. Example: shown 1000 and computed
    ''' 1030 give a limit of 20 and a gap of 30, so False. A shown 0 with any non-zero computed sum
    ''' is also False.
    ''' </summary>
    Private Function Verifica_Especifico() As Boolean
        'Comparar valor de campo con calculado en tabla detalle. Advertencia

        Dim xSQL As String = _
"select isnull(sum(ImpuestoValor),0) SumaImp  from FE_DocDetalle a,FE_TipoImpSII b " + _
"where a.CodImpAdic = b.codigoSII and a.IdDTECabeza =  @IdDTECabeza" + _
" and b.cliente = @Cliente and empresa =@Empresa and aplica = 'L'"

        ' isnull(sum(...), 0) yields 0 when no line matches, so a document with no specific tax
        ' compares against 0.
        Abre_Coneccion()
        Dim comando As New SqlClient.SqlCommand
        comando.CommandText = String.Format(xSQL)
        comando.Parameters.AddWithValue("@IdDTECabeza", Convert.ToString(VELTEVIK_IdLibroCabeza))
        comando.Parameters.AddWithValue("@Cliente", Convert.ToString(VELTEVIK_Cliente))
        comando.Parameters.AddWithValue("@Empresa", Convert.ToString(VELTEVIK_Empresa))
        comando.Connection = Conn
        Dim leer As SqlDataReader = comando.ExecuteReader()
        If leer.Read = True Then
            If Math.Abs(Math.Round(CDbl(TxtEspecifico.Text)) - IIf(DBNull.Value.Equals(leer("SumaImp")) = True, 0, leer("SumaImp"))) > (Math.Round(CDbl(TxtEspecifico.Text)) * xRangoTolerancia) / 100 Then
                Verifica_Especifico = False
            Else
                Verifica_Especifico = True
            End If
        Else
            Verifica_Especifico = True
        End If
        leer.Close()
        Cierra_Coneccion()

    End Function

    ''' <summary>
    ''' Sums the discount amounts of the document's lines straight from FE_DocDetalle into
    ''' txt_descuento, and shows the result with the currency's decimals.
    ''' </summary>
    Private Sub Suma_Descuentos()
        Dim sqlRec As String = "select isnull(sum(Descuentomonto),0) SumaDESC  from FE_DocDetalle  where IdDTECabeza = @IdDTECabeza"
        Abre_Coneccion(False)
        Dim cmd_recs As New SqlCommand
        cmd_recs.CommandText = String.Format(sqlRec)
        cmd_recs.Connection = Conn
        cmd_recs.Parameters.AddWithValue("@IdDTECabeza", VELTEVIK_IdLibroCabeza)
        Dim reader As SqlDataReader = cmd_recs.ExecuteReader
        If reader.Read = True Then
            txt_descuento.Text = IIf(IsDBNull(reader("SumaDESC")), 0, reader("SumaDESC"))
        Else
            txt_descuento.Text = 0
        End If
        If IsNumeric(txt_descuento.Text) Then
            ' Shown with VELTEVIK_DecimalesMoneda decimals. For example, "N2" shows 1234.5 with two
            ' decimals and group separators for the current culture.
            txt_descuento.Text = CDbl(txt_descuento.Text).ToString("N" & VELTEVIK_DecimalesMoneda)
        End If

        reader.Close()
        Cierra_Coneccion()
    End Sub


    ''' <summary>
    ''' Recomputes the total from the shown amounts. With n = 1, VAT is first derived from the gross
    ''' total: with an IVA option of 19 and a total of 11900, VAT is 11900 − 11900 / 1.19 = 1900.
    ''' The total is then net + exempt + VAT + specific − retained, rounded to 2 decimals, minus the
    ''' credit rounded to 2 decimals. Finally every field is reformatted with
    ''' VELTEVIK_DecimalesMoneda decimals.
    ''' </summary>
    Private Sub Calcula_Totales(ByVal n As Integer)
        ' Blank or non-numeric inputs become 0 so the CDbl calls below can read them.
        If Not IsNumeric(TxtNeto.Text) Then TxtNeto.Text = 0
        If Not IsNumeric(TxtExento.Text) Then TxtExento.Text = 0
        If Not IsNumeric(TxtEspecifico.Text) Then TxtEspecifico.Text = 0
        If Not IsNumeric(TxtIva.Text) Then TxtIva.Text = 0
        If Not IsNumeric(TxtIvaRet.Text) Then TxtIvaRet.Text = 0
        If Not IsNumeric(txtcredconst.Text) Then txtcredconst.Text = 0

        If n = 1 Then
            TxtIva.Text = (CDbl(TxtTotal.Text) - CDbl(TxtTotal.Text) / (1 + CDbl(Lee_Opciones("IVA")) / 100)).ToString("N" & VELTEVIK_DecimalesMoneda)
        End If

        TxtTotal.Text = CDbl(CDbl(CDbl(TxtNeto.Text) + CDbl(TxtExento.Text) + CDbl(TxtIva.Text) + CDbl(TxtEspecifico.Text) - CDbl(TxtIvaRet.Text)).ToString("N2")) - CDbl(CDbl(txtcredconst.Text).ToString("N2"))

        TxtSuma.Text = CDbl(TxtSuma.Text).ToString("N" & VELTEVIK_DecimalesMoneda)
        TxtNeto.Text = CDbl(TxtNeto.Text).ToString("N" & VELTEVIK_DecimalesMoneda)
        TxtExento.Text = CDbl(TxtExento.Text).ToString("N" & VELTEVIK_DecimalesMoneda)
        TxtIva.Text = CDbl(TxtIva.Text).ToString("N" & VELTEVIK_DecimalesMoneda)
        TxtEspecifico.Text = CDbl(TxtEspecifico.Text).ToString("N" & VELTEVIK_DecimalesMoneda)
        TxtIvaRet.Text = CDbl(TxtIvaRet.Text).ToString("N" & VELTEVIK_DecimalesMoneda)
        txtcredconst.Text = CDbl(txtcredconst.Text).ToString("N" & VELTEVIK_DecimalesMoneda)
        TxtTotal.Text = CDbl(TxtTotal.Text).ToString("N" & VELTEVIK_DecimalesMoneda)
    End Sub

    ''' <summary>
    ''' Leaving the credit box recomputes the total without touching VAT, because n is 0.
    ''' </summary>
    Private Sub txtcredconst_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtcredconst.LostFocus
        Calcula_Totales(0)
    End Sub
    ''' <summary>
    ''' Opens the document's accounting entry: the M form outside Chile, the plain form in Chile
    ''' (compared without case under Option Compare Text). A document not yet in the books and past
    ''' state 0 is exported first. If there is still no book header, a message says so. LblCont is
    ''' refreshed at the end.
    ''' </summary>
    Private Sub ButtonVerContab_Click(sender As Object, e As EventArgs) Handles ButtonVerContab.Click

        ' The new Form is replaced by one of the two default form instances before it is shown.
        Dim Formularioabrir2 As New Form
        If VELTEVIK_Pais <> "Chile" Then
            Formularioabrir2 = FormEContDoc2M
        Else
            Formularioabrir2 = FormEContDoc2
        End If

        Dim ModuloOrigen As String = "Venta"
        ' EXPORTA_CONTABILIDAD writes TxtIdLibroCabeza, and the next check reads that value.
        If (Val(TxtIdLibroCabeza.Text) = 0 And (TxtEstadoDTE.Text <> aEstadoDTE(0))) Then
            EXPORTA_CONTABILIDAD()
        End If
        If Not (CDbl(TxtIdLibroCabeza.Text) = 0) Then
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = TxtIdLibroCabeza.Text
            If ComboTipoDoc.SelectedValue.ToString().Trim() = "07" Or ComboTipoDoc.SelectedValue.ToString().Trim() = "CNCE-5" Or ComboTipoDoc.SelectedValue.ToString().Trim() = "NCE-64" Then
                ModuloOrigen = "Ventas"
            Else
                ModuloOrigen = "Ventas"
            End If
            VELTEVIK_LlaveActual2 = ModuloOrigen
            Formularioabrir2.ShowDialog()
        Else
            MsgBox("DTE no ha sido Creada en Libro de Contablidad.")
        End If
        If Val(TxtIdLibroCabeza.Text) = 0 Then
            LblCont.Text = "Documento sin Contabilización"
        Else
            LblCont.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Runs on a type change and first resets through Inicia_campos2. For "07" or "08" with no
    ''' saved header, it allows only one reference and opens the reference dialog in "Nuevo" mode
    ''' with the type code. If the dialog reports a header id, the form adopts it and enters mode 3;
    ''' totals and fields are then reloaded.
    ''' </summary>
    Private Sub ComboTipoDoc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboTipoDoc.SelectedIndexChanged
        Inicia_campos2()
        ' With no type chosen (the list just filled, or cleared) there is nothing to check.
        If IsNothing(ComboTipoDoc.SelectedValue) Then Exit Sub

        Try
            ' This uses the untrimmed value, so only exact "07" and "08" codes trigger the
            ' reference dialog.
            If (ComboTipoDoc.SelectedValue.ToString() = "07" Or ComboTipoDoc.SelectedValue.ToString() = "08") And Val(VELTEVIK_IdLibroCabeza) = 0 Then
                If Dgvref.RowCount > 0 Then
                    MsgBox("Solo se permite Una Referencia asociada a " & ComboTipoDoc.Text)
                    Exit Sub
                End If
                Dim FormLibroCompraRefM As New FormDTEVentaDocERefM
                VELTEVIK_AccionActual = "Nuevo"
                VELTEVIK_LlaveActual = 0
                VELTEVIK_LlaveActual2 = 0
                VELTEVIK_LlaveActual3 = ComboTipoDoc.SelectedValue.ToString()
                FormLibroCompraRefM.ShowDialog()
                ' VELTEVIK_LlaveActual2 was set to 0 before the dialog opened, so a value above 0 here
                ' means the dialog stored a new header id.
                If Val(VELTEVIK_LlaveActual2) > 0 Then
                    VELTEVIK_IdLibroCabeza = VELTEVIK_LlaveActual2
                    Activa_Campos(3)
                End If
                Suma()
                Llena_Campos()
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Double-clicking a line edits it the same way as the edit button and logs "Modifica Recursos"
    ''' when the dialog reports a change.
    ''' </summary>
    Private Sub DGVRecursos_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGVRecursos.DoubleClick
        Dim RecursosLC As New FormDTEVentaDocEEditM
        If Not IsNothing(DGVRecursos.CurrentCell) Then
            If DGVRecursos.CurrentCell.Selected Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVRecursos.Item("IdDTEDetalle", DGVRecursos.CurrentCell.RowIndex).Value
                KeyBuscar = DGVRecursos.Item("IdDTEDetalle", DGVRecursos.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = VELTEVIK_IdLibroCabeza
                VELTEVIK_LlaveActual3 = TxtIdLibroCabeza.Text
                VELTEVIK_LlaveActual8 = aComboTipoUsoRec(1)
                RecursosLC.ShowDialog()
                If WModif_Detalle = True Then
                    Graba_Notas("Doc.DTE", Val(VELTEVIK_IdLibroCabeza), "Modif.Rec.", "Modifica Recursos de " & ComboTipoDoc.Text & " Nº" & TxtNroDoc.Text & " Sucursal:" & TxtObra.Text)
                    WModif_Detalle = False
                End If

                ' Totals, fields and lines are reloaded whether or not anything changed.
                Suma()
                Llena_Campos()
                Llena_Detalle()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub
    ''' <summary>
    ''' Any change of the emission date moves the due date to the same date;
    ''' DTPFechaVence_TextChanged then sees equal dates and accepts them.
    ''' </summary>
    Private Sub DTPFechaDoc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DTPFechaDoc.TextChanged
        DTPFechaVence.Value = DTPFechaDoc.Value

    End Sub

    ''' <summary>
    ''' A due date before the emission date is refused and reset to the emission date.
    ''' ButtonGrabar_Click checks the same rule again before saving.
    ''' </summary>
    Private Sub DTPFechaVence_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DTPFechaVence.TextChanged
        If DTPFechaVence.Value.Date < DTPFechaDoc.Value.Date Then
            MsgBox("Fecha de Vencimiento no puede ser menor a Fecha de Emision")
            DTPFechaVence.Value = DTPFechaDoc.Value
        End If
    End Sub
    ''' <summary>
    ''' Loads the header's payments, of kind 'Dt', into DGVPago and reselects the one in KeyBuscar
    ''' by IdDTEDetalle1.
    ''' </summary>
    Private Sub Llena_Pagos()
        Abre_Coneccion(False)
        Dim Consulta As String = "exec TORVEREX_FEVentaPago_buscar @Cliente,@Empresa,@IdLibroCabeza,'Dt'"

        Dim SDA As New SqlDataAdapter(Consulta, Conn)
        SDA.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        SDA.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        SDA.SelectCommand.Parameters.AddWithValue("@IdLibroCabeza", VELTEVIK_IdLibroCabeza & "")
        Dim BS As New BindingSource
        Dim tabla As New DataTable
        SDA.Fill(tabla)
        BS.DataSource = tabla

        DGVPago.DataSource = BS.DataSource

        Cierra_Coneccion()
        If KeyBuscar <> 0 Then
            Dim fila As Integer
            ' Find returns −1 when no payment matches; the position is still set, but the scroll
            ' is skipped.
            fila = BS.Find("IdDTEDetalle1", KeyBuscar)
            BS.Position = fila
            DGVPago.DataSource = BS
            If Not fila < 0 Then
                DGVPago.FirstDisplayedScrollingRowIndex = fila
            End If
        End If
    End Sub

    Private Sub ButtonNuevoPago_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevoPago.Click
        Nuevo_Pago()
    End Sub

    ''' <summary>
    ''' A payment can be added only to a saved header. The dialog gets kind "Doc", the header id in
    ''' varnum1 and the document total in varnum2. Afterwards a note is logged if WModif_Detalle is
    ''' set, and totals, fields, lines and payments are reloaded.
    ''' </summary>
    Private Sub Nuevo_Pago()
        If Val(VELTEVIK_IdLibroCabeza) > 0 Then
            Dim PagosM As New FormDTEVentaPagoE
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            VELTEVIK_LlaveActual2 = "Doc"
            VELTEVIK_varnum1 = Val(VELTEVIK_IdLibroCabeza)
            ' The document total is passed to the payment dialog through VELTEVIK_varnum2.
            VELTEVIK_varnum2 = CDbl(TxtTotal.Text)
            PagosM.ShowDialog()

            If WModif_Detalle = True Then
                Graba_Notas("Pago", Val(VELTEVIK_IdLibroCabeza), "Registra.Pago.", "Registra Pago de " & ComboTipoDoc.Text & " Nº" & TxtNroDoc.Text & " Sucursal:" & TxtObra.Text)
                WModif_Detalle = False
            End If
            Suma()
            Llena_Campos()
            Llena_Detalle()
            Llena_Pagos()
        End If
    End Sub

    ''' <summary>
    ''' Edits the selected payment by its id. KeyBuscar keeps the payment selected after Llena_Pagos
    ''' reloads.
    ''' </summary>
    Private Sub ButtonEditarPago_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditarPago.Click
        Dim PagoLC As New FormDTEVentaPagoE

        If Not IsNothing(DGVPago.CurrentCell) Then
            If DGVPago.CurrentCell.Selected Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVPago.Item("IdDTEDetalle1", DGVPago.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = "Doc"
                KeyBuscar = DGVPago.Item("IdDTEDetalle1", DGVPago.CurrentCell.RowIndex).Value
                PagoLC.ShowDialog()
                If WModif_Detalle = True Then
                    Graba_Notas("Pago", Val(VELTEVIK_IdLibroCabeza), "Modif.Pago", "Modifica Pago de " & ComboTipoDoc.Text & " Nº" & TxtNroDoc.Text & " Sucursal:" & TxtObra.Text)
                    WModif_Detalle = False
                End If
                Suma()
                Llena_Campos()
                Llena_Detalle()
                Llena_Pagos()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    ''' <summary>
    ''' A payment can't be deleted while the document has approval index 2. Otherwise the selected
    ''' payment is deleted by id after confirmation, a note is logged when the delete succeeds, and
    ''' everything is reloaded.
    ''' </summary>
    Private Sub ButtonEliminarPago_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminarPago.Click
        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para continuar.")
            Exit Sub
        End If
        If Not IsNothing(DGVPago.CurrentCell) Then
            If DGVPago.CurrentCell.Selected Then

                KeyBuscar = DGVPago.Item("IdDTEDetalle1", DGVPago.CurrentCell.RowIndex).Value
                If MsgBox("¿ Esta seguro de Eliminar ?", vbYesNo) = vbNo Then Exit Sub

                Abre_Coneccion(False)
                Dim COmm As New SqlCommand("TORVEREX_FEVentaPago_Eliminar", Conn)
                COmm.CommandType = CommandType.StoredProcedure
                Dim param1 As New SqlParameter("@IdDTEDetalle", SqlDbType.BigInt)
                param1.Value = DGVPago.Item("IdDTEDetalle1", DGVPago.CurrentCell.RowIndex).Value
                COmm.Parameters.Add(param1)
                Try
                    COmm.ExecuteReader()
                    WModif_Detalle = True
                Catch s As Exception
                    MsgBox(s.ToString)
                End Try

                Cierra_Coneccion()
                If WModif_Detalle = True Then
                    Graba_Notas("Pagos", Val(VELTEVIK_IdLibroCabeza), "Modif.Pago.", "Elimina Pago de " & ComboTipoDoc.Text & " Nº" & TxtNroDoc.Text & " Sucursal:" & TxtObra.Text)
                    WModif_Detalle = False
                End If
                Suma()
                Llena_Campos()
                Llena_Detalle()
                Llena_Pagos()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub
    ''' <summary>
    ''' Shows a preview: it builds the XML with folio "0", validates it and shows a PDF, without
    ''' sending anything. It is refused without a saved header or lines, and in states 1, 2 and 4.
    ''' Each step shows its own message and restores the cursor on failure.
    ''' </summary>
    Private Sub btn_dtevalidaver_Click(sender As Object, e As EventArgs) Handles btn_dtevalidaver.Click
        If Val(VELTEVIK_IdLibroCabeza = 0) Then
            MsgBox("No es posible Visualizar Documento. Debe Grabar")
            Exit Sub
        End If
        If DGVRecursos.Rows.Count = 0 Then
            MsgBox("No es posible Visualizar Documento. Debe Agregar Detalle")
            Exit Sub
        End If
        If TxtEstadoDTE.Text = aEstadoDTE(1) Or TxtEstadoDTE.Text = aEstadoDTE(2) Or TxtEstadoDTE.Text = aEstadoDTE(4) Then
            MsgBox("Solo Puede Previsualizar si el DTE esta Pendiente o Rechazada")
        Else
            Me.Cursor = Cursors.WaitCursor
            Dim dte As String = ""
            Dim dtevalida As String = ""

            Try
                ' Folio "0" is passed and no folio is requested here, so a preview leaves the
                ' CAF's folios alone.
                dte = ClaseFacturador.contruirdte("0", VELTEVIK_IdLibroCabeza)
            Catch ex As Exception
                MsgBox("Datos de Documento Incorrecto Revise sus Datos : " & ex.Message)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try
            Try
                dtevalida = ClaseFacturador.DTE_validar(dte)
            Catch ex As Exception
                MsgBox("No es posible Validar Documento Revise sus datos: " & ex.Message)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try
            Try
                ' The validated DTE text goes to GeneraPDF with an empty type and folio; the last
                ' argument is the trimmed description.
                ClaseFacturador.GeneraPDF("", "", 0, dtevalida, 1, True, TxtDescripcion.Text.Trim)
            Catch ex As Exception
                MsgBox("No es posible Generar Documento: Revise sus datos:" & ex.Message)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try

            Me.Cursor = Cursors.Default
        End If

    End Sub
    ''' <summary>
    ''' Stamps the document as the purchase screen stamps its own: takes a folio of the CAF when it
    ''' has none, builds, validates and signs the DTE, sends it to the SII and keeps the track id;
    ''' then the document goes to the books.
    ''' </summary>
    Private Sub btn_dtetimbrar_Click(sender As Object, e As EventArgs) Handles btn_dtetimbrar.Click
        ' The checks run in the same order as the preview: a saved header, at least one line, then
        ' state 0.
        If Val(VELTEVIK_IdLibroCabeza & "") = 0 Then
            MsgBox("No es posible Validar Documento. Debe Grabar")
            Exit Sub
        End If
        If DGVRecursos.Rows.Count = 0 Then
            MsgBox("No es posible Validar Documento. Debe Agregar Detalle")
            Exit Sub
        End If
        If TxtEstadoDTE.Text <> aEstadoDTE(0) Then
            MsgBox("Documento ya fue enviado al SII")
            Exit Sub
        End If
        ' Val reads leading digits only, so a code such as "CNCE-5" gives 0 and "33" gives 33.
        Dim iIdTipoDoc As Long = Val(ComboTipoDoc.SelectedValue & "")
        Me.Cursor = Cursors.WaitCursor
        Try
            ' A folio is taken from the CAF only when the document has none. It is written to
            ' FE_DocCabeza before the XML is built, so the XML carries it. Once stored it stays
            ' even if a later step fails, and a retry then skips this block.
            If Val(TxtNroDoc.Text) < 1 Then
                Dim aFolio As String = ClaseFacturador.obtenerfolio(iIdTipoDoc)
                If aFolio = "" Or aFolio = "0" Then
                    MsgBox("No es posible obtener folio (Folios No Disponibles/Archivo CAF No Vigente)")
                    ' Exit Sub inside the Try still runs the Finally, which restores the cursor.
                    Exit Sub
                End If
                Abre_Coneccion(False)
                Dim oComando As New SqlCommand("update FE_DocCabeza set Folio = @Folio where cliente = @Cliente and empresa = @Empresa and iddtecabeza = @IdDTECabeza", Conn)
                oComando.Parameters.AddWithValue("@Folio", aFolio)
                oComando.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
                oComando.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
                oComando.Parameters.AddWithValue("@IdDTECabeza", Val(VELTEVIK_IdLibroCabeza))
                oComando.ExecuteNonQuery()
                Cierra_Coneccion()
                TxtNroDoc.Text = aFolio
            End If
            Dim aDTEGenerado As String
            Try
                aDTEGenerado = ClaseFacturador.contruirdte(TxtNroDoc.Text, Val(VELTEVIK_IdLibroCabeza))
            Catch ex As Exception
                MsgBox("Datos de Documento Incorrecto Revise sus Datos : " & ex.Message)
                Exit Sub
            End Try
            Try
                ClaseFacturador.DTE_validar(aDTEGenerado)
            Catch ex As Exception
                MsgBox("No es posible Validar Documento Revise sus datos: " & ex.Message)
                Exit Sub
            End Try
            ' Generation and approval follow validation. DTE_ENVIAR's result is stored with state
            ' 1 by Actualiza_EstadoDTE, and the form shows state 1 straight away.
            ClaseFacturador.DTE_Generar(aDTEGenerado)
            ClaseFacturador.DTE_VistoBueno(iIdTipoDoc, TxtNroDoc.Text)
            ClaseFacturador.Actualiza_EstadoDTE(aEstadoDTE(1), ClaseFacturador.DTE_ENVIAR(iIdTipoDoc, TxtNroDoc.Text), Val(VELTEVIK_IdLibroCabeza))
            TxtEstadoDTE.Text = aEstadoDTE(1)
            ' When TxtIdCabeza is non-zero, GRABAR_CAMPO also writes the folio as NroDoc for that
            ' id.
            If Val(TxtIdCabeza.Text) <> 0 Then GRABAR_CAMPO("NroDoc", TxtNroDoc.Text, TxtIdCabeza.Text)
            Graba_Notas("Doc.DTE", Val(VELTEVIK_IdLibroCabeza), "Timbrar", "Envia al SII " & ComboTipoDoc.Text & " Nº" & TxtNroDoc.Text & " Sucursal:" & TxtObra.Text)
            Llena_Campos()
            ' In mode 3 with state 1, stamping is disabled and the status check and printing are
            ' enabled.
            Activa_Campos(3)
            MsgBox("DTE Enviado Correctamente al SII")
        Catch ex As Exception
            ' The close covers a failure during the folio update, when the connection may still be
            ' open.
            Cierra_Coneccion()
            MsgBox("No es posible generar Documento Revise sus datos: " & ex.Message)
            Exit Sub
        Finally
            Me.Cursor = Cursors.Default
        End Try
        ' Export runs only after a successful send, because every Catch above leaves the method.
        ' It also needs the document to have neither a book header nor a TxtIdCabeza id.
        If Val(TxtIdLibroCabeza.Text) = 0 And Val(TxtIdCabeza.Text) = 0 Then
            EXPORTA_CONTABILIDAD()
        End If
    End Sub

    ''' <summary>
    ''' Prints the DTE with the Crystal Reports layout found under VELTEVIK_RutaInformes. A folio is
    ''' required. The report gets client, company, folio, DTE id and number as parameters.
    ''' </summary>
    Private Sub imprimirdte_Click(sender As Object, e As EventArgs) Handles imprimirdte.Click
        If Val(TxtNroDoc.Text) = 0 Then
            MsgBox("No es posible Imprimir Documento Sin Enviar a SII")
            Exit Sub
        End If
        Try
            Dim crInformeTabla As CrystalDecisions.CrystalReports.Engine.Table
            Dim crRep As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            Dim InfForm As New FormInformes

            Dim ruta As String
            ruta = VELTEVIK_RutaInformes & "\FacturaDTEPeru.rpt"
            ' A missing or unreadable report file raises here and is shown by the Catch.
            crRep.Load(ruta)
            crRep.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave,
             VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
            Dim crCnInfo As New CrystalDecisions.Shared.ConnectionInfo
            Dim crtableLogoninfo As CrystalDecisions.Shared.TableLogOnInfo
            ' Each report table is pointed at the current connection and at
            ' VELTEVIK_Conn_bdatos.dbo.<table>, so the report reads this database rather than the one
            ' stored in the .rpt file.
            For Each crInformeTabla In crRep.Database.Tables
                With crCnInfo
                    .ServerName = VELTEVIK_Conn_ftp
                    .DatabaseName = VELTEVIK_Conn_bdatos
                    .UserID = VELTEVIK_Conn_usuario
                    .Password = VELTEVIK_Conn_clave
                End With
                crtableLogoninfo = crInformeTabla.LogOnInfo
                crtableLogoninfo.ConnectionInfo = crCnInfo
                crInformeTabla.ApplyLogOnInfo(crtableLogoninfo)
                crInformeTabla.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                crInformeTabla.Location = VELTEVIK_Conn_bdatos & ".dbo." & crInformeTabla.Name
            Next

            ' Folio and NroDoc receive the same text.
            crRep.SetParameterValue("@Cliente", VELTEVIK_Cliente)
            crRep.SetParameterValue("@Empresa", VELTEVIK_Empresa)
            crRep.SetParameterValue("@Folio", TxtNroDoc.Text)
            crRep.SetParameterValue("@Id_Cabeza", TxtIdDTECabeza.Text)
            crRep.SetParameterValue("@NroDoc", TxtNroDoc.Text)


            InfForm.CrystalReportViewer1.ReportSource = crRep
            ' The viewer is modal; the method returns when it closes.
            InfForm.ShowDialog()


        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Asks the SII for the status of a sent document through its stored track id and maps the
    ''' answer to a DTE state. State 0 and the finished states 2 and 4 are refused before anything
    ''' is asked.
    ''' </summary>
    Private Sub btn_verificasii_Click(sender As Object, e As EventArgs) Handles btn_verificasii.Click
        If TxtEstadoDTE.Text = aEstadoDTE(0) Then
            MsgBox("Primero Debe Enviar Documento al SII")
            Exit Sub
        End If
        If TxtEstadoDTE.Text = aEstadoDTE(4) Or TxtEstadoDTE.Text = aEstadoDTE(2) Then
            MsgBox("Documento Terminado")
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Dim cmd As SqlCommand, reader As SqlDataReader, query As String, DTE_IdMensaje As String, existe As String
        existe = ""
        Abre_Coneccion()
        Try
            cmd = New SqlCommand
            ' The procedure call is built as text, with single quotes doubled inside each quoted
            ' value.
            cmd.CommandText = String.Format("exec TORVEREX_FEVentadoccabeza_Editar '" & Replace(VELTEVIK_Cliente, "'", "''") & "','" & Replace(VELTEVIK_Empresa, "'", "''") & "','" & Replace(VELTEVIK_IdLibroCabeza, "'", "''") & "'")
            cmd.Connection = Conn
            reader = cmd.ExecuteReader
            If reader.Read Then
                existe = IIf(IsDBNull(reader("TRACKID")), "", reader("TRACKID"))
            End If
            reader.Close()
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ' The exception is rethrown after the cursor is reset, and the Finally still closes
            ' the connection.
            Throw
        Finally
            Cierra_Coneccion()
        End Try

        ' Without a track id there is nothing to ask, so the method stops.
        If existe = "" Then
            Me.Cursor = Cursors.Default
            MsgBox("No se encontro Identificador de Documento")
            Exit Sub
        End If
        Dim resultado As String = ""
        Dim estado_doc As String = ""

        Try
            'Envío de Parámetros -------------------------------------------------------------------------------------
            resultado = ClaseFacturador.DTE_VERIFICAR(existe)

            'Validar Resultado
            If resultado = "" Then
                ' An empty answer, like any unknown code below, is raised so the Catch reports the
                ' document as still under review.
                Throw New Exception("")
            End If

            ' "OK" maps to state 2, "RP" to 4 and "RC" to 3. Answers starting with RSC, RFR or RCT
            ' put the document back in state 0, and the raw answer is shown. Select Case compares
            ' without case under Option Compare Text; StartsWith compares with case.
            Select Case resultado

                Case "OK"
                    estado_doc = aEstadoDTE(2)
                Case "RP"
                    estado_doc = aEstadoDTE(4)
                Case "RC"
                    estado_doc = aEstadoDTE(3)
                Case Else
                    If resultado.StartsWith("RSC") Or resultado.StartsWith("RFR") Or resultado.StartsWith("RCT") Then
                        estado_doc = aEstadoDTE(0)
                    Else
                        Throw New Exception("")
                    End If

            End Select
            If estado_doc = aEstadoDTE(0) Then MsgBox(resultado)
            ' The state and the track id are stored for the header. The form is then reset and
            ' reloaded so every field reflects the stored state.
            ClaseFacturador.Actualiza_EstadoDTE(estado_doc, existe, VELTEVIK_IdLibroCabeza)
            Me.Cursor = Cursors.Default
            Inicia_campos()
            Llena_Campos()
            Activa_Campos(3)

            ' Only states 2 and 4 go on to email, accumulated updates and export.
            If estado_doc = aEstadoDTE(2) Or estado_doc = aEstadoDTE(4) Then
                btnenviardtemail.Enabled = True
                ' For codes "07", CNCE-5 and NCE-64, the accumulated figures for id TxtIdCabeza
                ' are updated with kind "GDp.VentaE". An error there is only shown.
                If ComboTipoDoc.SelectedValue.ToString.Trim = "07" Or ComboTipoDoc.SelectedValue.ToString.Trim = "CNCE-5" Or ComboTipoDoc.SelectedValue.ToString.Trim = "NCE-64" Then


                    Abre_Coneccion()
                    Dim cmdsaldo As SqlCommand = New SqlCommand("TORVEREX_DocumentosVenta_ActualizaAcumulados", Conn)
                    cmdsaldo.CommandType = CommandType.StoredProcedure
                    Dim parTipo As SqlParameter = New SqlParameter("@Tipo", SqlDbType.VarChar, 20)
                    parTipo.Value = "GDp.VentaE"
                    cmdsaldo.Parameters.Add(parTipo)
                    Dim parSaldo As SqlParameter = New SqlParameter("@id", SqlDbType.VarChar, 10)
                    parSaldo.Value = TxtIdCabeza.Text
                    cmdsaldo.Parameters.Add(parSaldo)
                    Try
                        cmdsaldo.ExecuteReader()
                    Catch ex As Exception
                        MsgBox(ex.ToString)
                    End Try
                    Cierra_Coneccion()
                End If

                ' Only company "TORVEREX" exports to accounting. The export runs at most once, as soon
                ' as any row has a positive value in column 1.
                If VELTEVIK_Empresa = "TORVEREX" Then
                    For Each filx As DataGridViewRow In DGVRecursos.Rows
                        ' A null or non-numeric cell makes CInt throw, and the outer Catch then
                        ' shows the under-review message.
                        If CInt(filx.Cells(1).Value) > 0 Then
                            EXPORTA_CONTABILIDAD()
                            Exit For
                        End If
                    Next

                End If
            End If
        Catch ex As Exception
            ' Any failure in the check reaches this message, including a thrown empty answer or a
            ' failed export step.
            MsgBox("El Documento aun encuentra en Revision del SII : " & ex.Message)
        End Try

        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Adds a reference to a saved header. Codes "07", CNCE-5, NCE-64, "08", CNDE-4 and NDE-65
    ''' allow only one reference. After the dialog a note is logged if WModif_ref is set, and
    ''' totals, fields, lines and references are reloaded.
    ''' </summary>
    Private Sub btnnuevoref_Click(sender As Object, e As EventArgs) Handles btnnuevoref.Click
        If Val(VELTEVIK_IdLibroCabeza) = 0 Then
            MsgBox("Debe Grabar Documento para Agregar Referencias")
            Exit Sub
        End If
        If ((ComboTipoDoc.SelectedValue.ToString.Trim = "07" Or ComboTipoDoc.SelectedValue.ToString.Trim = "CNCE-5" Or ComboTipoDoc.SelectedValue.ToString.Trim = "NCE-64") Or
            ComboTipoDoc.SelectedValue = "08" Or
            ComboTipoDoc.SelectedValue.ToString.Trim = "CNDE-4" Or
            ComboTipoDoc.SelectedValue.ToString.Trim = "NDE-65") And Dgvref.RowCount > 0 Then
            MsgBox("Solo se permite Una Referencia asociada a " & ComboTipoDoc.Text)
            Exit Sub
        End If
        ' Parameters reach the dialog through the VELTEVIK_ globals. A key of 0 with action "Nuevo"
        ' means a new reference.
        Dim MiForm As FormDTEVentaDocERefM = New FormDTEVentaDocERefM
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = VELTEVIK_IdLibroCabeza
        VELTEVIK_LlaveActual3 = 0
        MiForm.ShowDialog()
        If WModif_ref Then
            Graba_Notas("Doc.DTE", Val(VELTEVIK_IdLibroCabeza), "Modif.Ref.", "Modifica Referencia de " & ComboTipoDoc.Text & " Nº" & TxtNroDoc.Text & " Sucursal:" & TxtObra.Text)
            WModif_ref = False
        End If
        Suma()
        Llena_Campos()
        Llena_Detalle()
        Llena_Referencia()
    End Sub
    ''' <summary>
    ''' Edits the selected reference. KeyBuscar keeps it selected after Llena_Referencia reloads.
    ''' </summary>
    Private Sub btneditref_Click(sender As Object, e As EventArgs) Handles btneditref.Click
        Dim MiForm As FormDTEVentaDocERefM = New FormDTEVentaDocERefM
        If Not IsNothing(Dgvref.CurrentCell) Then
            If Dgvref.CurrentCell.Selected = True Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = Dgvref.Item("iddteref", Dgvref.CurrentCell.RowIndex).Value
                KeyBuscar = Dgvref.Item("iddteref", Dgvref.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = VELTEVIK_IdLibroCabeza
                VELTEVIK_LlaveActual3 = 0
                MiForm.ShowDialog()
                If WModif_ref Then
                    Graba_Notas("Doc.DTE", Val(VELTEVIK_IdLibroCabeza), "Modif.Rec.", "Modifica Referencia de " & ComboTipoDoc.Text & " Nº" & TxtNroDoc.Text & " Sucursal:" & TxtObra.Text)
                    WModif_ref = False
                End If
                Suma()
                Llena_Campos()
                Llena_Detalle()
                Llena_Referencia()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    ''' <summary>
    ''' Deleting a reference is refused in states 1, 2 and 4. Otherwise the selected reference is
    ''' deleted by id after confirmation, and only the reference grid is reloaded; totals are not
    ''' recomputed.
    ''' </summary>
    Private Sub btnelimref_Click(sender As Object, e As EventArgs) Handles btnelimref.Click
        If TxtEstadoDTE.Text = aEstadoDTE(1) Then
            MsgBox("Documento en Espera de Validacion por SII. No puede Eliminar Referencia.")
            Exit Sub
        End If
        If TxtEstadoDTE.Text = aEstadoDTE(2) Or TxtEstadoDTE.Text = aEstadoDTE(4) Then
            MsgBox("Documento Procesado por SII. No puede Eliminar Referencia.")
            Exit Sub
        End If
        If Not IsNothing(Dgvref.CurrentCell) Then
            If Dgvref.CurrentCell.Selected = True Then
                KeyBuscar = Dgvref.Item("iddteref", Dgvref.CurrentCell.RowIndex).Value
                Dim resp As Integer
                resp = MsgBox("¿ Esta seguro de Eliminar ?", vbYesNo)
                If resp = vbNo Then
                    Exit Sub
                End If
                Abre_Coneccion()
                Dim cmd2 As SqlCommand = New SqlCommand("TORVEREX_FEventadocref_eliminar", Conn)
                cmd2.CommandType = CommandType.StoredProcedure
                Dim par8 As SqlParameter = New SqlParameter("@IdDetalle", SqlDbType.BigInt)
                par8.Value = Dgvref.Item("iddteref", Dgvref.CurrentCell.RowIndex).Value
                cmd2.Parameters.Add(par8)
                Try
                    cmd2.ExecuteReader()
                    WModif_ref = True
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
                Cierra_Coneccion()
                If WModif_ref Then
                    Graba_Notas("Doc.DTE", Val(VELTEVIK_IdLibroCabeza), "Modif.Rec.", "Modifica Referencia de " & ComboTipoDoc.Text & " Nº" & TxtNroDoc.Text & " Sucursal:" & TxtObra.Text)
                    WModif_ref = False
                End If

                Llena_Referencia()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub
    ''' <summary>
    ''' The destination city and commune come from the localities picker opened with key 11.
    ''' </summary>
    Private Sub btnayudadirdestino_Click(sender As Object, e As EventArgs) Handles btnayudadirdestino.Click
        Dim MiForm As FormBLocalidades2 = New FormBLocalidades2
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_LlaveActual = 11
        VELTEVIK_AccionActual = "Seleccionar"
        MiForm.ShowDialog()
        txtciudaddestino.Text = VELTEVIK_varstr1
        txtcomunadestino.Text = VELTEVIK_varstr2

    End Sub
    Private Sub btn_notaventa_Click(sender As Object, e As EventArgs) Handles btn_notaventa.Click
        Dim MiForm As FormDETVentaDocEDesdeNV = New FormDETVentaDocEDesdeNV
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = TxtIdLibroCabeza.Text
        VELTEVIK_LlaveActual2 = VELTEVIK_IdLibroCabeza
        VELTEVIK_LlaveActual3 = 0
        VELTEVIK_LlaveActual4 = TxtCambio.Text
        VELTEVIK_LlaveActual5 = TxtMoneda.Text
        If (ComboTipoDoc.SelectedValue.ToString.Trim = "07" Or ComboTipoDoc.SelectedValue.ToString.Trim = "CNCE-5" Or ComboTipoDoc.SelectedValue.ToString.Trim = "NCE-64") Or
            ComboTipoDoc.SelectedValue = "08" Or
            ComboTipoDoc.SelectedValue.ToString.Trim = "CNDE-4" Or
            ComboTipoDoc.SelectedValue.ToString.Trim = "NDE-65" Then
            VELTEVIK_LlaveActual6 = "Todos"
        Else
            VELTEVIK_LlaveActual6 = "Pendientes"
        End If
        VELTEVIK_LlaveActual7 = TxtIdPer.Text
        MiForm.ShowDialog()
        Suma()
        Llena_Detalle()
        Llena_Campos()
    End Sub
    ''' <summary>
    ''' Attachments are kept under key "Doc.Dte" with the header id, so the document must be saved
    ''' first.
    ''' </summary>
    Private Sub ButtonAdjuntos_Click(sender As Object, e As EventArgs) Handles ButtonAdjuntos.Click
        If Val(VELTEVIK_IdLibroCabeza) = 0 Then
            MsgBox("Debe Grabar Documento")
            Exit Sub
        End If
        Dim MiForm As FormEAdjuntos = New FormEAdjuntos
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Doc.Dte"
        VELTEVIK_LlaveActual2 = Val(VELTEVIK_IdLibroCabeza)
        MiForm.ShowDialog()
    End Sub

    Private Sub btnayudamoneda_Click(sender As Object, e As EventArgs) Handles btnayudamoneda.Click
        Dim MiForm As FormBGlosas = New FormBGlosas
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 12
        VELTEVIK_AccionActual = "Seleccionar"
        MiForm.ShowDialog()
        ' Whatever the dialog leaves in VELTEVIK_varstr1 becomes the currency, and the rate is
        ' recomputed at once.
        TxtMoneda.Text = VELTEVIK_varstr1
        calcularcambio()
    End Sub

    ''' <summary>
    ''' Sets the exchange rate for the chosen currency on the document date. An empty currency
    ''' becomes "Peso" with rate 1. If no rate row exists for that date, or its value is null, the
    ''' rate is also 1.
    ''' </summary>
    Private Sub calcularcambio()
        ' The rate is read as ValorPesos for the chosen currency on the document date.
        If TxtMoneda.Text <> "" Then
            Abre_Coneccion()
            Dim cmd3 As SqlCommand, reader3 As SqlDataReader, query As String

            cmd3 = New SqlCommand
            ' The date goes in as the picker's displayed text, so the procedure receives it in the
            ' picker's format. Quotes inside the values are doubled.
            cmd3.CommandText = String.Format("TORVEREX_mconversionmoneda_seleccionar '" & Replace(VELTEVIK_Cliente, "'", "''") & "','" & Replace(VELTEVIK_Empresa, "'", "''") & "','" & Replace(TxtMoneda.Text, "'", "''") & "','" & Replace(DTPFechaDoc.Text, "'", "''") & "'")
            cmd3.Connection = Conn
            reader3 = cmd3.ExecuteReader
            If reader3.Read Then
                TxtCambio.Text = IIf(IsDBNull(reader3("ValorPesos")), 1, reader3("ValorPesos"))
            Else
                TxtCambio.Text = 1
            End If
            reader3.Close()
            Cierra_Coneccion()
        Else
            TxtMoneda.Text = "Peso"
            TxtCambio.Text = 1
        End If
        ' The rate is always shown with two decimals; 950.5 appears as 950.50 with the current
        ' culture's separators.
        TxtCambio.Text = CDbl(TxtCambio.Text).ToString("N2")
    End Sub


    ''' <summary>
    ''' Emails the PDF and XML of an accepted DTE to the contact, and a copy to the signed-in user
    ''' when that user has an address.
    ''' </summary>
    Private Sub btnenviardtemail_Click(sender As Object, e As EventArgs) Handles btnenviardtemail.Click
        Dim msg As String = ""
        Dim resp As Integer
        resp = MsgBox("¿ Esta Seguro de Enviar DTE Impreso al Cliente?", vbYesNo)
        If resp = vbNo Then
            Exit Sub
        End If
        If correocontacto.Text = "" Then
            MsgBox("No es posible Enviar Correo ya que contacto no tiene correo Asociado")
            Exit Sub
        End If
        ' States 0, 1 and 3 are refused, so only documents the SII has processed are sent.
        If TxtEstadoDTE.Text = aEstadoDTE(0) Or TxtEstadoDTE.Text = aEstadoDTE(1) Or TxtEstadoDTE.Text = aEstadoDTE(3) Then
            MsgBox("No es posible Enviar Documento Mientras No sea validado por el SII")
            Exit Sub
        End If

        Dim nombre_usuario As String = ""
        Dim correo_usuario As String = ""
        Dim fono_usuario As String = ""
        Dim tablausuarios As New DataTable
        tablausuarios = TRAERDATOS_GENERICO("exec TORVEREX_admin_usuarios_Editar '" & Replace(VELTEVIK_Cliente, "'", "''") & "','" & Replace(VELTEVIK_Usuario, "'", "''") & "'")

        ' If several user rows come back, the last one supplies the name, email and phone.
        For Each dtrow As DataRow In tablausuarios.Rows
            nombre_usuario = dtrow("Nombre").ToString
            correo_usuario = dtrow("Email").ToString
            fono_usuario = dtrow("Fono").ToString
        Next

        Dim datosEmp As DataTable = ClaseFacturador.TORVEREX_ObtenerParametrosEmpresa()
        Dim rut_emisor As String
        Dim razonsocial_emisor As String
        Dim giro_emisor As String
        Dim ciudad_emisor As String
        Dim email_emisor As String
        Dim fono_emisor As String
        ' Only the first emitter row is used; without one, the send stops.
        If datosEmp.Rows.Count > 0 Then
            rut_emisor = datosEmp.Rows(0)("rut").ToString.ToUpper
            razonsocial_emisor = datosEmp.Rows(0)("RazonSocial").ToString.ToUpper
            giro_emisor = datosEmp.Rows(0)("Giro").ToString.ToUpper
            ciudad_emisor = datosEmp.Rows(0)("comuna").ToString.ToUpper
            email_emisor = datosEmp.Rows(0)("Email").ToString.ToUpper
            fono_emisor = datosEmp.Rows(0)("Fonos").ToString.ToUpper
        Else
            MsgBox("No Existen Datos de Emisor")
            Exit Sub
        End If
        Dim rutsolicitante As String = ""
        Dim tipodte As String
        Dim folio As String
        Dim ccedible As String
        'para correo
        Dim msgasunto As String
        Dim mensaje As String
        Dim remitente As String
        Dim smtp As String
        Dim clavesaliente As String
        Dim correoarchivo As String = ""
        tipodte = ComboTipoDoc.SelectedValue.ToString
        folio = TxtNroDoc.Text
        ' IIf returns 1 or 0, and the assignment turns it into the text "1" or "0".
        ccedible = IIf(chk_cedible.Checked = True, 1, 0)

        Try
            Me.Cursor = Cursors.WaitCursor
            ' A non-empty path returned here becomes the first attachment.
            correoarchivo = ClaseFacturador.GeneraPDF(tipodte, folio, ccedible, "", 1, False, TxtDescripcion.Text.Trim)

        Catch ex As Exception
            MsgBox("No es posible Generar Documento: Revise sus datos:" & ex.Message)
            Exit Sub
        Finally
            Me.Cursor = Cursors.Default
        End Try

        Dim correoxml As String = ""
        Try
            ' A failed XML lookup is reported, but the email still goes out with the PDF alone.
            correoxml = ClaseFacturador.ObtenerXmlDTE(tipodte, folio)
        Catch ex As Exception
            correoxml = ""
            MsgBox("No es posible Obtener DTE XML")
        Finally
        End Try

        Dim files As New List(Of String)()

        If correoarchivo <> "" Then
            files.Add(correoarchivo)
        End If

        If correoxml <> "" Then
            files.Add(correoxml)
        End If
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Envia Correo
            remitente = Lee_Opciones("CorreoSaliente")
            ' The sender address, SMTP server and password are read from the options table.
            smtp = Lee_Opciones("SMTPSaliente")
            clavesaliente = Lee_Opciones("ClaveSaliente")
            msgasunto = "Adjunta " & ComboTipoDoc.Text & " " & TxtNroDoc.Text.Trim & " " & razonsocial_emisor
            mensaje = "Estimado(s): " & TxtNombre.Text.Trim & "<br>"
            mensaje &= "Atención: " & txtcontacto.Text.Trim & "<br><br>"
            mensaje &= "Adjunto encontrará " & ComboTipoDoc.Text & " Nro. " & TxtNroDoc.Text.Trim & " emitido por: <br>"
            mensaje &= razonsocial_emisor.Trim & "<br><br>"
            mensaje &= "El PDF adjunto, es solo informativo ya que los archivos legales fueron enviados mediante el sistema de facturación electrónica.<br>"
            mensaje &= "Atentamente.<br><br>"
            mensaje &= nombre_usuario & "<br>"
            mensaje &= "Telefono :" & fono_usuario & "<br><br>"
            mensaje &= "Este documento ha sido generado mediante <b><a href='www.erp-gestion.example'>E.R.P. Gestión, Constructoras e Inmobiliaria</a> </b><br>"

            ' The contact gets the message first. The user's copy uses the same body with a
            ' "COPIA" subject.
            Envia_CorreoAdjuntos(remitente, smtp, clavesaliente, correocontacto.Text, msgasunto, mensaje, files)
            If correo_usuario.Trim <> "" Then
                ' Envia Correo
                msgasunto = "COPIA - Adjunta " & ComboTipoDoc.Text & " " & TxtNroDoc.Text.Trim & " " & razonsocial_emisor
                Envia_CorreoAdjuntos(remitente, smtp, clavesaliente, correo_usuario, msgasunto, mensaje, files)
            End If

            MsgBox("Se envio Documento Electronico a Contacto")

        Catch ex As Exception
            ' If the first send throws, the copy is not attempted; the message is shown and the
            ' cursor restored.
            MsgBox(ex.Message.ToString)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub


    ''' <summary>
    ''' Transfers the DTE to the accounting books after a fixed series of checks: type, period,
    ''' document month, accounts, closed period and duplicates. Each failing check shows a message
    ''' and stops. It then calls Trasladar_Documento, writes the returned id into TxtIdLibroCabeza,
    ''' and centralizes when an id came back.
    ''' </summary>
    Private Sub EXPORTA_CONTABILIDAD()
        ' Type "31" is never exported.
        If ComboTipoDoc.SelectedValue = "31" Then
            Exit Sub
        End If
        Dim vid As Long, vIdNuevoLibroCabeza As Long
        Dim vtipodoc As String = ""
        Dim xTipoDoc As New TipoDoc
        Dim dt_docs As New DataTable

        ' The country is compared in upper case. Peru, Mexico and Guatemala look the type up by
        ' its display text and use ZTipoDoc; other countries look it up by code and use
        ' ZNombreDoc. The chosen name is what Chequea_NroDoc and Trasladar_Documento receive.
        If VELTEVIK_Pais.ToUpper.ToString = "PERU" Or VELTEVIK_Pais.ToUpper.ToString = "MEXICO" Or VELTEVIK_Pais.ToUpper.ToString = "GUATEMALA" Then
            VELTEVIK_FORMULARIO = "CONTA"
            dt_docs = ParamObtenerDocumentosDTEPE(VELTEVIK_IdLibroCabeza, "DTE")
            SetATipoDoc(dt_docs, ComboTipoDoc.Text, xTipoDoc)
            vtipodoc = xTipoDoc.ZTipoDoc
        Else
            VELTEVIK_FORMULARIO = "FACT"
            dt_docs = ParamObtenerDocumentosDTE()
            SetATipoDoc(dt_docs, ComboTipoDoc.SelectedValue.ToString, xTipoDoc)
            vtipodoc = xTipoDoc.ZNombreDoc
        End If

        ' An empty VELTEVIK_EstadoPeriodo stops the export with "Periodo No existe".
        If VELTEVIK_EstadoPeriodo = "" Then
            MsgBox("Periodo No existe. No se puede enviar a contabilidad")
            Exit Sub
        End If

        Dim Fechahoy As Date
        Dim FechaDoc As Date
        ' Both dates are reduced to the first of their month, so only year and month are compared.
        ' A document dated in a month after the current period is refused; one from the same or an
        ' earlier month passes.
        Fechahoy = DateTime.Parse("01" & "-" & Str(Month(VELTEVIK_Fecha)) & "-" & Str(Year(VELTEVIK_Fecha)))
        FechaDoc = DateTime.Parse("01" & "-" & Str(Month(DTPFechaDoc.Value)) & "-" & Str(Year(DTPFechaDoc.Value)))
        If Fechahoy < FechaDoc Then
            MsgBox("Fecha de Emision es mayor al período Actual.  No se puede enviar a contabilidad")
            Exit Sub
        End If

        Dim vmje As String
        ' Any text from Chequea_Cuentas, whether about line accounts or yearly parameters, is
        ' shown and stops the export.
        vmje = Chequea_Cuentas(VELTEVIK_IdLibroCabeza)
        If vmje <> "" Then
            MsgBox(vmje)
            Exit Sub
        End If

        ' A period in state aEstadoPeriodo(1) is closed and stops the export.
        If VELTEVIK_EstadoPeriodo = aEstadoPeriodo(1) Then
            MsgBox("Periodo Cerrado. No se puede enviar a contabilidad.")
            Exit Sub
        End If

        ' A book header that already holds the same RUT, type name and number in the document's
        ' year stops the export.
        vid = Chequea_NroDoc(TxtRut.Text, vtipodoc, TxtNroDoc.Text)
        If vid <> 0 Then
            MsgBox("Documento No se puede exportar a Contabilidad porque ya existe. Debe eliminar para exportar automaticamente.")
            Exit Sub
        End If

        If vmje <> "" Then
            vIdNuevoLibroCabeza = Trasladar_Documento(vtipodoc, VELTEVIK_IdLibroCabeza, "Pendiente")
        Else
            vIdNuevoLibroCabeza = Trasladar_Documento(vtipodoc, VELTEVIK_IdLibroCabeza, "Centralizado")
        End If
        ' TxtIdLibroCabeza takes the new id, or 0 when the transfer failed.
        TxtIdLibroCabeza.Text = vIdNuevoLibroCabeza

        ' Centralization runs only when a new id came back.
        If vIdNuevoLibroCabeza <> 0 And vmje = "" Then
            Centralizar_Documento(vIdNuevoLibroCabeza, vtipodoc, TxtNroDoc.Text)
        End If

        ' This message appears even when the transfer returned 0.
        MsgBox("Proceso Terminado.")

    End Sub

    ''' <summary>
    ''' Returns "" only when the detail accounts report nothing and the yearly parameters exist for
    ''' the year of VELTEVIK_Fecha.
    ''' </summary>
    Private Function Chequea_Cuentas(ByVal vidDTEcabeza As Long) As String
        Dim myCommand As SqlCommand
        Dim myreader As SqlDataReader = Nothing

        Dim vmensajedev As String = ""

        Abre_Coneccion(False)
        Try
        myCommand = New SqlCommand
        ' The header id is concatenated as a number. A null Respuesta becomes an empty message.
        myCommand.CommandText = String.Format("exec TORVEREX_FEVentadocdetalle_ChequeaCuentas " & vidDTEcabeza)
        myCommand.Connection = Conn

        myreader = myCommand.ExecuteReader()
        If myreader.Read Then
            vmensajedev = IIf(DBNull.Value.Equals(myreader("Respuesta")), "", myreader("Respuesta"))
        End If
        myreader.Close()

        myCommand = New SqlCommand
        ' The year of the system date is appended as a literal. Any row at all from this check
        ' adds the yearly-parameters message.
        myCommand.CommandText = "exec TORVEREX_contparametros_ChequeaCuentas @Cliente,@Empresa," & Year(VELTEVIK_Fecha)
        myCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        myCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        myCommand.Connection = Conn
        myreader = myCommand.ExecuteReader()
        If myreader.Read Then
            vmensajedev = vmensajedev & " Cuentas en Contabilidad->Parametros anuales sin definir."
        End If
        myreader.Close()

        Finally
            ' If an exception interrupted the reads, this closes the reader still open and then
            ' the connection; the exception still reaches the caller.
            If myreader IsNot Nothing AndAlso Not myreader.IsClosed Then myreader.Close()
            Cierra_Coneccion()
        End Try

        Return vmensajedev
    End Function

    ''' <summary>
    ''' Returns the book header id of a document with the same RUT, type and number in the year of
    ''' DTPFechaDoc. It returns 0 when there is none or the id is null.
    ''' </summary>
    Private Function Chequea_NroDoc(ByVal vrut As String, ByVal vtipodoc As String, ByVal vnrodoc As String) As Long
        Dim id As Long
        Dim myCommand As SqlCommand
        Dim myreader As SqlDataReader

        Abre_Coneccion(False)
        myCommand = New SqlCommand
        myCommand.CommandText = "exec TORVEREX_contlibrocabeza_chequeadocumento @Cliente,@Empresa,@Rut,@TipoDoc,@NroDoc," & Year(DTPFechaDoc.Value)
        myCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        myCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        myCommand.Parameters.AddWithValue("@Rut", vrut)
        myCommand.Parameters.AddWithValue("@TipoDoc", vtipodoc)
        myCommand.Parameters.AddWithValue("@NroDoc", vnrodoc)
        myCommand.Connection = Conn
        myreader = myCommand.ExecuteReader()
        If myreader.Read Then
            id = IIf(DBNull.Value.Equals(myreader("IdLibroCabeza")), 0, myreader("IdLibroCabeza"))
        Else
            id = 0
        End If
        myreader.Close()
        Cierra_Coneccion()

        Return id
    End Function

    ''' <summary>
    ''' Finds the book header of the document this DTE refers to. It reads the first reference's
    ''' type and folio; if the folio is numeric, it looks up FE_DocCabeza by that type and folio for
    ''' this client and company. It returns 0 for no reference, a non-numeric folio, no match, or an
    ''' error, which is only shown.
    ''' </summary>
    Private Function Busca_Ref_Cont(ByVal vIdDTECabeza As Long) As Long
        Dim myreader As SqlDataReader
        Dim myCommand As SqlCommand
        Dim tpodoc As String
        Dim folio As String
        Dim vid As Long

        Abre_Coneccion(False)
        Try
            myCommand = New SqlCommand
            myCommand.CommandText = String.Format("Select TpoDocRef,FolioRef from FE_DocReferencia where IdDTECabeza=" & vIdDTECabeza)
            myCommand.Connection = Conn
            myreader = myCommand.ExecuteReader()
            If myreader.Read Then
                ' A null type or folio becomes "0", which then counts as present and numeric.
                tpodoc = IIf(DBNull.Value.Equals(myreader("TpoDocRef")), 0, myreader("TpoDocRef"))
                folio = IIf(DBNull.Value.Equals(myreader("FolioRef")), 0, myreader("FolioRef"))
            Else
                tpodoc = ""
                folio = ""
            End If
            myreader.Close()

            If tpodoc <> "" And folio <> "" And IsNumeric(folio) Then

                ' The same command object is reused. The first query had no parameters, so only
                ' these four are attached.
                myCommand.CommandText = "Select IdLibroCabeza from FE_DocCabeza where Cliente=@Cliente and Empresa=@Empresa and TipoDTE=@TipoDTE and Folio=@Folio"
                myCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
                myCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
                myCommand.Parameters.AddWithValue("@TipoDTE", tpodoc)
                myCommand.Parameters.AddWithValue("@Folio", folio)
                myCommand.Connection = Conn
                myreader = myCommand.ExecuteReader()
                If myreader.Read Then
                    vid = IIf(DBNull.Value.Equals(myreader("IdLibroCabeza")), 0, myreader("IdLibroCabeza"))
                Else
                    vid = 0
                End If
                myreader.Close()
            Else
                vid = 0
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' The connection is closed after the Try whether or not the lookup failed.
        Cierra_Coneccion()
        Return vid
    End Function

    ''' <summary>
    ''' Loads the document's lines into DGVRecursos and goes back to KeyBuscar when it is set.
    ''' </summary>
    Private Sub Llena_Detalle()
        Abre_Coneccion(False)
        Dim SDA As New SqlDataAdapter("exec TORVEREX_FEVentadocdetalle_buscar @Cliente, @Empresa, @IdCabeza", Conn)
        SDA.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        SDA.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        SDA.SelectCommand.Parameters.AddWithValue("@IdCabeza", Val(VELTEVIK_IdLibroCabeza & ""))
        Dim BS As New BindingSource
        Dim tabla As New DataTable
        Try
            SDA.Fill(tabla)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        BS.DataSource = tabla
        DGVRecursos.DataSource = BS.DataSource
        ' The grid is bound to the table first, and rebound to the BindingSource only when a row
        ' must be reselected, so the current row follows BS.Position. KeyBuscar keeps its value,
        ' so later reloads reselect the same line.
        If KeyBuscar <> 0 And tabla.Columns.Contains("IdDTEDetalle") Then
            Dim fila As Integer = BS.Find("IdDTEDetalle", KeyBuscar)
            BS.Position = fila
            DGVRecursos.DataSource = BS
            If fila >= 0 Then DGVRecursos.FirstDisplayedScrollingRowIndex = fila
        End If
    End Sub

    ''' <summary>
    ''' Loads the document's references into Dgvref and goes back to KeyBuscar when it is set.
    ''' </summary>
    Private Sub Llena_Referencia()
        Abre_Coneccion(False)
        Dim SDA As New SqlDataAdapter("exec TORVEREX_FEventadocref_buscar @IdDTECabeza", Conn)
        SDA.SelectCommand.Parameters.AddWithValue("@IdDTECabeza", Val(VELTEVIK_IdLibroCabeza & ""))
        Dim BS As New BindingSource
        Dim tabla As New DataTable
        Try
            SDA.Fill(tabla)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        BS.DataSource = tabla
        Dgvref.DataSource = BS.DataSource
        ' The references grid uses the same reselect rule, keyed by iddteref.
        If KeyBuscar <> 0 And tabla.Columns.Contains("iddteref") Then
            Dim fila As Integer = BS.Find("iddteref", KeyBuscar)
            BS.Position = fila
            Dgvref.DataSource = BS
            If fila >= 0 Then Dgvref.FirstDisplayedScrollingRowIndex = fila
        End If
    End Sub

    ''' <summary>
    ''' A document already in the books shows it and may be looked at there; one that is not says
    ''' so. Runs last in Activa_Campos(3), so it decides the accounting button.
    ''' </summary>
    Private Sub VerificaCentralizacion()
        If Val(TxtIdLibroCabeza.Text) = 0 Then
            LblCont.Text = "Documento sin Contabilización"
            ButtonVerContab.Enabled = False
        Else
            LblCont.Text = ""
            ButtonVerContab.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Starts a new document in the current branch, which is required. It clears all ids so Grabar
    ''' creates a new header, resets the fields, loads the empty lines, references and payments for
    ''' id 0, and enters mode 1.
    ''' </summary>
    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        If VELTEVIK_Obra = "" Then
            MsgBox("Debe seleccionar Sucursal.")
            Exit Sub
        End If
        MOD_AccionActual = "Nuevo"
        VELTEVIK_IdLibroCabeza = 0
        TxtIdDTECabeza.Text = ""
        TxtIdCabeza.Text = 0
        TxtIdLibroCabeza.Text = 0
        TxtClaseDoc.Text = ""
        Inicia_campos()
        Llena_Detalle()
        Llena_Referencia()
        Llena_Pagos()
        Activa_Campos(1)
    End Sub

    ''' <summary>
    ''' Editing is allowed only in DTE state 0; once the document is stamped it is locked.
    ''' </summary>
    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        If TxtEstadoDTE.Text <> aEstadoDTE(0) Then
            MsgBox("Documento ya emitido. No se puede modificar.")
            Exit Sub
        End If
        MOD_AccionActual = "Editar"
        Activa_Campos(2)
    End Sub

    ''' <summary>
    ''' Checks the header, saves it and reloads the document; a new document logs its creation.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        ' The header is checked in order: type, client, currency, non-zero rate, and a due date
        ' not before the emission date.
        If ComboTipoDoc.Text = "" Or IsNothing(ComboTipoDoc.SelectedValue) Then
            MsgBox("Debe especificar Tipo de documento.")
            Exit Sub
        End If
        If Val(TxtIdPer.Text) = 0 Then
            MsgBox("Debe agregar Cliente.")
            Exit Sub
        End If
        If TxtMoneda.Text = "" Then
            MsgBox("Debe agregar Moneda valida.")
            Exit Sub
        End If
        If Val(TxtCambio.Text) = 0 Then
            MsgBox("Debe agregar Cambio de moneda distinto de 0.")
            Exit Sub
        End If
        If DTPFechaVence.Value.Date < DTPFechaDoc.Value.Date Then
            MsgBox("Fecha de Vencimiento no puede ser menor a Fecha de Emision")
            Exit Sub
        End If
        Grabar(ComboTipoDoc.Text)
        ' A failed save leaves the id at 0 for a new document, so the notes and the reload are
        ' skipped.
        If Val(VELTEVIK_IdLibroCabeza & "") = 0 Then Exit Sub
        If MOD_AccionActual = "Nuevo" Then
            ' A new document records its initial state and a "Crea" note, then switches to
            ' "Editar" so the next save logs "Modifica".
            Graba_Estados("Doc.DTE", Val(VELTEVIK_IdLibroCabeza), "Estado", TxtEstadoDTE.Text)
            Graba_Notas("Doc.DTE", Val(VELTEVIK_IdLibroCabeza), "Crea", "Crea " & ComboTipoDoc.Text & " Nº" & TxtNroDoc.Text & " Sucursal:" & TxtObra.Text)
            MOD_AccionActual = "Editar"
        Else
            Graba_Notas("Doc.DTE", Val(VELTEVIK_IdLibroCabeza), "Modifica", "Modifica " & ComboTipoDoc.Text & " Nº" & TxtNroDoc.Text & " Sucursal:" & TxtObra.Text)
        End If
        ' Totals and fields are refreshed, and mode 2 keeps editing available.
        Suma()
        Llena_Campos()
        Activa_Campos(2)
    End Sub

    ' A line taken from the resources: the line editor opened on a resource of the matrix.
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The marker is set for the dialog Nueva_Linea opens and cleared afterwards so later
        ' dialogs don't see it.
        VELTEVIK_LlaveActual4 = "DesdeRecurso"
        Nueva_Linea()
        VELTEVIK_LlaveActual4 = ""
    End Sub

    ' As Button2, over all the resources.
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Same marker handling, with "RecursoTodos".
        VELTEVIK_LlaveActual4 = "RecursoTodos"
        Nueva_Linea()
        VELTEVIK_LlaveActual4 = ""
    End Sub

    ' The client's main address fills the receiver's address.
    Private Sub btnayudadireccion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnayudadireccion.Click
        ' A client is required before its main address can be read.
        If Val(TxtIdPer.Text) = 0 Then
            MsgBox("Debe agregar Cliente.")
            Exit Sub
        End If
        Buscar_direccionprincipal()
    End Sub

    ' A reference's link column opens it for editing, as the edit button does.
    Private Sub Dgvref_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Dgvref.CellContentClick
        ' Header clicks have RowIndex −1 and are ignored. PerformClick fires only when btneditref
        ' is enabled and visible.
        If e.RowIndex >= 0 Then btneditref.PerformClick()
    End Sub

    ' The class of the document follows the origin button chosen (guide, sales note, manual text...).
    Private Function DefineOrigenDTE() As String
        ' The first checked radio button in this order wins. RdbVInmob returns its own caption,
        ' and with none checked the class already in TxtClaseDoc is kept.
        If RdbGuia.Checked Then Return aClaseDocVta(0)
        If RdbNotaV.Checked Then Return aClaseDocVta(1)
        If RdbNuevo.Checked Then Return aClaseDocVta(2)
        If RdbRecurso.Checked Then Return aClaseDocVta(3)
        If RdbTObra.Checked Then Return aClaseDocVta(4)
        If RdbInventario.Checked Then Return aClaseDocVta(5)
        If RdbVInmob.Checked Then Return RdbVInmob.Text
        Return TxtClaseDoc.Text
    End Function

    ''' <summary>
    ''' Saves the header of the document through TORVEREX_FE_DocCabeza_Grabar and keeps the id it
    ''' returns.
    ''' </summary>
    Private Sub Grabar(ByVal vTipoDoc As String)
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlClient.SqlCommand("TORVEREX_FE_DocCabeza_Grabar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            With cmd.Parameters
                ' Val of an empty id gives 0.
                .Add("@idDTECabeza", SqlDbType.BigInt).Value = Val(VELTEVIK_IdLibroCabeza & "")
                .Add("@idCabeza", SqlDbType.BigInt).Value = Val(TxtIdCabeza.Text)
                .Add("@TipoDTE", SqlDbType.Int).Value = Val(ComboTipoDoc.SelectedValue & "")
                ' Dates travel as the DateTime.ToString() text of the current culture.
                .Add("@FchEmis", SqlDbType.VarChar, 10).Value = DTPFechaDoc.Value.ToString
                .Add("@IndNoRebaja", SqlDbType.Int).Value = 0
                ' A combo with nothing selected sends DBNull instead of a value.
                .Add("@TipoDespacho", SqlDbType.Int).Value = IIf(IsNothing(ComboTipoDespacho.SelectedValue), DBNull.Value, ComboTipoDespacho.SelectedValue)
                .Add("@IndTraslado", SqlDbType.Int).Value = IIf(IsNothing(ComboTipoTraslado.SelectedValue), DBNull.Value, ComboTipoTraslado.SelectedValue)
                .Add("@IndServicio", SqlDbType.Int).Value = IIf(IsNothing(comboindserv.SelectedValue), DBNull.Value, comboindserv.SelectedValue)
                .Add("@MntBruto", SqlDbType.Int).Value = DBNull.Value
                .Add("@Fmapago", SqlDbType.Int).Value = Val(ComboFmapago.SelectedValue & "")
                .Add("@MedioPago", SqlDbType.VarChar, 2).Value = DBNull.Value
                .Add("@TermPagoGlosa", SqlDbType.VarChar, 100).Value = TxtFormaPago.Text
                .Add("@FchVenc", SqlDbType.VarChar, 10).Value = DTPFechaVence.Value.ToString
                .Add("@sucursal", SqlDbType.VarChar, 20).Value = TxtNombreSucursal.Text
                .Add("@CdgSIISucur", SqlDbType.BigInt, 6).Value = Val(TxtSucursal.Text)
                .Add("@DirOrigen", SqlDbType.VarChar, 60).Value = DBNull.Value
                .Add("@CmnaOrigen", SqlDbType.VarChar, 20).Value = DBNull.Value
                .Add("@CiudadOrigen", SqlDbType.VarChar, 20).Value = DBNull.Value
                .Add("@CdgVendedor", SqlDbType.VarChar, 60).Value = VELTEVIK_UsuarioNombre
                .Add("@RUTRecep", SqlDbType.VarChar, 10).Value = TxtRut.Text
                .Add("@CdgIntRecep", SqlDbType.BigInt).Value = Val(TxtIdPer.Text)
                .Add("@RznSocRecep", SqlDbType.VarChar, 100).Value = TxtNombre.Text
                .Add("@GiroRecep", SqlDbType.VarChar, 40).Value = txtgiro.Text
                .Add("@Contacto", SqlDbType.VarChar, 40).Value = txtcontacto.Text
                .Add("@CorreoRecep", SqlDbType.VarChar, 80).Value = correocontacto.Text
                .Add("@DirRecep", SqlDbType.VarChar, 70).Value = txtdireccion.Text
                .Add("@CmnaRecep", SqlDbType.VarChar, 20).Value = txtcomuna.Text
                .Add("@CiudadRecep", SqlDbType.VarChar, 20).Value = txtciudad.Text
                .Add("@RUTSolicita", SqlDbType.VarChar, 10).Value = txtrutsolicita.Text
                .Add("@Patente", SqlDbType.VarChar, 8).Value = txtPatenteTranp.Text
                .Add("@RUTTrans", SqlDbType.VarChar, 10).Value = txtRutTransp.Text
                .Add("@RUTChofer", SqlDbType.VarChar, 10).Value = DBNull.Value
                .Add("@NombreChofer", SqlDbType.VarChar, 30).Value = txtNomTrans.Text
                .Add("@DirDest", SqlDbType.VarChar, 70).Value = txtdirecciondestino.Text
                .Add("@CmnaDest", SqlDbType.VarChar, 20).Value = txtcomunadestino.Text
                .Add("@CiudadDest", SqlDbType.VarChar, 20).Value = txtciudaddestino.Text
                ' Amounts are sent as whole numbers: "," and "." are both stripped before Val, so
                ' "1.234.567" and "1,234,567" both become 1234567, and a decimal separator is
                ' stripped as well.
                .Add("@MntNeto", SqlDbType.BigInt).Value = Val(TxtNeto.Text.Replace(",", "").Replace(".", ""))
                .Add("@MntExe", SqlDbType.BigInt).Value = Val(TxtExento.Text.Replace(",", "").Replace(".", ""))
                ' The rate is the "IVA" option read as a Double; CDbl fails if the option is not
                ' numeric.
                .Add("@TasaIVA", SqlDbType.Decimal).Value = CDbl(Lee_Opciones("IVA"))
                .Add("@IVA", SqlDbType.BigInt).Value = Val(TxtIva.Text.Replace(",", "").Replace(".", ""))
                .Add("@IVAProp", SqlDbType.BigInt).Value = DBNull.Value
                .Add("@IVATerc", SqlDbType.BigInt).Value = DBNull.Value
                .Add("@IVANoRet", SqlDbType.BigInt).Value = DBNull.Value
                .Add("@CredEC", SqlDbType.BigInt).Value = Val(txtcredconst.Text.Replace(",", "").Replace(".", ""))
                .Add("@MntTotal", SqlDbType.BigInt).Value = Val(TxtTotal.Text.Replace(",", "").Replace(".", ""))
                .Add("@TpoMoneda2", SqlDbType.VarChar, 15).Value = TxtMoneda.Text
                .Add("@TpoCambio", SqlDbType.Money).Value = CDbl(TxtCambio.Text)
                .Add("@EstadoDoc", SqlDbType.VarChar, 20).Value = aEstadoDoc(1)
                .Add("@EstadoAprobado", SqlDbType.VarChar, 20).Value = TxtEstadoAprobado.Text
                .Add("@cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
                .Add("@empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
                .Add("@obra", SqlDbType.VarChar, 10).Value = TxtObra.Text
                .Add("@suma", SqlDbType.Money).Value = Val(TxtSuma.Text.Replace(",", "").Replace(".", ""))
                .Add("@especifico", SqlDbType.Money).Value = Val(TxtEspecifico.Text.Replace(",", "").Replace(".", ""))
                .Add("@ivaret", SqlDbType.Money).Value = Val(TxtIvaRet.Text.Replace(",", "").Replace(".", ""))
                .Add("@Descripcion", SqlDbType.VarChar, 100).Value = TxtDescripcion.Text
                ' The class is worked out from the radio buttons at save time and copied into
                ' TxtClaseDoc after the call.
                .Add("@ClaseDoc", SqlDbType.VarChar, 20).Value = DefineOrigenDTE()
                .Add("@TipoDocTorverex", SqlDbType.VarChar, 20).Value = vTipoDoc
                .Add("@EstadoSII", SqlDbType.VarChar, 20).Value = TxtEstadoDTE.Text
            End With
            Dim Act As New SqlClient.SqlParameter("@IdDTECabezaAct", SqlDbType.BigInt)
            Act.Direction = ParameterDirection.Output
            cmd.Parameters.Add(Act)
            ' ExecuteNonQuery fills @IdDTECabezaAct. A null or 0 output keeps the current id.
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
            If Not IsDBNull(Act.Value) AndAlso Val(Act.Value & "") <> 0 Then
                VELTEVIK_IdLibroCabeza = Act.Value
                TxtIdDTECabeza.Text = Act.Value
            End If
            TxtClaseDoc.Text = DefineOrigenDTE()
        Catch ex As Exception
            ' On error the connection is closed and the exception shown; VELTEVIK_IdLibroCabeza is
            ' unchanged.
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    ' Choosing an origin records it as the document's class and shows the button that brings
    ' its lines: the sales notes for Nota de Venta.
    Private Sub RdbOrigen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdbGuia.CheckedChanged, RdbInventario.CheckedChanged, RdbNotaV.CheckedChanged, RdbNuevo.CheckedChanged, RdbRecurso.CheckedChanged, RdbVInmob.CheckedChanged
        ' CheckedChanged also fires for the button losing its check; only the newly checked one
        ' acts.
        If Not CType(sender, RadioButton).Checked Then Exit Sub
        TxtClaseDoc.Text = DefineOrigenDTE()
        ' Both sales-note buttons are enabled only for that origin.
        btn_notaventa.Enabled = RdbNotaV.Checked
        btnNV.Enabled = RdbNotaV.Checked
    End Sub

    ' Clicking Nota de Venta again opens the sales notes to take lines from.
    Private Sub RdbNotaV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdbNotaV.Click, btnNV.Click
        ' Without a saved header the click does nothing. Otherwise it forwards to btn_notaventa,
        ' whose PerformClick acts only when that button is enabled and visible.
        If Val(VELTEVIK_IdLibroCabeza & "") = 0 Then Exit Sub
        btn_notaventa.PerformClick()
    End Sub

    ' VAT or retained VAT typed by hand gives the total with the other amounts.
    Private Sub TxtIva_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtIva.LostFocus, TxtIvaRet.LostFocus
        ' The total is shown in whole units. Net 10000 + exempt 0 + VAT 1900 + specific 0 −
        ' retained 0 − credit 0 gives 11900, shown with a group separator. Any empty box makes
        ' CDbl fail.
        TxtTotal.Text = (CDbl(TxtNeto.Text) + CDbl(TxtExento.Text) + CDbl(TxtIva.Text) + CDbl(TxtEspecifico.Text) - CDbl(TxtIvaRet.Text) - CDbl(txtcredconst.Text)).ToString("N0")
    End Sub

    ' The construction credit lowers the total in the same way.
    Private Sub txtcredconst_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtcredconst.TextChanged
        ' Only typing while the box has focus recomputes; programmatic changes such as the
        ' reformatting in Calcula_Totales are ignored.
        If Not txtcredconst.Focused Then Exit Sub
        TxtIva_LostFocus(sender, e)
    End Sub

    ' A new emission date moves the currency rate with it.
    Private Sub DTPFechaDoc_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DTPFechaDoc.ValueChanged
        ' Only a date changed by the user triggers a new rate lookup; resets made in code don't.
        If DTPFechaDoc.Focused Then calcularcambio()
    End Sub

    ' A payment form with days moves the due date accordingly.
    Private Sub ComboFmapago_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboFmapago.SelectedIndexChanged
        If Not ComboFmapago.Focused Then Exit Sub
        ' Payment code 1 sets the due date to the emission date; other codes leave the due date
        ' alone.
        If Val(ComboFmapago.SelectedValue & "") = 1 Then
            DTPFechaVence.Value = DTPFechaDoc.Value
        End If
    End Sub

    ' The carrier is looked up by its RUT.
    Private Sub txtRutTransp_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRutTransp.LostFocus
        If txtRutTransp.Text = "" Then Exit Sub
        If VELTEVIK_Pais = "Chile" Then
            ' In Chile the RUT is left-padded with zeros to 10 characters, using at most 8 zeros.
            ' A 9-character entry gets one zero, an 8-character entry two.
            txtRutTransp.Text = Mid("00000000", 1, Math.Max(0, 10 - Len(txtRutTransp.Text))) & txtRutTransp.Text
        End If
        Abre_Coneccion(False)
        Dim Comando As New SqlClient.SqlCommand("exec TORVEREX_mpersonas_editar @Cliente, @Empresa, '', @Rut", Conn)
        Comando.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        Comando.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        Comando.Parameters.AddWithValue("@Rut", txtRutTransp.Text)
        Dim Lector As SqlClient.SqlDataReader = Comando.ExecuteReader
        ' A known RUT fills the carrier's name; an unknown one is reported and clears it.
        If Lector.Read Then
            txtNomTrans.Text = IIf(DBNull.Value.Equals(Lector.Item("Nombre")), "", Lector.Item("Nombre"))
        Else
            MsgBox("Transportista No existe.")
            txtNomTrans.Text = ""
        End If
        Lector.Close()
        Cierra_Coneccion()
    End Sub

    ' The carrier's vehicle plate is taken from the plate list.
    Private Sub btn_AyudaPatente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_AyudaPatente.Click
        Dim f As New FormBGlosas
        VELTEVIK_varstr1 = ""
        ' Glossary 74 holds the plates. A cancelled dialog leaves varstr1 empty and keeps the
        ' current plate.
        VELTEVIK_LlaveActual = 74
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        If VELTEVIK_varstr1 <> "" Then txtPatenteTranp.Text = VELTEVIK_varstr1
    End Sub

    ' The person who receives the goods is picked among the client's contacts.
    Private Sub btnRecibeAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRecibeAyuda.Click
        Dim f As New FormBContactos
        ' The picker lists the contacts of TxtIdPer. An empty selection keeps the receiver already
        ' typed.
        VELTEVIK_varnum1 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = TxtIdPer.Text
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        If VELTEVIK_varstr1 <> "" Then txtRecibe.Text = VELTEVIK_varstr1
    End Sub

    ' Sends the document to the SII, as the send button of the stamping flow does.
    Private Sub btnEnvio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnvio.Click
        ' Runs btn_dtevalidaver's click only when that button is enabled and visible.
        btn_dtevalidaver.PerformClick()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim f As New FormAAyuda
        ' The help screen receives this form's name as its key and opens without blocking the
        ' form.
        VELTEVIK_LlaveActual = "FormDTEVentaDocE"
        f.Show()
    End Sub

End Class
