' Loads one stored warehouse line by id and lets the user change its quantity, price, comment,
' store and, for movement types 3 and 4, its area and item. It then writes the line back through a
' stored procedure. Load copies the shared keys first, Inicia_campos resets the boxes,
' Inicia_Usuario may disable saving, and Llena_Campos fills the boxes from the database; this
' order matters because Llena_Campos must overwrite the defaults. The total is recomputed when
' quantity or price loses focus and again before saving. The paid quantity and its linked line id
' are read at load and sent back unchanged.
Option Compare Text
Imports System.Data.SqlClient
''' <summary>
''' Edits one line of a warehouse issue (Salida Bodega and the other movement types kept in
''' bodsalidadetalle). VELTEVIK_LlaveActual brings the IdBDetalle, VELTEVIK_LlaveActual2 the
''' IdBCabeza and VELTEVIK_LlaveActual3 the movement type.
''' </summary>
Public Class FormEBodSalidaEdit

    Public MOD_AccionActual As String
    ''' <summary>
    ''' Of the copied keys, only MOD_LlaveActual2 is read later, as the header id that Grabar sends.
    ''' </summary>
    Public MOD_LlaveActual, MOD_LlaveActual2 As Object
    Public wtipoBod As String
    ''' <summary>
    ''' Set only by Inicia_campos and Llena_Campos and passed through Grabar unchanged, because no
    ''' control on the form edits them.
    ''' </summary>
    Dim wcantidadpagado As Double
    Dim widbdetpagado As Long

    Private Sub FormEBodSalidaEdit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormEBodSalidaEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Copied because the lookup dialogs overwrite the shared values.
        MOD_AccionActual = VELTEVIK_AccionActual
        MOD_LlaveActual = VELTEVIK_LlaveActual
        MOD_LlaveActual2 = VELTEVIK_LlaveActual2
        wtipoBod = VELTEVIK_LlaveActual3 & ""
        ' The id is kept as text. Llena_Campos and Grabar read it back through Val, so an empty
        ' key becomes 0.
        TxtIdBDetalle.Text = VELTEVIK_LlaveActual
        Inicia_campos()
        Inicia_Usuario()
        Llena_Campos()
    End Sub

    Private Sub Inicia_campos()
        TxtIdBDetalle.ReadOnly = True
        TxtIdRec.ReadOnly = True
        TxtNombre.ReadOnly = True
        TxtUnidad.ReadOnly = True
        TxtTotal.ReadOnly = True
        TxtBodega.ReadOnly = True
        TxtCodigoArea.ReadOnly = True
        TxtPartida.ReadOnly = True
        TxtIdDet.ReadOnly = True
        TxtIdRec.Text = ""
        TxtNombre.Text = ""
        TxtUnidad.Text = ""
        ' Zeros appear as "0" until Llena_Campos replaces them with formatted values, or stay that
        ' way when no line is loaded.
        TxtCantidad.Text = 0
        TxtPrecio.Text = 0
        TxtTotal.Text = 0
        TxtComentario.Text = ""
        TxtBodega.Text = ""
        TxtCodigoArea.Text = ""
        TxtPartida.Text = ""
        TxtIdDet.Text = 0
        wcantidadpagado = 0
        widbdetpagado = 0
        ' The price is editable only when the EditaPrecBod option equals "Si", ignoring case under
        ' Option Compare Text. Any other value, including empty text, locks it.
        TxtPrecio.ReadOnly = (Lee_Opciones("EditaPrecBod") <> "Si")
        ' Area and item apply to issues and returns (types 3 and 4), as in the budget picker.
        Dim conArea As Boolean = (wtipoBod = aTipoBod(3) Or wtipoBod = aTipoBod(4))
        ' ButtonGrabar_Click checks for an area only while TxtCodigoArea is visible, so hiding it
        ' here also removes that check.
        LabelArea.Visible = conArea
        LabelPartida.Visible = conArea
        TxtCodigoArea.Visible = conArea
        TxtPartida.Visible = conArea
        ButtonAyudaAreaPartida.Visible = conArea
    End Sub

    Private Sub Inicia_Usuario()
        ' Same module per movement type as the other warehouse line screens.
        Dim wmodulo As String = ""
        ' A type that matches no branch leaves wmodulo empty, which skips the permission check and
        ' keeps saving enabled.
        If wtipoBod = aTipoBod(3) Or wtipoBod = aTipoBod(4) Then
            wmodulo = "F5"
        ElseIf wtipoBod = aTipoBod(5) Or wtipoBod = aTipoBod(6) Then
            wmodulo = "F4"
        ElseIf wtipoBod = aTipoBod(7) Or wtipoBod = aTipoBod(8) Then
            wmodulo = "F6"
        ElseIf wtipoBod = aTipoBod(9) Then
            wmodulo = "F7"
        ElseIf wtipoBod = aTipoBod(10) Then
            wmodulo = "F8"
        End If
        ' A failed check disables only the save button. The fields stay editable.
        If wmodulo <> "" AndAlso Valida_Usuario(wmodulo, 3) = False Then ButtonGrabar.Enabled = False
    End Sub

    Private Sub Llena_Campos()
        ' An id of 0 skips the query, keeping the defaults from Inicia_campos.
        If Val(TxtIdBDetalle.Text) = 0 Then Exit Sub
        Call Abre_Coneccion(False)
        Dim cmd As New SqlCommand("exec TORVEREX_bodsalidadetalle_editar @IdBDetalle", Conn)
        cmd.Parameters.Add("@IdBDetalle", SqlDbType.BigInt).Value = CLng(Val(TxtIdBDetalle.Text))
        Dim dr As SqlDataReader = cmd.ExecuteReader()
        ' Only the first row is used. With no row, the defaults remain and both paid values stay
        ' 0.
        If dr.Read Then
            TxtIdRec.Text = IIf(DBNull.Value.Equals(dr("IdRec")), "", dr("IdRec"))
            TxtNombre.Text = IIf(DBNull.Value.Equals(dr("Nombre")), "", dr("Nombre"))
            TxtUnidad.Text = IIf(DBNull.Value.Equals(dr("Unidad")), "", dr("Unidad"))
            ' Quantity is shown with four decimals and money with two, so 2.5 becomes "2.5000" and
            ' 1250 becomes "1,250.00" under an en-US culture.
            TxtCantidad.Text = CDbl(IIf(DBNull.Value.Equals(dr("Cantidad")), 0, dr("Cantidad"))).ToString("N4")
            TxtPrecio.Text = CDbl(IIf(DBNull.Value.Equals(dr("Precio")), 0, dr("Precio"))).ToString("N2")
            TxtTotal.Text = CDbl(IIf(DBNull.Value.Equals(dr("Total")), 0, dr("Total"))).ToString("N2")
            TxtComentario.Text = IIf(DBNull.Value.Equals(dr("Comentario")), "", dr("Comentario"))
            TxtBodega.Text = IIf(DBNull.Value.Equals(dr("Bodega")), "", dr("Bodega"))
            TxtCodigoArea.Text = IIf(DBNull.Value.Equals(dr("CodigoArea")), "", dr("CodigoArea"))
            TxtPartida.Text = IIf(DBNull.Value.Equals(dr("Partida")), "", dr("Partida"))
            TxtIdDet.Text = IIf(DBNull.Value.Equals(dr("IdDet")), 0, dr("IdDet"))
            wcantidadpagado = IIf(DBNull.Value.Equals(dr("CantidadPagado")), 0, dr("CantidadPagado"))
            widbdetpagado = IIf(DBNull.Value.Equals(dr("IdBDetPagado")), 0, dr("IdBDetPagado"))
        End If
        dr.Close()
        Call Cierra_Coneccion()
    End Sub

    Private Sub Calcula()
        ' The total changes only when both boxes parse as numbers, otherwise the old total text
        ' stays. For example, 3 × 1,250.50 gives "3,751.50".
        If IsNumeric(TxtCantidad.Text) And IsNumeric(TxtPrecio.Text) Then
            TxtTotal.Text = (CDbl(TxtCantidad.Text) * CDbl(TxtPrecio.Text)).ToString("N2")
        End If
    End Sub

    Private Sub Campos_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCantidad.LostFocus, TxtPrecio.LostFocus
        Calcula()
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        ' OrElse keeps CDbl from running on non-numeric text. A quantity of 0 is rejected like an
        ' empty one.
        If Not IsNumeric(TxtCantidad.Text) OrElse CDbl(TxtCantidad.Text) = 0 Then
            MsgBox("Debe especificar cantidad.")
            Exit Sub
        End If
        If TxtBodega.Text = "" Then
            MsgBox("Debe agregar bodega.")
            Exit Sub
        End If
        ' Because this check depends on visibility, only types 3 and 4 require an area. The item
        ' is not checked separately.
        If TxtCodigoArea.Visible And TxtCodigoArea.Text = "" Then
            MsgBox("Debe especificar Area y Partida.")
            Exit Sub
        End If
        ' Recalculating here keeps the saved total in step with quantity and price even if
        ' LostFocus did not fire for the last edit.
        Calcula()
        ' A false result from Chequea_Stock stops the save. It receives the movement type, this
        ' line's id, the site, the store, the resource and the quantity.
        If Chequea_Stock(wtipoBod, Val(TxtIdBDetalle.Text), VELTEVIK_Obra, TxtBodega.Text, TxtIdRec.Text, CDbl(TxtCantidad.Text)) = False Then Exit Sub
        Grabar()
    End Sub

    Private Sub Grabar()
        Try
            Call Abre_Coneccion(False)
            Dim cmd As New SqlCommand("TORVEREX_bodsalidadetalle_Grabar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.Add("@Cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
            cmd.Parameters.Add("@Empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
            cmd.Parameters.Add("@Obra", SqlDbType.VarChar, 10).Value = VELTEVIK_Obra
            cmd.Parameters.Add("@IdBDetalle", SqlDbType.BigInt).Value = Val(TxtIdBDetalle.Text)
            cmd.Parameters.Add("@idbcabeza", SqlDbType.BigInt).Value = Val(MOD_LlaveActual2 & "")
            cmd.Parameters.Add("@idrec", SqlDbType.VarChar, 20).Value = TxtIdRec.Text
            cmd.Parameters.Add("@cantidad", SqlDbType.Money).Value = CDbl(TxtCantidad.Text)
            cmd.Parameters.Add("@precio", SqlDbType.Money).Value = CDbl(TxtPrecio.Text)
            cmd.Parameters.Add("@Total", SqlDbType.Money).Value = CDbl(TxtTotal.Text)
            cmd.Parameters.Add("@Comentario", SqlDbType.VarChar, 100).Value = TxtComentario.Text
            cmd.Parameters.Add("@codigoarea", SqlDbType.VarChar, 10).Value = TxtCodigoArea.Text
            cmd.Parameters.Add("@partida", SqlDbType.VarChar, 15).Value = TxtPartida.Text
            cmd.Parameters.Add("@IdDet", SqlDbType.BigInt).Value = Val(TxtIdDet.Text)
            cmd.Parameters.Add("@bodega", SqlDbType.VarChar, 20).Value = TxtBodega.Text
            cmd.Parameters.Add("@cantidadpagado", SqlDbType.Money).Value = wcantidadpagado
            cmd.Parameters.Add("@IdBDetPagado", SqlDbType.BigInt).Value = widbdetpagado
            cmd.Parameters.Add("@TipoBod", SqlDbType.VarChar, 20).Value = wtipoBod
            ' The output parameter returns the saved line's id, which is written to TxtIdBDetalle
            ' just before the form closes.
            Dim pAct As New SqlParameter("@IdBDetalleAct", SqlDbType.BigInt)
            pAct.Direction = ParameterDirection.Output
            cmd.Parameters.Add(pAct)
            cmd.ExecuteNonQuery()
            Call Cierra_Coneccion()
            TxtIdBDetalle.Text = pAct.Value & ""
            Close()
        Catch ex As Exception
            ' The connection is closed on the error path too. The form stays open with the entered
            ' values, and the full exception text is shown.
            Call Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonAyudaBodega_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaBodega.Click
        Dim f As New FormBObraBodegas
        ' The result global is cleared first, so closing the dialog without a choice keeps the
        ' current store.
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = VELTEVIK_Obra
        f.ShowDialog()
        If VELTEVIK_varstr1 <> "" Then TxtBodega.Text = VELTEVIK_varstr1
    End Sub

    Private Sub ButtonAyudaAreaPartida_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaAreaPartida.Click
        Dim f As New FormBAreaPartidaRec3
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        ' The picker is keyed by the site's working budget id, and Busca_IdPpto gives 0 when no
        ' site row is found.
        VELTEVIK_LlaveActual = Busca_IdPpto()
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        ' Area, item and IdDet are replaced only when an area came back, and VELTEVIK_varnum1
        ' carries the IdDet.
        If VELTEVIK_varstr1 <> "" Then
            TxtCodigoArea.Text = VELTEVIK_varstr1
            TxtPartida.Text = VELTEVIK_varstr2
            TxtIdDet.Text = VELTEVIK_varnum1
        End If
    End Sub

    Private Function Busca_IdPpto() As Long
        Dim wppto As Long = 0
        Abre_Coneccion(False)
        Dim cm As New SqlCommand("exec TORVEREX_mobras_editar @Cliente,@Empresa,@Obra", Conn)
        cm.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        cm.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        cm.Parameters.AddWithValue("@Obra", VELTEVIK_Obra)
        Dim dr As SqlDataReader = cm.ExecuteReader
        ' Only the first row is read. A missing row or a null IdPptoTrabajo both give 0.
        If dr.Read Then wppto = IIf(DBNull.Value.Equals(dr("IdPptoTrabajo")), 0, dr("IdPptoTrabajo"))
        dr.Close()
        Cierra_Coneccion()
        Return wppto
    End Function

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub
End Class
