' Turns the budget report options on FormInfPresupuesto into a displayed Crystal report. Imprimir
' reads ComboInforme, ComboTipoInf, ComboMoneda, ComboOpcPartida and ComboNivelClase, plus the
' form-level wreparteneto value. It also reads the budget, area, partida and class text boxes that
' the form's help buttons fill. Company, client, local currency, report folder and connection come
' from the shared VELTEVIK_ values, which must be set before a print. Each call builds its own
' ReportDocument, FormInformes viewer and Reporting object, and on every path the Finally closes
' and disposes the document and disposes the viewer.
Option Compare Text

Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class FormInfPresupuesto
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prints the report chosen in ComboInforme. Most choices go through Reporting: BuscaReporte
    ''' picks the report by name, then CargaParametros takes rows of name, value and flag. Some
    ''' formats instead load an .rpt file directly into a ReportDocument and show it in
    ''' FormInformes. An unrecognised choice only shows a message.
    ''' </summary>
    Private Sub Imprimir()
        ' This is created before the Try even though only the direct-load branches fill it. That
        ' way the Finally can close and dispose it on every path, including the Reporting branches
        ' where it stays empty.
        Dim wreppartntoP As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        ' The viewer is likewise created on every call and disposed in the Finally, whether or not
        ' a branch shows it.
        Dim wform As New FormInformes
        ' Reporting is built with VELTEVIK_Cliente here, so its branches never pass the client as a
        ' parameter.
        Dim wrep = New Reporting(VELTEVIK_Cliente)
        ' Each element added to wparam is one List(Of String) row of three items: parameter name,
        ' value and flag. Every row built in this routine has the flag "False", and rows keep
        ' their Add order.
        Dim wparam As New ArrayList
        ' wfila is reassigned to a new list before each row, so later Adds never change a row
        ' already stored in wparam.
        Dim wfila As List(Of String)
        ' Only the Formato MOP4 and Formato MOP Global2 branches assign wreporte; it holds the
        ' full .rpt path those branches load.
        Dim wreporte As String

        ' The Try has a Finally but no Catch. An error from Load, a log-on or a parameter goes up
        ' to the caller after the cleanup, and each Return inside still runs the Finally first.
        Try
        ' ComboInforme.Text is matched against one fixed title per branch; the first match wins,
        ' and each branch shows exactly one report.
        If ComboInforme.Text = "Presupuesto Resumido (Nivel Areas)" Then
            If wreparteneto = "No" Then
                ' Option Compare Text makes this comparison, and every other "=" on strings in
                ' this file, case-insensitive.
                If ComboMoneda.Text = VELTEVIK_Moneda Then
                    If ComboOpcPartida.Text = "Codigo" Then
                        wrep.BuscaReporte(VELTEVIK_Empresa, "Inf_PptoResumidoSPC")
                    Else
                        wrep.BuscaReporte(VELTEVIK_Empresa, "Inf_PptoResumidoSPI")
                    End If
                Else
                    If ComboOpcPartida.Text = "Codigo" Then
                        wrep.BuscaReporte(VELTEVIK_Empresa, "Inf_PptoResumidoSMC")
                    Else
                        wrep.BuscaReporte(VELTEVIK_Empresa, "Inf_PptoResumidoSMI")
                    End If
                End If
            Else
                ' Any wreparteneto value except "No", including an empty one, lands in this N
                ' branch; local currency with "Codigo" then gives Inf_PptoResumidoNPC.
                If ComboMoneda.Text = VELTEVIK_Moneda Then
                    If ComboOpcPartida.Text = "Codigo" Then
                        wrep.BuscaReporte(VELTEVIK_Empresa, "Inf_PptoResumidoNPC")
                    Else
                        wrep.BuscaReporte(VELTEVIK_Empresa, "Inf_PptoResumidoNPI")
                    End If
                Else
                    If ComboOpcPartida.Text = "Codigo" Then
                        wrep.BuscaReporte(VELTEVIK_Empresa, "Inf_PptoResumidoNMC")
                    Else
                        wrep.BuscaReporte(VELTEVIK_Empresa, "Inf_PptoResumidoNMI")
                    End If
                End If
            End If

            ' The summarised report gets only the company and budget rows. IdPpto is the text box
            ' string as it stands, with no numeric test in this routine.
            wfila = New List(Of String)
            wfila.Add("Empresa")
            wfila.Add(VELTEVIK_Empresa)
            ' The Boolean is implicitly converted, so the list stores the string "False".
            wfila.Add(False)
            wparam.Add(wfila)
            wfila = New List(Of String)
            wfila.Add("IdPpto")
            wfila.Add(TxtIdPpto.Text)
            wfila.Add(False)
            wparam.Add(wfila)

            wrep.CargaParametros(wparam)
            ' On the Reporting path the report is shown by Reporting itself; wform is never shown
            ' here and is only disposed in the Finally.
            wrep.ShowDialog()
        ElseIf ComboInforme.Text = "Presupuesto Detallado (Nivel Partidas)" Then
            ' This uses the same three-letter suffix rule as the summarised report, applied to the
            ' Inf_PptoDetallado names.
            If wreparteneto = "No" Then
                ' With wreparteneto "No", the local currency and a non-code option, the name
                ' becomes Inf_PptoDetalladoSPI.
                If ComboMoneda.Text = VELTEVIK_Moneda Then
                    If ComboOpcPartida.Text = "Codigo" Then
                        wrep.BuscaReporte(VELTEVIK_Empresa, "Inf_PptoDetalladoSPC")
                    Else
                        wrep.BuscaReporte(VELTEVIK_Empresa, "Inf_PptoDetalladoSPI")
                    End If
                Else
                    If ComboOpcPartida.Text = "Codigo" Then
                        wrep.BuscaReporte(VELTEVIK_Empresa, "Inf_PptoDetalladoSMC")
                    Else
                        wrep.BuscaReporte(VELTEVIK_Empresa, "Inf_PptoDetalladoSMI")
                    End If
                End If
            Else
                If ComboMoneda.Text = VELTEVIK_Moneda Then
                    If ComboOpcPartida.Text = "Codigo" Then
                        wrep.BuscaReporte(VELTEVIK_Empresa, "Inf_PptoDetalladoNPC")
                    Else
                        wrep.BuscaReporte(VELTEVIK_Empresa, "Inf_PptoDetalladoNPI")
                    End If
                Else
                    If ComboOpcPartida.Text = "Codigo" Then
                        wrep.BuscaReporte(VELTEVIK_Empresa, "Inf_PptoDetalladoNMC")
                    Else
                        wrep.BuscaReporte(VELTEVIK_Empresa, "Inf_PptoDetalladoNMI")
                    End If
                End If
            End If

            ' The rows go Empresa, IdPpto, CodigoArea; an empty area box is sent as an empty
            ' string rather than left out.
            wfila = New List(Of String)
            wfila.Add("Empresa")
            wfila.Add(VELTEVIK_Empresa)
            wfila.Add(False)
            wparam.Add(wfila)
            wfila = New List(Of String)
            wfila.Add("IdPpto")
            wfila.Add(TxtIdPpto.Text)
            wfila.Add(False)
            wparam.Add(wfila)
            ' The detailed report also receives the area code, which the summarised one does not.
            wfila = New List(Of String)
            wfila.Add("CodigoArea")
            wfila.Add(TxtCodigoArea.Text)
            wfila.Add(False)
            wparam.Add(wfila)

            wrep.CargaParametros(wparam)
            wrep.ShowDialog()
        ElseIf ComboInforme.Text = "Presupuesto Detallado (Nivel Partidas MOP)" Then
            ' Direct-load path: the .rpt file is opened from VELTEVIK_RutaInformes and bound to the
            ' configured server and database, with no lookup through Reporting.
            wreppartntoP.Load(VELTEVIK_RutaInformes & "\Inf_PptoDetalladoMOP.rpt")
            ' SetDatabaseLogon gives the whole document its credentials; the loop below then sets
            ' server, database and location table by table.
            wreppartntoP.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
            ' The per-table connection is filled from the same VELTEVIK_Conn_ values passed to
            ' SetDatabaseLogon, so both steps point at one server and database.
            Dim ConnectionInfo As ConnectionInfo = New ConnectionInfo
            Dim table As CrystalDecisions.CrystalReports.Engine.Table
            ' Every table in the report gets the same log-on, so no table keeps the connection
            ' stored in the .rpt file. The single ConnectionInfo instance is refilled and reused
            ' on each pass.
            For Each table In wreppartntoP.Database.Tables
                With ConnectionInfo
                    .ServerName = VELTEVIK_Conn_ftp
                    .DatabaseName = VELTEVIK_Conn_bdatos
                    .UserID = VELTEVIK_Conn_usuario
                    .Password = VELTEVIK_Conn_clave
                End With
                Dim logonInfo As TableLogOnInfo = table.LogOnInfo
                logonInfo.ConnectionInfo = ConnectionInfo
                table.ApplyLogOnInfo(logonInfo)
                table.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                ' The table location is rewritten to a fully qualified name. With database "Obra"
                ' and table "Partidas" it becomes "Obra.dbo.Partidas", so the report reads the
                ' configured database whatever it was designed against.
                table.Location = VELTEVIK_Conn_bdatos & ".dbo." & table.Name
            Next
            ' Names starting with "@" address the report's stored-procedure parameters. Reporting
            ' receives the client in its constructor, while this path has to pass it as @Cliente.
            wreppartntoP.SetParameterValue("@Cliente", VELTEVIK_Cliente)
            wreppartntoP.SetParameterValue("@Empresa", VELTEVIK_Empresa)
            ' @IdPpto and @CodigoArea are sent as the text box strings. @Moneda and @OpcPartida
            ' receive the raw combo texts, not the letter codes used in the Reporting names.
            wreppartntoP.SetParameterValue("@IdPpto", TxtIdPpto.Text)
            wreppartntoP.SetParameterValue("@CodigoArea", TxtCodigoArea.Text)
            wreppartntoP.SetParameterValue("@Moneda", ComboMoneda.Text)
            wreppartntoP.SetParameterValue("@OpcPartida", ComboOpcPartida.Text)
            wform.CrystalReportViewer1.ReportSource = wreppartntoP
            ' ShowDialog blocks until the user closes the viewer, so the Finally disposes wform
            ' and the document only after viewing ends.
            wform.ShowDialog()

        ElseIf ComboInforme.Text = "Recursos del Presupuesto por Clases" Then


            ' The report name ends with the class level text, so level "2" looks up
            ' Inf_PptoRecursos2.
            wrep.BuscaReporte(VELTEVIK_Empresa, "Inf_PptoRecursos" & ComboNivelClase.Text)

            ' The rows go Empresa, IdPpto, Clase; an empty class box is passed as an empty string.
            wfila = New List(Of String)
            wfila.Add("Empresa")
            wfila.Add(VELTEVIK_Empresa)
            wfila.Add(False)
            wparam.Add(wfila)
            wfila = New List(Of String)
            wfila.Add("IdPpto")
            wfila.Add(TxtIdPpto.Text)
            wfila.Add(False)
            wparam.Add(wfila)
            wfila = New List(Of String)
            wfila.Add("Clase")
            wfila.Add(TxtClase.Text)
            wfila.Add(False)
            wparam.Add(wfila)

            ' The class level changes only the report name; the three rows are the same for every
            ' level.
            wrep.CargaParametros(wparam)
            wrep.ShowDialog()
        ElseIf ComboInforme.Text = "Recursos del Presupuesto y sus Actividades" Then

            ' The name here is fixed, so ComboNivelClase plays no part, even though the rows are
            ' the same as in the by-class report.
            wrep.BuscaReporte(VELTEVIK_Empresa, "Inf_PptoRecursosActiv")

            wfila = New List(Of String)
            wfila.Add("Empresa")
            wfila.Add(VELTEVIK_Empresa)
            wfila.Add(False)
            wparam.Add(wfila)
            wfila = New List(Of String)
            wfila.Add("IdPpto")
            wfila.Add(TxtIdPpto.Text)
            wfila.Add(False)
            wparam.Add(wfila)
            wfila = New List(Of String)
            wfila.Add("Clase")
            wfila.Add(TxtClase.Text)
            wfila.Add(False)
            wparam.Add(wfila)

            wrep.CargaParametros(wparam)
            wrep.ShowDialog()

        ElseIf ComboInforme.Text = "Recursos por Actividad. Total Obra" Then
            ' Moneda and Codigo are sent as empty strings here, unlike the Precios Unitarios path,
            ' which sends the combo values.
            wrep.BuscaReporte(VELTEVIK_Empresa, "Inf_PptoPreciosUnitariosTObra")

            ' Six rows go in the order Empresa, IdPpto, CodigoArea, Partida, Moneda, Codigo, the
            ' same order the Precios Unitarios Reporting block uses.
            wfila = New List(Of String)
            wfila.Add("Empresa")
            wfila.Add(VELTEVIK_Empresa)
            wfila.Add(False)
            wparam.Add(wfila)
            wfila = New List(Of String)
            wfila.Add("IdPpto")
            wfila.Add(TxtIdPpto.Text)
            wfila.Add(False)
            wparam.Add(wfila)
            wfila = New List(Of String)
            wfila.Add("CodigoArea")
            wfila.Add(TxtCodigoArea.Text)
            wfila.Add(False)
            wparam.Add(wfila)
            wfila = New List(Of String)
            ' The partida is sent as typed, so an empty box sends an empty string.
            wfila.Add("Partida")
            wfila.Add(TxtPartida.Text)
            wfila.Add(False)
            wparam.Add(wfila)
            wfila = New List(Of String)
            wfila.Add("Moneda")
            ' Moneda is sent as "" whatever ComboMoneda holds, so the currency choice does not
            ' reach this report.
            wfila.Add("")
            wfila.Add(False)
            wparam.Add(wfila)
            wfila = New List(Of String)
            wfila.Add("Codigo")
            wfila.Add("")
            wfila.Add(False)
            wparam.Add(wfila)

            wrep.CargaParametros(wparam)
            wrep.ShowDialog()
        ElseIf ComboInforme.Text = "Recursos por Actividad. Precios" Then
            ' This branch sends the same six rows, with Moneda and Codigo empty, as the Total Obra
            ' branch; only the report name differs.
            wrep.BuscaReporte(VELTEVIK_Empresa, "Inf_PptoPreciosUnitariosPrecios")

            wfila = New List(Of String)
            wfila.Add("Empresa")
            wfila.Add(VELTEVIK_Empresa)
            wfila.Add(False)
            wparam.Add(wfila)
            wfila = New List(Of String)
            wfila.Add("IdPpto")
            wfila.Add(TxtIdPpto.Text)
            wfila.Add(False)
            wparam.Add(wfila)
            wfila = New List(Of String)
            wfila.Add("CodigoArea")
            wfila.Add(TxtCodigoArea.Text)
            wfila.Add(False)
            wparam.Add(wfila)
            wfila = New List(Of String)
            wfila.Add("Partida")
            wfila.Add(TxtPartida.Text)
            wfila.Add(False)
            wparam.Add(wfila)
            wfila = New List(Of String)
            wfila.Add("Moneda")
            wfila.Add("")
            wfila.Add(False)
            wparam.Add(wfila)
            wfila = New List(Of String)
            wfila.Add("Codigo")
            wfila.Add("")
            wfila.Add(False)
            wparam.Add(wfila)

            wrep.CargaParametros(wparam)
            wrep.ShowDialog()

        ElseIf ComboInforme.Text = "Presupuesto Clasificado" Then
            ' The combo text is compared as text, so an empty or typed level goes to BuscaReporte
            ' under its name, as the resources-by-class report does; only "5" takes the direct-load branch.
            If ComboNivelClase.Text <> "5" Then

                ' Level "3", for example, asks for Inf_PptoClasificado3 and passes only the
                ' company and budget rows.
                wrep.BuscaReporte(VELTEVIK_Empresa, "Inf_PptoClasificado" & ComboNivelClase.Text)

                wfila = New List(Of String)
                wfila.Add("Empresa")
                wfila.Add(VELTEVIK_Empresa)
                wfila.Add(False)
                wparam.Add(wfila)
                wfila = New List(Of String)
                wfila.Add("IdPpto")
                wfila.Add(TxtIdPpto.Text)
                wfila.Add(False)
                wparam.Add(wfila)

                wrep.CargaParametros(wparam)
                wrep.ShowDialog()

            Else
                ' Level 5 is loaded straight from the reports folder as Inf_PptoClasificado5.rpt
                ' instead of going through BuscaReporte.
                wreppartntoP.Load(VELTEVIK_RutaInformes & "\Inf_PptoClasificado" & ComboNivelClase.Text & ".rpt")
                ' The level-5 file goes through the same log-on and table relocation steps as the
                ' MOP detailed branch above.
                wreppartntoP.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
                Dim ConnectionInfo As ConnectionInfo = New ConnectionInfo
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In wreppartntoP.Database.Tables
                    With ConnectionInfo
                        .ServerName = VELTEVIK_Conn_ftp
                        .DatabaseName = VELTEVIK_Conn_bdatos
                        .UserID = VELTEVIK_Conn_usuario
                        .Password = VELTEVIK_Conn_clave
                    End With
                    Dim logonInfo As TableLogOnInfo = table.LogOnInfo
                    logonInfo.ConnectionInfo = ConnectionInfo
                    table.ApplyLogOnInfo(logonInfo)
                    table.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                    table.Location = VELTEVIK_Conn_bdatos & ".dbo." & table.Name
                Next
                ' Level 5 receives only @Cliente, @Empresa and @IdPpto; no area, currency or
                ' option is passed.
                wreppartntoP.SetParameterValue("@Cliente", VELTEVIK_Cliente)
                wreppartntoP.SetParameterValue("@Empresa", VELTEVIK_Empresa)
                wreppartntoP.SetParameterValue("@IdPpto", TxtIdPpto.Text)
                wform.CrystalReportViewer1.ReportSource = wreppartntoP
                wform.ShowDialog()
            End If

        ElseIf ComboInforme.Text = "Precios Unitarios" Then
            ' In Formato MOP, only the local-currency file (MOP1) receives TituloSuperior and
            ' RepresentanteLegal. The other-currency file (MOP2) is given neither.
            If ComboTipoInf.Text = "Formato MOP" Then
                ' The currency test picks the file: the local currency loads MOP1 and any other
                ' currency loads MOP2.
                If ComboMoneda.Text = VELTEVIK_Moneda Then

                    wreppartntoP.Load(VELTEVIK_RutaInformes & "\Inf_PptoPreciosUnitariosMOP1.rpt")

                    ' These are set right after Load and before the log-on loop. Without the "@"
                    ' prefix, the names address parameter fields of the report itself.
                    wreppartntoP.SetParameterValue("TituloSuperior", TxtTituloSuperior.Text)
                    wreppartntoP.SetParameterValue("RepresentanteLegal", TxtRepresentante.Text)
                Else
                    wreppartntoP.Load(VELTEVIK_RutaInformes & "\Inf_PptoPreciosUnitariosMOP2.rpt")
                End If
                ' The log-on and the table relocation follow the Load, so they apply to whichever
                ' of MOP1 or MOP2 was loaded.
                wreppartntoP.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
                Dim ConnectionInfo As ConnectionInfo = New ConnectionInfo
                Dim table As CrystalDecisions.CrystalReports.Engine.Table
                For Each table In wreppartntoP.Database.Tables
                    With ConnectionInfo
                        .ServerName = VELTEVIK_Conn_ftp
                        .DatabaseName = VELTEVIK_Conn_bdatos
                        .UserID = VELTEVIK_Conn_usuario
                        .Password = VELTEVIK_Conn_clave
                    End With
                    Dim logonInfo As TableLogOnInfo = table.LogOnInfo
                    logonInfo.ConnectionInfo = ConnectionInfo
                    table.ApplyLogOnInfo(logonInfo)
                    table.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                    table.Location = VELTEVIK_Conn_bdatos & ".dbo." & table.Name
                Next
                ' Every Precios Unitarios direct-load format passes these seven values. The option
                ' combo goes as @Codigo here, while the MOP detailed branch names it @OpcPartida.
                wreppartntoP.SetParameterValue("@Cliente", VELTEVIK_Cliente)
                wreppartntoP.SetParameterValue("@Empresa", VELTEVIK_Empresa)
                wreppartntoP.SetParameterValue("@IdPpto", TxtIdPpto.Text)
                wreppartntoP.SetParameterValue("@CodigoArea", TxtCodigoArea.Text)
                wreppartntoP.SetParameterValue("@Partida", TxtPartida.Text)
                wreppartntoP.SetParameterValue("@Moneda", ComboMoneda.Text)
                wreppartntoP.SetParameterValue("@Codigo", ComboOpcPartida.Text)
                wform.CrystalReportViewer1.ReportSource = wreppartntoP
                wform.ShowDialog()
            Else
                ' Only "Formato clasico" sets the report and then falls through to the shared
                ' parameter block below. Each other format shown here loads its own file, displays
                ' it and returns.
                If ComboTipoInf.Text = "Formato clasico" Then
                    ' The classic format only picks the report: Inf_PptoPreciosUnitarios for the
                    ' local currency and the _OMonedas variant otherwise. Its parameters come from
                    ' the block after the format tests.
                    If ComboMoneda.Text = VELTEVIK_Moneda Then
                        wrep.BuscaReporte(VELTEVIK_Empresa, "Inf_PptoPreciosUnitarios")
                    Else
                        wrep.BuscaReporte(VELTEVIK_Empresa, "Inf_PptoPreciosUnitarios_OMonedas")
                    End If
                Else
                    ' The format blocks are tested one after another, and each ends in Return, so
                    ' at most one of them loads a file.
                    If ComboTipoInf.Text = "Formato MOP Global" Then
                        If ComboMoneda.Text = VELTEVIK_Moneda Then
                            ' MOP Global sets no title or legal representative parameter in either
                            ' currency.
                            wreppartntoP.Load(VELTEVIK_RutaInformes & "\Inf_PptoPreciosUnitariosMOPGLOBAL.rpt")
                        Else
                            wreppartntoP.Load(VELTEVIK_RutaInformes & "\Inf_PptoPreciosUnitariosMOPGLOBAL_OMonedas.rpt")
                        End If

                        wreppartntoP.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
                        Dim ConnectionInfo As ConnectionInfo = New ConnectionInfo
                        Dim table As CrystalDecisions.CrystalReports.Engine.Table
                        For Each table In wreppartntoP.Database.Tables
                            With ConnectionInfo
                                .ServerName = VELTEVIK_Conn_ftp
                                .DatabaseName = VELTEVIK_Conn_bdatos
                                .UserID = VELTEVIK_Conn_usuario
                                .Password = VELTEVIK_Conn_clave
                            End With
                            Dim logonInfo As TableLogOnInfo = table.LogOnInfo
                            logonInfo.ConnectionInfo = ConnectionInfo
                            table.ApplyLogOnInfo(logonInfo)
                            table.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                            table.Location = VELTEVIK_Conn_bdatos & ".dbo." & table.Name
                        Next
                        ' These are the same seven parameters as Formato MOP; none of the
                        ' direct-load formats goes through CargaParametros.
                        wreppartntoP.SetParameterValue("@Cliente", VELTEVIK_Cliente)
                        wreppartntoP.SetParameterValue("@Empresa", VELTEVIK_Empresa)
                        wreppartntoP.SetParameterValue("@IdPpto", TxtIdPpto.Text)
                        wreppartntoP.SetParameterValue("@CodigoArea", TxtCodigoArea.Text)
                        wreppartntoP.SetParameterValue("@Partida", TxtPartida.Text)
                        wreppartntoP.SetParameterValue("@Moneda", ComboMoneda.Text)
                        wreppartntoP.SetParameterValue("@Codigo", ComboOpcPartida.Text)
                        wform.CrystalReportViewer1.ReportSource = wreppartntoP
                        wform.ShowDialog()
                        ' This return skips the Reporting parameter block at the end of the
                        ' Precios Unitarios branch.
                        Return
                    End If
                    ' The format label and the file number differ: Formato MOP2 loads the MOP4
                    ' files, Formato MOP3 loads MOP5 and Formato MOP4 loads MOP6.
                    If ComboTipoInf.Text = "Formato MOP2" Then
                        If ComboMoneda.Text = VELTEVIK_Moneda Then
                            wreppartntoP.Load(VELTEVIK_RutaInformes & "\Inf_PptoPreciosUnitariosMOP4.rpt")
                        Else
                            wreppartntoP.Load(VELTEVIK_RutaInformes & "\Inf_PptoPreciosUnitariosMOP4_OMonedas.rpt")
                        End If

                        wreppartntoP.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
                        Dim ConnectionInfo As ConnectionInfo = New ConnectionInfo
                        Dim table As CrystalDecisions.CrystalReports.Engine.Table
                        For Each table In wreppartntoP.Database.Tables
                            With ConnectionInfo
                                .ServerName = VELTEVIK_Conn_ftp
                                .DatabaseName = VELTEVIK_Conn_bdatos
                                .UserID = VELTEVIK_Conn_usuario
                                .Password = VELTEVIK_Conn_clave
                            End With
                            Dim logonInfo As TableLogOnInfo = table.LogOnInfo
                            logonInfo.ConnectionInfo = ConnectionInfo
                            table.ApplyLogOnInfo(logonInfo)
                            table.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                            table.Location = VELTEVIK_Conn_bdatos & ".dbo." & table.Name
                        Next
                        wreppartntoP.SetParameterValue("@Cliente", VELTEVIK_Cliente)
                        wreppartntoP.SetParameterValue("@Empresa", VELTEVIK_Empresa)
                        ' Formato MOP2 passes the shared seven parameters and no title fields, in
                        ' either currency.
                        wreppartntoP.SetParameterValue("@IdPpto", TxtIdPpto.Text)
                        wreppartntoP.SetParameterValue("@CodigoArea", TxtCodigoArea.Text)
                        wreppartntoP.SetParameterValue("@Partida", TxtPartida.Text)
                        wreppartntoP.SetParameterValue("@Moneda", ComboMoneda.Text)
                        wreppartntoP.SetParameterValue("@Codigo", ComboOpcPartida.Text)
                        wform.CrystalReportViewer1.ReportSource = wreppartntoP
                        wform.ShowDialog()
                        Return
                    End If
                    If ComboTipoInf.Text = "Formato MOP3" Then
                        If ComboMoneda.Text = VELTEVIK_Moneda Then
                            wreppartntoP.Load(VELTEVIK_RutaInformes & "\Inf_PptoPreciosUnitariosMOP5.rpt")
                            ' As with Formato MOP, only the local-currency MOP5 file receives the
                            ' title and legal representative parameters.
                            wreppartntoP.SetParameterValue("TituloSuperior", TxtTituloSuperior.Text)
                            wreppartntoP.SetParameterValue("RepresentanteLegal", TxtRepresentante.Text)
                        Else
                            ' The other-currency MOP5 file gets no title or representative
                            ' parameter.
                            wreppartntoP.Load(VELTEVIK_RutaInformes & "\Inf_PptoPreciosUnitariosMOP5_OMonedas.rpt")
                        End If

                        wreppartntoP.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
                        Dim ConnectionInfo As ConnectionInfo = New ConnectionInfo
                        Dim table As CrystalDecisions.CrystalReports.Engine.Table
                        For Each table In wreppartntoP.Database.Tables
                            With ConnectionInfo
                                .ServerName = VELTEVIK_Conn_ftp
                                .DatabaseName = VELTEVIK_Conn_bdatos
                                .UserID = VELTEVIK_Conn_usuario
                                .Password = VELTEVIK_Conn_clave
                            End With
                            Dim logonInfo As TableLogOnInfo = table.LogOnInfo
                            logonInfo.ConnectionInfo = ConnectionInfo
                            table.ApplyLogOnInfo(logonInfo)
                            table.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                            table.Location = VELTEVIK_Conn_bdatos & ".dbo." & table.Name
                        Next
                        wreppartntoP.SetParameterValue("@Cliente", VELTEVIK_Cliente)
                        wreppartntoP.SetParameterValue("@Empresa", VELTEVIK_Empresa)
                        wreppartntoP.SetParameterValue("@IdPpto", TxtIdPpto.Text)
                        wreppartntoP.SetParameterValue("@CodigoArea", TxtCodigoArea.Text)
                        wreppartntoP.SetParameterValue("@Partida", TxtPartida.Text)
                        wreppartntoP.SetParameterValue("@Moneda", ComboMoneda.Text)
                        wreppartntoP.SetParameterValue("@Codigo", ComboOpcPartida.Text)
                        wform.CrystalReportViewer1.ReportSource = wreppartntoP
                        wform.ShowDialog()
                        Return
                    End If
                    If ComboTipoInf.Text = "Formato MOP4" Then
                        ' The currency split is the same as in the other formats: the local
                        ' currency starts from the MOP6 base name and any other from
                        ' MOP6_OMonedas.
                        If ComboMoneda.Text = VELTEVIK_Moneda Then
                            ' The file-name suffix comes from VELTEVIK_SiglaInternet. When it is ".CL"
                            ' (any case, via ToUpper) there is no suffix; otherwise dots become
                            ' underscores. For example, ".xx" gives
                            ' Inf_PptoPreciosUnitariosMOP6_xx.rpt.
                            wreporte = VELTEVIK_RutaInformes & "\Inf_PptoPreciosUnitariosMOP6" & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"
                            ' If the suffixed file is missing, the suffix is stripped to fall back
                            ' to the plain name, e.g. Inf_PptoPreciosUnitariosMOP6.rpt. The
                            ' fallback path is not checked again, so Load receives it whether or
                            ' not it exists.
                            If Not IO.File.Exists(wreporte) Then
                                ' When VELTEVIK_SiglaInternet is ".CL", no suffix was added. If
                                ' that plain file is missing, Replace looks for "_CL.rpt", finds
                                ' none, and the path stays as it was.
                                wreporte = Replace(wreporte, Replace(VELTEVIK_SiglaInternet, ".", "_").ToString & ".rpt", ".rpt")
                            End If

                        Else
                            ' This is the same suffix-and-fallback rule as the local-currency
                            ' branch, applied to the _OMonedas file name.
                            wreporte = VELTEVIK_RutaInformes & "\Inf_PptoPreciosUnitariosMOP6_OMonedas" & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"
                            ' Here the fallback strips the suffix from the _OMonedas name, so
                            ' MOP6_OMonedas_xx.rpt becomes MOP6_OMonedas.rpt.
                            If Not IO.File.Exists(wreporte) Then
                                wreporte = Replace(wreporte, Replace(VELTEVIK_SiglaInternet, ".", "_").ToString & ".rpt", ".rpt")
                            End If
                        End If
                        ' Load runs once for either currency, with whatever path the checks above
                        ' left in wreporte.
                        wreppartntoP.Load(wreporte)

                        wreppartntoP.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
                        Dim ConnectionInfo As ConnectionInfo = New ConnectionInfo
                        Dim table As CrystalDecisions.CrystalReports.Engine.Table
                        For Each table In wreppartntoP.Database.Tables
                            With ConnectionInfo
                                .ServerName = VELTEVIK_Conn_ftp
                                .DatabaseName = VELTEVIK_Conn_bdatos
                                .UserID = VELTEVIK_Conn_usuario
                                .Password = VELTEVIK_Conn_clave
                            End With
                            Dim logonInfo As TableLogOnInfo = table.LogOnInfo
                            logonInfo.ConnectionInfo = ConnectionInfo
                            table.ApplyLogOnInfo(logonInfo)
                            table.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                            table.Location = VELTEVIK_Conn_bdatos & ".dbo." & table.Name
                        Next
                        ' MOP4 passes the shared seven parameters and no title fields, whatever
                        ' suffix its file name ended up with.
                        wreppartntoP.SetParameterValue("@Cliente", VELTEVIK_Cliente)
                        wreppartntoP.SetParameterValue("@Empresa", VELTEVIK_Empresa)
                        wreppartntoP.SetParameterValue("@IdPpto", TxtIdPpto.Text)
                        wreppartntoP.SetParameterValue("@CodigoArea", TxtCodigoArea.Text)
                        wreppartntoP.SetParameterValue("@Partida", TxtPartida.Text)
                        wreppartntoP.SetParameterValue("@Moneda", ComboMoneda.Text)
                        wreppartntoP.SetParameterValue("@Codigo", ComboOpcPartida.Text)
                        wform.CrystalReportViewer1.ReportSource = wreppartntoP
                        wform.ShowDialog()
                        Return
                    End If
                    If ComboTipoInf.Text = "Formato MOP Global2" Then
                        If ComboMoneda.Text = VELTEVIK_Moneda Then
                            ' The suffix rule matches Formato MOP4: no suffix for ".CL", dots
                            ' replaced by underscores for anything else, then a fallback to the
                            ' unsuffixed name if that file is absent.
                            wreporte = VELTEVIK_RutaInformes & "\Inf_PptoPreciosUnitariosMOPGLOBAL2" & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"
                            ' With ".xx", the path is first MOPGLOBAL2_xx.rpt; if that file is
                            ' absent, it becomes MOPGLOBAL2.rpt.
                            If Not IO.File.Exists(wreporte) Then
                                wreporte = Replace(wreporte, Replace(VELTEVIK_SiglaInternet, ".", "_").ToString & ".rpt", ".rpt")
                            End If

                        Else
                            ' For another currency the base name is MOPGLOBAL2_OMonedas, with the
                            ' same suffix and fallback.
                            wreporte = VELTEVIK_RutaInformes & "\Inf_PptoPreciosUnitariosMOPGLOBAL2_OMonedas" & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"
                            If Not IO.File.Exists(wreporte) Then
                                wreporte = Replace(wreporte, Replace(VELTEVIK_SiglaInternet, ".", "_").ToString & ".rpt", ".rpt")
                            End If
                        End If
                        wreppartntoP.Load(wreporte)

                        wreppartntoP.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
                        Dim ConnectionInfo As ConnectionInfo = New ConnectionInfo
                        Dim table As CrystalDecisions.CrystalReports.Engine.Table
                        For Each table In wreppartntoP.Database.Tables
                            With ConnectionInfo
                                .ServerName = VELTEVIK_Conn_ftp
                                .DatabaseName = VELTEVIK_Conn_bdatos
                                .UserID = VELTEVIK_Conn_usuario
                                .Password = VELTEVIK_Conn_clave
                            End With
                            Dim logonInfo As TableLogOnInfo = table.LogOnInfo
                            logonInfo.ConnectionInfo = ConnectionInfo
                            table.ApplyLogOnInfo(logonInfo)
                            table.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                            table.Location = VELTEVIK_Conn_bdatos & ".dbo." & table.Name
                        Next
                        wreppartntoP.SetParameterValue("@Cliente", VELTEVIK_Cliente)
                        wreppartntoP.SetParameterValue("@Empresa", VELTEVIK_Empresa)
                        wreppartntoP.SetParameterValue("@IdPpto", TxtIdPpto.Text)
                        wreppartntoP.SetParameterValue("@CodigoArea", TxtCodigoArea.Text)
                        wreppartntoP.SetParameterValue("@Partida", TxtPartida.Text)
                        wreppartntoP.SetParameterValue("@Moneda", ComboMoneda.Text)
                        wreppartntoP.SetParameterValue("@Codigo", ComboOpcPartida.Text)
                        wform.CrystalReportViewer1.ReportSource = wreppartntoP
                        wform.ShowDialog()
                        Return
                    End If
                End If
                ' This block is reached when ComboTipoInf matches none of the direct-load formats.
                ' Here Moneda and Codigo carry the combo values.
                wfila = New List(Of String)
                wfila.Add("Empresa")
                wfila.Add(VELTEVIK_Empresa)
                wfila.Add(False)
                wparam.Add(wfila)
                wfila = New List(Of String)
                wfila.Add("IdPpto")
                wfila.Add(TxtIdPpto.Text)
                wfila.Add(False)
                wparam.Add(wfila)
                wfila = New List(Of String)
                wfila.Add("CodigoArea")
                wfila.Add(TxtCodigoArea.Text)
                wfila.Add(False)
                wparam.Add(wfila)
                wfila = New List(Of String)
                wfila.Add("Partida")
                wfila.Add(TxtPartida.Text)
                wfila.Add(False)
                wparam.Add(wfila)
                wfila = New List(Of String)
                wfila.Add("Moneda")
                wfila.Add(ComboMoneda.Text)
                wfila.Add(False)
                wparam.Add(wfila)
                wfila = New List(Of String)
                wfila.Add("Codigo")
                wfila.Add(ComboOpcPartida.Text)
                wfila.Add(False)
                wparam.Add(wfila)

                ' This is the only call to Reporting in the Precios Unitarios branch, because
                ' every direct-load format returns before reaching it.
                wrep.CargaParametros(wparam)
                wrep.ShowDialog()
            End If
        ElseIf ComboInforme.Text = "Comparacion de Presupuestos (Original-Trabajo)" Then
            ' The report is looked up before the level check, so a level other than the three
            ' listed still leaves Inf_PptoCompara requested.
            wrep.BuscaReporte(VELTEVIK_Empresa, "Inf_PptoCompara")

            ' Nivel Recurso asks again for the same Inf_PptoCompara. Nivel Partida and Nivel Area
            ' call BuscaReporte a second time, with Inf_PptoComparaPar or Inf_PptoComparaArea.
            If ComboTipoInf.Text = "Nivel Recurso" Then
                wrep.BuscaReporte(VELTEVIK_Empresa, "Inf_PptoCompara")
            ElseIf ComboTipoInf.Text = "Nivel Partida" Then
                wrep.BuscaReporte(VELTEVIK_Empresa, "Inf_PptoComparaPar")
            ElseIf ComboTipoInf.Text = "Nivel Area" Then
                wrep.BuscaReporte(VELTEVIK_Empresa, "Inf_PptoComparaArea")
            End If

            ' In this branch CodigoArea is added before IdPpto, the reverse of the other branches.
            wfila = New List(Of String)
            wfila.Add("Empresa")
            wfila.Add(VELTEVIK_Empresa)
            wfila.Add(False)
            wparam.Add(wfila)
            wfila = New List(Of String)
            wfila.Add("CodigoArea")
            wfila.Add(TxtCodigoArea.Text)
            wfila.Add(False)
            wparam.Add(wfila)
            wfila = New List(Of String)
            wfila.Add("IdPpto")
            wfila.Add(TxtIdPpto.Text)
            wfila.Add(False)
            wparam.Add(wfila)

            ' All three levels get the same three rows, so changing the level changes only the
            ' report name.
            wrep.CargaParametros(wparam)
            wrep.ShowDialog()
        ElseIf ComboInforme.Text = "Presupuesto Desglosado" Then
            ' Desglosado uses Inf_PresupuestoXTipoRec with the company, budget and area rows, in
            ' the usual order.
            wrep.BuscaReporte(VELTEVIK_Empresa, "Inf_PresupuestoXTipoRec")

            wfila = New List(Of String)
            wfila.Add("Empresa")
            wfila.Add(VELTEVIK_Empresa)
            wfila.Add(False)
            wparam.Add(wfila)
            wfila = New List(Of String)
            wfila.Add("IdPpto")
            wfila.Add(TxtIdPpto.Text)
            wfila.Add(False)
            wparam.Add(wfila)
            wfila = New List(Of String)
            wfila.Add("CodigoArea")
            wfila.Add(TxtCodigoArea.Text)
            wfila.Add(False)
            wparam.Add(wfila)

            wrep.CargaParametros(wparam)
            wrep.ShowDialog()
        Else
            ' This message is shown when ComboInforme holds none of the known report titles,
            ' including when it is empty.
            MsgBox("Debe especificar informe.")
        End If
        Finally
            ' The Finally runs on every exit, including each Return and any exception. The viewer
            ' is disposed and the document is closed before its disposal even when neither was
            ' used.
            wform.Dispose()
            wreppartntoP.Close()
            wreppartntoP.Dispose()
        End Try
    End Sub

End Class
