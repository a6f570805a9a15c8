' Maintains one numbered list of named entries that each carry a code and a numeric value, and in
' selection mode returns the chosen entry to the caller. Clicking a row copies it into the edit
' boxes and records its name in MOD_NombreAnterior. Grabar sends both the current name and that
' earlier name, and Eliminar deletes by name, so within a list number the name identifies the
' entry. After each save or delete the list is reloaded, and Buscar scrolls back to the name held
' in KeyBuscar. All data access goes through stored procedures scoped by the current client,
' company and list number.
Option Compare Text

Imports System.Data.SqlClient

Public Class FormBGlosas

    Public MOD_AccionActual As String
    ' Number of the list (mglosas.Tipo) this screen works on, given by the caller in VELTEVIK_LlaveActual.
    Public MOD_Tipo As Integer
    Public KeyBuscar As String
    ' Name of the row being edited, so a renamed entry replaces it; empty while creating.
    Private MOD_NombreAnterior As String = ""

    Private Sub FormBGlosas_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBGlosas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '-----------------------------------
        ' Carga 
        '------------------------------------------------------------------------
        MOD_AccionActual = VELTEVIK_AccionActual
        ' Val yields 0 when the caller leaves the key empty or non-numeric, and 0 is then sent as
        ' the list number in every call.
        MOD_Tipo = Val(VELTEVIK_LlaveActual & "")
        KeyBuscar = ""
        Inicia_campos()
        Buscar()
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        ' Clearing also empties MOD_NombreAnterior, so the next save is sent with no earlier name.
        Limpia_Campos()
        TxtNombre.Focus()
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        Grabar()
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        Eliminar()
    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Seleccionar()
    End Sub

    Private Sub DGVBuscar_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBuscar.CellClick
        ' Clicks on the header row give a negative row index and are ignored.
        If e.RowIndex < 0 Then Exit Sub
        TxtCodigo.Text = DGVBuscar.Item("Codigo", e.RowIndex).Value & ""
        TxtNombre.Text = DGVBuscar.Item("Nombre", e.RowIndex).Value & ""
        TxtValor.Text = DGVBuscar.Item("Valor", e.RowIndex).Value & ""
        ' Taken from the stored row rather than from later typing, so if the user renames the
        ' entry, the procedure still receives the name it had.
        MOD_NombreAnterior = TxtNombre.Text
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        If MOD_AccionActual = "Seleccionar" Then
            Seleccionar()
        End If
    End Sub

    Private Sub Seleccionar()
        ' The chosen row goes back through the globals: name in varstr1, value in varnum1, code in varstr4.
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            Dim Fila As Integer = DGVBuscar.CurrentCell.RowIndex
            VELTEVIK_varstr1 = DGVBuscar.Item("Nombre", Fila).Value & ""
            ' A value that is not numeric, such as an empty cell, is returned as 0.
            VELTEVIK_varnum1 = CDbl(IIf(IsNumeric(DGVBuscar.Item("Valor", Fila).Value), DGVBuscar.Item("Valor", Fila).Value, 0))
            VELTEVIK_varstr4 = DGVBuscar.Item("Codigo", Fila).Value & ""
            Me.Close()
        End If
    End Sub

    Private Sub Grabar()
        If Trim(TxtNombre.Text) = "" Then
            MsgBox("Debe ingresar el nombre.")
            Exit Sub
        End If
        ' An empty value is allowed and is saved as 0. Any other text must pass IsNumeric, e.g.
        ' "abc" stops the save with a message.
        If TxtValor.Text <> "" And Not IsNumeric(TxtValor.Text) Then
            MsgBox("El valor debe ser numérico.")
            Exit Sub
        End If
        Dim Cmd As New SqlCommand
        Try
            Abre_Coneccion(False)
            Cmd.CommandText = "exec TORVEREX_MGlosas_Grabar @Cliente,@Empresa,@Tipo,@Codigo,@Nombre,@Valor,@NombreAnterior"
            Cmd.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
            Cmd.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
            Cmd.Parameters.AddWithValue("@Tipo", MOD_Tipo)
            Cmd.Parameters.AddWithValue("@Codigo", Trim(TxtCodigo.Text))
            Cmd.Parameters.AddWithValue("@Nombre", Trim(TxtNombre.Text))
            ' IIf evaluates both arguments, but only the chosen one reaches CDbl, so an empty box
            ' is sent as 0.
            Cmd.Parameters.AddWithValue("@Valor", CDbl(IIf(IsNumeric(TxtValor.Text), TxtValor.Text, 0)))
            Cmd.Parameters.AddWithValue("@NombreAnterior", MOD_NombreAnterior)
            Cmd.Connection = Conn
            Cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Cierra_Coneccion()
        ' These lines run after the Try whether or not the save succeeded. The saved name becomes
        ' the earlier name, so saving again sends it as the entry to replace, and the reload
        ' scrolls to it.
        MOD_NombreAnterior = Trim(TxtNombre.Text)
        KeyBuscar = Trim(TxtNombre.Text)
        Buscar()
    End Sub

    Private Sub Eliminar()
        ' Deletion uses the trimmed name in the box, within the current list number.
        If Trim(TxtNombre.Text) = "" Then Exit Sub
        If MsgBox("¿Elimina " & TxtNombre.Text & "?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        Dim Cmd As New SqlCommand
        Try
            Abre_Coneccion(False)
            Cmd.CommandText = "exec TORVEREX_MGlosas_Eliminar @Cliente,@Empresa,@Tipo,@Nombre"
            Cmd.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
            Cmd.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
            Cmd.Parameters.AddWithValue("@Tipo", MOD_Tipo)
            Cmd.Parameters.AddWithValue("@Nombre", Trim(TxtNombre.Text))
            Cmd.Connection = Conn
            Cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Cierra_Coneccion()
        ' The boxes and the earlier name are cleared before reloading, so a following save starts
        ' a new entry. KeyBuscar still holds the last saved name.
        Limpia_Campos()
        Buscar()
    End Sub

    Private Sub Buscar()
        '------------------------------------------------------------------------
        ' Realiza Busqueda
        '-----------------------------------
        Dim da As SqlDataAdapter
        Dim bs As New BindingSource
        Dim dt As New DataTable
        Dim Pos As Integer
        Abre_Coneccion(False)
        da = New SqlDataAdapter("exec TORVEREX_MGlosas_Buscar @Cliente,@Empresa,@Tipo", Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        da.SelectCommand.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        da.SelectCommand.Parameters.AddWithValue("@Tipo", MOD_Tipo)
        Try
            da.Fill(dt)
            bs.DataSource = dt
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        DGVBuscar.DataSource = bs
        DGVBuscar.Refresh()
        ' Find searches the Nombre column of the table. A result of -1 means the name is not
        ' listed, and the position is then left alone.
        If KeyBuscar <> "" And dt.Columns.Contains("Nombre") Then
            Pos = bs.Find("Nombre", KeyBuscar)
            If Pos >= 0 Then
                bs.Position = Pos
                DGVBuscar.FirstDisplayedScrollingRowIndex = Pos
            End If
        End If
    End Sub

    Private Sub Limpia_Campos()
        MOD_NombreAnterior = ""
        TxtCodigo.Text = ""
        TxtNombre.Text = ""
        TxtValor.Text = ""
    End Sub

    Private Sub Inicia_campos()
        ' Only the grid's own columns are used, so it must define columns named Codigo, Nombre and
        ' Valor for the cell reads in this form.
        DGVBuscar.AutoGenerateColumns = False
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        ButtonSeleccionar.Visible = (MOD_AccionActual = "Seleccionar")
    End Sub
End Class
