' Loads the month's reconciliation header for the account, lists the account's movement lines in
' the grid, and lets the user save the statement balance and mark or unmark selected lines.
' Llena_Cabeza sets MOD_IdCCabeza, which Lineas and Marca_Lineas both use, so after changing year
' or month the header must be reloaded before the lines are searched. Every database step opens
' and closes the shared connection itself. After any change Buscar refreshes the grid and
' recomputes the difference from the reconciled lines, whatever view is shown.
Option Compare Text

''' <summary>
''' Bank reconciliation of one account (VELTEVIK_LlaveActual Cuenta, VELTEVIK_LlaveActual2 Nombre) for one
''' month. The month's reconciliation (table ContConciliacion) keeps the statement balance; a movement
''' line is reconciled when its IdCCabeza points at it.
''' </summary>
Public Class FormEConciliacion
    Public MOD_Cuenta As String
    ''' <summary>
    ''' Id of the month's reconciliation, or 0 while none is saved; Marca_Lineas saves one first
    ''' when it is 0.
    ''' </summary>
    Public MOD_IdCCabeza As Long

    Private Sub FormEConciliacion_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormEConciliacion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_Cuenta = VELTEVIK_LlaveActual & ""
        TxtCuenta.Text = MOD_Cuenta
        TxtCuenta.Enabled = False
        LblNombre.Text = VELTEVIK_LlaveActual2 & ""
        TxtAno.Text = Year(VELTEVIK_Fecha)
        TxtMes.Text = Month(VELTEVIK_Fecha)
        ComboVer.Items.Clear()
        ComboVer.Items.Add("Pendientes")
        ComboVer.Items.Add("Conciliados")
        ComboVer.Items.Add("Todos")
        ComboVer.SelectedIndex = 2
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = True
        ' Without this permission the form stays viewable but nothing can be saved or marked.
        If Not Valida_Usuario("H7", 3) Then
            ButtonGrabar.Enabled = False
            ButtonConciliar.Enabled = False
            ButtonDesconciliar.Enabled = False
        End If
        Llena_Cabeza()
        Buscar()
    End Sub

    Private Function Fin_Mes() As Date
        Return DateSerial(Val(TxtAno.Text), Val(TxtMes.Text) + 1, 0)
    End Function

    Private Sub Llena_Cabeza()
        ' Reset first, so a month with no stored reconciliation shows balance 0 and id 0 rather
        ' than the previous month's values.
        MOD_IdCCabeza = 0
        TxtSaldoBanco.Text = 0
        Abre_Coneccion(False)
        Dim cmd As New SqlClient.SqlCommand("exec TORVEREX_contconciliacion_Editar @cliente,@empresa,@cuenta,@ano,@mes", Conn)
        cmd.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        cmd.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        cmd.Parameters.AddWithValue("@cuenta", MOD_Cuenta)
        cmd.Parameters.AddWithValue("@ano", Val(TxtAno.Text))
        cmd.Parameters.AddWithValue("@mes", Val(TxtMes.Text))
        Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader()
        If dr.Read Then
            MOD_IdCCabeza = dr.Item("IdCCabeza")
            TxtSaldoBanco.Text = IIf(DBNull.Value.Equals(dr.Item("SaldoBanco")), 0, dr.Item("SaldoBanco"))
        End If
        dr.Close()
        Cierra_Coneccion()
    End Sub

    Private Sub Buscar()
        ' Val of non-numeric text is 0, which also fails this check.
        If Val(TxtMes.Text) < 1 Or Val(TxtMes.Text) > 12 Then
            MsgBox("Mes no valido.")
            Return
        End If
        DGVBuscar.DataSource = Lineas(ComboVer.Text)
        DGVBuscar.Refresh()
        ' A second query independent of the grid's view, so the difference always counts every
        ' reconciled line.
        Calcula_Diferencia(Lineas("Conciliados"))
    End Sub

    ''' <summary>
    ''' The account's lines up to the month's end that the view Ver (Pendientes, Conciliados, Todos) lists.
    ''' </summary>
    Private Function Lineas(ByVal Ver As String) As DataTable
        Abre_Coneccion(False)
        Dim da As New SqlClient.SqlDataAdapter("exec TORVEREX_contmovtodetalle_BuscarConciliar @cliente,@empresa,@cuenta,@hasta,@IdCCabeza,@ver", Conn)
        da.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        da.SelectCommand.Parameters.AddWithValue("@cuenta", MOD_Cuenta)
        da.SelectCommand.Parameters.AddWithValue("@hasta", Fin_Mes())
        da.SelectCommand.Parameters.AddWithValue("@IdCCabeza", MOD_IdCCabeza)
        da.SelectCommand.Parameters.AddWithValue("@ver", Ver)
        Dim Tabla As New DataTable
        Try
            da.Fill(Tabla)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        Return Tabla
    End Function

    ''' <summary>
    ''' The statement balance less the book movements reconciled in this month (all of them, Tabla being the
    ''' Conciliados view, whatever view the grid shows).
    ''' </summary>
    Private Sub Calcula_Diferencia(ByVal Tabla As DataTable)
        Dim Libro As Double = 0
        For Each Fila As DataRow In Tabla.Rows
            ' Option Compare Text makes this test ignore case; Val reads empty or non-numeric
            ' amounts as 0. Example: balance 1000 and reconciled lines with Debe 300 and Haber 100
            ' give Libro 200 and a difference of 800, shown with no decimals.
            If Fila.Item("Conciliado").ToString = "Si" Then
                Libro += Val(Fila.Item("Debe").ToString) - Val(Fila.Item("Haber").ToString)
            End If
        Next
        LblDiferencia.Text = (CDbl(IIf(IsNumeric(TxtSaldoBanco.Text), TxtSaldoBanco.Text, 0)) - Libro).ToString("N0")
    End Sub

    ''' <summary>
    ''' Saves the statement balance for the account and month, sending the current id (0 when none
    ''' yet), and on success keeps the id the procedure returns so later calls refer to that header;
    ''' returns False after showing the error.
    ''' </summary>
    Private Function Grabar_Cabeza() As Boolean
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlClient.SqlCommand("TORVEREX_contconciliacion_Grabar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.Add("@IdCCabeza", SqlDbType.BigInt).Value = MOD_IdCCabeza
            cmd.Parameters.Add("@cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
            cmd.Parameters.Add("@empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
            cmd.Parameters.Add("@cuenta", SqlDbType.VarChar, 20).Value = MOD_Cuenta
            cmd.Parameters.Add("@ano", SqlDbType.Int).Value = Val(TxtAno.Text)
            cmd.Parameters.Add("@mes", SqlDbType.Int).Value = Val(TxtMes.Text)
            ' A non-numeric balance is saved as 0.
            cmd.Parameters.Add("@saldobanco", SqlDbType.Money).Value = CDbl(IIf(IsNumeric(TxtSaldoBanco.Text), TxtSaldoBanco.Text, 0))
            Dim prmAct As SqlClient.SqlParameter = cmd.Parameters.Add("@IdCCabezaAct", SqlDbType.BigInt)
            prmAct.Direction = ParameterDirection.Output
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
            MOD_IdCCabeza = prmAct.Value
            Return True
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Points every selected line at this month's reconciliation, or at none (0).
    ''' </summary>
    Private Sub Marca_Lineas(ByVal Conciliar As Boolean)
        If DGVBuscar.SelectedRows.Count = 0 Then
            MsgBox("Debe seleccionar un registro.")
            Return
        End If
        ' Lines are pointed at the header's id, so a header must exist first; if saving it fails,
        ' nothing is marked.
        If MOD_IdCCabeza = 0 Then
            If Not Grabar_Cabeza() Then Return
        End If
        Try
            Abre_Coneccion(False)
            ' One call per selected row using its IdMovtoDet cell; an error stops the loop,
            ' leaving rows before it already updated.
            For Each Fila As DataGridViewRow In DGVBuscar.SelectedRows
                Dim cmd As New SqlClient.SqlCommand("TORVEREX_contmovtodetalle_ActualizaConciliacion", Conn)
                cmd.CommandType = CommandType.StoredProcedure
                cmd.Parameters.Add("@IdMovtoDet", SqlDbType.BigInt).Value = Fila.Cells("IdMovtoDet").Value
                cmd.Parameters.Add("@IdCCabeza", SqlDbType.BigInt).Value = IIf(Conciliar, MOD_IdCCabeza, 0)
                cmd.ExecuteNonQuery()
            Next
            Cierra_Coneccion()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
        ' Runs even after an error, so the grid and difference show what was actually saved.
        Buscar()
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        ' The header is reloaded before the search because Lineas sends MOD_IdCCabeza for the year
        ' and month now typed.
        Llena_Cabeza()
        Buscar()
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        ' Refreshing recomputes the difference with the balance just saved.
        If Grabar_Cabeza() Then Buscar()
    End Sub

    Private Sub ButtonConciliar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonConciliar.Click
        Marca_Lineas(True)
    End Sub

    Private Sub ButtonDesconciliar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDesconciliar.Click
        Marca_Lineas(False)
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub
End Class
