' Loads, creates, edits and deletes one Gan header record through stored procedures, showing it as
' a budget-linked entry for the current work. Load takes the key from the shared
' VELTEVIK_LlaveActual, resets the controls, fills them from the database and then picks create or
' view mode. The buttons move the form between create, edit and view, and Activa_Campos sets which
' controls are enabled in each mode. Each database command opens the shared Conn before it runs
' and closes it after. With Option Compare Text, the form's string comparisons ignore case.
Option Compare Text

Public Class FormGanECabeza

    Public MOD_AccionActual As String
    Public MOD_LlaveActual As Object

    ''' <summary>
    ''' Empty handler, so activating the form changes no state.
    ''' </summary>
    Private Sub FormEEmpresas_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
    End Sub

    Private Sub FormEEmpresas_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Runs on every close, including the close that follows a deletion.
        ClearMemory()
    End Sub

    Private Sub FormEEmpresas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Kept because the budget search button later changes VELTEVIK_AccionActual.
        MOD_AccionActual = VELTEVIK_AccionActual
        Inicia_campos()
        ' Inicia_campos puts 0 in the key box, and this line then replaces it with the shared key.
        ' This lets Llena_Campos load that record, or skip loading when the key is 0.
        txtIdGan.Text = VELTEVIK_LlaveActual
        Llena_Campos()
        ' A key other than 0 opens the record read-only. A 0 key starts a blank record in create
        ' mode.
        If txtIdGan.Text <> 0 Then
            Activa_Campos(3)
        Else
            Activa_Campos(1)
        End If

    End Sub
    Private Sub Inicia_campos()
        txtIdGan.Text = 0
        TxtNombre.Text = ""
        txtDescripcion1.Text = ""
        ' The start date defaults to the shared VELTEVIK_Fecha.
        dtpComienzo.Text = VELTEVIK_Fecha
        LabelObra.Text = VELTEVIK_NombreCR.Trim
        ' A new chart belongs to the current work; a loaded one keeps its own.
        TxtObra.Text = VELTEVIK_Obra
    End Sub
    ''' <summary>
    ''' Any n other than 1, 2 or 3 leaves every control as it was.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer) 'activa el estado d elos campos
        ' n =1 = Creando
        ' n =2 = Editando
        ' n =3 = Vista

        If n = 1 Then
            ' In create mode there is no saved record yet, so new, edit, delete and print are all
            ' disabled.
            PanelCabeza.Enabled = True
            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = False
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = False
            ButtonImprimir.Enabled = False
            LblAccion.Text = "Creando..."
        ElseIf n = 2 Then
            ' Edit mode keeps Editar off because the record is already open for editing. New and
            ' delete still depend on Valida_Usuario with codes 2 and 4.
            PanelCabeza.Enabled = True
            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = Valida_Usuario("A1", 2)
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = Valida_Usuario("A1", 4)
            ButtonImprimir.Enabled = True
            LblAccion.Text = "Editando..."
        ElseIf n = 3 Then
            ' View mode locks the header panel and save. Each action button is enabled only when
            ' Valida_Usuario returns True for its code.
            PanelCabeza.Enabled = False
            ButtonGrabar.Enabled = False
            ButtonNuevo.Enabled = Valida_Usuario("A1", 2)
            ButtonEditar.Enabled = Valida_Usuario("A1", 3)
            ButtonEliminar.Enabled = Valida_Usuario("A1", 4)
            ButtonImprimir.Enabled = True
            LblAccion.Text = "Vista"
        End If
    End Sub

    Private Sub Llena_Campos()   'Carga los datos en pantalla
        Dim Cmd As SqlClient.SqlCommand
        Dim Dr As SqlClient.SqlDataReader
        Dim Ds As New DataSet

        ' A key that is 0, empty or non-numeric gives Val 0, so nothing is read. The controls keep
        ' what Inicia_campos set.
        If Val(txtIdGan.Text) = 0 Then Exit Sub

        Abre_Coneccion()
        Cmd = New SqlClient.SqlCommand()
        ' Val turns the key into a number before it is joined to the command text, giving for
        ' example "exec TORVEREX_Gan_Cabeza_Editar 15".
        Cmd.CommandText = String.Format("exec TORVEREX_Gan_Cabeza_Editar " & Val(txtIdGan.Text))
        Cmd.Connection = Conn
        Dr = Cmd.ExecuteReader()

        ' Only the first row is used. If no row comes back, the controls keep their reset values
        ' and the key box keeps the requested key.
        If Dr.Read() Then
            ' IIf evaluates both branches, so the column is read either way. A DBNull value is
            ' shown as an empty string instead.
            txtIdGan.Text = IIf(System.DBNull.Value.Equals(Dr("IdGan")), "", Dr("IdGan"))
            txtNroGan.Text = IIf(System.DBNull.Value.Equals(Dr("NroGan")), "", Dr("NroGan"))
            txtDescripcion1.Text = IIf(System.DBNull.Value.Equals(Dr("Descripcion")), "", Dr("Descripcion"))
            txtIdPpto.Text = IIf(System.DBNull.Value.Equals(Dr("IdPpto")), "", Dr("IdPpto"))
            TxtNroPto.Text = IIf(System.DBNull.Value.Equals(Dr("NroPto")), "", Dr("NroPto"))
            dtpComienzo.Text = IIf(System.DBNull.Value.Equals(Dr("Comienzo")), "", Dr("Comienzo"))
            txtNombreTabla.Text = IIf(System.DBNull.Value.Equals(Dr("NombreTabla")), "", Dr("NombreTabla"))
            txtNombreTablaRec.Text = IIf(System.DBNull.Value.Equals(Dr("NombreTablaRec")), "", Dr("NombreTablaRec"))
            TxtObra.Text = IIf(System.DBNull.Value.Equals(Dr("Obra")), "", Dr("Obra"))
        End If
        ' The reader is closed before the connection because the reader holds that connection
        ' while it is open.
        Dr.Close()
        Cierra_Coneccion()

    End Sub


    Private Sub Grabar()

        Try
            Abre_Coneccion()
            Dim Cmd As New SqlClient.SqlCommand("TORVEREX_Gan_Cabeza_Grabar", Conn)
            Cmd.CommandType = CommandType.StoredProcedure
            ' ------------------------------------------------------------
            Dim P1 As New SqlClient.SqlParameter("@IdGan", SqlDbType.BigInt)
            ' Val maps an empty or non-numeric box to 0. So a new record is sent with @IdGan 0,
            ' and "15abc" would be sent as 15.
            P1.Value = Val(txtIdGan.Text)
            Cmd.Parameters.Add(P1)

            Dim P2 As New SqlClient.SqlParameter("@NroGan", SqlDbType.BigInt)
            P2.Value = Val(txtNroGan.Text)
            Cmd.Parameters.Add(P2)

            Dim P3 As New SqlClient.SqlParameter("@Descripcion", SqlDbType.VarChar, 300)
            P3.Value = txtDescripcion1.Text
            Cmd.Parameters.Add(P3)

            Dim P4 As New SqlClient.SqlParameter("@IdPpto", SqlDbType.BigInt)
            P4.Value = Val(txtIdPpto.Text)
            Cmd.Parameters.Add(P4)

            Dim P5 As New SqlClient.SqlParameter("@NroPto", SqlDbType.BigInt)
            P5.Value = Val(TxtNroPto.Text)
            Cmd.Parameters.Add(P5)

            Dim P6 As New SqlClient.SqlParameter("@Cliente", SqlDbType.VarChar, 10)
            ' Client and company come from shared state, not from controls on this form.
            P6.Value = VELTEVIK_Cliente
            Cmd.Parameters.Add(P6)

            Dim P7 As New SqlClient.SqlParameter("@Empresa", SqlDbType.VarChar, 10)
            P7.Value = VELTEVIK_Empresa
            Cmd.Parameters.Add(P7)

            Dim P8 As New SqlClient.SqlParameter("@Comienzo", SqlDbType.VarChar, 10)
            ' The date is sent as text of at most 10 characters, in whatever format the picker's
            ' Text holds.
            P8.Value = dtpComienzo.Text
            Cmd.Parameters.Add(P8)

            Dim P9 As New SqlClient.SqlParameter("@NombreTabla", SqlDbType.VarChar, 50)
            P9.Value = txtNombreTabla.Text
            Cmd.Parameters.Add(P9)

            Dim P10 As New SqlClient.SqlParameter("@NombreTablaRec", SqlDbType.VarChar, 50)
            P10.Value = txtNombreTablaRec.Text
            Cmd.Parameters.Add(P10)

            Dim P11 As New SqlClient.SqlParameter("@Obra", SqlDbType.VarChar, 10)
            P11.Value = TxtObra.Text
            Cmd.Parameters.Add(P11)

            ' ------------------------------------------------------------ 'VALORES DE ID ACTUALES SEGUN GRABACION
            Dim P1B As New SqlClient.SqlParameter("@IdGanAct", SqlDbType.BigInt)
            P1B.Direction = Data.ParameterDirection.Output
            Cmd.Parameters.Add(P1B)

            Dim P2B As New SqlClient.SqlParameter("@NroGanAct", SqlDbType.BigInt)
            P2B.Direction = Data.ParameterDirection.Output
            Cmd.Parameters.Add(P2B)

            Cmd.ExecuteNonQuery()

            ' Writing the returned values back means a later save or delete uses the stored key
            ' instead of 0.
            txtIdGan.Text = P1B.Value.ToString
            txtNroGan.Text = P2B.Value.ToString

            Cierra_Coneccion()
            ' After a successful save the form returns to read-only view. When an exception is
            ' thrown, the message box shows the full exception text and the mode stays unchanged.
            Activa_Campos(3)

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        Dim b As Boolean
        b = True
        ' An empty Descripcion is the only thing that stops the save.
        If txtDescripcion1.Text = "" Then
            MsgBox("Descripción No valida.")
            b = False
        End If
        If b = True Then
            Grabar()
        End If
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        ' Inicia_campos resets only the key, name, description, start date and work. The number,
        ' budget and table boxes keep what they were showing.
        txtIdGan.Text = 0
        Inicia_campos()
        ' With the key at 0, Llena_Campos returns without querying.
        Llena_Campos()  'Carga los datos en pantalla
        Activa_Campos(1)
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Activa_Campos(2)
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        ' Answering No leaves the form and record untouched.
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        Try
            Abre_Coneccion()
            Dim Cmd As New SqlClient.SqlCommand("TORVEREX_Gan_Cabeza_Eliminar", Conn)
            Cmd.CommandType = CommandType.StoredProcedure
            ' ------------------------------------------------------------
            Dim P6 As New SqlClient.SqlParameter("@Idgan", SqlDbType.BigInt)
            ' The key box's value is passed as @Idgan, with Val turning empty text into 0.
            P6.Value = Val(txtIdGan.Text)
            Cmd.Parameters.Add(P6)

            Cmd.ExecuteReader()

            Cierra_Coneccion()
            ' Closing the form after deletion also triggers the FormClosing handler.
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Llama_Ayuda(Me.Name)
    End Sub

    ''' <summary>
    ''' The search form hands back its choice through the shared VELTEVIK_varnum1, VELTEVIK_varnum2 and
    ''' VELTEVIK_varstr1, so they are cleared first; if nothing is set during the dialog, the budget
    ''' fields end up as 0, 0 and empty.
    ''' </summary>
    Private Sub ButtonAyudaPptoTrabajo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaPptoTrabajo.Click
        Dim FBPpto As New FormBPresupuesto
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        ' ShowDialog blocks until the search form closes, so the shared variables read below hold
        ' whatever that form left in them.
        FBPpto.ShowDialog()
        txtIdPpto.Text = VELTEVIK_varnum1
        TxtNroPto.Text = VELTEVIK_varnum2
        TxtNomPto.Text = VELTEVIK_varstr1

    End Sub
End Class
