' Option Compare Text makes every string comparison in this file ignore case. The code fills the
' document-search screen's combos and reference lists, then searches the received documents for
' one period using the chosen filters. Inicia_campos prepares the controls and calls llena_tipos
' and Llena_Obras. Buscar reads those controls, calls ClaseFacturador, binds the result to
' DGVBuscar and keeps a copy in dtexp. Button2_Click passes the selected row's Rut lookup to
' FormBDTECompraOC through shared VELTEVIK_ globals.
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class FormBDTEContDoc
    Inherits System.Windows.Forms.Form

#Region "Buscar"
    Private Sub Buscar()

        Dim bs As New BindingSource
        Dim dtBuscar As New DataTable
        Dim _EstadoContacto, _SubEstadoContacto, _TipoDoc, _NroDoc, _Nombre, _RazonSoc As String
        Dim _Ano, _Mes As Integer

        _EstadoContacto = ComboEstadoCont.Text.Trim
        _SubEstadoContacto = ComboSubEstado.Text.Trim
        ' The blank row that llena_tipos inserts has Codigo "0", so choosing it leaves _TipoDoc
        ' empty here.
        _TipoDoc = IIf(ComboTipoDoc.SelectedValue = 0, "", ComboTipoDoc.SelectedValue)
        _NroDoc = TxtNroDoc.Text.Trim
        _Nombre = TxtNombre.Text.Trim
        _RazonSoc = txtrazonsoc.Text.Trim

        ' The year always comes from VELTEVIK_Fecha; cb_anook does not feed this search.
        _Ano = Year(VELTEVIK_Fecha)
        ' A blank month is passed as 0; any other entry is one of the numbers 1 to 12 that
        ' Inicia_campos lists.
        _Mes = IIf(ComboMes.Text = "", 0, ComboMes.Text)

        ' dtexp is replaced before the query runs, so a failed search leaves it as an empty table
        ' rather than the previous results.
        dtexp = New DataTable

        Me.Cursor = Cursors.WaitCursor
        Try

            If _TipoDoc = "" Then
                ' With no document type chosen, the value sent depends on the book type:
                ' wtipolibro 1 sends -1 and any other value sends -2.
                _TipoDoc = IIf(wtipolibro = 1, -1, -2)
            End If

            dtBuscar = ClaseFacturador.DTE_DAOObtenerRecepcionesPeriodo(_EstadoContacto, _TipoDoc, _NroDoc, _Nombre, _RazonSoc, _SubEstadoContacto, _Ano, _Mes)

            ' dtexp gets its own copy, so changes to the grid's bound table do not reach it.
            dtexp = dtBuscar.Copy

            bs.DataSource = dtBuscar
            DGVBuscar.DataSource = bs.DataSource
            DGVBuscar.Refresh()


            ' KeyBuscar is used to reselect a row by its Id after the refresh. If no row matches,
            ' Find returns -1 and the scroll step below is skipped, because a negative scroll
            ' index is not allowed.
            If KeyBuscar <> 0 Then
                Dim index As Integer
                index = bs.Find("Id", KeyBuscar)
                bs.Position = index
                DGVBuscar.DataSource = bs
                If index >= 0 Then
                    DGVBuscar.FirstDisplayedScrollingRowIndex = index
                End If
            End If
            aplicarcolor1()
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox("No es Posible Cargar sus Recepciones:" & ex.Message)
        Finally
            ' The Finally block resets the cursor whether or not the load succeeded.
            Me.Cursor = Cursors.Default
        End Try

    End Sub
#End Region

    Private Sub Inicia_campos()
        ButtonVerObra.Text = "Ver " & VELTEVIK_NombreCR.Trim & " De Destino"

        ' These labels show the working period from VELTEVIK_Fecha, which is the same source
        ' Buscar uses for the year.
        LblAno.Text = Year(VELTEVIK_Fecha)
        Lblmes.Text = Month(VELTEVIK_Fecha)
        PanelCambioObra.Visible = False

        TxtNombre.Text = ""
        ComboTipoDoc.Text = ""
        TxtNroDoc.Text = ""
        ComboEstadoCont.Text = ""

        ComboEstadoCont.Items.Clear()
        ComboEstadoCont.Items.Add("Pendiente")
        ComboEstadoCont.Items.Add("Aceptado")
        ComboEstadoCont.Items.Add("Rechazado")
        ComboEstadoCont.SelectedIndex = 0

        ComboMes.Items.Clear()
        ' A blank first entry lets the user search without picking a month.
        ComboMes.Items.Add("")
        ComboMes.Items.Add("1")
        ComboMes.Items.Add("2")
        ComboMes.Items.Add("3")
        ComboMes.Items.Add("4")
        ComboMes.Items.Add("5")
        ComboMes.Items.Add("6")
        ComboMes.Items.Add("7")
        ComboMes.Items.Add("8")
        ComboMes.Items.Add("9")
        ComboMes.Items.Add("10")
        ComboMes.Items.Add("11")
        ComboMes.Items.Add("12")
        ComboMes.Text = ""

        cb_anook.Items.Clear()
        cb_anook.Items.Add("")
        ' This lists the current year and the two before it, taken from the clock rather than from
        ' VELTEVIK_Fecha.
        cb_anook.Items.Add(Now.Year - 2)
        cb_anook.Items.Add(Now.Year - 1)
        cb_anook.Items.Add(Now.Year)
        cb_anook.Text = ""

        cb_mesok.Items.Clear()
        cb_mesok.Items.Add("")
        cb_mesok.Items.Add("1")
        cb_mesok.Items.Add("2")
        cb_mesok.Items.Add("3")
        cb_mesok.Items.Add("4")
        cb_mesok.Items.Add("5")
        cb_mesok.Items.Add("6")
        cb_mesok.Items.Add("7")
        cb_mesok.Items.Add("8")
        cb_mesok.Items.Add("9")
        cb_mesok.Items.Add("10")
        cb_mesok.Items.Add("11")
        cb_mesok.Items.Add("12")
        cb_mesok.Text = ""

        Dim dict As New Dictionary(Of String, String)
        dict.Add("RCD", "Reclamo al Contenido del Documento")
        dict.Add("RFP", "Reclamo por Falta Parcial de Mercaderías")
        dict.Add("RFT", "Reclamo por Falta Total de Mercaderías")

        ' Each reclaim option shows its long description, while SelectedValue gives the
        ' three-letter code.
        cb_tiporeclamo.DataSource = New BindingSource(dict, Nothing)
        cb_tiporeclamo.DisplayMember = "Value"
        cb_tiporeclamo.ValueMember = "Key"

        ' Any option value other than "Si" is stored as "No".
        xEsFElect = IIf(Lee_Opciones("EsFElect") = "Si", "Si", "No")

        llena_tipos()
        Llena_Obras()

        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False

        DGNotasCredito.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGNotasCredito.MultiSelect = False

        DGVBuscar1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar1.MultiSelect = False


    End Sub

    Private Sub llena_tipos()
        Dim dtDocumentos As New DataTable
        Dim fila As DataRow

        dtDocumentos = ClaseFacturador.DTE_obtenertiposDoc(wtipolibro)

        fila = dtDocumentos.NewRow
        ' The placeholder row is placed at index 0 so the type combo opens on a blank choice.
        fila("Nombre") = ""
        fila("Codigo") = "0"
        dtDocumentos.Rows.InsertAt(fila, 0)

        ComboTipoDoc.DataSource = dtDocumentos
        ComboTipoDoc.DisplayMember = "Nombre"
        ComboTipoDoc.ValueMember = "Codigo"

    End Sub

    Private Sub Inicia_Usuario()


    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                Dim xcodigo As String
                ' The current cell must be both present and selected. The row's Rut value is
                ' turned into a code before the dialog opens.
                xcodigo = Buscar_nombrexrut(DGVBuscar.Item("Rut", DGVBuscar.CurrentCell.RowIndex).Value.ToString)

                Dim xform As New FormBDTECompraOC
                ' These globals are set before ShowDialog, which blocks until FormBDTECompraOC
                ' closes.
                VELTEVIK_LlaveActual = xcodigo
                VELTEVIK_AccionActual = "Buscar"
                xform.ShowDialog()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub

    Private Sub Llena_Obras()

        Dim da As SqlDataAdapter
        Dim ds As New DataSet

        Dim da1 As SqlDataAdapter
        Dim ds1 As New DataSet

        Dim xsql As String


        ' The same stored procedure is run twice so each obra combo gets its own table. Two combos
        ' bound to one table on a form share a current position, and changing one would move the
        ' other.
        xsql = "exec TORVEREX_mobras_buscar @cliente,@empresa,'','','Si'"

        Abre_Coneccion(False)

        da = New SqlDataAdapter(xsql, Conn)
        ' Appending "" turns a Nothing global into an empty string before it is sent as a
        ' parameter.
        da.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        da.Fill(ds, "obras")

        ComboObra.DataSource = (ds.Tables("obras"))
        ComboObra.DisplayMember = "Obra"
        ComboObra.ValueMember = "Obra"

        da1 = New SqlDataAdapter(xsql, Conn)
        da1.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        da1.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        da1.Fill(ds1, "obras")

        ComboObraCambio.DataSource = (ds1.Tables("obras"))
        ComboObraCambio.DisplayMember = "Obra"
        ComboObraCambio.ValueMember = "Obra"

        ' The connection opened above is closed only after both fills have finished.
        Cierra_Coneccion()

    End Sub

End Class
