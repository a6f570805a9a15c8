' Handlers for an edit form that manages one "Asignacion EP" header, identified by TxtIdEPAdmin.
' Most buttons open a modal subform, passing context through the shared VELTEVIK_ variables first
' and reading any result back from VELTEVIK_varstr1 afterwards. Approval sending and status
' changes call stored procedures over the shared Conn, opened with Abre_Coneccion and closed with
' Cierra_Coneccion, then persist the form through Grabar and log a note. Retention, total and
' exchange-rate fields are recomputed from other text boxes when those lose focus or the emission
' date changes. Option Compare Text makes every string equality in this file, such as the state
' checks, case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Imports System.IO
Partial Public Class FormEEPAsignacion
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when the procedure yields at least one row for the header id and the active
    ''' grid row's detail id; the row contents are never read. A grid row must be active, because
    ''' ActiveRow.Cells is read directly.
    ''' </summary>
    Private Function Chequea_RecursoEliminar() As Boolean
        Dim thisSQLcommand As SqlCommand
        Dim thisSQLdatareader As SqlDataReader
        Dim causas As New DataSet

        Abre_Coneccion()
        thisSQLcommand = New SqlCommand
        thisSQLcommand.CommandText = "exec TORVEREX_epadmindetalle_ChequeaRecursoElim @IdEPAdmin,@IdEPAdminDet"
        thisSQLcommand.Parameters.AddWithValue("@IdEPAdmin", TxtIdEPAdmin.Text)
        thisSQLcommand.Parameters.AddWithValue("@IdEPAdminDet", Grilla.ActiveRow.Cells("IdEPAdminDet").Value)
        thisSQLcommand.Connection = Conn
        thisSQLdatareader = thisSQLcommand.ExecuteReader()
        If thisSQLdatareader.Read = True Then
            Chequea_RecursoEliminar = True
        Else
            Chequea_RecursoEliminar = False
        End If
        thisSQLdatareader.Close()
        Cierra_Coneccion()
    End Function


    ''' <summary>
    ''' The notes subform is keyed by the document type "Asignacion EP" and the numeric header id;
    ''' Val turns a blank id into 0.
    ''' </summary>
    Private Sub ButtonNotas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNotas.Click
        Dim SUBFORM As New FormEAuditoria
        ' The subform reads its context from these shared VELTEVIK_ values, so they must be set before
        ' ShowDialog.
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Asignacion EP"
        VELTEVIK_LlaveActual2 = Val(TxtIdEPAdmin.Text)
        VELTEVIK_LlaveActual3 = ""
        VELTEVIK_LlaveActual4 = ""
        SUBFORM.ShowDialog()
    End Sub

    ''' <summary>
    ''' Edit and delete rights for the attachments subform come from two Valida_Usuario checks, each
    ''' mapped to the "Si"/"No" strings that MOD_EDITA and MOD_ELIMINA take.
    ''' </summary>
    Private Sub ButtonAdjuntos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdjuntos.Click
        Dim SUBFORM As New FormEAdjuntos
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Asignacion EP"
        VELTEVIK_LlaveActual2 = Val(TxtIdEPAdmin.Text)
        SUBFORM.MOD_EDITA = IIf(Valida_Usuario("F18", 3) = True, "Si", "No")
        SUBFORM.MOD_ELIMINA = IIf(Valida_Usuario("F18", 4) = True, "Si", "No")
        SUBFORM.ShowDialog()
    End Sub

    ''' <summary>
    ''' The states subform also gets the contract number through Val, so non-numeric contract text
    ''' arrives as 0.
    ''' </summary>
    Private Sub ButtonEstado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEstado.Click
        Dim SUBFORM As New FormEEstados
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Asignacion EP"
        VELTEVIK_LlaveActual2 = Val(TxtIdEPAdmin.Text)
        VELTEVIK_LlaveActual3 = Val(TxtNroContrato.Text)
        SUBFORM.ShowDialog()
    End Sub

    ''' <summary>
    ''' The approval key depends on the mode: a ComboModoEP text starting with "FP" uses entry 30 of
    ''' aTipoDocAprobadores, and anything else uses "Asignacion EP". LlaveActual4 is "No" once the
    ''' document is Terminado and "Si" otherwise.
    ''' </summary>
    Private Sub ButtonAprobado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAprobado.Click
        Dim SUBFORM As New FormEEstadosAprob
        VELTEVIK_AccionActual = "Editar"
        If Mid(ComboModoEP.Text, 1, 2) = "FP" Then
            VELTEVIK_LlaveActual = aTipoDocAprobadores(30)
        Else
            VELTEVIK_LlaveActual = "Asignacion EP"
        End If
        VELTEVIK_LlaveActual2 = Val(TxtIdEPAdmin.Text)
        VELTEVIK_LlaveActual3 = Val(TxtNroContrato.Text)
        VELTEVIK_LlaveActual4 = IIf(TxtEstado.Text = "Terminado", "No", "Si") 'Estado
        VELTEVIK_LlaveActual5 = " Contrato N°" & TxtNroContrato.Text & " , Proveedor:" & wnombre

        ' Cleared before the dialog so that a non-empty value afterwards can only come from the
        ' subform; an empty value means nothing was chosen.
        VELTEVIK_varstr1 = ""
        SUBFORM.ShowDialog()
        If VELTEVIK_varstr1 <> "" Then
            ' Only a state that differs from the current one is saved and logged, so choosing the
            ' same state again writes nothing.
            If TxtEstadoAprobado.Text <> VELTEVIK_varstr1 Then
                TxtEstadoAprobado.Text = VELTEVIK_varstr1
                Grabar()
                ' The note is written only after Grabar reports success through WGrabarOk.
                If Not WGrabarOk Then Exit Sub
                Graba_Notas("Asignacion EP", Val(TxtIdEPAdmin.Text), "Aprobar", "Cambio de estado de aprobacion a " & TxtEstadoAprobado.Text & ". Asignacion Nº" & TxtNroContrato.Text & " Obra:" & VELTEVIK_Obra)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sending is refused while the approval state equals aEstadoAprobado(2). Both branches record
    ''' approvers with the total, email them, set the state to entry 1 and then re-read it. They
    ''' differ only in the document-type key, which is entry 30 of aTipoDocAprobadores for "FP"
    ''' modes.
    ''' </summary>
    Private Sub ButtonEnviar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEnviar.Click

        If TxtEstadoAprobado.Text <> aEstadoAprobado(2) Then
            If Mid(ComboModoEP.Text, 1, 2) = "FP" Then
                ' CDbl throws if TxtTotal does not hold a number, so the total has to be
                ' calculated before sending.
                Graba_Aprobadores(VELTEVIK_Obra, aTipoDocAprobadores(30), Val(TxtIdEPAdmin.Text), CDbl(TxtTotal.Text))
                Envia_Email_Aprobadores(VELTEVIK_Obra, aTipoDocAprobadores(30), "Asignacion EP", TxtNroContrato.Text, Val(TxtIdEPAdmin.Text))
                TxtEstadoAprobado.Text = aEstadoAprobado(1)
                If Llena_EstadoAprobado(VELTEVIK_Obra, "Asignacion EP") = aEstadoAprobado(2) Then TxtEstadoAprobado.Text = aEstadoAprobado(2) Else TxtEstadoAprobado.Text = aEstadoAprobado(1)
                ButtonAprobado.Enabled = True
            Else
                Graba_Aprobadores(VELTEVIK_Obra, "Asignacion EP", Val(TxtIdEPAdmin.Text), CDbl(TxtTotal.Text))
                Envia_Email_Aprobadores(VELTEVIK_Obra, "Asignacion EP", "Asignacion EP", TxtNroContrato.Text, Val(TxtIdEPAdmin.Text))
                TxtEstadoAprobado.Text = aEstadoAprobado(1)
                If Llena_EstadoAprobado(VELTEVIK_Obra, "Asignacion EP") = aEstadoAprobado(2) Then TxtEstadoAprobado.Text = aEstadoAprobado(2) Else TxtEstadoAprobado.Text = aEstadoAprobado(1)
                ButtonAprobado.Enabled = True
            End If
        Else
            MsgBox("Documento Aprobado. Debe desaprobar para volver a enviar.")
            Exit Sub
        End If

        ' A document still in the first state, aEstadoDoc(0), moves to aEstadoDoc(1) on its first
        ' send, and that change is logged. Later sends leave the state as it is.
        If TxtEstado.Text = aEstadoDoc(0) Then
            TxtEstado.Text = aEstadoDoc(1)
            Graba_Estados("Asignacion EP", Val(TxtIdEPAdmin.Text), "Estado", TxtEstado.Text)
        End If

        ' Grabar runs after the state fields change so they are saved. If it fails, the note and
        ' the portal invitation are skipped.
        Grabar()
        If Not WGrabarOk Then Exit Sub
        Graba_Notas("Asignacion EP", Val(TxtIdEPAdmin.Text), "Enviar", "Envia Mail Aprobadores Asignacion Nº" & TxtNroContrato.Text & " Obra:" & VELTEVIK_Obra)
        MOD_AccionActual = "Editar"

        ' INVITACIONPORTAL runs only while FlagInvitacion is False, and its result is stored in
        ' the flag, so once it returns True later sends skip it.
        If FlagInvitacion = False Then FlagInvitacion = INVITACIONPORTAL(wRut, widper, 2, "Empresa", "EmpDesdeEP", VelteVik_DesdeParametros)
        MsgBox("Proceso terminado.")
    End Sub

    ''' <summary>
    ''' Runs the summing procedure for the current header, scoped by client and company. Any rows it
    ''' returns are not read here, and errors are only shown in a message box.
    ''' </summary>
    Private Sub Suma()
        Try
            Abre_Coneccion()
            Dim thisSQLcommand As SqlCommand
            Dim thisSQLdatareader As SqlDataReader
            thisSQLcommand = New SqlCommand
            thisSQLcommand.CommandText = "exec TORVEREX_epadmincabeza_Suma @Cliente,@Empresa,@IdEPAdmin"
            thisSQLcommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            thisSQLcommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            thisSQLcommand.Parameters.AddWithValue("@IdEPAdmin", TxtIdEPAdmin.Text)
            thisSQLcommand.Connection = Conn
            thisSQLdatareader = thisSQLcommand.ExecuteReader()
            Cierra_Coneccion()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Prints the header through a Crystal report whose file name depends on the approval state and
    ''' the site suffix, then shows it in FormInformes.
    ''' </summary>
    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click

        Dim rpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim SUBFORM As New FormInformes
        Dim IdPpto As Long
        Dim rutainf As String
        Try
            IdPpto = Lee_Presupuesto()
            ' Approved documents use the "CF" report. The suffix is empty when
            ' VELTEVIK_SiglaInternet is ".CL" in any case; otherwise its dots become underscores.
            ' For example, ".ar" gives "Imp_EPAsignacion_ar.rpt".
            If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
                rutainf = VELTEVIK_RutaInformes & "\Imp_EPAsignacionCF" & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"
            Else
                rutainf = VELTEVIK_RutaInformes & "\Imp_EPAsignacion" & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"
            End If
            ' If the suffixed file does not exist, the suffix is stripped, so
            ' "Imp_EPAsignacion_ar.rpt" falls back to "Imp_EPAsignacion.rpt". For ".CL" the search
            ' text is absent and the path stays unchanged.
            If Not File.Exists(rutainf) Then
                rutainf = Replace(rutainf, Replace(VELTEVIK_SiglaInternet, ".", "_").ToString & ".rpt", ".rpt")
            End If
            rpt.Load(rutainf)
            rpt.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

            Dim crtableLogoninfo As CrystalDecisions.Shared.TableLogOnInfo
            Dim crConnectionInfo As New CrystalDecisions.Shared.ConnectionInfo
            Dim CrTable As CrystalDecisions.CrystalReports.Engine.Table
            ' Each report table gets the same server, database and credentials, and its location
            ' is requalified as database.dbo.table so it reads from the configured database.
            For Each CrTable In rpt.Database.Tables
                With crConnectionInfo
                    .ServerName = VELTEVIK_Conn_ftp
                    .DatabaseName = VELTEVIK_Conn_bdatos
                    .UserID = VELTEVIK_Conn_usuario
                    .Password = VELTEVIK_Conn_clave
                End With
                crtableLogoninfo = CrTable.LogOnInfo
                crtableLogoninfo.ConnectionInfo = crConnectionInfo
                CrTable.ApplyLogOnInfo(crtableLogoninfo)
                CrTable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                CrTable.Location = VELTEVIK_Conn_bdatos & ".dbo." & CrTable.Name
            Next

            ' These names must match the report's parameters. IdPpto is 0 when the project has no
            ' work budget.
            rpt.SetParameterValue("@Cliente", VELTEVIK_Cliente)
            rpt.SetParameterValue("@Empresa", VELTEVIK_Empresa)
            rpt.SetParameterValue("@Obra", VELTEVIK_Obra)
            rpt.SetParameterValue("@IdEPAdmin", Val(TxtIdEPAdmin.Text))
            rpt.SetParameterValue("@IdPpto", IdPpto)
            SUBFORM.CrystalReportViewer1.ReportSource = rpt
            SUBFORM.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Returns the IdPptoTrabajo of the current project (VELTEVIK_Obra). It returns 0 both when no
    ''' row comes back and when the column is DBNull.
    ''' </summary>
    Private Function Lee_Presupuesto() As Long
        Dim IdPptoTra As Long
        Dim thisSQLcommand As SqlCommand
        Dim thisSQLdatareader As SqlDataReader
        Abre_Coneccion()
        thisSQLcommand = New SqlCommand
        thisSQLcommand.CommandText = "exec TORVEREX_mobras_Editar @Cliente,@Empresa,@Obra"
        thisSQLcommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        thisSQLcommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        thisSQLcommand.Parameters.AddWithValue("@Obra", VELTEVIK_Obra)
        thisSQLcommand.Connection = Conn
        thisSQLdatareader = thisSQLcommand.ExecuteReader()
        If thisSQLdatareader.Read = True Then
            IdPptoTra = IIf(System.DBNull.Value.Equals(thisSQLdatareader.Item("IdPptoTrabajo")), 0, thisSQLdatareader.Item("IdPptoTrabajo"))
        Else
            IdPptoTra = 0
        End If
        thisSQLdatareader.Close()
        Cierra_Coneccion()
        Return IdPptoTra
    End Function


    ''' <summary>
    ''' The payment-report subform receives the header id as text in LlaveActual, with LlaveActual2
    ''' set to 0.
    ''' </summary>
    Private Sub ButtonInformes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonInformes.Click
        Dim SUBFORM As New FormInfEPago
        VELTEVIK_LlaveActual = TxtIdEPAdmin.Text
        VELTEVIK_LlaveActual2 = 0
        SUBFORM.ShowDialog()
    End Sub

    ''' <summary>
    ''' Toggles Pendiente and Terminado on screen first, then saves the new state. "En digitacion"
    ''' is rejected, and any other text is saved unchanged.
    ''' </summary>
    Private Sub ButtonCambiaEstado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCambiaEstado.Click
        Dim estadoAnterior As String = TxtEstado.Text
        If TxtEstado.Text = "En digitacion" Then
            MsgBox("Asignacion en digitacion. Debe estar Pendiente o Terminado.")
            Exit Sub
        ElseIf TxtEstado.Text = "Pendiente" Then
            TxtEstado.Text = "Terminado"
        ElseIf TxtEstado.Text = "Terminado" Then
            TxtEstado.Text = "Pendiente"
        End If

        Try

            Abre_Coneccion()
            Dim thisSQLcommand As New SqlCommand("TORVEREX_epadmincabeza_GrabarEstado", Conn)
            thisSQLcommand.CommandType = Data.CommandType.StoredProcedure

            Dim parametro1 As New SqlParameter("@IdEPAdmin", SqlDbType.BigInt)
            parametro1.Value = Val(TxtIdEPAdmin.Text)
            thisSQLcommand.Parameters.Add(parametro1)

            Dim parametro12 As New SqlParameter("@Estado", SqlDbType.VarChar, 20)
            parametro12.Value = TxtEstado.Text
            thisSQLcommand.Parameters.Add(parametro12)

            thisSQLcommand.ExecuteReader()
            Cierra_Coneccion()
            Activa_Campos(3)

        Catch ex As Exception
            ' Restores the on-screen state when the save fails, so the form does not show a state
            ' the database never stored.
            TxtEstado.Text = estadoAnterior
            MsgBox(ex.ToString)
        End Try

    End Sub


    ''' <summary>
    ''' Warns when the percentage is below the maximum, then seeds a zero maximum with the
    ''' percentage. For example, percentage 10 and maximum 0 give no warning, and the maximum
    ''' becomes 10. The retention is then recalculated in every case.
    ''' </summary>
    Private Sub TxtRetencionPorc_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRetencionPorc.LostFocus
        If IsNumeric(TxtRetencionPorc.Text) And IsNumeric(TxtRetencionPorcMax.Text) Then
            If CDbl(TxtRetencionPorc.Text) < CDbl(TxtRetencionPorcMax.Text) Then
                MsgBox("Retención no debe ser menor a Retencion máxima")
            End If
            If IsNumeric(TxtRetencionPorcMax.Text) Then
                If TxtRetencionPorcMax.Text = 0 Then
                    TxtRetencionPorcMax.Text = TxtRetencionPorc.Text
                End If
            End If
        End If
        CALCULAR_retencion()
    End Sub

    Private Sub TxtRetencionPorcMax_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRetencionPorcMax.LostFocus
        CALCULAR_retencion()
    End Sub

    ''' <summary>
    ''' Retention is based on the maximum percentage, not TxtRetencionPorc: net 1000 with maximum 5
    ''' gives "50.00". Both fields must hold numbers, because CDbl throws otherwise.
    ''' </summary>
    Private Sub CALCULAR_retencion()
        TxtTotalRetencion.Text = (CDbl(TxtNeto.Text) * CDbl(TxtRetencionPorcMax.Text) / 100).ToString("N2")
    End Sub

    ''' <summary>
    ''' Total is net plus VAT minus VAT retention: 1000 + 100 - 20 gives "1,080.00" in the current
    ''' culture's format. It is recomputed when the VAT or VAT-retention field loses focus.
    ''' </summary>
    Private Sub CALCULAR_total()
        TxtTotal.Text = (CDbl(TxtNeto.Text) + CDbl(TxtIva.Text) - CDbl(TxtRetencionIva.Text)).ToString("N2")
    End Sub
    Private Sub TxtIva_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtIva.LostFocus
        CALCULAR_total()
    End Sub
    Private Sub TxtRetencionIva_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRetencionIva.LostFocus
        CALCULAR_total()
    End Sub

    ''' <summary>
    ''' The help window is opened modeless with Show, keyed by this form's name, so the user can
    ''' keep working while it is open.
    ''' </summary>
    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim SUBFORM As New FormAAyuda
        VELTEVIK_LlaveActual = "FormEEPAsignacion"
        SUBFORM.Show()
    End Sub

    ''' <summary>
    ''' Opens the glosas picker with key 12 in selection mode. Because varstr1 is cleared first,
    ''' cancelling leaves TxtMoneda empty, and calcularcambio then sets the rate to 1.
    ''' </summary>
    Private Sub ButtonAyudaMoneda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaMoneda.Click
        Dim SUBFORM As New FormBGlosas
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 12
        VELTEVIK_AccionActual = "Seleccionar"
        SUBFORM.ShowDialog()
        TxtMoneda.Text = VELTEVIK_varstr1
        calcularcambio()
    End Sub


    ''' <summary>
    ''' With a currency set, reads the rates for the emission date into the form fields parEmpresa,
    ''' parDoc and CambioAMonedaEmp, which Button6 also uses. If no row comes back, those fields
    ''' keep their previous values.
    ''' </summary>
    Private Sub calcularcambio()
        If TxtMoneda.Text <> "" Then
            Abre_Coneccion()
            Dim thisSQLcommand As SqlCommand
            Dim thisSQLdatareader As SqlDataReader
            thisSQLcommand = New SqlCommand
            thisSQLcommand.CommandText = "exec TORVEREX_calculacambiomoneda_seleccionar @Cliente,@Empresa,@Moneda,@Fecha"
            thisSQLcommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            thisSQLcommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            thisSQLcommand.Parameters.AddWithValue("@Moneda", TxtMoneda.Text)
            ' The date is sent as a short-date string, so its format follows the current culture.
            thisSQLcommand.Parameters.AddWithValue("@Fecha", FEmision.Value.ToShortDateString.ToString)
            thisSQLcommand.Connection = Conn
            thisSQLdatareader = thisSQLcommand.ExecuteReader()
            If thisSQLdatareader.Read = True Then
                parEmpresa = IIf(System.DBNull.Value.Equals(thisSQLdatareader.Item("parEmpresa")), "", thisSQLdatareader.Item("parEmpresa"))
                parDoc = IIf(System.DBNull.Value.Equals(thisSQLdatareader.Item("parDoc")), "", thisSQLdatareader.Item("parDoc"))
                CambioAMonedaEmp = IIf(System.DBNull.Value.Equals(thisSQLdatareader.Item("CombioAMonedaEmp")), "", thisSQLdatareader.Item("CombioAMonedaEmp"))
            End If
            thisSQLdatareader.Close()
            Cierra_Coneccion()

            ' A negative or blank company rate means no automatic rate was found, so the parity
            ' panel opens for manual entry.
            If Convert.ToString(CambioAMonedaEmp) = "" OrElse Val(CambioAMonedaEmp) < 0.0 Then
                txtParidad.Text = ""
                TxtCambio.Text = ""
                PanelParidadDoc.Visible = True
            Else
                ' Each value is assigned and then reformatted: the rate to 8 decimals, the parity
                ' to 6 and the company rate to 10.
                TxtCambio.Text = CDbl(parDoc)
                TxtCambio.Text = CDbl(TxtCambio.Text).ToString("N8")
                txtParidad.Text = CDbl(parDoc)
                txtParidad.Text = CDbl(txtParidad.Text).ToString("N6")
                TxtCambioAMonedaEmp.Text = CambioAMonedaEmp
                TxtCambioAMonedaEmp.Text = CDbl(TxtCambioAMonedaEmp.Text).ToString("N10")
            End If
        Else
            ' Without a currency the rate is fixed at 1, and the parity fields are left as they
            ' are.
            TxtCambio.Text = 1
        End If
    End Sub

    ''' <summary>
    ''' Applies a manually entered parity: the company rate is parity divided by parEmpresa, so 950
    ''' with parEmpresa 1 gives "950.00000000". parEmpresa comes from the last calcularcambio row.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        If Not IsNumeric(txtParidad.Text) Then
            MessageBox.Show("Ingrese valores numéricos")
        Else
            TxtCambioAMonedaEmp.Text = (CDbl(txtParidad.Text) / CDbl(parEmpresa)).ToString("N8")
            TxtCambio.Text = CDbl(txtParidad.Text).ToString("N8")
            PanelParidadDoc.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Rates are looked up by emission date, so every date change repeats the lookup.
    ''' </summary>
    Private Sub FEmision_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FEmision.ValueChanged
        calcularcambio()
    End Sub

    ''' <summary>
    ''' Uses the same Pendiente/Terminado toggle as ButtonCambiaEstado, but calls the terminar
    ''' procedure with client, company, user and date. It also restores the previous state on error.
    ''' </summary>
    Private Sub ButtonTerminar_Click(sender As Object, e As EventArgs) Handles ButtonTerminar.Click
        Dim estadoAnterior As String = TxtEstado.Text
        If TxtEstado.Text = "En digitacion" Then
            MsgBox("Asignacion en digitacion. Debe estar Pendiente o Terminado.")
            Exit Sub
        ElseIf TxtEstado.Text = "Pendiente" Then
            TxtEstado.Text = "Terminado"
        ElseIf TxtEstado.Text = "Terminado" Then
            TxtEstado.Text = "Pendiente"
        End If
        Try
            Abre_Coneccion()
            Dim thisSQLcommand As New SqlCommand("TORVEREX_epadmincabeza_terminar", Conn)
            thisSQLcommand.CommandType = Data.CommandType.StoredProcedure

            Dim parametro0 As New SqlParameter("@Cliente", SqlDbType.VarChar, 10)
            parametro0.Value = VELTEVIK_Cliente
            thisSQLcommand.Parameters.Add(parametro0)

            Dim parametro01 As New SqlParameter("@Empresa", SqlDbType.VarChar, 10)
            parametro01.Value = VELTEVIK_Empresa
            thisSQLcommand.Parameters.Add(parametro01)

            Dim parametro1 As New SqlParameter("@IdEPAdmin", SqlDbType.BigInt)
            parametro1.Value = Val(TxtIdEPAdmin.Text)
            thisSQLcommand.Parameters.Add(parametro1)

            Dim parametro2 As New SqlParameter("@Usuario", SqlDbType.VarChar, 20)
            parametro2.Value = VELTEVIK_Usuario
            thisSQLcommand.Parameters.Add(parametro2)

            Dim parametro4 As New SqlParameter("@Fecha", SqlDbType.VarChar, 10)
            parametro4.Value = VELTEVIK_Fecha
            thisSQLcommand.Parameters.Add(parametro4)

            thisSQLcommand.ExecuteReader()
            Cierra_Coneccion()
            Activa_Campos(3)

        Catch ex As Exception
            TxtEstado.Text = estadoAnterior
            MsgBox(ex.ToString)
        End Try
    End Sub

End Class
