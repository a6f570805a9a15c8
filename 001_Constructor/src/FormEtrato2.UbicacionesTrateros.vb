' Handles the buttons of FormEtrato2 that manage a record's location rows in DGVUbicac and worker
' rows in DGVTrateros, along with its notes, attachments, states, approval and area/partida
' lookup. Context reaches each dialog through shared VELTEVIK_ variables set just before
' ShowDialog, and picker results come back through the VELTEVIK_varstr and VELTEVIK_varnum
' variables, read just after it. When a detail change sets WModif_Detalle or WModif_Detalle1, a
' note is logged through Graba_Notas, the flag is cleared, and Llena_Campos runs. The area/partida
' lookup chains Llena_AreaPartida, Llena_Precio and Calcula_Unidad, so the unit price and factor
' come from the loaded quantities. Option Compare Text makes string equality case-insensitive, and
' Option Strict Off lets numbers be assigned straight to Text properties.
Option Compare Text
Option Strict Off
Option Explicit On
Partial Public Class FormEtrato2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Context goes to the edit form through the shared VELTEVIK_ variables, and VELTEVIK_LlaveActual = 0
    ''' marks a new record. CDbl throws when TxtFactor is not numeric.
    ''' </summary>
    Private Sub ButtonUbicNueva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUbicNueva.Click
        Dim MForm As FormETratoEdit = New FormETratoEdit()
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        ' The edit form gets the header id in VELTEVIK_LlaveActual2 and the trato type in
        ' VELTEVIK_LlaveActual3; the edit and worker handlers below use the same slots.
        VELTEVIK_LlaveActual2 = TxtIdTCabeza.Text
        VELTEVIK_LlaveActual3 = LblTipoTrato.Text
        VELTEVIK_LlaveActual4 = CDbl(TxtFactor.Text)
        MForm.ShowDialog()

        ' The flag is cleared after the note, so a later action on this form does not log the same
        ' change again.
        If WModif_Detalle = True Then
            Call Graba_Notas(LblTipoTrato.Text, Val(TxtIdTCabeza.Text), "Modif.Rec.", "Modifica Ubicacion de " & LblTipoTrato.Text & " Nº" & TxtNroTratoObra.Text & " Obra:" & TxtObra.Text)
            WModif_Detalle = False
        End If

        ' Llena_Campos runs whether or not the dialog reported a change.
        Call Llena_Campos()

    End Sub

    Private Sub ButtonUbicEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUbicEditar.Click

        Dim Mform As FormETratoEdit = New FormETratoEdit()

        ' Both checks are needed: CurrentCell is Nothing on an empty grid, and a current cell can
        ' exist without being selected; either case only shows the message.
        If Not IsNothing(DGVUbicac.CurrentCell) Then
            If DGVUbicac.CurrentCell.Selected = True Then

                VELTEVIK_AccionActual = "Editar"
                ' The key is read from the IdTDetalle column of the current cell's row, so it
                ' works whichever cell of that row is current.
                VELTEVIK_LlaveActual = DGVUbicac.Item("IdTDetalle", DGVUbicac.CurrentCell.RowIndex).Value
                ' KeyBuscar holds the same row key as VELTEVIK_LlaveActual.
                KeyBuscar = DGVUbicac.Item("IdTDetalle", DGVUbicac.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = TxtIdTCabeza.Text
                VELTEVIK_LlaveActual3 = LblTipoTrato.Text
                VELTEVIK_LlaveActual4 = CDbl(TxtFactor.Text)

                Mform.ShowDialog()

                If WModif_Detalle = True Then
                    Call Graba_Notas(LblTipoTrato.Text, Val(TxtIdTCabeza.Text), "Modif.Rec.", "Modifica Ubicacion de " & LblTipoTrato.Text & " Nº" & TxtNroTratoObra.Text & " Obra:" & TxtObra.Text)
                    WModif_Detalle = False
                End If

                Call Llena_Campos()

            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")

        End If
    End Sub

    Private Sub ButtonUbicBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUbicBorrar.Click

        If Not IsNothing(DGVUbicac.CurrentCell) Then
            If DGVUbicac.CurrentCell.Selected = True Then

                KeyBuscar = DGVUbicac.Item("IdTDetalle", DGVUbicac.CurrentCell.RowIndex).Value

                Dim result As DialogResult
                result = MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo)
                ' Answering No returns before any connection is opened, so nothing is deleted or
                ' logged.
                If result = vbNo Then
                    Exit Sub
                End If

                Call Abre_Coneccion(False)
                Dim MSqlCmd As New SqlClient.SqlCommand("TORVEREX_tratodetalle_Eliminar", Conn)
                MSqlCmd.CommandType = CommandType.StoredProcedure
                ' The key goes to the stored procedure as a BigInt parameter, read again from the
                ' grid row.
                Dim MParam1 As New SqlClient.SqlParameter("@IdTDetalle", SqlDbType.BigInt)
                MParam1.Value = DGVUbicac.Item("IdTDetalle", DGVUbicac.CurrentCell.RowIndex).Value
                MSqlCmd.Parameters.Add(MParam1)
                Try
                    ' A failed delete is only shown as a message, and the connection close
                    ' and reload below still run.
                    MSqlCmd.ExecuteReader()
                    ' The flag is set only when ExecuteReader does not throw, so a failed delete
                    ' writes no note.
                    WModif_Detalle = True
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try

                ' The connection is closed before Graba_Notas and Llena_Campos are called.
                Call Cierra_Coneccion()

                If WModif_Detalle = True Then
                    Call Graba_Notas(LblTipoTrato.Text, Val(TxtIdTCabeza.Text), "Modif.Rec.", "Modifica Ubicacion de " & LblTipoTrato.Text & " Nº" & TxtNroTratoObra.Text & " Obra:" & TxtObra.Text)
                    WModif_Detalle = False
                End If

                Call Llena_Campos()

            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If


    End Sub

    Private Sub ButtonTrNueva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTrNueva.Click

        Dim MForm As FormETratoPerEdit = New FormETratoPerEdit()
        VELTEVIK_AccionActual = "Nuevo"
        ' Zero again marks a new worker row, as it does for locations.
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = TxtIdTCabeza.Text
        VELTEVIK_LlaveActual3 = LblTipoTrato.Text
        ' The worker form gets the price in VELTEVIK_LlaveActual4 and the factor in VELTEVIK_LlaveActual5,
        ' whereas the location form gets the factor in VELTEVIK_LlaveActual4.
        VELTEVIK_LlaveActual4 = TxtPrecio.Text
        VELTEVIK_LlaveActual5 = CDbl(TxtFactor.Text)

        MForm.ShowDialog()

        ' Worker changes use their own flag, WModif_Detalle1, and log under the Modif.Tr. action
        ' rather than Modif.Rec.
        If WModif_Detalle1 = True Then
            Call Graba_Notas(LblTipoTrato.Text, Val(TxtIdTCabeza.Text), "Modif.Tr.", "Modifica Tratero de " & LblTipoTrato.Text & " Nº" & TxtNroTratoObra.Text & " Obra:" & TxtObra.Text)
            WModif_Detalle1 = False
        End If

        Call Llena_Campos()

    End Sub

    Private Sub ButtonTrEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTrEditar.Click

        Dim MForm As FormETratoPerEdit = New FormETratoPerEdit()

        If Not IsNothing(DGVTrateros.CurrentCell) Then
            If DGVTrateros.CurrentCell.Selected = True Then

                VELTEVIK_AccionActual = "Editar"
                ' The key comes from the IdTDetallePer column; KeyBuscar1 keeps the same value for
                ' worker rows that KeyBuscar keeps for locations.
                VELTEVIK_LlaveActual = DGVTrateros.Item("IdTDetallePer", DGVTrateros.CurrentCell.RowIndex).Value
                KeyBuscar1 = DGVTrateros.Item("IdTDetallePer", DGVTrateros.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = TxtIdTCabeza.Text
                VELTEVIK_LlaveActual3 = LblTipoTrato.Text
                VELTEVIK_LlaveActual4 = TxtPrecio.Text
                VELTEVIK_LlaveActual5 = CDbl(TxtFactor.Text)
                MForm.ShowDialog()

                If WModif_Detalle1 = True Then
                    Call Graba_Notas(LblTipoTrato.Text, Val(TxtIdTCabeza.Text), "Modif.Tr.", "Modifica Tratero de " & LblTipoTrato.Text & " Nº" & TxtNroTratoObra.Text & " Obra:" & TxtObra.Text)
                    WModif_Detalle1 = False
                End If

                Call Llena_Campos()

            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")

        End If


    End Sub

    Private Sub ButtonTrBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTrBorrar.Click

        If Not IsNothing(DGVTrateros.CurrentCell) Then
            If DGVTrateros.CurrentCell.Selected = True Then

                KeyBuscar1 = DGVTrateros.Item("IdTDetallePer", DGVTrateros.CurrentCell.RowIndex).Value

                Dim result As DialogResult
                result = MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo)
                If result = vbNo Then
                    Exit Sub
                End If

                Call Abre_Coneccion(False)
                Dim MSqlCmd As New SqlClient.SqlCommand("TORVEREX_tratodetalleper_Eliminar", Conn)
                MSqlCmd.CommandType = CommandType.StoredProcedure
                Dim MParam1 As New SqlClient.SqlParameter("@IdTDetalleper", SqlDbType.BigInt)
                MParam1.Value = DGVTrateros.Item("IdTDetallePer", DGVTrateros.CurrentCell.RowIndex).Value
                MSqlCmd.Parameters.Add(MParam1)
                Try
                    MSqlCmd.ExecuteReader()
                    ' As for locations, the flag is set only if the delete did not throw.
                    WModif_Detalle1 = True
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try

                Call Cierra_Coneccion()

                If WModif_Detalle1 = True Then
                    Call Graba_Notas(LblTipoTrato.Text, Val(TxtIdTCabeza.Text), "Modif.Tr.", "Modifica Tratero de " & LblTipoTrato.Text & " Nº" & TxtNroTratoObra.Text & " Obra:" & TxtObra.Text)
                    WModif_Detalle1 = False
                End If

                Call Llena_Campos()

            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If

    End Sub

    Private Sub ButtonAyudaRecibe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaRecibe.Click

        Dim MForm As FormBPersonas = New FormBPersonas()

        ' The result slots are reset first, so if the picker leaves them unchanged the fields get
        ' 0 and empty text instead of an earlier search's values.
        VELTEVIK_varnum1 = 0
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        ' Here VELTEVIK_LlaveActual carries the text Empleado rather than a numeric key.
        VELTEVIK_LlaveActual = "Empleado"
        VELTEVIK_LlaveActual3 = ""
        MForm.ShowDialog()

        TxtIdRecibe.Text = VELTEVIK_varnum1
        TxtRecibe.Text = VELTEVIK_varstr2

    End Sub

    Private Sub ButtonNotas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNotas.Click
        Dim MForm As FormEAuditoria = New FormEAuditoria()
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = LblTipoTrato.Text
        ' Val turns a blank or non-numeric header id into 0 instead of throwing, unlike the CDbl
        ' calls in the detail handlers.
        VELTEVIK_LlaveActual2 = Val(TxtIdTCabeza.Text)
        VELTEVIK_LlaveActual3 = ""
        VELTEVIK_LlaveActual4 = ""
        MForm.ShowDialog()
    End Sub

    Private Sub ButtonAdjuntos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdjuntos.Click
        Dim MForm As FormEAdjuntos = New FormEAdjuntos()
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = LblTipoTrato.Text
        VELTEVIK_LlaveActual2 = Val(TxtIdTCabeza.Text)
        ' Edit and delete rights in the attachments form are passed as the strings Si or No, taken
        ' from the Valida_Usuario results for F11 with 3 and 4.
        MForm.MOD_EDITA = IIf(Valida_Usuario("F11", 3) = True, "Si", "No")
        MForm.MOD_ELIMINA = IIf(Valida_Usuario("F11", 4) = True, "Si", "No")
        MForm.ShowDialog()
    End Sub

    Private Sub ButtonEstado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEstado.Click
        Dim MForm As FormEEstados = New FormEEstados()
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = LblTipoTrato.Text
        VELTEVIK_LlaveActual2 = Val(TxtIdTCabeza.Text)
        VELTEVIK_LlaveActual3 = Val(TxtNroTratoObra.Text)
        MForm.ShowDialog()
    End Sub

    Private Sub ButtonAprobado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAprobado.Click
        Dim MForm As FormEEstadosAprob = New FormEEstadosAprob()
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = LblTipoTrato.Text
        VELTEVIK_LlaveActual2 = Val(TxtIdTCabeza.Text)
        VELTEVIK_LlaveActual3 = Val(TxtNroTratoObra.Text)
        ' Option Compare Text makes the Terminado test case-insensitive, so terminado also yields
        ' No; every other state yields Si.
        VELTEVIK_LlaveActual4 = IIf(TxtEstado.Text = "Terminado", "No", "Si")
        VELTEVIK_LlaveActual5 = ""
        ' VELTEVIK_varstr1 is emptied first, so an empty value after the dialog means no state was
        ' chosen and nothing is saved.
        VELTEVIK_varstr1 = ""
        MForm.ShowDialog()

        If VELTEVIK_varstr1 <> "" Then
            ' Only a state that differs from the one shown is saved; choosing the current state
            ' again does nothing.
            If TxtEstadoAprobado.Text <> VELTEVIK_varstr1 Then
                TxtEstadoAprobado.Text = VELTEVIK_varstr1
                Call Grabar()
                ' If Grabar fails, mGrabarOk stops the note, but TxtEstadoAprobado already shows
                ' the new state.
                If Not mGrabarOk Then Exit Sub
                Call Graba_Notas(LblTipoTrato.Text, Val(TxtIdTCabeza.Text), "Aprobar", "Cambio de estado de aprobacion a " & TxtEstadoAprobado.Text & ". " & LblTipoTrato.Text & " Nº" & TxtNroTratoObra.Text & " Obra:" & TxtObra.Text)
            End If
        End If

    End Sub

    Private Sub ButtonEnviar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEnviar.Click

        ' Sending is refused once the record shows aEstadoAprobado(2), which the message treats as
        ' approved.
        If TxtEstadoAprobado.Text <> aEstadoAprobado(2) Then
            Call Graba_Aprobadores(TxtObra.Text, LblTipoTrato.Text, Val(TxtIdTCabeza.Text), TxtTotalUbic.Text)
            Call Envia_Email_Aprobadores(TxtObra.Text, "Tratos", "Tratos", TxtNroTratoObra.Text, Val(TxtIdTCabeza.Text))
            ' After sending, Llena_EstadoAprobado decides between aEstadoAprobado(2) and
            ' aEstadoAprobado(1); it is given VELTEVIK_Obra, while the approver calls above use
            ' TxtObra.Text.
            If Llena_EstadoAprobado(VELTEVIK_Obra, "Tratos") = aEstadoAprobado(2) Then
                TxtEstadoAprobado.Text = aEstadoAprobado(2)
            Else
                TxtEstadoAprobado.Text = aEstadoAprobado(1)
            End If
            ButtonAprobado.Enabled = True
        Else
            MsgBox("Documento Aprobado. Debe desaprobar para volver a enviar.")
            Exit Sub
        End If

        'HASTA QUE SE APRUEBE NO PUEDE SER TERMINADO
        If TxtEstado.Text = aEstadoDoc(0) Then
            ' A record still in aEstadoDoc(0) moves to aEstadoDoc(1), and the change is recorded
            ' with Graba_Estados; a record in any other state keeps its state.
            TxtEstado.Text = aEstadoDoc(1)
            Call Graba_Estados(LblTipoTrato.Text, Val(TxtIdTCabeza.Text), "Estado", TxtEstado.Text)
        End If

        ' Grabar runs after both status fields are set, so they are saved together.
        Call Grabar()
        Call Graba_Notas(LblTipoTrato.Text, Val(TxtIdTCabeza.Text), "Envia", "Envia mail Aprobadores " & LblTipoTrato.Text & " Nº" & TxtNroTratoObra.Text & " Obra:" & TxtObra.Text)
        MOD_AccionActual = "Editar"
        MsgBox("Proceso terminado.")

    End Sub

    Private Sub ButtonAyudaAreaPartida_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaAreaPartida.Click

        'Busco Id del Presupuesto de la Obra
        Dim MForm As FormBAreaPartidaRec3 = New FormBAreaPartidaRec3

        ' The work's budget id and UnidadTrato are read first; the unit goes into ComboTipoUnidad,
        ' which later decides how Calcula_Unidad derives price and factor.
        Call Abre_Coneccion(False)
        Dim MSqlCmdP As New SqlClient.SqlCommand()
        MSqlCmdP.CommandText = "exec TORVEREX_mobras_Editar @Cliente, @Empresa, @Obra"
        MSqlCmdP.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        MSqlCmdP.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        MSqlCmdP.Parameters.AddWithValue("@Obra", VELTEVIK_Obra)
        MSqlCmdP.Connection = Conn
        Dim MReaderP As SqlClient.SqlDataReader = MSqlCmdP.ExecuteReader()

        ' Only the first row is read; with no row, wppto is 0 and the method stops before the
        ' picker opens.
        If MReaderP.Read Then
            wppto = IIf(System.DBNull.Value.Equals(MReaderP.Item("IdPptoTrabajo")), 0, MReaderP.Item("IdPptoTrabajo"))
            ComboTipoUnidad.Text = IIf(System.DBNull.Value.Equals(MReaderP.Item("UnidadTrato")), "", MReaderP.Item("UnidadTrato"))
            MReaderP.Close()
            Call Cierra_Coneccion()
        Else
            wppto = 0
            ComboTipoUnidad.Text = ""
            MReaderP.Close()
            Call Cierra_Coneccion()
            MsgBox("No encontro Obra.")
            Exit Sub
        End If

        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        ' The picker gets the budget id in VELTEVIK_LlaveActual and returns the area code, partida
        ' and resource id as strings and the detail and analysis ids as numbers; clearing the
        ' slots first makes a cancelled pick yield empty or zero values.
        VELTEVIK_LlaveActual = wppto
        VELTEVIK_AccionActual = "Seleccionar"
        MForm.ShowDialog()

        TxtCodigoArea.Text = VELTEVIK_varstr1
        TxtPartida.Text = VELTEVIK_varstr2
        TxtIdRec.Text = VELTEVIK_varstr3
        TxtIdDet.Text = VELTEVIK_varnum1
        TxtIdAnalisis.Text = VELTEVIK_varnum2

        TxtNombreArea.Text = Nombre_de_Area(wppto, TxtCodigoArea.Text)
        TxtNombrePartida.Text = Nombre_de_Partida(wppto, TxtIdDet.Text)
        TxtNombre.Text = Nombre_de_Recurso(TxtIdRec.Text)
        TxtNotasRec.Text = Notas_de_Recurso(wppto, TxtPartida.Text, TxtIdAnalisis.Text)

        ' A closed partida clears the area, the partida and all three ids, while a failed state
        ' check clears only the area, the partida and IdDet; either way IdDet ends at 0 and the
        ' method stops at the Val test below.
        If CHEQUEA_ASIGNA_PARTIDAS(wppto, TxtPartida.Text) = False Then
            MsgBox("Partida Cerrada para consumos. No se puede imputar.")
            TxtCodigoArea.Text = ""
            TxtPartida.Text = ""
            TxtIdDet.Text = 0
            TxtIdRec.Text = ""
            TxtIdAnalisis.Text = 0
        Else
            'Chequea Estado
            Dim chkestado As Boolean = CHEQUEA_ESTADO_PARTIDAS(VELTEVIK_Cliente, VELTEVIK_Empresa, VELTEVIK_Obra, TxtCodigoArea.Text, TxtPartida.Text, "")
            ' chkestado is Boolean, so comparing it with 0 is True exactly when the check returned
            ' False.
            If chkestado = 0 Then
                TxtCodigoArea.Text = ""
                TxtPartida.Text = ""
                TxtIdDet.Text = 0
            End If

        End If

        ' Val also returns 0 when the picker returned nothing, so no detail lookup runs without a
        ' detail id.
        If Val(TxtIdDet.Text) = 0 Then
            Exit Sub
        End If

        ' Order matters: Llena_AreaPartida loads the quantities and TxtPrecioPpto that
        ' Calcula_Unidad multiplies, and Llena_Precio runs between the two.
        Call Llena_AreaPartida() 'Llenar los demas info del detalle

        Call Llena_Precio()

        Call Calcula_Unidad()

    End Sub

    Private Sub Calcula_Unidad()

        ' There are three unit types from aUnidadesCosto: index 0 copies the budget price with
        ' factor 1 and the resource unit name; index 1 multiplies by the resource quantity and
        ' shows the partida unit; index 2 also multiplies by the partida quantity and shows the
        ' area unit.
        If ComboTipoUnidad.Text = aUnidadesCosto(0) Then
            TxtPrecio.Text = TxtPrecioPpto.Text
            TxtFactor.Text = 1
            TxtNombreUnidad.Text = TxtUniRecurso.Text

        ElseIf ComboTipoUnidad.Text = aUnidadesCosto(1) Then

            ' With TxtPrecioPpto 10 and TxtCantRecurso 2.5, the price becomes 25 and the factor
            ' 2.5.
            TxtPrecio.Text = (CDbl(TxtPrecioPpto.Text) * CDbl(TxtCantRecurso.Text))
            TxtFactor.Text = CDbl(TxtCantRecurso.Text)
            TxtNombreUnidad.Text = TxtUniPartida.Text

        ElseIf ComboTipoUnidad.Text = aUnidadesCosto(2) Then
            ' Adding TxtCantPartida 4 to that example gives a factor of 10 and a price of 100.
            TxtPrecio.Text = (CDbl(TxtPrecioPpto.Text) * CDbl(TxtCantRecurso.Text) * CDbl(TxtCantPartida.Text))
            TxtFactor.Text = CDbl(TxtCantRecurso.Text) * CDbl(TxtCantPartida.Text)
            TxtNombreUnidad.Text = TxtUniArea.Text
        End If

        ' If ComboTipoUnidad matches none of the three, the price and factor keep their old values
        ' and are only reformatted; N2 shows 25 as 25.00. CDbl throws if a field is not numeric.
        TxtPrecio.Text = CDbl(TxtPrecio.Text).ToString("N2")
        TxtPrecioPpto.Text = CDbl(TxtPrecioPpto.Text).ToString("N2")

    End Sub

    Private Sub Llena_AreaPartida()

        ' Non-numeric ids become 0 before they are sent as parameters; TxtIdRec is sent as it
        ' stands.
        If Not IsNumeric(TxtIdDet.Text) Then
            TxtIdDet.Text = 0
        End If
        If Not IsNumeric(TxtIdAnalisis.Text) Then
            TxtIdAnalisis.Text = 0
        End If

        Dim MReader3 As SqlClient.SqlDataReader
        Call Abre_Coneccion(False)
        Dim MSqlCmd3 As New SqlClient.SqlCommand()
        MSqlCmd3.CommandText = "exec TORVEREX_epadmindetalle_Llenar @Cliente, @Empresa, @Obra, @CodigoArea, @Partida, @IdDet, @IdRec, @IdAnalisis"
        MSqlCmd3.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        MSqlCmd3.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        MSqlCmd3.Parameters.AddWithValue("@Obra", VELTEVIK_Obra)
        MSqlCmd3.Parameters.AddWithValue("@CodigoArea", TxtCodigoArea.Text)
        MSqlCmd3.Parameters.AddWithValue("@Partida", TxtPartida.Text)
        MSqlCmd3.Parameters.AddWithValue("@IdDet", TxtIdDet.Text)
        MSqlCmd3.Parameters.AddWithValue("@IdRec", TxtIdRec.Text)
        MSqlCmd3.Parameters.AddWithValue("@IdAnalisis", TxtIdAnalisis.Text)
        ' CommandTimeout is in seconds, so the procedure may run for over four hours before it
        ' times out.
        MSqlCmd3.CommandTimeout = 15000
        MSqlCmd3.Connection = Conn
        MReader3 = MSqlCmd3.ExecuteReader()

        ' Only the first row is used, and with no row the fields keep their previous values;
        ' DBNull gives empty text for units and 0 for quantities and price.
        If MReader3.Read Then

            TxtUniArea.Text = IIf(System.DBNull.Value.Equals(MReader3.Item("UnidadArea")), "", MReader3.Item("UnidadArea"))
            TxtCantArea.Text = IIf(System.DBNull.Value.Equals(MReader3.Item("CantidadArea")), 0, MReader3.Item("CantidadArea"))
            TxtUniPartida.Text = IIf(System.DBNull.Value.Equals(MReader3.Item("UnidadPartida")), "", MReader3.Item("UnidadPartida"))
            TxtCantPartida.Text = IIf(System.DBNull.Value.Equals(MReader3.Item("CantidadPartida")), 0, MReader3.Item("CantidadPartida"))

            TxtUniRecurso.Text = IIf(System.DBNull.Value.Equals(MReader3.Item("Unidad")), "", MReader3.Item("Unidad"))
            TxtCantRecurso.Text = IIf(System.DBNull.Value.Equals(MReader3.Item("CantidadRecurso")), 0, MReader3.Item("CantidadRecurso"))
            TxtPrecioPpto.Text = IIf(System.DBNull.Value.Equals(MReader3.Item("PrecioRec")), 0, MReader3.Item("PrecioRec"))

            ' Values are rewritten with four decimals, so 2.5 shows as 2.5000; Calcula_Unidad
            ' later parses them back with CDbl and shows the price with two.
            TxtCantArea.Text = CDbl(TxtCantArea.Text).ToString("N4")
            TxtCantPartida.Text = CDbl(TxtCantPartida.Text).ToString("N4")
            TxtCantRecurso.Text = CDbl(TxtCantRecurso.Text).ToString("N4")
            TxtPrecioPpto.Text = CDbl(TxtPrecioPpto.Text).ToString("N4")

        End If

        MReader3.Close()

        Call Cierra_Coneccion()

    End Sub

End Class
