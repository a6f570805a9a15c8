' Handles the editing form for a quotation request ("S.Cotizacion"): its header, its resource
' lines and its supplier lines. Grabar saves the header through a stored procedure and writes the
' returned id and number back onto the form, so later calls send that id instead of 0. The buttons
' check the document and approval states before acting. Changing resource lines while approval is
' pending resets the approval, deletes the approvers and saves the header again. Child dialogs get
' their keys through the shared VELTEVIK_ variables and report changes through WModif_Detalle and
' WModif_Detalle1, which lead to audit notes from Graba_Notas.
Option Compare Text

Imports System.Data.SqlClient

Partial Public Class FormECompraSC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Success flag of the last Grabar call. ButtonGrabar_Click and ButtonEnviar_Click read it
    ''' right after Grabar and stop before writing notes when it is False.
    ''' </summary>
    Private W_Grabado As Boolean

    ''' <summary>
    ''' Saves the header through TORVEREX_compsccabeza_Grabar for both new and existing requests, then
    ''' copies the returned id and number onto the form. Errors are shown in a message box and leave W_Grabado False.
    ''' </summary>
    Private Sub Grabar()

        ' Reset first, so a failed save that follows an earlier successful one does not report
        ' success.
        W_Grabado = False
        Try

            Abre_Coneccion(False)

            Dim Comando As New SqlCommand("TORVEREX_compsccabeza_Grabar", Conn)
            'Habilitamos la propiedad para la ejecucion del procedimiento almacenado de SQL
            Comando.CommandType = CommandType.StoredProcedure

            Dim ParamCliente As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            ParamCliente.Value = VELTEVIK_Cliente
            Comando.Parameters.Add(ParamCliente)

            Dim ParamEmpresa As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            ParamEmpresa.Value = VELTEVIK_Empresa
            Comando.Parameters.Add(ParamEmpresa)

            Dim ParamIdSCotCabeza As New SqlParameter("@IdSCotCabeza", SqlDbType.BigInt)
            ' Val returns 0 for empty or non-numeric text, and ButtonNuevo_Click sets this box to
            ' 0, so a request that has never been saved sends id 0.
            ParamIdSCotCabeza.Value = Val(TxtIdSCotCabeza.Text)
            Comando.Parameters.Add(ParamIdSCotCabeza)

            '@obra , @NroCotObra  , @femision  , @fechavence  , @solicita  , @fono , @email , 
            '@Descripcion  , @EstadoSC   , @EstadoAprobado,  @moneda  , @cambio  , 

            Dim paramobra As New SqlParameter("@obra", SqlDbType.VarChar, 10)
            paramobra.Value = TxtObra.Text()
            Comando.Parameters.Add(paramobra)

            Dim paramNroCotObra As New SqlParameter("@NroCotObra", SqlDbType.BigInt)
            ' Sends 0 for a request that has not yet received a number. The procedure returns the
            ' number it keeps through @NroCotObraAct.
            paramNroCotObra.Value = Val(TxtNroCotObra.Text)
            Comando.Parameters.Add(paramNroCotObra)

            Dim paramfemision As New SqlParameter("@femision", SqlDbType.VarChar, 10)
            paramfemision.Value = DTPFEmision.Value
            Comando.Parameters.Add(paramfemision)

            Dim paramfechavence As New SqlParameter("@fechavence", SqlDbType.VarChar, 10)
            paramfechavence.Value = DTPFechaVence.Value
            Comando.Parameters.Add(paramfechavence)

            Dim paramsolicita As New SqlParameter("@solicita", SqlDbType.VarChar, 20)
            paramsolicita.Value = cboSolicita.Text()
            Comando.Parameters.Add(paramsolicita)

            Dim paramfono As New SqlParameter("@fono", SqlDbType.VarChar, 50)
            paramfono.Value = TxtFono.Text()
            Comando.Parameters.Add(paramfono)

            Dim paramemail As New SqlParameter("@email", SqlDbType.VarChar, 50)
            paramemail.Value = TxtEMail.Text()
            Comando.Parameters.Add(paramemail)

            Dim paramParamDescripcion As New SqlParameter("@Descripcion", SqlDbType.VarChar, 100)
            paramParamDescripcion.Value = TxtDescripcion.Text
            Comando.Parameters.Add(paramParamDescripcion)

            Dim paramEstadoSC As New SqlParameter("@EstadoSC", SqlDbType.VarChar, 20)
            paramEstadoSC.Value = TxtEstadoSC.Text
            Comando.Parameters.Add(paramEstadoSC)

            Dim paramEstadoAprobado As New SqlParameter("@EstadoAprobado", SqlDbType.VarChar, 20)
            paramEstadoAprobado.Value = TxtEstadoAprobado.Text
            Comando.Parameters.Add(paramEstadoAprobado)

            Dim parammoneda As New SqlParameter("@Moneda", SqlDbType.VarChar, 20)
            parammoneda.Value = TxtMoneda.Text
            Comando.Parameters.Add(parammoneda)

            Dim paramcambio As New SqlParameter("@cambio", SqlDbType.Money)
            ' Val only reads a dot as the decimal separator: "950.5" gives 950.5, and "abc" gives
            ' 0.
            paramcambio.Value = Val(TxtCambio.Text)
            Comando.Parameters.Add(paramcambio)

            ' Output parameters that carry the header id and number back from the procedure. They
            ' are read only after the procedure has run.
            Dim PIdSCotCabezaAct As New SqlParameter("@IdSCotCabezaAct", SqlDbType.BigInt)
            PIdSCotCabezaAct.Direction = ParameterDirection.Output
            Comando.Parameters.Add(PIdSCotCabezaAct)

            Dim PNroCotObraAct As New SqlParameter("@NroCotObraAct", SqlDbType.BigInt)
            PNroCotObraAct.Direction = ParameterDirection.Output
            Comando.Parameters.Add(PNroCotObraAct)

            'Ejecutamos el Procedimiento.
            Comando.ExecuteReader()

            Cierra_Coneccion()

            ' After a first save this replaces the 0 with the id assigned by the server, so each
            ' later Grabar, note, approver or dialog call uses the real key.
            TxtIdSCotCabeza.Text = PIdSCotCabezaAct.Value
            TxtNroCotObra.Text = PNroCotObraAct.Value

            ' Mode 3 follows a save. ButtonNuevo_Click uses mode 1 and ButtonEditar_Click uses
            ' mode 2.
            Activa_Campos(3)
            W_Grabado = True

        Catch ex As Exception
            ' Shows the full exception text. W_Grabado stays False and the field state is not
            ' switched.
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Checks run in a fixed order: terminated document, approved document, empty currency, then
    ''' the exchange rate. The first failing check shows its message and stops the save. Option
    ''' Compare Text makes all these string comparisons ignore case.
    ''' </summary>
    Private Sub ButtonGrabar_Click(sender As System.Object, e As System.EventArgs) Handles ButtonGrabar.Click


        '@EstadoSC   , @EstadoAprobado,  @moneda  , @cambio  , 

        If TxtEstadoSC.Text = aEstadoDoc(2) Then
            MsgBox("Documento Terminado. Debe cambiar de estado para continuar.")
            Exit Sub
        End If

        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para continuar.")
            Exit Sub
        End If

        If TxtMoneda.Text = "" Then
            MsgBox("Debe Llenar Moneda.")
            Exit Sub
        End If

        ' Because of Option Compare Text, "usd" and "USD" count as equal here, so no exchange rate
        ' is required in that case.
        If TxtMoneda.Text <> VELTEVIK_Moneda Then
            ' When the currency differs from VELTEVIK_Moneda, an exchange rate of exactly 1 is
            ' rejected.
            If Not IsNumeric(TxtCambio.Text) OrElse CDbl(TxtCambio.Text) = 1 Then
                ' Example with a foreign currency: a rate of "abc" fails IsNumeric, "1" equals 1,
                ' and both are rejected. A rate of "950" passes.
                MsgBox("Debe Llenar Cambio ditinto de 1.")
                Exit Sub
            End If
        End If

        Dim W_OK As Boolean = True

        If W_OK = True Then

            ' A pending approval (state 1) is cancelled before saving: the state returns to 0, the
            ' approve button is disabled and the approvers are deleted. This happens before
            ' Grabar, so the saved header carries state 0.
            If TxtEstadoAprobado.Text = aEstadoAprobado(1) Then
                TxtEstadoAprobado.Text = aEstadoAprobado(0)
                ButtonAprobado.Enabled = False
                Borra_Aprobadores("S.Cotizacion", Val(TxtIdSCotCabeza.Text))
            End If

            Grabar()
            ' Notes and the mode change are only written when the header was actually stored.
            If Not W_Grabado Then Exit Sub

            ' ButtonNuevo_Click sets "Nuevo". The first successful save records the initial state
            ' and a "Crea" note, then switches to "Editar" so that later saves log "Modifica". The
            ' note uses the number Grabar has just copied from the output parameter.
            If MOD_AccionActual = "Nuevo" Then
                Graba_Estados("S.Cotizacion", Val(TxtIdSCotCabeza.Text), "Estado", TxtEstadoSC.Text)
                Graba_Notas("S.Cotizacion", Val(TxtIdSCotCabeza.Text), "Crea", "Crea Solicitud de Cotizacion Nº" & TxtNroCotObra.Text & " Obra:" & TxtObra.Text)
                MOD_AccionActual = "Editar"
            Else
                Graba_Notas("S.Cotizacion", Val(TxtIdSCotCabeza.Text), "Modifica", "Modifica Solicitud de Cotizacion Nº" & TxtNroCotObra.Text & " Obra:" & TxtObra.Text)
            End If

        End If


    End Sub

    ''' <summary>
    ''' Requires a selected work site (VELTEVIK_Obra). It sets id 0 and the "Nuevo" mode, so the
    ''' next Grabar sends 0 and ButtonGrabar_Click logs the creation.
    ''' </summary>
    Private Sub ButtonNuevo_Click(sender As System.Object, e As System.EventArgs) Handles ButtonNuevo.Click

        If VELTEVIK_Obra = "" Then
            MsgBox("Debe seleccionar Obra.")
        Else
            TxtIdSCotCabeza.Text = 0
            MOD_AccionActual = "Nuevo"

            Inicia_campos()

            Llena_Campos()

            Activa_Campos(1)

        End If

    End Sub

    ''' <summary>
    ''' Applies the same state checks as saving, then only re-enables the fields. Nothing is written
    ''' until Grabar runs.
    ''' </summary>
    Private Sub ButtonEditar_Click(sender As System.Object, e As System.EventArgs) Handles ButtonEditar.Click

        If TxtEstadoSC.Text = aEstadoDoc(2) Then
            MsgBox("Documento Terminado. Debe cambiar de estado para continuar.")
            Exit Sub
        End If

        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para continuar.")
            Exit Sub
        End If

        Activa_Campos(2)

    End Sub

    ''' <summary>
    ''' Deletes the whole request after the state checks and a Yes/No confirmation. The note is
    ''' written with the id still shown on the form, and then the form closes.
    ''' </summary>
    Private Sub ButtonEliminar_Click(sender As System.Object, e As System.EventArgs) Handles ButtonEliminar.Click

        If TxtEstadoSC.Text = aEstadoDoc(2) Then
            MsgBox("Documento Terminado. Debe cambiar de estado para continuar.")
            Exit Sub
        End If

        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para continuar.")
            Exit Sub
        End If

        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = vbNo Then
            Exit Sub
        End If

        Try

            Abre_Coneccion(False)

            Dim Comando As New SqlCommand("TORVEREX_compsccabeza_Eliminar", Conn)
            'Habilitamos la propiedad para la ejecucion del procedimiento almacenado de SQL
            Comando.CommandType = CommandType.StoredProcedure

            Dim ParamIdSCotCabeza As New SqlParameter("@IdSCotCabeza", SqlDbType.BigInt)
            ParamIdSCotCabeza.Value = Val(TxtIdSCotCabeza.Text)
            Comando.Parameters.Add(ParamIdSCotCabeza)

            'Ejecutamos el Procedimiento.
            Comando.ExecuteReader()

            Cierra_Coneccion()

            Graba_Notas("S.Cotizacion", Val(TxtIdSCotCabeza.Text), "Elimina", "Elimina Solicitud de Cotizacion Nº" & TxtNroCotObra.Text & " Obra:" & TxtObra.Text)

            ' Reached only when neither the procedure nor the note threw, so the form stays open
            ' after an error.
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Opens the multi-line dialog in "Seleccionar" mode with key 0 and the header id as the second
    ''' key. Afterwards it logs changes, resets a pending approval and reloads the grids.
    ''' </summary>
    Private Sub Nueva_Linea()
        Dim forma As FormECompraSCEditMult = New FormECompraSCEditMult()
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = 0
        ' The child dialogs receive their keys through the shared VELTEVIK_ variables, so these must be
        ' set before ShowDialog.
        VELTEVIK_LlaveActual2 = TxtIdSCotCabeza.Text
        forma.ShowDialog()

        ' The flag is read after the dialog closes and cleared after logging, so the next dialog
        ' starts from False and a change is not logged twice.
        If WModif_Detalle = True Then
            Graba_Notas("S.Cotizacion", Val(TxtIdSCotCabeza.Text), "Modif.Rec.", "Modifica Recursos Solicitud de Cotizacion Nº" & TxtNroCotObra.Text & " Obra:" & TxtObra.Text)
            WModif_Detalle = False
        End If

        ' Editing lines while approval is pending cancels that approval, as in ButtonGrabar_Click.
        ' Here Grabar's result is not checked before the grids are reloaded.
        If TxtEstadoAprobado.Text = aEstadoAprobado(1) Then
            TxtEstadoAprobado.Text = aEstadoAprobado(0)
            ButtonAprobado.Enabled = False

            Borra_Aprobadores("S.Cotizacion", Val(TxtIdSCotCabeza.Text))

            Grabar()

        End If

        ' Runs in every case, so the grids show the lines as they stand after the dialog.
        Llena_Detalle()

    End Sub

    Private Sub ButtonRecNueva_Click(sender As System.Object, e As System.EventArgs) Handles ButtonRecNueva.Click
        Nueva_Linea()
    End Sub

    Private Sub ButtonRecEditar_Click(sender As System.Object, e As System.EventArgs) Handles ButtonRecEditar.Click
        Dim forma As FormECompraSCEdit = New FormECompraSCEdit()

        ' Needs a current cell that is also selected. A current cell alone, without selection,
        ' shows the same message and does nothing.
        If Not IsNothing(DGVRecursos.CurrentCell) Then
            If DGVRecursos.CurrentCell.Selected = True Then
                VELTEVIK_AccionActual = "Editar"
                ' The line key comes from the IdSCotDetalle column of the current row and is also
                ' copied into KeyBuscar before the edit dialog opens.
                VELTEVIK_LlaveActual = DGVRecursos.Item("IdSCotDetalle", DGVRecursos.CurrentCell.RowIndex).Value
                KeyBuscar = DGVRecursos.Item("IdSCotDetalle", DGVRecursos.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = TxtIdSCotCabeza.Text
                forma.ShowDialog()
                If WModif_Detalle = True Then
                    Graba_Notas("S.Cotizacion", Val(TxtIdSCotCabeza.Text), "Modif.Rec.", "Modifica Recursos Solicitud de Cotizacion Nº" & TxtNroCotObra.Text & " Obra:" & TxtObra.Text)
                    WModif_Detalle = False
                End If
            Else
                MsgBox("Debe seleccionar un registro.")
                Exit Sub
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If

        ' Reached only after the dialog has been shown. A pending approval is cancelled and the
        ' header is saved again.
        If TxtEstadoAprobado.Text = aEstadoAprobado(1) Then
            TxtEstadoAprobado.Text = aEstadoAprobado(0)
            ButtonAprobado.Enabled = False

            Borra_Aprobadores("S.Cotizacion", Val(TxtIdSCotCabeza.Text))

            Grabar()
        End If

        Llena_Detalle()

    End Sub

    Private Sub ButtonRecBorrar_Click(sender As System.Object, e As System.EventArgs) Handles ButtonRecBorrar.Click

        If Not IsNothing(DGVRecursos.CurrentCell) Then
            If DGVRecursos.CurrentCell.Selected = True Then

                ' KeyBuscar is set before the confirmation, so it holds this row's key even when
                ' the user answers No.
                KeyBuscar = DGVRecursos.Item("IdSCotDetalle", DGVRecursos.CurrentCell.RowIndex).Value

                If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = vbNo Then
                    Exit Sub
                End If

                Abre_Coneccion(False)

                Dim Comando2 As New SqlCommand("TORVEREX_compscdetalle_Eliminar", Conn)
                'Habilitamos la propiedad para la ejecucion del procedimiento almacenado de SQL
                Comando2.CommandType = CommandType.StoredProcedure

                Dim ParamIdPptoCabeza As New SqlParameter("@idscotdetalle", SqlDbType.BigInt)
                ParamIdPptoCabeza.Value = DGVRecursos.Item("IdSCotDetalle", DGVRecursos.CurrentCell.RowIndex).Value
                Comando2.Parameters.Add(ParamIdPptoCabeza)

                ' On failure the connection is closed and the handler returns at once, before
                ' notes, reloads and the final Llena_Detalle.
                Try
                    'Ejecutamos el Procedimiento.
                    Comando2.ExecuteReader()

                Catch ex As Exception
                    MsgBox(ex.ToString)
                    Cierra_Coneccion()
                    Exit Sub
                End Try

                Cierra_Coneccion()

                ' Nothing in this handler sets the flag, so a note is only written if it was
                ' already True.
                If WModif_Detalle = True Then
                    Graba_Notas("S.Cotizacion", Val(TxtIdSCotCabeza.Text), "Modif.Rec.", "Modifica Recursos Solicitud de Cotizacion Nº" & TxtNroCotObra.Text & " Obra:" & TxtObra.Text)
                    WModif_Detalle = False
                End If

                ' The header fields are reloaded before the approval state is checked, so the
                ' check uses the values read back, not the old text.
                Llena_Campos()

                If TxtEstadoAprobado.Text = aEstadoAprobado(1) Then
                    TxtEstadoAprobado.Text = aEstadoAprobado(0)
                    ButtonAprobado.Enabled = False

                    Borra_Aprobadores("S.Cotizacion", Val(TxtIdSCotCabeza.Text))

                    Grabar()

                End If

            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If

        ' Runs on both the success path and the "no selection" paths.
        Llena_Detalle()

    End Sub

    ''' <summary>
    ''' Supplier changes use their own flag, WModif_Detalle1, and do not touch the approval state,
    ''' unlike the resource line handlers.
    ''' </summary>
    Private Sub ButtonProvNueva_Click(sender As System.Object, e As System.EventArgs) Handles ButtonProvNueva.Click
        Dim forma As FormECompraSCProvEdit = New FormECompraSCProvEdit()
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = TxtIdSCotCabeza.Text
        forma.ShowDialog()
        If WModif_Detalle1 = True Then
            Graba_Notas("S.Cotizacion", Val(TxtIdSCotCabeza.Text), "Modif.Prov.", "Modifica Proveedores Solicitud de Cotizacion Nº" & TxtNroCotObra.Text & " Obra:" & TxtObra.Text)
            WModif_Detalle1 = False
        End If
        Llena_Detalle()
    End Sub

    ''' <summary>
    ''' The supplier key comes from the IdSCotCabezaProv column of the current row and is also
    ''' copied into KeyBuscar1. The grids reload only when a row was edited.
    ''' </summary>
    Private Sub ButtonProvEditar_Click(sender As System.Object, e As System.EventArgs) Handles ButtonProvEditar.Click
        Dim forma As FormECompraSCProvEdit = New FormECompraSCProvEdit()
        If Not IsNothing(DGVProveedores.CurrentCell) Then
            If DGVProveedores.CurrentCell.Selected = True Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVProveedores.Item("IdSCotCabezaProv", DGVProveedores.CurrentCell.RowIndex).Value
                KeyBuscar1 = DGVProveedores.Item("IdSCotCabezaProv", DGVProveedores.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = TxtIdSCotCabeza.Text
                forma.ShowDialog()
                If WModif_Detalle1 = True Then
                    Graba_Notas("S.Cotizacion", Val(TxtIdSCotCabeza.Text), "Modif.Prov.", "Modifica Proveedores Solicitud de Cotizacion Nº" & TxtNroCotObra.Text & " Obra:" & TxtObra.Text)
                    WModif_Detalle1 = False
                End If
                Llena_Detalle()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    Private Sub ButtonProvBorrar_Click(sender As System.Object, e As System.EventArgs) Handles ButtonProvBorrar.Click
        If Not IsNothing(DGVProveedores.CurrentCell) Then
            If DGVProveedores.CurrentCell.Selected = True Then
                KeyBuscar1 = DGVProveedores.Item("IdSCotCabezaProv", DGVProveedores.CurrentCell.RowIndex).Value
                If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = vbNo Then
                    Exit Sub
                End If

                Abre_Coneccion(False)

                Dim Comando2 As New SqlCommand("TORVEREX_compsccabezaprov_Eliminar", Conn)
                'Habilitamos la propiedad para la ejecucion del procedimiento almacenado de SQL
                Comando2.CommandType = CommandType.StoredProcedure

                Dim ParamIdPptoCabeza As New SqlParameter("@IdSCotCabezaProv", SqlDbType.BigInt)
                ParamIdPptoCabeza.Value = DGVProveedores.Item("IdSCotCabezaProv", DGVProveedores.CurrentCell.RowIndex).Value
                Comando2.Parameters.Add(ParamIdPptoCabeza)

                ' Unlike resource deletion, an error here is shown but the handler goes on to
                ' close the connection, check the flag and reload the grids.
                Try
                    'Ejecutamos el Procedimiento.
                    Comando2.ExecuteReader()

                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try

                Cierra_Coneccion()

                If WModif_Detalle1 = True Then
                    Graba_Notas("S.Cotizacion", Val(TxtIdSCotCabeza.Text), "Modif.Prov.", "Modifica Proveedores Solicitud de Cotizacion Nº" & TxtNroCotObra.Text & " Obra:" & TxtObra.Text)
                    WModif_Detalle1 = False
                End If

                Llena_Detalle()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    ''' <summary>
    ''' The audit dialog is keyed by the document type "S.Cotizacion" and the header id. Keys 3 and
    ''' 4 are emptied so values left by earlier dialogs in the shared variables are not passed on.
    ''' </summary>
    Private Sub ButtonNotas_Click(sender As System.Object, e As System.EventArgs) Handles ButtonNotas.Click
        Dim forma As FormEAuditoria = New FormEAuditoria()
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "S.Cotizacion"
        VELTEVIK_LlaveActual2 = Val(TxtIdSCotCabeza.Text)
        VELTEVIK_LlaveActual3 = ""
        VELTEVIK_LlaveActual4 = ""
        forma.ShowDialog()
    End Sub

    Private Sub ButtonAdjuntos_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAdjuntos.Click
        Dim forma As FormEAdjuntos = New FormEAdjuntos()
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "S.Cotizacion"
        VELTEVIK_LlaveActual2 = Val(TxtIdSCotCabeza.Text)

        ' The edit and delete rights come from Valida_Usuario and reach the attachments dialog as
        ' the strings "Si" or "No".
        forma.MOD_EDITA = IIf(Valida_Usuario("D2", 3) = True, "Si", "No")
        forma.MOD_ELIMINA = IIf(Valida_Usuario("D2", 4) = True, "Si", "No")

        forma.ShowDialog()
    End Sub

    ''' <summary>
    ''' Sends the request for approval. It checks the terminated state and supplier emails,
    ''' registers and emails the approvers, moves a state-0 document to state 1, saves, and logs a
    ''' note.
    ''' </summary>
    Private Sub ButtonEnviar_Click(sender As System.Object, e As System.EventArgs) Handles ButtonEnviar.Click

        Dim W_OK As Boolean

        If TxtEstadoSC.Text = aEstadoDoc(2) Then
            MsgBox("Documento Terminado. Debe cambiar de estado para continuar.")
            Exit Sub
        End If


        W_OK = True
        ' Every supplier row is checked and each missing email shows its own message before the
        ' send is aborted, so the user sees all the gaps at once.
        For i = 0 To DGVProveedores.Rows.Count - 1
            If DGVProveedores.Rows(i).Cells("Email").Value = "" Then
                MsgBox("Proveedor no posee correo registrado : " & DGVProveedores.Rows(i).Cells("NombrePer").Value)
                W_OK = False
            End If
        Next

        If W_OK = False Then
            Exit Sub
        End If

        ' An already approved document cannot be resent. Otherwise the approvers are registered
        ' and emailed, and the approval state is set from Llena_EstadoAprobado for VELTEVIK_Obra:
        ' approved at once if it returns state 2, pending (state 1) otherwise.
        If Not TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            Graba_Aprobadores(TxtObra.Text, "S.Cotizacion", Val(TxtIdSCotCabeza.Text), 0)
            Envia_Email_Aprobadores(TxtObra.Text, "S.Cotizacion", "S.Cotizacion", TxtNroCotObra.Text, Val(TxtIdSCotCabeza.Text))
            TxtEstadoAprobado.Text = aEstadoAprobado(1)
            If Llena_EstadoAprobado(VELTEVIK_Obra, "Solicitud Cotizacion") = aEstadoAprobado(2) Then
                TxtEstadoAprobado.Text = aEstadoAprobado(2)
            Else
                TxtEstadoAprobado.Text = aEstadoAprobado(1)
            End If
            ButtonAprobado.Enabled = True
        Else
            MsgBox("Documento Aprobado. Debe desaprobar para volver a enviar.")
            Exit Sub
        End If

        ' Only a document in state 0 moves to state 1, and only that change is recorded with
        ' Graba_Estados. Other states are kept.
        If TxtEstadoSC.Text = aEstadoDoc(0) Then
            TxtEstadoSC.Text = aEstadoDoc(1)
            Graba_Estados("S.Cotizacion", Val(TxtIdSCotCabeza.Text), "Estado", TxtEstadoSC.Text)
        End If

        ' Stores the new approval and document states. The "Envia" note is only written if the
        ' save succeeded.
        Grabar()
        If Not W_Grabado Then Exit Sub

        Graba_Notas("S.Cotizacion", Val(TxtIdSCotCabeza.Text), "Envia", "Envia Mail Aprobadores Solicitud de Cotizacion Nº" & TxtNroCotObra.Text & " Obra:" & TxtObra.Text)
        ' After a send, any later save of this request logs "Modifica" rather than "Crea".
        MOD_AccionActual = "Editar"


        MsgBox("Proceso terminado.")
    End Sub

End Class
