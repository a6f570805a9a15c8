' Lists follow-up records that match a set of filters, lets the user open one in
' FormVISeguimientoE or hand its IdSegDet back to the caller, and prints the same filtered list as
' a Crystal report. Load fills the responsible and project combos and sets the date ranges, then
' Buscar queries the stored procedure and binds the grid. Buscar runs again each time the form is
' activated. Data passes to and from other forms through shared VELTEVIK_ variables. Option
' Compare Text makes string comparisons such as the mode checks ignore case.
Option Compare Text

Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class FormVISeguimientoBAct
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Holds the IdSegDet of the row last opened for editing, and is cleared on each load.
    ''' </summary>
    Public KeyBuscar As String

    ''' <summary>
    ''' Activated fires after Load on first show and again when focus returns, such as after the
    ''' modal edit dialog closes, so the grid reloads with any saved changes. On opening, the query
    ''' therefore runs twice.
    ''' </summary>
    Private Sub FormBSoporteOnLine_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Buscar()
    End Sub

    Private Sub FormBSoporteOnLine_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call ClearMemory()
    End Sub

    Private Sub FormBSoporteOnLine_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The opening mode is copied here because Editar later overwrites VELTEVIK_AccionActual with
        ' "Editar". The double-click handler depends on this copy.
        MOD_AccionActual = VELTEVIK_AccionActual
        KeyBuscar = ""
        Llena_comboResponsable()
        Inicia_campos()
        Dim Fd As String
        ' These values replace the year-based dates Inicia_campos just set, so this must stay
        ' after that call.
        Fd = Fechas_Retornar_Desde()
        DTPAgendadoDesde.Text = Fd.ToString
        DTPDesde.Text = Fd.ToString

        Dim Fh As String
        Fh = Fechas_Retornar_Hasta()
        DTPAgendadoHasta.Text = Fh.ToString
        DTPHasta.Text = Fh.ToString
        Buscar()
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Editar("Editar")
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Editar("Seleccionar")
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        If MOD_AccionActual = "Seleccionar" Then
            Editar("Seleccionar")
        Else
            Editar("Editar")
        End If
    End Sub

    ''' <summary>
    ''' Sets the shared mode and key that the dialog reads, then shows it modally.
    ''' </summary>
    Private Sub Nuevo()
        Dim fm As New FormVISeguimientoE
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        fm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Acts only when the grid has a current cell that is selected. With an empty grid, CurrentCell
    ''' is Nothing and nothing happens. The dialog instance is disposed on every path, including
    ''' when it is never shown.
    ''' </summary>
    Private Sub Editar(ByVal Param As String)
        Dim fm As New FormVISeguimientoE
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                If Param = "Editar" Then
                    VELTEVIK_AccionActual = "Editar"
                    ' Both the detail key and the header key of the clicked row are passed through
                    ' shared variables before the dialog opens.
                    VELTEVIK_LlaveActual2 = DGVBuscar.Item("IdSegDet", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_LlaveActual = DGVBuscar.Item("IdSeg", DGVBuscar.CurrentCell.RowIndex).Value
                    KeyBuscar = DGVBuscar.Item("IdSegDet", DGVBuscar.CurrentCell.RowIndex).Value

                    fm.ShowDialog()
                ElseIf Param = "Seleccionar" Then
                    ' The caller reads the picked IdSegDet from VELTEVIK_varstr1 after this form
                    ' closes.
                    VELTEVIK_varstr1 = DGVBuscar.Item("IdSegDet", DGVBuscar.CurrentCell.RowIndex).Value
                    Me.Close()
                End If
            End If
        End If
        fm.Dispose()
    End Sub

    ''' <summary>
    ''' Builds a positional call with ten parameters. Each value is prefixed with "" so that Nothing
    ''' becomes an empty string, and an empty filter is sent as "". Dates are sent as the pickers'
    ''' display text, not as Date values. If Fill fails, the exception is shown and Bs.DataSource
    ''' stays Nothing, so the grid is cleared.
    ''' </summary>
    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim Query As String
        'Traer Reg
        Query = "exec TORVEREX_VISeguimiento_BuscarAct @Cliente,@Empresa"
        Query = Query & ",@Estado"
        Query = Query & ",@Responsable"
        Query = Query & ",@Contacto"
        Query = Query & ",@FechaDesde"
        Query = Query & ",@FechaHasta"
        Query = Query & ",@FAgendadaDesde"
        Query = Query & ",@FAgendadaHasta"
        Query = Query & ",@CodProy"

        Dim Da As New SqlDataAdapter(Query, Conn)
        Da.SelectCommand.Parameters.AddWithValue("@Cliente", "" & VELTEVIK_Cliente)
        Da.SelectCommand.Parameters.AddWithValue("@Empresa", "" & VELTEVIK_Empresa)
        Da.SelectCommand.Parameters.AddWithValue("@Estado", "" & IIf(ComboEstado.SelectedItem <> "", ComboEstado.SelectedItem, ""))
        ' The blank first row of the responsible combo gives a value of "", so no responsible
        ' filter is sent.
        Da.SelectCommand.Parameters.AddWithValue("@Responsable", "" & IIf(ComboResponsable.SelectedValue <> "", ComboResponsable.SelectedValue, ""))
        Da.SelectCommand.Parameters.AddWithValue("@Contacto", "" & IIf(TxtContacto.Text <> "", TxtContacto.Text, ""))
        Da.SelectCommand.Parameters.AddWithValue("@FechaDesde", "" & IIf(DTPDesde.Text <> "", DTPDesde.Text, ""))
        Da.SelectCommand.Parameters.AddWithValue("@FechaHasta", "" & IIf(DTPHasta.Text <> "", DTPHasta.Text, ""))
        Da.SelectCommand.Parameters.AddWithValue("@FAgendadaDesde", "" & IIf(DTPAgendadoDesde.Text <> "", DTPAgendadoDesde.Text, ""))
        Da.SelectCommand.Parameters.AddWithValue("@FAgendadaHasta", "" & IIf(DTPAgendadoHasta.Text <> "", DTPAgendadoHasta.Text, ""))
        Da.SelectCommand.Parameters.AddWithValue("@CodProy", "" & Me.ComboProyecto.Text)
        Dim Bs As New BindingSource
        Dim Dt As New DataTable
        Try
            Da.Fill(Dt)
            Bs.DataSource = Dt
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' Runs whether or not Fill succeeded.
        Cierra_Coneccion()
        DGVBuscar.DataSource = Bs.DataSource
        DGVBuscar.Refresh()
        ButtonEditar.Enabled = True
    End Sub
    ''' <summary>
    ''' Loads the report file from the reports folder and points every report table at the
    ''' configured server and database. It then sets parameters that mirror Buscar's filters, but
    ''' dates come from DateTimePicker.Value formatted by ToString. The viewer form and report are
    ''' released after the viewer closes or after an error.
    ''' </summary>
    Private Sub Imprimir()
        Dim Rp As New ReportDocument
        Dim Fi As New FormInformes

        Try
            Rp.Load(VELTEVIK_RutaInformes & "\Lis_SeguimientoBAct.rpt")
            Rp.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

            Dim Tbl As CrystalDecisions.CrystalReports.Engine.Table
            Dim Tbls As CrystalDecisions.CrystalReports.Engine.Tables
            Dim Ci As New CrystalDecisions.Shared.ConnectionInfo
            Dim Tli As CrystalDecisions.Shared.TableLogOnInfo

            Tbls = Rp.Database.Tables
            For Each Tbl In Tbls
                With Ci
                    .ServerName = VELTEVIK_Conn_ftp
                    .DatabaseName = VELTEVIK_Conn_bdatos
                    .UserID = VELTEVIK_Conn_usuario
                    .Password = VELTEVIK_Conn_clave
                End With
                Tli = Tbl.LogOnInfo
                Tli.ConnectionInfo = Ci
                Tbl.ApplyLogOnInfo(Tli)
                Tbl.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                ' Qualifies each table with the database and the dbo schema. For example, database
                ' Ventas and table Seg give Ventas.dbo.Seg.
                Tbl.Location = VELTEVIK_Conn_bdatos & ".dbo." & Tbl.Name
            Next

            Rp.SetParameterValue("@Cliente", VELTEVIK_Cliente)
            Rp.SetParameterValue("@Empresa", VELTEVIK_Empresa)
            Rp.SetParameterValue("@Estado", ComboEstado.Text.Trim)
            Rp.SetParameterValue("@Responsable", ComboResponsable.Text.Trim)
            Rp.SetParameterValue("@Contacto", TxtContacto.Text.Trim)
            Rp.SetParameterValue("@FechaDesde", DTPDesde.Value.ToString.Trim)
            Rp.SetParameterValue("@FechaHasta", DTPHasta.Value.ToString.Trim)
            Rp.SetParameterValue("@FAgendadaDesde", DTPAgendadoDesde.Value.ToString.Trim)
            Rp.SetParameterValue("@FAgendadaHasta", DTPAgendadoHasta.Value.ToString.Trim)
            Rp.SetParameterValue("@codproy", Me.ComboProyecto.Text)

            ' The single quotes make the project code a string literal in the report formula.
            Rp.DataDefinition.FormulaFields("forProyecto").Text = "'" & Me.ComboProyecto.Text & "'"

            Fi.CrystalReportViewer1.ReportSource = Rp
            Fi.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message.Trim, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Fi.Dispose()
            Rp.Close()
            Rp.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Offers the two status values from estadolin and selects the first. The date strings use day
    ''' and month 01, so they parse the same under either day/month order.
    ''' </summary>
    Private Sub Inicia_campos()
        ComboEstado.Items.Clear()
        ComboEstado.Items.Add(estadolin(0))
        ComboEstado.Items.Add(estadolin(1))
        ' For example, VELTEVIK_Fecha in 2024 gives 01/01/2023 to 01/01/2026.
        DTPAgendadoDesde.Value = "01/01/" & Year(VELTEVIK_Fecha) - 1
        DTPDesde.Value = "01/01/" & Year(VELTEVIK_Fecha) - 1
        DTPAgendadoHasta.Value = "01/01/" & Year(VELTEVIK_Fecha) + 2
        DTPHasta.Value = "01/01/" & Year(VELTEVIK_Fecha) + 2
        ComboEstado.SelectedIndex = 0
        ButtonEditar.Enabled = True
        Llena_ComboProyecto()
        ' With full-row single selection, clicking any cell selects the current cell, which
        ' Editar's Selected check requires.
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
    End Sub


    Private Sub Llena_ComboProyecto()
        Dim Da As SqlDataAdapter
        Dim strSQL As String
        Dim Ds As New DataSet
        strSQL = "TORVEREX_VIproyecto_Buscar1 @Cliente,@Empresa"
        Da = New SqlDataAdapter(strSQL, Conn)
        Da.SelectCommand.Parameters.AddWithValue("@Cliente", "" & VELTEVIK_Cliente)
        Da.SelectCommand.Parameters.AddWithValue("@Empresa", "" & VELTEVIK_Empresa)
        Da.Fill(Ds, "personal")
        ' The binding is removed first because Items cannot be cleared while a DataSource is set.
        ComboProyecto.DataSource = Nothing
        ComboProyecto.Items.Clear()

        Me.ComboProyecto.DataSource = Ds.Tables("personal")
        Me.ComboProyecto.DisplayMember = "CodProy"
        Me.ComboProyecto.ValueMember = "CodProy"
    End Sub

    ''' <summary>
    ''' The Nombre column is added before Fill so that Fill maps the result's Nombre onto it. A
    ''' blank row is inserted at index 0 and selected, so the default is no responsible filter.
    ''' </summary>
    Private Sub Llena_comboResponsable()
        Dim Da As SqlDataAdapter
        Dim strSQL As String
        Dim Dt As New DataTable


        Dt.Columns.Add("Nombre", GetType(String))

        ' The procedure's last two arguments are passed as empty literals.
        strSQL = "exec TORVEREX_admin_usuarios_Buscar @Cliente,'',''"
        Da = New SqlDataAdapter(strSQL, Conn)
        Da.SelectCommand.Parameters.AddWithValue("@Cliente", "" & VELTEVIK_Cliente)
        Da.Fill(Dt)

        Dim RowRazon As DataRow = Dt.NewRow()
        RowRazon("Nombre") = ""
        Dt.Rows.InsertAt(RowRazon, 0)

        Me.ComboResponsable.DataSource = Dt
        Me.ComboResponsable.DisplayMember = "Nombre"
        Me.ComboResponsable.ValueMember = "Nombre"
        Me.ComboResponsable.SelectedIndex = 0
    End Sub
    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Imprimir()
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim fm As New FormAAyuda
        ' The help form reads this form's name from the shared key, which here holds a string.
        VELTEVIK_LlaveActual = "FormVISeguimientoBAct"
        fm.Show()
    End Sub

    ''' <summary>
    ''' Clicking a cell's text acts like a double-click.
    ''' </summary>
    Private Sub DGVBuscar_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBuscar.CellContentClick
        ' Forwards the click, so a single click on cell content edits or selects depending on the
        ' opening mode.
        DGVBuscar_DoubleClick(sender, e)
    End Sub
End Class
