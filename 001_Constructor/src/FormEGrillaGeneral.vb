' A search form that lists consumption rows for the current client, company and work (obra), all
' read from shared globals. Buscar runs one stored procedure and binds the resulting table to both
' the visible grid and the hidden Grilla1. The area/partida help button fetches the work's budget
' id and opens a lookup form that hands its choice back through globals. The chosen values then
' fill the text boxes that filter the two Crystal reports. Option Compare Text makes string
' comparisons here, such as the "Seleccionar" test, case-insensitive.
Option Compare Text

Partial Public Class FormEGrillaGeneral
    ''' <summary>
    ''' Decides whether a grid double-click selects or edits. It is read only by the double-click
    ''' handler.
    ''' </summary>
    Public MOD_AccionActual As String
    ''' <summary>
    ''' When non-empty, Buscar looks up this IdConsumo after refreshing and scrolls back to that
    ''' row. An empty value skips the repositioning.
    ''' </summary>
    Public KeyBuscar As String

    '----------------------------------------------------------------------------------------------
    'Rutinas Formulario
    '----------------------------------------------------------------------------------------------
    Private Sub FormGObraConsumos_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
    End Sub
    Private Sub FormGObraConsumos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ClearMemory()
    End Sub
    Private Sub FormGObraConsumos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The global action is copied once at load. Later changes to VELTEVIK_AccionActual, such as the
        ' lookup at 891 setting it, do not change how this form's double-click behaves.
        MOD_AccionActual = VELTEVIK_AccionActual
        ' Clearing the key means the first search does not try to restore a previous row.
        KeyBuscar = ""
        Inicia_campos() 'inicia campos
        Inicia_Usuario()    'inicia datos usuario
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Editar("Editar")
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Buscar()

    End Sub

    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Imprimir(2)

    End Sub

    Private Sub ButtonImprimir1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir1.Click
        Imprimir(1)
    End Sub

    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
        ' Because of Option Compare Text, any casing of "Seleccionar" takes the select branch.
        If MOD_AccionActual = "Seleccionar" Then
            Editar("Seleccionar")
        Else
            Editar("Editar")
        End If
    End Sub

    '----------------------------------------------------------------------------------------------
    'Rutinas Formulario Foco
    '----------------------------------------------------------------------------------------------
    Private Sub Editar(ByVal Param As String)

    End Sub

    Private Sub Buscar()
        'Busca nuevamente y refresca datos del datagridview
        DGVBuscar.Visible = True
        Grilla1.Visible = False

        Me.Cursor = Cursors.WaitCursor
        Abre_Coneccion(False)
        Dim Sql As String = "exec TORVEREX_obraconsumos_VerDesalineados @cliente,@empresa,@obra"

        ' Crear el adaptador
        Dim da As New SqlClient.SqlDataAdapter(Sql, Conn)
        ' A global that is Nothing is sent as an empty string, so each of the three parameters
        ' always carries a value.
        da.SelectCommand.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        da.SelectCommand.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        da.SelectCommand.Parameters.AddWithValue("@obra", If(VELTEVIK_Obra, ""))

        ' Construir el DataSource del DataGridView
        Dim bs As New BindingSource
        Dim dt As New DataTable
        ' If Fill fails, the error is shown and the grids bind to the empty table. The connection
        ' is still closed and the cursor reset, because those steps follow the Try block.
        Try
            ' Llenar el DataTable
            da.Fill(dt)

            ' Conectar el DataGridView
            bs.DataSource = dt
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
        Me.Cursor = Cursors.Default

        ' Both grids share one DataTable, so the exported rows always match the displayed search.
        DGVBuscar.DataSource = bs.DataSource
        Grilla1.DataSource = bs.DataSource
        DGVBuscar.Refresh()
        If KeyBuscar <> "" Then
            'Ubica en el mismo lugar anterior
            Dim ith As Integer = bs.Find("IdConsumo", KeyBuscar)
            bs.Position = ith
            DGVBuscar.DataSource = bs
            If ith >= 0 Then DGVBuscar.FirstDisplayedScrollingRowIndex = ith
        End If

        ' Editing stays disabled from load until the first search has bound data.
        ButtonEditar.Enabled = True

    End Sub

    Private Sub Imprimir(ByVal n As Integer)
        Dim Rpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim rform As New FormInformes

        ' ButtonImprimir1 passes 1 for the AP report. Any other value, such as the 2 from
        ' ButtonImprimir, loads the APR report.
        If n = 1 Then
            Rpt.Load(VELTEVIK_RutaInformes & "\Inf_ObraConsumosAP.rpt")
        Else
            Rpt.Load(VELTEVIK_RutaInformes & "\Inf_ObraConsumosAPR.rpt")
        End If
        Rpt.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
        Dim Tabla As CrystalDecisions.CrystalReports.Engine.Table
        Dim Coneccion As New CrystalDecisions.Shared.ConnectionInfo
        Dim InfoTabla As CrystalDecisions.Shared.TableLogOnInfo
        ' Each report table is repointed to the configured server and credentials. Its location
        ' gets the database prefix, so table T in database D becomes "D.dbo.T".
        For Each Tabla In Rpt.Database.Tables
            With Coneccion
                .ServerName = VELTEVIK_Conn_ftp
                .DatabaseName = VELTEVIK_Conn_bdatos
                .UserID = VELTEVIK_Conn_usuario
                .Password = VELTEVIK_Conn_clave
            End With
            InfoTabla = Tabla.LogOnInfo
            InfoTabla.ConnectionInfo = Coneccion
            Tabla.ApplyLogOnInfo(InfoTabla)
            Tabla.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            Tabla.Location = VELTEVIK_Conn_bdatos & ".dbo." & Tabla.Name
        Next

        'Asigna Parámetros
        Rpt.SetParameterValue("@cliente", VELTEVIK_Cliente)
        Rpt.SetParameterValue("@empresa", VELTEVIK_Empresa)
        Rpt.SetParameterValue("@obra", VELTEVIK_Obra)

        ' The filters come straight from the text boxes, filled by the help button or typed by
        ' hand. An empty box sends an empty string.
        Rpt.SetParameterValue("@CodigoArea", TxtCodigoArea.Text)
        Rpt.SetParameterValue("@Partida", TxtPartida.Text)
        Rpt.SetParameterValue("@IdRec", TxtIdRec.Text)

        rform.CrystalReportViewer1.ReportSource = Rpt
        ' ShowDialog blocks, so the viewer and report are released only after the user closes the
        ' viewer.
        rform.ShowDialog()
        rform.Dispose()
        Rpt.Close()
        Rpt.Dispose()

    End Sub

    Private Sub Inicia_campos()
        'INICIA CAMPOS 
        TxtObra.Text = VELTEVIK_Obra
        TxtCodigoArea.Text = ""
        TxtPartida.Text = ""
        TxtIdRec.Text = ""

        ButtonEditar.Enabled = False
        DGVBuscar.Visible = True
        Grilla1.Visible = False


        DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVBuscar.MultiSelect = False

        ' The work's CR name labels the form and, below, becomes the header of any grid column
        ' named "Obra".
        LabelObra.Text = VELTEVIK_NombreCR.Trim

        'Pone el nombre al CR
        Dim columna As DataGridViewColumn
        For Each columna In Me.DGVBuscar.Columns
            If columna.Name = "Obra" Then
                columna.HeaderText = VELTEVIK_NombreCR.Trim  'nombre CR
            End If
        Next
    End Sub

    Private Sub Inicia_Usuario()
        'INICIA CAMPOS USUARIO SEGUN PERFILES DE CADA CAMPO

    End Sub

    Private Sub ButtonAyudaAreaPartida_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaAreaPartida.Click
        'AYUDA AREAS Y PARTIDAS DE UNA OBRA
        Dim form As New FormBAreaPartidaRec2
        Abre_Coneccion(False)
        Dim cmd As New SqlClient.SqlCommand
        Dim dr As SqlClient.SqlDataReader
        'Obtiene parametro global de la OBRA : ID PRESUPUESTO
        cmd.CommandText = "exec TORVEREX_mobras_Editar @cliente,@empresa,@obra"
        cmd.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        cmd.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        cmd.Parameters.AddWithValue("@obra", If(VELTEVIK_Obra, ""))
        cmd.Connection = Conn
        dr = cmd.ExecuteReader
        Dim iPres As Long
        If dr.Read() Then
            ' Only the first returned row is used. A DBNull IdPptoTrabajo becomes budget id 0.
            iPres = IIf(System.DBNull.Value.Equals(dr("IdPptoTrabajo")), 0, dr("IdPptoTrabajo"))
            dr.Close()
            Cierra_Coneccion()
        Else
            ' With no matching work, the lookup form is never opened and the text boxes keep their
            ' values.
            iPres = 0
            dr.Close()
            Cierra_Coneccion()
            MsgBox("No encontro Obra.")
            Exit Sub
        End If

        ' The lookup form returns its choice through these globals. Area, partida and resource are blanked
        ' first so an earlier selection is not read back as this one.
        VELTEVIK_varstr1 = ""        'Codigo de Area
        VELTEVIK_varstr2 = ""        'Partida
        VELTEVIK_varstr3 = ""        'Recurso
        VELTEVIK_varnum1 = 0         'Cantidad

        ' The lookup receives the budget id and the "Seleccionar" action through globals. This
        ' changes the global action but not this form's MOD_AccionActual.
        VELTEVIK_LlaveActual = iPres 'Id Presupuesto
        VELTEVIK_AccionActual = "Seleccionar"
        form.ShowDialog()
        ' Values are read after the dialog closes. If nothing was chosen, the blanked globals
        ' leave the three fields empty.
        TxtCodigoArea.Text = VELTEVIK_varstr1
        TxtPartida.Text = VELTEVIK_varstr2
        TxtIdRec.Text = VELTEVIK_varstr3

        'chequeo si puede imputar en partida (minuto cero)
        If CHEQUEA_ASIGNA_PARTIDAS(iPres, TxtPartida.Text) = False Then
            MsgBox("Partida Cerrada para consumos. No se puede imputar.")
            TxtCodigoArea.Text = ""
            TxtPartida.Text = ""
            TxtIdRec.Text = ""

        End If

    End Sub

    Private Sub ButtonExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExportar.Click
        ' Resetting FileName means a cancelled dialog leaves it empty, which skips the export.
        SaveFile.FileName = ""
        SaveFile.ShowDialog()
        If SaveFile.FileName <> "" Then
            ' The hidden Grilla1 is exported, and it holds the same rows as the visible grid.
            Exportador.Export(Me.Grilla1, SaveFile.FileName)
            MsgBox("Exportacion completa")
        End If

    End Sub

End Class
