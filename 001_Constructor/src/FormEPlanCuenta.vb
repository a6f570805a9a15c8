' Searches the year's accounts by code and name, loads the chosen account into edit boxes, and
' saves it, deletes it or opens the classifier screen for it, all through stored procedures. Each
' grid selection reads the account again from the database by its code through Lee_Cuenta.
' Lee_Cuenta opens the connection and returns a live reader, which the caller must close before
' calling Cierra_Coneccion. KeyBuscar carries the saved code into Buscar so the reloaded grid
' lands on it. In selection mode, a double-click or the Seleccionar button writes the row's code
' and name into the shared globals and closes the form.
Option Compare Text

''' <summary>
''' Chart of accounts of the year of VELTEVIK_Fecha (table PlanCuenta). Opened with VELTEVIK_AccionActual
''' "Buscar" it edits the accounts; with "Seleccionar" it also hands the chosen account back through
''' VELTEVIK_varstr1 (Cuenta) and VELTEVIK_varstr2 (Nombre).
''' </summary>
Public Class FormEPlanCuenta
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Code of the account to move to after the next Buscar. An empty string means no
    ''' repositioning.
    ''' </summary>
    Public KeyBuscar As String

    Private Sub FormEPlanCuenta_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormEPlanCuenta_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Copied once, so the global can be lent to the picker and classifier screens and then set
        ' back.
        MOD_AccionActual = VELTEVIK_AccionActual
        KeyBuscar = ""
        ' Inicia_campos fills the Si/No combos before Limpia_Cuenta selects an index in them, and
        ' it shows ButtonSeleccionar from MOD_AccionActual, so it must follow the copy above.
        Inicia_campos()
        Inicia_Usuario()
        Buscar()
    End Sub

    Private Sub Inicia_campos()
        LblAno.Text = Year(VELTEVIK_Fecha)
        TxtCuentaB.Text = ""
        TxtNombreB.Text = ""
        TxtIdCtaCont.Enabled = False
        ' Items are cleared first, so each combo holds exactly "Si" at index 0 and "No" at index
        ' 1.
        For Each Combo As ComboBox In New ComboBox() {ComboCClasificador, ComboCCResultado, ComboCDocumento}
            Combo.Items.Clear()
            Combo.Items.Add("Si")
            Combo.Items.Add("No")
        Next
        Limpia_Cuenta()
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        ButtonSeleccionar.Visible = (MOD_AccionActual = "Seleccionar")
    End Sub

    Private Sub Inicia_Usuario()
        ' Level 3 of B27 governs new and save, and level 4 governs delete. The classifier and
        ' selection buttons are not gated here.
        If Not Valida_Usuario("B27", 3) Then
            ButtonNuevo.Enabled = False
            ButtonGrabar.Enabled = False
        End If
        If Not Valida_Usuario("B27", 4) Then
            ButtonEliminar.Enabled = False
        End If
    End Sub

    Private Sub Limpia_Cuenta()
        TxtIdCtaCont.Text = 0
        TxtCuenta.Text = ""
        TxtNombre.Text = ""
        TxtCorrelativo.Text = 0
        ' Index 1 is "No", so a cleared account starts with every flag set to No.
        ComboCClasificador.SelectedIndex = 1
        ComboCCResultado.SelectedIndex = 1
        ComboCDocumento.SelectedIndex = 1
    End Sub

    Private Sub Buscar()
        Abre_Coneccion(False)
        ' The search boxes are sent as typed, and an empty box is passed as an empty string.
        Dim adapt As New SqlClient.SqlDataAdapter("exec TORVEREX_mplancuenta_Buscar @Cliente,@Empresa,@Ano,@Cuenta,@Nombre", Conn)
        adapt.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        adapt.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        adapt.SelectCommand.Parameters.AddWithValue("@Ano", Year(VELTEVIK_Fecha))
        adapt.SelectCommand.Parameters.AddWithValue("@Cuenta", TxtCuentaB.Text)
        adapt.SelectCommand.Parameters.AddWithValue("@Nombre", TxtNombreB.Text)
        Dim Source As New BindingSource
        Dim Tabla As New DataTable
        Try
            adapt.Fill(Tabla)
            Source.DataSource = Tabla
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()

        DGVBuscar.DataSource = Source
        ' Find looks in the Cuenta column. When it returns -1, the grid keeps its default
        ' position.
        If KeyBuscar <> "" Then
            Dim Index As Integer = Source.Find("Cuenta", KeyBuscar)
            If Index >= 0 Then
                Source.Position = Index
                DGVBuscar.FirstDisplayedScrollingRowIndex = Index
            End If
        End If
        DGVBuscar.Refresh()
    End Sub

    Private Sub Llena_Cuenta(ByVal wCuenta As String)
        ' The reader is opened before the boxes are cleared, and they are cleared in every case,
        ' so a code with no row leaves a blank account with id 0.
        Dim dr As SqlClient.SqlDataReader = Lee_Cuenta(wCuenta)
        Limpia_Cuenta()
        If dr.Read Then
            TxtIdCtaCont.Text = dr.Item("IdCtaCont")
            TxtCuenta.Text = Campo(dr, "Cuenta")
            TxtNombre.Text = Campo(dr, "Nombre")
            TxtCorrelativo.Text = Val(Campo(dr, "Correlativo"))
            ' Any stored value other than "Si" (matched in any case), including empty, shows as
            ' "No".
            ComboCClasificador.Text = IIf(Campo(dr, "CClasificador") = "Si", "Si", "No")
            ComboCCResultado.Text = IIf(Campo(dr, "CCResultado") = "Si", "Si", "No")
            ComboCDocumento.Text = IIf(Campo(dr, "CDocumento") = "Si", "Si", "No")
        End If
        dr.Close()
        ' Closes the connection that Lee_Cuenta opened.
        Cierra_Coneccion()
    End Sub

    ''' <summary>
    ''' The year's account of the code (no row when the plan holds none), on the connection it opens.
    ''' </summary>
    Private Function Lee_Cuenta(ByVal wCuenta As String) As SqlClient.SqlDataReader
        Abre_Coneccion(False)
        Dim cmd As New SqlClient.SqlCommand("exec TORVEREX_mplancuenta_editar @Cliente, @Empresa, @Ano, @Cuenta", Conn)
        cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        cmd.Parameters.AddWithValue("@Ano", Year(VELTEVIK_Fecha))
        cmd.Parameters.AddWithValue("@Cuenta", wCuenta)
        Return cmd.ExecuteReader()
    End Function

    ''' <summary>
    ''' The id of the year's account of the code, 0 when the plan holds none.
    ''' </summary>
    Private Function Id_Cuenta(ByVal wCuenta As String) As Long
        Dim dr As SqlClient.SqlDataReader = Lee_Cuenta(wCuenta)
        ' Only the first row is read, and Id stays 0 when none comes back.
        Dim Id As Long = 0
        If dr.Read Then Id = dr.Item("IdCtaCont")
        dr.Close()
        Cierra_Coneccion()
        Return Id
    End Function

    Private Sub DGVBuscar_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.SelectionChanged
        If IsNothing(DGVBuscar.CurrentCell) Then Exit Sub
        ' The row's code drives the reload, so the boxes show the values stored in the database
        ' rather than the grid cells.
        Llena_Cuenta(DGVBuscar.Item("Cuenta", DGVBuscar.CurrentCell.RowIndex).Value.ToString)
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        Limpia_Cuenta()
        TxtCuenta.Focus()
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        ' Or evaluates both tests, and text that is blank after Trim counts as empty.
        If TxtCuenta.Text.Trim = "" Or TxtNombre.Text.Trim = "" Then
            MsgBox("Debe ingresar Cuenta y Nombre.")
            Return
        End If
        Try
            ' The year holds one account a code (the screen loads an account by its code): Nuevo of a code
            ' the plan holds saves that account.
            If Val(TxtIdCtaCont.Text) = 0 Then TxtIdCtaCont.Text = Id_Cuenta(TxtCuenta.Text.Trim)
            ' Id_Cuenta has closed its connection by this point, so the save opens a new one.
            Abre_Coneccion(False)
            Dim comm As New SqlClient.SqlCommand("TORVEREX_mplancuenta_Grabar", Conn)
            comm.CommandType = CommandType.StoredProcedure
            comm.Parameters.Add("@Cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
            comm.Parameters.Add("@Empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
            comm.Parameters.Add("@Ano", SqlDbType.Int).Value = Year(VELTEVIK_Fecha)
            ' For example, after Nuevo with a code that already has id 57 in the year's plan, this
            ' sends 57 instead of 0.
            comm.Parameters.Add("@IdCtaCont", SqlDbType.BigInt).Value = Val(TxtIdCtaCont.Text)
            comm.Parameters.Add("@Cuenta", SqlDbType.VarChar, 20).Value = TxtCuenta.Text.Trim
            comm.Parameters.Add("@Nombre", SqlDbType.VarChar, 100).Value = TxtNombre.Text.Trim
            comm.Parameters.Add("@Correlativo", SqlDbType.BigInt).Value = Val(TxtCorrelativo.Text)
            ' The combo texts "Si" and "No" fit the Char(2) parameters.
            comm.Parameters.Add("@CClasificador", SqlDbType.Char, 2).Value = ComboCClasificador.Text
            comm.Parameters.Add("@CCResultado", SqlDbType.Char, 2).Value = ComboCCResultado.Text
            comm.Parameters.Add("@CDocumento", SqlDbType.Char, 2).Value = ComboCDocumento.Text
            Dim prmAct As SqlClient.SqlParameter = comm.Parameters.Add("@IdCtaContAct", SqlDbType.BigInt)
            prmAct.Direction = ParameterDirection.Output
            comm.ExecuteNonQuery()
            Cierra_Coneccion()
            TxtIdCtaCont.Text = prmAct.Value
            ' KeyBuscar takes the trimmed code so the grid reloads onto it. The search boxes still
            ' filter the reload, so a code outside the filter is not found.
            KeyBuscar = TxtCuenta.Text.Trim
            Buscar()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        If Val(TxtIdCtaCont.Text) = 0 Then
            MsgBox("Debe seleccionar un registro.")
            Return
        End If
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return
        ' The in-use check runs by code after the user confirms. A result of "No" stops the
        ' delete.
        If Control_Eliminacion("CuentaContable", TxtCuenta.Text) = "No" Then
            MsgBox("El registro esta en uso. No se puede eliminar.")
            Return
        End If
        Try
            Abre_Coneccion(False)
            Dim comm As New SqlClient.SqlCommand("TORVEREX_mplancuenta_Eliminar", Conn)
            comm.CommandType = CommandType.StoredProcedure
            comm.Parameters.Add("@IdCtaCont", SqlDbType.BigInt).Value = Val(TxtIdCtaCont.Text)
            comm.ExecuteNonQuery()
            Cierra_Coneccion()
            KeyBuscar = ""
            Limpia_Cuenta()
            Buscar()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonClasificador_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClasificador.Click
        ' The classifier screen needs a saved account, so an id of 0 stops here.
        If Val(TxtIdCtaCont.Text) = 0 Then
            MsgBox("Debe seleccionar un registro.")
            Return
        End If
        Dim f As New FormEPlanCtaClasif
        VELTEVIK_AccionActual = "Editar"
        ' The account id goes through VELTEVIK_LlaveActual, and the form's action is put back
        ' after the dialog closes.
        VELTEVIK_LlaveActual = Val(TxtIdCtaCont.Text)
        f.ShowDialog()
        VELTEVIK_AccionActual = MOD_AccionActual
    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Seleccionar()
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        ' Outside selection mode a double-click does nothing beyond the normal grid selection.
        If MOD_AccionActual = "Seleccionar" Then Seleccionar()
    End Sub

    Private Sub Seleccionar()
        If IsNothing(DGVBuscar.CurrentCell) Then Exit Sub
        ' If the current cell is not selected, nothing is handed back and the globals keep their
        ' values.
        If Not DGVBuscar.CurrentCell.Selected Then Exit Sub
        VELTEVIK_varstr1 = DGVBuscar.Item("Cuenta", DGVBuscar.CurrentCell.RowIndex).Value.ToString
        VELTEVIK_varstr2 = DGVBuscar.Item("Nombre", DGVBuscar.CurrentCell.RowIndex).Value.ToString
        Me.Close()
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub
End Class
