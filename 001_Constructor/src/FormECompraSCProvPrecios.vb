' Shows one supplier's reply to a quotation request and lets the user price its lines. Load copies
' the ids, currency and exchange rate from the VELTEVIK_ globals into text boxes, and Llena_Campos
' fills the headers and the grid from stored procedures. A grid edit runs one chain: Calculo works
' out the row subtotal, GuardarPrice saves the row, Graba_Notas logs while WModif_Detalle is True,
' Suma recomputes the totals and Llena_Campos reloads everything. ButtonPrecios opens an edit
' dialog instead and then runs the same log, total and reload steps. Option Compare Text makes
' every string comparison here ignore case, including the country check and the blank-cell tests.
Option Compare Text

Imports System.Data.SqlClient

Public Class FormECompraSCProvPrecios
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Id of the detail row (IdSCotDetalleProv) that Llena_Campos reselects and scrolls to after
    ''' rebinding. 0, as set in Load, means no reselection. Only ButtonPrecios sets it, so after a
    ''' grid edit the reload goes back to the row last opened in the dialog, if any.
    ''' </summary>
    Public KeyBuscar As Long
    ''' <summary>
    ''' While True, the next price change writes an audit note through Graba_Notas and then sets
    ''' this to False. Load sets it True and this file only ever sets it False afterwards, so the
    ''' form's own code writes at most one note per opening.
    ''' </summary>
    Public WModif_Detalle As Boolean
    ''' <summary>
    ''' Result of the last GuardarPrice call. The grid paths write the audit note only when it is
    ''' True.
    ''' </summary>
    Private WGraboPrecio As Boolean

    Private Sub FormECompraSCProvPrecios_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    Private Sub FormECompraSCProvPrecios_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call ClearMemory()
    End Sub

    Private Sub FormECompraSCProvPrecios_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The opener passes its context through the VELTEVIK_ globals, which must already be set when
        ' this form loads.
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtIdSCotCabeza.Text = VELTEVIK_LlaveActual2
        TxtIdSCotCabezaProv.Text = VELTEVIK_LlaveActual

        TxtMoneda.Text = VELTEVIK_LlaveActual3
        TxtCambio.Text = VELTEVIK_LlaveActual4

        KeyBuscar = 0 '-----------------------------------------------Clave de busqueda Actual
        WModif_Detalle = True
        Call Inicia_campos()
        ' Must follow the text box assignments above, because its queries read their ids from
        ' TxtIdSCotCabeza and TxtIdSCotCabezaProv.
        Call Llena_Campos()
    End Sub

    Private Sub Inicia_campos()
        DGVRecursos.SelectionMode() = DataGridViewSelectionMode.FullRowSelect
        DGVRecursos.MultiSelect = False
        LabelObra.Text = VELTEVIK_NombreCR.Trim

        ' Because of Option Compare Text this also matches "peru" or "PERU". For any other country
        ' Label4 keeps its designer text.
        If VELTEVIK_Pais = "Peru" Then
            Label4.Text = VELTEVIK_Alias_IVA
        End If

    End Sub

    ''' <summary>
    ''' Reads the request header into TxtObra and TxtNroCotObra, reads the supplier header into the
    ''' contact, payment and total boxes, and then rebinds the grid from the detail procedure. When
    ''' a procedure returns no row, those boxes keep what they held before. On DBNull, NroCotObra
    ''' becomes "0" and every other field becomes "".
    ''' </summary>
    Private Sub Llena_Campos()

        Abre_Coneccion(False)

        Dim Comd As New System.Data.SqlClient.SqlCommand
        Comd.CommandText = String.Format("exec TORVEREX_compsccabeza_editar @Cliente, @Empresa, @IdSCotCabeza")
        Comd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        Comd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        Comd.Parameters.AddWithValue("@IdSCotCabeza", TxtIdSCotCabeza.Text)
        Comd.Connection = Conn
        ' The same command and connection are reused. Each reader is closed before the next
        ' ExecuteReader, because a SqlConnection allows only one open reader at a time unless MARS
        ' is enabled.
        Dim Dr As SqlDataReader = Comd.ExecuteReader()
        If Dr.Read Then

            TxtObra.Text = IIf(Microsoft.VisualBasic.IsDBNull(Dr.Item("Obra")) = True, "", Dr.Item("Obra"))
            TxtNroCotObra.Text = IIf(Microsoft.VisualBasic.IsDBNull(Dr.Item("NroCotObra")) = True, "0", Dr.Item("NroCotObra"))

        End If
        Dr.Close()

        ' Clearing removes the three earlier parameters so they are not sent along with the second
        ' procedure.
        Comd.Parameters.Clear()
        Comd.CommandText = String.Format("exec TORVEREX_compsccabezaprov_editar @IdSCotCabezaProv")
        Comd.Parameters.AddWithValue("@IdSCotCabezaProv", TxtIdSCotCabezaProv.Text)
        Comd.Connection = Conn
        Dr = Comd.ExecuteReader()
        If Dr.Read Then

            TxtNombre.Text = IIf(Microsoft.VisualBasic.IsDBNull(Dr.Item("Nombre")) = True, "", Dr.Item("Nombre"))
            TxtNeto.Text = IIf(Microsoft.VisualBasic.IsDBNull(Dr.Item("Neto")) = True, "", Dr.Item("Neto"))
            TxtIva.Text = IIf(Microsoft.VisualBasic.IsDBNull(Dr.Item("Iva")) = True, "", Dr.Item("Iva"))
            TxtTotal.Text = IIf(Microsoft.VisualBasic.IsDBNull(Dr.Item("Total")) = True, "", Dr.Item("Total"))
            txtAtiende.Text = IIf(Microsoft.VisualBasic.IsDBNull(Dr.Item("Atiende")) = True, "", Dr.Item("Atiende"))
            txtEmail_Atiende.Text = IIf(Microsoft.VisualBasic.IsDBNull(Dr.Item("Email_Atiende")) = True, "", Dr.Item("Email_Atiende"))
            txtFono_Atiende.Text = IIf(Microsoft.VisualBasic.IsDBNull(Dr.Item("Fono_Atiende")) = True, "", Dr.Item("Fono_Atiende"))
            txtCel_Atiende.Text = IIf(Microsoft.VisualBasic.IsDBNull(Dr.Item("Cel_Atiende")) = True, "", Dr.Item("Cel_Atiende"))
            txtNotasProveedor.Text = IIf(Microsoft.VisualBasic.IsDBNull(Dr.Item("Notas_Proveedor")) = True, "", Dr.Item("Notas_Proveedor"))
            txtFormaPago.Text = IIf(Microsoft.VisualBasic.IsDBNull(Dr.Item("Forma_Pago_Afertada")) = True, "", Dr.Item("Forma_Pago_Afertada"))
            txtLugarPago.Text = IIf(Microsoft.VisualBasic.IsDBNull(Dr.Item("Lugar_Entrega")) = True, "", Dr.Item("Lugar_Entrega"))
            txtSucursalAtiende.Text = IIf(Microsoft.VisualBasic.IsDBNull(Dr.Item("Sucursal_Atiende")) = True, "", Dr.Item("Sucursal_Atiende"))
            txtDireccionAtiende.Text = IIf(Microsoft.VisualBasic.IsDBNull(Dr.Item("Direccion_Atiende")) = True, "", Dr.Item("Direccion_Atiende"))
            txtMonedaProv.Text = IIf(Microsoft.VisualBasic.IsDBNull(Dr.Item("MonedaProv")) = True, "", Dr.Item("MonedaProv"))


        End If
        Dr.Close()

        ' Any failure loading the grid is shown in a message, and the previous rows stay bound.
        Try
            Dim Da As New SqlDataAdapter("exec TORVEREX_compscdetalleprov_buscar @IdSCotCabeza, @IdSCotCabezaProv", Conn)
            Da.SelectCommand.Parameters.AddWithValue("@IdSCotCabeza", TxtIdSCotCabeza.Text)
            Da.SelectCommand.Parameters.AddWithValue("@IdSCotCabezaProv", TxtIdSCotCabezaProv.Text)
            Dim Bs As New BindingSource
            Dim Dt As New DataTable
            Da.Fill(Dt)
            Bs.DataSource = Dt
            ' With no key the grid binds straight to the DataTable. With a key it is rebound to
            ' the BindingSource below, so that setting Position moves the current row.
            DGVRecursos.DataSource = Bs.DataSource
            Cierra_Coneccion()
            If KeyBuscar <> 0 Then
                Dim i As Integer
                ' Find returns -1 when no row has that id, and in that case the scroll step is
                ' skipped.
                i = Bs.Find("IdSCotDetalleProv", KeyBuscar)
                Bs.Position = i
                DGVRecursos.DataSource = Bs
                If i >= 0 Then DGVRecursos.FirstDisplayedScrollingRowIndex() = i
            End If


        Catch ex As Exception

            MsgBox(ex.ToString)

        End Try

    End Sub

    ''' <summary>
    ''' Opens the edit dialog for the selected row. If there is no current cell, or the current cell
    ''' is not selected, only the message is shown. After the modal dialog closes, the note is
    ''' written whenever WModif_Detalle is still True, because this path has no save flag to check.
    ''' Totals are then recomputed and the form reloaded.
    ''' </summary>
    Private Sub ButtonPrecios_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrecios.Click

        Dim DForm As New FormECompraSCProvPreciosEdit

        If Not IsNothing(DGVRecursos.CurrentCell) Then
            If DGVRecursos.CurrentCell.Selected Then

                ' These shared slots are overwritten for the edit dialog. Here VELTEVIK_LlaveActual3
                ' carries the provider header id, while Load reads the same slot as the currency.
                VELTEVIK_AccionActual = "Editar"
                VELTEVIK_LlaveActual = DGVRecursos.Item("IdSCotDetalleProv", DGVRecursos.CurrentCell.RowIndex).Value
                ' Kept so that the reload after the dialog returns to this same row.
                KeyBuscar = CLng(DGVRecursos.Item("IdSCotDetalleProv", DGVRecursos.CurrentCell.RowIndex).Value)

                VELTEVIK_LlaveActual2 = TxtIdSCotCabeza.Text
                VELTEVIK_LlaveActual3 = TxtIdSCotCabezaProv.Text
                ' Load reads VELTEVIK_LlaveActual4 as the exchange rate, but here it carries the
                ' row's IdSCotDetalle. Cantidad travels in VELTEVIK_varnum1.
                VELTEVIK_LlaveActual4 = DGVRecursos.Item("IdSCotDetalle", DGVRecursos.CurrentCell.RowIndex).Value
                VELTEVIK_varnum1 = CDbl(DGVRecursos.Item("Cantidad", DGVRecursos.CurrentCell.RowIndex).Value)

                DForm.ShowDialog()

                If WModif_Detalle Then
                    Call Graba_Notas("S.Cotizacion", Val(TxtIdSCotCabeza.Text), "Modif.Rec.", "Modifica Precios de Recursos Solicitud de Cotizacion Nº" & TxtNroCotObra.Text & " Obra:" & TxtObra.Text)
                    WModif_Detalle = False
                End If

                Call Suma()
                Call Llena_Campos()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If

    End Sub

    ''' <summary>
    ''' Has the server recompute the supplier's totals for this request. Llena_Campos must run
    ''' afterwards to show the new Neto, Iva and Total. Val reads digits up to the first non-numeric
    ''' character and gives 0 for an empty box, for example Val("125") = 125 and Val("") = 0.
    ''' </summary>
    Private Sub Suma()

        Try
            Abre_Coneccion(False)

            Dim cmd As New SqlCommand("TORVEREX_compscdetalleprov_Suma", Conn)
            cmd.CommandType = CommandType.StoredProcedure

            Dim prmt1 As New SqlParameter("@idscotcabeza", SqlDbType.BigInt)
            prmt1.Value = Val(TxtIdSCotCabeza.Text)
            cmd.Parameters.Add(prmt1)

            Dim prmt2 As New SqlParameter("@IdSCotCabezaProv", SqlDbType.BigInt)
            prmt2.Value = Val(TxtIdSCotCabezaProv.Text)
            cmd.Parameters.Add(prmt2)

            cmd.ExecuteReader()
            Cierra_Coneccion()


        Catch ex As Exception

            MsgBox(ex.ToString)

        End Try


    End Sub

    ''' <summary>
    ''' Tells the help form which screen it is for through VELTEVIK_LlaveActual. Show is modeless,
    ''' so this form stays usable while help is open.
    ''' </summary>
    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim formulario As FormAAyuda
        formulario = New FormAAyuda()
        VELTEVIK_LlaveActual = "FormEComprasSCProvPrecios"
        formulario.Show()
    End Sub

    ''' <summary>
    ''' Passes the module key "S.Cotizacion" and the header id to the attachments dialog through the
    ''' globals. Graba_Notas receives the same pair.
    ''' </summary>
    Private Sub ButtonAdjuntos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdjuntos.Click
        Dim Dform As New FormEAdjuntos
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual = "S.Cotizacion"
        VELTEVIK_LlaveActual2 = Val(TxtIdSCotCabeza.Text)
        Dform.MOD_EDITA = "No"
        Dform.MOD_ELIMINA = "No"
        Dform.ShowDialog()
    End Sub

    ''' <summary>
    ''' Writes the subtotal of the current row into cell 10 as text. If CDbl cannot convert a value
    ''' in cell 6, 8 or 9, the exception lands in the Catch and cell 10 stays as it was. The callers
    ''' still go on to GuardarPrice afterwards.
    ''' </summary>
    Private Sub Calculo()
        Try
            Dim importe As Decimal
            importe = 0

            ' Positions 8, 9 and 10 are Precio, DescDet and SubTot in the designer's column order.
            ' Every Cells(n) in this file depends on that order, so reordering columns in the
            ' designer changes what each index reads. The result is cell 8 × cell 6 (Cantidad), less the
            ' DescDet percent, rounded through "N2". For example, 100 × 3 = 300, minus 10% =
            ' 270.00.
            importe = (CDbl(DGVRecursos.CurrentRow.Cells(8).Value) * CDbl(DGVRecursos.CurrentRow.Cells(6).Value) - CDbl(DGVRecursos.CurrentRow.Cells(8).Value) * CDbl(DGVRecursos.CurrentRow.Cells(6).Value) * CDbl(DGVRecursos.CurrentRow.Cells(9).Value) / 100).ToString("N2")
            DGVRecursos.CurrentRow.Cells(10).Value = importe.ToString()

        Catch ex As Exception

            MsgBox(ex.ToString)

        End Try

    End Sub


    Private Sub GuardarPrice()
        'aqui guardamos el precio en la solicitud de compra
        WGraboPrecio = False
        ' The flag is cleared before the Try, so any exception up to the execute leaves it False
        ' and the callers skip the audit note.
        Try
            Abre_Coneccion(False)

            Dim cmd As New SqlCommand("TORVEREX_compscdetalleprov_Grabar", Conn)
            cmd.CommandType = CommandType.StoredProcedure

            Dim prmt1 As New SqlParameter("@IdSCotDetalleProv", SqlDbType.BigInt)
            prmt1.Value = DGVRecursos.Item("IdSCotDetalleProv", DGVRecursos.CurrentCell.RowIndex).Value
            cmd.Parameters.Add(prmt1)

            Dim prmt2 As New SqlParameter("@IdSCotDetalle", SqlDbType.BigInt)
            prmt2.Value = DGVRecursos.Item("IdSCotDetalle", DGVRecursos.CurrentCell.RowIndex).Value
            cmd.Parameters.Add(prmt2)

            Dim prmt3 As New SqlParameter("@idscotcabeza", SqlDbType.BigInt)
            prmt3.Value = Val(TxtIdSCotCabeza.Text)
            cmd.Parameters.Add(prmt3)

            Dim prmt4 As New SqlParameter("@IdSCotCabezaProv", SqlDbType.BigInt)
            prmt4.Value = Val(TxtIdSCotCabezaProv.Text)
            cmd.Parameters.Add(prmt4)

            Dim prmt5 As New SqlParameter("@precio", SqlDbType.Money)
            prmt5.Value = CDbl(DGVRecursos.CurrentRow.Cells(8).Value)
            cmd.Parameters.Add(prmt5)

            Dim prmt6 As New SqlParameter("@descdet", SqlDbType.Money)
            prmt6.Value = CDbl(DGVRecursos.CurrentRow.Cells(9).Value)
            cmd.Parameters.Add(prmt6)

            Dim prmt7 As New SqlParameter("@subtot", SqlDbType.Money)
            prmt7.Value = CDbl(DGVRecursos.CurrentRow.Cells(10).Value)
            cmd.Parameters.Add(prmt7)

            Dim prmt8 As New SqlParameter("@Cantidad", SqlDbType.Money)
            prmt8.Value = CDbl(DGVRecursos.CurrentRow.Cells(6).Value)
            cmd.Parameters.Add(prmt8)

            Dim prmt9 As New SqlParameter("@Notas", SqlDbType.VarChar)
            prmt9.Value = DGVRecursos.CurrentRow.Cells(7).Value
            cmd.Parameters.Add(prmt9)

            Dim parmt10 As New SqlParameter("@IdSCotDetalleProvAct", SqlDbType.BigInt)
            parmt10.Direction = ParameterDirection.Output
            cmd.Parameters.Add(parmt10)

            cmd.ExecuteReader()
            ' Set right after the execute, before Cierra_Coneccion and the cell 0 write, so a
            ' failure in either of those later steps still counts as saved.
            WGraboPrecio = True

            Cierra_Coneccion()

            DGVRecursos.CurrentRow.Cells(0).Value = parmt10.Value
        Catch ex As Exception

            MsgBox(ex.ToString)

        End Try

    End Sub

    ''' <summary>
    ''' Runs the same validate, calculate, save, log, total and reload chain as CellEndEdit, on
    ''' whichever row is current when the key goes down. KeyData includes the modifier keys, so
    ''' Shift+Enter or Ctrl+Enter does not match.
    ''' </summary>
    Private Sub DGVRecursos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVRecursos.KeyDown
        'Tecla ENTER
        If e.KeyData = Keys.Enter Then
            'VALIDAR
            If DGVRecursos.CurrentRow.Cells(6).Value.ToString() = "" Then
                Exit Sub
            End If
            If DGVRecursos.CurrentRow.Cells(8).Value.ToString() = "" Then
                Exit Sub
            End If
            If DGVRecursos.CurrentRow.Cells(6).Value.ToString() = "" And DGVRecursos.CurrentRow.Cells(8).Value.ToString() = "" Then
                Exit Sub
            End If
            'Llamar al cálculo
            Call Calculo()
            Call GuardarPrice()
            'Aquí guardar todo
            If WModif_Detalle AndAlso WGraboPrecio Then
                Call Graba_Notas("S.Cotizacion", Val(TxtIdSCotCabeza.Text), "Modif.Rec.", "Modifica Precios de Recursos Solicitud de Cotizacion Nº" & TxtNroCotObra.Text & " Obra:" & TxtObra.Text)
                WModif_Detalle = False
            End If
            ' Totals are recomputed only after the row is saved. The reload then replaces every
            ' grid row with what the database holds and shows the new Neto, Iva and Total.
            Call Suma()
            Call Llena_Campos()

        End If
    End Sub

    ''' <summary>
    ''' Fires when any cell leaves edit mode, whatever its column, so editing any editable cell
    ''' recalculates and saves the whole row.
    ''' </summary>
    Private Sub DGVRecursos_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVRecursos.CellEndEdit
        ' A DBNull cell reads as "", so a blank column 6 or 8 (Cantidad, Precio) stops here before anything is
        ' calculated or saved.
        If DGVRecursos.CurrentRow.Cells(6).Value.ToString() = "" Then
            Exit Sub
        End If
        If DGVRecursos.CurrentRow.Cells(8).Value.ToString() = "" Then
            Exit Sub
        End If
        If DGVRecursos.CurrentRow.Cells(6).Value.ToString() = "" And DGVRecursos.CurrentRow.Cells(8).Value.ToString() = "" Then
            Exit Sub
        End If
        'Llamar al cálculo
        Call Calculo()
        ' If Calculo failed, the row is still saved with whatever value cell 10 held.
        Call GuardarPrice()
        'Aquí guardar todo
        If WModif_Detalle AndAlso WGraboPrecio Then
            Call Graba_Notas("S.Cotizacion", Val(TxtIdSCotCabeza.Text), "Modif.Rec.", "Modifica Precios de Recursos Solicitud de Cotizacion Nº" & TxtNroCotObra.Text & " Obra:" & TxtObra.Text)
            WModif_Detalle = False
        End If
        Call Suma()
        ' Llena_Campos rebinds the grid, so a value typed into another row that stopped at the
        ' blank checks is replaced by the database value.
        Call Llena_Campos()
    End Sub
End Class
