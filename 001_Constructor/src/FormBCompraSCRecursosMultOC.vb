' Lists the supplier's quoted lines for the current client, company and site, and writes each
' selected row as a new purchase-order line. Load copies the order id, supplier id and exchange
' rate from the VELTEVIK_ globals into fields and runs Buscar to fill the grid. ButtonAgregar then
' reads each selected row through Num and Txt and saves it with TORVEREX_compocdetalle_Grabar. Num
' and Txt look up columns of DGVBuscar, so they only make sense for rows of that grid.
Option Compare Text
Imports System.Data.SqlClient
''' <summary>
''' Fills a purchase order from quoted lines of the supplier: the rows selected in the grid are
''' added as new order lines linked to their quotation and request lines. The caller passes
''' IdOCabeza in VELTEVIK_LlaveActual, the supplier's IdPer in VELTEVIK_LlaveActual2 and the
''' exchange rate in VELTEVIK_LlaveActual3.
''' </summary>
Public Class FormBCompraSCRecursosMultOC
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Target order id; it is 0 when the caller passed nothing numeric, and ButtonAgregar refuses
    ''' to run in that case.
    ''' </summary>
    Dim widocabeza As Long
    Dim widper As Long
    Dim wcambio As Double

    Private Sub FormBCompraSCRecursosMultOC_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBCompraSCRecursosMultOC_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        ' Val reads the leading number of the text, so "" or a non-number gives 0 and "45x" gives
        ' 45.
        widocabeza = Val(VELTEVIK_LlaveActual & "")
        widper = Val(VELTEVIK_LlaveActual2 & "")
        ' A non-numeric value falls back to 1, and a numeric 0 is reset to 1 on the next line, so
        ' the converted price can never be forced to 0 by the rate.
        wcambio = IIf(IsNumeric(VELTEVIK_LlaveActual3), VELTEVIK_LlaveActual3, 1)
        If wcambio = 0 Then wcambio = 1
        TxtIdRec.Text = ""
        TxtNombre.Text = ""
        TxtClase.Text = ""
        TxtNombreClase.Text = ""
        ' Buscar sends this through Val, so a blank box also filters with 0.
        TxtNroSCObra.Text = "0"
        DGVBuscar.ReadOnly = True
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = True
        Buscar()
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    ''' <summary>
    ''' Runs the selection with the session's client, company and site, the supplier, and the four
    ''' text filters. On a database error the message is shown and the grid is bound to the empty
    ''' table. Each call binds a new table, so the user's row selection is lost.
    ''' </summary>
    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim cmd As New SqlCommand("exec TORVEREX_compscdetalle_seleccionar @Cliente,@Empresa,@Obra,@IdPer,@IdRec,@Nombre,@Clase,@NombreClase,@NroSCObra", Conn)
        cmd.Parameters.Add("@Cliente", SqlDbType.VarChar).Value = VELTEVIK_Cliente
        cmd.Parameters.Add("@Empresa", SqlDbType.VarChar).Value = VELTEVIK_Empresa
        cmd.Parameters.Add("@Obra", SqlDbType.VarChar).Value = VELTEVIK_Obra
        cmd.Parameters.Add("@IdPer", SqlDbType.BigInt).Value = widper
        cmd.Parameters.Add("@IdRec", SqlDbType.VarChar).Value = TxtIdRec.Text
        cmd.Parameters.Add("@Nombre", SqlDbType.VarChar).Value = TxtNombre.Text
        cmd.Parameters.Add("@Clase", SqlDbType.VarChar).Value = TxtClase.Text
        cmd.Parameters.Add("@NombreClase", SqlDbType.VarChar).Value = TxtNombreClase.Text
        cmd.Parameters.Add("@NroSCObra", SqlDbType.Float).Value = Val(TxtNroSCObra.Text)
        Dim da As New SqlDataAdapter(cmd)
        Dim dt As New DataTable
        Try
            da.Fill(dt)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        DGVBuscar.DataSource = dt
    End Sub

    ''' <summary>
    ''' Reads a numeric cell. An absent column, a DBNull or any non-numeric value gives the default
    ''' vacio instead of throwing.
    ''' </summary>
    Private Function Num(ByVal fila As DataGridViewRow, ByVal columna As String, ByVal vacio As Double) As Double
        If Not DGVBuscar.Columns.Contains(columna) Then Return vacio
        If IsNumeric(fila.Cells(columna).Value) Then Return CDbl(fila.Cells(columna).Value)
        Return vacio
    End Function

    ''' <summary>
    ''' Reads a text cell, giving "" for an absent column or a DBNull.
    ''' </summary>
    Private Function Txt(ByVal fila As DataGridViewRow, ByVal columna As String) As String
        If Not DGVBuscar.Columns.Contains(columna) Then Return ""
        If IsDBNull(fila.Cells(columna).Value) Then Return ""
        Return fila.Cells(columna).Value & ""
    End Function

    Private Sub ButtonAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAgregar.Click
        ' The lines are attached to the order through @idocabeza, so the order must already have
        ' an id.
        If widocabeza = 0 Then MsgBox("Debe grabar primero la Orden de Compra.") : Exit Sub
        If DGVBuscar.SelectedRows.Count = 0 Then MsgBox("Debe seleccionar Recurso.") : Exit Sub
        Try
            Abre_Coneccion(False)
            ' Each selected row is one procedure call on the shared connection, with no
            ' transaction. Rows written before an exception stay written, the message is shown and
            ' the form stays open.
            For Each fila As DataGridViewRow In DGVBuscar.SelectedRows
                Dim cant As Double = Num(fila, "Cantidad", 0)
                Dim prec As Double = Num(fila, "Precio", 0)
                Dim desc As Double = Num(fila, "DescDet", 0)
                Dim cmd As New SqlCommand("TORVEREX_compocdetalle_Grabar", Conn)
                cmd.CommandType = CommandType.StoredProcedure
                ' Always 0 here, since every selected row is sent as a new line.
                cmd.Parameters.Add("@IdODetalle", SqlDbType.BigInt).Value = 0
                cmd.Parameters.Add("@idocabeza", SqlDbType.BigInt).Value = widocabeza
                cmd.Parameters.Add("@idrec", SqlDbType.VarChar, 20).Value = Txt(fila, "IdRec")
                cmd.Parameters.Add("@uniembalaje", SqlDbType.VarChar, 20).Value = Txt(fila, "UniEmbalaje")
                ' Factor defaults to 1, not 0, when the column is missing or not numeric.
                cmd.Parameters.Add("@factor", SqlDbType.Money).Value = Num(fila, "Factor", 1)
                cmd.Parameters.Add("@cantidad", SqlDbType.Money).Value = cant
                ' Price times exchange rate; for example, 2.5 at a rate of 4 gives 10.
                cmd.Parameters.Add("@PrecioPesos", SqlDbType.Money).Value = prec * wcambio
                cmd.Parameters.Add("@precio", SqlDbType.Money).Value = prec
                cmd.Parameters.Add("@descdet", SqlDbType.Money).Value = desc
                ' Subtotal after the percentage discount, rounded to 2 decimals. For example, 10
                ' units at 2.5 with DescDet 20 give 10 × 2.5 × 0.8 = 20.00. A missing discount
                ' counts as 0. Math.Round rounds halves to even, so 0.125 becomes 0.12.
                cmd.Parameters.Add("@subtot", SqlDbType.Money).Value = Math.Round(cant * prec * (1 - desc / 100), 2)
                cmd.Parameters.Add("@notas", SqlDbType.VarChar, 60).Value = Txt(fila, "Notas")
                ' Every new line takes the first entry of aEstadoLinea as its state.
                cmd.Parameters.Add("@EstadoLinea", SqlDbType.VarChar, 20).Value = aEstadoLinea(0)
                cmd.Parameters.Add("@IdSDetalle", SqlDbType.BigInt).Value = Num(fila, "IdSDetalle", 0)
                ' Links to the request line and the quotation line; a missing id is sent as 0.
                cmd.Parameters.Add("@IdSCotDetalle", SqlDbType.BigInt).Value = Num(fila, "IdSCotDetalle", 0)
                cmd.Parameters.Add("@CodArea", SqlDbType.VarChar, 15).Value = Txt(fila, "CodArea")
                cmd.Parameters.Add("@NomArea", SqlDbType.VarChar, 50).Value = Txt(fila, "NomArea")
                cmd.Parameters.Add("@CodPartida", SqlDbType.VarChar, 20).Value = Txt(fila, "CodPartida")
                cmd.Parameters.Add("@NomPartida", SqlDbType.VarChar, 100).Value = Txt(fila, "NomPartida")
                Dim pAct As New SqlParameter("@IdODetalleAct", SqlDbType.BigInt)
                pAct.Direction = ParameterDirection.Output
                cmd.Parameters.Add(pAct)
                cmd.ExecuteNonQuery()
            Next
            Cierra_Coneccion()
            ' Reached only after every selected row has been saved.
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub
End Class
