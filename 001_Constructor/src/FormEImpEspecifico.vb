' Maintains one specific-tax record, identified by client, company and code, through create, view
' and edit states, using stored procedures to load, save and delete it. Load copies the shared
' mode and key, resets the fields, fills them from the database when a code is present, and then
' chooses the view or create state. Each query opens the shared connection `conn` with
' Abre_Coneccion and closes it with Cierra_Coneccion. Account lookups return their choice through
' VELTEVIK_varstr1. With Option Compare Text, string comparisons here ignore case.
Option Compare Text

''' <summary>
''' Maintenance form for one specific tax. Mode and key come from VELTEVIK_AccionActual and
''' VELTEVIK_LlaveActual, read once at load.
''' </summary>
Public Class FormEImpEspecifico

    Public MOD_AccionActual As String
    Public MOD_LlaveActual

    Private Sub FormEImpEspecifico_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    Private Sub FormEImpEspecifico_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    ''' <summary>
    ''' Inicia_campos runs before Llena_Campos, so a code with no matching row still shows clean
    ''' defaults. A blank key skips the query entirely and opens the form in create state.
    ''' </summary>
    Private Sub FormEImpEspecifico_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtCodigo.Text = VELTEVIK_LlaveActual
        Inicia_campos()
        Llena_Campos()
        If TxtCodigo.Text <> "" Then
            Activa_Campos(3)
        Else
            Activa_Campos(1)
        End If
    End Sub

    ''' <summary>
    ''' Clearing the combo before adding "Si" and "No" keeps repeated calls, such as from
    ''' ButtonNuevo, from duplicating its items. Index 0 makes "Si" the default.
    ''' </summary>
    Private Sub Inicia_campos()
        TxtNombre.Text = ""
        TxtCuenta.Text = ""
        TxtPorc.Text = 0
        ComboRecuperaImp.Text = ""
        ComboRecuperaImp.Items.Clear()
        ComboRecuperaImp.Items.Add("Si")
        ComboRecuperaImp.Items.Add("No")
        ComboRecuperaImp.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' States are 1 for create, 2 for edit and 3 for view; any other value changes nothing. The
    ''' code is editable only in create, and saving is possible only in create and edit. In states 2
    ''' and 3, each button follows the result of Valida_Usuario("B28", k), with k being 2 for Nuevo,
    ''' 3 for Editar and 4 for Eliminar.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)
        If n = 1 Then
            TxtCodigo.ReadOnly = False
            PanelCabeza.Enabled = True
            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = False
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = False
            LblAccion.Text = "Creando..."
        ElseIf n = 2 Then
            TxtCodigo.ReadOnly = True
            PanelCabeza.Enabled = True
            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = Valida_Usuario("B28", 2)
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = Valida_Usuario("B28", 4)
            LblAccion.Text = "Editando..."
        ElseIf n = 3 Then
            TxtCodigo.ReadOnly = True
            PanelCabeza.Enabled = False
            ButtonGrabar.Enabled = False
            ButtonNuevo.Enabled = Valida_Usuario("B28", 2)
            ButtonEditar.Enabled = Valida_Usuario("B28", 3)
            ButtonEliminar.Enabled = Valida_Usuario("B28", 4)
            LblAccion.Text = "Vista"
        End If
    End Sub

    ''' <summary>
    ''' The query runs only when a code is present, and only the first returned row is used. If no
    ''' row comes back, the fields keep whatever they held before the call.
    ''' </summary>
    Private Sub Llena_Campos()

        Dim ds As New DataSet

        If TxtCodigo.Text <> "" Then
            Abre_Coneccion(False)
            Dim comm1 As New SqlClient.SqlCommand
            comm1.CommandText = "exec TORVEREX_mimpespecifico_Editar @cliente,@empresa,@codigo"
            comm1.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
            comm1.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
            comm1.Parameters.AddWithValue("@codigo", TxtCodigo.Text)
            comm1.Connection = conn
            Dim Reader As SqlClient.SqlDataReader
            Reader = comm1.ExecuteReader()
            If Reader.Read Then
                ' Null columns show as empty text, a null percentage as 0.
                TxtNombre.Text = IIf(IsDBNull(Reader("Nombre")), "", Reader("Nombre"))
                TxtCuenta.Text = IIf(IsDBNull(Reader("Cuenta")), "", Reader("Cuenta"))
                TxtPorc.Text = IIf(IsDBNull(Reader("Porc")), 0, Reader("Porc"))
                ComboRecuperaImp.Text = IIf(IsDBNull(Reader("RecuperaImp")), "", Reader("RecuperaImp"))

                ' Reformats the percentage to two decimals under the current culture, so 16
                ' becomes "16.00" and 1234.5 becomes "1,234.50" in an en-US culture.
                TxtPorc.Text = CDbl(TxtPorc.Text).ToString("N2")

            End If
            Reader.Close()
            Cierra_Coneccion()
        End If
    End Sub

    ''' <summary>
    ''' A non-numeric percentage is replaced by 0 before CDbl runs, so the conversion cannot fail on
    ''' text such as "abc".
    ''' </summary>
    Private Sub Grabar()

        If Not IsNumeric(TxtPorc.Text) Then
            TxtPorc.Text = 0
        End If

        Try
            'Obtener Info
            Abre_Coneccion(False)
            Dim comm As SqlClient.SqlCommand
            comm = New SqlClient.SqlCommand("TORVEREX_mimpespecifico_Grabar", conn)
            comm.CommandType = System.Data.CommandType.StoredProcedure

            ' Parameter sizes bound what is sent: code and client at 10 characters, name at 30,
            ' account at 20, and the recovery flag at 2, which fits "Si" and "No".
            Dim parcliente As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            parcliente.Value = VELTEVIK_Cliente
            comm.Parameters.Add(parcliente)

            Dim parempresa As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            parempresa.Value = VELTEVIK_Empresa
            comm.Parameters.Add(parempresa)

            Dim parcodigo As New SqlClient.SqlParameter("@codigo", SqlDbType.VarChar, 10)
            parcodigo.Value = TxtCodigo.Text
            comm.Parameters.Add(parcodigo)

            Dim parnombre As New SqlClient.SqlParameter("@nombre", SqlDbType.VarChar, 30)
            parnombre.Value = TxtNombre.Text
            comm.Parameters.Add(parnombre)

            Dim parcuenta As New SqlClient.SqlParameter("@cuenta", SqlDbType.VarChar, 20)
            parcuenta.Value = TxtCuenta.Text
            comm.Parameters.Add(parcuenta)

            Dim parporc As New SqlClient.SqlParameter("@porc", SqlDbType.Money)
            parporc.Value = CDbl(TxtPorc.Text)
            comm.Parameters.Add(parporc)

            Dim parrecuperimp As New SqlClient.SqlParameter("@recuperaimp", SqlDbType.VarChar, 2)
            parrecuperimp.Value = ComboRecuperaImp.Text
            comm.Parameters.Add(parrecuperimp)

            Dim Reader As SqlClient.SqlDataReader
            ' The reader only executes the procedure; none of its results are read.
            Reader = comm.ExecuteReader()
            Cierra_Coneccion()

            ' The view state is set only after a successful save. If an exception occurs, its text
            ' is shown and the form keeps its state and values, so the user can retry.
            Activa_Campos(3)

        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try

    End Sub

    ''' <summary>
    ''' Every check runs even after one fails, so an empty code and an empty account produce two
    ''' messages before nothing is saved. Because of Option Compare Text, "si" or "NO" also pass the
    ''' third check.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        Dim continuar As Boolean = True
        If TxtCodigo.Text = "" Then
            MsgBox("Codigo No valido.")
            continuar = False
        End If

        If TxtCuenta.Text = "" Then
            MsgBox("Debe especificar cuenta contable valida.")
            continuar = False
        End If

        If ComboRecuperaImp.Text <> "Si" And ComboRecuperaImp.Text <> "No" Then
            MsgBox("Debe especificar Recupera impuesto valida.")
            continuar = False
        End If

        If continuar Then
            Grabar()
        End If
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        ' Blanking the code first makes Llena_Campos skip the database, which leaves the defaults
        ' from Inicia_campos in place for the new record.
        TxtCodigo.Text = ""
        Inicia_campos()
        Llena_Campos()
        Activa_Campos(1)
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Activa_Campos(2)
    End Sub

    ''' <summary>
    ''' Deletes by client, company and code only after the user answers Yes. On success the form
    ''' closes; on an exception the error is shown and the form stays open on the same record.
    ''' </summary>
    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        Try
            'Obtener Info
            Abre_Coneccion(False)
            Dim comm As SqlClient.SqlCommand
            comm = New SqlClient.SqlCommand("TORVEREX_mimpespecifico_Eliminar", conn)
            comm.CommandType = System.Data.CommandType.StoredProcedure

            Dim parcliente As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            parcliente.Value = VELTEVIK_Cliente
            comm.Parameters.Add(parcliente)

            Dim parempresa As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            parempresa.Value = VELTEVIK_Empresa
            comm.Parameters.Add(parempresa)

            Dim parcodigo As New SqlClient.SqlParameter("@codigo", SqlDbType.VarChar, 10)
            parcodigo.Value = TxtCodigo.Text
            comm.Parameters.Add(parcodigo)

            Dim Reader As SqlClient.SqlDataReader
            Reader = comm.ExecuteReader()
            Cierra_Coneccion()

            Me.Close()

        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try

    End Sub

    ''' <summary>
    ''' Leaving the code field reloads from the database in create mode: typing an existing code
    ''' fills in that record's fields, and an unknown code leaves the fields as they are. Once the
    ''' code is read-only (edit and view) nothing is reloaded, so edits are kept.
    ''' </summary>
    Private Sub TxtCodigo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCodigo.LostFocus, TxtCodigo.LostFocus
        If TxtCodigo.ReadOnly Then Exit Sub
        Llena_Campos()
    End Sub

    ''' <summary>
    ''' VELTEVIK_varstr1 is cleared and the shared mode set to "Seleccionar" before the lookup. Whatever
    ''' VELTEVIK_varstr1 holds when it closes, empty included, replaces the account.
    ''' </summary>
    Private Sub ButtonAyudaCuenta_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCuenta.Click
        Dim formu As New FormEPlanCuenta
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        formu.ShowDialog()
        TxtCuenta.Text = VELTEVIK_varstr1
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Works like the other account lookup but uses FormBCuentasContables. VELTEVIK_varstr1 is
        ' blanked beforehand, so an empty result also empties the account.
        Dim formu As New FormBCuentasContables
        VELTEVIK_varstr1 = ""
        ' "Seleccionar" remains in the shared mode after the lookup returns. This form is not
        ' affected because it reads that value only at load.
        VELTEVIK_AccionActual = "Seleccionar"
        formu.ShowDialog()
        TxtCuenta.Text = VELTEVIK_varstr1
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim AyudaForm As New Constructor.FormAAyuda
        ' The shared key is set to this form's name for the help window, which is shown modeless.
        ' Load reads this key only once, so this form's record is not affected.
        VELTEVIK_LlaveActual = "FormEImpEspecifico"
        AyudaForm.Show()
    End Sub

End Class
