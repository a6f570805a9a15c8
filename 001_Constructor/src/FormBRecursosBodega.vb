' Lets a user search recursos through TORVEREX_bodsalidadetalle_VerRecursos and save one of them
' as a new detail line for the id the caller passed in. Load reads the caller's context from
' shared VELTEVIK_ globals. Buscar fills DGVBuscar using the filter boxes, and Seleccionar copies
' the chosen row into the edit panel and remembers its id and quantity. ButtonGrabar_Click then
' validates, checks stock, calls Grabar and searches again so the grid returns to the same row.
' Option Compare Text makes every string comparison here case-insensitive, including the aTipoBod
' tests.
Option Compare Text

Imports System.Data.SqlClient

Public Class FormBRecursosBodega

    ''' <summary>
    ''' Copy of the action the caller put in VELTEVIK_AccionActual, taken at load before the picker
    ''' buttons overwrite that global with "Seleccionar".
    ''' </summary>
    Public MOD_AccionActual As String
    Public xtipobod As String
    Public xdesde As String

    ''' <summary>
    ''' IdBDetalle of the last selected row, 0 until a row is selected; Buscar uses it to put the
    ''' grid back on that row after a refresh.
    ''' </summary>
    Public KeyBuscar As Long
    ''' <summary>
    ''' Saldo of the selected row after N2 rounding, e.g. 12.5 becomes "12.50" and reads back as
    ''' 12.5; Grabar compares the entered quantity with it to decide how to value the total.
    ''' </summary>
    Private wSaldo As Double

    Private Sub FormBRecursosBodega_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    Private Sub FormBRecursosBodega_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    ''' <summary>
    ''' Reads the shared VELTEVIK_ values that the calling screen sets before opening this form.
    ''' Inicia_campos clears TxtObra, TxtIdRecibe and TxtObraDestino, so every assignment from those
    ''' globals has to come after it, or it would be wiped out.
    ''' </summary>
    Private Sub FormBRecursosBodega_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        MOD_AccionActual = VELTEVIK_AccionActual
        xdesde = VELTEVIK_LlaveActual5

        KeyBuscar = 0

        Inicia_campos()

        TxtIdBCabeza1.Text = VELTEVIK_LlaveActual

        xtipobod = VELTEVIK_LlaveActual3

        TxtObra.Text = VELTEVIK_Obra

        ' Only these two types set extra filters: aTipoBod(8) filters by receiver and sends
        ' aTipoBod(7), and aTipoBod(10) filters by destination and sends aTipoBod(9). Any other
        ' type leaves TipoBod empty and IdRecibe at "0".
        If xtipobod = aTipoBod(8) Then
            TxtIdRecibe.Text = VELTEVIK_LlaveActual2
            TxtTipoBod.Text = aTipoBod(7)
        ElseIf xtipobod = aTipoBod(10) Then
            TxtObraDestino.Text = VELTEVIK_LlaveActual4
            TxtTipoBod.Text = aTipoBod(9)
        End If

        ' When no receiver was set the text is still "0", so Val gives 0 and the lookup runs with
        ' 0.
        TxtRecibe.Text = Nombre_de_Persona(CLng(Val(TxtIdRecibe.Text)))

        ' KeyBuscar is 0 here, so the first search does no repositioning.
        Buscar()

    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click

        Buscar()

    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click

        Seleccionar()

    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick

        Seleccionar()

    End Sub

    ''' <summary>
    ''' Runs the search procedure with the client, company and obra globals plus every filter box,
    ''' then shows the result. When KeyBuscar is set, it rebinds through the BindingSource so the
    ''' current row can move to that id.
    ''' </summary>
    Private Sub Buscar()

        Abre_Coneccion(False)

        Dim q As String = "exec TORVEREX_bodsalidadetalle_VerRecursos @Cliente,@Empresa,@Obra"
        q = q & ",@IdRec"
        q = q & ",@Nombre"
        q = q & ",@Clase"
        q = q & ",@NombreClase"
        q = q & ",@IdRecibe"
        q = q & ",@TipoBod"
        q = q & ",@ObraDestino"


        ' The command text names each parameter, so values are matched by name and the order of
        ' the AddWithValue calls below does not matter.
        Dim Sdat1 As SqlDataAdapter = New SqlDataAdapter(q, Conn)
        Dim bs As BindingSource = New BindingSource
        Dim Data1 As DataTable = New DataTable
        Sdat1.SelectCommand.CommandTimeout = 1000

        Sdat1.SelectCommand.Parameters.AddWithValue("@Cliente", "" & VELTEVIK_Cliente)
        Sdat1.SelectCommand.Parameters.AddWithValue("@Empresa", "" & VELTEVIK_Empresa)
        Sdat1.SelectCommand.Parameters.AddWithValue("@Obra", "" & VELTEVIK_Obra)
        Sdat1.SelectCommand.Parameters.AddWithValue("@IdRec", IIf(TxtIdRec.Text <> "", TxtIdRec.Text, ""))
        Sdat1.SelectCommand.Parameters.AddWithValue("@Nombre", IIf(TxtNombre.Text <> "", TxtNombre.Text, ""))
        Sdat1.SelectCommand.Parameters.AddWithValue("@Clase", IIf(TxtClase.Text <> "", TxtClase.Text, ""))
        Sdat1.SelectCommand.Parameters.AddWithValue("@NombreClase", IIf(TxtNombreClase.Text <> "", TxtNombreClase.Text, ""))
        ' The comparison converts the text to a number, so "0" sends the number 0 and any other id
        ' is sent as text.
        Sdat1.SelectCommand.Parameters.AddWithValue("@IdRecibe", IIf(TxtIdRecibe.Text <> 0, TxtIdRecibe.Text, 0))
        Sdat1.SelectCommand.Parameters.AddWithValue("@TipoBod", IIf(TxtTipoBod.Text <> "", TxtTipoBod.Text, ""))
        Sdat1.SelectCommand.Parameters.AddWithValue("@ObraDestino", IIf(TxtObraDestino.Text <> "", TxtObraDestino.Text, ""))

        Try
            ' On failure the message is shown and bs.DataSource stays unset, so the grid is bound
            ' to nothing below and empties.
            Sdat1.Fill(Data1)
            bs.DataSource = Data1
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        Cierra_Coneccion()

        DGVBuscar.DataSource = bs.DataSource
        DGVBuscar.Refresh()

        ' The grid is rebound to the BindingSource itself so the Position set from Find becomes
        ' its current row; it only scrolls when Find returned an index of 0 or more.
        If KeyBuscar <> 0 Then
            Dim i As Integer = bs.Find("IdBDetalle", KeyBuscar)
            bs.Position = i
            DGVBuscar.DataSource = bs
            If i >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = i
            End If
        End If


    End Sub

    ''' <summary>
    ''' Resets the filter and display boxes, sets single full-row selection and applies the option
    ''' and label settings; Load calls it before writing the caller's values.
    ''' </summary>
    Private Sub Inicia_campos()

        TxtNombre.Text = ""
        TxtIdRec.Text = ""
        TxtClase.Text = ""
        TxtNombreClase.Text = ""
        TxtObra.Text = ""
        TxtObraDestino.Text = ""
        TxtRecibe.Text = ""
        ' Kept as "0", not empty, because Buscar compares this text with the number 0 and an empty
        ' string could not be converted.
        TxtIdRecibe.Text = 0
        TxtTipoBod.Text = ""
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False

        ' TxtPrecio1 is editable only when the option reads "Si", compared case-insensitively; any
        ' other value locks it.
        If Lee_Opciones("EditaPrecBod") = "Si" Then
            TxtPrecio1.ReadOnly = False
        Else
            TxtPrecio1.ReadOnly = True
        End If

        LabelObra.Text = VELTEVIK_NombreCR.Trim
        LabelObraOrigen.Text = RTrim(VELTEVIK_NombreCR.Trim) & " Origen"

        Label12.Text = VELTEVIK_AliasBodega
        ' This runs before the first Buscar, so it renames only the columns already defined on the
        ' grid whose DataPropertyName is Bodega.
        For Each Col As DataGridViewColumn In DGVBuscar.Columns
            If Col.DataPropertyName = "Bodega" Then
                Col.HeaderText = VELTEVIK_AliasBodega
            End If
        Next


    End Sub

    ''' <summary>
    ''' Copies the selected row into the edit fields, records its IdBDetalle in KeyBuscar and its
    ''' saldo in wSaldo, and enables PanelGrabar. Without a current, selected cell it only shows a
    ''' message.
    ''' </summary>
    Private Sub Seleccionar()

        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                TxtIdBDetPagado1.Text = DGVBuscar.Item("IdBDetalle", DGVBuscar.CurrentCell.RowIndex).Value
                TxtIdRec1.Text = DGVBuscar.Item("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
                TxtNombre1.Text = DGVBuscar.Item("Nombre", DGVBuscar.CurrentCell.RowIndex).Value
                TxtUnidad1.Text = DGVBuscar.Item("Unidad", DGVBuscar.CurrentCell.RowIndex).Value
                ' For type aTipoBod(10) the bodega is left empty, so ButtonGrabar_Click refuses to
                ' save until one is picked with ButtonAyudaBodega.
                If xtipobod = aTipoBod(10) Then
                    TxtBodega1.Text = ""
                Else
                    TxtBodega1.Text = DGVBuscar.Item("Bodega", DGVBuscar.CurrentCell.RowIndex).Value
                End If
                TxtCantidad1.Text = DGVBuscar.Item("Saldo", DGVBuscar.CurrentCell.RowIndex).Value
                TxtPrecio1.Text = DGVBuscar.Item("Precio", DGVBuscar.CurrentCell.RowIndex).Value
                TxtTotal1.Text = DGVBuscar.Item("Total", DGVBuscar.CurrentCell.RowIndex).Value
                TxtComentario1.Text = ""

                KeyBuscar = DGVBuscar.Item("IdBDetalle", DGVBuscar.CurrentCell.RowIndex).Value


                PanelGrabar.Enabled = True

                ' Formatting follows the current culture: a saldo of 12.5 shows "12.50" and a
                ' price of 1234.6 is rounded to 1,235. Grabar therefore works with the rounded
                ' price, and wSaldo is read back from the formatted quantity.
                TxtCantidad1.Text = CDbl(TxtCantidad1.Text).ToString("N2")
                TxtPrecio1.Text = CDbl(TxtPrecio1.Text).ToString("N0")
                TxtTotal1.Text = CDbl(TxtTotal1.Text).ToString("N2")
                wSaldo = CDbl(TxtCantidad1.Text)
            Else
                MsgBox("Debe seleccionar Recurso.")
            End If
        Else
            MsgBox("Debe seleccionar Recurso.")
        End If

    End Sub

    Private Sub ButtonAyudaClase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaClase.Click

        Dim Formulario_Ayuda As New FormERecursosClase

        ' Picker dialogs return their choice through VELTEVIK_varstr1. Clearing it first means the
        ' field ends up empty if the dialog sets nothing. VELTEVIK_AccionActual is shared; Load already
        ' copied the caller's value into MOD_AccionActual.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        Formulario_Ayuda.ShowDialog()
        TxtClase.Text = VELTEVIK_varstr1

    End Sub

    ''' <summary>
    ''' The chosen destination only changes the filter; a new search waits for ButtonBuscar.
    ''' </summary>
    Private Sub ButtonAyudaObraDestino_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaObraDestino.Click

        Dim Formulario_Ayuda As New FormBObras

        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        Formulario_Ayuda.ShowDialog()
        TxtObraDestino.Text = VELTEVIK_varstr1

    End Sub

    ''' <summary>
    ''' Checks run in order (quantity, unit, bodega, then Chequea_Stock), and any failure stops
    ''' before saving. After a save the panel is disabled and the search repeats, returning to the
    ''' row in KeyBuscar.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click

        ' OrElse keeps an empty box from reaching the numeric comparison; "0.00" converts to 0 and
        ' is rejected too.
        If TxtCantidad1.Text = "" OrElse TxtCantidad1.Text = 0 Then
            MsgBox("Debe especificar cantidad.")
            Exit Sub
        End If

        If TxtUnidad1.Text = "" Then
            MsgBox("Debe especificar Unidad.")
            Exit Sub
        End If

        If TxtBodega1.Text = "" Then
            MsgBox("Debe especificar Bodega.")
            Exit Sub
        End If

        Dim xstock As Boolean
        ' Stock is checked for the session's obra, the chosen bodega and recurso, and the entered
        ' quantity; a False result ends the click without saving.
        xstock = Chequea_Stock(xtipobod, 0, VELTEVIK_Obra, TxtBodega1.Text, TxtIdRec1.Text, CDbl(TxtCantidad1.Text))
        If Not xstock Then
            Exit Sub
        End If


        Grabar()

        PanelGrabar.Enabled = False

        Buscar()

    End Sub

    ''' <summary>
    ''' Calls the save procedure with the session keys, the id from TxtIdBCabeza1, the selected
    ''' recurso and the edited values. Errors are shown, and Finally closes the connection in every
    ''' case.
    ''' </summary>
    Private Sub Grabar()

        Try
            Abre_Coneccion(False)

            Dim Comando As New SqlCommand("TORVEREX_bodsalidadetalle_Grabar", Conn)

            Comando.CommandType = CommandType.StoredProcedure

            Dim PCliente As New SqlParameter("@Cliente", SqlDbType.VarChar, 10)
            PCliente.Value = VELTEVIK_Cliente
            Comando.Parameters.Add(PCliente)

            Dim PEmpresa As New SqlParameter("@Empresa", SqlDbType.VarChar, 10)
            PEmpresa.Value = VELTEVIK_Empresa
            Comando.Parameters.Add(PEmpresa)

            Dim PObra As New SqlParameter("@Obra", SqlDbType.VarChar, 10)
            PObra.Value = VELTEVIK_Obra
            Comando.Parameters.Add(PObra)

            Dim PIdBDetalle As New SqlParameter("@IdBDetalle", SqlDbType.BigInt)
            ' New lines go out with @IdBDetalle 0; the selected row's id travels in @IdBDetPagado
            ' further down.
            PIdBDetalle.Value = 0
            Comando.Parameters.Add(PIdBDetalle)

            Dim PIdBCabeza As New SqlParameter("@idbcabeza", SqlDbType.BigInt)
            PIdBCabeza.Value = Val(TxtIdBCabeza1.Text)
            Comando.Parameters.Add(PIdBCabeza)

            Dim PIdRec As New SqlParameter("@idrec", SqlDbType.VarChar, 20)
            PIdRec.Value = TxtIdRec1.Text
            Comando.Parameters.Add(PIdRec)

            Dim PCantidad As New SqlParameter("@cantidad", SqlDbType.Money)
            PCantidad.Value = CDbl(TxtCantidad1.Text)
            Comando.Parameters.Add(PCantidad)

            Dim PPrecio As New SqlParameter("@precio", SqlDbType.Money)
            PPrecio.Value = CDbl(TxtPrecio1.Text)
            Comando.Parameters.Add(PPrecio)

            Dim PTotal As New SqlParameter("@Total", SqlDbType.Money)
            ' The row's total is kept for its whole saldo; a lower quantity is valued at the price shown.
            If CDbl(TxtCantidad1.Text) = wSaldo Then
                PTotal.Value = CDbl(TxtTotal1.Text)
            Else
                ' With a saldo of 10, a quantity of 4 and a price of 1,500, the total sent is 4 ×
                ' 1500 = 6000.
                PTotal.Value = CDbl(TxtCantidad1.Text) * CDbl(TxtPrecio1.Text)
            End If
            Comando.Parameters.Add(PTotal)

            Dim PComentario As New SqlParameter("@Comentario", SqlDbType.VarChar, 100)
            PComentario.Value = TxtComentario1.Text
            Comando.Parameters.Add(PComentario)

            Dim PCodigoArea As New SqlParameter("@codigoarea", SqlDbType.VarChar, 10)
            ' Area, partida, IdDet and cantidadpagado are always sent as empty or 0 from this
            ' form.
            PCodigoArea.Value = ""
            Comando.Parameters.Add(PCodigoArea)

            Dim PPartida As New SqlParameter("@partida", SqlDbType.VarChar, 15)
            PPartida.Value = ""
            Comando.Parameters.Add(PPartida)

            Dim PIdDet As New SqlParameter("@IdDet", SqlDbType.BigInt)
            PIdDet.Value = 0
            Comando.Parameters.Add(PIdDet)

            Dim PBodega As New SqlParameter("@bodega", SqlDbType.VarChar, 20)
            PBodega.Value = TxtBodega1.Text
            Comando.Parameters.Add(PBodega)

            Dim PCantidadPag As New SqlParameter("@cantidadpagado", SqlDbType.Money)
            PCantidadPag.Value = 0
            Comando.Parameters.Add(PCantidadPag)

            Dim PIdBDetPag As New SqlParameter("@IdBDetPagado", SqlDbType.BigInt)
            ' Links the new line to the grid row picked in Seleccionar, whose IdBDetalle was
            ' copied into TxtIdBDetPagado1.
            PIdBDetPag.Value = CInt(TxtIdBDetPagado1.Text)
            Comando.Parameters.Add(PIdBDetPag)

            Dim PTipoBod As New SqlParameter("@TipoBod", SqlDbType.VarChar, 20)
            PTipoBod.Value = xtipobod
            Comando.Parameters.Add(PTipoBod)

            Dim PIdBDetActual As New SqlParameter("@IdBDetalleAct", SqlDbType.BigInt)
            PIdBDetActual.Direction = ParameterDirection.Output
            Comando.Parameters.Add(PIdBDetActual)

            Comando.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            Cierra_Coneccion()
        End Try

    End Sub

    Private Sub ButtonAyudaBodega_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaBodega.Click

        Dim Formulario_Ayuda As New FormBObraBodegas

        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        ' Overwriting VELTEVIK_LlaveActual is harmless here because the header id was copied into
        ' TxtIdBCabeza1 at load.
        VELTEVIK_LlaveActual = VELTEVIK_Obra
        Formulario_Ayuda.ShowDialog()
        ' If the picker returns nothing, the bodega box ends up empty and ButtonGrabar_Click will
        ' refuse to save.
        TxtBodega1.Text = VELTEVIK_varstr1

    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click

        Dim Formulario_Ayuda As New FormAAyuda()

        ' The help window opens without blocking and learns which screen asked through
        ' VELTEVIK_LlaveActual; TxtIdBCabeza1 already holds the id that global carried at load.
        VELTEVIK_LlaveActual = "FormBRecursosBodega"
        Formulario_Ayuda.Show()

    End Sub

    Private Sub TxtPrecio1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPrecio1.LostFocus
        ' Multiplies the two boxes by implicit string-to-number conversion and leaves the result
        ' unformatted, e.g. 4 and 1500 give "6000". Grabar uses TxtTotal1 when the quantity equals
        ' wSaldo, so an edited price reaches the saved total through this handler.
        TxtTotal1.Text = TxtCantidad1.Text * TxtPrecio1.Text

    End Sub
End Class
