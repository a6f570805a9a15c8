' Lists the rows a stored procedure returns for the current client and company, filtered by year
' and month, and opens an edit dialog for the chosen row. Load copies the shared action and key,
' fills the year and month combos, applies the user's permission and then queries. Buscar runs
' again on every activation, on the search button and after an edit. Before editing, the row's Id,
' year and month go into shared globals for the edit form, and the Id is kept in KeyBuscar so the
' next query reselects that row.
Option Compare Text

Imports System.Data.SqlClient

Public Class FormRemObligadaPrevired

    Public MOD_AccionActual As String
    Public wid As Long
    ''' <summary>
    ''' Holds the Id of the last edited row. Zero means no row is reselected after a query.
    ''' </summary>
    Public KeyBuscar As Long

    ''' <summary>
    ''' Activated fires each time this form regains focus, so the grid is requeried then as well.
    ''' </summary>
    Private Sub FormRemObligadaPrevired_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Call Buscar()
    End Sub
    Private Sub FormRemObligadaPrevired_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call ClearMemory()
    End Sub
    Private Sub FormRemObligadaPrevired_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        wid = CLng(VELTEVIK_LlaveActual)
        KeyBuscar = 0
        Call Inicia_campos()
        Call Inicia_Usuario()
        Call Buscar()
    End Sub
    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Call Buscar()
    End Sub

    Private Sub Buscar()

        Call Abre_Coneccion(False)

        Dim wsql As String
        ' The parameters bind by name, but their order in the exec text sets the order in which
        ' the procedure receives them.
        wsql = "exec TORVEREX_RemEObligadasPrevi_Buscar @Cliente,@Empresa"
        wsql = wsql & ",@Ano"
        wsql = wsql & ",@Mes"

        Dim da As New SqlClient.SqlDataAdapter(wsql, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", "" & VELTEVIK_Cliente)
        da.SelectCommand.Parameters.AddWithValue("@Empresa", "" & VELTEVIK_Empresa)
        ' A blank year is sent as an empty string, while a blank month is sent as "0".
        da.SelectCommand.Parameters.AddWithValue("@Ano", IIf(ComboAno.Text <> "", ComboAno.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@Mes", IIf(ComboMes.Text <> "", ComboMes.Text, "0"))
        Dim bs As New BindingSource
        Dim dt As New DataTable

        ' Finally disposes the adapter and closes the connection even when Fill throws. The
        ' exception still propagates, and the grid keeps its old data.
        Try
            da.Fill(dt)
        Finally
            da.Dispose()
            Call Cierra_Coneccion()
        End Try
        bs.DataSource = dt
        DGVBuscar.DataSource = bs.DataSource

        If KeyBuscar <> 0 Then
            ' Find returns -1 when the Id is absent, for example after the year or month filter
            ' changes. Scrolling is then skipped.
            Dim i As Integer = bs.Find("Id", KeyBuscar)
            bs.Position = i
            ' The grid is rebound to the BindingSource so that the Position set above becomes the
            ' current row.
            DGVBuscar.DataSource = bs
            If i >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = i
            End If
        End If
    End Sub
    Private Sub Inicia_campos()

        'Años
        ComboAno.Items.Clear()
        ComboAno.Items.Add("2009")
        ComboAno.Items.Add("2010")
        ComboAno.Items.Add("2011")
        ComboAno.Items.Add("2012")
        ComboAno.Items.Add("2013")
        ' Years 2014 to 2016 are offered only when the current year is after 2012.
        If Year(Today) > 2012 Then
            ComboAno.Items.Add("2014")
            ComboAno.Items.Add("2015")
            ComboAno.Items.Add("2016")
        End If
        ComboAno.Text = CStr(Year(VELTEVIK_Fecha))

        ComboMes.Items.Clear()
        ComboMes.Items.Add("1")
        ComboMes.Items.Add("2")
        ComboMes.Items.Add("3")
        ComboMes.Items.Add("4")
        ComboMes.Items.Add("5")
        ComboMes.Items.Add("6")
        ComboMes.Items.Add("7")
        ComboMes.Items.Add("8")
        ComboMes.Items.Add("9")
        ComboMes.Items.Add("10")
        ComboMes.Items.Add("11")
        ComboMes.Items.Add("12")
        ComboMes.SelectedIndex = 0
        ' Overrides the SelectedIndex above with the month of VELTEVIK_Fecha.
        ComboMes.Text = CStr(Month(VELTEVIK_Fecha))

        DGVBuscar.MultiSelect = False

    End Sub

    Private Sub Inicia_Usuario()
        ' Editing is disabled when Valida_Usuario rejects "B25" with 3.
        If Valida_Usuario("B25", 3) = False Then ButtonEditar.Enabled = False
    End Sub


    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click

        ' AndAlso avoids reading a row when there is no current cell. Option Compare Text makes
        ' the "NO" test ignore case.
        If IsNothing(DGVBuscar.CurrentCell) = False AndAlso DGVBuscar.Item("imputable", DGVBuscar.CurrentCell.RowIndex).Value = "NO" Then
            MsgBox("Fila de Título no es editable")
            Exit Sub
        End If

        Dim Formulario As New FormERemObligasPreviredEdit

        If IsNothing(DGVBuscar.CurrentCell) = False Then
            If DGVBuscar.CurrentCell.Selected = True Then
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVBuscar.Item("Id", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_LlaveActual2 = Me.ComboAno.Text
                VELTEVIK_LlaveActual3 = Me.ComboMes.Text
                ' KeyBuscar is set before the dialog opens, so the Buscar call after it reselects
                ' and scrolls to this row.
                KeyBuscar = CLng(DGVBuscar.Item("Id", DGVBuscar.CurrentCell.RowIndex).Value)
                Formulario.ShowDialog()
                Call Buscar()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If

    End Sub

    Private Sub DGVBuscar_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBuscar.CellContentClick

    End Sub

    Private Sub DGVBuscar_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBuscar.CellDoubleClick

    End Sub
End Class
