' Builds the vacation-calculation report from a Crystal Reports template for the session's client
' and company. Loading the form seeds the year, month and period-state combos from the session
' date, fills the result-centre combo from a stored procedure, and hides the export button for
' most clients. Printing and exporting both load the same .rpt, point every report table at the
' configured database and pass the same six parameters taken from the form. Printing then shows
' the report in a modal viewer, while exporting writes a PDF to the temporary folder and emails
' it. All connection, path and session values come from shared VELTEVIK_ globals.
Option Compare Text

Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared


Public Class FormERemInformeVac

    ''' <summary>
    ''' Set from VELTEVIK_AccionActual when the form loads.
    ''' </summary>
    Public MOD_AccionActual As String
    Public MOD_LlaveActual As Object


    ''' <summary>
    ''' ClearMemory runs on every close of the form, whatever the close reason.
    ''' </summary>
    Private Sub FormEPeriodos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    ''' <summary>
    ''' Inicia_campos runs first so the combos hold their lists and defaults. The centre list is
    ''' loaded next. Activa_Campos runs last, so the export button is hidden only after the session
    ''' values are known.
    ''' </summary>
    Private Sub FormEPeriodos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual

        Inicia_campos()
        Llena_Campos()
        Llena_Centroresultado()
        Activa_Campos(1)
    End Sub

    Private Sub Inicia_campos()
        TxtCliente.Text = VELTEVIK_Cliente
        TxtEmpresa.Text = VELTEVIK_Empresa
        ComboAno.Text = ""
        ComboMes.Text = ""
        ComboEstadoPeriodo.Text = ""

        'limpia combos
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
        ' Year returns an Integer, so 2015 becomes the text "2015". A year outside 2010–2020 is
        ' still shown as text, but it is not an entry in the list.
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
        ' Month returns 1–12 without padding, so March sets the text "3" and not the list entry
        ' "03". @mes receives whichever text the combo shows.
        ComboMes.Text = Month(VELTEVIK_Fecha)

        ComboEstadoPeriodo.Items.Clear()
        ' Index 0 is a blank entry, so setting SelectedIndex to 1 below selects aEstadoPeriodo(0).
        ComboEstadoPeriodo.Items.Add("")
        ComboEstadoPeriodo.Items.Add(aEstadoPeriodo(0))
        ComboEstadoPeriodo.Items.Add(aEstadoPeriodo(1))

        ComboEstadoPeriodo.SelectedIndex = 1

    End Sub
   
    
    ''' <summary>
    ''' Only n = 1 enables year and month; any other value leaves their Enabled state as it is.
    ''' Because of Option Compare Text, the client comparison ignores case.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)
        If n = 1 Then
            ComboAno.Enabled = True
            ComboMes.Enabled = True
        End If


        If VELTEVIK_Cliente <> "auraclte" Then
            ButtonExportar.Visible = False
        End If

    End Sub
    Private Sub Llena_Campos()
        

    End Sub

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        imprimir()
    End Sub

    Private Sub imprimir()
        If ComboCResultado.Text = "Todos" Then
            ComboCResultado.Text = ""
        End If

        Dim crdoc As New ReportDocument
        Dim lista As New FormInformes

        Try

            ' The template is read from the configured report folder, so both printing and
            ' exporting fail if the .rpt file is not there.
            crdoc.Load(VELTEVIK_RutaInformes & "\Inf_CalculoVacaciones.rpt")
            crdoc.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
            Dim tabla As Table
            Dim connectionInfo As New CrystalDecisions.Shared.ConnectionInfo
            Dim downloadedTable As SCRCollection

            downloadedTable = crdoc.Database.Tables
            ' Each table gets the logon and its location is changed to the configured database as
            ' database.dbo.table, so the report reads from VELTEVIK_Conn_bdatos and not from the
            ' database saved in the .rpt.
            For Each tabla In downloadedTable
                Dim myTableLogonInfo As TableLogOnInfo = tabla.LogOnInfo
                connectionInfo.ServerName = VELTEVIK_Conn_ftp
                connectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
                connectionInfo.UserID = VELTEVIK_Conn_usuario
                connectionInfo.Password = VELTEVIK_Conn_clave
                myTableLogonInfo.ConnectionInfo = connectionInfo
                tabla.ApplyLogOnInfo(myTableLogonInfo)
                ' The password is written again on the table's own LogOnInfo after ApplyLogOnInfo.
                tabla.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                tabla.Location = VELTEVIK_Conn_bdatos & ".dbo." & tabla.Name
            Next

            ' Year and month go in as the combo text, not as numbers. The calculation date is
            ' formatted yyyy-MM-dd, so the value does not depend on the machine's date settings.
            crdoc.SetParameterValue("@Cliente", VELTEVIK_Cliente)
            crdoc.SetParameterValue("@Empresa", VELTEVIK_Empresa)
            crdoc.SetParameterValue("@ano", ComboAno.Text)
            crdoc.SetParameterValue("@mes", ComboMes.Text)
            crdoc.SetParameterValue("@Cresultado", ComboCResultado.Text)
            crdoc.SetParameterValue("@fechacalculo", dtpfeccalculo.Value.ToString("yyyy-MM-dd"))

            lista.CrystalReportViewer1.ReportSource = crdoc
            ' ShowDialog blocks until the viewer is closed, so the Finally block disposes the
            ' report only after the user has finished with it.
            lista.ShowDialog()

        Catch ex As Exception
            ' Any failure in loading, logon or parameter setting appears only as a message box,
            ' and Finally still closes and disposes both objects.
            MsgBox(ex.Message.ToString)
        Finally
            lista.Dispose()
            crdoc.Close()
            crdoc.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Has no Try block, so a failure while loading or setting parameters goes up to
    ''' ButtonExportar_Click.
    ''' </summary>
    Private Sub exportarcrpdf()
        Dim crdoc As New ReportDocument

        crdoc.Load(VELTEVIK_RutaInformes & "\Inf_CalculoVacaciones.rpt")
        crdoc.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
        Dim tabla As Table
        Dim connectionInfo As New CrystalDecisions.Shared.ConnectionInfo
        Dim downloadedTable As SCRCollection

        downloadedTable = crdoc.Database.Tables
        For Each tabla In downloadedTable
            Dim myTableLogonInfo As TableLogOnInfo = tabla.LogOnInfo
            connectionInfo.ServerName = VELTEVIK_Conn_ftp
            connectionInfo.DatabaseName = VELTEVIK_Conn_bdatos
            connectionInfo.UserID = VELTEVIK_Conn_usuario
            connectionInfo.Password = VELTEVIK_Conn_clave
            myTableLogonInfo.ConnectionInfo = connectionInfo
            tabla.ApplyLogOnInfo(myTableLogonInfo)
            tabla.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            tabla.Location = VELTEVIK_Conn_bdatos & ".dbo." & tabla.Name
        Next

        crdoc.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        crdoc.SetParameterValue("@Empresa", VELTEVIK_Empresa)
        crdoc.SetParameterValue("@ano", ComboAno.Text)
        crdoc.SetParameterValue("@mes", ComboMes.Text)
        crdoc.SetParameterValue("@Cresultado", ComboCResultado.Text)
        crdoc.SetParameterValue("@fechacalculo", dtpfeccalculo.Value.ToString("yyyy-MM-dd"))

        Dim v_archivo As String
        ' Every export targets the same file name, vacaciones.pdf, in the temporary folder.
        ' EXPORTAR2 closes crdoc, so crdoc is not used after this call.
        v_archivo = EXPORTAR2(crdoc, VELTEVIK_RutaTemporales & "\vacaciones.pdf")

        ' The SMTP server, port and password are read from stored options under these keys.
        Dim servidor As String = Lee_Opciones("CorreoSaliente")
        Dim puerto As String = Lee_Opciones("SMTPSaliente")
        Dim clave As String = Lee_Opciones("ClaveSaliente")
        Dim desde As String = "soporte@correo.example"
      
        ' v_archivo is the empty string when the export failed, and the mail call still runs with
        ' that value.
        Envia_Correo(servidor, puerto, clave, desde, "INFORME VACACIONES", "Envia Adjunto Informe", v_archivo)

    End Sub

    ''' <summary>
    ''' REP is ByRef, so on every path the report is closed and the caller's variable is set to
    ''' Nothing. Returns DESTINO when Export succeeds, or "" after showing a message when it fails.
    ''' </summary>
    Public Function EXPORTAR2(ByRef REP As CrystalDecisions.CrystalReports.Engine.ReportDocument, ByVal DESTINO As String) As String
        Dim f_retorno As String
        Dim V_DESTINO As String
        V_DESTINO = ""
        Try
            Dim myDiskFileDestinationOptions As New CrystalDecisions.Shared.DiskFileDestinationOptions()
            myDiskFileDestinationOptions.DiskFileName = DESTINO
            With REP.ExportOptions
                .DestinationOptions = myDiskFileDestinationOptions
                .ExportFormatType = ExportFormatType.PortableDocFormat
                .ExportDestinationType = ExportDestinationType.DiskFile
            End With
            REP.Export()
            V_DESTINO = DESTINO
        Catch ex As Exception
            MsgBox("No es posible Exportar")
            V_DESTINO = ""
        Finally
            If Not REP Is Nothing Then
                REP.Close()
                REP = Nothing
            End If
            f_retorno = V_DESTINO
        End Try
        Return f_retorno
    End Function

    Private Sub ButtonExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExportar.Click
        If ComboCResultado.Text = "Todos" Then
            ComboCResultado.Text = ""
        End If
        exportarcrpdf()

    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim ventana As New FormAAyuda
        ' The form's name is stored in VELTEVIK_LlaveActual before the help window opens. Show is
        ' not modal, so this form stays usable.
        VELTEVIK_LlaveActual = Me.Name
        ventana.Show()
    End Sub

    ''' <summary>
    ''' Fills the centre combo with the rows the stored procedure returns for the session's client,
    ''' company, work and user. It then selects the saved centre only when that centre is among
    ''' those rows.
    ''' </summary>
    Private Sub Llena_Centroresultado()
        Dim sql As SqlDataAdapter
        Dim dt As DataTable = New DataTable
        Dim Consultasql As String


        Abre_Coneccion(False)
        Try

        Consultasql = "exec TORVEREX_mcresultados_buscarAtrib @Cliente, @Empresa, @Obra, @Usuario"

        sql = New SqlDataAdapter(Consultasql, Conn)
        ' Concatenating with "" turns a Nothing global into an empty string, so every parameter
        ' gets a string value.
        sql.SelectCommand.Parameters.AddWithValue("@Cliente", "" & VELTEVIK_Cliente)
        sql.SelectCommand.Parameters.AddWithValue("@Empresa", "" & VELTEVIK_Empresa)
        sql.SelectCommand.Parameters.AddWithValue("@Obra", "" & VELTEVIK_Obra)
        sql.SelectCommand.Parameters.AddWithValue("@Usuario", "" & VELTEVIK_Usuario)
        sql.Fill(dt)
        ' Binding to the DataTable shows the cresultado column and also uses it as the value. That
        ' is why SelectedValue can be set directly to the saved centre name below.
        ComboCResultado.DataSource = dt
        ComboCResultado.DisplayMember = "cresultado"
        ComboCResultado.ValueMember = "cresultado"

        ' Single quotes are doubled so a quote in VELTEVIK_CResultado cannot break the DataTable.Select
        ' filter; the saved centre is selected only when it is in the list, otherwise the combo
        ' keeps the row chosen by data binding.
        If dt.Select("cresultado = '" & Replace("" & VELTEVIK_CResultado, "'", "''") & "'").Length <> 0 Then
            ComboCResultado.SelectedValue = VELTEVIK_CResultado
        End If
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        Finally
            ' The connection opened above is closed whether the fill succeeds or fails.
            Cierra_Coneccion()
        End Try
    End Sub

  

End Class
