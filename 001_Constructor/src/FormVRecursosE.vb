' Edits one resource record for the current client and company, using SQL Server stored
' procedures. On load, the form takes its mode and key from shared globals and sets defaults.
' Unless the mode is "Nuevo", Llena_Campos then overwrites those defaults from the edit procedure.
' The save button runs Grabar, which validates input, saves, and switches the form to edit mode.
' The delete button runs Eliminar, which confirms and then closes the form. MOD_AccionActual
' carries the mode between these methods, and each database routine opens and closes the shared
' connection around its own call.
Option Compare Text

Imports System.Data.SqlClient

Public Class FormVRecursosE
    ''' <summary>
    ''' "Nuevo" marks an unsaved record, and any other value is treated as an existing one. Grabar
    ''' changes it to "Editar" so that a later Eliminar is allowed.
    ''' </summary>
    Public MOD_AccionActual As String

    Private Sub FormVRecursosE_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormVRecursosE_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The record comes in VELTEVIK_LlaveActual (empty for a new one).
        MOD_AccionActual = VELTEVIK_AccionActual
        ' Concatenating with "" turns a Nothing key into an empty string.
        TxtIdRec.Text = VELTEVIK_LlaveActual & ""
        ' The internal id starts at 0 for a new record and is replaced by the value that Grabar
        ' gets back from the save procedure.
        TxtIdRecurso.Text = 0
        TxtTarifaNeta.Text = "0"
        TxtTarifaConIva.Text = "0"
        ComboConStock.Items.AddRange(New Object() {"Si", "No"})
        ' Index 0 preselects "Si". Llena_Campos only replaces it when the column is not null.
        ComboConStock.SelectedIndex = 0
        ComboVigente.Items.AddRange(New Object() {"Si", "No"})
        ComboVigente.SelectedIndex = 0
        ' Under Option Compare Text this test ignores case, so "nuevo" also counts as a new
        ' record.
        If MOD_AccionActual <> "Nuevo" Then Llena_Campos()
        ' The code of a saved record is not changed.
        TxtIdRec.ReadOnly = (MOD_AccionActual <> "Nuevo")
    End Sub

    Private Sub Llena_Campos()
        Abre_Coneccion(False)
        Dim Cmd As New SqlCommand("exec TORVEREX_Ventamrecursos_Editar @Cliente,@Empresa,@IdRec", Conn)
        Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        Cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        Cmd.Parameters.AddWithValue("@IdRec", Trim(TxtIdRec.Text))
        Try
            Dim Rd As SqlDataReader = Cmd.ExecuteReader()
            ' When no row matches, the defaults set in Load stay in place.
            If Rd.Read() Then
                ' Null numeric columns show as 0 and null text columns as empty.
                TxtIdRecurso.Text = IIf(DBNull.Value.Equals(Rd("IdRecurso")), 0, Rd("IdRecurso"))
                TxtNombre.Text = IIf(DBNull.Value.Equals(Rd("Nombre")), "", Rd("Nombre"))
                TxtUnidad.Text = IIf(DBNull.Value.Equals(Rd("Unidad")), "", Rd("Unidad"))
                TxtTarifaNeta.Text = IIf(DBNull.Value.Equals(Rd("TarifaNeta")), 0, Rd("TarifaNeta"))
                TxtTarifaConIva.Text = IIf(DBNull.Value.Equals(Rd("TarifaConIva")), 0, Rd("TarifaConIva"))
                TxtClase.Text = IIf(DBNull.Value.Equals(Rd("Clase")), "", Rd("Clase"))
                TxtTipoCosto.Text = IIf(DBNull.Value.Equals(Rd("TipoCosto")), "", Rd("TipoCosto"))
                If Not DBNull.Value.Equals(Rd("ConStock")) Then ComboConStock.Text = Rd("ConStock")
                If Not DBNull.Value.Equals(Rd("Vigente")) Then ComboVigente.Text = Rd("Vigente")
            End If
            Rd.Close()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' This call sits outside the Try, so it still runs after a read error has been shown.
        Cierra_Coneccion()
    End Sub

    Private Sub Grabar()
        ' The checks run in order, and the first one that fails stops the save before any database
        ' work.
        If Trim(TxtIdRec.Text) = "" Then
            MsgBox("Debe ingresar el código.")
            Exit Sub
        End If
        If Trim(TxtNombre.Text) = "" Then
            MsgBox("Debe ingresar nombre.")
            Exit Sub
        End If
        ' The two numeric checks protect the CDbl conversions used for the tariff parameters
        ' below.
        If Not IsNumeric(TxtTarifaNeta.Text) Then
            MsgBox("Tarifa Neta debe ser numérico.")
            Exit Sub
        End If
        If Not IsNumeric(TxtTarifaConIva.Text) Then
            MsgBox("Tarifa con IVA debe ser numérico.")
            Exit Sub
        End If
        Try
            Abre_Coneccion(False)
            Dim Cmd As New SqlCommand("TORVEREX_Ventamrecursos_Grabar", Conn)
            Cmd.CommandType = CommandType.StoredProcedure
            Dim pId As New SqlParameter("@IdRecurso", SqlDbType.BigInt)
            ' The current id goes in and the procedure's id comes back. Val turns an empty or
            ' non-numeric id into 0, so a new record sends 0 and receives its assigned id.
            pId.Direction = ParameterDirection.InputOutput
            pId.Value = Val(TxtIdRecurso.Text)
            Cmd.Parameters.Add(pId)
            Cmd.Parameters.AddWithValue("@IdRec", Trim(TxtIdRec.Text))
            Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            Cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            Cmd.Parameters.AddWithValue("@Nombre", TxtNombre.Text)
            Cmd.Parameters.AddWithValue("@Unidad", TxtUnidad.Text)
            Cmd.Parameters.AddWithValue("@TarifaNeta", CDbl(TxtTarifaNeta.Text))
            Cmd.Parameters.AddWithValue("@TarifaConIva", CDbl(TxtTarifaConIva.Text))
            Cmd.Parameters.AddWithValue("@Clase", TxtClase.Text)
            Cmd.Parameters.AddWithValue("@TipoCosto", TxtTipoCosto.Text)
            Cmd.Parameters.AddWithValue("@ConStock", ComboConStock.Text)
            Cmd.Parameters.AddWithValue("@Vigente", ComboVigente.Text)
            Cmd.ExecuteNonQuery()
            TxtIdRecurso.Text = pId.Value
            ' The search screen repositions on the saved product through VELTEVIK_varstr1.
            VELTEVIK_varstr1 = Trim(TxtIdRec.Text)
            ' From here a new record behaves as a saved one: deletion is allowed, the code is
            ' locked, and the next save sends the returned id.
            MOD_AccionActual = "Editar"
            TxtIdRec.ReadOnly = True
            MsgBox("Grabado.")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
    End Sub

    Private Sub Eliminar()
        ' An unsaved record has nothing to delete, so the method returns without a prompt.
        If MOD_AccionActual = "Nuevo" Then Exit Sub
        If MsgBox("¿Elimina el registro?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        Try
            Abre_Coneccion(False)
            Dim Cmd As New SqlCommand("exec TORVEREX_Ventamrecursos_Eliminar @Cliente,@Empresa,@IdRec", Conn)
            Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            Cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            Cmd.Parameters.AddWithValue("@IdRec", Trim(TxtIdRec.Text))
            Cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        ' Close runs after the Try, so the form closes whether or not the delete raised an error.
        Me.Close()
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        Grabar()
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        Eliminar()
    End Sub
End Class
