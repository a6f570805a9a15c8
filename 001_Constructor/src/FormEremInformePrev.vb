Option Compare Text
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared


Public Class FormEremInformePrev
    'PARAMETROS RECIBIDOS DESDE EL PRINCIPAL
    Public MOD_AccionActual As String
    Public MOD_LlaveActual
    Private Sub FormEPeriodos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close of the form, whichever way it is closed.
        Call ClearMemory()
    End Sub
    ''' <summary>
    ''' The action is copied from the shared value first, then the combos are filled, and only then
    ''' are the year and month combos enabled.
    ''' </summary>
    Private Sub FormEPeriodos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        Call Inicia_campos()
        Call Llena_Campos()
        Call Llena_Centroresultado()
        Call Activa_Campos(1)
    End Sub
    Private Sub Inicia_campos()
        TxtCliente.Text = VELTEVIK_Cliente
        TxtEmpresa.Text = VELTEVIK_Empresa
        ComboAno.Text = ""
        ComboMes.Text = ""
        ComboEstadoPeriodo.Text = ""
        ComboAno.Items.Clear()
        ComboAno.Items.Add("2010")
        ComboAno.Items.Add("2011")
        ComboAno.Items.Add("2012")
        ComboAno.Items.Add("2013")
        ComboAno.Items.Add("2014")
        ComboAno.Items.Add("2015")
        ComboAno.Items.Add("2016")
        ComboAno.Items.Add("2017")
        ComboAno.Items.Add("2018")
        ComboAno.Items.Add("2019")
        ComboAno.Items.Add("2020")
        ' Year returns a number that becomes the combo text, e.g. 2015 gives "2015", which is one
        ' of the items added above.
        ComboAno.Text = Year(VELTEVIK_Fecha)
        ComboMes.Items.Clear()
        ComboMes.Items.Add("01")
        ComboMes.Items.Add("02")
        ComboMes.Items.Add("03")
        ComboMes.Items.Add("04")
        ComboMes.Items.Add("05")
        ComboMes.Items.Add("06")
        ComboMes.Items.Add("07")
        ComboMes.Items.Add("08")
        ComboMes.Items.Add("09")
        ComboMes.Items.Add("10")
        ComboMes.Items.Add("11")
        ComboMes.Items.Add("12")
        ' Month returns a number, so March gives the text "3" rather than the item "03"; this text
        ' is what both report paths pass as @mes.
        ComboMes.Text = Month(VELTEVIK_Fecha)
        ComboEstadoPeriodo.Items.Clear()
        ComboEstadoPeriodo.Items.Add("")
        ComboEstadoPeriodo.Items.Add(aEstadoPeriodo(0))
        ComboEstadoPeriodo.Items.Add(aEstadoPeriodo(1))
        ' Index 0 is the blank entry, so this preselects the first aEstadoPeriodo value.
        ComboEstadoPeriodo.SelectedIndex = 1
    End Sub
    Private Sub Activa_Campos(ByVal n As Integer)
        If n = 1 Then
            ComboAno.Enabled = True
            ComboMes.Enabled = True
        End If
        ' Because of Option Compare Text this test ignores case; for any other client the export
        ' button is hidden, so only the print path stays reachable.
        If VELTEVIK_Cliente <> "auraclte" Then
            ButtonExportar.Visible = False
        End If
    End Sub
    Private Sub Llena_Campos()
    End Sub
    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        Call imprimir()
    End Sub
    Private Sub imprimir()
        If ComboCResultado.Text = "Todos" Then
            ComboCResultado.Text = ""
        End If
        Dim rep As New ReportDocument
        Dim frm As New FormInformes
        Try
            rep.Load(VELTEVIK_RutaInformes & "\Rem_AnalisisPrev.rpt")
            rep.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
            Dim myConnectionInfo As New ConnectionInfo()
            Dim MyTableLogonInfo As TableLogOnInfo
            ' Each table gets the same connection info and a location qualified with the
            ' configured database, so every table reads from the server and database held in the
            ' VELTEVIK_Conn_ values.
            For Each myTable As Table In rep.Database.Tables
                With myConnectionInfo
                    .ServerName = VELTEVIK_Conn_ftp
                    .DatabaseName = VELTEVIK_Conn_bdatos
                    .UserID = VELTEVIK_Conn_usuario
                    .Password = VELTEVIK_Conn_clave
                End With
                MyTableLogonInfo = myTable.LogOnInfo
                MyTableLogonInfo.ConnectionInfo = myConnectionInfo
                myTable.ApplyLogOnInfo(MyTableLogonInfo)
                myTable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                'para versiones anteriores a la 2008
                myTable.Location = VELTEVIK_Conn_bdatos + ".dbo." + myTable.Name
            Next myTable
            rep.SetParameterValue("@Cliente", VELTEVIK_Cliente)
            rep.SetParameterValue("@Empresa", VELTEVIK_Empresa)
            rep.SetParameterValue("@mes", ComboMes.Text)
            rep.SetParameterValue("@ano", ComboAno.Text)
            rep.SetParameterValue("@Cresultado", ComboCResultado.Text)
            frm.CrystalReportViewer1.ReportSource = rep
            ' ShowDialog blocks until the viewer is closed, so the Finally block disposes the
            ' viewer and report only after the user is done with them.
            frm.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            frm.Dispose()
            rep.Close()
            rep.Dispose()
        End Try
    End Sub
    Private Sub exportarcrpdf()
        Dim rep As New ReportDocument
        rep.Load(VELTEVIK_RutaInformes & "\Rem_AnalisisPrev.rpt")
        rep.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
        Dim myConnectionInfo As New ConnectionInfo()
        Dim MyTableLogonInfo As TableLogOnInfo
        For Each myTable As Table In rep.Database.Tables
            With myConnectionInfo
                .ServerName = VELTEVIK_Conn_ftp
                .DatabaseName = VELTEVIK_Conn_bdatos
                .UserID = VELTEVIK_Conn_usuario
                .Password = VELTEVIK_Conn_clave
            End With
            MyTableLogonInfo = myTable.LogOnInfo
            MyTableLogonInfo.ConnectionInfo = myConnectionInfo
            myTable.ApplyLogOnInfo(MyTableLogonInfo)
            myTable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            'para versiones anteriores a la 2008
            myTable.Location = VELTEVIK_Conn_bdatos + ".dbo." + myTable.Name
        Next myTable
        rep.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        rep.SetParameterValue("@Empresa", VELTEVIK_Empresa)
        rep.SetParameterValue("@mes", ComboMes.Text)
        rep.SetParameterValue("@ano", ComboAno.Text)
        rep.SetParameterValue("@Cresultado", If(ComboCResultado.Text = "Todos", "", ComboCResultado.Text))
        ' EXPORTAR2 closes the report and, since the report is passed ByRef, sets rep to Nothing,
        ' so rep must not be used after this call.
        Dim vresultado As String = EXPORTAR2(rep, VELTEVIK_RutaTemporales + "\Analisis.pdf")
        ' An empty result means the export failed and a message was already shown, so no mail is
        ' sent.
        If vresultado = "" Then Exit Sub
        ' Sender address, SMTP server and password are read from stored options, and the exported
        ' PDF path goes to Envia_Correo as the attachment.
        Dim correo As String = Lee_Opciones("CorreoSaliente")
        Dim correosmtp As String = Lee_Opciones("SMTPSaliente")
        Dim correoclave As String = Lee_Opciones("ClaveSaliente")
        Dim vsoporte As String = "soporte@proveedor.example"
        Call Envia_Correo(correo, correosmtp, correoclave, vsoporte, "INFORME ANALISIS", "Envia Adjunto Informe", vresultado)
    End Sub

    ''' <summary>
    ''' Writes the report to DESTINO as a PDF file on disk. It returns DESTINO on success and an
    ''' empty string on any exception.
    ''' </summary>
    Function EXPORTAR2(ByRef REP As CrystalDecisions.CrystalReports.Engine.ReportDocument, _
    ByVal DESTINO As String) As String
        Dim resultado As String = ""
        Try
            Dim DiskOpts As New DiskFileDestinationOptions
            DiskOpts.DiskFileName = DESTINO
            With REP.ExportOptions
                .DestinationOptions = DiskOpts
                .ExportFormatType = ExportFormatType.PortableDocFormat
                .ExportDestinationType = ExportDestinationType.DiskFile
            End With
            REP.Export()
            resultado = DESTINO
        Catch ex As Exception
            MsgBox("No es posible Exportar")
            resultado = ""
        Finally
            If Not REP Is Nothing Then
                REP.Close()
                ' The report is passed ByRef, so this clears the caller's variable too.
                REP = Nothing
            End If
            ' The return value is set in Finally, so it is returned on both outcomes.
            EXPORTAR2 = resultado
        End Try
    End Function

    'EXPORTAR PDF
    Private Sub ButtonExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExportar.Click
        Call exportarcrpdf()
        If ComboCResultado.Text = "Todos" Then
            ComboCResultado.Text = ""
        End If
    End Sub
    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim frm As New FormAAyuda
        ' The shared key is set before the help form is shown, so it is already in place when that
        ' form opens. Show is modeless, so this form stays usable.
        VELTEVIK_LlaveActual = "FormERemInformePrev"
        frm.Show()
    End Sub
    Private Sub Llena_Centroresultado()
        Dim dtCR As New DataTable, comm As String
        ' Abre_Coneccion is called before the Try, while Cierra_Coneccion is in Finally, so any
        ' failure after the open still closes the connection.
        Call Abre_Coneccion(False)
        Try
        comm = "exec TORVEREX_mcresultados_buscarAtrib @Cliente, @Empresa, @Obra, @Usuario"
        Dim cmd As New SqlDataAdapter(comm, Conn)
        ' Appending "" turns a Nothing value into an empty string before it is sent as a
        ' parameter.
        cmd.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        cmd.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        cmd.SelectCommand.Parameters.AddWithValue("@Obra", VELTEVIK_Obra & "")
        cmd.SelectCommand.Parameters.AddWithValue("@Usuario", VELTEVIK_Usuario & "")
        cmd.Fill(dtCR)
        ComboCResultado.DataSource = dtCR
        ComboCResultado.DisplayMember = "cresultado"
        ComboCResultado.ValueMember = "cresultado"
        ' Single quotes are doubled so that the value is a valid literal inside the DataTable
        ' filter, e.g. O'Hara becomes O''Hara. The saved result centre is selected only if the
        ' procedure returned it; otherwise the combo keeps its default selection.
        Dim drw() As DataRow = dtCR.Select("cresultado = '" & Replace(VELTEVIK_CResultado & "", "'", "''") & "'")
        If drw.Length <> 0 Then
            ComboCResultado.SelectedValue = VELTEVIK_CResultado
        End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            Call Cierra_Coneccion()
        End Try
    End Sub
End Class
