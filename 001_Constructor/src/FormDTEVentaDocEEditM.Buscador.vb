' Part of the voucher edit form that searches resources, opens their edit dialog and copies a
' chosen resource into the voucher fields. Buscar reads the filter controls, runs a stored
' procedure and binds the grid. Nuevo and EditarB open FormERecursos, then call Buscar again,
' using KeyBuscarB to return to the touched row. Data moves between dialogs through shared
' VELTEVIK_* variables, which each caller sets before ShowDialog and reads back afterwards. Option
' Compare Text makes every string comparison here case-insensitive, including the "SI" and
' "DesdeRecursos" checks.
Option Compare Text

Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports Infragistics.Win.UltraWinGrid
Imports Newtonsoft.Json


Partial Public Class FormDTEVentaDocEEditM
    Inherits System.Windows.Forms.Form

#Region "Acción Botón Especifico, si es necesario indicar el Impuesto y la Tasa"

    ''' <summary>
    ''' Unchecking resets the specific tax combo, value and rate to zero before Calcula runs, so
    ''' totals drop that tax. Checking only reveals the panel, and Calcula runs with whatever values
    ''' it holds.
    ''' </summary>
    Private Sub chkEspecifico_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEspecifico.CheckedChanged
        If chkEspecifico.Checked = True Then
            panelEspec2.Visible = True
        Else
            panelEspec2.Visible = False
            cmbEspecifico2.SelectedValue = 0
            txtvalImp.Text = 0
            txtTasaEspec2.Text = 0
        End If
        Calcula()
    End Sub

    ''' <summary>
    ''' The reason box is enabled only for "SI", matched in any letter case. Both branches clear its
    ''' text, so switching options always discards a typed reason.
    ''' </summary>
    Private Sub ComboOpeGr_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboOpeGr.SelectedIndexChanged
        If ComboOpeGr.SelectedItem.ToString = "SI" Then
            txtMotivoOpGrat.Text = ""
            txtMotivoOpGrat.Enabled = True
        Else
            txtMotivoOpGrat.Enabled = False
            txtMotivoOpGrat.Text = ""
        End If
    End Sub

#End Region

#Region "Codigo del Buscador"

    Private Sub Inicia_camposB()    ' Aqui se inicializan los Campos de Busqueda segun necesidades

        TxtNombre.Text = ""
        TxtIdRec.Text = ""
        TxtClase.Text = ""
        TxtNombreClase.Text = Lee_Opciones("DefNombreClase")

        ' Si hay Combos, para rellenarlos
        ComboConStock.Items.Add("")
        ComboConStock.Items.Add("Si")
        ComboConStock.Items.Add("No")
        ' Index 0 is the blank entry, which Buscar passes as an empty string.
        ComboConStock.SelectedIndex = 0

        ComboTipoCosto.Items.Add("")
        ComboTipoCosto.Items.Add(aTipoCosto(0))
        ComboTipoCosto.Items.Add(aTipoCosto(1))
        ComboTipoCosto.Items.Add(aTipoCosto(2))
        ComboTipoCosto.Items.Add(aTipoCosto(3))
        ComboTipoCosto.Items.Add(aTipoCosto(4))
        ComboTipoCosto.Items.Add(aTipoCosto(5))
        ComboTipoCosto.SelectedIndex = 0

        ComboVigente.Items.Add("")
        ComboVigente.Items.Add("Si")
        ComboVigente.Items.Add("No")
        ' Index 1 is "Si", so searches start with that value in the vigente filter rather than
        ' blank.
        ComboVigente.SelectedIndex = 1

        ' Stays disabled until Buscar has run once.
        ButtonEditar.Enabled = False

        ' With full-row, single selection, the CurrentCell.Selected check in EditarB tells whether
        ' a row is actually picked.
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False

    End Sub

    Private Sub Inicia_UsuarioB()   ' Control de Accceso de Usuario en el Buscador
        ' A False result disables only the New button. Other buttons keep their state.
        If Valida_Usuario("B9", 2) = False Then
            ButtonNuevo.Enabled = False
        End If
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        EditarB("Seleccionar")
    End Sub

    ''' <summary>
    ''' VELTEVIK_varstr1 is cleared first so the key read back after the dialog is only one written by
    ''' it. If it stays empty, the refresh does not reposition the grid.
    ''' </summary>
    Private Sub Nuevo()

        Dim Forma As New FormERecursos
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = ""
        VELTEVIK_varstr1 = ""
        Forma.ShowDialog()
        KeyBuscarB = VELTEVIK_varstr1
        Buscar()

    End Sub

    ''' <summary>
    ''' Does nothing if no cell is current or the current cell is not selected. "Editar" passes the
    ''' row's IdRec to the dialog as key and stores it in KeyBuscarB, so the refresh returns to that
    ''' row. "Seleccionar" copies five columns into the shared variables and fills the form. Any
    ''' other Param does nothing.
    ''' </summary>
    Private Sub EditarB(ByVal Param As String)

        Dim Forma As New FormERecursos

        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected = True Then
                If Param = "Editar" Then
                    VELTEVIK_AccionActual = "Editar"
                    VELTEVIK_LlaveActual = DGVBuscar.Item("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
                    KeyBuscarB = DGVBuscar.Item("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
                    Forma.ShowDialog()
                    Buscar()
                ElseIf Param = "Seleccionar" Then
                    VELTEVIK_varstr1 = DGVBuscar.Item("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_varstr2 = DGVBuscar.Item("Nombre", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_varstr3 = DGVBuscar.Item("Unidad", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_varstr4 = DGVBuscar.Item("TipoCosto", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_varstr5 = DGVBuscar.Item("TarifaNeta", DGVBuscar.CurrentCell.RowIndex).Value
                    AsignaVariables()
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Parameters bind by name to the procedure's argument list. IdRec and Nombre filters come from
    ''' TxtIdRec2 and TxtNombre2, while AsignaVariables fills TxtIdRec and TxtNombre.
    ''' </summary>
    Private Sub Buscar()

        Me.Cursor = Cursors.WaitCursor
        Dim Ssql As String
        Dim Cmd As SqlCommand
        Dim DAdapt As SqlDataAdapter
        Dim Dt As DataTable
        Dim Bds As BindingSource

        Dt = New DataTable
        Bds = New BindingSource
        Abre_Coneccion(False)
        Ssql = "exec TORVEREX_mrecursos_buscar @cliente,@empresa"
        Ssql = Ssql & ",@idrec,@nombre"
        Ssql = Ssql & ",@clase,@nombreclase"
        Ssql = Ssql & ",@tipocosto,@constock,@vigente"
        Ssql = Ssql & ",@tipouso"

        Cmd = New SqlCommand(Ssql, Conn)
        Cmd.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        Cmd.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        ' Both IIf branches yield the box's text, so an empty filter is sent as an empty string,
        ' not DBNull.
        Cmd.Parameters.AddWithValue("@idrec", IIf(TxtIdRec2.Text <> "", TxtIdRec2.Text, ""))
        Cmd.Parameters.AddWithValue("@nombre", IIf(TxtNombre2.Text <> "", TxtNombre2.Text, ""))

        Cmd.Parameters.AddWithValue("@clase", IIf(TxtClase.Text <> "", TxtClase.Text, ""))
        Cmd.Parameters.AddWithValue("@nombreclase", IIf(TxtNombreClase.Text <> "", TxtNombreClase.Text, ""))

        Cmd.Parameters.AddWithValue("@tipocosto", IIf(ComboTipoCosto.Text <> "", ComboTipoCosto.Text, ""))
        Cmd.Parameters.AddWithValue("@constock", IIf(ComboConStock.Text <> "", ComboConStock.Text, ""))
        Cmd.Parameters.AddWithValue("@vigente", IIf(ComboVigente.Text <> "", ComboVigente.Text, ""))

        Cmd.Parameters.AddWithValue("@tipouso", IIf(ComboTipoUso.Text <> "", ComboTipoUso.Text, ""))

        DAdapt = New SqlDataAdapter(Cmd)

        Try
            DAdapt.Fill(Dt)
            Bds.DataSource = Dt
            ' An empty result is thrown only to reach the message box in Catch, which also reports
            ' Fill errors. In both cases the connection is closed and the grid is still bound,
            ' showing no rows when nothing matched.
            If Dt.Rows.Count = 0 Then
                Throw New System.Exception("No se encontro Ningun Registro")
            End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try

        Cierra_Coneccion()
        Me.Cursor = Cursors.Default
        DGVBuscar.DataSource = Bds.DataSource
        DGVBuscar.Refresh()

        ' Find returns the index of the row whose IdRec equals the key, or -1. Rebinding the grid
        ' to the BindingSource lets Position select that row, and the scroll happens only on a
        ' match. Example: key found in the third row gives foundIndex 2, which becomes the first
        ' visible row.
        If KeyBuscarB <> "" Then
            Dim foundIndex As Integer
            foundIndex = Bds.Find("IdRec", KeyBuscarB)
            Bds.Position = foundIndex
            DGVBuscar.DataSource = Bds
            If foundIndex >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = foundIndex
            End If

        End If

        ButtonEditar.Enabled = True

    End Sub

    ''' <summary>
    ''' Loads Lis_Recursos.rpt from the configured folder and points each report table at the
    ''' configured server and database. Each table location is qualified as database.dbo.table, so
    ''' the report reads from that database regardless of its stored location. Filters come from
    ''' TxtIdRec and TxtNombre, and no tipouso value is passed.
    ''' </summary>
    Private Sub Imprimir()
        'REPORTE CON VISOR

        Dim Rpt As New ReportDocument
        Dim Forma As New FormInformes
        Rpt.Load(VELTEVIK_RutaInformes & "\Lis_Recursos.rpt")
        Rpt.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
        Dim Conexion_info As New CrystalDecisions.Shared.ConnectionInfo
        For Each Tabla As CrystalDecisions.CrystalReports.Engine.Table In Rpt.Database.Tables
            Conexion_info.ServerName = VELTEVIK_Conn_ftp
            Conexion_info.DatabaseName = VELTEVIK_Conn_bdatos
            Conexion_info.UserID = VELTEVIK_Conn_usuario
            Conexion_info.Password = VELTEVIK_Conn_clave
            Dim TableLogInfo As CrystalDecisions.Shared.TableLogOnInfo = Tabla.LogOnInfo
            TableLogInfo.ConnectionInfo = Conexion_info
            Tabla.ApplyLogOnInfo(TableLogInfo)
            Tabla.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            Tabla.Location = VELTEVIK_Conn_bdatos & ".dbo." & Tabla.Name
        Next

        Rpt.SetParameterValue("@cliente", VELTEVIK_Cliente)
        Rpt.SetParameterValue("@empresa", VELTEVIK_Empresa)
        Rpt.SetParameterValue("@idrec", TxtIdRec.Text)
        Rpt.SetParameterValue("@nombre", TxtNombre.Text)
        Rpt.SetParameterValue("@clase", TxtClase.Text)
        Rpt.SetParameterValue("@Nombreclase", TxtNombreClase.Text)
        Rpt.SetParameterValue("@vigente", ComboVigente.Text)
        Rpt.SetParameterValue("@constock", ComboConStock.Text)
        Rpt.SetParameterValue("@tipocosto", ComboTipoCosto.Text)
        Forma.CrystalReportViewer1.ReportSource = Rpt
        Forma.ShowDialog()

    End Sub

#End Region

#Region "Botones Estandares de Ayuda, Buscadores etc."

    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim FormularioHijo As New FormAAyuda
        ' The key is cleared before the help form opens without blocking, so it receives no record
        ' key.
        VELTEVIK_LlaveActual = ""
        FormularioHijo.Show()
    End Sub

#End Region

    Private Sub AsignaVariables()
        TxtIdRec.Text = VELTEVIK_varstr1
        TxtNombre.Text = VELTEVIK_varstr2
        TxtUnidad.Text = VELTEVIK_varstr3
        TxtPrecioMoneda.Text = VELTEVIK_varstr5

        ' After the fields are filled, the shared variables are reloaded from the current grid
        ' row. VELTEVIK_varstr5 keeps the value set by the caller.
        VELTEVIK_varstr1 = DGVBuscar.Item("IdRec", DGVBuscar.CurrentCell.RowIndex).Value
        VELTEVIK_varstr2 = DGVBuscar.Item("Nombre", DGVBuscar.CurrentCell.RowIndex).Value
        VELTEVIK_varstr3 = DGVBuscar.Item("Unidad", DGVBuscar.CurrentCell.RowIndex).Value
        VELTEVIK_varstr4 = DGVBuscar.Item("TipoCosto", DGVBuscar.CurrentCell.RowIndex).Value
    End Sub

    ''' <summary>
    ''' "DesdeRecursos" shows the resource panel and moves Grabar to x=1000. Any other value hides
    ''' that panel and the search buttons, moves the DTE panel to (15, 85), resizes the form to
    ''' 540x892 and moves Grabar to x=300.
    ''' </summary>
    Private Sub Calcula_Size()

        If XdesdeRecursos = "DesdeRecursos" Then
            PanelRec.Visible = True
            ButtonGrabar.Location = New System.Drawing.Point(1000, 49)
        Else
            PanelRec.Visible = False
            ButtonNuevo.Visible = False
            ButtonImprimir.Visible = False
            ButtonEditar.Visible = False
            ButtonSeleccionar.Visible = False
            PanelDTE.Location = New System.Drawing.Point(15, 85)
            Me.Size = New System.Drawing.Size(540, 892)
            ButtonGrabar.Location = New System.Drawing.Point(300, 49)
        End If

    End Sub

    Private Sub ButtonAyudaCResultado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCResultado.Click
        Dim FormularioHijo As New FormBGlosas2
        ' Clearing varstr1 before the modal dialog means closing it without choosing a gloss
        ' empties TxtCResultado.
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        FormularioHijo.ShowDialog()
        TxtCResultado.Text = VELTEVIK_varstr1
    End Sub
End Class
