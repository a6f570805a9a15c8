' Lists the detail rows of one sale line, fetched through a stored procedure, and either hands a
' chosen row id back to the caller or opens a document form for it. The caller passes its inputs
' through the shared VELTEVIK_LlaveActual* globals, which Load reads once. Load then runs
' reactualizar and Buscar. Buscar runs again on every Activated event, so the grid is refreshed
' when an edit dialog opened by Ver_dete closes. Option Compare Text makes string comparisons in
' this file, such as KeyBuscar = "", case-insensitive.
Option Compare Text

Public Class FormVentaBRecursosFactruados
    Public MOD_AccionActual As String
    Public KeyBuscar As String
    Public widodetalle As Long
    Public widrec As String
    ''' <summary>
    ''' Activated also fires when the form is first shown after Load, and again whenever a modal
    ''' dialog from Ver_dete returns focus, so the grid is re-queried each time.
    ''' </summary>
    Private Sub FormBCompraOCRecursosRecibidos_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Buscar()
    End Sub

    Private Sub FormBCompraOCRecursosRecibidos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBCompraOCRecursosRecibidos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The shared VELTEVIK_LlaveActual is copied here because Ver_dete later overwrites it with a
        ' document id. Buscar must keep using widodetalle.
        widodetalle = VELTEVIK_LlaveActual
        TxtNombre.Text = VELTEVIK_LlaveActual2
        TxtIdRec.Text = VELTEVIK_LlaveActual3
        TxtNroOCObra.Text = VELTEVIK_LlaveActual4
        ' While KeyBuscar stays empty, Buscar exits right after binding and never tries to move to
        ' a particular row.
        KeyBuscar = ""

        ' Full-row single selection means a click anywhere on a row selects the current cell,
        ' which the CurrentCell.Selected checks in Seleccionar and Ver_dete rely on.
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False

        reactualizar("O.Compra", widodetalle)
        Buscar()
    End Sub

    Private Sub Buscar()
        Dim consulta As String
        Dim sqldat As SqlClient.SqlDataAdapter
        Dim BindingSrc As New BindingSource()

        Dim Tabla As DataTable
        Abre_Coneccion(False)

        consulta = "exec TORVEREX_Ventadocdetalle_seleccionarRecibido @idodetalle"

        sqldat = New SqlClient.SqlDataAdapter(consulta, Conn)
        sqldat.SelectCommand.Parameters.AddWithValue("@idodetalle", widodetalle)

        Tabla = New DataTable
        sqldat.Fill(Tabla)

        BindingSrc.DataSource = Tabla
        ' The grid is first bound to the DataTable itself. It is rebound to BindingSrc below only
        ' when a row has to be located, so the position set there takes effect.
        DGVBuscar.DataSource = BindingSrc.DataSource

        Cierra_Coneccion()
        If KeyBuscar = "" Then Exit Sub

        ' Find returns -1 when no IdDetalle matches. The scroll on the next lines is then skipped.
        Dim rowIndex As Integer = BindingSrc.Find("IdDetalle", KeyBuscar)
        BindingSrc.Position = rowIndex
        DGVBuscar.DataSource = BindingSrc
        If Not rowIndex < 0 Then DGVBuscar.FirstDisplayedScrollingRowIndex = rowIndex


    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Seleccionar()
    End Sub

    Private Sub Seleccionar()
        ' A missing current cell and an unselected one both show the same message without closing
        ' the form, so VELTEVIK_varstr1 is left unchanged.
        If IsNothing(DGVBuscar.CurrentCell) = False Then
            If DGVBuscar.CurrentCell.Selected = True Then
                ' The chosen id is handed back through VELTEVIK_varstr1 before the form closes.
                VELTEVIK_varstr1 = DGVBuscar.Item("IdDetalle", DGVBuscar.CurrentCell.RowIndex).Value
                Me.Close()
            Else
                MsgBox("Debe seleccionar Recurso.")
                Exit Sub
            End If
        Else
            MsgBox("Debe seleccionar Recurso.")
            Exit Sub

        End If
    End Sub


    Private Sub DGVBuscar_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBuscar.CellContentClick
        Ver_dete()

    End Sub
    Private Sub Ver_dete()
        ' Both forms are built before the checks and disposed at the end, whichever branch runs.
        Dim formE As New FormDTEVentaDocE
        Dim formGuia As New FormVentaDocE

        ' The guide type defaults to 1 and becomes 2 only when the row's Tipodte is 52.
        VELTEVIK_EmisionDTETipoGuia = 1
        If IsNothing(DGVBuscar.CurrentCell) = False Then
            If DGVBuscar.CurrentCell.Selected = True Then
                VELTEVIK_EmisionDTETipoGuia = IIf(DGVBuscar.Item("Tipodte", DGVBuscar.CurrentCell.RowIndex).Value = 52, 2, 1)

                ' Tipodte 35 or 0 opens FormVentaDocE, and every other value opens
                ' FormDTEVentaDocE. For example, Tipodte 52 sets the guide type to 2 and opens
                ' FormDTEVentaDocE. Both forms get the row's IdDteCabeza in edit mode.
                If DGVBuscar.Item("Tipodte", DGVBuscar.CurrentCell.RowIndex).Value = 35 Or DGVBuscar.Item("Tipodte", DGVBuscar.CurrentCell.RowIndex).Value = 0 Then

                    VELTEVIK_AccionActual = "Editar"
                    VELTEVIK_LlaveActual = DGVBuscar.Item("IdDteCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                    formGuia.ShowDialog()
                Else

                    VELTEVIK_AccionActual = "Editar"
                    VELTEVIK_LlaveActual = DGVBuscar.Item("IdDteCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                    formE.ShowDialog()
                End If

            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")

        End If
        formE.Dispose()
        formGuia.Dispose()
    End Sub

    ''' <summary>
    ''' Double-click, cell content click and the button all run the same Ver_dete path.
    ''' </summary>
    Private Sub DGVBuscar_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        Ver_dete()
    End Sub

    Private Sub BtmVerDte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtmVerDte.Click
        Ver_dete()
    End Sub
End Class
