' Loads one person-to-site assignment, lets the user edit it and saves it through a stored
' procedure. Load copies the shared values into the form, fills the person's name and Rut, resets
' the fields and combo lists, applies user permissions, and only then overwrites those defaults
' with the stored row, so Inicia_campos must run before Llena_Campos. Saving checks the required
' fields, then asks Chequea_Persona whether the database already holds a clashing site or file
' number, and only then calls Grabar, which writes the record and closes the form. The lookup
' buttons open selection dialogs and read the choice back from shared VELTEVIK_ variables once
' ShowDialog returns.
Option Compare Text
''' <summary>
''' Edits one employee-to-site assignment. It takes its inputs from the shared VELTEVIK_ variables at
''' load.
''' </summary>
Public Class FormEPersonasEmpl
    '********************************************************************************
    'Modulo Creado para Modificar Personas.
    '********************************************************************************
    'Parametros Publicos recibidos  VELTEVIK_AccionActual - VELTEVIK_LlaveActual
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Assignment id taken from VELTEVIK_LlaveActual2 at load and replaced by the id the save procedure
    ''' returns.
    ''' </summary>
    Public xIdEmpleado As Long

    ''' <summary>
    ''' Runs each time the form regains focus, including after a lookup dialog closes. The empty
    ''' body means reactivation never refreshes any field.
    ''' </summary>
    Private Sub FormEPersonasEmpl_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        '' Se ejecuta permanente cuando el Form esta activo
    End Sub

    Private Sub FormEPersonasEmpl_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close, including the Me.Close() that ends a successful save.
        ClearMemory()
    End Sub

    Private Sub FormEPersonasEmpl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Aqui va todo el codigo que se ejecutara siempre al cargarse la pantalla
        MOD_AccionActual = VELTEVIK_AccionActual 'Guarda Accion Actual que esta en realizarse
        TxtIdPer.Text = VELTEVIK_LlaveActual
        xIdEmpleado = VELTEVIK_LlaveActual2
        ' Opened from a person, the person is fixed and the site is chosen. Otherwise the site
        ' comes from VELTEVIK_Obra and the person is chosen. Option Compare Text makes this match
        ' ignore case.
        If VELTEVIK_LlaveActual3 = "Persona" Then
            ButtonAyudaPersona.Enabled = False
            ButtonAyudaObra.Enabled = True
        Else
            ButtonAyudaPersona.Enabled = True
            ButtonAyudaObra.Enabled = False
            TxtObra.Text = VELTEVIK_Obra
        End If
        ' Val turns blank or non-numeric text into 0. For example, "" gives 0, so a new assignment
        ' opened from a site skips the person lookup and the name stays blank.
        If Val(TxtIdPer.Text) <> 0 Then
            Llena_Persona()
        End If
        Inicia_campos()
        Inicia_Usuario()
        ' Runs last so stored values replace the defaults. If no row is found, the defaults stay,
        ' and TxtObra keeps any value set from VELTEVIK_Obra.
        Llena_Campos()
    End Sub

    Private Sub Inicia_campos()
        ' The number 0 is converted to the text "0". Val of that gives 0, which makes
        ' Chequea_Persona skip the duplicate file-number check.
        TxtNroFichaObra.Text = 0
        DtpFContrato.Text = ""
        DtpFFiniquito.Text = ""
        TxtAreaTrabajo.Text = ""
        TxtLabor.Text = ""
        TxtNotas.Text = ""
        ComboActivo.Items.Clear()
        ComboActivo.Items.Add("Si")
        ComboActivo.Items.Add("No")
        ' Index 0 preselects "Si", so a record without a stored Activo value defaults to active.
        ComboActivo.SelectedIndex = 0

        ' Only the first two entries of aTipoContrato are offered. Nothing is preselected, so the
        ' contract type stays empty until it is chosen or loaded, and ButtonGrabar refuses an
        ' empty value.
        ComboTipoContrato.Items.Clear()
        ComboTipoContrato.Items.Add(aTipoContrato(0))
        ComboTipoContrato.Items.Add(aTipoContrato(1))

        Dim xUsuario_Window As Boolean
        ' One permission result governs every edit control. When it is False, the fields are shown
        ' but cannot be changed.
        xUsuario_Window = Valida_Usuario("B1", 3)
        TxtIdPer.Enabled = xUsuario_Window
        TxtNombre.Enabled = xUsuario_Window
        TxtObra.Enabled = xUsuario_Window
        TxtNroFichaObra.Enabled = xUsuario_Window
        DtpFContrato.Enabled = xUsuario_Window
        DtpFFiniquito.Enabled = xUsuario_Window
        TxtAreaTrabajo.Enabled = xUsuario_Window
        TxtLabor.Enabled = xUsuario_Window
        TxtNotas.Enabled = xUsuario_Window
        ComboActivo.Enabled = xUsuario_Window
        ComboTipoContrato.Enabled = xUsuario_Window
        ' This replaces the site-button state chosen in Load, so the button follows the permission
        ' whichever way the form was opened. ButtonAyudaPersona keeps the state Load gave it.
        ButtonAyudaObra.Enabled = xUsuario_Window
        ' Both labels take the site caption from VELTEVIK_NombreCR.
        LabelObra.Text = VELTEVIK_NombreCR.Trim
        Label1.Text = "NºFicha " & VELTEVIK_NombreCR.Trim
    End Sub

    Private Sub Llena_Campos()
        Dim objDS As New DataSet
        Abre_Coneccion(False)
        Dim MycommandObra As SqlClient.SqlCommand

        MycommandObra = New SqlClient.SqlCommand()
        ' String.Format has no placeholders here, so the text passes through unchanged. The two
        ' ids are spliced in as numbers. For example, person "125" and assignment 7 give "exec
        ' TORVEREX_mperempleados_editar @cliente,@empresa,125,7".
        MycommandObra.CommandText = String.Format("exec TORVEREX_mperempleados_editar @cliente,@empresa," & Val(TxtIdPer.Text) & "," & Val(xIdEmpleado))
        ' If(x, "") sends an empty string instead of Nothing when the shared value is unset, so
        ' the parameter always has a value.
        MycommandObra.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        MycommandObra.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        MycommandObra.Connection = Conn

        Dim ReaderObra As SqlClient.SqlDataReader = MycommandObra.ExecuteReader()
        ' Only the first row is used. Each DBNull column becomes "" before it reaches its control.
        If ReaderObra.Read Then
            TxtObra.Text = IIf(DBNull.Value.Equals(ReaderObra.Item("Obra")), "", ReaderObra.Item("Obra"))
            TxtNroFichaObra.Text = IIf(DBNull.Value.Equals(ReaderObra.Item("NroFichaObra")), "", ReaderObra.Item("NroFichaObra"))
            DtpFContrato.Text = IIf(DBNull.Value.Equals(ReaderObra.Item("FContrato")), "", ReaderObra.Item("FContrato"))
            DtpFFiniquito.Text = IIf(DBNull.Value.Equals(ReaderObra.Item("FFiniquito")), "", ReaderObra.Item("FFiniquito"))
            TxtAreaTrabajo.Text = IIf(DBNull.Value.Equals(ReaderObra.Item("AreaTrabajo")), "", ReaderObra.Item("AreaTrabajo"))
            TxtLabor.Text = IIf(DBNull.Value.Equals(ReaderObra.Item("Labor")), "", ReaderObra.Item("Labor"))
            TxtNotas.Text = IIf(DBNull.Value.Equals(ReaderObra.Item("Notas")), "", ReaderObra.Item("Notas"))
            ' A null Activo leaves the combo empty. ButtonGrabar then refuses to save until Si or
            ' No is chosen.
            ComboActivo.Text = IIf(DBNull.Value.Equals(ReaderObra.Item("Activo")), "", ReaderObra.Item("Activo"))
            ComboTipoContrato.Text = IIf(DBNull.Value.Equals(ReaderObra.Item("TipoContrato")), "", ReaderObra.Item("TipoContrato"))
        End If
        ' The reader is closed before the connection, because the open reader is tied to Conn.
        ReaderObra.Close()
        Cierra_Coneccion()
    End Sub

    Private Sub Grabar()
        Try
            Abre_Coneccion(False)
            Dim myCommand As SqlClient.SqlCommand
            Dim objReader As SqlClient.SqlDataReader

            ' Parameters are bound by name, so the order in which they are added does not have to
            ' match the procedure.
            myCommand = New SqlClient.SqlCommand("TORVEREX_mperempleados_Grabar", Conn)
            myCommand.CommandType = CommandType.StoredProcedure

            Dim paramIdEmpleado As SqlClient.SqlParameter = New SqlClient.SqlParameter("@IdEmpleado", SqlDbType.BigInt)
            paramIdEmpleado.Value = xIdEmpleado
            myCommand.Parameters.Add(paramIdEmpleado)

            Dim paramCliente As SqlClient.SqlParameter = New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            paramCliente.Value = VELTEVIK_Cliente
            myCommand.Parameters.Add(paramCliente)

            Dim paramEmpresa As SqlClient.SqlParameter = New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            paramEmpresa.Value = VELTEVIK_Empresa
            myCommand.Parameters.Add(paramEmpresa)

            Dim paramIdPer As SqlClient.SqlParameter = New SqlClient.SqlParameter("@idper", SqlDbType.BigInt)
            ' Val yields 0 for an empty or non-numeric person id. For example, "125abc" gives 125.
            paramIdPer.Value = Val(TxtIdPer.Text)
            myCommand.Parameters.Add(paramIdPer)

            Dim paramObra As SqlClient.SqlParameter = New SqlClient.SqlParameter("@Obra", SqlDbType.VarChar, 10)
            paramObra.Value = TxtObra.Text
            myCommand.Parameters.Add(paramObra)

            Dim paramNroFichaObra As SqlClient.SqlParameter = New SqlClient.SqlParameter("@NroFichaObra", SqlDbType.BigInt)
            paramNroFichaObra.Value = Val(TxtNroFichaObra.Text)
            myCommand.Parameters.Add(paramNroFichaObra)

            Dim paramFContrato As SqlClient.SqlParameter = New SqlClient.SqlParameter("@FContrato", SqlDbType.VarChar, 10)
            ' Value is the picker's DateTime, not its text, so a date is always sent even when the
            ' stored field was null.
            paramFContrato.Value = DtpFContrato.Value
            myCommand.Parameters.Add(paramFContrato)

            Dim paramFFiniquito As SqlClient.SqlParameter = New SqlClient.SqlParameter("@FFiniquito", SqlDbType.VarChar, 10)
            paramFFiniquito.Value = DtpFFiniquito.Value
            myCommand.Parameters.Add(paramFFiniquito)

            Dim paramActivo As SqlClient.SqlParameter = New SqlClient.SqlParameter("@Activo", SqlDbType.VarChar, 2)
            paramActivo.Value = ComboActivo.Text
            myCommand.Parameters.Add(paramActivo)

            Dim paramAreaTrabajo As SqlClient.SqlParameter = New SqlClient.SqlParameter("@AreaTrabajo", SqlDbType.VarChar, 20)
            paramAreaTrabajo.Value = TxtAreaTrabajo.Text
            myCommand.Parameters.Add(paramAreaTrabajo)

            Dim paramLabor As SqlClient.SqlParameter = New SqlClient.SqlParameter("@Labor", SqlDbType.VarChar, 20)
            paramLabor.Value = TxtLabor.Text
            myCommand.Parameters.Add(paramLabor)

            Dim paramNotas As SqlClient.SqlParameter = New SqlClient.SqlParameter("@Notas", SqlDbType.VarChar, 200)
            paramNotas.Value = TxtNotas.Text
            myCommand.Parameters.Add(paramNotas)

            Dim paramTipoContrato As SqlClient.SqlParameter = New SqlClient.SqlParameter("@TipoContrato", SqlDbType.VarChar, 20)
            paramTipoContrato.Value = ComboTipoContrato.Text
            myCommand.Parameters.Add(paramTipoContrato)

            Dim paramIdEmpleadoAct As SqlClient.SqlParameter = New SqlClient.SqlParameter("@IdEmpleadoAct", SqlDbType.Int)
            ' The procedure returns the assignment id through this parameter. It is read into
            ' xIdEmpleado after execution.
            paramIdEmpleadoAct.Direction = ParameterDirection.Output
            myCommand.Parameters.Add(paramIdEmpleadoAct)

            objReader = myCommand.ExecuteReader()
            Cierra_Coneccion()
            xIdEmpleado = paramIdEmpleadoAct.Value

            ' The form closes only when every step above succeeds. On an exception, the message is
            ' shown and the form stays open with the user's edits intact.
            Me.Close()
        Catch e As Exception
            Cierra_Coneccion()
            MsgBox(e.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' The checks run in order, and the first failure shows its message and stops. Grabar is
    ''' reached only after the database duplicate check also passes.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        If ComboActivo.Text = "" Then
            MsgBox("Debe especifica condicion de Activo.")
            Return
        End If
        If ComboTipoContrato.Text = "" Then
            MsgBox("Debe especifica Tipo de Contrato.")
            Return
        End If
        If TxtObra.Text = "" Then
            MsgBox("Debe especifica Obra.")
            Return
        End If

        If Chequea_Persona() = False Then
            Return
        End If
        Grabar()
    End Sub

    Private Sub ButtonAyudaObra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaObra.Click
        Dim oAyuda As New FormBObras
        ' Both shared results are cleared before the dialog opens. If the dialog leaves them
        ' unset, TxtObra becomes empty and saving is refused until a site is chosen.
        VELTEVIK_varstr1 = "" ' Codigo Obra
        VELTEVIK_varstr2 = "" ' Nombre Obra
        VELTEVIK_AccionActual = "Seleccionar"
        oAyuda.ShowDialog()
        TxtObra.Text = VELTEVIK_varstr1
    End Sub

    Private Sub Inicia_Usuario()
        ' Saving uses its own permission check, separate from the one that enables the edit
        ' fields. A user may therefore be able to edit fields without being able to save them.
        If Not Valida_Usuario("F27", 3) Then
            ButtonGrabar.Enabled = False
        End If
    End Sub

    Private Sub Llena_Persona()
        Abre_Coneccion(False)
        Dim MycommandPersona As SqlClient.SqlCommand

        MycommandPersona = New SqlClient.SqlCommand()
        ' The person id is spliced in with Val, and an empty string literal is passed as the
        ' fourth argument. Only Nombre and Rut are read from the result.
        MycommandPersona.CommandText = String.Format("exec TORVEREX_mpersonas_editar @cliente,@empresa," & Val(TxtIdPer.Text) & ",''")
        MycommandPersona.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        MycommandPersona.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        MycommandPersona.Connection = Conn
        Dim ReaderPersona As SqlClient.SqlDataReader = MycommandPersona.ExecuteReader()
        If ReaderPersona.Read Then
            TxtNombre.Text = IIf(DBNull.Value.Equals(ReaderPersona.Item("Nombre")), "", ReaderPersona.Item("Nombre"))
            TxtRut.Text = IIf(DBNull.Value.Equals(ReaderPersona.Item("Rut")), "", ReaderPersona.Item("Rut"))
        Else
            TxtNombre.Text = ""
            TxtRut.Text = ""
        End If
        ReaderPersona.Close()
        Cierra_Coneccion()
    End Sub

    Private Sub ButtonAyudaPersona_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaPersona.Click
        Dim oAyuda As New FormBPersonas
        ' The result slot is reset to 0 before the dialog. The shared key and LlaveActual3 are
        ' overwritten to pass the mode and the current Rut; Load has already read them, so the
        ' form is unaffected.
        VELTEVIK_varnum1 = 0
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = "Empleado"
        VELTEVIK_LlaveActual3 = TxtRut.Text
        oAyuda.ShowDialog()
        ' The chosen id is written straight into the field, and Llena_Persona reloads the name and
        ' Rut for it.
        TxtIdPer.Text = VELTEVIK_varnum1
        Llena_Persona()
    End Sub

    ''' <summary>
    ''' Runs up to two queries and collects their warnings into one message. Any returned row counts
    ''' as a clash. For example, if both queries return rows, the user sees "ATENCION. Empleado ya
    ''' esta en Obra. Nº de Ficha ya existe en Obra." and the function returns False.
    ''' </summary>
    Private Function Chequea_Persona() As Boolean
        Dim xRetorno As Boolean
        Dim xTexto As String = ""

        Abre_Coneccion(False)
        Dim MycommandPersona As SqlClient.SqlCommand

        MycommandPersona = New SqlClient.SqlCommand()
        MycommandPersona.CommandText = String.Format("exec TORVEREX_mperempleados_ChequeaRepiteObra @cliente,@empresa," & Val(TxtIdPer.Text) & ",@obra,@tipocontrato," & xIdEmpleado)
        MycommandPersona.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        MycommandPersona.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        MycommandPersona.Parameters.AddWithValue("@obra", TxtObra.Text)
        MycommandPersona.Parameters.AddWithValue("@tipocontrato", ComboTipoContrato.Text)
        MycommandPersona.Connection = Conn
        Dim ReaderPersona As SqlClient.SqlDataReader = MycommandPersona.ExecuteReader()
        If ReaderPersona.Read Then
            xTexto = " Empleado ya esta en Obra."
        End If
        ReaderPersona.Close()

        '' Validar repite Ficha
        If Val(TxtNroFichaObra.Text) = 0 Then
            ' A file number of 0 or blank is not checked for repeats. The jump lands on
            ' Cierra_Coneccion, so the connection is closed on both paths.
            GoTo saltaFicha
        End If
        Dim MycommandPersonas As SqlClient.SqlCommand
        MycommandPersonas = New SqlClient.SqlCommand()
        MycommandPersonas.CommandText = String.Format("exec TORVEREX_mperempleados_ChequeaRepiteFicha @cliente,@empresa,@obra," & Val(xIdEmpleado) & "," & Val(TxtNroFichaObra.Text))
        MycommandPersonas.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        MycommandPersonas.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        MycommandPersonas.Parameters.AddWithValue("@obra", TxtObra.Text)
        MycommandPersonas.Connection = Conn
        Dim ReaderPersonas As SqlClient.SqlDataReader = MycommandPersonas.ExecuteReader()
        If ReaderPersonas.Read Then
            xTexto &= " Nº de Ficha ya existe en Obra."
        End If
        ReaderPersonas.Close()
saltaFicha:
        Cierra_Coneccion()

        ' Returns True only when neither query added text.
        If xTexto <> "" Then
            xRetorno = False
            MsgBox("ATENCION." & xTexto)
        Else
            xRetorno = True
        End If
        Return xRetorno
    End Function

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim oAyuda As New FormAAyuda
        ' Sets the shared key to this form's name before opening the help form. Show is not modal,
        ' so this form stays usable while help is open.
        VELTEVIK_LlaveActual = "FormEPersonasEmpl"
        oAyuda.Show()
    End Sub
End Class
