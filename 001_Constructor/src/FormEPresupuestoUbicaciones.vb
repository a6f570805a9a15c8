' Shows how the quantity of an area or item of the site budget is spread over locations. The
' search keys are taken from the VELTEVIK_ globals at load, and every text box directly on the
' form is locked. Buscar loads the locations through TORVEREX_obrapresupubic_buscar and adds up
' their quantities in TxtSuma, which sits beside the area quantity in TxtCantidad. Editar hands
' the selected row to FormEPresupuestoUbicacionesEdit through the same globals and reloads the
' list after that dialog closes.
Option Compare Text

Imports System.Data.SqlClient

''' <summary>
''' Quantities of an area (or item) of the site budget spread over the locations of its location group
''' (table ObraPresupUbic). VELTEVIK_varnum1 is the IdPpto, VELTEVIK_varstr1 the area, VELTEVIK_varstr2 the item
''' ("" for the whole area), VELTEVIK_varnum3 the IdDet, VELTEVIK_varnum2 the area quantity and VELTEVIK_varstr3
''' the location group. Each location is edited in FormEPresupuestoUbicacionesEdit.
''' </summary>
Public Class FormEPresupuestoUbicaciones
    ''' <summary>
    ''' Budget Id, kept in a field because Editar overwrites the shared globals it was read from.
    ''' </summary>
    Public MOD_IdPpto As Long
    ''' <summary>
    ''' Line Id used both in the search and as VELTEVIK_LlaveActual4 for the edit dialog.
    ''' </summary>
    Public MOD_IdDet As Long

    Private Sub FormEPresupuestoUbicaciones_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormEPresupuestoUbicaciones_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_IdPpto = Val(VELTEVIK_varnum1 & "")
        TxtCodigoArea.Text = VELTEVIK_varstr1 & ""
        TxtPartida.Text = VELTEVIK_varstr2 & ""
        MOD_IdDet = Val(VELTEVIK_varnum3 & "")
        ' Commas are removed because Val stops at the first comma: "1,250.5" would give 1, but
        ' with the comma removed it gives 1250.5.
        TxtCantidad.Text = Val(Replace(VELTEVIK_varnum2 & "", ",", ""))
        TxtGrupoUbic.Text = VELTEVIK_varstr3 & ""
        TxtObra.Text = VELTEVIK_Obra & ""
        ' The label is replaced only when a name is given; otherwise the designer text stays.
        If VELTEVIK_NombreCR & "" <> "" Then LblTxtObra.Text = VELTEVIK_NombreCR
        ' Only controls placed directly on the form are reached; text boxes inside containers keep
        ' their state.
        For Each Control As Control In Me.Controls
            If TypeOf Control Is TextBox Then Control.Enabled = False
        Next
        DGVUbicaciones.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        ' A single full-row selection makes it clear which location Editar opens.
        DGVUbicaciones.MultiSelect = False
        Buscar()
    End Sub

    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim da As New SqlDataAdapter("exec TORVEREX_obrapresupubic_buscar @Cliente,@Empresa,@Obra,@IdPpto,@CodigoArea,@Partida,@IdDet,@GrupoUbic", Conn)
        With da.SelectCommand.Parameters
            .AddWithValue("@Cliente", VELTEVIK_Cliente & "")
            .AddWithValue("@Empresa", VELTEVIK_Empresa & "")
            .AddWithValue("@Obra", TxtObra.Text)
            .AddWithValue("@IdPpto", MOD_IdPpto)
            .AddWithValue("@CodigoArea", TxtCodigoArea.Text)
            .AddWithValue("@Partida", TxtPartida.Text)
            .AddWithValue("@IdDet", MOD_IdDet)
            .AddWithValue("@GrupoUbic", TxtGrupoUbic.Text)
        End With
        Dim dt As New DataTable
        Try
            da.Fill(dt)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        DGVUbicaciones.DataSource = dt
        ' Sums every returned row. A null or non-numeric Cantidad adds 0 through Val, so rows 10,
        ' 5.5 and empty give 15.5.
        Dim Suma As Double = 0
        For Each Fila As DataRow In dt.Rows
            Suma += Val(Fila("Cantidad").ToString)
        Next
        TxtSuma.Text = Suma
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Editar()
    End Sub

    Private Sub DGVUbicaciones_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVUbicaciones.DoubleClick
        Editar()
    End Sub

    Private Sub Editar()
        ' With full-row selection the current cell counts as selected whenever its row is, so this
        ' rejects a grid with no row chosen.
        If IsNothing(DGVUbicaciones.CurrentCell) OrElse Not DGVUbicaciones.CurrentCell.Selected Then
            MsgBox("Debe seleccionar un registro.")
            Return
        End If
        Dim Fila As Integer = DGVUbicaciones.CurrentCell.RowIndex
        Dim f As New FormEPresupuestoUbicacionesEdit
        ' These overwrite globals this form read at load, which is safe because this form already
        ' copied them into its boxes and fields.
        VELTEVIK_LlaveActual = TxtObra.Text
        VELTEVIK_LlaveActual2 = TxtCodigoArea.Text
        VELTEVIK_LlaveActual3 = TxtPartida.Text
        VELTEVIK_LlaveActual4 = MOD_IdDet
        VELTEVIK_varstr1 = DGVUbicaciones.Item("GrupoUbic", Fila).Value & ""
        VELTEVIK_varstr2 = DGVUbicaciones.Item("Ubicacion", Fila).Value & ""
        VELTEVIK_varnum1 = Val(DGVUbicaciones.Item("Cantidad", Fila).Value & "")
        f.ShowDialog()
        ' The list and sum are reloaded whether the dialog saved or not, so they always show the
        ' stored state.
        Buscar()
    End Sub

    Private Sub ButtonSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalir.Click
        Me.Close()
    End Sub
End Class
