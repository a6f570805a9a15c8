' Event handlers and helpers for a machine-consumption form. They pick a route, react to date and
' work-state changes, print a report, open a distribution dialog for a detail row, look up
' exchange rates and toggle grid columns. Dialogs exchange data through shared VELTEVIK_ globals,
' which are set before ShowDialog and read after it returns. calcularcambio fills the form-level
' fields parEmpresa, parDoc and CambioAMonedaEmp, and BotonAceptarParidadDoc_Click later reads
' them. Option Compare Text makes every string comparison here case-insensitive.
Option Compare Text

Partial Public Class FormEMaqConsumo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the route picker modally. The action and key globals must be set before ShowDialog so
    ''' the dialog knows its mode, and varstr6, varstr1, varstr2 and varnum2 hold its result only
    ''' after it closes. Calcula then recomputes with the new distance.
    ''' </summary>
    Private Sub ButtonAudaTrayecto_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAudaTrayecto.Click
        Dim f2 As New FormEMaqTrayectos
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = txtIdMaq.Text
        f2.ShowDialog()
        txtIdMaqTray.Text = VELTEVIK_varstr6
        TxtDesdeHasta.Text = VELTEVIK_varstr1 & "-" & VELTEVIK_varstr2
        txtDistancia.Text = VELTEVIK_varnum2
        Calcula()
    End Sub

    ''' <summary>
    ''' The exchange-rate lookup uses DTPFecha, so calcularcambio must run again after each date
    ''' change to keep the rate matched to the date.
    ''' </summary>
    Private Sub DTPFecha_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DTPFecha.ValueChanged
        Busca_Dia()
        Llena_CamposContrato(2)
        calcularcambio()


    End Sub

    Private Sub Busca_Dia()
        Dim Dia As Int16
        If IsDate(DTPFecha.Value) Then
            ' Weekday with the default first day counts Sunday as 1 through Saturday as 7, so for
            ' example a Wednesday gives 4 and shows "Miercoles". Every valid date sets exactly one
            ' name.
            Dia = Weekday(DTPFecha.Value)
            If Dia = 1 Then ComboDia.Text = "Domingo"
            If Dia = 2 Then ComboDia.Text = "Lunes"
            If Dia = 3 Then ComboDia.Text = "Martes"
            If Dia = 4 Then ComboDia.Text = "Miercoles"
            If Dia = 5 Then ComboDia.Text = "Jueves"
            If Dia = 6 Then ComboDia.Text = "Viernes"
            If Dia = 7 Then ComboDia.Text = "Sabado"
        End If
    End Sub

    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click

        Dim tbl As CrystalDecisions.CrystalReports.Engine.Table

        Dim report As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim crconnectionInfo As New CrystalDecisions.Shared.ConnectionInfo

        Dim Tableloninfo As CrystalDecisions.Shared.TableLogOnInfo

        Dim f As New FormInformes

        Dim Ruta As String
        ' The report file is chosen by machine type. The suffix comes from VELTEVIK_SiglaInternet:
        ' ".CL" in any case gives no suffix, and any other value has its dots turned into
        ' underscores. For example, ".ab" gives "\Imp_Maq_Consumo1_ab.rpt".
        If ComboTipoMaquina.Text = "Con Horómetro" Then
            Ruta = VELTEVIK_RutaInformes & "\Imp_Maq_Consumo1" & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"
        ElseIf ComboTipoMaquina.Text = "Otras" Then
            Ruta = VELTEVIK_RutaInformes & "\Imp_Maq_Consumo2" & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"
        Else
            Ruta = VELTEVIK_RutaInformes & "\Imp_Maq_Consumo3" & IIf(VELTEVIK_SiglaInternet.ToUpper = ".CL", "", Replace(VELTEVIK_SiglaInternet, ".", "_")).ToString & ".rpt"
        End If
        ' If the suffixed file does not exist, the suffix is stripped by replacing "_ab.rpt" with
        ' ".rpt", so the plain report is loaded instead.
        If IO.File.Exists(Ruta) = False Then
            Ruta = Replace(Ruta, Replace(VELTEVIK_SiglaInternet, ".", "_").ToString & ".rpt", ".rpt")
        End If
        report.Load(Ruta)
        report.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)

        ' Each table gets the same connection info, and its location is qualified as
        ' database.dbo.table. This makes the report read from the configured database rather than
        ' the one it was designed against.
        For Each tbl In report.Database.Tables
            With crconnectionInfo
                .ServerName = VELTEVIK_Conn_ftp
                .DatabaseName = VELTEVIK_Conn_bdatos
                .UserID = VELTEVIK_Conn_usuario
                .Password = VELTEVIK_Conn_clave
            End With

            Tableloninfo = tbl.LogOnInfo
            Tableloninfo.ConnectionInfo = crconnectionInfo
            tbl.ApplyLogOnInfo(Tableloninfo)

            tbl.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            tbl.Location = VELTEVIK_Conn_bdatos & ".dbo." & tbl.Name
        Next

        report.SetParameterValue("@IdMConsumoCab", TxtIdMConsumoCab.Text)

        f.CrystalReportViewer1.ReportSource = report
        f.ShowDialog()
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim fa As New FormAAyuda
        VELTEVIK_LlaveActual = "FormEMaqConsumo"
        fa.Show()


    End Sub

    ''' <summary>
    ''' The unit price is taken from the stored price matching the work state. Descuento, En Pane
    ''' and Suspendida reset price and quantity to 0 and unlock both for editing, while every other
    ''' state locks them. Both values are then reformatted as N2 in the current culture, e.g. 1234.5
    ''' becomes "1,234.50".
    ''' </summary>
    Private Sub ComboTipo_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboTipo.SelectedValueChanged
        If ComboTipo.Text = "Trabajando" Then
            txtPUnitarios.Text = txtPUnitariosIni.Text
        End If
        If ComboTipo.Text = "Trabaja H.Extra" Then
            txtPUnitarios.Text = TxtPUHE.Text
        End If
        If ComboTipo.Text = "Trabaja S/Operador" Then
            txtPUnitarios.Text = TxtPUSinOp.Text
        End If
        If ComboTipo.Text = "Descuento" Or ComboTipo.Text = "En Pane" Or ComboTipo.Text = "Suspendida" Then
            txtPUnitarios.Text = 0
            TxtCantidad.ReadOnly = False
            txtPUnitarios.ReadOnly = False

            TxtCantidad.Text = 0
        Else
            TxtCantidad.ReadOnly = True
            txtPUnitarios.ReadOnly = True
        End If

        If IsNumeric(TxtCantidad.Text) Then TxtCantidad.Text = CDbl(TxtCantidad.Text).ToString("N2")
        If IsNumeric(txtPUnitarios.Text) Then txtPUnitarios.Text = CDbl(txtPUnitarios.Text).ToString("N2")
        ExcluyeAviso()
    End Sub

    Private Sub ExcluyeAviso()
        ' Because comparisons ignore case, "DesCuento" also matches "Descuento", so the warning
        ' label is hidden for all three manual states.
        If ComboTipo.Text = "En Pane" Or ComboTipo.Text = "Suspendida" Or ComboTipo.Text = "DesCuento" Then LabelDescuadrado.Visible = False
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            If DGVBuscar.CurrentCell.Selected = True Then
                Dim f As New FormEMaqRepartir
                ' Ten pipe-separated values go to the distribution form through Tag, in this fixed
                ' order: total, summed quantity, six values from the current grid row and the unit
                ' price. The receiving form must split them in the same order.
                f.Tag = txtTodo.Text & "|" & txtSumaCant.Text & "|" & DGVBuscar.Item("IdMConsumoCab", DGVBuscar.CurrentCell.RowIndex).Value & "|" & DGVBuscar.Item("IdMConsumoDet", DGVBuscar.CurrentCell.RowIndex).Value & "|" & DGVBuscar.Item("IdDet", DGVBuscar.CurrentCell.RowIndex).Value & "|" & DGVBuscar.Item("CodigoArea", DGVBuscar.CurrentCell.RowIndex).Value & "|" & DGVBuscar.Item("NombreArea", DGVBuscar.CurrentCell.RowIndex).Value & "|" & DGVBuscar.Item("Partida", DGVBuscar.CurrentCell.RowIndex).Value & "|" & DGVBuscar.Item("NombrePartida", DGVBuscar.CurrentCell.RowIndex).Value & "|" & txtPUnitarios.Text
                f.ShowDialog()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
        ' Runs whether or not a row was selected, so the detail grid is always reloaded after the
        ' button is pressed.
        Llena_Detalle()
    End Sub

    ''' <summary>
    ''' Uses a stored procedure to fetch the parities for the currency in TxtMoneda on the chosen
    ''' date. It stores them in parEmpresa, parDoc and CambioAMonedaEmp for
    ''' BotonAceptarParidadDoc_Click to use later. With no currency entered, the rate is simply set
    ''' to 1 and the parity panel is left as it is.
    ''' </summary>
    Private Sub calcularcambio()
        If TxtMoneda.Text <> "" Then
            Abre_Coneccion(False)
            Dim Cmd As New SqlClient.SqlCommand
            Cmd.CommandText = String.Format("TORVEREX_calculacambiomoneda_seleccionar @Cliente, @Empresa, @Moneda, @Fecha")
            Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            Cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            Cmd.Parameters.AddWithValue("@Moneda", TxtMoneda.Text)
            ' CStr formats the date as text in the current culture, so the procedure receives a
            ' culture-dependent string.
            Cmd.Parameters.AddWithValue("@Fecha", CStr(DTPFecha.Value))
            Cmd.Connection = Conn

            Dim Reader As SqlClient.SqlDataReader
            Reader = Cmd.ExecuteReader
            ' With no row, the three fields are cleared so no value from a previous lookup is
            ' reused.
            If Reader.Read Then
                parEmpresa = IIf(IsDBNull(Reader("parEmpresa")), "", Reader("parEmpresa"))
                parDoc = IIf(IsDBNull(Reader("parDoc")), "", Reader("parDoc"))
                CambioAMonedaEmp = IIf(IsDBNull(Reader("CombioAMonedaEmp")), "", Reader("CombioAMonedaEmp"))

            Else
                parEmpresa = ""
                parDoc = ""
                CambioAMonedaEmp = ""
            End If
            Reader.Close()
            Cierra_Coneccion()


            ' A negative value from the procedure means the rate has to be typed in by hand, so
            ' the parity panel is shown with empty fields. A missing value is handled the same way.
            If Val(CambioAMonedaEmp) < 0 OrElse Not IsNumeric(parDoc) OrElse Not IsNumeric(CambioAMonedaEmp) Then
                TxtParidad.Text = ""
                TxtCambio.Text = ""
                PanelParidadDoc.Visible = True

            Else

                ' TxtCambio and TxtParidad both show parDoc, only with different precision. For
                ' example, parDoc 0.5 shows as "0.50000000" in TxtCambio and "0.500000" in
                ' TxtParidad.
                TxtCambio.Text = CDbl(parDoc)
                TxtCambio.Text = CDbl(TxtCambio.Text).ToString("N8")


                TxtParidad.Text = CDbl(parDoc)
                TxtParidad.Text = CDbl(TxtParidad.Text).ToString("N6")

                TxtCambioAMonedaEmp.Text = CambioAMonedaEmp
                TxtCambioAMonedaEmp.Text = CDbl(TxtCambioAMonedaEmp.Text).ToString("N10")

            End If

        Else
            TxtCambio.Text = 1

        End If
    End Sub

    ''' <summary>
    ''' Applies a hand-typed parity. The rate to the company currency is the typed parity divided by
    ''' parEmpresa, e.g. 900 / 3 = 300, shown as "300.00000000". A non-numeric entry, or a company
    ''' parity that is missing or zero, only shows a message and leaves the panel open.
    ''' </summary>
    Private Sub BotonAceptarParidadDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BotonAceptarParidadDoc.Click
        If Not IsNumeric(TxtParidad.Text) Then
            MessageBox.Show("Ingrese valores numéricos")
        ElseIf Not IsNumeric(parEmpresa) OrElse CDbl(parEmpresa) = 0 Then
            MessageBox.Show("No existe paridad de la empresa para la fecha")
        Else
            TxtCambioAMonedaEmp.Text = (Val(TxtParidad.Text) / CDbl(parEmpresa)).ToString("N8")

            TxtCambio.Text = CDbl(TxtParidad.Text).ToString("N8")

            PanelParidadDoc.Visible = False

        End If
    End Sub


    ''' <summary>
    ''' Reads the work settings for VELTEVIK_Obra. When ControlCostosNV is "Si", columns 7 and 8 are
    ''' shown and columns 2–5 are hidden; any other value, including null (treated as "No"), does
    ''' the reverse. If no row is returned, the columns keep their current visibility.
    ''' </summary>
    Private Sub activa_panel()
        Abre_Coneccion(False)
        Dim Cmd As New SqlClient.SqlCommand
        Cmd.CommandText = String.Format("exec TORVEREX_mobras_Editar @Cliente, @Empresa, @Obra")
        Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        Cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        Cmd.Parameters.AddWithValue("@Obra", VELTEVIK_Obra)
        Cmd.Connection = Conn

        Dim Reader As SqlClient.SqlDataReader
        Reader = Cmd.ExecuteReader
        If Reader.Read Then

            If IIf(IsDBNull(Reader("ControlCostosNV")), "No", Reader("ControlCostosNV")) = "Si" Then
                Me.DGVBuscar.Columns(2).Visible = False
                Me.DGVBuscar.Columns(3).Visible = False
                Me.DGVBuscar.Columns(4).Visible = False
                Me.DGVBuscar.Columns(5).Visible = False

                Me.DGVBuscar.Columns(7).Visible = True
                Me.DGVBuscar.Columns(8).Visible = True
            Else
                Me.DGVBuscar.Columns(2).Visible = True
                Me.DGVBuscar.Columns(3).Visible = True
                Me.DGVBuscar.Columns(4).Visible = True
                Me.DGVBuscar.Columns(5).Visible = True

                Me.DGVBuscar.Columns(7).Visible = False
                Me.DGVBuscar.Columns(8).Visible = False
            End If
        End If
        Reader.Close()
        Cierra_Coneccion()
    End Sub

End Class
