' Searches remuneration header records through a stored procedure, filtered by the text boxes,
' combos and date pickers, and shows them in a grid from which a record can be created, edited,
' picked or printed. The form reads its mode and keys from shared VELTEVIK_ globals at load, and
' passes data to FormERemunera and back to its caller through the same globals. Buscar is the
' single path that loads the grid, and it runs on load, on the search button and whenever the form
' is reactivated. Option Compare Text makes every string comparison here case-insensitive,
' including the mode checks and the column-name match.
Option Compare Text
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Public Class FormBRemunera
    ''' <summary>
    ''' Snapshot of the action requested by the caller; the value "Seleccionar" turns the form into
    ''' a picker that returns a row instead of editing it.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Handed on unchanged as VELTEVIK_LlaveActual2 to every FormERemunera opened from here.
    ''' </summary>
    Public MOD_Desde As String
    ''' <summary>
    ''' IdRemun that Buscar scrolls to after reloading; 0 means no repositioning.
    ''' </summary>
    Public KeyBuscar As Long
    Private OmitirActivated As Boolean
    ''' <summary>
    ''' Runs again each time the form regains focus, except right after a failed search's message
    ''' box, so closing the edit dialog reloads the grid,
    ''' and KeyBuscar brings back the edited row.
    ''' </summary>
    Private Sub FormBRemunera_Activated(sender As System.Object, e As System.EventArgs) Handles Me.Activated
        If OmitirActivated Then
            OmitirActivated = False
            Exit Sub
        End If
        Call Buscar()
    End Sub

    ''' <summary>
    ''' Runs ClearMemory on every close, including the close that returns a picked row.
    ''' </summary>
    Private Sub FormBRemunera_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call ClearMemory()
    End Sub
    Private Sub FormBRemunera_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Copied before anything else runs, because Nuevo and Editar overwrite VELTEVIK_AccionActual
        ' and Inicia_campos reads MOD_AccionActual.
        MOD_AccionActual = VELTEVIK_AccionActual
        MOD_Desde = VELTEVIK_LlaveActual2
        KeyBuscar = 0
        Call Inicia_campos()
        Call Inicia_Usuario()
        ' These helper dates overwrite the fixed defaults that Inicia_campos has just put in both
        ' pickers.
        Dim FechaDesdeText As String = Fechas_Retornar_Desde()
        DTPDesde.Text = FechaDesdeText.ToString
        Dim FechaHastaText As String = Fechas_Retornar_Hasta()
        DTPHasta.Text = FechaHastaText.ToString
        Call Buscar()
        Call Chequea_Existencia_Cuentas()
    End Sub
    Private Sub ButtonEditar_Click(sender As System.Object, e As System.EventArgs) Handles ButtonEditar.Click
        Call Editar("Editar")
    End Sub

    Private Sub ButtonBuscar_Click(sender As System.Object, e As System.EventArgs) Handles ButtonBuscar.Click
        Call Buscar()
    End Sub

    Private Sub ButtonNuevo_Click(sender As System.Object, e As System.EventArgs) Handles ButtonNuevo.Click
        Call Nuevo()
    End Sub

    Private Sub ButtonImprimir_Click(sender As System.Object, e As System.EventArgs) Handles ButtonImprimir.Click
        Call Imprimir()
    End Sub

    Private Sub ButtonSeleccionar_Click(sender As System.Object, e As System.EventArgs) Handles ButtonSeleccionar.Click
        Call Editar("Seleccionar")
    End Sub

    ''' <summary>
    ''' In picker mode a double-click picks the row; otherwise it opens the row for editing.
    ''' </summary>
    Private Sub DGVBuscar_DoubleClick(sender As System.Object, e As System.EventArgs) Handles DGVBuscar.DoubleClick
        If MOD_AccionActual = "Seleccionar" Then
            Call Editar("Seleccionar")
        Else
            Call Editar("Editar")
        End If
    End Sub
    Private Sub Nuevo()
        ' A new record needs an Obra, and VELTEVIK_Obra is also the Obra used to filter the search.
        If VELTEVIK_Obra = "" Then
            MsgBox("Debe seleccionar Obra.")
            Exit Sub
        End If
        Dim Form_DetalleEdita As New FormERemunera

        ' A key of 0 tells the edit dialog there is no existing record; KeyBuscar is left as it
        ' was, so the reload afterwards keeps the last edited row in view.
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = MOD_Desde
        Form_DetalleEdita.ShowDialog()
    End Sub
    ''' <summary>
    ''' Does nothing unless the grid has a current cell that is selected; full-row selection means
    ''' the whole current row is the one read.
    ''' </summary>
    Private Sub Editar(ByVal Param As String)
        Dim Form_DetalleEdita As New FormERemunera
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected = True Then
                If Param = "Editar" Then
                    VELTEVIK_AccionActual = "Editar"
                    VELTEVIK_LlaveActual = DGVBuscar.Rows(DGVBuscar.CurrentCell.RowIndex).Cells("IdRemun").Value
                    VELTEVIK_LlaveActual2 = MOD_Desde
                    ' Stored so that the reload triggered when the dialog closes can find this row
                    ' again.
                    KeyBuscar = DGVBuscar.Rows(DGVBuscar.CurrentCell.RowIndex).Cells("IdRemun").Value
                    Form_DetalleEdita.ShowDialog()
                ElseIf Param = "Seleccionar" Then
                    VELTEVIK_varnum1 = DGVBuscar.Rows(DGVBuscar.CurrentCell.RowIndex).Cells("IdRemun").Value
                    ' The fourth value is the row's difference between SumaReal and Pagado, for
                    ' example 1000 minus 400 gives 600.
                    VELTEVIK_varnum2 = DGVBuscar.Rows(DGVBuscar.CurrentCell.RowIndex).Cells("SumaReal").Value - DGVBuscar.Rows(DGVBuscar.CurrentCell.RowIndex).Cells("Pagado").Value
                    VELTEVIK_varnum3 = DGVBuscar.Rows(DGVBuscar.CurrentCell.RowIndex).Cells("NroDocObra").Value
                    VELTEVIK_varnum4 = DGVBuscar.Rows(DGVBuscar.CurrentCell.RowIndex).Cells("TotalReal").Value

                    ' Closing the form is how the chosen values in VELTEVIK_varnum1 to VELTEVIK_varnum4
                    ' reach the calling screen.
                    Me.Close()

                End If
            End If
        End If
    End Sub
    Private Sub Buscar()
        Call Abre_Coneccion(False)
        Dim cSQL As String = ""
        Dim dt As New DataTable
        Dim da As SqlDataAdapter
        Dim bs As New BindingSource



        ' The parameters are positional in the exec text, so their order must match the
        ' procedure's parameter list.
        cSQL = "exec TORVEREX_RemunCabeza_buscar @Cliente,@Empresa,@NroDocObra,@Obra,@Desde,@Hasta,@EstadoDoc,@EstadoAprobado,@Descripcion"

        da = New SqlDataAdapter(cSQL, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        ' Val reads the leading number of the text, so "12abc" sends 12 and non-numeric text sends
        ' 0.
        da.SelectCommand.Parameters.AddWithValue("@NroDocObra", IIf(Val(TxtNroDocObra.Text) <> 0, Val(TxtNroDocObra.Text), 0))
        da.SelectCommand.Parameters.AddWithValue("@Obra", IIf(ComboObra.Text <> "", ComboObra.Text, ""))
        ' Dates are sent as strings built with the current culture's date format.
        da.SelectCommand.Parameters.AddWithValue("@Desde", IIf(CStr(DTPDesde.Value) <> "", CStr(DTPDesde.Value), ""))
        da.SelectCommand.Parameters.AddWithValue("@Hasta", IIf(CStr(DTPHasta.Value) <> "", CStr(DTPHasta.Value), ""))
        da.SelectCommand.Parameters.AddWithValue("@EstadoDoc", IIf(ComboEstadoDoc.Text <> "", ComboEstadoDoc.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@EstadoAprobado", IIf(ComboEstadoAprobado.Text <> "", ComboEstadoAprobado.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@Descripcion", IIf(TxtDescripcion.Text <> "", TxtDescripcion.Text, ""))

        ' On failure the message box would reactivate the form and rerun this search, so
        ' OmitirActivated suppresses that one reload.
        Try
            da.Fill(dt)
            bs.DataSource = dt
        Catch ex As Exception
            OmitirActivated = True
            MsgBox(ex.ToString)
        End Try

        Call Cierra_Coneccion()
        DGVBuscar.DataSource = bs.DataSource
        DGVBuscar.Refresh()

        ' bs.Find returns -1 when the IdRemun is not in the new result, so the scroll is only
        ' attempted for a real index.
        If KeyBuscar <> 0 Then
            Dim i As Integer = bs.Find("IdRemun", KeyBuscar)
            bs.Position = i
            DGVBuscar.DataSource = bs
            If i >= 0 Then DGVBuscar.FirstDisplayedScrollingRowIndex = i
        End If

        ' Editing is only enabled after a search, since Inicia_campos disables it.
        ButtonEditar.Enabled = True

    End Sub

    ''' <summary>
    ''' Prints the same filters as Buscar through a Crystal report, but passes the dates as DateTime
    ''' values rather than strings.
    ''' </summary>
    Private Sub Imprimir()
        Dim ReportDoc As New ReportDocument
        Dim Form_Informes As New FormInformes

        'Carga Archivo
        ReportDoc.Load(VELTEVIK_RutaInformes + "\" + "Lis_Remunera.rpt")

        'Cargar nuevos datos de coneccion. Se lee i pasan los valores de update del registro leido.
        ReportDoc.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        Dim ReportTable As CrystalDecisions.CrystalReports.Engine.Table
        Dim ConnectionInfo As New CrystalDecisions.Shared.ConnectionInfo()
        Dim TableLogonInfo As CrystalDecisions.Shared.TableLogOnInfo
        ' Each table of the report gets the application's connection and a location qualified as
        ' database.dbo.table, so the report reads from the configured database.
        For Each ReportTable In ReportDoc.Database.Tables
            ConnectionInfo.ServerName = VELTEVIK_Conn_ftp
            ConnectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
            ConnectionInfo.UserID = VELTEVIK_Conn_usuario
            ConnectionInfo.Password = VELTEVIK_Conn_clave
            TableLogonInfo = ReportTable.LogOnInfo
            TableLogonInfo.ConnectionInfo = ConnectionInfo
            ReportTable.ApplyLogOnInfo(TableLogonInfo)
            ReportTable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            ReportTable.Location = VELTEVIK_Conn_bdatos & ".dbo." & ReportTable.Name
        Next ReportTable

        ' SQL
        ReportDoc.SetParameterValue("@cliente", VELTEVIK_Cliente)
        ReportDoc.SetParameterValue("@empresa", VELTEVIK_Empresa)
        ' Non-numeric text prints with document number 0, as in the search.
        ReportDoc.SetParameterValue("@NroDocObra", Val(TxtNroDocObra.Text))
        ReportDoc.SetParameterValue("@Desde", DTPDesde.Value)
        ReportDoc.SetParameterValue("@Hasta", DTPHasta.Value)
        ReportDoc.SetParameterValue("@estadoDoc", ComboEstadoDoc.Text)
        ReportDoc.SetParameterValue("@EstadoAprobado", ComboEstadoAprobado.Text)
        ReportDoc.SetParameterValue("@Obra", ComboObra.Text)
        ReportDoc.SetParameterValue("@Descripcion", TxtDescripcion.Text)

        ' Asign it to CrystalReportViewer1 
        Form_Informes.CrystalReportViewer1.ReportSource = ReportDoc

        ' Show the Form and thus the CrystalReportViewer. 
        Form_Informes.ShowDialog()
        ' ShowDialog blocks, so the report is closed and disposed only after the viewer window is
        ' closed.
        ReportDoc.Close()
        ReportDoc.Dispose()

    End Sub

    ''' <summary>
    ''' Resets every filter and rebuilds the status lists, each with a leading blank entry.
    ''' </summary>
    Private Sub Inicia_campos()
        TxtNroDocObra.Text = 0
        ComboObra.Text = ""
        ComboEstadoDoc.Text = ""
        ComboEstadoAprobado.Text = ""
        TxtDescripcion.Text = ""

        ' Both day-first and month-first readings of this string give 1 January 2000.
        DTPDesde.Value = "01/01/2000"

        DTPHasta.Value = VELTEVIK_Fecha

        ComboEstadoDoc.Items.Clear()
        ComboEstadoDoc.Items.Add("")
        ComboEstadoDoc.Items.Add(aEstadoDoc(0))
        ComboEstadoDoc.Items.Add(aEstadoDoc(1))
        ComboEstadoDoc.Items.Add(aEstadoDoc(2))

        ComboEstadoAprobado.Items.Clear()
        ComboEstadoAprobado.Items.Add("")
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(0))
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(1))
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(2))
        ComboEstadoAprobado.Items.Add(aEstadoAprobado(3))
        ComboEstadoAprobado.SelectedIndex = 0

        ' The Obra combo is bound to the loaded list first, and only then given the current Obra,
        ' so binding does not replace that text.
        Call Llena_Obras()
        ComboObra.Text = VELTEVIK_Obra

        ButtonEditar.Enabled = False

        ' Grilla      
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False

        ' In picker mode the document status filter is fixed to the first status and locked, so
        ' only those records can be picked.
        If MOD_AccionActual = "Seleccionar" Then
            ButtonSeleccionar.Visible = True

            ComboEstadoDoc.Text = aEstadoDoc(0)
            ComboEstadoDoc.Enabled = False
        Else
            ButtonSeleccionar.Visible = False
        End If

        ' COLOCA EL NOMBRE COMERCIAL DE LA OBRA
        LabelObra.Text = VELTEVIK_NombreCR.Trim

        ' The grid column named Obra takes the same label as LabelObra.
        For Each columna As DataGridViewColumn In DGVBuscar.Columns
            If columna.Name = "Obra" Then
                columna.HeaderText = VELTEVIK_NombreCR.Trim
            End If
        Next


    End Sub
    ''' <summary>
    ''' Users who fail this permission check can still search, edit and print, but cannot create
    ''' records.
    ''' </summary>
    Private Sub Inicia_Usuario()
        If Valida_Usuario("F29", 2) = False Then
            ButtonNuevo.Enabled = False
        End If

    End Sub
    Private Sub Llena_Obras()
        Dim dt As New DataSet
        Dim da As SqlDataAdapter
        Dim cSQL As String

        ' Buscar Obras del cliente empresa
        cSQL = "exec TORVEREX_mobras_buscar @Cliente,@Empresa," & "'" & "'" & "," & "'" & "'" & "," & "'" & "Si" & "'"
        ' The last three procedure arguments are fixed in the text, two empty strings and 'Si';
        ' only client and company are bound as parameters.
        Call Abre_Coneccion(False)
        da = New SqlDataAdapter(cSQL, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        Try
            da.Fill(dt, "obras")
            ' ComboObra
            ComboObra.DataSource = dt.Tables("obras")
            ComboObra.DisplayMember = "Obra"
            ComboObra.ValueMember = "Obra"
        Finally
            ' The connection is closed even when the fill fails, but the error itself still
            ' propagates to the caller.
            Call Cierra_Coneccion()
        End Try

    End Sub

    Private Sub ButtonAyuda_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAyuda.Click
        Dim FormAyuda As New FormAAyuda
        ' The help form receives this form's name through VELTEVIK_LlaveActual and is opened
        ' without blocking this form.
        VELTEVIK_LlaveActual = "FormBRemunera"
        FormAyuda.Show()
    End Sub
End Class
