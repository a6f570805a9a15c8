' Lists the alternate-chart rows of one year and one type in a grid, shows the selected row in
' edit boxes, and saves or deletes one row at a time through stored procedures. MOD_Tipo is fixed
' at Load and sent with every search and save, so both calls always name the mode the form was
' opened in. KeyBuscar links a save to the refresh that follows it. Grabar stores the returned id,
' and Buscar rebinds the grid and moves to that row, while Eliminar resets the id to 0 so the
' reload keeps no position. The account picker hands its choice back through VELTEVIK_varstr1 and
' VELTEVIK_varstr2.
Option Compare Text

''' <summary>
''' Alternate chart of the year of VELTEVIK_Fecha (table PlanCtaIFRS): each code of the alternate chart
''' is tied to an account of the local chart. Opened with VELTEVIK_AccionActual "Plan" it keeps the IFRS
''' chart; opened without it (report configuration) it keeps the chart the accounting reports use.
''' </summary>
Public Class FormEPlanCtaIFRS
    Public MOD_AccionActual As String
    Public MOD_Tipo As String
    ''' <summary>
    ''' Id of the row to move to after the next Buscar. 0 means no repositioning.
    ''' </summary>
    Public KeyBuscar As Long

    Private Sub FormEPlanCtaIFRS_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormEPlanCtaIFRS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual & ""
        ' Only "Plan" (in any case, under Option Compare Text) gives IFRS. Any other action gives
        ' Reporte, and so does a Nothing global, which becomes "".
        MOD_Tipo = IIf(MOD_AccionActual = "Plan", "IFRS", "Reporte")
        Me.Text = IIf(MOD_Tipo = "IFRS", "Plan de Cuentas IFRS", "Configuracion de Reportes Contables")
        LblTxtCuentaIFRS.Text = IIf(MOD_Tipo = "IFRS", "Cuenta IFRS", "Linea Reporte")
        ' The label shows the year only. Every query reads Year(VELTEVIK_Fecha) again rather than
        ' this label.
        LblAno.Text = Year(VELTEVIK_Fecha)
        TxtIdCtaIFRS.Enabled = False
        KeyBuscar = 0
        ' Limpia runs before the grid is bound. Once rows are bound, a current row can raise
        ' SelectionChanged, which refills these boxes.
        Limpia()
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        ' Without level 3 of B30 the form only views rows, with new, save and delete all disabled.
        If Not Valida_Usuario("B30", 3) Then
            ButtonNuevo.Enabled = False
            ButtonGrabar.Enabled = False
            ButtonEliminar.Enabled = False
        End If
        Buscar()
    End Sub

    Private Sub Limpia()
        TxtIdCtaIFRS.Text = 0
        TxtCuentaIFRS.Text = ""
        TxtNombre.Text = ""
        TxtCuenta.Text = ""
        LblNombreCuenta.Text = ""
    End Sub

    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim adapt As New SqlClient.SqlDataAdapter("exec TORVEREX_mplanctaifrs_Buscar @Cliente,@Empresa,@Ano,@Tipo", Conn)
        adapt.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        adapt.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        adapt.SelectCommand.Parameters.AddWithValue("@Ano", Year(VELTEVIK_Fecha))
        adapt.SelectCommand.Parameters.AddWithValue("@Tipo", MOD_Tipo)
        Dim Source As New BindingSource
        Dim Tabla As New DataTable
        ' If the fill fails, the error is shown and the source is bound with no data, so the grid
        ' is emptied rather than left with old rows.
        Try
            adapt.Fill(Tabla)
            Source.DataSource = Tabla
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        DGVBuscar.DataSource = Source
        If KeyBuscar <> 0 Then
            ' Find looks in the IdCtaIFRS column and returns -1 when the id is absent, and then
            ' the grid keeps the position binding gave it.
            Dim Index As Integer = Source.Find("IdCtaIFRS", KeyBuscar)
            If Index >= 0 Then
                Source.Position = Index
                DGVBuscar.FirstDisplayedScrollingRowIndex = Index
            End If
        End If
        DGVBuscar.Refresh()
    End Sub

    Private Sub DGVBuscar_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.SelectionChanged
        ' CurrentCell is Nothing while the grid has no rows, and the boxes then keep their values.
        If IsNothing(DGVBuscar.CurrentCell) Then Exit Sub
        Dim Fila As Integer = DGVBuscar.CurrentCell.RowIndex
        ' Each cell goes through ToString, so a null value shows as empty text.
        TxtIdCtaIFRS.Text = DGVBuscar.Item("IdCtaIFRS", Fila).Value.ToString
        TxtCuentaIFRS.Text = DGVBuscar.Item("CuentaIFRS", Fila).Value.ToString
        TxtNombre.Text = DGVBuscar.Item("Nombre", Fila).Value.ToString
        TxtCuenta.Text = DGVBuscar.Item("Cuenta", Fila).Value.ToString
        LblNombreCuenta.Text = DGVBuscar.Item("NombreCuenta", Fila).Value.ToString
    End Sub

    Private Sub ButtonAyudaCuenta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCuenta.Click
        Dim f As New FormBCuentasContables
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        ' Puts this form's action back into the global that selection mode overwrote.
        VELTEVIK_AccionActual = MOD_AccionActual
        If VELTEVIK_varstr1 <> "" Then
            TxtCuenta.Text = VELTEVIK_varstr1
            LblNombreCuenta.Text = VELTEVIK_varstr2
        End If
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        ' Nuevo only clears the boxes, and setting TxtIdCtaIFRS to 0 there is what makes the next
        ' save send id 0.
        Limpia()
        TxtCuentaIFRS.Focus()
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        ' Or evaluates both tests. The message uses the label caption, so it reads "Cuenta IFRS"
        ' or "Linea Reporte" according to the mode.
        If TxtCuentaIFRS.Text.Trim = "" Or TxtNombre.Text.Trim = "" Then
            MsgBox("Debe ingresar " & LblTxtCuentaIFRS.Text & " y Nombre.")
            Return
        End If
        Try
            Abre_Coneccion(False)
            Dim comm As New SqlClient.SqlCommand("TORVEREX_mplanctaifrs_Grabar", Conn)
            comm.CommandType = CommandType.StoredProcedure
            ' Val gives 0 after Nuevo and the row's id after a grid selection. TxtCuenta may be
            ' empty, since only the code and name are checked.
            comm.Parameters.Add("@IdCtaIFRS", SqlDbType.BigInt).Value = Val(TxtIdCtaIFRS.Text)
            comm.Parameters.Add("@Cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
            comm.Parameters.Add("@Empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
            comm.Parameters.Add("@Ano", SqlDbType.Int).Value = Year(VELTEVIK_Fecha)
            comm.Parameters.Add("@Tipo", SqlDbType.VarChar, 10).Value = MOD_Tipo
            comm.Parameters.Add("@CuentaIFRS", SqlDbType.VarChar, 20).Value = TxtCuentaIFRS.Text.Trim
            comm.Parameters.Add("@Nombre", SqlDbType.VarChar, 100).Value = TxtNombre.Text.Trim
            comm.Parameters.Add("@Cuenta", SqlDbType.VarChar, 20).Value = TxtCuenta.Text.Trim
            Dim prmAct As SqlClient.SqlParameter = comm.Parameters.Add("@IdCtaIFRSAct", SqlDbType.BigInt)
            prmAct.Direction = ParameterDirection.Output
            comm.ExecuteNonQuery()
            Cierra_Coneccion()
            ' The output id becomes KeyBuscar, so the rebound grid scrolls to the saved row.
            KeyBuscar = prmAct.Value
            Buscar()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        ' An id of 0 means no row is loaded, as after Load with no rows, after Nuevo or after a
        ' delete.
        If Val(TxtIdCtaIFRS.Text) = 0 Then
            MsgBox("Debe seleccionar un registro.")
            Return
        End If
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return
        Try
            Abre_Coneccion(False)
            Dim comm As New SqlClient.SqlCommand("TORVEREX_mplanctaifrs_Eliminar", Conn)
            comm.CommandType = CommandType.StoredProcedure
            comm.Parameters.Add("@IdCtaIFRS", SqlDbType.BigInt).Value = Val(TxtIdCtaIFRS.Text)
            comm.ExecuteNonQuery()
            Cierra_Coneccion()
            ' KeyBuscar is reset and the boxes are cleared before reloading, so the search does
            ' not look for the removed id.
            KeyBuscar = 0
            Limpia()
            Buscar()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub
End Class
