' Lets the user filter the resources budgeted for the current work, pick one, price it and save it
' as a detail line of a warehouse issue. Load copies the header key, warehouse type and work into
' the form, then Buscar fills the grid through a stored procedure using the four filter boxes.
' Seleccionar copies the chosen row into the edit panel, looks up its price with Llena_Precio and
' enables the panel, and leaving the quantity box recomputes the total. ButtonGrabar_Click checks
' the inputs, Grabar sends the line to a stored procedure, and the grid is searched again with the
' saved resource kept in view. Help dialogs exchange values with this form through the shared
' VELTEVIK_ variables.
Option Compare Text
Option Strict Off
Option Explicit On
Imports Constructor.ModuloConstructor
Imports System.Data.SqlClient

''' <summary>
''' This screen searches the resources budgeted for the current work and writes one priced line per
''' save to the warehouse issue whose header key arrives in VELTEVIK_LlaveActual.
''' </summary>
Public Class FormBRecursosPresupuestoBodMult
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Warehouse type taken from VELTEVIK_LlaveActual2; when it equals aTipoBod(3) or aTipoBod(4)
    ''' an area and item must be given, otherwise those controls are hidden.
    ''' </summary>
    Public xtipobod As String
    ''' <summary>
    ''' IdRec of the last selected resource, used by Buscar to reposition the grid after a save; 0
    ''' means no resource has been selected yet.
    ''' </summary>
    Public KeyBuscar As Long

    ''' <summary>
    ''' Runs the search again each time the form becomes active, including after a modal help dialog
    ''' closes, so the grid follows the current filter boxes; on first display this comes after the
    ''' search already done in Load.
    ''' </summary>
    Private Sub FormBRecursosPresupuestoBodMult_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Buscar()
    End Sub

    Private Sub FormBRecursosPresupuestoBodMult_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ModuloConstructor.ClearMemory()
    End Sub

    Private Sub FormBRecursosPresupuestoBodMult_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The shared VELTEVIK_ values are read once here, because the help buttons later overwrite
        ' VELTEVIK_LlaveActual and VELTEVIK_AccionActual.
        MOD_AccionActual = VELTEVIK_AccionActual '####### Para manejo de nuevo y editar
        KeyBuscar = 0
        '#########################################################
        '####### Aqui se pasa al formulario la llave de busqueda
        '#########################################################
        TxtIdBCabeza1.Text = VELTEVIK_LlaveActual
        ' xtipobod must be set before Inicia_campos, which reads it to decide whether the area and
        ' item controls are shown.
        xtipobod = VELTEVIK_LlaveActual2

        Inicia_campos()
        ' Set after Inicia_campos because that method clears TxtObra.
        TxtObra.Text = VELTEVIK_Obra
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

    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim Buscar As String
        ' Empty filter boxes are passed as empty strings; how an empty filter is treated is left
        ' to the stored procedure.
        Buscar = "exec TORVEREX_obrapresupanalisis_VerRecursos2 @Cliente,@Empresa,@Obra"
        Buscar = Buscar + ",@IdRec,@Nombre,@Clase,@NombreClase"

        Dim daP1 As New SqlDataAdapter(Buscar, Conn)
        daP1.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        daP1.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        daP1.SelectCommand.Parameters.AddWithValue("@Obra", VELTEVIK_Obra & "")
        daP1.SelectCommand.Parameters.AddWithValue("@IdRec", IIf(TxtIdRec.Text <> "", TxtIdRec.Text, ""))
        daP1.SelectCommand.Parameters.AddWithValue("@Nombre", IIf(TxtNombre.Text <> "", TxtNombre.Text, ""))
        daP1.SelectCommand.Parameters.AddWithValue("@Clase", IIf(TxtClase.Text <> "", TxtClase.Text, ""))
        daP1.SelectCommand.Parameters.AddWithValue("@NombreClase", IIf(TxtNombreClase.Text <> "", TxtNombreClase.Text, ""))
        Dim bsP1 As New BindingSource
        Dim dtP1 As New DataTable
        Dim FoundRows As Integer

        Try
            ' If the query fails the error text is shown and bsP1 gets no data source, so the grid
            ' is left empty.
            daP1.Fill(dtP1)
            bsP1.DataSource = dtP1
        Catch ex As Exception
            MsgBox(ex.ToString, 0, Nothing)
        End Try

        Cierra_Coneccion()
        DGVBuscar.DataSource = bsP1.DataSource
        DGVBuscar.Refresh()
        ' After a save KeyBuscar holds the saved IdRec; the grid is rebound to bsP1 so its current
        ' row follows Position, and it scrolls only when Find returned a row index, since Find
        ' gives -1 when the resource is not in the filtered list.
        If KeyBuscar <> 0 Then
            FoundRows = bsP1.Find("IdRec", KeyBuscar)
            bsP1.Position = FoundRows
            DGVBuscar.DataSource = bsP1
            If FoundRows >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = FoundRows
            End If
        End If
    End Sub

    Private Sub Inicia_campos()
        TxtNombre.Text = ""
        TxtIdRec.Text = ""
        TxtClase.Text = ""
        TxtNombreClase.Text = ""
        TxtObra.Text = ""

        ' For any warehouse type other than these two, the area and item controls are hidden and
        ' stay empty, so their empty values are what Grabar sends.
        If xtipobod <> aTipoBod(3) And xtipobod <> aTipoBod(4) Then
            Label6.Visible = False
            Label8.Visible = False
            ButtonAyudaAreaPartida.Visible = False
            TxtCodigoArea1.Visible = False
            TxtPartida1.Visible = False
            TxtNombrePartida1.Visible = False
        End If

        ' Clicking any cell selects its whole row and only one row can be selected at a time,
        ' which is what Seleccionar checks through the current cell.
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False

        LabelObra.Text = VELTEVIK_NombreCR.Trim
    End Sub

    Private Sub Seleccionar()
        ' A selection needs both a current cell and that cell being selected; a grid with no rows
        ' has no current cell.
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If (DGVBuscar.CurrentCell.Selected = True) Then
                TxtIdRec1.Text = DGVBuscar.Item("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
                TxtNombre1.Text = DGVBuscar.Item("Nombre", DGVBuscar.CurrentCell.RowIndex).Value
                TxtUnidad1.Text = DGVBuscar.Item("Unidad", DGVBuscar.CurrentCell.RowIndex).Value
                ' Quantity, price and total start at zero for each newly picked resource; the
                ' total stays zero until the quantity box loses focus.
                TxtCantidad1.Text = 0
                TxtPrecio1.Text = 0
                TxtTotal1.Text = 0
                TxtComentario1.Text = ""
                ' The warehouse defaults to the work's BodegaPredet and can be replaced through
                ' ButtonAyudaBodega.
                TxtBodega1.Text = Lee_Obras(VELTEVIK_Obra, "BodegaPredet")
                KeyBuscar = DGVBuscar.Item("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
                PanelGrabar.Enabled = True
                ' Llena_Precio reads TxtIdRec1, so it must run after the resource id is copied
                ' above. The values are then shown with two decimals, for example a price of
                ' 1250.5 becomes 1,250.50 under a culture with comma grouping.
                Llena_Precio()
                TxtCantidad1.Text = CDbl(TxtCantidad1.Text).ToString("N2")
                TxtPrecio1.Text = CDbl(TxtPrecio1.Text).ToString("N2")
                TxtTotal1.Text = CDbl(TxtTotal1.Text).ToString("N2")
            Else
                MsgBox("Debe seleccionar Recurso.")
            End If
        Else
            MsgBox("Debe seleccionar Recurso.")
        End If

    End Sub

    Private Sub ButtonAyudaClase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaClase.Click
        Dim Ayuda As New FormERecursosClase
        ' Both shared strings are cleared first, so closing the dialog without a choice leaves
        ' TxtClase empty.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar1"
        Ayuda.ShowDialog()
        TxtClase.Text = VELTEVIK_varstr1
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        ' The checks run in this order and stop at the first failure; area is required only for
        ' warehouse types aTipoBod(3) and aTipoBod(4), and only a quantity of exactly zero is
        ' rejected.
        If TxtCodigoArea1.Text = "" And (xtipobod = aTipoBod(3) Or xtipobod = aTipoBod(4)) Then
            MsgBox("Debe especificar Area y Partida.")
            Exit Sub
        End If
        If CDbl(TxtCantidad1.Text) = 0 Then
            MsgBox("Debe especificar cantidad.")
            Exit Sub
        End If
        If TxtBodega1.Text = "" Then
            MsgBox("Debe especificar Bodega.")
            Exit Sub
        End If
        ' Grabar has already shown the error before rethrowing, so here the handler only stops,
        ' leaving the panel enabled with its values for another try.
        Try
            Grabar()
        Catch ex As Exception
            Exit Sub
        End Try
        ' On success the panel is locked until another resource is selected, and Buscar
        ' repositions the grid on the saved resource through KeyBuscar.
        PanelGrabar.Enabled = False
        Buscar()
    End Sub

    Private Sub Grabar()

        'aqui grabar todo

        Try
            Abre_Coneccion(False)

            Dim cmd_Save As New SqlCommand("TORVEREX_bodsalidadetalle_Grabar", Conn)
            cmd_Save.CommandType = CommandType.StoredProcedure

            Dim par_Cliente As New SqlParameter("@Cliente", SqlDbType.VarChar, 10)
            par_Cliente.Value = VELTEVIK_Cliente
            cmd_Save.Parameters.Add(par_Cliente)

            Dim par_Empresa As New SqlParameter("@Empresa", SqlDbType.VarChar, 10)
            par_Empresa.Value = VELTEVIK_Empresa
            cmd_Save.Parameters.Add(par_Empresa)

            Dim par_Obra As New SqlParameter("@Obra", SqlDbType.VarChar, 10)
            par_Obra.Value = VELTEVIK_Obra
            cmd_Save.Parameters.Add(par_Obra)

            Dim par_Iddetalle As New SqlParameter("@IdBDetalle", SqlDbType.BigInt)
            ' Zero is passed as the detail id for every save from this screen.
            par_Iddetalle.Value = 0
            cmd_Save.Parameters.Add(par_Iddetalle)

            Dim par_NumeroBC As New SqlParameter("@idbcabeza", SqlDbType.BigInt)
            ' Val turns a non-numeric or empty header key into 0.
            par_NumeroBC.Value = Val(TxtIdBCabeza1.Text)
            cmd_Save.Parameters.Add(par_NumeroBC)

            Dim par_IdRec As New SqlParameter("@idrec", SqlDbType.VarChar, 20)
            par_IdRec.Value = TxtIdRec1.Text
            cmd_Save.Parameters.Add(par_IdRec)

            Dim par_Cantidad As New SqlParameter("@cantidad", SqlDbType.Money)
            ' The money values are read back with CDbl from the two-decimal text, so they carry
            ' the rounding shown on screen.
            par_Cantidad.Value = CDbl(TxtCantidad1.Text)
            cmd_Save.Parameters.Add(par_Cantidad)

            Dim par_Precio As New SqlParameter("@precio", SqlDbType.Money)
            par_Precio.Value = CDbl(TxtPrecio1.Text)
            cmd_Save.Parameters.Add(par_Precio)

            Dim par_Total As New SqlParameter("@Total", SqlDbType.Money)
            par_Total.Value = CDbl(TxtTotal1.Text)
            cmd_Save.Parameters.Add(par_Total)

            Dim par_Comentario As New SqlParameter("@Comentario", SqlDbType.VarChar, 100)
            par_Comentario.Value = TxtComentario1.Text
            cmd_Save.Parameters.Add(par_Comentario)

            Dim par_Area As New SqlParameter("@codigoarea", SqlDbType.VarChar, 10)
            par_Area.Value = TxtCodigoArea1.Text
            cmd_Save.Parameters.Add(par_Area)

            Dim par_Partida As New SqlParameter("@partida", SqlDbType.VarChar, 15)
            par_Partida.Value = TxtPartida1.Text
            cmd_Save.Parameters.Add(par_Partida)

            Dim par_IdDet As New SqlParameter("@IdDet", SqlDbType.BigInt)
            ' TxtIdDet1 is filled by the area and item help; when it is empty, Val sends 0.
            par_IdDet.Value = Val(TxtIdDet1.Text)
            cmd_Save.Parameters.Add(par_IdDet)

            Dim par_Bodega As New SqlParameter("@bodega", SqlDbType.VarChar, 20)
            par_Bodega.Value = TxtBodega1.Text
            cmd_Save.Parameters.Add(par_Bodega)

            Dim par_cantidadpagado As New SqlParameter("@cantidadpagado", SqlDbType.Money)
            ' Zero paid quantity and zero paid-line id are sent for every line saved here.
            par_cantidadpagado.Value = 0
            cmd_Save.Parameters.Add(par_cantidadpagado)

            Dim par_IdBDetPagado As New SqlParameter("@IdBDetPagado", SqlDbType.BigInt)
            par_IdBDetPagado.Value = 0
            cmd_Save.Parameters.Add(par_IdBDetPagado)

            Dim par_TipoBod As New SqlParameter("@TipoBod", SqlDbType.VarChar, 20)
            ' The procedure gets the same warehouse type that decided above whether area and item
            ' were required.
            par_TipoBod.Value = xtipobod
            cmd_Save.Parameters.Add(par_TipoBod)

            Dim par_IdBDetalleAct As New SqlParameter("@IdBDetalleAct", SqlDbType.BigInt)
            par_IdBDetalleAct.Direction = ParameterDirection.Output
            cmd_Save.Parameters.Add(par_IdBDetalleAct)


            '### Aquí se termina el procedimiento
            cmd_Save.ExecuteReader()
            Cierra_Coneccion()

        Catch ex As Exception
            ' The error is shown here and rethrown so ButtonGrabar_Click skips locking the panel
            ' and refreshing the grid.
            MsgBox(ex.ToString, 0, Nothing)
            Throw

        End Try
    End Sub

    Private Sub ButtonAyudaBodega_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaBodega.Click
        Dim Ayuda As New FormBObraBodegas
        ' Cleared first, so a dialog closed without a choice leaves TxtBodega1 empty, which
        ' ButtonGrabar_Click then refuses.
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        ' This overwrites VELTEVIK_LlaveActual, which is why the header key was copied into
        ' TxtIdBCabeza1 at load.
        VELTEVIK_LlaveActual = VELTEVIK_Obra
        Ayuda.ShowDialog()
        TxtBodega1.Text = VELTEVIK_varstr1
    End Sub

    Private Sub Llena_Precio()

        Abre_Coneccion(False)
        Dim Lee = New SqlCommand
        ' Only the first row returned is read; a missing row or a null Precio gives a price of 0.
        Lee.CommandText = "exec TORVEREX_Documentos_ListaPrecioRecurso @Cliente,@Empresa,@Obra,@IdRec"
        Lee.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        Lee.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        Lee.Parameters.AddWithValue("@Obra", VELTEVIK_Obra & "")
        Lee.Parameters.AddWithValue("@IdRec", TxtIdRec1.Text)
        Lee.Connection = Conn
        Dim registro As SqlDataReader = Lee.ExecuteReader()
        If registro.Read Then
            TxtPrecio1.Text = IIf(System.DBNull.Value.Equals(registro.Item("Precio")), 0, registro.Item("Precio"))
        Else
            TxtPrecio1.Text = 0
        End If
        registro.Close()
        Cierra_Coneccion()

    End Sub

    Private Sub TxtCantidad1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCantidad1.LostFocus
        Dim cantidad As Double
        ' Text that does not parse as a number becomes 0. The total is computed from the
        ' two-decimal strings, so a quantity of 2.5 and a price of 1,000.00 show a total of
        ' 2,500.00.
        If Not Double.TryParse(TxtCantidad1.Text, cantidad) Then cantidad = 0
        TxtCantidad1.Text = cantidad.ToString("N2")
        TxtPrecio1.Text = CDbl(TxtPrecio1.Text).ToString("N2")
        TxtTotal1.Text = (CDbl(TxtCantidad1.Text) * CDbl(TxtPrecio1.Text)).ToString("N2")
    End Sub

    Private Sub ButtonAyudaAreaPartida_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaAreaPartida.Click
        Dim Ayuda As New FormBAreaPartidaRec2
        ' Holds IdPptoTrabajo of the current work, passed to the help dialog through
        ' VELTEVIK_LlaveActual; a null value becomes 0.
        Dim X1 As Long

        Abre_Coneccion(False)

        Dim Lee = New SqlCommand
        Lee.CommandText = "exec TORVEREX_mobras_Editar @Cliente,@Empresa,@Obra"
        Lee.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        Lee.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        Lee.Parameters.AddWithValue("@Obra", VELTEVIK_Obra & "")
        Lee.Connection = Conn
        Dim registro As SqlDataReader = Lee.ExecuteReader()
        ' When the work is not found the dialog is not opened and the area fields keep their
        ' values.
        If registro.Read Then
            X1 = IIf(System.DBNull.Value.Equals(registro.Item("IdPptoTrabajo")), 0, registro.Item("IdPptoTrabajo"))
            registro.Close()
            Cierra_Coneccion()
        Else
            registro.Close()
            Cierra_Coneccion()
            MsgBox("No encontro Obra.")
            Exit Sub
        End If

        ' Results are reset first, so closing the dialog without a choice leaves area and item
        ' empty and the detail id 0.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varnum1 = 0

        VELTEVIK_LlaveActual = X1
        VELTEVIK_AccionActual = "Seleccionar"

        Ayuda.ShowDialog()

        TxtCodigoArea1.Text = VELTEVIK_varstr1
        TxtPartida1.Text = VELTEVIK_varstr2
        TxtIdDet1.Text = VELTEVIK_varnum1

        'Valida con ppto trabajo Activo
        If CHEQUEA_ASIGNA_PARTIDAS(X1, TxtPartida1.Text) = False Then
            MsgBox("Partida Cerrada para consumos. No se puede imputar.")
            TxtCodigoArea1.Text = ""
            TxtPartida1.Text = ""
            TxtIdDet1.Text = 0
        End If
        ' The item name is looked up with whatever detail id remains, including 0 after a rejected
        ' or cancelled choice.
        TxtNombrePartida1.Text = Nombre_de_Partida(X1, TxtIdDet1.Text)
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim Ayuda As New FormAAyuda
        ' This overwrites VELTEVIK_LlaveActual, so it no longer holds the header key after help is
        ' opened.
        VELTEVIK_LlaveActual = "FormBRecursosPresuspuestoBodMult" 'Usada para desplegar Ayuda automática
        Ayuda.Show()
    End Sub

End Class
