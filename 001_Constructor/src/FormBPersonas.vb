' Searches person records and lets the user create, edit, print or pick one. Load sets
' country-specific labels, fills the filter combos, applies the user's permission and pre-fills
' the Rut filter from VELTEVIK_LlaveActual3. Buscar sends the filters to a stored procedure and
' binds the grid. Nuevo and Editar open an edit dialog, passing keys through VELTEVIK_ globals and
' searching again when it closes. In Seleccionar mode the chosen row is copied into VELTEVIK_var
' globals and the form closes, and Imprimir sends the same filters to a report. Option Compare
' Text makes every string comparison below case-insensitive, so "peru" matches "Peru" and
' "seleccionar" matches "Seleccionar".
Option Compare Text

Public Class FormBPersonas
    ''' <summary>
    ''' Copied from VELTEVIK_AccionActual on load; "Seleccionar" shows ButtonSeleccionar and makes a
    ''' grid double-click pick the row instead of editing it.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' IdPer of the row Buscar should move to and scroll to after a search; zero means no
    ''' repositioning.
    ''' </summary>
    Public KeyBuscar As Int64

    Private Sub FormBPersonas_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    ''' <summary>
    ''' Runs on every close, including the Me.Close at the end of the Seleccionar path.
    ''' </summary>
    Private Sub FormBPersonas_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    ''' <summary>
    ''' Order matters here: MOD_AccionActual must be set before Inicia_campos, which reads it to
    ''' decide whether ButtonSeleccionar is visible, and TxtRut is filled only after Inicia_campos,
    ''' because Inicia_campos clears it.
    ''' </summary>
    Private Sub FormBPersonas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Peru also relabels the Empleado column and label as "Persona"; Guatemala puts
        ' VELTEVIK_NombreID first and shows only that in the grid header.
        If VELTEVIK_Pais = "Peru" Then
            Me.lblRut.Text = VELTEVIK_NombreIdPersona + "/" + VELTEVIK_NombreID
            DGVBuscar.Columns("Rut").HeaderText = VELTEVIK_NombreIdPersona + "/" + VELTEVIK_NombreID
            DGVBuscar.Columns("Empleado").HeaderText = "Persona"
            lblempleado.Text = "Persona"
        Else
            If VELTEVIK_Pais = "Guatemala" Then
                Me.lblRut.Text = VELTEVIK_NombreID + "/" + VELTEVIK_NombreIdPersona
                DGVBuscar.Columns("Rut").HeaderText = VELTEVIK_NombreID
            Else
                Me.lblRut.Text = VELTEVIK_NombreIdPersona + "/" + VELTEVIK_NombreID
            End If
        End If
        ' These labels and headers apply for every country, after the country-specific ones above.
        lblRazonSocial.Text = VELTEVIK_NombreLegal + "/Nombre"
        lblNombreFantasia.Text = VELTEVIK_NombreComercial
        DGVBuscar.Columns("Nombre").HeaderText = VELTEVIK_NombreComercial
        DGVBuscar.Columns("RazonSocial").HeaderText = VELTEVIK_NombreLegal
        MOD_AccionActual = VELTEVIK_AccionActual
        KeyBuscar = 0
        Inicia_campos()
        Inicia_Usuario()

        ' Pre-fills the Rut filter; no search runs until the user presses Buscar.
        TxtRut.Text = VELTEVIK_LlaveActual3

    End Sub


    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Editar("Editar")
    End Sub
    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub
    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        Nuevo()
    End Sub
    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Editar("Seleccionar")
    End Sub
    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Imprimir()
    End Sub
    ''' <summary>
    ''' In Seleccionar mode a double-click picks the row and closes the form; in any other mode it
    ''' opens the edit dialog.
    ''' </summary>
    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        If MOD_AccionActual = "Seleccionar" Then
            Editar("Seleccionar")
        Else
            Editar("Editar")
        End If
    End Sub


    ''' <summary>
    ''' Opens the edit dialog for a new person with key 0, then searches again so the grid shows the
    ''' result.
    ''' </summary>
    Private Sub Nuevo()
        Dim P As New Form

        ' Chile uses FormEPersonas; any other country uses FormEPersonasM. Editar makes the same
        ' choice.
        P = IIf(VELTEVIK_Pais.ToString = "Chile", FormEPersonas, FormEPersonasM)

        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_ReplicaPersona = Lee_Opciones("ReplicaPersonas")
        ' Key 0 marks a new record; the current Rut filter text goes along in
        ' VELTEVIK_LlaveActual2.
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = TxtRut.Text
        P.ShowDialog()
        ' A nonzero VELTEVIK_LlaveActual5 after the dialog becomes the record Buscar scrolls to; zero
        ' leaves KeyBuscar as it was.
        If VELTEVIK_LlaveActual5 <> 0 Then
            KeyBuscar = VELTEVIK_LlaveActual5

        End If
        ' Runs after every dialog close, whether or not anything was saved.
        Buscar()

    End Sub
    ''' <summary>
    ''' Param is "Editar" or "Seleccionar"; any other value does nothing. It exits quietly when the
    ''' grid has no current cell or that cell is not selected. With full-row selection, a selected
    ''' cell means its row is selected.
    ''' </summary>
    Private Sub Editar(ByVal Param As String)
        Dim P As New Form
        P = IIf(VELTEVIK_Pais.ToString = "Chile", FormEPersonas, FormEPersonasM)


        If IsNothing(DGVBuscar.CurrentCell) Then Exit Sub

        If DGVBuscar.CurrentCell.Selected Then
            If Param = "Editar" Then

                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual2 = TxtRut.Text
                ' The IdPer also goes into KeyBuscar, so the Buscar after the dialog brings the
                ' same row back into view.
                VELTEVIK_LlaveActual = DGVBuscar.Item("IdPer", DGVBuscar.CurrentCell.RowIndex).Value
                KeyBuscar = DGVBuscar.Item("IdPer", DGVBuscar.CurrentCell.RowIndex).Value
                P.ShowDialog()
                Buscar()


            ElseIf Param = "Seleccionar" Then
                ' DBNull cells become empty strings, so the caller reads "" instead of DBNull from
                ' the VELTEVIK_var globals.
                VELTEVIK_varnum1 = IIf(System.DBNull.Value.Equals(DGVBuscar.Item("IdPer", DGVBuscar.CurrentCell.RowIndex).Value), "", DGVBuscar.Item("IdPer", DGVBuscar.CurrentCell.RowIndex).Value)
                VELTEVIK_varstr1 = IIf(System.DBNull.Value.Equals(DGVBuscar.Item("Rut", DGVBuscar.CurrentCell.RowIndex).Value), "", DGVBuscar.Item("Rut", DGVBuscar.CurrentCell.RowIndex).Value)
                VELTEVIK_varstr2 = IIf(System.DBNull.Value.Equals(DGVBuscar.Item("Nombre", DGVBuscar.CurrentCell.RowIndex).Value), "", DGVBuscar.Item("Nombre", DGVBuscar.CurrentCell.RowIndex).Value)
                VELTEVIK_varstr3 = IIf(System.DBNull.Value.Equals(DGVBuscar.Item("FormaPago", DGVBuscar.CurrentCell.RowIndex).Value), "", DGVBuscar.Item("FormaPago", DGVBuscar.CurrentCell.RowIndex).Value)
                VELTEVIK_varstr4 = IIf(System.DBNull.Value.Equals(DGVBuscar.Item("RazonSocial", DGVBuscar.CurrentCell.RowIndex).Value), "", DGVBuscar.Item("RazonSocial", DGVBuscar.CurrentCell.RowIndex).Value)
                VELTEVIK_varstr5 = IIf(System.DBNull.Value.Equals(DGVBuscar.Item("Apellido1", DGVBuscar.CurrentCell.RowIndex).Value), "", DGVBuscar.Item("Apellido1", DGVBuscar.CurrentCell.RowIndex).Value)
                VELTEVIK_varstr6 = IIf(System.DBNull.Value.Equals(DGVBuscar.Item("Apellido2", DGVBuscar.CurrentCell.RowIndex).Value), "", DGVBuscar.Item("Apellido2", DGVBuscar.CurrentCell.RowIndex).Value)
                VELTEVIK_varstr7 = IIf(System.DBNull.Value.Equals(DGVBuscar.Item("Nombres", DGVBuscar.CurrentCell.RowIndex).Value), "", DGVBuscar.Item("Nombres", DGVBuscar.CurrentCell.RowIndex).Value)
                VELTEVIK_varstr8 = IIf(System.DBNull.Value.Equals(DGVBuscar.Item("Giro", DGVBuscar.CurrentCell.RowIndex).Value), "", DGVBuscar.Item("Giro", DGVBuscar.CurrentCell.RowIndex).Value)

                ' Closing returns control to the caller, which reads the VELTEVIK_var values set above.
                Me.Close()
            End If
        End If


    End Sub

    ''' <summary>
    ''' Runs the search procedure with eleven bound filters plus two literal trailing arguments, an
    ''' empty string and 0. Empty text boxes and blank combo entries are sent as "". A Nothing
    ''' client or company also becomes "" through If(...,"").
    ''' </summary>
    Private Sub Buscar()
        Dim SQL As String
        Dim Adaptador As SqlClient.SqlDataAdapter
        Dim Temp As System.Windows.Forms.BindingSource
        Dim Data_Table1 As DataTable

        ' The connection is closed after the fill whether or not it succeeded. A failure only
        ' shows the exception text in a message box.
        Abre_Coneccion(False)
        SQL = "exec TORVEREX_mpersonas_buscar @Cliente1,@Empresa"
        SQL = SQL + ",@Nombre"
        SQL = SQL + ",@RazonSocial"
        SQL = SQL + ",@Rut"
        SQL = SQL + ",@Descripcion"
        SQL = SQL + ",@Vigente"
        SQL = SQL + ",@Cliente"
        SQL = SQL + ",@Proveedor"
        SQL = SQL + ",@Empleado"
        SQL = SQL + ",@Contratista"
        SQL = SQL + ",'',0"
        Adaptador = New SqlClient.SqlDataAdapter(SQL, Conn)
        Adaptador.SelectCommand.Parameters.AddWithValue("@Cliente1", If(VELTEVIK_Cliente, ""))
        Adaptador.SelectCommand.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        Adaptador.SelectCommand.Parameters.AddWithValue("@Nombre", IIf(TxtNombre.Text <> "", TxtNombre.Text, ""))
        Adaptador.SelectCommand.Parameters.AddWithValue("@RazonSocial", IIf(TxtRazonSocial.Text <> "", TxtRazonSocial.Text, ""))
        Adaptador.SelectCommand.Parameters.AddWithValue("@Rut", IIf(TxtRut.Text <> "", TxtRut.Text, ""))
        Adaptador.SelectCommand.Parameters.AddWithValue("@Descripcion", IIf(TxtDescripcion.Text <> "", TxtDescripcion.Text, ""))
        Adaptador.SelectCommand.Parameters.AddWithValue("@Vigente", IIf(ComboVigente.Text <> "", ComboVigente.Text, ""))
        Adaptador.SelectCommand.Parameters.AddWithValue("@Cliente", IIf(ComboCliente.Text <> "", ComboCliente.Text, ""))
        Adaptador.SelectCommand.Parameters.AddWithValue("@Proveedor", IIf(ComboProveedor.Text <> "", ComboProveedor.Text, ""))
        Adaptador.SelectCommand.Parameters.AddWithValue("@Empleado", IIf(ComboEmpleado.Text <> "", ComboEmpleado.Text, ""))
        Adaptador.SelectCommand.Parameters.AddWithValue("@Contratista", IIf(ComboContratista.Text <> "", ComboContratista.Text, ""))

        Temp = New System.Windows.Forms.BindingSource
        Data_Table1 = New DataTable
        Try
            Adaptador.Fill(Data_Table1)
            Temp.DataSource = Data_Table1
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()


        ' The table is bound first; if Fill failed, Temp.DataSource was never set and the grid
        ' gets Nothing.
        DGVBuscar.DataSource = Temp.DataSource
        Me.DGVBuscar.Refresh()
        ' Find returns the row index of KeyBuscar, or -1 when it is absent. Rebinding the grid to
        ' Temp makes it follow Temp.Position. For example, KeyBuscar 57 found at index 12 makes
        ' row 12 current and scrolls it to the top; when the key is missing, no scroll is done,
        ' since -1 is not a valid scroll index.
        If KeyBuscar <> 0 Then
            Dim pos As Integer = Temp.Find("IdPer", KeyBuscar)
            Temp.Position = pos
            DGVBuscar.DataSource = Temp
            If pos >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = pos
            End If
        End If
        ' Editar stays disabled from Inicia_campos until the first search.
        ButtonEditar.Enabled = True
    End Sub

    ''' <summary>
    ''' Prints the person list with the same filters as Buscar, using Lis_Personas.rpt from
    ''' VELTEVIK_RutaInformes. Each report table is pointed at the configured server and database
    ''' before the viewer is shown modally. The form and the report are disposed once the viewer
    ''' closes.
    ''' </summary>
    Private Sub Imprimir()
        Dim R As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim f As FormInformes
        R = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        f = New FormInformes

        R.Load(VELTEVIK_RutaInformes + "\Lis_Personas.rpt")
        R.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
        Dim LogOnInfo As CrystalDecisions.Shared.TableLogOnInfo
        Dim Coninfo As New CrystalDecisions.Shared.ConnectionInfo()
        For Each ArgTable As CrystalDecisions.CrystalReports.Engine.Table In R.Database.Tables

            Coninfo.ServerName = VELTEVIK_Conn_ftp
            Coninfo.DatabaseName = VELTEVIK_Conn_bdatos
            Coninfo.UserID = VELTEVIK_Conn_usuario
            Coninfo.Password = VELTEVIK_Conn_clave
            LogOnInfo = ArgTable.LogOnInfo
            LogOnInfo.ConnectionInfo = Coninfo
            ArgTable.ApplyLogOnInfo(LogOnInfo)

            ArgTable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave


            ' Qualifies each table as database.dbo.table, so the report reads from
            ' VELTEVIK_Conn_bdatos.
            ArgTable.Location = VELTEVIK_Conn_bdatos + ".dbo." + ArgTable.Name

        Next


        ' These mirror Buscar's parameters, but the texts are passed as they are, without the ""
        ' substitution Buscar makes for Nothing.
        R.SetParameterValue("@cliente1", VELTEVIK_Cliente)
        R.SetParameterValue("@empresa", VELTEVIK_Empresa)
        R.SetParameterValue("@nombre", TxtNombre.Text)
        R.SetParameterValue("@razonsocial", TxtRazonSocial.Text)
        R.SetParameterValue("@rut", TxtRut.Text)
        R.SetParameterValue("@Descripcion", TxtDescripcion.Text)
        R.SetParameterValue("@vigente", ComboVigente.Text)
        R.SetParameterValue("@cliente", ComboCliente.Text)
        R.SetParameterValue("@proveedor", ComboProveedor.Text)
        R.SetParameterValue("@empleado", ComboEmpleado.Text)
        R.SetParameterValue("@contratista", ComboContratista.Text)

        f.CrystalReportViewer1.ReportSource = R
        f.ShowDialog()
        f.Dispose()
        R.Close()
        R.Dispose()

    End Sub

    ''' <summary>
    ''' Each flag combo gets "", "Si" and "No"; index 0, the blank entry, means no filter on that
    ''' flag. Vigente starts at index 1, "Si". Items are appended, not replaced, so a second call
    ''' would duplicate them; Load is the only caller here.
    ''' </summary>
    Private Sub Inicia_campos()

        TxtNombre.Text = ""
        TxtRazonSocial.Text = ""
        TxtRut.Text = ""
        TxtDescripcion.Text = ""

        ComboCliente.Items.Add("")
        ComboCliente.Items.Add("Si")
        ComboCliente.Items.Add("No")
        ComboCliente.SelectedIndex = 0

        ComboProveedor.Items.Add("")
        ComboProveedor.Items.Add("Si")
        ComboProveedor.Items.Add("No")
        ComboProveedor.SelectedIndex = 0

        ComboEmpleado.Items.Add("")
        ComboEmpleado.Items.Add("Si")
        ComboEmpleado.Items.Add("No")
        ComboEmpleado.SelectedIndex = 0

        ComboContratista.Items.Add("")
        ComboContratista.Items.Add("Si")
        ComboContratista.Items.Add("No")
        ComboContratista.SelectedIndex = 0

        ComboVigente.Items.Add("")
        ComboVigente.Items.Add("Si")
        ComboVigente.Items.Add("No")
        ComboVigente.SelectedIndex = 1

        ButtonEditar.Enabled = False

        ' Single full-row selection is what lets Editar treat a selected current cell as the
        ' selected row.
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False

        If MOD_AccionActual = "Seleccionar" Then
            ButtonSeleccionar.Visible = True
        Else
            ButtonSeleccionar.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Disables ButtonNuevo when Valida_Usuario("B1", 2) returns False; every other button is left
    ''' as it is.
    ''' </summary>
    Private Sub Inicia_Usuario()

        If Valida_Usuario("B1", 2) = False Then
            ButtonNuevo.Enabled = False
        End If

    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim P As New FormAAyuda
        ' The help form gets the form name through VELTEVIK_LlaveActual and opens without blocking this
        ' form.
        VELTEVIK_LlaveActual = "FormBPersonas"

        P.Show()
    End Sub
End Class
