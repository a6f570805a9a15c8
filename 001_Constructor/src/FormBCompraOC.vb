' Searches purchase order headers by site, date range, requester, order state, approval state,
' description, number and supplier. From the list it opens FormECompraOC to create or edit an
' order, or returns the chosen order to a caller. Load copies the shared action, fills the filters
' and the site list, sets the default dates, then runs the first search. Nuevo and Editar pass the
' action and order id through the shared VELTEVIK_ values, wait on ShowDialog and reload. Editar
' also records the id in KeyBuscar, so the reload scrolls back to that order.
Option Compare Text

Public Class FormBCompraOC
    Public MOD_AccionActual As String
    ''' <summary>
    ''' IdOCabeza of the last order opened for editing. 0 leaves the grid position alone after a
    ''' reload.
    ''' </summary>
    Public KeyBuscar As Long

    Private Sub FormBCompraOC_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call ClearMemory()
    End Sub

    Private Sub FormBCompraOC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Copied because Nuevo and Editar overwrite VELTEVIK_AccionActual before opening the edit form.
        MOD_AccionActual = VELTEVIK_AccionActual
        KeyBuscar = 0
        Call Inicia_campos()
        DTPDesde.Text = Fechas_Retornar_Desde()
        DTPHasta.Text = Fechas_Retornar_Hasta()
        Call Buscar()
    End Sub

    Private Sub Inicia_campos()
        ' Buscar sends this as CLng(Val(...)), so a blank box also yields 0.
        TxtNumero.Text = "0"
        TxtSolicita.Text = ""
        TxtDescripcion.Text = ""
        TxtProveedor.Text = ""

        ComboEstadoOC.Items.Clear()
        ' The leading empty item lets each state filter start blank, and SelectedIndex 0 selects
        ' it. The same pattern is used for the approval combo.
        ComboEstadoOC.Items.Add("")
        ComboEstadoOC.Items.Add(aEstadoDoc(0))
        ComboEstadoOC.Items.Add(aEstadoDoc(1))
        ComboEstadoOC.Items.Add(aEstadoDoc(2))
        ComboEstadoOC.SelectedIndex = 0

        ComboEstadoAprobado.Items.Clear()
        ComboEstadoAprobado.Items.Add("")
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(0))
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(1))
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(2))
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(3))
        ComboEstadoAprobado.SelectedIndex = 0

        ' The site list is bound before the site text is set below, so binding does not replace
        ' that text.
        Call Llena_Obras()
        ' "OCE" (search in the whole company) starts without a site filter.
        If VELTEVIK_VariableOC = "OCE" Then
            ComboObra.Text = ""
        Else
            ComboObra.Text = VELTEVIK_Obra
        End If

        ' Stays disabled until the first search has bound the grid.
        ButtonEditar.Enabled = False
        DGVBuscar.ReadOnly = True
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        ButtonSeleccionar.Visible = (MOD_AccionActual = "Seleccionar")
        ButtonNuevo.Visible = (MOD_AccionActual <> "Seleccionar")
        LabelObra.Text = VELTEVIK_NombreCR.Trim
    End Sub

    Private Sub Llena_Obras()
        Dim ds As New DataSet
        Call Abre_Coneccion(False)
        Dim da As New SqlClient.SqlDataAdapter("exec TORVEREX_mobras_buscar @Cliente,@Empresa,'','','Si'", Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        ' Fill is outside any Try, so a query error here propagates out of Load.
        da.Fill(ds, "obras")
        ComboObra.DataSource = ds.Tables("obras")
        ComboObra.DisplayMember = "Obra"
        ComboObra.ValueMember = "Obra"
        Call Cierra_Coneccion()
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Call Buscar()
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        ' A new order depends on the shared current site, not on the site chosen in the combo.
        If VELTEVIK_Obra = "" Then
            MsgBox("Debe seleccionar " & VELTEVIK_NombreCR.Trim)
            Exit Sub
        End If
        Dim Formulario As New FormECompraOC
        VELTEVIK_AccionActual = "Nuevo"
        ' KeyBuscar is not changed here, so the reload keeps returning to the last edited order,
        ' if there is one.
        VELTEVIK_LlaveActual = 0
        Formulario.ShowDialog()
        Call Buscar()
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Call Editar("Editar")
    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Call Editar("Seleccionar")
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        ' Double-click follows the form's mode: it returns a row in selection mode and edits
        ' otherwise.
        If MOD_AccionActual = "Seleccionar" Then
            Call Editar("Seleccionar")
        Else
            Call Editar("Editar")
        End If
    End Sub

    Private Sub Editar(ByVal Param As String)
        ' Without a current cell, nothing opens and nothing is returned.
        If IsNothing(DGVBuscar.CurrentCell) Then Exit Sub
        Dim fila As Integer = DGVBuscar.CurrentCell.RowIndex
        If Param = "Editar" Then
            Dim Formulario As New FormECompraOC
            VELTEVIK_AccionActual = "Editar"
            VELTEVIK_LlaveActual = DGVBuscar.Item("IdOCabeza", fila).Value
            ' Stored so Buscar can scroll back to this order once the editor closes.
            KeyBuscar = DGVBuscar.Item("IdOCabeza", fila).Value
            Formulario.ShowDialog()
            Call Buscar()
        ElseIf Param = "Seleccionar" Then
            ' The caller reads the order id in VELTEVIK_varnum1 and its number in VELTEVIK_varnum2.
            VELTEVIK_varnum1 = CDbl(DGVBuscar.Item("IdOCabeza", fila).Value)
            ' The id cell must hold a number for CDbl. Val turns an empty order number into 0.
            VELTEVIK_varnum2 = Val(DGVBuscar.Item("NroOCObra", fila).Value & "")
            Me.Close()
        End If
    End Sub

    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim da As New SqlClient.SqlDataAdapter("exec TORVEREX_CompOCCabeza_buscar @Cliente,@Empresa,@Obra,@Desde,@Hasta,@Solicita,@EstadoOC,@EstadoAprobado,@Descripcion,@Numero,@Proveedor", Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        ' The combo text is the site filter, and it is empty at start in "OCE" mode.
        da.SelectCommand.Parameters.AddWithValue("@Obra", ComboObra.Text & "")
        ' .Date drops the time of day from both pickers, so only the calendar dates are sent.
        da.SelectCommand.Parameters.AddWithValue("@Desde", DTPDesde.Value.Date)
        da.SelectCommand.Parameters.AddWithValue("@Hasta", DTPHasta.Value.Date)
        da.SelectCommand.Parameters.AddWithValue("@Solicita", TxtSolicita.Text)
        da.SelectCommand.Parameters.AddWithValue("@EstadoOC", ComboEstadoOC.Text)
        da.SelectCommand.Parameters.AddWithValue("@EstadoAprobado", ComboEstadoAprobado.Text)
        da.SelectCommand.Parameters.AddWithValue("@Descripcion", TxtDescripcion.Text)
        ' CLng(Val(...)) turns "12abc" into 12 and a blank box into 0.
        da.SelectCommand.Parameters.AddWithValue("@Numero", CLng(Val(TxtNumero.Text)))
        da.SelectCommand.Parameters.AddWithValue("@Proveedor", TxtProveedor.Text)
        Dim Bs As New BindingSource
        Dim Dt As New DataTable
        Try
            ' A failed Fill leaves the BindingSource without a data source, so the grid shows no
            ' rows.
            da.Fill(Dt)
            Bs.DataSource = Dt
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        DGVBuscar.DataSource = Bs
        ' After an edit the grid returns to the edited order.
        If KeyBuscar <> 0 Then
            Dim pos As Integer = Bs.Find("IdOCabeza", KeyBuscar)
            If pos >= 0 Then
                Bs.Position = pos
                DGVBuscar.FirstDisplayedScrollingRowIndex = pos
            End If
        End If
        ' Enabled after every search, even when no rows came back. Editar then exits because there
        ' is no current cell.
        ButtonEditar.Enabled = True
    End Sub
End Class
