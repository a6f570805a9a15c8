' Loads, saves and deletes the withdrawal record of one sale. Load reads the sale and client keys
' from shared globals, fills defaults, and calls Llena_Campos. Llena_Campos overwrites the
' defaults with any stored row. Grabar sends every field to a stored procedure and gets the record
' id back. Eliminar deletes by that id and closes the form. Option Compare Text makes string
' comparisons here case-insensitive.
Option Compare Text

Imports System.Data.SqlClient

Public Class FormVIDesistimientoE
    ''' <summary>
    ''' Holds the action given when the form opened, so later changes to VELTEVIK_AccionActual by
    ''' other dialogs do not alter it. Grabar switches it to "Editar" after a successful save.
    ''' </summary>
    Public MOD_AccionActual As String

    Private Sub FormVIDesistimientoE_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormVIDesistimientoE_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The caller gives the sale (IdAdmin) in VELTEVIK_LlaveActual and its client in VELTEVIK_LlaveActual3 (name),
        ' VELTEVIK_LlaveActual4 (IdPer) and VELTEVIK_LlaveActual5 (Rut); the desistimiento of that sale is loaded if it exists.
        MOD_AccionActual = VELTEVIK_AccionActual
        ' Appending "" turns a Nothing key into "", which Val reads as 0 instead of raising an
        ' error.
        TxtIdAdmin.Text = Val(VELTEVIK_LlaveActual & "")
        ' An id of 0 marks an unsaved record: Grabar sends it as the id of a new row, and Eliminar
        ' refuses to act on it.
        TxtIdDesistimiento.Text = 0
        TxtNombre.Text = VELTEVIK_LlaveActual3 & ""
        TxtIdPer.Text = Val(VELTEVIK_LlaveActual4 & "")
        TxtRut.Text = VELTEVIK_LlaveActual5 & ""
        ' The defaults are the first entries of the status arrays. A stored row replaces them in
        ' Llena_Campos.
        TxtEstado.Text = aEstadoDoc(0)
        TxtEstadoAprobado.Text = aEstadoAprobado(0)
        DTPFechaDesistimiento.Value = VELTEVIK_Fecha
        TxtMontoDevolucion.Text = "0"
        Llena_Campos()
    End Sub

    Private Sub Llena_Campos()
        ' The query runs only if at least one of the two ids is nonzero.
        If Val(TxtIdAdmin.Text) = 0 And Val(TxtIdDesistimiento.Text) = 0 Then Exit Sub
        Abre_Coneccion(False)
        Dim Cmd As New SqlCommand("exec TORVEREX_VIDesistimiento_Editar @Cliente,@Empresa,@IdAdmin,@IdDesistimiento", Conn)
        Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        Cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        Cmd.Parameters.AddWithValue("@IdAdmin", Val(TxtIdAdmin.Text))
        Cmd.Parameters.AddWithValue("@IdDesistimiento", Val(TxtIdDesistimiento.Text))
        Try
            Dim Rd As SqlDataReader = Cmd.ExecuteReader()
            If Rd.Read() Then
                TxtIdDesistimiento.Text = IIf(DBNull.Value.Equals(Rd("IdDesistimiento")), 0, Rd("IdDesistimiento"))
                TxtIdAdmin.Text = IIf(DBNull.Value.Equals(Rd("IdAdmin")), 0, Rd("IdAdmin"))
                ' A null in Rut, IdPer or Nombre keeps the value passed by the caller rather than
                ' clearing the box.
                If Not DBNull.Value.Equals(Rd("Rut")) Then TxtRut.Text = Rd("Rut")
                If Not DBNull.Value.Equals(Rd("IdPer")) Then TxtIdPer.Text = Rd("IdPer")
                If Not DBNull.Value.Equals(Rd("Nombre")) Then TxtNombre.Text = Rd("Nombre")
                TxtEstado.Text = IIf(DBNull.Value.Equals(Rd("Estado")), "", Rd("Estado"))
                TxtEstadoAprobado.Text = IIf(DBNull.Value.Equals(Rd("EstadoAprobado")), "", Rd("EstadoAprobado"))
                ' A null date leaves the picker on VELTEVIK_Fecha, set in Load.
                If Not DBNull.Value.Equals(Rd("FechaDesistimiento")) Then DTPFechaDesistimiento.Value = Rd("FechaDesistimiento")
                TxtTipoDesistimiento.Text = IIf(DBNull.Value.Equals(Rd("TipoDesistimiento")), "", Rd("TipoDesistimiento"))
                TxtMontoDevolucion.Text = IIf(DBNull.Value.Equals(Rd("MontoDevolucion")), 0, Rd("MontoDevolucion"))
                TxtNotas.Text = IIf(DBNull.Value.Equals(Rd("Notas")), "", Rd("Notas"))
            Else
                ' Nothing saved yet for this sale: the record is new.
                TxtIdDesistimiento.Text = 0
            End If
            Rd.Close()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' This runs after the Try, so the connection is closed whether or not the read raised an
        ' error.
        Cierra_Coneccion()
    End Sub

    Private Sub Grabar()
        ' The check runs before any connection opens and protects the CDbl conversion in the
        ' parameter list below.
        If Not IsNumeric(TxtMontoDevolucion.Text) Then
            MsgBox("Monto Devolución debe ser numérico.")
            Exit Sub
        End If
        Try
            Abre_Coneccion(False)
            Dim Cmd As New SqlCommand("TORVEREX_VIDesistimiento_Grabar", Conn)
            Cmd.CommandType = CommandType.StoredProcedure
            Dim pId As New SqlParameter("@IdDesistimiento", SqlDbType.BigInt)
            ' The value goes both ways. The current id is sent in, and whatever the procedure
            ' leaves in the parameter is copied back into the box. A second save then sends that
            ' returned id.
            pId.Direction = ParameterDirection.InputOutput
            pId.Value = Val(TxtIdDesistimiento.Text)
            Cmd.Parameters.Add(pId)
            Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            Cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            Cmd.Parameters.AddWithValue("@IdAdmin", Val(TxtIdAdmin.Text))
            Cmd.Parameters.AddWithValue("@IdPer", Val(TxtIdPer.Text))
            Cmd.Parameters.AddWithValue("@Rut", TxtRut.Text)
            Cmd.Parameters.AddWithValue("@Nombre", TxtNombre.Text)
            Cmd.Parameters.AddWithValue("@Estado", TxtEstado.Text)
            Cmd.Parameters.AddWithValue("@EstadoAprobado", TxtEstadoAprobado.Text)
            ' Only the date is stored. The picker's time of day is dropped.
            Cmd.Parameters.AddWithValue("@FechaDesistimiento", DTPFechaDesistimiento.Value.Date)
            Cmd.Parameters.AddWithValue("@TipoDesistimiento", TxtTipoDesistimiento.Text)
            Cmd.Parameters.AddWithValue("@MontoDevolucion", CDbl(TxtMontoDevolucion.Text))
            Cmd.Parameters.AddWithValue("@Notas", TxtNotas.Text)
            Cmd.Parameters.AddWithValue("@Usuario", VELTEVIK_Usuario & "")
            Cmd.ExecuteNonQuery()
            TxtIdDesistimiento.Text = pId.Value
            ' The search screens reposition on the saved record through VELTEVIK_varnum1.
            VELTEVIK_varnum1 = Val(TxtIdDesistimiento.Text)
            MOD_AccionActual = "Editar"
            MsgBox("Grabado.")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
    End Sub

    Private Sub Eliminar()
        ' With no saved id there is nothing to delete, so the confirmation is not shown.
        If Val(TxtIdDesistimiento.Text) = 0 Then Exit Sub
        If MsgBox("¿Elimina Desistimiento?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        Try
            Abre_Coneccion(False)
            Dim Cmd As New SqlCommand("exec TORVEREX_VIDesistimiento_Eliminar @Cliente,@Empresa,@IdDesistimiento", Conn)
            Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            Cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            Cmd.Parameters.AddWithValue("@IdDesistimiento", Val(TxtIdDesistimiento.Text))
            Cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        ' The form closes after the delete attempt, even when the error message was shown.
        Me.Close()
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        Grabar()
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        Eliminar()
    End Sub

    Private Sub ButtonAyudaTipoDesistimiento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaTipoDesistimiento.Click
        ' The withdrawal types are the code table 64 (menu Tipo de Desistimiento).
        Dim f As New FormBGlosas
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 64
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        ' The value is cleared first, so an empty result means nothing was chosen and the current
        ' type stays.
        If VELTEVIK_varstr1 <> "" Then TxtTipoDesistimiento.Text = VELTEVIK_varstr1
    End Sub
End Class
