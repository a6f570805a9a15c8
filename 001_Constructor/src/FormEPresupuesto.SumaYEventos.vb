' Recalculates a construction budget's contingency, general-expense and profit amounts from their
' percentages and the subtotal, and recalculates tax, retention and total whenever one of their
' inputs loses focus. It also looks up the client by RUT, moves areas up or down through stored
' procedures and opens dialog forms. Inputs reach those dialogs only through the shared VELTEVIK_
' variables and KeyBuscar, so they are always assigned before ShowDialog or Show is called.
' Handlers that change stored data call Grabar(0) first and Llena_Campos or Llena_Detalle
' afterwards, so the form is refreshed from the database after each save.
Option Compare Text

Imports System.Data.SqlClient

Partial Public Class FormEPresupuesto
    Inherits System.Windows.Forms.Form

#Region " Procedimientos "

    ''' <summary>
    ''' Opens the area editor as a modal dialog for the selected row of DGVAreas and reloads the
    ''' budget fields once it closes.
    ''' </summary>
    Private Sub VerPartidasG()

        Dim ObjVerPresupuesto As New FormEPresupuestoArea1
        ' CurrentCell is Nothing when the grid has no rows, and a current cell that is not
        ' selected also counts as no selection, so both cases only show the message.
        If Not IsNothing(DGVAreas.CurrentCell) Then
            If DGVAreas.CurrentCell.Selected Then

                ' The dialog is created without arguments, so the area id is handed over through
                ' both shared keys, with the action set to "Editar", before ShowDialog.
                VELTEVIK_LlaveActual = DGVAreas.Item("IdArea", DGVAreas.CurrentCell.RowIndex).Value
                KeyBuscar = DGVAreas.Item("IdArea", DGVAreas.CurrentCell.RowIndex).Value
                VELTEVIK_AccionActual = "Editar"
                Cursor = Cursors.WaitCursor
                ObjVerPresupuesto.ShowDialog()
                Cursor = Cursors.Default
                ' Runs only after the modal dialog has closed, so any totals the dialog changed
                ' are picked up.
                Llena_Campos()

            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If

    End Sub

    ''' <summary>
    ''' Runs the area-sum procedure for the current client, company and budget id. Any exception
    ''' closes the connection and is shown in full; the reader it returns is never read.
    ''' </summary>
    Private Sub Suma()
        Try
            Abre_Coneccion()
            Dim SqlCommand As New SqlCommand
            SqlCommand.CommandText = "exec TORVEREX_obrapresup_SumaAreas @cliente, @empresa, @idppto"
            SqlCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
            SqlCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
            SqlCommand.Parameters.AddWithValue("@idppto", TxtIdPpto.Text)
            SqlCommand.Connection = Conn
            Dim Dr As SqlDataReader = SqlCommand.ExecuteReader
            Cierra_Coneccion()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Derives the three surcharge amounts from their percentages and TxtSuma. When included mode
    ''' is on, the amounts are taken from the net base inside the total: TxtSuma 1150 with 5%, 5%
    ''' and 5% gives 1150 / 1.15 = 1000, so each PU box gets 50. When included mode is off, each
    ''' amount is 5% of 1150, which is 57.5.
    ''' </summary>
    Private Sub Suma1()
        ' The intermediate base is held as a String, so each quotient is turned into text and
        ' implicitly converted back to a number inside every product below.
        Dim Suma As String

        ' The flag is set only by TxtValGastoGral_LostFocus. It makes a typed general-expense
        ' amount win over the old percentage, for example 200 * 100 / 4000 = 5%. Clearing it
        ' ensures that later recalculations start from the percentage again.
        If flagValGastoGral = True Then
            TxtPorcGastoGral.Text = (CDbl(CDec(TxtValGastoGral.Text) * 100) / CDbl(TxtSuma.Text)).ToString("N" & NParammBuscar("Can_ObraPresup_GastosGenerales", dsN).ToString)
            flagValGastoGral = False
        End If

        Suma = 0
        ' And does not short-circuit, so all three percentage boxes are parsed even when included
        ' mode is off; empty or non-numeric text makes CDec throw. When the percentages add up to
        ' zero, the not-included branch is used even in included mode.
        If RadioButtonInc.Checked = True And CDec(TxtPorcImprevisto.Text) + CDec(TxtPorcGastoGral.Text) + CDec(TxtPorcUtilidad.Text) <> 0 Then
            Suma = CDec(TxtSuma.Text) / (1 + ((CDec(TxtPorcImprevisto.Text) + CDec(TxtPorcGastoGral.Text) + CDec(TxtPorcUtilidad.Text)) / 100))
        Else
            Suma = TxtSuma.Text
        End If

        ' Only one set of boxes is ever non-zero. Included mode fills the PU boxes and hides
        ' PictureDetalle; otherwise the plain boxes are filled and PictureDetalle is shown.
        If RadioButtonInc.Checked = True And CDec(TxtPorcImprevisto.Text) + CDec(TxtPorcGastoGral.Text) + CDec(TxtPorcUtilidad.Text) <> 0 Then
            TxtValImprevisto.Text = 0
            TxtValGastoGral.Text = 0
            TxtValUtilidad.Text = 0
            ' The number of decimals comes from NParammBuscar, which looks up the named parameter
            ' in dsN. The "N" format also adds group separators, which CDec has to parse back on
            ' the next recalculation.
            TxtValImprevistoPU.Text = (CDec(TxtPorcImprevisto.Text) * Suma / 100).ToString("N" & NParammBuscar("Can_ObraPresup_Imprevistos", dsN).ToString)
            TxtValGastoGralPU.Text = (CDec(TxtPorcGastoGral.Text) * Suma / 100).ToString("N" & NParammBuscar("Can_ObraPresup_GastosGenerales", dsN).ToString)
            TxtValUtilidadPU.Text = (CDec(TxtPorcUtilidad.Text) * Suma / 100).ToString("N" & NParammBuscar("Can_ObraPresupPar_Utilidad", dsN).ToString)
            PictureDetalle.Visible = False
        Else
            TxtValImprevisto.Text = (CDec(TxtPorcImprevisto.Text) * Suma / 100).ToString("N" & NParammBuscar("Can_ObraPresup_Imprevistos", dsN).ToString)
            TxtValGastoGral.Text = (CDec(TxtPorcGastoGral.Text) * Suma / 100).ToString("N" & NParammBuscar("Can_ObraPresup_GastosGenerales", dsN).ToString)
            TxtValUtilidad.Text = (CDec(TxtPorcUtilidad.Text) * Suma / 100).ToString("N" & NParammBuscar("Can_ObraPresupPar_Utilidad", dsN).ToString)
            TxtValImprevistoPU.Text = 0
            TxtValGastoGralPU.Text = 0
            TxtValUtilidadPU.Text = 0
            PictureDetalle.Visible = True
        End If

    End Sub

#End Region

#Region " Eventos "

    ''' <summary>
    ''' An empty RUT skips the lookup and leaves the previous client id and name in place. Otherwise
    ''' the RUT is first normalised by ChequeaRut and the normalised text is used for the query.
    ''' </summary>
    Private Sub TxtRut_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRut.LostFocus
        If TxtRut.Text <> "" Then
            TxtRut.Text = ChequeaRut(TxtRut.Text)
            Abre_Coneccion()
            Dim SqlCommand As New SqlCommand
            Dim Dr As SqlDataReader
            SqlCommand.CommandText = "exec TORVEREX_mpersonas_editar @cliente, @empresa, '', @rut"
            SqlCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
            SqlCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
            SqlCommand.Parameters.AddWithValue("@rut", TxtRut.Text)
            SqlCommand.Connection = Conn
            Dr = SqlCommand.ExecuteReader
            ' Only the first row returned is used. DBNull columns become empty text, and a RUT
            ' that is not found resets the id to 0 and clears the name after the message.
            If Dr.Read Then
                TxtIdPer.Text = IIf(DBNull.Value.Equals(Dr.Item("IdPer")), "", Dr.Item("IdPer"))
                TxtNombrePer.Text = IIf(DBNull.Value.Equals(Dr.Item("Nombre")), "", Dr.Item("Nombre"))
            Else
                MsgBox("Cliente No existe.")
                TxtIdPer.Text = 0
                TxtNombrePer.Text = ""
            End If
            Dr.Close()
            Cierra_Coneccion()
        End If
    End Sub

    ''' <summary>
    ''' Hands the budget id, number and name, taken as raw text, to the reports dialog through the
    ''' first three shared keys, with the action set to "Seleccionar".
    ''' </summary>
    Private Sub ButtonInformes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonInformes.Click

        Dim ObjFormInformes As New FormInfPresupuesto
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = TxtIdPpto.Text
        VELTEVIK_LlaveActual2 = TxtNroPpto.Text
        VELTEVIK_LlaveActual3 = TxtNombrePpto.Text
        ObjFormInformes.ShowDialog()

    End Sub

    ''' <summary>
    ''' The total is net plus tax minus retention. Unlike the other total recalculations, it is
    ''' written with the default ToString and has no decimal setting applied.
    ''' </summary>
    Private Sub TxtRet65Iva_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRet65Iva.LostFocus
        TxtTotal.Text = (CDec(TxtNeto.Text) + CDec(TxtIva.Text) - CDec(TxtRet65Iva.Text)).ToString
    End Sub

    ''' <summary>
    ''' All three percentage boxes recalculate the surcharges the same way, through Suma1.
    ''' </summary>
    Private Sub TxtPorcImprevisto_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPorcImprevisto.LostFocus
        Suma1()
    End Sub

    Private Sub TxtPorcGastoGral_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPorcGastoGral.LostFocus
        Suma1()
    End Sub

    Private Sub TxtPorcUtilidad_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPorcUtilidad.LostFocus
        Suma1()
    End Sub

    ''' <summary>
    ''' Recomputes the whole tax chain in order, because each value depends on the one before it.
    ''' For example, net 1000 at 19% gives tax 190, a 65% credit gives retention 123.5, and the
    ''' total is 1000 + 190 - 123.5 = 1066.5.
    ''' </summary>
    Private Sub TxtPorcIva_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPorcIva.LostFocus
        TxtIva.Text = (CDbl(TxtPorcIva.Text) * CDbl(TxtNeto.Text) / 100).ToString("N" & NParammBuscar("Can_ObraPresup_Iva", dsN).ToString)
        TxtRet65Iva.Text = (CDbl(TxtPorcCredito.Text) * CDbl(TxtIva.Text) / 100).ToString("N" & NParammBuscar("Can_ObraPresup_Ret65Iva", dsN).ToString)
        TxtTotal.Text = (CDbl(TxtNeto.Text) + CDbl(TxtIva.Text) - CDbl(TxtRet65Iva.Text)).ToString("N" & NParammBuscar("Can_ObraPresup_Total", dsN).ToString)
    End Sub

    ''' <summary>
    ''' The tax itself is left unchanged, and only retention and total follow the new credit
    ''' percentage. The arithmetic is done in Decimal and converted to Double just for formatting.
    ''' </summary>
    Private Sub TxtPorcCredito_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPorcCredito.LostFocus
        TxtRet65Iva.Text = CDbl(CDec(TxtPorcCredito.Text) * CDec(TxtIva.Text) / 100).ToString("N" & NParammBuscar("Can_ObraPresup_Ret65Iva", dsN).ToString)
        TxtTotal.Text = CDbl(CDec(TxtNeto.Text) + CDec(TxtIva.Text) - CDec(TxtRet65Iva.Text)).ToString("N" & NParammBuscar("Can_ObraPresup_Total", dsN).ToString)
    End Sub

    ''' <summary>
    ''' A tax amount typed by hand is kept as entered, and the retention and total are derived from
    ''' it.
    ''' </summary>
    Private Sub TxtIva_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtIva.LostFocus
        TxtRet65Iva.Text = CDbl(CDec(TxtPorcCredito.Text) * CDec(TxtIva.Text) / 100).ToString("N" & NParammBuscar("Can_ObraPresup_Ret65Iva", dsN).ToString)
        TxtTotal.Text = CDbl(CDec(TxtNeto.Text) + CDec(TxtIva.Text) - CDec(TxtRet65Iva.Text)).ToString("N" & NParammBuscar("Can_ObraPresup_Total", dsN).ToString)
    End Sub

    ''' <summary>
    ''' Grabar(0) runs before Llena_Campos, so the reload reads back what was just saved, including
    ''' the newly clicked mode.
    ''' </summary>
    Private Sub RadioButtonInc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButtonInc.Click
        Grabar(0)
        Llena_Campos()
    End Sub

    Private Sub RadioButtonNoInc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButtonNoInc.Click
        Grabar(0)
        Llena_Campos()
    End Sub

    ''' <summary>
    ''' Looks up the work assigned to this budget. The reader and connection are closed on both
    ''' branches, and when no work is found the handler returns before the locations dialog is
    ''' created or opened.
    ''' </summary>
    Private Sub ButtonUbicaciones_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUbicaciones.Click

        Dim ObjEUbicaciones As New FormEGrupoUbicaciones
        Dim Obra As String

        Abre_Coneccion()
        Dim SqlCommand As New SqlCommand
        Dim Dr As SqlDataReader
        SqlCommand.CommandText = "exec TORVEREX_mobras_BuscarPptoAsignado @idppto"
        SqlCommand.Parameters.AddWithValue("@idppto", TxtIdPpto.Text)
        SqlCommand.Connection = Conn
        Dr = SqlCommand.ExecuteReader
        If Dr.Read Then
            Obra = IIf(DBNull.Value.Equals(Dr.Item("Obra")), "", Dr.Item("Obra"))
            Dr.Close()
            Cierra_Coneccion()
        Else
            Dr.Close()
            Cierra_Coneccion()
            MsgBox("No encontro Obra. Puede que presupuesto no este asignado.")
            Return
        End If

        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual = Obra
        ObjEUbicaciones.ShowDialog()

    End Sub

    ''' <summary>
    ''' Saves first and then recalculates the stored budget. Val turns a non-numeric id into 0
    ''' before CLng, and the wait cursor is shown only while the recalculation runs.
    ''' </summary>
    Private Sub ButtonActualizarPpto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonActualizarPpto.Click
        Grabar(0)
        Cursor = Cursors.WaitCursor
        Recalcula_Presupuesto(CLng(Val(TxtIdPpto.Text)))
        Cursor = Cursors.Default
        Llena_Campos()
    End Sub

    ''' <summary>
    ''' Moves the selected area up. The new order written is its current order minus 3, so 10
    ''' becomes 7, and then Reordena is run over the whole budget.
    ''' </summary>
    Private Sub ButtonUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUp.Click

        If Not IsNothing(DGVAreas.CurrentCell) Then
            If DGVAreas.CurrentCell.Selected Then
                Try
                    Abre_Coneccion()
                    Dim SqlCommand As New SqlCommand("TORVEREX_obrapresuparea_GrabarOrden", Conn)
                    SqlCommand.CommandType = CommandType.StoredProcedure
                    Dim Kcliente As New SqlParameter("@IdArea", SqlDbType.BigInt)
                    Kcliente.Value = DGVAreas.Item("IdArea", DGVAreas.CurrentCell.RowIndex).Value
                    SqlCommand.Parameters.Add(Kcliente)
                    Dim Korden As New SqlParameter("@orden", SqlDbType.Int)
                    ' The grid cell is late-bound, so the subtraction relies on implicit
                    ' conversion of the stored value.
                    Korden.Value = DGVAreas.Item("Orden", DGVAreas.CurrentCell.RowIndex).Value - 3
                    SqlCommand.Parameters.Add(Korden)
                    SqlCommand.ExecuteNonQuery()
                    SqlCommand = New SqlCommand
                    SqlCommand.CommandText = "exec TORVEREX_obrapresuparea_Reordena @idppto"
                    SqlCommand.Parameters.AddWithValue("@idppto", TxtIdPpto.Text)
                    SqlCommand.Connection = Conn
                    SqlCommand.ExecuteNonQuery()
                    Cierra_Coneccion()
                    ' The grid has not been reloaded yet, so the current row still holds the moved
                    ' area, and its id is placed in KeyBuscar for Llena_Detalle.
                    KeyBuscar = DGVAreas.Item("IdArea", DGVAreas.CurrentCell.RowIndex).Value
                    Llena_Detalle()
                Catch ex As Exception
                    Cierra_Coneccion()
                    MsgBox(ex.ToString)
                End Try
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If

    End Sub

    ''' <summary>
    ''' Mirror of ButtonUp_Click. It writes the current order plus 3, for example 10 becomes 13,
    ''' then renumbers the budget's areas and reloads the detail.
    ''' </summary>
    Private Sub ButtonDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDown.Click

        If Not IsNothing(DGVAreas.CurrentCell) Then
            If DGVAreas.CurrentCell.Selected Then
                Try
                    Abre_Coneccion()
                    Dim SqlCommand As New SqlCommand("TORVEREX_obrapresuparea_GrabarOrden", Conn)
                    SqlCommand.CommandType = CommandType.StoredProcedure
                    Dim Kcliente As New SqlParameter("@IdArea", SqlDbType.BigInt)
                    Kcliente.Value = DGVAreas.Item("IdArea", DGVAreas.CurrentCell.RowIndex).Value
                    SqlCommand.Parameters.Add(Kcliente)
                    Dim Korden As New SqlParameter("@orden", SqlDbType.Int)
                    Korden.Value = DGVAreas.Item("Orden", DGVAreas.CurrentCell.RowIndex).Value + 3
                    SqlCommand.Parameters.Add(Korden)
                    SqlCommand.ExecuteNonQuery()
                    SqlCommand = New SqlCommand
                    SqlCommand.CommandText = "exec TORVEREX_obrapresuparea_Reordena @idppto"
                    SqlCommand.Parameters.AddWithValue("@idppto", TxtIdPpto.Text)
                    SqlCommand.Connection = Conn
                    SqlCommand.ExecuteNonQuery()
                    Cierra_Coneccion()
                    KeyBuscar = DGVAreas.Item("IdArea", DGVAreas.CurrentCell.RowIndex).Value
                    Llena_Detalle()
                Catch ex As Exception
                    Cierra_Coneccion()
                    MsgBox(ex.ToString)
                End Try
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If

    End Sub

    ''' <summary>
    ''' Double-clicking opens VerPartidas only while PanelAreas is enabled, so a disabled area panel
    ''' also blocks this shortcut.
    ''' </summary>
    Private Sub DGVAreas_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVAreas.DoubleClick
        If PanelAreas.Enabled Then
            VerPartidas()
        End If
    End Sub

    ''' <summary>
    ''' Unlike the reports button, this handler passes the id and number as numbers parsed with Val,
    ''' where empty or non-numeric text becomes 0.
    ''' </summary>
    Private Sub ButtonUtilidades_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUtilidades.Click
        Dim ObjFormUtilidades As New FormUtilPresupuesto
        VELTEVIK_LlaveActual = Val(TxtIdPpto.Text)
        VELTEVIK_LlaveActual2 = Val(TxtNroPpto.Text)
        VELTEVIK_LlaveActual3 = TxtNombrePpto.Text
        ObjFormUtilidades.ShowDialog()
    End Sub

    Private Sub ButtonVerPartdasG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonVerPartdasG.Click
        VerPartidasG()
    End Sub

    ''' <summary>
    ''' The key order differs from the other dialogs: LlaveActual holds the number, LlaveActual2 the
    ''' name, LlaveActual3 the id and LlaveActual4 the budget date.
    ''' </summary>
    Private Sub ButtonImportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImportar.Click
        Dim ObjImportaPpto As New FormEPresupuestoImportar
        VELTEVIK_LlaveActual = Val(TxtNroPpto.Text)
        VELTEVIK_LlaveActual2 = TxtNombrePpto.Text
        VELTEVIK_LlaveActual3 = Val(TxtIdPpto.Text)
        VELTEVIK_LlaveActual4 = DTPFecha.Value
        ObjImportaPpto.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opened with Show rather than ShowDialog, so the help window stays open alongside this form
    ''' and tells topics apart only by the form name passed in.
    ''' </summary>
    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim ObjAyuda As New FormAAyuda
        VELTEVIK_LlaveActual = "FormEPresupuesto"
        ObjAyuda.Show()
    End Sub

    ''' <summary>
    ''' The budget id goes through Tag instead of the shared keys. Show returns at once, so
    ''' Llena_Campos runs while the import form is still open.
    ''' </summary>
    Private Sub btnImportaPresupuesto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportaPresupuesto.Click
        Dim ObjImp As New FormEImportaPresupuesto
        ObjImp.Tag = TxtIdPpto.Text
        ObjImp.Show()
        Llena_Campos()
    End Sub

    ''' <summary>
    ''' Sends the client, company, budget id, new start date and end date to the date-change
    ''' procedure. The dates are typed as VarChar(10), so each DateTime value is converted to text
    ''' by the provider.
    ''' </summary>
    Private Sub BotonGrabarFecha_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BotonGrabarFecha.Click
        Try
            Abre_Coneccion()
            Dim SqlCommand As New SqlCommand("Torverex_ObraPresupAnalisisDetCant_CambiaFecha", Conn)
            SqlCommand.CommandType = CommandType.StoredProcedure

            Dim KCliente As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            KCliente.Value = VELTEVIK_Cliente
            SqlCommand.Parameters.Add(KCliente)

            Dim KEmpresa As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            KEmpresa.Value = VELTEVIK_Empresa
            SqlCommand.Parameters.Add(KEmpresa)

            Dim Kpto As New SqlParameter("@idppto", SqlDbType.BigInt)
            Kpto.Value = Val(TxtIdPpto.Text)
            SqlCommand.Parameters.Add(Kpto)

            Dim Kfecha As New SqlParameter("@FechaComienzoNuevo", SqlDbType.VarChar, 10)
            Kfecha.Value = DTPFechaComienzo.Value
            SqlCommand.Parameters.Add(Kfecha)

            Dim Kfechafin As New SqlParameter("@FechaFin", SqlDbType.VarChar, 10)
            Kfechafin.Value = DTPFechaFin.Value
            SqlCommand.Parameters.Add(Kfechafin)

            SqlCommand.ExecuteReader()
            Cierra_Coneccion()
            MsgBox("Fecha Grabadas exitósamente.")
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
        ' Sits outside the Try block, so the date panel is hidden after both success and failure.
        PanelFecha.Visible = False
    End Sub

    ''' <summary>
    ''' The date panel is only shown and hidden here; its values are saved only by
    ''' BotonGrabarFecha_Click.
    ''' </summary>
    Private Sub BtnFecha_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnFecha.Click
        PanelFecha.Visible = True
    End Sub

    Private Sub ButtonSalirNro_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSalirNro.Click
        PanelFecha.Visible = False
    End Sub

    Private Sub ButtonAyudaCarpeta_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAyudaCarpeta.Click

    End Sub

    ''' <summary>
    ''' Differs from the status picker only in the key 65 and in the combo it refreshes.
    ''' </summary>
    Private Sub ButtonAyudaCategoria_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAyudaCategoria.Click
        Dim ObjMadre As New FormBGlosas
        ' VELTEVIK_varstr1 is cleared first, so closing the picker without a choice leaves the combo
        ' text empty rather than holding a value left over from another picker.
        VELTEVIK_varstr1 = "" : VELTEVIK_LlaveActual = 65
        VELTEVIK_AccionActual = "Seleccionar"
        ObjMadre.ShowDialog()
        ' The category list is refilled before its text is set, so the combo reflects entries as
        ' they are after the picker closes.
        Llena_Categorias()
        ComboCategoria.Text = VELTEVIK_varstr1
    End Sub

    ''' <summary>
    ''' Same pattern as the category picker, using key 66 and the status combo.
    ''' </summary>
    Private Sub ButtonAyudaEstado_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAyudaEstado.Click
        Dim ObjMadre As New FormBGlosas
        VELTEVIK_varstr1 = "" : VELTEVIK_LlaveActual = 66
        VELTEVIK_AccionActual = "Seleccionar"
        ObjMadre.ShowDialog()
        Llena_Estado()
        ComboEstado.Text = VELTEVIK_varstr1
    End Sub

    ''' <summary>
    ''' Columns are matched by index: 6 is quantity, 7 is unit value and 8 is total, each with its
    ''' own decimal setting. Moving a column changes which format it gets. Null, DBNull and empty
    ''' values are left unformatted so the grid's default display applies.
    ''' </summary>
    Private Sub DGVAreas_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVAreas.CellFormatting
        If e.ColumnIndex = 7 Then
            If Not IsDBNull(e.Value) AndAlso Not IsNothing(e.Value) AndAlso e.Value.ToString <> "" Then
                e.Value = CDbl(e.Value).ToString("N" & NParammBuscar("Can_ObraPresupArea_VUnitario", dsN).ToString)
                e.FormattingApplied = True
            End If
        End If
        If e.ColumnIndex = 6 Then
            If Not IsDBNull(e.Value) AndAlso Not IsNothing(e.Value) AndAlso e.Value.ToString <> "" Then
                e.Value = CDbl(e.Value).ToString("N" & NParammBuscar("Can_ObraPresupArea_Cantidad", dsN).ToString)
                e.FormattingApplied = True
            End If
        End If
        If e.ColumnIndex = 8 Then
            If Not IsDBNull(e.Value) AndAlso Not IsNothing(e.Value) AndAlso e.Value.ToString <> "" Then
                e.Value = CDbl(e.Value).ToString("N" & NParammBuscar("Can_ObraPresupArea_Total", dsN).ToString)
                e.FormattingApplied = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Raising the flag before Suma1 makes the typed amount set the general-expense percentage,
    ''' instead of the percentage overwriting the amount.
    ''' </summary>
    Private Sub TxtValGastoGral_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtValGastoGral.LostFocus
        flagValGastoGral = True
        Suma1()
    End Sub

#End Region

End Class
