' Maintains the activities of the obra chosen in the main menu. A grid lists them, and clicking a
' row loads it into the edit fields. Grabar and Eliminar run stored procedures keyed by client,
' company, obra and MOD_IdActividad. After every save or delete attempt, the fields are reset to a
' blank activity with id 0 and the grid is reloaded.
Option Compare Text

Imports System.Data.SqlClient

Public Class FormEActividades1

    ' Activity being edited; 0 while creating.
    Private MOD_IdActividad As Long

    Private Sub FormEActividades1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormEActividades1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Activities of the obra selected in the main menu.
        TxtObra.Text = VELTEVIK_Obra
        ' CellClick reads cells by column name, so the grid's defined columns must be named
        ' IdActividad, Fecha, Descripcion, Responsable and Estado.
        DGVBuscar.AutoGenerateColumns = False
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        Limpia_Campos()
        Buscar()
    End Sub

    Private Sub Limpia_Campos()
        ' Resetting the id to 0 is what makes Eliminar refuse to run until a row is clicked again.
        MOD_IdActividad = 0
        DTPFecha.Value = Today
        TxtDescripcion.Text = ""
        ' If returns empty text when VELTEVIK_Usuario is Nothing; otherwise the current user is
        ' the default responsible.
        TxtResponsable.Text = If(VELTEVIK_Usuario, "")
        ComboEstado.Text = "Pendiente"
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        Limpia_Campos()
        TxtDescripcion.Focus()
    End Sub

    Private Sub DGVBuscar_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBuscar.CellClick
        ' Header clicks give RowIndex -1 and are ignored.
        If e.RowIndex < 0 Then Exit Sub
        MOD_IdActividad = Val(DGVBuscar.Item("IdActividad", e.RowIndex).Value & "")
        ' The date is copied only when the cell holds a date, so a null date keeps the picker's
        ' previous value.
        If IsDate(DGVBuscar.Item("Fecha", e.RowIndex).Value) Then DTPFecha.Value = DGVBuscar.Item("Fecha", e.RowIndex).Value
        TxtDescripcion.Text = DGVBuscar.Item("Descripcion", e.RowIndex).Value & ""
        TxtResponsable.Text = DGVBuscar.Item("Responsable", e.RowIndex).Value & ""
        ComboEstado.Text = DGVBuscar.Item("Estado", e.RowIndex).Value & ""
    End Sub

    Private Sub Buscar()
        Dim da As SqlDataAdapter
        Dim dt As New DataTable
        Abre_Coneccion(False)
        da = New SqlDataAdapter("exec TORVEREX_mobrasactividades_Buscar @Cliente,@Empresa,@Obra", Conn)
        ' The two-argument If substitutes empty text for a Nothing client or company.
        da.SelectCommand.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        da.SelectCommand.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        da.SelectCommand.Parameters.AddWithValue("@Obra", TxtObra.Text)
        Try
            da.Fill(dt)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        ' Bound even after a failed fill, leaving an empty grid.
        DGVBuscar.DataSource = dt
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        ' Trim makes a description of only spaces count as empty.
        If Trim(TxtDescripcion.Text) = "" Then
            MsgBox("Debe ingresar la descripción.")
            Exit Sub
        End If
        Dim Cmd As New SqlCommand
        Try
            Abre_Coneccion(False)
            Cmd.CommandText = "exec TORVEREX_mobrasactividades_Grabar @Cliente,@Empresa,@Obra,@IdActividad,@Fecha,@Descripcion,@Responsable,@Estado"
            Cmd.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
            Cmd.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
            Cmd.Parameters.AddWithValue("@Obra", TxtObra.Text)
            Cmd.Parameters.AddWithValue("@IdActividad", MOD_IdActividad)
            Cmd.Parameters.AddWithValue("@Fecha", DTPFecha.Value.Date)
            Cmd.Parameters.AddWithValue("@Descripcion", Trim(TxtDescripcion.Text))
            Cmd.Parameters.AddWithValue("@Responsable", Trim(TxtResponsable.Text))
            Cmd.Parameters.AddWithValue("@Estado", ComboEstado.Text)
            Cmd.Connection = Conn
            Cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Reached on success and failure alike: the connection is closed, the fields are reset and
        ' the list is reloaded.
        Cierra_Coneccion()
        Limpia_Campos()
        Buscar()
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        If MOD_IdActividad = 0 Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
        ' Any answer other than Yes cancels the delete.
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        Dim Cmd As New SqlCommand
        Try
            Abre_Coneccion(False)
            Cmd.CommandText = "exec TORVEREX_mobrasactividades_Eliminar @Cliente,@Empresa,@Obra,@IdActividad"
            Cmd.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
            Cmd.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
            Cmd.Parameters.AddWithValue("@Obra", TxtObra.Text)
            Cmd.Parameters.AddWithValue("@IdActividad", MOD_IdActividad)
            Cmd.Connection = Conn
            Cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Cierra_Coneccion()
        Limpia_Campos()
        Buscar()
    End Sub
End Class
