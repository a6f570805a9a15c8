Option Compare Text

''' <summary>
''' Form que realiza las búsquedas de los DashBoard
''' </summary>
Public Class FormBDash
    Public MOD_AccionActual As String
    Public KeyBuscar As String
    Private MostrandoError As Boolean

    ''' <summary>
    ''' Runs on every activation, including when a modal edit form closes, so the list is re-queried
    ''' and repositioned on KeyBuscar.
    ''' </summary>
    Private Sub FormBObras_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If Not MostrandoError Then Buscar()
    End Sub

    Private Sub FormBObras_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBObras_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The mode the form was opened in is captured before Nuevo or Editar overwrite
        ' VELTEVIK_AccionActual; double-click relies on it.
        MOD_AccionActual = VELTEVIK_AccionActual
        KeyBuscar = ""

        Inicia_campos()
        Inicia_Usuario()
        Buscar()
    End Sub

    ''' <summary>
    ''' Evento click que al presionar cambia la acción actual a "Editar" y trae el código DashBoard seleccionado del dataGridView para llamar a su formulario de edición
    ''' </summary>
    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Editar("Editar")
    End Sub

    ''' <summary>
    ''' Evento Click que al Ingresar al Botón llama al procedimiento que realiza la búsqueda de los DashBoard
    ''' </summary>
    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    ''' <summary>
    ''' Evento click que al presionar el botón "Nuevo" cambia la acción actual a "Nuevo" y llama a su formulario de edición
    ''' </summary>
    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        Nuevo()
    End Sub

    ''' <summary>
    ''' Evento click que al presionar llama al procedimiento "Editar" con el parámetro "Seleccionar"
    ''' </summary>
    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Editar("Seleccionar")
    End Sub

    ''' <summary>
    ''' Evento click que al presionar llama al procedimiento "Imprimir"
    ''' </summary>
    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Imprimir()
    End Sub

    ''' <summary>
    ''' Evento DobleClick del dataGridView que según la acción actual, llama al procedimiento de "Editar" o "Seleccionar"
    ''' </summary>
    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        If MOD_AccionActual = "Seleccionar" Then
            Editar("Seleccionar")
        Else
            Editar("Editar")
        End If
    End Sub

    ''' <summary>
    ''' Llama al formulario de edición
    ''' </summary>
    Private Sub Nuevo()
        Dim F_FormularioEditar As New FormEDash

        VELTEVIK_AccionActual = "Nuevo"
        ' KeyBuscar is left unchanged, so after a new dashboard the list returns to the last
        ' edited row.
        VELTEVIK_LlaveActual = ""

        F_FormularioEditar.ShowDialog()
        F_FormularioEditar.Dispose()
    End Sub

    ''' <summary>
    ''' Si el parámetro es "Editar", pasa el registro seleccionado en la grilla al formulario de edición
    ''' </summary>
    Private Sub Editar(ByVal Param As String)
        Dim F_FormularioEditar As New FormEDash

        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected = True Then
                If Param = "Editar" Then
                    VELTEVIK_AccionActual = "Editar"
                    VELTEVIK_LlaveActual = DGVBuscar.Item("Nro", DGVBuscar.CurrentCell.RowIndex).Value
                    ' Remembering the key lets the next Buscar, after the dialog closes, scroll
                    ' back to this row.
                    KeyBuscar = DGVBuscar.Item("Nro", DGVBuscar.CurrentCell.RowIndex).Value
                    F_FormularioEditar.ShowDialog()
                End If

            End If
        End If
        F_FormularioEditar.Dispose()
    End Sub

    Private Sub Buscar()
        Dim Sql As String
        Dim SQLDataAdapter1 As System.Data.SqlClient.SqlDataAdapter
        Dim Data_Set As System.Data.DataTable
        Dim BindingSource1 As Windows.Forms.BindingSource
        Dim KeyPosition As Integer

        Abre_Coneccion(False)

        ' Val turns empty or non-numeric text into 0, and Str adds a leading space for
        ' non-negative values, so "12" becomes " 12" and an empty box becomes " 0".
        Sql = "exec AADash_Cabeza_buscar @Cliente, @Empresa," + Str(Val(TxtNombreObra.Text))

        SQLDataAdapter1 = New SqlClient.SqlDataAdapter(Sql, Conn)
        ' Concatenating with "" turns Nothing into an empty string, so the parameter always has a
        ' value.
        SQLDataAdapter1.SelectCommand.Parameters.AddWithValue("@Cliente", "" & VELTEVIK_Cliente)
        SQLDataAdapter1.SelectCommand.Parameters.AddWithValue("@Empresa", "" & VELTEVIK_Empresa)
        BindingSource1 = New BindingSource
        Data_Set = New System.Data.DataTable

        Try
            SQLDataAdapter1.Fill(Data_Set)
            BindingSource1.DataSource = Data_Set

        Catch ex As Exception
            MostrandoError = True
            MsgBox(ex.ToString)
            MostrandoError = False
        End Try

        Cierra_Coneccion()

        DGVBuscar.DataSource = BindingSource1.DataSource
        DGVBuscar.Refresh()

        If Not KeyBuscar = "" Then

            KeyPosition = BindingSource1.Find("IdDasch", KeyBuscar)
            BindingSource1.Position = KeyPosition
            ' Rebinding through the BindingSource makes its Position the grid's current row.
            DGVBuscar.DataSource = BindingSource1

            ' Posicionar la grilla en el registro de la ultima edición guardada.

            If KeyPosition >= 0 Then
                ' Find returns -1 when the key is not in the refreshed list, so scrolling is
                ' skipped then.
                DGVBuscar.FirstDisplayedScrollingRowIndex = KeyPosition

            End If

        End If

        ' Editar stays disabled from Inicia_campos until the first search has filled the grid.
        ButtonEditar.Enabled = True

    End Sub

    Private Sub Imprimir()
    End Sub

    Private Sub Inicia_campos()
        TxtNombreObra.Text = ""

        ButtonEditar.Enabled = False

        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
    End Sub

    Private Sub Inicia_Usuario()
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim formAyuda As New FormAAyuda

        ' The help form reads which screen to show from VELTEVIK_LlaveActual.
        VELTEVIK_LlaveActual = "FormBDash"
        formAyuda.Show()
    End Sub

End Class
