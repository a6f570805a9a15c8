' A search form that lists records from a stored procedure, filtered by client, company, work
' site, year, month and state, and opens FormERemDescargaNV to create or edit one. Load fills the
' filter combos, then runs Buscar. Each edit or new action reruns Buscar after its dialog closes.
' The chosen id and action reach the dialog through shared VELTEVIK_ variables, and KeyBuscar lets
' Buscar scroll back to the last edited row. Option Compare Text makes string tests such as Param
' = "Editar" case-insensitive.
Option Compare Text

Public Class FormRemDescargaRemNV
    Public MOD_AccionActual As String
    Public xNotaDesde As String
    ''' <summary>
    ''' Set only in Editar. When it is nonzero, Buscar repositions the grid on this id.
    ''' </summary>
    Public KeyBuscar As Long     'MOD_LlaveActual

    ''' <summary>
    ''' Inicia_campos must run before Buscar, because Buscar reads the combos' text as filters.
    ''' </summary>
    Private Sub FormRemDescargaRemNV_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Inicia_campos()
        Inicia_Usuario()
        Buscar()

    End Sub
    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub
    Private Sub Inicia_campos()
        cboAno.Items.Add("")
        cboAno.Items.Add(Year(VELTEVIK_Fecha) - 1)
        cboAno.Items.Add(Year(VELTEVIK_Fecha))
        cboAno.Items.Add(Year(VELTEVIK_Fecha) + 1)
        cboAno.Items.Add(Year(VELTEVIK_Fecha) + 2)
        cboAno.Items.Add(Year(VELTEVIK_Fecha) + 3)
        ' Index 0 is the blank entry and index 1 is last year, so index 2 is the current year of
        ' VELTEVIK_Fecha. For a date in 2024, that is the "2024" item.
        cboAno.SelectedIndex = 2

        CboMes.Items.Clear()
        CboMes.Items.Add("")
        CboMes.Items.Add("1")
        CboMes.Items.Add("2")
        CboMes.Items.Add("3")
        CboMes.Items.Add("4")
        CboMes.Items.Add("5")
        CboMes.Items.Add("6")
        CboMes.Items.Add("7")
        CboMes.Items.Add("8")
        CboMes.Items.Add("9")
        CboMes.Items.Add("10")
        CboMes.Items.Add("11")
        CboMes.Items.Add("12")
        ' Month gives 1 to 12, matching the items "1" to "12". For July, CboMes shows "7".
        CboMes.Text = CStr(Month(VELTEVIK_Fecha))

        ComboEstadoOC.Items.Clear()
        ComboEstadoOC.Items.Add("")
        ComboEstadoOC.Items.Add(aEstadoDoc(0))
        ComboEstadoOC.Items.Add(aEstadoDoc(1))
        ComboEstadoOC.Items.Add(aEstadoDoc(2))
        ComboEstadoOC.Items.Add(aEstadoDoc(3))
        ' Index 0 is blank, so index 2 preselects aEstadoDoc(1).
        ComboEstadoOC.SelectedIndex = 2

        ' cargar combos
        Llena_Obras()
        comboObra.Text = VELTEVIK_Obra
    End Sub
    Private Sub Inicia_Usuario()
    End Sub
    Private Sub Llena_Obras()
        Dim dt As New DataTable
        Abre_Coneccion(False)
        ' The blank strings and 'Si' are fixed positional arguments after client and company.
        Dim sSQL = "exec TORVEREX_mobras_buscar @Cliente,@Empresa,'','','Si'"
        Dim da As New SqlClient.SqlDataAdapter(sSQL, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        da.SelectCommand.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        da.Fill(dt)

        Dim row As DataRow
        ' A blank row built by NewRow shares the table's schema and lets the combo offer an empty
        ' choice at the top.
        row = dt.NewRow
        row("Obra") = ""
        dt.Rows.InsertAt(row, 0)

        comboObra.DataSource = dt
        comboObra.DisplayMember = "Obra"

        Cierra_Coneccion()
    End Sub
    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        ' Buscar runs after the dialog closes, so the grid shows what the dialog saved and can
        ' scroll to KeyBuscar.
        Editar("Editar")
        Buscar()
    End Sub
    Private Sub Editar(ByVal Param As String)
        Dim f As New FormERemDescargaNV


        ' Nothing happens unless a current cell exists and is selected.
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If Not DGVBuscar.CurrentCell.Selected Then Exit Sub
            If Param = "Editar" Then
                VELTEVIK_AccionActual = "Editar"
                ' The dialog receives the row id through VELTEVIK_LlaveActual, and KeyBuscar keeps
                ' a Long copy for Buscar.
                VELTEVIK_LlaveActual = DGVBuscar.Item("IdRemNotaVenta", DGVBuscar.CurrentCell.RowIndex).Value       'obtiene el id            
                KeyBuscar = CLng(DGVBuscar.Item("IdRemNotaVenta", DGVBuscar.CurrentCell.RowIndex).Value)
                f.ShowDialog()
                f.Dispose()
            End If
        End If
    End Sub
    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        nuevo()
        Buscar()
    End Sub
    Private Sub nuevo()
        ' The check uses the shared VELTEVIK_Obra, not comboObra's selection.
        If VELTEVIK_Obra = "" Then
            MsgBox("Debe seleccionar Obra.")
        Else
            Dim f As New FormERemDescargaNV
            VELTEVIK_AccionActual = "Nuevo"
            ' The shared keys are reset before the dialog opens in "Nuevo" mode.
            VELTEVIK_LlaveActual = 0
            VELTEVIK_LlaveActual3 = ""
            f.ShowDialog()
            f.Dispose()
        End If
    End Sub
    Private Sub DGVBuscar_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBuscar.CellContentClick
        ' MOD_AccionActual is a public field that the caller sets before showing the form.
        If MOD_AccionActual = "Seleccionar" Then
            Editar("Seleccionar")
        Else
            Editar("Editar")
        End If
    End Sub

    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim sSQL As String
        sSQL = "exec TORVEREX_RemDescargaRemuneracionesNV_buscar @Cliente,@Empresa"
        sSQL = sSQL & ",@Obra"
        sSQL = sSQL & ",@Ano"
        sSQL = sSQL & ",@Mes"
        sSQL = sSQL & ",@Estado"

        Dim da As New SqlClient.SqlDataAdapter(sSQL, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        da.SelectCommand.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        ' The work site filter comes from VELTEVIK_Obra, not from comboObra's text.
        da.SelectCommand.Parameters.AddWithValue("@Obra", IIf(VELTEVIK_Obra <> "", VELTEVIK_Obra, ""))
        ' A blank combo sends "" for that filter, and any other text is passed as it stands, so
        ' year "2024" goes as a string.
        da.SelectCommand.Parameters.AddWithValue("@Ano", IIf(cboAno.Text <> "", cboAno.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@Mes", IIf(CboMes.Text <> "", CboMes.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@Estado", IIf(ComboEstadoOC.Text <> "", ComboEstadoOC.Text, ""))
        Dim bs As New BindingSource
        Dim dt As New DataTable

        ' If Fill fails, the error is shown and the grid is bound to the empty table.
        Try
            da.Fill(dt)
            bs.DataSource = dt
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()

        ' The grid is bound to the bare table here and is rebound to the BindingSource only when
        ' KeyBuscar is nonzero.
        DGVBuscar.DataSource = bs.DataSource
        DGVBuscar.Refresh()


        If KeyBuscar <> 0 Then
            Dim index As Integer
            ' Find returns -1 when the id is not in the results, so scrolling happens only for
            ' index 0 or more.
            index = bs.Find("IdRemNotaVenta", KeyBuscar)

            bs.Position = index

            DGVBuscar.DataSource = bs
            If index >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = index
            End If

        End If

        ButtonEditar.Enabled = True


    End Sub
End Class
