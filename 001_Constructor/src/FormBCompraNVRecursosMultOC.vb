' Load reads the order id and exchange rate, and Buscar lists candidate lines filtered by resource
' id, name and sales note number. The add button sends one save call for each selected row. Each
' call takes the quantity from the pending balance and converts the unit price with the exchange
' rate. The form closes once every selected row has been sent.
Option Compare Text
Imports System.Data.SqlClient
''' <summary>
''' Fills a purchase order from pending lines of the site's sales orders (notas de venta): the rows
''' selected in the grid are added as order lines that keep their IdNVDetalle (the sales note line, the list's IdODetalle). The caller passes
''' IdOCabeza in VELTEVIK_LlaveActual and the exchange rate in VELTEVIK_LlaveActual3.
''' </summary>
Public Class FormBCompraNVRecursosMultOC
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Purchase order header id. 0 means the order has not been saved, and adding is refused.
    ''' </summary>
    Dim widocabeza As Long
    Dim wcambio As Double

    Private Sub FormBCompraNVRecursosMultOC_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBCompraNVRecursosMultOC_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        widocabeza = Val(VELTEVIK_LlaveActual & "")
        ' A missing or non-numeric rate falls back to 1, and a zero rate is also replaced by 1
        ' below. This keeps the converted price from becoming 0 because of the rate.
        wcambio = IIf(IsNumeric(VELTEVIK_LlaveActual3), VELTEVIK_LlaveActual3, 1)
        If wcambio = 0 Then wcambio = 1
        TxtIdRec.Text = ""
        TxtNombre.Text = ""
        ' Buscar sends this through Val, so a blank box also yields 0.
        TxtNroNV.Text = "0"
        DGVBuscar.ReadOnly = True
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        ' Several lines can be selected and added in one pass.
        DGVBuscar.MultiSelect = True
        Buscar()
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim cmd As New SqlCommand("exec TORVEREX_Ventaocdetalle_SeleccionarOC @Cliente,@Empresa,@Obra,@IdRec,@Nombre,@NroNV", Conn)
        cmd.Parameters.Add("@Cliente", SqlDbType.VarChar).Value = VELTEVIK_Cliente
        cmd.Parameters.Add("@Empresa", SqlDbType.VarChar).Value = VELTEVIK_Empresa
        cmd.Parameters.Add("@Obra", SqlDbType.VarChar).Value = VELTEVIK_Obra
        cmd.Parameters.Add("@IdRec", SqlDbType.VarChar).Value = TxtIdRec.Text
        cmd.Parameters.Add("@Nombre", SqlDbType.VarChar).Value = TxtNombre.Text
        ' Val reads only a leading number, so "12abc" is sent as 12.
        cmd.Parameters.Add("@NroNV", SqlDbType.Float).Value = Val(TxtNroNV.Text)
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
    ''' Returns a cell as Double. It returns the fallback when the grid has no such column or the
    ''' cell is not numeric, such as blank or text, so a missing column does not raise an error.
    ''' </summary>
    Private Function Num(ByVal fila As DataGridViewRow, ByVal columna As String, ByVal vacio As Double) As Double
        If Not DGVBuscar.Columns.Contains(columna) Then Return vacio
        If IsNumeric(fila.Cells(columna).Value) Then Return CDbl(fila.Cells(columna).Value)
        Return vacio
    End Function

    Private Sub ButtonAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAgregar.Click
        ' Lines need a saved header to attach to.
        If widocabeza = 0 Then MsgBox("Debe grabar primero la Orden de Compra.") : Exit Sub
        If DGVBuscar.SelectedRows.Count = 0 Then MsgBox("Debe seleccionar Recurso.") : Exit Sub
        Try
            Abre_Coneccion(False)
            For Each fila As DataGridViewRow In DGVBuscar.SelectedRows
                Dim cant As Double = Num(fila, "CantSaldo", 0)
                Dim prec As Double = Num(fila, "Precio", 0)
                Dim cmd As New SqlCommand("TORVEREX_compocdetalle_GrabarNV", Conn)
                cmd.CommandType = CommandType.StoredProcedure
                cmd.Parameters.Add("@IdOCabeza", SqlDbType.BigInt).Value = widocabeza
                cmd.Parameters.Add("@IdNVDetalle", SqlDbType.BigInt).Value = Num(fila, "IdODetalle", 0)
                cmd.Parameters.Add("@IdRec", SqlDbType.VarChar, 20).Value = fila.Cells("IdRec").Value & ""
                cmd.Parameters.Add("@Cantidad", SqlDbType.Money).Value = cant
                cmd.Parameters.Add("@Precio", SqlDbType.Money).Value = prec
                ' PrecioPesos is the currency price times the rate, for example 10 × 3.5 = 35.
                ' SubTot uses the unconverted price rounded to two decimals, for example 3 × 1.111
                ' = 3.333 becomes 3.33.
                cmd.Parameters.Add("@PrecioPesos", SqlDbType.Money).Value = prec * wcambio
                cmd.Parameters.Add("@SubTot", SqlDbType.Money).Value = Math.Round(cant * prec, 2)
                ' Every added line gets the first state in aEstadoLinea.
                cmd.Parameters.Add("@EstadoLinea", SqlDbType.VarChar, 20).Value = aEstadoLinea(0)
                cmd.ExecuteNonQuery()
            Next
            ' Reached only after every selected row was sent. On an error the message is shown and
            ' the form stays open.
            Cierra_Coneccion()
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub
End Class
