' A search screen for admin records with three jobs: list records in a grid, open them in
' FormVIAdminE for a new or edited record, or return one chosen record to whoever opened this
' form. Load copies the shared state, fills the combos and the date range, checks permissions and
' then runs Buscar. Nuevo and Editar set shared VELTEVIK_ globals before opening FormVIAdminE
' modally, then call Buscar again. KeyBuscar lets Buscar scroll back to the record last touched.
' In "Seleccionar" mode, values from the chosen row go back through the VELTEVIK_varnum and varstr
' globals. Option Compare Text makes every string comparison here case-insensitive.
Option Compare Text

Imports System.Data.Sql
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Public Class FormVIAdminB

    ''' <summary>
    ''' Copied from VELTEVIK_AccionActual at load, because Nuevo and Editar overwrite that global while
    ''' this form stays open in its own mode.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Id of the row Buscar should scroll to after filling the grid; 0 means no repositioning.
    ''' </summary>
    Public KeyBuscar As Int64

    ''' <summary>
    ''' Runs on every close, including the Me.Close done when a record is selected.
    ''' </summary>
    Private Sub FormVICotizacionB_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormVICotizacionB_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '==========================================
        'Inicializa
        '==========================================
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtNroAdmin.Text = VELTEVIK_LlaveActual6
        KeyBuscar = 0
        Llena_ComboProyecto()
        Inicia_campos()

        ' These run after Inicia_campos, so the returned dates replace the default range set
        ' there.
        Dim fecha = Fechas_Retornar_Desde()
        DTPDesde.Text = fecha.ToString
        Dim fecha2 = Fechas_Retornar_Hasta()
        DTPHasta.Text = fecha2.ToString

        Inicia_Usuario()
        '==========================================
        'Llena los datos
        '==========================================
        Buscar()

        ' The Seleccionar button shows only in selection mode; the comparison ignores case.
        If MOD_AccionActual = "Seleccionar" Then
            ButtonSeleccionar.Visible = True
        Else
            ButtonSeleccionar.Visible = False
        End If

    End Sub
    Private Sub Inicia_campos()
        TxtNombre.Text = ""
        TxtNroAdmin.Text = ""
        ' For a VELTEVIK_Fecha in year Y the default range is January 1 of Y-1 to January 1 of Y+2. The
        ' text is converted with the current culture.
        DTPDesde.Value = "01/01/" & Year(VELTEVIK_Fecha) - 1
        DTPHasta.Value = "01/01/" & Year(VELTEVIK_Fecha) + 2
        ' Llena_ComboProyecto has already bound the list, so this text can match an item. The
        ' combo is disabled, and Buscar reads VELTEVIK_Proyecto rather than the combo.
        ComboProyecto.Text = VELTEVIK_Proyecto
        'Combo1 
        ComboEstado.Items.Add("")
        ' The blank item at index 0 is the default, so Buscar sends an empty Estado until the user
        ' picks one.
        ComboEstado.Items.Add(aEstadoDoc(0))
        ComboEstado.Items.Add(aEstadoDoc(1))
        ComboEstado.Items.Add(aEstadoDoc(2))
        ComboEstado.SelectedIndex = 0
        'Combo2
        ComboEstadoAprobado.Items.Add("")
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(0))
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(1))
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(2))
        ComboEstadoAprobado.SelectedIndex = 0

        'Botones 
        ButtonEditar.Enabled = False

        'Grilla
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False

        'Otras
        VELTEVIK_varnum1 = 0
        ' Buscar has not bound any data yet, so this needs a "Rut" column already defined in the
        ' grid; otherwise Columns("Rut") returns Nothing and this line throws.
        DGVBuscar.Columns("Rut").HeaderText = VELTEVIK_NombreIdPersona
    End Sub
    Private Sub Inicia_Usuario()
        Dim Respuesta As Boolean
        ' ButtonNuevo is switched on only when Valida_Usuario returns False; otherwise it keeps
        ' the state set in the designer.
        Respuesta = Valida_Usuario("M16", 2)
        '==========================================
        'Otras Reglas de Negocio
        '==========================================
        If Respuesta = False Then ButtonNuevo.Enabled = True
    End Sub
    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        If MOD_AccionActual = "Seleccionar" Then
            Editar("Seleccionar")
        Else
            Editar("Editar")
        End If
    End Sub
    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        Nuevo()
    End Sub
    Private Sub Nuevo()
        '->Abre formulario del MDI
        Dim Datos As New FormVIAdminE
        '->Limpia Datos
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_varnum1 = 0
        '->Carga formulario
        Datos.ShowDialog()
        'llenar grilla con lo ultimo modificado
        KeyBuscar = VELTEVIK_varnum1
        Buscar()
    End Sub
    Private Sub Buscar()
        ' Uses the shared Conn. Fill errors are caught below, so Cierra_Coneccion still runs after
        ' a failed query.
        Abre_Coneccion(False)
        '->Cabecerio
        Dim strSQL As String = "TORVEREX_VIAdmin_Buscar @Cliente,@Empresa,@NroAdmin,@RazonSocial,@Nombre,@Estado,@EstadoAprobado,@Desde,@Hasta,@Proyecto"

        Dim cmd As New SqlDataAdapter(strSQL, Conn)
        cmd.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        cmd.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        ' Each IIf returns the box's text unchanged, so an empty box sends an empty string.
        cmd.SelectCommand.Parameters.AddWithValue("@NroAdmin", IIf(TxtNroAdmin.Text <> "", TxtNroAdmin.Text, ""))
        cmd.SelectCommand.Parameters.AddWithValue("@RazonSocial", IIf(TxtRazonSocial.Text <> "", TxtRazonSocial.Text, ""))
        cmd.SelectCommand.Parameters.AddWithValue("@Nombre", IIf(TxtNombre.Text <> "", TxtNombre.Text, ""))
        cmd.SelectCommand.Parameters.AddWithValue("@Estado", IIf(ComboEstado.Text <> "", ComboEstado.Text, ""))
        cmd.SelectCommand.Parameters.AddWithValue("@EstadoAprobado", IIf(ComboEstadoAprobado.Text <> "", ComboEstadoAprobado.Text, ""))
        ' Dates are sent as text, using the current culture's format for CStr of a Date.
        cmd.SelectCommand.Parameters.AddWithValue("@Desde", IIf(CStr(DTPDesde.Value) <> "", CStr(DTPDesde.Value), ""))
        cmd.SelectCommand.Parameters.AddWithValue("@Hasta", IIf(CStr(DTPHasta.Value) <> "", CStr(DTPHasta.Value), ""))
        cmd.SelectCommand.Parameters.AddWithValue("@Proyecto", VELTEVIK_Proyecto & "")
        Dim bs As New BindingSource()
        Dim dt As New DataTable()
        Try
            cmd.Fill(dt)
            bs.DataSource = dt
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        'Carga la grilla
        DGVBuscar.DataSource = bs.DataSource
        DGVBuscar.Refresh()
        '->Busca posicion KeyBuscar
        If KeyBuscar <> 0 Then
            ' Find gives the row index of the matching id, or -1 if there is none. Example:
            ' KeyBuscar 57 found at index 12 sets the position to 12 and scrolls so row 12 is the
            ' first row shown. Rebinding the grid to bs makes its current row follow bs.Position.
            Dim lngFila As Integer = bs.Find("IdaDMIN", KeyBuscar)
            bs.Position = lngFila
            DGVBuscar.DataSource = bs
            If lngFila >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = lngFila
            End If
        End If

        ' This is enabled after every search, even an empty one; Editar checks CurrentCell before
        ' reading any row.
        ButtonEditar.Enabled = True

    End Sub
    ''' <summary>
    ''' Acts only when a current cell exists and is selected. With FullRowSelect, a click on a row
    ''' selects all its cells. In Editar mode it stores the row's id in KeyBuscar so the Buscar that
    ''' follows the dialog returns to the same row. In Seleccionar mode it passes five columns of
    ''' the row through the globals and closes the form.
    ''' </summary>
    Private Sub Editar(ByVal Param As String)
        '->Abre formulario del MDI
        Dim Datos As New FormVIAdminE
        If IsNothing(DGVBuscar.CurrentCell) = False Then
            If DGVBuscar.CurrentCell.Selected = True Then
                If Param = "Editar" Then
                    VELTEVIK_AccionActual = "Editar"
                    VELTEVIK_LlaveActual = DGVBuscar.Item("IdAdmin", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_LlaveActual2 = "AdminVI"
                    KeyBuscar = DGVBuscar.Item("IdAdmin", DGVBuscar.CurrentCell.RowIndex).Value
                    '->Carga formulario
                    Datos.ShowDialog()
                ElseIf Param = "Seleccionar" Then
                    VELTEVIK_varnum1 = DGVBuscar.Item("IdAdmin", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_varnum2 = DGVBuscar.Item("NroAdmin", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_varnum3 = DGVBuscar.Item("IdPer", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_varstr1 = DGVBuscar.Item("Rut", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_varstr2 = DGVBuscar.Item("Nombre", DGVBuscar.CurrentCell.RowIndex).Value
                    Me.Close()
                End If
            End If
        End If
        Buscar()

    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub
    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Imprimir()
    End Sub
    Private Sub Imprimir()
        Dim rptDoc As New ReportDocument
        Dim CrForm As New FormInformes
        Try
            ' The report file is read from the folder in VELTEVIK_RutaInformes.
            rptDoc.Load(VELTEVIK_RutaInformes & "\Lis_Clientes.rpt")
            rptDoc.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
            Dim conInfo As New CrystalDecisions.Shared.ConnectionInfo
            'en cada tabla
            For Each table As CrystalDecisions.CrystalReports.Engine.Table In rptDoc.Database.Tables
                Dim tableLogonInfo As TableLogOnInfo = table.LogOnInfo
                conInfo.ServerName = VELTEVIK_Conn_ftp
                conInfo.DatabaseName = VELTEVIK_Conn_bdatos
                conInfo.UserID = VELTEVIK_Conn_usuario
                conInfo.Password = VELTEVIK_Conn_clave

                tableLogonInfo.ConnectionInfo = conInfo
                table.ApplyLogOnInfo(tableLogonInfo)

                table.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                table.Location = VELTEVIK_Conn_bdatos & ".dbo." & table.Name

            Next
            'Asigna parametro 
            rptDoc.SetParameterValue("@Cliente", VELTEVIK_Cliente)
            rptDoc.SetParameterValue("@Empresa", VELTEVIK_Empresa)
            ' Unlike Buscar, a blank number is sent as "0", Estado is always empty whatever
            ' ComboEstado shows, and the project goes in a parameter named @CodProy.
            rptDoc.SetParameterValue("@NroAdmin", IIf(TxtNroAdmin.Text.Trim <> "", TxtNroAdmin.Text.Trim, "0"))
            rptDoc.SetParameterValue("@RazonSocial", TxtRazonSocial.Text.Trim)
            rptDoc.SetParameterValue("@Nombre", TxtNombre.Text.Trim)
            rptDoc.SetParameterValue("@Estado", "")
            rptDoc.SetParameterValue("@EstadoAprobado", ComboEstadoAprobado.Text.Trim)
            rptDoc.SetParameterValue("@Desde", DTPDesde.Value.ToString)
            rptDoc.SetParameterValue("@Hasta", DTPHasta.Value.ToString)
            rptDoc.SetParameterValue("@CodProy", VELTEVIK_Proyecto)
            'Aqui abre el reporte
            CrForm.CrystalReportViewer1.ReportSource = rptDoc
            CrForm.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message.Trim, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Runs after the modal viewer closes or after an error; it disposes the viewer form
            ' and closes and disposes the report.
            CrForm.Dispose()
            rptDoc.Close()
            rptDoc.Dispose()
        End Try
    End Sub
    Private Sub Llena_ComboProyecto()
        Dim ds As New DataSet
        Dim strsql As String
        strsql = "TORVEREX_VIproyecto_Buscar1 @Cliente,@Empresa"
        Abre_Coneccion(False)
        Dim da As New SqlDataAdapter(strsql, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        da.Fill(ds, "personal")

        ' The DataSource has to be cleared before Items.Clear, because the Items of a bound
        ' ComboBox cannot be changed.
        ComboProyecto.DataSource = Nothing
        ComboProyecto.Items.Clear()

        ' CodProy serves as both display and value, so setting the combo's Text to a project code
        ' selects that item.
        ComboProyecto.DataSource = ds.Tables("personal")
        ComboProyecto.DisplayMember = "CodProy"
        ComboProyecto.ValueMember = "CodProy"

        Cierra_Coneccion()
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim f As New FormAAyuda
        ' The shared key holds this form's name when the help form opens. Show is not modal, so
        ' this form stays usable.
        VELTEVIK_LlaveActual = "FormVIAdminB"
        f.Show()
    End Sub

    ''' <summary>
    ''' A double-click on the grid does the same as ButtonEditar in either mode.
    ''' </summary>
    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        If MOD_AccionActual = "Seleccionar" Then
            Editar("Seleccionar")
        Else
            Editar("Editar")
        End If
    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Editar("Seleccionar")
    End Sub
End Class
