' Creates, edits and deletes a trato header through SQL Server stored procedures, and looks up the
' budget unit price of the chosen resource. ButtonGrabar_Click checks the form fields and then
' runs several business checks: resource type, the social-law period through VERIFICA_LLSS,
' partida and analysis state through Chequea_EstadoPartida, and price against budget. Only after
' those does it call Grabar, which writes the header and returns its ids, and then it writes
' states and notes under those ids. Each block of queries runs between an Abre_Coneccion and
' Cierra_Coneccion pair on the shared Conn. MOD_AccionActual, set by ButtonNuevo_Click, decides
' whether a save logs a creation or a modification, and Option Compare Text makes every string
' comparison here ignore case.
Option Compare Text

Imports System.Data.SqlClient

Partial Public Class FormETrato
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills TxtPrecioPpto from up to three lookups in order: the obra gives IdPptoTrabajo (0 when
    ''' the row is missing or null), then the resource's PUnitario in that budget times
    ''' XInversoCambioAMonedaEmp, and only when that result is 0, the resource master's PUCompra
    ''' with no conversion. For example, PUnitario 1000 with a factor of 0.5 gives 500, shown as
    ''' 500.00.
    ''' </summary>
    Private Sub Llena_Precio()
        ' AL SELECCIONAR RECURSO OBTIENE EL PRECIO UCNITARIO DESDE EL PRESUPUESTO
        Dim wSql As String
        Dim wComm As SqlCommand
        Dim wReader As SqlDataReader
        Dim wIdPpto As Long

        Abre_Coneccion(False)

        ' busca el presupuesto desde la obra
        wSql = "exec TORVEREX_mobras_Editar @cliente, @empresa, @obra"
        wComm = New SqlCommand
        wComm.CommandText = wSql
        wComm.CommandTimeout = 15000
        wComm.Connection = Conn
        wComm.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        wComm.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        wComm.Parameters.AddWithValue("@obra", VELTEVIK_Obra & "")
        wReader = wComm.ExecuteReader()
        If wReader.Read Then
            ' obra si existe
            wIdPpto = CLng(IIf(DBNull.Value.Equals(wReader("IdPptoTrabajo")) = True, 0, wReader("IdPptoTrabajo")))
        Else
            wIdPpto = 0
        End If
        wReader.Close()

        ' busca si el recurso existe en la partida
        wSql = "exec TORVEREX_obrapresuprec_Editar @cliente, @empresa, @idppto, @idrec"
        wComm = New SqlCommand
        wComm.CommandText = wSql
        wComm.CommandTimeout = 15000
        wComm.Connection = Conn
        wComm.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        wComm.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        wComm.Parameters.AddWithValue("@idppto", wIdPpto)
        wComm.Parameters.AddWithValue("@idrec", TxtIdRec.Text)
        wReader = wComm.ExecuteReader()
        If wReader.Read Then
            ' recurso si existe
            TxtPrecioPpto.Text = CStr(IIf(DBNull.Value.Equals(wReader("PUnitario")) = True, 0, wReader("PUnitario")) * XInversoCambioAMonedaEmp)
        Else
            ' partida no existe, busca si el recurso existe en la ficha de recursos
            TxtPrecioPpto.Text = 0
        End If
        wReader.Close()

        ' Val reads the number at the start of the text, so the 0 written above, or a budget price
        ' that converts to 0, sends the lookup to the resource master.
        If Val(TxtPrecioPpto.Text) = 0 Then
            wSql = "exec TORVEREX_mrecursos_Editar1 @cliente, @empresa, @idrec"
            wComm = New SqlCommand
            wComm.CommandText = wSql
            wComm.CommandTimeout = 15000
            wComm.Connection = Conn
            wComm.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
            wComm.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
            wComm.Parameters.AddWithValue("@idrec", TxtIdRec.Text)
            wReader = wComm.ExecuteReader()

            If wReader.Read Then
                ' recurso si existe
                TxtPrecioPpto.Text = CStr(IIf(DBNull.Value.Equals(wReader("PUCompra")) = True, 0, wReader("PUCompra")))
            Else
                TxtPrecioPpto.Text = 0
            End If
            wReader.Close()
        End If

        Cierra_Coneccion()
        ' Formats with two decimals and the current culture's separators; ButtonGrabar_Click later
        ' reads this text back with CDbl for the budget comparison.
        TxtPrecioPpto.Text = CDbl(TxtPrecioPpto.Text).ToString("N2")

        ' The warning depends only on whether an analysis id is set, not on whether any of the
        ' price lookups found a row.
        If Val(TxtIdAnalisis.Text) = 0 Then
            LblAvisoRec.Text = "Recurso fuera de Presupuesto"
        Else
            LblAvisoRec.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Reset at the start of every Grabar call and set True only after the output ids have been
    ''' copied, so ButtonGrabar_Click can test it right after the call.
    ''' </summary>
    Private mGrabarOk As Boolean

    ''' <summary>
    ''' Sends the whole header to TORVEREX_tratocabeza_Grabar and copies the ids returned in the output
    ''' parameters back into TxtIdTCabeza and TxtNroTratoObra. Graba_Estados and Graba_Notas read
    ''' those boxes afterwards. Errors are only shown in a message box and in mGrabarOk, so
    ''' ButtonGrabar_Click skips states and notes when the save failed or TxtIdTCabeza is still 0.
    ''' </summary>
    Private Sub Grabar()
        ' Set before the Try so that any exception inside leaves the flag False.
        mGrabarOk = False
        Try
            Abre_Coneccion(False)

            Dim wCommand As SqlCommand = New SqlCommand("TORVEREX_tratocabeza_Grabar", Conn)
            wCommand.CommandType = CommandType.StoredProcedure

            Dim wCliente As SqlParameter = New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            wCliente.Value = VELTEVIK_Cliente
            wCommand.Parameters.Add(wCliente)

            Dim wEmpresa As SqlParameter = New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            wEmpresa.Value = VELTEVIK_Empresa
            wCommand.Parameters.Add(wEmpresa)

            Dim wIdTCabeza As SqlParameter = New SqlParameter("@IdTCabeza", SqlDbType.BigInt)
            ' ButtonNuevo_Click sets this box to 0, so a header that has never been saved goes out
            ' with id 0; the id returned in @IdTCabezaAct then replaces it.
            wIdTCabeza.Value = Val(TxtIdTCabeza.Text)
            wCommand.Parameters.Add(wIdTCabeza)

            Dim wObra As SqlParameter = New SqlParameter("@obra", SqlDbType.VarChar, 10)
            wObra.Value = TxtObra.Text
            wCommand.Parameters.Add(wObra)

            Dim wTipoTrato As SqlParameter = New SqlParameter("@TipoTrato", SqlDbType.VarChar, 20)
            wTipoTrato.Value = LblTipoTrato.Text
            wCommand.Parameters.Add(wTipoTrato)

            Dim wNroTratoObra As SqlParameter = New SqlParameter("@NroTratoObra", SqlDbType.BigInt)
            wNroTratoObra.Value = Val(TxtNroTratoObra.Text)
            wCommand.Parameters.Add(wNroTratoObra)

            Dim wFEmision As SqlParameter = New SqlParameter("@femision", SqlDbType.VarChar, 10)
            wFEmision.Value = DTPFEmision.Value
            wCommand.Parameters.Add(wFEmision)

            Dim wDigita As SqlParameter = New SqlParameter("@digita", SqlDbType.VarChar, 20)
            wDigita.Value = TxtDigita.Text
            wCommand.Parameters.Add(wDigita)

            Dim wIdRecibe As SqlParameter = New SqlParameter("@idrecibe", SqlDbType.BigInt)
            wIdRecibe.Value = Val(TxtIdRecibe.Text)
            wCommand.Parameters.Add(wIdRecibe)

            Dim wNotas As SqlParameter = New SqlParameter("@Notas", SqlDbType.VarChar, 100)
            wNotas.Value = TxtNotas.Text
            wCommand.Parameters.Add(wNotas)

            Dim wEstado As SqlParameter = New SqlParameter("@Estado", SqlDbType.VarChar, 20)
            wEstado.Value = TxtEstado.Text
            wCommand.Parameters.Add(wEstado)

            Dim wEstadoAprobado As SqlParameter = New SqlParameter("@EstadoAprobado", SqlDbType.VarChar, 20)
            wEstadoAprobado.Value = TxtEstadoAprobado.Text
            wCommand.Parameters.Add(wEstadoAprobado)

            Dim wCodigoArea As SqlParameter = New SqlParameter("@codigoarea", SqlDbType.VarChar, 10)
            wCodigoArea.Value = TxtCodigoArea.Text
            wCommand.Parameters.Add(wCodigoArea)

            Dim wPartida As SqlParameter = New SqlParameter("@partida", SqlDbType.VarChar, 15)
            wPartida.Value = TxtPartida.Text
            wCommand.Parameters.Add(wPartida)

            Dim wIdDet As SqlParameter = New SqlParameter("@IdDet", SqlDbType.BigInt)
            wIdDet.Value = Val(TxtIdDet.Text)
            wCommand.Parameters.Add(wIdDet)

            Dim wIdRec As SqlParameter = New SqlParameter("@idrec", SqlDbType.VarChar, 20)
            wIdRec.Value = TxtIdRec.Text
            wCommand.Parameters.Add(wIdRec)

            Dim wIdAnalisis As SqlParameter = New SqlParameter("@IdAnalisis", SqlDbType.BigInt)
            wIdAnalisis.Value = Val(TxtIdAnalisis.Text)
            wCommand.Parameters.Add(wIdAnalisis)

            Dim wPrecio As SqlParameter = New SqlParameter("@Precio", SqlDbType.Money)
            ' CDbl throws on empty or non-numeric text; the Catch below shows the message and the
            ' save counts as failed. Precio and Factor are checked by the caller, but the total
            ' and exchange boxes are not.
            wPrecio.Value = CDbl(TxtPrecio.Text)
            wCommand.Parameters.Add(wPrecio)

            Dim wFactor As SqlParameter = New SqlParameter("@Factor", SqlDbType.Money)
            wFactor.Value = CDbl(TxtFactor.Text)
            wCommand.Parameters.Add(wFactor)

            Dim wNombreUnidad As SqlParameter = New SqlParameter("@NombreUnidad", SqlDbType.VarChar, 20)
            wNombreUnidad.Value = TxtNombreUnidad.Text
            wCommand.Parameters.Add(wNombreUnidad)

            Dim wTotal As SqlParameter = New SqlParameter("@TotalUbic", SqlDbType.Money)
            wTotal.Value = CDbl(TxtTotalUbic.Text)
            wCommand.Parameters.Add(wTotal)

            Dim wTotalPer As SqlParameter = New SqlParameter("@TotalPer", SqlDbType.Money)
            wTotalPer.Value = CDbl(TxtTotalPer.Text)
            wCommand.Parameters.Add(wTotalPer)

            Dim wTotalLlss As SqlParameter = New SqlParameter("@TotalLlss", SqlDbType.Money)
            wTotalLlss.Value = CDbl(TxtTotalLlss.Text)
            wCommand.Parameters.Add(wTotalLlss)

            Dim wModo As SqlParameter = New SqlParameter("@Modo", SqlDbType.VarChar, 2)
            ' The first two characters of the combo text are the mode code, e.g. "FP", the same
            ' code ButtonGrabar_Click tests before clearing approvers.
            wModo.Value = Mid(ComboModoTrato.Text, 1, 2)
            wCommand.Parameters.Add(wModo)

            Dim wMoneda As SqlParameter = New SqlParameter("@moneda", SqlDbType.VarChar, 20)
            wMoneda.Value = TxtMoneda.Text
            wCommand.Parameters.Add(wMoneda)

            Dim wCambio As SqlParameter = New SqlParameter("@cambio", SqlDbType.Float)
            wCambio.Value = CDbl(TxtCambio.Text)
            wCommand.Parameters.Add(wCambio)

            Dim wCambioAMonedaEmp As SqlParameter = New SqlParameter("@CambioAMonedaEmp", SqlDbType.Float)
            wCambioAMonedaEmp.Value = CDbl(TxtCambioAMonedaEmp.Text)
            wCommand.Parameters.Add(wCambioAMonedaEmp)

            Dim wIdTCabezaAct As SqlParameter = New SqlParameter("@IdTCabezaAct", SqlDbType.BigInt)
            wIdTCabezaAct.Direction = ParameterDirection.Output
            wCommand.Parameters.Add(wIdTCabezaAct)

            Dim wNroTApoyoAct As SqlParameter = New SqlParameter("@NroTratoObraAct", SqlDbType.BigInt)
            wNroTApoyoAct.Direction = ParameterDirection.Output
            wCommand.Parameters.Add(wNroTApoyoAct)

            Dim wReader As SqlDataReader
            wReader = wCommand.ExecuteReader()

            Cierra_Coneccion()

            TxtIdTCabeza.Text = wIdTCabezaAct.Value
            TxtNroTratoObra.Text = wNroTApoyoAct.Value

            ' Mode 3 is used only after a successful save; ButtonNuevo_Click uses 1 and
            ' ButtonEditar_Click uses 2.
            Activa_Campos(3)
            mGrabarOk = True

        Catch ex As Exception
            ' Shows the full exception text; control then leaves Grabar with mGrabarOk still False
            ' and the id boxes unchanged.
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Missing-field checks only clear wResp, so several messages can appear one after another. The
    ''' approved state, LLSS, partida and price checks block the save at once, and wResp is tested
    ''' only just before saving. Any check that fails leaves the form as it was, and nothing is
    ''' written.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        Dim wResp As Boolean
        wResp = True
        If TxtDigita.Text = "" Then
            MsgBox("Debe agregar Digita.")
            wResp = False
        End If

        If Val(TxtIdRecibe.Text) = 0 Then
            MsgBox("Debe agregar Solicita.")
            wResp = False
        End If

        If TxtMoneda.Text = "" Then
            MsgBox("Debe agregar Moneda.")
            wResp = False
        End If

        If TxtCodigoArea.Text = "" Then
            MsgBox("Debe agregar Area/Partida.")
            wResp = False
        End If

        ' A document whose state equals aEstadoAprobado(2) skips every other check and is never
        ' saved from here.
        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para continuar.")
        Else

            If TxtIdRec.Text = "" Then
                MsgBox("Debe agregar Recurso.")
                wResp = False
            Else

                ' Comparisons ignore case under Option Compare Text. Answering No leaves the
                ' handler before any further check; Yes goes on as if the type matched.
                Dim wTipoRec As String = Verifica_TipoRecurso(TxtIdRec.Text)
                If wTipoRec <> "Mano de Obra" And wTipoRec <> "Subcontrato" Then
                    If MsgBox("Recurso no corresponde a Mano de Obra o Subcontrato. ¿ Continuar ?", vbYesNo) = vbNo Then
                        Exit Sub
                    End If
                End If

            End If

            If VERIFICA_LLSS() = False Then
                MsgBox("Periodo del trato incluido en resumen de leyes sociales. No puede continuar.")
            Else

                ' An analysis id of 0 skips Chequea_EstadoPartida entirely, so a resource outside
                ' the budget goes straight to the price check.
                If CDbl(TxtIdAnalisis.Text) <> 0 Then
                    If Chequea_EstadoPartida() = False Then
                        MsgBox("Recurso sin inicio de Partida. No puede continuar.")
                        Exit Sub
                    End If
                End If
                ' Unit price is Precio / Factor, and both sides are rounded by CInt (banker's
                ' rounding) before comparing. For example, Precio 1000 and Factor 2 give 500, and
                ' a budget of 499.6 also rounds to 500, so the check passes. CInt(500.5) is 500
                ' but CInt(501.5) is 502. A budget of 0 switches the check off. A Factor of 0
                ' or a non-numeric box stops the save before the comparison.
                If Not IsNumeric(TxtPrecio.Text) OrElse Not IsNumeric(TxtFactor.Text) OrElse Not IsNumeric(TxtPrecioPpto.Text) OrElse CDbl(TxtFactor.Text) = 0 Then
                    MsgBox("Debe agregar Precio y Factor.")
                    Exit Sub
                End If
                If (CInt(CDbl(TxtPrecio.Text) / CDbl(TxtFactor.Text)) > CInt(CDbl(TxtPrecioPpto.Text))) And (CDbl(TxtPrecioPpto.Text) <> 0) Then
                    MsgBox("Precio con valor mayor al presupuestado.")
                Else
                    If wResp = True Then
                        ' When the state equals aEstadoAprobado(1), it is set back to
                        ' aEstadoAprobado(0) and the approvers are cleared before Grabar, so the
                        ' header is saved with the reset state. Mode "FP" clears them under
                        ' document type aTipoDocAprobadores(29); any other mode clears them under
                        ' LblTipoTrato.
                        If TxtEstadoAprobado.Text = aEstadoAprobado(1) Then
                            TxtEstadoAprobado.Text = aEstadoAprobado(0)
                            ButtonAprobado.Enabled = False
                            If Mid(ComboModoTrato.Text, 1, 2) = "FP" Then
                                Borra_Aprobadores(aTipoDocAprobadores(29), Val(TxtIdTCabeza.Text))
                            Else
                                Borra_Aprobadores(LblTipoTrato.Text, Val(TxtIdTCabeza.Text))
                            End If
                        End If

                        Grabar()
                        If Not mGrabarOk OrElse Val(TxtIdTCabeza.Text) = 0 Then Exit Sub

                        ' After the first save the mode switches to "Editar", so later saves in
                        ' the same session log "Modifica" and do not write the initial state
                        ' again. For example, type Trato, number 15 and obra OB1 give the note
                        ' "Crea Trato Nº15 Obra:OB1".
                        If MOD_AccionActual = "Nuevo" Then
                            Graba_Estados(LblTipoTrato.Text, Val(TxtIdTCabeza.Text), "Estado", TxtEstado.Text)
                            Graba_Notas(LblTipoTrato.Text, Val(TxtIdTCabeza.Text), "Crea", "Crea " & LblTipoTrato.Text & " Nº" & TxtNroTratoObra.Text & " Obra:" & TxtObra.Text)
                            MOD_AccionActual = "Editar"
                        Else
                            Graba_Notas(LblTipoTrato.Text, Val(TxtIdTCabeza.Text), "Modifica", "Modifica " & LblTipoTrato.Text & " Nº" & TxtNroTratoObra.Text & " Obra:" & TxtObra.Text)
                        End If
                    End If
                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns True only when the obra has a work budget and, when wValidaIniPartida is set, the
    ''' partida is approved or in its first-partida stage within the consumption limit. The analysis
    ''' must also be found in that partida, and when validation is on it must be approved. Each
    ''' False path shows its own message first, so the caller just exits.
    ''' </summary>
    Private Function Chequea_EstadoPartida() As Boolean
        ' CHEQUEA RECURSO CON PARTIDA 0
        Dim wSql As String
        Dim wComm As SqlCommand
        Dim wReader As SqlDataReader
        Dim wIdPpto As Long

        Abre_Coneccion(False)

        ' busca el presupuesto desde la obra
        wSql = "exec TORVEREX_mobras_Editar @cliente, @empresa, @obra"
        wComm = New SqlCommand
        wComm.CommandText = wSql
        wComm.Connection = Conn
        wComm.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        wComm.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        ' This looks up the obra typed in the form, while Llena_Precio uses VELTEVIK_Obra.
        wComm.Parameters.AddWithValue("@obra", TxtObra.Text)
        wReader = wComm.ExecuteReader()
        If wReader.Read Then
            ' obra si existe
            wIdPpto = CLng(IIf(DBNull.Value.Equals(wReader("IdPptoTrabajo")) = True, 0, wReader("IdPptoTrabajo")))
        Else
            wIdPpto = 0
        End If
        wReader.Close()

        Cierra_Coneccion()

        ' A missing obra row and a null IdPptoTrabajo both end up here as 0.
        If wIdPpto = 0 Then
            MsgBox("No encontro presupuesto de trabajo en Obra.")
            Return False
        End If

        ' busca si el recurso existe en la partida
        If wValidaIniPartida = True Then
            Abre_Coneccion(False)

            wSql = "exec TORVEREX_obrapresuppar_Editar @cliente, @empresa, @idppto, @partida"
            wComm = New SqlCommand
            wComm.CommandText = wSql
            wComm.Connection = Conn
            wComm.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
            wComm.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
            wComm.Parameters.AddWithValue("@idppto", wIdPpto)
            wComm.Parameters.AddWithValue("@partida", TxtPartida.Text)
            wReader = wComm.ExecuteReader()

            Dim wEstadoAprobado As String
            If wReader.Read Then
                wEstadoAprobado = IIf(DBNull.Value.Equals(wReader("EstadoAprobado")) = True, "", wReader("EstadoAprobado"))
            Else
                ' A missing partida row is treated like a pending one, and a null state becomes
                ' "", so both fail the check that follows.
                wEstadoAprobado = "Por Aprobar"
            End If
            wReader.Close()

            Cierra_Coneccion()

            ' Only these two states pass; "Aprob.1ºPartida" also brings in the consumption limit
            ' below.
            If wEstadoAprobado <> "Aprobado" And wEstadoAprobado <> "Aprob.1ºPartida" Then
                MsgBox("Partida se encuentra pendiente de aprobacion.")
                Return False
            End If

            ' IDANALISIS = 0 SIGNIFICA QUE SE EST GRABANDO COMO "RECURSO FUERA DE PRESUPUESTO"
            ' VERIFICA SI RECURSO HA SIDO TRATADO EN LA PARTIDA

            If wEstadoAprobado = "Aprob.1ºPartida" Then

                If Val(TxtIdAnalisis.Text) <> 0 Then

                    Dim wCantUbic1Part As Long
                    ' Val turns a missing or non-numeric option into 0. A limit of 0 then blocks
                    ' whenever a row with a quantity of 0 or more comes back.
                    wCantUbic1Part = Val(Lee_Opciones("CantUbic1Part"))

                    Abre_Coneccion(False)

                    wSql = "exec TORVEREX_obraconsumos_ChequeaUbic1 @cliente, @empresa, @obra, @codigoarea, @partida, @idrec, @idanalisis"
                    wComm = New SqlCommand
                    wComm.CommandText = wSql
                    wComm.Connection = Conn
                    wComm.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
                    wComm.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
                    wComm.Parameters.AddWithValue("@obra", TxtObra.Text)
                    wComm.Parameters.AddWithValue("@codigoarea", TxtCodigoArea.Text)
                    wComm.Parameters.AddWithValue("@partida", TxtPartida.Text)
                    wComm.Parameters.AddWithValue("@idrec", TxtIdRec.Text)
                    wComm.Parameters.AddWithValue("@idanalisis", TxtIdAnalisis.Text)
                    wReader = wComm.ExecuteReader()

                    If wReader.Read Then
                        ' Blocks when the quantity already used reaches the limit: with a limit of
                        ' 3, a Cantidad of 2 passes and 3 blocks. When no row comes back, the
                        ' check passes.
                        If wCantUbic1Part <= IIf(DBNull.Value.Equals(wReader("Cantidad")) = True, 0, wReader("Cantidad")) Then
                            MsgBox("Consumo sobrepasa cantidad permitida en Inicio de 1ºPartida.")

                            Cierra_Coneccion()

                            Return False
                        End If
                    End If
                    wReader.Close()

                    Cierra_Coneccion()

                End If
            End If
        End If


        ' Always runs, whether or not wValidaIniPartida is set, so the analysis must at least
        ' exist in the partida of this budget.
        Abre_Coneccion(False)

        wSql = "exec TORVEREX_obrapresupanalisis_Editar1 @cliente, @empresa, @idppto, @partida, @idanalisis"
        wComm = New SqlCommand
        wComm.CommandText = wSql
        wComm.Connection = Conn
        wComm.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        wComm.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        wComm.Parameters.AddWithValue("@idppto", wIdPpto)
        wComm.Parameters.AddWithValue("@partida", TxtPartida.Text)
        wComm.Parameters.AddWithValue("@idanalisis", TxtIdAnalisis.Text)
        wReader = wComm.ExecuteReader()

        If wReader.Read Then
            If wValidaIniPartida = True Then
                ' A null state counts as "", so only a row marked "Aprobado" passes; the result is
                ' assigned to the function name and returned at End Function.
                If IIf(DBNull.Value.Equals(wReader("EstadoAprobado")) = True, "", wReader("EstadoAprobado")) = "Aprobado" Then
                    Chequea_EstadoPartida = True
                Else
                    MsgBox("Recurso se encuentra pendiente de aprobacion.")
                    Chequea_EstadoPartida = False
                End If
            Else
                Chequea_EstadoPartida = True
            End If
        Else
            MsgBox("Recurso NO Encontrado en Partida.")
            Chequea_EstadoPartida = False
        End If
        wReader.Close()

        Cierra_Coneccion()

    End Function

    ''' <summary>
    ''' A new trato needs an obra selected first. The id is reset to 0 so the next Grabar sends a
    ''' new header, and "Nuevo" tells ButtonGrabar_Click to write the initial state and a creation
    ''' note.
    ''' </summary>
    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        If VELTEVIK_Obra = "" Then
            MsgBox("Debe seleccionar Obra.")
            Exit Sub
        End If

        ' id del trato ACTUAL (CABEZA)
        TxtIdTCabeza.Text = 0

        ' modo de Acción para el Módulo
        MOD_AccionActual = "Nuevo"

        ' Inicia los textbox
        Inicia_campos()

        ' Llena los textbox
        Llena_Campos()

        ' control de botones, para un Nuevo registro
        Activa_Campos(1)

    End Sub

    ''' <summary>
    ''' Editing is blocked while the document is approved or while TxtIdRTratos links it to a
    ''' social-law summary. Otherwise this only switches the controls, and nothing is saved until
    ''' ButtonGrabar_Click runs.
    ''' </summary>
    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para continuar.")
            Exit Sub
        End If

        If Val(TxtIdRTratos.Text) <> 0 Then
            MsgBox("Documento con Resumen de leyes sociales. Debe eliminar resumen para continuar.")
            Exit Sub
        End If

        ' controla los botones de navegación, para editar
        Activa_Campos(2)
    End Sub

    ''' <summary>
    ''' Uses the same two guards as editing plus a confirmation. The delete is sent with the header
    ''' id alone, and on an exception the message is shown and the form stays open.
    ''' </summary>
    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para continuar.")
            Exit Sub
        End If

        If Val(TxtIdRTratos.Text) <> 0 Then
            MsgBox("Documento con Resumen de leyes sociales. Debe eliminar resumen para continuar.")
            Exit Sub
        End If

        If MsgBox("¿ Esta seguro de Eliminar ?", vbYesNo) = vbNo Then
            Exit Sub
        End If

        Try
            Abre_Coneccion(False)

            Dim wCommand As SqlCommand = New SqlCommand("TORVEREX_tratocabeza_Eliminar", Conn)
            wCommand.CommandType = CommandType.StoredProcedure

            Dim wIdTCabeza As SqlParameter = New SqlParameter("@IdTCabeza", SqlDbType.BigInt)
            wIdTCabeza.Value = Val(TxtIdTCabeza.Text)
            wCommand.Parameters.Add(wIdTCabeza)

            Dim wReader As SqlDataReader
            wReader = wCommand.ExecuteReader()

            Cierra_Coneccion()

            ' Written after the delete, using the id, number and obra still shown in the form,
            ' just before the form closes.
            Graba_Notas(LblTipoTrato.Text, Val(TxtIdTCabeza.Text), "Elimina", "Elimina " & LblTipoTrato.Text & " Nº" & TxtNroTratoObra.Text & " Obra:" & TxtObra.Text)

            Me.Close()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
End Class
