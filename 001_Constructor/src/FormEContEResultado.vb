' Edits one row of a report layout, identified by xIdER under the header row xIdERcabeza, and
' saves it through stored procedures. Load copies the shared VELTEVIK_ keys, resets the fields,
' reads the existing row when xIdER is nonzero, then enables controls for the new, edit or view
' action. The line type in ComboTipoLinea decides the input mode: the first type takes an account
' or sequence number checked against the chart of accounts, and the others take a free
' description. Help forms return their choice through VELTEVIK_varstr1, and saving closes the form
' only on success.
Option Compare Text
Imports System.Data.SqlClient
Public Class FormEContEResultado
    Public MOD_AccionActual As String
    Public MOD_LlaveActual As Long
    ''' <summary>
    ''' Header key, sent as a literal number to the save procedure.
    ''' </summary>
    Public xIdERcabeza As Long
    ''' <summary>
    ''' Row key; 0 means a new row, so Llena_Campos reads nothing.
    ''' </summary>
    Public xIdER As Long

    Private Sub FormEContEResultado_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
    End Sub

    Private Sub FormEContEResultado_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormEContEResultado_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The caller passes the action and keys through shared VELTEVIK_ values before the form is
        ' shown. They are copied here because other screens reuse them.
        MOD_AccionActual = VELTEVIK_AccionActual
        xIdER = VELTEVIK_LlaveActual
        xIdERcabeza = VELTEVIK_LlaveActual2
        ' A nonzero value presets the order for a new row; when editing, Llena_Campos overwrites
        ' it with the stored Orden.
        If (VELTEVIK_LlaveActual3 <> 0) Then
            TxtOrden.Text = VELTEVIK_LlaveActual3
        End If
        ' Inicia_campos must run first because it fills the combo; Llena_Campos then replaces
        ' those defaults with stored values.
        Inicia_campos()
        Llena_Campos()
        ' With Option Compare Text these action checks ignore case; any action other than the two
        ' named falls through to view mode.
        If MOD_AccionActual = "Nuevo" Then
            Activa_Campos(1)
        ElseIf MOD_AccionActual = "Editar" Then
            Activa_Campos(2)
        Else
            Activa_Campos(3)
        End If
    End Sub

    Private Sub Inicia_campos()
        TxtCuentaContable.Text = ""
        TxtDescripcion.Text = ""
        ' Zero makes the sequence-number lookup on focus loss exit at once.
        TxtCorrelativo.Text = 0
        TxtAno.Text = Year(VELTEVIK_Fecha)
        ComboTipoLinea.Items.Clear()
        ' The combo offers exactly the four types in aTipoLineaEResutado, indexes 0 to 3.
        ComboTipoLinea.Items.Add(aTipoLineaEResutado(0))
        ComboTipoLinea.Items.Add(aTipoLineaEResutado(1))
        ComboTipoLinea.Items.Add(aTipoLineaEResutado(2))
        ComboTipoLinea.Items.Add(aTipoLineaEResutado(3))
        ComboTipoLinea.SelectedIndex = 0
        ' Same enabling rule as Define_Controles: only the first type edits account and sequence
        ' number.
        If ComboTipoLinea.Text = aTipoLineaEResutado(0) Then
            TxtCorrelativo.Enabled = True
            TxtCuentaContable.Enabled = True
            TxtDescripcion.Enabled = False
            ButtonAyudaCuenta.Enabled = True
            ButtonAyudaCuentaA.Enabled = True
        Else
            TxtCorrelativo.Enabled = False
            TxtCuentaContable.Enabled = False
            TxtDescripcion.Enabled = True
            ButtonAyudaCuenta.Enabled = False
            ButtonAyudaCuentaA.Enabled = False
        End If

    End Sub

    Private Sub Activa_Campos(ByVal n As Integer)
        If n = 1 Then 'Agregar Nuevo
            Panel1.Enabled = True
            ButtonGrabar.Enabled = True
        End If
        If n = 2 Then 'Editar
            Panel1.Enabled = True
            ' In edit and view mode the save button follows Valida_Usuario with the same
            ' arguments; view mode differs only by disabling Panel1 and the fields in it.
            ButtonGrabar.Enabled = Valida_Usuario("H15", 2)
        End If
        If n = 3 Then 'Visualizar
            Panel1.Enabled = False
            ButtonGrabar.Enabled = Valida_Usuario("H15", 2)
        End If
    End Sub

    Private Sub Llena_Campos()
        Dim objcommand As SqlCommand
        Dim objReader As SqlDataReader
        Dim myDataSetLibro As New DataSet()

        If xIdER <> 0 Then
            Abre_Coneccion(False)
            objcommand = New SqlCommand()
            objcommand.CommandText = String.Format("exec TORVEREX_contEResultado_editar " & xIdER)
            objcommand.Connection = Conn
            objReader = objcommand.ExecuteReader()
            If objReader.Read() Then
                ' Setting the combo text raises TextChanged, which reapplies Define_Controles;
                ' null columns become empty text or 0.
                ComboTipoLinea.Text = IIf(System.DBNull.Value.Equals(objReader.Item("TipoLinea")), "", objReader.Item("TipoLinea"))
                TxtCorrelativo.Text = IIf(System.DBNull.Value.Equals(objReader.Item("Correlativo")), "", objReader.Item("Correlativo"))
                TxtCuentaContable.Text = IIf(System.DBNull.Value.Equals(objReader.Item("CuentaContable")), "", objReader.Item("CuentaContable"))
                TxtDescripcion.Text = IIf(System.DBNull.Value.Equals(objReader.Item("Descripcion")), "", objReader.Item("Descripcion"))
                TxtAno.Text = IIf(System.DBNull.Value.Equals(objReader.Item("Ano")), 0, objReader.Item("Ano"))
                TxtOrden.Text = IIf(System.DBNull.Value.Equals(objReader.Item("Orden")), 0, objReader.Item("Orden"))
            End If
            objReader.Close()
            Cierra_Coneccion()
            ' Reloading the account replaces the stored description and sequence number with the
            ' current chart values, looked up for the year of VELTEVIK_Fecha. Title lines have no
            ' account, so nothing is replaced.
            Carga_Cuenta()
        End If
        ' Runs for new rows too, so enabling matches whatever line type is shown.
        Define_Controles()
    End Sub
    Private Sub Grabar()
        Dim strsql As String
        Try
            Abre_Coneccion(False)
            '@Cliente 
            '@Empresa 
            '@Id 
            '@IdC 
            ' @Ano int ,
            ' @TipoLinea varchar(20) ,
            ' @CuentaContable varchar (20),
            ' @Descripcion varchar (40),
            ' @Orden int

            Dim objcommand As New SqlCommand()
            ' Header key, row key and order go in as literal numbers, with Val turning the order
            ' "12a" into 12 and "abc" into 0; the other values are bound as parameters.
            strsql = String.Format("exec TORVEREX_contEResultado_Grabar " & "@Cliente,@Empresa," & xIdERcabeza & "," & xIdER & ",@Ano,@TipoLinea,@CuentaContable,@Descripcion," & Val(TxtOrden.Text))
            objcommand.CommandText = strsql
            objcommand.Parameters.AddWithValue("@Ano", TxtAno.Text)
            objcommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            objcommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            objcommand.Parameters.AddWithValue("@TipoLinea", ComboTipoLinea.Text)
            objcommand.Parameters.AddWithValue("@CuentaContable", TxtCuentaContable.Text)
            objcommand.Parameters.AddWithValue("@Descripcion", TxtDescripcion.Text)
            objcommand.Connection = Conn
            objcommand.ExecuteNonQuery()
            Cierra_Coneccion()
            ' Reached only when the save succeeds; on an exception the connection is closed, the
            ' full exception is shown and the form stays open.
            Me.Close()
        Catch exc As Exception
            Cierra_Coneccion()
            MsgBox(exc.ToString)
        End Try
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        Dim BandGraba As Boolean
        BandGraba = True
        ' A description is required for every type; on account lines it comes from the account
        ' lookup, so an account that was cleared as not found blocks saving.
        If TxtDescripcion.Text = "" Then
            MsgBox("Debe especificar Cuenta Contable o Título.")
            Exit Sub
        End If

        If BandGraba Then
            ' Solo para dar un poco de sangria
            If ComboTipoLinea.Text = aTipoLineaEResutado(1) Then
                ' Prefixes five spaces to the trimmed text and keeps 40 characters: "Ventas"
                ' becomes 11 characters, while a 38-character text loses its last 3.
                TxtDescripcion.Text = Mid("     " & Trim(TxtDescripcion.Text), 1, 40)
            End If
            Grabar()
        End If
    End Sub

    Private Sub ButtonAyudaCuenta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCuenta.Click

        Dim myFormAyuda As New FormEPlanCuenta
        ' Cleared first so that closing the help form without a choice leaves an empty account,
        ' and Carga_Cuenta then does nothing.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        ' Overwrites the shared action, which is harmless here because Load already copied it into
        ' MOD_AccionActual.
        VELTEVIK_AccionActual = "Seleccionar"
        myFormAyuda.ShowDialog()
        TxtCuentaContable.Text = VELTEVIK_varstr1
        Carga_Cuenta()
    End Sub

    Private Sub Carga_Cuenta()
        Dim objReader As SqlDataReader
        Dim objcommand As SqlCommand
        ' An empty account skips the lookup and leaves all fields as they are.
        If TxtCuentaContable.Text <> "" Then
            Abre_Coneccion(False)
            objcommand = New SqlCommand()
            ' The year comes from VELTEVIK_Fecha, not TxtAno, so a loaded row with a different Ano
            ' is still checked against the current year's chart.
            objcommand.CommandText = String.Format("exec TORVEREX_mplancuenta_editar " & "@Cliente,@Empresa," & Year(VELTEVIK_Fecha) & ",@Cuenta")
            objcommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            objcommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            objcommand.Parameters.AddWithValue("@Cuenta", TxtCuentaContable.Text)
            objcommand.Connection = Conn
            objReader = objcommand.ExecuteReader()

            If objReader.Read() Then
                TxtCuentaContable.Text = IIf(System.DBNull.Value.Equals(objReader.Item("Cuenta")), "", objReader.Item("Cuenta"))
                TxtDescripcion.Text = IIf(System.DBNull.Value.Equals(objReader.Item("Nombre")), "", objReader.Item("Nombre"))
                TxtCorrelativo.Text = IIf(System.DBNull.Value.Equals(objReader.Item("Correlativo")), "", objReader.Item("Correlativo"))
            Else
                ' An unknown account clears account, description and sequence number together, so
                ' the save check then refuses the line.
                MsgBox("Cuenta No existe.")
                TxtDescripcion.Text = ""
                TxtCorrelativo.Text = 0
                TxtCuentaContable.Text = ""
            End If
            objReader.Close()
            Cierra_Coneccion()
        End If
    End Sub
    Private Sub TxtCuentaContable_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCuentaContable.LostFocus
        ' Runs on every focus loss, so even an unchanged account is queried again and its
        ' description refreshed.
        Carga_Cuenta()
    End Sub
    Private Sub TxtCorrelativo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCorrelativo.LostFocus
        Dim objReader As SqlDataReader
        Dim objcommand As SqlCommand

        ' Val gives 0 for empty or non-numeric text, which skips the lookup.
        If Val(TxtCorrelativo.Text) = 0 Then
            Exit Sub
        End If

        Abre_Coneccion(False)
        objcommand = New SqlCommand()
        objcommand.CommandText = String.Format("exec TORVEREX_mplancuenta_buscarcorrelativo " & "@Cliente,@Empresa," & Year(VELTEVIK_Fecha) & ",@Correlativo")
        objcommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        objcommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        objcommand.Parameters.AddWithValue("@Correlativo", TxtCorrelativo.Text)
        objcommand.Connection = Conn
        objReader = objcommand.ExecuteReader()
        If objReader.Read() Then
            TxtDescripcion.Text = IIf(System.DBNull.Value.Equals(objReader.Item("Nombre")), "", objReader.Item("Nombre"))
            TxtCuentaContable.Text = IIf(System.DBNull.Value.Equals(objReader.Item("Cuenta")), "", objReader.Item("Cuenta"))
        Else
            ' When no account has that sequence number, the account is cleared, so the following
            ' Carga_Cuenta does nothing.
            TxtDescripcion.Text = ""
            TxtCuentaContable.Text = ""
        End If
        objReader.Close()
        Cierra_Coneccion()
        ' When a match is found, this second lookup by account confirms it and reloads the
        ' sequence number from the chart.
        Carga_Cuenta()

    End Sub
    Private Sub ButtonAyudaCuentaA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCuentaA.Click
        ' Same flow as ButtonAyudaCuenta_Click, but the selection comes from a different help
        ' form.
        Dim myFormAyuda As New FormBCuentasContables
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        myFormAyuda.ShowDialog()
        TxtCuentaContable.Text = VELTEVIK_varstr1
        Carga_Cuenta()
    End Sub

    Private Sub ComboTipoLinea_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboTipoLinea.LostFocus
        ' Called on focus loss as well as on text change, so typed text also sets the enabling.
        Define_Controles()
    End Sub
    Private Sub Define_Controles()
        ' Only text equal to the first type, ignoring case, enables the account inputs; any other
        ' value, including free text, enables the description instead.
        If ComboTipoLinea.Text = aTipoLineaEResutado(0) Then
            TxtCorrelativo.Enabled = True
            TxtCuentaContable.Enabled = True
            TxtDescripcion.Enabled = False
            ButtonAyudaCuenta.Enabled = True
            ButtonAyudaCuentaA.Enabled = True
        Else
            TxtCorrelativo.Enabled = False
            TxtCuentaContable.Enabled = False
            TxtDescripcion.Enabled = True
            ButtonAyudaCuenta.Enabled = False
            ButtonAyudaCuentaA.Enabled = False
        End If
    End Sub
    Private Sub ComboTipoLinea_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboTipoLinea.TextChanged
        Define_Controles()
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim myFormAyuda As New FormAAyuda
        ' The shared key is set to this form's name before the help form opens without blocking
        ' this one.
        VELTEVIK_LlaveActual = "FormEContEResultado"
        myFormAyuda.Show()

    End Sub

End Class
