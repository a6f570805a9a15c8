' Keeps a table of monthly progress and risk-prevention figures for one project at a time, reading
' and writing it only through SQL Server stored procedures over the shared connection conn, which
' Abre_Coneccion opens and Cierra_Coneccion closes. On load, IniciaCampos picks which grid columns
' and input panels VELTEVIK_OpcionObra exposes, and Llena_Campos fills the project list. Each
' change of project runs Buscar to rebind the grid. The save button runs either Grabar for a new
' row or Actualizar for a row picked through Selecciona, steered by the mode string in
' MOD_AccionActual, which Selecciona sets to "Actualizar" and Limpia sets back. Every write ends
' with Buscar and then Limpia, so the grid is reloaded for the selected project and the inputs are
' emptied; Option Compare Text makes the mode comparison ignore case.
Option Compare Text
Public Class FormBObraFechas
    ''' <summary>
    ''' Mode of the save button: "Grabar" sends an insert and any other value sends an update. Only
    ''' Selecciona sets it to "Actualizar"; Load, Limpia and each write put it back to "Grabar".
    ''' </summary>
    Public MOD_AccionActual As String
    Public MOD_idAux As Integer
    ''' <summary>
    ''' Set in ButtonGrabar_Click to lbxObras.SelectedIndex converted to text, so index 3 is stored
    ''' as "3" and no selection as "-1".
    ''' </summary>
    Public MOD_Obra As String
    '---------------------------------------------------------------------------------------------------------
    Private Sub FormBGlosas2_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub
    '---------------------------------------------------------------------------------------------------------
    Private Sub FormBGlosas2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Start in insert mode with a matching caption, before any row can be picked.
        MOD_AccionActual = "Grabar"
        ButtonGrabar.Text = "Grabar"
        ' Whole-row single selection lets Selecciona and btnEliminar read one row through
        ' CurrentCell.RowIndex; Limpia restores the same settings after each write.
        Me.DGVGlosa.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Me.DGVGlosa.MultiSelect = False
        '--------
        IniciaCampos()
        ' Binding the project list can select its first item and so raise
        ' lbxObras_SelectedIndexChanged, which runs Buscar.
        Llena_Campos()
        MOD_idAux = 0
        ' The year starts at the current year. The month index is the month number
        ' minus one, so in March Month(Now) = 3 gives index 2, "Marzo".
        cmbAnio.Text = Year(Now).ToString
        cmbMes.SelectedIndex = Month(Now) - 1
    End Sub
    ''' <summary>
    ''' Fills lbxObras with the projects that TORVEREX_ObrasFechaBuscar returns for the current
    ''' client, company and user. If the query fails, the full exception text is shown and the list
    ''' is still bound to the empty table. In that case, later calls that read lbxObras.SelectedItem
    ''' find no selection.
    ''' </summary>
    Private Sub Llena_Campos()
        Dim SQL As String
        Dim da_qry As SqlClient.SqlDataAdapter
        Dim bs_qry As BindingSource
        Dim dt_qry As DataTable
        '-------------------------------------------------------
        Abre_Coneccion(False)
        SQL = "exec TORVEREX_ObrasFechaBuscar @cliente, @empresa, @usuario"
        da_qry = New SqlClient.SqlDataAdapter(SQL, conn)
        ' Concatenating with "" turns a global that is Nothing into an empty string, so each
        ' parameter gets a String value.
        da_qry.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        da_qry.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        da_qry.SelectCommand.Parameters.AddWithValue("@usuario", VELTEVIK_Usuario & "")
        bs_qry = New BindingSource
        dt_qry = New DataTable
        Try
            da_qry.Fill(dt_qry)
            bs_qry.DataSource = dt_qry
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' The connection is closed before binding; the list works from the filled in-memory table,
        ' not from the database.
        Cierra_Coneccion()
        '-------------------------------------------------------------------
        With lbxObras
            .DataSource = dt_qry
            .DisplayMember = "Obra"
            .ValueMember = "Obra"
        End With
    End Sub
    ''' <summary>
    ''' Reloads DGVGlosa with the calendar rows of the project selected in lbxObras, read by
    ''' TORVEREX_mobrasCalendarioBuscar into a table named Calendario. Every write and every project
    ''' change calls it, so the grid shows what the server holds after each step.
    ''' </summary>
    Private Sub Buscar()
        Dim SQL As String
        Dim da_cal As SqlClient.SqlDataAdapter
        Dim ds_cal As DataSet
        '-----------------------------------------------------------------------------------------------------------
        ds_cal = New DataSet
        Abre_Coneccion(False)

        SQL = "exec TORVEREX_mobrasCalendarioBuscar @cliente, @empresa, @obra"
        da_cal = New SqlClient.SqlDataAdapter(SQL, conn)
        da_cal.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        da_cal.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        ' SelectedItem is a DataRowView of the bound table, so (0) reads the first column of the
        ' TORVEREX_ObrasFechaBuscar result, not the "Obra" ValueMember, and that column must hold the
        ' project code. A project must be selected, since with an empty list SelectedItem is
        ' Nothing.
        da_cal.SelectCommand.Parameters.AddWithValue("@obra", lbxObras.SelectedItem(0).ToString)
        ' Fill sits outside the Try, so a query error goes up to the calling event handler and
        ' skips Cierra_Coneccion below; only the binding step is guarded.
        da_cal.Fill(ds_cal, "Calendario")
        Try
            DGVGlosa.DataSource = ds_cal.Tables("Calendario")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        Me.DGVGlosa.Refresh()
    End Sub
    ''' <summary>
    ''' Picks the write by mode. "Grabar" inserts a new row through Grabar; any other value updates
    ''' the row loaded by Selecciona through Actualizar.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        MOD_Obra = lbxObras.SelectedIndex
        If MOD_AccionActual = "Grabar" Then
            Grabar()
        Else
            Actualizar()
        End If
    End Sub
    Private Sub Actualizar()
        Dim AvFisicoProy As Decimal
        Dim AvFisicoReal As Decimal
        Dim AvFinancieroProy As Decimal
        Dim AvFinancieroReal As Decimal
        Dim Prev_CumpProgPrev As Decimal
        Dim Prev_PorcTasaAccidente As Decimal
        Dim Prev_Masa As Decimal

        ' TryParse uses the current culture and sets the target to 0 when the text is empty or not
        ' a number, so a blank box goes out as 0 instead of raising an error.
        Decimal.TryParse(txtAvFisicoProy.Text, AvFisicoProy)
        Decimal.TryParse(txtAvFisicoReal.Text, AvFisicoReal)
        Decimal.TryParse(txtAvFinancieroProy.Text, AvFinancieroProy)
        Decimal.TryParse(txtAvFinancieroReal.Text, AvFinancieroReal)
        Decimal.TryParse(txtPrev_CumpProgPrev.Text, Prev_CumpProgPrev)
        Decimal.TryParse(txtPrev_PorcTasaAccidente.Text, Prev_PorcTasaAccidente)
        Decimal.TryParse(txtPrev_Masa.Text, Prev_Masa)
        '---------------------------------
        Dim Aux As String = txtPrev_NumAccidente.Text
        Dim Prev_NumAccidente As Int16
        ' Integer.TryParse writes into an Int16 through a temporary Integer that is copied back
        ' after the call. Text above 32767, such as "40000", parses, but the copy back overflows
        ' and throws OverflowException.
        Integer.TryParse(Aux, Prev_NumAccidente)
        '
        Aux = txtPrev_DiasPerdidos.Text
        Dim Prev_DiasPerdidos As Int16
        Integer.TryParse(Aux, Prev_DiasPerdidos)
        '-----------------------------------------
        Dim cm As SqlClient.SqlCommand
        '----------------------------------------------------------------
        Abre_Coneccion(False)

        cm = New SqlClient.SqlCommand("TORVEREX_mobrasCalendarioActualizaLinea", conn)
        cm.CommandType = CommandType.StoredProcedure
        ' @Opcion tells the procedure which field set this form is editing; Grabar does not send
        ' it.
        Dim Ap_Opcion As New SqlClient.SqlParameter("@Opcion", SqlDbType.Int) : Ap_Opcion.Value = VELTEVIK_OpcionObra : cm.Parameters.Add(Ap_Opcion)
        '----------------------------
        Dim Ap_id As New SqlClient.SqlParameter("@id", SqlDbType.Int) : Ap_id.Value = MOD_idAux : cm.Parameters.Add(Ap_id)

        Dim Ap_Cliente As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10) : Ap_Cliente.Value = VELTEVIK_Cliente : cm.Parameters.Add(Ap_Cliente)
        Dim Ap_Empresa As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10) : Ap_Empresa.Value = VELTEVIK_Empresa : cm.Parameters.Add(Ap_Empresa)
        ' Declared 20 characters long here, while Grabar and btnActualizaTotales declare 10 for
        ' the same project code; at most the declared length is transmitted.
        Dim Ap_Obra As New SqlClient.SqlParameter("@obra", SqlDbType.VarChar, 20) : Ap_Obra.Value = lbxObras.SelectedItem(0).ToString : cm.Parameters.Add(Ap_Obra)

        ' CInt throws InvalidCastException if the year box is empty or not numeric; Load and
        ' Selecciona both put a number in it.
        Dim Ap_Anio As New SqlClient.SqlParameter("@ano", SqlDbType.Int) : Ap_Anio.Value = CInt(cmbAnio.Text) : cm.Parameters.Add(Ap_Anio)
        ' SelectedIndex is zero-based, so index 0 sends month 1 and index 11 sends month 12; with
        ' no month selected, the index -1 sends 0.
        Dim Ap_Mes As New SqlClient.SqlParameter("@mes", SqlDbType.Int) : Ap_Mes.Value = cmbMes.SelectedIndex + 1 : cm.Parameters.Add(Ap_Mes)
        '----------------------------------------------------------
        Dim Ap_AvFisicoProy As New SqlClient.SqlParameter("@AvFisicoProy", SqlDbType.Decimal)
        Ap_AvFisicoProy.Precision = 18 : Ap_AvFisicoProy.Scale = 2 : Ap_AvFisicoProy.Value = AvFisicoProy : cm.Parameters.Add(Ap_AvFisicoProy)

        Dim Ap_AvFisicoReal As New SqlClient.SqlParameter("@AvFisicoReal", SqlDbType.Decimal)
        Ap_AvFisicoReal.Precision = 18 : Ap_AvFisicoReal.Scale = 2 : Ap_AvFisicoReal.Value = AvFisicoReal : cm.Parameters.Add(Ap_AvFisicoReal)

        Dim Ap_AvFinancieroProy As New SqlClient.SqlParameter("@AvFinancieroProy", SqlDbType.Decimal)
        Ap_AvFinancieroProy.Precision = 18 : Ap_AvFinancieroProy.Scale = 2 : Ap_AvFinancieroProy.Value = AvFinancieroProy : cm.Parameters.Add(Ap_AvFinancieroProy)

        Dim Ap_AvFinancieroReal As New SqlClient.SqlParameter("@AvFinancieroReal", SqlDbType.Decimal)
        Ap_AvFinancieroReal.Precision = 18 : Ap_AvFinancieroReal.Scale = 2 : Ap_AvFinancieroReal.Value = AvFinancieroReal : cm.Parameters.Add(Ap_AvFinancieroReal)

        Dim Ap_Prev_CumpProgPrev As New SqlClient.SqlParameter("@Prev_CumpProgPrev", SqlDbType.Decimal)
        Ap_Prev_CumpProgPrev.Precision = 18 : Ap_Prev_CumpProgPrev.Scale = 2 : Ap_Prev_CumpProgPrev.Value = Prev_CumpProgPrev : cm.Parameters.Add(Ap_Prev_CumpProgPrev)

        Dim Ap_Prev_PorcTasaAccidente As New SqlClient.SqlParameter("@Prev_PorcTasaAccidente", SqlDbType.Decimal)
        Ap_Prev_PorcTasaAccidente.Precision = 18 : Ap_Prev_PorcTasaAccidente.Scale = 2 : Ap_Prev_PorcTasaAccidente.Value = Prev_PorcTasaAccidente : cm.Parameters.Add(Ap_Prev_PorcTasaAccidente)

        Dim Ap_Prev_Masa As New SqlClient.SqlParameter("@Prev_Masa", SqlDbType.Decimal)
        Ap_Prev_Masa.Precision = 18 : Ap_Prev_Masa.Scale = 2 : Ap_Prev_Masa.Value = Prev_Masa : cm.Parameters.Add(Ap_Prev_Masa)

        ' The two counts go out as SQL int, although they were parsed into Int16.
        Dim Ap_Prev_NumAccidente As New SqlClient.SqlParameter("@Prev_NumAccidente", SqlDbType.Int) : Ap_Prev_NumAccidente.Value = Prev_NumAccidente : cm.Parameters.Add(Ap_Prev_NumAccidente)
        Dim Ap_Prev_DiasPerdidos As New SqlClient.SqlParameter("@Prev_DiasPerdidos", SqlDbType.Int) : Ap_Prev_DiasPerdidos.Value = Prev_DiasPerdidos : cm.Parameters.Add(Ap_Prev_DiasPerdidos)

        Try
            ' If the call fails, only a message box is shown and the steps below still run. The
            ' grid is reloaded and the typed values are cleared whether or not the update
            ' succeeded.
            cm.ExecuteReader()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        Buscar()
        Limpia()
        '---------------
        MOD_AccionActual = "Grabar"
        ButtonGrabar.Text = "Grabar"
    End Sub
    Private Sub Grabar()
        Dim AvFisicoProy As Decimal
        Dim AvFisicoReal As Decimal
        Dim AvFinancieroProy As Decimal
        Dim AvFinancieroReal As Decimal
        Dim Prev_CumpProgPrev As Decimal
        Dim Prev_PorcTasaAccidente As Decimal
        Dim Prev_Masa As Decimal

        Decimal.TryParse(txtAvFisicoProy.Text, AvFisicoProy)
        Decimal.TryParse(txtAvFisicoReal.Text, AvFisicoReal)
        Decimal.TryParse(txtAvFinancieroProy.Text, AvFinancieroProy)
        Decimal.TryParse(txtAvFinancieroReal.Text, AvFinancieroReal)
        Decimal.TryParse(txtPrev_CumpProgPrev.Text, Prev_CumpProgPrev)
        Decimal.TryParse(txtPrev_PorcTasaAccidente.Text, Prev_PorcTasaAccidente)
        Decimal.TryParse(txtPrev_Masa.Text, Prev_Masa)
        '---------------------------------
        Dim Aux As String = txtPrev_NumAccidente.Text
        Dim Prev_NumAccidente As Int16
        ' Same Int16 copy-back as in Actualizar: a count above 32767 throws OverflowException
        ' here.
        Integer.TryParse(Aux, Prev_NumAccidente)
        '
        Aux = txtPrev_DiasPerdidos.Text
        Dim Prev_DiasPerdidos As Int16
        Integer.TryParse(Aux, Prev_DiasPerdidos)
        '-----------------------------------------
        Dim cm As SqlClient.SqlCommand
        '----------------------------------------------------------------
        Abre_Coneccion(False)

        cm = New SqlClient.SqlCommand("TORVEREX_mobrasCalendarioGrabar", conn)
        cm.CommandType = CommandType.StoredProcedure

        Dim Ap_Cliente As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10) : Ap_Cliente.Value = VELTEVIK_Cliente : cm.Parameters.Add(Ap_Cliente)
        Dim Ap_Empresa As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10) : Ap_Empresa.Value = VELTEVIK_Empresa : cm.Parameters.Add(Ap_Empresa)
        ' Declared 10 characters long, against 20 in Actualizar; at most the declared length of
        ' the project code is transmitted.
        Dim Ap_Obra As New SqlClient.SqlParameter("@obra", SqlDbType.VarChar, 10) : Ap_Obra.Value = lbxObras.SelectedItem(0).ToString : cm.Parameters.Add(Ap_Obra)

        Dim Ap_Anio As New SqlClient.SqlParameter("@ano", SqlDbType.Int) : Ap_Anio.Value = CInt(cmbAnio.Text) : cm.Parameters.Add(Ap_Anio)
        Dim Ap_Mes As New SqlClient.SqlParameter("@mes", SqlDbType.Int) : Ap_Mes.Value = cmbMes.SelectedIndex + 1 : cm.Parameters.Add(Ap_Mes)
        '----------------------------------------------------------
        Dim Ap_AvFisicoProy As New SqlClient.SqlParameter("@AvFisicoProy", SqlDbType.Decimal)
        Ap_AvFisicoProy.Precision = 18 : Ap_AvFisicoProy.Scale = 2 : Ap_AvFisicoProy.Value = AvFisicoProy : cm.Parameters.Add(Ap_AvFisicoProy)

        Dim Ap_AvFisicoReal As New SqlClient.SqlParameter("@AvFisicoReal", SqlDbType.Decimal)
        Ap_AvFisicoReal.Precision = 18 : Ap_AvFisicoReal.Scale = 2 : Ap_AvFisicoReal.Value = AvFisicoReal : cm.Parameters.Add(Ap_AvFisicoReal)

        Dim Ap_AvFinancieroProy As New SqlClient.SqlParameter("@AvFinancieroProy", SqlDbType.Decimal)
        Ap_AvFinancieroProy.Precision = 18 : Ap_AvFinancieroProy.Scale = 2 : Ap_AvFinancieroProy.Value = AvFinancieroProy : cm.Parameters.Add(Ap_AvFinancieroProy)

        Dim Ap_AvFinancieroReal As New SqlClient.SqlParameter("@AvFinancieroReal", SqlDbType.Decimal)
        Ap_AvFinancieroReal.Precision = 18 : Ap_AvFinancieroReal.Scale = 2 : Ap_AvFinancieroReal.Value = AvFinancieroReal : cm.Parameters.Add(Ap_AvFinancieroReal)

        Dim Ap_Prev_CumpProgPrev As New SqlClient.SqlParameter("@Prev_CumpProgPrev", SqlDbType.Decimal)
        Ap_Prev_CumpProgPrev.Precision = 18 : Ap_Prev_CumpProgPrev.Scale = 2 : Ap_Prev_CumpProgPrev.Value = Prev_CumpProgPrev : cm.Parameters.Add(Ap_Prev_CumpProgPrev)

        Dim Ap_Prev_PorcTasaAccidente As New SqlClient.SqlParameter("@Prev_PorcTasaAccidente", SqlDbType.Decimal)
        Ap_Prev_PorcTasaAccidente.Precision = 18 : Ap_Prev_PorcTasaAccidente.Scale = 2 : Ap_Prev_PorcTasaAccidente.Value = Prev_PorcTasaAccidente : cm.Parameters.Add(Ap_Prev_PorcTasaAccidente)

        Dim Ap_Prev_Masa As New SqlClient.SqlParameter("@Prev_Masa", SqlDbType.Decimal)
        Ap_Prev_Masa.Precision = 18 : Ap_Prev_Masa.Scale = 2 : Ap_Prev_Masa.Value = Prev_Masa : cm.Parameters.Add(Ap_Prev_Masa)

        Dim Ap_Prev_NumAccidente As New SqlClient.SqlParameter("@Prev_NumAccidente", SqlDbType.Int) : Ap_Prev_NumAccidente.Value = Prev_NumAccidente : cm.Parameters.Add(Ap_Prev_NumAccidente)
        Dim Ap_Prev_DiasPerdidos As New SqlClient.SqlParameter("@Prev_DiasPerdidos", SqlDbType.Int) : Ap_Prev_DiasPerdidos.Value = Prev_DiasPerdidos : cm.Parameters.Add(Ap_Prev_DiasPerdidos)

        Try
            ' Success or failure, the reload, the clearing and the mode reset below all run.
            cm.ExecuteReader()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        Buscar()
        Limpia()
        '---------------
        MOD_AccionActual = "Grabar"
        ButtonGrabar.Text = "Grabar"
    End Sub
    '--------------------------------------------------------------------------------------------------
    Private Sub lbxObras_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbxObras.SelectedIndexChanged
        Buscar()
        Limpia()
        ButtonGrabar.Text = "Grabar"
    End Sub
    ''' <summary>
    ''' Copies the current grid row into the inputs, the year and month boxes and MOD_idAux, then
    ''' switches the save button to update mode. When the grid has no current cell, or that cell is
    ''' not selected, nothing changes and the form keeps its mode.
    ''' </summary>
    Private Sub Selecciona()
        If Not IsNothing(DGVGlosa.CurrentCell) Then
            If DGVGlosa.CurrentCell.Selected = True Then
                ' Cell values reach Text through implicit conversion. A DBNull cell raises
                ' InvalidCastException partway through, leaving the earlier boxes filled and the
                ' mode unchanged.
                txtAvFisicoProy.Text = DGVGlosa.Item("AvFisicoProy", DGVGlosa.CurrentCell.RowIndex).Value
                txtAvFisicoReal.Text = DGVGlosa.Item("AvFisicoReal", DGVGlosa.CurrentCell.RowIndex).Value
                txtAvFinancieroProy.Text = DGVGlosa.Item("AvFinancieroProy", DGVGlosa.CurrentCell.RowIndex).Value
                txtAvFinancieroReal.Text = DGVGlosa.Item("AvFinancieroReal", DGVGlosa.CurrentCell.RowIndex).Value
                txtPrev_CumpProgPrev.Text = DGVGlosa.Item("Prev_CumpProgPrev", DGVGlosa.CurrentCell.RowIndex).Value
                txtPrev_PorcTasaAccidente.Text = DGVGlosa.Item("Prev_PorcTasaAccidente", DGVGlosa.CurrentCell.RowIndex).Value
                txtPrev_Masa.Text = DGVGlosa.Item("Prev_Masa", DGVGlosa.CurrentCell.RowIndex).Value
                txtPrev_NumAccidente.Text = DGVGlosa.Item("Prev_NumAccidente", DGVGlosa.CurrentCell.RowIndex).Value
                txtPrev_DiasPerdidos.Text = DGVGlosa.Item("Prev_DiasPerdidos", DGVGlosa.CurrentCell.RowIndex).Value
                ' Column lookup by name ignores case, so "id" finds the column named ID.
                MOD_idAux = DGVGlosa.Item("ID", DGVGlosa.CurrentCell.RowIndex).Value
                cmbAnio.Text = DGVGlosa.Item("Anio", DGVGlosa.CurrentCell.RowIndex).Value
                ' Mes is 1-based and the combo index is 0-based, so month 3 selects index 2.
                cmbMes.SelectedIndex = CInt(DGVGlosa.Item("Mes", DGVGlosa.CurrentCell.RowIndex).Value) - 1
                MOD_AccionActual = "Actualizar"
                ButtonGrabar.Text = "Actualizar"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs TORVEREX_mobrasCalendarioActualizar for the selected project, passing only client,
    ''' company and project. It then reloads the grid, so whatever the procedure changed becomes
    ''' visible, and returns to insert mode. It needs a selected project, because it reads column 0
    ''' of lbxObras.SelectedItem.
    ''' </summary>
    Private Sub btnActualizaTotales_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActualizaTotales.Click
        Dim cm As SqlClient.SqlCommand
        Abre_Coneccion(False)
        cm = New SqlClient.SqlCommand("TORVEREX_mobrasCalendarioActualizar", conn)
        cm.CommandType = CommandType.StoredProcedure
        Dim Ap_Cliente As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10) : Ap_Cliente.Value = VELTEVIK_Cliente : cm.Parameters.Add(Ap_Cliente)
        Dim Ap_Empresa As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10) : Ap_Empresa.Value = VELTEVIK_Empresa : cm.Parameters.Add(Ap_Empresa)
        Dim Ap_Obra As New SqlClient.SqlParameter("@obra", SqlDbType.VarChar, 10) : Ap_Obra.Value = lbxObras.SelectedItem(0).ToString : cm.Parameters.Add(Ap_Obra)
        Try
            cm.ExecuteReader()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        Buscar()
        Limpia()
        '---------------
        MOD_AccionActual = "Grabar"
        ButtonGrabar.Text = "Grabar"
    End Sub
    ''' <summary>
    ''' Only loads the row into the form; the database is written when ButtonGrabar is clicked while
    ''' in "Actualizar" mode.
    ''' </summary>
    Private Sub btnEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditar.Click
        Selecciona()
    End Sub
    ''' <summary>
    ''' Asks for confirmation, then deletes the row under the grid's current cell through
    ''' TORVEREX_mobrasCalendarioEliminar. The ID comes straight from the grid, not from MOD_idAux,
    ''' so the row removed is the one under the cursor even if another row was loaded with Editar.
    ''' </summary>
    Private Sub btnEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEliminar.Click
        Dim result As Integer = MessageBox.Show("Eliminar una línea afectará el funcionamiento para el periodo seleccionado y todas sus revisiones." & vbCrLf & vbCrLf & "¿Desea Continuar?", "Alerta", MessageBoxButtons.YesNo)
        ' A Yes/No box returns only Yes or No, so one of the two branches runs.
        If result = DialogResult.No Then
            Return
        ElseIf result = DialogResult.Yes Then
            '----------------------------------------------------------------
            Abre_Coneccion(False)
            '----------------------------------------------------------------
            Dim cm As SqlClient.SqlCommand
            cm = New SqlClient.SqlCommand("TORVEREX_mobrasCalendarioEliminar", conn)
            cm.CommandType = CommandType.StoredProcedure

            ' With an empty grid CurrentCell is Nothing and this line throws
            ' NullReferenceException after the connection has been opened; a DBNull ID makes CInt
            ' throw instead.
            Dim Ap_Id As New SqlClient.SqlParameter("@id", SqlDbType.Int) : Ap_Id.Value = CInt(DGVGlosa.Item("ID", DGVGlosa.CurrentCell.RowIndex).Value) : cm.Parameters.Add(Ap_Id)

            Try
                cm.ExecuteReader()
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try

            '--------------------------------------------------------------------
            Cierra_Coneccion()
            Buscar()
            Limpia()
        End If
    End Sub
    ''' <summary>
    ''' Empties the nine input boxes and returns to insert mode. Year, month, the project selection
    ''' and MOD_idAux are kept, and the caption of ButtonGrabar is not changed here.
    ''' </summary>
    Private Sub Limpia()
        txtAvFisicoProy.Text = ""
        txtAvFisicoReal.Text = ""
        txtAvFinancieroProy.Text = ""
        txtAvFinancieroReal.Text = ""
        txtPrev_CumpProgPrev.Text = ""
        txtPrev_PorcTasaAccidente.Text = ""
        txtPrev_Masa.Text = ""
        txtPrev_NumAccidente.Text = ""
        txtPrev_DiasPerdidos.Text = ""
        MOD_AccionActual = "Grabar"
        Me.DGVGlosa.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Me.DGVGlosa.MultiSelect = False
    End Sub
    ''' <summary>
    ''' VELTEVIK_OpcionObra picks one field set: 1 physical target, 2 physical actual, 3 financial
    ''' target, 4 financial actual, 5 risk-prevention statistics. Any other value leaves the
    ''' designer layout, with every column and panel visible. Anio, Mes and the hidden ID column are
    ''' never touched.
    ''' </summary>
    Private Sub IniciaCampos()
        ' The five If blocks are independent but test one value, so at most one applies. Options 1
        ' to 4 each show exactly a value column and its Acum column, plus one input panel.
        If VELTEVIK_OpcionObra = 1 Then
            LblTitulo.Text = "Metas de Avance Físico"

            DGVGlosa.Columns("AvFisicoProy").Visible = True
            DGVGlosa.Columns("AvFisicoProyAcum").Visible = True
            DGVGlosa.Columns("AvFisicoReal").Visible = False
            DGVGlosa.Columns("AvFisicoRealAcum").Visible = False
            DGVGlosa.Columns("AvFinancieroProy").Visible = False
            DGVGlosa.Columns("AvFinancieroProyAcum").Visible = False
            DGVGlosa.Columns("AvFinancieroReal").Visible = False
            DGVGlosa.Columns("AvFinancieroRealAcum").Visible = False
            DGVGlosa.Columns("Prev_CumpProgPrev").Visible = False
            DGVGlosa.Columns("Prev_PorcTasaAccidente").Visible = False
            DGVGlosa.Columns("Prev_Masa").Visible = False
            DGVGlosa.Columns("Prev_NumAccidente").Visible = False
            DGVGlosa.Columns("Prev_NumAccidenteAcum").Visible = False
            DGVGlosa.Columns("Prev_DiasPerdidos").Visible = False
            DGVGlosa.Columns("Prev_DiasPerdidosAcum").Visible = False

            pnlAvFisicoProy.Visible = True
            pnlAvFisicoReal.Visible = False
            pnlAvFinancieroProy.Visible = False
            pnlAvFinancieroReal.Visible = False
            pnlPREV.Visible = False

            ' Options 1 to 4 show two grid columns, so the grid is 415 pixels wide inside an
            ' 869-pixel form.
            DGVGlosa.Size = New System.Drawing.Size(415, 524)
            Size = New System.Drawing.Size(869, 660)
        End If
        If VELTEVIK_OpcionObra = 2 Then
            LblTitulo.Text = "Ingreso Avance Fisico"

            DGVGlosa.Columns("AvFisicoProy").Visible = False
            DGVGlosa.Columns("AvFisicoProyAcum").Visible = False
            DGVGlosa.Columns("AvFisicoReal").Visible = True
            DGVGlosa.Columns("AvFisicoRealAcum").Visible = True
            DGVGlosa.Columns("AvFinancieroProy").Visible = False
            DGVGlosa.Columns("AvFinancieroProyAcum").Visible = False
            DGVGlosa.Columns("AvFinancieroReal").Visible = False
            DGVGlosa.Columns("AvFinancieroRealAcum").Visible = False
            DGVGlosa.Columns("Prev_CumpProgPrev").Visible = False
            DGVGlosa.Columns("Prev_PorcTasaAccidente").Visible = False
            DGVGlosa.Columns("Prev_Masa").Visible = False
            DGVGlosa.Columns("Prev_NumAccidente").Visible = False
            DGVGlosa.Columns("Prev_NumAccidenteAcum").Visible = False
            DGVGlosa.Columns("Prev_DiasPerdidos").Visible = False
            DGVGlosa.Columns("Prev_DiasPerdidosAcum").Visible = False

            pnlAvFisicoProy.Visible = False
            pnlAvFisicoReal.Visible = True
            pnlAvFinancieroProy.Visible = False
            pnlAvFinancieroReal.Visible = False
            pnlPREV.Visible = False

            DGVGlosa.Size = New System.Drawing.Size(415, 524)
            Size = New System.Drawing.Size(869, 660)
        End If
        If VELTEVIK_OpcionObra = 3 Then
            LblTitulo.Text = "Meta de Avance Financiero"

            DGVGlosa.Columns("AvFisicoProy").Visible = False
            DGVGlosa.Columns("AvFisicoProyAcum").Visible = False
            DGVGlosa.Columns("AvFisicoReal").Visible = False
            DGVGlosa.Columns("AvFisicoRealAcum").Visible = False
            DGVGlosa.Columns("AvFinancieroProy").Visible = True
            DGVGlosa.Columns("AvFinancieroProyAcum").Visible = True
            DGVGlosa.Columns("AvFinancieroReal").Visible = False
            DGVGlosa.Columns("AvFinancieroRealAcum").Visible = False
            DGVGlosa.Columns("Prev_CumpProgPrev").Visible = False
            DGVGlosa.Columns("Prev_PorcTasaAccidente").Visible = False
            DGVGlosa.Columns("Prev_Masa").Visible = False
            DGVGlosa.Columns("Prev_NumAccidente").Visible = False
            DGVGlosa.Columns("Prev_NumAccidenteAcum").Visible = False
            DGVGlosa.Columns("Prev_DiasPerdidos").Visible = False
            DGVGlosa.Columns("Prev_DiasPerdidosAcum").Visible = False

            pnlAvFisicoProy.Visible = False
            pnlAvFisicoReal.Visible = False
            pnlAvFinancieroProy.Visible = True
            pnlAvFinancieroReal.Visible = False
            pnlPREV.Visible = False

            DGVGlosa.Size = New System.Drawing.Size(415, 524)
            Size = New System.Drawing.Size(869, 660)
        End If
        If VELTEVIK_OpcionObra = 4 Then
            LblTitulo.Text = "Ingreso Avance Financiero"

            DGVGlosa.Columns("AvFisicoProy").Visible = False
            DGVGlosa.Columns("AvFisicoProyAcum").Visible = False
            DGVGlosa.Columns("AvFisicoReal").Visible = False
            DGVGlosa.Columns("AvFisicoRealAcum").Visible = False
            DGVGlosa.Columns("AvFinancieroProy").Visible = False
            DGVGlosa.Columns("AvFinancieroProyAcum").Visible = False
            DGVGlosa.Columns("AvFinancieroReal").Visible = True
            DGVGlosa.Columns("AvFinancieroRealAcum").Visible = True
            DGVGlosa.Columns("Prev_CumpProgPrev").Visible = False
            DGVGlosa.Columns("Prev_PorcTasaAccidente").Visible = False
            DGVGlosa.Columns("Prev_Masa").Visible = False
            DGVGlosa.Columns("Prev_NumAccidente").Visible = False
            DGVGlosa.Columns("Prev_NumAccidenteAcum").Visible = False
            DGVGlosa.Columns("Prev_DiasPerdidos").Visible = False
            DGVGlosa.Columns("Prev_DiasPerdidosAcum").Visible = False

            pnlAvFisicoProy.Visible = False
            pnlAvFisicoReal.Visible = False
            pnlAvFinancieroProy.Visible = False
            pnlAvFinancieroReal.Visible = True
            pnlPREV.Visible = False

            DGVGlosa.Size = New System.Drawing.Size(415, 524)
            Size = New System.Drawing.Size(869, 660)
        End If
        If VELTEVIK_OpcionObra = 5 Then
            LblTitulo.Text = "Estadisticas Prevencion de Riesgo"

            DGVGlosa.Columns("AvFisicoProy").Visible = False
            DGVGlosa.Columns("AvFisicoProyAcum").Visible = False
            DGVGlosa.Columns("AvFisicoReal").Visible = False
            DGVGlosa.Columns("AvFisicoRealAcum").Visible = False
            DGVGlosa.Columns("AvFinancieroProy").Visible = False
            DGVGlosa.Columns("AvFinancieroProyAcum").Visible = False
            DGVGlosa.Columns("AvFinancieroReal").Visible = False
            DGVGlosa.Columns("AvFinancieroRealAcum").Visible = False
            ' Prev_CumpProgPrev, Prev_PorcTasaAccidente and Prev_Masa have no Acum column; the two
            ' counts each have one, giving seven visible columns.
            DGVGlosa.Columns("Prev_CumpProgPrev").Visible = True
            DGVGlosa.Columns("Prev_PorcTasaAccidente").Visible = True
            DGVGlosa.Columns("Prev_Masa").Visible = True
            DGVGlosa.Columns("Prev_NumAccidente").Visible = True
            DGVGlosa.Columns("Prev_NumAccidenteAcum").Visible = True
            DGVGlosa.Columns("Prev_DiasPerdidos").Visible = True
            DGVGlosa.Columns("Prev_DiasPerdidosAcum").Visible = True

            pnlAvFisicoProy.Visible = False
            pnlAvFisicoReal.Visible = False
            pnlAvFinancieroProy.Visible = False
            pnlAvFinancieroReal.Visible = False
            pnlPREV.Visible = True

            ' To fit the seven columns, the grid widens from 415 to 910 pixels (495 more) and the
            ' form from 869 to 1360 (491 more); the heights stay 524 and 660.
            DGVGlosa.Size = New System.Drawing.Size(910, 524)
            Size = New System.Drawing.Size(1360, 660)
        End If
    End Sub
End Class
