' Lists the sales notes of the current client and company in a grid and lets the user either open
' one for editing or pick one and hand it back to the caller. The filters are the date range,
' name, state, approval state, description and number typed on the form. Load copies the mode and
' origin from shared VELTEVIK_ globals, fills the filters and runs Buscar at once. Nuevo and
' Editar set those same globals before opening FormVNotaVentaE as a dialog, then run Buscar again,
' and KeyBuscar carries the edited id so the refreshed grid returns to it. Option Compare Text
' makes every string comparison here, including the mode checks, case-insensitive.
Option Compare Text

Imports System.Data.SqlClient

Public Class FormVNotaVentaB
    ''' <summary>
    ''' Mode read at load; "Seleccionar" turns the form into a picker, so the select button is on,
    ''' the new button is off and a double-click picks the row.
    ''' </summary>
    Public MOD_AccionActual As String
    ' "NotaVentaEmpresa" searches every obra of the company; any other value only the current obra.
    Public MOD_Desde As String
    ''' <summary>
    ''' Id of the note that the grid moves to after a search; 0 means no repositioning.
    ''' </summary>
    Public KeyBuscar As Long

    Private Sub FormVNotaVentaB_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormVNotaVentaB_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        ' Appending "" turns a Nothing global into an empty string, so the comparison in Buscar
        ' never meets Nothing.
        MOD_Desde = VELTEVIK_LlaveActual9 & ""
        KeyBuscar = 0
        Inicia_campos()
        ' The first search uses the defaults: blank combos and the range from the first day of the
        ' working year to the working date.
        Buscar()
    End Sub

    Private Sub Inicia_campos()
        TxtNombre.Text = ""
        TxtNroOCObra.Text = ""
        TxtDescripcion.Text = ""
        ' The leading empty item is the default and, sent as "", means no filter on state; items
        ' are added without clearing, so a second call would list each state twice.
        ComboEstadoOC.Items.Add("")
        ComboEstadoOC.Items.Add(aEstadoDoc(0))
        ComboEstadoOC.Items.Add(aEstadoDoc(1))
        ComboEstadoOC.Items.Add(aEstadoDoc(2))
        ComboEstadoOC.Items.Add(aEstadoDoc(3))
        ComboEstadoOC.SelectedIndex = 0
        ComboEstadoAprobado.Items.Add("")
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(0))
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(1))
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(2))
        ComboEstadoAprobado.SelectedIndex = 0
        ' The text is built from the year of VELTEVIK_Fecha and parsed with the current culture,
        ' so it gives the first day of the year only where that culture reads day before month.
        DTPDesde.Value = "01/01/" & Year(VELTEVIK_Fecha)
        DTPHasta.Value = VELTEVIK_Fecha
        ' Columns come from the designer and bind by property name, so the procedure's column
        ' names must match them.
        DGVBuscar.AutoGenerateColumns = False
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        ButtonSeleccionar.Enabled = (MOD_AccionActual = "Seleccionar")
        ButtonNuevo.Enabled = (MOD_AccionActual <> "Seleccionar")
    End Sub

    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim sql As String
        ' The arguments are positional, so their order here must match the procedure's parameter
        ' list.
        sql = "exec TORVEREX_VentaOCCabeza_buscar @Cliente,@Empresa,@Obra,@Desde,@Hasta,@Solicita,@Nombre,@EstadoOC,@EstadoAprobado,@Descripcion,@NroOCObra"
        Dim da As New SqlDataAdapter(sql, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        ' An empty @Obra is what widens the search to the whole company.
        da.SelectCommand.Parameters.AddWithValue("@Obra", IIf(MOD_Desde = "NotaVentaEmpresa", "", VELTEVIK_Obra & ""))
        ' Dates travel as strings in the current culture's format.
        da.SelectCommand.Parameters.AddWithValue("@Desde", CStr(DTPDesde.Value))
        da.SelectCommand.Parameters.AddWithValue("@Hasta", CStr(DTPHasta.Value))
        da.SelectCommand.Parameters.AddWithValue("@Solicita", "")
        da.SelectCommand.Parameters.AddWithValue("@Nombre", TxtNombre.Text)
        da.SelectCommand.Parameters.AddWithValue("@EstadoOC", ComboEstadoOC.Text)
        da.SelectCommand.Parameters.AddWithValue("@EstadoAprobado", ComboEstadoAprobado.Text)
        da.SelectCommand.Parameters.AddWithValue("@Descripcion", TxtDescripcion.Text)
        ' Text that Val reads as 0 sends "", e.g. "abc" or "0" gives "" while "12" gives "12".
        da.SelectCommand.Parameters.AddWithValue("@NroOCObra", IIf(Val(TxtNroOCObra.Text) <> 0, TxtNroOCObra.Text, ""))
        Dim bs As New BindingSource
        Dim dt As New DataTable
        ' If the fill fails, the error is shown and bs gets no data source, so the grid ends
        ' empty.
        Try
            da.Fill(dt)
            bs.DataSource = dt
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        DGVBuscar.DataSource = bs
        ' The column check keeps Find away from a table without the id column, e.g. after a failed
        ' fill leaves dt with no columns.
        If KeyBuscar <> 0 And dt.Columns.Contains("IdOCabeza") Then
            Dim Pos As Integer = bs.Find("IdOCabeza", KeyBuscar)
            If Pos >= 0 Then
                bs.Position = Pos
                ' Scrolls so that the note found again is the first visible row.
                DGVBuscar.FirstDisplayedScrollingRowIndex = Pos
            End If
        End If
    End Sub

    Private Sub Nuevo()
        ' A new note belongs to one obra, so none can be created while no obra is chosen.
        If VELTEVIK_Obra = "" Then
            MsgBox("Debe Seleccionar " & VELTEVIK_NombreCR)
            Exit Sub
        End If
        Dim f As New FormVNotaVentaE
        ' The editor reads its mode and keys from these globals when it opens, so they must be set
        ' before ShowDialog; key 0 means a new note.
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = ""
        VELTEVIK_LlaveActual3 = ""
        f.ShowDialog()
        ' KeyBuscar is not changed here, so the grid returns to the last edited note, if any.
        Buscar()
    End Sub

    Private Sub Editar(ByVal Param As String)
        ' Without a current cell there is no row, so both modes do nothing.
        If IsNothing(DGVBuscar.CurrentCell) Then Exit Sub
        Dim Fila As Integer = DGVBuscar.CurrentCell.RowIndex
        If Param = "Editar" Then
            Dim f As New FormVNotaVentaE
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = DGVBuscar.Item("IdOCabeza", Fila).Value
            VELTEVIK_LlaveActual2 = ""
            VELTEVIK_LlaveActual3 = ""
            ' Kept so that the Buscar after the dialog scrolls back to this note.
            KeyBuscar = Val(DGVBuscar.Item("IdOCabeza", Fila).Value & "")
            f.ShowDialog()
            Buscar()
        ElseIf Param = "Seleccionar" Then
            ' The callers read the id, the number and the description of the chosen note.
            VELTEVIK_varnum1 = Val(DGVBuscar.Item("IdOCabeza", Fila).Value & "")
            VELTEVIK_varnum2 = Val(DGVBuscar.Item("NroOCObra", Fila).Value & "")
            VELTEVIK_varstr3 = DGVBuscar.Item("Descripcion", Fila).Value & ""
            ' The values are set before closing, so the caller can read them once its ShowDialog
            ' returns.
            Me.Close()
        End If
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        Nuevo()
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Editar("Editar")
    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Editar("Seleccionar")
    End Sub

    ''' <summary>
    ''' The double-click follows the mode: it picks the row in selection mode and opens the editor
    ''' otherwise.
    ''' </summary>
    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        If MOD_AccionActual = "Seleccionar" Then
            Editar("Seleccionar")
        Else
            Editar("Editar")
        End If
    End Sub
End Class
