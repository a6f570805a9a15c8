' Lists sales documents for the current client and company, filtered by the controls on the form.
' From the chosen row it either opens FormVentaDocE for editing or hands the row's values back to
' the caller. Load copies the caller's shared values, fills the filters, sets the date range, runs
' the first search and checks accounts. Activated runs the search again each time the form regains
' focus, so changes made in the dialog show on return. Buscar and Imprimir send the same filter
' values, one to a stored procedure feeding the grid and one to a report. Option Compare Text
' makes string checks such as the mode tests ignore case.
Option Compare Text

Imports System.Data.SqlClient

Public Class FormVentaDocB
    Public MOD_AccionActual As String       'Buscar o Seleccionar. Determina de que forma esta activado este formulario
    ''' <summary>
    ''' Id of the document last opened for editing. Buscar uses it to put the cursor back on that
    ''' row after a reload, and 0 means there is no row to restore.
    ''' </summary>
    Public KeyBuscar As Long
    Public widper As Long                       'Idper 
    ''' <summary>
    ''' Document type from the caller. When it is not empty, Inicia_campos preselects it in
    ''' ComboTipoDoc.
    ''' </summary>
    Public xtipodoc As String

    Dim objTipoDoc As New TipoDoc
    ''' <summary>
    ''' Holds the document type list loaded by Inicia_campos. Buscar and Llena_Obras declare their
    ''' own local tables with the same name.
    ''' </summary>
    Dim dt As New DataTable

    ''' <summary>
    ''' Fires on the first show, after Load, and again whenever a dialog opened from here closes, so
    ''' the grid reflects the edits.
    ''' </summary>
    Private Sub FormBCompraDoc_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Buscar()
    End Sub

    Private Sub FormBCompraDoc_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBCompraDoc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The caller passes the mode, the idper and the document type through the shared VELTEVIK_
        ' values. They are read here, before Inicia_campos, which depends on MOD_AccionActual and
        ' xtipodoc.
        MOD_AccionActual = VELTEVIK_AccionActual
        widper = VELTEVIK_LlaveActual2
        xtipodoc = VELTEVIK_LlaveActual3

        ' Reset so that the first search does not try to reposition the grid.
        KeyBuscar = 0

        Inicia_campos()
        Inicia_Usuario()

        ' These replace the default range set in Inicia_campos (01/01/2000 to VELTEVIK_Fecha), so
        ' the first search uses the returned dates.
        Dim t As String = Fechas_Retornar_Desde()
        DTPDesde.Text = t.ToString
        Dim d As String = Fechas_Retornar_Hasta()
        DTPHasta.Text = d.ToString

        Buscar()

        Chequea_Existencia_Cuentas()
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

    ''' <summary>
    ''' Follows the form mode: in Seleccionar mode it returns the row and closes, otherwise it opens
    ''' the editor.
    ''' </summary>
    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        If MOD_AccionActual = "Seleccionar" Then
            Editar("Seleccionar")
        Else
            Editar("Editar")
        End If
    End Sub


#Region "Rutinas"
    Private Sub Nuevo()
        ' With no project in VELTEVIK_Obra, only the message is shown and the dialog is never
        ' opened.
        If VELTEVIK_Obra = "" Then
            MsgBox("Debe seleccionar Obra.")
            Exit Sub
        End If

        Dim f As New FormVentaDocE

        ' This overwrites VELTEVIK_AccionActual. The mode of this form was copied at Load, so it is not
        ' affected.
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0

        ' After the dialog closes, Activated reloads the grid.
        f.ShowDialog()
    End Sub

    Private Sub Editar(ByVal Param As String)
        Dim f As New FormVentaDocE

        ' A current cell must exist and be selected, otherwise neither branch runs. With
        ' FullRowSelect, selecting a cell selects its whole row.
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected Then
                If Param = "Editar" Then
                    VELTEVIK_AccionActual = "Editar"
                    VELTEVIK_LlaveActual = DGVBuscar.Item("IdCabeza", DGVBuscar.CurrentCell.RowIndex).Value
                    ' Remembered so that the search run on reactivation scrolls back to this
                    ' document.
                    KeyBuscar = CLng(DGVBuscar.Item("IdCabeza", DGVBuscar.CurrentCell.RowIndex).Value)
                    f.ShowDialog()
                ElseIf Param = "Seleccionar" Then
                    ' The results go back to the caller in VELTEVIK_varnum1 to VELTEVIK_varnum4: id,
                    ' balance, number and total. If no row is selected, none of them are written.
                    VELTEVIK_varnum1 = CDbl(DGVBuscar.Item("IdCabeza", DGVBuscar.CurrentCell.RowIndex).Value)
                    ' The balance is Suma minus Pagado. For example, Suma 1000 and Pagado 400
                    ' return 600.
                    VELTEVIK_varnum2 = CDbl(DGVBuscar.Item("Suma", DGVBuscar.CurrentCell.RowIndex).Value - DGVBuscar.Item("Pagado", DGVBuscar.CurrentCell.RowIndex).Value)
                    VELTEVIK_varnum3 = CDbl(DGVBuscar.Item("NroDoc", DGVBuscar.CurrentCell.RowIndex).Value)
                    VELTEVIK_varnum4 = CDbl(DGVBuscar.Item("Total", DGVBuscar.CurrentCell.RowIndex).Value)
                    Me.Close()
                End If
            End If
        End If
    End Sub

    Private Sub Buscar()
        Abre_Coneccion(False)
        Dim q As String

        ' The exec string passes its arguments by position, so this order must match the
        ' procedure's parameter order. The @ names only link each slot to its AddWithValue call.
        q = "exec TORVEREX_VentaDocCabeza_buscar2 @Cliente,@Empresa,@NroDoc,@Obra,@Desde,@Hasta,@Solicita,@Nombre,@EstadoDoc,@EstadoAprobado,@Descripcion,@TipoDoc,@IdPer"

        Dim da As New SqlDataAdapter(q, conn)

        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")

        ' Val turns the text into a number, so "abc" becomes 0 and "12abc" becomes 12. @NroDoc is
        ' therefore always numeric.
        da.SelectCommand.Parameters.AddWithValue("@NroDoc", IIf(Val(TxtNroDoc.Text) <> 0, Val(TxtNroDoc.Text), 0))

        da.SelectCommand.Parameters.AddWithValue("@Obra", IIf(ComboObra.Text <> "", ComboObra.Text, ""))

        ' DTPDesde.Value always holds a date, so CStr never gives "". The date goes as text in the
        ' current culture's format.
        da.SelectCommand.Parameters.AddWithValue("@Desde", IIf(CStr(DTPDesde.Value) <> "", CStr(DTPDesde.Value), ""))
        da.SelectCommand.Parameters.AddWithValue("@Hasta", IIf(CStr(DTPHasta.Value) <> "", CStr(DTPHasta.Value), ""))

        da.SelectCommand.Parameters.AddWithValue("@Solicita", IIf(TxtSolicita.Text <> "", TxtSolicita.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@Nombre", IIf(TxtNombre.Text <> "", TxtNombre.Text, ""))

        da.SelectCommand.Parameters.AddWithValue("@EstadoDoc", IIf(ComboEstadoDoc.Text <> "", ComboEstadoDoc.Text, ""))
        da.SelectCommand.Parameters.AddWithValue("@EstadoAprobado", IIf(ComboEstadoAprobado.Text <> "", ComboEstadoAprobado.Text, ""))

        da.SelectCommand.Parameters.AddWithValue("@Descripcion", IIf(TxtDescripcion.Text <> "", TxtDescripcion.Text, ""))

        da.SelectCommand.Parameters.AddWithValue("@TipoDoc", IIf(ComboTipoDoc.Text <> "", ComboTipoDoc.Text, ""))

        da.SelectCommand.Parameters.AddWithValue("@IdPer", IIf(widper <> 0, widper, 0))

        Dim bs As New BindingSource()
        Dim dt As New DataTable
        ' If Fill fails, the exception text is shown and bs.DataSource stays unset, so the grid is
        ' bound to nothing and shows no rows.
        Try
            da.Fill(dt)
            bs.DataSource = dt
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' Reached whether or not Fill succeeded, because the Catch absorbs the exception.
        Cierra_Coneccion()


        ' The grid binds to the table itself. It is rebound to the BindingSource only when a row
        ' must be restored, since Position then selects the current row.
        DGVBuscar.DataSource = bs.DataSource
        DGVBuscar.Refresh()

        If KeyBuscar <> 0 Then
            ' Find returns -1 when the id is not in the new results, for example when it is
            ' filtered out. In that case the scroll is skipped.
            Dim ix As Integer = bs.Find("IdCabeza", KeyBuscar)
            bs.Position = ix
            DGVBuscar.DataSource = bs

            If ix >= 0 Then DGVBuscar.FirstDisplayedScrollingRowIndex = ix
        End If

        ' Inicia_campos disables this button, so it becomes usable only once a search has run.
        ButtonEditar.Enabled = True
    End Sub

    Private Sub Imprimir()
        Dim rptRep As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim FormRep As New FormInformes

        rptRep.Load(VELTEVIK_RutaInformes & "\Lis_DocumentoVenta.rpt") ' nombre del informe

        rptRep.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        Dim ConInfo As CrystalDecisions.Shared.ConnectionInfo = New CrystalDecisions.Shared.ConnectionInfo()
        ' Every table gets the same server, database and login. Location is rewritten to
        ' database.dbo.table so the report reads from the configured database.
        For Each tables As CrystalDecisions.CrystalReports.Engine.Table In rptRep.Database.Tables
            ConInfo.ServerName = VELTEVIK_Conn_ftp  'ip del servidor
            ConInfo.DatabaseName = VELTEVIK_Conn_bdatos 'nombre de la base
            ConInfo.UserID = VELTEVIK_Conn_usuario  'usuario
            ConInfo.Password = VELTEVIK_Conn_clave ' clave

            Dim TableLogInfo As CrystalDecisions.Shared.TableLogOnInfo = tables.LogOnInfo
            TableLogInfo.ConnectionInfo = ConInfo
            tables.ApplyLogOnInfo(TableLogInfo)
            tables.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            tables.Location = VELTEVIK_Conn_bdatos & ".dbo." & tables.Name

        Next

        rptRep.SetParameterValue("@cliente", VELTEVIK_Cliente) ' nombre prametrod del informe
        rptRep.SetParameterValue("@empresa", VELTEVIK_Empresa)

        ' The values mirror those sent by Buscar but without IIf. TxtNombre goes to the report's
        ' @Proveedor.
        rptRep.SetParameterValue("@NroDoc", Val(TxtNroDoc.Text))
        rptRep.SetParameterValue("@Obra", ComboObra.Text)

        rptRep.SetParameterValue("@Desde", CStr(DTPDesde.Value))
        rptRep.SetParameterValue("@Hasta", CStr(DTPHasta.Value))

        rptRep.SetParameterValue("@Solicita", TxtSolicita.Text)
        rptRep.SetParameterValue("@Proveedor", TxtNombre.Text)
        rptRep.SetParameterValue("@estadoDoc", ComboEstadoDoc.Text)
        rptRep.SetParameterValue("@EstadoAprobado", ComboEstadoAprobado.Text)
        rptRep.SetParameterValue("@Descripcion", TxtDescripcion.Text)
        rptRep.SetParameterValue("@TipoDoc", ComboTipoDoc.Text)
        rptRep.SetParameterValue("@IdPer", IIf(widper <> 0, widper, 0))

        FormRep.CrystalReportViewer1.ReportSource = rptRep
        ' ShowDialog blocks until the viewer closes. Only then are the viewer and the report
        ' disposed.
        FormRep.ShowDialog()
        FormRep.Dispose()
        rptRep.Close()
        rptRep.Dispose()
    End Sub

    Private Sub Inicia_campos()
        TxtNroDoc.Text = 0
        TxtNombre.Text = ""
        TxtSolicita.Text = ""
        ComboObra.Text = ""
        ComboEstadoDoc.Text = "En digitacion"
        ComboEstadoAprobado.Text = ""
        TxtDescripcion.Text = ""

        DTPDesde.Value = CDate("01/01/2000")
        DTPHasta.Value = VELTEVIK_Fecha

        ' Document types for VELTEVIK_Pais and "Ventas". The empty first item lets the type filter
        ' be left blank, which Buscar sends as an empty string.
        dt = TipoDoc_Buscar(VELTEVIK_Pais, "Ventas")

        ComboTipoDoc.Items.Clear()
        ComboTipoDoc.Items.Add("")
        For Each row As DataRow In dt.Rows
            ComboTipoDoc.Items.Add(row("TipoDoc"))
        Next
        ComboTipoDoc.Text = ""
        If xtipodoc <> "" Then
            ComboTipoDoc.Text = xtipodoc
        End If

        ComboEstadoDoc.Items.Clear()
        ComboEstadoDoc.Items.Add("")
        ' Entries 0 to 2 of aEstadoDoc and 0 to 3 of aEstadoAprobado are offered, each after an
        ' empty choice.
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


        Llena_Obras()
        ' Set after binding, because assigning DataSource resets the text. The combo is disabled
        ' in the designer, so the project stays VELTEVIK_Obra.
        ComboObra.Text = VELTEVIK_Obra

        ButtonEditar.Enabled = False
        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False

        ' In Seleccionar mode the state filter is fixed to aEstadoDoc(1), replacing the "En
        ' digitacion" default, and cannot be changed.
        If MOD_AccionActual = "Seleccionar" Then
            ButtonSeleccionar.Visible = True
            ComboEstadoDoc.Text = aEstadoDoc(1)
            ComboEstadoDoc.Enabled = False
        Else
            ButtonSeleccionar.Visible = False
        End If

        ' The project label and grid column take their caption from VELTEVIK_NombreCR.
        LabelObra.Text = VELTEVIK_NombreCR.Trim
        For Each col As DataGridViewColumn In DGVBuscar.Columns
            If col.Name = "Obra" Then
                col.HeaderText = VELTEVIK_NombreCR.Trim
            End If
        Next


    End Sub

    Private Sub Inicia_Usuario()


        ' Only the Nuevo button depends on this check. Editing and selecting stay available when
        ' Valida_Usuario returns False for "V2" and 2.
        If Not Valida_Usuario("V2", 2) Then
            ButtonNuevo.Enabled = False
        End If

    End Sub

    Private Sub Llena_Obras()
        Dim da As SqlDataAdapter
        Dim dt As New DataSet
        Dim q As String

        Abre_Coneccion(False)

        ' Client and company are parameters. The other three arguments are fixed in the string:
        ' two empty strings and "Si".
        q = "exec TORVEREX_mobras_buscar @Cliente,@Empresa,'','','" & "Si" & "'"
        da = New SqlDataAdapter(q, conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        ' There is no Catch, so the connection is closed but any error still propagates into
        ' Inicia_campos and Load.
        Try
            da.Fill(dt, "obras")
        Finally
            Cierra_Coneccion()
        End Try

        ComboObra.DataSource = dt.Tables("obras")
        ComboObra.DisplayMember = "Obra"
        ComboObra.ValueMember = "Obra"


    End Sub
#End Region

End Class
