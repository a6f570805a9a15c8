' Lists portal invitations and opens them for editing or hands one back to a calling form. Buscar
' runs a stored procedure filtered by the three filter controls and binds the result to the grid,
' then moves back to the row whose IdLlave equals KeyBuscar. Editar reads the selected row. In
' "Seleccionar" mode it copies that row into FormAct and closes; otherwise it opens a prefilled
' modal FormEEnvioInvitacionesPortal. Before any edit window opens, the shared globals
' VELTEVIK_AccionActual and VELTEVIK_LlaveActual are set. Option Compare Text makes every string
' "=" in this file case-insensitive, so "no" matches "NO".
Option Compare Text

Public Class FormBEnvioInvitacionesPortal
    ''' <summary>
    ''' IdLlave of the row to reselect after a search; Editar sets it to the row just chosen.
    ''' </summary>
    Public KeyBuscar As String
    ''' <summary>
    ''' When "Seleccionar", Editar fills FormAct and closes this form instead of opening a new
    ''' window.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Caller form that receives the chosen row; the caller assigns it before using "Seleccionar"
    ''' mode.
    ''' </summary>
    Public FormAct As FormEEnvioInvitacionesPortal

    Private Sub Buscar()
        Abre_Coneccion(False)
        ' The filter texts are sent as named parameters, not concatenated into the SQL.
        Dim Sql As String = "PORTAL_Invitacion_Busqueda @Reenvio, @InvERP, @Nombre"

        Dim da As New SqlClient.SqlDataAdapter(Sql, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Reenvio", cboFiltroReenvio.Text)
        da.SelectCommand.Parameters.AddWithValue("@InvERP", cboFiltroInvERP.Text)
        da.SelectCommand.Parameters.AddWithValue("@Nombre", txtFiltroNombre.Text)
        Dim bs As New BindingSource
        Dim dt As New DataTable
        Dim Cargado As Boolean = False

        Try
            ' If Fill throws, the error is shown, the grid binds the empty table, Cargado stays
            ' False and Editar is disabled.
            da.Fill(dt)
            bs.DataSource = dt
            Cargado = True
        Catch ex As Exception
            MsgBox(ex.ToString)
            bs.DataSource = dt
        End Try

        Cierra_Coneccion()
        DGVBuscar.ClearSelection()
        DGVBuscar.DataSource = bs.DataSource
        DGVBuscar.Refresh()

        If Cargado AndAlso KeyBuscar <> "" Then
            ' Find returns -1 when no row has that key, so scrolling is skipped; for example, key
            ' "15" at index 3 makes row 3 current and scrolls it to the top.
            Dim ival As Integer = bs.Find("IdLlave", KeyBuscar)
            bs.Position = ival
            DGVBuscar.DataSource = bs
            If ival >= 0 Then DGVBuscar.FirstDisplayedScrollingRowIndex = ival
        End If

        ButtonEditar.Enabled = Cargado
    End Sub

    Private Sub IniciaCampos()
        ' Both filters default to "SI", and the name filter is synced before the first search.
        cboFiltroInvERP.Text = "SI"
        cboFiltroReenvio.Text = "SI"
        ChangeCboFiltroReenvio()
        Buscar()
    End Sub

    Private Sub ChangeCboFiltroReenvio()
        ' "NO" hides and clears the name filter, so @Nombre is sent empty; any other value
        ' overwrites the name filter with the current user.
        If cboFiltroReenvio.Text = "NO" Then
            lblFiltroNombre.Visible = False
            txtFiltroNombre.Visible = False
            txtFiltroNombre.Text = ""
        Else
            lblFiltroNombre.Visible = True
            txtFiltroNombre.Visible = True
            txtFiltroNombre.Text = VELTEVIK_Usuario
        End If
    End Sub

    Private Sub FormBEnvioInvitacionesPortal_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        IniciaCampos()
    End Sub

    Private Sub cboFiltroReenvio_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboFiltroReenvio.SelectedIndexChanged
        ChangeCboFiltroReenvio()
    End Sub

    Private Sub ButtonBuscar_Click(sender As System.Object, e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub Nuevo()
        Dim Ventana As New FormEEnvioInvitacionesPortal
        ' Action "Nuevo" with key 0 tells the edit window to start a new record.
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0

        Ventana.ShowDialog()
    End Sub

    Private Sub ButtonNuevo_Click(sender As System.Object, e As System.EventArgs) Handles ButtonNuevo.Click
        Nuevo()
    End Sub

    Private Sub Editar(ByVal Param As String)
        ' Nothing happens unless a cell is current and selected and Param is one of the two
        ' accepted values.
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                If Param = "Editar" OrElse Param = "Seleccionar" Then
                    VELTEVIK_AccionActual = "Editar"
                    ' The key goes to the global used by the edit window and to KeyBuscar, so the
                    ' next Buscar returns to this row.
                    VELTEVIK_LlaveActual = DGVBuscar("IdLlave", DGVBuscar.CurrentCell.RowIndex).Value

                    KeyBuscar = DGVBuscar("IdLlave", DGVBuscar.CurrentCell.RowIndex).Value
                    If MOD_AccionActual = "Seleccionar" Then
                        FormAct.txtEmail.Text = DGVBuscar("Email", DGVBuscar.CurrentCell.RowIndex).Value
                        FormAct.txtRazSocInvitado.Text = DGVBuscar("RazonInvitado", DGVBuscar.CurrentCell.RowIndex).Value
                        FormAct.txtNombreInvitado.Text = DGVBuscar("NombreInvitado", DGVBuscar.CurrentCell.RowIndex).Value
                        FormAct.cboTipoInvitacion.Text = DGVBuscar("TipoInvitacion", DGVBuscar.CurrentCell.RowIndex).Value
                        FormAct.txtRazSocInvitador.Text = VELTEVIK_Empresa
                        FormAct.txtUsuarioInvitador.Text = VELTEVIK_Usuario
                        ' Restores normal mode and shows the buttons again before closing.
                        MOD_AccionActual = "Normal"
                        ButtonEditar.Visible = True
                        ButtonNuevo.Visible = True
                        Close()
                    Else
                        Dim Ventana As New FormEEnvioInvitacionesPortal
                        Ventana.txtEmail.Text = DGVBuscar("Email", DGVBuscar.CurrentCell.RowIndex).Value
                        Ventana.txtRazSocInvitado.Text = DGVBuscar("RazonInvitado", DGVBuscar.CurrentCell.RowIndex).Value
                        Ventana.txtNombreInvitado.Text = DGVBuscar("NombreInvitado", DGVBuscar.CurrentCell.RowIndex).Value
                        Ventana.cboTipoInvitacion.Text = DGVBuscar("TipoInvitacion", DGVBuscar.CurrentCell.RowIndex).Value
                        Ventana.txtRazSocInvitador.Text = VELTEVIK_Empresa
                        Ventana.txtUsuarioInvitador.Text = VELTEVIK_Usuario

                        Ventana.ShowDialog()
                    End If

                End If
            End If
        End If
    End Sub

    Private Sub ButtonEditar_Click(sender As System.Object, e As System.EventArgs) Handles ButtonEditar.Click
        Editar("Editar")
    End Sub

    Private Sub ButtonSeleccionar_Click(sender As System.Object, e As System.EventArgs) Handles ButtonSeleccionar.Click
        Editar("Seleccionar")
    End Sub

    ''' <summary>
    ''' Double-clicking cell content behaves like the Editar button.
    ''' </summary>
    Private Sub DGVBuscar_CellContentDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBuscar.CellContentDoubleClick
        Editar("Editar")
    End Sub
End Class
