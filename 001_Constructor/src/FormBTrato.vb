' Lists trato headers from a stored procedure, filtered by the form's text boxes, combos and date
' range, and opens them for creation, editing or selection. Load captures the caller's mode and
' origin from the VELTEVIK_ globals and fills the filters. Each activation then runs Buscar to
' fill the grid. Nuevo and Editar set VELTEVIK_AccionActual and VELTEVIK_LlaveActual before
' opening a modal edit form, and closing it reactivates this form, which reloads the grid and
' restores the row through KeyBuscar. Option Compare Text makes the mode and origin string tests
' case-insensitive.
Option Compare Text

Imports System.Data
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class FormBTrato
    ''' <summary>
    ''' Copy of VELTEVIK_AccionActual taken at load, because Nuevo and Editar overwrite the global.
    ''' Only the value "Seleccionar" changes behaviour: it shows the select button and sends
    ''' double-clicks to selection.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Id of the row to reselect after the next reload. Zero means no row to restore.
    ''' </summary>
    Public KeyBuscar As Long
    Public xdesde As String
    ''' <summary>
    ''' One-shot flag. Without it, closing the error box would reactivate the form and rerun the
    ''' failing query, so the box would keep reappearing.
    ''' </summary>
    Private OmitirActivacion As Boolean

    ''' <summary>
    ''' Runs on every activation except the one that follows closing the error box, including when an
    ''' edit dialog closes, so the grid is reloaded and KeyBuscar puts the cursor back on the edited row.
    ''' </summary>
    Private Sub FormBTrato_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If OmitirActivacion Then
            OmitirActivacion = False
            Return
        End If
        Buscar()
    End Sub

    Private Sub FormBTrato_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close, including the close that Editar triggers in selection mode.
        ClearMemory()
    End Sub

    Private Sub FormBTrato_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Captured at load because Nuevo, Editar and the help button later overwrite
        ' VELTEVIK_LlaveActual. It decides whether FormETrato or FormEtrato2 opens.
        xdesde = VELTEVIK_LlaveActual

        ' Captured before any button can overwrite the global, so the form keeps the mode it was
        ' opened in.
        MOD_AccionActual = VELTEVIK_AccionActual

        KeyBuscar = 0
        Inicia_campos()
        Inicia_Usuario()

        ' Runs after Inicia_campos, so these dates replace the defaults that Inicia_campos set on
        ' both pickers.
        Dim k As String = Fechas_Retornar_Desde()
        DTPDesde.Text = k.ToString

        Dim kk As String = Fechas_Retornar_Hasta()
        DTPHasta.Text = kk.ToString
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
        ' A double-click does what the visible button would do in the current mode.
        If MOD_AccionActual = "Seleccionar" Then
            Editar("Seleccionar")
        Else
            Editar("Editar")
        End If
    End Sub

    Private Sub Nuevo()
        ' A new trato needs a current obra. Nothing opens while VELTEVIK_Obra is empty.
        If VELTEVIK_Obra = "" Then
            MsgBox("Debe seleccionar Obra.")
        Else
            VELTEVIK_AccionActual = "Nuevo"
            ' Key 0 together with action "Nuevo" tells the edit form there is no existing row to
            ' load.
            VELTEVIK_LlaveActual = 0
            If xdesde = "Trato" Then
                Dim F As New FormETrato
                F.ShowDialog()
            Else
                Dim F As New FormEtrato2
                F.ShowDialog()
            End If

        End If

    End Sub

    Private Sub Editar(ByVal Param As String)
        ' Both forms are built on every call and disposed at the end, whichever path runs, even
        ' when neither is shown.
        Dim F As New FormETrato
        Dim F2 As New FormEtrato2

        ' Acts only when a current cell exists and is selected. With FullRowSelect that means a
        ' whole row is highlighted.
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                If Param = "Editar" Then
                    VELTEVIK_AccionActual = "Editar"
                    ' Set before ShowDialog so the key is in place when the dialog starts.
                    VELTEVIK_LlaveActual = DGVBuscar.Item("IdTCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                    ' Kept so the reload on reactivation can find this row again. For example,
                    ' editing id 57 that reloads at index 3 scrolls back to row 3.
                    KeyBuscar = DGVBuscar.Item("IdTCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                    If xdesde = "Trato" Then
                        F.ShowDialog()
                    Else
                        F2.ShowDialog()
                    End If
                ElseIf Param = "Seleccionar" Then
                    ' The caller reads the chosen id from VELTEVIK_varnum1 once this form closes.
                    VELTEVIK_varnum1 = CDbl(DGVBuscar.Item("IdTCabeza", DGVBuscar.CurrentCell.RowIndex).Value)
                    Me.Close()
                End If
            End If
        End If
        F.Dispose()
        F2.Dispose()
    End Sub

    Private Sub Buscar()
        Dim sSQL As String
        Abre_Coneccion(False)
        sSQL = "exec TORVEREX_tratocabeza_buscar1 @Cliente,@Empresa,@TipoTrato,@Obra,@Desde,@Hasta,@Recibe,@Digita,@Estado,@EstadoAprobado,@Area,@Partida,@Recurso"
        Dim cmd As New SqlCommand(sSQL, Conn)
        ' If() replaces a Nothing global with an empty string, so the parameter always carries a
        ' value.
        cmd.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        cmd.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        cmd.Parameters.AddWithValue("@TipoTrato", "Trato")
        cmd.Parameters.AddWithValue("@Obra", IIf(TxtObra.Text <> "", TxtObra.Text, ""))
        ' CStr of a DateTime is never empty, so the date is always sent as text.
        cmd.Parameters.AddWithValue("@Desde", IIf(CStr(DTPDesde.Value) <> "", CStr(DTPDesde.Value), ""))
        cmd.Parameters.AddWithValue("@Hasta", IIf(CStr(DTPHasta.Value) <> "", CStr(DTPHasta.Value), ""))
        cmd.Parameters.AddWithValue("@Recibe", IIf(TxtRecibe.Text <> "", TxtRecibe.Text, ""))
        cmd.Parameters.AddWithValue("@Digita", IIf(TxtDigita.Text <> "", TxtDigita.Text, ""))
        cmd.Parameters.AddWithValue("@Estado", IIf(ComboEstado.Text <> "", ComboEstado.Text, ""))
        cmd.Parameters.AddWithValue("@EstadoAprobado", IIf(ComboEstadoAprobado.Text <> "", ComboEstadoAprobado.Text, ""))
        cmd.Parameters.AddWithValue("@Area", IIf(TxtArea.Text <> "", TxtArea.Text, ""))
        cmd.Parameters.AddWithValue("@Partida", IIf(TxtPartida.Text <> "", TxtPartida.Text, ""))
        cmd.Parameters.AddWithValue("@Recurso", IIf(TxtRecurso.Text <> "", TxtRecurso.Text, ""))
        Dim da As New SqlDataAdapter(cmd)
        Dim bs As New BindingSource
        Dim dt As New DataTable
        Dim Key As Integer
        Try
            da.Fill(dt)
            bs.DataSource = dt
        Catch ex As Exception
            ' Set before MsgBox, because closing the box raises Activated.
            OmitirActivacion = True
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        ' If Fill failed, bs.DataSource is still Nothing, so the grid is cleared and the
        ' repositioning below is skipped.
        DGVBuscar.DataSource = bs.DataSource
        DGVBuscar.Refresh()
        If KeyBuscar <> 0 AndAlso bs.DataSource IsNot Nothing Then
            ' Find returns the row index of the id, or -1 when the id is absent from the new
            ' results. The grid scrolls only when the id is found.
            Key = bs.Find("IdTCabeza", KeyBuscar)
            bs.Position = Key
            ' Rebinding to the BindingSource, rather than the bare table, lets its Position set
            ' the grid's current row.
            DGVBuscar.DataSource = bs
            If Key >= 0 Then
                DGVBuscar.FirstDisplayedScrollingRowIndex = Key
            End If
        End If
        ' Enabled after every search, even a failed one, after Inicia_campos disabled it at load.
        ButtonEditar.Enabled = True

    End Sub

    Private Sub Imprimir()
        Dim myReportDocument As New ReportDocument
        Dim FormI As New FormInformes
        ' Report files are looked up by name under VELTEVIK_RutaInformes.
        myReportDocument.Load(VELTEVIK_RutaInformes & "\" & "Lis_Tratos.rpt")
        myReportDocument.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
        Dim myTable As CrystalDecisions.CrystalReports.Engine.Table
        Dim myConnectionInfo As New CrystalDecisions.Shared.ConnectionInfo
        ' Each report table gets the application's server, database and credentials. Its Location
        ' is rewritten with the database name and the dbo schema in front, so "X" becomes the
        ' database name followed by ".dbo.X".
        For Each myTable In myReportDocument.Database.Tables
            Dim myTableLogonInfo As TableLogOnInfo = myTable.LogOnInfo
            myConnectionInfo.ServerName = VELTEVIK_Conn_ftp
            myConnectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
            myConnectionInfo.UserID = VELTEVIK_Conn_usuario
            myConnectionInfo.Password = VELTEVIK_Conn_clave
            myTableLogonInfo.ConnectionInfo = myConnectionInfo
            myTable.ApplyLogOnInfo(myTableLogonInfo)
            myTable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            myTable.Location = VELTEVIK_Conn_bdatos & ".dbo." & myTable.Name
        Next
        ' The report receives the same filter values that Buscar sends, read straight from the
        ' controls.
        myReportDocument.SetParameterValue("@cliente", VELTEVIK_Cliente)
        myReportDocument.SetParameterValue("@empresa", VELTEVIK_Empresa)
        myReportDocument.SetParameterValue("@TipoTrato", "Trato")
        myReportDocument.SetParameterValue("@Obra", TxtObra.Text)
        myReportDocument.SetParameterValue("@desde", CStr(DTPDesde.Value))
        myReportDocument.SetParameterValue("@hasta", CStr(DTPHasta.Value))
        myReportDocument.SetParameterValue("@Digita", TxtDigita.Text)
        myReportDocument.SetParameterValue("@Recibe", TxtRecibe.Text)
        myReportDocument.SetParameterValue("@Estado", ComboEstado.Text)
        myReportDocument.SetParameterValue("@EstadoAprobado", ComboEstadoAprobado.Text)
        myReportDocument.SetParameterValue("@Area", TxtArea.Text)
        myReportDocument.SetParameterValue("@Partida", TxtPartida.Text)
        myReportDocument.SetParameterValue("@Recurso", TxtRecurso.Text)
        FormI.CrystalReportViewer1.ReportSource = myReportDocument
        FormI.ShowDialog()
    End Sub

    Private Sub Inicia_campos()
        TxtArea.Text = ""
        TxtPartida.Text = ""
        TxtRecurso.Text = ""
        TxtRecibe.Text = ""
        TxtDigita.Text = ""
        TxtObra.Text = VELTEVIK_Obra
        ' Default start date for the search. Load replaces it right after this method returns.
        DTPDesde.Value = "01/01/2000"
        DTPHasta.Value = VELTEVIK_Fecha
        ComboEstado.Items.Clear()
        ' Index 0 of both combos is a blank entry, which Buscar sends as an empty string.
        ComboEstado.Items.Add("")
        ComboEstado.Items.Add(aEstadoDoc(0))
        ComboEstado.Items.Add(aEstadoDoc(1))
        ComboEstado.Items.Add(aEstadoDoc(2))
        ' Index 1 preselects aEstadoDoc(0), the first real status. The approval combo stays on the
        ' blank entry.
        ComboEstado.SelectedIndex = 1
        ComboEstadoAprobado.Items.Clear()
        ComboEstadoAprobado.Items.Add("")
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(0))
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(1))
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(2))
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(3))
        ComboEstadoAprobado.SelectedIndex = 0
        ButtonEditar.Enabled = False
        ' Full-row, single selection lets Editar read IdTCabeza from the current row without
        ' ambiguity.
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False
        If MOD_AccionActual = "Seleccionar" Then
            ButtonSeleccionar.Visible = True
        Else
            ButtonSeleccionar.Visible = False
        End If
        LabelObra.Text = VELTEVIK_NombreCR.Trim
        For Each Columna As DataGridViewColumn In DGVBuscar.Columns
            ' The header follows VELTEVIK_NombreCR, the same text used for LabelObra.
            If Columna.Name = "Obra" Then Columna.HeaderText = VELTEVIK_NombreCR.Trim
        Next
    End Sub

    Private Sub Inicia_Usuario()
        ' Only the ability to create is restricted. Editing and selecting stay available.
        If Not Valida_Usuario("F11", 2) Then
            ButtonNuevo.Enabled = False
        End If
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim F As New FormAAyuda
        ' Reuses VELTEVIK_LlaveActual to pass this form's name to the help form. xdesde was already
        ' read at load.
        VELTEVIK_LlaveActual = "FormBTrato"
        F.Show()
    End Sub

End Class
