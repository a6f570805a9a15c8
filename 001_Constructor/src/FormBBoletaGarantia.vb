' Lets the user filter and list the records returned by the ContBoletaGarantia_Buscar procedure,
' open a selected record or a new one in FormEBoletaGarantia, export the grid and print a Crystal
' report. On load, the two filter combos are filled first, and then Buscar runs, because Buscar
' reads their SelectedIndex to decide which filters apply. The current client and company come
' from the shared VELTEVIK_ variables. The edit form is given its mode and key through shared
' variables set before it opens. Option Compare Text makes string comparisons here
' case-insensitive, such as Param = "Editar".
Option Compare Text

Public Class FormBBoletaGarantia

    Private Sub FormBBoletaGarantia_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dtpfechaemisiondesde.Value = DateSerial(Year(Date.Now), Month(Date.Now), 1)
        Call Iniciar_Campos()
        Dim Desde As String = Fechas_Retornar_Desde()
        dtpfechaemisiondesde.Text = Desde.ToString
        Dim hasta As String = Fechas_Retornar_Hasta()
        dtpfechaemisionhasta.Text = hasta.ToString
        Call Buscar()
        ' Each button's Enabled state is whatever Valida_Usuario returns for the given arguments.
        ButtonNuevo.Enabled = Valida_Usuario("H45", 2)
        ButtonEditar.Enabled = Valida_Usuario("H45", 3)
    End Sub
    Private Sub Llena_Banco()
        Dim sql As String
        Dim DS As New DataSet
        sql = "select Nombre from mglosas1 where tipo=1 and cliente=@cliente and empresa=@empresa"
        Abre_Coneccion(False)
        Try
        Dim DA1 As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(sql, Conn)
        ' If() turns a Nothing global into an empty string, so the parameter always carries a
        ' value.
        DA1.SelectCommand.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        DA1.SelectCommand.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        DA1.Fill(DS, "personal")

        Dim DT As New DataTable
        DT.Columns.Add("Nombre")
        DT.Columns.Add("CodNombre")
        DT.Rows.Add("--Todos--", "--Todos--")
        For Each ROW As DataRow In DS.Tables("personal").Rows
            DT.Rows.Add(CStr(ROW("Nombre")), CStr(ROW("Nombre")))
        Next

        ' DataSource is cleared before Items.Clear because WinForms throws if Items is changed
        ' while a DataSource is bound.
        ComboBancoEmisor.DataSource = Nothing
        ComboBancoEmisor.Items.Clear()
        ComboBancoEmisor.DataSource = DT
        ComboBancoEmisor.DisplayMember = "Nombre"
        ComboBancoEmisor.ValueMember = "CodNombre"
        Finally
            Cierra_Coneccion()
        End Try
    End Sub

    ''' <summary>
    ''' Llena_Banco opens and closes its own connection before this method opens another. Any error
    ''' while loading the result combo is shown in a message box, and the connection is still closed
    ''' after the Try block.
    ''' </summary>
    Private Sub Iniciar_Campos()
        Dim dts As DataSet = New DataSet

        Llena_Banco()
        Abre_Coneccion(False)
        Try
        Dim DA As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter("exec TORVEREX_mcresultados_buscar2 @cliente,@empresa,'Si',''", Conn)
        DA.SelectCommand.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        DA.SelectCommand.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        DA.Fill(dts, "Glosas")
        Dim DT As DataTable
            DT = New DataTable
            DT.Columns.Add("CResultado")
            DT.Columns.Add("codCResultado")
            DT.Rows.Add("--Todos--", "--Todos--")
            For Each row As DataRow In dts.Tables("Glosas").Rows
                DT.Rows.Add(CStr(row("CResultado")), CStr(row("CResultado")))
            Next

            ComboCResultado.DataSource = Nothing
            ComboCResultado.Items.Clear()
            ComboCResultado.DataSource = DT
            ComboCResultado.DisplayMember = "CResultado"
            ComboCResultado.ValueMember = "codCResultado"
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Cierra_Coneccion()
    End Sub

    Private Sub ButtonNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuevo.Click
        Call Nuevo()
    End Sub
    ''' <summary>
    ''' The mode "Nuevo" and key 0 are set before the dialog opens. The grid is re-queried after the
    ''' dialog closes, whatever the user did.
    ''' </summary>
    Private Sub Nuevo()
        Dim Formi As FormEBoletaGarantia = New FormEBoletaGarantia
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        Formi.ShowDialog()
        Call Buscar()
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
    End Sub

    ''' <summary>
    ''' The grid's data source is copied to Grilla1, and Grilla1 is what the exporter writes. An
    ''' empty file name after the dialog means the user cancelled, so nothing is written.
    ''' </summary>
    Private Sub ExportarExcel()
        If DGVBuscar.Rows.Count <> 0 Then
            Grilla1.DataSource = DGVBuscar.DataSource
            SaveFile.FileName = ""
            SaveFile.ShowDialog()
            If SaveFile.FileName <> "" Then
                Exportador.Export(Grilla1, SaveFile.FileName)
                MessageBox.Show("Exportacion completa", "Priririx", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            MessageBox.Show("No hay registros para poder exportar", "Priririx", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        Call Buscar()
    End Sub

    Private Sub Buscar()
        Dim sql As String
        ' The connection opens before the Try block, so an exception before Fill would skip
        ' Cierra_Coneccion.
        Abre_Coneccion(False)
        Dim bol As String
        Dim rut As String
        Dim razonsoc As String
        Dim CRes As String
        Dim banco As String

        bol = ""
        If TxtNBoleta.Text <> String.Empty Then
            bol = TxtNBoleta.Text
        End If
        rut = ""
        If txtRut.Text <> String.Empty Then
            rut = txtRut.Text
        End If
        razonsoc = ""
        If txtRazonSocial.Text <> String.Empty Then
            razonsoc = txtRazonSocial.Text
        End If
        CRes = ""
        If ComboCResultado.SelectedIndex <> 0 Then
            CRes = ComboCResultado.Text
        End If
        banco = ""
        If ComboBancoEmisor.SelectedIndex <> 0 Then
            banco = ComboBancoEmisor.Text
        End If
        sql = "exec ContBoletaGarantia_Buscar @cliente ,@empresa ,@boleta,@rut,@razonsocial,@cresultado,@banco,@desde,@hasta"
        Dim DBuscar As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(sql, Conn)
        DBuscar.SelectCommand.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        DBuscar.SelectCommand.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        DBuscar.SelectCommand.Parameters.AddWithValue("@boleta", bol)
        DBuscar.SelectCommand.Parameters.AddWithValue("@rut", rut)
        DBuscar.SelectCommand.Parameters.AddWithValue("@razonsocial", razonsoc)
        DBuscar.SelectCommand.Parameters.AddWithValue("@cresultado", CRes)
        DBuscar.SelectCommand.Parameters.AddWithValue("@banco", banco)
        ' Dates are sent as short date strings, so their format follows the current culture.
        DBuscar.SelectCommand.Parameters.AddWithValue("@desde", dtpfechaemisiondesde.Value.ToShortDateString)
        DBuscar.SelectCommand.Parameters.AddWithValue("@hasta", dtpfechaemisionhasta.Value.ToShortDateString)
        Dim BS As BindingSource = New BindingSource
        Dim DT As DataTable = New DataTable
        Try
            DGVBuscar.ReadOnly = True
            DGVBuscar.AllowUserToAddRows = False
            DBuscar.Fill(DT)
            BS.DataSource = DT

            DGVBuscar.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        Catch ex As Exception
            MsgBox(ex.ToString)
            ButtonEditar.Enabled = False
        End Try
        Cierra_Coneccion()
        ' The grid is bound to the DataTable itself, not to the BindingSource wrapper.
        DGVBuscar.DataSource = BS.DataSource
        DGVBuscar.Refresh()
    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Call Editar("Editar")
    End Sub
    ''' <summary>
    ''' Nothing happens unless the current cell exists and is selected. The key is read from the
    ''' "id" column of that cell's row. Buscar runs in every case.
    ''' </summary>
    Private Sub Editar(ByVal Param As String)
        Dim FormI As FormEBoletaGarantia = New FormEBoletaGarantia
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected = True Then
                If Param = "Editar" Then
                    VELTEVIK_AccionActual = "Editar"
                    ' The hidden id column holds the key. It is stored both in VELTEVIK_LlaveActual and
                    ' as text in KeyBuscar.
                    VELTEVIK_LlaveActual = DGVBuscar.Item("id", DGVBuscar.CurrentCell.RowIndex).Value
                    KeyBuscar = CStr(DGVBuscar.Item("id", DGVBuscar.CurrentCell.RowIndex).Value)
                    FormI.ShowDialog()
                End If

            End If
        End If
        Call Buscar()
    End Sub

    Private Sub ButtonExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExportar.Click
        Call ExportarExcel()
    End Sub

    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Call Imprimir()
    End Sub
    ''' <summary>
    ''' Loads Lis_Boletas.rpt from the report folder and points each table at the configured server
    ''' and database. It passes the client and company as parameters and shows the report modally.
    ''' The report is closed and disposed only after the viewer returns.
    ''' </summary>
    Private Sub Imprimir()
        Dim myreport As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim Fi As FormInformes = New FormInformes

        myreport.Load(VELTEVIK_RutaInformes & "\Lis_Boletas.rpt")
        myreport.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
        Dim conInfo As New CrystalDecisions.Shared.ConnectionInfo
        Dim logonInfo As CrystalDecisions.Shared.TableLogOnInfo
        For Each table As CrystalDecisions.CrystalReports.Engine.Table In myreport.Database.Tables
            conInfo.ServerName = VELTEVIK_Conn_ftp
            conInfo.DatabaseName = VELTEVIK_Conn_bdatos
            conInfo.UserID = VELTEVIK_Conn_usuario
            conInfo.Password = VELTEVIK_Conn_clave
            logonInfo = table.LogOnInfo
            logonInfo.ConnectionInfo = conInfo
            table.ApplyLogOnInfo(logonInfo)
            table.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            ' Each table is re-pointed to database.dbo.table, so the report reads from the
            ' configured database.
            table.Location = VELTEVIK_Conn_bdatos & ".dbo." & table.Name
        Next
        myreport.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        myreport.SetParameterValue("@empresa", VELTEVIK_Empresa)

        Fi.CrystalReportViewer1.ReportSource = myreport
        Fi.ShowDialog()
        myreport.Close()
        myreport.Dispose()
    End Sub

    ''' <summary>
    ''' Runs for every formatted cell but colors the whole row by fvencimiento. Rows at or past that
    ''' date turn red. Rows due within the next 7 days turn green; for example, a date 3 days ahead
    ''' passes both tests. A date 10 days ahead gets no color from this handler.
    ''' </summary>
    Private Sub DGVBuscar_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVBuscar.CellFormatting
        Dim row As DataGridViewRow = DGVBuscar.Rows(e.RowIndex)
        Dim fecha As Date = Convert.ToDateTime(row.Cells("fvencimiento").Value)
        If Date.Now >= fecha Then
            row.DefaultCellStyle.BackColor = Color.Red
        ElseIf Date.Now < fecha And Date.Now.AddDays(7) > fecha Then
            row.DefaultCellStyle.BackColor = Color.Green
        End If
    End Sub
    ''' <summary>
    ''' Holds the text form of the key selected in Editar, alongside VELTEVIK_LlaveActual.
    ''' </summary>
    Public KeyBuscar As String

End Class
