' Edits and saves one detail line of a sales document. Leaving the quantity, price, discount, tax
' or exempt fields runs Calcula, which derives the price (from the currency price and wcambio, or
' from the retention advance), the discount, the subtotal, the tax (looked up through a stored
' procedure) and the total, then formats them. ButtonGrabar_Click checks the name, quantity and
' price, runs Calcula again and calls Grabar, which passes the form's fields to a stored procedure
' and reads back the line id. The database steps share Conn, which Abre_Coneccion opens and
' Cierra_Coneccion closes. Option Compare Text makes literal checks such as "Si" or "No Facturada"
' ignore case.
Option Compare Text

Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports System.Data.SqlClient


Partial Public Class FormDTEVentaDocEEdit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Maps the form's fields one by one onto the save procedure's parameters. A CDbl or CDec on
    ''' non-numeric text throws, and the Catch closes the connection and shows the error, so nothing
    ''' is saved.
    ''' </summary>
    Private Sub Grabar()
        Try
            Abre_Coneccion(False)
            Dim Cmd As SqlCommand
            Cmd = New SqlCommand("TORVEREX_FEventadocdetalle_Grabar", Conn)

            Cmd.CommandType = CommandType.StoredProcedure

            ' Val gives 0 for blank or non-numeric text, so a line that was never saved goes out
            ' with id 0.
            Dim Acodcli As New SqlParameter("@IdDTEDetalle", SqlDbType.BigInt)
            Acodcli.Value = Val(TxtIdDetalle.Text)
            Cmd.Parameters.Add(Acodcli)

            Dim Aidauto As New SqlParameter("@IdDTECabeza", SqlDbType.BigInt)
            Aidauto.Value = MOD_LlaveActual2
            Cmd.Parameters.Add(Aidauto)

            Dim Aidguia As New SqlParameter("@idguia", SqlDbType.BigInt)
            ' The guide id is sent only when it is positive. For example, wdidguia "0" or "" goes
            ' out as NULL.
            Aidguia.Value = IIf(Val(wdidguia) > 0, CDbl(wdidguia), DBNull.Value)
            Cmd.Parameters.Add(Aidguia)

            Dim Avlrcodigo As New SqlParameter("@vlrcodigo", SqlDbType.VarChar, 20)
            Avlrcodigo.Value = TxtIdRec.Text
            Cmd.Parameters.Add(Avlrcodigo)


            Dim Aindexe As New SqlParameter("@indexe", SqlDbType.Int)
            ' Because of Option Compare Text, "si" and "SI" also send 1.
            Aindexe.Value = IIf(ComboLineaExenta.Text = "Si", 1, 0)
            Cmd.Parameters.Add(Aindexe)


            Dim Anombre As New SqlParameter("@nombre", SqlDbType.VarChar, 80)
            Anombre.Value = TxtNombre.Text
            Cmd.Parameters.Add(Anombre)

            Dim Adimension As New SqlParameter("@notas", SqlDbType.VarChar, 1000)
            Adimension.Value = TxtNotas.Text
            Cmd.Parameters.Add(Adimension)

            Dim AQtyref As New SqlParameter("@qtyref", SqlDbType.Money)
            ' The reference quantity, unit and price, and @idrec further down, always go out as
            ' NULL from this screen.
            AQtyref.Value = DBNull.Value
            Cmd.Parameters.Add(AQtyref)


            Dim Aunmdref As New SqlParameter("@unmdref", SqlDbType.VarChar, 4)
            Aunmdref.Value = DBNull.Value
            Cmd.Parameters.Add(Aunmdref)

            Dim ARefPrecio As New SqlParameter("@prcref", SqlDbType.Money)
            ARefPrecio.Value = DBNull.Value
            Cmd.Parameters.Add(ARefPrecio)

            Dim AQtyitem As New SqlParameter("@qtyitem", SqlDbType.Money)
            AQtyitem.Value = CDbl(TxtCantidad.Text)
            Cmd.Parameters.Add(AQtyitem)

            Dim Aunmditem As New SqlParameter("@unmditem", SqlDbType.VarChar, 4)
            Aunmditem.Value = TxtUnidad.Text
            Cmd.Parameters.Add(Aunmditem)

            Dim APrecio As New SqlParameter("@Precio", SqlDbType.Money)
            APrecio.Value = CDbl(TxtPrecio.Text)
            Cmd.Parameters.Add(APrecio)

            Dim Apreciomoneda As New SqlParameter("@preciomoneda", SqlDbType.Money)
            Apreciomoneda.Value = CDbl(TxtPrecioMoneda.Text)
            Cmd.Parameters.Add(Apreciomoneda)

            Dim Atipoconv As New SqlParameter("@fctconv", SqlDbType.Money)
            Atipoconv.Value = Convert.ToDouble(wcambio)
            Cmd.Parameters.Add(Atipoconv)


            Dim Adesctopct As New SqlParameter("@descuentopct", SqlDbType.Money)
            Adesctopct.Value = CDbl(TxtDescDet.Text)
            Cmd.Parameters.Add(Adesctopct)

            Dim ADesctomonto As New SqlParameter("@descuentomonto", SqlDbType.Money)
            ADesctomonto.Value = CDbl(txtdescvalor.Text)
            Cmd.Parameters.Add(ADesctomonto)

            Dim Aimpuestotipo As New SqlParameter("@impuestotipo", SqlDbType.Int)
            Aimpuestotipo.Value = Val(ComboImpuesto.SelectedValue.ToString())
            Cmd.Parameters.Add(Aimpuestotipo)

            Dim Aimpuesto As New SqlParameter("@montoitem", SqlDbType.Money)
            ' @montoitem takes the subtotal after discount and before tax, while @subtot below
            ' takes txtmtotal, which includes the tax only when the tax type applies it to the
            ' line.
            Aimpuesto.Value = CDbl(TxtSubTot.Text)
            Cmd.Parameters.Add(Aimpuesto)

            Dim AIdRB As New SqlParameter("@idrec", SqlDbType.VarChar, 20)
            AIdRB.Value = DBNull.Value
            Cmd.Parameters.Add(AIdRB)

            Dim ACresultado As New SqlParameter("@cresultado", SqlDbType.VarChar, 20)
            ACresultado.Value = TxtCResultado.Text
            Cmd.Parameters.Add(ACresultado)

            Dim impuestoporc As New SqlParameter("@impuestoporc", SqlDbType.Money)
            impuestoporc.Value = CDbl(tasaImp.Text)
            Cmd.Parameters.Add(impuestoporc)

            Dim impuestovalor As New SqlParameter("@impuestovalor", SqlDbType.Money)
            impuestovalor.Value = CDbl(txtvalImp.Text)
            Cmd.Parameters.Add(impuestovalor)

            Dim subtot As New SqlParameter("@subtot", SqlDbType.Money)
            subtot.Value = CDbl(txtmtotal.Text)
            Cmd.Parameters.Add(subtot)

            ' When retention is unchecked, these six parameters are left out of the call entirely
            ' rather than being sent as NULL.
            If ChkRetencion.Checked Then
                Dim Aporcentaje As New SqlParameter("@PorcRetencion", SqlDbType.Decimal)
                Aporcentaje.Precision = 8
                Aporcentaje.Scale = 5
                Aporcentaje.Value = CDec(TxtPorcRetencion.Text)
                Cmd.Parameters.Add(Aporcentaje)

                Dim ATipoRetencio As New SqlParameter("@TipoRetencion", SqlDbType.VarChar, 12)
                ATipoRetencio.Value = CBBTipoRetencion.Text
                Cmd.Parameters.Add(ATipoRetencio)

                Dim ANumResoluc As New SqlParameter("@ObraRetencion", SqlDbType.VarChar, 50)
                ANumResoluc.Value = ComboObra1.Text
                Cmd.Parameters.Add(ANumResoluc)

                Dim AAvance As New SqlParameter("@Avance", SqlDbType.Decimal)
                AAvance.Precision = 18
                AAvance.Scale = 5
                AAvance.Value = CDec(TxtAvance.Text)
                Cmd.Parameters.Add(AAvance)

                Dim ARetencion As New SqlParameter("@Retencion", SqlDbType.Decimal)
                ARetencion.Precision = 18
                ARetencion.Scale = 5
                ' The retention amount comes from the non-invoiced box only when the retention
                ' type reads "No Facturada". Any other type takes the invoiced box.
                ARetencion.Value = CDec(If(CBBTipoRetencion.Text = "No Facturada", TxtRetencionNoFacturada.Text, TxtRetencionFacturada.Text))
                Cmd.Parameters.Add(ARetencion)

                Dim AEstPagoRet As New SqlParameter("@EstPagoRet", SqlDbType.VarChar, 15)
                AEstPagoRet.Value = TxtEstPagoRet.Text
                Cmd.Parameters.Add(AEstPagoRet)
            End If

            Dim AiddteDetNew As New SqlParameter("@IdDTEDetalleAct", SqlDbType.BigInt)
            AiddteDetNew.Direction = ParameterDirection.Output
            Cmd.Parameters.Add(AiddteDetNew)

            Cmd.ExecuteReader()
            Cierra_Coneccion()

            ' The id returned through the output parameter replaces the one on the form, so a
            ' saved new line now carries its real id.
            TxtIdDetalle.Text = AiddteDetNew.Value

            ' Outside the resources flow, a save closes the form. In that flow the form stays open
            ' and clears itself for the next line.
            If XdesdeRecursos <> "DesdeRecursos" Then
                Me.Close()
            Else
                MsgBox("Grabado Exitosamente")
                ' Resetting the id to 0 makes the next save send a fresh line instead of
                ' overwriting the one just stored.
                TxtIdDetalle.Text = 0
                TxtIdRec.Text = ""

                TxtNombre.Text = ""
                TxtUnidad.Text = ""

                TxtPrecioMoneda.Text = 0
                TxtPrecio.Text = 0
                TxtDescDet.Text = 0
                txtdescvalor.Text = 0
                TxtCantidad.Text = 0
                TxtSubTot.Text = 0
                txtvalImp.Text = 0
                txtmtotal.Text = 0
                TxtRetencionFacturada.Text = 0
                TxtRetencionNoFacturada.Text = 0
                TxtPorcRetencion.Text = 0
                TxtEstPagoRet.Text = ""
                CBBTipoRetencion.SelectedIndex = 0
                ComboObra1.Text = ""
                TxtAvance.Text = 0
            End If


        Catch ex As Exception
            If Conn IsNot Nothing Then Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub Inicia_Usuario()

    End Sub

    ''' <summary>
    ''' These handlers fire on LostFocus rather than on each keystroke, so derived fields refresh
    ''' only when the user leaves a field.
    ''' </summary>
    Private Sub TxtCantidad_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCantidad.LostFocus
        Calcula()
    End Sub

    Private Sub TxtPrecioMoneda_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPrecioMoneda.LostFocus
        ' A new currency price drives the net price, so the tax-inclusive one is derived again.
        TxtPrecioImp.Text = 0
        Calcula()
    End Sub

    Private Sub TxtDescDet_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDescDet.LostFocus
        Calcula()
    End Sub
    Private Sub txtdescvalor_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtdescvalor.LostFocus
        Calcula()
    End Sub

    Private Sub TxtPrecio_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPrecio.LostFocus
        ' Zeroing the tax-inclusive price makes the end of Calcula rebuild it from the new net
        ' price, instead of deriving the net price from the old inclusive one.
        TxtPrecioImp.Text = 0
        Calcula()

    End Sub

    ''' <summary>
    ''' Despite its name, this runs on LostFocus. An exempt line ("Si") cannot use the special-tax
    ''' checkbox, and either choice clears the chosen tax, its value and its rate before
    ''' recalculating.
    ''' </summary>
    Private Sub ComboLineaExenta_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboLineaExenta.LostFocus

        If ComboLineaExenta.Text = "Si" Then
            CheckBoxImpEsp.Enabled = False
        Else
            CheckBoxImpEsp.Enabled = True
        End If
        CheckBoxImpEsp.Checked = False
        ComboImpuesto.SelectedValue = 0
        txtvalImp.Text = 0
        tasaImp.Text = 0
        Calcula()
    End Sub


    ''' <summary>
    ''' Runs in fixed steps: currency price from the retention, local price, discount, subtotal, tax
    ''' and total, then rounding by country and syncing of the tax-inclusive price. Errors in the
    ''' first block show a message, and the formatting block still runs afterwards.
    ''' </summary>
    Private Sub Calcula()
        Try
            txtvalImp.Enabled = False
            ' With retention, index 1 sets the currency price to the advance minus the
            ' non-invoiced retention, and index 0 sets it to the advance alone. For example, an
            ' advance of 1000 and a retention of 100 give 900 at index 1.
            If ChkRetencion.Checked And CBBTipoRetencion.SelectedIndex = 1 Then
                TxtPrecioMoneda.Text = CDbl(TxtAvance.Text) - CDbl(TxtRetencionNoFacturada.Text)
            ElseIf ChkRetencion.Checked And CBBTipoRetencion.SelectedIndex = 0 Then
                TxtPrecioMoneda.Text = CDbl(TxtAvance.Text)
            End If
            If ChkRetencion.Checked Then
                Select Case CBBTipoRetencion.SelectedIndex
                    Case 0 ' Cuando es solo retencion (No Facturada)
                        TxtPrecio.Text = CDbl(TxtAvance.Text).ToString("N2")
                    Case 1 ' Cuando es Retencion + facturada
                        TxtPrecio.Text = CDbl(CDbl(TxtAvance.Text).ToString("N2") - CDbl(TxtRetencionNoFacturada.Text).ToString("N2")).ToString("N2")
                End Select
            Else
                ' Document types 110, 111 and 112 take the currency price as the local price
                ' unchanged. Other types multiply it by wcambio, so 10 × 950 gives 9,500.00.
                If wtipodoc = 110 Or wtipodoc = 111 Or wtipodoc = 112 Then
                    TxtPrecio.Text = CDbl(TxtPrecioMoneda.Text).ToString("N2")
                Else
                    TxtPrecio.Text = (CDbl(TxtPrecioMoneda.Text) * Convert.ToDouble(wcambio)).ToString("N2")
                End If
            End If

            ' A percentage above zero wins and recomputes the amount, rounded to a whole number.
            ' For example, 2 × 1,000 at 5% gives 100. Otherwise a positive amount sets the
            ' percentage back: 100 × 100 / 2,000 gives 5.
            If Val(TxtDescDet.Text) > 0 Then

                txtdescvalor.Text = CDec(CDbl(TxtCantidad.Text) * CDbl(TxtPrecio.Text) * CDbl(TxtDescDet.Text) / 100).ToString("N0")
            ElseIf Val(txtdescvalor.Text) > 0 Then
                TxtDescDet.Text = Convert.ToDouble(CDec(txtdescvalor.Text * 100)) / CDbl((CDbl(TxtCantidad.Text) * CDbl(TxtPrecio.Text)).ToString("N0"))
            Else
                txtdescvalor.Text = 0
            End If

            ' Subtotal is quantity times price minus the discount amount. For example, 2,000 − 100
            ' gives 1,900.
            TxtSubTot.Text = CDbl((CDbl(TxtCantidad.Text) * CDbl(TxtPrecio.Text) - CDbl(txtdescvalor.Text).ToString("N2")))

            ' When SelectedValue prints as the row-view type name, no tax code can be read, so tax
            ' and rate become zero and the total equals the subtotal. Exit Sub here also skips the
            ' rounding and tax-inclusive price steps at the end.
            If ComboImpuesto.SelectedValue.ToString() = "System.Data.DataRowView" Then
                txtvalImp.Text = "0"
                tasaImp.Text = "0"
                txtmtotal.Text = CDbl(TxtSubTot.Text)
                Exit Sub
            End If

            ' A positive tax code is looked up to get its formula flag, its application flag and
            ' its percentage.
            If Val(ComboImpuesto.SelectedValue.ToString()) > 0 Then

                Dim vcformula As String = ""
                Dim vaplica As String = ""
                Dim vporcent As Decimal = 0
                Abre_Coneccion(False)
                Dim cmdImp As New SqlCommand()
                cmdImp.CommandText = "exec TORVEREX_FE_TipoImpSII_Editar @cliente, @empresa, @tipo"
                cmdImp.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
                cmdImp.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
                cmdImp.Parameters.AddWithValue("@tipo", Val(ComboImpuesto.SelectedValue))
                cmdImp.Connection = Conn
                Dim drImp As SqlDataReader = cmdImp.ExecuteReader()

                If drImp.Read Then
                    ' NULL columns fall back to "" for the flags and 0 for the percentage.
                    vcformula = IIf(DBNull.Value.Equals(drImp("cformula")), "", drImp("cformula"))
                    vaplica = IIf(DBNull.Value.Equals(drImp("aplica")), "", drImp("aplica"))
                    vporcent = IIf(DBNull.Value.Equals(drImp("porcent")), "0", drImp("porcent"))
                End If

                drImp.Close()
                Cierra_Coneccion()

                ' Only formula "F" lets the user type the tax value. Any other formula zeroes and
                ' locks it. The rate is shown either way.
                If vcformula = "F" Then
                    txtvalImp.Enabled = True
                    tasaImp.Text = vporcent

                Else
                    txtvalImp.Text = 0
                    txtvalImp.Enabled = False
                    tasaImp.Text = vporcent
                End If

                ' A positive rate overwrites any typed tax with subtotal × rate / 100, rounded to
                ' a whole number. For example, 1,900 at 19% gives 361.
                If vporcent > 0 Then
                    txtvalImp.Text = CDec(CDbl(TxtSubTot.Text) * vporcent / 100).ToString("N0")
                End If

                ' Only application flag "L" adds the tax into the total. Otherwise the tax is
                ' shown but the total stays equal to the subtotal.
                If vaplica = "L" Then
                    If txtvalImp.Text = "" Then
                        txtvalImp.Text = 0
                    End If
                    txtmtotal.Text = CDbl(TxtSubTot.Text) + CDbl(txtvalImp.Text)
                Else
                    txtmtotal.Text = CDbl(TxtSubTot.Text)
                End If

            Else
                txtvalImp.Text = "0"
                tasaImp.Text = "0"
                txtmtotal.Text = CDbl(TxtSubTot.Text)
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        ' For Chile only the total takes VELTEVIK_DecimalesMoneda decimals. Elsewhere the price,
        ' discount, percentage, tax and total do too.
        If VELTEVIK_Pais.ToUpper.ToString = "CHILE" Then
            If IsNumeric(txtmtotal.Text) Then txtmtotal.Text = CDbl(txtmtotal.Text).ToString("N" & VELTEVIK_DecimalesMoneda)
        Else
            If IsNumeric(TxtPrecio.Text) Then TxtPrecio.Text = CDbl(TxtPrecio.Text).ToString("N" & VELTEVIK_DecimalesMoneda)
            If IsNumeric(txtdescvalor.Text) Then txtdescvalor.Text = CDbl(txtdescvalor.Text).ToString("N" & VELTEVIK_DecimalesMoneda)
            If IsNumeric(TxtDescDet.Text) Then TxtDescDet.Text = CDbl(TxtDescDet.Text).ToString("N" & VELTEVIK_DecimalesMoneda)
            If IsNumeric(txtmtotal.Text) Then txtmtotal.Text = CDbl(txtmtotal.Text).ToString("N" & VELTEVIK_DecimalesMoneda)
            If IsNumeric(txtvalImp.Text) Then txtvalImp.Text = CDbl(txtvalImp.Text).ToString("N" & VELTEVIK_DecimalesMoneda)

        End If
        ' Advance, retentions, price and subtotal are always reformatted to two decimals, so the
        ' price ends at N2 even after the country step above. A zero tax-inclusive price is filled
        ' from the net price through MontoConIGV with a third argument of 1. Any other value is
        ' sent to MontoConIGV with a third argument of 2, and the result replaces the net price.
        Try
            TxtAvance.Text = CDbl(TxtAvance.Text).ToString("N2")
            TxtRetencionFacturada.Text = CDbl(TxtRetencionFacturada.Text).ToString("N2")
            TxtRetencionNoFacturada.Text = CDbl(TxtRetencionNoFacturada.Text).ToString("N2")
            TxtPrecio.Text = CDbl(TxtPrecio.Text).ToString("N2")
            TxtSubTot.Text = CDbl(TxtSubTot.Text).ToString("N2")
            If TxtPrecioImp.Text = 0 Then
                TxtPrecioImp.Text = MontoConIGV(TxtPrecio.Text, 0, 1, 0)
            Else
                TxtPrecio.Text = MontoConIGV(TxtPrecioImp.Text, 0, 2, 0)
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Leaving the tax combo recalculates, so a new tax choice reaches the tax value and the total.
    ''' </summary>
    Private Sub ComboConStock_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboImpuesto.LostFocus
        Calcula()
    End Sub

    ''' <summary>
    ''' Loads the tax types for the given document type and the reference type in WTIPODOCREF1. A
    ''' "Seleccione Impuesto" row with code "0" is placed first, so Val yields 0 and Calcula takes
    ''' its no-tax branch.
    ''' </summary>
    Private Sub llena_tipos(ByVal tipodoc As Integer)
        Dim DAP As SqlDataAdapter
        Dim TablaTipos As New DataTable
        Dim FILA_NUEVA As DataRow
        Dim sSql As String

        sSql = "exec TORVEREX_FE_TipoImpSII_Buscar @cliente, @empresa, @tipodoc, @tipodocref"
        Abre_Coneccion(False)
        DAP = New SqlDataAdapter(sSql, Conn)
        DAP.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        DAP.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        DAP.SelectCommand.Parameters.AddWithValue("@tipodoc", tipodoc)
        DAP.SelectCommand.Parameters.AddWithValue("@tipodocref", Val(WTIPODOCREF1))
        DAP.Fill(TablaTipos)

        FILA_NUEVA = TablaTipos.NewRow
        FILA_NUEVA("Nombre") = "Seleccione Impuesto"
        FILA_NUEVA("CodigoSII") = "0"
        TablaTipos.Rows.InsertAt(FILA_NUEVA, 0)

        ComboImpuesto.DataSource = TablaTipos
        ComboImpuesto.DisplayMember = "Nombre"
        ComboImpuesto.ValueMember = "CodigoSII"
        Cierra_Coneccion()

    End Sub

    ''' <summary>
    ''' Runs on LostFocus. When the tax type has a positive rate, Calcula overwrites whatever value
    ''' was typed here.
    ''' </summary>
    Private Sub txtvalImp_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtvalImp.LostFocus
        Calcula()
    End Sub

    ''' <summary>
    ''' Checking only shows the special-tax panel. Unchecking hides it and also clears the tax
    ''' choice, value and rate before recalculating.
    ''' </summary>
    Private Sub CheckBoxImpEsp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxImpEsp.CheckedChanged
        If CheckBoxImpEsp.Checked = True Then
            PanelImpEsp.Visible = True
        Else
            PanelImpEsp.Visible = False
            ComboImpuesto.SelectedValue = 0
            txtvalImp.Text = 0
            tasaImp.Text = 0

        End If
        Calcula()
    End Sub

    Private Sub ButtonNuevo_Click(sender As Object, e As EventArgs) Handles ButtonNuevo.Click
        Nuevo()
    End Sub

    ''' <summary>
    ''' The shared strings are cleared and the action set to "Seleccionar" before the modal dialog
    ''' opens. Whatever the dialog leaves in VELTEVIK_varstr1, including "", becomes the class.
    ''' </summary>
    Private Sub ButtonAyudaClase_Click(sender As Object, e As EventArgs) Handles ButtonAyudaClase.Click
        Dim F As New FormERecursosClase

        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"

        F.ShowDialog()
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

    ''' <summary>
    ''' Copies the global action into the search-side action and prefills the resource id from
    ''' VELTEVIK_LlaveActual6. The select button is enabled only when the action is "Seleccionar".
    ''' </summary>
    Private Sub INICIABUSQUEDA()
        MOD_AccionActualB = VELTEVIK_AccionActual
        KeyBuscarB = ""

        Inicia_camposB()
        TxtIdRec.Text = VELTEVIK_LlaveActual6
        Inicia_UsuarioB()

        If MOD_AccionActualB = "Seleccionar" Then
            ButtonSeleccionar.Enabled = True
        Else
            ButtonSeleccionar.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Checks the line, recomputes it and saves it, as the twin line screen does. Guides (52),
    ''' and notes 56 and 61 may carry a zero quantity or price.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        If TxtNombre.Text.Trim = "" Then
            MsgBox("Debe agregar Nombre del Item.")
            Exit Sub
        End If
        ' IsNumeric is checked before CDbl, so non-numeric text stops here with a message instead
        ' of throwing.
        If IsNumeric(TxtCantidad.Text) Then
            If (CDbl(TxtCantidad.Text) = 0) And (wtipodoc <> "52" And wtipodoc <> "61" And wtipodoc <> "56") Then
                MsgBox("Debe agregar Cantidad valida distinta de 0.")
                Exit Sub
            End If
        Else
            MsgBox("Cantidad No es un numero valido.")
            Exit Sub
        End If
        If IsNumeric(TxtPrecio.Text) Then
            If (CDbl(TxtPrecio.Text) = 0) And (wtipodoc <> "52" And wtipodoc <> "61" And wtipodoc <> "56") Then
                MsgBox("Debe agregar Precio valido distinta de 0.")
                Exit Sub
            End If
        Else
            MsgBox("Precio No es un numero valido.")
            Exit Sub
        End If
        ' Calcula runs again so the saved values match the fields even if the last edit never lost
        ' focus. An error inside Calcula only shows a message, and Grabar still runs.
        Calcula()
        Grabar()
    End Sub

End Class
