' Saves the header of a sales document from the form's fields through a stored procedure, once
' ButtonGrabar_Click has checked the document type, payment form, class, currency, rate, location,
' client and document number. Grabar builds one typed parameter per header field and reads back
' the saved header id. The click handler then refreshes totals, fields and detail, records the
' exchange rate through Control_Paridad, and writes state and note entries. The lookup helpers
' each call Abre_Coneccion, run one query on Conn and call Cierra_Coneccion. Option Compare Text
' makes every = and <> between strings in this file case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class FormVentaDocE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to False at the start of Grabar and to True only after the command ran and the new
    ''' header id was copied back. Grabar returns nothing, so ButtonGrabar_Click reads this flag to
    ''' learn whether the save worked.
    ''' </summary>
    Private bGrabadoOk As Boolean = False

    Private Sub Grabar(ByVal vTipoDoc As String)
        bGrabadoOk = False
        Try
            Abre_Coneccion(False)
            Dim Sqlcmd As SqlCommand = New SqlCommand("TORVEREX_Ventadoccabeza_Grabar", Conn)
            Sqlcmd.CommandType = CommandType.StoredProcedure
            ' CommandTimeout is counted in seconds, so the procedure may run for a long time
            ' before SqlClient gives up.
            Sqlcmd.CommandTimeout = 15000

            Dim pIdCabeza As SqlParameter = New SqlParameter("@IdCabeza", SqlDbType.BigInt)
            ' Val reads only the leading number and yields 0 for empty or non-numeric text; for
            ' example, Val("12abc") gives 12. A new document, whose TxtIdCabeza ButtonNuevo_Click
            ' set to 0, therefore goes out with @IdCabeza 0.
            pIdCabeza.Value = Val(TxtIdCabeza.Text) : Sqlcmd.Parameters.Add(pIdCabeza)

            Dim pcliente As SqlParameter = New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            pcliente.Value = VELTEVIK_Cliente : Sqlcmd.Parameters.Add(pcliente)

            Dim pempresa As SqlParameter = New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            pempresa.Value = VELTEVIK_Empresa : Sqlcmd.Parameters.Add(pempresa)

            Dim pobra As SqlParameter = New SqlParameter("@obra", SqlDbType.VarChar, 10)
            pobra.Value = TxtObra.Text : Sqlcmd.Parameters.Add(pobra)

            Dim pnrocorr As SqlParameter = New SqlParameter("@nrocorr", SqlDbType.BigInt)
            ' @nrocorr is always sent as 0 from this form.
            pnrocorr.Value = 0 : Sqlcmd.Parameters.Add(pnrocorr)

            Dim pfemision As SqlParameter = New SqlParameter("@femision", SqlDbType.VarChar, 10)
            pfemision.Value = TxtFEmision.Text : Sqlcmd.Parameters.Add(pfemision)

            Dim pFechaVence As SqlParameter = New SqlParameter("@fechavence", SqlDbType.VarChar, 10)
            pFechaVence.Value = DTPFechaVence.Value : Sqlcmd.Parameters.Add(pFechaVence)

            Dim psolicita As SqlParameter = New SqlParameter("@solicita", SqlDbType.VarChar, 20)
            psolicita.Value = TxtSolicita.Text : Sqlcmd.Parameters.Add(psolicita)

            Dim ptipodoc As SqlParameter = New SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
            ptipodoc.Value = vTipoDoc : Sqlcmd.Parameters.Add(ptipodoc)

            Dim pNroDoc As SqlParameter = New SqlParameter("@NroDoc", SqlDbType.BigInt)
            pNroDoc.Value = Val(TxtNroDoc.Text) : Sqlcmd.Parameters.Add(pNroDoc)

            Dim pFechaDoc As SqlParameter = New SqlParameter("@FechaDoc", SqlDbType.VarChar, 10)
            pFechaDoc.Value = DTPFechaDoc.Value : Sqlcmd.Parameters.Add(pFechaDoc)

            Dim ptotaldoc As SqlParameter = New SqlParameter("@totaldoc", SqlDbType.Money)
            ' CDbl, unlike Val, throws on empty or non-numeric text, so every money box must hold
            ' a number or the save stops in the Catch.
            ptotaldoc.Value = CDbl(TxtTotalDoc.Text) : Sqlcmd.Parameters.Add(ptotaldoc)

            Dim pIdPer As SqlParameter = New SqlParameter("@idper", SqlDbType.BigInt)
            pIdPer.Value = Val(TxtIdPer.Text) : Sqlcmd.Parameters.Add(pIdPer)

            Dim prut As SqlParameter = New SqlParameter("@rut", SqlDbType.VarChar, 30)
            prut.Value = TxtRut.Text : Sqlcmd.Parameters.Add(prut)

            Dim psucursal As SqlParameter = New SqlParameter("@sucursal", SqlDbType.BigInt)
            psucursal.Value = Val(TxtSucursal.Text) : Sqlcmd.Parameters.Add(psucursal)

            Dim pIdAtencion As SqlParameter = New SqlParameter("@idatencion", SqlDbType.BigInt)
            pIdAtencion.Value = Val(TxtIdAtencion.Text) : Sqlcmd.Parameters.Add(pIdAtencion)

            Dim pDescripcion As SqlParameter = New SqlParameter("@Descripcion", SqlDbType.VarChar, 100)
            pDescripcion.Value = TxtDescripcion.Text : Sqlcmd.Parameters.Add(pDescripcion)

            Dim pEstadoDoc As SqlParameter = New SqlParameter("@EstadoDoc", SqlDbType.VarChar, 20)
            pEstadoDoc.Value = TxtEstadoDoc.Text : Sqlcmd.Parameters.Add(pEstadoDoc)

            Dim pEstadoAprobado As SqlParameter = New SqlParameter("@EstadoAprobado", SqlDbType.VarChar, 20)
            pEstadoAprobado.Value = TxtEstadoAprobado.Text : Sqlcmd.Parameters.Add(pEstadoAprobado)

            Dim pFormaPago As SqlParameter = New SqlParameter("@formapago", SqlDbType.VarChar, 40)
            pFormaPago.Value = TxtFormaPago.Text : Sqlcmd.Parameters.Add(pFormaPago)

            Dim pmoneda As SqlParameter = New SqlParameter("@moneda", SqlDbType.VarChar, 20)
            pmoneda.Value = TxtMoneda.Text : Sqlcmd.Parameters.Add(pmoneda)

            Dim pcambio As SqlParameter = New SqlParameter("@cambio", SqlDbType.Money)
            pcambio.Value = CDbl(TxtCambio.Text) : Sqlcmd.Parameters.Add(pcambio)

            Dim pClaseDoc As SqlParameter = New SqlParameter("@clasedoc", SqlDbType.VarChar, 20)
            ' The radio buttons do not map to aClaseDoc in order: RadioButton3 takes index 3 and
            ' RadioButton4 takes index 2, while the others take their own number minus one.
            ' ButtonGrabar_Click refuses to save unless one of the seven is checked, so when
            ' called from there one branch is always taken.
            If RadioButton1.Checked Then
                pClaseDoc.Value = aClaseDoc(0)
            ElseIf RadioButton2.Checked Then
                pClaseDoc.Value = aClaseDoc(1)
            ElseIf RadioButton3.Checked Then
                pClaseDoc.Value = aClaseDoc(3)
            ElseIf RadioButton4.Checked Then
                pClaseDoc.Value = aClaseDoc(2)
            ElseIf RadioButton5.Checked Then
                pClaseDoc.Value = aClaseDoc(4)
            ElseIf RadioButton6.Checked Then
                pClaseDoc.Value = aClaseDoc(5)
            ElseIf RadioButton7.Checked Then
                pClaseDoc.Value = aClaseDoc(6)
            End If
            Sqlcmd.Parameters.Add(pClaseDoc)

            Dim pubicdocto As SqlParameter = New SqlParameter("@ubicdocto", SqlDbType.VarChar, 20)
            pubicdocto.Value = TxtUbicDocto.Text : Sqlcmd.Parameters.Add(pubicdocto)

            Dim psuma As SqlParameter = New SqlParameter("@suma", SqlDbType.Money)
            psuma.Value = CDbl(TxtSuma.Text) : Sqlcmd.Parameters.Add(psuma)

            Dim pneto As SqlParameter = New SqlParameter("@neto", SqlDbType.Money)
            pneto.Value = CDbl(TxtNeto.Text) : Sqlcmd.Parameters.Add(pneto)

            Dim pexento As SqlParameter = New SqlParameter("@exento", SqlDbType.Money)
            pexento.Value = CDbl(TxtExento.Text) : Sqlcmd.Parameters.Add(pexento)

            Dim piva As SqlParameter = New SqlParameter("@iva", SqlDbType.Money)
            piva.Value = CDbl(TxtIva.Text) : Sqlcmd.Parameters.Add(piva)

            Dim pespecifico As SqlParameter = New SqlParameter("@especifico", SqlDbType.Money)
            pespecifico.Value = CDbl(TxtEspecifico.Text) : Sqlcmd.Parameters.Add(pespecifico)

            Dim pivaret As SqlParameter = New SqlParameter("@ivaret", SqlDbType.Money)
            pivaret.Value = CDbl(TxtIvaRet.Text) : Sqlcmd.Parameters.Add(pivaret)


            Dim ptotal As SqlParameter = New SqlParameter("@total", SqlDbType.Money)
            ptotal.Value = CDbl(TxtTotal.Text) : Sqlcmd.Parameters.Add(ptotal)

            Dim pnetocom As SqlParameter = New SqlParameter("@netocom", SqlDbType.Money)
            pnetocom.Value = CDbl(TxtNetoCom.Text) : Sqlcmd.Parameters.Add(pnetocom)

            Dim pexentocom As SqlParameter = New SqlParameter("@exentocom", SqlDbType.Money)
            pexentocom.Value = CDbl(TxtExentoCom.Text) : Sqlcmd.Parameters.Add(pexentocom)

            Dim pivacom As SqlParameter = New SqlParameter("@ivacom", SqlDbType.Money)
            pivacom.Value = CDbl(TxtIvaCom.Text) : Sqlcmd.Parameters.Add(pivacom)

            Dim pIdCabezaAct As SqlParameter = New SqlParameter("@IdCabezaAct", SqlDbType.BigInt)
            ' The procedure fills this output parameter with the id of the header row it saved.
            pIdCabezaAct.Direction = ParameterDirection.Output : Sqlcmd.Parameters.Add(pIdCabezaAct)

            Dim dr_cabeza As SqlDataReader
            dr_cabeza = Sqlcmd.ExecuteReader()
            Cierra_Coneccion()

            ' Storing the returned id turns a new document into an existing one for later saves.
            ' The state and note entries written by ButtonGrabar_Click also read TxtIdCabeza after
            ' this call.
            TxtIdCabeza.Text = pIdCabezaAct.Value

            ' Mode 3 is used after a successful save; ButtonNuevo_Click uses 1 and
            ' ButtonEditar_Click uses 2.
            Activa_Campos(3)
            bGrabadoOk = True
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Validation runs in two stages. The first checks exit at once on the first problem. The later
    ''' checks only clear bGrabar, so the user sees every message from that stage before the save is
    ''' refused. Totals, fields, detail, exchange rate and history are handled only after a
    ''' successful Grabar.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        ' The flags of objTipoDoc are read below, so this call must come before those checks.
        SetATipoDoc(dtParDoc, ComboTipoDoc.Text, objTipoDoc)
        If ComboTipoDoc.Text = "" Then
            MsgBox("Debe especificar Tipo de documento.")
            Exit Sub
        End If
        ' Rejects free text typed into the combo that matches none of its items; FindStringExact
        ' ignores case here.
        If ComboTipoDoc.FindStringExact(ComboTipoDoc.Text) = -1 Then
            MsgBox("Debe agregar Tipo de documento valido.")
            Exit Sub
        End If
        If TxtFormaPago.Text = "" Then
            MsgBox("Debe agregar forma de pago valido.")
            Exit Sub
        End If
        If RadioButton1.Checked = False And RadioButton2.Checked = False And RadioButton3.Checked = False And RadioButton4.Checked = False And RadioButton5.Checked = False And RadioButton6.Checked = False And RadioButton7.Checked = False Then
            MsgBox("Debe especificar Clase de documento valida.")
            Exit Sub
        End If
        If TxtMoneda.Text = "" Then
            MsgBox("Debe agregar Moneda valida.")
            Exit Sub
        End If
        ' IsNumeric guards the CDbl calls in Grabar and Control_Paridad. A rate of 0 is refused
        ' next, so "0" passes IsNumeric but still stops there.
        If IsNumeric(TxtCambio.Text) = False Then
            MsgBox("Debe agregar Cambio de moneda valido.")
            Exit Sub
        End If
        If Val(TxtCambio.Text) = 0 Then
            MsgBox("Debe agregar Cambio de moneda distinto de 0.")
            Exit Sub
        End If
        If TxtUbicDocto.Text = "" Then
            MsgBox("Debe agregar Ubicacion de documento valida.")
            Exit Sub
        End If
        Dim bGrabar As Boolean = True
        ' When the type has these flag values (ZIva No, book LVO, ZCDTE No, ZSolicitaNumero Si)
        ' and no number was entered, a number is taken from BuscaNumeroOtrasVentas before the
        ' checks below.
        If objTipoDoc.ZIva = "No" And objTipoDoc.ZLibro = "LVO" And objTipoDoc.ZCDTE = "No" And objTipoDoc.ZSolicitaNumero = "Si" And Val(TxtNroDoc.Text) = 0 Then
            TxtNroDoc.Text = BuscaNumeroOtrasVentas()
        End If
        If Val(TxtIdPer.Text) = 0 Then
            MsgBox("Debe agregar Cliente.")
            bGrabar = False
        End If

        ' Documents in book LVO skip the number check entirely. For other books the number must be
        ' non-zero, and an existing match found by Busca_NroDocV is judged by its Sucursal. A
        ' match in the same Sucursal always blocks the save. A match in another Sucursal blocks it
        ' unless option RepetirNroDoc is Si and the user answers Yes.
        If objTipoDoc.ZLibro <> "LVO" Then
            If Val(TxtNroDoc.Text) = 0 Then
                MsgBox("Debe agregar Nº de documento.")
                bGrabar = False
            Else
                ' Busca_NroDocV returns "Empresa", "Obra" or "No", and these lower-case literals
                ' still match because of Option Compare Text. When the first call does not give
                ' Empresa, the ElseIf queries the database a second time.
                If Busca_NroDocV(ComboTipoDoc.Text, Val(TxtNroDoc.Text)) = "empresa" Then
                    If Lee_Opciones("RepetirNroDoc") = "Si" Then
                        If MsgBox("Nº de documento ya fue ingresado en otra Sucursal.¿ Desea continuar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                            bGrabar = False
                        End If
                    Else
                        MsgBox("Nº de documento ya fue ingresado en otra Sucursal.")
                        bGrabar = False
                    End If
                ElseIf Busca_NroDocV(ComboTipoDoc.Text, Val(TxtNroDoc.Text)) = "obra" Then
                    MsgBox("Nº de documento ya fue ingresado en la misma Sucursal.")
                    bGrabar = False
                End If
            End If
        End If

        ' A non-zero TxtIdLibroCabeza marks a document already posted to accounting, and this form
        ' refuses to save it again.
        If Val(TxtIdLibroCabeza.Text) <> 0 Then
            MsgBox("Documento traspasado a Contabilidad. Debe eliminar en contabilidad antes de continuar")
            bGrabar = False
        End If

        ' Only for the class of RadioButton1 does a client with pending guias trigger a
        ' confirmation prompt.
        If RadioButton1.Checked Then
            If Busca_Guia() Then
                If MsgBox("Cliente tiene guias pendientes. Puede estar repitiendo informacion.¿ Desea continuar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    bGrabar = False
                End If
            End If
        End If
        ' VB's Or evaluates both sides, so Verifica_NroDoc_Duplicados runs even when an earlier
        ' check already cleared bGrabar.
        If bGrabar = False Or Verifica_NroDoc_Duplicados() = True Then
            Exit Sub
        End If

        ' A document in approval state aEstadoAprobado(1) is reset to aEstadoAprobado(0) before
        ' Grabar runs. The approve button is disabled and the approvers are deleted, so the reset
        ' state is what gets stored.
        If TxtEstadoAprobado.Text = aEstadoAprobado(1) Then
            TxtEstadoAprobado.Text = aEstadoAprobado(0)
            ButtonAprobado.Enabled = False
            Borra_Aprobadores(ComboTipoDoc.Text, Val(TxtIdCabeza.Text))
        End If
        ' Grabar catches and shows its own exceptions; a failed save stops the steps below.
        Grabar(ComboTipoDoc.Text)
        If Not bGrabadoOk Then
            Exit Sub
        End If
        If TxtFormaPago.Text <> Lee_FormaPago() Then
        End If
        ' These steps run only after a successful save, in this order, with TxtIdCabeza already
        ' holding the id returned by Grabar. Control_Paridad also records the exchange rate for
        ' the emission date.
        Suma()
        Llena_Campos()
        Llena_Detalle()
        Control_Paridad()
        ' The first save writes a state entry and a Crea note, then switches MOD_AccionActual to
        ' Editar. Every later save of the same document then writes a Modifica note instead.
        If MOD_AccionActual = "Nuevo" Then
            Graba_Estados("Doc.Venta", Val(TxtIdCabeza.Text), "Estado", TxtEstadoDoc.Text)
            Graba_Notas("Doc.Venta", Val(TxtIdCabeza.Text), "Crea", "Crea " & ComboTipoDoc.Text & " Nº" & TxtNroDoc.Text & " Sucursal:" & TxtObra.Text)
            MOD_AccionActual = "Editar"
        Else
            Graba_Notas("Doc.Venta", Val(TxtIdCabeza.Text), "Modifica", "Modifica " & ComboTipoDoc.Text & " Nº" & TxtNroDoc.Text & " Sucursal:" & TxtObra.Text)
        End If

        Verifica_Totales()
    End Sub
    ''' <summary>
    ''' Returns the FormaPago of person TxtIdPer for VELTEVIK_Cliente and VELTEVIK_Empresa. Only the
    ''' first row is read, and an empty string comes back when no row is found or the column is
    ''' NULL.
    ''' </summary>
    Private Function Lee_FormaPago() As String
        Dim dr As SqlDataReader
        Abre_Coneccion(False)
        Dim SQLCm As SqlCommand = New SqlCommand
        SQLCm.CommandText = "exec TORVEREX_mperproveedores_Editar @cliente,@empresa,@idper"
        SQLCm.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        SQLCm.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        SQLCm.Parameters.AddWithValue("@idper", TxtIdPer.Text)
        SQLCm.Connection = Conn
        dr = SQLCm.ExecuteReader
        If dr.Read Then
            Lee_FormaPago = IIf(DBNull.Value.Equals(dr("FormaPago")), "", dr("FormaPago"))
        Else
            Lee_FormaPago = ""
        End If
        dr.Close()
        Cierra_Coneccion()
    End Function
    ''' <summary>
    ''' Writes TxtFormaPago as the payment form of person TxtIdPer through
    ''' TORVEREX_mperproveedores_GrabarFormaPago; nothing is read back.
    ''' </summary>
    Private Sub Grabar_FormaPago()
        Abre_Coneccion(False)
        Dim SqlCm As SqlCommand = New SqlCommand
        SqlCm.CommandText = "exec TORVEREX_mperproveedores_GrabarFormaPago @cliente,@empresa,@idper,@formapago"
        SqlCm.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        SqlCm.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        SqlCm.Parameters.AddWithValue("@idper", TxtIdPer.Text)
        SqlCm.Parameters.AddWithValue("@formapago", TxtFormaPago.Text)
        SqlCm.Connection = Conn
        SqlCm.ExecuteNonQuery()
        Cierra_Coneccion()
    End Sub
    ''' <summary>
    ''' Only foreign currencies are handled. A document in VELTEVIK_Moneda records no rate.
    ''' </summary>
    Private Sub Control_Paridad()
        If TxtMoneda.Text <> VELTEVIK_Moneda Then
            ' A rate of exactly 1 is taken as not set, and Val gives 1 for both "1" and "1.00". In
            ' that case nothing is recorded. The parity edit dialog opens with the currency in
            ' VELTEVIK_LlaveActual, and the method returns once the dialog closes.
            If Val(TxtCambio.Text) = 1 Then
                Dim frmPar As FormEParidadesEdit = New FormEParidadesEdit
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = TxtMoneda.Text
                frmPar.ShowDialog()
                Exit Sub
            End If
            ' Otherwise the rate in TxtCambio is recorded for the currency on TxtFEmision. The
            ' Finally closes the connection even when the procedure fails, and the exception then
            ' passes to the caller.
            Abre_Coneccion(False)
            Try
            Dim SQLSP As SqlCommand = New SqlCommand("TORVEREX_mconversionmoneda_Grabar", Conn)
            SQLSP.CommandType = CommandType.StoredProcedure

            Dim pcliente As SqlParameter = New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            pcliente.Value = VELTEVIK_Cliente : SQLSP.Parameters.Add(pcliente)

            Dim pempresa As SqlParameter = New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            pempresa.Value = VELTEVIK_Empresa : SQLSP.Parameters.Add(pempresa)

            Dim pMoneda As SqlParameter = New SqlParameter("@moneda", SqlDbType.VarChar, 20)
            pMoneda.Value = TxtMoneda.Text : SQLSP.Parameters.Add(pMoneda)

            Dim pFecha As SqlParameter = New SqlParameter("@fecha", SqlDbType.VarChar, 10)
            pFecha.Value = TxtFEmision.Text : SQLSP.Parameters.Add(pFecha)

            Dim pValor As SqlParameter = New SqlParameter("@valorpesos", SqlDbType.Money)
            pValor.Value = CDbl(TxtCambio.Text) : SQLSP.Parameters.Add(pValor)

            Dim dr_Conversion As SqlDataReader
            dr_Conversion = SQLSP.ExecuteReader()
            dr_Conversion.Close()
            Finally
                Cierra_Coneccion()
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Looks up a saved document of type vtipo and number vnro, also passing TxtRut and TxtIdCabeza
    ''' to the procedure, and compares the Obra of the first row with TxtObra. For example, with
    ''' TxtObra 01, a row with Obra 01 gives Obra, a row with Obra 02 gives Empresa, and no row
    ''' gives No. A NULL Obra counts as empty text.
    ''' </summary>
    Private Function Busca_NroDocV(ByVal vtipo As String, ByVal vnro As Long) As String
        Dim dr As SqlDataReader
        Abre_Coneccion(False)
        Dim SQLCm As SqlCommand = New SqlCommand
        SQLCm.CommandText = "exec TORVEREX_Ventadoccabeza_BuscarNroDoc @cliente,@empresa,@tipo,@nro,@rut,@idcabeza"
        SQLCm.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        SQLCm.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        SQLCm.Parameters.AddWithValue("@tipo", vtipo)
        SQLCm.Parameters.AddWithValue("@nro", vnro)
        SQLCm.Parameters.AddWithValue("@rut", TxtRut.Text)
        SQLCm.Parameters.AddWithValue("@idcabeza", TxtIdCabeza.Text)
        SQLCm.Connection = Conn
        dr = SQLCm.ExecuteReader
        If dr.Read Then
            If TxtObra.Text = IIf(DBNull.Value.Equals(dr("Obra")), "", dr("Obra")) Then
                Busca_NroDocV = "Obra"
            Else
                Busca_NroDocV = "Empresa"
            End If
        Else
            Busca_NroDocV = "No"
        End If
        dr.Close()
        Cierra_Coneccion()
    End Function
    ''' <summary>
    ''' Returns True when the procedure returns at least one row for TxtRut; only the presence of a
    ''' row matters, and none of its columns are read.
    ''' </summary>
    Private Function Busca_Guia() As Boolean
        Dim dr As SqlDataReader
        Abre_Coneccion(False)
        Dim SQLCm As SqlCommand = New SqlCommand
        SQLCm.CommandText = "exec TORVEREX_ventadoccabeza_BuscarGuia @cliente,@empresa,@rut"
        SQLCm.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        SQLCm.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        SQLCm.Parameters.AddWithValue("@rut", TxtRut.Text)
        SQLCm.Connection = Conn
        dr = SQLCm.ExecuteReader
        If dr.Read Then
            Busca_Guia = True
        Else
            Busca_Guia = False
        End If
        dr.Close()
        Cierra_Coneccion()
    End Function
    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        If VELTEVIK_Obra = "" Then
            MsgBox("Debe seleccionar Sucursal.")
            Exit Sub
        End If
        TxtIdCabeza.Text = 0
        MOD_AccionActual = "Nuevo"
        Inicia_campos()
        Llena_Campos()
        Activa_Campos(1)
    End Sub
    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        ' In approval state aEstadoAprobado(2) the client can no longer be changed, so the person
        ' lookup button and the RUT box are disabled.
        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            ButtonAyudaPersona.Enabled = False
            TxtRut.Enabled = False
        Else
            ButtonAyudaPersona.Enabled = True
            TxtRut.Enabled = True
        End If

        ' Once the document has been posted to accounting or is in state aEstadoAprobado(2), the
        ' amount fields are locked.
        If Val(TxtIdLibroCabeza.Text) <> 0 Or TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            TxtTotalDoc.ReadOnly = True
            TxtCambio.ReadOnly = True
            TxtNeto.ReadOnly = True
            TxtExento.ReadOnly = True
            TxtEspecifico.ReadOnly = True
            TxtIva.ReadOnly = True
            TxtIvaRet.ReadOnly = True
        Else
            TxtTotalDoc.ReadOnly = False
            TxtCambio.ReadOnly = False
            TxtNeto.ReadOnly = False
            TxtExento.ReadOnly = False
            TxtEspecifico.ReadOnly = False
            TxtIva.ReadOnly = False
            TxtIvaRet.ReadOnly = False
        End If
        Activa_Campos(2)
    End Sub
    Private Sub ButtonEditarNroDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditarNroDoc.Click
        ' Only makes PanelEditarNro visible; nothing is saved here.
        PanelEditarNro.Visible = True
    End Sub
End Class
