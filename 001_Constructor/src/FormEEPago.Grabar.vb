' Saves, deletes and moves through the approval steps a payment statement header and its detail
' rows on this form. Grabar writes every header field through one stored procedure and sets
' GrabarOk. Each caller that changes the approval or document state checks GrabarOk and puts its
' changed fields back when the save fails. Editing or deleting a detail row runs Suma(0), then
' Llena_Campos, then Reinicia_Aprobacion, so a sent statement drops back to its first approval
' state. Dialog forms get their keys through shared VELTEVIK_* globals, which must be assigned
' before ShowDialog; Option Compare Text makes every string comparison here case-insensitive.
Option Compare Text
Imports CrystalDecisions.CrystalReports.Engine
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Shared
Partial Public Class FormEEPago
    Inherits System.Windows.Forms.Form

    ' True only when the last call to Grabar stored the header and read back its id.
    Private GrabarOk As Boolean = False

    ''' <summary>
    ''' A statement in state 1 (sent) whose content changed goes back to state 0 and is saved; only
    ''' when the save succeeds are its approvers deleted, otherwise state 1 and the approval button
    ''' are restored.
    ''' </summary>
    Private Sub Reinicia_Aprobacion()
        ' Only index 1 is tested, so a statement in state 0, or one approved in state 2, is left
        ' untouched and nothing is saved.
        If TxtEstadoAprobado.Text <> aEstadoAprobado(1) Then Exit Sub
        TxtEstadoAprobado.Text = aEstadoAprobado(0)
        ButtonAprobado.Enabled = False
        Grabar()
        If GrabarOk Then
            ' The id used here is the one Grabar just wrote back from its output parameter, so a
            ' new statement's approvers are deleted under its stored id.
            Borra_Aprobadores("Estado de Pago", Val(TxtIdEPCabeza.Text))
        Else
            TxtEstadoAprobado.Text = aEstadoAprobado(1)
            ButtonAprobado.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Saves the header through TORVEREX_epcabeza_Grabar and writes the returned id and statement
    ''' number back into the form. Any exception is shown as a message and the method returns
    ''' normally. In that case the id fields keep their old values and Activa_Campos(3) is not
    ''' reached.
    ''' </summary>
    Private Sub Grabar()
        ' Cleared first, so any failure inside the Try leaves GrabarOk False for the caller. That
        ' includes CDbl on an empty or non-numeric amount box.
        GrabarOk = False
        Try
            Abre_Coneccion(False)
            Dim sqlComm As New SqlClient.SqlCommand("TORVEREX_epcabeza_Grabar", Conn)
            sqlComm.CommandType = CommandType.StoredProcedure

            Dim ParamIdEPCabeza As New SqlClient.SqlParameter("@IdEPCabeza", SqlDbType.BigInt)
            ' Val gives 0 for an empty or non-numeric box; ButtonNuevo sets this id to 0 before
            ' the first save of a new statement.
            ParamIdEPCabeza.Value = Val(TxtIdEPCabeza.Text)
            sqlComm.Parameters.Add(ParamIdEPCabeza)

            Dim Paramidepadmin As New SqlClient.SqlParameter("@idepadmin", SqlDbType.BigInt)
            Paramidepadmin.Value = Val(TxtIdEPAdmin.Text)
            sqlComm.Parameters.Add(Paramidepadmin)

            Dim ParamNroEP As New SqlClient.SqlParameter("@NroEP", SqlDbType.BigInt)
            ParamNroEP.Value = Val(TxtNroEP.Text)
            sqlComm.Parameters.Add(ParamNroEP)

            Dim Paramdesde As New SqlClient.SqlParameter("@desde", SqlDbType.VarChar, 10)
            Paramdesde.Value = DTPDesde.Value
            sqlComm.Parameters.Add(Paramdesde)

            Dim Paramhasta As New SqlClient.SqlParameter("@hasta", SqlDbType.VarChar, 10)
            Paramhasta.Value = DTPHasta.Value
            sqlComm.Parameters.Add(Paramhasta)

            Dim ParamEstado As New SqlClient.SqlParameter("@Estado", SqlDbType.VarChar, 20)
            ParamEstado.Value = TxtEstado.Text
            sqlComm.Parameters.Add(ParamEstado)

            Dim ParamEstadoAprobado As New SqlClient.SqlParameter("@EstadoAprobado", SqlDbType.VarChar, 20)
            ParamEstadoAprobado.Value = TxtEstadoAprobado.Text
            sqlComm.Parameters.Add(ParamEstadoAprobado)

            Dim ParamMoneda As New SqlClient.SqlParameter("@Moneda", SqlDbType.VarChar, 20)
            ParamMoneda.Value = TxtMoneda.Text
            sqlComm.Parameters.Add(ParamMoneda)

            Dim ParamCambio As New SqlClient.SqlParameter("@Cambio", SqlDbType.Money)
            ' CDbl throws on empty or non-numeric text, which ends the save in the Catch.
            ' ButtonGrabar validates only TxtCambio, so every other amount box must already hold a
            ' number.
            ParamCambio.Value = CDbl(TxtCambio.Text)
            sqlComm.Parameters.Add(ParamCambio)

            Dim ParamNotas As New SqlClient.SqlParameter("@Notas", SqlDbType.VarChar, 200)
            ParamNotas.Value = TxtNotas.Text
            sqlComm.Parameters.Add(ParamNotas)

            Dim Paramsuma As New SqlClient.SqlParameter("@suma", SqlDbType.Money)
            Paramsuma.Value = CDbl(TxtSuma.Text)
            sqlComm.Parameters.Add(Paramsuma)

            Dim Paramdescuento As New SqlClient.SqlParameter("@descuento", SqlDbType.Money)
            Paramdescuento.Value = CDbl(TxtDescuento.Text)
            sqlComm.Parameters.Add(Paramdescuento)

            Dim Paramporcretencion As New SqlClient.SqlParameter("@porcretencion", SqlDbType.Money)
            Paramporcretencion.Value = CDbl(TxtPorcRetencion.Text)
            sqlComm.Parameters.Add(Paramporcretencion)

            Dim Paramretencion As New SqlClient.SqlParameter("@retencion", SqlDbType.Money)
            Paramretencion.Value = CDbl(TxtRetencion.Text)
            sqlComm.Parameters.Add(Paramretencion)

            Dim Paramanticipo As New SqlClient.SqlParameter("@anticipo", SqlDbType.Money)
            Paramanticipo.Value = CDbl(TxtAnticipo.Text)
            sqlComm.Parameters.Add(Paramanticipo)

            Dim ParamAdelanto As New SqlClient.SqlParameter("@Adelanto", SqlDbType.Money)
            ParamAdelanto.Value = CDbl(TxtAdelanto.Text)
            sqlComm.Parameters.Add(ParamAdelanto)

            Dim ParamNeto As New SqlClient.SqlParameter("@neto", SqlDbType.Money)
            ParamNeto.Value = CDbl(TxtNeto.Text)
            sqlComm.Parameters.Add(ParamNeto)

            Dim ParamIva As New SqlClient.SqlParameter("@iva", SqlDbType.Money)
            ParamIva.Value = CDbl(TxtIva.Text)
            sqlComm.Parameters.Add(ParamIva)

            Dim ParamRetencionIva As New SqlClient.SqlParameter("@retencioniva", SqlDbType.Money)
            ParamRetencionIva.Value = CDbl(TxtRetencionIva.Text)
            sqlComm.Parameters.Add(ParamRetencionIva)

            Dim Paramtotalep As New SqlClient.SqlParameter("@totalep", SqlDbType.Money)
            Paramtotalep.Value = CDbl(TxtTotalEP.Text)
            sqlComm.Parameters.Add(Paramtotalep)

            Dim Paramtotalfacturado As New SqlClient.SqlParameter("@totalfacturado", SqlDbType.Money)
            Paramtotalfacturado.Value = CDbl(TxtTotalFacturado.Text)
            sqlComm.Parameters.Add(Paramtotalfacturado)

            Dim ParamTotalFactRetencion As New SqlClient.SqlParameter("@TotalFactRetencion", SqlDbType.Money)
            ParamTotalFactRetencion.Value = CDbl(TxtTotalFactRetencion.Text)
            sqlComm.Parameters.Add(ParamTotalFactRetencion)

            Dim ParamTituloIva As New SqlClient.SqlParameter("@TituloIva", SqlDbType.VarChar, 20)
            ParamTituloIva.Value = TxtTituloIva.Text
            sqlComm.Parameters.Add(ParamTituloIva)

            Dim ParamCambioAMonedaEmp As New SqlClient.SqlParameter("@CambioAMonedaEmp", SqlDbType.Decimal)
            ParamCambioAMonedaEmp.Value = CDbl(TxtCambioAMonedaEmp.Text)
            sqlComm.Parameters.Add(ParamCambioAMonedaEmp)

            Dim ParamIdEPCabezaAct As New SqlClient.SqlParameter("@IdEPCabezaAct", SqlDbType.BigInt)
            ' These two output parameters return the stored id and statement number; they are
            ' copied into the form once the call completes.
            ParamIdEPCabezaAct.Direction = ParameterDirection.Output
            sqlComm.Parameters.Add(ParamIdEPCabezaAct)

            Dim ParamNroEPAct As New SqlClient.SqlParameter("@NroEPAct", SqlDbType.BigInt)
            ParamNroEPAct.Direction = ParameterDirection.Output
            sqlComm.Parameters.Add(ParamNroEPAct)

            sqlComm.ExecuteReader()
            Cierra_Coneccion()

            ' With the returned id written back, the next Grabar call sends this id. Later notes,
            ' states and approver calls are keyed by it as well.
            TxtIdEPCabeza.Text = ParamIdEPCabezaAct.Value
            TxtNroEP.Text = ParamNroEPAct.Value
            ' GrabarOk is set before Activa_Campos(3). If that call throws, the Catch still shows
            ' the message, but GrabarOk stays True.
            GrabarOk = True

            Activa_Campos(3)

        Catch ex As System.Exception
            ' The full exception text is shown. Callers learn of the failure only through
            ' GrabarOk, since the method returns normally.
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        ' wera gathers the result of all checks, so every failing check shows its own message
        ' before the save is refused. Example: an empty currency and a rate of 0 show two messages
        ' and nothing is saved.
        Dim wera As Boolean = True
        If TxtMoneda.Text = "" Then
            MsgBox("Debe agregar Moneda valida.", MsgBoxStyle.OkOnly)
            wera = False
        End If
        If Not IsNumeric(TxtCambio.Text) Then
            MsgBox("Debe agregar Cambio de moneda valido.", MsgBoxStyle.OkOnly)
            wera = False
        Else
            ' Reached only once IsNumeric accepts the text; a rate that converts to exactly 0 is
            ' still refused.
            If CDbl(TxtCambio.Text) = 0 Then
                MsgBox("Debe agregar Cambio de moneda distinto de 0.", MsgBoxStyle.OkOnly)
                wera = False
            End If
        End If
        If wera Then
            Dim wBorraAprob As Boolean = False
            ' Saving a sent statement returns it to state 0. wBorraAprob remembers this so
            ' approvers are deleted only after a successful save, and the field and button are
            ' restored if the save fails.
            If TxtEstadoAprobado.Text = aEstadoAprobado(1) Then
                TxtEstadoAprobado.Text = aEstadoAprobado(0)
                ButtonAprobado.Enabled = False
                wBorraAprob = True
            End If
            Grabar()
            If Not GrabarOk Then
                If wBorraAprob Then
                    TxtEstadoAprobado.Text = aEstadoAprobado(1)
                    ButtonAprobado.Enabled = True
                End If
                Exit Sub
            End If
            ' TxtIdEPCabeza now holds the id Grabar returned, so a brand-new statement's
            ' approvers, state and notes are keyed by its stored id rather than 0.
            If wBorraAprob Then Borra_Aprobadores("Estado de Pago", Val(TxtIdEPCabeza.Text))
            Llena_Campos()
            ' ButtonNuevo sets Nuevo. The first successful save logs the initial Estado and a Crea
            ' note, then switches to Editar so later saves log Modifica.
            If MOD_AccionActual = "Nuevo" Then
                Graba_Estados("Estado de Pago", Val(TxtIdEPCabeza.Text), "Estado", TxtEstado.Text)
                Graba_Notas("Estado de Pago", Val(TxtIdEPCabeza.Text), "Crea", "Crea Estado de Pago Nº" + TxtNroEP.Text + " Obra:" + VELTEVIK_Obra)
                MOD_AccionActual = "Editar"
            Else
                Graba_Notas("Estado de Pago", Val(TxtIdEPCabeza.Text), "Modifica", "Modifica Estado de Pago Nº" + TxtNroEP.Text + " Obra:" + VELTEVIK_Obra)
            End If
        End If
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        ' A statement can be created only after an obra is selected in VELTEVIK_Obra, whose value
        ' is included in every note text written in this class.
        If VELTEVIK_Obra = "" Then
            MsgBox("Debe seleccionar Obra.", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' This 0 is what Grabar sends as @IdEPCabeza on the first save, until the output id
        ' replaces it.
        TxtIdEPCabeza.Text = 0
        MOD_AccionActual = "Nuevo"
        Inicia_campos()
        Llena_Campos()
        Activa_Campos(1)
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        ' Editing is refused while approved (index 2), while the document state is aEstadoDoc(2),
        ' or while any amount is invoiced. Val turns an empty invoiced total into 0, which allows
        ' editing.
        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para continuar.", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If TxtEstado.Text = aEstadoDoc(2) Then
            MsgBox("Documento Facturado. Debe eliminar factura para continuar.", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Val(TxtTotalFacturado.Text) <> 0 Then
            MsgBox("Documento Facturado. Debe eliminar Factura para continuar.", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Activa_Campos(2)
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para continuar.", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Unlike editing, deletion does not test aEstadoDoc(2); only the approval state and the
        ' invoiced total block it.
        If Val(TxtTotalFacturado.Text) <> 0 Then
            MsgBox("Documento Facturado. Debe eliminar Factura para continuar.", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' The dialog is YesNo, so any answer other than No goes on to delete.
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Try
            Abre_Coneccion(False)
            Dim sqlComm As New SqlClient.SqlCommand("TORVEREX_epcabeza_Eliminar", Conn)
            sqlComm.CommandType = CommandType.StoredProcedure

            Dim ParamIdEPCabeza As New SqlClient.SqlParameter("@IdEPCabeza", SqlDbType.BigInt)
            ParamIdEPCabeza.Value = Val(TxtIdEPCabeza.Text)
            sqlComm.Parameters.Add(ParamIdEPCabeza)

            sqlComm.ExecuteReader()
            Cierra_Coneccion()
            ' The note uses the id and number still shown on the form, then the form closes. An
            ' exception from the delete skips both, leaving the form open.
            Graba_Notas("Estado de Pago", Val(TxtIdEPCabeza.Text), "Elimina", "Elimina Estado de Pago Nº" + TxtNroEP.Text + " Obra:" + VELTEVIK_Obra)
            Me.Close()
        Catch ex As System.Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

#Region "Recursos"

    Private Sub ButtonRecNueva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecNueva.Click

    End Sub

    Private Sub ButtonRecEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecEditar.Click
        EDITAR()
    End Sub

    ''' <summary>
    ''' Passes the detail and header keys through the shared VELTEVIK_LlaveActual* globals. They must be
    ''' set before ShowDialog, since the edit form reads them while it opens.
    ''' </summary>
    Private Sub EDITAR()
        Dim MFormEEPagoEdit As New FormEEPagoEdit
        If Not IsNothing(Grilla.ActiveRow) Then
            VELTEVIK_AccionActual = "Editar"
            ' The edit form reads its keys from these globals: the detail id, the header id, the
            ' admin id, the admin detail id and the company-currency rate. KeyBuscar gets the same
            ' detail id.
            VELTEVIK_LlaveActual = Grilla.ActiveRow.Cells("IdEPDetalle").Value
            KeyBuscar = Grilla.ActiveRow.Cells("IdEPDetalle").Value
            VELTEVIK_LlaveActual2 = TxtIdEPCabeza.Text
            VELTEVIK_LlaveActual3 = TxtIdEPAdmin.Text
            VELTEVIK_LlaveActual4 = Grilla.ActiveRow.Cells("IdEPAdminDet").Value
            VELTEVIK_LlaveActual5 = TxtCambioAMonedaEmp.Text
            MFormEEPagoEdit.ShowDialog()
            ' WModif_Detalle is a shared flag read once the dialog closes. It is cleared after the
            ' note is written, so the next edit starts from False.
            If WModif_Detalle Then
                Graba_Notas("Estado de Pago", Val(TxtIdEPCabeza.Text), "Modif.Rec.", "Modifica Recursos de Estado de Pago Nº" + TxtNroEP.Text + " Obra:" + VELTEVIK_Obra)
                WModif_Detalle = False
            End If
            ' These three steps run whether or not the dialog changed anything.
            ' Reinicia_Aprobacion tests only the approval state, so closing the dialog on a sent
            ' statement resets it.
            Suma(0)
            Llena_Campos()
            Reinicia_Aprobacion()
        Else
            MsgBox("Debe seleccionar un registro.", MsgBoxStyle.OkOnly)
        End If
    End Sub

    Private Sub ButtonRecBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecBorrar.Click
        If Not IsNothing(Grilla.ActiveRow) Then
            KeyBuscar = Grilla.ActiveRow.Cells("IdEPDetalle").Value
            If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            ' The connection is opened before the command is built and closed on both the failure
            ' path and the success path below.
            Abre_Coneccion(False)
            Dim sqlCommDet As New SqlClient.SqlCommand("TORVEREX_epdetalle_Eliminar", Conn)
            sqlCommDet.CommandType = CommandType.StoredProcedure

            Dim ParamIdEPDetalle As New SqlClient.SqlParameter("@IdEPDetalle", SqlDbType.BigInt)
            ParamIdEPDetalle.Value = KeyBuscar
            sqlCommDet.Parameters.Add(ParamIdEPDetalle)

            Try
                ' A failed delete is reported and the rest of this routine is skipped.
                sqlCommDet.ExecuteReader()
            Catch ex As System.Exception
                MsgBox(ex.ToString)
                Cierra_Coneccion()
                Exit Sub
            End Try

            Cierra_Coneccion()
            ' The note depends on the shared WModif_Detalle flag, which this routine reads and
            ' clears but does not set itself.
            If WModif_Detalle Then
                Graba_Notas("Estado de Pago", Val(TxtIdEPCabeza.Text), "Modif.Rec.", "Modifica Recursos de Estado de Pago Nº" + TxtNroEP.Text + " Obra:" + VELTEVIK_Obra)
                WModif_Detalle = False
            End If
            ' This follows the same steps as EDITAR after a change: recalculate with Calcula_*
            ' values, then save a sent statement back at state 0.
            Suma(0)
            Llena_Campos()
            Reinicia_Aprobacion()
        Else
            MsgBox("Debe seleccionar un registro.", MsgBoxStyle.OkOnly)
        End If
    End Sub

#End Region

#Region "Opciones adicionales"

    Private Sub ButtonNotas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNotas.Click
        Dim MFormEAuditoria As New FormEAuditoria
        VELTEVIK_AccionActual = "Editar"
        ' The audit, attachments, states and approval dialogs all read the document type from
        ' VELTEVIK_LlaveActual and the header id from VELTEVIK_LlaveActual2.
        VELTEVIK_LlaveActual = "Estado de Pago"
        VELTEVIK_LlaveActual2 = Val(TxtIdEPCabeza.Text)
        MFormEAuditoria.ShowDialog()
    End Sub

    Private Sub ButtonAdjuntos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdjuntos.Click
        Dim MFormEADjuntos As New FormEAdjuntos
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Estado de Pago"
        VELTEVIK_LlaveActual2 = Val(TxtIdEPCabeza.Text)
        ' Edit and delete rights in the attachments dialog come from Valida_Usuario with code F18
        ' at levels 3 and 4, passed as the strings Si or No.
        MFormEADjuntos.MOD_EDITA = IIf(Valida_Usuario("F18", 3), "Si", "No")
        MFormEADjuntos.MOD_ELIMINA = IIf(Valida_Usuario("F18", 4), "Si", "No")
        MFormEADjuntos.ShowDialog()
    End Sub

    Private Sub ButtonEstado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEstado.Click
        Dim MFormEEstados As New FormEEstados
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Estado de Pago"
        VELTEVIK_LlaveActual2 = Val(TxtIdEPCabeza.Text)
        VELTEVIK_LlaveActual3 = Val(TxtNroEP.Text)
        MFormEEstados.ShowDialog()
    End Sub

    Private Sub ButtonAprobado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAprobado.Click
        Dim MFormEEstadosAprob As New FormEEstadosAprob
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Estado de Pago"
        VELTEVIK_LlaveActual2 = Val(TxtIdEPCabeza.Text)
        VELTEVIK_LlaveActual3 = Val(TxtNroEP.Text)
        ' No when the document state is Terminado and Si otherwise; under text compare, Terminado
        ' in any letter case also gives No.
        VELTEVIK_LlaveActual4 = IIf(TxtEstado.Text = "Terminado", "No", "Si")
        VELTEVIK_LlaveActual5 = " Contrato N°" + TxtNroContrato.Text + " , Proveedor:" + wnombre
        ' Cleared before the dialog, so an empty value afterwards means no state was chosen. Only
        ' a different, non-empty value is saved and logged.
        VELTEVIK_varstr1 = ""
        MFormEEstadosAprob.ShowDialog()
        If Not VELTEVIK_varstr1 = "" Then
            If TxtEstadoAprobado.Text <> VELTEVIK_varstr1 Then
                ' The previous state is kept so a failed Grabar can put it back; no note is
                ' written in that case.
                Dim wEstadoAnt As String = TxtEstadoAprobado.Text
                TxtEstadoAprobado.Text = VELTEVIK_varstr1
                Grabar()
                If Not GrabarOk Then
                    TxtEstadoAprobado.Text = wEstadoAnt
                    Exit Sub
                End If
                Graba_Notas("Estado de Pago", Val(TxtIdEPCabeza.Text), "Aprobar", "Cambio de estado de aprobacion a " + TxtEstadoAprobado.Text + ". EP Nº" + TxtNroEP.Text + " Obra:" + VELTEVIK_Obra)
            End If
        End If
    End Sub

    Private Sub ButtonEnviar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEnviar.Click
        ' Only an approved statement is refused. States 0 and 1 register approvers for the total,
        ' email them, and only then save the header.
        If Not TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            Graba_Aprobadores(VELTEVIK_Obra, "Estado de Pago", Val(TxtIdEPCabeza.Text), CDbl(TxtTotalEP.Text))
            Envia_Email_Aprobadores1(VELTEVIK_Obra, "Estado de Pago", Val(TxtIdEPCabeza.Text), "Recuerde aprobar Estado de Pago N°" + TxtNroEP.Text + " del contrato N°" + TxtNroContrato.Text + " de la obra " + VELTEVIK_Obra + ", empresa " + VELTEVIK_Empresa)
            ' If Llena_EstadoAprobado returns the approved value for this obra, the statement
            ' becomes approved at once; otherwise it becomes sent.
            If Llena_EstadoAprobado(VELTEVIK_Obra, "Estados de Pago") = aEstadoAprobado(2) Then
                TxtEstadoAprobado.Text = aEstadoAprobado(2)
            Else
                TxtEstadoAprobado.Text = aEstadoAprobado(1)
            End If
            ButtonAprobado.Enabled = True
        Else
            MsgBox("Documento Aprobado. Debe desaprobar para volver a enviar.", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim wCambiaEstado As Boolean = False
        ' Document state 0 moves to 1 on sending. wCambiaEstado lets a failed save undo this, and
        ' it limits the Graba_Estados call to a real change.
        If TxtEstado.Text = aEstadoDoc(0) Then
            TxtEstado.Text = aEstadoDoc(1)
            wCambiaEstado = True
        End If
        Grabar()
        If Not GrabarOk Then
            If wCambiaEstado Then TxtEstado.Text = aEstadoDoc(0)
            Exit Sub
        End If
        If wCambiaEstado Then Graba_Estados("Estado de Pago", Val(TxtIdEPCabeza.Text), "Estado", TxtEstado.Text)
        Graba_Notas("Estado de Pago", Val(TxtIdEPCabeza.Text), "Envia", "Envia mail Aprobadores Estado de Pago Nº" + TxtNroEP.Text + " Obra:" + VELTEVIK_Obra)
        ' After a successful send the form is in Editar mode, so a later save logs Modifica rather
        ' than Crea.
        MOD_AccionActual = "Editar"
        MsgBox("Proceso terminado.", MsgBoxStyle.OkOnly)
    End Sub

#End Region

    ''' <summary>
    ''' With n = 0, advance, prepayment and retention are recalculated and sent to
    ''' TORVEREX_epcabeza_Suma. With any other n, only TORVEREX_epcabeza_SumaFac runs, with the client,
    ''' company and header id.
    ''' </summary>
    Private Sub Suma(ByVal n)
        Dim SQLCmd As SqlClient.SqlCommand
        Dim wanticipo As Double
        Dim wadelanto As Double
        Dim wretencion As Double
        ' With n = 0 the three amounts come from the Calcula_* functions; otherwise they are read
        ' from the amount boxes, where CDbl throws on empty text.
        If n = 0 Then
            wanticipo = Calcula_Anticipo()
            wadelanto = Calcula_Adelanto()
            wretencion = Calcula_Retencion()
        Else
            wanticipo = CDbl(TxtAnticipo.Text)
            wadelanto = CDbl(TxtAdelanto.Text)
            wretencion = CDbl(TxtRetencion.Text)
        End If

        ' CInt rounds to the nearest whole number, with halves going to the even neighbour: 1234.5
        ' becomes 1234 and 1235.5 becomes 1236, kept as Double.
        wanticipo = CInt(wanticipo)
        wadelanto = CInt(wadelanto)
        wretencion = CInt(wretencion)

        If n = 0 Then
            Try
                Abre_Coneccion(False)
                SQLCmd = New SqlClient.SqlCommand
                SQLCmd.CommandText = "exec TORVEREX_epcabeza_Suma @Cliente, @Empresa, @IdEPCabeza, @Anticipo, @Adelanto, @Retencion"
                ' Appending an empty string turns a Nothing global into an empty string, so the
                ' parameter always has a value.
                SQLCmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
                SQLCmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
                ' The header id is passed as the raw text of the box rather than through Val, so
                ' AddWithValue sends it as a string parameter.
                SQLCmd.Parameters.AddWithValue("@IdEPCabeza", TxtIdEPCabeza.Text)
                ' The value is already rounded, so Val hands on the same whole number that CInt
                ' produced.
                SQLCmd.Parameters.AddWithValue("@Anticipo", Val(wanticipo))
                SQLCmd.Parameters.AddWithValue("@Adelanto", Val(wadelanto))
                SQLCmd.Parameters.AddWithValue("@Retencion", Val(wretencion))
                SQLCmd.Connection = Conn
                SQLCmd.ExecuteReader()
                Cierra_Coneccion()
            Catch ex As System.Exception
                MsgBox(ex.ToString)
            End Try
        Else
            Try
                Abre_Coneccion(False)
                SQLCmd = New SqlClient.SqlCommand
                ' This branch sends only the client, company and header id; the three rounded
                ' amounts above play no part here.
                SQLCmd.CommandText = "exec TORVEREX_epcabeza_SumaFac @Cliente, @Empresa, @IdEPCabeza"
                SQLCmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
                SQLCmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
                SQLCmd.Parameters.AddWithValue("@IdEPCabeza", TxtIdEPCabeza.Text)
                SQLCmd.Connection = Conn
                SQLCmd.ExecuteReader()
                Cierra_Coneccion()
            Catch ex As System.Exception
                MsgBox(ex.ToString)
            End Try
        End If
    End Sub

End Class
