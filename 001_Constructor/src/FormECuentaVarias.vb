' Lets the user pick accounts returned by TORVEREX_mplancuenta_BuscarImputable and add them to, or
' remove them from, a second list. Both lists are scoped by the shared client, the shared company,
' the year of VELTEVIK_Fecha and the action string copied into MOD_AccionActual. Buscar fills
' DGVBuscar from the account and name boxes, and Buscar1 fills DataGridView1 with the entries
' already saved for that scope. Saving makes one stored-procedure call per ticked row of DGVBuscar
' and deleting makes one per ticked row of DataGridView1, and both end by reloading DataGridView1
' through Buscar1. Option Compare Text makes string comparisons in this class case-insensitive.
Option Compare Text

Imports System.Data.SqlClient

Public Class FormECuentaVarias

    Public MOD_AccionActual As String
    ''' <summary>
    ''' Account number to bring into view after a reload, and zero means no positioning. Load sets
    ''' it to zero and nothing in this class changes it afterwards, so positioning happens only if
    ''' other code sets it after the form has loaded.
    ''' </summary>
    Public KeyBuscar As Long
    Public widper As Long
    Public Xdesde As String

    Private Sub FormBCuentasContables_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
    End Sub

    Private Sub FormBCuentasContables_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBCuentasContables_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' MOD_AccionActual must be copied before Buscar1 runs, because Buscar1 sends it as the
        ' @GrabaDesde filter. Inicia_campos must run before Buscar, so that the filter boxes are
        ' empty on the first search.
        MOD_AccionActual = VELTEVIK_AccionActual

        KeyBuscar = 0

        Inicia_campos()

        Buscar()

        Buscar1()
    End Sub


    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()

        Buscar1()
    End Sub

    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim Buscar As String

        ' The sixth argument is the fixed literal 'Si' and is not a parameter, so every search
        ' from this form passes the same value.
        Buscar = "exec TORVEREX_mplancuenta_BuscarImputable @Cliente,@Empresa,@Ano"
        Buscar = Buscar & ",@Cuenta"
        Buscar = Buscar & ",@Nombre"
        Buscar = Buscar & ",'Si'"

        Dim DaEntidad As New SqlDataAdapter(Buscar, Conn)
        DaEntidad.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        DaEntidad.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        DaEntidad.SelectCommand.Parameters.AddWithValue("@Ano", Year(VELTEVIK_Fecha))
        ' Both branches yield the box text, so a blank box is sent as an empty string rather than
        ' as a null.
        DaEntidad.SelectCommand.Parameters.AddWithValue("@Cuenta", IIf(TxtCuenta.Text <> "", TxtCuenta.Text, ""))
        DaEntidad.SelectCommand.Parameters.AddWithValue("@Nombre", IIf(TxtNombre.Text <> "", TxtNombre.Text, ""))
        Dim dtEntidad As New DataTable
        Dim BiEntidad As New BindingSource

        Try
            ' If Fill throws, the error is shown and dtEntidad stays empty, so the grid below is
            ' bound to a table with no rows.
            DaEntidad.Fill(dtEntidad)
            BiEntidad.DataSource = dtEntidad
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()

        ' The grid is bound straight to the DataTable. It is rebound to the BindingSource only
        ' when a key is set, so that the BindingSource's Position can move the current row.
        DGVBuscar.DataSource = BiEntidad.DataSource

        If KeyBuscar <> 0 Then
            ' Find returns -1 when no row has that Cuenta. The scroll is then skipped, because
            ' FirstDisplayedScrollingRowIndex cannot take a negative index.
            Dim buscando As Integer = BiEntidad.Find("Cuenta", KeyBuscar)
            BiEntidad.Position = buscando
            DGVBuscar.DataSource = BiEntidad
            If Not buscando < 0 Then DGVBuscar.FirstDisplayedScrollingRowIndex = buscando
        End If
        DGVBuscar.Refresh()
        ChkSeleccionaTodos.Checked = False
    End Sub

    Private Sub Buscar1()
        Abre_Coneccion(False)
        Dim Buscar As String

        Buscar = "exec TORVEREX_mplanCuentasVarias_Buscar @Cliente,@Empresa,@Ano,@GrabaDesde"

        Dim DaEntidad As New SqlDataAdapter(Buscar, Conn)
        DaEntidad.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        DaEntidad.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        DaEntidad.SelectCommand.Parameters.AddWithValue("@Ano", Year(VELTEVIK_Fecha))
        ' Concatenating with "" turns a Nothing MOD_AccionActual into an empty string, so the
        ' parameter always carries a value.
        DaEntidad.SelectCommand.Parameters.AddWithValue("@GrabaDesde", MOD_AccionActual & "")
        Dim dtEntidad As New DataTable
        Dim BiEntidad As New BindingSource

        Try
            DaEntidad.Fill(dtEntidad)
            BiEntidad.DataSource = dtEntidad
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()

        DataGridView1.DataSource = BiEntidad.DataSource

        If KeyBuscar <> 0 Then
            ' Positions the row the same way as in Buscar, matched on the Cuenta column of the
            ' saved list.
            Dim buscando As Integer = BiEntidad.Find("Cuenta", KeyBuscar)
            BiEntidad.Position = buscando
            DataGridView1.DataSource = BiEntidad
            If Not buscando < 0 Then DataGridView1.FirstDisplayedScrollingRowIndex = buscando
        End If
        DataGridView1.Refresh()
        ChkSeleccionaCtaVarias.Checked = False
    End Sub

    Private Sub Inicia_campos()
        ' The year of VELTEVIK_Fecha is the same value sent as @Ano by every query and stored
        ' procedure call in this form.
        LblAno.Text = Year(VELTEVIK_Fecha)

        TxtCuenta.Text = ""
        TxtNombre.Text = ""

        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False

        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.MultiSelect = False

    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim MiAyuda As New FormAAyuda
        ' The shared key is assigned before Show, so it already holds this value when the help
        ' form loads.
        VELTEVIK_LlaveActual = "FormBCuentasContables"
        MiAyuda.Show()
    End Sub

    Private Sub ButtonGrabarSeleccion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabarSeleccion.Click
        Dim ValorRetornado As Boolean = False
        Dim HaySeleccion As Boolean = False
        Me.Cursor = Cursors.WaitCursor
        ' An unbound checkbox cell that was never touched holds Nothing, and Nothing = True
        ' evaluates to False, so such a row counts as not ticked.
        For Registro = 0 To DGVBuscar.Rows.Count - 1
            If DGVBuscar.Rows(Registro).Cells("Selecciona").Value = True Then
                HaySeleccion = True
                Try
                    Abre_Coneccion(False)
                    ' Each ticked row opens its own connection, runs the procedure and closes the
                    ' connection again. A failure on one row is caught and the loop continues with
                    ' the rest.
                    Dim comde As New SqlCommand("TORVEREX_mplanCuentasVarias_Grabar", Conn)
                    comde.CommandType = CommandType.StoredProcedure
                    Dim IdPar As New SqlParameter("@Id", SqlDbType.VarChar, 10)
                    IdPar.Value = 0
                    comde.Parameters.Add(IdPar)
                    Dim ClientePar As New SqlParameter("@Cliente", SqlDbType.VarChar, 20)
                    ClientePar.Value = VELTEVIK_Cliente
                    comde.Parameters.Add(ClientePar)
                    Dim EmpresaPar As New SqlParameter("@Empresa", SqlDbType.VarChar, 20)
                    EmpresaPar.Value = VELTEVIK_Empresa
                    comde.Parameters.Add(EmpresaPar)
                    Dim AnoPar As New SqlParameter("@Ano", SqlDbType.BigInt)
                    AnoPar.Value = Year(VELTEVIK_Fecha)
                    comde.Parameters.Add(AnoPar)
                    Dim CuentaPar0 As New SqlParameter("@Cuenta", SqlDbType.VarChar, 20)
                    ' The account comes from the "Cuenta" column of the search grid. @Id is always
                    ' sent as 0.
                    CuentaPar0.Value = DGVBuscar.Rows(Registro).Cells("Cuenta").Value
                    comde.Parameters.Add(CuentaPar0)
                    Dim GrabaDesdePar As New SqlParameter("@GrabaDesde", SqlDbType.VarChar, 50)
                    GrabaDesdePar.Value = MOD_AccionActual
                    comde.Parameters.Add(GrabaDesdePar)
                    Dim Resp = comde.ExecuteReader()
                    Cierra_Coneccion()
                    ValorRetornado = True
                    ' The tick is cleared only when the save succeeded, so a second click
                    ' retries rows that failed.
                    DGVBuscar.Rows(Registro).Cells("Selecciona").Value = False
                Catch ex As Exception
                    MsgBox(ex.ToString)
                    Cierra_Coneccion()
                End Try
            End If
        Next
        Me.Cursor = Cursors.Default

        ' This is True if at least one row saved. The "none selected" message is shown only
        ' when no row was ticked.
        If ValorRetornado = True Then
            MsgBox("Cuentas creadas.")
        ElseIf Not HaySeleccion Then
            MsgBox("No existen cuentas seleccionadas.")
        End If
        ' Setting Checked in code does not raise Click, so the rows are left as they are. Only
        ' DataGridView1 is reloaded here, so DGVBuscar keeps its rows and any ticks left on rows
        ' that failed.
        ChkSeleccionaTodos.Checked = False
        Buscar1()
    End Sub

    Private Sub ButtonEliminarSeleccion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminarSeleccion.Click
        Dim ValorRetornado As Boolean = False
        Dim HaySeleccion As Boolean = False
        Me.Cursor = Cursors.WaitCursor
        ' Follows the same per-row open, call and close pattern as the save loop, but reads the
        ' ticks from the "Seleccion" column of the saved list.
        For Registro = 0 To DataGridView1.Rows.Count - 1
            If DataGridView1.Rows(Registro).Cells("Seleccion").Value = True Then
                HaySeleccion = True
                Try
                    Abre_Coneccion(False)
                    Dim comde As New SqlCommand("TORVEREX_mplanCuentasVarias_Eliminar", Conn)
                    comde.CommandType = CommandType.StoredProcedure
                    Dim ClientePar As New SqlParameter("@Cliente", SqlDbType.VarChar, 10)
                    ClientePar.Value = VELTEVIK_Cliente
                    comde.Parameters.Add(ClientePar)
                    Dim EmpresaPar As New SqlParameter("@Empresa", SqlDbType.VarChar, 10)
                    EmpresaPar.Value = VELTEVIK_Empresa
                    comde.Parameters.Add(EmpresaPar)
                    Dim AnoPar As New SqlParameter("@Ano", SqlDbType.BigInt)
                    AnoPar.Value = Year(VELTEVIK_Fecha)
                    comde.Parameters.Add(AnoPar)
                    Dim CuentaPar0 As New SqlParameter("@Cuenta", SqlDbType.VarChar, 20)
                    ' The account is read from the "Cuenta1" column of DataGridView1, not from
                    ' "Cuenta".
                    CuentaPar0.Value = DataGridView1.Rows(Registro).Cells("Cuenta1").Value
                    comde.Parameters.Add(CuentaPar0)
                    Dim GrabaDesdePar As New SqlParameter("@GrabaDesde", SqlDbType.VarChar, 50)
                    GrabaDesdePar.Value = MOD_AccionActual
                    comde.Parameters.Add(GrabaDesdePar)
                    Dim Resp = comde.ExecuteReader()
                    Cierra_Coneccion()
                    ValorRetornado = True
                Catch ex As Exception
                    MsgBox(ex.ToString)
                    Cierra_Coneccion()
                End Try
                ' Unlike the save loop, this clears the tick whether the delete succeeded or
                ' failed. Buscar1 then reloads the grid anyway.
                DataGridView1.Rows(Registro).Cells("Seleccion").Value = False
            End If
        Next
        Me.Cursor = Cursors.Default
        ChkSeleccionaCtaVarias.Checked = False

        ' Example: three rows are ticked, one delete fails and two succeed. The user sees one
        ' error box and then "Cuentas Eliminadas.". If all three fail, only the error boxes appear
        ' and no summary follows.
        If ValorRetornado = True Then
            MsgBox("Cuentas Eliminadas.")
        ElseIf Not HaySeleccion Then
            MsgBox("No existen cuentas seleccionadas.")
        End If

        Buscar1()
    End Sub

    Private Sub DataGridView1_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        ' Only an error on a selected current cell cancels the edit and shows the context. Because
        ' this handler is attached, other data errors pass without any message.
        If Not IsNothing(DataGridView1.CurrentCell) Then
            If DataGridView1.CurrentCell.Selected Then
                DataGridView1.CancelEdit()
                MessageBox.Show("Error happened " + e.Context.ToString())
            End If
        End If
    End Sub

    Private Sub DGVBuscar_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVBuscar.DataError
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                DGVBuscar.CancelEdit()
                MessageBox.Show("Error happened " + e.Context.ToString())
            End If
        End If
    End Sub

    ''' <summary>
    ''' This handler is bound to Click, not CheckStateChanged, so the resets to False in Buscar1
    ''' and after deleting do not touch the rows. Each row is inverted, not set to match the box,
    ''' so rows ticked by hand before the click end up unticked.
    ''' </summary>
    Private Sub ChkSeleccionaCtaVarias_CheckStateChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ChkSeleccionaCtaVarias.Click
        For Registro = 0 To DataGridView1.Rows.Count - 1
            If DataGridView1.Rows(Registro).Cells("Seleccion").Value = True Then
                DataGridView1.Rows(Registro).Cells("Seleccion").Value = False
            Else
                DataGridView1.Rows(Registro).Cells("Seleccion").Value = True
            End If
        Next
        DataGridView1.Refresh()
    End Sub

    Private Sub ChkSeleccionaTodos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkSeleccionaTodos.Click
        ' Inverts each row rather than matching the box. Example: if row A is ticked and rows B
        ' and C are not, one click leaves A unticked and B and C ticked.
        For Registro = 0 To DGVBuscar.Rows.Count - 1
            If DGVBuscar.Rows(Registro).Cells("Selecciona").Value = True Then
                DGVBuscar.Rows(Registro).Cells("Selecciona").Value = False
            Else
                DGVBuscar.Rows(Registro).Cells("Selecciona").Value = True
            End If
        Next
        DGVBuscar.Refresh()
    End Sub

End Class
