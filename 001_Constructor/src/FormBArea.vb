' Reads all areas of one budget once at load and then filters them in memory. Buscar only changes
' the table's RowFilter, so searching sends no further queries. Choosing a row hands back its
' values and closes the form.
Option Compare Text
''' <summary>
''' Picks an area of a budget (VELTEVIK_LlaveActual = IdPpto). The chosen area goes back in
''' VELTEVIK_varstr1 (CodigoArea) and VELTEVIK_varstr2 (Nombre).
''' </summary>
Public Class FormBArea
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Budget id taken from the shared key. Val gives 0 for an empty or non-numeric key.
    ''' </summary>
    Dim xIdPpto As Long
    Dim dtAreas As DataTable

    Private Sub FormBArea_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBArea_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        xIdPpto = Val(VELTEVIK_LlaveActual & "")
        TxtCodigoB.Text = ""
        TxtNombreB.Text = ""
        DGVBuscar.ReadOnly = True
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        ButtonSeleccionar.Visible = (MOD_AccionActual = "Seleccionar")
        Llena_Areas()
    End Sub

    Private Sub Llena_Areas()
        dtAreas = New DataTable
        Abre_Coneccion(False)
        Dim da As New SqlClient.SqlDataAdapter("exec TORVEREX_obrapresuparea_buscar @IdPpto", Conn)
        da.SelectCommand.Parameters.AddWithValue("@IdPpto", xIdPpto)
        Try
            da.Fill(dtAreas)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        ' Binding the table makes its DefaultView, which Buscar filters, decide the rows shown.
        DGVBuscar.DataSource = dtAreas
    End Sub

    Private Sub Buscar()
        ' Filters the areas already read; the text boxes match the start of code and name.
        If dtAreas Is Nothing Then Exit Sub
        Dim filtro As String = ""
        ' Single quotes are doubled so that a typed ' stays literal in the filter expression. Code
        ' "A1" gives CodigoArea LIKE 'A1%'. The name filter has % on both sides, so it matches the
        ' text anywhere in Nombre.
        If TxtCodigoB.Text <> "" Then filtro = "CodigoArea LIKE '" & TxtCodigoB.Text.Replace("'", "''") & "%'"
        If TxtNombreB.Text <> "" Then
            If filtro <> "" Then filtro &= " AND "
            filtro &= "Nombre LIKE '%" & TxtNombreB.Text.Replace("'", "''") & "%'"
        End If
        ' An empty filter string clears any earlier filter and shows every area.
        dtAreas.DefaultView.RowFilter = filtro
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Seleccionar()
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        ' Double-click selects only in selection mode, matching the visibility of the button.
        If MOD_AccionActual = "Seleccionar" Then Seleccionar()
    End Sub

    Private Sub Seleccionar()
        ' Without a current row, nothing is returned and the form stays open.
        If IsNothing(DGVBuscar.CurrentRow) Then Exit Sub
        VELTEVIK_varstr1 = DGVBuscar.CurrentRow.Cells("CodigoArea").Value & ""
        VELTEVIK_varstr2 = DGVBuscar.CurrentRow.Cells("Nombre").Value & ""
        Me.Close()
    End Sub
End Class
