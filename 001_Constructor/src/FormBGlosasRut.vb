' Maintains one coded list whose entries each have a code, a name and a RUT, identified by a
' numeric IdGlosaRut shown in a read-only box. The list number taken at load picks the window
' caption and filters every search. The current grid row is copied into the edit boxes whenever
' the selection changes. Saving sends that id with the fields to a stored procedure, and deleting
' sends the id alone. Both then clear the boxes and reload the grid.
Option Compare Text
Imports System.Data.SqlClient
''' <summary>
''' Code table whose entries carry a RUT (mutuales, cajas de compensación, instituciones APV...).
''' VELTEVIK_LlaveActual gives the table number (Tipo). In "Seleccionar" mode the chosen entry goes
''' back in VELTEVIK_varstr1 (Nombre), VELTEVIK_varstr2 (Codigo) and VELTEVIK_varstr3 (Rut).
''' </summary>
Public Class FormBGlosasRut
    ''' <summary>
    ''' Mode captured at load. It decides whether the select button shows and whether a double-click
    ''' returns the row.
    ''' </summary>
    Public MOD_AccionActual As String
    Public MOD_Tipo As Integer

    Private Sub FormBGlosasRut_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call ClearMemory()
    End Sub

    Private Sub FormBGlosasRut_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        ' An empty or non-numeric key gives list number 0.
        MOD_Tipo = Val(VELTEVIK_LlaveActual & "")
        ' Only these five numbers set a caption; any other number keeps the form's existing title.
        Select Case MOD_Tipo
            Case 3 : Me.Text = "Cajas de Compensación"
            Case 5 : Me.Text = "Mutuales"
            Case 7 : Me.Text = "Instituciones APV"
            Case 9 : Me.Text = "Códigos Cajas Ex Régimen"
            Case 11 : Me.Text = "Códigos Cajas Ex Régimen Desahucio"
        End Select
        DGVBuscar.ReadOnly = True
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        ' The id comes only from the grid and cannot be typed.
        TxtIdGlosa.ReadOnly = True
        ButtonSeleccionar.Visible = (MOD_AccionActual = "Seleccionar")
        Call Inicia_campos()
        Call Buscar()
    End Sub

    Private Sub Inicia_campos()
        ' An id of "0" marks the boxes as not tied to a row. Eliminar will not run with it, and
        ' Grabar sends it as 0.
        TxtIdGlosa.Text = "0"
        TxtCodigo.Text = ""
        TxtNombre.Text = ""
        TxtRut.Text = ""
    End Sub

    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim da As New SqlDataAdapter("exec TORVEREX_mglosasrut_Buscar @Cliente,@Empresa,@Tipo", Conn)
        ' Concatenating with "" turns a Nothing global into an empty string.
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        da.SelectCommand.Parameters.AddWithValue("@Tipo", MOD_Tipo)
        Dim Dt As New DataTable
        Try
            da.Fill(Dt)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        ' Cells are read by the names IdGlosaRut, Codigo, Nombre and Rut, so the bound grid must
        ' have columns with those names.
        DGVBuscar.DataSource = Dt
    End Sub

    Private Sub DGVBuscar_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.SelectionChanged
        ' With no current row, e.g. an empty list, the boxes keep their contents.
        If IsNothing(DGVBuscar.CurrentRow) Then Exit Sub
        Dim r As DataGridViewRow = DGVBuscar.CurrentRow
        TxtIdGlosa.Text = r.Cells("IdGlosaRut").Value & ""
        TxtCodigo.Text = r.Cells("Codigo").Value & ""
        TxtNombre.Text = r.Cells("Nombre").Value & ""
        TxtRut.Text = r.Cells("Rut").Value & ""
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        If MOD_AccionActual = "Seleccionar" Then Call Seleccionar()
    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Call Seleccionar()
    End Sub

    Private Sub Seleccionar()
        If IsNothing(DGVBuscar.CurrentRow) Then Exit Sub
        VELTEVIK_varstr1 = DGVBuscar.CurrentRow.Cells("Nombre").Value & ""
        VELTEVIK_varstr2 = DGVBuscar.CurrentRow.Cells("Codigo").Value & ""
        VELTEVIK_varstr3 = DGVBuscar.CurrentRow.Cells("Rut").Value & ""
        Me.Close()
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        Call Inicia_campos()
        TxtCodigo.Focus()
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        If TxtNombre.Text.Trim = "" Then
            MsgBox("Debe ingresar Nombre.")
            Exit Sub
        End If
        Try
            Abre_Coneccion(False)
            Dim Comando As New SqlCommand("TORVEREX_mglosasrut_Grabar", Conn)
            ' Because this runs as a stored procedure, parameters are matched by name rather than
            ' by position.
            Comando.CommandType = CommandType.StoredProcedure
            ' The box holds the current row's id, or 0 after Nuevo; e.g. "42" is sent as 42.
            Comando.Parameters.AddWithValue("@IdGlosaRut", CLng(Val(TxtIdGlosa.Text)))
            Comando.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            Comando.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            Comando.Parameters.AddWithValue("@Tipo", MOD_Tipo)
            Comando.Parameters.AddWithValue("@Codigo", TxtCodigo.Text.Trim)
            Comando.Parameters.AddWithValue("@Nombre", TxtNombre.Text.Trim)
            Comando.Parameters.AddWithValue("@Rut", TxtRut.Text.Trim)
            Comando.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Cierra_Coneccion()
        ' The boxes are reset before the reload, and no key is kept, so the grid does not scroll
        ' to the saved entry.
        Call Inicia_campos()
        Call Buscar()
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        ' An id of 0 means no row is loaded, so nothing is deleted.
        If Val(TxtIdGlosa.Text) = 0 Then Exit Sub
        If MsgBox("¿Eliminar " & TxtNombre.Text & "?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        Try
            Abre_Coneccion(False)
            Dim Comando As New SqlCommand("exec TORVEREX_mglosasrut_Eliminar @IdGlosaRut", Conn)
            Comando.Parameters.AddWithValue("@IdGlosaRut", CLng(Val(TxtIdGlosa.Text)))
            Comando.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Cierra_Coneccion()
        Call Inicia_campos()
        Call Buscar()
    End Sub
End Class
