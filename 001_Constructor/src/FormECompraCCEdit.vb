' Edits one detail line of a purchase document. The form loads the line's stored values by id and
' lets the user pick a resource and a packaging unit through lookup dialogs. It recalculates the
' peso price and the subtotal as the user edits, then saves through a stored procedure. Load
' copies the shared keys, resets the controls, applies the permission check and then fills from
' the database, in that order so stored values replace the defaults. Lookup dialogs trade data
' only through shared VELTEVIK_ variables, which each handler clears before the modal call and
' reads after it. Option Compare Text makes the = and <> string tests in this file
' case-insensitive.
Option Compare Text

Public Class FormECompraCCEdit

    ''' <summary>
    ''' Holds the action name; Inicia_campos compares it with "Editar".
    ''' </summary>
    Public MOD_AccionActual As String
    Public MOD_LlaveActual As Object
    Public MOD_LlaveActual2 As Object
    ''' <summary>
    ''' Whole-number multiplier that Calcula applies to the price to get the peso price; being a
    ''' Long, it cannot carry a fractional rate.
    ''' </summary>
    Public wcambio As Long


    Private Sub FormECompraCCEdit_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
    End Sub


    Private Sub FormECompraCCEdit_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Runs on every close, including the Me.Close at the end of a successful Grabar.
        ClearMemory()
    End Sub


    Private Sub FormECompraCCEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'pasa a variables locales
        MOD_AccionActual = VELTEVIK_AccionActual
        ' Load copies the shared VELTEVIK_ keys into fields because the lookup handlers overwrite
        ' VELTEVIK_LlaveActual and VELTEVIK_AccionActual. Grabar reads the header id from MOD_LlaveActual2,
        ' not from the shared key.
        MOD_LlaveActual = VELTEVIK_LlaveActual
        MOD_LlaveActual2 = VELTEVIK_LlaveActual2
        wcambio = VELTEVIK_LlaveActual3

        ' The detail id shown here decides the rest of the form's behavior: a value that Val reads
        ' as 0 skips loading in Llena_Campos and is sent as 0 by Grabar.
        Me.TxtIdCCDetalle.Text = VELTEVIK_LlaveActual

        ' Inicia_campos must run before Llena_Campos so database values overwrite the defaults
        ' rather than the reverse.
        Inicia_campos()
        Inicia_Usuario()
        Llena_Campos()
    End Sub

    Private Sub Inicia_campos()

        If MOD_AccionActual = "Editar" Then
            Me.TxtIdRec.Enabled = True
            Me.ButtonAyudaRecurso.Enabled = True
        Else
            Me.TxtIdRec.Enabled = True
            Me.ButtonAyudaRecurso.Enabled = True
        End If

        Me.TxtIdRec.Text = ""
        Me.TxtNombre.Text = ""
        Me.TxtUnidad.Text = ""
        Me.TxtUniEmbalaje.Text = ""
        Me.TxtFactor.Text = ""
        ' Numeric boxes start at 0 instead of empty, so the CDbl and arithmetic conversions in
        ' Calcula and Grabar have a parsable value on a new line.
        Me.TxtCantidad.Text = 0
        Me.TxtPrecioPesos.Text = 0
        Me.TxtPrecio.Text = 0
        Me.TxtDescDet.Text = 0
        Me.TxtSubTot.Text = 0
        Me.TxtCantCompra.Text = 0
        Me.TxtTotalCompra.Text = 0

        Me.TxtNotas.Text = ""

        ' The item list is rebuilt from the first two aEstadoLinea entries, and selecting index 0
        ' makes the first entry the default state for a new line.
        Me.ComboEstadoLinea.Text = aEstadoLinea(0)
        Me.ComboEstadoLinea.Items.Clear()
        Me.ComboEstadoLinea.Items.Add(aEstadoLinea(0))
        Me.ComboEstadoLinea.Items.Add(aEstadoLinea(1))
        Me.ComboEstadoLinea.SelectedIndex = 0

    End Sub

    Private Sub Llena_Campos()

        Dim MRow As SqlClient.SqlDataReader
        Dim MCommand As SqlClient.SqlCommand
        Dim dataSet1 As New DataSet


        ' Zero means a new line, so the defaults from Inicia_campos stay in place.
        If Val(Me.TxtIdCCDetalle.Text) = 0 Then
        Else
            Abre_Coneccion()
            MCommand = New System.Data.SqlClient.SqlCommand
            With MCommand
                ' The id is passed as a parameter of the exec text; String.Format has no
                ' placeholders to fill and returns the text unchanged.
                .CommandText = String.Format("exec TORVEREX_compccdetalle_editar @IdCCDetalle")
                .Parameters.AddWithValue("@IdCCDetalle", Me.TxtIdCCDetalle.Text)
                .Connection = Conn
                MRow = .ExecuteReader
                If MRow.Read Then
                    Me.TxtIdRec.Text = IIf(DBNull.Value.Equals(MRow.Item("IdRec")) = True, "", MRow.Item("IdRec"))
                    Me.TxtNombre.Text = IIf(DBNull.Value.Equals(MRow.Item("Nombre")) = True, "", MRow.Item("Nombre"))
                    Me.TxtUnidad.Text = IIf(DBNull.Value.Equals(MRow.Item("Unidad")) = True, "", MRow.Item("Unidad"))
                    Me.TxtUniEmbalaje.Text = IIf(DBNull.Value.Equals(MRow.Item("UniEmbalaje")) = True, "", MRow.Item("UniEmbalaje"))
                    Me.TxtFactor.Text = IIf(DBNull.Value.Equals(MRow.Item("Factor")) = True, "", MRow.Item("Factor"))
                    ' Null numeric columns become 0 rather than "", so the N2 reformatting below
                    ' always has a number to convert.
                    Me.TxtCantidad.Text = IIf(DBNull.Value.Equals(MRow.Item("Cantidad")) = True, 0, MRow.Item("Cantidad"))
                    Me.TxtPrecioPesos.Text = IIf(DBNull.Value.Equals(MRow.Item("PrecioPesos")) = True, 0, MRow.Item("PrecioPesos"))
                    Me.TxtPrecio.Text = IIf(DBNull.Value.Equals(MRow.Item("Precio")) = True, 0, MRow.Item("Precio"))
                    Me.TxtDescDet.Text = IIf(DBNull.Value.Equals(MRow.Item("DescDet")) = True, 0, MRow.Item("DescDet"))
                    Me.TxtSubTot.Text = IIf(DBNull.Value.Equals(MRow.Item("SubTot")) = True, 0, MRow.Item("SubTot"))
                    Me.TxtCantCompra.Text = IIf(DBNull.Value.Equals(MRow.Item("CantCompra")) = True, 0, MRow.Item("CantCompra"))
                    Me.TxtTotalCompra.Text = IIf(DBNull.Value.Equals(MRow.Item("TotalCompra")) = True, 0, MRow.Item("TotalCompra"))

                    Me.TxtNotas.Text = IIf(DBNull.Value.Equals(MRow.Item("Notas")) = True, "", MRow.Item("Notas"))
                    ' The stored state is written as text and may be a value that is not in the
                    ' list; a null state gives "", which ButtonGrabar_Click then rejects.
                    Me.ComboEstadoLinea.Text = IIf(DBNull.Value.Equals(MRow.Item("EstadoLinea")) = True, "", MRow.Item("EstadoLinea"))


                    ' Rewrites each amount with two decimals and the culture's group separator,
                    ' for example 1234.5 becomes "1,234.50" under a culture that uses comma
                    ' grouping.
                    Me.TxtCantidad.Text = CDbl(Me.TxtCantidad.Text).ToString("N2")
                    Me.TxtPrecioPesos.Text = CDbl(Me.TxtPrecioPesos.Text).ToString("N2")
                    Me.TxtPrecio.Text = CDbl(Me.TxtPrecio.Text).ToString("N2")
                    Me.TxtDescDet.Text = CDbl(Me.TxtDescDet.Text).ToString("N2")
                    Me.TxtSubTot.Text = CDbl(Me.TxtSubTot.Text).ToString("N2")
                    Me.TxtCantCompra.Text = CDbl(Me.TxtCantCompra.Text).ToString("N2")
                    Me.TxtTotalCompra.Text = CDbl(Me.TxtTotalCompra.Text).ToString("N2")


                End If
                MRow.Close()
                Cierra_Coneccion()
            End With
        End If

    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click

        ' A code whose lookup failed leaves TxtNombre empty (see TxtIdRec_LostFocus), so this
        ' check also rejects unknown codes.
        If TxtIdRec.Text = "" Or TxtNombre.Text = "" Then
            MsgBox("Debe agregar Codigo Valido.")
            Exit Sub
        End If

        If TxtUniEmbalaje.Text = "" Then
            MsgBox("Debe agregar Unidad de embalaje Valida.")
            Exit Sub
        End If

        ' Val returns 0 for text that does not start with a number, so such input is refused here
        ' as well as a true zero.
        If Val(TxtCantidad.Text) = 0 Then
            MsgBox("Debe agregar Cantidad valida distinta de 0.")
            Exit Sub
        End If

        If Val(TxtPrecio.Text) = 0 Then
            MsgBox("Debe agregar Precio valido distinta de 0.")
            Exit Sub
        End If

        If ComboEstadoLinea.Text = "" Then
            MsgBox("Debe agregar Estado Valido.")
            Exit Sub
        End If

        Grabar()

    End Sub

    Private Sub Grabar()

        Dim myCommand1 As System.Data.SqlClient.SqlCommand
        Dim MiParam As System.Data.SqlClient.SqlParameter

        Try
            Abre_Coneccion()
            ' Each parameter is typed explicitly; the text boxes are converted with CDbl, except
            ' the factor, which is passed as text into a Money parameter.
            myCommand1 = New System.Data.SqlClient.SqlCommand("TORVEREX_compccdetalle_Grabar", Conn)
            myCommand1.CommandType = System.Data.CommandType.StoredProcedure

            MiParam = New System.Data.SqlClient.SqlParameter("@IdCCDetalle", SqlDbType.BigInt)
            ' 0 for a new line, otherwise the id loaded in Load; the procedure reports the
            ' resulting id through @IdCCDetalleAct.
            MiParam.Value = Val(TxtIdCCDetalle.Text)
            myCommand1.Parameters.Add(MiParam)

            MiParam = New System.Data.SqlClient.SqlParameter("@IdCCCabeza", SqlDbType.BigInt)
            MiParam.Value = MOD_LlaveActual2
            myCommand1.Parameters.Add(MiParam)

            MiParam = New System.Data.SqlClient.SqlParameter("@idrec", SqlDbType.VarChar, 20)
            MiParam.Value = Me.TxtIdRec.Text
            myCommand1.Parameters.Add(MiParam)

            MiParam = New System.Data.SqlClient.SqlParameter("@uniembalaje", SqlDbType.VarChar, 20)
            MiParam.Value = Me.TxtUniEmbalaje.Text
            myCommand1.Parameters.Add(MiParam)

            MiParam = New System.Data.SqlClient.SqlParameter("@factor", SqlDbType.Money)
            MiParam.Value = Me.TxtFactor.Text
            myCommand1.Parameters.Add(MiParam)

            MiParam = New System.Data.SqlClient.SqlParameter("@cantidad", SqlDbType.Money)
            MiParam.Value = CDbl(Me.TxtCantidad.Text)
            myCommand1.Parameters.Add(MiParam)

            MiParam = New System.Data.SqlClient.SqlParameter("@PrecioPesos", SqlDbType.Money)
            MiParam.Value = CDbl(Me.TxtPrecioPesos.Text)
            myCommand1.Parameters.Add(MiParam)

            MiParam = New System.Data.SqlClient.SqlParameter("@precio", SqlDbType.Money)
            MiParam.Value = CDbl(Me.TxtPrecio.Text)
            myCommand1.Parameters.Add(MiParam)

            MiParam = New System.Data.SqlClient.SqlParameter("@descdet", SqlDbType.Money)
            MiParam.Value = CDbl(Me.TxtDescDet.Text)
            myCommand1.Parameters.Add(MiParam)

            MiParam = New System.Data.SqlClient.SqlParameter("@subtot", SqlDbType.Money)
            MiParam.Value = CDbl(Me.TxtSubTot.Text)
            myCommand1.Parameters.Add(MiParam)

            MiParam = New System.Data.SqlClient.SqlParameter("@notas", SqlDbType.VarChar, 60)
            MiParam.Value = Me.TxtNotas.Text
            myCommand1.Parameters.Add(MiParam)

            MiParam = New System.Data.SqlClient.SqlParameter("@EstadoLinea", SqlDbType.VarChar, 20)
            MiParam.Value = Me.ComboEstadoLinea.Text
            myCommand1.Parameters.Add(MiParam)

            'agrega parametro de salida
            Dim param1 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@IdCCDetalleAct", SqlDbType.BigInt)
            param1.Direction = System.Data.ParameterDirection.Output
            myCommand1.Parameters.Add(param1)


            ' The returned reader is not read; the call only runs the procedure so the output
            ' parameter gets filled.
            myCommand1.ExecuteReader()

            Cierra_Coneccion()

            ' The output value is copied back into the id box just before the form closes.
            TxtIdCCDetalle.Text = param1.Value

            Me.Close()

        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub Inicia_Usuario()
        ' When the check fails, saving is blocked, but the fields stay editable.
        If Not Valida_Usuario("D5", 3) Then
            ButtonGrabar.Enabled = False
        End If
    End Sub

    Private Sub ButtonAyudaUniEmbalaje_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaUniEmbalaje.Click

        Dim MBuscar As New FormBUniEmbalaje

        ' Clearing the shared slots first means a dialog closed without a choice leaves an empty
        ' unit and factor 0 instead of values left over from an earlier lookup.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0

        ' The current resource code is handed to the packaging-unit dialog through the shared key.
        VELTEVIK_LlaveActual = Me.TxtIdRec.Text

        VELTEVIK_AccionActual = "Seleccionar"
        MBuscar.ShowDialog()


        Me.TxtUniEmbalaje.Text = VELTEVIK_varstr1
        ' Only varstr1 and varnum1 are read back, although varnum2 is also cleared.
        Me.TxtFactor.Text = VELTEVIK_varnum1


    End Sub

    Private Sub ButtonAyudaRecurso_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaRecurso.Click
        Dim MBuscar As New FormBRecursos

        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""

        VELTEVIK_LlaveActual6 = ""
        ' Passes the first aComboTipoUsoRec entry to the dialog through LlaveActual8, and an empty
        ' LlaveActual6.
        VELTEVIK_LlaveActual8 = aComboTipoUsoRec(0)

        VELTEVIK_AccionActual = "Seleccionar"
        MBuscar.ShowDialog()

        Me.TxtIdRec.Text = VELTEVIK_varstr1
        Me.TxtNombre.Text = VELTEVIK_varstr2
        Me.TxtUnidad.Text = VELTEVIK_varstr3
        ' A freshly chosen resource resets the packaging unit to its base unit with factor 1,
        ' discarding any packaging unit chosen earlier.
        Me.TxtUniEmbalaje.Text = VELTEVIK_varstr3
        Me.TxtFactor.Text = 1

    End Sub

    Private Sub ButtonAyudaRecurso1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaRecurso1.Click

        Dim MBuscar As New FormBRecursosPresupuestoOC

        Dim MRow As SqlClient.SqlDataReader
        Dim MCommand As SqlClient.SqlCommand

        Abre_Coneccion()
        MCommand = New System.Data.SqlClient.SqlCommand
        With MCommand
            ' The dialog is fed from a budget id, so the current work is first looked up with the
            ' shared client, company and work values, each replaced by "" when Nothing.
            .CommandText = String.Format("exec TORVEREX_mobras_Editar @Cliente, @Empresa, @Obra")
            .Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
            .Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
            .Parameters.AddWithValue("@Obra", If(VELTEVIK_Obra, ""))
            .Connection = Conn
            MRow = .ExecuteReader
            If MRow.Read Then
                Dim wpptotrabajo As Long
                ' A null budget id becomes 0, and the dialog is still shown with that key.
                wpptotrabajo = IIf(DBNull.Value.Equals(MRow.Item("IdPptoTrabajo")) = True, 0, MRow.Item("IdPptoTrabajo"))
                MRow.Close()
                ' The reader and connection are closed before the modal dialog opens, so the
                ' connection is not held open while the user browses.
                Cierra_Coneccion()

                VELTEVIK_varstr1 = ""
                VELTEVIK_varstr2 = ""
                VELTEVIK_varstr3 = ""

                VELTEVIK_LlaveActual = wpptotrabajo
                VELTEVIK_AccionActual = "Seleccionar"
                MBuscar.ShowDialog()

                Me.TxtIdRec.Text = VELTEVIK_varstr1
                Me.TxtNombre.Text = VELTEVIK_varstr2
                Me.TxtUnidad.Text = VELTEVIK_varstr3
                Me.TxtUniEmbalaje.Text = VELTEVIK_varstr3
                Me.TxtFactor.Text = 1

            Else
                ' When no work matches, the reader and connection are closed and no dialog is
                ' shown.
                MRow.Close()
                Cierra_Coneccion()
                MsgBox("No encontro Obra.")
            End If


        End With


    End Sub


    Private Sub TxtIdRec_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtIdRec.LostFocus

        Dim MRow As SqlClient.SqlDataReader
        Dim MCommand As SqlClient.SqlCommand

        ' Runs whenever the code box loses focus, including after a lookup dialog has filled it,
        ' so a typed code is checked against the resource table.
        If Me.TxtIdRec.Text <> "" Then
            Abre_Coneccion()
            MCommand = New System.Data.SqlClient.SqlCommand
            With MCommand
                .CommandText = String.Format("exec TORVEREX_mrecursos_editar @Cliente, @Empresa, @IdRec")
                .Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
                .Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
                .Parameters.AddWithValue("@IdRec", Me.TxtIdRec.Text)
                .Connection = Conn
                MRow = .ExecuteReader
                If MRow.Read Then
                    Me.TxtNombre.Text = IIf(DBNull.Value.Equals(MRow.Item("Nombre")) = True, "", MRow.Item("Nombre"))
                    Me.TxtUnidad.Text = IIf(DBNull.Value.Equals(MRow.Item("Unidad")) = True, "", MRow.Item("Unidad"))
                    ' An existing packaging unit is kept; the base unit with factor 1 is filled in
                    ' only when the packaging unit is still empty.
                    If Me.TxtUniEmbalaje.Text = "" Then
                        Me.TxtUniEmbalaje.Text = Me.TxtUnidad.Text
                        Me.TxtFactor.Text = 1
                    End If
                Else
                    ' An unknown code clears only the name, leaving unit and packaging unit
                    ' unchanged; the empty name then blocks saving.
                    Me.TxtNombre.Text = ""
                End If
                With Me
                    MRow.Close()
                    Cierra_Coneccion()
                End With
            End With
        Else
            'encera valores
            Me.TxtNombre.Text = ""
            Me.TxtUnidad.Text = ""

            Me.TxtUniEmbalaje.Text = ""
            ' With no code, all dependent fields are emptied and the factor is set to 0.
            Me.TxtFactor.Text = 0

        End If

    End Sub

    ''' <summary>
    ''' Leaving the quantity, peso price or discount box recalculates, but leaving the price box
    ''' does not.
    ''' </summary>
    Private Sub TxtCantidad_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCantidad.LostFocus
        Calcula()
    End Sub

    Private Sub TxtPrecioPesos_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPrecioPesos.LostFocus
        Calcula()
    End Sub

    Private Sub TxtDescDet_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDescDet.LostFocus
        Calcula()
    End Sub

    Private Sub Calcula()
        Try
            ' The peso price is always derived from the price, so a value typed into
            ' TxtPrecioPesos is overwritten when that box loses focus. Example: price 5 with
            ' wcambio 800 gives "4,000.00".
            Me.TxtPrecioPesos.Text = (Me.TxtPrecio.Text * wcambio).ToString("N2")
            ' Subtotal is quantity times price less the percentage discount. Example: quantity 10,
            ' price 5 and discount 20 give 50 − 10 = "40.00".
            Me.TxtSubTot.Text = ((Me.TxtCantidad.Text * Me.TxtPrecio.Text) - (CDbl(Me.TxtCantidad.Text) * CDbl(Me.TxtPrecio.Text) * CDbl(Me.TxtDescDet.Text) / 100)).ToString("N2")
        Catch ex As Exception
            ' Any box holding text that cannot be converted to a number ends up here; the message
            ' is shown and the earlier values stay in place.
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim MBuscar As New FormAAyuda
        ' Passes this form's name to the help form through the shared key; because Show is not
        ' modal, the key is overwritten while this form stays usable.
        VELTEVIK_LlaveActual = "FormECompraCCEdit"
        MBuscar.Show()
    End Sub
End Class
