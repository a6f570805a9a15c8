' Edits one contract type record (Uso text and Estado Si/No) of the current VELTEVIK_Cliente and
' VELTEVIK_Empresa, and lists the template files kept for that type. Load reads the type and id
' left by the caller, loads the record and its files when the id is not 0, and sets the screen
' mode with Activa_Campos. Grabar creates or updates the record through an InputOutput id and
' returns to view mode. Eliminar deletes the record and closes the form. The template buttons open
' FormERemConfiguraContratosEdit through Desplegar and then reload the file grid with
' Llena_Archivos.
Option Compare Text
Imports System.Data.SqlClient

Public Class FormERemConfigContratos

    Public MOD_AccionActual As String
    ''' <summary>
    ''' Type passed by the caller; Inicia_campos copies it back into TxtUso, so ButtonNuevo starts a
    ''' new record with the same type.
    ''' </summary>
    Private xUso As String

    Private Sub FormERemConfigContratos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormERemConfigContratos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        ' The caller's keys are read before the fields are cleared and loaded.
        ' Slot 1 brings the contract type (the menu's finiquito entry passes "FiniquitoDesdeSistema"), slot 2 its id.
        xUso = VELTEVIK_LlaveActual & ""
        ' Val turns an empty slot into 0, so TxtId shows 0 and the form opens in create mode.
        TxtId.Text = Val(VELTEVIK_LlaveActual2 & "")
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
        TxtUso.Text = xUso
        ComboEstado.Items.Clear()
        ComboEstado.Items.Add("Si")
        ComboEstado.Items.Add("No")
        ComboEstado.Text = "Si"
    End Sub

    ''' <summary>
    ''' 1 new, 2 edit, 3 view.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)
        TxtId.Enabled = False
        ' Mode 1 allows only editing and saving. Mode 2 allows editing, saving, new and delete.
        ' Mode 3 locks the fields and allows new, edit and delete.
        TxtUso.Enabled = (n <> 3)
        ComboEstado.Enabled = (n <> 3)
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
        ' With no id there is nothing to read, and the files grid is not loaded either.
        If Val(TxtId.Text) = 0 Then Exit Sub
        Dim CMD As SqlCommand
        Dim Reader As SqlDataReader
        Abre_Coneccion(False)
        CMD = New SqlCommand
        CMD.CommandText = "exec TORVEREX_RemConfigContratos_Editar @Cliente, @Empresa, @Id"
        CMD.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        CMD.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        CMD.Parameters.AddWithValue("@Id", Val(TxtId.Text))
        CMD.Connection = Conn
        Reader = CMD.ExecuteReader()
        If Reader.Read Then
            ' A NULL column becomes an empty string; values are trimmed.
            TxtUso.Text = IIf(DBNull.Value.Equals(Reader("Uso")), "", Reader("Uso")).ToString.Trim
            ComboEstado.Text = IIf(DBNull.Value.Equals(Reader("Estado")), "", Reader("Estado")).ToString.Trim
        End If
        Reader.Close()
        Cierra_Coneccion()
        ' Runs after TxtUso is filled, since the file list is filtered by that text.
        Llena_Archivos()
    End Sub

    ''' <summary>
    ''' Saves the record; a new one gets its Id back from the procedure.
    ''' </summary>
    Private Sub Grabar()
        ' Uso is the only required field; it is also the key for the template files.
        If TxtUso.Text = "" Then
            MsgBox("Debe llenar Tipo Contrato.")
            Exit Sub
        End If
        Try
            Abre_Coneccion(False)
            Dim CMD As New SqlCommand("TORVEREX_RemConfigContratos_Grabar", Conn)
            CMD.CommandType = CommandType.StoredProcedure
            Dim ParId As New SqlParameter("@Id", SqlDbType.BigInt)
            ParId.Direction = ParameterDirection.InputOutput
            ' Sent as 0 for a new record and read back after ExecuteNonQuery, so an update keeps
            ' its id and an insert shows the new one.
            ParId.Value = Val(TxtId.Text)
            CMD.Parameters.Add(ParId)
            CMD.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            CMD.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            CMD.Parameters.AddWithValue("@Uso", TxtUso.Text)
            CMD.Parameters.AddWithValue("@Estado", ComboEstado.Text)
            CMD.ExecuteNonQuery()
            TxtId.Text = ParId.Value.ToString
            Cierra_Coneccion()
            ' After a save the screen returns to view mode; the file grid is not reloaded here.
            Activa_Campos(3)
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub Eliminar()
        ' Reachable only in modes 2 and 3, where Activa_Campos enables the button, so an id has
        ' been loaded or saved.
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        Try
            Abre_Coneccion(False)
            Dim CMD As New SqlCommand("TORVEREX_RemConfigContratos_Eliminar", Conn)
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
        ' An empty id makes the next Grabar send 0 and create a record.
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

    Private Sub Llena_Archivos()
        Abre_Coneccion(False)
        Dim DataAdapter As New SqlDataAdapter("exec TORVEREX_RemContratoArchivos_Buscar @Cliente,@Empresa,@Uso", Conn)
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        ' Files are matched by the type text, not by the record id.
        DataAdapter.SelectCommand.Parameters.AddWithValue("@Uso", TxtUso.Text)
        Dim DTArchivos As New DataTable
        Try
            DataAdapter.Fill(DTArchivos)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        DGVArchivos.AutoGenerateColumns = False
        ' A failed fill leaves the table empty and the grid bound to it.
        DGVArchivos.DataSource = DTArchivos
    End Sub

    ''' <summary>
    ''' Templates (Word files) of this contract type, kept by the template screen.
    ''' </summary>
    Private Sub ButtonAgregarArchivo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAgregarArchivo.Click
        If TxtUso.Text = "" Then
            MsgBox("Debe llenar Tipo Contrato.")
            Exit Sub
        End If
        Dim f As New FormERemConfiguraContratosEdit
        ' Id 0 opens the template screen for a new file of this type; the list is reloaded once
        ' Desplegar returns.
        f.Desplegar(0, TxtUso.Text)
        Llena_Archivos()
    End Sub

    Private Sub ButtonEditarArchivo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditarArchivo.Click
        If IsNothing(DGVArchivos.CurrentCell) Then
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
        Dim f As New FormERemConfiguraContratosEdit
        ' An empty Id cell gives 0, the same as adding a file.
        f.Desplegar(Val(DGVArchivos.Item("Id", DGVArchivos.CurrentCell.RowIndex).Value & ""), TxtUso.Text)
        Llena_Archivos()
    End Sub

End Class
