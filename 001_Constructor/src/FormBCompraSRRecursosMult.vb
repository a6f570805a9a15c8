' Lists the site's pending request lines through TORVEREX_compsrdetalle_seleccionar, with an empty
' mode, and writes each selected row as a new line of the quotation request given at Load. Load
' stores the quotation id and runs Buscar to fill the grid from the filter boxes. ButtonAgregar
' reads each selected row with Num and Txt and calls TORVEREX_compscdetalle_Grabar once per row.
' No price or discount is sent: only the resource, packing unit, factor, pending quantity, notes
' and the request-line link.
Option Compare Text
Imports System.Data.SqlClient
''' <summary>
''' Fills a quotation request from pending lines of the site's resource requests: the rows
''' selected in the grid are added as new quotation lines linked to their request lines. The
''' caller passes IdSCotCabeza in VELTEVIK_LlaveActual.
''' </summary>
Public Class FormBCompraSRRecursosMult
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Target quotation id; Val turns a blank or non-number into 0, which blocks ButtonAgregar.
    ''' </summary>
    Dim widscotcabeza As Long

    Private Sub FormBCompraSRRecursosMult_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBCompraSRRecursosMult_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        widscotcabeza = Val(VELTEVIK_LlaveActual & "")
        TxtIdRec.Text = ""
        TxtNombre.Text = ""
        TxtClase.Text = ""
        TxtNombreClase.Text = ""
        ' Buscar passes this through Val, so a blank box also filters with 0.
        TxtNroSRObra.Text = "0"
        DGVBuscar.ReadOnly = True
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = True
        Buscar()
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    ''' <summary>
    ''' On a database error the message is shown and the grid gets the empty table. Every call
    ''' rebinds a new table, which clears the current selection.
    ''' </summary>
    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim cmd As New SqlCommand("exec TORVEREX_compsrdetalle_seleccionar @Cliente,@Empresa,@Obra,@Modo,@IdRec,@Nombre,@Clase,@NombreClase,@NroSRObra", Conn)
        cmd.Parameters.Add("@Cliente", SqlDbType.VarChar).Value = VELTEVIK_Cliente
        cmd.Parameters.Add("@Empresa", SqlDbType.VarChar).Value = VELTEVIK_Empresa
        cmd.Parameters.Add("@Obra", SqlDbType.VarChar).Value = VELTEVIK_Obra
        ' Sent empty, whereas the purchase-order variant sends the first two letters of its
        ' caller's mode.
        cmd.Parameters.Add("@Modo", SqlDbType.VarChar).Value = ""
        cmd.Parameters.Add("@IdRec", SqlDbType.VarChar).Value = TxtIdRec.Text
        cmd.Parameters.Add("@Nombre", SqlDbType.VarChar).Value = TxtNombre.Text
        cmd.Parameters.Add("@Clase", SqlDbType.VarChar).Value = TxtClase.Text
        cmd.Parameters.Add("@NombreClase", SqlDbType.VarChar).Value = TxtNombreClase.Text
        cmd.Parameters.Add("@NroSRObra", SqlDbType.Float).Value = Val(TxtNroSRObra.Text)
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
    ''' An absent column, a DBNull or any non-numeric value gives the default vacio rather than an
    ''' exception.
    ''' </summary>
    Private Function Num(ByVal fila As DataGridViewRow, ByVal columna As String, ByVal vacio As Double) As Double
        If Not DGVBuscar.Columns.Contains(columna) Then Return vacio
        If IsNumeric(fila.Cells(columna).Value) Then Return CDbl(fila.Cells(columna).Value)
        Return vacio
    End Function

    ''' <summary>
    ''' An absent column or a DBNull reads as "".
    ''' </summary>
    Private Function Txt(ByVal fila As DataGridViewRow, ByVal columna As String) As String
        If Not DGVBuscar.Columns.Contains(columna) Then Return ""
        If IsDBNull(fila.Cells(columna).Value) Then Return ""
        Return fila.Cells(columna).Value & ""
    End Function

    Private Sub ButtonAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAgregar.Click
        ' The new lines hang off @idscotcabeza, so the quotation must already be saved.
        If widscotcabeza = 0 Then MsgBox("Debe grabar primero la Solicitud de Cotización.") : Exit Sub
        If DGVBuscar.SelectedRows.Count = 0 Then MsgBox("Debe seleccionar Recurso.") : Exit Sub
        Try
            Abre_Coneccion(False)
            ' One procedure call per selected row with no transaction: rows saved before an
            ' exception remain, the message is shown and the form stays open.
            For Each fila As DataGridViewRow In DGVBuscar.SelectedRows
                Dim cmd As New SqlCommand("TORVEREX_compscdetalle_Grabar", Conn)
                cmd.CommandType = CommandType.StoredProcedure
                ' Always 0, since every selected row is sent as a new quotation line.
                cmd.Parameters.Add("@IdSCotDetalle", SqlDbType.BigInt).Value = 0
                cmd.Parameters.Add("@idscotcabeza", SqlDbType.BigInt).Value = widscotcabeza
                cmd.Parameters.Add("@idrec", SqlDbType.VarChar, 20).Value = Txt(fila, "IdRec")
                cmd.Parameters.Add("@uniembalaje", SqlDbType.VarChar, 20).Value = Txt(fila, "UniEmbalaje")
                ' A missing or non-numeric factor becomes 1, so it never zeroes the line.
                cmd.Parameters.Add("@factor", SqlDbType.Money).Value = Num(fila, "Factor", 1)
                ' The quantity quoted is the request's pending balance CantSaldo; a blank cell
                ' gives 0.
                cmd.Parameters.Add("@cantidad", SqlDbType.Money).Value = Num(fila, "CantSaldo", 0)
                cmd.Parameters.Add("@notas", SqlDbType.VarChar, 60).Value = Txt(fila, "Notas")
                ' Link back to the originating request line, or 0 when the column is absent.
                cmd.Parameters.Add("@idsdetalle", SqlDbType.BigInt).Value = Num(fila, "IdSDetalle", 0)
                Dim pAct As New SqlParameter("@IdSCotDetalleAct", SqlDbType.BigInt)
                pAct.Direction = ParameterDirection.Output
                cmd.Parameters.Add(pAct)
                cmd.ExecuteNonQuery()
            Next
            Cierra_Coneccion()
            ' Closes only after all selected rows were written.
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub
End Class
