' Loads squad numbers and a budget price for the chosen resource, validates a contract header, and
' saves, edits or deletes it through stored procedures on the shared connection Conn.
' ButtonGrabar_Click runs the checks, including Chequea_EstadoPartida, then calls Grabar. Grabar
' reports success through mGrabarOk and writes back the header id and number returned by the
' procedure, and only then are state and notes logged. Every database step opens Conn with
' Abre_Coneccion and closes it with Cierra_Coneccion, so each query finishes before the next one
' opens. Option Compare Text makes the string comparisons here, such as status and resource-type
' checks, ignore case.
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class FormEtrato2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the squad combo with the distinct NumeroCuadrilla values for the current client,
    ''' company and obra. The GROUP BY collapses the joined detail rows to one row per squad. A
    ''' query error is shown in a message box and not rethrown.
    ''' </summary>
    Private Sub Llena_Cuadrilla()
        Dim tabla As New DataTable
        Dim da As SqlDataAdapter
        Dim sql As String
        Try
            Call Abre_Coneccion(False)
            sql = "select b.NumeroCuadrilla from TratoCuadrillaCab a inner join tratocuadrilladet b  on a.idtratero=b.idtratero " & _
                  " where  a.Cliente=@cliente and  a.Empresa=@empresa and a.Obra=@obra " & _
                  " group by  b.NumeroCuadrilla"
            da = New SqlDataAdapter(sql, Conn)
            da.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
            da.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
            da.SelectCommand.Parameters.AddWithValue("@obra", VELTEVIK_Obra)
            da.Fill(tabla)
            ' Binds only when rows come back, so an empty result leaves the combo's earlier
            ' contents. Selecting index 0 puts a squad in ComboBoxCuadrilla.Text, which the save
            ' check requires.
            If tabla.Rows.Count > 0 Then
                ComboBoxCuadrilla.DataSource = tabla
                ComboBoxCuadrilla.DisplayMember = "NumeroCuadrilla"
                ComboBoxCuadrilla.ValueMember = "NumeroCuadrilla"
                ComboBoxCuadrilla.SelectedIndex = 0
            End If
        Catch eLleCuad1 As Exception
            MsgBox(eLleCuad1.Message)
        End Try
        ' Sits after End Try, so the connection is closed both on success and after a caught
        ' error.
        Call Cierra_Coneccion()
    End Sub
    ''' <summary>
    ''' Looks up the price in two steps. First it reads the obra's budget id IdPptoTrabajo, then
    ''' that budget's unit price for resource TxtIdRec. If that gives 0, it falls back to the
    ''' resource's purchase price PUCompra. The result is stored in TxtPrecioPpto as text with two
    ''' decimals. ButtonGrabar_Click later uses it as the price ceiling.
    ''' </summary>
    Private Sub Llena_Precio()
        Dim rs As SqlDataReader
        Dim cm As SqlCommand
        Dim IdPadre As Long
        Call Abre_Coneccion(False)
        cm = New SqlCommand
        cm.CommandText = String.Format("exec TORVEREX_mobras_Editar @cliente,@empresa,@obra")
        cm.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        cm.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        cm.Parameters.AddWithValue("@obra", VELTEVIK_Obra)
        cm.CommandTimeout = 15000
        cm.Connection = Conn
        rs = cm.ExecuteReader
        If rs.Read Then
            ' A missing row or a null column both give 0, and that 0 is still passed as @idpadre
            ' to the next procedure.
            IdPadre = IIf(DBNull.Value.Equals(rs("IdPptoTrabajo")), 0, rs("IdPptoTrabajo"))
        Else
            IdPadre = 0
        End If
        rs.Close()
        cm = New SqlCommand
        cm.CommandText = String.Format("exec TORVEREX_obrapresuprec_Editar @cliente,@empresa,@idpadre,@idrec")
        cm.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        cm.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        cm.Parameters.AddWithValue("@idpadre", IdPadre)
        cm.Parameters.AddWithValue("@idrec", TxtIdRec.Text)
        cm.CommandTimeout = 15000
        cm.Connection = Conn
        rs = cm.ExecuteReader
        If rs.Read Then
            ' The budget price is converted by XInversoCambioAMonedaEmp. For example, PUnitario
            ' 100 with a factor of 0.5 shows 50. A null price becomes 0, which triggers the
            ' fallback below.
            TxtPrecioPpto.Text = IIf(DBNull.Value.Equals(rs("PUnitario")), 0, rs("PUnitario")) * XInversoCambioAMonedaEmp
        Else
            TxtPrecioPpto.Text = 0
        End If
        rs.Close()
        ' The fallback runs when the budget price is missing or zero. The PUCompra value it reads
        ' is not multiplied by XInversoCambioAMonedaEmp.
        If Val(TxtPrecioPpto.Text) = 0 Then
            cm = New SqlCommand
            cm.CommandText = String.Format("exec TORVEREX_mrecursos_Editar1 @cliente,@empresa,@idrec")
            cm.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
            cm.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
            cm.Parameters.AddWithValue("@idrec", TxtIdRec.Text)
            cm.CommandTimeout = 15000
            cm.Connection = Conn
            rs = cm.ExecuteReader
            If rs.Read Then
                TxtPrecioPpto.Text = IIf(DBNull.Value.Equals(rs("PUCompra")), 0, rs("PUCompra"))
            Else
                TxtPrecioPpto.Text = 0
            End If
            rs.Close()
        End If
        Call Cierra_Coneccion()
        ' Reformats the stored price with two decimals, for example 1234.5 becomes 1,234.50 under
        ' a culture that groups with commas. The later checks parse this text again with IsNumeric
        ' and CDbl.
        TxtPrecioPpto.Text = CDbl(TxtPrecioPpto.Text).ToString("N2")
        ' The warning depends only on TxtIdAnalisis, not on the price found. An analysis id of 0
        ' shows the out-of-budget notice.
        If Val(TxtIdAnalisis.Text) = 0 Then
            LblAvisoRec.Text = "Recurso fuera de Presupuesto"
        Else
            LblAvisoRec.Text = ""
        End If
    End Sub
    ' True only when the last Grabar call saved the contract.
    Private mGrabarOk As Boolean
    ''' <summary>
    ''' Sends every header field to TORVEREX_tratocabeza2_Grabar as typed parameters. Boxes read
    ''' with Val turn non-numeric text into 0, while CDbl throws on it, and the Catch shows that
    ''' error. The two output parameters bring back the header id and the obra contract number, and
    ''' both are written into their boxes. On success the fields are switched with Activa_Campos(3)
    ''' and mGrabarOk is set.
    ''' </summary>
    Private Sub Grabar()
        Dim cm As SqlCommand
        Dim p1 As SqlParameter
        Dim p2 As SqlParameter
        Dim p3 As SqlParameter
        Dim p4 As SqlParameter
        Dim p5 As SqlParameter
        Dim p6 As SqlParameter
        Dim p7 As SqlParameter
        Dim p8 As SqlParameter
        Dim p9 As SqlParameter
        Dim p10 As SqlParameter
        Dim p11 As SqlParameter
        Dim p12 As SqlParameter
        Dim p13 As SqlParameter
        Dim p14 As SqlParameter
        Dim p15 As SqlParameter
        Dim p16 As SqlParameter
        Dim p17 As SqlParameter
        Dim p18 As SqlParameter
        Dim p17a As SqlParameter
        Dim p18a As SqlParameter
        Dim p19a As SqlParameter
        Dim p20a As SqlParameter
        Dim p21a As SqlParameter
        Dim p22 As SqlParameter
        Dim p23 As SqlParameter
        Dim rs As SqlDataReader
        ' Reset before the Try so that any exception leaves the flag False for the caller's check.
        mGrabarOk = False
        Try
            Call Abre_Coneccion(False)
            cm = New SqlCommand("TORVEREX_tratocabeza2_Grabar", Conn)
            cm.CommandType = CommandType.StoredProcedure
            p1 = New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            p1.Value = VELTEVIK_Cliente
            cm.Parameters.Add(p1)
            p2 = New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            p2.Value = VELTEVIK_Empresa
            cm.Parameters.Add(p2)
            p3 = New SqlParameter("@IdTCabeza", SqlDbType.BigInt)
            p3.Value = Val(TxtIdTCabeza.Text)
            cm.Parameters.Add(p3)
            p4 = New SqlParameter("@obra", SqlDbType.VarChar, 10)
            p4.Value = TxtObra.Text
            cm.Parameters.Add(p4)
            p5 = New SqlParameter("@TipoTrato", SqlDbType.VarChar, 20)
            p5.Value = LblTipoTrato.Text
            cm.Parameters.Add(p5)
            p6 = New SqlParameter("@NroTratoObra", SqlDbType.BigInt)
            p6.Value = Val(TxtNroTratoObra.Text)
            cm.Parameters.Add(p6)
            p7 = New SqlParameter("@femision", SqlDbType.VarChar, 10)
            p7.Value = DTPFEmision.Value
            cm.Parameters.Add(p7)
            p8 = New SqlParameter("@digita", SqlDbType.VarChar, 20)
            p8.Value = TxtDigita.Text
            cm.Parameters.Add(p8)
            p9 = New SqlParameter("@idrecibe", SqlDbType.BigInt)
            p9.Value = Val(TxtIdRecibe.Text)
            cm.Parameters.Add(p9)
            p10 = New SqlParameter("@Notas", SqlDbType.VarChar, 100)
            p10.Value = TxtNotas.Text
            cm.Parameters.Add(p10)
            p11 = New SqlParameter("@Estado", SqlDbType.VarChar, 20)
            p11.Value = TxtEstado.Text
            cm.Parameters.Add(p11)
            p12 = New SqlParameter("@EstadoAprobado", SqlDbType.VarChar, 20)
            p12.Value = TxtEstadoAprobado.Text
            cm.Parameters.Add(p12)
            p13 = New SqlParameter("@codigoarea", SqlDbType.VarChar, 10)
            p13.Value = TxtCodigoArea.Text
            cm.Parameters.Add(p13)
            p14 = New SqlParameter("@partida", SqlDbType.VarChar, 15)
            p14.Value = TxtPartida.Text
            cm.Parameters.Add(p14)
            p15 = New SqlParameter("@IdDet", SqlDbType.BigInt)
            p15.Value = Val(TxtIdDet.Text)
            cm.Parameters.Add(p15)
            p16 = New SqlParameter("@idrec", SqlDbType.VarChar, 20)
            p16.Value = TxtIdRec.Text
            cm.Parameters.Add(p16)
            p17 = New SqlParameter("@IdAnalisis", SqlDbType.BigInt)
            p17.Value = Val(TxtIdAnalisis.Text)
            cm.Parameters.Add(p17)
            p17a = New SqlParameter("@Precio", SqlDbType.Money)
            p17a.Value = CDbl(TxtPrecio.Text)
            cm.Parameters.Add(p17a)
            p18a = New SqlParameter("@Factor", SqlDbType.Money)
            p18a.Value = CDbl(TxtFactor.Text)
            cm.Parameters.Add(p18a)
            p18 = New SqlParameter("@NombreUnidad", SqlDbType.VarChar, 20)
            p18.Value = TxtNombreUnidad.Text
            cm.Parameters.Add(p18)
            p19a = New SqlParameter("@TotalUbic", SqlDbType.Money)
            p19a.Value = CDbl(TxtTotalUbic.Text)
            cm.Parameters.Add(p19a)
            p20a = New SqlParameter("@TotalPer", SqlDbType.Money)
            p20a.Value = CDbl(TxtTotalPer.Text)
            cm.Parameters.Add(p20a)
            p21a = New SqlParameter("@TotalLlss", SqlDbType.Money)
            p21a.Value = CDbl(TxtTotalLlss.Text)
            cm.Parameters.Add(p21a)
            p22 = New SqlParameter("@cuadrilla", SqlDbType.BigInt)
            ' Val reads the leading number of the combo text, so "12" gives 12 and an empty box
            ' gives 0.
            p22.Value = Val(ComboBoxCuadrilla.Text)
            cm.Parameters.Add(p22)
            p23 = New SqlParameter("@folio", SqlDbType.BigInt)
            p23.Value = Val(txtFolio.Text)
            cm.Parameters.Add(p23)
            Dim frm23 As SqlParameter
            frm23 = New SqlParameter("@moneda", SqlDbType.VarChar, 20)
            frm23.Value = TxtMoneda.Text
            cm.Parameters.Add(frm23)
            Dim frm23a As SqlParameter
            frm23a = New SqlParameter("@cambio", SqlDbType.Float)
            frm23a.Value = CDbl(TxtCambio.Text)
            cm.Parameters.Add(frm23a)
            Dim frm23b As SqlParameter
            frm23b = New SqlParameter("@CambioAMonedaEmp", SqlDbType.Float)
            frm23b.Value = CDbl(TxtCambioAMonedaEmp.Text)
            cm.Parameters.Add(frm23b)
            Dim frm23d As SqlParameter
            frm23d = New SqlParameter("@IdTCabezaAct", SqlDbType.BigInt)
            frm23d.Direction = ParameterDirection.Output
            cm.Parameters.Add(frm23d)
            Dim frm23e As SqlParameter
            frm23e = New SqlParameter("@NroTratoObraAct", SqlDbType.BigInt)
            frm23e.Direction = ParameterDirection.Output
            cm.Parameters.Add(frm23e)
            ' The output parameter values are read only after this call and the connection close
            ' that follows it.
            rs = cm.ExecuteReader
            Call Cierra_Coneccion()
            ' For a new record this replaces the 0 sent as @IdTCabeza with the id from the
            ' procedure. The next save and the notes logged by the caller use that id.
            TxtIdTCabeza.Text = frm23d.Value
            TxtNroTratoObra.Text = frm23e.Value
            Call Activa_Campos(3)
            mGrabarOk = True
        Catch exGra As Exception
            MsgBox(exGra.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Each missing-field check shows its message, clears aError and keeps going, so several
    ''' messages can appear in one click. The approved-state, resource-type refusal, LLSS, partida
    ''' and price checks exit at once instead. Grabar runs only while aError is still True. After
    ''' it, a state entry and a note are logged only if the save succeeded.
    ''' </summary>
    Private Sub ButtonGrabar_Click(sender As Object, e As EventArgs) Handles ButtonGrabar.Click
        Dim aError As Boolean
        aError = True
        If TxtDigita.Text = "" Then
            MsgBox("Debe agregar Digita.")
            aError = False
        End If
        If txtFolio.Text = "" Or ComboBoxCuadrilla.Text = "" Then
            MsgBox("Debe agregar Cuadrilla y Número de Folio.")
            aError = False
        End If
        If Val(TxtIdRecibe.Text) = 0 Then
            MsgBox("Debe agregar Solicita.")
            aError = False
        End If
        If TxtCodigoArea.Text = "" Then
            MsgBox("Debe agregar Area/Partida.")
            aError = False
        End If
        ' An approved document blocks the save before the resource and price checks run.
        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para continuar.")
            Exit Sub
        End If
        If TxtIdRec.Text = "" Then
            MsgBox("Debe agregar Recurso.")
            aError = False
        Else
            Dim aTipoRecurso As String
            ' Resource types other than the two listed only need the user's confirmation.
            ' Answering Yes continues with the remaining checks.
            aTipoRecurso = Verifica_TipoRecurso(TxtIdRec.Text)
            If aTipoRecurso <> "Mano de Obra" And aTipoRecurso <> "Subcontrato" Then
                If MsgBox("Recurso no corresponde a Mano de Obra o Subcontrato. ¿ Continuar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If
        End If
        ' A False result from VERIFICA_LLSS stops the save whether or not any field is missing.
        If Not VERIFICA_LLSS() Then
            MsgBox("Periodo del trato incluido en resumen de leyes sociales. No puede continuar.")
            Exit Sub
        End If
        ' The partida and analysis approval check runs only for resources tied to an analysis
        ' line. An id of 0 means out of budget, and then the check is skipped.
        If CDbl(TxtIdAnalisis.Text) <> 0 Then
            If Not Chequea_EstadoPartida() Then
                MsgBox("Recurso sin inicio de Partida. No puede continuar.")
                Exit Sub
            End If
        End If
        ' Both sides are rounded to whole numbers with CInt before comparing. For example, Precio
        ' 1050 with Factor 2 gives 525, which is blocked against a budget of 520. A budget price
        ' of 0 means the resource is out of budget, and then no ceiling applies. A Factor of 0 or
        ' a non-numeric box stops the save before the comparison.
        If Not IsNumeric(TxtPrecio.Text) OrElse Not IsNumeric(TxtFactor.Text) OrElse Not IsNumeric(TxtPrecioPpto.Text) OrElse CDbl(TxtFactor.Text) = 0 Then
            MsgBox("Debe agregar Precio y Factor.")
            Exit Sub
        End If
        ' CInt rounds halves to the nearest even number, so a quotient of 520.5 becomes 520 and
        ' passes a budget of 520, while 521.5 becomes 522 and is blocked.
        If (CInt(CDbl(TxtPrecio.Text) / CDbl(TxtFactor.Text)) > CInt(CDbl(TxtPrecioPpto.Text))) And CDbl(TxtPrecioPpto.Text) <> 0 Then
            MsgBox("Precio con valor mayor al presupuestado.")
            Exit Sub
        End If
        ' If Grabar failed or left the id at 0, the method exits without logging any state or
        ' note.
        If aError Then
            Call Grabar()
            If Not mGrabarOk OrElse Val(TxtIdTCabeza.Text) = 0 Then Exit Sub
            ' "Nuevo" is set by ButtonNuevo_Click. The first successful save logs the initial
            ' state and a "Crea" note with the returned number. It then switches to "Editar", so
            ' later saves in the same session log "Modifica".
            If MOD_AccionActual = "Nuevo" Then
                Call Graba_Estados(LblTipoTrato.Text, Val(TxtIdTCabeza.Text), "Estado", TxtEstado.Text)
                Call Graba_Notas(LblTipoTrato.Text, Val(TxtIdTCabeza.Text), "Crea", "Crea " & LblTipoTrato.Text & " Nº" & TxtNroTratoObra.Text & " Obra:" & TxtObra.Text)
                MOD_AccionActual = "Editar"
            Else
                Call Graba_Notas(LblTipoTrato.Text, Val(TxtIdTCabeza.Text), "Modifica", "Modifica " & LblTipoTrato.Text & " Nº" & TxtNroTratoObra.Text & " Obra:" & TxtObra.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when all of these pass: the obra has a work budget, the partida is
    ''' "Aprobado" or "Aprob.1ºPartida", the first-partida consumption limit is not reached, and the
    ''' analysis line is "Aprobado". Each failure shows its own message and returns False. The obra
    ''' comes from TxtObra.Text, not VELTEVIK_Obra.
    ''' </summary>
    Private Function Chequea_EstadoPartida() As Boolean
        Dim rs As SqlDataReader
        Dim cm As SqlCommand
        Dim IdPadre As Long
        Dim mEstadoAprob As String
        Dim aCantidadMaxima As Long
        Call Abre_Coneccion(False)
        cm = New SqlCommand
        cm.CommandText = String.Format("exec TORVEREX_mobras_Editar @cliente,@empresa,@obra")
        cm.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        cm.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        cm.Parameters.AddWithValue("@obra", TxtObra.Text)
        cm.Connection = Conn
        rs = cm.ExecuteReader
        If rs.Read Then
            IdPadre = IIf(DBNull.Value.Equals(rs("IdPptoTrabajo")), 0, rs("IdPptoTrabajo"))
        Else
            IdPadre = 0
        End If
        rs.Close()
        Call Cierra_Coneccion()
        ' An IdPadre of 0 means no budget was found, and the partida queries are not run.
        If IdPadre = 0 Then
            MsgBox("No encontro presupuesto de trabajo en Obra.")
            Chequea_EstadoPartida = False
            Exit Function
        End If
        Call Abre_Coneccion(False)
        cm = New SqlCommand
        cm.CommandText = String.Format("exec TORVEREX_obrapresuppar_Editar @cliente,@empresa,@idpadre,@partida")
        cm.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        cm.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        cm.Parameters.AddWithValue("@idpadre", IdPadre)
        cm.Parameters.AddWithValue("@partida", TxtPartida.Text)
        cm.Connection = Conn
        rs = cm.ExecuteReader
        If rs.Read Then
            mEstadoAprob = IIf(DBNull.Value.Equals(rs("EstadoAprobado")), "", rs("EstadoAprobado"))
        Else
            ' A partida with no row is treated as "Por Aprobar", so it fails the approval test
            ' below.
            mEstadoAprob = "Por Aprobar"
        End If
        rs.Close()
        Call Cierra_Coneccion()
        If mEstadoAprob <> "Aprobado" And mEstadoAprob <> "Aprob.1ºPartida" Then
            MsgBox("Partida se encuentra pendiente de aprobacion.")
            Chequea_EstadoPartida = False
            Exit Function
        End If
        ' In first-partida mode the limit comes from the option CantUbic1Part. The check blocks
        ' when the limit is less than or equal to the consumed Cantidad. For example, a limit of 3
        ' blocks when Cantidad is 3 and allows it when Cantidad is 2. If the procedure returns no
        ' row, the check passes.
        If mEstadoAprob = "Aprob.1ºPartida" Then
            If Val(TxtIdAnalisis.Text) <> 0 Then
                aCantidadMaxima = Val(Lee_Opciones("CantUbic1Part"))
                Call Abre_Coneccion(False)
                cm = New SqlCommand
                cm.CommandText = String.Format("exec TORVEREX_obraconsumos_ChequeaUbic1 @cliente,@empresa,@obra,@codigoarea,@partida,@idrec,@idanalisis")
                cm.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
                cm.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
                cm.Parameters.AddWithValue("@obra", TxtObra.Text)
                cm.Parameters.AddWithValue("@codigoarea", TxtCodigoArea.Text)
                cm.Parameters.AddWithValue("@partida", TxtPartida.Text)
                cm.Parameters.AddWithValue("@idrec", TxtIdRec.Text)
                cm.Parameters.AddWithValue("@idanalisis", TxtIdAnalisis.Text)
                cm.Connection = Conn
                rs = cm.ExecuteReader
                If rs.Read Then
                    If aCantidadMaxima <= IIf(DBNull.Value.Equals(rs("Cantidad")), 0, rs("Cantidad")) Then
                        MsgBox("Consumo sobrepasa cantidad permitida en Inicio de 1ºPartida.")
                        Call Cierra_Coneccion()
                        Chequea_EstadoPartida = False
                        Exit Function
                    End If
                End If
                rs.Close()
                Call Cierra_Coneccion()
            End If
        End If

        ' The last gate checks the resource's analysis line inside the partida, so a partida can
        ' be approved while the resource under it is not.
        Call Abre_Coneccion(False)
        cm = New SqlCommand
        cm.CommandText = String.Format("exec TORVEREX_obrapresupanalisis_Editar1 @cliente,@empresa,@idpadre,@partida,@idanalisis")
        cm.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        cm.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        cm.Parameters.AddWithValue("@idpadre", IdPadre)
        cm.Parameters.AddWithValue("@partida", TxtPartida.Text)
        cm.Parameters.AddWithValue("@idanalisis", TxtIdAnalisis.Text)
        cm.Connection = Conn
        rs = cm.ExecuteReader
        If rs.Read Then
            If IIf(DBNull.Value.Equals(rs("EstadoAprobado")), "", rs("EstadoAprobado")) = "Aprobado" Then
                Chequea_EstadoPartida = True
            Else
                MsgBox("Recurso se encuentra pendiente de aprobacion.")
                Chequea_EstadoPartida = False
            End If
        Else
            MsgBox("Recurso NO Encontrado en Partida.")
            Chequea_EstadoPartida = False
        End If
        rs.Close()
        Call Cierra_Coneccion()
    End Function
    ''' <summary>
    ''' Requires an obra and sets the id to 0 so that the next Grabar sends a new header. The mode
    ''' is set to "Nuevo" before the fields are initialised, filled and enabled with
    ''' Activa_Campos(1).
    ''' </summary>
    Private Sub ButtonNuevo_Click(sender As Object, e As EventArgs) Handles ButtonNuevo.Click
        If VELTEVIK_Obra = "" Then
            MsgBox("Debe seleccionar Obra.")
            Exit Sub
        End If
        TxtIdTCabeza.Text = 0
        MOD_AccionActual = "Nuevo"
        Call Inicia_campos()
        Call Llena_Campos()
        Call Activa_Campos(1)
    End Sub

    ''' <summary>
    ''' Editing is refused for an approved document or one with a social-law summary, which shows as
    ''' a non-zero TxtIdRTratos. Otherwise the fields are enabled with Activa_Campos(2).
    ''' </summary>
    Private Sub ButtonEditar_Click(sender As Object, e As EventArgs) Handles ButtonEditar.Click
        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para continuar.")
            Exit Sub
        End If
        If Val(TxtIdRTratos.Text) <> 0 Then
            MsgBox("Documento con Resumen de leyes sociales. Debe eliminar resumen para continuar.")
            Exit Sub
        End If
        Call Activa_Campos(2)
    End Sub

    ''' <summary>
    ''' Uses the same two guards as editing, plus a confirmation. It then runs
    ''' TORVEREX_tratocabeza_Eliminar for the current id. On an exception the error is shown, the
    ''' form stays open and no note is logged.
    ''' </summary>
    Private Sub ButtonEliminar_Click(sender As Object, e As EventArgs) Handles ButtonEliminar.Click
        Dim cm As SqlCommand
        Dim p1 As SqlParameter
        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para continuar.")
            Exit Sub
        End If
        If Val(TxtIdRTratos.Text) <> 0 Then
            MsgBox("Documento con Resumen de leyes sociales. Debe eliminar resumen para continuar.")
            Exit Sub
        End If
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        Try
            Call Abre_Coneccion(False)
            cm = New SqlCommand("TORVEREX_tratocabeza_Eliminar", Conn)
            cm.CommandType = CommandType.StoredProcedure
            p1 = New SqlParameter("@IdTCabeza", SqlDbType.BigInt)
            p1.Value = Val(TxtIdTCabeza.Text)
            cm.Parameters.Add(p1)
            cm.ExecuteReader()
            Call Cierra_Coneccion()
            ' The deletion note is logged after the procedure runs but before the form closes,
            ' using the id, number and obra still in the boxes.
            Call Graba_Notas(LblTipoTrato.Text, Val(TxtIdTCabeza.Text), "Elimina", "Elimina " & LblTipoTrato.Text & " Nº" & TxtNroTratoObra.Text & " Obra:" & TxtObra.Text)
            Me.Close()
        Catch exelimina As Exception
            MsgBox(exelimina.ToString)
        End Try
    End Sub

End Class
