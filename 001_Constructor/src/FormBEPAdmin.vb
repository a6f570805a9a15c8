' Searches records through TORVEREX_epadmincabeza_buscar and lists them in a grid, filtered by
' text boxes, combos and two date pickers. Load copies the shared mode, prepares the filter
' controls and lists, applies user rights and dates, then searches; Activated searches again, so
' returning from the modal edit dialog refreshes the grid. Creating and editing write the mode and
' key into shared globals before opening FormEEPAdmin, while selection mode hands the chosen row
' back through other globals and closes. Printing loads a Crystal report with the same filters.
' Option Compare Text makes the mode and caller string checks ignore case.
Option Compare Text

Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.IO

Public Class FormBEPAdmin
    ''' <summary>
    ''' This is copied from VELTEVIK_AccionActual at Load. Nuevo and Editar later overwrite the global,
    ''' so the mode is checked here.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Id of the row last opened for editing, which Buscar uses to reselect that row after a
    ''' refresh; zero means there is nothing to reselect.
    ''' </summary>
    Public KeyBuscar As Long
    ''' <summary>
    ''' The caller sets this before showing the form; when it equals RecepcionDTE, Load clears the
    ''' Obra filter that Inicia_campos filled and unlocks the combo.
    ''' </summary>
    Public xdesde As String = ""

    ''' <summary>
    ''' This also fires when the modal FormEEPAdmin closes, so saved changes appear and KeyBuscar
    ''' keeps the edited row in view.
    ''' </summary>
    Private Sub FormBEPAdmin_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Call Buscar()
    End Sub

    Private Sub FormBEPAdmin_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Call ClearMemory()
    End Sub

    Private Sub FormBEPAdmin_Load(sender As Object, e As EventArgs) Handles Me.Load
        MOD_AccionActual = VELTEVIK_AccionActual

        ' A name in the global becomes a fixed filter: the box is filled and locked so every
        ' search is limited to that name.
        If VELTEVIK_LlaveActual3 <> "" Then
            TxtNombre.Text = VELTEVIK_LlaveActual3
            TxtNombre.Enabled = False
        End If

        ' Reset before the first search so no earlier row is reselected.
        KeyBuscar = 0
        '....Llena campos
        Call Inicia_campos()

        If xdesde = "RecepcionDTE" Then
            ComboObra1.Enabled = True
            ComboObra1.Text = ""

        End If

        Call Inicia_Usuario()

        ' These helper dates replace the range that Inicia_campos set just before.
        Dim desde As String = Fechas_Retornar_Desde()
        DTPDesde.Text = desde.ToString
        Dim HASTA As String = Fechas_Retornar_Hasta()
        DTPHasta.Text = HASTA.ToString

        Call Buscar()
    End Sub

    Private Sub ButtonEditar_Click(sender As Object, e As EventArgs) Handles ButtonEditar.Click
        Call Editar("Editar")
    End Sub

    Private Sub ButtonBuscar_Click(sender As Object, e As EventArgs) Handles ButtonBuscar.Click
        Call Buscar()
    End Sub

    Private Sub ButtonNuevo_Click(sender As Object, e As EventArgs) Handles ButtonNuevo.Click
        Call Nuevo()
    End Sub

    Private Sub ButtonImprimir_Click(sender As Object, e As EventArgs) Handles ButtonImprimir.Click
        Call Imprimir()
    End Sub

    Private Sub ButtonSeleccionar_Click(sender As Object, e As EventArgs) Handles ButtonSeleccionar.Click
        Call Editar("Seleccionar")
    End Sub

    Private Sub DGVBuscar_DoubleClick(sender As Object, e As EventArgs) Handles DGVBuscar.DoubleClick
        ' A double-click does the same as the button that matches the mode stored at Load.
        If MOD_AccionActual = "Seleccionar" Then
            Call Editar("Seleccionar")
        Else
            Call Editar("Editar")
        End If
    End Sub

    Private Sub Nuevo()
        ' A new record needs an Obra in the global; without one the user is told and no dialog
        ' opens.
        If VELTEVIK_Obra = "" Then
            MsgBox("Debe seleccionar Obra.")
            Exit Sub
        End If
        '-----------------------------------
        Dim f As New FormEEPAdmin

        '....Pasa parámetros.....
        VELTEVIK_AccionActual = "Nuevo"
        ' Mode Nuevo with key zero is what this form passes to the edit form for a new record.
        VELTEVIK_LlaveActual = 0

        f.ShowDialog()
    End Sub

    ''' <summary>
    ''' Acts only when the grid has a current cell that is selected, otherwise nothing happens.
    ''' Editar puts the row's IdEPAdmin into the shared key and into KeyBuscar, so the refresh after
    ''' the dialog finds that row again. Seleccionar returns IdEPAdmin and NroContrato through
    ''' VELTEVIK_varnum1 and VELTEVIK_varnum2 and closes the form.
    ''' </summary>
    Private Sub Editar(Param As String)
        Dim f As New FormEEPAdmin

        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected = True Then
                If Param = "Editar" Then
                    '....Pasa parámetros.....
                    VELTEVIK_AccionActual = "Editar"
                    VELTEVIK_LlaveActual = DGVBuscar.Item("IdEPAdmin", DGVBuscar.CurrentCell.RowIndex).Value
                    KeyBuscar = DGVBuscar.Item("IdEPAdmin", DGVBuscar.CurrentCell.RowIndex).Value
                    f.ShowDialog()
                ElseIf Param = "Seleccionar" Then
                    VELTEVIK_varnum1 = DGVBuscar.Item("IdEPAdmin", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_varnum2 = DGVBuscar.Item("NroContrato", DGVBuscar.CurrentCell.RowIndex).Value
                    Me.Close()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Every filter is sent as a parameter in fixed order, with an empty string for a blank
    ''' control; if the fill fails, the error is shown and the grid is bound to the empty table.
    ''' </summary>
    Private Sub Buscar()
        Abre_Coneccion(False)
        '......................................
        Dim sSQL As String = "exec TORVEREX_epadmincabeza_buscar @cliente,@empresa"
        sSQL += ",@obra"
        sSQL += ",@desde"
        sSQL += ",@hasta"
        sSQL += ",@nombre"
        sSQL += ",@especialidad"
        sSQL += ",@estado"
        sSQL += ",@estadoAprobado"
        '....................

        Dim adaptador As New SqlDataAdapter(sSQL, Conn)
        ' If substitutes an empty string when the global is Nothing.
        adaptador.SelectCommand.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        adaptador.SelectCommand.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        adaptador.SelectCommand.Parameters.AddWithValue("@obra", IIf(ComboObra1.Text <> "", ComboObra1.Text, ""))
        ' Dates go as strings made by CStr, so their format follows the current culture.
        adaptador.SelectCommand.Parameters.AddWithValue("@desde", IIf(CStr(DTPDesde.Value) <> "", CStr(DTPDesde.Value), ""))
        adaptador.SelectCommand.Parameters.AddWithValue("@hasta", IIf(CStr(DTPHasta.Value) <> "", CStr(DTPHasta.Value), ""))
        adaptador.SelectCommand.Parameters.AddWithValue("@nombre", IIf(TxtNombre.Text <> "", TxtNombre.Text, ""))
        adaptador.SelectCommand.Parameters.AddWithValue("@especialidad", IIf(TxtEspecialidad.Text <> "", TxtEspecialidad.Text, ""))
        adaptador.SelectCommand.Parameters.AddWithValue("@estado", IIf(ComboEstado.Text <> "", ComboEstado.Text, ""))
        adaptador.SelectCommand.Parameters.AddWithValue("@estadoAprobado", IIf(ComboEstadoAprobado.Text <> "", ComboEstadoAprobado.Text, ""))
        Dim myBindingSource As New BindingSource
        Dim tblBuscar As New DataTable

        Try
            adaptador.Fill(tblBuscar)
            myBindingSource.DataSource = tblBuscar

        Catch ex As Exception
            MsgBox(ex.ToString)
            myBindingSource.DataSource = tblBuscar
        End Try

        ' The rows are already in the table, so the connection can close before binding.
        Cierra_Coneccion()
        '-------------------------------------
        DGVBuscar.DataSource = myBindingSource.DataSource
        DGVBuscar.Refresh()

        ' Find returns the row index for the remembered id, or -1 when the id is absent, and then
        ' no scrolling happens. Example: KeyBuscar 57 found at index 3 sets the position to 3 and
        ' makes row 3 the first one shown.
        If KeyBuscar <> 0 AndAlso tblBuscar.Columns.Contains("IdEPAdmin") Then
            Dim index As Integer = myBindingSource.Find("IdEPAdmin", KeyBuscar)
            myBindingSource.Position = index
            DGVBuscar.DataSource = myBindingSource
            If index >= 0 Then DGVBuscar.FirstDisplayedScrollingRowIndex = index
        End If
        '.....Activa Botones 
        ButtonEditar.Enabled = True

    End Sub

    ''' <summary>
    ''' The report file name takes a suffix from VELTEVIK_SiglaInternet with dots turned into
    ''' underscores, except for .CL, which uses the base name. Example: .PE gives
    ''' Lis_EPContratos_PE.rpt, and if that file is missing the suffix is removed to give
    ''' Lis_EPContratos.rpt.
    ''' </summary>
    Private Sub Imprimir()
        Dim rptDocument As New ReportDocument
        Dim f As New FormInformes

        Dim strInforme As String = VELTEVIK_RutaInformes & "\Lis_EPContratos" & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"
        If Not File.Exists(strInforme) Then
            strInforme = Replace(strInforme, Replace(VELTEVIK_SiglaInternet, ".", "_").ToString & ".rpt", ".rpt")
        End If
        rptDocument.Load(strInforme)
        rptDocument.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
        Dim oTable As Table
        Dim cni As New ConnectionInfo
        ' Each report table gets the configured connection, and its location is pointed at the
        ' configured database and dbo schema, so the report reads the current database rather than
        ' one stored in the file.
        For Each oTable In rptDocument.Database.Tables
            cni.ServerName = VELTEVIK_Conn_ftp
            cni.DatabaseName = VELTEVIK_Conn_bdatos
            cni.UserID = VELTEVIK_Conn_usuario
            cni.Password = VELTEVIK_Conn_clave
            Dim tli As TableLogOnInfo = oTable.LogOnInfo
            tli.ConnectionInfo = cni
            oTable.ApplyLogOnInfo(tli)
            oTable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            oTable.Location = VELTEVIK_Conn_bdatos & ".dbo." & oTable.Name
        Next

        ' The parameters mirror the search filters, so the printout uses the same values as the
        ' grid.
        rptDocument.SetParameterValue("@cliente", VELTEVIK_Cliente)
        rptDocument.SetParameterValue("@empresa", VELTEVIK_Empresa)
        rptDocument.SetParameterValue("@Obra", ComboObra1.Text)
        rptDocument.SetParameterValue("@desde", CStr(DTPDesde.Value))
        rptDocument.SetParameterValue("@hasta", CStr(DTPHasta.Value))
        rptDocument.SetParameterValue("@Nombre", TxtNombre.Text)
        rptDocument.SetParameterValue("@Especialidad", TxtEspecialidad.Text)
        rptDocument.SetParameterValue("@estado", ComboEstado.Text)
        rptDocument.SetParameterValue("@estadoAprobado", ComboEstadoAprobado.Text)

        f.CrystalReportViewer1.ReportSource = rptDocument
        f.ShowDialog()
    End Sub

    ''' <summary>
    ''' Sets every filter to its start state, rebuilds the two state lists, and adapts labels to the
    ''' configuration.
    ''' </summary>
    Private Sub Inicia_campos()
        '....Limpia Campos Controles
        TxtEspecialidad.Text = ""
        ' The combo must be bound before its text is set, or binding would replace the value from
        ' VELTEVIK_Obra.
        Call Llena_Obras()
        ComboObra1.Text = VELTEVIK_Obra
        ComboEstado.Text = ""
        ComboEstadoAprobado.Text = ""

        DTPDesde.Value = "01-01-2000"
        DTPHasta.Value = VELTEVIK_Fecha

        ' A blank first item is selected, so by default Buscar sends an empty state filter.
        ComboEstado.Items.Clear()
        ComboEstado.Items.Add("")
        ComboEstado.Items.Add(aEstadoDoc(0))
        ComboEstado.Items.Add(aEstadoDoc(1))
        ComboEstado.Items.Add(aEstadoDoc(2))
        ComboEstado.SelectedIndex = 0
        '...Estado Aprobado
        ComboEstadoAprobado.Items.Clear()
        ComboEstadoAprobado.Items.Add("")
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(0))
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(1))
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(2))
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(3))
        ComboEstadoAprobado.SelectedIndex = 0
        '.....Desactiva Botones 
        ButtonEditar.Enabled = False
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False

        If MOD_AccionActual = "Seleccionar" Then
            ButtonSeleccionar.Visible = True
        Else
            ButtonSeleccionar.Visible = False
        End If

        LabelObra.Text = VELTEVIK_NombreCR.Trim

        ' Only columns already in the grid when this runs get the new header.
        For Each c As DataGridViewColumn In DGVBuscar.Columns
            If c.Name = "Obra" Then c.HeaderText = VELTEVIK_NombreCR.Trim
        Next

        '....Definicion de Acronimos
        If VELTEVIK_Pais.ToUpper = "PERU" Then
            Label1.Text = "Administración de Valorización Busqueda"
            Me.Text = "Administración de Valorización"
        End If

    End Sub

    Private Sub Inicia_Usuario()
        ' Only the Nuevo button depends on this permission check; the other buttons are left
        ' unchanged.
        If Not Valida_Usuario("F18", 2) Then ButtonNuevo.Enabled = False
    End Sub

    ''' <summary>
    ''' Binds the Obra combo to the list from TORVEREX_mobras_buscar, using the Obra column as both
    ''' text and value; Finally closes the connection even when the fill fails.
    ''' </summary>
    Private Sub Llena_Obras()
        Dim ds As New DataSet
        Dim adapt As SqlDataAdapter
        Dim sql As String
        sql = "exec TORVEREX_mobras_buscar @cliente,@empresa,'','','Si'"

        Call Abre_Coneccion(False)
        Try
        adapt = New SqlDataAdapter(sql, Conn)
        adapt.SelectCommand.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        adapt.SelectCommand.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        adapt.Fill(ds, "obras")
        ComboObra1.DataSource = ds.Tables("obras")
        ComboObra1.DisplayMember = "Obra"
        ComboObra1.ValueMember = "Obra"
        Finally
        Call Cierra_Coneccion()
        End Try
    End Sub

    Private Sub ButtonAyuda_Click(sender As Object, e As EventArgs) Handles ButtonAyuda.Click
        Dim f As New FormAAyuda
        ' The help form gets this form's name through VELTEVIK_LlaveActual, which overwrites the key
        ' used by Nuevo and Editar.
        VELTEVIK_LlaveActual = "FormBEPAdmin"
        ' Show is not modal, so this form stays usable while help is open.
        f.Show()
    End Sub

End Class
