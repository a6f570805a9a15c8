' Lists purchase header records and lets the user filter, create, edit, print or pick one of them.
' Load records the requested mode, resets the filters and runs Buscar. Buscar passes the filters
' to a stored procedure and binds the rows to DGVBuscar. Editing and creating open FormECompraCC
' modally, with VELTEVIK_AccionActual and VELTEVIK_LlaveActual set just before. When the dialog
' closes, Activated searches again, and KeyBuscar scrolls the grid back to the edited row. In
' "Seleccionar" mode, picking a row writes its keys to VELTEVIK_varnum1 and VELTEVIK_varnum2 and
' closes the form. Because of Option Compare Text, the mode strings compare without regard to
' case.
Option Compare Text
Imports System.Data.OleDb
Public Class FormBCompraCC
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Holds the IdCCCabeza of the last row opened for editing. Zero means Buscar does not
    ''' reposition the grid.
    ''' </summary>
    Public KeyBuscar As Long
    ''' <summary>
    ''' Set by each Buscar run. While it is True, Activated skips searching, so a failing query does
    ''' not reopen its error box every time focus comes back, including when that box itself closes.
    ''' </summary>
    Private BusquedaFallida As Boolean

    ''' <summary>
    ''' Runs again whenever the form regains focus after a successful search, such as after the edit dialog closes, so changes
    ''' appear and KeyBuscar keeps the edited row in view.
    ''' </summary>
    Private Sub FormBCompraCC_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If Not BusquedaFallida Then Buscar()
    End Sub


    Private Sub FormBCompraCC_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub
    Private Sub FormBCompraCC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Captured before Nuevo or Editar overwrite VELTEVIK_AccionActual; Inicia_campos reads it, so
        ' it must be set first.
        MOD_AccionActual = VELTEVIK_AccionActual
        KeyBuscar = 0
        Inicia_campos()
        Inicia_Usuario()
        ' These replace the dates that Inicia_campos has just set.
        Dim salidaD As String = Fechas_Retornar_Desde()
        DTPDesde.Text = salidaD.ToString
        Dim salidaH As String = Fechas_Retornar_Hasta()
        DTPHasta.Text = salidaH.ToString
        Buscar()
    End Sub
    Private Sub ButtonEditar_Click(sender As System.Object, e As System.EventArgs) Handles ButtonEditar.Click
        Editar("Editar")
    End Sub
    Private Sub ButtonBuscar_Click(sender As System.Object, e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()
    End Sub
    Private Sub ButtonNuevo_Click(sender As System.Object, e As System.EventArgs) Handles ButtonNuevo.Click
        Nuevo()
    End Sub
    Private Sub ButtonImprimir_Click(sender As System.Object, e As System.EventArgs) Handles ButtonImprimir.Click
        Imprimir()
    End Sub
    Private Sub ButtonSeleccionar_Click(sender As Object, e As System.EventArgs) Handles ButtonSeleccionar.Click
        Editar("Seleccionar")
    End Sub
    Private Sub DGVBuscar_DoubleClick(sender As Object, e As System.EventArgs) Handles DGVBuscar.DoubleClick
        ' Outside "Seleccionar" mode, a double-click always opens the row for editing.
        If MOD_AccionActual = "Seleccionar" Then
            Editar("Seleccionar")
        Else
            Editar("Editar")
        End If
    End Sub

    Private Sub Nuevo()
        ' Nuevo leaves KeyBuscar alone. After the dialog closes, the grid scrolls back to any row
        ' edited earlier, not to the new record.
        If VELTEVIK_Obra = "" Then
            MsgBox("Debe seleccionar Obra.")
        Else
            Dim F As New FormECompraCC
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            F.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' Acts only when the current cell is selected. Since the grid uses FullRowSelect with
    ''' MultiSelect off, that is the single highlighted row. With no row selected, nothing happens.
    ''' </summary>
    Private Sub Editar(Param As String)
        Dim F As New FormECompraCC
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected = True Then
                If Param = "Editar" Then
                    VELTEVIK_AccionActual = "Editar"
                    VELTEVIK_LlaveActual = DGVBuscar.Item("IdCCCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                    KeyBuscar = DGVBuscar.Item("IdCCCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                    F.ShowDialog()
                ElseIf Param = "Seleccionar" Then
                    ' The caller reads these two globals after this form closes. Closing also runs
                    ' ClearMemory through FormClosing.
                    VELTEVIK_varnum1 = DGVBuscar.Item("IdCCCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_varnum2 = DGVBuscar.Item("NroCCObra", DGVBuscar.CurrentCell.RowIndex).Value
                    Me.Close()
                End If
            End If
        End If
    End Sub
    Private Sub Buscar()
        Abre_Coneccion(False)
        ' The EXEC passes the @ variables by position, so their order in this string must match
        ' the procedure's parameter order. The order of AddWithValue calls does not matter.
        Dim sSQL As String = "exec TORVEREX_CompCCCabeza_buscar @Cliente,@Empresa"
        sSQL = sSQL & ",@Desde"
        sSQL = sSQL & ",@Hasta"
        sSQL = sSQL & ",@Nombre"
        sSQL = sSQL & ",@Solicita"
        sSQL = sSQL & ",@EstadoCC"
        sSQL = sSQL & ",@EstadoAprobado"

        Dim sql_adp As New SqlClient.SqlDataAdapter(sSQL, Conn)
        sql_adp.SelectCommand.Parameters.AddWithValue("@Cliente", "" & VELTEVIK_Cliente)
        sql_adp.SelectCommand.Parameters.AddWithValue("@Empresa", "" & VELTEVIK_Empresa)
        ' The dates go as strings in the current culture's format, not as DateTime values.
        sql_adp.SelectCommand.Parameters.AddWithValue("@Desde", CStr(IIf(CStr(Me.DTPDesde.Value) <> "", CStr(Me.DTPDesde.Value), "")))
        sql_adp.SelectCommand.Parameters.AddWithValue("@Hasta", CStr(IIf(CStr(Me.DTPHasta.Value) <> "", CStr(Me.DTPHasta.Value), "")))
        sql_adp.SelectCommand.Parameters.AddWithValue("@Nombre", CStr(IIf(Me.TxtNombre.Text <> "", Me.TxtNombre.Text, "")))
        sql_adp.SelectCommand.Parameters.AddWithValue("@Solicita", CStr(IIf(Me.TxtSolicita.Text <> "", Me.TxtSolicita.Text, "")))
        sql_adp.SelectCommand.Parameters.AddWithValue("@EstadoCC", CStr(IIf(Me.ComboEstadoCC.Text <> "", Me.ComboEstadoCC.Text, "")))
        sql_adp.SelectCommand.Parameters.AddWithValue("@EstadoAprobado", CStr(IIf(Me.ComboEstadoAprobado.Text <> "", Me.ComboEstadoAprobado.Text, "")))
        Dim tbl As DataTable
        Dim bs As BindingSource = New BindingSource
        tbl = New DataTable
        Try
            ' If Fill throws, tbl stays empty and the grid is cleared. The flag stops Activated
            ' from retrying.
            sql_adp.Fill(tbl)
            bs.DataSource = tbl
            BusquedaFallida = False
        Catch ex As Exception
            BusquedaFallida = True
            MsgBox(ex.ToString)
        End Try
        ' Reached on both success and failure, because the Catch handles every exception.
        Cierra_Coneccion()
        DGVBuscar.DataSource = bs.DataSource
        DGVBuscar.Refresh()

        'Posiciona el cursor
        If KeyBuscar <> 0 Then
            Dim cur As Integer
            cur = bs.Find("IdCCCabeza", KeyBuscar)
            bs.Position = cur
            DGVBuscar.DataSource = bs
            If Not cur < 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = cur
            End If
        End If


        ' Edit is enabled after any search, even a failed one. Editar then does nothing if no row
        ' is selected.
        ButtonEditar.Enabled = True


    End Sub
    Private Sub Imprimir()
        Dim RDoc As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim F As New FormInformes


        ' The report's stored logon alone is not relied on. Each table gets the program's
        ' credentials, and its location is redirected to database.dbo.table.
        RDoc.Load(VELTEVIK_RutaInformes & "\Lis_CCompra.rpt")
        RDoc.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
        Dim table As CrystalDecisions.CrystalReports.Engine.Table
        Dim MyConnectionInfo As New CrystalDecisions.Shared.ConnectionInfo
        Dim logoninfo As CrystalDecisions.Shared.TableLogOnInfo
        For Each table In RDoc.Database.Tables
            MyConnectionInfo.ServerName = VELTEVIK_Conn_ftp
            MyConnectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
            MyConnectionInfo.UserID = VELTEVIK_Conn_usuario
            MyConnectionInfo.Password = VELTEVIK_Conn_clave
            logoninfo = table.LogOnInfo
            logoninfo.ConnectionInfo = MyConnectionInfo
            table.ApplyLogOnInfo(logoninfo)
            table.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            table.Location = VELTEVIK_Conn_bdatos & ".dbo." & table.Name
        Next

        RDoc.SetParameterValue("@cliente", VELTEVIK_Cliente)
        RDoc.SetParameterValue("@empresa", VELTEVIK_Empresa)
        ' Here the dates go as DateTime values, unlike the strings Buscar sends. TxtNombre feeds
        ' the report's @Proveedor parameter.
        RDoc.SetParameterValue("@Desde", Me.DTPDesde.Value)
        RDoc.SetParameterValue("@Hasta", Me.DTPHasta.Value)
        RDoc.SetParameterValue("@Solicita", Me.TxtSolicita.Text)
        RDoc.SetParameterValue("@Proveedor", Me.TxtNombre.Text)
        RDoc.SetParameterValue("@estadoCC", Me.ComboEstadoCC.Text)
        RDoc.SetParameterValue("@EstadoAprobado", Me.ComboEstadoAprobado.Text)


        F.CrystalReportViewer1.ReportSource = RDoc
        F.ShowDialog()
    End Sub

    Private Sub Inicia_campos()
        Me.TxtNombre.Text = ""
        Me.TxtSolicita.Text = ""
        Me.ComboEstadoCC.Text = ""
        Me.ComboEstadoAprobado.Text = ""
        ' Sets the default filters. Any blank filter is sent to the procedure as an empty string.
        Me.DTPDesde.Value = "01/01/2000"
        Me.DTPHasta.Value = VELTEVIK_Fecha
        ComboEstadoCC.Items.Clear()
        ComboEstadoCC.Items.Add("")
        ComboEstadoCC.Items.Add(aEstadoDoc(0))
        ComboEstadoCC.Items.Add(aEstadoDoc(1))
        ComboEstadoCC.Items.Add(aEstadoDoc(2))
        ' Index 0 is the blank entry, so this preselects aEstadoDoc(1).
        ComboEstadoCC.SelectedIndex = 2
        ComboEstadoAprobado.Items.Clear()
        ComboEstadoAprobado.Items.Add("")
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(0))
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(1))
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(2))
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(3))
        ' Starts with the blank approval state.
        ComboEstadoAprobado.SelectedIndex = 0
        ' Stays disabled until the first Buscar re-enables it.
        ButtonEditar.Enabled = False
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        ' Reads MOD_AccionActual, so Load must assign it before this call.
        If MOD_AccionActual = "Seleccionar" Then
            ButtonSeleccionar.Visible = True
        Else
            ButtonSeleccionar.Visible = False
        End If
    End Sub
    Private Sub Inicia_Usuario()
        ' If Valida_Usuario returns False, only ButtonNuevo is disabled. Edit, select and print
        ' stay available.
        If Not Valida_Usuario("D5", 2) Then
            ButtonNuevo.Enabled = False
        End If
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim f As New FormAAyuda

        ' The help form gets this screen's name here, which replaces any record key left in
        ' VELTEVIK_LlaveActual.
        VELTEVIK_LlaveActual = "FormBCompraCC"

        f.Show()
    End Sub
End Class
