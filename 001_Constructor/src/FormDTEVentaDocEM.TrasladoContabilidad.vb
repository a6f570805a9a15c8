' Moves the electronic sales document shown on this form into the accounting ledger.
' EXPORTA_CONTABILIDAD resolves the ledger document type by country, then runs a fixed chain of
' checks and stops with a message at the first one that fails: the period exists, the issue month
' is not after the current period, the accounts are configured, the period is not closed, and no
' ledger entry exists yet. When all checks pass, Trasladar_Documento writes the ledger header and
' detail from the form's totals, links the sales document to the new header and may centralize it.
' Centralizar_Documento then centralizes the entry, optionally updates withholding vouchers and
' notifies approvers. On their normal path the helpers open the shared Conn through Abre_Coneccion
' and close it with Cierra_Coneccion, so they run one after another; Option Compare Text makes
' every string comparison here case-insensitive.
Option Compare Text

Imports Constructor.ModuloConstructor
Imports System.Data
Imports System.Data.SqlClient
Imports Newtonsoft

Partial Public Class FormDTEVentaDocEM
    Inherits System.Windows.Forms.Form

#Region "Exportar a Contabilidad"

    ''' <summary>
    ''' Entry point for the export. It returns quietly for document type "31". Otherwise each failed
    ''' check shows a message and exits before anything is written. On success TxtIdLibroCabeza
    ''' receives the new ledger header id, or 0 when Trasladar_Documento aborted.
    ''' </summary>
    Private Sub EXPORTA_CONTABILIDAD()
        If ComboTipoDoc.SelectedValue = "31" Then
            Exit Sub
        End If
        Dim vid As Long, vIdNuevoLibroCabeza As Long
        Dim vtipodoc As String = ""
        Dim xTipoDoc As New TipoDoc
        Dim dt_docs As New DataTable

        ' Peru, Mexico and Guatemala look up the document by the combo's visible text and use its
        ' ZTipoDoc code. Every other country looks it up by the combo's SelectedValue and uses its
        ' ZNombreDoc. The chosen string becomes the ledger tipodoc for the duplicate check, the
        ' header and centralization.
        If VELTEVIK_Pais.ToUpper.ToString = "PERU" Or VELTEVIK_Pais.ToUpper.ToString = "MEXICO" Or VELTEVIK_Pais.ToUpper.ToString = "GUATEMALA" Then
            ' VELTEVIK_FORMULARIO is set before the document list is loaded, so the shared state
            ' already names the calling context when ParamObtenerDocumentos* runs.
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

        ' An empty period state means no period record was loaded. This check comes first because
        ' the later checks read the period.
        If VELTEVIK_EstadoPeriodo = "" Then
            MsgBox("Periodo No existe. No se puede enviar a contabilidad")
            Exit Sub
        End If

        Dim Fechahoy As Date
        Dim FechaDoc As Date
        ' Both dates are reduced to the first day of their month, so only the month and year are
        ' compared. Example: with a current period of March, a document dated 31 March passes, but
        ' one dated 1 April is rejected.
        Fechahoy = DateTime.Parse("01" & "-" & Str(Month(VELTEVIK_Fecha)) & "-" & Str(Year(VELTEVIK_Fecha)))
        FechaDoc = DateTime.Parse("01" & "-" & Str(Month(DTPFechaDoc.Value)) & "-" & Str(Year(DTPFechaDoc.Value)))
        If Fechahoy < FechaDoc Then
            MsgBox("Fecha de Emision es mayor al período Actual.  No se puede enviar a contabilidad")
            Exit Sub
        End If

        Dim vmje As String
        ' Chequea_Cuentas has no Catch, so a database error raised inside it reaches this method
        ' unhandled. Any non-empty text blocks the export.
        vmje = Chequea_Cuentas(VELTEVIK_IdLibroCabeza)
        If vmje <> "" Then
            MsgBox(vmje)
            Exit Sub
        End If

        ' A closed period is checked against the second entry of aEstadoPeriodo, which comes after
        ' the existence and account checks.
        If VELTEVIK_EstadoPeriodo = aEstadoPeriodo(1) Then
            MsgBox("Periodo Cerrado. No se puede enviar a contabilidad.")
            Exit Sub
        End If

        ' The lookup matches on RUT, ledger type, number and the year of the document date. Any
        ' non-zero id means the document is already in the ledger, and it has to be deleted there
        ' before it can be exported again.
        vid = Chequea_NroDoc(TxtRut.Text, vtipodoc, TxtNroDoc.Text)
        If vid <> 0 Then
            MsgBox("Documento No se puede exportar a Contabilidad porque ya existe. Debe eliminar para exportar automaticamente.")
            Exit Sub
        End If

        ' vmje decides the state passed as @EstadoCont: "Pendiente" when account messages exist,
        ' "Centralizado" otherwise.
        If vmje <> "" Then
            vIdNuevoLibroCabeza = Trasladar_Documento(vtipodoc, VELTEVIK_IdLibroCabeza, "Pendiente")
        Else
            vIdNuevoLibroCabeza = Trasladar_Documento(vtipodoc, VELTEVIK_IdLibroCabeza, "Centralizado")
        End If
        TxtIdLibroCabeza.Text = vIdNuevoLibroCabeza

        ' A header id of 0 means Trasladar_Documento aborted, for example on an unbalanced total,
        ' so centralization runs only when a header was written.
        If vIdNuevoLibroCabeza <> 0 And vmje = "" Then
            Centralizar_Documento(vIdNuevoLibroCabeza, vtipodoc, TxtNroDoc.Text)
        End If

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

        ' The Finally block closes the reader and the connection whether the two procedures
        ' succeed or throw.
        Abre_Coneccion(False)
        Try
        myCommand = New SqlCommand
        myCommand.CommandText = String.Format("exec TORVEREX_FEVentadocdetalle_ChequeaCuentas " & vidDTEcabeza)
        myCommand.Connection = Conn

        myreader = myCommand.ExecuteReader()
        If myreader.Read Then
            ' Only the first row's Respuesta column is read, and a DBNull becomes an empty string.
            ' This text starts the message that is returned.
            vmensajedev = IIf(DBNull.Value.Equals(myreader("Respuesta")), "", myreader("Respuesta"))
        End If
        myreader.Close()

        myCommand = New SqlCommand
        ' The year of VELTEVIK_Fecha, not the document date, picks the yearly parameters. Any row
        ' returned at all means the parameters are missing, and a fixed sentence is appended to
        ' the message.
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
            If myreader IsNot Nothing AndAlso Not myreader.IsClosed Then myreader.Close()
            Cierra_Coneccion()
        End Try

        Return vmensajedev
    End Function

    ''' <summary>
    ''' Returns the IdLibroCabeza of a matching ledger header, or 0 when no row comes back or the
    ''' column is DBNull. The year comes from DTPFechaDoc, so the same number in another year does
    ''' not count as a duplicate.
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

    Private Function Busca_Ref_Cont(ByVal vIdDTECabeza As Long) As Long
        Dim myreader As SqlDataReader
        Dim myCommand As SqlCommand
        Dim tpodoc As String
        Dim folio As String
        Dim vid As Long

        Abre_Coneccion(False)
        Try
            myCommand = New SqlCommand
            ' This first query has no parameters. That matters because the same command object is
            ' reused below and its parameters are added only once.
            myCommand.CommandText = String.Format("Select TpoDocRef,FolioRef from FE_DocReferencia where IdDTECabeza=" & vIdDTECabeza)
            myCommand.Connection = Conn
            myreader = myCommand.ExecuteReader()
            If myreader.Read Then
                tpodoc = IIf(DBNull.Value.Equals(myreader("TpoDocRef")), 0, myreader("TpoDocRef"))
                folio = IIf(DBNull.Value.Equals(myreader("FolioRef")), 0, myreader("FolioRef"))
            Else
                tpodoc = ""
                folio = ""
            End If
            myreader.Close()

            ' Both fields must be non-empty and the folio must be numeric before the second lookup
            ' runs. Otherwise the id stays 0.
            If tpodoc <> "" And folio <> "" And IsNumeric(folio) Then

                ' The referenced document is searched only within the current client and company,
                ' by its DTE type and folio.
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
            ' An exception is only shown, so the caller still receives the vid value as it stands,
            ' which starts at 0.
            MsgBox(ex.Message)
        End Try

        Cierra_Coneccion()
        Return vid
    End Function

#End Region
    ''' <summary>
    ''' Builds one ledger header from the form's totals using the Grabar procedure. It then copies
    ''' the sales detail through the TrasladoE procedure, centralizes when CONTROL_CUADRATURA_LIBRO
    ''' returns True, and writes the new header id back to FE_DocCabeza. It returns that id, or 0
    ''' when the totals do not balance, when centralization configuration is missing, or when a
    ''' database error is caught.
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
        ' Busca_Ref_Cont opens and closes Conn by itself, so it runs before this method opens the
        ' connection for the writes.
        wcredido = Busca_Ref_Cont(vIdDTECabeza)

        fsii = DTPFechaDoc.Value
        fvence = DTPFechaVence.Value
        femision = DTPFechaDoc.Value
        wformapago = TxtFormaPago.Text
        wtipodoc = vtipodoc
        wrut = TxtRut.Text
        wdescripcion = TxtDescripcion.Text
        ' The form text is converted implicitly to numbers. A blank or non-numeric box throws
        ' here, before any Try, so the exception reaches EXPORTA_CONTABILIDAD.
        wnrodoc = TxtNroDoc.Text
        widper = TxtIdPer.Text

        Dim wtotal As Double = TxtTotal.Text
        Dim wsuma As Double = TxtSuma.Text
        Dim wneto As Double = TxtNeto.Text
        Dim wexento As Double = TxtExento.Text
        Dim wiva As Double = TxtIva.Text
        Dim wespecifico As Double = TxtEspecifico.Text
        Dim wivaret As Double = TxtIvaRet.Text
        Dim wcredito As Double = txtcredconst.Text

        ' wtotalae is a second copy of the total. It is the value the balance check compares
        ' against and the one sent as @total, while wtotal goes to @totaldoc.
        Dim wtotalae As Double = TxtTotal.Text

        '*************************************************************************
        ' Busca Dias Forma de Pago
        '*************************************************************************
        Dim vdiaspago As Long = Dias_FVence(wformapago)
        ' The payment date comes from the payment method's day count through CALCULA_FVENCE, using
        ' the issue, SII and due dates.
        wfechapago = CALCULA_FVENCE(femision, fsii, fvence, vdiaspago)

        ' Each amount is rounded to a whole number through the N0 format and then converted back
        ' to Double. This keeps the balance check and the stored amounts in whole units.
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
        If vsuma <> wtotalae Then
            If (Math.Abs(wtotalae - wneto - wexento - wiva - wespecifico + wivaret + wcredito) > 1) Then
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
            ' With the RecuperaIVA option on, IVA is recoverable unless the document is three or
            ' more calendar months older than the current period. Example: a January document in
            ' an April period gives DateDiff 3, so its IVA is moved to the non-recoverable amount
            ' with the second motivo.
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
                ' With the option off, all IVA is non-recoverable and carries the first motivo. If
                ' this block throws, the amounts and the motivo keep their initial 0 and "".
                wivarecup = 0
                wusocom = wiva
                vmotivo = aComboMotivoNorecuperaIVA(0)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Try
            Abre_Coneccion(False)
            Dim comando As New SqlCommand("TORVEREX_contlibrocabeza_Grabar", Conn)
            comando.CommandType = CommandType.StoredProcedure

            ' Id 0 and NroCorr 0 are sent, and the procedure returns the real values through the
            ' two output parameters declared at the end.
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
            ' The ledger year and month come from the issue date, not from the current period.
            pano.Value = Year(femision)
            comando.Parameters.Add(pano)
            Dim pmes As New SqlParameter("@mes", SqlDbType.Int)
            pmes.Value = Month(femision)
            comando.Parameters.Add(pmes)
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
            Dim pestadocont As New SqlParameter("@EstadoCont", SqlDbType.VarChar, 20)
            pestadocont.Value = vestado
            comando.Parameters.Add(pestadocont)
            Dim pestadoaprobado As New SqlParameter("@EstadoAprobado", SqlDbType.VarChar, 20)
            ' The approval state and the entry type use the second entry of their lookup arrays,
            ' so every exported document is written with the same fixed values.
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
            ' wusocom, the non-recoverable IVA from the block above, is passed as @ivanrmonto.
            pivanr.Value = wusocom
            comando.Parameters.Add(pivanr)

            Dim pIdLibroRef As New SqlParameter("@IdLibroRef", SqlDbType.BigInt)
            ' wcredido carries the referenced document's ledger header into the new entry. The
            ' same variable is overwritten below with the output correlative.
            pIdLibroRef.Value = wcredido
            comando.Parameters.Add(pIdLibroRef)

            Dim pcredito As New SqlParameter("@credconstruc", SqlDbType.Money)
            pcredito.Value = wcredito
            comando.Parameters.Add(pcredito)

            Dim vpiva As New SqlParameter("@porcivaret", SqlDbType.Money)
            ' The withholding percentage is IVA retained over IVA. Example: ivaret 190 with iva
            ' 190 gives 100. A zero IVA sends 0 to avoid dividing by zero.
            If wiva <> 0 Then
                vpiva.Value = wivaret * 100 / wiva
            Else
                vpiva.Value = 0
            End If
            comando.Parameters.Add(vpiva)

            Dim pconceptoesp As New SqlParameter("@conceptoespecifico", SqlDbType.VarChar, 30)
            ' The concept labels are filled only when their amount is non-zero and stay empty
            ' otherwise.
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

            Dim poutidlibrocabeza As New SqlParameter("@IdLibroCabezaAct", SqlDbType.BigInt)
            poutidlibrocabeza.Direction = ParameterDirection.Output
            comando.Parameters.Add(poutidlibrocabeza)
            Dim poutnrocorr As New SqlParameter("@NroCorrAct", SqlDbType.BigInt)
            poutnrocorr.Direction = ParameterDirection.Output
            comando.Parameters.Add(poutnrocorr)

            comando.ExecuteNonQuery()

            ' The output value is the id of the inserted header. It feeds the detail copy, the
            ' centralization, the FE_DocCabeza update and the return value.
            widlibrocabeza = poutidlibrocabeza.Value
            wcredido = poutnrocorr.Value

            'Graba Detalle ***************************************************************************************
            Dim comandod As New SqlCommand("TORVEREX_contlibrodetalle_GrabarTrasladoE", Conn)
            comandod.CommandType = CommandType.StoredProcedure

            Dim p1d As New SqlParameter("@IdLibroCabeza", SqlDbType.BigInt)
            p1d.Value = widlibrocabeza
            comandod.Parameters.Add(p1d)
            Dim p2d As New SqlParameter("@IdDTECabeza", SqlDbType.BigInt)
            p2d.Value = vIdDTECabeza
            comandod.Parameters.Add(p2d)
            comandod.ExecuteNonQuery()

            If CONTROL_CUADRATURA_LIBRO(widlibrocabeza) Then
                Dim comando1 As SqlCommand
                ' The M procedure, which first needs centralization accounts for the system year,
                ' is used outside Chile or for client TORVEREX with a company other than TORVEREX. Chile
                ' otherwise uses the plain procedure. Comparisons are case-insensitive under
                ' Option Compare Text.
                If Not VELTEVIK_Pais.ToUpper.ToString = "CHILE" Or (VELTEVIK_Cliente.ToUpper.ToString = "TORVEREX" And VELTEVIK_Empresa.ToUpper.ToString <> "TORVEREX") Then
                    If Not TORVEREX_ValidaCuentasCentralizacion(widlibrocabeza, Year(VELTEVIK_Fecha)) Then
                        MsgBox("Documento sin Configuracion de centralización.")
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
                p1estado.Value = aEstadoCont(1)
                comando1.Parameters.Add(p1estado)

                Dim ptipodoc1 As New SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
                ptipodoc1.Value = ComboTipoDoc.Text
                comando1.Parameters.Add(ptipodoc1)

                Try
                    ' A centralization error is only shown. The method still links the document
                    ' and returns the new id.
                    comando1.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
            End If

            Dim comando2 As New SqlCommand
            ' The sales document stores the new ledger header id, which links the two records.
            comando2.CommandText = String.Format("Update FE_DocCabeza Set IdLibroCabeza=" & widlibrocabeza & _
                                                      " where IdDTECabeza=" & vIdDTECabeza)
            comando2.Connection = Conn
            comando2.ExecuteNonQuery()

            Cierra_Coneccion()
            Return (widlibrocabeza)
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return (0)
        End Try

    End Function

    ''' <summary>
    ''' Runs the voucher-retention update for the given header id under the current client and
    ''' company. An error is shown and the connection is closed afterwards.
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
            comando10.ExecuteReader()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
    End Sub


    ''' <summary>
    ''' Centralizes an existing ledger header, using the same country and client rule as
    ''' Trasladar_Documento to choose between the two procedures. If the M branch finds no
    ''' centralization configuration, it exits before touching the retentions or sending mail.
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
        ' Outside Chile, or for the special client and company pairing, the entry needs
        ' centralization accounts for the year of VELTEVIK_Fecha before the M procedure may run.
        If Not VELTEVIK_Pais.ToUpper.ToString = "CHILE" Or (VELTEVIK_Cliente.ToUpper.ToString = "TORVEREX" And VELTEVIK_Empresa.ToUpper.ToString <> "TORVEREX") Then
            If Not TORVEREX_ValidaCuentasCentralizacion(vidlibrocabeza, Year(VELTEVIK_Fecha)) Then
                MsgBox("Documento sin Configuracion de centralización.")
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

        Try
            ' A failure here is only reported. The retention step and the approver mail below
            ' still run.
            comando1a.ExecuteReader()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()


        ' The id for withholding vouchers is read from TxtIdDTECabeza on the form, not from the
        ' ledger header.
        If DefineOrigenDTE() = "Texto Manual" Then
            CentralizaRetenciones(CInt(TxtIdDTECabeza.Text))
        End If

        ' Approvers of the "Libros Contables" module are notified with the ledger type, number and
        ' header id.
        Envia_Email_Aprobadores("", "Libros Contables", wtipodoc, wnrodoc, vidlibrocabeza)

    End Sub


    ' This screen has no origin buttons; the document's class comes from its header.
    Private Function DefineOrigenDTE() As String
        ' The class is returned exactly as stored. Centralizar_Documento compares it with "Texto
        ' Manual", case-insensitively under Option Compare Text.
        Return xClaseDoc
    End Function

End Class
