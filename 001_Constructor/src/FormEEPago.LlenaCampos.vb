' Loads the current Estado de Pago into the form and keeps its detail grid in step with the
' database. Llena_Campos reads the header through a stored procedure keyed by TxtIdEPCabeza, then
' fills and formats the text boxes. It then calls Llena_Detalle, which binds the detail rows to
' Grilla and reselects the row whose id is held in IdDetAntiguo. Grilla_InitializeLayout disables
' every grid column except Orden, and Grilla_AfterCellUpdate saves the new order of the active
' detail row when the column at index 25 changes. Each database step opens the shared Conn through
' Abre_Coneccion and releases it through Cierra_Coneccion.
Option Compare Text
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid


Partial Public Class FormEEPago
    Inherits System.Windows.Forms.Form

    '---------------------------------------------------------------------------------
    'Carga los datos del Estado de Pago actual al FormEEPago
    '---------------------------------------------------------------------------------
    Private Sub Llena_Campos()
        ' Opens the shared Conn for the header read below; the reader has to be closed before this
        ' connection is released at the end of the method.
        Abre_Coneccion(False)
        Dim sqlComm As New SqlCommand

        ' String.Format has no placeholders here, so the text passes through unchanged; the id
        ' reaches the procedure only through the @IdEPCabeza parameter.
        sqlComm.CommandText = (String.Format("exec TORVEREX_epcabeza_editar @IdEPCabeza")) 'todo lo que tiene que ir dentro del comand
        sqlComm.Parameters.AddWithValue("@IdEPCabeza", TxtIdEPCabeza.Text)
        sqlComm.Connection = Conn
        Dim rd As SqlDataReader = sqlComm.ExecuteReader


        ' Only the first returned row is read. If the procedure returns none, every text box keeps
        ' its previous value, but the detail grid is still reloaded below.
        If rd.Read Then
            ' Each IIf substitutes a default when the column is DBNull: 0 for numbers, an empty
            ' string for text, and a fixed early date for the two date pickers. IIf evaluates both
            ' branches, which works here because reading a null column gives DBNull rather than
            ' failing.
            TxtNroEP.Text = IIf(DBNull.Value.Equals(rd("NroEP")) = True, "0", rd("NroEP"))
            DTPDesde.Value = IIf(DBNull.Value.Equals(rd("Desde")) = True, "01/01/1900", rd("Desde"))
            DTPHasta.Value = IIf(DBNull.Value.Equals(rd("Hasta")) = True, "01/01/1900", rd("Hasta"))
            TxtEstado.Text = IIf(DBNull.Value.Equals(rd("Estado")) = True, "", rd("Estado"))
            TxtEstadoAprobado.Text = IIf(DBNull.Value.Equals(rd("EstadoAprobado")) = True, "", rd("EstadoAprobado"))
            TxtMoneda.Text = IIf(DBNull.Value.Equals(rd("Moneda")) = True, "", rd("Moneda"))
            TxtCambio.Text = IIf(DBNull.Value.Equals(rd("Cambio")) = True, 0, rd("Cambio"))
            TxtCambioAMonedaEmp.Text = IIf(DBNull.Value.Equals(rd("CambioAMonedaEmp")) = True, "", rd("CambioAMonedaEmp"))
            TxtNotas.Text = IIf(DBNull.Value.Equals(rd("Notas")) = True, "", rd("Notas"))
            TxtSuma.Text = IIf(DBNull.Value.Equals(rd("Suma")) = True, 0, rd("Suma"))
            TxtDescuento.Text = IIf(DBNull.Value.Equals(rd("Descuento")) = True, 0, rd("Descuento"))
            TxtPorcRetencion.Text = IIf(DBNull.Value.Equals(rd("PorcRetencion")) = True, 0, rd("PorcRetencion"))
            TxtRetencion.Text = IIf(DBNull.Value.Equals(rd("Retencion")) = True, 0, rd("Retencion"))
            TxtAdelanto.Text = IIf(DBNull.Value.Equals(rd("Adelanto")) = True, 0, rd("Adelanto"))
            TxtNeto.Text = IIf(DBNull.Value.Equals(rd("Neto")) = True, 0, rd("Neto"))
            TxtIva.Text = IIf(DBNull.Value.Equals(rd("Iva")) = True, 0, rd("Iva"))
            TxtRetencionIva.Text = IIf(DBNull.Value.Equals(rd("RetencionIva")) = True, 0, rd("RetencionIva"))
            TxtTotalEP.Text = IIf(DBNull.Value.Equals(rd("TotalEP")) = True, 0, rd("TotalEP"))
            TxtAnticipo.Text = IIf(DBNull.Value.Equals(rd("Anticipo")) = True, 0, rd("Anticipo"))
            TxtTotalFacturado.Text = IIf(DBNull.Value.Equals(rd("TotalFacturado")) = True, 0, rd("TotalFacturado"))
            TxtTotalFactRetencion.Text = IIf(DBNull.Value.Equals(rd("TotalFactRetencion")) = True, 0, rd("TotalFactRetencion"))
            ' The amount to pay is worked out from the raw values just read, before TotalEP and
            ' Anticipo are reformatted below. For example, TotalEP 1500 and Anticipo 200 give
            ' 1300, which the N2 step later shows as 1,300.00; CDbl requires both texts to be
            ' numeric.
            TxtAPagar.Text = (CDbl((TxtTotalEP.Text))) - CDbl(CStr(TxtAnticipo.Text))
            TxtTituloIva.Text = IIf(DBNull.Value.Equals(rd("TituloIva")) = True, "", rd("TituloIva"))
            ' Each numeric field is reformatted with thousands separators in the current culture.
            ' The exchange rate gets six decimals (3.5 becomes 3.500000), CambioAMonedaEmp gets
            ' ten, and the amounts get two. Text that IsNumeric rejects is left as it was read.
            If IsNumeric(TxtCambio.Text) Then
                TxtCambio.Text = CDbl(TxtCambio.Text).ToString("N6")
            End If
            If IsNumeric(TxtCambioAMonedaEmp.Text) Then
                TxtCambioAMonedaEmp.Text = CDbl(TxtCambioAMonedaEmp.Text).ToString("N10")
            End If
            If IsNumeric(TxtSuma.Text) Then
                TxtSuma.Text = CDbl(TxtSuma.Text).ToString("N2")
            End If
            If IsNumeric(TxtDescuento.Text) Then
                TxtDescuento.Text = CDbl(TxtDescuento.Text).ToString("N2")
            End If
            If IsNumeric(TxtPorcRetencion.Text) Then
                TxtPorcRetencion.Text = CDbl(TxtPorcRetencion.Text).ToString("N2")
            End If
            If IsNumeric(TxtRetencion.Text) Then
                TxtRetencion.Text = CDbl(TxtRetencion.Text).ToString("N2")
            End If
            If IsNumeric(TxtAdelanto.Text) Then
                TxtAdelanto.Text = CDbl(TxtAdelanto.Text).ToString("N2")
            End If
            If IsNumeric(TxtAnticipo.Text) Then
                TxtAnticipo.Text = CDbl(TxtAnticipo.Text).ToString("N2")
            End If
            If IsNumeric(TxtNeto.Text) Then
                TxtNeto.Text = CDbl(TxtNeto.Text).ToString("N2")
            End If
            If IsNumeric(TxtIva.Text) Then
                TxtIva.Text = CDbl(TxtIva.Text).ToString("N2")
            End If
            If IsNumeric(TxtRetencionIva.Text) Then
                TxtRetencionIva.Text = CDbl(TxtRetencionIva.Text).ToString("N2")
            End If
            If IsNumeric(TxtTotalEP.Text) Then
                TxtTotalEP.Text = CDbl(TxtTotalEP.Text).ToString("N2")
            End If
            If IsNumeric(TxtTotalFacturado.Text) Then
                TxtTotalFacturado.Text = CDbl(TxtTotalFacturado.Text).ToString("N2")
            End If
            If IsNumeric(TxtTotalFactRetencion.Text) Then
                TxtTotalFactRetencion.Text = CDbl(TxtTotalFactRetencion.Text).ToString("N2")
            End If

            If IsNumeric(TxtAPagar.Text) Then
                TxtAPagar.Text = CDbl(TxtAPagar.Text).ToString("N2")
            End If


        End If

        ' The reader is closed before the connection is released and before Llena_Detalle opens
        ' its own connection, so the detail load never runs while this reader is still open.
        rd.Close()

        Cierra_Coneccion()

        ' The detail grid is refreshed every time the header is loaded, even when no header row
        ' was found.
        Llena_Detalle()

    End Sub

    '---------------------------------------------------------------------------------
    'Llena Grilla con el detalle del Estado de Pago actual en el FormEEPago
    '---------------------------------------------------------------------------------
    Private Sub Llena_Detalle()

        ' Loads the detail rows of the same Estado de Pago, keyed by TxtIdEPCabeza, into a new
        ' DataTable on every call, so any earlier rows and any earlier selection are replaced.
        Abre_Coneccion(False)

        Dim dataAdapterEP As New SqlDataAdapter("exec TORVEREX_epdetalle_buscar @IdEPCabeza", Conn)
        dataAdapterEP.SelectCommand.Parameters.AddWithValue("@IdEPCabeza", TxtIdEPCabeza.Text)

        Dim Datos As BindingSource = New BindingSource

        Dim dtEP As New DataTable
        dataAdapterEP.Fill(dtEP)

        Datos.DataSource = dtEP

        ' The grid is bound straight to the DataTable held by the BindingSource; the BindingSource
        ' itself is not attached to the grid.
        Grilla.DataSource = Datos.DataSource

        Cierra_Coneccion()

        ' miFilaActiva is cleared first and stays Nothing unless the previously chosen detail row
        ' is found again below.
        miFilaActiva = Nothing
        ' An IdDetAntiguo of 0 means there is no earlier row to restore, so the search is skipped.
        If IdDetAntiguo <> 0 Then

            Dim filaantigua As UltraGridRow = Nothing

            ' Every row other than the match is deselected. If several rows carried the same id,
            ' the last one found is kept.
            For Each MiFila As UltraGridRow In Grilla.Rows
                If MiFila.Cells("IdEPDetalle").Value = IdDetAntiguo Then
                    filaantigua = MiFila
                Else
                    MiFila.Selected = False
                End If
            Next


            ' When the id is no longer present, no row is selected and miFilaActiva remains
            ' Nothing.
            If Not IsNothing(filaantigua) Then
                miFilaActiva = filaantigua
                filaantigua.Selected = True
                filaantigua.Activated = True
                ' Scrolls the grid so the restored row becomes the first visible one.
                Grilla.ActiveRowScrollRegion.FirstRow = filaantigua
            End If
        End If

        ' Row selection mode and row selectors are applied again after each reload.
        Grilla.DisplayLayout.Override.SelectTypeRow = SelectType.Default
        Grilla.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.True

    End Sub

    Private Sub Grilla_AfterCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles Grilla.AfterCellUpdate
        ' Only edits in the column at index 25 are saved. With the layout set below, Orden is the
        ' only column users can edit.
        If e.Cell.Column.Index = 25 Then
            If Not IsNothing(Grilla.ActiveCell) Then
                ' KeyBuscar keeps the active row's IdEPDetalle, and it is read before the save
                ' starts.
                KeyBuscar = Grilla.ActiveRow.Cells("IdEPDetalle").Value

                Try

                    If e.Cell.Column.Index = 25 Then
                        Abre_Coneccion(False)
                        Dim ComandoSQL As New SqlCommand("TORVEREX_EPDetalle_GrabarOrden", Conn)
                        ComandoSQL.CommandType = CommandType.StoredProcedure
                        Dim paramIdEPDetalle As New SqlParameter("@IdEPDetalle", SqlDbType.BigInt)
                        ' Val turns the cell value into a number; text it cannot parse becomes 0.
                        paramIdEPDetalle.Value = Val(Grilla.ActiveRow.Cells("IdEPDetalle").Value)
                        ComandoSQL.Parameters.Add(paramIdEPDetalle)

                        Dim paramorden As New SqlParameter("@orden", SqlDbType.BigInt)
                        ' The Orden cell value is passed as it is and converted by the BigInt
                        ' parameter.
                        paramorden.Value = Grilla.ActiveRow.Cells("Orden").Value
                        ComandoSQL.Parameters.Add(paramorden)

                        ' The procedure's output is not used; opening and closing a reader only
                        ' runs it.
                        ComandoSQL.ExecuteReader().Close()

                        Cierra_Coneccion()
                    End If


                Catch ex As Exception
                    ' On any failure the full exception text is shown, and Cierra_Coneccion is
                    ' called here as well as on the success path.
                    MsgBox(ex.ToString)
                    Cierra_Coneccion()
                End Try

            Else
                ' Reached when column 25 was updated but the grid has no active cell.
                MsgBox("Debe seleccionar un registro.")
            End If
        End If
    End Sub

    Private Sub Grilla_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grilla.InitializeLayout

        Dim band As UltraGridBand
        Dim column As UltraGridColumn

        ' Bands other than the top one (index 0) show their own column headers with wrapped text;
        ' the top band keeps its defaults.
        For Each band In e.Layout.Bands

            If band.Index <> 0 Then
                band.ColHeadersVisible = True
                band.Layout.Override.WrapHeaderText = Infragistics.Win.DefaultableBoolean.True
            End If

            ' Key comparisons in this loop ignore case because Option Compare Text is set at the
            ' top of the file.
            For Each column In band.Columns

                ' Every column starts disabled; only Orden is switched back to editable further
                ' down, which keeps all other cells read-only.
                column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled

                'Formato para Grilla
                '=================================================================================================
                If column.Key = "Fuerappto" Then 'Field
                    column.Header.Caption = "FP" 'Texto en columna
                    ' FP and Orden are placed at visible positions 1 and 2; the other columns keep
                    ' the order of the data source.
                    column.Header.VisiblePosition = 1 'Posición de la columna a mostrar
                    ' Equal MinWidth and MaxWidth values fix the column width, here at 40.
                    column.MinWidth = 40
                    column.MaxWidth = 40
                End If

                If column.Key = "CodigoArea" Then 'Field
                    column.Header.Caption = "Area" 'Texto en columna
                    column.MinWidth = 50
                    column.MaxWidth = 65
                End If

                If column.Key = "NombrePartida" Then 'Field
                    column.Header.Caption = "Partida" 'Texto en columna
                    column.CellMultiLine = Infragistics.Win.DefaultableBoolean.True
                End If

                If column.Key = "NombreArea" Then 'Field
                    column.Hidden = True
                End If

                If column.Key = "Partida" Then 'Field
                    column.Hidden = True
                End If

                If column.Key = "Nombre" Then 'Field
                    column.Header.Caption = "Recurso" 'Texto en columna
                    column.CellMultiLine = Infragistics.Win.DefaultableBoolean.True
                End If

                If column.Key = "Notas" Then 'Field
                    column.MinWidth = 150
                    column.MaxWidth = 150
                End If

                ' These quantity and total columns stay in the bound data but are hidden from
                ' view.
                If column.Key = "TotAnterior" Or column.Key = "TotAvance" Or column.Key = "TotalAsig" Or column.Key = "CantRec" _
                Or column.Key = "CantPar" Or column.Key = "Factor" Then 'Field
                    column.Hidden = True
                End If

                If column.Key = "Unidad" Then 'Field
                    column.MinWidth = 60
                    column.MaxWidth = 60
                End If

                If column.Key = "Precio" Then 'Field
                    column.MinWidth = 80
                    column.MaxWidth = 80
                End If

                If column.Key = "CantAsig" Then 'Field
                    column.Header.Caption = "Cantidad asignada" 'Texto en columna
                    column.MinWidth = 80
                    column.MaxWidth = 80
                    ' Quantities show thousands separators and four decimals, so 1234.5 appears as
                    ' 1,234.5000.
                    column.Format = "#,##0.#000"
                End If

                If column.Key = "CantAvance" Then 'Field
                    column.Header.Caption = "Cantidad Acumulada" 'Texto en columna
                    column.MinWidth = 80
                    column.MaxWidth = 80
                    column.Format = "#,##0.#000"
                End If

                If column.Key = "CantAnterior" Then 'Field
                    column.Header.Caption = "Cantidad Anterior" 'Texto en columna
                    column.MinWidth = 80
                    column.MaxWidth = 80
                    column.Format = "#,##0.#000"
                End If

                If column.Key = "CantAcum" Then 'Field
                    column.Header.Caption = "Cantidad a Pagar" 'Texto en columna
                    column.MinWidth = 80
                    column.MaxWidth = 80
                    column.Format = "#,##0.#000"
                    ' The two to-pay columns, CantAcum and TotAcum, are shaded light gray.
                    column.CellAppearance.BackColor = Color.LightGray
                End If

                If column.Key = "TotAcum" Then 'Field
                    column.Header.Caption = "Total a Pagar" 'Texto en columna
                    column.MinWidth = 80
                    column.MaxWidth = 80
                    column.CellAppearance.BackColor = Color.LightGray
                End If

                If column.Key = "Orden" Then 'Field
                    ' Orden is the single editable column, and editing it is what reaches
                    ' Grilla_AfterCellUpdate.
                    column.CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                    column.MinWidth = 40
                    column.MaxWidth = 40
                    column.Header.VisiblePosition = 2 'Posición de la columna a mostrar
                    ' Orden is shown as a whole number with thousands separators.
                    column.Format = "#,##0"
                End If

                '=================================================================================================


            Next

        Next


    End Sub


End Class
