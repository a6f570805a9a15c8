' Shows the novedades rows for one version in a grid and lets the user switch versions from a
' combo box. On load, the combo is filled with the version list plus a leading blank row. The grid
' is then filled for the form's version field, which must be set before the form is shown, because
' its Trim call fails on Nothing. Picking a non-blank version reloads the grid for that version;
' picking the blank row goes back to the form's own version.
Option Compare Text

Public Class FormAdminENovedades
    Public MOD_AccionActual As String
    Public MOD_LlaveActual
    Public KeyBuscar As String
    Public nnivel As String
    Public version As String

    Dim miVista As DataView

    Private Sub FormAdminENovedades_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    Private Sub FormAdminENovedades_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub
    Private Sub FormAdminENovedades_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        KeyBuscar = "0"
        Inicia_campos()
        Llena_Campos(version)
        DGVRecursos.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        ' These settings run after Inicia_campos has turned multi-select on, so the grid ends up
        ' with single full-row selection.
        DGVRecursos.MultiSelect = False
    End Sub

    Private Sub Inicia_campos()
        Label1.Text = "Priririx Versión " + version.Trim
        DGVRecursos.MultiSelect = True
        Llena_versiones()
    End Sub

    Private Sub Activa_Campos(ByVal n As Integer)

        If n = 1 Then

        Else

            If n = 2 Then

            Else

                If n = 3 Then

                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Copies each result row into a fixed five-column table, so the grid keeps the same columns
    ''' even when the query fails. A Nothing version is sent as an empty string.
    ''' </summary>
    Private Sub Llena_Campos(ByVal n As String)
        Abre_Coneccion_Soporte()
        Dim cad As String = "TORVEREX_AANovedades_Buscar2 @n"
        Dim dt As New DataTable("tabla")
        Dim ComandoSql As SqlClient.SqlCommand
        dt.Columns.Add("id", GetType(Int64))
        dt.Columns.Add("Menu", GetType(String))
        dt.Columns.Add("Descripcion", GetType(String))
        dt.Columns.Add("Version", GetType(String))
        dt.Columns.Add("Tipo", GetType(String))

        ComandoSql = New SqlClient.SqlCommand(cad, Conn)
        ComandoSql.Parameters.AddWithValue("@n", If(n, ""))
        Try
            Dim Reader As SqlClient.SqlDataReader
            Reader = ComandoSql.ExecuteReader
            While (Reader.Read())
                dt.Rows.Add(Reader("id"), Reader("Menu"), Reader("Descripcion"), Reader("Version"), Reader("Tipo"))
            End While
            Reader.Close()

        Catch ex As Exception
            ' After an error, the grid is still bound to the rows read before the failure.
            MsgBox(ex.Message.ToString)
        End Try
        miVista = New DataView(dt)
        DGVRecursos.DataSource = miVista
        Cierra_Coneccion()
    End Sub

    Private Sub Llena_versiones()
        Dim cad As String
        Dim dt As New DataTable
        Dim da As SqlClient.SqlDataAdapter
        cad = "exec TORVEREX_Versiones_Listar"
        Abre_Coneccion_Soporte()
        da = New SqlClient.SqlDataAdapter(cad, Conn)
        da.Fill(dt)
        ' This empty row at index 0 is the "no version" choice, which the combo handler maps back
        ' to the form's own version.
        Dim row As DataRow = dt.NewRow()
        row("Version") = ""
        dt.Rows.InsertAt(row, 0)
        ComboTipoCargo.DataSource = dt
        ComboTipoCargo.DisplayMember = "Version"
        ComboTipoCargo.ValueMember = "Version"
        Cierra_Coneccion()
    End Sub

    Private Sub ComboTipoCargo_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboTipoCargo.SelectedIndexChanged
        If ComboTipoCargo.Items.Count > 0 And ComboTipoCargo.Text <> "" Then
            Llena_Campos(ComboTipoCargo.Text)
        Else
            Llena_Campos(version.ToString)
        End If
    End Sub
End Class
