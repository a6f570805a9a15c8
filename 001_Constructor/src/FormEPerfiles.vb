' Maintains one access profile: its header (name, active flag) and a grid of per-option access
' states, all read and written through SQL Server stored procedures on the shared Conn. Load takes
' the profile key and the current action from shared globals and picks create or view mode.
' Llena_Campos is the single refresh path, and every write (save, toggle one cell, permit or deny
' a whole menu, generate detail rows) opens the connection, runs one procedure, closes it, then
' calls Llena_Campos again. LetraMenu filters the grid by menu, and KeyBuscar lets a refresh
' return to the last toggled row. Option Compare Text makes every = between strings in this file
' case-insensitive, including the action and menu-caption checks.
Option Compare Text

Public Class FormEPerfiles
    ''' <summary>
    ''' Action copied from the globals at Load; "Nuevo" marks a profile not yet saved, and the first
    ''' save turns it into "Editar".
    ''' </summary>
    Public MOD_AccionActual As String
    Public MOD_LlaveActual
    ''' <summary>
    ''' Option code of the row last toggled; when not empty, Llena_Campos finds that row again and
    ''' scrolls to it.
    ''' </summary>
    Public KeyBuscar As String
    Public LetraMenu As String

    ''' <summary>
    ''' Activated also fires after Load when the form is first shown, so the data is re-read on that
    ''' first display and each time the form regains focus.
    ''' </summary>
    Private Sub FormEPerfiles_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Call Llena_Campos()
    End Sub

    Private Sub FormEPerfiles_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call ClearMemory()
    End Sub

    Private Sub FormEPerfiles_Load(ByVal sender As System.Object, _
                                  ByVal e As System.EventArgs) Handles MyBase.Load

        ' The caller sets these shared globals before showing the form; a non-empty key means an
        ' existing profile.
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtPerfil.Text = VELTEVIK_LlaveActual
        KeyBuscar = ""
        ' Inicia_campos resets LetraMenu and the menu list before the refresh; setting
        ' ListMenu.SelectedIndex there can raise ListMenu_SelectedIndexChanged, which runs its own
        ' Llena_Campos.
        Call Inicia_campos()
        Call Llena_Campos()

        ' A key such as "ADM" opens in view mode (3); an empty key opens in create mode (1).
        If TxtPerfil.Text <> "" Then
            Call Activa_Campos(3)        'Vista 
        Else
            Call Activa_Campos(1)       'Creando
        End If

    End Sub

    ''' <summary>
    ''' Index 0 of the menu list is a blank entry, and indexes 1 to 15 hold aMenuOpcion(0) to
    ''' aMenuOpcion(14), so the list index is one more than the array index.
    ''' </summary>
    Private Sub Inicia_campos()
        LetraMenu = ""
        TxtNombrePerfil.Text = ""

        ComboActivo.Text = ""
        ComboActivo.Items.Clear()
        ComboActivo.Items.Add("Si")
        ComboActivo.Items.Add("No")
        ' New profiles default to "Si" in the active combo.
        ComboActivo.SelectedIndex = 0

        ListMenu.Items.Clear()
        ListMenu.Items.Add("")
        ListMenu.Items.Add(aMenuOpcion(0))
        ListMenu.Items.Add(aMenuOpcion(1))
        ListMenu.Items.Add(aMenuOpcion(2))
        ListMenu.Items.Add(aMenuOpcion(3))
        ListMenu.Items.Add(aMenuOpcion(4))
        ListMenu.Items.Add(aMenuOpcion(5))
        ListMenu.Items.Add(aMenuOpcion(6))
        ListMenu.Items.Add(aMenuOpcion(7))
        ListMenu.Items.Add(aMenuOpcion(8))
        ListMenu.Items.Add(aMenuOpcion(9))
        ListMenu.Items.Add(aMenuOpcion(10))
        ListMenu.Items.Add(aMenuOpcion(11))
        ListMenu.Items.Add(aMenuOpcion(12))
        ListMenu.Items.Add(aMenuOpcion(13))
        ListMenu.Items.Add(aMenuOpcion(14))
        ListMenu.SelectedIndex = 0

        ' With single selection, CurrentCell is the only selected cell, and CambiaEstadoOpciones
        ' acts on exactly that cell.
        DGVOpciones.MultiSelect = False
    End Sub

    ''' <summary>
    ''' Any n other than 1, 2 or 3 changes nothing. The second argument to Valida_Usuario differs
    ''' per button: 2 for Nuevo, 3 for Editar, 4 for Eliminar.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)
        'n=1 Creando   n=2 Editando   n=3 Sólo Lectura 
        If n = 1 Then
            TxtPerfil.ReadOnly = False
            PanelCabeza.Enabled = True
            ' The options panel stays disabled while creating, because detail rows are generated
            ' only on the first save.
            PanelOpciones.Enabled = False
            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = False
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = False
            ButtonImprimir.Enabled = False
            LblAccion.Text = "Creando..."
        End If
        If n = 2 Then
            ' The key is read-only while editing, so saving updates the same profile instead of
            ' creating another.
            TxtPerfil.ReadOnly = True
            PanelCabeza.Enabled = True
            PanelOpciones.Enabled = True
            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = Valida_Usuario("A5", 2)
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = Valida_Usuario("A5", 4)
            ButtonImprimir.Enabled = True
            LblAccion.Text = "Editando..."
        End If
        If n = 3 Then
            TxtPerfil.ReadOnly = True
            PanelCabeza.Enabled = False
            ' In view mode the grid can be toggled only while the action is still "Nuevo"; after
            ' the first save the action is "Editar", so the panel is disabled.
            PanelOpciones.Enabled = IIf(MOD_AccionActual = "Nuevo", True, False)
            ButtonGrabar.Enabled = False
            ButtonNuevo.Enabled = Valida_Usuario("A5", 2)
            ButtonEditar.Enabled = Valida_Usuario("A5", 3)
            ButtonEliminar.Enabled = Valida_Usuario("A5", 4)
            ButtonImprimir.Enabled = True
            LblAccion.Text = "Vista"
        End If
    End Sub

    Private Sub Llena_Campos()
        Dim dr As SqlClient.SqlDataReader
        Dim Cmd As SqlClient.SqlCommand

        Call Abre_Coneccion(False)

        If TxtPerfil.Text <> "" Then
            Cmd = New SqlClient.SqlCommand
            Cmd.CommandText = "exec TORVEREX_admin_perfil_Editar @cliente, @perfil"
            ' If(x, "") sends an empty string when the client global is Nothing, so the parameter
            ' always has a value.
            Cmd.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
            Cmd.Parameters.AddWithValue("@perfil", TxtPerfil.Text)
            Cmd.Connection = Conn
            dr = Cmd.ExecuteReader()
            ' Only the first row is used. When no row comes back, the header controls keep
            ' whatever text they already had.
            If dr.Read() Then
                TxtNombrePerfil.Text = IIf(System.DBNull.Value.Equals(dr.Item("NombrePerfil")) = True, "", dr.Item("NombrePerfil"))
                ComboActivo.Text = IIf(System.DBNull.Value.Equals( _
                                       dr.Item("Activo")) = True, "", dr.Item("Activo"))
            End If
            ' The reader must be closed before the adapter runs on the same Conn; an open reader
            ' would block the second query.
            dr.Close()
        End If

        Dim da As New SqlClient.SqlDataAdapter("exec TORVEREX_admin_perfildetalle_Buscar @cliente, @perfil, @menu", Conn)
        da.SelectCommand.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        da.SelectCommand.Parameters.AddWithValue("@perfil", TxtPerfil.Text)
        da.SelectCommand.Parameters.AddWithValue("@menu", If(LetraMenu, ""))
        Dim bs As New BindingSource
        Dim dt As DataTable

        dt = New DataTable
        da.Fill(dt)
        bs.DataSource = dt
        ' The grid is bound to the DataTable itself. The BindingSource is bound to the grid only
        ' when KeyBuscar requests repositioning.
        DGVOpciones.DataSource = bs.DataSource

        Call Cierra_Coneccion()

        If KeyBuscar <> "" Then
            Dim n As Integer
            ' Find returns -1 when the code is absent. If the code sits at row 12, the grid
            ' scrolls so row 12 is the first visible row.
            n = bs.Find("CodigoOpcion", KeyBuscar)
            bs.Position = n
            DGVOpciones.DataSource = bs
            If n >= 0 Then
                DGVOpciones.FirstDisplayedScrollingRowIndex = n
            End If
        End If
    End Sub

    ''' <summary>
    ''' The non-blank checks apply only to visible text boxes. The declared sizes (10, 50, 2) cap
    ''' what SqlClient sends, so longer text is cut to that length.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        If TxtPerfil.Visible And TxtPerfil.Text.Trim = "" Then
            MsgBox("Debe especificar Nombre Perfil.")
            Exit Sub
        End If
        If TxtNombrePerfil.Visible And TxtNombrePerfil.Text.Trim = "" Then
            MsgBox("Debe especificar Descripcion de Perfil.")
            Exit Sub
        End If
        Try
            Call Abre_Coneccion(False)

            Dim Cmd As New SqlClient.SqlCommand("TORVEREX_admin_perfil_Grabar", Conn)
            Cmd.CommandType = CommandType.StoredProcedure

            Dim Par1 As New SqlClient.SqlParameter("@codigocliente", SqlDbType.VarChar, 10)
            Par1.Value = VELTEVIK_Cliente
            Cmd.Parameters.Add(Par1)
            Dim Par10 As New SqlClient.SqlParameter("@perfil", SqlDbType.VarChar, 10)
            Par10.Value = TxtPerfil.Text
            Cmd.Parameters.Add(Par10)

            Dim Par2 As New SqlClient.SqlParameter("@nombreperfil", SqlDbType.VarChar, 50)
            Par2.Value = TxtNombrePerfil.Text
            Cmd.Parameters.Add(Par2)
            Dim Par3 As New SqlClient.SqlParameter("@activo", SqlDbType.Char, 2)
            Par3.Value = ComboActivo.Text
            Cmd.Parameters.Add(Par3)

            ' The procedure's rows are not read; the save is done by the procedure's side effect.
            Dim RdCmd As SqlClient.SqlDataReader = Cmd.ExecuteReader
            Call Cierra_Coneccion()

            ' Only the first save of a new profile generates its detail rows. Switching to
            ' "Editar" stops later saves from generating them again.
            If MOD_AccionActual = "Nuevo" Then
                MOD_AccionActual = "Editar"
                Llena_Grilla()
            End If
            Call Activa_Campos(3)        'Solo Lectura
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        ' Clearing the key before Llena_Campos skips the header query and loads the grid for an
        ' empty profile.
        TxtPerfil.Text = ""
        MOD_AccionActual = "Nuevo"
        Call Inicia_campos()
        Call Llena_Campos()
        Call Activa_Campos(1)
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        ' Only switches the controls to edit mode; nothing is reloaded.
        Call Activa_Campos(2)
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        ' A YesNo box returns only Yes or No, so anything but No continues. The form closes after
        ' the delete, so no refresh follows.
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        Try
            Call Abre_Coneccion(False)

            Dim Cmd As New SqlClient.SqlCommand("TORVEREX_admin_perfil_Eliminar", Conn)
            Cmd.CommandType = CommandType.StoredProcedure

            Dim Par1 As New SqlClient.SqlParameter("@codigocliente", SqlDbType.VarChar, 10)
            Par1.Value = VELTEVIK_Cliente
            Cmd.Parameters.Add(Par1)
            Dim Par2 As New SqlClient.SqlParameter("@perfil", SqlDbType.VarChar, 10)
            Par2.Value = TxtPerfil.Text
            Cmd.Parameters.Add(Par2)

            Dim RdCmd As SqlClient.SqlDataReader = Cmd.ExecuteReader
            Call Cierra_Coneccion()

            Me.Close()
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
    End Sub

    Private Sub ButtonOpcEstado_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonOpcEstado.Click
        Call CambiaEstadoOpciones()
    End Sub
    ''' <summary>
    ''' Toggles the access state of the single current cell. The cell must exist, be selected, lie
    ''' in grid columns 3 to 6 and hold a non-empty value; otherwise the same message is shown.
    ''' </summary>
    Private Sub CambiaEstadoOpciones()
        If Not IsNothing(DGVOpciones.CurrentCell) Then
            If DGVOpciones.CurrentCell.Selected Then

                ' The raw grid column index is sent later as @columna, so reordering grid columns
                ' changes which column the procedure is told about.
                If DGVOpciones.CurrentCell.ColumnIndex >= 3 And DGVOpciones.CurrentCell.ColumnIndex <= 6 _
                   And DGVOpciones.Item(DGVOpciones.CurrentCell.ColumnIndex, DGVOpciones.CurrentCell.RowIndex).Value <> "" Then
                    ' Saved before the write so the refresh after it can find this row again by
                    ' its option code.
                    KeyBuscar = DGVOpciones.Item("CodigoOpcion", DGVOpciones.CurrentCell.RowIndex).Value

                    Try
                        Call Abre_Coneccion(False)

                        Dim Cmd As New SqlClient.SqlCommand("TORVEREX_admin_perfildetalle_Grabar", Conn)
                        Cmd.CommandType = CommandType.StoredProcedure

                        Dim Par1 As New SqlClient.SqlParameter("@codigocliente", SqlDbType.VarChar, 10)
                        Par1.Value = VELTEVIK_Cliente
                        Cmd.Parameters.Add(Par1)
                        Dim Par2 As New SqlClient.SqlParameter("@perfil", SqlDbType.VarChar, 10)
                        Par2.Value = TxtPerfil.Text
                        Cmd.Parameters.Add(Par2)

                        Dim Par3 As New SqlClient.SqlParameter("@codigoopcion", SqlDbType.VarChar, 10)
                        Par3.Value = DGVOpciones.Item("CodigoOpcion", DGVOpciones.CurrentCell.RowIndex).Value
                        Cmd.Parameters.Add(Par3)

                        Dim Par4 As New SqlClient.SqlParameter("@columna", SqlDbType.Int)
                        Par4.Value = DGVOpciones.CurrentCell.ColumnIndex
                        Cmd.Parameters.Add(Par4)

                        Dim Par5 As New SqlClient.SqlParameter("@estado", SqlDbType.VarChar, 10)
                        ' A cell showing aEstadoAcceso(0) is sent as aEstadoAcceso(1), and any
                        ' other value is sent as aEstadoAcceso(0). For example, column 4 showing
                        ' the first state sends @columna 4 with the second state.
                        If DGVOpciones.Item(DGVOpciones.CurrentCell.ColumnIndex, DGVOpciones.CurrentCell.RowIndex).Value = aEstadoAcceso(0) Then
                            Par5.Value = aEstadoAcceso(1)
                        Else
                            Par5.Value = aEstadoAcceso(0)
                        End If
                        Cmd.Parameters.Add(Par5)

                        Dim RdCmd As SqlClient.SqlDataReader = Cmd.ExecuteReader
                        Call Cierra_Coneccion()

                        ' Reloads the grid, which then returns to the row stored in KeyBuscar.
                        Call Llena_Campos()
                    Catch ex As Exception
                        MsgBox(ex.ToString)
                    End Try

                Else
                    MsgBox("Esta opción no esta disponible para este menu.")
                End If
            Else
                MsgBox("Esta opción no esta disponible para este menu.")
            End If
        Else
            MsgBox("Esta opción no esta disponible para este menu.")
        End If

    End Sub
    Private Sub DGVOpciones_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVOpciones.CellDoubleClick
        ' A double-click toggles only while the options panel is enabled, which follows the mode
        ' set by Activa_Campos.
        If PanelOpciones.Enabled Then
            Call CambiaEstadoOpciones()
        End If
    End Sub

    Private Sub ButtonOpcPerfil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOpcPerfil.Click
        ' Runs the detail-creation procedure for the current profile and then refreshes the grid.
        Call Llena_Grilla()
    End Sub

    ''' <summary>
    ''' Maps the selected caption to a menu letter. The letters skip J and jump from O to V; for
    ''' example, aMenuOpcion(9) gives "K". The blank entry, or a caption that matches nothing,
    ''' leaves LetraMenu empty.
    ''' </summary>
    Private Sub ListMenu_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListMenu.SelectedIndexChanged
        LetraMenu = ""
        If ListMenu.Text = aMenuOpcion(0) Then LetraMenu = "A"
        If ListMenu.Text = aMenuOpcion(1) Then LetraMenu = "B"
        If ListMenu.Text = aMenuOpcion(2) Then LetraMenu = "C"
        If ListMenu.Text = aMenuOpcion(3) Then LetraMenu = "D"
        If ListMenu.Text = aMenuOpcion(4) Then LetraMenu = "E"
        If ListMenu.Text = aMenuOpcion(5) Then LetraMenu = "F"
        If ListMenu.Text = aMenuOpcion(6) Then LetraMenu = "G"
        If ListMenu.Text = aMenuOpcion(7) Then LetraMenu = "H"
        If ListMenu.Text = aMenuOpcion(8) Then LetraMenu = "I"
        If ListMenu.Text = aMenuOpcion(9) Then LetraMenu = "K"
        If ListMenu.Text = aMenuOpcion(10) Then LetraMenu = "L"
        If ListMenu.Text = aMenuOpcion(11) Then LetraMenu = "M"
        If ListMenu.Text = aMenuOpcion(12) Then LetraMenu = "N"
        If ListMenu.Text = aMenuOpcion(13) Then LetraMenu = "O"
        If ListMenu.Text = aMenuOpcion(14) Then LetraMenu = "V"

        ' Reloads the grid for the newly chosen menu letter.
        Call Llena_Campos()
    End Sub

    ''' <summary>
    ''' The connection is closed before Llena_Campos, which opens it again for the refresh.
    ''' </summary>
    Private Sub Llena_Grilla()
        Call Abre_Coneccion(False)

        Dim Cmd As New SqlClient.SqlCommand("TORVEREX_admin_perfildetalle_Crear", Conn)
        Cmd.CommandType = CommandType.StoredProcedure

        Dim Par1 As New SqlClient.SqlParameter("@codigocliente", SqlDbType.VarChar, 10)
        Par1.Value = VELTEVIK_Cliente
        Cmd.Parameters.Add(Par1)

        Dim Par2 As New SqlClient.SqlParameter("@perfil", SqlDbType.VarChar, 10)
        Par2.Value = TxtPerfil.Text
        Cmd.Parameters.Add(Par2)

        Dim RdCmd As SqlClient.SqlDataReader = Cmd.ExecuteReader

        Call Cierra_Coneccion()

        Call Llena_Campos()
    End Sub

    Private Sub ButtonPermitirTodo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPermitirTodo.Click
        Try
            Call Abre_Coneccion(False)

            Dim Cmd As New SqlClient.SqlCommand
            Cmd.CommandText = "exec TORVEREX_admin_perfildetalle_Permitir @cliente, @perfil, @menu, @estado"
            Cmd.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
            Cmd.Parameters.AddWithValue("@perfil", TxtPerfil.Text)
            Cmd.Parameters.AddWithValue("@menu", If(LetraMenu, ""))
            Cmd.Parameters.AddWithValue("@estado", If(aEstadoAcceso(0), ""))
            Cmd.Connection = Conn
            Cmd.ExecuteReader()

            Call Cierra_Coneccion()

            Call Llena_Campos()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Same procedure as ButtonPermitirTodo, but every option gets aEstadoAcceso(1).
    ''' </summary>
    Private Sub ButtonDenegarTodo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDenegarTodo.Click
        Try
            Call Abre_Coneccion(False)

            Dim Cmd As New SqlClient.SqlCommand
            Cmd.CommandText = "exec TORVEREX_admin_perfildetalle_Permitir @cliente, @perfil, @menu, @estado"
            Cmd.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
            Cmd.Parameters.AddWithValue("@perfil", TxtPerfil.Text)
            Cmd.Parameters.AddWithValue("@menu", If(LetraMenu, ""))
            Cmd.Parameters.AddWithValue("@estado", If(aEstadoAcceso(1), ""))
            Cmd.Connection = Conn
            Cmd.ExecuteReader()

            Call Cierra_Coneccion()

            Call Llena_Campos()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Call Imprimir()
    End Sub
    ''' <summary>
    ''' Loads the report file from the reports folder and applies the same logon to the whole
    ''' document and to each table. The report's parameters get the current client and profile.
    ''' </summary>
    Private Sub Imprimir()
        Dim Rpr As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim f As New FormInformes

        Rpr.Load(VELTEVIK_RutaInformes & "\Imp_PerfilUsuario.rpt")
        Rpr.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        Dim t As CrystalDecisions.CrystalReports.Engine.Table
        Dim myConnectionInfo As New CrystalDecisions.Shared.ConnectionInfo
        Dim myTableLogonInfo As CrystalDecisions.Shared.TableLogOnInfo
        For Each t In Rpr.Database.Tables
            myConnectionInfo.ServerName = VELTEVIK_Conn_ftp
            myConnectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
            myConnectionInfo.UserID = VELTEVIK_Conn_usuario
            myConnectionInfo.Password = VELTEVIK_Conn_clave

            myTableLogonInfo = t.LogOnInfo
            myTableLogonInfo.ConnectionInfo = myConnectionInfo
            t.ApplyLogOnInfo(myTableLogonInfo)
            t.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            ' Points each table at the configured database; for a database Db1 and a table
            ' Perfiles, Location becomes "Db1.dbo.Perfiles".
            t.Location = VELTEVIK_Conn_bdatos & ".dbo." & t.Name
        Next

        Rpr.SetParameterValue("@cliente", VELTEVIK_Cliente)
        Rpr.SetParameterValue("@Perfil", TxtPerfil.Text)

        f.CrystalReportViewer1.ReportSource = Rpr
        ' ShowDialog blocks until the viewer closes, so the report is disposed only after viewing
        ' ends.
        f.ShowDialog()
        f.Dispose()
        Rpr.Close()
        Rpr.Dispose()
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim f As New FormAAyuda

        ' Overwrites the same shared key global this form reads at Load, then opens help without
        ' blocking this form.
        VELTEVIK_LlaveActual = "FormEPerfiles"
        f.Show()
    End Sub
End Class
