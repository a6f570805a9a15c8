' Edits one follow-up email record with a subject, a status and two paragraphs through stored
' procedures scoped by client and company. Load takes the id from VELTEVIK_LlaveActual and reads
' the record unless the mode is "Nuevo". Grabar inserts or updates through an in/out id, publishes
' that id in VELTEVIK_varnum1 and switches the mode to "Editar", which is what allows Eliminar to
' run. Option Compare Text makes the "Nuevo" checks ignore case.
Option Compare Text

Imports System.Data.SqlClient

Public Class FormVentaSeguimientoEmail
    ''' <summary>
    ''' Mode string that decides whether the record is loaded on open and whether it may be deleted.
    ''' </summary>
    Public MOD_AccionActual As String

    Private Sub FormVentaSeguimientoEmail_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormVentaSeguimientoEmail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The record comes in VELTEVIK_LlaveActual (0 for a new one).
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtId.Text = Val(VELTEVIK_LlaveActual & "")
        ' Any mode other than "Nuevo" (in any letter case) loads the record by id.
        If MOD_AccionActual <> "Nuevo" Then Llena_Campos()
    End Sub

    Private Sub Llena_Campos()
        Abre_Coneccion(False)
        Dim Cmd As New SqlCommand("exec TORVEREX_VentaSeguimientoEmail_Editar @Cliente,@Empresa,@Id", Conn)
        Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        Cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        Cmd.Parameters.AddWithValue("@Id", Val(TxtId.Text))
        Try
            Dim Rd As SqlDataReader = Cmd.ExecuteReader()
            ' A missing id leaves the fields blank without any message.
            If Rd.Read() Then
                TxtAsunto.Text = IIf(DBNull.Value.Equals(Rd("Asunto")), "", Rd("Asunto"))
                TxtEstado.Text = IIf(DBNull.Value.Equals(Rd("Estado")), "", Rd("Estado"))
                TxtParrafo1.Text = IIf(DBNull.Value.Equals(Rd("Parrafo1")), "", Rd("Parrafo1"))
                TxtParrafo2.Text = IIf(DBNull.Value.Equals(Rd("Parrafo2")), "", Rd("Parrafo2"))
            End If
            Rd.Close()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
    End Sub

    Private Sub Grabar()
        ' A subject is required; spaces alone count as empty.
        If Trim(TxtAsunto.Text) = "" Then
            MsgBox("Debe ingresar asunto.")
            Exit Sub
        End If
        Try
            Abre_Coneccion(False)
            Dim Cmd As New SqlCommand("TORVEREX_VentaSeguimientoEmail_Grabar", Conn)
            Cmd.CommandType = CommandType.StoredProcedure
            ' Sends the current id (0 for new) and reads back the id the procedure leaves in it,
            ' which TxtId then holds.
            Dim pId As New SqlParameter("@Id", SqlDbType.BigInt)
            pId.Direction = ParameterDirection.InputOutput
            pId.Value = Val(TxtId.Text)
            Cmd.Parameters.Add(pId)
            Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            Cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            Cmd.Parameters.AddWithValue("@Asunto", TxtAsunto.Text)
            Cmd.Parameters.AddWithValue("@Estado", TxtEstado.Text)
            Cmd.Parameters.AddWithValue("@Parrafo1", TxtParrafo1.Text)
            Cmd.Parameters.AddWithValue("@Parrafo2", TxtParrafo2.Text)
            Cmd.ExecuteNonQuery()
            TxtId.Text = pId.Value
            ' The id is published for the calling screen.
            VELTEVIK_varnum1 = Val(TxtId.Text)
            ' After the first save, Eliminar no longer exits early.
            MOD_AccionActual = "Editar"
            ' Shown only when the procedure raised no exception.
            MsgBox("Grabado.")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
    End Sub

    Private Sub Eliminar()
        ' A record still in "Nuevo" mode has never been saved and cannot be deleted.
        If MOD_AccionActual = "Nuevo" Then Exit Sub
        If MsgBox("¿Elimina el registro?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        Try
            Abre_Coneccion(False)
            Dim Cmd As New SqlCommand("exec TORVEREX_VentaSeguimientoEmail_Eliminar @Cliente,@Empresa,@Id", Conn)
            Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            Cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            Cmd.Parameters.AddWithValue("@Id", Val(TxtId.Text))
            Cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        ' The form closes whether or not the delete raised an error.
        Me.Close()
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        Grabar()
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        Eliminar()
    End Sub
End Class
