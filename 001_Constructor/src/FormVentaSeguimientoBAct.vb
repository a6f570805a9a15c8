' Lists sales follow-up records from the stored procedure TORVEREX_VentaSeguimiento_BuscarAct,
' filtered by state, responsible user, contact, two date ranges and the global client, company and
' project values. On load the form fills the responsible combo, sets default filters and then
' searches, since Buscar reads those controls. A row is opened in FormVentaSeguimientoE through
' shared VELTEVIK_ globals, and afterwards the search reruns and scrolls back to that row through
' KeyBuscar. In selection mode the detail id is handed back in VELTEVIK_varstr1 and the form
' closes. Imprimir and ExportarExcel reuse the same filters or the same loaded table. Option
' Compare Text makes every string test here, such as the mode checks, case-insensitive.
Option Compare Text

Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class FormVentaSeguimientoBAct

    ''' <summary>
    ''' Mode the form was opened in. DGVBuscar_DoubleClick uses it to choose between returning the
    ''' row and editing it.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' IdSegDet of the last edited row. While it is non-empty, each Buscar moves the grid back to
    ''' that row.
    ''' </summary>
    Public KeyBuscar As String

    Private Sub FormBSoporteOnLine_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

    End Sub

    Private Sub FormBSoporteOnLine_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBSoporteOnLine_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Captured at load because Editar overwrites VELTEVIK_AccionActual with "Editar" before opening
        ' the edit dialog.
        MOD_AccionActual = VELTEVIK_AccionActual
        ' Cleared so the first search does not try to reposition the grid.
        KeyBuscar = ""
        ' The order matters: Buscar reads ComboResponsable, and Buscar also reads the state and
        ' date defaults that Inicia_campos sets, so both must run before it.
        Llena_comboResponsable()
        Inicia_campos()
        Buscar()
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Editar("Editar")
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Editar("Seleccionar")
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        If MOD_AccionActual = "Seleccionar" Then
            Editar("Seleccionar")
        Else
            Editar("Editar")
        End If
    End Sub

    ''' <summary>
    ''' Sets the action to "Nuevo" and key 0 before showing the edit dialog. Unlike Editar, it does
    ''' not reload the grid afterwards.
    ''' </summary>
    Private Sub Nuevo()

        Dim FormSoporte As New FormVentaSeguimientoE
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        FormSoporte.ShowDialog()
    End Sub

    ''' <summary>
    ''' Does nothing unless a current cell exists and is selected. Any Param other than "Editar" or
    ''' "Seleccionar" also does nothing. The edit dialog is created on every call but is shown only
    ''' for "Editar".
    ''' </summary>
    Private Sub Editar(ByVal Param As String)
        Dim FormSoporte As New FormVentaSeguimientoE

        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected = True Then
                If Param = "Editar" Then
                    VELTEVIK_AccionActual = "Editar"
                    ' The dialog reads two keys from globals: IdSegDet in VELTEVIK_LlaveActual2
                    ' and IdSeg in VELTEVIK_LlaveActual.
                    VELTEVIK_LlaveActual2 = DGVBuscar.Item("IdSegDet", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_LlaveActual = DGVBuscar.Item("IdSeg", DGVBuscar.CurrentCell.RowIndex).Value
                    KeyBuscar = DGVBuscar.Item("IdSegDet", DGVBuscar.CurrentCell.RowIndex).Value
                    FormSoporte.ShowDialog()
                    ' Runs after the modal dialog closes, so the grid shows the saved changes and
                    ' is positioned on KeyBuscar.
                    Buscar()
                    Exit Sub
                End If
                If Param = "Seleccionar" Then
                    ' Selection mode hands back only IdSegDet, through VELTEVIK_varstr1, and closes the
                    ' form.
                    VELTEVIK_varstr1 = DGVBuscar.Item("IdSegDet", DGVBuscar.CurrentCell.RowIndex).Value
                    Me.Close()
                    Exit Sub
                End If
            End If
        End If


    End Sub

    ''' <summary>
    ''' Runs the search with ten named parameters. Filter values are bound as parameter values
    ''' rather than joined into the SQL text. Each IIf yields the control's text, or "" when it is
    ''' empty. Dates are sent as the pickers' display text, so their format follows the pickers.
    ''' </summary>
    Private Sub Buscar()

        Dim Sql As String
        Dim DA As SqlDataAdapter
        Dim BS As New BindingSource
        Dim DT As New DataTable

        Abre_Coneccion(False)

        Sql = "exec TORVEREX_VentaSeguimiento_BuscarAct " & "@Cliente,@Empresa"
        Sql = Sql & ",@Estado"
        Sql = Sql & ",@Responsable"
        Sql = Sql & ",@Contacto"
        Sql = Sql & ",@FechaDesde"
        Sql = Sql & ",@FechaHasta"
        Sql = Sql & ",@AgendadoDesde"
        Sql = Sql & ",@AgendadoHasta"
        Sql = Sql & ",@Proyecto"

        DA = New SqlDataAdapter(Sql, Conn)
        DA.SelectCommand.Parameters.AddWithValue("@Cliente", "" & VELTEVIK_Cliente)
        DA.SelectCommand.Parameters.AddWithValue("@Empresa", "" & VELTEVIK_Empresa)
        DA.SelectCommand.Parameters.AddWithValue("@Estado", IIf(ComboEstado.SelectedItem <> "", ComboEstado.SelectedItem, ""))
        DA.SelectCommand.Parameters.AddWithValue("@Responsable", IIf(ComboResponsable.Text <> "", ComboResponsable.Text, ""))
        DA.SelectCommand.Parameters.AddWithValue("@Contacto", IIf(TxtContacto.Text <> "", TxtContacto.Text, ""))
        DA.SelectCommand.Parameters.AddWithValue("@FechaDesde", IIf(DTPDesde.Text <> "", DTPDesde.Text, ""))
        DA.SelectCommand.Parameters.AddWithValue("@FechaHasta", IIf(DTPHasta.Text <> "", DTPHasta.Text, ""))
        DA.SelectCommand.Parameters.AddWithValue("@AgendadoDesde", IIf(DTPAgendadoDesde.Text <> "", DTPAgendadoDesde.Text, ""))
        DA.SelectCommand.Parameters.AddWithValue("@AgendadoHasta", IIf(DTPAgendadoHasta.Text <> "", DTPAgendadoHasta.Text, ""))
        DA.SelectCommand.Parameters.AddWithValue("@Proyecto", "" & VELTEVIK_Proyecto)

        ' If Fill fails, the error is shown and DT stays empty. The grids are then bound to an
        ' empty table, and the connection is still closed below.
        Try
            DA.Fill(DT)
            BS.DataSource = DT
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        Cierra_Coneccion()

        ' Both grids share one DataTable, so the Excel export matches the rows on screen.
        DGVBuscar.DataSource = BS.DataSource
        Grilla.DataSource = BS.DataSource

        DGVBuscar.Refresh()
        ButtonEditar.Enabled = True

        ' BS.Find returns the row index for the key, or -1 if there is none. The grid is rebound
        ' to BS so that its Position becomes the current row. For example, a key found at index 12
        ' sets position 12 and scrolls row 12 to the top. Scrolling is skipped when the key is not
        ' found.
        If KeyBuscar <> "" Then
            Dim I As Integer = BS.Find("IdSegDet", KeyBuscar)
            BS.Position = I
            DGVBuscar.DataSource = BS
            If I >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = I
            End If
        End If

    End Sub

    Private Sub buscar2()

        Dim Sql As String
        Dim DA As SqlDataAdapter
        Dim BS As New BindingSource
        Dim DT As New DataTable

        Me.Cursor = Cursors.WaitCursor
        Abre_Coneccion(False)

        Sql = "exec TORVEREX_VentaSeguimiento_BuscarAct " & "@Cliente,@Empresa"
        Sql = Sql & ",@Estado"
        Sql = Sql & ",@Responsable"
        Sql = Sql & ",@Contacto"
        Sql = Sql & ",@FechaDesde"
        Sql = Sql & ",@FechaHasta"
        Sql = Sql & ",@AgendadoDesde"
        Sql = Sql & ",@AgendadoHasta"
        Sql = Sql & ",@Proyecto"

        DA = New SqlDataAdapter(Sql, Conn)
        DA.SelectCommand.Parameters.AddWithValue("@Cliente", "" & VELTEVIK_Cliente)
        DA.SelectCommand.Parameters.AddWithValue("@Empresa", "" & VELTEVIK_Empresa)
        DA.SelectCommand.Parameters.AddWithValue("@Estado", IIf(ComboEstado.SelectedItem <> "", ComboEstado.SelectedItem, ""))
        DA.SelectCommand.Parameters.AddWithValue("@Responsable", IIf(ComboResponsable.Text <> "", ComboResponsable.Text, ""))
        DA.SelectCommand.Parameters.AddWithValue("@Contacto", IIf(TxtContacto.Text <> "", TxtContacto.Text, ""))
        DA.SelectCommand.Parameters.AddWithValue("@FechaDesde", IIf(DTPDesde.Text <> "", DTPDesde.Text, ""))
        DA.SelectCommand.Parameters.AddWithValue("@FechaHasta", IIf(DTPHasta.Text <> "", DTPHasta.Text, ""))
        DA.SelectCommand.Parameters.AddWithValue("@AgendadoDesde", IIf(DTPAgendadoDesde.Text <> "", DTPAgendadoDesde.Text, ""))
        DA.SelectCommand.Parameters.AddWithValue("@AgendadoHasta", IIf(DTPAgendadoHasta.Text <> "", DTPAgendadoHasta.Text, ""))
        DA.SelectCommand.Parameters.AddWithValue("@Proyecto", "" & VELTEVIK_Proyecto)
        ' CommandTimeout is in seconds, so 5000 allows about 83 minutes before the query is
        ' aborted.
        DA.SelectCommand.CommandTimeout = 5000

        Me.Cursor = Cursors.WaitCursor

        Try
            DA.Fill(DT)
            BS.DataSource = DT
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.ToString)
        End Try

        Cierra_Coneccion()

    End Sub

    Private Sub Imprimir()
        Dim Rep As New ReportDocument
        Dim Info As ConnectionInfo
        Dim FormInf As New FormInformes
        Dim Tab As CrystalDecisions.CrystalReports.Engine.Table
        Dim Inf As TableLogOnInfo

        Try
            Rep.Load(VELTEVIK_RutaInformes + "\Lis_SeguimientoBAct.rpt") 'formulario rpt
            Rep.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

            Info = New ConnectionInfo
            For Each Tab In Rep.Database.Tables

                Info.ServerName = VELTEVIK_Conn_ftp
                Info.DatabaseName = VELTEVIK_Conn_bdatos
                Info.UserID = VELTEVIK_Conn_usuario
                Info.Password = VELTEVIK_Conn_clave

                Inf = Tab.LogOnInfo
                Inf.ConnectionInfo = Info
                Tab.ApplyLogOnInfo(Inf)

                Tab.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave

                ' Fully qualifies each table with the database name and the dbo schema, producing
                ' the form database.dbo.table.
                Tab.Location = VELTEVIK_Conn_bdatos & ".dbo." & Tab.Name

            Next


            Rep.SetParameterValue("@Cliente", VELTEVIK_Cliente)
            Rep.SetParameterValue("@Empresa", VELTEVIK_Empresa)
            Rep.SetParameterValue("@Estado", ComboEstado.Text.Trim)
            Rep.SetParameterValue("@Responsable", ComboResponsable.Text.Trim)
            Rep.SetParameterValue("@Contacto", TxtContacto.Text.Trim)
            Rep.SetParameterValue("@FechaDesde", DTPDesde.Value.ToString.Trim)
            Rep.SetParameterValue("@FechaHasta", DTPHasta.Value.ToString.Trim)
            Rep.SetParameterValue("@FAgendadaDesde", DTPAgendadoDesde.Value.ToString.Trim)
            Rep.SetParameterValue("@FAgendadaHasta", DTPAgendadoHasta.Value.ToString.Trim)
            Rep.SetParameterValue("@codproy", VELTEVIK_Proyecto)

            ' Wrapping the project in single quotes makes the formula a string literal, so project
            ' ABC becomes 'ABC'.
            Rep.DataDefinition.FormulaFields.Item("forProyecto").Text = "'" & VELTEVIK_Proyecto & "'"

            FormInf.CrystalReportViewer1.ReportSource = Rep
            FormInf.ShowDialog()

        Catch ex As Exception
            MessageBox.Show(ex.Message.Trim, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Finally
            FormInf.Dispose()
            Rep.Close()
            Rep.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' The state combo gets a blank entry followed by two values from estadolin. SelectedIndex 1
    ''' selects estadolin(0), so the first search is filtered on it. Picking the blank entry sends
    ''' "" for the state.
    ''' </summary>
    Private Sub Inicia_campos()
        ComboEstado.Items.Clear()
        ComboEstado.Items.Add("")
        ComboEstado.Items.Add(estadolin(0))
        ComboEstado.Items.Add(estadolin(1))
        ComboEstado.SelectedIndex = 1
        ' The range runs from January 1 of the year before VELTEVIK_Fecha to January 1 two years after
        ' it. For year Y that is 01/01/(Y-1) to 01/01/(Y+2). Day and month are both 01, so the
        ' string reads the same whatever the culture's day/month order.
        DTPAgendadoDesde.Value = "01/01/" & Year(VELTEVIK_Fecha) - 1
        DTPDesde.Value = "01/01/" & Year(VELTEVIK_Fecha) - 1

        DTPAgendadoHasta.Value = "01/01/" & Year(VELTEVIK_Fecha) + 2
        DTPHasta.Value = "01/01/" & Year(VELTEVIK_Fecha) + 2

        ButtonEditar.Enabled = True

        ' Full-row selection with no multiselect means clicking any cell selects its row. That
        ' satisfies the Selected check in Editar for exactly one row.
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
    End Sub


    ''' <summary>
    ''' Fills the responsible combo from the user search for the current client. The other two
    ''' procedure arguments are empty literals.
    ''' </summary>
    Private Sub Llena_comboResponsable()

        Dim Sql As String
        Dim DA As SqlDataAdapter
        Dim DT As New DataTable

        ' Nombre is declared before Fill, and Fill adds any other columns the procedure returns.
        ' Because Nombre is both the display and value member, Buscar sends the name text.
        DT.Columns.Add("Nombre", GetType(String))

        Sql = "exec TORVEREX_admin_usuarios_Buscar @Cliente,'',''"

        Try
            Abre_Coneccion(False)
            DA = New SqlDataAdapter(Sql, Conn)
            DA.SelectCommand.Parameters.AddWithValue("@Cliente", "" & VELTEVIK_Cliente)
            DA.Fill(DT)

            ComboResponsable.DataSource = DT
            ComboResponsable.DisplayMember = "Nombre"
            ComboResponsable.ValueMember = "Nombre"
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            Cierra_Coneccion()
        End Try

    End Sub

    ''' <summary>
    ''' Clearing FileName first means a cancelled dialog leaves it empty, so nothing is exported.
    ''' The export writes the contents of Grilla, which Buscar binds.
    ''' </summary>
    Private Sub ExportarExcel()

        SaveFile.FileName = ""

        SaveFile.ShowDialog()

        If SaveFile.FileName <> "" Then

            Exportador.Export(Grilla, SaveFile.FileName)
            MsgBox("Exportacion completa")

        End If

    End Sub

    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Imprimir()
    End Sub

    Private Sub ButtonExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExportar.Click
        ExportarExcel()
    End Sub

End Class
