' Builds and shows one Crystal Reports document for the budget whose id is in TxtIdPpto. The
' choice is driven by the text of ComboInforme and, depending on the report, by ComboTipoInf,
' ComboMoneda, ComboOpcPartida, ComboNivelClase, wreparteneto, VELTEVIK_Pais and
' VELTEVIK_SiglaInternet. Each call runs one chain: pick a layout path and load it, log every
' table onto the server and database held in the VELTEVIK_Conn_ globals, fill the parameters from
' form fields and globals, then block in ShowDialog. The viewer form and the report object are
' created for each call and released in Finally, so nothing carries over from one call to the
' next.
Option Compare Text

Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports CrystalDecisions.CrystalReports.Engine
Imports Microsoft.Office.Interop
Imports System.IO

Partial Public Class FormInfPresupuesto
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the Crystal Reports layout chosen by ComboInforme and the related combos from
    ''' VELTEVIK_RutaInformes. It then points every table of the layout at the configured database, sets
    ''' the parameters and shows the report modally in a new FormInformes. Every branch repeats the
    ''' same logon sequence, so any change to how reports connect has to be made in each branch.
    ''' </summary>
    Private Sub Imprimir1()

        ' Only one ReportDocument exists per call, and whichever branch runs loads into it.
        ' Finally closes and disposes it on every exit path, including the one where no title
        ' matched and nothing was loaded.
        Dim myRpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        ' The viewer is built before the title is checked, so even the no-match path creates a
        ' FormInformes, which Finally then disposes. Each branch hands myRpt to this form's
        ' CrystalReportViewer1 before showing it.
        Dim VisorI As New FormInformes
        Dim myReporting As New Reporting(VELTEVIK_Cliente)
        Dim Listado As New ArrayList
        ' Declared once and reused as the loop variable of every For Each over the report's
        ' tables, in whichever branch runs.
        Dim myTable As CrystalDecisions.CrystalReports.Engine.Table
        ' Each branch assigns a fresh ConnectionInfo to this variable just before its table loop,
        ' so the connection built for one report never feeds another.
        Dim myConnection As CrystalDecisions.Shared.ConnectionInfo
        ' Holds a composed layout path only in the branches that look for a VELTEVIK_SiglaInternet
        ' variant. The other branches pass their path straight to Load.
        Dim Rutina As String
        ' Receives each table's LogOnInfo inside the loops, has its ConnectionInfo replaced, and
        ' is handed back through ApplyLogOnInfo.
        Dim myLogOnInfo As CrystalDecisions.Shared.TableLogOnInfo

        Dim listaFotos As List(Of String)

        ' There is no Catch. A failure in Load, the logon loop, a parameter call or the viewer
        ' leaves this method as an exception to the caller, after Finally has released the viewer
        ' and the report.
        Try

        ' Because of Option Compare Text, report titles match regardless of case, and so do all
        ' the combo and country comparisons below. A title that matches no branch falls through to
        ' the message at the end.
        If ComboInforme.Text = "Presupuesto Resumido (Nivel Areas)" Then
            ' The summary layout name encodes three choices. The first letter is S when
            ' wreparteneto is "No", else N. The second is P when the chosen currency equals
            ' VELTEVIK_Moneda, else M. The third is C when the item option is "Codigo", else I. Peru
            ' adds "_PE". Example: "No", another currency, "Codigo" and Peru load
            ' Inf_PptoResumidoSMC_PE.rpt.
            If wreparteneto = "No" Then
                ' Inside the wreparteneto "No" half every summary file begins with S. This test
                ' then splits between the base-currency P files and the other-currency M files.
                If ComboMoneda.Text = VELTEVIK_Moneda Then
                    If ComboOpcPartida.Text = "Codigo" Then
                        ' VELTEVIK_Pais is compared after upper-casing, so any spelling of Peru selects
                        ' the _PE layout. Any other country uses the file without the suffix.
                        If VELTEVIK_Pais.ToUpper.ToString = "PERU" Then
                            ' Every path joins VELTEVIK_RutaInformes and the file name with a
                            ' backslash, so the folder value is used as given. Example: "No", base
                            ' currency, "Codigo" and Peru give VELTEVIK_RutaInformes &
                            ' "\Inf_PptoResumidoSPC_PE.rpt".
                            myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoResumidoSPC_PE.rpt")
                        Else
                            ' Load is called on the composed path with no existence check in this
                            ' branch, so a missing layout file ends the method through an
                            ' exception. Only the branches that use VELTEVIK_SiglaInternet test
                            ' for the file first.
                            myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoResumidoSPC.rpt")
                        End If
                    Else
                        ' The Peru test is repeated at every leaf. Each of the eight summary
                        ' combinations therefore has its own Peru and non-Peru file, which makes
                        ' sixteen possible paths.
                        If VELTEVIK_Pais.ToUpper.ToString = "PERU" Then
                            myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoResumidoSPI_PE.rpt")
                        Else
                            myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoResumidoSPI.rpt")
                        End If
                    End If
                Else
                    If ComboOpcPartida.Text = "Codigo" Then
                        If VELTEVIK_Pais.ToUpper.ToString = "PERU" Then
                            myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoResumidoSMC_PE.rpt")
                        Else
                            myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoResumidoSMC.rpt")
                        End If
                    Else
                        If VELTEVIK_Pais.ToUpper.ToString = "PERU" Then
                            myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoResumidoSMI_PE.rpt")
                        Else
                            myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoResumidoSMI.rpt")
                        End If
                    End If

                End If
            Else
                ' Any wreparteneto value other than "No" reaches this half, so the N layouts below
                ' cover all the remaining values, not just one.
                If ComboMoneda.Text = VELTEVIK_Moneda Then
                    If ComboOpcPartida.Text = "Codigo" Then
                        If VELTEVIK_Pais.ToUpper.ToString = "PERU" Then
                            ' Example: wreparteneto not "No", base currency, "Codigo" and Peru
                            ' load Inf_PptoResumidoNPC_PE.rpt.
                            myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoResumidoNPC_PE.rpt")
                        Else
                            myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoResumidoNPC.rpt")
                        End If
                    Else
                        If VELTEVIK_Pais.ToUpper.ToString = "PERU" Then
                            myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoResumidoNPI_PE.rpt")
                        Else
                            myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoResumidoNPI.rpt")
                        End If
                    End If

                Else
                    If ComboOpcPartida.Text = "Codigo" Then
                        If VELTEVIK_Pais.ToUpper.ToString = "PERU" Then
                            myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoResumidoNMC_PE.rpt")
                        Else
                            myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoResumidoNMC.rpt")
                        End If
                    Else
                        If VELTEVIK_Pais.ToUpper.ToString = "PERU" Then
                            myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoResumidoNMI_PE.rpt")
                        Else
                            ' The last combination outside Peru is wreparteneto not "No", other
                            ' currency and a non-"Codigo" option, which gives
                            ' Inf_PptoResumidoNMI.rpt.
                            myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoResumidoNMI.rpt")
                        End If
                    End If

                End If

            End If

            ' This runs after Load because the credentials apply to the tables of the layout that
            ' was just loaded.
            myRpt.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

            ' One ConnectionInfo object is shared by every table of the report. Each pass sets
            ' identical values, so all tables end up on the same server, database and account.
            myConnection = New CrystalDecisions.Shared.ConnectionInfo()
            For Each myTable In myRpt.Database.Tables

                ' VELTEVIK_Conn_ftp serves as the server name both here and as the server argument
                ' of SetDatabaseLogon. The user and password likewise match the values passed to
                ' SetDatabaseLogon, so the report-wide logon and the per-table logon name the same
                ' server, database and account.
                myConnection.ServerName = VELTEVIK_Conn_ftp
                myConnection.DatabaseName = VELTEVIK_Conn_bdatos
                myConnection.UserID = VELTEVIK_Conn_usuario
                myConnection.Password = VELTEVIK_Conn_clave

                ' The new connection reaches the table through ApplyLogOnInfo, so that call has to
                ' come after the connection is assigned.
                myLogOnInfo = myTable.LogOnInfo
                myLogOnInfo.ConnectionInfo = myConnection
                myTable.ApplyLogOnInfo(myLogOnInfo)

                ' After ApplyLogOnInfo the password is written once more, straight onto the
                ' table's current connection, so that connection ends up holding
                ' VELTEVIK_Conn_clave.
                myTable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave

                ' This repoints each table to VELTEVIK_Conn_bdatos under the dbo schema. For example,
                ' database "DB" and table "T" give "DB.dbo.T". The layout then reads the
                ' configured database whatever database it was designed against.
                myTable.Location = VELTEVIK_Conn_bdatos & ".dbo." & myTable.Name

            Next

            ' Names starting with "@" must match parameters declared in the loaded layout. Setting
            ' a name the layout does not declare raises an error, which is why each branch sets
            ' only its own list.
            myRpt.SetParameterValue("@Cliente", VELTEVIK_Cliente)
            ' @Cliente and @Empresa come from the VELTEVIK_ globals rather than from form
            ' controls, so every layout is bound to the current client and company. Of the first
            ' three parameters, only @IdPpto is read from the form.
            myRpt.SetParameterValue("@Empresa", VELTEVIK_Empresa)
            ' The budget id is passed as the raw text of TxtIdPpto, with no conversion.
            myRpt.SetParameterValue("@IdPpto", TxtIdPpto.Text)

            ' ShowDialog holds this method until the viewer is closed. Each call creates a fresh
            ' viewer form.
            VisorI.CrystalReportViewer1.ReportSource = myRpt
            ' Control returns here only after the user closes the viewer. The branch then ends and
            ' Finally disposes VisorI and the report.
            VisorI.ShowDialog()

        ElseIf ComboInforme.Text = "Presupuesto Detallado (Nivel Partidas)" Then

            ' Same S/N, P/M, C/I naming as the summary layouts, applied to the Inf_PptoDetallado
            ' files.
            If wreparteneto = "No" Then
                ' Example for the detailed family: wreparteneto "No", a currency other than
                ' VELTEVIK_Moneda, a non-"Codigo" option and a country other than Peru load
                ' Inf_PptoDetalladoSMI.rpt.
                If ComboMoneda.Text = VELTEVIK_Moneda Then
                    If ComboOpcPartida.Text = "Codigo" Then
                        If VELTEVIK_Pais.ToUpper.ToString = "PERU" Then
                            myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoDetalladoSPC_PE.rpt")
                        Else
                            myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoDetalladoSPC.rpt")
                        End If
                    Else
                        ' The detailed family also has sixteen paths: two wreparteneto halves, two
                        ' currency outcomes and two item options, each with a Peru file and a
                        ' non-Peru file.
                        If VELTEVIK_Pais.ToUpper.ToString = "PERU" Then
                            myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoDetalladoSPI_PE.rpt")
                        Else
                            myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoDetalladoSPI.rpt")
                        End If
                    End If
                Else
                    If ComboOpcPartida.Text = "Codigo" Then
                        If VELTEVIK_Pais.ToUpper.ToString = "PERU" Then
                            myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoDetalladoSMC_PE.rpt")
                        Else
                            myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoDetalladoSMC.rpt")
                        End If
                    Else
                        If VELTEVIK_Pais.ToUpper.ToString = "PERU" Then
                            myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoDetalladoSMI_PE.rpt")
                        Else
                            myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoDetalladoSMI.rpt")
                        End If
                    End If

                End If
            Else

                ' As in the summary branch, any wreparteneto value other than "No" lands here and
                ' picks the N detailed layouts.
                If ComboMoneda.Text = VELTEVIK_Moneda Then
                    If ComboOpcPartida.Text = "Codigo" Then
                        If VELTEVIK_Pais.ToUpper.ToString = "PERU" Then
                            myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoDetalladoNPC_PE.rpt")
                        Else
                            myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoDetalladoNPC.rpt")
                        End If
                    Else
                        If VELTEVIK_Pais.ToUpper.ToString = "PERU" Then
                            myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoDetalladoNPI_PE.rpt")
                        Else
                            myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoDetalladoNPI.rpt")
                        End If

                    End If
                Else
                    If ComboOpcPartida.Text = "Codigo" Then
                        If VELTEVIK_Pais.ToUpper.ToString = "PERU" Then
                            ' Example: wreparteneto not "No", other currency, "Codigo" and Peru
                            ' load Inf_PptoDetalladoNMC_PE.rpt.
                            myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoDetalladoNMC_PE.rpt")
                        Else
                            myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoDetalladoNMC.rpt")
                        End If
                    Else
                        If VELTEVIK_Pais.ToUpper.ToString = "PERU" Then
                            myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoDetalladoNMI_PE.rpt")
                        Else
                            myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoDetalladoNMI.rpt")
                        End If

                    End If

                End If
            End If

            myRpt.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

            myConnection = New CrystalDecisions.Shared.ConnectionInfo()
            For Each myTable In myRpt.Database.Tables

                myConnection.ServerName = VELTEVIK_Conn_ftp
                myConnection.DatabaseName = VELTEVIK_Conn_bdatos
                myConnection.UserID = VELTEVIK_Conn_usuario
                myConnection.Password = VELTEVIK_Conn_clave

                myLogOnInfo = myTable.LogOnInfo
                myLogOnInfo.ConnectionInfo = myConnection
                myTable.ApplyLogOnInfo(myLogOnInfo)

                myTable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave

                myTable.Location = VELTEVIK_Conn_bdatos & ".dbo." & myTable.Name

            Next

            myRpt.SetParameterValue("@Cliente", VELTEVIK_Cliente)
            myRpt.SetParameterValue("@Empresa", VELTEVIK_Empresa)
            myRpt.SetParameterValue("@IdPpto", TxtIdPpto.Text)
            ' The detailed layouts also receive the area code, which the summary layouts are never
            ' given.
            myRpt.SetParameterValue("@CodigoArea", TxtCodigoArea.Text)

            VisorI.CrystalReportViewer1.ReportSource = myRpt
            VisorI.ShowDialog()

        ElseIf ComboInforme.Text = "Presupuesto Detallado (Nivel Partidas MOP)" Then


            ' The MOP detailed layout varies only by country. Currency and item option reach it as
            ' @Moneda and @OpcPartida instead of choosing a file.
            If VELTEVIK_Pais.ToUpper.ToString = "PERU" Then
                ' wreparteneto, the currency and the item option do not pick the file here. Only
                ' two paths can be loaded for this title: one for Peru and one for any other
                ' country.
                myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoDetalladoMOP_PE.rpt")
            Else
                myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoDetalladoMOP.rpt")
            End If


            myRpt.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

            myConnection = New CrystalDecisions.Shared.ConnectionInfo()
            For Each myTable In myRpt.Database.Tables

                myConnection.ServerName = VELTEVIK_Conn_ftp
                myConnection.DatabaseName = VELTEVIK_Conn_bdatos
                myConnection.UserID = VELTEVIK_Conn_usuario
                myConnection.Password = VELTEVIK_Conn_clave

                myLogOnInfo = myTable.LogOnInfo
                myLogOnInfo.ConnectionInfo = myConnection
                myTable.ApplyLogOnInfo(myLogOnInfo)

                myTable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave

                myTable.Location = VELTEVIK_Conn_bdatos & ".dbo." & myTable.Name

            Next

            myRpt.SetParameterValue("@Cliente", VELTEVIK_Cliente)
            myRpt.SetParameterValue("@Empresa", VELTEVIK_Empresa)
            myRpt.SetParameterValue("@IdPpto", TxtIdPpto.Text)
            myRpt.SetParameterValue("@CodigoArea", TxtCodigoArea.Text)

            ' @Moneda receives the text of ComboMoneda itself, not the result of the base-currency
            ' test, so the layout gets the currency exactly as the combo shows it.
            myRpt.SetParameterValue("@Moneda", ComboMoneda.Text)
            ' This is the only branch that passes the item option as @OpcPartida. The Precios
            ' Unitarios branches send the same ComboOpcPartida text under @Codigo.
            myRpt.SetParameterValue("@OpcPartida", ComboOpcPartida.Text)

            VisorI.CrystalReportViewer1.ReportSource = myRpt
            VisorI.ShowDialog()

        ElseIf ComboInforme.Text = "Recursos del Presupuesto por Clases" Then

            ' @Clase below comes from TxtClase, while the level in the file name comes from
            ' ComboNivelClase. The two are read separately, so nothing here ties the class to the
            ' chosen level.
            If VELTEVIK_Pais.ToUpper.ToString = "PERU" Then
                ' The class level text goes straight into the file name. Level text "N" loads
                ' Inf_PptoRecursosN_PE.rpt for Peru, or Inf_PptoRecursosN.rpt otherwise. Every
                ' level offered in ComboNivelClase therefore needs a matching layout file.
                myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoRecursos" & ComboNivelClase.Text & "_PE.rpt")
            Else
                ' With an empty level text the concatenation gives Inf_PptoRecursos.rpt, and Load
                ' runs on that name as it stands.
                myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoRecursos" & ComboNivelClase.Text & ".rpt")
            End If

            myRpt.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

            myConnection = New CrystalDecisions.Shared.ConnectionInfo()
            For Each myTable In myRpt.Database.Tables

                myConnection.ServerName = VELTEVIK_Conn_ftp
                myConnection.DatabaseName = VELTEVIK_Conn_bdatos
                myConnection.UserID = VELTEVIK_Conn_usuario
                myConnection.Password = VELTEVIK_Conn_clave

                myLogOnInfo = myTable.LogOnInfo
                myLogOnInfo.ConnectionInfo = myConnection
                myTable.ApplyLogOnInfo(myLogOnInfo)

                myTable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave

                myTable.Location = VELTEVIK_Conn_bdatos & ".dbo." & myTable.Name

            Next

            myRpt.SetParameterValue("@Cliente", VELTEVIK_Cliente)
            myRpt.SetParameterValue("@Empresa", VELTEVIK_Empresa)
            myRpt.SetParameterValue("@IdPpto", TxtIdPpto.Text)
            ' @Clase goes to the by-class layout along with the three common parameters. No
            ' @CodigoArea is passed here, so the area code field plays no part in this report.
            myRpt.SetParameterValue("@Clase", TxtClase.Text)


            VisorI.CrystalReportViewer1.ReportSource = myRpt
            VisorI.ShowDialog()



        ElseIf ComboInforme.Text = "Recursos del Presupuesto y sus Actividades" Then



            ' Unlike the by-class report, this title loads one fixed layout per country and
            ' ignores ComboNivelClase. It still passes @Clase from TxtClase, as the by-class
            ' report does.
            If VELTEVIK_Pais.ToUpper.ToString = "PERU" Then
                myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoRecursosActiv_PE.rpt")
            Else
                myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoRecursosActiv.rpt")
            End If

            myRpt.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

            myConnection = New CrystalDecisions.Shared.ConnectionInfo()
            For Each myTable In myRpt.Database.Tables

                myConnection.ServerName = VELTEVIK_Conn_ftp
                myConnection.DatabaseName = VELTEVIK_Conn_bdatos
                myConnection.UserID = VELTEVIK_Conn_usuario
                myConnection.Password = VELTEVIK_Conn_clave

                myLogOnInfo = myTable.LogOnInfo
                myLogOnInfo.ConnectionInfo = myConnection
                myTable.ApplyLogOnInfo(myLogOnInfo)

                myTable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave

                myTable.Location = VELTEVIK_Conn_bdatos & ".dbo." & myTable.Name

            Next

            myRpt.SetParameterValue("@Cliente", VELTEVIK_Cliente)
            myRpt.SetParameterValue("@Empresa", VELTEVIK_Empresa)
            myRpt.SetParameterValue("@IdPpto", TxtIdPpto.Text)
            myRpt.SetParameterValue("@Clase", TxtClase.Text)

            VisorI.CrystalReportViewer1.ReportSource = myRpt
            VisorI.ShowDialog()


        ElseIf ComboInforme.Text = "Recursos por Actividad. Total Obra" Then

            ' This branch shares its five data parameters with the Precios Unitarios formats:
            ' @Partida is read from TxtPartida and @CodigoArea from TxtCodigoArea.
            If VELTEVIK_Pais.ToUpper.ToString = "PERU" Then
                myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoPreciosUnitariosTObra_PE.rpt")
            Else
                myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoPreciosUnitariosTObra.rpt")
            End If

            myRpt.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

            myConnection = New CrystalDecisions.Shared.ConnectionInfo()
            For Each myTable In myRpt.Database.Tables

                myConnection.ServerName = VELTEVIK_Conn_ftp
                myConnection.DatabaseName = VELTEVIK_Conn_bdatos
                myConnection.UserID = VELTEVIK_Conn_usuario
                myConnection.Password = VELTEVIK_Conn_clave

                myLogOnInfo = myTable.LogOnInfo
                myLogOnInfo.ConnectionInfo = myConnection
                myTable.ApplyLogOnInfo(myLogOnInfo)

                myTable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave

                myTable.Location = VELTEVIK_Conn_bdatos & ".dbo." & myTable.Name

            Next

            myRpt.SetParameterValue("@Cliente", VELTEVIK_Cliente)
            myRpt.SetParameterValue("@Empresa", VELTEVIK_Empresa)
            myRpt.SetParameterValue("@IdPpto", TxtIdPpto.Text)
            myRpt.SetParameterValue("@CodigoArea", TxtCodigoArea.Text)
            myRpt.SetParameterValue("@Partida", TxtPartida.Text)
            ' These layouts get empty strings for @Moneda and @Codigo. The Precios Unitarios
            ' formats pass the chosen currency and item option under the same names.
            myRpt.SetParameterValue("@Moneda", "")
            myRpt.SetParameterValue("@Codigo", "")


            VisorI.CrystalReportViewer1.ReportSource = myRpt
            VisorI.ShowDialog()


        ElseIf ComboInforme.Text = "Recursos por Actividad. Precios" Then

            ' Differs from the Total Obra branch only in the layout file. The logon and the
            ' parameter list, including the two empty strings, are the same.
            If VELTEVIK_Pais.ToUpper.ToString = "PERU" Then
                myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoPreciosUnitariosPrecios_PE.rpt")
            Else
                myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoPreciosUnitariosPrecios.rpt")
            End If

            myRpt.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

            myConnection = New CrystalDecisions.Shared.ConnectionInfo()
            For Each myTable In myRpt.Database.Tables

                myConnection.ServerName = VELTEVIK_Conn_ftp
                myConnection.DatabaseName = VELTEVIK_Conn_bdatos
                myConnection.UserID = VELTEVIK_Conn_usuario
                myConnection.Password = VELTEVIK_Conn_clave

                myLogOnInfo = myTable.LogOnInfo
                myLogOnInfo.ConnectionInfo = myConnection
                myTable.ApplyLogOnInfo(myLogOnInfo)

                myTable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave

                myTable.Location = VELTEVIK_Conn_bdatos & ".dbo." & myTable.Name

            Next

            myRpt.SetParameterValue("@Cliente", VELTEVIK_Cliente)
            myRpt.SetParameterValue("@Empresa", VELTEVIK_Empresa)
            myRpt.SetParameterValue("@IdPpto", TxtIdPpto.Text)
            myRpt.SetParameterValue("@CodigoArea", TxtCodigoArea.Text)
            myRpt.SetParameterValue("@Partida", TxtPartida.Text)
            myRpt.SetParameterValue("@Moneda", "")
            myRpt.SetParameterValue("@Codigo", "")

            VisorI.CrystalReportViewer1.ReportSource = myRpt
            VisorI.ShowDialog()



        ElseIf ComboInforme.Text = "Presupuesto Clasificado" Then

            ' Example: level text "2" outside Peru loads Inf_PptoClasificado2.rpt, and with Peru
            ' it loads Inf_PptoClasificado2_PE.rpt.
            If VELTEVIK_Pais.ToUpper.ToString = "PERU" Then
                ' Same rule of putting the level in the name as the resources-by-class layouts,
                ' applied to the Inf_PptoClasificado files. These layouts get no area code.
                myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoClasificado" & ComboNivelClase.Text & "_PE.rpt")
            Else
                myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoClasificado" & ComboNivelClase.Text & ".rpt")
            End If

            myRpt.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

            myConnection = New CrystalDecisions.Shared.ConnectionInfo()
            For Each myTable In myRpt.Database.Tables

                myConnection.ServerName = VELTEVIK_Conn_ftp
                myConnection.DatabaseName = VELTEVIK_Conn_bdatos
                myConnection.UserID = VELTEVIK_Conn_usuario
                myConnection.Password = VELTEVIK_Conn_clave

                myLogOnInfo = myTable.LogOnInfo
                myLogOnInfo.ConnectionInfo = myConnection
                myTable.ApplyLogOnInfo(myLogOnInfo)

                myTable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave

                myTable.Location = VELTEVIK_Conn_bdatos & ".dbo." & myTable.Name

            Next

            myRpt.SetParameterValue("@Cliente", VELTEVIK_Cliente)
            myRpt.SetParameterValue("@Empresa", VELTEVIK_Empresa)
            ' Only the three common parameters are passed. ComboNivelClase picks the file, but no
            ' class or level value reaches the layout as a parameter.
            myRpt.SetParameterValue("@IdPpto", TxtIdPpto.Text)

            VisorI.CrystalReportViewer1.ReportSource = myRpt
            VisorI.ShowDialog()

        ElseIf ComboInforme.Text = "Precios Unitarios" Then

            ' The format picks the layout family. Within each family, the base currency
            ' (ComboMoneda equal to VELTEVIK_Moneda) picks the plain layout and any other currency
            ' picks the _OMonedas layout, or MOP2 for "Formato MOP". A format that matches none of
            ' these shows nothing and gives no message.
            If ComboTipoInf.Text = "Formato MOP" Then

                ' For the MOP format, the base-currency test decides between MOP1 and MOP2. It
                ' also decides whether the title parameters are set.
                If ComboMoneda.Text = VELTEVIK_Moneda Then

                    If VELTEVIK_Pais.ToUpper.ToString = "PERU" Then
                        myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoPreciosUnitariosMOP1_PE.rpt")
                    Else
                        ' Outside Peru, the base-currency MOP format loads
                        ' Inf_PptoPreciosUnitariosMOP1.rpt, and the two title text fields are then
                        ' applied to it.
                        myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoPreciosUnitariosMOP1.rpt")
                    End If

                    ' These two parameters are set only with the MOP1 layout, before logon. The
                    ' MOP2 layout used for other currencies receives neither.
                    myRpt.SetParameterValue("TituloSuperior", TxtTituloSuperior.Text)
                    myRpt.SetParameterValue("RepresentanteLegal", TxtRepresentante.Text)
                Else

                    ' Example: another currency and Peru give Inf_PptoPreciosUnitariosMOP2_PE.rpt.
                    If VELTEVIK_Pais.ToUpper.ToString = "PERU" Then
                        myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoPreciosUnitariosMOP2_PE.rpt")
                    Else
                        myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoPreciosUnitariosMOP2.rpt")
                    End If

                End If

                myRpt.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

                myConnection = New CrystalDecisions.Shared.ConnectionInfo()
                For Each myTable In myRpt.Database.Tables

                    myConnection.ServerName = VELTEVIK_Conn_ftp
                    myConnection.DatabaseName = VELTEVIK_Conn_bdatos
                    myConnection.UserID = VELTEVIK_Conn_usuario
                    myConnection.Password = VELTEVIK_Conn_clave

                    myLogOnInfo = myTable.LogOnInfo
                    myLogOnInfo.ConnectionInfo = myConnection
                    myTable.ApplyLogOnInfo(myLogOnInfo)

                    myTable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave

                    myTable.Location = VELTEVIK_Conn_bdatos & ".dbo." & myTable.Name

                Next

                myRpt.SetParameterValue("@Cliente", VELTEVIK_Cliente)
                myRpt.SetParameterValue("@Empresa", VELTEVIK_Empresa)
                myRpt.SetParameterValue("@IdPpto", TxtIdPpto.Text)
                myRpt.SetParameterValue("@CodigoArea", TxtCodigoArea.Text)
                myRpt.SetParameterValue("@Partida", TxtPartida.Text)
                myRpt.SetParameterValue("@Moneda", ComboMoneda.Text)
                ' In all Precios Unitarios formats @Moneda and @Codigo carry the combo texts. The
                ' Recursos por Actividad branches send empty strings under the same two names.
                myRpt.SetParameterValue("@Codigo", ComboOpcPartida.Text)
                VisorI.CrystalReportViewer1.ReportSource = myRpt
                VisorI.ShowDialog()

            ElseIf ComboTipoInf.Text = "Formato clasico" Then


                ' The classic format follows the same base-currency split, with _OMonedas marking
                ' the other-currency layouts.
                If ComboMoneda.Text = VELTEVIK_Moneda Then
                    If VELTEVIK_Pais.ToUpper.ToString = "PERU" Then
                        myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoPreciosUnitarios_PE.rpt")
                    Else
                        myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoPreciosUnitarios.rpt")
                    End If
                Else
                    If VELTEVIK_Pais.ToUpper.ToString = "PERU" Then
                        ' The Peru suffix comes after _OMonedas: another currency and Peru give
                        ' Inf_PptoPreciosUnitarios_OMonedas_PE.rpt.
                        myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoPreciosUnitarios_OMonedas_PE.rpt")
                    Else
                        myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoPreciosUnitarios_OMonedas.rpt")
                    End If

                End If

                myRpt.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

                myConnection = New CrystalDecisions.Shared.ConnectionInfo()
                For Each myTable In myRpt.Database.Tables

                    myConnection.ServerName = VELTEVIK_Conn_ftp
                    myConnection.DatabaseName = VELTEVIK_Conn_bdatos
                    myConnection.UserID = VELTEVIK_Conn_usuario
                    myConnection.Password = VELTEVIK_Conn_clave

                    myLogOnInfo = myTable.LogOnInfo
                    myLogOnInfo.ConnectionInfo = myConnection
                    myTable.ApplyLogOnInfo(myLogOnInfo)

                    myTable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave

                    myTable.Location = VELTEVIK_Conn_bdatos & ".dbo." & myTable.Name

                Next

                myRpt.SetParameterValue("@Cliente", VELTEVIK_Cliente)
                myRpt.SetParameterValue("@Empresa", VELTEVIK_Empresa)
                myRpt.SetParameterValue("@IdPpto", TxtIdPpto.Text)
                myRpt.SetParameterValue("@CodigoArea", TxtCodigoArea.Text)
                myRpt.SetParameterValue("@Partida", TxtPartida.Text)
                myRpt.SetParameterValue("@Moneda", ComboMoneda.Text)
                myRpt.SetParameterValue("@Codigo", ComboOpcPartida.Text)
                VisorI.CrystalReportViewer1.ReportSource = myRpt
                VisorI.ShowDialog()


            ElseIf ComboTipoInf.Text = "Formato MOP Global" Then

                ' MOP Global uses the same four-way choice of currency and country as the classic
                ' format, applied to the MOPGLOBAL files, and it sets no title parameters.
                If ComboMoneda.Text = VELTEVIK_Moneda Then
                    If VELTEVIK_Pais.ToUpper.ToString = "PERU" Then
                        myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoPreciosUnitariosMOPGLOBAL_PE.rpt")
                    Else
                        myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoPreciosUnitariosMOPGLOBAL.rpt")
                    End If
                Else
                    If VELTEVIK_Pais.ToUpper.ToString = "PERU" Then
                        ' Example: another currency and Peru give
                        ' Inf_PptoPreciosUnitariosMOPGLOBAL_OMonedas_PE.rpt.
                        myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoPreciosUnitariosMOPGLOBAL_OMonedas_PE.rpt")
                    Else
                        myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoPreciosUnitariosMOPGLOBAL_OMonedas.rpt")
                    End If
                End If
                myRpt.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

                myConnection = New CrystalDecisions.Shared.ConnectionInfo()
                For Each myTable In myRpt.Database.Tables

                    myConnection.ServerName = VELTEVIK_Conn_ftp
                    myConnection.DatabaseName = VELTEVIK_Conn_bdatos
                    myConnection.UserID = VELTEVIK_Conn_usuario
                    myConnection.Password = VELTEVIK_Conn_clave

                    myLogOnInfo = myTable.LogOnInfo
                    myLogOnInfo.ConnectionInfo = myConnection
                    myTable.ApplyLogOnInfo(myLogOnInfo)

                    myTable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave

                    myTable.Location = VELTEVIK_Conn_bdatos & ".dbo." & myTable.Name

                Next

                myRpt.SetParameterValue("@Cliente", VELTEVIK_Cliente)
                myRpt.SetParameterValue("@Empresa", VELTEVIK_Empresa)
                myRpt.SetParameterValue("@IdPpto", TxtIdPpto.Text)
                myRpt.SetParameterValue("@CodigoArea", TxtCodigoArea.Text)
                myRpt.SetParameterValue("@Partida", TxtPartida.Text)
                myRpt.SetParameterValue("@Moneda", ComboMoneda.Text)
                myRpt.SetParameterValue("@Codigo", ComboOpcPartida.Text)
                VisorI.CrystalReportViewer1.ReportSource = myRpt
                VisorI.ShowDialog()

            ElseIf ComboTipoInf.Text = "Formato MOP2" Then

                ' The format text "Formato MOP2" loads the MOP4 files. The number in the format
                ' name differs from the number in the file name, and only this branch sets that
                ' mapping.
                If ComboMoneda.Text = VELTEVIK_Moneda Then
                    If VELTEVIK_Pais.ToUpper.ToString = "PERU" Then
                        myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoPreciosUnitariosMOP4_PE.rpt")
                    Else
                        ' Example: base currency outside Peru gives
                        ' Inf_PptoPreciosUnitariosMOP4.rpt. No title or representative parameter
                        ' is set for any MOP4 layout.
                        myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoPreciosUnitariosMOP4.rpt")
                    End If
                Else
                    If VELTEVIK_Pais.ToUpper.ToString = "PERU" Then
                        myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoPreciosUnitariosMOP4_OMonedas_PE.rpt")
                    Else
                        myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoPreciosUnitariosMOP4_OMonedas.rpt")
                    End If
                End If

                myRpt.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

                myConnection = New CrystalDecisions.Shared.ConnectionInfo()
                For Each myTable In myRpt.Database.Tables

                    myConnection.ServerName = VELTEVIK_Conn_ftp
                    myConnection.DatabaseName = VELTEVIK_Conn_bdatos
                    myConnection.UserID = VELTEVIK_Conn_usuario
                    myConnection.Password = VELTEVIK_Conn_clave

                    myLogOnInfo = myTable.LogOnInfo
                    myLogOnInfo.ConnectionInfo = myConnection
                    myTable.ApplyLogOnInfo(myLogOnInfo)

                    myTable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave

                    myTable.Location = VELTEVIK_Conn_bdatos & ".dbo." & myTable.Name

                Next

                myRpt.SetParameterValue("@Cliente", VELTEVIK_Cliente)
                myRpt.SetParameterValue("@Empresa", VELTEVIK_Empresa)
                myRpt.SetParameterValue("@IdPpto", TxtIdPpto.Text)
                myRpt.SetParameterValue("@CodigoArea", TxtCodigoArea.Text)
                myRpt.SetParameterValue("@Partida", TxtPartida.Text)
                myRpt.SetParameterValue("@Moneda", ComboMoneda.Text)
                myRpt.SetParameterValue("@Codigo", ComboOpcPartida.Text)
                VisorI.CrystalReportViewer1.ReportSource = myRpt
                VisorI.ShowDialog()

            ElseIf ComboTipoInf.Text = "Formato MOP3" Then


                ' "Formato MOP3" loads the MOP5 files. This branch does not test VELTEVIK_Pais,
                ' and for the base currency the VELTEVIK_SiglaInternet suffix takes the place of
                ' the Peru rule.
                If ComboMoneda.Text = VELTEVIK_Moneda Then

                    ' The layout name gets a suffix made from VELTEVIK_SiglaInternet with dots turned
                    ' into underscores. The one exception is ".CL", which keeps the plain name.
                    ' With ".xx" this gives "\Inf_PptoPreciosUnitariosMOP5_xx.rpt". Under Option
                    ' Compare Text the ".CL" test ignores case, so ".cl" also gets no suffix.
                    Rutina = VELTEVIK_RutaInformes & "\Inf_PptoPreciosUnitariosMOP5" & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"

                    ' With ".CL", Rutina already has no suffix. If that plain file is missing, the
                    ' Replace below looks for "_CL.rpt", which the path does not contain, so
                    ' Rutina stays as it is. A sigla without a dot, such as "xx", gives
                    ' "...MOP5xx.rpt" and falls back the same way to "...MOP5.rpt".
                    If Not File.Exists(Rutina) Then
                        ' When no suffixed layout file exists, the "_xx.rpt" ending is swapped for
                        ' ".rpt", so "\Inf_PptoPreciosUnitariosMOP5_xx.rpt" becomes
                        ' "\Inf_PptoPreciosUnitariosMOP5.rpt". Load then runs on that name without
                        ' a second existence check.
                        Rutina = Replace(Rutina, Replace(VELTEVIK_SiglaInternet, ".", "_") & ".rpt", ".rpt")
                    End If

                    ' The title parameters are set right after Load, and only for this
                    ' base-currency MOP5 layout.
                    myRpt.Load(Rutina)
                    myRpt.SetParameterValue("TituloSuperior", TxtTituloSuperior.Text)
                    myRpt.SetParameterValue("RepresentanteLegal", TxtRepresentante.Text)
                Else
                    ' The other-currency MOP5 layout has one fixed name. It has no Peru variant
                    ' and no suffix lookup, and it gets no title parameters.
                    myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoPreciosUnitariosMOP5_OMonedas.rpt")
                End If

                myRpt.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

                myConnection = New CrystalDecisions.Shared.ConnectionInfo()
                For Each myTable In myRpt.Database.Tables

                    myConnection.ServerName = VELTEVIK_Conn_ftp
                    myConnection.DatabaseName = VELTEVIK_Conn_bdatos
                    myConnection.UserID = VELTEVIK_Conn_usuario
                    myConnection.Password = VELTEVIK_Conn_clave

                    myLogOnInfo = myTable.LogOnInfo
                    myLogOnInfo.ConnectionInfo = myConnection
                    myTable.ApplyLogOnInfo(myLogOnInfo)

                    myTable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave

                    myTable.Location = VELTEVIK_Conn_bdatos & ".dbo." & myTable.Name

                Next

                myRpt.SetParameterValue("@Cliente", VELTEVIK_Cliente)
                myRpt.SetParameterValue("@Empresa", VELTEVIK_Empresa)
                myRpt.SetParameterValue("@IdPpto", TxtIdPpto.Text)
                myRpt.SetParameterValue("@CodigoArea", TxtCodigoArea.Text)
                myRpt.SetParameterValue("@Partida", TxtPartida.Text)
                myRpt.SetParameterValue("@Moneda", ComboMoneda.Text)
                myRpt.SetParameterValue("@Codigo", ComboOpcPartida.Text)
                VisorI.CrystalReportViewer1.ReportSource = myRpt
                VisorI.ShowDialog()


            ElseIf ComboTipoInf.Text = "Formato MOP4" Then

                ' "Formato MOP4" loads the MOP6 files. As with MOP5 it makes no Peru test, and
                ' here the VELTEVIK_SiglaInternet suffix lookup runs in both currency halves.
                If ComboMoneda.Text = VELTEVIK_Moneda Then
                    ' Same suffix rule and plain-name fallback as the MOP5 layout.
                    Rutina = VELTEVIK_RutaInformes & "\Inf_PptoPreciosUnitariosMOP6" & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"
                    ' Fallback example with sigla ".xx": a missing "...MOP6_xx.rpt" becomes
                    ' "...MOP6.rpt", which Load then opens without checking.
                    If Not File.Exists(Rutina) Then
                        Rutina = Replace(Rutina, Replace(VELTEVIK_SiglaInternet, ".", "_") & ".rpt", ".rpt")
                    End If

                    myRpt.Load(Rutina)
                    ' Only the representative is set for the base-currency MOP6 layout. Its
                    ' _OMonedas counterpart gets no extra parameters.
                    myRpt.SetParameterValue("RepresentanteLegal", TxtRepresentante.Text)
                Else
                    ' In the other-currency layout the suffix follows "_OMonedas", as in
                    ' "Inf_PptoPreciosUnitariosMOP6_OMonedas_xx.rpt". The fallback to
                    ' "Inf_PptoPreciosUnitariosMOP6_OMonedas.rpt" works the same way as for MOP5.
                    Rutina = VELTEVIK_RutaInformes & "\Inf_PptoPreciosUnitariosMOP6_OMonedas" & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"
                    If Not File.Exists(Rutina) Then
                        Rutina = Replace(Rutina, Replace(VELTEVIK_SiglaInternet, ".", "_") & ".rpt", ".rpt")
                    End If
                    myRpt.Load(Rutina)
                End If

                myRpt.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

                myConnection = New CrystalDecisions.Shared.ConnectionInfo()
                For Each myTable In myRpt.Database.Tables

                    myConnection.ServerName = VELTEVIK_Conn_ftp
                    myConnection.DatabaseName = VELTEVIK_Conn_bdatos
                    myConnection.UserID = VELTEVIK_Conn_usuario
                    myConnection.Password = VELTEVIK_Conn_clave

                    myLogOnInfo = myTable.LogOnInfo
                    myLogOnInfo.ConnectionInfo = myConnection
                    myTable.ApplyLogOnInfo(myLogOnInfo)

                    myTable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave

                    myTable.Location = VELTEVIK_Conn_bdatos & ".dbo." & myTable.Name

                Next

                myRpt.SetParameterValue("@Cliente", VELTEVIK_Cliente)
                myRpt.SetParameterValue("@Empresa", VELTEVIK_Empresa)
                myRpt.SetParameterValue("@IdPpto", TxtIdPpto.Text)
                myRpt.SetParameterValue("@CodigoArea", TxtCodigoArea.Text)
                myRpt.SetParameterValue("@Partida", TxtPartida.Text)
                myRpt.SetParameterValue("@Moneda", ComboMoneda.Text)
                myRpt.SetParameterValue("@Codigo", ComboOpcPartida.Text)
                VisorI.CrystalReportViewer1.ReportSource = myRpt
                VisorI.ShowDialog()


            ElseIf ComboTipoInf.Text = "Formato MOP Global2" Then


                ' "Formato MOP Global2" loads the MOPGLOBAL2 files, with no Peru test and with the
                ' suffix lookup in both currency halves.
                If ComboMoneda.Text = VELTEVIK_Moneda Then
                    ' Same suffix rule and fallback as MOP5, on the MOPGLOBAL2 files.
                    Rutina = VELTEVIK_RutaInformes & "\Inf_PptoPreciosUnitariosMOPGLOBAL2" & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"
                    If Not File.Exists(Rutina) Then
                        Rutina = Replace(Rutina, Replace(VELTEVIK_SiglaInternet, ".", "_") & ".rpt", ".rpt")
                    End If
                    myRpt.Load(Rutina)
                    ' As with MOP6, only the base-currency MOPGLOBAL2 layout receives the
                    ' representative.
                    myRpt.SetParameterValue("RepresentanteLegal", TxtRepresentante.Text)
                Else
                    ' Example with sigla ".xx": Inf_PptoPreciosUnitariosMOPGLOBAL2_OMonedas_xx.rpt
                    ' is loaded if present, otherwise
                    ' Inf_PptoPreciosUnitariosMOPGLOBAL2_OMonedas.rpt.
                    Rutina = VELTEVIK_RutaInformes & "\Inf_PptoPreciosUnitariosMOPGLOBAL2_OMonedas" & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"
                    If Not File.Exists(Rutina) Then
                        Rutina = Replace(Rutina, Replace(VELTEVIK_SiglaInternet, ".", "_") & ".rpt", ".rpt")
                    End If
                    myRpt.Load(Rutina)
                End If

                myRpt.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

                myConnection = New CrystalDecisions.Shared.ConnectionInfo()
                For Each myTable In myRpt.Database.Tables

                    myConnection.ServerName = VELTEVIK_Conn_ftp
                    myConnection.DatabaseName = VELTEVIK_Conn_bdatos
                    myConnection.UserID = VELTEVIK_Conn_usuario
                    myConnection.Password = VELTEVIK_Conn_clave

                    myLogOnInfo = myTable.LogOnInfo
                    myLogOnInfo.ConnectionInfo = myConnection
                    myTable.ApplyLogOnInfo(myLogOnInfo)

                    myTable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave

                    myTable.Location = VELTEVIK_Conn_bdatos & ".dbo." & myTable.Name

                Next

                myRpt.SetParameterValue("@Cliente", VELTEVIK_Cliente)
                myRpt.SetParameterValue("@Empresa", VELTEVIK_Empresa)
                myRpt.SetParameterValue("@IdPpto", TxtIdPpto.Text)
                myRpt.SetParameterValue("@CodigoArea", TxtCodigoArea.Text)
                myRpt.SetParameterValue("@Partida", TxtPartida.Text)
                myRpt.SetParameterValue("@Moneda", ComboMoneda.Text)
                myRpt.SetParameterValue("@Codigo", ComboOpcPartida.Text)
                VisorI.CrystalReportViewer1.ReportSource = myRpt
                VisorI.ShowDialog()

            ElseIf ComboTipoInf.Text = "Formato Prop.Mun." Then

                ' Both currency halves only compose Rutina here, so a single Load after the If
                ' serves either one. Rutina is assigned on both paths before that Load.
                If ComboMoneda.Text = VELTEVIK_Moneda Then
                    ' Same suffix rule and fallback as MOP5, on the PropMun files.
                    Rutina = VELTEVIK_RutaInformes & "\Inf_PptoPreciosUnitariosPropMun" & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"
                    If Not File.Exists(Rutina) Then
                        Rutina = Replace(Rutina, Replace(VELTEVIK_SiglaInternet, ".", "_") & ".rpt", ".rpt")
                    End If
                Else
                    ' Example with sigla ".xx" and another currency:
                    ' Inf_PptoPreciosUnitariosPropMun_OMonedas_xx.rpt, or
                    ' Inf_PptoPreciosUnitariosPropMun_OMonedas.rpt when that file is missing.
                    Rutina = VELTEVIK_RutaInformes & "\Inf_PptoPreciosUnitariosPropMun_OMonedas" & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"
                    If Not File.Exists(Rutina) Then
                        Rutina = Replace(Rutina, Replace(VELTEVIK_SiglaInternet, ".", "_") & ".rpt", ".rpt")
                    End If
                End If

                ' As in the other suffix branches, the fallback name reaches Load without a second
                ' existence check, here for either currency.
                myRpt.Load(Rutina)

                ' Here both title parameters are set for either currency, after whichever PropMun
                ' layout was chosen has been loaded.
                myRpt.SetParameterValue("TituloSuperior", TxtTituloSuperior.Text)
                myRpt.SetParameterValue("RepresentanteLegal", TxtRepresentante.Text)

                myRpt.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

                myConnection = New CrystalDecisions.Shared.ConnectionInfo()
                For Each myTable In myRpt.Database.Tables

                    myConnection.ServerName = VELTEVIK_Conn_ftp
                    myConnection.DatabaseName = VELTEVIK_Conn_bdatos
                    myConnection.UserID = VELTEVIK_Conn_usuario
                    myConnection.Password = VELTEVIK_Conn_clave

                    myLogOnInfo = myTable.LogOnInfo
                    myLogOnInfo.ConnectionInfo = myConnection
                    myTable.ApplyLogOnInfo(myLogOnInfo)

                    myTable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave

                    myTable.Location = VELTEVIK_Conn_bdatos & ".dbo." & myTable.Name

                Next

                myRpt.SetParameterValue("@Cliente", VELTEVIK_Cliente)
                myRpt.SetParameterValue("@Empresa", VELTEVIK_Empresa)
                myRpt.SetParameterValue("@IdPpto", TxtIdPpto.Text)
                myRpt.SetParameterValue("@CodigoArea", TxtCodigoArea.Text)
                myRpt.SetParameterValue("@Partida", TxtPartida.Text)
                myRpt.SetParameterValue("@Moneda", ComboMoneda.Text)
                myRpt.SetParameterValue("@Codigo", ComboOpcPartida.Text)
                VisorI.CrystalReportViewer1.ReportSource = myRpt
                VisorI.ShowDialog()

            End If

        ElseIf ComboInforme.Text = "Comparacion de Presupuestos (Original-Trabajo)" Then

            ' The comparison level picks the layout. All three levels then share the same logon
            ' and the same four parameters.
            If ComboTipoInf.Text = "Nivel Recurso" Then
                If VELTEVIK_Pais.ToUpper.ToString = "PERU" Then
                    myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoCompara_PE.rpt")
                Else
                    myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoCompara.rpt")
                End If
            ElseIf ComboTipoInf.Text = "Nivel Partida" Then
                ' Example: "Nivel Partida" outside Peru loads Inf_PptoComparaPar.rpt, and with
                ' Peru it loads Inf_PptoComparaPar_PE.rpt.
                If VELTEVIK_Pais.ToUpper.ToString = "PERU" Then
                    myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoComparaPar_PE.rpt")
                Else
                    myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PptoComparaPar.rpt")
                End If
            ElseIf ComboTipoInf.Text = "Nivel Area" Then

                ' Among the comparison levels, only the area level uses the VELTEVIK_SiglaInternet
                ' suffix and fallback. The other two levels use the Peru rule.
                Rutina = VELTEVIK_RutaInformes & "\Inf_PptoComparaArea" & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"

                ' Example with sigla ".xx": Inf_PptoComparaArea_xx.rpt is loaded if present,
                ' otherwise Inf_PptoComparaArea.rpt. A sigla of ".CL" goes straight to
                ' Inf_PptoComparaArea.rpt.
                If Not File.Exists(Rutina) Then
                    Rutina = Replace(Rutina, Replace(VELTEVIK_SiglaInternet, ".", "_") & ".rpt", ".rpt")
                End If

                ' Rutina is loaded as composed, whether the suffixed file was found or the
                ' fallback name replaced it.
                myRpt.Load(Rutina)

            End If


            ' The logon and parameter steps sit outside the level If, so they run whichever level
            ' matched. If ComboTipoInf matches none of the three levels, no Load happens, yet
            ' these steps and ShowDialog still run on myRpt.
            myRpt.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

            myConnection = New CrystalDecisions.Shared.ConnectionInfo()
            For Each myTable In myRpt.Database.Tables

                myConnection.ServerName = VELTEVIK_Conn_ftp
                myConnection.DatabaseName = VELTEVIK_Conn_bdatos
                myConnection.UserID = VELTEVIK_Conn_usuario
                myConnection.Password = VELTEVIK_Conn_clave

                myLogOnInfo = myTable.LogOnInfo
                myLogOnInfo.ConnectionInfo = myConnection
                myTable.ApplyLogOnInfo(myLogOnInfo)

                myTable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave

                myTable.Location = VELTEVIK_Conn_bdatos & ".dbo." & myTable.Name

            Next

            myRpt.SetParameterValue("@Cliente", VELTEVIK_Cliente)
            myRpt.SetParameterValue("@Empresa", VELTEVIK_Empresa)
            myRpt.SetParameterValue("@IdPpto", TxtIdPpto.Text)
            ' @CodigoArea is passed for every comparison level, the resource and item levels
            ' included.
            myRpt.SetParameterValue("@CodigoArea", TxtCodigoArea.Text)
            VisorI.CrystalReportViewer1.ReportSource = myRpt
            VisorI.ShowDialog()


        ElseIf ComboInforme.Text = "Presupuesto Desglosado" Then

            ' The breakdown report loads one layout per country and passes the same four
            ' parameters as the comparison report.
            If VELTEVIK_Pais.ToUpper.ToString = "PERU" Then
                myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PresupuestoXTipoRec_PE.rpt")
            Else
                myRpt.Load(VELTEVIK_RutaInformes & "\Inf_PresupuestoXTipoRec.rpt")
            End If

            myRpt.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

            myConnection = New CrystalDecisions.Shared.ConnectionInfo()
            For Each myTable In myRpt.Database.Tables

                myConnection.ServerName = VELTEVIK_Conn_ftp
                myConnection.DatabaseName = VELTEVIK_Conn_bdatos
                myConnection.UserID = VELTEVIK_Conn_usuario
                myConnection.Password = VELTEVIK_Conn_clave

                myLogOnInfo = myTable.LogOnInfo
                myLogOnInfo.ConnectionInfo = myConnection
                myTable.ApplyLogOnInfo(myLogOnInfo)

                myTable.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave

                myTable.Location = VELTEVIK_Conn_bdatos & ".dbo." & myTable.Name

            Next

            myRpt.SetParameterValue("@Cliente", VELTEVIK_Cliente)
            myRpt.SetParameterValue("@Empresa", VELTEVIK_Empresa)
            myRpt.SetParameterValue("@IdPpto", TxtIdPpto.Text)
            myRpt.SetParameterValue("@CodigoArea", TxtCodigoArea.Text)
            VisorI.CrystalReportViewer1.ReportSource = myRpt
            VisorI.ShowDialog()


        Else
            ' Reached only when the report title matches none of the branches above. Nothing is
            ' loaded or shown.
            MsgBox("Debe especificar informe.")
        End If

        Finally
            ' Runs after ShowDialog returns or after an exception. The viewer, which holds myRpt
            ' as its ReportSource, is disposed before the report is closed and disposed.
            VisorI.Dispose()
            ' Close and Dispose run here even when no title matched and no layout was loaded.
            myRpt.Close()
            myRpt.Dispose()
        End Try

    End Sub

End Class
