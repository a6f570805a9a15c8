' Lists the detail lines of one income-statement layout, filled by a stored procedure that takes
' the header id read from the shared VELTEVIK_ values at Load. Buttons and double-click pass their
' own values through those shared variables to FormEContEResultado and open it modally. Activated
' runs Buscar again whenever focus returns, so changes made in a child form appear when it closes.
' KeyBuscar holds the IdER of the row to bring back into view after a reload. Because of Option
' Compare Text, every string comparison here, such as the "Editar" and "Seleccionar" checks,
' ignores case.
Option Compare Text

''' <summary>
''' Lists the lines of one income-statement layout, keyed by xIdERCabeza. Settings pass in and out
''' through the shared VELTEVIK_ values, so each handler sets them just before opening a child form.
''' </summary>
Public Class FormBContEResultado


    Public MOD_AccionActual As String
    Public KeyBuscar As String
    Public xIdERCabeza As Int64
    ''' <summary>
    ''' Set only by a failed Buscar, and cleared by the next Activated, which then skips its reload
    ''' so that closing the error box does not start a new search at once.
    ''' </summary>
    Private ErrorBuscar As Boolean

    Private Sub FormBContEResultado_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Activated fires after Load, after each modal child or message box closes, and on every
        ' return of focus, so the grid is reloaded often.
        If ErrorBuscar Then
            ErrorBuscar = False
        Else
            Buscar()
        End If
    End Sub
    Private Sub FormBContEResultado_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ClearMemory()
    End Sub
    Private Sub FormBContEResultado_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Read the caller's VELTEVIK_ values here, before any button on this form overwrites them.
        MOD_AccionActual = VELTEVIK_AccionActual
        xIdERCabeza = VELTEVIK_LlaveActual
        TxtDescripcion.Text = VELTEVIK_LlaveActual2
        ' An empty key means the first load does not try to reposition on any row.
        KeyBuscar = ""

        Inicia_campos()
        ' Activated follows Load on first display, so the grid is queried twice when the form
        ' opens.
        Buscar()

    End Sub
    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Editar("Editar")
    End Sub
    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        Dim FormE As New FormEContEResultado

        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        ' Nuevo always passes Orden 0, while Insertar passes the selected row's Orden in
        ' LlaveActual3.
        VELTEVIK_LlaveActual2 = xIdERCabeza
        VELTEVIK_LlaveActual3 = 0
        FormE.ShowDialog()
    End Sub
    Private Sub ButtonInsertar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonInsertar.Click
        Dim FormE As New FormEContEResultado

        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = xIdERCabeza
        VELTEVIK_LlaveActual3 = 0

        ' With no current or selected cell, LlaveActual3 keeps the 0 set above, so Insertar then
        ' behaves like Nuevo.
        If IsNothing(DGVBuscar.CurrentCell) = False Then
            If DGVBuscar.CurrentCell.Selected Then
                ' A null or non-numeric Orden also falls back to 0.
                If IsNumeric(DGVBuscar.Item("Orden", DGVBuscar.CurrentCell.RowIndex).Value) Then
                    VELTEVIK_LlaveActual3 = DGVBuscar.Item("Orden", DGVBuscar.CurrentCell.RowIndex).Value
                Else
                    VELTEVIK_LlaveActual3 = 0
                End If
            End If
        End If
        FormE.ShowDialog()
    End Sub
    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        ' In "Seleccionar" mode a double-click returns the row instead of editing it.
        If MOD_AccionActual = "Seleccionar" Then
            Editar("Seleccionar")
        Else
            Editar("Editar")
        End If
    End Sub
    Private Sub Editar(ByVal Param As String)
        Dim FormE As New FormEContEResultado
        If IsNothing(DGVBuscar.CurrentCell) = False Then
            If DGVBuscar.CurrentCell.Selected Then
                If Param = "Editar" Then
                    VELTEVIK_AccionActual = "Editar"
                    VELTEVIK_LlaveActual = DGVBuscar.Item("IdER", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_LlaveActual2 = xIdERCabeza
                    VELTEVIK_LlaveActual3 = DGVBuscar.Item("Orden", DGVBuscar.CurrentCell.RowIndex).Value
                    ' After the dialog closes, the Buscar run from Activated scrolls back to this
                    ' IdER.
                    KeyBuscar = DGVBuscar.Item("IdER", DGVBuscar.CurrentCell.RowIndex).Value
                    FormE.ShowDialog()
                ElseIf Param = "Seleccionar" Then
                    ' In selection mode the chosen IdER goes back to the caller through
                    ' VELTEVIK_varstr1, and no edit form opens.
                    VELTEVIK_varstr1 = DGVBuscar.Item("IdER", DGVBuscar.CurrentCell.RowIndex).Value
                    Me.Close()
                End If
            End If
        End If
    End Sub
    Private Sub Buscar()
        Abre_Coneccion(False)

        Dim SQL As String = "exec TORVEREX_contEresultado_buscar @IdERCabeza"
        Dim DA As New SqlClient.SqlDataAdapter(SQL, Conn)
        DA.SelectCommand.Parameters.AddWithValue("@IdERCabeza", xIdERCabeza)
        Dim BS As New BindingSource
        Dim DT As New DataTable

        Try
            DA.Fill(DT)
            BS.DataSource = DT
        Catch ex As Exception
            ErrorBuscar = True
            MsgBox(ex.ToString)
        End Try

        ' The Catch does not rethrow, so the connection is closed even after a failure, and the
        ' grid then binds to an empty table.
        Cierra_Coneccion()

        DGVBuscar.DataSource = BS.DataSource
        DGVBuscar.Refresh()

        ' KeyBuscar is never cleared here, so every later reload keeps relocating to the last used
        ' IdER.
        If KeyBuscar <> "" Then
            Dim PosBS As Integer = BS.Find("IdER", KeyBuscar)
            BS.Position = PosBS

            ' The grid is rebound to the BindingSource so that its Position becomes the grid's
            ' current row.
            DGVBuscar.DataSource = BS
            ' Find returns -1 when the IdER is gone, as after a delete, and scrolling is skipped
            ' in that case.
            If PosBS >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = PosBS
            End If
        End If

        ' This runs even after a failed search and undoes the disabled state set by Inicia_campos.
        ButtonEditar.Enabled = True

    End Sub
    ''' <summary>
    ''' Modes 1 and 2 do the same thing: they enable the panel and allow each of the four buttons
    ''' only if Valida_Usuario("H15", 2) passes. Mode 3 disables them all, and any other n changes
    ''' nothing.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)
        If n = 1 Then   'INICIAL

            Panel1.Enabled = True

            ButtonNuevo.Enabled = Valida_Usuario("H15", 2)
            ButtonInsertar.Enabled = Valida_Usuario("H15", 2)
            ButtonEditar.Enabled = Valida_Usuario("H15", 2)
            ButtonBorrar.Enabled = Valida_Usuario("H15", 2)

        ElseIf n = 2 Then ' NUEVO O EDITAR

            Panel1.Enabled = True

            ButtonNuevo.Enabled = Valida_Usuario("H15", 2)
            ButtonInsertar.Enabled = Valida_Usuario("H15", 2)
            ButtonEditar.Enabled = Valida_Usuario("H15", 2)
            ButtonBorrar.Enabled = Valida_Usuario("H15", 2)

        ElseIf n = 3 Then   'GRABAR

            Panel1.Enabled = False

            ButtonNuevo.Enabled = False
            ButtonInsertar.Enabled = False
            ButtonEditar.Enabled = False
            ButtonBorrar.Enabled = False

        End If
    End Sub
    Private Sub Inicia_campos()
        ButtonEditar.Enabled = False

        ' Full-row, single selection means the CurrentCell.Selected checks in the handlers refer
        ' to exactly one row.
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
    End Sub
    Private Sub ButtonBorrar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonBorrar.Click
        Dim FormE As New FormEPersonasDir

        If IsNothing(DGVBuscar.CurrentCell) = False Then
            If DGVBuscar.CurrentCell.Selected Then
                KeyBuscar = DGVBuscar.Item("IdER", DGVBuscar.CurrentCell.RowIndex).Value
                ' Answering No returns before any database work, leaving KeyBuscar set to this
                ' row.
                If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return
                Try
                    Abre_Coneccion(False)
                    Dim CMD As SqlClient.SqlCommand = New SqlClient.SqlCommand("TORVEREX_contEresultado_Eliminar", Conn)
                    CMD.CommandType = CommandType.StoredProcedure
                    Dim PM1 As New SqlClient.SqlParameter("@IdER", SqlDbType.BigInt)
                    PM1.Value = DGVBuscar.Item("IdER", DGVBuscar.CurrentCell.RowIndex).Value
                    CMD.Parameters.Add(PM1)
                    CMD.ExecuteReader()
                    ' The connection is closed before Buscar, which opens its own.
                    Cierra_Coneccion()
                    Buscar()
                Catch ex As Exception
                    Cierra_Coneccion()
                    MsgBox(ex.ToString)
                End Try
            Else
                MsgBox("Debe seleccionar un registro.")
                Exit Sub
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
    End Sub
    Private Sub ButtonUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonUp.Click
        If IsNothing(DGVBuscar.CurrentCell) = False Then
            If DGVBuscar.CurrentCell.Selected Then
                Try
                    Abre_Coneccion(False)
                    ' Moving up subtracts 3 from this line's Orden. For example, 6 becomes 3,
                    ' which sorts before a neighbour at 4 but after one at 2. The reorder
                    ' procedure then runs over the whole layout of this header.
                    Dim cmd3 As New SqlClient.SqlCommand("Update contEresultadoDet set Orden=Orden-3 where IdER=@IdER", Conn)
                    cmd3.Parameters.AddWithValue("@IdER", DGVBuscar.Item("IdER", DGVBuscar.CurrentCell.RowIndex).Value)
                    cmd3.ExecuteNonQuery()

                    Dim cmd2 As New SqlClient.SqlCommand
                    cmd2.CommandText = "exec TORVEREX_ContEResultado_Reordena @IdERCabeza"
                    cmd2.Parameters.AddWithValue("@IdERCabeza", xIdERCabeza)
                    cmd2.Connection = Conn
                    cmd2.ExecuteNonQuery()
                    Cierra_Coneccion()
                    ' The key is read after both commands, so the reload finds the moved line at
                    ' its new position and scrolls to it.
                    KeyBuscar = DGVBuscar.Item("IdER", DGVBuscar.CurrentCell.RowIndex).Value
                    Buscar()
                Catch ex As Exception
                    Cierra_Coneccion()
                    MsgBox(ex.ToString)
                End Try
            Else
                MsgBox("Debe seleccionar un registro.")
                Exit Sub
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
    End Sub
    Private Sub ButtonDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonDown.Click
        If IsNothing(DGVBuscar.CurrentCell) = False Then
            If DGVBuscar.CurrentCell.Selected Then
                Try
                    Abre_Coneccion(False)
                    ' This mirrors ButtonUp: adding 3 moves 6 to 9, past a neighbour at 8 but not
                    ' past one at 10, and then the same reorder and reselect follow.
                    Dim cmd3 As New SqlClient.SqlCommand("Update contEresultadoDet set Orden=Orden+3 where IdER=@IdER", Conn)
                    cmd3.Parameters.AddWithValue("@IdER", DGVBuscar.Item("IdER", DGVBuscar.CurrentCell.RowIndex).Value)
                    cmd3.ExecuteNonQuery()

                    Dim cmd2 As New SqlClient.SqlCommand
                    cmd2.CommandText = "exec TORVEREX_ContEResultado_Reordena @IdERCabeza"
                    cmd2.Parameters.AddWithValue("@IdERCabeza", xIdERCabeza)
                    cmd2.Connection = Conn
                    cmd2.ExecuteNonQuery()
                    Cierra_Coneccion()
                    KeyBuscar = DGVBuscar.Item("IdER", DGVBuscar.CurrentCell.RowIndex).Value
                    Buscar()
                Catch ex As Exception
                    Cierra_Coneccion()
                    MsgBox(ex.ToString)
                End Try
            Else
                MsgBox("Debe seleccionar un registro.")
                Exit Sub
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
            Exit Sub
        End If
    End Sub
    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim FrmA As New FormAAyuda
        ' VELTEVIK_LlaveActual is shared, so this replaces any key previously stored there.
        VELTEVIK_LlaveActual = "FormBContEResultado"
        ' Show is modeless, so this form stays usable while help is open.
        FrmA.Show()
    End Sub


End Class
