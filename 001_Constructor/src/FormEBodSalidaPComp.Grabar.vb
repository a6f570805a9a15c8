' Saves, checks and deletes a document made of a header and a grid of resource lines, using SQL
' Server stored procedures on the shared connection Conn, which each step opens with
' Abre_Coneccion and closes with Cierra_Coneccion. The save button drives the main path: it
' validates the form, calls Chequea_EstadoPartida and then Grabar for the header. For a new header
' it also fills the lines, either through Grabar_Detalle or row by row through
' Grabar_Detalle_Tipo_Salida, and then logs an audit note with Graba_Notas. The text boxes hold
' the shared state, and TxtIdBCabeza holding 0 marks a header not yet stored; MOD_AccionActual
' selects the note type, and the VELTEVIK_ keys pass context to the line edit form. Option Compare
' Text makes every = and <> on strings here case-insensitive, so an option value of "permitir"
' matches "Permitir".
Option Compare Text
Imports Constructor.ModuloConstructor
Imports System.Windows.Forms
Imports System.Data.SqlClient

Partial Public Class FormEBodSalidaPComp
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Inserts or updates the header, depending on the id it sends (0 for a new header). On success
    ''' the id and document number come back through the two output parameters and replace the text
    ''' boxes. On any exception those text boxes keep their old values, and ButtonGrabar_Click
    ''' checks for that to detect a failed insert.
    ''' </summary>
    Private Sub Grabar()
        Try
            Call Abre_Coneccion()
            Dim Cmd As New SqlCommand("TORVEREX_bodsalidapcompcabeza_Grabar", Conn)
            Cmd.CommandType = CommandType.StoredProcedure

            Dim prmcliente As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            prmcliente.Value = VELTEVIK_Cliente
            Cmd.Parameters.Add(prmcliente)

            Dim prmempresa As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            prmempresa.Value = VELTEVIK_Empresa
            Cmd.Parameters.Add(prmempresa)

            Dim prmIdBCabeza As New SqlParameter("@IdBCabeza", SqlDbType.BigInt)
            ' Val returns 0 for an empty or non-numeric box and keeps only the leading number, so
            ' "12abc" is sent as 12.
            prmIdBCabeza.Value = Val(TxtIdBCabeza.Text)
            Cmd.Parameters.Add(prmIdBCabeza)

            Dim prmobra As New SqlParameter("@obra", SqlDbType.VarChar, 10)
            prmobra.Value = TxtObra.Text
            Cmd.Parameters.Add(prmobra)

            Dim prmtipobod As New SqlParameter("@tipobod", SqlDbType.VarChar, 20)
            prmtipobod.Value = LblTipoBod.Text
            Cmd.Parameters.Add(prmtipobod)

            Dim prmNroBodObra As New SqlParameter("@NroBodObra", SqlDbType.BigInt)
            prmNroBodObra.Value = Val(TxtNroBodObra.Text)
            Cmd.Parameters.Add(prmNroBodObra)

            Dim prmfemision As New SqlParameter("@femision", SqlDbType.VarChar, 10)
            prmfemision.Value = DTPFEmision.Value
            Cmd.Parameters.Add(prmfemision)

            Dim prmdigita As New SqlParameter("@digita", SqlDbType.VarChar, 20)
            prmdigita.Value = TxtDigita.Text
            Cmd.Parameters.Add(prmdigita)

            Dim prmidrecibe As New SqlParameter("@idrecibe", SqlDbType.BigInt)
            prmidrecibe.Value = Val(TxtIdRecibe.Text)
            Cmd.Parameters.Add(prmidrecibe)

            Dim prmNotas As New SqlParameter("@Notas", SqlDbType.VarChar, 100)
            prmNotas.Value = TxtNotas.Text
            Cmd.Parameters.Add(prmNotas)

            Dim prmEstado As New SqlParameter("@Estado", SqlDbType.VarChar, 20)
            prmEstado.Value = TxtEstado.Text
            Cmd.Parameters.Add(prmEstado)

            Dim prmEstadoAprobado As New SqlParameter("@EstadoAprobado", SqlDbType.VarChar, 20)
            prmEstadoAprobado.Value = TxtEstadoAprobado.Text
            Cmd.Parameters.Add(prmEstadoAprobado)


            Dim prmCodigoArea As New SqlParameter("@codigoarea", SqlDbType.VarChar, 10)
            prmCodigoArea.Value = TxtCodigoArea.Text
            Cmd.Parameters.Add(prmCodigoArea)

            Dim prmpartida As New SqlParameter("@partida", SqlDbType.VarChar, 15)
            prmpartida.Value = TxtPartida.Text
            Cmd.Parameters.Add(prmpartida)

            Dim prmIdDet As New SqlParameter("@IdDet", SqlDbType.BigInt)
            prmIdDet.Value = Val(TxtIdDet.Text)
            Cmd.Parameters.Add(prmIdDet)

            Dim prmgrupoubic As New SqlParameter("@grupoubic", SqlDbType.VarChar, 10)
            prmgrupoubic.Value = TxtGrupoUbic.Text
            Cmd.Parameters.Add(prmgrupoubic)

            Dim prmubicacion As New SqlParameter("@ubicacion", SqlDbType.VarChar, 20)
            prmubicacion.Value = TxtUbicacion.Text
            Cmd.Parameters.Add(prmubicacion)

            ' Output parameters have no input value. The procedure fills them, and they are read
            ' after the call to show the stored id and the assigned document number.
            Dim prmIdBCabezaAct As New SqlParameter("@IdBCabezaAct", SqlDbType.BigInt)
            prmIdBCabezaAct.Direction = ParameterDirection.Output
            Cmd.Parameters.Add(prmIdBCabezaAct)

            Dim prmNroBodObraAct As New SqlParameter("@NroBodObraAct", SqlDbType.BigInt)
            prmNroBodObraAct.Direction = ParameterDirection.Output
            Cmd.Parameters.Add(prmNroBodObraAct)


            Dim dr As SqlDataReader = Cmd.ExecuteReader()
            Call Cierra_Coneccion()
            TxtIdBCabeza.Text = prmIdBCabezaAct.Value
            TxtNroBodObra.Text = prmNroBodObraAct.Value
            ' Activa_Campos is called with 3 only after a successful header save. The other calls
            ' in this file use 1 for a new document and 2 for edit mode.
            Activa_Campos(3)
        Catch ex As Exception
            Call Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Asks the database to generate the resource lines for a newly saved header, scoped by obra,
    ''' area, partida, location group, location and store. It then reloads the grid and totals and
    ''' shows any message the procedure returns. It is only called right after Grabar has produced a
    ''' non-zero header id.
    ''' </summary>
    Private Sub Grabar_Detalle()

        ' The StockNegativo option decides whether resources with negative stock are included.
        ' "Permitir" includes them, "No Permitir" excludes them, and "Avisar" asks the user. Any
        ' other value, an empty one included, keeps the default "Si".
        Dim WStockNegativo As String = Lee_Opciones("StockNegativo")
        Dim WIncluirCNegativo As String = "Si"
        If WStockNegativo = "Permitir" Then
            WIncluirCNegativo = "Si"
        ElseIf WStockNegativo = "Avisar" Then
            If MsgBox("Incluir recursos con stock negativo", vbYesNo) = vbNo Then
                WIncluirCNegativo = "No"
            Else
                WIncluirCNegativo = "Si"
            End If
        ElseIf WStockNegativo = "No Permitir" Then
            WIncluirCNegativo = "No"
        End If

        Try
            Call Abre_Coneccion()
            Dim Cmd As New SqlCommand("TORVEREX_bodsalidacabeza_GrabarDetalle", Conn)
            Cmd.CommandType = CommandType.StoredProcedure
            ' CommandTimeout is in seconds, so this call may run far longer than the default 30
            ' seconds before timing out.
            Cmd.CommandTimeout = 15000

            Dim prmcliente As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            prmcliente.Value = VELTEVIK_Cliente
            Cmd.Parameters.Add(prmcliente)

            Dim prmempresa As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            prmempresa.Value = VELTEVIK_Empresa
            Cmd.Parameters.Add(prmempresa)

            Dim prmIdBCabeza As New SqlParameter("@IdBCabeza", SqlDbType.BigInt)
            prmIdBCabeza.Value = Val(TxtIdBCabeza.Text)
            Cmd.Parameters.Add(prmIdBCabeza)

            Dim prmobra As New SqlParameter("@obra", SqlDbType.VarChar, 10)
            prmobra.Value = TxtObra.Text
            Cmd.Parameters.Add(prmobra)

            Dim prmcodigoarea As New SqlParameter("@codigoarea", SqlDbType.VarChar, 10)
            prmcodigoarea.Value = TxtCodigoArea.Text
            Cmd.Parameters.Add(prmcodigoarea)

            Dim prmpartida As New SqlParameter("@partida", SqlDbType.VarChar, 15)
            prmpartida.Value = TxtPartida.Text
            Cmd.Parameters.Add(prmpartida)

            Dim prmiddet As New SqlParameter("@iddet", SqlDbType.BigInt)
            prmiddet.Value = Val(TxtIdDet.Text)
            Cmd.Parameters.Add(prmiddet)

            Dim prmgrupoubic As New SqlParameter("@grupoubic", SqlDbType.VarChar, 10)
            prmgrupoubic.Value = TxtGrupoUbic.Text
            Cmd.Parameters.Add(prmgrupoubic)

            Dim prmubicacion As New SqlParameter("@ubicacion", SqlDbType.VarChar, 20)
            prmubicacion.Value = TxtUbicacion.Text
            Cmd.Parameters.Add(prmubicacion)

            Dim prmbodega As New SqlParameter("@bodega", SqlDbType.VarChar, 20)
            prmbodega.Value = TxtBodega.Text
            Cmd.Parameters.Add(prmbodega)

            ' Carries the "Si"/"No" choice made above, which fits the two-character size.
            Dim prmIncluirCStock As New SqlParameter("@incluircstock", SqlDbType.VarChar, 2)
            prmIncluirCStock.Value = WIncluirCNegativo
            Cmd.Parameters.Add(prmIncluirCStock)


            ' Output text of up to 2000 characters from the procedure. It is shown only when
            ' non-empty.
            Dim prmResp As New SqlParameter("@Resp", SqlDbType.VarChar, 2000)
            prmResp.Direction = ParameterDirection.Output
            Cmd.Parameters.Add(prmResp)

            Dim dr As SqlDataReader = Cmd.ExecuteReader()
            Call Cierra_Coneccion()
            ' The grid and totals are reloaded before the message is shown, so the user sees the
            ' generated lines behind it.
            Call Llena_Campos()
            Call Suma()
            Dim WResp As String = prmResp.Value
            If WResp <> "" Then
                MsgBox(WResp)
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


    End Sub


    ''' <summary>
    ''' Validates and saves the document. All the missing-field checks run and report together by
    ''' clearing WCorrecto. The approval, partida and type checks stop at once. Nothing is written
    ''' unless every check passes.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click


        Dim aRecurso, aUM, aCantPedida, aCantDespachada, aCantFaltante, aPrecio As String
        Dim aUbicStock, aGrupoUbic, aMoneda, aStockActualizado As String
        Dim WCorrecto As Boolean = True
        If TxtDigita.Text = "" Then
            MsgBox("Debe agregar Digita.")
            WCorrecto = False
        End If

        If Val(TxtIdRecibe.Text) = 0 Then
            MsgBox("Debe agregar Recibe.")
            WCorrecto = False
        End If

        If TxtCodigoArea.Text = "" Then
            MsgBox("Debe agregar Area/Partida.")
            WCorrecto = False
        End If

        ' The location becomes required only when a location group is given. An empty group with
        ' an empty location passes.
        If TxtGrupoUbic.Text <> "" And TxtUbicacion.Text = "" Then
            MsgBox("Debe agregar Ubicacion.")
            WCorrecto = False
        End If

        If TxtBodega.Text = "" Then
            MsgBox("Debe llenar bodega.")
            WCorrecto = False
        End If

        ' Stops an approved document from being saved. The same check guards Editar and Eliminar.
        If txtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para continuar.")
            Exit Sub
        Else
            ' Chequea_EstadoPartida runs even when a field check above has failed, so its own
            ' messages may also appear before the save is refused.
            If Not Chequea_EstadoPartida() Then
                Exit Sub
            End If


            ' When an outbound type is chosen, the partida name must match it, ignoring case and
            ' surrounding spaces. The grid must also already hold at least one line.
            If txtSalidaTipoNombre.Text.Trim.ToUpper <> "" Then
                If TxtNombrePartida.Text.Trim.ToUpper <> txtSalidaTipoNombre.Text.Trim.ToUpper Then
                    MessageBox.Show("Error. La Partida NO COINCIDE con El Tipo de Salida seleccionado", "Movimiento de Bodega Edicion", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                If DGVRecursos.Rows.Count = 0 Then
                    MessageBox.Show("Error. La Partida no muestra un Detalle asociado en la grilla", "Movimiento de Bodega Edicion", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            End If

            If WCorrecto = True Then
                ' An id of 0 means the header has not been stored yet. Only in that case are the
                ' lines generated after the header save.
                If Val(TxtIdBCabeza.Text) = 0 Then
                    Grabar()
                    ' If the id is still 0, Grabar failed and already reported why, so no lines
                    ' are generated and no note is logged.
                    If Val(TxtIdBCabeza.Text) = 0 Then Exit Sub
                    MsgBox("Atencion. Solo trae recursos previamente aprobados en inicio de partida.")
                    ' The two branches below are exclusive. Without rbTipoPartida the database
                    ' generates the lines, and with it each grid row is filled by
                    ' Grabar_Detalle_Tipo_Salida.
                    If Not rbTipoPartida.Checked = True Then
                        Grabar_Detalle()
                    End If
                    If rbTipoPartida.Checked = True Then
                        ' Loops over every grid row. With no rows the loop does nothing, though
                        ' the check above already refuses an empty grid when an outbound type is
                        ' set.
                        For i As Integer = 0 To Val(DGVRecursos.Rows.Count.ToString) - 1
                            DGVRecursos.Rows(i).Selected = True
                            ' The resource code is read from the third column and is the only
                            ' value sent for the row.
                            aRecurso = DGVRecursos.Rows(i).Cells(2).Value
                            ' The output strings are cleared before each call, and the grid cells
                            ' below are set from whatever they hold after it.
                            aUM = ""
                            aCantPedida = ""
                            aCantDespachada = ""
                            aCantFaltante = ""
                            aPrecio = ""
                            aUbicStock = ""
                            aGrupoUbic = ""
                            aMoneda = ""
                            aStockActualizado = ""


                            Call Grabar_Detalle_Tipo_Salida(aRecurso, aUM, aCantPedida, aCantDespachada, aCantFaltante, aPrecio, aUbicStock, aGrupoUbic, aMoneda, aStockActualizado)


                            DGVRecursos.Rows(i).Cells(5).Value = aCantDespachada
                            ' Column 6 is dispatched minus missing. For example, dispatched "10"
                            ' and missing "3" give 7.
                            DGVRecursos.Rows(i).Cells(6).Value = Convert.ToSingle(aCantDespachada) - Convert.ToSingle(aCantFaltante)
                            DGVRecursos.Rows(i).Cells(7).Value = aCantDespachada
                            DGVRecursos.Rows(i).Cells(8).Value = aPrecio
                            DGVRecursos.Rows(i).Cells(9).Value = aMoneda
                            DGVRecursos.Rows(i).Cells(10).Value = aStockActualizado
                            DGVRecursos.Rows(i).Cells(11).Value = aUbicStock
                            DGVRecursos.Rows(i).Cells(12).Value = aGrupoUbic
                        Next
                        ' Totals are recomputed once after all rows are updated, not per row.
                        Call Suma()
                    End If
                Else
                    ' For an existing header only the header is saved again. Its lines are changed
                    ' through the detail buttons instead.
                    Grabar()
                End If

                ' The first save of a new document records its initial state and a "Crea" note.
                ' Switching to "Editar" makes every later save log "Modifica" instead.
                If MOD_AccionActual = "Nuevo" Then
                    Graba_Estados(LblTipoBod.Text, Val(TxtIdBCabeza.Text), "Estado", TxtEstado.Text)
                    Graba_Notas(LblTipoBod.Text, Val(TxtIdBCabeza.Text), "Crea", "Crea " & LblTipoBod.Text & " Nº" & TxtNroBodObra.Text & " Obra:" & TxtObra.Text)
                    MOD_AccionActual = "Editar"
                Else
                    Graba_Notas(LblTipoBod.Text, Val(TxtIdBCabeza.Text), "Modifica", "Modifica " & LblTipoBod.Text & " Nº" & TxtNroBodObra.Text & " Obra:" & TxtObra.Text)
                End If
            End If
        End If

    End Sub


    ''' <summary>
    ''' Returns False, after telling the user why, when a new document may not be saved for its
    ''' partida. Documents that already have a header id skip every check and return True.
    ''' </summary>
    Private Function Chequea_EstadoPartida() As Boolean
        If Val(TxtIdBCabeza.Text) = 0 Then

            Dim WIdObra As Long
            Dim WConsulta As New SqlCommand
            Dim readerObra As SqlClient.SqlDataReader
            Call Abre_Coneccion()
            ' Looks up the obra to get its work-budget id. A missing row or a null value both give
            ' 0, which rejects the save.
            WConsulta.CommandText = "exec TORVEREX_mobras_Editar @cliente, @empresa, @obra"
            WConsulta.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
            WConsulta.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
            WConsulta.Parameters.AddWithValue("@obra", TxtObra.Text)
            WConsulta.Connection = Conn
            readerObra = WConsulta.ExecuteReader
            If readerObra.Read = True Then
                WIdObra = IIf(IsDBNull(readerObra.Item("IdPptoTrabajo")), 0, readerObra.Item("IdPptoTrabajo"))
            Else
                WIdObra = 0
            End If
            readerObra.Close()
            Cierra_Coneccion()

            If WIdObra = 0 Then
                MsgBox("No encontro presupuesto de trabajo en Obra.")
                Return False
            End If


            Dim WEstado_AP As String
            Dim WConsulta1 As New SqlCommand
            Dim readerPartida As SqlClient.SqlDataReader
            Call Abre_Coneccion()
            WConsulta1.CommandText = "exec TORVEREX_obrapresuppar_Editar @cliente, @empresa, @idobra, @partida"
            WConsulta1.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
            WConsulta1.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
            WConsulta1.Parameters.AddWithValue("@idobra", WIdObra)
            WConsulta1.Parameters.AddWithValue("@partida", TxtPartida.Text)
            WConsulta1.Connection = Conn
            readerPartida = WConsulta1.ExecuteReader
            If readerPartida.Read = True Then
                WEstado_AP = IIf(IsDBNull(readerPartida.Item("EstadoAprobado")), "", readerPartida.Item("EstadoAprobado"))
            Else
                ' A partida with no row is treated as "Por Aprobar" and fails the approval test
                ' below.
                WEstado_AP = "Por Aprobar"
            End If
            readerPartida.Close()
            Cierra_Coneccion()
            ' Only "Aprobado" and "Aprob.1ºPartida" are accepted, compared without regard to case.
            ' An empty or null state is rejected.
            If WEstado_AP <> "Aprobado" And WEstado_AP <> "Aprob.1ºPartida" Then
                MsgBox("Partida se encuentra pendiente de aprobacion.")
                Return False
            End If

            ' A partida approved only for its first phase also has a limit on how much may be
            ' consumed.
            If WEstado_AP = "Aprob.1ºPartida" Then


                Dim WCantUbic As Long

                ' The limit comes from the CantUbic1Part option. An empty or non-numeric value
                ' gives 0 through Val.
                WCantUbic = Val(Lee_Opciones("CantUbic1Part"))

                Call Abre_Coneccion()
                Dim WConsulta2 As New SqlCommand
                Dim readerDetSalida As SqlClient.SqlDataReader
                WConsulta2.CommandText = "exec TORVEREX_obraconsumos_ChequeaUbic @cliente, @empresa, @obra, @codigoarea, @partida, @tipobod"
                WConsulta2.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
                WConsulta2.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
                WConsulta2.Parameters.AddWithValue("@obra", TxtObra.Text)
                WConsulta2.Parameters.AddWithValue("@codigoarea", TxtCodigoArea.Text)
                WConsulta2.Parameters.AddWithValue("@partida", TxtPartida.Text)
                WConsulta2.Parameters.AddWithValue("@tipobod", aTipoBod(0))
                WConsulta2.Connection = Conn
                readerDetSalida = WConsulta2.ExecuteReader
                If readerDetSalida.Read = True Then
                    ' The save is refused once the count reaches the limit. With a limit of 3, a
                    ' count of 3 fails and a count of 2 passes, and a null count is taken as 0. No
                    ' returned row means no count to check, so the save is allowed.
                    If WCantUbic <= IIf(IsDBNull(readerDetSalida.Item("Cantidad")), 0, readerDetSalida.Item("Cantidad")) Then
                        MsgBox("Consumo sobrepasa cantidad permitida en Inicio de 1ºPartida.")
                        readerDetSalida.Close()
                        Cierra_Coneccion()
                        Return False
                    End If
                End If
                readerDetSalida.Close()
                Cierra_Coneccion()

            End If

        End If

        Return True
    End Function

    ''' <summary>
    ''' Prepares the form for a new document. The zero ids make the next Grabar insert, and "Nuevo"
    ''' makes the next save log a "Crea" note.
    ''' </summary>
    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        txtIdTrabajo.Text = "0"
        TxtIdBCabeza.Text = 0
        MOD_AccionActual = "Nuevo"
        Inicia_campos()
        Call Llena_Campos()
        Call Suma()
        Call Activa_Campos(1)
        Call txtLimpiarCampos_Click(sender, New System.EventArgs())
    End Sub

    ''' <summary>
    ''' Switches to edit mode unless the document is approved.
    ''' </summary>
    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        If txtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para continuar.")
            Exit Sub
        End If
        Call Activa_Campos(2)
    End Sub

    ''' <summary>
    ''' Deletes the whole header after confirmation, logs an "Elimina" note, then clears the form
    ''' and closes it.
    ''' </summary>
    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click

        If txtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para continuar.")
            Exit Sub
        End If

        If MsgBox("¿ Esta seguro de Eliminar ?", vbYesNo) = vbNo Then Exit Sub
        Try
            'Proceso de Eliminación
            Call Abre_Coneccion()
            ' The header is identified by its id together with the store type shown in LblTipoBod.
            Dim Cmd As New SqlCommand("TORVEREX_bodsalidapcompcabeza_Eliminar", Conn)
            Cmd.CommandType = CommandType.StoredProcedure
            Dim prmIdBCabeza As New SqlParameter("@IdBCabeza", SqlDbType.BigInt)
            prmIdBCabeza.Value = Val(TxtIdBCabeza.Text)
            Cmd.Parameters.Add(prmIdBCabeza)

            Dim prmtipobod As New SqlParameter("@tipobod", SqlDbType.VarChar, 20)
            prmtipobod.Value = LblTipoBod.Text
            Cmd.Parameters.Add(prmtipobod)


            Dim dr As SqlDataReader = Cmd.ExecuteReader()
            Call Cierra_Coneccion()

            ' The note takes the id, number and obra from the text boxes before
            ' txtLimpiarCampos_Click is called.
            Graba_Notas(LblTipoBod.Text, Val(TxtIdBCabeza.Text), "Elimina", "Elimina " & LblTipoBod.Text & " Nº" & TxtNroBodObra.Text & " Obra:" & TxtObra.Text)

            Call txtLimpiarCampos_Click(sender, New System.EventArgs())
            rbTipoPartida.Checked = False
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub


#Region "Boton Detalle"

    ''' <summary>
    ''' Opens the line edit form modally to add a line under the current header. The grid and totals
    ''' are reloaded afterwards even if the dialog was cancelled.
    ''' </summary>
    Private Sub ButtonRecNueva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecNueva.Click
        Dim Formulario As New FormEBodSalidaPCompEdit
        VELTEVIK_AccionActual = "Nuevo"
        ' A key of 0 tells the edit form this is a new line. The header id and store type go
        ' through the shared VELTEVIK_ keys.
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = TxtIdBCabeza.Text
        VELTEVIK_LlaveActual3 = LblTipoBod.Text
        Formulario.ShowDialog()

        ' A note is logged only when WModif_Detalle is set after the dialog closes. It is then
        ' cleared so the next detail action starts unset.
        If WModif_Detalle Then
            Graba_Notas(LblTipoBod.Text, Val(TxtIdBCabeza.Text), "Modif.Rec.", "Modifica Recursos de " & LblTipoBod.Text & " Nº" & TxtNroBodObra.Text & " Obra:" & TxtObra.Text)
            WModif_Detalle = False
        End If

        Call Llena_Campos()
        Call Suma()
    End Sub

    ''' <summary>
    ''' Opens the line edit form for the line in the current row. That row's IdBDetalle is passed
    ''' both as the key and in KeyBuscar.
    ''' </summary>
    Private Sub ButtonRecEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecEditar.Click
        Dim Formulario As New FormEBodSalidaPCompEdit

        ' A line counts as chosen only when a current cell exists and is selected. Otherwise the
        ' user is asked to pick one.
        If Not IsNothing(DGVRecursos.CurrentCell) Then
            If DGVRecursos.CurrentCell.Selected Then

                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVRecursos("IdBDetalle", DGVRecursos.CurrentCell.RowIndex).Value
                KeyBuscar = DGVRecursos("IdBDetalle", DGVRecursos.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = TxtIdBCabeza.Text
                VELTEVIK_LlaveActual3 = LblTipoBod.Text
                Formulario.ShowDialog()
                If WModif_Detalle Then
                    Graba_Notas(LblTipoBod.Text, Val(TxtIdBCabeza.Text), "Modif.Rec.", "Modifica Recursos de " & LblTipoBod.Text & " Nº" & TxtNroBodObra.Text & " Obra:" & TxtObra.Text)
                    WModif_Detalle = False
                End If
                Call Llena_Campos()
                Call Suma()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If

    End Sub

    ''' <summary>
    ''' Deletes the line in the current row after the same selection check and a confirmation. It
    ''' then reloads the grid and totals.
    ''' </summary>
    Private Sub ButtonRecBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecBorrar.Click

        If Not IsNothing(DGVRecursos.CurrentCell) Then
            If DGVRecursos.CurrentCell.Selected Then

                KeyBuscar = DGVRecursos("IdBDetalle", DGVRecursos.CurrentCell.RowIndex).Value
                If MsgBox("¿ Esta seguro de Eliminar ?", vbYesNo) = vbNo Then Exit Sub
                'Proceso de Eliminación
                Call Abre_Coneccion()
                ' The line is removed by its IdBDetalle alone, with no header or store type sent.
                Dim Cmd As New SqlCommand("TORVEREX_bodsalidapcompdetalle_Eliminar", Conn)
                Cmd.CommandType = CommandType.StoredProcedure
                Dim prmIdBDetalle As New SqlParameter("@IdBDetalle", SqlDbType.BigInt)
                prmIdBDetalle.Value = DGVRecursos("IdBDetalle", DGVRecursos.CurrentCell.RowIndex).Value
                Cmd.Parameters.Add(prmIdBDetalle)

                ' A failed delete shows the error, closes the connection and ends here, so no note
                ' is written and the grid is not reloaded.
                Try
                    Dim dr As SqlDataReader = Cmd.ExecuteReader()
                Catch ex As Exception
                    MsgBox(ex.ToString)
                    Call Cierra_Coneccion()
                    Exit Sub
                End Try
                Call Cierra_Coneccion()

                ' A note is logged here only if WModif_Detalle is already set. It is then cleared,
                ' as in the other detail handlers.
                If WModif_Detalle Then
                    Graba_Notas(LblTipoBod.Text, Val(TxtIdBCabeza.Text), "Modif.Rec.", "Modifica Recursos de " & LblTipoBod.Text & " Nº" & TxtNroBodObra.Text & " Obra:" & TxtObra.Text)
                    WModif_Detalle = False
                End If
                Call Llena_Campos()
                Call Suma()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

#End Region


End Class
