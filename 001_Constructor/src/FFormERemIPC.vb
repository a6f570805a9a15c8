' Keeps one value per month for the year chosen in ComboAno, reading and writing through stored
' procedures keyed by the current client and company. Buscar reloads the grid and runs again after
' every change, so that rows carry their Ids. Grabar and the delete handler each open and close
' the shared connection Conn around a single command. Nuevo fills the missing months with zeros
' and then turns on editing, and from then on CellValueChanged sends each edited Valor through
' Grabar.
Imports System.Data.SqlClient

''' <summary>
''' Tablas > Remuneraciones > I.P.C.: the monthly values of a year (RemIPC, by client and company).
''' Buscar lists the year chosen, Nuevo adds the months the year still lacks (value 0), Editar opens
''' the Valor column to typing, each value typed being saved, and Eliminar takes away the month selected.
''' </summary>
Public Class FFormERemIPC

    Private Sub FFormERemIPC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DGVBuscar.AutoGenerateColumns = False
        DGVBuscar.MultiSelect = False
        ' Fills the list with twelve years: ten before the current year, the current year and the
        ' next one.
        For a As Integer = Year(VELTEVIK_Fecha) - 10 To Year(VELTEVIK_Fecha) + 1
            ComboAno.Items.Add(a.ToString)
        Next
        ' Buscar reads the year from this text through Val, so it must be set before the first
        ' search.
        ComboAno.Text = Year(VELTEVIK_Fecha)
        Buscar()
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim Formulario As New FormAAyuda
        ' Set before Show, because the help form's Load runs inside Show.
        VELTEVIK_LlaveActual = "FormERemIPC"
        Formulario.Show()
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        ' Reloads first so the months are checked against the database and not against a stale
        ' grid, which could add a month twice.
        Buscar()
        Dim Meses As New List(Of Integer)
        For Each Fila As DataGridViewRow In DGVBuscar.Rows
            Meses.Add(Val(Celda(Fila, "Mes")))
        Next
        For m As Integer = 1 To 12
            ' Only gaps get a row. If months 1 to 3 exist, months 4 to 12 are saved with 0. A
            ' second press adds nothing.
            If Not Meses.Contains(m) Then Grabar(0, Val(ComboAno.Text), m, 0)
        Next
        ' Reloads so the new rows carry their Ids, then opens them for typing.
        Buscar()
        ButtonEditar_Click(ButtonEditar, EventArgs.Empty)
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        DGVBuscar.ReadOnly = False
        Me.Valor.ReadOnly = False
    End Sub

    ' A value typed while editing is saved at once.
    Private Sub DGVBuscar_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DGVBuscar.CellValueChanged
        ' Skips changes while the grid is read-only, on the header row (index -1) and in every
        ' column other than Valor.
        If DGVBuscar.ReadOnly OrElse e.RowIndex < 0 OrElse DGVBuscar.Columns(e.ColumnIndex) IsNot Me.Valor Then Exit Sub
        Dim Fila As DataGridViewRow = DGVBuscar.Rows(e.RowIndex)
        Dim v As Object = Fila.Cells("Valor").Value
        ' Passing the row's own Id makes this save that month's record. Text that is not numeric
        ' is saved as 0.
        Grabar(Val(Celda(Fila, "Id")), Val(Celda(Fila, "Ano")), Val(Celda(Fila, "Mes")), IIf(IsNumeric(v), v, 0))
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        ' With no row selected there is nothing to delete.
        If Not HayFila(DGVBuscar) Then Exit Sub
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Try
            Abre_Coneccion(False)
            Dim Cmd As New SqlCommand("exec TORVEREX_RemIPC_Eliminar @Cliente,@Empresa,@Id", Conn)
            Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            Cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            Cmd.Parameters.AddWithValue("@Id", Val(ModuloLectura.Valor(DGVBuscar, "Id")))
            Cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' Sits outside the Try, so the connection is closed and the grid refreshed even after a
        ' failed delete.
        Cierra_Coneccion()
        Buscar()
    End Sub

    ' The months of the year chosen, in order.
    Private Sub Buscar()
        Dim DT As New DataTable
        Abre_Coneccion(False)
        Dim DA As New SqlDataAdapter("exec TORVEREX_RemIPC_Buscar @Cliente,@Empresa,@Ano", Conn)
        DA.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        DA.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        DA.SelectCommand.Parameters.AddWithValue("@Ano", Val(ComboAno.Text))
        Try
            DA.Fill(DT)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        ' If Fill failed, the table has no columns and sorting on Mes would throw, so the sort is
        ' set only when that column exists.
        If DT.Columns.Contains("Mes") Then DT.DefaultView.Sort = "Mes"
        DGVBuscar.DataSource = DT.DefaultView
    End Sub

    ' Saves a month's value; an Id of 0 adds the month.
    Private Sub Grabar(ByVal Id As Long, ByVal Ano As Integer, ByVal Mes As Integer, ByVal Valor As Decimal)
        ' Errors are only shown, so a caller such as Nuevo's loop goes on to the next month.
        Try
            Abre_Coneccion(False)
            Dim Cmd As New SqlCommand("exec TORVEREX_RemIPC_Grabar @Cliente,@Empresa,@Id,@Ano,@Mes,@Valor", Conn)
            Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            Cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            Cmd.Parameters.AddWithValue("@Id", Id)
            Cmd.Parameters.AddWithValue("@Ano", Ano)
            Cmd.Parameters.AddWithValue("@Mes", Mes)
            Cmd.Parameters.AddWithValue("@Valor", Valor)
            Cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
    End Sub

End Class
