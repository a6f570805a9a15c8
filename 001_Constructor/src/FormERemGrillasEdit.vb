' Edits one grid record (name, grid type and use) kept in SQL Server through stored procedures. On
' load it reads the caller's keys from the shared VELTEVIK_ variables and loads the record when
' the id is not zero. Activa_Campos then enables the controls for create, edit or view. Grabar
' sends the id as input/output so that a new record comes back with its id, then switches to view;
' Eliminar deletes after confirmation and closes the form. Each database step opens the shared
' connection with Abre_Coneccion and closes it with Cierra_Coneccion.
Option Compare Text
Imports System.Data.SqlClient

Public Class FormERemGrillasEdit

    Public MOD_AccionActual As String
    ''' <summary>
    ''' Neither value is on screen; Grabar sends both unchanged. In edit mode Llena_Campos reads the
    ''' grid type from the record, and ButtonNuevo keeps both, so a record created after viewing
    ''' another inherits its type and use.
    ''' </summary>
    Private xTipoGrilla, xUso As String

    Private Sub FormERemGrillasEdit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormERemGrillasEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        ' The caller's keys are read before the fields are cleared and loaded.
        ' Editing brings id, name and use in slots 1, 2 and 5; a new grid brings the grid type in slot 4
        ' and keeps the use the grids screen was opened with in slot 6.
        TxtId.Text = Val(VELTEVIK_LlaveActual & "")
        If MOD_AccionActual = "Nuevo" Then
            xTipoGrilla = VELTEVIK_LlaveActual4 & ""
            xUso = VELTEVIK_LlaveActual6 & ""
        Else
            xUso = VELTEVIK_LlaveActual5 & ""
        End If
        ' The name is cleared first so that a record the procedure does not return leaves it
        ' blank.
        Inicia_campos()
        Llena_Campos()
        ' A record passed in opens read-only; none opens in create mode.
        If Val(TxtId.Text) <> 0 Then
            Activa_Campos(3)
        Else
            Activa_Campos(1)
        End If
    End Sub

    Private Sub Inicia_campos()
        TxtNombre.Text = ""
    End Sub

    ''' <summary>
    ''' 1 new, 2 edit, 3 view.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)
        TxtId.Enabled = False
        ' Traced: mode 1 enables name and Grabar only; mode 2 adds Nuevo and Eliminar; mode 3
        ' disables name and Grabar and enables Nuevo, Editar and Eliminar.
        TxtNombre.Enabled = (n <> 3)
        ButtonGrabar.Enabled = (n <> 3)
        ButtonNuevo.Enabled = (n <> 1)
        ButtonEditar.Enabled = (n = 3)
        ButtonEliminar.Enabled = (n <> 1)
        If n = 1 Then
            LblAccion.Text = "Creando..."
        ElseIf n = 2 Then
            LblAccion.Text = "Editando..."
        Else
            LblAccion.Text = "Vista"
        End If
    End Sub

    Private Sub Llena_Campos()
        If Val(TxtId.Text) = 0 Then Exit Sub
        Dim CMD As SqlCommand
        Dim Reader As SqlDataReader
        Abre_Coneccion(False)
        CMD = New SqlCommand
        CMD.CommandText = "exec TORVEREX_RemGrillas_Editar @Cliente, @Empresa, @Id"
        CMD.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        CMD.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        CMD.Parameters.AddWithValue("@Id", Val(TxtId.Text))
        CMD.Connection = Conn
        Reader = CMD.ExecuteReader()
        ' With no row, the name stays blank and xTipoGrilla keeps whatever it held before.
        If Reader.Read Then
            TxtNombre.Text = IIf(DBNull.Value.Equals(Reader("Nombre")), "", Reader("Nombre")).ToString.Trim
            xTipoGrilla = IIf(DBNull.Value.Equals(Reader("TipoGrilla")), "", Reader("TipoGrilla")).ToString.Trim
        End If
        Reader.Close()
        Cierra_Coneccion()
    End Sub

    ''' <summary>
    ''' Saves the record; a new one gets its Id back from the procedure.
    ''' </summary>
    Private Sub Grabar()
        ' A name of only spaces is also rejected, before any connection is opened.
        If TxtNombre.Text.Trim = "" Then
            MsgBox("Debe llenar Nombre.")
            Exit Sub
        End If
        Try
            Abre_Coneccion(False)
            Dim CMD As New SqlCommand("TORVEREX_RemGrillas_Grabar", Conn)
            CMD.CommandType = CommandType.StoredProcedure
            Dim ParId As New SqlParameter("@Id", SqlDbType.BigInt)
            ParId.Direction = ParameterDirection.InputOutput
            ' After ButtonNuevo the text is "", so Val sends 0; the procedure then returns the new
            ' id, for example 57.
            ParId.Value = Val(TxtId.Text)
            CMD.Parameters.Add(ParId)
            CMD.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            CMD.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            CMD.Parameters.AddWithValue("@TipoGrilla", xTipoGrilla)
            CMD.Parameters.AddWithValue("@Uso", xUso)
            CMD.Parameters.AddWithValue("@Nombre", TxtNombre.Text)
            CMD.ExecuteNonQuery()
            ' The output value is read only after ExecuteNonQuery, so that later saves and
            ' Eliminar use the stored id.
            TxtId.Text = ParId.Value.ToString
            Cierra_Coneccion()
            Activa_Campos(3)
        Catch ex As Exception
            ' On failure the mode is not changed, so the user can correct and save again.
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub Eliminar()
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        Try
            Abre_Coneccion(False)
            Dim CMD As New SqlCommand("TORVEREX_RemGrillas_Eliminar", Conn)
            CMD.CommandType = CommandType.StoredProcedure
            CMD.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            CMD.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            CMD.Parameters.AddWithValue("@Id", Val(TxtId.Text))
            CMD.ExecuteNonQuery()
            Cierra_Coneccion()
            ' The record shown no longer exists.
            Me.Close()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        ' An empty id makes Grabar send 0, so the next save creates a record.
        TxtId.Text = ""
        Inicia_campos()
        Activa_Campos(1)
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Activa_Campos(2)
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        Grabar()
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        Eliminar()
    End Sub

End Class
