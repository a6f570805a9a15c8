' Shows the sale-note lines of one client and lets the user tick lines and change their quantity.
' Each ticked line is then written into the given document through a stored procedure. Load reads
' its keys from the session globals, adds an unbound Sel check column and calls Buscar. The Buscar
' button reruns the query with the optional order number. Agregar reads cells through Celda, so a
' missing column or empty cell counts as 0 or empty text. It closes the form once at least one
' line has been written.
Option Compare Text

Imports System.Data.SqlClient

Public Class FormVentaNVProductosDoc
    ' Fills a sales document with lines of its client's sale notes. The caller gives the document
    ' (IdCabeza) in VELTEVIK_LlaveActual, the client (IdPer) in VELTEVIK_LlaveActual2, the exchange rate
    ' in VELTEVIK_LlaveActual3 and "Pendientes" or "Todos" (which note lines) in VELTEVIK_LlaveActual4.
    Public MOD_AccionActual As String
    Private MOD_IdCabeza As Long
    Private MOD_IdPer As Long
    Private MOD_Cambio As Double
    Private MOD_Lineas As String

    Private Sub FormVentaNVProductosDoc_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormVentaNVProductosDoc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        MOD_IdCabeza = Val(VELTEVIK_LlaveActual & "")
        MOD_IdPer = Val(VELTEVIK_LlaveActual2 & "")
        MOD_Cambio = IIf(IsNumeric(VELTEVIK_LlaveActual3), VELTEVIK_LlaveActual3, 0)
        ' A non-numeric or zero rate becomes 1, which keeps Agregar's Precio / MOD_Cambio defined:
        ' "850" gives 850, and an empty value gives 1.
        If MOD_Cambio = 0 Then MOD_Cambio = 1
        MOD_Lineas = VELTEVIK_LlaveActual4 & ""
        Me.Text = "Productos de Notas de Venta (" & MOD_Lineas & ")"
        Dim Sel As New DataGridViewCheckBoxColumn
        Sel.Name = "Sel"
        Sel.HeaderText = "Sel"
        Sel.Width = 35
        ' Sel is added before binding, so with AutoGenerateColumns on, the data columns are
        ' appended after it.
        DGVBuscar.Columns.Add(Sel)
        DGVBuscar.AutoGenerateColumns = True
        Buscar()
    End Sub

    Private Sub Buscar()
        Dim dt As New DataTable
        Abre_Coneccion(False)
        Dim da As New SqlDataAdapter("exec TORVEREX_Ventaocdetalle_SeleccionarDoc @Cliente,@Empresa,@Obra,@IdPer,@Lineas,@NroOCObra", Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        da.SelectCommand.Parameters.AddWithValue("@Obra", VELTEVIK_Obra & "")
        da.SelectCommand.Parameters.AddWithValue("@IdPer", MOD_IdPer)
        da.SelectCommand.Parameters.AddWithValue("@Lineas", MOD_Lineas)
        ' The number is sent only when Val reads a non-zero leading number. "120" and "12A" are
        ' sent as typed, while "abc" or "0" are sent as empty text.
        da.SelectCommand.Parameters.AddWithValue("@NroOCObra", IIf(Val(TxtNroOCObra.Text) <> 0, TxtNroOCObra.Text, ""))
        Try
            da.Fill(dt)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        ' Only lines with a balance left to invoice are offered when the caller asks for pending ones.
        If MOD_Lineas = "Pendientes" And dt.Columns.Contains("Saldo") Then
            ' Rows with Saldo 0 or -2 are deleted, a row with 3.5 stays, and a non-numeric Saldo
            ' is kept. AcceptChanges then removes the deleted rows before the table is bound.
            For i As Integer = dt.Rows.Count - 1 To 0 Step -1
                If IsNumeric(dt.Rows(i)("Saldo")) Then
                    If CDbl(dt.Rows(i)("Saldo")) <= 0 Then dt.Rows(i).Delete()
                End If
            Next
            dt.AcceptChanges()
        End If
        DGVBuscar.DataSource = dt
        ' Only the tick and the quantity to invoice are edited.
        For Each Col As DataGridViewColumn In DGVBuscar.Columns
            ' Option Compare Text makes these name matches ignore case.
            Col.ReadOnly = Not (Col.Name = "Sel" Or Col.Name = "Cantidad")
        Next
        ' The hidden id columns stay in the grid because Agregar reads them through Celda.
        If DGVBuscar.Columns.Contains("IdODetalle") Then DGVBuscar.Columns("IdODetalle").Visible = False
        If DGVBuscar.Columns.Contains("IdOCabeza") Then DGVBuscar.Columns("IdOCabeza").Visible = False
    End Sub

    Private Function Celda(ByVal Fila As DataGridViewRow, ByVal Columna As String) As Object
        If DGVBuscar.Columns.Contains(Columna) Then
            ' Nothing is returned for a missing column, an unset cell or DBNull. Callers append ""
            ' to it, which Val reads as 0.
            If Not IsNothing(Fila.Cells(Columna).Value) Then
                If Not IsDBNull(Fila.Cells(Columna).Value) Then Return Fila.Cells(Columna).Value
            End If
        End If
        Return Nothing
    End Function

    ' Each ticked note line becomes a line of the document, with the quantity shown in the grid.
    Private Sub Agregar()
        ' EndEdit commits a tick or quantity that is still being edited, so the loop sees it.
        DGVBuscar.EndEdit()
        Dim Agregadas As Integer = 0
        Try
            Abre_Coneccion(False)
            For Each Fila As DataGridViewRow In DGVBuscar.Rows
                ' An untouched Sel cell holds Nothing and counts as unticked.
                If Not CBool(IIf(IsNothing(Fila.Cells("Sel").Value), False, Fila.Cells("Sel").Value)) Then Continue For
                Dim Cantidad As Double = Val(Celda(Fila, "Cantidad") & "")
                Dim Precio As Double = Val(Celda(Fila, "Precio") & "")
                Dim DescDet As Double = Val(Celda(Fila, "DescDet") & "")
                ' The discount is a percentage of the gross amount: quantity 10, price 1000 and
                ' DescDet 5 give 10000 - 500 = 9500.
                Dim SubTot As Double = (Cantidad * Precio) - (Cantidad * Precio * DescDet / 100)
                Dim Cmd As New SqlCommand("TORVEREX_ventadocdetalle_Grabar", Conn)
                Cmd.CommandType = CommandType.StoredProcedure
                Dim pId As New SqlParameter("@IdDetalle", SqlDbType.BigInt)
                pId.Direction = ParameterDirection.InputOutput
                pId.Value = 0
                Cmd.Parameters.Add(pId)
                Cmd.Parameters.AddWithValue("@IdCabeza", MOD_IdCabeza)
                Cmd.Parameters.AddWithValue("@IdODetalle", Val(Celda(Fila, "IdODetalle") & ""))
                Cmd.Parameters.AddWithValue("@IdOCabeza", Val(Celda(Fila, "IdOCabeza") & ""))
                Cmd.Parameters.AddWithValue("@IdRec", Celda(Fila, "IdRec") & "")
                Cmd.Parameters.AddWithValue("@Nombre", Celda(Fila, "Nombre") & "")
                Cmd.Parameters.AddWithValue("@UniEmbalaje", Celda(Fila, "UniEmbalaje") & "")
                Cmd.Parameters.AddWithValue("@Factor", 1)
                Cmd.Parameters.AddWithValue("@Cantidad", Cantidad)
                ' Price 1000 at rate 850 gives about 1.176 in the document currency.
                Cmd.Parameters.AddWithValue("@PrecioMoneda", Precio / MOD_Cambio)
                Cmd.Parameters.AddWithValue("@Precio", Precio)
                Cmd.Parameters.AddWithValue("@DescDet", DescDet)
                Cmd.Parameters.AddWithValue("@SubTot", SubTot)
                Cmd.Parameters.AddWithValue("@Notas", Celda(Fila, "Notas") & "")
                Cmd.Parameters.AddWithValue("@ConStock", "No")
                Cmd.Parameters.AddWithValue("@LineaExenta", "No")
                Cmd.ExecuteNonQuery()
                Agregadas += 1
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        ' With no ticked line, or a failure on the first one, the form stays open. After one or
        ' more lines have been written, it closes even if a later line failed.
        If Agregadas = 0 Then
            MsgBox("Debe marcar las líneas a agregar.")
            Exit Sub
        End If
        Me.Close()
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub ButtonAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAgregar.Click
        Agregar()
    End Sub
End Class
