' Maintains the client's users. Buscar lists them. A click copies a row into the edit fields and
' locks the user code, while Nuevo clears the fields and unlocks it. Grabar saves the fields, then
' reloads and positions on the saved user. MOD_Nuevo carries the new-or-existing state from Nuevo
' and CellClick to Grabar. In "Seleccionar" mode the chosen user code is handed back to the
' caller.
Option Compare Text

Imports System.Data.SqlClient

Public Class FormBUsuarios

    Public MOD_AccionActual As String
    ''' <summary>
    ''' User code Buscar makes current after reloading. Grabar sets it to the user just saved.
    ''' </summary>
    Public KeyBuscar As String
    ' True while the fields hold a user not yet saved.
    Private MOD_Nuevo As Boolean

    Private Sub FormBUsuarios_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBUsuarios_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '-----------------------------------
        ' Carga 
        '------------------------------------------------------------------------
        MOD_AccionActual = VELTEVIK_AccionActual
        KeyBuscar = ""
        MOD_Nuevo = False
        DGVBuscar.AutoGenerateColumns = False
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        ' Fields start as an active user.
        ComboActivo.Text = "Si"
        ButtonSeleccionar.Visible = (MOD_AccionActual = "Seleccionar")
        Buscar()
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        MOD_Nuevo = True
        ' The user code is editable only for a new user. A clicked row locks it, so saving updates
        ' that same user.
        TxtUsuario.ReadOnly = False
        TxtUsuario.Text = ""
        TxtNombre.Text = ""
        TxtEmail.Text = ""
        TxtFono.Text = ""
        TxtPerfil.Text = ""
        ComboActivo.Text = "Si"
        TxtUsuario.Focus()
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        Grabar()
    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Seleccionar()
    End Sub

    Private Sub DGVBuscar_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBuscar.CellClick
        ' Header clicks arrive with RowIndex -1 and change nothing.
        If e.RowIndex < 0 Then Exit Sub
        MOD_Nuevo = False
        TxtUsuario.ReadOnly = True
        TxtUsuario.Text = DGVBuscar.Item("Usuario", e.RowIndex).Value & ""
        TxtNombre.Text = DGVBuscar.Item("Nombre", e.RowIndex).Value & ""
        TxtEmail.Text = DGVBuscar.Item("Email", e.RowIndex).Value & ""
        TxtFono.Text = DGVBuscar.Item("Fono", e.RowIndex).Value & ""
        TxtPerfil.Text = DGVBuscar.Item("Perfil", e.RowIndex).Value & ""
        ComboActivo.Text = DGVBuscar.Item("Activo", e.RowIndex).Value & ""
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        ' Outside "Seleccionar" a double-click does nothing beyond the CellClick it also raises.
        If MOD_AccionActual = "Seleccionar" Then
            Seleccionar()
        End If
    End Sub

    Private Sub ButtonAyudaPerfil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaPerfil.Click
        Dim F As New FormBPerfiles
        ' Emptied first, so cancelling the profiles screen leaves the current profile untouched.
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        F.ShowDialog()
        If VELTEVIK_varstr1 <> "" Then TxtPerfil.Text = VELTEVIK_varstr1
    End Sub

    Private Sub Seleccionar()
        ' The chosen user code goes back in VELTEVIK_varstr1.
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            VELTEVIK_varstr1 = DGVBuscar.Item("Usuario", DGVBuscar.CurrentCell.RowIndex).Value & ""
            Me.Close()
        End If
    End Sub

    Private Sub Grabar()
        ' Blank-only text counts as empty after Trim.
        If Trim(TxtUsuario.Text) = "" Or Trim(TxtNombre.Text) = "" Then
            MsgBox("Debe especificar usuario y nombre.")
            Exit Sub
        End If
        ' A new user must fit in the licensed number of users.
        If MOD_Nuevo And ComboActivo.Text = "Si" Then
            If Verif_CantUsuarios(Trim(TxtUsuario.Text)) = False Then
                MsgBox("Ha superado la cantidad de usuarios permitida.")
                Exit Sub
            End If
        End If
        Dim Cmd As New SqlCommand
        Try
            Abre_Coneccion(False)
            Cmd.CommandText = "exec TORVEREX_admin_usuarios_Grabar @Cliente,@Usuario,@Nombre,@Email,@Fono,@Perfil,@Activo"
            ' If replaces a Nothing client with an empty string.
            Cmd.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
            Cmd.Parameters.AddWithValue("@Usuario", Trim(TxtUsuario.Text))
            Cmd.Parameters.AddWithValue("@Nombre", Trim(TxtNombre.Text))
            Cmd.Parameters.AddWithValue("@Email", Trim(TxtEmail.Text))
            Cmd.Parameters.AddWithValue("@Fono", Trim(TxtFono.Text))
            Cmd.Parameters.AddWithValue("@Perfil", Trim(TxtPerfil.Text))
            Cmd.Parameters.AddWithValue("@Activo", ComboActivo.Text)
            Cmd.Connection = Conn
            Cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' Only the message is shown. The lines that follow run whether or not the save
            ' succeeded.
            MsgBox(ex.Message)
        End Try
        Cierra_Coneccion()
        MOD_Nuevo = False
        TxtUsuario.ReadOnly = True
        ' Taken from the box, so the reload positions on the saved user. If the user is not found,
        ' Find returns -1 and the first row stays current.
        KeyBuscar = Trim(TxtUsuario.Text)
        Buscar()
    End Sub

    Private Sub Buscar()
        Dim da As SqlDataAdapter
        Dim bs As New BindingSource
        Dim dt As New DataTable
        Dim Pos As Integer
        Abre_Coneccion(False)
        ' The two empty-string arguments are fixed, so the list is never narrowed beyond the
        ' client.
        da = New SqlDataAdapter("exec TORVEREX_admin_usuarios_Buscar @Cliente,'',''", Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        Try
            da.Fill(dt)
            bs.DataSource = dt
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        DGVBuscar.DataSource = bs
        If KeyBuscar <> "" And dt.Columns.Contains("Usuario") Then
            Pos = bs.Find("Usuario", KeyBuscar)
            If Pos >= 0 Then
                bs.Position = Pos
                DGVBuscar.FirstDisplayedScrollingRowIndex = Pos
            End If
        End If
    End Sub
End Class
