' Lists the current obra's sales quotes within a date range and opens FormVCotizacionaE to create
' or edit one, handing it the action, key and origin through the shared VELTEVIK_ values. After
' that dialog closes, the list is searched again and the edited quote is made current again.
' Option Compare Text makes the string comparisons in this file ignore case.
Option Compare Text

Imports System.Data.SqlClient

Public Class formventacotizacionpriririxb
    ' The sales quotes of the current obra, opened in the sales quote screen. The caller gives
    ' where it is opened from in VELTEVIK_LlaveActual ("VentaTorverex").
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Kept at load because Nuevo and Editar overwrite VELTEVIK_LlaveActual before opening the
    ''' detail screen; this copy passes the origin on in VELTEVIK_LlaveActual2.
    ''' </summary>
    Public MOD_Desde As String
    ''' <summary>
    ''' Key of the last edited quote, 0 for none; Buscar uses it to reselect that row after a
    ''' refresh.
    ''' </summary>
    Public KeyBuscar As Long

    Private Sub formventacotizacionpriririxb_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub formventacotizacionpriririxb_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        MOD_Desde = VELTEVIK_LlaveActual & ""
        KeyBuscar = 0
        ' Default range is 1 January of the program date's year up to that date.
        DTPDesde.Value = DateSerial(Year(VELTEVIK_Fecha), 1, 1)
        DTPHasta.Value = VELTEVIK_Fecha
        DGVBuscar.AutoGenerateColumns = False
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        Buscar()
    End Sub

    ' The same search as the sales quotes screen, for the current obra.
    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim da As New SqlDataAdapter("exec TORVEREX_VentaCotizacionCabeza_buscar @Cliente,@Empresa,@Nombre,@NroCotObra,@Desde,@Hasta,@Vendedor,@EstadoCot,@Categoria,@SubCategoria,@EstadoAprobado,@Obra,@Descripcion", Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        da.SelectCommand.Parameters.AddWithValue("@Nombre", TxtNombre.Text)
        ' Only a nonzero number is sent, so "0", blank or non-numeric text is sent as "", while
        ' "12" is sent as "12".
        da.SelectCommand.Parameters.AddWithValue("@NroCotObra", IIf(Val(TxtNroCotObra.Text) <> 0, TxtNroCotObra.Text, ""))
        ' CStr formats the dates with the current culture's date format.
        da.SelectCommand.Parameters.AddWithValue("@Desde", CStr(DTPDesde.Value))
        da.SelectCommand.Parameters.AddWithValue("@Hasta", CStr(DTPHasta.Value))
        da.SelectCommand.Parameters.AddWithValue("@Vendedor", "")
        da.SelectCommand.Parameters.AddWithValue("@EstadoCot", "")
        da.SelectCommand.Parameters.AddWithValue("@Categoria", "")
        da.SelectCommand.Parameters.AddWithValue("@SubCategoria", "")
        da.SelectCommand.Parameters.AddWithValue("@EstadoAprobado", "")
        ' The obra filter comes from the shared current obra, not from the screen.
        da.SelectCommand.Parameters.AddWithValue("@Obra", VELTEVIK_Obra & "")
        da.SelectCommand.Parameters.AddWithValue("@Descripcion", "")
        Dim bs As New BindingSource
        Dim dt As New DataTable
        Try
            da.Fill(dt)
            bs.DataSource = dt
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        DGVBuscar.DataSource = bs
        ' The row whose IdCotizacion equals the stored key becomes current and is scrolled into
        ' view; if no row matches, the position stays at the first row.
        If KeyBuscar <> 0 And dt.Columns.Contains("IdCotizacion") Then
            Dim Pos As Integer = bs.Find("IdCotizacion", KeyBuscar)
            If Pos >= 0 Then
                bs.Position = Pos
                DGVBuscar.FirstDisplayedScrollingRowIndex = Pos
            End If
        End If
    End Sub

    Private Sub Nuevo()
        Dim f As New FormVCotizacionaE
        VELTEVIK_AccionActual = "Nuevo"
        ' Key 0 tells the detail screen there is no existing quote to load.
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = MOD_Desde
        f.ShowDialog()
        ' KeyBuscar is left as it was, so the row from the previous edit is selected again.
        Buscar()
    End Sub

    Private Sub Editar()
        If IsNothing(DGVBuscar.CurrentCell) Then Exit Sub
        Dim Fila As Integer = DGVBuscar.CurrentCell.RowIndex
        Dim f As New FormVCotizacionaE
        VELTEVIK_AccionActual = "Editar"
        ' The raw cell value is handed over, while KeyBuscar keeps Val of it, so an empty key
        ' becomes 0 and no row is reselected.
        VELTEVIK_LlaveActual = DGVBuscar.Item("IdCotCabeza", Fila).Value
        VELTEVIK_LlaveActual2 = MOD_Desde
        KeyBuscar = Val(DGVBuscar.Item("IdCotCabeza", Fila).Value & "")
        f.ShowDialog()
        Buscar()
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        Nuevo()
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Editar()
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        ' The current row is edited, whichever part of the grid was double-clicked.
        Editar()
    End Sub
End Class
