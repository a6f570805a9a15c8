' Lists the documents that involve one resource and opens the chosen one for editing. Load copies
' the resource id and document kind from shared keys, sets the captions for that kind and calls
' Buscar, which runs one of four stored procedures and binds the rows to the grid. A double-click
' or ButtonDoc calls Seleccionar, which picks an edit form from the kind and the row's TipoDoc,
' sets the shared keys and shows the form modally. When the modal form closes, the form is
' activated again, so Buscar reloads the rows and returns to the document last opened, whose
' IdCabeza is kept in KeyBuscar.
Option Compare Text
Imports System.Data.SqlClient
Imports Infragistics.Excel
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Public Class FormGRecursosDoc
    Public KeyBuscar As String
    Public widrec As String
    Public wtipo As String
    ''' <summary>
    ''' Activated fires after Load on first show and again each time a modal edit form closes, so
    ''' the list is reloaded after every edit; at startup Buscar therefore runs twice.
    ''' </summary>
    Private Sub FormGRecursosDoc_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Buscar()
    End Sub

    Private Sub FormGRecursosDoc_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub
    Private Sub FormGRecursosDoc_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The shared keys are copied here because Seleccionar overwrites VELTEVIK_LlaveActual and
        ' VELTEVIK_LlaveActual2 before opening a document. Later searches read only these copies.
        widrec = VELTEVIK_LlaveActual
        wtipo = VELTEVIK_LlaveActual2
        ' An empty key means the first load binds rows without moving to any particular document.
        KeyBuscar = ""
        TxtNombre.Text = Nombre_de_Recurso(widrec)
        TxtIdRec.Text = widrec

        ' Whole-row, single selection means a clicked row leaves CurrentCell selected, which
        ' Seleccionar checks before doing anything.
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        ' Option Compare Text makes these comparisons case-insensitive, so "dt" also matches; any
        ' other kind keeps the designer captions.
        If wtipo = "DT" Then
            Label1.Text = "Recursos Recibidos"
            Me.Text = "Recursos Recibidos"
            ButtonDoc.Text = "Ver Doc.Recibidos"
        ElseIf wtipo = "SR" Then
            Label1.Text = "Recursos Solicitados"
            Me.Text = "Recursos Solicitados"
            ButtonDoc.Text = "Ver Doc.Solicitados"
        ElseIf wtipo = "OC" Then
            Label1.Text = "Recursos Ordenados"
            Me.Text = "Recursos Ordenados"
            ButtonDoc.Text = "Ver Doc.Ordenados"
        ElseIf wtipo = "OC-EP" Then
            Label1.Text = "Recursos Ordenados"
            Me.Text = "Recursos Ordenados"
            ButtonDoc.Text = "Ver Doc.Ordenados"
        End If
        Buscar()
    End Sub

    Private Sub DGVBuscar_DoubleClick(sender As Object, e As EventArgs) Handles DGVBuscar.DoubleClick
        Seleccionar()
    End Sub
    Private Sub Buscar()
        ' CARGO LOS DOCUMENTOS
        Abre_Coneccion(False)
        Dim ssql = ""
        If wtipo = "DT" Then
            ssql = "exec TORVEREX_compdocdetalle_VerRecursos @Cliente,@Empresa,@Obra,@IdRec"
        ElseIf wtipo = "SR" Then
            ssql = "exec TORVEREX_compsrdetalle_VerRecursos @Cliente,@Empresa,@Obra,@IdRec"
        ElseIf wtipo = "OC" Then
            ssql = "exec TORVEREX_compocdetalle_VerRecursos @Cliente,@Empresa,@Obra,@IdRec"
        ElseIf wtipo = "OC-EP" Then
            ssql = "exec TORVEREX_compocdetalle_VerRecursos1 @Cliente,@Empresa,@Obra,@IdRec"
        End If
        Dim da As New SqlDataAdapter(ssql, Conn)
        ' If(x, "") turns a Nothing key into an empty string, so every parameter carries a value.
        da.SelectCommand.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        da.SelectCommand.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        da.SelectCommand.Parameters.AddWithValue("@Obra", If(VELTEVIK_Obra, ""))
        da.SelectCommand.Parameters.AddWithValue("@IdRec", If(widrec, ""))
        Dim bs As New BindingSource
        Dim dt As New DataTable
        ' Finally closes the connection even when Fill throws; the exception still reaches the
        ' caller.
        Try
        da.Fill(dt)
        bs.DataSource = dt
        DGVBuscar.DataSource = bs.DataSource
        Finally
            Cierra_Coneccion()
        End Try
        ' KeyBuscar is set only by Seleccionar, so repositioning happens only on the reload after
        ' an edit form closes.
        If KeyBuscar <> "" Then
            ' Find returns the row index of the matching IdCabeza, or -1 when it is missing. For
            ' example, if the reopened document sits at index 7, the grid is rebound to the
            ' BindingSource at position 7 and scrolled so that row is the first one shown.
            Dim index As Integer = bs.Find("IdCabeza", KeyBuscar)
            bs.Position = index
            DGVBuscar.DataSource = bs
            ' The check keeps -1 out of FirstDisplayedScrollingRowIndex when the document no
            ' longer appears in the list.
            If index >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = index
            End If
        End If
    End Sub
    Private Sub Seleccionar()
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                ' These two TipoDoc values open FormEBodSalida whatever the kind, because this
                ' test runs before the kind branches.
                If (DGVBuscar("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value = aTipoBod(9) Or DGVBuscar("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value = aTipoBod(10)) Then
                    Dim frm As FormEBodSalida
                    frm = New FormEBodSalida
                    VELTEVIK_AccionActual = "Editar"
                    VELTEVIK_LlaveActual = DGVBuscar("IdCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                    ' KeyBuscar is stored before the dialog opens so the reload on reactivation
                    ' can find this row again.
                    KeyBuscar = DGVBuscar("IdCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_LlaveActual2 = DGVBuscar("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_LlaveActual3 = "" ' NO ENVIO SE0..
                    frm.ShowDialog()
                    ' A form shown with ShowDialog is not disposed when it closes, so it is
                    ' disposed here after it returns.
                    frm.Dispose()
                ElseIf wtipo = "DT" Then
                    ' Received documents also pass TipoDoc in the second key; the SR branch below
                    ' passes only IdCabeza.
                    Dim frm As FormECompraDoc
                    frm = New FormECompraDoc
                    VELTEVIK_AccionActual = "Editar"
                    VELTEVIK_LlaveActual = DGVBuscar("IdCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                    KeyBuscar = DGVBuscar("IdCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_LlaveActual2 = DGVBuscar("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value
                    frm.ShowDialog()
                    frm.Dispose()
                ElseIf wtipo = "SR" Then
                    Dim frm As FormECompraSR
                    frm = New FormECompraSR
                    VELTEVIK_AccionActual = "Editar"
                    VELTEVIK_LlaveActual = DGVBuscar("IdCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                    KeyBuscar = DGVBuscar("IdCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                    frm.ShowDialog()
                    frm.Dispose()
                ElseIf wtipo = "OC" Then
                    ' For ordered resources, only "O.Compra" rows open the purchase-order form;
                    ' any other TipoDoc opens FormEBodSalida with TipoDoc in the second key and
                    ' the third key cleared.
                    If DGVBuscar("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value = "O.Compra" Then
                        Dim frm As FormECompraOC
                        frm = New FormECompraOC
                        VELTEVIK_AccionActual = "Editar"
                        VELTEVIK_LlaveActual = DGVBuscar("IdCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                        KeyBuscar = DGVBuscar("IdCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                        frm.ShowDialog()
                        frm.Dispose()
                    Else
                        Dim frm As FormEBodSalida
                        frm = New FormEBodSalida
                        VELTEVIK_AccionActual = "Editar"
                        VELTEVIK_LlaveActual = DGVBuscar("IdCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                        VELTEVIK_LlaveActual2 = DGVBuscar("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value
                        VELTEVIK_LlaveActual3 = "" ' NO ENVIO SE0..
                        KeyBuscar = DGVBuscar("IdCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                        frm.ShowDialog()
                        frm.Dispose()
                    End If
                ElseIf wtipo = "OC-EP" Then
                    If DGVBuscar("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value = "O.Compra" Then
                        Dim frm As FormECompraOC
                        frm = New FormECompraOC
                        VELTEVIK_AccionActual = "Editar"
                        VELTEVIK_LlaveActual = DGVBuscar("IdCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                        KeyBuscar = DGVBuscar("IdCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                        frm.ShowDialog()
                        frm.Dispose()
                    ElseIf DGVBuscar("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value = "Asignacion EP" Then
                        Dim frm As FormEEPAsignacion
                        frm = New FormEEPAsignacion
                        VELTEVIK_AccionActual = "Editar"
                        VELTEVIK_LlaveActual = DGVBuscar("IdCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                        KeyBuscar = DGVBuscar("IdCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                        frm.ShowDialog()
                        frm.Dispose()
                    Else
                        Dim frm As FormEBodSalida
                        frm = New FormEBodSalida
                        VELTEVIK_AccionActual = "Editar"
                        VELTEVIK_LlaveActual = DGVBuscar("IdCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                        VELTEVIK_LlaveActual2 = DGVBuscar("TipoDoc", DGVBuscar.CurrentCell.RowIndex).Value
                        VELTEVIK_LlaveActual3 = "" ' NO ENVIO SE0..
                        KeyBuscar = DGVBuscar("IdCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                        frm.ShowDialog()
                        frm.Dispose()
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The button and the grid double-click go through the same Seleccionar path, so both need a
    ''' selected current row.
    ''' </summary>
    Private Sub ButtonDoc_Click(sender As Object, e As EventArgs) Handles ButtonDoc.Click
        Seleccionar()
    End Sub
End Class
