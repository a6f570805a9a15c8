' Edits or creates one person record. On load it copies the action and key from the shared
' VELTEVIK_ globals, resets every field, applies the user's permissions, and then either pre-fills
' the Rut for a new record or loads the stored row through TORVEREX_mpersonas_editar. Saving
' validates the Rut and the names, sends every field to TORVEREX_mpersonas_Grabar, and reads the
' resulting id back from an output parameter. Deleting checks Control_Eliminacion first. Option
' Compare Text makes the "Nuevo", "Editar" and "Si" comparisons here case-insensitive.
Option Compare Text

''' <summary>
''' Edits one person (table Personas). It takes VELTEVIK_AccionActual ("Nuevo"/"Editar"), the IdPer in
''' VELTEVIK_LlaveActual and, for a new person, the Rut typed in the search in VELTEVIK_LlaveActual2.
''' After a save the IdPer is handed back in VELTEVIK_LlaveActual5 (0 when nothing was saved).
''' </summary>
Public Class FormEPersonas
    ''' <summary>
    ''' Copies of the globals, taken in Load. Later code reads these instead of the globals, because
    ''' the branch and contact screens opened from here overwrite the globals.
    ''' </summary>
    Public MOD_AccionActual As String
    Public MOD_LlaveActual As Long

    Private Sub FormEPersonas_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close path: Salir, a successful save, a successful delete, or the window's
        ' close box.
        ClearMemory()
    End Sub

    Private Sub FormEPersonas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        ' Appending "" turns Nothing into an empty string, so a missing key gives 0. Val also
        ' stops at the first non-numeric character, so "12x" gives 12.
        MOD_LlaveActual = Val(VELTEVIK_LlaveActual & "")
        ' Starts at 0, so the caller sees 0 unless Grabar reaches its assignment.
        VELTEVIK_LlaveActual5 = 0

        ' The captions are replaced only when a name is configured; otherwise the designer text
        ' stays.
        If VELTEVIK_NombreIdPersona & "" <> "" Then LblTxtRut.Text = VELTEVIK_NombreIdPersona
        If VELTEVIK_NombreLegal & "" <> "" Then LblTxtRazonSocial.Text = VELTEVIK_NombreLegal
        If VELTEVIK_NombreComercial & "" <> "" Then LblTxtNombre.Text = VELTEVIK_NombreComercial

        ' Inicia_campos must run before Inicia_Usuario. Inicia_campos enables Eliminar for
        ' "Editar", and Inicia_Usuario may then only disable it. In the reverse order, the
        ' permission check would be undone.
        Inicia_campos()
        Inicia_Usuario()
        If MOD_AccionActual = "Nuevo" Then
            ' Only the Rut from the search is filled in. TxtIdPer stays 0, and that 0 is what
            ' Grabar sends as @idper for a new record.
            TxtRut.Text = VELTEVIK_LlaveActual2 & ""
        Else
            Llena_Campos()
        End If
    End Sub

    Private Sub Inicia_campos()
        ' 0 means "not yet saved" to both Grabar and ButtonEliminar_Click.
        TxtIdPer.Text = 0
        TxtIdPer.Enabled = False
        TxtRut.Text = ""
        TxtNombre.Text = ""
        TxtRazonSocial.Text = ""
        TxtApellido1.Text = ""
        TxtApellido2.Text = ""
        TxtNombres.Text = ""
        TxtGiro.Text = ""
        TxtWeb.Text = ""
        TxtDescripcion.Text = ""
        TxtNotas.Text = ""
        ComboVigente.Items.Clear()
        ComboVigente.Items.Add("Si")
        ComboVigente.Items.Add("No")
        ' New records default to "Si" in Vigente.
        ComboVigente.SelectedIndex = 0
        CheckBCliente.Checked = False
        CheckBProveedor.Checked = False
        CheckBEmpleado.Checked = False
        CheckBContratista.Checked = False
        ' A new person has no branches, contacts or id yet.
        ButtonEliminar.Enabled = (MOD_AccionActual = "Editar")
        ButtonSucursales.Enabled = (MOD_AccionActual = "Editar")
        ButtonContactos.Enabled = (MOD_AccionActual = "Editar")
    End Sub

    Private Sub Inicia_Usuario()
        ' When Valida_Usuario returns False for code 3 under "B1", saving is blocked. Code 4
        ' blocks deletion the same way.
        If Valida_Usuario("B1", 3) = False Then
            ButtonGrabar.Enabled = False
        End If
        If Valida_Usuario("B1", 4) = False Then
            ButtonEliminar.Enabled = False
        End If
    End Sub

    Private Sub Llena_Campos()
        Abre_Coneccion(False)
        Dim Mycommand As New SqlClient.SqlCommand()
        Mycommand.CommandText = "exec TORVEREX_mpersonas_editar @cliente,@empresa,@idper,''"
        ' If(...,"") replaces Nothing with an empty string, so each parameter always carries a
        ' value.
        Mycommand.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        Mycommand.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        Mycommand.Parameters.AddWithValue("@idper", MOD_LlaveActual)
        Mycommand.Connection = Conn
        Dim Reader As SqlClient.SqlDataReader = Mycommand.ExecuteReader()
        ' If no row comes back, the fields keep what Inicia_campos set, including IdPer 0.
        If Reader.Read Then
            TxtIdPer.Text = Reader.Item("IdPer")
            TxtRut.Text = Campo(Reader, "Rut")
            TxtNombre.Text = Campo(Reader, "Nombre")
            TxtRazonSocial.Text = Campo(Reader, "RazonSocial")
            TxtApellido1.Text = Campo(Reader, "Apellido1")
            TxtApellido2.Text = Campo(Reader, "Apellido2")
            TxtNombres.Text = Campo(Reader, "Nombres")
            TxtGiro.Text = Campo(Reader, "Giro")
            TxtWeb.Text = Campo(Reader, "Web")
            TxtDescripcion.Text = Campo(Reader, "Descripcion")
            TxtNotas.Text = Campo(Reader, "Notas")
            ComboVigente.Text = Campo(Reader, "Vigente")
            ' Flags are stored as "Si"/"No" text; under Option Compare Text, "si" also counts as
            ' checked. SiNo performs the reverse mapping when saving.
            CheckBCliente.Checked = (Campo(Reader, "Cliente") = "Si")
            CheckBProveedor.Checked = (Campo(Reader, "Proveedor") = "Si")
            CheckBEmpleado.Checked = (Campo(Reader, "Empleado") = "Si")
            CheckBContratista.Checked = (Campo(Reader, "Contratista") = "Si")
        End If
        Reader.Close()
        Cierra_Coneccion()
    End Sub

    Private Function SiNo(ByVal Marca As CheckBox) As String
        Return IIf(Marca.Checked, "Si", "No")
    End Function

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        If TxtRut.Text.Trim = "" Then
            MsgBox("Debe ingresar " & VELTEVIK_NombreIdPersona & ".")
            Return
        End If
        ' An empty result from ChequeaRut stops the save. Otherwise the returned text replaces
        ' what was typed, so the normalized Rut is what gets stored.
        Dim xRut As String = ChequeaRut(TxtRut.Text.Trim)
        If xRut = "" Then
            Return
        End If
        TxtRut.Text = xRut
        ' Only one of the two names is required. The next two lines copy it into the empty one;
        ' for example, RazonSocial "X Ltda" with Nombre blank saves Nombre as "X Ltda".
        If TxtRazonSocial.Text.Trim = "" And TxtNombre.Text.Trim = "" Then
            MsgBox("Debe ingresar " & VELTEVIK_NombreLegal & ".")
            Return
        End If
        If TxtNombre.Text.Trim = "" Then TxtNombre.Text = TxtRazonSocial.Text
        If TxtRazonSocial.Text.Trim = "" Then TxtRazonSocial.Text = TxtNombre.Text
        Grabar()
    End Sub

    Private Sub Grabar()
        Try
            Abre_Coneccion(False)
            Dim myCommand As New SqlClient.SqlCommand("TORVEREX_mpersonas_Grabar", Conn)
            myCommand.CommandType = CommandType.StoredProcedure

            ' @cliente1 carries the tenant code, while @cliente is the "is a customer" flag.
            myCommand.Parameters.Add("@cliente1", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
            myCommand.Parameters.Add("@empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
            myCommand.Parameters.Add("@idper", SqlDbType.BigInt).Value = Val(TxtIdPer.Text)
            myCommand.Parameters.Add("@rut", SqlDbType.VarChar, 30).Value = TxtRut.Text
            myCommand.Parameters.Add("@nombre", SqlDbType.VarChar, 100).Value = TxtNombre.Text
            myCommand.Parameters.Add("@razonsocial", SqlDbType.VarChar, 100).Value = TxtRazonSocial.Text
            myCommand.Parameters.Add("@giro", SqlDbType.VarChar, 50).Value = TxtGiro.Text
            myCommand.Parameters.Add("@vigente", SqlDbType.Char, 2).Value = ComboVigente.Text
            myCommand.Parameters.Add("@cliente", SqlDbType.Char, 2).Value = SiNo(CheckBCliente)
            myCommand.Parameters.Add("@proveedor", SqlDbType.Char, 2).Value = SiNo(CheckBProveedor)
            myCommand.Parameters.Add("@empleado", SqlDbType.Char, 2).Value = SiNo(CheckBEmpleado)
            myCommand.Parameters.Add("@contratista", SqlDbType.Char, 2).Value = SiNo(CheckBContratista)
            myCommand.Parameters.Add("@notas", SqlDbType.Text).Value = TxtNotas.Text
            myCommand.Parameters.Add("@web", SqlDbType.VarChar, 50).Value = TxtWeb.Text
            myCommand.Parameters.Add("@Descripcion", SqlDbType.VarChar, 100).Value = TxtDescripcion.Text
            myCommand.Parameters.Add("@Apellido1", SqlDbType.VarChar, 50).Value = TxtApellido1.Text
            myCommand.Parameters.Add("@Apellido2", SqlDbType.VarChar, 50).Value = TxtApellido2.Text
            myCommand.Parameters.Add("@Nombres", SqlDbType.VarChar, 50).Value = TxtNombres.Text
            ' The procedure returns the id of the saved row here. It is read only after
            ' ExecuteNonQuery has run.
            Dim paramIdPerAct As SqlClient.SqlParameter = myCommand.Parameters.Add("@IdPerAct", SqlDbType.BigInt)
            paramIdPerAct.Direction = ParameterDirection.Output

            myCommand.ExecuteNonQuery()
            Cierra_Coneccion()
            TxtIdPer.Text = paramIdPerAct.Value
            ' The search screen positions its grid on this id.
            VELTEVIK_LlaveActual5 = Val(TxtIdPer.Text)
            ' The form closes only on success. After a failure it stays open with the typed data,
            ' and LlaveActual5 stays 0.
            Me.Close()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        ' An unsaved record has nothing to delete.
        If Val(TxtIdPer.Text) = 0 Then Return
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return
        ' Str gives a leading space for non-negative numbers, so Control_Eliminacion receives text
        ' such as " 12".
        If Control_Eliminacion("Persona", Str(Val(TxtIdPer.Text))) = "No" Then
            MsgBox("El registro esta en uso. No se puede eliminar.")
            Return
        End If
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlClient.SqlCommand("TORVEREX_mpersonas_Eliminar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.Add("@cliente1", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
            cmd.Parameters.Add("@empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
            cmd.Parameters.Add("@idper", SqlDbType.BigInt).Value = Val(TxtIdPer.Text)
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
            ' A delete leaves LlaveActual5 at 0, so the caller gets no id to position on.
            Me.Close()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonSucursales_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSucursales.Click
        Dim frm As New FormBPersonasSucursal
        ' These assignments overwrite this form's own inputs in the globals. That is safe only
        ' because Load already copied them into MOD_AccionActual and MOD_LlaveActual.
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = TxtIdPer.Text
        ' The branch screen also receives the legal name in LlaveActual2.
        VELTEVIK_LlaveActual2 = TxtRazonSocial.Text
        frm.ShowDialog()
    End Sub

    ' The person's contacts, added, edited and deleted in their list, as the other countries' screen does.
    Private Sub ButtonContactos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonContactos.Click
        Dim frm As New FormBContactos
        VELTEVIK_AccionActual = "Editar"
        ' LlaveActual2 is not set here, so the contacts screen sees whatever value was left there.
        VELTEVIK_LlaveActual = TxtIdPer.Text
        frm.ShowDialog()
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub
End Class
