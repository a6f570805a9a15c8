' Lists EP assignment headers for approval, filtered by client, company, project, date range,
' requester, state and user, and lets the logged-in user approve or edit the selected row. Load
' copies the current action, clears KeyBuscar, fills the filters through Inicia_campos (which
' calls Llena_Obras) and then loads the grid with Buscar. Aprobar writes today's date into each
' approval slot held by the current user, sends all four user/date pairs to a stored procedure,
' reloads the grid and then updates the header state. Editar stores the selected key in shared
' variables, opens the edit dialog modally and reloads the grid, scrolling back to that row.
' Option Compare Text makes the string = comparisons case-insensitive, so a user name such as
' "jperez" matches "JPerez".
Option Compare Text

Imports System.Data.SqlClient


Public Class FormAAsignaEP
    Public MOD_AccionActual As String
    ''' <summary>
    ''' IdEpAdmin of the row that Buscar should make current and scroll to after rebinding; zero
    ''' means no row is restored.
    ''' </summary>
    Public KeyBuscar As Long
    Private Sub FormAAsignaEP_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    Private Sub FormAAsignaEP_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'Descarga la instancia del form para que no quede residente en memoria y se muestren datos de carga antigua
        ClearMemory()
    End Sub

    Private Sub FormAAsignaEP_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The action is copied at load because Editar later overwrites VELTEVIK_AccionActual.
        MOD_AccionActual = VELTEVIK_AccionActual
        ' Zero makes this first Buscar skip the repositioning step.
        KeyBuscar = 0
        ' Must run before Buscar, because Buscar builds its parameters from the filter controls
        ' that this fills.
        Inicia_campos()
        Buscar()
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        Editar()
    End Sub
    ''' <summary>
    ''' Acts only when a current cell exists and is selected; with full-row single selection that
    ''' means exactly one row. The grid row is used as a staging area: matching Fecha cells are
    ''' overwritten and then read back into the parameters. For example, if the user appears as
    ''' Usuario2 and Usuario4, only Fecha2 and Fecha4 get today's date, and Fecha1 and Fecha3 keep
    ''' the values they already had.
    ''' </summary>
    Private Sub Aprobar()
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                If DGVBuscar.Item("Usuario1", DGVBuscar.CurrentCell.RowIndex).Value = VELTEVIK_Usuario Then
                    ' FormatDateTime with ShortDate produces text in the machine's short date
                    ' format, which is then sent as VarChar(10).
                    DGVBuscar.Item("Fecha1", DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now, DateFormat.ShortDate)
                End If
                If DGVBuscar.Item("Usuario2", DGVBuscar.CurrentCell.RowIndex).Value & "" = VELTEVIK_Usuario Then
                    DGVBuscar.Item("Fecha2", DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now, DateFormat.ShortDate)
                End If
                If DGVBuscar.Item("Usuario3", DGVBuscar.CurrentCell.RowIndex).Value & "" = VELTEVIK_Usuario Then
                    DGVBuscar.Item("Fecha3", DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now, DateFormat.ShortDate)
                End If
                If DGVBuscar.Item("Usuario4", DGVBuscar.CurrentCell.RowIndex).Value & "" = VELTEVIK_Usuario Then
                    DGVBuscar.Item("Fecha4", DGVBuscar.CurrentCell.RowIndex).Value = FormatDateTime(Now, DateFormat.ShortDate)
                End If
                ' Key, contract number and project are kept here because Buscar() rebinds the grid,
                ' after which the current row may no longer be this one.
                Dim _Llave As Int64 = CLng(DGVBuscar.Item("IdEpAdmin", DGVBuscar.CurrentCell.RowIndex).Value)
                Dim _NroDoc As String = DGVBuscar.Item("NroContrato", DGVBuscar.CurrentCell.RowIndex).Value.ToString
                Dim _Obra As String = DGVBuscar.Item("Obra", DGVBuscar.CurrentCell.RowIndex).Value.ToString
                ' Any failure from here to the refresh closes the connection, shows the full
                ' exception text and leaves the sub, so the header state is not changed.
                Try
                    Abre_Coneccion(False)
                    Dim Queryb As New SqlCommand("TORVEREX_mestadosaprob_Aprobar", Conn)
                    Dim ParamCliente As SqlParameter
                    Dim Paramempresa As SqlParameter
                    Dim ParamTipoDoc As SqlParameter
                    Dim ParamNrodoc As SqlParameter
                    Dim Paramusuario1 As SqlParameter
                    Dim Paramusuario2 As SqlParameter
                    Dim Paramusuario3 As SqlParameter
                    Dim Paramusuario4 As SqlParameter
                    Dim Paramfecha1 As SqlParameter
                    Dim Paramfecha2 As SqlParameter
                    Dim Paramfecha3 As SqlParameter
                    Dim Paramfecha4 As SqlParameter

                    Queryb.CommandType = CommandType.StoredProcedure
                    ParamCliente = New SqlParameter("@cliente", SqlDbType.VarChar, 10)
                    ParamCliente.Value = VELTEVIK_Cliente
                    Queryb.Parameters.Add(ParamCliente)

                    Paramempresa = New SqlParameter("@empresa", SqlDbType.VarChar, 10)
                    Paramempresa.Value = VELTEVIK_Empresa
                    Queryb.Parameters.Add(Paramempresa)

                    ParamTipoDoc = New SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
                    ' The document type is a fixed literal, the same one later passed to
                    ' Cambia_Estado_CabezaForm1.
                    ParamTipoDoc.Value = "Asignacion EP"
                    Queryb.Parameters.Add(ParamTipoDoc)

                    ParamNrodoc = New SqlParameter("@nrodoc", SqlDbType.BigInt)
                    ' This is the same IdEpAdmin value held in _Llave; it is read here before
                    ' Buscar rebinds the grid.
                    ParamNrodoc.Value = DGVBuscar("IdEpAdmin", DGVBuscar.CurrentCell.RowIndex).Value
                    Queryb.Parameters.Add(ParamNrodoc)

                    Paramusuario1 = New SqlParameter("@usuario1", SqlDbType.VarChar, 20)
                    Paramusuario1.Value = DGVBuscar("Usuario1", DGVBuscar.CurrentCell.RowIndex).Value
                    Queryb.Parameters.Add(Paramusuario1)

                    Paramusuario2 = New SqlParameter("@usuario2", SqlDbType.VarChar, 20)
                    Paramusuario2.Value = DGVBuscar("Usuario2", DGVBuscar.CurrentCell.RowIndex).Value
                    Queryb.Parameters.Add(Paramusuario2)

                    Paramusuario3 = New SqlParameter("@usuario3", SqlDbType.VarChar, 20)
                    Paramusuario3.Value = DGVBuscar("Usuario3", DGVBuscar.CurrentCell.RowIndex).Value
                    Queryb.Parameters.Add(Paramusuario3)

                    Paramusuario4 = New SqlParameter("@usuario4", SqlDbType.VarChar, 20)
                    Paramusuario4.Value = DGVBuscar("Usuario4", DGVBuscar.CurrentCell.RowIndex).Value
                    Queryb.Parameters.Add(Paramusuario4)

                    Paramfecha1 = New SqlParameter("@fecha1", SqlDbType.VarChar, 10)
                    Paramfecha1.Value = DGVBuscar("Fecha1", DGVBuscar.CurrentCell.RowIndex).Value
                    Queryb.Parameters.Add(Paramfecha1)

                    Paramfecha2 = New SqlParameter("@fecha2", SqlDbType.VarChar, 10)
                    Paramfecha2.Value = DGVBuscar("Fecha2", DGVBuscar.CurrentCell.RowIndex).Value
                    Queryb.Parameters.Add(Paramfecha2)

                    Paramfecha3 = New SqlParameter("@fecha3", SqlDbType.VarChar, 10)
                    Paramfecha3.Value = DGVBuscar("Fecha3", DGVBuscar.CurrentCell.RowIndex).Value
                    Queryb.Parameters.Add(Paramfecha3)

                    Paramfecha4 = New SqlParameter("@fecha4", SqlDbType.VarChar, 10)
                    Paramfecha4.Value = DGVBuscar("Fecha4", DGVBuscar.CurrentCell.RowIndex).Value
                    Queryb.Parameters.Add(Paramfecha4)

                    ' The procedure is run through a reader that is closed at once without reading
                    ' any rows.
                    Dim drb As SqlDataReader = Queryb.ExecuteReader()
                    drb.Close()
                    ' The connection is closed before Buscar, which opens it again on its own.
                    Cierra_Coneccion()
                    Buscar()
                Catch ex As Exception
                    Cierra_Coneccion()
                    MsgBox(ex.ToString)
                    Exit Sub
                End Try

                ' This runs after the Try block and uses the values kept before the refresh. The
                ' project passed is the row's Obra column, whatever the project filter holds.
                Cambia_Estado_CabezaForm1(VELTEVIK_Cliente, VELTEVIK_Empresa, _Obra, "Asignacion EP", _Llave, aEstadoAprobado(2), "Asignacion EP", _NroDoc)

            End If
        End If


    End Sub  'Fin Sub Aprobar
    ''' <summary>
    ''' Builds an exec string with named placeholders and binds each one with AddWithValue; an empty
    ''' filter is sent as an empty string rather than being left out. A Fill error is shown in a
    ''' message box, and the grid is still bound to the table, which may then be empty.
    ''' </summary>
    Private Sub Buscar()
        'busca los documentos en la forma cabeza
        Dim StrSql As String
        Dim da As SqlDataAdapter
        Dim BS As New BindingSource
        Dim DT As New DataTable

        Abre_Coneccion(False)
        StrSql = "exec TORVEREX_epAdminCabeza_Aprobar @cliente,@empresa"
        StrSql = StrSql & ",@obra"
        StrSql = StrSql & ",@desde"
        StrSql = StrSql & ",@hasta"
        StrSql = StrSql & ",@solicita"
        StrSql = StrSql & ",@estado"
        StrSql = StrSql & ",@usuario"

        da = New SqlDataAdapter(StrSql, Conn)
        ' The timeout is in seconds, so a slow query may run for up to 1000 seconds before it
        ' fails.
        da.SelectCommand.CommandTimeout = 1000
        da.SelectCommand.Parameters.AddWithValue("@cliente", "" & VELTEVIK_Cliente)
        da.SelectCommand.Parameters.AddWithValue("@empresa", "" & VELTEVIK_Empresa)
        da.SelectCommand.Parameters.AddWithValue("@obra", IIf(ComboObra.Text <> "", ComboObra.Text, ""))
        ' CStr turns the picker dates into text in the current culture's format, so the procedure
        ' receives dates as strings.
        da.SelectCommand.Parameters.AddWithValue("@desde", IIf(CStr(DTPDesde.Value) <> "", CStr(DTPDesde.Value), ""))
        da.SelectCommand.Parameters.AddWithValue("@hasta", IIf(CStr(DTPHasta.Value) <> "", CStr(DTPHasta.Value), ""))
        da.SelectCommand.Parameters.AddWithValue("@solicita", IIf(TxtSolicita.Text <> "", TxtSolicita.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@estado", IIf(ComboEstadoEP.Text <> "", ComboEstadoEP.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@usuario", "" & VELTEVIK_Usuario)
        Try
            da.Fill(DT)
            BS.DataSource = DT
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()

        ' Binding straight to the DataTable leaves no position to restore; the BindingSource is
        ' bound only when a key has to be found again.
        DGVBuscar.DataSource = BS.DataSource
        DGVBuscar.Refresh()

        If KeyBuscar <> 0 Then
            Dim Index As Integer
            ' Find returns -1 when the key is no longer in the results, for example when the row
            ' was approved and dropped out of the filter; the scroll below is then skipped.
            Index = BS.Find("IdEpAdmin", KeyBuscar)
            BS.Position = Index
            DGVBuscar.DataSource = BS
            If Index >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = Index
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets every filter to its default and prepares the state list and the grid before the first
    ''' search.
    ''' </summary>
    Private Sub Inicia_campos()
        TxtUsuario.Text = VELTEVIK_Usuario
        TxtSolicita.Text = ""
        ComboObra.Text = ""
        ComboEstadoEP.Text = ""

        ' The fixed lower bound "01/01/2000" parses to the same date in day-first and month-first
        ' cultures.
        DTPDesde.Value = CDate("01/01/2000")
        DTPHasta.Value = VELTEVIK_Fecha

        'Prepara elementos en panel Documentos
        ComboEstadoEP.Items.Clear()
        ' The leading empty entry, selected below, sends an empty @estado, meaning no state
        ' filter.
        ComboEstadoEP.Items.Add("")
        ComboEstadoEP.Items.Add(aEstadoDoc(0))
        ComboEstadoEP.Items.Add(aEstadoDoc(1))
        ComboEstadoEP.Items.Add(aEstadoDoc(2))
        ComboEstadoEP.SelectedIndex = 0

        ' The project list is bound first, so the Text set below can match one of the loaded
        ' projects.
        Llena_Obras()

        ComboObra.Text = VELTEVIK_Obra

        'Prepara el datagridview
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        ' With single full-row selection, CurrentCell.Selected means the whole current row is
        ' selected, which is the check that Aprobar and Editar make.
        DGVBuscar.MultiSelect = False

        ' The project label and column header take the name held in VELTEVIK_NombreCR.
        LabelObra.Text = VELTEVIK_NombreCR.Trim
        For Each colum As DataGridViewColumn In DGVBuscar.Columns
            If colum.Name = "Obra" Then
                colum.HeaderText = VELTEVIK_NombreCR.Trim
            End If
        Next

    End Sub
    ''' <summary>
    ''' Loads the project list for the current client and company, passing the three trailing
    ''' arguments as fixed literals. If Fill fails, Ds has no "obras" table, Tables returns Nothing
    ''' and the combo is left without data.
    ''' </summary>
    Private Sub Llena_Obras()
        Dim Ds As New DataSet
        Dim Da As SqlDataAdapter
        Dim StrSql As String
        StrSql = "exec TORVEREX_mobras_buscar @cliente,@empresa,'','','Si'"
        Abre_Coneccion(False)
        Da = New SqlDataAdapter(StrSql, Conn)
        Da.SelectCommand.Parameters.AddWithValue("@cliente", "" & VELTEVIK_Cliente)
        Da.SelectCommand.Parameters.AddWithValue("@empresa", "" & VELTEVIK_Empresa)
        Try
            Da.Fill(Ds, "obras")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Me.ComboObra.DataSource = Ds.Tables("obras")
        ' Display and value both use the Obra column, so ComboObra.Text is the project value that
        ' Buscar sends as @obra.
        Me.ComboObra.DisplayMember = "Obra"
        Me.ComboObra.ValueMember = "Obra"
        Cierra_Coneccion()
    End Sub



    Private Sub ButtonAprobar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAprobar.Click
        Aprobar()
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Editar()
    End Sub

    ''' <summary>
    ''' Requires a selected current row, as Aprobar does. The shared action and key are set before
    ''' the dialog opens, and this overwrite is why Load keeps its own copy of the action.
    ''' </summary>
    Private Sub Editar()
        Dim Admin As New FormEEPAsignacion
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then

                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVBuscar("IdEpAdmin", DGVBuscar.CurrentCell.RowIndex).Value

                ' Remembered so that the Buscar after the dialog scrolls back to the edited row.
                KeyBuscar = CLng(DGVBuscar("IdEpAdmin", DGVBuscar.CurrentCell.RowIndex).Value)
                ' ShowDialog blocks until the edit form closes, so the Buscar that follows reloads
                ' the grid with any saved changes.
                Admin.ShowDialog()
                Buscar()
            End If
        End If

    End Sub
End Class
