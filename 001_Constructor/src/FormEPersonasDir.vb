' Loads the branch-type list and, when editing, the stored branch fields into the dialog, then
' saves all fields with one stored-procedure call that returns the branch number. Load copies the
' shared VELTEVIK_ globals into the form and calls Inicia_campos before Llena_Campos, so the
' stored values overwrite the blanked boxes and the combo already has its list. The save button is
' disabled when Valida_Usuario("B1", 3) fails. Both save and exit close the form, and closing runs
' ClearMemory.
Option Compare Text

''' <summary>
''' Edits one branch (address) of a person, table PerSucursales. VELTEVIK_AccionActual is "Nuevo" or
''' "Editar", VELTEVIK_LlaveActual the branch number (0 for a new one) and VELTEVIK_LlaveActual2 the
''' owner's IdPer.
''' </summary>
Public Class FormEPersonasDir
    ''' <summary>
    ''' Copy of VELTEVIK_AccionActual taken at Load, so the form's mode stays fixed even if the
    ''' global changes later.
    ''' </summary>
    Public MOD_AccionActual As String

    Private Sub FormEPersonasDir_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormEPersonasDir_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        ' Appending "" turns a Nothing global into an empty string, so each label keeps its
        ' designer text unless a non-empty name was set.
        If VELTEVIK_NombreNivel3 & "" <> "" Then LblTxtComuna.Text = VELTEVIK_NombreNivel3
        If VELTEVIK_NombreNivel2 & "" <> "" Then LblTxtProvincia.Text = VELTEVIK_NombreNivel2
        If VELTEVIK_NombreNivel1 & "" <> "" Then LblTxtRegion.Text = VELTEVIK_NombreNivel1
        ' Inicia_campos must run before Llena_Campos, because it binds the type list that the
        ' combo text is matched against and blanks the boxes that Llena_Campos then fills.
        Inicia_campos()
        ' Val yields 0 for an empty or non-numeric key. For example, "" gives 0 and "42abc" gives
        ' 42.
        TxtIdPer.Text = Val(VELTEVIK_LlaveActual2 & "")
        TxtSucursal.Text = Val(VELTEVIK_LlaveActual & "")
        ' Only "Editar" reads the stored row, and Option Compare Text makes this match ignore
        ' case. Any other action, including "Nuevo", keeps the blank boxes.
        If MOD_AccionActual = "Editar" Then
            Llena_Campos()
        End If
        If Not Valida_Usuario("B1", 3) Then
            ButtonGrabar.Enabled = False
        End If
    End Sub

    Private Sub Inicia_campos()
        TxtIdPer.Enabled = False
        TxtSucursal.Enabled = False
        ' The types are Tablas > Tipo de Sucursal's (glosa 19), the list the fichas read too.
        Dim Tipos As New DataTable
        Abre_Coneccion(False)
        Dim da As New SqlClient.SqlDataAdapter("exec TORVEREX_MGlosas_Buscar @Cliente,@Empresa,19", Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        da.Fill(Tipos)
        Cierra_Coneccion()
        ' The combo shows the Nombre column, and its text (not a key) is what the save sends as
        ' @tiposucursal.
        ComboTipoSucursal.DataSource = Tipos
        ComboTipoSucursal.DisplayMember = "Nombre"
        For Each Caja As TextBox In New TextBox() {TxtDescripcion, TxtDireccion, TxtComuna, TxtProvincia, TxtRegion, TxtWeb, TxtTelefono, TxtTelefono2, TxtFax, TxtCelular, TxtNotas}
            Caja.Text = ""
        Next
    End Sub

    Private Sub Llena_Campos()
        Abre_Coneccion(False)
        Dim cmd As New SqlClient.SqlCommand("exec TORVEREX_mpersucursales_editar @sucursal", Conn)
        cmd.Parameters.AddWithValue("@sucursal", Val(TxtSucursal.Text))
        Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader()
        ' When the procedure returns no row, the boxes stay blank. Only the first row is read.
        If dr.Read Then
            ComboTipoSucursal.Text = Campo(dr, "TipoSucursal")
            TxtDescripcion.Text = Campo(dr, "Descripcion")
            TxtDireccion.Text = Campo(dr, "Direccion")
            TxtComuna.Text = Campo(dr, "Comuna")
            TxtProvincia.Text = Campo(dr, "Provincia")
            TxtRegion.Text = Campo(dr, "Region")
            TxtWeb.Text = Campo(dr, "Web")
            TxtTelefono.Text = Campo(dr, "Telefono")
            TxtTelefono2.Text = Campo(dr, "Telefono2")
            TxtFax.Text = Campo(dr, "Fax")
            TxtCelular.Text = Campo(dr, "Celular")
            TxtNotas.Text = Campo(dr, "Notas")
        End If
        dr.Close()
        Cierra_Coneccion()
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        ' Only Descripcion is required, and whitespace alone counts as empty. The other boxes are
        ' sent as typed, even when empty.
        If TxtDescripcion.Text.Trim = "" Then
            MsgBox("Debe ingresar Descripcion.")
            Return
        End If
        Try
            Abre_Coneccion(False)
            ' Each VarChar parameter has a size, and longer text is cut to that size when sent.
            ' For example, a 40-character description goes as its first 30 characters.
            Dim Cmm As New SqlClient.SqlCommand("TORVEREX_mpersucursales_Grabar", Conn)
            Cmm.CommandType = CommandType.StoredProcedure
            Cmm.Parameters.Add("@cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
            Cmm.Parameters.Add("@empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
            Cmm.Parameters.Add("@idper", SqlDbType.BigInt).Value = Val(TxtIdPer.Text)
            Cmm.Parameters.Add("@sucursal", SqlDbType.BigInt).Value = Val(TxtSucursal.Text)
            Cmm.Parameters.Add("@tiposucursal", SqlDbType.VarChar, 10).Value = ComboTipoSucursal.Text
            Cmm.Parameters.Add("@descripcion", SqlDbType.VarChar, 30).Value = TxtDescripcion.Text
            Cmm.Parameters.Add("@direccion", SqlDbType.VarChar, 50).Value = TxtDireccion.Text
            Cmm.Parameters.Add("@comuna", SqlDbType.VarChar, 20).Value = TxtComuna.Text
            Cmm.Parameters.Add("@provincia", SqlDbType.VarChar, 20).Value = TxtProvincia.Text
            Cmm.Parameters.Add("@web", SqlDbType.VarChar, 50).Value = TxtWeb.Text
            Cmm.Parameters.Add("@telefono", SqlDbType.VarChar, 15).Value = TxtTelefono.Text
            Cmm.Parameters.Add("@telefono2", SqlDbType.VarChar, 15).Value = TxtTelefono2.Text
            Cmm.Parameters.Add("@fax", SqlDbType.VarChar, 15).Value = TxtFax.Text
            Cmm.Parameters.Add("@celular", SqlDbType.VarChar, 15).Value = TxtCelular.Text
            Cmm.Parameters.Add("@notas", SqlDbType.Text).Value = TxtNotas.Text
            Cmm.Parameters.Add("@Region", SqlDbType.VarChar, 20).Value = TxtRegion.Text
            ' The procedure reports the branch number through this output parameter, so a branch
            ' sent with number 0 comes back with the number the procedure gives it.
            Dim PrmAct As SqlClient.SqlParameter = Cmm.Parameters.Add("@SucursalAct", SqlDbType.Int)
            PrmAct.Direction = ParameterDirection.Output
            Cmm.ExecuteNonQuery()
            Cierra_Coneccion()
            ' The output value is available once ExecuteNonQuery has returned, so it can be read
            ' after the connection is closed.
            TxtSucursal.Text = PrmAct.Value
            Me.Close()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub
End Class
