' Edits one detail line of a sales order whose header is held in widocabeza. A resource is either
' chosen in a selector dialog or typed and looked up, Calcula derives the tax-inclusive price,
' freight, converted price and subtotal from the text boxes, and Grabar sends the line to a stored
' procedure and clears the inputs. Dialogs exchange data through the module-level VELTEVIK_
' variables, which are cleared before ShowDialog and read after it returns. Calcula must run
' before Grabar because Grabar reads the subtotal and converted price that Calcula writes. The
' same form also drives a resource search grid (Buscar, EditarB) that opens the resource editor or
' hands a chosen row back through those shared variables.
Option Compare Text
Imports System.Data.SqlClient
Partial Class FormVNotaVentaRECR
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each check stops at the first failure with its own message, and the totals are recomputed
    ''' and the line saved only when all checks pass.
    ''' </summary>
    Private Sub ButtonGrabar_Click(sender As Object, e As EventArgs) Handles ButtonGrabar.Click

        If TxtIdRec.Text = "" Or TxtNombre.Text = "" Then
            MsgBox("Debe agregar Codigo Valido.")
            Exit Sub
        End If
        ' Quantity and price must parse because Calcula and Grabar convert them with CDbl.
        ' Discount, freight and tax-inclusive price are not checked here, so bad text in them is
        ' reported by the message in Calcula's or Grabar's Catch instead.
        If Not IsNumeric(Me.TxtCantidad.Text) Then
            MsgBox("Cantidad debe ser un número válido.")
            Exit Sub
        End If


        If Not IsNumeric(Me.TxtPrecio.Text) Then
            MsgBox("Precio No es un numero valido.")
            Exit Sub
        End If

        If ComboEstadoLinea.Text = "" Then

            MsgBox("Debe agregar Estado Valido.")
            Exit Sub

        End If


        ' Calcula runs first so that TxtSubTot and TxtPrecioPesos match the current inputs when
        ' Grabar reads them.
        Calcula()
        Grabar()


    End Sub

    ''' <summary>
    ''' Builds one parameter per line column, runs the stored procedure, and on success clears the
    ''' inputs for the next line. Packaging unit is set equal to the unit and the factor to 1 before
    ''' anything is sent, so a different packaging typed earlier is not saved.
    ''' </summary>
    Private Sub Grabar()

        TxtUniEmbalaje.Text = TxtUnidad.Text
        TxtFactor.Text = "1"
        Try

            Abre_Coneccion()

            Dim cm As SqlCommand = New SqlCommand("TORVEREX_Ventaocdetalle_Grabar", Conn)
            cm.CommandType = CommandType.StoredProcedure

            'regdetalle
            Dim parIdODetalle As SqlParameter = New SqlParameter("@IdODetalle", SqlDbType.BigInt)
            ' Val yields 0 for empty or non-numeric text, so a line with no id is sent as 0
            ' instead of failing the conversion.
            parIdODetalle.Value = Val(TxtIdODetalle.Text)
            cm.Parameters.Add(parIdODetalle)

            Dim paridocabeza As SqlParameter = New SqlParameter("@idocabeza", SqlDbType.BigInt)
            paridocabeza.Value = widocabeza
            cm.Parameters.Add(paridocabeza)

            Dim paridrec As SqlParameter = New SqlParameter("@idrec", SqlDbType.VarChar, 20)
            paridrec.Value = TxtIdRec.Text
            cm.Parameters.Add(paridrec)

            Dim paruniembalaje As SqlParameter = New SqlParameter("@uniembalaje", SqlDbType.VarChar, 20)
            paruniembalaje.Value = TxtUniEmbalaje.Text
            cm.Parameters.Add(paruniembalaje)

            Dim parfactor As SqlParameter = New SqlParameter("@factor", SqlDbType.Money)
            parfactor.Value = TxtFactor.Text
            cm.Parameters.Add(parfactor)

            Dim parcantidad As SqlParameter = New SqlParameter("@cantidad", SqlDbType.Money)
            parcantidad.Value = CDbl(TxtCantidad.Text)
            cm.Parameters.Add(parcantidad)

            Dim parpreciop As SqlParameter = New SqlParameter("@PrecioPesos", SqlDbType.Money)
            parpreciop.Value = CDbl(TxtPrecioPesos.Text)
            cm.Parameters.Add(parpreciop)

            Dim parprecio As SqlParameter = New SqlParameter("@precio", SqlDbType.Money)
            parprecio.Value = CDbl(TxtPrecio.Text)
            cm.Parameters.Add(parprecio)

            Dim pardesc As SqlParameter = New SqlParameter("@descdet", SqlDbType.Money)
            pardesc.Value = CDbl(TxtDescDet.Text)
            cm.Parameters.Add(pardesc)

            Dim parsubtot As SqlParameter = New SqlParameter("@subtot", SqlDbType.Money)
            parsubtot.Value = CDbl(TxtSubTot.Text)
            cm.Parameters.Add(parsubtot)

            Dim parnotas As SqlParameter = New SqlParameter("@notas", SqlDbType.VarChar, 60)
            parnotas.Value = TxtNotas.Text
            cm.Parameters.Add(parnotas)

            Dim parEstadoLinea As SqlParameter = New SqlParameter("@EstadoLinea", SqlDbType.VarChar, 20)
            parEstadoLinea.Value = ComboEstadoLinea.Text
            cm.Parameters.Add(parEstadoLinea)

            Dim parIdSDetalle As SqlParameter = New SqlParameter("@IdSDetalle", SqlDbType.BigInt)
            parIdSDetalle.Value = Val(TxtIdSDetalle.Text)
            cm.Parameters.Add(parIdSDetalle)

            Dim parIdSCotDetalle As SqlParameter = New SqlParameter("@IdSCotDetalle", SqlDbType.BigInt)
            parIdSCotDetalle.Value = Val(TxtIdSCotDetalle.Text)
            cm.Parameters.Add(parIdSCotDetalle)

            Dim pardesde As SqlParameter = New SqlParameter("@desde", SqlDbType.VarChar, 10)
            ' The date pickers' displayed text is sent as a string of up to 10 characters, so the
            ' control's display format decides what the procedure receives.
            pardesde.Value = Me.DTPDesde.Text
            cm.Parameters.Add(pardesde)

            Dim parhasta As SqlParameter = New SqlParameter("@hasta", SqlDbType.VarChar, 10)
            parhasta.Value = Me.DTPHasta.Text
            cm.Parameters.Add(parhasta)

            Dim parhabitacion As SqlParameter = New SqlParameter("@habitacion", SqlDbType.VarChar, 15)
            parhabitacion.Value = Me.ComboBoxHabitacion.Text
            cm.Parameters.Add(parhabitacion)

            Dim parIdODetalleAct As SqlParameter = New SqlParameter("@IdODetalleAct", SqlDbType.BigInt)
            parIdODetalleAct.Direction = ParameterDirection.Output
            cm.Parameters.Add(parIdODetalleAct)

            Dim parFfacturacion As SqlParameter = New SqlParameter("@Ffacturacion", SqlDbType.VarChar, 10)
            parFfacturacion.Value = Me.DTPFFVcto.Text
            cm.Parameters.Add(parFfacturacion)

            Dim parValorFlete As SqlParameter = New SqlParameter("@ValorFlete", SqlDbType.Money)
            ' A positive header freight in xfletecab takes precedence over the line's own value.
            ' For example, xfletecab "50" sends 50 even when txtValorFlete holds 30, while "0" or
            ' empty text sends 30.
            If Val(xfletecab) > 0 Then
                parValorFlete.Value = Val(xfletecab)
            Else
                parValorFlete.Value = Val(txtValorFlete.Text)
            End If

            cm.Parameters.Add(parValorFlete)



            ' The procedure is run through ExecuteReader, and the returned reader is not kept.
            cm.ExecuteReader()

            Cierra_Coneccion()


            MsgBox("Recurso grabado exitósamente")

        Catch ex As Exception

            ' The full exception text is shown so that the database error reaches the user.
            MsgBox(ex.ToString)
            Cierra_Coneccion()
            Exit Sub

        End Try
        ' This reset runs only after a successful save; a failed save leaves the entered line
        ' data in place.
        TxtIdRec.Text = ""
        TxtNombre.Text = ""
        TxtUnidad.Text = ""
        TxtUniEmbalaje.Text = ""
        TxtCantidad.Text = 0
        TxtNotas.Text = ""
        VELTEVIK_LlaveActual6 = ""
        TxtCantidad.Text = 0
        TxtPrecio.Text = 0
        TxtPrecioImp.Text = 0

        TxtDescDet.Text = 0
        TxtSubTot.Text = 0

        TxtCantMinima.Text = 0
        TxtPrecMinimo.Text = 0
        TxtCantCompra.Text = 0
        TxtTotalCompra.Text = 0
        TxtPrecioPesos.Text = 0

        TxtFactor.Text = "1"
        ' Setting DTPDesde raises DTPDesde_ValueChanged, which moves DTPFFVcto. DTPFFVcto is
        ' therefore assigned last so that it also ends on VELTEVIK_Fecha.
        DTPDesde.Value = VELTEVIK_Fecha
        DTPHasta.Value = VELTEVIK_Fecha
        DTPFFVcto.Value = VELTEVIK_Fecha
    End Sub

    ''' <summary>
    ''' The shared variables are cleared before the selector opens, so if the dialog returns without
    ''' setting them, the fields come back blank with a zero price instead of showing the previous
    ''' pick.
    ''' </summary>
    Private Sub ButtonAyudaRecurso_Click(sender As Object, e As EventArgs) Handles ButtonAyudaRecurso.Click
        Dim ayudanota As New FormBRecursos

        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_varnum1 = 0
        VELTEVIK_LlaveActual6 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        ayudanota.ShowDialog()


        TxtIdRec.Text = VELTEVIK_varstr1
        TxtNombre.Text = VELTEVIK_varstr2
        TxtUnidad.Text = VELTEVIK_varstr3

        ' The packaging unit mirrors the base unit with factor 1, and both source detail ids are
        ' reset to 0, so the line carries no link to an earlier detail.
        TxtUniEmbalaje.Text = VELTEVIK_varstr3
        TxtFactor.Text = "1"
        TxtIdSDetalle.Text = 0
        TxtIdSCotDetalle.Text = 0
        ' The price comes from the numeric value the selector left in VELTEVIK_varnum1.
        TxtPrecio.Text = VELTEVIK_varnum1
        TxtNotas.Text = ""


        Calcula()

    End Sub

    ''' <summary>
    ''' When focus leaves a non-empty code, the code is looked up for the current client and
    ''' company. If a row is found, name and unit are filled and the price comes from
    ''' Verif_RecConvenio. If no row is found, the fields keep their values, but Calcula still runs.
    ''' </summary>
    Private Sub TxtIdRec_LostFocus(sender As Object, e As EventArgs) Handles TxtIdRec.LostFocus

        If TxtIdRec.Text <> "" Then
            Abre_Coneccion()

            Dim cmm As New SqlClient.SqlCommand

            cmm.CommandText = "exec TORVEREX_Ventamrecursos_editar @Cliente,@Empresa,@IdRec"
            cmm.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            cmm.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            cmm.Parameters.AddWithValue("@IdRec", TxtIdRec.Text)
            cmm.Connection = Conn
            Dim drr As SqlClient.SqlDataReader = cmm.ExecuteReader
            If drr.Read Then
                TxtNombre.Text = IIf(System.DBNull.Value.Equals(drr("Nombre")), "", drr("Nombre"))
                TxtUnidad.Text = IIf(System.DBNull.Value.Equals(drr("Unidad")), "", drr("Unidad"))

                ' A packaging unit that is already filled is kept, and only an empty one takes the
                ' base unit with factor 1.
                If TxtUniEmbalaje.Text = "" Then
                    TxtUniEmbalaje.Text = TxtUnidad.Text
                    TxtFactor.Text = "1"
                End If

                TxtIdSDetalle.Text = 0
                TxtIdSCotDetalle.Text = 0
                TxtPrecio.Text = Verif_RecConvenio(TxtIdRec.Text)
                ' A nonzero agreement price adds the note "Precio segun convenio", and a zero
                ' price leaves the notes empty.
                TxtNotas.Text = IIf(CDbl(TxtPrecio.Text) = 0, "", "Precio segun convenio")
            End If
            drr.Close()

            Cierra_Coneccion()

            Calcula()

        Else
            ' An empty code clears the resource fields and sets the factor to "0", which makes
            ' Calcula report a zero minimum price.
            TxtNombre.Text = ""
            TxtUnidad.Text = ""
            TxtUniEmbalaje.Text = ""
            TxtFactor.Text = "0"
            TxtIdSDetalle.Text = 0
            TxtIdSCotDetalle.Text = 0
        End If
    End Sub


    Private Sub TxtCantidad_LostFocus(sender As Object, e As EventArgs) Handles TxtCantidad.LostFocus
        Calcula()
    End Sub

    ''' <summary>
    ''' Zeroing TxtPrecioImp makes Calcula treat the net price as the source and rebuild the
    ''' tax-inclusive price from it.
    ''' </summary>
    Private Sub TxtPrecio_LostFocus(sender As Object, e As EventArgs) Handles TxtPrecio.LostFocus
        TxtPrecioImp.Text = 0
        Calcula()
    End Sub


    Private Sub TxtDescDet_LostFocus(sender As Object, e As EventArgs) Handles TxtDescDet.LostFocus
        Calcula()
    End Sub


    ''' <summary>
    ''' A nonzero TxtPrecioImp becomes the source in Calcula, and the net price is derived back from
    ''' it.
    ''' </summary>
    Private Sub TxtPrecioImp_LostFocus(sender As Object, e As EventArgs) Handles TxtPrecioImp.LostFocus
        Calcula()
    End Sub

    ''' <summary>
    ''' Recomputes every derived field from the text boxes, in order: the price pair, freight,
    ''' converted price, subtotal, the minimum figures and finally the subtotal with tax.
    ''' </summary>
    Private Sub Calcula()
        If TxtFactor.Text = "" Then
            TxtFactor.Text = "1"
        End If
        Try

            ' Whichever of the two prices is nonzero drives the other. MontoConIGV is called with
            ' mode 1 to fill the tax-inclusive box from the net price and with mode 2 for the
            ' reverse.
            If CDbl(TxtPrecioImp.Text) = 0 Then
                TxtPrecioImp.Text = MontoConIGV(TxtPrecio.Text, 0, 1, 0)
            Else
                TxtPrecio.Text = MontoConIGV(TxtPrecioImp.Text, 0, 2, 0)
            End If

            ' Freight is quantity times the line's txtValorFlete. xfletecab is consulted only in
            ' Grabar.
            txtFlete.Text = (CDbl(TxtCantidad.Text) * CDbl(txtValorFlete.Text))

            TxtPrecioPesos.Text = (CDbl(TxtPrecio.Text) * wcambio).ToString("N4")
            ' The discount is a percentage of goods only, and freight is added afterwards. For
            ' example, quantity 3, price 100, discount 10 and unit freight 5 give 300 − 30 + 15 =
            ' 285.00.
            TxtSubTot.Text = ((CDbl(TxtCantidad.Text) * CDbl(TxtPrecio.Text)) - (CDbl(TxtCantidad.Text) * CDbl(TxtPrecio.Text) * CDbl(TxtDescDet.Text) / 100) + CDbl(txtFlete.Text)).ToString("N2")

            ' The factor is rounded to two decimals by formatting it with N2 and parsing it back.
            ' Minimum quantity is quantity × factor, and minimum price is price ÷ factor, with a
            ' zero factor giving 0 instead of a division.
            Dim wfactor As Double = CDbl(CDbl(TxtFactor.Text).ToString("N2"))
            TxtCantMinima.Text = CDbl(TxtCantidad.Text) * wfactor

            If wfactor = 0 Then
                TxtPrecMinimo.Text = 0
            Else
                TxtPrecMinimo.Text = (CDbl(TxtPrecio.Text) / wfactor)
            End If
            TxtSubTotalImp.Text = MontoConIGV(TxtSubTot.Text, 0, 1, 0).ToString("N2")


        Catch ex As Exception

            ' A conversion failure skips the remaining steps, so fields later in the sequence keep
            ' their previous values.
            MsgBox(ex.ToString)

        End Try


    End Sub


    ''' <summary>
    ''' CalcularFecha_Cantidad runs first. Totals are recomputed only when quantity and price are
    ''' both nonzero and Hasta is not before Desde, and a reversed range only shows a warning.
    ''' </summary>
    Private Sub DTPHasta_ValueChanged(sender As Object, e As EventArgs) Handles DTPHasta.ValueChanged

        CalcularFecha_Cantidad()
        If CDbl(TxtCantidad.Text) = 0 Or CDbl(TxtPrecio.Text) = 0 Then

        Else
            If Me.DTPHasta.Value < Me.DTPDesde.Value Then
                MsgBox("La fecha Hasta no puede ser menor a la fecha Desde")
            Else
                Calcula()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads the locations for the current client and company into the room combo. The Ubicacion
    ''' column is declared before Fill so that DisplayMember and ValueMember bind to it.
    ''' SqlDataAdapter opens and closes the connection itself when it is closed.
    ''' </summary>
    Private Sub Llena_Habitaciones()

        Dim adapter As SqlDataAdapter
        Dim sqlstr As String
        Dim TablaHabitacion As New DataTable

        TablaHabitacion.Columns.Add("Ubicacion", GetType(System.String))

        sqlstr = "exec TORVEREX_Zhabitaciones_buscar @Cliente,@Empresa"


        adapter = New SqlDataAdapter(sqlstr, Conn)
        adapter.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        adapter.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        adapter.Fill(TablaHabitacion)
        ComboBoxHabitacion.DataSource = TablaHabitacion
        ComboBoxHabitacion.DisplayMember = "Ubicacion"
        ComboBoxHabitacion.ValueMember = "Ubicacion"
    End Sub

    ''' <summary>
    ''' The billing date is kept 15 days before the start date. For example, a start on the 20th
    ''' gives the 5th of the same month.
    ''' </summary>
    Private Sub DTPDesde_ValueChanged(sender As Object, e As EventArgs) Handles DTPDesde.ValueChanged
        Dim hoy As DateTime = DateTime.Now
        Dim manana As DateTime = hoy.AddDays(15)
        DTPFFVcto.Value = DTPDesde.Value.AddDays(-15)
    End Sub

    ''' <summary>
    ''' Reads the client and company registered for wrut, then runs a second command and puts the
    ''' Cant column of its first row into the quantity, or 0 when no row comes back. Errors are
    ''' shown and the connection is closed.
    ''' </summary>
    Private Sub ButtonNFact_Click(sender As Object, e As EventArgs) Handles ButtonNFact.Click
        Dim cmm As SqlClient.SqlCommand
        Dim dr As SqlClient.SqlDataReader
        Dim sqlstr As String

        Dim wempresa As String = ""
        Dim wcliente As String = ""

        Try

            Abre_Coneccion()
            sqlstr = "Select top 1 Cliente,Empresa from mempresas where RUT=@Rut"

            cmm = New SqlClient.SqlCommand
            cmm.CommandText = String.Format(sqlstr)
            cmm.Parameters.AddWithValue("@Rut", wrut & "")
            cmm.Connection = Conn
            dr = cmm.ExecuteReader

            If dr.Read Then
                wcliente = IIf(System.DBNull.Value.Equals(dr("Cliente")), "", dr("Cliente"))
                wempresa = IIf(System.DBNull.Value.Equals(dr("Empresa")), "", dr("Empresa"))
            End If

            dr.Close()

            'numero de dias:
            sqlstr = "4" 'dias habiles

            cmm = New SqlClient.SqlCommand
            cmm.CommandText = String.Format(sqlstr)
            cmm.Connection = Conn
            dr = cmm.ExecuteReader

            If dr.Read Then
                TxtCantidad.Text = IIf(System.DBNull.Value.Equals(dr("Cant")), "", dr("Cant"))
            Else
                TxtCantidad.Text = 0
            End If

            dr.Close()

            Cierra_Coneccion()


        Catch ex As Exception

            MsgBox(ex.ToString)
            Cierra_Coneccion()

        End Try
    End Sub

    Private Sub ButtonNuevo_Click(sender As Object, e As EventArgs) Handles ButtonNuevo.Click
        Nuevo()
    End Sub

    ''' <summary>
    ''' Only the first shared string returned by the class selector is used, and it fills TxtClase.
    ''' </summary>
    Private Sub ButtonAyudaClase_Click(sender As Object, e As EventArgs) Handles ButtonAyudaClase.Click

        Dim ayudanota As New FormERecursosClase
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        ayudanota.ShowDialog()
        TxtClase.Text = VELTEVIK_varstr1

    End Sub

    Private Sub ButtonBuscar_Click(sender As Object, e As EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub ButtonEditar_Click(sender As Object, e As EventArgs) Handles ButtonEditar.Click
        EditarB("Editar")
    End Sub

    Private Sub ButtonSeleccionar_Click(sender As Object, e As EventArgs) Handles ButtonSeleccionar.Click
        EditarB("Seleccionar")
    End Sub

    Private Sub DGVBuscar_CellContentClick_1(sender As Object, e As DataGridViewCellEventArgs) Handles DGVBuscar.CellContentClick
        EditarB("Seleccionar")
    End Sub

    ''' <summary>
    ''' Prepares the form for searching, and the Seleccionar button is enabled only when the form
    ''' was opened to select a resource.
    ''' </summary>
    Private Sub INICIABUSQUEDA()
        ' The action is captured now because the other dialogs overwrite VELTEVIK_AccionActual.
        MOD_AccionActualB = VELTEVIK_AccionActual
        KeyBuscarB = ""
        Inicia_camposB()
        ' TxtIdRec is filled from VELTEVIK_LlaveActual6 after Inicia_camposB has blanked it, so a
        ' key passed in by the caller survives the reset.
        TxtIdRec.Text = VELTEVIK_LlaveActual6

        Inicia_UsuarioB()

        If MOD_AccionActualB = "Seleccionar" Then
            ButtonSeleccionar.Enabled = True
        Else
            ButtonSeleccionar.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Each filter combo gets a blank entry at index 0. Stock and cost type start on the blank
    ''' entry, while ComboVigente starts on "Si".
    ''' </summary>
    Private Sub Inicia_camposB()
        TxtNombre.Text = ""
        TxtIdRec.Text = ""

        TxtClase.Text = ""
        TxtNombreClase.Text = Lee_Opciones("DefNombreClase")

        ComboConStock.Items.Add("")
        ComboConStock.Items.Add("Si")
        ComboConStock.Items.Add("No")
        ComboConStock.SelectedIndex = 0

        ComboTipoCosto.Items.Add("")
        ' The cost-type list holds the entries at indexes 0 to 5 of aTipoCosto, after the blank
        ' entry.
        ComboTipoCosto.Items.Add(aTipoCosto(0))
        ComboTipoCosto.Items.Add(aTipoCosto(1))
        ComboTipoCosto.Items.Add(aTipoCosto(2))
        ComboTipoCosto.Items.Add(aTipoCosto(3))
        ComboTipoCosto.Items.Add(aTipoCosto(4))
        ComboTipoCosto.Items.Add(aTipoCosto(5))
        ComboTipoCosto.SelectedIndex = 0

        ComboVigente.Items.Add("")
        ComboVigente.Items.Add("Si")
        ComboVigente.Items.Add("No")
        ComboVigente.SelectedIndex = 1


        ButtonEditar.Enabled = False
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False

    End Sub


    Private Sub Inicia_UsuarioB()

        ' Users who fail the "B9" level-2 check cannot create resources, because the Nuevo button
        ' is disabled.
        If Valida_Usuario("B9", 2) = False Then
            ButtonNuevo.Enabled = False
        End If

    End Sub

    Private Sub DGVBuscar_DoubleClick(sender As Object, e As EventArgs) Handles DGVBuscar.DoubleClick
        EditarB("Seleccionar")
    End Sub

    ''' <summary>
    ''' Opens the resource editor in Nuevo mode with an empty key and a cleared VELTEVIK_varstr1.
    ''' </summary>
    Private Sub Nuevo()
        Dim Editar As New FormERecursos
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = ""

        VELTEVIK_varstr1 = ""
        Editar.ShowDialog()
        ' The key the editor leaves in VELTEVIK_varstr1 becomes the search key, so the refreshed list
        ' reflects the new resource.
        KeyBuscarB = VELTEVIK_varstr1
        Buscar()
    End Sub

    ''' <summary>
    ''' Works only when the grid's current cell is selected, and it reads columns by name, so the
    ''' grid must contain IdRec, Nombre, Unidad, TipoCosto and TarifaNetaR.
    ''' </summary>
    Private Sub EditarB(Param As String)
        Dim Editar As New FormERecursos

        ' An empty grid has no current cell, so nothing happens.
        If IsNothing(DGVBuscar.CurrentCell) Then
            Exit Sub
        End If


        If DGVBuscar.CurrentCell.Selected = True Then
            If Param = "Editar" Then


                ' The key goes to the editor through VELTEVIK_LlaveActual, and the list is searched
                ' again afterwards to show the changes.
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVBuscar.Item("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
                KeyBuscarB = DGVBuscar.Item("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
                Editar.ShowDialog()


                Buscar()
            ElseIf Param = "Seleccionar" Then

                ' In selection mode, five columns of the current row are copied into the shared
                ' variables, and AsignaVariables then uses them.
                VELTEVIK_varstr1 = DGVBuscar.Item("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_varstr2 = DGVBuscar.Item("Nombre", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_varstr3 = DGVBuscar.Item("Unidad", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_varstr4 = DGVBuscar.Item("TipoCosto", DGVBuscar.CurrentCell.RowIndex).Value
                VELTEVIK_varstr5 = DGVBuscar.Item("TarifaNetaR", DGVBuscar.CurrentCell.RowIndex).Value
                AsignaVariables()

            End If

        End If

    End Sub

End Class
