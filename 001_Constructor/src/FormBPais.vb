' Searches countries and either picks one for a calling form or opens another instance of itself
' to create or edit one. State moves through shared VELTEVIK_ globals: load reads the mode and a
' starting code, selection writes code, name and currency back to VELTEVIK_varstr1–3 and closes.
' Nuevo and Editar reopen this form modally, then call Buscar again with KeyBuscar so the grid
' scrolls back to the affected row. Option Compare Text makes the mode checks case-insensitive, so
' "seleccionar" matches "Seleccionar".
Option Compare Text

Public Class FormBPais
    Public MOD_AccionActual As String
    Public KeyBuscar As String
    Public XDesdeRecVenta As String

    Private Sub FormBRecursos_Activated(sender As Object, e As EventArgs) Handles Me.Activated
    End Sub

    Private Sub FormBRecursos_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()

    End Sub

    Private Sub FormBRecursos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Copied at load because Nuevo and Editar overwrite the shared VELTEVIK_AccionActual before
        ' opening child forms, and this form's mode must not change with it.
        MOD_AccionActual = VELTEVIK_AccionActual
        KeyBuscar = ""
        Inicia_campos()
        ' Set after Inicia_campos clears the box, so the first Buscar is filtered by the code the
        ' caller put in VELTEVIK_LlaveActual6.
        TxtCodPais.Text = VELTEVIK_LlaveActual6

        Inicia_Usuario()
        If MOD_AccionActual = "Seleccionar" Then
            ButtonSeleccionar.Enabled = True
        Else
            ButtonSeleccionar.Enabled = False
        End If
        ButtonNuevo.Visible = False
        ButtonEditar.Visible = False

        Buscar()

    End Sub

    Private Sub ButtonEditar_Click(sender As Object, e As EventArgs) Handles ButtonEditar.Click

        Editar("Editar")

    End Sub

    Private Sub ButtonBuscar_Click(sender As Object, e As EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub ButtonNuevo_Click(sender As Object, e As EventArgs) Handles ButtonNuevo.Click
        Nuevo()
    End Sub

    Private Sub ButtonSeleccionar_Click(sender As Object, e As EventArgs) Handles ButtonSeleccionar.Click
        Editar("Seleccionar")
    End Sub

    ''' <summary>
    ''' Double-click follows the mode copied at load rather than which buttons are enabled.
    ''' </summary>
    Private Sub DGVBuscar_DoubleClick(sender As Object, e As EventArgs) Handles DGVBuscar.DoubleClick
        If MOD_AccionActual = "Seleccionar" Then
            Editar("Seleccionar")
        Else
            Editar("Editar")
        End If

    End Sub
    ''' <summary>
    ''' VELTEVIK_varstr1 is cleared first so an earlier value is not mistaken for the new code; if
    ''' it is still empty afterwards, Buscar refreshes without repositioning.
    ''' </summary>
    Private Sub Nuevo()
        Dim FForm_Obj As New FormBPais

        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = ""
        VELTEVIK_varstr1 = ""
        FForm_Obj.ShowDialog()
        KeyBuscar = VELTEVIK_varstr1
        Buscar()

    End Sub
    ''' <summary>
    ''' Acts only when the current cell is selected; FullRowSelect means any clicked cell qualifies.
    ''' Editar passes the row's CodPais to the child and re-searches onto it, while Seleccionar
    ''' returns three columns and closes. Errors such as a missing column are shown in a message
    ''' box.
    ''' </summary>
    Private Sub Editar(ByVal Param As String)
        Try
            Dim Ventana As New FormBPais
            If Not IsNothing(DGVBuscar.CurrentCell) Then
                If DGVBuscar.CurrentCell.Selected = True Then
                    If Param = "Editar" Then
                        VELTEVIK_AccionActual = "Editar"
                        VELTEVIK_LlaveActual = DGVBuscar.Item("CodPais", DGVBuscar.CurrentCell.RowIndex).Value
                        KeyBuscar = DGVBuscar.Item("CodPais", DGVBuscar.CurrentCell.RowIndex).Value
                        Ventana.ShowDialog()

                        Buscar()
                    ElseIf Param = "Seleccionar" Then

                        VELTEVIK_varstr1 = DGVBuscar.Item("CodPais", DGVBuscar.CurrentCell.RowIndex).Value
                        VELTEVIK_varstr2 = DGVBuscar.Item("NombrePais", DGVBuscar.CurrentCell.RowIndex).Value
                        VELTEVIK_varstr3 = DGVBuscar.Item("NombreMoneda", DGVBuscar.CurrentCell.RowIndex).Value

                        Me.Close()
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try

    End Sub
    Private Sub Buscar()
        Dim MySQL As String
        Dim Consultar As SqlClient.SqlDataAdapter
        Dim Llenar As DataTable
        Dim Resultado As Integer
        Dim MyBindingSource As BindingSource


        Cursor = Cursors.WaitCursor
        Abre_Coneccion_ADM()


        MySQL = "exec TORVEREX_MPaises_Buscar @CodPais, @Nombre"

        Consultar = New SqlClient.SqlDataAdapter(MySQL, Conn)
        ' Either branch of IIf passes the box text, so an empty box sends an empty string, not
        ' DBNull.
        Consultar.SelectCommand.Parameters.AddWithValue("@CodPais", IIf(TxtCodPais.Text <> "", TxtCodPais.Text, ""))
        Consultar.SelectCommand.Parameters.AddWithValue("@Nombre", IIf(TxtNombre.Text <> "", TxtNombre.Text, ""))


        MyBindingSource = New BindingSource
        Llenar = New DataTable

        Try
            Consultar.Fill(Llenar)
            MyBindingSource.DataSource = Llenar
            ' An empty result raises an error only to reach the message box; the grid is still
            ' bound to the empty table below.
            If Llenar.Rows.Count = 0 Then Throw New System.Exception("No se encontro Ningun Registro")
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
        ' Reached on success and failure alike because the Catch swallows every exception, so the
        ' connection always closes.
        Cierra_Coneccion()
        Cursor = Cursors.Default


        Me.DGVBuscar.DataSource = MyBindingSource.DataSource


        Me.DGVBuscar.Refresh()
        ' Find returns the row index or -1; for example, a key in the fifth row gives 4, and that
        ' row becomes both current and first displayed.
        If KeyBuscar <> "" Then
            Resultado = MyBindingSource.Find("CodPais", KeyBuscar)
            MyBindingSource.Position = Resultado
            ' Rebinding to the BindingSource lets the grid's current row follow Position.
            Me.DGVBuscar.DataSource = MyBindingSource
            If Resultado >= 0 Then Me.DGVBuscar.FirstDisplayedScrollingRowIndex = Resultado
        End If
        ButtonEditar.Enabled = True


    End Sub


    Private Sub Inicia_campos()
        TxtNombre.Text = ""
        TxtCodPais.Text = ""

        ButtonEditar.Enabled = False

        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
    End Sub

    Private Sub Inicia_Usuario()
        ' Valida_Usuario is called with "B9" and 2; a False result disables ButtonNuevo.
        If Valida_Usuario("B9", 2) = False Then ButtonNuevo.Enabled = False
    End Sub

    ''' <summary>
    ''' No Handles clause, so it runs only if wired elsewhere; it overwrites the shared mode but not
    ''' this form's MOD_AccionActual.
    ''' </summary>
    Private Sub ButtonAyudaClase_Click(sender As Object, e As EventArgs)
        Dim FBAyuda As New FormERecursosClase
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        FBAyuda.ShowDialog()


    End Sub

    Private Sub ButtonAyuda_Click(sender As Object, e As EventArgs) Handles ButtonAyuda.Click

        Dim Form As New FormAAyuda
        ' The help form reads its topic from the shared key and opens non-modally.
        VELTEVIK_LlaveActual = "FormBRecursos"
        Form.Show()

    End Sub
End Class
