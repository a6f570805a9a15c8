' Manages the resource grid (DGVRecursos) and the sub-analysis grid (DGVPartidas) of a budget item
' form. It prints the item report, opens selection and edit dialogs, and sends inserts, deletes,
' quantity updates and duplicates to stored procedures. Dialogs swap keys and results with this
' form through shared variables (VELTEVIK_AccionActual, VELTEVIK_LlaveActual*, VELTEVIK_var*,
' KeyBuscar), which are set before ShowDialog and read after it returns. Each database step opens
' the shared Conn with Abre_Coneccion, runs one command, closes it with Cierra_Coneccion and then
' reloads through Suma, Llena_Campos, Llena_Detalle or Llena_CamposSubAna. KeyBuscar carries the
' row id that Llena_CamposSubAna uses to reposition DGVPartidas.
Imports System.Data.SqlClient
Partial Public Class FormEPartidasSub
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads Imp_Partida.rpt from the reports folder and points it at the configured server and
    ''' database. It fills the four report parameters and shows it modally in a FormInformes viewer,
    ''' then releases the report once the viewer closes.
    ''' </summary>
    Private Sub Imprimir()
        Dim rpDoc As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim f As New FormInformes
        rpDoc.Load(VELTEVIK_RutaInformes & "\Imp_Partida.rpt")
        rpDoc.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        Dim table As CrystalDecisions.CrystalReports.Engine.Table
        Dim ci As New CrystalDecisions.Shared.ConnectionInfo

        ' Each table gets the same logon and has its Location rewritten to database.dbo.tablename.
        ' A report built against another database therefore reads from the configured one.
        For Each table In rpDoc.Database.Tables
            With ci
                .ServerName = VELTEVIK_Conn_ftp
                .DatabaseName = VELTEVIK_Conn_bdatos
                .UserID = VELTEVIK_Conn_usuario
                .Password = VELTEVIK_Conn_clave
            End With
            Dim t = table.LogOnInfo
            t.ConnectionInfo = ci
            table.ApplyLogOnInfo(t)
            table.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            table.Location = VELTEVIK_Conn_bdatos & ".dbo." & table.Name

        Next

        rpDoc.SetParameterValue("@cliente", VELTEVIK_Cliente)
        rpDoc.SetParameterValue("@empresa", VELTEVIK_Empresa)
        ' Val reads the leading number of the text, so "12a" gives 12 and empty text gives 0.
        rpDoc.SetParameterValue("@IdPpto", Val(TxtIdPpto.Text))
        rpDoc.SetParameterValue("@Partida", TxtPartida.Text)

        f.CrystalReportViewer1.ReportSource = rpDoc
        f.ShowDialog()
        ' Close and Dispose come after the modal ShowDialog returns, so the viewer has finished
        ' with the document before it is released.
        rpDoc.Close()
        rpDoc.Dispose()
    End Sub

    Private Sub ButtonVerRecurso_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonVerRecurso.Click
        Dim frec As New FormBRecursos
        ' The resource dialog reads its mode and keys from the shared VELTEVIK_ values, so they must be
        ' set before ShowDialog.
        If Not IsNothing(DGVRecursos.CurrentCell) = True Then
            ' A current cell that is not also selected counts as no selection and gets the same
            ' message as an empty grid.
            If DGVRecursos.CurrentCell.Selected Then

                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual6 = DGVRecursos.Item("IdRec", DGVRecursos.CurrentCell.RowIndex).Value

                ' The first entry of aComboTipoUsoRec is handed to the dialog through
                ' VELTEVIK_LlaveActual8.
                VELTEVIK_LlaveActual8 = aComboTipoUsoRec(0)
                ' KeyBuscar takes the current row's analysis id, alongside the resource id in
                ' VELTEVIK_LlaveActual6.
                KeyBuscar = DGVRecursos.Item("IdAnalisis", DGVRecursos.CurrentCell.RowIndex).Value

                frec.ShowDialog()
            Else

                MsgBox("Debe seleccionar un registro.")
            End If
        Else

            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    Private Sub ButtonETSelec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonETSelec.Click
        Dim f As New FormEEspTecnicas
        VELTEVIK_AccionActual = "Seleccionar"
        ' Cleared before the dialog opens so a value left by an earlier dialog is not taken as the
        ' chosen specification. The selection dialog hands its result back through VELTEVIK_varstr2.
        VELTEVIK_varstr2 = ""

        f.ShowDialog()
        ' Whatever VELTEVIK_varstr2 holds when the dialog closes becomes the code. Because it was
        ' cleared beforehand, a dialog closed without a choice leaves the box empty.
        TxtCodigoETec.Text = VELTEVIK_varstr2
        ' Grabar runs only on Yes; otherwise the new code stays in the text box unsaved.
        If MsgBox("¿ Grabar Seleccion ahora ?", vbYesNo) = vbYes Then
            Grabar()
        End If
    End Sub

    Private Sub ButtonETVer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonETVer.Click
        Dim f As New FormEEspTecnicasVerArchivo
        ' The viewer receives the specification code currently shown in TxtCodigoETec.
        VELTEVIK_LlaveActual = TxtCodigoETec.Text

        f.ShowDialog()
    End Sub


    Private Sub ButtonInsertarP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonInsertarP.Click
        Dim frec As New FormBPartidas
        ' All result variables are reset, so a dialog closed without a choice yields "" for the
        ' item code and 0 for the source budget id.
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_varnum2 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = ""
        VELTEVIK_AccionActual = "Seleccionar"
        frec.ShowDialog()
        ' The chosen item code, description, unit and source budget id come back through the
        ' shared variables.
        xPartida = VELTEVIK_varstr1
        xDescripcion = VELTEVIK_varstr2
        xUnidad = VELTEVIK_varstr3
        wIdPptoOrigen = VELTEVIK_varnum2

        ' Answering No leaves before any database work. The message shows only the description and
        ' unit, not the item code.
        If MsgBox("Esta seguro que desea insertar la partida " &
                   xDescripcion & " " & xUnidad, vbYesNo) = vbNo Then

            Exit Sub
        End If

        Abre_Coneccion(False)
        Dim comando As New SqlCommand

        ' Inserts the chosen item into this budget under the item in TxtPartida, with the source
        ' budget id of the chosen item.
        comando.CommandText = "exec TORVEREX_mpartidas_Insertar @cliente,@empresa,@IdPpto,@Partida,@PartidaIns,@IdPptoOrigen"
        comando.Parameters.Add("@cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
        comando.Parameters.Add("@empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
        comando.Parameters.Add("@IdPpto", SqlDbType.BigInt).Value = Val(TxtIdPpto.Text)
        comando.Parameters.Add("@Partida", SqlDbType.VarChar).Value = TxtPartida.Text
        ' If() sends "" when xPartida is Nothing.
        comando.Parameters.Add("@PartidaIns", SqlDbType.VarChar).Value = If(xPartida, "")
        comando.Parameters.Add("@IdPptoOrigen", SqlDbType.BigInt).Value = wIdPptoOrigen
        comando.Connection = Conn
        comando.ExecuteNonQuery()
        Cierra_Coneccion()

        ' The detail is reloaded so the inserted item appears.
        Llena_Detalle()

    End Sub

    Private Sub DGVRecursos_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVRecursos.CellValueChanged


        ' Only columns from index 17 on are saved; edits in earlier columns change the grid alone.
        If (e.ColumnIndex < 17) Then
            Exit Sub
        End If

        If Not IsNothing(DGVRecursos.CurrentCell) = True Then
            If DGVRecursos.CurrentCell.Selected Then
                ' The analysis id is kept in KeyBuscar before the reload that follows the save.
                KeyBuscar = DGVRecursos.Item("IdAnalisis", DGVRecursos.CurrentCell.RowIndex).Value
                ' Nothing is saved when the row's Cantidad is not numeric, for example when it is
                ' empty.
                If IsNumeric(DGVRecursos.Item("Cantidad", DGVRecursos.CurrentCell.RowIndex).Value) Then
                    Try
                        If e.ColumnIndex >= 17 Then
                            Abre_Coneccion(False)
                            Dim comd As New SqlCommand("TORVEREX_obrapresupanalisisdetCant_Grabar", Conn)
                            comd.CommandType = CommandType.StoredProcedure

                            Dim parcm As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
                            parcm.Value = VELTEVIK_Cliente
                            comd.Parameters.Add(parcm)

                            Dim parte As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
                            parte.Value = VELTEVIK_Empresa
                            comd.Parameters.Add(parte)

                            Dim par1 As New SqlParameter("@idAnalisis", SqlDbType.BigInt)
                            par1.Value = Val(DGVRecursos.Item("IdAnalisis", DGVRecursos.CurrentCell.RowIndex).Value)
                            comd.Parameters.Add(par1)

                            Dim par2 As New SqlParameter("@idppto", SqlDbType.BigInt)
                            par2.Value = Val(DGVRecursos.Item("IdPpto", DGVRecursos.CurrentCell.RowIndex).Value)
                            comd.Parameters.Add(par2)

                            Dim par3 As New SqlParameter("@partida", SqlDbType.VarChar, 15)
                            par3.Value = TxtPartida.Text
                            comd.Parameters.Add(par3)

                            Dim par4 As New SqlParameter("@MesAno", SqlDbType.VarChar, 15)
                            ' The edited column's bound field name is sent as @MesAno, so each of
                            ' these columns maps to its own period value in the procedure.
                            par4.Value = DGVRecursos.Columns(e.ColumnIndex).DataPropertyName
                            comd.Parameters.Add(par4)

                            Dim par6 As New SqlParameter("@cantidad", SqlDbType.Float)
                            ' The new cell value goes out as a Float, keyed by the row's
                            ' IdAnalisis and IdPpto and the item in TxtPartida.
                            par6.Value = DGVRecursos(e.ColumnIndex, DGVRecursos.CurrentCell.RowIndex).Value
                            comd.Parameters.Add(par6)
                            ' The timeout is in seconds, as for every SqlCommand.
                            comd.CommandTimeout = 5000
                            comd.ExecuteReader()

                            Cierra_Coneccion()

                        End If
                    Catch ex As Exception
                        ' Errors are shown as the full exception text. Suma and Llena_Detalle
                        ' still run after this, whether or not the save succeeded.
                        MsgBox(ex.ToString)
                    End Try
                    Suma()
                    Llena_Detalle()
                End If
            End If
        End If
    End Sub

    Private Sub DGVRecursos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGVRecursos.Click
    End Sub

    Private Sub DGVRecursos_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGVRecursos.DoubleClick
        Dim frec As New FormERecursos
        ' With no current cell (an empty grid) there is no resource to open.
        If IsNothing(DGVRecursos.CurrentCell) Then Exit Sub
        VELTEVIK_AccionActual = "Editar"
        ' The editor takes the resource id from VELTEVIK_LlaveActual and the analysis row from
        ' KeyBuscar.
        VELTEVIK_LlaveActual = DGVRecursos.Item("IdRec", DGVRecursos.CurrentCell.RowIndex).Value
        KeyBuscar = DGVRecursos.Item("IdAnalisis", DGVRecursos.CurrentCell.RowIndex).Value

        frec.ShowDialog()
    End Sub

    Private Sub ButtonParNueva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonParNueva.Click
        Dim frec As New FormEPartidaSubEdit
        ' New mode: key 0, blank area and sub-item code, with the budget id and this form's item
        ' as the parent.
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = ""
        VELTEVIK_LlaveActual3 = TxtIdPpto.Text
        VELTEVIK_LlaveActual4 = ""
        VELTEVIK_LlaveActual5 = TxtPartida.Text

        VELTEVIK_varnum1 = 1000
        VELTEVIK_varstr1 = ""

        frec.ShowDialog()
        ' After the dialog, the last displayed DGVPartidas row becomes KeyBuscar, so the reload
        ' lands on it. When that index is 0, or -1 for no displayed row, KeyBuscar keeps its
        ' earlier value.
        Dim rwCol = DGVPartidas.Rows.GetLastRow(DataGridViewElementStates.Displayed)
        If rwCol <= 0 Then
            rwCol = 0
        Else
            KeyBuscar = Me.DGVPartidas.Item("IdDet", rwCol).Value
        End If
        Suma()
        ' Sub-analyses are reloaded first, then the main fields, with Suma run before both.
        Llena_CamposSubAna()

        Llena_Campos()
    End Sub

    Private Sub ButtonParBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonParBorrar.Click
        If Not IsNothing(DGVPartidas.CurrentCell) = True Then
            If DGVPartidas.CurrentCell.Selected Then
                KeyBuscar = Me.DGVPartidas.Item("IdDet", DGVPartidas.CurrentCell.RowIndex).Value

                If MsgBox("¿ Esta seguro de Eliminar ?", vbYesNo) = vbNo Then
                    Exit Sub
                End If

                ' The reload should land on the visible row above the one deleted. For the first
                ' row GetPreviousRow gives -1, which is clamped to 0, the deleted row itself.
                Dim rwCol = DGVPartidas.Rows.GetPreviousRow(DGVPartidas.CurrentCell.RowIndex, DataGridViewElementStates.Visible)

                If rwCol < 0 Then
                    rwCol = 0
                End If
                KeyBuscar = Me.DGVPartidas.Item("IdDet", rwCol).Value

                Try
                    Abre_Coneccion(False)
                    Dim comd As New SqlCommand("TORVEREX_ObraPrespSubAnalisis_Eliminar", Conn)
                    comd.CommandType = CommandType.StoredProcedure
                    comd.CommandTimeout = 5000
                    Dim parcm As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
                    parcm.Value = VELTEVIK_Cliente
                    comd.Parameters.Add(parcm)

                    Dim parte As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
                    parte.Value = VELTEVIK_Empresa
                    comd.Parameters.Add(parte)

                    Dim par1 As New SqlParameter("@IdPpto", SqlDbType.BigInt)
                    par1.Value = Val(TxtIdPpto.Text)
                    comd.Parameters.Add(par1)

                    Dim par2 As New SqlParameter("@iddet", SqlDbType.BigInt)
                    ' The id deleted comes from the current row, not from rwCol, which only sets
                    ' where the reload lands.
                    par2.Value = DGVPartidas.Item("IdDet", DGVPartidas.CurrentCell.RowIndex).Value
                    comd.Parameters.Add(par2)

                    Dim par3 As New SqlParameter("@PartidaPertenece", SqlDbType.VarChar, 15)
                    par3.Value = TxtPartida.Text
                    comd.Parameters.Add(par3)

                    comd.ExecuteReader()
                    Cierra_Coneccion()
                    ' Runs before Llena_CamposSubAna because it reads Partida1 from
                    ' DGVPartidas.CurrentCell, which must still point at the deleted row.
                    eliminaRecursoSubanalisis()
                    Llena_CamposSubAna()
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
            Else

                MsgBox("Debe seleccionar un registro.")
            End If
        Else

            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub
    ''' <summary>
    ''' Deletes the resources of this budget item whose owner is the sub-item in the current
    ''' DGVPartidas row, then refreshes with Suma and Llena_Campos. Unlike the other procedures it
    ''' is sent no client or company. Because it reads CurrentCell, callers must run it before the
    ''' grid is reloaded.
    ''' </summary>
    Private Sub eliminaRecursoSubanalisis()
        Try
            Abre_Coneccion(False)
            Dim comd As New SqlCommand("TORVEREX_obrapresupanalisis_EliminarPartenece", Conn)
            comd.CommandType = CommandType.StoredProcedure


            Dim par1 As New SqlParameter("@IdPpto", SqlDbType.BigInt)
            par1.Value = Val(TxtIdPpto.Text)
            comd.Parameters.Add(par1)

            Dim par2 As New SqlParameter("@Partida", SqlDbType.VarChar, 15)
            par2.Value = TxtPartida.Text
            comd.Parameters.Add(par2)

            Dim par3 As New SqlParameter("@PartidaPertenece", SqlDbType.VarChar, 15)
            par3.Value = DGVPartidas.Item("Partida1", DGVPartidas.CurrentCell.RowIndex).Value
            comd.Parameters.Add(par3)

            comd.ExecuteReader()
            Cierra_Coneccion()
            Suma()
            Llena_Campos()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub ButtonParEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonParEditar.Click
        Dim frec As New FormEPartidaSubEdit
        If Not IsNothing(DGVPartidas.CurrentCell) = True Then
            If DGVPartidas.CurrentCell.Selected Then
                VELTEVIK_AccionActual = "Editar"
                ' The row id goes both to the dialog and to KeyBuscar, so the reload after editing
                ' returns to the same row.
                VELTEVIK_LlaveActual = DGVPartidas.Item("IdDet", DGVPartidas.CurrentCell.RowIndex).Value
                KeyBuscar = DGVPartidas.Item("IdDet", DGVPartidas.CurrentCell.RowIndex).Value
                ' Area, sub-item code and parent item of the current row go to the dialog together
                ' with the budget id.
                VELTEVIK_LlaveActual2 = DGVPartidas.Item("CodigoArea", DGVPartidas.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual3 = TxtIdPpto.Text
                VELTEVIK_LlaveActual4 = DGVPartidas.Item("Partida1", DGVPartidas.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual5 = DGVPartidas.Item("PartidaPertenece", DGVPartidas.CurrentCell.RowIndex).Value

                VELTEVIK_varnum1 = 1000
                VELTEVIK_varstr1 = ""
                frec.ShowDialog()
                ' All three refreshes run after the dialog closes, whether or not anything was
                ' changed.
                Suma()
                Llena_Campos()
                Llena_CamposSubAna()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else

            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    ''' <summary>
    ''' Fills DGVPartidas with the sub-analyses of this budget item. When KeyBuscar is non-zero, it
    ''' also moves to and scrolls to the row whose IdDet equals KeyBuscar.
    ''' </summary>
    Private Sub Llena_CamposSubAna()
        Abre_Coneccion(False)
        Dim dapartidas As New SqlDataAdapter("exec TORVEREX_ObraPrespSubAnalisis_Buscar @IdPpto,@Partida,@cliente,@empresa", Conn)
        dapartidas.SelectCommand.Parameters.Add("@IdPpto", SqlDbType.BigInt).Value = Val(TxtIdPpto.Text)
        dapartidas.SelectCommand.Parameters.Add("@Partida", SqlDbType.VarChar).Value = TxtPartida.Text
        dapartidas.SelectCommand.Parameters.Add("@cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
        dapartidas.SelectCommand.Parameters.Add("@empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
        Dim bspartidas As New BindingSource
        Dim dtpartidas As New DataTable
        dapartidas.Fill(dtpartidas)
        bspartidas.DataSource = dtpartidas
        ' The grid is first bound to the DataTable itself. It is rebound to the BindingSource
        ' below only when a row must be positioned, so that Position sets the current row.
        DGVPartidas.DataSource = (bspartidas.DataSource)

        Cierra_Coneccion()

        ' A KeyBuscar of 0 means no row to return to, and the grid stays at its first row.
        If KeyBuscar <> 0 Then
            Dim rowp As Integer = bspartidas.Find("IdDet", KeyBuscar)
            bspartidas.Position = rowp
            DGVPartidas.DataSource = bspartidas
            ' Find returns -1 when no row has that IdDet, and then the grid is not scrolled.
            If rowp >= 0 Then
                DGVPartidas.FirstDisplayedScrollingRowIndex = rowp
            End If
        End If
        Cierra_Coneccion()
        DGVPartidas.Refresh()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Opens a second instance of this same form for the sub-item in Partida1, passing the
        ' budget id and the quantity in TxtCantPart.
        Dim frec As New FormEPartidasSub

        If Not IsNothing(DGVPartidas.CurrentCell) = True Then
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = DGVPartidas.Item("Partida1", DGVPartidas.CurrentCell.RowIndex).Value
            KeyBuscar = DGVPartidas.Item("IdDet", DGVPartidas.CurrentCell.RowIndex).Value
            VELTEVIK_LlaveActual2 = TxtIdPpto.Text
            VELTEVIK_LlaveActual3 = TxtCantPart.Text

            frec.ShowDialog()
        Else

            MsgBox("Debe seleccionar un registro.")
        End If
        ' The refresh runs even when no row was selected and only the message was shown.
        Suma()
        Llena_CamposSubAna()

        Llena_Campos()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevoMultiple.Click
        nueva_lineaMultiple()
    End Sub
    ''' <summary>
    ''' Opens the multiple-resource editor in new mode for this item and budget, then refreshes
    ''' totals and fields.
    ''' </summary>
    Private Sub nueva_lineaMultiple()
        Dim frec As New FormEPresupuestoRecursosEdit2
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = Me.TxtPartida.Text
        VELTEVIK_LlaveActual3 = TxtIdPpto.Text
        frec.ShowDialog()

        Suma()
        Llena_Campos()
    End Sub
    Private Sub btncalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncalc.Click
        Try
            ' Failure to start the system calculator only shows a message; the form carries on.
            Dim app As New System.Diagnostics.Process()
            app.StartInfo.FileName = "calc.exe"
            app.StartInfo.Arguments = ""
            app.Start()
        Catch ex As Exception
            MsgBox("No es Posible abrir Calculadora del Sistema Operativo")
        End Try

    End Sub
    Private Sub ButtonElimSelec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonElimSelec.Click
        If DGVRecursos.Rows.Count = 0 Then
            MsgBox("No existen Filas a Eliminar")
            Exit Sub
        End If
        ' The first pass only checks whether any row is ticked, and stops at the first one found.
        ' The user is asked to confirm only when there is something to delete.
        Dim wbuenos As Boolean = False
        For Each Fila As DataGridViewRow In DGVRecursos.Rows
            Dim wval As Boolean = False
            Try
                ' A Sel value that Convert.ToBoolean cannot read counts as unticked instead of
                ' stopping the loop.
                wval = Convert.ToBoolean(Fila.Cells("Sel").Value)
            Catch ex As Exception
                wval = False
            End Try
            If wval Then
                wbuenos = True
                Exit For
            End If
        Next
        If Not wbuenos Then
            MsgBox("Debe Marcar las Filas a Eliminar")
            Exit Sub
        End If
        If MsgBox("¿ Esta seguro de Eliminar las filas seleccionas?", vbYesNo) = vbNo Then
            Exit Sub
        End If
        ' The second pass sends one delete per ticked row, each on its own open and close of the
        ' connection.
        For Each Fila As DataGridViewRow In DGVRecursos.Rows
            Dim wval As Boolean = False
            Try
                wval = Convert.ToBoolean(Fila.Cells("Sel").Value)
            Catch ex As Exception
                wval = False
            End Try
            If wval Then
                Try
                    Abre_Coneccion(False)
                    Dim comd As New SqlCommand("TORVEREX_obrapresupanalisis_Eliminar", Conn)
                    comd.CommandType = CommandType.StoredProcedure


                    Dim parcm As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
                    parcm.Value = VELTEVIK_Cliente
                    comd.Parameters.Add(parcm)

                    Dim parte As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
                    parte.Value = VELTEVIK_Empresa
                    comd.Parameters.Add(parte)

                    Dim par1 As New SqlParameter("@IdPpto", SqlDbType.BigInt)
                    par1.Value = Val(TxtIdPpto.Text)
                    comd.Parameters.Add(par1)

                    Dim par2 As New SqlParameter("@Partida", SqlDbType.VarChar, 15)
                    par2.Value = TxtPartida.Text
                    comd.Parameters.Add(par2)

                    Dim par3 As New SqlParameter("@IdAnalisis", SqlDbType.BigInt)
                    par3.Value = Fila.Cells("IdAnalisis").Value.ToString
                    comd.Parameters.Add(par3)

                    comd.ExecuteReader()
                    Cierra_Coneccion()
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
            End If
        Next
        ' The refresh runs once, after all deletes.
        Suma()
        Llena_Campos()
    End Sub
    Private Sub ButtonDuplicaRec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDuplicaRec.Click
        If Not IsNothing(DGVRecursos.CurrentCell) = True Then
            If DGVRecursos.CurrentCell.Selected Then
                Dim wIdRec As String = DGVRecursos.Item("IdRec", DGVRecursos.CurrentCell.RowIndex).Value
                ' widrecnuevo is cleared before GrabarRec. Whatever it holds afterwards is sent as
                ' the new resource id and later opened in the editor.
                widrecnuevo = ""
                GrabarRec()
                Abre_Coneccion(False)
                Dim comando As New SqlCommand
                ' Copies resource IdRec under the id in widrecnuevo; If() turns Nothing into ""
                ' for both ids.
                comando.CommandText = "exec TORVEREX_mrecursos_duplicar @cliente,@empresa,@IdRecNuevo,@IdRec"
                comando.Parameters.Add("@cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
                comando.Parameters.Add("@empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
                comando.Parameters.Add("@IdRecNuevo", SqlDbType.VarChar).Value = If(widrecnuevo, "")
                comando.Parameters.Add("@IdRec", SqlDbType.VarChar).Value = If(wIdRec, "")
                comando.Connection = Conn
                comando.ExecuteReader()
                Cierra_Coneccion()
            End If

            ' This part runs whenever a current cell exists, selected or not. The editor opens the
            ' resource id in widrecnuevo, with KeyBuscar set to the current row's analysis id.
            Dim frec As New FormERecursos
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = widrecnuevo
            KeyBuscar = DGVRecursos.Item("IdAnalisis", DGVRecursos.CurrentCell.RowIndex).Value

            frec.ShowDialog()

            Suma()
            Llena_Campos()
        Else

            MsgBox("Debe seleccionar un registro.")
        End If

    End Sub
End Class
