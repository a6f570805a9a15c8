' Saves and maintains one machinery intake record on this form. Grabar sends every header field to
' one stored procedure and reads back the record's id and number, and the button handlers wrap it
' with validation and audit notes. Rate lines are added, edited and deleted through FormEMaqTarifa
' and a delete procedure, and the grid and header are then reloaded. The other dialogs (audit,
' attachments, approval states, operator lookup) get their keys through the shared VELTEVIK_
' values, which must be set before ShowDialog. Several of them return results through
' VELTEVIK_varstr fields or the WModif_Detalle flag. Option Compare Text makes every string =
' comparison here case-insensitive, so "nuevo" matches "Nuevo".
Option Compare Text
Imports Constructor.ModuloConstructor
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Imports System.Windows.Forms

Partial Public Class FormEMaq
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Result of the last Grabar call. It is reset at the start of every call, so a failed save
    ''' leaves it False, and callers read it right after calling Grabar.
    ''' </summary>
    Private GrabarOk As Boolean = False

    ''' <summary>
    ''' Writes the header through TORVEREX_MaqContrato_Grabar, using the same procedure for a new or
    ''' an existing record. It then copies the returned id and number into the form, rebuilds
    ''' TxtTodo and calls Activa_Campos(3). Any exception skips these steps and leaves GrabarOk
    ''' False.
    ''' </summary>
    Private Sub Grabar()
        GrabarOk = False
        Try
            Abre_Coneccion(False)
            ' With CommandType.StoredProcedure, SqlClient binds parameters by name, so the order
            ' of the Add calls below does not matter, but each name must match the procedure's
            ' parameters.
            Dim Cmd As New SqlClient.SqlCommand("TORVEREX_MaqContrato_Grabar", Conn)
            Cmd.CommandType = CommandType.StoredProcedure
            Dim prmMaq1 As New SqlClient.SqlParameter("@IdMaq", SqlDbType.BigInt)
            ' Val returns 0 for empty or non-numeric text and reads a leading number, so "12ab"
            ' becomes 12. The CDbl calls further down throw instead.
            prmMaq1.Value = Val(TxtIdMaq.Text)
            Cmd.Parameters.Add(prmMaq1)
            Dim prmMaq2 As New SqlClient.SqlParameter("@Cliente", SqlDbType.VarChar, 10)
            prmMaq2.Value = VELTEVIK_Cliente
            Cmd.Parameters.Add(prmMaq2)
            Dim prmMaq3 As New SqlClient.SqlParameter("@Empresa", SqlDbType.VarChar, 10)
            prmMaq3.Value = VELTEVIK_Empresa
            Cmd.Parameters.Add(prmMaq3)
            Dim prmMaq4 As New SqlClient.SqlParameter("@Obra", SqlDbType.VarChar, 10)
            prmMaq4.Value = VELTEVIK_Obra
            Cmd.Parameters.Add(prmMaq4)
            Dim prmMaq5 As New SqlClient.SqlParameter("@Idper", SqlDbType.BigInt)
            prmMaq5.Value = Val(TxtIdPer.Text)
            Cmd.Parameters.Add(prmMaq5)
            Dim prmMaq6 As New SqlClient.SqlParameter("@NroMaq", SqlDbType.BigInt)
            prmMaq6.Value = Val(TxtNroMaq.Text)
            Cmd.Parameters.Add(prmMaq6)
            Dim prmMaq7 As New SqlClient.SqlParameter("@PeriodoFac", SqlDbType.VarChar, 20)
            prmMaq7.Value = ComboPeriodoFac.Text
            Cmd.Parameters.Add(prmMaq7)
            Dim prmMaq8 As New SqlClient.SqlParameter("@TipoMinimo", SqlDbType.VarChar, 20)
            prmMaq8.Value = ComboTipoMinimo.Text
            Cmd.Parameters.Add(prmMaq8)
            Dim prmMaq9 As New SqlClient.SqlParameter("@CantMinimo", SqlDbType.Money)
            ' CDbl throws on empty or non-numeric text and uses the current culture's decimal
            ' separator. Every Money box must therefore hold a number, or the save ends in the
            ' Catch block.
            prmMaq9.Value = CDbl(TxtCantMinimo.Text)
            Cmd.Parameters.Add(prmMaq9)
            Dim prmMaq10 As New SqlClient.SqlParameter("@CCombustible", SqlDbType.VarChar, 2)
            prmMaq10.Value = ComboCCombustible.Text
            Cmd.Parameters.Add(prmMaq10)
            Dim prmMaq11 As New SqlClient.SqlParameter("@CFlete", SqlDbType.VarChar, 2)
            prmMaq11.Value = ComboCFlete.Text
            Cmd.Parameters.Add(prmMaq11)
            Dim prmMaq12 As New SqlClient.SqlParameter("@CMovilizacion", SqlDbType.VarChar, 2)
            prmMaq12.Value = ComboCMovilizacion.Text
            Cmd.Parameters.Add(prmMaq12)
            Dim prmMaq13 As New SqlClient.SqlParameter("@CAlojamiento", SqlDbType.VarChar, 2)
            prmMaq13.Value = ComboCAlojamiento.Text
            Cmd.Parameters.Add(prmMaq13)
            Dim prmMaq14 As New SqlClient.SqlParameter("@CColacion", SqlDbType.VarChar, 2)
            prmMaq14.Value = ComboCColacion.Text
            Cmd.Parameters.Add(prmMaq14)
            Dim prmMaq15 As New SqlClient.SqlParameter("@EstadoMaq", SqlDbType.VarChar, 20)
            prmMaq15.Value = ComboEstadoMaq.Text
            Cmd.Parameters.Add(prmMaq15)
            Dim prmMaq16 As New SqlClient.SqlParameter("@EstadoAprobado", SqlDbType.VarChar, 20)
            prmMaq16.Value = TxtEstadoAprobado.Text
            Cmd.Parameters.Add(prmMaq16)
            Dim prmMaq17 As New SqlClient.SqlParameter("@Notas", SqlDbType.VarChar, 200)
            prmMaq17.Value = TxtNotas.Text
            Cmd.Parameters.Add(prmMaq17)
            Dim prmTar45 As New SqlClient.SqlParameter("@idrec", SqlDbType.VarChar, 20)
            prmTar45.Value = TxtIdrec.Text
            Cmd.Parameters.Add(prmTar45)
            Dim prmTar4 As New SqlClient.SqlParameter("@Nombre", SqlDbType.VarChar, 20)
            prmTar4.Value = txtNombre.Text
            Cmd.Parameters.Add(prmTar4)
            Dim prmTar5 As New SqlClient.SqlParameter("@Unidad", SqlDbType.VarChar, 10)
            prmTar5.Value = TxtUnidad.Text
            Cmd.Parameters.Add(prmTar5)
            Dim prmTar24 As New SqlClient.SqlParameter("@Factor", SqlDbType.Money)
            prmTar24.Value = CDbl(TxtFactor.Text)
            Cmd.Parameters.Add(prmTar24)
            Dim prmTar6 As New SqlClient.SqlParameter("@Patente", SqlDbType.VarChar, 50)
            prmTar6.Value = TxtPatente.Text
            Cmd.Parameters.Add(prmTar6)
            Dim prmTar7 As New SqlClient.SqlParameter("@Operador", SqlDbType.VarChar, 50)
            prmTar7.Value = txtOperador.Text
            Cmd.Parameters.Add(prmTar7)
            Dim prmTar8 As New SqlClient.SqlParameter("@Marca", SqlDbType.VarChar, 10)
            prmTar8.Value = TxtMarca.Text
            Cmd.Parameters.Add(prmTar8)
            Dim prmTar9 As New SqlClient.SqlParameter("@Modelo", SqlDbType.VarChar, 10)
            prmTar9.Value = TxtModelo.Text
            Cmd.Parameters.Add(prmTar9)
            Dim prmTar10 As New SqlClient.SqlParameter("@Sigla", SqlDbType.VarChar, 20)
            prmTar10.Value = TxtSigla.Text
            Cmd.Parameters.Add(prmTar10)
            Dim prmTar11 As New SqlClient.SqlParameter("@Capacidad", SqlDbType.Money)
            prmTar11.Value = CDbl(TxtCapacidad.Text)
            Cmd.Parameters.Add(prmTar11)
            Dim prmTar12 As New SqlClient.SqlParameter("@UniCapacidad", SqlDbType.VarChar, 20)
            prmTar12.Value = TxtUniCapa.Text
            Cmd.Parameters.Add(prmTar12)
            Dim prmTar13 As New SqlClient.SqlParameter("@Combustible", SqlDbType.VarChar, 20)
            prmTar13.Value = ComboCombustible.Text
            Cmd.Parameters.Add(prmTar13)
            Dim prmTar14 As New SqlClient.SqlParameter("@LitrosInicial", SqlDbType.Money)
            prmTar14.Value = CDbl(TxtLitrosInicial.Text)
            Cmd.Parameters.Add(prmTar14)
            Dim prmTar15 As New SqlClient.SqlParameter("@Consumo", SqlDbType.Money)
            prmTar15.Value = CDbl(TxtConsumo.Text)
            Cmd.Parameters.Add(prmTar15)
            Dim prmTar16 As New SqlClient.SqlParameter("@LitroActual", SqlDbType.Money)
            prmTar16.Value = CDbl(TxtLitroActual.Text)
            Cmd.Parameters.Add(prmTar16)
            Dim prmTar17 As New SqlClient.SqlParameter("@Rendimiento", SqlDbType.Money)
            prmTar17.Value = CDbl(TxtRendimiento.Text)
            Cmd.Parameters.Add(prmTar17)
            Dim prmTar18 As New SqlClient.SqlParameter("@FIngreso", SqlDbType.VarChar, 10)
            ' The date picker's display text is sent as a string of at most 10 characters, so its
            ' format decides what the procedure receives.
            prmTar18.Value = DTPFIngreso.Text
            Cmd.Parameters.Add(prmTar18)
            Dim prmTarh1 As New SqlClient.SqlParameter("@NumGuia", SqlDbType.Money)
            prmTarh1.Value = CDbl(TxtNumGuia.Text)
            Cmd.Parameters.Add(prmTarh1)
            Dim prmTarh2 As New SqlClient.SqlParameter("@TotalDispo", SqlDbType.Money)
            prmTarh2.Value = CDbl(TxtTotalDispo.Text)
            Cmd.Parameters.Add(prmTarh2)
            Dim prmTarh3 As New SqlClient.SqlParameter("@ValorDispo", SqlDbType.Money)
            prmTarh3.Value = CDbl(TxtValorDispo.Text)
            Cmd.Parameters.Add(prmTarh3)
            Dim prmTarh4 As New SqlClient.SqlParameter("@PunitProm", SqlDbType.Money)
            prmTarh4.Value = CDbl(TxtPunitProm.Text)
            Cmd.Parameters.Add(prmTarh4)
            Dim prmTarh5 As New SqlClient.SqlParameter("@FechaDevol", SqlDbType.VarChar, 10)
            prmTarh5.Value = DTPFechaDevol.Text
            Cmd.Parameters.Add(prmTarh5)
            Dim prmTarh6 As New SqlClient.SqlParameter("@NotasDevol", SqlDbType.VarChar, 50)
            prmTarh6.Value = TxtNotasDevol.Text
            Cmd.Parameters.Add(prmTarh6)
            Dim prmTarh7 As New SqlClient.SqlParameter("@NumGuiaDevol", SqlDbType.Money)
            prmTarh7.Value = CDbl(TxtNumGuiaDevol.Text)
            Cmd.Parameters.Add(prmTarh7)
            ' Output parameters have no value set. The procedure fills them with the record's id
            ' and number, which matters most for a new record whose @IdMaq went in as 0.
            Dim prmTarh20 As New SqlClient.SqlParameter("@idmaqAct", SqlDbType.BigInt)
            prmTarh20.Direction = ParameterDirection.Output
            Cmd.Parameters.Add(prmTarh20)
            Dim prmTarh21 As New SqlClient.SqlParameter("@NroMaqAct", SqlDbType.BigInt)
            prmTarh21.Direction = ParameterDirection.Output
            Cmd.Parameters.Add(prmTarh21)
            Dim prmTarh31 As New SqlClient.SqlParameter("@TipoMaquina", SqlDbType.VarChar, 20)
            prmTarh31.Value = ComboTipoMaq.Text
            Cmd.Parameters.Add(prmTarh31)

            Dim rs As SqlClient.SqlDataReader
            rs = Cmd.ExecuteReader
            ' The connection is closed right after execution. Nothing below uses the database; it
            ' only reads the output parameters already held by the command.
            Cierra_Coneccion()
            'FIN grabar cabecera

            'obtiene el id resultante
            TxtIdMaq.Text = prmTarh20.Value
            ' Together with the id above, this replaces the form's keys with the procedure's. The
            ' audit notes and the detail dialogs opened afterwards then point at the saved record.
            TxtNroMaq.Text = prmTarh21.Value

            'arma campo todo
            TxtTodo.Text = TxtRazonSocial.Text + " " + txtNombre.Text + " " + TxtUnidad.Text + " " + TxtMarca.Text + " " + TxtModelo.Text + " " + TxtPatente.Text + " " + TxtSigla.Text + " " + TxtNroMaq.Text

            ' Reached only when the procedure call and both output reads succeed. Only then are
            ' the fields switched to state 3 and GrabarOk set.
            Activa_Campos(3)
            GrabarOk = True
        Catch ex As Exception
            ' The connection is closed here too, because an exception thrown by a CDbl or by the
            ' procedure skips the Cierra_Coneccion inside the Try.
            Cierra_Coneccion()
            ' The exception text is the only error shown; GrabarOk stays False so callers can
            ' tell that the save failed.
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Saves the header and logs an audit note. Only a machine type at index 2 of ComboTipoMaq
    ''' needs a capacity. OrElse keeps CDbl from running on non-numeric text, so "abc" and "0" both
    ''' stop the save here.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        'Ingresa o actualiza workflow

        'validaciones
        If ComboTipoMaq.SelectedIndex = 2 Then
            'equipo
            If Not IsNumeric(TxtCapacidad.Text) OrElse CDbl(TxtCapacidad.Text) = 0 Then
                MsgBox("Debe Llenar Capacidad")
                Exit Sub
            End If
        End If

        Dim ok As Boolean = True
        If ok = True Then
            'Graba el registro
            Grabar()
            ' Leaves before any note is written when the save failed, so no audit entry describes
            ' an unsaved change.
            If Not GrabarOk Then Exit Sub
            ' The comparison ignores case. Any action other than "Nuevo" is logged as a
            ' modification, using the id that Grabar just returned.
            If MOD_AccionActual = "Nuevo" Then
                'Nuevo
                Graba_Notas("Maq.Ingreso", Val(TxtIdMaq.Text), "Crea", "Crea Ingreso de Maquinaria Nº" + TxtNroMaq.Text + " Obra:" + TxtObra.Text)
            Else
                'Modifica
                Graba_Notas("Maq.Ingreso", Val(TxtIdMaq.Text), "Modifica", "Modifica Ingreso de Maquinaria Nº" + TxtNroMaq.Text + " Obra:" + TxtObra.Text)
            End If
        End If

    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        ' Grabar switches the fields with 3 after a save, and this button switches them with 2.
        Activa_Campos(2)
    End Sub

    ''' <summary>
    ''' Opens the rate dialog for a new line. The keys reach the dialog through the shared VELTEVIK_
    ''' values, so they must be set before ShowDialog.
    ''' </summary>
    Private Sub Nueva_Linea()
        'ejecutar formulario para crear 
        Dim f1 As FormEMaqTarifa
        ' The dialog object is created before the shared keys are set. It reads those keys only
        ' when shown.
        f1 = New FormEMaqTarifa
        'trae valor para factor
        ObtieneMAximaFechaHasta()
        'fija valores iniciales 
        VELTEVIK_AccionActual = "Nuevo"
        ' LlaveActual 0 is passed for a line that does not exist yet. LlaveActual2 gets the id as
        ' text, while LlaveActual3 gets Val of the period id, so an empty box gives 0.
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = TxtIdMaq.Text
        VELTEVIK_LlaveActual3 = Val(TxtIdPer.Text)
        VELTEVIK_LlaveActual4 = TxtIdrec.Text
        ' The unit travels in the dialog's Tag rather than in a shared VELTEVIK_ value.
        f1.Tag = TxtUnidad.Text
        f1.ShowDialog()
        ' The flag is read only after the modal dialog closes, and it is reset at once so the next
        ' check starts from False.
        If WModif_Detalle = True Then
            'Graba Evento Notas
            Graba_Notas("Maq.Ingreso", Val(TxtIdMaq.Text), "Modif.Rec.", "Modifica Tarifa de Ingreso de Maquinaria Nº" + TxtNroMaq.Text + " Obra:" + TxtObra.Text)
            WModif_Detalle = False
        End If
        'refresca grilla hijo
        Llena_Detalle()

        ' Reloads TxtIdrec, txtNombre, TxtUnidad and TxtFactor from the selected grid line. Those
        ' values then go into TxtTodo and the Grabar call below.
        Llena_OC()

        'arma campo todo
        TxtTodo.Text = TxtRazonSocial.Text + " " + txtNombre.Text + " " + TxtUnidad.Text + " " + TxtMarca.Text + " " + TxtModelo.Text + " " + TxtPatente.Text + " " + TxtSigla.Text + " " + TxtNroMaq.Text

        ' The header is saved even when the dialog changed nothing. GrabarOk is not checked here,
        ' so a failure shows only Grabar's own message.
        Grabar()
    End Sub
    ''' <summary>
    ''' Copies rate data for the current grid line from TORVEREX_compocdetMaq_editar into the header
    ''' boxes. It does nothing unless a grid cell is current and selected.
    ''' </summary>
    Private Sub Llena_OC()
        If IsNothing(DGVTarifas.CurrentCell) = False Then
            If DGVTarifas.CurrentCell.Selected = True Then
                'OBTIENE DATOS LINEA Det
                Abre_Coneccion(False)
                Dim Cmd As New SqlClient.SqlCommand
                ' The line's IdODetalle value is appended to the exec text. String.Format gets no
                ' arguments here, so the command is simply the concatenated text.
                Cmd.CommandText = String.Format("exec TORVEREX_compocdetMaq_editar " & DGVTarifas("IdODetalle", DGVTarifas.CurrentCell.RowIndex).Value)
                Cmd.Connection = Conn
                Dim rs As SqlClient.SqlDataReader
                rs = Cmd.ExecuteReader
                ' Only the first returned row is used. If no row comes back, the four boxes keep
                ' their previous text.
                If rs.Read Then
                    TxtIdrec.Text = IIf(DBNull.Value.Equals(rs("idrec")), "", rs("idrec"))
                    txtNombre.Text = IIf(DBNull.Value.Equals(rs("Nombre")), "", rs("Nombre"))
                    TxtUnidad.Text = IIf(DBNull.Value.Equals(rs("Unidad")), "", rs("Unidad"))
                    ' A NULL column becomes "". Grabar later needs TxtFactor to parse as a number,
                    ' so an empty factor makes the next save fail in its Catch block.
                    TxtFactor.Text = IIf(DBNull.Value.Equals(rs("Factor")), "", rs("Factor"))
                End If
                rs.Close()
                Cierra_Coneccion()
            End If
        End If
    End Sub
    Private Sub ButtonRecNueva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTFNueva.Click
        Nueva_Linea()
    End Sub

    ''' <summary>
    ''' Opens the rate dialog for the selected line. The grid is refreshed and a note written only
    ''' when the dialog reports a change.
    ''' </summary>
    Private Sub ButtonRecEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTFEditar.Click
        Dim f1 As FormEMaqTarifa
        f1 = New FormEMaqTarifa

        If IsNothing(DGVTarifas.CurrentCell) = False Then
            If DGVTarifas.CurrentCell.Selected = True Then
                'trae valor para factor
                ObtieneMAximaFechaHasta()
                'fija valores iniciales 
                VELTEVIK_AccionActual = "Editar"
                ' LlaveActual and KeyBuscar both take the row's IdMaqDet. LlaveActual3 is not set
                ' in this handler, so it keeps whatever value an earlier caller left.
                VELTEVIK_LlaveActual = DGVTarifas("IdMaqDet", DGVTarifas.CurrentCell.RowIndex).Value
                KeyBuscar = DGVTarifas("IdMaqDet", DGVTarifas.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = TxtIdMaq.Text
                VELTEVIK_LlaveActual4 = TxtIdrec.Text
                f1.Tag = TxtUnidad.Text
                f1.ShowDialog()
                ' Unlike a new line, an edit reloads the detail grid only on a reported change,
                ' and the header is not saved again.
                If WModif_Detalle = True Then
                    'Graba Evento Notas
                    Graba_Notas("Maq.Ingreso", Val(TxtIdMaq.Text), "Modif.Rec.", "Modifica Tarifa de Ingreso de Maquinaria Nº" + TxtNroMaq.Text + " Obra:" + TxtObra.Text)
                    WModif_Detalle = False
                    'refresca grilla hijo
                    Llena_Detalle()
                End If
            Else
                ' Both the case with no current cell and the case with an unselected cell show the
                ' same message.
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected rate line after confirmation, provided it has no consumption. It then
    ''' updates the linked purchase order's state, reloads header and grid, and resets the header's
    ''' contract options when no lines remain.
    ''' </summary>
    Private Sub ButtonRecBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTFBorrar.Click
        Dim ncOC As String
        'verifica si realmente existe espect
        If IsNothing(DGVTarifas.CurrentCell) = False Then
            If DGVTarifas.CurrentCell.Selected = True Then
                ' KeyBuscar is set before the confirmation, so it keeps this row's id even when
                ' the user answers No.
                KeyBuscar = DGVTarifas("IdMaqDet", DGVTarifas.CurrentCell.RowIndex).Value
                'cuadro de respuesta
                If MsgBox("¿ Esta seguro de Eliminar ?", vbYesNo) = vbNo Then Exit Sub
                ' The consumption check comes after the confirmation. A row with a non-zero
                ' CantConsumo is refused only once the user has agreed to delete it.
                If Val(DGVTarifas("CantConsumo", DGVTarifas.CurrentCell.RowIndex).Value) <> 0 Then
                    MsgBox("Registro con Consumos. No se puede Eliminar.")
                    Exit Sub
                End If
                ' The purchase-order detail id is read while the deleted row is still the current
                ' one, before the grid is refilled.
                ncOC = DGVTarifas("IdODetalle", DGVTarifas.CurrentCell.RowIndex).Value.ToString
                'borra con procedimiento busca
                Abre_Coneccion(False)
                Dim Cmd As New SqlClient.SqlCommand("TORVEREX_maqcontratotarifas_Eliminar", Conn)
                Cmd.CommandType = CommandType.StoredProcedure

                'crea parametros para procedimiento
                Dim prmbag1 As New SqlClient.SqlParameter("@IdMaqDet", SqlDbType.BigInt)
                prmbag1.Value = DGVTarifas("IdMaqDet", DGVTarifas.CurrentCell.RowIndex).Value
                Cmd.Parameters.Add(prmbag1)

                'ejecuta el procedimiento 
                Try
                    ' A failed delete shows the exception, but the method still goes on to close
                    ' the connection and reload the form.
                    Dim rs2 As SqlClient.SqlDataReader
                    rs2 = Cmd.ExecuteReader
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
                Cierra_Coneccion()

                ' Nothing in this handler sets the flag. It writes a note only if an earlier
                ' dialog left it True.
                If WModif_Detalle = True Then
                    'Graba Evento Notas
                    Graba_Notas("Maq.Ingreso", Val(TxtIdMaq.Text), "Modif.Rec.", "Modifica Tarifa de Ingreso de Maquinaria Nº" + TxtNroMaq.Text + " Obra:" + TxtObra.Text)
                    WModif_Detalle = False
                    'refresca grilla hijo
                    Llena_Detalle()
                End If

                ' A line without a purchase-order detail gives "" or "0", and Val turns both into
                ' 0, so Actualiza_Estados is skipped.
                If Val(ncOC) <> 0 Then
                    Actualiza_Estados("O.Compra", Val(ncOC))
                End If

                ' Header and grid are reloaded after every delete attempt, whether or not a note
                ' was written.
                Llena_Campos()
                Llena_Detalle()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
        ' Runs after every path through the handler, including the no-selection ones. Whenever the
        ' grid is empty, it clears DataGridView1, sets the option combos to "No" and the numeric
        ' boxes to 0, which become the text "0".
        If DGVTarifas.Rows.Count = 0 Then
            DataGridView1.DataSource = Nothing
            ComboTipoMinimo.Text = "No"
            ComboPeriodoFac.Text = "No"
            ComboCCombustible.Text = "No"
            ComboCMovilizacion.Text = "No"
            ComboCFlete.Text = "No"
            ComboCAlojamiento.Text = "No"
            ComboCColacion.Text = "No"
            TxtCantMinimo.Text = 0
            TxtCantMin2T.Text = 0
            TxtCantMin3T.Text = 0
            TxtDiasParaMin.Text = 0
            TxtPUSinOperador.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' Opens the audit viewer keyed by "Maq.Ingreso" and the numeric record id. LlaveActual3 and
    ''' LlaveActual4 are blanked so values from other dialogs do not carry over.
    ''' </summary>
    Private Sub ButtonNotas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNotas.Click
        Dim f1 As FormEAuditoria
        f1 = New FormEAuditoria
        'abre formulario con instruc de llave leer y editar con
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Maq.Ingreso"
        VELTEVIK_LlaveActual2 = Val(TxtIdMaq.Text)
        VELTEVIK_LlaveActual3 = ""
        VELTEVIK_LlaveActual4 = ""
        f1.ShowDialog()
        'este formulario presenta los cambios, en el requisition
    End Sub

    ''' <summary>
    ''' Opens the attachments dialog for this record. Its edit and delete rights come from
    ''' Valida_Usuario for "F21" with 3 and 4, mapped to "Si" or "No". LlaveActual3 and LlaveActual4
    ''' are not reset in this handler.
    ''' </summary>
    Private Sub ButtonAdjuntos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdjuntos.Click
        'ejecuta formulario de ediciones 
        Dim f1 As FormEAdjuntos
        f1 = New FormEAdjuntos
        'abre formulario con instruc de llave leer y editar con
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Maq.Ingreso"
        VELTEVIK_LlaveActual2 = Val(TxtIdMaq.Text)
        f1.MOD_EDITA = IIf(Valida_Usuario("F21", 3), "Si", "No")
        f1.MOD_ELIMINA = IIf(Valida_Usuario("F21", 4), "Si", "No")
        f1.ShowDialog()
        'este formulario presenta los cambios, en el requisition
    End Sub

    Private Sub ButtonEnviar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEnviar.Click

    End Sub

    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click

    End Sub

    ''' <summary>
    ''' Lets the user pick an approval state and saves it with an audit note. The chosen state comes
    ''' back through VELTEVIK_varstr1.
    ''' </summary>
    Private Sub ButtonAprobado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAprobado.Click
        Dim cNotas As String
        Dim f1 As FormEEstadosAprob
        f1 = New FormEEstadosAprob
        'abre formulario con instruc de llave leer y editar con
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Maq.Ingreso"
        VELTEVIK_LlaveActual2 = Val(TxtIdMaq.Text)
        VELTEVIK_LlaveActual3 = Val(TxtNroMaq.Text)
        VELTEVIK_LlaveActual4 = "Si"
        VELTEVIK_LlaveActual5 = ""
        ' Cleared before the dialog opens, so an empty value afterwards means no state was chosen
        ' and nothing happens.
        VELTEVIK_varstr1 = ""
        f1.ShowDialog()
        'llega la respuesta en VELTEVIK_varstr1 con estado aprobado
        If VELTEVIK_varstr1 <> "" Then
            ' The comparison ignores case, so re-choosing the current state in other letter case
            ' also skips the save and the note.
            If TxtEstadoAprobado.Text = VELTEVIK_varstr1 Then
                'misma respuesta
                Exit Sub
            Else
                ' The box takes the new state before Grabar sends it. If the save fails, the box
                ' keeps showing the new state and no note is written.
                TxtEstadoAprobado.Text = VELTEVIK_varstr1
                'guarda movimiento
                Grabar()
                If Not GrabarOk Then Exit Sub
                cNotas = "Cambio de estado de aprobacion a " + TxtEstadoAprobado.Text + ". Ingreso de Maquinaria Nº" + TxtNroMaq.Text + " Obra:" + TxtObra.Text
                Graba_Notas("Maq.Ingreso", Val(TxtIdMaq.Text), "Aprobar", cNotas)
            End If
        End If
    End Sub

    Private Sub ButtonTraeOC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTraeOC.Click

    End Sub

    ''' <summary>
    ''' Operator lookup; the result comes back through VELTEVIK_varstr1 and VELTEVIK_varstr4.
    ''' </summary>
    Private Sub ButtonAyudaOperador_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaOperador.Click
        Dim f1 As FormBGlosas
        f1 = New FormBGlosas
        'trae personal
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 45
        VELTEVIK_AccionActual = "Seleccionar"
        f1.ShowDialog()
        'rescata personal
        txtOperador.Text = VELTEVIK_varstr1
        TxtCodOperador.Text = VELTEVIK_varstr4
    End Sub

    Private Sub ComboEstadoMaq_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboEstadoMaq.SelectedValueChanged
        ' Copies the state into the shared VELTEVIK_varstr10 on every change of the combo.
        VELTEVIK_varstr10 = ComboEstadoMaq.Text
    End Sub

    ''' <summary>
    ''' Shows in TxtConsumo the total quantity issued to this machine in BodSalidaDetalle. A form
    ''' without an id gets 0.00 and no query.
    ''' </summary>
    Private Sub totalconsumobodega()
        Dim BoSa As Double = 0
        If TxtIdMaq.Text <> "" Then
            Abre_Coneccion(False)
            Dim Cmd As New SqlClient.SqlCommand
            ' ISNULL is applied both per row and to the SUM, so a machine with no issue rows gives
            ' 0 instead of NULL. Val turns a non-numeric id into 0.
            Cmd.CommandText = String.Format("select isnull(sum(isnull(cantidad,0)),0) cantidad  from BodSalidaDetalle where idmaq =" & Val(TxtIdMaq.Text))
            Cmd.Connection = Conn
            Dim rs As SqlClient.SqlDataReader
            rs = Cmd.ExecuteReader
            If rs.Read Then
                BoSa = IIf(DBNull.Value.Equals(rs("cantidad")), 0, rs("cantidad"))
            End If
            rs.Close()
            Cierra_Coneccion()
        End If
        ' "N2" formats with the current culture, so 1234.5 shows as "1,234.50" where comma is the
        ' group separator. Grabar's CDbl reads this text back under the same culture.
        TxtConsumo.Text = BoSa.ToString("N2")
    End Sub
End Class
