' Lists, adds and removes the calendar days of type PAGOS for the current client and company, one
' year at a time. Load prepares the grid, then sets MOD_Cargado, then calls Buscar, and each later
' change of year searches again. Saving uses the picked date and deleting uses the selected row's
' date; both go through Ejecuta and then refresh the grid.
Option Compare Text

Imports System.Data.SqlClient

Public Class FormECalendarioP

    ' Calendar these days belong to; CALCULA_FVENCE moves due dates onto it.
    Private Const MOD_Tipo As String = "PAGOS"
    ' Set once Load has run, so the year control does not search while the form is being built.
    Private MOD_Cargado As Boolean

    Private Sub FormECalendarioP_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormECalendarioP_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DGVBuscar.AutoGenerateColumns = False
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        ' This raises ValueChanged while MOD_Cargado is still False, so that Buscar returns at
        ' once and only the explicit call below queries.
        NumAno.Value = Year(Today)
        DTPFecha.Value = Today
        MOD_Cargado = True
        Buscar()
    End Sub

    Private Sub NumAno_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumAno.ValueChanged
        Buscar()
    End Sub

    Private Sub Buscar()
        If Not MOD_Cargado Then Exit Sub
        Dim da As SqlDataAdapter
        Dim dt As New DataTable
        Abre_Coneccion(False)
        da = New SqlDataAdapter("exec TORVEREX_mcalendario_Buscar @Cliente,@Empresa,@Tipo,@Ano", Conn)
        ' A client or company of Nothing is sent as an empty string.
        da.SelectCommand.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        da.SelectCommand.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        da.SelectCommand.Parameters.AddWithValue("@Tipo", MOD_Tipo)
        da.SelectCommand.Parameters.AddWithValue("@Ano", CInt(NumAno.Value))
        ' If the fill fails, the full exception is shown and dt is still bound, so the grid shows
        ' an empty table.
        Try
            da.Fill(dt)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        DGVBuscar.DataSource = dt
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        Ejecuta("exec TORVEREX_mcalendario_Grabar @Cliente,@Empresa,@Tipo,@Fecha", DTPFecha.Value.Date)
        ' This jumps to the saved date's year; if the year changes, ValueChanged also runs Buscar.
        NumAno.Value = DTPFecha.Value.Year
        Buscar()
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        If IsNothing(DGVBuscar.CurrentCell) Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
        ' The date comes from the current row's "Fecha" column, not from the date picker.
        Dim wfecha As Date = CDate(DGVBuscar.Item("Fecha", DGVBuscar.CurrentCell.RowIndex).Value)
        If MsgBox("¿ Elimina el día " & wfecha.ToShortDateString & " ?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        Ejecuta("exec TORVEREX_mcalendario_Eliminar @Cliente,@Empresa,@Tipo,@Fecha", wfecha)
        Buscar()
    End Sub

    Private Sub Ejecuta(ByVal Sql As String, ByVal wfecha As Date)
        Dim Cmd As New SqlCommand
        Try
            Abre_Coneccion(False)
            Cmd.CommandText = Sql
            Cmd.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
            Cmd.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
            Cmd.Parameters.AddWithValue("@Tipo", MOD_Tipo)
            Cmd.Parameters.AddWithValue("@Fecha", wfecha)
            Cmd.Connection = Conn
            Cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Cierra_Coneccion()
    End Sub
End Class
