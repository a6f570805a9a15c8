' Searches the chart of accounts for postable accounts by account code, name and a favorites
' filter, and lets the user pick one. Load sets up the filters and runs the search, and the search
' runs again on each activation and on the search button. Choosing a row, by button or
' double-click, writes its account code and name into two outer variables and closes the form, so
' the caller reads the choice after the form closes. String comparisons in this file ignore case.
Option Compare Text

Imports System.Data.SqlClient
Imports System.Data.OleDb

Imports Microsoft.Office.Interop

Public Class FormBCuentasContables

    Public MOD_AccionActual As String
    Public KeyBuscar As Long
    Public widper As Long

    ''' <summary>
    ''' Fires right after Load on first show and each time the form regains focus, so the grid
    ''' reloads every time.
    ''' </summary>
    Private Sub FormBCuentasContables_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Buscar()
    End Sub

    Private Sub FormBCuentasContables_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBCuentasContables_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        KeyBuscar = 0
        Inicia_campos()
        Buscar()
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Editar("Seleccionar")
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        Editar("Seleccionar")
    End Sub

    Private Sub Editar(ByVal Param As String)

        ' Without a current, selected cell the form stays open and the two result variables keep
        ' their earlier values.
        If IsNothing(DGVBuscar.CurrentCell) Then
            Exit Sub
        End If

        If Not DGVBuscar.CurrentCell.Selected Then
            Exit Sub
        End If

        VELTEVIK_varstr1 = DGVBuscar.Item("Cuenta", DGVBuscar.CurrentCell.RowIndex).Value
        VELTEVIK_varstr2 = DGVBuscar.Item("Nombre", DGVBuscar.CurrentCell.RowIndex).Value

        Me.Close()

    End Sub

    Private Sub Buscar()

        Abre_Coneccion(False)

        ' The sixth argument to the procedure is always passed as an empty literal, not as a
        ' parameter.
        Dim SQL As String = "exec TORVEREX_mplancuenta_BuscarImputable @Cliente,@Empresa,@Ano"
        SQL &= ",@Cuenta"
        SQL &= ",@Nombre"
        SQL &= ",''"
        SQL = SQL + ",@Favorito"

        Dim adapt As New SqlDataAdapter(SQL, Conn)
        adapt.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        adapt.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        adapt.SelectCommand.Parameters.AddWithValue("@Ano", Year(VELTEVIK_Fecha))
        ' Empty boxes send empty strings, not nulls, so the procedure sees no filter as "".
        adapt.SelectCommand.Parameters.AddWithValue("@Cuenta", IIf(TxtCuenta.Text <> "", TxtCuenta.Text, ""))
        adapt.SelectCommand.Parameters.AddWithValue("@Nombre", IIf(TxtNombre.Text <> "", TxtNombre.Text, ""))
        ' SelectedItem must already be set, as Inicia_campos does, or ToString fails.
        adapt.SelectCommand.Parameters.AddWithValue("@Favorito", comboFavoritos.SelectedItem.ToString())
        Dim Source As New BindingSource
        Dim Tabla As New DataTable

        Try
            adapt.Fill(Tabla)
            Source.DataSource = Tabla
        Catch ex As Exception
            ' After a failure the grid is bound to an empty table.
            MsgBox(ex.ToString)
        End Try

        Cierra_Coneccion()

        DGVBuscar.DataSource = Source.DataSource
        DGVBuscar.Refresh()

        ' Load sets KeyBuscar to 0, so this step only runs if another caller sets it later. Find
        ' returns -1 when no row matches, which skips the scroll; a match at row 7 moves the
        ' position there and scrolls row 7 to the top.
        If KeyBuscar <> 0 Then
            Dim Index As Integer = Source.Find("Cuenta", KeyBuscar)
            Source.Position = Index
            DGVBuscar.DataSource = Source
            If Index >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = Index
            End If
        End If

    End Sub

    Private Sub Inicia_campos()
        LblAno.Text = Year(VELTEVIK_Fecha)
        TxtCuenta.Text = ""
        TxtNombre.Text = ""

        VELTEVIK_UsarCtaFavortita = Lee_Opciones("UsarCtasFavoritas")
        If VELTEVIK_UsarCtaFavortita.Trim() <> String.Empty Then
            comboFavoritos.SelectedItem = VELTEVIK_UsarCtaFavortita
        Else
            comboFavoritos.SelectedItem = "Todos"
        End If

        ' Full-row, single selection marks the clicked row's cells as selected, which Editar
        ' checks.
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
    End Sub


    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim F As New FormAAyuda
        VELTEVIK_LlaveActual = "FormBCuentasContables"
        F.Show()
    End Sub


End Class
