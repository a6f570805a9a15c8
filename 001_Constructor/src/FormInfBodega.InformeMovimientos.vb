' Sets up a reports form and prints two of its reports through Crystal Reports. The Load handler
' fills the filter controls of several tabs with lists from shared arrays, default date ranges and
' captions built from shared settings. It also locks the work fields to the current work when an
' option asks for it. Each print handler builds an .rpt path from the shared reports folder and a
' site suffix, and falls back to the unsuffixed file when the suffixed one is missing. It then
' points every report table at the shared database, passes the filter values as parameters and
' shows the report modally in a viewer form. Option Compare Text makes the string comparisons done
' with = and <> in this file ignore case.
Option Compare Text
Imports System.IO
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class FormInfBodega
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when the form loads. The print handlers rely on the combo contents, default dates and
    ''' wRecCantNiveles set here.
    ''' </summary>
    Private Sub FormInfBodega_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Because of Option Compare Text, an option value of "no" or "NO" also counts as No. Any
        ' other value, including empty, fills every work field with VELTEVIK_Obra and its name and
        ' disables the seven work help buttons, so those buttons cannot be used to pick another
        ' work.
        If Lee_Opciones("ExigeObraInfBodega") <> "No" Then
            TxtObra1.Text = VELTEVIK_Obra
            TxtObra2.Text = VELTEVIK_Obra
            TxtObra3.Text = VELTEVIK_Obra
            TxtObra4.Text = VELTEVIK_Obra
            TxtObra5.Text = VELTEVIK_Obra
            TxtObra6.Text = VELTEVIK_Obra
            TxtObra7.Text = VELTEVIK_Obra
            TxtNombreObra1.Text = Nombre_de_Obra(VELTEVIK_Obra)
            TxtNombreObra2.Text = Nombre_de_Obra(VELTEVIK_Obra)
            TxtNombreObra3.Text = Nombre_de_Obra(VELTEVIK_Obra)
            TxtNombreObra4.Text = Nombre_de_Obra(VELTEVIK_Obra)
            TxtNombreObra5.Text = Nombre_de_Obra(VELTEVIK_Obra)
            TxtNombreObra6.Text = Nombre_de_Obra(VELTEVIK_Obra)
            TxtNombreObra7.Text = Nombre_de_Obra(VELTEVIK_Obra)

            ButtonAyudaObra1.Enabled = False
            ButtonAyudaObra2.Enabled = False
            ButtonAyudaObra3.Enabled = False
            ButtonAyudaObra4.Enabled = False
            ButtonAyudaObra5.Enabled = False
            ButtonAyudaObra6.Enabled = False
            ButtonAyudaObra7.Enabled = False
        Else
            ButtonAyudaObra1.Enabled = True
            ButtonAyudaObra2.Enabled = True
            ButtonAyudaObra3.Enabled = True
            ButtonAyudaObra4.Enabled = True
            ButtonAyudaObra5.Enabled = True
            ButtonAyudaObra6.Enabled = True
            ButtonAyudaObra7.Enabled = True
        End If

        ' Kept in the form-level wRecCantNiveles. It decides which levels ComboNivel3 offers below
        ' and becomes part of the file name for the Por Recurso print.
        wRecCantNiveles = Lee_Opciones("RecCantNiveles")

        ' These texts are the exact values ButtonImprimir1_Click compares against. Renaming one
        ' here sends that choice to the missing-type message.
        ComboTipo1.Items.Clear()
        ComboTipo1.Items.Add("Resumido")
        ComboTipo1.Items.Add("Detallado")
        ComboTipo1.Items.Add("Por Recurso")
        ComboTipo1.SelectedIndex = 0

        ' The first entry is an empty string, followed by selected indexes of aTipoBod and
        ' aTipoDoc rather than full ranges, so a new document type shows up only if its index is
        ' added here. Whatever text the combo shows is passed unchanged as @TipoDoc.
        ComboTipoDoc1.Items.Clear()
        ComboTipoDoc1.Items.Add("")
        ComboTipoDoc1.Items.Add(aTipoBod(0))
        ComboTipoDoc1.Items.Add(aTipoBod(1))
        ComboTipoDoc1.Items.Add(aTipoBod(3))
        ComboTipoDoc1.Items.Add(aTipoBod(4))
        ComboTipoDoc1.Items.Add(aTipoBod(5))
        ComboTipoDoc1.Items.Add(aTipoBod(6))
        ComboTipoDoc1.Items.Add(aTipoBod(9))
        ComboTipoDoc1.Items.Add(aTipoBod(10))
        ComboTipoDoc1.Items.Add(aTipoDoc(0))
        ComboTipoDoc1.Items.Add(aTipoDoc(1))
        ComboTipoDoc1.Items.Add(aTipoDoc(2))
        ComboTipoDoc1.Items.Add(aTipoDoc(3))
        ComboTipoDoc1.Items.Add(aTipoDoc(4))
        ComboTipoDoc1.Items.Add(aTipoDoc(5))
        ComboTipoDoc1.Items.Add(aTipoDoc(6))
        ComboTipoDoc1.Items.Add(aTipoDoc(7))
        ComboTipoDoc1.Items.Add(aTipoDoc(8))
        ComboTipoDoc1.Items.Add(aTipoDoc(9))
        ComboTipoDoc1.Items.Add(aTipoDoc(10))
        ComboTipoDoc1.Items.Add(aTipoDoc(11))
        ComboTipoDoc1.Items.Add(aTipoDoc(12))
        ComboTipoDoc1.Items.Add(aTipoDoc(13))
        ComboTipoDoc1.Items.Add(aTipoDoc(41))

        ComboTipoDoc1.Items.Add(aTipoDoc(14))
        ComboTipoDoc1.Items.Add(aTipoDoc(15))
        ComboTipoDoc1.Items.Add(aTipoDoc(16))
        ComboTipoDoc1.Items.Add(aTipoDoc(17))
        ComboTipoDoc1.Items.Add(aTipoDoc(18))
        ComboTipoDoc1.Items.Add(aTipoDoc(39))
        ComboTipoDoc1.Items.Add(aTipoDoc(40))

        ComboTipoDoc1.SelectedItem = 0

        ' Implicit conversion turns 0 into the text "0", which Val later reads back as 0 for
        ' @NDesde and @NHasta.
        TxtNroDesde1.Text = 0
        TxtNroHasta1.Text = 0
        ' The strings are converted to dates using the current culture. Day and month are both 01,
        ' so either day-month order gives January 1st.
        DTPFDesde1.Value = "01-01-2000"
        DTPFHasta1.Value = "01-01-2090"


        ' Same pattern as the document-type list: an empty first entry followed by the state
        ' names. For tab 1, the shown text goes to @EstadoDoc.
        ComboEstadoDoc1.Items.Clear()
        ComboEstadoDoc1.Items.Add("")
        ComboEstadoDoc1.Items.Add(aEstadoDoc(0))
        ComboEstadoDoc1.Items.Add(aEstadoDoc(1))
        ComboEstadoDoc1.Items.Add(aEstadoDoc(2))
        ComboEstadoDoc1.SelectedItem = 0

        ComboEstadoAprobado1.Items.Clear()
        ComboEstadoAprobado1.Items.Add("")
        ComboEstadoAprobado1.Items.Add(aEstadoAprobado(0))
        ComboEstadoAprobado1.Items.Add(aEstadoAprobado(1))
        ComboEstadoAprobado1.Items.Add(aEstadoAprobado(2))
        ComboEstadoAprobado1.Items.Add(aEstadoAprobado(3))
        ComboEstadoAprobado1.SelectedItem = 0

        DTPFDesde2.Value = "01-01-2000"

        DTPFHasta3.Value = "01-01-2090"

        ComboTipo3.Items.Clear()
        ComboTipo3.Items.Add("Saldos en Stock")
        ComboTipo3.Items.Add("Stock Valorizado")
        ComboTipo3.SelectedIndex = 0

        ComboRango3.Items.Clear()
        ComboRango3.Items.Add("Detallado")
        ComboRango3.Items.Add("Resumido por Clase")
        ComboRango3.SelectedIndex = 0


        ComboNivel3.Items.Clear()
        ' Offers levels from 1 up to the configured count, capped at 5. Example: "3" gives items
        ' 1, 2 and 3, while text that Val reads as 0 gives an empty list.
        If Val(wRecCantNiveles) >= 1 Then ComboNivel3.Items.Add("1")
        If Val(wRecCantNiveles) >= 2 Then ComboNivel3.Items.Add("2")
        If Val(wRecCantNiveles) >= 3 Then ComboNivel3.Items.Add("3")
        If Val(wRecCantNiveles) >= 4 Then ComboNivel3.Items.Add("4")
        If Val(wRecCantNiveles) >= 5 Then ComboNivel3.Items.Add("5")

        ComboNivel3.Text = wRecCantNiveles

        ' Tabs 4 and 6 start their default range at 2010 instead of 2000.
        DTPFDesde4.Value = "01-01-2010"
        DTPFHasta4.Value = "01-01-2090"

        ComboEstadoDoc4.Items.Clear()
        ComboEstadoDoc4.Items.Add("")
        ComboEstadoDoc4.Items.Add(aEstadoDoc(0))
        ComboEstadoDoc4.Items.Add(aEstadoDoc(1))
        ComboEstadoDoc4.Items.Add(aEstadoDoc(2))
        ComboEstadoDoc4.SelectedItem = 0

        ComboTipoInforme5.Items.Clear()
        ComboTipoInforme5.Items.Add("Sin valores")
        ComboTipoInforme5.Items.Add("Con valores")
        ComboTipoInforme5.SelectedIndex = 0

        ComboEstadoDoc5.Items.Clear()
        ComboEstadoDoc5.Items.Add("")
        ComboEstadoDoc5.Items.Add(aEstadoDoc(0))
        ComboEstadoDoc5.Items.Add(aEstadoDoc(1))
        ComboEstadoDoc5.Items.Add(aEstadoDoc(2))
        ComboEstadoDoc5.SelectedItem = 0
        DTPFDesde5.Value = "01-01-2000"
        DTPFHasta5.Value = "01-01-2090"

        DTPFDesde6.Value = "01-01-2010"
        DTPFHasta6.Value = "01-01-2090"

        ComboEstadoDoc6.Items.Clear()
        ComboEstadoDoc6.Items.Add("")
        ComboEstadoDoc6.Items.Add(aEstadoDoc(0))
        ComboEstadoDoc6.Items.Add(aEstadoDoc(1))
        ComboEstadoDoc6.Items.Add(aEstadoDoc(2))
        ComboEstadoDoc6.SelectedItem = 0

        ' Nine labels show the trimmed VELTEVIK_NombreCR.
        LabelObra.Text = VELTEVIK_NombreCR.Trim
        LabelObraCuadratura.Text = VELTEVIK_NombreCR.Trim
        LabelObraDescuento.Text = VELTEVIK_NombreCR.Trim
        LabelObraKardex.Text = VELTEVIK_NombreCR.Trim
        LabelObraPrestamos.Text = VELTEVIK_NombreCR.Trim
        LabelObraStock.Text = VELTEVIK_NombreCR.Trim
        LabelObraTrans.Text = VELTEVIK_NombreCR.Trim
        LabelTransferencia.Text = VELTEVIK_NombreCR.Trim
        LabelCuadratura.Text = VELTEVIK_NombreCR.Trim


        ' The form title and several captions are built from the configured alias and name, so
        ' they follow the shared settings rather than fixed text.
        Text = "Informes de " & VELTEVIK_AliasBodega
        Label33.Text = "Solicita " & VELTEVIK_NombreID
        Label8.Text = "Solicita " & VELTEVIK_NombreID
        Label27.Text = "Proveedor " & VELTEVIK_NombreID
        Label23.Text = "Imprime el detalle de préstamos a un " & VELTEVIK_NombreID
        LabelDescuento.Text = "Imprime el detalle de Mov.a Descuento a un " & VELTEVIK_NombreID
        Label18.Text = "Imprime un listado resumido y detallado de Movimientos de " & VELTEVIK_AliasBodega & "."
        Label12.Text = "Informes de " & VELTEVIK_AliasBodega
        TPMovimientos.Text = "Movimientos " & VELTEVIK_AliasBodega
        Label22.Text = VELTEVIK_AliasBodega
        Label1.Text = VELTEVIK_AliasBodega
        Label6.Text = VELTEVIK_NombreCR.Trim & " Transferencia"
        TPTransferencias.Text = "Transferencias " & VELTEVIK_NombreCR.Trim

        Label20.Text = "Imprime el stock de recursos en " & VELTEVIK_AliasBodega & " en cantidad y valorizado."

    End Sub

    ''' <summary>
    ''' Prints the movements report in one of three layouts chosen by ComboTipo1, using the controls
    ''' numbered 1 as filters.
    ''' </summary>
    Private Sub ButtonImprimir1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir1.Click

        ' Both objects are created before the Try so that Finally can close and dispose them on
        ' every path, including the Exit Sub in the Else branch.
        Dim rptDoc As New ReportDocument
        Dim f As New FormInformes

        Try
            If ComboTipo1.Text = "Resumido" Then
                ' File name is the base name plus a suffix taken from VELTEVIK_SiglaInternet with dots
                ' turned into underscores. When that value is ".CL" in any case, the suffix is
                ' empty. Example: ".xy" gives "Inf_BodResumido_xy.rpt".
                Dim wRuta As String = VELTEVIK_RutaInformes & "\" & "Inf_BodResumido" & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"
                ' Strips the suffix so the base file is loaded instead. Example:
                ' "Inf_BodResumido_xy.rpt" becomes "Inf_BodResumido.rpt". With ".CL" no suffix was
                ' added, the searched text "_CL.rpt" is absent, and the path stays as it was.
                If System.IO.File.Exists(wRuta) = False Then
                    wRuta = Replace(wRuta, Replace(VELTEVIK_SiglaInternet, ".", "_").ToString & ".rpt", ".rpt")
                End If
                ' Load throws if neither file exists. The Catch below then shows the message, and
                ' Finally still disposes.
                rptDoc.Load(wRuta)
                ' Sets the report-wide logon first; the loop below then applies the same
                ' credentials table by table.
                rptDoc.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

                'Salto el logon  
                Dim CI As New ConnectionInfo()

                ' One ConnectionInfo is shared by all tables and refilled with the same values on
                ' each pass, and ApplyLogOnInfo hands it to the table. Each table's location is
                ' then rewritten as database.dbo.table; for example, database "BD" and table "T"
                ' give "BD.dbo.T".
                For Each Table As CrystalDecisions.CrystalReports.Engine.Table In rptDoc.Database.Tables
                    CI.ServerName = VELTEVIK_Conn_ftp
                    CI.DatabaseName = VELTEVIK_Conn_bdatos
                    CI.UserID = VELTEVIK_Conn_usuario
                    CI.Password = VELTEVIK_Conn_clave

                    Dim logonInfo As TableLogOnInfo = Table.LogOnInfo
                    logonInfo.ConnectionInfo = CI
                    Table.ApplyLogOnInfo(logonInfo)
                    Table.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave

                    'Obligo a que se conecte con el nobre del servidor que esta en mi DNS
                    Table.Location = VELTEVIK_Conn_bdatos & ".dbo." & Table.Name
                Next

                ' Parameter names must match those defined in the .rpt, and all eleven are set
                ' before the viewer is shown. Dates go as DateTime values, and the number range
                ' goes through Val, so blank or non-numeric text becomes 0.
                rptDoc.SetParameterValue("@Cliente", VELTEVIK_Cliente)
                rptDoc.SetParameterValue("@Empresa", VELTEVIK_Empresa)
                rptDoc.SetParameterValue("@Obra", TxtObra1.Text)
                rptDoc.SetParameterValue("@TipoDoc", ComboTipoDoc1.Text)
                rptDoc.SetParameterValue("@Desde", DTPFDesde1.Value)
                rptDoc.SetParameterValue("@Hasta", DTPFHasta1.Value)
                rptDoc.SetParameterValue("@NDesde", Val(TxtNroDesde1.Text))
                rptDoc.SetParameterValue("@NHasta", Val(TxtNroHasta1.Text))
                rptDoc.SetParameterValue("@EstadoDoc", ComboEstadoDoc1.Text)
                rptDoc.SetParameterValue("@EstadoAprobado", ComboEstadoAprobado1.Text)
                rptDoc.SetParameterValue("@Solicita", TxtNombreSolicita1.Text)
                ' ShowDialog blocks until the viewer form is closed. The report therefore stays
                ' open while it is shown and is closed only afterwards, in Finally.
                f.CrystalReportViewer1.ReportSource = rptDoc
                f.ShowDialog()

            ElseIf ComboTipo1.Text = "Detallado" Then
                ' Same steps as Resumido but with the Inf_BodDetallado file. The same eleven
                ' parameters are set, in a different order.
                Dim wRuta As String = VELTEVIK_RutaInformes & "\" & "Inf_BodDetallado" & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"
                If System.IO.File.Exists(wRuta) = False Then
                    wRuta = Replace(wRuta, Replace(VELTEVIK_SiglaInternet, ".", "_").ToString & ".rpt", ".rpt")
                End If
                rptDoc.Load(wRuta)
                rptDoc.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

                'Salto el logon  
                Dim CI As New ConnectionInfo()

                For Each Table As CrystalDecisions.CrystalReports.Engine.Table In rptDoc.Database.Tables
                    CI.ServerName = VELTEVIK_Conn_ftp
                    CI.DatabaseName = VELTEVIK_Conn_bdatos
                    CI.UserID = VELTEVIK_Conn_usuario
                    CI.Password = VELTEVIK_Conn_clave

                    Dim logonInfo As TableLogOnInfo = Table.LogOnInfo
                    logonInfo.ConnectionInfo = CI
                    Table.ApplyLogOnInfo(logonInfo)
                    Table.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave

                    'Obligo a que se conecte con el nobre del servidor que esta en mi DNS
                    Table.Location = VELTEVIK_Conn_bdatos & ".dbo." & Table.Name
                Next


                rptDoc.SetParameterValue("@Cliente", VELTEVIK_Cliente)
                rptDoc.SetParameterValue("@Empresa", VELTEVIK_Empresa)
                rptDoc.SetParameterValue("@Obra", TxtObra1.Text)
                rptDoc.SetParameterValue("@Desde", DTPFDesde1.Value)
                rptDoc.SetParameterValue("@Hasta", DTPFHasta1.Value)
                rptDoc.SetParameterValue("@TipoDoc", ComboTipoDoc1.Text)
                rptDoc.SetParameterValue("@NDesde", Val(TxtNroDesde1.Text))
                rptDoc.SetParameterValue("@NHasta", Val(TxtNroHasta1.Text))
                rptDoc.SetParameterValue("@EstadoDoc", ComboEstadoDoc1.Text)
                rptDoc.SetParameterValue("@EstadoAprobado", ComboEstadoAprobado1.Text)
                rptDoc.SetParameterValue("@Solicita", TxtNombreSolicita1.Text)
                f.CrystalReportViewer1.ReportSource = rptDoc
                f.ShowDialog()

            ElseIf ComboTipo1.Text = "Por Recurso" Then
                ' The level count goes into the name before the suffix. Example: wRecCantNiveles
                ' "3" and suffix ".xy" give "Inf_BodDetalladoRec3_xy.rpt", with
                ' "Inf_BodDetalladoRec3.rpt" as the fallback.
                Dim wRuta As String = VELTEVIK_RutaInformes & "\" & "Inf_BodDetalladoRec" & wRecCantNiveles & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"
                If System.IO.File.Exists(wRuta) = False Then
                    wRuta = Replace(wRuta, Replace(VELTEVIK_SiglaInternet, ".", "_").ToString & ".rpt", ".rpt")
                End If
                rptDoc.Load(wRuta)
                rptDoc.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

                'Salto el logon  
                Dim CI As New ConnectionInfo()

                For Each Table As CrystalDecisions.CrystalReports.Engine.Table In rptDoc.Database.Tables
                    CI.ServerName = VELTEVIK_Conn_ftp
                    CI.DatabaseName = VELTEVIK_Conn_bdatos
                    CI.UserID = VELTEVIK_Conn_usuario
                    CI.Password = VELTEVIK_Conn_clave

                    Dim logonInfo As TableLogOnInfo = Table.LogOnInfo
                    logonInfo.ConnectionInfo = CI
                    Table.ApplyLogOnInfo(logonInfo)
                    Table.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave

                    'Obligo a que se conecte con el nobre del servidor que esta en mi DNS
                    Table.Location = VELTEVIK_Conn_bdatos & ".dbo." & Table.Name
                Next


                rptDoc.SetParameterValue("@Cliente", VELTEVIK_Cliente)
                rptDoc.SetParameterValue("@Empresa", VELTEVIK_Empresa)
                rptDoc.SetParameterValue("@Obra", TxtObra1.Text)
                rptDoc.SetParameterValue("@Desde", DTPFDesde1.Value)
                rptDoc.SetParameterValue("@Hasta", DTPFHasta1.Value)
                rptDoc.SetParameterValue("@TipoDoc", ComboTipoDoc1.Text)
                rptDoc.SetParameterValue("@NDesde", Val(TxtNroDesde1.Text))
                rptDoc.SetParameterValue("@NHasta", Val(TxtNroHasta1.Text))
                rptDoc.SetParameterValue("@EstadoDoc", ComboEstadoDoc1.Text)
                rptDoc.SetParameterValue("@EstadoAprobado", ComboEstadoAprobado1.Text)
                rptDoc.SetParameterValue("@Solicita", TxtNombreSolicita1.Text)
                f.CrystalReportViewer1.ReportSource = rptDoc
                f.ShowDialog()

            Else
                ' Reached when the combo text matches none of the three layout names. Exit Sub
                ' still runs the Finally block.
                MsgBox("Debe especificar tipo de informe.")
                Exit Sub
            End If


        Catch ex As Exception
            ' Any error from loading, logon or parameters ends up here as a message box instead of
            ' leaving the handler.
            MsgBox(ex.Message)
        Finally
            rptDoc.Close()
            rptDoc.Dispose()
            f.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Prints the kardex report for one resource using the controls numbered 2; a resource id is
    ''' required.
    ''' </summary>
    Private Sub ButtonImprimir2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir2.Click

        Dim rptDoc As New ReportDocument
        Dim f As New FormInformes

        ' An empty resource id stops the print before any report file is looked up.
        If TxtIdRec2.Text = "" Then
            MsgBox("Debe especificar Recurso.")
            Return
        End If

        ' Same path and fallback rule as the first handler, with the Inf_BodKardexRecursos base
        ' name. For example, suffix ".xy" tries "Inf_BodKardexRecursos_xy.rpt" first.
        Dim wRuta As String = VELTEVIK_RutaInformes & "\" & "Inf_BodKardexRecursos" & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"
        If System.IO.File.Exists(wRuta) = False Then
            wRuta = Replace(wRuta, Replace(VELTEVIK_SiglaInternet, ".", "_").ToString & ".rpt", ".rpt")
        End If

        rptDoc.Load(wRuta)
        rptDoc.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        'Salto el logon  
        Dim CI As New ConnectionInfo()

        ' Same per-table logon and location rewrite as in ButtonImprimir1_Click.
        For Each Table As CrystalDecisions.CrystalReports.Engine.Table In rptDoc.Database.Tables
            CI.ServerName = VELTEVIK_Conn_ftp
            CI.DatabaseName = VELTEVIK_Conn_bdatos
            CI.UserID = VELTEVIK_Conn_usuario
            CI.Password = VELTEVIK_Conn_clave

            Dim logonInfo As TableLogOnInfo = Table.LogOnInfo
            logonInfo.ConnectionInfo = CI
            Table.ApplyLogOnInfo(logonInfo)
            Table.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave

            'Obligo a que se conecte con el nobre del servidor que esta en mi DNS
            Table.Location = VELTEVIK_Conn_bdatos & ".dbo." & Table.Name
        Next


        ' Six parameters are set here, and only a start date is passed. @Desde gets the picker's
        ' displayed text rather than its DateTime Value as in the first handler, so its form
        ' follows the picker's display format.
        rptDoc.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        rptDoc.SetParameterValue("@Empresa", VELTEVIK_Empresa)
        rptDoc.SetParameterValue("@Obra", TxtObra2.Text)
        rptDoc.SetParameterValue("@IdRec", TxtIdRec2.Text)
        rptDoc.SetParameterValue("@Bodega", TxtBodega2.Text)
        rptDoc.SetParameterValue("@Desde", DTPFDesde2.Text)

        ' No Try surrounds this handler, so an exception from Load or a parameter leaves the
        ' method before the close and dispose lines and reaches the caller.
        f.CrystalReportViewer1.ReportSource = rptDoc
        f.ShowDialog()
        rptDoc.Close()
        rptDoc.Dispose()
        f.Dispose()

    End Sub

End Class
