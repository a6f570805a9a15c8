' Edits the reserva of one sale. Load fills the client fields and defaults from the VELTEVIK
' globals. When the sale screen opens it and sets Tag, the total and the suggested amounts come
' from that screen. Llena_Campos then loads any saved reserva over those defaults; when there is
' no Tag, Llena_Total reads the total from the sale afterwards. Grabar checks both amounts and
' saves through TORVEREX_VIReserva_Grabar with an InputOutput id. Eliminar deletes by that id and
' closes the form.
Option Compare Text

Imports System.Data.SqlClient

Public Class FormVIReservaE
    ''' <summary>
    ''' Holds the mode given by the caller. Grabar switches it to "Editar" after the first save;
    ''' inside this form it is only written.
    ''' </summary>
    Public MOD_AccionActual As String

    Private Sub FormVIReservaE_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormVIReservaE_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The caller gives the sale (IdAdmin) in VELTEVIK_LlaveActual and its client in VELTEVIK_LlaveActual3 (name),
        ' VELTEVIK_LlaveActual4 (IdPer) and VELTEVIK_LlaveActual5 (Rut); the reserva of that sale is loaded if it exists.
        MOD_AccionActual = VELTEVIK_AccionActual
        ' The & "" turns Nothing into an empty string so that Val returns 0 instead of failing.
        TxtIdAdmin.Text = Val(VELTEVIK_LlaveActual & "")
        ' The reserva id always starts at 0, so Llena_Campos looks it up by IdAdmin alone.
        TxtIdReserva.Text = 0
        TxtNombre.Text = VELTEVIK_LlaveActual3 & ""
        TxtIdPer.Text = Val(VELTEVIK_LlaveActual4 & "")
        TxtRut.Text = VELTEVIK_LlaveActual5 & ""
        ' These are defaults for a reserva not yet saved; a row from Llena_Campos replaces them.
        TxtEstado.Text = aEstadoDoc(0)
        TxtEstadoAprobado.Text = aEstadoAprobado(0)
        DTPFechaReserva.Value = VELTEVIK_Fecha
        TxtMontoReserva.Text = "0"
        TxtMontoPie.Text = "0"
        ' The sale screen gives its total in Tag and its down payment and reservation amounts in
        ' VELTEVIK_LlaveActual6 and VELTEVIK_LlaveActual7; they are the defaults of a reservation not yet saved. Opened
        ' by another screen (no Tag), those globals hold what an earlier screen left (a sales note's freight flag, True).
        TxtTotal.Text = Me.Tag & ""
        ' Any Tag, even an empty string, counts as being opened by the sale screen.
        If Me.Tag IsNot Nothing Then
            ' Only a numeric global replaces the "0" default. For example, "250000" fills the pie
            ' amount, while text that is not a number leaves it at "0".
            If IsNumeric(VELTEVIK_LlaveActual6) Then TxtMontoPie.Text = VELTEVIK_LlaveActual6
            If IsNumeric(VELTEVIK_LlaveActual7) Then TxtMontoReserva.Text = VELTEVIK_LlaveActual7
        End If
        ' This runs after the defaults, so a saved reserva's own amounts override the ones the
        ' sale screen suggested.
        Llena_Campos()
        ' Opened by another screen (Reservas > Editar), the total is read from the sale.
        If Me.Tag Is Nothing Then Llena_Total()
    End Sub

    Private Sub Llena_Total()
        ' Without a sale there is no total to read, and TxtTotal stays blank.
        If Val(TxtIdAdmin.Text) = 0 Then Exit Sub
        Abre_Coneccion(False)
        Dim Cmd As New SqlCommand("exec TORVEREX_VIAdmin_Editar @Cliente,@Empresa,@IdAdmin", Conn)
        Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        Cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        ' The id is sent as text, for example "15".
        Cmd.Parameters.AddWithValue("@IdAdmin", CStr(Val(TxtIdAdmin.Text)))
        Dim Rd As SqlDataReader = Cmd.ExecuteReader()
        ' A null total leaves the field blank. Otherwise N2 formats it with two decimals and
        ' culture separators, for example 1234567.5 becomes "1,234,567.50" under en-US.
        If Rd.Read() AndAlso Not DBNull.Value.Equals(Rd("Total")) Then TxtTotal.Text = CDbl(Rd("Total")).ToString("N2")
        Rd.Close()
        Cierra_Coneccion()
    End Sub

    Private Sub Llena_Campos()
        ' While Load runs TxtIdReserva is 0, so in practice only IdAdmin decides whether anything
        ' is looked up.
        If Val(TxtIdAdmin.Text) = 0 And Val(TxtIdReserva.Text) = 0 Then Exit Sub
        Abre_Coneccion(False)
        Dim Cmd As New SqlCommand("exec TORVEREX_VIReserva_Editar @Cliente,@Empresa,@IdAdmin,@IdReserva", Conn)
        Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        Cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        Cmd.Parameters.AddWithValue("@IdAdmin", Val(TxtIdAdmin.Text))
        Cmd.Parameters.AddWithValue("@IdReserva", Val(TxtIdReserva.Text))
        Try
            Dim Rd As SqlDataReader = Cmd.ExecuteReader()
            ' Only the first row returned is used.
            If Rd.Read() Then
                ' IIf evaluates both branches, which works here because reading a column does not
                ' fail. DBNull becomes 0 for ids and amounts and "" for text.
                TxtIdReserva.Text = IIf(DBNull.Value.Equals(Rd("IdReserva")), 0, Rd("IdReserva"))
                TxtIdAdmin.Text = IIf(DBNull.Value.Equals(Rd("IdAdmin")), 0, Rd("IdAdmin"))
                ' A null client field keeps the value the caller passed in Load.
                If Not DBNull.Value.Equals(Rd("Rut")) Then TxtRut.Text = Rd("Rut")
                If Not DBNull.Value.Equals(Rd("IdPer")) Then TxtIdPer.Text = Rd("IdPer")
                If Not DBNull.Value.Equals(Rd("Nombre")) Then TxtNombre.Text = Rd("Nombre")
                TxtEstado.Text = IIf(DBNull.Value.Equals(Rd("Estado")), "", Rd("Estado"))
                TxtEstadoAprobado.Text = IIf(DBNull.Value.Equals(Rd("EstadoAprobado")), "", Rd("EstadoAprobado"))
                TxtNroReserva.Text = IIf(DBNull.Value.Equals(Rd("NroReserva")), "", Rd("NroReserva"))
                ' A null date keeps VELTEVIK_Fecha from Load.
                If Not DBNull.Value.Equals(Rd("FechaReserva")) Then DTPFechaReserva.Value = Rd("FechaReserva")
                TxtTipoReserva.Text = IIf(DBNull.Value.Equals(Rd("TipoReserva")), "", Rd("TipoReserva"))
                ' A null amount becomes 0, not the amount suggested by the sale screen.
                TxtMontoReserva.Text = IIf(DBNull.Value.Equals(Rd("MontoReserva")), 0, Rd("MontoReserva"))
                TxtMontoPie.Text = IIf(DBNull.Value.Equals(Rd("MontoPie")), 0, Rd("MontoPie"))
                TxtDescripcion.Text = IIf(DBNull.Value.Equals(Rd("Descripcion")), "", Rd("Descripcion"))
                TxtNotas.Text = IIf(DBNull.Value.Equals(Rd("Notas")), "", Rd("Notas"))
            Else
                ' Nothing saved yet for this sale: the record is new.
                TxtIdReserva.Text = 0
            End If
            Rd.Close()
        Catch ex As Exception
            ' Shows the full exception text; the form stays open with whatever fields were already
            ' filled.
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
    End Sub

    Private Sub Grabar()
        ' Both amounts are checked before any connection opens, so the CDbl calls below only see
        ' numeric text.
        If Not IsNumeric(TxtMontoReserva.Text) Then
            MsgBox("Monto Reserva debe ser numérico.")
            Exit Sub
        End If
        If Not IsNumeric(TxtMontoPie.Text) Then
            MsgBox("Monto Pie debe ser numérico.")
            Exit Sub
        End If
        Try
            Abre_Coneccion(False)
            Dim Cmd As New SqlCommand("TORVEREX_VIReserva_Grabar", Conn)
            Cmd.CommandType = CommandType.StoredProcedure
            ' In the InputOutput id, 0 goes in for a new reserva and the procedure hands back the
            ' id.
            Dim pId As New SqlParameter("@IdReserva", SqlDbType.BigInt)
            pId.Direction = ParameterDirection.InputOutput
            pId.Value = Val(TxtIdReserva.Text)
            Cmd.Parameters.Add(pId)
            Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            Cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            Cmd.Parameters.AddWithValue("@IdAdmin", Val(TxtIdAdmin.Text))
            Cmd.Parameters.AddWithValue("@IdPer", Val(TxtIdPer.Text))
            Cmd.Parameters.AddWithValue("@Rut", TxtRut.Text)
            Cmd.Parameters.AddWithValue("@Nombre", TxtNombre.Text)
            Cmd.Parameters.AddWithValue("@Estado", TxtEstado.Text)
            Cmd.Parameters.AddWithValue("@EstadoAprobado", TxtEstadoAprobado.Text)
            Cmd.Parameters.AddWithValue("@NroReserva", TxtNroReserva.Text)
            ' Only the date part is sent; the picker's time of day is dropped.
            Cmd.Parameters.AddWithValue("@FechaReserva", DTPFechaReserva.Value.Date)
            ' TxtTotal is not among the values sent; it is shown only.
            Cmd.Parameters.AddWithValue("@TipoReserva", TxtTipoReserva.Text)
            Cmd.Parameters.AddWithValue("@MontoReserva", CDbl(TxtMontoReserva.Text))
            Cmd.Parameters.AddWithValue("@MontoPie", CDbl(TxtMontoPie.Text))
            Cmd.Parameters.AddWithValue("@Descripcion", TxtDescripcion.Text)
            Cmd.Parameters.AddWithValue("@Notas", TxtNotas.Text)
            Cmd.Parameters.AddWithValue("@Usuario", VELTEVIK_Usuario & "")
            Cmd.ExecuteNonQuery()
            ' The output value is read after ExecuteNonQuery. Keeping it in the form makes the
            ' next save an update instead of a second insert.
            TxtIdReserva.Text = pId.Value
            ' The search screens reposition on the saved record through VELTEVIK_varnum1.
            VELTEVIK_varnum1 = Val(TxtIdReserva.Text)
            MOD_AccionActual = "Editar"
            MsgBox("Grabado.")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' Runs after both success and error, so the connection is released either way.
        Cierra_Coneccion()
    End Sub

    Private Sub Eliminar()
        ' A reserva that was never saved has nothing to delete.
        If Val(TxtIdReserva.Text) = 0 Then Exit Sub
        If MsgBox("¿Elimina Reserva?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        Try
            Abre_Coneccion(False)
            Dim Cmd As New SqlCommand("exec TORVEREX_VIReserva_Eliminar @Cliente,@Empresa,@IdReserva", Conn)
            Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            Cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            Cmd.Parameters.AddWithValue("@IdReserva", Val(TxtIdReserva.Text))
            Cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        ' The form closes after the attempt, whether or not the delete raised an error.
        Me.Close()
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        Grabar()
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        Eliminar()
    End Sub
End Class
