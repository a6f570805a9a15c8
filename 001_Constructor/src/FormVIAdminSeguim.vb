' Records follow-up entries for one sale. On load the form copies the caller's shared VELTEVIK_
' parameters into its MOD_ fields, clears the editor and lists the sale's entries. Clicking a row
' copies that entry into the editor. Saving sends the editor to a stored procedure keyed by
' IdSeguim, and deleting removes the entry shown. After each save or delete the list is reloaded,
' and KeyBuscar lets the reload reselect the saved entry.
Option Compare Text

Imports System.Data.SqlClient

Public Class FormVIAdminSeguim
    ' Follow-up notes of one sale: the caller gives the sale (IdAdmin) in VELTEVIK_LlaveActual and its client
    ' in VELTEVIK_LlaveActual3 (name), VELTEVIK_LlaveActual4 (IdPer) and VELTEVIK_LlaveActual5 (Rut).
    Public MOD_IdAdmin As Long
    Public MOD_IdPer As Long
    Public MOD_Rut As String
    Public MOD_Nombre As String
    Public MOD_CodProy As String
    ''' <summary>
    ''' Id of the last saved entry, read by Buscar to reselect its row; 0 means no reselection.
    ''' </summary>
    Public KeyBuscar As Long

    Private Sub FormVIAdminSeguim_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormVIAdminSeguim_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Appending "" turns an unset value into an empty string, so Val yields 0 instead of
        ' failing.
        MOD_IdAdmin = Val(VELTEVIK_LlaveActual & "")
        MOD_Nombre = VELTEVIK_LlaveActual3 & ""
        MOD_IdPer = Val(VELTEVIK_LlaveActual4 & "")
        MOD_Rut = VELTEVIK_LlaveActual5 & ""
        MOD_CodProy = VELTEVIK_Proyecto & ""
        LabelCliente.Text = MOD_Rut & " " & MOD_Nombre
        KeyBuscar = 0
        ' The grid keeps only its designer columns, whose names CellClick reads by string.
        DGVBuscar.AutoGenerateColumns = False
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        Limpia_Campos()
        Buscar()
    End Sub

    Private Sub Limpia_Campos()
        ' Id 0 marks a new entry: Grabar sends it as @IdSeguim, and Eliminar does nothing while it
        ' is 0.
        TxtIdSeguim.Text = 0
        DTPFecha.Value = VELTEVIK_Fecha
        DTPFAgenda.Value = VELTEVIK_Fecha
        TxtActividad.Text = ""
        TxtEstado.Text = ""
        TxtNotas.Text = ""
    End Sub

    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim da As New SqlDataAdapter("exec TORVEREX_VIAdminSeguimiento_Buscar @Cliente,@Empresa,@IdAdmin", Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        da.SelectCommand.Parameters.AddWithValue("@IdAdmin", MOD_IdAdmin)
        Dim bs As New BindingSource
        Dim dt As New DataTable
        ' If the fill fails, the error is shown and the grid is still bound, but to a
        ' BindingSource with no data.
        Try
            da.Fill(dt)
            bs.DataSource = dt
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        DGVBuscar.DataSource = bs
        ' The column check keeps Find from running on a table that lacks IdSeguim. For example,
        ' after saving entry 42, Find returns its row index and the grid scrolls there, while -1
        ' leaves the grid unscrolled.
        If KeyBuscar <> 0 And dt.Columns.Contains("IdSeguim") Then
            Dim Pos As Integer = bs.Find("IdSeguim", KeyBuscar)
            If Pos >= 0 Then
                bs.Position = Pos
                DGVBuscar.FirstDisplayedScrollingRowIndex = Pos
            End If
        End If
    End Sub

    Private Sub Grabar()
        If Trim(DTPFecha.Text) = "" Then
            MsgBox("Faltan datos.")
            Exit Sub
        End If
        Try
            Abre_Coneccion(False)
            Dim Cmd As New SqlCommand("TORVEREX_VIAdminSeguimiento_Grabar", Conn)
            Cmd.CommandType = CommandType.StoredProcedure
            Dim pId As New SqlParameter("@IdSeguim", SqlDbType.BigInt)
            ' The current id goes in (0 for a new entry) and the procedure's id comes back, so a
            ' second save of the same entry passes that id again.
            pId.Direction = ParameterDirection.InputOutput
            pId.Value = Val(TxtIdSeguim.Text)
            Cmd.Parameters.Add(pId)
            Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            Cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            Cmd.Parameters.AddWithValue("@IdAdmin", MOD_IdAdmin)
            Cmd.Parameters.AddWithValue("@IdPer", MOD_IdPer)
            Cmd.Parameters.AddWithValue("@Rut", MOD_Rut)
            Cmd.Parameters.AddWithValue("@Nombre", MOD_Nombre)
            Cmd.Parameters.AddWithValue("@CodProy", MOD_CodProy)
            ' Only the date part is sent, without the time of day.
            Cmd.Parameters.AddWithValue("@Fecha", DTPFecha.Value.Date)
            Cmd.Parameters.AddWithValue("@FAgenda", DTPFAgenda.Value.Date)
            Cmd.Parameters.AddWithValue("@Actividad", TxtActividad.Text)
            Cmd.Parameters.AddWithValue("@Estado", TxtEstado.Text)
            Cmd.Parameters.AddWithValue("@Notas", TxtNotas.Text)
            Cmd.Parameters.AddWithValue("@Usuario", VELTEVIK_Usuario & "")
            Cmd.ExecuteNonQuery()
            TxtIdSeguim.Text = pId.Value
            ' If the command throws, these two lines are skipped, so the text box and KeyBuscar
            ' keep their earlier values.
            KeyBuscar = Val(TxtIdSeguim.Text)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' The connection is closed and the list reloaded whether or not the save succeeded.
        Cierra_Coneccion()
        Buscar()
    End Sub

    Private Sub Eliminar()
        If Val(TxtIdSeguim.Text) = 0 Then Exit Sub
        If MsgBox("¿Elimina el registro?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        Try
            Abre_Coneccion(False)
            Dim Cmd As New SqlCommand("exec TORVEREX_VIAdminSeguimiento_Eliminar @Cliente,@Empresa,@IdSeguim", Conn)
            Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            Cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            Cmd.Parameters.AddWithValue("@IdSeguim", Val(TxtIdSeguim.Text))
            Cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        ' Clearing resets the id to 0, while KeyBuscar still holds the deleted id, so the reload's
        ' Find misses and no row is scrolled to.
        Limpia_Campos()
        Buscar()
    End Sub

    Private Sub DGVBuscar_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBuscar.CellClick
        If e.RowIndex < 0 Then Exit Sub
        ' A null cell becomes an empty string, which Val turns into 0.
        TxtIdSeguim.Text = Val(DGVBuscar.Item("IdSeguim", e.RowIndex).Value & "")
        ' The IsDate checks skip null or non-date cells, and the pickers then keep their previous
        ' dates.
        If IsDate(DGVBuscar.Item("ColFecha", e.RowIndex).Value) Then DTPFecha.Value = DGVBuscar.Item("ColFecha", e.RowIndex).Value
        If IsDate(DGVBuscar.Item("ColFAgenda", e.RowIndex).Value) Then DTPFAgenda.Value = DGVBuscar.Item("ColFAgenda", e.RowIndex).Value
        TxtActividad.Text = DGVBuscar.Item("ColActividad", e.RowIndex).Value & ""
        TxtEstado.Text = DGVBuscar.Item("ColEstado", e.RowIndex).Value & ""
        TxtNotas.Text = DGVBuscar.Item("ColNotas", e.RowIndex).Value & ""
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        ' Only the editor is cleared; the entry is created when Grabar runs with id 0.
        Limpia_Campos()
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        Grabar()
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        Eliminar()
    End Sub
End Class
