' Lists summary records keyed by IdRTratos by running a stored procedure filtered by client,
' company, obra and date range, and binds the rows to DGVBuscar. Load fills the filters and runs
' the first search, and Activated reruns Buscar when the form regains focus, so the grid reloads
' after FormETratoResumen closes and KeyBuscar moves it back to the edited row. The edit dialog
' gets its mode and key through the shared VELTEVIK_AccionActual and VELTEVIK_LlaveActual globals,
' and in selection mode the chosen key goes back through VELTEVIK_varnum1. Imprimir passes the
' same filter values to a Crystal report. Option Compare Text makes every string comparison here
' case-insensitive, including the checks on MOD_AccionActual.
Option Compare Text

Public Class FormBTratoResumen

    ''' <summary>
    ''' Copied from the global at load; it decides whether ButtonSeleccionar shows and what a
    ''' double-click does.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Key of the row to reposition on after the next Buscar; 0 means no repositioning.
    ''' </summary>
    Public KeyBuscar As Long
    ''' <summary>
    ''' Set only by Buscar's catch block and cleared by Activated.
    ''' </summary>
    Private mBuscarFallo As Boolean

    ''' <summary>
    ''' Runs on every reactivation except the one that follows a failed search's error box, so the
    ''' grid reloads and repositions after the edit or new dialog closes.
    ''' </summary>
    Private Sub FormBTratoResumen_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' The flag is cleared before leaving, so only one activation is skipped and the next one
        ' searches again.
        If mBuscarFallo Then
            mBuscarFallo = False
            Exit Sub
        End If
        Buscar()
    End Sub

    Private Sub FormBTratoResumen_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub
    Private Sub FormBTratoResumen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Must come before Inicia_campos, which reads MOD_AccionActual to show or hide
        ' ButtonSeleccionar.
        MOD_AccionActual = VELTEVIK_AccionActual
        KeyBuscar = 0 'No hay a donde reposicionar
        Inicia_campos()
        Inicia_Usuario()

        Dim MObra, MDesdefecha As String

        ' These values replace the full-year range that Inicia_campos put into the date pickers.
        MDesdefecha = Fechas_Retornar_Desde()
        DTPDesde.Text = MDesdefecha.ToString()

        MObra = Fechas_Retornar_Hasta()
        DTPHasta.Text = MObra.ToString()

        Buscar()

    End Sub
    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Editar("Editar")
    End Sub
    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub
    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        Nuevo()
    End Sub
    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Imprimir()
    End Sub
    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Editar("Seleccionar")
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        If MOD_AccionActual = "Seleccionar" Then
            Editar("Seleccionar")
        Else
            Editar("Editar")
        End If
    End Sub
    Private Sub Nuevo()
        ' A new record needs a globally selected obra; without one, no dialog opens.
        If VELTEVIK_Obra = "" Then
            MsgBox("Debe seleccionar Obra.")
            Exit Sub
        End If

        Dim mTrobras As New FormETratoResumen
        ' KeyBuscar is left unchanged, so the reload afterwards returns to whatever row was last
        ' edited, or to none.
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        mTrobras.ShowDialog()
        mTrobras.Dispose()
    End Sub
    Private Sub Editar(ByVal Param As String)
        Dim mTrobras As New FormETratoResumen
        ' Nothing happens without a current, selected cell. FullRowSelect makes any clicked cell
        ' select its row.
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                If Param = "Editar" Then
                    VELTEVIK_AccionActual = "Editar"
                    VELTEVIK_LlaveActual = DGVBuscar.Item("IdRTratos", DGVBuscar.CurrentCell.RowIndex).Value
                    ' Saved so the Buscar run by the next activation repositions the grid on this
                    ' record.
                    KeyBuscar = DGVBuscar.Item("IdRTratos", DGVBuscar.CurrentCell.RowIndex).Value
                    mTrobras.ShowDialog()
                ElseIf Param = "Seleccionar" Then
                    ' The chosen key goes back to the caller through VELTEVIK_varnum1, and the form
                    ' then closes.
                    VELTEVIK_varnum1 = DGVBuscar.Item("IdRTratos", DGVBuscar.CurrentCell.RowIndex).Value
                    Me.Close()

                End If
            End If
        End If
        ' Runs on every path, including when the dialog was never shown.
        mTrobras.Dispose()
    End Sub
    Private Sub Buscar()

        Abre_Coneccion(False)

        Dim Mstrsql As String
        ' Parameters are appended in the order the procedure receives them.
        Mstrsql = "exec TORVEREX_tratoresumen_buscar @cliente,@empresa"

        Mstrsql = Mstrsql & ",@obra"
        Mstrsql = Mstrsql & ",@desde"
        Mstrsql = Mstrsql & ",@hasta"


        Dim DAPBuscar As New SqlClient.SqlDataAdapter(Mstrsql, Conn)
        ' Prefixing "" turns a Nothing global into an empty string rather than a missing value.
        DAPBuscar.SelectCommand.Parameters.AddWithValue("@cliente", "" & VELTEVIK_Cliente)
        DAPBuscar.SelectCommand.Parameters.AddWithValue("@empresa", "" & VELTEVIK_Empresa)
        DAPBuscar.SelectCommand.Parameters.AddWithValue("@obra", "" & IIf(TxtObra.Text <> "", TxtObra.Text, ""))
        ' A Date's CStr is never empty, so the first branch is always taken. The text format
        ' follows the current culture.
        DAPBuscar.SelectCommand.Parameters.AddWithValue("@desde", "" & IIf(CStr(DTPDesde.Value) <> "", CStr(DTPDesde.Value), ""))
        DAPBuscar.SelectCommand.Parameters.AddWithValue("@hasta", "" & IIf(CStr(DTPHasta.Value) <> "", CStr(DTPHasta.Value), ""))
        Dim BSP As New BindingSource
        Dim DTBuscar As New DataTable

        ' On failure the table and BindingSource stay unfilled, and the grid is bound to whatever
        ' BSP holds.
        Try
            DAPBuscar.Fill(DTBuscar)
            BSP.DataSource = DTBuscar
        Catch exc As Exception
            mBuscarFallo = True
            MsgBox(exc.ToString)
        End Try


        ' The rows are already in DTBuscar, so the connection can close before binding.
        Cierra_Coneccion()

        DGVBuscar.DataSource = BSP.DataSource
        DGVBuscar.Refresh()

        ' The grid is rebound to the BindingSource so its Position marks the current row.
        If KeyBuscar <> 0 Then
            Dim Mpos As Integer

            Mpos = BSP.Find("IdRTratos", KeyBuscar)
            BSP.Position = Mpos
            DGVBuscar.DataSource = BSP
            ' Find returns -1 when the key is absent, for example after a deletion. Scrolling
            ' happens only when the key is found.
            If Mpos >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = Mpos
            End If
        End If

        ' Editar stays disabled from Inicia_campos until the first search completes.
        ButtonEditar.Enabled = True

    End Sub
    Private Sub Imprimir()
        Dim rpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument()
        Dim obj_Reporte As New FormInformes
        rpt.Load(VELTEVIK_RutaInformes & "\Lis_TratosResumen.rpt")
        rpt.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        Dim table As CrystalDecisions.CrystalReports.Engine.Table
        Dim connection_info As New CrystalDecisions.Shared.ConnectionInfo
        Dim table_logon_info As CrystalDecisions.Shared.TableLogOnInfo

        ' Every report table gets the configured logon, and its location is pointed at
        ' database.dbo.tablename. The report then reads the configured database.
        For Each table In rpt.Database.Tables
            connection_info.ServerName = VELTEVIK_Conn_ftp
            connection_info.DatabaseName = VELTEVIK_Conn_bdatos
            connection_info.UserID = VELTEVIK_Conn_usuario
            connection_info.Password = VELTEVIK_Conn_clave
            table_logon_info = table.LogOnInfo
            table_logon_info.ConnectionInfo = connection_info
            table.ApplyLogOnInfo(table_logon_info)
            table.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave


            table.Location = VELTEVIK_Conn_bdatos & ".dbo." & table.Name
        Next

        ' These mirror Buscar's filters, so the printout matches the grid. Obra is sent as raw
        ' text without the empty-string handling.
        rpt.SetParameterValue("@cliente", VELTEVIK_Cliente)
        rpt.SetParameterValue("@empresa", VELTEVIK_Empresa)
        rpt.SetParameterValue("@Obra", TxtObra.Text)
        rpt.SetParameterValue("@desde", CStr(DTPDesde.Value))
        rpt.SetParameterValue("@hasta", CStr(DTPHasta.Value))

        obj_Reporte.CrystalReportViewer1.ReportSource = rpt
        obj_Reporte.ShowDialog()
    End Sub
    Private Sub Inicia_campos()
        TxtObra.Text = VELTEVIK_Obra
        ' Covers the whole calendar year of VELTEVIK_Fecha, from 1 January to 31 December of that
        ' year. Load then overwrites both values.
        DTPDesde.Value = "01/01/" & Year(VELTEVIK_Fecha)
        DTPHasta.Value = "31/12/" & Year(VELTEVIK_Fecha)

        ButtonEditar.Enabled = False
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        If MOD_AccionActual = "Seleccionar" Then
            ButtonSeleccionar.Visible = True
        Else
            ButtonSeleccionar.Visible = False
        End If

        '-------cambia el nombre de la columna de Obra segun parametro de  Sielconf---------
        LabelObra.Text = VELTEVIK_NombreCR.Trim
        Dim column As DataGridViewColumn
        ' Only the column named "Obra" is relabelled, to match LabelObra.
        For Each column In DGVBuscar.Columns
            If column.Name = "Obra" Then
                column.HeaderText = VELTEVIK_NombreCR.Trim
            End If
        Next
    End Sub

    Private Sub Inicia_Usuario()
        ' Only ButtonNuevo is gated. Editing and selecting stay available.
        If Not Valida_Usuario("F12", 2) Then
            ButtonNuevo.Enabled = False
        End If
    End Sub

    Private Sub ButtonAyuda_Click(sender As Object, e As EventArgs) Handles ButtonAyuda.Click
        Dim mAyuda As New FormAAyuda
        ' VELTEVIK_LlaveActual here holds the form name for the help screen, not a record key.
        VELTEVIK_LlaveActual = "FormBTratoResumen"
        ' Show rather than ShowDialog leaves this form usable while the help is open.
        mAyuda.Show()
    End Sub


End Class
