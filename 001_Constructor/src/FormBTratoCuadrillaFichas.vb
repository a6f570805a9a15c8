' Lets the user search the workers of the current site by surname and RUT for the crew date
' received in the second shared key. Each selected worker is then saved in one pass. Load keeps
' that date, sets up a read-only multi-row grid and calls Buscar. ButtonAgregar sends one
' TORVEREX_TratoCuadrillaCab_Grabar call per selected row, taking the worker's data from the grid
' and the notes from TxtNotas. It closes the form only after every row was sent.
Option Compare Text
Imports System.Data.SqlClient
''' <summary>
''' Adds several workers of the current site to the piece-work crew of a date at once
''' (VELTEVIK_LlaveActual2 = the date as text). The rows selected in the grid are saved one by one
''' with TORVEREX_TratoCuadrillaCab_Grabar, as FormETratoCuadrillaEdit saves a single one.
''' </summary>
Public Class FormBTratoCuadrillaFichas
    Public MOD_AccionActual As String
    Dim fechaCuadrilla As String

    Private Sub FormBTratoCuadrillaFichas_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBTratoCuadrillaFichas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        fechaCuadrilla = VELTEVIK_LlaveActual2 & ""
        Me.Text = "Agregar Fichas a la Cuadrilla del " & fechaCuadrilla
        LabelRut.Text = VELTEVIK_NombreID
        TxtApellido1.Text = ""
        TxtRut.Text = ""
        TxtNotas.Text = ""
        DGVBuscar.ReadOnly = True
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        ' Read-only with multi-select, so rows are only picked, never edited, and several can go
        ' in one pass.
        DGVBuscar.MultiSelect = True
        Buscar()
    End Sub

    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim da As New SqlDataAdapter("exec TORVEREX_RemFicha_BuscarCuadrilla @Cliente,@Empresa,@Obra,@Fecha,@Apellido1,@Rut", Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        da.SelectCommand.Parameters.AddWithValue("@Obra", VELTEVIK_Obra & "")
        da.SelectCommand.Parameters.AddWithValue("@Fecha", fechaCuadrilla)
        da.SelectCommand.Parameters.AddWithValue("@Apellido1", TxtApellido1.Text)
        da.SelectCommand.Parameters.AddWithValue("@Rut", TxtRut.Text)
        Dim dt As New DataTable
        Try
            da.Fill(dt)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        ' On a failed Fill the grid is bound to an empty table and nothing can be selected.
        DGVBuscar.DataSource = dt
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Function Celda(ByVal fila As DataGridViewRow, ByVal columna As String) As String
        ' A DBNull cell becomes "" before it reaches Val or a VarChar parameter. Val("") then
        ' gives 0 for a missing IdPer.
        If IsDBNull(fila.Cells(columna).Value) Then Return ""
        Return fila.Cells(columna).Value & ""
    End Function

    Private Sub ButtonAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAgregar.Click
        ' With no row selected, nothing is opened or sent.
        If DGVBuscar.SelectedRows.Count = 0 Then MsgBox("Debe seleccionar Ficha.") : Exit Sub
        Try
            Abre_Coneccion(False)
            ' Each selected row gets its own command, and each is sent with @IdTratero 0 and the
            ' same TxtNotas text.
            For Each fila As DataGridViewRow In DGVBuscar.SelectedRows
                Dim cmd As New SqlCommand("TORVEREX_TratoCuadrillaCab_Grabar", Conn)
                cmd.CommandType = CommandType.StoredProcedure
                cmd.Parameters.Add("@IdTratero", SqlDbType.BigInt).Value = 0
                ' The typed sizes cap what is sent: a 25-character Apellido1 goes as its first 20
                ' characters under VarChar(20).
                cmd.Parameters.Add("@Cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
                cmd.Parameters.Add("@Empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
                cmd.Parameters.Add("@Obra", SqlDbType.VarChar, 10).Value = VELTEVIK_Obra
                cmd.Parameters.Add("@IdPer", SqlDbType.BigInt).Value = Val(Celda(fila, "IdPer"))
                cmd.Parameters.Add("@NFicha", SqlDbType.VarChar, 10).Value = Celda(fila, "NFicha")
                cmd.Parameters.Add("@Notas", SqlDbType.VarChar, 50).Value = TxtNotas.Text
                cmd.Parameters.Add("@Apellido1", SqlDbType.VarChar, 20).Value = Celda(fila, "Apellido1")
                cmd.Parameters.Add("@Apellido2", SqlDbType.VarChar, 20).Value = Celda(fila, "Apellido2")
                cmd.Parameters.Add("@Nombres", SqlDbType.VarChar, 20).Value = Celda(fila, "Nombres")
                cmd.Parameters.Add("@Rut", SqlDbType.VarChar, 30).Value = Celda(fila, "Rut")
                cmd.Parameters.Add("@cargo1", SqlDbType.VarChar, 50).Value = Celda(fila, "Cargo1")
                cmd.Parameters.Add("@Cresultado", SqlDbType.VarChar, 20).Value = Celda(fila, "CResultado")
                cmd.Parameters.Add("@Fecha", SqlDbType.VarChar, 10).Value = fechaCuadrilla
                cmd.ExecuteNonQuery()
            Next
            ' The form closes only after every selected row was sent. On an error the message is
            ' shown, the form stays open, and rows sent before the error remain saved.
            Cierra_Coneccion()
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub
End Class
