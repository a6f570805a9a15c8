' Runs a crew pay calculation on the database for the period taken from VELTEVIK_Fecha, shows the
' results in grids, saves it, prints it as a report and exports a per-worker listing to a file.
' Load calls Inicia_campos, which fills the period, site and code boxes from VELTEVIK_ globals;
' every later query reads those boxes back, through Parametros_Calculo for calculation calls and
' through Parametros_Buscar for searches of saved runs. Calculation calls all run one procedure
' and differ only in the trailing literal argument and the crew number, so a click on a crew row
' re-runs it for that crew alone. Each query opens the shared connection with Abre_Coneccion and
' calls Cierra_Coneccion after its Try, so the close also runs when the query fails. Option
' Compare Text makes every string comparison in the file ignore case.
Option Compare Text
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Infragistics.Win.UltraWinGrid.ExcelExport
''' <summary>
''' Screen for sharing each crew's piece-work pay among its workers by base salary, for the site in
''' VELTEVIK_Obra. It reads and saves through the procedure torverex_tratocuadrilla_Calculobase and lists
''' saved runs through torverex_tratobase_calculadabuscar.
''' </summary>
Public Class FormEtratoCuadrillaSBase

    Public MOD_AccionActual As String
    Public MOD_LlaveActual As Object
    ''' <summary>
    ''' When KeyBuscar is nonzero, the fill methods look up the row whose IdTDetalle equals it and
    ''' scroll to that row; Load resets it to 0.
    ''' </summary>
    Public KeyBuscar, KeyBuscar1 As Long
    Public WModif_Detalle, WModif_Detalle1 As Boolean
    Public wppto As Long
    Public wprecio As Double
    Private Sub FormETrato_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call ClearMemory()
    End Sub


    Private Sub FormETrato_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The global action is copied before anything else, because ButtonAyudaAreaPartida_Click
        ' later overwrites VELTEVIK_AccionActual with "Seleccionar".
        MOD_AccionActual = VELTEVIK_AccionActual
        KeyBuscar = 0
        Inicia_campos()
        Llena_Campos()
    End Sub
    ''' <summary>
    ''' Resets the form to defaults for the current period. Load and ButtonNuevo both call it, so a
    ''' code chosen earlier is replaced and the totals go back to 0.
    ''' </summary>
    Private Sub Inicia_campos()
        Tabvistas.SelectedTab = TabVista
        ' The pay period comes from VELTEVIK_Fecha and the boxes are read-only. Only Inicia_campos sets
        ' them.
        txtmes.Text = Month(VELTEVIK_Fecha)
        txtano.Text = Year(VELTEVIK_Fecha)

        TxtCodigoVar.Text = ""
        TxtNombreVar.Text = ""
        ' Both dates start on the same day. They are later sent to the procedure and the report as
        ' the pickers' display text, not as date values.
        DTPFdesde.Text = VELTEVIK_Fecha
        DTPFhasta.Text = VELTEVIK_Fecha
        txtobra.Text = VELTEVIK_Obra
        TxtIdRTratos.Text = 0
        ' The code box is given a default value, so the calculation buttons work without opening
        ' the selection dialog. They all exit when this box is empty.
        TxtCodigoVar.Text = "P205"
        TxtNombreVar.Text = ""

        TxtSumaCantDetPer.Text = 0
        TxtTotalPer.Text = 0

        txtobra2.Text = VELTEVIK_Obra
        txtano2.Text = Year(VELTEVIK_Fecha)

        Dim Dt_meses As New DataTable
        ' Columns.Add with only a name creates a String column, so the month values are stored as
        ' the text "1" to "12". Llena_tratocabeza compares SelectedValue with "", and
        ' Parametros_Buscar converts it with Val.
        Dt_meses.Columns.Add("mes")

        For a As Integer = 1 To 12
            Dt_meses.Rows.Add(a)

        Next

        ComboMes.DataSource = Dt_meses
        ComboMes.DisplayMember = "Mes"
        ComboMes.ValueMember = "Mes"
        ComboMes.SelectedValue = Month(VELTEVIK_Fecha)

        ' Full-row, single selection makes the clicked cell count as selected. The CellClick
        ' handlers need CurrentCell.Selected to be true before they load a crew.
        DGVUbicac.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVUbicac.MultiSelect = False

        DGVTrateros.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVTrateros.MultiSelect = False

        dgvcalccabeza.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dgvcalccabeza.MultiSelect = False

        dgvcaldetalle.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dgvcaldetalle.MultiSelect = False

        lblobra.Text = VELTEVIK_NombreCR.Trim
        LabelObra2.Text = VELTEVIK_NombreCR.Trim
    End Sub
    ''' <summary>
    ''' Only n = 1, 2 and 3 change the controls; any other value leaves them as they are.
    ''' ButtonNuevo is its only caller here, and it passes 1.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)
        Dim wcod_funcion As String = "F11"
        If n = 1 Then 'nuevo
            PanelCabeza.Enabled = True

            ButtonGrabar.Enabled = True

            ButtonNuevo.Enabled = False

            LblAccion.Text = "Creando..."

        ElseIf n = 2 Then 'editar

            PanelCabeza.Enabled = True

            ButtonGrabar.Enabled = True


            ButtonNuevo.Enabled = Valida_Usuario(wcod_funcion, 2)

            LblAccion.Text = "Editando..."
        ElseIf n = 3 Then 'vista

            PanelCabeza.Enabled = False

            ButtonGrabar.Enabled = False


            ButtonNuevo.Enabled = Valida_Usuario(wcod_funcion, 2)
            LblAccion.Text = "Vista"
        End If

    End Sub
    Private Sub Llena_Campos()

    End Sub
    ''' <summary>
    ''' Adds the nine parameters named in the exec strings; the trailing literal in those strings is
    ''' not a parameter. Concatenating with "" turns a Nothing global into an empty string, and Val
    ''' turns non-numeric text into 0, for example "2024x" gives 2024.
    ''' </summary>
    Private Sub Parametros_Calculo(ByVal cmd As SqlCommand, ByVal cuadrilla As Integer)
        cmd.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        cmd.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        cmd.Parameters.AddWithValue("@obra", VELTEVIK_Obra & "")
        cmd.Parameters.AddWithValue("@fechadesde", DTPFdesde.Text)
        cmd.Parameters.AddWithValue("@fechahasta", DTPFhasta.Text)
        cmd.Parameters.AddWithValue("@mes", Val(txtmes.Text))
        cmd.Parameters.AddWithValue("@ano", Val(txtano.Text))
        cmd.Parameters.AddWithValue("@codvar", TxtCodigoVar.Text)
        cmd.Parameters.AddWithValue("@cuadrilla", cuadrilla)
    End Sub
    ''' <summary>
    ''' Month comes from ComboMes and year from txtano. Inicia_campos fills txtano with the same
    ''' year as txtano2.
    ''' </summary>
    Private Sub Parametros_Buscar(ByVal cmd As SqlCommand, ByVal cuadrilla As Integer)
        cmd.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        cmd.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        cmd.Parameters.AddWithValue("@obra", VELTEVIK_Obra & "")
        cmd.Parameters.AddWithValue("@mes", Val(ComboMes.SelectedValue))
        cmd.Parameters.AddWithValue("@ano", Val(txtano.Text))
        cmd.Parameters.AddWithValue("@cuadrilla", cuadrilla)
    End Sub
    ''' <summary>
    ''' Fills DGVUbicac with the procedure's rows for one crew, using trailing argument 2.
    ''' </summary>
    Private Sub Llena_Detalle(ByVal cuadrilla As Integer)
        If TxtCodigoVar.Text <> "" Then
            Try
                Abre_Coneccion(False)

                Dim dta2 As New SqlDataAdapter("exec torverex_tratocuadrilla_Calculobase @cliente,@empresa,@obra,@fechadesde,@fechahasta,@mes,@ano,@codvar,@cuadrilla,2", Conn)
                Parametros_Calculo(dta2.SelectCommand, cuadrilla)

                Dim casadetail2 As New BindingSource()

                Dim Dt2 As New DataTable
                dta2.SelectCommand.CommandTimeout = 15000
                dta2.Fill(Dt2)
                casadetail2.DataSource = Dt2
                ' The grid is first bound to the bare table. It is rebound to the BindingSource
                ' only when a key is searched, so that Position selects the found row.
                DGVUbicac.DataSource = casadetail2.DataSource

                If KeyBuscar <> 0 Then
                    Dim pos2 As Integer

                    pos2 = casadetail2.Find("IdTDetalle", KeyBuscar)
                    casadetail2.Position = pos2
                    DGVUbicac.DataSource = casadetail2
                    ' Find returns -1 when no row matches. The check skips the scroll in that
                    ' case, because a negative FirstDisplayedScrollingRowIndex is not accepted.
                    If pos2 >= 0 Then
                        DGVUbicac.FirstDisplayedScrollingRowIndex = pos2
                    End If
                End If

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
            ' The Catch swallows errors, so this close runs on success and on failure alike.
            Cierra_Coneccion()
        End If
    End Sub
    ''' <summary>
    ''' Shows one row per crew in DGVTrateros, with crew 0 and trailing argument 1. DGVUbicac is
    ''' emptied first so details from an earlier run don't sit beside a new summary.
    ''' </summary>
    Private Sub Llena_Resumen()
        If TxtCodigoVar.Text <> "" Then

            DGVUbicac.DataSource = Nothing
            DGVUbicac.Refresh()
            Try
            Abre_Coneccion(False)
            Dim dta As New SqlDataAdapter("exec torverex_tratocuadrilla_Calculobase @cliente,@empresa,@obra,@fechadesde,@fechahasta,@mes,@ano,@codvar,@cuadrilla,1", Conn)
            Parametros_Calculo(dta.SelectCommand, 0)
            dta.SelectCommand.CommandTimeout = 1000
            Dim casadetail As New BindingSource()
            Dim dt As New DataTable
            ' This second timeout setting overrides the 1000 above, so the query may run for 15000
            ' seconds.
            dta.SelectCommand.CommandTimeout = 15000
            dta.Fill(dt)
            ' A run with no rows still binds the empty table, which clears the grid, after the
            ' message.
            If dt.Rows.Count = 0 Then
                MsgBox("No se encontro registros")
            End If
            casadetail.DataSource = dt

            DGVTrateros.DataSource = casadetail.DataSource

            If KeyBuscar <> 0 Then
                Dim pos As Integer

                pos = casadetail.Find("IdTDetalle", KeyBuscar)
                casadetail.Position = pos
                DGVTrateros.DataSource = casadetail

                If pos >= 0 Then
                    DGVTrateros.FirstDisplayedScrollingRowIndex = pos
                End If
            End If

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
            Cierra_Coneccion()
        End If
    End Sub
    ''' <summary>
    ''' Lists saved runs in dgvcalccabeza for the chosen month and year, passing crew 0.
    ''' </summary>
    Private Sub Llena_tratocabeza()

        If ComboMes.SelectedValue = "" Then
            Exit Sub
        End If

        Try
        Abre_Coneccion(False)

        Dim dta As New SqlDataAdapter("exec torverex_tratobase_calculadabuscar @cliente,@empresa,@obra,@mes,@ano,@cuadrilla", Conn)
        Parametros_Buscar(dta.SelectCommand, 0)
        dta.SelectCommand.CommandTimeout = 15000

        Dim casadetail As New BindingSource()
        Dim dt As New DataTable
        dta.Fill(dt)
        If dt.Rows.Count = 0 Then
            MsgBox("No se encontro registros")
        End If
        casadetail.DataSource = dt

        dgvcalccabeza.DataSource = casadetail.DataSource

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Cierra_Coneccion()

    End Sub
    ''' <summary>
    ''' Fills dgvcaldetalle with the saved results for one crew. Unlike the header search, no
    ''' message is shown when no rows come back.
    ''' </summary>
    Private Sub Llena_tratodetalle(ByVal Cuadrilla As Integer)
        Try
            Abre_Coneccion(False)

            Dim dta As New SqlDataAdapter("exec torverex_tratobase_calculadabuscar @cliente,@empresa,@obra,@mes,@ano,@cuadrilla", Conn)
            Parametros_Buscar(dta.SelectCommand, Cuadrilla)
            Dim casadetail As New BindingSource()
            Dim dt As New DataTable
            dta.SelectCommand.CommandTimeout = 15000
            dta.Fill(dt)
            casadetail.DataSource = dt

            dgvcaldetalle.DataSource = casadetail.DataSource

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Cierra_Coneccion()
    End Sub
    Private Sub Grabar()

    End Sub


    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim pasa As Boolean = True

        If TxtCodigoVar.Text = "" Then

            MsgBox("Debe agregar Area/Partida.")

            pasa = False

        End If


        If pasa Then

            Grabar()

        End If

    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        If VELTEVIK_Obra = "" Then
            MsgBox("Debe seleccionar Obra.")
            Exit Sub
        End If


        ' The action is set before Inicia_campos, which resets every box to its defaults.
        MOD_AccionActual = "Nuevo"
        Inicia_campos()
        Llena_Campos()

        Activa_Campos(1)
    End Sub

    ''' <summary>
    ''' The selection form exchanges values through VELTEVIK_ globals. They are cleared first, so if the
    ''' dialog leaves them unset the code box ends up empty. The calculation methods then do
    ''' nothing, because they require a code.
    ''' </summary>
    Private Sub ButtonAyudaAreaPartida_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaVariables.Click
        Dim f As FormBRemVariables = New FormBRemVariables
        VELTEVIK_AccionActual = "Seleccionar"

        ' Month and year go to the dialog through VELTEVIK_LlaveActual3 and VELTEVIK_LlaveActual2.
        VELTEVIK_LlaveActual3 = txtmes.Text
        VELTEVIK_LlaveActual2 = txtano.Text
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""


        f.ShowDialog()
        TxtCodigoVar.Text = VELTEVIK_varstr2
        TxtNombreVar.Text = VELTEVIK_varstr1
    End Sub

    Private Sub TxtPrecioPpto_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TxtCantRecurso_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ButtonInicPartida_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btn_calcular1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_calcular1.Click

        ' Llena_Resumen only reads through the procedure. Saving is done separately by
        ' ButtonGrabar.
        If MsgBox("Este proceso solo genera una vista previa del Calulo. Desea Continuar?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            Llena_Resumen()
        End If

    End Sub

    ''' <summary>
    ''' Wired to CellClick. The clicked row's CCuadrilla value becomes the crew, for example "7"
    ''' gives Llena_Detalle(7).
    ''' </summary>
    Private Sub DGVTrateros_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVTrateros.CellClick
        If Not IsNothing(DGVTrateros.CurrentCell) Then
            If DGVTrateros.CurrentCell.Selected Then
                Dim wcuadrilla As Integer = 0
                wcuadrilla = Val(DGVTrateros.Item("CCuadrilla", DGVTrateros.CurrentCell.RowIndex).Value)
                Llena_Detalle(wcuadrilla)
            End If
        End If
    End Sub


    Private Sub ButtonGrabar_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        If TxtCodigoVar.Text = "" Then
            MsgBox("Debe agregar Area/Partida.")
            Exit Sub
        End If
        Try
            Abre_Coneccion(False)

            Dim THCP As New SqlCommand("torverex_tratocuadrilla_Calculobase", Conn)

            THCP.CommandType = CommandType.StoredProcedure
            THCP.CommandTimeout = 15000

            Dim cliente As New SqlParameter("@cliente", SqlDbType.VarChar, 10)

            cliente.Value = VELTEVIK_Cliente

            THCP.Parameters.Add(cliente)

            Dim empresa As New SqlParameter("@empresa", SqlDbType.VarChar, 10)

            empresa.Value = VELTEVIK_Empresa

            THCP.Parameters.Add(empresa)

            Dim var_obra As New SqlParameter("@obra", SqlDbType.VarChar, 10)

            var_obra.Value = VELTEVIK_Obra

            THCP.Parameters.Add(var_obra)

            Dim var_fechadesde As New SqlParameter("@fechadesde", SqlDbType.VarChar, 10)

            var_fechadesde.Value = DTPFdesde.Text

            THCP.Parameters.Add(var_fechadesde)


            Dim var_fechahasta As New SqlParameter("@fechahasta", SqlDbType.VarChar, 10)

            var_fechahasta.Value = DTPFhasta.Text

            THCP.Parameters.Add(var_fechahasta)

            Dim var_mes As New SqlParameter("@mes", SqlDbType.Int)

            var_mes.Value = Val(txtmes.Text)

            THCP.Parameters.Add(var_mes)


            Dim var_Ano As New SqlParameter("@ano", SqlDbType.Int)

            var_Ano.Value = Val(txtano.Text)

            THCP.Parameters.Add(var_Ano)


            Dim var_codvar As New SqlParameter("@codvar", SqlDbType.VarChar, 10)

            var_codvar.Value = TxtCodigoVar.Text

            THCP.Parameters.Add(var_codvar)


            Dim var_cuadrilla As New SqlParameter("@CUADRILLA", SqlDbType.Int)

            var_cuadrilla.Value = 0

            THCP.Parameters.Add(var_cuadrilla)


            Dim var_Aplicrel As New SqlParameter("@vista", SqlDbType.Int)

            var_Aplicrel.Value = 3

            THCP.Parameters.Add(var_Aplicrel)

            Dim lee As SqlDataReader

            lee = THCP.ExecuteReader

            ' The message appears once ExecuteReader returns without an exception. Failures show
            ' ex.ToString, stack trace included, rather than only the message.
            MsgBox("Se Guardo Calculo segun parametros.")

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If TxtCodigoVar.Text = "" Then
            MsgBox("Ingrese Variable Sueldo Base")
            Exit Sub
        End If
        Dim myReportDocument As ReportDocument
        Dim myTable As CrystalDecisions.CrystalReports.Engine.Table
        Dim myTables As CrystalDecisions.CrystalReports.Engine.Tables
        Dim myConnectionInfo As CrystalDecisions.Shared.ConnectionInfo
        Dim myTableLogonInfo As CrystalDecisions.Shared.TableLogOnInfo

        myReportDocument = New ReportDocument
        Dim form_Visor As FormInformes = New FormInformes()
        Try

            myReportDocument.Load(VELTEVIK_RutaInformes & "\Rem_TratoSueldoBase.rpt")

            ' SetDatabaseLogon sets the logon for the whole document. The loop below also applies
            ' it to each table, together with the table's location.
            myReportDocument.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

            myConnectionInfo = New ConnectionInfo

            myTables = myReportDocument.Database.Tables

            ' Each table gets the current logon, and its location is re-pointed to
            ' VELTEVIK_Conn_bdatos.dbo.<table>. The report then reads from the configured database
            ' instead of the one stored in the .rpt file.
            For Each myTable In myTables
                myConnectionInfo.ServerName = VELTEVIK_Conn_ftp
                myConnectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
                myConnectionInfo.UserID = VELTEVIK_Conn_usuario
                myConnectionInfo.Password = VELTEVIK_Conn_clave

                myTableLogonInfo = myTable.LogOnInfo
                myTableLogonInfo.ConnectionInfo = myConnectionInfo
                myTable.ApplyLogOnInfo(myTableLogonInfo)
                myTable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                myTable.Location = VELTEVIK_Conn_bdatos & ".dbo." & myTable.Name


            Next

            ' The parameter names must match those defined in the .rpt file, or SetParameterValue
            ' throws and the Catch shows the message.
            myReportDocument.SetParameterValue("@cliente", VELTEVIK_Cliente)
            myReportDocument.SetParameterValue("@empresa", VELTEVIK_Empresa)
            myReportDocument.SetParameterValue("@obra", VELTEVIK_Obra)
            myReportDocument.SetParameterValue("@fechadesde", DTPFdesde.Text)
            myReportDocument.SetParameterValue("@fechahasta", DTPFhasta.Text)
            myReportDocument.SetParameterValue("@mes", txtmes.Text)
            myReportDocument.SetParameterValue("@ano", txtano.Text)
            myReportDocument.SetParameterValue("@Codvar", TxtCodigoVar.Text)
            myReportDocument.SetParameterValue("@CUADRILLA", 0)
            myReportDocument.SetParameterValue("@vista", 22)
            form_Visor.CrystalReportViewer1.ReportSource = myReportDocument

            form_Visor.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim f As FormAAyuda = New FormAAyuda
        ' The help form picks its topic from VELTEVIK_LlaveActual, so the key must match this form's
        ' name.
        VELTEVIK_LlaveActual = "FormEtratoCuadrillaSBase"
        f.Show()
    End Sub
    ''' <summary>
    ''' Fills Grilla1 with the per-worker listing, using crew 0 and trailing argument 60. It is used
    ''' only before an export.
    ''' </summary>
    Private Sub Llena_DetallePorFicha()
        If TxtCodigoVar.Text = "" Then
            MsgBox("Debe agregar Codigo Valido.")
            Exit Sub
        End If

        Try
            Cursor = Cursors.WaitCursor
            Abre_Coneccion(False)
            Dim dta As New SqlDataAdapter("exec torverex_tratocuadrilla_Calculobase @cliente,@empresa,@obra,@fechadesde,@fechahasta,@mes,@ano,@codvar,@cuadrilla,60", Conn)
            Parametros_Calculo(dta.SelectCommand, 0)
            Dim casadetail As New BindingSource()
            Dim dt As New DataTable
            dta.SelectCommand.CommandTimeout = 15000
            dta.Fill(dt)
            casadetail.DataSource = dt

            Grilla1.DataSource = casadetail.DataSource

            If KeyBuscar <> 0 Then
                Dim pos As Integer

                pos = casadetail.Find("IdTDetalle", KeyBuscar)
                casadetail.Position = pos
                DGVUbicac.DataSource = casadetail
                If pos >= 0 Then
                    DGVUbicac.FirstDisplayedScrollingRowIndex = pos
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Cierra_Coneccion()
        ' The cursor is restored after the swallowed Catch, so it also returns to default when the
        ' query fails.
        Cursor = Cursors.Default
    End Sub
    Private Sub EXPORTAR()

        ' The name is cleared first, so cancelling the dialog leaves it empty and nothing is
        ' exported.
        SaveFile.FileName = ""
        SaveFile.ShowDialog()
        If SaveFile.FileName <> "" Then
            Exportador.Export(Grilla1, SaveFile.FileName)
            MsgBox("Exportacion completa")
        End If

    End Sub

    Private Sub ButtonExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExportar.Click

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Grilla1 is cleared first so the check below can tell whether a table was bound. With an
        ' empty code or a failed query it stays Nothing and nothing is exported; a result with
        ' zero rows is still bound and exported.
        Grilla1.DataSource = Nothing
        Llena_DetallePorFicha()
        If Grilla1.DataSource IsNot Nothing Then Call EXPORTAR()
    End Sub

    ''' <summary>
    ''' Wired to CellClick. It reads the crew from the txtcolnumcuadrilla column, and any error
    ''' while reading or loading is shown with a fixed prefix.
    ''' </summary>
    Private Sub dgvcalccabeza_DoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvcalccabeza.CellClick
        Try
            If Not IsNothing(dgvcalccabeza.CurrentCell) Then
                If dgvcalccabeza.CurrentCell.Selected Then

                    Dim wcuadrilla As Integer = 0

                    wcuadrilla = Val(dgvcalccabeza.Item("txtcolnumcuadrilla", dgvcalccabeza.CurrentCell.RowIndex).Value)
                    Llena_tratodetalle(wcuadrilla)

                End If
            End If
        Catch ex As Exception
            MsgBox("No es posible recuperar datos. " & ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The search uses ComboMes for the month, so the results can differ from the month in txtmes.
    ''' </summary>
    Private Sub btnbuscar2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnbuscar2.Click
        Llena_tratocabeza()
    End Sub
End Class
