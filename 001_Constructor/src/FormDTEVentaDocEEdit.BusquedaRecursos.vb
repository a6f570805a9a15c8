' Backs the resource-search side of this form and the retention fields of the line being edited.
' Buscar fills DGVBuscar from a stored procedure using the filter boxes, and picking a row with
' EditarB("Seleccionar") hands its values through the shared VELTEVIK_varstr1 to VELTEVIK_varstr5
' globals into AsignaVariables. The new and edit dialogs use the same globals plus
' VELTEVIK_AccionActual and VELTEVIK_LlaveActual, and KeyBuscarB tells Buscar which IdRec to
' scroll back to. The retention handlers run CalculaRetencion, clear TxtPrecioImp, then call
' Calcula, while Calcula_Size lays the panels out from XdesdeRecursos and the retention checkbox.
' Option Compare Text makes every string "=" and "<>" here case-insensitive.
Option Compare Text

Imports System.Data.SqlClient

Partial Public Class FormDTEVentaDocEEdit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets the search filters to their defaults. Items.Add appends, so running this a second time
    ''' would list each combo entry twice.
    ''' </summary>
    Private Sub Inicia_camposB()

        Me.TxtNombre.Text = ""
        Me.TxtIdRec.Text = ""
        Me.TxtClase.Text = ""
        Me.TxtNombreClase.Text = Lee_Opciones("DefNombreClase")

        Me.ComboConStock.Items.Add("")
        Me.ComboConStock.Items.Add("Si")
        Me.ComboConStock.Items.Add("No")
        Me.ComboConStock.SelectedIndex = 0

        Me.CBBTipoRetencion.Items.Add("Facturada")
        Me.CBBTipoRetencion.Items.Add("No Facturada")
        Me.CBBTipoRetencion.SelectedIndex = 0

        Me.ComboTipoCosto.Items.Add("")
        ' A blank first entry sends "" to @tipocosto, which means no cost-type filter. Entries 0
        ' to 5 of aTipoCosto follow it.
        Me.ComboTipoCosto.Items.Add(aTipoCosto(0))
        Me.ComboTipoCosto.Items.Add(aTipoCosto(1))
        Me.ComboTipoCosto.Items.Add(aTipoCosto(2))
        Me.ComboTipoCosto.Items.Add(aTipoCosto(3))
        Me.ComboTipoCosto.Items.Add(aTipoCosto(4))
        Me.ComboTipoCosto.Items.Add(aTipoCosto(5))
        Me.ComboTipoCosto.SelectedIndex = 0

        Me.ComboVigente.Items.Add("")
        Me.ComboVigente.Items.Add("Si")
        Me.ComboVigente.Items.Add("No")
        ' Index 1 is "Si", so the first search covers only items marked as current.
        Me.ComboVigente.SelectedIndex = 1


        ' Stays off until Buscar has bound the grid once.
        Me.ButtonEditar.Enabled = False


        ' Single full-row selection lets CurrentCell.RowIndex stand for exactly one record in
        ' EditarB and AsignaVariables.
        Me.DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Me.DGVBuscar.MultiSelect = False

    End Sub

    ''' <summary>
    ''' Drops letters and symbols such as "+" or "$". Digits, punctuation such as "." "," "-" and
    ''' control keys like Backspace still get through. Pasted text isn't filtered here, which is why
    ''' ValorNumerico turns anything unparsable into 0.
    ''' </summary>
    Private Sub TxtPorcRetencion_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TxtPorcRetencion.KeyPress
        If Char.IsLetter(e.KeyChar) Or Char.IsSymbol(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TxtAvance_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TxtAvance.KeyPress
        If Char.IsLetter(e.KeyChar) Or Char.IsSymbol(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TxtRetencionFacturada_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TxtRetencionFacturada.KeyPress
        If Char.IsLetter(e.KeyChar) Or Char.IsSymbol(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TxtRetencionNoFacturada_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TxtRetencionNoFacturada.KeyPress
        If Char.IsLetter(e.KeyChar) Or Char.IsSymbol(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub BtnAyudaCResultados_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' With retention on, the quantity is fixed at 1 and locked. Turning it off zeroes every
    ''' retention input and unlocks the quantity at 0, so no old retention amount carries into
    ''' Calcula. Calcula_Size then resizes PanelDTE for the new state.
    ''' </summary>
    Private Sub ChkRetencion_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ChkRetencion.CheckedChanged
        If Me.ChkRetencion.Checked Then
            Me.PanelRetencion.Visible = True
            Me.TxtCantidad.Text = "1"
            Me.TxtCantidad.Enabled = False
        Else
            Me.PanelRetencion.Visible = False
            Me.TxtRetencionFacturada.Text = 0
            Me.TxtRetencionNoFacturada.Text = 0
            Me.TxtPorcRetencion.Text = 0
            Me.TxtEstPagoRet.Text = ""
            Me.CBBTipoRetencion.SelectedIndex = 0
            Me.ComboObra1.Text = ""

            Me.TxtAvance.Text = 0


            Me.TxtCantidad.Text = "0"
            Me.TxtCantidad.Enabled = True
        End If
        ' The net price now comes from the other source, so the tax-inclusive one is derived again.
        Me.TxtPrecioImp.Text = 0
        Calcula_Size()
    End Sub

    ''' <summary>
    ''' The check on Enabled skips the recalculation when the box can't be edited. CalculaRetencion
    ''' must run before Calcula so that Calcula sees the updated retention boxes.
    ''' </summary>
    Private Sub TxtPorcRetencion_Leave(sender As System.Object, e As System.EventArgs) Handles TxtPorcRetencion.Leave
        If Me.TxtPorcRetencion.Enabled = True Then
            CalculaRetencion()
            Me.TxtPrecioImp.Text = 0
            Calcula()
        End If
    End Sub

    Private Sub TxtAvance_Leave(sender As System.Object, e As System.EventArgs) Handles TxtAvance.Leave
        If Me.TxtAvance.Enabled = True Then
            CalculaRetencion()
            ' The progress drives the net price, so the tax-inclusive one is derived again.
            Me.TxtPrecioImp.Text = 0
            Calcula()
        End If
    End Sub

    ''' <summary>
    ''' Switching the type moves the computed amount into the other box and zeroes the first one.
    ''' </summary>
    Private Sub CBBTipoRetencion_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CBBTipoRetencion.SelectedIndexChanged
        CalculaRetencion()
        Me.TxtPrecioImp.Text = 0
        Calcula()
    End Sub

    ''' <summary>
    ''' With SelectedIndex at -1 neither case matches, and both amount boxes keep their old text.
    ''' </summary>
    Private Sub CalculaRetencion()
        Select Case Me.CBBTipoRetencion.SelectedIndex
            Case 0
                ' Text that is empty or not numeric counts as 0.
                ' The amount is a percentage of the progress, e.g. 5 and 40 give 2. Only the box
                ' matching the type is filled; the other is set to 0.
                Me.TxtRetencionFacturada.Text = ValorNumerico(Me.TxtPorcRetencion.Text) * ValorNumerico(Me.TxtAvance.Text) / 100
                Me.TxtRetencionNoFacturada.Text = 0

            Case 1
                Me.TxtRetencionNoFacturada.Text = ValorNumerico(Me.TxtPorcRetencion.Text) * ValorNumerico(Me.TxtAvance.Text) / 100
                Me.TxtRetencionFacturada.Text = 0
        End Select
    End Sub

    ''' <summary>
    ''' TryParse follows the current culture, so the decimal separator depends on regional settings.
    ''' For example "abc" or "" gives 0.
    ''' </summary>
    Private Function ValorNumerico(ByVal texto As String) As Double
        Dim n As Double
        If Double.TryParse(texto, n) Then
            Return n
        End If
        Return 0
    End Function

    Private Sub Inicia_UsuarioB()
        ' The New button is turned off when Valida_Usuario returns False for "B9" with level 2.
        If Valida_Usuario("B9", 2) = False Then
            Me.ButtonNuevo.Enabled = False
        End If
    End Sub

    Private Sub CBBTipoRetencion_SelectedIndexChanged_1(sender As System.Object, e As System.EventArgs)
        If Me.CBBTipoRetencion.SelectedIndex = 0 Then
            Me.TxtRetencionFacturada.Enabled = True
            Me.TxtRetencionNoFacturada.Enabled = False
        End If
        If Me.CBBTipoRetencion.SelectedIndex = 1 Then
            Me.TxtRetencionFacturada.Enabled = False
            Me.TxtRetencionNoFacturada.Enabled = True
        End If
    End Sub

    Private Sub ComboObra1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboObra1.SelectedIndexChanged
        ' Copies the chosen entry's display text into the result box.
        Me.TxtCResultado.Text = Me.ComboObra1.Text
    End Sub

    Private Sub DGVBuscar_DoubleClick(sender As Object, e As System.EventArgs) Handles DGVBuscar.DoubleClick
        EditarB("Seleccionar")
    End Sub

    ''' <summary>
    ''' Clears the globals before the modal dialog opens. Afterwards, whatever key the dialog left
    ''' in VELTEVIK_varstr1 becomes KeyBuscarB, so Buscar scrolls to that record. If it is still
    ''' empty, no row is repositioned.
    ''' </summary>
    Private Sub Nuevo()
        Dim f As New FormERecursos()
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = ""
        VELTEVIK_varstr1 = ""
        f.ShowDialog()
        Me.KeyBuscarB = VELTEVIK_varstr1
        Buscar()
    End Sub

    ''' <summary>
    ''' Acts only when the grid has a selected current cell. Any other Param value does nothing, and
    ''' the test ignores case, so "editar" also matches.
    ''' </summary>
    Private Sub EditarB(ByVal Param As String)
        Dim f As New FormERecursos()
        If IsNothing(Me.DGVBuscar.CurrentCell) = False Then
            If Me.DGVBuscar.CurrentCell.Selected = True Then
                If Param = "Editar" Then
                    VELTEVIK_AccionActual = "Editar"
                    ' The dialog receives the IdRec through VELTEVIK_LlaveActual. The same IdRec
                    ' in KeyBuscarB brings the grid back to that row after the refresh.
                    VELTEVIK_LlaveActual = Me.DGVBuscar("IdRec", Me.DGVBuscar.CurrentCell.RowIndex).Value
                    Me.KeyBuscarB = Me.DGVBuscar("IdRec", Me.DGVBuscar.CurrentCell.RowIndex).Value
                    f.ShowDialog()
                    Buscar()
                ElseIf Param = "Seleccionar" Then
                    ' The chosen row goes out through the shared VELTEVIK_varstr1 to VELTEVIK_varstr5
                    ' globals. They must be set before AsignaVariables reads them.
                    VELTEVIK_varstr1 = Me.DGVBuscar("IdRec", Me.DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_varstr2 = Me.DGVBuscar("Nombre", Me.DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_varstr3 = Me.DGVBuscar("Unidad", Me.DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_varstr4 = Me.DGVBuscar("TipoCosto", Me.DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_varstr5 = Me.DGVBuscar("TarifaNeta", Me.DGVBuscar.CurrentCell.RowIndex).Value
                    AsignaVariables()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Every filter is passed as a parameter, and an empty box goes through as "". The stored
    ''' procedure decides what an empty value means.
    ''' </summary>
    Private Sub Buscar()

        Dim dap As SqlDataAdapter
        Dim dts As BindingSource
        Dim dta As DataTable
        Dim wsql As String

        Me.Cursor = Cursors.WaitCursor

        Abre_Coneccion(False)

        wsql = "exec TORVEREX_mrecursos_buscar @cliente,@empresa"
        wsql = wsql & ",@idrec"
        wsql = wsql & ",@nombre"
        wsql = wsql & ",@clase"
        wsql = wsql & ",@nombreclase"
        wsql = wsql & ",@tipocosto"
        wsql = wsql & ",@constock"
        wsql = wsql & ",@vigente"

        wsql = wsql & ",@tipouso"

        dap = New SqlDataAdapter(wsql, Conn)
        dap.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        dap.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        dap.SelectCommand.Parameters.AddWithValue("@idrec", IIf(Me.TxtIdRec2.Text <> "", Me.TxtIdRec2.Text, ""))
        dap.SelectCommand.Parameters.AddWithValue("@nombre", IIf(Me.TxtNombre2.Text <> "", Me.TxtNombre2.Text, ""))
        dap.SelectCommand.Parameters.AddWithValue("@clase", IIf(Me.TxtClase.Text <> "", Me.TxtClase.Text, ""))
        dap.SelectCommand.Parameters.AddWithValue("@nombreclase", IIf(Me.TxtNombreClase.Text <> "", Me.TxtNombreClase.Text, ""))
        dap.SelectCommand.Parameters.AddWithValue("@tipocosto", IIf(Me.ComboTipoCosto.Text <> "", Me.ComboTipoCosto.Text, ""))
        dap.SelectCommand.Parameters.AddWithValue("@constock", IIf(Me.ComboConStock.Text <> "", Me.ComboConStock.Text, ""))
        dap.SelectCommand.Parameters.AddWithValue("@vigente", IIf(Me.ComboVigente.Text <> "", Me.ComboVigente.Text, ""))
        dap.SelectCommand.Parameters.AddWithValue("@tipouso", IIf(Me.ComboTipoUso.Text <> "", Me.ComboTipoUso.Text, ""))
        dts = New BindingSource
        dta = New DataTable
        Try
            dap.Fill(dta)
            dts.DataSource = dta
            ' An empty result is raised as an exception only so the catch shows the message. The
            ' grid is still bound to the empty table below.
            If (dta.Rows.Count = 0) Then
                Throw New Exception("No se encontro Ningun Registro")
            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try

        Cierra_Coneccion()

        Me.Cursor = Cursors.Default

        Me.DGVBuscar.DataSource = dts.DataSource
        Me.DGVBuscar.Refresh()

        ' BindingSource.Find returns -1 when the IdRec isn't in the result. Binding the grid to
        ' the BindingSource rather than the table lets the Position set here become the grid's
        ' current row.
        If Me.KeyBuscarB <> "" Then
            Dim n As Integer
            n = dts.Find("IdRec", Me.KeyBuscarB)
            dts.Position = n
            Me.DGVBuscar.DataSource = dts
            If Not n < 0 Then           'Si lo encontro
                Me.DGVBuscar.FirstDisplayedScrollingRowIndex = n
            End If
        End If

        ' Turned on after every search, even one that found nothing.
        Me.ButtonEditar.Enabled = True
    End Sub

    ''' <summary>
    ''' Loads Lis_Recursos.rpt from the reports folder and points each report table at the
    ''' configured server and database. Location is set to "db.dbo.table" so the report reads from
    ''' that database. The filter values go in as report parameters, and the report is then shown
    ''' modally.
    ''' </summary>
    Private Sub Imprimir()

        Dim INFORME As CrystalDecisions.CrystalReports.Engine.ReportDocument = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim frm As FormInformes = New FormInformes

        INFORME.Load(VELTEVIK_RutaInformes + "\Lis_Recursos.rpt")

        INFORME.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        Dim table As CrystalDecisions.CrystalReports.Engine.Table
        Dim cp As CrystalDecisions.Shared.ConnectionInfo = New CrystalDecisions.Shared.ConnectionInfo
        ' A single ConnectionInfo object, cp, is filled and applied to every table in the report.
        For Each table In INFORME.Database.Tables
            cp.ServerName = VELTEVIK_Conn_ftp
            cp.DatabaseName = VELTEVIK_Conn_bdatos
            cp.UserID = VELTEVIK_Conn_usuario
            cp.Password = VELTEVIK_Conn_clave
            Dim logonInfo As CrystalDecisions.Shared.TableLogOnInfo = table.LogOnInfo
            logonInfo.ConnectionInfo = cp
            table.ApplyLogOnInfo(logonInfo)
            table.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            table.Location = VELTEVIK_Conn_bdatos + ".dbo." + table.Name
        Next

        INFORME.SetParameterValue("@cliente", VELTEVIK_Cliente)
        INFORME.SetParameterValue("@empresa", VELTEVIK_Empresa)
        INFORME.SetParameterValue("@idrec", Me.TxtIdRec.Text)
        INFORME.SetParameterValue("@nombre", Me.TxtNombre.Text)
        INFORME.SetParameterValue("@clase", Me.TxtClase.Text)
        INFORME.SetParameterValue("@Nombreclase", Me.TxtNombreClase.Text)
        INFORME.SetParameterValue("@vigente", Me.ComboVigente.Text)
        INFORME.SetParameterValue("@constock", Me.ComboConStock.Text)
        INFORME.SetParameterValue("@tipocosto", Me.ComboTipoCosto.Text)

        frm.CrystalReportViewer1.ReportSource = INFORME
        frm.ShowDialog()


    End Sub

    Private Sub ButtonImprimir_Click(sender As System.Object, e As System.EventArgs) Handles ButtonImprimir.Click

    End Sub

    Private Sub ButtonAyuda_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAyuda.Click
        Dim frm As FormAAyuda
        frm = New FormAAyuda()
        ' The help window opens non-modally with an empty key.
        VELTEVIK_LlaveActual = ""
        frm.Show()
    End Sub

    ''' <summary>
    ''' Reads DGVBuscar.CurrentCell, so the grid must have a current row when this is called. The
    ''' price text comes from VELTEVIK_varstr5, and TxtPrecioImp is reset to 0.
    ''' </summary>
    Private Sub AsignaVariables()
        Me.TxtIdRec.Text = VELTEVIK_varstr1
        Me.TxtNombre.Text = VELTEVIK_varstr2
        Me.TxtUnidad.Text = VELTEVIK_varstr3
        Me.TxtPrecioMoneda.Text = VELTEVIK_varstr5
        Me.TxtPrecioImp.Text = 0

        ' Refreshes the globals from the current row after the text boxes are filled. VELTEVIK_varstr5
        ' keeps the price set by the caller.
        VELTEVIK_varstr1 = Me.DGVBuscar("IdRec", Me.DGVBuscar.CurrentCell.RowIndex).Value
        VELTEVIK_varstr2 = Me.DGVBuscar("Nombre", Me.DGVBuscar.CurrentCell.RowIndex).Value
        VELTEVIK_varstr3 = Me.DGVBuscar("Unidad", Me.DGVBuscar.CurrentCell.RowIndex).Value
        VELTEVIK_varstr4 = Me.DGVBuscar("TipoCosto", Me.DGVBuscar.CurrentCell.RowIndex).Value
    End Sub

    Private Sub Calcula_Size()
        ' A value of "DesdeRecursos" in any letter case keeps the resource panel. Any other value
        ' hides the panel and its buttons, moves PanelDTE to the left and shrinks the form to 540
        ' by 819.
        If XdesdeRecursos = "DesdeRecursos" Then
            Me.PanelRec.Visible = True
            Me.ButtonGrabar.Location = New Point(1000, 49)
            Me.PanelDTE.Location = New Point(760, 87)
        Else
            Me.PanelRec.Visible = False
            Me.ButtonNuevo.Visible = False
            Me.ButtonImprimir.Visible = False
            Me.ButtonEditar.Visible = False
            Me.ButtonSeleccionar.Visible = False
            Me.PanelDTE.Location = New Point(15, 87)
            Me.Size = New Size(540, 819)
            Me.ButtonGrabar.Location = New Point(300, 49)
        End If

        ' With retention on, PanelDTE is 680 high so the retention panel fits, and 508 high
        ' otherwise.
        If Me.ChkRetencion.Checked Then
            Me.PanelDTE.Size = New Size(424, 680)
        Else
            Me.PanelDTE.Size = New Size(438, 508)
        End If
    End Sub


    Private Sub ButtonAyudaCResultado_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAyudaCResultado.Click
        Dim f As New FormBGlosas2
        ' Cleared first so the box receives only what the pick dialog leaves in VELTEVIK_varstr1.
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        f.ShowDialog()
        Me.TxtCResultado.Text = VELTEVIK_varstr1
    End Sub


    Private Sub Llena_Obras()
        Dim dap1 As SqlDataAdapter
        Dim strsql As String
        Dim dts1 As New DataSet

        ' Passes fixed 'Si' and '' as the last two arguments, with only the client and company
        ' varying.
        strsql = "exec TORVEREX_mcresultados_buscar2 @cliente,@empresa,'Si',''"
        Abre_Coneccion(False)
        dap1 = New SqlDataAdapter(strsql, Conn)
        dap1.SelectCommand.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        dap1.SelectCommand.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        dap1.Fill(dts1, "CResultado")
        ' Display and value both use the CResultado column, so ComboObra1.Text is the text that
        ' ComboObra1_SelectedIndexChanged copies into TxtCResultado.
        Me.ComboObra1.DataSource = dts1.Tables("CResultado")
        Me.ComboObra1.DisplayMember = "CResultado"
        Me.ComboObra1.ValueMember = "CResultado"
        Cierra_Coneccion()
    End Sub

End Class
