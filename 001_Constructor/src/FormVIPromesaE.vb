' Edits the promesa attached to one sale. Load fills the fields from the shared VELTEVIK globals
' and from fixed defaults. Llena_Campos then asks TORVEREX_VIPromesa_Editar for the saved row and
' overwrites those defaults with what it finds. Grabar sends every field to
' TORVEREX_VIPromesa_Grabar, whose InputOutput @IdPromesa turns 0 into the new id, so a second
' save updates the same row. Eliminar deletes by that id and closes the form. Option Compare Text
' makes string comparisons in this file case-insensitive.
Option Compare Text

Imports System.Data.SqlClient

Public Class FormVIPromesaE
    ''' <summary>
    ''' Holds the mode given by the caller. Grabar switches it to "Editar" after the first save;
    ''' inside this form it is only written.
    ''' </summary>
    Public MOD_AccionActual As String

    Private Sub FormVIPromesaE_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close, including the one that Eliminar triggers.
        ClearMemory()
    End Sub

    Private Sub FormVIPromesaE_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The caller gives the sale (IdAdmin) in VELTEVIK_LlaveActual and its client in VELTEVIK_LlaveActual3 (name),
        ' VELTEVIK_LlaveActual4 (IdPer) and VELTEVIK_LlaveActual5 (Rut); the promesa of that sale is loaded if it exists.
        ' The search (FormVIPromesaB, a modal window) gives the promesa it opens in VELTEVIK_LlaveActual10, which nothing
        ' clears: it counts only while the search is open.
        MOD_AccionActual = VELTEVIK_AccionActual
        ' The & "" turns Nothing into an empty string so that Val returns 0 instead of failing. A
        ' key such as "12abc" gives 12.
        TxtIdAdmin.Text = Val(VELTEVIK_LlaveActual & "")
        ' With the search window closed, the id is forced to 0 and Llena_Campos finds the promesa
        ' through IdAdmin alone. For example, a leftover VELTEVIK_LlaveActual10 of 57 is ignored
        ' when the sale opens this form.
        TxtIdPromesa.Text = If(Application.OpenForms.OfType(Of FormVIPromesaB)().Any(), Val(VELTEVIK_LlaveActual10 & ""), 0)
        TxtNombre.Text = VELTEVIK_LlaveActual3 & ""
        TxtIdPer.Text = Val(VELTEVIK_LlaveActual4 & "")
        TxtRut.Text = VELTEVIK_LlaveActual5 & ""
        ' These are defaults for a promesa not yet saved; a row from Llena_Campos replaces them.
        TxtEstado.Text = aEstadoDoc(0)
        TxtEstadoAprobado.Text = aEstadoAprobado(0)
        DTPFechaPromesa.Value = VELTEVIK_Fecha
        TxtMontoPromesa.Text = "0"
        Llena_Campos()
    End Sub

    Private Sub Llena_Campos()
        ' With both keys 0 there is nothing to look up, so the defaults from Load stand and a save
        ' inserts a new promesa.
        If Val(TxtIdAdmin.Text) = 0 And Val(TxtIdPromesa.Text) = 0 Then Exit Sub
        Abre_Coneccion(False)
        ' Both keys are sent, and only the first row returned is used.
        Dim Cmd As New SqlCommand("exec TORVEREX_VIPromesa_Editar @Cliente,@Empresa,@IdAdmin,@IdPromesa", Conn)
        Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        Cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        Cmd.Parameters.AddWithValue("@IdAdmin", Val(TxtIdAdmin.Text))
        Cmd.Parameters.AddWithValue("@IdPromesa", Val(TxtIdPromesa.Text))
        Try
            Dim Rd As SqlDataReader = Cmd.ExecuteReader()
            If Rd.Read() Then
                ' IIf evaluates both branches, which works here because reading a column does not
                ' fail. DBNull becomes 0 for ids and amounts and "" for text.
                TxtIdPromesa.Text = IIf(DBNull.Value.Equals(Rd("IdPromesa")), 0, Rd("IdPromesa"))
                TxtIdAdmin.Text = IIf(DBNull.Value.Equals(Rd("IdAdmin")), 0, Rd("IdAdmin"))
                ' A null client field keeps the value the caller passed in Load.
                If Not DBNull.Value.Equals(Rd("Rut")) Then TxtRut.Text = Rd("Rut")
                If Not DBNull.Value.Equals(Rd("IdPer")) Then TxtIdPer.Text = Rd("IdPer")
                If Not DBNull.Value.Equals(Rd("Nombre")) Then TxtNombre.Text = Rd("Nombre")
                TxtEstado.Text = IIf(DBNull.Value.Equals(Rd("Estado")), "", Rd("Estado"))
                TxtEstadoAprobado.Text = IIf(DBNull.Value.Equals(Rd("EstadoAprobado")), "", Rd("EstadoAprobado"))
                TxtNroPromesa.Text = IIf(DBNull.Value.Equals(Rd("NroPromesa")), "", Rd("NroPromesa"))
                ' A null date keeps VELTEVIK_Fecha from Load.
                If Not DBNull.Value.Equals(Rd("FechaPromesa")) Then DTPFechaPromesa.Value = Rd("FechaPromesa")
                TxtNotaria.Text = IIf(DBNull.Value.Equals(Rd("Notaria")), "", Rd("Notaria"))
                TxtMontoPromesa.Text = IIf(DBNull.Value.Equals(Rd("MontoPromesa")), 0, Rd("MontoPromesa"))
                TxtDescripcion.Text = IIf(DBNull.Value.Equals(Rd("Descripcion")), "", Rd("Descripcion"))
                TxtNotas.Text = IIf(DBNull.Value.Equals(Rd("Notas")), "", Rd("Notas"))
            Else
                ' Nothing saved yet for this sale: the record is new.
                TxtIdPromesa.Text = 0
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
        ' This check stops text such as "abc" before any connection opens, so the CDbl below only
        ' sees numeric text.
        If Not IsNumeric(TxtMontoPromesa.Text) Then
            MsgBox("Monto Promesa debe ser numérico.")
            Exit Sub
        End If
        Try
            Abre_Coneccion(False)
            Dim Cmd As New SqlCommand("TORVEREX_VIPromesa_Grabar", Conn)
            Cmd.CommandType = CommandType.StoredProcedure
            ' In the InputOutput id, 0 goes in for a new promesa and the procedure hands back the
            ' id.
            Dim pId As New SqlParameter("@IdPromesa", SqlDbType.BigInt)
            pId.Direction = ParameterDirection.InputOutput
            pId.Value = Val(TxtIdPromesa.Text)
            Cmd.Parameters.Add(pId)
            Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            Cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            Cmd.Parameters.AddWithValue("@IdAdmin", Val(TxtIdAdmin.Text))
            Cmd.Parameters.AddWithValue("@IdPer", Val(TxtIdPer.Text))
            Cmd.Parameters.AddWithValue("@Rut", TxtRut.Text)
            Cmd.Parameters.AddWithValue("@Nombre", TxtNombre.Text)
            Cmd.Parameters.AddWithValue("@Estado", TxtEstado.Text)
            Cmd.Parameters.AddWithValue("@EstadoAprobado", TxtEstadoAprobado.Text)
            Cmd.Parameters.AddWithValue("@NroPromesa", TxtNroPromesa.Text)
            ' Only the date part is sent; the picker's time of day is dropped.
            Cmd.Parameters.AddWithValue("@FechaPromesa", DTPFechaPromesa.Value.Date)
            Cmd.Parameters.AddWithValue("@Notaria", TxtNotaria.Text)
            Cmd.Parameters.AddWithValue("@MontoPromesa", CDbl(TxtMontoPromesa.Text))
            Cmd.Parameters.AddWithValue("@Descripcion", TxtDescripcion.Text)
            Cmd.Parameters.AddWithValue("@Notas", TxtNotas.Text)
            Cmd.Parameters.AddWithValue("@Usuario", VELTEVIK_Usuario & "")
            Cmd.ExecuteNonQuery()
            ' The output value is read after ExecuteNonQuery. Keeping it in the form makes the
            ' next save an update instead of a second insert.
            TxtIdPromesa.Text = pId.Value
            ' The search screens reposition on the saved record through VELTEVIK_varnum1.
            VELTEVIK_varnum1 = Val(TxtIdPromesa.Text)
            MOD_AccionActual = "Editar"
            MsgBox("Grabado.")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' Runs after both success and error, so the connection is released either way.
        Cierra_Coneccion()
    End Sub

    Private Sub Eliminar()
        ' A promesa that was never saved has nothing to delete.
        If Val(TxtIdPromesa.Text) = 0 Then Exit Sub
        If MsgBox("¿Elimina Promesa?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        Try
            Abre_Coneccion(False)
            Dim Cmd As New SqlCommand("exec TORVEREX_VIPromesa_Eliminar @Cliente,@Empresa,@IdPromesa", Conn)
            Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            Cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            Cmd.Parameters.AddWithValue("@IdPromesa", Val(TxtIdPromesa.Text))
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
