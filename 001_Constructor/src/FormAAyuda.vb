' A help list: on load it takes the current key from VELTEVIK_LlaveActual, clears the text filter
' and fills the grid from the TORVEREX_admin_ayudas_Editar procedure, filtered by key and
' TxtGlosa. The same query reruns when the form is activated and when ButtonBuscar is clicked.
' Double-clicking a row opens that row's "urlw" address and closes the form. When KeyBuscar is
' set, the grid scrolls to the row whose Id matches it.
Option Compare Text
Public Class FormAAyuda
    Public MOD_AccionActual As String
    Public MOD_LlaveActual As Object
    Dim Tabla As New DataTable("tabla")
    Dim Vista As New DataView
    Public KeyBuscar As String
    Public Xurl As String
    Private Sub FormBTablasAux_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Buscar()

    End Sub
    Private Sub FormBTablasAux_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ClearMemory()

    End Sub
    Private Sub FormBTablasAux_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Must be set before Buscar, which sends this key as @Llave.
        MOD_LlaveActual = VELTEVIK_LlaveActual
        Inicia_campos()
        Buscar()

    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick

        If IsNothing(DGVBuscar.CurrentCell) = False Then
            If DGVBuscar.CurrentCell.Selected Then
                ' Convert.ToString turns a DBNull cell into "", so a row without an address skips
                ' Process.Start but still closes the form.
                Xurl = Convert.ToString(DGVBuscar.Item("urlw", DGVBuscar.CurrentCell.RowIndex).Value)
                If Xurl <> "" Then
                    Process.Start(Xurl)
                End If
                Me.Close()
            End If
        End If
    End Sub

    Private Sub Buscar()
        Abre_Coneccion_Soporte()
        Dim Memo As String
        Memo = "exec TORVEREX_admin_ayudas_Editar @Llave"
        Memo = Memo & ",@Glosa"
        Dim da = New Data.SqlClient.SqlDataAdapter(Memo, Conn)
        ' Joining with "" turns a Nothing key into an empty string parameter.
        da.SelectCommand.Parameters.AddWithValue("@Llave", "" & MOD_LlaveActual)
        da.SelectCommand.Parameters.AddWithValue("@Glosa", IIf(TxtGlosa.Text <> "", TxtGlosa.Text, ""))
        Dim bs = New BindingSource()
        Dim dt = New DataTable()
        Try
            da.Fill(dt)
            bs.DataSource = dt

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' If Fill fails, bs never gets a data source, so the grid is bound to Nothing and shows no
        ' rows.
        Cierra_Coneccion()

        DGVBuscar.DataSource = bs.DataSource
        DGVBuscar.Refresh()
        If KeyBuscar <> "" Then
            Dim pos As Integer = 0
            pos = bs.Find("Id", KeyBuscar)
            bs.Position = pos

            DGVBuscar.DataSource = bs

            ' Find returns -1 when no row has that Id, which is not a valid scroll index.
            If pos >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = pos
            End If
        End If

    End Sub

    Private Sub Inicia_campos()

        TxtGlosa.Text = ""

        ' With full-row, single selection, clicking any cell selects it, which the double-click
        ' handler checks.
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False

    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub DGVBuscar_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBuscar.CellContentClick

    End Sub
End Class
