' Handles the buttons that add, edit and delete rows of the two detail grids (ubicaciones and
' trateros), open the related dialogs, and send the trato for approval. Inputs go to each dialog
' through shared VELTEVIK_ values set just before ShowDialog. Results come back through shared
' flags (WModif_Detalle, WModif_Detalle1) or VELTEVIK_varnum1/VELTEVIK_varstr values. After any
' detail action the handler logs a note if the flag is set, reloads with Llena_Campos, and, if the
' approval state equals aEstadoAprobado(1), resets it to aEstadoAprobado(0), deletes the approvers
' and saves. Option Compare Text makes every string comparison here, including the "FP" prefix and
' the state checks, ignore case.
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class FormETrato
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the ubicacion editor to add a row: key 0 marks a new row, and the header id, trato
    ''' type and factor are passed in the shared values. CDbl needs TxtFactor to hold a number, or
    ''' the conversion throws before the dialog opens.
    ''' </summary>
    Private Sub ButtonUbicNueva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUbicNueva.Click
        Dim MiForm As FormETratoEdit = New FormETratoEdit
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        ' The shared VELTEVIK_ values are set right before ShowDialog. Opening any other form that sets
        ' them in between would replace them.
        VELTEVIK_LlaveActual2 = TxtIdTCabeza.Text
        VELTEVIK_LlaveActual3 = LblTipoTrato.Text
        VELTEVIK_LlaveActual4 = CDbl(TxtFactor.Text)
        MiForm.ShowDialog()

        ' The flag is read after the modal dialog closes. It is cleared after the note is written
        ' so the next action starts from False.
        If WModif_Detalle = True Then
            Graba_Notas(LblTipoTrato.Text, Val(TxtIdTCabeza.Text), "Modif.Rec.", "Modifica Ubicacion de " & LblTipoTrato.Text & " Nº" & TxtNroTratoObra.Text & " Obra:" & TxtObra.Text)
            WModif_Detalle = False
        End If

        ' The reload runs before the approval check, so the check reads whatever state the reload
        ' leaves in TxtEstadoAprobado.
        Llena_Campos()


        ' This reset does not depend on the flag, so it runs even when the dialog saved nothing.
        ' It disables approval and deletes the approvers, so the trato must be sent again through
        ' ButtonEnviar_Click, which re-enables the button.
        If TxtEstadoAprobado.Text = aEstadoAprobado(1) Then
            TxtEstadoAprobado.Text = aEstadoAprobado(0)
            ButtonAprobado.Enabled = False
            ' Mid takes the first two characters. With Option Compare Text, "fp" matches too.
            ' Modes starting with FP use aTipoDocAprobadores(29) as the approver document type
            ' instead of LblTipoTrato. ButtonAprobado_Click and ButtonEnviar_Click make the same
            ' choice, so all of them must stay in step.
            If Mid(ComboModoTrato.Text, 1, 2) = "FP" Then
                Borra_Aprobadores(aTipoDocAprobadores(29), Val(TxtIdTCabeza.Text))
            Else
                Borra_Aprobadores(LblTipoTrato.Text, Val(TxtIdTCabeza.Text))
            End If
            ' Saves the header so the reset approval state is stored along with the deleted
            ' approvers.
            Grabar()
        End If

    End Sub

    ''' <summary>
    ''' Same flow as adding, except the key is the IdTDetalle of the current row. Both checks must
    ''' pass or the user is asked to select a row.
    ''' </summary>
    Private Sub ButtonUbicEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUbicEditar.Click
        Dim MiForm As FormETratoEdit = New FormETratoEdit

        'No hace fila current si datagrid esta en Nothing.
        If Not IsNothing(Me.DGVUbicac.CurrentCell) Then
            'No hace la primera pasada con current cell en 0.
            If Me.DGVUbicac.CurrentCell.Selected = True Then
                ' The row key also goes into KeyBuscar, a shared value that this file never reads.
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVUbicac.Item("IdTDetalle", DGVUbicac.CurrentCell.RowIndex).Value
                KeyBuscar = DGVUbicac.Item("IdTDetalle", DGVUbicac.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = TxtIdTCabeza.Text
                VELTEVIK_LlaveActual3 = LblTipoTrato.Text
                VELTEVIK_LlaveActual4 = CDbl(TxtFactor.Text)
                MiForm.ShowDialog()

                If WModif_Detalle = True Then
                    Graba_Notas(LblTipoTrato.Text, Val(TxtIdTCabeza.Text), "Modif.Rec.", "Modifica Ubicacion de " & LblTipoTrato.Text & " Nº" & TxtNroTratoObra.Text & " Obra:" & TxtObra.Text)
                    WModif_Detalle = False
                End If

                Llena_Campos()

                If TxtEstadoAprobado.Text = aEstadoAprobado(1) Then
                    TxtEstadoAprobado.Text = aEstadoAprobado(0)
                    ButtonAprobado.Enabled = False
                    If Mid(ComboModoTrato.Text, 1, 2) = "FP" Then
                        Borra_Aprobadores(aTipoDocAprobadores(29), Val(TxtIdTCabeza.Text))
                    Else
                        Borra_Aprobadores(LblTipoTrato.Text, Val(TxtIdTCabeza.Text))
                    End If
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
    ''' Deletes the selected ubicacion through a stored procedure, then follows the same note,
    ''' reload and approval-reset path as the editor buttons.
    ''' </summary>
    Private Sub ButtonUbicBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUbicBorrar.Click
        Dim Cmd As SqlCommand
        Dim cParam As SqlParameter

        'No hace fila current si datagrid esta en Nothing.
        If Not IsNothing(Me.DGVUbicac.CurrentCell) Then
            'No hace la primera pasada con current cell en 0.
            If Me.DGVUbicac.CurrentCell.Selected = True Then
                KeyBuscar = DGVUbicac.Item("IdTDetalle", DGVUbicac.CurrentCell.RowIndex).Value
                ' Answering No returns before any connection is opened or anything is deleted.
                If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = vbNo Then
                    Exit Sub
                End If

                ' Abre_Coneccion prepares the shared Conn used by the command. Cierra_Coneccion
                ' follows the Try block, so it runs whether the delete fails or succeeds.
                Abre_Coneccion(False)

                Cmd = New SqlCommand("TORVEREX_tratodetalle_Eliminar", Conn)
                Cmd.CommandType = CommandType.StoredProcedure

                cParam = New SqlParameter("@IdTDetalle", SqlDbType.BigInt)
                ' The id is read again from the current row. It is the same value stored in
                ' KeyBuscar above, sent as BigInt.
                cParam.Value = DGVUbicac.Item("IdTDetalle", DGVUbicac.CurrentCell.RowIndex).Value
                Cmd.Parameters.Add(cParam)

                Try
                    ' A failed delete is only shown in a message. The refresh and approval reset
                    ' below still run; a delete sets the note's flag, which a failed one leaves as it was.
                    Cmd.ExecuteReader()
                    WModif_Detalle = True
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
                Cierra_Coneccion()

                If WModif_Detalle = True Then
                    Graba_Notas(LblTipoTrato.Text, Val(TxtIdTCabeza.Text), "Modif.Rec.", "Modifica Ubicacion de " & LblTipoTrato.Text & " Nº" & TxtNroTratoObra.Text & " Obra:" & TxtObra.Text)
                    WModif_Detalle = False
                End If

                ' Runs even after a failed delete, so the grid is reloaded from the database
                ' either way.
                Llena_Campos()

                ' As in the editor handlers, this reset is not tied to the delete succeeding.
                If TxtEstadoAprobado.Text = aEstadoAprobado(1) Then
                    TxtEstadoAprobado.Text = aEstadoAprobado(0)
                    ButtonAprobado.Enabled = False
                    If Mid(ComboModoTrato.Text, 1, 2) = "FP" Then
                        Borra_Aprobadores(aTipoDocAprobadores(29), Val(TxtIdTCabeza.Text))
                    Else
                        Borra_Aprobadores(LblTipoTrato.Text, Val(TxtIdTCabeza.Text))
                    End If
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
    ''' Opens the tratero editor to add a row. Unlike the ubicacion editor, LlaveActual4 carries
    ''' TxtPrecio.Text and the factor moves to LlaveActual5, so the dialogs read their inputs from
    ''' different slots. This path uses its own flag, WModif_Detalle1, and the note type
    ''' "Modif.Tr.".
    ''' </summary>
    Private Sub ButtonTrNueva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTrNueva.Click
        Dim MiForm As FormETratoPerEdit = New FormETratoPerEdit
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = TxtIdTCabeza.Text
        VELTEVIK_LlaveActual3 = LblTipoTrato.Text
        VELTEVIK_LlaveActual4 = TxtPrecio.Text
        VELTEVIK_LlaveActual5 = CDbl(TxtFactor.Text)
        MiForm.ShowDialog()

        ' WModif_Detalle1 is separate from WModif_Detalle, so ubicacion and tratero changes log
        ' their own notes.
        If WModif_Detalle1 = True Then
            Graba_Notas(LblTipoTrato.Text, Val(TxtIdTCabeza.Text), "Modif.Tr.", "Modifica Tratero de " & LblTipoTrato.Text & " Nº" & TxtNroTratoObra.Text & " Obra:" & TxtObra.Text)
            WModif_Detalle1 = False
        End If

        Llena_Campos()

        If TxtEstadoAprobado.Text = aEstadoAprobado(1) Then
            TxtEstadoAprobado.Text = aEstadoAprobado(0)
            ButtonAprobado.Enabled = False
            If Mid(ComboModoTrato.Text, 1, 2) = "FP" Then
                Borra_Aprobadores(aTipoDocAprobadores(29), Val(TxtIdTCabeza.Text))
            Else
                Borra_Aprobadores(LblTipoTrato.Text, Val(TxtIdTCabeza.Text))
            End If
            Grabar()
        End If
    End Sub

    ''' <summary>
    ''' Edits the current tratero row, keyed by IdTDetallePer. The key also goes into the shared
    ''' KeyBuscar1. Otherwise the flow matches ButtonTrNueva_Click.
    ''' </summary>
    Private Sub ButtonTrEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTrEditar.Click
        Dim MiForm As FormETratoPerEdit = New FormETratoPerEdit

        'No hace fila current si datagrid esta en Nothing.
        If Not IsNothing(Me.DGVTrateros.CurrentCell) Then
            'No hace la primera pasada con current cell en 0.
            If Me.DGVTrateros.CurrentCell.Selected = True Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVTrateros.Item("IdTDetallePer", DGVTrateros.CurrentCell.RowIndex).Value
                KeyBuscar1 = DGVTrateros.Item("IdTDetallePer", DGVTrateros.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = TxtIdTCabeza.Text
                VELTEVIK_LlaveActual3 = LblTipoTrato.Text
                VELTEVIK_LlaveActual4 = TxtPrecio.Text
                VELTEVIK_LlaveActual5 = CDbl(TxtFactor.Text)
                MiForm.ShowDialog()

                If WModif_Detalle1 = True Then
                    Graba_Notas(LblTipoTrato.Text, Val(TxtIdTCabeza.Text), "Modif.Tr.", "Modifica Tratero de " & LblTipoTrato.Text & " Nº" & TxtNroTratoObra.Text & " Obra:" & TxtObra.Text)
                    WModif_Detalle1 = False
                End If

                Llena_Campos()

                If TxtEstadoAprobado.Text = aEstadoAprobado(1) Then
                    TxtEstadoAprobado.Text = aEstadoAprobado(0)
                    ButtonAprobado.Enabled = False
                    If Mid(ComboModoTrato.Text, 1, 2) = "FP" Then
                        Borra_Aprobadores(aTipoDocAprobadores(29), Val(TxtIdTCabeza.Text))
                    Else
                        Borra_Aprobadores(LblTipoTrato.Text, Val(TxtIdTCabeza.Text))
                    End If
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
    ''' Deletes the selected tratero through its own stored procedure. The rest of the flow matches
    ''' ButtonUbicBorrar_Click, using WModif_Detalle1.
    ''' </summary>
    Private Sub ButtonTrBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTrBorrar.Click
        Dim Cmd As SqlCommand
        Dim cParam As SqlParameter

        'No hace fila current si datagrid esta en Nothing.
        If Not IsNothing(Me.DGVTrateros.CurrentCell) Then
            'No hace la primera pasada con current cell en 0.
            If Me.DGVTrateros.CurrentCell.Selected = True Then
                KeyBuscar1 = DGVTrateros.Item("IdTDetallePer", DGVTrateros.CurrentCell.RowIndex).Value
                If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = vbNo Then
                    Exit Sub
                End If

                Abre_Coneccion(False)

                Cmd = New SqlCommand("TORVEREX_tratodetalleper_Eliminar", Conn)
                Cmd.CommandType = CommandType.StoredProcedure

                ' The parameter is named "@IdTDetalleper". Under Option Compare Text it matches
                ' the grid column "IdTDetallePer" only by coincidence; the procedure defines the
                ' name it expects.
                cParam = New SqlParameter("@IdTDetalleper", SqlDbType.BigInt)
                cParam.Value = DGVTrateros.Item("IdTDetallePer", DGVTrateros.CurrentCell.RowIndex).Value
                Cmd.Parameters.Add(cParam)

                Try
                    ' A failed delete is only shown in a message. The refresh and approval reset
                    ' below still run; a delete sets the note's flag, which a failed one leaves as it was.
                    Cmd.ExecuteReader()
                    WModif_Detalle1 = True
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
                ' Runs after both success and failure, so the connection is closed before the
                ' reload opens another.
                Cierra_Coneccion()

                If WModif_Detalle1 = True Then
                    Graba_Notas(LblTipoTrato.Text, Val(TxtIdTCabeza.Text), "Modif.Tr.", "Modifica Tratero de " & LblTipoTrato.Text & " Nº" & TxtNroTratoObra.Text & " Obra:" & TxtObra.Text)
                    WModif_Detalle1 = False
                End If

                Llena_Campos()

                If TxtEstadoAprobado.Text = aEstadoAprobado(1) Then
                    TxtEstadoAprobado.Text = aEstadoAprobado(0)
                    ButtonAprobado.Enabled = False
                    If Mid(ComboModoTrato.Text, 1, 2) = "FP" Then
                        Borra_Aprobadores(aTipoDocAprobadores(29), Val(TxtIdTCabeza.Text))
                    Else
                        Borra_Aprobadores(LblTipoTrato.Text, Val(TxtIdTCabeza.Text))
                    End If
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
    ''' Opens the person finder in selection mode for "Empleado". The chosen id and name come back
    ''' in VELTEVIK_varnum1 and VELTEVIK_varstr2.
    ''' </summary>
    Private Sub ButtonAyudaRecibe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaRecibe.Click
        Dim MiForm1 As Constructor.FormBPersonas
        MiForm1 = New Constructor.FormBPersonas
        ' The return values are cleared first, so unless the dialog writes them, the fields
        ' receive 0 and an empty name.
        VELTEVIK_varnum1 = 0
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = "Empleado"
        VELTEVIK_LlaveActual3 = ""
        MiForm1.ShowDialog()
        TxtIdRecibe.Text = VELTEVIK_varnum1
        Me.TxtRecibe.Text = VELTEVIK_varstr2
    End Sub

    ''' <summary>
    ''' Opens the notes dialog for this trato, keyed by document type and numeric header id. Val
    ''' turns text that is not a number into 0.
    ''' </summary>
    Private Sub ButtonNotas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNotas.Click
        Dim MiForm2 As FormEAuditoria
        MiForm2 = New FormEAuditoria
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = LblTipoTrato.Text
        VELTEVIK_LlaveActual2 = Val(TxtIdTCabeza.Text)
        VELTEVIK_LlaveActual3 = ""
        VELTEVIK_LlaveActual4 = ""
        MiForm2.ShowDialog()
    End Sub

    Private Sub ButtonAdjuntos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdjuntos.Click
        Dim MiForm3 As FormEAdjuntos
        MiForm3 = New FormEAdjuntos
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = LblTipoTrato.Text
        VELTEVIK_LlaveActual2 = Val(TxtIdTCabeza.Text)
        ' Edit and delete rights are passed as "Si" or "No" strings from two Valida_Usuario checks
        ' on "F11". IIf evaluates both results before choosing.
        MiForm3.MOD_EDITA = IIf(Valida_Usuario("F11", 3), "Si", "No")
        MiForm3.MOD_ELIMINA = IIf(Valida_Usuario("F11", 4), "Si", "No")
        MiForm3.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the states dialog with the type, header id and trato number. Val yields 0 for empty or
    ''' non-numeric text.
    ''' </summary>
    Private Sub ButtonEstado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEstado.Click
        Dim MiForm3 As FormEEstados
        MiForm3 = New FormEEstados
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = LblTipoTrato.Text
        VELTEVIK_LlaveActual2 = Val(TxtIdTCabeza.Text)
        VELTEVIK_LlaveActual3 = Val(TxtNroTratoObra.Text)
        MiForm3.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the approval dialog with the same FP-based document type used when approvers are
    ''' written and deleted.
    ''' </summary>
    Private Sub ButtonAprobado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAprobado.Click
        Dim MiForm3 As FormEEstadosAprob
        MiForm3 = New FormEEstadosAprob
        VELTEVIK_AccionActual = "Editar"
        If Mid(ComboModoTrato.Text, 1, 2) = "FP" Then
            VELTEVIK_LlaveActual = aTipoDocAprobadores(29)
        Else
            VELTEVIK_LlaveActual = LblTipoTrato.Text
        End If
        VELTEVIK_LlaveActual2 = Val(TxtIdTCabeza.Text)
        VELTEVIK_LlaveActual3 = Val(TxtNroTratoObra.Text)
        ' Passes "No" when TxtEstado reads "Terminado" and "Si" otherwise. Option Compare Text
        ' ignores case here.
        VELTEVIK_LlaveActual4 = IIf(TxtEstado.Text = "Terminado", "No", "Si")
        VELTEVIK_LlaveActual5 = ""
        ' Cleared before the dialog, so an empty string afterwards means no state was chosen and
        ' nothing is saved.
        VELTEVIK_varstr1 = ""
        MiForm3.ShowDialog()
        If VELTEVIK_varstr1 <> "" Then
            'Graba Estado de Aprobacion.
            If TxtEstadoAprobado.Text <> VELTEVIK_varstr1 Then
                TxtEstadoAprobado.Text = VELTEVIK_varstr1
                Grabar()
                Graba_Notas(LblTipoTrato.Text, Val(TxtIdTCabeza.Text), "Aprobar", "Cambio de estado de aprobacion a " & TxtEstadoAprobado.Text & ". " & LblTipoTrato.Text & " Nº" & TxtNroTratoObra.Text & " Obra:" & TxtObra.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sends the trato for approval once the two grids agree. It records the approvers, emails
    ''' them, sets the approval state and, for a document still in its first state, moves it to the
    ''' next.
    ''' </summary>
    Private Sub ButtonEnviar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEnviar.Click
        Dim RetornoSql As Object

        'Hace un chequeo de las sumatorias de cantidades detalle de ubicaciones y trateros.
        'No deberia mandar un mail para aprobacion por que deberian estar iguales. 

        If Math.Abs(CDbl(TxtSumaCantDet.Text).ToString("N4") - CDbl(TxtSumaCantDetPer.Text).ToString("N4")) > 1 Then
            MsgBox("Cantidad de ubicaciones y de trateros no son iguales. No se puede enviar.")
            Exit Sub
        End If

        ' Same check on the money totals, rounded to two decimals. A difference of up to 1 is
        ' accepted.
        If Math.Abs(CDbl(TxtTotalUbic.Text).ToString("N2") - CDbl(TxtTotalPer.Text).ToString("N2")) > 1 Then
            MsgBox("Totales de ubicaciones y de trateros no son iguales. No se puede enviar.")
            Exit Sub
        End If

        ' A document already at aEstadoAprobado(2) cannot be resent. The user must first change
        ' its state through the approval dialog.
        If TxtEstadoAprobado.Text <> aEstadoAprobado(2) Then
            If Mid(ComboModoTrato.Text, 1, 2) = "FP" Then
                ' The FP branch writes approvers under aTipoDocAprobadores(29) and also passes
                ' that type to the email. The other branch passes "Tratos" to the email.
                Graba_Aprobadores(TxtObra.Text, aTipoDocAprobadores(29), Val(TxtIdTCabeza.Text), TxtTotalUbic.Text)
                Envia_Email_Aprobadores(TxtObra.Text, aTipoDocAprobadores(29), "Tratos", TxtNroTratoObra.Text, Val(TxtIdTCabeza.Text))
                ' The state is read with the shared VELTEVIK_Obra, not TxtObra.Text. If the result
                ' equals aEstadoAprobado(2) the trato becomes approved at once; any other result
                ' leaves it at aEstadoAprobado(1).
                RetornoSql = Llena_EstadoAprobado(VELTEVIK_Obra, "Tratos")
                If RetornoSql = aEstadoAprobado(2) Then
                    TxtEstadoAprobado.Text = aEstadoAprobado(2)
                Else
                    TxtEstadoAprobado.Text = aEstadoAprobado(1)
                End If
                ' Re-enables the button that the detail handlers disable when they reset the
                ' approval.
                ButtonAprobado.Enabled = True
            Else
                Graba_Aprobadores(TxtObra.Text, LblTipoTrato.Text, Val(TxtIdTCabeza.Text), TxtTotalUbic.Text)
                Envia_Email_Aprobadores(TxtObra.Text, "Tratos", "Tratos", TxtNroTratoObra.Text, Val(TxtIdTCabeza.Text))
                RetornoSql = Llena_EstadoAprobado(VELTEVIK_Obra, "Tratos")
                If RetornoSql = aEstadoAprobado(2) Then
                    TxtEstadoAprobado.Text = aEstadoAprobado(2)
                Else
                    TxtEstadoAprobado.Text = aEstadoAprobado(1)
                End If
                ButtonAprobado.Enabled = True
            End If
        Else
            MsgBox("Documento Aprobado. Debe desaprobar para volver a enviar.")
            Exit Sub
        End If

        ' Only a document at aEstadoDoc(0) advances to aEstadoDoc(1). The change is logged by
        ' Graba_Estados before Grabar saves the header.
        If TxtEstado.Text = aEstadoDoc(0) Then
            TxtEstado.Text = aEstadoDoc(1)
            Graba_Estados(LblTipoTrato.Text, Val(TxtIdTCabeza.Text), "Estado", TxtEstado.Text)
        End If
        Grabar()
        Graba_Notas(LblTipoTrato.Text, Val(TxtIdTCabeza.Text), "Envia", "Envia mail Aprobadores " & LblTipoTrato.Text & " Nº" & TxtNroTratoObra.Text & " Obra:" & TxtObra.Text)
        MOD_AccionActual = "Editar"
        MsgBox("Proceso terminado.")
    End Sub

End Class
