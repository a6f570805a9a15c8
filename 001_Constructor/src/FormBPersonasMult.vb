' Lists the site's workers of one contract type in a grid with a checkbox column added in front,
' shares the total quantity among the checked rows, and saves one detail line per checked worker.
' Load copies the shared values into module fields before the first search, and later code reads
' only those fields and the form's boxes. Each search, each check change and the "all" button end
' in Reparte, which rewrites the quantity box from the current checks. Saving needs at least one
' checked row and a nonzero header id. A failure partway through the loop leaves earlier lines
' saved and the form open.
Option Compare Text

Imports System.Data.SqlClient

''' <summary>
''' Adds several workers at once to a piecework contract. VELTEVIK_LlaveActual is the IdTCabeza,
''' VELTEVIK_LlaveActual2 the price, VELTEVIK_LlaveActual3 the contract type of the site's workers to list
''' and VELTEVIK_varnum1 the quantity to share among the checked workers. Each checked worker gets one
''' line (TORVEREX_tratodetalleper_Grabar).
''' </summary>
Public Class FormBPersonasMult
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Zero means there is no saved contract header yet. Val turns a missing or non-numeric key
    ''' into 0, and ButtonSeleccionar then refuses to save.
    ''' </summary>
    Public MOD_IdTCabeza As Long
    Public MOD_TipoContrato As String
    ''' <summary>
    ''' Total that Reparte divides among the checked rows. Val gives 0 for a missing value, which
    ''' makes every share 0.
    ''' </summary>
    Public MOD_CantidadTotal As Double
    ''' <summary>
    ''' Checkbox column created at runtime. Marcados, the read-only loop and CellValueChanged all
    ''' find it by the Name "Sel".
    ''' </summary>
    Private ColSel As DataGridViewCheckBoxColumn

    Private Sub FormBPersonasMult_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBPersonasMult_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        MOD_IdTCabeza = Val(VELTEVIK_LlaveActual & "")
        ' Commas are removed before Val because Val stops at the first character it cannot read.
        ' For example, "1,250.5" would give 1, but "1250.5" gives 1250.5.
        TxtPrecio.Text = Val(Replace(VELTEVIK_LlaveActual2 & "", ",", ""))
        MOD_TipoContrato = VELTEVIK_LlaveActual3 & ""
        MOD_CantidadTotal = Val(VELTEVIK_varnum1 & "")
        TxtNombre.Text = ""
        TxtCantidad.Text = 0
        ColSel = New DataGridViewCheckBoxColumn
        ColSel.Name = "Sel"
        ColSel.HeaderText = "Sel."
        ' Inserted at index 0 so it is the first column. The loop below leaves it as the only
        ' editable column.
        DGVBuscar.Columns.Insert(0, ColSel)
        For Each Columna As DataGridViewColumn In DGVBuscar.Columns
            Columna.ReadOnly = (Columna.Name <> "Sel")
        Next
        ' AutoGenerateColumns is turned off before the first bind, so binding adds no column that
        ' missed the read-only pass.
        DGVBuscar.AutoGenerateColumns = False
        Buscar()
    End Sub

    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim da As New SqlDataAdapter("exec TORVEREX_mperempleados_BuscarObra @cliente,@empresa,@obra,@tipocontrato,@nombre", Conn)
        da.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        da.SelectCommand.Parameters.AddWithValue("@obra", VELTEVIK_Obra & "")
        da.SelectCommand.Parameters.AddWithValue("@tipocontrato", MOD_TipoContrato)
        da.SelectCommand.Parameters.AddWithValue("@nombre", TxtNombre.Text)
        Dim dt As New DataTable
        Try
            da.Fill(dt)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        ' Rebinding recreates the rows, so earlier checks are cleared and Reparte brings the
        ' quantity back to 0.
        DGVBuscar.DataSource = dt
        Reparte()
    End Sub

    Private Function Marcados() As List(Of DataGridViewRow)
        Dim Lista As New List(Of DataGridViewRow)
        For Each Fila As DataGridViewRow In DGVBuscar.Rows
            ' Cells never clicked hold Nothing or DBNull and count as unchecked. Any other value
            ' goes through CBool.
            If CBool(IIf(Fila.Cells("Sel").Value Is Nothing OrElse DBNull.Value.Equals(Fila.Cells("Sel").Value), False, Fila.Cells("Sel").Value)) Then Lista.Add(Fila)
        Next
        Return Lista
    End Function

    ''' <summary>
    ''' The quantity is shared evenly among the checked workers.
    ''' </summary>
    Private Sub Reparte()
        ' For example, a total of 10 with three checked rows gives each Math.Round(10 / 3, 4) =
        ' 3.3333, so the saved shares add up to 9.9999. With none checked, the box shows 0. IIf
        ' evaluates both branches, so the inner IIf keeps the divisor at 1 when n is 0.
        Dim n As Integer = Marcados().Count
        TxtCantidad.Text = IIf(n = 0, 0, Math.Round(MOD_CantidadTotal / IIf(n = 0, 1, n), 4))
    End Sub

    Private Sub DGVBuscar_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.CurrentCellDirtyStateChanged
        ' A checkbox edit stays pending until the cell is left. Committing it at once raises
        ' CellValueChanged, so the share updates on each click.
        If DGVBuscar.IsCurrentCellDirty Then DGVBuscar.CommitEdit(DataGridViewDataErrorContexts.Commit)
    End Sub

    Private Sub DGVBuscar_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBuscar.CellValueChanged
        ' Row index -1 is the header. Every other column is read-only, so only check changes and
        ' ButtonTodos' assignments reach Reparte here.
        If e.RowIndex >= 0 AndAlso e.ColumnIndex = DGVBuscar.Columns("Sel").Index Then Reparte()
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub ButtonTodos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTodos.Click
        For Each Fila As DataGridViewRow In DGVBuscar.Rows
            Fila.Cells("Sel").Value = True
        Next
        Reparte()
    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Dim Lista As List(Of DataGridViewRow) = Marcados()
        If Lista.Count = 0 Then
            MsgBox("Debe marcar al menos una persona.")
            Return
        End If
        If MOD_IdTCabeza = 0 Then
            MsgBox("Debe grabar el trato antes de agregar personas.")
            Return
        End If
        ' The boxes are read at save time, so whatever they hold then is what gets saved.
        ' Non-numeric text saves as 0.
        Dim wCantidad As Double = CDbl(IIf(IsNumeric(TxtCantidad.Text), TxtCantidad.Text, 0))
        Dim wPrecio As Double = CDbl(IIf(IsNumeric(TxtPrecio.Text), TxtPrecio.Text, 0))
        Try
            Abre_Coneccion(False)
            For Each Fila As DataGridViewRow In Lista
                ' Every checked worker gets the same quantity, price and total. The IdTDetallePer
                ' input is 0, the factor is 1, and the output id is not read.
                Dim cmd As New SqlCommand("TORVEREX_tratodetalleper_Grabar", Conn)
                cmd.CommandType = CommandType.StoredProcedure
                cmd.Parameters.Add("@IdTDetallePer", SqlDbType.BigInt).Value = 0
                cmd.Parameters.Add("@idtcabeza", SqlDbType.BigInt).Value = MOD_IdTCabeza
                cmd.Parameters.Add("@idper", SqlDbType.BigInt).Value = Fila.Cells("IdPer").Value
                cmd.Parameters.Add("@rut", SqlDbType.VarChar, 30).Value = Fila.Cells("Rut").Value & ""
                cmd.Parameters.Add("@cantidad", SqlDbType.Money).Value = wCantidad
                cmd.Parameters.Add("@precio", SqlDbType.Money).Value = wPrecio
                ' Rounded to cents, for example 3.3333 × 1500 = 4999.95.
                cmd.Parameters.Add("@total", SqlDbType.Money).Value = Math.Round(wCantidad * wPrecio, 2)
                cmd.Parameters.Add("@Factor", SqlDbType.Money).Value = 1
                cmd.Parameters.Add("@IdTDetallePerAct", SqlDbType.BigInt).Direction = ParameterDirection.Output
                cmd.ExecuteNonQuery()
            Next
            ' One connection serves all inserts. The form closes only after every line has been
            ' written.
            Cierra_Coneccion()
            Me.Close()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub
End Class
