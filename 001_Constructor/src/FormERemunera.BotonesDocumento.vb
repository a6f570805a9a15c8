' Maintains the detail lines of a payroll download document shown in this form: resource rows and
' Llss rows, its approval and sending flow, printing, and importing a month's data. The header id,
' document state and approval state live in the form's text boxes, and handlers read them with
' Val, so empty text becomes 0. Keys for the dialogs go through shared module-level variables that
' must be set before ShowDialog. After each change to detail rows the same order follows: run
' Suma, call Llena_Campos, and then, if the approval state is at index 1, reset it to index 0,
' delete the approvers and call Grabar.
Option Compare Text

Partial Public Class FormERemunera
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletes the selected resource row, identified by its IdRemunDet column, after a Yes/No
    ''' confirmation. It then logs a note if the modification flag is set, recalculates, and resets
    ''' a pending approval.
    ''' </summary>
    Private Sub ButtonRecBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecBorrar.Click
        If Not IsNothing(DGVRecursos.CurrentCell) Then 'Para que no genere una excepcion si no hay registro seleccionado
            If DGVRecursos.CurrentCell.Selected Then 'Para que no genere una excepcion si no hay registro seleccionado
                ' KeyBuscar is set before the confirmation, so it holds the row id even when the
                ' user answers No.
                KeyBuscar = DGVRecursos.Item("IdRemunDet", DGVRecursos.CurrentCell.RowIndex).Value
                If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Exit Sub
                End If

                Abre_Coneccion(False)
                ' The stored procedure receives only the row id, as a BigInt read from the same
                ' grid row as KeyBuscar.
                Dim CmdEjecutar As New SqlClient.SqlCommand("TORVEREX_remundetalle_Eliminar", Conn)

                Dim PRemunDet As SqlClient.SqlParameter
                CmdEjecutar.CommandType = CommandType.StoredProcedure
                PRemunDet = New SqlClient.SqlParameter("@IdRemunDet", SqlDbType.BigInt)
                PRemunDet.Value = DGVRecursos.Item("IdRemunDet", DGVRecursos.CurrentCell.RowIndex).Value
                CmdEjecutar.Parameters.Add(PRemunDet)

                Try
                    CmdEjecutar.ExecuteReader()
                Catch ex As Exception
                    MsgBox(ex.ToString)
                    Cierra_Coneccion()
                    Exit Sub
                End Try
                ' The connection is closed even when the delete fails. A failed delete leaves before
                ' the totals are recomputed below.
                Cierra_Coneccion()

                ' A note is written only while WModif_Detalle is True. The flag is then cleared so
                ' a later action does not log the same change again.
                If WModif_Detalle = True Then
                    Graba_Notas(aTipoDocAprobadores(15), Val(TxtIdRemun.Text), "Modif.Rec.", "Modifica Recursos de Descarga de Remuneraciones Nº" + TxtNroDocObra.Text + " Obra:" + TxtObra.Text)
                    WModif_Detalle = False
                End If

                ' Suma runs before Llena_Campos, so the fields are refilled after the server-side
                ' sum has run. If the document is approved, Suma returns at once and the fields
                ' are refilled unchanged.
                Suma()
                Llena_Campos()

                'Si esta aprobada la desaprueba.
                If TxtEstadoAprobado.Text = aEstadoAprobado(1) Then
                    ' Changing detail lines of a document whose approval state is at index 1 sends
                    ' it back to index 0. The approve button is disabled, the approvers recorded
                    ' for this document are deleted, and the header is saved, so the document must
                    ' be sent again.
                    TxtEstadoAprobado.Text = aEstadoAprobado(0)
                    ButtonAprobado.Enabled = False
                    Borra_Aprobadores(aTipoDocAprobadores(15), Val(TxtIdRemun.Text))
                    Grabar()
                End If
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub
    ''' <summary>
    ''' Opens the Llss edit dialog for the selected row, passing the row id, the header id and the
    ''' two sums as Single values through the shared variables.
    ''' </summary>
    Private Sub ButtonLlssEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLlssEditar.Click
        Dim Dform As New FormERemuneraLlssEdit

        ' Non-numeric sums are replaced by 0 so the CSng calls below cannot throw. For example, an
        ' empty TxtSumaReal becomes "0", and CSng then gives 0.
        If Not IsNumeric(TxtSumaProy.Text) Then TxtSumaProy.Text = 0
        If Not IsNumeric(TxtSumaReal.Text) Then TxtSumaReal.Text = 0

        If Not IsNothing(DGVLlss.CurrentCell) Then 'Para que no genere una excepcion si no hay registro seleccionado
            If DGVLlss.CurrentCell.Selected Then 'Para que no genere una excepcion si no hay registro seleccionado
                ' The dialog reads its inputs from these shared VELTEVIK_ values. They must be set
                ' before ShowDialog.
                VELTEVIK_AccionActual = "Editar" 'Guarda parametro para el otro form
                VELTEVIK_LlaveActual = DGVLlss.Item("IdRemunLlss1", DGVLlss.CurrentCell.RowIndex).Value
                ' KeyBuscar1 keeps the same row id that the dialog receives, the same way the
                ' delete handlers use it.
                KeyBuscar1 = DGVLlss.Item("IdRemunLlss1", DGVLlss.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = Val(TxtIdRemun.Text)
                VELTEVIK_LlaveActual3 = CSng(TxtSumaProy.Text)
                VELTEVIK_LlaveActual4 = CSng(TxtSumaReal.Text)
                ' ShowDialog blocks until the dialog closes. Its result is not checked, so the
                ' note, Suma, refill and approval reset below run even if the user cancels.
                Dform.ShowDialog()

                If WModif_Detalle = True Then
                    Graba_Notas(aTipoDocAprobadores(15), Val(TxtIdRemun.Text), "Modif.Llss.", "Modifica Llss. de Descarga de Remuneraciones Nº" + TxtNroDocObra.Text + " Obra:" + TxtObra.Text)
                    WModif_Detalle = False
                End If

                Suma()
                Llena_Campos()

                'Si esta aprobada la desaprueba.
                If TxtEstadoAprobado.Text = aEstadoAprobado(1) Then
                    TxtEstadoAprobado.Text = aEstadoAprobado(0)
                    ButtonAprobado.Enabled = False
                    Borra_Aprobadores(aTipoDocAprobadores(15), Val(TxtIdRemun.Text))
                    Grabar()
                End If
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub
    ''' <summary>
    ''' Opens the audit notes dialog for this document, keyed by the document type at index 15 and
    ''' the header id. The third and fourth keys are cleared so values left there by an earlier
    ''' dialog are not passed on.
    ''' </summary>
    Private Sub ButtonNotas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNotas.Click
        Dim Dform As New FormEAuditoria
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = aTipoDocAprobadores(15)
        VELTEVIK_LlaveActual2 = Val(TxtIdRemun.Text)
        VELTEVIK_LlaveActual3 = ""
        VELTEVIK_LlaveActual4 = ""
        Dform.ShowDialog()
    End Sub
    ''' <summary>
    ''' The attachments dialog gets its edit and delete rights as "Si" or "No" strings, taken from
    ''' Valida_Usuario for "F29" at levels 3 and 4.
    ''' </summary>
    Private Sub ButtonAdjuntos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdjuntos.Click
        Dim Dform As New FormEAdjuntos
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = aTipoDocAprobadores(15)
        VELTEVIK_LlaveActual2 = Val(TxtIdRemun.Text)
        Dform.MOD_EDITA = IIf(Valida_Usuario("F29", 3), "Si", "No")
        Dform.MOD_ELIMINA = IIf(Valida_Usuario("F29", 4), "Si", "No")
        Dform.ShowDialog()
    End Sub
    ''' <summary>
    ''' Sending is refused while TxtIdLibroCabeza holds a nonzero number. An empty or non-numeric
    ''' value gives Val 0 and lets the send go ahead.
    ''' </summary>
    Private Sub ButtonEnviar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEnviar.Click

        'Si esta exportado a contabilidad.
        If Val(TxtIdLibroCabeza.Text) <> 0 Then
            MsgBox("Documento exportado a Contabilidad. Debe eliminar exportacion para continuar.")
            Exit Sub
        End If

        Enviar()
    End Sub
    ''' <summary>
    ''' Unless the approval state is at index 2, this records the approvers with the real total,
    ''' emails them, marks the state as index 1 and enables the approve button. At index 2 it only
    ''' shows a message and returns, without saving anything.
    ''' </summary>
    Private Sub Enviar()
        'Si esta aprobada no puede enviar
        If TxtEstadoAprobado.Text <> aEstadoAprobado(2) Then
            Graba_Aprobadores(TxtObra.Text,
                              aTipoDocAprobadores(15),
                              Val(TxtIdRemun.Text),
                              TxtTotalReal.Text)
            Envia_Email_Aprobadores(TxtObra.Text,
                                    aTipoDocAprobadores(15),
                                    aTipoDocAprobadores(15),
                                    TxtNroDocObra.Text,
                                    Val(TxtIdRemun.Text))
            ' The state is first set to index 1 and then overwritten with what
            ' Llena_EstadoAprobado reports. It ends at index 2 only when that call returns the
            ' index 2 value, and at index 1 otherwise.
            TxtEstadoAprobado.Text = aEstadoAprobado(1)

            'Revisa si ya esta aprobado
            If Llena_EstadoAprobado(VELTEVIK_Obra, aTipoDocAprobadores(15)) = aEstadoAprobado(2) Then
                TxtEstadoAprobado.Text = aEstadoAprobado(2)
            Else
                TxtEstadoAprobado.Text = aEstadoAprobado(1)
            End If

            ButtonAprobado.Enabled = True
        Else
            MsgBox("Documento Aprobado. Debe desaprobar para volver a enviar.")
            Exit Sub
        End If

        'Busca y cambia lo diferentes indicadores
        If TxtEstadoDoc.Text = aEstadoDoc(0) Then 'Cambia solo si es ingresado.
            ' Only a document whose state is at index 0 moves to index 1, and that change is
            ' recorded through Graba_Estados. Documents already in a later state keep it.
            TxtEstadoDoc.Text = aEstadoDoc(1)
            Graba_Estados(aTipoDocAprobadores(15), Val(TxtIdRemun.Text), "Estado", TxtEstadoDoc.Text)
        End If

        ' Grabar runs after both text boxes have their new states, so the saved header holds the
        ' updated approval state and document state.
        Grabar()
        Graba_Notas(aTipoDocAprobadores(15), Val(TxtIdRemun.Text), "Enviar", "Envia Mail Aprobadores de Descarga de Remuneraciones Nº" + TxtNroDocObra.Text + " Obra:" + TxtObra.Text)
        ' After a send the form is set to edit mode, so later saves treat the document as
        ' existing.
        MOD_AccionActual = "Editar"
        MsgBox("Proceso terminado.")
    End Sub
    ''' <summary>
    ''' Runs the header summing procedure for the current client, company and header id. It does
    ''' nothing while the approval state is at index 2, so approved documents keep their stored
    ''' sums.
    ''' </summary>
    Private Sub Suma()
        'Si esta aprobada no puede enviar
        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            Exit Sub
        End If

        Try
            Abre_Coneccion(False)
            Dim Cmd As New SqlClient.SqlCommand
            Cmd.CommandText = "exec TORVEREX_remuncabeza_Suma @Cliente, @Empresa, @IdRemun"
            ' Concatenating "" turns a Nothing client or company into an empty string, so
            ' AddWithValue never receives Nothing.
            Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            Cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            ' The header id is passed as the raw text box text, not through Val as the other
            ' handlers do.
            Cmd.Parameters.AddWithValue("@IdRemun", TxtIdRemun.Text)
            Cmd.Connection = Conn
            Cmd.ExecuteReader()
            Cierra_Coneccion()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Loads the print report from the reports folder and points every table at the configured
    ''' server and database. It then fills the three parameters and shows the report in a
    ''' FormInformes viewer.
    ''' </summary>
    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click

        Dim Rpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim Frm As New FormInformes

        Dim Rpt1 As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim Frm1 As New FormInformes


        Rpt1.Load(VELTEVIK_RutaInformes + "\Imp_DRemuneraciones.rpt")
        Rpt1.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
        Dim conInfo As New CrystalDecisions.Shared.ConnectionInfo
        ' Every table in the report gets the same logon data, so each query in the report runs
        ' against the database set in the shared connection values.
        For Each table As CrystalDecisions.CrystalReports.Engine.Table In Rpt1.Database.Tables
            With conInfo
                .ServerName = VELTEVIK_Conn_ftp
                .DatabaseName = VELTEVIK_Conn_bdatos
                .UserID = VELTEVIK_Conn_usuario
                .Password = VELTEVIK_Conn_clave
            End With
            Dim tableLogonInfo As CrystalDecisions.Shared.TableLogOnInfo = table.LogOnInfo
            tableLogonInfo.ConnectionInfo = conInfo
            table.ApplyLogOnInfo(tableLogonInfo)
            table.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            ' The table location is rewritten to database.dbo.table. For example, a database named
            ' Nomina and a table named Remun give Nomina.dbo.Remun.
            table.Location = VELTEVIK_Conn_bdatos & ".dbo." & table.Name
        Next
        ' The report reads its data with the same client, company and header id that Suma passes
        ' to its procedure.
        Rpt1.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        Rpt1.SetParameterValue("@Empresa", VELTEVIK_Empresa)
        Rpt1.SetParameterValue("@IdRemun", TxtIdRemun.Text)

        Frm1.CrystalReportViewer1.ReportSource = Rpt1
        Frm1.ShowDialog()

    End Sub
    ''' <summary>
    ''' Opens the state history dialog. The third key is Val of the document number, so a
    ''' non-numeric number becomes 0.
    ''' </summary>
    Private Sub ButtonEstado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEstado.Click
        Dim Dform As New FormEEstados
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = aTipoDocAprobadores(15)
        VELTEVIK_LlaveActual2 = Val(TxtIdRemun.Text)
        VELTEVIK_LlaveActual3 = Val(TxtNroDocObra.Text)
        Dform.ShowDialog()
    End Sub
    ''' <summary>
    ''' Opens the approval state dialog. The fourth key is "No" when the document state is
    ''' "Terminado", compared without case because of Option Compare Text, and "Si" otherwise.
    ''' </summary>
    Private Sub ButtonAprobado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAprobado.Click

        Dim Dform As New FormEEstadosAprob
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = aTipoDocAprobadores(15)
        VELTEVIK_LlaveActual2 = Val(TxtIdRemun.Text)
        VELTEVIK_LlaveActual3 = Val(TxtNroDocObra.Text)
        VELTEVIK_LlaveActual4 = IIf(TxtEstadoDoc.Text = "Terminado", "No", "Si")
        VELTEVIK_LlaveActual5 = ""
        ' VELTEVIK_varstr1 is cleared first, so an empty value after the dialog means no state was
        ' chosen.
        VELTEVIK_varstr1 = ""

        Dform.ShowDialog()
        ' Only a state that was chosen and differs from the current one is saved and logged.
        ' Choosing the same state leaves the header untouched.
        If VELTEVIK_varstr1 <> "" Then
            If TxtEstadoAprobado.Text <> VELTEVIK_varstr1 Then
                TxtEstadoAprobado.Text = VELTEVIK_varstr1
                Grabar()
                Graba_Notas(aTipoDocAprobadores(15),
                            Val(TxtIdRemun.Text),
                            "Aprobar",
                            "Cambio de estado de aprobacion a " + TxtEstadoAprobado.Text + ". Descarga de Remuneraciones Nº" + TxtNroDocObra.Text + " Obra:" + TxtObra.Text)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs the Llss fetch procedure for this header, then sums, refills and resets a pending
    ''' approval. It is refused while the approval state is at index 2.
    ''' </summary>
    Private Sub ButtonTraerLlss_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTraerLlss.Click
        'Si esta aprobada no puede enviar
        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. No se puede continuar.")
            Exit Sub
        End If
        Try
            Abre_Coneccion(False)
            Dim Cmd As New SqlClient.SqlCommand
            ' The header id is appended as a number. For example, "37" gives "... 37", and empty
            ' or non-numeric text gives 0. Val keeps only the leading digits, so "12abc" gives 12.
            Cmd.CommandText = String.Format("exec TORVEREX_remunllss_Traerllss " & Val(TxtIdRemun.Text))
            Cmd.Connection = Conn
            Cmd.ExecuteReader()
            Cierra_Coneccion()

            Suma()
            Llena_Campos()

            'Si esta aprobada la desaprueba.
            If TxtEstadoAprobado.Text = aEstadoAprobado(1) Then
                TxtEstadoAprobado.Text = aEstadoAprobado(0)
                ButtonAprobado.Enabled = False
                Borra_Aprobadores(aTipoDocAprobadores(15), Val(TxtIdRemun.Text))
                Grabar()
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


    End Sub
    ''' <summary>
    ''' Same flow as the Llss fetch, but it runs the procedure that fills the detail from the
    ''' previous download for this header.
    ''' </summary>
    Private Sub ButtonLlenarAnterior_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLlenarAnterior.Click
        'Si esta aprobada no puede enviar
        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. No se puede continuar.")
            Exit Sub
        End If

        Try

            Abre_Coneccion(False)
            Dim Cmd As New SqlClient.SqlCommand
            Cmd.CommandText = String.Format("exec TORVEREX_remundetalle_TraerAnterior " & Val(TxtIdRemun.Text))
            Cmd.Connection = Conn
            Cmd.ExecuteReader()
            Cierra_Coneccion()
            Suma()
            Llena_Campos()

            'Si esta aprobada la desaprueba.
            If TxtEstadoAprobado.Text = aEstadoAprobado(1) Then
                TxtEstadoAprobado.Text = aEstadoAprobado(0)
                ButtonAprobado.Enabled = False
                Borra_Aprobadores(aTipoDocAprobadores(15), Val(TxtIdRemun.Text))
                Grabar()
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


    End Sub
    ''' <summary>
    ''' Deletes the selected Llss row, identified by its IdRemunLlss1 column, with the same
    ''' confirmation, note, recalculation and approval reset as the resource delete.
    ''' </summary>
    Private Sub ButtonLlssBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLlssBorrar.Click
        If Not IsNothing(DGVLlss.CurrentCell) Then 'Para que no genere una excepcion si no hay registro seleccionado
            If DGVLlss.CurrentCell.Selected Then 'Para que no genere una excepcion si no hay registro seleccionado
                KeyBuscar1 = DGVLlss.Item("IdRemunLlss1", DGVLlss.CurrentCell.RowIndex).Value
                If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Exit Sub
                End If

                Abre_Coneccion(False)
                Dim CmdEjecutar As New SqlClient.SqlCommand("TORVEREX_remunllss_Eliminar", Conn)

                Dim PRemunLlss As SqlClient.SqlParameter
                CmdEjecutar.CommandType = CommandType.StoredProcedure
                PRemunLlss = New SqlClient.SqlParameter("@IdRemunLlss", SqlDbType.BigInt)
                PRemunLlss.Value = DGVLlss.Item("IdRemunLlss1", DGVLlss.CurrentCell.RowIndex).Value
                CmdEjecutar.Parameters.Add(PRemunLlss)

                Try
                    CmdEjecutar.ExecuteReader()
                Catch ex As Exception
                    MsgBox(ex.ToString)
                    Cierra_Coneccion()
                    Exit Sub
                End Try
                Cierra_Coneccion()

                If WModif_Detalle = True Then
                    Graba_Notas(aTipoDocAprobadores(15), Val(TxtIdRemun.Text), "Modif.Llss.", "Modifica Llss. de Descarga de Remuneraciones Nº" + TxtNroDocObra.Text + " Obra:" + TxtObra.Text)
                    WModif_Detalle = False
                End If

                Suma()
                Llena_Campos()

                'Si esta aprobada la desaprueba.
                If TxtEstadoAprobado.Text = aEstadoAprobado(1) Then
                    TxtEstadoAprobado.Text = aEstadoAprobado(0)
                    ButtonAprobado.Enabled = False
                    Borra_Aprobadores(aTipoDocAprobadores(15), Val(TxtIdRemun.Text))
                    Grabar()
                End If
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub
    ''' <summary>
    ''' Imports the month given by the shared date into this download, replacing its current lines.
    ''' The import is refused while the document is approved or exported to accounting.
    ''' </summary>
    Private Sub botonimportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles botonimportar.Click

        'Si esta aprobada no puede enviar
        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. No se puede continuar.")
            Exit Sub
        End If

        'Si esta exportado a contabilidad.
        If Val(TxtIdLibroCabeza.Text) <> 0 Then
            MsgBox("Documento exportado a Contabilidad. Debe eliminar exportacion para continuar.")
            Exit Sub
        End If

        ' A header id of 0 (empty or non-numeric text) skips the whole import without any message.
        If Val(TxtIdRemun.Text) <> 0 Then
            ' The period comes from VELTEVIK_Fecha and is shown as month/year in the prompt. Existing
            ' lines of this download are removed by the import.
            If MsgBox("Esta opción eliminara los registros de la actual descarga. ¿ Esta seguro de Importar: " + Month(VELTEVIK_Fecha).ToString + "/" + Year(VELTEVIK_Fecha).ToString, MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If
            Try
                Abre_Coneccion(False)
                Dim CmdEjecutar As New SqlClient.SqlCommand("torverex_remDescargaRemu_Grabar", Conn)

                Dim PCliente As SqlClient.SqlParameter
                Dim PEmpresa As SqlClient.SqlParameter
                Dim PObra As SqlClient.SqlParameter
                Dim PMes As SqlClient.SqlParameter
                Dim PAno As SqlClient.SqlParameter
                Dim PIdCabezera As SqlClient.SqlParameter
                CmdEjecutar.CommandType = CommandType.StoredProcedure
                ' The timeout is in seconds, so 15000 allows a little over four hours.
                CmdEjecutar.CommandTimeout = 15000  'para que no salte el timeout del mesage box

                PCliente = New SqlClient.SqlParameter("@Cliente", SqlDbType.VarChar, 10)
                PCliente.Value = VELTEVIK_Cliente
                CmdEjecutar.Parameters.Add(PCliente)
                PEmpresa = New SqlClient.SqlParameter("@Empresa", SqlDbType.VarChar, 10)
                PEmpresa.Value = VELTEVIK_Empresa
                CmdEjecutar.Parameters.Add(PEmpresa)
                PObra = New SqlClient.SqlParameter("@Obra", SqlDbType.VarChar, 20)
                PObra.Value = VELTEVIK_Obra
                CmdEjecutar.Parameters.Add(PObra)
                ' Year and month are split from the shared date. For example, any date in March
                ' sends @mes 3 together with that date's year.
                PAno = New SqlClient.SqlParameter("@ano", SqlDbType.BigInt)
                PAno.Value = Year(VELTEVIK_Fecha)
                CmdEjecutar.Parameters.Add(PAno)
                PMes = New SqlClient.SqlParameter("@mes", SqlDbType.BigInt)
                PMes.Value = Month(VELTEVIK_Fecha)
                CmdEjecutar.Parameters.Add(PMes)
                PIdCabezera = New SqlClient.SqlParameter("@Idcabezera", SqlDbType.BigInt)
                PIdCabezera.Value = Val(TxtIdRemun.Text)
                CmdEjecutar.Parameters.Add(PIdCabezera)

                CmdEjecutar.ExecuteReader()
                ' The success message appears right after the procedure finishes, before Suma and
                ' the refill run.
                MsgBox("Se realizo Importacion con Exito")

                Suma()
                Llena_Campos()

            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
            ' The connection is closed after the Try block, so it is closed whether the import
            ' succeeded or failed.
            Cierra_Coneccion()
        End If
    End Sub
End Class
