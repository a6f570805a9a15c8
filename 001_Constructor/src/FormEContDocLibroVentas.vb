' Maintains one header of the sales book and its detail lines, reading state from the shared
' VELTEVIK globals at load. Load fills defaults through Inicia_campos, reads the header and lines
' when an id is present, and then sets which buttons are enabled. Saving sends the header to a
' stored procedure and reloads it under the id that comes back. Line actions run only on a saved
' header: Abre_Linea passes keys through the globals to a modal edit form and then refills the
' grid. KeyBuscar carries the line to reselect across each refill.
Option Compare Text

Imports System.Data.SqlClient

''' <summary>
''' One summary of sales receipts of the sales book (ContBolVenta cabeza, in ContLibroCabeza) with its
''' accounting lines. VELTEVIK_AccionActual is "Nuevo" or "Editar", VELTEVIK_LlaveActual the IdLibroCabeza
''' (0 for a new one) and VELTEVIK_LlaveActual2 the book type. Lines are edited in
''' FormEContDocLibroVentasEdit.
''' </summary>
Public Class FormEContDocLibroVentas
    Public MOD_AccionActual As String
    Public wtipolibro As String
    ''' <summary>
    ''' Id of the detail line to reselect after Llena_Detalle refills the grid; 0 means no
    ''' reselection.
    ''' </summary>
    Public KeyBuscar As Long

    Private Sub FormEContDocLibroVentas_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormEContDocLibroVentas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        wtipolibro = VELTEVIK_LlaveActual2 & ""
        ' Appending "" lets Val turn an empty or missing key into 0, which opens the form for a
        ' new header.
        TxtIdLibroCabeza.Text = Val(VELTEVIK_LlaveActual & "")
        KeyBuscar = 0
        Inicia_campos()
        If Val(TxtIdLibroCabeza.Text) <> 0 Then
            Llena_Campos()
        End If
        ' Runs after Llena_Campos because Activa_Campos reads LblEstado, which Llena_Campos fills.
        Activa_Campos()
    End Sub

    Private Sub Inicia_campos()
        TxtIdLibroCabeza.Enabled = False
        ' The receipt types Boletas de Venta lists (its ComboTipoDoc).
        TxtTipoDoc.Items.AddRange(New Object() {aTipoDoc(28), aTipoDoc(38), aTipoDoc(43)})
        TxtTipoDoc.Text = ""
        DtpFechaEmision.Value = VELTEVIK_Fecha
        For Each Caja As TextBox In New TextBox() {TxtNroDesde, TxtNroHasta, TxtNeto, TxtExento, TxtIva, TxtTotal}
            ' The integer 0 is stored as the text "0", so Val and IsNumeric read these boxes as
            ' zero.
            Caja.Text = 0
        Next
        LblEstado.Text = ""
        DGVDetalle.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVDetalle.MultiSelect = False
    End Sub

    Private Sub Activa_Campos()
        Dim Existe As Boolean = Val(TxtIdLibroCabeza.Text) <> 0
        ' A closed period or a posted document is read only.
        Dim Editable As Boolean = VELTEVIK_EstadoPeriodo <> aEstadoPeriodo(1) And LblEstado.Text <> aEstadoCont(1) And Valida_Usuario("H26", 3)
        ' Saving is allowed on a new header, but the other buttons also need an id, because lines
        ' and deletion refer to a saved header.
        ButtonGrabar.Enabled = Editable
        ButtonEliminar.Enabled = Editable And Existe
        ButtonRecNueva.Enabled = Editable And Existe
        ButtonRecEditar.Enabled = Editable And Existe
        ButtonRecBorrar.Enabled = Editable And Existe
    End Sub

    Private Sub Llena_Campos()
        Abre_Coneccion(False)
        Dim cmd As New SqlCommand("exec TORVEREX_contBolVenta_cabeza_editar @IdLibroCabeza", Conn)
        cmd.Parameters.AddWithValue("@IdLibroCabeza", Val(TxtIdLibroCabeza.Text))
        Dim dr As SqlDataReader = cmd.ExecuteReader()
        ' Only the first row is read; with no row, the defaults from Inicia_campos stay.
        If dr.Read Then
            TxtTipoDoc.Text = Campo(dr, "TipoDoc")
            ' A value that is not a date leaves the picker on VELTEVIK_Fecha.
            If IsDate(Campo(dr, "FechaEmision")) Then DtpFechaEmision.Value = CDate(Campo(dr, "FechaEmision"))
            ' Val keeps the leading number of the text, e.g. "12abc" gives 12, and gives 0 when
            ' there is none.
            TxtNroDesde.Text = Val(Campo(dr, "NroDesde"))
            TxtNroHasta.Text = Val(Campo(dr, "NroHasta"))
            TxtNeto.Text = Val(Campo(dr, "Neto"))
            TxtExento.Text = Val(Campo(dr, "Exento"))
            TxtIva.Text = Val(Campo(dr, "Iva"))
            TxtTotal.Text = Val(Campo(dr, "Total"))
            LblEstado.Text = Campo(dr, "EstadoCont")
        End If
        dr.Close()
        ' The connection is closed here because Llena_Detalle opens its own.
        Cierra_Coneccion()
        Llena_Detalle()
    End Sub

    Private Sub Llena_Detalle()
        Abre_Coneccion(False)
        Dim da As New SqlDataAdapter("exec TORVEREX_contBolVenta_detalle_buscar @IdLibroCabeza", Conn)
        da.SelectCommand.Parameters.AddWithValue("@IdLibroCabeza", Val(TxtIdLibroCabeza.Text))
        Dim bs As New BindingSource
        Dim dt As New DataTable
        Try
            da.Fill(dt)
            bs.DataSource = dt
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        DGVDetalle.DataSource = bs
        If KeyBuscar <> 0 Then
            ' Find gives -1 when the id is absent, and then the position is left unchanged.
            Dim pos As Integer = bs.Find("IdLibroDetalle", KeyBuscar)
            If pos >= 0 Then bs.Position = pos
        End If
    End Sub

    Private Sub TxtNeto_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtNeto.Leave, TxtExento.Leave, TxtIva.Leave
        ' Text that is not numeric counts as 0, e.g. Neto 100, Exento "" and Iva 19 give a total
        ' of 119.
        TxtTotal.Text = CDbl(IIf(IsNumeric(TxtNeto.Text), TxtNeto.Text, 0)) + CDbl(IIf(IsNumeric(TxtExento.Text), TxtExento.Text, 0)) + CDbl(IIf(IsNumeric(TxtIva.Text), TxtIva.Text, 0))
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        If TxtTipoDoc.Text.Trim = "" Then
            MsgBox("Debe especificar Tipo de Documento.")
            Return
        End If
        ' The check compares numbers rather than text, e.g. 9 against 10 is refused, and equal
        ' values pass.
        If Val(TxtNroHasta.Text) < Val(TxtNroDesde.Text) Then
            MsgBox("Nº Hasta no puede ser menor que Nº Desde.")
            Return
        End If
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand("TORVEREX_contBolVenta_cabeza_Grabar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.Add("@IdLibroCabeza", SqlDbType.BigInt).Value = Val(TxtIdLibroCabeza.Text)
            cmd.Parameters.Add("@Cliente", SqlDbType.VarChar, 10).Value = VELTEVIK_Cliente
            cmd.Parameters.Add("@Empresa", SqlDbType.VarChar, 10).Value = VELTEVIK_Empresa
            cmd.Parameters.Add("@TipoLibro", SqlDbType.VarChar, 20).Value = wtipolibro
            ' Year and month come from the emission date, so the period follows the date picked.
            cmd.Parameters.Add("@Ano", SqlDbType.Int).Value = DtpFechaEmision.Value.Year
            cmd.Parameters.Add("@Mes", SqlDbType.Int).Value = DtpFechaEmision.Value.Month
            cmd.Parameters.Add("@FechaEmision", SqlDbType.DateTime).Value = DtpFechaEmision.Value.Date
            cmd.Parameters.Add("@TipoDoc", SqlDbType.VarChar, 20).Value = TxtTipoDoc.Text.Trim
            cmd.Parameters.Add("@NroDesde", SqlDbType.BigInt).Value = Val(TxtNroDesde.Text)
            cmd.Parameters.Add("@NroHasta", SqlDbType.BigInt).Value = Val(TxtNroHasta.Text)
            cmd.Parameters.Add("@Neto", SqlDbType.Money).Value = CDbl(IIf(IsNumeric(TxtNeto.Text), TxtNeto.Text, 0))
            cmd.Parameters.Add("@Exento", SqlDbType.Money).Value = CDbl(IIf(IsNumeric(TxtExento.Text), TxtExento.Text, 0))
            cmd.Parameters.Add("@Iva", SqlDbType.Money).Value = CDbl(IIf(IsNumeric(TxtIva.Text), TxtIva.Text, 0))
            ' The total is summed again from the three boxes rather than read from TxtTotal, so a
            ' value typed without leaving its box is still counted.
            cmd.Parameters.Add("@Total", SqlDbType.Money).Value = CDbl(IIf(IsNumeric(TxtNeto.Text), TxtNeto.Text, 0)) + CDbl(IIf(IsNumeric(TxtExento.Text), TxtExento.Text, 0)) + CDbl(IIf(IsNumeric(TxtIva.Text), TxtIva.Text, 0))
            cmd.Parameters.Add("@Usuario", SqlDbType.VarChar, 20).Value = VELTEVIK_Usuario
            Dim prmAct As SqlParameter = cmd.Parameters.Add("@IdLibroCabezaAct", SqlDbType.BigInt)
            prmAct.Direction = ParameterDirection.Output
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
            ' Copies back the id the procedure returns, so the reload below reads the saved row.
            TxtIdLibroCabeza.Text = prmAct.Value
            MOD_AccionActual = "Editar"
            Llena_Campos()
            ' Now that the id is not 0, the line buttons can be enabled.
            Activa_Campos()
        Catch ex As Exception
            ' Closes the connection on any failure after it was opened, then shows the error.
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand("TORVEREX_contBolVenta_cabeza_Eliminar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.Add("@IdLibroCabeza", SqlDbType.BigInt).Value = Val(TxtIdLibroCabeza.Text)
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
            ' The form closes only if the delete raised no exception.
            Me.Close()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub Abre_Linea(ByVal Accion As String, ByVal IdLibroDetalle As Long)
        Dim f As New FormEContDocLibroVentasEdit
        ' The edit form reads its keys from these globals, so they are set before ShowDialog. Here
        ' LlaveActual2 carries the header id, not the book type it held at load, and LlaveActual4
        ' is a label such as "TipoDoc 1-50".
        VELTEVIK_AccionActual = Accion
        VELTEVIK_LlaveActual = IdLibroDetalle
        VELTEVIK_LlaveActual2 = Val(TxtIdLibroCabeza.Text)
        VELTEVIK_LlaveActual3 = wtipolibro
        VELTEVIK_LlaveActual4 = TxtTipoDoc.Text & " " & TxtNroDesde.Text & "-" & TxtNroHasta.Text
        f.ShowDialog()
        ' The dialog shares VELTEVIK_AccionActual, so this form's own action is put back into it.
        VELTEVIK_AccionActual = MOD_AccionActual
        Llena_Detalle()
    End Sub

    Private Sub ButtonRecNueva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecNueva.Click
        ' Zero, so the refill after adding a line does not move the selection.
        KeyBuscar = 0
        Abre_Linea("Nuevo", 0)
    End Sub

    Private Sub ButtonRecEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecEditar.Click
        EditarLinea()
    End Sub

    Private Sub DGVDetalle_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVDetalle.DoubleClick
        ' Double-click edits only when the edit button is enabled, so it follows the same
        ' permissions.
        If ButtonRecEditar.Enabled Then EditarLinea()
    End Sub

    Private Sub EditarLinea()
        ' A current cell that is not selected counts as no selection.
        If IsNothing(DGVDetalle.CurrentCell) OrElse Not DGVDetalle.CurrentCell.Selected Then
            MsgBox("Debe seleccionar un registro.")
            Return
        End If
        ' Kept so the edited row is selected again after the dialog closes.
        KeyBuscar = DGVDetalle.Item("IdLibroDetalle", DGVDetalle.CurrentCell.RowIndex).Value
        Abre_Linea("Editar", KeyBuscar)
    End Sub

    Private Sub ButtonRecBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRecBorrar.Click
        If IsNothing(DGVDetalle.CurrentCell) OrElse Not DGVDetalle.CurrentCell.Selected Then
            MsgBox("Debe seleccionar un registro.")
            Return
        End If
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return
        Try
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand("TORVEREX_contBolVenta_detalle_Eliminar", Conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.Add("@IdLibroDetalle", SqlDbType.BigInt).Value = DGVDetalle.Item("IdLibroDetalle", DGVDetalle.CurrentCell.RowIndex).Value
            cmd.ExecuteNonQuery()
            Cierra_Coneccion()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
        ' Runs even when the delete failed, so the grid is always refilled without a reselection.
        KeyBuscar = 0
        Llena_Detalle()
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub
End Class
