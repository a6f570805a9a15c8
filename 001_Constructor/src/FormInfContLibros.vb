' Lets the user print an accounting ledger for a chosen year, month, book and document type, and
' export one month's ledger to a file. Load fills the combos from VELTEVIK_Fecha and fixes some
' options outside Chile. The book combo's change and lost-focus events rebuild the document-type
' list, from fixed aTipoDoc positions for Chile or from a per-country lookup elsewhere.
' ButtonImprimir_Click picks a Crystal report file, points every table at the configured database
' and shows it in FormInformes; Resumido fee books go through ImprimirHonorarios and Reporting
' instead. generarcsv_Click either hands Peru's export to TxtPrint or writes a semicolon-separated
' CSV from a stored procedure.
Option Compare Text

Imports System.IO

''' <summary>
''' Prints purchase, sales and professional-fee ledgers through Crystal Reports or Reporting, and
''' exports a month's ledger to CSV or to Peru's text files. It reads the VELTEVIK_ globals for paths,
''' connection and company.
''' </summary>
Public Class FormInfContLibros
    Public MOD_AccionActual As String
    Public MOD_LlaveActual
    ''' <summary>
    ''' Refilled by Llena_tipoDocPaises each time the document list is rebuilt for a country other
    ''' than Chile.
    ''' </summary>
    Dim DTparDoc As New DataTable

    Private Sub FormInfContLibros_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    ''' <summary>
    ''' Calls the shared ClearMemory routine whenever the form closes, whatever the close reason.
    ''' </summary>
    Private Sub FormInfContLibros_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormInfContLibros_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Defaults for both the print controls (TxtAno, ComboMes) and the export controls
        ' (txtanioexp, cbomesesexp) come from VELTEVIK_Fecha.
        TxtAno.Text = Year(VELTEVIK_Fecha)
        ComboTipoLibro.Items.Clear()
        ComboTipoLibro.Items.Add("Compras")
        ComboTipoLibro.Items.Add("Ventas")
        ComboTipoLibro.Items.Add("Honorarios")
        ComboTipoLibro.Items.Add("Otras compras")
        ' Setting SelectedIndex raises SelectedIndexChanged, which fills ComboTipoDoc and shows
        ' the order combo. VELTEVIK_Pais must already be set at this point.
        ComboTipoLibro.SelectedIndex = 0
        ComboMes.Items.Clear()
        ' The blank first item lets the month be left empty. ButtonImprimir_Click then passes ""
        ' as @Mes, while ImprimirHonorarios falls back to the month of VELTEVIK_Fecha.
        ComboMes.Items.Add("")
        ComboMes.Items.Add("1")
        ComboMes.Items.Add("2")
        ComboMes.Items.Add("3")
        ComboMes.Items.Add("4")
        ComboMes.Items.Add("5")
        ComboMes.Items.Add("6")
        ComboMes.Items.Add("7")
        ComboMes.Items.Add("8")
        ComboMes.Items.Add("9")
        ComboMes.Items.Add("10")
        ComboMes.Items.Add("11")
        ComboMes.Items.Add("12")
        ' Setting Text to the month number selects the matching item, so month 3 selects "3".
        ComboMes.Text = Month(VELTEVIK_Fecha)
        ' CboOrden is shown only for Compras. Its value is still read for the Cuenta and
        ' CResultado reports.
        CboOrden.Items.Add("Correlativo")
        CboOrden.Items.Add("Fecha")
        CboOrden.SelectedIndex = 0
        ' Landscape starts off. In Chile the user may turn it on; elsewhere it is forced on and
        ' locked below.
        chkApaisado.Checked = False
        txtanioexp.Text = Year(VELTEVIK_Fecha)
        cbomesesexp.Items.Clear()
        ' The CSV path in generarcsv_Click refuses this blank entry before running any query.
        cbomesesexp.Items.Add("")
        cbomesesexp.Items.Add("1")
        cbomesesexp.Items.Add("2")
        cbomesesexp.Items.Add("3")
        cbomesesexp.Items.Add("4")
        cbomesesexp.Items.Add("5")
        cbomesesexp.Items.Add("6")
        cbomesesexp.Items.Add("7")
        cbomesesexp.Items.Add("8")
        cbomesesexp.Items.Add("9")
        cbomesesexp.Items.Add("10")
        cbomesesexp.Items.Add("11")
        cbomesesexp.Items.Add("12")
        cbomesesexp.Text = Month(VELTEVIK_Fecha)

        ' Outside Chile the kind is fixed to Resumido and landscape is forced and locked. Compras
        ' and Ventas therefore always print the landscape summary files with the VELTEVIK_Pais suffix.
        ' Professional-fee export is offered only here.
        If VELTEVIK_Pais <> "Chile" Then
            Panel1.Visible = False
            RadioButtonResumido.Checked = True
            chkApaisado.Checked = True
            chkApaisado.Enabled = False
            rbHonorarios.Visible = True
        End If


    End Sub

    ''' <summary>
    ''' Chooses one .rpt under VELTEVIK_RutaInformes from the book, the kind radio buttons,
    ''' CheckBoxFolio, chkApaisado and, for Compras, CboOrden. It then logs the report and its
    ''' subreports on to the configured server, sets seven parameters and shows the report modally.
    ''' Any exception ends in a message box.
    ''' </summary>
    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Try

            Dim wrpt, wrpthonorarios, wnombre, wotroscostos As String
            Dim obRpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            Dim VwrInfo As New FormInformes
            Dim TTT As CrystalDecisions.CrystalReports.Engine.Table
            Dim Ccci As CrystalDecisions.Shared.ConnectionInfo
            Dim TTTli As CrystalDecisions.Shared.TableLogOnInfo
            Dim Nsub As Integer
            Dim Csub As Integer
            Dim wtipoinforme, wfolio As String
            wtipoinforme = ""

            ' The radio buttons are tested in order. If none is checked, wtipoinforme stays empty,
            ' which takes the outer Else branch below and loads a CResultado report.
            If RadioButtonResumido.Checked = True Then
                wtipoinforme = "Resumido"
            Else : If RadioButtonDetallado.Checked = True Then
                    wtipoinforme = "Detallado"
                Else : If RadioButtonCuenta.Checked = True Then
                        wtipoinforme = "Cuenta"
                    Else : If RadioButtonCResultado.Checked = True Then
                            wtipoinforme = "CResultado"
                        End If
                    End If
                End If
            End If


            ' The checkbox works inverted: unchecked means folio "Si". Checked selects the
            ' variants whose names carry a 1, such as Inf_ContLibroComprasRes1.rpt instead of
            ' Inf_ContLibroComprasRes.rpt.
            If CheckBoxFolio.Checked = False Then
                wfolio = "Si"
            Else
                wfolio = "No"
            End If
            ' Resumido and Detallado load a file per book. Cuenta and CResultado ignore the book
            ' and load the Inf_LibrosAux files further down.
            If wtipoinforme = "Resumido" Or wtipoinforme = "Detallado" Then

                ' Every Compras combination also has an order variant: any CboOrden text other
                ' than Correlativo loads the file with the Fec suffix. For example, Detallado,
                ' with folio, portrait and Fecha gives Inf_ContLibroComprasDetFec.rpt.
                If ComboTipoLibro.Text = "Compras" Then
                    If wfolio = "Si" Then
                        If wtipoinforme = "Detallado" Then
                            If chkApaisado.Checked = False Then
                                'si foliado , es detallado
                                If CboOrden.Text = "Correlativo" Then
                                    obRpt.Load(VELTEVIK_RutaInformes & "\Inf_ContLibroComprasDet.rpt")
                                Else
                                    obRpt.Load(VELTEVIK_RutaInformes & "\Inf_ContLibroComprasDetFec.rpt")
                                End If
                            Else

                                'SI Apaisado DETALLADO

                                If CboOrden.Text = "Correlativo" Then
                                    obRpt.Load(VELTEVIK_RutaInformes & "\Inf_ContLibroComprasDetApaisado.rpt")
                                Else
                                    obRpt.Load(VELTEVIK_RutaInformes & "\Inf_ContLibroComprasDetApaisadoFec.rpt")
                                End If

                            End If

                        Else
                            'RESUMIDO

                            If chkApaisado.Checked = False Then
                                'si foliado , es resumido
                                If CboOrden.Text = "Correlativo" Then
                                    obRpt.Load(VELTEVIK_RutaInformes & "\Inf_ContLibroComprasRes.rpt")
                                Else
                                    obRpt.Load(VELTEVIK_RutaInformes & "\Inf_ContLibroComprasResFec.rpt")
                                End If

                            Else
                                'SI Apaisado RESUMIDO
                                If CboOrden.Text = "Correlativo" Then
                                    ' Landscape summaries carry VELTEVIK_Pais in the file name, e.g.
                                    ' "Inf_ContLibroComprasResApaisadoPeru.rpt", so each country
                                    ' needs its own file.
                                    obRpt.Load(VELTEVIK_RutaInformes & "\Inf_ContLibroComprasResApaisado" + VELTEVIK_Pais + ".rpt")
                                Else
                                    obRpt.Load(VELTEVIK_RutaInformes & "\Inf_ContLibroComprasResApaisadoFec" + VELTEVIK_Pais + ".rpt")
                                End If

                            End If

                        End If

                    Else
                        'sin foliar , es detallado
                        If wtipoinforme = "Detallado" Then
                            If chkApaisado.Checked = False Then
                                'no foliado , DETALLADO
                                If CboOrden.Text = "Correlativo" Then
                                    obRpt.Load(VELTEVIK_RutaInformes & "\Inf_ContLibroComprasDet1.rpt")
                                Else
                                    obRpt.Load(VELTEVIK_RutaInformes & "\Inf_ContLibroComprasDet1Fec.rpt")
                                End If

                            Else
                                'SI Apaisado DETALLADO, no foliado

                                If CboOrden.Text = "Correlativo" Then
                                    obRpt.Load(VELTEVIK_RutaInformes & "\Inf_ContLibroComprasDetApaisado1.rpt")
                                Else
                                    obRpt.Load(VELTEVIK_RutaInformes & "\Inf_ContLibroComprasDetApaisado1Fec.rpt")
                                End If

                            End If

                        Else 'RESUMIDO

                            If chkApaisado.Checked = False Then
                                'no foliar , resumido
                                If CboOrden.Text = "Correlativo" Then
                                    obRpt.Load(VELTEVIK_RutaInformes & "\Inf_ContLibroComprasRes1.rpt")
                                Else
                                    obRpt.Load(VELTEVIK_RutaInformes & "\Inf_ContLibroComprasRes1Fec.rpt")
                                End If

                            Else
                                'SI Apaisado RESUMIDO, sin folio
                                If CboOrden.Text = "Correlativo" Then
                                    obRpt.Load(VELTEVIK_RutaInformes & "\Inf_ContLibroComprasResApaisado1" + VELTEVIK_Pais + ".rpt")
                                Else
                                    obRpt.Load(VELTEVIK_RutaInformes & "\Inf_ContLibroComprasResApaisado1Fec" + VELTEVIK_Pais + ".rpt")
                                End If

                            End If

                        End If

                    End If

                Else
                    ' Ventas has no order variant; CboOrden is hidden for every book but Compras.
                    If ComboTipoLibro.Text = "Ventas" Then
                        If wfolio = "Si" Then
                            If wtipoinforme = "Detallado" Then
                                If chkApaisado.Checked = False Then
                                    'si foliado , es detallado
                                    obRpt.Load(VELTEVIK_RutaInformes & "\Inf_ContLibrosVentasDet.rpt")
                                Else
                                    'SI Apaisado DETALLADO
                                    obRpt.Load(VELTEVIK_RutaInformes & "\Inf_ContLibrosVentasDetApaisado.rpt")
                                End If

                            Else
                                'RESUMIDO

                                If chkApaisado.Checked = False Then
                                    'si foliado , es resumido
                                    obRpt.Load(VELTEVIK_RutaInformes & "\Inf_ContLibrosVentasRes.rpt")
                                Else
                                    'SI Apaisado RESUMIDO
                                    obRpt.Load(VELTEVIK_RutaInformes & "\Inf_ContLibrosVentasResApaisado" + VELTEVIK_Pais + ".rpt")
                                End If
                            End If

                        Else
                            'sin foliar , es detallado
                            If wtipoinforme = "Detallado" Then
                                If chkApaisado.Checked = False Then
                                    'no foliado , DETALLADO
                                    obRpt.Load(VELTEVIK_RutaInformes & "\Inf_ContLibrosVentasDet1.rpt")
                                Else
                                    'SI Apaisado DETALLADO
                                    obRpt.Load(VELTEVIK_RutaInformes & "\Inf_ContLibrosVentasDetApaisado1.rpt")
                                End If

                            Else 'RESUMIDO
                                If chkApaisado.Checked = False Then
                                    'no foliar , resumido
                                    obRpt.Load(VELTEVIK_RutaInformes & "\Inf_ContLibrosVentasRes1.rpt")
                                Else
                                    'SI Apaisado RESUMIDO
                                    obRpt.Load(VELTEVIK_RutaInformes & "\Inf_ContLibrosVentasResApaisado1" + VELTEVIK_Pais + ".rpt")
                                End If
                            End If

                        End If
                    Else
                        ' Only the Detallado fee book is printed through Crystal. The Resumido one
                        ' is handed to ImprimirHonorarios with the base report name, and Exit Sub
                        ' skips the logon and parameter steps below.
                        If ComboTipoLibro.Text = "Honorarios" Then
                            If wfolio = "Si" Then
                                If wtipoinforme = "Detallado" Then
                                    obRpt.Load(VELTEVIK_RutaInformes & "\Inf_ContLibrosHDet.rpt")
                                Else
                                    ImprimirHonorarios("Inf_ContLibrosHRes", wtipoinforme)
                                    Exit Sub
                                End If

                            Else
                                If wtipoinforme = "Detallado" Then
                                    obRpt.Load(VELTEVIK_RutaInformes & "\Inf_ContLibrosHDet1.rpt")
                                Else
                                    ImprimirHonorarios("Inf_ContLibrosHRes1", wtipoinforme)
                                    Exit Sub
                                End If

                            End If
                        Else
                            'Otras Compras
                            If ComboTipoLibro.Text = "Otras Compras" Then
                                If wtipoinforme = "Detallado" Then
                                    ' The suffix comes from VELTEVIK_SiglaInternet. ".CL" gives no
                                    ' suffix; any other value has its dots turned into
                                    ' underscores, so ".pe" yields
                                    ' "Inf_ContLibroOtrasComprasDet_pe.rpt".
                                    wrpt = VELTEVIK_RutaInformes & "\Inf_ContLibroOtrasComprasDet" & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"
                                    ' When the country file does not exist, the suffix is cut
                                    ' once, so "Inf_ContLibroOtrasComprasDet_pe.rpt" becomes
                                    ' "Inf_ContLibroOtrasComprasDet.rpt". For ".CL" there is no
                                    ' suffix to find, and the name is left as it is.
                                    If System.IO.File.Exists(wrpt) = False Then
                                        wrpt = Replace(wrpt, Replace(VELTEVIK_SiglaInternet, ".", "_").ToString & ".rpt", ".rpt", 1)
                                    End If
                                    obRpt.Load(wrpt)
                                Else
                                    ' The summary file uses the same suffix rule and the same
                                    ' fallback to the plain name as the Detallado branch.
                                    wrpt = VELTEVIK_RutaInformes & "\Inf_ContLibroOtrasComprasRes" & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"
                                    If System.IO.File.Exists(wrpt) = False Then
                                        wrpt = Replace(wrpt, Replace(VELTEVIK_SiglaInternet, ".", "_").ToString & ".rpt", ".rpt", 1)
                                    End If
                                    obRpt.Load(wrpt)

                                End If
                            End If

                        End If

                    End If
                End If



            Else
                ' These reports read CboOrden even while it is hidden, so the order last chosen
                ' with Compras still applies here.
                If wtipoinforme = "Cuenta" Then
                    If CboOrden.Text = "Correlativo" Then
                        obRpt.Load(VELTEVIK_RutaInformes & "\Inf_LibrosAuxCuenta.rpt")
                    Else
                        obRpt.Load(VELTEVIK_RutaInformes & "\Inf_LibrosAuxCuentaFec.rpt")
                    End If
                Else
                    If CboOrden.Text = "Correlativo" Then
                        obRpt.Load(VELTEVIK_RutaInformes & "\Inf_LibrosAuxCResultado.rpt")
                    Else
                        obRpt.Load(VELTEVIK_RutaInformes & "\Inf_LibrosAuxCResultadoFec.rpt")
                    End If

                End If

            End If


            'ingreso al informe claves-servidor-usuario-pass
            obRpt.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
            'ingreso a los subreportes
            For Nsub = 0 To obRpt.Subreports.Count - 1
                obRpt.Subreports.Item(Nsub).SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
            Next

            ' One ConnectionInfo object serves every table of the report and its subreports. Its
            ' four fields are reassigned with the same values on each pass.
            Ccci = New CrystalDecisions.Shared.ConnectionInfo
            ' Rutina de logeo y conexión
            ' Debido a que todos los nombres de tablas se repítn creo una variable para cada tabla
            ' en el informe, y se hace un set_location para cambiar la direccíon de la tabla en el informe
            For Each TTT In obRpt.Database().Tables
                Ccci.ServerName = VELTEVIK_Conn_ftp
                Ccci.DatabaseName = VELTEVIK_Conn_bdatos
                Ccci.UserID = VELTEVIK_Conn_usuario
                Ccci.Password = VELTEVIK_Conn_clave
                ' The table's current logon is taken, its connection replaced by Ccci, and the
                ' result applied back with ApplyLogOnInfo.
                TTTli = TTT.LogOnInfo
                TTTli.ConnectionInfo = Ccci
                TTT.ApplyLogOnInfo(TTTli)
                TTT.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                ' Location is rebuilt as database.dbo.table so each table reads from
                ' VELTEVIK_Conn_bdatos, whatever database the .rpt was built against.
                TTT.Location = VELTEVIK_Conn_bdatos & ".dbo." & TTT.Name
            Next
            ' Subreport tables get the same logon and the same database.dbo.table location as the
            ' main report's tables.
            For Csub = 0 To obRpt.Subreports.Count - 1
                For Each TTT In obRpt.Subreports(Csub).Database().Tables
                    Ccci.ServerName = VELTEVIK_Conn_ftp
                    Ccci.DatabaseName = VELTEVIK_Conn_bdatos
                    Ccci.UserID = VELTEVIK_Conn_usuario
                    Ccci.Password = VELTEVIK_Conn_clave
                    TTTli = TTT.LogOnInfo
                    TTTli.ConnectionInfo = Ccci
                    TTT.ApplyLogOnInfo(TTTli)
                    TTT.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
                    TTT.Location = VELTEVIK_Conn_bdatos & ".dbo." & TTT.Name
                Next
            Next
            '**********************************************
            'Parametros
            obRpt.SetParameterValue("@Cliente", VELTEVIK_Cliente)
            ' Values go in as text straight from the controls. The month may be the blank item,
            ' and ComboTipoDoc.Text may be empty when no document type was chosen.
            obRpt.SetParameterValue("@Empresa", VELTEVIK_Empresa)
            obRpt.SetParameterValue("@Ano", TxtAno.Text)
            obRpt.SetParameterValue("@Mes", ComboMes.Text)
            obRpt.SetParameterValue("@TipoLibro", ComboTipoLibro.Text)
            obRpt.SetParameterValue("@TipoDoc", ComboTipoDoc.Text)
            obRpt.SetParameterValue("@TipoInforme", wtipoinforme)

            ' ShowDialog blocks until the viewer closes, so the report is closed and disposed only
            ' after the user is done with it.
            VwrInfo.CrystalReportViewer1.ReportSource = obRpt
            VwrInfo.ShowDialog()
            obRpt.Close()
            obRpt.Dispose()

        Catch ex As Exception
            ' Err.Description holds the message of the exception just caught.
            MsgBox(Err.Description)
        End Try
    End Sub

    ''' <summary>
    ''' Prints a Resumido professional-fee book through Reporting instead of Crystal. The report is
    ''' looked up by company and name, six named parameters are built in a list and handed over, and
    ''' then the dialog is shown. Errors are shown with their trimmed message.
    ''' </summary>
    Private Sub ImprimirHonorarios(ByVal Informes As String, ByVal wtipoinforme As String)
        Dim Reportes As New Reporting(VELTEVIK_Cliente)

        Try
            Dim nombreInforme = Informes

            Reportes.BuscaReporte(VELTEVIK_Empresa, nombreInforme)

            ' Each parameter is a three-item list of strings: name, value and the Boolean False.
            ' The Boolean becomes the text "False" when added.
            Dim ListadoParametros As New ArrayList
            Dim parametro As List(Of String)

            ' empresa
            '
            parametro = New List(Of String)
            parametro.Add("Empresa")
            parametro.Add(VELTEVIK_Empresa)
            parametro.Add(False)
            ListadoParametros.Add(parametro)

            ' año 
            Dim wanio As String = IIf(Val(TxtAno.Text) <> 0, Val(TxtAno.Text), Str(Year(VELTEVIK_Fecha)))
            ' A year that Val reads as zero, whether blank or non-numeric, falls back to the year
            ' of VELTEVIK_Fecha. Str adds a leading space that Val drops again when the value is
            ' added.
            parametro = New List(Of String)
            parametro.Add("Ano")
            parametro.Add(Val(wanio))
            parametro.Add(False)
            ListadoParametros.Add(parametro)

            ' mes
            Dim wmes As String = IIf(Val(ComboMes.Text) <> 0, Val(ComboMes.Text), Str(Month(VELTEVIK_Fecha)))
            ' The month follows the same rule: "" or "0" gives the month of VELTEVIK_Fecha, and
            ' "3" gives "3".
            parametro = New List(Of String)
            parametro.Add("Mes")
            parametro.Add(Val(wmes))
            parametro.Add(False)
            ListadoParametros.Add(parametro)

            ' Libro
            parametro = New List(Of String)
            parametro.Add("TipoLibro")
            parametro.Add(ComboTipoLibro.Text)
            parametro.Add(False)
            ListadoParametros.Add(parametro)

            ' Documento
            parametro = New List(Of String)
            parametro.Add("TipoDoc")
            parametro.Add(ComboTipoDoc.Text)
            parametro.Add(False)
            ListadoParametros.Add(parametro)

            ' Tipo de informe
            parametro = New List(Of String)
            parametro.Add("TipoInforme")
            parametro.Add(wtipoinforme)
            parametro.Add(False)
            ListadoParametros.Add(parametro)


            ' The list goes over only after all six entries are built, in the order Empresa, Ano,
            ' Mes, TipoLibro, TipoDoc, TipoInforme.
            Reportes.CargaParametros(ListadoParametros)

            Reportes.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message.Trim, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Used outside Chile. Maps the book label to a Libro key, fills ComboTipoDoc from the TipoDoc
    ''' column of TipoDoc_Buscar for VELTEVIK_Pais and that key, and reloads DTparDoc on every call.
    ''' </summary>
    Private Sub Llena_tipoDocPaises(ByVal Libro As String)

        Dim DT As DataTable
        ' Any label other than Compras, Ventas or Honorarios, including "Otras compras", maps to
        ' LibroOtrasCompras.
        If Libro = "Compras" Then
            Libro = "LibroCompras"
        Else
            If Libro = "Ventas" Then
                Libro = "LibroVentas"
            Else
                If Libro = "Honorarios" Then
                    Libro = "LibroHonorarios"
                Else
                    Libro = "LibroOtrasCompras"
                End If
            End If
        End If
        ComboTipoDoc.Items.Clear()
        DT = TipoDoc_Buscar(VELTEVIK_Pais, Libro)
        DTparDoc = ParamObtenerDocumentos()
        For Each dr As DataRow In DT.Rows
            ComboTipoDoc.Items.Add(dr.Item("TipoDoc").ToString)
        Next
        ' No blank item is added here. Clearing the text leaves no document type chosen, so
        ' printing then sends an empty @TipoDoc.
        ComboTipoDoc.Text = ""
    End Sub

    ''' <summary>
    ''' Chile's lists are fixed positions of aTipoDoc per book, each after a blank first item.
    ''' Selecting index 0 leaves the blank chosen. Book text matching none of the four leaves
    ''' ComboTipoDoc as it was.
    ''' </summary>
    Private Sub Llena_TipoDoc()
        If ComboTipoLibro.Text = "Compras" Then
            ComboTipoDoc.Items.Clear()
            ComboTipoDoc.Items.Add("")
            ComboTipoDoc.Items.Add(aTipoDoc(0))
            ComboTipoDoc.Items.Add(aTipoDoc(1))
            ComboTipoDoc.Items.Add(aTipoDoc(2))
            ComboTipoDoc.Items.Add(aTipoDoc(3))
            ComboTipoDoc.Items.Add(aTipoDoc(4))
            ComboTipoDoc.Items.Add(aTipoDoc(5))
            ComboTipoDoc.Items.Add(aTipoDoc(6))
            ComboTipoDoc.Items.Add(aTipoDoc(7))
            ComboTipoDoc.Items.Add(aTipoDoc(8))
            ComboTipoDoc.Items.Add(aTipoDoc(9))
            ComboTipoDoc.Items.Add(aTipoDoc(10))
            ComboTipoDoc.Items.Add(aTipoDoc(11))
            ComboTipoDoc.Items.Add(aTipoDoc(39))
            ComboTipoDoc.Items.Add(aTipoDoc(40))

            ComboTipoDoc.SelectedIndex = 0
        Else
            If ComboTipoLibro.Text = "Ventas" Then
                ComboTipoDoc.Items.Clear()
                ComboTipoDoc.Items.Add("")
                ComboTipoDoc.Items.Add(aTipoDoc(19))
                ComboTipoDoc.Items.Add(aTipoDoc(20))
                ComboTipoDoc.Items.Add(aTipoDoc(21))
                ComboTipoDoc.Items.Add(aTipoDoc(22))
                ComboTipoDoc.Items.Add(aTipoDoc(23))
                ComboTipoDoc.Items.Add(aTipoDoc(24))
                ComboTipoDoc.Items.Add(aTipoDoc(25))
                ComboTipoDoc.Items.Add(aTipoDoc(26))
                ComboTipoDoc.Items.Add(aTipoDoc(27))
                ComboTipoDoc.Items.Add(aTipoDoc(32))
                ComboTipoDoc.Items.Add(aTipoDoc(33))
                ComboTipoDoc.Items.Add(aTipoDoc(34))
                ComboTipoDoc.Items.Add(aTipoDoc(35))
                ComboTipoDoc.Items.Add(aTipoDoc(36))
                ComboTipoDoc.Items.Add(aTipoDoc(37))
                ComboTipoDoc.Items.Add(aTipoDoc(42))
                ComboTipoDoc.Items.Add(aTipoDoc(44))
                ComboTipoDoc.Items.Add(aTipoDoc(45))
                ComboTipoDoc.SelectedIndex = 0
            Else
                If ComboTipoLibro.Text = "Honorarios" Then
                    ComboTipoDoc.Items.Clear()
                    ComboTipoDoc.Items.Add("")
                    ComboTipoDoc.Items.Add(aTipoDoc(14))
                    ComboTipoDoc.Items.Add(aTipoDoc(15))
                    ComboTipoDoc.Items.Add(aTipoDoc(16))
                    ComboTipoDoc.SelectedIndex = 0
                Else
                    'Otras compras
                    If ComboTipoLibro.Text = "Otras compras" Then
                        ComboTipoDoc.Items.Clear()
                        ComboTipoDoc.Items.Add("")
                        ComboTipoDoc.Items.Add(aTipoDoc(12))
                        ComboTipoDoc.Items.Add(aTipoDoc(13))
                        ComboTipoDoc.Items.Add(aTipoDoc(41))
                        ComboTipoDoc.SelectedIndex = 0
                    End If
                End If
            End If
        End If


    End Sub

    ''' <summary>
    ''' Leaving the book combo refills the document list again. Any document type already chosen is
    ''' reset: to the blank item for Chile, or to empty text elsewhere.
    ''' </summary>
    Private Sub ComboTipoLibro_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboTipoLibro.LostFocus
        If VELTEVIK_Pais.ToString = "Chile" Then
            Llena_TipoDoc()
        Else
            Llena_tipoDocPaises(ComboTipoLibro.Text)
        End If
    End Sub

    ''' <summary>
    ''' Runs once at load when Load sets SelectedIndex, and again on each change. The order combo is
    ''' shown only for Compras, the one book whose reports have order variants.
    ''' </summary>
    Private Sub ComboTipoLibro_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboTipoLibro.SelectedIndexChanged
        If VELTEVIK_Pais.ToString = "Chile" Then
            Llena_TipoDoc()
        Else
            Llena_tipoDocPaises(ComboTipoLibro.Text)
        End If

        If ComboTipoLibro.Text = "Compras" Then
            lblOrden.Visible = True
            CboOrden.Visible = True
        Else
            lblOrden.Visible = False
            CboOrden.Visible = False
        End If
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

    End Sub

    ''' <summary>
    ''' For Peru with any book radio checked, the whole export is done by TxtPrint. Otherwise
    ''' Compras or Ventas and a month are required. TORVEREX_contlibrocabeza_SIIPapel then runs for
    ''' that book, year and month, its first result table is written as a semicolon-separated file
    ''' under VELTEVIK_RutaAuxiliares, and the file is opened.
    ''' </summary>
    Private Sub generarcsv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles generarcsv.Click
        If VELTEVIK_Pais = "Peru" And (rbcompras.Checked = True Or rbventas.Checked = True Or rbHonorarios.Checked = True) Then

            TxtPrint()

        Else : If rbcompras.Checked = False And rbventas.Checked = False Then
                ' Peru also reaches this branch when no book radio is checked and stops here. A
                ' checked rbHonorarios outside Peru is refused the same way.
                MessageBox.Show("Selecciones tipo de libro para generar archivo CSV")
                Exit Sub
            End If
            Dim wtablibro As String
            ' Only the month is checked; the year text goes to the procedure as typed.
            If cbomesesexp.Text = "" Then
                MsgBox("Debe Seleccionar Periodo")
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor
            Dim libro As String = ""
            Dim nbcol As Integer = 0
            Dim filename As String = ""
            ' The file name is the book name plus .csv, for example "Ventas.csv".
            If rbcompras.Checked = True Then libro = "Compras" : nbcol = 27 : filename = libro & ".csv"
            If rbventas.Checked = True Then libro = "Ventas" : nbcol = 39 : filename = libro & ".csv"
            Dim sLibros As New List(Of String)
            Dim Data As New DataSet()
            Dim cmd As SqlClient.SqlCommand
            ' Try abrir recordset cabeza
            Try
                ' The adapter opens and closes the connection itself during Fill. A failure while
                ' building or running the query shows the message, restores the cursor and stops.
                Dim con As New SqlClient.SqlConnection(VELTEVIK_Coneccion)
                cmd = New SqlClient.SqlCommand("TORVEREX_contlibrocabeza_SIIPapel", con)
                Dim da As New SqlClient.SqlDataAdapter()
                cmd.CommandType = CommandType.StoredProcedure
                With cmd.Parameters
                    .AddWithValue("@Cliente", SqlDbType.VarChar).Value = VELTEVIK_Cliente
                    .AddWithValue("@Empresa", SqlDbType.VarChar).Value = VELTEVIK_Empresa
                    .AddWithValue("@TipoLibro", SqlDbType.VarChar).Value = libro
                    ' @Ano and @Mes get the raw text of txtanioexp and cbomesesexp.
                    .AddWithValue("@Ano", SqlDbType.Int).Value = txtanioexp.Text
                    .AddWithValue("@Mes", SqlDbType.Int).Value = cbomesesexp.Text
                End With
                ' Load data from the database into the DataSet
                da.SelectCommand = cmd
                da.Fill(Data)
            Catch ex As Exception
                MsgBox("Error al procesar :" & ex.Message)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try
            ' Only the first result table is written. The first line holds the column names, each
            ' followed by ";". Each row follows in the same column order.
            If Data.Tables(0).Rows.Count > 0 Then
                Dim lineaold As String = ""
                For Each column As DataColumn In Data.Tables(0).Columns
                    lineaold &= column.ColumnName & ";"
                Next
                sLibros.Add(lineaold)
                For Each row As DataRow In Data.Tables(0).Rows
                    lineaold = ""
                    ' Every column listed in the header is written for each row.
                    For c As Integer = 0 To Data.Tables(0).Columns.Count - 1
                        lineaold &= row.Item(c).ToString & ";"
                    Next
                    Dim LastChar As String = lineaold.Substring(lineaold.Length - 1, 1)
                    sLibros.Add(lineaold)
                Next
                Dim directory As String = IO.Path.GetDirectoryName(VELTEVIK_RutaAuxiliares & "\")
                If (Not IO.Directory.Exists(directory)) Then IO.Directory.CreateDirectory(directory)
                ' No separator is added here, so VELTEVIK_RutaAuxiliares must end with "\" for the file
                ' to land inside the folder created above. Month "3" gives the path, then "3", the
                ' year text and "Compras.csv".
                Dim FileSalida As String = VELTEVIK_RutaAuxiliares & cbomesesexp.Text & txtanioexp.Text & filename
                ' False overwrites any earlier file of the same name. StreamWriter writes UTF-8
                ' without a byte-order mark by default.
                Using sw As New System.IO.StreamWriter(FileSalida, False)
                    For Each linea In sLibros
                        ' Each written line loses its trailing ";". A line of 10 characters or
                        ' fewer, counting that ";", is skipped, so a row that gives "1;2;" never
                        ' reaches the file.
                        If linea.Length > 10 Then
                            sw.WriteLine(linea.Substring(0, linea.Length - 1))
                        End If
                    Next
                    sw.Close()
                End Using
                MsgBox("Finalizó Generacion de Archivo")
                ' Process.Start opens the CSV with whatever program is associated with .csv files.
                System.Diagnostics.Process.Start(FileSalida)
            Else
                MsgBox("No hay informacion para generar")
            End If
        End If
        ' Both branches pass here, so the wait cursor set for the CSV is restored. TxtPrint itself
        ' never changes the cursor.
        Me.Cursor = Cursors.Default
    End Sub

    'Archivos para Perú
    Private Sub TxtPrint()
        ' Writes Peru's electronic-ledger text files for the chosen book. This is reached only
        ' from generarcsv_Click when VELTEVIK_Pais is "Peru", so @CultureInfo below is always added.
        Dim sfila, sRut As String
        Dim dt, dtt As DataTable
        Dim cmd, cmdb As SqlClient.SqlCommand
        Dim da As SqlClient.SqlDataAdapter
        Dim esDetalleCostos As Integer
        Dim esCuenta As Integer
        Dim esCentroCosto As Integer
        Dim sLibros As List(Of String)
        Dim CostoVariable As Boolean
        Dim totalcosto As Double
        Dim aryDocumentos As ArrayList
        Dim esUltimoCosto As Boolean
        Dim indx As Integer
        Dim NLineas As Integer
        Dim dgvmaxfilas As Integer
        Dim dgvfila As Integer
        Dim wfolio As String
        ' Every field is followed by this delimiter, including the last one on the line.
        Dim sDelimiter = "|"
        Dim sfile1, sfile2 As FileStream
        Dim bFilepath As Byte()
        ' Line ends are the platform newline as ASCII bytes, written after each record.
        Dim newLine As Byte() = System.Text.Encoding.ASCII.GetBytes(Environment.NewLine)
        Dim newLine2 As Byte() = System.Text.Encoding.ASCII.GetBytes(Environment.NewLine)
        Dim Linea As String
        Dim Rut As String

        'Obtener el Rut de la empresa para crear el nombre del archivo
        Try
            ' The company's Rut from mempresas goes into every file name. If no row is found, Rut
            ' stays Nothing, which + treats as empty text, so the names are built without it.
            Abre_Coneccion(False)
            Dim cmdRut = New SqlClient.SqlCommand("Select Rut from mempresas where cliente = @Cliente and empresa = @Empresa")
            cmdRut.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            cmdRut.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            cmdRut.Connection = Conn
            Dim dar As New SqlClient.SqlDataAdapter(cmdRut)
            Dim dtRut As New DataTable
            dar.Fill(dtRut)
            If dtRut.Rows.Count > 0 Then
                Rut = CStr(dtRut.Rows(0)(0))
            End If
            Cierra_Coneccion()
        Catch ex As SqlClient.SqlException
            ' Only SQL errors are caught here. The connection is closed and the export stops.
            MsgBox(ex.Message)
            Cierra_Coneccion()
            Exit Sub
        End Try


        Try
            ' Create temporary files, deleted on close, to check write permissions.
            sfile1 = File.Create(My.Computer.FileSystem.CurrentDirectory + "\temp" + Date.Now.Millisecond.ToString + ".txt", 1, FileOptions.DeleteOnClose)
            ' The "b" keeps this name apart from the first file even when both are created within
            ' the same millisecond.
            sfile2 = File.Create(My.Computer.FileSystem.CurrentDirectory + "\temp" + Date.Now.Millisecond.ToString + "b.txt", 1, FileOptions.DeleteOnClose)
            sfile2.Close()
            sfile1.Close()
        Catch ex As Exception
            ' Any failure to create or close either file is reported as missing write permission
            ' on the current directory.
            MessageBox.Show("Usuario no tiene permisos para escribir en " + My.Computer.FileSystem.CurrentDirectory + ", modifique permisos de carpeta", "Error de escritura", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End Try

        Try
            ' cmd yields the main book's rows for sfile1. cmdb yields a second set for sfile2:
            ' purchases with TipoLibro Compras_no_domiciliado for Compras, or the PS4 receipts for
            ' Honorarios. For Ventas, cmdb is never run.
            cmd = New SqlClient.SqlCommand
            dt = New DataTable
            dtt = New DataTable
            cmdb = New SqlClient.SqlCommand
            Abre_Coneccion(False)
            cmd.CommandType = CommandType.StoredProcedure
            cmdb.CommandType = CommandType.StoredProcedure

            If rbHonorarios.Checked = True Then
                cmd.CommandText = "TORVEREX_ReciboHonorarios4ta_buscar"
                cmdb.CommandText = "TORVEREX_ReciboHonorariosPS4_buscar"
            Else
                cmd.CommandText = "Torverex_ContLibrosAuxiliaresTxt"
                cmdb.CommandText = "Torverex_ContLibrosAuxiliaresTxt"
            End If

            cmd.Connection = Conn
            cmdb.Connection = Conn
            cmd.Parameters.Clear()
            cmdb.Parameters.Clear()
            cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente).SqlDbType = SqlDbType.VarChar
            cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa).SqlDbType = SqlDbType.VarChar
            cmd.Parameters.AddWithValue("@Año", txtanioexp.Text).SqlDbType = SqlDbType.VarChar
            cmd.Parameters.AddWithValue("@Mes", cbomesesexp.Text).SqlDbType = SqlDbType.VarChar
            ' The culture parameter is added to both commands before the others. Stored-procedure
            ' parameters are matched by name, so the order of the Add calls does not matter.
            If VELTEVIK_Pais = "Peru" Then
                cmd.Parameters.AddWithValue("@CultureInfo", "es-pe").SqlDbType = SqlDbType.VarChar
                cmdb.Parameters.AddWithValue("@CultureInfo", "es-pe").SqlDbType = SqlDbType.VarChar
            End If

            cmdb.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente).SqlDbType = SqlDbType.VarChar
            cmdb.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa).SqlDbType = SqlDbType.VarChar
            cmdb.Parameters.AddWithValue("@Año", txtanioexp.Text).SqlDbType = SqlDbType.VarChar
            cmdb.Parameters.AddWithValue("@Mes", cbomesesexp.Text).SqlDbType = SqlDbType.VarChar


            ' Each book gets its own folder under the current directory, named with MonthName of
            ' the export month and created when missing. The path is also stored in the shared
            ' VELTEVIK_RutaLibrosElectronicos.
            If rbcompras.Checked = True Then
                cmd.Parameters.AddWithValue("@TipoLibro", "Compras").SqlDbType = SqlDbType.VarChar
                cmdb.Parameters.AddWithValue("@TipoLibro", "Compras_no_domiciliado").SqlDbType = SqlDbType.VarChar

                'Construye archivo de texto
                VELTEVIK_RutaLibrosElectronicos = My.Computer.FileSystem.CurrentDirectory & "\LibrosElectronicos\Compras\" & MonthName(Val(cbomesesexp.Text)) & "\"
                ' Strings.Right("0" + month, 2) turns "3" into "03" and "011" into "11", so every
                ' name below carries two month digits. File.Create replaces any file already
                ' there.
                If (Not IO.Directory.Exists(VELTEVIK_RutaLibrosElectronicos)) Then IO.Directory.CreateDirectory(VELTEVIK_RutaLibrosElectronicos)
                'MODIFICACION MARZO2016
                'Archivo de compras domiciliadas
                sfile1 = File.Create(VELTEVIK_RutaLibrosElectronicos + "LE" + Rut + txtanioexp.Text + Strings.Right("0" + cbomesesexp.Text, 2) + "00080100001111.txt")
                'Archivo de compras no domiciliadas
                sfile2 = File.Create(VELTEVIK_RutaLibrosElectronicos + "LE" + Rut + txtanioexp.Text + Strings.Right("0" + cbomesesexp.Text, 2) + "00080200001011.txt")
                da = New SqlClient.SqlDataAdapter
                'Primero se extraen para dejar la cola de los que estan casados
                da.SelectCommand = cmdb
                da.Fill(dtt)

            Else
                If rbventas.Checked = True Then

                    'Construye archivo de texto
                    VELTEVIK_RutaLibrosElectronicos = My.Computer.FileSystem.CurrentDirectory & "\LibrosElectronicos\Ventas\" & MonthName(Val(cbomesesexp.Text)) & "\"
                    If (Not IO.Directory.Exists(VELTEVIK_RutaLibrosElectronicos)) Then IO.Directory.CreateDirectory(VELTEVIK_RutaLibrosElectronicos)
                    'MODIFICACION MARZO2016
                    cmd.Parameters.AddWithValue("@TipoLibro", "Ventas").SqlDbType = SqlDbType.VarChar
                    ' Ventas creates only sfile1. sfile2 still refers to the temporary stream
                    ' closed earlier, and closing it again later has no effect.
                    sfile1 = File.Create(VELTEVIK_RutaLibrosElectronicos + "LE" + Rut + txtanioexp.Text + Strings.Right("0" + cbomesesexp.Text, 2) + "00140100001111.txt")

                Else
                    If rbHonorarios.Checked = True Then
                        'Construye archivo de texto Recibos por honorarios
                        VELTEVIK_RutaLibrosElectronicos = My.Computer.FileSystem.CurrentDirectory & "\LibrosElectronicos\Honorarios\" & MonthName(Val(cbomesesexp.Text)) & "\"
                        ' Fee files are named only Rut plus the .4ta or .ps4 extension, so a new
                        ' export of the same month overwrites the earlier pair.
                        If (Not IO.Directory.Exists(VELTEVIK_RutaLibrosElectronicos)) Then IO.Directory.CreateDirectory(VELTEVIK_RutaLibrosElectronicos)
                        'Archivo de honorarios 4ta categoria emitidos
                        sfile1 = File.Create(VELTEVIK_RutaLibrosElectronicos + Rut + ".4ta")
                        'Archivo de honorarios PS4 emitidos
                        sfile2 = File.Create(VELTEVIK_RutaLibrosElectronicos + Rut + ".ps4")
                        da = New SqlClient.SqlDataAdapter
                        'Primero se extraen para dejar la cola de los que estan casados
                        da.SelectCommand = cmdb
                        da.Fill(dtt)
                    End If
                End If
            End If
            ' Rows of the second set go to sfile2. A row with values A and B becomes "A|B|".
            If dtt.Rows.Count > 0 Then


                For Each fila As DataRow In dtt.Rows
                    sfila = ""
                    For i = 0 To fila.ItemArray.Length - 1
                        sfila = sfila & fila(i) & sDelimiter
                    Next

                    ' GetBytes never emits the byte-order mark, so these files start without one
                    ' even though UTF8Encoding(True) is used.
                    bFilepath = New System.Text.UTF8Encoding(True).GetBytes(sfila)
                    sfile2.Write(bFilepath, 0, bFilepath.Length)
                    sfile2.Write(newLine2, 0, newLine.Length)

                Next
            End If

            ' Main rows are read only after the second set has been written. The same open
            ' connection serves both fills.
            da = New SqlClient.SqlDataAdapter
            da.SelectCommand = cmd
            da.Fill(dt)
            If dt.Rows.Count > 0 Then

                For Each fila As DataRow In dt.Rows

                    sfila = ""

                    ' All three books format their rows the same way into sfile1; only the success
                    ' message below differs.
                    If rbcompras.Checked = True Then
                        For i = 0 To fila.ItemArray.Length - 1
                            sfila = sfila & fila(i) & sDelimiter
                        Next
                        bFilepath = New System.Text.UTF8Encoding(True).GetBytes(sfila)
                        sfile1.Write(bFilepath, 0, bFilepath.Length)
                        sfile1.Write(newLine, 0, newLine.Length)
                    Else
                        If rbventas.Checked = True Then
                            For i = 0 To fila.ItemArray.Length - 1
                                sfila = sfila & fila(i) & sDelimiter
                            Next
                            bFilepath = New System.Text.UTF8Encoding(True).GetBytes(sfila)
                            sfile1.Write(bFilepath, 0, bFilepath.Length)
                            sfile1.Write(newLine, 0, newLine.Length)
                        Else
                            If rbHonorarios.Checked = True Then
                                For i = 0 To fila.ItemArray.Length - 1
                                    sfila = sfila & fila(i) & sDelimiter
                                Next
                                bFilepath = New System.Text.UTF8Encoding(True).GetBytes(sfila)
                                sfile1.Write(bFilepath, 0, bFilepath.Length)
                                sfile1.Write(newLine, 0, newLine.Length)
                            End If
                        End If
                    End If
                Next
                If rbcompras.Checked = True Then
                    MessageBox.Show("Libro de compras creado, verificar en : " & VELTEVIK_RutaLibrosElectronicos, "Correcto", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    If rbventas.Checked = True Then
                        MessageBox.Show("Libro de ventas creado, verificar en : " & VELTEVIK_RutaLibrosElectronicos, "Correcto", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        If rbHonorarios.Checked = True Then
                            MessageBox.Show("Libro recibo por honorarios creado, verificar en : " & VELTEVIK_RutaLibrosElectronicos, "Correcto", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                End If
                ' Both streams are closed on success. For Ventas, sfile2 is the temporary stream
                ' already closed.
                sfile1.Close()
                sfile2.Close()
                Cierra_Coneccion()

            Else

                ' With no main rows, both streams are closed first so that sfile1 can be renamed.
                ' For Ventas and Compras, the empty file takes the name ending in 1011 in the same
                ' folder. Honorarios keeps its empty .4ta file, and for Compras sfile2 keeps any
                ' rows written above.
                sfile1.Close()
                sfile2.Close()

                ' An existing file with the target name is deleted first, because RenameFile fails
                ' when the new name is already taken. RenameFile takes only a name, not a path.
                If rbventas.Checked = True Then
                    If System.IO.File.Exists(VELTEVIK_RutaLibrosElectronicos + "LE" + Rut + txtanioexp.Text + Strings.Right("0" + cbomesesexp.Text, 2) + "00140100001011.txt") = True Then
                        System.IO.File.Delete(VELTEVIK_RutaLibrosElectronicos + "LE" + Rut + txtanioexp.Text + Strings.Right("0" + cbomesesexp.Text, 2) + "00140100001011.txt")
                    End If
                    My.Computer.FileSystem.RenameFile(sfile1.Name, "LE" + Rut + txtanioexp.Text + Strings.Right("0" + cbomesesexp.Text, 2) + "00140100001011.txt")
                Else
                    If rbcompras.Checked = True Then
                        If System.IO.File.Exists(VELTEVIK_RutaLibrosElectronicos + "LE" + Rut + txtanioexp.Text + Strings.Right("0" + cbomesesexp.Text, 2) + "00080100001011.txt") = True Then
                            System.IO.File.Delete(VELTEVIK_RutaLibrosElectronicos + "LE" + Rut + txtanioexp.Text + Strings.Right("0" + cbomesesexp.Text, 2) + "00080100001011.txt")
                        End If
                        My.Computer.FileSystem.RenameFile(sfile1.Name, "LE" + Rut + txtanioexp.Text + Strings.Right("0" + cbomesesexp.Text, 2) + "00080100001011.txt")
                    End If

                End If
                MsgBox("No hay datos")
                Cierra_Coneccion()
                Exit Sub
            End If

        Catch ex As Exception
            ' Any error during the export closes both streams and the connection. If the failure
            ' came before this export's files were created, the streams closed are the temporary
            ' ones.
            MsgBox(ex.Message)
            sfile1.Close()
            sfile2.Close()
            Cierra_Coneccion()
            Exit Sub
        End Try

    End Sub

End Class
