' Shows the received resources for one purchase-order detail and lets the user pick one. Load
' copies the caller's global keys into fields and text boxes, calls reactualizar and then Buscar.
' Buscar runs again on every activation, so the grid is reloaded whenever the form regains focus.
' Seleccionar passes the chosen row's IdDetalle back through VELTEVIK_varstr1 and closes the form.
Option Compare Text

Imports System.Data.SqlClient
Imports System.Windows.Forms.DialogResult

Public Class FormBCompraOCRecursosRecibidos

    Public MOD_AccionActual As String
    Public KeyBuscar As String
    ''' <summary>
    ''' Purchase-order detail id taken from VELTEVIK_LlaveActual at load; every query in Buscar is
    ''' filtered by it.
    ''' </summary>
    Public widodetalle As Long
    Public widrec As String

    Private Sub FormBCompraOCRecursosRecibidos_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Buscar()
    End Sub

    Private Sub FormBCompraOCRecursosRecibidos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBCompraOCRecursosRecibidos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The caller must set these global keys before showing the form; the detail id is kept in
        ' widodetalle because VELTEVIK_LlaveActual is overwritten later.
        widodetalle = VELTEVIK_LlaveActual
        TxtNombre.Text = VELTEVIK_LlaveActual2
        TxtIdRec.Text = VELTEVIK_LlaveActual3
        TxtNroOCObra.Text = VELTEVIK_LlaveActual4
        KeyBuscar = ""
        ' Full-row, single selection makes a clicked row count as selected, which Seleccionar
        ' checks before accepting it.
        Me.DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Me.DGVBuscar.MultiSelect = False
        reactualizar("O.Compra", widodetalle)
        Buscar()
    End Sub

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '                      BOTONES DE ACCION DE LA PANTALLA
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick

    End Sub


    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim Query As String
        ' The detail id is a Long joined straight into the exec text as the procedure's only
        ' argument.
        Query = "exec TORVEREX_compdocdetalle_seleccionarRecibido " & widodetalle & ""
        Dim da As New SqlDataAdapter(Query, Conn)
        Dim bs As New BindingSource
        Dim dt As New DataTable
        da.Fill(dt)
        bs.DataSource = dt
        ' At first the grid is bound to the table itself; it is rebound to bs below only when a
        ' row must be located, so that bs.Position drives the current row.
        DGVBuscar.DataSource = bs.DataSource
        Cierra_Coneccion()
        ' Load clears KeyBuscar, so this block runs only if something sets it later.
        If KeyBuscar <> "" Then
            Dim rowIndex As Integer = bs.Find("IdDetalle", KeyBuscar)
            bs.Position = rowIndex
            DGVBuscar.DataSource = bs
            ' Find returns -1 when no IdDetalle matches, so scrolling is skipped in that case.
            If rowIndex >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = rowIndex
            End If
        End If
    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Seleccionar()
    End Sub

    Private Sub Seleccionar()
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            ' A current cell alone is not enough; it must also be selected, otherwise the same
            ' warning is shown.
            If DGVBuscar.CurrentCell.Selected = True Then
                VELTEVIK_varstr1 = DGVBuscar.Item("IdDetalle", DGVBuscar.CurrentCell.RowIndex).Value
                Me.Close()
            Else
                MsgBox("Debe seleccionar Recurso.")
            End If
        Else
            MsgBox("Debe seleccionar Recurso.")
        End If
    End Sub

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '                      AYUDA
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim ayuda As New FormAAyuda

        ' The help form is keyed by this form's name through the shared global.
        VELTEVIK_LlaveActual = "FormBCompraOCRecursosRecibidos"

        ayuda.Show()
    End Sub

End Class
