' Shows one person record and lets the user create, edit or delete it, or replace it with another
' person. It also keeps the person's customer, supplier, employee and contractor flags and manages
' its branches and contacts, mostly through stored procedures run on the shared Conn. Load copies
' the caller's VELTEVIK_ globals into the MOD_ fields, fills the country list, resets every field
' with Inicia_campos and applies permissions. It then either pre-fills the Rut or reads the record
' with Llena_Campos. Val(TxtIdPer.Text) is the shared key: 0 means not saved yet, and
' Habilita_Persona keeps branch, contact and child-screen controls locked until a save returns a
' real id. PanelCabeza.Enabled separates read mode from edit mode, child screens get their input
' through VELTEVIK_ globals set just before ShowDialog, and Activated reloads both grids when
' focus returns.
Imports Constructor.ModuloConstructor

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormEPersonasM
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each role checkbox is stored as "Si" or "No": SiNo builds the value on save, and
    ''' Llena_Campos checks a box only when the stored text is exactly "Si".
    ''' </summary>
    Friend WithEvents CheckBEmpleado As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBProveedor As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    ''' <summary>
    ''' Trade name. ButtonGrabar_Click copies TxtRazonSocial into it when it is blank, and copies it
    ''' the other way, so one typed name is enough to fill both.
    ''' </summary>
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Enabled only while CheckBCliente is checked, together with ButtonCreditoCliente.
    ''' </summary>
    Friend WithEvents ButtonCliente As System.Windows.Forms.Button
    ''' <summary>
    ''' Grid columns are fields too, so they share one name scope with the controls, and no two of
    ''' them can have the same name. The order in which the designer code adds them to a grid sets
    ''' the column order, not the order they are declared here.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' ButtonConEditar_Click, ButtonConBorrar_Click and DGVContactos_CellFormatting read contact
    ''' cells by column name, including DataGridViewTextBoxColumn5 to DataGridViewTextBoxColumn9.
    ''' Renaming any of these columns makes the cell lookup throw when it runs.
    ''' </summary>
    Friend WithEvents IdContacto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Contacto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Sucursal2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Descripcion2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cargo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EMail As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Vigente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonAdjuntos As System.Windows.Forms.Button
    Friend WithEvents ButtonCreditoCliente As System.Windows.Forms.Button
    Friend WithEvents comboPais As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnayudaCFDI As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtCFDI As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Holds the VELTEVIK_TipoIdentificador names in the order Enum.GetNames returns them, which is
    ''' by underlying value. Valida_Rut treats index 1 as Empresa and every other index as Persona,
    ''' so reordering the enum changes which entry counts as a company.
    ''' </summary>
    Friend WithEvents comboDocIdentidad As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtCorreoCFDI As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents CBBRegimenTributario As System.Windows.Forms.ComboBox
    Friend WithEvents Cliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Empresa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdPer As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Sucursal and TipoSucursal are read by column name when editing or deleting a branch, when
    ''' picking the branch for a new contact and when choosing the bold rows.
    ''' </summary>
    Friend WithEvents Sucursal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoSucursal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Descripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Direccion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Comuna As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Provincia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Region As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Web As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Telefono As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Telefono2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fax As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Celular As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Notas As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' One As clause types every name in the statement, so both fields are String. They start as
    ''' Nothing, not as an empty string. Calling a member such as Length on them before they are
    ''' assigned throws, while the = operator treats Nothing as equal to an empty string.
    ''' </summary>
    Public MOD_AccionActual, MOD_ReplicaPersona As String
    ''' <summary>
    ''' Declared As Object so that a key of any type can be stored. Reading it back needs a
    ''' conversion, and it stays Nothing until something assigns it.
    ''' </summary>
    Public MOD_LlaveActual As Object
    ''' <summary>
    ''' Both fields are Long and start at 0, so a zero here cannot be told apart from a key that was
    ''' never set.
    ''' </summary>
    Public KeyBuscar, KeyBuscar1 As Long
    Public xtipoPer As String
    ''' <summary>
    ''' Dim at class level makes this field Private, unlike the Public fields above, so only code
    ''' inside this class can read or set it.
    ''' </summary>
    Dim TipoValidacion As VELTEVIK_TipoIdentificador

    ''' <summary>
    ''' The order matters. Llena_Pais must fill the items before Inicia_campos sets comboPais.Text,
    ''' and Inicia_campos clears TxtRut, so the "Nuevo" pre-fill has to come after it.
    ''' </summary>
    Private Sub FormEPersonasM_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The caller sets VELTEVIK_AccionActual ("Nuevo"/"Editar"), the IdPer in VELTEVIK_LlaveActual and,
        ' for a new person, the Rut typed in the search in VELTEVIK_LlaveActual2.
        MOD_AccionActual = VELTEVIK_AccionActual
        ' Concatenating with "" turns Nothing into "", and Val reads the leading number as a
        ' Double: "15" gives 15, while Nothing or "abc" gives 0. The form then works from this
        ' copy, so later changes to the global by child screens do not move this form's key.
        MOD_LlaveActual = Val(VELTEVIK_LlaveActual & "")
        MOD_ReplicaPersona = VELTEVIK_ReplicaPersona
        ' Stays 0 unless a save hands the IdPer back to the search screen.
        VELTEVIK_LlaveActual5 = 0

        ' Label captions come from country-specific naming globals; for example lblRut shows
        ' VELTEVIK_NombreIdPersona, a slash, then VELTEVIK_NombreID.
        lblRut.Text = VELTEVIK_NombreIdPersona + "/" + VELTEVIK_NombreID
        lblRazonSocial.Text = VELTEVIK_NombreLegal + "/Nombre"
        Label9.Text = VELTEVIK_NombreComercial
        ' Uso CFDI and its mail only apply to Mexico.
        Label4.Visible = (VELTEVIK_Pais = "Mexico")
        txtCFDI.Visible = Label4.Visible
        btnayudaCFDI.Visible = Label4.Visible
        Label6.Visible = Label4.Visible
        txtCorreoCFDI.Visible = Label4.Visible

        ' With auto-generation off, each grid shows only its designer columns, filled by their
        ' data property names. Otherwise every column returned by the procedures would be added.
        DGVSucursales.AutoGenerateColumns = False
        DGVContactos.AutoGenerateColumns = False
        ' Full-row single selection makes CurrentCell.RowIndex name the one row that Fila_Elegida
        ' and the edit and delete buttons act on.
        DGVSucursales.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVSucursales.MultiSelect = False
        DGVContactos.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVContactos.MultiSelect = False

        Llena_Pais()
        Inicia_campos()
        Inicia_Usuario()
        ' Any other value, including an unset one, takes the load path with whatever key was
        ' passed.
        If MOD_AccionActual = "Nuevo" Then
            ' The & "" makes an unset global show as an empty box instead of failing.
            TxtRut.Text = VELTEVIK_LlaveActual2 & ""
        Else
            Llena_Campos()
        End If
    End Sub

    ''' <summary>
    ''' Activated fires on the first show and every time the form regains focus, including after a
    ''' ShowDialog closes. The IdPer test skips the queries while the person is unsaved, because no
    ''' branches or contacts can exist for it yet.
    ''' </summary>
    Private Sub FormEPersonasM_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Back from the branch, contact, supplier or employee screens the grids show what they saved.
        If Val(TxtIdPer.Text) <> 0 Then
            Llena_Sucursales()
            Llena_Contactos()
        End If
    End Sub

    Private Sub FormEPersonasM_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    ''' <summary>
    ''' Any error while querying is only shown; Cierra_Coneccion runs after the Try either way, and
    ''' the list is then built from whatever rows arrived.
    ''' </summary>
    Private Sub Llena_Pais()
        tablaPais = New DataTable
        Try
            Abre_Coneccion_ADM()
            Dim da As New SqlClient.SqlDataAdapter("exec TORVEREX_MPais_Buscar @pais", Conn)
            da.SelectCommand.Parameters.AddWithValue("@pais", "")
            da.Fill(tablaPais)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Cierra_Coneccion()
        comboPais.Items.Clear()
        For Each Fila As DataRow In tablaPais.Rows
            ' Each row must have a Pais column, and this loop is outside the Try.
            comboPais.Items.Add(Fila("Pais").ToString)
        Next
        ' Adding the session country when the catalogue lacks it keeps comboPais.Text =
        ' VELTEVIK_Pais pointing at a real item, even when the query returned no rows.
        If Not comboPais.Items.Contains(VELTEVIK_Pais & "") Then comboPais.Items.Add(VELTEVIK_Pais & "")
    End Sub

    ''' <summary>
    ''' Puts the form in a blank, unsaved state and is used by Load and ButtonNuevo_Click. Clearing
    ''' the combo items before re-adding them stops "Si", "No" and the enum names from being listed
    ''' twice after a second Nuevo.
    ''' </summary>
    Private Sub Inicia_campos()
        LblAccion.Text = MOD_AccionActual
        ' The number 0 becomes the text "0", and Val("0") = 0 is the "not saved" marker that
        ' Habilita_Persona and the grid loaders test.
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
        txtCFDI.Text = ""
        txtCorreoCFDI.Text = ""
        ComboVigente.Items.Clear()
        ComboVigente.Items.Add("Si")
        ComboVigente.Items.Add("No")
        ComboVigente.SelectedIndex = 0
        comboDocIdentidad.Items.Clear()
        comboDocIdentidad.Items.AddRange([Enum].GetNames(GetType(VELTEVIK_TipoIdentificador)))
        comboDocIdentidad.SelectedIndex = 0
        comboPais.Text = VELTEVIK_Pais & ""
        CheckBCliente.Checked = False
        CheckBProveedor.Checked = False
        CheckBEmpleado.Checked = False
        CheckBContratista.Checked = False
        ' Set directly because unchecking a box that is already unchecked raises no
        ' CheckedChanged, so the handler would not disable these buttons.
        ButtonCliente.Enabled = False
        ButtonCreditoCliente.Enabled = False
        ' Unbinding empties the grids so the previous person's branches and contacts do not stay
        ' visible.
        DGVSucursales.DataSource = Nothing
        DGVContactos.DataSource = Nothing
        PanelCambiaPersona.Visible = False
        PanelCabeza.Enabled = True
        Habilita_Persona()
    End Sub

    ' Branches, contacts and the other data of a person need its IdPer: they open once it is saved.
    Private Sub Habilita_Persona()
        ' For example, "0" or "" gives False and "57" gives True.
        Dim Existe As Boolean = Val(TxtIdPer.Text) <> 0
        PanelDireccion.Enabled = Existe
        PanelContacto.Enabled = Existe
        ButtonProveedor.Enabled = Existe
        ButtonEmpleado.Enabled = Existe
        ButtonRubros.Enabled = Existe
        ButtonCambiaPersonas.Enabled = Existe
        ' And evaluates both sides, so Valida_Usuario is called even for an unsaved person. The
        ' delete button needs a saved id and the permission check.
        ButtonEliminar.Enabled = Existe And Valida_Usuario("B1", 4)
    End Sub

    ''' <summary>
    ''' Only disables: Valida_Usuario("B1", 2) gates Nuevo and Valida_Usuario("B1", 3) gates Grabar
    ''' and Editar. Nothing in the form enables these buttons again.
    ''' </summary>
    Private Sub Inicia_Usuario()
        If Valida_Usuario("B1", 2) = False Then
            ButtonNuevo.Enabled = False
        End If
        If Valida_Usuario("B1", 3) = False Then
            ButtonGrabar.Enabled = False
            ButtonEditar.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Returns "" when the reader has no column of that name (matched ignoring case) or when the
    ''' value is DBNull, and the value's text otherwise. Llena_Campos can therefore read optional
    ''' columns the procedure may not return; a result without "UsoCFDI" simply leaves txtCFDI
    ''' empty.
    ''' </summary>
    Private Function Campo(ByVal Reader As SqlClient.SqlDataReader, ByVal Nombre As String) As String
        If Not Enumerable.Range(0, Reader.FieldCount).Any(Function(i) String.Equals(Reader.GetName(i), Nombre, StringComparison.OrdinalIgnoreCase)) Then Return ""
        ' IIf evaluates both branches. That still works for DBNull, whose ToString gives an empty
        ' string.
        Return IIf(DBNull.Value.Equals(Reader.Item(Nombre)), "", Reader.Item(Nombre).ToString)
    End Function

    ''' <summary>
    ''' Produces the two-character values that Grabar sends as Char(2) and that Llena_Campos
    ''' compares with "Si".
    ''' </summary>
    Private Function SiNo(ByVal Marca As CheckBox) As String
        Return IIf(Marca.Checked, "Si", "No")
    End Function

    ''' <summary>
    ''' Fills the header from the record whose key is in MOD_LlaveActual, then switches to read mode
    ''' and loads both grids. TxtRut_LostFocus also calls it, after setting the key to an existing
    ''' person.
    ''' </summary>
    Private Sub Llena_Campos()
        Abre_Coneccion(False)
        Dim Mycommand As New SqlClient.SqlCommand("exec TORVEREX_mpersonas_editar @cliente1,@empresa,@idper,''", Conn)
        Mycommand.Parameters.AddWithValue("@cliente1", If(VELTEVIK_Cliente, ""))
        Mycommand.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        Mycommand.Parameters.AddWithValue("@idper", Val(MOD_LlaveActual & ""))
        Dim Reader As SqlClient.SqlDataReader = Mycommand.ExecuteReader()
        ' Only the first row is used. If none comes back, the fields keep what they held and the
        ' steps after the reader still run.
        If Reader.Read Then
            ' Read without Campo, so IdPer must be in the result; the reader throws
            ' IndexOutOfRangeException for a missing column name.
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
            ComboVigente.Text = Campo(Reader, "Vigente")
            ' An empty stored country or document type keeps the value Inicia_campos set, instead
            ' of blanking the combo.
            If Campo(Reader, "Pais") <> "" Then comboPais.Text = Campo(Reader, "Pais")
            If Campo(Reader, "DocIdentidad") <> "" Then comboDocIdentidad.Text = Campo(Reader, "DocIdentidad")
            txtCFDI.Text = Campo(Reader, "UsoCFDI")
            txtCorreoCFDI.Text = Campo(Reader, "CorreoCFDI")
            ' Setting Checked raises CheckedChanged when the state changes, so
            ' CheckBCliente_CheckedChanged enables the customer buttons for a loaded customer.
            CheckBCliente.Checked = (Campo(Reader, "Cliente") = "Si")
            CheckBProveedor.Checked = (Campo(Reader, "Proveedor") = "Si")
            CheckBEmpleado.Checked = (Campo(Reader, "Empleado") = "Si")
            CheckBContratista.Checked = (Campo(Reader, "Contratista") = "Si")
        End If
        ' The reader is closed before the grid loads, because they run more commands on Conn, and
        ' a connection cannot run another command while a reader is open on it unless MARS is on.
        Reader.Close()
        Cierra_Coneccion()
        ' Shown for reading until Editar is pressed.
        PanelCabeza.Enabled = False
        ' Runs after TxtIdPer holds the loaded id, so the branch, contact and child-screen
        ' controls open for this person.
        Habilita_Persona()
        Llena_Sucursales()
        Llena_Contactos()
    End Sub

    ''' <summary>
    ''' Builds a new table on each call and binds it, replacing the grid rows. If the fill fails the
    ''' message is shown and the table, empty or partly filled, is still bound. Nothing values for
    ''' the tenant and company become "" through &amp; "".
    ''' </summary>
    Private Sub Llena_Sucursales()
        Dim Tabla As New DataTable
        Abre_Coneccion(False)
        Dim da As New SqlClient.SqlDataAdapter("exec TORVEREX_mpersucursales_buscar @cliente, @empresa, @idper", Conn)
        da.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        da.SelectCommand.Parameters.AddWithValue("@idper", Val(TxtIdPer.Text))
        Try
            da.Fill(Tabla)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        DGVSucursales.DataSource = Tabla
    End Sub

    ''' <summary>
    ''' Same pattern as Llena_Sucursales, for the contact grid and its procedure.
    ''' </summary>
    Private Sub Llena_Contactos()
        Dim Tabla As New DataTable
        Abre_Coneccion(False)
        Dim da As New SqlClient.SqlDataAdapter("exec TORVEREX_mpercontactos_buscar @cliente, @empresa, @idper", Conn)
        da.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        da.SelectCommand.Parameters.AddWithValue("@idper", Val(TxtIdPer.Text))
        Try
            da.Fill(Tabla)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        DGVContactos.DataSource = Tabla
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        MOD_AccionActual = "Nuevo"
        MOD_LlaveActual = 0
        Inicia_campos()
        TxtRut.Focus()
    End Sub

    ''' <summary>
    ''' Only unlocks the header and reloads nothing, so editing continues from the values shown. A
    ''' person not yet saved cannot be switched to Editar.
    ''' </summary>
    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        If Val(TxtIdPer.Text) = 0 Then Exit Sub
        MOD_AccionActual = "Editar"
        LblAccion.Text = MOD_AccionActual
        PanelCabeza.Enabled = True
    End Sub

    ''' <summary>
    ''' A disabled header means read mode, after a load or a save, so Grabar does nothing until
    ''' Editar or Nuevo is pressed. The checks run in order: Rut present, Rut valid (which may
    ''' rewrite TxtRut), then at least one name.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        If PanelCabeza.Enabled = False Then Exit Sub
        If TxtRut.Text.Trim = "" Then
            MsgBox("Debe ingresar " & VELTEVIK_NombreIdPersona & ".")
            Exit Sub
        End If
        If Valida_Rut() = False Then Exit Sub
        If TxtRazonSocial.Text.Trim = "" And TxtNombre.Text.Trim = "" Then
            MsgBox("Debe ingresar " & VELTEVIK_NombreLegal & ".")
            Exit Sub
        End If
        ' Example: a filled legal name and a blank trade name saves both as the legal name.
        If TxtNombre.Text.Trim = "" Then TxtNombre.Text = TxtRazonSocial.Text
        If TxtRazonSocial.Text.Trim = "" Then TxtRazonSocial.Text = TxtNombre.Text
        Grabar()
    End Sub

    Private Sub Grabar()
        Try
            Abre_Coneccion(False)
            ' With CommandType.StoredProcedure, parameters are matched by name, so each name added
            ' below must match the procedure's own parameters.
            Dim myCommand As New SqlClient.SqlCommand("TORVEREX_mpersonas_Grabar", Conn)
            myCommand.CommandType = CommandType.StoredProcedure
            ' @cliente1 carries the tenant code, while @cliente is the "is a customer" flag.
            myCommand.Parameters.Add("@cliente1", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
            myCommand.Parameters.Add("@empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
            ' 0 for a new person; the number given to it comes back in the same parameter.
            Dim IdPer As SqlClient.SqlParameter = myCommand.Parameters.Add("@idper", SqlDbType.BigInt)
            IdPer.Value = Val(TxtIdPer.Text)
            IdPer.Direction = ParameterDirection.InputOutput
            ' Sent after Valida_Rut, so for Chile this is the text ChequeaRut returned.
            myCommand.Parameters.Add("@rut", SqlDbType.VarChar, 30).Value = TxtRut.Text
            myCommand.Parameters.Add("@nombre", SqlDbType.VarChar, 100).Value = TxtNombre.Text
            myCommand.Parameters.Add("@razonsocial", SqlDbType.VarChar, 100).Value = TxtRazonSocial.Text
            myCommand.Parameters.Add("@giro", SqlDbType.VarChar, 50).Value = TxtGiro.Text
            ' ComboVigente holds "Si" or "No" from Inicia_campos, or the stored text Llena_Campos
            ' wrote into it.
            myCommand.Parameters.Add("@vigente", SqlDbType.Char, 2).Value = ComboVigente.Text
            myCommand.Parameters.Add("@cliente", SqlDbType.Char, 2).Value = SiNo(CheckBCliente)
            myCommand.Parameters.Add("@proveedor", SqlDbType.Char, 2).Value = SiNo(CheckBProveedor)
            myCommand.Parameters.Add("@empleado", SqlDbType.Char, 2).Value = SiNo(CheckBEmpleado)
            myCommand.Parameters.Add("@contratista", SqlDbType.Char, 2).Value = SiNo(CheckBContratista)
            myCommand.Parameters.Add("@web", SqlDbType.VarChar, 50).Value = TxtWeb.Text
            myCommand.Parameters.Add("@Descripcion", SqlDbType.VarChar, 100).Value = TxtDescripcion.Text
            myCommand.Parameters.Add("@Apellido1", SqlDbType.VarChar, 50).Value = TxtApellido1.Text
            myCommand.Parameters.Add("@Apellido2", SqlDbType.VarChar, 50).Value = TxtApellido2.Text
            myCommand.Parameters.Add("@Nombres", SqlDbType.VarChar, 50).Value = TxtNombres.Text
            myCommand.Parameters.Add("@Pais", SqlDbType.VarChar, 50).Value = comboPais.Text
            myCommand.Parameters.Add("@DocIdentidad", SqlDbType.VarChar, 20).Value = comboDocIdentidad.Text
            myCommand.Parameters.Add("@UsoCFDI", SqlDbType.VarChar, 10).Value = txtCFDI.Text
            myCommand.Parameters.Add("@CorreoCFDI", SqlDbType.VarChar, 100).Value = txtCorreoCFDI.Text
            myCommand.ExecuteNonQuery()
            Cierra_Coneccion()
            ' An output parameter is filled only once the command has run, so it is read after
            ' ExecuteNonQuery.
            TxtIdPer.Text = IdPer.Value
            MOD_LlaveActual = Val(TxtIdPer.Text)
            ' The search screen positions its grid on this id.
            VELTEVIK_LlaveActual5 = Val(TxtIdPer.Text)
            ' Switching to Editar with the header locked means a second click on Grabar does
            ' nothing until Editar is pressed again.
            MOD_AccionActual = "Editar"
            LblAccion.Text = MOD_AccionActual
            PanelCabeza.Enabled = False
            Habilita_Persona()
        Catch ex As Exception
            ' The close inside the Try is skipped when a step throws, so the Catch closes the
            ' connection too.
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    ' Checks the identifier by the country's rule for a person or a company (comboDocIdentidad).
    Private Function Valida_Rut() As Boolean
        If VELTEVIK_Pais = "Chile" Then
            Dim xRut As String = ChequeaRut(TxtRut.Text.Trim)
            If xRut = "" Then Return False
            TxtRut.Text = xRut
            Return True
        End If
        ' IIf returns Object, which is converted to the enum. For example, SelectedIndex 1 gives
        ' Empresa, while 0 or 2 gives Persona.
        TipoValidacion = IIf(comboDocIdentidad.SelectedIndex = 1, VELTEVIK_TipoIdentificador.Empresa, VELTEVIK_TipoIdentificador.Persona)
        ' VERIF_CI says itself what is wrong.
        Return VERIF_CI(TxtRut.Text.Trim, TipoValidacion)
    End Function

    ''' <summary>
    ''' Runs in order: saved person, confirmation, then Control_Eliminacion. Only when that check
    ''' does not answer "No" does the delete procedure run.
    ''' </summary>
    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        If Val(TxtIdPer.Text) = 0 Then Exit Sub
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        ' Str puts a space before a non-negative number, so an IdPer of 57 is passed as " 57".
        If Control_Eliminacion("Persona", Str(Val(TxtIdPer.Text))) = "No" Then
            MsgBox("El registro esta en uso. No se puede eliminar.")
            Exit Sub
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
            ' Clears the id handed back to the search screen, because the person no longer exists.
            ' The form then closes.
            VELTEVIK_LlaveActual5 = 0
            Me.Close()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The global key carries the form's name instead of an id, and the help window opens
    ''' non-modally.
    ''' </summary>
    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim P As New FormAAyuda
        VELTEVIK_LlaveActual = "FormEPersonasM"
        P.Show()
    End Sub

    ''' <summary>
    ''' Each child screen gets the person id through VELTEVIK_LlaveActual. ShowDialog blocks until
    ''' that screen closes, and Activated then refreshes the grids.
    ''' </summary>
    Private Sub ButtonProveedor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonProveedor.Click
        Dim P As New FormEPersonasProv
        VELTEVIK_LlaveActual = Val(TxtIdPer.Text)
        P.ShowDialog()
    End Sub

    Private Sub ButtonEmpleado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEmpleado.Click
        Dim P As New FormEPersonasEmpl
        ' Opened from the person: the person is fixed and the work is chosen there.
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = Val(TxtIdPer.Text)
        VELTEVIK_LlaveActual2 = 0
        VELTEVIK_LlaveActual3 = "Persona"
        P.ShowDialog()
    End Sub

    ''' <summary>
    ''' Same hand-off as ButtonProveedor_Click: the id goes through the global, then a modal dialog.
    ''' </summary>
    Private Sub ButtonRubros_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRubros.Click
        Dim P As New FormEPersonasRubros
        VELTEVIK_LlaveActual = Val(TxtIdPer.Text)
        P.ShowDialog()
    End Sub

    ''' <summary>
    ''' Visibility is recomputed only on this click, from the current state of CheckBProveedor.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' The band under the header holds the supplier's Rubros button, shown for suppliers.
        ButtonRubros.Visible = CheckBProveedor.Checked
    End Sub

    ''' <summary>
    ''' Also fires when Llena_Campos or Inicia_campos set Checked, so both customer buttons follow
    ''' the loaded flag.
    ''' </summary>
    Private Sub CheckBCliente_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBCliente.CheckedChanged
        ButtonCliente.Enabled = CheckBCliente.Checked
        ButtonCreditoCliente.Enabled = CheckBCliente.Checked
    End Sub

    ''' <summary>
    ''' TxtRut_LostFocus sets Editar before it calls Llena_Campos, so loading an existing person
    ''' does not copy its legal name over its trade name.
    ''' </summary>
    Private Sub TxtRazonSocial_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtRazonSocial.TextChanged
        ' A new person's trade name follows its legal name until it is typed apart.
        If MOD_AccionActual = "Nuevo" And PanelCabeza.Enabled Then TxtNombre.Text = TxtRazonSocial.Text
    End Sub

    ''' <summary>
    ''' Works in every mode, but only fills a blank trade name, so a trade name already typed is
    ''' never overwritten.
    ''' </summary>
    Private Sub TxtRazonSocial_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRazonSocial.LostFocus
        If TxtNombre.Text.Trim = "" Then TxtNombre.Text = TxtRazonSocial.Text
    End Sub

    ''' <summary>
    ''' Runs only for a new person with a Rut typed. Valida_Rut may first rewrite the text, and the
    ''' rewritten Rut is the one searched.
    ''' </summary>
    Private Sub TxtRut_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRut.LostFocus
        If TxtRut.Text.Trim = "" Or MOD_AccionActual <> "Nuevo" Then Exit Sub
        If Valida_Rut() = False Then Exit Sub
        ' A Rut already registered opens that person instead of creating it twice.
        Dim xIdPer As Long = 0
        Abre_Coneccion(False)
        Dim cmd As New SqlClient.SqlCommand("exec TORVEREX_mpersonas_buscarrut @cliente1,@empresa,0,@rut", Conn)
        cmd.Parameters.AddWithValue("@cliente1", VELTEVIK_Cliente & "")
        cmd.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        cmd.Parameters.AddWithValue("@rut", TxtRut.Text)
        Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader()
        ' Val of Campo gives 0 when IdPer is missing, null or not numeric, and 0 means no match;
        ' only the first row is read.
        If dr.Read Then xIdPer = Val(Campo(dr, "IdPer"))
        dr.Close()
        Cierra_Coneccion()
        ' MOD_LlaveActual is set before Llena_Campos, because that method reads its key from the
        ' field.
        If xIdPer <> 0 Then
            MsgBox(VELTEVIK_NombreIdPersona & " ya existe.")
            MOD_AccionActual = "Editar"
            MOD_LlaveActual = xIdPer
            LblAccion.Text = MOD_AccionActual
            Llena_Campos()
        End If
    End Sub

    ''' <summary>
    ''' CellFormatting runs for every cell, so each cell of a "Principal" row gets a bold font, made
    ''' new for each cell. RowIndex -1 is the header row.
    ''' </summary>
    Private Sub DGVSucursales_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVSucursales.CellFormatting
        ' The main branch is the default one: it shows in bold.
        If e.RowIndex < 0 Then Exit Sub
        If DGVSucursales.Rows(e.RowIndex).Cells("TipoSucursal").Value & "" = "Principal" Then
            e.CellStyle.Font = New Font(DGVSucursales.Font, FontStyle.Bold)
        End If
    End Sub

    ''' <summary>
    ''' Same per-cell check on the Vigente column; only the exact text "No" turns a contact gray.
    ''' </summary>
    Private Sub DGVContactos_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVContactos.CellFormatting
        ' Contacts no longer current show in gray.
        If e.RowIndex < 0 Then Exit Sub
        If DGVContactos.Rows(e.RowIndex).Cells("Vigente").Value & "" = "No" Then
            e.CellStyle.ForeColor = Color.Gray
        End If
    End Sub

    ''' <summary>
    ''' Fails, with a message, when the grid has no current cell or that cell is not selected, for
    ''' example in an empty grid.
    ''' </summary>
    Private Function Fila_Elegida(ByVal Grilla As DataGridView) As Boolean
        If IsNothing(Grilla.CurrentCell) OrElse Grilla.CurrentCell.Selected = False Then
            MsgBox("Debe seleccionar un registro.")
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' The branch key 0 and the person id, passed as the text of TxtIdPer, are set before
    ''' ShowDialog. Activated reloads the grid when the dialog closes.
    ''' </summary>
    Private Sub ButtonDirNueva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDirNueva.Click
        Dim frm As New FormEPersonasDir
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = TxtIdPer.Text
        frm.ShowDialog()
    End Sub

    Private Sub ButtonDirEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDirEditar.Click
        If Fila_Elegida(DGVSucursales) = False Then Exit Sub
        Dim frm As New FormEPersonasDir
        VELTEVIK_AccionActual = "Editar"
        ' The Sucursal value of the current row becomes the branch key for the dialog.
        VELTEVIK_LlaveActual = DGVSucursales("Sucursal", DGVSucursales.CurrentCell.RowIndex).Value
        VELTEVIK_LlaveActual2 = TxtIdPer.Text
        frm.ShowDialog()
    End Sub

    Private Sub ButtonDirBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDirBorrar.Click
        If Fila_Elegida(DGVSucursales) = False Then Exit Sub
        ' The row is captured before the confirmation box, so the delete acts on the row that was
        ' selected when the button was pressed.
        Dim Fila As Integer = DGVSucursales.CurrentCell.RowIndex
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        ' The in-use check runs before the "Principal" check. A main branch that is in use is
        ' therefore reported as in use. Str again adds the leading space to the branch number.
        If Control_Eliminacion("Sucursal", Str(DGVSucursales("Sucursal", Fila).Value)) = "No" Then
            MsgBox("El registro esta en uso. No se puede eliminar.")
            Exit Sub
        End If
        If DGVSucursales("TipoSucursal", Fila).Value & "" = "Principal" Then
            MsgBox("No se puede eliminar Tipo de Sucursal Principal. Esta es el Tipo de Sucursal por defecto.")
            Exit Sub
        End If
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlClient.SqlCommand("TORVEREX_mpersucursales_Eliminar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.Add("@cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
            cmd.Parameters.Add("@empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
            cmd.Parameters.Add("@idper", SqlDbType.Int).Value = Val(TxtIdPer.Text)
            cmd.Parameters.Add("@Sucursal", SqlDbType.Int).Value = DGVSucursales("Sucursal", Fila).Value
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
        ' Outside the Try, so the grid reloads whether the delete succeeded or failed.
        Llena_Sucursales()
    End Sub

    Private Sub ButtonConNueva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonConNueva.Click
        ' A new contact goes to the chosen branch, or to the first one.
        Dim xSucursal As Object = 0
        If Not IsNothing(DGVSucursales.CurrentCell) Then
            xSucursal = DGVSucursales("Sucursal", DGVSucursales.CurrentCell.RowIndex).Value
        ElseIf DGVSucursales.Rows.Count > 0 Then
            xSucursal = DGVSucursales("Sucursal", 0).Value
        End If
        ' Calls Grabar_Contacto with contact id 0, blank text fields and "Si" in the position
        ' ButtonConEditar_Click fills from Vigente. With no branches, xSucursal stays 0.
        Grabar_Contacto(TxtIdPer.Text, 0, xSucursal, "", "", "", "", "", "", "", "Si", "")
        Llena_Contactos()
    End Sub

    Private Sub ButtonConEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonConEditar.Click
        If Fila_Elegida(DGVContactos) = False Then Exit Sub
        Dim F As DataGridViewRow = DGVContactos.Rows(DGVContactos.CurrentCell.RowIndex)
        ' Arguments go in the grid's column order: person, contact id, branch, the text columns,
        ' Vigente, then DataGridViewTextBoxColumn9. Each text cell gets & "" so an empty cell
        ' passes as "".
        Grabar_Contacto(TxtIdPer.Text, F.Cells("IdContacto").Value, F.Cells("Sucursal2").Value, F.Cells("Contacto").Value & "", F.Cells("Cargo").Value & "",
                        F.Cells("DataGridViewTextBoxColumn5").Value & "", F.Cells("DataGridViewTextBoxColumn6").Value & "", F.Cells("DataGridViewTextBoxColumn7").Value & "",
                        F.Cells("DataGridViewTextBoxColumn8").Value & "", F.Cells("EMail").Value & "", F.Cells("Vigente").Value & "", F.Cells("DataGridViewTextBoxColumn9").Value & "")
        Llena_Contactos()
    End Sub

    Private Sub ButtonConBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonConBorrar.Click
        If Fila_Elegida(DGVContactos) = False Then Exit Sub
        ' Passes the person id as text and the IdContacto of the current row; the contact grid
        ' reloads afterwards.
        Eliminar_Contacto(TxtIdPer.Text, DGVContactos("IdContacto", DGVContactos.CurrentCell.RowIndex).Value)
        Llena_Contactos()
    End Sub

    ''' <summary>
    ''' The current person fills the A1 fields, which are locked, and the N1 fields are cleared. The
    ''' panel goes on top so it covers the controls behind it.
    ''' </summary>
    Private Sub ButtonCambiaPersonas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCambiaPersonas.Click
        TxtIdPerA1.Text = TxtIdPer.Text
        TxtNombreA1.Text = TxtRazonSocial.Text
        TxtIdPerN1.Text = ""
        TxtNombreN1.Text = ""
        TxtRutN1.Text = ""
        TxtIdPerA1.Enabled = False
        TxtNombreA1.Enabled = False
        PanelCambiaPersona.Visible = True
        PanelCambiaPersona.BringToFront()
    End Sub

    Private Sub ButtonAyudaPersonaN1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaPersonaN1.Click
        Dim P As New FormBPersonas
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual3 = ""
        ' Reset to 0 so that closing the search without choosing leaves the N1 fields untouched.
        VELTEVIK_varnum1 = 0
        P.ShowDialog()
        ' After the search returns, the id comes from VELTEVIK_varnum1, the Rut from
        ' VELTEVIK_varstr1 and the name from VELTEVIK_varstr4.
        If Val(VELTEVIK_varnum1 & "") <> 0 Then
            TxtIdPerN1.Text = VELTEVIK_varnum1
            TxtRutN1.Text = VELTEVIK_varstr1
            TxtNombreN1.Text = VELTEVIK_varstr4
        End If
    End Sub

    Private Sub ButtonGrabarCambioUnidad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabarCambioUnidad.Click
        ' Rejects a missing choice and a choice equal to the current person. For example, A1 = 57
        ' and N1 = 57 shows the message.
        If Val(TxtIdPerN1.Text) = 0 Or Val(TxtIdPerN1.Text) = Val(TxtIdPerA1.Text) Then
            MsgBox("Debe seleccionar la Persona Nueva.")
            Exit Sub
        End If
        If MsgBox("¿ Cambia " & TxtNombreA1.Text & " por " & TxtNombreN1.Text & " en todo el sistema ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlClient.SqlCommand("TORVEREX_mpersonas_CambiaPersona", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.Add("@cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
            cmd.Parameters.Add("@empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
            cmd.Parameters.Add("@IdPerA", SqlDbType.BigInt).Value = Val(TxtIdPerA1.Text)
            cmd.Parameters.Add("@IdPerN", SqlDbType.BigInt).Value = Val(TxtIdPerN1.Text)
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
            ' The panel is hidden only after the procedure succeeds. The form's own fields and
            ' grids are not reloaded here.
            PanelCambiaPersona.Visible = False
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Closes the panel without saving. Its fields are filled again the next time
    ''' ButtonCambiaPersonas_Click opens it.
    ''' </summary>
    Private Sub ButtonSalirCambiaUnidad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalirCambiaUnidad.Click
        PanelCambiaPersona.Visible = False
    End Sub
End Class
