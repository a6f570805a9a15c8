' Maintains the commercial-condition records of the current client and company through stored
' procedures, with a grid listing them and text boxes editing one row. Load resets the grid and
' fields and fills the list. Clicking a row copies it into the text boxes, Grabar inserts or
' updates it, and Eliminar removes it. TxtIdCondicion carries the row's key between these steps: 0
' means a new record. After a save, the key returned by the procedure goes into KeyBuscar so the
' refreshed list scrolls to that row.
Option Compare Text

Imports System.Data.SqlClient

Public Class FormVCotizacionECond
    ' The commercial conditions a sales quote can carry (its Condiciones tab lists them by Orden).
    Public KeyBuscar As Long

    Private Sub FormVCotizacionECond_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormVCotizacionECond_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        KeyBuscar = 0
        ' With generation off, only the columns defined on the grid appear, and CellClick reads
        ' them by those column names.
        DGVBuscar.AutoGenerateColumns = False
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        Limpia_Campos()
        Buscar()
    End Sub

    Private Sub Limpia_Campos()
        TxtIdCondicion.Text = 0
        TxtOrden.Text = "0"
        TxtNombre.Text = ""
        TxtNotas.Text = ""
    End Sub

    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim da As New SqlDataAdapter("exec TORVEREX_VentaCotizacionCond_Buscar @Cliente,@Empresa", Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        Dim bs As New BindingSource
        Dim dt As New DataTable
        Try
            da.Fill(dt)
            bs.DataSource = dt
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' This runs after the Try, so Cierra_Coneccion is reached whether or not the fill failed;
        ' on failure the grid is bound to a source with no data.
        Cierra_Coneccion()
        DGVBuscar.DataSource = bs
        ' The column check keeps Find from failing when a failed fill left the table without
        ' columns. A KeyBuscar of 0, as after Load, skips repositioning.
        If KeyBuscar <> 0 And dt.Columns.Contains("IdCondicion") Then
            Dim Pos As Integer = bs.Find("IdCondicion", KeyBuscar)
            If Pos >= 0 Then
                bs.Position = Pos
                DGVBuscar.FirstDisplayedScrollingRowIndex = Pos
            End If
        End If
    End Sub

    Private Sub Grabar()
        If Trim(TxtNombre.Text) = "" Then
            MsgBox("Faltan datos.")
            Exit Sub
        End If
        If Not IsNumeric(TxtOrden.Text) Then
            MsgBox("Orden debe ser numérico.")
            Exit Sub
        End If
        Try
            Abre_Coneccion(False)
            Dim Cmd As New SqlCommand("TORVEREX_VentaCotizacionCond_Grabar", Conn)
            Cmd.CommandType = CommandType.StoredProcedure
            ' The parameter is InputOutput: it sends 0 for a new condition or the loaded key for
            ' an edit. After the call it holds the value the procedure returns, which becomes the
            ' new TxtIdCondicion.
            Dim pId As New SqlParameter("@IdCondicion", SqlDbType.BigInt)
            pId.Direction = ParameterDirection.InputOutput
            pId.Value = Val(TxtIdCondicion.Text)
            Cmd.Parameters.Add(pId)
            Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            Cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            Cmd.Parameters.AddWithValue("@Orden", Val(TxtOrden.Text))
            Cmd.Parameters.AddWithValue("@Nombre", TxtNombre.Text)
            Cmd.Parameters.AddWithValue("@Notas", TxtNotas.Text)
            Cmd.ExecuteNonQuery()
            TxtIdCondicion.Text = pId.Value
            ' The key is remembered so the Buscar below scrolls to the saved row; if the call
            ' failed, KeyBuscar keeps its previous value.
            KeyBuscar = Val(TxtIdCondicion.Text)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        Buscar()
    End Sub

    Private Sub Eliminar()
        ' An id of 0 means no row was loaded from the grid, or Nuevo was pressed, so there is
        ' nothing to delete.
        If Val(TxtIdCondicion.Text) = 0 Then Exit Sub
        If MsgBox("¿Elimina el registro?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        Try
            Abre_Coneccion(False)
            Dim Cmd As New SqlCommand("exec TORVEREX_VentaCotizacionCond_Eliminar @Cliente,@Empresa,@IdCondicion", Conn)
            Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            Cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            Cmd.Parameters.AddWithValue("@IdCondicion", Val(TxtIdCondicion.Text))
            Cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        ' The fields are cleared even when the delete failed, which leaves the id at 0 so that a
        ' following Grabar sends a new record.
        Limpia_Campos()
        Buscar()
    End Sub

    Private Sub DGVBuscar_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBuscar.CellClick
        If e.RowIndex < 0 Then Exit Sub
        ' Val turns an empty or null id cell into 0, so such a row is saved as a new record; a
        ' cell holding "17" gives 17.
        TxtIdCondicion.Text = Val(DGVBuscar.Item("IdCondicion", e.RowIndex).Value & "")
        TxtOrden.Text = DGVBuscar.Item("ColOrden", e.RowIndex).Value & ""
        TxtNombre.Text = DGVBuscar.Item("ColNombre", e.RowIndex).Value & ""
        TxtNotas.Text = DGVBuscar.Item("ColNotas", e.RowIndex).Value & ""
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        Limpia_Campos()
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        Grabar()
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        Eliminar()
    End Sub
End Class
