' Manages the payments and some header actions of a sales document form. Llena_Pagos runs a stored
' procedure keyed by client, company and the header id in TxtIdCabeza, binds the rows to DGVPago
' and can reselect the row whose IdDetalle1 equals KeyBuscar. The new and edit handlers put their
' context into shared VELTEVIK_ variables, open FormDTEVentaPagoE modally, then read
' WModif_Detalle to decide whether to log a note before reloading the grid. Deletion calls a
' stored procedure directly. Terminar sets the document state, saves through Grabar and records
' the state change only when bGrabadoOk is True.
Option Strict Off
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormVentaDocE
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents IdDetalle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdGuia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdRec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Unidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UniEmbalaje As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Factor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrecioMoneda As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Precio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DescDet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubTot As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubTotaCIva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Notas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ConStock As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodigoArea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Partida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdDet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NombrePartida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LineaExenta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CResultado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CuentaContable As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ImpuestoTipo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ImpuestoRecupera As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ImpuestoValor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ImpuestoPorc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ImpuestoCuenta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalCosto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bodega As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TxtTotal As System.Windows.Forms.TextBox
    Friend WithEvents btnTerminar As System.Windows.Forms.Button
    Friend WithEvents LabelCom3 As System.Windows.Forms.Label
    Friend WithEvents LabelCom2 As System.Windows.Forms.Label
    Friend WithEvents LabelCom1 As System.Windows.Forms.Label
    Friend WithEvents LabelCom As System.Windows.Forms.Label
    Friend WithEvents TxtIvaCom As System.Windows.Forms.TextBox
    Friend WithEvents TxtExentoCom As System.Windows.Forms.TextBox
    Friend WithEvents TxtNetoCom As System.Windows.Forms.TextBox

    Public MOD_AccionActual As String
    Public MOD_LlaveActual As Object
    ''' <summary>
    ''' Id of the payment row to reselect after Llena_Pagos reloads the grid, with 0 meaning no
    ''' reselection; editing sets it and deleting clears it.
    ''' </summary>
    Public KeyBuscar As Long
    ''' <summary>
    ''' Read after the payment dialog closes: when True a note is written and the flag is reset to
    ''' False, so the next dialog starts clean.
    ''' </summary>
    Public WModif_Detalle As Boolean
    Public wtdoc As String
    ''' <summary>
    ''' Declared without As, so under Option Strict Off it is typed Object.
    ''' </summary>
    Public xRangoTolerancia

    Public xiva As Long

    ' LVO types skip the number checks of ButtonGrabar_Click, but a number given to one of them
    ' must still not repeat another document's.
    Private Function Verifica_NroDoc_Duplicados() As Boolean
        ' And evaluates both sides. Val returns 0 for empty or non-numeric text, so a blank number
        ' skips the check, and "0012" is checked as 12.
        If objTipoDoc.ZLibro = "LVO" And Val(TxtNroDoc.Text) <> 0 Then
            ' Any result other than the literal "No" counts as a match, and the True return tells
            ' the caller a duplicate was found.
            If Busca_NroDocV(ComboTipoDoc.Text, Val(TxtNroDoc.Text)) <> "No" Then
                MsgBox("Nº de documento ya fue ingresado.")
                Return True
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' Loads the payments of the current document into DGVPago and positions the grid on
    ''' KeyBuscar when it is set.
    ''' </summary>
    Private Sub Llena_Pagos()
        Abre_Coneccion(False)
        Dim SDA As New SqlClient.SqlDataAdapter("exec TORVEREX_FEVentaPago_buscar @Cliente,@Empresa,@IdCabeza,'Doc'", Conn)
        ' Concatenating with "" turns Nothing into an empty string, so the parameter always gets a
        ' string value.
        SDA.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        SDA.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        SDA.SelectCommand.Parameters.AddWithValue("@IdCabeza", Val(TxtIdCabeza.Text))
        Dim BS As New BindingSource
        Dim tabla As New DataTable
        SDA.Fill(tabla)
        BS.DataSource = tabla
        ' The grid is first bound to the table itself and is only rebound to BS when a row must be
        ' reselected, so that BS.Position drives the grid's current row.
        DGVPago.DataSource = BS.DataSource
        Cierra_Coneccion()
        If KeyBuscar <> 0 Then
            Dim fila As Integer = BS.Find("IdDetalle1", KeyBuscar)
            BS.Position = fila
            DGVPago.DataSource = BS
            ' Find gives -1 when no row has that IdDetalle1, and this guard keeps -1 out of
            ' FirstDisplayedScrollingRowIndex, which rejects negative indexes.
            If Not fila < 0 Then
                DGVPago.FirstDisplayedScrollingRowIndex = fila
            End If
        End If
    End Sub

    Private Sub ButtonNuevoPago_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevoPago.Click
        ' A payment is tied to a header id, so the header must be saved first and TxtIdCabeza must
        ' hold a positive id.
        If Val(TxtIdCabeza.Text) > 0 Then
            Dim PagosM As New FormDTEVentaPagoE
            ' The dialog is built with no arguments, so mode, key, the "Doc" marker, header id and
            ' total are set in these shared variables before ShowDialog.
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            VELTEVIK_LlaveActual2 = "Doc"
            VELTEVIK_varnum1 = Val(TxtIdCabeza.Text)
            ' CDbl throws when TxtTotal is empty or non-numeric, so a new payment needs a numeric
            ' total.
            VELTEVIK_varnum2 = CDbl(TxtTotal.Text)
            PagosM.ShowDialog()
            If WModif_Detalle = True Then
                Graba_Notas("Pago", Val(TxtIdCabeza.Text), "Registra.Pago.", "Registra Pago de " & ComboTipoDoc.Text & " Nº" & TxtNroDoc.Text & " Sucursal:" & TxtObra.Text)
                WModif_Detalle = False
            End If
            ' Reloads whether or not the dialog changed anything. KeyBuscar still holds the last
            ' value set, so any earlier selection is reapplied.
            Llena_Pagos()
        Else
            MsgBox("Debe Grabar Documento")
        End If
    End Sub

    Private Sub ButtonEditarPago_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditarPago.Click
        ' CurrentCell is Nothing on an empty grid, and AndAlso stops Selected from being read in
        ' that case.
        If Not IsNothing(DGVPago.CurrentCell) AndAlso DGVPago.CurrentCell.Selected Then
            Dim PagoLC As New FormDTEVentaPagoE
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = DGVPago.Item("IdDetalle1", DGVPago.CurrentCell.RowIndex).Value
            VELTEVIK_LlaveActual2 = "Doc"
            ' Stored so that Llena_Pagos reselects the edited payment after the reload.
            KeyBuscar = DGVPago.Item("IdDetalle1", DGVPago.CurrentCell.RowIndex).Value
            PagoLC.ShowDialog()
            If WModif_Detalle = True Then
                Graba_Notas("Pago", Val(TxtIdCabeza.Text), "Modif.Pago", "Modifica Pago de " & ComboTipoDoc.Text & " Nº" & TxtNroDoc.Text & " Sucursal:" & TxtObra.Text)
                WModif_Detalle = False
            End If
            Llena_Pagos()
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    Private Sub ButtonEliminarPago_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminarPago.Click
        ' Approved documents must not lose payments, and index 2 of aEstadoAprobado is the
        ' approved state compared against the text box.
        If TxtEstadoAprobado.Text = aEstadoAprobado(2) Then
            MsgBox("Documento Aprobado. Debe desaprobar para continuar.")
            Exit Sub
        End If
        If Not IsNothing(DGVPago.CurrentCell) AndAlso DGVPago.CurrentCell.Selected Then
            If MsgBox("¿ Esta seguro de Eliminar ?", vbYesNo) = vbNo Then Exit Sub
            Abre_Coneccion(False)
            Dim COmm As New SqlClient.SqlCommand("TORVEREX_FEVentaPago_Eliminar", Conn)
            COmm.CommandType = CommandType.StoredProcedure
            COmm.Parameters.Add("@IdDTEDetalle", SqlDbType.BigInt).Value = DGVPago.Item("IdDetalle1", DGVPago.CurrentCell.RowIndex).Value
            ' A failure is only shown in a message box; the note is still written and the grid
            ' still reloaded.
            Try
                COmm.ExecuteNonQuery()
            Catch s As Exception
                MsgBox(s.ToString)
            End Try
            Cierra_Coneccion()
            Graba_Notas("Pagos", Val(TxtIdCabeza.Text), "Modif.Pago.", "Elimina Pago de " & ComboTipoDoc.Text & " Nº" & TxtNroDoc.Text & " Sucursal:" & TxtObra.Text)
            ' The deleted row no longer exists, so the key is cleared and Llena_Pagos skips
            ' reselection.
            KeyBuscar = 0
            Llena_Pagos()
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    Private Sub DTPFechaDoc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DTPFechaDoc.TextChanged
        ' Each change to the document date overwrites the due date with it, so a different due
        ' date has to be set after the document date.
        DTPFechaVence.Value = DTPFechaDoc.Value
    End Sub

    ' Leaves the document Terminado and saves it.
    Private Sub btnTerminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTerminar.Click
        If Val(TxtIdCabeza.Text) = 0 Then
            MsgBox("Debe Grabar Documento")
            Exit Sub
        End If
        If MsgBox("¿ Esta seguro de dar por Terminado el Documento ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        ' The state is written into the text box before Grabar so that the saved record carries
        ' the Terminado state.
        TxtEstadoDoc.Text = aEstadoDoc(2)
        Grabar(ComboTipoDoc.Text)
        ' If Grabar reports failure the state change is not logged, although TxtEstadoDoc keeps
        ' the new text.
        If Not bGrabadoOk Then
            Exit Sub
        End If
        Graba_Estados("Doc.Venta", Val(TxtIdCabeza.Text), "Estado", TxtEstadoDoc.Text)
    End Sub

End Class
