' Shows one escritura linked to a sale and saves or deletes it through stored procedures. Load
' fills defaults from the shared VELTEVIK_ keys, and Llena_Campos then replaces them with the
' stored record when one is found. Grabar sends every field with the current IdEscritura as an
' input-output parameter, keeps the id the procedure returns and copies it to VELTEVIK_varnum1 for
' the calling list. Eliminar deletes by IdEscritura and closes the form. Each database step sits
' between Abre_Coneccion and Cierra_Coneccion.
Option Compare Text

Imports System.Data.SqlClient

Public Class FormVIEscrituraE
    Public MOD_AccionActual As String

    Private Sub FormVIEscrituraE_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormVIEscrituraE_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The caller gives the sale (IdAdmin) in VELTEVIK_LlaveActual and its client in VELTEVIK_LlaveActual3 (name),
        ' VELTEVIK_LlaveActual4 (IdPer) and VELTEVIK_LlaveActual5 (Rut); the escritura of that sale is loaded if it exists.
        MOD_AccionActual = VELTEVIK_AccionActual
        ' Val turns an empty or missing key into 0.
        TxtIdAdmin.Text = Val(VELTEVIK_LlaveActual & "")
        ' Starting at 0 makes Llena_Campos look up the record through IdAdmin alone.
        TxtIdEscritura.Text = 0
        TxtNombre.Text = VELTEVIK_LlaveActual3 & ""
        TxtIdPer.Text = Val(VELTEVIK_LlaveActual4 & "")
        TxtRut.Text = VELTEVIK_LlaveActual5 & ""
        ' These are the defaults for a new record, and they stay when no stored row is found.
        TxtEstado.Text = aEstadoDoc(0)
        TxtEstadoAprobado.Text = aEstadoAprobado(0)
        DTPFechaEscritura.Value = VELTEVIK_Fecha
        TxtMontoEscritura.Text = "0"
        Llena_Campos()
    End Sub

    Private Sub Llena_Campos()
        ' With both keys at 0, as when FormVIEscrituraB.Nuevo passes key 0, the database is not
        ' read and the defaults stay.
        If Val(TxtIdAdmin.Text) = 0 And Val(TxtIdEscritura.Text) = 0 Then Exit Sub
        Abre_Coneccion(False)
        Dim Cmd As New SqlCommand("exec TORVEREX_VIEscritura_Editar @Cliente,@Empresa,@IdAdmin,@IdEscritura", Conn)
        Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        Cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        Cmd.Parameters.AddWithValue("@IdAdmin", Val(TxtIdAdmin.Text))
        Cmd.Parameters.AddWithValue("@IdEscritura", Val(TxtIdEscritura.Text))
        Try
            Dim Rd As SqlDataReader = Cmd.ExecuteReader()
            If Rd.Read() Then
                ' Null columns become 0 or empty text, so the later Val and IsNumeric checks get a
                ' usable value.
                TxtIdEscritura.Text = IIf(DBNull.Value.Equals(Rd("IdEscritura")), 0, Rd("IdEscritura"))
                TxtIdAdmin.Text = IIf(DBNull.Value.Equals(Rd("IdAdmin")), 0, Rd("IdAdmin"))
                ' Client fields are replaced only by non-null values, so the caller's Rut, IdPer
                ' and Nombre survive a row that lacks them.
                If Not DBNull.Value.Equals(Rd("Rut")) Then TxtRut.Text = Rd("Rut")
                If Not DBNull.Value.Equals(Rd("IdPer")) Then TxtIdPer.Text = Rd("IdPer")
                If Not DBNull.Value.Equals(Rd("Nombre")) Then TxtNombre.Text = Rd("Nombre")
                TxtEstado.Text = IIf(DBNull.Value.Equals(Rd("Estado")), "", Rd("Estado"))
                TxtEstadoAprobado.Text = IIf(DBNull.Value.Equals(Rd("EstadoAprobado")), "", Rd("EstadoAprobado"))
                TxtNroEscritura.Text = IIf(DBNull.Value.Equals(Rd("NroEscritura")), "", Rd("NroEscritura"))
                ' A null date keeps the VELTEVIK_Fecha set in Load.
                If Not DBNull.Value.Equals(Rd("FechaEscritura")) Then DTPFechaEscritura.Value = Rd("FechaEscritura")
                TxtNotaria.Text = IIf(DBNull.Value.Equals(Rd("Notaria")), "", Rd("Notaria"))
                TxtRepertorio.Text = IIf(DBNull.Value.Equals(Rd("Repertorio")), "", Rd("Repertorio"))
                TxtMontoEscritura.Text = IIf(DBNull.Value.Equals(Rd("MontoEscritura")), 0, Rd("MontoEscritura"))
                TxtDescripcion.Text = IIf(DBNull.Value.Equals(Rd("Descripcion")), "", Rd("Descripcion"))
                TxtNotas.Text = IIf(DBNull.Value.Equals(Rd("Notas")), "", Rd("Notas"))
            Else
                ' Nothing saved yet for this sale: the record is new.
                TxtIdEscritura.Text = 0
            End If
            Rd.Close()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' This runs both after success and after a reported error.
        Cierra_Coneccion()
    End Sub

    Private Sub Grabar()
        ' This check guards the CDbl conversion of the amount below; text such as abc stops the
        ' save with a message and nothing is sent.
        If Not IsNumeric(TxtMontoEscritura.Text) Then
            MsgBox("Monto Escritura debe ser numérico.")
            Exit Sub
        End If
        Try
            Abre_Coneccion(False)
            Dim Cmd As New SqlCommand("TORVEREX_VIEscritura_Grabar", Conn)
            Cmd.CommandType = CommandType.StoredProcedure
            ' The current id goes out, 0 before the first save, and the procedure's id comes back
            ' through the same parameter.
            Dim pId As New SqlParameter("@IdEscritura", SqlDbType.BigInt)
            pId.Direction = ParameterDirection.InputOutput
            pId.Value = Val(TxtIdEscritura.Text)
            Cmd.Parameters.Add(pId)
            Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            Cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            Cmd.Parameters.AddWithValue("@IdAdmin", Val(TxtIdAdmin.Text))
            Cmd.Parameters.AddWithValue("@IdPer", Val(TxtIdPer.Text))
            Cmd.Parameters.AddWithValue("@Rut", TxtRut.Text)
            Cmd.Parameters.AddWithValue("@Nombre", TxtNombre.Text)
            Cmd.Parameters.AddWithValue("@Estado", TxtEstado.Text)
            Cmd.Parameters.AddWithValue("@EstadoAprobado", TxtEstadoAprobado.Text)
            Cmd.Parameters.AddWithValue("@NroEscritura", TxtNroEscritura.Text)
            ' Only the date part is sent, so the time of day is dropped.
            Cmd.Parameters.AddWithValue("@FechaEscritura", DTPFechaEscritura.Value.Date)
            Cmd.Parameters.AddWithValue("@Notaria", TxtNotaria.Text)
            Cmd.Parameters.AddWithValue("@Repertorio", TxtRepertorio.Text)
            Cmd.Parameters.AddWithValue("@MontoEscritura", CDbl(TxtMontoEscritura.Text))
            Cmd.Parameters.AddWithValue("@Descripcion", TxtDescripcion.Text)
            Cmd.Parameters.AddWithValue("@Notas", TxtNotas.Text)
            Cmd.Parameters.AddWithValue("@Usuario", VELTEVIK_Usuario & "")
            Cmd.ExecuteNonQuery()
            ' Because the returned id is kept, a second Grabar sends that id instead of 0.
            TxtIdEscritura.Text = pId.Value
            ' The search screens reposition on the saved record through VELTEVIK_varnum1.
            VELTEVIK_varnum1 = Val(TxtIdEscritura.Text)
            MOD_AccionActual = "Editar"
            MsgBox("Grabado.")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
    End Sub

    Private Sub Eliminar()
        ' Id 0 means nothing has been saved yet, so there is nothing to delete.
        If Val(TxtIdEscritura.Text) = 0 Then Exit Sub
        If MsgBox("¿Elimina Escritura?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        Try
            Abre_Coneccion(False)
            Dim Cmd As New SqlCommand("exec TORVEREX_VIEscritura_Eliminar @Cliente,@Empresa,@IdEscritura", Conn)
            Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            Cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            Cmd.Parameters.AddWithValue("@IdEscritura", Val(TxtIdEscritura.Text))
            Cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        ' The form closes even when the delete raised; the error has already been shown.
        Me.Close()
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        Grabar()
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        Eliminar()
    End Sub
End Class
