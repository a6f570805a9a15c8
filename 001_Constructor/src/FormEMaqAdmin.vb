' Edits one machinery contract for the current site. On load the record is read through a stored
' procedure, using the id handed in through the VELTEVIK_ globals. Activa_Campos then puts the
' form in create, edit or view mode. Saving sends the id, number, site and supplier to a save
' procedure and reads back the stored id and number, which the later buttons use. Child screens
' get their input the way this form does, through globals set just before each dialog. Option
' Compare Text makes string tests here, such as MOD_AccionActual = "Nuevo", ignore case.
Option Compare Text

Public Class FormEMaqAdmin
    ''' <summary>
    ''' Set from the global on load and to "Nuevo" by ButtonNuevo. ButtonEditar reads it to decide
    ''' how the supplier fields start out.
    ''' </summary>
    Public MOD_AccionActual As String
    Public MOD_LlaveActual
    ''' <summary>
    ''' Grabar sets this to False on entry and to True only after the procedure has run and the
    ''' results are copied back. ButtonGrabar reads it to decide whether to write the audit note.
    ''' </summary>
    Private MOD_Grabado As Boolean

    Private Sub FormEMaqAdmin_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormEMaqAdmin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        txtTodo.Text = VELTEVIK_LlaveActual2
        TxtIdMaq.Text = VELTEVIK_LlaveActual
        Label10.Text = "Prov." + VELTEVIK_NombreID

        ' Inicia_campos blanks txtTodo and the machine fields but leaves TxtIdMaq alone.
        ' Llena_Campos then reloads everything from that id. The text set from VELTEVIK_LlaveActual2 is
        ' therefore replaced.
        Inicia_campos()
        Llena_Campos()
        ' Val turns an empty or non-numeric id into 0, so "" or "0" opens in create mode (1). Any
        ' stored id, such as "57", opens read-only view mode (3).
        If Val(TxtIdMaq.Text) <> 0 Then
            Activa_Campos(3)
        Else
            Activa_Campos(1)
        End If
    End Sub

    ''' <summary>
    ''' TxtIdMaq, TxtIdPer and TxtUnidad are left untouched here. They change only when Llena_Campos
    ''' finds a row, or, for TxtIdPer, when a supplier is looked up or picked.
    ''' </summary>
    Private Sub Inicia_campos()
        TxtMarca.Text = ""
        TxtModelo.Text = ""
        txtNombre.Text = ""
        TxtNroMaq.Text = 0
        TxtObra.Text = VELTEVIK_Obra
        TxtPatente.Text = ""
        TxtSigla.Text = ""
        txtTodo.Text = ""
        Txtrut.Text = ""
        TxtrazonSocial.Text = ""


        ' The state list is rebuilt from the first three entries of aEstadoMaq on every call, so
        ' repeated calls never duplicate items. Selecting index 0 gives a new record the first
        ' state as its default.
        ComboEstadoMaq.Items.Clear()
        ComboEstadoMaq.Items.Add(aEstadoMaq(0))
        ComboEstadoMaq.Items.Add(aEstadoMaq(1))
        ComboEstadoMaq.Items.Add(aEstadoMaq(2))
        ComboEstadoMaq.SelectedIndex = 0


        LabelObra.Text = VELTEVIK_NombreCR.Trim
        Label1.Text = "Ingreso de Maquinaria a " + VELTEVIK_NombreCR.Trim + " Edicion"

    End Sub

    ''' <summary>
    ''' n selects the mode: 1 create, 2 edit, 3 view. Any other value changes nothing. Mode 3 does
    ''' not touch Txtrut, ButtonAyudaPersona or txtTodo, so they keep whatever an earlier mode or
    ''' Llena_Campos left.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)
        If n = 1 Then
            Txtrut.Enabled = True
            ButtonAyudaPersona.Enabled = True
            Txtrut.ReadOnly = False
            ButtonAyudaPersona.Enabled = True
            txtTodo.Visible = False
            PanelCabeza.Enabled = True
            PanelDetalle.Enabled = False
            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = True
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = False

            ButtonIngreso.Enabled = False
            ButtonConsumos.Enabled = False
            ButtonLiquidaciones.Enabled = False
            ButtonTrayectos.Enabled = False
            LblAccion.Text = "Creando..."
        ElseIf n = 2 Then
            Txtrut.Enabled = False
            ButtonAyudaPersona.Enabled = False
            Txtrut.ReadOnly = True
            PanelCabeza.Enabled = True
            PanelDetalle.Enabled = True
            ButtonGrabar.Enabled = True
            ' Each Valida_Usuario("F21", level) call decides one button. Level 2 governs Nuevo, 3
            ' governs Editar and the consumption, settlement and route screens, and 4 governs
            ' Eliminar. Modes 2 and 3 use the same levels.
            ButtonNuevo.Enabled = Valida_Usuario("F21", 2)
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = Valida_Usuario("F21", 4)

            ButtonIngreso.Enabled = True
            ButtonConsumos.Enabled = Valida_Usuario("F21", 3)
            ButtonLiquidaciones.Enabled = Valida_Usuario("F21", 3)
            ButtonTrayectos.Enabled = Valida_Usuario("F21", 3)
            LblAccion.Text = "Editando..."
        ElseIf n = 3 Then
            PanelCabeza.Enabled = False
            PanelDetalle.Enabled = False
            ButtonGrabar.Enabled = False
            ButtonNuevo.Enabled = Valida_Usuario("F21", 2)
            ButtonEditar.Enabled = Valida_Usuario("F21", 3)
            ButtonEliminar.Enabled = Valida_Usuario("F21", 4)

            ButtonIngreso.Enabled = False
            ButtonConsumos.Enabled = False
            ButtonLiquidaciones.Enabled = False
            ButtonTrayectos.Enabled = False
            LblAccion.Text = "Vista"
        End If
    End Sub

    ''' <summary>
    ''' Does nothing when TxtIdMaq is empty. Any other text, including "0" after ButtonNuevo, is
    ''' sent to the edit procedure together with client and company. If no row comes back, the
    ''' fields keep their current values.
    ''' </summary>
    Private Sub Llena_Campos()
        If TxtIdMaq.Text <> "" Then
            Abre_Coneccion()
            Dim cmd As New SqlClient.SqlCommand
            cmd.CommandText = "exec TORVEREX_maqcontrato_Editar @cliente,@empresa,@idmaq"
            cmd.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
            cmd.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
            cmd.Parameters.AddWithValue("@idmaq", TxtIdMaq.Text)
            cmd.Connection = Conn
            Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
            If dr.Read Then
                ' Each IIf maps a database null to "", so a null column clears its box instead of
                ' raising an error.
                TxtMarca.Text = IIf(System.DBNull.Value.Equals(dr.Item("Marca")), "", dr.Item("Marca"))
                TxtModelo.Text = IIf(System.DBNull.Value.Equals(dr.Item("Modelo")), "", dr.Item("Modelo"))
                txtNombre.Text = IIf(System.DBNull.Value.Equals(dr.Item("Nombre")), "", dr.Item("Nombre"))
                TxtNroMaq.Text = IIf(System.DBNull.Value.Equals(dr.Item("NroMaq")), "", dr.Item("NroMaq"))
                TxtPatente.Text = IIf(System.DBNull.Value.Equals(dr.Item("Patente")), "", dr.Item("Patente"))
                TxtSigla.Text = IIf(System.DBNull.Value.Equals(dr.Item("Sigla")), "", dr.Item("Sigla"))
                TxtUnidad.Text = IIf(System.DBNull.Value.Equals(dr.Item("Unidad")), "", dr.Item("Unidad"))
                TxtrazonSocial.Text = IIf(System.DBNull.Value.Equals(dr.Item("NombrePer")), "", dr.Item("NombrePer"))
                Txtrut.Text = IIf(System.DBNull.Value.Equals(dr.Item("Rut")), "", dr.Item("Rut"))
                TxtIdPer.Text = IIf(System.DBNull.Value.Equals(dr.Item("IdPer")), "", dr.Item("IdPer"))
                ' Joins eight values with seven spaces, so the result is never "". Any row read
                ' therefore makes txtTodo visible at the next line.
                txtTodo.Text = TxtrazonSocial.Text + " " + txtNombre.Text + " " + TxtUnidad.Text + " " + TxtMarca.Text + " " + TxtModelo.Text + " " + TxtPatente.Text + " " + TxtSigla.Text + " " + TxtNroMaq.Text
                ComboEstadoMaq.Text = IIf(System.DBNull.Value.Equals(dr.Item("EstadoMaq")), "", dr.Item("EstadoMaq"))
                If txtTodo.Text <> "" Then txtTodo.Visible = True

            End If
            dr.Close()
            Cierra_Coneccion()

        End If
    End Sub

    Private Sub Grabar()
        MOD_Grabado = False
        Try
            Abre_Coneccion()

            Dim cmd As New SqlClient.SqlCommand("TORVEREX_maqcontratoAdmin_Grabar", Conn)
            cmd.CommandType = CommandType.StoredProcedure

            Dim param0 As New SqlClient.SqlParameter("@idmaq", SqlDbType.BigInt)
            param0.Value = Val(TxtIdMaq.Text)
            cmd.Parameters.Add(param0)

            Dim param2 As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            param2.Value = VELTEVIK_Cliente
            cmd.Parameters.Add(param2)

            Dim param3 As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            param3.Value = VELTEVIK_Empresa
            cmd.Parameters.Add(param3)

            Dim param4 As New SqlClient.SqlParameter("@Nromaq", SqlDbType.BigInt)
            param4.Value = Val(TxtNroMaq.Text)
            cmd.Parameters.Add(param4)

            Dim param5 As New SqlClient.SqlParameter("@obra", SqlDbType.VarChar, 10)
            param5.Value = VELTEVIK_Obra
            cmd.Parameters.Add(param5)

            Dim param7 As New SqlClient.SqlParameter("@idper", SqlDbType.BigInt)
            param7.Value = Val(TxtIdPer.Text)
            cmd.Parameters.Add(param7)

            Dim param8 As New SqlClient.SqlParameter("@idMaqAct", SqlDbType.BigInt)
            param8.Direction = ParameterDirection.Output
            cmd.Parameters.Add(param8)

            Dim param9 As New SqlClient.SqlParameter("@NroMaqAct", SqlDbType.BigInt)
            param9.Direction = ParameterDirection.Output
            cmd.Parameters.Add(param9)

            cmd.ExecuteNonQuery()
            Cierra_Coneccion()

            TxtIdMaq.Text = Val(param8.Value)
            TxtNroMaq.Text = Val(param9.Value)
            Activa_Campos(3)
            MOD_Grabado = True

        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Returns True when no consumption header row refers to this id, and False as soon as one
    ''' exists. True therefore means the machine has no consumptions.
    ''' </summary>
    Private Function Verifica_Consumos() As Boolean
        Dim ds As New DataSet
        Abre_Coneccion()
        Dim cmd As New SqlClient.SqlCommand
        cmd.CommandText = String.Format("Select * From MaqConsumoCab where IdMaq=" & Val(TxtIdMaq.Text))
        cmd.Connection = Conn
        Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
        If dr.Read Then
            Verifica_Consumos = False
        Else
            Verifica_Consumos = True
        End If
        dr.Close()
        Cierra_Coneccion()

    End Function
    ''' <summary>
    ''' Same pattern on MaqContratoTarifas: True means no intake (tariff) row exists for the id yet.
    ''' ButtonConsumos and ButtonEliminar both depend on this reading.
    ''' </summary>
    Private Function Verifica_ingresos() As Boolean
        Abre_Coneccion()
        Dim cmd As New SqlClient.SqlCommand
        cmd.CommandText = String.Format("Select * From MaqContratoTarifas where IdMaq=" & Val(TxtIdMaq.Text))
        cmd.Connection = Conn
        Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
        If dr.Read Then
            Verifica_ingresos = False
        Else
            Verifica_ingresos = True
        End If
        dr.Close()
        Cierra_Coneccion()
    End Function

    Private Sub ButtonIngreso_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonIngreso.Click
        ' Parameters reach child screens only through the VELTEVIK_ globals. They must be assigned
        ' before ShowDialog, because every button overwrites them.
        Dim f As New FormEMaq
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = TxtIdMaq.Text
        VELTEVIK_LlaveActual2 = txtTodo.Text
        f.ShowDialog()
        Llena_Campos()
        ' The state shown comes from the intake screen's result in VELTEVIK_varstr10 and overrides the
        ' value just reloaded from the database.
        ComboEstadoMaq.Text = VELTEVIK_varstr10

    End Sub

    Private Sub ButtonConsumos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonConsumos.Click
        ' Consumptions are refused until at least one intake row exists, since Verifica_ingresos
        ' returns True when there is none.
        If Verifica_ingresos() Then
            MsgBox("Debe Registrar ingreso de maquinaria")
        Else
            Dim f As New FormBMaqConsumo
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = TxtIdMaq.Text
            VELTEVIK_LlaveActual2 = txtTodo.Text
            ' The consumption screen receives a range from January 1 of VELTEVIK_Fecha's year up to
            ' VELTEVIK_Fecha itself.
            VELTEVIK_LlaveActual3 = "01/01/" & Year(VELTEVIK_Fecha)
            VELTEVIK_LlaveActual4 = VELTEVIK_Fecha
            f.ShowDialog()
        End If
    End Sub
    
    ''' <summary>
    ''' Left-pads the rut with zeros toward ten characters. For example "12345678" (8 chars) gives
    ''' 10-8=2 and becomes "0012345678". A rut of 10 or more characters gets Max(0, …)=0 and stays
    ''' unchanged.
    ''' </summary>
    Private Sub Txtrut_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txtrut.LostFocus
        If Txtrut.Text <> "" Then

            Txtrut.Text = Mid("00000000", 1, Math.Max(0, 10 - (Len(Txtrut.Text)))) + Txtrut.Text

            Abre_Coneccion()
            Dim cmd As New SqlClient.SqlCommand
            ' The lookup goes by rut alone, with an empty second key.
            cmd.CommandText = "exec TORVEREX_mpersonas_editar @cliente,@empresa,'',@rut"
            cmd.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
            cmd.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
            cmd.Parameters.AddWithValue("@rut", Txtrut.Text)
            cmd.Connection = Conn
            Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
            If dr.Read Then
                TxtIdPer.Text = IIf(System.DBNull.Value.Equals(dr.Item("IdPer")), "", dr.Item("IdPer"))
                TxtrazonSocial.Text = IIf(System.DBNull.Value.Equals(dr.Item("Nombre")), "", dr.Item("Nombre"))
            Else
                MsgBox("Proveedor No existe.")
                TxtIdPer.Text = 0
                TxtrazonSocial.Text = ""
            End If
            dr.Close()
            Cierra_Coneccion()
        End If
    End Sub
    ''' <summary>
    ''' Both checks always run, so the user may see two messages before the save is refused. A
    ''' positive supplier id and a rut accepted by VERIF_CI are both required.
    ''' </summary>
    Private Sub ButtonGrabar_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        Dim Verif As Boolean = True

        If Val(TxtIdPer.Text) = 0 Then
            MsgBox("Debe agregar Proveedor de Maquina.")
            Verif = False
        End If
        If Not VERIF_CI(Txtrut.Text) Then
            MsgBox("Rut Empresa No valido.")
            Verif = False
        End If
        If Verif Then
            Grabar()
            ' Grabar catches its own exceptions, so this note is written only when the save
            ' succeeded. It uses the id TxtIdMaq holds at that point.
            If MOD_Grabado Then Graba_Notas("Maquinaria", Val(TxtIdMaq.Text), "Crea", "Crea Ingreso de maquinaria Nº" + TxtNroMaq.Text + " Obra:" + TxtObra.Text)
        End If
    End Sub
    ''' <summary>
    ''' Activa_Campos(2) runs after this branch and sets Txtrut and ButtonAyudaPersona itself, so
    ''' its values are the ones left on those controls.
    ''' </summary>
    Private Sub ButtonEditar_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        If MOD_AccionActual = "Nuevo" Then
            ButtonAyudaPersona.Enabled = True
            Txtrut.ReadOnly = False
        Else
            ButtonAyudaPersona.Enabled = False
            Txtrut.ReadOnly = True
        End If
        Activa_Campos(2)
    End Sub
    Private Sub ButtonNuevo_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        ' A contract always belongs to the current site (VELTEVIK_Obra), so a new one cannot be started
        ' without it.
        If VELTEVIK_Obra = "" Then
            MsgBox("Debe seleccionar Obra.")
        Else
            ' Setting the id to 0 before Inicia_campos and Llena_Campos makes the next save create
            ' a record. Llena_Campos still queries with "0" because the text is not empty.
            TxtIdMaq.Text = 0
            txtTodo.Text = ""
            MOD_AccionActual = "Nuevo"
            Inicia_campos()
            Llena_Campos()
            Activa_Campos(1)
        End If
    End Sub
    ''' <summary>
    ''' Checks run in order: consumptions first, then intake rows, then the user's confirmation. The
    ''' first one that fails stops the delete with no database change.
    ''' </summary>
    Private Sub ButtonEliminar_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click

        If Not Verifica_Consumos() Then
            MsgBox("Maquinaria con consumos . No se puede eliminar.")
            Exit Sub
        End If
        If Not Verifica_ingresos() Then
            MsgBox("Maquinaria con Ingreso. No se puede eliminar.")
            Exit Sub
        End If

        Dim res As MsgBoxResult

        res = MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo)
        If res = MsgBoxResult.No Then Exit Sub

        Try

            Abre_Coneccion()
            Dim cmd As New SqlClient.SqlCommand("TORVEREX_maqcontrato_Eliminar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            Dim param0 As New SqlClient.SqlParameter("@idmaq", SqlDbType.BigInt)
            param0.Value = Val(TxtIdMaq.Text)
            cmd.Parameters.Add(param0)

            ' The procedure is run through ExecuteReader and the returned reader is not read.
            cmd.ExecuteReader()
            Cierra_Coneccion()

            ' The note is written after Close is requested. It still reads TxtIdMaq and TxtNroMaq,
            ' which keep their values while this handler finishes.
            Me.Close()
            Graba_Notas("Maquinaria", Val(TxtIdMaq.Text), "Eliminar", "Elimina el  Ingreso de maquinaria Nº" + TxtNroMaq.Text + " Obra:" + VELTEVIK_Obra)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Notes are keyed by "Maquinaria" plus the numeric id, the same pair Graba_Notas uses on save
    ''' and delete, so this screen shows those entries.
    ''' </summary>
    Private Sub ButtonNotas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNotas.Click
        Dim f As New FormEAuditoria
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Maquinaria"
        VELTEVIK_LlaveActual2 = Val(TxtIdMaq.Text)
        VELTEVIK_LlaveActual3 = ""
        VELTEVIK_LlaveActual4 = ""
        f.ShowDialog()
    End Sub
    Private Sub ButtonAyudaPersona_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaPersona.Click
        Dim f As New FormBPersonas
        ' The return globals are cleared first so values from an earlier picker call are not taken
        ' over. Whatever the picker leaves in them is copied back, replacing the current supplier
        ' id, rut and name.
        VELTEVIK_varnum1 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = "Proveedor"
        VELTEVIK_LlaveActual3 = Txtrut.Text
        f.ShowDialog()
        TxtIdPer.Text = VELTEVIK_varnum1
        Txtrut.Text = VELTEVIK_varstr1
        TxtrazonSocial.Text = VELTEVIK_varstr2
        
    End Sub

    ''' <summary>
    ''' The settlement screen gets the site through LlaveActual4 from TxtObra, which Inicia_campos
    ''' filled from VELTEVIK_Obra.
    ''' </summary>
    Private Sub ButtonLiquidaciones_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLiquidaciones.Click
        Dim f As New FormBMaqLiquidacion
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = TxtIdMaq.Text
        VELTEVIK_LlaveActual2 = txtTodo.Text
        VELTEVIK_LlaveActual4 = TxtObra.Text
        f.ShowDialog()
    End Sub
    Private Sub ButtonTrayectos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTrayectos.Click
        Dim f As New FormEMaqTrayectos
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = TxtIdMaq.Text
        f.ShowDialog()
    End Sub

    Private Sub ButtonAdjuntos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdjuntos.Click
        Dim f As New FormEAdjuntos
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "Maquinaria"
        VELTEVIK_LlaveActual2 = Val(TxtIdMaq.Text)
        ' Attachment rights are passed as "Si"/"No" strings from the same permission levels as
        ' Editar (3) and Eliminar (4).
        f.MOD_EDITA = IIf(Valida_Usuario("F21", 3), "Si", "No")
        f.MOD_ELIMINA = IIf(Valida_Usuario("F21", 4), "Si", "No")

        f.ShowDialog()

    End Sub

    ''' <summary>
    ''' Opened with Show, not ShowDialog, so help stays open without blocking this form. It reads
    ''' the form name from VELTEVIK_LlaveActual.
    ''' </summary>
    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim f As New FormAAyuda
        VELTEVIK_LlaveActual = "FormEMaqAdmin"
        f.Show()

    End Sub

    ''' <summary>
    ''' The basic data screen gets the action "Nuevo" and the current id through the globals. This
    ''' form does not reload afterwards.
    ''' </summary>
    Private Sub ButtonDatos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDatos.Click
        Dim f As New FormEMaqDatosBasicos
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = TxtIdMaq.Text
        f.ShowDialog()


    End Sub
End Class
