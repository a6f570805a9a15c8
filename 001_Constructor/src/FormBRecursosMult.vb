' Lists the resources of the site's budget, filtered by code and name, with one editable quantity
' column, and saves each row with a nonzero quantity as a line of the given warehouse movement.
' Load copies the header id and movement type into fields, fills the default warehouse, and shows
' the area/item fields only for two movement types. Two lookup dialogs fill the warehouse and the
' area/item through shared variables. Saving validates the warehouse, the area, the quantities and
' the stock of every row before writing anything. It then reads each resource's price and saves
' lines one at a time, each with its own connection.
Option Compare Text
Imports System.Data.SqlClient
''' <summary>
''' Adds lines to a warehouse movement from the resources of the site's budget. Quantities are
''' typed in the Cantidad column; every row with a quantity is saved as a line in the warehouse
''' and area/item given above. VELTEVIK_LlaveActual brings the IdBCabeza and VELTEVIK_LlaveActual2
''' the movement type.
''' </summary>
Public Class FormBRecursosMult
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Movement header id. Val gives 0 when the key is missing or non-numeric.
    ''' </summary>
    Dim widbcabeza As Long
    ''' <summary>
    ''' Movement type. It is compared with aTipoBod entries and passed both to Chequea_Stock and to
    ''' the save procedure.
    ''' </summary>
    Dim xtipobod As String
    ''' <summary>
    ''' Table behind the grid. Buscar replaces it, so quantities typed before a new search are lost,
    ''' and saving reads this table rather than the grid rows.
    ''' </summary>
    Dim dtRec As DataTable

    Private Sub FormBRecursosMult_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBRecursosMult_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Copied because the lookup dialogs overwrite the shared values.
        MOD_AccionActual = VELTEVIK_AccionActual
        widbcabeza = Val(VELTEVIK_LlaveActual & "")
        xtipobod = VELTEVIK_LlaveActual2 & ""
        TxtIdRec.Text = ""
        TxtNombre.Text = ""
        TxtComentario.Text = ""
        ' The box is read-only, so after this default it changes only through the warehouse
        ' lookup.
        TxtBodega.Text = Lee_Obras(VELTEVIK_Obra, "BodegaPredet")
        TxtBodega.ReadOnly = True
        TxtCodigoArea.ReadOnly = True
        TxtPartida.ReadOnly = True
        TxtIdDet.ReadOnly = True
        TxtCodigoArea.Text = ""
        TxtPartida.Text = ""
        TxtIdDet.Text = 0
        ' Area and item apply to issues and returns (types 3 and 4).
        Dim conArea As Boolean = (xtipobod = aTipoBod(3) Or xtipobod = aTipoBod(4))
        For Each c As Control In New Control() {LabelArea, LabelPartida, LabelIdDet, TxtCodigoArea, TxtPartida, TxtIdDet, ButtonAyudaAreaPartida}
            c.Visible = conArea
        Next
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.CellSelect
        Buscar()
    End Sub

    Private Sub Buscar()
        dtRec = New DataTable
        Abre_Coneccion(False)
        ' @Clase and @NombreClase are always sent empty, so only the code and name boxes narrow
        ' the list.
        Dim da As New SqlDataAdapter("exec TORVEREX_obrapresupanalisis_VerRecursos2 @Cliente,@Empresa,@Obra,@IdRec,@Nombre,@Clase,@NombreClase", Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        da.SelectCommand.Parameters.AddWithValue("@Obra", VELTEVIK_Obra & "")
        da.SelectCommand.Parameters.AddWithValue("@IdRec", TxtIdRec.Text)
        da.SelectCommand.Parameters.AddWithValue("@Nombre", TxtNombre.Text)
        da.SelectCommand.Parameters.AddWithValue("@Clase", "")
        da.SelectCommand.Parameters.AddWithValue("@NombreClase", "")
        Try
            da.Fill(dtRec)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        ' The quantity to move is typed in this column; the others stay read-only.
        If Not dtRec.Columns.Contains("CantidadSal") Then dtRec.Columns.Add("CantidadSal", GetType(Double))
        DGVBuscar.DataSource = dtRec
        For Each col As DataGridViewColumn In DGVBuscar.Columns
            col.ReadOnly = (col.Name <> "CantidadSal")
        Next
        DGVBuscar.Columns("CantidadSal").HeaderText = "Cantidad"
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    ''' <summary>
    ''' Returns the Precio of the first row the price-list procedure gives for the resource. No row
    ''' or a null price gives 0. It opens and closes its own connection, so it is called before the
    ''' save opens one.
    ''' </summary>
    Private Function Precio_Recurso(ByVal widrec As String) As Double
        Dim wprecio As Double = 0
        Abre_Coneccion(False)
        Dim Lee As New SqlCommand("exec TORVEREX_Documentos_ListaPrecioRecurso @Cliente,@Empresa,@Obra,@IdRec", Conn)
        Lee.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        Lee.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        Lee.Parameters.AddWithValue("@Obra", VELTEVIK_Obra & "")
        Lee.Parameters.AddWithValue("@IdRec", widrec)
        Dim registro As SqlDataReader = Lee.ExecuteReader()
        If registro.Read Then wprecio = IIf(DBNull.Value.Equals(registro.Item("Precio")), 0, registro.Item("Precio"))
        registro.Close()
        Cierra_Coneccion()
        Return wprecio
    End Function

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        ' Pushes a quantity still being typed into dtRec before the rows are read.
        DGVBuscar.EndEdit()
        If TxtBodega.Text = "" Then MsgBox("Debe especificar Bodega.") : Exit Sub
        If TxtCodigoArea.Visible And TxtCodigoArea.Text = "" Then MsgBox("Debe especificar Area y Partida.") : Exit Sub
        Dim filas As New List(Of DataRow)
        For Each fila As DataRow In dtRec.Rows
            ' Empty cells are DBNull and zero means no line. Negative quantities pass this filter.
            If Not IsDBNull(fila("CantidadSal")) AndAlso CDbl(fila("CantidadSal")) <> 0 Then filas.Add(fila)
        Next
        If filas.Count = 0 Then MsgBox("Debe especificar cantidad.") : Exit Sub
        ' Every line is checked against the stock before any is saved.
        For Each fila As DataRow In filas
            ' Each row is checked alone against the chosen warehouse. One False result ends the
            ' save before any insert runs.
            If Chequea_Stock(xtipobod, 0, VELTEVIK_Obra, TxtBodega.Text, fila("IdRec") & "", CDbl(fila("CantidadSal"))) = False Then Exit Sub
        Next
        For Each fila As DataRow In filas
            ' Price is looked up per row. For example, a quantity of 2.5 at 10.333 gives a total
            ' of 25.8325, rounded to 25.83.
            Dim wprecio As Double = Precio_Recurso(fila("IdRec") & "")
            Dim wcant As Double = CDbl(fila("CantidadSal"))
            Try
                Abre_Coneccion(False)
                Dim cmd As New SqlCommand("TORVEREX_bodsalidadetalle_Grabar", Conn)
                cmd.CommandType = CommandType.StoredProcedure
                cmd.Parameters.Add("@Cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
                cmd.Parameters.Add("@Empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
                cmd.Parameters.Add("@Obra", SqlDbType.VarChar, 10).Value = VELTEVIK_Obra
                ' Sent with line id 0 and zero paid quantity. The output id is declared but not
                ' read.
                cmd.Parameters.Add("@IdBDetalle", SqlDbType.BigInt).Value = 0
                cmd.Parameters.Add("@idbcabeza", SqlDbType.BigInt).Value = widbcabeza
                cmd.Parameters.Add("@idrec", SqlDbType.VarChar, 20).Value = fila("IdRec") & ""
                cmd.Parameters.Add("@cantidad", SqlDbType.Money).Value = wcant
                cmd.Parameters.Add("@precio", SqlDbType.Money).Value = wprecio
                cmd.Parameters.Add("@Total", SqlDbType.Money).Value = Math.Round(wcant * wprecio, 2)
                cmd.Parameters.Add("@Comentario", SqlDbType.VarChar, 100).Value = TxtComentario.Text
                ' When the area fields are hidden, these go out as empty text and 0.
                cmd.Parameters.Add("@codigoarea", SqlDbType.VarChar, 10).Value = TxtCodigoArea.Text
                cmd.Parameters.Add("@partida", SqlDbType.VarChar, 15).Value = TxtPartida.Text
                cmd.Parameters.Add("@IdDet", SqlDbType.BigInt).Value = Val(TxtIdDet.Text)
                cmd.Parameters.Add("@bodega", SqlDbType.VarChar, 20).Value = TxtBodega.Text
                cmd.Parameters.Add("@cantidadpagado", SqlDbType.Money).Value = 0
                cmd.Parameters.Add("@IdBDetPagado", SqlDbType.BigInt).Value = 0
                cmd.Parameters.Add("@TipoBod", SqlDbType.VarChar, 20).Value = xtipobod
                Dim pAct As New SqlParameter("@IdBDetalleAct", SqlDbType.BigInt)
                pAct.Direction = ParameterDirection.Output
                cmd.Parameters.Add(pAct)
                cmd.ExecuteNonQuery()
                Cierra_Coneccion()
            Catch ex As Exception
                ' On error the message is shown and the loop stops. Lines already written remain,
                ' and the form stays open.
                MsgBox(ex.ToString)
                Exit Sub
            End Try
        Next
        Me.Close()
    End Sub

    Private Sub ButtonAyudaBodega_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaBodega.Click
        Dim f As New FormBObraBodegas
        ' varstr1 is cleared first, so a dialog closed without a choice leaves the warehouse box
        ' unchanged. Overwriting VELTEVIK_LlaveActual here is why Load keeps the header id in a
        ' field.
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = VELTEVIK_Obra
        f.ShowDialog()
        If VELTEVIK_varstr1 <> "" Then TxtBodega.Text = VELTEVIK_varstr1
    End Sub

    ''' <summary>
    ''' Reads IdPptoTrabajo from the site record. No row or a null value gives 0.
    ''' </summary>
    Private Function Busca_IdPpto() As Long
        Dim wppto As Long = 0
        Abre_Coneccion(False)
        Dim cm As New SqlCommand("exec TORVEREX_mobras_editar @Cliente,@Empresa,@Obra", Conn)
        cm.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        cm.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        cm.Parameters.AddWithValue("@Obra", VELTEVIK_Obra)
        Dim dr As SqlDataReader = cm.ExecuteReader
        If dr.Read Then wppto = IIf(DBNull.Value.Equals(dr("IdPptoTrabajo")), 0, dr("IdPptoTrabajo"))
        dr.Close()
        Cierra_Coneccion()
        Return wppto
    End Function

    Private Sub ButtonAyudaAreaPartida_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaAreaPartida.Click
        Dim f As New FormBAreaPartidaRec3
        ' All shared outputs are cleared before the dialog opens, so values from an earlier lookup
        ' cannot come back. The dialog receives the site's working budget id.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_LlaveActual = Busca_IdPpto()
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        ' Area, item and IdDet are taken back only when an area code was returned.
        If VELTEVIK_varstr1 <> "" Then
            TxtCodigoArea.Text = VELTEVIK_varstr1
            TxtPartida.Text = VELTEVIK_varstr2
            TxtIdDet.Text = VELTEVIK_varnum1
        End If
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub
End Class
