' Shows and maintains one budget-progress record: it totals its amounts under the area, item,
' resource and category filters, fills the area and item lists, and saves, recalculates, deletes
' and prints it. Data goes through the shared connection Conn. Each database step opens it with
' Abre_Coneccion and releases it with Cierra_Coneccion before the next step opens it again. The
' record id in TxtIdAvance is the key passed to every procedure and report, and saving writes back
' the id the server returns. Other forms get their arguments through the VELTEVIK_ globals set
' just before ShowDialog, and return results through them. Option Compare Text makes every string
' comparison here case-insensitive, including the MOD_AccionActual and ComboInformes checks.
Option Compare Text

Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class FormEAvancePptoA
    Inherits System.Windows.Forms.Form

    Private Sub Suma()
        Dim sSQL As String
        Dim comando As SqlClient.SqlCommand
        Dim oDataReader As SqlClient.SqlDataReader

        ' The record id is written straight into the command text, and Val turns an empty or
        ' non-numeric box into 0. The four text filters follow as named parameters, and the eight
        ' category flags are appended as literals, each True when its box is checked and 0
        ' otherwise.
        sSQL = "exec TORVEREX_obraavancedet_suma " & Val(TxtIdAvance.Text)

        sSQL = sSQL & ",@CodigoArea"
        sSQL = sSQL & ",@Partida"
        sSQL = sSQL & ",@IdRec"
        sSQL = sSQL & ",@NombreRec"
        sSQL = sSQL & "," & IIf(CheckMaterial.Checked, CheckMaterial.Checked, 0)
        sSQL = sSQL & "," & IIf(CheckMaquinaria.Checked, CheckMaquinaria.Checked, 0)
        sSQL = sSQL & "," & IIf(CheckManoObra.Checked, CheckManoObra.Checked, 0)
        sSQL = sSQL & "," & IIf(CheckSubcontrato.Checked, CheckSubcontrato.Checked, 0)
        sSQL = sSQL & "," & IIf(CheckHerramienta.Checked, CheckHerramienta.Checked, 0)
        sSQL = sSQL & "," & IIf(CheckConsumoMas.Checked, CheckConsumoMas.Checked, 0)
        sSQL = sSQL & "," & IIf(CheckConsumoMenos.Checked, CheckConsumoMenos.Checked, 0)
        sSQL = sSQL & "," & IIf(CheckGastoGen.Checked, CheckGastoGen.Checked, 0)
        Abre_Coneccion()
        Try
        comando = New SqlClient.SqlCommand
        comando.CommandText = sSQL
        ' Each text filter falls back to an empty string, so the procedure always receives all
        ' four parameters even when nothing is selected or typed.
        comando.Parameters.AddWithValue("@CodigoArea", IIf(ListBArea.SelectedValue <> "", ListBArea.SelectedValue, ""))
        comando.Parameters.AddWithValue("@Partida", IIf(ListBPartida.SelectedValue <> "", ListBPartida.SelectedValue, ""))
        comando.Parameters.AddWithValue("@IdRec", IIf(TxtBIdRec.Text <> "", TxtBIdRec.Text, ""))
        comando.Parameters.AddWithValue("@NombreRec", IIf(TxtBNombreRec.Text <> "", TxtBNombreRec.Text, ""))
        comando.Connection = Conn
        comando.CommandTimeout = 15000
        oDataReader = comando.ExecuteReader

        ' Only the first row is read. If the procedure returns no row, the total boxes keep their
        ' previous text and are only reformatted below.
        If oDataReader.Read Then
            ' A database null in any total is shown as 0 rather than left blank, so the later
            ' IsNumeric checks still pass.
            TxtSumaPptoW.Text = IIf(DBNull.Value.Equals(oDataReader("TotalPptoW")), 0, oDataReader("TotalPptoW"))
            TxtSumaPptoO.Text = IIf(DBNull.Value.Equals(oDataReader("TotalPptoO")), 0, oDataReader("TotalPptoO"))
            TxtSumaPptoE.Text = IIf(DBNull.Value.Equals(oDataReader("TotalValPpto")), 0, oDataReader("TotalValPpto"))
            TxtSumaGastoE.Text = IIf(DBNull.Value.Equals(oDataReader("TotalValGasto")), 0, oDataReader("TotalValGasto"))
            TxtSumaDifE.Text = IIf(DBNull.Value.Equals(oDataReader("TotalValDif")), 0, oDataReader("TotalValDif"))
            TxtSumaTotPorGastarE.Text = IIf(DBNull.Value.Equals(oDataReader("TotalPorGastar")), 0, oDataReader("TotalPorGastar"))
            TxtSumaCostoEsperadoE.Text = IIf(DBNull.Value.Equals(oDataReader("CostoEsperado")), 0, oDataReader("CostoEsperado"))
            ' The expected-cost difference is computed here rather than read from the procedure:
            ' TotalPptoO 1000 and CostoEsperado 750 give 250, and a null on either side counts as
            ' 0.
            TxtSumaDiferenciaEx.Text = IIf(DBNull.Value.Equals(oDataReader("TotalPptoO")), 0, oDataReader("TotalPptoO")) - IIf(DBNull.Value.Equals(oDataReader("CostoEsperado")), 0, oDataReader("CostoEsperado"))
        End If

        ' N0 rounds to whole units and adds the current culture's group separators, so 1234567.8
        ' becomes 1,234,568 under a culture such as en-US. Non-numeric text is left as it is.
        If IsNumeric(TxtSumaPptoW.Text) Then TxtSumaPptoW.Text = CDbl(TxtSumaPptoW.Text).ToString("N0")
        If IsNumeric(TxtSumaPptoO.Text) Then TxtSumaPptoO.Text = CDbl(TxtSumaPptoO.Text).ToString("N0")
        If IsNumeric(TxtSumaPptoE.Text) Then TxtSumaPptoE.Text = CDbl(TxtSumaPptoE.Text).ToString("N0")

        If IsNumeric(TxtSumaGastoE.Text) Then TxtSumaGastoE.Text = CDbl(TxtSumaGastoE.Text).ToString("N0")
        If IsNumeric(TxtSumaDifE.Text) Then TxtSumaDifE.Text = CDbl(TxtSumaDifE.Text).ToString("N0")
        If IsNumeric(TxtSumaTotPorGastarE.Text) Then TxtSumaTotPorGastarE.Text = CDbl(TxtSumaTotPorGastarE.Text).ToString("N0")
        If IsNumeric(TxtSumaCostoEsperadoE.Text) Then TxtSumaCostoEsperadoE.Text = CDbl(TxtSumaCostoEsperadoE.Text).ToString("N0")
        If IsNumeric(TxtSumaDiferenciaEx.Text) Then TxtSumaDiferenciaEx.Text = CDbl(TxtSumaDiferenciaEx.Text).ToString("N0")

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            ' Finally releases the connection whether the read succeeded or an error was shown.
            Cierra_Coneccion()
        End Try
    End Sub


    Private Sub Llena_Areas()
        Dim sSQL As String
        Dim dtsAreas As New DataSet
        Dim dtaAreas As SqlClient.SqlDataAdapter

        ' Fills ListBArea with the areas of the current record. DisplayMember and ValueMember are
        ' both CodigoArea, so SelectedValue is the code that Suma, Llena_Partidas and the reports
        ' filter by.
        sSQL = "exec TORVEREX_obraavancedet_LlenaAreas " & Val(TxtIdAvance.Text)

        Abre_Coneccion()
        dtaAreas = New SqlClient.SqlDataAdapter(sSQL, Conn)
        dtaAreas.Fill(dtsAreas, "Areas")
        ListBArea.DisplayMember = "CodigoArea"
        ListBArea.ValueMember = "CodigoArea"
        ListBArea.DataSource = dtsAreas.Tables("Areas")
        Cierra_Coneccion()
    End Sub

    Private Sub Llena_Partidas()
        Dim sSQL As String
        Dim dtsPartidas As New DataSet
        Dim dtaPartidas As SqlClient.SqlDataAdapter

        ' Items are limited to the selected area and to the search text typed in TxtBPartida. The
        ' list shows NombrePartida but its SelectedValue is the Partida code.
        sSQL = "exec TORVEREX_obraavancedet_LlenaPartidas " & Val(TxtIdAvance.Text) & ",@CodigoArea,@BPartida"

        Abre_Coneccion()
        dtaPartidas = New SqlClient.SqlDataAdapter(sSQL, Conn)
        dtaPartidas.SelectCommand.Parameters.AddWithValue("@CodigoArea", ListBArea.SelectedValue.ToString)
        dtaPartidas.SelectCommand.Parameters.AddWithValue("@BPartida", TxtBPartida.Text)
        dtaPartidas.Fill(dtsPartidas, "Partidas")
        ListBPartida.DisplayMember = "NombrePartida"
        ListBPartida.ValueMember = "Partida"
        ListBPartida.DataSource = dtsPartidas.Tables("Partidas")
        Cierra_Coneccion()
    End Sub

    Private Sub ButtonActualizar_Click(sender As Object, e As EventArgs) Handles ButtonActualizar.Click
        Actualizar()
    End Sub

    ''' <summary>
    ''' Runs the recalculation procedure for the record, then reloads the form fields and the totals
    ''' so they reflect what the server computed. It is also called by ButtonGrabar after a new
    ''' record is first saved.
    ''' </summary>
    Private Sub Actualizar()
        Dim sProcedimiento As String
        Dim cm As SqlClient.SqlCommand
        Dim parametro1 As SqlClient.SqlParameter
        Dim parametro2 As SqlClient.SqlParameter
        Dim parametro3 As SqlClient.SqlParameter
        Dim parametro4 As SqlClient.SqlParameter
        sProcedimiento = ""

        Try
            Me.Cursor = Cursors.WaitCursor
            Abre_Coneccion()

            sProcedimiento = "TORVEREX_obraavance_ActualizaA"
            cm = New SqlClient.SqlCommand(sProcedimiento, Conn)
            cm.CommandType = CommandType.StoredProcedure
            ' The timeout is in seconds and is set longer than on the other commands because this
            ' call recalculates the whole record.
            cm.CommandTimeout = 25000
            parametro1 = New SqlClient.SqlParameter("@idavance", SqlDbType.BigInt)
            parametro1.Value = Val(TxtIdAvance.Text)
            cm.Parameters.Add(parametro1)
            parametro2 = New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            parametro2.Value = VELTEVIK_Cliente
            cm.Parameters.Add(parametro2)
            parametro3 = New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            parametro3.Value = VELTEVIK_Empresa
            cm.Parameters.Add(parametro3)
            parametro4 = New SqlClient.SqlParameter("@obra", SqlDbType.VarChar, 10)
            parametro4.Value = TxtObra.Text
            cm.Parameters.Add(parametro4)
            cm.ExecuteReader()
            ' The connection is released before Llena_Campos and Suma run, because Suma opens it
            ' again.
            Cierra_Coneccion()

            Llena_Campos(1)
            Suma()
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            Cierra_Coneccion()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub ButtonNuevo_Click(sender As Object, e As EventArgs) Handles ButtonNuevo.Click
        ' Resetting the id to 0 means a later save sends @IdAvance 0 and takes the id that the
        ' procedure returns in @IdAvanceAct.
        TxtIdAvance.Text = 0
        Inicia_campos()
        Llena_Campos(1)
        Activa_Campos(1)
    End Sub

    Private Sub ButtonGrabar_Click(sender As Object, e As EventArgs) Handles ButtonGrabar.Click
        Dim sSProcedimiento As String
        Dim cm As SqlClient.SqlCommand
        Dim parametro1 As SqlClient.SqlParameter
        Dim parametro2 As SqlClient.SqlParameter
        Dim parametro3 As SqlClient.SqlParameter
        Dim parametro4 As SqlClient.SqlParameter
        Dim parametro5 As SqlClient.SqlParameter
        Dim parametro6 As SqlClient.SqlParameter
        Dim parametro7 As SqlClient.SqlParameter
        Dim parametro8 As SqlClient.SqlParameter
        Dim parametro9 As SqlClient.SqlParameter
        Dim parametro10 As SqlClient.SqlParameter
        Dim parametro11 As SqlClient.SqlParameter

        Try
            ' Saves the header fields through the save procedure, which returns the record id and
            ' number as output parameters. These are written back to the form, so after the first
            ' save the form holds the server-assigned keys.
            Me.Cursor = Cursors.WaitCursor
            Abre_Coneccion()

            sSProcedimiento = "TORVEREX_obraavance_Grabar"
            cm = New SqlClient.SqlCommand(sSProcedimiento, Conn)
            cm.CommandType = CommandType.StoredProcedure
            cm.CommandTimeout = 15000
            parametro1 = New SqlClient.SqlParameter("@IdAvance", SqlDbType.BigInt)
            parametro1.Value = Val(TxtIdAvance.Text)
            cm.Parameters.Add(parametro1)
            parametro2 = New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            parametro2.Value = VELTEVIK_Cliente
            cm.Parameters.Add(parametro2)
            parametro3 = New SqlClient.SqlParameter("@Empresa", SqlDbType.VarChar, 10)
            parametro3.Value = VELTEVIK_Empresa
            cm.Parameters.Add(parametro3)
            parametro4 = New SqlClient.SqlParameter("@Obra", SqlDbType.VarChar, 10)
            parametro4.Value = TxtObra.Text
            cm.Parameters.Add(parametro4)
            parametro5 = New SqlClient.SqlParameter("@NroAvance", SqlDbType.BigInt)
            parametro5.Value = Val(TxtNroAvance.Text)
            cm.Parameters.Add(parametro5)
            parametro6 = New SqlClient.SqlParameter("@Fecha", SqlDbType.VarChar, 10)
            ' Each date is sent as ten characters, day first, using the invariant culture so the
            ' text does not depend on the user's regional settings. This matches the VarChar(10)
            ' size.
            parametro6.Value = DTPFecha.Value.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
            cm.Parameters.Add(parametro6)
            parametro7 = New SqlClient.SqlParameter("@FDesde", SqlDbType.VarChar, 10)
            parametro7.Value = DTPFDesde.Value.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
            cm.Parameters.Add(parametro7)
            parametro8 = New SqlClient.SqlParameter("@FActualiza", SqlDbType.VarChar, 10)
            parametro8.Value = DTPFActualiza.Value.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
            cm.Parameters.Add(parametro8)
            parametro9 = New SqlClient.SqlParameter("@Descripcion", SqlDbType.VarChar, 50)
            parametro9.Value = TxtDescripcion.Text
            cm.Parameters.Add(parametro9)
            parametro10 = New SqlClient.SqlParameter("@TipoAct", SqlDbType.VarChar, 50)
            parametro10.Value = ComboTipoAct.Text
            cm.Parameters.Add(parametro10)
            parametro11 = New SqlClient.SqlParameter("@IdAvanceAct", SqlDbType.BigInt)
            parametro11.Direction = ParameterDirection.Output
            cm.Parameters.Add(parametro11)
            Dim parametro12 As New SqlClient.SqlParameter("@NroAvanceAct", SqlDbType.BigInt)
            parametro12.Direction = ParameterDirection.Output
            cm.Parameters.Add(parametro12)
            cm.ExecuteReader().Close()
            Cierra_Coneccion()
            ' Output parameters filled by ExecuteReader can only be read after the reader is
            ' closed, so these reads must stay after that call.
            TxtIdAvance.Text = parametro11.Value
            TxtNroAvance.Text = parametro12.Value

            ' After the first save of a new record the mode switches to Editar, so further saves
            ' are not treated as new. Actualizar then runs the initial calculation, and the area
            ' list is filled only when the server returned a nonzero id.
            If MOD_AccionActual = "Nuevo" Then
                MOD_AccionActual = "Editar"
                Actualizar()

                If Val(TxtIdAvance.Text) <> 0 Then
                    Llena_Areas()
                End If

            End If

            ' Activa_Campos(3) runs after every successful save, whether the record was new or
            ' edited.
            Activa_Campos(3)

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            Cierra_Coneccion()
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub ButtonEditar_Click(sender As Object, e As EventArgs) Handles ButtonEditar.Click
        Activa_Campos(2)
    End Sub

    Private Sub ButtonEliminar_Click(sender As Object, e As EventArgs) Handles ButtonEliminar.Click
        Dim sProcedimiento As String
        Dim cm As SqlClient.SqlCommand
        Dim parametro1 As SqlClient.SqlParameter

        ' Answering No leaves everything unchanged. After a successful delete the form closes,
        ' since its record no longer exists.
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = vbNo Then Exit Sub
        Try
            Abre_Coneccion()
            sProcedimiento = "TORVEREX_obraavance_Eliminar"
            cm = New SqlClient.SqlCommand(sProcedimiento, Conn)
            cm.CommandType = CommandType.StoredProcedure
            cm.CommandTimeout = 15000
            parametro1 = New SqlClient.SqlParameter("@idavance", SqlDbType.BigInt)
            parametro1.Value = Val(TxtIdAvance.Text)
            cm.Parameters.Add(parametro1)
            cm.ExecuteReader()
            Cierra_Coneccion()
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            Cierra_Coneccion()
        End Try
    End Sub

    Private Sub ButtonSalBodega_Click(sender As Object, e As EventArgs) Handles ButtonSalBodega.Click
        Dim formulario As FormEBodSalida
        formulario = New FormEBodSalida
        ' The VELTEVIK_ globals are set before ShowDialog because the opened form reads them as its
        ' arguments.
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = "Salida Bodega"
        VELTEVIK_LlaveActual3 = ""
        formulario.ShowDialog()
    End Sub


    Private Sub ButtonKardex_Click(sender As Object, e As EventArgs) Handles ButtonKardex.Click
        Dim formulario As FormGRecursosKardex
        formulario = New FormGRecursosKardex

        ' Both checks are needed: CurrentCell is Nothing when the grid has no current cell, and
        ' reading Selected on it would throw. The kardex form receives the IdRec of the current
        ' row through VELTEVIK_LlaveActual.
        If Not IsNothing(DGVRecursos.CurrentCell) Then
            If DGVRecursos.CurrentCell.Selected Then
                VELTEVIK_LlaveActual = DGVRecursos.Item("IdRec", DGVRecursos.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = ""
                formulario.ShowDialog()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub


    Private Sub ButtonImprimir_Click(sender As Object, e As EventArgs) Handles ButtonImprimir.Click
        Dim crinforme As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim formulario As FormInformes
        formulario = New FormInformes

        ' The report file is chosen by the combo text, compared without regard to case. Any other
        ' text disposes the unused document and stops before any logon or parameters are set.
        If ComboInformes.Text = "E.Resultado Area" Then
            crinforme.Load(VELTEVIK_RutaInformes & "\Inf_AvanceAEResultadoA.rpt")
        ElseIf ComboInformes.Text = "E.Resultado Partida" Then
            crinforme.Load(VELTEVIK_RutaInformes & "\Inf_AvanceAEResultadoP.rpt")
        ElseIf ComboInformes.Text = "E.Resultado Recurso" Then
            crinforme.Load(VELTEVIK_RutaInformes & "\Inf_AvanceAEResultadoR.rpt")
        Else
            crinforme.Dispose()
            MsgBox("Debe seleccionar un informe.")
            Exit Sub
        End If

        Dim tabla As CrystalDecisions.CrystalReports.Engine.Table
        Dim conexion As New CrystalDecisions.Shared.ConnectionInfo
        Dim infoconexion As CrystalDecisions.Shared.TableLogOnInfo
        ' Every table in the report is pointed at the configured server, database and credentials.
        ' Location is rewritten as database.dbo.table, so a report designed against another
        ' database reads from the one this program uses.
        crinforme.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
        For Each tabla In crinforme.Database.Tables
            conexion.ServerName = VELTEVIK_Conn_ftp
            conexion.DatabaseName = VELTEVIK_Conn_bdatos
            conexion.UserID = VELTEVIK_Conn_usuario
            conexion.Password = VELTEVIK_Conn_clave
            infoconexion = tabla.LogOnInfo
            infoconexion.ConnectionInfo = conexion
            tabla.ApplyLogOnInfo(infoconexion)
            tabla.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            tabla.Location = VELTEVIK_Conn_bdatos & ".dbo." & tabla.Name
        Next

        ' These parameters repeat the filters that Suma uses, so the printout matches the totals
        ' shown. CInt of a checked box gives -1 and of an unchecked box gives 0.
        crinforme.SetParameterValue("@IdAvance", Val(TxtIdAvance.Text))
        crinforme.SetParameterValue("@CodigoArea", ListBArea.SelectedValue)
        crinforme.SetParameterValue("@Partida", ListBPartida.SelectedValue)
        crinforme.SetParameterValue("@IdRec", TxtBIdRec.Text)
        crinforme.SetParameterValue("@NombreRec", TxtBNombreRec.Text)

        crinforme.SetParameterValue("@Material", CInt(CheckMaterial.Checked))
        crinforme.SetParameterValue("@Maquinaria", CInt(CheckMaquinaria.Checked))
        crinforme.SetParameterValue("@ManoObra", CInt(CheckManoObra.Checked))
        crinforme.SetParameterValue("@Subcontrato", CInt(CheckSubcontrato.Checked))
        crinforme.SetParameterValue("@Herramienta", CInt(CheckHerramienta.Checked))
        crinforme.SetParameterValue("@ConsumoMas", CInt(CheckConsumoMas.Checked))
        crinforme.SetParameterValue("@ConsumoMenos", CInt(CheckConsumoMenos.Checked))
        crinforme.SetParameterValue("@Orden", ComboOrden.Text)
        crinforme.SetParameterValue("@GastoGeneral", CInt(CheckGastoGen.Checked))

        ' ShowDialog blocks until the viewer closes, so the report document is closed and disposed
        ' only after the user is done with it.
        formulario.CrystalReportViewer1.ReportSource = crinforme
        formulario.ShowDialog()
        crinforme.Close()
        crinforme.Dispose()
    End Sub

    Private Sub ButtonDocGasto_Click(sender As Object, e As EventArgs) Handles ButtonDocGasto.Click
        Dim formulario As FormEAvancePptoVerGastos

        If Not IsNothing(DGVRecursos.CurrentCell) Then
            If DGVRecursos.CurrentCell.Selected Then
                ' The same IdAvanceDet goes into KeyBuscar and VELTEVIK_LlaveActual2 for the expense
                ' screen.
                KeyBuscar = DGVRecursos.Item("IdAvanceDet", DGVRecursos.CurrentCell.RowIndex).Value
                ' The opened expense form receives the record id in VELTEVIK_LlaveActual, the
                ' detail row's IdAvanceDet in VELTEVIK_LlaveActual2, and the AvancePorGastar
                ' marker in VELTEVIK_LlaveActual3.
                formulario = New FormEAvancePptoVerGastos
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = Val(TxtIdAvance.Text)
                VELTEVIK_LlaveActual2 = DGVRecursos.Item("IdAvanceDet", DGVRecursos.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual3 = "AvancePorGastar"
                formulario.ShowDialog()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    Private Sub ButtonAyudaRecurso_Click(sender As Object, e As EventArgs) Handles ButtonAyudaRecurso.Click
        Dim formulario As FormBRecursos
        formulario = New FormBRecursos
        ' The return slots are cleared before the selector opens, so if it leaves them unset the
        ' resource filter boxes come back empty. VELTEVIK_LlaveActual8 passes the first entry of
        ' aComboTipoUsoRec.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_LlaveActual6 = ""
        VELTEVIK_LlaveActual8 = aComboTipoUsoRec(0)
        VELTEVIK_AccionActual = "Seleccionar"
        formulario.ShowDialog()
        ' After the modal selector closes, the chosen resource id and name become the resource
        ' filters that Suma and the reports use.
        TxtBIdRec.Text = VELTEVIK_varstr1
        TxtBNombreRec.Text = VELTEVIK_varstr2
    End Sub

    Private Sub TxtBIdRec_LostFocus(sender As Object, e As EventArgs) Handles TxtBIdRec.LostFocus
    End Sub

    Private Sub ButtonStockRecursos_Click(sender As Object, e As EventArgs) Handles ButtonStockRecursos.Click
        Dim formulario As FormGRecursosStock
        formulario = New FormGRecursosStock
        ' Opens the stock form modally in Buscar mode, passed through VELTEVIK_AccionActual.
        VELTEVIK_AccionActual = "Buscar"
        formulario.ShowDialog()
    End Sub

End Class
